Imports Servicios

''' <summary>
''' Sends one message, with the subject and text typed here, to every member with an e-mail address.
''' </summary>
Public Class FormaEmailMasivo

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        ' The mail password comes from the parameters or, when none is stored, from the prompt.
        Dim LclaveEmail As String = rutinasComunes.claveEmail
        If Len(LclaveEmail) = 0 Then
            If FormaClaveEmail.ShowDialog = Windows.Forms.DialogResult.OK Then
                LclaveEmail = FormaClaveEmail.Clave
            Else
                Exit Sub
            End If
        End If
        Try
            Dim listaSocios As New dataAccessHandler.DALSOCIOS
            Dim Socios = listaSocios.listarConCorreo()
            Me.ProgressBar1.Maximum = Socios.Count
            Me.ProgressBar1.Value = 0
            For Each Socio In Socios
                enviarEmail(servidorSMTP, SMTPPort, email, LclaveEmail, email, Socio.EMAIL, Me.txtMensaje.Text, Me.txtAsunto.Text)
                Me.ProgressBar1.Value += 1
            Next
            MessageBox.Show("Correos enviados con éxito", "Mensaje", MessageBoxButtons.OK)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
End Class
