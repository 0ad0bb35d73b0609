' Builds or updates one line of the sale tax invoice grid from an item looked up by barcode, item,
' unit, size and color. A scan either merges into a matching row or appends a new one, depending
' on ItemReScan_Action and AskOnQtyIncrement. A change in one of the line editing boxes or combos
' rewrites the current row instead. The form fields LineAddedorEdited, UnitRateEqualTo and
' UnitQtyEqualTo are set here and steer the later price, discount and tax steps, while the rate,
' quantity, discount and tax text boxes serve as inputs to those sums. Once the row is written,
' Calc_Amount and Update_net run to refresh totals.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Drawing.Printing
Imports GSMCommunication
Imports PDUConverter
Imports Newtonsoft.Json

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sender decides the mode: one of the line editing controls means the current row is edited,
    ''' anything else is handled as a scan. Its name is read late-bound, so sender must expose a
    ''' name property. A unit_id of 0 makes both unit combos reload for the item.
    ''' </summary>
    Private Sub Fill_ItemDetail_SizeColor(sender As Object, barcode As String, item_id As Integer, unit_id As Integer, Size_Id As Integer, Color_Id As Integer)
        ' Magnitude to Magnitude5 hold the discount and tax conversions. Each is recomputed only
        ' when its matching box is the sender.
        Dim Magnitude As Decimal = 0
        Dim Magnitude2 As Decimal = 0
        Dim Magnitude3 As Decimal = 0
        Dim Magnitude4 As Decimal = 0
        Dim Magnitude5 As Decimal = 0
        Dim Magnitude6 As Decimal = 0
        '------------GetItem Detail
        If sender.name = "Tb_TxtItemsRateC" Or sender.name = "Cmb_UnitRate" Or sender.name = "Tb_TxtItemsQtyC" Or sender.name = "Cmb_Units" Or sender.name = "Tb_TxtItemsDiscPercent" Or sender.name = "Tb_TxtItemsDiscValue" Or sender.name = "Tb_TxtItemsDisc2Percent" Or sender.name = "Tb_TxtItemsDisc2Value" Or sender.name = "Tb_TxtItemsTaxPercent" Or sender.name = "Tb_TxtItemsTaxValue" Or sender.name = "Tb_CmbTransType" Then
            ' An edit needs a current row to write to. With no cell selected the row address is -1
            ' and nothing is changed.
            If Grd_SaleTax.CurrentCellAddress.Y < 0 Then
                Exit Sub
            End If
        End If
        Dim myqtyunit() As String
        myqtyunit = barcode.Split("-")
        ' Looks up the item with the form's voucher type, customer, company, fiscal year and the
        ' given unit, size and color. The result carries the prices, unit multipliers, packing,
        ' weight and tax method used below.
        Dim detail As iDetail = Item_Detail_SizeColor(Me, Item_VoucherTypeId, Convert.ToInt32(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId)), barcode, item_id, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, unit_id, Size_Id, Color_Id)
        ' item_id is an Integer, so comparing it with Nothing means a nonzero id. A zero id falls
        ' through to the Not Found message at the end.
        If detail.item_id <> Nothing Then
            With Grd_SaleTax
                Dim i As Integer = 0
                Dim j As Integer = 0
                Dim Qty As Decimal = 0
                Dim KeepUnit As Boolean = False
                ' These are the same controls as in the guard above. An edit always writes to the
                ' current row, takes the quantity typed in the quantity box and marks the line as
                ' edited.
                If sender.name = "Tb_TxtItemsRateC" Or sender.name = "Tb_TxtItemsQtyC" Or sender.name = "Tb_TxtItemsTaxPercent" Or sender.name = "Tb_TxtItemsTaxValue" Or sender.name = "Tb_TxtItemsDiscValue" Or sender.name = "Tb_TxtItemsDiscPercent" Or sender.name = "Tb_TxtItemsDisc2Value" Or sender.name = "Tb_TxtItemsDisc2Percent" Or sender.name = "Tb_CmbTransType" Or sender.name = "Cmb_UnitRate" Or sender.name = "Cmb_Units" Then
                    j = .CurrentCellAddress.Y
                    Qty = Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text)
                    LineAddedorEdited = 2
                Else
                    ' For scans, 1 merges with a matching row and 2 always appends a row. Any
                    ' other value leaves j and Qty at 0.
                    Select Case ItemReScan_Action
                        Case 1
                            'Search Into Grid if Item already Exist 
                            Dim flag As Integer = -1
                            ' A row matches on item id, and on size and color only when the
                            ' looked-up item has them. A detail size or color of 0 accepts any
                            ' row, so the first row of that item wins.
                            For i = 0 To (.Rows.Count - 1)
                                If .Rows(i).Cells("Item #").Value = detail.item_id And IIf(detail.Size_Id = 0, True, .Rows(i).Cells("size_id").Value = detail.Size_Id) And IIf(detail.Color_Id = 0, True, .Rows(i).Cells("color_id").Value = detail.Color_Id) Then
                                    flag = i
                                    Exit For
                                End If
                            Next
                            ' On a match, the row's quantity, unit, both discounts and tax are
                            ' loaded into the boxes so the sums below keep them. KeepUnit stops
                            ' the unit from being reset to the item default.
                            If flag >= 0 Then
                                .Rows(flag).Visible = True
                                ' Exit For leaves i equal to flag, so j points at the matched row.
                                j = i
                                Qty = .Rows(flag).Cells(Qty_Caption).Value
                                ShowComboText(Cmb_Units, .Rows(flag).Cells("QtyUnit_id").Value)
                                KeepUnit = True

                                Tb_TxtItemsDiscPercent.Text = .Rows(flag).Cells("Disc.%").Value
                                Tb_TxtItemsDiscValue.Text = .Rows(flag).Cells("Disc. Value").Value
                                Tb_TxtItemsDisc2Percent.Text = .Rows(flag).Cells("Disc2.%").Value
                                Tb_TxtItemsDisc2Value.Text = .Rows(flag).Cells("Disc2. Value").Value

                                Tb_TxtItemsTaxPercent.Text = .Rows(flag).Cells(Tax_Caption & " %").Value
                                Tb_TxtItemsTaxValue.Text = .Rows(flag).Cells(Tax_Caption & " Value").Value
                                LineAddedorEdited = 2
                            ElseIf flag < 0 Then
                                ' For a new row the boxes are zeroed, so discounts and tax typed
                                ' for an earlier line are not carried into this one.
                                .Rows.Add()
                                j = .Rows.Count - 1
                                Qty = 0
                                Tb_TxtItemsDiscPercent.Text = 0 'For Preventing It to not Calculate Previous values from top of the page 
                                Tb_TxtItemsDiscValue.Text = 0
                                Tb_TxtItemsDisc2Percent.Text = 0
                                Tb_TxtItemsDisc2Value.Text = 0
                                Tb_TxtItemsTaxPercent.Text = 0
                                Tb_TxtItemsTaxValue.Text = 0
                                LineAddedorEdited = 1
                            End If
                            ' Sets how the quantity grows on a scan. 0 leaves it unchanged, so a
                            ' new row stays at 0, and 1 adds one. 2 sets 1 on a new row and
                            ' otherwise asks for the quantity, offering the current value plus
                            ' one: a row at 3 suggests 4.
                            Select Case AskOnQtyIncrement
                                Case 0
                                Case 1
                                    Qty = Qty + 1
                                Case 2
                                    If Qty = 0 Then
                                        Qty = 1
                                    Else
                                        Dim f As New Frm_Inputbox
                                        f.Text = "Enter New Quantity"
                                        f.TextBox1.Text = Qty + 1
                                        f.ShowDialog()
                                        Qty = Common.MyConvertToDecimal(f.Result)
                                        f.Dispose()
                                    End If
                            End Select
                        ' Every scan gets its own row with quantity 1, even when the item is
                        ' already on the invoice.
                        Case 2
                            .Rows.Add()
                            j = .Rows.Count - 1
                            Qty = 1
                            Tb_TxtItemsDiscPercent.Text = 0
                            Tb_TxtItemsDiscValue.Text = 0
                            Tb_TxtItemsDisc2Percent.Text = 0
                            Tb_TxtItemsDisc2Value.Text = 0
                            Tb_TxtItemsTaxPercent.Text = 0
                            Tb_TxtItemsTaxValue.Text = 0
                            LineAddedorEdited = 1
                    End Select
                End If

                '----------Giving Unique IDs
                If LineAddedorEdited = 1 Then 'Item Is Added
                    ' Rnd gives a value in [0, 1) that marks the new row. An edited row keeps the
                    ' value it already has.
                    .Rows(j).Cells("Trans #").Value = Rnd()

                ElseIf LineAddedorEdited = 2 Then 'Item is Edited
                    'No Need for Unique ID as it is already assigned
                End If


                ' Links to job and order lines are cleared on every fill, edits included.
                .Rows(j).Cells("Job_SaleTaxD_id").Value = 0
                .Rows(j).Cells("Job").Value = ""
                .Rows(j).Cells("Order_SaleTaxD_id").Value = 0
                .Rows(j).Cells("Order").Value = ""
                ' For the from location, a set default with a hidden detail column reads the
                ' default's name from customer_type. If that is not a postable row of the location
                ' voucher type, the cells get 0 and empty. A visible column copies the header
                ' combo's choice instead. Otherwise the cells are left as they are.
                If LocationFromDefault_Id <> 0 And FromLocationD_Visible = 0 Then
                    Dim ds As DataSet = MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id=" & Location_VoucherTypeId & " and CustomerType_Id=" & LocationFromDefault_Id, "customer_type")
                    If ds.Tables(0).Rows.Count > 0 Then
                        .Rows(j).Cells("From Location #").Value = ds.Tables(0).Rows(0).Item("CustomerType_Id")
                        .Rows(j).Cells(FromLocationD_Caption).Value = ds.Tables(0).Rows(0).Item("CustomerType_Name")
                    Else
                        .Rows(j).Cells("From Location #").Value = 0
                        .Rows(j).Cells(FromLocationD_Caption).Value = ""
                    End If
                ElseIf FromLocationD_Visible = 1 Then
                    .Rows(j).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
                    .Rows(j).Cells(FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                End If
                ' The to location only uses the default lookup. When the detail column is visible,
                ' the row's to location cells are not touched here.
                If LocationToDefault_Id <> 0 And ToLocationD_Visible = 0 Then
                    Dim ds As DataSet = MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id=" & LocationTo_VoucherTypeId & " and CustomerType_Id=" & LocationToDefault_Id, "customer_type")
                    If ds.Tables(0).Rows.Count > 0 Then
                        .Rows(j).Cells("To Location #").Value = ds.Tables(0).Rows(0).Item("CustomerType_Id")
                        .Rows(j).Cells(ToLocationD_Caption).Value = ds.Tables(0).Rows(0).Item("CustomerType_Name")
                    Else
                        .Rows(j).Cells("To Location #").Value = 0
                        .Rows(j).Cells(ToLocationD_Caption).Value = ""
                    End If
                End If

                ' Item identity, size and color always come from the lookup, so an edit refreshes
                ' them too.
                .Rows(j).Cells("Item #").Value = detail.item_id
                .Rows(j).Cells("Item Local #").Value = detail.ItemDisplay_Id
                .Rows(j).Cells(Barcode_Caption).Value = detail.barcode

                .Rows(j).Cells("Item / Product Name").Value = detail.item_name
                .Rows(j).Cells("Color_id").Value = detail.Color_Id
                .Rows(j).Cells("Color").Value = detail.Color_Name
                .Rows(j).Cells("Size_id").Value = detail.Size_Id
                .Rows(j).Cells("Size").Value = detail.Size_Name


                ' Serial number and attributes are reset on every fill. The first attribute holds
                ' a fixed early date formatted as MMM dd, yyyy.
                .Rows(j).Cells(SerialNumber_Caption).Value = ""
                .Rows(j).Cells(Attrib1_Caption).Value = Date.Parse("01/01/1901").ToString("MMM dd, yyyy")
                .Rows(j).Cells(Attrib2_Caption).Value = ""
                .Rows(j).Cells(Attrib3_Caption).Value = ""
                .Rows(j).Cells(Attrib4_Caption).Value = ""
                .Rows(j).Cells(Attrib5_Caption).Value = ""

                ' The second and third quantities are reset to 1 each time.
                .Rows(j).Cells(Qty2_Caption).Value = 1
                .Rows(j).Cells(Qty3_Caption).Value = 1
                ' With no unit given, both unit combos are reloaded with those of the item's units
                ' whose level is in VisibleLevels.
                If unit_id = 0 Then
                    If PostableItem_Visible = 0 Then 'Self Item
                        Common.FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & detail.item_id, "")
                        Common.FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & detail.item_id, "")
                    ElseIf PostableItem_Visible = 1 Then
                        Common.FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & detail.item_id, "")
                        Common.FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & detail.item_id, "")
                    End If
                End If
                ' UnitRateEqualTo converts between the item's base price and the rate unit. Every
                ' price, discount and tax sum below divides or multiplies by it.
                UnitRateEqualTo = detail.UnitRateEqualTo
                .Rows(j).Cells(Qty_Caption).Value = Qty
                '----------Sending Proper id of Qty Unit to Grid
                .Rows(j).Cells("QtyUnit_id").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.SelectedValue, IIf(KeepUnit, .Rows(j).Cells("QtyUnit_id").Value, detail.Units_id))
                .Rows(j).Cells(Qty_Caption & " Unit").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.Text, IIf(KeepUnit, .Rows(j).Cells(Qty_Caption & " Unit").Value, detail.Units_name))
                '----------------
                If sender.name = "Cmb_Units" Or KeepUnit Then
                    ' The multiplier of the chosen (or, on a merged rescan, the kept) quantity unit
                    ' comes from the database. With no row returned, UnitQtyEqualTo keeps its
                    ' previous value.
                    Dim ds As DataSet = MyDataSet("select func_itemMultiplier(" & detail.item_id & "," & .Rows(j).Cells("QtyUnit_id").Value & ")", "items")
                    If ds.Tables(0).Rows.Count > 0 Then
                        UnitQtyEqualTo = ds.Tables(0).Rows(0).Item(0)
                    End If
                Else
                    ' Without an explicit quantity unit, the quantity multiplier is taken from the
                    ' rate unit, so both multipliers match.
                    UnitQtyEqualTo = UnitRateEqualTo
                End If
                '-----------
                Dim ds1 As DataSet = Common.MyDataSet("select * from customer_type where ispostable=1 and vouchertype_id=" & CurrencyVoucherType_Id & " and defa=1", "customer_type")
                If ds1.Tables(0).Rows.Count > 0 Then
                    .Rows(j).Cells("CurrencyRate_id").Value = ds1.Tables(0).Rows(0).Item("customertype_id")
                    .Rows(j).Cells("Curr.").Value = ds1.Tables(0).Rows(0).Item("customertype_name")
                End If
                ' Counts are derived from the row quantity: pieces through the quantity unit
                ' multiplier, sticks through packing and weight through the item weight. Quantity
                ' 2 with UnitQtyEqualTo 12 gives 24 pieces.
                .Rows(j).Cells("Total Pcs").Value = MyConvertToCurrency(.Rows(j).Cells(Qty_Caption).Value * UnitQtyEqualTo)
                .Rows(j).Cells("Stick Count").Value = MyConvertToCurrency(.Rows(j).Cells(Qty_Caption).Value * detail.Packing)
                .Rows(j).Cells("Weight").Value = MyConvertToCurrency(.Rows(j).Cells(Qty_Caption).Value * detail.Weight)
                ' Retail and minimum prices come per base unit and are scaled to the rate unit: 10
                ' * 12 = 120.
                .Rows(j).Cells(RetailPrice_Caption).Value = MyConvertToCurrency_X(detail.retail_price * UnitRateEqualTo, Decimals)
                .Rows(j).Cells("Min. Rate").Value = MyConvertToCurrency_X(detail.MinSelling_price * UnitRateEqualTo, Decimals)
                ' On an edit, the row's rate is first turned back to a base price: 108 with
                ' UnitRateEqualTo 12 gives 9, and the next line multiplies by 12 again to 108.
                ' When the rate box is the sender, its text replaces the price as typed.
                If LineAddedorEdited = 2 Then
                    detail.discounted_price = .Rows(j).Cells(DiscPrice_Caption).Value / UnitRateEqualTo
                End If
                detail.discounted_price = IIf(sender.name = "Tb_TxtItemsRateC", Tb_TxtItemsRateC.Text, detail.discounted_price * UnitRateEqualTo)
                .Rows(j).Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(detail.discounted_price, Decimals)
                ' The rate unit is the Cmb_UnitRate choice when that combo is the sender,
                ' otherwise the item's default unit, on edits as well.
                .Rows(j).Cells("RateUnit_id(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.SelectedValue, detail.Units_id)
                .Rows(j).Cells("Rate Unit" & vbCrLf & "(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.Text, detail.Units_name)
                ' Saving is the base-unit price difference times the pieces, e.g. (10 -
                ' 108/12) * 2 * 12 = 24.
                .Rows(j).Cells("Saving" & vbCrLf & "(C)").Value = MyConvertToCurrency_X((detail.retail_price - (detail.discounted_price / UnitRateEqualTo)) * Qty * UnitQtyEqualTo, Decimals)
                ' Trade offer, distributor and sole discounts are zeroed on every fill.
                .Rows(j).Cells("Trade Offer").Value = 0
                .Rows(j).Cells("Dist. Disc.").Value = 0
                .Rows(j).Cells("Sole Disc.").Value = 0


                ' The first discount is converted only for its own box, from the rate and quantity
                ' in the boxes. Gross is rate / UnitRateEqualTo * quantity * UnitQtyEqualTo. Rate
                ' 120, both multipliers 12 and quantity 2 give 10 * 24 = 240, so 5% makes 12, and
                ' a value of 12 gives back 5%.
                Select Case sender.name
                    Case "Tb_TxtItemsDiscPercent"
                        Magnitude = (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo) * MyConvertToDecimal(Tb_TxtItemsDiscPercent.Text)) / 100
                        Tb_TxtItemsDiscValue.Text = MyConvertToCurrency_X(Magnitude, Decimals)
                    Case "Tb_TxtItemsDiscValue"
                        ' A zero value gives 0% directly, without dividing.
                        If MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) = 0 Then
                            Magnitude = 0
                        Else
                            Magnitude = ((MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) / (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo))) * 100)
                        End If
                        Tb_TxtItemsDiscPercent.Text = MyConvertToCurrency(Magnitude)
                End Select
                If LineAddedorEdited = 1 Then
                    .Rows(j).Cells("Disc. Value").Value = 0
                    .Rows(j).Cells("Disc.%").Value = 0
                End If
                ' The row takes the box discounts only when the item price is nonzero and both
                ' boxes hold text. Otherwise both discount cells are 0, so the zeroing for new
                ' lines just above is always followed by this choice.
                If detail.discounted_price <> 0 And Tb_TxtItemsDiscPercent.Text.Length > 0 And Tb_TxtItemsDiscValue.Text.Length > 0 Then
                    .Rows(j).Cells("Disc.%").Value = MyConvertToCurrency(Tb_TxtItemsDiscPercent.Text)
                    .Rows(j).Cells("Disc. Value").Value = MyConvertToCurrency_X(Tb_TxtItemsDiscValue.Text, Decimals)
                Else
                    .Rows(j).Cells("Disc.%").Value = 0
                    .Rows(j).Cells("Disc. Value").Value = 0
                End If

                ' The second discount works like the first, on the same gross, without subtracting
                ' the first discount.
                Select Case sender.name
                    Case "Tb_TxtItemsDisc2Percent"
                        Magnitude2 = (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo) * MyConvertToDecimal(Tb_TxtItemsDisc2Percent.Text)) / 100
                        Tb_TxtItemsDisc2Value.Text = MyConvertToCurrency_X(Magnitude2, Decimals)
                    Case "Tb_TxtItemsDisc2Value"
                        If MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) = 0 Then
                            Magnitude2 = 0
                        Else
                            Magnitude2 = (MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) / (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100)
                        End If
                        Tb_TxtItemsDisc2Percent.Text = MyConvertToCurrency(Magnitude2)
                End Select
                If LineAddedorEdited = 1 Then
                    .Rows(j).Cells("Disc2. Value").Value = 0
                    .Rows(j).Cells("Disc2.%").Value = 0
                End If
                ' The second discount uses the same rule as the first for copying the boxes into
                ' the row.
                If detail.discounted_price <> 0 And Tb_TxtItemsDisc2Percent.Text.Length > 0 And Tb_TxtItemsDisc2Value.Text.Length > 0 Then
                    .Rows(j).Cells("Disc2.%").Value = MyConvertToCurrency(Tb_TxtItemsDisc2Percent.Text)
                    .Rows(j).Cells("Disc2. Value").Value = MyConvertToCurrency_X(Tb_TxtItemsDisc2Value.Text, Decimals)
                Else
                    .Rows(j).Cells("Disc2.%").Value = 0
                    .Rows(j).Cells("Disc2. Value").Value = 0
                End If

                Select Case sender.name
                    ' Gross 240 less a first discount of 12 leaves 228, and 17% of that gives
                    ' 38.76.
                    Case "Tb_TxtItemsTaxPercent"
                        ' Tax percent to value on the net after both discounts, as the tax method
                        ' below. The result goes to the boxes and to the row.
                        Magnitude3 = (((MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) - MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * MyConvertToDecimal(Tb_TxtItemsTaxPercent.Text)) / 100
                        Tb_TxtItemsTaxValue.Text = MyConvertToCurrency_X(Magnitude3, Decimals)
                        .Rows(j).Cells(Tax_Caption & " %").Value = MyConvertToCurrency(Tb_TxtItemsTaxPercent.Text)
                        .Rows(j).Cells(Tax_Caption & " Value").Value = MyConvertToCurrency_X(Magnitude3, Decimals)
                    Case "Tb_TxtItemsTaxValue"
                        ' In reverse, the tax percent is the typed value over the net after both
                        ' discounts: 38.76 on 228 gives 17. A net of 0 gives 0% instead of
                        ' dividing.
                        Magnitude5 = (MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo * (MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) - MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)
                        If Magnitude5 = 0 Then
                            Magnitude4 = 0
                        Else
                            Magnitude4 = (MyConvertToDecimal(Tb_TxtItemsTaxValue.Text) / Magnitude5) * 100
                        End If
                        Tb_TxtItemsTaxPercent.Text = MyConvertToCurrency(Magnitude4)
                        .Rows(j).Cells(Tax_Caption & " %").Value = MyConvertToCurrency(Magnitude4)
                        .Rows(j).Cells(Tax_Caption & " Value").Value = MyConvertToCurrency_X(Tb_TxtItemsTaxValue.Text, Decimals)
                End Select
                ' New lines take tax from the item's tax method, with Tax_Multiplier as the rate
                ' and the other two tax columns zeroed. Method 0 is a percent of the net after the
                ' box discounts, using the row quantity and looked-up price. Method 1 charges per
                ' unit of weight and method 2 per stick. Edited lines keep their tax cells unless
                ' a tax box is the sender.
                If LineAddedorEdited = 1 Then
                    Select Case detail.TaxMethod_Id
                        Case 0 'Percentage wise
                            .Rows(j).Cells(Tax_Caption & " %").Value = detail.Tax_Multiplier
                            .Rows(j).Cells(Tax_Caption & " / Weight").Value = 0
                            .Rows(j).Cells(Tax_Caption & " / Count").Value = 0
                            ' Price 108, UnitRateEqualTo 12, quantity 2, UnitQtyEqualTo 12, no
                            ' discounts and a multiplier of 17 give 9 * 24 = 216 and a tax of
                            ' 36.72.
                            .Rows(j).Cells(Tax_Caption & " Value").Value = MyConvertToCurrency_X((((detail.discounted_price / UnitRateEqualTo * (.Rows(j).Cells(Qty_Caption).Value * UnitQtyEqualTo)) - MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * detail.Tax_Multiplier) / 100, Decimals)
                        Case 1
                            .Rows(j).Cells(Tax_Caption & " %").Value = 0
                            .Rows(j).Cells(Tax_Caption & " / Weight").Value = detail.Tax_Multiplier
                            .Rows(j).Cells(Tax_Caption & " / Count").Value = 0
                            .Rows(j).Cells(Tax_Caption & " Value").Value = MyConvertToCurrency_X(.Rows(j).Cells("Weight").Value * detail.Tax_Multiplier, Decimals)
                        Case 2
                            .Rows(j).Cells(Tax_Caption & " %").Value = 0
                            .Rows(j).Cells(Tax_Caption & " / Weight").Value = 0
                            .Rows(j).Cells(Tax_Caption & " / Count").Value = detail.Tax_Multiplier
                            .Rows(j).Cells(Tax_Caption & " Value").Value = MyConvertToCurrency_X(.Rows(j).Cells("Stick Count").Value * detail.Tax_Multiplier, Decimals)
                    End Select
                End If

                ' Second tax and withholding tax are reset to 0 on every fill.
                .Rows(j).Cells(Tax2_Caption & " %").Value = 0
                .Rows(j).Cells(Tax2_Caption & " Value").Value = 0
                .Rows(j).Cells(WHT1_Caption & " %").Value = 0
                .Rows(j).Cells(WHT1_Caption & " Value").Value = 0

                .Rows(j).Cells("Linked with").Value = 0
                .Rows(j).Cells("DC").Value = 0
                .Rows(j).Cells("S.No.").Value = 0
                ' Edit_Status records, from LineAddedorEdited, whether the line was inserted or
                ' edited.
                If LineAddedorEdited = 1 Then
                    .Rows(j).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                ElseIf LineAddedorEdited = 2 Then
                    .Rows(j).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                End If
                ' Type is copied from the transaction type combo each time.
                .Rows(j).Cells("Type").Value = Tb_CmbTransType.Text
                ' A new row is always the last one, so selecting the last row selects j. An edited
                ' row is selected directly.
                Select Case LineAddedorEdited
                    Case 1
                        If Grd_SaleTax.RowCount > 0 Then
                            Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Grd_SaleTax.Rows.Count - 1).Cells("Item / Product Name")
                            Grd_SaleTax.Rows(Grd_SaleTax.Rows.Count - 1).Selected = True
                        End If
                    Case 2
                        If Grd_SaleTax.RowCount > 0 Then
                            Grd_SaleTax.CurrentCell = .Rows(j).Cells("Item / Product Name")
                            .Rows(j).Selected = True
                        End If
                End Select
            End With
            ' Totals are recomputed only after the row is fully written, so they see its final
            ' quantity, discounts and tax.
            Calc_Amount()
            Update_net()
        Else
            ' No item was found for the given barcode or id, and the grid has not been changed.
            Beep()
            MsgBox("Not Found", MsgBoxStyle.Critical)
        End If
    End Sub

End Class
