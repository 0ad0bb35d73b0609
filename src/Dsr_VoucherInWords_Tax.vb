Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded report Dsr_VoucherInWords_Tax.rpt, named by the finance screens.
''' </summary>
Public Class Dsr_VoucherInWords_Tax
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_VoucherInWords_Tax.rpt"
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
            Return "DORNEMEX.Dsr_VoucherInWords_Tax.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
