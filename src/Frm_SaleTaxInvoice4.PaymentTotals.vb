' Recomputes the invoice's running totals from the payment text boxes and the class's shared
' amounts, and writes each stage back to the form formatted to Decimals places. update_Net_2
' chains value addition, special discount, service charges and carry into one total, then applies
' the previous balance and payments in a direction chosen by QtyPositve. update_settlement totals
' one grid column, and revert_saletax drops the current edit, reloads the record and locks the
' form.
Imports System.Data.SqlClient
Imports Germinate

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Declared As Object, so the arithmetic and comparisons below are resolved at run time on
    ''' whatever MyConvertToDecimal returns.
    ''' </summary>
    Private SpecialDiscount, ServiceCharges, PreviousBal As Object
    Private AmountTendered, AmountAdjustedCash As Object
    Private AmountAdjustedChq, AmountAdjustedCreditCard As Object
    Private TotalAfterPreviousBal, TotalAfterServiceCharges As Object
    Private TotalAfterPaid, ChangeReturn As Object
    Private TotalAfterPaidByChqBalance As Object

#Region "Update Net"

    Private Sub update_Net_2()
        PreviousBal = Common.MyConvertToDecimal(Me.Txt_PreviousBal.Text)

        ' Because of this reset, a QtyPositve that is neither 0 nor 1 leaves the balance, change
        ' and paid totals at 0 rather than at values from the previous call.
        SpecialDiscount = 0
        ServiceCharges = 0
        AmountTendered = 0
        AmountAdjustedCash = 0
        AmountAdjustedChq = 0
        AmountAdjustedCreditCard = 0
        AmountAfterValueAddion = 0
        TotalAfterSpecialDiscount = 0
        TotalAfterServiceCharges = 0
        TotalAfterPreviousBal = 0
        ChangeReturn = 0
        TotalAfterPaid = 0
        TotalAfterPaidByChqBalance = 0

        PreviousBal = Common.MyConvertToDecimal(Me.Txt_PreviousBal.Text)


        ' Both special discount boxes are summed and subtracted once.
        SpecialDiscount = Common.MyConvertToDecimal(Me.Txt_SpecialDiscount.Text) + Common.MyConvertToDecimal(Me.Txt_SpecialDiscount2.Text)
        ServiceCharges = Common.MyConvertToDecimal(Me.Txt_ServiceCharges.Text)
        AmountTendered = Common.MyConvertToDecimal(Me.Txt_AmountTendered.Text)
        AmountAdjustedCash = Common.MyConvertToDecimal(Me.Txt_AmountAdjustedCash.Text)
        AmountAdjustedChq = Common.MyConvertToDecimal(Me.Txt_AmountAdjustedChq.Text)
        AmountAdjustedCreditCard = Common.MyConvertToDecimal(Me.Txt_AmountAdjustedCreditCard.Text)


        ' Each stage builds on the one before; 1000 plus 50 value addition, less 30 discount, plus
        ' 20 service charges and 10 carry gives 1050.
        AmountAfterValueAddion = TotalAfterFreight + ValueAddition
        TotalAfterSpecialDiscount = AmountAfterValueAddion - SpecialDiscount
        TotalAfterServiceCharges = TotalAfterSpecialDiscount + ServiceCharges
        TotalAfterCarry = TotalAfterServiceCharges + TotalCarry


        ' With 0, the invoice adds to the previous balance and payments reduce it; with 1, the
        ' signs flip. For case 0, a previous balance of 100, a total of 500 and 700 tendered give
        ' 600 and a change of -100, labelled Payable and shown as 100.
        Select Case QtyPositve
            Case 0
                TotalAfterPreviousBal = PreviousBal + TotalAfterCarry
                ChangeReturn = TotalAfterPreviousBal - AmountAdjustedCash - AmountAdjustedChq - AmountAdjustedCreditCard - AmountTendered
                Me.Lbl_ChangeReturn.Text = IIf(ChangeReturn < 0, "Payable", "Receiveable")
            Case 1
                TotalAfterPreviousBal = PreviousBal - TotalAfterCarry
                ChangeReturn = TotalAfterPreviousBal + AmountAdjustedCash + AmountAdjustedChq + AmountAdjustedCreditCard + AmountTendered
                Me.Lbl_ChangeReturn.Text = IIf(ChangeReturn < 0, "Payable", "Receiveable")
        End Select

        ' The cheque amount is left out of TotalAfterPaid in both cases; in case 1, subtracting (0
        ' - x) adds each payment.
        Select Case QtyPositve
            Case 0
                TotalAfterPaid = TotalAfterPreviousBal - AmountAdjustedCash - AmountAdjustedCreditCard - AmountTendered
            Case 1
                TotalAfterPaid = TotalAfterPreviousBal - (0 - AmountAdjustedCash) - (0 - AmountAdjustedCreditCard) - (0 - AmountTendered)
        End Select


        ' The transporter balance also deducts TotalTransport and applies the cheque amount, which
        ' is added back when the signs are reversed.
        TotalAfterPaidByChqBalance = TotalAfterPaid - IIf(QtyPositve = 1, 0 - AmountAdjustedChq, AmountAdjustedChq) - TotalTransport

        Txt_AmountAfterValueAddion.Text = Common.MyConvertToCurrency_X(AmountAfterValueAddion, Decimals)
        Txt_TotalAfterSpecialDiscount.Text = Common.MyConvertToCurrency_X(TotalAfterSpecialDiscount, Decimals)
        Txt_TotalAfterServiceCharges.Text = Common.MyConvertToCurrency_X(TotalAfterServiceCharges, Decimals)
        Txt_TotalAfterCarry.Text = Common.MyConvertToCurrency_X(TotalAfterCarry, Decimals)
        Txt_TotalAfterPreviousBal.Text = Common.MyConvertToCurrency_X(TotalAfterPreviousBal, Decimals)
        Txt_TotalAfterPaid.Text = Common.MyConvertToCurrency_X(TotalAfterPaid, Decimals)
        Txt_TransporterBalance.Text = Common.MyConvertToCurrency_X(TotalAfterPaidByChqBalance, Decimals)
        ' Only the magnitude is shown; Lbl_ChangeReturn carries the direction.
        Txt_ChangeReturn.Text = Common.MyConvertToCurrency_X(Math.Abs(ChangeReturn), Decimals)
    End Sub

