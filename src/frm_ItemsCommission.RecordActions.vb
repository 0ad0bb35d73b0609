' Runs the screen for one list of item commission rules per company and fiscal year. Each rule has
' a date range, a percent or value amount, and links to items, reps and customers. When shown, the
' screen checks the user's right, fills and sets the two combos with `loading` raised, then runs
' the selection handler once: read the setup row, list rule ids by display id, show the last rule
' locked. Navigation moves `RowPosition` through `ds_ItemsCommission`'s view, and `Fill_All`
' reloads the rule and checks its linked "C"+id tree nodes. Add or Edit sets `AddorEdit`, which
' Save reads to insert or update before rewriting the link rows.
Imports MySql.Data.MySqlClient
Partial Public Class frm_ItemsCommission
    Inherits System.Windows.Forms.Form

    ' The opening of the item commission screen, its settings, the list of rules it moves in, the
    ' add/edit/delete/save/revert of a rule (items_commission) and the item and rep trees that
    ' Save_Detail reads (as fill_tvwCust does for customers).

    Private Function HasRight(ByVal AccessType As String) As Boolean
        ' Looks up the right_id granted to the logged-in user name for this screen (Me.Tag as the
        ' voucher type) and the named access type. With no matching row, ExecuteScalar gives
        ' Nothing, which converts to 0. So a missing right and a null right_id both deny.
        Dim chkHasXs As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@access))", conn)
        chkHasXs.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        chkHasXs.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        chkHasXs.Parameters.AddWithValue("@access", AccessType)
        Dim HasXs As Integer = chkHasXs.ExecuteScalar
        ' The message is raised here, so callers only need to exit when False comes back.
        If HasXs = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Return HasXs <> 0
    End Function

    ''' <summary>Rows of a query on this screen's company, year and voucher type (@company_id, @fiscalyear_id, @vouchertype_id).</summary>
    Private Function Rows(ByVal Sql As String, Optional ByVal Id As Object = 0) As DataTable
        ' All four parameters are added on every call, whether or not the SQL names them, so any
        ' query here can use any of them; @id is 0 unless given.
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@id", Id)
        ' A new DataSet per call keeps each result apart; Tables(0) is the single "t" table just
        ' filled.
        Dim Ds As New DataSet
        Dim Da As New MySqlDataAdapter(cmd)
        Da.Fill(Ds, "t")
        Return Ds.Tables(0)
    End Function

    Private Sub frm_ItemsCommission_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Without the Open right the form is disposed before any logging or layout, so nothing
        ' else in this handler runs.
        If Not HasRight("Open") Then Me.Dispose() : Exit Sub
        Log(Me.Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
        ' While loading is True the combo SelectedIndexChanged handler exits at once, so filling
        ' and setting both combos does not trigger loads with half-set values. The handler is then
        ' run once by hand on the last line.
        loading = True
        ' The DropDown handlers are called directly so the combos hold their lists before
        ' ShowComboText picks the global company and year.
        Cmb_FiscalYear_DropDown(Me, e)
        Cmb_Companies_DropDown(Me, e)
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Companies, Global_CompanyId)
        ' A bounded year or company overrides the global choice and locks the combo, so the user
        ' cannot switch away from it.
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) : Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Cmb_Companies, Company_Id) : Cmb_Companies.Enabled = False
        loading = False
        Cmb_Companies_SelectedIndexChanged(Me, e)
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ''' <summary>A company or year chosen: its settings and its rules, the last one shown.</summary>
    Private Sub Cmb_Companies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        ' Skips while the form is still loading, or while either combo lacks a numeric id (for
        ' example before anything is selected).
        If loading Or Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' Clearing AddorEdit abandons any unsaved add or edit, so Save refuses until Add or Edit
        ' is pressed again.
        AddorEdit = ""
        ' Setup must be read first: the item, category and rep list ids it sets are used by the
        ' tree refreshes that Fill_All runs.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)
        ' Starts on the last rule; with an empty list this is -1, which Fill_All turns into a
        ' blank screen.
        RowPosition = ds_ItemsCommission.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition)
        SetRecordStatus("lock")
    End Sub

    ''' <summary>Reads this screen's row of vouchertype_itemcommission: the lists of items, item categories, reps, customers and zones; fills the setup grid.</summary>
    Private Sub Setup_VoucherType()
        Dim Setup As DataTable = Rows("select * from vouchertype_itemcommission where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id")
        ' With no setup row the previous list ids and grid stay as they were.
        If Setup.Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = Setup.Rows(0)
        Item_VoucherTypeId = row("Item_VoucherTypeId")
        ItemCategory_VoucherTypeId = row("ItemCategory_VoucherTypeId")
        Rep_VoucherTypeId = row("Rep_VoucherTypeId")
        Cust_VouchertypeId = row("Cust_VouchertypeId")
        CustTypeVouchertype_Id = row("CustTypeVouchertype_Id")
        ZoneVoucherType_Id = row("ZoneVoucherType_Id")
        ' The grid is rebuilt as one row per column of the setup row (column name, value as text).
        ' Convert.ToString makes a DBNull value show as an empty string.
        Grd_Setup.ColumnCount = 0
        CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
        CreateTextBoxCol(Grd_Setup, "Value", True, 0)
        For Each col As DataColumn In Setup.Columns
            Grd_Setup.Rows.Add(col.ColumnName, Convert.ToString(row(col)))
        Next
    End Sub

    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        If Not HasRight("Setup") Then Exit Sub
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        ' Both visibilities are flipped, so each click swaps between the main panel and the setup
        ' panel laid over the same area.
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' Y is negative when the grid has no current cell.
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The prompt is the parameter (column) name and the default answer is its current value.
        Dim myvalue As String = InputBox(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        ' InputBox returns an empty string on Cancel, and String comparison treats Nothing as
        ' empty, so Cancel or a blank answer changes nothing.
        If myvalue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = myvalue
            ' The column to update is the name in the row's first cell, quoted with backticks
            ' (inner backticks doubled); the new value goes in as a parameter.
            Dim cmd As New MySqlCommand("update vouchertype_itemcommission set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmd.Parameters.AddWithValue("@value", myvalue)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            cmd.ExecuteNonQuery()
            ' Re-reading the row refreshes both the grid and the cached list ids from what is now
            ' stored.
            Setup_VoucherType()
        End If
    End Sub

    ''' <summary>The list of this screen's rules for the company and year, in display id order.</summary>
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' Only ids and display ids are listed; Fill_All reads the full rule for whichever row is
        ' shown.
        sqlCmd_ItemsCommission = New MySqlCommand("SELECT ItemCommission_Id, Display_Id FROM items_commission WHERE vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and company_id=@company_id order by display_id", conn)
        sqlCmd_ItemsCommission.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_ItemsCommission.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_ItemsCommission.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        da_ItemsCommission.SelectCommand = sqlCmd_ItemsCommission
        ' Reset drops the old table and schema, so Tables(0) after Fill is always the fresh list
        ' for the current company and year.
        ds_ItemsCommission.Reset()
        da_ItemsCommission.Fill(ds_ItemsCommission, "items_commission")
    End Sub

    ''' <summary>Shows the rule of the given id, else the one at RowPosition in the list; with its checked items, reps and customers.</summary>
    Private Sub Fill_All(ByVal ItemCommission_Id As Integer, ByVal RowPosition As Integer)
        ' Nothing has been listed yet (Refresh has never filled the set).
        If ds_ItemsCommission.Tables.Count = 0 Then Exit Sub
        If ItemCommission_Id = 0 Then
            ' A position outside the list blanks the screen. For example, with 3 rules the valid
            ' positions are 0 to 2, so -1 (an empty list) or 3 shows a blank rule.
            If RowPosition < 0 Or RowPosition > ds_ItemsCommission.Tables(0).DefaultView.Count - 1 Then Blank_All() : Exit Sub
            ItemCommission_Id = ds_ItemsCommission.Tables(0).DefaultView(RowPosition)("ItemCommission_Id")
        End If
        ' The rule is read again by id, so a nonzero id argument shows that rule whatever
        ' RowPosition holds.
        Dim Rule As DataTable = Rows("select * from items_commission where ItemCommission_Id=@id", ItemCommission_Id)
        If Rule.Rows.Count = 0 Then Blank_All() : Exit Sub
        Dim row As DataRow = Rule.Rows(0)
        Txt_ItemCommissionId.Text = row("ItemCommission_Id")
        Txt_DisplayId.Text = row("Display_Id")
        RecordOwner_UserId = row("Owner_Id")
        Dt_StartingDate.Value = row("Starting_Date")
        Dt_EndingDate.Value = row("Ending_Date")
        ' ByPercentByValue is stored as the combo's index, the same number Save writes back.
        Cmb_ByPercentByValue.SelectedIndex = row("ByPercentByValue")
        Txt_PercentValue.Text = row("PercentValue")
        Radio_AllItems.Checked = row("Items_All") = 1 : Radio_SelectedItems.Checked = row("Items_All") = 0
        Radio_AllReps.Checked = row("Reps_All") = 1 : Radio_SelectedReps.Checked = row("Reps_All") = 0
        Radio_AllCust.Checked = row("Cust_All") = 1 : Radio_SelectedCust.Checked = row("Cust_All") = 0
        ' The trees are rebuilt before checking, which also clears the previous rule's checks.
        Cmd_SelectedRefreshItems_Click(Me, Nothing)
        Cmd_RefreshRep_Click(Me, Nothing)
        Cmd_SelectedRefreshCust_Click(Me, Nothing)
        ' Each linked id is matched to the tree node keyed "C" + id.
        CheckNodes(Tvw_ItemsSelected, Rows("select Item_Id from items_commission_item where ItemCommission_Id=@id", ItemCommission_Id))
        CheckNodes(Tvw_RepsSelected, Rows("select Rep_Id from items_commission_rep where ItemCommission_Id=@id", ItemCommission_Id))
        CheckNodes(Tvw_CustSelected, Rows("select Cust_Id from items_commission_cust where ItemCommission_Id=@id", ItemCommission_Id))
    End Sub

    Private Sub CheckNodes(ByVal Tvw As TreeView, ByVal Ids As DataTable)
        For Each row As DataRow In Ids.Rows
            ' Find searches all levels, so item nodes under their categories are found; the "T"
            ' category keys never match a "C" key.
            For Each n As TreeNode In Tvw.Nodes.Find("C" & row(0), True)
                n.Checked = True
            Next
        Next
    End Sub

    Private Sub Blank_All()
        Txt_ItemCommissionId.Text = ""
        Txt_DisplayId.Text = ""
        Txt_PercentValue.Text = ""
        Cmb_ByPercentByValue.SelectedIndex = 0
        DateCase = 0
        ToggleDateCase()
        ' A blank rule starts with every "All" option chosen; the trees are left as they were.
        Radio_AllItems.Checked = True
        Radio_AllReps.Checked = True
        Radio_AllCust.Checked = True
    End Sub

    ''' <summary>Lock makes the rule's fields read-only (browse actions shown); unlock opens them (Save and Revert shown).</summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any status other than "unlock" locks the fields and shows the browse buttons.
        Dim Unlocked As Boolean = (Status = "unlock")
        Panel1.Enabled = Unlocked
        FlowLayoutPanel1.Enabled = Unlocked
        Tb_Add.Visible = Not Unlocked
        Tb_Delete.Visible = Not Unlocked
        Tb_Edit.Visible = Not Unlocked
        Tb_Revert.Visible = Unlocked
        Tb_Save.Visible = Unlocked
        Tb_Navigation.Visible = Not Unlocked
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        ' An empty combo text means no company or year is chosen yet.
        If Cmb_FiscalYear.Text = "" Or Cmb_Companies.Text = "" Then Exit Sub
        Blank_All()
        SetRecordStatus("unlock")
        ' The rule id is the next one across the whole table. The display id is the next one
        ' within this company, year and screen. Both are only shown here until Save inserts them.
        Txt_ItemCommissionId.Text = NextAvailableID("items_commission", "ItemCommission_Id", "")
        Txt_DisplayId.Text = NextAvailableID("items_commission", "Display_Id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=" & Me.Tag)
        ' "Add" makes Save insert rather than update.
        AddorEdit = "Add"
        Txt_PercentValue.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' An empty id means no rule is on screen to edit.
        If Txt_ItemCommissionId.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Txt_PercentValue.Focus()
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_ItemCommissionId.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' The rule row is deleted first, then its links via Delete_Detail. The log uses the
        ' display id still on screen.
        Dim cmd As New MySqlCommand("delete from items_commission where ItemCommission_Id=@id", conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_ItemCommissionId.Text))
        cmd.ExecuteNonQuery()
        Delete_Detail()
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        Tb_Refresh_Click(Me, e)
        ' Clamps the position after the list shrank. Deleting the third of 3 rules at position 2
        ' leaves 2 rules, so the position becomes 1. An empty list gives -1 and a blank screen.
        If RowPosition > ds_ItemsCommission.Tables(0).DefaultView.Count - 1 Then RowPosition = ds_ItemsCommission.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition)
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        ' Save does nothing unless Add or Edit armed it and an id is shown.
        If Txt_ItemCommissionId.Text = "" Or AddorEdit = "" Then Exit Sub
        ' The amount must be above zero for both percent and value rules.
        If MyConvertToDecimal(Txt_PercentValue.Text) <= 0 Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Txt_PercentValue.Focus()
            Exit Sub
        End If
        Dim Sql As String
        If AddorEdit = "Add" Then
            Sql = "insert into items_commission (ItemCommission_Id, Display_Id, VoucherType_Id, FiscalYear_Id, Company_Id, Owner_Id, Starting_Date, Ending_Date, ByPercentByValue, PercentValue, Items_All, Reps_All, Cust_All) " &
                  "values (@id, @display_id, @vouchertype_id, @fiscalyear_id, @company_id, (select user_id from users where user_name=@user_name), @starting, @ending, @bypercentbyvalue, @percentvalue, @items_all, @reps_all, @cust_all)"
        Else
            ' Edit leaves id, display id, screen, company, year and owner as first stored.
            Sql = "update items_commission set Starting_Date=@starting, Ending_Date=@ending, ByPercentByValue=@bypercentbyvalue, PercentValue=@percentvalue, Items_All=@items_all, Reps_All=@reps_all, Cust_All=@cust_all where ItemCommission_Id=@id"
        End If
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_ItemCommissionId.Text))
        cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@starting", Dt_StartingDate.Value)
        cmd.Parameters.AddWithValue("@ending", Dt_EndingDate.Value)
        ' SelectedIndex is -1 when nothing is picked; Math.Max stores 0 instead.
        cmd.Parameters.AddWithValue("@bypercentbyvalue", Math.Max(Cmb_ByPercentByValue.SelectedIndex, 0))
        cmd.Parameters.AddWithValue("@percentvalue", MyConvertToDecimal(Txt_PercentValue.Text))
        ' The "All" choices are stored as 1 or 0, which Fill_All reads back to set the radio
        ' pairs.
        cmd.Parameters.AddWithValue("@items_all", IIf(Radio_AllItems.Checked, 1, 0))
        cmd.Parameters.AddWithValue("@reps_all", IIf(Radio_AllReps.Checked, 1, 0))
        cmd.Parameters.AddWithValue("@cust_all", IIf(Radio_AllCust.Checked, 1, 0))
        cmd.ExecuteNonQuery()
        ' The links are rewritten from the trees: none when "All" is chosen.
        SelectedTVWitems = "" : SelectedTVWreps = "" : SelectedTVWcust = ""
        ' Only lists set to "Selected" gather checked nodes, so an "All" list stays empty.
        If Radio_SelectedItems.Checked Then getSelectedTVWItems(Tvw_ItemsSelected)
        If Radio_SelectedReps.Checked Then getSelectedTVWreps(Tvw_RepsSelected)
        If Radio_SelectedCust.Checked Then getSelectedTVWcust(Tvw_CustSelected)
        ' The links are replaced wholesale: all old rows are removed before the current selection
        ' is written, so unchecked nodes drop out.
        Delete_Detail()
        Save_Detail()
        Log(Me.Tag, IIf(AddorEdit = "Add", "ADD", "EDIT"), Txt_DisplayId.Text)
        ' The id is read before the refresh and reload, which rewrite the text boxes.
        Dim Id As Integer = MyConvertToDecimal(Txt_ItemCommissionId.Text)
        AddorEdit = ""
        Tb_Refresh_Click(Me, e)
        ' The rule is shown by id, so a newly added rule appears wherever it sorts. RowPosition
        ' itself is not moved, so navigation continues from the old position.
        Fill_All(Id, 0)
        SetRecordStatus("lock")
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        ' Reloads from the database at the current position, discarding unsaved field and tree
        ' changes.
        AddorEdit = ""
        Tb_Refresh_Click(Me, e)
        ' The list may have changed since the position was set; this clamps it to the last row.
        If RowPosition > ds_ItemsCommission.Tables(0).DefaultView.Count - 1 Then RowPosition = ds_ItemsCommission.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition)
        SetRecordStatus("lock")
    End Sub

    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' With an empty list position 0 is out of range, so Fill_All blanks the screen.
        RowPosition = 0
        Fill_All(0, RowPosition)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        RowPosition = RowPosition - 1
        ' At the first rule the position is restored and nothing is reloaded.
        If RowPosition < 0 Then
            MsgBox("No previous records found", , "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' Past the last rule the position snaps back to the last index. With an empty list that is
        ' -1.
        If RowPosition > ds_ItemsCommission.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", , "Belralix Accounting")
            RowPosition = ds_ItemsCommission.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' An empty list gives -1, which blanks the screen.
        RowPosition = ds_ItemsCommission.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition)
    End Sub

    ''' <summary>The items of this screen's item list under their categories ("T" category nodes, "C" item nodes).</summary>
    Private Sub Cmd_SelectedRefreshItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SelectedRefreshItems.Click
        ' Items are read once and grouped in memory per category. Categories come from
        ' customer_type under the item-category list id, so items whose category is not listed
        ' there get no node.
        Dim Items As DataTable = Rows("select item_id, item_name, itemscategory_id from items where ispostable=1 and VoucherType_Id=" & Item_VoucherTypeId & " and companies_id=@company_id and fiscalyear_id=@fiscalyear_id order by item_name")
        Tvw_ItemsSelected.Nodes.Clear()
        For Each Category As DataRow In Rows("select customertype_id, customertype_name from customer_type where ispostable=1 and VoucherType_Id=" & ItemCategory_VoucherTypeId & " and company_id=@company_id and fiscalyear_id=@fiscalyear_id order by customertype_name").Rows
            ' Category nodes are keyed "T" + id and item nodes "C" + id; CheckNodes relies on
            ' these keys.
            Dim Node As TreeNode = Tvw_ItemsSelected.Nodes.Add("T" & Category("customertype_id"), Category("customertype_name"))
            ' DataTable.Select filters the already loaded items, avoiding one query per category.
            For Each Item As DataRow In Items.Select("itemscategory_id=" & Category("customertype_id"))
                Node.Nodes.Add("C" & Item("item_id"), Item("item_name"))
            Next
        Next
    End Sub

    ''' <summary>The representatives of this screen's rep list ("C" nodes).</summary>
    Private Sub Cmd_RefreshRep_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SelectedRefreshRep.Click
        Tvw_RepsSelected.Nodes.Clear()
        ' Reps form a flat list of "C" + id nodes with no parent level.
        For Each Rep As DataRow In Rows("select customertype_id, customertype_name from customer_type where ispostable=1 and VoucherType_Id=" & Rep_VoucherTypeId & " and company_id=@company_id and fiscalyear_id=@fiscalyear_id order by customertype_name").Rows
            Tvw_RepsSelected.Nodes.Add("C" & Rep("customertype_id"), Rep("customertype_name"))
        Next
    End Sub

    Private Sub Tvw_ItemsSelected_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_ItemsSelected.AfterCheck, Tvw_RepsSelected.AfterCheck
        ' Checking or unchecking a node sets all its direct children the same way. Each child's
        ' own AfterCheck then repeats this for its children; item and rep leaves have none.
        OuterSelectRecursive(e.Node.Nodes, e.Node.Checked)
    End Sub

    Private Sub OuterSelectRecursive(ByVal sNode As TreeNodeCollection, ByVal Status As Boolean)
        For Each tnSelectedNode As TreeNode In sNode
            tnSelectedNode.Checked = Status
        Next
    End Sub

    ''' <summary>
    ''' Select All and Select None share this handler; the sender decides the state. Setting the top
    ''' nodes cascades to their items through AfterCheck.
    ''' </summary>
    Private Sub Cmd_SelectedItemSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SelectedItemSelectAll.Click, Cmd_SelectedItemSelectNone.Click
        For Each rw As TreeNode In Tvw_ItemsSelected.Nodes
            rw.Checked = (sender Is Cmd_SelectedItemSelectAll)
        Next
    End Sub

    ''' <summary>
    ''' For reps the top nodes are the reps themselves, so no cascade is needed.
    ''' </summary>
    Private Sub Cmd_SelectedRepSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SelectedRepSelectAll.Click, Cmd_SelectedRepSelectNone.Click
        For Each rw As TreeNode In Tvw_RepsSelected.Nodes
            rw.Checked = (sender Is Cmd_SelectedRepSelectAll)
        Next
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        Dim P As New Padding
        ' The padding is chosen before the panel is toggled. A visible panel (about to hide) gives
        ' 0; a hidden one (about to show) gives 230.
        P.Left = IIf(mdiMain.Panel1.Visible, 0, 230)
        mdiMain.Padding = P
        mdiMain.Panel1.Visible = Not mdiMain.Panel1.Visible
        Cmd_ShowMenu.Text = IIf(mdiMain.Panel1.Visible, "Hide &Menu", "Show &Menu")
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' With only two forms open, the menu panel and its 230 padding are restored before this
        ' form closes.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Close()
    End Sub
End Class
