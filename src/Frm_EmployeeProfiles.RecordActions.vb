' Runs the employee profile screen, where each profile ties a date, employee, letter head,
' customer type, holiday list, allowed flag and amount to a company, fiscal year and voucher type.
' Setup_VoucherType reads the settings row from vouchertype_employeeprofile into shared fields
' that set row visibility, captions and the voucher-type filters the pickers use when they drop
' down, and it fills the Setup grid from that row. Fill_Master loads the profiles with their
' lookup names into ds_saletax, Fill_All shows one by RowPosition, and AddorEdit holds the mode
' that Save reads.
Imports MySql.Data.MySqlClient

' The jobs of the employee profile (date, employee, letter head, customer type, holiday list,
' allowed, amount), in the pattern of the other master screens: browse with the navigation bar,
' add, edit, save, revert, delete, and list.
Partial Public Class Frm_EmployeeProfiles

    ''' <summary>
    ''' Grants the action only if a rights row exists for the logged-in user, this form's voucher
    ''' type in Me.Tag and the named access type. On denial it shows the message itself and returns
    ''' False.
    ''' </summary>
    Private Function HasRight(AccessTypeName As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessTypeName)
        ' No matching row gives Nothing from ExecuteScalar, which converts to 0 and counts as
        ' denied.
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Anchors the form at the parent's top-left, 7 pixels smaller each way than mdiMain's display
    ''' rectangle.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_EmployeeProfiles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next field.
        If e.KeyChar = Chr(Keys.Enter) And Not Me.ActiveControl Is Nothing Then
            ' Moves forward among tab stops, into nested controls, wrapping at the end; the Enter
            ' key is then marked as handled.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_EmployeeProfiles_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A user without the Open right never sees the loaded form, because it is disposed at
        ' once.
        If Not HasRight("Open") Then Me.Dispose() : Exit Sub
        Log(Me.Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Lbl_FormCaption.Text = Me.Text
        LockTextbox(Txt_DisplayId)
        ' Only the display id is shown. The hidden internal id still holds the record's key for
        ' edit, save and delete.
        Txt_Id.Visible = False
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Company, Global_CompanyId)
        ' A bound year or company replaces the global choice, and its combo is disabled.
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) : Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id) : Cmb_Company.Enabled = False
        ' Needs both combos set, so it runs last.
        Setup_VoucherType()
    End Sub

    Private Sub Setup_VoucherType()
        ' Also reached from the combo handler; changes made before the form is created are
        ' ignored.
        If Not Me.Created Then Exit Sub
        ' The year and company ids are concatenated into the settings query, so both must be
        ' numeric first.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' The Setup tab page is removed for users without the Setup right.
        If CInt(cmd.ExecuteScalar) = 0 Then Tab_Main.TabPages.Remove(Tab_Setup)
        ' There is one settings row per company, fiscal year and voucher type. Several rows leave
        ' the last one's values; none leaves the fields as they were.
        Dim ds As DataSet = MyDataSet("select * from vouchertype_employeeprofile where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_employeeprofile")
        For Each row As DataRow In ds.Tables(0).Rows
            NavigationBar_Visible = row("NavigationBar_Visible")
            StartupTab_Name = row("StartupTab_Name")
            LetterHeadID_Visible = row("LetterHeadID_Visible")
            LetterHeadID_Caption = row("LetterHeadID_Caption")
            ' The *_VoucherTypeId settings are read when a picker drops down and narrow its list
            ' to that voucher type.
            LetterHead_VoucherTypeId = row("LetterHead_VoucherTypeId")
            CustomerTypeId_Visible = row("CustomerTypeId_Visible")
            CustomerTypeId_Caption = row("CustomerTypeId_Caption")
            CustomerType_VoucherTypeId = row("CustomerType_VoucherTypeId")
            HolidayListId_Visible = row("HolidayListId_Visible")
            HolidayListId_Caption = row("HolidayListId_Caption")
            HolidayList_VoucherTypeId = row("HolidayList_VoucherTypeId")
            EmployeeId_Visible = row("EmployeeId_Visible")
            EmployeeId_Caption = row("EmployeeId_Caption")
            Employee_VoucherTypeId = row("Employee_VoucherTypeId")
            Allowed_Visible = row("Allowed_Visible")
            Allowed_Caption = row("Allowed_Caption")
            Amount_visible = row("Amount_visible")
            Amount_caption = row("Amount_caption")
        Next
        ' The Setup grid shows the raw settings row, including the values just read.
        Fill_Setup(ds)
        ' The employee is picked in the Employee row (its settings are the EmployeeId_ ones).
        Tlp_Employee.Visible = False
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
        ' Each flag shows its row only when it is 1.
        Tlp_LetterHead.Visible = IIf(LetterHeadID_Visible = 1, True, False)
        Tlp_CustomerType.Visible = IIf(CustomerTypeId_Visible = 1, True, False)
        Tlp_HolidayList.Visible = IIf(HolidayListId_Visible = 1, True, False)
        Tlp_Emp.Visible = IIf(EmployeeId_Visible = 1, True, False)
        Tlp_Allowed.Visible = IIf(Allowed_Visible = 1, True, False)
        Tlp_Amount.Visible = IIf(Amount_visible = 1, True, False)
        ' An empty caption keeps the label text set in the designer.
        If LetterHeadID_Caption <> "" Then Lbl_LetterHead.Text = LetterHeadID_Caption
        If CustomerTypeId_Caption <> "" Then Lbl_CustomerType.Text = CustomerTypeId_Caption
        If HolidayListId_Caption <> "" Then Lbl_HolidayList.Text = HolidayListId_Caption
        If EmployeeId_Caption <> "" Then Lbl_Emp.Text = EmployeeId_Caption
        If Allowed_Caption <> "" Then Lbl_Allowed.Text = Allowed_Caption
        If Amount_caption <> "" Then Lbl_Amount.Text = Amount_caption
        ' Picked by page name and only when the page is present, so a Setup page removed above
        ' cannot become the startup tab.
        If StartupTab_Name <> "" AndAlso Tab_Main.TabPages.ContainsKey(StartupTab_Name) Then Tab_Main.SelectedTab = Tab_Main.TabPages(StartupTab_Name)
        SetRecordStatus("lock")
        ' Locks the fields and loads every profile of the current year and company at the first
        ' row.
        Tb_Refresh_Click(Me, Nothing)
    End Sub

    Private Sub Cmb_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        ' A change while adding or editing reloads nothing, keeping the fields being entered.
        If AddorEdit <> "" Then Exit Sub
        Setup_VoucherType()
    End Sub

    ''' <summary>
    ''' EmployeeProfile_Id -1 loads every profile of this voucher type, year and company; any other
    ''' value only that one.
    ''' </summary>
    Public Sub Fill_Master(ByVal EmployeeProfile_Id As Long, ByVal rowPosition As Long)
        ' Left joins keep a profile whose employee, letter head, customer type or holiday list row
        ' is missing, and ifnull turns a missing name into an empty string. customer_type is
        ' joined twice, as ct for the customer type and hl for the holiday list, since both ids
        ' point into that table. With -1 the id condition is not added, though @id is always
        ' bound.
        sqlCmd_saletax = New MySqlCommand("SELECT employee_profiles.*, concat(employees_m.FirstName, ' ', employees_m.SecondName) as employee_name, ifnull(letterheads.letterhead_name,'') as letterhead_name, ifnull(ct.customertype_name,'') as customertype_name, ifnull(hl.customertype_name,'') as holidaylist_name " &
                                          "FROM employee_profiles LEFT OUTER JOIN employees_m ON employee_profiles.employee_id = employees_m.Employee_id " &
                                          "LEFT OUTER JOIN letterheads ON employee_profiles.letterhead_id = letterheads.letterhead_id " &
                                          "LEFT OUTER JOIN customer_type ct ON employee_profiles.customertype_id = ct.customertype_id " &
                                          "LEFT OUTER JOIN customer_type hl ON employee_profiles.holidaylist_id = hl.customertype_id " &
                                          "WHERE employee_profiles.vouchertype_id=@vouchertype_id and employee_profiles.fiscalyear_id=@fiscalyear_id and employee_profiles.companies_id=@companies_id" & IIf(EmployeeProfile_Id = -1, "", " and employee_profiles.employeeprofile_id=@id") & " order by employee_profiles.display_id", conn)
        sqlCmd_saletax.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_saletax.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@id", EmployeeProfile_Id)
        da_saletax.SelectCommand = sqlCmd_saletax
        ' Reset clears both rows and schema, so the joined columns come only from this query.
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "employee_profiles")
        RowPosition = rowPosition
        ' Shows the requested row; beyond the last row the fields are blank.
        Fill_All(RowPosition)
    End Sub

    Private Sub Fill_All(ByVal Position As Long)
        ' Displaying a record needs the Search right; without it the fields stay as they were.
        If Not HasRight("Search") Then Exit Sub
        Blank_All()
        Txt_StandingCount.Text = ds_saletax.Tables(0).Rows.Count
        ' Positions outside 0 to count-1, including -1 on an empty table, show blank fields and 0.
        ' With 4 rows, position 2 shows 3 of 4.
        If Position < 0 Or Position > ds_saletax.Tables(0).Rows.Count - 1 Then Txt_StandingAt.Text = 0 : Exit Sub
        Txt_StandingAt.Text = Position + 1
        With ds_saletax.Tables(0).Rows(Position)
            Txt_Id.Text = .Item("employeeprofile_id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_Main.Value = .Item("dated")
            SlcMultiCombo_Emp.MyId = .Item("employee_id")
            ' concat over a missing employee row yields NULL, which is shown as an empty name.
            SlcMultiCombo_Emp.MyText = IIf(IsDBNull(.Item("employee_name")), "", .Item("employee_name"))
            SlcMultiCombo_LetterHead.MyId = .Item("letterhead_id")
            SlcMultiCombo_LetterHead.MyText = .Item("letterhead_name")
            SlcMultiCombo_CustomerType.MyId = .Item("customertype_id")
            SlcMultiCombo_CustomerType.MyText = .Item("customertype_name")
            SlcMultiCombo_HolidayList.MyId = .Item("holidaylist_id")
            SlcMultiCombo_HolidayList.MyText = .Item("holidaylist_name")
            ' Only an allowed value of 1 reads as Yes.
            Cmb_Allowed.Text = IIf(.Item("allowed") = 1, "Yes", "No")
            Txt_Amount.Text = .Item("amount")
            RecordOwner_UserId = .Item("Owner_Id")
        End With
    End Sub

    Public Sub Blank_All()
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Main.Value = Now
        ' Each of the four pickers gets an empty id and text, so Save's numeric check on the
        ' employee fails until one is picked.
        For Each Slc As slcMultiCombo.slcMultiCombo In {SlcMultiCombo_Emp, SlcMultiCombo_LetterHead, SlcMultiCombo_CustomerType, SlcMultiCombo_HolidayList}
            Slc.MyId = ""
            Slc.MyText = ""
        Next
        Cmb_Allowed.SelectedIndex = 0
        ' A new record starts with an amount of 0.
        Txt_Amount.Text = 0
    End Sub

    ''' <summary>
    ''' "lock" is browse mode with the record toolbar, "unlock" edit mode with only Save and Revert.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Anything but "unlock" means browse mode.
        Dim Editing As Boolean = (Status = "unlock")
        ' The whole entry panel is enabled or disabled at once, so every field in it follows the
        ' mode.
        Flp_Master.Enabled = Editing
        Tb_Add.Visible = Not Editing
        Tb_Delete.Visible = Not Editing
        Tb_Edit.Visible = Not Editing
        Tb_find.Visible = Not Editing
        Tb_Revert.Visible = Editing
        Tb_Save.Visible = Editing
        Tb_Navigation.Enabled = Not Editing
        ' A combo fixed by its bound flag stays disabled in both modes.
        Cmb_Company.Enabled = Not Editing And Company_Bounded <> 1
        Cmb_FiscalYear.Enabled = Not Editing And FiscalYear_Bounded <> 1
    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        Blank_All()
        AddorEdit = "Add"
        SetRecordStatus("unlock")
        ' These ids are shown only; Save fetches fresh ones before inserting.
        Txt_Id.Text = NextAvailableID("employee_profiles", "employeeprofile_id")
        ' Display ids count within the chosen year, company and voucher type.
        Txt_DisplayId.Text = NextAvailableID("employee_profiles", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        Dt_Main.Focus()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' Edit needs a record on screen.
        If Txt_Id.Text = "" Then Exit Sub
        AddorEdit = "Edit"
        SetRecordStatus("unlock")
        Dt_Main.Focus()
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        AddorEdit = ""
        SetRecordStatus("lock")
        ' Refills from the rows already loaded at RowPosition, so an abandoned Add shows whatever
        ' was showing before it.
        Fill_All(RowPosition)
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        ' Nothing is saved without an employee or with an amount that is not a number.
        If Not IsNumeric(SlcMultiCombo_Emp.MyId) Then
            MsgBox("Select " & Lbl_Emp.Text, MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not IsNumeric(Txt_Amount.Text) Then
            MsgBox("Invalid " & Lbl_Amount.Text, MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Cmd As MySqlCommand
        Select Case AddorEdit
            Case "Add"
                ' Fetched again so the insert uses ids that are free at save time, not those shown
                ' when Add was pressed.
                Txt_Id.Text = NextAvailableID("employee_profiles", "employeeprofile_id")
                Txt_DisplayId.Text = NextAvailableID("employee_profiles", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                Cmd = New MySqlCommand("insert into employee_profiles (employeeprofile_id, vouchertype_id, display_id, dated, employee_id, letterhead_id, customertype_id, holidaylist_id, allowed, amount, fiscalyear_id, companies_id, Owner_Id) values (@id, @vouchertype_id, @display_id, @dated, @employee_id, @letterhead_id, @customertype_id, @holidaylist_id, @allowed, @amount, @fiscalyear_id, @companies_id, @owner_id)", conn)
                Cmd.Parameters.AddWithValue("@owner_id", CurrentUser_Id)
            Case "Edit"
                Cmd = New MySqlCommand("update employee_profiles set dated=@dated, employee_id=@employee_id, letterhead_id=@letterhead_id, customertype_id=@customertype_id, holidaylist_id=@holidaylist_id, allowed=@allowed, amount=@amount where employeeprofile_id=@id", conn)
            Case Else
                ' With AddorEdit empty there is nothing to save.
                Exit Sub
        End Select
        ' Every parameter is bound for both statements; the update uses only the profile fields
        ' and @id.
        Cmd.Parameters.AddWithValue("@id", Txt_Id.Text)
        Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
        Cmd.Parameters.AddWithValue("@dated", Dt_Main.Value)
        Cmd.Parameters.AddWithValue("@employee_id", MyConvertToDecimal(SlcMultiCombo_Emp.MyId))
        Cmd.Parameters.AddWithValue("@letterhead_id", MyConvertToDecimal(SlcMultiCombo_LetterHead.MyId))
        Cmd.Parameters.AddWithValue("@customertype_id", MyConvertToDecimal(SlcMultiCombo_CustomerType.MyId))
        Cmd.Parameters.AddWithValue("@holidaylist_id", MyConvertToDecimal(SlcMultiCombo_HolidayList.MyId))
        Cmd.Parameters.AddWithValue("@allowed", IIf(Cmb_Allowed.Text = "Yes", 1, 0))
        Cmd.Parameters.AddWithValue("@amount", MyConvertToDecimal(Txt_Amount.Text))
        Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        Cmd.ExecuteNonQuery()
        ' AddorEdit is still set here and chooses between APPENDED and UPDATE; the employee name
        ' is the logged text.
        Log(Me.Tag, IIf(AddorEdit = "Add", "APPENDED", "UPDATE"), SlcMultiCombo_Emp.MyText)
        ' Taken before the reload clears Txt_Id.
        Dim SavedId As Long = Txt_Id.Text
        AddorEdit = ""
        SetRecordStatus("lock")
        ' Reloads the full list at the first row, then moves to the saved profile. If it is found
        ' at index 7, RowPosition becomes 7 and the bar shows 8.
        Fill_Master(-1, 0)
        For i As Integer = 0 To ds_saletax.Tables(0).Rows.Count - 1
            If ds_saletax.Tables(0).Rows(i)("employeeprofile_id") = SavedId Then RowPosition = i : Fill_All(i)
        Next
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        ' Only a Yes answer deletes.
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim Cmd As New MySqlCommand("delete from employee_profiles where employeeprofile_id=@id", conn)
        Cmd.Parameters.AddWithValue("@id", Txt_Id.Text)
        Cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", SlcMultiCombo_Emp.MyText)
        ' Reloads at the old position, where the following profile now sits.
        Fill_Master(-1, RowPosition)
        ' If the deleted profile was last, the position drops to the new last row, for example
        ' from 4 to 3 when 4 rows remain. An emptied list gives -1 and blank fields.
        If RowPosition > ds_saletax.Tables(0).Rows.Count - 1 Then RowPosition = ds_saletax.Tables(0).Rows.Count - 1 : Fill_All(RowPosition)
    End Sub

    Private Sub Tb_Refresh_Click(sender As Object, e As EventArgs) Handles Tb_Refresh.Click
        ' No query runs until both combos hold numeric ids.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Fill_Master(-1, 0)
    End Sub

    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        RowPosition = 0
        ' Shows blank fields when the list is empty.
        Fill_All(RowPosition)
    End Sub

    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        RowPosition -= 1
        ' Before the first row, the message shows and the position returns to 0; the first profile
        ' stays on screen.
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(RowPosition)
        End If
    End Sub

    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        RowPosition += 1
        ' Past the last row: with 3 rows, position 3 returns to 2 and the third profile stays
        ' shown.
        If RowPosition > ds_saletax.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_saletax.Tables(0).Rows.Count - 1
        Else
            Fill_All(RowPosition)
        End If
    End Sub

    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        ' An empty list gives -1 here, which shows as blank fields.
        RowPosition = ds_saletax.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)
    End Sub

    Private Sub Tb_find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        ' Opens the list tab only; Cmd_ShowResults runs the search.
        Tab_Main.SelectedTab = Tab_List
    End Sub

    ''' <summary>
    ''' Lists the profiles of the chosen year and company whose employee name holds the typed text.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' The hidden first column carries employeeprofile_id for the double-click handler. The
        ' filter is on the employee's full name wrapped in %, so an empty box lists every profile
        ' whose employee row exists; a missing employee makes the concat NULL, and LIKE then
        ' fails.
        Cmd_Results = New MySqlCommand("SELECT employee_profiles.employeeprofile_id, employee_profiles.display_id as 'Id', employee_profiles.dated as 'Date', concat(employees_m.FirstName, ' ', employees_m.SecondName) as 'Employee', if(employee_profiles.allowed=1,'Yes','No') as 'Allowed', employee_profiles.amount as 'Amount' FROM employee_profiles LEFT OUTER JOIN employees_m ON employee_profiles.employee_id = employees_m.Employee_id WHERE employee_profiles.vouchertype_id=@vouchertype_id and employee_profiles.fiscalyear_id=@fiscalyear_id and employee_profiles.companies_id=@companies_id and concat(employees_m.FirstName, ' ', employees_m.SecondName) like @name order by employee_profiles.display_id", conn)
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@name", "%" & Txt_NameFind.Text & "%")
        da_Results.SelectCommand = Cmd_Results
        ds_Results = New DataSet
        da_Results.Fill(ds_Results, "employee_profiles")
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns(0).Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' Opening another profile is refused while Revert shows, that is, while adding or editing.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A value of -1 means there is no current cell.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        ' Loads just this profile, so navigation shows 1 of 1 until the list is reloaded.
        Fill_Master(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(0).Value, 0)
    End Sub

    Private Sub Fill_Picker(Slc As slcMultiCombo.slcMultiCombo, Sql As String)
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@text", Slc.MyText)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Slc.Table = dt
        Slc.DisplayMember = "Id"
        Slc.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_Emp_Dropdown() Handles SlcMultiCombo_Emp.Dropdown
        ' An Employee_VoucherTypeId of 0 lists every employee of the year and company; any other
        ' value, say 12, appends "and VoucherType_Id=12".
        Fill_Picker(SlcMultiCombo_Emp, "select Employee_id as 'Id', concat(FirstName, ' ', SecondName) as 'Name' from employees_m where FiscalYear_Id=@fiscalyear_id and Company_Id=@companies_id" & IIf(Employee_VoucherTypeId = 0, "", " and VoucherType_Id=" & Employee_VoucherTypeId) & " and concat(FirstName, ' ', SecondName) like CONCAT('%', @text, '%') order by FirstName")
    End Sub

    Private Sub SlcMultiCombo_LetterHead_Dropdown() Handles SlcMultiCombo_LetterHead.Dropdown
        Fill_Picker(SlcMultiCombo_LetterHead, "select letterhead_id as 'Id', letterhead_name as 'Name' from letterheads where FiscalYear_Id=@fiscalyear_id and Company_Id=@companies_id and letterhead_name like CONCAT('%', @text, '%') order by letterhead_name")
    End Sub

    Private Sub SlcMultiCombo_CustomerType_Dropdown() Handles SlcMultiCombo_CustomerType.Dropdown
        ' Always filtered by CustomerType_VoucherTypeId with no special case for 0, so 0 lists
        ' only the types stored with voucher type 0.
        Fill_Picker(SlcMultiCombo_CustomerType, "select customertype_id as 'Id', customertype_name as 'Name' from customer_type where fiscalyear_id=@fiscalyear_id and company_id=@companies_id and VoucherType_Id=" & CustomerType_VoucherTypeId & " and customertype_name like CONCAT('%', @text, '%') order by customertype_name")
    End Sub

    Private Sub SlcMultiCombo_HolidayList_Dropdown() Handles SlcMultiCombo_HolidayList.Dropdown
        ' Holiday lists are also stored in customer_type and differ from customer types only by
        ' the voucher type read into HolidayList_VoucherTypeId.
        Fill_Picker(SlcMultiCombo_HolidayList, "select customertype_id as 'Id', customertype_name as 'Name' from customer_type where fiscalyear_id=@fiscalyear_id and company_id=@companies_id and VoucherType_Id=" & HolidayList_VoucherTypeId & " and customertype_name like CONCAT('%', @text, '%') order by customertype_name")
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        ' A hidden menu gets 230 pixels of left padding and its panel shown; a visible one gets 0
        ' and is hidden, and the caption flips to match.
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
        ' With only two forms open, the menu panel and its padding are restored before the form is
        ' disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Cmb_Company_DropDown(sender As Object, e As EventArgs) Handles Cmb_Company.DropDown
        ' Refilled at every drop-down, so companies added since the form opened appear.
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        ' Refilled at every drop-down, so newly added fiscal years appear.
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub Tab_List_Click(sender As Object, e As EventArgs) Handles Tab_List.Click
        ' Without the Search right, a click on the list tab sends the user back to the entry tab.
        If Not HasRight("Search") Then Tab_Main.SelectedTab = Tab_Entry
    End Sub

    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Space opens the current result just as a double-click does.
        If e.KeyChar = ChrW(Keys.Space) Then Grd_Results_DoubleClick(sender, e)
    End Sub

    ' The settings row, one setting a line, for the Setup tab.
    Private Sub Fill_Setup(ByVal ds As DataSet)
        ' Rebuilt each time: the grid is cleared, given two columns, then filled with one line per
        ' column of the first settings row.
        Grd_Setup.Rows.Clear()
        Grd_Setup.ColumnCount = 2
        Grd_Setup.Columns(0).HeaderText = "Setting"
        Grd_Setup.Columns(1).HeaderText = "Value"
        ' With no settings row, only the headers are left.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        For Each Col As DataColumn In ds.Tables(0).Columns
            ' Appending an empty string turns a DBNull value into empty text.
            Grd_Setup.Rows.Add(Col.ColumnName, ds.Tables(0).Rows(0)(Col) & "")
        Next
    End Sub

    Private Sub Grd_Setup_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The prompt is the setting's name, and the default is its current value.
        Dim myvalue As String = InputBox(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        ' InputBox gives an empty string on Cancel, and comparing with Nothing treats Nothing as
        ' empty, so Cancel or an emptied box changes nothing.
        If myvalue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = myvalue
            ' The setting name becomes the column name in backquotes, with any backquote doubled.
            ' The row updated is the one for the chosen company, fiscal year and voucher type, and
            ' the form applies the new value only when Setup_VoucherType runs again.
            Dim cmd As New MySqlCommand("update vouchertype_employeeprofile set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmd.Parameters.AddWithValue("@value", myvalue)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            cmd.ExecuteNonQuery()
        End If
    End Sub

    ' The move and resize buttons sit above the panel: a drag moves the panel (with both its
    ' buttons), or widens and lengthens it, by how far the mouse has travelled.
    Private Sub Cmd_MoveFlpMaster_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseDown, Cmd_ResizeFlpMaster.MouseDown
        ' Both buttons share this handler and the dragging flag; the start point is in the pressed
        ' button's own coordinates.
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Cmd_MoveFlpMaster_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseUp, Cmd_ResizeFlpMaster.MouseUp
        ' Releasing either button ends the drag.
        dragging = False
    End Sub

    Private Sub Cmd_MoveFlpMaster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseMove
        If dragging Then
            For Each C As Control In {Cmd_MoveFlpMaster, Cmd_ResizeFlpMaster, Flp_Master}
                ' Because the move button travels with the mouse, e.X - beginX is the step since
                ' the last move. Pressed at (10,5) and moved to (14,5), all three controls shift 4
                ' pixels right, and the pointer is back at (10,5) on the button.
                C.Location = New Point(C.Left + e.X - beginX, C.Top + e.Y - beginY)
            Next
            Me.Refresh()
        End If
    End Sub

    Private Sub Cmd_ResizeFlpMaster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeFlpMaster.MouseMove
        If dragging Then
            ' The resize button follows the pointer, while the panel keeps its top-left corner and
            ' grows or shrinks by the same step in width and height.
            Cmd_ResizeFlpMaster.Location = New Point(Cmd_ResizeFlpMaster.Left + e.X - beginX, Cmd_ResizeFlpMaster.Top + e.Y - beginY)
            Flp_Master.Size = New Size(Flp_Master.Width + e.X - beginX, Flp_Master.Height + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub
End Class
