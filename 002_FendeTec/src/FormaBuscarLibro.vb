' Lets the user search records through the embedded search bar, list the results in a grid, and
' act on the chosen row. On load the bar's search button is hooked to BuscarRegistros, which
' rebinds the grid to the bar's datosLibros and hides two columns. Picking a row by the Buscar
' button or a double click stores its first-column key in the shared nuli field. Then
' tipodePantalla decides the path: the report mode builds the hislibro.rpt history report from
' that key, and any other value opens FormaLibros in edit mode.
Imports datos

Public Class FormaBuscarLibro
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' The fonts are set on the bar right after InitializeComponent, so they are already in
        ' place when the form loads.
        BarradeBusquedaLibros1.fuenteTextoCombo = New Font("Arial", 10, FontStyle.Regular)
        BarradeBusquedaLibros1.fuenteTextoBusqueda = New Font("Arial", 12, FontStyle.Regular)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Buscar_Click(sender As Object, e As EventArgs)

        BuscarRegistros()
    End Sub

    Private Sub BuscarRegistros()

        ' With no result set from the bar, the grid keeps its current rows.
        If BarradeBusquedaLibros1.datosLibros Is Nothing Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Detaching the old source first lets the grid build its columns again from the new data.
        vaciarLista()
        dgvLibros.Refresh()
        dgvLibros.DataSource = BarradeBusquedaLibros1.datosLibros
        adecuarColumnas()

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub vaciarLista()
        volverAPrimeraColumna(dgvLibros)
        dgvLibros.DataSource = Nothing
    End Sub
    Private Sub adecuarColumnas()

        ' These fixed indexes assume the bound data yields at least four columns; with fewer,
        ' Columns(3) throws.
        dgvLibros.Columns(0).Visible = False
        dgvLibros.Columns(3).Visible = False
        dgvLibros.Columns(1).Width = 250
        dgvLibros.Columns(2).Width = 250
        dgvLibros.RowHeadersVisible = False
    End Sub
    Private Sub reporteHistoricoLibros()

        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt.FileName = FendeTec.rutinasComunes.directorioReportes + "hislibro.rpt"
        Dim tabla As New System.Data.DataTable
        Dim miF As FormaReporte

        Dim dalLibros As New Servicios.dataAccessHandler.DALlIBROS
        ' nuli is a Double taken from the grid cell, so CInt rounds it to the integer key the
        ' history query takes.
        Dim lista = dalLibros.listar_historico(CInt(nuli)).ToList
        ' An empty history stops here with a message, so no report is loaded or shown.
        If lista.Count = 0 Then
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        tabla = FendeTec.rutinasComunes.ConvertToDataTable(lista)
        rpt.Load(rpt.FileName)
        rpt.SetDataSource(tabla)
        ' Chr(34) wraps each caption in double quotes, so Crystal reads the formula text as a
        ' string literal and not as a field or expression.
        rpt.DataDefinition.FormulaFields("xcol3").Text = Chr(34) & "No. Soc." & Chr(34)
        rpt.DataDefinition.FormulaFields("xcol5").Text = Chr(34) & "Socio" & Chr(34)
        rpt.DataDefinition.FormulaFields("xcol4").Text = Chr(34) & "Prestado" & Chr(34)
        rpt.DataDefinition.FormulaFields("xcol6").Text = Chr(34) & "Historia de un documento" & Chr(34)
        rpt.DataDefinition.FormulaFields("centro").Text = Chr(34) & FendeTec.rutinasComunes.centro & Chr(34)
        ' The report opens modally, so this method returns only after the viewer closes.
        miF = New FormaReporte(rpt)
        miF.ShowDialog()

    End Sub
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click

        Me.Close()
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        ' CurrentRow is Nothing when the grid is empty, and then the click does nothing.
        Dim unRegistro As System.Windows.Forms.DataGridViewRow = dgvLibros.CurrentRow
        If Not unRegistro Is Nothing Then
            nuli = unRegistro.Cells(0).Value
            If tipodePantalla = tipoPantalla.reporte Then
                reporteHistoricoLibros()
            Else
                ' Unlike the double-click path, this one neither calls CargarDatos nor fills
                ' bsLibros, and the grid keeps its rows afterwards.
                Dim FormaLibros = New FormaLibros
                FormaLibros.Nuli = nuli
                FormaLibros.modificando = True
                FormaLibros.ShowDialog()

            End If
        End If
    End Sub
    Private Sub FormaBuscarLibro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The handler is attached at load because the button belongs to the bar control and not to
        ' this form.
        AddHandler BarradeBusquedaLibros1.btnBuscar.Click, AddressOf Buscar_Click
        BarradeBusquedaLibros1.llenarCategorias()
        ' Selects the "NULI" entry in the category combo, which the bar filled on the line above.
        BarradeBusquedaLibros1.cmbCategorias.SelectedValue = "NULI"

    End Sub

    ' Not wired to the grid: a double click on a cell's text raises CellDoubleClick as well, and that
    ' handler already does this.
    Private Sub dgvLibros_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        Try

            Dim unRegistro As System.Windows.Forms.DataGridViewRow = dgvLibros.CurrentRow
            If Not unRegistro Is Nothing Then
                nuli = unRegistro.Cells(0).Value
                If tipodePantalla = tipoPantalla.reporte Then
                    reporteHistoricoLibros()
                Else
                    Dim FormaLibros = New FormaLibros
                    FormaLibros.Nuli = nuli
                    FormaLibros.modificando = True
                    FormaLibros.CargarDatos(nuli)
                    ' FormaLibros gets its own list copy of the current results as its binding
                    ' source.
                    FormaLibros.bsLibros.DataSource = BarradeBusquedaLibros1.datosLibros.ToList
                    FormaLibros.ShowDialog()
                    ' The grid is cleared after the edit form closes, so the user runs a new
                    ' search to see the changes.
                    vaciarLista()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("dgvLibros_CellContentDoubleClick:" & ex.Message)
        End Try

    End Sub

    Private Sub dgvLibros_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvLibros.CellDoubleClick
        Try

            Dim unRegistro As System.Windows.Forms.DataGridViewRow = dgvLibros.CurrentRow
            If Not unRegistro Is Nothing Then
                nuli = unRegistro.Cells(0).Value
                If tipodePantalla = tipoPantalla.reporte Then
                    reporteHistoricoLibros()
                Else
                    Dim FormaLibros = New FormaLibros
                    FormaLibros.Nuli = nuli
                    FormaLibros.modificando = True
                    FormaLibros.CargarDatos(nuli)
                    FormaLibros.bsLibros.DataSource = BarradeBusquedaLibros1.datosLibros.ToList
                    FormaLibros.ShowDialog()
                    vaciarLista()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("dgvLibros_CellDoubleClick: " & ex.Message)
        End Try

    End Sub

#Region "PROPIEDADES" ' ------------------------------------------------------------

#Region "TIPOS DE USUARIO" ' --------------------------------------------
    ''' <summary>
    ''' Defaults to consulta; only tipoPantalla.reporte sends a chosen row to the report instead of
    ''' the edit form.
    ''' </summary>
    Public Property tipodePantalla As Integer = tipoPantalla.consulta

#End Region ' TIPOS DE USUARIO -----------------------------------------

#End Region ' PROPIEDADES ---------------------------------------------------------

#Region "DECLARACIONES" ' --------------------------------------------------------------

    ''' <summary>
    ''' Holds the key of the last chosen row, read by reporteHistoricoLibros and passed to
    ''' FormaLibros.
    ''' </summary>
    Dim nuli As Double

#End Region ' DECLARACIONES ------------------------------------------------------------
End Class
