' Lets a Crystal Reports viewer or report cache create and reuse
' Dsr_SaleTaxInvoiceReportItemWiseDetailSuppressedA4. Every property answers a fixed value and
' ignores assignments. CreateReport builds a new report each time the cache needs one.
' GetCustomizedCacheKey returns Nothing, so the default cache key applies.
Option Strict On
Option Explicit On

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_SaleTaxInvoiceReportItemWiseDetailSuppressedA4
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False, so cached copies do not share database logon details; the setter ignores
    ''' input.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout; a different lifetime needs an override because
            ' the setter is empty.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Dsr_SaleTaxInvoiceReportItemWiseDetailSuppressedA4 = New Dsr_SaleTaxInvoiceReportItemWiseDetailSuppressedA4
        ' The new report takes this component's Site, which ties it to the same container.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The key will default to the one supplied by Crystal Reports

        Return key
    End Function

End Class
