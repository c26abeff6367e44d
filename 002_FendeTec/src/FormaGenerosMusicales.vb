''' <summary>
''' Windows form class whose only code is an empty handler for grid cell content clicks.
''' </summary>
Public Class FormaGenerosMusicales

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