#End Region

#Region "Update Settlement"
    Private Sub update_settlement()
        ' The running sum lives in the text box and is parsed back on each pass, staying plain
        ' decimal text until the final formatting; with no rows it shows a formatted 0.
        Txt_SettlementTotal.Text = 0
        For i As Integer = 0 To Grd_Settlement.Rows.Count - 1
            ' Cell index 7 of each row is added, so values 10.5 and 20 give 30.5.
            Txt_SettlementTotal.Text = Common.MyConvertToDecimal(Txt_SettlementTotal.Text) + Common.MyConvertToDecimal(Grd_Settlement.Rows(i).Cells(7).Value)
        Next
        Txt_SettlementTotal.Text = Common.MyConvertToCurrency_X(Txt_SettlementTotal.Text, Decimals)

    End Sub
#End Region

    Private Sub revert_saletax()
        ' Logs under the form's Tag, which must convert to an integer.
        Log(CInt(Me.Tag), "REVERT", "")
        If AutoRefreshAfterDataManipulation = 1 Then
            Dim ie As New System.EventArgs
            Tb_Refresh_Click(Me, ie)
        End If
        ' The id is captured before AddorEdit is cleared, since it depends on Edit mode; outside
        ' Edit it is 0 and Fill_All gets RowPosition instead. IIf evaluates both branches, so both
        ' values are converted in either mode.
        Dim Edited_Id As Integer = IIf(AddorEdit = "Edit", MyConvertToDecimal(Txt_Id.Text), 0)
        AddorEdit = ""
        Fill_All(Edited_Id, IIf(Edited_Id = 0, CInt(RowPosition), 0), 0, 0, "")
        SetRecordStatus("lock")
        Dispose_Holder(Panel1)
        dispose_ChildForm()
    End Sub
End Class
