' Exposes one embedded Crystal Reports layout through a typed class, plus a component that lets a
' report source cache it. Dsr_HotelService_Sale_Agent_Colored finds its .rpt from fixed resource
' names and exposes sections 0 through 7 and parameter 0 by index. This layout has four report
' header sections ahead of the page header. CachedDsr_HotelService_Sale_Agent_Colored implements
' ICachedReport with constant settings. Its CreateReport builds a new report object sited in the
' same container as itself. The setters on these properties are empty, so their values stay fixed.
#Region "Auto-generated classes for Dsr_HotelService_Sale_Agent_Colored"

#Region ""

''' <summary>
''' Every section and parameter accessor is a lookup by position. It stays valid only while the .rpt
''' keeps its current order.
''' </summary>
Public Class Dsr_HotelService_Sale_Agent_Colored
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is the file name of the embedded layout without the namespace. It must equal
            ' the file part of FullResourceName.
            Return "Dsr_HotelService_Sale_Agent_Colored.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This always returns True, and assignments are dropped.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Name used to locate the embedded report, including the DORNEMEX namespace. If either
    ''' part changes without this string, the report cannot be loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_HotelService_Sale_Agent_Colored.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection3 is at index 0. The number in a property name gives no position.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection2 is the second section, at index 1.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection1 is at index 2. The report header names run in descending order
            ' here.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection7 is at index 3, the fourth and last report header.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' With four report headers, the page header falls at index 4.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section is at index 5. Inserting a section above it shifts this and both
            ' footers.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the last section exposed by this class.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' This reads ParameterFields at position 0. A different parameter placed first in the
            ' .rpt would be returned instead.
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
Public Class CachedDsr_HotelService_Sale_Agent_Colored
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This is always True, so the report source may cache the report, whatever is
            ' assigned.
            Return true
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This is fixed at False, and the setter ignores its value.
            Return false
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property CacheTimeOut() As Global.System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeout
        Get
            ' This uses the library's default timeout constant for every instance.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing 
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call constructs a separate report instance. Reuse, if any, is left to the caller.
        Dim rpt As Dsr_HotelService_Sale_Agent_Colored = New Dsr_HotelService_Sale_Agent_Colored
        ' The report joins this component's container. Its Site is Nothing when this component is
        ' not sited.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is ever assigned to key, so every call returns Nothing, and the request argument
        ' is unused.
        Dim key As String = Nothing
        'The default cache key is generated by ReportSource based on the name
        '  of the report file (Dsr_HotelService_Sale_Agent_Colored.rpt in this case) .
        Return key
    End Function
End Class

#End Region

#End Region

#End Region
