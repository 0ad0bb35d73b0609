' Feeds the second job lookup with sale-tax detail lines that still have unchecked quantity, fills
' the stock-in-transit detail grid for the voucher type selected in the master grid, and keeps the
' against-voucher lookups in step with their type combos. Every query runs on the shared conn and
' takes its company, fiscal year, voucher-type lists and captions from SourceForm. Picking an
' Against2 voucher sets SlcMultiCombo_Against2Voucher.MyId, and the Job2 dropdown needs that value
' before it will query. The transit grid uses a load counter so a fill that yields to the UI stops
' once a newer selection starts another fill.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

#Region "Old Stock In Transit"

    Private Sub SlcMultiCombo_Job2_Dropdown() Handles SlcMultiCombo_Job2.Dropdown
        ' Precondition: company and fiscal year must be numeric and an Against2 voucher must be
        ' picked, otherwise the lookup keeps whatever table it already had.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Or SlcMultiCombo_Against2Voucher.MyId = "" Then Exit Sub

        ' Only layouts 0 and 1 are handled; any other value leaves the lookup untouched.
        Select Case SourceForm.Job2_DropdownDetailTypeId
            Case 0 'Single Qty
                ' For each detail line, the inner subquery sums abs(qty*unit_equalto) of the lines
                ' on this form's voucher type (SourceForm.Tag) that point back to it through
                ' Job2_SaleTaxdId. The outer query keeps lines whose balance is above zero.
                ' Example: qty 10 with unit_equalto 12 gives Qty 120, and linked lines of 50 and
                ' 30 give Checked 80 and Balance 40; at Checked 120 the line drops out. A numeric
                ' MyId narrows the result to that one line, otherwise non-empty text matches the
                ' item name.
                Dim sqlCom As New MySqlCommand("select Id,Name,Qty,Checked, qty-checked as Balance from (" & _
                                                     "SELECT saletax_d.saletaxd_id as 'Id', items.item_name as 'Name', abs(saletax_d.qty*saletax_d.unit_equalto) as 'Qty' " & _
                                                     ",ifnull((select sum(ifnull(abs(checked_d.qty*checked_d.unit_equalto),0)) " & _
                                                     " from saletax_d checked_d inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id where checked_m.vouchertype_id=" & SourceForm.Tag & " and checked_d.Job2_SaleTaxdId=saletax_d.saletaxd_id ),0) as Checked " & _
                                                     "FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " & _
                                                     "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id)  " & _
                                                     "WHERE 1=1 " & _
                                                     IIf(IsNumeric(SlcMultiCombo_Job2.MyId), " and saletax_d.saletaxd_id=@Job2Id ", IIf(SlcMultiCombo_Job2.MyText = "", "", "and items.item_name like @ItemName ")) & _
                                                     " and  saletax_m.VoucherType_Id  in (" & SourceForm.Job2_VoucherTypeId & ") " & _
                                                     " and saletax_m.fiscalyear_id = @FiscalYearId AND saletax_m.companies_id = @CompanyId " & _
                                                     IIf(SourceForm.Job2TransLink_Strict = 0 Or SlcMultiCombo_Against2Voucher.MyId = "", "", " and saletax_m.saletaxm_id=@Against2Id ") & _
                                                  ") table_1 where qty-checked>0", conn)
                ' The text is wrapped in % on both sides, so LIKE matches it anywhere in the item
                ' name.
                sqlCom.Parameters.AddWithValue("@ItemName", "%" & SlcMultiCombo_Job2.MyText & "%")
                sqlCom.Parameters.AddWithValue("@Job2Id", SlcMultiCombo_Job2.MyId)
                sqlCom.Parameters.AddWithValue("@FiscalYearId", SourceForm.Cmb_FiscalYear.SelectedValue)
                sqlCom.Parameters.AddWithValue("@CompanyId", SourceForm.Cmb_Company.SelectedValue)
                sqlCom.Parameters.AddWithValue("@Against2Id", SlcMultiCombo_Against2Voucher.MyId)

                Dim DT_Data = New DataTable
                Dim DA_Data = New MySqlDataAdapter
                DA_Data.SelectCommand = sqlCom
                DA_Data.Fill(DT_Data)

                ' The result becomes the lookup's source, and a chosen row shows its Id.
                SlcMultiCombo_Job2.Table = DT_Data
                SlcMultiCombo_Job2.DisplayMember = "Id"
                ' The array grows by one slot per column, and the order here sets the column order
                ' shown in the dropdown.
                Dim dpFieldsList(-1) As String
                Dim i = 0

                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Id" : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Name" : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Qty" : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Checked" : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Balance" : i += 1
                SlcMultiCombo_Job2.ColumnsToDisplay = dpFieldsList

            Case 1 'Three Qty
                ' Same as single-qty, but the quantity columns are named by the form's captions,
                ' which the outer query quotes with backticks. Checked counts a linked line only
                ' when its qty4 and qty2 equal the source line's exactly, so linked lines with
                ' other secondary quantities do not reduce the balance. The Job2Id filter applies
                ' only when MyId converts to a value above zero.
                Dim sqlCom As New MySqlCommand("select Id,Name,`" & SourceForm.Qty4_Caption & "`,`" & SourceForm.Qty2_Caption & "`,`" & SourceForm.Qty_Caption & "`,Checked, `" & SourceForm.Qty_Caption & "`-checked" & _
                                                     " as Balance from (" & _
                                                     "SELECT saletax_d.saletaxd_id as 'Id', items.item_name as 'Name'" & _
                                                     ", abs(saletax_d.qty4) as '" & SourceForm.Qty4_Caption & "' " & _
                                                     ", abs(saletax_d.qty2) as '" & SourceForm.Qty2_Caption & "' " & _
                                                     ", abs(saletax_d.qty*saletax_d.unit_equalto) as '" & SourceForm.Qty_Caption & "' " & _
                                                     ", ifnull((select sum(ifnull(abs(checked_d.qty*checked_d.unit_equalto),0)) " & _
                                                     " from saletax_d checked_d inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id" & _
                                                     " where checked_m.vouchertype_id=" & SourceForm.Tag & _
                                                     " and checked_d.Job2_SaleTaxdId=saletax_d.saletaxd_id" & _
                                                     " and checked_d.qty4=saletax_d.qty4" & _
                                                     " and checked_d.qty2=saletax_d.qty2 ),0) as Checked" & _
                                                     " FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " & _
                                                     "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id)  " & _
                                                     "WHERE 1=1 " & _
                                                     IIf(Common.MyConvertToDecimal(SlcMultiCombo_Job2.MyId) > 0, " and saletax_d.saletaxd_id=@Job2Id ", IIf(SlcMultiCombo_Job2.MyText = "", "", "and items.item_name like @ItemName ")) & _
                                                     " and  saletax_m.VoucherType_Id  in (" & SourceForm.Job2_VoucherTypeId & ") " & _
                                                     " and saletax_m.fiscalyear_id = @FiscalYearId AND saletax_m.companies_id = @CompanyId " & _
                                                     IIf(SourceForm.Job2TransLink_Strict = 0 Or SlcMultiCombo_Against2Voucher.MyId = "", "", " and saletax_m.saletaxm_id=@Against2Id ") & _
                                                  ") table_1 where `" & SourceForm.Qty_Caption & "`-checked>0", conn)
                sqlCom.Parameters.AddWithValue("@ItemName", "%" & SlcMultiCombo_Job2.MyText & "%")
                sqlCom.Parameters.AddWithValue("@Job2Id", SlcMultiCombo_Job2.MyId)
                sqlCom.Parameters.AddWithValue("@FiscalYearId", SourceForm.Cmb_FiscalYear.SelectedValue)
                sqlCom.Parameters.AddWithValue("@CompanyId", SourceForm.Cmb_Company.SelectedValue)
                sqlCom.Parameters.AddWithValue("@Against2Id", SlcMultiCombo_Against2Voucher.MyId)

                Dim DT_Data = New DataTable
                Dim DA_Data = New MySqlDataAdapter
                DA_Data.SelectCommand = sqlCom
                DA_Data.Fill(DT_Data)

                ' Display columns must match the captions used as aliases above, or the dropdown
                ' cannot find them.
                SlcMultiCombo_Job2.Table = DT_Data
                SlcMultiCombo_Job2.DisplayMember = "Id"
                Dim dpFieldsList(-1) As String
                Dim i = 0
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Id" : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Name" : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = SourceForm.Qty4_Caption : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = SourceForm.Qty2_Caption : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = SourceForm.Qty_Caption : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Checked" : i += 1
                ReDim Preserve dpFieldsList(i) : dpFieldsList(i) = "Balance" : i += 1
                SlcMultiCombo_Job2.ColumnsToDisplay = dpFieldsList
        End Select

    End Sub

    ''' <summary>
    ''' Bumped on every master-grid selection change; a running fill compares its own snapshot
    ''' against it and quits when they differ.
    ''' </summary>
    Private StockInTransit_LoadId As Integer = 0

    Private Sub Grd_StockInTransit_M_SelectionChanged(sender As Object, e As System.EventArgs) Handles Grd_StockInTransit_M.SelectionChanged
        ' The grid is cleared and the counter bumped before the no-row check, so losing the
        ' selection both empties the grid and stops any fill still running.
        Grd_StockInTransit_D.RowCount = 0
        StockInTransit_LoadId += 1
        Dim ThisLoadId As Integer = StockInTransit_LoadId
        If Grd_StockInTransit_M.CurrentCellAddress.Y < 0 Then Exit Sub

        Dim CMD As MySql.Data.MySqlClient.MySqlCommand

        ' The stored procedure must run before the select below, which reads the tmp_pendingtrans
        ' rows it leaves for this user; the voucher type comes from column 0 of the current master
        ' row.
        CMD = New MySql.Data.MySqlClient.MySqlCommand("proc_pendingtrans", conn)
        CMD.CommandType = CommandType.StoredProcedure

        CMD.Parameters.Add("v_company_id", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = SourceForm.Cmb_Company.SelectedValue
        CMD.Parameters.Add("v_fiscalyear_id", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = SourceForm.Cmb_FiscalYear.SelectedValue
        CMD.Parameters.Add("v_vouchertype_id", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = Grd_StockInTransit_M.Rows(Grd_StockInTransit_M.CurrentCellAddress.Y).Cells(0).Value
        CMD.Parameters.Add("v_user_id", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = CurrentUser_Id

        CMD.ExecuteNonQuery()

        Dim DSM As New DataSet
        ' Keeps only this user's pending lines for the currently chosen item whose balance is not
        ' zero.
        Dim CMD_Pending As New MySqlCommand("select saletaxd_id from tmp_pendingtrans where bal_qty<>0 and item_id=@ItemId and user_id=@UserId", conn)
        CMD_Pending.Parameters.AddWithValue("@ItemId", SlcMultiCombo_Item.MyId)
        CMD_Pending.Parameters.AddWithValue("@UserId", CurrentUser_Id)
        Dim DA_Pending As New MySqlDataAdapter(CMD_Pending)
        DA_Pending.Fill(DSM, "tmp_pendingtrans")

        ' One extra query per pending detail id, so the cost grows with the number of pending
        ' lines.
        For a = 0 To DSM.Tables(0).Rows.Count - 1

            ' The detail id is concatenated into the SQL; each id returns voucher display id, date
            ' as text, customer name and qty.
            Dim DS As DataSet = MyDataSet("select saletax_m.display_id, DATE_FORMAT(saletax_m.dated,'%M %d, %Y'), customers.customer_name, qty" & _
                                          " from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id" & _
                                          " inner join customers on saletax_m.customer_id=customers.customer_id" & _
                                          " where saletax_d.saletaxd_id=" & DSM.Tables(0).Rows(a)("saletaxd_id"), "saletax_m")

            If DS.Tables(0).Rows.Count > 0 Then
                For b = 0 To DS.Tables(0).Rows.Count - 1
                    Dim DR As DataRow
                    DR = DS.Tables(0).Rows(b)
                    ' Qty is formatted using the form's Decimals setting.
                    Grd_StockInTransit_D.Rows.Add(DR(0), DR(1), DR(2), MyConvertToCurrency_X(DR(3), SourceForm.Decimals))
                    ' DoEvents keeps the UI responsive but can re-enter SelectionChanged; the
                    ' counter check right after it ends this stale fill.
                    Application.DoEvents()
                    If ThisLoadId <> StockInTransit_LoadId Then Exit Sub
                    DR = Nothing
                Next
            End If

        Next


    End Sub

#End Region

    ''' <summary>
    ''' Opening the voucher-type combo clears the chosen against voucher, so a voucher has to be
    ''' picked again for the new type.
    ''' </summary>
    Private Sub cmb_AgainstVoucher_DropDown(sender As Object, e As System.EventArgs) Handles cmb_AgainstVoucher.DropDown
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""
    End Sub

    ''' <summary>
    ''' Clearing MyId here also makes the Job2 dropdown exit early until an Against2 voucher is
    ''' picked again.
    ''' </summary>
    Private Sub cmb_Against2Voucher_DropDown(sender As Object, e As System.EventArgs) Handles cmb_Against2Voucher.DropDown
        SlcMultiCombo_Against2Voucher.MyId = ""
        SlcMultiCombo_Against2Voucher.MyText = ""
    End Sub

    ''' <summary>
    ''' Fills only when a type list is configured; the list is placed as-is inside IN (), so it must
    ''' be a comma-separated id list.
    ''' </summary>
    Public Sub fill_AgainstVoucher()
        If Len(SourceForm.Job_VoucherTypeId) > 0 Then
            FillComboBox(cmb_AgainstVoucher, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", _
                     " where vouchertype.vouchertype_id in (" & SourceForm.Job_VoucherTypeId & ")", "")
        End If
    End Sub

    ''' <summary>
    ''' Same as fill_AgainstVoucher, using the Job2 voucher-type list.
    ''' </summary>
    Public Sub fill_Against2Voucher()
        If Len(SourceForm.Job2_VoucherTypeId) > 0 Then
            FillComboBox(cmb_Against2Voucher, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", _
                     " where vouchertype.vouchertype_id in (" & SourceForm.Job2_VoucherTypeId & ")", "")
        End If
    End Sub

    ''' <summary>
    ''' Copies Id and Detail of the selected row into MyId and MyText, which other queries on this
    ''' form read.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_AfterSelectEvent() Handles SlcMultiCombo_AgainstVoucher.AfterSelectEvent
        SlcMultiCombo_AgainstVoucher.MyId = SlcMultiCombo_AgainstVoucher.SelectedRow("Id")
        SlcMultiCombo_AgainstVoucher.MyText = SlcMultiCombo_AgainstVoucher.SelectedRow("Detail")
    End Sub

    Private Sub SlcMultiCombo_Against2Voucher_AfterSelectEvent() Handles SlcMultiCombo_Against2Voucher.AfterSelectEvent
        SlcMultiCombo_Against2Voucher.MyId = SlcMultiCombo_Against2Voucher.SelectedRow("Id")
        SlcMultiCombo_Against2Voucher.MyText = SlcMultiCombo_Against2Voucher.SelectedRow("Detail")
    End Sub

End Class
