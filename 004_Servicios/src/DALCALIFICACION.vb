' Reads and writes rows of the CALIFICACION table through the syverexEntities context, finding
' them by the numeric NUCA key or by the NOMB text. Every method opens its own short-lived context
' in a Using block and disposes it before returning, so no tracked entity or connection outlives a
' call. eliminar, modificar and insertar report success as a Boolean and turn any exception into
' False, while insertar relies on proximo for the next NUCA.
Imports System.Data.Entity
Imports datos

Partial Public Class dataAccessHandler
    Partial Public Class DALCALIFICACION

        Public Function listar() As IEnumerable(Of CALIFICACION)
            Using bd As New syverexEntities
                ' ToList runs the query while the context is still open; a deferred query returned
                ' from here would fail once Using disposes the context.
                Return (From q In bd.CALIFICACION
                        Select q).ToList
            End Using
        End Function

        Public Function listar(filtro As String) As IEnumerable(Of CALIFICACION)
            Using bd As New syverexEntities
                ' Keeps rows whose NOMB holds filtro anywhere in the text, ordered by NOMB, and
                ' loads the list before the context closes.
                Return (From q In bd.CALIFICACION
                       Where q.NOMB.Contains(filtro)
                       Order By q.NOMB
                         Select q).ToList
            End Using
        End Function

        ''' <summary>
        ''' NUCA arrives as text and is converted with CDbl before comparing. A missing NUCA gives
        ''' Nothing; SingleOrDefault throws when several rows match, and nothing here catches that.
        ''' </summary>
        Public Function listar_Nomb(NUCA As String) As String
            Using bd As New syverexEntities
                Dim fila = (From q In bd.CALIFICACION
                        Where q.NUCA = CDbl(NUCA)
                         Select q).SingleOrDefault
                Return If(fila Is Nothing, Nothing, fila.NOMB)
            End Using
        End Function


        Public Function eliminar(nuca As Long) As Boolean
            Try
                Using bd As New syverexEntities
                    Dim del As CALIFICACION = (From q In bd.CALIFICACION
                                   Where q.NUCA = nuca
                                              Select q).SingleOrDefault
                    ' When no row has this nuca, del is Nothing and Remove throws, which the Catch
                    ' below turns into a False result.
                    bd.CALIFICACION.Remove(del)
                    bd.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function modificar(anterior As CALIFICACION, nuevo As CALIFICACION) As Boolean
            Try
                Using bd As New syverexEntities
                    Dim del As CALIFICACION = (From q In bd.CALIFICACION
                                               Where q.NUCA = anterior.NUCA
                                                          Select q).SingleOrDefault
                    ' Only NOMB is copied from nuevo, and the row is still found by the key of
                    ' anterior. A missing row leaves del as Nothing, so this line throws and the
                    ' method returns False.
                    del.NOMB = nuevo.NOMB
                    bd.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function existe(nuca As Long) As Boolean
            Try
                'Como no existen casos de duplicados se realiza la busqueda por el pk
                Using bd As New syverexEntities
                    ' Count runs in the database, and a failed query is swallowed and reported as
                    ' False, the same as a missing row.
                    Dim total = (From q In bd.CALIFICACION
                                         Where q.NUCA = nuca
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


        Public Function existe(NOMB As String) As Boolean
            Try
                Using bd As New syverexEntities
                    ' Exact NOMB comparison, unlike the substring test in listar, and an error
                    ' here also gives False.
                    Dim total = (From q In bd.CALIFICACION
                                        Where q.NOMB = NOMB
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
                    Dim nuevo As New CALIFICACION
                    nuevo.NOMB = nomb
                    ' proximo reads the current maximum in a separate context and rethrows its
                    ' errors, so a failure there ends up as False here.
                    nuevo.NUCA = proximo()
                    nuevo.IdCali = proximoID()
                    bd.CALIFICACION.Add(nuevo)

                    bd.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' The next NUCA is the highest existing value plus one. For example, a highest NUCA of 7
        ''' gives 8; an empty table gives 1. Errors reach the caller.
        ''' </summary>
        Public Function proximo() As Long
            Try
                Using bd As New syverexEntities
                    If Not bd.CALIFICACION.Any() Then Return 1
                    ' Any is checked first because Max has no value to return on an empty table.
                    Dim max = (From q In bd.CALIFICACION
                                    Select q).Max(Function(x) x.NUCA)
                    Return max + 1
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return Nothing
        End Function

    End Class
End Class
