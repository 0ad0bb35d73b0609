' Lets the user pick a local or cloud MySQL server, saves that choice to the machine registry,
' then opens the shared connections conn and conn_Log. OK_Click records the startup tab and
' server, then calls Connect_LocalServer, which builds both connection strings from the text
' boxes. After connecting, it loads the options table into Common and hands control to
' Connect_to_Application. The Load handler sets culture and date format and restores the saved
' server.
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Public Class Frm_Connect
    Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim issaved As Boolean = False
        If Radio_CloudServer1.Checked = True Then

            ' StartUpTab records the chosen option as 1 or 2 for the cloud options and 0 for the
            ' local server.
            issaved = Common.WriteToRegistry(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "StartUpTab", 1)
            issaved = Common.WriteToRegistry(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "Server", My.Settings.CloudServer)
        ElseIf Radio_CloudServer2.Checked = True Then

            issaved = Common.WriteToRegistry(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "StartUpTab", 2)
            issaved = Common.WriteToRegistry(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "Server", My.Settings.CloudServer)
        ElseIf Radio_LocalServer.Checked = True Then

            issaved = Common.WriteToRegistry(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "StartUpTab", 0)
            issaved = Common.WriteToRegistry(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "Server", Txt_Server.Text)
        End If
        ' Runs for every choice and writes Server again from Txt_Server, so the text box contents
        ' replace the value just saved.
        Call Connect_LocalServer()
    End Sub
    Private Sub Connect_LocalServer()
        On Error GoTo Err

        Dim ret, response
        ret = Common.WriteToRegistry(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "Server", Trim(Txt_Server.Text))

        ' This 255-space string goes to checkMySQLDriver and then to MakeMySQLDSN as the driver
        ' argument.
        Dim MySQLDriverStr As String = New String(Space(255))
        Dim csb As New MySqlConnectionStringBuilder()
        csb.Server = Trim(Txt_Server.Text)
        csb.UserID = Txt_Id.Text
        csb.Password = Txt_Password.Text
        csb.CharacterSet = "utf8"
        csb.Database = Txt_Database.Text
        ' One builder yields two strings that differ only in Database: first the typed database,
        ' then rb_Log.
        Common.myConnectionString = csb.ConnectionString
        csb.Database = "rb_Log"
        Common.myConnectionString_Log = csb.ConnectionString
        ' An open log connection is closed when the main one is not open, so it reopens with the
        ' newly built string.
        If conn_Log.State = ConnectionState.Open AndAlso Not conn.State = ConnectionState.Open Then
            conn_Log.Close()
        End If
        If Not conn_Log.State = ConnectionState.Open Then
            conn_Log.ConnectionString = myConnectionString_Log
            conn_Log.Open()
        End If
        ' When conn is already open, nothing below runs except the "Already connected" message.
        If Not conn.State = ConnectionState.Open Then
            conn.ConnectionString = myConnectionString
            conn.Open()
            ' The driver check runs only after conn has opened; on failure conn is closed but
            ' conn_Log stays open.
            If Not checkMySQLDriver(MySQLDriverStr) Then
                MsgBox("MySQL ODBC 5.1 Driver Is Not Installed." + vbNewLine + " Please Install The MySQl ODBC 5.1 Driver First.", MsgBoxStyle.Information, "Create Mysql DSN")
                conn.Close()
                Exit Sub
            End If
            MakeMySQLDSN("retailer-basic", "belralix", "", MySQLDriverStr, Trim(Txt_Id.Text), Trim(Txt_Password.Text), Trim(Txt_Server.Text), "3306", 3, "")
            Hide()

            Dim cmd As New MySqlCommand("select * from options", conn)
            Dim Ds As New DataSet
            Dim da As New MySqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(Ds, "options")

            ' Each row overwrites the Common values, so with several rows the last one wins. A
            ' DBNull Version becomes "". At 9:05 the label reads the title followed by "09:05".
            For I As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                With Ds.Tables(0).Rows(I)
                    Common.AutoCascadeWindow = .Item("AutoCascadeWindow")
                    Common.DbVersion = IIf(TypeOf .Item("Version") Is DBNull, "", .Item("Version"))
                    Common.App_Title = .Item("title")
                    mdiMain.Lbl_AppName.Text = Common.App_Title + " " + Now.Hour.ToString("00") + ":" + Now.Minute.ToString("00")
                End With
            Next
            ' With an empty options table the whole application ends after the message.
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Options not properly setup", MsgBoxStyle.Critical)
                End
            End If
            Connect_to_Application.ShowDialog()
            ' After a login (the screen stays hidden) it is closed: only the main window and the
            ' screens it opens then count among the open forms, as the screens' Close expects.
            If Not Visible Then Close()

        Else
            MsgBox("Already connected")
        End If
        Exit Sub
Err:
        ' Retry resumes at the statement that failed. Cancel closes conn and shows the form again.
        response = MsgBox(Err.Description + "(" + CStr(Err.Number) + ")" & vbNewLine & Err.Source, vbRetryCancel, Err.Source)
        Select Case response
            Case vbCancel
                conn.Close()
                Show()
                Exit Sub
            Case vbRetry
                Resume
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Ends the whole process, not just this form.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        End
    End Sub

    Private Sub Frm_Connect_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (character 13) moves focus to the next control by sending Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub Frm_Connect_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Forces en-US parsing on this thread and sets the current user's short date pattern to
        ' M/d/yyyy.
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US", False)
        Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "M/d/yyyy")
        Me.MdiParent = mdiMain
        Txt_Server.Text = ""
        Dim server As String = Common.RegValue(RegistryHive.LocalMachine, "SOFTWARE\Belralix\Retailer\", "Server", "")
        ' If this changes the selection, the CheckedChanged handler clears Txt_Server. The saved
        ' server is filled in afterwards, so it is not lost.
        Radio_LocalServer.Checked = True
        If server <> "" Then
            Txt_Server.Text = server
        End If

    End Sub
    ''' <summary>
    ''' Wired to Radio_LocalServer and Radio_CloudServer1 only. The cloud choices hide the box and
    ''' put My.Settings.CloudServer into it.
    ''' </summary>
    Private Sub Radio_LocalServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio_LocalServer.CheckedChanged, Radio_CloudServer1.CheckedChanged
        If Radio_LocalServer.Checked = True Then
            Txt_Server.Text = ""
            Txt_Server.Visible = True
        ElseIf Radio_CloudServer1.Checked = True Then
            Txt_Server.Text = My.Settings.CloudServer
            Txt_Server.Visible = False
        ElseIf Radio_CloudServer2.Checked = True Then
            Txt_Server.Text = My.Settings.CloudServer
            Txt_Server.Visible = False
        End If
    End Sub

    Private Sub Frm_Connect_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Txt_Server.Focus()

    End Sub
End Class
