' Computes and shows the running totals of a sale-tax invoice screen, clears the screen for a new
' document, places its panels, and works out per-line taxes, customer aging, linked open documents
' and touch-screen saves. Update_net walks the visible detail rows into class-level totals, then
' hands off to update_Net_2 for discounts, previous balance and payments, and to update_settlement
' for the settlement grid, so the three run in that order. The line tax calculators read and write
' only the grid's current row, and QtyPositve decides the sign of totals and whether payments add
' or subtract. Blank_All and Blank_All_Touch reset controls and refill lookup combos for the
' selected company and fiscal year, and stop early when either is unset. Panel positions come from
' per-user rows of vouchertype_sizelocation keyed by the voucher type held in Me.Tag.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports iGreen.Controls.uControls

''' <summary>
''' Totals, blanking, layout, per-line tax calculators, aging, linked detail and settlement refresh
''' of the invoice screen: the routines the rest of the class calls, as the later generation
''' (Frm_SaleTaxInvoice4) keeps them.
''' </summary>
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every document total from the grid. All totals are zeroed first, so repeated calls
    ''' never accumulate; then each visible row adds its value when its Type cell is "Normal" and
    ''' subtracts it for any other type, so a Normal line of 300 and a non-Normal line of 100 give
    ''' 200. Hidden rows contribute nothing.
    ''' </summary>
    Public Sub Update_net()
        ' Local running quantity; only its formatted text reaches the screen, through
        ' Txt_TotalQtyC.
        Dim TotalQty As Object = 0
        Dim CurrentStanding As Object = 0

        ' These totals are class fields, not locals, because update_Net_2 and other routines read
        ' them after this method fills them.
        StandingCount = 0 : TotalQty = 0 : TotalWeight = 0 : TotalAsPerMRP = 0
        TotalAsPerMin = 0 : GrandTotal = 0 : TotalTradeOffer = 0 : TotalDistDisc = 0
        TotalSoleDisc = 0 : TotalDisc = 0 : TotalDisc2 = 0 : SubTotalBeforeTax = 0 : TotalTax = 0
        TotalTax2 = 0 : TotalWht = 0 : GrandTotal = 0
        GrandTotalForex = 0 : FreightCharges = 0 : TotalAfterFreight = 0

        ' AmountAfterValueAddion is zeroed here and set again by update_Net_2 from
        ' TotalAfterFreight and ValueAddition.
        ValueAddition = 0 : AmountAfterValueAddion = 0 : TotalCarry = 0 : TotalZakat = 0

        Dim i, j As Integer
        Dim ds1, ds2 As DataSet
        Dim no As Object


        ' The loop runs over every row index; the Visible test below is what keeps hidden rows out
        ' of the totals.
        For i = 0 To Grd_SaleTax.Rows.Count - 1
            If Grd_SaleTax.Rows(i).Visible = True Then

                ' Each cell passes through MyConvertToDecimal before summing, and the same
                ' Normal-adds, other-subtracts rule repeats for every column in this block.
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

                ' Quantity in smallest units multiplies the three quantity columns: quantities 2,
                ' 12 and 10 give 240, or -240 on a non-Normal line.
                TotalQty += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty3_Caption).Value), -(Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty3_Caption).Value)))

                ' One database round trip per row asks func_itemMultiplier for the factor of this
                ' row's item and carry unit; when no row comes back the line's carry is left out
                ' of TotalCarry.
                ds1 = Common.MyDataSet("select func_itemMultiplier(" & Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Item #").Value) & "," & Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Carry_UnitId").Value) & ") as multiplier ", "saletax_d")
                If ds1.Tables(0).Rows.Count > 0 Then
                    ' Line carry is carry × Qty × Qty2 × multiplier, without Qty3: carry 0.5,
                    ' quantities 4 and 10, multiplier 2 give 40.
                    TotalCarry += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Carry_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds1.Tables(0).Rows(0).Item(0), -(Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Carry_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds1.Tables(0).Rows(0).Item(0)))
                End If

                ' Value added is summed from the row as stored, with no unit factor.
                ValueAddition += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Value Added").Value), -Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Value Added").Value))

                ' A second query per row, for the zakat unit; the zakat total follows the same
                ' product as carry with Zakat_UnitId in place of Carry_UnitId.
                ds2 = Common.MyDataSet("select func_itemMultiplier(" & Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Item #").Value) & "," & Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Zakat_UnitId").Value) & ") as multiplier ", "saletax_d")
                If ds2.Tables(0).Rows.Count > 0 Then
                    TotalZakat += IIf(Grd_SaleTax.Rows(i).Cells("Type").Value = "Normal", Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Zakat_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds2.Tables(0).Rows(0).Item(0), -(Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Zakat_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty_Caption).Value) * Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells(Qty2_Caption).Value) * ds2.Tables(0).Rows(0).Item(0)))
                End If
            End If

        Next i

        ' CurrentCellAddress is (-1,-1) when the grid has no current cell, so the standing box
        ' then shows -1; otherwise it shows the zero-based row index.
        Dim mycell As New System.Drawing.Point
        mycell = Grd_SaleTax.CurrentCellAddress
        no = mycell.Y

        ' Unlike the totals, this count includes hidden rows.
        StandingCount = Grd_SaleTax.Rows.Count

        Txt_TotalQtyC.Text = Common.MyConvertToCurrency_X(CDec(TotalQty), Decimals)
        Txt_StandingAt.Text = CStr(no)
        Txt_StandingCount.Text = CStr(StandingCount)

        ' Freight comes from the text box, not from the grid.
        FreightCharges = Common.MyConvertToDecimal(Txt_FreightCharges.Text)
        ' Adds tax and every discount kind back onto the grand total: grand total 1000, tax 100,
        ' discount 50 and trade offer 20 give 970. Tax2 and withholding are not added back here.
        Dim SubTotalBeforeDisc = GrandTotal - TotalTax + TotalDisc + TotalDisc2 + TotalTradeOffer + TotalDistDisc + TotalSoleDisc
        ' With an MRP total of 1100 and the 970 above, the saving shown is 130.
        Dim Savings As Decimal = TotalAsPerMRP - SubTotalBeforeDisc
        ' Removes all three taxes but leaves discounts in: 1000 less tax 100, tax2 20 and
        ' withholding 10 gives 870.
        SubTotalBeforeTax = GrandTotal - TotalTax - TotalTax2 - TotalWht
        Dim NewValueAddition As Decimal = 0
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

        ' The freight-paid-by value picks the direction by its own labels, 1 plus and 2 minus, and
        ' QtyPositve flips it: value 1 with QtyPositve 1 turns grand 1000 and freight 50 into
        ' 1050, with QtyPositve 0 into 950. A numeric value other than 1 or 2, or a QtyPositve
        ' other than 0 or 1, leaves TotalAfterFreight at the 0 it was reset to.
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
            ' With no numeric freight selection the freight box is ignored and the total passes
            ' through unchanged.
            TotalAfterFreight = GrandTotal
        End If

        Txt_TotalAfterFreight.Text = Common.MyConvertToCurrency_X(TotalAfterFreight, Decimals)
        Txt_TotalWeight.Text = Common.MyConvertToCurrency_X(TotalWeight, Decimals)
        ' update_Net_2 reads TotalAfterFreight and ValueAddition set above, so it must follow
        ' them; the settlement refresh is independent of both.
        update_Net_2()
        update_settlement()
    End Sub

    ''' <summary>
    ''' Carries the freight total through value addition, special discounts, previous balance and
    ''' the four payment boxes, and writes the remaining totals and the change-or-balance box.
    ''' </summary>
    Private Sub update_Net_2()
        PreviousBal = Common.MyConvertToDecimal(Me.Txt_PreviousBal.Text)

        ' Everything is reset first, so a QtyPositve other than 0 or 1 leaves balance, change and
        ' after-paid totals at 0.
        SpecialDiscount = 0
        AmountTendered = 0
        AmountAdjustedCash = 0
        AmountAdjustedChq = 0
        AmountAdjustedCreditCard = 0
        AmountAfterValueAddion = 0
        TotalAfterPreviousBal = 0
        ChangeReturn = 0
        TotalAfterPaid = 0

        PreviousBal = Common.MyConvertToDecimal(Me.Txt_PreviousBal.Text)


        ' Both special-discount boxes are summed into a single discount.
        SpecialDiscount = Common.MyConvertToDecimal(Me.Txt_SpecialDiscount.Text) + Common.MyConvertToDecimal(Me.Txt_SpecialDiscount2.Text)
        AmountTendered = Common.MyConvertToDecimal(Me.Txt_AmountTendered.Text)
        AmountAdjustedCash = Common.MyConvertToDecimal(Me.Txt_AmountAdjustedCash.Text)
        AmountAdjustedChq = Common.MyConvertToDecimal(Me.Txt_AmountAdjustedChq.Text)
        AmountAdjustedCreditCard = Common.MyConvertToDecimal(Me.Txt_AmountAdjustedCreditCard.Text)


        ' Example: freight total 1000 plus value addition 50 gives 1050. Less discount 30 gives
        ' 1020.
        AmountAfterValueAddion = TotalAfterFreight + ValueAddition
        Dim TotalAfterSpecialDiscount As Decimal = AmountAfterValueAddion - SpecialDiscount


        ' With QtyPositve 0 the previous balance is added and payments subtracted: previous 200,
        ' invoice 1020 and cash 1500 give 1220 then -280, labelled "Payable". With QtyPositve 1
        ' the invoice is subtracted from the balance and payments added: 200 - 1020 = -820, plus
        ' cash 300 gives -520, also "Payable".
        Select Case QtyPositve
            Case 0
                TotalAfterPreviousBal = PreviousBal + TotalAfterSpecialDiscount
                ChangeReturn = TotalAfterPreviousBal - AmountAdjustedCash - AmountAdjustedChq - AmountAdjustedCreditCard - AmountTendered
                Me.Lbl_ChangeReturn.Text = IIf(ChangeReturn < 0, "Payable", "Receiveable")
            Case 1
                TotalAfterPreviousBal = PreviousBal - TotalAfterSpecialDiscount
                ChangeReturn = TotalAfterPreviousBal + AmountAdjustedCash + AmountAdjustedChq + AmountAdjustedCreditCard + AmountTendered
                Me.Lbl_ChangeReturn.Text = IIf(ChangeReturn < 0, "Payable", "Receiveable")
        End Select

        ' In both cases this equals ChangeReturn, since subtracting (0 - x) adds x; it is kept as
        ' a separate figure with its sign.
        Select Case QtyPositve
            Case 0
                TotalAfterPaid = TotalAfterPreviousBal - AmountAdjustedCash - AmountAdjustedChq - AmountAdjustedCreditCard - AmountTendered
            Case 1
                TotalAfterPaid = TotalAfterPreviousBal - (0 - AmountAdjustedCash) - (0 - AmountAdjustedChq) - (0 - AmountAdjustedCreditCard) - (0 - AmountTendered)
        End Select


        Txt_AmountAfterValueAddion.Text = Common.MyConvertToCurrency_X(AmountAfterValueAddion, Decimals)
        Txt_TotalAfterSpecialDiscount.Text = Common.MyConvertToCurrency_X(TotalAfterSpecialDiscount, Decimals)
        Txt_TotalAfterPreviousBal.Text = Common.MyConvertToCurrency_X(TotalAfterPreviousBal, Decimals)
        Txt_TotalAfterPaid.Text = Common.MyConvertToCurrency_X(TotalAfterPaid, Decimals)
        ' The box shows only the magnitude; Lbl_ChangeReturn carries the direction.
        Txt_ChangeReturn.Text = Common.MyConvertToCurrency_X(Math.Abs(ChangeReturn), Decimals)
    End Sub

    ''' <summary>
    ''' Removes the inline editor controls (named ...Holder) that the grid editing placed on the
    ''' panel.
    ''' </summary>
    Private Sub Dispose_Holder(ByVal sender As Object)
        Dim c As Control
        For Each c In sender.Controls
            ' Any direct child whose name contains "Holder" anywhere is disposed; controls nested
            ' deeper inside those children are not examined by this loop.
            If InStr(c.Name, "Holder") > 0 Then c.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' The currency lists are postable customer types for the company, fiscal year and
    ''' CurrencyVoucherType_Id; refilled on every open and from Blank_All.
    ''' </summary>
    Public Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown, Cmb_CurrExchangeRate.DropDown
        ' The sender is the combo to fill, so one routine serves both DropDown handlers and the
        ' direct calls from Blank_All; the company, year and currency voucher type are joined into
        ' the where text as they stand.
        Common.FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CurrencyVoucherType_Id, "")
    End Sub

    Private Sub update_settlement()
        ' The text box itself is the running accumulator: it starts at 0 and each row's cell at
        ' column index 7 (by position, not name) is added, so an empty grid ends as a formatted
        ' zero.
        Txt_SettlementTotal.Text = 0
        For i As Integer = 0 To Grd_Settlement.Rows.Count - 1
            Txt_SettlementTotal.Text = Common.MyConvertToDecimal(Txt_SettlementTotal.Text) + Common.MyConvertToDecimal(Grd_Settlement.Rows(i).Cells(7).Value)
        Next
        Txt_SettlementTotal.Text = Common.MyConvertToCurrency_X(Txt_SettlementTotal.Text, Decimals)

    End Sub

    ''' <summary>
    ''' Clears the regular entry screen for a new document, then loads defaults and refills the
    ''' lookup combos for the selected company and fiscal year. Totals are zeroed directly here
    ''' rather than through Update_net.
    ''' </summary>
    Sub Blank_All()

        ' The id is cleared before the guard, so it is emptied even when the method stops for a
        ' missing year or company.
        Txt_Id.Text = ""
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If
        ' Each RTF box ends holding its stored default text.
        If rtf1_default = "" Then
            Txt_Rtf1.Text = ""
        Else
            Txt_Rtf1.Text = rtf1_default
        End If
        If rtf2_default = "" Then
            Txt_Rtf2.Text = ""
        Else
            Txt_Rtf2.Text = rtf2_default
        End If

        ' Lookup lists are refilled through their own DropDown handlers so they match the
        ' currently selected company and year.
        Call Cmb_LetterHead_DropDown(Me, Nothing)


        Call Cmb_Currency_DropDown(Cmb_Currency, Nothing)
        Call Cmb_Currency_DropDown(Cmb_CurrExchangeRate, Nothing)
        Call Cmb_Books_DropDown(Cmb_BooksCash, Nothing)
        Call Cmb_Books_DropDown(Cmb_BooksChq, Nothing)
        Call Cmb_Books_DropDown(Cmb_BooksCreditCard, Nothing)
        ' The credit card type goes back to its first entry, and a non-zero BookDefault_Id selects
        ' the default cash book.
        Cmb_CreditCardType.SelectedIndex = 0
        If BookDefault_Id <> 0 Then
            Common.ShowComboText(Cmb_BooksCash, BookDefault_Id)
        End If

        ' Inline editors left on Panel1 are removed before the detail grid is emptied.
        Call Dispose_Holder(Panel1)

        Txt_DisplayId.Text = ""
        Txt_Folio.Text = ""
        Txt_Ref.Text = ""
        Dt_SaleTax.Value = Now
        Dt_RefDate.Value = Now
        Dt_Delivery.Value = Now
        Txt_DeliveryValidity.Text = 0
        Txt_PO.Text = ""
        Dt_PO.Value = Now

            ' Customer fields are emptied here so the default-customer steps below start from a
            ' blank party.
            Txt_CustId.Text = ""
            SlcMultiCombo_Customer.MyId = ""
            SlcMultiCombo_Customer.MyText = ""
            Txt_CustomerCellNo.Text = ""
            Txt_CustomerDetail.Text = ""

            ' A party row whose box is empty is collapsed to height 0 and shown at 26 when it has
            ' text; GetPositionFromControl gives row -1 for a control outside the table, which the
            ' Row >= 0 test skips. Since the boxes were just cleared, the collapse branch is the
            ' one taken here.
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 0
            End If
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 26
            End If


            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 0
            End If
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 26
            End If
            Txt_CreditLimit.Text = "0"


        Txt_SubListEmpId.Text = ""
        Txt_SubListEmpName.Text = ""
        Txt_SubListEmpDetail.Text = ""

        ' With zones visible the zone id is set to zone_defaultId even when no matching type row
        ' exists; the text is filled only when one is found.
        If Zone_visible = 1 Then
            Dim dt3 As DataSet
            dt3 = Common.MyDataSet("select * from customer_type where customertype_id=" & zone_defaultId & "", "customer_type")
            SlcMultiCombo_Zone.MyId = zone_defaultId
            If dt3.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Zone.MyText = dt3.Tables(0).Rows(0).Item("customertype_name")
            End If
        End If


        txt_CustType.Text = ""
        Txt_LastBillDetail.Text = ""
        ' The against-voucher picker is emptied and its list reloaded.
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""
        Call cmb_AgainstVoucher_DropDown(Me, Nothing)
        Txt_Remarks.Text = ""

        ' IsDBNull guards keep database nulls from reaching the text boxes.
        Txt_Validity.Text = IIf(IsDBNull(Validity_DefaultText), "", Validity_DefaultText)
        Txt_Delivery.Text = IIf(IsDBNull(Delivery_DefaultText), "", Delivery_DefaultText)

        ' The first customer flagged defa=1 within the party voucher types becomes the picked
        ' customer; only its id and name are set here, not the cell number or address.
        If DefaultCustomer_Visible = 1 Then
            Dim myCommand As New MySqlCommand("select * from customers where fiscalyear_id =@fiscalyear_id and companies_id=@companies_id and vouchertype_id in (" & Party_VoucherTypeId & ") and defa=1", Common.conn)
            myCommand.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            myCommand.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
            Dim mydataset As New DataSet
            Dim da As New MySqlDataAdapter
            da.SelectCommand = myCommand
            da.Fill(mydataset, "customers")

            If mydataset.Tables(0).Rows.Count <> 0 Then
                SlcMultiCombo_Customer.MyId = mydataset.Tables(0).Rows(0).Item("customer_Id")
                SlcMultiCombo_Customer.MyText = mydataset.Tables(0).Rows(0).Item("customer_name")
            End If
        End If


        ' A non-zero PartyDefault_Id overrides the defa=1 customer: when found it fills id, name,
        ' cell number, address and type, and otherwise clears them all. Either way the customer
        ' AfterSelectEvent then runs so the rest of the screen follows the chosen party.
        If PartyDefault_Id <> 0 Then
            Dim dt2 As DataSet
            dt2 = Common.MyDataSet("select customers.*,customer_type.customertype_name from customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id where customers.customer_id in (" & PartyDefault_Id & ")", "customers")
            If dt2.Tables(0).Rows.Count > 0 Then
                Txt_CustId.Text = dt2.Tables(0).Rows(0).Item("display_id")
                SlcMultiCombo_Customer.MyId = PartyDefault_Id
                SlcMultiCombo_Customer.MyText = dt2.Tables(0).Rows(0).Item("Customer_name")
                Txt_CustomerCellNo.Text = IIf(IsDBNull(dt2.Tables(0).Rows(0).Item("Customer_cellno")), "", dt2.Tables(0).Rows(0).Item("Customer_cellno"))
                Txt_CustomerDetail.Text = IIf(IsDBNull(dt2.Tables(0).Rows(0).Item("Customer_address")), "", dt2.Tables(0).Rows(0).Item("Customer_address"))
                txt_CustType.Text = IIf(IsDBNull(dt2.Tables(0).Rows(0).Item("customertype_name")), "", dt2.Tables(0).Rows(0).Item("customertype_name"))
            Else
                Txt_CustId.Text = ""
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""
                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
                txt_CustType.Text = ""
            End If
            SlcMultiCombo_Customer_AfterSelectEvent()
        End If


        ' Payment terms are loaded without a filter.
        Common.FillComboBox(Cmb_PaymentTerms, "PaymentTerms", "PaymentTerms.PaymentTerm_Id", "PaymentTerms.PaymentTerm_Name", "", "")

        ' Each cash-and-carry discount list selects its first entry when it has any.
        Common.FillComboBox(Cmb_CashCarryDiscount, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CashCarryDiscountVouchertype_Id & " order by customertype_name", "")
        If Cmb_CashCarryDiscount.Items.Count > 0 Then
            Cmb_CashCarryDiscount.SelectedIndex = 0
        End If
        Common.FillComboBox(Cmb_CashCarryDiscount2, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CashCarryDiscount2Vouchertype_Id & " order by customertype_name", "")
        If Cmb_CashCarryDiscount2.Items.Count > 0 Then
            Cmb_CashCarryDiscount2.SelectedIndex = 0
        End If

        Txt_FreightCharges.Text = 0
        Txt_Vehicle.Text = ""



        Common.FillComboBox(Cmb_FreightAccount, "freightpaidby", "freightpaidby.freightpaidby_Id", "freightpaidby.freightpaidby_Name", "", "")
        ' The second entry of the freight-paid-by list is selected; Update_net later reads this
        ' combo's value to decide the freight direction.
        Cmb_FreightAccount.SelectedIndex = 1

        ' The middleman list, unlike the others here, is not limited to postable types. Its
        ' default is Middleman_DefaultId when above 0, otherwise the type flagged defa=1, and
        ' otherwise the selection is left as the fill left it.
        Common.FillComboBox(Cmb_Middleman, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId, "")
        If Cmb_Middleman.Items.Count > 0 Then
            If Middleman_DefaultId > 0 Then
                Common.ShowComboText(Cmb_Middleman, Middleman_DefaultId)
            Else

                Dim dt1 As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and vouchertype_id=" & Middleman_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dt1.Tables(0).Rows.Count > 0 Then
                    Common.ShowComboText(Cmb_Middleman, dt1.Tables(0).Rows(0).Item(0))
                End If
            End If
        End If

        ' The representative takes its defa=1 type, or is cleared to no selection (-1) when none
        ' is flagged.
        Common.FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Rep_VoucherTypeId, "")
        If Cmb_Representative.Items.Count > 0 Then
            Dim dt1 As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and vouchertype_id=" & Rep_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
            If dt1.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Representative, dt1.Tables(0).Rows(0).Item(0))
            Else
                Cmb_Representative.SelectedIndex = -1
            End If
        End If

        ' The driver takes its defa=1 type; without one its selection is left unchanged.
        Common.FillComboBox(Cmb_Driver, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Driver_VoucherTypeId, "")
        If Cmb_Driver.Items.Count > 0 Then
            Dim dt1 As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and vouchertype_id=" & Driver_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
            If dt1.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Driver, dt1.Tables(0).Rows(0).Item(0))
            End If
        End If


        ' Both detail grids are emptied before their totals are zeroed below.
        Grd_Serial.RowCount = 0
        Grd_SaleTax.RowCount = 0


        Txt_TotalWeight.Text = 0
        Txt_TotalAsPerMin.Text = 0
        Txt_TotalAsPerMRP.Text = 0
        Txt_Saving.Text = 0
        Txt_SubTotalBeforeDisc.Text = 0
        Txt_TotalTradeOffer.Text = 0
        Txt_TotalDistDisc.Text = 0
        Txt_TotalSoleDisc.Text = 0
        Txt_TotalDisc.Text = 0
        Txt_TotalDisc2.Text = 0
        Txt_SubTotalBeforeTax.Text = 0
        Txt_TotalTax.Text = 0
        Txt_TotalTax2.Text = 0
        Txt_TotalWht.Text = 0
        Txt_GrandTotal.Text = 0
        Txt_FreightTotal.Text = 0
        Txt_TotalAfterFreight.Text = 0

        ' The TextChanged handler is detached while this box is zeroed so its handling does not
        ' run for the reset, then attached again.
        RemoveHandler Txt_SpecialDiscount.TextChanged, AddressOf Txt_SpecialDiscount_TextChanged
        Txt_SpecialDiscount.Text = 0
        AddHandler Txt_SpecialDiscount.TextChanged, AddressOf Txt_SpecialDiscount_TextChanged

        Txt_SpecialDiscount2.Text = 0
        Txt_TotalAfterSpecialDiscount.Text = 0

        Txt_AmountTendered.Text = 0
        Txt_AmountAdjustedCash.Text = 0
        Txt_AmountAdjustedChq.Text = 0
        Txt_ChqDetail.Text = ""
        ' The cheque date follows the invoice date, which was set to now above.
        Dt_ChqDated.Value = Dt_SaleTax.Value
        Txt_AmountAdjustedCreditCard.Text = 0
        Cmb_CreditCardType.SelectedIndex = 0
        Txt_CreditCardNo.Text = ""
        Txt_CreditCardApprovalNo.Text = ""
        Txt_PreviousBal.Text = 0
        Txt_TotalAfterPreviousBal.Text = 0
        Txt_TotalAfterPaid.Text = 0

        Txt_SpecialDiscount.Text = 0
        Txt_SpecialDiscount2.Text = 0


        Txt_FreightRebate.Text = 0
        Txt_ChangeReturn.Text = 0

        Txt_Name.Text = ""
        Txt_Address.Text = ""
        Txt_CellNumber.Text = ""
        Txt_Email.Text = ""

        Lbl_PartyBalance.Text = "0.00"
        Grd_PartyLedger.RowCount = 0
        Txt_TotalCarry.Text = "0.00"
        Txt_TotalZakat.Text = "0.00"
        Txt_Commission.Text = "0.00"
        Txt_TotalAfterCommission.Text = "0.00"
        Txt_Shipment.Text = "0.00"
        Txt_GSTonShipment.Text = "0.00"
        Txt_TotalAfterGstOnShipment.Text = "0.00"
        Txt_IbftCharges.Text = "0.00"
        Txt_TotalAfterIbftCharges.Text = "0.00"
        Txt_TotalQtyC.Text = 0
        Txt_StandingAt.Text = 0
        Txt_StandingCount.Text = 0
        ' Each location picker is cleared to id 0, then loaded with its default id when that id
        ' exists within its location voucher types; the pair is set only when the row is found.
        SlcMultiCombo_FromLocation.MyId = 0
        SlcMultiCombo_FromLocation.MyText = ""
        If LocationFromDefault_Id <> 0 Then
            Dim dt7 As DataSet
            dt7 = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id in (" & Location_VoucherTypeId & ") and customertype_id=" & LocationFromDefault_Id & "", "customer_type")
            If dt7.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_FromLocation.MyId = dt7.Tables(0).Rows(0).Item(0)
                SlcMultiCombo_FromLocation.MyText = dt7.Tables(0).Rows(0).Item(1)
            End If
        End If
        SlcMultiCombo_ToLocation.MyId = 0
        SlcMultiCombo_ToLocation.MyText = ""
        If LocationToDefault_Id <> 0 Then
            Dim dt7 As DataSet
            dt7 = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id in (" & LocationTo_VoucherTypeId & ") and customertype_id=" & LocationToDefault_Id & "", "customer_type")
            If dt7.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_ToLocation.MyId = dt7.Tables(0).Rows(0).Item(0)
                SlcMultiCombo_ToLocation.MyText = dt7.Tables(0).Rows(0).Item(1)
            End If
        End If

        ' The barcode entry strip is reset to blanks and zeros, and the first percent-to-add
        ' option is checked.
        Tb_TxtItemsBarcode.Text = ""
        tb_LblItemLocalId.Text = 0
        SlcMultiCombo_ItemAddbyBarcode.MyId = 0
        SlcMultiCombo_ItemAddbyBarcode.MyText = ""
        Tb_TxtItemsQtyC.Text = 0
        Tb_TxtItemsRateC.Text = 0
        Tb_TxtItemsDiscPercent.Text = 0
        Tb_TxtItemsDiscValue.Text = 0
        Tb_TxtItemsDisc2Percent.Text = 0
        Tb_TxtItemsDisc2Value.Text = 0
        Tb_TxtItemsTaxPercent.Text = 0
        Tb_TxtItemsTaxValue.Text = 0
        Tb_TxtItemsMinRate.Text = 0
        Tb_TxtItemsBalQtyC.Text = 0
        Tb_TxtItemsCostRate.Text = 0
        Opt_PercentToAdd0.Checked = True
        Grd_Settlement.RowCount = 0
        Txt_SettlementTotal.Text = "0.00"

        Txt_TransportCharges.Text = 0
        SlcMultiCombo_Transporter.MyId = 0
        SlcMultiCombo_Transporter.MyText = ""

        SlcMultiCombo_CarryWala.MyId = 0
        SlcMultiCombo_CarryWala.MyText = ""

        ' Both bill-of-materials document ids return to 0.
        BoM_SaleTaxM_Id = 0
        BoM2_SaleTaxM_Id = 0

        SlcMultiCombo_CustJob.MyId = 0
        SlcMultiCombo_CustJob.MyText = ""
        Txt_CustJobDetails.Text = ""



        ' Linked-document and aging grids are emptied so nothing from the previous party remains.
        Grd_LinkedTransM.RowCount = 0
        Grd_LinkedTransD.RowCount = 0
        Grd_PartyAgingSummary.RowCount = 0
        Grd_PartyAgingDetail.RowCount = 0

    End Sub

    ''' <summary>
    ''' Touch-screen counterpart of Blank_All: clears the id, display id, date, delivery fields and
    ''' touch totals, and refills the table list.
    ''' </summary>
    Public Sub Blank_All_Touch()
        Txt_Id.Text = ""
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Txt_DisplayId_Touch.Text = ""
        Dt_SaleTax_Touch.Value = Now
        ' Defaults 0, 1 and 2 pick dine-in, delivery or take-away; any other value leaves the
        ' radio buttons as they were.
        Select Case DineinDeliveryTakeaway_default
            Case 0
                Rb_DineIn.Checked = True
            Case 1
                Rb_Delivery.Checked = True
            Case 2
                Rb_TakeAway.Checked = True
        End Select
        Txt_TouchDeliveryName.Text = ""
        Txt_TouchDeliveryAddress.Text = ""
        Txt_TouchDeliveryContNo.Text = ""

        ' The table list uses the middleman voucher type; Add_saletax_Touch saves the chosen table
        ' as middleman_id.
        Common.FillComboBox(Cmb_Table, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId, "")

        Grd_SaleTax_Touch.RowCount = 0
        Txt_TouchTotalB4Disc.Text = 0
        Txt_TouchSpecialDiscount.Text = 0
        Txt_TouchTotalAfterDisc.Text = 0
        Txt_TouchAmountTendered.Text = 0
        Txt_TouchChangeReturn.Text = 0

    End Sub

    Private Sub Tb_AddTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddTouch.Click
        ' Clears the touch screen, assigns new ids and, when direct save is on, writes a new
        ' master row at once.
        Add_saletax_Touch()
    End Sub

    ''' <summary>
    ''' Refreshes the entry strip's rates for the item in the barcode picker when the rate unit
    ''' changes; a non-numeric selection, as during binding, is ignored.
    ''' </summary>
    Private Sub Cmb_UnitRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_UnitRate.SelectedIndexChanged
        If IsNumeric(Cmb_UnitRate.SelectedValue) = False Then Exit Sub

        ' A barcode picker id of "0" is passed as 0; the selected unit is passed as the last real
        ' argument so Item_Detail returns its UnitRateEqualTo.
        Dim objitemD As iDetail = Item_Detail(Me, Item_VoucherTypeId, Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", IIf(SlcMultiCombo_ItemAddbyBarcode.MyId = "0", 0, SlcMultiCombo_ItemAddbyBarcode.MyId), "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, Cmb_UnitRate.SelectedValue, 0)
        ' Prices scale from the base unit by UnitRateEqualTo: a discounted price of 10 with
        ' UnitRateEqualTo 12 shows a rate of 120.
        Tb_TxtItemsRateC.Text = Common.MyConvertToCurrency_X(objitemD.discounted_price * objitemD.UnitRateEqualTo, Decimals)
        ' The factor is kept in the class field for the line calculations that follow.
        UnitRateEqualTo = objitemD.UnitRateEqualTo
        Tb_TxtItemsBarcode.Text = objitemD.barcode
        ' Cost and minimum rates are scaled the same way but written as raw products, without
        ' currency formatting.
        Tb_TxtItemsCostRate.Text = objitemD.Current_Cost * objitemD.UnitRateEqualTo
        Tb_TxtItemsMinRate.Text = objitemD.MinSelling_price * objitemD.UnitRateEqualTo
    End Sub

    ''' <summary>
    ''' Places each movable panel from the per-user layout rows for this voucher type, with its move
    ''' and resize handles, falling back to fixed defaults when no row is saved.
    ''' </summary>
    Private Sub Locate_Objects()
        Dim DS As Object

        ' Entry-tab panels are placed only when the entry tab is visible.
        If EntryTab_Visible = 1 Then

            ' The row for object_id 1 belongs to the master panel; the user is found by the login
            ' name with quotes doubled. Negative left or top is replaced by 20 so the panel stays
            ' on the form, while width and height are taken as stored.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=1 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Flp_Master.Left = 20
                Else
                    Flp_Master.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Flp_Master.Top = 20
                Else
                    Flp_Master.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                Flp_Master.Width = DS.Tables(0).Rows(0).Item("width")
                Flp_Master.Height = DS.Tables(0).Rows(0).Item("Height")
            Else
                ' Without a saved row the master panel sits at (20,20), sized 200 by 200.
                Flp_Master.Left = 20
                Flp_Master.Top = 20
                Flp_Master.Width = 200
                Flp_Master.Height = 200
            End If
            ' Left-top anchoring keeps the restored position fixed when the form is resized.
            Flp_Master.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            ' The move handle sits 15 pixels up and left of the panel's corner and the resize
            ' handle at its bottom-right: a panel at (100,50) sized 300 by 200 puts them at
            ' (85,35) and (400,250).
            Cmd_MoveFlpMaster.Left = Flp_Master.Left - 15
            Cmd_MoveFlpMaster.Top = Flp_Master.Top - 15
            Cmd_MoveFlpMaster.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)
            Cmd_MoveFlpMaster.BringToFront()
            Cmd_ResizeFlpMaster.Left = Flp_Master.Left + Flp_Master.Width - 0
            Cmd_ResizeFlpMaster.Top = Flp_Master.Top + Flp_Master.Height - 0
            Cmd_ResizeFlpMaster.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeFlpMaster.BringToFront()

            ' ULabelX1 copies the master panel's size, location and parent and is brought to the
            ' front, overlaying the panel exactly.
            ULabelX1.Size = Flp_Master.Size
            ULabelX1.Location = Flp_Master.Location
            ULabelX1.Parent = Flp_Master.Parent
            ULabelX1.Text = ""
            ULabelX1.BringToFront()

            ' The row for object_id 2 belongs to Panel1; its default top of 220 places it below
            ' the master panel's default.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=2 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel1.Left = 20
                Else
                    Panel1.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel1.Top = 20
                Else
                    Panel1.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                Panel1.Width = DS.Tables(0).Rows(0).Item("width")
                Panel1.Height = DS.Tables(0).Rows(0).Item("Height")


            Else
                Panel1.Left = 20
                Panel1.Width = 200
                Panel1.Top = 220
                Panel1.Height = 200
            End If
            Panel1.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_MovePanelDetail.Left = Panel1.Left - 15
            Cmd_MovePanelDetail.Top = Panel1.Top - 15
            Cmd_MovePanelDetail.BringToFront()
            Cmd_MovePanelDetail.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_ResizeDetailPanel.Left = Panel1.Left + Panel1.Width - 0
            Cmd_ResizeDetailPanel.Top = Panel1.Top + Panel1.Height - 0
            Cmd_ResizeDetailPanel.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeDetailPanel.BringToFront()

            ' The settlement panel and its handles are moved onto the entry tab before their saved
            ' position is applied, so the coordinates are read relative to that tab.
            Panel_Settlement.Parent = Tab_Entry
            Panel_Settlement.BringToFront()
            Cmd_MoveSettlement.Parent = Tab_Entry
            Cmd_ResizeSettlement.Parent = Tab_Entry

            ' The row for object_id 4 belongs to the settlement panel, with the same clamping and
            ' defaults as Panel1.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_Settlement.Left = 20
                Else
                    Panel_Settlement.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_Settlement.Top = 20
                Else
                    Panel_Settlement.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                Panel_Settlement.Width = DS.Tables(0).Rows(0).Item("width")
                Panel_Settlement.Height = DS.Tables(0).Rows(0).Item("Height")
            Else
                Panel_Settlement.Left = 20
                Panel_Settlement.Width = 200
                Panel_Settlement.Top = 220
                Panel_Settlement.Height = 200
            End If
            Panel_Settlement.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_MoveSettlement.Left = Panel_Settlement.Left - 15
            Cmd_MoveSettlement.Top = Panel_Settlement.Top - 15
            Cmd_MoveSettlement.BringToFront()
            Cmd_MoveSettlement.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_ResizeSettlement.Left = Panel_Settlement.Left + Panel_Settlement.Width - 0
            Cmd_ResizeSettlement.Top = Panel_Settlement.Top + Panel_Settlement.Height - 0
            Cmd_ResizeSettlement.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeSettlement.BringToFront()

            ' The row for object_id 5 belongs to the totals panel, with the same clamping and
            ' defaults.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=5 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("left") < 0 Then
                    Flp_Totals.Left = 20
                Else
                    Flp_Totals.Left = DS.Tables(0).Rows(0).Item("left")
                End If

                If DS.Tables(0).Rows(0).Item("top") < 0 Then
                    Flp_Totals.Top = 20
                Else
                    Flp_Totals.Top = DS.Tables(0).Rows(0).Item("top")
                End If
                Flp_Totals.Width = DS.Tables(0).Rows(0).Item("width")
                Flp_Totals.Height = DS.Tables(0).Rows(0).Item("Height")
            Else
                Flp_Totals.Left = 20
                Flp_Totals.Width = 200
                Flp_Totals.Top = 220
                Flp_Totals.Height = 200
            End If
            Flp_Totals.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_MoveTotals.Left = Flp_Totals.Left - 15
            Cmd_MoveTotals.Top = Flp_Totals.Top - 15
            Cmd_MoveTotals.BringToFront()
            Cmd_MoveTotals.Anchor = (AnchorStyles.Left Or AnchorStyles.Top)

            Cmd_ResizeTotals.Left = Flp_Totals.Left + Flp_Totals.Width - 0
            Cmd_ResizeTotals.Top = Flp_Totals.Top + Flp_Totals.Height - 0
            Cmd_ResizeTotals.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Right)
            Cmd_ResizeTotals.BringToFront()

        End If

        ' On the touch layout the overlay label spans the party-name table's width and three times
        ' its height, starting at the display-id table's corner.
        If TouchScreen_Visible = 1 Then
            ULabelX1_Touch.Size = New Size(Tlp_PartyName_Touch.Width, Tlp_PartyName_Touch.Height * 3)
            ULabelX1_Touch.Location = New Point(Tlp_DisplayId_Touch.Left, Tlp_DisplayId_Touch.Top)

            ULabelX1_Touch.Parent = Tlp_DisplayId_Touch.Parent
            ULabelX1_Touch.Text = ""
            ULabelX1_Touch.BringToFront()

            ' This row is matched on CurrentUser_Id directly, and its width column becomes the
            ' splitter distance; with no row the splitter keeps its place.
            DS = MyDataSet("select * from vouchertype_sizelocation where object_id=3 and Vouchertype_Id=" & Me.Tag & " and User_Id=" & CurrentUser_Id, "vouchertype_sizelocation")
            If DS.Tables(0).Rows.Count > 0 Then
                SplitContainer1.SplitterDistance = DS.Tables(0).Rows(0).Item("width")
            End If

        End If


        Dim DS1 As Object

        ' Panels for object_id 6 to 10 are placed whether or not the entry tab is visible, and
        ' only their position is restored; their size stays as designed, and with no row each goes
        ' to (20,20).
        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=6 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_ItemComparison.Left = 20
                Else
                    Panel_ItemComparison.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_ItemComparison.Top = 20
                Else
                    Panel_ItemComparison.Top = DS1.Tables(0).Rows(0).Item("top")
                End If

            Else
                Panel_ItemComparison.Left = 20
                Panel_ItemComparison.Top = 20

            End If
            Panel_ItemComparison.BringToFront()

        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=7 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_Pics.Left = 20
                Else
                    Panel_Pics.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_Pics.Top = 20
                Else
                    Panel_Pics.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_Pics.Left = 20
                Panel_Pics.Top = 20


            End If
            Panel_Pics.BringToFront()

        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=8 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_AssetTags.Left = 20
                Else
                    Panel_AssetTags.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_AssetTags.Top = 20
                Else
                    Panel_AssetTags.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_AssetTags.Left = 20
                Panel_AssetTags.Top = 20


            End If
            Panel_AssetTags.BringToFront()

        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=9 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_LinkedTrans.Left = 20
                Else
                    Panel_LinkedTrans.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_LinkedTrans.Top = 20
                Else
                    Panel_LinkedTrans.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_LinkedTrans.Left = 20
                Panel_LinkedTrans.Top = 20


            End If
            Panel_LinkedTrans.BringToFront()

        DS1 = MyDataSet("select * from vouchertype_sizelocation where object_id=10 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & Replace(Connect_to_Application.Txt_Id.Text, "'", "''") & "')", "vouchertype_sizelocation")
            If DS1.Tables(0).Rows.Count > 0 Then
                If DS1.Tables(0).Rows(0).Item("left") < 0 Then
                    Panel_PartyAging.Left = 20
                Else
                    Panel_PartyAging.Left = DS1.Tables(0).Rows(0).Item("left")
                End If

                If DS1.Tables(0).Rows(0).Item("top") < 0 Then
                    Panel_PartyAging.Top = 20
                Else
                    Panel_PartyAging.Top = DS1.Tables(0).Rows(0).Item("top")
                End If
            Else
                Panel_PartyAging.Left = 20
                Panel_PartyAging.Top = 20


            End If
            Panel_PartyAging.BringToFront()





            ' The serial grid is moved beside Panel1, 5 pixels to its right and level with the
            ' sale-tax grid inside it, so this must run after Panel1 has been placed.
            Grd_Serial.Parent = Panel1.Parent
            Grd_Serial.Left = Panel1.Left + Panel1.Width + 5
            Grd_Serial.Top = Panel1.Top + Grd_SaleTax.Top
            Grd_Serial.Height = Grd_SaleTax.Height


    End Sub

    ' 15/Jan/2011 TaxNet & TaxNet GstApplyOnBeforeOrAfterDiscount
    Private Sub Calc_TaxValue(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' Sets the first tax value of the current row. Base = rate ÷ UnitRateEqualTo × (Qty ×
        ' UnitQtyEqualTo): rate 120 per unit of 12, quantity 3 with UnitQtyEqualTo 12 gives 10 ×
        ' 36 = 360.
        With Grd_SaleTax
            ' The percent path applies only when the row has a tax percent above 0 and the tax
            ' column is visible; otherwise the per-weight and per-count rules below decide.
            If MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value) > 0 And TaxColumnVisible = 1 Then
                ' Mode 1 taxes the base, so 17% of 360 is 61.2; mode 2 first removes both discount
                ' values, so with a discount of 60 it is 17% of 300, 51. Any other mode leaves the
                ' value as it was.
                Select Case Me.GstApplyOnBeforeOrAfterDiscount
                    Case 1  ' Tax Before Discount
                        .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X(MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value) / 100, Decimals)
                    Case 2  ' Tax After Discount
                        .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X((MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells("Disc2. Value").Value)) * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " %").Value) / 100, Decimals)
                End Select

                ' With the barcode strip shown, the computed value is mirrored into its tax box
                ' for the row being added.
                If AddByBarcode_Visible = 1 Then    ' It is used when insert new row on Addbybarcode_on
                    Tb_TxtItemsTaxValue.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value
                End If
            Else
                ' Per-weight tax takes precedence over per-count: weight 25 at 2 per weight gives
                ' 50. Only when both rates are 0 or less is the value set to 0.
                If MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Weight").Value) > 0 Then
                    .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X(.Rows(.CurrentCellAddress.Y).Cells(Weight_Caption).Value * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Weight").Value), Decimals)
                ElseIf MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Count").Value) > 0 Then
                    .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = MyConvertToCurrency_X(.Rows(.CurrentCellAddress.Y).Cells("Stick Count").Value * MyConvertToDecimal(.Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " / Count").Value), Decimals)
                Else
                    .Rows(.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the second tax value of the current row on the same base and before-or-after-discount
    ''' modes as the first tax, but without a percent or visibility check; 5% of a 360 base gives
    ''' 18. Modes other than 1 and 2 leave it unchanged.
    ''' </summary>
    Private Sub Calc_Tax2Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)   ' Calc_HstValue

        Select Case Me.GstApplyOnBeforeOrAfterDiscount
            Case 1  ' Tax Before Discount
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value = MyConvertToCurrency_X((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo)) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " %").Value) / 100), Decimals)
            Case 2 'Tax After Discount
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value = MyConvertToCurrency_X((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value)) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " %").Value) / 100), Decimals)
        End Select

    End Sub

    ''' <summary>
    ''' Works backwards from the second tax value to its percent: a value of 18 on a base of 360
    ''' gives 5.
    ''' </summary>
    Private Sub Calc_Tax2Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' This base deducts both discounts unless GstApplyOnBeforeOrAfterDiscount is 1 (tax before
        ' discount).
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " %").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) / ((MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo) * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) - IIf(Me.GstApplyOnBeforeOrAfterDiscount = 1, 0, MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value)))) * 100

    End Sub

    Private Sub Calc_Wht1Value(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' Withholding takes the base plus both tax values, less both discounts, whatever the
        ' discount mode: 360 + 61.2 + 18 at 1% gives 4.392, stored without currency rounding.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " Value").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value)) * MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " %").Value) / 100
    End Sub

    Private Sub Calc_Wht1Percent(ByVal UnitQtyEqualTo, ByVal UnitRateEqualTo)
        ' Inverse of the withholding value: the percent is the value over that same base, times
        ' 100.
        Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " %").Value = (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(WHT1_Caption + " Value").Value) / (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value) / UnitRateEqualTo * (MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value) * UnitQtyEqualTo) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption + " Value").Value) + MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax2_Caption + " Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value) - MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value))) * 100
    End Sub

    ''' <summary>
    ''' Rebuilds this user's aging rows: the ledger procedure fills a temporary ledger for each
    ''' customer account, those rows are copied into tmp_accledger_aging, and then each account's
    ''' advances are set off against its open items.
    ''' </summary>
    Private Sub Update_Aging()
        Dim t0 As Object = Now
        Me.Cursor = Cursors.WaitCursor
        ' All customers of the party voucher type for the year and company, narrowed to the picked
        ' customer when its id is not 0.
        Dim ds As DataSet = MyDataSet("select customer_coaid,customer_name from customers where vouchertype_id=" & Party_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & IIf(MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0, "", " and customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId)), "customers")

        Dim cmd As MySqlCommand = Nothing
        ' The command and its parameter objects are built once; only the account id changes
        ' between calls.
        cmd = New MySqlCommand("proc_accLedger_Multicurrency_SingleAcc_v4", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim coa_ID As MySqlParameter = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
        ' The ledger procedure runs once for each matching customer's account, set in the loop below.
        Dim dtTo As MySqlParameter = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        ' The range runs from a far-back date to now so the whole ledger history is covered;
        ' CommandTimeout 0 lets the procedure run without a time limit.
        dtTo.Value = MySqlDateTime(Now)
        Dim InsertIntoTempTable As MySqlParameter = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        InsertIntoTempTable.Value = 1
        Dim UserId As MySqlParameter = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        UserId.Value = CurrentUser_Id
        Dim dtFrom As MySqlParameter = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        dtFrom.Value = MySqlDateTime(CDate("1/1/1901"))
        Dim Detailed As MySqlParameter = cmd.Parameters.Add("v_Detailed", MySqlDbType.Int64)
        Detailed.Value = 0
        Dim gl As MySqlParameter = cmd.Parameters.Add("v_gl", MySqlDbType.Int16)
        gl.Value = GL_Included
        Dim inventory As MySqlParameter = cmd.Parameters.Add("v_inventory", MySqlDbType.Int16)
        inventory.Value = Inventory_Included
        Dim subscription As MySqlParameter = cmd.Parameters.Add("v_subscription", MySqlDbType.Int16)
        subscription.Value = Subscription_Included
        Dim FinancialsTable_Param As MySqlParameter = cmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
        FinancialsTable_Param.Value = FinancialsTable_Name
        cmd.Parameters.Add("v_ZeroTransInclude", MySqlDbType.Int16).Value = 0
        cmd.CommandTimeout = 0
        ' Only this user's aging rows are cleared, so other users' results stay in place.
        ExecuteQuery("delete from tmp_accledger_aging where user_id=" & CurrentUser_Id & "")
        Dim c As Integer
        For c = 0 To ds.Tables(0).Rows.Count - 1
            coa_ID.Value = ds.Tables(0).Rows(c).Item(0)
            cmd.ExecuteNonQuery()
            ' DoEvents lets the form repaint between accounts during a long run.
            Application.DoEvents()
            ' Copies this user's ledger rows for the account as the procedure left them, so the
            ' procedure must run before this step.
            ExecuteQuery("insert into tmp_accledger_aging (coa_id,Dated,voucher_id,voucher_id2,seq_id,vno,OB,Detail" & _
                               ",Narration,Open_Amount,chq_Detail,seq,User_Id,Currency_Id,Contra_CoaId,Rep_Id" & _
                               ",chq_dated,Vouchertype_Id,DepositSlip_Detail,Tag_Id,Due_Date,Settled_Amount)" & _
                               " select coa_id,Dated,voucher_id,voucher_id2,seq_id,vno,OB,Detail" & _
                               ",Narration,Open_Amount,chq_Detail,seq,User_Id,Currency_Id,Contra_CoaId,Rep_Id" & _
                               ",chq_dated,Vouchertype_Id,DepositSlip_Detail,Tag_Id,Due_Date,Settled_Amount" & _
                               " from tmp_accledger where tmp_accledger.user_id=" & CurrentUser_Id)
        Next

        Dim a As Integer
        ' Second pass: per account, settled amounts are reset, the negative open amounts are
        ' summed as advances, and those advances are applied to positive open rows in due-date
        ' then date order.
        For a = 0 To ds.Tables(0).Rows.Count - 1
            Dim Advances As Decimal = 0
            ExecuteQuery("update tmp_accledger_aging set Settled_Amount=0 where coa_id=" & ds.Tables(0).Rows(a).Item(0) & " and user_id=" & CurrentUser_Id)

            Dim ds_netadvance_balance As DataSet = MyDataSet("select ifnull(sum(abs(open_amount)),0) from tmp_accledger_aging where coa_id=" & ds.Tables(0).Rows(a).Item(0) & " and open_Amount<0" & " and user_id=" & CurrentUser_Id, "tmp_accledger_aging")
            If ds_netadvance_balance.Tables(0).Rows.Count > 0 Then
                Advances = ds_netadvance_balance.Tables(0).Rows(0).Item(0)
            End If

            Dim ds_exact_aging As DataSet = MyDataSet("select * from tmp_accledger_aging where coa_id=" & ds.Tables(0).Rows(a).Item(0) & " and open_amount>0 " & " and user_id=" & CurrentUser_Id & " order by due_date,dated ", "tmp_accledger_aging")
            Dim n As Integer
            For n = 0 To ds_exact_aging.Tables(0).Rows.Count - 1
                ' Advances of 150 against open rows of 100 and 80 settle 100 and then 50; the
                ' balance becomes -30 and the loop stops at the next row.
                If Advances > 0 Then
                    ' Each row's settled amount is the smaller of its open amount and the advances
                    ' left.
                    ExecuteQuery("update tmp_accledger_aging set Settled_Amount=" & IIf(ds_exact_aging.Tables(0).Rows(n).Item("open_amount") <= Advances, ds_exact_aging.Tables(0).Rows(n).Item("open_amount"), Advances) & " where id=" & ds_exact_aging.Tables(0).Rows(n).Item("id"))
                    ' The full open amount is subtracted even when only part was settled, which
                    ' drives the balance to 0 or below and ends the allocation.
                    Advances = Advances - ds_exact_aging.Tables(0).Rows(n).Item("open_amount")
                Else
                    Exit For
                End If
            Next

        Next
        Dim ta As Object = Now
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the given grid with documents of the linked voucher types that still have unlinked
    ''' quantity, with the value of that remainder.
    ''' </summary>
    Sub MasterLinked_Detail(ByVal Cust_Id As Integer, ByVal Grd As DataGridView)
        Dim adapter As MySqlDataAdapter
        Dim ds As DataSet
        Dim i As Integer
        Dim qry As String
        Dim cmd As New MySqlCommand
        cmd.CommandTimeout = 0
        ds = New DataSet
        adapter = New MySqlDataAdapter
        Grd.RowCount = 0
        i = 0
        qry = ""
        ' Remaining quantity per line is its absolute quantity less the absolute quantities of
        ' cross-check lines whose DcD_id points to it; amount is remainder × rate plus tax on it.
        ' A line of 10 with 4 linked at rate 50 and 10% tax gives 300 + 30 = 330.
        qry = "SELECT " & _
                 "saletax_m.saletaxm_Id," & _
                 "saletax_m.display_id," & _
                 "saletax_m.dated," & _
                 "letterheads.Short_Code," & _
                 "saletax_m.customer_Id," & _
                 "customers.customer_name " & _
                 ",sum((((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.item_id=saletax_d_1.item_id and saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" & _
                 " *rate*tax_percent/100)" & _
                 "+" & _
                 "( " & _
                 "((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.item_id=saletax_d_1.item_id and saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))" & _
                 "*rate )" & _
                 ") as Amount " & _
              ""
        ' Company and year come from the module values rather than the screen combos, and only
        ' lines with a non-zero remainder are summed per document.
        qry += " FROM " & _
                " saletax_d " & _
                " INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
                " INNER Join customers ON (saletax_m.customer_id = customers.customer_id) " & _
                " INNER Join letterheads ON (saletax_m.letterhead_id = letterheads.letterhead_id) " & _
                " where saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & "" & _
                " and (saletax_m.VoucherType_Id in (" & MasterLinked_VoucherTypeId & ")) " & _
                IIf(MasterLinked_WithCustomer = 0, "", IIf(Cust_Id > 0, " AND (saletax_m.customer_id = " & Cust_Id & ")", "")) & _
                " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.item_id=saletax_d_1.item_id and saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & MasterLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))<>0 " & _
                " group by saletax_m.saletaxm_Id"
        cmd = New MySqlCommand(qry, conn)
        cmd.CommandTimeout = 0
        adapter.SelectCommand = cmd
        ' The dataset is reset before filling so no earlier table remains as table 0.
        ds.Reset()
        adapter.Fill((ds), "saletax_d")
        ' Cells are addressed by column name, so the grid must have Id, #, Date, party_id, Party
        ' and Amount columns.
        For Each row As DataRow In ds.Tables(0).Rows
            Dim j As Integer = 0
            Dim drow As DataGridViewRow = New DataGridViewRow()
            drow.CreateCells(Grd)
            drow.Cells(Grd.Columns("Id").Index).Value = row("saletaxm_id")
            ' The document number shows as letterhead short code, a hyphen and the display id.
            drow.Cells(Grd.Columns("#").Index).Value = row("Short_Code") & "-" & row("display_id")
            drow.Cells(Grd.Columns("Date").Index).Value = Date.Parse(row("Dated")).ToString("MMM dd, yyyy")
            drow.Cells(Grd.Columns("party_id").Index).Value = row("customer_id")
            drow.Cells(Grd.Columns("Party").Index).Value = row("customer_name")
            ' The amount is shown with no decimals, unlike the screen's other totals.
            drow.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency_X(row("amount"), 0)
            Grd.Rows.Add(drow)
        Next
        Common.Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub

    ''' <summary>
    ''' Writes the touch screen's header figures onto the existing master row named by Txt_Id, as
    ''' one update of column=value pairs.
    ''' </summary>
    Private Sub save_touch_masterdata()
        Dim ColumnCount As Integer
        Dim CashAdjusted As Decimal
        Dim SqlCol(,) As String
        Dim Str As String = ""

        ReDim SqlCol(-1, -1)
        ColumnCount = 0

        ColumnCount = 0
        ' ReDim Preserve may change only the last dimension, so each pair is a column of the
        ' array: index 0 holds the column name and index 1 the SQL-ready value.
        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "display_id" : SqlCol(1, ColumnCount) = MyConvertToDecimal(Txt_DisplayId_Touch.Text)
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' Dates and text are wrapped in quotes here; numeric values go in bare.
        SqlCol(0, ColumnCount) = "dated" : SqlCol(1, ColumnCount) = "'" & MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "Customer_id" : SqlCol(1, ColumnCount) = MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "Currency_id" : SqlCol(1, ColumnCount) = Currency_id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "remarks" : SqlCol(1, ColumnCount) = "'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Replace(Txt_Remarks.Text, "'", "`")) & "'"
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "companies_id" : SqlCol(1, ColumnCount) = Cmb_Company.SelectedValue
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "fiscalyear_id" : SqlCol(1, ColumnCount) = Cmb_FiscalYear.SelectedValue
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' With QtyPositve 0 tendered cash and discount are stored negative and totals positive;
        ' with any other value the signs swap.
        SqlCol(0, ColumnCount) = "cash_tendered" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "disc_tendered" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "Owner_Id" : SqlCol(1, ColumnCount) = CurrentUser_Id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' GrandTotal and TotalAfterFreight both take the total before discount, while
        ' saletaxm_total and TotalAfterSpecialDiscount take the total after it.
        SqlCol(0, ColumnCount) = "GrandTotal" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "TotalAfterFreight" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "saletaxm_total" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "TotalAfterSpecialDiscount" : SqlCol(1, ColumnCount) = IIf(QtyPositve = 0, Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0D - Math.Abs(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
        ColumnCount = ColumnCount + 1

        Dim LetterHead_id As Integer
        ' The default letterhead of Company_Id and FiscalYear_id; with none (or a null id) it is 0.
        ' These are the module values, not the combo selections used for companies_id and
        ' fiscalyear_id.
        Dim Dt1 As DataSet = MyDataSet("select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and defa=1", "letterheads")
        If Dt1.Tables(0).Rows.Count > 0 Then LetterHead_id = Dt1.Tables(0).Rows(0).Item(0)

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "LetterHead_id" : SqlCol(1, ColumnCount) = LetterHead_id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "CashCoa_Id" : SqlCol(1, ColumnCount) = BookDefault_Id
        ColumnCount = ColumnCount + 1

        ReDim Preserve SqlCol(2, ColumnCount)
        ' The payment term id is always written as 1.
        SqlCol(0, ColumnCount) = "PaymentTerm_Id" : SqlCol(1, ColumnCount) = 1
        ColumnCount = ColumnCount + 1

        ' Cash adjusted is 0 when nothing was tendered, the tendered amount when it does not
        ' exceed the total, and tendered less change otherwise: total 900, tendered 1000, change
        ' 100 gives 900, stored as -900 when QtyPositve is 0.
        CashAdjusted = 0D
        If MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
            CashAdjusted = 0D
        ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
            CashAdjusted = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
        ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) > MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
            CashAdjusted = IIf(QtyPositve = 0, 0 - (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)), (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)))
        End If

        ReDim Preserve SqlCol(2, ColumnCount)
        SqlCol(0, ColumnCount) = "cash_adjusted" : SqlCol(1, ColumnCount) = CashAdjusted
        ColumnCount = ColumnCount + 1


        Str = ""
        Dim E As Integer
        ' Pairs are joined as name=value separated by commas into the update's set list.
        For E = 0 To ColumnCount - 1
            Str = Str & IIf(Str = "", "", ",") & SqlCol(0, E) & "=" & SqlCol(1, E)
        Next
        ExecuteQuery("update saletax_m set " & Str & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
    End Sub

    ''' <summary>
    ''' Pushes the rate typed in the entry strip into the current grid row, recomputes the line,
    ''' updates its edit status and refreshes the totals.
    ''' </summary>
    Private Sub Tb_TxtItemsRateC_LostFocus(sender As Object, e As System.EventArgs) Handles Tb_TxtItemsRateC.LostFocus
        ' If any of the entry boxes is not numeric, nothing is written back and RateChanged
        ' keeps its old value.
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Then Exit Sub
        ' RateChanged is True whenever the rate on leaving differs from RateGotFocusValue.
        RateLostFocusValue = Tb_TxtItemsRateC.Text
        If RateGotFocusValue = RateLostFocusValue Then
            RateChanged = False
        Else
            RateChanged = True
        End If

        Dim CurrRow As Integer
        CurrRow = Grd_SaleTax.CurrentCellAddress.Y
        ' Without a current row nothing is written, although RateChanged has already been updated.
        If CurrRow < 0 Then Exit Sub
        With Grd_SaleTax
            ' The rate goes to the column named by DiscPrice_Caption.
            .Rows(CurrRow).Cells(DiscPrice_Caption).Value = Tb_TxtItemsRateC.Text

            ' Calc_Amount must run first because Rate/Pc below is read from the refreshed Amount.
            Calc_Amount()
            ' Rate per piece is amount over total pieces: 600 over 24 gives 25; with 0 or fewer
            ' pieces it is set to 0.
            If .Rows(CurrRow).Cells("Total Pcs").Value > 0 Then
                .Rows(CurrRow).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(CurrRow).Cells("Amount").Value / .Rows(CurrRow).Cells("Total Pcs").Value, Decimals)
            Else
                .Rows(CurrRow).Cells("Rate/Pc").Value = 0
            End If
            ' In Add mode an edited row is kept as an insert; in Edit mode an untouched row
            ' becomes edited. Other statuses are left alone.
            Select Case AddorEdit
                Case "Add"
                    If .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With


        ' Totals are refreshed after the row changes so the footer matches the grid.
        Update_net()
    End Sub

    ''' <summary>
    ''' Starts a touch-screen document: checks the user's Add right, clears and unlocks the screen,
    ''' assigns ids, and with direct save on inserts the master row straight away.
    ''' </summary>
    Private Sub Add_saletax_Touch()
        'before move next check user rights
        Dim rs_rights As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                                    "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                    "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", "rights")
        ' No rights row for this user, voucher type and the Add access type stops the method
        ' before anything on the screen changes.
        If rs_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Call Blank_All_Touch()
        Call SetRecordStatus("unlock")
        ' The internal id is the next across the whole table, while the display id counts only
        ' within this year, company and voucher type.
        Txt_Id.Text = Common.NextAvailableID("saletax_m", "saletaxm_id", "")
        Txt_DisplayId_Touch.Text = Common.NextAvailableID("saletax_m", "Display_Id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"

        If SaveDirect_Enabled = 1 Then
            ' With the party shown and no customer chosen, the method stops here with the screen
            ' still in Add mode and nothing saved.
            If Cmb_Customer_Touch.Text = "" And Party_Visible = 1 Then
                Exit Sub
            End If
            Dim VoucherNo As String = ""
            Dim str As String = ""
            Dim arr_Data(,) As String = {}
            Dim arr_count As Integer = 0

            ' The first postable currency type becomes Currency_id; when there is none, the
            ' previous value is kept.
            Dim RsCurrency As DataSet = Common.MyDataSet("SELECT customertype_id FROM customer_type  where ispostable=1 and customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & CurrencyVoucherType_Id, "customer_type")
            If RsCurrency.Tables(0).Rows.Count > 0 Then
                Currency_id = RsCurrency.Tables(0).Rows(0).Item(0)
            End If

            arr_count = 0
            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "saletaxm_id"
            arr_Data(1, arr_count) = Txt_Id.Text
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "vouchertype_id"
            arr_Data(1, arr_count) = Me.Tag
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "display_id"
            arr_Data(1, arr_count) = Common.MyConvertToDecimal(Txt_DisplayId_Touch.Text)
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "dated"
            arr_Data(1, arr_count) = "'" & Common.MySqlDateTime(Dt_SaleTax_Touch.Value) & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "Customer_id"
            arr_Data(1, arr_count) = Common.MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue)
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "middleman_id"
            ' The touch table choice is stored as middleman_id.
            arr_Data(1, arr_count) = Cmb_Table.SelectedValue
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "Currency_id"
            arr_Data(1, arr_count) = Currency_id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "remarks"
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_Remarks.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "companies_id"
            arr_Data(1, arr_count) = Cmb_Company.SelectedValue
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "fiscalyear_id"
            arr_Data(1, arr_count) = Cmb_FiscalYear.SelectedValue
            arr_count += 1


            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "cash_tendered"
            ' Sign rules for tendered cash, discount and total match save_touch_masterdata.
            arr_Data(1, arr_count) = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text), Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text))
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "disc_tendered"
            arr_Data(1, arr_count) = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), Common.MyConvertToDecimal(Txt_TouchSpecialDiscount.Text))
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "Owner_Id"
            arr_Data(1, arr_count) = Common.CurrentUser_Id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "saletaxm_total"
            arr_Data(1, arr_count) = IIf(QtyPositve = 0, System.Math.Abs(Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)), 0 - System.Math.Abs(Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text)))
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            ' QtyPositve and StkLedgerEffect are stored with the row so its sign convention is
            ' recorded alongside it.
            arr_Data(0, arr_count) = "QtyPositve"
            arr_Data(1, arr_count) = QtyPositve
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "StkLedgerEffect"
            arr_Data(1, arr_count) = StkLedgerEffect
            arr_count += 1

            Dim RsLetterHeadDefault As DataSet = Common.MyDataSet("select ifnull(letterhead_id,0) from letterheads where Company_Id=" & Common.Company_Id & " and fiscalyear_id=" & Common.FiscalYear_id & " and defa=1", "letterheads")
            Dim LetterHead_id As Integer = 0
            If RsLetterHeadDefault.Tables(0).Rows.Count > 0 Then LetterHead_id = RsLetterHeadDefault.Tables(0).Rows(0).Item(0)

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "LetterHead_id"
            arr_Data(1, arr_count) = LetterHead_id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "CashCoa_Id"
            arr_Data(1, arr_count) = BookDefault_Id
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "PaymentTerm_Id"
            arr_Data(1, arr_count) = 1
            arr_count += 1

            ' Same cash-adjusted rule as save_touch_masterdata: nothing tendered gives 0, up to
            ' the total gives the tendered amount, above it gives tendered less change.
            Dim Cash_Adjusted_Amount As Decimal = 0
            If Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
                Cash_Adjusted_Amount = 0
            ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                Cash_Adjusted_Amount = IIf(QtyPositve = 0, 0 - Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text), Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text))
            ElseIf Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) > Common.MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                Cash_Adjusted_Amount = IIf(QtyPositve = 0, 0 - (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)), (Common.MyConvertToDecimal(Txt_TouchAmountTendered.Text) - Common.MyConvertToDecimal(Txt_TouchChangeReturn.Text)))
            End If

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "cash_adjusted"
            arr_Data(1, arr_count) = Cash_Adjusted_Amount
            arr_count += 1


            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "customer_name"
            ' Delivery text has backslashes doubled and quotes turned into backticks before being
            ' wrapped in quotes.
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_TouchDeliveryName.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "customer_cellno"
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_TouchDeliveryContNo.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ReDim Preserve arr_Data(2, arr_count)
            arr_Data(0, arr_count) = "customer_Address"
            arr_Data(1, arr_count) = "'" & Replace(Replace(Txt_TouchDeliveryAddress.Text, "\", "\\"), "'", "`") & "'"
            arr_count += 1

            ' Values are joined as "(v1,v2,...)" in the same order as the names below, so each
            ' value lines up with its column.
            Dim str_melted As Object = "("
            For xloop As Integer = 0 To arr_count - 1
                str_melted &= IIf(str_melted = "(", "", ",") & arr_Data(1, xloop)
            Next
            str_melted &= ")"

            ' VoucherNo holds a single values tuple here, so the insert writes exactly one master
            ' row.
            VoucherNo &= IIf(VoucherNo = "", "", ",") & str_melted
            If Len(VoucherNo) > 0 Then
                'this is records string
                For xloop As Integer = 0 To arr_count - 1
                    str &= IIf(str = "", "", ",") & arr_Data(0, xloop)
                Next
                'this is fields string
                Common.ExecuteQuery("insert into saletax_m (" & str & ") values " & VoucherNo)
            End If
            ' Add mode ends once the row is written, and the screen refreshes only when
            ' AutoRefreshAfterDataManipulation is 1.
            AddorEdit = ""
            If AutoRefreshAfterDataManipulation = 1 Then
                Dim myeventargs As New System.EventArgs()
                Tb_Refresh_Click(Me, myeventargs)
            End If
        End If

    End Sub

    ''' <summary>The exchange rate of the chosen currency (1 when it has no rate row).</summary>
    Private Sub Cmb_Currency_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.SelectedValueChanged
        ' Any non-numeric company, year or currency selection, as while combos are binding, falls
        ' back to a rate of 1.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Currency.SelectedValue) Then
            Txt_ExchangeRate.Text = 1
            Exit Sub
        End If

        ' The first currency_rate row for the company, year and currency supplies the rate shown.
        Dim ds As DataSet = Common.MyDataSet("select * from currency_rate where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and currency_custtypeid=" & Cmb_Currency.SelectedValue, "currency_rate")
        If ds.Tables(0).Rows.Count > 0 Then
            Txt_ExchangeRate.Text = ds.Tables(0).Rows(0).Item("currency_rate")
        Else
            Txt_ExchangeRate.Text = 1
        End If
    End Sub

End Class
