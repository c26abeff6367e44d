' Checks names in the IDIOMAS table and adds rows to it, with each method opening and disposing
' its own syverexEntities context. insertar gives a new row the next NUID and idIdio by calling
' proximo and proximoID. Each of these returns the current maximum plus one, or 1 for an empty
' table.
Imports System.Data.Entity
Imports datos

Partial Public Class dataAccessHandler
    Partial Public Class DALIDIOMAS

        Public Function existe(nomb As String) As Boolean
            Try
                Using bd As New syverexEntities
                    Dim total = (From q In bd.IDIOMAS
                                        Where q.NOMB = nomb
                                        Select q).Count
                    If total > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function insertar(nomb As String) As Boolean
            Try
                Using bd As New syverexEntities
                    Dim nuevo As New IDIOMAS
                    nuevo.NOMB = nomb
                    ' Unlike the CALIFICACION version, proximo here swallows its errors and
                    ' returns Nothing, which as a Long is 0. A failed lookup therefore lets the
                    ' insert go ahead with NUID 0.
                    nuevo.NUID = proximo()
                    nuevo.idIdio = proximoID()
                    bd.IDIOMAS.Add(nuevo)

                    bd.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function proximo() As Long
            Try
                Using bd As New syverexEntities
                    If Not bd.IDIOMAS.Any() Then Return 1
                    Dim max = (From q In bd.IDIOMAS
                                    Select q).Max(Function(x) x.NUID)
                    Return max + 1
                End Using
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        Public Function proximoID() As Long
            Try
                Using bd As New syverexEntities
                    If Not bd.IDIOMAS.Any() Then Return 1
                    ' Same rule as proximo but over idIdio: a highest idIdio of 4 gives 5, and an
                    ' error gives 0.
                    Dim max = (From q In bd.IDIOMAS
                                    Select q).Max(Function(x) x.idIdio)
                    Return max + 1
                End Using
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

    End Class
End Class
