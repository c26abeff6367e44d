' Runs a step-by-step setup wizard over the pages of TabControl1: the user picks a MySQL server
' and database, then one of four tasks. The tasks are saving the connection only, rebuilding the
' database with optional demo data, dumping it to a file, or backing it up. btnSiguiente_Click
' reads the Tag of the page being left and runs that page's work. It records progress in paso1 and
' paso2, which the final page checks before any connection is saved. Database and file work is
' handed to rutinasComunes or to local helpers that connect to the "mysql" system schema. Saving
' rewrites the syverexEntities entry in the executable's configuration file and then restarts or
' exits the application.
Imports System.IO
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Data.Entity
Imports System.Data.Entity.Core.EntityClient
Imports datos
Imports System.Management
Imports System.Security.AccessControl
Imports Microsoft.Win32

Public Class FormaConfigurarConexion

    ''' <summary>
    ''' paso1 is set by the server check on the "conexion" page and paso2 by the "basedatos" page.
    ''' The final page saves or closes only when both are True.
    ''' </summary>
    Dim paso1 As Boolean = False
    Dim paso2 As Boolean = False
    ''' <summary>
    ''' paso3 starts True. crearBD sets it False, and it returns to True only when demo data loads;
    ''' it only decides whether the final page reports missing demo data.
    ''' </summary>
    Dim paso3 As Boolean = True
    ''' <summary>
    ''' Written by eliminarBD() and read by crearBD(), so eliminarBD must run first. With the
    ''' defaults (existe_BD True, elimino_BD False), crearBD creates nothing.
    ''' </summary>
    Dim elimino_BD As Boolean = False
    Dim existe_BD As Boolean = True
    ''' <summary>
    ''' 1 = save connection only, 2 = rebuild database, 3 = dump to BackupLog.bak, 4 = backup. The
    ''' form's Load handler sets it to 2 before the user chooses.
    ''' </summary>
    Dim opcionSeleccion As Integer = 1

    ''' <summary>
    ''' paginaActual is captured before any SelectTab call, so only the block for the page that was
    ''' showing runs, even though later blocks test the Tag again.
    ''' </summary>
    Private Sub btnSiguiente_Click(sender As Object, e As EventArgs) Handles btnSiguiente.Click
        Dim paginaActual As TabPage = TabControl1.SelectedTab
        If paginaActual.Tag = "Seleccion" Then
            RichTextBox1.Text = String.Empty
            TabControl1.SelectTab(1)
        End If
        If paginaActual.Tag = "conexion" Then
            ' A failed server check sends the user back to the first page, and paso1 is cleared so
            ' the final page refuses to save.
            If ChequearConexion() Then
                TabControl1.SelectTab(2)
                paso1 = True
            Else
                TabControl1.SelectTab(0)
                paso1 = False
            End If
        End If
        If paginaActual.Tag = "basedatos" Then
            ' Only crearBD rethrows, so a failed CREATE DATABASE keeps the wizard on this page
            ' with paso2 False. eliminarBD and inicializarBDSinBorrar show their own errors or
            ' swallow them.
            If opcionSeleccion = 2 Then
                Try
                    If chkBorrarBD.Checked Then
                        eliminarBD()
                        crearBD()
                    Else
                        inicializarBDSinBorrar()
                    End If
                    TabControl1.SelectTab(3)
                    paso2 = True
                Catch ex As Exception
                    paso2 = False
                End Try
            End If
            ' Option 1 skips the demo-data and configuration pages and jumps straight to the final
            ' page, index 5.
            If opcionSeleccion = 1 Then
                paso2 = True
                TabControl1.SelectTab(5)
            End If
            ' Options 3 and 4 do their work at once and set paso2 whatever the outcome;
            ' limpiarLogDeTransacciones returns True, and respaldarBD only writes its result to
            ' RichTextBox1.
            If opcionSeleccion = 3 Then
                limpiarLogDeTransacciones(cmbBD.Text, "c:\misrespaldos")
                TabControl1.SelectTab(5)
                paso2 = True
            End If
            If opcionSeleccion = 4 Then
                respaldarBD()
                TabControl1.SelectTab(5)
                paso2 = True
            End If
        End If
        ' crearDatosDemo catches its own errors, so the wizard still moves to page 4 when loading
        ' fails, and paso3 keeps the False left by crearBD.
        If paginaActual.Tag = "datosprueba" And opcionSeleccion = 2 Then
            Try
                If chkInicializarDemo.Checked Then
                    crearDatosDemo(cmbBD.Text)
                End If
                TabControl1.SelectTab(4)
            Catch ex As Exception

            End Try
        End If
        If paginaActual.Tag = "configurar" Then
            Try
                ' finalizarConfiguracion handles its own exceptions, so this always advances to
                ' the final page.
                finalizarConfiguracion()
                TabControl1.SelectTab(5)

            Catch ex As Exception

            End Try
        End If
        If paginaActual.Tag = "final" Then
            ' Options 1 and 2 save the connection, and cambiarConexion then restarts or exits the
            ' application. Options 3 and 4 only close this form.
            If paso1 And paso2 Then
                If opcionSeleccion = 1 Or opcionSeleccion = 2 Then
                    Try
                        cambiarConexion()
                    Catch ex As Exception

                    End Try
                Else
                    Me.Close()

                End If


            Else
                ' Reached only when a flag is missing. Example: option 2 with a failed server
                ' check shows both messages if crearBD had already cleared paso3.
                If paso3 = False And opcionSeleccion = 2 Then
                    MessageBox.Show("No se generaron datos de prueba")
                End If
                If paso1 = False Or paso2 = False Then
                    MessageBox.Show("No se verificó servidor o la base de datos")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The connection comes from the currently saved syverexEntities entry, not from the server chosen
    ''' on the form, while the database name comes from cmbBD.
    ''' </summary>
    Private Sub respaldarBD()
        ' The backup folder is fixed here and is the same one option 3 writes to.
        Dim pathDestino As String = "c:\misrespaldos"
        Dim conn As New MySqlConnection()
        Dim ctx As New syverexEntities
        Dim connection As New EntityConnection("name=syverexEntities")

        ' The MySQL connection takes only the provider part of the entity connection string, so
        ' the saved server and login are used.
        conn.ConnectionString = connection.StoreConnection.ConnectionString
        If rutinasComunes.respaldarBaseDeDatos(cmbBD.Text, pathDestino, conn) Then
            RichTextBox1.Text &= ". Respaldo realizado con éxito " & vbCrLf
        Else
            RichTextBox1.Text &= "Ocurrió error realizando respaldo de la base de datos " + cmbBD.Text & vbCrLf
        End If
    End Sub
    ''' <summary>
    ''' The font file is looked for next to the executable. Both steps share one Try, so an
    ''' exception in the font step skips the permissions step and reports under the permissions
    ''' message.
    ''' </summary>
    Private Sub finalizarConfiguracion()
        Dim folder As String = Path.GetDirectoryName(Application.ExecutablePath)
        Try
            If chkInstalacionFuente.Checked Then
                Dim pf As String = folder & "\C39EIT.TTF"
                If File.Exists(pf) Then
                    rutinasComunes.agregarFuente(pf)
                    RichTextBox1.Text &= ". Instalación de Fuente de código de barras exitosa" & vbCrLf
                Else
                    RichTextBox1.Text &= ". Fuente no encontrada en: " & folder & vbCrLf
                End If

            End If
            If chkPermisosDirectorio.Checked Then
                rutinasComunes.GrantAccess(folder)
                RichTextBox1.Text &= ". Asignación de permisos de directorio exitosa " & vbCrLf
            End If

        Catch ex As Exception
            RichTextBox1.Text &= ". Error en asignación de permisos en directorio " & folder & " " & ex.Message & vbCrLf
            ' crearBD and inicializarBDSinBorrar disable btnSalir. This error path is the only
            ' place in the form that enables it again.
            btnSalir.Enabled = True
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Starts from the saved syverexEntities store connection, so keywords not set here carry over.
    ''' Server, catalog and authentication are then replaced from the form. The metadata paths must
    ''' match the ModeloDatos resources embedded in the model assembly.
    ''' </summary>
    Private Sub cambiarConexion()
        Dim ctx As New syverexEntities
        Dim connection As New EntityConnection("name=syverexEntities")
        Dim strp As New MySqlConnectionStringBuilder(connection.StoreConnection.ConnectionString)
        Dim strConnection As String
        Dim strEntityConnection As String
        Dim cfg As Configuration
        Dim csSection As ConnectionStringsSection

        ' When CheckBox1 is checked, GroupBox1 is disabled and the login comes from
        ' rutinasComunes.usarLoginGuardado instead of the text boxes.
        If CheckBox1.CheckState = CheckState.Unchecked Then
            strp.UserID = txtUsuario.Text
            strp.Password = txtClave.Text
        Else
            rutinasComunes.usarLoginGuardado(strp)
        End If
        strp.Server = cmbServers.Text
        strp.Database = cmbBD.Text
        strConnection = strp.ToString
        ' The entity connection string combines three parts: the provider invariant name, the
        ' MySQL connection string built above, and the model metadata resources.
        strEntityConnection = "MySql.Data.MySqlClient"
        Dim entCon As New EntityConnectionStringBuilder
        entCon.Provider = strEntityConnection
        entCon.ProviderConnectionString = strConnection
        entCon.Metadata = "res://*/ModeloDatos.csdl|res://*/ModeloDatos.ssdl|res://*/ModeloDatos.msl"
        ' RefreshSection makes the next read of connectionStrings come from disk rather than the
        ' cached copy.
        ConfigurationManager.RefreshSection("connectionStrings")

        cfg = ConfigurationManager.OpenExeConfiguration(Application.ExecutablePath)
        csSection = cfg.GetSection("connectionStrings")
        ' Only the existing syverexEntities entry is replaced, so the configuration file must
        ' already contain that name.
        csSection.ConnectionStrings("syverexEntities").ConnectionString = entCon.ConnectionString


        ' Modified mode writes only changed settings, and False means settings that were not
        ' changed are not forced into the file.
        cfg.Save( _
            ConfigurationSaveMode.Modified, False)

        ' The three-second pause blocks the UI thread before the success line is written.
        Threading.Thread.Sleep(3000)
        RichTextBox1.Text &= ". Cambio de conexión exitosa " & vbCrLf
        ' And does not short-circuit, so the restart message is shown for every option. Only
        ' options other than 2 restart; option 2 goes to Application.Exit. End stops the process
        ' immediately after Restart is requested.
        If opcionSeleccion <> 2 And MessageBox.Show("La aplicación se va a reiniciar", "Mensaje", MessageBoxButtons.OK) = Windows.Forms.DialogResult.OK Then
            Application.Restart()
            End
        Else
            Application.Exit()
        End If
    End Sub

    Private Sub crearDatosDemo(bd As String)
        Try
            ' The demo script BDInit.cry is read from the executable's folder. RichTextBox1 is
            ' passed in so the routine can write its progress there.
            Dim folderData As String = Path.GetDirectoryName(Application.ExecutablePath) & "\BDInit.cry"
            If rutinasComunes.actualizarObjetosBD(cmbServers.Text, cmbBD.Text, folderData, True, RichTextBox1) Then
                ' paso3 turns True only when actualizarObjetosBD reports success. A False result
                ' adds nothing to the log.
                paso3 = True
                RichTextBox1.Text &= ". Inicialización de datos Demo exitosa " & vbCrLf
            End If
        Catch ex As Exception
            RichTextBox1.Text &= ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' C:\datos is created first so crearBD has a folder to use. Each branch swallows its own
    ''' errors, leaving the flags as they stood, so crearBD still runs afterwards.
    ''' </summary>
    Private Sub eliminarBD()
        Try
            If Not Directory.Exists("C:\datos") Then
                Directory.CreateDirectory("C:\datos")
                RichTextBox1.Text &= ". Se creó el directorio de datos" & vbCrLf
            End If
            If rutinasComunes.existeBD(cmbServers.Text, cmbBD.Text) Then
                Try
                    ' Removing the licence file goes with dropping an existing database. Its path
                    ' is relative, so it resolves against the current directory.
                    eliminarLicencia("licencia.lic")
                    existe_BD = True
                    elimino_BD = eliminarBD(cmbBD.Text, cmbServers.Text)
                Catch ex As Exception

                End Try
            Else
                Try
                    existe_BD = False
                    elimino_BD = eliminarBD(cmbBD.Text)
                Catch ex As Exception

                End Try
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A database is created only when it was dropped or was never there. If the DROP failed on an
    ''' existing database, nothing is created but the steps below still run.
    ''' </summary>
    Private Sub crearBD()
        'aqui crear bd
        Try
            If elimino_BD Or Not existe_BD Then
                crearBaseDeDatos(cmbServers.Text.ToString, cmbBD.Text, "C:\datos", "c:\datos")
            Else

            End If
            paso3 = False
            Threading.Thread.Sleep(3000)
            btnSalir.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Rethrowing lets btnSiguiente_Click keep the wizard on the database page with paso2
            ' False.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Any error while deleting is swallowed, and nothing is logged when the file does not exist.
    ''' </summary>
    Private Sub eliminarLicencia(archivoLicencia As String)
        Try
            If File.Exists(archivoLicencia) Then
                File.Delete(archivoLicencia)
                RichTextBox1.Text &= ". Se eliminó licencia de producto " & vbCrLf
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Keeps the database and runs BDBorrar.cry through actualizarObjetosBD to remove demo data.
    ''' This overload gets no RichTextBox, and its Boolean result is not examined, so the success
    ''' line is written whenever no exception occurs.
    ''' </summary>
    Private Sub inicializarBDSinBorrar()

        Try
            If rutinasComunes.existeConexion(cmbServers.Text, cmbBD.Text) Then
                Try
                    eliminarLicencia("licencia.lic")
                    rutinasComunes.actualizarObjetosBD(cmbServers.Text, cmbBD.Text, "BDBorrar.cry", True)
                    RichTextBox1.Text &= ". Eliminación de datos Demo exitosa " & vbCrLf
                Catch ex As Exception

                End Try
            End If
            Threading.Thread.Sleep(3000)
            btnSalir.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in brackets and doubles any closing bracket inside it, for example a]b becomes
    ''' [a]]b].
    ''' </summary>
    Private Function nombreSQL(ByVal nombre As String) As String
        Return "[" & Replace(nombre, "]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Doubles single quotes for use inside a quoted literal, for example O'Brien becomes O''Brien.
    ''' </summary>
    Private Function textoSQL(ByVal texto As String) As String
        Return Replace(texto, "'", "''")
    End Function

    ''' <summary>
    ''' Drops the database on its own connection to the server with the saved login, whatever login
    ''' the user entered. A failure returns False after a message.
    ''' </summary>
    Private Function eliminarBD(ByVal databaseName As String, ByVal servername As String) As Boolean
        Try
            Dim que As String
            ' The name goes through nombreSQL before being joined into the statement.
            que = "DROP DATABASE " & nombreSQL(databaseName)
            query(que, servername)
            RichTextBox1.Text &= ". Se eliminó base de datos " & databaseName & vbCrLf
            Return (True)
        Catch ex As Exception
            MessageBox.Show("eliminarBD-->" + ex.Message, "Error", MessageBoxButtons.OK)
            ' Exit Try leaves the block and falls through to Return False.
            Exit Try
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Used when the database is not on the server. It removes leftover files in C:\datos so that
    ''' CREATE DATABASE does not collide with them. For "syverex" that means C:\datos\syverex.mdf and
    ''' C:\datos\syverex.ldf. The file system ignores case, so these match the ".Ldf" name
    ''' crearBaseDeDatos writes.
    ''' </summary>
    Private Function eliminarBD(ByVal databaseName As String) As Boolean
        Try
            Dim pathMDF As String = "C:\datos\" + databaseName + ".mdf"
            Dim pathLDF As String = "C:\datos\" + databaseName + ".ldf"
            If File.Exists(pathMDF) Then
                File.Delete(pathMDF)
            End If
            If File.Exists(pathLDF) Then
                File.Delete(pathLDF)
            End If
            ' Returns True even when neither file existed, which lets crearBD create the database.
            Return (True)
        Catch ex As Exception
            MessageBox.Show("eliminarBD--> Fisico " + ex.Message, "Error", MessageBoxButtons.OK)
            Exit Try
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Opens its own connection to the "mysql" schema for each statement. The Catch only rethrows,
    ''' so callers see the error, while Finally closes a connection that was opened.
    ''' </summary>
    Public Sub query(ByVal que As String, ByVal servername As String)

        Dim conn As MySqlConnection      'this section execute your sql script query and check for error wrong sql syntax
        Try
            conn = New MySqlConnection(rutinasComunes.stringDeConexion(servername, "mysql", True, Nothing, Nothing))
            Dim cmd As New MySqlCommand(que, conn)
            conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' MariaDB keeps its files where the server says, so pathMDF and pathLDF are not used. Errors
    ''' are shown and rethrown, so the wizard stays on its page.
    ''' </summary>
    Private Sub crearBaseDeDatos(ByVal servername As String, ByVal bdName As String, ByVal pathMDF As String, ByVal pathLDF As String)
        ' Connects to the "mysql" schema rather than bdName, because the target database does not
        ' exist yet.
        Dim conn As New MySqlConnection(rutinasComunes.stringDeConexion(servername, "mysql", True, Nothing, Nothing))
        Dim que As String = "CREATE DATABASE " + nombreSQL(bdName)
        Dim cmd As New MySqlCommand(que, conn)

        Try
            conn.Open()
            cmd.ExecuteNonQuery()
            RichTextBox1.Text &= ". Se creó la base de datos " & bdName & vbCrLf
        Catch ex As Exception
            ' ex.ToString shows the exception type and stack trace, not just the message.
            MessageBox.Show(ex.ToString())
            Throw
        Finally

            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' An empty server name stops before any connection attempt. connectionBD returns an empty
    ''' string when the server cannot be reached.
    ''' </summary>
    Private Function ChequearConexion() As Boolean
        If cmbServers.Text.Length = 0 Then
            MessageBox.Show("Debe seleccionar un servidor", "Advertencia", MessageBoxButtons.OK)
            Return False

        End If
        If rutinasComunes.connectionBD(cmbServers.Text, CheckBox1.CheckState, txtUsuario.Text, txtClave.Text) = "" Then
            RichTextBox1.Text &= ". Se intentó conectar servidor y no existe o está desconectado " & vbCrLf
            MessageBox.Show("Servidor no existe o está desconectado", "Error", MessageBoxButtons.OK)
            ' Shows the first page at once; the caller then selects index 0 as well.
            TabControl1.SelectedTab = TabPage1
            Return False

        Else
            RichTextBox1.Text &= ". Conexión a servidor exitosa " & vbCrLf
        End If
        Return True
    End Function

    Private Function ChequearConexion(bd As String) As Boolean

        ' A non-empty result is kept in lblConexion and means the database could be reached with
        ' its objects. It also enables TabPage3.
        lblConexion.Text = rutinasComunes.connectionBD(Nothing, cmbServers.Text, bd, CheckBox1.CheckState, txtUsuario.Text, txtClave.Text)
        If lblConexion.Text.Length > 0 Then

            TabPage3.Enabled = True
            RichTextBox1.Text &= ". Verificación de base de datos exitosa " & vbCrLf

        Else

            ' An empty result has two causes: an absent database forces chkBorrarBD on so it will
            ' be created, while a database that exists is reported as having no objects.
            If Not rutinasComunes.existeBD(cmbServers.Text, bd) Then
                chkBorrarBD.Checked = True
                RichTextBox1.Text &= ". Base de datos no encontrada " & vbCrLf

            Else
                RichTextBox1.Text &= ". Base de datos sin objetos " & vbCrLf
            End If
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Sets the Cancel result and ends the whole application, not just this form.
    ''' </summary>
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Clearing the list first makes GetServerList fetch the servers again rather than return
    ''' early.
    ''' </summary>
    Private Sub btnServers_Click(sender As Object, e As EventArgs) Handles btnServers.Click
        Me.Cursor = Cursors.WaitCursor
        cmbServers.Items.Clear()
        GetServerList()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns early when the list already has items, so the DropDown and KeyDown events fetch
    ''' servers only once.
    ''' </summary>
    Private Sub GetServerList()
        If cmbServers.Items.Count > 0 Then Return
        Dim serverName As String
        serverName = String.Empty
        Dim rowTable As System.Data.DataTable = rutinasComunes.servidoresDisponibles()
        cmbServers.Items.Clear()
        For Each row As DataRow In rowTable.Rows
            serverName = String.Empty
            serverName = CType(row("ServerName"), String)
            ' A named instance is joined with a backslash: ServerName PC1 with InstanceName
            ' SQLEXPRESS gives PC1\SQLEXPRESS, and an empty instance gives PC1.
            If row("InstanceName").ToString.Length > 0 Then
                serverName = serverName + "\" & row("InstanceName")
            End If
            cmbServers.Items.Add(serverName)
        Next
        ' Preselects the entry that exactly matches this computer's name. FindStringExact returns
        ' -1 when there is no match, which leaves nothing selected, for example when the machine
        ' shows only as PC1\SQLEXPRESS.
        cmbServers.SelectedIndex = cmbServers.FindStringExact(Environment.MachineName)
    End Sub
    Private Sub cmbServers_DropDown(sender As Object, e As EventArgs) Handles cmbServers.DropDown
        GetServerList()
    End Sub

    Private Sub cmbServers_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbServers.KeyDown
        GetServerList()
    End Sub

    Private Sub cmbServers_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbServers.SelectedValueChanged
        ' Choosing a server clears chkSufijo, so the suffix can be appended again to the new name.
        chkSufijo.Checked = False
        btnSiguiente.Enabled = True
    End Sub

    Private Sub chkSufijo_Click(sender As Object, e As EventArgs) Handles chkSufijo.Click
        ' Each click that leaves the box checked appends the suffix, so PC1 becomes
        ' PC1\sqlexpress. Unchecking does not remove it.
        If chkSufijo.Checked Then
            cmbServers.Text &= "\sqlexpress"
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Index 5 is the final page, where the Next button turns into "Finalizar".
        If TabControl1.SelectedIndex = 5 Then
            btnSiguiente.Text = "Finalizar"
            btnSiguiente.ImageIndex = 2
        Else
            btnSiguiente.Text = "Siguiente"
            btnSiguiente.ImageIndex = 5
        End If
        If TabControl1.SelectedIndex = 0 Then
            btnAnterior.Enabled = False
        Else
            btnAnterior.Enabled = True

        End If
    End Sub

    Private Sub btnAnterior_Click(sender As Object, e As EventArgs) Handles btnAnterior.Click
        ' Steps back one index, not to the page the user came from. After option 1 jumps from page
        ' 2 to page 5, Back shows page 4. Back is disabled on page 0, so the index never goes
        ' below zero.
        TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
    End Sub

    Private Sub FormaConfigurarConexion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        opcionSeleccion = 2
        ' Setting Checked raises CheckedChanged, not Click, so opcionSeleccion stays 2 here even
        ' though RadioButton3 shows as selected. With chkBorrarBD unchecked, option 2 then keeps
        ' the data through inicializarBDSinBorrar.
        If rutinasComunes.estaRegistrado() Then
            RadioButton4.Enabled = False
            RadioButton3.Checked = True
            chkBorrarBD.Checked = False
            chkBorrarBD.Enabled = False
            RichTextBox2.Text = "Esta opción le va a permitir configurar de los parámetros necesarios para el uso del sistema en ambientes de multiples computadoras en Red" + Chr(13)
            RichTextBox2.Text &= "Cabe mencionar que al hacer uso de esta opción, sólo se va a grabar los parámetros del servidor y base de datos en la computadora que realiza la acción." + Chr(13)
            RichTextBox2.Text &= "Es decir, a diferencia de la opción de Generar datos Demo, la configuración de la conexión solamente crea las condiciones para conectarse a una biblioteca "
            RichTextBox2.Text &= "mas no genera datos ni altera ningún parametro general de la biblioteca." + Chr(13)
            RichTextBox2.Text &= "También puede hacer uso de esta opción, en caso de que deba reinstalar el programa por daños de la instalacón, pero donde ya los datos existan."
        Else
            chkBorrarBD.Checked = True
            chkBorrarBD.Enabled = True
            RichTextBox2.Text = "Esta opción le va a permitir generar la información base para realizar evaluación del producto, "
            RichTextBox2.Text &= "además de configurar el servidor donde se almacena la información y la base de datos." + Chr(13)
            RichTextBox2.Text &= "Si es primera vez que utiliza el producto FendeTec, deberá realizar este paso,"
            RichTextBox2.Text &= " en caso contrario, no podrá iniciar la prueba del sistema de bibliotecas." + Chr(13)
            RichTextBox2.Text &= "Este proceso lo puede realizar las veces que lo desee, siempre y cuando se encuentre en proceso de evaluación."
            RichTextBox2.Text &= " Una vez se adquiere una licencia, esta opción se desactiva para evitar accidentes con su data"
        End If

        ' Prefills the server from the saved syverexEntities connection when rutinasComunes
        ' reports one, and otherwise uses "(local)".
        If rutinasComunes.existeConexion() Then
            Dim connection As New EntityConnection("name=syverexEntities")
            Dim strp As New MySqlConnectionStringBuilder(connection.StoreConnection.ConnectionString)
            cmbServers.Text = strp.Server
            If Len(cmbServers.Text) > 0 Then
                btnSiguiente.Enabled = True
            End If
        Else
            cmbServers.Text = "(local)"
            btnSiguiente.Enabled = True

        End If
        PictureBox1.Image = ImageList2.Images(0)
    End Sub

    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        ' A checked box means the saved login is used, so the user and password fields are
        ' disabled.
        If CheckBox1.Checked Then
            GroupBox1.Enabled = False
        Else
            GroupBox1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' MariaDB has no recovery model nor log file to shrink: what stays is the full backup to
    ''' BackupLog.bak. Errors are swallowed and the result is always True.
    ''' </summary>
    Public Function limpiarLogDeTransacciones(ByVal nombreBaseDatos As String, ByVal rutadestino As String)
        ' The destination folder is created if missing, and any earlier BackupLog.bak is deleted,
        ' so each run leaves one dump file.
        If Not Directory.Exists(rutadestino) Then
            Directory.CreateDirectory(rutadestino)
        End If
        ' This connection is never opened here; only its connection string is passed to
        ' volcarBaseDeDatos.
        Dim con As New MySqlConnection(rutinasComunes.stringDeConexion(cmbServers.Text, cmbBD.Text, True, Nothing, Nothing))
        Try
            If File.Exists(rutadestino & "\BackupLog.bak") Then
                File.Delete(rutadestino & "\BackupLog.bak")
            End If
            rutinasComunes.volcarBaseDeDatos(con.ConnectionString, nombreBaseDatos, rutadestino & "\BackupLog.bak")
            RichTextBox1.Text &= ". Limpieza de log exitosa " & vbCrLf
        Catch ex As Exception
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        Return True
    End Function

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        ' Each radio button sets opcionSeleccion and the help text in RichTextBox2. Only option 2
        ' enables chkBorrarBD and turns it on by default, so the other options never drop the
        ' database.
        opcionSeleccion = 1
        chkBorrarBD.Checked = False
        chkBorrarBD.Enabled = False
        RichTextBox2.Text = "Esta opción le va a permitir configurar de los parámetros necesarios para el uso del sistema en ambientes de multiples computadoras en Red" + Chr(13)
        RichTextBox2.Text &= "Cabe mencionar que al hacer uso de esta opción, sólo se va a grabar los parámetros del servidor y base de datos en la computadora que realiza la acción." + Chr(13)
        RichTextBox2.Text &= "Es decir, a diferencia de la opción de Generar datos Demo, la configuración de la conexión solamente crea las condiciones para conectarse a una biblioteca "
        RichTextBox2.Text &= "mas no genera datos ni altera ningún parametro general de la biblioteca." + Chr(13)
        RichTextBox2.Text &= "También puede hacer uso de esta opción, en caso de que deba reinstalar el programa por daños de la instalacón, pero donde ya los datos existan."
    End Sub

    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        opcionSeleccion = 2
        chkBorrarBD.Enabled = True
        chkBorrarBD.Checked = True
        RichTextBox2.Text = "Esta opción le va a permitir crear la información base para realizar evaluación del producto, "
        RichTextBox2.Text &= "además de configurar el servidor donde se almacena la información y la base de datos." + Chr(13)
        RichTextBox2.Text &= "Si es primera vez que utiliza el producto FendeTec, deberá realizar este paso,"
        RichTextBox2.Text &= " en caso contrario, no podrá iniciar la prueba del sistema de bibliotecas." + Chr(13)
        RichTextBox2.Text &= "Este proceso lo puede realizar las veces que lo desee, siempre y cuando se encuentre en proceso de evaluación."
        RichTextBox2.Text &= " Una vez se adquiere una licencia, esta opción se desactiva para evitar accidentes con su data"
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        ' Option 3 leads btnSiguiente_Click to limpiarLogDeTransacciones and then straight to the
        ' final page.
        opcionSeleccion = 3
        chkBorrarBD.Enabled = False
        chkBorrarBD.Checked = False


        RichTextBox2.Text = "Los servidores de base de datos como lo es MS SQL Server, tienen la ventaja que la información es manejada de manera transaccional, "
        RichTextBox2.Text &= "cada vez que creamos, modificamos o eliminamos información, se genera una transacción que va a un repositorio llamado Log de Transacciones. Esto evita "
        RichTextBox2.Text &= "la perdida de datos y disminuye en gran medida la posibilidad de que la información se corrompa." & vbCrLf
        RichTextBox2.Text &= "Esta opción le va a permitir realizar mantenimiento a este Log, de manera que pueda liberar espacio en el Disco donde está la base de datos del sistema. "
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        ' Option 4 leads btnSiguiente_Click to respaldarBD, which writes to c:\misrespaldos.
        opcionSeleccion = 4
        chkBorrarBD.Enabled = False
        chkBorrarBD.Checked = False


        RichTextBox2.Text = "Mediante esta opción va a poder realizar respaldos de la data de manera que se prevenga la posibilidad de recuperar información "
        RichTextBox2.Text &= " en caso de ocurrencia de eventos inesperados que puedan afectar el servidor de base de datos, tales como virus o daños físicos en el disco"
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged

    End Sub
End Class
