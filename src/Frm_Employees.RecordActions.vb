' Everything starts when the form is shown: the user's Open right is checked, the company and
' fiscal-year combos are filled, and Setup_VoucherType runs. Setup_VoucherType reads the settings
' row into form fields, then Tb_Refresh_Click loads the employees of that scope into ds_saletax.
' Fill_All displays one of those rows by position or id and reloads its three detail grids and its
' attachments from the database. AddorEdit and SetRecordStatus together mark browse versus edit
' mode, and the detail handlers act only in edit mode. Each detail row carries an Edit_Status
' (Original, Inserted, Edited or Deleted) that save_saletax later acts on. RowPosition,
' ds_saletax, the settings fields and the drag fields are shared by these handlers.
Imports MySql.Data.MySqlClient

' The jobs of the employee master around its existing save (save_saletax): open, browse with
' the navigation bar, add, edit, revert, delete, the qualification, experience and resignation
' rows, and the list; in the pattern of the other master screens.
Partial Public Class Frm_Employees

    ''' <summary>
    ''' Looks up a rights row for this form's Tag as the module, the user name typed at login and
    ''' the named access type. ExecuteScalar returns Nothing when no row matches, and VB turns
    ''' Nothing into 0 for an Integer, so a missing row refuses access just as a NULL right_id does
    ''' through ifnull. On refusal it shows the message itself, so callers only need to exit.
    ''' </summary>
    Private Function HasRight(AccessTypeName As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessTypeName)
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills the MDI parent's client area from the top-left corner, 7 pixels short of its width and
    ''' height.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Employees_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next field, except inside the detail grids.
        If e.KeyChar = Chr(Keys.Enter) And Not TypeOf Me.ActiveControl Is DataGridView And Not Me.ActiveControl Is Nothing Then
            ' Moves forward in tab order, into nested containers, and wraps from the last control
            ' to the first; Handled keeps the Enter key from going any further.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The order matters. The right is checked before anything is built, and the form is disposed
    ''' on refusal. Setup_Grids must run before Setup_VoucherType, because the latter sets the list
    ''' of the Level column. The combos must be filled before ShowComboText can select an id in
    ''' them.
    ''' </summary>
    Private Sub Frm_Employees_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not HasRight("Open") Then Me.Dispose() : Exit Sub
        Log(Me.Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Lbl_FormCaption.Text = Me.Text
        LockTextbox(Txt_DisplayId)
        Txt_Id.Visible = False
        Setup_Grids()
        ' The DropDown handlers are called directly so both lists are filled before an id is
        ' selected.
        Cmb_Company_DropDown(Me, e)
        Cmb_FiscalYear_DropDown(Me, e)
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Company, Global_CompanyId)
        ' A bounded year or company replaces the global choice and locks the combo;
        ' SetRecordStatus keeps the lock in browse mode as well.
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) : Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id) : Cmb_Company.Enabled = False
        Setup_VoucherType()
    End Sub

    ''' <summary>
    ''' Runs again whenever the company or year changes. It exits quietly until the form exists and
    ''' both combos hold numeric ids, so the early selection changes during loading do nothing.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' CInt of a missing result is 0, so a user with no Setup row also loses the Setup tab.
        If CInt(cmd.ExecuteScalar) = 0 Then Tab_Main.TabPages.Remove(Tab_Setup)
        Dim ds As DataSet = MyDataSet("select * from vouchertype_emp where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_emp")
        ' With several matching settings rows, the values of the last one remain. With none, the
        ' fields keep whatever they held before.
        For Each row As DataRow In ds.Tables(0).Rows
            NavigationBar_Visible = row("NavigationBar_Visible")
            StartupTab_Name = row("StartupTab_Name")
            Gender_VoucherTypeId = row("Gender_VoucherTypeId")
            QualificationLevel_VoucherTypeId = row("QualificationLevel_VoucherTypeId")
            ReasonForLeaving_VoucherTypeId = row("ReasonForLeaving_VoucherTypeId")
            ftpServer_address = row("ftpServer_address")
        Next
        Fill_Setup(ds)
        ' Only the value 1 shows the navigation bar; any other value hides it.
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
        FillComboBox(Cmb_Gender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & Gender_VoucherTypeId & " order by customertype_name", "")
        ' The union adds an id 0 with an empty name, and it sorts first. New qualification rows
        ' start with an empty Level, so they match this item, and choosing it writes id 0.
        Dim Levels As New DataTable, LevelCmd As New MySqlCommand("select 0 as customertype_id, '' as customertype_name union select customertype_id, customertype_name from customer_type where VoucherType_Id=@list order by customertype_name", conn)
        LevelCmd.Parameters.AddWithValue("@list", QualificationLevel_VoucherTypeId)
        Call New MySqlDataAdapter(LevelCmd).Fill(Levels)
        ' The combo column stores and shows the name (ValueMember is the name), so the matching id
        ' is looked up again in Detail_CellValueChanged.
        CType(Grd_Qualification.Columns("Level"), DataGridViewComboBoxColumn).DataSource = Levels
        ' The startup tab is selected only when a page with that exact name key exists; otherwise
        ' the current tab stays.
        If StartupTab_Name <> "" AndAlso Tab_Main.TabPages.ContainsKey(StartupTab_Name) Then Tab_Main.SelectedTab = Tab_Main.TabPages(StartupTab_Name)
        SetRecordStatus("lock")
        ' The form is locked before the reload, so the refreshed list opens in browse mode.
        Tb_Refresh_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' The list is refilled each time it drops down, so companies added elsewhere appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub Cmb_Company_DropDown(sender As Object, e As EventArgs) Handles Cmb_Company.DropDown
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>
    ''' Both combos share this handler. While a record is being added or edited (AddorEdit not
    ''' empty), a selection change does not reload the settings or the list.
    ''' </summary>
    Private Sub Cmb_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        If AddorEdit <> "" Then Exit Sub
        Setup_VoucherType()
    End Sub

    ' The columns save_saletax reads by name; ids and the edit status stay hidden.
    Private Sub Setup_Grids()
        ' Setting ColumnCount to 0 removes any earlier columns, so the grids are rebuilt from
        ' scratch. The order of names here is the order in which Fill_All and the add buttons pass
        ' values to Rows.Add. A column added here must be added at the same place there too.
        Grd_Qualification.ColumnCount = 0
        For Each C As String In {"Trans #", "School/University", "Qualification", "QualificationLevel_Id", "Level", "YearOfPassing_Date", "Class", "Percentage", "Subjects Major/Optional", "Edit_Status"}
            ' The level is picked from the list of the settings (QualificationLevel_VoucherTypeId).
            If C = "Level" Then Grd_Qualification.Columns.Add(New DataGridViewComboBoxColumn With {.Name = C, .ValueMember = "customertype_name", .DisplayMember = "customertype_name"}) Else CreateTextBoxCol(Grd_Qualification, C, Not (C = "Trans #" Or C = "QualificationLevel_Id" Or C = "Edit_Status"))
        Next
        ' Only the header text changes; the column is still found by its Name, YearOfPassing_Date.
        Grd_Qualification.Columns("YearOfPassing_Date").HeaderText = "Year of Passing"
        Grd_Experience.ColumnCount = 0
        ' The order must match Fill_All's experience Rows.Add and Tb_AddExperience_Click.
        For Each C As String In {"Trans #", "Company Name", "Designation", "Salary", "Address", "Contact", "Experience (Years)", "Edit_Status"}
            CreateTextBoxCol(Grd_Experience, C, Not (C = "Trans #" Or C = "Edit_Status"))
        Next
        Grd_Resignation.ColumnCount = 0
        ' The order must match Fill_All's resignation Rows.Add and Tb_AddResignation_Click. The
        ' reason id column is hidden, and the Reason column shows its name.
        For Each C As String In {"Trans #", "Resign Date", "Relieving Date", "ReasonforLeaving_Id", "Reason", "Leave Encashed", "Leave Encashment Date", "Exit Interview Date", "New Workplace", "Feedback", "Edit_Status"}
            CreateTextBoxCol(Grd_Resignation, C, Not (C = "Trans #" Or C = "ReasonforLeaving_Id" Or C = "Edit_Status"))
        Next
        ' Sorting is turned off so rows stay in the order they were loaded (seq_id) or added.
        For Each G As DataGridView In {Grd_Qualification, Grd_Experience, Grd_Resignation}
            G.RowHeadersVisible = False
            For Each C As DataGridViewColumn In G.Columns
                C.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Next
    End Sub

    ''' <summary>
    ''' ds_saletax is cleared with Reset, tables and schema included, before the fill, so Tables(0)
    ''' is always the freshly loaded list ordered by Display_Id. If either combo lacks a numeric id,
    ''' the old list stays.
    ''' </summary>
    Private Sub Tb_Refresh_Click(sender As Object, e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        sqlCmd_saletax = New MySqlCommand("SELECT * FROM employees_m WHERE VoucherType_Id=@vouchertype_id and FiscalYear_Id=@fiscalyear_id and Company_Id=@company_id order by Display_Id", conn)
        sqlCmd_saletax.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_saletax.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_saletax.SelectCommand = sqlCmd_saletax
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "employees_m")
        ' The employee on screen stays on screen; otherwise the first is shown.
        Fill_All(Val(Txt_Id.Text), 0, 0)
    End Sub

    ''' <summary>
    ''' Shows the employee with this id (or this display id), else the one at RowPosition of the
    ''' loaded list, with its qualification, experience and resignation rows.
    ''' </summary>
    Private Sub Fill_All(ByVal Employee_Id As Long, ByVal Position As Long, ByVal Display_Id As Long)
        ' Each call checks the Search right, and that includes navigation, refresh and revert. A
        ' refusal leaves the current screen untouched.
        If Not HasRight("Search") Then Exit Sub
        With ds_saletax.Tables(0)
            ' Every row is scanned, and a match on the employee id or the display id replaces
            ' Position; when several rows match, the last one wins. Example: with loaded ids 5, 9
            ' and 12, Fill_All(9, 0, 0) sets Position to 1 and shows "2" of "3". With no match,
            ' the Position that was passed in is used.
            For i As Integer = 0 To .Rows.Count - 1
                If (Employee_Id > 0 And .Rows(i)("Employee_id") = Employee_Id) Or (Display_Id > 0 And .Rows(i)("Display_Id") = Display_Id) Then Position = i
            Next
            Blank_All()
            Txt_StandingCount.Text = .Rows.Count
            ' An empty list gives Count 0. Then Position 0 is greater than -1, so the screen stays
            ' blank, the position shows 0, and RowPosition keeps its old value.
            If Position < 0 Or Position > .Rows.Count - 1 Then Txt_StandingAt.Text = 0 : Exit Sub
            RowPosition = Position
            Txt_StandingAt.Text = Position + 1
            Dim R As DataRow = .Rows(Position)
            Txt_Id.Text = R("Employee_id")
            Txt_DisplayId.Text = R("Display_Id")
            RecordOwner_UserId = R("Owner_Id")
            Cmb_Salutation.Text = R("Salutation")
            Txt_OldId.Text = R("OldId")
            Txt_FirstName.Text = R("FirstName")
            Txt_SecondName.Text = R("SecondName")
            If Not IsDBNull(R("DOB")) Then Dt_DOB.Value = R("DOB")
            ' Appending "" turns a DBNull into an empty string, so Val gives 0 instead of failing.
            ShowComboText(Cmb_Gender, Val(R("Gender") & ""))
            Txt_PersonalEmailAddress.Text = R("PersonalEmailAddress")
            Txt_PersonalMobilePhone.Text = R("PersonalMobilePhone")
            Txt_EmergencyContact.Text = R("EmergencyContact")
            Txt_EmergencyContactRelation.Text = R("EmergencyContactRelation")
            ' Address types are stored counting from 1. For example, a stored 2 selects index 1. A
            ' NULL or 0 gives Val 0, minus 1 is -1, and Max keeps that at -1, which means no
            ' selection.
            Cmb_PermanentAddress_Type.SelectedIndex = Math.Max(Val(R("PermanentAddress_Type") & "") - 1, -1)
            Txt_PermanentAddress.Text = R("PermanentAddress")
            Cmb_CurrentAddress_Type.SelectedIndex = Math.Max(Val(R("CurrentAddress_Type") & "") - 1, -1)
            Txt_CurrentAddress.Text = R("CurrentAddress")
            Cmb_BloodGroup.Text = R("BloodGroup")
            Txt_NTN_No.Text = R("NTN_No")
            Txt_CNIC_No.Text = R("CNIC_No")
        End With
        ' The detail queries use the id just shown, not the search arguments.
        Dim Id As Long = Txt_Id.Text
        ' The left join with ifnull gives qualifications without a level an empty name, which
        ' matches the blank entry of the Level list.
        For Each D As DataRow In MyDataSet("select q.*, ifnull(l.customertype_name,'') as level_name from employee_qualifications q left outer join customer_type l on q.QualificationLevel_Id=l.customertype_id where q.Employee_Id=" & Id & " order by q.seq_id", "employee_qualifications").Tables(0).Rows
            ' Rows loaded from the database are marked Original, so only real changes made later
            ' become Edited.
            Grd_Qualification.Rows.Add(D("EmployeeQualification_Id"), D("SchoolUniversity"), D("Qualification"), D("QualificationLevel_Id"), D("level_name"), D("YearOfPassing"), D("Class"), D("Percentage"), D("SubjectsMajorOptional"), Detail_EditStatus.Original)
        Next
        For Each D As DataRow In MyDataSet("select * from employee_experience where Employee_Id=" & Id & " order by seq_id", "employee_experience").Tables(0).Rows
            Grd_Experience.Rows.Add(D("EmployeeExperience_Id"), D("CompanyName"), D("Designation"), D("Salary"), D("Address"), D("Contact"), D("ExperienceInYears"), Detail_EditStatus.Original)
        Next
        ' The reason name is joined the same way, so a resignation without a reason shows an empty
        ' Reason.
        For Each D As DataRow In MyDataSet("select r.*, ifnull(l.customertype_name,'') as reason_name from employee_resignation r left outer join customer_type l on r.ReasonforLeaving_Id=l.customertype_id where r.Employee_Id=" & Id & " order by r.seq_id", "employee_resignation").Tables(0).Rows
            Grd_Resignation.Rows.Add(D("EmployeeResignation_Id"), D("ResignationLetter_Date"), D("Relieving_Date"), D("ReasonforLeaving_Id"), D("reason_name"), D("LeaveEncashed"), D("LeaveEncashment_Date"), D("ExitInterview_Date"), D("NewWorkplace"), D("Feedback"), Detail_EditStatus.Original)
        Next
        Tb_AddDeleteDownloadAttachment.Visible = True
        ' Attachments are reloaded for the id in Txt_Id, which was set above.
        Show_Attachments()
    End Sub

    ''' <summary>
    ''' The address types reset to index 0 here, whereas Fill_All uses -1 for a missing type. Gender
    ''' is reset to the first entry only when the list has one.
    ''' </summary>
    Public Sub Blank_All()
        For Each T As TextBox In {Txt_Id, Txt_DisplayId, Txt_OldId, Txt_FirstName, Txt_SecondName, Txt_PersonalEmailAddress, Txt_PersonalMobilePhone, Txt_EmergencyContact, Txt_EmergencyContactRelation, Txt_PermanentAddress, Txt_CurrentAddress, Txt_NTN_No, Txt_CNIC_No}
            T.Text = ""
        Next
        Cmb_Salutation.SelectedIndex = -1
        Cmb_BloodGroup.SelectedIndex = -1
        Cmb_PermanentAddress_Type.SelectedIndex = 0
        Cmb_CurrentAddress_Type.SelectedIndex = 0
        If Cmb_Gender.Items.Count > 0 Then Cmb_Gender.SelectedIndex = 0
        Dt_DOB.Value = Today
        Grd_Qualification.Rows.Clear()
        Grd_Experience.Rows.Clear()
        Grd_Resignation.Rows.Clear()
        Grd_Attachment.RowCount = 0
    End Sub

    ''' <summary>
    ''' "lock" is browse mode with the record toolbar, "unlock" edit mode with only Save and Revert
    ''' and the detail rows open for typing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any value other than "unlock" counts as browse mode.
        Dim Editing As Boolean = (Status = "unlock")
        Flp_Master.Enabled = Editing
        For Each G As DataGridView In {Grd_Qualification, Grd_Experience, Grd_Resignation}
            G.ReadOnly = Not Editing
        Next
        For Each B As ToolStrip In {Tb_AddDeleteEditQualification, Tb_AddDeleteEditExperience, Tb_AddDeleteEditResignation}
            B.Enabled = Editing
        Next
        Tb_Add.Visible = Not Editing
        Tb_Delete.Visible = Not Editing
        Tb_Edit.Visible = Not Editing
        Tb_find.Visible = Not Editing
        Tb_Revert.Visible = Editing
        Tb_Save.Visible = Editing
        ' Navigation and the company and year combos are disabled while editing. This keeps
        ' RowPosition and the loaded list tied to the open record until it is saved or reverted.
        Tb_Navigation.Enabled = Not Editing
        Cmb_Company.Enabled = Not Editing And Company_Bounded <> 1
        Cmb_FiscalYear.Enabled = Not Editing And FiscalYear_Bounded <> 1
    End Sub

    ' The next display number of this voucher type, year and company.
    Private Sub NextAvailableDisplayId()
        ' Display numbers are counted within this voucher type, year and company, whereas
        ' Tb_Add_Click takes Employee_id over the whole table.
        Txt_DisplayId.Text = NextAvailableID("employees_m", "Display_Id", "where VoucherType_Id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ' Closes the child windows a detail tab holds (controls named Frm_Child...).
    Private Sub dispose_ChildForm()
        ' Disposing a control removes it from its page's Controls collection. So after each
        ' dispose the scan restarts by recursion and does not go on enumerating the changed
        ' collection. It stops when no control name contains Frm_Child.
        For Each Page As TabPage In Tab_Detail.TabPages
            For Each ctl As Control In Page.Controls
                If InStr(ctl.Name, "Frm_Child") > 0 Then
                    ctl.Dispose()
                    dispose_ChildForm()
                    Exit Sub
                End If
            Next
        Next
    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        Blank_All()
        ' AddorEdit is set before unlocking, because the detail handlers act only while it is not
        ' empty.
        AddorEdit = "Add"
        SetRecordStatus("unlock")
        ' The new employee id is taken right away, with no filter, so attachments and details can
        ' refer to it before the save.
        Txt_Id.Text = NextAvailableID("employees_m", "Employee_id", "")
        NextAvailableDisplayId()
        Cmb_Salutation.Focus()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' There must be a displayed record; an empty list leaves Txt_Id blank.
        If Txt_Id.Text = "" Then Exit Sub
        AddorEdit = "Edit"
        SetRecordStatus("unlock")
        Txt_FirstName.Focus()
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        For Each G As DataGridView In {Grd_Qualification, Grd_Experience, Grd_Resignation}
            ' EndEdit commits a cell that is still being typed. Its CellValueChanged then sets the
            ' Edit_Status before save_saletax reads the grids.
            G.EndEdit()
        Next
        save_saletax(e)
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        ' The record is shown again from the loaded list and the database, so unsaved master and
        ' detail changes are dropped. After an Add, RowPosition still points at the record shown
        ' before the Add.
        AddorEdit = ""
        SetRecordStatus("lock")
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Detail rows are deleted before the master row, with employees_m last.
        For Each T As String In {"employee_qualifications", "employee_experience", "employee_resignation", "employees_m"}
            Dim Cmd As New MySqlCommand("delete from " & T & " where Employee_Id=@employee_id", conn)
            Cmd.Parameters.AddWithValue("@employee_id", Txt_Id.Text)
            Cmd.ExecuteNonQuery()
        Next
        Log(Me.Tag, "DELETE", Txt_FirstName.Text)
        ' Txt_Id is cleared so the refresh does not look for the deleted id. The old position is
        ' kept and then clamped to the new count. Example: deleting the last of 5 records
        ' (position 4) leaves 4, so position 3 is shown. Deleting the only record gives -1, and
        ' the screen stays blank.
        Txt_Id.Text = ""
        Dim Position As Long = RowPosition
        Tb_Refresh_Click(Me, e)
        Fill_All(0, IIf(Position > ds_saletax.Tables(0).Rows.Count - 1, ds_saletax.Tables(0).Rows.Count - 1, Position), 0)
    End Sub

#Region "Detail rows"
    ' A new row, typed into the grid; its ids start at 0 (none chosen).
    Private Sub Tb_AddQualification_Click(sender As Object, e As EventArgs) Handles Tb_AddQualification.Click
        ' The values follow the column order from Setup_Grids. Level starts as "", which matches
        ' the blank list item. Marking the row Inserted makes Delete_Detail remove it outright,
        ' and keeps Detail_CellValueChanged from turning it into Edited.
        Grd_Qualification.Rows.Add(0, "", "", 0, "", Today, "", "", "", Detail_EditStatus.Inserted)
        ' The current cell is placed on the first visible field of the new row, so typing starts
        ' there.
        Grd_Qualification.CurrentCell = Grd_Qualification.Rows(Grd_Qualification.RowCount - 1).Cells("School/University")
    End Sub

    Private Sub Tb_AddExperience_Click(sender As Object, e As EventArgs) Handles Tb_AddExperience.Click
        Grd_Experience.Rows.Add(0, "", "", "", "", "", "", Detail_EditStatus.Inserted)
        Grd_Experience.CurrentCell = Grd_Experience.Rows(Grd_Experience.RowCount - 1).Cells("Company Name")
    End Sub

    Private Sub Tb_AddResignation_Click(sender As Object, e As EventArgs) Handles Tb_AddResignation.Click
        ' All four date columns start with today's date, and the reason id starts at 0.
        Grd_Resignation.Rows.Add(0, Today, Today, 0, "", Today, Today, Today, "", "", Detail_EditStatus.Inserted)
        Grd_Resignation.CurrentCell = Grd_Resignation.Rows(Grd_Resignation.RowCount - 1).Cells("New Workplace")
    End Sub

    ' A saved row that is changed is marked Edited, so save_saletax updates it.
    Private Sub Detail_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Qualification.CellValueChanged, Grd_Experience.CellValueChanged, Grd_Resignation.CellValueChanged
        Dim G As DataGridView = sender
        ' The guard skips header cells and anything that happens while browsing, so rows keep
        ' their Original mark until an Add or Edit is open.
        If e.RowIndex < 0 Or AddorEdit = "" Then Exit Sub
        ' Changes to the status column itself are ignored, so setting Edited below does not start
        ' another round.
        If G.Columns(e.ColumnIndex).Name = "Edit_Status" Then Exit Sub
        ' A level picked from the list sets the id the save writes.
        If G.Columns(e.ColumnIndex).Name = "Level" Then G.Rows(e.RowIndex).Cells("QualificationLevel_Id").Value = CType(CType(G.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource, DataTable).Rows.Cast(Of DataRow).First(Function(L) L("customertype_name").Equals(G.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))("customertype_id")
        ' Only Original rows become Edited; an Inserted row stays Inserted and a Deleted row stays
        ' Deleted.
        If G.Rows(e.RowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Original Then G.Rows(e.RowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited
    End Sub

    Private Sub Edit_Detail(G As DataGridView)
        ' With no current row (Y is -1), or outside Add or Edit, nothing happens. BeginEdit(True)
        ' selects the cell's whole text.
        If AddorEdit = "" Or G.CurrentCellAddress.Y < 0 Then Exit Sub
        G.BeginEdit(True)
    End Sub

    ' A row not yet saved goes at once; a saved row is marked Deleted and hidden until the save.
    Private Sub Delete_Detail(G As DataGridView)
        If AddorEdit = "" Or G.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim Row As DataGridViewRow = G.Rows(G.CurrentCellAddress.Y)
        If Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted Then
            G.Rows.Remove(Row)
        Else
            Row.Cells("Edit_Status").Value = Detail_EditStatus.Deleted
            ' The current cell is cleared so the hidden row is no longer current. Delete or F2
            ' then find no row until another one is picked.
            G.CurrentCell = Nothing
            Row.Visible = False
        End If
    End Sub

    Private Sub Tb_EditQualification_Click(sender As Object, e As EventArgs) Handles Tb_EditQualification.Click
        Edit_Detail(Grd_Qualification)
    End Sub

    Private Sub Tb_DeleteQualification_Click(sender As Object, e As EventArgs) Handles Tb_DeleteQualification.Click
        Delete_Detail(Grd_Qualification)
    End Sub

    Private Sub Tb_EditExperience_Click(sender As Object, e As EventArgs) Handles Tb_EditExperience.Click
        Edit_Detail(Grd_Experience)
    End Sub

    Private Sub Tb_DeleteExperience_Click(sender As Object, e As EventArgs) Handles Tb_DeleteExperience.Click
        Delete_Detail(Grd_Experience)
    End Sub

    Private Sub Tb_EditResignation_Click(sender As Object, e As EventArgs) Handles Tb_EditResignation.Click
        Edit_Detail(Grd_Resignation)
    End Sub

    Private Sub Tb_DeleteResignation_Click(sender As Object, e As EventArgs) Handles Tb_DeleteResignation.Click
        Delete_Detail(Grd_Resignation)
    End Sub

    ''' <summary>
    ''' A double-click on the qualification grid opens the current cell, like the Edit button does.
    ''' </summary>
    Private Sub Grd_Qualification_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Qualification.DoubleClick
        Edit_Detail(Grd_Qualification)
    End Sub

    ''' <summary>
    ''' The sender is the grid that raised the key, so Delete and F2 act on that grid's current row,
    ''' like its toolbar buttons.
    ''' </summary>
    Private Sub Detail_KeyUp(sender As Object, e As KeyEventArgs) Handles Grd_Qualification.KeyUp, Grd_Experience.KeyUp
        Select Case e.KeyCode
            Case Keys.Delete
                Delete_Detail(sender)
            Case Keys.F2
                Edit_Detail(sender)
        End Select
    End Sub
