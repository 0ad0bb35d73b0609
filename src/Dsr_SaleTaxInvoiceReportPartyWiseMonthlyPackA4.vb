''' <summary>
''' Wraps an embedded Crystal Reports .rpt in a typed class, giving named access to its six sections
''' and its first parameter field. The base ReportClass loads the resource named by the overridden
''' name properties, whose setters drop any assigned value. Each accessor indexes the definition by
''' a fixed position. This layout has two report headers, so its sections run 0 to 5, with the
''' detail section at 3 rather than at 4 as in the MonthlyA4 report.
''' </summary>
Public Class Dsr_SaleTaxInvoiceReportPartyWiseMonthlyPackA4 : Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
#Region " Properties added to enable late binding for setting database and table logon information at runtime "
    ''' <summary>
    ''' This is the bare resource file name. The setter leaves it unchanged.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoiceReportPartyWiseMonthlyPackA4.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The base class gets True here whatever is assigned.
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
            ' This qualified form must match the embedded resource's name in the assembly and
            ' change together with ResourceName.
            Return "DORNEMEX.Dsr_SaleTaxInvoiceReportPartyWiseMonthlyPackA4.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, these accessors are reached
    ''' only through code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The second report header is at index 1. The page header follows at index 2.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3 is the detail section, after two report headers and the page header. Adding
            ' a section above it in the .rpt would shift this index and all later ones.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The 9 in this name is not an index. This report footer is at position 4, followed by
            ' the page footer at 5, the last section.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CriteriaText() As CrystalDecisions.Shared.IParameterField
        Get
            ' This reads the first parameter field in the data definition by position, not by
            ' name.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
End Class
