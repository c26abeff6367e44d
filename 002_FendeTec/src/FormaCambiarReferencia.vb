''' <summary>
''' Replaces one reference by another in every document that holds it. The lists carry the NURE
''' of each reference, which is what modificarReferenc passes on.
''' </summary>
Public Class FormaCambiarReferencia

    Private Sub FormaCambiarReferencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dal As New Servicios.dataAccessHandler.DALREFERENC
        Dim listaref As List(Of datos.custom.REFERENC) = dal.listaREFERENC.OrderBy(Function(x) x.REFE).ToList
        ' Each list gets its own copy, so choosing in one does not move the other.
        cmbAnterior.DataSource = listaref
        cmbAnterior.DisplayMember = "REFE"
        cmbAnterior.ValueMember = "NURE"
        cmbNueva.DataSource = listaref.ToList
        cmbNueva.DisplayMember = "REFE"
        cmbNueva.ValueMember = "NURE"
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Try
            Dim dal As New Servicios.dataAccessHandler.DALlIBROS
            dal.modificarReferenc(cmbAnterior.SelectedValue, cmbNueva.SelectedValue)
            MessageBox.Show("Referencia cambiada con exito", "Mensaje", MessageBoxButtons.OK)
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
