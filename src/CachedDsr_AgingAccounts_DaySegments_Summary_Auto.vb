' Serves a caching report source a freshly built Dsr_AgingAccounts_DaySegments_Summary_Auto
' document from CreateReport, and fixed answers from the other ICachedReport members, whose
' setters keep nothing.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

''' <summary>
''' Toolbox component that lets a viewer obtain and cache the AgingAccounts_DaySegments_Summary_Auto layout instead of constructing
''' the report itself.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_AgingAccounts_DaySegments_Summary_Auto
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Fixed at True regardless of assignment, so the summary layout is always reported as
    ''' cacheable.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False; the setter below drops its value, so logon sharing stays off.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Returns the library's default timeout constant rather than a value held by this instance.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)

        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New Dsr_AgingAccounts_DaySegments_Summary_Auto()
        ' The new document takes this component's Site, so both share the same site.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No customized key is produced; Nothing is returned whatever the request holds.
        Dim key As String = Nothing
        Return key
    End Function
End Class
