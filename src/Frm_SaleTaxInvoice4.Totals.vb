' Recomputes the sale-tax invoice totals from the grid rows and writes them into the form's
' summary textboxes. Update_net clears a set of running totals, then walks every visible row of
' Grd_SaleTax, adding each row's amounts when its Type is "Normal" and subtracting them otherwise.
' For the carry and zakat totals it asks the database for a unit multiplier per row, with
' SqlNumber formatting the ids embedded in that SQL. Once the row totals are in, it derives
' subtotals, savings and the total after freight, then calls the cash-carry discount handler,
' update_Net_2 and update_settlement in that order.
Imports iGreen.Controls.uControls
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to zero on every Update_net pass; it is typed as Object, so any arithmetic done on it
    ''' is late-bound.
    ''' </summary>
    Private TotalAfterSpecialDiscount As Object

    ''' <summary>
    ''' Goes through MyConvertToDecimal and the invariant culture, so only a plain number with a dot
    ''' as the decimal separator is spliced into SQL, whatever the machine's regional settings.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return Common.MyConvertToDecimal(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Rebuilds every total from scratch on each call, so calling it repeatedly does not
    ''' double-count. Each visible row costs two database round trips for the multiplier lookups.
    ''' </summary>
    Public Sub Update_net()
        ' Declared as Object, so the Object results of IIf are added late-bound; it is converted
        ' with CDec before it is formatted.
        Dim TotalQty As Object = 0
        Dim CurrentStanding As Object = 0

        ' All running totals go back to zero before the loop, otherwise a second call would add
        ' onto the previous results.
        StandingCount = 0 : TotalQty = 0 : TotalWeight = 0 : TotalAsPerMRP = 0
        TotalAsPerMin = 0 : GrandTotal = 0 : TotalTradeOffer = 0 : TotalDistDisc = 0
        TotalSoleDisc = 0 : TotalDisc = 0 : TotalDisc2 = 0 : SubTotalBeforeTax = 0 : TotalTax = 0
        TotalTax2 = 0 : TotalWht = 0 : GrandTotal = 0
        GrandTotalForex = 0 : FreightCharges = 0 : TotalAfterFreight = 0
        TotalAfterSpecialDiscount = 0

        ValueAddition = 0 : AmountAfterValueAddion = 0 : TotalCarry = 0 : TotalAfterCarry = 0 : TotalZakat = 0
        TotalTransport = 0 : TransporterBalance = 0

        Dim i, j As Integer
        Dim ds1, ds2 As DataSet
        Dim no As Object


        ' Hidden rows are skipped entirely, so filtering the grid changes the totals.
        For i = 0 To Grd_SaleTax.Rows.Count - 1
            If Grd_SaleTax.Rows(i).Visible = True Then

                ' Sign rule shared by every accumulation below: a row whose Type is exactly
                ' "Normal" adds its value, and a row with any other Type subtracts it. For
                ' example, a Normal row with AmountMin 200 adds 200, and a row of another type
                ' with the same value takes 200 off.
                TotalAsPerMin += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("AmountMin").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("AmountMin").Value))
                TotalAsPerMRP += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("AmountMax").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("AmountMax").Value))
                TotalWeight += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Weight_Caption).Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Weight_Caption).Value))
                TotalTradeOffer += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Trade Offer").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Trade Offer").Value))
                TotalDistDisc += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Dist. Disc.").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Dist. Disc.").Value))
                TotalSoleDisc += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Sole Disc.").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Sole Disc.").Value))
                TotalDisc += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Disc. Value").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Disc. Value").Value))
                TotalDisc2 += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Disc2. Value").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Disc2. Value").Value))
                TotalTax += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Tax_Caption & " Value").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Tax_Caption & " Value").Value))
                TotalTax2 += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Tax2_Caption & " Value").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Tax2_Caption & " Value").Value))
                TotalWht += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(WHT1_Caption & " Value").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(WHT1_Caption & " Value").Value))
                GrandTotalForex += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Amount" & vbCrLf & "(Forex)").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Amount" & vbCrLf & "(Forex)").Value))
                GrandTotal += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Amount").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Amount").Value))

                ' Row quantity is the product of the four quantity columns, e.g. 2 × 3 × 1 × 1 =
                ' 6. A zero in any one of them makes the row contribute nothing to the quantity
                ' total.
                TotalQty += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty3_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty4_Caption).Value), -(Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty3_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty4_Caption).Value)))

                ' Looks up the multiplier for this item in its carry unit, which scales the carry
                ' rate in the next step.
                ds1 = Common.MyDataSet("select func_itemMultiplier(" & SqlNumber(Grd_SaleTax.Rows(i).Cells("Item #").Value) & "," & SqlNumber(Grd_SaleTax.Rows(i).Cells("Carry_UnitId").Value) & ") as multiplier ", "saletax_d")
                ' If the lookup returns no row, this grid row adds no carry at all.
                If ds1.Tables(0).Rows.Count > 0 Then
                    ' Carry = carry rate × Qty × Qty2 × multiplier. For example, 5 × 2 × 3 × 10 =
                    ' 300, with the sign set by Type.
                    TotalCarry += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Carry_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds1.Tables(0).Rows(0).Item(0), -(Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Carry_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds1.Tables(0).Rows(0).Item(0)))
                End If

                ValueAddition += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Value Added").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Value Added").Value))

                ' Same multiplier lookup as for carry, but with the zakat unit id, so the two
                ' totals can use different units.
                ds2 = Common.MyDataSet("select func_itemMultiplier(" & SqlNumber(Grd_SaleTax.Rows(i).Cells("Item #").Value) & "," & SqlNumber(Grd_SaleTax.Rows(i).Cells("Zakat_UnitId").Value) & ") as multiplier ", "saletax_d")
                If ds2.Tables(0).Rows.Count > 0 Then
                    ' Zakat = zakat rate × Qty × Qty2 × multiplier, signed by Type exactly as
                    ' carry is.
                    TotalZakat += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Zakat_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds2.Tables(0).Rows(0).Item(0), -(Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Zakat_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds2.Tables(0).Rows(0).Item(0)))
                End If
            End If

        Next i

        ' CurrentCellAddress gives the zero-based row of the current cell, or -1 when there is no
        ' current cell. That raw index is what Txt_StandingAt shows.
        Dim mycell As New System.Drawing.Point
        mycell = Grd_SaleTax.CurrentCellAddress
        no = mycell.Y

        ' Unlike the totals, this count uses Rows.Count, so hidden rows are included.
        StandingCount = Grd_SaleTax.Rows.Count

        Txt_TotalQtyC.Text = Common.MyConvertToCurrency_X(CDec(TotalQty), Decimals)
        Txt_StandingAt.Text = CStr(no)
        Txt_StandingCount.Text = CStr(StandingCount)

        FreightCharges = Common.MyConvertToDecimal(Txt_FreightCharges.Text)
        ' Adds every discount back and removes the main tax from the grand total. For example,
        ' with GrandTotal 1000, TotalTax 100 and TotalDisc 50, the result is 950.
        Dim SubTotalBeforeDisc = GrandTotal - TotalTax + TotalDisc + TotalDisc2 + TotalTradeOffer + TotalDistDisc + TotalSoleDisc
        ' Savings is the MRP total less the pre-discount subtotal, e.g. 1200 - 950 = 250.
        Dim Savings As Decimal = TotalAsPerMRP - SubTotalBeforeDisc
        ' Unlike the line above, this removes the second tax and withholding as well, and adds
        ' back no discounts.
        SubTotalBeforeTax = GrandTotal - TotalTax - TotalTax2 - TotalWht
        Dim NewValueAddition As Decimal = 0
        TotalTransport = Common.MyConvertToDecimal(Me.Txt_TransportCharges.Text)
        Txt_TotalWeight.Text = Common.MyConvertToCurrency_X(TotalWeight, Decimals)
        Txt_Saving.Text = Common.MyConvertToCurrency_X(Savings, Decimals)
        Txt_TotalAsPerMin.Text = Common.MyConvertToCurrency_X(TotalAsPerMin, Decimals)
        Txt_TotalAsPerMRP.Text = Common.MyConvertToCurrency_X(TotalAsPerMRP, Decimals)
        Txt_SubTotalBeforeDisc.Text = Common.MyConvertToCurrency_X(SubTotalBeforeDisc, Decimals)
        Txt_TotalTradeOffer.Text = Common.MyConvertToCurrency_X(TotalTradeOffer, Decimals)
        Txt_TotalDistDisc.Text = Common.MyConvertToCurrency_X(TotalDistDisc, Decimals)
        Txt_TotalSoleDisc.Text = Common.MyConvertToCurrency_X(TotalSoleDisc, Decimals)
        Txt_TotalDisc.Text = Common.MyConvertToCurrency_X(TotalDisc, Decimals)
        Txt_TotalDisc2.Text = Common.MyConvertToCurrency_X(TotalDisc2, Decimals)
        Txt_SubTotalBeforeTax.Text = Common.MyConvertToCurrency_X(SubTotalBeforeTax, Decimals)
        Txt_TotalTax.Text = Common.MyConvertToCurrency_X(TotalTax, Decimals)
        Txt_TotalTax2.Text = Common.MyConvertToCurrency_X(TotalTax2, Decimals)
        Txt_TotalWht.Text = Common.MyConvertToCurrency_X(TotalWht, Decimals)
        Txt_GrandTotalForex.Text = Common.MyConvertToCurrency_X(GrandTotalForex, Decimals)
        Txt_GrandTotal.Text = Common.MyConvertToCurrency_X(GrandTotal, Decimals)
        Txt_FreightTotal.Text = Common.MyConvertToCurrency_X(FreightCharges, Decimals)
        Txt_ValueAddition.Text = Common.MyConvertToCurrency_X(ValueAddition, Decimals)
        Txt_TotalCarry.Text = Common.MyConvertToCurrency_X(TotalCarry, Decimals)
        Txt_TotalZakat.Text = Common.MyConvertToCurrency_X(TotalZakat, Decimals)
        Txt_TotalTransport.Text = Common.MyConvertToCurrency_X(TotalTransport, Decimals)

        ' Freight direction depends on both the selected account value and QtyPositve. With
        ' GrandTotal 1000 and freight 50, value 1 gives 1050 when QtyPositve is 1 and 950 when it
        ' is 0; value 2 does the reverse. Any other numeric combination leaves TotalAfterFreight
        ' at the zero set at the top.
        If IsNumeric(Me.Cmb_FreightAccount.SelectedValue) Then
            Select Case Me.Cmb_FreightAccount.SelectedValue
                Case 1  'is.freight.plus
                    Select Case QtyPositve
                        Case 0 'Minus
                            TotalAfterFreight = GrandTotal - FreightCharges
                        Case 1 'Plus
                            TotalAfterFreight = GrandTotal + FreightCharges
                    End Select
                Case 2  'is.freight.minus
                    Select Case QtyPositve
                        Case 0 'Minus
                            TotalAfterFreight = GrandTotal + FreightCharges
                        Case 1 'Plus
                            TotalAfterFreight = GrandTotal - FreightCharges
                    End Select
            End Select
        Else
            ' A non-numeric selection, such as no account chosen, applies no freight at all.
            TotalAfterFreight = GrandTotal
        End If

        Txt_TotalAfterFreight.Text = Common.MyConvertToCurrency_X(TotalAfterFreight, Decimals)
        Txt_TotalWeight.Text = Common.MyConvertToCurrency_X(TotalWeight, Decimals)
        ' Runs the cash-carry discount handler directly with null arguments, so it recalculates
        ' against the totals just written.
        If CashCarryDiscount_Visible = 1 Then
            Cmb_CashCarryDiscount_SelectedIndexChanged(Nothing, Nothing)
        End If
        ' Called last, after every total and textbox above has been refreshed, with
        ' update_settlement following update_Net_2.
        update_Net_2()
        update_settlement()
    End Sub
End Class
