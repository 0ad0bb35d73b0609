' Fills a job picker with sale-tax detail lines that still have unchecked quantity, and copies a
' picked job line's quantities into the entry boxes. The dropdown handler reads fiscal year,
' company, voucher types and quantity captions from SourceForm. It runs one of two queries chosen
' by Job_DropdownDetailTypeId and hands the DataTable and a column list to SlcMultiCombo_Job. The
' SlcMultiCombo_Job2 after-select handler reads Id, Name, Checked, Balance and the caption-named
' columns from the selected row, the same column names the Case 1 query builds. Clearing that
' selection resets the item picker and every job text box.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

#Region "SlcMultiCombo_Job_Detail"
    Private Sub SlcMultiCombo_Job_Dropdown() Handles SlcMultiCombo_Job.Dropdown

        ' The query needs a numeric fiscal year and company and a non-empty against-voucher;
        ' without them the picker keeps whatever table it already had.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or
          Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Or
            SlcMultiCombo_AgainstVoucher.MyId = "" Then
            Exit Sub
        End If
        ' Any other Job_DropdownDetailTypeId matches no case, so the picker's table is left
        ' unchanged.
        Select Case SourceForm.Job_DropdownDetailTypeId
            Case 0
                ' The inner query gives each job line's quantity in base units,
                ' abs(qty*unit_equalto). Checked sums the same measure over lines in vouchers of
                ' this form's type (SourceForm.Tag) that point back through Job_SaleTaxdId. The
                ' outer filter drops fully checked lines: qty 10 with unit_equalto 12 gives 120,
                ' and checked 50 leaves Balance 70; at checked 120 the row is hidden. A numeric
                ' MyId narrows the query to that one line, and otherwise non-empty text matches
                ' item names containing it.
                Dim Sql As New MySqlCommand("select Id,Name,Qty,Checked, qty-checked as Balance from (" _
                                         & "SELECT saletax_d.saletaxd_id as 'Id', items.item_name as 'Name', abs(saletax_d.qty*saletax_d.unit_equalto) as 'Qty' " _
                                         & ",ifnull((select sum(ifnull(abs(checked_d.qty*checked_d.unit_equalto),0))  from saletax_d checked_d inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id where checked_m.vouchertype_id=" & SourceForm.Tag & " and checked_d.Job_SaleTaxdId=saletax_d.saletaxd_id ),0) as Checked " _
                                         & "FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " _
                                         & "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id)  WHERE 1=1 " _
                                         & IIf(IsNumeric(SlcMultiCombo_Job.MyId), " and saletax_d.saletaxd_id=" & SlcMultiCombo_Job.MyId, IIf(SlcMultiCombo_Job.MyText = "", "", "and items.item_name like CONCAT('%', @JobText, '%') ")) _
                                         & " and  saletax_m.VoucherType_Id  in (" & SourceForm.Job_VoucherTypeId & ") " _
                                         & " and saletax_m.fiscalyear_id = " & SourceForm.Cmb_FiscalYear.SelectedValue _
                                         & " AND saletax_m.companies_id = " & SourceForm.Cmb_Company.SelectedValue _
                                         & IIf(SourceForm.JobTransLink_Strict = 0 Or SlcMultiCombo_AgainstVoucher.MyId = "", "", " and saletax_m.saletaxm_id=@AgainstVoucherId") _
                                         & ") table_1 where qty-checked>0", conn)
                ' Both parameters are added even when the built text leaves one of them out.
                Sql.Parameters.AddWithValue("@JobText", SlcMultiCombo_Job.MyText)
                Sql.Parameters.AddWithValue("@AgainstVoucherId", SlcMultiCombo_AgainstVoucher.MyId)
                Dim IconTable As New DataTable
                Dim IconDA As New MySqlDataAdapter
                IconDA.SelectCommand = Sql
                IconDA.Fill(IconTable)
                ' DisplayMember is Id, so the picker's text shows the detail id rather than the
                ' item name.
                SlcMultiCombo_Job.Table = IconTable
                SlcMultiCombo_Job.DisplayMember = "Id"
                ' The array grows one slot per column, and that order is the order the picker
                ' shows: Id, Name, Qty, Checked, Balance.
                Dim arrColumnsToDisplay(-1) As String, arrCtr As Integer = 0
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Id"
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Name"
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Qty"
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Checked"
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Balance"
                arrCtr += 1

                SlcMultiCombo_Job.ColumnsToDisplay = arrColumnsToDisplay
            Case 1
                ' The three quantity columns are aliased with captions from SourceForm and quoted
                ' with backticks in the outer select, so the captions must be usable as column
                ' names. Checked counts only checking lines whose qty4 and qty2 equal the job
                ' line's, so a check with different secondary quantities does not lower this
                ' line's balance.
                Dim Sql As New MySqlCommand("select Id,Name,`" & SourceForm.Qty4_Caption & "`,`" & SourceForm.Qty2_Caption & "`,`" & SourceForm.Qty_Caption & "`,Checked, `" & SourceForm.Qty_Caption & "`-checked as Balance from (" _
                                          & "SELECT saletax_d.saletaxd_id as 'Id', items.item_name as 'Name'" _
                                          & ", abs(saletax_d.qty4) as '" & SourceForm.Qty4_Caption & "' " _
                                          & ", abs(saletax_d.qty2) as '" & SourceForm.Qty2_Caption & "' " _
                                          & ", abs(saletax_d.qty*saletax_d.unit_equalto) as '" & SourceForm.Qty_Caption & "' " _
                                          & ", ifnull((select sum(ifnull(abs(checked_d.qty*checked_d.unit_equalto),0))  from saletax_d checked_d inner join saletax_m checked_m on checked_m.saletaxm_id=checked_d.saletaxm_id where checked_m.vouchertype_id=" & SourceForm.Tag & " and checked_d.Job_SaleTaxdId=saletax_d.saletaxd_id and checked_d.qty4=saletax_d.qty4 and checked_d.qty2=saletax_d.qty2 ),0) as Checked " _
                                          & "FROM (saletax_d LEFT OUTER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id))  " _
                                          & "LEFT OUTER JOIN items ON (saletax_d.item_id = items.item_id)  WHERE 1=1 " _
                                          & IIf(MyConvertToDecimal(SlcMultiCombo_Job.MyId) > 0, " and saletax_d.saletaxd_id=@JobId", IIf(SlcMultiCombo_Job.MyText = "", "", "and items.item_name like CONCAT('%', @JobText, '%') ")) _
                                          & " and  saletax_m.VoucherType_Id  in (" & SourceForm.Job_VoucherTypeId & ") " _
                                          & " and saletax_m.fiscalyear_id = " & SourceForm.Cmb_FiscalYear.SelectedValue _
                                          & " AND saletax_m.companies_id = " & SourceForm.Cmb_Company.SelectedValue _
                                          & IIf(SourceForm.JobTransLink_Strict = 0 Or SlcMultiCombo_AgainstVoucher.MyId = "", "", " and saletax_m.saletaxm_id=@AgainstVoucherId") _
                                          & ") table_1 where `" & SourceForm.Qty_Caption & "`-checked>0", conn)
                ' The id filter uses MyConvertToDecimal > 0, not IsNumeric, so a MyId of "0" falls
                ' through to the name search.
                Sql.Parameters.AddWithValue("@JobId", SlcMultiCombo_Job.MyId)
                Sql.Parameters.AddWithValue("@JobText", SlcMultiCombo_Job.MyText)
                Sql.Parameters.AddWithValue("@AgainstVoucherId", SlcMultiCombo_AgainstVoucher.MyId)
                Dim IconTable As New DataTable
                Dim IconDA As New MySqlDataAdapter
                IconDA.SelectCommand = Sql
                IconDA.Fill(IconTable)
                SlcMultiCombo_Job.Table = IconTable
                SlcMultiCombo_Job.DisplayMember = "Id"
                ' These names must match the query aliases exactly, captions included, or the
                ' picker cannot find the columns.
                Dim arrColumnsToDisplay(-1) As String, arrCtr As Integer = 0
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Id"
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Name"
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = SourceForm.Qty4_Caption
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = SourceForm.Qty2_Caption
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = SourceForm.Qty_Caption
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Checked"
                arrCtr += 1
                ReDim Preserve arrColumnsToDisplay(arrCtr)
                arrColumnsToDisplay(arrCtr) = "Balance"
                arrCtr += 1

                SlcMultiCombo_Job.ColumnsToDisplay = arrColumnsToDisplay
        End Select
    End Sub
