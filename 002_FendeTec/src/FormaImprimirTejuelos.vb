Imports Servicios.dataAccessHandler
Imports datos

''' <summary>
''' Prints spine labels for the marked documents with the report file named in tejueloPorDefecto,
''' not with a fixed file name.
''' </summary>
Public Class FormaImprimirTejuelos

    Private Sub FormaImprimirTejuelos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The button's text is the printer name that reporteTejuelos passes when printing.
        btnImprimir.Text = impresoraPorDefecto
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        ' Aceptar prints and closes. Ver passes no printer and keeps the form open.
        reporteTejuelos(True)
        Me.Close()
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        reporteTejuelos(False)
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub reporteTejuelos(porPrinter As Boolean)
        Try
            Dim DALLibros As New DALlIBROS
            ' Los marcados, en el orden de la CDU.
            Dim listaMarcados As List(Of VLibros) = DALLibros.listar_marcados(3).ToList()
            ' centro is quoted so the report reads it as a string literal.
            reporteDeLibros(tejueloPorDefecto, listaMarcados, New Dictionary(Of String, String) From {{"centro", """" & centro & """"}}, If(porPrinter, btnImprimir.Text, Nothing))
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
