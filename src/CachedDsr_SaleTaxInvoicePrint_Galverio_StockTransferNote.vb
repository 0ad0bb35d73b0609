Option Strict Off
Option Explicit On

'This file must not be compiled if the module does not reference
'a class library project. This is achieved by testing if the 
'condition compilation constant NOCLASSLIBREFERENCE is not true. 
'You can add 'NOCLASSLIBREFERENCE = True' constant from the Compile tab 
'of the project properties depending on your requirements.
#If Not NOCLASSLIBREFERENCE Then

''' <summary>
''' Hands the report viewer a fresh Dsr_SaleTaxInvoicePrint_Galverio_StockTransferNote on each
''' CreateReport call; every setting below is fixed.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_SaleTaxInvoicePrint_Galverio_StockTransferNote
    Inherits System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Always cacheable. Assignments are discarded, so caching can't be turned off from outside.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Always false, so cached copies don't share database logon info. The setter does nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed at the library's default timeout; assigned values are ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim tempReport As Dsr_SaleTaxInvoicePrint_Galverio_StockTransferNote = New Dsr_SaleTaxInvoicePrint_Galverio_StockTransferNote
        ' Passing Site lets the new report resolve services from the same container as this
        ' component.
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
