' Handles three jobs for the sale tax invoice form: saving where each user drags the party aging
' panel, rebuilding a per-user aging table from the ledger, and running the touch-screen order
' modes (dine-in, delivery, take-away). Dragging relies on shared state: dragging, beginX and
' beginY must be set before MouseMove will move the panel. Aging runs a stored procedure for each
' customer account, copies its rows into tmp_accledger_aging, then spreads each account's advances
' over its open items. When direct save is enabled and the invoice already has an id, most touch
' edits write straight to saletax_m, and discount or tendered-cash edits also rebuild financial
' and stock entries.
Imports MySql.Data.MySqlClient
Imports System.Data
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' e.X and e.Y are relative to the control, so adding their offset from the grab point keeps
    ''' that point under the cursor. Example: panel at X=100, beginX=10 and e.X=25 give a new X of
    ''' 115.
    ''' </summary>
    Private Sub Panel_PartyAging_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_PartyAging.MouseMove, Lbl_PartyAging.MouseMove
        If dragging Then
            Panel_PartyAging.Location = New Point(Panel_PartyAging.Location.X + e.X - beginX, Panel_PartyAging.Location.Y + e.Y - beginY)
            Refresh()
        End If
    End Sub
    ''' <summary>
    ''' On release, the position is stored as object 10 for this voucher type (Me.Tag) and user. It
    ''' updates the row if one exists and inserts one otherwise, so this check keeps a single row
    ''' per user, voucher type and object.
    ''' </summary>
    Private Sub Panel_PartyAging_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel_PartyAging.MouseUp, Lbl_PartyAging.MouseUp
        dragging = False
        Panel_PartyAging.BringToFront()
        ' The user id is looked up by a subquery on the escaped login name, and the same subquery
        ' is repeated in the update and insert.
        Dim ds As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=10 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Top=" & Panel_PartyAging.Top & ",`Left`=" & Panel_PartyAging.Left & " where object_id=10 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",10," & Panel_PartyAging.Top & "," & Panel_PartyAging.Left & ") ")
        End If
    End Sub
    ''' <summary>
    ''' Clears this user's aging rows, reloads each customer account's ledger, and then for each
    ''' account marks positive open items as settled against the account's advances, earliest due
    ''' date first.
    ''' </summary>
    Private Sub Update_Aging()
        Dim t0 As Object = Now
        Me.Cursor = Cursors.WaitCursor
        ' When the selected customer's id converts to 0, no customer filter is added, so every
        ' customer of the party voucher type in the chosen fiscal year and company is processed.
        Dim ds As DataSet = MyDataSet("select customer_coaid,customer_name from customers where vouchertype_id=" & Party_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & IIf(MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0, "", " and customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId)), "customers")

        Dim cmd As MySqlCommand = Nothing
        cmd = New MySqlCommand("proc_accLedger_Multicurrency_SingleAcc_v4", conn)
        cmd.CommandType = CommandType.StoredProcedure
        ' One command object serves every account, and only v_coa_id changes inside the loop. All
        ' other parameter values are set once here.
        Dim coa_ID As MySqlParameter = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
        ' The ledger procedure runs once for each matching customer's account, set in the loop below.
        Dim dtTo As MySqlParameter = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        ' The range runs from 1901 up to now, so the ledger covers the account's whole history.
        ' Non-detailed output is requested, and the procedure writes its rows to a temp table.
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
        ' A timeout of 0 lets the procedure run without a time limit.
        cmd.CommandTimeout = 0
        ' The user's old aging rows are removed first so that repeated runs do not stack duplicate
        ' ledger rows.
        ExecuteQuery("delete from tmp_accledger_aging where user_id=" & CurrentUser_Id & "")
        Dim c As Integer
        For c = 0 To ds.Tables(0).Rows.Count - 1
            coa_ID.Value = ds.Tables(0).Rows(c).Item(0)
            cmd.ExecuteNonQuery()
            ' Lets the UI repaint between accounts; other form events can also run during the
            ' loop.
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
        For a = 0 To ds.Tables(0).Rows.Count - 1
            Dim Advances As Decimal = 0
            ' Settled_Amount is reset because the copied rows carry the value from the procedure,
            ' and this loop recomputes it from zero.
            ExecuteQuery("update tmp_accledger_aging set Settled_Amount=0 where coa_id=" & ds.Tables(0).Rows(a).Item(0) & " and user_id=" & CurrentUser_Id)

            ' Advances is the total of the account's negative open amounts taken as a positive
            ' number. ifnull makes it 0 when there are none.
            Dim ds_netadvance_balance As DataSet = MyDataSet("select ifnull(sum(abs(open_amount)),0) from tmp_accledger_aging where coa_id=" & ds.Tables(0).Rows(a).Item(0) & " and open_Amount<0" & " and user_id=" & CurrentUser_Id, "tmp_accledger_aging")
            If ds_netadvance_balance.Tables(0).Rows.Count > 0 Then
                Advances = ds_netadvance_balance.Tables(0).Rows(0).Item(0)
            End If

            ' Only positive open items are settled, ordered by due date and then by date, so the
            ' oldest due items absorb advances first.
            Dim ds_exact_aging As DataSet = MyDataSet("select * from tmp_accledger_aging where coa_id=" & ds.Tables(0).Rows(a).Item(0) & " and open_amount>0 " & " and user_id=" & CurrentUser_Id & " order by due_date,dated ", "tmp_accledger_aging")
            Dim n As Integer
            For n = 0 To ds_exact_aging.Tables(0).Rows.Count - 1
                If Advances > 0 Then
                    ' Each item is settled for the smaller of its open amount and the remaining
                    ' advances. Example: with advances of 150 and items of 100 and 80, the first
                    ' is settled for 100 and the second for 50.
                    ExecuteQuery("update tmp_accledger_aging set Settled_Amount=" & IIf(ds_exact_aging.Tables(0).Rows(n).Item("open_amount") <= Advances, ds_exact_aging.Tables(0).Rows(n).Item("open_amount"), Advances) & " where id=" & ds_exact_aging.Tables(0).Rows(n).Item("id"))
                    ' The full open amount is subtracted, so Advances can go negative (50 - 80 =
                    ' -30). The next item then hits Exit For and stays unsettled.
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
    ''' Overwrites Display_Id with ref_no on every invoice of this voucher type, fiscal year and
    ''' company at once, without asking for confirmation.
    ''' </summary>
    Private Sub Cmd_ConvertRefToDocNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ConvertRefToDocNo.Click
        ExecuteQuery("update saletax_m set  Display_Id= ref_no where VoucherType_Id=" & Me.Tag & " and fiscalyear_id= " & Cmb_FiscalYear.SelectedValue & " and companies_id= " & Cmb_Company.SelectedValue & "")
    End Sub

    ''' <summary>
    ''' Dine-in shows the table picker and hides the party and delivery panels. The customer list
    ''' comes from the party voucher type, and it is ordered by name only when the letterhead filter
    ''' applies.
    ''' </summary>
    Private Sub Rb_DineIn_CheckedChanged(sender As Object, e As EventArgs) Handles Rb_DineIn.CheckedChanged
        Tlp_Table.Visible = True
        Tlp_PartyName_Touch.Visible = False
        Tlp_DeliveryDetail.Visible = False

        FillComboBox(Cmb_Customer_Touch, "customers", "customers.customer_id", "customers.customer_name", "WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(CustomersLetterheadLink_Enabled = 0, "", " and customers.letterhead_id=" & Cmb_LetterHead.SelectedValue & " order by customers.customer_name"), "")

        ' CheckedChanged also fires when a button is cleared, so the Checked test stops the button
        ' being cleared from writing its type. The id must be above 0, meaning the invoice is
        ' already saved.
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 And Rb_DineIn.Checked = True Then
            ExecuteQuery("update saletax_m set TouchTransType_Id=1 where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Delivery fills the list from the delivery-person voucher type, shows the delivery details,
    ''' and stores transaction type 2.
    ''' </summary>
    Private Sub Rb_Delivery_CheckedChanged(sender As Object, e As EventArgs) Handles Rb_Delivery.CheckedChanged
        Tlp_PartyName_Touch.Visible = True
        Tlp_DeliveryDetail.Visible = True
        Tlp_Table.Visible = False
        Lbl_PartyName_Touch.Text = "Delivery Person"

        FillComboBox(Cmb_Customer_Touch, "customers", "customers.customer_id", "customers.customer_name", "WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.vouchertype_id in (" & DeliveryPerson_VoucherTypeId & ") " & IIf(CustomersLetterheadLink_Enabled = 0, "", " and customers.letterhead_id=" & Cmb_LetterHead.SelectedValue & " order by customers.customer_name"), "")

        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 And Rb_Delivery.Checked = True Then
            ExecuteQuery("update saletax_m set TouchTransType_Id=2 where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Take-away uses the party voucher type, labels the party as the cash counter, and stores
    ''' transaction type 3.
    ''' </summary>
    Private Sub Rb_TakeAway_CheckedChanged(sender As Object, e As EventArgs) Handles Rb_TakeAway.CheckedChanged
        Tlp_PartyName_Touch.Visible = True
        Tlp_DeliveryDetail.Visible = False
        Tlp_Table.Visible = False
        Lbl_PartyName_Touch.Text = "Cash Counter"

        FillComboBox(Cmb_Customer_Touch, "customers", "customers.customer_id", "customers.customer_name", "WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(CustomersLetterheadLink_Enabled = 0, "", " and customers.letterhead_id=" & Cmb_LetterHead.SelectedValue & " order by customers.customer_name"), "")

        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 And Rb_TakeAway.Checked = True Then
            ExecuteQuery("update saletax_m set TouchTransType_Id=3 where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Nothing is saved unless Cmb_Table has a numeric selected value. The same guard appears in
    ''' the address and contact-number handlers.
    ''' </summary>
    Private Sub Txt_TouchDeliveryName_TextChanged(sender As Object, e As EventArgs) Handles Txt_TouchDeliveryName.TextChanged
        If Not IsNumeric(Cmb_Table.SelectedValue) Then
            Exit Sub
        End If
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set customer_name='" & MySqlHelper.EscapeString(Txt_TouchDeliveryName.Text) & "' where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    Private Sub Txt_TouchDeliveryAddress_TextChanged(sender As Object, e As EventArgs) Handles Txt_TouchDeliveryAddress.TextChanged
        If Not IsNumeric(Cmb_Table.SelectedValue) Then
            Exit Sub
        End If
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set customer_Address='" & MySqlHelper.EscapeString(Txt_TouchDeliveryAddress.Text) & "' where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Empty handler, so typed keys are not filtered.
    ''' </summary>
    Private Sub Txt_TouchDeliveryContNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_TouchDeliveryContNo.KeyPress

    End Sub

    ''' <summary>
    ''' The number is saved first, and then earlier invoices with the same number fill in the name
    ''' and address. Setting those text boxes fires their own handlers, which save the values to
    ''' this invoice.
    ''' </summary>
    Private Sub Txt_TouchDeliveryContNo_TextChanged(sender As Object, e As EventArgs) Handles Txt_TouchDeliveryContNo.TextChanged
        If Not IsNumeric(Cmb_Table.SelectedValue) Then
            Exit Sub
        End If
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set customer_cellno='" & MySqlHelper.EscapeString(Txt_TouchDeliveryContNo.Text) & "' where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))

            ' The match can include the current invoice, because its number was just written. The
            ' first row returned is used, and the query sets no order.
            Dim ds_Cust As DataSet = MyDataSet("select customer_name,customer_Address,customer_cellno from saletax_m where customer_cellno='" & MySqlHelper.EscapeString(Txt_TouchDeliveryContNo.Text) & "' and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag & "", "saletax_m")
            If ds_Cust.Tables(0).Rows.Count > 0 Then
                Txt_TouchDeliveryName.Text = ds_Cust.Tables(0).Rows(0).Item(0)
                Txt_TouchDeliveryAddress.Text = ds_Cust.Tables(0).Rows(0).Item(1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The touch date is written immediately in MySQL datetime form.
    ''' </summary>
    Private Sub Dt_SaleTax_Touch_ValueChanged(sender As Object, e As EventArgs) Handles Dt_SaleTax_Touch.ValueChanged
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set dated='" & MySqlDateTime(Dt_SaleTax_Touch.Value) & "' where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Totals are recalculated on every keystroke. Saving and rebuilding entries is skipped while
    ''' Touch_Fill_MasterDetail is True, and the master row is saved before discounts are
    ''' rationalized and the financial (4) and stock (2) entries are rebuilt.
    ''' </summary>
    Private Sub Txt_TouchSpecialDiscount_TextChanged(sender As Object, e As EventArgs) Handles Txt_TouchSpecialDiscount.TextChanged
        Update_net_Touch()
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 And Touch_Fill_MasterDetail = False Then
            save_touch_masterdata()

            Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then
                update_financials(4, MyConvertToDecimal(Txt_Id.Text))
            End If
            If StockEntries = 1 Then
                update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cash_adjusted is the part of the tendered cash kept against the bill. Example: with a total
    ''' of 500, tendering 300 gives 300, and tendering 700 with 200 change gives 500. When
    ''' QtyPositve is 0, both cash values are stored negated.
    ''' </summary>
    Private Sub Txt_TouchAmountTendered_TextChanged(sender As Object, e As EventArgs) Handles Txt_TouchAmountTendered.TextChanged
        Update_net_Touch()
        If SaveDirect_Enabled = 1 And IsNumeric(MyConvertToDecimal(Txt_TouchAmountTendered.Text)) And MyConvertToDecimal(Txt_Id.Text) > 0 And Touch_Fill_MasterDetail = False Then
            Dim Cash_adjusted As Decimal = 0
            ' Empty or non-numeric text converts to 0, which clears the adjusted cash.
            If MyConvertToDecimal(Txt_TouchAmountTendered.Text) = 0 Then
                Cash_adjusted = 0
            Else
                If MyConvertToDecimal(Txt_TouchAmountTendered.Text) <= MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                    Cash_adjusted = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text))
                ElseIf MyConvertToDecimal(Txt_TouchAmountTendered.Text) > MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) Then
                    Cash_adjusted = IIf(QtyPositve = 0, 0 - (MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text)), MyConvertToDecimal(Txt_TouchAmountTendered.Text) - MyConvertToDecimal(Txt_TouchChangeReturn.Text))
                End If
            End If

            ' The tendered amount takes the same sign as Cash_adjusted before both are stored. The
            ' financial and stock entries are then rebuilt from the updated row.
            ExecuteQuery("update saletax_m set  cash_tendered=" & IIf(QtyPositve = 0, 0 - MyConvertToDecimal(Txt_TouchAmountTendered.Text), MyConvertToDecimal(Txt_TouchAmountTendered.Text)) & ",cash_adjusted=" & Cash_adjusted & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
            If FinancialEntries = 1 Then
                update_financials(4, MyConvertToDecimal(Txt_Id.Text))
            End If
            If StockEntries = 1 Then
                update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
            End If
        End If
    End Sub
End Class
