' Validates the line-item fields of the sale tax invoice entry dialog and copies them into one row
' of the owning form's Grd_SaleTax grid. It either appends a new row or overwrites the current
' one. Checks run in a fixed order: completeness, rate drift from a reference rate, minimum rate,
' zero quantity, then stock balance. Any refusal returns False before the grid is touched. Display
' settings on SourceForm decide whether rate, discount, tax and withholding values are copied or
' replaced by 0, and once the row is written the owning form is refreshed and the line's pictures
' are handed to its picture grid, keyed by the line id.
Imports iGreen.Controls.uControls
Partial Public Class Frm_SaleTaxInvoiceAddEdit
    Inherits Form

    ''' <summary>
    ''' Returns True once the row has been written; False means validation failed or the user
    ''' declined a warning, and in that case no grid cell has been changed.
    ''' </summary>
    Private Function SavetoMasterGrid() As Boolean
        ' Item and all unit selections must be non-empty, and every quantity, rate, discount, tax
        ' and withholding field must be numeric; any single failure shows one generic message and
        ' stops.
        If SlcMultiCombo_Item.MyId = "" Or Cmb_Units.Text = "" Or Cmb_UnitRate.Text = "" Or Not IsNumeric(Txt_Qty.Text) _
        Or Not IsNumeric(Txt_Rate.Text) Or Not IsNumeric(Txt_RateMax.Text) _
        Or Not IsNumeric(Txt_Saving.Text) Or Not IsNumeric(Txt_TradeOffer.Text) _
        Or Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscOnRate.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscPercent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_DiscValue.Text)) _
        Or Not IsNumeric(Common.MyConvertToDecimal(Txt_TaxPercent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_TaxValue.Text)) _
        Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Tax2Percent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Tax2Value.Text)) _
        Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Wht1Percent.Text)) Or Not IsNumeric(Common.MyConvertToDecimal(Txt_Wht1Value.Text)) _
        Or Cmb_UnitRateMax.Text = "" Or Cmb_UnitSaving.Text = "" Then
            MsgBox("Incomplete Data")
            Return False
        End If

        ' Txt_Rate.Tag holds a reference rate, which the prompt describes as the rate given to the
        ' same party in the last bill. A Tag of 0 or less skips this check, which also keeps the
        ' division below from dividing by zero.
        If Txt_Rate.Tag > 0 Then
            ' Relative difference in percent. With a Tag of 100 and a rate of 106 this gives 6,
            ' which is above 5, so the user is asked. A rate of 105 gives exactly 5 and passes
            ' without a prompt.
            If Math.Abs(Txt_Rate.Tag - Common.MyConvertToDecimal(Txt_Rate.Text)) / Txt_Rate.Tag * 100 > 5 Then
                Dim result As Integer
                result = MsgBox("Given item rate has a major difference with the rate given to the same party in the last bill" & vbCrLf & _
                                "Do you want to continue with the same rate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If result = vbNo Then
                    Return False
                Else
                    ' Accepting the difference is logged under SourceForm.Tag with the item name,
                    ' then the entered rate and the reference rate separated by a slash, for
                    ' example "106/100".
                    Common.Log(SourceForm.Tag, "RATE DIFF. BYPASSED: " & SlcMultiCombo_Item.MyText & " " & Txt_Rate.Text & "/" & Txt_Rate.Tag, "")
                End If

            End If

        End If

        ' The minimum-rate warning depends on a setting of the owning form. For example, a rate of
        ' 90 against a minimum of 95 prompts the user, who may still continue.
        If SourceForm.RateMinMaxWarning_Enabled = 1 Then
            If Common.MyConvertToDecimal(Txt_Rate.Text) < Common.MyConvertToDecimal(Txt_MinRateC.Text) Then
                Dim result As Integer
                result = MsgBox("Given " & SourceForm.DiscPrice_Caption & " is less than minimum defined rates" & vbCrLf & _
                                "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

                If result = vbNo Then
                    Return False
                End If
            End If
        End If

        ' A zero quantity is allowed, but only after the user confirms it.
        If Common.MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Dim result As MsgBoxResult
            result = MsgBox("Qty is zero.  Are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If result = MsgBoxResult.No Then
                Return False
            End If
        End If

        ' The stock check applies only when the balance column is shown and QtyPositve is 0. For
        ' example, a balance of 4 against a quantity of 6 triggers it.
        If SourceForm.ItemBalance_Visible = 1 And Common.MyConvertToDecimal(Txt_BalQtyC.Text) < Common.MyConvertToDecimal(Txt_Qty.Text) And SourceForm.QtyPositve = 0 Then
            ' Action 1 asks and lets the user proceed, and action 2 blocks the line outright. Any
            ' other value lets the line through without a message.
            Select Case SourceForm.Action_IssueQtyIsNegative_Id
                Case 1
                    Dim result As MsgBoxResult
                    result = MsgBox("Stock is not present for this item." & vbCrLf & "Do you want to proceed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    If result = vbNo Then
                        Return False
                    End If
                Case 2
                    MsgBox("Stock is not present for this item.", MsgBoxStyle.Critical)
                    Return False
            End Select
        End If

        ' The mode comes from the dialog caption, which must equal "Add New " or "Edit " followed
        ' by SourceForm's caption. Any other caption writes no row but still runs the refresh and
        ' picture steps at the end.
        Select Case Me.Text
            Case "Add New " & SourceForm.Text
                ' Add appends an empty row and then always addresses the last row, so every cell
                ' assignment below lands on the newly added line.
                With SourceForm.Grd_SaleTax
                    .Rows.Add()
                    ' Cells are found by header name, and several headers are captions
                    ' configurable on SourceForm, so the grid's columns must carry exactly these
                    ' names.
                    .Rows(.Rows.Count - 1).Cells("Trans #").Value = Txt_SaleTaxdId.Text 'Text is SaleTaid
                    .Rows(.Rows.Count - 1).Cells("Job_SaleTaxD_id").Value = SlcMultiCombo_Job.MyId
                    .Rows(.Rows.Count - 1).Cells("Order").Value = SlcMultiCombo_Job.MyText
                    .Rows(.Rows.Count - 1).Cells("From Location #").Value = Common.MyConvertToDecimal(SlcMultiCombo_FromLocation.MyId)
                    .Rows(.Rows.Count - 1).Cells(SourceForm.FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                    .Rows(.Rows.Count - 1).Cells("To Location #").Value = Common.MyConvertToDecimal(SlcMultiCombo_ToLocation.MyId)
                    .Rows(.Rows.Count - 1).Cells(SourceForm.ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
                    .Rows(.Rows.Count - 1).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                    .Rows(.Rows.Count - 1).Cells(SourceForm.Barcode_Caption).Value = Txt_Barcode.Text
                    .Rows(.Rows.Count - 1).Cells("Item / Product Name").Value = SlcMultiCombo_Item.MyText
                    .Rows(.Rows.Count - 1).Cells(SourceForm.SerialNumber_Caption).Value = SlcMultiCombo_Serial.MyText
                    ' Expiry is stored as formatted text (short month name, two-digit day,
                    ' four-digit year) rather than as a date value.
                    .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib1_Caption).Value = Date.Parse(Dt_Expiry.Value).ToString("MMM dd, yyyy")
                    .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib2_Caption).Value = Cmb_Attrib2.Text
                    .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib3_Caption).Value = Cmb_Attrib3.Text
                    .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib4_Caption).Value = Cmb_Attrib4.Text
                    .Rows(.Rows.Count - 1).Cells(SourceForm.Attrib5_Caption).Value = Cmb_Attrib5.Text
                    .Rows(.Rows.Count - 1).Cells(SourceForm.Qty2_Caption).Value = Txt_Qty2.Text
                    .Rows(.Rows.Count - 1).Cells("Qty").Value = Txt_Qty.Text
                    .Rows(.Rows.Count - 1).Cells("QtyUnit_id(C)").Value = Cmb_Units.SelectedValue
                    .Rows(.Rows.Count - 1).Cells("Qty Unit").Value = Cmb_Units.Text
                    .Rows(.Rows.Count - 1).Cells("CurrencyRate_id").Value = SourceForm.Cmb_Currency.SelectedValue
                    .Rows(.Rows.Count - 1).Cells("Curr.").Value = SourceForm.Cmb_Currency.Text

                    ' Retail price is copied only when both the rate column and the saving column
                    ' are shown; otherwise 0 is stored. The same pattern zeroes the saving, trade
                    ' offer, discount, tax, tax2 and withholding cells when their settings are
                    ' off.
                    .Rows(.Rows.Count - 1).Cells(SourceForm.RetailPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_RateMax.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("RateMaxUnitC_id").Value = Cmb_UnitRateMax.SelectedValue
                    .Rows(.Rows.Count - 1).Cells(SourceForm.RetailPrice_Caption & " Unit").Value = Cmb_UnitRateMax.Text

                    .Rows(.Rows.Count - 1).Cells(SourceForm.DiscPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1, Txt_Rate.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("RateUnitC_id").Value = Cmb_UnitRate.SelectedValue
                    .Rows(.Rows.Count - 1).Cells(SourceForm.DiscPrice_Caption & " Unit").Value = Cmb_UnitRate.Text

                    .Rows(.Rows.Count - 1).Cells("Saving").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_Saving.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("SavingUnitC_id").Value = Cmb_UnitSaving.SelectedValue
                    .Rows(.Rows.Count - 1).Cells("Saving Unit").Value = Cmb_UnitSaving.Text

                    .Rows(.Rows.Count - 1).Cells("Min. Rate").Value = Txt_MinRateC.Text
                    ' Minimum rate has no unit selector of its own and reuses the rate's unit.
                    .Rows(.Rows.Count - 1).Cells("RateMinUnitC_id").Value = Cmb_UnitRate.SelectedValue

                    ' Stored as readable text rather than as the flag. Only a value of 1 maps to
                    ' "Add Quantity", so 0 or any other value reads as "Deduct Value".
                    .Rows(.Rows.Count - 1).Cells("Add Qty / Deduct Value").Value = IIf(Foc_AddQtyDeductValue = 1, "Add Quantity", "Deduct Value")
                    .Rows(.Rows.Count - 1).Cells("Trade Offer").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TO_Active = 1, Txt_TradeOffer.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("Disc.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscPercent.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("Disc. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscValue.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("Amount Excl. Tax").Value = Txt_LineTotalBeforeTax.Text

                    .Rows(.Rows.Count - 1).Cells("Tax %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxPercent.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("Tax Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxValue.Text, 0)

                    .Rows(.Rows.Count - 1).Cells("Tax2 %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Percent.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("Tax2 Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Value.Text, 0)

                    .Rows(.Rows.Count - 1).Cells("Wht1 %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Percent.Text, 0)
                    .Rows(.Rows.Count - 1).Cells("Wht1 Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Value.Text, 0)

                    .Rows(.Rows.Count - 1).Cells("AmountMax").Value = LineTotalBeforeDiscountMax
                    .Rows(.Rows.Count - 1).Cells("Amount").Value = Txt_LineTotal.Text
                    .Rows(.Rows.Count - 1).Cells("DC").Value = Common.MyConvertToDecimal(Txt_DcdId.Text)
                    .Rows(.Rows.Count - 1).Cells("S.No.").Value = Txt_Seq.Text
                    .Rows(.Rows.Count - 1).Cells("Type").Value = Cmb_TransType.Text
                    .Rows(.Rows.Count - 1).Cells("Qty. Type").Value = Cmb_QtyType.Text
                    Application.DoEvents()

                    Dim balanceWeight As Decimal = 0

                    Dim dsUnitsEqualTo As DataSet
                    Dim unitsEqualTo

                    ' Looks up the unit conversion factor for the selected quantity unit, where a
                    ' null equalto counts as 1. The query must return a row for that unit, because
                    ' the first row is read without a check.
                    dsUnitsEqualTo = Common.MyDataSet("select ifnull(equalto,1) from units where unit_id=" & Common.MyConvertToDecimal(Cmb_Units.SelectedValue), "units")
                    unitsEqualTo = dsUnitsEqualTo.Tables(0).Rows(0).Item(0)
                    ' Weight is quantity times unit factor times per-unit weight. For example, 3
                    ' of a unit equal to 12 with a weight of 0.5 gives 18.
                    balanceWeight = balanceWeight + (Common.MyConvertToDecimal(Txt_Qty.Text) * unitsEqualTo * Common.MyConvertToDecimal(Txt_Weight.Text))

                    Application.DoEvents()

                    .Rows(.Rows.Count - 1).Cells("Weight").Value = Common.MyConvertToCurrency(balanceWeight)
                    .Rows(.Rows.Count - 1).Cells("Particulars/Description").Value = IIf(SourceForm.LineRemarks_Visible = 1, Txt_LineRemarks.Text, "")
                    ' Inserted status separates rows added here from rows changed through the edit
                    ' branch, which get Edited.
                    .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted


                    If .RowCount > 0 Then
                        ' Moves the grid's current cell onto the new row, which also makes it the
                        ' row the edit branch would address next.
                        .CurrentCell = .Rows(.Rows.Count - 1).Cells("Item / Product Name")
                        .Rows(.Rows.Count - 1).Selected = True
                    End If

                    Application.DoEvents()

                End With
            Case "Edit " & SourceForm.Text
                With SourceForm.Grd_SaleTax
                    ' Edit overwrites the row holding the grid's current cell, so that cell must
                    ' still sit on the line being edited when this runs.
                    .Rows(.CurrentCellAddress.Y).Cells("Trans #").Value = Txt_SaleTaxdId.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Job_SaleTaxD_id").Value = SlcMultiCombo_Job.MyId
                    .Rows(.CurrentCellAddress.Y).Cells("Order").Value = SlcMultiCombo_Job.MyText
                    .Rows(.CurrentCellAddress.Y).Cells("From Location #").Value = SlcMultiCombo_FromLocation.MyId
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.FromLocationD_Caption).Value = SlcMultiCombo_FromLocation.MyText
                    .Rows(.CurrentCellAddress.Y).Cells("To Location #").Value = SlcMultiCombo_ToLocation.MyId
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.ToLocationD_Caption).Value = SlcMultiCombo_ToLocation.MyText
                    .Rows(.CurrentCellAddress.Y).Cells("Item #").Value = SlcMultiCombo_Item.MyId
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Barcode_Caption).Value = Txt_Barcode.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Item / Product Name").Value = SlcMultiCombo_Item.MyText
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.SerialNumber_Caption).Value = SlcMultiCombo_Serial.MyText
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value = Date.Parse(Dt_Expiry.Value).ToString("MMM dd, yyyy")
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib2_Caption).Value = Cmb_Attrib2.Text
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib3_Caption).Value = Cmb_Attrib3.Text
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib4_Caption).Value = Cmb_Attrib4.Text
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Attrib5_Caption).Value = Cmb_Attrib5.Text
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.Qty2_Caption).Value = Txt_Qty2.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Qty").Value = Txt_Qty.Text
                    .Rows(.CurrentCellAddress.Y).Cells("QtyUnit_id(C)").Value = Cmb_Units.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells("Qty Unit").Value = Cmb_Units.Text
                    .Rows(.CurrentCellAddress.Y).Cells("CurrencyRate_id").Value = SourceForm.Cmb_Currency.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells("Curr.").Value = SourceForm.Cmb_Currency.Text

                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_RateMax.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("RateMaxUnitC_id").Value = Cmb_UnitRateMax.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption & " Unit").Value = Cmb_UnitRateMax.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Min. Rate").Value = Txt_MinRateC.Text
                    .Rows(.CurrentCellAddress.Y).Cells("RateMinUnitC_id").Value = Cmb_UnitRate.SelectedValue

                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value = IIf(SourceForm.RateColumnVisible = 1, Txt_Rate.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("RateUnitC_id").Value = Cmb_UnitRate.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption & " Unit").Value = Cmb_UnitRate.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Saving").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.SavingColumn_Visible = 1, Txt_Saving.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("SavingUnitC_id").Value = Cmb_UnitSaving.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells("Saving Unit").Value = Cmb_UnitSaving.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Trade Offer").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TO_Active = 1, Txt_TradeOffer.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("Disc.%").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscPercent.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("Disc. Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Discount_Visible = 1, Txt_DiscValue.Text, 0)

                    .Rows(.CurrentCellAddress.Y).Cells("Amount Excl. Tax").Value = Txt_LineTotalBeforeTax.Text

                    .Rows(.CurrentCellAddress.Y).Cells("Tax %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxPercent.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("Tax Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.TaxColumnVisible = 1, Txt_TaxValue.Text, 0)

                    .Rows(.CurrentCellAddress.Y).Cells("Tax2 %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Percent.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("Tax2 Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.Tax2_visible = 1, Txt_Tax2Value.Text, 0)

                    .Rows(.CurrentCellAddress.Y).Cells("Wht1 %").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Percent.Text, 0)
                    .Rows(.CurrentCellAddress.Y).Cells("Wht1 Value").Value = IIf(SourceForm.RateColumnVisible = 1 And SourceForm.WHT1_visible = 1, Txt_Wht1Value.Text, 0)

                    .Rows(.CurrentCellAddress.Y).Cells("AmountMax").Value = LineTotalBeforeDiscountMax
                    .Rows(.CurrentCellAddress.Y).Cells("Amount").Value = Txt_LineTotal.Text
                    .Rows(.CurrentCellAddress.Y).Cells("DC").Value = Common.MyConvertToDecimal(Txt_DcdId.Text)
                    .Rows(.CurrentCellAddress.Y).Cells("S.No.").Value = Txt_Seq.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Type").Value = Cmb_TransType.Text
                    .Rows(.CurrentCellAddress.Y).Cells("Qty. Type").Value = Cmb_QtyType.Text
                    Application.DoEvents()

                    Dim balanceWeight As Decimal = 0

                    Dim dsUnitsEqualTo As DataSet
                    Dim unitsEqualTo
                    ' Uses the same unit-factor lookup and weight formula as the add branch; a
                    ' change to one should be mirrored in the other.
                    dsUnitsEqualTo = Common.MyDataSet("select ifnull(equalto,1) from units where unit_id=" & Common.MyConvertToDecimal(Cmb_Units.SelectedValue), "units")
                    unitsEqualTo = dsUnitsEqualTo.Tables(0).Rows(0).Item(0)
                    balanceWeight = balanceWeight + (Common.MyConvertToDecimal(Txt_Qty.Text) * unitsEqualTo * Common.MyConvertToDecimal(Txt_Weight.Text))
                    .Rows(.CurrentCellAddress.Y).Cells("Weight").Value = Common.MyConvertToCurrency(balanceWeight)
                    .Rows(.CurrentCellAddress.Y).Cells("Particulars/Description").Value = IIf(SourceForm.LineRemarks_Visible = 1, Txt_LineRemarks.Text, "")
                    ' Edited status marks an existing row as changed, as opposed to newly
                    ' inserted.
                    .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited

                    Application.DoEvents()

                    If .RowCount > 0 Then
                        .Rows(.CurrentCellAddress.Y).Selected = True
                        ' Puts the current cell back on the edited row's item name cell, keeping
                        ' that row as the grid's current row.
                        .CurrentCell = .Rows(.CurrentCellAddress.Y).Cells("Item / Product Name")
                    End If
                End With
        End Select

        Application.DoEvents()

        ' Net figures on the owning form are refreshed only after the row is written, so they
        ' include this line. Update then repaints the form.
        SourceForm.Update_net()
        SourceForm.Update()

        ' Pictures in Flp_PicsD are passed to SourceForm's picture grid together with this line's
        ' id, after the grid row has been saved.
        SavePictureFromFlpToGrid(Flp_PicsD, SourceForm.Grd_PicsD, Common.MyConvertToDecimal(Txt_SaleTaxdId.Text))
        Return True
    End Function

End Class
