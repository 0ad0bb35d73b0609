' Wraps one typed Crystal report so the ReportSource caching layer can read its caching settings
' and obtain new instances through CreateReport. The cache policy is fixed in the getters.
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDsr_TrialStkPortrait2Col_NameOnly_J
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' The getter returns True and the setter throws the value away, so a caller cannot turn
    ''' caching off here. A subclass must override the property instead.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            'No-op
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            'No-Op
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'No-op
        End Set
    End Property

    ''' <summary>
    ''' Builds a new report object on every call and passes it this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New Dsr_TrialStkPortrait2Col_NameOnly_J

        rpt.Site = Me.Site
        Return rpt
    End Function
    ''' <summary>
    ''' The request argument is never read, so every request gets the same Nothing key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
End Class
