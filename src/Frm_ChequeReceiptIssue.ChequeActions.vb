' Backs the cheque list tab of the cheque receipt / issue form: filter lookups, rights checks,
' selection helpers and the actions on ticked result lines. Every action that writes first calls
' HasRight and then works on the ids from SelectedLines. The status actions all go through
' SetStatus, one update per line, followed by one log entry. Deposit / encash and issue to another
' account take two steps: a button opens Panel_Forward and records the mode in Forward_Actiontype,
' then Tb_ForwardOK_Click reads that mode back to pick the status.
Imports MySql.Data.MySqlClient

' Cheque receipt / issue: lookups the start calls for, and the actions on the ticked cheques of
' the list (cleared, bank deposit / encash, issue to another account, back to not cleared, open,
' delete); the clearing statuses are the rows of its ChequeStatus_VoucherTypeId list by name, as
' its void action finds 'Void / Cancelled'.
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The letterhead filter is refilled each time its list opens, so it always reflects the
    ''' current letterheads table.
    ''' </summary>
    Private Sub Cmb_LetterHeadFind_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHeadFind.DropDown
        FillComboBox(Cmb_LetterHeadFind, "letterheads", "letterheads.letterhead_id", "letterheads.letterhead_name", "", "-All-")
    End Sub

    ' The banks cheques are paid from: the books of the book voucher type, else all accounts.
    Private Sub fill_PaidFromBooksFind()
        ' Both branches limit the list to the fiscal year and company picked on the form.
        If Book_VoucherTypeId > 0 Then
            FillComboBox(Cmb_PaidFromBanksFind, "books", "books.coa_id", "books.books_name", " where vouchertype_id=" & Book_VoucherTypeId & " and fiscalyear_id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " and companies_id=" & MyConvertToDecimal(Cmb_Company.SelectedValue), "-All-")
        Else
            FillComboBox(Cmb_PaidFromBanksFind, "coa", "coa.coa_id", "coa.coa_name", " where ispostable=1 and fiscalyear_id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue) & " and companies_id=" & MyConvertToDecimal(Cmb_Company.SelectedValue), "-All-")
        End If
        ' After filling, the last item is selected.
        If Cmb_PaidFromBanksFind.Items.Count > 0 Then Cmb_PaidFromBanksFind.SelectedIndex = Cmb_PaidFromBanksFind.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Checks whether the user in the login box holds the given access type on the voucher type in
    ''' Me.Tag. When no rights row matches, ExecuteScalar returns Nothing, and CInt turns that into
    ''' 0, so the user is refused and the message is shown.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype", AccessType)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the ChequeReceiveIssueD_id of each ticked grid row. A Selected cell holding DBNull
    ''' or Nothing counts as unticked. Rows whose id converts to 0 or less are left out, so the list
    ''' can be empty even when rows are ticked.
    ''' </summary>
    Private Function SelectedLines() As List(Of Long)
        Dim Ids As New List(Of Long)
        For i As Integer = 0 To Grd_Results.RowCount - 1
            If CBool(IIf(IsDBNull(Grd_Results.Rows(i).Cells("Selected").Value) OrElse Grd_Results.Rows(i).Cells("Selected").Value Is Nothing, False, Grd_Results.Rows(i).Cells("Selected").Value)) Then
                If MyConvertToDecimal(Grd_Results.Rows(i).Cells("ChequeReceiveIssueD_id").Value) > 0 Then Ids.Add(MyConvertToDecimal(Grd_Results.Rows(i).Cells("ChequeReceiveIssueD_id").Value))
            End If
        Next
        Return Ids
    End Function

    ' Sets the ticked cheques to the named status, with the clearing account and date.
    Private Sub SetStatus(ByVal StatusName As String, ByVal Coa_Id As Object, ByVal Dated As Date, ByVal Done As String)
        ' The callers show no prompt for an empty selection of their own, so this check is the
        ' only notice the user gets.
        Dim Ids As List(Of Long) = SelectedLines()
        If Ids.Count = 0 Then
            MsgBox("Nothing selected")
            Exit Sub
        End If
        For Each Id As Long In Ids
            ' The status id is looked up by name in the ChequeStatus_VoucherTypeId list for the
            ' form's fiscal year and company; limit 1 takes the first match. When Coa_Id is
            ' Nothing, the SQL uses the row's own ChqBankCoa_Id column as the clearing account;
            ' any other value, including 0, is written through @coa.
            Dim cmd As New MySqlCommand("update chequereceiveissue_d set ClearingStatus_Id=(select customertype_id from customer_type where vouchertype_id=@list and customertype_name=@status and fiscalyear_id=@fiscalyear_id and company_id=@company_id limit 1), " &
                                        "Clearing_CoaId=" & IIf(Coa_Id Is Nothing, "ChqBankCoa_Id", "@coa") & ", Clearing_Dated=@dated where ChequeReceiveIssueD_id=@id", conn)
            cmd.Parameters.AddWithValue("@list", ChequeStatus_VoucherTypeId)
            cmd.Parameters.AddWithValue("@status", StatusName)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
            cmd.Parameters.AddWithValue("@coa", MyConvertToDecimal(Coa_Id))
            cmd.Parameters.AddWithValue("@dated", Dated)
            cmd.Parameters.AddWithValue("@id", Id)
            cmd.ExecuteNonQuery()
        Next
        ' One log entry covers the whole batch, e.g. ids 5 and 9 are logged as "5,9".
        Log(Me.Tag, UCase(StatusName), String.Join(",", Ids))
        MessageBox.Show(Done, "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ' Issued cheques: cleared from the bank they were drawn on.
    Private Sub TbActionCleared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbActionCleared.Click
        If Not HasRight("Edit") Then Exit Sub
        If MsgBox("Do you want to mark the selected cheques as [Cleared] ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' Nothing as the account means each cheque is cleared against its own bank account, dated
        ' today.
        SetStatus("Cleared", Nothing, Today, "Transaction(s) set to [Cleared] status")
    End Sub

    Private Sub Tb_ActionRevertToNotCleared_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionRevertToNotCleared.Click
        If Not HasRight("Edit") Then Exit Sub
        If MsgBox("Do you want to revert the selected cheques to [Not Cleared] status ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' Reverting passes 0 rather than Nothing, so the clearing account is set to 0 and the date
        ' to 1901-01-01 instead of keeping the bank account.
        SetStatus("Not Yet Cleared", 0, CDate("1901-01-01"), "Revert back to [Not Cleared] successfully")
    End Sub

    ' Bank deposit / encash (3) and issue to another account (2) ask for the account and the date.
    Private Sub Tb_ActionIssueToAnotherAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionIssueToAnotherAccount.Click, Tb_ActionBankDepositEncash.Click
        ' The mode is kept in Forward_Actiontype until OK is pressed: 3 for the deposit / encash
        ' button, 2 for issue to another account.
        Forward_Actiontype = IIf(sender Is Tb_ActionBankDepositEncash, 3, 2)
        Panel_Forward.Visible = True
        Panel_Forward.BringToFront()
        ' The account and date are reset on every opening, so a previous choice is never reused.
        SlcMultiCombo_ForwardToAnotherAccount.MyId = ""
        SlcMultiCombo_ForwardToAnotherAccount.MyText = ""
        Dt_ForwardIssuetoAnotherAccount.Value = Today
        ' The grid stays disabled while the panel is open, so the ticked lines cannot change
        ' before OK or Cancel.
        Grd_Results.Enabled = False
    End Sub

    Private Sub Tb_ForwardCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ForwardCancel.Click
        Panel_Forward.Visible = False
        Grd_Results.Enabled = True
    End Sub

    Private Sub Tb_ForwardOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ForwardOK.Click
        If Not HasRight("Edit") Then Exit Sub
        ' Without a chosen account, OK does nothing and the panel stays open.
        If MyConvertToDecimal(SlcMultiCombo_ForwardToAnotherAccount.MyId) = 0 Then Exit Sub
        If Forward_Actiontype = 3 Then
            ' A deposit / encash counts as cleared, but against the chosen account and date
            ' instead of the cheque's bank.
            SetStatus("Cleared", SlcMultiCombo_ForwardToAnotherAccount.MyId, Dt_ForwardIssuetoAnotherAccount.Value, "Transaction(s) deposited / encashed")
        Else
            SetStatus("Issued to Another Account", SlcMultiCombo_ForwardToAnotherAccount.MyId, Dt_ForwardIssuetoAnotherAccount.Value, "Transaction(s) issued to another account")
        End If
        ' Reuses the cancel handler to hide the panel and enable the grid again.
        Tb_ForwardCancel_Click(sender, e)
    End Sub

    Private Sub SlcMultiCombo_ForwardToAnotherAccount_Dropdown() Handles SlcMultiCombo_ForwardToAnotherAccount.Dropdown
        ' Only postable accounts of the form's fiscal year and company are offered. The typed text
        ' is matched anywhere in the name, e.g. "cash" becomes "%cash%".
        Dim cmd As New MySqlCommand("SELECT coa.coa_id as 'Id', coa.coa_name 'Name' FROM coa WHERE coa.ispostable = 1 AND coa.fiscalyear_id=@fiscalyear_id AND coa.companies_id=@company_id and coa.coa_name like @search", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", MyConvertToDecimal(Cmb_FiscalYear.SelectedValue))
        cmd.Parameters.AddWithValue("@company_id", MyConvertToDecimal(Cmb_Company.SelectedValue))
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_ForwardToAnotherAccount.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_ForwardToAnotherAccount.Table = dt
        SlcMultiCombo_ForwardToAnotherAccount.DisplayMember = "Id"
        SlcMultiCombo_ForwardToAnotherAccount.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        ' Customers are not limited by fiscal year or company; only the typed text in the name
        ' filters them.
        Dim cmd As New MySqlCommand("SELECT customer_id as 'Id', customer_name as 'Name', customer_cellno as 'Cell No' FROM customers WHERE customer_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_CustomerFind.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_CustomerFind.Table = dt
        SlcMultiCombo_CustomerFind.DisplayMember = "Id"
        SlcMultiCombo_CustomerFind.ColumnsToDisplay = {"Id", "Name", "Cell No"}
    End Sub

    Private Sub Tb_ActionSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll.Click
        ' The amount and count boxes are recomputed from zero, e.g. rows of 100 and 250 give 350
        ' and 2.
        Tb_StatusSelected.Text = 0
        Tb_StatusSelectedCount.Text = 0
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = True
            Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) + MyConvertToDecimal(Grd_Results.Rows(i).Cells("Chq Amount").Value)
            Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
        Next
    End Sub

    Private Sub Tb_ActionSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectNone.Click
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = False
        Next
        ' Clearing every tick sets both status totals back to zero.
        Tb_StatusSelected.Text = 0
        Tb_StatusSelectedCount.Text = 0
    End Sub

    ' Opens the document of the current result line.
    Private Sub Tb_ActionOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionOpen.Click
        ' Y is below zero when the grid has no current cell, e.g. when it is empty.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Loads the master of the current line, not of the ticked lines, then switches to the
        ' first tab to show it.
        Fill_Master(MyConvertToDecimal(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("ChequeReceiveIssueM_id").Value), 0, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
        Tab_Main.SelectedIndex = 0
    End Sub

    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Space opens the current line, the same as the Open button.
        If e.KeyChar = Chr(Keys.Space) Then Tb_ActionOpen_Click(sender, e)
    End Sub

    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click
        If Not HasRight("Delete") Then Exit Sub
        Dim Ids As List(Of Long) = SelectedLines()
        If Ids.Count = 0 Then
            MsgBox("Nothing selected")
            Exit Sub
        End If
        If MsgBox("Are you Sure ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' The ids are Long values, so the joined IN list holds only digits and commas, e.g. "in
        ' (5,9)".
        ExecuteQuery("delete from chequereceiveissue_d where ChequeReceiveIssueD_id in (" & String.Join(",", Ids) & ")")
        Log(Me.Tag, "DELETE SELECTED", String.Join(",", Ids))
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Cmd_ShowSubscription_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_ShowSubscription.Click
        Dim Total As Object
        Dim r As DataSet
        Dim Adp As MySqlDataAdapter
        ' Runs only when subscriptions are enabled and a customer is chosen; otherwise the grid
        ' keeps what it held.
        If Subscription_visible = 1 And MyConvertToDecimal(SlcMultiCombo_Customer.MyId) > 0 Then
            Grd_Subscription.RowCount = 0
            ' Fetches the detail lines of every subscription of the customer, with the
            ' subscribable's id repeated as the barcode column.
            Dim SQL As String = "SELECT subscription_d.subscriptiond_id, subscription_d.subscriptionm_id, subscription_d.subscribable_id, subscribables.subscribable_id as barcode, subscribables.subscribable_name, subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate, subscription_d.qty, subscription_d.SubscriptionBillingMethod_Detail, subscription_d.rate, subscription_d.disc_percent, subscription_d.disc_value, subscription_d.tax_percent, subscription_d.tax_value, subscription_d.seq_Id  FROM subscription_d INNER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id INNER JOIN subscription_m ON subscription_d.subscriptionm_id = subscription_m.subscriptionm_id WHERE (subscription_m.customer_id = @customer_id)"
            Dim cms As New MySqlCommand(SQL, conn)
            cms.Parameters.AddWithValue("@customer_id", SlcMultiCombo_Customer.MyId)
            r = New DataSet
            Adp = New MySqlDataAdapter
            Adp.SelectCommand = cms
            Adp.Fill(r, "subscription_d")
            For i As Integer = 0 To r.Tables(0).Rows.Count - 1
                With r.Tables(0).Rows(i)
                    ' Quantity, discount and tax are taken as absolute values, so negative entries
                    ' count like positive ones: qty -2, rate 50, discount 10, tax 5 gives
                    ' 2*50-10+5 = 95.
                    Total = Math.Abs(.Item("qty")) * .Item("rate") - Math.Abs(.Item("disc_value")) + Math.Abs(.Item("tax_value"))
                    ' Each row is marked Detail_EditStatus.Original.
                    Grd_Subscription.Rows.Add(.Item("subscriptiond_id"), .Item("subscribable_id"), .Item("barcode"), .Item("subscribable_name"), .Item("SubscriptionBillingMethod_Detail"), .Item("Subscription_StartingDate"), .Item("Subscription_EndingDate"), Math.Abs(.Item("qty")), .Item("rate"), .Item("disc_percent"), Math.Abs(.Item("disc_value")), .Item("tax_percent"), Math.Abs(.Item("tax_value")), MyConvertToCurrency1(Math.Abs(Total)), .Item("seq_id"), Detail_EditStatus.Original)
                End With
            Next
            Grd_Subscription.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End If
    End Sub

End Class
