' Reads and writes two tables through the syverexEntities context: film genres (GENECINE) and
' languages (IDIOMAS). Each method opens its own context and disposes of it before returning, so
' no entity tracking is shared between calls. For genres, insertar numbers a new row with proximo,
' and existe can be checked beforehand to avoid duplicates. Most write and check methods catch
' every exception and report False, while the listing methods let errors reach the caller.
Option Strict On
Option Explicit On
Option Infer Off
Imports System
Imports System.Linq
Imports datos
Partial Public Class dataAccessHandler
    Partial Public Class DALGENECINE
        Public Function existe(ByVal nomb As String, ByVal tipo As Integer) As Boolean
            Try
                Using db As New syverexEntities
                    ' Because the exception is swallowed, a database failure also yields False,
                    ' the same as "no such genre".
                    Return (From q In db.GENECINE Where q.NOMB = nomb And q.TIPO = tipo).Count > 0
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function
        Public Function insertar(ByVal nomb As String, tipo As Integer) As Boolean
            Try
                Dim lc As New GENECINE
                lc.NOMB = nomb
                lc.TIPO = CShort(tipo)
                ' NUGE is one more than the current maximum, for example 8 when the highest is 7,
                ' and IdGene repeats it. A Long too large for Integer, or a tipo outside the Short
                ' range, throws and is caught, so the method returns False.
                lc.NUGE = CInt(Me.proximo)
                lc.IdGene = lc.NUGE
                Using dbsave As New syverexEntities
                    dbsave.GENECINE.Add(lc)
                    dbsave.SaveChanges()
                End Using
                Return True
            Catch ex As Exception
            End Try
            Return False
        End Function
        Public Function proximo() As Long
            Try
                Using db As New syverexEntities
                    ' On an empty table Max gives Nothing, so the first genre is numbered 1.
                    ' Any other error reaches the caller.
                    Dim actual As Integer? = (From q In db.GENECINE Select q).Max(Function(x) CType(x.NUGE, Integer?))
                    Return If(actual, 0) + 1
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return 0
        End Function

    End Class
    Partial Public Class DALIDIOMAS
        Public Function listar() As IEnumerable(Of IDIOMAS)
            Using db As New syverexEntities
                ' ToList runs the query inside the Using block, so the returned list stays usable
                ' after the context is disposed.
                Dim lq As List(Of IDIOMAS) = (From q In db.IDIOMAS Order By q.NOMB Select q).ToList
                Return lq
            End Using
        End Function
        Public Function listar(ByVal filtro As String) As IEnumerable(Of IDIOMAS)
            Using db As New syverexEntities
                ' Contains becomes a substring match in the generated query, so any name
                ' containing filtro is returned, sorted by name.
                Dim lq As List(Of IDIOMAS) = (From q In db.IDIOMAS Where q.NOMB.Contains(filtro) Order By q.NOMB Select q).ToList
                Return lq
            End Using
        End Function
        Public Function listarI(ByVal NUID As Integer) As IDIOMAS
            Using db As New syverexEntities
                ' SingleOrDefault returns Nothing when no row matches and throws when more than
                ' one does, and that exception is not caught here.
                Dim unm As IDIOMAS = (From q In db.IDIOMAS Where q.NUID = NUID).SingleOrDefault
                Return unm
            End Using
        End Function
        Public Function listar_nombre(ByVal NUID As Integer) As String
            Dim dev As String = String.Empty
            Using db As New syverexEntities
                Dim unm As IDIOMAS = (From q In db.IDIOMAS Where q.NUID = NUID).SingleOrDefault
                If unm IsNot Nothing Then
                    dev = unm.NOMB
                End If
                Return dev
            End Using
        End Function
        Public Function eliminar(ByVal nuid As Long) As Boolean
            Try
                Using db As New syverexEntities
                    Dim unm As IDIOMAS = (From q In db.IDIOMAS Where q.NUID = nuid).SingleOrDefault
                    ' If no row matches, Remove receives Nothing and throws, and the Catch turns
                    ' that into False.
                    db.IDIOMAS.Remove(unm)
                    db.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function
        Public Function modificar(ByVal anterior As IDIOMAS, ByVal nuevo As IDIOMAS) As Boolean
            Try
                Using db As New syverexEntities
                    ' Only anterior's NUID is used to find the row, and only NOMB is copied from
                    ' nuevo. A missing row throws on the next line and yields False.
                    Dim unm As IDIOMAS = (From q In db.IDIOMAS Where q.NUID = anterior.NUID).SingleOrDefault
                    unm.NOMB = nuevo.NOMB
                    db.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function
        Public Function existe(ByVal nuid As Long) As Boolean
            Try
                Using db As New syverexEntities
                    ' Any failure, including a lost connection, returns False.
                    Return (From q In db.IDIOMAS Where q.NUID = nuid).Count > 0
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function
    End Class

End Class
