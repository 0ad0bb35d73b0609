''' <summary>
''' Exposes an embedded Crystal Reports invoice layout as a strongly typed report object. The engine
''' base class loads the .rpt named by ResourceName and FullResourceName, and each remaining
''' property hands back one piece of the loaded definition. Section accessors index into
''' ReportDefinition.Sections and the parameter accessor into DataDefinition.ParameterFields, so
''' every accessor depends on the layout's internal order rather than on names. The resource
''' properties are constant and ignore assignment, and the other properties are read-only, so the
''' class declares no state of its own beyond what the base class holds.
''' </summary>
Public Class Dsr_SaleTaxInvoicePrintMultiProducts
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The getter is a constant and the setter drops its argument. This class therefore always
    ''' loads Dsr_SaleTaxInvoicePrintMultiProducts.rpt, whatever a caller assigns.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoicePrintMultiProducts.rpt"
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
            ' The prefixed form has to equal the manifest resource name of the embedded .rpt for
            ' the engine to find it. If the file or the project's root namespace is renamed, this
            ' string must change with it.
            Return "DORNEMEX.Dsr_SaleTaxInvoicePrintMultiProducts.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Report Sections "
        
        ''' <summary>
        ''' Like every accessor in this class, it is hidden from the property grid and from designer
        ''' serialization.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Positions and name numbers diverge here. ReportHeaderSection2 is index 0,
                ' ReportHeaderSection3 is index 1 and ReportHeaderSection1 is index 2, so callers
                ' must pick a section by its property, never by the digit in its name.
                Return Me.ReportDefinition.Sections(0)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(1)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(2)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(3)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection8() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Index 4 returns ReportHeaderSection8, and the next two indices count down to
                ' ReportHeaderSection6 at index 6. That gives seven report header accessors in
                ' all, at indices 0 to 6.
                Return Me.ReportDefinition.Sections(4)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(5)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(6)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The page header is at index 7, one later than in the Bravavo Dubai wrapper,
                ' because this class has seven report headers before it rather than six.
                Return Me.ReportDefinition.Sections(7)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The sole detail section is named DetailSection2 but sits at index 8; this class
                ' has no DetailSection1 accessor.
                Return Me.ReportDefinition.Sections(8)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(9)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The page footers take the final two positions, 10 and 11, so the accessors here
                ' cover twelve sections in all.
                Return Me.ReportDefinition.Sections(10)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(11)
            End Get
        End Property
        
#End Region

    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' The invoice id is read as parameter index 0, the only parameter this class exposes.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class
