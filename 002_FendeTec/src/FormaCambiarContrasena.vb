''' <summary>
''' Changes the password of userName, which the login sets before showing the dialog.
''' </summary>
Public Class FormaCambiarContrasena

    Public Property userName As String

    Private Sub FormaCambiarContrasena_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblUsuario.Text = userName
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try
            Dim dalUsuario As New Servicios.dataAccessHandler.DALUSUARIO
            ' The current password is checked as the login checks it: any text is the reason it
            ' is refused.
            Dim mensaje As String = dalUsuario.usuarioValido(userName, txtClaveActual.Text)
            If mensaje.Length > 0 Then
                MessageBox.Show(mensaje, "Mensaje", MessageBoxButtons.OK)
                Return
            End If
            If txtClave.Text <> txtConfirmacionClave.Text Then
                MessageBox.Show("Clave y confirmación son diferentes", "Mensaje", MessageBoxButtons.OK)
                txtClave.Text = ""
                txtConfirmacionClave.Text = ""
                Return
            End If

            dalUsuario.cambiarClave(userName, txtClave.Text)
            MessageBox.Show("Clave modificada con exito", "Mensaje", MessageBoxButtons.OK)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
