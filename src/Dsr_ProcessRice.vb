' Binds a Crystal Reports ReportClass to the embedded layout Dsr_ProcessRice.rpt; all three
' overridden properties return fixed values, and their setters discard whatever is assigned.
Partial Public Class Dsr_ProcessRice
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_ProcessRice.rpt"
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
    ''' <summary>
    ''' The namespace-qualified name has to match the embedded resource's manifest name, or the
    ''' layout is not found.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "DORNEMEX.Dsr_ProcessRice.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
