' Writes one employee record from this form to MySQL: the master row goes to employees_m, and the
' qualification, experience and resignation grids go to employee_qualifications,
' employee_experience and employee_resignation. The form-level AddorEdit string picks the path. In
' the Add path a new key is fetched, the master row is inserted, and each grid is sent as one
' multi-row INSERT. In the Edit path the master row is updated in place, and each grid row is then
' reconciled by its Edit_Status cell and its "Trans #" key. All SQL is built as plain text with
' the values already quoted, and each statement runs on the shared conn as soon as its text is
' ready, in the order written.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Employees
    Inherits System.Windows.Forms.Form

#Region "Save"
    '#FORM-LINE 7
    Private Sub save_saletax(ByVal e As System.EventArgs)

        ' save_saletax does the whole save; e is only passed on to Tb_Refresh_Click. This guard
        ' returns with no message when Txt_Id is empty or Txt_DisplayId is not a non-zero number,
        ' so both "0" and "abc" exit here. VB's Or evaluates every operand, so Val runs even after
        ' IsNumeric has failed; Val gives 0 for non-numeric text and does not throw. In Add mode
        ' Txt_Id must already hold some text to get past this line, even though the Add branch
        ' replaces it.
        If Txt_Id.Text = "" Or Not IsNumeric(Txt_DisplayId.Text) Or Val(Txt_DisplayId.Text) = 0 Then Exit Sub

        '#EDIT
        If Txt_FirstName.Text = "" Or Cmb_Salutation.Text = "" Then
            ' Only the first name and the salutation are required; any other empty box is saved as
            ' an empty quoted string. When either one is blank nothing is written and AddorEdit is
            ' left unchanged, so the user can correct the form and save again.
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
        Else
            ' Only "Add" and "Edit" do any work. Any other value, including the "" left behind by
            ' a finished save, goes straight to the focus call at the end.
            Select Case AddorEdit
                Case "Add"
                    ' The new key replaces whatever Txt_Id held. It is then read as the master
                    ' Employee_id and as the Employee_Id of every detail row below, so the master
                    ' row and its detail rows share it.
                    Txt_Id.Text = NextAvailableID("employees_m", "Employee_id", "")
                    ' This call runs before the Display_Id entry reads Txt_DisplayId, so any value
                    ' it places in that box is the one that gets inserted.
                    NextAvailableDisplayId()

                    '#INSERT
                    Dim ins_command As String = ""
                    Dim ins_fields As String = ""
                    ' ins_param is a String table with a first dimension of 0 to 2. Slot 0 of each
                    ' column holds the database column name and slot 1 holds the SQL literal
                    ' exactly as it will be spliced in; slot 2 is never written. ins_param_seq
                    ' counts the filled columns and is also the next index to write.
                    Dim ins_param(,) As String = {}
                    Dim ins_param_seq As Integer = 0

                    '#INSERT-PARAM
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' Me.Tag is spliced without quotes, so it must hold text that MySQL reads as a
                    ' number.
                    ins_param(0, ins_param_seq) = "VoucherType_Id" : ins_param(1, ins_param_seq) = Me.Tag : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "Employee_id" : ins_param(1, ins_param_seq) = Txt_Id.Text : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' CurrentUser_Id is spliced unquoted, like the Tag, the combo SelectedValue
                    ' entries and the address types. Only text entries and dates are wrapped in
                    ' single quotes.
                    ins_param(0, ins_param_seq) = "Owner_Id" : ins_param(1, ins_param_seq) = CurrentUser_Id : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "Display_Id" : ins_param(1, ins_param_seq) = Txt_DisplayId.Text : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' Each text value goes through two steps. Single quotes become backticks, and
                    ' MySqlHelper.EscapeString then escapes what remains; the result is wrapped in
                    ' single quotes. If(..., "") substitutes an empty string when Replace yields
                    ' Nothing. Example: O'Neil is stored as 'O`Neil'.
                    ins_param(0, ins_param_seq) = "Salutation" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Cmb_Salutation.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' SelectedValue is an Object. Assigning it to the String slot converts it to
                    ' text, which is then spliced unquoted.
                    ins_param(0, ins_param_seq) = "Company_Id" : ins_param(1, ins_param_seq) = Cmb_Company.SelectedValue : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "FiscalYear_Id" : ins_param(1, ins_param_seq) = Cmb_FiscalYear.SelectedValue : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' OldId is stored as quoted text even when it looks numeric, so leading zeros
                    ' in the box are kept.
                    ins_param(0, ins_param_seq) = "OldId" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_OldId.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "FirstName" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_FirstName.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "SecondName" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_SecondName.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' The picker value is formatted by MySqlDateTime and the result is quoted, so
                    ' the column receives a date string literal.
                    ins_param(0, ins_param_seq) = "DOB" : ins_param(1, ins_param_seq) = "'" & MySqlDateTime(Dt_DOB.Value) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' Gender is taken from SelectedValue rather than from the visible text, so the
                    ' stored value is whatever the combo's value member provides.
                    ins_param(0, ins_param_seq) = "Gender" : ins_param(1, ins_param_seq) = Cmb_Gender.SelectedValue : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "PersonalEmailAddress" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_PersonalEmailAddress.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "PersonalMobilePhone" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_PersonalMobilePhone.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "EmergencyContact" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_EmergencyContact.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "EmergencyContactRelation" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_EmergencyContactRelation.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' The address type is stored as a 1-based position in the combo list. The
                    ' third item (index 2) stores 3, and no selection (index -1) stores 0.
                    ins_param(0, ins_param_seq) = "PermanentAddress_Type" : ins_param(1, ins_param_seq) = Cmb_PermanentAddress_Type.SelectedIndex + 1 : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "PermanentAddress" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_PermanentAddress.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "CurrentAddress_Type" : ins_param(1, ins_param_seq) = Cmb_CurrentAddress_Type.SelectedIndex + 1 : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "CurrentAddress" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_CurrentAddress.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ' BloodGroup is read from the combo's Text, not from SelectedValue, so typed
                    ' text is saved exactly as shown.
                    ins_param(0, ins_param_seq) = "BloodGroup" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Cmb_BloodGroup.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "NTN_No" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_NTN_No.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    ReDim Preserve ins_param(2, ins_param_seq)
                    ins_param(0, ins_param_seq) = "CNIC_No" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_CNIC_No.Text, "'", "`"), "")) & "'" : ins_param_seq += 1
                    '#END-INSERT-PARAM

                    Dim ins_param_value As String = "("
                    ' Joins the slot-1 literals in order into one parenthesised tuple. The comma
                    ' is skipped only while the string is still exactly "(". Example: values 7,
                    ' 'Ali' and 3 give "(7,'Ali',3)".
                    For i As Integer = 0 To ins_param_seq - 1
                        ins_param_value &= IIf(ins_param_value = "(", "", ",") & ins_param(1, i)
                    Next
                    ins_param_value &= ")"
                    ' ins_command collects comma-separated tuples so that several rows can share
                    ' one INSERT. For the master it holds just this one tuple.
                    ins_command &= IIf(ins_command = "", "", ",") & ins_param_value

                    ' For the master this check always passes because a tuple was just added. The
                    ' same shape is reused for the grids, where an empty grid leaves ins_command
                    ' empty.
                    If Len(ins_command) > 0 Then
                        For i As Integer = 0 To ins_param_seq - 1
                            ' Column names are read from slot 0 in the same index order as the
                            ' values, which keeps each value under its own column.
                            ins_fields &= IIf(ins_fields = "", "", ",") & ins_param(0, i)
                        Next
                        ' The text reads "insert into employees_m (VoucherType_Id,Employee_id,...)
                        ' values (...)" with 23 columns. Adding or removing a parameter pair above
                        ' changes both lists together.
                        Dim insert_Command As New MySqlCommand("insert into employees_m (" & ins_fields & ") values " & ins_command, conn)
                        ' The master row is written before any detail row, so the detail inserts
                        ' below carry an Employee_id that has just been stored.
                        insert_Command.ExecuteNonQuery()
                    End If
                    '#END-INSERT
                    ins_command = ""
                    ' Clears the builders before the qualification grid. Each row below starts
                    ' writing again at index 0, and ReDim Preserve trims the table to that row's
                    ' count.
                    ins_fields = ""
                    ins_param.Initialize()
                    ins_param_seq = 0
                    ' In the Add path every grid row is inserted, one tuple per row, with no
                    ' Edit_Status check.
                    For i As Integer = 0 To Grd_Qualification.Rows.Count - 1
                        ' Restarting the counter at 0 makes the first ReDim Preserve shrink the
                        ' table to one column. Each row therefore rebuilds the table, and after
                        ' the loop it holds only the last row's entries.
                        ins_param_seq = 0
                        With Grd_Qualification.Rows(i)
                            '#INSERT-PARAM
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Employee_Id" : ins_param(1, ins_param_seq) = Txt_Id.Text : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' Appending "" makes the cell Value concatenate as text before
                            ' escaping. Unlike the master text boxes, quotes in grid cells are not
                            ' turned into backticks first and are left to EscapeString.
                            ins_param(0, ins_param_seq) = "SchoolUniversity" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("School/University").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Qualification" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Qualification").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' The level id is spliced unquoted, so the cell must hold a numeric
                            ' key.
                            ins_param(0, ins_param_seq) = "QualificationLevel_Id" : ins_param(1, ins_param_seq) = .Cells("QualificationLevel_Id").Value : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' The year of passing is read from the YearOfPassing_Date cell and
                            ' sent as a formatted, quoted date.
                            ins_param(0, ins_param_seq) = "YearOfPassing" : ins_param(1, ins_param_seq) = "'" & MySqlDateTime(.Cells("YearOfPassing_Date").Value) & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Class" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Class").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Percentage" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Percentage").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "SubjectsMajorOptional" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Subjects Major/Optional").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' seq_id records the row's 1-based grid position, so the first row
                            ' gets 1. The Edit path rewrites it the same way, which keeps stored
                            ' order equal to grid order.
                            ins_param(0, ins_param_seq) = "seq_id" : ins_param(1, ins_param_seq) = i + 1 : ins_param_seq += 1
                            '#END-INSERT-PARAM
                            ins_param_value = "("
                            For i2 As Integer = 0 To ins_param_seq - 1
                                ins_param_value &= IIf(ins_param_value = "(", "", ",") & ins_param(1, i2)
                            Next
                            ins_param_value &= ")"
                            ' For two rows ins_command becomes
                            ' "(12,'UniA','BSc',...,1),(12,'UniB','MSc',...,2)", and one statement
                            ' inserts both.
                            ins_command &= IIf(ins_command = "", "", ",") & ins_param_value
                        End With
                    Next

                    ' Skipped when the grid has no rows, so no INSERT is built with an empty
                    ' VALUES list.
                    If Len(ins_command) > 0 Then
                        ' Uses the ins_param_seq left by the last row, which is 9 here. That
                        ' matches every row's column count because each row writes the same names
                        ' in the same order.
                        For i As Integer = 0 To ins_param_seq - 1
                            ins_fields &= IIf(ins_fields = "", "", ",") & ins_param(0, i)
                        Next
                        ' One multi-row INSERT covers the whole grid. For an empty grid no
                        ' statement is sent.
                        Dim insert_Command As New MySqlCommand("insert into employee_qualifications (" & ins_fields & ") values " & ins_command, conn)
                        insert_Command.ExecuteNonQuery()
                    End If

                    ins_command = ""
                    ins_fields = ""
                    ins_param.Initialize()
                    ins_param_seq = 0
                    ' The same pattern applied to the experience grid, with 8 columns per row
                    ' ending in seq_id.
                    For i As Integer = 0 To Grd_Experience.Rows.Count - 1
                        ins_param_seq = 0
                        With Grd_Experience.Rows(i)
                            '#INSERT-PARAM
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Employee_Id" : ins_param(1, ins_param_seq) = Txt_Id.Text : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "CompanyName" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Company Name").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Designation" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Designation").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' Salary, like ExperienceInYears, is sent as quoted text, so MySQL
                            ' converts it to the column's type when storing it.
                            ins_param(0, ins_param_seq) = "Salary" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Salary").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Address" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Address").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Contact" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Contact").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "ExperienceInYears" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Experience (Years)").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' seq_id is again the 1-based grid position.
                            ins_param(0, ins_param_seq) = "seq_id" : ins_param(1, ins_param_seq) = i + 1 : ins_param_seq += 1
                            '#END-INSERT-PARAM
                            ins_param_value = "("
                            For i2 As Integer = 0 To ins_param_seq - 1
                                ins_param_value &= IIf(ins_param_value = "(", "", ",") & ins_param(1, i2)
                            Next
                            ins_param_value &= ")"
                            ins_command &= IIf(ins_command = "", "", ",") & ins_param_value
                        End With
                    Next

                    If Len(ins_command) > 0 Then
                        ' ins_param_seq is 8 after the last experience row, matching the 8 names
                        ' written per row.
                        For i As Integer = 0 To ins_param_seq - 1
                            ins_fields &= IIf(ins_fields = "", "", ",") & ins_param(0, i)
                        Next
                        Dim insert_Command As New MySqlCommand("insert into employee_experience (" & ins_fields & ") values " & ins_command, conn)
                        insert_Command.ExecuteNonQuery()
                    End If
                    '#END-INSERT

                    ins_command = ""
                    ins_fields = ""
                    ins_param.Initialize()
                    ins_param_seq = 0
                    ' The same pattern applied to the resignation grid, with 10 columns per row.
                    For i As Integer = 0 To Grd_Resignation.Rows.Count - 1
                        ins_param_seq = 0
                        With Grd_Resignation.Rows(i)
                            '#INSERT-PARAM
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Employee_Id" : ins_param(1, ins_param_seq) = Txt_Id.Text : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' The date cells pass through MySqlDateTime and are quoted, the same
                            ' way as the master DOB.
                            ins_param(0, ins_param_seq) = "ResignationLetter_Date" : ins_param(1, ins_param_seq) = "'" & MySqlDateTime(.Cells("Resign Date").Value) & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Relieving_Date" : ins_param(1, ins_param_seq) = "'" & MySqlDateTime(.Cells("Relieving Date").Value) & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ' ReasonforLeaving_Id is spliced unquoted as a lookup key.
                            ins_param(0, ins_param_seq) = "ReasonforLeaving_Id" : ins_param(1, ins_param_seq) = .Cells("ReasonforLeaving_Id").Value : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "LeaveEncashed" : ins_param(1, ins_param_seq) = "'" & MySqlDateTime(.Cells("Leave Encashed").Value) & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "LeaveEncashment_Date" : ins_param(1, ins_param_seq) = "'" & MySqlDateTime(.Cells("Leave Encashment Date").Value) & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "ExitInterview_Date" : ins_param(1, ins_param_seq) = "'" & MySqlDateTime(.Cells("Exit Interview Date").Value) & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "NewWorkplace" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("New Workplace").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "Feedback" : ins_param(1, ins_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Feedback").Value & "") & "'" : ins_param_seq += 1
                            ReDim Preserve ins_param(2, ins_param_seq)
                            ins_param(0, ins_param_seq) = "seq_id" : ins_param(1, ins_param_seq) = i + 1 : ins_param_seq += 1
                            '#END-INSERT-PARAM
                            ins_param_value = "("
                            For i2 As Integer = 0 To ins_param_seq - 1
                                ins_param_value &= IIf(ins_param_value = "(", "", ",") & ins_param(1, i2)
                            Next
                            ins_param_value &= ")"
                            ins_command &= IIf(ins_command = "", "", ",") & ins_param_value
                        End With
                    Next

                    If Len(ins_command) > 0 Then
                        ' ins_param_seq is 10 after the last resignation row.
                        For i As Integer = 0 To ins_param_seq - 1
                            ins_fields &= IIf(ins_fields = "", "", ",") & ins_param(0, i)
                        Next
                        Dim insert_Command As New MySqlCommand("insert into employee_resignation (" & ins_fields & ") values " & ins_command, conn)
                        insert_Command.ExecuteNonQuery()
                    End If
                    '#END-INSERT

                    AddorEdit = ""
                    ' After the inserts the record is locked and the form is refreshed with the
                    ' original EventArgs. The attachment button is then shown, now that a stored
                    ' Employee_id exists, and the child form is disposed.
                    SetRecordStatus("lock")
                    Tb_Refresh_Click(Me, e)
                    Tb_AddDeleteDownloadAttachment.Visible = True
                    dispose_ChildForm()

                ' The Edit path updates the master row in place. It then reconciles each grid row
                ' by row, using the row's Edit_Status cell and its "Trans #" key.
                Case "Edit"

                    '#UPDATE
                    Dim upd_param(,) As String = {}
                    ' upd_param uses the same name/value table layout as ins_param and is filled
                    ' the same way.
                    Dim upd_param_seq As Integer = 0

                    '#UPDATE-PARAM
                    ReDim Preserve upd_param(2, upd_param_seq)
                    ' The SET list starts at Salutation. VoucherType_Id, Employee_id, Owner_Id and
                    ' Display_Id are not listed, so an edit leaves those columns as stored.
                    upd_param(0, upd_param_seq) = "Salutation" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Cmb_Salutation.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "Company_Id" : upd_param(1, upd_param_seq) = Cmb_Company.SelectedValue : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "FiscalYear_Id" : upd_param(1, upd_param_seq) = Cmb_FiscalYear.SelectedValue : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "OldId" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_OldId.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "FirstName" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_FirstName.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "SecondName" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_SecondName.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "DOB" : upd_param(1, upd_param_seq) = "'" & MySqlDateTime(Dt_DOB.Value) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "Gender" : upd_param(1, upd_param_seq) = Cmb_Gender.SelectedValue : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "PersonalEmailAddress" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_PersonalEmailAddress.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "PersonalMobilePhone" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_PersonalMobilePhone.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "EmergencyContact" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_EmergencyContact.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "EmergencyContactRelation" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_EmergencyContactRelation.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "PermanentAddress_Type" : upd_param(1, upd_param_seq) = Cmb_PermanentAddress_Type.SelectedIndex + 1 : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "PermanentAddress" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_PermanentAddress.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "CurrentAddress_Type" : upd_param(1, upd_param_seq) = Cmb_CurrentAddress_Type.SelectedIndex + 1 : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "CurrentAddress" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_CurrentAddress.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "BloodGroup" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Cmb_BloodGroup.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "NTN_No" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_NTN_No.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    ReDim Preserve upd_param(2, upd_param_seq)
                    upd_param(0, upd_param_seq) = "CNIC_No" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(If(Replace(Txt_CNIC_No.Text, "'", "`"), "")) & "'" : upd_param_seq += 1
                    '#END-UPDATE-PARAM

                    Dim upd_params As String = ""
                    For i As Integer = 0 To upd_param_seq - 1
                        ' Each entry becomes name=value, giving text such as
                        ' "Salutation='Mr',Company_Id=2,FiscalYear_Id=5,...".
                        upd_params &= IIf(upd_params = "", "", ",") & upd_param(0, i) & "=" & upd_param(1, i)
                    Next

                    ' Val turns the id into a plain numeric literal for the WHERE clause.
                    ' Val("12") gives 12, and non-numeric text gives 0.
                    Dim loc_command As New MySqlCommand("update employees_m set " & upd_params & " where Employee_id=" & Val(Txt_Id.Text), conn)
                    loc_command.ExecuteNonQuery()

                    '#GENERATE-UPDATE-COMMAND
                    Dim ins_command As String = ""
                    Dim ins_fields As String = ""
                    ' These builders are shared by the three grid blocks below and are reset
                    ' between them.
                    Dim ins_param(,) As String = {}
                    Dim delete_command As String = ""

                    '#UPDATE-PARAM
                    upd_param_seq = 0
                    For i As Integer = 0 To Grd_Qualification.Rows.Count - 1
                        ' A row flagged Edited whose "Trans #" is below 1 has no stored key; an
                        ' empty cell gives Val 0. Such a row is reclassified as Inserted before
                        ' the Select Case, and the new status is written back into the grid cell.
                        If Grd_Qualification.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited And Val(Grd_Qualification.Rows(i).Cells("Trans #").Value) < 1 Then
                            Grd_Qualification.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                        End If

                        ' Edit_Status decides the action for each row. Original and Edited rows
                        ' are written immediately inside the loop. Inserted tuples and Deleted ids
                        ' are only gathered here and sent after the loop.
                        Select Case Grd_Qualification.Rows(i).Cells("Edit_Status").Value
                            Case Detail_EditStatus.Original
                                ' An unchanged row only has its seq_id reset to its current
                                ' 1-based position, so the stored order follows any reordering in
                                ' the grid. Rows marked Deleted still take up positions: if row 0
                                ' is Deleted and row 1 is Original, row 1 gets seq_id 2.
                                Dim upd_command As New MySqlCommand("update employee_qualifications set seq_id=" & i + 1 & " where EmployeeQualification_Id=" & Grd_Qualification.Rows(i).Cells("Trans #").Value, conn)
                                upd_command.ExecuteNonQuery()

                            ' Builds the same 9-column tuple as the Add path and appends it to
                            ' ins_command.
                            Case Detail_EditStatus.Inserted
                                With Grd_Qualification.Rows(i)
                                    upd_param_seq = 0
                                    ' Restarting at 0 with ReDim Preserve leaves ins_param holding
                                    ' the names of the last Inserted row. Those names become the
                                    ' column list after the loop.
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Employee_Id" : ins_param(1, upd_param_seq) = Txt_Id.Text : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "SchoolUniversity" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("School/University").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Qualification" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Qualification").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "QualificationLevel_Id" : ins_param(1, upd_param_seq) = .Cells("QualificationLevel_Id").Value : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "YearOfPassing" : ins_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("YearOfPassing_Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Class" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Class").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Percentage" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Percentage").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "SubjectsMajorOptional" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Subjects Major/Optional").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "seq_id" : ins_param(1, upd_param_seq) = i + 1 : upd_param_seq += 1

                                    Dim ins_param_value As String = "("
                                    For i2 As Integer = 0 To upd_param_seq - 1
                                        ins_param_value &= IIf(ins_param_value = "(", "", ",") & ins_param(1, i2)
                                    Next
                                    ins_param_value &= ")"
                                    ins_command &= IIf(ins_command = "", "", ",") & ins_param_value
                                End With

                            ' An Edited row has all its editable columns plus seq_id rewritten by
                            ' one UPDATE keyed on "Trans #". Employee_Id is not in the SET list,
                            ' so the row stays linked to the same employee.
                            Case Detail_EditStatus.Edited
                                With Grd_Qualification.Rows(i)
                                    ' upd_param still holds the master's entries at this point.
                                    ' Restarting the counter at 0 and shrinking the table to one
                                    ' column with ReDim Preserve drops them before this row's
                                    ' entries are written.
                                    upd_param.Initialize()
                                    upd_param_seq = 0
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "SchoolUniversity" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("School/University").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Qualification" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Qualification").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "QualificationLevel_Id" : upd_param(1, upd_param_seq) = .Cells("QualificationLevel_Id").Value : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "YearOfPassing" : upd_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("YearOfPassing_Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Class" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Class").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Percentage" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Percentage").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "SubjectsMajorOptional" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Subjects Major/Optional").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "seq_id" : upd_param(1, upd_param_seq) = i + 1 : upd_param_seq += 1
                                    ' up_params is declared inside this branch, so each Edited row
                                    ' builds its own SET text.
                                    Dim up_params As String = ""
                                    For i2 As Integer = 0 To upd_param_seq - 1
                                        up_params &= IIf(up_params = "", "", ",") & upd_param(0, i2) & "=" & upd_param(1, i2)
                                    Next

                                    ' "Trans #" is spliced as the raw cell value, without Val, so
                                    ' the cell must hold the numeric key loaded for that row.
                                    Dim upd_command As New MySqlCommand("update employee_qualifications set " & up_params & " where EmployeeQualification_Id=" & Grd_Qualification.Rows(i).Cells("Trans #").Value, conn)
                                    upd_command.ExecuteNonQuery()
                                End With

                            ' Deleted rows are not removed yet. Their keys are collected for one
                            ' DELETE that runs after the insert.
                            Case Detail_EditStatus.Deleted
                                Dim param_value As String = "("
                                ' param_value is still "(" at this point, so the IIf always yields
                                ' "" and each id is wrapped on its own. Ids 12 and 15 make
                                ' delete_command "(12),(15)".
                                param_value &= IIf(param_value = "(", "", ",") & Grd_Qualification.Rows(i).Cells("Trans #").Value
                                param_value &= ")"
                                delete_command &= IIf(delete_command = "", "", ",") & param_value

                        End Select
                    Next

                    ' Runs only when at least one Inserted row was seen. In that case ins_param
                    ' holds this grid's column names.
                    If Len(ins_command) > 0 Then
                        ' Unlike the Add path, the column count here comes from the array's upper
                        ' bound. After a 9-column row the last ReDim left the bound at 8, so the
                        ' loop 0..8 covers all 9 names.
                        For i As Integer = 0 To ins_param.GetUpperBound(1)
                            ins_fields &= IIf(ins_fields = "", "", ",") & ins_param(0, i)
                        Next
                        Dim insert_Command As New MySqlCommand("insert into employee_qualifications (" & ins_fields & ") values " & ins_command, conn)
                        insert_Command.ExecuteNonQuery()
                    End If

                    If Len(delete_command) > 0 Then
                        ' Runs after the INSERT. The text becomes "delete from
                        ' employee_qualifications where EmployeeQualification_Id in ((12),(15))".
                        Dim del_Command As New MySqlCommand("delete from employee_qualifications where EmployeeQualification_Id in (" & delete_command & ")", conn)
                        del_Command.ExecuteNonQuery()
                    End If
                    '#END-GENERATE-UPDATE-COMMAND

                    '#GENERATE-UPDATE-COMMAND
                    ins_command = ""
                    ins_fields = ""
                    ins_param.Initialize()
                    delete_command = ""

                    '#UPDATE-PARAM
                    upd_param_seq = 0
                    For i As Integer = 0 To Grd_Experience.Rows.Count - 1
                        ' The same rule as above: an Edited experience row with no key becomes
                        ' Inserted.
                        If Grd_Experience.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited And Val(Grd_Experience.Rows(i).Cells("Trans #").Value) < 1 Then
                            Grd_Experience.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                        End If

                        Select Case Grd_Experience.Rows(i).Cells("Edit_Status").Value
                            Case Detail_EditStatus.Original
                                ' An unchanged experience row only has its seq_id realigned to its
                                ' grid position.
                                Dim upd_command As New MySqlCommand("update employee_experience set seq_id=" & i + 1 & " where EmployeeExperience_Id=" & Grd_Experience.Rows(i).Cells("Trans #").Value, conn)
                                upd_command.ExecuteNonQuery()

                            ' Builds the 8-column experience tuple in the same order as the Add
                            ' path.
                            Case Detail_EditStatus.Inserted
                                With Grd_Experience.Rows(i)
                                    upd_param_seq = 0
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Employee_Id" : ins_param(1, upd_param_seq) = Txt_Id.Text : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "CompanyName" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Company Name").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Designation" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Designation").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Salary" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Salary").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Address" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Address").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Contact" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Contact").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "ExperienceInYears" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Experience (Years)").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "seq_id" : ins_param(1, upd_param_seq) = i + 1 : upd_param_seq += 1

                                    Dim ins_param_value As String = "("
                                    For i2 As Integer = 0 To upd_param_seq - 1
                                        ins_param_value &= IIf(ins_param_value = "(", "", ",") & ins_param(1, i2)
                                    Next
                                    ins_param_value &= ")"
                                    ins_command &= IIf(ins_command = "", "", ",") & ins_param_value
                                End With

                            ' An Edited experience row rewrites 7 columns including seq_id, keyed
                            ' on EmployeeExperience_Id.
                            Case Detail_EditStatus.Edited
                                With Grd_Experience.Rows(i)
                                    upd_param.Initialize()
                                    upd_param_seq = 0
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "CompanyName" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Company Name").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Designation" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Designation").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Salary" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Salary").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Address" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Address").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Contact" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Contact").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "ExperienceInYears" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Experience (Years)").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "seq_id" : upd_param(1, upd_param_seq) = i + 1 : upd_param_seq += 1
                                    Dim up_params As String = ""
                                    For i2 As Integer = 0 To upd_param_seq - 1
                                        up_params &= IIf(up_params = "", "", ",") & upd_param(0, i2) & "=" & upd_param(1, i2)
                                    Next

                                    Dim upd_command As New MySqlCommand("update employee_experience set " & up_params & " where EmployeeExperience_Id=" & Grd_Experience.Rows(i).Cells("Trans #").Value, conn)
                                    upd_command.ExecuteNonQuery()
                                End With

                            Case Detail_EditStatus.Deleted
                                Dim param_value As String = "("
                                param_value &= IIf(param_value = "(", "", ",") & Grd_Experience.Rows(i).Cells("Trans #").Value
                                param_value &= ")"
                                delete_command &= IIf(delete_command = "", "", ",") & param_value

                        End Select
                    Next

                    If Len(ins_command) > 0 Then
                        ' After an 8-column row the upper bound is 7, so the loop 0..7 reads all 8
                        ' names.
                        For i As Integer = 0 To ins_param.GetUpperBound(1)
                            ins_fields &= IIf(ins_fields = "", "", ",") & ins_param(0, i)
                        Next
                        Dim insert_Command As New MySqlCommand("insert into employee_experience (" & ins_fields & ") values " & ins_command, conn)
                        insert_Command.ExecuteNonQuery()
                    End If

                    If Len(delete_command) > 0 Then
                        ' The collected experience ids are deleted in one statement, after the
                        ' inserts.
                        Dim del_Command As New MySqlCommand("delete from employee_experience where EmployeeExperience_Id in (" & delete_command & ")", conn)
                        del_Command.ExecuteNonQuery()
                    End If
                    '#END-GENERATE-UPDATE-COMMAND

                    '#GENERATE-UPDATE-COMMAND
                    ins_command = ""
                    ins_fields = ""
                    ins_param.Initialize()
                    delete_command = ""

                    '#UPDATE-PARAM
                    upd_param_seq = 0
                    For i As Integer = 0 To Grd_Resignation.Rows.Count - 1
                        ' Resignation rows flagged Edited with no key become Inserted.
                        If Grd_Resignation.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited And Val(Grd_Resignation.Rows(i).Cells("Trans #").Value) < 1 Then
                            Grd_Resignation.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                        End If

                        Select Case Grd_Resignation.Rows(i).Cells("Edit_Status").Value
                            Case Detail_EditStatus.Original
                                ' An unchanged resignation row only has its seq_id refreshed.
                                Dim upd_command As New MySqlCommand("update employee_resignation set seq_id=" & i + 1 & " where EmployeeResignation_Id=" & Grd_Resignation.Rows(i).Cells("Trans #").Value, conn)
                                upd_command.ExecuteNonQuery()

                            ' Builds the 10-column resignation tuple. The Employee_Id entry comes
                            ' first, as it does in the Add path.
                            Case Detail_EditStatus.Inserted
                                With Grd_Resignation.Rows(i)
                                    upd_param_seq = 0
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Employee_Id" : ins_param(1, upd_param_seq) = Txt_Id.Text : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "ResignationLetter_Date" : ins_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Resign Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Relieving_Date" : ins_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Relieving Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "ReasonforLeaving_Id" : ins_param(1, upd_param_seq) = .Cells("ReasonforLeaving_Id").Value : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ' In this path the LeaveEncashed cell is escaped and quoted as
                                    ' text.
                                    ins_param(0, upd_param_seq) = "LeaveEncashed" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Leave Encashed").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "LeaveEncashment_Date" : ins_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Leave Encashment Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "ExitInterview_Date" : ins_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Exit Interview Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "NewWorkplace" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("New Workplace").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "Feedback" : ins_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Feedback").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve ins_param(2, upd_param_seq)
                                    ins_param(0, upd_param_seq) = "seq_id" : ins_param(1, upd_param_seq) = i + 1 : upd_param_seq += 1

                                    Dim ins_param_value As String = "("
                                    For i2 As Integer = 0 To upd_param_seq - 1
                                        ins_param_value &= IIf(ins_param_value = "(", "", ",") & ins_param(1, i2)
                                    Next
                                    ins_param_value &= ")"
                                    ins_command &= IIf(ins_command = "", "", ",") & ins_param_value
                                End With

                            ' An Edited resignation row rewrites 9 columns including seq_id, keyed
                            ' on EmployeeResignation_Id.
                            Case Detail_EditStatus.Edited
                                With Grd_Resignation.Rows(i)
                                    upd_param.Initialize()
                                    upd_param_seq = 0
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "ResignationLetter_Date" : upd_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Resign Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Relieving_Date" : upd_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Relieving Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "ReasonforLeaving_Id" : upd_param(1, upd_param_seq) = .Cells("ReasonforLeaving_Id").Value : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "LeaveEncashed" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Leave Encashed").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "LeaveEncashment_Date" : upd_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Leave Encashment Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "ExitInterview_Date" : upd_param(1, upd_param_seq) = "'" & MySqlDateTime(.Cells("Exit Interview Date").Value) & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "NewWorkplace" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("New Workplace").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "Feedback" : upd_param(1, upd_param_seq) = "'" & MySqlHelper.EscapeString(.Cells("Feedback").Value & "") & "'" : upd_param_seq += 1
                                    ReDim Preserve upd_param(2, upd_param_seq)
                                    upd_param(0, upd_param_seq) = "seq_id" : upd_param(1, upd_param_seq) = i + 1 : upd_param_seq += 1
                                    ' Reuses upd_params, whose master SET text has already been
                                    ' executed, as this row's buffer. It is emptied first so that
                                    ' no master assignments carry over.
                                    upd_params = ""
                                    For i2 As Integer = 0 To upd_param_seq - 1
                                        upd_params &= IIf(upd_params = "", "", ",") & upd_param(0, i2) & "=" & upd_param(1, i2)
                                    Next

                                    Dim upd_command As New MySqlCommand("update employee_resignation set " & upd_params & " where EmployeeResignation_Id=" & Grd_Resignation.Rows(i).Cells("Trans #").Value, conn)
                                    upd_command.ExecuteNonQuery()
                                End With

                            Case Detail_EditStatus.Deleted
                                Dim param_value As String = "("
                                param_value &= IIf(param_value = "(", "", ",") & Grd_Resignation.Rows(i).Cells("Trans #").Value
                                param_value &= ")"
                                delete_command &= IIf(delete_command = "", "", ",") & param_value

                        End Select
                    Next

                    If Len(ins_command) > 0 Then
                        ' After a 10-column row the upper bound is 9, so the loop 0..9 reads all
                        ' 10 names.
                        For i As Integer = 0 To ins_param.GetUpperBound(1)
                            ins_fields &= IIf(ins_fields = "", "", ",") & ins_param(0, i)
                        Next
                        Dim insert_Command As New MySqlCommand("insert into employee_resignation (" & ins_fields & ") values " & ins_command, conn)
                        insert_Command.ExecuteNonQuery()
                    End If

                    If Len(delete_command) > 0 Then
                        ' The collected resignation ids are removed last, after the grid's
                        ' inserts.
                        Dim del_Command As New MySqlCommand("delete from employee_resignation where EmployeeResignation_Id in (" & delete_command & ")", conn)
                        del_Command.ExecuteNonQuery()
                    End If
                    '#END-GENERATE-UPDATE-COMMAND

                    AddorEdit = ""
                    ' Uses the same closing order as the Add path: clear the mode, lock, refresh,
                    ' show attachments and dispose the child form.
                    SetRecordStatus("lock")
                    Tb_Refresh_Click(Me, e)
                    ' Only the Edit path calls Fill_All with the saved id. The call comes between
                    ' the refresh and showing the attachment button.
                    Fill_All(Txt_Id.Text, 0, 0)
                    Tb_AddDeleteDownloadAttachment.Visible = True
                    dispose_ChildForm()
            End Select
            ' Focus moves to Flp_Master after either save path, and also when AddorEdit matched
            ' neither case. It does not move after the validation message.
            Flp_Master.Focus()
        End If
    End Sub
#End Region
End Class
