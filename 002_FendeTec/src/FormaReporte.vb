''' <summary>
''' Shows the report document it is given in the viewer. Every report of the program opens here.
''' </summary>
Public Class FormaReporte

    Public Sub New(ByVal reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        InitializeComponent()
        CrystalReportViewer1.ReportSource = reporte
    End Sub

    ' Each report is made for one showing, so it is released when its viewer closes.
    Private Sub FormaReporte_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        CType(CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).Dispose()
    End Sub

End Class
