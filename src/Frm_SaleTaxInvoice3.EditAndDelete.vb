' Builds optional columns for a sale tax invoice detail grid and handles editing and deleting a
' saved invoice against a MySQL database. Edit_saletax checks the user's Edit right, edit-count
' limit and back-date window, then unlocks the form and sets AddorEdit to "Edit". Delete_saletax
' checks the Delete right and back-date window, then refuses if other documents or settlements
' reference the invoice. Only after the user confirms does it remove ledger, stock, master,
' settlement, detail and picture rows. It then refreshes item balances through ItemBalanceUpdate
' and flags users for a stock update. Both use the current invoice in Txt_Id, the form's Tag as
' voucher type, and the selected company and fiscal year.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice3
    Inherits Form

    ''' <summary>
    ''' Adds the rate-related columns in a fixed order. Each is shown only when RateColumnVisible is
    ''' 1 and its own flag is 1, except Cost, which follows CostColumn_visible alone. The id columns
    ''' are always hidden and carry keys beside their visible captions.
    ''' </summary>
    Private Sub SetupDetailGrid_R(ByVal Grd As DataGridView)
        Call CreateTextBoxCol(Grd, "CurrencyRate_id", False, 0)
        Call CreateTextBoxCol(Grd, "Curr.", IIf(RateColumnVisible = 1 And Currency_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, RetailPrice_Caption, IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Min. Rate", IIf(RateColumnVisible = 1 And MinRate_Visible = 1, False, False), 0)
        Call CreateTextBoxCol(Grd, "Saving" & vbCrLf & "(C)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, DiscPrice_Caption, IIf(RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "RateUnit_id(C)", False, 0)
        Call CreateTextBoxCol(Grd, "Rate Unit" & vbCrLf & "(C)", IIf(Unit_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Cost", IIf(CostColumn_visible = 1, True, False), 0)
    End Sub

    ''' <summary>
    ''' Adds the discount, tax, amount, freight, commission, shipping, IBFT and Zakat columns after
    ''' the rate columns. Price and tax columns need RateColumnVisible = 1 as well as their own
    ''' flag. Rate/Pc, Cost Amount, Transport, Carry, Commission, shipping, IBFT and Zakat depend
    ''' only on their own flags, so they stay visible when rates are hidden.
    ''' </summary>
    Private Sub SetupDetailGrid_A(ByVal Grd As DataGridView)
        ' Hidden columns holding per-line tax method and amount bounds; they are never displayed.
        Call CreateTextBoxCol(Grd, "TaxMethod_Id", False, 0)
        Call CreateTextBoxCol(Grd, "AmountMin", False, 0)
        Call CreateTextBoxCol(Grd, "AmountMax", False, 0)

        Call CreateTextBoxCol(Grd, "Add Qty / Deduct Value", IIf(FOC_Active = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Trade Offer", IIf(TO_Active = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Dist. Disc.", IIf(distdisc_Active = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Sole Disc.", IIf(soledisc_Active = 1 And RateColumnVisible = 1, True, False), 0)

        Call CreateTextBoxCol(Grd, "Disc.%", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Disc. Value", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Disc2.%", IIf(RateColumnVisible = 1 And Discount2_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Disc2. Value", IIf(RateColumnVisible = 1 And Discount2_Visible = 1, True, False), 0)

        Call CreateTextBoxCol(Grd, Tax_Caption & " %", IIf(TaxColumnVisible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Tax_Caption & " / Weight", IIf(TaxPerWeight_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Tax_Caption & " / Count", IIf(TaxPerCount_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Tax_Caption & " Value", IIf(TaxColumnVisible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Tax2_Caption & " %", IIf(Tax2_visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Tax2_Caption & " Value", IIf(Tax2_visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, WHT1_Caption & " %", IIf(WHT1_visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, WHT1_Caption & " Value", IIf(WHT1_visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Rate/Pc", IIf(RatePerPiece_Visible = 1, True, False), 0)

        ' The forex amount appears when rates are visible and either a second quantity or a
        ' currency is in use; either flag alone is enough.
        Call CreateTextBoxCol(Grd, "Amount" & vbCrLf & "(Forex)", IIf(RateColumnVisible = 1 And (Qty2_Visible = 1 Or Currency_Visible = 1), True, False), 0)
        Call CreateTextBoxCol(Grd, "Cost Amount", IIf(CostColumn_visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Amount", IIf(RateColumnVisible = 1, True, False), 0)

        Call CreateTextBoxCol(Grd, "Transport", IIf(transporter_visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Carry_Caption, IIf(Carry_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Carry_Caption & " Unit", IIf(Carry_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Carry_UnitId", False, 0)

        Call CreateTextBoxCol(Grd, "Value Added", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, DiscPrice_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        ' The per-pack and per-piece columns also need packing or loose packing enabled, so a
        ' value-addition setup without packing shows only the plain price and amount versions.
        Call CreateTextBoxCol(Grd, DiscPricePerPack_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And Packing_Enabled = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, DiscPricePerPiece_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And PackingLoose_Enabled = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Amount after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)

        Call CreateTextBoxCol(Grd, "Comm.%", IIf(Commission_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Comm. Value", IIf(Commission_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Total after Comm.", IIf(TotalAfterCommission_Visible = 1, True, False), 0)

        Call CreateTextBoxCol(Grd, "Shp/Chg", IIf(Shippingcharges_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "GST/Shp %", IIf(ShippingGST_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "GST/Shp Value", IIf(ShippingGST_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Total After GST/Shp.", IIf(TotalAfterShippingGST_Visible = 1, True, False), 0)

        Call CreateTextBoxCol(Grd, "IBFT %", IIf(IBFT_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "IBFT Value", IIf(IBFT_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Total after IBFT.", IIf(TotalAfterIBFT_Visible = 1, True, False), 0)

        Call CreateTextBoxCol(Grd, Zakat_Caption, IIf(Zakat_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, Zakat_Caption & " Unit", IIf(Zakat_Visible = 1, True, False), 0)
        Call CreateTextBoxCol(Grd, "Zakat_UnitId", False, 0)
    End Sub

    ''' <summary>
    ''' Calls the proc_ItemPerpetualAVCO stored procedure for one item, scoped to the company and
    ''' fiscal year selected on the form. The combos must have a selection for the parameters to
    ''' carry values. It does nothing when UpdateBalanceAtEveryTransaction is 0.
    ''' </summary>
    Private Sub ItemBalanceUpdate(ByVal item_id As Long)
        If UpdateBalanceAtEveryTransaction = 0 Then Exit Sub
        Dim cmd As MySqlCommand
        Dim pram As Object
        cmd = New MySqlCommand("proc_ItemPerpetualAVCO", conn)
        cmd.CommandType = CommandType.StoredProcedure
        pram = cmd.Parameters.Add("v_itemId", MySqlDbType.Int64)
        pram.Value = item_id
        pram = cmd.Parameters.Add("v_FiscalYearId", MySqlDbType.Int64)
        pram.Value = Cmb_FiscalYear.SelectedValue
        pram = cmd.Parameters.Add("v_CompanyId", MySqlDbType.Int64)
        pram.Value = Cmb_Company.SelectedValue
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Edit_saletax()
        ' Looks up an Edit right for this voucher type and the logged-in user; no matching row
        ' means the user cannot edit at all.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The log entry is written before the remaining checks, so it is recorded even when a
        ' later check ends the edit.
        Call Log(Tag, "EDIT", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")
        If Cmb_FiscalYear.SelectedIndex = -1 Or Cmb_Company.SelectedIndex = -1 Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        ' Loads the user's per-voucher edit limit. If the user has no such row, the edit is
        ' refused outright at the Else branch below.
        ds = MyDataSet("SELECT value FROM rights_detail INNER JOIN vouchertype ON rights_detail.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights_detail.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights_detail.accesstype_id = (select accesstype_id from access_types where accesstype_name='No.of edits allowed'))", "rights_detail")
        If ds.Tables(0).Rows.Count > 0 Then
            Dim ds2 As DataSet = MyDataSet("select edited from saletax_m where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text), "saletax_m")
            ' A "No.of edits allowed" value of 0 means unlimited edits. Otherwise the edit is
            ' refused once the stored edited count reaches the limit. With a limit of 3, an invoice
            ' edited 3 times is refused and one edited 2 times is allowed.
            If ds2.Tables(0).Rows.Count > 0 And ds.Tables(0).Rows(0)("value") > 0 Then
                If ds2.Tables(0).Rows(0)(0) >= ds.Tables(0).Rows(0)(0) Then
                    MsgBox("Dont have enough rights to edit more times", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Dont have enough rights to edit", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' DateDiff counts whole days from the invoice date to today. With 7 days allowed, an
        ' invoice dated 8 days ago is refused and one dated 7 days ago passes. The check applies
        ' only when BackDateEntry_Allowed is 1.
        If (DateDiff(DateInterval.Day, Dt_SaleTax.Value, Today)) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Switching to edit mode: the read-only panel is removed and the record unlocked.
        ' AddorEdit = "Edit" tells the save path to update rather than insert.
        dispose_ROPanel()
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Txt_Ref.Focus()
    End Sub

    Private Sub Delete_saletax()
        ' Same rights lookup as Edit_saletax, but for the Delete access type.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Call Log(Tag, "DELETE RECORD", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")
        If Txt_Id.Text = "" Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        If (DateDiff(DateInterval.Day, Dt_SaleTax.Value, Today)) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Operations on back-dated entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim row As Integer
        Dim dx As DataSet
        ' Skipped when either bill-of-materials delete flag is on, because those vouchers are
        ' removed with the invoice further down.
        If BoM_Voucher_Delete = 0 And BoM2_Voucher_Delete = 0 Then
            ' For each grid line, searches for any sale tax detail whose DcD_id equals this line's
            ' "Trans #". The first match shows the referencing voucher type and display id and
            ' aborts the delete.
            For row = 0 To Grd_SaleTax.Rows.Count - 1
                dx = MyDataSet("SELECT * FROM saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id WHERE DcD_id=" & Grd_SaleTax.Rows(row).Cells("Trans #").Value, "saletax_m")
                Dim i As Integer = 0
                While i <= dx.Tables(0).Rows.Count - 1
                    MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found at " & vbCrLf & dx.Tables(0).Rows(0).Item("vouchertype_name") & " - " & dx.Tables(0).Rows(0).Item("display_id"), MsgBoxStyle.Information)
                    Exit Sub
                End While
            Next
        End If

        ' Counts settlement rows pointing back at this invoice, keyed by voucher type (Tag) and
        ' master id. Any count above zero blocks deletion. The next query does the same for
        ' voucher settlements.
        dx = MyDataSet("SELECT ifnull(count(SaleTaxMsettlement_id),0) FROM saletax_m_settlement WHERE Against_VoucherTypeId=" & Tag & " and Against_mId=" & MyConvertToDecimal(Txt_Id.Text), "saletax_m_settlement")
        If dx.Tables(0).Rows(0).Item(0) > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If

        dx = MyDataSet("SELECT ifnull(count(vouchersettlement_id),0) FROM vouchers_d_settlement WHERE Against_VoucherTypeId=" & Tag & " and Against_mId=" & MyConvertToDecimal(Txt_Id.Text), "vouchers_d_settlement")
        If dx.Tables(0).Rows(0).Item(0) > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If


        ' Every check has passed by this point, so nothing is changed until the user answers Yes.
        Dim iResult As Integer = MessageBox.Show("Are you Sure ?", "DORNEMEX Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If iResult <> DialogResult.Yes Then Exit Sub

        ' floor(EntryType_id) = 4 removes every financial entry whose type is 4 or a fraction of
        ' 4, e.g. 4.1 and 4.5. Stock entries are matched only on the exact type 2.
        If FinancialEntries = 1 Then ExecuteQuery("DELETE FROM " & Common.FinancialsTable_Name & "  WHERE (m_id = " & MyConvertToDecimal(Txt_Id.Text) & ") AND floor(EntryType_id)=4")
        If StockEntries = 1 Then ExecuteQuery("DELETE FROM " & Common.StocksTable_Name & "  WHERE (m_id = " & MyConvertToDecimal(Txt_Id.Text) & ") AND EntryType_id=2")

        Dim stm As String
        ' The master, settlement and detail rows are deleted with parameterised commands keyed on
        ' the raw Txt_Id text. Picture rows are deleted with the id converted by
        ' MyConvertToDecimal.
        stm = "delete from saletax_m where saletaxm_id=@saletaxm_id"
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand(stm)
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@saletaxm_id", Txt_Id.Text)
        cmd.ExecuteNonQuery()

        stm = "delete from saletax_m_settlement where saletaxm_id=@saletaxm_id"
        cmd = New MySqlCommand(stm)
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@saletaxm_id", Txt_Id.Text)
        cmd.ExecuteNonQuery()

        stm = "delete from saletax_d where saletaxm_id=@saletaxm_id"
        cmd = New MySqlCommand(stm)
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("@saletaxm_id", Txt_Id.Text)
        cmd.ExecuteNonQuery()

        Call ExecuteQuery("delete from saletaxm_pic where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))

        ' Removes the linked bill-of-materials vouchers. These are the vouchers the reference
        ' check above skipped.
        If BoM_Voucher_Delete = 1 Then Call delete_BoM()
        If BoM2_Voucher_Delete = 1 Then Call delete_BoM2()

        ' Runs after the invoice rows are gone, using the items still listed in the grid, so each
        ' item's balance is refreshed without the deleted invoice.
        If UpdateBalanceAtEveryTransaction = 1 Then
            For row = 0 To Grd_SaleTax.Rows.Count - 1
                Call ItemBalanceUpdate(Grd_SaleTax.Rows(row).Cells("Item #").Value)
            Next
        End If

        ' Passes the id of the delivery voucher this invoice was made against to
        ' Update_ValueAdditionRationalized. MyConvertToDecimal's result is narrowed to Integer
        ' here.
        If AgainstVoucherType_Visible = 1 Then
            Dim Delivery_Id As Integer = MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId)
            Call Update_ValueAdditionRationalized(Delivery_Id)
        End If

        MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' After the refresh, RowPosition is clamped into the list. With 5 rows left and
        ' RowPosition 7, it becomes 4. With no rows left, it ends at -1, because the upper clamp
        ' runs after the lower one.
        If AutoRefreshAfterDataManipulation = 1 Then
            Call Tb_Refresh_Click(Me, New EventArgs)
            If RowPosition < 0 Then RowPosition = 0
            If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
            Fill_All(0, RowPosition, 0, 0)
        End If
        ' Marks every user of the same company and fiscal year as needing a stock update. This
        ' runs whether or not the form auto-refreshes.
        Call ExecuteQuery("update users set NeedUpdate_Stock=1 where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
    End Sub
End Class
