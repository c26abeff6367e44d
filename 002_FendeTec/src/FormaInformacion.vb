' Counts the records that the data layer reports as marked for printing, and builds a Crystal
' Reports document from them. On load the form gets the marked entries through
' DALlIBROS.listar_marcados. It then either shows how many there are or closes after a message.
' The view path fetches the same list again, converts it to a DataTable, binds it to the
' AUTORI.rpt layout and sets two heading formulas. It then hands the report to FormaReporte for
' preview, or sends it to the default printer.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Servicios
Imports datos

Public Class FormaInformacion


    ''' <summary>
    ''' Starts at 1; btnAceptar_Click makes the marking call only while this equals 1.
    ''' </summary>
    Private desmarcar As Integer = 1
    Private ordenamiento As Integer
    Private Sub FormaInformacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim DALLibros As New dataAccessHandler.DALlIBROS
            Dim listaMarcados As List(Of VLibros)

            listaMarcados = DALLibros.listar_marcados(1).ToList()
            ' Count is an Integer used as a condition, so any nonzero count is True and zero takes
            ' the Else branch.
            If listaMarcados.Count Then
                txtMarcados.Text = "Hay " & listaMarcados.Count & " marcados para imprimir"
            Else
                MessageBox.Show("No hay registros marcados para imprimir")
                ' Closing from Load dismisses the form before the user can work with it when
                ' nothing is marked.
                Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs)
        Dim DALLibros As New dataAccessHandler.DALlIBROS
        If desmarcar = 1 Then
            DALLibros.marcarDesmarcar("A", "Z", 1, Nothing, 0)
        End If
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        reporteLibrosMarcados(False)
    End Sub
    ''' <summary>
    ''' With porPrinter False the report opens in FormaReporte for preview; with True it prints with
    ''' no preview.
    ''' </summary>
    Private Sub reporteLibrosMarcados(porPrinter As Boolean)
        Try
            Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            reporte.FileName = directorioReportes & "AUTORI.rpt"

            Dim DT As New DataTable

            Dim DALLibros As New dataAccessHandler.DALlIBROS
            Dim listaMarcados As List(Of VLibros)

            ' The list is fetched again instead of reusing the one read on Load, so the report
            ' shows the marks as they stand when the button is pressed.
            listaMarcados = DALLibros.listar_marcados(1).ToList()
            If listaMarcados.Count Then
                DT = ConvertToDataTable(listaMarcados)

                reporte.Load(reporte.FileName)
                reporte.SetDataSource(DT)
                ' Crystal evaluates formula text as a formula, so the inner double quotes make
                ' each value a string literal.
                reporte.DataDefinition.FormulaFields("xautor").Text = """Autor/Director/Artista/Compositor"""
                reporte.DataDefinition.FormulaFields("cabecera").Text = """Ficha de Libro """
            Else
                MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
                ' Leaving here skips both the preview and the print branch, so an empty list never
                ' reaches the viewer or the printer.
                Exit Sub
            End If
            If porPrinter = False Then
                Dim dlgReporte As New FormaReporte(reporte)
                dlgReporte.ShowDialog()
            Else
                ' New PrinterSettings and PageSettings objects take the system default printer and
                ' its default page setup.
                Dim Impresora As New PrinterSettings
                Dim Papel As New PageSettings
                reporte.PrintToPrinter(Impresora, Papel, False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox2_Click(sender As Object, e As EventArgs)
        ' Each of these click handlers stores a different code (1, 12, 13 or 14) in ordenamiento,
        ' replacing the previous choice.
        ordenamiento = 1
    End Sub

    Private Sub CheckBox3_Click(sender As Object, e As EventArgs)
        ordenamiento = 12
    End Sub

    Private Sub CheckBox4_Click(sender As Object, e As EventArgs)
        ordenamiento = 13
    End Sub

    Private Sub CheckBox5_Click(sender As Object, e As EventArgs)
        ordenamiento = 14
    End Sub


End Class
