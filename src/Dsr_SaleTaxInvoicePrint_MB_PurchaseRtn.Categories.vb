' Exposes the Dsr_SaleTaxInvoicePrint_MB_PurchaseRtn report to the Crystal Reports engine as a
' cacheable report source. The engine asks CreateReport for an instance and reads the constant
' cache settings here. The settings match the purchase report's wrapper except for the report type
' created.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared


<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedDsr_SaleTaxInvoicePrint_MB_PurchaseRtn
Inherits Component
Implements CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' These getters return constants and the empty setters discard assignments. Caching is always
    ''' enabled, logon info is never shared, and the timeout is the library default.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A fresh report per call. It inherits this component's Site so both live in the same
        ' container.
        Dim rpt As Dsr_SaleTaxInvoicePrint_MB_PurchaseRtn = New Dsr_SaleTaxInvoicePrint_MB_PurchaseRtn()
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is not read; Nothing is returned, so no custom cache key is supplied.
        Dim key As String = Nothing
        Return key
    End Function
End Class
