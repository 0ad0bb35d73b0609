' Area services: the outside services reached through their stand-ins on this machine
' (stubs/local.config points the program's address settings at them; setup.sh and the test
' command start them): the messaging-account check, the backup by FTP and by e-mail.
Public Class ServicesTests

    ' ---- Scenarios (run inside the program by the step "call") ----

    ' Sends a WhatsApp text and a document as the screens do; both stop at the account check.
    Public Shared Sub SendWhatsApp()
        WhatsApp_Text2("Invoice 17 of Rs. 1200", "3001234567", "WHATSAPP_API_KEY")
        Whatsapp_Doc2("http://127.0.0.1:8731/files/docs/pdf/17.pdf", "3001234567", "WHATSAPP_API_KEY", "Invoice 17")
        Pump()
    End Sub

    ' Waits (up to 90 s) for mdiMain's backup timer to send the user's backup, then prints the alerts.
    Public Shared Sub WaitForBackupSent()
        WaitFor(Function() App.mdiMain.Lst_Alerts.Items.Cast(Of Object).Any(Function(A) CStr(A).Contains(": Backup ")), 90)
        For Each Line As String In App.mdiMain.Lst_Alerts.Items
            Console.WriteLine("ALERT: " & Line)
        Next
    End Sub

    ' ---- Tests ----

    ' The file name of the backup the alert of a run names ("...: Backup sent: name.zip").
    Private Shared Function SentBackup(ByVal Output As String) As String
        Dim Match As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Output, ": Backup sent: (\S+\.zip)")
        Assert.True(Match.Success, Output)
        Return Match.Groups(1).Value
    End Function

    <Fact>
    Public Sub WhatsAppSendersStopAtTheExpiredMessagingAccount()
        Dim Output As String = Run("login", "admin", "admin", "call", "ServicesTests.SendWhatsApp", "quit")
        Assert.Contains("CALLED: ServicesTests.SendWhatsApp", Output)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Output, "MSG: WA-Account Expired").Count)
        Assert.DoesNotContain("ERROR", Output)
    End Sub

    <Fact>
    Public Sub ScheduledBackupIsUploadedToTheFtpServer()
        MakeUser("t_ftpbackup", "pw", Today.AddDays(30), ", BackupEmailSending_Enabled=1, BackupEmailSending_Time=now() + interval 5 second, PingTime_Backup=1000, BackupSendingMethod_Id=1, BackupFtp_Path='ftp://127.0.0.1/backup', BackupFtpUser_Id='backup', BackupFtpPassword='backup'")
        Dim Output As String = Run("login", "t_ftpbackup", "pw", "call", "ServicesTests.WaitForBackupSent", "quit")
        Dim Name As String = SentBackup(Output)
        Dim Client As New Net.WebClient With {.Credentials = New Net.NetworkCredential("backup", "backup")}
        Dim Zip As Byte() = Client.DownloadData("ftp://127.0.0.1/backup/" & Name)
        Using Archive As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(New IO.MemoryStream(Zip))
            Assert.Contains("t_ftpbackup", New IO.StreamReader(Archive("backup.sql").OpenReader()).ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub ScheduledBackupArrivesByMail()
        Dim Recipient As String = "owner." & Guid.NewGuid.ToString("N").Substring(0, 8) & "@example.com"
        MakeUser("t_mailbackup", "pw", Today.AddDays(30), ", BackupEmailSending_Enabled=1, BackupEmailSending_Time=now() + interval 5 second, PingTime_Backup=1000, BackupSendingMethod_Id=0, BackupEmailSending_GmailId='backup.sender@example.com', BackupEmailSending_GmailPassword='" & Global.DORNEMEX.AES_Encrypt("mailpw", "YOUR_AES_KEY") & "', BackupEmailSending_SendToEmailAddress='" & Recipient & "'")
        Dim Output As String = Run("login", "t_mailbackup", "pw", "call", "ServicesTests.WaitForBackupSent", "quit")
        Dim Name As String = SentBackup(Output)
        Dim Mails As String() = IO.Directory.GetFiles(IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "mail"), "*.eml").
            Select(Function(F) IO.File.ReadAllText(F)).Where(Function(M) M.Contains("X-Envelope-To: " & Recipient)).ToArray()
        Assert.Single(Mails)
        Assert.Contains("X-Envelope-From: backup.sender@example.com", Mails(0))
        Assert.Contains("X-Auth-User: backup.sender@example.com", Mails(0))
        Assert.Contains(Name, Mails(0))
    End Sub
    ' The subscription list (Services menu) shown, two rows ticked, shown again and
    ' two rows ticked: the ticks read "n of total" each time, and the second show ends nothing.
    Public Shared Sub SubscriptionListShownTwice()
        Dim F As Global.DORNEMEX.Frm_Subscription = Screen(Of Global.DORNEMEX.Frm_Subscription)()
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        For Each Picker As DateTimePicker In {F.Dt_From, F.Dt_To, F.Dt_StartingFrom, F.Dt_StartingTo, F.Dt_EndingFrom, F.Dt_EndingTo, F.Dt_ValidOn}
            Picker.Checked = False
        Next
        For N = 1 To 2
            Press(F.Cmd_ShowResults) : Pump()
            TradeSchemeTests.ClickTick(F.Grd_Results, 0) : TradeSchemeTests.ClickTick(F.Grd_Results, 1) : Pump()
            Console.WriteLine("SELECTED: " & F.Tb_StatusSelectedCount.Text & " of " & F.Tb_StatusTotalCount.Text & " rows " & F.Grd_Results.Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub SubscriptionListCountsItsTicksWhenShownTwice()
        FinanceTests.MakeSubscription()
        Dim Output As String = Run("login", "admin", "admin", "open", "Subscriptions", "call", "ServicesTests.SubscriptionListShownTwice", "quit")
        Assert.DoesNotContain("UNHANDLED", Output)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Output, "SELECTED: 2 of (\d+) rows \1" & vbLf).Count)
    End Sub
End Class
