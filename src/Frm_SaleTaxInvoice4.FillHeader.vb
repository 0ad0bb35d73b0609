' Loads one sale tax invoice header from saletax_m into the form's controls, choosing the record
' either from the current row of ds_saletax's filtered view or from a clipboard id. After the main
' row is read, a chain of follow-up queries fills the related display text: the against-voucher
' summary, owner name, customer and type, credit limit, delivery route, sub-list settings, contra
' account, transporter, carrier, second party and its transaction, and vehicle. Many lookups run
' only when a form-level flag such as CreditLimit_Visible equals 1, and the method also sets form
' fields (CreditLimit, PrevBalanceInTrans_Visible, RecordOwner_UserId, BoM ids) that other code
' reads later. Order matters: the customer lookup sets PrevBalanceInTrans_Visible and the customer
' text boxes before the previous-balance and row-height blocks read them.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web.Script
Imports System.Web.Script.Serialization
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The record id is taken from RowPosition or ClipBoardId, not from the first argument; see the
    ''' selection block below.
    ''' </summary>
    Private Sub Fill_Master(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal ClipBoardId As Integer)
        ' With no clipboard id, an empty grid view means there is nothing to show, so the form is
        ' left untouched. A nonzero clipboard id skips this check and loads even when the grid is
        ' empty.
        If ClipBoardId = 0 And ds_saletax.Tables(0).DefaultView.Count = 0 Then Exit Sub
        Dim mycmd As New MySqlCommand
        Dim myds, myds1, myds2, myds3, myds_PartyMaster, myds_CustomerRoute, myds_CustomerMaster, myds_vhdetail, myds_Transporter, myds_Carry As DataSet
        Dim objcommand As Object
        Dim SaleTaxM_Id1 As Integer = 0
        Dim myda As New MySqlDataAdapter
        Dim AgainstTransDetail As String
        Dim MyCellNumber As String
        ' Id choice, traced: ClipBoardId 0 with RowPosition 3 reads saletaxm_id from the fourth
        ' row of DefaultView, so the view's current sort and filter decide which record that is.
        ' ClipBoardId 57 with RowPosition 0 loads record 57 directly. RowPosition -1 leaves the id
        ' at 0 in both cases.
        If ClipBoardId = 0 And RowPosition <> -1 Then
            SaleTaxM_Id1 = ds_saletax.Tables(0).DefaultView(RowPosition)("saletaxm_id")
        ElseIf ClipBoardId <> 0 And RowPosition <> -1 Then
            SaleTaxM_Id1 = ClipBoardId
        End If

        ' Parameterized lookup of the single header row; every later step reads its columns from
        ' this one row.
        mycmd = New MySqlCommand("SELECT saletax_m.* FROM saletax_m WHERE (saletax_m.saletaxm_Id = @saletaxm_Id)", conn)
        mycmd.Parameters.AddWithValue("@saletaxm_Id", SaleTaxM_Id1)

        myda.SelectCommand = mycmd
        myds = New DataSet
        myds.Reset()
        myda.Fill(myds, "saletax_m")

        ' No matching header (for example an id of 0 that matches no row) ends the load, and the
        ' controls keep their previous values.
        If myds.Tables(0).Rows.Count = 0 Then Exit Sub
        Txt_Id.Text = myds.Tables(0).Rows(0)("saletaxm_id")

        ' The hold button's colour marks the record's hold state: hold_id 0 gives dark grey, and
        ' any other value gives crimson.
        If myds.Tables(0).Rows(0)("hold_id") = 0 Then 'GREY
            Tb_HoldTrans.BackColor = Color.DarkGray
        Else
            Tb_HoldTrans.BackColor = Color.Crimson
        End If

        objcommand = Nothing
        Common.ShowComboText(Cmb_LetterHead, myds.Tables(0).Rows(0)("letterhead_id"))
        Common.ShowComboText(Cmb_LetterHeadFind, myds.Tables(0).Rows(0)("letterhead_id"))
        ' Kept in a form field rather than a control, so other code on the form can use the linked
        ' wastage record id.
        wastage_saletaxmId = myds.Tables(0).Rows(0)("wastage_saletaxmId")
        ' The zone selector is cleared on every load; it is not restored from the header row.
        SlcMultiCombo_Zone.MyId = ""
        SlcMultiCombo_Zone.MyText = ""

        Common.ShowComboText(Cmb_Currency, myds.Tables(0).Rows(0)("currency_id"))
        Txt_ExchangeRate.Text = myds.Tables(0).Rows(0)("ExchangeRate")
        Common.ShowComboText(Cmb_CurrExchangeRate, myds.Tables(0).Rows(0)("ExchangeRate_CurrId"))
        Common.ShowComboText(cmb_AgainstVoucher, myds.Tables(0).Rows(0)("Against_VoucherTypeId"))

        ' The summary stays empty unless Against_mId is nonzero and the lookup finds that record
        ' in the same fiscal year, company and voucher type as the combos currently select. A
        ' found row produces text such as "Inv: 12 Dt: <date>-<ref>-<remarks>-<vehicle>".
        AgainstTransDetail = ""
        If myds.Tables(0).Rows(0)("Against_mId") <> 0 Then
            myds3 = Common.MyDataSet("SELECT saletax_m.saletaxm_Id as 'Id',  " &
      " Concat('Inv: ',saletax_m.Display_Id,' Dt: ',saletax_m.dated,'-',saletax_m.ref_no,'-',saletax_m.remarks,'-',saletax_m.Vehicle) as 'Detail', " &
      " format(saletax_m.TotalAfterSpecialDiscount,2) as 'Amount' " &
      " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id))   " &
      " WHERE saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id=" & Cmb_Company.SelectedValue &
      " and saletax_m.VoucherType_Id = (" & myds.Tables(0).Rows(0)("Against_VoucherTypeId") & ")" &
      " and saletax_m.saletaxm_id=" & myds.Tables(0).Rows(0)("Against_mId"), "saletax_m")
            If myds3.Tables(0).Rows.Count > 0 Then
                AgainstTransDetail = myds3.Tables(0).Rows(0)("Detail")
            End If
        End If

        ' Owner id is kept in a form field; if no matching user exists, the owner label keeps the
        ' text from the previously shown record.
        RecordOwner_UserId = myds.Tables(0).Rows(0)("Owner_Id")
        myds2 = Common.MyDataSet("select user_name from users where user_id=" & RecordOwner_UserId, "users")
        If myds2.Tables(0).Rows.Count > 0 Then
            Lbl_OwnerName.Text = myds2.Tables(0).Rows(0)(0)
        End If

        ' The against-voucher selector gets the stored id even when no summary text was found, so
        ' MyId can be nonzero while MyText is empty.
        SlcMultiCombo_AgainstVoucher.MyId = myds.Tables(0).Rows(0)("Against_mId")
        SlcMultiCombo_AgainstVoucher.MyText = AgainstTransDetail

        Txt_DisplayId.Text = myds.Tables(0).Rows(0)("display_id")
        Txt_Folio.Text = myds.Tables(0).Rows(0)("Inv_Folio")
        Dt_SaleTax.Value = myds.Tables(0).Rows(0)("dated")
        Txt_Ref.Text = myds.Tables(0).Rows(0)("ref_no")
        Dt_RefDate.Value = myds.Tables(0).Rows(0)("ref_date")
        Dt_Delivery.Value = myds.Tables(0).Rows(0)("Delivery_Date")
        Txt_DeliveryValidity.Text = myds.Tables(0).Rows(0)("Delivery_Validity")
        Txt_PO.Text = myds.Tables(0).Rows(0)("PO_No")
        Dt_PO.Value = myds.Tables(0).Rows(0)("PO_Date")
        Txt_Address.Text = myds.Tables(0).Rows(0)("customer_Address")
        Txt_Email.Text = myds.Tables(0).Rows(0)("customer_Email")
        Txt_ParentSaletaxM_Id.Text = myds.Tables(0).Rows(0)("ParentSaletaxM_Id")
        Txt_PartyFolio.Text = myds.Tables(0).Rows(0)("PartyFolio")

        ' Inner join with customer_type: a customer whose type row is missing counts as not found
        ' here, and the Else branch clears all customer fields.
        myds1 = Common.MyDataSet("select customers.*,customer_type.customertype_name from customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id where customers.customer_id=" & myds.Tables(0).Rows(0)("Customer_id"), "customers")
        If myds1.Tables(0).Rows.Count > 0 Then
            Txt_CustId.Text = myds1.Tables(0).Rows(0)("display_id")
            SlcMultiCombo_Customer.MyId = myds.Tables(0).Rows(0)("Customer_id")
            SlcMultiCombo_Customer.MyText = myds1.Tables(0).Rows(0)("Customer_name")
            ' DBNull cell numbers and addresses become empty strings. Txt_CellNumber copies the
            ' master's number here but is overwritten later from the invoice row.
            Txt_CustomerCellNo.Text = IIf(IsDBNull(myds1.Tables(0).Rows(0)("Customer_cellno")) = True, "", myds1.Tables(0).Rows(0)("Customer_cellno"))
            Txt_CellNumber.Text = Txt_CustomerCellNo.Text
            Txt_CustomerDetail.Text = IIf(IsDBNull(myds1.Tables(0).Rows(0)("Customer_address")) = True, "", myds1.Tables(0).Rows(0)("Customer_address"))
            txt_CustType.Text = IIf(IsDBNull(myds1.Tables(0).Rows(0)("customertype_name")) = True, "", myds1.Tables(0).Rows(0)("customertype_name"))

            ' Read from the customer master, not the invoice; the previous-balance visibility
            ' block further down depends on this value.
            PrevBalanceInTrans_Visible = myds1.Tables(0).Rows(0)("PrevBalanceInTrans_Visible")
            ' When the flag is off, CreditLimit is reset to 0 but Txt_CreditLimit keeps whatever
            ' text it already had.
            If CreditLimit_Visible = 1 Then
                myds_CustomerMaster = Common.MyDataSet("select Credit_Limit from customers where customer_id=" & SlcMultiCombo_Customer.MyId, "Customers")
                If myds_CustomerMaster.Tables(0).Rows.Count > 0 Then
                    Txt_CreditLimit.Text = Common.MyConvertToCurrency_X(myds_CustomerMaster.Tables(0).Rows(0)(0), Decimals)
                    CreditLimit = myds_CustomerMaster.Tables(0).Rows(0)(0)
                End If
            Else
                CreditLimit = 0
            End If

            ' The route name is looked up in customer_type by DeliveryRoute_Id. With the flag off,
            ' Txt_DeliveryRoute is not touched at all.
            If DeliveryRoute_Visible = 1 Then
                myds_CustomerRoute = Common.MyDataSet("select customertype_name from customer_type where customertype_id=" & myds1.Tables(0).Rows(0)("DeliveryRoute_Id"), "customer_type")
                If myds_CustomerRoute.Tables(0).Rows.Count > 0 Then
                    Txt_DeliveryRoute.Text = myds_CustomerRoute.Tables(0).Rows(0)(0)
                Else
                    Txt_DeliveryRoute.Text = ""
                End If
            End If
        Else
            ' Customer not found: every customer-derived field and both form values are reset, so
            ' no data from a previously shown record remains.
            Txt_CustId.Text = ""
            SlcMultiCombo_Customer.MyId = ""
            SlcMultiCombo_Customer.MyText = ""
            Txt_CustomerCellNo.Text = ""
            Txt_CustomerDetail.Text = ""
            Txt_CellNumber.Text = ""
            txt_CustType.Text = ""
            PrevBalanceInTrans_Visible = 0
            CreditLimit = 0
            Txt_CreditLimit.Text = "0.00"
            Txt_DeliveryRoute.Text = ""
        End If

        ' A customer whose SubList_ServerType is neither empty nor "-" swaps the party-name panel
        ' for the sub-list employee panel. The employee name and detail are locked while the id
        ' stays editable. When SubListOptions_Visible is not 1, neither panel's visibility
        ' changes.
        If SubListOptions_Visible = 1 Then
            myds_PartyMaster = Common.MyDataSet("select SubList_ServerType,SubList_ConnectionString,SubList_DbName,SubList_TableName,SubList_IdFieldName,SubList_DetailFieldName  " &
                                                " from customers where customer_id=" & myds.Tables(0).Rows(0)("Customer_id"), "customers")
            If myds_PartyMaster.Tables(0).Rows.Count > 0 Then
                If myds_PartyMaster.Tables(0).Rows(0)("SubList_ServerType") <> "" And myds_PartyMaster.Tables(0).Rows(0)("SubList_ServerType") <> "-" Then
                    Tlp_PartyNameCustNameCellNumber.Visible = False
                    Tlp_SubListEmp.Visible = True
                    Txt_SubListEmpId.Text = myds.Tables(0).Rows(0)("SubList_EmpId")
                    Txt_SubListEmpName.Text = myds.Tables(0).Rows(0)("SubList_EmpName")
                    ' SubList_EmpDetail may be NULL, so it is mapped to an empty string; the id
                    ' and name above are assigned without that check.
                    Txt_SubListEmpDetail.Text = IIf(TypeOf (myds.Tables(0).Rows(0)("SubList_EmpDetail")) Is DBNull, "", myds.Tables(0).Rows(0)("SubList_EmpDetail"))

                    Common.LockTextbox(Txt_SubListEmpName)
                    Common.LockTextbox(Txt_SubListEmpDetail)
                    Common.UnLockTextbox(Txt_SubListEmpId)
                Else
                    Tlp_SubListEmp.Visible = False
                    Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
                End If
            Else
                Tlp_SubListEmp.Visible = False
                Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
            End If
        End If

        ' Both flags at 1 show the previous balance, and the total-after-balance panel then
        ' follows its own flag. Either flag at 0 hides both panels. Any other combination, such as
        ' a value of 2, leaves them as they were.
        If PreviousBalance_Visible = 1 And PrevBalanceInTrans_Visible = 1 Then
            Tlp_PreviousBal.Visible = True
            Tlp_TotalAfterPreviousBal.Visible = IIf(TotalAfterPreviousBal_visible = 1, True, False)
        ElseIf PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
            Tlp_PreviousBal.Visible = False
            Tlp_TotalAfterPreviousBal.Visible = False
        End If

        ' Collapses the address row when there is no text and restores it to height 26 otherwise.
        ' GetPositionFromControl reports row -1 when the box is not in Tlp_PartyName, and the >= 0
        ' test then skips the resize. Example: an empty address in row 2 sets RowStyles(2).Height
        ' to 0.
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 26
        End If

        ' Same collapse and restore rule for the cell-number row, based on the text set by the
        ' customer lookup above.
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 26
        End If

        ' The rich text columns may be NULL, so they are mapped to empty strings before
        ' assignment.
        Txt_Rtf1.Text = IIf(TypeOf (myds.Tables(0).Rows(0)("rtf1")) Is DBNull, "", myds.Tables(0).Rows(0)("rtf1"))
        Txt_Rtf2.Text = IIf(TypeOf (myds.Tables(0).Rows(0)("rtf2")) Is DBNull, "", myds.Tables(0).Rows(0)("rtf2"))
        Txt_Remarks.Text = myds.Tables(0).Rows(0)("remarks")
        Txt_Vehicle.Text = myds.Tables(0).Rows(0)("vehicle")

        Txt_M_Rate.Text = myds.Tables(0).Rows(0)("m_rate")
        Txt_OpenText1.Text = myds.Tables(0).Rows(0)("OpenText1")
        Txt_OpenText2.Text = myds.Tables(0).Rows(0)("OpenText2")
        Txt_OpenText3.Text = myds.Tables(0).Rows(0)("OpenText3")
        Txt_OpenText4.Text = myds.Tables(0).Rows(0)("OpenText4")
        Txt_OpenText5.Text = myds.Tables(0).Rows(0)("OpenText5")
        Txt_OpenText6.Text = myds.Tables(0).Rows(0)("OpenText6")
        Txt_OpenText7.Text = myds.Tables(0).Rows(0)("OpenText7")
        Txt_OpenText8.Text = myds.Tables(0).Rows(0)("OpenText8")
        Txt_OpenText9.Text = myds.Tables(0).Rows(0)("OpenText9")
        Txt_OpenText10.Text = myds.Tables(0).Rows(0)("OpenText10")

        Txt_FreightCharges.Text = myds.Tables(0).Rows(0)("Freight")

        Common.ShowComboText(Cmb_CashCarryDiscount, myds.Tables(0).Rows(0)("CashCarryDiscount_Id"))
        ' Math.Abs makes discounts, charges and settlement amounts display as positive whatever
        ' sign they were stored with; a disc_tendered of -150 shows as 150. Prev_Balance below
        ' keeps its sign.
        Txt_SpecialDiscount.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("disc_tendered")), Decimals)
        Common.ShowComboText(Cmb_CashCarryDiscount2, myds.Tables(0).Rows(0)("CashCarryDiscount2_Id"))
        Txt_SpecialDiscount2.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("disc2_tendered")), Decimals)
        Txt_ServiceCharges.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("ServiceCharges")), Decimals)
        Txt_TotalAfterServiceCharges.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("TotalAfter_ServiceCharges")), Decimals)
        Txt_PreviousBal.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("Prev_Balance"), Decimals)
        Txt_AmountTendered.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("cash_tendered")), Decimals)

        Common.ShowComboText(Cmb_BooksCash, myds.Tables(0).Rows(0)("CashCoa_Id"))
        Txt_AmountAdjustedCash.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("cash_adjusted")), Decimals)
        Common.ShowComboText(Cmb_BooksChq, myds.Tables(0).Rows(0)("BankCoa_Id"))
        Txt_AmountAdjustedChq.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("chq_adjusted")), Decimals)
        Txt_ChqDetail.Text = myds.Tables(0).Rows(0)("chq_Detail")
        Dt_ChqDated.Value = myds.Tables(0).Rows(0)("chq_dated")
        Dt_CashDated.Value = myds.Tables(0).Rows(0)("cash_dated")

        Common.ShowComboText(Cmb_BooksCreditCard, myds.Tables(0).Rows(0)("CreditCardCoa_Id"))
        ' CardType_Id is used directly as the combo index, so it must fall within the card type
        ' list's item range.
        Cmb_CreditCardType.SelectedIndex = myds.Tables(0).Rows(0)("CardType_Id")
        Txt_AmountAdjustedCreditCard.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("creditcard_adjusted")), Decimals)
        Txt_CreditCardNo.Text = myds.Tables(0).Rows(0)("card_detail")
        Txt_CreditCardApprovalNo.Text = myds.Tables(0).Rows(0)("cardApproval_detail")
        Txt_FreightRebate.Text = Common.MyConvertToCurrency_X(Math.Abs(myds.Tables(0).Rows(0)("FreightRebate")), Decimals)

        Txt_Name.Text = myds.Tables(0).Rows(0)("customer_name")
        ' Overwrites the cell number copied from the customer master earlier, so the number saved
        ' on the invoice is what the form shows.
        Txt_CellNumber.Text = myds.Tables(0).Rows(0)("customer_cellno")

        Common.ShowComboText(Cmb_FreightAccount, myds.Tables(0).Rows(0)("freightpaidby_Id"))
        Common.ShowComboText(Cmb_PaymentTerms, myds.Tables(0).Rows(0)("PaymentTerm_Id"))
        Common.ShowComboText(Cmb_Middleman, myds.Tables(0).Rows(0)("middleman_id"))
        Common.ShowComboText(Cmb_Representative, myds.Tables(0).Rows(0)("rep_id"))
        Common.ShowComboText(Cmb_Driver, myds.Tables(0).Rows(0)("driver_id"))
        Common.ShowComboText(Cmb_Tag, myds.Tables(0).Rows(0)("tag_id"))

        Txt_Delivery.Text = myds.Tables(0).Rows(0)("Delivery")
        Txt_Validity.Text = myds.Tables(0).Rows(0)("Validity")

        ' The counters appear in the button captions only when enabled; for example, a Printed
        ' value of 3 gives "&Print (3)", which keeps P as the access key.
        If NoOfPrint_Visible = 1 Then
            Tb_Print.Text = "&Print (" & myds.Tables(0).Rows(0)("Printed") & ")"
        End If
        If NoOfEdit_Visible = 1 Then
            Tb_Edit.Text = "&Edit (" & myds.Tables(0).Rows(0)("Edited") & ")"
        End If

        ' Contra account name lookup. An id with no coa row clears the selector entirely rather
        ' than leaving a bare id.
        myds2 = Common.MyDataSet("select coa_name from coa where coa_id=" & myds.Tables(0).Rows(0)("ContraCoa_Id"), "coa")
        If myds2.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_ContraAcc.MyId = myds.Tables(0).Rows(0)("ContraCoa_Id")
            SlcMultiCombo_ContraAcc.MyText = myds2.Tables(0).Rows(0)("coa_name")
        Else
            SlcMultiCombo_ContraAcc.MyId = ""
            SlcMultiCombo_ContraAcc.MyText = ""
        End If

        ' PercentToAdd_Id values 0 through 7 each check the matching option button. Any other
        ' value checks none, so the previous selection remains.
        Dim opt As Object = myds.Tables(0).Rows(0)("PercentToAdd_Id")
        If opt = 0 Then
            Opt_PercentToAdd0.Checked = True
        ElseIf opt = 1 Then
            Opt_PercentToAdd1.Checked = True
        ElseIf opt = 2 Then
            Opt_PercentToAdd2.Checked = True
        ElseIf opt = 3 Then
            Opt_PercentToAdd3.Checked = True
        ElseIf opt = 4 Then
            Opt_PercentToAdd4.Checked = True
        ElseIf opt = 5 Then
            Opt_PercentToAdd5.Checked = True
        ElseIf opt = 6 Then
            Opt_PercentToAdd6.Checked = True
        ElseIf opt = 7 Then
            Opt_PercentToAdd7.Checked = True
        End If

        ' Transport charges are formatted without Math.Abs, so a negative stored value keeps its
        ' sign.
        Txt_TransportCharges.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("Transportation_Charges"), Decimals)
        ' The transporter id is always set, but its name is looked up only when
        ' transporter_visible is 1; otherwise MyText keeps its earlier value.
        SlcMultiCombo_Transporter.MyId = myds.Tables(0).Rows(0)("Transporter_Id")
        If transporter_visible = 1 Then
            myds_Transporter = Common.MyDataSet("select customer_name from customers where customer_id=" & myds.Tables(0).Rows(0)("Transporter_Id"), "customers")
            If myds_Transporter.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Transporter.MyText = myds_Transporter.Tables(0).Rows(0)("customer_Name")
            Else
                SlcMultiCombo_Transporter.MyText = ""
            End If
        End If

        ' The carrier follows the same rule: the id is always assigned, and the name is loaded
        ' only when Carry_Visible is 1.
        SlcMultiCombo_CarryWala.MyId = myds.Tables(0).Rows(0)("Carrier_Id")
        If Carry_Visible = 1 Then
            myds_Carry = Common.MyDataSet("select customer_name from customers where customer_id=" & myds.Tables(0).Rows(0)("Carrier_Id"), "customers")
            If myds_Carry.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_CarryWala.MyText = myds_Carry.Tables(0).Rows(0)("customer_Name")
            Else
                SlcMultiCombo_CarryWala.MyText = ""
            End If
        End If

        ' Both BoM record ids are stored in form fields only; no control shows them here.
        BoM_SaleTaxM_Id = myds.Tables(0).Rows(0)("BoM_SaleTaxM_Id")
        BoM2_SaleTaxM_Id = myds.Tables(0).Rows(0)("BoM2_SaleTaxM_Id")

        ' The job id is assigned whatever CustJob_Visible holds; the after-select routine runs
        ' only when the flag is 1.
        SlcMultiCombo_CustJob.MyId = myds.Tables(0).Rows(0)("CustJob_Id")
        If CustJob_Visible = 1 Then
            SlcMultiCombo_CustJob_AfterSelectEvent()
        End If

        ' Commission, shipping, GST-on-shipping and IBFT totals are shown as stored, with their
        ' signs kept.
        Txt_Commission.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("total_commission"), Decimals)
        Txt_TotalAfterCommission.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("totalafter_commission"), Decimals)
        Txt_Shipment.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("total_shippingcharges"), Decimals)
        Txt_GSTonShipment.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("total_GstShippingValue"), Decimals)
        Txt_TotalAfterGstOnShipment.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("totalafter_GstShippingValue"), Decimals)
        Txt_IbftCharges.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("total_Ibft"), Decimals)
        Txt_TotalAfterIbftCharges.Text = Common.MyConvertToCurrency_X(myds.Tables(0).Rows(0)("totalafter_Ibft"), Decimals)

        ' Customer2's id is first taken from the invoice row; when party-two display is on, it is
        ' replaced by the id from the customer row found below.
        SlcMultiCombo_Customer2.MyId = myds.Tables(0).Rows(0)("Customer2_id")
        If party2trans_visible = 1 Then
            Dim myds_Trans2 As DataSet
            Dim myds_Cust2 As DataSet

            ' The panel's Tag carries the linked second transaction's id, and its display id and
            ' voucher type name are fetched for the text boxes.
            Tlp_PartyName2.Tag = myds.Tables(0).Rows(0)("customer2_saletaxmId")
            myds_Trans2 = Common.MyDataSet("SELECT saletax_m.display_id, vouchertype.vouchertype_name" &
                                    " FROM saletax_m inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id" &
                                     " WHERE saletaxm_Id = " & myds.Tables(0).Rows(0)("customer2_saletaxmId"), "saletax_m")
            If myds_Trans2.Tables(0).Rows.Count > 0 Then
                Txt_Trans2Display_Id.Text = myds_Trans2.Tables(0).Rows(0)(0)
                Txt_Trans2VoucherType.Text = myds_Trans2.Tables(0).Rows(0)(1)
            Else
                Txt_Trans2Display_Id.Text = ""
                Txt_Trans2VoucherType.Text = ""
            End If

            ' The same inner join as the main customer applies: without a matching customer_type
            ' row, the second party is treated as missing and cleared.
            myds_Cust2 = Common.MyDataSet("select customers.*,customer_type.customertype_name from customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id where customers.customer_id=" & myds.Tables(0).Rows(0)("Customer2_id"), "customers")
            If myds_Cust2.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer2.MyId = myds_Cust2.Tables(0).Rows(0)("Customer_id")
                SlcMultiCombo_Customer2.MyText = myds_Cust2.Tables(0).Rows(0)("Customer_name")
                Txt_CustomerCellNo2.Text = IIf(IsDBNull(myds_Cust2.Tables(0).Rows(0)("Customer_cellno")) = True, "", myds_Cust2.Tables(0).Rows(0)("Customer_cellno"))
                Txt_CustomerDetail2.Text = IIf(IsDBNull(myds_Cust2.Tables(0).Rows(0)("Customer_address")) = True, "", myds_Cust2.Tables(0).Rows(0)("Customer_address"))
            Else
                SlcMultiCombo_Customer2.MyId = ""
                SlcMultiCombo_Customer2.MyText = ""
                Txt_CustomerCellNo2.Text = ""
                Txt_CustomerDetail2.Text = ""
            End If
        End If

        ' The vehicle id is always set. If no vehicle row matches, the registration, make and
        ' model boxes keep the previous record's text.
        SlcMultiCombo_Vehicle.MyId = myds.Tables(0).Rows(0)("Vehicle_id")
        myds_vhdetail = Common.MyDataSet("select * from vehicle where vehicle_id=" & myds.Tables(0).Rows(0)("Vehicle_id"), "vehicle")
        If myds_vhdetail.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Vehicle.MyText = myds_vhdetail.Tables(0).Rows(0)("reg")
            Txt_VehicleMake.Text = myds_vhdetail.Tables(0).Rows(0)("make")
            Txt_VehicleModel.Text = myds_vhdetail.Tables(0).Rows(0)("model")
        End If

        ' Called once all header fields have been loaded.
        dispose_ROPanel()

        If AddorEdit = "" Then
        End If

        ' The withholding percent box is cleared on each load instead of being read from the
        ' header row.
        Txt_m_WHTpercent.Text = ""

    End Sub


End Class
