Imports CrystalDecisions.CrystalReports.Engine
Imports Servicios.dataAccessHandler
Imports datos

''' <summary>
''' Lists the members between txtDesde and txtHasta in SOCIOSRC.rpt. tipoReporte picks the query
''' and, through the caption, the report heading.
''' </summary>
Public Class FormaAlfabeticaSocios
    ''' <summary>
    ''' "alfabetica" lista todos los socios del rango; "conPrestamo", solo los que tienen préstamos.
    ''' </summary>
    Public Property tipoReporte As String

    Private Sub FormaAlfabeticaSocios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any other value keeps the designer caption, and btnAceptar_Click prints that caption as
        ' the heading.
        If tipoReporte = "conPrestamo" Then
            Me.Text = "Socios con Préstamos"
        End If
    End Sub

    ''' <summary>
    ''' The range bounds go to the query as typed text, and tipoReporte is passed along with them.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim reporte As New ReportDocument
        reporte.FileName = rutinasComunes.directorioReportes & "SOCIOSRC.rpt"
        Dim dt As New DataTable
        Dim dal As New DALSOCIOS

        If tipoReporte = "conPrestamo" Then
            dt = ConvertToDataTable(dal.listar_conprestamo(txtDesde.Text, txtHasta.Text, tipoReporte, Nothing).ToList())
        Else
            dt = ConvertToDataTable(dal.listar_alfabetica(txtDesde.Text, txtHasta.Text, tipoReporte, Nothing).ToList())
        End If

        ' The report file is loaded only when rows came back. With none, the message shows and no
        ' viewer opens.
        If dt.Rows.Count <> 0 Then
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dt)
            ' Each formula text is wrapped in double quotes so the report reads it as a string
            ' literal. For example, """Socio""" becomes the formula "Socio".
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Socio"""
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Socio"""
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Alta"""
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Telefono"""
            reporte.DataDefinition.FormulaFields("xcol5").Text = """Renovar"""
            reporte.DataDefinition.FormulaFields("wctr").Text = """" & centro & """"
            reporte.DataDefinition.FormulaFields("cabecera").Text = """" & Me.Text & """"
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
