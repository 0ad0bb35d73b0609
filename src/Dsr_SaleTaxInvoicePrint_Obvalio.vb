Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


''' <summary>
''' Typed handle on the Dsr_SaleTaxInvoicePrint_Obvalio layout, one of the invoice layouts PrintType_Id picks.
''' </summary>
Public Class Dsr_SaleTaxInvoicePrint_Obvalio
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_SaleTaxInvoicePrint_Obvalio.rpt"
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
            Return "DORNEMEX.Dsr_SaleTaxInvoicePrint_Obvalio.rpt"
        End Get
        Set
            '. Do nothing
        End Set
    End Property
End Class
