' Adds or updates one line of the sale invoice grid for an item with a size and color, either
' after a scan or lookup, or when one of the line's editor controls changes. Item_Detail_SizeColor
' supplies the item data. The target row is then chosen: the grid's current row for an editor
' change, or a matching or new row for a scan, depending on ItemReScan_Action. Next the row's
' cells are filled, the unit multipliers are worked out, and the discount and tax percent/value
' editor pairs are synced. The method finishes by marking the row's edit status, selecting it, and
' calling Calc_Amount and Update_net. It shares the form fields LineAddedorEdited (1 for a new
' line, 2 for an edit), UnitRateEqualTo, UnitQtyEqualTo and ItemLoading_Started, and reads and
' writes the editor text boxes as working values for the line.
Partial Public Class Frm_SaleTaxInvoice4
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The sender's Name decides the mode. The fifteen editor controls listed below mean "edit the
	''' grid's current row with the editor values". Any other sender is treated as a scan and
	''' follows ItemReScan_Action.
	''' </summary>
	Private Sub Fill_ItemDetail_SizeColor(ByVal sender As System.Object, ByVal barcode As String, ByVal item_id As Long, ByVal unit_id As Long, ByVal Size_Id As Long, ByVal Color_Id As Long)
		' An editor change with no current grid row (Y is -1) has no line to edit, so the empty
		' Then branch does nothing. Scans pass this check even when the grid is empty.
		If (sender.name = "Tb_TxtItemsMRP" Or _
		sender.name = "Tb_TxtItemsSaving" Or _
		sender.name = "Tb_TxtItemsRateC" Or _
		sender.name = "Cmb_UnitRate" Or _
		sender.name = "Tb_TxtItemsQtyC" Or _
		sender.name = "Cmb_Units" Or _
		sender.name = "Tb_TxtItemsDiscPercent" Or _
		sender.name = "Tb_TxtItemsDiscValue" Or _
		sender.name = "Tb_TxtItemsDisc2Percent" Or _
		sender.name = "Tb_TxtItemsDisc2Value" Or _
		sender.name = "Tb_TxtItemsTaxPercent" Or _
		sender.name = "Tb_TxtItemsTaxValue" Or _
		sender.name = "Tb_TxtItemsTax2Percent" Or _
		sender.name = "Tb_CmbTransType" Or _
		sender.name = "Tb_TxtItemsTax2Value") And Grd_SaleTax.CurrentCellAddress.Y < 0 Then
		Else
			Dim TxBarcode As String = barcode
			Dim arrSplit() As String = TxBarcode.Split("-")
			' Looks the item up by barcode or item_id together with unit, size and color, for the
			' selected customer, company and fiscal year. The remaining arguments are passed as
			' fixed blank or default values.
			Dim iDt = Item_Detail_SizeColor(Me, Item_VoucherTypeId, Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), barcode, item_id, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, unit_id, Size_Id, Color_Id)
			' For a Long, Nothing is 0, so an item_id of zero means the lookup found nothing and
			' the Else branch beeps.
			If Not iDt.item_id = Nothing Then
				Dim v As DataGridView = Grd_SaleTax
				Dim i As Integer
				Dim j As Integer = 0
				Dim qty As Decimal
				Dim Tb As Point
				Dim lnPos As Integer
				Dim KeepUnit As Boolean = False
				' This list holds the same fifteen names as the guard above, so any call that
				' reaches this point from one of them has a current row.
				If (sender.name = "Tb_TxtItemsMRP" Or _
					sender.name = "Tb_TxtItemsSaving" Or _
					sender.name = "Tb_TxtItemsRateC" Or _
					sender.name = "Tb_TxtItemsQtyC" Or _
					sender.name = "Tb_TxtItemsTaxPercent" Or _
					sender.name = "Tb_TxtItemsTaxValue" Or _
					sender.name = "Tb_TxtItemsTax2Percent" Or _
					sender.name = "Tb_TxtItemsTax2Value" Or _
					sender.name = "Tb_TxtItemsDiscValue" Or _
					sender.name = "Tb_TxtItemsDiscPercent" Or _
					sender.name = "Tb_TxtItemsDisc2Value" Or _
					sender.name = "Tb_TxtItemsDisc2Percent" Or _
					sender.name = "Tb_CmbTransType" Or _
					sender.name = "Cmb_UnitRate" Or _
					sender.name = "Cmb_Units") Then
					' Edit mode: the quantity comes from the quantity editor rather than the grid,
					' so a typed quantity replaces the stored one.
					Tb = v.CurrentCellAddress
					i = Tb.Y
					qty = Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text)
					LineAddedorEdited = 2
				Else
					' Scan mode. Action 1 merges into an existing matching row if there is one,
					' and action 2 always appends a new row.
					Select Case ItemReScan_Action
						Case 1
							lnPos = -1
							' A row matches on item, and also on size and color when those ids are
							' nonzero; a zero id acts as a wildcard. Only the first match is used.
							For j = 0 To Grd_SaleTax.Rows.Count - 1
								If v.Rows(j).Cells("Item #").Value = iDt.item_id _
									And IIf(iDt.Size_Id = 0, True, v.Rows(j).Cells("size_id").Value = iDt.Size_Id) _
									And IIf(iDt.Color_Id = 0, True, v.Rows(j).Cells("color_id").Value = iDt.Color_Id) Then
									lnPos = j
									Exit For
								End If

							Next
							If lnPos >= 0 Then
								v.Rows(lnPos).Visible = True
								' After Exit For, j equals lnPos, so i is the matched row. Loading
								' its discount and tax values into the editors lets the later
								' steps rewrite them unchanged.
								i = j
								qty = v.Rows(lnPos).Cells(Qty_Caption).Value
								ShowComboText(Cmb_Units, v.Rows(lnPos).Cells("QtyUnit_id").Value)
								KeepUnit = True
								Tb_TxtItemsDiscPercent.Text = v.Rows(lnPos).Cells("Disc.%").Value
								Tb_TxtItemsDiscValue.Text = v.Rows(lnPos).Cells("Disc. Value").Value
								Tb_TxtItemsDisc2Percent.Text = v.Rows(lnPos).Cells("Disc2.%").Value
								Tb_TxtItemsDisc2Value.Text = v.Rows(lnPos).Cells("Disc2. Value").Value
								Tb_TxtItemsTaxPercent.Text = v.Rows(lnPos).Cells(Tax_Caption & " %").Value
								Tb_TxtItemsTaxValue.Text = v.Rows(lnPos).Cells(Tax_Caption & " Value").Value
								Tb_TxtItemsTax2Percent.Text = v.Rows(lnPos).Cells(Tax2_Caption & " %").Value
								Tb_TxtItemsTax2Value.Text = v.Rows(lnPos).Cells(Tax2_Caption & " Value").Value
								LineAddedorEdited = 2


							ElseIf lnPos < 0 Then

								' No match was found, so a new row is appended with quantity 0 and
								' all discount and tax editors zeroed.
								v.Rows.Add()
								i = v.Rows.Count - 1
								qty = 0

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
							' Sets the quantity for a merged or new row. Mode 1 adds one, so a
							' stored 3 becomes 4. Mode 2 sets a new row to 1 and prompts for a
							' merged row, suggesting qty+1. Mode 0 leaves the quantity as it is,
							' so a new row stays at 0.
							Select Case AskOnQtyIncrement
								Case 1
									qty = qty + 1
								Case 2
									If qty = 0 Then
										qty = 1
									Else

										' The dialog's Result is converted with
										' MyConvertToDecimal, and the form is disposed once the
										' value has been read.
										Dim Opr As New Frm_Inputbox
										Opr.Text = "Enter New Quantity"
										Opr.TextBox1.Text = qty + 1
										Opr.ShowDialog()
										qty = Common.MyConvertToDecimal(Opr.Result)
										Opr.Dispose()
									End If
								Case 0
									qty = qty
							End Select

						' Always a separate line with quantity 1, even when the same item is
						' already on the invoice.
						Case 2
							v.Rows.Add()
							i = v.Rows.Count - 1

							qty = 1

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
					' Only new lines get a fresh Rnd() value in 0 to below 1. Edited lines keep
					' their existing "Trans #".
					v.Rows(i).Cells("Trans #").Value = Rnd()
				ElseIf LineAddedorEdited = 2 Then
				End If

				' Job and order links are cleared on every call, edits included.
				If Job_Visible = 1 Then
					v.Rows(i).Cells("Job_SaleTaxD_id").Value = 0
					v.Rows(i).Cells(job_caption & " Item").Value = ""
				End If
				v.Rows(i).Cells("Order_SaleTaxD_id").Value = 0
				v.Rows(i).Cells("Order").Value = ""
				Dim dtCustomerT As Object
				' A configured default from-location is applied only while the column is hidden.
				' When the column is visible, the header combo's choice is copied instead. In any
				' other case the cells are left untouched.
				If LocationFromDefault_Id <> 0 And FromLocationD_Visible = 0 Then
					dtCustomerT = MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id in (" & Location_VoucherTypeId & ")" & " and CustomerType_Id=" & LocationFromDefault_Id, "customer_type")
					If dtCustomerT.Tables(0).Rows.Count > 0 Then
						v.Rows(i).Cells("From Location #").Value = dtCustomerT.Tables(0).Rows(0).Item("CustomerType_Id")
						v.Rows(i).Cells(FromLocationD_Caption).Value = dtCustomerT.Tables(0).Rows(0).Item("CustomerType_Name")
					Else
						v.Rows(i).Cells("From Location #").Value = 0
						v.Rows(i).Cells(FromLocationD_Caption).Value = ""
					End If
				ElseIf FromLocationD_Visible = 1 Then
					v.Rows(i).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
					v.Rows(i).Cells(FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
				End If
				' Same default lookup for the to-location. This side has no visible-column branch,
				' so a visible to-location column is not touched here.
				If LocationToDefault_Id <> 0 And ToLocationD_Visible = 0 Then
					dtCustomerT = MyDataSet("select * from customer_type where  ispostable=1 and VoucherType_Id in (" & LocationTo_VoucherTypeId & ")" & " and CustomerType_Id=" & LocationToDefault_Id, "customer_type")
					If dtCustomerT.Tables(0).Rows.Count > 0 Then
						v.Rows(i).Cells("To Location #").Value = dtCustomerT.Tables(0).Rows(0).Item("CustomerType_Id")
						v.Rows(i).Cells(ToLocationD_Caption).Value = dtCustomerT.Tables(0).Rows(0).Item("CustomerType_Name")
					Else
						v.Rows(i).Cells("To Location #").Value = 0

						v.Rows(i).Cells(ToLocationD_Caption).Value = ""
					End If
				End If
				' Item identity, size and color are rewritten from the lookup result on every
				' call, so an edit also refreshes them.
				v.Rows(i).Cells("Item #").Value = iDt.item_id
				v.Rows(i).Cells("Item Local #").Value = iDt.ItemDisplay_Id

				v.Rows(i).Cells(Barcode_Caption).Value = iDt.barcode
				v.Rows(i).Cells("Item / Product Name").Value = iDt.item_name

				v.Rows(i).Cells("Color_id").Value = iDt.Color_Id
				v.Rows(i).Cells("Color").Value = iDt.Color_Name
				v.Rows(i).Cells("Size_id").Value = iDt.Size_Id
				v.Rows(i).Cells("Size").Value = iDt.Size_Name
				v.Rows(i).Cells(SerialNumber_Caption).Value = ""
				v.Rows(i).Cells(Attrib1_Caption).Value = Date.Parse("01/01/1901").ToString("MMM dd, yyyy")
				v.Rows(i).Cells(Attrib2_Caption).Value = ""
				v.Rows(i).Cells(Attrib3_Caption).Value = ""
				v.Rows(i).Cells(Attrib4_Caption).Value = ""
				v.Rows(i).Cells(Attrib5_Caption).Value = ""

				' The secondary quantities are always reset to 1.
				v.Rows(i).Cells(Qty2_Caption).Value = 1
				v.Rows(i).Cells(Qty3_Caption).Value = 1
				v.Rows(i).Cells(Qty4_Caption).Value = 1
				' A zero unit_id means no unit was specified, so both unit combos are reloaded
				' with this item's units limited to VisibleLevels. ItemLoading_Started stays True
				' only while the combos are being filled.
				If unit_id = 0 Then
					If PostableItem_Visible = 0 Then
						ItemLoading_Started = True
						FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & iDt.item_id, "")
						FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & iDt.item_id, "")
						ItemLoading_Started = False
					ElseIf PostableItem_Visible = 1 Then
						ItemLoading_Started = True
						FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & iDt.item_id, "")
						FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where  level in (" & VisibleLevels & ") and items_unit.item_id=" & iDt.item_id, "")
						ItemLoading_Started = False
					End If
				End If
				' This is the item's rate multiplier. Prices from the lookup are multiplied by it
				' to get the rate unit, and grid rates are divided by it to get back to the base.
				UnitRateEqualTo = iDt.UnitRateEqualTo
				v.Rows(i).Cells(Qty_Caption).Value = qty
				' The unit comes from Cmb_Units when that combo triggered the call. Otherwise a
				' merged row keeps its stored unit, and in every other case the item's default
				' unit is used.
				v.Rows(i).Cells("QtyUnit_id").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.SelectedValue, IIf(KeepUnit, v.Rows(i).Cells("QtyUnit_id").Value, iDt.Units_id))
				v.Rows(i).Cells(Qty_Caption & " Unit").Value = IIf(sender.name = "Cmb_Units", Cmb_Units.Text, IIf(KeepUnit, v.Rows(i).Cells(Qty_Caption & " Unit").Value, iDt.Units_name))

				' Here the quantity unit may differ from the rate unit, so the database function
				' func_itemMultiplier supplies its multiplier. If no row comes back, the previous
				' UnitQtyEqualTo stays.
				If sender.name = "Cmb_Units" Or KeepUnit Then

					Dim ds As DataSet
					ds = MyDataSet("select func_itemMultiplier(" & iDt.item_id & "," & v.Rows(i).Cells("QtyUnit_id").Value & ")", "items")
					If ds.Tables(0).Rows.Count > 0 Then
						UnitQtyEqualTo = ds.Tables(0).Rows(0).Item(0)
					End If
				Else
					' Unless the quantity unit was changed (or kept on a merged rescan), quantity
					' and rate share the item's multiplier.
					UnitQtyEqualTo = UnitRateEqualTo
				End If
				' Sets the line's currency to the default currency entry when one exists;
				' otherwise the cells keep their values.
				dtCustomerT = MyDataSet("select * from customer_type where ispostable=1 and vouchertype_id=" & CurrencyVoucherType_Id & " and defa=1", "customer_type")
				If dtCustomerT.Tables(0).Rows.Count > 0 Then
					v.Rows(i).Cells("CurrencyRate_id").Value = dtCustomerT.Tables(0).Rows(0).Item("customertype_id")
					v.Rows(i).Cells("Curr.").Value = dtCustomerT.Tables(0).Rows(0).Item("customertype_name")
				End If
				' Base count is quantity times the quantity multiplier; for example, 2 units with
				' a multiplier of 12 give 24 pieces.
				v.Rows(i).Cells("Total Pcs").Value = MyConvertToCurrency(v.Rows(i).Cells(Qty_Caption).Value * UnitQtyEqualTo)
				v.Rows(i).Cells("Stick Count").Value = MyConvertToCurrency(v.Rows(i).Cells(Qty_Caption).Value * iDt.Packing)
				v.Rows(i).Cells(Weight_Caption).Value = MyConvertToCurrency(v.Rows(i).Cells(Qty_Caption).Value * iDt.Weight)
				' The retail price and minimum rate are scaled to the rate unit; a base price of
				' 10 with a multiplier of 12 shows as 120.
				v.Rows(i).Cells(RetailPrice_Caption).Value = MyConvertToCurrency_X(iDt.retail_price * UnitRateEqualTo, Decimals)
				v.Rows(i).Cells("Min. Rate").Value = MyConvertToCurrency_X(iDt.MinSelling_price * UnitRateEqualTo, Decimals)

				If LineAddedorEdited = 2 Then

					' On an edit, the grid's current rate is converted back to the base unit so
					' the next line restores it. For example, 120 / 12 = 10 and then 10 * 12 =
					' 120, so an edit keeps the user's rate instead of the catalogue price.
					iDt.discounted_price = v.Rows(i).Cells(DiscPrice_Caption).Value / UnitRateEqualTo

				End If
				' A change made in the rate editor takes its typed text directly as the rate-unit
				' price.
				iDt.discounted_price = IIf(sender.name = "Tb_TxtItemsRateC", Tb_TxtItemsRateC.Text, iDt.discounted_price * UnitRateEqualTo)

				v.Rows(i).Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(iDt.discounted_price, Decimals)
				v.Rows(i).Cells("RateUnit_id(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.SelectedValue, iDt.Units_id)
				v.Rows(i).Cells("Rate Unit" & vbCrLf & "(C)").Value = IIf(sender.name = "Cmb_UnitRate", Cmb_UnitRate.Text, iDt.Units_name)
				' Saving is (retail minus the per-base rate) times base quantity. With retail 12,
				' rate 120/12 = 10, qty 2 and a multiplier of 12, this gives (12 - 10) * 24 = 48.
				v.Rows(i).Cells("Saving" & vbCrLf & "(C)").Value = MyConvertToCurrency_X(((iDt.retail_price - (iDt.discounted_price / UnitRateEqualTo)) * qty) * UnitQtyEqualTo, Decimals)
				v.Rows(i).Cells("Trade Offer").Value = 0
				v.Rows(i).Cells("Dist. Disc.").Value = 0
				v.Rows(i).Cells("Sole Disc.").Value = 0

				Select Case sender.name
					Case "Tb_TxtItemsDiscPercent"
						' The discount base is the per-base rate times the base quantity. For rate
						' 120, a multiplier of 12, qty 2 and a multiplier of 12, that is 10 * 24 =
						' 240, and 5% of it gives 12.
						Dim lineDiscValue As Decimal = (((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * Common.MyConvertToDecimal(Tb_TxtItemsDiscPercent.Text)) / 100
						Tb_TxtItemsDiscValue.Text = Common.MyConvertToCurrency_X(lineDiscValue, Decimals)
					Case "Tb_TxtItemsDiscValue"
						Dim lastvaluechanged As Decimal
						' Value to percent is the inverse of the line above; for example, 12 / 240
						' * 100 = 5. A zero value short-circuits to 0% so no division happens.
						If Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) = 0 Then
							lastvaluechanged = 0
						Else
							lastvaluechanged = (((Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) / ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo))) * 100))
						End If
						Tb_TxtItemsDiscPercent.Text = MyConvertToCurrency(lastvaluechanged)
				End Select
				' A new line starts with no discount. The condition below then writes the editor
				' values when the rate is nonzero and both editors hold text, and writes 0
				' otherwise.
				If LineAddedorEdited = 1 Then
					v.Rows(i).Cells("Disc. Value").Value = 0
					v.Rows(i).Cells("Disc.%").Value = 0
				End If
				If iDt.discounted_price <> 0 And Tb_TxtItemsDiscPercent.Text.Length > 0 And Tb_TxtItemsDiscValue.Text.Length > 0 Then
					v.Rows(i).Cells("Disc.%").Value = MyConvertToCurrency(Tb_TxtItemsDiscPercent.Text)
					v.Rows(i).Cells("Disc. Value").Value = Common.MyConvertToCurrency_X(Tb_TxtItemsDiscValue.Text, Decimals)
				Else
					v.Rows(i).Cells("Disc.%").Value = 0
					v.Rows(i).Cells("Disc. Value").Value = 0
				End If



				' The second discount follows exactly the same percent/value rules as the first,
				' using the same base amount.
				Select Case sender.name
					Case "Tb_TxtItemsDisc2Percent"
						Dim lineDisc2Value As Decimal = (((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * Common.MyConvertToDecimal(Tb_TxtItemsDisc2Percent.Text)) / 100
						Tb_TxtItemsDisc2Value.Text = Common.MyConvertToCurrency_X(lineDisc2Value, Decimals)

					Case "Tb_TxtItemsDisc2Value"
						Dim lastvaluechanged As Decimal
						If Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) = 0 Then
							lastvaluechanged = 0
						Else
							lastvaluechanged = (((Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) / ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo))) * 100))
						End If
						Tb_TxtItemsDisc2Percent.Text = MyConvertToCurrency(lastvaluechanged)

				End Select
				If LineAddedorEdited = 1 Then
					v.Rows(i).Cells("Disc2. Value").Value = 0
					v.Rows(i).Cells("Disc2.%").Value = 0
				End If
				If iDt.discounted_price <> 0 And Tb_TxtItemsDisc2Percent.Text.Length > 0 And Tb_TxtItemsDisc2Value.Text.Length > 0 Then
					v.Rows(i).Cells("Disc2.%").Value = MyConvertToCurrency(Tb_TxtItemsDisc2Percent.Text)
					v.Rows(i).Cells("Disc2. Value").Value = Common.MyConvertToCurrency_X(Tb_TxtItemsDisc2Value.Text, Decimals)
				Else
					v.Rows(i).Cells("Disc2.%").Value = 0
					v.Rows(i).Cells("Disc2. Value").Value = 0
				End If


				' Tax editor changes only recompute the paired editor text box. This method does
				' not write them to the grid's tax cells.
				Select Case sender.name
					Case "Tb_TxtItemsTaxPercent"
						Dim lineTaxValue As Decimal = (((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo)) * Common.MyConvertToDecimal(Tb_TxtItemsTaxPercent.Text)) / 100
						Tb_TxtItemsTaxValue.Text = Common.MyConvertToCurrency_X(lineTaxValue, Decimals)
					Case "Tb_TxtItemsTaxValue"

						Dim lastvaluechanged As Decimal
						' Here the zero check is on rate and quantity, the two factors of the
						' divisor, rather than on the typed value.
						If Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) = 0 Or Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) = 0 Then
							lastvaluechanged = 0
						Else
							lastvaluechanged = (((Common.MyConvertToDecimal(Tb_TxtItemsTaxValue.Text) / ((Common.MyConvertToDecimal(Tb_TxtItemsRateC.Text) / UnitRateEqualTo) * (Common.MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * UnitQtyEqualTo))) * 100))
						End If


						Tb_TxtItemsTaxPercent.Text = MyConvertToCurrency(lastvaluechanged)
					Case Else
						If LineAddedorEdited = 1 Then
							' Any sender other than the two tax editors fills the tax cells, but
							' only on a new line; edits keep their existing tax cells.
							' TaxMethod_Id picks one of three bases: a percentage, a per-weight
							' amount or a per-count amount.
							Select Case iDt.TaxMethod_Id
								Case 0
									v.Rows(i).Cells(Tax_Caption & " %").Value = iDt.Tax_Multiplier
									v.Rows(i).Cells(Tax_Caption & " / Weight").Value = 0
									v.Rows(i).Cells(Tax_Caption & " / Count").Value = 0

									' The percentage applies to the base amount after both
									' discounts. For example, (10 * 12 - 0 - 0) * 17 / 100 = 20.4.
									v.Rows(i).Cells(Tax_Caption & " Value").Value = Common.MyConvertToCurrency_X((((((iDt.discounted_price / UnitRateEqualTo) * (v.Rows(i).Cells(Qty_Caption).Value * UnitQtyEqualTo)) - Common.MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - Common.MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * iDt.Tax_Multiplier) / 100), Decimals)
								Case 1
									v.Rows(i).Cells(Tax_Caption & " %").Value = 0
									v.Rows(i).Cells(Tax_Caption & " / Weight").Value = iDt.Tax_Multiplier
									v.Rows(i).Cells(Tax_Caption & " / Count").Value = 0
									' These amounts use the Weight and Stick Count cells, which
									' were already set above from quantity times the item's weight
									' and packing.
									v.Rows(i).Cells(Tax_Caption & " Value").Value = MyConvertToCurrency_X((v.Rows(i).Cells(Weight_Caption).Value * iDt.Tax_Multiplier), Decimals)
								Case 2
									v.Rows(i).Cells(Tax_Caption & " %").Value = 0
									v.Rows(i).Cells(Tax_Caption & " / Weight").Value = 0
									v.Rows(i).Cells(Tax_Caption & " / Count").Value = iDt.Tax_Multiplier
									v.Rows(i).Cells(Tax_Caption & " Value").Value = MyConvertToCurrency_X((v.Rows(i).Cells("Stick Count").Value * iDt.Tax_Multiplier), Decimals)

							End Select

						End If

				End Select

				' The second tax starts at 0 on a new line and an edit keeps it; the rest are
				' reset to 0 on every call, edits included.
				If LineAddedorEdited = 1 Then
					v.Rows(i).Cells(Tax2_Caption & " %").Value = 0
					v.Rows(i).Cells(Tax2_Caption & " Value").Value = 0
				End If
				' Withholding, link, DC and serial-number cells are reset on every call; these are
				' the resets the comment above refers to.
				v.Rows(i).Cells(WHT1_Caption & " %").Value = 0
				v.Rows(i).Cells(WHT1_Caption & " Value").Value = 0
				v.Rows(i).Cells("Linked with").Value = 0
				v.Rows(i).Cells("DC").Value = 0
				v.Rows(i).Cells("S.No.").Value = 0
				' LineAddedorEdited is set on every path into this block, so each processed row
				' gets either the Inserted or the Edited status.
				If LineAddedorEdited = 1 Then
					v.Rows(i).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
				ElseIf LineAddedorEdited = 2 Then
					v.Rows(i).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
				End If

				' An empty transaction-type editor is stored as "Normal".
				v.Rows(i).Cells("Type").Value = IIf(Tb_CmbTransType.Text = "", "Normal", Tb_CmbTransType.Text)


				' A new row is the last row, so selecting the last row selects the line just
				' added. An edit selects row i in place.
				Select Case LineAddedorEdited
					Case 1
						If Grd_SaleTax.RowCount > 0 Then
							Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Grd_SaleTax.Rows.Count - 1).Cells("Item / Product Name")
							Grd_SaleTax.Rows(Grd_SaleTax.Rows.Count - 1).Selected = True
						End If
					Case 2
						If Grd_SaleTax.RowCount > 0 Then
							Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(i).Cells("Item / Product Name")
							Grd_SaleTax.Rows(i).Selected = True
						End If
				End Select
				v = Nothing
				' The totals are recalculated only after every cell of the row has been written;
				' Calc_Amount runs before Update_net.
				Calc_Amount()
				Update_net()
			Else
				Beep()
				MsgBox("Not Found", MsgBoxStyle.Critical)

			End If
		End If
	End Sub

End Class
