' Builds or updates one line of the Grd_SaleTax grid from an item found by barcode or id, either
' when a scan or pick adds an item or when one of the line editor controls changes. Control runs
' through an optional check of the barcode against the unit, a first Item_Detail lookup that
' resolves the item and its unit, a refill of the two unit combos, and a second Item_Detail lookup
' priced for the resolved unit. It then chooses the target row and writes identity, quantity,
' price, discount and tax cells in that order, ending with Calc_Amount. The form fields
' UnitRateEqualTo and UnitQtyEqualTo, set midway, scale base prices and quantities for every later
' sum. LineAddedorEdited (1 for a new line, 2 for an edit) decides which cells are reset and which
' keep their values. The editor text boxes serve as both input and output: each percent and value
' pair is kept in step there before being copied into the grid.
Imports BarcodeLib
Imports ThoughtWorks.QRCode.Codec
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sender is read only for its name. The names tested below mark an edit of the current row,
    ''' and any other sender counts as a scan or pick. unit_id may be 0, which lets the item's
    ''' default unit level decide. BarcodeScanCodeType_Id sets how the barcode is matched: with 1 it
    ''' must equal a scan code, and with 0 it may also match the item's display id when numeric.
    ''' </summary>
    Private Sub Fill_ItemDetail(ByVal sender As Object, ByVal barcode As String, ByVal item_id As Long, ByVal unit_id As Long, Optional ByVal BarcodeScanCodeType_Id As Integer = 0)
        Dim UnitRate_Disc As Decimal = 0
        Dim UnitRate_Disc2 As Decimal = 0
        Dim UnitRate_DiscValue As Decimal = 0
        Dim UnitRate_Disc2Value As Decimal = 0
        Dim Rate_TaxPercent As Decimal = 0
        Dim Rate_TaxValue As Decimal = 0
        Dim Rate_Tax2Percent As Object
        Dim Rate_Tax2Value As Object
        Dim UnitRate_Disc2Calc As Object
        Dim itm As iDetail
        Dim ds As DataSet
        Dim ds2 As Object
        Dim x As DataGridView
        Dim order_row_index As Integer
        Dim Inpt As Frm_Inputbox
        ' CurrentCellAddress is (-1, -1) when the grid has no current cell, so Y < 0 means there
        ' is no row to edit.
        Dim Temp_Current As Point = Grd_SaleTax.CurrentCellAddress

        ' An edit control firing with no current row has nothing to change, so the method stops
        ' before any lookup. Scans and picks pass this guard even on an empty grid.
        If (sender.name = "Tb_TxtItemsMRP" _
         Or sender.name = "Tb_TxtItemsSaving" _
         Or sender.name = "Tb_TxtItemsRateC" _
         Or sender.name = "Cmb_UnitRate" _
         Or sender.name = "Tb_TxtItemsQtyC" _
         Or sender.name = "Cmb_Units" _
         Or sender.name = "Tb_TxtItemsDiscPercent" _
         Or sender.name = "Tb_TxtItemsDiscValue" _
         Or sender.name = "Tb_TxtItemsDisc2Percent" _
         Or sender.name = "Tb_TxtItemsDisc2Value" _
         Or sender.name = "Tb_TxtItemsTaxPercent" _
         Or sender.name = "Tb_TxtItemsTaxValue" _
         Or sender.name = "Tb_TxtItemsTax2Percent" _
         Or sender.name = "Tb_CmbTransType" _
         Or sender.name = "Tb_TxtItemsTax2Value") _
     And
     Temp_Current.Y < 0 Then
            Exit Sub
        End If
        If unit_id > 0 And barcode <> "" Then
            ' Doubling backslashes and single quotes keeps the barcode inside the quoted literal
            ' of the SQL built below.
            Dim SafeBarcode As String = barcode.Replace("\", "\\").Replace("'", "''")
            ' This checks that the barcode really belongs to the requested unit of an item in the
            ' current fiscal year, company and item voucher types. With type 0 and barcode "123",
            ' a row matches on scancode '123' or on display_id 123. With item_id 0, the item
            ' filter is left out.
            ds = Common.MyDataSet("SELECT " _
                     & " items.item_id " _
                     & " FROM items_unit " _
                     & " inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id " _
                     & " inner JOIN items ON items.item_id = items_unit.item_id " _
                      & " where items.fiscalyear_id=" & Common.FiscalYear_id _
                     & " and items.companies_id=" & Common.Company_Id _
                     & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " _
                     & " and " & IIf(BarcodeScanCodeType_Id = 1, "items_unit_scancodes.scancode='" & SafeBarcode & "'", "") _
                     & IIf(BarcodeScanCodeType_Id = 0, "(items_unit_scancodes.scancode='" & SafeBarcode & "'" & IIf(IsNumeric(barcode), " or items.display_id=" & Common.MyConvertToDecimal(barcode), "") & ")", "") _
                      & IIf(item_id = 0, "", " and (items.item_id=" & item_id & ")") _
                     & " and (items_unit.itemunit_id=" & unit_id & ")" _
                     , "items")
            ' A barcode that does not match the given unit drops the unit, so Item_Detail and the
            ' default-level logic below choose one instead.
            If ds.Tables(0).Rows.Count = 0 Then
                unit_id = 0
            End If
        End If

        ' The first lookup resolves the item and, when unit_id is 0, the unit that Item_Detail
        ' picks for it. It passes the caller's scan code type so the barcode is matched the same
        ' way as above.
        itm = Item_Detail(Me, _
                       Item_VoucherTypeId, _
                       Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), _
                       barcode, _
                       item_id, _
                       "", _
                       CDate("01/01/1901"), _
                       "", _
                       "", "", "", _
                       Cmb_Company.SelectedValue, _
                       Cmb_FiscalYear.SelectedValue, _
                       unit_id, _
                       BarcodeScanCodeType_Id)

        ' From here on, unit_id is whatever unit the lookup settled on, and it may still be 0.
        unit_id = itm.Units_id

        ' item_id is a Long, so comparing it with Nothing compares it with 0. A zero id sends
        ' control to the "Not Found" branch at the end.
        If itm.item_id <> Nothing Then
            If PostableItem_Visible = 0 Then
                ' ItemLoading_Started stays True only while the two combos are being refilled, so
                ' other code reading it can tell that a fill is in progress. Both branches fill
                ' the same combos with units of the visible levels, and any other
                ' PostableItem_Visible value leaves the combos as they were.
                ItemLoading_Started = True
                Common.FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & itm.item_id, "")
                Common.FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & itm.item_id, "")
                ItemLoading_Started = False
            ElseIf PostableItem_Visible = 1 Then
                ItemLoading_Started = True
                Common.FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & itm.item_id, "")
                Common.FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & itm.item_id, "")
                ItemLoading_Started = False
            End If
            ' UnitComboFilled is set to True once either branch has refilled the unit combos.
            UnitComboFilled = True
            If unit_id = 0 Then
                ' UnitLevel_Default is a 1-based level that is capped at the last entry. With 3
                ' units, a default of 5 selects index 2 and a default of 2 selects index 1.
                If UnitLevel_Default > Cmb_Units.Items.Count Then
                    Cmb_Units.SelectedIndex = Cmb_Units.Items.Count - 1
                    Cmb_UnitRate.SelectedIndex = Cmb_UnitRate.Items.Count - 1
                ElseIf UnitLevel_Default <= Cmb_Units.Items.Count Then
                    Cmb_Units.SelectedIndex = UnitLevel_Default - 1
                    Cmb_UnitRate.SelectedIndex = UnitLevel_Default - 1
                End If
                ' The unit chosen in the combo becomes the unit used for the second lookup.
                unit_id = Cmb_Units.SelectedValue
            End If

            ' The second lookup uses the now resolved unit_id, so the returned prices,
            ' UnitRateEqualTo and unit name all belong to that unit. Scan code type 0 is used here
            ' whatever the caller passed.
            itm = Item_Detail(Me, _
                       Item_VoucherTypeId, _
                       Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), _
                       barcode, _
                       item_id, _
                       "", _
                       CDate("01/01/1901"), _
                       "", _
                       "", "", "", _
                       Cmb_Company.SelectedValue, _
                       Cmb_FiscalYear.SelectedValue, _
                       unit_id, _
                       0)

            x = Grd_SaleTax

            ' row_index defaults to 0 and Qty to 0 until one of the branches below sets them.
            Dim COUNTER As Integer = 0
            Dim row_index As Integer = 0
            Dim Qty As Decimal = 0

            ' These senders are the line editor controls, so the current row is edited in place
            ' rather than a line being added.
            If sender.name = "Tb_TxtItemsMRP" _
            Or sender.name = "Tb_TxtItemsSaving" _
            Or sender.name = "Tb_TxtItemsRateC" _
            Or sender.name = "Tb_TxtItemsQtyC" _
            Or sender.name = "Tb_TxtItemsTaxPercent" _
            Or sender.name = "Tb_TxtItemsTaxValue" _
            Or sender.name = "Tb_TxtItemsTax2Percent" _
            Or sender.name = "Tb_TxtItemsTax2Value" _
            Or sender.name = "Tb_TxtItemsDiscValue" _
            Or sender.name = "Tb_TxtItemsDiscPercent" _
            Or sender.name = "Tb_TxtItemsDisc2Value" _
            Or sender.name = "Tb_TxtItemsDisc2Percent" _
            Or sender.name = "Tb_CmbTransType" _
            Or sender.name = "Cmb_UnitRate" _
            Or sender.name = "Cmb_Units" _
                Then

                ' The current cell is read again after the combo refills, and its row is the one
                ' that gets rewritten.
                Temp_Current = x.CurrentCellAddress
                row_index = Temp_Current.Y
                ' On an edit, the quantity comes from the editor box, not from the grid cell.
                Qty = Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text)
                LineAddedorEdited = 2
            Else
                ' On a scan or a pick, action 1 merges into an existing line for the same item and
                ' unit, and actions 0 and 2 always add a new line.
                Select Case ItemReScan_Action
                    ' Action 1 merges a rescanned item into an existing line for the same item and
                    ' unit. Only the first match is used.
                    Case 1  'Append Existing Qty
                        order_row_index = -1
                        ' IIf evaluates both of its arguments, so the unit cell is read even when
                        ' it is ignored. A unit_id of 0 matches any unit of the item.
                        For COUNTER = 0 To Grd_SaleTax.Rows.Count - 1
                            If x.Rows(COUNTER).Cells("Item #").Value = itm.item_id _
                                And IIf(unit_id = 0, True, x.Rows(COUNTER).Cells("QtyUnit_id").Value = unit_id) Then
                                order_row_index = COUNTER
                                Exit For
                            End If
                        Next
                        If order_row_index >= 0 Then
                            ' A matched row is made visible before it is reused.
                            x.Rows(order_row_index).Visible = True
                            ' After Exit For, COUNTER still holds the matched index, so it equals
                            ' order_row_index.
                            row_index = COUNTER
                            ' Starting from the row's stored quantity lets the increment below add
                            ' to it.
                            Qty = x.Rows(order_row_index).Cells(Qty_Caption).Value
                            Common.ShowComboText(Cmb_Units, x.Rows(order_row_index).Cells("QtyUnit_id").Value)
                            ' The row's stored discounts and taxes are copied into the editor
                            ' boxes so that the later steps, which read those boxes, write the
                            ' same values back into the row. Hidden tax columns load as 0.
                            Tb_TxtItemsDiscPercent.Text = x.Rows(order_row_index).Cells("Disc.%").Value
                            Tb_TxtItemsDiscValue.Text = x.Rows(order_row_index).Cells("Disc. Value").Value
                            Tb_TxtItemsDisc2Percent.Text = x.Rows(order_row_index).Cells("Disc2.%").Value
                            Tb_TxtItemsDisc2Value.Text = x.Rows(order_row_index).Cells("Disc2. Value").Value
                            If TaxColumnVisible = 1 Then
                                Tb_TxtItemsTaxPercent.Text = x.Rows(order_row_index).Cells(Tax_Caption & " %").Value
                                Tb_TxtItemsTaxValue.Text = x.Rows(order_row_index).Cells(Tax_Caption & " Value").Value
                            Else
                                Tb_TxtItemsTaxPercent.Text = 0
                                Tb_TxtItemsTaxValue.Text = 0
                            End If
                            If Tax2_visible = 1 Then
                                Tb_TxtItemsTax2Percent.Text = x.Rows(order_row_index).Cells(Tax2_Caption & " %").Value
                                Tb_TxtItemsTax2Value.Text = x.Rows(order_row_index).Cells(Tax2_Caption & " Value").Value
                            Else
                                Tb_TxtItemsTax2Percent.Text = 0
                                Tb_TxtItemsTax2Value.Text = 0
                            End If
                            LineAddedorEdited = 2
                        ElseIf order_row_index < 0 Then
                            ' With no matching line, a new row is appended and the editor boxes
                            ' are zeroed so the new line starts without discounts or taxes.
                            x.Rows.Add()
                            row_index = x.Rows.Count - 1
                            Qty = 0
                            Tb_TxtItemsDiscPercent.Text = 0
                            Tb_TxtItemsDiscValue.Text = 0
                            Tb_TxtItemsDisc2Percent.Text = 0
                            Tb_TxtItemsDisc2Value.Text = 0
                            Tb_TxtItemsTaxPercent.Text = 0
                            Tb_TxtItemsTaxValue.Text = 0
                            Tb_TxtItemsTax2Percent.Text = 0
                            Tb_TxtItemsTax2Value.Text = 0
                            LineAddedorEdited = 1
                        End If

                        ' Example: an existing line with quantity 3 becomes 4 under mode 1. Under
                        ' mode 2 an input box opens already showing 4. A new line at quantity 0
                        ' goes straight to 1 under mode 2 without asking.
                        Select Case AskOnQtyIncrement
                            Case 1 'Add One 
                                Qty = Qty + 1
                            Case 2 'Ask / Input box
                                If Qty = 0 Then
                                    Qty = 1
                                Else
                                    ' Whatever the user types is parsed with MyConvertToDecimal
                                    ' and replaces the quantity outright.
                                    Inpt = New Frm_Inputbox
                                    Inpt.Text = "Enter New Quantity"
                                    Inpt.TextBox1.Text = Qty + 1
                                    Inpt.ShowDialog()
                                    Qty = Common.MyConvertToDecimal(Inpt.Result)
                                    Inpt.Dispose()
                                End If
                            ' Mode 0 leaves the quantity as it was, so a matched line keeps its
                            ' stored quantity and a new line stays at 0.
                            Case 0 'Do Nothing
                        End Select

                    ' Every scan or pick under these actions appends a row with quantity 1 and
                    ' zeroed editor discount and tax boxes.
                    Case 0, 2  'New Line (0, the setting's default, adds one too)
                        x.Rows.Add()
                        row_index = x.Rows.Count - 1
                        Qty = 1
                        Tb_TxtItemsDiscPercent.Text = 0
                        Tb_TxtItemsDiscValue.Text = 0
                        Tb_TxtItemsDisc2Percent.Text = 0
                        Tb_TxtItemsDisc2Value.Text = 0
                        Tb_TxtItemsTaxPercent.Text = 0
                        Tb_TxtItemsTaxValue.Text = 0
                        Tb_TxtItemsTax2Percent.Text = 0
                        Tb_TxtItemsTax2Value.Text = 0
                        LineAddedorEdited = 1
                End Select
            End If

            If LineAddedorEdited = 1 Then
                ' Only new lines get a "Trans #", which is a random Single from Rnd in the range
                ' [0, 1). Edited lines keep the value they already had.
                x.Rows(row_index).Cells("Trans #").Value = Rnd()
            ElseIf LineAddedorEdited = 2 Then
            End If

            If Job_Visible = 1 Then
                ' Job links are cleared on every fill, on edits as well as on new lines, whenever
                ' the job column is shown.
                x.Rows(row_index).Cells("Job_SaleTaxD_id").Value = 0
                x.Rows(row_index).Cells(job_caption & " Item").Value = ""
            End If

            ' The order link is cleared on every fill as well.
            x.Rows(row_index).Cells("Order_SaleTaxD_id").Value = 0
            x.Rows(row_index).Cells("Order").Value = ""

            If group_visible = 1 Then
                x.Rows(row_index).Cells("Group").Value = Txt_GroupTag.Text
            End If
            ' With a hidden location column and a nonzero default, the default location is looked
            ' up among postable location types. If it is not found, the cells get 0 and "". A
            ' visible column takes the header selector's choice instead. A hidden column with a
            ' default of 0 leaves the cells untouched.
            If LocationFromDefault_Id <> 0 And FromLocationD_Visible = 0 Then
                Dim dss As Object = Common.MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id in (" & Location_VoucherTypeId & ") and CustomerType_Id=" & LocationFromDefault_Id, "customer_type")
                If dss.Tables(0).Rows.Count > 0 Then

                    x.Rows(row_index).Cells("From Location #").Value = dss.Tables(0).Rows(0).Item("CustomerType_Id")
                    x.Rows(row_index).Cells(FromLocationD_Caption).Value = dss.Tables(0).Rows(0).Item("CustomerType_Name")
                Else
                    x.Rows(row_index).Cells("From Location #").Value = 0
                    x.Rows(row_index).Cells(FromLocationD_Caption).Value = ""
                End If
            ElseIf FromLocationD_Visible = 1 Then
                x.Rows(row_index).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
                x.Rows(row_index).Cells(FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
            End If
            ' The "to" location follows the same rules as the "from" location above, using its own
            ' default, voucher types and selector.
            If LocationToDefault_Id <> 0 And ToLocationD_Visible = 0 Then
                Dim dss As Object = Common.MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id in (" & LocationTo_VoucherTypeId & ") and CustomerType_Id=" & LocationToDefault_Id, "customer_type")
                If dss.Tables(0).Rows.Count > 0 Then

                    x.Rows(row_index).Cells("To Location #").Value = dss.Tables(0).Rows(0).Item("CustomerType_Id")
                    x.Rows(row_index).Cells(ToLocationD_Caption).Value = dss.Tables(0).Rows(0).Item("CustomerType_Name")
                Else
                    x.Rows(row_index).Cells("To Location #").Value = 0
                    x.Rows(row_index).Cells(ToLocationD_Caption).Value = ""
                End If
            ElseIf ToLocationD_Visible = 1 Then
                x.Rows(row_index).Cells("To Location #").Value = SlcMultiCombo_ToLocation.MyId
                x.Rows(row_index).Cells(ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
            End If

            x.Rows(row_index).Cells("Item #").Value = itm.item_id

            ' The identity cells are always taken from the second lookup, so they describe the
            ' resolved unit's barcode and name.
            x.Rows(row_index).Cells("Item Local #").Value = itm.ItemDisplay_Id
            x.Rows(row_index).Cells(Barcode_Caption).Value = itm.barcode
            x.Rows(row_index).Cells("Item / Product Name").Value = itm.item_name
            x.Rows(row_index).Cells(SerialNumber_Caption).Value = ""
            ' Day and month are both 1, so the day/month order of the culture cannot change the
            ' parsed date. The cell holds the formatted string, not a Date.
            x.Rows(row_index).Cells(Attrib1_Caption).Value = Date.Parse("01/01/1901").ToString("MMM dd, yyyy")
            x.Rows(row_index).Cells(Attrib2_Caption).Value = ""
            x.Rows(row_index).Cells(Attrib3_Caption).Value = ""
            x.Rows(row_index).Cells(Attrib4_Caption).Value = ""
            x.Rows(row_index).Cells(Attrib5_Caption).Value = ""
            ' The three secondary quantities are reset to 1 on every fill.
            x.Rows(row_index).Cells(Qty2_Caption).Value = 1
            x.Rows(row_index).Cells(Qty3_Caption).Value = 1
            x.Rows(row_index).Cells(Qty4_Caption).Value = 1

            ' The item's prices are stored per base unit and multiplied by UnitRateEqualTo to give
            ' prices for the chosen unit. Example: a base price of 10 with a multiplier of 12
            ' gives 120.
            UnitRateEqualTo = itm.UnitRateEqualTo

            x.Rows(row_index).Cells(Qty_Caption).Value = Qty
            ' When the unit combo fired the call, the user's new quantity unit wins over the unit
            ' returned by the lookup.
            x.Rows(row_index).Cells("QtyUnit_id").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.SelectedValue, itm.Units_id)
            x.Rows(row_index).Cells(Qty_Caption & " Unit").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.Text, itm.Units_name)

            If sender.name = "Cmb_Units" Then
                ' func_itemMultiplier returns how many base units the newly chosen quantity unit
                ' holds. If it returns no row, UnitQtyEqualTo keeps its previous value.
                ds = Common.MyDataSet("select func_itemMultiplier(" & itm.item_id & "," & Cmb_Units.SelectedValue & ")", "items")
                If ds.Tables(0).Rows.Count > 0 Then
                    UnitQtyEqualTo = ds.Tables(0).Rows(0).Item(0)
                End If

            Else
                ' Otherwise the quantity and rate units are treated as the same, so one multiplier
                ' serves both.
                UnitQtyEqualTo = UnitRateEqualTo
            End If

            ' The currency cells take the default postable currency (defa=1). If there is none,
            ' they are left unchanged.
            ds2 = Common.MyDataSet("select * from customer_type where ispostable=1 and vouchertype_id=" & CurrencyVoucherType_Id & " and defa=1", "customer_type")
            If ds2.Tables(0).Rows.Count > 0 Then
                x.Rows(row_index).Cells("CurrencyRate_id").Value = ds2.Tables(0).Rows(0).Item("customertype_id")
                x.Rows(row_index).Cells("Curr.").Value = ds2.Tables(0).Rows(0).Item("customertype_name")
            End If
            ' Example: a quantity of 2 with UnitQtyEqualTo 12 gives 24 in "Total Pcs". Stick count
            ' and weight use the item's per-unit packing and weight in the same way.
            x.Rows(row_index).Cells("Total Pcs").Value = MyConvertToCurrency(x.Rows(row_index).Cells(Qty_Caption).Value * UnitQtyEqualTo)
            x.Rows(row_index).Cells("Stick Count").Value = MyConvertToCurrency(x.Rows(row_index).Cells(Qty_Caption).Value * itm.Packing)
            x.Rows(row_index).Cells(Weight_Caption).Value = Common.MyConvertToCurrency_X(x.Rows(row_index).Cells(Qty_Caption).Value * itm.Weight, Decimals)
            x.Rows(row_index).Cells(RetailPrice_Caption).Value = Common.MyConvertToCurrency_X(itm.retail_price * UnitRateEqualTo, Decimals)
            x.Rows(row_index).Cells("Min. Rate").Value = Common.MyConvertToCurrency_X(itm.MinSelling_price * UnitRateEqualTo, Decimals)
            ' On an edit, the row's current rate is divided back to a base price so that it
            ' survives the rescaling below. Example: a stored 120 with multiplier 12 gives 10,
            ' which becomes 120 again.
            If LineAddedorEdited = 2 Then
                itm.discounted_price = x.Rows(row_index).Cells(DiscPrice_Caption).Value / UnitRateEqualTo
            End If
            ' A change made in the rate box is taken as typed, already in rate units. Any other
            ' sender rescales the base price by UnitRateEqualTo.
            itm.discounted_price = IIf(sender.name = "Tb_TxtItemsRateC", Tb_TxtItemsRateC.Text, itm.discounted_price * UnitRateEqualTo)

            x.Rows(row_index).Cells(DiscPrice_Caption).Value = Common.MyConvertToCurrency_X(itm.discounted_price, Decimals)
            ' The rate unit follows the rate combo when that combo fired the call, and the
            ' lookup's unit otherwise.
            x.Rows(row_index).Cells("RateUnit_id(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.SelectedValue, itm.Units_id)
            x.Rows(row_index).Cells("Rate Unit" & vbNewLine & "(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.Text, itm.Units_name)

            ' Saving is the retail price minus the rate, both already in rate units. Example: 150
            ' - 120 gives 30.
            x.Rows(row_index).Cells("Saving" & vbNewLine & "(C)").Value = Common.MyConvertToCurrency_X((Common.MyConvertToDecimal(x.Rows(row_index).Cells(RetailPrice_Caption).Value) - Common.MyConvertToDecimal(x.Rows(row_index).Cells(DiscPrice_Caption).Value)), Decimals)

            x.Rows(row_index).Cells("Trade Offer").Value = 0
            x.Rows(row_index).Cells("Dist. Disc.").Value = 0
            x.Rows(row_index).Cells("Sole Disc.").Value = 0

            ' Gross here is (rate / UnitRateEqualTo) × (qty × UnitQtyEqualTo), taken from the
            ' editor boxes. Example: rate 120 with multiplier 12 and qty 2 with multiplier 12
            ' gives 10 × 24 = 240, so a 5% discount becomes a value of 12.
            Select Case sender.name
                Case "Tb_TxtItemsDiscPercent"
                    UnitRate_Disc = ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * Common.MyConvertToDecimal(Tb_TxtItemsDiscPercent.Text) / 100
                    Tb_TxtItemsDiscValue.Text = Common.MyConvertToCurrency_X(UnitRate_Disc, Decimals)
                Case "Tb_TxtItemsDisc2Percent"
                    UnitRate_Disc2 = ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * Common.MyConvertToDecimal(Tb_TxtItemsDisc2Percent.Text) / 100
                    Tb_TxtItemsDisc2Value.Text = Common.MyConvertToCurrency_X(UnitRate_Disc2, Decimals)
                Case "Tb_TxtItemsDiscValue"
                    If Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) = 0 Then
                        UnitRate_DiscValue = 0
                    Else
                        ' This is the reverse of the percent case. Example: a value of 12 on a
                        ' gross of 120 gives 12 / 120 * 100 = 10%. A zero value, rate or quantity
                        ' takes the branch above and skips the division.
                        UnitRate_DiscValue = Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) / ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100
                    End If
                    Tb_TxtItemsDiscPercent.Text = MyConvertToCurrency(UnitRate_DiscValue)
                ' The Disc2 value is turned back into a percent in the same way as the first
                ' discount value above.
                Case "Tb_TxtItemsDisc2Value"
                    If Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) = 0 Then
                        UnitRate_Disc2Value = 0
                    Else

                        UnitRate_Disc2Value = Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) / ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100
                    End If

                    Tb_TxtItemsDisc2Percent.Text = MyConvertToCurrency(UnitRate_Disc2Value)
            End Select

            ' A new line always starts with zero discount cells. The block below may then
            ' overwrite them from the editor boxes.
            If LineAddedorEdited = 1 Then
                x.Rows(row_index).Cells("Disc. Value").Value = 0
                x.Rows(row_index).Cells("Disc.%").Value = 0
                x.Rows(row_index).Cells("Disc2. Value").Value = 0
                x.Rows(row_index).Cells("Disc2.%").Value = 0
            End If

            ' Discount cells are copied from the editor boxes only when the price is nonzero and
            ' both boxes hold text. Otherwise both cells are zeroed. For a matched rescan, this
            ' writes back the values loaded from the row.
            If itm.discounted_price <> 0 And Tb_TxtItemsDiscPercent.Text.Length > 0 And Tb_TxtItemsDiscValue.Text.Length > 0 Then

                x.Rows(row_index).Cells("Disc.%").Value = MyConvertToCurrency(Tb_TxtItemsDiscPercent.Text)
                x.Rows(row_index).Cells("Disc. Value").Value = Common.MyConvertToCurrency_X(Tb_TxtItemsDiscValue.Text, Decimals)

            Else
                x.Rows(row_index).Cells("Disc.%").Value = 0
                x.Rows(row_index).Cells("Disc. Value").Value = 0
            End If
            ' The Disc2 percent and value pair is brought into step again just before its cells
            ' are written.
            Select Case sender.name
                Case "Tb_TxtItemsDisc2Percent"
                    UnitRate_Disc2Calc = ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * Common.MyConvertToDecimal(Tb_TxtItemsDisc2Percent.Text) / 100
                    Tb_TxtItemsDisc2Value.Text = Common.MyConvertToCurrency_X(UnitRate_Disc2, Decimals)
                Case "Tb_TxtItemsDisc2Value"
                    If Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) = 0 Then
                        UnitRate_Disc2Value = 0
                    Else

                        UnitRate_Disc2Value = Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) / ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100
                    End If

                    Tb_TxtItemsDisc2Percent.Text = MyConvertToCurrency(UnitRate_Disc2Value)
            End Select
            If LineAddedorEdited = 1 Then
                x.Rows(row_index).Cells("Disc2. Value").Value = 0
                x.Rows(row_index).Cells("Disc2.%").Value = 0
            End If
            ' The Disc2 cells follow the same rule as the first discount: they are copied from the
            ' boxes when the price is nonzero and both boxes hold text, and zeroed otherwise.
            If itm.discounted_price <> 0 And Tb_TxtItemsDisc2Percent.Text.Length > 0 And Tb_TxtItemsDisc2Value.Text.Length > 0 Then

                x.Rows(row_index).Cells("Disc2.%").Value = MyConvertToCurrency(Tb_TxtItemsDisc2Percent.Text)
                x.Rows(row_index).Cells("Disc2. Value").Value = Common.MyConvertToCurrency_X(Tb_TxtItemsDisc2Value.Text, Decimals)
            Else
                x.Rows(row_index).Cells("Disc2.%").Value = 0
                x.Rows(row_index).Cells("Disc2. Value").Value = 0
            End If




            ' With the tax column shown, an edit to a tax box only updates its partner box. The
            ' grid's tax cells are written here only for new lines, or are zeroed when the column
            ' is hidden.
            If TaxColumnVisible = 1 Then
                Select Case sender.name
                    Case "Tb_TxtItemsTaxPercent"
                        ' The tax value is gross × percent / 100, with the same gross as the
                        ' discounts. Example: 240 at 17% gives 40.80.
                        Rate_TaxPercent = ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * Common.MyConvertToDecimal(Tb_TxtItemsTaxPercent.Text) / 100
                        Tb_TxtItemsTaxValue.Text = Common.MyConvertToCurrency_X(Rate_TaxPercent, Decimals)
                    Case "Tb_TxtItemsTaxValue"
                        ' A zero rate or quantity would make the gross 0, so the percent is set to
                        ' 0 instead of dividing.
                        If Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) = 0 Then
                            Rate_TaxValue = 0
                        Else
                            Rate_TaxValue = Common.MyConvertToDecimal(Tb_TxtItemsTaxValue.Text) / ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * 100
                        End If
                        Tb_TxtItemsTaxPercent.Text = Common.MyConvertToCurrency_X(Rate_TaxValue, Decimals)
                    Case Else
                        ' Only a new line gets tax from the item's tax method. An edit through
                        ' another control leaves the existing tax cells as they are, and a method
                        ' not listed below leaves them untouched.
                        If LineAddedorEdited = 1 Then


                            Select Case itm.TaxMethod_Id
                                Case 0 ''Tax Value Added
                                    x.Rows(row_index).Cells(Tax_Caption & " %").Value = itm.Tax_Multiplier
                                    x.Rows(row_index).Cells(Tax_Caption & " / Weight").Value = 0
                                    x.Rows(row_index).Cells(Tax_Caption & " / Count").Value = 0
                                    ' Method 0 is a percent of the net after both discounts.
                                    ' Example: a gross of 240 less a discount of 12 leaves 228,
                                    ' and at 17% the tax is 38.76.
                                    x.Rows(row_index).Cells(Tax_Caption & " Value").Value = Common.MyConvertToCurrency_X((((itm.discounted_price / UnitRateEqualTo) * (x.Rows(row_index).Cells(Qty_Caption).Value * UnitQtyEqualTo) - Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * itm.Tax_Multiplier) / 100, Decimals)

                                Case 1 ''Weight Multiply
                                    x.Rows(row_index).Cells(Tax_Caption & " %").Value = 0
                                    x.Rows(row_index).Cells(Tax_Caption & " / Weight").Value = itm.Tax_Multiplier
                                    x.Rows(row_index).Cells(Tax_Caption & " / Count").Value = 0
                                    ' Method 1 charges the multiplier per unit of the weight cell
                                    ' computed above.
                                    x.Rows(row_index).Cells(Tax_Caption & " Value").Value = Common.MyConvertToCurrency_X(x.Rows(row_index).Cells(Weight_Caption).Value * itm.Tax_Multiplier, Decimals)
                                Case 2 ''Count Multiply
                                    x.Rows(row_index).Cells(Tax_Caption & " %").Value = 0
                                    x.Rows(row_index).Cells(Tax_Caption & " / Weight").Value = 0
                                    x.Rows(row_index).Cells(Tax_Caption & " / Count").Value = itm.Tax_Multiplier
                                    ' Method 2 charges the multiplier per unit of the stick count
                                    ' computed above.
                                    x.Rows(row_index).Cells(Tax_Caption & " Value").Value = Common.MyConvertToCurrency_X(x.Rows(row_index).Cells("Stick Count").Value * itm.Tax_Multiplier, Decimals)
                                Case 3 ''        (Tax rate inclusive Discount) /1+tax rate  discounted_price
                                    x.Rows(row_index).Cells(Tax_Caption & " %").Value = itm.Tax_Multiplier
                                    x.Rows(row_index).Cells(Tax_Caption & " / Weight").Value = 0
                                    x.Rows(row_index).Cells(Tax_Caption & " / Count").Value = 0
                                    ' Method 3 treats the rate as already including tax. Example:
                                    ' a rate of 117 at 17% gives 117 × 100 / 117 = 100, a tax
                                    ' value of 17, and a rate cell overwritten with 100. Only the
                                    ' rate is used here, not the quantity.
                                    Dim TaxRemovedDiscPrice As Decimal = Common.MyConvertToCurrency_X(((itm.discounted_price / (itm.Tax_Multiplier + 100)) * 100), Decimals)
                                    x.Rows(row_index).Cells(Tax_Caption & " Value").Value = Common.MyConvertToCurrency_X((itm.discounted_price - TaxRemovedDiscPrice), Decimals)
                                    x.Rows(row_index).Cells(DiscPrice_Caption).Value = Common.MyConvertToCurrency_X(TaxRemovedDiscPrice, Decimals)

                                Case 4
                                    x.Rows(row_index).Cells(Tax_Caption & " %").Value = itm.Tax_Multiplier
                                    x.Rows(row_index).Cells(Tax_Caption & " / Weight").Value = 0
                                    x.Rows(row_index).Cells(Tax_Caption & " / Count").Value = 0
                                    ' Method 4 is like method 0 but starts from the retail price
                                    ' instead of the discounted rate.
                                    x.Rows(row_index).Cells(Tax_Caption & " Value").Value = Common.MyConvertToCurrency_X((((itm.retail_price / UnitRateEqualTo) * (x.Rows(row_index).Cells(Qty_Caption).Value * UnitQtyEqualTo) - Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * itm.Tax_Multiplier) / 100, Decimals)
                            End Select
                        End If
                End Select
            Else
                ' With the tax column hidden, the boxes and every tax cell are forced to 0 so no
                ' stale tax remains on the line.
                Rate_TaxPercent = 0
                Tb_TxtItemsTaxValue.Text = 0
                Rate_TaxValue = 0
                Tb_TxtItemsTaxPercent.Text = 0
                x.Rows(row_index).Cells(Tax_Caption & " %").Value = 0
                x.Rows(row_index).Cells(Tax_Caption & " / Weight").Value = 0
                x.Rows(row_index).Cells(Tax_Caption & " / Count").Value = 0
                x.Rows(row_index).Cells(Tax_Caption & " Value").Value = 0
            End If

            If Tax2_visible = 1 Then
                Select Case sender.name
                    Case "Tb_TxtItemsTax2Percent"
                        ' When ApplyTax2onValueAfterTax1_enabled is nonzero, the amount in
                        ' Tb_TxtItemsTaxValue is added to the gross before tax2 is applied.
                        Rate_Tax2Percent = (((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) + IIf(ApplyTax2onValueAfterTax1_enabled = 0, 0, Common.MyConvertToDecimal(Tb_TxtItemsTaxValue.Text))) * Common.MyConvertToDecimal(Tb_TxtItemsTax2Percent.Text) / 100
                        Tb_TxtItemsTax2Value.Text = Common.MyConvertToCurrency_X(Rate_Tax2Percent, Decimals)
                    Case "Tb_TxtItemsTax2Value"
                        ' A zero rate or quantity gives a tax2 percent of 0 instead of dividing by
                        ' a zero base.
                        If Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) = 0 Then
                            Rate_Tax2Value = 0
                        Else
                            Rate_Tax2Value = Common.MyConvertToDecimal(Tb_TxtItemsTax2Value.Text) / (((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) + IIf(ApplyTax2onValueAfterTax1_enabled = 0, 0, Common.MyConvertToDecimal(Tb_TxtItemsTaxValue.Text))) * 100
                        End If
                        Tb_TxtItemsTax2Percent.Text = Common.MyConvertToCurrency_X(Rate_Tax2Value, Decimals)
                    Case Else
                        ' A new line gets tax2 as a percent of the net after both discounts, plus
                        ' the tax box value when that option is enabled. Edits through other
                        ' controls keep the existing tax2 cells.
                        If LineAddedorEdited = 1 Then
                            x.Rows(row_index).Cells(Tax2_Caption & " %").Value = itm.Tax2_Multiplier
                            x.Rows(row_index).Cells(Tax2_Caption & " Value").Value = Common.MyConvertToCurrency_X((((itm.discounted_price / UnitRateEqualTo) * (x.Rows(row_index).Cells(Qty_Caption).Value * UnitQtyEqualTo) - Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) + IIf(ApplyTax2onValueAfterTax1_enabled = 0, 0, Common.MyConvertToDecimal(Tb_TxtItemsTaxValue.Text))) * itm.Tax2_Multiplier) / 100, Decimals)


                        End If
                End Select
            Else
                ' With tax2 hidden, its boxes and cells are forced to 0.
                Rate_Tax2Percent = 0
                Tb_TxtItemsTax2Value.Text = 0
                Rate_Tax2Value = 0
                Tb_TxtItemsTax2Percent.Text = 0
                x.Rows(row_index).Cells(Tax2_Caption & " %").Value = 0
                x.Rows(row_index).Cells(Tax2_Caption & " Value").Value = 0
            End If

            ' Withholding tax, link, DC and serial-number cells are reset to 0 on every fill, on
            ' edits as well as on new lines.
            x.Rows(row_index).Cells(WHT1_Caption & " %").Value = 0
            x.Rows(row_index).Cells(WHT1_Caption & " Value").Value = 0
            x.Rows(row_index).Cells("Linked with").Value = 0
            x.Rows(row_index).Cells("DC").Value = 0
            x.Rows(row_index).Cells("S.No.").Value = 0

            ' The edit status marks the row as inserted or edited. A matched rescan counts as an
            ' edit because LineAddedorEdited was set to 2.
            If LineAddedorEdited = 1 Then
                x.Rows(row_index).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
            ElseIf LineAddedorEdited = 2 Then
                x.Rows(row_index).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End If

            ' An empty transaction type is stored as "Normal".
            x.Rows(row_index).Cells("Type").Value = IIf(Tb_CmbTransType.Text = "", "Normal", Tb_CmbTransType.Text)
            Select Case LineAddedorEdited
                Case 1
                    ' A new line moves the current cell to the last row and an edit moves it to
                    ' the edited row, so the next edit-control change finds the right row through
                    ' CurrentCellAddress.
                    If (Grd_SaleTax.RowCount > 0) Then
                        Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows((Grd_SaleTax.Rows.Count - 1)).Cells("Item / Product Name")
                        Grd_SaleTax.Rows((Grd_SaleTax.Rows.Count - 1)).Selected = True
                    End If
                Case 2
                    If (Grd_SaleTax.RowCount > 0) Then
                        Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(row_index).Cells("Item / Product Name")
                        Grd_SaleTax.Rows(row_index).Selected = True
                    End If
            End Select


            x = Nothing
            ' Calc_Amount runs only after every cell of the row has been written.
            Calc_Amount()

        Else
            ' Reached when neither lookup produced a nonzero item id. No row is added or changed.
            Beep()
            MsgBox("Not Found", MsgBoxStyle.Critical)
        End If
    End Sub

End Class
