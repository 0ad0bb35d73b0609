' Fills the invoice line editor from the picked item and resets it between lines. Opening the item
' combo runs a fresh item search. Picking an item loads its unit lists, its rate, cost, weight and
' tax in the rate unit, and its allowance percentages (item_selected, then Get_ItemRates, then
' calc_to_dd_sd). Clearing the item empties these (item_notselected), and either way the line
' total is recomputed. blank_all resets the editor and calls the same select handler itself, so
' the item state is rebuilt on each reset. Defaults, active flags and voucher type ids come from
' SourceForm, the invoice form hosting the editor.
Imports MySql.Data.MySqlClient

''' <summary>
''' Item picking and filling of the line editor: the item list, the item's rate, units and taxes,
''' serials, recent transactions and blanking, as the later line editor (Frm_SaleTaxInvoiceAddEdit4)
''' keeps them.
''' </summary>
Partial Public Class Frm_SaleTaxInvoiceAddEdit3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a pick in the item combo. With a positive id, the selected row's Id and Name
    ''' replace what the combo holds, so the row wins over typed text. Otherwise the item data is
    ''' cleared. The line total is recalculated in both branches.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        If MyConvertToDecimal(SlcMultiCombo_Item.MyId) > 0 Then
            If SlcMultiCombo_Item.SelectedRow IsNot Nothing Then
                SlcMultiCombo_Item.MyId = SlcMultiCombo_Item.SelectedRow("Id")
                SlcMultiCombo_Item.MyText = SlcMultiCombo_Item.SelectedRow("Name")
            End If
            ' Checked again because the selected row's Id has just replaced the earlier value and
            ' may not be positive.
            If MyConvertToDecimal(SlcMultiCombo_Item.MyId) > 0 Then
                item_selected()
            End If
        Else
            item_notselected()
        End If
        Cal_RateTaxtotal()
    End Sub

    ''' <summary>
    ''' Runs each time the item list drops down, so the list always reflects the current company,
    ''' fiscal year, head and typed text. With no numeric company or fiscal year selected it returns
    ''' early and the combo keeps its previous table.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Lists only active, postable items of the item voucher types. The items table is joined
        ' to itself to show the head's name, and the outer join keeps items without a head, whose
        ' Head is null. The head filter is added only when heads are shown and one is picked.
        ' Items are sorted by name.
        Dim str As String = "SELECT items.item_id as 'Id',items.display_id as 'Local Id' ,items.item_name as Name, items.ref as Ref, item_heads.item_name as Head  ,items.PackingName as Packing " _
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
        ' Apostrophes are stripped and the text is wrapped in % signs, so "ab" becomes "%ab%" and
        ' matches any name or ref containing ab. An empty text gives "%%", which lists every
        ' matching item.
        dscmd.Parameters.AddWithValue("@ItemText", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        ' A timeout of 0 lets the search run without a time limit.
        dscmd.CommandTimeout = 0
        DA_Item.SelectCommand = dscmd
        DA_Item.Fill(DS_Item)
        SlcMultiCombo_Item.Table = DS_Item
        SlcMultiCombo_Item.DisplayMember = "id"
        ' The array grows one slot at a time and ends as Id, Local Id, Ref, Name, Head. Packing is
        ' fetched but is not among the shown columns.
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
        SlcMultiCombo_Item.ColumnsToDisplay = Str_Cols
    End Sub

    ''' <summary>
    ''' Fills the editor from a barcode or item id. blank_all runs first and keeps the sender's
    ''' field, which also resets serial, expiry and attributes to their defaults before Item_Detail
    ''' reads them. The quantity's lost-focus handler is then called directly to rerun the quantity
    ''' calculations.
    ''' </summary>
    Private Sub Fill_ItemDetail(ByVal sender As System.Object, ByVal barcode As String, ByVal item_id As Int64)
        blank_all(sender, False)
        Dim myDetail As Frm_SaleTaxInvoice3.iDetail = SourceForm.Item_Detail(SourceForm, SourceForm.Item_VoucherTypeId, Convert.ToInt64(Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)), barcode, item_id, SlcMultiCombo_Serial.MyText, Dt_Expiry.Value, Cmb_Attrib2.Text, Cmb_Attrib3.Text, Cmb_Attrib4.Text, Cmb_Attrib5.Text, SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, 0, 0)

        Txt_Weight.Text = myDetail.Weight
        Txt_Barcode.Text = myDetail.barcode
        SlcMultiCombo_Item.MyId = myDetail.item_id
        SlcMultiCombo_Item.MyText = myDetail.item_name
        Txt_Rate.Text = myDetail.discounted_price
        Txt_RateMax.Text = myDetail.retail_price
        Txt_Qty_LostFocus(Me, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Looks up the trade offer, distribution discount and sole discount percentages in
    ''' transallowance for the invoice date, item and customer. Each lookup runs only when its
    ''' SourceForm flag is 1; otherwise its percent is 0. The three queries differ only in the
    ''' column read and in AllowanceType.Display_Id (5, 6, 7). The results go to the form fields
    ''' TO_Percent, DistDisc_Percent and SoleDisc_Percent.
    ''' </summary>
    Private Sub calc_to_dd_sd()
        Dim Ds_to As DataSet
        If SourceForm.TO_Active = 1 Then
            ' The date must fall between From_Dated and To_Dated inclusive. The item matches
            ' through the item link table, the allowance's own Item_Id or Item_All = 1, and the
            ' customer matches the same way. Ids are written into the SQL as numbers, so an
            ' unpicked customer or item gives 0.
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
            If Ds_to.Tables(0).Rows.Count > 0 Then
                ' Only the first matching row is used, and the query sets no order among several
                ' matching allowances.
                TO_Percent = Ds_to.Tables(0).Rows(0).Item(0)
            Else
                TO_Percent = 0
            End If
        Else
            TO_Percent = 0
        End If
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

        ' When brand discounts are on, the customer's discount for the item's brand becomes the
        ' first discount percent and the second is reset. With no such row, every discount field
        ' is zeroed. When the setting is off these fields are left untouched.
        If SourceForm.BrandWiseDiscount_Enabled = 1 Then
            Dim DS_BrandWiseDiscount As DataSet
            DS_BrandWiseDiscount = Common.MyDataSet("SELECT customer_discounts.Discount_Percent FROM items INNER JOIN customer_discounts ON items.Brand_Id = customer_discounts.Brand_Id where customer_discounts.Customer_Id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId) & " and items.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId), "customer_discounts")
            If DS_BrandWiseDiscount.Tables(0).Rows.Count > 0 Then
                Txt_DiscPercent.Text = DS_BrandWiseDiscount.Tables(0).Rows(0).Item(0)
                Txt_Disc2Percent.Text = 0
            Else
                Txt_DiscPercent.Text = 0
                Txt_DiscValue.Text = 0
                Txt_Disc2Percent.Text = 0
                Txt_Disc2Value.Text = 0
                Txt_Disc2OnRate.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the five most recent invoice lines for this item under the F4 voucher type, newest
    ''' first, for any customer.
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
        ' The grid headers below are set by column position, so they must follow the SELECT's
        ' column order.
        DS_Trans.Reset()
        DA_Trans.Fill(DS_Trans, "saletax_d")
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
        ' Sorting is turned off so the newest-first order from the query stays in place.
        For Each c As DataGridViewColumn In Grd_RecentTransactions.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Resets the editor for a new line. DontBlank is the control whose value is kept, or the form
    ''' itself (Me) to also apply the default locations. When reset_Did is True, the line id gets a
    ''' new Rnd value, a fraction from 0 up to below 1.
    ''' </summary>
    Private Sub blank_all(ByVal DontBlank As Object, ByVal reset_Did As Boolean)
        Lbl_Id.Text = SourceForm.Txt_Id.Text
        If reset_Did = True Then
            Txt_SaleTaxdId.Text = Rnd()
        End If
        Txt_DcdId.Text = 0


        ' The last rate fields are reset only when they are shown. Otherwise they keep their old
        ' values.
        ' DontBlank is read late-bound through its name, so it must be an object with a Name
        ' member. The field the user typed in is kept and the other one is cleared.
        If DontBlank.name = "Txt_Barcode" Then
            SlcMultiCombo_Item.MyId = ""
            SlcMultiCombo_Item.MyText = ""
        ElseIf DontBlank.name = "SlcMultiCombo_Item" Then
            Txt_Barcode.Text = ""
        End If
        ' Runs the select handler on the item state left by the lines above. A cleared item
        ' empties the unit lists; a kept item reloads them and its rates.
        SlcMultiCombo_Item_AfterSelectEvent()

        Dim rst As Object = Nothing

        ' Default locations are set only on a full reset. Each lookup also checks that the default
        ' id belongs to the matching location voucher types, and if no row is found the combo
        ' keeps its value.
        If DontBlank Is Me Then
            If SourceForm.LocationFromDefault_Id <> 0 Then
                Dim MyDs As DataSet = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id in (" & SourceForm.Location_VoucherTypeId & ") and customertype_id=" & SourceForm.LocationFromDefault_Id, "customer_type")
                If MyDs.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_FromLocation.MyId = MyDs.Tables(0).Rows(0).Item(0)
                    SlcMultiCombo_FromLocation.MyText = MyDs.Tables(0).Rows(0).Item(1)
                End If
            End If

            If SourceForm.LocationToDefault_Id <> 0 Then
                Dim MyDs As DataSet = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id in (" & SourceForm.LocationTo_VoucherTypeId & ") and customertype_id=" & SourceForm.LocationToDefault_Id, "customer_type")
                If MyDs.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_ToLocation.MyId = MyDs.Tables(0).Rows(0).Item(0)
                    SlcMultiCombo_ToLocation.MyText = MyDs.Tables(0).Rows(0).Item(1)
                End If

            End If
        End If


        ' Balance is cleared and every quantity starts at 1.
        Txt_BalQtyC.Text = 0

        Txt_Qty2.Text = 1
        Txt_Qty3.Text = 1
        Txt_Qty.Text = 1



        ' Every serial and attribute checkbox is ticked again on each reset.
        ' Only defaults 0 and 1 are handled. Any other setting leaves the serial text as it was.
        Select Case SourceForm.Serial_Default
            Case 0 'Blank
                SlcMultiCombo_Serial.MyText = ""
            Case 1
                SlcMultiCombo_Serial.MyText = 0
        End Select

        ' Only default 0 sets the expiry, to the invoice date. Other settings keep the previous
        ' expiry.
        Select Case SourceForm.Attrib1_Default
            Case 0
                Dt_Expiry.Value = SourceForm.Dt_SaleTax.Value
        End Select

        Select Case SourceForm.Attrib2_Default
            Case 0 'Blank
                Cmb_Attrib2.Text = ""
            Case 1 'Sale Date
                ' The invoice date in day-full month-year form, upper-cased.
                Cmb_Attrib2.Text = UCase(Format(SourceForm.Dt_SaleTax.Value, "dd-MMMM-yyyy"))
        End Select

        Select Case SourceForm.Attrib3_Default
            Case 0 'Blank
                Cmb_Attrib3.Text = ""
            Case 1
                ' Six months after the invoice date, in the same upper-case form.
                Cmb_Attrib3.Text = UCase(Format(DateAdd(DateInterval.Month, 6, SourceForm.Dt_SaleTax.Value), "dd-MMMM-yyyy"))
        End Select


        Select Case SourceForm.Attrib4_Default
            Case 0
                Cmb_Attrib4.Text = ""
        End Select

        Select Case SourceForm.Attrib5_Default
            Case 0
                Cmb_Attrib5.Text = ""
        End Select



        Txt_GroupTag.Text = ""

        ' The tax method is reset along with the rates, discounts, taxes and every line total
        ' below.
        TaxMethod_Id = 0

        Txt_Rate.Text = 0
        Txt_DiscOnRate.Text = 0
        Txt_RateMax.Text = 0
        Txt_Saving.Text = 0
        Txt_Carry.Text = 0
        Txt_Zakat.Text = 0
        Txt_TradeOffer.Text = 0
        Txt_DistDisc.Text = 0
        Txt_SoleDisc.Text = 0
        Txt_DiscPercent.Text = 0
        Txt_DiscValue.Text = 0
        Txt_Disc2OnRate.Text = 0
        Txt_Disc2Percent.Text = 0
        Txt_Disc2Value.Text = 0
        Txt_TaxPercent.Text = 0
        Txt_TaxByWeightMultiplier.Text = 0
        Txt_TaxByCountMultiplier.Text = 0
        Txt_Tax2Percent.Text = 0
        Txt_Wht1Percent.Text = 0
        Txt_Seq.Text = 0
        Txt_LineTotal.Text = 0
        Txt_LineTotalAfterTradeOffer.Text = 0
        Txt_LineTotalAfterDistDisc.Text = 0
        Txt_LineTotalAfterSoleDisc.Text = 0
        Txt_LineTotalAfterDiscount.Text = 0
        Txt_LineTotalAfterTax.Text = 0
        Txt_LineTotalAfterWHT.Text = 0


        Txt_CommPercent.Text = 0
        Txt_CommValue.Text = 0
        Txt_LineTotalAfterComm.Text = 0
        Txt_Shipment.Text = 0

        Txt_GstOnShipmentPercent.Text = 0
        Txt_GstOnShipmentValue.Text = 0
        Txt_LineTotalAfterGstOnShipment.Text = 0

        Txt_IbftPercent.Text = 0
        Txt_IbftValue.Text = 0
        Txt_LineTotalAfterIbft.Text = 0



        SlcMultiCombo_Job.MyId = ""
        SlcMultiCombo_Job.MyText = ""







        ' Focus goes to the barcode field when it is shown, otherwise to the item combo.
        If Txt_Barcode.Visible = True Then
            Txt_Barcode.Focus()
        Else
            SlcMultiCombo_Item.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Matrix layout keeps the designer positions; compact layout puts the flow panel of the
    ''' editor's parts at the top-left corner (the Load then fits form and panel to the parts).
    ''' </summary>
    Private Sub Setup_Screen()
        Select Case SourceForm.DetailScreenAppearance
            Case 1 'Matrix
                ' Embedded in the invoice, the panel anchored to all sides was laid out 0 high
                ' when the Load sizes it, and Mono left its window unmapped (drawn blank). Sized to
                ' its parts, the editor (AutoScroll) scrolls to them.
                FlowLayoutPanel1.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                FlowLayoutPanel1.AutoSize = True
            Case 2  'Compact
                FlowLayoutPanel1.Top = 0
                FlowLayoutPanel1.Left = 0
        End Select
    End Sub

    ''' <summary>
    ''' Works only in compact serialized mode. It copies the visible rows of the invoice's serial
    ''' grid into the editor's grid and skips hidden rows. Source cells are found by the invoice's
    ''' caption names, while the values are added by position, so the local grid's columns must
    ''' follow the order Item #, serial, attributes 1 to 5, Edit_Status.
    ''' </summary>
    Private Sub Fill_Serial()
        If SourceForm.Serialized_Inventory_Compact = 1 Then
            ' The grid is emptied first so that repeated calls don't duplicate rows.
            Grd_Serial.RowCount = 0

            For i As Integer = 0 To SourceForm.Grd_Serial.RowCount - 1
                With SourceForm.Grd_SaleTax
                    If SourceForm.Grd_Serial.Rows(i).Visible = True Then
                        Grd_Serial.Rows.Add(SourceForm.Grd_Serial.Rows(i).Cells("Item #").Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.SerialNumber_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib1_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib2_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib3_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib4_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib5_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells("Edit_Status").Value)

                    End If
                End With
            Next

            Grd_Serial.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Common.Set_GridColumnAutoSizeMode(Grd_Serial)
        End If
    End Sub

    ''' <summary>
    ''' Returns focus to the invoice in priority order: barcode box, special discount, amount
    ''' tendered, and otherwise the invoice grid.
    ''' </summary>
    Private Sub MoveFocus()
        If SourceForm.AddByBarcode_Visible = 1 Then
            SourceForm.Tb_TxtItemsBarcode.Focus()
        ElseIf SourceForm.DiscTender_Visible = 1 Then
            SourceForm.Txt_SpecialDiscount.Focus()
        ElseIf SourceForm.CashTender_Visible = 1 Then
            SourceForm.Txt_AmountTendered.Focus()
        Else
            SourceForm.Grd_SaleTax.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Derives the discount percent from a typed discount amount. With quantity 0 the percent is
    ''' simply 0. Otherwise totals and taxes are recalculated first so the divisor is current. The
    ''' percent is the amount over the line total after sole discount, times 100, for example 50
    ''' over 1000 gives 5.
    ''' </summary>
    Private Sub Txt_DiscValue_LostFocus(sender As Object, e As EventArgs) Handles Txt_DiscValue.LostFocus
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_DiscPercent.Text = 0
        Else
            Calc_LineTotal()
            calc_TaxValue()
            calc_TaxMultiplier_ByCount()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()

            If MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) = 0 Then
                Txt_DiscPercent.Text = 0
            Else
                Txt_DiscPercent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_DiscValue.Text) / MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text)) * 100)
            End If

            If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Derives the second discount's percent and its per-unit amount from a typed value. Taxes and
    ''' the line total are recalculated before the division.
    ''' </summary>
    Private Sub Txt_Disc2Value_LostFocus(sender As Object, e As EventArgs) Handles Txt_Disc2Value.LostFocus
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_Disc2Percent.Text = 0
            Txt_Disc2OnRate.Text = 0
        Else

            calc_TaxValue()
            calc_TaxMultiplier_ByCount()
            calc_Tax2Value()
            calc_Wht1Value()
            Calc_LineTotal()

            If MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) = 0 Then
                Txt_Disc2Percent.Text = 0
            Else
                Txt_Disc2Percent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_Disc2Value.Text) / MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text)) * 100)
            End If

            If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
                Txt_Disc2OnRate.Text = 0
            Else
                ' Per-unit amount of the second discount, for example 30 over a quantity of 6
                ' gives 5.
                Txt_Disc2OnRate.Text = MyConvertToDecimal(Txt_Disc2Value.Text) / MyConvertToDecimal(Txt_Qty.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the quantity, carry, zakat and rate unit lists with the picked item's units, limited
    ''' to the levels the invoice shows. All four lists come from the same query and so hold the
    ''' same count, which lets Cmb_Units' count serve for all of them.
    ''' </summary>
    Private Sub item_selected()

        FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")
        FillComboBox(Cmb_UnitCarry, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")
        FillComboBox(Cmb_UnitZakat, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")
        FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                                     " where items_unit.level in (" + SourceForm.VisibleLevels + ") and items_unit.item_id=" & SlcMultiCombo_Item.MyId, "")

        ' The default unit level picks the same position in every unit list; a level beyond the
        ' item's units picks the last one.
        If SourceForm.UnitLevel_Default > Cmb_Units.Items.Count Then
            ' With a default level of 3 and only 2 units, index 1, the last unit, is chosen. With
            ' a default of 2 and 3 units, index 1 is chosen too. A default of 0 gives index -1,
            ' which leaves no unit selected.
            Cmb_Units.SelectedIndex = Cmb_Units.Items.Count - 1
            Cmb_UnitRate.SelectedIndex = Cmb_UnitRate.Items.Count - 1
            Cmb_UnitCarry.SelectedIndex = Cmb_UnitCarry.Items.Count - 1
            Cmb_UnitZakat.SelectedIndex = Cmb_UnitZakat.Items.Count - 1
        ElseIf SourceForm.UnitLevel_Default <= Cmb_Units.Items.Count Then
            Cmb_Units.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_UnitRate.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_UnitCarry.SelectedIndex = SourceForm.UnitLevel_Default - 1
            Cmb_UnitZakat.SelectedIndex = SourceForm.UnitLevel_Default - 1
        End If
        ' Runs after the rate unit is set, so Item_Detail gets that unit. Setting the rate unit's
        ' index may already have run this once through its change handler.
        Get_ItemRates()
    End Sub

    ''' <summary>
    ''' Rate, cost, weight and taxes of the picked item in the chosen rate unit (every value is
    ''' multiplied by that unit's factor).
    ''' </summary>
    Private Sub Get_ItemRates()
        ' The detail is asked for by item id with no barcode, serial or attributes, passing the
        ' chosen rate unit.
        Dim ItemDetail As Frm_SaleTaxInvoice3.iDetail = SourceForm.Item_Detail(SourceForm, SourceForm.Item_VoucherTypeId, MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "", MyConvertToDecimal(SlcMultiCombo_Item.MyId), "", "01/01/1901", "", "", "", "", CInt(SourceForm.Cmb_Company.SelectedValue), CInt(SourceForm.Cmb_FiscalYear.SelectedValue), MyConvertToDecimal(Cmb_UnitRate.SelectedValue), 0)
        Dim UnitFactor As Decimal = MyConvertToDecimal(ItemDetail.UnitRateEqualTo)
        ' A factor of 0 is treated as 1 so the values are not zeroed. For example, a unit of 12
        ' with retail 10 gives a maximum rate of 120.
        If UnitFactor = 0 Then UnitFactor = 1
        ' Overwrites the factor the rate unit's change handler took from func_itemMultiplier with
        ' the one Item_Detail returned.
        UnitRateEqualTo = UnitFactor
        Txt_Weight.Text = MyConvertToCurrency_X(MyConvertToDecimal(ItemDetail.Weight) * UnitFactor, SourceForm.Decimals)
        ' Concatenating with "" turns a Nothing barcode into an empty string.
        Txt_Barcode.Text = "" & ItemDetail.barcode
        Txt_CostRateC.Text = MyConvertToDecimal(ItemDetail.Current_Cost) * UnitFactor
        Txt_MinRateC.Text = MyConvertToDecimal(ItemDetail.MinSelling_price) * UnitFactor
        Txt_RateMax.Text = MyConvertToCurrency_X(MyConvertToDecimal(ItemDetail.retail_price) * UnitFactor, SourceForm.Decimals)
        Txt_Rate.Text = MyConvertToCurrency_X(MyConvertToDecimal(ItemDetail.discounted_price) * UnitFactor, SourceForm.Decimals)
        ' Only the percentage tax methods take the item's tax percentages.
        If MyConvertToDecimal(ItemDetail.TaxMethod_Id) = 0 Or MyConvertToDecimal(ItemDetail.TaxMethod_Id) = 3 Or MyConvertToDecimal(ItemDetail.TaxMethod_Id) = 4 Then
            Txt_TaxPercent.Text = MyConvertToDecimal(ItemDetail.TaxPercent)
            Txt_Tax2Percent.Text = MyConvertToDecimal(ItemDetail.Tax2Percent)
        End If
        ' Allowance percentages are looked up after the rates, using the same item and customer.
        calc_to_dd_sd()
    End Sub

    ''' <summary>
    ''' Empties the four unit lists through a query on item id 0 and zeroes the item's rate, cost,
    ''' carry, zakat and allowance percentages.
    ''' </summary>
    Private Sub item_notselected()
        FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")
        FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                              " where items_unit.item_id=0", "")


        FillComboBox(Cmb_UnitCarry, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")
        FillComboBox(Cmb_UnitZakat, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", _
                             " where items_unit.item_id=0", "")


        Txt_Rate.Text = 0
        Txt_Barcode.Text = ""
        Txt_Weight.Text = 0
        Txt_RateMax.Text = 0

        Txt_CostRateC.Text = 0
        Txt_MinRateC.Text = 0
        Txt_BalQtyC.Text = 0


        Txt_Carry.Text = 0
        Txt_Zakat.Text = 0
        TO_Percent = 0
        DistDisc_Percent = 0
        SoleDisc_Percent = 0
    End Sub

    Private Sub Cal_RateTaxtotal()
        Calc_LineTotal()
    End Sub

    ''' <summary>How many of the item's smallest unit the chosen quantity unit holds.</summary>
    Private Sub Cmb_Unit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Units.SelectedIndexChanged
        ' For example, a carton unit holding 12 pieces sets the factor to 12. The total is skipped
        ' when no numeric unit is selected, such as while the list is empty or being filled.
        UnitQtyEqualTo = UnitMultiplier(Cmb_Units.SelectedValue)
        If IsNumeric(Cmb_Units.SelectedValue) Then Calc_LineTotal()
    End Sub

    ''' <summary>The rate unit: rate, cost and taxes are read again per that unit.</summary>
    Private Sub Cmb_UnitRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_UnitRate.SelectedIndexChanged
        UnitRateEqualTo = UnitMultiplier(Cmb_UnitRate.SelectedValue)
        ' Rates are reloaded only when an item is picked, so a unit change with no item just
        ' stores the factor.
        If IsNumeric(Cmb_UnitRate.SelectedValue) And MyConvertToDecimal(SlcMultiCombo_Item.MyId) > 0 Then Get_ItemRates()
    End Sub

    ''' <summary>
    ''' Asks the database function func_itemMultiplier for the unit's factor, using query
    ''' parameters. A non-numeric unit gives 1 without querying, and a zero result also gives 1, so
    ''' callers never multiply by 0.
    ''' </summary>
    Private Function UnitMultiplier(ByVal Unit_Id As Object) As Decimal
        If Not IsNumeric(Unit_Id) Then Return 1
        Dim cmd As New MySqlCommand("select func_itemMultiplier(@item, @unit)", Common.conn)
        cmd.Parameters.AddWithValue("@item", MyConvertToDecimal(SlcMultiCombo_Item.MyId))
        cmd.Parameters.AddWithValue("@unit", Unit_Id)
        Dim Result As Decimal = MyConvertToDecimal(cmd.ExecuteScalar())
        Return IIf(Result = 0, 1, Result)
    End Function
End Class
