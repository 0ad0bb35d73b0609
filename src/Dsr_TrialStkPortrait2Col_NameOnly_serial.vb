' Binds one embedded Crystal Reports layout to a strongly typed class, so code can load the layout
' and reach its parts by name. The three resource properties tell the base class which embedded
' .rpt to use. Each section property then reads the loaded definition's Sections collection at a
' fixed position, from 0 through 11. Those positions must follow the section order inside the .rpt
' file. If sections are added, removed or reordered in the layout, the names point at the wrong
' section, or the index falls outside the collection. Parameter_V_DtTo works the same way on the
' parameter fields.
Imports System.ComponentModel

Public Class Dsr_TrialStkPortrait2Col_NameOnly_serial
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Short name of the layout file. The empty setter means any assigned name is dropped,
            ' so the class stays tied to this one layout.
            Return "Dsr_TrialStkPortrait2Col_NameOnly_serial.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Reports True to the base class no matter what is assigned.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Must equal the embedded resource name, which is namespace DORNEMEX plus the file
            ' name, or the layout is not found.
            Return "DORNEMEX.Dsr_TrialStkPortrait2Col_NameOnly_serial.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides this from the property grid. Hidden keeps the designer from writing
    ''' it into serialized code, because the section comes from the loaded layout and is never
    ''' assigned.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is the first section in the layout's own order. The property name says
            ' nothing about which band it is.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection_Location() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Three group headers sit at 3, 4 and 5. Going by their names, the footers at 7, 8 and
            ' 9 close these groups in reverse order.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection_ItemCategory() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This layout has a single detail section, at 6. The NameQty layouts have a second
            ' detail section at 7, which moves every later index up by one.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 here, but 8 in the NameQty classes. Accessors copied between these classes
            ' must be renumbered.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection_ItemCategoryValue() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection_LocationValue() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooter_ValueTotal() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 10 in this layout. The same name maps to 11 in the two NameQty classes.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Highest section index this class reads.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_V_DtTo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Takes the first parameter field by position, so the parameter order in the layout
            ' decides which field this returns.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class
