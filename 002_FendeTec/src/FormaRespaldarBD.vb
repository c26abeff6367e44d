' A Windows form for backing up a MySQL database: the user picks a server and a database, can list
' its tables and row counts, tests the connection, then runs the backup. Every connection gets its
' string from stringDeConexion, which takes credentials from the user and password boxes or from
' the saved login, depending on CheckBox1. lblConexion is shared state. Load fills it from the
' stored connection string, listing tables (Button2) rewrites it, and changing the authentication
' choice clears it. Button6 enables btnOK only while that label has text. The backup and log
' cleaning themselves are done by rutinasComunes.
Imports Servicios.dataAccessHandler

Public Class FormaRespaldarBD

    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim parametrosbd As New DALPARAMETROSBD
        Dim ok As Boolean
        ' The server and database come from the combo texts as typed, not only from listed items.
        ' The connection is created here but not opened.
        Dim cn As New MySqlConnection(stringDeConexion(cmbServers.Text, cmbBD.Text))
        ' The backup always targets this fixed folder, and only the Boolean result picks which
        ' message is shown.
        ok = rutinasComunes.respaldarBaseDeDatos(cmbBD.Text, "c:\misrespaldos", cn)
        If ok Then
            MessageBox.Show("Respaldo realizado con éxito")
            
        Else
            MessageBox.Show("Ocurrió error realizando respaldo de la base de datos " & cmbBD.Text)
        End If


    End Sub

    ''' <summary>
    ''' Cleans the transaction log of the database named in Dbase, using the same folder as the
    ''' backup, and reports the outcome in a message box.
    ''' </summary>
    Private Sub limpiarLog()
        Dim Dbase As String
        Dim parametrosbd As New DALPARAMETROSBD
        Dbase = "SYVEREX"
        If rutinasComunes.limpiarLogDeTransacciones(Dbase, "c:\misrespaldos") Then
            MessageBox.Show("Limpieza de log ejecutada con éxito", "Mensaje", MessageBoxButtons.OK)
        Else
            MessageBox.Show("Ocurrió un error limpiando log de transacciones", "Error", MessageBoxButtons.OK)
        End If

    End Sub
    Private Sub CheckBox1_Click(sender As System.Object, e As System.EventArgs) Handles CheckBox1.Click
        ' Switching the authentication choice invalidates any earlier test, so btnOK stays off
        ' until tables are listed again and Button6 is pressed.
        btnOK.Enabled = False
        lblConexion.Text = String.Empty
        If CheckBox1.CheckState = CheckState.Checked Then
            ' When checked, the saved login replaces the typed credentials, so the boxes are
            ' emptied and locked.
            GroupBox1.Enabled = False
            txtUsuario.Text = String.Empty
            txtClave.Text = String.Empty
        Else
            GroupBox1.Enabled = True
        End If
    End Sub

    Private Sub btnServers_Click(sender As System.Object, e As System.EventArgs) Handles btnServers.Click
        GetServerList()
    End Sub
    ''' <summary>
    ''' Each row becomes "Server\Instance", or just the server name when InstanceName is empty. For
    ''' example, ServerName PC1 with InstanceName X gives PC1\X, and PC1 with no instance gives PC1.
    ''' </summary>
    Private Sub GetServerList()
        Dim oDataTable As DataTable
        Dim oRow As DataRow
        Dim instance As String = String.Empty
        oDataTable = rutinasComunes.servidoresDisponibles()
        cmbServers.Items.Clear()

        For Each oRow In oDataTable.Rows
            instance = String.Empty
            instance = oRow("ServerName")
            If (oRow("InstanceName").ToString.Length > 0) Then
                instance = instance & "\" & oRow("InstanceName")
            End If
            cmbServers.Items.Add(instance)
        Next
        ' Only an entry equal to the bare machine name matches, so PC1\X is not picked. With no
        ' match FindStringExact gives -1 and nothing is selected.
        cmbServers.SelectedIndex = cmbServers.FindStringExact(Environment.MachineName)

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        connection(cmbServers.Text)
    End Sub

    ''' <summary>
    ''' Server and Database are set after the credentials, so they are the values that end up in the
    ''' returned string whichever login branch ran.
    ''' </summary>
    Private Function stringDeConexion(ByVal servername As String, ByVal database As String) As String
        Dim sBuilder As New MySqlConnectionStringBuilder


        If CheckBox1.CheckState = CheckState.Unchecked Then
            sBuilder.UserID = txtUsuario.Text
            sBuilder.Password = txtClave.Text
        Else
            rutinasComunes.usarLoginGuardado(sBuilder)
        End If
        sBuilder.Server = servername
        sBuilder.Database = database
        Return sBuilder.ConnectionString
    End Function

    ''' <summary>
    ''' Fills cmbBD with every schema on the server. If Open fails, the old list stays, because the
    ''' clear comes after Open.
    ''' </summary>
    Sub connection(servername As String)
        Dim cmd As MySqlCommand

        ' This connects to the server's own database so the database list can be read whatever
        ' database is currently typed in.
        Dim cn As New MySqlConnection(stringDeConexion(servername, "mysql"))
        Try
            cn.Open()
            cmbBD.Items.Clear()
            cmd = New MySqlCommand("select schema_name from information_schema.schemata", cn)
            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            While dr.Read
                ' Column 0 is the database name.
                cmbBD.Items.Add(dr(0))
            End While
            dr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        Finally
            ' Closing only an open connection keeps a failure inside Open from causing a second
            ' error here.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If

        End Try

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        If cmbBD.Text.Length = 0 Then
            MessageBox.Show("Debe seleccionar una base de datos", "Advertencia", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Probar only succeeds while lblConexion has text. That text is filled on load and by
        ' listing the tables, and cleared when the authentication choice changes.
        If lblConexion.Text.Length > 0 Then
            btnOK.Enabled = True
            MessageBox.Show("Prueba de conexión satisfactoria", "Mensaje", MessageBoxButtons.OK)
        Else
            btnOK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the connection string when the database has at least one base table, and an empty
    ''' string when it has none or on any error. Items are only added here, so the caller clears
    ''' cmbTablas first.
    ''' </summary>
    Private Function connectionBD(ByVal servername As String, ByVal BD As String) As String
        Dim cmd As MySqlCommand
        Dim cn As MySqlConnection
        Dim dr As MySqlDataReader
        Dim strConexion As String

        strConexion = stringDeConexion(servername, BD)
        cn = New MySqlConnection(strConexion)
        Try
            cn.Open()
            ' BASE TABLE limits the list to the tables, leaving out views.
            cmd = New MySqlCommand("select table_name from information_schema.tables where table_schema = database() and table_type = 'BASE TABLE' order by table_name", cn)
            dr = cmd.ExecuteReader()
            ' A database with no tables counts as a failed test, because the empty result later
            ' blanks lblConexion.
            If Not dr.HasRows() Then
                strConexion = String.Empty
            Else
                While dr.Read
                    cmbTablas.Items.Add(dr(0))
                End While
            End If
            dr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
            strConexion = String.Empty
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()

            End If

        End Try
        Return strConexion
    End Function

    Private Sub chkSufijo_Click(sender As System.Object, e As System.EventArgs) Handles chkSufijo.Click
        ' Appends "\sqlexpress" to whatever server text is present. Unchecking leaves the text
        ' unchanged, and a new server selection unchecks the box.
        If chkSufijo.Checked Then
            cmbServers.Text += "\" + "sqlexpress"
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The result goes into lblConexion, which is what Button6 checks before enabling btnOK.
        cmbTablas.Items.Clear()
        lblConexion.Text = connectionBD(cmbServers.Text, cmbBD.Text)
    End Sub

    ''' <summary>
    ''' A different database makes the listed tables and the row count stale, so both are reset and
    ''' the backup is disabled.
    ''' </summary>
    Private Sub cmbBD_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbBD.SelectedValueChanged
        limpiarCombo(cmbTablas)
        btnOK.Enabled = False

    End Sub
    ''' <summary>
    ''' Also blanks lblNroReg, because the row count belongs to the table list being cleared.
    ''' </summary>
    Private Sub limpiarCombo(cmb As ComboBox)
        cmb.Items.Clear()
        cmb.SelectedIndex = -1
        cmb.Text = String.Empty
        lblNroReg.Text = String.Empty
    End Sub
    Private Sub cmbServers_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbServers.SelectedValueChanged
        chkSufijo.Checked = False

    End Sub

    Private Sub cmbTablas_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbTablas.SelectedValueChanged
        lblNroReg.Text = nrodeRegistrosTabla(cmbServers.Text, cmbBD.Text, cmbTablas.Text)
    End Sub

    ''' <summary>
    ''' Returns the count followed by " Filas", so a table of 42 rows gives "42 Filas". On an error
    ''' it shows the message and returns an empty string.
    ''' </summary>
    Private Function nrodeRegistrosTabla(ByVal servername As String, BD As String, Tabla As String) As String
        Dim cmd As MySqlCommand
        Dim cn As MySqlConnection
        Dim str As String = String.Empty
        Dim intNro As Integer
        Dim strConexion As String

        strConexion = stringDeConexion(servername, BD)
        cn = New MySqlConnection(strConexion)
        Try
            cn.Open()
            ' QuoteIdentifier wraps the name in backquotes so names with spaces or backquotes still
            ' work, e.g. Order Details becomes `Order Details` and a`b becomes `a``b`.
            cmd = New MySqlCommand("select count(*) from " + New MySqlCommandBuilder().QuoteIdentifier(Tabla), cn)
            ' The count comes back as an object and is converted implicitly to Integer.
            intNro = cmd.ExecuteScalar()
            str = intNro.ToString + " Filas"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()

            End If

        End Try
        Return str
    End Function

    ''' <summary>
    ''' Putting the stored connection string in lblConexion lets Probar succeed at once, before any
    ''' tables are listed.
    ''' </summary>
    Private Sub FormaRespaldarBD_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim cn As New MySqlConnection
        Dim sbuilder As MySqlConnectionStringBuilder
        Dim parametrosbd As New DALPARAMETROSBD
        lblConexion.Text = parametrosbd.StringDeConexionBD
        sbuilder = New MySqlConnectionStringBuilder
        ' The builder parses the stored string, so its Server and Database can prefill the combos.
        sbuilder.ConnectionString = parametrosbd.StringDeConexionBD
        cmbServers.Text = sbuilder.Server
        cmbBD.Text = sbuilder.Database

    End Sub
    
End Class
