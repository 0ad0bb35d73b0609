' Pairs a typed Crystal Reports class for one embedded layout with a component that lets a report
' source cache it. Dsr_HotelService_Purchase_Guest gets its layout through fixed resource names
' and exposes sections 0 through 6 and parameter 0 by position.
' CachedDsr_HotelService_Purchase_Guest answers the ICachedReport questions with constants. Its
' CreateReport is the only place that builds the report, creating a new object and passing on this
' component's Site. Assignments to any of the overridden or implemented properties are ignored by
' their empty setters.
#Region "Auto-generated classes for Dsr_HotelService_Purchase_Guest"

#Region ""

''' <summary>
''' The accessors below look up sections and parameters by index in the loaded definition.
''' Reordering sections or parameters in the .rpt silently changes what each property returns.
''' </summary>
Public Class Dsr_HotelService_Purchase_Guest
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is the bare .rpt file name, with no namespace. It must match the file part of
            ' FullResourceName below.
            Return "Dsr_HotelService_Purchase_Guest.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This always returns True, because the setter discards any value given to it.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The report is located by this name, which includes the namespace. Renaming the DORNEMEX
    ''' namespace or the .rpt file without updating this string leaves the report unloadable.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_HotelService_Purchase_Guest.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The index, not the name, chooses the section. Index 0 is the first section in the
            ' layout.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection1 is at index 1, so the number in a property name tells nothing
            ' about position.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection7 comes third, at index 2. It is the last of the report header
            ' sections exposed here.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page header is at index 3, following the three report header sections.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section is at index 4. A section added before it in the layout would move
            ' this and all later indexes.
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
            ' Index 6 is the last position this class reads.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' Only position 0 of ParameterFields is exposed. If another parameter were placed
            ' first in the .rpt, this property would return that one instead.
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
Public Class CachedDsr_HotelService_Purchase_Guest
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This is always True, telling the report source that the report may be kept in its
            ' cache. The setter ignores assignments.
            Return true
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' This is fixed at False, and setting it has no effect.
            Return false
        End Get
        Set
            'do nothing 
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false)>  _
    Public Overridable Overloads Property CacheTimeOut() As Global.System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeout
        Get
            ' This returns the library's default timeout constant. The setter drops any other
            ' value, so the timeout cannot be changed per instance.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing 
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Every call constructs a fresh report instance. Any caching is left to whatever calls
        ' this method.
        Dim rpt As Dsr_HotelService_Purchase_Guest = New Dsr_HotelService_Purchase_Guest
        ' Copying Site puts the report in the same container as this component. When this
        ' component is not sited, the report's Site is Nothing.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key stays Nothing for every request, because request is never read and nothing is
        ' assigned.
        Dim key As String = Nothing
        'The default cache key is generated by ReportSource based on the name
        '  of the report file (Dsr_HotelService_Purchase_Guest.rpt in this case) .
        Return key
    End Function
End Class

#End Region

#End Region

#End Region
