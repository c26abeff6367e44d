' Data-access routines over the syverexEntities context: the next FORMATOS number, list, filter,
' insert, update, delete and existence checks for REFERENC, and listings of VGenecine. Every
' method opens its own context in a Using block and materializes its results before that context
' is disposed. REFERENC rows are returned as custom.REFERENC copies carrying only NURE and REFE.
' insertarREFERENC relies on existeREFERENC and proximaREFERENC, each of which runs its own query
' in its own context, separate from the insert.
Imports System.Data.SqlClient
Imports System.Data
Imports datos
Imports datos.custom
Imports System.Linq.Expressions
Partial Public Class dataAccessHandler

    Partial Public Class DALFORMATOS

        Public Function proximo() As Long
            Try
                Using ModelSYVEREX As New datos.syverexEntities

                    ' The next number is the highest NUFO plus one, so a maximum of 41 gives 42.
                    ' If the query throws, the empty catch falls through to Return Nothing, which
                    ' as a Long is 0.
                    Return ModelSYVEREX.FORMATOS.Select(Function(q) q).Max(Function(x) x.NUFO) + 1

                End Using
            Catch ex As Exception

            End Try
            Return Nothing
        End Function
    End Class
    Public Class DALREFERENC
        Public Function listaREFERENC() As IEnumerable(Of custom.REFERENC)
            Using ModelSYVEREX As New datos.syverexEntities
                ' ToList loads every row into memory while the context is still open, because the
                ' copies below are made after the query.
                Dim query = ModelSYVEREX.REFERENC.Select(Function(q) q).ToList
                Dim lista As New List(Of custom.REFERENC)

                For Each row As datos.REFERENC In query
                    Dim item As New custom.REFERENC
                    item.NURE = row.NURE
                    item.REFE = row.REFE
                    lista.Add(item)
                Next
                ' Sorting by REFE happens in memory on the copies. OrderBy is deferred, but it
                ' runs over the detached list, so it does not need the disposed context.
                Return lista.ToList.OrderBy(Function(x) x.REFE)
            End Using
        End Function

        Public Function listaREFERENC(ByVal filtro As String) As IList(Of custom.REFERENC)
            Using ModelSYVEREX As New datos.syverexEntities
                ' The Contains filter and the ordering are part of the database query. The query
                ' is enumerated in the loop below, before End Using disposes the context.
                Dim query = From q In ModelSYVEREX.REFERENC
                            Where q.REFE.Contains(filtro)
                            Order By q.REFE
                            Select q

                Dim lista As New List(Of custom.REFERENC)

                For Each row As datos.REFERENC In query

                    Dim item As New custom.REFERENC
                    item.NURE = row.NURE
                    item.REFE = row.REFE
                    lista.Add(item)
                Next
                Return lista
            End Using
        End Function
        Public Function eliminarREFERENC(ByVal nure As Double) As Boolean
            Try
                Using ModelSYVEREX As New datos.syverexEntities
                    ' SingleOrDefault gives Nothing when no row has this NURE and throws when more
                    ' than one does.
                    Dim remove = (From q In ModelSYVEREX.REFERENC
                    Where q.NURE = nure Select q).SingleOrDefault
                    ModelSYVEREX.REFERENC.Remove(remove)
                    ModelSYVEREX.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
                ' Unlike the other methods in this class, failures here are rethrown to the caller
                ' rather than turned into False.
                Throw
            End Try
        End Function

        Public Function modificarREFERENC(ByVal oldREFERENC As datos.REFERENC, ByVal newREFERENC As datos.REFERENC) As Boolean
            Try
                Using ModelSYVEREX As New datos.syverexEntities

                    ' The row is found by the old NURE, and only REFE is copied from newREFERENC,
                    ' so the key never changes. Any exception, including one caused by finding no
                    ' row, ends in Return False.
                    Dim update = (From q In ModelSYVEREX.REFERENC
                    Where q.NURE = oldREFERENC.NURE Select q).SingleOrDefault

                    update.REFE = newREFERENC.REFE

                    ModelSYVEREX.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function
        Public Function existeREFERENC(ByVal nure As Double) As Boolean
            Try
                Using ModelSYVEREX As New datos.syverexEntities
                    ' A failed query also returns False, so callers cannot tell an error from a
                    ' missing row.
                    Dim cantidad = (From q In ModelSYVEREX.REFERENC
                        Where q.NURE = nure
                        Select q).Count
                    If cantidad > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function existeREFERENC(ByVal refe As String) As Boolean
            Try
                Using ModelSYVEREX As New datos.syverexEntities
                    ' Matching is on the exact REFE value, unlike the substring filter in
                    ' listaREFERENC.
                    Dim cantidad = (From q In ModelSYVEREX.REFERENC
                        Where q.REFE = refe
                        Select q).Count
                    If cantidad > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function insertarREFERENC(ByVal refe As String) As Boolean
            Try
                Using ModelSYVEREX As New datos.syverexEntities

                    ' A duplicate REFE returns False without inserting anything.
                    If existeREFERENC(refe) = True Then
                        Return False
                    End If
                    Dim newREFERENC As New datos.REFERENC

                    ' If proximaREFERENC's query fails, it returns Nothing, which as a Double is
                    ' 0, and that becomes the new NURE.
                    newREFERENC.NURE = proximaREFERENC()
                    newREFERENC.REFE = refe
                    ModelSYVEREX.REFERENC.Add(newREFERENC)
                    ModelSYVEREX.SaveChanges()
                    Return True

                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function proximaREFERENC() As Double
            Try
                Using ModelSYVEREX As New datos.syverexEntities


                    ' The next NURE is the current maximum plus one, so a maximum of 7 gives 8.
                    Return ModelSYVEREX.REFERENC.Select(Function(q) q).Max(Function(x) x.NURE) + 1
                End Using
            Catch ex As Exception

            End Try
            Return Nothing
        End Function


    End Class

    Partial Public Class DALGENECINE
        Public Function listar() As IEnumerable(Of datos.VGenecine)
            Using model As New datos.syverexEntities
                Dim lista As List(Of datos.VGenecine)
                Dim query = From q In model.VGenecine
                ' All VGenecine rows are returned in no guaranteed order, materialized before the
                ' context closes.
                lista = query.ToList
                Return lista
            End Using
        End Function
        Public Function listar(ByVal tipo As Int64) As IEnumerable(Of datos.VGenecine)
            Using model As New datos.syverexEntities
                Dim lista As List(Of datos.VGenecine)
                ' Only rows of the given TIPO are returned, ordered by NOMB in the database query.
                Dim query = From q In model.VGenecine
                            Where q.TIPO = tipo
                            Order By q.NOMB
                            Select q
                lista = query.ToList
                Return lista
            End Using
        End Function
    End Class
End Class
