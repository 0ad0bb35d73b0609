Imports System.ComponentModel

''' <summary>
''' Design-surface component that gives report viewers a fresh invoice layout on request and allows
''' it to be cached.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_SaleTaxInvoicePrint_CydavoBakery
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True. The setter discards any value, so caching cannot be turned off through
            ' this property.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing in this implementation
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' False, so cached instances do not share database logon details with one another.
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing in this implementation
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout, and assigning a value has no effect.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Do nothing in this implementation
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New Dsr_SaleTaxInvoicePrint_CydavoBakery
        ' Copying the site puts the new report in the same container as this component, with the
        ' same design-time services.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        'The default is to return Nothing which tells the 
        'ReportSource to use its own method for calculating a key.
        'If you want to control the cache key yourself, then 
        '   set the return to whatever string you want. 

        'Note that this string needs to be carefully generated. For instance,
        '  if you don't include the user name and if Report Job Server does 
        '  not have "prompt for parameters by users" enabled, a value generated
        '  earlier by a different user may be returned.

        key = Nothing

        Return key
    End Function

End Class
