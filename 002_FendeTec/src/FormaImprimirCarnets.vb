' Loads the member records for a range of member numbers and renders them through a Crystal
' Reports template, either in a preview form or directly to a printer. The template file name is
' kept in the "carnet" setting and joined to directorioReportes when the report is built. Load
' fills the template and printer buttons, and their texts later drive reporteCarnets. Setting NUSO
' before showing the form locks the range to that single number.
Imports datos
Imports Servicios.dataAccessHandler
Imports System.Drawing.Printing
Imports System.IO
Public Class FormaImprimirCarnets
    Dim desmarcar As Integer = 1
    Dim ordenamiento As Integer
    Private reporte As String
    ''' <summary>
    ''' A nonzero value set before the form is shown pins both range boxes to this number; 0 leaves
    ''' the range editable.
    ''' </summary>
    Public Property NUSO As Integer = 0

    Private Sub FormaImprimirCarnets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnRPT.Text = My.Settings("carnet")
        reporte = btnRPT.Text
        btnImprimir.Text = impresoraPorDefecto
        ToolTip1.SetToolTip(btnRPT, btnRPT.Text)
        ' Nothing compared with an Integer means 0, so the lock applies only for a nonzero NUSO;
        ' e.g. NUSO = 57 gives the range 57 to 57.
        If NUSO <> Nothing Then
            txtNUSODesde.Text = NUSO
            txtNUSOHasta.Text = NUSO
            txtNUSODesde.Enabled = False
            txtNUSOHasta.Enabled = False

        End If
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim lDal As New DALlIBROS
        ' The form closes afterwards even when printing fails, because reporteCarnets shows its
        ' own error message.
        reporteCarnets(True, reporte)
        Me.Close()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        reporteCarnets(False, reporte)
    End Sub

    ''' <summary>
    ''' porPrinter chooses between printing and a modal preview; reporte is a file name relative to
    ''' directorioReportes.
    ''' </summary>
    Private Sub reporteCarnets(porPrinter As Boolean, reporte As String)
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            rpt = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            rpt.FileName = directorioReportes & reporte
            Dim dt As New DataTable
            Dim lDal As New DALVSOCIOS
            Dim lSocios As List(Of VTodosSocios) = lDal.listar(txtNUSODesde.Text, txtNUSOHasta.Text).ToList()

            ' On an empty result the method exits early, and the Finally block still closes and
            ' disposes the unused report.
            If lSocios.Count <> 0 Then

                dt = ConvertToDataTable(lSocios)
                rpt.Load(rpt.FileName)
                rpt.SetDataSource(dt)


            Else
                MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If

            If porPrinter = False Then
                Dim forma As New FormaReporte(rpt)
                ' The preview is modal, so Finally disposes the report only after the preview
                ' window closes.
                forma.ShowDialog()
            Else
                Dim printerName As PrinterSettings
                printerName = New PrinterSettings()
                ' The printer is whatever name btnImprimir shows, set at Load or by
                ' btnImprimir_Click.
                printerName.PrinterName = btnImprimir.Text
                Dim pageSettings As New PageSettings()

                rpt.PrintToPrinter(printerName, pageSettings, False)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If rpt IsNot Nothing Then
                rpt.Close()
                rpt.Dispose()
            End If
        End Try

    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Dim impresora As String = seleccionarImpresoraporDefecto()
        ' An empty name leaves the current printer unchanged.
        If impresora.Length > 0 Then
            btnImprimir.Text = impresora
        End If
    End Sub

    Private Sub CheckBox2_Click(sender As Object, e As EventArgs)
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

    Private Sub btnRPT_Click(sender As Object, e As EventArgs) Handles btnRPT.Click
        Try
            OpenFileDialog1.FileName = "cnt*.rpt"
            OpenFileDialog1.Filter = "Carnets (cnt*.rpt)|cnt*.rpt|Todos los archivos (*.*)|*.*"
            OpenFileDialog1.InitialDirectory = directorioReportes
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                ' Only the file name is kept because reporteCarnets adds directorioReportes.
                ' Saving the setting makes this template the default at the next Load.
                btnRPT.Text = Path.GetFileName(OpenFileDialog1.FileName)

                reporte = Path.GetFileName(OpenFileDialog1.FileName)
                My.Settings("carnet") = Path.GetFileName(OpenFileDialog1.FileName)
                My.Settings.Save()
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
