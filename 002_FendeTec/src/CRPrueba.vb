''' <summary>
''' The typed report for CRPrueba.rpt, which CachedCRPrueba creates.
''' </summary>
Public Class CRPrueba
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument
End Class
