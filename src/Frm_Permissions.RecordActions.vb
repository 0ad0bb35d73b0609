' Keeps a list of oep_permissions rows for the voucher type in Me.Tag and the chosen fiscal year
' and company in ds_saletax, and shows the row at RowPosition through Fill_All. Shown checks the
' Open right and picks the company and year. Setup_VoucherType then reads the settings row, fills
' the free-text lists, locks the form and loads the list. Add and Edit set AddorEdit and unlock
' the panels; Save builds its insert or update from the two column-to-control tables, clears
' AddorEdit, reloads and locks again. While AddorEdit is set, a change of company or year does not
' reload anything. Attachments are uploaded to the FTP folder named in the settings and listed in
' oep_permissions_pic.
Imports MySql.Data.MySqlClient

' The jobs of the overseas-employment permission record (permission, employer, employment,
' benefits, demand by skill and the checklist): open, browse with the navigation bar, add, edit,
' save, revert (revert_saletax), delete and list; in the pattern of the other HR screens. The
' record is one row of oep_permissions.
Partial Public Class Frm_Permissions

    ' The columns of oep_permissions and the boxes they are saved from and shown in.
    Private Function Permission_Fields() As Object(,)
        ' Each pair is a column name and the control that shows it. Fill_All and Tb_Save_Click
        ' both walk this table, and the column name doubles as the SQL parameter name, so a new
        ' text column needs only one entry here. Save trims the text.
        Return New Object(,) {
            {"PTN", Txt_PTN}, {"Demand", Txt_Demand}, {"DemandDate", Txt_DemandDate}, {"POA_No", Txt_POA_No}, {"PoaDate", Txt_PoaDate},
            {"EmployerType", cmb_EmployerType}, {"Employer_Name", Txt_Employer_Name}, {"Employer_National_Id", Txt_Employer_National_Id},
            {"EmployerAddress", Txt_EmployerAddress}, {"Employer_Country", Cmb_Employer_Country}, {"Employer_Phone", Txt_Employer_Phone},
            {"Employer_Fax", Txt_Employer_Fax}, {"Employer_Email", Txt_Employer_Email}, {"Employer_Website", Txt_Employer_Website},
            {"Employment_Detail_Id", Txt_Employment_Detail_Id}, {"employment_trade_category", Cmb_employment_trade_category},
            {"employment_job_title", Txt_employment_job_title}, {"employment_place_of_duty", Cmb_employment_place_of_duty},
            {"benefits_accomodation", Cmb_benefits_accomodation}, {"benefits_accomodation_detail", txt_benefits_accomodation},
            {"benefits_freefood", Cmb_benefits_freefood}, {"benefits_freefood_detail", txt_benefits_freefood},
            {"benefits_freeticket", Cmb_benefits_freeticket}, {"benefits_freeticket_detail", Txt_benefits_freeticket},
            {"benefits_freemedical", Cmb_benefits_freemedical}, {"benefits_freemedical_detail", Txt_benefits_freemedical},
            {"benefits_healthinsurance", Cmb_benefits_healthinsurance}, {"benefits_healthinsurance_detail", Txt_benefits_healthinsurance},
            {"benefits_transportation", Cmb_benefits_transportation}, {"benefits_transportation_detail", txt_benefits_transportation},
            {"benefits_others", Cmb_benefits_others}, {"benefits_others_detail", Txt_benefits_others},
            {"Q1", Cmb_Q1}, {"Q2", Cmb_Q2}, {"Q3", Cmb_Q3}, {"Q4", Cmb_Q4}, {"Q5", Cmb_Q5}, {"Q6", Cmb_Q6}, {"Q7", Cmb_Q7}, {"Q8", Cmb_Q8}, {"Q9", Cmb_Q9}}
    End Function

    ' The numeric columns; an empty or non-numeric box is saved as 0.
    Private Function Permission_Figures() As Object(,)
        ' Fill_All shows these through Val, and Save writes them through MyConvertToDecimal.
        Return New Object(,) {
            {"employment_no_of_persons_requested", Txt_employment_no_of_persons_requested}, {"employment_no_of_persons_granted", Txt_employment_no_of_persons_granted},
            {"employment_no_of_persons_registered", Txt_employment_no_of_persons_registered}, {"employment_no_of_persons_reg_requests", Txt_employment_no_of_persons_reg_requests},
            {"employment_contract_period", Txt_employment_contract_period}, {"employment_overtime", Txt_employment_overtime},
            {"employment_salary", Txt_employment_salary}, {"employment_working_hours", Txt_employment_working_hours},
            {"Demand_UnSkilled", Txt_Demand_UnSkilled}, {"Demand_SemiSkilled", Txt_Demand_SemiSkilled}, {"Demand_Skilled", Txt_Demand_Skilled},
            {"Demand_HighlySkilled", Txt_Demand_HighlySkilled}, {"Demand_HighlyQualified", Txt_Demand_HighlyQualified}}
    End Function

    ''' <summary>
    ''' Checks the rights table for this module (Me.Tag), the logged-in user name and the access
    ''' type. With no matching row, ExecuteScalar returns Nothing, which converts to 0, so the user
    ''' is refused with a message.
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
    ''' Docks the form at the top left of the MDI window and fills its client area, less 7 pixels
    ''' each way.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Permissions_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next field.
        If e.KeyChar = Chr(Keys.Enter) And Not Me.ActiveControl Is Nothing Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_Permissions_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Without the Open right the form is disposed before anything is loaded or logged.
        If Not HasRight("Open") Then Me.Dispose() : Exit Sub
        Log(Me.Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Lbl_FormCaption.Text = Me.Text
        LockTextbox(Txt_DisplayId)
        Txt_Id.Visible = False
        Cmb_Company_DropDown(Me, e)
        Cmb_FiscalYear_DropDown(Me, e)
        ' The global year and company come first; a bounded year or company then overrides them
        ' and locks the combo.
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Company, Global_CompanyId)
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) : Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id) : Cmb_Company.Enabled = False
        Setup_VoucherType()
    End Sub

    Private Sub Setup_VoucherType()
        ' Selection changes can fire while the combos are filled, before the form exists; those
        ' early calls do nothing, and Shown makes the real call.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' The Setup tab is removed for users without the Setup right; nothing here adds it back.
        If CInt(cmd.ExecuteScalar) = 0 Then Tab_Main.TabPages.Remove(Tab_Setup)
        Dim ds As DataSet = MyDataSet("select * from vouchertype_oep where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_oep")
        ' If several settings rows match, the last one wins. If none match, the previous settings
        ' and FTP address stay in force.
        For Each row As DataRow In ds.Tables(0).Rows
            NavigationBar_Visible = row("NavigationBar_Visible")
            StartupTab_Name = row("StartupTab_Name")
            ftpServer_address = row("ftpServer_address")
        Next
        Fill_Setup(ds)
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
        ' The free-text lists offer what earlier permissions hold.
        For Each F As Object() In {New Object() {"EmployerType", cmb_EmployerType}, New Object() {"Employer_Country", Cmb_Employer_Country}, New Object() {"employment_trade_category", Cmb_employment_trade_category}, New Object() {"employment_place_of_duty", Cmb_employment_place_of_duty}}
            F(1).Items.Clear()
            For Each row As DataRow In MyDataSet("select distinct " & F(0) & " from oep_permissions where " & F(0) & "<>'' order by 1", "oep_permissions").Tables(0).Rows
                F(1).Items.Add(row(0))
            Next
        Next
        ' The startup tab is chosen only if a tab page with that name exists.
        If StartupTab_Name <> "" AndAlso Tab_Main.TabPages.ContainsKey(StartupTab_Name) Then Tab_Main.SelectedTab = Tab_Main.TabPages(StartupTab_Name)
        SetRecordStatus("lock")
        ' Loads the list in locked mode, so the screen opens on the remembered position or the
        ' first permission.
        Tb_Refresh_Click(Me, Nothing)
    End Sub

    ' The settings row, one setting a line, for the Setup tab.
    Private Sub Fill_Setup(ByVal ds As DataSet)
        ' The grid is rebuilt on every call, with one line per column of the first settings row; &
        ' "" turns a NULL into an empty value.
        Grd_Setup.Rows.Clear()
        Grd_Setup.ColumnCount = 2
        Grd_Setup.Columns(0).HeaderText = "Setting"
        Grd_Setup.Columns(1).HeaderText = "Value"
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        For Each Col As DataColumn In ds.Tables(0).Columns
            Grd_Setup.Rows.Add(Col.ColumnName, ds.Tables(0).Rows(0)(Col) & "")
        Next
    End Sub

    Private Sub Grd_Setup_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' InputBox returns an empty string on Cancel, and comparing with Nothing treats empty as
        ' Nothing. So Cancel, or clearing the box, changes nothing, and a setting cannot be
        ' emptied here.
        Dim myvalue As String = InputBox(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        If myvalue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = myvalue
            ' The column name comes from the grid cell, with any backtick doubled so it stays one
            ' quoted identifier; the value and the keys go in as parameters.
            Dim cmd As New MySqlCommand("update vouchertype_oep set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmd.Parameters.AddWithValue("@value", myvalue)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Cmb_Company_DropDown(sender As Object, e As EventArgs) Handles Cmb_Company.DropDown
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub Cmb_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        ' While a record is being added or edited, the settings and the list are not reloaded.
        If AddorEdit <> "" Then Exit Sub
        Setup_VoucherType()
    End Sub

    ' Removes the floating editors (controls named ...Holder...) a screen may have put up.
    Private Sub Dispose_Holder()
        ' Disposing a control removes it from Me.Controls mid-loop, so each removal restarts the
        ' scan through recursion. The scan ends when no control name contains "Holder".
        For Each Ctrl As Control In Me.Controls
            If InStr(Ctrl.Name, "Holder") > 0 Then
                Ctrl.Dispose()
                Dispose_Holder()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Tb_Refresh_Click(sender As Object, e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The command, adapter and dataset are form fields holding the browsed list; Reset drops
        ' the old table and schema before the refill.
        sqlCmd_saletax = New MySqlCommand("SELECT * FROM oep_permissions WHERE vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and company_id=@company_id order by display_id", conn)
        sqlCmd_saletax.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_saletax.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_saletax.SelectCommand = sqlCmd_saletax
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "oep_permissions")
        ' The permission on screen stays on screen; otherwise the one at the same place.
        Fill_All(Val(Txt_Id.Text), RowPosition, 0)
    End Sub

    ''' <summary>
    ''' Shows the permission with this id (or this display id), else the one at Position of the
    ''' loaded list.
    ''' </summary>
    Private Sub Fill_All(ByVal Permission_Id As Long, ByVal Position As Long, ByVal Display_Id As Long)
        ' Every call, including each navigation step, checks the Search right again.
        If Not HasRight("Search") Then Exit Sub
        With ds_saletax.Tables(0)
            For i As Integer = 0 To .Rows.Count - 1
                ' The whole table is scanned and the last match wins. An id of 15 found at index 3
                ' gives Position 3 whatever Position was passed; a 0 id or display id never
                ' matches.
                If (Permission_Id > 0 And .Rows(i)("permission_id") = Permission_Id) Or (Display_Id > 0 And .Rows(i)("display_id") = Display_Id) Then Position = i
            Next
            ' The form is blanked before the range check, so an empty list or an out-of-range
            ' position leaves it blank with StandingAt 0 and RowPosition unchanged.
            Blank_All()
            Txt_StandingCount.Text = .Rows.Count
            If Position < 0 Or Position > .Rows.Count - 1 Then Txt_StandingAt.Text = 0 : Exit Sub
            RowPosition = Position
            ' Shown one-based, so Position 0 reads as 1.
            Txt_StandingAt.Text = Position + 1
            Dim R As DataRow = .Rows(Position)
            Txt_Id.Text = R("permission_id")
            Txt_DisplayId.Text = R("display_id")
            RecordOwner_UserId = R("Owner_Id")
            ' A NULL request date keeps whatever Blank_All left in the picker.
            If Not IsDBNull(R("RequestDate")) Then Dt_RequestDate.Value = R("RequestDate")
            Dim Fields As Object(,) = Permission_Fields()
            For i As Integer = 0 To Fields.GetUpperBound(0)
                ' & "" turns a NULL column into an empty box.
                Fields(i, 1).Text = R(Fields(i, 0)) & ""
            Next
            Dim Figures As Object(,) = Permission_Figures()
            For i As Integer = 0 To Figures.GetUpperBound(0)
                Figures(i, 1).Text = Val(R(Figures(i, 0)))
            Next
        End With
        Tb_AddDeleteDownloadAttachment.Visible = True
        Show_Attachments()
    End Sub

    ''' <summary>
    ''' "lock" is browse mode with the record toolbar, "unlock" edit mode with only Save and Revert.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any status other than "unlock" locks the form.
        Dim Editing As Boolean = (Status = "unlock")
        For Each P As FlowLayoutPanel In {Flp_1, Flp_2, Flp_3, Flp_4, Flp_5, FlowLayoutPanel1}
            P.Enabled = Editing
        Next
        Tb_Add.Visible = Not Editing
        Tb_Delete.Visible = Not Editing
        Tb_Edit.Visible = Not Editing
        Tb_find.Visible = Not Editing
        Tb_Revert.Visible = Editing
        Tb_Save.Visible = Editing
        Tb_Navigation.Enabled = Not Editing
        ' A bounded company or year stays disabled in both modes.
        Cmb_Company.Enabled = Not Editing And Company_Bounded <> 1
        Cmb_FiscalYear.Enabled = Not Editing And FiscalYear_Bounded <> 1
    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        Blank_All()
        AddorEdit = "Add"
        SetRecordStatus("unlock")
        ' These ids are only shown while adding; Save asks for them again, so the final numbers
        ' can differ if another record was added in the meantime.
        Txt_Id.Text = NextAvailableID("oep_permissions", "permission_id", "")
        ' The display number runs per fiscal year, company and voucher type.
        Txt_DisplayId.Text = NextAvailableID("oep_permissions", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        TabControl1.SelectedTab = TabPage1
        Txt_PTN.Focus()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        AddorEdit = "Edit"
        SetRecordStatus("unlock")
        Txt_PTN.Focus()
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        revert_saletax()
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        ' Nothing is saved without the permission number; the form stays open for it.
        If Trim(Txt_PTN.Text) = "" Then
            MsgBox("Enter " & Label2.Text, MsgBoxStyle.Information)
            TabControl1.SelectedTab = TabPage1
            Txt_PTN.Focus()
            Exit Sub
        End If
        ' Names lists the text columns, then the numeric ones, then RequestDate. Both the column
        ' list and the parameter list of the SQL come from it, so they always line up.
        Dim Fields As Object(,) = Permission_Fields()
        Dim Figures As Object(,) = Permission_Figures()
        Dim Names As New List(Of String)
        For i As Integer = 0 To Fields.GetUpperBound(0)
            Names.Add(Fields(i, 0))
        Next
        For i As Integer = 0 To Figures.GetUpperBound(0)
            Names.Add(Figures(i, 0))
        Next
        Names.Add("RequestDate")
        Dim Cmd As MySqlCommand
        Select Case AddorEdit
            Case "Add"
                Txt_Id.Text = NextAvailableID("oep_permissions", "permission_id", "")
                Txt_DisplayId.Text = NextAvailableID("oep_permissions", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                ' With Names {"PTN","Demand"}, the statement ends "..., Owner_Id, PTN, Demand)
                ' values (..., @owner_id, @PTN, @Demand)".
                Cmd = New MySqlCommand("insert into oep_permissions (permission_id, vouchertype_id, display_id, fiscalyear_id, company_id, Owner_Id, " & String.Join(", ", Names) & ") values (@permission_id, @vouchertype_id, @display_id, @fiscalyear_id, @company_id, @owner_id, @" & String.Join(", @", Names) & ")", conn)
                Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
                Cmd.Parameters.AddWithValue("@display_id", Txt_DisplayId.Text)
                Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
                Cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
                Cmd.Parameters.AddWithValue("@owner_id", CurrentUser_Id)
            Case "Edit"
                ' Sets every mapped column, changed or not; the id, display id, owner, type, year
                ' and company are left as they were.
                Cmd = New MySqlCommand("update oep_permissions set " & String.Join(", ", Names.ConvertAll(Function(N) N & "=@" & N)) & " where permission_id=@permission_id", conn)
            Case Else
                ' Without a pending Add or Edit, nothing is written and the form stays as it is.
                Exit Sub
        End Select
        ' Added after both branches because each statement needs it. Parameters are matched by
        ' name, so the order in which they are added does not matter.
        Cmd.Parameters.AddWithValue("@permission_id", Txt_Id.Text)
        For i As Integer = 0 To Fields.GetUpperBound(0)
            Cmd.Parameters.AddWithValue("@" & Fields(i, 0), Trim(Fields(i, 1).Text))
        Next
        For i As Integer = 0 To Figures.GetUpperBound(0)
            Cmd.Parameters.AddWithValue("@" & Figures(i, 0), MyConvertToDecimal(Figures(i, 1).Text))
        Next
        ' Only the date part is stored; the time of day is dropped.
        Cmd.Parameters.AddWithValue("@RequestDate", Dt_RequestDate.Value.Date)
        Cmd.ExecuteNonQuery()
        Log(Me.Tag, IIf(AddorEdit = "Add", "APPENDED", "UPDATE"), Txt_PTN.Text)
        ' AddorEdit is cleared before the reload, and Txt_Id still holds the saved id, so Fill_All
        ' finds and shows the record just written.
        AddorEdit = ""
        Tb_Refresh_Click(Me, e)
        SetRecordStatus("lock")
        Tb_AddDeleteDownloadAttachment.Visible = True
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim Cmd As New MySqlCommand("delete from oep_permissions where permission_id=@permission_id", conn)
        Cmd.Parameters.AddWithValue("@permission_id", Txt_Id.Text)
        Cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_PTN.Text)
        Txt_Id.Text = ""
        ' The list loses one row, so a position on the last row moves back one, e.g. 5 rows at
        ' index 4 becomes 3. Txt_Id is cleared so Fill_All goes by position; a single deleted
        ' record leaves an empty form.
        If RowPosition > 0 And RowPosition > ds_saletax.Tables(0).Rows.Count - 2 Then RowPosition = ds_saletax.Tables(0).Rows.Count - 2
        Tb_Refresh_Click(Me, e)
    End Sub

#Region "Browse and list"
    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        ' Ids of 0 make Fill_All go purely by position.
        Fill_All(0, 0, 0)
    End Sub

    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        ' Bounds are checked here to give a message; Fill_All would otherwise just blank the form.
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
        ' On an empty list this passes -1, which Fill_All shows as a blank form.
        Fill_All(0, ds_saletax.Tables(0).Rows.Count - 1, 0)
    End Sub

    Private Sub Tb_find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Tab_Main.SelectedTab = Tab_List
    End Sub

    Private Sub Tab_List_Click(sender As Object, e As EventArgs) Handles Tab_List.Click
        ' Without the Search right a click on the list tab sends the user back to the entry tab.
        If Not HasRight("Search") Then Tab_Main.SelectedTab = Tab_Entry
    End Sub

    ''' <summary>
    ''' Lists the permissions of the chosen year and company whose number or employer holds the
    ''' typed text.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' Hidden column 0 carries permission_id for the double-click. Candidates counts the
        ' oep_candidates rows of each permission, and the search text is matched against PTN and
        ' employer name joined by a space.
        Cmd_Results = New MySqlCommand("SELECT permission_id, display_id as 'Id', PTN as 'PTN No.', RequestDate as 'Request Date', Employer_Name as 'Employer', Employer_Country as 'Country', employment_trade_category as 'Trade', employment_no_of_persons_requested as 'Requested', employment_no_of_persons_granted as 'Granted', (select count(*) from oep_candidates where oep_candidates.Permission_Id=oep_permissions.permission_id) as 'Candidates' FROM oep_permissions WHERE vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and company_id=@company_id and concat(PTN, ' ', Employer_Name) like @name order by display_id", conn)
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@name", "%" & Txt_NameFind.Text & "%")
        da_Results.SelectCommand = Cmd_Results
        ds_Results = New DataSet
        da_Results.Fill(ds_Results, "oep_permissions")
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns(0).Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means a record is being added or edited, so it must be saved or
        ' reverted first.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        ' Fill_All looks for this id only in the loaded ds_saletax list; if it is not there,
        ' Position 0 shows the first permission instead.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(0).Value, 0, 0)
    End Sub

    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Space opens the selected result, the same as a double-click.
        If e.KeyChar = ChrW(Keys.Space) Then Grd_Results_DoubleClick(sender, e)
    End Sub
#End Region

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        ' A 230-pixel left padding leaves room for the menu panel; 0 hides it.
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
        ' When only two forms are open, the menu panel and its padding are restored before this
        ' form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
#Region "Attachments"
    ' Files of the record on the FTP server of the settings row (ftpServer_address), listed in
    ' oep_permissions_pic; in the pattern of the vehicle screen.
    Private Sub Show_Attachments()
        ' The three columns are created on the first call only: a hidden id, a hidden stored name
        ' and the visible original name.
        If Grd_Attachment.ColumnCount = 0 Then
            Grd_Attachment.RowHeadersVisible = False
            CreateTextBoxCol(Grd_Attachment, "permpic_id", False, 0)
            CreateTextBoxCol(Grd_Attachment, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Attachment, "File Name(s)", True, 0)
        End If
        Grd_Attachment.RowCount = 0
        Dim Cmd As New MySqlCommand("select * from oep_permissions_pic where permission_id=@id order by permpic_id", conn)
        Cmd.Parameters.AddWithValue("@id", Val(Txt_Id.Text))
        Dim pics As New DataSet
        ' The DataSet is filled with the attachment rows of the permission on screen.
        Call New MySqlDataAdapter(Cmd).Fill(pics)
        For Each R As DataRow In pics.Tables(0).Rows
            Grd_Attachment.Rows.Add(R("permpic_id"), R("pic_filename"), R("original_filename"))
        Next
    End Sub

    Private Sub Tb_AddAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_AddAttachment.Click
        ' An attachment needs a permission on screen, and Txt_Id is empty or 0 while none is
        ' shown.
        If Val(Txt_Id.Text) = 0 Then Exit Sub
        Dim file As New OpenFileDialog
        file.ShowDialog()
        If file.FileName = "" Then Exit Sub
        Dim fInfo As New IO.FileInfo(file.FileName)
        ' The limit is 1,048,576 bytes, one mebibyte.
        If fInfo.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name is the user id, an underscore, a timestamp to the millisecond and the
        ' original extension, so two uploads by the same user rarely share a name.
        Dim newFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fInfo.Extension
        Dim request As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & newFileName), Net.FtpWebRequest)
        request.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        request.Method = Net.WebRequestMethods.Ftp.UploadFile
        Dim fileContents As Byte() = IO.File.ReadAllBytes(file.FileName)
        Using requestStream As IO.Stream = request.GetRequestStream
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        ' The upload completes before the database row is written; if it throws, no row is added.
        request.GetResponse().Close()
        Dim NewId As Long = NextAvailableID("oep_permissions_pic", "permpic_id", "")
        Dim cmd As New MySqlCommand("insert into oep_permissions_pic (permpic_id,permission_id,pic_filename,original_filename) values (@id,@owner,@pic_filename,@original_filename)", conn)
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
        ' The file is deleted on the FTP server first; the database row and the grid row go only
        ' if that succeeds.
        Dim reqFTP As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & Row.Cells("pic_filename").Value), Net.FtpWebRequest)
        reqFTP.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        reqFTP.Method = Net.WebRequestMethods.Ftp.DeleteFile
        reqFTP.GetResponse().Close()
        Dim cmd As New MySqlCommand("delete from oep_permissions_pic where permpic_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", Row.Cells("permpic_id").Value)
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
        ' The save dialog offers the original file name, while the download uses the stored name
        ' on the server.
        saveit.FileName = Row.Cells("File Name(s)").Value
        If saveit.ShowDialog() <> DialogResult.OK Then Exit Sub
        wc.DownloadFile(ftpServer_address & Row.Cells("pic_filename").Value, saveit.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub
#End Region
End Class
