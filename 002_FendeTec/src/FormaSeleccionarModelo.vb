Imports Servicios

''' <summary>
''' Picks a letter template and opens it in FormaModelodeCorrespondencia to be modified.
''' </summary>
Public Class FormaSeleccionarModelo

    Private Sub FormaSeleccionarModelo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Modelos As New dataAccessHandler.DALVMODELOS
        Me.DataGridView1.DataSource = Modelos.listar.ToList
        ' Column 0 holds the model number and is hidden, as in FormaCorrespondencia.
        Me.DataGridView1.Columns(0).Visible = False
        Me.DataGridView1.Columns(1).HeaderText = "Modelo"
        Me.DataGridView1.Columns(2).HeaderText = "Tipo"
        Me.DataGridView1.Columns(1).Width = 300
        Me.DataGridView1.Columns(2).Width = 80
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim row As DataGridViewRow = Me.DataGridView1.CurrentRow
        If row IsNot Nothing Then
            Dim forma As New FormaModelodeCorrespondencia
            forma.tipo = tipoPantalla.modificacion
            forma.numo = row.Cells(0).Value
            forma.ShowDialog()
        End If
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
