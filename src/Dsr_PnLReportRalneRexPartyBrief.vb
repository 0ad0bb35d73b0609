''' <summary>
''' This is a typed wrapper over the embedded Brief layout. Its section and parameter accessors are
''' fixed to positions in the .rpt file, not looked up by name.
''' </summary>
Public Class Dsr_PnLReportRalneRexPartyBrief
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Gets or sets the name of the embedded report
    ''' </summary>
    ''' <return>The name of the embedded report</return>
    ''' <remarks>The embedded report name is hard-coded and must not be changed.</remarks>
    Public Overrides Property ResourceName() As String
        Get
            ' This must equal the file name of the embedded .rpt. The setter discards any value,
            ' so renaming the layout means editing this string.
            Return "Dsr_PnLReportRalneRexPartyBrief.rpt"
        End Get
        Set(ByVal value As String)

            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' This is fixed at True, and assignments are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the full name of the embedded report
    ''' </summary>
    ''' <return>The full name of the embedded report</return>
    ''' <remarks>The embedded report name is hard-coded and must not be changed.</remarks>
    Public Overrides Property FullResourceName() As String
        Get
            ' The namespace prefix plus the file name identifies the embedded resource. It must
            ' match the namespace the .rpt is embedded under, or the layout cannot be found when
            ' loading.
            Return "DORNEMEX.Dsr_PnLReportRalneRexPartyBrief.rpt"
        End Get
        Set(ByVal value As String)

            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Gets a reference to the "ReportHeaderSection1" section
    ''' </summary>
    ''' <value>A reference to the "ReportHeaderSection1" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes are zero-based and follow the layout's top-to-bottom section order. Every
            ' accessor in this class reads by position, so that order is what the class depends
            ' on.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "ReportHeaderSection2" section
    ''' </summary>
    ''' <value>A reference to the "ReportHeaderSection2" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "ReportHeaderSection3" section
    ''' </summary>
    ''' <value>A reference to the "ReportHeaderSection3" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "PageHeaderSection1" section
    ''' </summary>
    ''' <value>A reference to the "PageHeaderSection1" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "GroupHeaderSection4" section
    ''' </summary>
    ''' <value>A reference to the "GroupHeaderSection4" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "GroupHeaderSection5" section
    ''' </summary>
    ''' <value>A reference to the "GroupHeaderSection5" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "GroupHeaderSection6" section
    ''' </summary>
    ''' <value>A reference to the "GroupHeaderSection6" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "GroupHeaderSection1" section
    ''' </summary>
    ''' <value>A reference to the "GroupHeaderSection1" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' GroupHeaderSection1 is at index 7, after GroupHeaderSection4 to 6. The number in a
            ' section name does not give its position, so go by the index here, not the name.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "DetailSection_L" section
    ''' </summary>
    ''' <value>A reference to the "DetailSection_L" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property DetailSection_L() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "GroupFooterSection1" section
    ''' </summary>
    ''' <value>A reference to the "GroupFooterSection1" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The footers run GroupFooterSection1, 3, 2 at indexes 9 to 11. As with the headers,
            ' this order is not numeric.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "GroupFooterSection3" section
    ''' </summary>
    ''' <value>A reference to the "GroupFooterSection3" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "GroupFooterSection2" section
    ''' </summary>
    ''' <value>A reference to the "GroupFooterSection2" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "ReportFooterSection1" section
    ''' </summary>
    ''' <value>A reference to the "ReportFooterSection1" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "ReportFooterSection9" section
    ''' </summary>
    ''' <value>A reference to the "ReportFooterSection9" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection9 is at index 13, directly after ReportFooterSection1. The 9 does
            ' not give a position.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the "PageFooterSection1" section
    ''' </summary>
    ''' <value>A reference to the "PageFooterSection1" section</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the last of 15 sections (indexes 0 to 14). Adding or removing a section in
            ' the layout shifts this index and every index after the change.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    ''' <summary>
    ''' Gets a reference to the parameter field object corresponding to the "Parameter_CriteriaText" parameter
    ''' in the "Main Report" report.
    ''' </summary>
    ''' <value>A reference to the parameter field object corresponding to the "Parameter_CriteriaText"
    ''' parameter.</value>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Parameter_CriteriaText() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the first parameter of the main report. A parameter added ahead of it in the
            ' layout would make this return the wrong field.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class

''' <summary>
''' Represents the strongly typed cached report source for the report
''' </summary>
''' <remarks>To create a cached report source, do not instantiate this class directly.
''' Instead, instantiate an instance of this report's ReportDocument class,
''' set this report's properties and methods, and then call the ReportDocument.CreateCachedReportSource method.</remarks>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_PnLReportRalneRexPartyBrief
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    ''' <summary>
    ''' The class holds no state of its own. Site comes from the hosting container, if there is one.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets or sets a value indicating whether the report source is cacheable.
    ''' The value of the property is always <c>true</c> since all reports are cacheable.
    ''' </summary>
    ''' <remarks>
    ''' Report sources are generally cachable. You cannot directly change the cachability
    ''' of the report source.
    ''' </remarks>
    <System.ComponentModel.BrowsableAttribute(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This is always True. The setter ignores its value, so caching cannot be turned off
            ' through this source.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether the same cached instance of the <c>ReportDocument</c> class can be shared
    ''' among different reports or different instances of the <c>CrystalReportViewer</c> class within a Web application.
    ''' The value of the property is always <c>false</c> since all databases logon information is stored with each instance
    ''' of the <c>ReportDocument</c> object.
    ''' </summary>
    ''' <remarks>
    ''' Sharing cached <c>ReportDocument</c> instances is not supported for embedded cached reports since
    ''' individual reports can have different database logon information.
    ''' </remarks>
    <System.Runtime.InteropServices.ComVisible(False), System.ComponentModel.BrowsableAttribute(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This is always False, so each cached report keeps its own logon details. Assignments
            ' are ignored.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating the timeout period that determines how long the report should stay in the cache.
    ''' </summary>
    ''' <remarks>The value is always the default timeout; setting it has no effect.</remarks>
    <System.ComponentModel.BrowsableAttribute(False)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' This is always the library default. The setter is empty, so a custom timeout needs a
            ' change here.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Creates a new report based on this report type
    ''' </summary>
    ''' <returns>A new instance of the <c>ReportDocument</c> class</returns>
    ''' <remarks>This method is called when the report requires loading.</remarks>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new report instance is built on every call, and nothing is reused between calls.
        Dim rpt As New Dsr_PnLReportRalneRexPartyBrief()

        ' This passes this component's Site to the report so both share one container context.
        ' Site is Nothing when the source is not sited in a container, and the report then gets
        ' Nothing too.
        rpt.Site = Me.Site

        Return rpt

    End Function

    ''' <summary>
    ''' Gets a customized key value representing the report to be used with caching
    ''' </summary>
    ''' <param name="request">The type of request</param>
    ''' <returns>A <c>String</c> instance representing the customized key value for the cache.</returns>
    ''' <remarks>This method is called when the report is being cached. You can customize your cache key based
    ''' on the type of request.</remarks>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Every request gets the same Nothing. The request argument is never read, so no
        ' request-specific key is supplied.
        Dim key As String = Nothing

        Return key
    End Function
End Class
