Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports Ionic.Zip
Imports MySql.Data.MySqlClient

''' <summary>
''' The scheduled backup that mdiMain's backup timer starts at the user's backup time
''' (users.BackupEmailSending_Time, loaded by Connect_to_Application): it dumps the database with
''' mysqldump, zips the dump (backup.sql) together with restore.bat, the step Frm_RestoreFromZip
''' runs after extracting such a zip, and sends the zip by the user's sending method
''' (BackupSendingMethod_Id): 0 e-mail from the user's mail account, 1 FTP upload, 2 a local folder.
''' The form is never shown: the timer calls its Load directly.
''' </summary>
Public Class Frm_GenerateBackupAndEmail
    Inherits Form

    Public Sub Frm_GenerateBackupAndEmail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Dim ZipFile_Name As String = GenerateBackup()
            Select Case BackupSendingMethod_Id
                Case 1
                    SendByFtp(ZipFile_Name)
                Case 2
                    SaveToLocalFolder(ZipFile_Name)
                Case Else
                    SendByEmail(ZipFile_Name)
            End Select
            mdiMain.Lst_Alerts.Items.Add(TimeOfDay & ": Backup sent: " & Path.GetFileName(ZipFile_Name))
            Log(0, "BACKUP", Path.GetFileName(ZipFile_Name))
        Catch ex As Exception
            mdiMain.Lst_Alerts.Items.Add(TimeOfDay & ": Backup failed: " & ex.Message)
            Log(0, "BACKUP FAILED", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Dumps the database the program is connected to into Backup\backup.sql beside the program
    ''' and zips it with restore.bat; returns the zip's path (database_yyyyMMdd_HHmm.zip).
    ''' </summary>
    Public Function GenerateBackup() As String
        Dim Cs As New MySqlConnectionStringBuilder(myConnectionString)
        Dim Folder As String = Path.Combine(Application.StartupPath, "Backup")
        Directory.CreateDirectory(Folder)
        Dim DumpFile As String = Path.Combine(Folder, "backup.sql")
        Dim Dump As New ProcessStartInfo(My.Settings.MySqlDump_Path, "--host=" & Cs.Server & " --port=" & Cs.Port & " --user=" & Cs.UserID & " --routines --single-transaction --result-file=""" & DumpFile & """ """ & Cs.Database & """")
        Dump.UseShellExecute = False
        Dump.RedirectStandardError = True
        Dump.CreateNoWindow = True
        Dump.EnvironmentVariables("MYSQL_PWD") = Cs.Password
        Using P As Process = Process.Start(Dump)
            Dim Errors As String = P.StandardError.ReadToEnd()
            P.WaitForExit()
            If P.ExitCode <> 0 Then Throw New Exception("mysqldump: " & Errors)
        End Using
        Dim RestoreFile As String = Path.Combine(Folder, "restore.bat")
        File.WriteAllText(RestoreFile, "mysql --host=" & Cs.Server & " --port=" & Cs.Port & " --user=" & Cs.UserID & " --password """ & Cs.Database & """ < ""%~dp0backup.sql""" & vbCrLf)
        Dim ZipFile_Name As String = Path.Combine(Folder, Cs.Database & "_" & Format(Now, "yyyyMMdd_HHmm") & ".zip")
        Using Zip As New ZipFile()
            Zip.AddFile(DumpFile, "")
            Zip.AddFile(RestoreFile, "")
            Zip.Save(ZipFile_Name)
        End Using
        File.Delete(DumpFile)
        File.Delete(RestoreFile)
        Return ZipFile_Name
    End Function

    ''' <summary>
    ''' Mails the zip from the user's mail account (its password is stored AES-encrypted, as
    ''' Frm_UserRights saves it) to the user's recipient, through the SMTP server of the settings.
    ''' </summary>
    Private Sub SendByEmail(ByVal ZipFile_Name As String)
        Using Mail As New MailMessage(BackupEmailSending_GmailId, BackupEmailSending_SendToEmailAddress)
            Mail.Subject = "Backup " & Path.GetFileNameWithoutExtension(ZipFile_Name)
            Mail.Body = "Backup of " & App_Title & " made at " & Format(Now, "yyyy-MM-dd HH:mm") & "."
            Mail.Attachments.Add(New Attachment(ZipFile_Name))
            Using Smtp As New SmtpClient(My.Settings.BackupSmtp_Server, My.Settings.BackupSmtp_Port)
                Smtp.EnableSsl = My.Settings.BackupSmtp_Ssl
                Smtp.Credentials = New NetworkCredential(BackupEmailSending_GmailId, AES_Decrypt(BackupEmailSending_GmailPassword, "YOUR_AES_KEY"))
                Smtp.Send(Mail)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Uploads the zip into the user's FTP path (ftp://host/folder) with the user's FTP login.
    ''' </summary>
    Private Sub SendByFtp(ByVal ZipFile_Name As String)
        Dim Request As FtpWebRequest = CType(WebRequest.Create(BackupFtp_Path.TrimEnd("/"c) & "/" & Path.GetFileName(ZipFile_Name)), FtpWebRequest)
        Request.Method = WebRequestMethods.Ftp.UploadFile
        Request.Credentials = New NetworkCredential(BackupFtpUser_Id, BackupFtpPassword)
        Request.UseBinary = True
        Dim Bytes As Byte() = File.ReadAllBytes(ZipFile_Name)
        Request.ContentLength = Bytes.Length
        Using Stream As Stream = Request.GetRequestStream()
            Stream.Write(Bytes, 0, Bytes.Length)
        End Using
        Using Response As FtpWebResponse = CType(Request.GetResponse(), FtpWebResponse)
        End Using
    End Sub

    ''' <summary>
    ''' Copies the zip into the user's local (or network) folder.
    ''' </summary>
    Private Sub SaveToLocalFolder(ByVal ZipFile_Name As String)
        Directory.CreateDirectory(BackupLocalFolderName)
        File.Copy(ZipFile_Name, Path.Combine(BackupLocalFolderName, Path.GetFileName(ZipFile_Name)), True)
    End Sub
End Class
