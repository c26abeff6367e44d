Imports CrystalDecisions.CrystalReports.Engine
Imports Servicios.dataAccessHandler
Imports datos

''' <summary>
''' Lists the documents added between two dates in LAUTOR.RPT, sorted by the field chosen in
''' cmbOrdenamiento.
''' </summary>
Public Class FormaIncorporaciones

    Private Sub FormaIncorporaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dalOrden As New DALCAMPOSORDEN
        ' The COLU of the chosen row is the value listar_incorporaciones receives as its sort
        ' field.
        cmbOrdenamiento.DataSource = dalOrden.listar.ToList
        cmbOrdenamiento.ValueMember = "COLU"
        cmbOrdenamiento.DisplayMember = "NOMB"
        ' Desde starts at midnight one month before today. DateAdd clamps the day: on the 31st,
        ' with a 30-day previous month, it gives the 30th. Hasta keeps its designer value.
        dtpDesde.Value = DateAdd(DateInterval.Month, -1, Now.Date)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim lista As List(Of splistaincorporaciones_Result)
        Dim reporte As New ReportDocument
        reporte.FileName = rutinasComunes.directorioReportes & "LAUTOR.RPT"
        Dim dt As New DataTable
        Dim dalv As New DALVlIBROS
        lista = dalv.listar_incorporaciones(dtpDesde.Value, dtpHasta.Value, cmbOrdenamiento.SelectedValue).ToList()

        ' The list is checked before it is converted, so an empty result never builds a table or
        ' loads the report.
        If lista.Count <> 0 Then
            dt = ConvertToDataTable(lista)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dt)
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg"""
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Autor/Director/Artista/Compositor"""
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Titulo"""
            reporte.DataDefinition.FormulaFields("xcol4").Text = """CDU"""
            reporte.DataDefinition.FormulaFields("xcol7").Text = """Ti."""
            ' The heading uses ToShortDateString, so the dates follow the current culture's short
            ' format, and the whole text is quoted as a string literal.
            reporte.DataDefinition.FormulaFields("cabecera").Text = """Incorporaciones del " & dtpDesde.Value.ToShortDateString & " al " & dtpHasta.Value.ToShortDateString & """"
            reporte.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' ShowDialog blocks until the report window is closed.
        Dim forma As New FormaReporte(reporte)
        forma.ShowDialog()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
