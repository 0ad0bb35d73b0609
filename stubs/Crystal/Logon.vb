' Part of the Crystal Reports stand-in (CrystalDecisions.CrystalReports.Engine): the database
' logon a program hands a report. There is no database behind a layout here, so the logon is
' only kept; nothing connects to the server named.
Namespace CrystalDecisions.CrystalReports.Engine

    Partial Public Class ReportDocument
        Public Property LogonServer As String = ""
        Public Property LogonDatabase As String = ""

        Public Sub SetDatabaseLogon(user As String, password As String, server As String, database As String)
            LogonServer = server
            LogonDatabase = database
        End Sub
    End Class

End Namespace
