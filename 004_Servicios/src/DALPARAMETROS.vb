' Data-access routines that each open a short-lived syverexEntities context for the duration of
' one call. DALPARAMETROS reads and updates the parametros settings table, which it treats as
' holding one row, and also inserts ALUMNOS records; DALVSOCIOS and DALSOCIOS return member data
' from the VSocios and VTodosSocios views and the SOCIOS table. Write methods load the tracked
' entity, set values on it and call SaveChanges, then report a Boolean. Read methods materialize
' their results with ToList or SingleOrDefault before the context is disposed.
Imports System.Data.Entity
Imports datos

Partial Public Class dataAccessHandler
    Partial Public Class DALPARAMETROS

        ''' <summary>
        ''' Finds the row whose id matches param.id and copies the listed fields onto it. If no row
        ''' matches, SingleOrDefault yields Nothing, the first assignment throws, and the Catch
        ''' turns that into False.
        ''' </summary>
        Public Function modificar(ByVal param As parametros) As Boolean
            Try
                Using dbContext As New syverexEntities
                    Dim s = (From q In dbContext.parametros
                             Where q.id = param.id
                             Select q).SingleOrDefault
                    s.bibliotecario = param.bibliotecario
                    s.clave = param.clave
                    s.claveprestamo = param.claveprestamo
                    s.claverenovacion = param.claverenovacion
                    s.codmonedamulta = param.codmonedamulta
                    s.colegio = param.colegio
                    s.copiadeseguridad = param.copiadeseguridad
                    s.edadminimasocio = param.edadminimasocio
                    s.ejemplaressocio = param.ejemplaressocio
                    s.multa = param.multa
                    s.email = param.email
                    s.nrodiassocio = param.nrodiassocio
                    s.servidorsmtp = param.servidorsmtp
                    s.unidadmulta = param.unidadmulta
                    s.tejuelosnuli = param.tejuelosnuli
                    s.tejuelosauto = param.tejuelosauto
                    s.tejuelostitu = param.tejuelostitu
                    s.tejueloscdu = param.tejueloscdu
                    s.tejueloscentro = param.tejueloscentro
                    s.smtpPort = param.smtpPort
                    s.claveEmail = param.claveEmail
                    s.rutaPortadas = param.rutaPortadas
                    s.rutaSocios = param.rutaSocios
                    s.rutaReportes = param.rutaReportes
                    dbContext.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' The query has no Where clause, so it expects exactly one parametros row. SingleOrDefault
        ''' throws if there are several. The four registration fields are written onto that row.
        ''' </summary>
        Public Function registrarProducto(ByVal centro As String, ByVal claveregistro As String, ByVal usuario As String, ByVal empresa As String) As Boolean
            Try
                Using dbContext As New syverexEntities
                    Dim s = (From q In dbContext.parametros
                             Select q).SingleOrDefault
                    s.centrousuario = centro
                    s.claveregistro = claveregistro
                    s.usuarioregistro = usuario
                    s.empresa = empresa
                    dbContext.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return True
        End Function
        ''' <summary>
        ''' Resets registration on the single settings row. The centre field gets the marker "NO
        ''' REGISTRADO", and the other three registration fields are set to Nothing.
        ''' </summary>
        Public Function eliminarRegistrodeProducto() As Boolean
            Try
                Using dbContext As New syverexEntities
                    Dim s = (From q In dbContext.parametros
                             Select q).SingleOrDefault
                    s.centrousuario = "NO REGISTRADO"
                    s.claveregistro = Nothing
                    s.usuarioregistro = Nothing
                    s.empresa = Nothing
                    dbContext.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return True
        End Function

        ''' <summary>
        ''' Returns True when at least one parametros row has a clave equal to the argument. An
        ''' exception, such as a failed connection, returns False.
        ''' </summary>
        Public Function claveCorrecta(ByVal clave As String) As Boolean
            Try
                Using dbContext As New syverexEntities
                    Dim p = (From q In dbContext.parametros
                             Where q.clave = clave
                             Select q).Count()
                    If p > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' Builds a new ALUMNOS entity from the four arguments, adds it and saves it. The method
        ''' returns True after a successful save and False if the context or SaveChanges throws.
        ''' </summary>
        Public Function insertar(ByVal nuli As Double, ByVal nuso As Double, ByVal curs As String, ByVal fepe As Date) As Boolean
            Try
                Using dbContext As New syverexEntities
                    Dim p As New ALUMNOS
                    p.NULI = nuli
                    p.NUSO = nuso
                    p.CURS = curs
                    p.FEPE = fepe
                    dbContext.ALUMNOS.Add(p)
                    dbContext.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function
    End Class

    Public Class DALVSOCIOS

        ''' <summary>
        ''' Devuelve todos los usuarios
        ''' </summary>
        ''' <returns>enumerador de objetos Entidad VSocios (vista)</returns>
        Public Function listar() As IEnumerable(Of VSocios)
            ' ToList runs the query while the context is still open. Returning the deferred query
            ' instead would make it run against a disposed context.
            Using dbContext As New syverexEntities
                Dim p = From q In dbContext.VSocios
                        Select q
                Return p.ToList
            End Using
        End Function
        ''' <summary>
        ''' Returns Nothing when no member has that number. More than one match raises an exception
        ''' to the caller, since nothing is caught here.
        ''' </summary>
        Public Function Socio(ByVal NUSO As Double) As VSocios
            Using dbContext As New syverexEntities
                Return (From q In dbContext.VSocios
                     Where q.No_Socio = NUSO
                     Select q).SingleOrDefault
            End Using
        End Function
        ''' <summary>
        ''' Uses the same filter as Socio but returns a list, so a missing member gives an empty
        ''' list rather than Nothing.
        ''' </summary>
        Public Function listar(ByVal NUSO As Double) As IEnumerable(Of VSocios)
            Using dbContext As New syverexEntities
                Dim p = From q In dbContext.VSocios
                        Where q.No_Socio = NUSO
                        Select q
                Return p.ToList
            End Using
        End Function
        ''' <summary>
        ''' Matches surnames that contain filtro anywhere. For example, "ez" matches both "Pérez"
        ''' and "Gómez".
        ''' </summary>
        Public Function listar(ByVal filtro As String) As IEnumerable(Of VSocios)
            Using dbContext As New syverexEntities
                Dim p = From q In dbContext.VSocios
                        Where q.Apellidos.Contains(filtro)
                        Select q
                Return p.ToList
            End Using
        End Function

        ''' <summary>
        ''' VB overload resolution sends an Integer argument here rather than to the Double
        ''' overload. So listar(5) returns rows whose NCTO month is May in any year, while
        ''' listar(5.0) looks up member number 5.
        ''' </summary>
        Public Function listar(ByVal mes As Integer) As IEnumerable(Of VTodosSocios)

            Using dbContext As New syverexEntities
                Dim p = From q In dbContext.VTodosSocios
                        Where Month(CDate(q.NCTO)) = mes
                        Select q
                Return p.ToList
            End Using
        End Function
        ''' <summary>
        ''' Both bounds are inclusive, and results are sorted by ascending NUSO. For example, 10 and
        ''' 12 return members 10, 11 and 12; a start above the end gives an empty list.
        ''' </summary>
        Public Function listar(ByVal NUSODESDE As Double, ByVal NUSOHASTA As Double) As IEnumerable(Of VTodosSocios)
            Using dbContext As New syverexEntities
                Dim p = From q In dbContext.VTodosSocios
                        Where (q.NUSO >= NUSODESDE And q.NUSO <= NUSOHASTA)
                        Order By q.NUSO
                        Select q
                Return p.ToList
            End Using
        End Function
    End Class

    Partial Public Class DALSOCIOS
        ''' <summary>
        ''' Devuelve todos los usuarios
        ''' </summary>
        ''' <returns>enumerador de objetos Entidad Socio (tabla)</returns>
        Public Function listar() As IEnumerable(Of SOCIOS)
            ' Returns rows from the SOCIOS table itself rather than a view, as a list materialized
            ' before the context closes.
            Using dbContext As New syverexEntities
                Dim p = From q In dbContext.SOCIOS
                        Select q
                Return p.ToList
            End Using
        End Function

    End Class

End Class
