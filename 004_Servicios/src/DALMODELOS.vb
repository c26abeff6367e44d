' Provides data access for model templates and their types through the syverexEntities context.
' Each method opens its own context, runs one query or change, and disposes it, so the entities it
' returns are detached. DALMODELOS reads, searches, inserts, updates, deletes and copies MODELOS
' rows keyed by the numeric numo. insertar and duplicar both ask proximo for the next number
' before adding a row. Write methods catch exceptions and report failure as False or 0, while read
' methods let exceptions reach the caller.
Imports System.Linq.Expressions
Imports System.Data
Imports System.Data.Entity
Imports datos


Partial Public Class dataAccessHandler

    Partial Public Class DALVMODELOS
        Public Function listar() As IEnumerable(Of Vmodelos)
            Using contexto As New syverexEntities
                ' ToList runs the query while the context is still open; returning the bare query
                ' would fail when it is enumerated after the Using block has disposed the context.
                Return contexto.Vmodelos.Select(Function(q) q).ToList
            End Using
        End Function


    End Class


    Public Class DALMODELOS


        Public Function listar() As IEnumerable(Of MODELOS)
            Using contexto As New syverexEntities
                Return contexto.MODELOS.Select(Function(q) q).ToList()
            End Using
        End Function


        Public Function listar(ByVal numo As Double) As MODELOS
            Using contexto As New syverexEntities
                Dim filtro As Double = numo
                ' SingleOrDefault gives Nothing when no row has this numo and throws if several
                ' do; that exception is not caught here.
                Dim lista = contexto.MODELOS.Where(Function(q) q.numo = filtro).Select(Function(q) q).SingleOrDefault

                Return lista
            End Using
        End Function


        Public Function listar(parrafo As String) As IEnumerable(Of MODELOS)
            Using contexto As New syverexEntities
                ' Entity Framework translates Contains into a substring match on PAR1 in the
                ' database, and the matches come back sorted by PAR1.
                Return contexto.MODELOS.Where(Function(q) q.PAR1.Contains(parrafo)).OrderBy(Function(q) q.PAR1).Select(Function(q) q).ToList
            End Using
        End Function

        Public Function listarPrimero() As MODELOS
            Using contexto As New syverexEntities
                ' With no ordering, the database decides which row counts as first.
                Return contexto.MODELOS.Select(Function(q) q).FirstOrDefault()
            End Using
        End Function


        Public Function eliminar(numo As Double) As Boolean

            Dim filtro As Double = numo

            Try
                Using contexto As New syverexEntities
                    Dim entidad = contexto.MODELOS.Where(Function(q) q.numo = filtro).Select(Function(q) q).SingleOrDefault

                    ' When no row matched, entidad is Nothing and Remove throws; the Catch below
                    ' turns that into a False result.
                    contexto.MODELOS.Remove(entidad)
                    contexto.SaveChanges()

                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False

        End Function

        Public Function modificar(anterior As MODELOS, nuevo As MODELOS) As Boolean

            Dim filtro As MODELOS = anterior

            Try
                Using contexto As New syverexEntities
                    ' Only anterior.numo is used to find the row, and numo itself is never
                    ' changed. If no row matches, the assignments below throw and the method ends
                    ' with False.
                    Dim entidad = contexto.MODELOS.Where(Function(q) q.numo = filtro.numo).Select(Function(q) q).SingleOrDefault

                    entidad.fech = nuevo.fech
                    entidad.firm = nuevo.firm
                    entidad.PAR1 = nuevo.PAR1
                    entidad.PAR2 = nuevo.PAR2
                    entidad.resu = nuevo.resu

                    entidad.TIPO = nuevo.TIPO
                    contexto.SaveChanges()

                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False

        End Function

        Public Function existe(numo As Double) As Boolean

            Dim filtro As Double = numo

            Try
                Using contexto As New syverexEntities
                    Dim cantidad = contexto.MODELOS.Where(Function(q) q.numo = filtro).Select(Function(q) q).Count()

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

        Public Function insertar(fech As String, firm As String, PAR1 As String, PAR2 As String, resu As String, TIPO As String) As Boolean
            Try
                Using contexto As New syverexEntities

                    Dim entidad = New MODELOS
                    ' proximo opens its own context, so the number is worked out before this
                    ' entity is added; if proximo fails it yields 0, and that value is stored.
                    entidad.numo = proximo()
                    entidad.fech = fech
                    entidad.TIPO = TIPO
                    entidad.firm = firm
                    entidad.PAR1 = PAR1
                    entidad.PAR2 = PAR2
                    entidad.resu = resu
                    entidad.TIPO = TIPO
                    contexto.MODELOS.Add(entidad)
                    contexto.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Returns the highest numo plus one, e.g. 41 becomes 42. On an empty table the first
        ''' template gets number 1.
        ''' </summary>
        Public Function proximo() As Double
            Try
                Using contexto As New syverexEntities
                    ' Any handles the empty table, where Max over no rows would throw instead of
                    ' returning a number.
                    If Not contexto.MODELOS.Any() Then Return 1
                    Dim maximo As Double = contexto.MODELOS.Select(Function(q) q).Max(Function(x) x.numo)
                    Return maximo + 1

                End Using
            Catch ex As Exception
            End Try
            ' 0 tells callers the lookup failed, because a successful result is at least 1.
            Return 0
        End Function

        Public Function duplicar(anterior As MODELOS) As Double
            Try
                Using contexto As New syverexEntities
                    Dim siguiente As Double = proximo()
                    ' The caller's object gets the new numo and is added as a new row, carrying
                    ' all its other fields into the copy. Its numo stays changed even if
                    ' SaveChanges fails and 0 is returned.
                    anterior.numo = siguiente
                    contexto.MODELOS.Add(anterior)
                    contexto.SaveChanges()
                    Return siguiente
                End Using
            Catch ex As Exception
            End Try
            Return 0
        End Function

    End Class


    Public Class DALTIPOMODELOS


        Public Function listar() As IEnumerable(Of TIPOMODELOS)
            Using contexto As New syverexEntities
                Return contexto.TIPOMODELOS.Select(Function(q) q).ToList
            End Using
        End Function


        Public Function listar(ByVal tipo As String) As TIPOMODELOS
            Using contexto As New syverexEntities
                Dim filtro As String = tipo
                Return contexto.TIPOMODELOS.Where(Function(q) q.TIPO = filtro).Select(Function(q) q).SingleOrDefault
            End Using
        End Function

        Public Function listarNomb(ByVal tipo As String) As String
            Using contexto As New syverexEntities
                Dim filtro As String = tipo
                ' When no type matches, reading NOMB from Nothing throws, and the exception
                ' reaches the caller.
                Return contexto.TIPOMODELOS.Where(Function(q) q.TIPO = filtro).Select(Function(q) q).SingleOrDefault.NOMB
            End Using
        End Function


    End Class


    Public Class DALPARAMETROSBD
        Public ReadOnly Property StringDeConexionBD As String
            Get
                ' A context is created only to read its configured connection string and is
                ' disposed right afterwards.
                Using contexto As New syverexEntities
                    Return contexto.Database.Connection.ConnectionString

                End Using
            End Get
        End Property
    End Class


    Partial Public Class DALCAMPOSSELECCION

    End Class

End Class
