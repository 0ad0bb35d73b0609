' Lets the Crystal Reports caching layer build and reuse one report type. CreateReport hands out a
' fresh report instance that shares this component's site. The other interface members return
' fixed cache settings. Every setter body is empty, so assigning IsCacheable, ShareDBLogonInfo or
' CacheTimeOut changes nothing, and the getters keep returning the values shown.
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_TrialStkPortrait2Col_CPL_ItemWithoutLocation
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region "Constructors"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Variables"

#End Region

#Region "Overrides"

#End Region

#Region "ICachedReport Methods"

    ''' <summary>
    ''' Builds a new report object on every call rather than keeping one. Copying Site puts the
    ''' report in the same designer container as this component, so it can use the same services.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New Dsr_TrialStkPortrait2Col_CPL_ItemWithoutLocation()
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Returns Nothing for every request, so no request-specific cache key is ever supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True, whatever value is assigned through the setter.
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at False, so database logon info is never reported as shared.
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never)> _
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Read straight from the library's default constant; no field holds a timeout.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)

        End Set
    End Property

#End Region

End Class
