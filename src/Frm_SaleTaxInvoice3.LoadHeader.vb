' Loads one sale-tax invoice header from the saletax_m table and copies its fields into the form's
' text boxes, combos, date pickers and multi-select combos. Follow-up queries on customers,
' customer_type, coa and saletax_m fill in display text the header stores only as ids. Which
' panels appear is decided by combining per-customer flags with form-level *_Visible settings, so
' those settings need their values before this runs. The method also sets the class fields
' RecordOwner_UserId, PrevBalanceInTrans_Visible, BoM_SaleTaxM_Id and BoM2_SaleTaxM_Id for other
' code in the form.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The record id comes either from the browse view ds_saletax at RowPosition or from
    ''' ClipBoardId. Every control is then overwritten from the single header row, except where a
    ''' branch below leaves a control untouched.
    ''' </summary>
    Private Sub Fill_Master(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal ClipBoardId As Integer)
        ' With no clipboard id and an empty browse view there is nothing to load. A nonzero
        ' ClipBoardId still proceeds when the view is empty, but ds_saletax.Tables(0) must exist
        ' because And evaluates both sides.
        If ClipBoardId = 0 And ds_saletax.Tables(0).DefaultView.Count = 0 Then Exit Sub
        Dim cmd As New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        Dim Id As Integer = 0
        ' Example: ClipBoardId 0 and RowPosition 3 take the id from the fourth row in the view's
        ' current sort and filter. ClipBoardId 57 and RowPosition 0 load id 57. RowPosition -1
        ' leaves Id at 0 in both cases.
        If ClipBoardId = 0 And RowPosition <> -1 Then
            Id = ds_saletax.Tables(0).DefaultView.Item(RowPosition).Item("saletaxm_id")
        ElseIf ClipBoardId <> 0 And RowPosition <> -1 Then
            Id = ClipBoardId
        End If
        ' Id is an Integer, so the concatenated SQL holds only digits. The query runs on the
        ' form's shared conn.
        cmd = New MySqlCommand("SELECT saletax_m.* FROM saletax_m WHERE (saletax_m.saletaxm_Id = " & Id & ")", conn)
        da.SelectCommand = cmd
        ' Reset drops any earlier tables, so the Fill below makes saletax_m Tables(0).
        ds.Reset()
        da.Fill(ds, "saletax_m")
        ' With no matching row the method returns early, and every control keeps the previously
        ' shown record's values.
        If ds.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If
        Txt_Id.Text = ds.Tables(0).Rows(0)("saletaxm_id")
        Dim tmpChk As Object = Nothing
        ShowComboText(Cmb_LetterHead, ds.Tables(0).Rows(0)("letterhead_id"))
        ShowComboText(Cmb_LetterHeadFind, ds.Tables(0).Rows(0)("letterhead_id"))
        ' The zone combo is cleared rather than loaded from the header.
        SlcMultiCombo_Zone.MyId = ""
        SlcMultiCombo_Zone.MyText = ""
        ShowComboText(Cmb_Currency, ds.Tables(0).Rows(0)("currency_id"))
        Txt_ExchangeRate.Text = ds.Tables(0).Rows(0)("ExchangeRate")
        ShowComboText(Cmb_CurrExchangeRate, ds.Tables(0).Rows(0)("ExchangeRate_CurrId"))
        ShowComboText(cmb_AgainstVoucher, ds.Tables(0).Rows(0)("Against_VoucherTypeId"))
        Dim Str_Description As String = ""
        ' A nonzero Against_mId links this invoice to another saletax_m voucher. Its description
        ' reads "Inv: <display id> Dt: <date>-<ref>-<remarks>-<vehicle>", looked up only within
        ' the fiscal year and company currently selected in the combos.
        If ds.Tables(0).Rows(0)("Against_mId") <> 0 Then
            Dim ds_descr As DataSet = MyDataSet("SELECT saletax_m.saletaxm_Id as 'Id', " _
             & "  Concat('Inv: ',saletax_m.Display_Id,' Dt: ',saletax_m.dated,'-',saletax_m.ref_no,'-',saletax_m.remarks,'-',saletax_m.Vehicle) as 'Detail', " _
             & " format(saletax_m.TotalAfterSpecialDiscount,2) as 'Amount' " _
             & " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id))  " _
             & "  WHERE saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id=" & Cmb_Company.SelectedValue &
             " and saletax_m.VoucherType_Id = (" & ds.Tables(0).Rows(0)("Against_VoucherTypeId") & ") and saletax_m.saletaxm_id=" & ds.Tables(0).Rows(0)("Against_mId"), "saletax_m")
            ' If the linked voucher falls outside the selected year or company, MyId is still set
            ' but the text stays empty.
            If ds_descr.Tables(0).Rows.Count > 0 Then
                Str_Description = ds_descr.Tables(0).Rows(0)("Detail")
            End If
        End If

        RecordOwner_UserId = ds.Tables(0).Rows(0)("Owner_Id")
        SlcMultiCombo_AgainstVoucher.MyId = ds.Tables(0).Rows(0)("Against_mId")
        SlcMultiCombo_AgainstVoucher.MyText = Str_Description
        Txt_DisplayId.Text = ds.Tables(0).Rows(0)("display_id")
        Txt_Folio.Text = ds.Tables(0).Rows(0)("Inv_Folio")
        Dt_SaleTax.Value = ds.Tables(0).Rows(0)("dated")
        Txt_Ref.Text = ds.Tables(0).Rows(0)("ref_no")
        Dt_RefDate.Value = ds.Tables(0).Rows(0)("ref_date")
        Dt_Delivery.Value = ds.Tables(0).Rows(0)("Delivery_Date")
        Txt_DeliveryValidity.Text = ds.Tables(0).Rows(0)("Delivery_Validity")
        Txt_PO.Text = ds.Tables(0).Rows(0)("PO_No")
        Dt_PO.Value = ds.Tables(0).Rows(0)("PO_Date")

        ' Address and email come from the copy stored on the invoice itself. Txt_CustomerDetail
        ' below comes from the current customer master instead.
        Txt_Address.Text = ds.Tables(0).Rows(0)("customer_Address")
        Txt_Email.Text = ds.Tables(0).Rows(0)("customer_Email")

        ' The inner join with customer_type returns no row for a customer whose type id has no
        ' match. The Else branch then blanks every customer field and hides the previous balance.
        Dim dss As DataSet = MyDataSet("select customers.*,customer_type.customertype_name from customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id where customers.customer_id=" & ds.Tables(0).Rows(0)("Customer_id"), "customers")
        If dss.Tables(0).Rows.Count > 0 Then
            Txt_CustId.Text = dss.Tables(0).Rows(0)("display_id")
            SlcMultiCombo_Customer.MyId = ds.Tables(0).Rows(0)("Customer_id")
            SlcMultiCombo_Customer.MyText = dss.Tables(0).Rows(0)("Customer_name")
            Txt_CustomerCellNo.Text = IIf(IsDBNull(dss.Tables(0).Rows(0)("Customer_cellno")), "", dss.Tables(0).Rows(0)("Customer_cellno"))
            ' This cell number is replaced later by the one stored on the invoice header.
            Txt_CellNumber.Text = Txt_CustomerCellNo.Text
            Txt_CustomerDetail.Text = IIf(IsDBNull(dss.Tables(0).Rows(0)("Customer_address")), "", dss.Tables(0).Rows(0)("Customer_address"))
            txt_CustType.Text = IIf(IsDBNull(dss.Tables(0).Rows(0)("customertype_name")), "", dss.Tables(0).Rows(0)("customertype_name"))
            ' This per-customer flag is combined with PreviousBalance_Visible further down.
            PrevBalanceInTrans_Visible = dss.Tables(0).Rows(0)("PrevBalanceInTrans_Visible")
        Else
            Txt_CustId.Text = ""
            SlcMultiCombo_Customer.MyId = ""
            SlcMultiCombo_Customer.MyText = ""
            Txt_CustomerCellNo.Text = ""
            Txt_CustomerDetail.Text = ""
            Txt_CellNumber.Text = ""
            txt_CustType.Text = ""
            PrevBalanceInTrans_Visible = 0
        End If
        ' This reads the customer id stored on the invoice header.
        If SubListOptions_Visible = 1 Then
            ' A customer whose SubList_ServerType is neither empty nor "-" is shown through the
            ' sub-list employee panel, filled from the invoice's SubList_Emp fields. Name and
            ' detail are locked and only the employee id stays editable. Otherwise the party-name
            ' panel returns, following CustNameCellNumber_visible.
            Dim ds4 As DataSet = MyDataSet("select SubList_ServerType,SubList_ConnectionString,SubList_DbName,SubList_TableName,SubList_IdFieldName,SubList_DetailFieldName  " _
                                           & " from customers where customer_id=" & ds.Tables(0).Rows(0)("Customer_id"), "customers")
            If ds4.Tables(0).Rows.Count > 0 Then
                If ds4.Tables(0).Rows(0)("SubList_ServerType") <> "" And ds4.Tables(0).Rows(0)("SubList_ServerType") <> "-" Then
                    Tlp_PartyNameCustNameCellNumber.Visible = False
                    Tlp_SubListEmp.Visible = True
                    Txt_SubListEmpId.Text = ds.Tables(0).Rows(0)("SubList_EmpId")
                    Txt_SubListEmpName.Text = ds.Tables(0).Rows(0)("SubList_EmpName")
                    Txt_SubListEmpDetail.Text = IIf(ds.Tables(0).Rows(0)("SubList_EmpDetail") Is DBNull.Value, "", ds.Tables(0).Rows(0)("SubList_EmpDetail"))
                    LockTextbox(Txt_SubListEmpName)
                    LockTextbox(Txt_SubListEmpDetail)
                    UnLockTextbox(Txt_SubListEmpId)
                Else
                    Tlp_SubListEmp.Visible = False
                    Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
                End If
            Else
                Tlp_SubListEmp.Visible = False
                Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
            End If

        End If

        ' Example: with PreviousBalance_Visible 1 and the customer's flag 1, the previous-balance
        ' rows show, tender and change hide, and paid-by-cash follows CashAdj_Visible. A 0 in
        ' either flag gives the opposite layout. Any other pair of values, for instance 2 and 1,
        ' matches neither branch and leaves visibilities as they were.
        If PreviousBalance_Visible = 1 And PrevBalanceInTrans_Visible = 1 Then
            Tlp_PreviousBal.Visible = True
            Tlp_TotalAfterPreviousBal.Visible = IIf(TotalAfterPreviousBal_visible = 1, True, False)
            Tlp_AmountTendered.Visible = False
            Tlp_ChangeReturn.Visible = False
            Tlp_PaidByCash.Visible = IIf(CashAdj_Visible = 1, True, False)
            Tlp_TotalAfterPaid.Visible = IIf(CashAdj_Visible = 1 And TotalAfterPaid_visible = 1, True, False)
        ElseIf PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
            Tlp_PreviousBal.Visible = False
            Tlp_TotalAfterPreviousBal.Visible = False
            Tlp_AmountTendered.Visible = IIf(CashTender_Visible = 0, False, True)
            Tlp_ChangeReturn.Visible = IIf(CashTender_Visible = 0, False, True)
            Tlp_PaidByCash.Visible = False
            Tlp_TotalAfterPaid.Visible = False
        End If
        ' GetPositionFromControl reports row -1 for a control outside the table, which these
        ' checks skip. An empty detail collapses its row to height 0, and a non-empty one restores
        ' it to 26.
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 0
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 26

        ' The same collapse or restore is applied to the customer cell number row.
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 0
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 26

        Txt_Rtf1.Text = IIf(ds.Tables(0).Rows(0)("rtf1") Is DBNull.Value, "", ds.Tables(0).Rows(0)("rtf1"))
        Txt_Rtf2.Text = IIf(ds.Tables(0).Rows(0)("rtf2") Is DBNull.Value, "", ds.Tables(0).Rows(0)("rtf2"))

        Txt_Remarks.Text = ds.Tables(0).Rows(0)("remarks")
        Txt_Vehicle.Text = ds.Tables(0).Rows(0)("vehicle")

        Txt_FreightCharges.Text = ds.Tables(0).Rows(0)("Freight")

        ShowComboText(Cmb_CashCarryDiscount, ds.Tables(0).Rows(0)("CashCarryDiscount_Id"))
        ' Math.Abs shows discounts, tendered and adjusted amounts as positive whatever sign is
        ' stored. Prev_Balance and the charge totals below are not passed through Abs, so a
        ' negative value keeps its sign.
        Txt_SpecialDiscount.Text = MyConvertToCurrency_X(Math.Abs(ds.Tables(0).Rows(0)("disc_tendered")), Decimals)
        ShowComboText(Cmb_CashCarryDiscount2, ds.Tables(0).Rows(0)("CashCarryDiscount2_Id"))
        Txt_SpecialDiscount2.Text = MyConvertToCurrency_X(Math.Abs(ds.Tables(0).Rows(0)("disc2_tendered")), Decimals)
        Txt_PreviousBal.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("Prev_Balance"), Decimals)

        Txt_AmountTendered.Text = MyConvertToCurrency_X(Math.Abs(ds.Tables(0).Rows(0)("cash_tendered")), Decimals)

        ShowComboText(Cmb_BooksCash, ds.Tables(0).Rows(0)("CashCoa_Id"))
        Txt_AmountAdjustedCash.Text = MyConvertToCurrency_X(Math.Abs(ds.Tables(0).Rows(0)("cash_adjusted")), Decimals)

        ShowComboText(Cmb_BooksChq, ds.Tables(0).Rows(0)("BankCoa_Id"))
        Txt_AmountAdjustedChq.Text = MyConvertToCurrency_X(Math.Abs(ds.Tables(0).Rows(0)("chq_adjusted")), Decimals)

        Txt_ChqDetail.Text = ds.Tables(0).Rows(0)("chq_Detail")
        Dt_ChqDated.Value = ds.Tables(0).Rows(0)("chq_dated")

        ShowComboText(Cmb_BooksCreditCard, ds.Tables(0).Rows(0)("CreditCardCoa_Id"))
        ' CardType_Id is used directly as a list index, so the stored value must lie within the
        ' combo's item count.
        Cmb_CreditCardType.SelectedIndex = ds.Tables(0).Rows(0)("CardType_Id")
        Txt_AmountAdjustedCreditCard.Text = MyConvertToCurrency_X(Math.Abs(ds.Tables(0).Rows(0)("creditcard_adjusted")), Decimals)
        Txt_CreditCardNo.Text = ds.Tables(0).Rows(0)("card_detail")
        Txt_CreditCardApprovalNo.Text = ds.Tables(0).Rows(0)("cardApproval_detail")

        Txt_FreightRebate.Text = MyConvertToCurrency_X(Math.Abs(ds.Tables(0).Rows(0)("FreightRebate")), Decimals)

        Txt_Name.Text = ds.Tables(0).Rows(0)("customer_name")
        ' This overwrites the master-record cell number set earlier with the number saved on the
        ' invoice.
        Txt_CellNumber.Text = ds.Tables(0).Rows(0)("customer_cellno")

        ShowComboText(Cmb_FreightAccount, ds.Tables(0).Rows(0)("freightpaidby_Id"))
        ShowComboText(Cmb_PaymentTerms, ds.Tables(0).Rows(0)("PaymentTerm_Id"))

        ShowComboText(Cmb_Middleman, ds.Tables(0).Rows(0)("middleman_id"))
        ShowComboText(Cmb_Representative, ds.Tables(0).Rows(0)("rep_id"))
        ShowComboText(Cmb_Driver, ds.Tables(0).Rows(0)("driver_id"))

        Txt_Delivery.Text = ds.Tables(0).Rows(0)("Delivery")
        Txt_Validity.Text = ds.Tables(0).Rows(0)("Validity")

        ' The counts are shown only when enabled, and the leading & keeps the Alt-key mnemonic.
        If NoOfPrint_Visible = 1 Then Tb_Print.Text = "&Print (" & ds.Tables(0).Rows(0)("Printed") & ")"
        If NoOfEdit_Visible = 1 Then Tb_Edit.Text = "&Edit (" & ds.Tables(0).Rows(0)("Edited") & ")"

        ' Only the contra account id is stored on the header, so its name is read from coa. An
        ' unknown id clears both parts of the combo.
        Dim ds_Coa As DataSet = MyDataSet("select coa_name from coa where coa_id=" & ds.Tables(0).Rows(0)("ContraCoa_Id"), "coa")
        If ds_Coa.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_ContraAcc.MyId = ds.Tables(0).Rows(0)("ContraCoa_Id")
            SlcMultiCombo_ContraAcc.MyText = ds_Coa.Tables(0).Rows(0)("coa_name")
        Else
            SlcMultiCombo_ContraAcc.MyId = ""
            SlcMultiCombo_ContraAcc.MyText = ""
        End If

        ' Stored values 0 to 7 each check one option button. Any other value leaves the previous
        ' selection in place.
        Select Case ds.Tables(0).Rows(0)("PercentToAdd_Id")
            Case 0
                Opt_PercentToAdd0.Checked = True
            Case 1
                Opt_PercentToAdd1.Checked = True
            Case 2
                Opt_PercentToAdd2.Checked = True
            Case 3
                Opt_PercentToAdd3.Checked = True
            Case 4
                Opt_PercentToAdd4.Checked = True
            Case 5
                Opt_PercentToAdd5.Checked = True
            Case 6
                Opt_PercentToAdd6.Checked = True
            Case 7
                Opt_PercentToAdd7.Checked = True
        End Select

        Txt_TransportCharges.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("Transportation_Charges"), Decimals)
        ' MyId is always assigned, but the name is looked up only when the transporter field is
        ' visible. When hidden, MyText keeps whatever it held before.
        SlcMultiCombo_Transporter.MyId = ds.Tables(0).Rows(0)("Transporter_Id")
        If transporter_visible = 1 Then
            Dim dw As DataSet = MyDataSet("select customer_name from customers where customer_id=" & ds.Tables(0).Rows(0)("Transporter_Id"), "customers")
            If dw.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Transporter.MyText = dw.Tables(0).Rows(0)("customer_Name")
            Else
                SlcMultiCombo_Transporter.MyText = ""
            End If
        End If

        ' The carrier follows the same pattern, gated by Carry_Visible.
        SlcMultiCombo_CarryWala.MyId = ds.Tables(0).Rows(0)("Carrier_Id")
        If Carry_Visible = 1 Then
            Dim dw As DataSet = MyDataSet("select customer_name from customers where customer_id=" & ds.Tables(0).Rows(0)("Carrier_Id"), "customers")
            If dw.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_CarryWala.MyText = dw.Tables(0).Rows(0)("customer_Name")
            Else
                SlcMultiCombo_CarryWala.MyText = ""
            End If
        End If

        ' These linked ids are stored in class fields rather than controls.
        BoM_SaleTaxM_Id = ds.Tables(0).Rows(0)("BoM_SaleTaxM_Id")
        BoM2_SaleTaxM_Id = ds.Tables(0).Rows(0)("BoM2_SaleTaxM_Id")

        ' The job id is assigned before the after-select handler runs, so that handler works with
        ' this invoice's job.
        SlcMultiCombo_CustJob.MyId = ds.Tables(0).Rows(0)("CustJob_Id")
        If CustJob_Visible = 1 Then
            SlcMultiCombo_CustJob_AfterSelectEvent()
        End If

        Txt_Commission.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("total_commission"), Decimals)
        Txt_TotalAfterCommission.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("totalafter_commission"), Decimals)

        Txt_Shipment.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("total_shippingcharges"), Decimals)
        Txt_GSTonShipment.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("total_GstShippingValue"), Decimals)
        Txt_TotalAfterGstOnShipment.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("totalafter_GstShippingValue"), Decimals)

        Txt_IbftCharges.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("total_Ibft"), Decimals)
        Txt_TotalAfterIbftCharges.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0)("totalafter_Ibft"), Decimals)

        dispose_ROPanel()

        If AddorEdit = "" Then
        End If

    End Sub

End Class
