''' <summary>
''' Typed wrapper over the embedded SolreLinDC invoice layout. It is the only one of the three
''' layouts with a second parameter, the previous balance, and it has the most sections: twenty-six,
''' at indices 0 to 25.
''' </summary>
Public Class Dsr_SaleTaxInvoicePrintSolreLinDC
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The constant short resource name is paired with a setter that discards the value, so the
    ''' class cannot be pointed at another .rpt.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoicePrintSolreLinDC.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True. As with the resource names, assigning a value has no effect.
    ''' </summary>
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
            ' This must equal the manifest resource name of the embedded SolreLinDC .rpt,
            ' namespace prefix included, or the engine cannot locate the layout. It changes
            ' together with the file name or the root namespace.
            Return "DORNEMEX.Dsr_SaleTaxInvoicePrintSolreLinDC.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Report Sections "
        
        ''' <summary>
        ''' The same pair of designer attributes sits on all twenty-six section accessors and both
        ''' parameter accessors. They keep the accessors out of property grids and generated
        ''' designer code, while leaving them usable from code.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The report header block spans ten sections at indices 0 to 9, and their names
                ' follow no numeric order: 2, 6, 3, 1, 12, 10, 4, 8, then
                ' ReportHeaderPreviousBalance, then 5.
                Return Me.ReportDefinition.Sections(0)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(1)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(2)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(3)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection12() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' ReportHeaderSection12 at index 4 shows that name numbers can exceed the count of
                ' report headers, so a name's digit cannot serve as an index into Sections. Index
                ' 12 is in fact DetailSection2.
                Return Me.ReportDefinition.Sections(4)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection10() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(5)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(6)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection8() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(7)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderPreviousBalance() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Index 8 is the report header named for the previous balance.
                ' Parameter_PreviousBal below is a separate parameter at parameter index 1, and
                ' nothing in this class links the two; this accessor only returns the section.
                Return Me.ReportDefinition.Sections(8)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(9)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The page header sits at index 10, right after the ten report headers.
                Return Me.ReportDefinition.Sections(10)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Three detail sections follow at indices 11, 12 and 13, and here the names do run
                ' in order, DetailSection1 to DetailSection3.
                Return Me.ReportDefinition.Sections(11)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(12)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(13)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The report footers start at index 14 with ReportFooterSection1. The footers
                ' named for freight, special discount, paid, amount in words and current balance
                ' take indices 15 to 19, before ReportFooterSection3.
                Return Me.ReportDefinition.Sections(14)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterFreight() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(15)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSpecialDiscount() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(16)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterPAID() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' ReportFooterPAID keeps its capitals as declared. Callers depend on this exact
                ' name and on index 17 staying the same section.
                Return Me.ReportDefinition.Sections(17)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterAmountInWords() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(18)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterCurrentBalance() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' ReportFooterCurrentBalance at index 19 closes the run of named footers. Together
                ' with ReportHeaderPreviousBalance at index 8, it is one of the two sections in
                ' this class named for a balance.
                Return Me.ReportDefinition.Sections(19)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The numbered footers after it are out of order as well: ReportFooterSection3 is
                ' at index 20, ReportFooterSection2 at 21 and ReportFooterSection4 at 22.
                Return Me.ReportDefinition.Sections(20)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(21)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(22)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSection99() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' ReportFooterSection99 at index 23 is the last of ten report footers, at indices
                ' 14 to 23. Its number is 99 while its position is 23, another case where only the
                ' index decides which section comes back.
                Return Me.ReportDefinition.Sections(23)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The two page footers fill indices 24 and 25, the end of the range described
                ' above, and their names run in order.
                Return Me.ReportDefinition.Sections(24)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(25)
            End Get
        End Property
        
#End Region

    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' The invoice id is parameter index 0 here, as in the other two invoice wrappers. Code
            ' that sets the id by position can therefore treat all three layouts alike for this
            ' first parameter.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PreviousBal() As CrystalDecisions.Shared.IParameterField
        Get
            ' The previous balance is parameter index 1, so it relies on the layout declaring the
            ' parameters in exactly this order. If the two swapped places, Parameter_id would
            ' return the balance field and this accessor the id, with no compile-time error.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

End Class
