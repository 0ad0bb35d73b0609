' Exposes an embedded Crystal Reports layout through a typed ReportClass, and offers a factory
' component so a report cache can create and hold instances of it. The report class supplies the
' short and namespace-qualified resource names the engine loads the layout by. After loading, the
' class returns thirteen sections and two parameters by fixed index, which must follow the order
' saved in the .rpt. The cached class reports its caching choices through ICachedReport and builds
' a new report per request, copying its own Site. Every property setter in the file ignores
' assignments.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' A thin typed wrapper; the report's actual content is read from the embedded .rpt that the
''' resource names point to.
''' </summary>
Public Class Dsr_PendingTransReportGeneral_Job_Detailed_Solar
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded file's name; changing one without the other breaks loading.
            Return "Dsr_PendingTransReportGeneral_Job_Detailed_Solar.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Returns True regardless of any value assigned.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Resource name prefixed with the DORNEMEX namespace. Changing the namespace or the
            ' file name means updating this string too.
            Return "DORNEMEX.Dsr_PendingTransReportGeneral_Job_Detailed_Solar.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' These getters read ReportDefinition.Sections by index, running 0 to 12 in the order the
    ''' designer stores sections. An inserted or deleted section shifts every later index, so these
    ''' getters must be renumbered after such a change. The Hidden and Browsable(False) attributes
    ''' keep them out of designer serialization and the property grid.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property GroupHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property DetailSection_C() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail sections take indexes 4 to 7, and their suffixes are out of step with
            ' position: DetailSection_C is 4, DetailSection1 is 5, DetailSection3 is 6 and
            ' DetailSection2 is 7.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page footer comes last at 12, following both report footers, so it sets the
            ' minimum section count the layout needs.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    ''' <summary>
    ''' CriteriaText is parameter 0 and CheckingVTypeId parameter 1; both are looked up by position,
    ''' so reordering parameters in the layout swaps what these getters return.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Parameter_CriteriaText() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Parameter_CheckingVTypeId() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class

''' <summary>
''' Lets a caching report source create this report on demand and tells it how to treat cached
''' copies.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedDsr_PendingTransReportGeneral_Job_Detailed_Solar
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Returns True, allowing the report to be cached.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Returns False, so logon information is not shared among cached copies of this
            ' report.
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Takes the library's default timeout for how long a cached copy is kept.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call constructs a new report and passes this component's Site on to it; when the
    ''' component is not sited, that value is Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Dsr_PendingTransReportGeneral_Job_Detailed_Solar
        rpt = New Dsr_PendingTransReportGeneral_Job_Detailed_Solar
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        ' The default is to return Nothing which means to get the key 
        ' from the ReportSource.  If you want to return a custom key
        ' you can do that here.  The key is used to find/put an instance
        ' of the report in/from the Cache. 
        Return key
    End Function
End Class
