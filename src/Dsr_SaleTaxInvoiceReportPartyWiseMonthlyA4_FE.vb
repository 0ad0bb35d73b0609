''' <summary>
''' Presents a Crystal Reports report, stored as an embedded .rpt, as a typed class with named
''' access to five sections and the first parameter field. Its name properties, whose setters ignore
''' values, tell the ReportClass base which resource to load. With only one report header, the
''' section indices run 0 to 4, so this class is not interchangeable with the MonthlyA4 class by
''' index even where the property names match.
''' </summary>
Public Class Dsr_SaleTaxInvoiceReportPartyWiseMonthlyA4_FE : Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
#Region " Properties added to enable late binding for setting database and table logon information at runtime "
    ''' <summary>
    ''' The getter returns a fixed resource file name, and setting it does nothing.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoiceReportPartyWiseMonthlyA4_FE.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' This property is fixed at True, and any assignment is ignored.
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
            ' The qualified resource name must match the embedded .rpt's name in the assembly, or
            ' the report cannot be found.
            Return "DORNEMEX.Dsr_SaleTaxInvoiceReportPartyWiseMonthlyA4_FE.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

#End Region
    ''' <summary>
    ''' These attributes hide the accessor from the property grid and from designer-written code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The page header is at index 1 here, right after the only report header, not at index
            ' 3 as in the MonthlyA4 report.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The detail section is at index 2, before the report footer at 3 and the page footer
            ' at 4, the last section.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Despite the 9 in its name, this report footer is at position 3 of the definition.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_CriteriaText() As CrystalDecisions.Shared.IParameterField
        Get
            ' This returns the first parameter field by position. It stays the criteria parameter
            ' only while that parameter is listed first in the .rpt.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
End Class
