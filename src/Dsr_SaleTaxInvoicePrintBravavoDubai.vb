''' <summary>
''' Typed wrapper over the embedded Bravavo Dubai invoice layout. Like the multi-product layout, it
''' has one parameter, the invoice id, and its sections are reached by position.
''' </summary>
Public Class Dsr_SaleTaxInvoicePrintBravavoDubai
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The report engine uses this short name when it loads the layout. The setter discards any
    ''' assigned value, so the class stays bound to this one .rpt and assigning the property has no
    ''' effect.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoicePrintBravavoDubai.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Reports True unconditionally. The setter drops its argument, so callers cannot change the
    ''' value per instance.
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
            ' The full name puts a namespace prefix before the file name. It has to equal the
            ' manifest resource name of the embedded .rpt for the engine to locate the layout, so
            ' renaming the file or the project's root namespace means changing this string too.
            Return "DORNEMEX.Dsr_SaleTaxInvoicePrintBravavoDubai.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Report Sections "
        
        ''' <summary>
        ''' BrowsableAttribute(False) keeps the accessor out of a designer's property grid, and the
        ''' Hidden serialization setting stops a designer from writing it into generated code. The
        ''' same pair decorates every section and parameter accessor in this class, so they stay
        ''' usable from code only.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Each accessor finds its section by position in ReportDefinition.Sections, not by
                ' name, so the digit in a property name says nothing about where the section sits.
                ' ReportHeaderSection2 returns index 0, the first section, while
                ' ReportHeaderSection1 below returns index 1.
                Return Me.ReportDefinition.Sections(0)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Because lookup is by index, inserting, deleting or reordering sections in the
                ' layout silently shifts what every later accessor returns, with no compile-time
                ' error. These indices must be kept in step with the layout's section order.
                Return Me.ReportDefinition.Sections(1)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' From here the report header names run in step with their positions:
                ' ReportHeaderSection3 is at index 2 and ReportHeaderSection6 at index 5. That
                ' gives six report header accessors ahead of the page header.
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
        Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(4)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(5)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The single page header is at index 6, directly after the report headers at
                ' indices 0 to 5.
                Return Me.ReportDefinition.Sections(6)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Index 7 is the only detail section exposed here, so every row-level part of this
                ' invoice layout is reached through this one accessor.
                Return Me.ReportDefinition.Sections(7)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Two report footers follow at indices 8 and 9, after the detail section and ahead
                ' of the page footers.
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
        Public ReadOnly Property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' The four page footer accessors take indices 10 to 13, and their name numbers run
                ' 3, 6, 4, 2. As a result, index 13, the highest index used here, is
                ' PageFooterSection2.
                Return Me.ReportDefinition.Sections(10)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(11)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(12)
            End Get
        End Property
        
        <Global.System.ComponentModel.BrowsableAttribute(False), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(13)
            End Get
        End Property
        
#End Region

    <Global.System.ComponentModel.BrowsableAttribute(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' The invoice id parameter is taken by position as the first entry of
            ' DataDefinition.ParameterFields. Renaming the parameter in the layout leaves this
            ' accessor working, but a parameter added ahead of it would make this accessor return
            ' the wrong field.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

End Class
