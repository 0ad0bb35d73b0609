' Wraps the report type Dsr_SaleTaxInvoicePrint_SS as a Crystal Reports cached report source, so a
' report cache can hand out instances of it instead of building a new one for every use. The cache
' reads the three fixed settings below to decide whether to keep an instance, whether to share
' logon details, and for how long. It calls CreateReport to get a fresh document and
' GetCustomizedCacheKey to choose the slot it is stored under.
Option Strict Off
Option Explicit On

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedDsr_SaleTaxInvoicePrint_SS
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Always reports the report as cacheable, and the empty setter throws away any assigned value,
    ''' so setting False changes nothing.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property IsCacheable As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed at False. As with the other two settings, assignments are ignored.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property ShareDBLogonInfo As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            
        End Set
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property CacheTimeOut As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant rather than a value chosen for this
            ' report.
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            
        End Set
    End Property
    
    ''' <summary>
    ''' Each call builds a separate report object and passes this component's Site on to it. The
    ''' result therefore belongs to the same container as the wrapper that produced it.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim Dsr_SaleTaxInvoicePrint_SS As Dsr_SaleTaxInvoicePrint_SS = New Dsr_SaleTaxInvoicePrint_SS
        Dsr_SaleTaxInvoicePrint_SS.Site = Me.Site
        Return Dsr_SaleTaxInvoicePrint_SS
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing for every request, so the key never changes with the request context.
        Dim key As String = Nothing
        Return key
    End Function
End Class
