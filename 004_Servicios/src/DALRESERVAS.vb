Imports datos
Imports System.Web
Imports System.Collections.Generic
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Security.Claims
Partial Public Class dataAccessHandler
    Partial Public Class DALSOCIOS

    End Class

    ''' <summary>
    ''' Each method opens its own syverexEntities context in a Using block, so no context, tracked
    ''' entity or connection is shared between calls. Rows are addressed by NULI alone, by NUSO
    ''' alone, or by the NULI and NUSO pair.
    ''' </summary>
    Public Class DALRESERVAS
        Public Function listar() As IEnumerable(Of RESERVAS)
            Using db = New syverexEntities()
                ' ToList runs the query before the context is disposed. A deferred query returned
                ' from here would run against a disposed context.
                Dim query = (From q In db.RESERVAS
                             Select q).ToList()
                Return query
            End Using
        End Function
        ''' <summary>
        ''' Returns only the rows whose NULI equals the argument. When nothing matches, the result
        ''' is an empty list rather than Nothing.
        ''' </summary>
        Public Function listar(nuli As Double) As IEnumerable(Of RESERVAS)
            Using db = New syverexEntities()
                Dim query = (From q In db.RESERVAS
                             Where (q.NULI = nuli)
                             Select q).ToList()
                Return query
            End Using
        End Function
        ''' <summary>
        ''' SingleOrDefault gives Nothing when no row has this NULI and NUSO pair, and throws when
        ''' more than one does. Nothing is caught here, so database errors also reach the caller.
        ''' </summary>
        Public Function listarR(nuli As Double, nuso As Double) As RESERVAS
            Using db = New syverexEntities()
                Dim query = (From q In db.RESERVAS
                             Where q.NULI = nuli And q.NUSO = nuso
                             Select q).SingleOrDefault()

                Return query
            End Using
        End Function
        Public Function reservado(NULI As Double) As RESERVAS
            Try
                Using db = New syverexEntities()
                    ' With no OrderBy, the row taken as the first one is whichever the database
                    ' returns first when several share this NULI.
                    Dim query = (From q In db.RESERVAS
                             Where q.NULI = NULI
                             Select q).ToList()
                    ' An empty list makes Item(0) throw, and the catch turns that into Nothing.
                    ' Any database error also returns Nothing.
                    Return query.Item(0)
                End Using
            Catch ex As Exception

            End Try

            Return Nothing
        End Function
        Public Function reservadoA(NULI As Double) As Double
            Try
                Using db = New syverexEntities()
                    ' Takes the largest NUSO among the rows with this NULI. For example, rows with
                    ' NUSO 3 and 7 give 7.
                    Dim query = (From q In db.RESERVAS
                             Where q.NULI = NULI
                             Select q).Max(Function(x) x.NUSO)
                    Return query
                End Using
            Catch ex As Exception

            End Try

            ' Any failure of the query returns 0, so callers cannot tell a failure apart from a
            ' real maximum of 0.
            Return 0
        End Function
        Public Function devolver(NULI As Double, nuso As Double) As Boolean
            Try
                Using db = New syverexEntities()
                    Dim reserva = (From q In db.RESERVAS
                             Where q.NULI = NULI And q.NUSO = nuso
                             Select q).SingleOrDefault()
                    ' A missing pair leaves reserva as Nothing, so Remove throws. Every error is
                    ' rethrown to the caller.
                    db.RESERVAS.Remove(reserva)
                    ' The delete reaches the database only here, and True is returned only after
                    ' it succeeds.
                    db.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
                ' A bare Throw rethrows the same exception and keeps its original stack trace.
                Throw
            End Try
        End Function
        ''' <summary>
        ''' Same lookup and removal as devolver, but the caller gets False instead of an exception.
        ''' False is returned for a missing pair as well as for a database error.
        ''' </summary>
        Public Function eliminar(nuli As Double, nuso As Double) As Boolean
            Try
                Using db As New syverexEntities()
                    Dim query = (From q In db.RESERVAS
                             Where q.NULI = nuli And q.NUSO = nuso
                             Select q).SingleOrDefault()
                    ' This fails the same way as in devolver, but the error is swallowed and the
                    ' method returns False.
                    db.RESERVAS.Remove(query)
                    db.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function
        Public Function existe(nuli As Double, nuso As Double) As Boolean
            Try
                Using db As New syverexEntities()
                    Dim query = (From q In db.RESERVAS
                                 Where q.NULI = nuli And q.NUSO = nuso
                                 Select q).Count()
                    ' The test is a count above zero rather than exactly one, so a pair stored
                    ' more than once still counts as existing.
                    If (query > 0) Then Return True Else Return False
                End Using
            Catch ex As Exception

            End Try
            ' False also covers a query that failed, not only a missing pair.
            Return False
        End Function
        ''' <summary>
        ''' Counts rows across every NULI for this NUSO. For example, NUSO 5 holding reservations on
        ''' NULI 1 and NULI 9 gives 2.
        ''' </summary>
        Public Function nroreservas(nuso As Double) As Integer
            Try
                Using db As New syverexEntities()
                    Dim query = (From q In db.RESERVAS
                                 Where q.NUSO = nuso
                             Select q).Count()
                    Return query
                End Using
            Catch ex As Exception

            End Try

            ' 0 also covers a query that failed.
            Return 0
        End Function
        ''' <summary>
        ''' Builds a new row from the four arguments and saves it at once. Exceptions that are not
        ''' SqlException are not caught and propagate unchanged. The method therefore either returns
        ''' True or throws, and never returns False.
        ''' </summary>
        Public Function insertar(nuli As Double, nuso As Double, curs As String, fede As DateTime) As Boolean
            Try
                Using db As New syverexEntities()
                    Dim reserva As New RESERVAS()
                    reserva.NULI = nuli
                    reserva.NUSO = nuso
                    reserva.CURS = curs
                    reserva.FEDE = fede
                    db.RESERVAS.Add(reserva)
                    ' The insert is sent only here. Any rejection by the database surfaces as an
                    ' exception from this call.
                    db.SaveChanges()
                    Return True
                End Using
            Catch exc As SqlException
                Throw
            End Try
        End Function

    End Class

    Partial Public Class DALVMODELOS

    End Class

End Class
