''' <summary>
''' Picks a code from the CDU table. The caller reads NUCO only when the dialog returns OK.
''' </summary>
Public Class FormaSeleccionarCDU

    Public Property NUCO As String

    Private Sub FormaSeleccionarCDU_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cargarDatos("")
    End Sub

    Private Sub txtMATE_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMATE.KeyDown
        If e.KeyCode = Keys.Enter Then
            cargarDatos(txtMATE.Text)
        End If
    End Sub

    Private Sub cargarDatos(ByVal criterioBusqueda As String)
        Dim dal As New Servicios.dataAccessHandler.DALCDU
        ' A subject searches by its text; an empty box lists every code in code order.
        If criterioBusqueda.Length > 0 Then
            dgvCDU.DataSource = dal.listaCDU(criterioBusqueda)
        Else
            dgvCDU.DataSource = dal.listaCDU(0)
        End If
        dgvCDU.Columns("NUCO").HeaderText = "CDU"
        dgvCDU.Columns("MATE").HeaderText = "Descripcion"
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        seleccionarCDU()
    End Sub

    Private Sub dgvCDU_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCDU.CellDoubleClick
        seleccionarCDU()
    End Sub

    Private Sub seleccionarCDU()
        If dgvCDU.CurrentRow Is Nothing Then Exit Sub
        NUCO = CStr(dgvCDU.CurrentRow.Cells("NUCO").Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
