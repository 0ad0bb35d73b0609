' Loads subscription vouchers of the form's voucher type for one fiscal year and company from
' MySQL into a dataset, then refreshes the form at a given row.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    Sub Fill_Master(ByVal VOucher_Id As Long, ByVal rowPosition As Long, ByVal FiscalYear_id As Integer, ByVal Companies_Id As Integer)

        ' Both combo selections must be numeric, because they are placed directly into the query
        ' text.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' A voucher id of -1 drops the id filter; a zero fiscal year or company uses the combo's
        ' selection. The right join keeps vouchers that have no customer.
        sqlCmd_subscription = New MySqlCommand("SELECT subscription_m.*, customers.display_id as cust_DisplayId, customers.customer_name, customers.customer_address, customers.customer_cellno, customer_type.customertype_name FROM customers LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id RIGHT OUTER JOIN subscription_m ON customers.customer_id = subscription_m.customer_id WHERE 1=1  and subscription_m.vouchertype_id=(" & Me.Tag & ") " & IIf(VOucher_Id = -1, "", " and subscription_m.subscriptionm_id=" & VOucher_Id) & " and subscription_m.fiscalyear_id=" & IIf(FiscalYear_id = 0, Cmb_FiscalYear.SelectedValue, FiscalYear_id) & " and subscription_m.companies_id=" & IIf(Companies_Id = 0, Cmb_Company.SelectedValue, Companies_Id), conn)
        da_subscription.SelectCommand = sqlCmd_subscription
        ' Reset clears the old tables and schema, so the fill rebuilds them from this query.
        ds_subscription.Reset()
        da_subscription.Fill(ds_subscription, "subscription_m")
        ' Blank_All runs before Fill_All, which receives the requested row position.
        Blank_All()
        Fill_All(rowPosition)
    End Sub
End Class
