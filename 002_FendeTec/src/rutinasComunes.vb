Imports datos
Imports System.Data
Imports Servicios
Imports Servicios.dataAccessHandler
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Globalization
Imports System.IO
Imports System.Configuration
Imports System.Collections.Generic
Imports System.Linq

''' <summary>
''' Shared helpers for a library-loans desktop program. They cover loan and reservation dialogs,
''' member and copy status messages, licence-derived limits, settings read from the parametros row,
''' cover images and reports. They also build connection strings, run schema scripts, make backups,
''' send e-mail and clear forms. Most settings are fetched again through DALPARAMETROS.listarP on
''' every access, so folders, SMTP data and limits follow the stored row; the user name is the only
''' state the module keeps. The licence limits form a chain: tipoDeLicencia and
''' tipoDeLicenciaUsuarios decode the stored registration key, and the nro…Permitidos properties
''' turn those tiers into counts that sesionPermitida compares against. Connection strings all come
''' from stringDeConexion, where integrated login is replaced by the saved login, and the script
''' runners cut text into batches at GO lines before executing each one.
''' </summary>
Module rutinasComunes
    ''' <summary>
    ''' gdi32 imports used by agregarFuente to add or remove a font file in the system font table;
    ''' the W entry points take the path as UTF-16 through LPWStr, and SetLastError lets
    ''' Marshal.GetLastWin32Error read the failure code right after the call.
    ''' </summary>
    <DllImport("gdi32.dll", EntryPoint:="AddFontResourceW", SetLastError:=True)>
    Public Function AddFontResource(<[In]> <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer

    End Function
    ''' <summary>
    ''' Counterpart of AddFontResource for the same path string; agregarFuente calls it before
    ''' AddFontResource with the identical path.
    ''' </summary>
    <DllImport("gdi32.dll", EntryPoint:="RemoveFontResourceW", SetLastError:=True)>
    Public Function RemoveFontResource(<[In]> <MarshalAs(UnmanagedType.LPWStr)> ByVal lpFileName As String) As Integer

    End Function

    ''' <summary>
    ''' Sort orders start at 1, so Autor is 2, Titulo 3 and Materia 4; any integer stored or
    ''' compared against this enum must use those values.
    ''' </summary>
    Public Enum ordenamiento
        Registro = 1
        Autor
        Titulo
        Materia
    End Enum
    ''' <summary>
    ''' Backing field for nombreUsuario; it starts as the empty string and holds whatever the last
    ''' caller set, shared by every form that reads it.
    ''' </summary>
    Private _nombreUsuario As String = String.Empty
    ''' <summary>
    ''' Removes diacritics by decomposing to FormD, where an accented letter becomes a base letter
    ''' followed by combining marks, and then dropping every NonSpacingMark. For example, "Canción"
    ''' splits 'ó' into 'o' plus a combining acute and comes back as "Cancion", and 'ñ' becomes 'n'.
    ''' The result is not recomposed, so it stays in decomposed form.
    ''' </summary>
    Function quitarAcentos(ByVal s As String) As String
        Dim normalizedString As String = s.Normalize(System.Text.NormalizationForm.FormD)
        Dim stringBuilder As StringBuilder = New StringBuilder
        For i As Integer = 0 To normalizedString.Length - 1
            Dim c As Char = normalizedString(i)
            If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then
                stringBuilder.Append(c)
            End If
        Next
        Return stringBuilder.ToString()
    End Function

    ''' <summary>
    ''' Builds a DataTable whose columns are the public properties of the first element's runtime
    ''' type, and copies each element's values into one row by property name. Nullable(Of X)
    ''' properties get a column of type X, since a DataColumn cannot take a Nullable type.
    ''' </summary>
    Function ConvertToDataTable(Of t)(ByVal list As IList(Of t)) As DataTable
        Dim table As New DataTable()
        ' Returns before list.First is touched, because First throws on an empty list; the caller
        ' then gets a table with no columns and no rows.
        If Not list.Any() Then Return table
        ' Columns come from the first element's type, not from t, so every later element must
        ' expose properties with the same names, or the per-element lookup below finds nothing to
        ' read.
        Dim fields() = list.First.GetType.GetProperties
        For Each field As PropertyInfo In fields
            table.Columns.Add(field.Name, If(Nullable.GetUnderlyingType(field.PropertyType), field.PropertyType))
        Next
        For Each elemento In list
            Dim row = table.NewRow
            For Each proppertyInfo As PropertyInfo In fields
                ' The property is looked up again on each element's own runtime type, so an
                ' element of a derived type is read through its own property of that name.
                Dim propertyObj = elemento.GetType().GetProperty(proppertyInfo.Name)
                Dim j = row(proppertyInfo.Name)
                ' A Nothing value is stored as DBNull.Value, the marker a DataTable uses for a
                ' missing value; the getter runs twice per cell, once for the test and once for
                ' the value.
                row(proppertyInfo.Name) = If(propertyObj.GetValue(elemento) Is Nothing, DBNull.Value, propertyObj.GetValue(elemento))
            Next
            table.Rows.Add(row)
        Next
        Return table
    End Function

    ''' <summary>
    ''' Starts EXCEL.EXE with Hoja as its only argument, so the executable must be found by the
    ''' system's program lookup; any failure to start propagates to the caller.
    ''' </summary>
    Public Sub openExcelFile(ByVal Hoja As String)
        System.Diagnostics.Process.Start("EXCEL.EXE", Hoja)
    End Sub

    ''' <summary>
    ''' Opens the loan dialog for copy NULI and member NUSO and returns True only when the dialog
    ''' closes with OK. Any exception while creating or showing the form is swallowed and yields
    ''' False, the same as a cancelled loan.
    ''' </summary>
    Function prestarDocumento(NULI As Double, NUSO As Double, CURS As String) As Boolean
        Try
            Dim form As New FormaPrestamoSocio
            form.NUSO = NUSO
            form.NULI = NULI
            Return form.ShowDialog() = DialogResult.OK
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Unlike prestarDocumento, this returns True whenever the reservation dialog was shown and
    ''' closed, whatever button ended it; False comes only from an exception while creating or
    ''' showing it.
    ''' </summary>
    Function reservarDocumento(NULI As Double, NUSO As Double, CURS As String) As Boolean
        Try
            Dim form As New FormaReservarLibro
            form.NUSO = NUSO
            form.NULI = NULI
            form.ShowDialog()
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' A returned document that members have reserved is offered to one of them.
    ''' </summary>
    Sub ofrecerReserva(NULI As Double)
        ' A non-Nothing result from reservado means the copy has a pending reservation; only then
        ' is the assignment dialog opened, so returning a copy nobody reserved shows nothing.
        Dim dalReservas As New DALRESERVAS
        If dalReservas.reservado(NULI) IsNot Nothing Then
            Dim forma As New FormaAsignacionReserva
            forma.NULI = NULI
            forma.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Mono's grid keeps painting from the column it last scrolled to, and fails once its columns
    ''' are gone: the current cell goes back to the first column while they are there.
    ''' </summary>
    Sub volverAPrimeraColumna(grid As DataGridView)
        ' With no current row there is no cell to move to, so the grid is left untouched; column 0
        ' is made visible first because a hidden cell cannot become CurrentCell.
        If grid.CurrentRow IsNot Nothing Then
            grid.Columns(0).Visible = True
            grid.CurrentCell = grid.CurrentRow.Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Report file archivo with the documents given and the texts of its formula fields: shown in
    ''' FormaReporte, or printed on the printer named by impresora. With no documents, only a
    ''' message.
    ''' </summary>
    Sub reporteDeLibros(archivo As String, libros As List(Of VLibros), formulas As Dictionary(Of String, String), impresora As String)
        If libros.Count = 0 Then
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' The report file is loaded from archivo and fed a DataTable built from the VLibros public
        ' properties, so the report's database fields must be named like those properties.
        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        reporte.FileName = archivo
        reporte.Load(reporte.FileName)
        reporte.SetDataSource(ConvertToDataTable(libros))
        ' Each key must name a formula field that exists in the report, and its value replaces
        ' that field's whole formula text before the report is shown or printed.
        For Each formula In formulas
            reporte.DataDefinition.FormulaFields(formula.Key).Text = formula.Value
        Next
        ' Nothing selects the on-screen preview; any other value, including an empty string, is
        ' sent to the printer with that name using new default page settings.
        If impresora Is Nothing Then
            Dim forma As New FormaReporte(reporte)
            forma.ShowDialog()
        Else
            Dim printerName As New Printing.PrinterSettings
            printerName.PrinterName = impresora
            reporte.PrintToPrinter(printerName, New Printing.PageSettings(), False)
        End If
    End Sub

    ''' <summary>
    ''' Read through listarP on every access rather than cached, so a limit saved elsewhere applies
    ''' on the next read; condicionSocio uses it as the loan ceiling.
    ''' </summary>
    ReadOnly Property nroMaxPrestamosPorSocio As Integer
        Get
            Dim bd As New DALPARAMETROS
            Return bd.listarP.ejemplaressocio
        End Get
    End Property
    ''' <summary>
    ''' Loan length in days for a member, also fetched again through listarP each time it is read.
    ''' </summary>
    ReadOnly Property nroDiasPrestamo As Integer
        Get
            Dim bd As New DALPARAMETROS
            Return bd.listarP.nrodiassocio
        End Get
    End Property

    Public Property nombreUsuario As String
        Get
            Return _nombreUsuario
        End Get
        Set(ByVal value As String)
            _nombreUsuario = value
        End Set
    End Property
    ''' <summary>
    ''' Builds the warning shown before lending to member NUSO. It adds a line when one more loan
    ''' would pass the limit and a line when the member's BAJA date is before today, and appends the
    ''' question only if either applies. An empty string means there is no objection. Example: with
    ''' a limit of 3 and 3 loans held, 3 + 1 &gt; 3 produces the loan warning.
    ''' </summary>
    ReadOnly Property condicionSocio(NUSO As Double) As String
        Get
            Dim retorno = String.Empty
            Dim nrop As Integer
            Dim dalAlumnos As New DALALUMNOS
            nrop = dalAlumnos.nroprestamos(NUSO)
            Dim dal As New DALSOCIOS
            ' The name is formatted as NOMB, then a comma and APEL; Socio is asked again for each
            ' field used here and below.
            Dim nombreSocio As String = dal.Socio(NUSO).NOMB & ", " & dal.Socio(NUSO).APEL
            If nrop + 1 > nroMaxPrestamosPorSocio Then
                retorno = nombreSocio & " tiene " & nrop & " ejemplares prestados,"

            End If
            ' When only this condition holds, the text starts with a line break because retorno
            ' was still empty.
            If dal.Socio(NUSO).BAJA < Today Then
                retorno += vbNewLine & "debe renovar la cuota "

            End If
            If retorno.Length > 0 Then
                retorno += " ¿se le presta?"
            End If
            Return retorno
        End Get
    End Property


    ''' <summary>
    ''' Returns an empty string when nothing blocks the copy. A current loan produces the borrower's
    ''' name, but when the copy's DESI flag is set its message replaces the loan message instead of
    ''' being added to it.
    ''' </summary>
    ReadOnly Property condicionLibro(NULI As Double) As String
        Get
            Dim retorno = String.Empty
            Dim DALAlumnos As New DALALUMNOS
            ' verificando si esta prestado
            Dim a As datos.ALUMNOS = DALAlumnos.prestado(NULI)
            If Not a Is Nothing Then
                Dim dal As New DALSOCIOS
                Dim s = dal.Socio(a.NUSO)
                retorno = " Está prestado a " & s.NOMB & ", " & s.APEL
            End If
            Dim dalLibros As New DALlIBROS
            Dim l As datos.LIBROS = dalLibros.listar_libro(NULI)
            ' DESI = True overwrites whatever was set above; listar_libro must return a copy here,
            ' since its result is read without a check.
            If l.DESI = True Then
                retorno = " Ejemplar: " & l.TITU & " no está en prestamo  "
            End If
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' Uses the same loan check as condicionLibro without looking up the member or the copy, and
    ''' returns only the fixed text PRESTADO or an empty string.
    ''' </summary>
    ReadOnly Property condicionLibroSinSocio(NULI As Double) As String
        Get
            Dim retorno = String.Empty
            Dim DALAlumnos As New DALALUMNOS
            ' verificando si esta prestado
            Dim a As datos.ALUMNOS = DALAlumnos.prestado(NULI)
            If Not a Is Nothing Then
                retorno = "PRESTADO"
            End If
            Return retorno
        End Get
    End Property
    ''' <summary>
    ''' Minimum member age from the parametros row: 14 when edadminimasocio is Nothing, and 0 when
    ''' listarP returns no row at all.
    ''' </summary>
    ReadOnly Property edadInfantil As Integer
        Get
            Dim retorno As Integer = 0
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Not parametro Is Nothing Then
                ' IIf evaluates both branches and returns an Object that is converted to Integer
                ' when assigned; with no stored value the result is 14.
                retorno = IIf(parametro.edadminimasocio Is Nothing, 14, parametro.edadminimasocio)
            End If

            Return retorno
        End Get
    End Property
    ''' <summary>
    ''' True exactly when prestado finds a current loan record for copy NULI; it is the Boolean form
    ''' of condicionLibroSinSocio.
    ''' </summary>
    ReadOnly Property estaPrestado(NULI As Double) As Boolean
        Get
            Dim retorno As String = String.Empty
            Dim DALAlumnos As New DALALUMNOS
            ' verificando si esta prestado
            Dim a As datos.ALUMNOS = DALAlumnos.prestado(NULI)
            If Not a Is Nothing Then

                Return True
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Licence tiers decoded from the registration key. The numbers matter because tipoDeLicencia
    ''' computes an Integer that is converted to this enum on return.
    ''' </summary>
    Enum tipoLicencia
        evaluacion = 0
        personal = 1
        preciomás2usuarios = 2
        preciomás5usuarios = 3
        preciomás10usuarios = 4
        cincomil = 5
        dosmil = 6
        ilimitada = 7
    End Enum

    ''' <summary>
    ''' Decodes the stored registration key with LicKey, salted with the registered user followed by
    ''' the company, and checks options 1, 5, 6 and 7 in that order. Each enabled option overwrites
    ''' the result, so the last one in that order wins. Example: a key enabling options 1 and 6
    ''' gives 6, dosmil. A missing key, or one with none of those options, gives 0, evaluacion.
    ''' Values 2 to 4 never come from here, since those options are not checked.
    ''' </summary>
    Public ReadOnly Property tipoDeLicencia() As tipoLicencia
        Get
            Dim claveregistro, empresa As String
            Dim lic As New LicKey
            Dim retorno As Integer = 0
            Dim bd As New DALPARAMETROS
            Dim parametro As datos.parametros = bd.listarP()
            ' The row returned by listarP is read without a check, so the parametros row must
            ' exist whenever the licence tier is asked for.
            claveregistro = parametro.claveregistro
            Dim usuario As String = parametro.usuarioregistro
            empresa = parametro.empresa
            If Not claveregistro Is Nothing Then
                ' Salt and KeyCode are set before any OptionEnabled call; the salt is the user
                ' name and the company joined with no separator.
                lic.Salt = usuario & empresa
                lic.KeyCode = claveregistro
                If lic.OptionEnabled(1) Then
                    retorno = 1
                End If


                If lic.OptionEnabled(5) Then
                    retorno = 5
                End If

                If lic.OptionEnabled(6) Then
                    retorno = 6
                End If

                If lic.OptionEnabled(7) Then
                    retorno = 7
                End If
            Else
                retorno = 0
            End If
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' User-count tiers numbered independently of tipoLicencia: ilimitada is 5 here but 7 there, so
    ''' values must not be cast between the two enums.
    ''' </summary>
    Enum tipoLicenciaUsuarios
        evaluacion = 0
        personal = 1
        dos = 2
        cinco = 3
        diez = 4
        ilimitada = 5
    End Enum
    ''' <summary>
    ''' Decodes the key the same way as tipoDeLicencia, but options 1 to 4 map to the same numbers
    ''' and option 7 maps to 5, ilimitada. The last enabled option in checking order wins; for
    ''' example, options 2 and 7 give 5.
    ''' </summary>
    ReadOnly Property tipoDeLicenciaUsuarios() As tipoLicenciaUsuarios
        Get
            Dim claveregistro, empresa As String
            Dim lic As New LicKey
            Dim retorno As Integer = 0
            Dim bd As New DALPARAMETROS
            Dim parametro As datos.parametros = bd.listarP()
            claveregistro = parametro.claveregistro
            Dim usuario As String = parametro.usuarioregistro
            empresa = parametro.empresa
            If Not claveregistro Is Nothing Then
                lic.Salt = usuario & empresa
                lic.KeyCode = claveregistro
                If lic.OptionEnabled(1) Then
                    retorno = 1
                End If
                If lic.OptionEnabled(2) Then
                    retorno = 2
                End If
                If lic.OptionEnabled(3) Then
                    retorno = 3
                End If
                If lic.OptionEnabled(4) Then
                    retorno = 4
                End If

                If lic.OptionEnabled(7) Then
                    retorno = 5
                End If
            Else
                retorno = 0
            End If
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' Screen modes numbered from 1: consulta is 1, modificacion 2, and so on up to
    ''' librospendientes at 7.
    ''' </summary>
    Enum tipoPantalla
        consulta = 1
        modificacion
        nuevoregistro
        reporte
        reclamacion
        prestamo
        librospendientes
    End Enum

    ''' <summary>
    ''' Copy limit for each licence tier. Tiers without a Case, such as preciomás2usuarios, leave 0.
    ''' ilimitada uses Int32.MaxValue, so no Integer count can exceed it.
    ''' </summary>
    ReadOnly Property nroLibrosPermitidos() As Integer
        Get
            Dim retorno As Integer = 0
            Select Case tipoDeLicencia

                Case tipoLicencia.evaluacion
                    retorno = 100
                Case tipoLicencia.personal
                    retorno = 500
                Case tipoLicencia.cincomil
                    retorno = 5000
                Case tipoLicencia.dosmil
                    retorno = 2000
                Case tipoLicencia.ilimitada
                    retorno = Int32.MaxValue

            End Select
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' Member limits with the same tiers as nroLibrosPermitidos: evaluation allows 5, personal 10,
    ''' dosmil 100, cincomil 500, and tiers without a Case 0.
    ''' </summary>
    ReadOnly Property nroSociosPermitidos() As Integer
        Get
            Dim retorno As Integer = 0
            Select Case tipoDeLicencia

                Case tipoLicencia.evaluacion
                    retorno = 5
                Case tipoLicencia.personal
                    retorno = 10
                Case tipoLicencia.cincomil
                    retorno = 500
                Case tipoLicencia.dosmil
                    retorno = 100
                Case tipoLicencia.ilimitada
                    retorno = Int32.MaxValue

            End Select
            Return retorno
        End Get
    End Property


    ''' <summary>
    ''' Concurrent-user limit per tipoLicenciaUsuarios. Evaluation and personal both allow 1, and
    ''' every tier in that enum has a Case, so 0 comes only from a value outside it.
    ''' </summary>
    ReadOnly Property nroUsuariosPermitidos() As Integer
        Get
            Dim retorno As Integer = 0
            Select Case tipoDeLicenciaUsuarios

                Case tipoLicenciaUsuarios.evaluacion
                    retorno = 1
                Case tipoLicenciaUsuarios.personal
                    retorno = 1
                Case tipoLicenciaUsuarios.dos
                    retorno = 2
                Case tipoLicenciaUsuarios.cinco
                    retorno = 5
                Case tipoLicenciaUsuarios.diez
                    retorno = 10
                Case tipoLicenciaUsuarios.ilimitada
                    retorno = Int32.MaxValue

            End Select
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' Opens url with the system's handler. On non-Unix platforms the URL itself is the file to
    ''' start, and on Unix xdg-open is run with the URL as its argument.
    ''' </summary>
    Sub gbWinWeb(ByVal url As String)
        Dim sInfo As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo(url)
        ' Mono on Unix no longer hands a URL to xdg-open: it is started with the URL.
        If Environment.OSVersion.Platform = PlatformID.Unix Then sInfo = New System.Diagnostics.ProcessStartInfo("xdg-open", url)
        System.Diagnostics.Process.Start(sInfo)
    End Sub


    ''' <summary>
    ''' Records this process's session. eliminar is called for the machine before existeconexion is
    ''' asked, and the row is inserted only when no entry remains for that machine and process id;
    ''' fecha is stored as the Long given.
    ''' </summary>
    Sub registroInicioSesion(username As String, fecha As Long, maquina As String, idproceso As Integer)
        Dim conexion As New DALConexionUsuarios
        conexion.eliminar(maquina)
        If Not conexion.existeconexion(maquina, idproceso) Then
            conexion.insertar(username, fecha, maquina, idproceso)
        End If

    End Sub
    ''' <summary>
    ''' False only when more sessions are connected than the licence allows. An equal count passes:
    ''' with a limit of 2 and 2 rows connected, this one included, the session is allowed.
    ''' </summary>
    Function sesionPermitida() As Boolean
        Dim conexion As New DALConexionUsuarios
        If conexion.cantidadconectados() > nroUsuariosPermitidos Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Dado un servidor de bases de datos, rellena el combo tablas con las tablas de la BD.
    '''  retorna la cadena de conexión actualizada
    ''' </summary>
    ''' <param name="cmbTablas">control combo donde se mostrarán las tablas de la BD</param>
    ''' <param name="servername">Nombre del servidor</param>
    ''' <param name="BD">Nombre de la base de datos</param>
    ''' <param name="validacionIntegrada">indica el tipo de validación. Si es falso entonces los 2 últimos parámetros son requeridos</param>
    ''' <param name="userid">Cuando validacionIntegrada=Falso, el client id con el que se va a conectar</param>
    ''' <param name="clave">Cuando validacionIntegrada=Falso, el password del client id con el que se va a conectar</param>
    ''' <returns>String, la cadena de conexión</returns>
    ''' <remarks></remarks>
    Public Function connectionBD(ByVal cmbTablas As ComboBox, ByVal servername As String, ByVal BD As String, ByVal validacionIntegrada As Boolean, _
                             ByVal userid As String, ByVal clave As String) As String
        ' Builds the connection string, opens it and lists the base tables of that schema in name
        ' order into cmbTablas. The string is returned only when the connection opens and the
        ' schema has at least one table, otherwise the empty string, so callers treat an empty
        ' schema like a failed connection.
        Dim retorno As String = stringDeConexion(servername, BD, validacionIntegrada, userid, clave)
        ' Intento verificar si existe base de datos
        Dim cn As New MySqlConnection(retorno)
        Try
            cn.Open()
            Dim cm As New MySqlCommand("select table_name from information_schema.tables where table_schema = database() and table_type = 'BASE TABLE' order by table_name", cn)
            Dim dr As MySqlDataReader
            dr = cm.ExecuteReader()
            ' si es la primera vez no hay tablas
            If Not dr.HasRows Then
                retorno = String.Empty
            Else
                ' cmbTablas may be Nothing, in which case the call only tests the connection;
                ' items are appended, so a combo that already has entries keeps them.
                If Not cmbTablas Is Nothing Then
                    Do While dr.Read

                        cmbTablas.Items.Add(dr.Item(0))
                    Loop
                End If
            End If

            ' The reader is closed before the Finally closes the connection; if an exception skips
            ' this, closing the connection releases it.
            dr.Close()
        Catch ex As Exception
            retorno = String.Empty
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        Return retorno

    End Function


    ''' <summary>
    ''' Tests a server by connecting to its mysql system schema and returns the connection string
    ''' only when that schema holds base tables. Any error gives the empty string.
    ''' servidoresDisponibles relies on this to detect a local server.
    ''' </summary>
    Public Function connectionBD(ByVal servername As String, ByVal validacionIntegrada As Boolean, _
                                 ByVal userid As String, ByVal clave As String) As String
        Dim retorno As String = stringDeConexion(servername, "mysql", validacionIntegrada, userid, clave)

        ' Intento verificar si existe base de datos
        Dim cn As New MySqlConnection(retorno)
        Try
            cn.Open()
            Dim cm As New MySqlCommand("select table_name from information_schema.tables where table_schema = database() and table_type = 'BASE TABLE' order by table_name", cn)
            Dim dr As MySqlDataReader
            dr = cm.ExecuteReader()
            ' si es la primera vez no hay tablas
            If Not dr.HasRows Then
                retorno = String.Empty
            End If
            dr.Close()
        Catch ex As Exception
            retorno = String.Empty
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        Return retorno

    End Function


    ''' <summary>
    ''' With validacionIntegrada False the given user and password are used; with True, userid and
    ''' clave are ignored and the saved login is copied in. Server and Database are set last, so
    ''' they always come from the arguments.
    ''' </summary>
    Public Function stringDeConexion(ByVal servername As String, ByVal database As String, ByVal validacionIntegrada As Boolean, _
                             ByVal userid As String, ByVal clave As String) As String
        Dim cadCon As String
        Dim CS As New MySqlConnectionStringBuilder()

        If Not validacionIntegrada Then
            CS.UserID = userid
            CS.Password = clave
        Else
            usarLoginGuardado(CS)
        End If
        CS.Server = servername
        CS.Database = database
        cadCon = CS.ConnectionString
        Return cadCon

    End Function

    ''' <summary>
    ''' MariaDB has no Windows authentication: where the code asks for it, the connection uses the
    ''' login saved in the syverexEntities connection string.
    ''' </summary>
    Public Sub usarLoginGuardado(ByVal CS As MySqlConnectionStringBuilder)
        ' The saved string is parsed by the same builder and only its UserID and Password are
        ' taken; its server and database are left behind.
        Dim guardada As New MySqlConnectionStringBuilder(New dataAccessHandler.DALPARAMETROSBD().StringDeConexionBD)
        CS.UserID = guardada.UserID
        CS.Password = guardada.Password
    End Sub

    ''' <summary>
    ''' MariaDB offers no list of the servers on the network: the list holds this machine's server
    ''' when it answers, in the columns of SQL Server's list (ServerName, InstanceName).
    ''' </summary>
    Public Function servidoresDisponibles() As DataTable
        ' Both columns are untyped, and InstanceName is always the empty string because each row
        ' names a server without an instance.
        Dim servidores As New DataTable
        servidores.Columns.Add("ServerName")
        servidores.Columns.Add("InstanceName")
        ' Integrated login here means the saved credentials, so localhost is listed only when that
        ' login opens its mysql schema and the schema has tables.
        If connectionBD("localhost", True, Nothing, Nothing) <> "" Then
            servidores.Rows.Add("localhost", "")
        End If
        Return servidores
    End Function
    ''' <summary>
    ''' Saves the PictureBox image as GIF in the covers folder under an eight-digit name taken from
    ''' the copy number, then returns that name; for example, NULI 42 gives 00000042.gif. Any
    ''' failure, including a PictureBox with no image, returns the empty string instead.
    ''' </summary>
    Public Function guardaImagen(ByVal NULI As Double, ByVal imagen As PictureBox) As String
        Dim strImagen As String
        Dim img As Image
        ' CInt rounds NULI to the nearest integer, with halves going to even, before padding; a
        ' number of nine or more digits is kept whole, not cut to eight.
        strImagen = CInt(NULI).ToString.PadLeft(8, "0") & ".gif"
        Try
            img = imagen.Image
            ' Se verifica si existe el directorio
            If Not System.IO.Directory.Exists(directorioPortadas) Then
                System.IO.Directory.CreateDirectory(directorioPortadas)
            End If
            If System.IO.File.Exists(directorioPortadas & strImagen) Then
                ' Existe el archivo ya, se borra y se redefine
                System.IO.File.Delete(directorioPortadas & strImagen)
                ' GetFullPath resolves a relative rutaPortadas against the current directory; the
                ' default folder is already absolute because it starts from the startup path.
                img.Save(Path.GetFullPath(directorioPortadas & strImagen), System.Drawing.Imaging.ImageFormat.Gif)
            Else
                img.Save(Path.GetFullPath(directorioPortadas & strImagen), System.Drawing.Imaging.ImageFormat.Gif)
            End If
        Catch ex As Exception
            strImagen = String.Empty
        End Try
        Return strImagen

    End Function
    ''' <summary>
    ''' Same save as the other overload but into directorio, which is not created here. directorio
    ''' must already end with a separator, since the file name is appended directly.
    ''' </summary>
    Public Function guardaImagen(ByVal NULI As Double, ByVal imagen As PictureBox, ByVal directorio As String) As String
        Dim strImagen As String
        Dim img As Image
        strImagen = CInt(NULI).ToString.PadLeft(8, "0") & ".gif"
        Try
            img = imagen.Image
            If System.IO.File.Exists(directorio & strImagen) Then
                ' Existe el archivo ya, se borra y se redefine
                System.IO.File.Delete(directorio & strImagen)
                img.Save(Path.GetFullPath(directorio & strImagen), System.Drawing.Imaging.ImageFormat.Gif)
            Else
                img.Save(Path.GetFullPath(directorio & strImagen), System.Drawing.Imaging.ImageFormat.Gif)
            End If
        Catch ex As Exception
            strImagen = String.Empty
        End Try
        Return strImagen

    End Function

    ''' <summary>
    ''' Loads a file from the covers folder into the PictureBox, leaving the current image untouched
    ''' when the file is missing. The bytes are copied into a MemoryStream so the file closes when
    ''' Using ends, while the image keeps the stream it was created from.
    ''' </summary>
    Public Sub MostrarFoto(ByVal foto As String, ByVal pictureBox As PictureBox)
        Dim sFileName As String
        sFileName = directorioPortadas & foto
        Try

            If Not File.Exists(sFileName) Then
                Exit Sub
            End If
            Using fs As FileStream = File.OpenRead(sFileName)
                Dim ms As New MemoryStream
                ' SetLength sizes the stream so GetBuffer returns an array long enough to read the
                ' file into; the position stays at 0, where FromStream starts reading.
                ms.SetLength(fs.Length)
                fs.Read(ms.GetBuffer, 0, Fix(fs.Length))
                pictureBox.Image = System.Drawing.Image.FromStream(ms)
            End Using

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loads the image the same way, but the path is directorio, a backslash and then nombre, so a
    ''' directorio that already ends with a separator gets a doubled one.
    ''' </summary>
    Public Sub MostrarFoto(ByVal nombre As String, ByVal directorio As String, ByVal pictureBox As PictureBox)
        Dim sFileName As String
        sFileName = directorio & "\" & nombre
        Try
            If Not File.Exists(sFileName) Then
                Exit Sub
            End If
            Using fs As FileStream = File.OpenRead(sFileName)
                Dim ms As New MemoryStream
                ms.SetLength(fs.Length)
                fs.Read(ms.GetBuffer, 0, Fix(fs.Length))
                pictureBox.Image = System.Drawing.Image.FromStream(ms)
            End Using

        Catch ex As Exception
            Throw
        End Try
    End Sub


#Region "Directorios"
    ''' <summary>
    ''' Covers folder: rutaPortadas from the parametros row when it is set, else Portadas under the
    ''' startup path. Both results end with a backslash, because callers append file names directly.
    ''' </summary>
    ReadOnly Property directorioPortadas() As String
        Get
            Dim retorno As String = Application.StartupPath & "\Portadas\"
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Len(parametro.rutaPortadas) > 0 Then
                retorno = parametro.rutaPortadas & "\"
            End If
            Return retorno
        End Get
    End Property
    ''' <summary>
    ''' Member photos folder, chosen the same way from rutaSocios with Socios under the startup path
    ''' as fallback.
    ''' </summary>
    ReadOnly Property directorioSocios() As String
        Get
            Dim retorno As String = Application.StartupPath & "\Socios\"
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Len(parametro.rutaSocios) > 0 Then
                retorno = parametro.rutaSocios & "\"
            End If
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' Report files folder taken from rutaReportes, else Reportes under the startup path;
    ''' tejueloPorDefecto builds its path on this value.
    ''' </summary>
    ReadOnly Property directorioReportes() As String
        Get
            Dim retorno As String = Application.StartupPath & "\Reportes\"
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Len(parametro.rutaReportes) > 0 Then
                retorno = parametro.rutaReportes & "\"
            End If
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' The help folder is fixed under the startup path and has no setting in the parametros row.
    ''' </summary>
    ReadOnly Property directorioAyudas() As String
        Get
            Dim retorno As String = Application.StartupPath & "\Ayudas\"
            Return retorno
        End Get
    End Property

    '   Se obtienen los datos smtp
    ReadOnly Property servidorSMTP() As String
        Get
            ' Fallback host used when servidorsmtp is empty or Nothing, because Len returns 0 for
            ' Nothing.
            Dim retorno As String = "smtp.live.com"
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Len(parametro.servidorsmtp) > 0 Then
                retorno = parametro.servidorsmtp
            End If
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' Port 587 unless smtpPort is set; the value goes through an Integer, so the caller receives
    ''' its decimal text.
    ''' </summary>
    ReadOnly Property SMTPPort() As String
        Get
            Dim retorno As Integer = 587
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Len(parametro.smtpPort) > 0 Then
                retorno = parametro.smtpPort
            End If
            Return retorno
        End Get
    End Property


    ''' <summary>
    ''' Sender address from the parametros row, or the empty string when none is stored; claveEmail
    ''' below follows the same rule.
    ''' </summary>
    ReadOnly Property email() As String
        Get
            Dim retorno As String = String.Empty
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Len(parametro.email) > 0 Then
                retorno = parametro.email
            End If
            Return retorno
        End Get
    End Property
    ReadOnly Property claveEmail() As String
        Get
            Dim retorno As String = String.Empty
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            If Len(parametro.claveEmail) > 0 Then
                retorno = parametro.claveEmail
            End If
            Return retorno
        End Get
    End Property

    ''' <summary>
    ''' Default report file Tejuelo_16.RPT inside directorioReportes, so it moves with rutaReportes
    ''' when that setting is filled in.
    ''' </summary>
    ReadOnly Property tejueloPorDefecto() As String
        Get
            Return directorioReportes & "Tejuelo_16.RPT"
        End Get
    End Property

    ''' <summary>
    ''' Returns centrousuario exactly as stored, which may be Nothing; it is read afresh from
    ''' listarP on every access.
    ''' </summary>
    ReadOnly Property centro() As String
        Get
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            Return parametro.centrousuario
        End Get
    End Property
