' Fills the shared ds_customer "customers" table with customer ids and display ids through
' da_customer, either for the one customer in CustIdM_Clipboard or for every customer matching the
' form's voucher type and selected fiscal year and company. Each call replaces sqlCmd_customer and
' the table's contents.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    Private Sub Load_Cmd()

        ' The inner join returns nothing when the customer's VoucherType_Id has no vouchertype
        ' row.
        sqlCmd_customer = New MySqlCommand("SELECT customers.customer_Id,customers.display_id  FROM customers INNER JOIN vouchertype ON customers.VoucherType_Id = vouchertype.vouchertype_id WHERE customers.customer_Id=@customer_Id", conn)
        sqlCmd_customer.Parameters.AddWithValue("@customer_Id", CStr(CustIdM_Clipboard))
        da_customer.SelectCommand = sqlCmd_customer
        ' Reset drops the previous table and schema, so Fill rebuilds "customers" from this query
        ' alone.
        ds_customer.Reset()
        da_customer.Fill(ds_customer, "customers")


    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        ' Stops when either combo has no numeric selection, such as when nothing is chosen.
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then
            Return
        End If
        Move_First.Visible = True
        Move_Last.Visible = True
        Move_Next.Visible = True
        Move_Previous.Visible = True

        ' This toggle and the one after Fill leave the bar's visibility where it started.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible

        sqlCmd_customer = New MySqlCommand("SELECT customers.customer_Id,customers.display_id  FROM customers WHERE vouchertype_id = @vouchertype_id and customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@companies_id order by customers.display_id ASC", conn)
        ' Me.Tag supplies the voucher type that limits the list.
        sqlCmd_customer.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_customer.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        sqlCmd_customer.Parameters.AddWithValue("@companies_id", Tb_CmbCompany.SelectedValue)
        da_customer.SelectCommand = sqlCmd_customer
        ds_customer.Reset()
        da_customer.Fill(ds_customer, "customers")

        Tb_Navigation.Visible = Not Tb_Navigation.Visible

    End Sub

End Class
