''' <summary>
''' Gives every document that has the old CDU code the new one.
''' </summary>
Public Class FormaCambiarCDU

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try
            Dim dal As New Servicios.dataAccessHandler.DALlIBROS
            dal.modificarCDU(txtAnterior.Text, txtNuevo.Text)
            MessageBox.Show("CDU cambiada con exito", "Mensaje", MessageBoxButtons.OK)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Error:" & ex.Message)
        End Try
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
