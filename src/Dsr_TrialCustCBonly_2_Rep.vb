''' <summary>
''' Binds a Crystal Reports class to a compiled layout embedded in the assembly and exposes that
''' layout's sections and first parameter field by position. The companion cached class further down
''' hands out fresh instances of it to caching report sources. Loading depends on the two
''' resource-name strings, so they must keep matching the embedded .rpt file. The section and
''' parameter accessors index straight into the loaded definition, so their meaning follows the
''' order the layout file defines. Every setter discards its value, so the bound resource and flags
''' stay fixed for each instance.
''' </summary>
Public Class Dsr_TrialCustCBonly_2_Rep
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short name of the embedded layout file. Because the setter ignores assignments, this
    ''' property cannot point the report at a different layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_TrialCustCBonly_2_Rep.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Manifest name of the layout: a root-namespace prefix followed by the same file name as
    ''' ResourceName. If the .rpt file is renamed or the project's root namespace changes, this
    ''' string must change with it, or the layout can no longer be found under this name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_TrialCustCBonly_2_Rep.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' These two attributes, repeated on every accessor below, hide the property from property
    ''' browsers and keep the designer from writing it into generated code.
    ''' </summary>
    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are fetched by index, not by name, and the property names do not follow
            ' index order. For example, index 0 is ReportHeaderSection2 while ReportHeaderSection1
            ' is index 2. If sections are added, removed or reordered in the .rpt, each property
            ' silently returns a different section.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Group headers occupy indexes 4 to 7 in the order 3, 2, 1, 4, and group footers
            ' occupy 9 to 12 in the order 4, 1, 2, 3. When touching a specific group, go by the
            ' index rather than the digit in the name.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
     ComponentModel.DesignerSerializationVisibility( _
      ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Dt_To() As CrystalDecisions.Shared.IParameterField
        Get
            ' Takes whatever parameter is first in the report's parameter list. If another
            ' parameter is placed ahead of it in the layout, this property returns that one
            ' instead.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class


''' <summary>
''' Factory component for the caching contract: it tells a report source whether the report may be
''' cached, for how long and under what key, and builds instances through CreateReport. None of its
''' properties can be changed.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> Public Class CachedDsr_TrialCustCBonly_2_Rep
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


#Region " Constructors "

    ' Constructor for the cached report object.
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Overrided Properties "


    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, so cached copies are never flagged to share database logon information,
    ''' whatever a caller assigns.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The cache lifetime follows the library's default timeout constant; assigned values are
    ''' ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing
        End Set
    End Property

#End Region

#Region " Overrided Methods "

    ' Create the report

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Make sure to return a new report.

        Dim rpt As Dsr_TrialCustCBonly_2_Rep
        ' Each call builds a separate object, so a caller can set parameters or logon details on
        ' its copy without affecting other users of the factory.
        rpt = New Dsr_TrialCustCBonly_2_Rep
        ' Carries this component's container context over to the report. If the component is not
        ' sited, the report is unsited too.
        rpt.Site = Me.Site

        Return rpt


    End Function

    ' Compute a Customized Cache Key for the report.

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request argument is never read and the key is Nothing for every call, so no
        ' per-request data distinguishes the entries produced here.
        Dim key As String = Nothing

        Return key

    End Function

#End Region

End Class
