' Event handlers that let the user pick a party and then one of that party's vouchers, loading
' both dropdowns from MySQL. Each query is filtered by the selected fiscal year and company, and
' the party and voucher lists are rebuilt each time their dropdown opens. The voucher query reads
' the chosen party's id, so a party should be picked before the voucher dropdown is opened.
' Choosing a voucher copies its amount into the entry total, and leaving the voucher picker
' without an id sets the total to zero. Double-clicking a party ledger row opens that row's
' transaction.
Imports MySql.Data.MySqlClient
Imports slcMultiCombo

Partial Public Class Frm_Schedule_PaymentReceipt
    Inherits System.Windows.Forms.Form

    Private Sub Grd_PartyHistory_DoubleClick(sender As Object, e As EventArgs) Handles Grd_PartyLedger.DoubleClick
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, and this exit keeps the
        ' next lines from indexing Rows(-1).
        If Grd_PartyLedger.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The transaction id is stored first so it is already set when Open_Voucher is called with
        ' the row's voucher type.
        DefaultTransactionToOpen_Id = Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("m_id").Value
        Open_Voucher(Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Party.Dropdown
        Dim Command As New MySqlCommand("SELECT customers.customer_id as 'Id', customers.customer_name 'Name' FROM customers WHERE customers.vouchertype_id=@vouchertype_id and (customers.active = 1) AND (customers.fiscalyear_id=@fiscalyear_id) AND (customers.companies_id=@companies_id) and (customers.customer_name like @customer_name)", conn)
        Command.Parameters.AddWithValue("@vouchertype_id", PartyVoucherType_Id)
        Command.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Command.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        ' The typed text is wrapped in wildcards, so "ab" becomes "%ab%" and matches any party
        ' name containing "ab".
        Command.Parameters.AddWithValue("@customer_name", "%" & SlcMultiCombo_Party.MyText & "%")
        Dim table As New DataTable()
        Dim adp As New MySqlDataAdapter()
        adp.SelectCommand = Command
        adp.Fill(table)
        Me.SlcMultiCombo_Party.Table = table
        Me.SlcMultiCombo_Party.DisplayMember = "Id"
        Me.SlcMultiCombo_Party.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_Voucher_AfterSelectEvent() Handles SlcMultiCombo_Voucher.AfterSelectEvent
        ' Amount is a column in both voucher queries, so this works whichever source filled the
        ' list.
        Txt_EntryAmountTotal.Text = MyConvertToCurrency(SlcMultiCombo_Voucher.SelectedRow("Amount"))
    End Sub

    Private Sub SlcMultiCombo_Voucher_Dropdown() Handles SlcMultiCombo_Voucher.Dropdown
        Dim Command As MySqlCommand = Nothing
        Dim ds As DataSet = MyDataSet("select * from vouchertype_transacc where vouchertype_id=" & Cmb_VoucherType.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "vouchertype_transacc")
        ' If this voucher type has rows in vouchertype_transacc, the choices are voucher lines
        ' posted to the party's customer account. Otherwise they are that customer's saletax_m
        ' records. Both queries alias their columns to Id, Detail, Dated and Amount.
        If ds.Tables(0).Rows.Count > 0 Then
            Command = New MySqlCommand("select voucher_id2 as Id, Narration as Detail, DATE_FORMAT(dated,'%M %d, %Y') AS 'Dated',Amount from vouchers_d inner join vouchers_m on vouchers_m.voucher_id=vouchers_d.voucher_id where vouchers_m.fiscalyear_id=@fiscalyear_id and vouchers_m.companies_id=@companies_id and vouchers_m.vouchertype_id=@vouchertype_id and vouchers_d.coa_id=(select customer_coaid from customers where customer_id=@customer_id )", conn)
        Else
            Command = New MySqlCommand("select saletaxm_id as Id, ref as Detail, DATE_FORMAT(dated,'%M %d, %Y') AS 'Dated',  TotalAfterSpecialDiscount as Amount from saletax_m where saletax_m.fiscalyear_id=@fiscalyear_id and saletax_m.companies_id=@companies_id and saletax_m.vouchertype_id=@vouchertype_id and saletax_m.customer_id=@customer_id", conn)
        End If
        Command.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Command.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        Command.Parameters.AddWithValue("@vouchertype_id", Cmb_VoucherType.SelectedValue)
        ' Val returns 0 for text without leading digits, so with no party chosen the filter is
        ' customer_id 0.
        Command.Parameters.AddWithValue("@customer_id", Val(SlcMultiCombo_Party.MyId))

        Dim table As New DataTable()
        Dim adp As New MySqlDataAdapter()
        adp.SelectCommand = Command
        adp.Fill(table)
        Me.SlcMultiCombo_Voucher.Table = table
        Me.SlcMultiCombo_Voucher.DisplayMember = "Id"
        Me.SlcMultiCombo_Voucher.ColumnsToDisplay = New String() {"Id", "Detail", "Dated", "Amount"}
    End Sub

    Private Sub SlcMultiCombo_Voucher_LostFocus() Handles SlcMultiCombo_Voucher.LostFocus
        ' Val gives 0 when nothing valid is selected, and in that case any amount left over from
        ' an earlier selection is cleared.
        If Val(SlcMultiCombo_Voucher.MyId) = 0 Then
            Txt_EntryAmountTotal.Text = 0
        End If
    End Sub

End Class
