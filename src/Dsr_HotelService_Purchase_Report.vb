' Gives typed access to one embedded Crystal Reports layout and to a cache adapter for it.
' Dsr_HotelService_Purchase_Report loads its .rpt through fixed resource names and exposes
' sections 0 through 6 and the parameter at position 0. Its section set differs from the agent and
' guest layouts: it has two report headers and two detail sections.
' CachedDsr_HotelService_Purchase_Report implements ICachedReport with constant answers, and its
' CreateReport builds a new report object. The empty setters mean no property value can be changed
' from outside.
#Region "Auto-generated classes for Dsr_HotelService_Purchase_Report"

#Region ""

''' <summary>
''' Every accessor below indexes the loaded definition by position. The layout's section and
''' parameter order is therefore part of this class's contract.
''' </summary>
Public Class Dsr_HotelService_Purchase_Report
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is the file name of the embedded .rpt without a namespace. It must agree with
            ' the file part of FullResourceName.
            Return "Dsr_HotelService_Purchase_Report.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This is always True, because the empty setter discards assignments.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified name used to load the embedded report. The DORNEMEX prefix and the
    ''' file name must both match the resource, or loading fails.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_HotelService_Purchase_Report.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is the first section of the layout. The property name does not select it.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The second report header section is at index 1.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page header sits at index 2 here, one position earlier than in the layouts that
            ' have three report headers.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection3 is at index 3, before DetailSection1 at index 4. So the numbers in
            ' these names do not give the display order.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the second detail section. Any section inserted above it would shift this
            ' index and the two footers.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6 is the last section exposed.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_criteria() As CrystalDecisions.Shared.IParameterField
        Get
            ' This reads position 0 of ParameterFields, the only parameter exposed. Moving another
            ' parameter ahead of it in the .rpt would change what this returns.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class

#End Region

#Region "Strongly-typed class for cached reports"

#Region ""

'''<summary>
''' This is a strongly-typed cached report class generated automatically by the Report Designer.
'''</summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions),"report.bmp")>  _
Public Class CachedDsr_HotelService_Purchase_Report
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This is always True, so the report source may cache the report. Setting it has no
            ' effect.
            Return true
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This is fixed at False, and the empty setter ignores assignments.
            Return false
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property CacheTimeOut() As Global.System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeout
        Get
            ' The timeout is the library's default constant, and it cannot be overridden by
            ' assignment.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing 
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call creates a new report. This class keeps no reference to the objects it returns.
        Dim rpt As Dsr_HotelService_Purchase_Report = New Dsr_HotelService_Purchase_Report
        ' The report inherits this component's container site. That site is Nothing when the
        ' component is not sited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' This returns Nothing for every request, because key is never assigned and the request
        ' argument goes unused.
        Dim key As String = Nothing
        'The default cache key is generated by ReportSource based on the name
        '  of the report file (Dsr_HotelService_Purchase_Report.rpt in this case) .
        Return key
    End Function
End Class

#End Region

#End Region

#End Region
