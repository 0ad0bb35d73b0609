''' <summary>
''' Attaches a Crystal Reports document to a .rpt layout embedded in the assembly, and adds a
''' factory for cached use. The report class returns constant resource names so the engine can load
''' the layout, and gets the layout's five sections through positional lookups in the section
''' collection. The cached class reports fixed caching behaviour to a report cache. Its CreateReport
''' makes a new report object that carries this component's Site.
''' </summary>
Public Class Dsr_ItemPriceTagTSC244PLUS_Percentage_1x33
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

#Region " CrystalReport Component Designer generated code "
    ''' <summary>
    ''' The value assigned is discarded, so the short name cannot drift from the embedded file.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_ItemPriceTagTSC244PLUS_Percentage_1x33.rpt"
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
    ''' This is the manifest resource name used to load the layout. Any rename of the .rpt, or of
    ''' the root namespace it is embedded under, must be mirrored here.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_ItemPriceTagTSC244PLUS_Percentage_1x33.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

#End Region

#Region "Section Controls"

    ''' <summary>
    ''' These getters take the sections at indexes 0 to 4 of ReportDefinition.Sections, so each
    ''' relies on the order the .rpt stores its sections in. Reordering or inserting sections makes
    ''' them return different sections. The attributes hide them from the property grid and designer
    ''' serialization, and quiet the uncalled-code warning.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811"), _
   System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property [ReportHeaderSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811"), _
   System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [PageHeaderSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811"), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [DetailSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811"), _
   System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [ReportFooterSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811"), _
   System.ComponentModel.Browsable(False), _
   System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property [PageFooterSection1]() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


#End Region


End Class
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDsr_ItemPriceTagTSC244PLUS_Percentage_1x33
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Reports that caching is allowed; because the setter is empty, only an override can change
    ''' that.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' With False, cached copies do not share database logon information.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' The timeout comes from the library's default constant, not from a value set for this report.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Returns a newly built report on every call and keeps no reference to it.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Dsr_ItemPriceTagTSC244PLUS_Percentage_1x33
        rpt = New Dsr_ItemPriceTagTSC244PLUS_Percentage_1x33
        ' Sharing the Site places the report in this component's container; when there is no Site,
        ' the report has none.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Because the request is never read and Nothing is returned each time, no request-specific
    ''' piece is added to the cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
