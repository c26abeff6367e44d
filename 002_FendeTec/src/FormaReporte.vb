''' <summary>
''' Shows the report document it is given in the viewer. Every report of the program opens here.
''' </summary>
Public Class FormaReporte

    Public Sub New(ByVal reporte As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        InitializeComponent()
        CrystalReportViewer1.ReportSource = reporte
    End Sub

End Class
