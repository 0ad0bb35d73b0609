' Issue 4 (area services): the outside services reached through their stand-ins on this machine
' (stubs/local.config points the program's address settings at them; setup.sh and the test
' command start them): the messaging-account check, the backup by FTP and by e-mail, attachments by FTP.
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

    ' A new customer gets a file attached (listed on its tab), downloaded, then is deleted with it.
    Public Shared Sub CustomerAttachment()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Attach Test"
        F.Txt_Address.Text = "Attach Road" : F.Txt_Cellno.Text = "03001234599"
        F.Cmb_BusinessCategory.Text = "Individual" : F.Txt_LicienceNumber.Text = "CNIC-Attach"
        F.Tb_Save.PerformClick() : Pump()
        Dim Source As String = IO.Path.Combine(IO.Path.GetTempPath(), "attach-" & Database & ".txt")
        IO.File.WriteAllText(Source, "scan of the contract")
        IO.File.Delete(Source & ".copy")
        ChooseFile(Source) : F.Tb_PicsAdd.PerformClick() : Pump()
        Console.WriteLine("ATTACHED: " & F.Grd_Pics.RowCount & " " & CStr(F.Grd_Pics.Rows(0).Cells("pic_filename").Value))
        F.Grd_Pics.CurrentCell = F.Grd_Pics.Rows(0).Cells("File Name(s)")
        ChooseFile(Source & ".copy") : F.Tb_PicsDownload.PerformClick() : Pump()
        Console.WriteLine("DOWNLOADED: " & IO.File.ReadAllText(Source & ".copy"))
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    ' Answers the next file dialog (Mono's own window: a file-name box and an Open/Save button).
    Private Shared Sub ChooseFile(ByVal Path As String)
        Dim Dialog As Func(Of Form) = Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(D) D.Visible AndAlso D.Controls.OfType(Of ComboBox).Any(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown))
        WhenReady(Function() Dialog() IsNot Nothing,
                  Sub()
                      Dialog().Controls.OfType(Of ComboBox).First(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
                      Dialog().Controls.OfType(Of Button).First(Function(B) {"Open", "Save"}.Contains(B.Text.Replace("&", ""))).PerformClick()
                  End Sub)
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

    <Fact>
    Public Sub ACustomersAttachmentUploadsListsDownloadsAndGoesWithTheCustomer()
        Scalar("delete from customers where customer_name='Attach Test'")
        Scalar("update vouchertype_cust set fileattachment_visible=1 where vouchertype_id=140")
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "ServicesTests.CustomerAttachment", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Matches("ATTACHED: 1 \S+", Output)
            Dim Name As String = Text.RegularExpressions.Regex.Match(Output, "ATTACHED: 1 (\S+)").Groups(1).Value
            Assert.Contains("DOWNLOADED: scan of the contract", Output)
            Assert.Contains("MSG: Deleted successfully", Output)
            Assert.Equal(0L, CLng(Scalar("select count(*) from customer_pic where pic_filename=@p0", Name)))
            Dim List As Net.FtpWebRequest = CType(Net.WebRequest.Create("ftp://127.0.0.1/attachments/"), Net.FtpWebRequest)
            List.Credentials = New Net.NetworkCredential("ftpuser@files.example", "FTP_PASSWORD_PLACEHOLDER")
            List.Method = Net.WebRequestMethods.Ftp.ListDirectory
            Assert.DoesNotContain(Name, New IO.StreamReader(List.GetResponse().GetResponseStream()).ReadToEnd())
        Finally
            Scalar("update vouchertype_cust set fileattachment_visible=0 where vouchertype_id=140")
        End Try
    End Sub
End Class
