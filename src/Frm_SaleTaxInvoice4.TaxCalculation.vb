' Computes the tax and discount money fields of the grid row that holds the current cell, and
' steps the grid cursor between visible columns. Each Calc_ routine reads that row's discount
' price, quantity and other cells, and writes one cell. The gross amount is always discount price
' divided by UnitRateEqualTo, times quantity times UnitQtyEqualTo. Later figures read cells that
' earlier ones write: Disc2 needs Disc, tax needs both discounts, Tax2 needs the tax value, and
' WHT1 needs all of them, so those cells must be current before each call. When
' AddByBarcode_Visible is 1, most results are also copied into the matching barcode-entry text
' box.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out the second discount on what is left after the first. For example, discount price
    ''' 120, UnitRateEqualTo 12, quantity 5 and UnitQtyEqualTo 12 give 120 / 12 * 60 = 600; with
    ''' Disc. Value 50 and Disc2.% 10, the result is (600 - 50) * 10 / 100 = 55. The value is not
    ''' passed through MyConvertToCurrency_X.
    ''' </summary>
    Private Sub Calc_Disc2Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) * MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2.%").Value) / 100

        ' Keeps the barcode-entry box in step with the grid, so both show the same Disc2 value.
        If AddByBarcode_Visible = 1 Then
            Tb_TxtItemsDisc2Value.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value
        End If
    End Sub

    Private Sub Calc_TaxPercent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' The percent is only derived while the tax column is shown; otherwise it is forced to
        ' zero.
        If TaxColumnVisible = 1 Then
            ' This is the inverse of Calc_TaxValue. The rate is the tax value over the net after
            ' both discounts, or over the gross when GstApplyOnBeforeOrAfterDiscount is 1 (tax
            ' before discount); that base must not be zero.
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) / ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - IIf(Me.GstApplyOnBeforeOrAfterDiscount = 1, 0, MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value)))) * 100

            If AddByBarcode_Visible = 1 Then
                Tb_TxtItemsTaxPercent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value
            End If
        Else
            ' With the tax column hidden, the row's tax rate is zero, so no percent-based tax is
            ' charged on it.
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value = 0
        End If
    End Sub

    ' 15/Jan/2011 TaxNet & TaxNet GstApplyOnBeforeOrAfterDiscount
    Private Sub Calc_TaxValue(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' When the tax percent is positive and the tax column is shown, the tax value is derived
        ' from that percent. Otherwise a fixed tax per weight or per count is used instead, in
        ' that order of preference.
        With Grd_SaleTax
            If MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value) > 0 And TaxColumnVisible = 1 Then
                ' Values of GstApplyOnBeforeOrAfterDiscount other than 1 or 2 match no case, and
                ' the tax cell keeps whatever value it had.
                Select Case Me.GstApplyOnBeforeOrAfterDiscount
                    Case 1  ' Tax Before Discount
                        .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X(MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value) / 100, Decimals)
                    ' Using the example above (gross 600, discounts 50 and 55) at 17 %, the tax is
                    ' (600 - 50 - 55) * 17 / 100 = 84.15, passed through MyConvertToCurrency_X
                    ' with Decimals.
                    Case 2  ' Tax After Discount
                        .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X((MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Disc2. Value").Value)) * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value) / 100, Decimals)
                End Select

                If AddByBarcode_Visible = 1 Then    ' It is used when insert new row on Addbybarcode_on
                    Tb_TxtItemsTaxValue.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value
                End If
            Else
                ' Per-weight tax takes priority over per-count tax. For example, weight 20 at 2.5
                ' per weight gives 50, even if a per-count rate is also set.
                If MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Weight").Value) > 0 Then
                    .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X(.Rows(.CurrentCellAddress.Y).Cells(Weight_Caption).Value * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Weight").Value), Decimals)
                ElseIf MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Count").Value) > 0 Then
                    ' Multiplies the Stick Count cell by the per-count rate, for example 40 sticks
                    ' at 0.5 give 20.
                    .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X(.Rows(.CurrentCellAddress.Y).Cells("Stick Count").Value * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Count").Value), Decimals)
                Else
                    ' With no percent, weight rate or count rate, the row carries no tax.
                    .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Inverse of Calc_Tax2Value. It runs whether or not the tax column is visible, and its result
    ''' is not rounded.
    ''' </summary>
    Private Sub Calc_Tax2Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' This base deducts both discounts unless GstApplyOnBeforeOrAfterDiscount is 1 (tax before
        ' discount), and adds the tax value only when ApplyTax2onValueAfterTax1_enabled is nonzero.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " %").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) / ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - IIf(Me.GstApplyOnBeforeOrAfterDiscount = 1, 0, MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value)) + IIf(ApplyTax2onValueAfterTax1_enabled = 0, 0, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value))) * 100

        If AddByBarcode_Visible = 1 Then
            Tb_TxtItemsTax2Percent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " %").Value
        End If
    End Sub

    ''' <summary>
    ''' Tax2 is charged on the gross, or on the net after both discounts, plus the first tax when
    ''' ApplyTax2onValueAfterTax1_enabled is nonzero. So the tax value cell must already be
    ''' computed. For example, with a net of 495, a tax of 84.15, the flag set and a rate of 2 %,
    ''' the result is (495 + 84.15) * 2 / 100 = 11.583 before MyConvertToCurrency_X.
    ''' </summary>
    Private Sub Calc_Tax2Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)   ' Calc_HstValue

        ' As with the first tax, a setting other than 1 or 2 leaves the Tax2 value unchanged.
        Select Case Me.GstApplyOnBeforeOrAfterDiscount
            Case 1  ' Tax Before Discount
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value = MyConvertToCurrency_X((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) + IIf(ApplyTax2onValueAfterTax1_enabled = 0, 0, MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value))) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " %").Value) / 100), Decimals)
            Case 2 'Tax After Discount
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value = MyConvertToCurrency_X((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value) + IIf(ApplyTax2onValueAfterTax1_enabled = 0, 0, MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value))) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " %").Value) / 100), Decimals)
        End Select

        If AddByBarcode_Visible = 1 Then
            Tb_TxtItemsTax2Value.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value
        End If
    End Sub

    ''' <summary>
    ''' Inverse of Calc_Wht1Value: it gives the WHT1 value as a percent of the same base. That base
    ''' must not be zero, and the result is not rounded.
    ''' </summary>
    Private Sub Calc_Wht1Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " %").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " Value").Value) / (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value))) * 100
    End Sub

    ''' <summary>
    ''' The withholding base is gross plus both taxes minus both discounts, whatever
    ''' GstApplyOnBeforeOrAfterDiscount says. For example, 600 + 84.15 + 11.58 - 50 - 55 = 590.73,
    ''' and 1 % of it gives 5.9073. No rounding is applied, and no text box is updated.
    ''' </summary>
    Private Sub Calc_Wht1Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " Value").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value)) * MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " %").Value) / 100
    End Sub
    ''' <summary>
    ''' Moves the shared Col and Row fields to the next visible, nonzero-width cell, stepp columns
    ''' away. The result is left in those fields rather than returned. A step that lands on a hidden
    ''' column calls the routine again from that column, so each skipped column costs one further
    ''' call.
    ''' </summary>
    Public Sub GetNextVisibleCell( _
            ByVal grd As DataGridView, _
            ByVal ColumnNumber As Integer, _
            ByVal RowNumber As Integer, _
                 stepp As Integer)

        ' Row and Col are first clamped into the grid's bounds. For example, a start past the last
        ' row is pulled back to the last row.
        Col = ColumnNumber + stepp
        Row = RowNumber
        If Row > grd.RowCount - 1 Then Row = grd.RowCount - 1
        If Row < 0 Then Row = 0
        If Col > grd.ColumnCount - 1 Then Col = grd.ColumnCount - 1
        If Col < 0 Then Col = 0


        If stepp > 0 Then
            ' Stepping forward onto the last column moves Row to the next row, while Col stays on
            ' the last column unless it is hidden or zero width, when Col wraps to column 0.
            If Col = grd.ColumnCount - 1 Then
                Row = RowNumber + 1
                If Not (grd.Columns(Col).Visible = True And grd.Columns(Col).Width <> 0) Then Col = 0
            End If
        ElseIf stepp < 0 Then
            ' Stepping backward onto column 0 always wraps to the last column of the previous row,
            ' so a backward step never stops on column 0.
            If Col = 0 Then
                Row = RowNumber - 1
                Col = grd.ColumnCount - 1
            End If
        End If
        With grd
            ' The loop body exits on its first pass either way. Any repetition comes from the
            ' recursive call, not from the While.
            While True
                If .Columns(Col).Visible = True And .Columns(Col).Width <> 0 Then
                    Exit Sub
                Else
                    ' The next call steps again from the hidden column, with the same direction,
                    ' and overwrites Col and Row with its own result.
                    GetNextVisibleCell(grd, Col, Row, stepp)
                    Exit Sub
                End If
            End While
        End With
    End Sub
End Class
