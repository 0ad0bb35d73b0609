' Runs the receipt search on the list tab and handles the clicks, keys and drop-downs of the list
' and of the entry grid. Cmd_ShowResults_Click builds one SQL string, together with its
' parameters, from whichever filters are set. It binds the result to Grd_Results, hides columns by
' the form's visibility flags and then calls Tb_ActionSelectNone_Click. Ticking a Selected cell
' keeps the status-bar count and amounts in step; the delete and forward actions later read the
' ticked rows back through the cells 'Selected' and 'SaleReceiptm_id'. Opening a row reloads
' ds_SaleReceipt with Fill_Master and finds that row's position before Fill_All shows it.
Imports MySql.Data.MySqlClient

' The receipt list: its search (with the cell names its actions read, as the cheque screen's search
' gives them) and the list and entry events the form declares.
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every filter is optional. Each set filter appends its AND clause and adds its named
    ''' parameter on the same line, so the text and the parameter list stay paired. The three base
    ''' conditions always limit results to this voucher type (the form's Tag), the chosen fiscal
    ''' year and the chosen company.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        ' HasRight shows its own message when the user lacks the Search right, so the handler just
        ' stops here.
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "SHOW RESULT", "")
        ' tmp_selected is listed after the joins with a comma, so its Selected column sits beside
        ' each receipt row. Amounts are shown through abs() because save_SaleReceipt stores
        ' Chq_Amount with the voucher type's sign. A Clearing_Dated before 1902 is shown blank;
        ' ClearingStatus writes such an early date for statuses that carry no clearing date.
        Dim sql As String = "SELECT tmp_selected.Selected as Selected, salereceipt_m.Display_Id as 'Trans Id', salereceipt_m.SaleReceiptm_id, salereceipt_m.ref_no as 'Ref.', " &
            "DATE_FORMAT(salereceipt_m.dated,'%M %d, %Y') AS `Date`, customers.display_id AS 'Party Id', customers.customer_name AS Party, customers.customer_cellno AS 'Cell No', " &
            "salereceipt_m.Chq_Detail as 'Chq. Detail', DATE_FORMAT(salereceipt_m.Chq_Dated,'%M %d, %Y') as 'Chq. Date', abs(salereceipt_m.Chq_Amount) AS 'Chq Amount', " &
            "abs(salereceipt_m.Discount_Given) AS 'Disc.', abs(salereceipt_m.Tax_Deducted) AS 'Tax', ifnull(customer_type.customertype_name,'') as 'Status', ifnull(coa.coa_name,'') as 'Cleared by A/c', " &
            "if(salereceipt_m.Clearing_Dated<'1902-01-01','',DATE_FORMAT(salereceipt_m.Clearing_Dated,'%M %d, %Y')) as 'Cleared On' " &
            "FROM salereceipt_m INNER JOIN customers ON salereceipt_m.customer_id = customers.customer_id " &
            "LEFT OUTER JOIN customer_type ON salereceipt_m.ClearingStatus_Id = customer_type.customertype_id " &
            "LEFT OUTER JOIN coa ON salereceipt_m.Clearing_CoaId = coa.coa_id, tmp_selected " &
            "WHERE salereceipt_m.vouchertype_id=@vouchertype_id AND salereceipt_m.fiscalyear_id=@fiscalyear_id AND salereceipt_m.companies_id=@companies_id"
        ' The command starts with empty text because parameters are added while the filters are
        ' checked; CommandText is set only once the WHERE clause is complete.
        Dim cmd As New MySqlCommand("", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        ' Voucher ids are compared as numbers after MyConvertToDecimal; filling only From or only
        ' To gives an open-ended range.
        If Txt_VoucherIdFrom.Text <> "" Then sql &= " AND salereceipt_m.Display_Id >= @IdFrom" : cmd.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_VoucherIdFrom.Text))
        If Txt_VoucherIdTo.Text <> "" Then sql &= " AND salereceipt_m.Display_Id <= @IdTo" : cmd.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_VoucherIdTo.Text))
        ' Combo and picker values that convert to 0 or less add no filter, so the search then
        ' covers all letter heads, statuses, customers, accounts or tags.
        If MyConvertToDecimal(Cmb_LetterHeadFind.SelectedValue) > 0 Then sql &= " AND salereceipt_m.LetterHead_Id = @LetterHead" : cmd.Parameters.AddWithValue("@LetterHead", Cmb_LetterHeadFind.SelectedValue)
        If MyConvertToDecimal(Cmb_ChqStatusFind.SelectedValue) > 0 Then sql &= " AND salereceipt_m.ClearingStatus_Id = @Status" : cmd.Parameters.AddWithValue("@Status", Cmb_ChqStatusFind.SelectedValue)
        If MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId) > 0 Then sql &= " AND salereceipt_m.customer_id = @Customer" : cmd.Parameters.AddWithValue("@Customer", MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId))
        If MyConvertToDecimal(SlcMultiCombo_ForwardToAnotherAccountFind.MyId) > 0 Then sql &= " AND salereceipt_m.Clearing_CoaId = @ClearingCoa" : cmd.Parameters.AddWithValue("@ClearingCoa", MyConvertToDecimal(SlcMultiCombo_ForwardToAnotherAccountFind.MyId))
        If MyConvertToDecimal(SlcMultiCombo_TagFind.MyId) > 0 Then sql &= " AND salereceipt_m.Tag_Id = @Tag" : cmd.Parameters.AddWithValue("@Tag", MyConvertToDecimal(SlcMultiCombo_TagFind.MyId))
        ' Building and zone are switched on by their check boxes rather than by a positive id;
        ' their pickers are enabled only while the box is ticked (see the CheckedChanged handlers
        ' below).
        If Chk_BuildingFind.Checked Then sql &= " AND customers.building_id = @Building" : cmd.Parameters.AddWithValue("@Building", MyConvertToDecimal(SlcMultiCombo_BuildingFind.MyId))
        If Chk_ZoneFind.Checked Then sql &= " AND customers.zone_id = @Zone" : cmd.Parameters.AddWithValue("@Zone", MyConvertToDecimal(SlcMultiCombo_ZoneFind.MyId))
        ' Cheque detail is matched as a substring: the typed text is wrapped in % wildcards, so
        ' '123' becomes '%123%' and matches anywhere in Chq_Detail.
        If Txt_ChqDetailFind.Text <> "" Then sql &= " AND salereceipt_m.Chq_Detail LIKE @ChqDetail" : cmd.Parameters.AddWithValue("@ChqDetail", "%" & Txt_ChqDetailFind.Text & "%")
        ' Amount bounds compare against abs(Chq_Amount), so they behave the same whichever sign
        ' the voucher type stores, and the user types positive figures.
        If Txt_ChequeAmountFrom.Text <> "" Then sql &= " AND abs(salereceipt_m.Chq_Amount) >= @AmountFrom" : cmd.Parameters.AddWithValue("@AmountFrom", MyConvertToDecimal(Txt_ChequeAmountFrom.Text))
        If Txt_ChequeAmountTo.Text <> "" Then sql &= " AND abs(salereceipt_m.Chq_Amount) <= @AmountTo" : cmd.Parameters.AddWithValue("@AmountTo", MyConvertToDecimal(Txt_ChequeAmountTo.Text))
        If Dt_From.Checked Then sql &= " AND salereceipt_m.dated >= @DtFrom" : cmd.Parameters.AddWithValue("@DtFrom", Dt_From.Value.Date)
        ' Upper date bounds use < the following midnight so the whole chosen day is included: a To
        ' of day D gives dated < D+1 00:00, which keeps entries timed late on D.
        If Dt_To.Checked Then sql &= " AND salereceipt_m.dated < @DtTo" : cmd.Parameters.AddWithValue("@DtTo", Dt_To.Value.Date.AddDays(1))
        If Dt_FromChq.Checked Then sql &= " AND salereceipt_m.Chq_Dated >= @ChqFrom" : cmd.Parameters.AddWithValue("@ChqFrom", Dt_FromChq.Value.Date)
        If Dt_ToChq.Checked Then sql &= " AND salereceipt_m.Chq_Dated < @ChqTo" : cmd.Parameters.AddWithValue("@ChqTo", Dt_ToChq.Value.Date.AddDays(1))
        ' Issue dates filter Clearing_Dated, the date written when a receipt is forwarded or given
        ' a clearing status.
        If Dt_FromIssue.Checked Then sql &= " AND salereceipt_m.Clearing_Dated >= @IssueFrom" : cmd.Parameters.AddWithValue("@IssueFrom", Dt_FromIssue.Value.Date)
        If Dt_ToIssue.Checked Then sql &= " AND salereceipt_m.Clearing_Dated < @IssueTo" : cmd.Parameters.AddWithValue("@IssueTo", Dt_ToIssue.Value.Date.AddDays(1))
        ' Ordering by Display_Id keeps the list in voucher-number order.
        cmd.CommandText = sql & " ORDER BY salereceipt_m.Display_Id"
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        ' The table name given to Fill must equal the DataMember set below, or the grid binds to
        ' nothing.
        da.Fill(ds, "salereceipt_m")
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "salereceipt_m"
        Grd_Results.RowHeadersVisible = False
        ' These column names are the SQL aliases above; if an alias changes without these lines,
        ' Columns(...) returns Nothing and setting Visible throws.
        Grd_Results.Columns("SaleReceiptm_id").Visible = False
        ' Optional columns are shown only when the matching setting is exactly 1; any other value
        ' hides them.
        Grd_Results.Columns("Ref.").Visible = (Ref_Visible = 1)
        Grd_Results.Columns("Party Id").Visible = (PartyCodeSearch_Visible = 1)
        Grd_Results.Columns("Cell No").Visible = (PartyCellNo_Visible = 1)
        Grd_Results.Columns("Disc.").Visible = (Disc_Visible = 1)
        Grd_Results.Columns("Tax").Visible = (TaxDed_Visible = 1)
        Grd_Results.Columns("Status").Visible = (ChqClearanceStatus_Visible = 1)
        Grd_Results.Columns("Cleared by A/c").Visible = (ChqClearanceStatus_Visible = 1)
        Grd_Results.Columns("Cleared On").Visible = (ChqClearanceStatus_Visible = 1)
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro
        ' The total count shown is the number of grid rows right after binding.
        Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
        ' Runs the Select None action so that ticks and status-bar totals start from the new
        ' result set rather than the previous one.
        Tb_ActionSelectNone_Click(sender, e)
    End Sub

    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        ' Only clicks on a data row's Selected cell toggle; header clicks (row index -1) and other
        ' columns are ignored.
        If e.RowIndex < 0 OrElse Grd_Results.Columns(e.ColumnIndex).Name <> "Selected" Then Exit Sub
        ' A DBNull cell counts as unticked, so the first click on a fresh row sets it True.
        Grd_Results.Rows(e.RowIndex).Cells("Selected").Value = Not CBool(IIf(IsDBNull(Grd_Results.Rows(e.RowIndex).Cells("Selected").Value), False, Grd_Results.Rows(e.RowIndex).Cells("Selected").Value))
        ' The totals follow the tick, as Select All / Select None set them.
        Dim Sign As Integer = IIf(Grd_Results.Rows(e.RowIndex).Cells("Selected").Value, 1, -1)
        ' Sign is +1 after ticking and -1 after unticking. Ticking a 500 cheque when the selected
        ' and unselected totals are 2,000 and 3,000 gives 2,500 and 2,500, with the count up by
        ' one.
        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + Sign
        Tb_StatusSelected.Text = MyConvertToCurrency(MyConvertToDecimal(Tb_StatusSelected.Text) + Sign * Grd_Results.Rows(e.RowIndex).Cells("Chq Amount").Value)
        Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) - Sign * Grd_Results.Rows(e.RowIndex).Cells("Chq Amount").Value
    End Sub

    ''' <summary>
    ''' Also bound to the Open toolbar button. A visible Tb_Revert is taken to mean a record is
    ''' already open, and opening another is refused.
    ''' </summary>
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick, Tb_ActionOpen.Click
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, for example on an empty
        ' result.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The hidden SaleReceiptm_id column supplies the key, because Trans Id is only the
        ' per-series display number.
        Dim Id As Long = MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("SaleReceiptm_id").Value)
        ' Fill_Master reloads ds_SaleReceipt first, so a receipt saved since the last load can
        ' still be found; if the id is absent, RowPosition keeps its earlier value.
        Fill_Master(-1, 0, 0, 0)
        For p As Integer = 0 To ds_SaleReceipt.Tables(0).Rows.Count - 1
            If ds_SaleReceipt.Tables(0).Rows(p)("SaleReceiptm_id") = Id Then RowPosition = p
        Next
        Fill_All(RowPosition)
        ' Switches to the first tab so the opened receipt is in view.
        Tab_Main.SelectedIndex = 0
    End Sub

    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Space opens the current row, the same as a double-click.
        If e.KeyChar = Chr(Keys.Space) Then Grd_Results_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Collects the ids of the ticked rows, then deletes their lines from salereceipt_d before the
    ''' headers in salereceipt_m, so no line is left pointing at a removed header.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click
        If Not HasRight("Delete") Then Exit Sub
        Dim Ids As New List(Of String)
        For r As Integer = 0 To Grd_Results.RowCount - 1
            ' Each id passes through MyConvertToDecimal and back to text before joining, so ids 4,
            ' 9 and 12 give 'in (4,9,12)'.
            If CBool(IIf(IsDBNull(Grd_Results.Rows(r).Cells("Selected").Value), False, Grd_Results.Rows(r).Cells("Selected").Value)) Then Ids.Add(CStr(MyConvertToDecimal(Grd_Results.Rows(r).Cells("SaleReceiptm_id").Value)))
        Next
        If Ids.Count = 0 Then
            MsgBox("Nothing selected")
            Exit Sub
        End If
        If MsgBox("Are you Sure ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ExecuteQuery("delete from salereceipt_d where SaleReceiptm_id in (" & String.Join(",", Ids) & ")")
        ExecuteQuery("delete from salereceipt_m where SaleReceiptm_id in (" & String.Join(",", Ids) & ")")
        ' The log entry records the same comma-joined id list that was deleted.
        Log(Me.Tag, "DELETE SELECTED", String.Join(",", Ids))
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Reruns the search so the deleted receipts leave the list and the counts are rebuilt.
        Cmd_ShowResults_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Double-clicking an entry line edits it; edit_SaleReceiptd itself refuses when no add or edit
    ''' is in progress.
    ''' </summary>
    Private Sub Grd_SaleReceipt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_SaleReceipt.DoubleClick
        edit_SaleReceiptd()
    End Sub

    Private Sub Grd_SaleReceipt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_SaleReceipt.KeyUp
        ' Numeric-pad + adds a line, numeric-pad - or Delete removes the current one, and F2 edits
        ' it; each routine checks AddorEdit itself.
        Select Case e.KeyCode
            Case Keys.Add
                Add_SaleReceiptd()
            Case Keys.Subtract, Keys.Delete
                delete_SaleReceiptd()
            Case Keys.F2
                edit_SaleReceiptd()
        End Select
    End Sub

    ''' <summary>
    ''' The fiscal year and company lists are refilled on every drop-down, so newly added entries
    ''' appear without reopening the form.
    ''' </summary>
    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    ''' <summary>
    ''' Shared by both combos. A change reloads the master set only while the form is visible and no
    ''' record is open, and only once both combos hold numeric ids.
    ''' </summary>
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        If Not Me.Visible Or Tb_Revert.Visible Then Exit Sub
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Fill_Master(-1, -1, 0, 0)
    End Sub

    Private Sub Cmb_ChqStatusFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ChqStatusFind.DropDown
        ' The status filter lists the postable customer_type rows of the cheque-status voucher
        ' type, with '-All-' as the no-filter choice.
        FillComboBox(Cmb_ChqStatusFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and vouchertype_id=" & ChequeStatus_VoucherTypeId, "-All-")
    End Sub

    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        ' Letter heads are listed unfiltered, with '-All-' as the no-filter choice.
        FillComboBox(Cmb_LetterHeadFind, "letterheads", "letterheads.letterhead_id", "letterheads.letterhead_name", "", "-All-")
    End Sub

    Private Sub Chk_BuildingFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_BuildingFind.CheckedChanged
        ' The building picker is usable only while its box is ticked, matching how the search
        ' reads it.
        SlcMultiCombo_BuildingFind.Enabled = Chk_BuildingFind.Checked
    End Sub

    Private Sub Chk_ZoneFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_ZoneFind.CheckedChanged
        SlcMultiCombo_ZoneFind.Enabled = Chk_ZoneFind.Checked
    End Sub

    ' Issued to another party (2) asks for that party's account, bank / cash (3) for the book.
    Private Sub Rb_ClearingStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rb_ClearingStatus1.CheckedChanged, Rb_ClearingStatus2.CheckedChanged, Rb_ClearingStatus3.CheckedChanged, Rb_ClearingStatus4.CheckedChanged
        ' Statuses 1 and 4 show neither picker; ClearingStatus saves them with account 0.
        SlcMultiCombo_AnotherParty.Visible = Rb_ClearingStatus2.Checked
        Dt_AnotherParty.Visible = Rb_ClearingStatus2.Checked
        SlcMultiCombo_BankCash.Visible = Rb_ClearingStatus3.Checked
        Dt_BankCash.Visible = Rb_ClearingStatus3.Checked
    End Sub

    ''' <summary>
    ''' Loads the postable accounts of the current fiscal year and company whose name contains the
    ''' text typed in the given picker. The picker lists Id and Name, with Id as its display member.
    ''' </summary>
    Private Sub FillCoa(ByVal Combo As slcMultiCombo.slcMultiCombo)
        Dim cmd As New MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE coa.ispostable = 1 AND coa.fiscalyear_id=@fiscalyear_id AND coa.companies_id=@company_id and coa.coa_name like @search", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", MyConvertToDecimal(Cmb_FiscalYear.SelectedValue))
        cmd.Parameters.AddWithValue("@company_id", MyConvertToDecimal(Cmb_Company.SelectedValue))
        cmd.Parameters.AddWithValue("@search", "%" & Combo.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Combo.Table = dt
        Combo.DisplayMember = "Id"
        Combo.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_AnotherParty_Dropdown() Handles SlcMultiCombo_AnotherParty.Dropdown
        ' Both clearing pickers share FillCoa, so their lists are filtered the same way.
        FillCoa(SlcMultiCombo_AnotherParty)
    End Sub

    Private Sub SlcMultiCombo_BankCash_Dropdown() Handles SlcMultiCombo_BankCash.Dropdown
        FillCoa(SlcMultiCombo_BankCash)
    End Sub

    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        ' Party_VoucherTypeId narrows customers to the listed voucher types through an IN list;
        ' when it is empty or '0', every customer whose name contains the typed text is offered.
        Dim cmd As New MySqlCommand("SELECT customer_id as 'Id', customer_name as 'Name', customer_cellno as 'Cell No' FROM customers WHERE customer_name like @search" & IIf(Party_VoucherTypeId = "" Or Party_VoucherTypeId = "0", "", " and vouchertype_id in (" & Party_VoucherTypeId & ")"), conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_CustomerFind.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_CustomerFind.Table = dt
        SlcMultiCombo_CustomerFind.DisplayMember = "Id"
        SlcMultiCombo_CustomerFind.ColumnsToDisplay = {"Id", "Name", "Cell No"}
    End Sub

End Class
