Option Strict Off
Option Explicit On

'This file must not be compiled if the module does not reference
'a class library project. This is achieved by testing if the 
'condition compilation constant NOCLASSLIBREFERENCE is not true. 
'You can add 'NOCLASSLIBREFERENCE = True' constant from the Compile tab 
'of the project properties depending on your requirements.
#If Not NOCLASSLIBREFERENCE Then

''' <summary>
''' Cache entry point for Dsr_SaleTaxInvoicePrint_Cyvarix_InvA4. Each CreateReport call builds a
''' new instance rather than reusing one.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_SaleTaxInvoicePrint_Cyvarix_InvA4
    Inherits System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Fixed true, and the setter discards values, so this report is always offered to the cache.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed false. Cached instances never share database logon info, whatever is assigned.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Always the library's default timeout; there is no per-report override.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim tempReport As Dsr_SaleTaxInvoicePrint_Cyvarix_InvA4 = New Dsr_SaleTaxInvoicePrint_Cyvarix_InvA4
        ' The new report takes this component's Site, so it sees the same container.
        tempReport.Site = Me.Site
        Return tempReport
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        'The key was left empty so the report request url will be used as key.
        'Set the key if you are using caching management that requires a key, or you are implementing caching yourself.
        Return key
    End Function
End Class

#End If