#End Region

#Region "CDU"

    ''' <summary>
    ''' Maps the first character of the copy's NUCO code to a display color following the table
    ''' above. 0 and 9 share DarkGreen, and 4, which the table leaves empty, gets Maroon. NULI 0, an
    ''' empty code, any other first character, or any exception all give Gray. Example: a code
    ''' starting with 8 gives Yellow.
    ''' </summary>
    Public Function colorCDU(ByVal nuli As Double) As Color

        ''   Valores      Representación       
        ''	0 Generalidades	Verde oscuro
        ''1 Filosofía	fucsia
        ''2 Religión	Rosado
        ''3 CC. Sociales	Naranja oscuro
        ''4 -------------- 	---------------
        ''5 CC. Naturales y Matemáticas	Azul oscuro
        ''6 Ciencias aplicadas	Azul claro
        ''7 Bellas Artes y Recreación	Verde claro
        ''8 Literatura	Amarillo
        ''9 Historia y Geografía	Verde vivo
        ''T Biografías	Naranja claro
        ''N Arte Nativo	Naranja claro
        ''P Poesía	Naranja claro
        Dim retorno As Color = Color.Gray
        Dim dal As New DALlIBROS
        Dim cdu As String
        Try
            If nuli = 0 Then
                Return Color.Gray
            End If
            ' listar_libro is called only for a non-zero NULI; a lookup that throws, or finds no
            ' copy, ends in the Catch with Gray left in place.
            cdu = dal.listar_libro(nuli).NUCO
            If Len(cdu) = 0 Then
                Return Color.Gray
            End If
            ' Only the first character decides the color, and the Select compares
            ' case-sensitively, so a lowercase t gives Gray.
            cdu = cdu.Substring(0, 1)

            Select Case cdu
                Case "0"
                    retorno = Color.DarkGreen
                Case "1"
                    retorno = Color.Fuchsia
                Case "2"
                    retorno = Color.LightPink
                Case "3"
                    retorno = Color.DarkOrange
                Case "4"
                    retorno = Color.Maroon
                Case "5"
                    retorno = Color.DarkBlue
                Case "6"
                    retorno = Color.LightBlue
                Case "7"
                    retorno = Color.LightGreen
                Case "8"
                    retorno = Color.Yellow
                Case "9"
                    retorno = Color.DarkGreen
                Case "T", "N", "P"
                    retorno = Color.Orange
                Case Else
                    retorno = Color.Gray
            End Select


        Catch ex As Exception

        End Try
        Return retorno

    End Function
