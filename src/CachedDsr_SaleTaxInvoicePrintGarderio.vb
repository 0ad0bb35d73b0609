' Wraps the Dsr_SaleTaxInvoicePrintGarderio report for Crystal Reports caching through
' ICachedReport, returning fixed cache settings and building a new report on each CreateReport
' call.
Option Strict On
Option Explicit On


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


<ToolboxBitmapAttribute(GetType(ExportOptions),"report.bmp")> _
Public Class CachedDsr_SaleTaxInvoicePrintGarderio
    Inherits Component
    Implements ICachedReport


    Public Sub New()
        MyBase.New
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Caching is fixed on, and the setter discards any assigned value.
            Return true
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at False, and assignments are ignored.
            Return false
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Always the shared default timeout, and assigning another TimeSpan has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            'do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim result as Dsr_SaleTaxInvoicePrintGarderio = New Dsr_SaleTaxInvoicePrintGarderio()
        ' The new report takes this component's Site, which is Nothing when the component is not
        ' sited in a container.
        result.Site = Me.Site
        Return result
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim result As String = Nothing
        'Default key will be used
        Return result
    End Function
End Class
