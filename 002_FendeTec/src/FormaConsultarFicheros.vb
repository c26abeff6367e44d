' Shows book search results from the embedded search bar in a grid and opens a detail form for the
' record that is double-clicked. Load hooks the bar's search button to Buscar_Click, fills the
' categories and preselects one. Each search re-binds the grid to the bar's datosLibros list and
' reshapes the columns. The detail form gets the same list, positioned at the clicked row.
Imports [Mode]

Public Class FormaConsultarFicheros


    Public tipoclase As New datosLocales.LTIPOCLASE

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub New(ByVal data_source As String, ByVal clave_admin As String)
        InitializeComponent()
    End Sub

    Private Sub Buscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If BarradeBusquedaLibros1.datosLibros IsNot Nothing Then

            Me.Cursor = Cursors.WaitCursor
            ' Clearing the source first makes the grid rebuild its columns from the new data, so
            ' adecuarColumnas works on the fresh set.
            dgvLibros.DataSource = Nothing
            dgvLibros.Refresh()
            dgvLibros.DataSource = BarradeBusquedaLibros1.datosLibros

            adecuarColumnas()
            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Expects at least three columns; column 0 is hidden but still holds the key that the
    ''' double-click reads.
    ''' </summary>
    Private Sub adecuarColumnas()

        dgvLibros.Columns(0).Visible = False
        dgvLibros.Columns(1).Width = 250
        dgvLibros.Columns(2).Width = 250

        dgvLibros.RowHeadersVisible = False

    End Sub




    ' Not wired to the grid: a double click on a cell's text raises CellDoubleClick as well, and that
    ' handler already does this.
    Private Sub dgvLibros_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            Dim filaActual = dgvLibros.CurrentRow

            If filaActual IsNot Nothing Then

                Dim nuli As Double = CType(filaActual.Cells(0).Value, Double)

                Dim consulta As New FormaConsultarFichas
                consulta.bsLibros.DataSource = BarradeBusquedaLibros1.datosLibros
                consulta.bsLibros.Position = filaActual.Index
                consulta.Nuli = nuli
                consulta.ShowDialog()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub dgvLibros_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLibros.CellDoubleClick
        Try
            Dim filaActual = dgvLibros.CurrentRow

            If filaActual IsNot Nothing Then

                ' Column 0 must convert to a number; an empty or non-numeric value throws, and the
                ' Catch below shows the message instead.
                Dim nuli As Double = CType(filaActual.Cells(0).Value, Double)

                Dim consulta As New FormaConsultarFichas
                consulta.bsLibros.DataSource = BarradeBusquedaLibros1.datosLibros
                ' The detail form starts on the same record because it shares the list and takes
                ' the grid row's index as its position.
                consulta.bsLibros.Position = filaActual.Index
                consulta.Nuli = nuli
                consulta.ShowDialog()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FormaConsultarFicheros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Buscar_Click runs on every click of the search bar's button.
        AddHandler BarradeBusquedaLibros1.btnBuscar.Click, AddressOf Buscar_Click
        BarradeBusquedaLibros1.llenarCategorias()
        ' Set after llenarCategorias, so the "TITU" value is already in the list.
        BarradeBusquedaLibros1.cmbCategorias.SelectedValue = "TITU"
    End Sub

    Private Sub dgvLibros_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLibros.CellContentClick

    End Sub
End Class
