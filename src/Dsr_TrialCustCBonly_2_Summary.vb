''' <summary>
''' Wraps a second embedded Crystal Reports layout, the summary variant, with fixed resource names,
''' index-based section accessors and a single parameter accessor. A paired cached factory class
''' produces new instances of it on demand. Its eleven sections are reached by position, so the
''' accessors depend on the section order stored in the layout file. The setters of the resource and
''' flag properties discard assignments.
''' </summary>
Public Class Dsr_TrialCustCBonly_2_Summary
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Must equal the file name of the embedded summary layout. Assignments have no effect.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_TrialCustCBonly_2_Summary.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Constant True; the base-class flag cannot be switched off through this property.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The resource prefix plus ResourceName. Both parts must follow any rename of the .rpt file or
    ''' change of root namespace.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_TrialCustCBonly_2_Summary.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from property grids and from designer code serialization, as with the other accessors
    ''' in this class.
    ''' </summary>
    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Positional lookup into the layout's section list, covering indexes 0 to 10 across
            ' the accessors. Adding or removing a section in the .rpt shifts every later index,
            ' and the names no longer describe what is returned.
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
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is GroupHeaderSection2 and index 5 is GroupHeaderSection1, while the footers
            ' at 7 and 8 run 1 then 2. This layout has two group levels, both reached by index
            ' rather than by their numbered names.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
     ComponentModel.DesignerSerializationVisibility( _
      ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Dt_To() As CrystalDecisions.Shared.IParameterField
        Get
            ' Always the first entry of the report's parameter list, so it depends on the
            ' parameter staying in first place in the layout.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class


''' <summary>
''' Cache-facing factory for the summary report, identical in behaviour to the other cached classes.
''' Its settings are constants, and CreateReport is the only way it produces reports.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> Public Class CachedDsr_TrialCustCBonly_2_Summary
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
    ''' Always False: cached summary instances are not marked to share database logon information.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default cache timeout; setting another value is ignored.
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

        Dim rpt As Dsr_TrialCustCBonly_2_Summary
        ' A new report on every call, so parameter values set by one caller do not leak into
        ' another caller's copy.
        rpt = New Dsr_TrialCustCBonly_2_Summary
        ' Passes on this component's Site, or Nothing when it has none.
        rpt.Site = Me.Site

        Return rpt


    End Function

    ' Compute a Customized Cache Key for the report.

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Ignores the request and returns Nothing, so this method adds no request-specific part to
        ' the cache key.
        Dim key As String = Nothing

        Return key

    End Function

#End Region

End Class
