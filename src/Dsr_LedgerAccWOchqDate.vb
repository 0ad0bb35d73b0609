' Report layout Dsr_LedgerAccWOchqDate (its .rpt is not in the sources): a wrapper like the other Dsr_ classes,
' over the Crystal Reports stand-in, which shows what the screen hands it.
Public Class Dsr_LedgerAccWOchqDate
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_LedgerAccWOchqDate.rpt"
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
            Return "DORNEMEX.Dsr_LedgerAccWOchqDate.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
