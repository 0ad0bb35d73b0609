' Validates the invoice line typed into this editor and copies it into the parent invoice form's
' detail grid, either as a new row or over the row that is current there. SavetoMasterGrid first
' runs a chain of checks: required fields and numeric values, nonzero second and third quantities,
' and optional minimum-rate, last-purchase-rate and stock-balance warnings. A failed check or a No
' answer returns False before any parent row is written. The window caption chooses the branch,
' and both branches fill largely the same columns, with hidden columns receiving 0 or an empty
' string and serial rows mirrored into the parent's serial grid when compact serial inventory is
' on. Afterwards the parent recalculates and, when set to save directly, saves the invoice at
' once.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_SaleTaxInvoiceAddEdit3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once the parent grid has been written and refreshed, and False whenever a check
    ''' fails or the user answers No. The checks run in a fixed order: hard validation, the
    ''' Qty2/Qty3 check, the rate warnings, the zero-quantity prompt, then the stock balance. Each
    ''' one that stops the save returns before the Select Case, so a refused line never leaves a
    ''' half-filled row in the parent grid.
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean
        ' Or does not short-circuit, so every operand is evaluated. The item id and the four unit
        ' combos must be non-empty. Qty, Rate, Carry and Zakat must parse as numbers, so a blank
        ' quantity box stops here. A quantity of 0 passes this check and is handled by the
        ' confirmation further down.
        If SlcMultiCombo_Item.MyId = "" Or Cmb_Units.Text = "" Or Cmb_UnitRate.Text = "" Or Not IsNumeric(Txt_Qty.Text) Or Not IsNumeric(Txt_Rate.Text) Or Cmb_UnitCarry.Text = "" Or Not IsNumeric(Txt_Carry.Text) Or Cmb_UnitZakat.Text = "" Or Not IsNumeric(Txt_Zakat.Text) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscOnRate.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscPercent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscValue.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Disc2OnRate.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Disc2Percent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Disc2Value.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_TaxPercent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_TaxValue.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Tax2Percent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Tax2Value.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Wht1Percent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Wht1Value.Text)) Then
            MsgBox("Incomplete Data")
            Return False
        End If
        ' Qty2 and Qty3 must both be nonzero. Unlike the zero check on the main quantity, this one
        ' refuses outright with no prompt. It also keeps the Amount (Forex) division by Qty2 in
        ' the edit branch away from zero.
        If Common.MyConvertToDecimal(Txt_Qty2.Text) = 0 Or Common.MyConvertToDecimal(Txt_Qty3.Text) = 0 Then
            MsgBox("Incomplete Data (2/3)")
            Return False
        End If
        ' This is a soft warning only. A rate below the minimum shows a Yes/No prompt, and Yes
        ' continues. For example, a rate of 90 against a minimum of 100 asks the user, while a
        ' rate of 100 passes silently.
        If SourceForm.RateMinMaxWarning_Enabled = 1 Then
            If Common.MyConvertToDecimal(Txt_Rate.Text) < Common.MyConvertToDecimal(Txt_MinRateC.Text) Then
                Dim MyMsg As Integer = MsgBox("Given " & SourceForm.DiscPrice_Caption & " is less than minimum defined rates" & vbNewLine & "Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If MyMsg = vbNo Then
                    SavetoMasterGrid = False
                    Exit Function
                End If
            End If
        End If
        ' Fetches the rate of the most recent purchase line for this item, meaning the highest
        ' saletaxd_id whose master carries the parent's purchase voucher type. A lower entered
        ' rate prompts the user. If the item has never been purchased, no row comes back and no
        ' warning is shown. Example: a last purchase at 120 with 110 entered asks the user, while
        ' 130 entered passes.
        If SourceForm.SaleRateCannotLessThanPurchaseRate_Enabled = 1 Then
            Dim MstDs As DataSet = Common.MyDataSet("select rate from saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id where vouchertype_id=" & SourceForm.PurchaseVoucherType_Id & " and item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId) & " order by saletaxd_id desc limit 1", "saletax_d")
            If MstDs.Tables(0).Rows.Count > 0 Then
                If Common.MyConvertToDecimal(Txt_Rate.Text) < MstDs.Tables(0).Rows(0).Item(0) Then
                    Dim MyMsg As Integer = MsgBox("Wrong rate, Are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    If MyMsg = vbNo Then
                        SavetoMasterGrid = False
                        Exit Function
                    End If
                End If
            End If
        End If

        ' A zero quantity got past the numeric check above, so here it only needs confirmation. No
        ' returns False and Yes carries on.
        If Common.MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Dim MyMsg As MsgBoxResult = MsgBox("Qty is zero.  Are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If MyMsg = MsgBoxResult.No Then
                SavetoMasterGrid = False
                Exit Function
            End If
        End If

        ' Calls the quantity box's LostFocus handler directly. Its handling of the entered
        ' quantity therefore happens before the balance comparison and before any value is copied,
        ' even when focus never left that box.
        Txt_Qty_LostFocus(Me, Nothing)
        ' The balance rule applies only when the parent shows item balances, QtyPositve is 0 and
        ' the entered quantity exceeds the quantity in hand. Example: a balance of 5 with 8
        ' entered triggers it. Action 1 asks the user, action 2 refuses, and any other action id
        ' lets the line through without a message.
        If SourceForm.ItemBalance_Visible = 1 And Common.MyConvertToDecimal(Txt_BalQtyC.Text) < Common.MyConvertToDecimal(Txt_Qty.Text) And SourceForm.QtyPositve = 0 Then
            Select Case SourceForm.Action_IssueQtyIsNegative_Id
                Case 1
                    Dim MyMsg1 As MsgBoxResult = MsgBox("Issue qty is less than the balance Qty." & vbNewLine & "Do you want to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    If MyMsg1 = MsgBoxResult.No Then
                        SavetoMasterGrid = False
                        Exit Function
                    End If
                Case 2
                    MsgBox("Issue qty is less than the balance Qty.")
                    SavetoMasterGrid = False
                    Exit Function
            End Select
        End If

        ' The branch is picked by matching the whole window caption against the parent's caption
        ' with an "Add New " or "Edit " prefix. A caption matching neither writes no row, but the
        ' code below still refreshes the parent and returns True.
        Select Case Me.Text
            Case "Add New " & SourceForm.Text
                Dim DGV As DataGridView = SourceForm.Grd_SaleTax
                ' The new row is appended at the end, and every following write addresses it as
                ' Rows.Count - 1. Several column names are taken from the parent's caption
                ' properties, so those captions must match the parent grid's column names or the
                ' cell lookups fail.
                DGV.Rows.Add()
                DGV.Rows(DGV.Rows.Count - 1).Cells("Trans #").Value = Txt_SaleTaxdId.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Job_SaleTaxD_id").Value = SlcMultiCombo_Job.MyId
                DGV.Rows(DGV.Rows.Count - 1).Cells("Order").Value = SlcMultiCombo_Job.MyText

                ' Stores the selected index of the IMEI/quantity combo, not its text. The edit
                ' branch compares that same index against 1 when it decides whether to rebuild
                ' serial rows.
                DGV.Rows(DGV.Rows.Count - 1).Cells("QtyIMEI_Id").Value = Cmb_QtyIMEI.SelectedIndex

                DGV.Rows(DGV.Rows.Count - 1).Cells("Group").Value = Txt_GroupTag.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("TaxMethod_Id").Value = TaxMethod_Id
                DGV.Rows(DGV.Rows.Count - 1).Cells("Contract_Id").Value = SlcMultiCombo_Contract.MyId
                DGV.Rows(DGV.Rows.Count - 1).Cells("Contract #").Value = SlcMultiCombo_Contract.MyText
                ' The add branch converts both location ids to decimals before storing them. The
                ' edit branch stores MyId exactly as the combo returns it.
                DGV.Rows(DGV.Rows.Count - 1).Cells("From Location #").Value = Common.MyConvertToDecimal(SlcMultiCombo_FromLocation.MyId)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                DGV.Rows(DGV.Rows.Count - 1).Cells("To Location #").Value = Common.MyConvertToDecimal(SlcMultiCombo_ToLocation.MyId)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
                DGV.Rows(DGV.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Barcode_Caption).Value = Txt_Barcode.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Item / Product Name").Value = SlcMultiCombo_Item.MyText
                ' When Serialized_Inventory_Compact is 0, the single serial and its five
                ' attributes live on the detail row itself. Attrib1 comes from the expiry picker,
                ' formatted as an abbreviated month, a two-digit day and a four-digit year.
                If SourceForm.Serialized_Inventory_Compact = 0 Then
                    DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = SlcMultiCombo_Serial.MyText
                    DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = Date.Parse(Dt_Expiry.Value).ToString("MMM dd, yyyy")
                    DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = Cmb_Attrib2.Text
                    DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = Cmb_Attrib3.Text
                    DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = Cmb_Attrib4.Text
                    DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = Cmb_Attrib5.Text
                ElseIf SourceForm.Serialized_Inventory_Compact = 1 Then
                    ' When the flag is 1, every row of this editor's serial grid is appended to
                    ' the parent's serial grid, tagged with the item id and marked Inserted. This
                    ' lets one detail line carry several serials. Any other flag value writes no
                    ' serial data at all.
                    For Line_No As Integer = 0 To Grd_Serial.Rows.Count - 1
                        SourceForm.Grd_Serial.Rows.Add()
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.SerialNumber_Caption).Value
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib1_Caption).Value
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib2_Caption).Value
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib3_Caption).Value
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib4_Caption).Value
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib5_Caption).Value
                        SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                    Next
                End If

                ' The quantity in hand is converted to a decimal, while the three quantity columns
                ' receive the raw text of their boxes.
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Qty_Caption & " in Hand").Value = Common.MyConvertToDecimal(Txt_BalQtyC.Text)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Qty2_Caption).Value = Txt_Qty2.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Qty3_Caption).Value = Txt_Qty3.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Qty_Caption).Value = Txt_Qty.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("QtyUnit_id").Value = Cmb_Units.SelectedValue
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Qty_Caption & " Unit").Value = Cmb_Units.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("CurrencyRate_id").Value = SourceForm.Cmb_Currency.SelectedValue
                DGV.Rows(DGV.Rows.Count - 1).Cells("Curr.").Value = SourceForm.Cmb_Currency.Text
                ' IIf evaluates both of its arguments and returns the first only when the
                ' condition holds, so hidden columns get 0. The retail price and saving values are
                ' stored only when both the rate column and the saving column are visible. The
                ' discounted price needs only the rate column.
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.RetailPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_RateMax.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.DiscPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1, Txt_Rate.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Saving" & vbNewLine & "(C)").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_Saving.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("RateUnit_id(C)").Value = Cmb_UnitRate.SelectedValue
                DGV.Rows(DGV.Rows.Count - 1).Cells("Rate Unit" & vbNewLine & "(C)").Value = Cmb_UnitRate.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Min. Rate").Value = Txt_MinRateC.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Carry_Caption).Value = Common.MyConvertToDecimal(Txt_Carry.Text)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Carry_UnitId").Value = Cmb_UnitCarry.SelectedValue
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Carry_Caption & " Unit").Value = Cmb_UnitCarry.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Zakat_Caption).Value = Common.MyConvertToDecimal(Txt_Zakat.Text)
                DGV.Rows(DGV.Rows.Count - 1).Cells("zakat_unitid").Value = Cmb_UnitZakat.SelectedValue
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Zakat_Caption & " Unit").Value = Cmb_UnitZakat.Text
                ' A value of 1 in Foc_AddQtyDeductValue stores "Add Quantity", and any other value
                ' stores "Deduct Value". Only the add branch writes this cell, so editing a line
                ' leaves its earlier choice in place.
                DGV.Rows(DGV.Rows.Count - 1).Cells("Add Qty / Deduct Value").Value = IIf(Foc_AddQtyDeductValue = 1, "Add Quantity", "Deduct Value")
                ' Each discount, tax and withholding pair follows the same pattern. The editor's
                ' value is kept only when the rate column and that pair's own visibility flag are
                ' both 1, and otherwise 0 is stored.
                DGV.Rows(DGV.Rows.Count - 1).Cells("Trade Offer").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TO_Active = 1, Txt_TradeOffer.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Dist. Disc.").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.distdisc_Active = 1, Txt_DistDisc.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Sole Disc.").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.soledisc_Active = 1, Txt_SoleDisc.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Disc.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscPercent.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Disc. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscValue.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Disc2.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Percent.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("Disc2. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Value.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxPercent.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxValue.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " / Weight").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerWeight_Visible = 1, Txt_TaxByWeightValue.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Tax_Caption & " / Count").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerCount_Visible = 1, Txt_TaxByCountValue.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Tax2_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Percent.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.Tax2_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Value.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.WHT1_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Percent.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.WHT1_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Value.Text, 0)
                DGV.Rows(DGV.Rows.Count - 1).Cells("AmountMax").Value = LineTotalBeforeDiscountMax

                ' Amount is the line total after withholding multiplied by the parent's exchange
                ' rate. Example: a line total of 250 at an exchange rate of 3 stores 750.
                DGV.Rows(DGV.Rows.Count - 1).Cells("Amount").Value = (Common.MyConvertToDecimal(Txt_LineTotalAfterWHT.Text) * Common.MyConvertToDecimal(SourceForm.Txt_ExchangeRate.Text))
                DGV.Rows(DGV.Rows.Count - 1).Cells("DC").Value = Common.MyConvertToDecimal(Txt_DcdId.Text)
                DGV.Rows(DGV.Rows.Count - 1).Cells("S.No.").Value = Txt_Seq.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Type").Value = Cmb_TransType.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Qty. Type").Value = Cmb_QtyType.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Comm.%").Value = Txt_CommPercent.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Comm. Value").Value = Txt_CommValue.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Total after Comm.").Value = Txt_LineTotalAfterComm.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Shp/Chg").Value = Txt_Shipment.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("GST/Shp %").Value = Txt_GstOnShipmentPercent.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("GST/Shp Value").Value = Txt_GstOnShipmentValue.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Total After GST/Shp.").Value = Txt_LineTotalAfterGstOnShipment.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("IBFT %").Value = Txt_IbftPercent.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("IBFT Value").Value = Txt_IbftValue.Text
                DGV.Rows(DGV.Rows.Count - 1).Cells("Total after IBFT.").Value = Txt_LineTotalAfterIbft.Text
                ' Processes pending window messages so the parent grid can repaint partway through
                ' the method.
                Application.DoEvents()

                ' MyWeight is a Decimal, so the product keeps its fraction before it is
                ' formatted. For example, qty 3 × weight 2.5 = 7.5 is stored as 7.5.
                Dim MyWeight As Decimal = 0
                Dim UnitEquals = Common.UnitEqualTo(SlcMultiCombo_Item.MyId, Cmb_Units.SelectedValue)
                MyWeight += Common.MyConvertToDecimal(Txt_Qty.Text) * Common.MyConvertToDecimal(Txt_Weight.Text)
                Application.DoEvents()
                ' The weight from the step above is formatted with the parent's Decimals setting
                ' before it is stored.
                DGV.Rows(DGV.Rows.Count - 1).Cells("Weight").Value = Common.MyConvertToCurrency_X(MyWeight, SourceForm.Decimals)

                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.LineRemark_Caption).Value = IIf(SourceForm.LineRemarks_Visible = 1, Txt_LineRemarks.Text, "")
                DGV.Rows(DGV.Rows.Count - 1).Cells(SourceForm.LineRemark2_Caption).Value = IIf(SourceForm.LineRemarks2_Visible = 1, Txt_LineRemarks2.Text, "")
                ' New rows are marked Inserted, while the edit branch marks its row Edited, so the
                ' status cell shows which path last wrote the row.
                DGV.Rows(DGV.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted

                ' Makes the new row current and selected. Because the edit branch writes to
                ' whatever row is current in the parent grid, an immediate edit will target this
                ' new row.
                If DGV.RowCount > 0 Then
                    DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells("Item / Product Name")
                    DGV.Rows(DGV.Rows.Count - 1).Selected = True
                End If

                Application.DoEvents()
                ' Clears only the local reference. The parent grid itself is unaffected.
                DGV = Nothing
            Case "Edit " & SourceForm.Text
                Dim DGV As DataGridView = SourceForm.Grd_SaleTax
                ' When asset tags are shown, the line's quantity may not drop below the number of
                ' tags already stored for this detail id. Example: with 4 tags, a quantity of 3 is
                ' refused and 4 is accepted. The refusal returns before any cell is overwritten.
                If SourceForm.AssetTag_Visible = 1 Then
                    Dim Ds1 As DataSet = Common.MyDataSet("select count(saletaxd_id) from saletax_d_assettag where saletaxd_id=" & Common.MyConvertToDecimal(Txt_SaleTaxdId.Text), "saletax_d_assettag")
                    If Ds1.Tables(0).Rows(0).Item(0) > Common.MyConvertToDecimal(Txt_Qty.Text) Then
                        MsgBox(Ds1.Tables(0).Rows(0).Item(0) & " Asset-tags found, while new entered qty is " & Txt_Qty.Text & vbNewLine & "Please enter qty more than " & Ds1.Tables(0).Rows(0).Item(0) & " or delete the un-used Asset-tags first", MsgBoxStyle.Critical)
                        Return False
                    End If
                End If

                ' The old item id must be read before the Item # cell is overwritten a few lines
                ' below. The serial rebuild uses it to find this line's previous serial rows, so
                ' moving this read later would match against the new item instead.
                Dim OldItem_Id As Object = DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Item #").Value
                ' Every write in this branch goes to the row at the parent grid's current cell. If
                ' the parent's selection changes while the editor is open, a different row will be
                ' overwritten.
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Trans #").Value = Txt_SaleTaxdId.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Job_SaleTaxD_id").Value = SlcMultiCombo_Job.MyId
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Order").Value = SlcMultiCombo_Job.MyText
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Group").Value = Txt_GroupTag.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("TaxMethod_Id").Value = TaxMethod_Id
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Contract_Id").Value = SlcMultiCombo_Contract.MyId
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Contract #").Value = SlcMultiCombo_Contract.MyText
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("To Location #").Value = SlcMultiCombo_ToLocation.MyId
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Barcode_Caption).Value = Txt_Barcode.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Item / Product Name").Value = SlcMultiCombo_Item.MyText
                If SourceForm.Serialized_Inventory_Compact = 0 Then
                    DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.SerialNumber_Caption).Value = SlcMultiCombo_Serial.MyText
                    DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value = Date.Parse(Dt_Expiry.Value).ToString("MMM dd, yyyy")
                    DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Attrib2_Caption).Value = Cmb_Attrib2.Text
                    DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Attrib3_Caption).Value = Cmb_Attrib3.Text
                    DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Attrib4_Caption).Value = Cmb_Attrib4.Text
                    DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Attrib5_Caption).Value = Cmb_Attrib5.Text
                ElseIf SourceForm.Serialized_Inventory_Compact = 1 Then
                    ' Serial rows are rebuilt only when the IMEI/quantity combo is at index 1.
                    ' Otherwise the parent's serial rows stay exactly as they were.
                    If Cmb_QtyIMEI.SelectedIndex = 1 Then
                        ' The loop walks backwards so that RemoveAt does not shift the indices of
                        ' rows that have not been visited yet.
                        For Line_No As Integer = SourceForm.Grd_Serial.Rows.Count - 1 To 0 Step -1
                            ' The rows replaced are those of the line's item before the edit,
                            ' which Fill_Serial copied into this editor.
                            If SourceForm.Grd_Serial.Rows(Line_No).Cells("Item #").Value = OldItem_Id Then
                                SourceForm.Grd_Serial.Rows.RemoveAt(Line_No)
                            End If
                        Next
                        ' Unlike the add branch, the copied rows keep the Edit_Status and
                        ' visibility they had in this editor, so rows hidden here stay hidden in
                        ' the parent.
                        For Line_No As Integer = 0 To Grd_Serial.Rows.Count - 1
                            SourceForm.Grd_Serial.Rows.Add()
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.SerialNumber_Caption).Value
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib1_Caption).Value
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib2_Caption).Value
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib3_Caption).Value
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib4_Caption).Value
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = Grd_Serial.Rows(Line_No).Cells(SourceForm.Attrib5_Caption).Value
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Cells("Edit_Status").Value = Grd_Serial.Rows(Line_No).Cells("Edit_Status").Value
                            SourceForm.Grd_Serial.Rows(SourceForm.Grd_Serial.Rows.Count - 1).Visible = Grd_Serial.Rows(Line_No).Visible
                        Next
                    End If
                End If

                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption & " in Hand").Value = Common.MyConvertToDecimal(Txt_BalQtyC.Text)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Qty2_Caption).Value = Txt_Qty2.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Qty3_Caption).Value = Txt_Qty3.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value = Txt_Qty.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("QtyUnit_id").Value = Cmb_Units.SelectedValue
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption & " Unit").Value = Cmb_Units.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("CurrencyRate_id").Value = SourceForm.Cmb_Currency.SelectedValue
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Curr.").Value = SourceForm.Cmb_Currency.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_RateMax.Text, 0)
                ' In the edit branch, the minimum rate is looked up again through Item_Detail
                ' rather than copied from the editor box. The lookup uses the customer, item,
                ' serial, expiry, attributes, company, fiscal year and quantity unit, so it
                ' reflects any of those that changed during the edit.
                Dim MyData As Frm_SaleTaxInvoice3.iDetail
                MyData = SourceForm.Item_Detail(SourceForm, SourceForm.Item_VoucherTypeId, Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "", SlcMultiCombo_Item.MyId, SlcMultiCombo_Serial.MyText, Dt_Expiry.Value, Cmb_Attrib2.Text, Cmb_Attrib3.Text, Cmb_Attrib4.Text, Cmb_Attrib5.Text, SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, Cmb_Units.SelectedValue, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Min. Rate").Value = MyData.MinSelling_price
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1, Txt_Rate.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value = Cmb_UnitRate.SelectedValue
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Rate Unit" & vbNewLine & "(C)").Value = Cmb_UnitRate.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Saving" & vbNewLine & "(C)").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_Saving.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Carry_Caption).Value = Common.MyConvertToDecimal(Txt_Carry.Text)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Carry_UnitId").Value = Cmb_UnitCarry.SelectedValue
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Carry_Caption & " Unit").Value = Cmb_UnitCarry.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Zakat_Caption).Value = Common.MyConvertToDecimal(Txt_Zakat.Text)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("zakat_unitid").Value = Cmb_UnitZakat.SelectedValue
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Zakat_Caption & " Unit").Value = Cmb_UnitZakat.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Trade Offer").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TO_Active = 1, Txt_TradeOffer.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Dist. Disc.").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.distdisc_Active = 1, Txt_DistDisc.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Sole Disc.").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.soledisc_Active = 1, Txt_SoleDisc.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Disc.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscPercent.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Disc. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscValue.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Disc2.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Percent.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Disc2. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount2_Visible = 1, Txt_Disc2Value.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxPercent.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxValue.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Weight").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerWeight_Visible = 1, Txt_TaxByWeightValue.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Count").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxPerCount_Visible = 1, Txt_TaxByCountValue.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Tax2_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Percent.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.Tax2_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Value.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Percent.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Value.Text, 0)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("AmountMax").Value = LineTotalBeforeDiscountMax

                ' Only the edit branch writes Amount (Forex), and only when the Qty2 column is
                ' visible. It is the line total after withholding divided by Qty2, which the
                ' earlier check keeps nonzero. Example: 600 over 4 gives 150.
                If SourceForm.Qty2_Visible = 1 Then
                    DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Amount" & vbNewLine & "(Forex)").Value = (Common.MyConvertToDecimal(Txt_LineTotalAfterWHT.Text) / Common.MyConvertToDecimal(Txt_Qty2.Text))
                End If
                ' The edit branch stores the line total multiplied by the invoice exchange rate,
                ' as the add branch does.
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Amount").Value = (Common.MyConvertToDecimal(Txt_LineTotalAfterWHT.Text) * Common.MyConvertToDecimal(SourceForm.Txt_ExchangeRate.Text))
                ' The DC cell receives the delivery-challan detail id converted to a decimal.
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("DC").Value = Common.MyConvertToDecimal(Txt_DcdId.Text)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("S.No.").Value = Txt_Seq.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Type").Value = Cmb_TransType.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Qty. Type").Value = Cmb_QtyType.Text
                Application.DoEvents()

                ' Computed the same way as the add branch: qty 3 × weight 2.5 gives 7.5.
                Dim MyWeight As Decimal = 0
                ' Recomputes the weight from the current quantity and per-unit weight, so changing
                ' either during an edit changes the stored weight.
                Dim UnitEquals = Common.UnitEqualTo(SlcMultiCombo_Item.MyId, Cmb_Units.SelectedValue)
                MyWeight += Common.MyConvertToDecimal(Txt_Qty.Text) * Common.MyConvertToDecimal(Txt_Weight.Text)
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Weight").Value = Common.MyConvertToCurrency_X(MyWeight, SourceForm.Decimals)

                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.LineRemark_Caption).Value = IIf(SourceForm.LineRemarks_Visible = 1, Txt_LineRemarks.Text, "")
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells(SourceForm.LineRemark2_Caption).Value = IIf(SourceForm.LineRemarks2_Visible = 1, Txt_LineRemarks2.Text, "")
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Comm.%").Value = Txt_CommPercent.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Comm. Value").Value = Txt_CommValue.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Total after Comm.").Value = Txt_LineTotalAfterComm.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Shp/Chg").Value = Txt_Shipment.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("GST/Shp %").Value = Txt_GstOnShipmentPercent.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("GST/Shp Value").Value = Txt_GstOnShipmentValue.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Total After GST/Shp.").Value = Txt_LineTotalAfterGstOnShipment.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("IBFT %").Value = Txt_IbftPercent.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("IBFT Value").Value = Txt_IbftValue.Text
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Total after IBFT.").Value = Txt_LineTotalAfterIbft.Text
                ' Marks the row Edited, even when it was Inserted earlier and has not yet been
                ' saved.
                DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                Application.DoEvents()

                ' Reselects the same row and puts the current cell on its name column, keeping the
                ' parent's position on the edited line.
                If DGV.RowCount > 0 Then
                    DGV.Rows(DGV.CurrentCellAddress.Y).Selected = True
                    DGV.CurrentCell = DGV.Rows(DGV.CurrentCellAddress.Y).Cells("Item / Product Name")
                End If
                DGV = Nothing
        End Select
        ' Both branches meet here, so the parent refresh and the optional save run after either an
        ' add or an edit.
        Application.DoEvents()

        ' Runs only after the grid has been written, so anything the parent computes from its rows
        ' includes this line. Control.Update then repaints any invalidated parts of the parent
        ' form straight away.
        SourceForm.Update_net()
        SourceForm.Update()
        ' When direct saving is on, the parent is switched to "Edit" mode and the whole invoice is
        ' saved right away, using the arguments passed here.
        If SourceForm.SaveDirect_Id = 1 Then
            SourceForm.AddorEdit = "Edit"
            SourceForm.save_saletax(False, True, Nothing)
        End If
        ' Reached after the refresh and any direct save, including the case where the caption
        ' matched neither branch.
        SavetoMasterGrid = True
    End Function
End Class
