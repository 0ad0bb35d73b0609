' Runs the department master screen. Once the Open right is checked, it fills the company and
' fiscal-year combos, and Setup_VoucherType applies the settings row for that company, year and
' voucher type before loading the records. Fill_Master queries the departments into the shared
' ds_saletax, and Fill_All shows one row of it at a time; the navigation buttons only change
' RowPosition and call Fill_All again. AddorEdit holds "Add" or "Edit" while the fields are
' unlocked and is empty while browsing, and Save, Revert and the combo handler depend on it. Most
' actions first ask HasRight, keyed on the form's Tag as voucher type.
Imports MySql.Data.MySqlClient

' The jobs of the department master (name, description, default), in the pattern of the other
' master screens: browse with the navigation bar, add, edit, save, revert, delete, and list.
Partial Public Class Frm_Departments

    ''' <summary>
    ''' Looks for a rights row that joins the user named in the login form's Txt_Id, this form's
    ''' voucher type in Me.Tag and the named access type, such as "Open", "Search", "Add", "Edit" or
    ''' "Delete". A denial shows its message here, so callers only need to exit.
    ''' </summary>
    Private Function HasRight(AccessTypeName As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessTypeName)
        ' When no row matches, ExecuteScalar returns Nothing, which converts to 0, so a missing
        ' rights row and a zero right_id are both treated as denied.
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Places the form at the top-left of the MDI parent and makes it 7 pixels narrower and shorter
    ''' than mdiMain's display rectangle.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Departments_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next field.
        If e.KeyChar = Chr(Keys.Enter) And Not Me.ActiveControl Is Nothing Then
            ' The arguments mean forward, tab stops only, nested controls too, and wrap to the
            ' first control after the last; Handled keeps the Enter from being processed further.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_Departments_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Without the Open right the form is disposed before anything is logged, parented or
        ' loaded.
        If Not HasRight("Open") Then Me.Dispose() : Exit Sub
        Log(Me.Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        ' The button caption follows whether the main menu panel is showing when the form opens.
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Lbl_FormCaption.Text = Me.Text
        LockTextbox(Txt_DisplayId)
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' The global year and company are selected first. A bound flag of 1 then selects the bound
        ' id instead and disables the combo, and SetRecordStatus keeps it disabled in both modes.
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Company, Global_CompanyId)
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) : Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id) : Cmb_Company.Enabled = False
        ' Comes last because it needs both combos to hold their ids.
        Setup_VoucherType()
    End Sub

    Private Sub Setup_VoucherType()
        ' The combo handler also calls this, and selection changes made before the form exists do
        ' nothing.
        If Not Me.Created Then Exit Sub
        ' Both ids go straight into the SQL text below, so nothing runs until each combo holds a
        ' numeric value.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' Without the Setup right, the Setup tab page is taken out of the tab control.
        If CInt(cmd.ExecuteScalar) = 0 Then Tab_Main.TabPages.Remove(Tab_Setup)
        ' Settings are kept per company, fiscal year and voucher type. With several rows the last
        ' one read wins; with none, the settings fields keep the values they already held.
        Dim ds As DataSet = MyDataSet("select * from vouchertype_dept where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_dept")
        For Each row As DataRow In ds.Tables(0).Rows
            Description_Visible = row("Description_Visible")
            NavigationBar_Visible = row("NavigationBar_Visible")
            Name_Caption = row("Name_Caption")
            Description_Caption = row("Description_Caption")
            DisplayId_Caption = row("DisplayId_Caption")
            StartupTab_Name = row("StartupTab_Name")
        Next
        ' A flag of 1 shows the row or bar; any other value hides it.
        Tlp_Description.Visible = IIf(Description_Visible = 1, True, False)
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
        ' An empty caption leaves the label's designer text.
        If Name_Caption <> "" Then Lbl_Name.Text = Name_Caption
        If Description_Caption <> "" Then lbl_Description.Text = Description_Caption
        If DisplayId_Caption <> "" Then Lbl_DisplayId.Text = DisplayId_Caption
        ' The startup tab is matched by page name and only if the page is still in the control, so
        ' a Setup page removed above is never selected.
        If StartupTab_Name <> "" AndAlso Tab_Main.TabPages.ContainsKey(StartupTab_Name) Then Tab_Main.SelectedTab = Tab_Main.TabPages(StartupTab_Name)
        SetRecordStatus("lock")
        ' Loads every record of the current company and year and shows the first.
        Tb_Refresh_Click(Me, Nothing)
    End Sub

    Private Sub Cmb_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        ' While adding or editing, a year or company change reloads nothing, so the fields being
        ' typed are kept.
        If AddorEdit <> "" Then Exit Sub
        Setup_VoucherType()
    End Sub

    ''' <summary>
    ''' Department_Id -1 loads every department of this voucher type, year and company; any other
    ''' value only that one.
    ''' </summary>
    Public Sub Fill_Master(ByVal Department_Id As Long, ByVal rowPosition As Long)
        ' With -1 the id condition is left out of the text, though @department_id is bound either
        ' way. Rows come in display_id order, which is the order the navigation buttons walk.
        sqlCmd_saletax = New MySqlCommand("SELECT * FROM departments WHERE vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and companies_id=@companies_id" & IIf(Department_Id = -1, "", " and department_id=@department_id") & " order by display_id", conn)
        sqlCmd_saletax.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_saletax.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@department_id", Department_Id)
        da_saletax.SelectCommand = sqlCmd_saletax
        ' Reset drops the old table and schema, so Fill builds the table from this query alone
        ' instead of merging into old rows.
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "departments")
        RowPosition = rowPosition
        ' Shows the row at the requested position; a position past the end shows blank fields.
        Fill_All(RowPosition)
    End Sub

    Private Sub Fill_All(ByVal Position As Long)
        ' Showing a record needs the Search right; without it the fields are not touched.
        If Not HasRight("Search") Then Exit Sub
        Blank_All()
        Txt_StandingCount.Text = ds_saletax.Tables(0).Rows.Count
        ' An out-of-range position, including -1 from an empty table, leaves the fields blank with
        ' 0 as the position. With 3 rows, position 3 shows 0 of 3, while position 1 shows 2 of 3.
        If Position < 0 Or Position > ds_saletax.Tables(0).Rows.Count - 1 Then Txt_StandingAt.Text = 0 : Exit Sub
        Txt_StandingAt.Text = Position + 1
        With ds_saletax.Tables(0).Rows(Position)
            Txt_Id.Text = .Item("department_id")
            Txt_DisplayId.Text = .Item("display_id")
            Txt_Name.Text = .Item("department_name")
            Txt_Description.Text = .Item("department_description")
            ' Only a defa of 1 shows as Yes.
            Cmb_IsItDefault.Text = IIf(.Item("defa") = 1, "Yes", "No")
            RecordOwner_UserId = .Item("Owner_Id")
        End With
    End Sub

    Public Sub Blank_All()
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Txt_Name.Text = ""
        Txt_Description.Text = ""
        Cmb_IsItDefault.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' "lock" is browse mode with the record toolbar, "unlock" edit mode with only Save and Revert.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any status other than "unlock" gives browse mode.
        Dim Editing As Boolean = (Status = "unlock")
        Txt_Name.ReadOnly = Not Editing
        Txt_Description.ReadOnly = Not Editing
        Cmb_IsItDefault.Enabled = Editing
        Tb_Add.Visible = Not Editing
        Tb_Delete.Visible = Not Editing
        Tb_Edit.Visible = Not Editing
        Tb_find.Visible = Not Editing
        Tb_Revert.Visible = Editing
        Tb_Save.Visible = Editing
        Tb_Navigation.Enabled = Not Editing
        ' A combo bound by its flag stays disabled even while browsing; otherwise year and company
        ' can change only outside edit mode.
        Cmb_Company.Enabled = Not Editing And Company_Bounded <> 1
        Cmb_FiscalYear.Enabled = Not Editing And FiscalYear_Bounded <> 1
    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        Blank_All()
        AddorEdit = "Add"
        SetRecordStatus("unlock")
        ' These ids are only shown here. Save looks them up again before the insert, so the stored
        ' ids are the ones free at save time.
        Txt_Id.Text = NextAvailableID("departments", "department_id")
        ' The display id is numbered within the chosen fiscal year, company and voucher type.
        Txt_DisplayId.Text = NextAvailableID("departments", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        Txt_Name.Focus()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' With no record shown, for instance on an empty list, there is nothing to edit.
        If Txt_Id.Text = "" Then Exit Sub
        AddorEdit = "Edit"
        SetRecordStatus("unlock")
        Txt_Name.Focus()
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        AddorEdit = ""
        SetRecordStatus("lock")
        ' Refills from the loaded rows at RowPosition, not from the database, so an abandoned Add
        ' shows the record that was showing before it.
        Fill_All(RowPosition)
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        ' Nothing is saved without a name; the form stays open for it.
        If Trim(Txt_Name.Text) = "" Then
            MsgBox("Enter " & Lbl_Name.Text, MsgBoxStyle.Information)
            Txt_Name.Focus()
            Exit Sub
        End If
        Dim Cmd As MySqlCommand
        ' Only one department is the default.
        If Cmb_IsItDefault.Text = "Yes" Then
            ' The clear covers every department of this voucher type, fiscal year and company, and
            ' runs before this record is written with defa 1.
            Cmd = New MySqlCommand("update departments set defa=0 where vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and companies_id=@companies_id", conn)
            Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
            Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
            Cmd.ExecuteNonQuery()
        End If
        Select Case AddorEdit
            Case "Add"
                Txt_Id.Text = NextAvailableID("departments", "department_id")
                Txt_DisplayId.Text = NextAvailableID("departments", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                Cmd = New MySqlCommand("insert into departments (department_id, vouchertype_id, display_id, department_name, department_description, defa, fiscalyear_id, companies_id, Owner_Id) values (@department_id, @vouchertype_id, @display_id, @department_name, @department_description, @defa, @fiscalyear_id, @companies_id, @owner_id)", conn)
                Cmd.Parameters.AddWithValue("@owner_id", CurrentUser_Id)
            Case "Edit"
                Cmd = New MySqlCommand("update departments set department_name=@department_name, department_description=@department_description, defa=@defa where department_id=@department_id", conn)
            Case Else
                ' With AddorEdit empty there is no statement to run.
                Exit Sub
        End Select
        ' Both statements receive the full parameter set; the update text uses only the name,
        ' description, default and id.
        Cmd.Parameters.AddWithValue("@department_id", Txt_Id.Text)
        Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
        Cmd.Parameters.AddWithValue("@department_name", Trim(Txt_Name.Text))
        Cmd.Parameters.AddWithValue("@department_description", Txt_Description.Text)
        Cmd.Parameters.AddWithValue("@defa", IIf(Cmb_IsItDefault.Text = "Yes", 1, 0))
        Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        Cmd.ExecuteNonQuery()
        ' Reads AddorEdit before it is cleared below, logging APPENDED or UPDATE together with the
        ' name.
        Log(Me.Tag, IIf(AddorEdit = "Add", "APPENDED", "UPDATE"), Txt_Name.Text)
        ' Kept now because the reload below blanks Txt_Id.
        Dim SavedId As Long = Txt_Id.Text
        AddorEdit = ""
        SetRecordStatus("lock")
        ' Reloads every record at position 0, then looks for the saved id. If it is the sixth row,
        ' RowPosition becomes 5 and the bar shows 6; if it is not found, the first row stays
        ' shown.
        Fill_Master(-1, 0)
        For i As Integer = 0 To ds_saletax.Tables(0).Rows.Count - 1
            If ds_saletax.Tables(0).Rows(i)("department_id") = SavedId Then RowPosition = i : Fill_All(i)
        Next
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        ' Any answer but Yes cancels.
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim Cmd As New MySqlCommand("delete from departments where department_id=@department_id", conn)
        Cmd.Parameters.AddWithValue("@department_id", Txt_Id.Text)
        Cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_Name.Text)
        ' Reloads at the same position, so the next record moves into the deleted one's place.
        Fill_Master(-1, RowPosition)
        ' Deleting the last of 4 records at position 3 leaves 3 rows, so the position is pulled
        ' back to 2 and that row is shown. Deleting the only record gives -1 and blank fields.
        If RowPosition > ds_saletax.Tables(0).Rows.Count - 1 Then RowPosition = ds_saletax.Tables(0).Rows.Count - 1 : Fill_All(RowPosition)
    End Sub

    Private Sub Tb_Refresh_Click(sender As Object, e As EventArgs) Handles Tb_Refresh.Click
        ' Same guard as in Setup_VoucherType: both ids must be numeric before a query runs.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Fill_Master(-1, 0)
    End Sub

    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        ' On an empty list this shows blank fields.
        RowPosition = 0
        Fill_All(RowPosition)
    End Sub

    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        RowPosition -= 1
        ' Stepping before the first record shows the message and puts the position back to 0
        ' without refilling, so the first record stays shown.
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(RowPosition)
        End If
    End Sub

    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        RowPosition += 1
        ' Stepping past the last record: with 5 rows, position 5 is put back to 4 and the fifth
        ' record stays shown.
        If RowPosition > ds_saletax.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_saletax.Tables(0).Rows.Count - 1
        Else
            Fill_All(RowPosition)
        End If
    End Sub

    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        ' On an empty list this is -1, which Fill_All shows as blank fields.
        RowPosition = ds_saletax.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)
    End Sub

    Private Sub Tb_find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        ' Only switches to the list tab; the search itself runs from Cmd_ShowResults.
        Tab_Main.SelectedTab = Tab_List
    End Sub

    ''' <summary>
    ''' Lists the departments of the chosen year and company whose name holds the typed text.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' The first column, department_id, is hidden below but read by the double-click handler.
        ' The typed text is wrapped in %, so an empty box lists every department, and a % or _
        ' typed by the user acts as a wildcard.
        Cmd_Results = New MySqlCommand("SELECT department_id, display_id as 'Id', department_name as 'Name', department_description as 'Description', if(defa=1,'Yes','No') as 'Default' FROM departments WHERE vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and companies_id=@companies_id and department_name like @name order by department_name", conn)
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@name", "%" & Txt_NameFind.Text & "%")
        da_Results.SelectCommand = Cmd_Results
        ds_Results = New DataSet
        da_Results.Fill(ds_Results, "departments")
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns(0).Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' Revert is visible only while adding or editing, so a record cannot be opened over
        ' unsaved work.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Y is -1 when the grid has no current cell.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        ' Loads only the chosen department, so the navigation bar shows 1 of 1 until a refresh or
        ' save reloads the full list.
        Fill_Master(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(0).Value, 0)
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        ' When the menu is hidden, a 230-pixel left padding makes room for it and the panel is
        ' shown; otherwise the padding goes to 0 and the panel is hidden. The caption flips to
        ' match.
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
        ' When only two forms are open, the menu panel and its 230-pixel padding are put back
        ' before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
End Class
