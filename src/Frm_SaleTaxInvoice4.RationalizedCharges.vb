' Spreads invoice-level amounts (transport charges, special discounts, freight, and value added by
' invoices linked to this one) across the detail rows of one sale-tax invoice by writing each
' row's share into saletax_d. A row's share is usually its amount, or its weight, divided by the
' invoice total and then multiplied by the invoice-level charge. The sign of each share follows
' QtyPositve, and for freight it also follows the freight account choice. Transport and value
' addition read their totals back from saletax_m, so the master row must be saved first. Discount
' and freight read the grid and text boxes instead.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the form shows a positive transport charge and the transporter section is
    ''' visible. Unlike discount and freight, a zero charge resets nothing here.
    ''' </summary>
    Private Sub Update_TransportationRationalized_Edited(ByVal SaletaxM_Id As Int64)
        '*******Rationalized Transportation charges
        '******** Using Value/Amount
        If Common.MyConvertToDecimal(Txt_TransportCharges.Text) > 0 And transporter_visible = 1 Then

            ' A value of 1 splits by amount and 2 splits by weight. Any other value leaves the
            ' rows untouched.
            Select Case TransportRationalizeOnValueOrWeight
                Case 1
                    Dim Ds As DataSet = Common.MyDataSet("select GrandTotal,Transportation_Charges from saletax_m where saletaxm_id=" & SaletaxM_Id, "saletax_m")
                    If Ds.Tables(0).Rows.Count > 0 Then
                        Dim DsSaletaxD As DataSet = Common.MyDataSet("select * from saletax_d where saletaxm_id=" & SaletaxM_Id, "saletax_d")
                        For i As Integer = 0 To DsSaletaxD.Tables(0).Rows.Count - 1
                            ' Share = row amount / GrandTotal * charge. For example, amount 250 of
                            ' a GrandTotal of 1000 with a charge of 80 gives 20.
                            Dim TransportCharges As Decimal = (DsSaletaxD.Tables(0).Rows(i).Item("amount") / Ds.Tables(0).Rows(0).Item("GrandTotal")) * Ds.Tables(0).Rows(0).Item("Transportation_Charges")
                            ' When QtyPositve is 0 the share is stored as a negative number.
                            Common.ExecuteQuery("update saletax_d set transportation_Rationalized=" & IIf(QtyPositve = 0, -TransportCharges, TransportCharges) & " where saletaxd_id = " & DsSaletaxD.Tables(0).Rows(i).Item("saletaxd_id"))
                        Next
                    End If


                Case 2
                    '******Using Weight*Unit_EqualTo*Qty
                    Dim DsST As DataSet = Common.MyDataSet("select TotalWeight,Transportation_Charges from saletax_m where saletaxm_id=" & SaletaxM_Id, "saletax_m")
                    If DsST.Tables(0).Rows.Count > 0 Then
                        ' The inner join to items_unit supplies the weight for each row's item and
                        ' unit. Rows with no matching unit are left out and keep their previous
                        ' value.
                        Dim DsDespatchD As DataSet = Common.MyDataSet("select saletax_d.*,items_unit.weight from saletax_d inner join items_unit on saletax_d.item_id=items_unit.item_id and saletax_d.unit_id=items_unit.itemunit_id where saletaxm_id=" & SaletaxM_Id, "saletax_d")
                        For i As Integer = 0 To DsDespatchD.Tables(0).Rows.Count - 1
                            Dim TransportCharges As Decimal = 0
                            ' When the total weight is zero, every row gets 0 instead of a
                            ' division.
                            If DsST.Tables(0).Rows(0).Item("TotalWeight") <> 0 Then
                                ' Row weight = Qty * unit_equalto * the weight column named by
                                ' Weight_Caption. For example, qty 10, equalto 1 and weight 2 give
                                ' 20 of a TotalWeight of 100, so the row takes a fifth of the
                                ' charge.
                                TransportCharges = ((DsDespatchD.Tables(0).Rows(i).Item("Qty") * DsDespatchD.Tables(0).Rows(i).Item("unit_equalto") * DsDespatchD.Tables(0).Rows(i).Item(Weight_Caption)) / DsST.Tables(0).Rows(0).Item("TotalWeight")) * DsST.Tables(0).Rows(0).Item("Transportation_Charges")
                            End If
                            Common.ExecuteQuery("update saletax_d set transportation_Rationalized=" & IIf(QtyPositve = 0, -TransportCharges, TransportCharges) & " where saletaxd_id = " & DsDespatchD.Tables(0).Rows(i).Item("saletaxd_id"))
                        Next
                    End If
            End Select


        End If
    End Sub

    ''' <summary>
    ''' Reads the grid and text boxes rather than the database, so the grid Amount cells and
    ''' Txt_GrandTotal must already reflect the current edit.
    ''' </summary>
    Private Sub Update_DiscRationalized_Edited()
        ' When both discounts are zero, every row of the invoice in Txt_Id is cleared. A negative
        ' combined discount matches neither branch and leaves the rows as they were.
        If Common.MyConvertToDecimal(Txt_SpecialDiscount.Text) + Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text) = 0 And (DiscTender_Visible = 1 Or DiscTender2_Visible = 1) Then
            Common.ExecuteQuery("update saletax_d set Disc_Rationalized=0 where saletaxm_id = " & Common.MyConvertToDecimal(Txt_Id.Text))
        ElseIf Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text) + Common.MyConvertToDecimal(Txt_SpecialDiscount.Text) > 0 And (DiscTender_Visible = 1 Or DiscTender2_Visible = 1) Then
            Dim DiscRationalised As Decimal
            For i As Integer = 0 To Grd_SaleTax.RowCount - 1
                ' For example, row amount 400, grand total 2000 and discounts of 50 + 30 give
                ' 400/2000*80 = 16.
                DiscRationalised = ((Common.MyConvertToDecimal(Grd_SaleTax.Rows(i).Cells("Amount").Value)) / (Common.MyConvertToDecimal(Txt_GrandTotal.Text))) * (Common.MyConvertToDecimal(Txt_SpecialDiscount.Text) + Common.MyConvertToDecimal(Txt_SpecialDiscount2.Text))
                ' The "Trans #" grid column supplies the saletaxd_id of each row.
                Common.ExecuteQuery("update saletax_d set Disc_Rationalized=" & IIf(QtyPositve = 0, -DiscRationalised, DiscRationalised) & " where saletaxd_id = " & Grd_SaleTax.Rows(i).Cells("Trans #").Value)
            Next
        End If
    End Sub

    Private Sub update_freightrationalized()
        ' Stays empty for any other account or QtyPositve value, and the shares are then stored as
        ' positive.
        Dim FreightLtOrPlus As String = ""
        ' Freight account 1 makes the share negative when QtyPositve is 0. Account 2 reverses that
        ' pairing.
        If Cmb_FreightAccount.SelectedValue = 1 Then
            Select Case QtyPositve
                Case 0
                    FreightLtOrPlus = "-"

                Case 1
                    FreightLtOrPlus = "+"
            End Select
        ElseIf Cmb_FreightAccount.SelectedValue = 2 Then
            Select Case QtyPositve
                Case 0
                    FreightLtOrPlus = "+"
                Case 1
                    FreightLtOrPlus = "-"
            End Select
        End If

        ' A zero freight charge clears every row of the invoice. Only a positive charge, and only
        ' with freight visible, is spread across the rows.
        If Common.MyConvertToDecimal(Txt_FreightCharges.Text) = 0 And FreightVisible = 1 Then
            Common.ExecuteQuery("update saletax_d set Freight_Rationalized=0 where saletaxm_id = " & Common.MyConvertToDecimal(Txt_Id.Text))
        ElseIf Common.MyConvertToDecimal(Txt_FreightCharges.Text) > 0 And FreightVisible = 1 Then
            Dim FreightRationalize As Decimal
            For i As Integer = 0 To Grd_SaleTax.RowCount - 1
                ' For example, row amount 150 of a grand total of 600 with freight 40 gives 10.
                FreightRationalize = (Grd_SaleTax.Rows(i).Cells("Amount").Value / Common.MyConvertToDecimal(Txt_GrandTotal.Text)) * Common.MyConvertToDecimal(Txt_FreightCharges.Text)
                Common.ExecuteQuery("update saletax_d set Freight_Rationalized=" & IIf(FreightLtOrPlus = "-", -FreightRationalize, FreightRationalize) & " where saletaxd_id = " & Grd_SaleTax.Rows(i).Cells("Trans #").Value)
            Next
        End If
    End Sub

    ''' <summary>
    ''' First sets each row's value addition from the summed TotalAfterSpecialDiscount of invoices
    ''' whose Against_mId is m_id. A second pass then adds each row's carry on top.
    ''' </summary>
    Private Sub Update_ValueAdditionRationalized(ByVal m_id As Integer)

        ' ifnull turns an empty sum into 0, so one row always comes back.
        Dim Ds1 As DataSet = Common.MyDataSet("select ifnull(sum(TotalAfterSpecialDiscount),0) as SumOfTotalAfterSpecialDiscount from saletax_m where Against_mId=" & m_id, "saletax_m")
        If Ds1.Tables(0).Rows(0).Item(0) > 0 Then
            Dim Ds As DataSet = Common.MyDataSet("select Grandtotal from saletax_m where saletaxm_id=" & m_id, "saletax_m")
            If Ds.Tables(0).Rows.Count > 0 Then
                Dim DsSaletaxD As DataSet = Common.MyDataSet("select saletaxd_id, Amount, Carry*func_itemMultiplier(item_id,Carry_UnitId)*Qty*unit_equalto*Qty2 as Carry_Amount  from saletax_d inner join saletax_m on saletax_d.saletaxm_id=saletax_m.saletaxm_id where saletax_d.saletaxm_id=" & m_id, "saletax_d")
                For i As Integer = 0 To DsSaletaxD.Tables(0).Rows.Count - 1
                    Dim ValueAdded As Decimal = 0
                    ' A GrandTotal of zero leaves ValueAdded at 0 for every row.
                    If Ds.Tables(0).Rows(0).Item(0) <> 0 Then
                        ' ValueAdded = amount / GrandTotal * linked sum. For example, 300 of 1200
                        ' with a linked sum of 600 gives 150, and the rate becomes (150 + amount)
                        ' / (qty * unit_equalto).
                        ValueAdded = (DsSaletaxD.Tables(0).Rows(i).Item("amount") / Ds.Tables(0).Rows(0).Item(0)) * IIf(TypeOf Ds1.Tables(0).Rows(0).Item("SumOfTotalAfterSpecialDiscount") Is DBNull, 0, Ds1.Tables(0).Rows(0).Item("SumOfTotalAfterSpecialDiscount"))
                    End If
                    ' The selling-expense columns are reset to 0 on every run.
                    Common.ExecuteQuery("update saletax_d set   " & _
                                        "ValueAdded=" & ValueAdded & _
                                        " ,RateAfterValueAddition=(" & ValueAdded & "+amount)/(qty*unit_equalto) " & _
                                        " ,AmountAfterValueAddition=" & ValueAdded & "+amount" & _
                                        " ,SellingExpAdded=" & 0 & _
                                        " ,RateAfterSellingExpAddition=" & 0 & _
                                        " ,AmountAfterSellingExpAddition=" & 0 & _
                                        " where saletaxd_id = " & DsSaletaxD.Tables(0).Rows(i).Item(0))
                Next
            End If
        Else
            ' When nothing is linked, the rate is converted with the master's ExchangeRate and the
            ' amount carries through unchanged.
            Common.ExecuteQuery("update saletax_d set  " & _
                                       "ValueAdded=" & 0 & " ," & _
                                       "RateAfterValueAddition=rate*(select ExchangeRate from saletax_m where saletax_m.saletaxm_id=saletax_d.saletaxm_id) " & _
                                       ",AmountAfterValueAddition=amount" & _
                                       " ,SellingExpAdded=" & 0 & _
                                       " ,RateAfterSellingExpAddition=" & 0 & _
                                       " ,AmountAfterSellingExpAddition=" & 0 & _
                                       " where saletaxm_id = " & m_id)
        End If


        ' Runs after either branch has rewritten the base values, so carry is added to fresh
        ' figures. Running this pass on its own would add carry again on top of values that
        ' already hold it.
        Dim Ds2 As Object = Common.MyDataSet("select saletaxd_id, Amount,Carry, Carry*func_itemMultiplier(item_id,Carry_UnitId)*Qty*unit_equalto*Qty2 as Carry_Amount  from saletax_d inner join saletax_m on saletax_d.saletaxm_id=saletax_m.saletaxm_id where saletax_d.saletaxm_id=" & m_id, "saletax_d")
        For i As Object = 0 To Ds2.Tables(0).Rows.Count - 1
            ' ValueAdded and AmountAfterValueAddition grow by Carry_Amount, which is Carry *
            ' func_itemMultiplier(item_id, Carry_UnitId) * Qty * unit_equalto * Qty2.
            ' RateAfterValueAddition grows by the raw Carry.
            Common.ExecuteQuery("update saletax_d set   " & _
                                "ValueAdded=ValueAdded+" & Ds2.Tables(0).Rows(i).Item("carry_amount") & _
                                " ,RateAfterValueAddition=RateAfterValueAddition+" & Ds2.Tables(0).Rows(i).Item("carry") & _
                                " ,AmountAfterValueAddition=AmountAfterValueAddition+" & Ds2.Tables(0).Rows(i).Item("carry_amount") & _
                                " where saletaxd_id = " & Ds2.Tables(0).Rows(i).Item(0))
        Next


    End Sub

End Class
