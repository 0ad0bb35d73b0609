Imports MySql.Data.MySqlClient
Imports System.Data
Public Class Connect_to_Application
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        conn.Close()
        Me.Dispose()
        Frm_Connect.Show()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        On Error GoTo Err_Handler
        Dim Result As MsgBoxResult
        Dim sqlCmd As MySqlCommand
        Dim sParam As MySqlParameter
        Dim da As MySqlDataAdapter
        Dim ds As DataSet
        Dim flag As Boolean = False
        Dim ob As Object

        If Txt_Id.Text = "" Then
            MsgBox("Enter User Id", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ds = MyDataSet("SELECT LastPingged_At FROM users where Logged_In=1 and ucase(user_name)='" & MySqlHelper.EscapeString(UCase(Txt_Id.Text)) & "'", "users")
        If ds.Tables(0).Rows.Count > 0 Then
            If (Now.Subtract(ds.Tables(0).Rows(0)(0))).totalseconds > 120 Then
                sqlCmd = New MySqlCommand("update users set logged_in=0 where ucase(user_name)='" & MySqlHelper.EscapeString(UCase(Txt_Id.Text)) & "'", conn)
                sqlCmd.ExecuteScalar()
            End If
        End If
        sqlCmd = New MySqlCommand("SELECT * FROM users where if(MultiLogin=1,1=1,Logged_In=0)  and ucase(user_name)=?user_id and password=?password", conn)

        sParam = sqlCmd.Parameters.Add("?user_id", MySqlDbType.String) : sParam.Value = Txt_Id.Text
        sParam = sqlCmd.Parameters.Add("?password", MySqlDbType.String) : sParam.Value = AES_Encrypt(Txt_Password.Text, "YOUR_AES_KEY")


        ds = New DataSet
        da = New MySqlDataAdapter
        da.SelectCommand = sqlCmd
        da.Fill(ds, "users")

        If ds.Tables(0).Rows.Count > 0 Then
            If UCase(Txt_Id.Text) = UCase(ds.Tables(0).Rows(0)("user_name").ToString) And Txt_Password.Text = AES_Decrypt(ds.Tables(0).Rows(0)("password"), "YOUR_AES_KEY") Then
                Dim str As String
                str = AES_Decrypt(ds.Tables(0).Rows(0)("Valid_Upto"), ds.Tables(0).Rows(0)("user_name"))
                If str = "abcdefgh" Then
                    str = DateAdd(DateInterval.Day, 1, MySqlNow)
                Else
                    str = CDate(AES_Decrypt(ds.Tables(0).Rows(0)("Valid_Upto"), ds.Tables(0).Rows(0)("user_name")))
                End If
                Dim dss As DataSet
                dss = MyDataSet(("select now()"), "coa")
                If dss.Tables(0).Rows.Count > 0 Then
                    MySqlNow = dss.Tables(0).Rows(0)(0)
                End If
                If MySqlNow > str And Txt_Id.Text <> "admin" Then
                    MsgBox("Validty Expired", MsgBoxStyle.Information)
                    End
                End If

                If ds.Tables(0).Rows(0)("WorkingHours_Enabled") = 1 Then
                    Select Case MySqlNow.DayOfWeek
                        Case DayOfWeek.Friday
                            If ds.Tables(0).Rows(0)("Friday_Working") = 0 Then
                                MsgBox("Invalid working day", MsgBoxStyle.Critical) : End
                            End If
                        Case DayOfWeek.Monday
                            If ds.Tables(0).Rows(0)("Monday_Working") = 0 Then
                                MsgBox("Invalid working day", MsgBoxStyle.Critical) : End
                            End If
                        Case DayOfWeek.Saturday
                            If ds.Tables(0).Rows(0)("Saturday_Working") = 0 Then
                                MsgBox("Invalid working day", MsgBoxStyle.Critical) : End
                            End If
                        Case DayOfWeek.Sunday
                            If ds.Tables(0).Rows(0)("Sunday_Working") = 0 Then
                                MsgBox("Invalid working day", MsgBoxStyle.Critical) : End
                            End If
                        Case DayOfWeek.Thursday
                            If ds.Tables(0).Rows(0)("Thursday_Working") = 0 Then
                                MsgBox("Invalid working day", MsgBoxStyle.Critical) : End
                            End If
                        Case DayOfWeek.Tuesday
                            If ds.Tables(0).Rows(0)("Tuesday_Working") = 0 Then
                                MsgBox("Invalid working day", MsgBoxStyle.Critical) : End
                            End If
                        Case DayOfWeek.Wednesday
                            If ds.Tables(0).Rows(0)("Wednesday_Working") = 0 Then
                                MsgBox("Invalid working day", MsgBoxStyle.Critical) : End
                            End If
                    End Select

                    If MySqlNow.TimeOfDay < CType(ds.Tables(0).Rows(0)("WorkingHours_Start"), TimeSpan) Or MySqlNow.TimeOfDay > CType(ds.Tables(0).Rows(0)("WorkingHours_End"), TimeSpan) Then
                        MsgBox("Invalid working hours", MsgBoxStyle.Critical) : End
                    End If
                End If


                Panel1.Visible = False
                Panel2.Visible = True
                Dim X As New Padding
                X.Left = 230
                mdiMain.Padding = X
                mdiMain.TableLayoutPanel1.Visible = True
                mdiMain.TreeViewLeft_Setup()
                Me.Close() ' Ends the ShowDialog and enables the main window again (Hide leaves it disabled under Mono).

                sqlCmd = New MySqlCommand("select fiscalyear_id from fiscalyear where defa=1", conn)
                Global_FiscalYearId = IIf(TypeOf (sqlCmd.ExecuteScalar) Is DBNull, 0, sqlCmd.ExecuteScalar)
                sqlCmd = New MySqlCommand("select companies_id from companies where defa=1", conn)
                Global_CompanyId = IIf(TypeOf (sqlCmd.ExecuteScalar) Is DBNull, 0, sqlCmd.ExecuteScalar)
                sqlCmd = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                Global_FiscalYearStartingFrom = sqlCmd.ExecuteScalar
                sqlCmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                Global_FiscalYearStartingTo = sqlCmd.ExecuteScalar

                Dim ds12 As DataSet
                ds12 = MyDataSet(("select * from users where user_name='" & MySqlHelper.EscapeString(Txt_Id.Text) & "'"), "users")
                If ds12.Tables(0).Rows.Count > 0 Then
                    If (ds12.Tables(0).Rows(0)("message")) <> "" Then
                        MsgBox(ds12.Tables(0).Rows(0)("message"), MsgBoxStyle.Information)
                        ExecuteQuery("update users set message='' where user_name='" & MySqlHelper.EscapeString(Txt_Id.Text) & "'")
                    End If


                    CurrentUser_Id = ds12.Tables(0).Rows(0)("user_id")
                    mdiMain.Timer_UserPing_Tick(Me, e)

                    FiscalYear_id = ds12.Tables(0).Rows(0)("FiscalYear_id")
                    FiscalYear_Bounded = ds12.Tables(0).Rows(0)("FiscalYear_Bounded")
                    Company_Id = ds12.Tables(0).Rows(0)("Company_Id")
                    Company_Bounded = ds12.Tables(0).Rows(0)("Company_Bounded")
                    LetterHead_Id = ds12.Tables(0).Rows(0)("LetterHead_Id")
                    LetterHead_Bounded = ds12.Tables(0).Rows(0)("LetterHead_Bounded")
                    Location_Id = ds12.Tables(0).Rows(0)("Location_Id")
                    Location_Bounded = ds12.Tables(0).Rows(0)("Location_Bounded")
                    Rep_Id = ds12.Tables(0).Rows(0)("Rep_Id")
                    Rep_Bounded = ds12.Tables(0).Rows(0)("Rep_Bounded")
                    DeliveryRoute_Id = ds12.Tables(0).Rows(0)("DeliveryRoute_Id")
                    DeliveryRoute_Bounded = ds12.Tables(0).Rows(0)("DeliveryRoute_Bounded")
                    BackDateEntry_DaysAllowed = ds12.Tables(0).Rows(0)("BackDateEntry_DaysAllowed")
                    BackDateEntry_Allowed = ds12.Tables(0).Rows(0)("BackDateEntry_Allowed")
                    TimeServer_Name = ds12.Tables(0).Rows(0)("TimeServer_Name")

                    TimeServer_Bounded = ds12.Tables(0).Rows(0)("TimeServer_Bounded")
                    Middleman_Id = ds12.Tables(0).Rows(0)("Middleman_Id")
                    Middleman_Bounded = ds12.Tables(0).Rows(0)("Middleman_Bounded")
                    PaymentTerm_Id = ds12.Tables(0).Rows(0)("PaymentTerm_Id")
                    PaymentTerm_Bounded = ds12.Tables(0).Rows(0)("PaymentTerm_Bounded")
                    Currency_Id = ds12.Tables(0).Rows(0)("Currency_Id")
                    Currency_Bounded = ds12.Tables(0).Rows(0)("Currency_Bounded")

                    BackupEmailSending_Enabled = ds12.Tables(0).Rows(0)("BackupEmailSending_Enabled")
                    BackupEmailSending_Time = ds12.Tables(0).Rows(0)("BackupEmailSending_Time")
                    BackupEmailSending_GmailId = ds12.Tables(0).Rows(0)("BackupEmailSending_GmailId")
                    BackupEmailSending_GmailPassword = ds12.Tables(0).Rows(0)("BackupEmailSending_GmailPassword")
                    BackupEmailSending_SendToEmailAddress = ds12.Tables(0).Rows(0)("BackupEmailSending_SendToEmailAddress")

                    Cash_Id = ds12.Tables(0).Rows(0)("Cash_Id")
                    Cash_Bounded = ds12.Tables(0).Rows(0)("Cash_Bounded")
                    Bank_Id = ds12.Tables(0).Rows(0)("Bank_Id")
                    Bank_Bounded = ds12.Tables(0).Rows(0)("Bank_Bounded")
                    Deduction_Id = ds12.Tables(0).Rows(0)("Deduction_Id")
                    Deduction_Bounded = ds12.Tables(0).Rows(0)("Deduction_Bounded")
                    Global_BureauId = ds12.Tables(0).Rows(0)("Bureau_Id")
                    Global_ReporterId = ds12.Tables(0).Rows(0)("Reporter_Id")

                    BackupSendingMethod_Id = ds12.Tables(0).Rows(0)("BackupSendingMethod_Id")
                    BackupFtp_Path = ds12.Tables(0).Rows(0)("BackupFtp_Path")
                    BackupFtpUser_Id = ds12.Tables(0).Rows(0)("BackupFtpUser_Id")
                    BackupFtpPassword = ds12.Tables(0).Rows(0)("BackupFtpPassword")
                    BackupLocalFolderName = ds12.Tables(0).Rows(0)("BackupLocalFolderName")

                    tag_Visible_User = ds12.Tables(0).Rows(0)("tag_Visible_User")
                    Tag_Id = ds12.Tables(0).Rows(0)("tag_Id")
                    Consultant_Id = ds12.Tables(0).Rows(0)("Consultant_Id")
                    Consultant_Bounded = ds12.Tables(0).Rows(0)("Consultant_Bounded")

                    audituser_enabled = ds12.Tables(0).Rows(0)("audituser_enabled")


                    ds = MyDataSet("select * from companies where companies_id=" & Company_Id, "companies")
                    If ds.Tables(0).Rows.Count > 0 Then
                        GL_Included = ds.Tables(0).Rows(0)("GL_Included")
                        Inventory_Included = ds.Tables(0).Rows(0)("Inventory_Included")
                        Subscription_Included = ds.Tables(0).Rows(0)("Subscription_Included")
                        FinancialsTable_Name = ds.Tables(0).Rows(0)("FinancialsTable_Name")
                        StocksTable_Name = ds.Tables(0).Rows(0)("StocksTable_Name")

                        WA_api_TypeId = ds.Tables(0).Rows(0)("WA_api_TypeId")
                        WA_api_Param1 = ds.Tables(0).Rows(0)("WA_api_Param1")
                        WA_api_Param2 = ds.Tables(0).Rows(0)("WA_api_Param2")
                        companies_CellNo = ds.Tables(0).Rows(0)("companies_CellNo")

                    End If
                    sqlCmd_Units = New MySqlCommand("select * from units", conn)
                    da_Units.SelectCommand = sqlCmd_Units
                    ds_Units.Reset()
                    da_Units.Fill(ds_Units, "Units")

                    Log(0, "CONNECT", "SUCCESS: " & Frm_Connect.Txt_Server.Text & " -> " & Txt_Id.Text & " (" & CurrentUser_Id & ")")

                    Open_Voucher(ds12.Tables(0).Rows(0)("startupVouchertype_id"))

                    If ds12.Tables(0).Rows(0)("PingTime_Backup") > 0 Then
                        mdiMain.Timer_BackupPing.Interval = ds12.Tables(0).Rows(0)("PingTime_Backup")
                        mdiMain.Timer_BackupPing.Enabled = True
                    Else
                        mdiMain.Timer_BackupPing.Enabled = False
                    End If

                    If ds12.Tables(0).Rows(0)("PingTime_User") > 0 Then
                        mdiMain.Timer_UserPing.Interval = ds12.Tables(0).Rows(0)("PingTime_User")
                        mdiMain.Timer_UserPing.Enabled = True
                    Else
                        mdiMain.Timer_UserPing.Enabled = False
                    End If
                End If
            End If
        Else

            Log(0, "CONNECT", "UN-SUCCESS: " & Frm_Connect.Txt_Server.Text & " -> " & Txt_Id.Text)
            MessageBox.Show("Invalid Application Access Credentials")
        End If
        Exit Sub
Err_Handler:
        Result = MsgBox(Err.Description() & "(" & CStr(Err.Number) & ")" & vbCrLf & ob, MsgBoxStyle.RetryCancel)
        Select Case Result
            Case MsgBoxResult.Cancel
                Exit Sub
            Case MsgBoxResult.Retry
                Resume
        End Select
    End Sub

    Private Sub Connect_to_Application_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then 'Enter key is pressed
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub Connect_to_Application_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Txt_Id.Focus()
        Select Case Me.Text
            Case "Connect to Application"
                Cancel.Visible = True
                Me.ControlBox = True
            Case "Lock"
                Cancel.Visible = False
                Me.ControlBox = False
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
