' Runs bulk actions on every row of the subscription results grid whose "Selected" cell is
' checked: deleting those subscription lines with their due dates, and rewriting their ending
' dates. The ending-date and extend actions each show a floating panel over the list tab and
' disable the result-actions toolbar. The toolbar stays disabled until the matching cancel handler
' hides the panel. The ending-date OK handler first checks the user's Edit right on the voucher
' type held in Me.Tag and logs the action. It then applies one of three date rules per selected
' row and calls a stored procedure for each row with the customer's account and the fiscal year
' chosen in Cmb_FiscalYear. On success it closes the panel through the cancel handler.
Partial Public Class Frm_Subscription
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every grid row by index and, for each checked row, removes the subscription line and
    ''' its due dates by that row's subscriptiond_id through ExecuteQuery.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click
        Dim index As Integer
        Dim checked As Boolean
        For index = 0 To Grd_Results.RowCount - 1
            ' The cell value is implicitly converted to Boolean, so the "Selected" column must
            ' hold a checkbox-style true/false value.
            checked = Grd_Results.Rows(index).Cells("Selected").Value
            If checked = True Then
                ExecuteQuery("delete from subscription_d where subscriptiond_id=" & Grd_Results.Rows(index).Cells("subscriptiond_id").Value)
                ' Due dates are removed by the same subscriptiond_id, so only the due dates of the
                ' deleted line go, not the customer's other lines.
                ExecuteQuery("delete from subscription_duedates where subscriptiond_id=" & Grd_Results.Rows(index).Cells("subscriptiond_id").Value)
            End If
        Next
        ' Shown after the loop whether or not any row was checked.
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Acts only while the panel is hidden, so a second click does not reset values the user has
    ''' already typed.
    ''' </summary>
    Private Sub Tb_ActionUpdateEndingDateSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionUpdateEndingDateSelected.Click
        If Panel_UpdateEndingDate.Visible = False Then
            Panel_UpdateEndingDate.Parent = Tab_List
            ' Places the panel directly above the toolbar, its bottom edge on the toolbar's top,
            ' and indents it by the delete button's width.
            Panel_UpdateEndingDate.Top = tb_ResultActions.Top - Panel_UpdateEndingDate.Height
            Panel_UpdateEndingDate.Left = Tb_ActionDeleteSelected.Width
            Panel_UpdateEndingDate.Visible = True
            Panel_UpdateEndingDate.BringToFront()
            ' Resets the inputs on every opening: fixed-date option chosen, today's date, and zero
            ' years for both "plus" options.
            Rb_FixedDate.Checked = True
            Dt_UpdateEndingDateFixed.Value = Today
            Txt_StartingDatePlusYear.Text = 0
            Txt_EndingDatePlusYear.Text = 0
            ' With the toolbar disabled, no other bulk action or the extend panel can start while
            ' this panel is open.
            tb_ResultActions.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the panel and re-enables the toolbar; the OK handler calls this too to close the panel
    ''' after a successful update.
    ''' </summary>
    Private Sub Tb_UpdateEndingDateCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_UpdateEndingDateCancel.Click
        If Panel_UpdateEndingDate.Visible = True Then
            Panel_UpdateEndingDate.Visible = False
            tb_ResultActions.Enabled = True
        End If
    End Sub

    Private Sub Tb_UpdateEndingDateOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_UpdateEndingDateOk.Click
        ' Returns right_id for the Edit access type, for the user named on the login form, on the
        ' module whose id equals the voucher type id in Me.Tag.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=" & _
       Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) )" & _
       " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' With no matching row ExecuteScalar returns Nothing, which converts to 0, and ifnull
        ' turns a null right_id into 0. Both cases therefore fall into the denial branch.
        Dim result As Integer = cmd.ExecuteScalar


        If result = 0 Then
            ' On denial nothing is logged or changed, and the panel stays open.
            MsgBox("Dont have enough rights", vbCritical)
        Else
            ' Written once per OK click, before any row is touched.
            Log(Me.Tag, "UpdateEndingDate", "")

            ' The radio buttons choose how the new ending date is computed. If none is checked, no
            ' row changes, yet the success message still appears.
            If Rb_FixedDate.Checked = True Then
                Dim ObjStartDate, ObjEndDate
                ' The fiscal year's start and end are read once per click and shared by every row.
                ' They are passed only to the stored procedure, not used as the new ending date.
                Dim cmdStartDate As New MySql.Data.MySqlClient.MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
                ObjStartDate = cmdStartDate.ExecuteScalar
                Dim cmdEndDate As New MySql.Data.MySqlClient.MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
                ObjEndDate = cmdEndDate.ExecuteScalar

                Dim index As Integer
                Dim checked As Boolean
                For index = 0 To Grd_Results.RowCount - 1
                    checked = Grd_Results.Rows(index).Cells("Selected").Value
                    If checked = True Then
                        ' Every checked row gets the same ending date from the picker, turned into
                        ' a quoted SQL literal by MySqlDateTime.
                        Dim cmIncSubEndingDate As New MySql.Data.MySqlClient.MySqlCommand("update subscription_d set Subscription_EndingDate='" + MySqlDateTime(Dt_UpdateEndingDateFixed.Value) + "' where subscriptiond_id=" & Grd_Results.Rows(index).Cells("subscriptiond_id").Value, conn)
                        cmIncSubEndingDate.ExecuteNonQuery()


                        ' Due dates are cleared for the whole customer, not just this line. A
                        ' customer with several checked lines is therefore cleared and processed
                        ' again for each line.
                        Dim cmd6 As New MySql.Data.MySqlClient.MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(Grd_Results.Rows(index).Cells("customer_id").Value), conn)
                        cmd6.ExecuteNonQuery()


                        ' Built here but executed only when the procedure's first parameter is
                        ' filled.
                        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Grd_Results.Rows(index).Cells("customer_id").Value), conn)
                        Dim cmd5 As New MySql.Data.MySqlClient.MySqlCommand("proc_AccSubscriptionTransCoa", conn)

                        cmd5.CommandType = CommandType.StoredProcedure

                        Dim _v_coa_id As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_coa_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
                        ' The customer's customer_coaid goes through MyConvertToDecimal and is
                        ' then bound as an Int64 parameter.
                        _v_coa_id.Value = MyConvertToDecimal(cmd4.ExecuteScalar)
                        Dim _v_from_date As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_from_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                        _v_from_date.Value = MySqlDateTime(ObjStartDate)
                        Dim _v_to_date As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_to_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                        _v_to_date.Value = MySqlDateTime(ObjEndDate)
                        ' For each row the steps run in a fixed order: the ending date is written,
                        ' the customer's due dates are deleted, then this procedure runs.
                        cmd5.ExecuteNonQuery()


                    End If

                Next
            ElseIf Rb_StartingDatePlus.Checked = True Then
                Dim ObjStartDate, ObjEndDate
                Dim cmdStartDate As New MySql.Data.MySqlClient.MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
                ObjStartDate = cmdStartDate.ExecuteScalar
                Dim cmdEndDate As New MySql.Data.MySqlClient.MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
                ObjEndDate = cmdEndDate.ExecuteScalar

                Dim index As Integer
                Dim checked As Boolean
                For index = 0 To Grd_Results.RowCount - 1
                    checked = Grd_Results.Rows(index).Cells("Selected").Value
                    If checked = True Then
                        ' New ending date is the starting date plus N years, minus one day. With a
                        ' start of 1 March and N = 1 this gives the last day of February a year
                        ' later. With N = 0 it gives the day before the start.
                        Dim cmIncSubEndingDate As New MySql.Data.MySqlClient.MySqlCommand("update subscription_d set Subscription_EndingDate=ADDDATE(ADDDATE(Subscription_StartingDate,INTERVAL " & MyConvertToDecimal(Txt_StartingDatePlusYear.Text) & " year),interval -1 DAY) where subscriptiond_id=" & Grd_Results.Rows(index).Cells("subscriptiond_id").Value, conn)
                        cmIncSubEndingDate.ExecuteNonQuery()


                        ' Same per-customer clearing as in the fixed-date branch.
                        Dim cmd6 As New MySql.Data.MySqlClient.MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(Grd_Results.Rows(index).Cells("customer_id").Value), conn)
                        cmd6.ExecuteNonQuery()


                        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Grd_Results.Rows(index).Cells("customer_id").Value), conn)
                        Dim cmd5 As New MySql.Data.MySqlClient.MySqlCommand("proc_AccSubscriptionTransCoa", conn)

                        cmd5.CommandType = CommandType.StoredProcedure

                        Dim _v_coa_id As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_coa_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
                        _v_coa_id.Value = MyConvertToDecimal(cmd4.ExecuteScalar)
                        Dim _v_from_date As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_from_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                        _v_from_date.Value = MySqlDateTime(ObjStartDate)
                        Dim _v_to_date As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_to_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                        _v_to_date.Value = MySqlDateTime(ObjEndDate)
                        ' Same procedure call and order as the fixed-date branch, with the same
                        ' fiscal year bounds.
                        cmd5.ExecuteNonQuery()

                    End If

                Next
            ElseIf Rb_EndingDatePlus.Checked = True Then
                Dim ObjStartDate, ObjEndDate
                Dim cmdStartDate As New MySql.Data.MySqlClient.MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
                ObjStartDate = cmdStartDate.ExecuteScalar
                Dim cmdEndDate As New MySql.Data.MySqlClient.MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
                ObjEndDate = cmdEndDate.ExecuteScalar

                Dim index As Integer
                Dim checked As Boolean
                For index = 0 To Grd_Results.RowCount - 1
                    checked = Grd_Results.Rows(index).Cells("Selected").Value
                    If checked = True Then
                        ' Adds N years to each row's current ending date, so clicking twice adds
                        ' the years twice. MySQL maps 29 February onto 28 February when the target
                        ' year is not a leap year.
                        Dim cmIncSubEndingDate As New MySql.Data.MySqlClient.MySqlCommand("update subscription_d set Subscription_EndingDate=ADDDATE(Subscription_EndingDate,INTERVAL " & MyConvertToDecimal(Txt_EndingDatePlusYear.Text) & " year) where subscriptiond_id=" & Grd_Results.Rows(index).Cells("subscriptiond_id").Value, conn)
                        cmIncSubEndingDate.ExecuteNonQuery()


                        ' Same per-customer clearing as the other branches.
                        Dim cmd6 As New MySql.Data.MySqlClient.MySqlCommand("delete from subscription_duedates where customer_id=" & MyConvertToDecimal(Grd_Results.Rows(index).Cells("customer_id").Value), conn)
                        cmd6.ExecuteNonQuery()


                        Dim cmd4 As New MySql.Data.MySqlClient.MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(Grd_Results.Rows(index).Cells("customer_id").Value), conn)
                        Dim cmd5 As New MySql.Data.MySqlClient.MySqlCommand("proc_AccSubscriptionTransCoa", conn)

                        cmd5.CommandType = CommandType.StoredProcedure

                        Dim _v_coa_id As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_coa_id", MySql.Data.MySqlClient.MySqlDbType.Int64)
                        _v_coa_id.Value = MyConvertToDecimal(cmd4.ExecuteScalar)
                        Dim _v_from_date As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_from_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                        _v_from_date.Value = MySqlDateTime(ObjStartDate)
                        Dim _v_to_date As MySql.Data.MySqlClient.MySqlParameter = cmd5.Parameters.Add("v_to_Dated", MySql.Data.MySqlClient.MySqlDbType.DateTime)
                        _v_to_date.Value = MySqlDateTime(ObjEndDate)
                        ' Same procedure call as the other branches, once per checked row.
                        cmd5.ExecuteNonQuery()

                    End If

                Next

            End If
            ' Reached after any branch, or when no option is checked.
            MessageBox.Show("Updated successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reuses the cancel handler to hide the panel and re-enable the toolbar, passing the
            ' OK button as sender.
            Tb_UpdateEndingDateCancel_Click(Tb_UpdateEndingDateOk, e)

        End If

    End Sub

    ''' <summary>
    ''' Follows the same show-once pattern as the ending-date panel. It resets the fixed-date
    ''' option, today's date and the years field, then disables the toolbar.
    ''' </summary>
    Private Sub Tb_ActionExtendSubscriptionSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionExtendSubscriptionSelected.Click
        If Panel_ExtendSubscription.Visible = False Then

            Panel_ExtendSubscription.Parent = Tab_List
            ' Uses the same placement as the ending-date panel, just above the toolbar and
            ' indented by the delete button's width.
            Panel_ExtendSubscription.Top = tb_ResultActions.Top - Panel_ExtendSubscription.Height
            Panel_ExtendSubscription.Left = Tb_ActionDeleteSelected.Width
            Panel_ExtendSubscription.Visible = True
            Panel_ExtendSubscription.BringToFront()
            Rb_FixedDateExtendSubcription.Checked = True
            Dt_ExtendSubscriptionFixed.Value = Today
            Txt_EndingDatePlusYearExtendSubscription.Text = 0
            tb_ResultActions.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Hides the extend panel and re-enables the toolbar. It does nothing when the panel is already
    ''' hidden.
    ''' </summary>
    Private Sub Tb_ExtendSubscriptionCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ExtendSubscriptionCancel.Click
        If Panel_ExtendSubscription.Visible = True Then
            Panel_ExtendSubscription.Visible = False
            tb_ResultActions.Enabled = True
        End If
    End Sub

End Class
