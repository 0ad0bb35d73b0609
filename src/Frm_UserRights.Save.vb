' Writes the user record shown on the form to the MySQL users table, together with its module
' rights and rights detail, and then reloads the user list and resets the form. The shared
' AddorEdit mode and the name of the clicked toolbar button pick the path: insert a new user,
' insert a copy of the loaded user (add-like), or update the current user. Each path fills a
' two-row Fields array of column names and ready-made SQL literals and joins it into one statement
' text. The same array is then reused for the per-module rights rows. Both paths run on the shared
' open connection conn, and the caller must set AddorEdit before calling.
Imports DORNEMEX.Common
Imports MySql.Data.MySqlClient
Partial Public Class Frm_UserRights
    Inherits Form


    ''' <summary>
    ''' sender is read late-bound through its name, so it must be a control named Tb_Save or
    ''' Tb_AddLike for the owner and validity rules below to apply. User_name is written to
    ''' user_name only on the insert path; the update path reads Txt_UserName.Text instead.
    ''' </summary>
    Private Sub save_user(ByVal sender As Object, ByVal User_name As String)

        ' < Owner_Id and Valid_Upto Fields values as to be inserted into database when new record is inserted >
        If (Txt_UserId.Text = "" Or Txt_UserName.Text = "") Then
            MsgBox("Invalid User Name")
            Exit Sub
            ' < Check Company >
        ElseIf MyConvertToDecimal(SlcMultiCombo_Company.MyId) = 0 Then
            MsgBox("Invalid [Company] selected")
            Exit Sub
        ElseIf MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId) = 0 Then
            MsgBox("Invalid [Fiscal Year] selected")
            Exit Sub
        ElseIf Cmb_UserType.Text = "" Then
            MsgBox("Invalid [User Type] selected")
            Exit Sub
        End If
        ' Add-like always takes the insert path, whatever mode the form was in. Overwriting the
        ' shared mode is harmless because it is cleared at the end of this method.
        If sender.name = "Tb_AddLike" Then AddorEdit = "Add"
        ' Any other mode, such as an empty one, matches no case, writes nothing and still falls
        ' through to the form reset at the bottom.
        Select Case AddorEdit
            Case "Add", "Add Child" 'New Record Is Being saved
                ' The new id is written back into the text box so that the later layout copy and
                ' rights inserts use the same id. The rights inserts read the text box directly.
                Txt_UserId.Text = NextAvailableID("users", "user_id", "")
                ' Row 0 holds column names and row 1 holds SQL literal text. Numbers are left
                ' bare, and strings are escaped and wrapped in single quotes. The join loop reads
                ' slots 0 to 62, so each of those slots must be filled, or an empty entry would
                ' appear in the column or value list.
                Dim Fields(0 To 2, 0 To 63) As String
                Dim FieldsCount As Integer
                Fields(0, 0) = "user_id"
                Fields(1, 0) = MyConvertToDecimal(Txt_UserId.Text)
                Fields(0, 1) = "user_name"
                ' Uses the User_name argument, not the text box, so add-like can save under a name
                ' other than the one shown.
                Fields(1, 1) = "'" & MySqlHelper.EscapeString(User_name) & "'"
                Fields(0, 2) = "password"
                ' The same encrypted password is also stored in password_w further down, so both
                ' columns always change together.
                Fields(1, 2) = "'" & AES_Encrypt(Txt_Password.Text, "YOUR_AES_KEY") & "'"

                Fields(0, 3) = "FiscalYear_id"
                ' Each bounded setting follows one pattern. The id is stored only when its
                ' checkbox is checked, and 0 otherwise, while the paired _Bounded column gets the
                ' CheckState as a number. For example, checked with MyId 7 gives 7 and 1, and
                ' unchecked gives 0 and 0. IIf evaluates both branches, so MyConvertToDecimal runs
                ' even when the box is cleared.
                Fields(1, 3) = IIf(Chk_FiscalYear.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId), 0)
                Fields(0, 4) = "FiscalYear_Bounded"
                Fields(1, 4) = Chk_FiscalYear.CheckState

                Fields(0, 5) = "Company_Id"
                Fields(1, 5) = IIf(Chk_Company.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Company.MyId), 0)
                Fields(0, 6) = "Company_Bounded"
                Fields(1, 6) = Chk_Company.CheckState

                Fields(0, 7) = "LetterHead_Id"
                Fields(1, 7) = IIf(Chk_Letterhead.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Letterhead.MyId), 0)
                Fields(0, 8) = "LetterHead_Bounded"
                Fields(1, 8) = Chk_Letterhead.CheckState

                Fields(0, 9) = "Location_Id"
                Fields(1, 9) = IIf(Chk_Location.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                Fields(0, 10) = "Location_Bounded"
                Fields(1, 10) = Chk_Location.CheckState

                Fields(0, 11) = "Rep_Id"
                Fields(1, 11) = IIf(Chk_Rep.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Rep.MyId), 0)
                Fields(0, 12) = "Rep_Bounded"
                Fields(1, 12) = Chk_Rep.CheckState

                Fields(0, 13) = "BackDateEntry_DaysAllowed"
                ' The number of allowed back-dated days comes from a free-text box and is
                ' converted the same way as the combo ids.
                Fields(1, 13) = IIf(Chk_BackDateEntryAllowed.CheckState = CheckState.Checked, MyConvertToDecimal(Txt_BackDateEntryAllowedDays.Text), 0)
                Fields(0, 14) = "BackDateEntry_Allowed"
                Fields(1, 14) = Chk_BackDateEntryAllowed.CheckState

                Fields(0, 15) = "TimeServer_Name"
                ' The time server name is stored whatever its checkbox says; only its _Bounded
                ' flag follows the checkbox.
                Fields(1, 15) = "'" & MySqlHelper.EscapeString(Txt_TimeServer.Text) & "'"
                Fields(0, 16) = "TimeServer_Bounded"
                Fields(1, 16) = Chk_TimeServer.CheckState

                Fields(0, 17) = "Middleman_Id"
                Fields(1, 17) = IIf(Chk_Middleman.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Middleman.MyId), 0)
                Fields(0, 18) = "Middleman_Bounded"
                Fields(1, 18) = Chk_Middleman.CheckState

                Fields(0, 19) = "PaymentTerm_Id"
                Fields(1, 19) = IIf(Chk_PaymentTerms.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_PaymentTerms.MyId), 0)
                Fields(0, 20) = "PaymentTerm_Bounded"
                Fields(1, 20) = Chk_PaymentTerms.CheckState

                Fields(0, 21) = "Currency_Id"
                Fields(1, 21) = IIf(Chk_Currency.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Currency.MyId), 0)
                Fields(0, 22) = "Currency_Bounded"
                Fields(1, 22) = Chk_Currency.CheckState

                Fields(0, 23) = "BackupEmailSending_Enabled"
                Fields(1, 23) = Chk_SendBackupEmail.CheckState
                Fields(0, 24) = "BackupEmailSending_Time"
                ' The date picker value is formatted by MySqlDateTime and quoted as a string
                ' literal.
                Fields(1, 24) = "'" & MySqlDateTime(Dt_EmailSendingTime.Value) & "'"
                Fields(0, 25) = "BackupEmailSending_GmailId"
                Fields(1, 25) = "'" & MySqlHelper.EscapeString(Txt_GmailId.Text) & "'"
                Fields(0, 26) = "BackupEmailSending_GmailPassword"
                ' The backup mail password is encrypted with the same call and key as the login
                ' password.
                Fields(1, 26) = "'" & AES_Encrypt(Txt_GmailPassword.Text, "YOUR_AES_KEY") & "'"
                Fields(0, 27) = "BackupEmailSending_SendToEmailAddress"
                Fields(1, 27) = "'" & MySqlHelper.EscapeString(Txt_SendtoEmailAddress.Text) & "'"

                Fields(0, 28) = "Cash_Id"
                Fields(1, 28) = IIf(Chk_CashBook.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_CashBook.MyId), 0)
                Fields(0, 29) = "Cash_Bounded"
                Fields(1, 29) = Chk_CashBook.CheckState

                Fields(0, 30) = "Bank_Id"
                Fields(1, 30) = IIf(Chk_BankBook.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_BankBook.MyId), 0)
                Fields(0, 31) = "Bank_Bounded"
                Fields(1, 31) = Chk_BankBook.CheckState

                Fields(0, 32) = "Deduction_Id"
                Fields(1, 32) = IIf(Chk_DeductionBook.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_DeductionBook.MyId), 0)
                Fields(0, 33) = "Deduction_Bounded"
                Fields(1, 33) = Chk_DeductionBook.CheckState
                ' The owner depends on how the save started. A plain save of a new user makes the
                ' logged-in user the owner. Add Child takes the id from the selected tree node's
                ' name with its first character dropped, so a node named "U15" gives 15; a node
                ' must be selected or SelectedNode.Name fails. Add-like keeps the owner of the
                ' record that was loaded. Any other sender leaves 0.
                Dim OwnerUserId As Integer = 0
                If sender.name = "Tb_Save" And AddorEdit = "Add" Then
                    OwnerUserId = CurrentUser_Id
                ElseIf sender.name = "Tb_Save" And AddorEdit = "Add Child" Then
                    OwnerUserId = CInt(Mid((Tvw_COA.SelectedNode.Name), 2))
                ElseIf sender.name = "Tb_AddLike" Then
                    OwnerUserId = RecordOwner_UserId
                End If
                Fields(0, 34) = "Owner_Id"
                Fields(1, 34) = OwnerUserId
                Fields(0, 35) = "Bureau_Id"
                ' The bureau id comes from the combo's SelectedValue, unlike the other ids, which
                ' come from MyId.
                Fields(1, 35) = IIf(Chk_Bureau.CheckState = CheckState.Checked, MyConvertToDecimal(Cmb_Bureau.SelectedValue), 0)

                Fields(0, 36) = "Reporter_Id"
                Fields(1, 36) = IIf(Chk_Reporter.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Reporter.MyId), 0)
                ' Valid_Upto is encrypted with the user's own name as the key, so reading it back
                ' needs that name. A normal save uses the picker date. Add-like ignores the picker
                ' and sets the date to five days after today, keyed with the User_name argument.
                ' Any other sender stores an empty quoted string.
                Dim ValildUpto As String = ""
                If sender.name = "Tb_Save" And AddorEdit = "Add" Then
                    ValildUpto = AES_Encrypt(MySqlDateTime(Dt_ValildUpto.Value), Txt_UserName.Text)
                ElseIf sender.name = "Tb_Save" And AddorEdit = "Add Child" Then
                    ValildUpto = AES_Encrypt(MySqlDateTime(Dt_ValildUpto.Value), Txt_UserName.Text)
                ElseIf sender.name = "Tb_AddLike" Then
                    ValildUpto = AES_Encrypt(MySqlDateTime(DateAdd(DateInterval.Day, 5, Today)), User_name)
                End If
                Fields(0, 37) = "Valid_Upto"
                Fields(1, 37) = "'" & ValildUpto & "'"
                'Second/3rd Tab Fields added
                Fields(0, 38) = "startupVouchertype_id"
                ' The startup voucher type, chart-of-accounts id and tag id are stored without a
                ' bounding checkbox, so 0 is stored when nothing is selected.
                Fields(1, 38) = MyConvertToDecimal(SlcMultiCombo_StartupVouchertype.MyId)
                Fields(0, 39) = "user_type"
                ' The list position is stored one-based, so the first entry in the user type list
                ' is saved as 1.
                Fields(1, 39) = Cmb_UserType.SelectedIndex + 1
                Fields(0, 40) = "password_w"
                Fields(1, 40) = "'" & AES_Encrypt(Txt_Password.Text, "YOUR_AES_KEY") & "'"
                Fields(0, 41) = "MultiLogin"
                ' Unlike the _Bounded columns, these flags are reduced to plain 1 or 0, so an
                ' indeterminate checkbox is saved as 0.
                Fields(1, 41) = IIf(Chk_MultiLoginAllowed.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 42) = "message"
                Fields(1, 42) = "'" & MySqlHelper.EscapeString(Txt_Message.Text) & "'"
                Fields(0, 43) = "coa_id"
                Fields(1, 43) = MyConvertToDecimal(SlcMultiCombo_Coa.MyId)
                Fields(0, 44) = "tag_id"
                Fields(1, 44) = MyConvertToDecimal(SlcMultiCombo_Tag.MyId)
                Fields(0, 45) = "tag_Visible_User"
                Fields(1, 45) = IIf(Chk_Tag.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 46) = "FBR_POS_ID"
                Fields(1, 46) = "'" & MySqlHelper.EscapeString(Txt_FBRPOS_ID.Text) & "'"
                Fields(0, 47) = "FBR_POS_Code"
                Fields(1, 47) = "'" & MySqlHelper.EscapeString(Txt_FBRPOS_CODE.Text) & "'"

                Fields(0, 48) = "Consultant_Id"
                Fields(1, 48) = IIf(Chk_Consultant.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Consultant.MyId), 0)
                Fields(0, 49) = "Consultant_Bounded"
                Fields(1, 49) = Chk_Consultant.CheckState

                Fields(0, 50) = "audituser_enabled"
                Fields(1, 50) = Chk_AuditUser.CheckState

                Fields(0, 51) = "DeliveryRoute_Id"
                Fields(1, 51) = IIf(Chk_DeliveryRoutes.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_DeliveryRoutes.MyId), 0)
                Fields(0, 52) = "DeliveryRoute_Bounded"
                Fields(1, 52) = Chk_DeliveryRoutes.CheckState

                Fields(0, 53) = "WorkingHours_Enabled"
                Fields(1, 53) = Chk_WorkingHours.CheckState
                Fields(0, 54) = "WorkingHours_Start"
                Fields(1, 54) = "'" & MySqlDateTime(Dt_WorkingHoursStart.Value) & "'"
                Fields(0, 55) = "WorkingHours_End"
                Fields(1, 55) = "'" & MySqlDateTime(Dt_WorkingHoursEnd.Value) & "'"

                'Upate Working hours days working
                Fields(0, 56) = "Sunday_Working" : Fields(1, 56) = IIf(chk_DDsunday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 57) = "Monday_Working" : Fields(1, 57) = IIf(chk_DDMonday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 58) = "Tuesday_Working" : Fields(1, 58) = IIf(chk_DDTuesday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 59) = "Wednesday_Working" : Fields(1, 59) = IIf(chk_DDwednesday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 60) = "Thursday_Working" : Fields(1, 60) = IIf(chk_DDthursday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 61) = "Friday_Working" : Fields(1, 61) = IIf(chk_DDfri.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 62) = "Saturday_Working" : Fields(1, 62) = IIf(chk_DDsat.CheckState = CheckState.Checked, 1, 0)
                ' The separator is added only when the string already has content. With the first
                ' two slots, this gives "user_id,user_name" and "12,'name'", so the two lists stay
                ' aligned position by position.
                Dim FieldNames As String = ""
                Dim FieldValues As String = ""
                For FieldsCount = 0 To 62
                    FieldNames = FieldNames & IIf(FieldNames = "", "", ",") & Fields(0, FieldsCount)
                    FieldValues = FieldValues & IIf(FieldValues = "", "", ",") & Fields(1, FieldsCount)
                Next
                'Insert The Query
                Dim insert_user As New MySqlCommand("insert into users (" & FieldNames & ") values (" & FieldValues & ")", conn)
                ' Runs on the shared connection, which must already be open. The rows below depend
                ' on this user row existing first.
                insert_user.ExecuteNonQuery()
                'The new user's screens are laid out as those of the user adding it
                Dim insert_sizelocation As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) select @NewUser_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom` from vouchertype_sizelocation where User_Id=@User_Id", conn)
                insert_sizelocation.Parameters.AddWithValue("@NewUser_Id", MyConvertToDecimal(Txt_UserId.Text))
                insert_sizelocation.Parameters.AddWithValue("@User_Id", CurrentUser_Id)
                insert_sizelocation.ExecuteNonQuery()

                'Insert Rights on creating New user
                If ModuleDetail_visible = 1 Then
                    Dim R As Integer
                    ' In the rights grid, column 1 is the module id. Columns 3 up to the
                    ' second-to-last are access types, named by their header text, and the last
                    ' column holds the row's edit status. Each cell marked "X" becomes one rights
                    ' row.
                    For R = 0 To Grd_Rights.Rows.Count - 1
                        Dim C As Integer
                        For C = 3 To Grd_Rights.Columns.Count - 2
                            With Grd_Rights.Rows(R)
                                If .Cells(C).Value = "X" Then
                                    ' ReDim discards the users array and reuses the variable for
                                    ' the four-column rights insert; only slots 0 to 3 are read.
                                    ReDim Fields(0 To 2, 0 To 4)
                                    ' The next id is fetched for each cell, and that cell's insert
                                    ' runs before the next fetch, so each row gets a distinct id.
                                    Dim rightId As Integer = NextAvailableID("rights", "right_id", "")
                                    Fields(0, 0) = "right_id"
                                    Fields(1, 0) = rightId
                                    Fields(0, 1) = "user_id"
                                    Fields(1, 1) = Txt_UserId.Text
                                    Fields(0, 2) = "module_id"
                                    Fields(1, 2) = .Cells(1).Value
                                    ' The access type id is found by matching the column header
                                    ' text to accesstype_name, so the headers must match those
                                    ' names exactly.
                                    Dim accesscheck As New MySqlCommand("select accesstype_id from access_types where accesstype_name='" & Grd_Rights.Columns(C).HeaderText & "'", conn)


                                    Fields(0, 3) = "accesstype_id"
                                    Fields(1, 3) = accesscheck.ExecuteScalar
                                    ' Both strings still hold the users column list from above and
                                    ' must be cleared before they are rebuilt.
                                    FieldNames = ""
                                    FieldValues = ""

                                    For FieldsCount = 0 To 3
                                        FieldNames = FieldNames & IIf(FieldNames = "", "", ",") & Fields(0, FieldsCount)
                                        FieldValues = FieldValues & IIf(FieldValues = "", "", ",") & Fields(1, FieldsCount)
                                    Next
                                    Dim insert_userRight As New MySqlCommand("insert into rights (" & FieldNames & ") values (" & FieldValues & ")", conn)
                                    insert_userRight.ExecuteNonQuery()
                                End If
                            End With
                        Next
                    Next
                    'Insert Rights_Detail at the time of inserting new user

                    Dim R1 As Integer
                    ' Each rights detail grid row is copied as it stands, with its columns read by
                    ' name, except that user_id is replaced by the new user's id from the text
                    ' box.
                    For R1 = 0 To Grd_RightsDetail.Rows.Count - 1
                        With Grd_RightsDetail.Rows(R1)
                            ReDim Fields(0 To 2, 0 To 4)
                            Fields(0, 0) = "module_id"
                            Fields(1, 0) = .Cells("module_id").Value
                            Fields(0, 1) = "user_id"
                            Fields(1, 1) = Txt_UserId.Text
                            Fields(0, 2) = "accesstype_id"
                            Fields(1, 2) = .Cells("accesstype_id").Value
                            Fields(0, 3) = "Value"
                            Fields(1, 3) = .Cells("Value").Value
                            FieldNames = ""
                            FieldValues = ""

                            For FieldsCount = 0 To 3
                                FieldNames = FieldNames & IIf(FieldNames = "", "", ",") & Fields(0, FieldsCount)
                                FieldValues = FieldValues & IIf(FieldValues = "", "", ",") & Fields(1, FieldsCount)
                            Next
                            Dim insert_userRightdetail As New MySqlCommand("insert into rights_detail (" & FieldNames & ") values (" & FieldValues & ")", conn)
                            insert_userRightdetail.ExecuteNonQuery()

                        End With
                    Next
                End If
                'and Filling the Dataset
                ds_user.Reset()
                da_user.SelectCommand = sqlCmd_user
                da_user.Fill(ds_user, "users")
                ' Moves the form's row cursor to the last row of the reloaded table.
                RowPosition = ds_user.Tables(0).Rows.Count - 1


            ' The update path writes the same 63 columns as the insert, but in a different slot
            ' order. Owner_Id moves to slot 44 and keeps the loaded record's owner, and Valid_Upto
            ' sits at 36. Password and Valid_Upto are encrypted again from the text box and picker
            ' on every edit, so the password box must hold the plain password.
            Case "Edit"
                Dim Fields(0 To 2, 0 To 63) As String
                Dim FieldsCount As Integer
                Fields(0, 0) = "user_id"
                Fields(1, 0) = MyConvertToDecimal(Txt_UserId.Text)
                Fields(0, 1) = "user_name"
                Fields(1, 1) = "'" & MySqlHelper.EscapeString(Txt_UserName.Text) & "'"

                Fields(0, 2) = "password"
                Fields(1, 2) = "'" & AES_Encrypt(Txt_Password.Text, "YOUR_AES_KEY") & "'"

                Fields(0, 3) = "FiscalYear_id"
                Fields(1, 3) = IIf(Chk_FiscalYear.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId), 0)
                Fields(0, 4) = "FiscalYear_Bounded"
                Fields(1, 4) = Chk_FiscalYear.CheckState

                Fields(0, 5) = "Company_Id"
                Fields(1, 5) = IIf(Chk_Company.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Company.MyId), 0)
                Fields(0, 6) = "Company_Bounded"
                Fields(1, 6) = Chk_Company.CheckState

                Fields(0, 7) = "LetterHead_Id"
                Fields(1, 7) = IIf(Chk_Letterhead.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Letterhead.MyId), 0)
                Fields(0, 8) = "LetterHead_Bounded"
                Fields(1, 8) = Chk_Letterhead.CheckState

                Fields(0, 9) = "Location_Id"
                Fields(1, 9) = IIf(Chk_Location.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
                Fields(0, 10) = "Location_Bounded"
                Fields(1, 10) = Chk_Location.CheckState

                Fields(0, 11) = "Rep_Id"
                Fields(1, 11) = IIf(Chk_Rep.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Rep.MyId), 0)
                Fields(0, 12) = "Rep_Bounded"
                Fields(1, 12) = Chk_Rep.CheckState

                Fields(0, 13) = "BackDateEntry_DaysAllowed"
                Fields(1, 13) = IIf(Chk_BackDateEntryAllowed.CheckState = CheckState.Checked, MyConvertToDecimal(Txt_BackDateEntryAllowedDays.Text), 0)
                Fields(0, 14) = "BackDateEntry_Allowed"
                Fields(1, 14) = Chk_BackDateEntryAllowed.CheckState

                Fields(0, 15) = "TimeServer_Name"
                Fields(1, 15) = "'" & MySqlHelper.EscapeString(Txt_TimeServer.Text) & "'"
                Fields(0, 16) = "TimeServer_Bounded"
                Fields(1, 16) = Chk_TimeServer.CheckState

                Fields(0, 17) = "Middleman_Id"
                Fields(1, 17) = IIf(Chk_Middleman.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Middleman.MyId), 0)
                Fields(0, 18) = "Middleman_Bounded"
                Fields(1, 18) = Chk_Middleman.CheckState

                Fields(0, 19) = "PaymentTerm_Id"
                Fields(1, 19) = IIf(Chk_PaymentTerms.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_PaymentTerms.MyId), 0)
                Fields(0, 20) = "PaymentTerm_Bounded"
                Fields(1, 20) = Chk_PaymentTerms.CheckState

                Fields(0, 21) = "Currency_Id"
                Fields(1, 21) = IIf(Chk_Currency.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Currency.MyId), 0)
                Fields(0, 22) = "Currency_Bounded"
                Fields(1, 22) = Chk_Currency.CheckState

                Fields(0, 23) = "BackupEmailSending_Enabled"
                Fields(1, 23) = Chk_SendBackupEmail.CheckState
                Fields(0, 24) = "BackupEmailSending_Time"
                Fields(1, 24) = "'" & MySqlDateTime(Dt_EmailSendingTime.Value) & "'"
                Fields(0, 25) = "BackupEmailSending_GmailId"
                Fields(1, 25) = "'" & MySqlHelper.EscapeString(Txt_GmailId.Text) & "'"
                Fields(0, 26) = "BackupEmailSending_GmailPassword"
                Fields(1, 26) = "'" & AES_Encrypt(Txt_GmailPassword.Text, "YOUR_AES_KEY") & "'"
                Fields(0, 27) = "BackupEmailSending_SendToEmailAddress"
                Fields(1, 27) = "'" & MySqlHelper.EscapeString(Txt_SendtoEmailAddress.Text) & "'"

                Fields(0, 28) = "Cash_Id"
                Fields(1, 28) = IIf(Chk_CashBook.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_CashBook.MyId), 0)
                Fields(0, 29) = "Cash_Bounded"
                Fields(1, 29) = Chk_CashBook.CheckState

                Fields(0, 30) = "Bank_Id"
                Fields(1, 30) = IIf(Chk_BankBook.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_BankBook.MyId), 0)
                Fields(0, 31) = "Bank_Bounded"
                Fields(1, 31) = Chk_BankBook.CheckState

                Fields(0, 32) = "Deduction_Id"
                Fields(1, 32) = IIf(Chk_DeductionBook.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_DeductionBook.MyId), 0)
                Fields(0, 33) = "Deduction_Bounded"
                Fields(1, 33) = Chk_DeductionBook.CheckState

                Fields(0, 34) = "Bureau_Id"
                Fields(1, 34) = IIf(Chk_Bureau.CheckState = CheckState.Checked, MyConvertToDecimal(Cmb_Bureau.SelectedValue), 0)

                Fields(0, 35) = "Reporter_Id"
                Fields(1, 35) = IIf(Chk_Reporter.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Reporter.MyId), 0)

                Fields(0, 36) = "Valid_Upto"
                ' Re-encrypting with the current text box name keeps the stored value readable
                ' after the user is renamed.
                Fields(1, 36) = "'" & AES_Encrypt(MySqlDateTime(Dt_ValildUpto.Value), Txt_UserName.Text) & "'"
                'Second/3rd Tab Fields added
                Fields(0, 37) = "startupVouchertype_id"
                Fields(1, 37) = MyConvertToDecimal(SlcMultiCombo_StartupVouchertype.MyId)
                Fields(0, 38) = "user_type"
                Fields(1, 38) = Cmb_UserType.SelectedIndex + 1
                Fields(0, 39) = "password_w"
                Fields(1, 39) = "'" & AES_Encrypt(Txt_Password.Text, "YOUR_AES_KEY") & "'"
                Fields(0, 40) = "MultiLogin"
                Fields(1, 40) = IIf(Chk_MultiLoginAllowed.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 41) = "message"
                Fields(1, 41) = "'" & MySqlHelper.EscapeString(Txt_Message.Text) & "'"
                Fields(0, 42) = "coa_id"
                Fields(1, 42) = MyConvertToDecimal(SlcMultiCombo_Coa.MyId)
                Fields(0, 43) = "tag_id"
                Fields(1, 43) = MyConvertToDecimal(SlcMultiCombo_Tag.MyId)
                Fields(0, 44) = "Owner_Id"
                Fields(1, 44) = RecordOwner_UserId
                Fields(0, 45) = "tag_Visible_User"
                Fields(1, 45) = IIf(Chk_Tag.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 46) = "FBR_POS_ID"
                Fields(1, 46) = "'" & MySqlHelper.EscapeString(Txt_FBRPOS_ID.Text) & "'"
                Fields(0, 47) = "FBR_POS_Code"
                Fields(1, 47) = "'" & MySqlHelper.EscapeString(Txt_FBRPOS_CODE.Text) & "'"
                Fields(0, 48) = "Consultant_Id"
                Fields(1, 48) = IIf(Chk_Consultant.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_Consultant.MyId), 0)
                Fields(0, 49) = "Consultant_Bounded"
                Fields(1, 49) = Chk_Consultant.CheckState

                Fields(0, 50) = "audituser_enabled"
                Fields(1, 50) = Chk_AuditUser.CheckState

                Fields(0, 51) = "DeliveryRoute_Id"
                Fields(1, 51) = IIf(Chk_DeliveryRoutes.CheckState = CheckState.Checked, MyConvertToDecimal(SlcMultiCombo_DeliveryRoutes.MyId), 0)
                Fields(0, 52) = "DeliveryRoute_Bounded"
                Fields(1, 52) = Chk_DeliveryRoutes.CheckState

                Fields(0, 53) = "WorkingHours_Enabled"
                Fields(1, 53) = Chk_WorkingHours.CheckState
                Fields(0, 54) = "WorkingHours_Start"
                Fields(1, 54) = "'" & MySqlDateTime(Dt_WorkingHoursStart.Value) & "'"
                Fields(0, 55) = "WorkingHours_End"
                Fields(1, 55) = "'" & MySqlDateTime(Dt_WorkingHoursEnd.Value) & "'"

                'Upate Working hours days working
                Fields(0, 56) = "Sunday_Working" : Fields(1, 56) = IIf(chk_DDsunday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 57) = "Monday_Working" : Fields(1, 57) = IIf(chk_DDMonday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 58) = "Tuesday_Working" : Fields(1, 58) = IIf(chk_DDTuesday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 59) = "Wednesday_Working" : Fields(1, 59) = IIf(chk_DDwednesday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 60) = "Thursday_Working" : Fields(1, 60) = IIf(chk_DDthursday.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 61) = "Friday_Working" : Fields(1, 61) = IIf(chk_DDfri.CheckState = CheckState.Checked, 1, 0)
                Fields(0, 62) = "Saturday_Working" : Fields(1, 62) = IIf(chk_DDsat.CheckState = CheckState.Checked, 1, 0)
                ' Builds pairs such as "user_id=12,user_name='name'", separated by commas. user_id
                ' is set to the same value the WHERE clause matches on.
                Dim TextToWrite As String = ""
                For FieldsCount = 0 To 62
                    TextToWrite = TextToWrite & IIf(TextToWrite = "", "", ",") & Fields(0, FieldsCount) & "=" & Fields(1, FieldsCount)
                Next
                ' Updates exactly the row whose id is in the text box; if no row has that id,
                ' nothing changes.
                Dim edit_user As New MySqlCommand("update users set " & TextToWrite & " where user_id=" & MyConvertToDecimal(Txt_UserId.Text), conn)
                edit_user.ExecuteNonQuery()

                'Update Rights of the user

                If ModuleDetail_visible = 1 Then
                    Dim R As Integer
                    For R = 0 To Grd_Rights.Rows.Count - 1
                        ' The status in the last column decides the action. Original rows are
                        ' skipped. Inserted rows add one rights row per "X" cell. Edited rows
                        ' replace the module's rights. Deleted rows remove every rights row of
                        ' this user for that module.
                        Select Case Grd_Rights.Rows(R).Cells(Grd_Rights.ColumnCount - 1).Value
                            Case Detail_EditStatus.Original
                            Case Detail_EditStatus.Inserted
                                Dim C As Integer
                                For C = 3 To Grd_Rights.Columns.Count - 2
                                    If Grd_Rights.Rows(R).Cells(C).Value = "X" Then
                                        ReDim Fields(0 To 2, 0 To 4)
                                        Dim rightId As Integer = NextAvailableID("rights", "right_id", "")
                                        Fields(0, 0) = "right_id"
                                        Fields(1, 0) = rightId
                                        Fields(0, 1) = "user_id"
                                        Fields(1, 1) = Txt_UserId.Text
                                        Fields(0, 2) = "module_id"
                                        Fields(1, 2) = Grd_Rights.Rows(R).Cells(1).Value
                                        Dim accesscheck As New MySqlCommand("select accesstype_id from access_types where accesstype_name='" & Grd_Rights.Columns(C).HeaderText & "'", conn)


                                        Fields(0, 3) = "accesstype_id"
                                        Fields(1, 3) = accesscheck.ExecuteScalar
                                        Dim FieldNames As String = ""
                                        Dim FieldValues As String = ""

                                        For FieldsCount = 0 To 3
                                            FieldNames = FieldNames & IIf(FieldNames = "", "", ",") & Fields(0, FieldsCount)
                                            FieldValues = FieldValues & IIf(FieldValues = "", "", ",") & Fields(1, FieldsCount)
                                        Next
                                        Dim insert_userRight As New MySqlCommand("insert into rights (" & FieldNames & ") values (" & FieldValues & ")", conn)
                                        insert_userRight.ExecuteNonQuery()
                                    End If
                                Next
                            Case Detail_EditStatus.Edited
                                'Update the Query
                                Dim readmodule As New MySqlCommand("select module_id from rights where right_id=" & Grd_Rights.Rows(R).Cells(0).Value, conn)
                                Dim removerights As New MySqlCommand("delete from rights where user_id=" & Txt_UserId.Text & " and module_id=" & MyConvertToDecimal(readmodule.ExecuteScalar()), conn)
                                removerights.ExecuteNonQuery()
                                Dim C As Integer
                                For C = 3 To Grd_Rights.Columns.Count - 2
                                    If Grd_Rights.Rows(R).Cells(C).Value = "X" Then
                                        ReDim Fields(0 To 2, 0 To 4)
                                        Dim rightId As Integer = NextAvailableID("rights", "right_id", "")
                                        Fields(0, 0) = "right_id"
                                        Fields(1, 0) = rightId
                                        Fields(0, 1) = "user_id"
                                        Fields(1, 1) = Txt_UserId.Text
                                        Fields(0, 2) = "module_id"
                                        Fields(1, 2) = Grd_Rights.Rows(R).Cells(1).Value
                                        Dim accesscheck As New MySqlCommand("select accesstype_id from access_types where accesstype_name='" & Grd_Rights.Columns(C).HeaderText & "'", conn)


                                        Fields(0, 3) = "accesstype_id"
                                        Fields(1, 3) = accesscheck.ExecuteScalar
                                        Dim FieldNames As String = ""
                                        Dim FieldValues As String = ""
                                        For FieldsCount = 0 To 3
                                            FieldNames = FieldNames & IIf(FieldNames = "", "", ",") & Fields(0, FieldsCount)
                                            FieldValues = FieldValues & IIf(FieldValues = "", "", ",") & Fields(1, FieldsCount)
                                        Next
                                        Dim insert_userRight As New MySqlCommand("insert into rights (" & FieldNames & ") values (" & FieldValues & ")", conn)
                                        insert_userRight.ExecuteNonQuery()
                                    End If
                                Next
                            Case Detail_EditStatus.Deleted
                                ' Deletion is keyed on the module id in column 1, not the right
                                ' id, so every access type of the module goes.
                                Dim deleteRightDetail As New MySqlCommand("delete from rights where user_id=" & Txt_UserId.Text & " and module_id=" & Grd_Rights.Rows(R).Cells(1).Value, conn)
                                deleteRightDetail.ExecuteNonQuery()
                        End Select
                    Next
                    'Replace Rights_Detail of the user
                    ExecuteQuery("delete from rights_detail where user_id=" & Txt_UserId.Text)

                    Dim R1 As Integer
                    For R1 = 0 To Grd_RightsDetail.Rows.Count - 1
                        With Grd_RightsDetail.Rows(R1)
                            ReDim Fields(0 To 2, 0 To 4)
                            Fields(0, 0) = "module_id"
                            Fields(1, 0) = .Cells("module_id").Value
                            Fields(0, 1) = "user_id"
                            Fields(1, 1) = .Cells("user_id").Value
                            Fields(0, 2) = "accesstype_id"
                            Fields(1, 2) = .Cells("accesstype_id").Value
                            Fields(0, 3) = "Value"
                            Fields(1, 3) = .Cells("Value").Value
                            Dim FieldNames As String = ""
                            Dim FieldValues As String = ""

                            For FieldsCount = 0 To 3
                                FieldNames = FieldNames & IIf(FieldNames = "", "", ",") & Fields(0, FieldsCount)
                                FieldValues = FieldValues & IIf(FieldValues = "", "", ",") & Fields(1, FieldsCount)
                            Next
                            Dim insert_userRightdetail As New MySqlCommand("insert into rights_detail (" & FieldNames & ") values (" & FieldValues & ")", conn)
                            insert_userRightdetail.ExecuteNonQuery()

                        End With
                    Next
                End If

                ' The user list is reloaded so it shows the edited values. RowPosition is left as
                ' it was, so the cursor stays on the same row position.
                ds_user.Reset()
                da_user.SelectCommand = sqlCmd_user
                da_user.Fill(ds_user, "users")
                'End of Users Query
        End Select
        ' Whatever path ran, the form is cleared and locked, and the mode is reset, so the next
        ' save needs a fresh Add or Edit.
        Blank_All()
        SetRecordStatus("lock")
        AddorEdit = ""
    End Sub

End Class
