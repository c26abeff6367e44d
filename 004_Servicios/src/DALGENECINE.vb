' Data access for GENECINE records through the syverexEntities context: lookups by form and type,
' by key, and by name fragment, plus delete, update and an existence check. Each method opens and
' disposes its own context, so no state is shared between calls and results come back as
' materialized lists. The write methods catch any exception and report it only as a False result.
Imports System.Data.SqlClient
Imports datos


Partial Public Class dataAccessHandler


    Partial Public Class DALGENECINE

        ''' <summary>
        ''' Joins the view to the table on NUGE, filtered by type and form. Distinct runs in memory
        ''' after ToList, so duplicate join rows are removed only where they are the same object or
        ''' compare equal.
        ''' </summary>
        Public Function listar(ByVal TIPO As Integer, ByVal FORM As Integer) As IEnumerable(Of GENECINE)
            Using db As New syverexEntities
                Dim query =
                    (From p In db.VTIPOFORMGENE,
                    q In db.GENECINE
                    Where p.NUGE = q.NUGE And p.TIPO = TIPO And p.NUFO = FORM
                    Select q).ToList.Distinct
                Return query.ToList
            End Using
        End Function

        Public Function listar_NOMB(ByVal NUGE As Integer) As String
            Using db As New syverexEntities
                Dim query =
                    (From q In db.GENECINE
                     Where q.NUGE = NUGE
                     Select q).SingleOrDefault
                ' Returns Nothing when no record has that NUGE. SingleOrDefault throws if more
                ' than one record matches.
                Return If(query Is Nothing, Nothing, query.NOMB)
            End Using

        End Function

        Public Function listar(ByVal filtro As String, ByVal tipo As Long) As IEnumerable(Of VGenecine)
            Using db As New syverexEntities
                Dim query =
                    From q In db.VGenecine
                    Where q.NOMB.Contains(filtro) And q.TIPO = tipo
                    Order By q.NOMB
                    Select q
                Return query.ToList

            End Using
        End Function

        ''' <summary>
        ''' Runs the same name search on the table itself, with no type filter.
        ''' </summary>
        Public Function listar(ByVal filtro As String) As IEnumerable(Of GENECINE)
            Using db As New syverexEntities
                Dim query =
                    From q In db.GENECINE
                    Where q.NOMB.Contains(filtro)
                    Order By q.NOMB
                    Select q
                Return query.ToList

            End Using
        End Function


        Public Function eliminar(ByVal nuge As Long) As Boolean
            Try
                Using db As New syverexEntities
                    Dim query2 =
                                       (From q In db.GENECINE
                                        Where q.NUGE = nuge
                                        Select q).SingleOrDefault
                    ' If no record matches, query2 is Nothing and Remove throws, so the catch
                    ' makes the method return False.
                    db.GENECINE.Remove(query2)
                    db.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try

            Return False

        End Function

        Public Function modificar(ByVal anterior As GENECINE, ByVal nuevo As GENECINE) As Boolean
            Try
                Using db As New syverexEntities
                    Dim query3 =
                        (From q In db.GENECINE
                         Where q.NUGE = anterior.NUGE
                         Select q).SingleOrDefault
                    ' Only NOMB and TIPO are copied, and the key comes from anterior. A missing
                    ' record leaves query3 as Nothing, which also ends in False.
                    query3.NOMB = nuevo.NOMB
                    query3.TIPO = nuevo.TIPO
                    db.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try

            Return False
        End Function

        Public Function existe(ByVal nuge As Long) As Boolean
            Try
                Using db As New syverexEntities
                    Dim query3 =
                        (From q In db.GENECINE
                         Where q.NUGE = nuge
                         Select q).Count
                    ' An error while counting also gives False, so False does not tell "absent"
                    ' apart from "failed".
                    If (query3 > 0) Then

                        Return True
                    End If
                    Return False
                End Using
            Catch ex As Exception

            End Try

            Return False
        End Function

    End Class

End Class
