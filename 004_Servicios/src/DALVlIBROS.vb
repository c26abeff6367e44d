Imports System.Data.Entity

Partial Public Class dataAccessHandler

    Partial Public Class DALCALIFICACION

        ''' <summary>
        ''' Derives the next CALIFICACION key from the rows already stored. Nothing is reserved or
        ''' written here, so the caller must insert the row itself.
        ''' </summary>
        Public Function proximoID() As Long
            Try
                Using dc As New datos.syverexEntities
                    ' The maximum is read at call time. Two callers can get the same next ID
                    ' before either one inserts a row.
                    If Not dc.CALIFICACION.Any() Then
                        Return 1
                    End If
                    ' Max runs as one aggregate query on the server. The Any check above keeps it
                    ' from being asked for the maximum of no rows.
                    Dim consulta = (From q In dc.CALIFICACION
                                Select q.IdCali).Max
                    ' An empty table returns 1, and any error inside the Try is passed on to
                    ' the caller. Example: a highest IdCali of 41 gives 42.
                    Return CLng(consulta) + 1
                End Using
            Catch ex As Exception
                Throw
            End Try
            Return 0
        End Function

    End Class
    ''' <summary>
    ''' Holds read-only queries over the VLibros view and several stored procedures. Each method
    ''' opens its own context and loads the rows with ToList before the Using disposes it.
    ''' </summary>
    Public Class DALVlIBROS
        ''' <summary>
        ''' Returns every row of VLibros, with no filter and no ordering.
        ''' </summary>
        Public Function listar() As IEnumerable(Of datos.VLibros)
            Using dc As New datos.syverexEntities
            Dim consulta = (From q In dc.VLibros
                           Select q).ToList
            Return consulta
            End Using
            
        End Function
        ''' <summary>
        ''' Returns a list rather than one row. It is empty when nothing matches and holds every row
        ''' when NULI repeats in the view.
        ''' </summary>
        Public Function listar_uno(ByVal nuli As Double) As IEnumerable(Of datos.VLibros)
            Using dc As New datos.syverexEntities
            Dim consulta = (From q In dc.VLibros
                            Where q.NULI = nuli
                            Select q).ToList
            Return consulta
            End Using

        End Function


        ''' <summary>
        ''' SingleOrDefault gives Nothing when no row matches. It throws when several rows do, and
        ''' the Catch turns that throw, and any database error, into Nothing as well, so callers
        ''' cannot tell the three cases apart.
        ''' </summary>
        Public Function listar(ByVal NULI As Double) As datos.VLibros
            Try
                Using dc As New datos.syverexEntities
                    Dim consulta = (From q In dc.VLibros
                               Where q.NULI = NULI
                               Select q).SingleOrDefault
                    Return consulta
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function


        ''' <summary>
        ''' The year goes to spestadisticaanual as given, and its result set is read in full while
        ''' the context is open.
        ''' </summary>
        Public Function listar_Año(ByVal año As Integer) As IEnumerable(Of datos.spestadisticaanual_Result)
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.spestadisticaanual(año)
                                Select q).ToList
                Return consulta
            End Using
        End Function

        Public Function listar_Mes(ByVal mes As Integer, ByVal año As Integer) As IEnumerable(Of datos.spestadisticamensual_Result)
            Using dc As New datos.syverexEntities
                ' The month comes before the year, in the order the stored procedure takes them.
                Dim consulta = (From q In dc.spestadisticamensual(mes, año)
                                Select q).ToList
                Return consulta
            End Using
        End Function

        ''' <summary>
        ''' The four strings go to splistalibros unchanged, so how they filter and order the rows is
        ''' up to the procedure. This overload differs from the next one only in taking Strings
        ''' where that one takes Dates.
        ''' </summary>
        Public Function listar(ByVal desde As String, ByVal hasta As String, ByVal campoFiltro As String, ByVal ordenamiento As String) As IEnumerable(Of datos.splistalibros_Result)
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.splistalibros(desde, hasta, campoFiltro, ordenamiento)
                                Select q).ToList
                Return consulta
            End Using
        End Function
        ''' <summary>
        ''' The dates and both strings are passed straight to splistaprestamos. The Date parameter
        ''' types are what make the compiler pick this overload over the splistalibros one.
        ''' </summary>
        Public Function listar(ByVal fechadesde As Date, ByVal fechahasta As Date, ByVal tiporeporte As String, ByVal ordenamiento As String) As IEnumerable(Of datos.splistaprestamos_Result)
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.splistaprestamos(fechadesde, fechahasta, tiporeporte, ordenamiento)
                                Select q).ToList
                Return consulta
            End Using
        End Function
        ''' <summary>
        ''' The range and the ordering code are handed to splistaincorporaciones unchanged.
        ''' </summary>
        Public Function listar_incorporaciones(ByVal desde As Date, ByVal hasta As Date, ByVal ordenamiento As String) As IEnumerable(Of datos.splistaincorporaciones_Result)
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.splistaincorporaciones(desde, hasta, ordenamiento)
                                Select q).ToList
                Return consulta
            End Using
        End Function
        ''' <summary>
        ''' This is the two-string overload, and it calls splistalibrosavanzada rather than
        ''' splistalibros.
        ''' </summary>
        Public Function listar(ByVal filtro As String, ByVal ordenamiento As String) As IEnumerable(Of datos.splistalibrosavanzada_Result)
            Try
                Using dc As New datos.syverexEntities
                    Dim consulta = (From q In dc.splistalibrosavanzada(filtro, ordenamiento)
                                    Select q).ToList
                    Return consulta
                End Using
            Catch ex As Exception
                ' A bare Throw passes the error on with its original stack trace.
                Throw
            End Try
        End Function


    End Class
    Partial Public Class DALlIBROS
        ''' <summary>
        ''' Returns all LIBROS rows, unfiltered and unordered.
        ''' </summary>
        Public Function listar() As IEnumerable(Of datos.LIBROS)
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.LIBROS
                               Select q).ToList
                Return consulta
            End Using
        End Function

        ''' <summary>
        ''' Contains is turned into a substring match in SQL, so filtro may match anywhere in TITU.
        ''' The matches come back sorted by title.
        ''' </summary>
        Public Function listar(ByVal filtro As String) As IEnumerable(Of datos.LIBROS)
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.LIBROS
                                Where q.TITU.Contains(filtro)
                                Order By q.TITU
                                Select q).ToList
                Return consulta
            End Using
        End Function

        ''' <summary>
        ''' This list form returns every LIBROS row with this NULI. listar_libro below expects at
        ''' most one.
        ''' </summary>
        Public Function listar(ByVal NULI As Double) As IEnumerable(Of datos.LIBROS)
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.LIBROS
                               Where q.NULI = NULI
                               Select q).ToList
                Return consulta
            End Using
        End Function
        ''' <summary>
        ''' There is no Try here, so a NULI shared by several rows throws to the caller. That
        ''' differs from the VLibros listar(NULI), which returns Nothing in that case.
        ''' </summary>
        Public Function listar_libro(ByVal NULI As Double) As datos.LIBROS
            Using dc As New datos.syverexEntities
                Dim consulta = (From q In dc.LIBROS
                               Where q.NULI = NULI
                               Select q).SingleOrDefault
                Return consulta
            End Using
        End Function

    End Class

End Class
