Imports Servicios.dataAccessHandler

''' <summary>
''' The parameters password asked before a protected job. Callers show it through the Visual Basic
''' default instance and go on only when ShowDialog returns OK, which happens only for the right
''' password.
''' </summary>
Public Class FormaClaveParametros

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim dal As New DALPARAMETROS
        Dim correcta As Boolean = dal.claveCorrecta(txtClave.Text)
        ' The default instance is shown again by the next gate, so the box is emptied each time.
        txtClave.Text = String.Empty
        If correcta Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("Clave incorrecta", "Mensaje", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        txtClave.Text = String.Empty
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
