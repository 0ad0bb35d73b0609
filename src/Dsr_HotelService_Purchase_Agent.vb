' Wraps one embedded Crystal Reports layout in a typed report class and pairs it with a cache
' adapter. Dsr_HotelService_Purchase_Agent finds its .rpt through the resource-name overrides and
' exposes sections 0 through 6 and the first parameter field by index.
' CachedDsr_HotelService_Purchase_Agent implements ICachedReport. A report source asks it whether
' the report may be cached, for how long and under what key, and calls CreateReport when it needs
' a report object. Every property setter here is empty, so the getters always return their fixed
' values.
#Region "Auto-generated classes for Dsr_HotelService_Purchase_Agent"

#Region ""

''' <summary>
''' The section and parameter accessors index the loaded definition by position. They stay correct
''' only while the .rpt keeps the same section and parameter order.
''' </summary>
Public Class Dsr_HotelService_Purchase_Agent
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is the resource file name without the namespace prefix, and the empty setter
            ' keeps it fixed. It must name the same .rpt as the string in FullResourceName.
            Return "Dsr_HotelService_Purchase_Agent.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This value is fixed at True for every instance, and assignments to it are dropped.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' This is the namespace-qualified form of ResourceName. When the namespace or the .rpt
            ' file is renamed, both strings have to change together.
            Return "DORNEMEX.Dsr_HotelService_Purchase_Agent.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The position picks the section, not the property name. Index 0 is the first section
            ' in the layout's own order.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The names do not follow the index order: ReportHeaderSection1 sits at index 1, and
            ' ReportHeaderSection7 at index 2.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page header is at index 3, after all three report header sections.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section is at index 4. Any section inserted above it in the .rpt would
            ' shift this property and every later one.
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
            ' Index 6 is the highest position this class exposes.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' This reads position 0 of ParameterFields. Adding a parameter ahead of it in the .rpt
            ' would change which field this returns.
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
Public Class CachedDsr_HotelService_Purchase_Agent
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This always returns True, so the report source is told it may cache the report. The
            ' setter ignores assignments.
            Return true
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This is fixed at False and cannot be switched on by assignment.
            Return false
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property CacheTimeOut() As Global.System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeout
        Get
            ' This uses the library's default timeout constant instead of a value specific to this
            ' report.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing 
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call builds a new report object, so nothing is reused inside this class itself.
        Dim rpt As Dsr_HotelService_Purchase_Agent = New Dsr_HotelService_Purchase_Agent
        ' The new report joins the same component container as this cache object. If this
        ' component is not sited, the report's Site is Nothing too.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key variable is never assigned, so every request gets Nothing whatever its
        ' RequestContext holds. The request argument is not read.
        Dim key As String = Nothing
        'The default cache key is generated by ReportSource based on the name
        '  of the report file (Dsr_HotelService_Purchase_Agent.rpt in this case) .
        Return key
    End Function
End Class

#End Region

#End Region

#End Region
