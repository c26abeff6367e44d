' Login dialog that checks credentials against the user data layer, then enforces session and
' evaluation limits before recording the login and closing with OK. After a successful check,
' OK_Click runs verificarAplicacion and reads rutinasComunes.sesionPermitida. It then logs the
' session start with the machine name, process id and a millisecond timestamp, and stores the user
' name in rutinasComunes for later use. The configuration button's icon shows whether a connection
' exists, refreshed on load and after the connection dialog closes. Password change opens from the
' logo or the link once a user name is typed.
Imports Servicios.dataAccessHandler
Imports Servicios

Public Class FormaLogin
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim message As String
        ' Any exception after verification, from the limit checks or the logging, is shown as a
        ' message and leaves the dialog open for another attempt.
        If usuarioVerificado(txtNombreUsuario.Text, txtClaveUsuario.Text) Then
            Try
                verificarAplicacion()
                ' Checked before registering, so a rejected session is never logged.
                If Not rutinasComunes.sesionPermitida Then
                    MessageBox.Show("Numero de usuarios conectados está en el limite permitido", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Application.Exit()
                    Exit Sub
                End If

                Dim coneccion As String = My.Computer.Name
                Dim idProceso As Integer = Diagnostics.Process.GetCurrentProcess.Id
                ' Milliseconds since 1970-01-01 UTC; for example 1.5 seconds after that instant
                ' gives 1500. TotalMilliseconds is a Double, converted into the Long.
                Dim intTiempo As Long = (DateTime.UtcNow - New Date(1970, 1, 1)).TotalMilliseconds
                Call rutinasComunes.registroInicioSesion(txtNombreUsuario.Text, intTiempo, coneccion, idProceso)
                ' Set only after registroInicioSesion returns, so if that call throws, the shared
                ' user name is left unchanged.
                rutinasComunes.nombreUsuario = Me.txtNombreUsuario.Text

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Catch ex As Exception
                message = ex.Message
                MessageBox.Show(message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    Private Sub verificarAplicacion()
        Dim dalLibros As New DALlIBROS
        Dim cantidadLibros As Long = dalLibros.cantidadLibros
        Dim dalSocios As New DALSOCIOS
        Dim cantidadSocios As Long = dalSocios.cantidadSocios
        ' Either count over its limit triggers the message; with 10 books against a limit of 5, it
        ' fires even when the member count is within its limit.
        If cantidadLibros > rutinasComunes.nroLibrosPermitidos Or cantidadSocios > rutinasComunes.nroSociosPermitidos Then
            MessageBox.Show("Programa de evaluación..", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End If
    End Sub

    Private Function usuarioVerificado(ByVal nombreusuario As String, ByVal clave As String) As Boolean
        'verifica  que el usuario exista
        Dim mensaje As String = ""
        Dim dalUsuario As New Servicios.dataAccessHandler.DALUSUARIO
        mensaje = dalUsuario.usuarioValido(nombreusuario, clave)
        ' usuarioValido yields an empty string for valid credentials and a reason text otherwise,
        ' which is shown to the user as is.
        If mensaje.Length > 0 Then
            MessageBox.Show(mensaje, "Mensaje", MessageBoxButtons.OK)
            Return False
        End If
        Return True
    End Function

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub btnConfiguracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfiguracion.Click
        Dim forma As New FormaConfigurarConexion

        forma.ShowDialog()
        Call verificarConexion()
    End Sub

    Private Sub FormaLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call verificarConexion()

    End Sub

    Private Sub verificarConexion()
        If Not rutinasComunes.existeConexion() Then
            ' Image 0 marks a missing connection and image 1 an existing one, taken from the
            ' button's image list.
            btnConfiguracion.ImageIndex = 0
        Else
            btnConfiguracion.ImageIndex = 1
        End If
    End Sub

    Private Sub LogoPictureBox_Click(sender As System.Object, e As System.EventArgs) Handles LogoPictureBox.Click
        ' The password dialog is keyed by the typed user name, so nothing opens while the box is
        ' empty.
        If txtNombreUsuario.TextLength > 0 Then
            Call cambiarContrasena()
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If txtNombreUsuario.TextLength > 0 Then
            Call cambiarContrasena()
        End If

    End Sub

    Private Sub cambiarContrasena()
        Dim forma As New FormaCambiarContrasena
        forma.userName = txtNombreUsuario.Text
        forma.ShowDialog()
    End Sub
End Class
