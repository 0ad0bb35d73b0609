' Computes the money totals of one entry line on this form and keeps them in step as the user
' edits quantities, rates, taxes and discounts. Calc_LineTotal is the hub: it multiplies the
' quantity fields by the rate, then steps the result through trade offer, distributor, sole and
' manual discounts, taxes and withholding, writing each stage into its own text box. The tax and
' withholding helpers work in pairs, one deriving a value from a percent and the other a percent
' from a value, and each focus-loss handler picks which of the pair runs before the totals are
' recomputed. All state lives in the form's text boxes and fields, so every helper reads whatever
' the previous step just wrote. The save buttons pass the finished line back through
' SavetoMasterGrid.
Imports DORNEMEX.Common.DateTimeOperations
Imports DORNEMEX.Common.Util
Imports DORNEMEX.Common.Templates
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' Clearing and closing happen only when SavetoMasterGrid reports success, so a rejected
        ' line stays on screen for correction.
        If SavetoMasterGrid() = True Then
            blank_all(Me, True)
            Me.Close()
        End If
    End Sub

    Private Sub Cmd_SaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If SavetoMasterGrid() = True Then
            ' Keeps the form open for the next line, with the title taken from the form that
            ' opened it.
            Me.Text = "Add New " & SourceForm.Text
            blank_all(Me, True)

            ' Focus goes to the first visible control in this fixed order, which matches where
            ' entry of a new line starts for each layout; the item selector is the fallback when
            ' none of the others is shown.
            If Cmb_QtyIMEI.Visible Then
                Cmb_QtyIMEI.Focus()
            ElseIf SlcMultiCombo_GroupName.Visible Then
                SlcMultiCombo_GroupName.Focus()
            ElseIf Txt_GroupTag.Visible Then
                Txt_GroupTag.Focus()
            ElseIf SlcMultiCombo_Tag.Visible Then
                SlcMultiCombo_Tag.Focus()
            ElseIf SlcMultiCombo_Contract.Visible Then
                SlcMultiCombo_Contract.Focus()
            ElseIf Cmb_TransType.Visible Then
                Cmb_TransType.Focus()
            ElseIf Txt_Barcode.Visible Then
                Txt_Barcode.Focus()
            ElseIf SlcMultiCombo_ItemCategories.Visible Then
                SlcMultiCombo_ItemCategories.Focus()
            Else
                SlcMultiCombo_Item.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaves the totals untouched unless the unit combos hold numeric selections; results are
    ''' rounded to SourceForm.Decimals at each stage, so later stages build on already rounded
    ''' figures.
    ''' </summary>
    Private Sub Calc_LineTotal()
        ' An empty branch here skips the whole calculation, just as the Exit Sub below does for
        ' the rate-discount combo when that column is shown.
        If Not IsNumeric(Cmb_Units.SelectedValue) Or Not IsNumeric(Cmb_UnitRate.SelectedValue) Or Not IsNumeric(Cmb_UnitCarry.SelectedValue) Or Not IsNumeric(Cmb_UnitZakat.SelectedValue) Then
        ElseIf SourceForm.DiscOnRate_Visible = 1 And Not IsNumeric(Cmb_DiscOnRate.SelectedValue) Then
            Exit Sub
        ElseIf Cmb_QtyType.Text = "FOC" Then
            Txt_Saving.Text = 0
            LineTotalBeforeDiscountMax = 0
            Txt_LineTotalAfterTradeOffer.Text = 0
            Txt_LineTotalAfterDistDisc.Text = 0
            Txt_LineTotalAfterSoleDisc.Text = 0
            Txt_LineTotalAfterDiscount.Text = 0
            Txt_LineTotalAfterTax.Text = 0
            Txt_LineTotalAfterWHT.Text = 0
        Else
            ' The two product fields are display values; the line total below applies Qty4 as a
            ' separate factor.
            If SourceForm.QtyForConversion_Visible = 1 Then
                Txt_QtyxQty4.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Qty.Text) * MyConvertToDecimal(Txt_Qty4.Text), SourceForm.Decimals)
                Txt_QtyForConvXqty4.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_QtyForConversion.Text) * MyConvertToDecimal(Txt_Qty4.Text), SourceForm.Decimals)
            End If
            If SourceForm.QtyForConversion_Visible = 1 Then
                ' Txt_Qty is overwritten from the entered quantity using the factor named by the
                ' selected conversion, and the unit combo is moved to the matching unit by its
                ' first letter, so a manual edit to Txt_Qty is lost while a conversion is
                ' selected.
                If Cmb_UnitForConversion.Text = "Mtr>Yrd" Then
                    Txt_Qty.Text = (MyConvertToDecimal(Txt_QtyForConversion.Text) * 1.09361) 'yard (Mtr)
                    ShowComboText_byNameFirstCharacter(Cmb_Units, "Y")
                ElseIf Cmb_UnitForConversion.Text = "Yrd>Mtr" Then
                    Txt_Qty.Text = (MyConvertToDecimal(Txt_QtyForConversion.Text) * 0.9144) 'meter (yrd)
                    ShowComboText_byNameFirstCharacter(Cmb_Units, "M")
                ElseIf Cmb_UnitForConversion.Text = "Kg>Pound" Then
                    Txt_Qty.Text = (MyConvertToDecimal(Txt_QtyForConversion.Text) * 2.2046) 'pound (kg)
                    ShowComboText_byNameFirstCharacter(Cmb_Units, "P")
                ElseIf Cmb_UnitForConversion.Text = "Pound>Kg" Then
                    Txt_Qty.Text = (MyConvertToDecimal(Txt_QtyForConversion.Text) * 0.453592) 'kg (pound)
                    ShowComboText_byNameFirstCharacter(Cmb_Units, "K")
                End If
            End If
            ' The editable wastage fields are fed the entered quantity and their handlers are
            ' called directly, so raise and wastage are recomputed before the totals that depend
            ' on them.
            If SourceForm.Wastage_Visible = 1 And SourceForm.Wastage_Editable = 1 And SourceForm.Job_Visible = 1 Then
                'Wastage Editable	
                Txt_AgainstQtyEditable.Text = Txt_QtyForConversion.Text
                Txt_RaisePercentEditable_TextChanged(Nothing, Nothing)
                Txt_WastagePercentEditable_TextChanged(Nothing, Nothing)
                update_TotalQtyEditable()
            End If

            Calc_TotalAfterQty4()

            Txt_Saving.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_RateMax.Text) - MyConvertToDecimal(Txt_Rate.Text), SourceForm.Decimals)
            ' Stored in a field for use outside this method; it is based on the maximum rate
            ' rather than the selling rate and leaves out Qty4.
            LineTotalBeforeDiscountMax = MyConvertToDecimal(Txt_Qty3.Text) * MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo) * (MyConvertToDecimal(Txt_RateMax.Text) / UnitRateEqualTo)

            ' Methods 0 and 4 treat the rate as net; method 3 treats it as tax-inclusive and
            ' removes the tax first. Example: Qty4=1, Qty3=1, Qty2=2, Qty=5, all unit factors 1,
            ' rate 100, rate discount 10 gives 2*5*(100-10)=900. Under method 3 with rate 117 and
            ' tax 17%, the net rate is 117/117*100=100, so the total is again 900. Any other
            ' method leaves Txt_LineTotal as it was.
            Select Case TaxMethod_Id
                Case 0, 4
                    Txt_LineTotal.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Qty4.Text) * MyConvertToDecimal(Txt_Qty3.Text) * MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo) * (MyConvertToDecimal(Txt_Rate.Text) / UnitRateEqualTo - MyConvertToDecimal(Txt_DiscOnRate.Text) / UnitDiscEqualTo), SourceForm.Decimals)
                Case 3
                    Txt_LineTotal.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Qty4.Text) * MyConvertToDecimal(Txt_Qty3.Text) * MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo) * ((MyConvertToDecimal(Txt_Rate.Text) / (100 + MyConvertToDecimal(Txt_TaxPercent.Text))) * 100 / UnitRateEqualTo - MyConvertToDecimal(Txt_DiscOnRate.Text) / UnitDiscEqualTo), SourceForm.Decimals)
            End Select

            ' Each discount applies to the result of the one before it. Example: total 1000 with
            ' trade offer 5% gives 50 and 950; 2% distributor gives 19 and 931; 1% sole gives 9.31
            ' and 921.69.
            Txt_TradeOffer.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) * TO_Percent / 100, SourceForm.Decimals)
            Txt_LineTotalAfterTradeOffer.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) - MyConvertToDecimal(Txt_TradeOffer.Text), SourceForm.Decimals)

            ''Total Value of D.D > Distributor Discount
            Txt_DistDisc.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) * DistDisc_Percent / 100, SourceForm.Decimals)
            Txt_LineTotalAfterDistDisc.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterTradeOffer.Text) - MyConvertToDecimal(Txt_DistDisc.Text), SourceForm.Decimals)

            ''Total Value of S.D > Sole Distributor Discount
            Txt_SoleDisc.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDistDisc.Text) * SoleDisc_Percent / 100, SourceForm.Decimals)
            Txt_LineTotalAfterSoleDisc.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDistDisc.Text) - MyConvertToDecimal(Txt_SoleDisc.Text), SourceForm.Decimals)

            ' The manual discount values are subtracted as amounts, not as percents.
            Txt_LineTotalAfterDiscount.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterSoleDisc.Text) - MyConvertToDecimal(Txt_DiscValue.Text) - MyConvertToDecimal(Txt_Disc2Value.Text), SourceForm.Decimals)
            ' All four tax amounts are added as they currently stand; this method does not
            ' recompute them, so the tax helpers must run first when a percent changes.
            Txt_LineTotalAfterTax.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) + MyConvertToDecimal(Txt_TaxValue.Text) + MyConvertToDecimal(Txt_TaxByCountValue.Text) + MyConvertToDecimal(Txt_TaxByWeightValue.Text) + MyConvertToDecimal(Txt_Tax2Value.Text), SourceForm.Decimals)
            ' The withholding amount is added on top of the taxed total.
            Txt_LineTotalAfterWHT.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterTax.Text) + MyConvertToDecimal(Txt_Wht1Value.Text), SourceForm.Decimals)
        End If
    End Sub
    ''' <summary>
    ''' Selecting from Home to Shift+End highlights the whole entry, so typing replaces the old
    ''' number.
    ''' </summary>
    Private Sub Txt_Qty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Qty.GotFocus, Txt_Rate.GotFocus, Txt_RateMax.GotFocus, Txt_Qty2.GotFocus, Txt_Qty3.GotFocus, Txt_CategoryItemId.GotFocus, Txt_AgainstQty.GotFocus, Txt_QtyForConversion.GotFocus, Txt_Qty4.GotFocus, Txt_DiscOnRate.GotFocus
        SendKeys.Send("{Home}+{End}")
    End Sub

    ''' <summary>
    ''' Passes its own sender and event arguments into the other handlers, so those handlers run as
    ''' if their own control had lost focus; the order matters because the percent-based handlers
    ''' read totals that Calc_LineTotal has just written.
    ''' </summary>
    Private Sub Txt_Qty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Qty.LostFocus, Txt_Rate.LostFocus, Txt_RateMax.LostFocus, Txt_Qty2.LostFocus, Txt_Qty3.LostFocus, Txt_QtyForConversion.LostFocus, Txt_Qty4.LostFocus, Txt_DiscOnRate.LostFocus
        Calc_LineTotal()
        calc_to_dd_sd()
        Txt_DiscPercent_LostFocus(sender, e)
        Txt_Disc2Percent_LostFocus(sender, e)
        Txt_Percent_LostFocus(sender, e)
        Txt_AgainstQty_LostFocus(sender, e)
        Txt_RaisePercentEditable_TextChanged(sender, e)
    End Sub

    Private Sub Txt_Rate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Rate.KeyPress
        ' The flag is set on every key, including keys rejected below.
        KeyPressed_Rate = True
        Dim x As String = "0123456789."
        ' Backspace (code 8) is let through; any other character outside digits and the dot is
        ' swallowed by setting Handled.
        If Asc(e.KeyChar) = 8 Then
        ElseIf x.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Qty.KeyPress, Txt_TaxPercent.KeyPress, Txt_DiscPercent.KeyPress, Txt_TradeOffer.KeyPress, Txt_RateMax.KeyPress, Txt_Qty2.KeyPress, Txt_Tax2Percent.KeyPress, Txt_Wht1Percent.KeyPress, Txt_DiscPerPc.KeyPress, Txt_Qty3.KeyPress, Txt_Disc2Percent.KeyPress, Txt_Disc2OnRate.KeyPress, Txt_CommPercent.KeyPress, Txt_CommValue.KeyPress, Txt_Shipment.KeyPress, Txt_GstOnShipmentValue.KeyPress, Txt_GstOnShipmentPercent.KeyPress, Txt_IbftValue.KeyPress, Txt_IbftPercent.KeyPress, Txt_Qty4.KeyPress
        Dim x As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then
        ElseIf x.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After a tax or withholding amount is typed, the matching percents are derived from it first,
    ''' and the totals are rebuilt from the amounts afterwards.
    ''' </summary>
    Private Sub Txt_Value_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TaxValue.LostFocus, Txt_Tax2Value.LostFocus, Txt_Wht1Value.LostFocus, Txt_TaxByCountValue.LostFocus, Txt_TaxByWeightValue.LostFocus
        calc_TaxPercent()
        calc_TaxMultiplier_ByCount()
        calc_Tax2Percent()
        calc_Wht1Percent()
        Calc_LineTotal()
    End Sub
    Private Sub Txt_Percent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TaxPercent.LostFocus, Txt_Tax2Percent.LostFocus, Txt_Wht1Percent.LostFocus, Txt_TaxByCountMultiplier.LostFocus, Txt_TaxByWeightMultiplier.LostFocus
        ' Under the tax-inclusive method the net rate is kept in the rate box's Tag, e.g. rate 117
        ' with 17% stores 100.
        If TaxMethod_Id = 3 Then
            Txt_Rate.Tag = (MyConvertToDecimal(Txt_Rate.Text) / (100 + MyConvertToDecimal(Txt_TaxPercent.Text))) * 100
        End If
        ' The reverse of the value handler: amounts are derived from the percents, then the totals
        ' are rebuilt from those amounts.
        calc_TaxValue()
        calc_TaxValue_ByCount()
        calc_Tax2Value()
        calc_Wht1Value()
        Calc_LineTotal()
    End Sub

    Private Sub Txt_TaxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_TaxValue.KeyPress, Txt_DiscValue.KeyPress, Txt_Tax2Value.KeyPress, Txt_Wht1Value.KeyPress, Txt_Disc2Value.KeyPress
        Dim x As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then
        ElseIf x.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the tax amount from the percent; an unmatched method or base setting leaves the
    ''' existing amount unchanged.
    ''' </summary>
    Private Sub calc_TaxValue() 'tax on (value after discount) strategy
        Dim tempTaxVal, tempLineAfterDisc As Decimal
        If Cmb_QtyType.Text = "FOC" Then Exit Sub
        If SourceForm.TaxColumnVisible = 0 Then
            Txt_TaxValue.Text = 0
        Else
            ' Under method 3 the net line total depends on the tax percent, so it is refreshed
            ' before being used as the tax base.
            If TaxMethod_Id = 3 Then Calc_LineTotal()
            Select Case TaxMethod_Id
                Case 0, 1, 2, 3
                    ' Setting 1 taxes the total before discounts and setting 2 the total after
                    ' them, e.g. 17% of 1000 gives 170.
                    Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                        Case 1
                            Txt_TaxValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) * (MyConvertToDecimal(Txt_TaxPercent.Text) / 100), SourceForm.Decimals)
                        Case 2
                            Txt_TaxValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) * (MyConvertToDecimal(Txt_TaxPercent.Text) / 100), SourceForm.Decimals)
                        Case Else
                    End Select
                Case 4
                    ' Method 4 taxes a value built from the maximum rate, with Qty4 and without
                    ' Qty3, and not the selling line total.
                    tempTaxVal = MyConvertToDecimal(Txt_Qty4.Text) * MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo) * (MyConvertToDecimal(Txt_RateMax.Text) / UnitRateEqualTo)
                    tempLineAfterDisc = MyConvertToCurrency_X(MyConvertToDecimal(tempTaxVal) - MyConvertToDecimal(Txt_DiscValue.Text) - MyConvertToDecimal(Txt_Disc2Value.Text), SourceForm.Decimals)
                    Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                        Case 1
                            Txt_TaxValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(tempTaxVal) * (MyConvertToDecimal(Txt_TaxPercent.Text) / 100), SourceForm.Decimals)
                        Case 2
                            Txt_TaxValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(tempLineAfterDisc) * (MyConvertToDecimal(Txt_TaxPercent.Text) / 100), SourceForm.Decimals)
                        Case Else
                    End Select
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Inverse of calc_TaxValue: tax amount 170 against a base of 1000 gives 17.0000, kept to four
    ''' decimals.
    ''' </summary>
    Private Sub calc_TaxPercent() 'tax on (value after Discount) strategy
        '(tax value / line total after discount) * 100
        If SourceForm.TaxColumnVisible = 0 Then
            Txt_TaxPercent.Text = 0
        Else
            ' A zero after-discount total clears both the percent and the amount, which also keeps
            ' the division below from running on that total.
            If MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) = 0 Then
                Txt_TaxPercent.Text = 0
                Txt_TaxValue.Text = 0
            Else
                If Cmb_QtyType.Text = "FOC" Then Exit Sub
                Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                    Case 1
                        Txt_TaxPercent.Text = MyConvertToCurrency4(MyConvertToDecimal(Txt_TaxValue.Text) / MyConvertToDecimal(Txt_LineTotal.Text) * 100)
                    Case 2
                        Txt_TaxPercent.Text = MyConvertToCurrency4(MyConvertToDecimal(Txt_TaxValue.Text) / MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) * 100)
                    Case Else
                End Select
            End If
        End If
    End Sub

    Private Sub calc_TaxValue_ByCount() 'tax on (value before discount) strategy
        If SourceForm.TaxColumnVisible = 0 Then
            Txt_TaxByCountValue.Text = 0
        Else
            ' A fixed amount per unit of quantity, e.g. quantity 5 with multiplier 3 gives 15.
            Txt_TaxByCountValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Qty.Text) * MyConvertToDecimal(Txt_TaxByCountMultiplier.Text), SourceForm.Decimals)
        End If
    End Sub
    Private Sub calc_TaxMultiplier_ByCount() 'tax on (value before discount) strategy
        If SourceForm.TaxColumnVisible = 0 Then
            Txt_TaxByCountMultiplier.Text = 0
        ElseIf MyConvertToDecimal(Txt_Qty.Text) = 0 Then
            Txt_TaxByCountMultiplier.Text = 0
        Else
            ' Inverse of the value above: 15 over quantity 5 gives 3.0000.
            Txt_TaxByCountMultiplier.Text = MyConvertToCurrency4(MyConvertToDecimal(Txt_TaxByCountValue.Text) / MyConvertToDecimal(Txt_Qty.Text))
        End If
    End Sub

    Private Sub calc_Tax2Value() 'tax on (value after Discount) strategy
        ' An empty branch leaves the second tax untouched for "FOC" lines.
        If Cmb_QtyType.Text = "FOC" Then
        ElseIf SourceForm.Tax2_visible = 0 Then
            Txt_Tax2Value.Text = 0
        Else
            Select Case SourceForm.Gst2ApplyOnBeforeOrAfterDiscount
                Case 1
                    ' When the second tax applies on top of the first, the first tax amount joins
                    ' the base. Example: total 1000, first tax 170, second tax 3% gives
                    ' 1170*0.03=35.10; with that option off it gives 30.00.
                    Txt_Tax2Value.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_LineTotal.Text) + IIf(SourceForm.ApplyTax2onValueAfterTax1_enabled = 0, 0, MyConvertToDecimal(Txt_TaxValue.Text))) * (MyConvertToDecimal(Txt_Tax2Percent.Text) / 100), SourceForm.Decimals)
                Case 2
                    Txt_Tax2Value.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) + IIf(SourceForm.ApplyTax2onValueAfterTax1_enabled = 0, 0, MyConvertToDecimal(Txt_TaxValue.Text))) * (MyConvertToDecimal(Txt_Tax2Percent.Text) / 100), SourceForm.Decimals)
                Case Else
            End Select
        End If
    End Sub
    Private Sub calc_Tax2Percent()
        If SourceForm.Tax2_visible = 0 Then
            Txt_Tax2Percent.Text = 0
        ElseIf Cmb_QtyType.Text = "FOC" Then
        ElseIf MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) = 0 Then
            Txt_Tax2Percent.Text = 0
            Txt_Tax2Value.Text = 0
        Else
            Select Case SourceForm.Gst2ApplyOnBeforeOrAfterDiscount
                Case 1
                    ' Divides by the same base that calc_Tax2Value multiplies, so a value entered
                    ' here round-trips back to the percent.
                    Txt_Tax2Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Tax2Value.Text) / (MyConvertToDecimal(Txt_LineTotal.Text) + IIf(SourceForm.ApplyTax2onValueAfterTax1_enabled = 0, 0, MyConvertToDecimal(Txt_TaxValue.Text)))) * 100, SourceForm.Decimals)
                Case 2
                    Txt_Tax2Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Tax2Value.Text) / (MyConvertToDecimal(Txt_LineTotalAfterDiscount.Text) + IIf(SourceForm.ApplyTax2onValueAfterTax1_enabled = 0, 0, MyConvertToDecimal(Txt_TaxValue.Text)))) * 100, SourceForm.Decimals)
                Case Else
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Runs alongside Txt_Value_LostFocus, which also handles this control's focus loss.
    ''' </summary>
    Private Sub Txt_Tax2Value_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Tax2Value.LostFocus
        calc_Tax2Percent()
    End Sub

    Private Sub calc_Wht1Value()
        If SourceForm.WHT1_visible = 0 Then
            Txt_Wht1Value.Text = 0
        ElseIf Cmb_QtyType.Text = "FOC" Then
            Exit Sub
        Else
            ' Withholding follows the first tax's base setting; setting 2 uses the total after
            ' tax, e.g. 1% of 1170 gives 11.70.
            Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                Case 1
                    Txt_Wht1Value.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotal.Text) * (MyConvertToDecimal(Txt_Wht1Percent.Text) / 100), SourceForm.Decimals)
                Case 2
                    Txt_Wht1Value.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_LineTotalAfterTax.Text) * (MyConvertToDecimal(Txt_Wht1Percent.Text) / 100), SourceForm.Decimals)
                Case Else
            End Select
            ' Rebuilds the totals so the after-withholding figure reflects the amount just
            ' written.
            Calc_LineTotal()
        End If
    End Sub
    Private Sub calc_Wht1Percent()
        If SourceForm.WHT1_visible = 0 Then
            Txt_Wht1Percent.Text = 0
        ElseIf Cmb_QtyType.Text = "FOC" Then
            Exit Sub
        ElseIf MyConvertToDecimal(Txt_LineTotalAfterTax.Text) = 0 Then
            Txt_Wht1Percent.Text = 0
            Txt_Wht1Value.Text = 0
        Else
            Select Case SourceForm.GstApplyOnBeforeOrAfterDiscount
                Case 1
                    Txt_Wht1Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Wht1Value.Text) / (MyConvertToDecimal(Txt_LineTotal.Text))) * 100, SourceForm.Decimals)
                Case 2
                    Txt_Wht1Percent.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_Wht1Value.Text) / MyConvertToDecimal(Txt_LineTotalAfterTax.Text)) * 100, SourceForm.Decimals)
                Case Else
            End Select
            ' Refreshes the totals after the percent is derived, as calc_Wht1Value does after the
            ' amount.
            Calc_LineTotal()
        End If
    End Sub

    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Only Enter (code 13) on a non-empty barcode triggers the lookup.
        If Asc(e.KeyChar) = 13 And Not Txt_Barcode.TextLength = 0 Then
            Fill_ItemDetail(Txt_Barcode, Txt_Barcode.Text, 0)
            ' A recalculation runs only when the lookup has selected an item with a positive id;
            ' cc runs after every Enter, found or not.
            If MyConvertToDecimal(SlcMultiCombo_Item.MyId) > 0 Then ReCalculateEverything()
            cc()
        End If
    End Sub


End Class
