Imports CrystalDecisions.CrystalReports.Engine
Imports Servicios.dataAccessHandler
Imports datos

''' <summary>
''' Shows, as a Crystal report, the members in the given range who must renew their fee by the
''' chosen date.
''' </summary>
Public Class FormaSociosBaja

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim lista As List(Of splistabajasocios_Result)
        Dim reporte As New ReportDocument
        ' The path is built by plain concatenation, so directorioReportes must end with a path
        ' separator.
        reporte.FileName = rutinasComunes.directorioReportes & "SOCIOSRC.rpt"
        Dim dt As New DataTable
        Dim dal As New DALSOCIOS
        ' Socios cuya fecha de renovación de la cuota (BAJA) ha llegado a la fecha indicada.
        lista = dal.listar_baja(txtDesde.Text, txtHasta.Text, Nothing, dtpFecha.Value).ToList()

        ' An empty result shows a message and returns, so neither the report file nor FormaReporte
        ' is ever loaded.
        If lista.Count <> 0 Then
            dt = ConvertToDataTable(lista)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dt)
            ' The doubled quotes in VB make each formula text a quoted literal: """No. Socio""" is
            ' stored as "No. Socio" with its quotes, which Crystal reads as a string.
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Socio"""
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Socio"""
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Alta"""
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Telefono"""
            reporte.DataDefinition.FormulaFields("xcol5").Text = """Renovar"""
            reporte.DataDefinition.FormulaFields("wctr").Text = """" & centro & """"
            ' ToShortDateString formats the date by the current culture.
            reporte.DataDefinition.FormulaFields("cabecera").Text = """Socios que deben renovar la cuota al " & dtpFecha.Value.ToShortDateString & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' FormaReporte receives the loaded report and shows it modally.
        Dim forma As New FormaReporte(reporte)
        forma.ShowDialog()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
End Class
