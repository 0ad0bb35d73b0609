' Resets the sale tax invoice form to a blank state for a new entry. Blank_All clears record ids,
' text boxes, grids and running totals, and reloads lookup combo boxes from the database for the
' selected company and fiscal year. It then re-applies the configured defaults: customer,
' middleman, representative, driver, tag, zone and from/to locations. It relies on form-level
' settings of the partial class, such as PartyBlankAfterAddNew, Zone_visible and the various
' default ids and voucher type lists, which must already hold values. Some TextChanged handlers
' are detached while their boxes are reset, so the reset does not trigger their recalculation.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Drawing.Bitmap
Imports System.Drawing
Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json.Serialization
Imports System.Net.Mail
Imports BarcodeLib
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Many queries below filter by Cmb_Company.SelectedValue and Cmb_FiscalYear.SelectedValue, so
    ''' both must be chosen before the full reset can run.
    ''' </summary>
    Sub Blank_All()
        ' Cleared before the guard, so this id and Txt_Id are reset even when the method exits
        ' early.
        wastage_saletaxmId = 0

        Txt_Id.Text = ""
        ' With no fiscal year or company text, only the two id resets above take effect, and every
        ' other field keeps its current value.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If
        Tb_HoldTrans.BackColor = Color.DarkGray
        ' Each new entry starts with the stored default text, or an empty box when no default is
        ' set.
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

        ' The drop-down handlers are invoked directly with a sender and Nothing as event args, so
        ' the lists are refreshed without the user opening them. Cmb_Currency_DropDown runs for
        ' both currency boxes and Cmb_Books_DropDown for each payment book box, each passed as
        ' sender.
        Call Cmb_LetterHead_DropDown(Me, Nothing)


        Call Cmb_Currency_DropDown(Cmb_Currency, Nothing)
        Call Cmb_Currency_DropDown(Cmb_CurrExchangeRate, Nothing)
        Call Cmb_Books_DropDown(Cmb_BooksCash, Nothing)
        Call Cmb_Books_DropDown(Cmb_BooksChq, Nothing)
        Call Cmb_Books_DropDown(Cmb_BooksCreditCard, Nothing)
        ' Setting SelectedIndex to 0 needs at least one item in the list; it is set again in the
        ' payment section further down.
        Cmb_CreditCardType.SelectedIndex = 0
        ' A BookDefault_Id of 0 means no default cash book, so the selection made by the refresh
        ' above is kept.
        If BookDefault_Id <> 0 Then
            Common.ShowComboText(Cmb_BooksCash, BookDefault_Id)
        End If

        Call Dispose_Holder(Panel1)

        Txt_DisplayId.Text = ""
        Txt_Folio.Text = ""
        Txt_Ref.Text = ""
        ' The invoice date set here is later copied into the cheque and cash dates, so this
        ' assignment must stay before them.
        Dt_SaleTax.Value = Now
        Dt_RefDate.Value = Now
        Dt_Delivery.Value = Now
        Txt_DeliveryValidity.Text = 0
        Txt_PO.Text = ""
        Dt_PO.Value = Now

        ' Party fields are cleared only when PartyBlankAfterAddNew is 1; otherwise the previous
        ' customer carries over to the next entry.
        If PartyBlankAfterAddNew = 1 Then
            Txt_CustId.Text = ""
            SlcMultiCombo_Customer.MyId = ""
            SlcMultiCombo_Customer.MyText = ""
            Txt_CustomerCellNo.Text = ""
            Txt_CustomerDetail.Text = ""
            SlcMultiCombo_Customer2.MyId = ""
            SlcMultiCombo_Customer2.MyText = ""
            Txt_CustomerCellNo2.Text = ""
            Txt_CustomerDetail2.Text = ""
            Txt_Trans2Display_Id.Text = ""
            Txt_Trans2VoucherType.Text = ""

            ' GetPositionFromControl returns row -1 when the control is not placed in the panel,
            ' hence the >= 0 checks. An empty detail box collapses its row to height 0, and a
            ' non-empty one restores it to 26. The text was just cleared, so here the row
            ' collapses.
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 0
            End If
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 26
            End If


            ' Same collapse-or-show rule for the cell number row: an empty box gives height 0, any
            ' text gives 26.
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 0
            End If
            If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then
                Tlp_PartyName.RowStyles.Item(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 26
            End If
            Txt_CreditLimit.Text = "0"
            Txt_DeliveryRoute.Text = ""
        End If


        Txt_SubListEmpId.Text = ""
        Txt_SubListEmpName.Text = ""
        Txt_SubListEmpDetail.Text = ""

        ' The zone id is set even when no customer_type row matches; in that case the previous
        ' zone text stays shown.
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
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""
        Call cmb_AgainstVoucher_DropDown(Me, Nothing)
        Txt_Remarks.Text = ""

        ' IIf evaluates both branches, then yields "" when the stored default is DBNull and the
        ' default text otherwise.
        Txt_Validity.Text = IIf(IsDBNull(Validity_DefaultText), "", Validity_DefaultText)
        Txt_Delivery.Text = IIf(IsDBNull(Delivery_DefaultText), "", Delivery_DefaultText)

        ' Picks the customer flagged defa=1 for this fiscal year and company whose voucher type is
        ' in Party_VoucherTypeId, a list inserted into the IN clause. When several match, the
        ' first returned row wins. When none match, the customer selection is left as it was.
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


        ' Runs after the defa=1 lookup, so a non-zero PartyDefault_Id overrides it. The INNER JOIN
        ' returns no row for a customer without a matching customer_type, and then every customer
        ' field is cleared. SlcMultiCombo_Customer_AfterSelectEvent runs in both cases.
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


        ' The cash-and-carry discount lists hold only postable customer_type rows for this
        ' company, fiscal year and configured voucher type, sorted by name. The first entry is
        ' selected only when the list is not empty.
        Common.FillComboBox(Cmb_PaymentTerms, "PaymentTerms", "PaymentTerms.PaymentTerm_Id", "PaymentTerms.PaymentTerm_Name", "", "")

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
        Txt_M_Rate.Text = 0

        Txt_OpenText1.Text = ""
        Txt_OpenText2.Text = ""
        Txt_OpenText3.Text = ""
        Txt_OpenText4.Text = ""
        Txt_OpenText5.Text = ""
        Txt_OpenText6.Text = ""
        Txt_OpenText7.Text = ""
        Txt_OpenText8.Text = ""
        Txt_OpenText9.Text = ""
        Txt_OpenText10.Text = ""


        Common.FillComboBox(Cmb_FreightAccount, "freightpaidby", "freightpaidby.freightpaidby_Id", "freightpaidby.freightpaidby_Name", "", "")
        ' Index 1 selects the second freightpaidby entry, so that table must return at least two
        ' rows or the assignment throws ArgumentOutOfRangeException.
        Cmb_FreightAccount.SelectedIndex = 1

        ' Unlike the other customer_type lists, the middleman list has no ispostable filter. An
        ' explicit Middleman_DefaultId above 0 wins; otherwise the row flagged defa=1 is shown if
        ' one exists, and failing both the selection is left untouched.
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

        ' For the representative, the defa=1 row is shown when one exists; otherwise SelectedIndex
        ' -1 leaves no representative selected.
        Common.FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Rep_VoucherTypeId, "")
        If Cmb_Representative.Items.Count > 0 Then
            Dim dt1 As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and vouchertype_id=" & Rep_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
            If dt1.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Representative, dt1.Tables(0).Rows(0).Item(0))
            Else
                Cmb_Representative.SelectedIndex = -1
            End If
        End If

        ' For the driver, the defa=1 row is shown when one exists; unlike the representative,
        ' there is no fallback, so the selection left by FillComboBox stays when no default row
        ' exists.
        Common.FillComboBox(Cmb_Driver, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Driver_VoucherTypeId, "")
        If Cmb_Driver.Items.Count > 0 Then
            Dim dt1 As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and vouchertype_id=" & Driver_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
            If dt1.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_Driver, dt1.Tables(0).Rows(0).Item(0))
            End If
        End If

        ' tag_defaultId is applied whenever the list has items, whatever its value.
        Common.FillComboBox(Cmb_Tag, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Tag_VouchertypeId, "")
        If Cmb_Tag.Items.Count > 0 Then
            Common.ShowComboText(Cmb_Tag, tag_defaultId)
        End If

        ' Setting RowCount to 0 removes every row from these item grids before totals are zeroed.
        Grd_Job.RowCount = 0
        Grd_Serial.RowCount = 0
        Grd_SaleTax.RowCount = 0


        ' Numeric 0 assigned to Text becomes "0" through implicit conversion; the boxes further
        ' down are given "0.00" instead.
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
        Txt_m_WHTpercent.Text = ""
        Txt_TotalWht.Text = 0
        Txt_GrandTotal.Text = 0
        Txt_FreightTotal.Text = 0
        Txt_TotalAfterFreight.Text = 0

        ' The handler is detached so the reset does not run the special discount recalculation; it
        ' is reattached right after, so later user edits still trigger it.
        RemoveHandler Txt_SpecialDiscount.TextChanged, AddressOf Txt_SpecialDiscount_TextChanged
        Txt_SpecialDiscount.Text = 0
        AddHandler Txt_SpecialDiscount.TextChanged, AddressOf Txt_SpecialDiscount_TextChanged

        Txt_SpecialDiscount2.Text = 0
        Txt_TotalAfterSpecialDiscount.Text = 0

        ' The same detach-assign-reattach pattern keeps Txt_ServiceCharges_TextChanged from firing
        ' during the reset.
        RemoveHandler Txt_ServiceCharges.TextChanged, AddressOf Txt_ServiceCharges_TextChanged
        Txt_ServiceCharges.Text = 0
        AddHandler Txt_ServiceCharges.TextChanged, AddressOf Txt_ServiceCharges_TextChanged
        Txt_AmountTendered.Text = 0
        ' Txt_Paid_LostFocus is attached to TextChanged of the cash amount box, and is detached
        ' here for the same reason.
        RemoveHandler Txt_AmountAdjustedCash.TextChanged, AddressOf Txt_Paid_LostFocus
        Txt_AmountAdjustedCash.Text = 0
        AddHandler Txt_AmountAdjustedCash.TextChanged, AddressOf Txt_Paid_LostFocus
        Txt_AmountAdjustedChq.Text = 0
        Txt_ChqDetail.Text = ""
        ' Cheque and cash dates follow the invoice date set earlier in this method.
        Dt_ChqDated.Value = Dt_SaleTax.Value
        Dt_CashDated.Value = Dt_SaleTax.Value
        Txt_AmountAdjustedCreditCard.Text = 0
        Cmb_CreditCardType.SelectedIndex = 0
        Txt_CreditCardNo.Text = ""
        Txt_CreditCardApprovalNo.Text = ""
        Txt_PreviousBal.Text = 0
        Txt_TotalAfterPreviousBal.Text = 0
        Txt_TotalAfterPaid.Text = 0

        ' Both special discount boxes are set to 0 again, this time with the TextChanged handler
        ' attached.
        Txt_SpecialDiscount.Text = 0
        Txt_SpecialDiscount2.Text = 0


        Txt_FreightRebate.Text = 0
        Txt_ChangeReturn.Text = 0

        Txt_Name.Text = ""
        Txt_Address.Text = ""
        Txt_CellNumber.Text = ""
        Txt_Email.Text = ""

        ' The party balance label and ledger grid are cleared for the next customer.
        Lbl_PartyBalance.Text = "0.00"
        Grd_PartyLedger.RowCount = 0
        Txt_TotalCarry.Text = "0.00"
        Txt_TotalAfterCarry.Text = "0.00"
        Txt_TotalZakat.Text = "0.00"
        Txt_Commission.Text = "0.00"
        Txt_TotalAfterCommission.Text = "0.00"
        Txt_Shipment.Text = "0.00"
        Txt_GSTonShipment.Text = "0.00"
        Txt_TotalAfterGstOnShipment.Text = "0.00"
        Txt_IbftCharges.Text = "0.00"
        Txt_TotalAfterIbftCharges.Text = "0.00"
        Txt_TotalTransport.Text = "0.00"
        Txt_TransporterBalance.Text = "0.00"
        Txt_TotalQtyC.Text = 0
        Txt_StandingAt.Text = 0
        Txt_StandingCount.Text = 0
        ' Each location starts at id 0 and empty text. A non-zero default id is accepted only if
        ' it belongs to the configured voucher type list; otherwise the location stays 0 and
        ' blank.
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

        ' Resets the barcode item entry strip: barcode text, item, quantities, rates, discounts
        ' and taxes all go to 0 or empty.
        Tb_TxtItemsBarcode.Text = ""
        tb_LblItemLocalId.Text = 0
        SlcMultiCombo_ItemAddbyBarcode.MyId = 0
        SlcMultiCombo_ItemAddbyBarcode.MyText = ""
        Tb_TxtItemsQtyC.Text = 0
        Tb_TxtItemsSaving.Text = 0
        Tb_TxtItemsMRP.Text = 0
        Tb_TxtItemsRateC.Text = 0
        Tb_TxtItemsSaleRate.Text = 0
        Tb_TxtItemsDiscPercent.Text = 0
        Tb_TxtItemsDiscValue.Text = 0
        Tb_TxtItemsDisc2Percent.Text = 0
        Tb_TxtItemsDisc2Value.Text = 0
        Tb_TxtItemsTaxPercent.Text = 0
        Tb_TxtItemsTaxValue.Text = 0
        Tb_TxtItemsTax2Percent.Text = 0
        Tb_TxtItemsTax2Value.Text = 0
        Tb_TxtItemsMinRate.Text = 0
        Tb_TxtItemsBalQtyC.Text = 0
        Tb_TxtItemsCostRate.Text = 0
        ' Resets the percent-to-add choice to Opt_PercentToAdd0 and empties the settlement grid
        ' along with its total.
        Opt_PercentToAdd0.Checked = True
        Grd_Settlement.RowCount = 0
        Txt_SettlementTotal.Text = "0.00"

        Txt_TransportCharges.Text = 0
        SlcMultiCombo_Transporter.MyId = 0
        SlcMultiCombo_Transporter.MyText = ""

        SlcMultiCombo_CarryWala.MyId = 0
        SlcMultiCombo_CarryWala.MyText = ""

        ' Both BoM links return to 0, meaning no linked sale tax master.
        BoM_SaleTaxM_Id = 0
        BoM2_SaleTaxM_Id = 0

        SlcMultiCombo_CustJob.MyId = 0
        SlcMultiCombo_CustJob.MyText = ""
        Txt_CustJobDetails.Text = ""
        ' Parent sale tax link and party folio are cleared for the new entry.
        Txt_ParentSaletaxM_Id.Text = 0
        Txt_PartyFolio.Text = ""

        ' Vehicle selection and its make and model details are cleared.
        SlcMultiCombo_Vehicle.MyId = ""
        SlcMultiCombo_Vehicle.MyText = ""
        Txt_VehicleMake.Text = ""
        Txt_VehicleModel.Text = ""

        ' The second party is cleared here only when party2trans_visible is 1, and
        ' Tlp_PartyName2.Tag is reset to 0. The same controls are also cleared above when
        ' PartyBlankAfterAddNew is 1.
        If party2trans_visible = 1 Then
            Tlp_PartyName2.Tag = 0
            SlcMultiCombo_Customer2.MyId = ""
            SlcMultiCombo_Customer2.MyText = ""
            Txt_CustomerCellNo2.Text = ""
            Txt_CustomerDetail2.Text = ""
        End If

        ' Linked transaction and party aging grids are emptied last, after all defaults have been
        ' applied.
        Grd_LinkedTransM.RowCount = 0
        Grd_LinkedTransD.RowCount = 0
        Grd_PartyAgingSummary.RowCount = 0
        Grd_PartyAgingDetail.RowCount = 0

    End Sub

End Class
