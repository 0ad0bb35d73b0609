''' <summary>
''' Ties a Crystal Reports document to its embedded .rpt layout and supplies a cache-ready factory
''' for it. The report class gives the engine fixed resource names to load the layout by, and
''' exposes the layout's five sections by their position in the section collection. The cached class
''' answers a report cache's questions about cacheability, lifetime and key. Its CreateReport builds
''' a new report object that carries the factory's Site.
''' </summary>
Public Class Dsr_ItemPriceTagTSC244PLUS_Percentage_1x2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

#Region " CrystalReport Component Designer generated code "
    ''' <summary>
    ''' Assignments are thrown away, so the short resource name stays fixed for the object's whole
    ''' life.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_ItemPriceTagTSC244PLUS_Percentage_1x2.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The layout is loaded from this manifest resource name. It must match the name the .rpt is
    ''' embedded under, so renaming the .rpt or the assembly's root namespace means editing this
    ''' string too.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_ItemPriceTagTSC244PLUS_Percentage_1x2.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

#End Region

#Region "Section Controls"

    ''' <summary>
    ''' Sections are fetched by index 0 to 4, so these getters rely on the section order stored in
    ''' the .rpt; reordering or adding sections there changes what each one returns. The attributes
    ''' hide them from the property grid and from designer serialization, and silence the
    ''' uncalled-code analysis warning.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
     <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property [ReportHeaderSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [PageHeaderSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [DetailSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [ReportFooterSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811")> _
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [PageFooterSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


#End Region


End Class
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_ItemPriceTagTSC244PLUS_Percentage_1x2
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Always reports that the report may be cached; because the setter is empty, only an override
    ''' can change that.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' False keeps database logon details from being shared between cached copies.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' The lifetime is the library's default constant, not a span chosen for this report.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Makes a fresh report object on every call; this component keeps no instance between calls.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Dsr_ItemPriceTagTSC244PLUS_Percentage_1x2
        rpt = New Dsr_ItemPriceTagTSC244PLUS_Percentage_1x2
        ' Copies this component's Site so the report joins the same container; if there is no
        ' Site, the report gets none either.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' The request is never read and every call returns Nothing, so this class adds nothing
    ''' request-specific to the cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
