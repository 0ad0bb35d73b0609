' On Shown, the form checks the Open right, loads this voucher type's settings for the selected
' company and fiscal year, builds the grids and shows the last voucher. The move buttons then step
' the form-level RowPosition through ds_JV and redisplay with Fill_All. Edit sets AddorEdit and
' unlocks the form, and grid edits mark each line's Edit_Status. save_JV writes the header, then
' each line by its status, reloads and locks again. The list tab queries matching lines into
' Grd_Results, where a double-click opens a voucher. Each action checks a named right through
' HasRight, with Me.Tag as the voucher type id.
Imports MySql.Data.MySqlClient

' The journal voucher's start, settings, toolbar, lines and saving: one vouchers_d row per grid
' line, amount = Debit - Credit (as Fill_All shows them), the totals checked by Update_Net.
Partial Public Class Frm_JV
    Inherits System.Windows.Forms.Form

#Region "Start and settings"

    ''' <summary>
    ''' The combos are filled and preselected here. A bound form (FiscalYear_Bounded or
    ''' Company_Bounded = 1) starts on its fixed fiscal year or company; otherwise the global
    ''' selection is used.
    ''' </summary>
    Private Sub Frm_JV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fill_fiscalyear()
        fill_Companies()
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) Else ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id) Else ShowComboText(Cmb_Company, Global_CompanyId)
    End Sub

    ''' <summary>
    ''' The order matters. Setup_VoucherType must run before the first refresh, because it creates
    ''' the grid columns that Fill_All writes into and loads the MasterRecord_Sorting and Decimals
    ''' settings the load uses. Without the Open right, the form is disposed before anything is
    ''' loaded.
    ''' </summary>
    Private Sub Frm_JV_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Me.Text
        Cmd_ShowMenu.Text = IIf(mdiMain.TableLayoutPanel1.Visible = True, "Hide &Menu", "Show &Menu")
        Setup_VoucherType()
        ' Either the MDI children are cascaded, or this form fills the MDI client area, 7 pixels
        ' smaller each way.
        If Common.AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        If FiscalYear_Bounded = 1 Then Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then Cmb_Company.Enabled = False
        Tb_Refresh_Click(sender, e)
        ' The "Selected" checkbox column is what Select all and Select none tick and clear.
        CreateCheckBoxCol(Grd_Results, "Selected", True)
        ' A non-zero Common.DefaultTransactionToOpen_Id opens that voucher on start. Fill_Master
        ' loads just that voucher, the refresh reloads the full list and ends on the last voucher,
        ' and Fill_All then shows the requested one by id. The id is cleared afterwards so the
        ' next form opened does not jump to it again.
        If Common.DefaultTransactionToOpen_Id Then
            Fill_Master(Common.DefaultTransactionToOpen_Id, 0, 0, 0)
            Tb_Refresh_Click(sender, e)
            Fill_All(Common.DefaultTransactionToOpen_Id, 0)
            Common.DefaultTransactionToOpen_Id = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Tb_Revert is only visible while a voucher is open for adding or editing, so this is the test
    ''' for unsaved work. Closing continues whichever answer is given.
    ''' </summary>
    Private Sub Frm_JV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Tb_Revert.Visible = True Then
            If MsgBox("Transaction is open. Do you want to save ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                save_JV()
            End If
        End If
    End Sub

    ' + adds a line, Del removes one, F2 edits the current one, while a voucher is open.
    Private Sub Frm_JV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Keys are ignored unless the grid has focus and no cell is being edited, so + and Delete
        ' typed inside a cell stay ordinary keystrokes. Each called method also checks its toolbar
        ' button's visibility, so the keys only work in the states where the buttons do.
        If Not Grd_JV.Focused Or Grd_JV.IsCurrentCellInEditMode Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Add
                Add_JVd()
            Case Keys.Delete, Keys.Subtract
                delete_JVd()
            Case Keys.F2
                edit_JVd()
        End Select
    End Sub

    ''' <summary>
    ''' The shared right check used by the toolbar actions. It returns True only when a rights row
    ''' with a non-zero right_id links this user, this voucher type and the named access type. A
    ''' missing row makes ExecuteScalar return Nothing, which CInt turns into 0. The message is
    ''' shown here, so callers simply exit on False.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype", AccessType)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ''' <summary>
    ''' The lists are reloaded on every drop-down, so fiscal years or companies added elsewhere
    ''' appear without reopening the form.
    ''' </summary>
    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    ''' <summary>
    ''' Loads the settings row of vouchertype_transacc for the selected company, fiscal year and
    ''' voucher type, copies it into form-level fields, then builds Grd_JV and Grd_Settlement to
    ''' match. Users with the Setup right also get a Setup tab listing every column of that table
    ''' with its value. With no settings row, the tabs and toolbars are hidden and the grids are not
    ''' built, so the form cannot be used for that company and year.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Returns before any settings or grids exist when either combo lacks a numeric value.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim dsVoucherType As DataSet = MyDataSet("select * from vouchertype_transacc where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_transacc")
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per column of vouchertype_transacc. Its Field value is the
            ' column name, used both as the row label and to read that column from the settings
            ' row. Without a settings row, every value is shown empty.
            Dim ds_Descr As DataSet = MyDataSet("DESCRIBE vouchertype_transacc", "vouchertype_transacc")
            For i As Integer = 0 To ds_Descr.Tables(0).Rows.Count - 1
                Dim Value As String = ""
                If dsVoucherType.Tables(0).Rows.Count > 0 Then Value = dsVoucherType.Tables(0).Rows(0).Item(ds_Descr.Tables(0).Rows(i).Item("Field")).ToString
                Grd_Setup.Rows.Add(ds_Descr.Tables(0).Rows(i).Item("Field"), Value)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If

        ' Each settings row overwrites the same fields, so if several rows matched, the last one's
        ' values would stand.
        For i As Integer = 0 To dsVoucherType.Tables(0).Rows.Count - 1
            Dim dr As DataRow = dsVoucherType.Tables(0).Rows(i)
            SearchVoucherType_Id = dr.Item("SearchVoucherType_Id").ToString
            SearchById_Visible = dr.Item("SearchById_Visible")
            SearchByName_Visible = dr.Item("SearchByName_Visible")
            PrintType_Id = dr.Item("PrintType_Id")
            DisplayType_Id = dr.Item("DisplayType_Id")
            Multidimensional_Address = dr.Item("Multidimensional_Address")
            CurrencyVoucherType_Id = dr.Item("CurrencyVoucherType_Id")
            Currency_Visible = dr.Item("Currency_Visible")
            CurrencyDefault_Id = dr.Item("CurrencyDefault_Id")
            SingleEntryAllowedinJV_Action = dr.Item("SingleEntryAllowedinJV_Action")
            PreviousBalance_Visible = dr.Item("PreviousBalance_Visible")
            Rep_caption = dr.Item("Rep_caption")
            Rep_Visible = dr.Item("Rep_Visible")
            Rep_VoucherTypeId = dr.Item("Rep_VoucherTypeId")
            ChangeRep_Visible = dr.Item("ChangeRep_Visible")
            LetterHead_Id = dr.Item("LetterHead_Id")
            LetterHeadEnabled = dr.Item("LetterHeadEnabled")
            LetterHead_visible = dr.Item("LetterHead_visible")
            Voucher_Prefix = dr.Item("Voucher_Prefix")
            Against_VoucherTypeId = dr.Item("Against_VoucherTypeId").ToString
            AgainstCoaLink = dr.Item("AgainstCoaLink")
            AgingStarting_Date = dr.Item("AgingStarting_Date")
            FinancialEntries = dr.Item("FinancialEntries")
            tag_visible = dr.Item("tag_visible")
            tag_defaultId = dr.Item("tag_defaultId")
            Tag_VoucherTypeId = dr.Item("Tag_VoucherTypeId")
            ChangeAccountSelected_Visible = dr.Item("ChangeAccountSelected_Visible")
            ConvertToAnotherVoucherType_Visible = dr.Item("ConvertToAnotherVoucherType_Visible")
            MasterRecord_Sorting = dr.Item("MasterRecord_Sorting")
            Tender_Visible = dr.Item("Tender_Visible")
            Tender_VoucherTypeId = dr.Item("Tender_VoucherTypeId")
            Decimals = dr.Item("Decimals")
            SaveDirect_Enabled = dr.Item("SaveDirect_Enabled")
            ZeroValueCannotSave_Enabled = dr.Item("ZeroValueCannotSave_Enabled")
            Approval_Required = dr.Item("Approval_Required")
            Urdu_Visible = dr.Item("Urdu_Visible")
            ref_visible = dr.Item("ref_visible")
        Next
        ' With no settings for this company, fiscal year and type, the form is left without grids
        ' or toolbars.
        If dsVoucherType.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
            Exit Sub
        End If

        ' The lines are edited in the grid: the account by its number, the narration and the amounts.
        With Grd_JV
            .ColumnCount = 0
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .ReadOnly = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            ' Hidden columns (LetterHead_Id, Rep_Id, tag_Id, Curr_Id, Id2, Seq_Id and Edit_Status)
            ' carry the ids and state that save_JV writes. The second argument sets visibility,
            ' several of them from the settings loaded above.
            CreateTextBoxCol(Grd_JV, "LetterHead_Id", False)
            CreateTextBoxCol(Grd_JV, "Head", LetterHead_visible = 1)
            CreateTextBoxCol(Grd_JV, "L/F", ref_visible = 1)
            CreateTextBoxCol(Grd_JV, "Account #", True)
            CreateTextBoxCol(Grd_JV, "Account Name", True)
            CreateTextBoxCol(Grd_JV, "Rep_Id", False)
            ' The rep column takes its name from Rep_caption, and Fill_All looks it up by the same
            ' name.
            CreateTextBoxCol(Grd_JV, Rep_caption, Rep_Visible = 1)
            CreateTextBoxCol(Grd_JV, "tag_Id", False)
            CreateTextBoxCol(Grd_JV, "Tag", tag_visible = 1)
            CreateTextBoxCol(Grd_JV, "Narration", True)
            CreateTextBoxCol(Grd_JV, "بیانیہ", Urdu_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Curr_Id", False)
            CreateTextBoxCol(Grd_JV, "Currency", Currency_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Debit", True)
            CreateTextBoxCol(Grd_JV, "Credit", True)
            CreateTextBoxCol(Grd_JV, "Id2", False)
            CreateTextBoxCol(Grd_JV, "Seq_Id", False)
            CreateTextBoxCol(Grd_JV, "Edit_Status", False)
            ' Only the account number, the two narrations and the two amounts can be typed. Names,
            ' L/F and ids are filled by code, for example by Grd_JV_CellEndEdit after an account
            ' number is entered.
            For Each c As DataGridViewColumn In .Columns
                c.ReadOnly = Not (c.Name = "Account #" Or c.Name = "Narration" Or c.Name = "بیانیہ" Or c.Name = "Debit" Or c.Name = "Credit")
            Next
            .RowCount = 0
        End With
        ' Fill_All adds settlement rows by position, so this column order must match the values it
        ' passes.
        With Grd_Settlement
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Settlement, "Against_VoucherTypeId", False)
            CreateTextBoxCol(Grd_Settlement, "Against Type", True)
            CreateTextBoxCol(Grd_Settlement, "Against m_id", False)
            CreateTextBoxCol(Grd_Settlement, "Link Detail", True)
            CreateTextBoxCol(Grd_Settlement, "Curr_Id", False)
            CreateTextBoxCol(Grd_Settlement, "Currency", Currency_Visible = 1)
            CreateTextBoxCol(Grd_Settlement, "Amount", True)
            CreateTextBoxCol(Grd_Settlement, "Seq_Id", False)
            CreateTextBoxCol(Grd_Settlement, "d_id", False)
            CreateTextBoxCol(Grd_Settlement, "Edit_Status", False)
            CreateTextBoxCol(Grd_Settlement, "m_id", False)
        End With
        ' The rep and tag search fields and the extra action buttons appear only when the matching
        ' setting is 1.
        Lbl_RepFind.Visible = Rep_Visible = 1
        SlcMultiCombo_RepFind.Visible = Rep_Visible = 1
        Lbl_TagFind.Visible = tag_visible = 1
        SlcMultiCombo_TagFind.Visible = tag_visible = 1
        Tb_ActionChangeAccount.Visible = ChangeAccountSelected_Visible = 1
        Tb_ActionApproveSelected.Visible = Approval_Required = 1
        Tb_ConvertToAnotherVoucherType.Visible = ConvertToAnotherVoucherType_Visible = 1
        ' Both date filters start unchecked, so the list is not limited by date until the user
        ' ticks one.
        Dt_From.Checked = False
        Dt_To.Checked = False
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Edits one setting. The row label is the column name, and the InputBox offers the current
    ''' value as its default. A cancelled or empty input compares equal to Nothing in VB and exits,
    ''' so a setting cannot be set to an empty string from here. Backticks are stripped from the
    ''' name before it is quoted as a column in the UPDATE, and the value goes in as a parameter.
    ''' The form's fields are only loaded by Setup_VoucherType, so a change takes effect the next
    ''' time that runs.
    ''' </summary>
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim s As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If s = Nothing Then Exit Sub
        Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = s
        Dim cmd As New MySqlCommand("update vouchertype_transacc set `" & Replace(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "`", "") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        cmd.Parameters.AddWithValue("@value", s)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        Dim mysetting As New Padding
        ' The MDI padding gets a 230-pixel left margin when TableLayoutPanel1 is currently hidden,
        ' and 0 otherwise. The caption then follows TableLayoutPanel1's visibility.
        mysetting.Left = IIf(mdiMain.TableLayoutPanel1.Visible = False, 230, 0)
        mdiMain.Padding = mysetting
        mdiMain.Panel1.Visible = Not mdiMain.TableLayoutPanel1.Visible
        Cmd_ShowMenu.Text = IIf(mdiMain.TableLayoutPanel1.Visible, "Hide &Menu", "Show &Menu")
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, this one and one other, the menu panel and its
        ' 230-pixel margin are restored before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Close()
    End Sub

#End Region

#Region "Browse, refresh"

    ''' <summary>
    ''' Reloads every voucher of the type for the selected year and company and shows the last one.
    ''' Fill_Master(-1, -1, 0, 0) ends with a blank display because of the -1 position. The
    ''' form-level RowPosition is then set to the last index, and Fill_All shows that row. With an
    ''' empty list, RowPosition becomes -1 and the form stays blank.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Fill_Master(-1, -1, 0, 0)
        RowPosition = ds_JV.Tables(0).Rows.Count - 1
        Fill_All(0, RowPosition)
    End Sub

    ''' <summary>
    ''' Handles both combos. Changes made while the form is not yet visible do not trigger a reload.
    ''' </summary>
    Private Sub Cmb_FiscalYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged
        If Not Me.Visible Then Exit Sub
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Tb_Refresh_Click(sender, e)
    End Sub

    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(0, RowPosition)
    End Sub

    ''' <summary>
    ''' Stepping below 0 shows a message and restores 0 without reloading. Example: at row 0,
    ''' Previous gives -1, shows the message, and sets RowPosition back to 0.
    ''' </summary>
    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        RowPosition -= 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
            Exit Sub
        End If
        Fill_All(0, RowPosition)
    End Sub

    ''' <summary>
    ''' Example: with 5 vouchers and the form at row 4, Next gives 5, shows the message, and sets
    ''' RowPosition back to 4.
    ''' </summary>
    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition += 1
        If RowPosition > ds_JV.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_JV.Tables(0).Rows.Count - 1
            Exit Sub
        End If
        Fill_All(0, RowPosition)
    End Sub

    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' An empty list gives -1 here, and Fill_All then blanks the form.
        RowPosition = ds_JV.Tables(0).Rows.Count - 1
        Fill_All(0, RowPosition)
    End Sub

#End Region

#Region "Voucher: add, edit, save, revert, delete, print"


    ''' <summary>
    ''' Opens the shown voucher for editing; the action is logged before the empty-id check. The
    ''' back-date rule applies only when BackDateEntry_Allowed is 1. With 7 days allowed, a voucher
    ''' dated 10 days ago is refused, since DateDiff counts days from the voucher date to now.
    ''' AddorEdit = "Edit" keeps Dt_Voucher_ValueChanged from renumbering the voucher when its date
    ''' changes.
    ''' </summary>
    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        Log(Me.Tag, "EDIT", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        If Txt_VoucherId.Text = "" Then Exit Sub
        If DateDiff(DateInterval.Day, Dt_Voucher.Value, Now) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_JV()
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        ' Yes saves instead of reverting. No clears AddorEdit before revert_JV, so grid and date
        ' events no longer treat the form as adding or editing.
        If MsgBox("Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            save_JV()
        Else
            AddorEdit = ""
            revert_JV()
        End If
    End Sub

    ''' <summary>
    ''' Numbers a new voucher as prefix-month-suffix. The suffix is one more than the largest suffix
    ''' for the same company, fiscal year, month and type. For example, a highest suffix of 14 gives
    ''' 15, and a month with no vouchers gives 1. This only runs while adding, so moving an existing
    ''' voucher to another date keeps its number.
    ''' </summary>
    Private Sub Dt_Voucher_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dt_Voucher.ValueChanged
        If AddorEdit <> "Add" Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_VoucherPrefix.Text = Voucher_Prefix
        Txt_VoucherMonth.Text = Month(Dt_Voucher.Value)
        Dim cmd As New MySqlCommand("select ifnull(max(vno_suffix),0)+1 from vouchers_m where companies_id=@companies_id and fiscalyear_id=@fiscalyear_id and month(dated)=@month and vouchertype_id=@vouchertype_id", conn)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@month", Month(Dt_Voucher.Value))
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Txt_VoucherSuffix.Text = cmd.ExecuteScalar
    End Sub



    ''' <summary>
    ''' Saves in a fixed order: commit the pending grid edit, check balance, zero value and
    ''' fiscal-year dates, write the header, write every line by its Edit_Status, log, reload and
    ''' lock. A failed check returns before anything is written, leaving the voucher open.
    ''' </summary>
    Private Sub save_JV()
        If Txt_VoucherId.Text = "" Then Exit Sub
        ' EndEdit commits a cell still being typed, which fires Grd_JV_CellEndEdit. That value is
        ' then formatted, its row is marked, and it is counted in the totals below.
        Grd_JV.EndEdit()
        Update_Net()
        ' This is the same balance rule as Update_Net's, enforced only when single entries are not
        ' allowed.
        If SingleEntryAllowedinJV_Action = 0 And MyConvertToDecimal(Txt_Difference.Text) <> 0 Then
            MsgBox("Voucher not balanced", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only the debit total is tested; in a balanced voucher it equals the credit total.
        If ZeroValueCannotSave_Enabled = 1 And MyConvertToDecimal(Txt_DebitTotal.Text) = 0 Then
            MsgBox("Cannot save zero valued voucher", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The voucher date, without its time, must fall within the selected fiscal year's dt_from
        ' and dt_to, both inclusive.
        Dim fy As DataSet = MyDataSet("select dt_from, dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "fiscalyear")
        If Dt_Voucher.Value.Date < fy.Tables(0).Rows(0)("dt_from") Or Dt_Voucher.Value.Date > fy.Tables(0).Rows(0)("dt_to") Then
            MsgBox("Date is out of selected Fiscal Year", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As MySqlCommand
        ' AddorEdit picks the header statement. Any other value, such as the empty string left
        ' after a save or revert, returns without writing.
        Select Case AddorEdit
            Case "Add"
                ' A new voucher gets the next free voucher_id before the insert, written back to
                ' Txt_VoucherId so the lines below and the reload use it. It starts unposted, with
                ' the current user as owner. The update never changes fiscal year, company, type,
                ' owner or posted.
                Txt_VoucherId.Text = NextAvailableID("vouchers_m", "voucher_id", "")
                cmd = New MySqlCommand("insert into vouchers_m (voucher_id,display_id,description,dated,fiscalyear_id,companies_id,vouchertype_id,vno_prefix,vno_suffix,posted,Owner_Id) values (@voucher_id,@display_id,@description,@dated,@fiscalyear_id,@companies_id,@vouchertype_id,@vno_prefix,@vno_suffix,0,@owner_id)", conn)
            Case "Edit"
                cmd = New MySqlCommand("update vouchers_m set display_id=@display_id, description=@description, dated=@dated, vno_prefix=@vno_prefix, vno_suffix=@vno_suffix where voucher_id=@voucher_id", conn)
            Case Else
                Exit Sub
        End Select
        ' One parameter set serves both statements, so every parameter is added whichever
        ' statement was chosen.
        cmd.Parameters.AddWithValue("@voucher_id", CInt(Txt_VoucherId.Text))
        cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Lbl_DisplayId.Text))
        cmd.Parameters.AddWithValue("@description", Txt_Description.Text)
        cmd.Parameters.AddWithValue("@dated", Dt_Voucher.Value)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@vno_prefix", Txt_VoucherPrefix.Text)
        cmd.Parameters.AddWithValue("@vno_suffix", MyConvertToDecimal(Txt_VoucherSuffix.Text))
        cmd.Parameters.AddWithValue("@owner_id", CurrentUser_Id)
        cmd.ExecuteNonQuery()

        ' Every grid row is visited, including hidden Deleted ones, and its index is written as
        ' seq_id. The saved line order is therefore the grid order, and Fill_All reads lines back
        ' in seq_id order.
        For i As Integer = 0 To Grd_JV.Rows.Count - 1
            Dim Row As DataGridViewRow = Grd_JV.Rows(i)
            Select Case CInt(MyConvertToDecimal(Row.Cells("Edit_Status").Value))
                Case Detail_EditStatus.Inserted
                    ' A new line gets a fresh voucher_id2, kept in the Id2 cell. narration_audit
                    ' receives the same text as narration, chq_dated is the voucher date, and
                    ' approved starts at 0.
                    Row.Cells("Id2").Value = NextAvailableID("vouchers_d", "voucher_id2", "")
                    cmd = New MySqlCommand("insert into vouchers_d (voucher_id2,voucher_id,seq_id,parent_voucherid2,coa_id,narration,narration_audit,narration_urdu,currency_id,amount,rep_id,tag_id,chq_dated,approved) values (@id2,@voucher_id,@seq,0,@coa_id,@narration,@narration,@narration_urdu,@currency_id,@amount,@rep_id,@tag_id,@dated,0)", conn)
                Case Detail_EditStatus.Edited
                    cmd = New MySqlCommand("update vouchers_d set seq_id=@seq, coa_id=@coa_id, narration=@narration, narration_audit=@narration, narration_urdu=@narration_urdu, currency_id=@currency_id, amount=@amount, rep_id=@rep_id, tag_id=@tag_id where voucher_id2=@id2", conn)
                Case Detail_EditStatus.Deleted
                    cmd = New MySqlCommand("delete from vouchers_d where voucher_id2=@id2", conn)
                ' Original rows, and any unrecognised status, only get their seq_id rewritten.
                Case Else
                    cmd = New MySqlCommand("update vouchers_d set seq_id=@seq where voucher_id2=@id2", conn)
            End Select
            cmd.Parameters.AddWithValue("@id2", MyConvertToDecimal(Row.Cells("Id2").Value))
            cmd.Parameters.AddWithValue("@voucher_id", CInt(Txt_VoucherId.Text))
            cmd.Parameters.AddWithValue("@seq", i)
            cmd.Parameters.AddWithValue("@coa_id", MyConvertToDecimal(Row.Cells("Account #").Value))
            cmd.Parameters.AddWithValue("@narration", Row.Cells("Narration").Value & "")
            cmd.Parameters.AddWithValue("@narration_urdu", Row.Cells("بیانیہ").Value & "")
            cmd.Parameters.AddWithValue("@currency_id", MyConvertToDecimal(Row.Cells("Curr_Id").Value))
            ' The signed amount is Debit minus Credit. Debit 0 and Credit 250 store -250, which
            ' Fill_All shows back as Credit 250. A row with both sides filled stores the net: 100
            ' and 40 store 60, which reloads as Debit 60 and Credit 0.
            cmd.Parameters.AddWithValue("@amount", MyConvertToDecimal(Row.Cells("Debit").Value) - MyConvertToDecimal(Row.Cells("Credit").Value))
            cmd.Parameters.AddWithValue("@rep_id", MyConvertToDecimal(Row.Cells("Rep_Id").Value))
            cmd.Parameters.AddWithValue("@tag_id", MyConvertToDecimal(Row.Cells("tag_Id").Value))
            cmd.Parameters.AddWithValue("@dated", Dt_Voucher.Value)
            cmd.ExecuteNonQuery()
        Next
        ' Logged before AddorEdit is cleared, since the message text depends on it.
        Log(Me.Tag, IIf(AddorEdit = "Add", "SAVE NEW", "SAVE EDIT"), Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        AddorEdit = ""
        ' The saved id is kept because the reload rewrites Txt_VoucherId. Fill_Master(-1, -1, 0,
        ' 0) reloads the list, Fill_All shows the saved voucher by id, and the loop sets the
        ' form-level RowPosition to its index so the move buttons continue from there.
        Dim Saved As Long = CLng(Txt_VoucherId.Text)
        Fill_Master(-1, -1, 0, 0)
        Fill_All(Saved, 0)
        For p As Integer = 0 To ds_JV.Tables(0).Rows.Count - 1
            If ds_JV.Tables(0).Rows(p)("voucher_id") = Saved Then RowPosition = p
        Next
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Deletes the whole voucher. The delete is refused if any line appears as Against_mId with
    ''' this voucher type in saletax_m_settlement or vouchers_d_settlement, meaning other documents
    ''' were settled against these lines. After confirmation, the statements run children first:
    ''' this voucher's own settlement rows, then its lines, then the header.
    ''' </summary>
    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        Log(Me.Tag, "DELETE", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        If Txt_VoucherId.Text = "" Then Exit Sub
        ' The check covers every grid row, including lines hidden as Deleted but not yet saved,
        ' since they still exist in the database.
        For i As Integer = 0 To Grd_JV.RowCount - 1
            Dim cmd As New MySqlCommand("SELECT (SELECT count(*) FROM saletax_m_settlement WHERE Against_VoucherTypeId=@type and Against_mId=@id2) + (SELECT count(*) FROM vouchers_d_settlement WHERE Against_VoucherTypeId=@type and Against_mId=@id2)", conn)
            cmd.Parameters.AddWithValue("@type", Me.Tag)
            cmd.Parameters.AddWithValue("@id2", MyConvertToDecimal(Grd_JV.Rows(i).Cells("Id2").Value))
            If CInt(cmd.ExecuteScalar) > 0 Then
                MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found in Settlement.", 64)
                Exit Sub
            End If
        Next
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        For Each Sql As String In {"delete from vouchers_d_settlement where voucherd_id in (select voucher_id2 from vouchers_d where voucher_id=@voucher_id)", "delete from vouchers_d where voucher_id=@voucher_id", "delete from vouchers_m where voucher_id=@voucher_id"}
            Dim cmd As New MySqlCommand(Sql, conn)
            cmd.Parameters.AddWithValue("@voucher_id", CInt(Txt_VoucherId.Text))
            cmd.ExecuteNonQuery()
        Next
        MessageBox.Show("Voucher deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' After the reload the position is clamped. For example, deleting the last of 5 vouchers
        ' at row 4 leaves 4 rows and shows row 3.
        Fill_Master(-1, -1, 0, 0)
        If RowPosition > ds_JV.Tables(0).Rows.Count - 1 Then RowPosition = ds_JV.Tables(0).Rows.Count - 1
        Fill_All(0, RowPosition)
    End Sub

    ''' <summary>
    ''' Builds a Crystal selection formula. A numeric id such as 12 gives "{vouchers_m.voucher_id} =
    ''' 12 and True"; otherwise the result is just "True", which selects every record.
    ''' </summary>
    Private Function MakeCriteria() As String
        Return IIf(IsNumeric(Txt_VoucherId.Text) = False, "", "{vouchers_m.voucher_id} = " & MyConvertToDecimal(Txt_VoucherId.Text) & " and ") & "True"
    End Function

    ''' <summary>
    ''' Prints the shown voucher. PrintType_Id 2 chooses the tag layout and any other value the
    ''' standard one. DisplayType_Id is passed to the report as the parameter of that name. The
    ''' preview viewer gets its formula, parameters and source before it is shown as an MDI child.
    ''' </summary>
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        If Not HasRight("Print") Then Exit Sub
        Log(Me.Tag, "PRINT", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()
        Dim report As Object = Nothing
        Select Case PrintType_Id
            Case 2
                report = New Dsr_VoucherDrCr_Tag
            Case Else
                report = New Dsr_VoucherDrCr
        End Select
        Dim Fields As New CrystalDecisions.Shared.ParameterFields
        Dim Field As New CrystalDecisions.Shared.ParameterField
        Dim Value As New CrystalDecisions.Shared.ParameterDiscreteValue
        Field.ParameterFieldName = "DisplayType_Id"
        Value.Value = DisplayType_Id
        Field.CurrentValues.Add(Value)
        Fields.Add(Field)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Fields
        Frm_PrintPreview.rpt_Viewer.ReportSource = report
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

#End Region

#Region "Lines, edited in the grid"

    Private Sub Tb_AddJVd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddJVd.Click
        Add_JVd()
    End Sub

    Private Sub Tb_EditJvd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_EditJvd.Click
        edit_JVd()
    End Sub

    Private Sub Tb_DeleteJVd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_DeleteJVd.Click
        delete_JVd()
    End Sub

    ''' <summary>
    ''' Appends a line as Inserted with zero amounts and Id2 0, so save_JV inserts it and assigns a
    ''' real voucher_id2. Returns when Tb_AddJVd is hidden, so the + key works only in the same
    ''' states as the button.
    ''' </summary>
    Private Sub Add_JVd()
        If Tb_AddJVd.Visible = False Then Exit Sub
        Grd_JV.Rows.Add()
        Dim Row As DataGridViewRow = Grd_JV.Rows(Grd_JV.Rows.Count - 1)
        ' The default currency comes from CurrencyDefault_Id. If no such customer_type row exists,
        ' the currency cells stay empty.
        Dim Currency As DataSet = MyDataSet("select customertype_id, customertype_name from customer_type where customertype_id=" & CurrencyDefault_Id, "customer_type")
        If Currency.Tables(0).Rows.Count > 0 Then
            Row.Cells("Curr_Id").Value = Currency.Tables(0).Rows(0)(0)
            Row.Cells("Currency").Value = Currency.Tables(0).Rows(0)(1)
        End If
        Row.Cells("Rep_Id").Value = 0
        ' The tag defaults to Common.Tag_Id when it is positive, the same filter Fill_All applies
        ' to lines; otherwise tag_defaultId is used.
        Row.Cells("tag_Id").Value = IIf(Common.Tag_Id > 0, Common.Tag_Id, tag_defaultId)
        Row.Cells("Debit").Value = 0
        Row.Cells("Credit").Value = 0
        Row.Cells("Id2").Value = 0
        Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
        ' A new line takes the narration of the line before it.
        If RememberNarration_Enabled = 1 And Grd_JV.Rows.Count > 1 Then Row.Cells("Narration").Value = Grd_JV.Rows(Grd_JV.Rows.Count - 2).Cells("Narration").Value
        Grd_JV.CurrentCell = Row.Cells("Account #")
    End Sub

    ''' <summary>
    ''' Starts editing the current line. A read-only current cell is first swapped for the row's
    ''' account number cell, since read-only cells cannot be edited. Grd_JV_CellBeginEdit can still
    ''' cancel the edit.
    ''' </summary>
    Private Sub edit_JVd()
        If Grd_JV.CurrentCellAddress.Y < 0 Or Tb_EditJvd.Visible = False Then Exit Sub
        If Grd_JV.CurrentCell.ReadOnly Then Grd_JV.CurrentCell = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Account #")
        Grd_JV.BeginEdit(True)
    End Sub

    ''' <summary>
    ''' A line never saved (Inserted) is simply removed. A saved line is marked Deleted and hidden
    ''' instead, so save_JV can delete its vouchers_d row and Update_Net stops counting it. The
    ''' current cell is cleared first so that no cell of the hidden row stays current.
    ''' </summary>
    Private Sub delete_JVd()
        If Grd_JV.CurrentCellAddress.Y < 0 Or Tb_DeleteJVd.Visible = False Then Exit Sub
        Dim Row As DataGridViewRow = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y)
        If MessageBox.Show("Are you Sure ?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        If Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted Then
            Grd_JV.Rows.Remove(Row)
        Else
            Row.Cells("Edit_Status").Value = Detail_EditStatus.Deleted
            Grd_JV.CurrentCell = Nothing
            Row.Visible = False
        End If
        Update_Net()
    End Sub

    ' An account typed by its number is looked up; amounts are kept as numbers; the row is marked edited.
    Private Sub Grd_JV_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_JV.CellEndEdit
        ' Runs after any cell edit. An account number is looked up among postable accounts of the
        ' selected fiscal year and company; if none matches, the number, name and L/F are cleared.
        ' Example: typing 1105 in year 3 and company 1 queries coa_id=1105 and fiscalyear_id=3 and
        ' companies_id=1.
        Dim Row As DataGridViewRow = Grd_JV.Rows(e.RowIndex)
        Select Case Grd_JV.Columns(e.ColumnIndex).Name
            Case "Account #"
                Dim ds As DataSet = MyDataSet("select " & IIf(audituser_enabled = 0, "coa_name", "coa_name_audit") & ", ref from coa where ispostable=1 and coa_id=" & MyConvertToDecimal(Row.Cells("Account #").Value) & " and fiscalyear_id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " and companies_id=" & MyConvertToDecimal(Cmb_Company.SelectedValue), "coa")
                If ds.Tables(0).Rows.Count = 0 Then
                    Row.Cells("Account #").Value = ""
                    Row.Cells("Account Name").Value = ""
                    Row.Cells("L/F").Value = ""
                Else
                    Row.Cells("Account Name").Value = ds.Tables(0).Rows(0)(0)
                    Row.Cells("L/F").Value = ds.Tables(0).Rows(0)(1)
                End If
            Case "Debit", "Credit"
                ' Amounts are reformatted with Decimals places, so Update_Net and save_JV read
                ' them back as numbers.
                Row.Cells(e.ColumnIndex).Value = MyConvertToCurrency_X(MyConvertToDecimal(Row.Cells(e.ColumnIndex).Value), Decimals)
        End Select
        ' Original rows become Edited so save_JV updates them. Inserted rows keep their status and
        ' are still inserted.
        If Row.Cells("Edit_Status").Value = Detail_EditStatus.Original Then Row.Cells("Edit_Status").Value = Detail_EditStatus.Edited
        Update_Net()
    End Sub

    ''' <summary>
    ''' With SaveDirect_Enabled non-zero, lines can also be edited while browsing, matching the line
    ''' buttons that SetRecordStatus shows in that mode.
    ''' </summary>
    Private Sub Grd_JV_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Grd_JV.CellBeginEdit
        ' Lines are edited only while the voucher is open for adding or editing.
        If AddorEdit = "" And SaveDirect_Enabled = 0 Then e.Cancel = True
    End Sub

#End Region

#Region "List"

    ''' <summary>
    ''' Builds the list filters as a Crystal selection formula, using {table.field} names,
    ''' Date(year, month, day) literals and like with * wildcards. Single quotes in the narration
    ''' text are doubled. Each filter adds an " and ..." clause only when its field is filled; for
    ''' example, the narration "rent" adds " and {vouchers_d.narration} like '*rent*'". Fiscal year
    ''' and company are added only when their combo shows text.
    ''' </summary>
    Private Function MakeCriteria_List() As String
        Dim s As String = "{vouchers_m.vouchertype_id}=" & Me.Tag & " "
        s &= IIf(Txt_VoucherIdFrom.Text = "", "", " and {vouchers_m.voucher_id}>=" & MyConvertToDecimal(Txt_VoucherIdFrom.Text)) & IIf(Txt_VoucherIdTo.Text = "", "", " and {vouchers_m.voucher_id}<=" & MyConvertToDecimal(Txt_VoucherIdTo.Text))
        s &= IIf(Cmb_FiscalYear.Text = "", "", " and {vouchers_m.fiscalyear_id}=" & Cmb_FiscalYear.SelectedValue) & IIf(Cmb_Company.Text = "", "", " and {vouchers_m.companies_id}=" & Cmb_Company.SelectedValue)
        s &= IIf(Dt_From.Checked, " and {vouchers_m.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ")", "")
        s &= IIf(Dt_To.Checked, " and {vouchers_m.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ")", "")
        s &= IIf(MyConvertToDecimal(SlcMultiCombo_Coa.MyId) = 0, "", " and {vouchers_d.coa_id} = " & MyConvertToDecimal(SlcMultiCombo_Coa.MyId))
        s &= IIf(Txt_Narration.Text = "", "", " and {vouchers_d.narration} like '*" & Replace(Txt_Narration.Text, "'", "''") & "*'")
        s &= IIf(Txt_AmountFrom.Text = "", "", " and abs({vouchers_d.amount})>=" & MyConvertToDecimal(Txt_AmountFrom.Text)) & IIf(Txt_AmountTo.Text = "", "", " and abs({vouchers_d.amount})<=" & MyConvertToDecimal(Txt_AmountTo.Text))
        s &= IIf(MyConvertToDecimal(SlcMultiCombo_RepFind.MyId) > 0, " and {vouchers_d.rep_id}=" & MyConvertToDecimal(SlcMultiCombo_RepFind.MyId), "")
        s &= IIf(MyConvertToDecimal(SlcMultiCombo_TagFind.MyId) > 0, " and {vouchers_d.tag_id}=" & MyConvertToDecimal(SlcMultiCombo_TagFind.MyId), "")
        Return s
    End Function


    ''' <summary>
    ''' Find only switches to the list tab; the query runs from Cmd_ShowResults_Click.
    ''' </summary>
    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        Tab_Main.SelectedTab = Tab_List
    End Sub

    ''' <summary>
    ''' Lists one row per voucher line for the type, fiscal year and company, with the same
    ''' Debit/Credit split as Fill_All. Filters are appended only when filled, each with its own
    ''' parameter, so the SQL and the parameter list grow together. The V.No. column is
    ''' prefix-month-suffix when DisplayType_Id is 1, and display_id otherwise. Rows follow the
    ''' master list order, then line order.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "SHOW RESULT", "")
        Dim sql As String = "SELECT vouchers_m.voucher_id, vouchers_d.voucher_id2 AS id2, " _
            & IIf(DisplayType_Id = 1, "CONCAT(vouchers_m.vno_prefix, '-', MONTH(vouchers_m.dated), '-', vouchers_m.vno_suffix)", "vouchers_m.display_id") & " AS 'V.No.', vouchers_m.dated AS Dated, " _
            & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " AS Account, vouchers_d.narration AS Narration, " _
            & " if(vouchers_d.amount>0, vouchers_d.amount, 0) AS Debit, if(vouchers_d.amount<0, 0-vouchers_d.amount, 0) AS Credit, abs(vouchers_d.amount) AS Amount, if(vouchers_d.approved=1,'Yes','No') AS Approved " _
            & " FROM vouchers_m INNER JOIN vouchers_d ON vouchers_m.voucher_id = vouchers_d.voucher_id LEFT JOIN coa ON coa.coa_id = vouchers_d.coa_id " _
            & " WHERE vouchers_m.vouchertype_id=@vouchertype_id AND vouchers_m.fiscalyear_id=@fiscalyear_id AND vouchers_m.companies_id=@companies_id"
        Dim cmd As New MySqlCommand("", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        If Txt_VoucherIdFrom.Text <> "" Then sql &= " AND vouchers_m.voucher_id >= @IdFrom" : cmd.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_VoucherIdFrom.Text))
        If Txt_VoucherIdTo.Text <> "" Then sql &= " AND vouchers_m.voucher_id <= @IdTo" : cmd.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_VoucherIdTo.Text))
        If Txt_DisplayIdFrom.Text <> "" Then sql &= " AND vouchers_m.display_id >= @DisplayIdFrom" : cmd.Parameters.AddWithValue("@DisplayIdFrom", MyConvertToDecimal(Txt_DisplayIdFrom.Text))
        If Txt_DisplayIdTo.Text <> "" Then sql &= " AND vouchers_m.display_id <= @DisplayIdTo" : cmd.Parameters.AddWithValue("@DisplayIdTo", MyConvertToDecimal(Txt_DisplayIdTo.Text))
        If Dt_From.Checked Then sql &= " AND vouchers_m.dated >= @DtFrom" : cmd.Parameters.AddWithValue("@DtFrom", Dt_From.Value.Date)
        ' The To date is compared as "before the next day", so vouchers dated at any time on the
        ' last day are included.
        If Dt_To.Checked Then sql &= " AND vouchers_m.dated < @DtTo" : cmd.Parameters.AddWithValue("@DtTo", Dt_To.Value.Date.AddDays(1))
        If MyConvertToDecimal(SlcMultiCombo_Coa.MyId) <> 0 Then sql &= " AND vouchers_d.coa_id = @CoaId" : cmd.Parameters.AddWithValue("@CoaId", MyConvertToDecimal(SlcMultiCombo_Coa.MyId))
        If Txt_Narration.Text <> "" Then sql &= " AND vouchers_d.narration LIKE @Narration" : cmd.Parameters.AddWithValue("@Narration", "%" & Txt_Narration.Text & "%")
        If Txt_AmountFrom.Text <> "" Then sql &= " AND abs(vouchers_d.amount) >= @AmountFrom" : cmd.Parameters.AddWithValue("@AmountFrom", MyConvertToDecimal(Txt_AmountFrom.Text))
        If Txt_AmountTo.Text <> "" Then sql &= " AND abs(vouchers_d.amount) <= @AmountTo" : cmd.Parameters.AddWithValue("@AmountTo", MyConvertToDecimal(Txt_AmountTo.Text))
        If MyConvertToDecimal(SlcMultiCombo_RepFind.MyId) > 0 Then sql &= " AND vouchers_d.rep_id = @RepId" : cmd.Parameters.AddWithValue("@RepId", MyConvertToDecimal(SlcMultiCombo_RepFind.MyId))
        If MyConvertToDecimal(SlcMultiCombo_TagFind.MyId) > 0 Then sql &= " AND vouchers_d.tag_id = @TagId" : cmd.Parameters.AddWithValue("@TagId", MyConvertToDecimal(SlcMultiCombo_TagFind.MyId))
        ' The approval filter applies only when approval is required and Yes or No was chosen.
        If Approval_Required = 1 And Cmb_FindApproved.Text <> "" Then sql &= " AND vouchers_d.approved = @Approved" : cmd.Parameters.AddWithValue("@Approved", IIf(Cmb_FindApproved.Text = "Yes", 1, 0))
        cmd.CommandText = sql & " ORDER BY " & IIf(MasterRecord_Sorting = 0, "vouchers_m.dated", "vouchers_m.display_id") & ", vouchers_d.seq_id"
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "vouchers_m")
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "vouchers_m"
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns("voucher_id").Visible = False
        Grd_Results.Columns("id2").Visible = False
        Grd_Results.Columns("Amount").Visible = False
        Grd_Results.Columns("Approved").Visible = (Approval_Required = 1)
        ' A new result set starts with nothing selected and zero selected totals.
        Tb_ActionSelectNone_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Ticks every row and totals its Debit and Credit into the status labels.
    ''' </summary>
    Private Sub Tb_ActionSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll.Click
        Dim Debits, Credits As Decimal
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = True
            Debits += MyConvertToDecimal(Grd_Results.Rows(i).Cells("Debit").Value)
            Credits += MyConvertToDecimal(Grd_Results.Rows(i).Cells("Credit").Value)
        Next
        Tb_StatusSelectedDebits.Text = MyConvertToCurrency_X(Debits, Decimals)
        Tb_StatusSelectedCredits.Text = MyConvertToCurrency_X(Credits, Decimals)
    End Sub

    Private Sub Tb_ActionSelectNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectNone.Click
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = False
        Next
        Tb_StatusSelectedDebits.Text = 0
        Tb_StatusSelectedCredits.Text = 0
    End Sub

    ''' <summary>
    ''' Opens the double-clicked voucher in the entry tab. This is refused while a voucher is open,
    ''' since Fill_All would replace the unsaved lines. Fill_All finds the voucher by voucher_id in
    ''' ds_JV, which Tb_Refresh_Click loads for the same type, fiscal year and company the results
    ''' were queried for.
    ''' </summary>
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        Fill_All(MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("voucher_id").Value), 0)
    End Sub








    ''' <summary>
    ''' Fills the account picker with postable accounts of the selected fiscal year and company
    ''' whose name, or audit name, contains the typed text. The Id column is the display member, and
    ''' SlcMultiCombo_Coa.MyId is the value the list filters read.
    ''' </summary>
    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_Coa.Dropdown
        Dim cmd As New MySqlCommand("SELECT coa.coa_id as 'Id', " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " 'Name' FROM coa WHERE coa.ispostable = 1 AND fiscalyear_id=@fiscalyear_id AND companies_id=@companies_id and " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " like @search", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_Coa.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Coa.Table = dt
        SlcMultiCombo_Coa.DisplayMember = "Id"
        SlcMultiCombo_Coa.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

#End Region

End Class
