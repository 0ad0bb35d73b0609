Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Wraps the embedded report Dsr_LedgerAccWOchqDate.rpt, named by the finance screens.
''' </summary>
Public Class Dsr_LedgerAccWOchqDate
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_LedgerAccWOchqDate.rpt"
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
            Return "DORNEMEX.Dsr_LedgerAccWOchqDate.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
