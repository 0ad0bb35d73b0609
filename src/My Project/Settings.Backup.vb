Namespace My
    ' Settings of the scheduled backup (Frm_GenerateBackupAndEmail): the dump tool and the SMTP
    ' server of the backup e-mail. The user's mail account (users.BackupEmailSending_GmailId) is a
    ' Gmail account, so the server defaults to Gmail's; the program's .config
    ' (applicationSettings) points it elsewhere, as stubs/local.config does for the start and the tests.
    Partial Friend NotInheritable Class MySettings

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("mysqldump")>
        Public Property MySqlDump_Path() As String
            Get
                Return CType(Me("MySqlDump_Path"), String)
            End Get
            Set(ByVal value As String)
                Me("MySqlDump_Path") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("smtp.gmail.com")>
        Public Property BackupSmtp_Server() As String
            Get
                Return CType(Me("BackupSmtp_Server"), String)
            End Get
            Set(ByVal value As String)
                Me("BackupSmtp_Server") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("587")>
        Public Property BackupSmtp_Port() As Integer
            Get
                Return CType(Me("BackupSmtp_Port"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BackupSmtp_Port") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property BackupSmtp_Ssl() As Boolean
            Get
                Return CType(Me("BackupSmtp_Ssl"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("BackupSmtp_Ssl") = value
            End Set
        End Property
    End Class
End Namespace
