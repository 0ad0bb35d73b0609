' Reloads the "customers" table of ds_customer from MySQL through da_customer, joining customers
' to vouchertype. Load_Cmd fetches only the row whose customer_Id equals CustIdM_Clipboard, and
' Tb_Refresh_Click fetches the voucher type in Me.Tag for the chosen fiscal year and company,
' ordered by display_id. Both replace the shared sqlCmd_customer, so the last one run stays the
' adapter's select command.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Customers
    Inherits System.Windows.Forms.Form

    Private Sub Load_Cmd()
        sqlCmd_customer = New MySqlCommand("SELECT customers.customer_Id,customers.display_id  FROM customers INNER JOIN vouchertype ON customers.VoucherType_Id = vouchertype.vouchertype_id WHERE customers.customer_Id=@customerId", conn)
        sqlCmd_customer.Parameters.AddWithValue("@customerId", CStr(CustIdM_Clipboard))
        da_customer.SelectCommand = sqlCmd_customer
        ' Reset drops tables and schema, so Fill rebuilds the table instead of merging rows into
        ' old ones.
        ds_customer.Reset()
        da_customer.Fill(ds_customer, "customers")
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Both combo values must be numeric, or nothing is logged or reloaded.
        If Not (IsNumeric(Tb_CmbFiscalYear.SelectedValue) = True And IsNumeric(Tb_CmbCompany.SelectedValue) = True) Then Exit Sub
        Log(Me.Tag, "REFRESH", "")
        Move_First.Visible = True
        Move_Last.Visible = True
        Move_Next.Visible = True
        Move_Previous.Visible = True

        ' Toggled again after the fill, so the navigation bar ends as it began.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        sqlCmd_customer = New MySqlCommand("SELECT customers.customer_Id,customers.display_id  FROM customers INNER JOIN vouchertype ON customers.VoucherType_Id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@voucherTypeId)" & " and customers.fiscalyear_id=@fiscalYearId" & " and customers.companies_id=@companyId" & " order by customers.display_id ASC", conn)
        sqlCmd_customer.Parameters.AddWithValue("@voucherTypeId", Me.Tag)
        sqlCmd_customer.Parameters.AddWithValue("@fiscalYearId", Tb_CmbFiscalYear.SelectedValue)
        sqlCmd_customer.Parameters.AddWithValue("@companyId", Tb_CmbCompany.SelectedValue)
        da_customer.SelectCommand = sqlCmd_customer
        ds_customer.Reset()
        da_customer.Fill(ds_customer, "customers")
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
    End Sub

End Class
