' Recalculates the grid line at the current cell after an edit, working in base units, and keeps
' each discount, tax and withholding value in step with its percent. Calc_Amount looks up two unit
' multipliers, picks a helper by the header of the edited column, and then rebuilds the line's
' amounts, piece total and per-piece rate from the row's cells. Every helper reads and writes the
' row at Grd_SaleTax.CurrentCellAddress, so the current cell must be on the line being
' recalculated. At the end the row's edit status is marked and Update_net and the cell-enter
' handler are run.
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments: every input is read from the current grid row and from form fields such
    ''' as Qty_Caption, DiscPrice_Caption, Decimals and AddorEdit.
    ''' </summary>
    Private Sub Calc_Amount()
        ' Both multipliers start at 1, so when a lookup returns no row the price and quantity are
        ' used as entered.
        Dim UnitQtyEqualTo As Integer = 1, UnitRateEqualTo As Integer = 1
        ' Of the returned detail, only Packing and Weight are used below.
        Dim Item_Det As iDetail = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value, 0)
        Dim DsUnits As DataSet
        ' Val(... & "") turns an empty or Nothing cell into 0 before it goes into the SQL text.
        ' Only the first column of the first row is read, as the quantity unit's size in base
        ' units.
        DsUnits = MyDataSet("select func_itemMultiplier(" & Val(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value & "") & "," & Val(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value & "") & ")", "items")
        If DsUnits.Tables(0).Rows.Count > 0 Then
            UnitQtyEqualTo = DsUnits.Tables(0).Rows(0)(0)
        End If

        Dim DsUnits2 As DataSet
        ' The rate unit's multiplier divides the price, so a price of 120 per unit of 12 becomes
        ' 10 per base unit.
        DsUnits2 = MyDataSet("select func_itemMultiplier(" & Val(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value & "") & "," & Val(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value & "") & ")", "items")
        If DsUnits2.Tables(0).Rows.Count > 0 Then
            UnitRateEqualTo = DsUnits2.Tables(0).Rows(0)(0)
        End If

        ' Stick Count and Weight scale the quantity as entered, not the converted quantity, by the
        ' item's packing and weight, rounded to Decimals.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Stick Count").Value = MyConvertToCurrency_X((Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * Item_Det.Packing), Decimals)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Weight").Value = MyConvertToCurrency_X((Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * Item_Det.Weight), Decimals)
        ' Editing a percent column recomputes its value. Editing a value column recomputes its
        ' percent, but only when the stored Amount is nonzero (for the discount and tax values
        ' also the price and qty). The per count and per weight tax columns change nothing here.
        Select Case Grd_SaleTax.Columns(Grd_SaleTax.CurrentCellAddress.X).HeaderText
            Case "Disc.%"
                Calc_DiscValue(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Disc. Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) <> 0 Then Calc_DiscPercent(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Disc2.%"
                Calc_Disc2Value(UnitQtyEqualTo, UnitRateEqualTo)
            Case "Disc2. Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) <> 0 Then Calc_Disc2Percent(UnitQtyEqualTo, UnitRateEqualTo)
            Case Tax_Caption & " %"
                Calc_TaxValue(UnitQtyEqualTo, UnitRateEqualTo)
            Case Tax_Caption & " Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) <> 0 Then Calc_TaxPercent(UnitQtyEqualTo, UnitRateEqualTo)
            Case Tax_Caption & " / Count"
            Case Tax_Caption & " / Weight"
            Case Tax2_Caption & " %"
                Calc_Tax2Value(UnitQtyEqualTo, UnitRateEqualTo)
            Case Tax2_Caption & " Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) <> 0 AndAlso MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) <> 0 Then Calc_Tax2Percent(UnitQtyEqualTo, UnitRateEqualTo)
            Case WHT1_Caption & " %"
                Calc_Wht1Value(UnitQtyEqualTo, UnitRateEqualTo)
            Case WHT1_Caption & " Value"
                If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value <> 0 Then Calc_Wht1Percent(UnitQtyEqualTo, UnitRateEqualTo)
            ' Any other column, such as quantity or price, recomputes all five values from their
            ' stored percents. Disc. Value is refreshed before Disc2 Value because Calc_Disc2Value
            ' reads Disc. Value.
            Case Else
                Calc_DiscValue(UnitQtyEqualTo, UnitRateEqualTo)
                Calc_Disc2Value(UnitQtyEqualTo, UnitRateEqualTo)
                Calc_TaxValue(UnitQtyEqualTo, UnitRateEqualTo)
                Calc_Tax2Value(UnitQtyEqualTo, UnitRateEqualTo)
                Calc_Wht1Value(UnitQtyEqualTo, UnitRateEqualTo)
        End Select

        ' Amount is the gross (price per base unit times quantity in base units) less the flat
        ' deductions and both discounts, plus both taxes and WHT1. Example: price 120 per 12 and
        ' quantity 5 of 24 give a gross of 10 × 120 = 1200. Discounts of 60 and 22.8 plus a tax of
        ' 167.58 give 1284.78. The result is not rounded here.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value / UnitRateEqualTo * (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * UnitQtyEqualTo) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption & " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption & " Value").Value)

        ' AmountMax and AmountMin apply the same absolute deductions and additions, taken from the
        ' row as it stands, to a gross built from the retail price and the Min. Rate instead.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("AmountMax").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(RetailPrice_Caption).Value / UnitRateEqualTo * (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * UnitQtyEqualTo) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption & " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption & " Value").Value)

        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("AmountMin").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Min. Rate").Value / UnitRateEqualTo * (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * UnitQtyEqualTo) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption & " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption & " Value").Value)

        ' Total Pcs is the quantity in base units, for example 5 × 24 = 120, rounded to Decimals.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Pcs").Value = MyConvertToCurrency_X((Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value * UnitQtyEqualTo), Decimals)
        ' Rate/Pc is set to 0 when either operand is zero, which avoids a division by zero.
        ' Otherwise it is 1284.78 / 120 = 10.7065, rounded to Decimals.
        If MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value) = 0 Or MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Pcs").Value) = 0 Then
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Rate/Pc").Value = 0
        Else
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Rate/Pc").Value = MyConvertToCurrency_X((Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Amount").Value / Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Pcs").Value), Decimals)
        End If
        With Grd_SaleTax
            ' In Add mode a row marked Edited is put back to Inserted. In Edit mode only an
            ' Original row becomes Edited, so rows already Inserted or Edited keep their status.
            Select Case AddorEdit
                Case "Add"
                    If .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                Case "Edit"
                    If .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Original Then .Rows(.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited
            End Select
        End With
        ' Update_net is called only after every cell of the row has been written, so it sees the
        ' finished line.
        Call Update_net()

        ' The grid's cell-enter handler is called directly with Nothing for both sender and event
        ' arguments.
        Call Grd_SaleTax_CellEnter(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' This is the inverse of Calc_DiscValue: Disc. Value divided by the gross, times 100. For
    ''' example, 60 / 1200 × 100 = 5. The gross must be nonzero, so Calc_Amount calls this only when
    ''' price and quantity are nonzero.
    ''' </summary>
    Private Sub Calc_DiscPercent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc.%").Value = ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) / (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)))) * 100
    End Sub

    ''' <summary>
    ''' Disc. Value is the gross times Disc.% over 100, for example 1200 × 5 / 100 = 60. The value
    ''' is left unrounded.
    ''' </summary>
    Private Sub Calc_DiscValue(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) * MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc.%").Value)) / 100
    End Sub

    ''' <summary>
    ''' Disc2.% is Disc2 Value divided by the gross price-times-quantity, times 100. Calc_Amount
    ''' calls it only when price and quantity are nonzero.
    ''' </summary>
    Private Sub Calc_Disc2Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2.%").Value = ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) / (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)))) * 100
    End Sub
    ''' <summary>
    ''' The second discount compounds on the first: it applies Disc2.% to the gross less Disc.
    ''' Value, for example (1200 − 60) × 2 / 100 = 22.8. Disc. Value must already be current when
    ''' this runs.
    ''' </summary>
    Private Sub Calc_Disc2Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value = ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)) - Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) * MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2.%").Value) / 100
    End Sub
    ''' <summary>
    ''' Example: with discounts of 60 and 22.8, the base is 1117.2 and a tax value of 167.58 gives
    ''' 15%. When GstApplyOnBeforeOrAfterDiscount is 1, the base is 1200 and the same value gives
    ''' 13.965%.
    ''' </summary>
    Private Sub Calc_TaxPercent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' The tax percent is taken against the gross less both discounts (the gross alone when
        ' GstApplyOnBeforeOrAfterDiscount is 1). If that base is zero, the division has no valid result.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " %").Value = MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " Value").Value) / ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)) - IIf(Me.GstApplyOnBeforeOrAfterDiscount = 1, 0, MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value))) * 100
    End Sub

End Class
