' Wraps the brief report layout, which the base ReportClass loads from the embedded resource named
' by ResourceName and FullResourceName, and exposes its parts as typed properties. Each section
' property returns the entry at a fixed position in ReportDefinition.Sections, so the positions
' must follow the section order stored in the layout. The numeric suffixes in the names do not
' follow that order. Parameter_CriteriaText likewise returns the first parameter field by
' position, and the attributes hide these properties from the property grid and from designer
' serialization.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


Public Class Dsr_DcReport_Obvero_Brief
    Inherits ReportClass

    ''' <summary>
    ''' Only the base constructor runs; the layout is located through the resource name properties.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Short name of the embedded .rpt resource; writes never change it.
            Return "Dsr_DcReport_Obvero_Brief.rpt"
        End Get
        Set
            '. Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            '. Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Full manifest name of the embedded layout, made of a prefix plus ResourceName;
            ' renaming the .rpt file means changing both strings.
            Return "DORNEMEX.Dsr_DcReport_Obvero_Brief.rpt"
        End Get
        Set
            '. Do nothing
        End Set
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Index 0 is the report header. Every section getter reads the Sections collection on
            ' each call, so an index that no longer matches the layout returns the wrong section.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection4() As Section
        Get
            ' GroupHeaderSection4 sits at index 2, ahead of GroupHeaderSection1 at index 5:
            ' positions, not name suffixes, decide which section is returned.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection5() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection6() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection_P() As Section
        Get
            ' The two detail sections occupy indexes 8 and 9, between the last group header and
            ' the first group footer.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection_L() As Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            ' Group footers run 1, 4, 3, 2 by name across indexes 10 to 13.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection4() As Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            ' Two report footer sections follow the group footers, at indexes 14 and 15.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection9() As Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' The page footer is last, at index 16, so the properties cover 17 positions from 0 to
            ' 16.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CriteriaText() As IParameterField
        Get
            ' First entry in ParameterFields; if the layout's parameters were reordered, this
            ' would return a different field.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class
