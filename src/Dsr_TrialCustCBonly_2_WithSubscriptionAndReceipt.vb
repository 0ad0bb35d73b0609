''' <summary>
''' Wraps the embedded Crystal Reports layout for the subscription-and-receipt variant, exposing
''' thirteen sections by index, including two detail sections, plus its first parameter field. The
''' cached class that follows builds a fresh instance each time a caching report source asks for
''' one. Resource names are fixed strings that must track the embedded .rpt file. Section accessors
''' depend on the layout's stored section order, and all setters here drop their values.
''' </summary>
Public Class Dsr_TrialCustCBonly_2_WithSubscriptionAndReceipt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' File name of the embedded layout for this variant. The setter ignores assignments, so the
    ''' binding cannot be changed at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_TrialCustCBonly_2_WithSubscriptionAndReceipt.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns True for every instance; the ignored setter keeps the flag constant.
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
    ''' Resource prefix joined to ResourceName. Renaming the .rpt file or changing the root
    ''' namespace requires updating this string, or the layout cannot be located by it.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_TrialCustCBonly_2_WithSubscriptionAndReceipt.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The attribute order differs from the other accessors, but the effect is the same: the
    ''' property is hidden from browsers and never serialized into designer code.
    ''' </summary>
    <ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Accessors below map to indexes 0 to 12 in the layout's own order.
            ' ReportHeaderSection2 comes first at 0 and ReportHeaderSection1 at 2, so names do not
            ' indicate position.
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
            ' Two group levels: headers at 4 and 5 in the order 2, 1, and footers at 9 and 10 in
            ' the order 1, 2. Both wrap the detail sections.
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
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The only report in these files with exposed detail sections, at indexes 7 and 8.
            ' Inserting another detail band in the layout moves GroupFooterSection1 and every
            ' later section up by one index.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <ComponentModel.Browsable(False), _
    ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <ComponentModel.DesignerSerializationVisibility( _
    ComponentModel.DesignerSerializationVisibility.Hidden), _
    ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_Dt_To() As CrystalDecisions.Shared.IParameterField
        Get
            ' Reads parameter index 0, so it depends on this parameter staying first in the
            ' layout's parameter list.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class


''' <summary>
''' Caching factory for this report variant. Its cache settings are constants whose setters do
''' nothing, and it produces reports only through CreateReport.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> Public Class CachedDsr_TrialCustCBonly_2_WithSubscriptionAndReceipt
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


#Region " Constructors "

    ' Constructor for the cached report object.
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Overrided Properties "


    ''' <summary>
    ''' Fixed at True; callers cannot mark this report as non-cacheable through this property.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, so database logon sharing between cached copies stays off regardless of
    ''' assignments.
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
            ' The timeout comes from the library's default constant, and assigned values are
            ' ignored.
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

        Dim rpt As Dsr_TrialCustCBonly_2_WithSubscriptionAndReceipt
        ' Builds a separate report object per call instead of returning a shared one, so callers
        ' can configure their copy independently.
        rpt = New Dsr_TrialCustCBonly_2_WithSubscriptionAndReceipt
        ' Copies the component's Site so the report sits in the same container; an unsited
        ' component gives an unsited report.
        rpt.Site = Me.Site

        Return rpt


    End Function

    ' Compute a Customized Cache Key for the report.

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request and the request is never examined, so this
        ' override contributes no request-based key.
        Dim key As String = Nothing

        Return key

    End Function

#End Region

End Class
