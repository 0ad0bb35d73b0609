' Lets the user pick a voucher to work against and then a job line on it, shows that line's
' quantity, checked quantity and balance, loads its units, and keeps raise quantity and raise
' percent in step. The voucher combo's Dropdown fills its table either from a direct query or from
' a stored procedure plus a per-user temp table, depending on
' SourceForm.Against_DropdownDetailTypeId. Its AfterSelect stores the chosen Id in MyId, and the
' job combo's Dropdown will not run until that is set. Both job queries read the fiscal year,
' company, Tag and voucher-type settings of SourceForm, and several steps read the row under
' SourceForm.Grd_SaleTax's current cell.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoiceAddEdit4_Jobs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DialogResult is set before Close so that a caller using ShowDialog gets Cancel back.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' MyId set here narrows the next voucher dropdown query to this one voucher, and the job
    ''' dropdown needs it to be non-empty.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_AfterSelectEvent() Handles SlcMultiCombo_AgainstVoucher.AfterSelectEvent
        SlcMultiCombo_AgainstVoucher.MyId = SlcMultiCombo_AgainstVoucher.SelectedRow.Item("Id")
        SlcMultiCombo_AgainstVoucher.MyText = SlcMultiCombo_AgainstVoucher.SelectedRow.Item("Detail")
    End Sub
    Private Sub SlcMultiCombo_AgainstVoucher_Dropdown() Handles SlcMultiCombo_AgainstVoucher.Dropdown
        ' A non-numeric voucher type leaves the combo's current table untouched.
        If IsNumeric(cmb_AgainstVoucher.SelectedValue) = False Then
            Exit Sub
        ElseIf Me.SourceForm.Against_DropdownDetailTypeId = 0 Then

            ' Filters on fiscal year, company and voucher type, and on customer only when
            ' AgainstCoaLink is nonzero. A numeric MyId picks that single voucher; otherwise
            ' MyText is matched against ref no, customer name and Display_Id. Amount adds absolute
            ' values, so a total of -1000 with tax of -170 shows 1170.
            Dim sqlQuery_0 As String = "SELECT saletax_m.saletaxm_Id as 'Id',   Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail', abs(saletaxm_total)+abs(saletaxm_TaxTotal) as Amount FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id))  WHERE saletax_m.fiscalyear_id=" & Me.SourceForm.Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id=" & Me.SourceForm.Cmb_Company.SelectedValue & IIf(Me.SourceForm.AgainstCoaLink = 0, "", " and saletax_m.customer_id=" & MyConvertToDecimal(Me.SourceForm.SlcMultiCombo_Customer.MyId)) & " and saletax_m.VoucherType_Id = " & cmb_AgainstVoucher.SelectedValue & IIf(IsNumeric(SlcMultiCombo_AgainstVoucher.MyId) = True, " and saletax_m.saletaxm_id=" & SlcMultiCombo_AgainstVoucher.MyId, " and (saletax_m.ref_no like @SearchText or customers.customer_name like @SearchText or saletax_m.Display_Id like @SearchText )")
            Dim search_4 As New MySqlCommand(sqlQuery_0, conn)
            ' The percent signs on both sides make this a substring match.
            search_4.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_AgainstVoucher.MyText & "%")
            Dim dataTable_0 As New DataTable
            Dim adapter_0 As New MySqlDataAdapter
            adapter_0.SelectCommand = search_4
            adapter_0.Fill(dataTable_0)
            SlcMultiCombo_AgainstVoucher.Table = dataTable_0
            SlcMultiCombo_AgainstVoucher.DisplayMember = ("Id")
            SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount"}

        ElseIf Me.SourceForm.Against_DropdownDetailTypeId = 1 Then
            ' Mode 1 needs the customer's account id; with no customer row nothing is loaded and
            ' the dropdown stays as it was.
            Dim assetCoaRow_1 As DataSet = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Me.SourceForm.SlcMultiCombo_Customer.MyId), "customers")
            If assetCoaRow_1.Tables(0).Rows.Count > 0 Then
                ' With v_InsertIntoTempTable = 1 the procedure writes its rows to tmp_saletax_adj.
                ' The SELECT below then reads the rows for CurrentUser_Id, so both must run in
                ' this order on conn. Party type and zone are passed as 0.
                Dim search_11 As New MySqlCommand("proc_saletax_adj_1", conn)
                search_11.CommandType = CommandType.StoredProcedure
                Dim param_11 As MySqlParameter
                param_11 = search_11.Parameters.Add("v_companies_id", MySqlDbType.Int64) : param_11.Value = Me.SourceForm.Cmb_Company.SelectedValue
                param_11 = search_11.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64) : param_11.Value = Me.SourceForm.Cmb_FiscalYear.SelectedValue
                param_11 = search_11.Parameters.Add("v_coa_id", MySqlDbType.Int64) : param_11.Value = assetCoaRow_1.Tables(0).Rows(0)(0)
                param_11 = search_11.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64) : param_11.Value = cmb_AgainstVoucher.SelectedValue
                param_11 = search_11.Parameters.Add("v_partytype_id", MySqlDbType.Int64) : param_11.Value = 0
                param_11 = search_11.Parameters.Add("v_zone_id", MySqlDbType.Int64) : param_11.Value = 0
                param_11 = search_11.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64) : param_11.Value = 1
                param_11 = search_11.Parameters.Add("v_UserId", MySqlDbType.Int64) : param_11.Value = CurrentUser_Id
                search_11.ExecuteNonQuery()
                Dim sqlQuery_1 = "SELECT * from tmp_saletax_adj WHERE user_id=" & CurrentUser_Id & ""
                Dim search_1 As New MySqlCommand(sqlQuery_1, conn)
                Dim dataTable_1 As New DataTable
                Dim adapter_1 As New MySqlDataAdapter
                adapter_1.SelectCommand = search_1
                adapter_1.Fill(dataTable_1)
                SlcMultiCombo_AgainstVoucher.Table = dataTable_1
                SlcMultiCombo_AgainstVoucher.DisplayMember = ("Id")
                ' Paid and Bal are columns of the temp table that the direct query in mode 0 does
                ' not produce.
                SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount", "Paid", "Bal"}

            End If
        End If


    End Sub

    Private Sub SlcMultiCombo_Job_Dropdown() Handles SlcMultiCombo_Job.Dropdown
        ' Every condition is evaluated, since Or does not short-circuit. The dropdown needs a
        ' numeric fiscal year and company and a chosen voucher.
        If IsNumeric(Me.SourceForm.Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Me.SourceForm.Cmb_Company.SelectedValue) = False Or SlcMultiCombo_AgainstVoucher.MyId = "" Then
            Exit Sub
        Else
            ' Qty is abs(qty * unit_equalto). Checked sums AgainstQty from saletax_d_jobs rows
            ' whose own voucher type equals SourceForm.Tag and that point at this line. The outer
            ' query keeps only lines with a positive balance: qty 10 at unit_equalto 12 gives 120,
            ' and with 50 checked the balance is 70, while a fully checked line is hidden.
            ' Job_VoucherTypeId is placed inside IN (...). The filter to the chosen voucher
            ' applies only when JobTransLink_Strict is nonzero.
            Dim JobSearch As New MySqlCommand("select Id,Name,Qty,Checked, qty-checked as Balance from (SELECT saletax_d.saletaxd_id as 'Id', items.item_name as 'Name', abs(saletax_d.qty*saletax_d.unit_equalto) as 'Qty' ,ifnull((select sum(ifnull(saletax_d_jobs.AgainstQty,0))  from saletax_d_jobs inner join saletax_d checked_d on saletax_d_jobs.saletaxd_id=checked_d.saletaxd_id inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id where checked_m.vouchertype_id=" & Me.SourceForm.Tag & " and saletax_d_jobs.Job_SaleTaxdId=saletax_d.saletaxd_id ),0) as Checked " & "FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " & "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id)  WHERE 1=1 " & IIf(IsNumeric(SlcMultiCombo_Job.MyId) = True, " and saletax_d.saletaxd_id=" & SlcMultiCombo_Job.MyId, IIf(SlcMultiCombo_Job.MyText = "", "", "and items.item_name like @SearchText ")) & " and  saletax_m.VoucherType_Id  in (" & Me.SourceForm.Job_VoucherTypeId & ") " & " and saletax_m.fiscalyear_id = " & Me.SourceForm.Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id = " & Me.SourceForm.Cmb_Company.SelectedValue & IIf(Me.SourceForm.JobTransLink_Strict = 0 Or SlcMultiCombo_AgainstVoucher.MyId = "", "", " and saletax_m.saletaxm_id=@AgainstVoucherId") & ") table_1 where qty-checked>0", conn)
            JobSearch.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Job.MyText & "%")
            JobSearch.Parameters.AddWithValue("@AgainstVoucherId", SlcMultiCombo_AgainstVoucher.MyId)
            Dim JobDataTable As New DataTable
            Dim JobAdapter As New MySqlDataAdapter
            JobAdapter.SelectCommand = JobSearch
            JobAdapter.Fill(JobDataTable)
            SlcMultiCombo_Job.Table = JobDataTable
            SlcMultiCombo_Job.DisplayMember = ("Id")
            ' The array grows one slot per column, which gives the order Id, Name, Qty, Checked,
            ' Balance.
            Dim Cols_col(-1) As String, col_index As Integer = 0
            ReDim Preserve Cols_col(col_index) : Cols_col(col_index) = "Id" : col_index += 1
            ReDim Preserve Cols_col(col_index) : Cols_col(col_index) = "Name" : col_index += 1
            ReDim Preserve Cols_col(col_index) : Cols_col(col_index) = "Qty" : col_index += 1
            ReDim Preserve Cols_col(col_index) : Cols_col(col_index) = "Checked" : col_index += 1
            ReDim Preserve Cols_col(col_index) : Cols_col(col_index) = "Balance" : col_index += 1
            SlcMultiCombo_Job.ColumnsToDisplay = Cols_col
        End If
    End Sub

    ''' <summary>
    ''' Only the quantity boxes are cleared here; Txt_JobId and Txt_JobName keep their text.
    ''' </summary>
    Private Sub SlcMultiCombo_Job_LostFocus() Handles SlcMultiCombo_Job.LostFocus
        If SlcMultiCombo_Job.MyId = "" Or SlcMultiCombo_Job.MyId = "0" Then
            Txt_JobQty.Text = ""
            Txt_JobQtyChecked.Text = ""
            Txt_JobQtyBal.Text = ""
        End If
    End Sub

    Private Sub SlcMultiCombo_Job_AfterSelectEvent() Handles SlcMultiCombo_Job.AfterSelectEvent
        ' An empty MyId or "0" counts as no job chosen.
        If SlcMultiCombo_Job.MyId = "" Or SlcMultiCombo_Job.MyId = "0" Then
            Txt_JobId.Text = ""
            Txt_JobName.Text = ""
            Txt_JobQty.Text = ""
            Txt_JobQtyChecked.Text = ""
            Txt_JobQtyBal.Text = ""
        Else
            ' Same query as the dropdown, but bound to @JobId through JobLineDataSet and without
            ' the against-voucher filter. A line whose balance is already zero returns no row, so
            ' the fields below are cleared.
            Dim assetCoaRow_m As DataSet = JobLineDataSet("select Id,Name,Qty,Checked, qty-checked as Balance from (SELECT saletax_d.saletaxd_id as 'Id', items.item_name as 'Name', abs(saletax_d.qty*saletax_d.unit_equalto) as 'Qty' ,ifnull((select ifnull(sum(saletax_d_jobs.AgainstQty),0)  from saletax_d_jobs inner join saletax_d checked_d on saletax_d_jobs.saletaxd_id=checked_d.saletaxd_id inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id where checked_m.vouchertype_id=" & Me.SourceForm.Tag & " and saletax_d_jobs.Job_SaleTaxdId=saletax_d.saletaxd_id ),0) as Checked " & "FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " & "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id)  WHERE 1=1 " & " and saletax_d.saletaxd_id=@JobId" & " and  saletax_m.VoucherType_Id  in (" & Me.SourceForm.Job_VoucherTypeId & ") " & " and saletax_m.fiscalyear_id = " & Me.SourceForm.Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id = " & Me.SourceForm.Cmb_Company.SelectedValue & ") table_1 where qty-checked>0", "saletax_d")
            If assetCoaRow_m.Tables(0).Rows.Count > 0 Then
                Txt_JobId.Text = assetCoaRow_m.Tables(0).Rows(0)("Id")
                Txt_JobName.Text = assetCoaRow_m.Tables(0).Rows(0)("Name")
                ' Quantities are formatted to SourceForm.Decimals places.
                Txt_JobQty.Text = MyConvertToCurrency_X(assetCoaRow_m.Tables(0).Rows(0)("Qty"), Me.SourceForm.Decimals)
                Txt_JobQtyChecked.Text = MyConvertToCurrency_X(assetCoaRow_m.Tables(0).Rows(0)("Checked"), Me.SourceForm.Decimals)
                Txt_JobQtyBal.Text = MyConvertToCurrency_X(assetCoaRow_m.Tables(0).Rows(0)("Balance"), Me.SourceForm.Decimals)
            Else
                Txt_JobId.Text = ""
                Txt_JobName.Text = ""
                Txt_JobQty.Text = ""
                Txt_JobQtyChecked.Text = ""
                Txt_JobQtyBal.Text = ""
            End If

            ' The job line's item_id decides which units the unit combos list.
            Dim assetCoaRow_2 As DataSet = JobLineDataSet("select item_id from saletax_d where saletaxd_id=@JobId", "saletax_d")
            If assetCoaRow_2.Tables(0).Rows.Count > 0 Then
                ' Units are limited to the levels in SourceForm.VisibleLevels. Txt_UnitWastage
                ' copies whatever entry the combo selects after it is filled.
                FillComboBox(Cmb_UnitAgainstQty, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.level in (" & Me.SourceForm.VisibleLevels & ") and items_unit.item_id=" & assetCoaRow_2.Tables(0).Rows(0)(0), "")
                Txt_UnitWastage.Tag = Cmb_UnitAgainstQty.SelectedValue
                Txt_UnitWastage.Text = Cmb_UnitAgainstQty.Text

                ' The first unit row returned becomes the editable against-qty unit; with no rows
                ' the box keeps its previous text and Tag.
                Dim assetCoaRow_unit As DataSet = MyDataSet("select itemunit_id,uom_name from items_unit where items_unit.level in (" & Me.SourceForm.VisibleLevels & ") and items_unit.item_id=" & assetCoaRow_2.Tables(0).Rows(0)(0), "items_unit")
                If assetCoaRow_unit.Tables(0).Rows.Count > 0 Then
                    Txt_UnitAgainstQtyEditable.Tag = assetCoaRow_unit.Tables(0).Rows(0)("itemunit_id")
                    Txt_UnitAgainstQtyEditable.Text = assetCoaRow_unit.Tables(0).Rows(0)("uom_name")
                End If

                FillComboBox(Cmb_UnitWastageEditable, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.level in (" & Me.SourceForm.VisibleLevels & ") and items_unit.item_id=" & assetCoaRow_2.Tables(0).Rows(0)(0), "")
                FillComboBox(Cmb_UnitRaiseEditable, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.level in (" & Me.SourceForm.VisibleLevels & ") and items_unit.item_id=" & assetCoaRow_2.Tables(0).Rows(0)(0), "")
            End If


            ' The multiplier comes from func_itemMultiplier for the item and unit on the parent
            ' grid's current row, not for the job line's item. Of the columns selected, only
            ' multiplier is read below.
            Dim assetCoaRow As DataSet = MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price," & "func_itemMultiplier(items.item_id," _
                                          & Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value & ") as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id " _
                                          & "LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id " & " where items.item_id=" _
                                          & Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value & " and items_unit.itemunit_id=" _
                                          & Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value, "items")

            If assetCoaRow.Tables(0).Rows.Count > 0 Then
                UnitQtyEqualTo = assetCoaRow.Tables(0).Rows(0)("multiplier")

            Else
                ' With no matching item and unit row, a multiplier of 1 is used.
                UnitQtyEqualTo = 1

            End If
        End If
    End Sub
    Private Function JobLineDataSet(ByVal sqlQuery As String, ByVal tableName As String) As DataSet
        Dim command As New MySqlCommand(sqlQuery, conn)
        command.Parameters.AddWithValue("@JobId", SlcMultiCombo_Job.MyId)
        Dim resultSet As New DataSet
        Dim adapter As New MySqlDataAdapter(command)
        adapter.Fill(resultSet, tableName)
        Return resultSet
    End Function
    ''' <summary>
    ''' Converts the raise quantity to a percent of the quantity in the grid's current row, under
    ''' the Qty_Caption column. A quantity of 200 with a raise of 30 gives 15. The percent and
    ''' wastage handlers are detached first so that writing the percent does not fire its handler,
    ''' which would write the quantity back again.
    ''' </summary>
    Private Sub Txt_RaiseQtyEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_RaiseQtyEditable.TextChanged
        RemoveHandler Me.Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        RemoveHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        RemoveHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        ' A zero row quantity sets the percent to 0 instead of dividing by zero.
        If MyConvertToDecimal(Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(Me.SourceForm.Qty_Caption).Value) <> Decimal.Zero Then
            Me.Txt_RaisePercentEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Me.Txt_RaiseQtyEditable.Text) / MyConvertToDecimal(Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(Me.SourceForm.Qty_Caption).Value) * 100)
        Else
            Me.Txt_RaisePercentEditable.Text = 0
        End If
        AddHandler Me.Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        AddHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        AddHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        ' Run once the handlers are back, so that wastage and the total are recomputed from the
        ' new raise values.
        Call Txt_WastagePercentEditable_TextChanged(sender, e)
        Call update_TotalQtyEditable()
    End Sub
    ''' <summary>
    ''' Inverse of the quantity handler: 15 percent of a row quantity of 200 writes 30. The same
    ''' handlers are detached to stop the two boxes from updating each other in a loop.
    ''' </summary>
    Private Sub Txt_RaisePercentEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_RaisePercentEditable.TextChanged
        RemoveHandler Me.Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        RemoveHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        RemoveHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged

        ' Multiplication needs no zero guard; a zero row quantity simply gives a raise of 0.
        Me.Txt_RaiseQtyEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Me.Txt_RaisePercentEditable.Text) * MyConvertToDecimal(Me.SourceForm.Grd_SaleTax.Rows(Me.SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(Me.SourceForm.Qty_Caption).Value) / 100)

        AddHandler Me.Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        AddHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        AddHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        ' Recompute wastage and the total quantity in the same order as the raise-quantity
        ' handler.
        Call Txt_WastagePercentEditable_TextChanged(sender, e)
        Call update_TotalQtyEditable()
    End Sub

End Class
