''' <summary>
''' Wraps the embedded report Dsr_SaleTaxInvoiceReport_WG_ItemSummary.rpt, a layout that rpt_TravelReport hands to the viewer. The report reads
''' its rows itself; the screen gives it the selection formula and the parameters.
''' </summary>
Public Class Dsr_SaleTaxInvoiceReport_WG_ItemSummary
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoiceReport_WG_ItemSummary.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_SaleTaxInvoiceReport_WG_ItemSummary.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
