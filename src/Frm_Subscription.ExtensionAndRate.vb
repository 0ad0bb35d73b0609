' Handles two bulk actions on the subscription list: extending selected subscription lines and
' changing their rate. Each confirm handler first checks that the current user has Edit access to
' the voucher type held in the form's Tag, logs the action, then walks the grid rows ticked in the
' Selected column. For each ticked row it writes the subscription_d change, deletes that
' customer's subscription_duedates rows, and calls proc_AccSubscriptionTransCoa for the customer's
' account over the fiscal year picked in Cmb_FiscalYear. The rate panel has its own open and
' cancel handlers, which toggle tb_ResultActions so no other action can start while the panel is
' open. Every statement runs on the shared connection conn, which must already be open.
Imports MySql.Data.Common
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Math

Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    Private Sub Tb_ExtendSubscriptionOk_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ExtendSubscriptionOk.Click

        ' Rights check: ifnull turns a null right_id into 0. When no rights row matches,
        ' ExecuteScalar returns Nothing and CInt(Nothing) is also 0, so both cases end in the
        ' refusal below.
        Dim cmd_edit As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
                                         & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        ' Me.Tag supplies the voucher type id for this form, and the same value is passed to Log.
        cmd_edit.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_edit.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' The check exits before Log, so refused attempts leave no log entry.
        If CInt(cmd_edit.ExecuteScalar) = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        ' The log entry is written before any change, so it is recorded even when no row is ticked
        ' or no option button is checked.
        Log(Me.Tag, "ExtendSubscription", "")
        '1. Loop in gridview for same customer
        '2. OPTION 1: dont rebill the same period, qty, rate, disc, tax. go from ending date+1 to ending date+1 year
        '3. OPTION 2: dont rebill same period, qty,rate,disc,tax, go from ending date+1 to Date
        '4. delete Subscription_DueDates for the customer

        If Rb_FixedDateExtendSubcription.Checked Then
            '3. OPTION 2: dont rebill same period, qty,rate,disc,tax, go from ending date+1 to Date
            Dim cmd_cur As MySqlCommand
            ' The fiscal year bounds are read once, before the loop, and reused in every procedure
            ' call below.
            Dim from_date, to_date As Object
            cmd_cur = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            from_date = cmd_cur.ExecuteScalar
            cmd_cur = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            to_date = cmd_cur.ExecuteScalar

            ' A customer with several ticked rows has its due dates deleted and the procedure run
            ' once for each of those rows.
            For i As Integer = 0 To Me.Grd_Results.RowCount - 1
                If Me.Grd_Results.Rows(i).Cells("Selected").Value Then


                    ' Copies the selected line into a new subscription_d row. The new start is the
                    ' old ending date plus one day and the new end is the date picked in
                    ' Dt_ExtendSubscriptionFixed. Qty, rate, discounts, taxes and seq_Id carry
                    ' over unchanged, and the source row is left as it was.
                    Dim cmd As New MySqlCommand("insert into subscription_d (subscriptionm_id,subscribable_id,Subscription_StartingDate,Subscription_EndingDate,qty,SubscriptionBillingMethod_Detail,rate,disc_percent,disc_value,tax_percent,tax_value,seq_Id) " _
                                                & "select subscriptionm_id,subscribable_id,adddate(Subscription_EndingDate,interval 1 Day),'" & MySqlDateTime(Me.Dt_ExtendSubscriptionFixed.Value) & "',qty,SubscriptionBillingMethod_Detail,rate,disc_percent,disc_value,tax_percent,tax_value,seq_Id " _
                                                & "from subscription_d where subscriptiond_id=@subscriptiond_id", conn)
                    ' subscriptiond_id comes from the grid row and picks the single source row for
                    ' the copy.
                    cmd.Parameters.AddWithValue("@subscriptiond_id", Me.Grd_Results.Rows(i).Cells("subscriptiond_id").Value)
                    cmd.ExecuteNonQuery()

                    ' Deletes every due-date row of the customer, not only those of the line just
                    ' extended.
                    cmd = New MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd.ExecuteNonQuery()

                    ' Looks up the customer's account id, which becomes v_coa_id. This command is
                    ' only executed when that parameter is filled in below.
                    Dim cmd_cus_coa As New MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd = New MySqlCommand("proc_AccSubscriptionTransCoa", conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    Dim param_coa_id As MySqlParameter = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
                    ' The account id goes through MyConvertToDecimal before it is set on the Int64
                    ' parameter.
                    param_coa_id.Value = MyConvertToDecimal(cmd_cus_coa.ExecuteScalar)
                    Dim param_from As MySqlParameter = cmd.Parameters.Add("v_from_Dated", MySqlDbType.DateTime)
                    ' Both bounds come from the chosen fiscal year, not from the new subscription
                    ' period, and both pass through MySqlDateTime.
                    param_from.Value = MySqlDateTime(from_date)
                    Dim param_to As MySqlParameter = cmd.Parameters.Add("v_to_Dated", MySqlDbType.DateTime)
                    param_to.Value = MySqlDateTime(to_date)
                    cmd.ExecuteNonQuery()
                End If
            Next
        ElseIf Rb_EndingDatePlusExtendSubscription.Checked Then
            '2. OPTION 1: dont rebill the same period, qty, rate, disc, tax. go from ending date+1 to ending date+1 year
            Dim cmd_cur As MySqlCommand
            ' Same fiscal year lookup as in the fixed-date branch.
            Dim from_date, to_date As Object
            cmd_cur = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            from_date = cmd_cur.ExecuteScalar
            cmd_cur = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            to_date = cmd_cur.ExecuteScalar

            For i As Integer = 0 To Me.Grd_Results.RowCount - 1
                If Me.Grd_Results.Rows(i).Cells("Selected").Value Then
                    ' The new end is the old ending date plus N years, where N is the number typed
                    ' in Txt_EndingDatePlusYearExtendSubscription. For example, with N = 2 and an
                    ' old end E, the copied line runs from the day after E to two years after E.
                    Dim cmd As New MySqlCommand("insert into subscription_d (subscriptionm_id,subscribable_id,Subscription_StartingDate,Subscription_EndingDate,qty,SubscriptionBillingMethod_Detail,rate,disc_percent,disc_value,tax_percent,tax_value,seq_Id) " _
                                                & "select subscriptionm_id,subscribable_id,adddate(Subscription_EndingDate,interval 1 Day), adddate(Subscription_EndingDate,interval " & MyConvertToDecimal(Me.Txt_EndingDatePlusYearExtendSubscription.Text) & " year), qty,SubscriptionBillingMethod_Detail,rate,disc_percent,disc_value,tax_percent,tax_value,seq_Id " _
                                                & "from subscription_d where subscriptiond_id=@subscriptiond_id", conn)
                    ' Parameters and follow-up steps match the fixed-date branch.
                    cmd.Parameters.AddWithValue("@subscriptiond_id", Me.Grd_Results.Rows(i).Cells("subscriptiond_id").Value)
                    cmd.ExecuteNonQuery()

                    ' Clears all of the customer's due dates, as in the other branch.
                    cmd = New MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd.ExecuteNonQuery()

                    Dim cmd_cus_coa As New MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd = New MySqlCommand("proc_AccSubscriptionTransCoa", conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    Dim param_coa_id As MySqlParameter = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
                    ' Executes the account lookup and stores the converted id.
                    param_coa_id.Value = MyConvertToDecimal(cmd_cus_coa.ExecuteScalar)
                    Dim param_from As MySqlParameter = cmd.Parameters.Add("v_from_Dated", MySqlDbType.DateTime)
                    param_from.Value = MySqlDateTime(from_date)
                    Dim param_to As MySqlParameter = cmd.Parameters.Add("v_to_Dated", MySqlDbType.DateTime)
                    param_to.Value = MySqlDateTime(to_date)
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If

        ' This message appears even when neither option button is checked or no row was ticked,
        ' because neither case is tested.
        MessageBox.Show("Updated successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Hands off to Tb_ExtendSubscriptionCancel_Click, passing the OK button as sender.
        Tb_ExtendSubscriptionCancel_Click(Tb_ExtendSubscriptionOk, e)
    End Sub

    ''' <summary>
    ''' Opens the rate panel. The visibility guard stops a second click from resetting values the
    ''' user has already typed.
    ''' </summary>
    Private Sub Tb_ActionUpdateRateSelected_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ActionUpdateRateSelected.Click
        If Me.Panel_UpdateRate.Visible Then
            Exit Sub
        Else
            ' Reparents the panel to Tab_List so it sits on the list tab, then places its bottom
            ' edge on the top of tb_ResultActions and its left edge one Tb_ActionDeleteSelected
            ' width in.
            Me.Panel_UpdateRate.Parent = Me.Tab_List
            Me.Panel_UpdateRate.Top = Me.tb_ResultActions.Top - Me.Panel_UpdateRate.Height
            Me.Panel_UpdateRate.Left = Me.Tb_ActionDeleteSelected.Width
            Me.Panel_UpdateRate.Visible = True
            Me.Panel_UpdateRate.BringToFront()
            ' Resets the panel to the fixed-rate option with both text boxes cleared.
            Me.Rb_FixedRate_UpdateRate.Checked = True
            Me.Txt_FixedRate_UpdateRate.Text = ""
            Me.Txt_PreviousRatePlus_UpdateRate.Text = ""
            ' Disables the action toolbar until Cmd_UpdateRateCancel_Click enables it again.
            Me.tb_ResultActions.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the panel and re-enables the toolbar. When the panel is already hidden, it does
    ''' nothing.
    ''' </summary>
    Private Sub Cmd_UpdateRateCancel_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_UpdateRateCancel.Click
        If Me.Panel_UpdateRate.Visible Then
            Me.Panel_UpdateRate.Visible = False
            Me.tb_ResultActions.Enabled = True
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Applies the new rate to every ticked line, using the same rights check, logging and
    ''' per-customer follow-up as the extension handler.
    ''' </summary>
    Private Sub Cmd_UpdateRateOK_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_UpdateRateOK.Click

        Dim cmd_edit As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
                                         & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd_edit.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_edit.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd_edit.ExecuteScalar) = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Log(Me.Tag, "UpdateRate", "")

        ' Fixed-rate option: each ticked line gets exactly the typed rate. For example, typing 150
        ' sets the rate to 150 whatever it was before.
        If Me.Rb_FixedRate_UpdateRate.Checked Then
            Dim cmd_cur As MySqlCommand
            ' Fiscal year bounds for the procedure calls, read once before the loop.
            Dim from_date, to_date As Object
            cmd_cur = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            from_date = cmd_cur.ExecuteScalar
            cmd_cur = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            to_date = cmd_cur.ExecuteScalar

            For i As Integer = 0 To Me.Grd_Results.RowCount - 1
                If Me.Grd_Results.Rows(i).Cells("Selected").Value Then

                    Dim cmd As New MySqlCommand("update subscription_d set rate=" & MyConvertToDecimal(Me.Txt_FixedRate_UpdateRate.Text) _
                                                & " where subscriptiond_id=@subscriptiond_id", conn)
                    cmd.Parameters.AddWithValue("@subscriptiond_id", Me.Grd_Results.Rows(i).Cells("subscriptiond_id").Value)
                    cmd.ExecuteNonQuery()

                    ' Deletes all due dates for the customer whose line was repriced.
                    cmd = New MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd.ExecuteNonQuery()

                    ' The customer's account id feeds v_coa_id in the procedure call.
                    Dim cmd_cus_coa As New MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd = New MySqlCommand("proc_AccSubscriptionTransCoa", conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    Dim param_coa_id As MySqlParameter = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
                    param_coa_id.Value = MyConvertToDecimal(cmd_cus_coa.ExecuteScalar)
                    Dim param_from As MySqlParameter = cmd.Parameters.Add("v_from_Dated", MySqlDbType.DateTime)
                    param_from.Value = MySqlDateTime(from_date)
                    Dim param_to As MySqlParameter = cmd.Parameters.Add("v_to_Dated", MySqlDbType.DateTime)
                    param_to.Value = MySqlDateTime(to_date)
                    ' The procedure runs per ticked row, over the chosen fiscal year.
                    cmd.ExecuteNonQuery()
                End If
            Next
        ElseIf Me.Rb_PreviousRatePlus_UpdateRate.Checked Then
            Dim cmd_cur As MySqlCommand
            ' Same fiscal year lookup as in the fixed-rate branch.
            Dim from_date, to_date As Object
            cmd_cur = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            from_date = cmd_cur.ExecuteScalar
            cmd_cur = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd_cur.Parameters.AddWithValue("@fiscalyear_id", Me.Cmb_FiscalYear.SelectedValue)
            to_date = cmd_cur.ExecuteScalar

            For i As Integer = 0 To Me.Grd_Results.RowCount - 1
                If Me.Grd_Results.Rows(i).Cells("Selected").Value Then

                    ' The increment is added on the server from each row's own rate. For example,
                    ' a line at 100 with 15 typed becomes 115, while a line at 80 becomes 95.
                    Dim cmd As New MySqlCommand("update subscription_d set rate=rate+" & MyConvertToDecimal(Me.Txt_PreviousRatePlus_UpdateRate.Text) _
                                                & " where subscriptiond_id=@subscriptiond_id", conn)
                    cmd.Parameters.AddWithValue("@subscriptiond_id", Me.Grd_Results.Rows(i).Cells("subscriptiond_id").Value)
                    cmd.ExecuteNonQuery()

                    ' Clears the customer's due dates, as in the fixed-rate branch.
                    cmd = New MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd.ExecuteNonQuery()

                    Dim cmd_cus_coa As New MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Me.Grd_Results.Rows(i).Cells("customer_id").Value), conn)
                    cmd = New MySqlCommand("proc_AccSubscriptionTransCoa", conn)
                    cmd.CommandType = CommandType.StoredProcedure
                    Dim param_coa_id As MySqlParameter = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int64)
                    ' Executes the account lookup and sets the converted id.
                    param_coa_id.Value = MyConvertToDecimal(cmd_cus_coa.ExecuteScalar)
                    Dim param_from As MySqlParameter = cmd.Parameters.Add("v_from_Dated", MySqlDbType.DateTime)
                    param_from.Value = MySqlDateTime(from_date)
                    Dim param_to As MySqlParameter = cmd.Parameters.Add("v_to_Dated", MySqlDbType.DateTime)
                    param_to.Value = MySqlDateTime(to_date)
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If
        ' This message is shown even when no row was ticked.
        MessageBox.Show("Updated successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Reuses the cancel handler to hide the panel and re-enable tb_ResultActions.
        Cmd_UpdateRateCancel_Click(Cmd_UpdateRateOK, e)
    End Sub

End Class
