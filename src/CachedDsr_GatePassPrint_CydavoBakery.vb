' Supplies the Crystal Reports caching layer with a fixed policy for the gate pass report:
' cacheable, no shared database logon, the default timeout from CachedReportConstants, and a cache
' key left to the engine. Each CreateReport call builds a fresh Dsr_GatePassPrint_CydavoBakery,
' and values written to the policy properties are dropped.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' Only sets the designer toolbox image, the report.bmp resource found through the ExportOptions
''' type's assembly.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_GatePassPrint_CydavoBakery
    Inherits Component
    Implements ICachedReport

    Public Sub New()

    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' The timeout is read from CachedReportConstants.DEFAULT_TIMEOUT on each get; assigning a
    ''' different TimeSpan has no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            'do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oReport As Dsr_GatePassPrint_CydavoBakery
        oReport = New Dsr_GatePassPrint_CydavoBakery()
        ' The new report takes this component's Site, so inside a container both share it; outside
        ' one, Site is Nothing.
        oReport.Site = Me.Site
        Return oReport

    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing

        'By default return null to let
        'Cache Server decide the key
        Return key

    End Function
End Class
