' Builds the price and amount columns of the invoice detail grid, refreshes one item's running
' balance through a stored procedure, and decides whether the open invoice may be switched into
' edit mode. The two grid setup methods add text-box columns in a fixed sequence. Each column is
' shown only when its visibility settings equal 1, and id columns are always hidden. Edit_saletax
' checks, in order, the user's Edit right, the allowed number of edits against the invoice's
' stored edited count, and the back-date window, and only then unlocks the record.
' ItemBalanceUpdate reads the fiscal year and company selected on the form and does nothing when
' per-transaction balance updating is off.
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds the rate-side columns in call order, so moving a call changes the column sequence. Most
    ''' columns also need RateColumnVisible = 1, so turning rates off hides them together. The Cost
    ''' column depends only on CostColumn_visible.
    ''' </summary>
    Private Sub SetupDetailGrid_R(ByVal Grd As DataGridView)
        ' This id column is always hidden and carries the currency rate id next to the visible
        ' currency column.
        CreateTextBoxCol(Grd, "CurrencyRate_id", False, 0)
        ' IIf(condition, True, False) gives the same value as the condition. For example,
        ' RateColumnVisible = 1 with Currency_Visible = 0 gives False, which hides the column.
        CreateTextBoxCol(Grd, "Curr.", IIf(RateColumnVisible = 1 And Currency_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, RetailPrice_Caption, IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1, True, False), 0)
        'modification: Min. Rate not required to be displayed
        CreateTextBoxCol(Grd, "Min. Rate", IIf(RateColumnVisible = 1 And MinRate_Visible = 1, False, False), 0)
        ' The Saving column uses the same condition as the retail price column, so the two are
        ' shown or hidden together.
        CreateTextBoxCol(Grd, "Saving" & vbCrLf & "(C)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPrice_Caption, IIf(RateColumnVisible = 1, True, False), 0)
        ' This hidden column holds the unit id for the visible Rate Unit column that follows it.
        CreateTextBoxCol(Grd, "RateUnit_id(C)", False, 0)
        CreateTextBoxCol(Grd, "Rate Unit" & vbCrLf & "(C)", IIf(Unit_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Disc. On " & vbCrLf & DiscPrice_Caption, IIf(RateColumnVisible = 1 And DiscOnRate_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "DiscRateUnit_id", False, 0)
        ' This unit column needs all three settings, so it can be hidden even while the
        ' discount-on-rate column beside it is shown.
        CreateTextBoxCol(Grd, "Unit Disc. On " & vbCrLf & DiscPrice_Caption, IIf(Unit_Visible = 1 And RateColumnVisible = 1 And DiscOnRate_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Cost", IIf(CostColumn_visible = 1, True, False), 0)
    End Sub

    ''' <summary>
    ''' Adds the discount, tax, withholding, value-addition, commission, shipping, IBFT and zakat
    ''' columns after the rate columns. TaxMethod_Id, AmountMin and AmountMax are always hidden.
    ''' </summary>
    Private Sub SetupDetailGrid_A(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "TaxMethod_Id", False, 0)
        CreateTextBoxCol(Grd, "AmountMin", False, 0)
        CreateTextBoxCol(Grd, "AmountMax", False, 0)

        CreateTextBoxCol(Grd, "Add Qty / Deduct Value", IIf(FOC_Active = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Trade Offer", IIf(TO_Active = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Dist. Disc.", IIf(distdisc_Active = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Sole Disc.", IIf(soledisc_Active = 1 And RateColumnVisible = 1, True, False), 0)

        CreateTextBoxCol(Grd, "Disc.%", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Disc. Value", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Disc2.%", IIf(RateColumnVisible = 1 And Discount2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Disc2. Value", IIf(RateColumnVisible = 1 And Discount2_Visible = 1, True, False), 0)
        ' Each tax percentage column uses the same condition as its value column, so the pair is
        ' shown or hidden together.
        CreateTextBoxCol(Grd, Tax_Caption & " %", IIf(TaxColumnVisible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Tax_Caption & " / Weight", IIf(TaxPerWeight_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Tax_Caption & " / Count", IIf(TaxPerCount_Visible = 1 And RateColumnVisible = 1, True, False), 0)

        CreateTextBoxCol(Grd, Tax_Caption & " Value", IIf(TaxColumnVisible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Tax2_Caption & " %", IIf(Tax2_visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Tax2_Caption & " Value", IIf(Tax2_visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, WHT1_Caption & " %", IIf(WHT1_visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, WHT1_Caption & " Value", IIf(WHT1_visible = 1 And RateColumnVisible = 1, True, False), 0)

        ' Rate/Pc, Cost Amount and the commission, shipping, IBFT and zakat columns do not depend
        ' on RateColumnVisible. They stay visible even when rates are hidden.
        CreateTextBoxCol(Grd, "Rate/Pc", IIf(RatePerPiece_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Amount" & vbCrLf & "(Forex)", IIf(RateColumnVisible = 1 And Currency_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Cost Amount", IIf(CostColumn_visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Amount", IIf(RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Transportation_Caption, IIf(transporter_visible = 1, True, False), 0)

        CreateTextBoxCol(Grd, Carry_Caption, IIf(Carry_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Carry_Caption & " Unit", IIf(Unit_Visible = 1 And Carry_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Carry_UnitId", False, 0)

        CreateTextBoxCol(Grd, "Value Added", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)

        CreateTextBoxCol(Grd, DiscPrice_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        ' The per-pack and per-piece versions also need Packing_Enabled or PackingLoose_Enabled,
        ' so either one can be hidden while the base value-addition columns are shown.
        CreateTextBoxCol(Grd, DiscPricePerPack_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And Packing_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPricePerPiece_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And PackingLoose_Enabled = 1, True, False), 0)

        CreateTextBoxCol(Grd, "Amount after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)

        CreateTextBoxCol(Grd, "Comm.%", IIf(Commission_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Comm. Value", IIf(Commission_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Total after Comm.", IIf(TotalAfterCommission_Visible = 1, True, False), 0)

        CreateTextBoxCol(Grd, "Shp/Chg", IIf(Shippingcharges_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "GST/Shp %", IIf(ShippingGST_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "GST/Shp Value", IIf(ShippingGST_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Total After GST/Shp.", IIf(TotalAfterShippingGST_Visible = 1, True, False), 0)

        CreateTextBoxCol(Grd, "IBFT %", IIf(IBFT_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "IBFT Value", IIf(IBFT_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Total after IBFT.", IIf(TotalAfterIBFT_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Zakat_Caption, IIf(Zakat_Visible = 1, True, False), 0)
        ' Unlike the Carry unit column, the Zakat unit column depends only on Zakat_Visible and
        ' ignores Unit_Visible.
        CreateTextBoxCol(Grd, Zakat_Caption & " Unit", IIf(Zakat_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Zakat_UnitId", False, 0)
    End Sub
    ''' <summary>
    ''' Runs proc_ItemPerpetualAVCO on the shared connection for one item within the selected fiscal
    ''' year and company. The call is synchronous, and any database error passes to the caller.
    ''' </summary>
    Private Sub ItemBalanceUpdate(ByVal item_id As Long)
        If UpdateBalanceAtEveryTransaction = 0 Then
            Exit Sub
        End If
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("proc_ItemPerpetualAVCO", conn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("v_itemId", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = item_id
        ' SelectedValue is passed as it is, so the procedure receives whatever value the combo
        ' currently holds.
        cmd.Parameters.Add("v_FiscalYearId", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = Cmb_FiscalYear.SelectedValue
        cmd.Parameters.Add("v_CompanyId", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = Cmb_Company.SelectedValue
        cmd.ExecuteNonQuery()
    End Sub
    Private Sub Edit_saletax()
        ' With no invoice loaded, or no fiscal year or company selected, the method exits without
        ' any message.
        If Txt_Id.Text = "" Then Exit Sub
        If Cmb_FiscalYear.SelectedIndex = -1 Or Cmb_Company.SelectedIndex = -1 Then Exit Sub
        ' A row comes back only if the user named in the login form's Txt_Id holds the Edit access
        ' type for the voucher type stored in Me.Tag. No row means the edit is refused.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
                                & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                                & "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") " _
                                & "AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) " _
                                & "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The log entry is written after the Edit right passes but before the edit-count and
        ' back-date checks, so a logged edit can still be refused.
        Log(Me.Tag, "EDIT", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

        ' The same ds variable is reused for the allowed number of edits.
        ds = MyDataSet("SELECT value FROM rights_detail " _
                                & "INNER JOIN vouchertype ON rights_detail.module_id = vouchertype.vouchertype_id " _
                                & "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") " _
                                & "AND (rights_detail.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) " _
                                & "AND (rights_detail.accesstype_id = (select accesstype_id from access_types where accesstype_name='No.of edits allowed'))", "rights_detail")

        ' With no allowed-edits row, editing is refused outright. A row whose value is 0 or less
        ' skips the count check, so edits are then unlimited.
        If ds.Tables(0).Rows.Count > 0 Then
            Dim ds1 As DataSet = MyDataSet("select edited from saletax_m where saletaxm_id='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Txt_Id.Text) & "'", "saletax_m")
            If ds1.Tables(0).Rows.Count > 0 And ds.Tables(0).Rows(0).Item("value") > 0 Then
                ' A stored edited count equal to or above the allowed value blocks
                ' the edit. With 3 allowed, an edited count of 3 is refused and 2 is allowed.
                If ds1.Tables(0).Rows(0).Item(0) >= ds.Tables(0).Rows(0).Item(0) Then
                    MsgBox("Dont have enough rights to edit more times", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Dont have enough rights to edit", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' This check applies only when BackDateEntry_Allowed = 1. With 5 days allowed, an invoice
        ' dated 7 days ago gives 7 > 5 and is refused, while one dated 5 days ago passes.
        If DateDiff(DateInterval.Day, Dt_SaleTax.Value, Now()) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The panel is disposed and the record unlocked only after every check has passed, so a
        ' refused edit leaves the record as it was.
        dispose_ROPanel()
        SetRecordStatus("unlock")

        ' Marks the form as editing and puts the cursor in the reference field.
        AddorEdit = "Edit"
        Txt_Ref.Focus()


    End Sub
    
End Class
