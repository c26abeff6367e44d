Imports CrystalDecisions.CrystalReports.Engine.ReportDocument
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports FendeTec.CRPrueba
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>
Public Class CachedCRPrueba
    Inherits Component

    Implements ICachedReport

#Region " ICachedReport Members "
    ''' <summary>
    ''' Each call builds a new CRPrueba; reuse between requests comes only from the engine's cache.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        rpt = New CRPrueba
        ' Giving the report this component's Site lets it reach the same container services. Site
        ' is Nothing when the component is not hosted, and the report then has none.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here so serialization of this property will be ignored when the report document is saved.
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Always False, so cached copies do not share database logon details; assigned values
            ' are discarded.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here so serialization of this property will be ignored when the report document is saved.
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing here so serialization of this property will be ignored when the report document is saved.
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default key used for caching is based on the resource name in the Request Context.
        ' You can provide your own customized string based on the request object as the resource name
        ' can be quite long.
        ' The only instance you need this is if you are caching based on the RAS report definition,
        ' in CE or for Web Apps for sharing cache among different users.
        ' This function can be ignored when caching using the Prebuilt Report Object.

        Dim key As String
        ' Nothing means no custom key, so the engine falls back to its default key.
        key = Nothing

        Return key
    End Function

#End Region
End Class
