' Looks up an item from a scanned barcode or item id and writes it into a line of the Grd_SaleTax
' grid, either by rewriting the current row or by reusing or adding a row. The routine runs in
' stages. It checks the barcode/unit pair in the database, then calls Item_Detail, fills the unit
' combos and picks a default unit. It calls Item_Detail again with the resolved unit, chooses the
' target row, and fills quantities, prices, discounts and tax for that row. It shares form-level
' state with other code: UnitRateEqualTo, UnitQtyEqualTo, LineAddedorEdited and UnitComboFilled
' are set here and read later in the same call. Calc_Amount runs last, once the row is complete.
Partial Public Class Frm_SaleTaxInvoice3
    Inherits Form

    Private Sub Fill_ItemDetail(sender As Object, barcode As String, item_id As Long, unit_id As Long,
                                Optional ByVal BarcodeScanCodeType_Id As Integer = 0)
        Dim CurrentRow As Int32
        Dim CurrentCol As Int32
        ' A Decimal set to Nothing holds 0, so these accumulators start at zero.
        Dim Disc_Amount As Decimal = Nothing
        Dim Disc_Percent As Decimal = Nothing
        Dim Disc2_Amount As Decimal = Nothing
        Dim Disc2_Percent As Decimal = Nothing
        Dim Tax_Amount As Decimal = Nothing
        Dim ds As DataSet

        ' A line-editing control can fire this routine only when the grid has a current cell; a Y
        ' of -1 means no row is current, so there is nothing to rewrite and the routine leaves.
        If (sender.name = "Tb_TxtItemsRateC" Or sender.name = "Cmb_UnitRate" Or
            sender.name = "Tb_TxtItemsQtyC" Or
            sender.name = "Cmb_Units" Or
            sender.name = "Tb_TxtItemsDiscPercent" Or
            sender.name = "Tb_TxtItemsDiscValue" Or
            sender.name = "Tb_TxtItemsDisc2Percent" Or
            sender.name = "Tb_TxtItemsDisc2Value" Or
            sender.name = "Tb_TxtItemsTaxPercent" Or
            sender.name = "Tb_TxtItemsTaxValue" Or
            sender.name = "Tb_CmbTransType") And Grd_SaleTax.CurrentCellAddress.Y < 0 Then
            Exit Sub
        Else
            '==================================================================
            If unit_id > 0 And barcode <> "" Then
                ' Backslashes and single quotes are doubled because the barcode is placed inside a
                ' quoted SQL literal.
                Dim SafeBarcode As String = barcode.Replace("\", "\\").Replace("'", "''")
                ' Scan type 1 matches the scan code exactly. Scan type 0 matches the scan code, or
                ' the item's display id when the barcode is numeric. For example, "1005" matches
                ' scancode '1005' or display_id 1005.
                ds = MyDataSet("SELECT  items.item_id  " &
                    "FROM items_unit  " &
                    "inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id  " &
                    "inner JOIN items ON items.item_id = items_unit.item_id  " &
                    "where items.fiscalyear_id=" & FiscalYear_id &
                    " and items.companies_id=" & Company_Id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ")  and " &
                    IIf(BarcodeScanCodeType_Id = 1, "items_unit_scancodes.scancode='" & SafeBarcode & "'", "") &
                    IIf(BarcodeScanCodeType_Id = 0, "(items_unit_scancodes.scancode='" & SafeBarcode & "'" & IIf(IsNumeric(barcode), " or items.display_id=" & MyConvertToDecimal(barcode), "") & ")", "") &
                    IIf(item_id = 0, "", " and (items.item_id=" & item_id & ")") & " and (items_unit.itemunit_id=" & unit_id & ")", "items")
                If ds.Tables(0).Rows.Count = 0 Then
                    unit_id = 0
                End If
            End If
            '==================================================================
            Dim rs As iDetail = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), barcode, item_id, "", CDate("01/01/1901"), "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, unit_id, BarcodeScanCodeType_Id)
            '===================================
            If rs.item_id <> Nothing Then
                ' Both combos are loaded with the item's units at the visible levels, and only
                ' when PostableItem_Visible is 0 or 1. Cmb_UnitRate mirrors Cmb_Units, so their
                ' indexes line up.
                If PostableItem_Visible = 0 Then
                    FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & rs.item_id, "")
                    FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & rs.item_id, "")
                ElseIf PostableItem_Visible = 1 Then
                    FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & rs.item_id, "")
                    FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & rs.item_id, "")
                End If
                UnitComboFilled = True
                ' With no unit resolved, the default level picks the combo index, clamped to the
                ' last entry. For example, a default of 3 with only 2 units selects index 1, and a
                ' default of 2 also selects index 1.
                If unit_id = 0 Then
                    If UnitLevel_Default > Cmb_Units.Items.Count Then
                        Cmb_Units.SelectedIndex = Cmb_Units.Items.Count - 1
                        Cmb_UnitRate.SelectedIndex = Cmb_UnitRate.Items.Count - 1
                    ElseIf UnitLevel_Default <= Cmb_Units.Items.Count Then
                        Cmb_Units.SelectedIndex = UnitLevel_Default - 1
                        Cmb_UnitRate.SelectedIndex = UnitLevel_Default - 1
                    End If
                    ' The unit chosen in the combo becomes the unit for the second lookup and for
                    ' the row-matching test below.
                    unit_id = Cmb_Units.SelectedValue
                End If
                ' The second lookup uses the resolved unit and scan type 0. Its rates, unit names
                ' and multipliers are the ones written into the row.
                rs = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), barcode, item_id, "", CDate("01/01/1901"), "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, unit_id, 0)
                '===================================
                With Grd_SaleTax
                    CurrentCol = 0
                    CurrentRow = 0
                    Dim qty As Decimal = Nothing

                    ' These controls edit the line that is already selected. The current row is
                    ' rewritten in place, the quantity comes from the quantity box, and the line
                    ' is marked as edited (2).
                    If sender.Name = "Tb_TxtItemsRateC" Or sender.Name = "Tb_TxtItemsQtyC" Or sender.Name = "Tb_TxtItemsTaxPercent" Or sender.Name = "Tb_TxtItemsTaxValue" Or
                        sender.Name = "Tb_TxtItemsDiscValue" Or sender.Name = "Tb_TxtItemsDiscPercent" Or sender.Name = "Tb_TxtItemsDisc2Value" Or sender.Name = "Tb_TxtItemsDisc2Percent" Or
                        sender.Name = "Tb_CmbTransType" Or sender.Name = "Cmb_UnitRate" Or sender.Name = "Cmb_Units" Then
                        CurrentRow = .CurrentCellAddress.Y
                        qty = MyConvertToDecimal(Tb_TxtItemsQtyC.Text)
                        LineAddedorEdited = 2
                    Else
                        ' A scan from anywhere else either merges into a matching line (1) or
                        ' always starts a new line (2).
                        Select Case ItemReScan_Action
                            Case 1 'RepeatItems
                                Dim index As Int32 = -1
                                For CurrentCol = 0 To Grd_SaleTax.Rows.Count - 1
                                    ' A row matches when it has the same item and, when a unit is
                                    ' known, the same quantity unit. A second scan of the same
                                    ' barcode in another unit therefore gets its own line.
                                    If ((.Rows(CurrentCol).Cells("Item #").Value = rs.item_id) And (IIf(unit_id = 0, True, .Rows(CurrentCol).Cells("QtyUnit_id").Value = unit_id))) Then
                                        index = CurrentCol
                                        Exit For
                                    End If
                                Next
                                If index >= 0 Then
                                    Grd_SaleTax.Rows(index).Visible = True
                                    ' The loop variable stopped at the matching index because of
                                    ' Exit For, so CurrentCol equals index here.
                                    CurrentRow = CurrentCol
                                    qty = Grd_SaleTax.Rows(index).Cells(Qty_Caption).Value
                                    ShowComboText(Cmb_Units, Grd_SaleTax.Rows(index).Cells("QtyUnit_id").Value)
                                    ' The existing row's discounts and taxes are copied into the
                                    ' entry boxes. The discount and tax steps below read those
                                    ' boxes, so the row keeps its values.
                                    Tb_TxtItemsDiscPercent.Text = Grd_SaleTax.Rows(index).Cells("Disc.%").Value
                                    Tb_TxtItemsDiscValue.Text = Grd_SaleTax.Rows(index).Cells("Disc. Value").Value
                                    Tb_TxtItemsDisc2Percent.Text = Grd_SaleTax.Rows(index).Cells("Disc2.%").Value
                                    Tb_TxtItemsDisc2Value.Text = Grd_SaleTax.Rows(index).Cells("Disc2. Value").Value
                                    Tb_TxtItemsTaxPercent.Text = Grd_SaleTax.Rows(index).Cells(Tax_Caption & " " & "%").Value
                                    Tb_TxtItemsTaxValue.Text = Grd_SaleTax.Rows(index).Cells(Tax_Caption & " " & "Value").Value
                                    LineAddedorEdited = 2
                                ElseIf index < 0 Then
                                    .Rows.Add()
                                    CurrentRow = .Rows.Count - 1
                                    ' A new line starts at quantity 0, and the increment rule
                                    ' below turns that into 1 for rules 1 and 2.
                                    qty = Nothing
                                    Tb_TxtItemsDiscPercent.Text = 0
                                    Tb_TxtItemsDiscValue.Text = 0
                                    Tb_TxtItemsDisc2Percent.Text = 0
                                    Tb_TxtItemsDisc2Value.Text = 0
                                    Tb_TxtItemsTaxPercent.Text = 0
                                    Tb_TxtItemsTaxValue.Text = 0
                                    LineAddedorEdited = 1
                                End If

                                ' Rule 0 keeps the quantity unchanged. Rule 1 adds one, so an
                                ' existing 4 becomes 5. Rule 2 sets a new line to 1 and asks for
                                ' the quantity of an existing line, prefilled with the current
                                ' quantity plus one.
                                Select Case AskOnQtyIncrement
                                    Case 0
                                    Case 1
                                        qty += 1
                                    Case 2
                                        If qty = 0 Then
                                            qty = 1
                                        Else
                                            Dim ob As New Frm_Inputbox
                                            ob.Text = "Enter New Quantity"
                                            ob.TextBox1.Text = qty + 1
                                            ob.ShowDialog()
                                            ' Whatever the dialog returns is converted to a
                                            ' decimal and becomes the line quantity.
                                            qty = MyConvertToDecimal(ob.Result)
                                            ob.Dispose()
                                        End If
                                End Select

                            Case 2 'NewLine
                                .Rows.Add()
                                CurrentRow = .Rows.Count - 1
                                qty = 1
                                Tb_TxtItemsDiscPercent.Text = 0
                                Tb_TxtItemsDiscValue.Text = 0
                                Tb_TxtItemsDisc2Percent.Text = 0
                                Tb_TxtItemsDisc2Value.Text = 0
                                Tb_TxtItemsTaxPercent.Text = 0
                                Tb_TxtItemsTaxValue.Text = 0
                                LineAddedorEdited = 1
                        End Select
                    End If
                    If LineAddedorEdited = 1 Then
                        ' New lines get a Rnd() value in the Trans # cell, a number from 0 up to
                        ' but not including 1. Edited lines keep their existing value.
                        .Rows(CurrentRow).Cells("Trans #").Value = Rnd()
                    End If
                    ' The job and order links are cleared on every fill, whether the line is new
                    ' or edited.
                    .Rows(CurrentRow).Cells("Job_SaleTaxD_id").Value = 0
                    .Rows(CurrentRow).Cells("Job").Value = ""
                    .Rows(CurrentRow).Cells("Order_SaleTaxD_id").Value = 0
                    .Rows(CurrentRow).Cells("Order").Value = ""
                    If group_visible = 1 Then
                        .Rows(CurrentRow).Cells("Group").Value = Txt_GroupTag.Text
                    End If

                    ' When the detail location column is hidden and a default location is set, the
                    ' default is read from customer_type. If it is not found, the cells get 0 and
                    ' an empty name. When the column is visible, the header selector's choice is
                    ' used instead.
                    If LocationFromDefault_Id <> 0 And FromLocationD_Visible = 0 Then
                        Dim ds1 As DataSet = MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id=" & Location_VoucherTypeId & " and CustomerType_Id=" & LocationFromDefault_Id, "customer_type")
                        If ds1.Tables(0).Rows.Count > 0 Then
                            .Rows(CurrentRow).Cells("From Location #").Value = ds1.Tables(0).Rows(0).Item("CustomerType_Id")
                            .Rows(CurrentRow).Cells(FromLocationD_Caption).Value = ds1.Tables(0).Rows(0).Item("CustomerType_Name")
                        Else
                            .Rows(CurrentRow).Cells("From Location #").Value = 0
                            .Rows(CurrentRow).Cells(FromLocationD_Caption).Value = ""
                        End If
                    ElseIf FromLocationD_Visible = 1 Then
                        .Rows(CurrentRow).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
                        .Rows(CurrentRow).Cells(FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                    End If


                    ' The destination location follows the same rule as the source location, using
                    ' the "to" default, voucher type and selector.
                    If LocationToDefault_Id <> 0 And ToLocationD_Visible = 0 Then
                        Dim ds1 As DataSet = MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id=" & LocationTo_VoucherTypeId & " and CustomerType_Id=" & LocationToDefault_Id, "customer_type")
                        If ds1.Tables(0).Rows.Count > 0 Then
                            .Rows(CurrentRow).Cells("To Location #").Value = ds1.Tables(0).Rows(0).Item("CustomerType_Id")
                            .Rows(CurrentRow).Cells(ToLocationD_Caption).Value = ds1.Tables(0).Rows(0).Item("CustomerType_Name")
                        Else
                            .Rows(CurrentRow).Cells("To Location #").Value = 0
                            .Rows(CurrentRow).Cells(ToLocationD_Caption).Value = ""
                        End If
                    ElseIf ToLocationD_Visible = 1 Then
                        .Rows(CurrentRow).Cells("To Location #").Value = SlcMultiCombo_ToLocation.MyId
                        .Rows(CurrentRow).Cells(ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
                    End If

                    .Rows(CurrentRow).Cells("Item #").Value = rs.item_id
                    .Rows(CurrentRow).Cells("Item Local #").Value = rs.ItemDisplay_Id
                    .Rows(CurrentRow).Cells(Barcode_Caption).Value = rs.barcode

                    .Rows(CurrentRow).Cells("Item / Product Name").Value = rs.item_name
                    .Rows(CurrentRow).Cells(SerialNumber_Caption).Value = ""
                    ' Attrib1 gets the 1901 placeholder date, formatted as month, day and year.
                    .Rows(CurrentRow).Cells(Attrib1_Caption).Value = Date.Parse("01/01/1901").ToString("MMM dd, yyyy")
                    .Rows(CurrentRow).Cells(Attrib2_Caption).Value = ""
                    .Rows(CurrentRow).Cells(Attrib3_Caption).Value = ""
                    .Rows(CurrentRow).Cells(Attrib4_Caption).Value = ""
                    .Rows(CurrentRow).Cells(Attrib5_Caption).Value = ""
                    .Rows(CurrentRow).Cells(Qty2_Caption).Value = 1
                    .Rows(CurrentRow).Cells(Qty3_Caption).Value = 1
                    ' UnitRateEqualTo is the multiplier from the base unit to the rate unit. Every
                    ' price and discount below is scaled by it.
                    UnitRateEqualTo = rs.UnitRateEqualTo


                    .Rows(CurrentRow).Cells(Qty_Caption).Value = qty

                    ' When the unit combo fired this routine, the user's chosen unit is kept.
                    ' Otherwise the unit from the item lookup is used.
                    .Rows(CurrentRow).Cells("QtyUnit_id").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.SelectedValue, rs.Units_id)
                    .Rows(CurrentRow).Cells(Qty_Caption & " Unit").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.Text, rs.Units_name)
                    If sender.name = "Cmb_Units" Then
                        ' A change of quantity unit asks the database for that unit's multiplier.
                        ' Otherwise the quantity multiplier equals the rate multiplier.
                        Dim ds1 As DataSet = MyDataSet("select func_itemMultiplier(" & rs.item_id & "," & Cmb_Units.SelectedValue & ")", "items")
                        If ds1.Tables(0).Rows.Count > 0 Then
                            UnitQtyEqualTo = ds1.Tables(0).Rows(0).Item(0)
                        End If
                    Else
                        UnitQtyEqualTo = UnitRateEqualTo
                    End If
                    ' The currency voucher type's default entry (defa=1) fills the currency cells.
                    ' If there is no default, those cells are left as they were.
                    ds = MyDataSet("select * from customer_type where ispostable=1 and vouchertype_id=" & CurrencyVoucherType_Id & " and defa=1", "customer_type")
                    If ds.Tables(0).Rows.Count > 0 Then
                        .Rows(CurrentRow).Cells("CurrencyRate_id").Value = ds.Tables(0).Rows(0).Item("customertype_id")
                        .Rows(CurrentRow).Cells("Curr.").Value = ds.Tables(0).Rows(0).Item("customertype_name")
                    End If
                    ' The derived counts are quantity times a multiplier. For example, a quantity
                    ' of 3 with UnitQtyEqualTo 12 gives 36 total pieces, and with a packing of 20
                    ' gives a stick count of 60.
                    .Rows(CurrentRow).Cells("Total Pcs").Value = MyConvertToCurrency(.Rows(CurrentRow).Cells(Qty_Caption).Value * UnitQtyEqualTo)
                    .Rows(CurrentRow).Cells("Stick Count").Value = MyConvertToCurrency(.Rows(CurrentRow).Cells(Qty_Caption).Value * rs.Packing)
                    .Rows(CurrentRow).Cells("Weight").Value = MyConvertToCurrency_X(.Rows(CurrentRow).Cells(Qty_Caption).Value * rs.Weight, Decimals)
                    ' Base-unit prices are scaled to the rate unit. For example, a retail price of
                    ' 10 per piece with UnitRateEqualTo 12 shows 120.
                    .Rows(CurrentRow).Cells(RetailPrice_Caption).Value = MyConvertToCurrency_X(rs.retail_price * UnitRateEqualTo, Decimals)
                    .Rows(CurrentRow).Cells("Min. Rate").Value = MyConvertToCurrency_X(rs.MinSelling_price * UnitRateEqualTo, Decimals)
                    ' For an edited line, the price already in the grid is turned back into a
                    ' per-base-unit price, so the next step restores it rather than taking the
                    ' catalogue price. For example, 120 / 12 = 10, then 10 × 12 = 120.
                    If LineAddedorEdited = 2 Then
                        rs.discounted_price = .Rows(CurrentRow).Cells(DiscPrice_Caption).Value / UnitRateEqualTo
                    End If
                    ' A typed rate is used as it stands. Otherwise the per-base-unit price is
                    ' scaled back up to the rate unit.
                    rs.discounted_price = IIf(sender.name = "Tb_TxtItemsRateC", Tb_TxtItemsRateC.Text, rs.discounted_price * UnitRateEqualTo)
                    .Rows(CurrentRow).Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(rs.discounted_price, Decimals)
                    .Rows(CurrentRow).Cells("RateUnit_id(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.SelectedValue, rs.Units_id)
                    .Rows(CurrentRow).Cells("Rate Unit" & vbCrLf & "(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.Text, rs.Units_name)
                    ' Saving is the retail price minus the discounted price, both read back from
                    ' the row. For example, 120 − 108 = 12.
                    .Rows(CurrentRow).Cells("Saving" & vbCrLf & "(C)").Value = MyConvertToCurrency_X(MyConvertToDecimal(.Rows(CurrentRow).Cells(RetailPrice_Caption).Value) - MyConvertToDecimal(.Rows(CurrentRow).Cells(DiscPrice_Caption).Value), Decimals)
                    .Rows(CurrentRow).Cells("Trade Offer").Value = 0
                    .Rows(CurrentRow).Cells("Dist. Disc.").Value = 0
                    .Rows(CurrentRow).Cells("Sole Disc.").Value = 0

                    ' The box the user typed in drives the calculation, and its partner box is
                    ' recomputed. The gross amount is the rate per base unit times the quantity in
                    ' base units. For example, a rate of 120 ÷ 12 = 10, times 2 × 12 = 240; at 5%
                    ' the discount is 12.
                    Select Case sender.name
                        Case "Tb_TxtItemsDiscPercent"
                            Disc_Amount = (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo) * MyConvertToDecimal(Tb_TxtItemsDiscPercent.Text)) / 100
                            Tb_TxtItemsDiscValue.Text = MyConvertToCurrency_X(Disc_Amount, Decimals)
                        Case "Tb_TxtItemsDisc2Percent"
                            Disc2_Amount = (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo) * MyConvertToDecimal(Tb_TxtItemsDisc2Percent.Text)) / 100
                            Tb_TxtItemsDisc2Value.Text = MyConvertToCurrency_X(Disc2_Amount, Decimals)

                        Case "Tb_TxtItemsDiscValue"
                            ' A zero discount value gives a percentage of 0, and the division
                            ' below is skipped.
                            If MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) = 0 Then
                                Disc_Percent = Nothing
                            Else

                                ' The percentage is the typed value over the gross amount. For
                                ' example, 12 / 240 × 100 = 5.
                                Disc_Percent = MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) / (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100
                            End If
                            Tb_TxtItemsDiscPercent.Text = MyConvertToCurrency(Disc_Percent)
                        Case "Tb_TxtItemsDisc2Value"
                            If MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) = 0 Then
                                Disc2_Percent = Nothing
                            Else

                                Disc2_Percent = MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) / (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100
                            End If
                            Tb_TxtItemsDisc2Percent.Text = MyConvertToCurrency(Disc2_Percent)
                    End Select
                    ' New lines start with zeroed discount cells before the entry boxes are copied
                    ' in below.
                    If LineAddedorEdited = 1 Then
                        .Rows(CurrentRow).Cells("Disc. Value").Value = 0
                        .Rows(CurrentRow).Cells("Disc.%").Value = 0
                        .Rows(CurrentRow).Cells("Disc2. Value").Value = 0
                        .Rows(CurrentRow).Cells("Disc2.%").Value = 0

                    End If
                    '=============================================================================


                    If rs.discounted_price <> 0 And Tb_TxtItemsDiscPercent.Text.Length > 0 And Tb_TxtItemsDiscValue.Text.Length > 0 Then
                        .Rows(CurrentRow).Cells("Disc.%").Value = MyConvertToCurrency(Tb_TxtItemsDiscPercent.Text)
                        .Rows(CurrentRow).Cells("Disc. Value").Value = MyConvertToCurrency_X(Tb_TxtItemsDiscValue.Text, Decimals)
                    Else
                        .Rows(CurrentRow).Cells("Disc.%").Value = 0
                        .Rows(CurrentRow).Cells("Disc. Value").Value = 0
                    End If


                    ' The second discount's partner box is recomputed from the boxes right before
                    ' the second discount cells are written. The formulas are the same as for the
                    ' first discount.
                    Select Case sender.name
                        Case "Tb_TxtItemsDisc2Percent"
                            Disc2_Amount = (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo) * MyConvertToDecimal(Tb_TxtItemsDisc2Percent.Text)) / 100
                            Tb_TxtItemsDisc2Value.Text = MyConvertToCurrency_X(Disc2_Amount, Decimals)
                        Case "Tb_TxtItemsDisc2Value"
                            If MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) = 0 Then
                                Disc2_Percent = Nothing
                            Else

                                Disc2_Percent = MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) / (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100
                            End If
                            Tb_TxtItemsDisc2Percent.Text = MyConvertToCurrency(Disc2_Percent)
                    End Select
                    If LineAddedorEdited = 1 Then


                        .Rows(CurrentRow).Cells("Disc2. Value").Value = 0
                        .Rows(CurrentRow).Cells("Disc2.%").Value = 0
                    End If
                    '=============================================================================
                    If rs.discounted_price <> 0 And Tb_TxtItemsDisc2Percent.Text.Length > 0 And Tb_TxtItemsDisc2Value.Text.Length > 0 Then
                        .Rows(CurrentRow).Cells("Disc2.%").Value = MyConvertToCurrency(Tb_TxtItemsDisc2Percent.Text)
                        .Rows(CurrentRow).Cells("Disc2. Value").Value = MyConvertToCurrency_X(Tb_TxtItemsDisc2Value.Text, Decimals)
                    Else
                        .Rows(CurrentRow).Cells("Disc2.%").Value = 0
                        .Rows(CurrentRow).Cells("Disc2. Value").Value = 0
                    End If
                    ' Tax is charged on the gross amount less both discounts. For example, (240 −
                    ' 12 − 0) × 17 / 100 = 38.76.
                    Select Case sender.name
                        Case "Tb_TxtItemsTaxPercent"
                            Tax_Amount = ((MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo) - MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * MyConvertToDecimal(Tb_TxtItemsTaxPercent.Text)) / 100
                            Tb_TxtItemsTaxValue.Text = MyConvertToCurrency_X(Tax_Amount, Decimals)
                            .Rows(CurrentRow).Cells(Tax_Caption & " " & "%").Value = MyConvertToCurrency(Tb_TxtItemsTaxPercent.Text)
                            .Rows(CurrentRow).Cells(Tax_Caption & " " & "Value").Value = MyConvertToCurrency_X(Tax_Amount, Decimals)
                        Case "Tb_TxtItemsTaxValue"
                            ' The percentage is recovered from the typed value, so 2.70 on a net
                            ' amount of 54 gives 5.
                            Dim Tax_Base As Decimal = MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo) - MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)
                            ' A zero net amount would make the division fail, so the percentage is
                            ' left at 0 instead.
                            If Tax_Base = 0 Then
                                Tax_Amount = Nothing
                            Else
                                Tax_Amount = MyConvertToDecimal(Tb_TxtItemsTaxValue.Text) / Tax_Base * 100
                            End If
                            ' Here Tax_Amount holds the recovered percentage, not an amount.
                            Tb_TxtItemsTaxPercent.Text = MyConvertToCurrency_X(Tax_Amount, Decimals)
                            .Rows(CurrentRow).Cells(Tax_Caption & " " & "%").Value = MyConvertToCurrency(Tax_Amount)
                            .Rows(CurrentRow).Cells(Tax_Caption & " " & "Value").Value = MyConvertToCurrency_X(Tb_TxtItemsTaxValue.Text, Decimals)

                        Case Else
                            ' Default tax is applied only to new lines when the tax column is
                            ' visible. Edits from any other control, and new lines with the column
                            ' hidden, go to the Else branch and have every tax cell set to 0.
                            If (LineAddedorEdited = 1 And TaxColumnVisible = 1) Then
                                Dim TaxMethod_Id = rs.TaxMethod_Id
                                Select Case TaxMethod_Id
                                    Case 0 ''Percentage of Rate
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "%").Value = rs.Tax_Multiplier
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Weight").Value = 0
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Count").Value = 0
                                        ' The tax is a percentage of the net line amount.
                                        ' rs.discounted_price is already in rate units here, so it
                                        ' is divided by UnitRateEqualTo before being multiplied by
                                        ' the quantity in base units.
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "Value").Value = MyConvertToCurrency_X(((rs.discounted_price / UnitRateEqualTo * (.Rows(CurrentRow).Cells(Qty_Caption).Value * UnitQtyEqualTo)) - MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * rs.Tax_Multiplier / 100, Decimals)
                                    Case 1 ''Weight
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "%").Value = 0
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Weight").Value = rs.Tax_Multiplier
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Count").Value = 0
                                        ' The tax is the line's weight times the per-weight rate.
                                        ' For example, a weight of 5 at 2 per unit of weight gives
                                        ' 10.
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "Value").Value = MyConvertToCurrency_X(.Rows(CurrentRow).Cells("Weight").Value * rs.Tax_Multiplier, Decimals)
                                    Case 2 ''Stick count
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "%").Value = 0
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Weight").Value = 0
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Count").Value = rs.Tax_Multiplier
                                        ' The tax is the line's stick count times the per-stick
                                        ' rate.
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "Value").Value = MyConvertToCurrency_X(.Rows(CurrentRow).Cells("Stick Count").Value * rs.Tax_Multiplier, Decimals)
                                    Case 3 ''Exclusive Method
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "%").Value = rs.Tax_Multiplier
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Weight").Value = 0
                                        .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Count").Value = 0
                                        ' Under this method the price already includes tax. For
                                        ' example, a price of 117 at 17% gives a net rate of 117 /
                                        ' 117 × 100 = 100 and a tax of 17. The rate cell is then
                                        ' overwritten with 100.
                                        Dim Rate As Decimal = MyConvertToCurrency_X(rs.discounted_price / (rs.Tax_Multiplier + 100) * 100, Decimals)
                                        .Rows(CurrentRow).Cells(Tax_Caption & " " & "Value").Value = MyConvertToCurrency_X(rs.discounted_price - Rate, Decimals)
                                        .Rows(CurrentRow).Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(Rate, Decimals)
                                End Select
                            Else
                                .Rows(CurrentRow).Cells(Tax_Caption & " " & "%").Value = 0
                                .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Weight").Value = 0
                                .Rows(CurrentRow).Cells(Tax_Caption & " / " & "Count").Value = 0
                                .Rows(CurrentRow).Cells(Tax_Caption & " " & "Value").Value = 0
                            End If

                    End Select
                    ' The second tax and the withholding tax always start at zero on this path.
                    .Rows(CurrentRow).Cells(Tax2_Caption & " " & "%").Value = 0
                    .Rows(CurrentRow).Cells(Tax2_Caption & " " & "Value").Value = 0
                    .Rows(CurrentRow).Cells(WHT1_Caption & " " & "%").Value = 0
                    .Rows(CurrentRow).Cells(WHT1_Caption & " " & "Value").Value = 0

                    .Rows(CurrentRow).Cells("Linked with").Value = 0
                    .Rows(CurrentRow).Cells("DC").Value = 0
                    .Rows(CurrentRow).Cells("S.No.").Value = 0
                    ' The edit status records whether this line is new or changed, based on the
                    ' add-or-edit choice made above.
                    If LineAddedorEdited = 1 Then
                        .Rows(CurrentRow).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                    ElseIf LineAddedorEdited = 2 Then
                        .Rows(CurrentRow).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                    End If
                    .Rows(CurrentRow).Cells("Type").Value = Tb_CmbTransType.Text
                    ' After a new line is added, the last row is selected. After an edit, the row
                    ' that was changed stays selected.
                    Select Case LineAddedorEdited
                        Case 1
                            If Grd_SaleTax.RowCount > 0 Then
                                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Grd_SaleTax.Rows.Count - 1).Cells("Item / Product Name")
                                Grd_SaleTax.Rows(Grd_SaleTax.Rows.Count - 1).Selected = True
                            End If
                        Case 2

                            If Grd_SaleTax.RowCount > 0 Then
                                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(CurrentRow).Cells("Item / Product Name")
                                Grd_SaleTax.Rows(CurrentRow).Selected = True
                            End If

                    End Select
                End With
                ' The amount recalculation runs only after every cell of the row has been written.
                Calc_Amount()
            Else
                ' Item_Detail returned no item for the barcode or id, so the grid is left
                ' unchanged.
                Beep()
                MsgBox("Not Found", MsgBoxStyle.Critical)
            End If
        End If
    End Sub
End Class
