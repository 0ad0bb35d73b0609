' Works out a sale invoice line's allowance percentages, stock and pending balances, recent sales
' and item choices, reading header settings and values from SourceForm. calc_to_dd_sd sets
' TO_Percent, DistDisc_Percent and SoleDisc_Percent from the transallowance tables, and may also
' fill the discount boxes from brand-wise customer discounts. show_ItemBalance calls
' Common.itemBalance, then reads tmp_stktrialclosingonly for the current user. It then runs
' proc_pendingtrans once per configured voucher type, summing tmp_pendingtrans after each call.
' Fill_ItemDetail reloads the line from SourceForm.Item_Detail, and the item dropdown lists
' matching items for the selected company and fiscal year.
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs three queries that differ only in the selected column and AllowanceType.Display_Id (5,
    ''' 6 and 7). Each query keeps allowances whose date range contains the invoice date and whose
    ''' voucher type is sellingallowance_VouchertypeId, and that match both the item and the
    ''' customer. Only the first returned row is used. The queries have no ORDER BY, so when several
    ''' allowances match, the percentage taken depends on the order in which the database returns
    ''' rows. A disabled flag or no match leaves the percentage at 0.
    ''' </summary>
    Private Sub calc_to_dd_sd()
        Dim Ds_to As DataSet
        If SourceForm.TO_Active = 1 Then
            ' Item matching falls through three tests in turn: a transallowance_item row, then the
            ' header Item_Id, then Item_All = 1. For item 42, an allowance with no item rows joins
            ' to a NULL item_id, so IF(NULL=42, ...) takes the false branch and the header columns
            ' decide. Customers follow the same chain. Because both joins are LEFT OUTER, one
            ' allowance can return several rows.
            Ds_to = Common.MyDataSet("SELECT transallowance.TradeOffer_Percent FROM transallowance  " _
                             & "  INNER JOIN customer_type AllowanceType ON transallowance.TransAllowanceType_Id = AllowanceType.customertype_id  " _
                             & "  LEFT OUTER JOIN transallowance_cust ON transallowance.TransAllowance_Id=transallowance_cust.TransAllowance_Id  " _
                             & "  LEFT OUTER JOIN transallowance_item ON transallowance.TransAllowance_Id=transallowance_item.TransAllowance_Id  " _
                             & "   where  " _
                             & "  '" & Common.MySqlDateTime(SourceForm.Dt_SaleTax.Value) & "' between transallowance.From_Dated and transallowance.To_Dated  " _
                             & "  and transallowance.VoucherType_Id= " & SourceForm.sellingallowance_VouchertypeId & " " _
                             & "  and AllowanceType.Display_Id=5  " _
                             & "  AND IF(transallowance_item.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) & ",  " _
                             & "  True,if(transallowance.Item_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) _
                             & "                                   ,true,if(transallowance.Item_All     = 1,true,false)))  " _
                             & " AND IF(transallowance_cust.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) & ", True,if(transallowance.Customer_id =" _
                             & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) & " " _
                             & ",true,if(transallowance.Customer_All = 1,true,false)))   ", "transallowance")
            ' An empty result means nothing applies, so the percentage resets to 0 instead of
            ' keeping the value from the previous item.
            If Ds_to.Tables(0).Rows.Count > 0 Then
                TO_Percent = Ds_to.Tables(0).Rows(0).Item(0)
            Else
                TO_Percent = 0
            End If
        Else
            TO_Percent = 0
        End If
        ' Same lookup as above, restricted to Display_Id 6 and returning DistDisc_Percent.
        If SourceForm.distdisc_Active = 1 Then
            Dim Ds_DistDisc As DataSet
            Ds_DistDisc = Common.MyDataSet("SELECT transallowance.DistDisc_Percent FROM transallowance  " _
                             & "  INNER JOIN customer_type AllowanceType ON transallowance.TransAllowanceType_Id = AllowanceType.customertype_id  " _
                             & "  LEFT OUTER JOIN transallowance_cust ON transallowance.TransAllowance_Id=transallowance_cust.TransAllowance_Id  " _
                             & "  LEFT OUTER JOIN transallowance_item ON transallowance.TransAllowance_Id=transallowance_item.TransAllowance_Id  " _
                             & "   where  " _
                             & "  '" & Common.MySqlDateTime(SourceForm.Dt_SaleTax.Value) & "' between transallowance.From_Dated and transallowance.To_Dated  " _
                             & "  and transallowance.VoucherType_Id= " & SourceForm.sellingallowance_VouchertypeId & " " _
                             & "  and AllowanceType.Display_Id=6  " _
                             & "  AND IF(transallowance_item.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) & ",  " _
                             & "  True,if(transallowance.Item_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) _
                             & ",true,   if(transallowance.Item_All = 1,true,false)))  " _
                             & " AND IF(transallowance_cust.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) & ", True,if(transallowance.Customer_id =" _
                             & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) _
                             & ",true,if(transallowance.Customer_All = 1,true,false)))   ", "transallowance")
            If Ds_DistDisc.Tables(0).Rows.Count > 0 Then
                DistDisc_Percent = Ds_DistDisc.Tables(0).Rows(0).Item(0)
            Else
                DistDisc_Percent = 0
            End If
        Else
            DistDisc_Percent = 0
        End If


        ' Same lookup again, restricted to Display_Id 7 and returning SoleDisc_Percent.
        If SourceForm.soledisc_Active = 1 Then
            Dim Ds_soleDisc As DataSet
            Ds_soleDisc = Common.MyDataSet("SELECT transallowance.SoleDisc_Percent FROM transallowance  " _
                             & "  INNER JOIN customer_type AllowanceType ON transallowance.TransAllowanceType_Id = AllowanceType.customertype_id  " _
                             & "  LEFT OUTER JOIN transallowance_cust ON transallowance.TransAllowance_Id=transallowance_cust.TransAllowance_Id  " _
                             & "  LEFT OUTER JOIN transallowance_item ON transallowance.TransAllowance_Id=transallowance_item.TransAllowance_Id  " _
                             & "   where  " _
                             & "  '" & Common.MySqlDateTime(SourceForm.Dt_SaleTax.Value) & "' between transallowance.From_Dated and transallowance.To_Dated  " _
                             & "  and transallowance.VoucherType_Id= " & SourceForm.sellingallowance_VouchertypeId & " " _
                             & "  and AllowanceType.Display_Id=7  " _
                             & "  AND IF(transallowance_item.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) & ",  " _
                             & "  True,if(transallowance.Item_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) _
                             & ",true,   if(transallowance.Item_All = 1,true,false)))  " _
                             & " AND IF(transallowance_cust.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) & ", True,if(transallowance.Customer_id =" _
                             & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) _
                             & ",true,if(transallowance.Customer_All = 1,true,false)))   ", "transallowance")
            If Ds_soleDisc.Tables(0).Rows.Count > 0 Then
                SoleDisc_Percent = Ds_soleDisc.Tables(0).Rows(0).Item(0)
            Else
                SoleDisc_Percent = 0
            End If
        Else
            SoleDisc_Percent = 0
        End If

        ' This block writes to the text boxes, not to fields. The customer's discount is found
        ' through the item's Brand_Id. When the flag is off, all discount boxes keep their current
        ' contents.
        If SourceForm.BrandWiseDiscount_Enabled = 1 Then
            Dim DS_BrandWiseDiscount As DataSet
            DS_BrandWiseDiscount = Common.MyDataSet("SELECT customer_discounts.Discount_Percent FROM items INNER JOIN customer_discounts ON items.Brand_Id = customer_discounts.Brand_Id where customer_discounts.Customer_Id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) & " and items.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId), "customer_discounts")
            If DS_BrandWiseDiscount.Tables(0).Rows.Count > 0 Then
                ' A brand match sets only the first discount percent and clears the second. The
                ' value, per-piece and on-rate boxes are left as they were.
                Txt_DiscPercent.Text = DS_BrandWiseDiscount.Tables(0).Rows(0).Item(0)
                Txt_Disc2Percent.Text = 0
            Else
                ' With no brand match, all six discount boxes are zeroed, so no discount carries
                ' over from an earlier item.
                Txt_DiscPercent.Text = 0
                Txt_DiscValue.Text = 0
                Txt_DiscPerPc.Text = 0
                Txt_Disc2Percent.Text = 0
                Txt_Disc2Value.Text = 0
                Txt_Disc2OnRate.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the balance box and the stock-in-hand grid, then the in-transit grid. The stock part
    ''' runs only when the item balance is shown and an item is selected; the pending part depends
    ''' only on PendingInfo_VoucherTypeId.
    ''' </summary>
    Private Sub show_ItemBalance()
        If SourceForm.ItemBalance_Visible = 1 And Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) > 0 Then

            ' The current time is formatted by MySqlDateTime and parsed back with CDate before it
            ' is passed. The result is shown rounded to SourceForm.Decimals places.
            Txt_BalQtyC.Text = Common.MyConvertToCurrency_X(Common.itemBalance(0, SlcMultiCombo_Item.MyId, CDate(Common.MySqlDateTime(Now)), "", SourceForm.Serialized_Inventory, SourceForm.SerialNumber_Caption, SourceForm.Attrib1_Caption, SourceForm.Attrib2_Caption, SourceForm.Attrib3_Caption, SourceForm.Attrib4_Caption, SourceForm.Attrib5_Caption, SourceForm.StockEntries, 1, False, #1/1/1901#), SourceForm.Decimals)
            ' The grid is cleared first so that repeated calls do not append to rows from the
            ' previous item.
            Grd_StockInHand.RowCount = 0
            Dim Ds_Stocks As DataSet
            ' Rows are limited to the current user and to non-zero QtyC. When Party_Visible is 1,
            ' they are also limited to one location: the from-location when QtyPositve is 0,
            ' otherwise the to-location.
            Ds_Stocks = Common.MyDataSet("select Location_Name, ifnull(QtyC,0) as Qty from tmp_stktrialclosingonly where QtyC<>0 and user_id=" & Common.CurrentUser_Id & IIf(SourceForm.Party_Visible = 1, " and locationD_id=" & IIf(SourceForm.QtyPositve = 0, Common.MyConvertToDecimal(SlcMultiCombo_FromLocation.MyId), Common.MyConvertToDecimal(SlcMultiCombo_ToLocation.MyId)), ""), "tmp_stktrialclosingonly")
            If Ds_Stocks.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To Ds_Stocks.Tables(0).Rows.Count - 1
                    Grd_StockInHand.Rows.Add(Ds_Stocks.Tables(0).Rows(i).Item("Location_Name"), Common.MyConvertToCurrency_X(Ds_Stocks.Tables(0).Rows(i).Item("Qty"), SourceForm.Decimals))
                Next
            End If
        End If
        ' Both transit grids are cleared even when the balance block above was skipped. Only the
        ' master grid is refilled below.
        Grd_StockInTransit_M.RowCount = 0
        Grd_StockInTransit_D.RowCount = 0
        ' PendingInfo_VoucherTypeId is a comma-separated list. A value of "3,7" gives two
        ' procedure calls and two grid rows, while an empty string or "0" skips the block.
        If Not (SourceForm.PendingInfo_VoucherTypeId = "" Or SourceForm.PendingInfo_VoucherTypeId = "0") Then
            Dim VouchersId() As String
            VouchersId = SourceForm.PendingInfo_VoucherTypeId.Split(","c)
            For i As Integer = VouchersId.GetLowerBound(0) To VouchersId.GetUpperBound(0)
                ' A new command is built for each voucher type, carrying company, fiscal year,
                ' voucher type and user as Int64 parameters.
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("proc_pendingtrans", Common.conn)
                cmd.CommandType = CommandType.StoredProcedure
                Dim Param_Company, Param_FiscalYear, Param_VoucherType, Param_User As Object
                Param_Company = cmd.Parameters.Add("v_company_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
                Param_Company.Value = SourceForm.Cmb_Company.SelectedValue
                Param_FiscalYear = cmd.Parameters.Add("v_fiscalyear_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
                Param_FiscalYear.Value = SourceForm.Cmb_FiscalYear.SelectedValue
                Param_VoucherType = cmd.Parameters.Add("v_vouchertype_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
                Param_VoucherType.Value = VouchersId(i)
                Param_User = cmd.Parameters.Add("v_user_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
                Param_User.Value = Common.CurrentUser_Id
                ' The procedure runs before tmp_pendingtrans is summed, and the sum query is
                ' filtered only by item.
                cmd.ExecuteNonQuery()
                Dim Ds_voucher, Ds_Balance As DataSet
                ' Rows(0) below assumes that the voucher type id exists in vouchertype.
                Ds_voucher = Common.MyDataSet("select vouchertype_name from vouchertype where vouchertype_id=" & VouchersId(i), "vouchertype")
                ' ifnull turns an empty sum into 0, so an item with nothing pending still gets a
                ' row showing zero.
                Ds_Balance = Common.MyDataSet("select ifnull(sum(bal_qty),0) from tmp_pendingtrans where item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId), "tmp_pendingtrans")
                ' Each row holds the voucher type id, its name and the formatted pending balance.
                Grd_StockInTransit_M.Rows.Add(VouchersId(i), Ds_voucher.Tables(0).Rows(0).Item(0), Common.MyConvertToCurrency_X(Ds_Balance.Tables(0).Rows(0).Item(0), SourceForm.Decimals))
            Next
        End If
    End Sub


    ''' <summary>
    ''' Shows the five latest invoices of F4_TransVoucherTypeId for the selected item, newest first.
    ''' Headers are set by column position, so they match the SELECT column order; reordering the
    ''' SELECT would mislabel them.
    ''' </summary>
    Private Sub Fill_Transactions()
        Dim dscmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim DS_Trans As New DataSet
        Dim DA_Trans As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim sql As String
        sql = "SELECT customers.customer_name,saletax_m.dated, saletax_m.Display_Id, saletax_d.qty, saletax_d.rate, saletax_d.disc_percent, saletax_d.disc2_percent   FROM (((saletax_m saletax_m    INNER JOIN saletax_d saletax_d       ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id))   INNER JOIN items items ON (saletax_d.item_id = items.item_id))  INNER JOIN vouchertype vouchertype     ON (vouchertype.vouchertype_id = saletax_m.VoucherType_Id)) INNER JOIN customers customers    ON (saletax_m.customer_id = customers.customer_id)  where saletax_d.item_id=" _
            & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) & " and saletax_m.VoucherType_Id = " & SourceForm.F4_TransVoucherTypeId & " order by saletax_m.dated desc limit 5"
        dscmd = New MySql.Data.MySqlClient.MySqlCommand(sql, Common.conn)
        DA_Trans.SelectCommand = dscmd
        ' Reset clears any schema so that Fill builds the saletax_d table afresh from this query.
        DS_Trans.Reset()
        DA_Trans.Fill(DS_Trans, "saletax_d")
        ' The grid is bound directly to the dataset, so its columns come from the query's result
        ' columns.
        Grd_RecentTransactions.DataSource = DS_Trans
        Grd_RecentTransactions.DataMember = "saletax_d"
        Grd_RecentTransactions.RowHeadersVisible = False
        Grd_RecentTransactions.Columns(0).HeaderText = "Party Name"
        Grd_RecentTransactions.Columns(1).HeaderText = "Date"
        Grd_RecentTransactions.Columns(2).HeaderText = "#"
        Grd_RecentTransactions.Columns(3).HeaderText = "Qty"
        Grd_RecentTransactions.Columns(4).HeaderText = "Rate"
        Grd_RecentTransactions.Columns(5).HeaderText = "Disc.%"
        Grd_RecentTransactions.Columns(6).HeaderText = "Disc2.%"
        ' Only visible columns are auto-sized and centred.
        For i As Integer = 0 To Grd_RecentTransactions.ColumnCount - 1 Step 1
            If Grd_RecentTransactions.Columns(i).Visible = True Then
                Grd_RecentTransactions.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_RecentTransactions.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
            End If
        Next
        Grd_RecentTransactions.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_RecentTransactions.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Sorting is turned off so that the query's date-descending order stays as shown.
        For Each c As DataGridViewColumn In Grd_RecentTransactions.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Either barcode or item_id can drive the lookup. blank_all runs first, so nothing from the
    ''' previous item survives a failed or partial lookup.
    ''' </summary>
    Private Sub Fill_ItemDetail(ByVal sender As System.Object, ByVal barcode As String, ByVal item_id As Int64)
        blank_all(sender, False)
        ' The current serial, expiry and attribute values are passed along with customer, company
        ' and fiscal year, so the returned price can depend on them.
        Dim myDetail As Frm_SaleTaxInvoice4.iDetail = SourceForm.Item_Detail(SourceForm, SourceForm.Item_VoucherTypeId, Convert.ToInt64(Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)), barcode, item_id, SlcMultiCombo_Serial.MyText, Dt_Expiry.Value, Cmb_Attrib2.Text, Cmb_Attrib3.Text, Cmb_Attrib4.Text, Cmb_Attrib5.Text, SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, 0, 0)

        Txt_Weight.Text = myDetail.Weight
        Txt_Barcode.Text = myDetail.barcode
        ' The item combo is set from the result, so a barcode lookup also changes the selected
        ' item.
        SlcMultiCombo_Item.MyId = myDetail.item_id
        SlcMultiCombo_Item.MyText = myDetail.item_name
        ' Txt_Rate gets the discounted price and Txt_RateMax the retail price.
        Txt_Rate.Text = myDetail.discounted_price
        Txt_RateMax.Text = myDetail.retail_price
        ' The quantity handler is called directly so that amounts are recomputed as if the user
        ' had left the quantity box.
        Txt_Qty_LostFocus(Me, New System.EventArgs)
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Company and fiscal year values are concatenated into the SQL as numbers, so the list is
        ' not rebuilt until both are numeric.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Lists active, postable items of the form's voucher types in the chosen company and year.
        ' A Bal column is added when BalanceColInItemDropDown_Visible is not 0, summing qty from
        ' Common.StocksTable_Name per item. An item-head filter is added only when
        ' AddByItemHead_Visible is 1 and a head is selected.
        Dim str As String = "SELECT items.item_id as 'Id',items.display_id as 'Local Id' ,items.item_name as Name, items.ref as Ref, item_heads.item_name as Head  ,items.PackingName as Packing " _
                            & IIf(SourceForm.BalanceColInItemDropDown_Visible = 0, "", " ,ifnull((select sum(qty) from " & Common.StocksTable_Name & " where " & Common.StocksTable_Name & ".item_id=items.item_id),0) as Bal ") _
                            & " FROM items  " _
                            & " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " _
                            & " WHERE  " _
                            & " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & SourceForm.Item_VoucherTypeId & ") " _
                            & " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & SourceForm.Cmb_Company.SelectedValue _
                            & IIf(SourceForm.AddByItemHead_Visible = 1 And Common.MyConvertToDecimal(SlcMultiCombo_ItemHead.MyId) > 0, " and items.head_Itemid=" & Common.MyConvertToDecimal(SlcMultiCombo_ItemHead.MyId) & "", "") _
                            & " and (items.item_name like @ItemText or items.ref like @ItemText) order by items.item_name"
        Dim DS_Item As New DataTable
        Dim DA_Item As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dscmd As New MySql.Data.MySqlClient.MySqlCommand(str, Common.conn)
        ' The typed text becomes a contains-match on name or ref with single quotes stripped, so
        ' "ab'c" is sent as "%abc%".
        dscmd.Parameters.AddWithValue("@ItemText", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        ' A timeout of 0 lets the query run without a time limit, which matters when the Bal
        ' subquery is included.
        dscmd.CommandTimeout = 0
        DA_Item.SelectCommand = dscmd
        DA_Item.Fill(DS_Item)
        SlcMultiCombo_Item.Table = DS_Item
        SlcMultiCombo_Item.DisplayMember = "id"
        ' The display list is grown one entry at a time. Bal is appended only when the flag is
        ' exactly 1.
        Dim Str_Cols() As String = {}
        Dim cols As Integer = 0
        ReDim Preserve Str_Cols(cols)
        Str_Cols(cols) = "Id"
        cols += 1
        ReDim Preserve Str_Cols(cols)
        Str_Cols(cols) = "Local Id"
        cols += 1
        ReDim Preserve Str_Cols(cols)
        Str_Cols(cols) = "Ref"
        cols += 1
        ReDim Preserve Str_Cols(cols)
        Str_Cols(cols) = "Name"
        cols += 1
        ReDim Preserve Str_Cols(cols)
        Str_Cols(cols) = "Head"
        cols += 1
        If SourceForm.BalanceColInItemDropDown_Visible = 1 Then
            ReDim Preserve Str_Cols(cols)
            Str_Cols(cols) = "Bal"
            cols += 1
        End If
        SlcMultiCombo_Item.ColumnsToDisplay = Str_Cols
    End Sub

End Class
