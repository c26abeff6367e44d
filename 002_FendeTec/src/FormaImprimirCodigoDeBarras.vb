Imports Servicios.dataAccessHandler
Imports datos

''' <summary>
''' Prints barcode labels for the marked documents through CODBARRA.rpt, to the printer whose name
''' btnImprimir shows.
''' </summary>
Public Class FormaImprimirCodigoDeBarras

    Private Sub FormaImprimirCodigoDeBarras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The button's text holds the printer name, and reporteCodigoDeBarras passes that text as
        ' the printer.
        btnImprimir.Text = impresoraPorDefecto
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Aceptar prints and then closes. Ver leaves the form open for another run.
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
            Dim DALLibros As New DALlIBROS
            ' Los marcados, por número de registro.
            Dim listaMarcados As List(Of VLibros) = DALLibros.listar_marcados(14).ToList()
            ' centro is quoted so the report formula reads it as a string. When porPrinter is
            ' False, the printer argument is Nothing.
            reporteDeLibros(directorioReportes & "CODBARRA.rpt", listaMarcados, New Dictionary(Of String, String) From {{"centro", """" & centro & """"}}, If(porPrinter, btnImprimir.Text, Nothing))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Dim impresora As String = seleccionarImpresoraporDefecto()
        ' An empty answer keeps the printer already shown.
        If impresora.Length > 0 Then
            btnImprimir.Text = impresora
        End If
    End Sub
End Class
