' Handles the unit, serial and attribute pickers of a sale tax invoice line form, reading from
' MySQL and from SourceForm's settings. When a unit combo changes, it looks up that unit's
' multiplier (and, for the rate unit, prices, discounts and taxes through SourceForm.Item_Detail),
' stores it in a form-level field, then calls Txt_Qty_LostFocus so quantities are recomputed. When
' SourceForm enables it, Sync_Units copies a chosen unit onto the other unit combos. The serial
' dropdown first runs a stored procedure that fills a per-user temp table, then reads nonzero
' balances from it into the serial picker, and choosing a row fills quantity, expiry and
' attributes.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form
    'Common Functions Used

    Private Sub Cmb_Unit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Units.SelectedIndexChanged
        ' SelectedValue is joined straight into the SQL below, so a non-numeric value, such as
        ' when nothing is selected, ends the handler early.
        If Not IsNumeric(Cmb_Units.SelectedValue) Then Exit Sub
        ' The LEFT OUTER join keeps units without a scan code, and ifnull turns a missing code
        ' into an empty string; of these columns, only multiplier is read here.
        Dim DS As DataSet = MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Cmb_Units.SelectedValue & ") as multiplier,items_unit.weight from items " & _
        "inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & MyConvertToDecimal(SlcMultiCombo_Item.MyId) & " and items_unit.itemunit_id=" & Cmb_Units.SelectedValue, "items")
        If DS.Tables(0).Rows.Count > 0 Then
            ' Several scan codes for one unit give several rows, but multiplier depends only on
            ' item and unit ids, so the first row is enough.
            UnitQtyEqualTo = DS.Tables(0).Rows(0)("multiplier")
        Else
            ' With no matching unit row, the unit is treated as one base unit, and barcode, rate,
            ' weight and price fields are cleared.
            UnitQtyEqualTo = 1
            Txt_Barcode.Text = ""
            Txt_Rate.Text = 0
            Txt_Weight.Text = 0
            Txt_RateMax.Text = 0
            Txt_CostRateC.Text = 0
            Txt_MinRateC.Text = 0
        End If
        ' Quantity is recomputed with the new multiplier before units are synced and rates
        ' refreshed.
        Txt_Qty_LostFocus(sender, e)
        Sync_Units(Cmb_Units)
        ' Rates are reloaded only when the rate unit combo has a numeric value.
        If IsNumeric(Cmb_UnitRate.SelectedValue) Then Get_ItemRates()

    End Sub
    ''' <summary>
    ''' Works only when SourceForm.QtyRateUnitsSync_enabled is 1, and picks the source by control
    ''' Name; any other sender changes nothing.
    ''' </summary>
    Private Sub Sync_Units(ByVal sender As Object)
        If SourceForm.QtyRateUnitsSync_enabled = 1 Then
            If sender.name = "Cmb_Units" Then
                ShowComboText(Cmb_UnitRate, Cmb_Units.SelectedValue)
                ShowComboText(Cmb_DiscOnRate, Cmb_Units.SelectedValue)
                ShowComboText(Cmb_UnitZakat, Cmb_Units.SelectedValue)
                ShowComboText(Cmb_UnitCarry, Cmb_Units.SelectedValue)
            ElseIf sender.name = "Cmb_UnitRate" Then
                ShowComboText(Cmb_Units, Cmb_UnitRate.SelectedValue)
                ShowComboText(Cmb_DiscOnRate, Cmb_UnitRate.SelectedValue)
                ShowComboText(Cmb_UnitZakat, Cmb_UnitRate.SelectedValue)
                ShowComboText(Cmb_UnitCarry, Cmb_UnitRate.SelectedValue)
            End If
        End If

    End Sub
    Private Sub Cmb_UnitAgainstQty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_UnitAgainstQty.SelectedIndexChanged
        If Not IsNumeric(Cmb_UnitAgainstQty.SelectedValue) Then Exit Sub
        ' The item comes from the saletax_d row whose id is the selected job, not from the item
        ' picker; if no such row exists, UnitAgainstQtyEqualTo keeps its previous value.
        Dim DS As DataSet = MyDataSet("select item_id from saletax_d where saletaxd_id=" & MyConvertToDecimal(SlcMultiCombo_Job.MyId), "saletax_d")
        If DS.Tables(0).Rows.Count > 0 Then
            Dim DsItemDetail As DataSet = MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Cmb_UnitAgainstQty.SelectedValue & ") as multiplier,items_unit.weight from items " & _
            "inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & DS.Tables(0).Rows(0)(0) & " and items_unit.itemunit_id=" & Cmb_UnitAgainstQty.SelectedValue, "items")

            If DsItemDetail.Tables(0).Rows.Count > 0 Then
                UnitAgainstQtyEqualTo = DsItemDetail.Tables(0).Rows(0)("multiplier")
            Else
                UnitAgainstQtyEqualTo = 1
            End If
        End If

        ' The wastage box mirrors this unit, with the unit id in Tag and its name in Text.
        Txt_UnitWastage.Tag = Cmb_UnitAgainstQty.SelectedValue
        Txt_UnitWastage.Text = Cmb_UnitAgainstQty.Text

        Txt_Qty_LostFocus(sender, e)
    End Sub
    Private Sub Cmb_UnitRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_UnitRate.SelectedIndexChanged
        If Not IsNumeric(Cmb_UnitRate.SelectedValue) Then Exit Sub
        ' Passes the customer, item, company, fiscal year and rate unit; the other arguments are
        ' empty strings, a fixed date and 0.
        Dim ItemDetail = SourceForm.Item_Detail(SourceForm, SourceForm.Item_VoucherTypeId, MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "", MyConvertToDecimal(SlcMultiCombo_Item.MyId), "", CDate("01/01/1901"), "", "", "", "", SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, Cmb_UnitRate.SelectedValue, 0)
        ' Prices come per base unit and are scaled by UnitRateEqualTo; for example, a discounted
        ' price of 10 with a unit equal to 12 base units gives a rate of 120. Rate and max rate
        ' are rounded to SourceForm.Decimals, while cost and min rate are not.
        Txt_Rate.Text = MyConvertToCurrency_X(ItemDetail.discounted_price * ItemDetail.UnitRateEqualTo, SourceForm.Decimals)
        UnitRateEqualTo = ItemDetail.UnitRateEqualTo
        Txt_Barcode.Text = ItemDetail.barcode
        Txt_CostRateC.Text = ItemDetail.Current_Cost * ItemDetail.UnitRateEqualTo
        Txt_MinRateC.Text = ItemDetail.MinSelling_price * ItemDetail.UnitRateEqualTo
        Txt_RateMax.Text = MyConvertToCurrency_X(ItemDetail.retail_price * ItemDetail.UnitRateEqualTo, SourceForm.Decimals)
        Txt_Qty2.Text = ItemDetail.qty2

        ' Each LostFocus handler is called right after its text is set, so amounts that depend on
        ' quantity and discounts are recomputed in order.
        Txt_Qty_LostFocus(sender, e)
        Txt_DiscPercent.Text = ItemDetail.DiscPercent
        Txt_DiscPercent_LostFocus(Me, e)

        Txt_Disc2Percent.Text = ItemDetail.Disc2Percent
        Txt_Disc2Percent_LostFocus(Me, e)

        Txt_TaxPercent.Text = ItemDetail.taxPercent
        Txt_Tax2Percent.Text = ItemDetail.tax2Percent
        Txt_Wht1Percent.Text = ItemDetail.wht1Percent

        ' The sale rate unit follows the rate unit only when that column is shown.
        If SourceForm.SaleRate_Visible = 1 Then ShowComboText(Cmb_UnitSaleRate, Cmb_UnitRate.SelectedValue)
        Sync_Units(Cmb_UnitRate)
    End Sub
    Private Sub Txt_TradeOffer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TradeOffer.TextChanged


    End Sub
    Private Sub Cmd_ShowItemHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SlcMultiCombo_Serial_AfterSelectEvent() Handles SlcMultiCombo_Serial.AfterSelectEvent
        ' Fields are reset first so that values from an earlier serial do not remain when balance
        ' loading is off.
        Txt_Qty.Text = 0
        Dt_Expiry.Value = Today
        Cmb_Attrib2.Text = ""
        Cmb_Attrib3.Text = ""
        Cmb_Attrib4.Text = ""
        Cmb_Attrib5.Text = ""
        If SourceForm.ItemBalanceQtySerial_Load = 1 Then
            SlcMultiCombo_Serial.MyId = SlcMultiCombo_Serial.SelectedRow.Item("item_Id")
            SlcMultiCombo_Serial.MyText = SlcMultiCombo_Serial.SelectedRow.Item("Serial")
            ' Quantity becomes the serial's available balance QtyC, or 1 when that option is off.
            If SourceForm.ShowAvailableQty_AfterSelectSerial = 1 Then
                Txt_Qty.Text = MyConvertToCurrency1(SlcMultiCombo_Serial.SelectedRow.Item("QtyC"))
            Else
                Txt_Qty.Text = 1
            End If
            ' Attrib1 of the temp table row is used as the expiry date.
            Dt_Expiry.Value = SlcMultiCombo_Serial.SelectedRow.Item("Attrib1")
            Cmb_Attrib2.Text = SlcMultiCombo_Serial.SelectedRow.Item("Attrib2")
            Cmb_Attrib3.Text = SlcMultiCombo_Serial.SelectedRow.Item("Attrib3")
            Cmb_Attrib4.Text = SlcMultiCombo_Serial.SelectedRow.Item("Attrib4")
            Cmb_Attrib5.Text = SlcMultiCombo_Serial.SelectedRow.Item("Attrib5")
        End If

        ' The serial balance is read from SelectedRow whenever it is visible, even when
        ' ItemBalanceQtySerial_Load is not 1.
        If SourceForm.ItemSerialBalance_Visible = 1 Then Txt_BalQtySerial.Text = MyConvertToCurrency1(SlcMultiCombo_Serial.SelectedRow.Item("QtyC"))

    End Sub

    Private Sub SlcMultiCombo_Serial_DropDown() Handles SlcMultiCombo_Serial.Dropdown
        ' The picker is loaded only when balance loading is on; otherwise its list is left as it
        ' is.
        If SourceForm.ItemBalanceQtySerial_Load = 1 Then
            Dim MyCmd As New MySqlCommand("proc_stkTrialClosingOnly_v3", conn)
            MyCmd.CommandType = CommandType.StoredProcedure
            ' A CommandTimeout of 0 means the stock procedure can run with no time limit.
            MyCmd.CommandTimeout = 0
            Dim v_companyid = MyCmd.Parameters.Add("v_companyid", MySqlDbType.Int16)
            Dim v_fiscalyearid = MyCmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
            Dim v_LocationId = MyCmd.Parameters.Add("v_LocationId", MySqlDbType.Int64)
            Dim v_itemid = MyCmd.Parameters.Add("v_itemid", MySqlDbType.Text)
            Dim v_serial = MyCmd.Parameters.Add("v_serial", MySqlDbType.VarChar)
            Dim v_ShowZeroBalance = MyCmd.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16)
            Dim v_dt_to = MyCmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
            Dim v_InsertIntoTempTable = MyCmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
            Dim v_UserId = MyCmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
            Dim v_StocksTable_Name = MyCmd.Parameters.Add("v_StocksTable_Name", MySqlDbType.VarChar)
            Dim v_ShowValue = MyCmd.Parameters.Add("v_ShowValue", MySqlDbType.Int16)
            v_companyid.Value = SourceForm.Cmb_Company.SelectedValue
            v_fiscalyearid.Value = SourceForm.Cmb_FiscalYear.SelectedValue
            v_LocationId.Value = SlcMultiCombo_FromLocation.MyId
            v_itemid.Value = MyConvertToDecimal(SlcMultiCombo_Item.MyId)
            v_serial.Value = SlcMultiCombo_Serial.MyText
            ' Zero balances are requested here, but the query below keeps only rows where qtyC<>0.
            v_ShowZeroBalance.Value = 1
            ' Stock is computed as at the invoice date.
            v_dt_to.Value = MySqlDateTime(SourceForm.Dt_SaleTax.Value)
            ' With this flag set to 1, the procedure writes its results to tmp_stktrialclosingonly
            ' tagged with the user id, and the next query reads them from there.
            v_InsertIntoTempTable.Value = 1
            v_UserId.Value = CurrentUser_Id
            v_StocksTable_Name.Value = StocksTable_Name

            v_ShowValue.Value = 0
            MyCmd.ExecuteNonQuery()

            ' The serial filter is added only when serial text is entered, so an empty text lists
            ' every serial of the item at the chosen location.
            Dim cmd As New MySqlCommand("select item_id,serial,attrib1,attrib2,attrib3,attrib4,attrib5,qtyc from tmp_stktrialclosingonly where qtyC<>0 and user_id=@UserId and Item_id=@ItemId" & IIf(SlcMultiCombo_Serial.MyText = "", "", " and serial=@Serial") & " and locationd_id=@LocationId", conn)
            cmd.Parameters.AddWithValue("@UserId", CurrentUser_Id)
            cmd.Parameters.AddWithValue("@ItemId", SlcMultiCombo_Item.MyId)
            cmd.Parameters.AddWithValue("@Serial", SlcMultiCombo_Serial.MyText)
            cmd.Parameters.AddWithValue("@LocationId", SlcMultiCombo_FromLocation.MyId)
            Dim MyTable As DataTable = New DataTable
            Dim ada As MySqlDataAdapter = New MySqlDataAdapter
            ada.SelectCommand = cmd
            ada.Fill(MyTable)
            SlcMultiCombo_Serial.Table = MyTable
            SlcMultiCombo_Serial.DisplayMember = "item_id"
            ' Cols always starts with Item_ID and ends with qtyc; serial and attribute columns are
            ' inserted only when Serialized_Inventory and each visibility flag are 1. For example,
            ' with only serial and attrib1 visible, it becomes {Item_ID, serial, attrib1, qtyc}.
            Dim Cols() As String = {}
            Dim Cidx As Integer = 0
            ReDim Preserve Cols(Cidx)
            Cols(Cidx) = "Item_ID" : Cidx += 1
            If SourceForm.Serialized_Inventory = 1 Then

                If SourceForm.Serial_visible = 1 Then
                    ReDim Preserve Cols(Cidx)
                    Cols(Cidx) = "serial" : Cidx += 1
                End If
                If SourceForm.Attrib1_Visible = 1 Then
                    ReDim Preserve Cols(Cidx)
                    Cols(Cidx) = "attrib1" : Cidx += 1
                End If
                If SourceForm.Attrib2_Visible = 1 Then
                    ReDim Preserve Cols(Cidx)
                    Cols(Cidx) = "attrib2" : Cidx += 1
                End If
                If SourceForm.Attrib3_Visible = 1 Then
                    ReDim Preserve Cols(Cidx)
                    Cols(Cidx) = "attrib3" : Cidx += 1
                End If
                If SourceForm.Attrib4_Visible = 1 Then
                    ReDim Preserve Cols(Cidx)
                    Cols(Cidx) = "attrib4" : Cidx += 1
                End If
                If SourceForm.Attrib5_Visible = 1 Then
                    ReDim Preserve Cols(Cidx)
                    Cols(Cidx) = "attrib5" : Cidx += 1
                End If
            End If
            ReDim Preserve Cols(Cidx)
            Cols(Cidx) = "qtyc" : Cidx += 1
            SlcMultiCombo_Serial.ColumnsToDisplay = Cols
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' After the form is disposed, focus goes back to a control on SourceForm.
        Me.Dispose() : Me.MoveFocus()
    End Sub
    ''' <summary>
    ''' One handler serves attributes 2 to 5, and the last character of the control name picks the
    ''' column, so Cmb_Attrib3 queries attrib3.
    ''' </summary>
    Private Sub Cmb_Attrib_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Attrib2.DropDown, Cmb_Attrib3.DropDown, Cmb_Attrib4.DropDown, Cmb_Attrib5.DropDown
        sender.Items.Clear()
        Dim AttribConn As New MySqlConnection(myConnectionString)
        AttribConn.Open()
        Dim MyDataReader As MySqlDataReader
        ' Distinct values come from opening stock and sale tax detail rows for the current item,
        ' company and fiscal year.
        Dim MyCommand As New MySqlCommand("SELECT DISTINCT derivedtbl_1.attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & " FROM " & "(SELECT attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM items_opening UNION Select attrib" & Microsoft.VisualBasic.Right(sender.name, 1) & ",item_id FROM saletax_d) derivedtbl_1 INNER JOIN items ON derivedtbl_1.item_id = items.item_id where items.item_id= " & MyConvertToDecimal(SlcMultiCombo_Item.MyId) & " and items.companies_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue) & " and items.fiscalyear_Id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " ", conn)

        MyDataReader = MyCommand.ExecuteReader()

        While MyDataReader.Read
            sender.Items.Add(MyDataReader(0))

        End While
        MyDataReader.Close()
        AttribConn.Dispose()
        ' The list is sorted after all values are added.
        sender.Sorted = True
    End Sub
    ''' <summary>
    ''' Focus goes to the first visible target in this order: barcode entry, special discount,
    ''' amount tendered, and otherwise the invoice grid.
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
End Class
