Imports CrystalDecisions.CrystalReports.Engine
Imports Servicios.dataAccessHandler
Imports System.Drawing.Printing
Imports datos

Public Class FormaImprimirCodigoDeBarras

    Private Sub FormaImprimirCodigoDeBarras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnImprimir.Text = impresoraPorDefecto
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        reporteCodigoDeBarras(True)
        Me.Close()
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        reporteCodigoDeBarras(False)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub reporteCodigoDeBarras(porPrinter As Boolean)
        Try
            Dim reporte As New ReportDocument
            reporte.FileName = directorioReportes & "CODBARRA.rpt"
            Dim DT As New DataTable
            Dim DALLibros As New DALlIBROS
            ' Los marcados, por número de registro.
            Dim listaMarcados As List(Of VLibros) = DALLibros.listar_marcados(14).ToList()

            If listaMarcados.Count <> 0 Then
                DT = ConvertToDataTable(listaMarcados)
                reporte.Load(reporte.FileName)
                reporte.SetDataSource(DT)
                reporte.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
            Else
                MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If

            If porPrinter = False Then
                Dim forma As New FormaReporte(reporte)
                forma.ShowDialog()
            Else
                Dim printerName As New PrinterSettings
                printerName.PrinterName = btnImprimir.Text
                reporte.PrintToPrinter(printerName, New PageSettings(), False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Dim impresora As String = seleccionarImpresoraporDefecto()
        If impresora.Length > 0 Then
            btnImprimir.Text = impresora
        End If
    End Sub
End Class
