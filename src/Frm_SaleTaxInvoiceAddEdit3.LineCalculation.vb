' Handles the per-line entry of a sale tax invoice item. Key filters limit numeric boxes to
' digits, the point and backspace, and leaving a box drives recalculation. Calc_LineTotal builds
' the line as a chain of text boxes: gross total, trade offer, distributor and sole discounts, two
' value discounts, four tax amounts and withholding, each stage reading the text the previous one
' wrote. The calc_* helpers turn a percent into its amount or an amount into its percent,
' depending on which box the user left, and the focus handlers then rerun Calc_LineTotal. Saving
' goes through SavetoMasterGrid, after which the form is closed or cleared for the next line.
Partial Public Class Frm_SaleTaxInvoiceAddEdit3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes only when SavetoMasterGrid returns True; on False the form stays open with its
    ''' entries intact.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        If SavetoMasterGrid() Then
            blank_all(Me, True)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Same save, but keeps the form open for another line: fields are cleared and focus goes to
    ''' the first entry control that applies.
    ''' </summary>
    Private Sub Cmd_SaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If SavetoMasterGrid() Then
            Me.Text = "Add New " & SourceForm.Text
            blank_all(Me, True)
            ' With Serialized_Inventory at 0, focus goes to the barcode box, else the category
            ' picker, else the item picker, by visibility; otherwise to the serial picker with its
            ' text selected so the next scan replaces it.
            If SourceForm.Serialized_Inventory = 0 Then
                If Txt_Barcode.Visible Then
                    Txt_Barcode.Focus()
                ElseIf SlcMultiCombo_ItemCategories.Visible Then
                    SlcMultiCombo_ItemCategories.Focus()
                Else
                    SlcMultiCombo_Item.Focus()
                End If
            Else
                SlcMultiCombo_Serial.Focus()
                SendKeys.Send("{Home}+{End}")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes every derived line amount from the quantity, rate and percent fields. Each stage
    ''' writes a text box and the next stage reads that box back, so statement order matters.
    ''' Example with UnitQtyEqualTo and UnitRateEqualTo at 1: Qty2 2, Qty 3, Rate 10 gives LineTotal
    ''' 60; TO_Percent 5 gives trade offer 3, leaving 57; DistDisc_Percent 10 then takes 5.7,
    ''' leaving 51.3.
    ''' </summary>
    Private Sub Calc_LineTotal()
        ' Does nothing until all four unit combos hold numeric selections, so earlier totals stay
        ' as they were.
        If Not IsNumeric(Cmb_Units.SelectedValue) Or Not IsNumeric(Cmb_UnitRate.SelectedValue) Or Not IsNumeric(Cmb_UnitCarry.SelectedValue) Or Not IsNumeric(Cmb_UnitZakat.SelectedValue) Then Exit Sub
        ' A free-of-charge line zeroes the saving and every after-stage total; Txt_LineTotal and
        ' the discount and tax amount boxes keep their text.
        If Cmb_QtyType.Text = "FOC" Then
            Txt_Saving.Text = 0
            LineTotalBeforeDiscountMax = 0
            Txt_LineTotalAfterTradeOffer.Text = 0
            Txt_LineTotalAfterDistDisc.Text = 0
            Txt_LineTotalAfterSoleDisc.Text = 0
            Txt_LineTotalAfterDiscount.Text = 0
            Txt_LineTotalAfterTax.Text = 0
            Txt_LineTotalAfterWHT.Text = 0
        Else
            Txt_Saving.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_RateMax.Text) - MyConvertToDecimal(Txt_Rate.Text), SourceForm.Decimals)
            ' Uses Txt_RateMax instead of the entered rate, giving the line total at the maximum
            ' rate.
            LineTotalBeforeDiscountMax = (MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo)) * (MyConvertToDecimal(Txt_RateMax.Text) / UnitRateEqualTo)
            ' Only methods 0 and 3 set Txt_LineTotal; any other TaxMethod_Id leaves its previous
            ' text. Method 3 multiplies by Txt_Rate.Tag, the tax-free rate set in
            ' Txt_Percent_LostFocus.
            Select Case TaxMethod_Id
                Case 0 ' Ex tax
                    Txt_LineTotal.Text = MyConvertToCurrency_X(((MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo)) * (MyConvertToDecimal(Txt_Rate.Text) / UnitRateEqualTo)), SourceForm.Decimals)
                Case 3 ' Unit Inc tax method
                    Txt_LineTotal.Text = MyConvertToCurrency_X(((MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo)) * (MyConvertToDecimal(Txt_Rate.Tag) / UnitRateEqualTo)), SourceForm.Decimals)
            End Select
            Txt_TradeOffer.Text = MyConvertToCurrency_X(((MyConvertToDecimal(Txt_LineTotal.Text) * TO_Percent) / 100), SourceForm.Decimals)
            Txt_LineTotalAfterTradeOffer.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) - MyConvertToDecimal(Txt_TradeOffer.Text), SourceForm.Decimals)
            Txt_DistDisc.Text = MyConvertToCurrency_X(((MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) * DistDisc_Percent) / 100), SourceForm.Decimals)
            Txt_LineTotalAfterDistDisc.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) - MyConvertToDecimal(Txt_DistDisc.Text), SourceForm.Decimals)
            Txt_SoleDisc.Text = MyConvertToCurrency_X(((MyConvertToDecimal(Txt_LineTotalAfterDistDisc.Text) * SoleDisc_Percent) / 100), SourceForm.Decimals)
            Txt_LineTotalAfterSoleDisc.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDistDisc.Text) - MyConvertToDecimal(Txt_SoleDisc.Text), SourceForm.Decimals)
            ' Txt_DiscValue and Txt_Disc2Value are fixed amounts taken off after the three percent
            ' discounts.
            Txt_LineTotalAfterDiscount.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) - MyConvertToDecimal(Txt_DiscValue.Text) - MyConvertToDecimal(Txt_Disc2Value.Text), SourceForm.Decimals)
            ' The four tax amounts are added as already stored and are not recomputed here, so the
            ' calc_* tax helpers must run for them to match new totals.
            Txt_LineTotalAfterTax.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) + MyConvertToDecimal(Txt_TaxValue.Text) + MyConvertToDecimal(Txt_TaxByCountValue.Text) + MyConvertToDecimal(Txt_TaxByWeightValue.Text) + MyConvertToDecimal(Txt_Tax2Value.Text), SourceForm.Decimals)
            ' Withholding is added on top of the taxed total, not subtracted.
            Txt_LineTotalAfterWHT.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterTax.Text) + MyConvertToDecimal(Txt_Wht1Value.Text), SourceForm.Decimals)
        End If
    End Sub
    ''' <summary>
    ''' Selects the whole content on entry so typing replaces the value.
    ''' </summary>
    Private Sub Txt_Qty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Qty.GotFocus, Txt_Rate.GotFocus, Txt_RateMax.GotFocus, Txt_Qty2.GotFocus, Txt_CategoryItemId.GotFocus, Txt_Qty3.GotFocus
        SendKeys.Send("{Home}+{End}")
    End Sub
    ''' <summary>
    ''' Totals first, then calc_to_dd_sd, then the percent handler, which reapplies the tax percents
    ''' to the new totals and retotals the line again.
    ''' </summary>
    Private Sub Txt_Qty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Qty.LostFocus, Txt_Rate.LostFocus, Txt_RateMax.LostFocus, Txt_Qty2.LostFocus, Txt_Qty3.LostFocus
        Calc_LineTotal()
        calc_to_dd_sd()
        Txt_Percent_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' KeyPressed_Rate is set on every key, including ones the filter then rejects.
    ''' </summary>
    Private Sub Txt_Rate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Rate.KeyPress
        KeyPressed_Rate = True
        Dim numbers As String = "0123456789."
        ' Backspace (code 8) passes; any other character outside digits and the point is
        ' swallowed.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If numbers.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same digit filter for quantity, percent and value boxes; unlike the rate filter it leaves
    ''' KeyPressed_Rate alone.
    ''' </summary>
    Private Sub Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Qty.KeyPress, Txt_Disc2Percent.KeyPress, Txt_TaxPercent.KeyPress, Txt_DiscPercent.KeyPress, Txt_TradeOffer.KeyPress, Txt_RateMax.KeyPress, Txt_Qty2.KeyPress, Txt_Tax2Percent.KeyPress, Txt_Wht1Percent.KeyPress, Txt_DiscOnRate.KeyPress, Txt_Qty3.KeyPress, Txt_Disc2OnRate.KeyPress, Txt_CommPercent.KeyPress, Txt_CommValue.KeyPress, Txt_Shipment.KeyPress, Txt_IbftValue.KeyPress, Txt_GstOnShipmentValue.KeyPress, Txt_GstOnShipmentPercent.KeyPress, Txt_IbftPercent.KeyPress
        Dim numbers As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If numbers.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Leaving an amount box: percents and the per-unit multiplier are derived back from the typed
    ''' amounts, then the line is retotalled.
    ''' </summary>
    Private Sub Txt_Value_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TaxValue.LostFocus, Txt_Tax2Value.LostFocus, Txt_Wht1Value.LostFocus, Txt_TaxByCountValue.LostFocus, Txt_TaxByWeightValue.LostFocus
        calc_TaxPercent()
        calc_TaxMultiplier_ByCount()
        calc_Tax2Percent()
        calc_Wht1Percent()
        Calc_LineTotal()
    End Sub
    Private Sub Txt_Percent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TaxPercent.LostFocus, Txt_Tax2Percent.LostFocus, Txt_Wht1Percent.LostFocus, Txt_TaxByCountMultiplier.LostFocus, Txt_TaxByWeightMultiplier.LostFocus
        ' Under method 3 the typed rate includes tax, so the tax is divided out: rate 118 at 18
        ' percent gives Tag 118 / 118 * 100 = 100.
        If TaxMethod_Id = 3 Then Txt_Rate.Tag = ((MyConvertToDecimal(Txt_Rate.Text) / (100 + MyConvertToDecimal(Txt_TaxPercent.Text))) * 100) ' Unit Inc tax method; Rate.Tag = Rate w/o Tax
        ' Leaving a percent box: amounts are rebuilt from the percents, then the line is
        ' retotalled.
        calc_TaxValue()
        calc_TaxValue_ByCount()
        calc_Tax2Value()
        calc_Wht1Value()
        Calc_LineTotal()
    End Sub
    Private Sub Txt_TaxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_TaxValue.KeyPress, Txt_DiscValue.KeyPress, Txt_Tax2Value.KeyPress, Txt_Wht1Value.KeyPress, Txt_Disc2Value.KeyPress
        Dim numbers As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If numbers.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Setting 1 applies the percent to the gross line total, setting 2 to the total after
    ''' discounts; any other setting leaves the amount unchanged. Under method 3 the line is
    ''' retotalled first so Txt_LineTotal reflects the current Rate.Tag.
    ''' </summary>
    Private Sub calc_TaxValue()
        If Cmb_QtyType.Text = "FOC" Then Exit Sub
        If TaxMethod_Id = 3 Then Calc_LineTotal()
        Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
            Case 1
                Txt_TaxValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) * (MyConvertToDecimal(Txt_TaxPercent.Text) / 100), SourceForm.Decimals)
            Case 2
                Txt_TaxValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) * (MyConvertToDecimal(Txt_TaxPercent.Text) / 100), SourceForm.Decimals)
        End Select
    End Sub
    ''' <summary>
    ''' Reverse of calc_TaxValue: an amount of 17 on an after-discount total of 100 gives 17 percent
    ''' under setting 2.
    ''' </summary>
    Private Sub calc_TaxPercent()
        ' The zero test always uses the after-discount total, even under setting 1, which divides
        ' by Txt_LineTotal.
        Select Case MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text)
            Case 0 ' If Line total after adjustments is zero, then Tax% should also be zero even if tax value exists.
                Txt_TaxPercent.Text = 0
                Txt_TaxValue.Text = 0
            Case Else
                If Cmb_QtyType.Text = "FOC" Then Exit Sub
                Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                    Case 1
                        Txt_TaxPercent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_TaxValue.Text) / MyConvertToDecimal(Txt_LineTotal.Text)) * 100)
                    Case 2
                        Txt_TaxPercent.Text = MyConvertToCurrency4((MyConvertToDecimal(Txt_TaxValue.Text) / MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text)) * 100)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Per-unit tax: Txt_Qty 4 times multiplier 2.5 gives 10. Only Txt_Qty counts here, not Qty2 or
    ''' the unit factor.
    ''' </summary>
    Private Sub calc_TaxValue_ByCount()
        Txt_TaxByCountValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Qty.Text) * MyConvertToDecimal(Txt_TaxByCountMultiplier.Text), SourceForm.Decimals)
    End Sub
    Private Sub calc_TaxMultiplier_ByCount()
        ' Reverse: 10 over Qty 4 gives 2.5; a zero quantity sets the multiplier to 0 instead of
        ' dividing.
        If MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_TaxByCountMultiplier.Text = 0
            Exit Sub
        End If
        Txt_TaxByCountMultiplier.Text = MyConvertToCurrency4(MyConvertToDecimal(Txt_TaxByCountValue.Text) / MyConvertToDecimal(Txt_Qty.Text))
    End Sub
    ''' <summary>
    ''' Same base choice as calc_TaxValue, applied to the second tax.
    ''' </summary>
    Private Sub calc_Tax2Value()
        If Cmb_QtyType.Text = "FOC" Then Exit Sub
        Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
            Case 1
                Txt_Tax2Value.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) * (MyConvertToDecimal(Txt_Tax2Percent.Text) / 100), SourceForm.Decimals)
            Case 2
                Txt_Tax2Value.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) * (MyConvertToDecimal(Txt_Tax2Percent.Text) / 100), SourceForm.Decimals)
        End Select
    End Sub
    ''' <summary>
    ''' FOC is checked before the zero case here, so a free line leaves both Tax2 boxes untouched.
    ''' </summary>
    Private Sub calc_Tax2Percent()
        If Cmb_QtyType.Text = "FOC" Then Exit Sub
        Select Case MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text)
            Case 0 ' If Line total after adjustments is zero, then Tax% should also be zero even if tax value exists.
                Txt_Tax2Percent.Text = 0
                Txt_Tax2Value.Text = 0
            Case Else
                Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                    Case 1
                        ' Output goes through MyConvertToCurrency_X with SourceForm.Decimals,
                        ' while the first tax percent uses MyConvertToCurrency4.
                        Txt_Tax2Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Tax2Value.Text) / MyConvertToDecimal(Txt_LineTotal.Text)) * 100, SourceForm.Decimals)
                    Case 2
                        Txt_Tax2Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Tax2Value.Text) / MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text)) * 100, SourceForm.Decimals)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Txt_Value_LostFocus also handles this event, so calc_Tax2Percent runs twice when this box is
    ''' left.
    ''' </summary>
    Private Sub Txt_Tax2Value_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Tax2Value.LostFocus
        calc_Tax2Percent()
    End Sub
    ''' <summary>
    ''' Under setting 2 withholding is charged on the after-tax total, so 1,000 at 1 percent gives
    ''' 10. The line is retotalled at the end so Txt_LineTotalAfterWHT includes it.
    ''' </summary>
    Private Sub calc_Wht1Value()
        If Cmb_QtyType.Text = "FOC" Then Exit Sub
        Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
            Case 1
                Txt_Wht1Value.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) * (MyConvertToDecimal(Txt_Wht1Percent.Text) / 100), SourceForm.Decimals)
            Case 2
                Txt_Wht1Value.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterTax.Text) * (MyConvertToDecimal(Txt_Wht1Percent.Text) / 100), SourceForm.Decimals)
        End Select
        Calc_LineTotal()
    End Sub
    Private Sub calc_Wht1Percent()
        If Cmb_QtyType.Text = "FOC" Then Exit Sub
        ' The zero test uses the after-tax total under both settings.
        Select Case MyConvertToDecimal(Txt_LineTotalAfterTax.Text)
            Case 0 ' If Line total after adjustments is zero, then Tax% should also be zero even if tax value exists.
                Txt_Wht1Percent.Text = 0
                Txt_Wht1Value.Text = 0
            Case Else
                Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                    Case 1
                        Txt_Wht1Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Wht1Value.Text) / MyConvertToDecimal(Txt_LineTotal.Text)) * 100, SourceForm.Decimals)
                    Case 2
                        Txt_Wht1Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Wht1Value.Text) / MyConvertToDecimal(Txt_LineTotalAfterTax.Text)) * 100, SourceForm.Decimals)
                End Select
                ' The retotal runs only in the nonzero branch.
                Calc_LineTotal()
        End Select
    End Sub
    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Enter (code 13) in a non-empty barcode box passes its text to Fill_ItemDetail, then runs
        ' the same follow-up as choosing an item in the picker.
        If Asc(e.KeyChar) = 13 And Txt_Barcode.TextLength <> 0 Then
            Fill_ItemDetail(Txt_Barcode, Txt_Barcode.Text, 0)
            SlcMultiCombo_Item_AfterSelectEvent()
        End If
    End Sub

End Class
