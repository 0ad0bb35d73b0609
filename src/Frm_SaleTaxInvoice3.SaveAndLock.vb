' Handles the entry side of the sale-tax invoice screen: starting a blank invoice, writing the
' header and its lines, switching between the locked and editing toolbars, and the small grid,
' folio and report helpers that other parts of the class call. Add_saletax checks rights, clears
' the form, assigns ids and sets AddorEdit to "Add". save_saletax then builds the header as
' ordered column/value pairs, inserts or updates saletax_m, and optionally rewrites saletax_d
' through save_saletaxd. A lock-save then clears AddorEdit, reloads the saved invoice and locks
' the form. Both the header and the line writes use the class's shared conn and the sign taken
' from QtyPositve.
Imports MySql.Data.MySqlClient

''' <summary>
''' New, save, lock/unlock and the small helpers of the entry tab that the rest of the class calls:
''' the header goes to saletax_m and the grid lines to saletax_d, in the columns Fill_Master and
''' Fill_Detail read back.
''' </summary>
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a new invoice: Add right, blank form, next id and display number, edit mode.
    ''' </summary>
    Private Sub Add_saletax()
        ' Me.Tag carries this screen's voucher type id. The query returns a row only when the
        ' logged-in user has the "Add" access type for that voucher type. The user name is escaped
        ' before it goes into the SQL text.
        Dim rs_rights As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                                    "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                    "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", "rights")
        ' No row means no Add right, so nothing is cleared and the current invoice stays as it
        ' was.
        If rs_rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Both ids scope the display number and folio below, so without a company and fiscal year
        ' no new invoice is started.
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Common.Log(Me.Tag, "ADD", "")

        Call Blank_All()
        Call SetRecordStatus("unlock")
        ' saletaxm_id is the next id over the whole table, while Display_Id restarts for each
        ' fiscal year, company and voucher type. For example, invoice 5 of one company can share a
        ' display number with invoice 5 of another.
        Txt_Id.Text = Common.NextAvailableID("saletax_m", "saletaxm_id", "")
        Txt_DisplayId.Text = Common.NextAvailableID("saletax_m", "Display_Id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        ' Runs after Blank_All so the folio is taken for the date the blank form shows.
        NextAvailableInvoiceFolio()
        Txt_Ref.Focus()
    End Sub

    ''' <summary>
    ''' Writes the invoice. LockAfterSave ends the edit (lock, refresh, print/new after save);
    ''' SaveDetail rewrites the lines from Grd_SaleTax. The save-direct paths pass one of the two.
    ''' </summary>
    Public Sub save_saletax(ByVal LockAfterSave As Boolean, ByVal SaveDetail As Boolean, ByVal e As System.EventArgs)
        ' Saving is only possible while an invoice is being entered; after a lock-save AddorEdit
        ' is "", so a second click does nothing.
        If AddorEdit <> "Add" And AddorEdit <> "Edit" Then Exit Sub
        ' Display numbers start from 1, so a 0 here means no invoice has been set up on the form.
        If Txt_Id.Text = "" Or MyConvertToDecimal(Txt_DisplayId.Text) = 0 Then Exit Sub

        ' The customer is required only when the party field is shown (Party_Visible = 1).
        If Party_Visible = 1 And MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            MsgBox("Please select the proper " & Lbl_PartyName.Text, MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Ref_Mandatory = 1 And Trim(Txt_Ref.Text) = "" Then
            MsgBox("Please enter the " & Lbl_Ref.Text, MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' DateDiff counts the days from the invoice date to today. With 3 days allowed, an invoice
        ' dated 5 days back gives 5 > 3 and is refused. A future date gives a negative count, so
        ' it always passes.
        If (DateDiff(DateInterval.Day, Dt_SaleTax.Value, Today)) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Recalculates the totals first, because every total box read below must match the grid.
        Update_net()
        ' The item-count and zero-value checks apply only to the final, locking save; intermediate
        ' saves store whatever has been entered so far.
        If LockAfterSave Then
            Dim Lines As Integer = 0
            For Each r As DataGridViewRow In Grd_SaleTax.Rows
                ' Only visible rows with an item id count, so deleted rows (which are hidden) and
                ' empty lines do not count.
                If r.Visible And MyConvertToDecimal(r.Cells("Item #").Value) > 0 Then Lines += 1
            Next
            If Item_Mandatory = 1 And Lines = 0 Then
                MsgBox("Please add at least one item", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Checked after Update_net, so the grand total reflects the current lines.
            If ZeroValueInvoiceCannotSave_Enabled = 1 And MyConvertToDecimal(Txt_GrandTotal.Text) = 0 Then
                MsgBox("Zero value invoice cannot be saved", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' Amounts are stored with the sign of the voucher type: negated when QtyPositve = 0, as
        ' the touch-screen save stores them; Fill_Master shows them unsigned.
        Dim Sign As Integer = IIf(QtyPositve = 0, -1, 1)
        ' Ordered header pairs; the position of each pair becomes its parameter number @p0, @p1,
        ' ..., so the column list and value list stay aligned.
        Dim M As New List(Of KeyValuePair(Of String, Object))
        ' Appends one column/value pair to M; used for every header column below.
        Dim AddM = Sub(Col As String, Value As Object) M.Add(New KeyValuePair(Of String, Object)(Col, Value))
        AddM("vouchertype_id", Me.Tag)
        AddM("display_id", MyConvertToDecimal(Txt_DisplayId.Text))
        AddM("Inv_Folio", MyConvertToDecimal(Txt_Folio.Text))
        AddM("dated", Dt_SaleTax.Value)
        AddM("ref_no", Txt_Ref.Text)
        AddM("ref_date", Dt_RefDate.Value)
        AddM("Delivery_Date", Dt_Delivery.Value)
        AddM("Delivery_Validity", MyConvertToDecimal(Txt_DeliveryValidity.Text))
        AddM("PO_No", Txt_PO.Text)
        AddM("PO_Date", Dt_PO.Value)
        AddM("Customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        AddM("customer_name", Txt_Name.Text)
        AddM("customer_cellno", Txt_CellNumber.Text)
        AddM("customer_Address", Txt_Address.Text)
        AddM("customer_Email", Txt_Email.Text)
        AddM("remarks", Txt_Remarks.Text)
        AddM("vehicle", Txt_Vehicle.Text)
        AddM("Delivery", Txt_Delivery.Text)
        AddM("Validity", Txt_Validity.Text)
        AddM("rtf1", Txt_Rtf1.Text)
        AddM("rtf2", Txt_Rtf2.Text)
        AddM("SubList_EmpId", Txt_SubListEmpId.Text)
        AddM("SubList_EmpName", Txt_SubListEmpName.Text)
        AddM("SubList_EmpDetail", Txt_SubListEmpDetail.Text)
        AddM("letterhead_id", ComboId(Cmb_LetterHead))
        AddM("currency_id", ComboId(Cmb_Currency))
        AddM("ExchangeRate", MyConvertToDecimal(Txt_ExchangeRate.Text))
        AddM("ExchangeRate_CurrId", ComboId(Cmb_CurrExchangeRate))
        AddM("Against_VoucherTypeId", ComboId(cmb_AgainstVoucher))
        AddM("Against_mId", MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId))
        AddM("PaymentTerm_Id", ComboId(Cmb_PaymentTerms))
        AddM("middleman_id", ComboId(Cmb_Middleman))
        AddM("rep_id", ComboId(Cmb_Representative))
        AddM("driver_id", ComboId(Cmb_Driver))
        AddM("freightpaidby_Id", ComboId(Cmb_FreightAccount))
        AddM("Freight", MyConvertToDecimal(Txt_FreightCharges.Text))
        ' Tendered and adjusted amounts take Sign. With QtyPositve = 0, a rebate of 50 is stored
        ' as -50.
        AddM("FreightRebate", Sign * MyConvertToDecimal(Txt_FreightRebate.Text))
        AddM("CashCarryDiscount_Id", ComboId(Cmb_CashCarryDiscount))
        AddM("disc_tendered", Sign * MyConvertToDecimal(Txt_SpecialDiscount.Text))
        AddM("CashCarryDiscount2_Id", ComboId(Cmb_CashCarryDiscount2))
        AddM("disc2_tendered", Sign * MyConvertToDecimal(Txt_SpecialDiscount2.Text))
        AddM("Prev_Balance", MyConvertToDecimal(Txt_PreviousBal.Text))
        AddM("cash_tendered", Sign * MyConvertToDecimal(Txt_AmountTendered.Text))
        AddM("CashCoa_Id", ComboId(Cmb_BooksCash))
        AddM("cash_adjusted", Sign * MyConvertToDecimal(Txt_AmountAdjustedCash.Text))
        AddM("BankCoa_Id", ComboId(Cmb_BooksChq))
        AddM("chq_adjusted", Sign * MyConvertToDecimal(Txt_AmountAdjustedChq.Text))
        AddM("chq_Detail", Txt_ChqDetail.Text)
        AddM("chq_dated", Dt_ChqDated.Value)
        AddM("CreditCardCoa_Id", ComboId(Cmb_BooksCreditCard))
        ' SelectedIndex is -1 when no card type is chosen; Math.Max turns that into 0.
        AddM("CardType_Id", Math.Max(Cmb_CreditCardType.SelectedIndex, 0))
        AddM("creditcard_adjusted", Sign * MyConvertToDecimal(Txt_AmountAdjustedCreditCard.Text))
        AddM("card_detail", Txt_CreditCardNo.Text)
        AddM("cardApproval_detail", Txt_CreditCardApprovalNo.Text)
        AddM("ContraCoa_Id", MyConvertToDecimal(SlcMultiCombo_ContraAcc.MyId))
        AddM("Transportation_Charges", MyConvertToDecimal(Txt_TransportCharges.Text))
        AddM("Transporter_Id", MyConvertToDecimal(SlcMultiCombo_Transporter.MyId))
        AddM("Carrier_Id", MyConvertToDecimal(SlcMultiCombo_CarryWala.MyId))
        AddM("CustJob_Id", MyConvertToDecimal(SlcMultiCombo_CustJob.MyId))
        AddM("total_commission", MyConvertToDecimal(Txt_Commission.Text))
        AddM("totalafter_commission", MyConvertToDecimal(Txt_TotalAfterCommission.Text))
        AddM("total_shippingcharges", MyConvertToDecimal(Txt_Shipment.Text))
        AddM("total_GstShippingValue", MyConvertToDecimal(Txt_GSTonShipment.Text))
        AddM("totalafter_GstShippingValue", MyConvertToDecimal(Txt_TotalAfterGstOnShipment.Text))
        AddM("total_Ibft", MyConvertToDecimal(Txt_IbftCharges.Text))
        AddM("totalafter_Ibft", MyConvertToDecimal(Txt_TotalAfterIbftCharges.Text))
        ' Class-level ids kept as they are on the form; no box supplies them.
        AddM("BoM_SaleTaxM_Id", BoM_SaleTaxM_Id)
        AddM("BoM2_SaleTaxM_Id", BoM2_SaleTaxM_Id)
        ' The total takes the opposite of Sign on its absolute value. A 1,200 invoice is stored as
        ' -1,200 when QtyPositve = 1 and as +1,200 when QtyPositve = 0, whatever sign the box
        ' shows.
        AddM("saletaxm_total", -Sign * Math.Abs(MyConvertToDecimal(Txt_TotalAfterSpecialDiscount.Text)))
        ' The totals as gen 4 stores them (the printing screen's list and the print layouts read
        ' them); with the rate column hidden the second group is 0.
        AddM("TotalWeight", MyConvertToDecimal(Txt_TotalWeight.Text))
        ' The three tax boxes are summed before the sign is applied. For example, 100 + 20 + 5
        ' with QtyPositve = 1 stores -125.
        AddM("saletaxm_TaxTotal", -Sign * (MyConvertToDecimal(Txt_TotalTax.Text) + MyConvertToDecimal(Txt_TotalTax2.Text) + MyConvertToDecimal(Txt_TotalWht.Text)))
        AddM("TotalAsPerMin", MyConvertToDecimal(Txt_TotalAsPerMin.Text))
        AddM("TotalAsPerMRP", MyConvertToDecimal(Txt_TotalAsPerMRP.Text))
        ' Savings are stored as 0 when the savings column is hidden, so stale box values are not
        ' written.
        AddM("Saving", IIf(SavingColumn_Visible = 0, 0, MyConvertToDecimal(Txt_Saving.Text)))
        AddM("SubTotalBeforeDisc", MyConvertToDecimal(Txt_SubTotalBeforeDisc.Text))
        ' Each total that is hidden on the form (previous balance, cash tender, all three
        ' adjustments) is stored as 0 rather than taken from its box.
        Dim Totals As New Dictionary(Of String, Decimal) From {
            {"TotalTradeOffer", MyConvertToDecimal(Txt_TotalTradeOffer.Text)}, {"TotalDistDisc", MyConvertToDecimal(Txt_TotalDistDisc.Text)},
            {"TotalSoleDisc", MyConvertToDecimal(Txt_TotalSoleDisc.Text)}, {"TotalDisc", MyConvertToDecimal(Txt_TotalDisc.Text)},
            {"TotalDisc2", MyConvertToDecimal(Txt_TotalDisc2.Text)}, {"SubTotalBeforeTax", MyConvertToDecimal(Txt_SubTotalBeforeTax.Text)},
            {"TotalTax", MyConvertToDecimal(Txt_TotalTax.Text)}, {"TotalTax2", MyConvertToDecimal(Txt_TotalTax2.Text)},
            {"TotalWht1", MyConvertToDecimal(Txt_TotalWht.Text)}, {"GrandTotal", MyConvertToDecimal(Txt_GrandTotal.Text)},
            {"TotalAfterFreight", MyConvertToDecimal(Txt_TotalAfterFreight.Text)}, {"ValueAddition", MyConvertToDecimal(Txt_ValueAddition.Text)},
            {"AmountAfterValueAddion", MyConvertToDecimal(Txt_AmountAfterValueAddion.Text)}, {"TotalAfterSpecialDiscount", MyConvertToDecimal(Txt_TotalAfterSpecialDiscount.Text)},
            {"TotalAfterPreviousBal", IIf(PreviousBalance_Visible = 0, 0, MyConvertToDecimal(Txt_TotalAfterPreviousBal.Text))},
            {"ChangeReturn", IIf(CashTender_Visible = 0, 0, MyConvertToDecimal(Txt_ChangeReturn.Text))},
            {"TotalAfterPaid", IIf(CashAdj_Visible = 0 And ChqAdj_Visible = 0 And CreditCardAdj_Visible = 0, 0, MyConvertToDecimal(Txt_TotalAfterPaid.Text))}}
        ' Every key of Totals is written as a header column; when RateColumnVisible is not 1, all
        ' of them are written as 0.
        For Each T In Totals
            AddM(T.Key, IIf(RateColumnVisible = 1, T.Value, 0))
        Next
        ' The voucher type's sign and stock-effect settings are stored with each invoice, along
        ' with its company and year.
        AddM("QtyPositve", QtyPositve)
        AddM("StkLedgerEffect", StkLedgerEffect)
        AddM("companies_id", Cmb_Company.SelectedValue)
        AddM("fiscalyear_id", Cmb_FiscalYear.SelectedValue)

        ' The statement text is chosen below; the parameters are added first so both the insert
        ' and the update share them.
        Dim cmd As New MySqlCommand("", conn)
        Dim Cols As New List(Of String)
        ' Parameter @pN carries the value of pair N and Cols keeps the column name at the same
        ' position.
        For i As Integer = 0 To M.Count - 1
            cmd.Parameters.AddWithValue("@p" & i, M(i).Value)
            Cols.Add(M(i).Key)
        Next
        ' The key is a separate parameter, so it is never part of the @p list or the SET clause.
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
        ' An insert happens only when adding and the id is not yet in saletax_m. An Add that an
        ' earlier non-locking save already inserted falls through to the update instead.
        If AddorEdit = "Add" And MyDataSet("select saletaxm_id from saletax_m where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text), "saletax_m").Tables(0).Rows.Count = 0 Then
            cmd.Parameters.AddWithValue("@owner", Common.CurrentUser_Id)
            ' For example, this gives "insert into saletax_m
            ' (saletaxm_id,Owner_Id,vouchertype_id,display_id,...) values
            ' (@id,@owner,@p0,@p1,...)". Owner_Id is set only on this first insert.
            cmd.CommandText = "insert into saletax_m (saletaxm_id,Owner_Id," & String.Join(",", Cols) & ") values (@id,@owner," & String.Join(",", Cols.Select(Function(c, i) "@p" & i)) & ")"
        Else
            ' This builds "vouchertype_id=@p0,display_id=@p1,...". The edited counter is raised
            ' only for an Edit, not when an Add is saved again.
            cmd.CommandText = "update saletax_m set " & String.Join(",", Cols.Select(Function(c, i) c & "=@p" & i)) & IIf(AddorEdit = "Edit", ",edited=edited+1", "") & " where saletaxm_id=@id"
        End If
        cmd.ExecuteNonQuery()

        ' A header-only save leaves the stored lines untouched.
        If SaveDetail Then save_saletaxd(Sign)

        ' The financial and stock postings run after the header (and lines, when saved) are
        ' written, using the same invoice id.
        If FinancialEntries = 1 Then update_financials(4, MyConvertToDecimal(Txt_Id.Text))
        If StockEntries = 1 Then update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
        ' The tax-authority submission is made only on the locking save.
        If FBR_Integrated = 1 And LockAfterSave Then Save_FBR_Invoice()
        ' The log entry reads like "Customer [INV #.12] [DT # date]" and is tagged SAVE NEW or
        ' SAVE EDIT by mode.
        Common.Log(Me.Tag, IIf(AddorEdit = "Add", "SAVE NEW", "SAVE EDIT"), SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

        ' A non-locking save ends here and leaves the form in edit mode.
        If Not LockAfterSave Then Exit Sub
        ' The mode is kept in AddorEdit_Preserved before clearing; clearing AddorEdit blocks
        ' further saves and line additions until a new Add or Edit.
        AddorEdit_Preserved = AddorEdit
        AddorEdit = ""
        ' The id is taken before the refresh, so Fill_All reloads the invoice just saved whatever
        ' the refresh does to the boxes.
        Dim Saved_Id As Long = MyConvertToDecimal(Txt_Id.Text)
        If AutoRefreshAfterDataManipulation = 1 Then
            Tb_Refresh_Click(Me, e)
        End If
        ' Reloads the saved header and lines from the database, so the locked form shows what was
        ' stored, including the signs.
        Fill_All(Saved_Id, 0, 0, 0)
        SetRecordStatus("lock")
        ' Removes any panels and embedded line editor left open during entry before the form is
        ' locked for viewing.
        Dispose_Holder(Panel1)
        dispose_ChildForm()
        ' Lets the reload and lock repaint before printing or a new invoice begins.
        Application.DoEvents()
        If AutoPrintAfterSave_Enabled = 1 Then
            Tb_Print_Click(Me, e)
        End If
        If AutoAddNewAfterSave_Enabled = 1 Then
            ' A new invoice goes through the same rights check as a manual Add.
            Add_saletax()
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the invoice's lines: the stored lines are removed and every visible grid line
    ''' (deleted lines are hidden) is inserted again, numbered in grid order.
    ''' </summary>
    Private Sub save_saletaxd(ByVal Sign As Integer)
        ' Removing the old lines first makes the stored lines exactly match the grid, and seq_id
        ' runs 1..n in grid order with no gaps.
        Dim Id As Long = MyConvertToDecimal(Txt_Id.Text)
        Dim del As New MySqlCommand("delete from saletax_d where saletaxm_id=@id", conn)
        del.Parameters.AddWithValue("@id", Id)
        del.ExecuteNonQuery()

        Dim Seq As Integer = 0
        For Each r As DataGridViewRow In Grd_SaleTax.Rows
            ' The three skips together store only visible, not-deleted lines that carry an item.
            If Not r.Visible Then Continue For
            If r.Cells("Edit_Status").Value = Common.Detail_EditStatus.Deleted Then Continue For
            If MyConvertToDecimal(r.Cells("Item #").Value) = 0 Then Continue For
            Seq += 1
            ' A Return line takes the opposite sign. With Sign = 1, a return of 3 is stored as -3;
            ' with Sign = -1, it is stored as +3.
            Dim LineSign As Integer = IIf(r.Cells("Type").Value = "Return", -Sign, Sign)
            Dim D As New List(Of KeyValuePair(Of String, Object))
            Dim AddD = Sub(Col As String, Value As Object) D.Add(New KeyValuePair(Of String, Object)(Col, Value))
            AddD("saletaxm_id", Id)
            AddD("TempSaletaxD_Id", MyConvertToDecimal(r.Cells("Temp Trans #").Value))
            AddD("seq_id", Seq)
            AddD("item_id", MyConvertToDecimal(r.Cells("Item #").Value))
            AddD("locationD_id", MyConvertToDecimal(r.Cells("From Location #").Value))
            AddD("locationDto_id", MyConvertToDecimal(r.Cells("To Location #").Value))
            ' Prefixing "" turns an empty (Nothing) cell into an empty string instead of a null
            ' value.
            AddD("grouptag", "" & r.Cells("Group").Value)
            AddD("Line_Remarks", "" & r.Cells(LineRemark_Caption).Value)
            AddD("serial", "" & r.Cells(SerialNumber_Caption).Value)
            ' attrib1 holds a date; any cell that is not a date is stored as 1/1/1901, the same
            ' placeholder date the item-balance call below passes.
            AddD("attrib1", IIf(IsDate(r.Cells(Attrib1_Caption).Value), r.Cells(Attrib1_Caption).Value, #1/1/1901#))
            AddD("attrib2", "" & r.Cells(Attrib2_Caption).Value)
            AddD("attrib3", "" & r.Cells(Attrib3_Caption).Value)
            AddD("attrib4", "" & r.Cells(Attrib4_Caption).Value)
            AddD("attrib5", "" & r.Cells(Attrib5_Caption).Value)
            ' Math.Abs drops whatever sign was typed, so only LineSign decides the stored sign of
            ' the quantity.
            AddD("qty", LineSign * Math.Abs(MyConvertToDecimal(r.Cells(Qty_Caption).Value)))
            AddD("Qty2", MyConvertToDecimal(r.Cells(Qty2_Caption).Value))
            AddD("Qty3", MyConvertToDecimal(r.Cells(Qty3_Caption).Value))
            AddD("unit_id", MyConvertToDecimal(r.Cells("QtyUnit_id").Value))
            AddD("rate_unitid", MyConvertToDecimal(r.Cells("RateUnit_id(C)").Value))
            ' The unit factors are looked up again for the item and each chosen unit at save time,
            ' rather than read from the grid.
            AddD("unit_equalto", UnitEqualTo(r.Cells("Item #").Value, r.Cells("QtyUnit_id").Value))
            AddD("rate_unitequalto", UnitEqualTo(r.Cells("Item #").Value, r.Cells("RateUnit_id(C)").Value))
            AddD("RateCurrency_Id", MyConvertToDecimal(r.Cells("CurrencyRate_id").Value))
            AddD("rate", MyConvertToDecimal(r.Cells(DiscPrice_Caption).Value))
            AddD("MaxRate", MyConvertToDecimal(r.Cells(RetailPrice_Caption).Value))
            AddD("MinRate", MyConvertToDecimal(r.Cells("Min. Rate").Value))
            AddD("cost", MyConvertToDecimal(r.Cells("Cost").Value))
            AddD("tradeoffer", MyConvertToDecimal(r.Cells("Trade Offer").Value))
            AddD("DistDiscount", MyConvertToDecimal(r.Cells("Dist. Disc.").Value))
            AddD("SoleDiscount", MyConvertToDecimal(r.Cells("Sole Disc.").Value))
            AddD("Disc_Percent", MyConvertToDecimal(r.Cells("Disc.%").Value))
            AddD("disc_value", MyConvertToDecimal(r.Cells("Disc. Value").Value))
            AddD("Disc2_Percent", MyConvertToDecimal(r.Cells("Disc2.%").Value))
            AddD("disc2_value", MyConvertToDecimal(r.Cells("Disc2. Value").Value))
            AddD("TaxMethod_Id", MyConvertToDecimal(r.Cells("TaxMethod_Id").Value))
            AddD("Tax_Percent", MyConvertToDecimal(r.Cells(Tax_Caption & " %").Value))
            AddD("Tax_Weight", MyConvertToDecimal(r.Cells(Tax_Caption & " / Weight").Value))
            AddD("Tax_Count", MyConvertToDecimal(r.Cells(Tax_Caption & " / Count").Value))
            AddD("tax_value", MyConvertToDecimal(r.Cells(Tax_Caption & " Value").Value))
            AddD("Tax2_Percent", MyConvertToDecimal(r.Cells(Tax2_Caption & " %").Value))
            AddD("tax2_value", MyConvertToDecimal(r.Cells(Tax2_Caption & " Value").Value))
            AddD("Wht1_percent", MyConvertToDecimal(r.Cells(WHT1_Caption & " %").Value))
            AddD("wht1_value", MyConvertToDecimal(r.Cells(WHT1_Caption & " Value").Value))
            AddD("Carry", MyConvertToDecimal(r.Cells(Carry_Caption).Value))
            AddD("Carry_UnitId", MyConvertToDecimal(r.Cells("Carry_UnitId").Value))
            AddD("Zakat", MyConvertToDecimal(r.Cells(Zakat_Caption).Value))
            AddD("Zakat_UnitId", MyConvertToDecimal(r.Cells("Zakat_UnitId").Value))
            AddD("DcD_id", MyConvertToDecimal(r.Cells("DC").Value))
            AddD("contract_id", MyConvertToDecimal(r.Cells("Contract_id").Value))
            ' Converts the Type text to the number that Fill_Detail reads back.
            AddD("Trans_Type", Select_TransType(r.Cells("Type").Value))
            ' Any Qty. Type other than "FOC", including an empty one, is stored as commercial.
            AddD("Qty_Type", IIf(r.Cells("Qty. Type").Value = "FOC", Common.DcdQty_Type.FOC, Common.DcdQty_Type.Commercial))
            AddD("commission_percent", MyConvertToDecimal(r.Cells("Comm.%").Value))
            AddD("commission_value", MyConvertToDecimal(r.Cells("Comm. Value").Value))
            AddD("Shipping_Charges", MyConvertToDecimal(r.Cells("Shp/Chg").Value))
            AddD("GstShipping_Percent", MyConvertToDecimal(r.Cells("GST/Shp %").Value))
            AddD("GstShipping_Value", MyConvertToDecimal(r.Cells("GST/Shp Value").Value))
            AddD("IBFT_percent", MyConvertToDecimal(r.Cells("IBFT %").Value))
            AddD("IBFT_value", MyConvertToDecimal(r.Cells("IBFT Value").Value))
            ' Size and colour columns are included only when their grid columns are shown, so the
            ' column list of the insert can vary between screens.
            If Size_Visible = 1 Then AddD("size_id", MyConvertToDecimal(r.Cells("size_id").Value))
            If color_visible = 1 Then AddD("color_id", MyConvertToDecimal(r.Cells("color_id").Value))

            ' Each line gets its own command, whose parameters are numbered from @p0 in the order
            ' of D.
            Dim ins As New MySqlCommand("", conn)
            For i As Integer = 0 To D.Count - 1
                ins.Parameters.AddWithValue("@p" & i, D(i).Value)
            Next
            ' The column list comes from D's keys and the values from its positions, so the two
            ' lists cannot fall out of step.
            ins.CommandText = "insert into saletax_d (" & String.Join(",", D.Select(Function(x) x.Key)) & ") values (" & String.Join(",", D.Select(Function(x, i) "@p" & i)) & ")"
            ins.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>The id of a list's chosen row, 0 when none is chosen.</summary>
    Private Function ComboId(ByVal Cmb As ComboBox) As Decimal
        ' SelectedValue is not numeric when nothing is chosen or the list has no bound values yet;
        ' both cases give 0.
        If IsNumeric(Cmb.SelectedValue) Then Return Cmb.SelectedValue
        Return 0
    End Function

    ''' <summary>The line types of the Type column as Fill_Detail reads Trans_Type back.</summary>
    Private Function Select_TransType(ByVal TypeText As Object) As Integer
        ' Prefixing "" makes an empty (Nothing) cell a string, so empty, "Normal" and any unknown
        ' text all give 1.
        Select Case "" & TypeText
            Case "Return"
                Return 2
            Case "Exchange"
                Return 3
            Case Else
                Return 1
        End Select
    End Function

    ''' <summary>
    ''' lock: a saved invoice is shown read-only (header and line toolbar off, Add/Edit/Delete on);
    ''' unlock: the invoice is being entered (Save/Revert on).
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any status other than "lock" or "unlock" changes nothing.
        Select Case Status
            Case "lock"
                Flp_Master.Enabled = False
                Tb_AddDeleteEditD.Visible = False
                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                Tb_Edit.Visible = True
                Tb_find.Visible = True
                Tb_Print.Visible = True
                Tb_Refresh.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                ' The navigation bar returns only when the setting asks for it.
                Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
            Case "unlock"
                Flp_Master.Enabled = True
                Tb_AddDeleteEditD.Visible = True
                Tb_Add.Visible = False
                Tb_Delete.Visible = False
                Tb_Edit.Visible = False
                Tb_find.Visible = False
                Tb_Print.Visible = False
                Tb_Refresh.Visible = False
                Tb_Revert.Visible = True
                Tb_Save.Visible = True
                Tb_Navigation.Visible = False
        End Select
    End Sub

    ''' <summary>Removes the read-only overlays (named ...ROPanel) from the header.</summary>
    Private Sub dispose_ROPanel()
        ' Disposing a control removes it from Flp_Master.Controls and invalidates the enumeration.
        ' So after each removal the scan stops and restarts until no matching control is left.
        For Each cntrl As System.Windows.Forms.Control In Flp_Master.Controls
            If InStr(cntrl.Name, "ROPanel") > 0 Then
                cntrl.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Closes a line editor left embedded in Panel1 (Add_saletaxd names it Frm_Child).</summary>
    Private Sub dispose_ChildForm()
        ' The same restart-after-dispose scan as dispose_ROPanel, here over Panel1.
        For Each cntrl As System.Windows.Forms.Control In Panel1.Controls
            If cntrl.Name = "Frm_Child" Then
                cntrl.Dispose()
                dispose_ChildForm()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The current line is loaded into the entry boxes by Tmr_GridCellEnter once the cursor rests
    ''' on it; each cell entry restarts the timer.
    ''' </summary>
    Private Sub Grd_SaleTax_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grd_SaleTax.CellEnter
        ' Turning the timer off and on restarts its interval, so moving quickly across cells
        ' produces one tick, for the cell where the cursor stops.
        Tmr_GridCellEnter.Enabled = False
        Tmr_GridCellEnter.Enabled = True
    End Sub

    ''' <summary>
    ''' Next folio: one more than the highest folio of this voucher type's invoices on the invoice
    ''' date (the folio runs per day, hence the refresh when the date changes).
    ''' </summary>
    Private Sub NextAvailableInvoiceFolio()
        ' If the combos are not bound to ids yet, the folio box keeps its value.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The folio is counted per voucher type, company, fiscal year and calendar day. If the day
        ' already has folios 1 to 4, the result is 5; if the day has no invoices, ifnull gives 0 +
        ' 1 = 1.
        Dim cmd As New MySqlCommand("select ifnull(max(Inv_Folio),0)+1 from saletax_m where vouchertype_id=@v and companies_id=@c and fiscalyear_id=@f and date(dated)=@d", conn)
        cmd.Parameters.AddWithValue("@v", Me.Tag)
        cmd.Parameters.AddWithValue("@c", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@f", Cmb_FiscalYear.SelectedValue)
        ' Only the date part is compared, so the time of day never splits the count.
        cmd.Parameters.AddWithValue("@d", Dt_SaleTax.Value.Date)
        Txt_Folio.Text = cmd.ExecuteScalar()
    End Sub

    ''' <summary>Balance in hand of the current line's item, in the entry strip.</summary>
    Private Sub showTb_ItemBalance()
        ' CurrentCellAddress.Y is -1 when no cell is current.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim Item_Id As Object = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value
        If MyConvertToDecimal(Item_Id) = 0 Then Exit Sub
        ' The balance is taken as of now for the line's item, with the screen's serial and
        ' attribute settings, and shown rounded to Decimals.
        Tb_TxtItemsBalQtyC.Text = MyConvertToCurrency_X(Common.itemBalance(0, Item_Id, CDate(Common.MySqlDateTime(Now)), "", Serialized_Inventory, SerialNumber_Caption, Attrib1_Caption, Attrib2_Caption, Attrib3_Caption, Attrib4_Caption, Attrib5_Caption, StockEntries, 1, False, #1/1/1901#), Decimals)
    End Sub

    ''' <summary>Current cost of the current line's item, per its rate unit, in the entry strip.</summary>
    Private Sub ShowTb_ItemCost()
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim r As DataGridViewRow = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y)
        If MyConvertToDecimal(r.Cells("Item #").Value) = 0 Then Exit Sub
        ' The item's details are fetched for the line's own rate unit, so UnitRateEqualTo is that
        ' unit's factor.
        Dim objitemD As iDetail = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", r.Cells("Item #").Value, "", "01/01/1901", "", "", "", "", CInt(Cmb_Company.SelectedValue), CInt(Cmb_FiscalYear.SelectedValue), r.Cells("RateUnit_id(C)").Value, 0)
        ' Cost per base unit times the factor. For example, 10 per piece with a 12-piece rate unit
        ' gives 120.
        Tb_TxtItemsCostRate.Text = objitemD.Current_Cost * objitemD.UnitRateEqualTo
    End Sub

    ''' <summary>
    ''' Shows only the serial rows of the current line's item (rows marked deleted stay hidden).
    ''' </summary>
    Private Sub Fill_Serial()
        ' With no current line the id stays 0, so only serial rows carrying item 0 are shown.
        Dim Item_Id As Decimal = 0
        If Grd_SaleTax.CurrentCellAddress.Y >= 0 Then Item_Id = MyConvertToDecimal(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value)
        For Each r As DataGridViewRow In Grd_Serial.Rows
            r.Visible = MyConvertToDecimal(r.Cells("Item #").Value) = Item_Id And r.Cells("Edit_Status").Value <> Common.Detail_EditStatus.Deleted
        Next
    End Sub

    ''' <summary>Points every table of the layout at the given database server.</summary>
    Private Sub ApplyNewServer(ByVal Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal Server As String, ByVal User As String, ByVal Password As String, ByVal Database As String)
        ' Uses the report engine's logon call, which applies the server, database and credentials
        ' to the report's tables.
        Report.SetDatabaseLogon(User, Password, Server, Database)
    End Sub

    ''' <summary>
    ''' Sets the layout's parameters from "name=value;name=value" (e.g. "id=25;PreviousBal=1500").
    ''' With Discrete each value is one discrete value, the kind these layouts take.
    ''' </summary>
    Private Sub ApplyParameters(ByVal Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal Parameters As String, ByVal Discrete As Boolean)
        ' "id=25;PreviousBal=1500" sets id to "25" and PreviousBal to "1500"; the values are
        ' passed on as text.
        For Each Pair As String In Parameters.Split(";"c)
            Dim At As Integer = Pair.IndexOf("="c)
            ' Pieces with no "=", or with a leading "=" (no name), are skipped; this includes the
            ' empty piece after a trailing ";".
            If At <= 0 Then Continue For
            ' Only the name is trimmed, and the value keeps everything after the first "=". When
            ' Discrete is False, no parameter is set.
            If Discrete Then Report.SetParameterValue(Pair.Substring(0, At).Trim, Pair.Substring(At + 1))
        Next
    End Sub

    ''' <summary>
    ''' Adds the item picked in the entry strip as a new line (quantity, units and rate of the
    ''' strip, taxes from the item), then prices it.
    ''' </summary>
    Private Sub AddbyBarcode(ByVal sender As Object)
        AddbyBarcode_Line(0, 0)
    End Sub

    ''' <summary>As AddbyBarcode, for the size and colour picked in the strip.</summary>
    Private Sub AddbyBarcodebySizeColor(ByVal sender As Object)
        AddbyBarcode_Line(ComboId(Cmb_Sizes), ComboId(Cmb_Colors))
    End Sub

    ''' <summary>
    ''' Builds one grid line from the strip and the item's stored details; used by both barcode
    ''' entry paths.
    ''' </summary>
    Private Sub AddbyBarcode_Line(ByVal Size_Id As Long, ByVal Color_Id As Long)
        ' Lines can be added only while an invoice is being added or edited, and only once an item
        ' is picked.
        If AddorEdit = "" Then Exit Sub
        If MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) = 0 Then Exit Sub
        Dim Itm As iDetail = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "", SlcMultiCombo_ItemAddbyBarcode.MyId, "", "01/01/1901", "", "", "", "", CInt(Cmb_Company.SelectedValue), CInt(Cmb_FiscalYear.SelectedValue), ComboId(Cmb_UnitRate), 0)
        ' A quantity of 0 in the strip means 1.
        Dim Qty As Decimal = IIf(MyConvertToDecimal(Tb_TxtItemsQtyC.Text) = 0, 1, MyConvertToDecimal(Tb_TxtItemsQtyC.Text))
        ' A rate of 0 in the strip falls back to the item's discounted price times the rate-unit
        ' factor. For example, 50 per piece with a 12-piece unit gives 600.
        Dim Rate As Decimal = IIf(MyConvertToDecimal(Tb_TxtItemsRateC.Text) = 0, MyConvertToDecimal(Itm.discounted_price) * MyConvertToDecimal(Itm.UnitRateEqualTo), MyConvertToDecimal(Tb_TxtItemsRateC.Text))

        Dim Row As Integer = Grd_SaleTax.Rows.Add()
        With Grd_SaleTax.Rows(Row)
            ' Marked as inserted with temp id 0, so save_saletaxd stores it like any other visible
            ' line.
            .Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
            .Cells("Temp Trans #").Value = 0
            ' An empty type in the strip gives a "Normal" line.
            .Cells("Type").Value = IIf(Tb_CmbTransType.Text = "", "Normal", Tb_CmbTransType.Text)
            .Cells("Qty. Type").Value = "Commercial"
            ' S.No. follows the grid row index; the stored seq_id is renumbered from the visible
            ' lines when the invoice is saved.
            .Cells("S.No.").Value = Row + 1
            .Cells("Group").Value = Txt_GroupTag.Text
            .Cells("From Location #").Value = LocationFromDefault_Id
            .Cells("To Location #").Value = LocationToDefault_Id
            .Cells("Item #").Value = SlcMultiCombo_ItemAddbyBarcode.MyId
            .Cells("Item Local #").Value = tb_LblItemLocalId.Text
            .Cells(Barcode_Caption).Value = Itm.barcode
            .Cells("Item / Product Name").Value = Itm.item_name
            ' In a single-line If, both statements after Then depend on the condition, so the id
            ' and its text are set together or not at all.
            If Size_Visible = 1 Then .Cells("size_id").Value = Size_Id : .Cells("Size").Value = Cmb_Sizes.Text
            If color_visible = 1 Then .Cells("color_id").Value = Color_Id : .Cells("Color").Value = Cmb_Colors.Text
            .Cells(Qty_Caption).Value = Qty
            ' The second and third quantities start at 1.
            .Cells(Qty2_Caption).Value = 1
            .Cells(Qty3_Caption).Value = 1
            .Cells("QtyUnit_id").Value = ComboId(Cmb_Units)
            .Cells(Qty_Caption & " Unit").Value = Cmb_Units.Text
            .Cells("RateUnit_id(C)").Value = ComboId(Cmb_UnitRate)
            .Cells("Rate Unit" & vbCrLf & "(C)").Value = Cmb_UnitRate.Text
            ' Rates are converted to the rate unit and formatted to Decimals before they go into
            ' the cells.
            .Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(Rate, Decimals)
            .Cells(RetailPrice_Caption).Value = MyConvertToCurrency_X(MyConvertToDecimal(Itm.retail_price) * MyConvertToDecimal(Itm.UnitRateEqualTo), Decimals)
            .Cells("Min. Rate").Value = MyConvertToCurrency_X(MyConvertToDecimal(Itm.MinSelling_price) * MyConvertToDecimal(Itm.UnitRateEqualTo), Decimals)
            .Cells("Cost").Value = MyConvertToCurrency_X(MyConvertToDecimal(Itm.Current_Cost) * MyConvertToDecimal(Itm.UnitRateEqualTo), Decimals)
            .Cells("TaxMethod_Id").Value = MyConvertToDecimal(Itm.TaxMethod_Id)
            ' A nonzero discount or tax percent typed in the strip overrides the item's default; 0
            ' keeps the item's value.
            .Cells("Disc.%").Value = MyConvertToDecimal(IIf(MyConvertToDecimal(Tb_TxtItemsDiscPercent.Text) = 0, Itm.DiscPercent, Tb_TxtItemsDiscPercent.Text))
            .Cells("Disc2.%").Value = MyConvertToDecimal(IIf(MyConvertToDecimal(Tb_TxtItemsDisc2Percent.Text) = 0, Itm.Disc2Percent, Tb_TxtItemsDisc2Percent.Text))
            .Cells(Tax_Caption & " %").Value = MyConvertToDecimal(IIf(MyConvertToDecimal(Tb_TxtItemsTaxPercent.Text) = 0, Itm.TaxPercent, Tb_TxtItemsTaxPercent.Text))
            ' The second tax and the withholding percent always come from the item.
            .Cells(Tax2_Caption & " %").Value = MyConvertToDecimal(Itm.Tax2Percent)
            .Cells(WHT1_Caption & " %").Value = MyConvertToDecimal(Itm.Wht1Percent)
            .Cells("CurrencyRate_id").Value = ComboId(Cmb_Currency)
        End With
        ' The calculators price the current line, the one just added.
        Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Row).Cells("Item / Product Name")
        Calc_Amount()
        Update_net()
        ' Resetting the strip to 0 makes the next add fall back to a quantity of 1 and the item's
        ' own price.
        Tb_TxtItemsQtyC.Text = 0
        Tb_TxtItemsRateC.Text = 0
    End Sub

    ''' <summary>
    ''' The settlement, size/colour and DC-pick dialogs of this screen stand under the later
    ''' generation's names (their designers still name them Frm_SaleTaxInvoice3_Settlement,
    ''' Frm_SaleTaxInvoiceAddEdit3_SizeColor, Frm_SaleTaxInvoiceAddEdit_Dc3); they are created by
    ''' class name, as Common.Open_Voucher creates screens.
    ''' </summary>
    Private Function New_HelperForm(ByVal ClassName As String) As Object
        ' The class is looked up by its full name in the application's namespace; a missing class
        ' gives Nothing rather than an exception.
        Dim T As Type = Type.GetType("DORNEMEX." & ClassName)
        If T Is Nothing Then
            MsgBox(ClassName & " is not available", MsgBoxStyle.Critical)
            Return Nothing
        End If
        ' Needs a constructor without parameters; callers receive an Object and must cast it to
        ' the form type.
        Return Activator.CreateInstance(T)
    End Function

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' Two open forms means the main window and this screen, so the side menu and its 230-pixel
        ' margin are restored before the last screen closes.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Close()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The left padding of 230 makes room for the side menu when it is shown and is removed
        ' when it is hidden; the button text follows the state.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim mypading As Padding
            mypading.Left = 230
            mdiMain.Padding = mypading
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            Dim mypading As Padding
            mypading.Left = 0
            mdiMain.Padding = mypading
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub
End Class
