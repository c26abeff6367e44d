''' <summary>
''' Literary genre screen: only the designer layout over FormaBaseCRUD.
''' </summary>
Public Class FormaGenerosLiterarios : Inherits FormaBaseCRUD

    Public Sub New()
        ' Llamada necesaria para definir el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub


    Private Sub DataGridView1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