#End Region

#Region "Browse and list"
    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        ' Passing 0 for both ids means only the position counts, so the first loaded record is
        ' shown.
        Fill_All(0, 0, 0)
    End Sub

    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        ' RowPosition is the index into ds_saletax of the record on screen, so moving stops at
        ' index 0 and at Count - 1.
        If RowPosition - 1 < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
        Else
            Fill_All(0, RowPosition - 1, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        If RowPosition + 1 > ds_saletax.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
        Else
            Fill_All(0, RowPosition + 1, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        ' With an empty list this passes -1, and Fill_All leaves the screen blank.
        Fill_All(0, ds_saletax.Tables(0).Rows.Count - 1, 0)
    End Sub

    Private Sub Tb_find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Tab_Main.SelectedTab = Tab_List
    End Sub

    Private Sub Tab_List_Click(sender As Object, e As EventArgs) Handles Tab_List.Click
        ' Selecting the list tab without the Search right sends the user back to the entry tab.
        If Not HasRight("Search") Then Tab_Main.SelectedTab = Tab_Entry
    End Sub

    ''' <summary>
    ''' Lists the employees of the chosen year and company whose name holds the typed text.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        Cmd_Results = New MySqlCommand("SELECT Employee_id, Display_Id as 'Id', concat(Salutation, ' ', FirstName, ' ', SecondName) as 'Name', CNIC_No as 'CNIC', PersonalMobilePhone as 'Mobile' FROM employees_m WHERE VoucherType_Id=@vouchertype_id and FiscalYear_Id=@fiscalyear_id and Company_Id=@company_id and concat(FirstName, ' ', SecondName) like @name order by FirstName", conn)
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        ' The text is wrapped in % on both sides, and the pattern is compared with first and
        ' second name joined by a space. So "ali" finds it anywhere, and "Ali Kh" matches across
        ' both names. Empty text lists everyone in the scope.
        Cmd_Results.Parameters.AddWithValue("@name", "%" & Txt_NameFind.Text & "%")
        da_Results.SelectCommand = Cmd_Results
        ds_Results = New DataSet
        da_Results.Fill(ds_Results, "employees_m")
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        ' Column 0 holds Employee_id. It is hidden but still read by Grd_Results_DoubleClick.
        Grd_Results.Columns(0).Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means a record is open for Add or Edit, and loading another
        ' record would overwrite it.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        ' Fill_All finds the employee by id within the loaded list. If the id is not in
        ' ds_saletax, the first record is shown instead.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(0).Value, 0, 0)
    End Sub

    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Space opens the selected result, just like a double-click does.
        If e.KeyChar = ChrW(Keys.Space) Then Grd_Results_DoubleClick(sender, e)
    End Sub
#End Region

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        ' Padding on the MDI parent makes room at the left for the menu panel when it is shown,
        ' and removes the room when it is hidden; the button caption follows.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            p.Left = 0
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' When the only forms open are this one and the main window, the menu panel and its
        ' padding come back before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

#Region "Setup and layout"
    ' The settings row, one setting a line, for the Setup tab.
    Private Sub Fill_Setup(ByVal ds As DataSet)
        Grd_Setup.Rows.Clear()
        Grd_Setup.ColumnCount = 2
        Grd_Setup.Columns(0).HeaderText = "Setting"
        Grd_Setup.Columns(1).HeaderText = "Value"
        ' Without a settings row the grid keeps only its headers. Otherwise each column of the
        ' first row becomes one line, and "" turns a NULL into an empty value.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        For Each Col As DataColumn In ds.Tables(0).Columns
            Grd_Setup.Rows.Add(Col.ColumnName, ds.Tables(0).Rows(0)(Col) & "")
        Next
    End Sub

    Private Sub Grd_Setup_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim myvalue As String = InputBox(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        ' InputBox returns "" on Cancel, and VB treats Nothing as equal to "", so Cancel or an
        ' empty answer changes nothing. The value is written to the database at once, but the form
        ' fields read from the settings row change only at the next Setup_VoucherType.
        If myvalue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = myvalue
            ' The setting name becomes a quoted column name, with any backtick doubled; the value
            ' and the scope are passed as parameters.
            Dim cmd As New MySqlCommand("update vouchertype_emp set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmd.Parameters.AddWithValue("@value", myvalue)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            cmd.ExecuteNonQuery()
        End If
    End Sub

    ' The move and resize buttons sit above their panel: a drag moves the panel (with both its
    ' buttons), or widens and lengthens it, by how far the mouse has travelled.
    Private Sub Cmd_MoveFlpMaster_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseDown, Cmd_ResizeFlpMaster.MouseDown, Cmd_MovePanelDetail.MouseDown, Cmd_ResizeDetailPanel.MouseDown
        ' All four buttons share these fields. e.X and e.Y are measured inside the pressed button,
        ' so the grab point within the button is remembered.
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Cmd_MoveFlpMaster_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseUp, Cmd_ResizeFlpMaster.MouseUp, Cmd_MovePanelDetail.MouseUp, Cmd_ResizeDetailPanel.MouseUp
        dragging = False
    End Sub

    ''' <summary>
    ''' The button moves with the mouse, so each move shifts by the mouse's offset from the grab
    ''' point. Example: grabbed at x 10 and moved to x 14 gives a shift of 4; after that the pointer
    ''' sits at about x 10 again. Both buttons move with the panel so they stay in place over it.
    ''' </summary>
    Private Sub Cmd_MoveFlpMaster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseMove
        If dragging Then
            For Each C As Control In {Cmd_MoveFlpMaster, Cmd_ResizeFlpMaster, Flp_Master}
                C.Location = New Point(C.Left + e.X - beginX, C.Top + e.Y - beginY)
            Next
            Me.Refresh()
        End If
    End Sub

    Private Sub Cmd_ResizeFlpMaster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeFlpMaster.MouseMove
        If dragging Then
            Cmd_ResizeFlpMaster.Location = New Point(Cmd_ResizeFlpMaster.Left + e.X - beginX, Cmd_ResizeFlpMaster.Top + e.Y - beginY)
            ' The resize button moves by the same offset that the panel grows, so it stays at the
            ' panel's corner. For example, a drag 20 right and 10 down makes the panel 20 wider
            ' and 10 taller.
            Flp_Master.Size = New Size(Flp_Master.Width + e.X - beginX, Flp_Master.Height + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub

    Private Sub Cmd_MovePanelDetail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MovePanelDetail.MouseMove
        If dragging Then
            ' The detail tabs move together with both of their buttons, in the same way as the
            ' master panel.
            For Each C As Control In {Cmd_MovePanelDetail, Cmd_ResizeDetailPanel, Tab_Detail}
                C.Location = New Point(C.Left + e.X - beginX, C.Top + e.Y - beginY)
            Next
            Me.Refresh()
        End If
    End Sub

    Private Sub Cmd_ResizeDetailPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeDetailPanel.MouseMove
        If dragging Then
            Cmd_ResizeDetailPanel.Location = New Point(Cmd_ResizeDetailPanel.Left + e.X - beginX, Cmd_ResizeDetailPanel.Top + e.Y - beginY)
            ' The detail tabs grow by the drag offset, and the resize button follows their corner.
            Tab_Detail.Size = New Size(Tab_Detail.Width + e.X - beginX, Tab_Detail.Height + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub
#End Region
#Region "Attachments"
    ' Files of the record on the FTP server of the settings row (ftpServer_address), listed in
    ' employees_pic; in the pattern of the vehicle screen.
    Private Sub Show_Attachments()
        ' The columns are created only on the first call. The id and the stored file name are
        ' hidden, and only the original name is shown.
        If Grd_Attachment.ColumnCount = 0 Then
            Grd_Attachment.RowHeadersVisible = False
            CreateTextBoxCol(Grd_Attachment, "emppic_id", False, 0)
            CreateTextBoxCol(Grd_Attachment, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Attachment, "File Name(s)", True, 0)
        End If
        Grd_Attachment.RowCount = 0
        Dim Cmd As New MySqlCommand("select * from employees_pic where employee_id=@id order by emppic_id", conn)
        ' Val of an empty Txt_Id is 0, so with no record on screen the list comes back empty.
        Cmd.Parameters.AddWithValue("@id", Val(Txt_Id.Text))
        Dim pics As New DataSet
        Call New MySqlDataAdapter(Cmd).Fill(pics)
        For Each R As DataRow In pics.Tables(0).Rows
            Grd_Attachment.Rows.Add(R("emppic_id"), R("pic_filename"), R("original_filename"))
        Next
    End Sub

    Private Sub Tb_AddAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_AddAttachment.Click
        ' The Val check requires an id in Txt_Id; an Add fills it before the save.
        If Val(Txt_Id.Text) = 0 Then Exit Sub
        Dim file As New OpenFileDialog
        file.ShowDialog()
        ' Cancelling the dialog leaves FileName empty.
        If file.FileName = "" Then Exit Sub
        Dim fInfo As New IO.FileInfo(file.FileName)
        ' The limit is 1048576 bytes, the 1 MB named in the message.
        If fInfo.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name has the form user id, underscore, timestamp to the millisecond, then the
        ' original extension. This keeps uploads apart even when two users attach files with the
        ' same name. ftpServer_address is joined to the name directly, so it must already end with
        ' the path separator.
        Dim newFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fInfo.Extension
        Dim request As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & newFileName), Net.FtpWebRequest)
        request.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        request.Method = Net.WebRequestMethods.Ftp.UploadFile
        Dim fileContents As Byte() = IO.File.ReadAllBytes(file.FileName)
        Using requestStream As IO.Stream = request.GetRequestStream
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        ' GetResponse completes the upload, and only after it succeeds is the database row
        ' written. If the upload fails, the exception stops the handler before the insert.
        request.GetResponse().Close()
        Dim NewId As Long = NextAvailableID("employees_pic", "emppic_id", "")
        Dim cmd As New MySqlCommand("insert into employees_pic (emppic_id,employee_id,pic_filename,original_filename) values (@id,@owner,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@id", NewId)
        cmd.Parameters.AddWithValue("@owner", Val(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@pic_filename", newFileName)
        cmd.Parameters.AddWithValue("@original_filename", fInfo.Name)
        cmd.ExecuteNonQuery()
        Grd_Attachment.Rows.Add(NewId, newFileName, fInfo.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DeleteAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DeleteAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim Row As DataGridViewRow = Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y)
        ' The file is deleted from the server first. If that throws, the database row and the grid
        ' line are kept.
        Dim reqFTP As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & Row.Cells("pic_filename").Value), Net.FtpWebRequest)
        reqFTP.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        reqFTP.Method = Net.WebRequestMethods.Ftp.DeleteFile
        reqFTP.GetResponse().Close()
        Dim cmd As New MySqlCommand("delete from employees_pic where emppic_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", Row.Cells("emppic_id").Value)
        cmd.ExecuteNonQuery()
        Grd_Attachment.Rows.Remove(Row)
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DownloadAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DownloadAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim Row As DataGridViewRow = Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y)
        Dim wc As New Net.WebClient()
        wc.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        Dim saveit As New SaveFileDialog
        ' The save dialog suggests the original file name, while the download reads the stored
        ' name from the server.
        saveit.FileName = Row.Cells("File Name(s)").Value
        If saveit.ShowDialog() <> DialogResult.OK Then Exit Sub
        wc.DownloadFile(ftpServer_address & Row.Cells("pic_filename").Value, saveit.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub
#End Region
End Class
