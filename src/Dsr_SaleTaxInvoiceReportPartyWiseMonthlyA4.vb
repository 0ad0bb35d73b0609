''' <summary>
''' Gives typed access to a Crystal Reports report loaded from an embedded .rpt resource, with its
''' seven sections and its first parameter field reachable as named properties. The overridden name
''' properties fix which resource the ReportClass base loads, and they ignore assignments. Each
''' accessor reads the report definition at a hard-coded index, so the .rpt's section order must
''' match the one coded here. This layout has no group sections, so the detail section sits directly
''' after the page header.
''' </summary>
Public Class Dsr_SaleTaxInvoiceReportPartyWiseMonthlyA4 : Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
#Region " Properties added to enable late binding for setting database and table logon information at runtime "
    ''' <summary>
    ''' This is the resource file name. The setter is a no-op, so the value cannot be replaced.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoiceReportPartyWiseMonthlyA4.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The base class always reads True from this property, and assignments are dropped.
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
            ' This is the file name qualified with a namespace, matching the embedded resource's
            ' name in the assembly. It must change together with ResourceName.
            Return "DORNEMEX.Dsr_SaleTaxInvoiceReportPartyWiseMonthlyA4.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Browsable(False) with Hidden serialization keeps these accessors out of the designer. They
    ''' are for code only.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The three report headers are named 1, 3 and 2, but sit at indices 0, 1 and 2 in that
            ' order.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 follows three report headers (0 to 2) and the page header (3). A section
            ' added above it in the .rpt shifts this index.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The 9 in this name is not a position. This report footer is at index 5, just before
            ' the page footer at 6.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CriteriaText() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 0 picks the first parameter field in the data definition, not a field matched
            ' by name.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
End Class
