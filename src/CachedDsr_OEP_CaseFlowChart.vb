Option Strict On
Option Explicit On

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Resources

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDsr_OEP_CaseFlowChart
Inherits Component
Implements ICachedReport
    ''' <summary>
    ''' The setter ignores assigned values, so caching stays on whatever a caller sets.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Assignments are ignored, so database logon details are never shared between cached copies.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Always returns the shared default, because the empty setter discards any other
            ' timeout.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report instance.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As New Dsr_OEP_CaseFlowChart()
        ' Gives the new report the same container site as this component.
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        ' The default is to have the ReportSource.RequestContext determine whether or not two requests
        ' match.  The ReportSource.RequestContext generates a string key based on the query string 
        ' arguments of the request.  You may override this function to provide your own custom
        ' string key.  You should return 'Nothing' if you wish the ReportSource.RequestContext to
        ' generate the string key.  Otherwise create you own custom string key and return that.
        Return key
    End Function
End Class