#End Region

#Region "renovacion"
    ''' <summary>
    ''' The renewal date is twelve months after fecha; DateAdd clamps to the last day of the month,
    ''' so a 29 February start renews on 28 February of the next year.
    ''' </summary>
    Public Function fechaRenovacion(fecha As Date) As Date

        Return DateAdd(DateInterval.Month, 12, fecha)
    End Function
#End Region
    ''' <summary>
    ''' Applies fixed schema changes to the configured database in one multi-statement command. It
    ''' adds FOTO to socios, adds a primary key to MODELOS when MODELOS has no constraint, creates
    ''' and fills TIPOMODELOS when that table is missing, adds CORTO to FORM and sets its short
    ''' codes for NUFO 1 to 8. Guards make repeated runs leave the schema as it is, and the UPDATEs
    ''' simply rewrite the same values. Any error is discarded, so callers cannot tell whether the
    ''' changes applied.
    ''' </summary>
    Public Sub actualizarObjetosBD()
        Dim cn As New MySqlConnection
        Dim dal As New dataAccessHandler.DALPARAMETROSBD
        Try
            cn.ConnectionString = dal.StringDeConexionBD
            ' BEGIN NOT ATOMIC blocks let IF statements run outside a stored routine on MariaDB;
            ' everything is sent as one command text, so the server must accept several statements
            ' per command.
            Dim sql As String = "alter table socios add column if not exists FOTO nvarchar(50) null; BEGIN NOT ATOMIC if not exists(SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'MODELOS') THEN ALTER TABLE MODELOS ADD CONSTRAINT PK_numo PRIMARY KEY (numo); END IF; END; BEGIN NOT ATOMIC IF NOT EXISTS(SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = 'TIPOMODELOS') THEN CREATE TABLE TIPOMODELOS(TIPO nvarchar(1) not NULL,NOMB nvarchar(50) NULL, CONSTRAINT PK_TIPOMODELOS PRIMARY KEY (TIPO)); insert into [TIPOMODELOS]values('C','CIRCULAR');insert into [TIPOMODELOS]values('D','CARTA'); END IF; END; alter table [FORM] add column if not exists CORTO nvarchar(4); UPDATE FORM set CORTO='L' where NUFO=1; UPDATE FORM set CORTO='PP' where NUFO=2; UPDATE FORM set CORTO='OT' where NUFO=3; UPDATE FORM set CORTO='MC' where NUFO=4; UPDATE FORM set CORTO='MP' where NUFO=5; UPDATE FORM set CORTO='DP' where NUFO=6; UPDATE FORM set CORTO='CA' where NUFO=7; UPDATE FORM set CORTO='NE' where NUFO=8;"
            Dim cmd As New MySqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Ex As Exception

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Empties ALUMNOS, archpres, cl_refe, contenido, CURSOS, LIBROS, REFERENC, RESERVAS and SOCIOS
    ''' in that order, with one command and no explicit transaction. The tables themselves and
    ''' parametros stay. Errors are swallowed, so a failure part-way may leave the earlier deletes
    ''' in effect.
    ''' </summary>
    Public Sub limpiarObjetosBD()
        Dim cn As New MySqlConnection
        Dim dal As New dataAccessHandler.DALPARAMETROSBD
        Try
            cn.ConnectionString = dal.StringDeConexionBD

            Dim sql As String = " delete from ALUMNOS;" &
            "delete from archpres;" &
            "delete from cl_refe;" &
            "delete from contenido;" &
            "delete from CURSOS;" &
            "delete from LIBROS;" &
            "delete from REFERENC;" &
            "delete from RESERVAS;" &
            "delete from SOCIOS;"
            Dim cmd As New MySqlCommand(sql, cn)

            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Ex As Exception

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes to the console each section name of the running executable's configuration, paired
    ''' with the appSettings entry of the same key, which is Nothing for names not in appSettings;
    ''' only ConfigurationErrorsException is caught.
    ''' </summary>
    Public Sub ReadAllSettings()
        Try
            ' Get the AppSettings section.
            Dim appSettings = _
                ConfigurationManager.AppSettings("applicationSettings")

            Dim configFile As System.Configuration.Configuration = _
            ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath)

            ' Get the AppSettings section.
            configFile.GetSection("")
            For Each key In configFile.Sections.Keys
                Console.WriteLine("Key: {0} Value: {1}", key, configFile.AppSettings.Settings(key))
            Next

        Catch e As ConfigurationErrorsException
            Console.WriteLine("Error reading app settings")
        End Try
    End Sub
    ''' <summary>
    ''' Declared without a type, so it returns an Object holding the printer name.
    ''' </summary>
    ReadOnly Property impresoraPorDefecto()
        Get
            ' Until a printer is chosen the setting is empty: the machine's default printer.
            Return If(My.Settings.defaultPrinter = "", New Printing.PrinterSettings().PrinterName, My.Settings.defaultPrinter)

        End Get
    End Property


    ''' <summary>
    ''' Shows the print dialog and, on OK, stores the chosen printer in the defaultPrinter user
    ''' setting, so impresoraPorDefecto returns it from then on. Cancelling returns the empty string
    ''' and leaves the setting unchanged.
    ''' </summary>
    Function seleccionarImpresoraporDefecto() As String

        Dim print As New PrintDialog()

        ' The zero margins apply only to this dialog's settings and are not saved; only the
        ' printer name outlives the call.
        print.PrinterSettings.DefaultPageSettings.Margins.Left = 0
        print.PrinterSettings.DefaultPageSettings.Margins.Right = 0
        print.PrinterSettings.DefaultPageSettings.Margins.Bottom = 0
        print.PrinterSettings.DefaultPageSettings.Margins.Top = 0


        If print.ShowDialog() = DialogResult.OK Then
            My.Settings("defaultPrinter") = print.PrinterSettings.PrinterName
            My.Settings.Save()
        Else
            ' no se selecciona una impresora predeterminada
            Return String.Empty
        End If
        Return print.PrinterSettings.PrinterName
    End Function

    ''' <summary>
    ''' Ejecuta los comandos de un batch de sentencias SQL.
    ''' Esta rutina soporta sentencias 'GO'
    ''' </summary>
    ''' <param name="sql"></param>
    ''' <param name="conn"></param>
    ''' <remarks></remarks>
    Private Sub ExecuteBatchNonQuery(ByVal sql As String, ByVal conn As MySqlConnection)
        ' Lines are collected into sqlBatch until one reads GO, ignoring case and surrounding
        ' spaces, and the collected text then runs as one command. Example: "A\nB\nGO\nC" runs
        ' "A\nB\n" first and then, because GO is appended at the end, "C\n".
        Dim sqlBatch As String = String.Empty
        Dim cmd As New MySqlCommand(String.Empty, conn)
        conn.Open()
        sql += vbLf + "GO"    '' make sure last batch is executed.
        Try
            ' Splitting on both LF and CR with empty entries removed treats CRLF as a single
            ' break, and blank lines never reach the batch text.
            For Each line As String In sql.Split(New String() {vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
                If line.ToUpperInvariant.Trim = "GO" Then
                    If sqlBatch.Length > 0 Then
                        cmd.CommandText = sqlBatch
                        cmd.ExecuteNonQuery()
                    End If
                    sqlBatch = String.Empty
                Else
                    sqlBatch += line & vbLf
                End If
            Next
        Catch Ex As Exception
            ' The first failing batch stops the loop and its text is shown in a message box; later
            ' batches are not run, and the exception is not rethrown, so callers proceed as if the
            ' script had completed.
            MessageBox.Show(sqlBatch)
        Finally
            ' This routine opens and closes the connection itself, so the connection it receives
            ' must be closed when passed in.
            conn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Ejecuta los comandos de un batch de sentencias SQL.
    ''' Esta rutina soporta sentencias 'GO'
    ''' Se utiliza cuando las sentencias son encriptadas
    ''' </summary>
    ''' <param name="sql"></param>
    ''' <param name="conn"></param>
    ''' <param name="encriptado"></param>
    ''' <remarks></remarks>
    Private Sub ExecuteBatchNonQuery(ByVal sql As String, ByVal conn As MySqlConnection, ByVal encriptado As Boolean)
        ' When encriptado is True every stored line is a separate ciphertext: the closing GO is
        ' appended encrypted, and each line is decrypted before the GO test and before it joins a
        ' batch.
        Dim sqlBatch As String = String.Empty
        Dim cmd As New MySqlCommand(String.Empty, conn)
        conn.Open()
        If encriptado = False Then
            sql += vbLf + "GO"    '' make sure last batch is executed.
        Else
            ' The trailing GO is encrypted with the same key and mode that decrypt each line
            ' below, so it follows the same path as the script's own lines.
            sql += encryptionLite.EncryptString(vbLf & "GO", "CLAVE_CIFRADO_PLACEHOLDER", System.Security.Cryptography.CipherMode.ECB)
        End If
        Try
            For Each line As String In sql.Split(New String() {vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
                Dim comando As String = String.Empty
                If encriptado Then
                    ' Decryption happens after the split, so each line of the file must be one
                    ' complete ciphertext; batching and the GO test only ever see plain text.
                    comando = encryptionLite.DecryptString(line, "CLAVE_CIFRADO_PLACEHOLDER", System.Security.Cryptography.CipherMode.ECB)
                Else
                    comando = line
                End If
                If comando.ToUpperInvariant.Trim = "GO" Then
                    If sqlBatch.Length > 0 Then
                        cmd.CommandText = sqlBatch
                        cmd.ExecuteNonQuery()
                    End If
                    sqlBatch = String.Empty
                Else
                    sqlBatch += comando & vbLf
                End If
            Next
        Catch Ex As Exception
            MessageBox.Show(sqlBatch)
        Finally
            conn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Runs a plain-text script file against the configured database, batch by batch at GO lines,
    ''' and silently does nothing when the file is missing. The file is read as ISO-8859-1, so
    ''' accented text must be saved in that encoding rather than UTF-8.
    ''' </summary>
    Public Sub actualizarObjetosBD(ByVal archivoScript As String)
        Dim cn As New MySqlConnection
        Try

            Dim strArchivo As String
            Dim tr As System.IO.StreamReader
            Dim fs As System.IO.FileStream
            Dim dal As New dataAccessHandler.DALPARAMETROSBD
            cn.ConnectionString = dal.StringDeConexionBD
            If Not System.IO.File.Exists(archivoScript) Then
                Exit Sub
            End If
            fs = New System.IO.FileStream(archivoScript, IO.FileMode.Open, IO.FileAccess.Read)
            tr = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso-8859-1"))
            strArchivo = tr.ReadToEnd
            tr.Close()
            fs.Close()
            '   se ejecuta sql batch
            ExecuteBatchNonQuery(strArchivo, cn)


        Catch Ex As Exception
            Throw

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' se revisa en el archivo txt la línea 0, que es la que guarda el contador de cuantas veces
    ''' se ha intentado ejecutar el comparativo del tipo de datos.
    ''' si no existe archivo entonces es primera vez. se instalan procedimientos, triggers, etc
    ''' </summary>
    ''' <param name="archivoScript"></param>
    ''' <remarks></remarks>
    Public Function primeraConexion(ByVal archivoScript As String) As Boolean
        Dim cn As New MySqlConnection

        Try

            Dim strArchivo As String
            Dim tr As System.IO.StreamReader
            Dim fs As System.IO.FileStream
            Dim dal As New dataAccessHandler.DALPARAMETROSBD
            cn.ConnectionString = dal.StringDeConexionBD
            ' Here archivoScript is a counter file, not a SQL script. When it is absent the call
            ' reports a first connection without creating the file, so every later call also
            ' returns True until something writes it.
            If Not System.IO.File.Exists(archivoScript) Then
                Return True ' primera conexion
            End If
            fs = New System.IO.FileStream(archivoScript, IO.FileMode.Open, IO.FileAccess.Read)
            tr = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso-8859-1"))
            strArchivo = tr.ReadToEnd
            tr.Close()
            fs.Close()

            '   se verifica el contenido
            For Each line As String In strArchivo.Split(New String() {vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
                Dim comando As String = String.Empty
                comando = encryptionLite.DecryptString(line, "CLAVE_CIFRADO_PLACEHOLDER", System.Security.Cryptography.CipherMode.ECB)
                ' The decrypted text is compared with 0 as a number, so non-numeric text throws
                ' and is rethrown. A count of 0 is rewritten as 1 before True is returned, so the
                ' next call returns False.
                If comando = 0 Then
                    '   para efectos del ejemplo se volveran a crear los objetos
                    actualizarconexiones(0, archivoScript)
                    Return True
                End If
                Return False ' ya se ejecutó la primera conexion
            Next


        Catch Ex As Exception
            Throw

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Overwrites outfile with two encrypted lines, the count actual + 1 and then GO, each passed
    ''' separately through EncryptString so primeraConexion can decrypt line by line. Example:
    ''' actual 0 writes the ciphertext of "1" followed by the ciphertext of "GO".
    ''' </summary>
    Private Sub actualizarconexiones(ByVal actual As Integer, outfile As String)
        Dim retorno As String = CStr(actual + 1)
        ' Passing False truncates the file instead of appending; the writer is closed in the
        ' Finally even when encryption throws.
        Dim writer As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(outfile, False)
        retorno += vbLf + "GO"    '' make sure last batch is executed.
        Try


            For Each line As String In retorno.Split(New String() {vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
                Dim comando As String = String.Empty

                comando = encryptionLite.EncryptString(line, "CLAVE_CIFRADO_PLACEHOLDER", System.Security.Cryptography.CipherMode.ECB)

                writer.WriteLine(comando)

            Next


        Catch Ex As Exception
            Throw

        Finally
            writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Actualizar objetos BD en archivo script con comandos encriptados
    ''' </summary>
    ''' <param name="archivoScript"></param>
    ''' <param name="encriptado"></param>
    ''' <remarks></remarks>
    Public Sub actualizarObjetosBD(ByVal archivoScript As String, ByVal encriptado As Boolean)
        ' Same as the plain-script overload, except that encriptado decides whether each line is
        ' decrypted before batching.
        Dim cn As New MySqlConnection
        Try

            Dim strArchivo As String
            Dim tr As System.IO.StreamReader
            Dim fs As System.IO.FileStream
            Dim dal As New dataAccessHandler.DALPARAMETROSBD
            cn.ConnectionString = dal.StringDeConexionBD
            If Not System.IO.File.Exists(archivoScript) Then
                Exit Sub
            End If
            fs = New System.IO.FileStream(archivoScript, IO.FileMode.Open, IO.FileAccess.Read)
            tr = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso-8859-1"))
            strArchivo = tr.ReadToEnd
            tr.Close()
            fs.Close()
            ExecuteBatchNonQuery(strArchivo, cn, encriptado)


        Catch Ex As Exception
            Throw

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Actualizar objetos BD en archivo script con comandos encriptados
    ''' </summary>
    ''' <param name="archivoScript"></param>
    ''' <param name="encriptado"></param>
    ''' <remarks></remarks>
    Public Sub actualizarObjetosBD(ByVal servername As String, ByVal databasename As String, ByVal archivoScript As String, ByVal encriptado As Boolean)
        ' Connects to the named server and database with the saved login, since integrated login
        ' is requested; a missing script file is skipped without any message.
        Dim cn As New MySqlConnection(stringDeConexion(servername, databasename, True, Nothing, Nothing))
        Try

            If Not System.IO.File.Exists(archivoScript) Then
                Exit Sub
            End If
            Dim strArchivo As String
            Dim fs As System.IO.FileStream
            Dim tr As System.IO.StreamReader
            fs = New System.IO.FileStream(archivoScript, IO.FileMode.Open, IO.FileAccess.Read)
            tr = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso-8859-1"))
            strArchivo = tr.ReadToEnd
            tr.Close()
            fs.Close()
            ExecuteBatchNonQuery(strArchivo, cn, encriptado)


        Catch Ex As Exception
            Throw

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reports a missing file by appending a message to logger.text and returning False. logger is
    ''' late-bound, so any object with a writable text property works and any other object fails at
    ''' run time. True is returned whenever the script was read and run, even if a batch failed,
    ''' since ExecuteBatchNonQuery only displays its errors.
    ''' </summary>
    Public Function actualizarObjetosBD(ByVal servername As String, ByVal databasename As String, ByVal archivoScript As String, ByVal encriptado As Boolean, logger As Object) As Boolean
        Dim cn As New MySqlConnection(stringDeConexion(servername, databasename, True, Nothing, Nothing))
        Try

            Dim strArchivo As String
            Dim tr As System.IO.StreamReader
            Dim fs As System.IO.FileStream

            If Not System.IO.File.Exists(archivoScript) Then
                ' Only the folder of the missing script goes into the log, not the file name
                ' itself.
                logger.text = logger.text & ". Archivo de comandos sql no encontrado en la ruta( " + System.IO.Path.GetDirectoryName(archivoScript) + " )" + vbNewLine
                Return False
            End If
            fs = New System.IO.FileStream(archivoScript, IO.FileMode.Open, IO.FileAccess.Read)
            tr = New System.IO.StreamReader(fs, System.Text.Encoding.GetEncoding("iso-8859-1"))
            strArchivo = tr.ReadToEnd
            tr.Close()
            fs.Close()
            ExecuteBatchNonQuery(strArchivo, cn, encriptado)


        Catch Ex As Exception
            Throw

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Resets the form's direct child controls and then clears the binding source. Text boxes,
    ''' grids, combos and date pickers are enabled and blanked, number boxes are only enabled, and
    ''' labels are blanked only when their Tag is not empty. Controls inside panels or group boxes
    ''' are not reached, because only forma.Controls is walked.
    ''' </summary>
    Public Sub limpiar(ByVal forma As System.Windows.Forms.Form, ByVal bindingSource As BindingSource)

        For Each ctl As Control In forma.Controls
            If TypeOf ctl Is TextBox Then
                Dim Texto As TextBox = ctl
                Texto.Enabled = True
                Texto.Text = ""
            End If
            If TypeOf ctl Is DataGridView Then
                Dim tbl As DataGridView = ctl
                tbl.Enabled = True
                tbl.DataSource = ""
                tbl.Refresh()
            End If
            If TypeOf ctl Is Label Then
                ' The Tag test is late-bound; a Tag of Nothing compares equal to the empty string,
                ' so untagged labels keep their captions and only tagged ones are blanked.
                If ctl.Tag <> "" Then
                    Dim enc As Label = ctl
                    enc.Text = String.Empty
                End If
            End If
            If TypeOf ctl Is ComboBox Then
                Dim lista As ComboBox = ctl
                lista.Enabled = True
                lista.Text = String.Empty
            End If
            If TypeOf ctl Is DateTimePicker Then
                Dim fecha As DateTimePicker = ctl
                fecha.Enabled = True
                fecha.Text = String.Empty
            End If
            If TypeOf ctl Is NumericUpDown Then

                Dim nrodet As NumericUpDown = ctl
                nrodet.Enabled = True
            End If
        Next
        bindingSource.Clear()
    End Sub

    ''' <summary>
    ''' Same reset as the form overload for any object with a late-bound Controls collection, such
    ''' as a panel; an object without one fails at run time.
    ''' </summary>
    Public Sub limpiar(ByVal control As Object, ByVal bindingSource As BindingSource)

        For Each ctl As Control In control.Controls
            If TypeOf ctl Is TextBox Then
                Dim Texto As TextBox = ctl
                Texto.Enabled = True
                Texto.Text = ""
            End If
            If TypeOf ctl Is DataGridView Then
                Dim tbl As DataGridView = ctl
                tbl.Enabled = True
                tbl.DataSource = ""
                tbl.Refresh()
            End If
            If TypeOf ctl Is Label Then
                If ctl.Tag <> "" Then
                    Dim enc As Label = ctl
                    enc.Text = String.Empty
                End If
            End If
            If TypeOf ctl Is ComboBox Then
                Dim lista As ComboBox = ctl
                lista.Enabled = True
                lista.Text = String.Empty
            End If
            If TypeOf ctl Is DateTimePicker Then
                Dim fecha As DateTimePicker = ctl
                fecha.Enabled = True
                fecha.Text = String.Empty
            End If
            If TypeOf ctl Is NumericUpDown Then

                Dim nrodet As NumericUpDown = ctl
                nrodet.Enabled = True
            End If
        Next
        bindingSource.Clear()
    End Sub

    ''' <summary>
    ''' Same reset of the direct children without a binding source, so any bound data behind the
    ''' controls is left untouched.
    ''' </summary>
    Public Sub limpiar(ByVal control As Object)

        For Each ctl As Control In control.Controls
            If TypeOf ctl Is TextBox Then
                Dim Texto As TextBox = ctl
                Texto.Enabled = True
                Texto.Text = ""
            End If
            If TypeOf ctl Is DataGridView Then
                Dim tbl As DataGridView = ctl
                tbl.Enabled = True
                tbl.DataSource = ""
                tbl.Refresh()
            End If
            If TypeOf ctl Is Label Then
                If ctl.Tag <> "" Then
                    Dim enc As Label = ctl
                    enc.Text = String.Empty
                End If
            End If
            If TypeOf ctl Is ComboBox Then
                Dim lista As ComboBox = ctl
                lista.Enabled = True
                lista.Text = String.Empty
            End If
            If TypeOf ctl Is DateTimePicker Then
                Dim fecha As DateTimePicker = ctl
                fecha.Enabled = True
                fecha.Text = String.Empty
            End If
            If TypeOf ctl Is NumericUpDown Then

                Dim nrodet As NumericUpDown = ctl
                nrodet.Enabled = True
            End If
        Next

    End Sub
    ''' <summary>
    ''' Selects from the first character of the current line for the caret position minus one
    ''' characters and paints that range blue in fnt with the given style. It then puts the caret
    ''' back at its old position, with the box's own color and font for whatever is typed next.
    ''' </summary>
    Public Sub ChangeFontofPrecedingWord(ByVal txtBody As RichTextBox, ByVal fnt As Font, ByVal style As FontStyle)
        ' DoEvents lets pending keystrokes reach the box first, so SelectionStart includes the
        ' character just typed.
        Application.DoEvents()

        'Current cursor location
        Dim intCurrentCursorLocation As Integer = txtBody.SelectionStart

        'Go to beginning of line
        txtBody.SelectionStart = 0
        txtBody.SelectionLength = intCurrentCursorLocation


        'Select piece of text and separate using space delimeter (' ')
        Dim strSelText As String = txtBody.SelectedText
        Dim listOfWords As String() = strSelText.Split(New Char() {" "c})

        'Find the last word used before the cursor location
        Dim strPrecedingtWord As String = listOfWords(listOfWords.GetUpperBound(0) - 1)

        'Find the location of the last used word before the cursor location 
        'starting from the beginning of the line 
        Dim intPrecedingWordPosition As Integer = strSelText.LastIndexOf(strPrecedingtWord)

        'Change the font of the preceding word 
        txtBody.SelectionStart = txtBody.GetFirstCharIndexOfCurrentLine()
        txtBody.SelectionLength = intCurrentCursorLocation - 1
        txtBody.SelectionColor = Color.Blue
        ' New Font(fnt, style) keeps fnt's family and size and applies only the given style.
        txtBody.SelectionFont = New Font(fnt, style)

        Application.DoEvents()

        'set cursor to the last location
        txtBody.SelectionStart = intCurrentCursorLocation
        txtBody.SelectionColor = txtBody.ForeColor
        ' Resetting color and font at the caret makes the next typed text use the box's defaults
        ' instead of the blue style.
        txtBody.SelectionFont = New Font(txtBody.Font, txtBody.Font.Style)
        txtBody.DeselectAll()
    End Sub

#Region "Rutinas para el Fondo"
    ''' <summary>
    ''' Paint handler that fills the whole control with a diagonal gradient from white at the top
    ''' left to steel blue at the bottom right; the brush is disposed here, while the Graphics
    ''' belongs to the paint event.
    ''' </summary>
    Public Sub colocarFondo(sender As Object, e As PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        Dim rect As Rectangle = New Rectangle(0, 0, ctrl.Width, ctrl.Height)
        Dim fillBrush As Brush = New Drawing2D.LinearGradientBrush(rect, Color.White, Color.SteelBlue, Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(fillBrush, rect)
        fillBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the same gradient, then the control's Text in bold 13-point Times New Roman, centred
    ''' horizontally on the computed point. For a control at (10, 5) sized 200 by 40 with a font
    ''' height of 20, the text is centred on (110, 15).
    ''' </summary>
    Public Sub colocarFondoConLeyenda(sender As Object, e As PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        Dim rect As Rectangle = New Rectangle(0, 0, ctrl.Width, ctrl.Height)
        Dim fillBrush As Brush = New Drawing2D.LinearGradientBrush(rect, Color.White, Color.SteelBlue, Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(fillBrush, rect)
        fillBrush.Dispose()
        Dim font As Font = New Font("Times New Roman", 13, FontStyle.Bold)
        Dim diagonalPosition As Point = New Point()
        diagonalPosition.X = ctrl.Location.X + (ctrl.Width / 2)
        diagonalPosition.Y = ctrl.Location.Y + CInt((ctrl.Height - font.Height) / 2)
        Dim textFormatter As StringFormat = New StringFormat()
        textFormatter.Alignment = StringAlignment.Center
        e.Graphics.DrawString(ctrl.Text, font, Brushes.Blue, diagonalPosition, textFormatter)
    End Sub
    ''' <summary>
    ''' Button variant: the gradient runs from the button's ForeColor to its BackColor and the text
    ''' is drawn in yellow. sender must be a Button, since ctrl is used even when the TypeOf test
    ''' fails.
    ''' </summary>
    Public Sub colocarFondoBoton(sender As Object, e As PaintEventArgs)
        Dim ctrl As Button
        If TypeOf sender Is Button Then ctrl = sender
        Dim rect As Rectangle = New Rectangle(0, 0, ctrl.Width, ctrl.Height)
        Dim fillBrush As Brush = New Drawing2D.LinearGradientBrush(rect, ctrl.ForeColor, ctrl.BackColor, Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(fillBrush, rect)
        fillBrush.Dispose()
        Dim font As Font = New Font("Times New Roman", 13, FontStyle.Bold)
        Dim diagonalPosition As Point = New Point()
        ' ctrl.Width / 2 is floating-point division; the sum is rounded to Integer when assigned
        ' to X, with halves going to even.
        diagonalPosition.X = ctrl.Location.X + (ctrl.Width / 2)
        diagonalPosition.Y = ctrl.Location.Y + CInt((ctrl.Height - font.Height) / 2)
        Dim textFormatter As StringFormat = New StringFormat()
        textFormatter.Alignment = StringAlignment.Center
        e.Graphics.DrawString(ctrl.Text, font, Brushes.Yellow, diagonalPosition, textFormatter)
    End Sub
#End Region


#Region "Respaldar la BD Local"
    ''' <summary>
    ''' Respaldar una bd bajo SQL 
    ''' </summary>
    ''' <param name="nombreBaseDatos">Nombre de la base de datos en el server</param>
    ''' <param name="rutadestino">ruta en donde se dejará el respaldo, subdirectorios se crean</param>
    ''' <param name="conn">cadena de conexión</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function respaldarBaseDeDatos(ByVal nombreBaseDatos As String, _
                                  ByVal rutadestino As String, _
                                  ByVal conn As MySqlConnection)
        ' The name joins the database name, year, month and day with underscores, then hour and
        ' minute with no separator or padding; month 7, day 3 at 9:05 gives
        ' name_backup_YYYY_7_3_95.bak.
        Dim backup As String
        Try
            backup = nombreBaseDatos + "_backup_" + Now.Year.ToString + "_" + Now.Month.ToString + "_" + Now.Day.ToString + "_" + Now.Hour.ToString + Now.Minute.ToString + ".bak"
            If Not System.IO.Directory.Exists(rutadestino) Then
                System.IO.Directory.CreateDirectory(rutadestino)
            End If

            ' Returns True once the dump ends with exit code 0. volcarBaseDeDatos throws otherwise
            ' and the Catch turns that into False. conn is read only for its connection string and
            ' is closed here if the caller left it open. With no declared return type, the Boolean
            ' comes back as Object.
            volcarBaseDeDatos(conn.ConnectionString, nombreBaseDatos, rutadestino & "\" & backup)
            Return True
        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Dado una base de datos se crea un archivo respaldo
    ''' </summary>
    ''' <param name="nombreBaseDatos">Nombre de la base de datos en el server</param>
    ''' <param name="rutadestino">ruta en donde se dejará el respaldo, subdirectorios se crean</param>
    ''' <remarks></remarks>
    Function limpiarLogDeTransacciones(ByVal nombreBaseDatos As String, ByVal rutadestino As String)
        ' Creates rutadestino, then dumps nombreBaseDatos using the saved connection to the fixed
        ' file c:\misrespaldos\syverex_log.bak, overwriting it each time. Dump errors are ignored
        ' and True is returned, unless creating rutadestino throws first.
        If Not System.IO.Directory.Exists(rutadestino) Then
            System.IO.Directory.CreateDirectory(rutadestino)
        End If
        Dim cn As New MySqlConnection
        Dim dal As New dataAccessHandler.DALPARAMETROSBD
        Try
            cn.ConnectionString = dal.StringDeConexionBD
            volcarBaseDeDatos(cn.ConnectionString, nombreBaseDatos, "c:\misrespaldos\syverex_log.bak")
        Catch Ex As Exception

        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Writes a backup of the database to the file with mariadb-dump, using the server and login of
    ''' the connection string. The file restores with the mariadb client. The path's backslashes
    ''' are read as this system's separator, and its folder is created.
    ''' </summary>
    Sub volcarBaseDeDatos(ByVal cadenaConexion As String, ByVal nombreBaseDatos As String, ByVal archivo As String)
        ' The dump takes server, port, user and password from the connection string, but the
        ' database comes from nombreBaseDatos, so the string's own Database is not used.
        Dim CS As New MySqlConnectionStringBuilder(cadenaConexion)
        ' Backslashes become the platform's separator, so Windows-style paths from callers also
        ' work on Unix; CreateDirectory does nothing when the folder already exists.
        archivo = archivo.Replace("\"c, IO.Path.DirectorySeparatorChar)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(archivo)))
        ' --databases writes CREATE DATABASE and USE statements, so restoring with the mariadb
        ' client recreates the schema under its name; --routines adds stored routines, and
        ' --hex-blob writes binary columns as hex.
        Dim info As New ProcessStartInfo("mariadb-dump", String.Format("--host=""{0}"" --port={1} --user=""{2}"" --routines --hex-blob --databases ""{3}""", CS.Server, CS.Port, CS.UserID, nombreBaseDatos))
        ' The password is handed over through MYSQL_PWD in the child's environment rather than in
        ' the argument list.
        info.EnvironmentVariables("MYSQL_PWD") = CS.Password
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using proceso As Process = Process.Start(info), destino As New System.IO.FileStream(archivo, IO.FileMode.Create)
            ' Output is copied into the file before WaitForExit, because waiting first could stall
            ' the dump once the pipe buffer fills.
            proceso.StandardOutput.BaseStream.CopyTo(destino)
            proceso.WaitForExit()
            ' A non-zero exit code throws after the file was created, so the file keeps whatever
            ' output was written before the failure.
            If proceso.ExitCode <> 0 Then
                Throw New IO.IOException("mariadb-dump terminó con el código " & proceso.ExitCode)
            End If
        End Using
    End Sub
#End Region

#Region "Seguridad"
    ''' <summary>
    ''' Returns the SerialNumber of the first Win32_PhysicalMedia entry whose serial is not empty,
    ''' or the empty string when none has one. WMI errors propagate, and the query needs WMI, which
    ''' only Windows provides.
    ''' </summary>
    Public Function buscarSerialHDD() As String
        '   se extrae serial del primer dispositivo HHD encontrado
        ' no se defienen valores predeterminados
        Dim retorno As String = String.Empty
        Try
            Dim disks As New Management.ManagementObjectSearcher( _
                                      "SELECT * FROM Win32_PhysicalMedia")
            For Each disk As Management.ManagementObject In disks.Get

                If disk.Item("SerialNumber").ToString <> vbNullString Then
                    ' extraer la info
                    retorno = disk.Item("SerialNumber").ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw
        End Try
        Return retorno

    End Function

    ''' <summary>
    ''' Returns ProcessorID from Win32_Processor; with several processors the loop keeps the last
    ''' one's value, and with none the empty string.
    ''' </summary>
    Public Function buscarCPU() As String
        Dim retorno As String = String.Empty

        Dim query As New System.Management.ManagementObjectSearcher("Select * From Win32_Processor")
        Dim info As System.Management.ManagementObjectCollection = query.Get


        For Each obj As System.Management.ManagementObject In info
            retorno = obj("ProcessorID").ToString
            ' retorna de la forma BFEBFBFF000406E3
        Next
        Return retorno

    End Function
    ''' <summary>
    ''' Registration key from the parametros row, with Nothing turned into the empty string so that
    ''' getMD5Hash always receives text.
    ''' </summary>
    Public Function buscarClaveRegistro() As String

        Dim retorno As String = String.Empty
        Dim dal As New dataAccessHandler.DALPARAMETROS
        retorno = dal.listarP().claveregistro
        If retorno Is Nothing Then
            retorno = String.Empty
        End If
        Return retorno

    End Function



    ''' <summary>
    ''' Keeps only the digit characters of str and converts them: a number up to 32767 in full,
    ''' otherwise just its first four digits. Example: "AB-12x34" gives 1234 and "987654" gives
    ''' 9876. Text with no digits throws, because the empty string cannot be compared as a number.
    ''' </summary>
    Function extraerNumero(str As String) As Integer
        Dim retorno As UShort = 0
        Dim literalStr = New String(str.Select(Function(v) CChar(v)).Where(Function(c) Char.IsDigit(c)).ToArray())

        If literalStr <= 32767 Then
            retorno = CUShort(literalStr)
        Else
            retorno = CUShort(literalStr.Substring(0, 4))
        End If

        Return retorno

    End Function
    ''' <summary>
    ''' Lower-case hex MD5 of the text's ASCII bytes, always 32 characters; non-ASCII characters
    ''' become '?' before hashing, so texts differing only in such characters hash alike.
    ''' </summary>
    Function getMD5Hash(strToHash As String) As String
        Dim md5Provider As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim bytesToHash() As Byte = System.Text.Encoding.ASCII.GetBytes(strToHash)
        bytesToHash = md5Provider.ComputeHash(bytesToHash)
        Dim retorno As String = String.Empty
        For Each b As Byte In bytesToHash
            retorno = retorno & b.ToString("x2")

        Next
        Return retorno
    End Function
    ''' <summary>
    ''' True only when both arrays have the same length and every byte matches; two empty arrays
    ''' compare equal.
    ''' </summary>
    Function CompareByteHashes(newHash() As Byte, oldHash() As Byte) As Boolean
        If newHash Is Nothing Or oldHash Is Nothing Or Not newHash.Length = oldHash.Length Then
            Return False
        End If

        For i = 0 To newHash.Length - 1
            If newHash(i) <> oldHash(i) Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Registration requires licencia.lic in the current directory. When the file is missing, the
    ''' product registration stored in the database is deleted before returning False. Otherwise the
    ''' result is whatever licenciaValida decides.
    ''' </summary>
    Public Function estaRegistrado() As Boolean
        '   si no existe el parámetro de registro hay problema . Es obligatorio estar registrado
        If Not IO.File.Exists("licencia.lic") Then
            '  se elimina registro de producto en la BD, hay data corrupta
            Dim dal As New dataAccessHandler.DALPARAMETROS
            dal.eliminarRegistrodeProducto()
            Return False
        End If
        '   se revisa si es válida la licencia
        If Not licenciaValida() Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Indica si existe alguna conexión a una BD. no verifica más, se utiliza sólo para evitar errores SQL
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Function existeConexion() As Boolean
        ' True when the saved connection string opens and a query on parametros runs; any failure,
        ' including a missing table, gives False. ExecuteNonQuery runs the SELECT and discards its
        ' rows.
        Dim cn As New MySql.Data.MySqlClient.MySqlConnection
        Try
            Dim dal As New dataAccessHandler.DALPARAMETROSBD
            cn.ConnectionString = dal.StringDeConexionBD
            cn.Open()
            Dim cm As New MySql.Data.MySqlClient.MySqlCommand("select * from parametros", cn)
            cm.ExecuteNonQuery()
        Catch ex As Exception
            Return False
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Indica si existe BD
    ''' </summary>
    ''' <param name="servername">Servidor</param>
    ''' <param name="databaseName">base de datoa</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function existeBD(ByVal servername As String, ByVal databaseName As String) As Boolean
        ' Verificando si existe alguna conexión a una BD y si es SQLSERVER. 

        Dim cn As New MySqlConnection(stringDeConexion(servername, "mysql", True, Nothing, Nothing))
        ' Connects to the server's mysql schema with the saved login and looks the name up in
        ' SCHEMATA through a parameter. Any matching row means the database exists. Connection
        ' errors also give False, the same answer as for a missing database.
        Dim retorno As Boolean = False

        Try

            cn.Open()
            Dim comando As New MySqlCommand("SELECT SCHEMA_NAME AS NAME FROM INFORMATION_SCHEMA.SCHEMATA WHERE SCHEMA_NAME = @nombreBaseDatos", cn)
            comando.Parameters.AddWithValue("@nombreBaseDatos", databaseName)
            Dim dr As MySqlDataReader
            dr = comando.ExecuteReader

            Do While dr.Read
                retorno = True
            Loop
        Catch ex As Exception
            retorno = False
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

        Return retorno
    End Function


    ''' <summary>
    ''' Indica si existe conexión
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function existeConexion(ByVal servername As String, ByVal databaseName As String) As Boolean
        ' Verificando si existe alguna conexión a una BD y si es SQLSERVER. 
        ' con usuario integrado
        Dim cn As New MySqlConnection(stringDeConexion(servername, databaseName, True, Nothing, Nothing))
        Try

            cn.Open()
            ' Same probe as the parameterless overload, run against the given server and database
            ' with the saved login.
            Dim cm As New MySqlCommand("select * from parametros", cn)
            cm.ExecuteNonQuery()
        Catch ex As Exception
            Return False
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' licencia.lic holds one MD5 hex line per check. The first line must equal the hash of this
    ''' machine's ProcessorID, and every later line the hash of the stored registration key. Any
    ''' mismatch returns False, while a file whose lines all match, or an empty file, returns True.
    ''' The file must exist, since it is opened before the Try, and exceptions while reading give
    ''' False.
    ''' </summary>
    Public Function licenciaValida() As Boolean
        Dim strLine, nombrearchivo As String
        Dim numLine As Integer
        Dim objreader As System.IO.StreamReader
        Dim retorno As Boolean = False
        nombrearchivo = "licencia.lic"
        objreader = My.Computer.FileSystem.OpenTextFileReader(nombrearchivo)
        numLine = 0
        Try
            Do
                strLine = objreader.ReadLine()
                If strLine IsNot Nothing Then
                    '''La firma por CPU
                    Dim hash() As Byte = System.Text.Encoding.UTF8.GetBytes(strLine)
                    If numLine = 0 Then ' es por CPU
                        Dim str As String = getMD5Hash(buscarCPU())
                        '   cálculo md5 de Cpu
                        Dim hashcalculado() As Byte = System.Text.Encoding.UTF8.GetBytes(str)
                        If Not CompareByteHashes(hash, hashcalculado) Then
                            Return False
                        End If

                    Else ' es por clave de registro de producto
                        Dim str As String = getMD5Hash(buscarClaveRegistro())
                        '   cálculo md5 de clave de registro
                        Dim hashcalculado() As Byte = System.Text.Encoding.UTF8.GetBytes(str)
                        If Not CompareByteHashes(hash, hashcalculado) Then
                            Return False
                        End If
                    End If

                End If
                ' The counter advances after every line read, so only the first line is tested
                ' against the processor id.
                numLine = numLine + 1
            Loop While strLine IsNot Nothing

            retorno = True
        Catch ex As Exception

        Finally
            objreader.Close()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Creates the folder when absent, then adds an access rule to its ACL and writes the ACL back.
    ''' The rule is inherited by subfolders and files directly inside the folder but not deeper,
    ''' because of NoPropagateInherit; errors are rethrown.
    ''' </summary>
    Sub GrantAccess(ByVal file As String)
        Try
            Dim bln As Boolean = IO.Directory.Exists(file)
            If Not bln Then
                Dim dirInfo As IO.DirectoryInfo = IO.Directory.CreateDirectory(file)
                Console.WriteLine("The Folder is created Sucessfully")
            Else
                Console.WriteLine("The Folder already exists")
            End If
            Dim dirSecurity As IO.DirectoryInfo = New IO.DirectoryInfo(file)
            Dim dirAcl As Security.AccessControl.DirectorySecurity = dirSecurity.GetAccessControl()
            dirAcl.AddAccessRule( _
                    New Security.AccessControl.FileSystemAccessRule( _
                                   New Security.Principal.SecurityIdentifier( _
                                   Security.Principal.WellKnownSidType.WorldSid, Nothing), _
                                   Security.AccessControl.FileSystemRights.FullControl, _
                                   Security.AccessControl.InheritanceFlags.ContainerInherit Or _
                                   Security.AccessControl.InheritanceFlags.ObjectInherit, _
                                   Security.AccessControl.PropagationFlags.NoPropagateInherit, _
                                   Security.AccessControl.AccessControlType.Allow))
            dirSecurity.SetAccessControl(dirAcl)
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region

#Region "Fuentes"
    ''' <summary>
    ''' Removes the font file from the font table and then adds it again, showing a message after
    ''' each step only when GetLastWin32Error reports 0. A 0 result from the remove is shown as not
    ''' found. A 0 result from the add is shown as already installed, and a non-zero result as
    ''' installed.
    ''' </summary>
    Sub agregarFuente(ByVal archivo As String)
        Dim codigoError As Integer
        Dim resultadoFunc As Integer = -1
        codigoError = 0
        resultadoFunc = RemoveFontResource(archivo)
        ' The error code is read straight after each call, before any other interop call can
        ' replace the stored value.
        codigoError = Marshal.GetLastWin32Error()
        If codigoError = 0 Then
            MessageBox.Show(If(resultadoFunc = 0, "No se encontró la fuente.", "Fuente removida con éxito."))
        End If
        resultadoFunc = AddFontResource(archivo)
        codigoError = Marshal.GetLastWin32Error()
        If codigoError = 0 Then
            MessageBox.Show(If(resultadoFunc = 0, "Fuente ya está instalada.", "Fuente instalada con exito."))
        End If

    End Sub
#End Region

#Region "Email"

    ''' <summary>
    ''' La idea es adjuntar la imagen como parte del html del Email
    ''' modo = 0 : directamente en el html
    ''' modo = 1 : como imagen única del email
    ''' </summary>
    ''' <param name="smtpHost">Servidor de correo SMTP</param>
    ''' <param name="smtpPort">Puerto del servidor SMTP</param>
    ''' <param name="EmailCredentials">Credenciales, el euseario bajo el cuál se autentica la relación con el SMPT</param>
    ''' <param name="password">Clave</param>
    ''' <param name="EmailFROM">Correo del cual se envía el mensaje, puede ser diferente del EmailCredentials</param>
    ''' <param name="EmailTO">Correo destino del mensaje</param>
    ''' <param name="body">Mensaje en html</param>
    ''' <param name="asunto">Asunto</param>
    ''' <param name="imgFile">Imagen que se adjunta en la plantilla html</param>
    Sub enviarEmail(ByVal smtpHost As String, ByVal smtpPort As Integer, ByVal EmailCredentials As String, ByVal password As String, ByVal EmailFROM As String, ByVal EmailTO As String, ByVal body As String, ByVal asunto As String, imgFile As String)
        ' Sends an HTML body to one recipient with imgFile attached as a linked resource of the
        ' HTML view, using SSL and the given credentials; any error is rethrown unchanged.
        Try
            Dim Email As New Net.Mail.MailMessage()

            Email.To.Add(EmailTO)
            Email.From = New Net.Mail.MailAddress(EmailFROM)
            Email.Body = body ' plantilla HTML, con la imagen embebida
            Email.Subject = asunto
            ' objeto que representa la plantilla HTML del email
            Dim htmlView As Net.Mail.AlternateView = Net.Mail.AlternateView.CreateAlternateViewFromString(Email.Body, Nothing, "text/html") ' metodo para convertir el body html a la vista
            ' The resource's Content-ID is image1, so the HTML must refer to the picture as
            ' cid:image1 to show it inline; base64 transfer encoding carries the binary image
            ' inside the message.
            Dim pic As Net.Mail.LinkedResource = New Net.Mail.LinkedResource(imgFile, "image/jpg")
            pic.ContentId = "image1"
            pic.TransferEncoding = Net.Mime.TransferEncoding.Base64
            htmlView.LinkedResources.Add(pic)
            Email.AlternateViews.Add(htmlView)
            Dim SMTP As New Net.Mail.SmtpClient()
            SMTP.Host = smtpHost
            SMTP.Port = 587
            SMTP.Credentials = New Net.NetworkCredential(EmailCredentials, password)
            SMTP.EnableSsl = True
            SMTP.Send(Email)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' imagen pasada como parámetro se envia como attachment
    ''' </summary>
    ''' <param name="smtpHost">Servidor de correo SMTP</param>
    ''' <param name="smtpPort">Puerto del servidor SMTP</param>
    ''' <param name="EmailCredentials">Credenciales, el euseario bajo el cuál se autentica la relación con el SMPT</param>
    ''' <param name="password">Clave</param>
    ''' <param name="EmailFROM">Correo del cual se envía el mensaje, puede ser diferente del EmailCredentials</param>
    ''' <param name="EmailTO">Correo destino del mensaje</param>
    ''' <param name="body">Mensaje en html</param>
    ''' <param name="asunto">Asunto</param>
    ''' <param name="adjunto">path completa al archivo adjunto</param>
    ''' <param name="borrarAdjunto">Indicador para borrar el archivo adjunto</param>
    Sub enviarEmail(ByVal smtpHost As String, ByVal smtpPort As Integer, ByVal EmailCredentials As String, ByVal password As String, ByVal EmailFROM As String, ByVal EmailTO As String, ByVal body As String, ByVal asunto As String, adjunto As String, borrarAdjunto As Boolean)
        ' Sends the HTML body with the file at adjunto attached, then deletes that file when
        ' borrarAdjunto is True. The message and client are disposed before the delete, because
        ' the attachment keeps the file open until the message is disposed.
        Try
            Dim Email As New Net.Mail.MailMessage()
            Email.To.Add(EmailTO)
            Email.From = New Net.Mail.MailAddress(EmailFROM)
            Email.Body = body ' plantilla HTML, con la imagen embebida
            Email.Subject = asunto
            Dim deb As New Net.Mail.Attachment(adjunto)
            Email.Attachments.Add(deb)
            ' objeto que representa la plantilla HTML del email
            Dim htmlView As Net.Mail.AlternateView = Net.Mail.AlternateView.CreateAlternateViewFromString(Email.Body, Nothing, "text/html") ' metodo para convertir el body html a la vista

            Email.AlternateViews.Add(htmlView)
            Dim SMTP As New Net.Mail.SmtpClient()
            SMTP.Port = smtpPort
            SMTP.Host = smtpHost
            SMTP.Credentials = New Net.NetworkCredential(EmailCredentials, password)
            SMTP.EnableSsl = True
            SMTP.Send(Email)
            Email.Dispose()
            SMTP.Dispose()
            If borrarAdjunto Then
                If System.IO.File.Exists(adjunto) Then
                    IO.File.Delete(adjunto)
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Sends an HTML message with no attachments, on the given port with SSL; errors from sending
    ''' are rethrown unchanged to the caller.
    ''' </summary>
    Sub enviarEmail(ByVal smtpHost As String, ByVal smtpPort As Integer, ByVal EmailCredentials As String, ByVal password As String, ByVal EmailFROM As String, ByVal EmailTO As String, ByVal body As String, ByVal asunto As String)
        Try
            Dim Email As New Net.Mail.MailMessage()
            Email.To.Add(EmailTO)
            Email.From = New Net.Mail.MailAddress(EmailFROM)
            Email.Body = body ' plantilla HTML, con la imagen embebida
            Email.Subject = asunto
            ' objeto que representa la plantilla HTML del email
            Dim htmlView As Net.Mail.AlternateView = Net.Mail.AlternateView.CreateAlternateViewFromString(Email.Body, Nothing, "text/html") ' metodo para convertir el body html a la vista
            Email.AlternateViews.Add(htmlView)
            Dim SMTP As New Net.Mail.SmtpClient()
            SMTP.Port = smtpPort
            SMTP.Host = smtpHost
            SMTP.Credentials = New Net.NetworkCredential(EmailCredentials, password)
            SMTP.EnableSsl = True
            SMTP.Send(Email)
        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region
#Region "Clave de prestamos y renovaciones"
    ''' <summary>
    ''' The claveprestamo value from the parametros row, returned unchanged and possibly Nothing,
    ''' fetched again through listarP on every access.
    ''' </summary>
    Public ReadOnly Property claveprestamo() As String
        Get
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            Return parametro.claveprestamo
        End Get
    End Property
    ''' <summary>
    ''' claverenovacion from the parametros row, read the same way on every access and returned
    ''' unchanged.
    ''' </summary>
    Public ReadOnly Property claverenovacion() As String
        Get
            Dim dal As New DALPARAMETROS
            Dim parametro As datos.parametros = dal.listarP()
            Return parametro.claverenovacion
        End Get
    End Property
#End Region

End Module
