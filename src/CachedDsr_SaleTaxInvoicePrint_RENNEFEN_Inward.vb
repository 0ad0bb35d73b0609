' Exposes one report class to a report cache through ICachedReport. Its properties return fixed
' caching settings and discard any value assigned to them. CreateReport builds a fresh report
' instance that carries this component's Site.
Option Strict Off
Option Explicit On

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedDsr_SaleTaxInvoicePrint_RENNEFEN_Inward
    Inherits Component
    Implements ICachedReport
    
    ''' <summary>
    ''' The getter is hard-coded to True and the setter ignores assignments, so callers cannot turn
    ''' caching off through this property.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New Dsr_SaleTaxInvoicePrint_RENNEFEN_Inward
        ' Copies the component's Site onto the new report, so the report sits in the same site as
        ' this component.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The key starts as Nothing and is returned unchanged, so every request gets Nothing,
        ' whatever it contains.
        Dim key As String = Nothing
        Return key
    End Function
End Class
