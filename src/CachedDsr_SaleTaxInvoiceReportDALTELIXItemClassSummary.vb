' Supplies a new Crystal Reports document of type Dsr_SaleTaxInvoiceReportDALTELIXItemClassSummary
' through the ICachedReport contract. A host reads the fixed caching settings from the properties
' and calls CreateReport for a document; the only state involved is the inherited component Site.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel


<Global.System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedDsr_SaleTaxInvoiceReportDALTELIXItemClassSummary
    Inherits Component
    Implements ICachedReport
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The setter is empty, so assigned values are dropped and reads keep returning true.
    ''' </summary>
    <Browsable(false),  _
     EditorBrowsable(EditorBrowsableState.Never)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    <Browsable(false),  _
     EditorBrowsable(EditorBrowsableState.Never)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    <Browsable(false),  _
     EditorBrowsable(EditorBrowsableState.Never)>  _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Each call builds a new document and gives it this component's Site, so the report joins the
    ''' same container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Dsr_SaleTaxInvoiceReportDALTELIXItemClassSummary
        rpt = New Dsr_SaleTaxInvoiceReportDALTELIXItemClassSummary
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' The request is ignored; every call returns Nothing, so no custom key is produced.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
