' Stands in for the HTTP SMS gateway that the invoices' URL template (vouchertype_trans.SmsGateway,
' "@@1" the cell number, "@@2" the message) names: point the template at
' http://127.0.0.1:8731/sms/send?to=@@1&text=@@2 . It accepts a message for a number and records
' it (sms.log in its folder: time, message number, cell number, text).
Imports System.IO

Namespace StandIns
    Public Class SmsGateway
        Private ReadOnly Folder As String
        Private ReadOnly Gate As New Object()

        Public Sub New(ByVal Folder As String)
            Me.Folder = Folder
            Directory.CreateDirectory(Folder)
        End Sub

        Public Function Handle(ByVal Query As Specialized.NameValueCollection) As Answer
            Dim Number As String = If(Query("to"), "").Trim()
            Dim Text As String = If(Query("text"), "")
            If Number = "" Then Return New Answer(400, "text/plain", "ERROR: no number")
            If Text.Trim() = "" Then Return New Answer(400, "text/plain", "ERROR: empty message")
            SyncLock Gate
                Dim LogFile As String = Path.Combine(Folder, "sms.log")
                Dim Id As Integer = If(File.Exists(LogFile), File.ReadAllLines(LogFile).Length, 0) + 1
                File.AppendAllText(LogFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Id & vbTab & Number & vbTab & Text.Replace(vbCr, " ").Replace(vbLf, " ") & vbLf)
                Return New Answer(200, "text/plain", "OK: message " & Id & " accepted for " & Number)
            End SyncLock
        End Function
    End Class
End Namespace
