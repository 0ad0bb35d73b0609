' Fills the two "against voucher" pickers on the sale tax invoice entry form and keeps the job and
' wastage fields in step when focus leaves certain controls. Each dropdown handler reads its
' filters from SourceForm: company, fiscal year, customer, voucher types, quantity captions and
' link flags. A detail-type setting then picks one of two paths: an inline query listing vouchers
' whose job lines still have unchecked quantity, or a stored procedure whose rows are read back
' from a per-user temp table. The two dropdown handlers differ only in which combo, job voucher
' types, strict flag, customer-link flag and link column they use. The lost-focus handlers clear
' the item and job boxes when no job is chosen, and work out wastage from the against and entered
' quantities scaled by their unit factors.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the first against picker opens. It returns early unless cmb_AgainstVoucher holds a
    ''' numeric voucher type, because that value is pasted straight into the query text.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_Dropdown() Handles SlcMultiCombo_AgainstVoucher.Dropdown
        If IsNumeric(cmb_AgainstVoucher.SelectedValue) = False Then Return

        ' Detail type 0 builds an inline query and type 1 calls a stored procedure. Any other
        ' value leaves the picker's current table as it is.
        If SourceForm.Against_DropdownDetailTypeId = 0 Then
            ' The inner table_1 lists job detail lines dated on or after AgingStarting_Date.
            ' Checked sums qty*unit_equalto over lines in vouchers of this form's type
            ' (SourceForm.Tag) that point back through Job_SaleTaxdId with equal qty4 and qty2. A
            ' header is kept only if one of its lines still has a remainder. For example, qty 5
            ' with unit_equalto 2 gives 10; if 6 is checked, 4 remains and the header is kept, but
            ' if 10 is checked it drops out. Headers must also match the chosen against voucher
            ' type.
            Dim StrSql As String = "SELECT saletax_m.saletaxm_Id as 'Id',  " & _
               " Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail', abs(saletaxm_total)+abs(saletaxm_TaxTotal) as Amount" & _
               " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)) " & _
                   " WHERE true and saletax_m.saletaxm_Id in (select Id from (SELECT saletax_d.saletaxm_id as 'Id', items.item_name as 'Name', abs(saletax_d.qty4) as '" & SourceForm.Qty4_Caption & "' " & _
                   ", abs(saletax_d.qty2) as '" & SourceForm.Qty2_Caption & "' " & _
                   ", abs(saletax_d.qty*saletax_d.unit_equalto) as '" & SourceForm.Qty_Caption & "' " & _
                   ", ifnull((select sum(ifnull(abs(checked_d.qty*checked_d.unit_equalto),0)) " & _
                   " from saletax_d checked_d inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id where checked_m.vouchertype_id=" & SourceForm.Tag & " and checked_d.Job_SaleTaxdId=saletax_d.saletaxd_id and checked_d.qty4=saletax_d.qty4 and checked_d.qty2=saletax_d.qty2 ),0) as Checked " & _
                   "FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " & _
                   "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id) " & _
                   " WHERE 1=1 " & _
                   " and saletax_m.VoucherType_Id  in (" & SourceForm.Job_VoucherTypeId & ") " & _
                   " and saletax_m.fiscalyear_id = " & SourceForm.Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id = " & SourceForm.Cmb_Company.SelectedValue & " AND saletax_m.dated >= '" & Common.MySqlDateTime(SourceForm.AgingStarting_Date) & "' " & _
                   IIf(SourceForm.JobTransLink_Strict = 0 Or SlcMultiCombo_AgainstVoucher.MyId = "", "", " and saletax_m.saletaxm_id=@AgainstId") & ") table_1 where `" & SourceForm.Qty_Caption & "`-checked>0" & ") and saletax_m.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                   " AND saletax_m.companies_id=" & SourceForm.Cmb_Company.SelectedValue & IIf(SourceForm.AgainstCoaLink = 0, "", " and saletax_m.customer_id=" & MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)) & _
                   " and saletax_m.VoucherType_Id = " & cmb_AgainstVoucher.SelectedValue & _
                   IIf(IsNumeric(SlcMultiCombo_AgainstVoucher.MyId), " and saletax_m.saletaxm_id=" & SlcMultiCombo_AgainstVoucher.MyId, " and (saletax_m.ref_no like @SearchText or customers.customer_name like @SearchText or saletax_m.Display_Id like @SearchText )")

            ' A CommandTimeout of 0 makes the command wait without limit, since the correlated
            ' Checked subquery can run long.
            Dim Mycmd As New MySqlCommand(StrSql, conn)
            Mycmd.CommandTimeout = 0
            ' Both parameters are added whatever the query text holds. @AgainstId appears only
            ' when strict linking is on and MyId is filled, and @SearchText only when MyId is not
            ' numeric.
            Mycmd.Parameters.AddWithValue("@AgainstId", SlcMultiCombo_AgainstVoucher.MyId)
            ' The picker's typed text is wrapped in % so the LIKE finds it anywhere in ref_no,
            ' customer name or Display_Id.
            Mycmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_AgainstVoucher.MyText & "%")
            Dim Dt As New DataTable
            Dim Da As New MySqlDataAdapter
            Da.SelectCommand = Mycmd
            Da.Fill(Dt)
            ' Id is the display member. Amount is abs(total) plus abs(tax total), so it comes out
            ' positive whatever the signs are.
            SlcMultiCombo_AgainstVoucher.Table = Dt
            SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
            SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount"}
        ElseIf SourceForm.Against_DropdownDetailTypeId = 1 Then
            ' Looks up the customer's account id. If the customer has no row, the picker is not
            ' refreshed.
            Dim Coa As DataSet = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "customers")
            Dim yesCust As Boolean = If(Coa.Tables(0).Rows.Count > 0, True, False)
            If yesCust = True Then
                ' The procedure runs first, and the SELECT that follows reads tmp_saletax_adj for
                ' the current user. Party type and zone are passed as 0, and InsertIntoTempTable
                ' as 1.
                Dim Cmd As New MySqlCommand("proc_saletax_adj_1", conn)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("v_companies_id", MySqlDbType.Int64).Value = SourceForm.Cmb_Company.SelectedValue
                Cmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64).Value = SourceForm.Cmb_FiscalYear.SelectedValue
                Cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64).Value = Coa.Tables(0).Rows(0)(0)
                Cmd.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64).Value = cmb_AgainstVoucher.SelectedValue
                Cmd.Parameters.Add("v_partytype_id", MySqlDbType.Int64).Value = 0
                Cmd.Parameters.Add("v_zone_id", MySqlDbType.Int64).Value = 0
                Cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
                Cmd.Parameters.Add("v_UserId", MySqlDbType.Int64).Value = CurrentUser_Id
                Cmd.ExecuteNonQuery()

                ' The filter on user_id keeps other users' rows in the shared temp table out of
                ' this picker.
                Dim str As String = "SELECT * from tmp_saletax_adj WHERE user_id=" & CurrentUser_Id
                Dim cmd_A As New MySqlCommand(str, conn)
                Dim Dt_1 As New DataTable
                Dim Da_1 As New MySqlDataAdapter
                Da_1.SelectCommand = cmd_A
                Da_1.Fill(Dt_1)
                SlcMultiCombo_AgainstVoucher.Table = Dt_1
                SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
                ' This path also shows Paid and Bal columns, which come from the temp table.
                SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount", "Paid", "Bal"}

            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the first handler for the second picker. It uses cmb_Against2Voucher,
    ''' Against2_DropdownDetailTypeId, Job2_VoucherTypeId, Job2TransLink_Strict and Against2CoaLink.
    ''' </summary>
    Private Sub SlcMultiCombo_Against2Voucher_Dropdown() Handles SlcMultiCombo_Against2Voucher.Dropdown
        If IsNumeric(cmb_Against2Voucher.SelectedValue) = False Then Return

        If SourceForm.Against2_DropdownDetailTypeId = 0 Then
            ' Same shape as the first query, except Checked counts only lines linked back through
            ' Job2_SaleTaxdId.
            Dim StrSql As String = "SELECT saletax_m.saletaxm_Id as 'Id',  " & _
               " Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail', abs(saletaxm_total)+abs(saletaxm_TaxTotal) as Amount" & _
               " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)) " & _
                   " WHERE true and saletax_m.saletaxm_Id in (select Id from (SELECT saletax_d.saletaxm_id as 'Id', items.item_name as 'Name', abs(saletax_d.qty4) as '" & SourceForm.Qty4_Caption & "' " & _
                   ", abs(saletax_d.qty2) as '" & SourceForm.Qty2_Caption & "' " & _
                   ", abs(saletax_d.qty*saletax_d.unit_equalto) as '" & SourceForm.Qty_Caption & "' " & _
                   ", ifnull((select sum(ifnull(abs(checked_d.qty*checked_d.unit_equalto),0)) " & _
                   " from saletax_d checked_d inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id where checked_m.vouchertype_id=" & SourceForm.Tag & " and checked_d.Job2_SaleTaxdId=saletax_d.saletaxd_id and checked_d.qty4=saletax_d.qty4 and checked_d.qty2=saletax_d.qty2 ),0) as Checked " & _
                   "FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " & _
                   "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id) " & _
                   " WHERE 1=1 " & _
                   " and saletax_m.VoucherType_Id  in (" & SourceForm.Job2_VoucherTypeId & ") " & _
                   " and saletax_m.fiscalyear_id = " & SourceForm.Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id = " & SourceForm.Cmb_Company.SelectedValue & " AND saletax_m.dated >= '" & Common.MySqlDateTime(SourceForm.AgingStarting_Date) & "' " & _
                   IIf(SourceForm.Job2TransLink_Strict = 0 Or SlcMultiCombo_Against2Voucher.MyId = "", "", " and saletax_m.saletaxm_id=@AgainstId") & ") table_1 where `" & SourceForm.Qty_Caption & "`-checked>0" & ") and saletax_m.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                   " AND saletax_m.companies_id=" & SourceForm.Cmb_Company.SelectedValue & IIf(SourceForm.Against2CoaLink = 0, "", " and saletax_m.customer_id=" & MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)) & _
                   " and saletax_m.VoucherType_Id = " & cmb_Against2Voucher.SelectedValue & _
                   IIf(IsNumeric(SlcMultiCombo_Against2Voucher.MyId), " and saletax_m.saletaxm_id=" & SlcMultiCombo_Against2Voucher.MyId, " and (saletax_m.ref_no like @SearchText or customers.customer_name like @SearchText or saletax_m.Display_Id like @SearchText )")

            Dim Mycmd As New MySqlCommand(StrSql, conn)
            Mycmd.CommandTimeout = 0
            Mycmd.Parameters.AddWithValue("@AgainstId", SlcMultiCombo_Against2Voucher.MyId)
            Mycmd.Parameters.AddWithValue("@SearchText", "%" & SlcMultiCombo_Against2Voucher.MyText & "%")
            Dim Dt As New DataTable
            Dim Da As New MySqlDataAdapter
            Da.SelectCommand = Mycmd
            Da.Fill(Dt)
            SlcMultiCombo_Against2Voucher.Table = Dt
            SlcMultiCombo_Against2Voucher.DisplayMember = "Id"
            SlcMultiCombo_Against2Voucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount"}
        ElseIf SourceForm.Against2_DropdownDetailTypeId = 1 Then
            ' As in the first handler, a customer with no row means no refresh.
            Dim Coa As DataSet = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "customers")
            Dim yesCust As Boolean = If(Coa.Tables(0).Rows.Count > 0, True, False)
            If yesCust = True Then
                ' Same procedure and parameters as the first handler, apart from the voucher type,
                ' which comes from cmb_Against2Voucher.
                Dim Cmd As New MySqlCommand("proc_saletax_adj_1", conn)
                Cmd.CommandType = CommandType.StoredProcedure
                Cmd.Parameters.Add("v_companies_id", MySqlDbType.Int64).Value = SourceForm.Cmb_Company.SelectedValue
                Cmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64).Value = SourceForm.Cmb_FiscalYear.SelectedValue
                Cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64).Value = Coa.Tables(0).Rows(0)(0)
                Cmd.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64).Value = cmb_Against2Voucher.SelectedValue
                Cmd.Parameters.Add("v_partytype_id", MySqlDbType.Int64).Value = 0
                Cmd.Parameters.Add("v_zone_id", MySqlDbType.Int64).Value = 0
                Cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
                Cmd.Parameters.Add("v_UserId", MySqlDbType.Int64).Value = CurrentUser_Id
                Cmd.ExecuteNonQuery()

                Dim str As String = "SELECT * from tmp_saletax_adj WHERE user_id=" & CurrentUser_Id
                Dim cmd_A As New MySqlCommand(str, conn)
                Dim Dt_1 As New DataTable
                Dim Da_1 As New MySqlDataAdapter
                Da_1.SelectCommand = cmd_A
                Da_1.Fill(Dt_1)
                SlcMultiCombo_Against2Voucher.Table = Dt_1
                SlcMultiCombo_Against2Voucher.DisplayMember = "Id"
                SlcMultiCombo_Against2Voucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount", "Paid", "Bal"}

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only an empty or "0" job id does anything here; a picked job leaves all fields as they are.
    ''' </summary>
    Private Sub SlcMultiCombo_Job_LostFocus() Handles SlcMultiCombo_Job.LostFocus
        If SlcMultiCombo_Job.MyId = "" Or SlcMultiCombo_Job.MyId = "0" Then
            SlcMultiCombo_Item.MyId = ""
            SlcMultiCombo_Item.MyText = ""
            ' Called after the item is cleared, so the handler works with an empty item.
            SlcMultiCombo_Item_AfterSelectEvent()
            Txt_JobId.Text = ""
            Txt_JobName.Text = ""
            Txt_JobQty.Text = ""
            Txt_JobQtyChecked.Text = ""
            Txt_JobQtyBal.Text = ""
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same reset for the second job picker. It also clears the shared item picker, so emptying
    ''' either job picker drops the item.
    ''' </summary>
    Private Sub SlcMultiCombo_Job2_LostFocus() Handles SlcMultiCombo_Job2.LostFocus
        If SlcMultiCombo_Job2.MyId = "" Or SlcMultiCombo_Job2.MyId = "0" Then
            SlcMultiCombo_Item.MyId = ""
            SlcMultiCombo_Item.MyText = ""
            SlcMultiCombo_Item_AfterSelectEvent()
            Txt_Job2Id.Text = ""
            Txt_Job2Name.Text = ""
            Txt_Job2Qty.Text = ""
            Txt_Job2QtyChecked.Text = ""
            Txt_Job2QtyBal.Text = ""
            Return
        End If
    End Sub

    ''' <summary>
    ''' Runs only when both the wastage and job visible flags equal 1.
    ''' </summary>
    Private Sub Txt_AgainstQty_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_AgainstQty.LostFocus
        If SourceForm.Wastage_Visible = 1 And SourceForm.Job_Visible = 1 Then
            ' Wastage is the against quantity times UnitAgainstQtyEqualTo, minus the entered
            ' quantity times UnitQtyEqualTo, rounded to Decimals. For example, against 12 at
            ' factor 1 and qty 5 at factor 2 gives 12 − 10 = 2. It goes negative when the
            ' converted qty is larger.
            Txt_WastageQty.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_AgainstQty.Text) * UnitAgainstQtyEqualTo) - (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo), SourceForm.Decimals)
            ' A zero or blank against quantity sets the percentage to 0 and so skips a division by
            ' zero below.
            If Txt_AgainstQty.Text = "" Or Txt_AgainstQty.Text = "0" Or MyConvertToDecimal(Txt_AgainstQty.Text) = 0 Then
                Txt_WastagePercent.Text = MyConvertToCurrency_X(0, SourceForm.Decimals)
            Else
                ' This reads back the rounded wastage text, so the Decimals setting affects the
                ' percentage. With wastage 1, factor 1 and against 10, 1/(10*1)*100 gives 10.
                Txt_WastagePercent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_WastageQty.Text) / (MyConvertToDecimal(Txt_AgainstQty.Text) * UnitAgainstQtyEqualTo)) * 100, SourceForm.Decimals)
            End If
        End If
    End Sub
End Class
