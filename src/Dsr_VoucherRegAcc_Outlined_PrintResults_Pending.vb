Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded report Dsr_VoucherRegAcc_Outlined_PrintResults_Pending.rpt, named by the finance screens.
''' </summary>
Public Class Dsr_VoucherRegAcc_Outlined_PrintResults_Pending
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_VoucherRegAcc_Outlined_PrintResults_Pending.rpt"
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
            Return "DORNEMEX.Dsr_VoucherRegAcc_Outlined_PrintResults_Pending.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
