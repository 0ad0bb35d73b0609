' Shows the selected customer's closing ledger balance up to a date in a label, and fills the
' customer dropdown from the customers table. show_partyBalance maps the customer id to its
' chart-of-accounts id, runs a balance stored procedure, then sums the rows it left in
' tmp_acctrialclosingbalonly for that account and the current user. The dropdown handler builds
' one of two queries, chosen by Multidimensional_Address, from the fiscal year, company, voucher
' types and typed search text. Both use the shared Common.conn connection and form-level settings.
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The balance is stored in Pbal as well as written to TargetLabel, formatted by
    ''' MyConvertToCurrency.
    ''' </summary>
    Private Sub show_partyBalance(ByVal TargetLabel As System.Windows.Forms.Label, ByVal UpTo As Date)

        Dim CoaId As Object
        Dim DtTo As Object
        Dim User_Id As Object
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand = Nothing
        ' FinancialEntries picks the procedure: 0 the base one, 1 the _v4 one, which also gets the
        ' four extra parameters added below.
        If FinancialEntries = 0 Then
            cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc", Common.conn)
        ElseIf FinancialEntries = 1 Then
            cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_SingleAcc_v4", Common.conn)
        End If

        cmd.CommandType = CommandType.StoredProcedure
        CoaId = cmd.Parameters.Add("v_coa_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
        DtTo = cmd.Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
        User_Id = cmd.Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int32)
        Dim InsertInTmpTbl As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int16)
        Dim SQL As String
        ' Rows(0) at the next steps requires the customer to exist; an empty result raises an
        ' exception before the procedure runs.
        SQL = "select customer_coaid from customers where customer_id=" & Common.MyConvertToDecimal(CType(SlcMultiCombo_Customer.MyId, String))
        Dim ds As DataSet = MyDataSet(SQL, "customers")
        CoaId.Value = ds.Tables(0).Rows(0).Item(0)
        DtTo.Value = Common.MySqlDateTime(UpTo)
        User_Id.Value = Common.CurrentUser_Id
        ' Set to 1 so the balance can be read back from tmp_acctrialclosingbalonly below rather
        ' than from a result set of the procedure.
        InsertInTmpTbl.Value = 1

        ' Only the _v4 procedure takes the GL, inventory, subscription and financials-table
        ' settings.
        If FinancialEntries = 1 Then
            Dim GLParameter As MySql.Data.MySqlClient.MySqlParameter = cmd.Parameters.Add("V_GL", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim InventoryParameter As MySql.Data.MySqlClient.MySqlParameter = cmd.Parameters.Add("v_Inventory", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim SubscriptionParameter As MySql.Data.MySqlClient.MySqlParameter = cmd.Parameters.Add("v_subscription", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim FinancialsTable_NameParameter As MySql.Data.MySqlClient.MySqlParameter = cmd.Parameters.Add("v_FinancialsTable_Name", MySql.Data.MySqlClient.MySqlDbType.VarString)
            GLParameter.Value = GL_Included
            InventoryParameter.Value = Inventory_Included
            SubscriptionParameter.Value = Subscription_Included
            FinancialsTable_NameParameter.Value = FinancialsTable_Name
            cmd.ExecuteNonQuery()
        Else
            cmd.ExecuteNonQuery()
        End If
        ' Filtering on user_id as well as coa_id keeps rows written for other users out of the
        ' sum.
        SQL = "select sum(balance) from tmp_acctrialclosingbalonly where coa_id=" & ds.Tables(0).Rows(0).Item(0) & " and user_id=" & CurrentUser_Id
        ds = MyDataSet(SQL, "tmp_acctrialclosingbalonly")
        ' SUM without GROUP BY yields one row even when nothing matches; its value is then DBNull,
        ' which becomes 0.
        If ds.Tables(0).Rows.Count > 0 Then
            Pbal = IIf(IsDBNull(ds.Tables(0).Rows(0).Item(0)), 0, ds.Tables(0).Rows(0).Item(0))
        Else
            Pbal = 0
        End If

        TargetLabel.Text = MyConvertToCurrency(Pbal)

        ' Stops the blink timer once the balance is shown.
        Tmr_BlinkObject.Enabled = False
    End Sub

    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' Both values are concatenated into the SQL, so a non-numeric selection (for example,
        ' nothing chosen yet) leaves the list unchanged.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
            Exit Sub
        End If
        If Multidimensional_Address = 0 Then
            ' Limits to active customers of the fiscal year, company and voucher types; the search
            ' on name, cell number and ref applies only when text was typed, the letterhead filter
            ' only when the link is enabled, and the zone filter only when zones are visible and a
            ' zone id above 0 is picked.
            Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN  customer_type ON customers.customertype_id = customer_type.customertype_id  WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & IIf(SlcMultiCombo_Customer.MyText = "", "", " and (Customer_name like @search or customer_cellno like @search or ref like @search)  ") & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(CustomersLetterheadLink_Enabled = 0, "", " and customers.letterhead_id=" & Cmb_LetterHead.SelectedValue) & IIf(Zone_visible = 1 And Common.MyConvertToDecimal(CType(SlcMultiCombo_Zone.MyId, String)) > 0, " and customers.zone_id=" & Common.MyConvertToDecimal(CType(SlcMultiCombo_Zone.MyId, String)), "") & " order by customers.customer_name", Common.conn)
            ' Typed text becomes a contains match with quotes removed: "Al" gives "%Al%".
            cmd.Parameters.AddWithValue("@search", "%" & Replace(CType(SlcMultiCombo_Customer.MyText, String), "'", "") & "%")

            Dim dt As New DataTable()
            Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter()
            adp.SelectCommand = cmd
            adp.Fill(dt)
            SlcMultiCombo_Customer.Table = dt
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}

        ElseIf Multidimensional_Address = 1 Then
            ' No active filter here; the inner join drops customers whose Building_id matches no
            ' customer type, and the name search always applies, so empty text gives "%%" and
            ' matches every non-null name.
            Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, customer_type.customertype_name as 'Building',customer_type.customertype_name as 'Cust Type' FROM customers INNER JOIN customer_type ON customers.Building_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @search and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & (IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id)), Common.conn)
            cmd.Parameters.AddWithValue("@search", "%" & Replace(CType(SlcMultiCombo_Customer.MyText, String), "'", "") & "%")
            Dim dt As New DataTable()
            Dim adp As New MySql.Data.MySqlClient.MySqlDataAdapter()
            adp.SelectCommand = cmd
            adp.Fill(dt)
            SlcMultiCombo_Customer.Table = dt
            SlcMultiCombo_Customer.DisplayMember = "id"
            ' Building and Cust Type both come from customertype_name; only Building is listed.
            SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Address", "Building", "Contact"}
        End If

    End Sub

End Class
