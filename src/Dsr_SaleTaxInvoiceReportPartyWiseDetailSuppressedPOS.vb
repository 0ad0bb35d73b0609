' Exposes a Crystal Reports report as a typed class, so calling code can reach its sections and
' its first parameter field by name instead of by index. The three overridden name properties tell
' the ReportClass base which embedded .rpt resource to load, and each setter discards its value,
' so those names cannot be changed at runtime. Every section accessor reads
' ReportDefinition.Sections at a fixed position. They stay correct only while the .rpt keeps these
' twelve sections in the order coded here.
Partial Public Class Dsr_SaleTaxInvoiceReportPartyWiseDetailSuppressedPOS : Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
#Region " Properties added to enable late binding for setting database and table logon information at runtime "
    ''' <summary>
    ''' This is the bare file name of the report resource. The getter returns a constant, so any
    ''' assignment has no effect.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoiceReportPartyWiseDetailSuppressedPOS.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The base class always sees True here, because the setter ignores any assignment.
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
    ''' Indicates the resource name for the report.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' This is the file name with a namespace qualifier in front, which is how an embedded
            ' resource is named inside the assembly. If the .rpt is moved or the namespace
            ' changes, this string must change too, or the resource will not be found.
            Return "DORNEMEX.Dsr_SaleTaxInvoiceReportPartyWiseDetailSuppressedPOS.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Browsable(False) and DesignerSerializationVisibility.Hidden keep these accessors out of the
    ''' property grid and out of designer-written code, so they can be reached only from code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The number in each report header property name does not match its position. Headers
            ' 2, 4, 3, 5 and 6 map to indices 0, 1, 2, 3 and 4 in that order.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 7 is the detail section. Five report headers (0 to 4), the page header (5) and
            ' the group header (6) come before it, so inserting a section above it in the .rpt
            ' shifts this index and every later one.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection_NetBill() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 9 follows the group footer at 8. This section and index 10 are both report
            ' footers, in that order.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 11 is the last section. The definition must hold at least twelve sections for
            ' every accessor here to resolve.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CriteriaText() As CrystalDecisions.Shared.IParameterField
        Get
            ' The parameter is looked up by position, not by name. Index 0 is the first parameter
            ' field in the report's data definition, so this accessor returns the criteria
            ' parameter only while it stays first.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
End Class
