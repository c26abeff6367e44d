Imports System.Data.SqlClient
Imports System.Data.Sql

Public Class FormaParametrosConexion
#Region "Botones Principales de la Forma"
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        cammbiarConexion()
    End Sub
#End Region
    ''' <summary>
    ''' Builds an Entity Framework connection string from the current form values and writes it over
    ''' the syverexEntities entry in the executable's config file. It then restarts the application,
    ''' because the running process keeps the settings it loaded at startup.
    ''' </summary>
    Private Sub cammbiarConexion()
        Dim codevgb As New datos.syverexEntities
        'Primero creamos un EntityConnection a partir de la cadena de conexión syverexEntities
        'al hacerlo obtenemos acceso al StoreConnection que 
        'internamente guarda una SqlConnection
        Dim entityConnection As New System.Data.Entity.Core.EntityClient.EntityConnection("name=syverexEntities")

        'al objeto SqlConnection lo asignamos a un SqlConnectionStringBuilder que nos permitirá cambiar la propiedad que queramos de una manera más facil
        Dim ConexionSQL As New MySqlConnectionStringBuilder(entityConnection.StoreConnection.ConnectionString)

        'Si hemos puesto checked 
        'indicamos que se utilice la autenticación de windows integrada
        If CheckBox1.CheckState = Windows.Forms.CheckState.Unchecked Then
            'si no, establecemos el nombre de usuario y contraseña
            ConexionSQL.UserID = txtUsuario.Text
            ConexionSQL.Password = txtClave.Text
        Else
            rutinasComunes.usarLoginGuardado(ConexionSQL)
        End If
        'por último establecemos el servidor y la base de datos
        ConexionSQL.Server = cmbServers.Text
        ' Combo text is used as typed, so a name that is not in the list is also accepted.
        ConexionSQL.Database = cmbBD.Text

        'lanzamos el cambio al objeto que se utiliza cuando se abre objeto Entities
        Dim providerString As String = ConexionSQL.ToString()

        'asignamos la "MySql.Data.MySqlClient" que es ADO.NET provider 
        'y el ConnectionString                
        Dim provider As String = "MySql.Data.MySqlClient"
        'y por último generamos el EntityConnectionString
        Dim entityBuilder As New System.Data.Entity.Core.EntityClient.EntityConnectionStringBuilder()

        entityBuilder.Provider = provider
        entityBuilder.ProviderConnectionString = providerString
        entityBuilder.Metadata = "res://*/ModeloDatos.csdl|res://*/ModeloDatos.ssdl|res://*/ModeloDatos.msl"

        ' Obtener una referencia al archivo app.config.
        ' Este elemento es utilizado al ejecutar un exe
        System.Configuration.ConfigurationManager.RefreshSection("connectionStrings")
        Dim configuration As System.Configuration.Configuration = _
                                System.Configuration.ConfigurationManager _
                                .OpenExeConfiguration(Windows.Forms.Application.ExecutablePath)

        ' The syverexEntities entry must already exist in connectionStrings. Only its string is
        ' replaced.
        Dim section As System.Configuration.ConnectionStringsSection = CType(configuration.GetSection("connectionStrings"),  _
                                    System.Configuration.ConnectionStringsSection)

        ' cambiar la cadena de conexión según el entityBuilder que se ha preparado
        section.ConnectionStrings("syverexEntities").ConnectionString = entityBuilder.ConnectionString

        ' Guardar los cambios en el archivo.
        configuration.Save(System.Configuration.ConfigurationSaveMode.Modified, False)

        If MessageBox.Show("La aplicación se va a reiniciar", "Mensaje", MessageBoxButtons.OK) = Windows.Forms.DialogResult.OK Then
            ' Reiniciar para leer la nueva configuración
            System.Windows.Forms.Application.Restart()
            End
        End If

    End Sub
#Region "Funciones para obtener la lista de Servidores"

    ''' <summary>
    ''' Changing the authentication mode invalidates any earlier test, so OK is disabled until the
    ''' test is run again.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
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
    ''' <summary>
    ''' Obtener las instancias disponibles de SQL SERVER 
    ''' </summary>
    Private Sub btnServers_Click(sender As Object, e As EventArgs) Handles btnServers.Click
        GetServerList()
    End Sub

    Private Sub GetServerList()
        Dim dataTable As DataTable
        Dim row As DataRow
        Dim servername As String

        servername = String.Empty

        ' Obtener la lista de servidores
        dataTable = rutinasComunes.servidoresDisponibles()

        cmbServers.Items.Clear()

        'Mostarmos el contenido: 
        '-   Obtenemos el Nombre del Servidor de la Primera Columna 
        '-   Obtenemos el Nombre de la Instancia de la segunda 
        '    (si es diferente de Nada) 
        For Each row In dataTable.Rows
            servername = String.Empty
            servername = CType(row("ServerName"), String)
            ' A default instance has an empty InstanceName. Only named instances get a suffix, for
            ' example HOST and SQLEXPRESS give HOST\SQLEXPRESS.
            If row("InstanceName").ToString().Length > 0 Then
                servername = servername & "\" & row("InstanceName")
            End If

            cmbServers.Items.Add(servername)
        Next  '0.- Seleccionamos el Servidor Local 
        ' FindStringExact returns -1 when the machine name is not listed, which leaves nothing
        ' selected. A local named instance such as HOST\INST does not match exactly.
        cmbServers.SelectedIndex = cmbServers.FindStringExact(Environment.MachineName)
    End Sub
#End Region

#Region "Funciones para obtener la lista de Bases de Datos"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        connection(cmbServers.Text)
    End Sub


    ''' <summary>
    ''' Obtener la cadena de conexión
    ''' </summary>
    ''' <param name="servername">Nombre de Servidor de Conexión</param>
    Private Function stringDeConexion(servername As String, database As String) As String
        Dim ConexionSQL As New MySqlConnectionStringBuilder
        'Si hemos puesto checked 
        'indicamos que se utilice la autenticación de windows integrada
        If CheckBox1.CheckState = Windows.Forms.CheckState.Unchecked Then
            'si no, establecemos el nombre de usuario y contraseña
            ConexionSQL.UserID = txtUsuario.Text
            ConexionSQL.Password = txtClave.Text
        Else
            rutinasComunes.usarLoginGuardado(ConexionSQL)
        End If
        'por último establecemos el servidor y la base de datos
        ConexionSQL.Server = servername
        ConexionSQL.Database = database
        Return ConexionSQL.ConnectionString
    End Function

    ''' <summary>
    ''' Realizar la conexión al servidor Sql
    ''' </summary>
    ''' <param name="servername">Nombre del Servidor</param>
    Public Sub connection(servername As String)
        ' Connects to the server's own database because the target database may not have been
        ' chosen yet.
        Dim conexion As New MySqlConnection(stringDeConexion(servername, "mysql"))

        Try

            conexion.Open()
            Dim dr As MySqlDataReader
            Dim cmd As MySqlCommand
            cmbBD.Items.Clear()

            cmd = New MySqlCommand("select schema_name from information_schema.schemata", conexion)

            dr = cmd.ExecuteReader
            While dr.Read
                ' Column 0 is the database name.
                cmbBD.Items.Add(dr(0))
            End While
            dr.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)

        Finally
            ' Finally runs after a failed query too. The connection is closed only if Open
            ' succeeded.
            If conexion.State = ConnectionState.Open Then
                conexion.Close()
            End If
        End Try
    End Sub


#End Region

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If cmbBD.Text.Length = 0 Then
            MessageBox.Show("Debe seleccionar una base de datos", "Advertencia", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' The label text is used as the success flag. connectionBD returns the tested connection
        ' string, or an empty string on failure or when there are no tables.
        cmbTablas.Items.Clear()
        lblConexion.Text = connectionBD(cmbServers.Text, cmbBD.Text)
        If lblConexion.Text.Length > 0 Then
            btnOK.Enabled = True
            MessageBox.Show("Prueba de conexión satisfactoria", "Mensaje", MessageBoxButtons.OK)
        Else
            btnOK.Enabled = False
        End If

    End Sub

    Private Function connectionBD(servername As String, BD As String) As String
        Dim cadenaConexion As String

        cadenaConexion = stringDeConexion(servername, BD)

        Dim connection As New MySqlConnection(cadenaConexion)

        Try
            connection.Open()
            Dim dr As MySqlDataReader
            Dim cmd As MySqlCommand
            cmd = New MySqlCommand("select table_name from information_schema.tables where table_schema = database() and table_type = 'BASE TABLE' order by table_name", connection)
            dr = cmd.ExecuteReader
            ' A database with no user tables returns an empty string. The caller treats that as a
            ' failed test, so OK stays disabled.
            If Not dr.HasRows Then
                cadenaConexion = String.Empty
            End If

            While dr.Read
                cmbTablas.Items.Add(dr(0))
            End While
            dr.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
            cadenaConexion = String.Empty

        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
        Return cadenaConexion
    End Function

    Private Sub chkSufijo_Click(sender As Object, e As EventArgs) Handles chkSufijo.Click
        If chkSufijo.Checked Then
            ' Each check appends the suffix again, for example HOST becomes HOST\sqlexpress.
            ' Unchecking does not remove it. Choosing another server unchecks the box.
            cmbServers.Text &= "\sqlexpress"
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cmbTablas.Items.Clear()
        connectionBD(cmbServers.Text, cmbBD.Text)
    End Sub

    Private Sub cmbBD_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbBD.SelectedValueChanged
        limpiarCombo(cmbTablas)
        ' A different database needs a new test before it can be saved.
        btnOK.Enabled = False
    End Sub

    Private Sub limpiarCombo(cmb As ComboBox)
        cmb.Items.Clear()
        ' Clearing the selection and the text, along with the row count label, keeps an old table
        ' name from showing against the new database.
        cmb.SelectedIndex = -1
        cmb.Text = String.Empty
        lblNroReg.Text = String.Empty
    End Sub

    Private Sub cmbServers_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbServers.SelectedValueChanged
        chkSufijo.Checked = False
        btnOK.Enabled = False
    End Sub

    Private Sub cmbTablas_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTablas.SelectedValueChanged
        lblNroReg.Text = nrodeRegistrosTabla(cmbServers.Text, cmbBD.Text, cmbTablas.Text)
    End Sub

    Private Function nrodeRegistrosTabla(servername As String, BD As String, Tabla As String) As String
        Dim cadenaConexion As String
        Dim nro As Integer
        cadenaConexion = stringDeConexion(servername, BD)

        Dim connection As New MySqlConnection(cadenaConexion)

        Dim cmd As MySqlCommand

        nrodeRegistrosTabla = String.Empty
        Try
            connection.Open()

            ' The table name is wrapped in brackets and each "]" is doubled, so a name containing
            ' "]" stays one quoted identifier. For example, a]b becomes [a]]b].
            cmd = New MySqlCommand("select count(*) from [" & Tabla.Replace("]", "]]") & "]", connection)
            nro = CInt(cmd.ExecuteScalar())
            nrodeRegistrosTabla = nro.ToString & " Filas"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)

        Finally
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function

    Private Sub cmbBD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBD.SelectedIndexChanged

    End Sub

    Private Sub chkSufijo_CheckedChanged(sender As Object, e As EventArgs) Handles chkSufijo.CheckedChanged

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
End Class
