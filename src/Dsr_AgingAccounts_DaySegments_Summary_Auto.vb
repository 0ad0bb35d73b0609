Imports System
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine


''' <summary>
''' Typed handle on the AgingAccounts_DaySegments_Summary_Auto layout (party aging by day segments), which the line editor's designer
''' places as a component; no section or parameter of it is read by name.
''' </summary>
Public Class Dsr_AgingAccounts_DaySegments_Summary_Auto
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "Dsr_AgingAccounts_DaySegments_Summary_Auto.rpt"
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
            Return "DORNEMEX.Dsr_AgingAccounts_DaySegments_Summary_Auto.rpt"
        End Get
        Set
            '. Do nothing
        End Set
    End Property
End Class