#End Region
#Region "SlcMultiCombo_Job2_Detail"
    Private Sub SlcMultiCombo_Job2_AfterSelectEvent() Handles SlcMultiCombo_Job2.AfterSelectEvent
        ' An empty or "0" id means no job; the item picker is cleared and its own after-select
        ' handler is run so fields that depend on the item reset too.
        If SlcMultiCombo_Job2.MyId = "" Or SlcMultiCombo_Job2.MyId = "0" Then
            SlcMultiCombo_Item.MyId = "" : SlcMultiCombo_Item.MyText = "" : SlcMultiCombo_Item_AfterSelectEvent()
            Txt_Job2Id.Text = ""
            Txt_Job2Name.Text = ""
            Txt_Job2Qty.Text = ""
            Txt_Job2Qty2.Text = ""
            Txt_Job2Qty4.Text = ""
            Txt_Job2QtyChecked.Text = ""
            Txt_Job2QtyBal.Text = ""
        Else
            ' Values come from the picker's selected row; each quantity is formatted to
            ' SourceForm.Decimals.
            Txt_Job2Id.Text = SlcMultiCombo_Job2.SelectedRow.Item("Id")
            Txt_Job2Name.Text = SlcMultiCombo_Job2.SelectedRow.Item("Name")
            ' Qty4 and Qty2 are filled only when visible, so hidden boxes keep whatever they held
            ' before.
            If SourceForm.Qty4_Visible = 1 Then Txt_Job2Qty4.Text = MyConvertToCurrency_X(SlcMultiCombo_Job2.SelectedRow.Item(SourceForm.Qty4_Caption), SourceForm.Decimals)
            If SourceForm.Qty2_Visible = 1 Then Txt_Job2Qty2.Text = MyConvertToCurrency_X(SlcMultiCombo_Job2.SelectedRow.Item(SourceForm.Qty2_Caption), SourceForm.Decimals)
            Txt_Job2Qty.Text = MyConvertToCurrency_X(SlcMultiCombo_Job2.SelectedRow.Item(SourceForm.Qty_Caption), SourceForm.Decimals)
            Txt_Job2QtyChecked.Text = MyConvertToCurrency_X(SlcMultiCombo_Job2.SelectedRow.Item("Checked"), SourceForm.Decimals)
            Txt_Job2QtyBal.Text = MyConvertToCurrency_X(SlcMultiCombo_Job2.SelectedRow.Item("Balance"), SourceForm.Decimals)
            ' With the conversion box visible, the balance goes there and the entry quantities are
            ' left alone. Otherwise Qty4 and Qty2 are copied from the job line and Qty gets the
            ' balance, not the full quantity: 120 ordered with 50 checked puts 70 in Txt_Qty.
            If SourceForm.QtyForConversion_Visible = 1 Then
                Txt_QtyForConversion.Text = MyConvertToCurrency_X(SlcMultiCombo_Job2.SelectedRow.Item("Balance"), SourceForm.Decimals)
            Else
                Txt_Qty4.Text = Txt_Job2Qty4.Text
                Txt_Qty2.Text = Txt_Job2Qty2.Text
                Txt_Qty.Text = Txt_Job2QtyBal.Text
            End If
        End If
    End Sub
#End Region
End Class
