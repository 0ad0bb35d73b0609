' Wraps the day-wise report layout, which the base ReportClass loads from the embedded resource
' these name properties give, and exposes its sections and first parameter as typed properties.
' Every section property indexes ReportDefinition.Sections by position, so the indexes must track
' the section order in the layout. Compared with the brief report wrapper, it has an extra
' DetailSection_C at index 8, which pushes each later section one place along and puts the page
' footer at 17. The attributes keep these properties out of the property grid and out of designer
' serialization.
Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


Public Class Dsr_DcReport_Obvero_DayWise
    Inherits ReportClass

    ''' <summary>
    ''' Only the base constructor runs; which layout is used comes from the resource name
    ''' properties.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Short resource name of the .rpt layout; writes are discarded.
            Return "Dsr_DcReport_Obvero_DayWise.rpt"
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
            ' Full embedded resource name, a prefix plus ResourceName; renaming the layout file
            ' means changing both strings.
            Return "DORNEMEX.Dsr_DcReport_Obvero_DayWise.rpt"
        End Get
        Set
            '. Do nothing
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            ' Getters reread the Sections collection on each call, and nothing is cached in
            ' fields.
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
            ' By position, group headers 4, 5 and 6 come before 1, 2 and 3, filling indexes 2
            ' through 7; the name suffix does not give the index.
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
    Public ReadOnly Property GroupHeaderSection6() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupHeaderSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupHeaderSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property DetailSection_C() As Section
        Get
            ' DetailSection_C at 8 is the section absent from the brief layout; DetailSection_P
            ' and DetailSection_L follow at 9 and 10.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection_P() As Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection_L() As Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            ' Group footers occupy indexes 11 to 14 in the name order 1, 4, 3, 2.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupFooterSection4() As Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property GroupFooterSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            ' Both report footers, at indexes 15 and 16, come before the page footer.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection9() As Section
        Get
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            ' This is the highest index used, 17, so the layout must hold at least 18 sections for
            ' every property to resolve.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property

    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CriteriaText() As IParameterField
        Get
            ' Reads ParameterFields(0), the same position the other two wrappers use, so a
            ' reordered parameter list changes what this returns.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class
