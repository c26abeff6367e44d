' Lets the user choose a MySQL-protocol server and database, test the connection, browse tables
' with their row counts and optionally create or seed the database from scripts. Confirming writes
' the chosen connection into the executable's configuration file as an Entity Framework connection
' string, then restarts the application. The controls hold all shared state. Changing server,
' database or login mode disables btnOK, and only btnProbar or a successful initialization enables
' it again. So a connection must be tested or initialized before it can be saved.
Imports System.Data.SqlClient
Imports System.Data.Entity.Core
Imports System.Threading
Imports datos

Public Class FormaInicializarDatos
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Same as the default constructor, except that passing False locks cmbBD so the user cannot
    ''' pick a database.
    ''' </summary>
    Public Sub New(ByVal habilitarBD As Boolean)

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        cmbBD.Enabled = habilitarBD
    End Sub
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exceptions from granting folder access and installing the bundled font are swallowed. The
    ''' connection change in Finally runs whether or not those steps succeed.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try

            Dim dirPath As String = IO.Path.GetDirectoryName(Application.ExecutablePath)
            GrantAccess(dirPath)
            Dim fuente As String = dirPath & "\C39EIT.TTF"
            If IO.File.Exists(fuente) Then
                agregarFuente(fuente)
            End If
        Catch ex As Exception

        Finally
            cammbiarConexion()
        End Try
    End Sub

    Private Sub cammbiarConexion()
        Dim dw As New syverexEntities()

        'construir la cadena de conexión
        Dim cstringEF As New EntityClient.EntityConnection("name=syverexEntities")
        ' String que permite modificar datos de conexión a modelo de datos
        Dim CStringSQL As New MySqlConnectionStringBuilder(cstringEF.StoreConnection.ConnectionString)

        ' Unchecked means a sign-in with the typed user and password. Checked uses the saved
        ' login.
        If CheckBox1.CheckState = CheckState.Unchecked Then
            CStringSQL.UserID = txtUsuario.Text
            CStringSQL.Password = txtClave.Text
        Else
            rutinasComunes.usarLoginGuardado(CStringSQL)
        End If
        CStringSQL.Server = cmbServers.Text
        CStringSQL.Database = cmbBD.Text

        ' The provider string is wrapped in an entity connection string that names the MySQL
        ' provider and the model's embedded csdl, ssdl and msl resources.
        Dim cString As String = CStringSQL.ToString
        Dim providerString As String = "MySql.Data.MySqlClient"
        Dim eConnString As New EntityClient.EntityConnectionStringBuilder
        eConnString.Provider = providerString
        eConnString.ProviderConnectionString = cString
        eConnString.Metadata = "res://*/ModeloDatos.csdl|res://*/ModeloDatos.ssdl|res://*/ModeloDatos.msl"

        ' Cambiar fichero de configuración
        Configuration.ConfigurationManager.RefreshSection("connectionStrings")

        Dim rootWebConfig1 As Configuration.Configuration = Configuration.ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath)
        Dim connString As Configuration.ConnectionStringsSection = CType(rootWebConfig1.GetSection("connectionStrings"), Configuration.ConnectionStringsSection)
        ' Throws NullReferenceException if the configuration has no "syverexEntities" entry.
        connString.ConnectionStrings("syverexEntities").ConnectionString = eConnString.ConnectionString
        ' Saving in Modified mode writes back only the changed settings. Application.Restart
        ' followed by End starts a fresh process that reads the new string.
        rootWebConfig1.Save(Configuration.ConfigurationSaveMode.Modified, False)

        If MessageBox.Show("La aplicación se va a reiniciar", "Mensaje", MessageBoxButtons.OK) = DialogResult.OK Then
            Application.Restart()
            End
        End If

    End Sub

    ''' <summary>
    ''' Any change of login mode disables btnOK and clears the status label, so the connection must
    ''' be tested again. Choosing the saved login locks the credential box and blanks what was
    ''' typed.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        ' Botón OK inhabilitado
        btnOK.Enabled = False
        lblConexion.Text = String.Empty
        If CheckBox1.CheckState = Windows.Forms.CheckState.Checked Then
            GroupBox1.Enabled = False
            txtUsuario.Text = String.Empty
            txtClave.Text = String.Empty
        Else
            GroupBox1.Enabled = True
        End If
    End Sub

    Private Sub btnServers_Click(sender As Object, e As EventArgs) Handles btnServers.Click

        ' Clearing first forces GetServerList to query again, because it returns early while the
        ' list has items.
        cmbServers.Items.Clear()
        GetServerList()

    End Sub

    ''' <summary>
    ''' Runs on drop-down, key press and mouse down, but queries only while the list is empty. Each
    ''' row becomes "server" or, when the instance name is non-empty, "server\instance", for example
    ''' "SRV" and "INST" give "SRV\INST".
    ''' </summary>
    Private Sub GetServerList()
        Dim ServerName As String = String.Empty
        If cmbServers.Items.Count > 0 Then
            Return 'evita que repita el listado
        End If
        Dim table As System.Data.DataTable = rutinasComunes.servidoresDisponibles()
        cmbServers.Items.Clear()
        For Each row As DataRow In table.Rows
            ServerName = String.Empty
            ServerName = row("ServerName")
            If Not row("InstanceName").ToString.Length = 0 Then
                ServerName = ServerName & "\" & row("InstanceName")
            End If
            cmbServers.Items.Add(ServerName)
        Next
        ' FindStringExact returns -1 when the machine name is not listed, which leaves nothing
        ' selected.
        cmbServers.SelectedIndex = cmbServers.FindStringExact(System.Environment.MachineName)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        connection(cmbServers.Text)
    End Sub

    ''' <summary>
    ''' Fills cmbBD with the server's databases. Any failure is shown in a message box and the list
    ''' stays cleared.
    ''' </summary>
    Sub connection(ByVal servername As String)
        Dim con As New MySqlConnection(stringDeConexion(servername, "mysql", False, Nothing, Nothing))
        Dim cmd As MySqlCommand
        Dim dr As MySqlDataReader

        Try
            con.Open()
            cmbBD.Items.Clear()
            ' The server's own databases are left out, so only user databases are listed. Column 0
            ' is the name.
            cmd = New MySqlCommand("select schema_name from information_schema.schemata where schema_name not in ('information_schema', 'mysql', 'performance_schema', 'sys')", con)
            dr = cmd.ExecuteReader
            While dr.Read
                cmbBD.Items.Add(dr(0))
            End While
            dr.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()

            End If
        End Try
    End Sub

    Private Sub btnProbar_Click(sender As Object, e As EventArgs) Handles btnProbar.Click
        Dim W As Boolean
        If cmbServers.Text.Length = 0 Then
            MessageBox.Show("Debe seleccionar un servidor", "Advertencia", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' Converting CheckState to Boolean gives False for Unchecked (0) and True for Checked (1)
        ' or Indeterminate (2).
        W = CheckBox1.CheckState

        ' An empty result from the server-level check stops here. Otherwise the second call's
        ' returned text decides success through whether it is non-empty.
        If connectionBD(cmbServers.Text, W, txtUsuario.Text, txtClave.Text) = "" Then
            MessageBox.Show("Servidor no existe o está desconectado", "Error", MessageBoxButtons.OK)
            Exit Sub
        End If

        cmbTablas.Items.Clear()
        lblConexion.Text = connectionBD(cmbTablas, cmbServers.Text, cmbBD.Text, W, txtUsuario.Text, txtClave.Text)
        If lblConexion.Text.Length > 0 Then
            Panel2.Enabled = True
            btnOK.Enabled = True
            MessageBox.Show("Prueba de conexión satisfactoria", "Mensaje", MessageBoxButtons.OK)
        Else
            btnOK.Enabled = False
            MessageBox.Show("Base de datos no encontrada, debe crearla e inicializarla", "Mensaje", MessageBoxButtons.OK)
            ' On failure Timer1 starts flashing the initialize button, and Panel2 stays enabled so
            ' the database can be created. A successful initialization stops the timer.
            Timer1.Start()
            Panel2.Enabled = True
        End If
    End Sub

    Private Sub chkSufijo_Click(sender As Object, e As EventArgs) Handles chkSufijo.Click
        If chkSufijo.Checked Then
            ' Appends the suffix to whatever is typed, so "(local)" becomes "(local)\sqlexpress".
            ' Selecting a server unchecks the box again.
            cmbServers.Text &= "\sqlexpress"
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the table list without changing btnOK or the status label.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cmbTablas.Items.Clear()
        connectionBD(cmbTablas, cmbServers.Text, cmbBD.Text, CheckBox1.CheckState, txtUsuario.Text, txtClave.Text)

    End Sub

    Private Sub cmbBD_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbBD.SelectedValueChanged
        limpiarCombo(cmbTablas)
        btnOK.Enabled = False ' Inhabilita botón al hacer algún cambio
    End Sub

    Private Sub limpiarCombo(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        cmb.SelectedIndex = -1
        cmb.Text = String.Empty
        lblNroReg.Text = String.Empty
    End Sub


    Private Sub cmbServers_DropDown(sender As Object, e As EventArgs) Handles cmbServers.DropDown
        GetServerList()
    End Sub

    Private Sub cmbServers_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbServers.KeyDown
        GetServerList()
    End Sub

    Private Sub cmbServers_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbServers.SelectedValueChanged
        chkSufijo.Checked = False
        btnOK.Enabled = False
        btnProbar.Enabled = True ' Habilita botón al hacer algún cambio
    End Sub

    Private Sub cmbTablas_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTablas.SelectedValueChanged
        lblNroReg.Text = nrodeRegistrosTabla(cmbServers.Text, cmbBD.Text, cmbTablas.Text)
    End Sub

    ''' <summary>
    ''' Connects with the form's current login mode and credentials. It returns the count as text,
    ''' for example 42 rows give "42 Filas". On error it shows the message and returns an empty
    ''' string.
    ''' </summary>
    Private Function nrodeRegistrosTabla(ByVal servername As String, ByVal BD As String, ByVal Tabla As String) As String
        Dim result As String = String.Empty
        Dim stringconnection As String = rutinasComunes.stringDeConexion(servername, BD, CheckBox1.CheckState, txtClave.Text, txtUsuario.Text)
        Dim conection As New MySqlConnection(stringconnection)
        Dim cuenta As Integer
        Dim cmd As MySqlCommand

        Try
            conection.Open()
            cmd = New MySqlCommand("select count(*) from " & Tabla, conection)
            cuenta = cmd.ExecuteScalar

            result = cuenta.ToString & " Filas"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        Finally
            If conection.State = ConnectionState.Open Then
                conection.Close()
            End If
        End Try

        Return result
    End Function

    Private Sub btnInicializar_Click(sender As Object, e As EventArgs) Handles btnInicializar.Click
        ' Checked drops and recreates the database before seeding it. Unchecked keeps the database
        ' and runs the delete script, then the init script.
        If chkInicializar.Checked Then
            inicializarBD()
        Else
            inicializarBDSinBorrar()
        End If
    End Sub

    Private Function existeBD(ByVal BD As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' The relative name resolves against the process's current directory. Any failure to delete is
    ''' ignored.
    ''' </summary>
    Private Sub eliminarLicencia(ByVal archivoLicencia As String)
        Try
            If IO.File.Exists(archivoLicencia) Then
                IO.File.Delete(archivoLicencia)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub inicializarBD()
        Try
            If Not IO.Directory.Exists("C:\datos") Then
                IO.Directory.CreateDirectory("C:\datos")
            End If

            ' The confirmation prompt and the drop happen only when the database can already be
            ' reached. Otherwise creation runs without asking.
            If existeConexion(cmbServers.Text, cmbBD.Text) Then
                If MessageBox.Show("Está seguro de inicializar datos para demostración", "Mensaje", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                Try

                    eliminarLicencia("licencia.lic")
                    ' Errors while dropping are passed on, so creation is not attempted.
                    eliminarBD(cmbBD.Text, cmbServers.Text)
                Catch ex As Exception
                    Throw
                End Try

            End If

            ' crearBaseDeDatos reports its own errors and rethrows them, so the init script runs
            ' only if creation succeeded.
            crearBaseDeDatos(cmbServers.Text, cmbBD.Text, "C:\datos", "c:\datos")
            Threading.Thread.Sleep(3000)
            ' The UI thread is blocked for three seconds, and then the init script runs against
            ' the new database.
            actualizarObjetosBD(cmbServers.Text, cmbBD.Text, "BDInit.cry", True)
            MessageBox.Show("Proceso realizado con éxito", "Mensaje", MessageBoxButtons.OK)
            btnOK.Enabled = True
            ' After a successful initialization btnSalir is disabled, which leaves btnOK, and
            ' therefore the saved connection and restart, as the way forward.
            btnSalir.Enabled = False
            Timer1.Stop()
        Catch ex As Exception
            ' Any failure at any step shows its message and skips the remaining steps, so the
            ' button states stay as they were.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub inicializarBDSinBorrar()
        Try
            If existeConexion(cmbServers.Text, cmbBD.Text) Then
                If MessageBox.Show("Está seguro de inicializar datos para demostración", "Mensaje", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                Try
                    eliminarLicencia("licencia.lic")
                Catch ex As Exception

                End Try
            Else
                ' If no connection exists, the full drop-and-create path is selected for the next
                ' click, but this run still goes on to execute both scripts.
                chkInicializar.Checked = True
            End If

            Threading.Thread.Sleep(3000)
            ' Order matters here. The delete script runs before the init script, and if it throws,
            ' the init script is not run.
            actualizarObjetosBD(cmbServers.Text, cmbBD.Text, "BDBorrar.cry", True)
            actualizarObjetosBD(cmbServers.Text, cmbBD.Text, "BDInit.cry", True)
            MessageBox.Show("Proceso realizado con éxito", "Mensaje", MessageBoxButtons.OK)
            btnOK.Enabled = True
            btnSalir.Enabled = False
            Timer1.Stop()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when the drop succeeds. Failures are rethrown to the caller and never
    ''' turned into False.
    ''' </summary>
    Private Function eliminarBD(ByVal databaseName As String, ByVal servername As String) As Boolean
        Dim que As String
        Try
            ' Brackets are doubled because the name is a bracketed identifier.
            que = "DROP DATABASE [" & databaseName.Replace("]", "]]") & "]"
            query(que, servername)

            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function

    Sub query(ByVal que As String, ByVal servername As String)
        Dim comm As MySqlCommand
        Dim cnn As MySqlConnection
        Try
            ' Always uses the saved login against the server's own database, whatever sign-in
            ' mode the form has selected. Errors propagate to the caller.
            cnn = New MySqlConnection(stringDeConexion(servername, "mysql", True, Nothing, Nothing))
            comm = New MySqlCommand(que, cnn)
            cnn.Open()
            comm.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed whether the command succeeded or threw.
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
        End Try

    End Sub


    Private Sub crearBaseDeDatos(ByVal servername As String, ByVal bdName As String, ByVal pathMDF As String, ByVal pathLDF As String)

        Dim cnn As New MySqlConnection(stringDeConexion(servername, "mysql", True, Nothing, Nothing))

        Dim CreateDataBase As String
        ' MariaDB keeps its files where the server says, so pathMDF and pathLDF are not used.
        CreateDataBase = "CREATE DATABASE [" & bdName.Replace("]", "]]") & "]"

        Dim Command As New MySqlCommand(CreateDataBase, cnn)

        Try
            cnn.Open()
            Command.ExecuteNonQuery()
            MessageBox.Show("Database is created successfully", "MyProgram", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As System.Exception
            ' Shows the full exception text, including the stack trace, before rethrowing so the
            ' caller also stops.
            MessageBox.Show(ex.ToString)
            Throw
        Finally
            If cnn.State = ConnectionState.Open Then
                cnn.Close()

            End If
        End Try

    End Sub

    Private Sub cmbServers_MouseDown(sender As Object, e As MouseEventArgs) Handles cmbServers.MouseDown
        GetServerList()
    End Sub

    ''' <summary>
    ''' Each tick swaps the button image between index 0 and 3, which makes it flash. Any other
    ''' index resets to 0.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If btnInicializar.ImageIndex = 0 Then
            btnInicializar.ImageIndex = 3
        Else
            btnInicializar.ImageIndex = 0
        End If
    End Sub

    Private Sub FormaInicializarDatos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Starts with the local server name so a test can be run without picking from the list.
        cmbServers.Text = "(local)"
    End Sub


    Private Sub cmbServers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbServers.SelectedIndexChanged

    End Sub

    Private Sub chkSufijo_CheckedChanged(sender As Object, e As EventArgs) Handles chkSufijo.CheckedChanged

    End Sub
End Class
