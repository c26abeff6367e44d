' Entity Framework database-first context for the syverex database: it exposes the mapped tables
' and views as sets and wraps each stored procedure as a method. Every wrapper follows one
' pattern. It turns each argument into an ObjectParameter named like the procedure's parameter,
' then calls ObjectContext.ExecuteFunction with the function-import name. Wrappers with a result
' type return an ObjectResult that can be enumerated only once. Wrappers typed As Integer return
' the affected-row count instead of rows. The model and the mapping come only from the named
' connection string, because convention-based model building is blocked.
Imports System
Imports System.Data.Entity
Imports System.Data.Entity.Infrastructure
Imports System.Data.Entity.Core.Objects

''' <summary>
''' A single DbContext owns the connection for all sets and procedure calls made through an
''' instance, so entities loaded through one instance are tracked only by that instance.
''' </summary>
Public Class syverexEntities
    Inherits DbContext

    Public Sub New()
        ' The "name=" form requires an entry called syverexEntities in the config file. If it is
        ' missing, construction fails instead of falling back to a database made up by convention.
        MyBase.New("name=syverexEntities")
    End Sub

    ''' <summary>
    ''' EF calls this only when it must build the model from code conventions. Throwing
    ''' UnintentionalCodeFirstException makes any such attempt fail loudly, so the model can only
    ''' come from the metadata named in the connection string.
    ''' </summary>
    Protected Overrides Sub OnModelCreating(modelBuilder As DbModelBuilder)
        ' Removing this throw would let EF infer a schema from the entity classes, which could
        ' disagree with the real database the mapping describes.
        Throw New UnintentionalCodeFirstException()
    End Sub

    ''' <summary>
    ''' DbContext fills each public DbSet property with a setter when the context is constructed, so
    ''' these need no initialisation here. They are Overridable so a subclass can substitute its own
    ''' sets.
    ''' </summary>
    Public Overridable Property ADAPTACIONES() As DbSet(Of ADAPTACIONES)
    Public Overridable Property ALUMNOS() As DbSet(Of ALUMNOS)
    Public Overridable Property CDU() As DbSet(Of CDU)
    Public Overridable Property CURSOS() As DbSet(Of CURSOS)
    Public Overridable Property ESTPREST() As DbSet(Of ESTPREST)
    Public Overridable Property FORMATOS() As DbSet(Of FORMATOS)
    Public Overridable Property GENECINE() As DbSet(Of GENECINE)
    Public Overridable Property IDIOMAS() As DbSet(Of IDIOMAS)
    Public Overridable Property REFERENC() As DbSet(Of REFERENC)
    Public Overridable Property RESERVAS() As DbSet(Of RESERVAS)
    Public Overridable Property CATALAN() As DbSet(Of CATALAN)
    Public Overridable Property VLibrosPrestamos() As DbSet(Of VLibrosPrestamos)
    Public Overridable Property vlibrosreferenc() As DbSet(Of vlibrosreferenc)
    Public Overridable Property VTIPOFORMGENE() As DbSet(Of VTIPOFORMGENE)
    Public Overridable Property FORM() As DbSet(Of FORM)
    Public Overridable Property TIPOFORMGENE() As DbSet(Of TIPOFORMGENE)
    Public Overridable Property CALIFICACION() As DbSet(Of CALIFICACION)
    Public Overridable Property vcl_ref() As DbSet(Of vcl_ref)
    Public Overridable Property VRESERVAS() As DbSet(Of VRESERVAS)
    Public Overridable Property TIPOMATERIAL() As DbSet(Of TIPOMATERIAL)
    Public Overridable Property monedas() As DbSet(Of monedas)
    Public Overridable Property MODELOS() As DbSet(Of MODELOS)
    Public Overridable Property TIPOMODELOS() As DbSet(Of TIPOMODELOS)
    Public Overridable Property Vmodelos() As DbSet(Of Vmodelos)
    Public Overridable Property VSocios() As DbSet(Of VSocios)
    Public Overridable Property VALUMNOS() As DbSet(Of VALUMNOS)
    Public Overridable Property VTodosSocios() As DbSet(Of VTodosSocios)
    Public Overridable Property ARCHPRES() As DbSet(Of ARCHPRES)
    Public Overridable Property VGenecine() As DbSet(Of VGenecine)
    Public Overridable Property CONTENIDO() As DbSet(Of CONTENIDO)
    Public Overridable Property Menu() As DbSet(Of Menu)
    Public Overridable Property usuario() As DbSet(Of usuario)
    Public Overridable Property permisosusuario() As DbSet(Of permisosusuario)
    Public Overridable Property CALIDADMATERIAL() As DbSet(Of CALIDADMATERIAL)
    Public Overridable Property Vtodosprestamos() As DbSet(Of Vtodosprestamos)
    Public Overridable Property vtipoform() As DbSet(Of vtipoform)
    Public Overridable Property LIBROS() As DbSet(Of LIBROS)
    Public Overridable Property VLibros() As DbSet(Of VLibros)
    Public Overridable Property VCONTENIDO() As DbSet(Of VCONTENIDO)
    Public Overridable Property VLibrosreservados() As DbSet(Of VLibrosreservados)
    Public Overridable Property parametros() As DbSet(Of parametros)
    Public Overridable Property conexionusuarios() As DbSet(Of conexionusuarios)
    Public Overridable Property vprestamosalumnos() As DbSet(Of vprestamosalumnos)
    Public Overridable Property SOCIOS() As DbSet(Of SOCIOS)

    ''' <summary>
    ''' Both ends of the date range and both string options are optional. A missing value still
    ''' produces a parameter, so the procedure always receives all four in the declared order.
    ''' </summary>
    Public Overridable Function splistaprestamos(fechadesde As Nullable(Of Date), fechahasta As Nullable(Of Date), tiporeporte As String, ordenamiento As String) As ObjectResult(Of splistaprestamos_Result)
        ' ObjectParameter cannot infer a type from Nothing, so an absent date uses the (name,
        ' Type) constructor. For example, fechadesde = Nothing gives a Date-typed parameter whose
        ' Value is Nothing, which reaches the database as NULL.
        Dim fechadesdeParameter As ObjectParameter = If(fechadesde.HasValue, New ObjectParameter("fechadesde", fechadesde), New ObjectParameter("fechadesde", GetType(Date)))

        Dim fechahastaParameter As ObjectParameter = If(fechahasta.HasValue, New ObjectParameter("fechahasta", fechahasta), New ObjectParameter("fechahasta", GetType(Date)))

        ' Strings use IsNot Nothing rather than HasValue. An empty string "" is therefore sent as
        ' a real value, and only Nothing becomes a typed NULL.
        Dim tiporeporteParameter As ObjectParameter = If(tiporeporte IsNot Nothing, New ObjectParameter("tiporeporte", tiporeporte), New ObjectParameter("tiporeporte", GetType(String)))

        Dim ordenamientoParameter As ObjectParameter = If(ordenamiento IsNot Nothing, New ObjectParameter("ordenamiento", ordenamiento), New ObjectParameter("ordenamiento", GetType(String)))

        ' The name passed here must match a function import in the model's default container, and
        ' each parameter name must match that import's parameter names. A mismatch fails at run
        ' time, not at compile time.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistaprestamos_Result)("splistaprestamos", fechadesdeParameter, fechahastaParameter, tiporeporteParameter, ordenamientoParameter)
    End Function

    ''' <summary>
    ''' The parameter is named with the letter ñ ("año"). The string passed to ObjectParameter must
    ''' match the import's parameter name character for character.
    ''' </summary>
    Public Overridable Function spestadisticaanual(año As String) As ObjectResult(Of spestadisticaanual_Result)
        Dim añoParameter As ObjectParameter = If(año IsNot Nothing, New ObjectParameter("año", año), New ObjectParameter("año", GetType(String)))

        ' The returned ObjectResult streams rows from an open reader. Materialise it, for example
        ' with ToList, before enumerating twice or disposing the context.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of spestadisticaanual_Result)("spestadisticaanual", añoParameter)
    End Function

    ''' <summary>
    ''' Month and year are both passed as strings, not numbers. Any parsing or range checking is
    ''' left to the procedure.
    ''' </summary>
    Public Overridable Function spestadisticamensual(mes As String, año As String) As ObjectResult(Of spestadisticamensual_Result)
        Dim mesParameter As ObjectParameter = If(mes IsNot Nothing, New ObjectParameter("mes", mes), New ObjectParameter("mes", GetType(String)))

        Dim añoParameter As ObjectParameter = If(año IsNot Nothing, New ObjectParameter("año", año), New ObjectParameter("año", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of spestadisticamensual_Result)("spestadisticamensual", mesParameter, añoParameter)
    End Function

    ''' <summary>
    ''' This overload uses the non-generic ExecuteFunction, which returns the number of rows
    ''' affected. Any result set the procedure produces is not read here, so use
    ''' sphistoricoprestamos1 when rows are needed.
    ''' </summary>
    Public Overridable Function sphistoricoprestamos(nroregistro As Nullable(Of Integer), tiporeporte As String) As Integer
        ' A missing record number is sent as an Integer-typed NULL. Passing Nothing is therefore
        ' distinct from passing 0.
        Dim nroregistroParameter As ObjectParameter = If(nroregistro.HasValue, New ObjectParameter("nroregistro", nroregistro), New ObjectParameter("nroregistro", GetType(Integer)))

        Dim tiporeporteParameter As ObjectParameter = If(tiporeporte IsNot Nothing, New ObjectParameter("tiporeporte", tiporeporte), New ObjectParameter("tiporeporte", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("sphistoricoprestamos", nroregistroParameter, tiporeporteParameter)
    End Function

    ''' <summary>
    ''' This takes the same two inputs as sphistoricoprestamos but calls a separate import whose
    ''' rows are mapped to sphistoricoprestamos1_Result.
    ''' </summary>
    Public Overridable Function sphistoricoprestamos1(nroregistro As Nullable(Of Integer), tiporeporte As String) As ObjectResult(Of sphistoricoprestamos1_Result)
        Dim nroregistroParameter As ObjectParameter = If(nroregistro.HasValue, New ObjectParameter("nroregistro", nroregistro), New ObjectParameter("nroregistro", GetType(Integer)))

        Dim tiporeporteParameter As ObjectParameter = If(tiporeporte IsNot Nothing, New ObjectParameter("tiporeporte", tiporeporte), New ObjectParameter("tiporeporte", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of sphistoricoprestamos1_Result)("sphistoricoprestamos1", nroregistroParameter, tiporeporteParameter)
    End Function

    ''' <summary>
    ''' Ordering is a Short here, unlike the string ordenamiento of the other listings. The
    ''' parameter type must stay Short to match this import.
    ''' </summary>
    Public Overridable Function splistarcdu(ordenamiento As Nullable(Of Short)) As ObjectResult(Of splistarcdu_Result)
        Dim ordenamientoParameter As ObjectParameter = If(ordenamiento.HasValue, New ObjectParameter("ordenamiento", ordenamiento), New ObjectParameter("ordenamiento", GetType(Short)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistarcdu_Result)("splistarcdu", ordenamientoParameter)
    End Function

    ''' <summary>
    ''' The socio range bounds are strings, so the procedure receives them as text and decides how
    ''' to compare them. Either bound may be Nothing and is then passed as NULL.
    ''' </summary>
    Public Overridable Function splistaalfabeticasocios(sociodesde As String, sociohasta As String, tiporeporte As String, fechatope As Nullable(Of Date)) As ObjectResult(Of splistaalfabeticasocios_Result)
        Dim sociodesdeParameter As ObjectParameter = If(sociodesde IsNot Nothing, New ObjectParameter("sociodesde", sociodesde), New ObjectParameter("sociodesde", GetType(String)))

        Dim sociohastaParameter As ObjectParameter = If(sociohasta IsNot Nothing, New ObjectParameter("sociohasta", sociohasta), New ObjectParameter("sociohasta", GetType(String)))

        Dim tiporeporteParameter As ObjectParameter = If(tiporeporte IsNot Nothing, New ObjectParameter("tiporeporte", tiporeporte), New ObjectParameter("tiporeporte", GetType(String)))

        ' The cut-off date follows the same typed-NULL rule as the other Date parameters.
        Dim fechatopeParameter As ObjectParameter = If(fechatope.HasValue, New ObjectParameter("fechatope", fechatope), New ObjectParameter("fechatope", GetType(Date)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistaalfabeticasocios_Result)("splistaalfabeticasocios", sociodesdeParameter, sociohastaParameter, tiporeporteParameter, fechatopeParameter)
    End Function

    ''' <summary>
    ''' This has the same four-parameter shape and null handling as splistaalfabeticasocios, but it
    ''' calls a different import and maps to its own result type.
    ''' </summary>
    Public Overridable Function splistasconprestamosocios(sociodesde As String, sociohasta As String, tiporeporte As String, fechatope As Nullable(Of Date)) As ObjectResult(Of splistasconprestamosocios_Result)
        Dim sociodesdeParameter As ObjectParameter = If(sociodesde IsNot Nothing, New ObjectParameter("sociodesde", sociodesde), New ObjectParameter("sociodesde", GetType(String)))

        Dim sociohastaParameter As ObjectParameter = If(sociohasta IsNot Nothing, New ObjectParameter("sociohasta", sociohasta), New ObjectParameter("sociohasta", GetType(String)))

        Dim tiporeporteParameter As ObjectParameter = If(tiporeporte IsNot Nothing, New ObjectParameter("tiporeporte", tiporeporte), New ObjectParameter("tiporeporte", GetType(String)))

        Dim fechatopeParameter As ObjectParameter = If(fechatope.HasValue, New ObjectParameter("fechatope", fechatope), New ObjectParameter("fechatope", GetType(Date)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistasconprestamosocios_Result)("splistasconprestamosocios", sociodesdeParameter, sociohastaParameter, tiporeporteParameter, fechatopeParameter)
    End Function

    ''' <summary>
    ''' This is the third wrapper with the sociodesde, sociohasta, tiporeporte, fechatope shape.
    ''' Changing one of these parameter lists does not change the others.
    ''' </summary>
    Public Overridable Function splistabajasocios(sociodesde As String, sociohasta As String, tiporeporte As String, fechatope As Nullable(Of Date)) As ObjectResult(Of splistabajasocios_Result)
        Dim sociodesdeParameter As ObjectParameter = If(sociodesde IsNot Nothing, New ObjectParameter("sociodesde", sociodesde), New ObjectParameter("sociodesde", GetType(String)))

        Dim sociohastaParameter As ObjectParameter = If(sociohasta IsNot Nothing, New ObjectParameter("sociohasta", sociohasta), New ObjectParameter("sociohasta", GetType(String)))

        Dim tiporeporteParameter As ObjectParameter = If(tiporeporte IsNot Nothing, New ObjectParameter("tiporeporte", tiporeporte), New ObjectParameter("tiporeporte", GetType(String)))

        Dim fechatopeParameter As ObjectParameter = If(fechatope.HasValue, New ObjectParameter("fechatope", fechatope), New ObjectParameter("fechatope", GetType(Date)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistabajasocios_Result)("splistabajasocios", sociodesdeParameter, sociohastaParameter, tiporeporteParameter, fechatopeParameter)
    End Function

    ''' <summary>
    ''' This is a command procedure: the Integer result is the affected-row count. The two Short
    ''' arguments become Short-typed parameters, or typed NULLs when they have no value.
    ''' </summary>
    Public Overridable Function spmarcarlibros(filtrodesde As String, filtrohasta As String, tipocampo As Nullable(Of Short), tipopresentacion As String, marcar As Nullable(Of Short)) As Integer
        Dim filtrodesdeParameter As ObjectParameter = If(filtrodesde IsNot Nothing, New ObjectParameter("filtrodesde", filtrodesde), New ObjectParameter("filtrodesde", GetType(String)))

        Dim filtrohastaParameter As ObjectParameter = If(filtrohasta IsNot Nothing, New ObjectParameter("filtrohasta", filtrohasta), New ObjectParameter("filtrohasta", GetType(String)))

        Dim tipocampoParameter As ObjectParameter = If(tipocampo.HasValue, New ObjectParameter("tipocampo", tipocampo), New ObjectParameter("tipocampo", GetType(Short)))

        Dim tipopresentacionParameter As ObjectParameter = If(tipopresentacion IsNot Nothing, New ObjectParameter("tipopresentacion", tipopresentacion), New ObjectParameter("tipopresentacion", GetType(String)))

        ' A marcar of Nothing is sent as NULL rather than as 0. The procedure receives no default
        ' for it from this wrapper.
        Dim marcarParameter As ObjectParameter = If(marcar.HasValue, New ObjectParameter("marcar", marcar), New ObjectParameter("marcar", GetType(Short)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("spmarcarlibros", filtrodesdeParameter, filtrohastaParameter, tipocampoParameter, tipopresentacionParameter, marcarParameter)
    End Function

    ''' <summary>
    ''' The ObjectParameter names are upper case (NURE, NULI) while the VB arguments are not. Only
    ''' the ObjectParameter name must match the import. Both values travel as Double.
    ''' </summary>
    Public Overridable Function spinsertarcl_ref(nURE As Nullable(Of Double), nULI As Nullable(Of Double)) As Integer
        Dim nUREParameter As ObjectParameter = If(nURE.HasValue, New ObjectParameter("NURE", nURE), New ObjectParameter("NURE", GetType(Double)))

        Dim nULIParameter As ObjectParameter = If(nULI.HasValue, New ObjectParameter("NULI", nULI), New ObjectParameter("NULI", GetType(Double)))

        ' The non-generic call returns the affected-row count, so a caller can compare it with 0
        ' to see whether anything was inserted.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("spinsertarcl_ref", nUREParameter, nULIParameter)
    End Function

    ''' <summary>
    ''' This takes the same NURE and NULI pair as spinsertarcl_ref, sent to the delete import. The
    ''' return value is again the affected-row count.
    ''' </summary>
    Public Overridable Function speliminarcl_ref(nURE As Nullable(Of Double), nULI As Nullable(Of Double)) As Integer
        Dim nUREParameter As ObjectParameter = If(nURE.HasValue, New ObjectParameter("NURE", nURE), New ObjectParameter("NURE", GetType(Double)))

        Dim nULIParameter As ObjectParameter = If(nULI.HasValue, New ObjectParameter("NULI", nULI), New ObjectParameter("NULI", GetType(Double)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("speliminarcl_ref", nUREParameter, nULIParameter)
    End Function

    ''' <summary>
    ''' The desde and hasta values here are Dates, whereas splistalibros uses strings for its desde
    ''' and hasta. Each wrapper's types follow its own import.
    ''' </summary>
    Public Overridable Function splistaincorporaciones(desde As Nullable(Of Date), hasta As Nullable(Of Date), ordenamiento As String) As ObjectResult(Of splistaincorporaciones_Result)
        Dim desdeParameter As ObjectParameter = If(desde.HasValue, New ObjectParameter("desde", desde), New ObjectParameter("desde", GetType(Date)))

        Dim hastaParameter As ObjectParameter = If(hasta.HasValue, New ObjectParameter("hasta", hasta), New ObjectParameter("hasta", GetType(Date)))

        Dim ordenamientoParameter As ObjectParameter = If(ordenamiento IsNot Nothing, New ObjectParameter("ordenamiento", ordenamiento), New ObjectParameter("ordenamiento", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistaincorporaciones_Result)("splistaincorporaciones", desdeParameter, hastaParameter, ordenamientoParameter)
    End Function

    ''' <summary>
    ''' The field to filter on and the filter value are both plain strings passed through unchanged.
    ''' Nothing is validated or escaped here, and how they are combined is decided inside the
    ''' procedure.
    ''' </summary>
    Public Overridable Function splistalibrosprestados(campofiltro As String, filtro As String) As ObjectResult(Of splistalibrosprestados_Result)
        Dim campofiltroParameter As ObjectParameter = If(campofiltro IsNot Nothing, New ObjectParameter("campofiltro", campofiltro), New ObjectParameter("campofiltro", GetType(String)))

        Dim filtroParameter As ObjectParameter = If(filtro IsNot Nothing, New ObjectParameter("filtro", filtro), New ObjectParameter("filtro", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistalibrosprestados_Result)("splistalibrosprestados", campofiltroParameter, filtroParameter)
    End Function

    ''' <summary>
    ''' The range bounds, the filter field and the ordering are all optional strings. Any of them
    ''' left as Nothing reaches the procedure as a String-typed NULL.
    ''' </summary>
    Public Overridable Function splistalibros(desde As String, hasta As String, campofiltro As String, ordenamiento As String) As ObjectResult(Of splistalibros_Result)
        Dim desdeParameter As ObjectParameter = If(desde IsNot Nothing, New ObjectParameter("desde", desde), New ObjectParameter("desde", GetType(String)))

        Dim hastaParameter As ObjectParameter = If(hasta IsNot Nothing, New ObjectParameter("hasta", hasta), New ObjectParameter("hasta", GetType(String)))

        Dim campofiltroParameter As ObjectParameter = If(campofiltro IsNot Nothing, New ObjectParameter("campofiltro", campofiltro), New ObjectParameter("campofiltro", GetType(String)))

        Dim ordenamientoParameter As ObjectParameter = If(ordenamiento IsNot Nothing, New ObjectParameter("ordenamiento", ordenamiento), New ObjectParameter("ordenamiento", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistalibros_Result)("splistalibros", desdeParameter, hastaParameter, campofiltroParameter, ordenamientoParameter)
    End Function

    ''' <summary>
    ''' The old pair (OLDNUCO, OLDMATE) and the new pair (NUCO, MATE) are passed together, so the
    ''' procedure receives both the current and the replacement values in one call. The Integer
    ''' result is the affected-row count.
    ''' </summary>
    Public Overridable Function spmodificarcdu(oLDNUCO As String, oLDMATE As String, nUCO As String, mATE As String) As Integer
        Dim oLDNUCOParameter As ObjectParameter = If(oLDNUCO IsNot Nothing, New ObjectParameter("OLDNUCO", oLDNUCO), New ObjectParameter("OLDNUCO", GetType(String)))

        Dim oLDMATEParameter As ObjectParameter = If(oLDMATE IsNot Nothing, New ObjectParameter("OLDMATE", oLDMATE), New ObjectParameter("OLDMATE", GetType(String)))

        Dim nUCOParameter As ObjectParameter = If(nUCO IsNot Nothing, New ObjectParameter("NUCO", nUCO), New ObjectParameter("NUCO", GetType(String)))

        Dim mATEParameter As ObjectParameter = If(mATE IsNot Nothing, New ObjectParameter("MATE", mATE), New ObjectParameter("MATE", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("spmodificarcdu", oLDNUCOParameter, oLDMATEParameter, nUCOParameter, mATEParameter)
    End Function

    ''' <summary>
    ''' The whole filter is sent as one string. Its format is defined by the procedure, not by this
    ''' wrapper.
    ''' </summary>
    Public Overridable Function splistalibrosavanzada(filtro As String, ordenamiento As String) As ObjectResult(Of splistalibrosavanzada_Result)
        Dim filtroParameter As ObjectParameter = If(filtro IsNot Nothing, New ObjectParameter("filtro", filtro), New ObjectParameter("filtro", GetType(String)))

        Dim ordenamientoParameter As ObjectParameter = If(ordenamiento IsNot Nothing, New ObjectParameter("ordenamiento", ordenamiento), New ObjectParameter("ordenamiento", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of splistalibrosavanzada_Result)("splistalibrosavanzada", filtroParameter, ordenamientoParameter)
    End Function

    ''' <summary>
    ''' This procedure takes no parameters, so ExecuteFunction is called with the import name alone.
    ''' </summary>
    Public Overridable Function spinformaciongeneral() As ObjectResult(Of spinformaciongeneral_Result)
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of spinformaciongeneral_Result)("spinformaciongeneral")
    End Function

    ''' <summary>
    ''' Here nroregistro is a String, unlike the Integer form in the historico wrappers, because
    ''' each parameter type follows its own import. numo and fechahasta become typed NULLs when
    ''' absent.
    ''' </summary>
    Public Overridable Function spreclamacion(nroregistro As String, tiporeporte As String, numo As Nullable(Of Integer), fechahasta As Nullable(Of Date)) As ObjectResult(Of spreclamacion_Result)
        Dim nroregistroParameter As ObjectParameter = If(nroregistro IsNot Nothing, New ObjectParameter("nroregistro", nroregistro), New ObjectParameter("nroregistro", GetType(String)))

        Dim tiporeporteParameter As ObjectParameter = If(tiporeporte IsNot Nothing, New ObjectParameter("tiporeporte", tiporeporte), New ObjectParameter("tiporeporte", GetType(String)))

        Dim numoParameter As ObjectParameter = If(numo.HasValue, New ObjectParameter("numo", numo), New ObjectParameter("numo", GetType(Integer)))

        Dim fechahastaParameter As ObjectParameter = If(fechahasta.HasValue, New ObjectParameter("fechahasta", fechahasta), New ObjectParameter("fechahasta", GetType(Date)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of spreclamacion_Result)("spreclamacion", nroregistroParameter, tiporeporteParameter, numoParameter, fechahastaParameter)
    End Function

    ''' <summary>
    ''' The first argument is sent as NUREanterior and the second as NUREnuevo. Swapping them at the
    ''' call site would reverse the change, since both are Doubles and the compiler cannot tell them
    ''' apart.
    ''' </summary>
    Public Overridable Function spcambiarcl_ref(nUREanterior As Nullable(Of Double), nUREnuevo As Nullable(Of Double)) As Integer
        Dim nUREanteriorParameter As ObjectParameter = If(nUREanterior.HasValue, New ObjectParameter("NUREanterior", nUREanterior), New ObjectParameter("NUREanterior", GetType(Double)))

        Dim nUREnuevoParameter As ObjectParameter = If(nUREnuevo.HasValue, New ObjectParameter("NUREnuevo", nUREnuevo), New ObjectParameter("NUREnuevo", GetType(Double)))

        ' The affected-row count lets a caller check whether any row carried the old value.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("spcambiarcl_ref", nUREanteriorParameter, nUREnuevoParameter)
    End Function

End Class
