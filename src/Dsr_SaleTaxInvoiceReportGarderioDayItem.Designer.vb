Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class Dsr_SaleTaxInvoiceReportGarderioDayItem
    Inherits ReportClass
	
    Public Sub New()
        MyBase.New()
    End Sub
	
    Public Overrides Property ResourceName() As String 
        Get
            Return "Dsr_SaleTaxInvoiceReportGarderioDayItem.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    Public Overrides Property NewGenerator() As Boolean 
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    Public Overrides Property FullResourceName() As String 
        Get
            Return "DORNEMEX.Dsr_SaleTaxInvoiceReportGarderioDayItem.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
	
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
	
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection_L() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
	
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection9() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
	
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
	
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CriteriaText() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
	
End Class

<System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedDsr_SaleTaxInvoiceReportGarderioDayItem
    Inherits Component
    Implements ICachedReport
	
    Public Sub New()
        MyBase.New()
    End Sub
	
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
	
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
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
        Dim rpt As Dsr_SaleTaxInvoiceReportGarderioDayItem = New Dsr_SaleTaxInvoiceReportGarderioDayItem()
        rpt.Site = Me.Site
        Return rpt
    End Function
	
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
	
End Class
