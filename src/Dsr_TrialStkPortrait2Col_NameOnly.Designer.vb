Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class Dsr_TrialStkPortrait2Col_NameOnly
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_TrialStkPortrait2Col_NameOnly.rpt"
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

    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_TrialStkPortrait2Col_NameOnly.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "Section1" section of the report.
    ''' </summary>
    ''' <value>The "Section1" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "ReportHeaderSection1" section of the report.
    ''' </summary>
    ''' <value>The "ReportHeaderSection1" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "Section2" section of the report.
    ''' </summary>
    ''' <value>The "Section2" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "GroupHeaderSection_Location" section of the report.
    ''' </summary>
    ''' <value>The "GroupHeaderSection_Location" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection_Location() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "GroupHeaderSection_ItemCategory" section of the report.
    ''' </summary>
    ''' <value>The "GroupHeaderSection_ItemCategory" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection_ItemCategory() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "GroupHeaderSection1" section of the report.
    ''' </summary>
    ''' <value>The "GroupHeaderSection1" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "DetailSection5" section of the report.
    ''' </summary>
    ''' <value>The "DetailSection5" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection5() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "GroupFooterSection1" section of the report.
    ''' </summary>
    ''' <value>The "GroupFooterSection1" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "GroupFooterSection_ItemCategoryValue" section of the report.
    ''' </summary>
    ''' <value>The "GroupFooterSection_ItemCategoryValue" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection_ItemCategoryValue() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "GroupFooterSection_LocationValue" section of the report.
    ''' </summary>
    ''' <value>The "GroupFooterSection_LocationValue" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection_LocationValue() As Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "ReportFooter_ValueTotal" section of the report.
    ''' </summary>
    ''' <value>The "ReportFooter_ValueTotal" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooter_ValueTotal() As Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    ''' <summary>
    ''' Type safe property to retrieve the "Section5" section of the report.
    ''' </summary>
    ''' <value>The "Section5" section of the underlying report document.</value>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_V_DtTo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class
