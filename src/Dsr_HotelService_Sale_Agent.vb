' Binds one embedded Crystal Reports layout to a typed class and offers a component that a report
' source can use to cache it. Dsr_HotelService_Sale_Agent resolves its .rpt from fixed resource
' names and returns sections 0 through 6 and parameter 0 by index.
' CachedDsr_HotelService_Sale_Agent reports constant caching settings through ICachedReport and
' builds report objects in CreateReport. None of the settable properties keeps a value, since
' every setter body is empty.
#Region "Auto-generated classes for Dsr_HotelService_Sale_Agent"

#Region ""

''' <summary>
''' The section and parameter properties below are positional lookups. They depend on the .rpt
''' keeping its current section and parameter order.
''' </summary>
Public Class Dsr_HotelService_Sale_Agent
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is the embedded .rpt name without a namespace. It must match the file part of
            ' FullResourceName.
            Return "Dsr_HotelService_Sale_Agent.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This is constant True, and the setter throws the assigned value away.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' This is the namespace plus the file name. When the namespace or the .rpt is renamed,
            ' this string and ResourceName must change together.
            Return "DORNEMEX.Dsr_HotelService_Sale_Agent.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The section is chosen by position 0, not by the name.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection1 is at index 1, after ReportHeaderSection2.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection7 is at index 2, the third and last report header exposed.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page header is at index 3.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section is at index 4. A section inserted ahead of it in the layout moves
            ' this property and the footers.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6 is the highest section position read by this class.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Parameter_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' Only the first parameter field is exposed. A reordering in the .rpt would change
            ' which parameter this returns.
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
Public Class CachedDsr_HotelService_Sale_Agent
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This is always True, signalling the report source that caching is allowed.
            ' Assignments are ignored.
            Return true
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This is fixed at False, and the setter has no effect.
            Return false
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property CacheTimeOut() As Global.System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeout
        Get
            ' This returns the library's default timeout constant whatever is assigned.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing 
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new report is constructed on each call, and this class keeps no reference to it.
        Dim rpt As Dsr_HotelService_Sale_Agent = New Dsr_HotelService_Sale_Agent
        ' The report gets this component's Site, which is Nothing when the component is not sited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key is never assigned, so every call returns Nothing, and the request is not
        ' inspected.
        Dim key As String = Nothing
        'The default cache key is generated by ReportSource based on the name
        '  of the report file (Dsr_HotelService_Sale_Agent.rpt in this case) .
        Return key
    End Function
End Class

#End Region

#End Region

#End Region
