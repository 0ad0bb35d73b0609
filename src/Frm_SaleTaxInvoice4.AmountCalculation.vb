' Recomputes the grid row holding the current cell after an edit, so that quantities, discounts,
' taxes and amounts agree. Calc_Amount fetches the item's details and two multipliers from the
' database and fills the count and weight cells. It then uses the edited column's header to decide
' whether each discount, tax or withholding value is derived from its percent, or the percent from
' its value. Finally it rebuilds Amount, AmountMax, AmountMin, Total Pcs and Rate/Pc, updates the
' row's edit status and calls Update_net. The percent and value helpers in this file act on the
' row at CurrentCellAddress.Y and take the packing multiplier first and the rate-unit multiplier
' second.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every read and write goes to the row at CurrentCellAddress.Y, so the current cell must be on
    ''' the row being recalculated; the column at CurrentCellAddress.X decides which figures count
    ''' as entered and which are derived.
    ''' </summary>
    Private Sub Calc_Amount()

        ' Both multipliers start at 1, so when a lookup returns no row, price and quantity pass
        ' through the formulas unscaled.
        Dim PackingDS As DataSet, WeightDS As DataSet, PackingId As Integer = 1, WeightId As Integer = 1


        Dim Item As iDetail = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value, 0)
        ' PackingId comes from func_itemMultiplier for the item and its quantity unit and scales
        ' the entered quantity; for example, Qty 5 with a multiplier of 6 gives 30 pieces.
        PackingDS = MyDataSet("select func_itemMultiplier(" & CLng(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value) & "," & CLng(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value) & ")", "items")
        If PackingDS.Tables(0).Rows.Count > 0 Then PackingId = PackingDS.Tables(0).Rows(0).Item(0)

        ' WeightId comes from the same function for the rate unit, and prices are divided by it;
        ' for example, a price of 120 with a multiplier of 12 becomes 10 per piece.
        WeightDS = MyDataSet("select func_itemMultiplier(" & CLng(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value) & "," & Val(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value & "") & ")", "items")
        If WeightDS.Tables(0).Rows.Count > 0 Then WeightId = WeightDS.Tables(0).Rows(0).Item(0)


        ' Stick Count and the weight column use the item detail's Packing and Weight, not the
        ' database multipliers above.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Stick Count").Value = MyConvertToCurrency_X(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * Item.Packing, Decimals)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Weight_Caption).Value = MyConvertToCurrency_X(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * Item.Weight, Decimals)

        ' Editing a percent column derives its value, while editing a value column derives its
        ' percent only when Amount is already nonzero. Any other column reruns all five value
        ' calculations, so the stored percents are reapplied to the new price or quantity.
        Select Case Grd_SaleTax.Columns(Grd_SaleTax.CurrentCellAddress.X).HeaderText
            Case "Disc.%"
                Calc_DiscValue(PackingId, WeightId)
            Case "Disc. Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then
                    Calc_DiscPercent(PackingId, WeightId)
                End If
            Case "Disc2.%"
                Calc_Disc2Value(PackingId, WeightId)
            Case "Disc2. Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then
                    Calc_Disc2Percent(PackingId, WeightId)
                End If

            Case Tax_Caption + " %"
                Calc_TaxValue(PackingId, WeightId)
            Case Tax_Caption + " Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then
                    Calc_TaxPercent(PackingId, WeightId)
                End If
            ' A per-count or per-weight tax triggers no derivation here, but the row still goes
            ' through the amount recalculation below.
            Case Tax_Caption + " / Count", Tax_Caption + " / Weight"

            Case Tax2_Caption + " %"
                Calc_Tax2Value(PackingId, WeightId)
            Case Tax2_Caption + " Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then
                    Calc_Tax2Percent(PackingId, WeightId)
                End If
            Case WHT1_Caption + " %"
                Calc_Wht1Value(PackingId, WeightId)
            Case WHT1_Caption + " Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then
                    Calc_Wht1Percent(PackingId, WeightId)
                End If
            Case Else
                Calc_DiscValue(PackingId, WeightId)
                Calc_Disc2Value(PackingId, WeightId)
                Calc_TaxValue(PackingId, WeightId)
                Calc_Tax2Value(PackingId, WeightId)
                Calc_Wht1Value(PackingId, WeightId)

        End Select

        ' Amount is price per rate unit, times pieces, times the Qty2 to Qty4 factors, less the
        ' trade offer, distributor, sole and both discount values, plus both tax values and
        ' withholding. Example: DiscPrice 120, WeightId 12, Qty 5, PackingId 6, other factors 1
        ' and Disc. Value 15 give 120/12*30-15 = 285.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value / WeightId * (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * PackingId) * Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty2_Caption).Value * Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty3_Caption).Value * Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty4_Caption).Value - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " Value").Value)
        ' AmountMax applies the same deductions and additions to the retail price, and AmountMin
        ' applies them to Min. Rate; neither multiplies by the Qty2 to Qty4 factors.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("AmountMax").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(RetailPrice_Caption).Value / WeightId * (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * PackingId) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " Value").Value)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("AmountMin").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Min. Rate").Value / WeightId * (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * PackingId) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " Value").Value)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Pcs").Value = MyConvertToCurrency_X(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * PackingId, Decimals)

        ' Rate/Pc is set to 0 when either figure is zero, so the division is skipped; with the
        ' example above it is 285/30 = 9.5.
        If MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value) = 0 Or MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Pcs").Value) = 0 Then
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Rate/Pc").Value = 0
        Else
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Rate/Pc").Value = MyConvertToCurrency_X(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value / Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Pcs").Value, Decimals)
        End If


        ' In Add mode an Edited row becomes Inserted, and in Edit mode an Original row becomes
        ' Edited; every other status is left unchanged.
        With Grd_SaleTax
            Select Case AddorEdit
                Case "Add"
                    If .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        ' Update_net is called last, after every cell of the row has been set.
        Update_net()
    End Sub
    ''' <summary>
    ''' This is the inverse of Calc_DiscValue: it divides Disc. Value by the gross amount (price /
    ''' UnitRateEqualTo * Qty * UnitQtyEqualTo) and scales the result to a percent, for example 15 /
    ''' 300 * 100 = 5. When AddByBarcode_Visible is 1, the result is also copied into its text box.
    ''' </summary>
    Private Sub Calc_DiscPercent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc.%").Value = MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) / ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)) * 100
        If AddByBarcode_Visible = 1 Then Me.Tb_TxtItemsDiscPercent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc.%").Value
    End Sub
    ''' <summary>
    ''' Disc. Value is the same gross amount times Disc.% over 100, for example 300 * 5 / 100 = 15;
    ''' this gross ignores the Qty2 to Qty4 factors that Amount uses.
    ''' </summary>
    Private Sub Calc_DiscValue(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value = (((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)) * MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc.%").Value)) / 100
        If AddByBarcode_Visible = 1 Then Me.Tb_TxtItemsDiscValue.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value
    End Sub
    ''' <summary>
    ''' This repeats Calc_DiscPercent for the second discount, using the same undiscounted gross, so
    ''' the two discounts are not applied one after the other.
    ''' </summary>
    Private Sub Calc_Disc2Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2.%").Value = MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) / ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)) * 100
        If AddByBarcode_Visible = 1 Then Me.Tb_TxtItemsDisc2Percent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2.%").Value
    End Sub
End Class
