' Wraps the general report layout, which the base ReportClass loads from the embedded resource
' named here, and exposes its sections and first parameter field as typed properties. Sections are
' fetched by fixed position in ReportDefinition.Sections, so each index has to agree with the
' layout's section order. This layout has no GroupHeaderSection6 or GroupFooterSection4 but does
' have DetailSection_C, giving indexes 0 through 15, one fewer than the brief report wrapper. The
' property grid and designer serialization skip these properties because of their attributes.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


Public Class Dsr_DcReport_Obvero_General
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Short layout resource name; assignments leave it unchanged.
            Return "Dsr_DcReport_Obvero_General.rpt"
        End Get
        Set
            '. Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at True; assigning a value has no effect.
            Return true
        End Get
        Set
            '. Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' A prefix plus ResourceName forms the full embedded resource name, so both strings
            ' must change together if the .rpt file is renamed.
            Return "DORNEMEX.Dsr_DcReport_Obvero_General.rpt"
        End Get
        Set
            '. Do nothing
        End Set
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Index 0 is the report header, and each getter looks up the Sections collection
            ' afresh on every call.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupHeaderSection4() As Section
        Get
            ' Five group headers fill indexes 2 to 6 in the name order 4, 5, 1, 2, 3.
            ' GroupHeaderSection1 is at 4 here but at 5 in the other two wrappers.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupHeaderSection5() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property DetailSection_C() As Section
        Get
            ' The three detail sections, C, P and L, take indexes 7, 8 and 9.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property DetailSection_P() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection_L() As Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            ' Group footers sit at indexes 10 to 12 in the name order 1, 3, 2.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            ' The report footers at 13 and 14 come before the page footer.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property ReportFooterSection9() As Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' This is the last index, 15, so at least 16 sections must exist for every section
            ' property to resolve.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CriteriaText() As IParameterField
        Get
            ' Returns the first parameter field by position, so reordering the layout's parameters
            ' changes which field this returns.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class
