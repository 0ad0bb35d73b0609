' Exposes the Dsr_LedgerStk_FIFO_Value_Summary report through ICachedReport with fixed settings:
' cacheable, no shared database logon, and the library's default timeout. CreateReport makes a new
' sited report on every call, and GetCustomizedCacheKey supplies no custom key, so nothing about a
' request changes how the report is cached.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedDsr_LedgerStk_FIFO_Value_Summary
    Inherits Component
    Implements ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overridable Overloads Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Always False, and assignments are dropped, so this report never asks to share database logon
    ''' details with other reports.
    ''' </summary>
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As Dsr_LedgerStk_FIFO_Value_Summary = New Dsr_LedgerStk_FIFO_Value_Summary
        report.Site = Me.Site
        Return report
    End Function
    
    ''' <summary>
    ''' The request is never read; the result is Nothing for every request, so no custom key is
    ''' supplied for any request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
