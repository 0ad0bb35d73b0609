' Gives the complaint entry screen its lookup lists and customer panels. All the queries go
' through ListOf on the shared connection. The building and category pickers do nothing until the
' fiscal year and company are numeric. The asset picker reads the category picker's value, so
' choosing a category first narrows the asset list. The subscription and complaint-status panels
' read the chosen customer's id and do nothing when it converts to 0.
Imports MySql.Data.MySqlClient

' The entry screen's building and asset pickers, the customer's subscriptions and complaint
' status, and the cell-number check on the customer's label.
Partial Public Class Frm_Complain
    Inherits System.Windows.Forms.Form

    Private Function ListOf(ByVal Sql As String, ByVal ParamArray Values As Object()) As DataTable
        Dim cmd As New MySqlCommand(Sql, conn)
        For i As Integer = 0 To Values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, Values(i))
        Next
        Dim dt As New DataTable
        Call New MySqlDataAdapter(cmd).Fill(dt)
        Return dt
    End Function

    ' The buildings whose name holds the typed text (the customer list keeps to the chosen one).
    Private Sub SlcMultiCombo_Building_Dropdown() Handles SlcMultiCombo_Building.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The typed text is wrapped in % for a contains match and sent as a parameter, so empty
        ' text lists every building of that fiscal year and company.
        SlcMultiCombo_Building.Table = ListOf("SELECT customertype_id as 'Id', customertype_name as 'Name' FROM customer_type WHERE fiscalyear_id=@p0 and company_id=@p1 and vouchertype_id=@p2 and customertype_name like @p3", Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue, BuildingVoucherType_Id, "%" & SlcMultiCombo_Building.MyText & "%")
        SlcMultiCombo_Building.DisplayMember = "Id"
        SlcMultiCombo_Building.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub Cmb_AssetItemCategory_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb_AssetItemCategory.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' ValueMember is the type id, which the asset picker reads as its category.
        Cmb_AssetItemCategory.DataSource = ListOf("SELECT customertype_id, customertype_name FROM customer_type WHERE fiscalyear_id=@p0 and company_id=@p1 and vouchertype_id=@p2 order by customertype_name", Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue, ItemType_VoucherTypeId)
        Cmb_AssetItemCategory.DisplayMember = "customertype_name"
        Cmb_AssetItemCategory.ValueMember = "customertype_id"
    End Sub

    ' The assets (items of the asset list) of the chosen category whose name holds the typed text.
    Private Sub SlcMultiCombo_Asset_Dropdown() Handles SlcMultiCombo_Asset.Dropdown
        ' Appending "" turns a Nothing selection into an empty string before conversion, so no
        ' chosen category gives 0.
        Dim Category As Decimal = MyConvertToDecimal(Cmb_AssetItemCategory.SelectedValue & "")
        ' @p1 appears twice and is bound once. When it is 0, the first test is true and every
        ' category passes. For example, category 7 keeps only items whose itemscategory_id is 7.
        SlcMultiCombo_Asset.Table = ListOf("SELECT item_id as 'Id', item_name as 'Name' FROM items WHERE active=1 and VoucherType_Id=@p0 and (@p1=0 or itemscategory_id=@p1) and item_name like @p2 order by item_name", ComplainOfAsset_VoucherTypeId, Category, "%" & SlcMultiCombo_Asset.MyText & "%")
        SlcMultiCombo_Asset.DisplayMember = "Id"
        SlcMultiCombo_Asset.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub Lbl_CustomerCellNo_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_CustomerCellNo.DoubleClick
        VerifyCellNumberAndAsk(Txt_CustomerCellNo.Text)
    End Sub

    ' The customer's subscriptions, as the receipt screens list them.
    Private Sub Cmd_ShowSubscription_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowSubscription.Click
        ' Nothing happens unless subscriptions are switched on (Subscription_visible = 1) and a
        ' customer is chosen.
        If Subscription_visible <> 1 Or MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then Exit Sub
        Grd_Subscription.RowCount = 0
        For Each r As DataRow In ListOf("SELECT subscription_d.subscriptiond_id, subscription_d.subscribable_id, subscribables.subscribable_id as barcode, subscribables.subscribable_name, subscription_d.SubscriptionBillingMethod_Detail, subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate, subscription_d.qty, subscription_d.rate, subscription_d.disc_percent, subscription_d.disc_value, subscription_d.tax_percent, subscription_d.tax_value, subscription_d.seq_Id FROM subscription_d INNER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id INNER JOIN subscription_m ON subscription_d.subscriptionm_id = subscription_m.subscriptionm_id WHERE subscription_m.customer_id = @p0", MyConvertToDecimal(SlcMultiCombo_Customer.MyId)).Rows
            ' The quantity, discount and tax are taken as absolute values, so negative stored
            ' amounts still add up as positive. For example, qty -2, rate 100, disc_value -10 and
            ' tax_value 5 give 2*100 - 10 + 5 = 195.
            Dim Total As Decimal = Math.Abs(r("qty")) * r("rate") - Math.Abs(r("disc_value")) + Math.Abs(r("tax_value"))
            ' The final column marks each loaded row as Original, and the quantity, discount, tax
            ' and total are shown without their signs.
            Grd_Subscription.Rows.Add(r("subscriptiond_id"), r("subscribable_id"), r("barcode"), r("subscribable_name"), r("SubscriptionBillingMethod_Detail"), r("Subscription_StartingDate"), r("Subscription_EndingDate"), Math.Abs(r("qty")), r("rate"), r("disc_percent"), Math.Abs(r("disc_value")), r("tax_percent"), Math.Abs(r("tax_value")), MyConvertToCurrency1(Math.Abs(Total)), r("seq_Id"), Detail_EditStatus.Original)
        Next
    End Sub

    ' The customer's complaints of this screen, latest first, with their visit and solution.
    Private Sub Cmd_ShowComplainStatus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowComplainStatus.Click
        If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then Exit Sub
        ' Me.Tag is bound as a parameter here. The ordering uses the raw dated column, while the
        ' grid shows the date as formatted text.
        Grd_ComplainStatus.DataSource = ListOf("SELECT display_id as 'Id', DATE_FORMAT(dated,'%M %d, %Y') as 'Date', ComplainDetail as 'Complaint', if(Visited=1,'Yes','No') as 'Visited', if(Solved=1,'Yes','No') as 'Solved', Remarks FROM complain_m WHERE vouchertype_id=@p0 and customer_id=@p1 order by dated desc", Me.Tag, MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        Grd_ComplainStatus.RowHeadersVisible = False
    End Sub
End Class
