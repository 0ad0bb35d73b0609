' Points the Crystal Reports base class at a layout compiled into the assembly. The short file
' name and the prefixed resource name are hard-coded, and NewGenerator reports True. The setters
' are empty, so any assignment to these three properties is ignored.
Partial Public Class Dsr_ItemPriceTag_2up_Code128_JalsaRo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_ItemPriceTag_2up_Code128_JalsaRo.rpt"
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
            Return "DORNEMEX.Dsr_ItemPriceTag_2up_Code128_JalsaRo.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
