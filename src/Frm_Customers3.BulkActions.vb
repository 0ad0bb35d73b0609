' Runs the customer form's bulk and side actions against the shared MySQL connection conn. Each
' database action first queries the rights table for the voucher type held in Me.Tag and the user
' named in Connect_to_Application.Txt_Id, and stops on a zero result. It then walks Grd_Results
' and runs one statement for each row whose Selected cell is checked. The subscription buttons
' open a Frm_Subscription MDI child, list it in mdiMain.Grd_OpenForms and drive it through a fixed
' sequence of calls. The remaining handlers toggle the side menu across open forms, rerun the
' search when ShowResult_Auto is 1, print the party ledger, and copy or paste a customer id
' through CustIdM_Clipboard.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the SMS panel just above the results toolbar, offset right by the delete button's
    ''' width. The visibility check stops a second click from clearing text already typed. The
    ''' toolbar stays disabled until Tb_SmsCancel enables it again.
    ''' </summary>
    Private Sub Tb_ActionSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionSMS.Click
        If Panel_SMS.Visible = True Then Exit Sub
        Panel_SMS.Parent = Tab_mainList
        Panel_SMS.Top = tb_ResultActions.Top - Panel_SMS.Height
        Panel_SMS.Left = Tb_ActionDeleteSelected.Width

        Panel_SMS.Visible = True
        Panel_SMS.BringToFront()
        Txt_SMS.Text = ""
        tb_ResultActions.Enabled = False
    End Sub

    ''' <summary>
    ''' Hides the SMS panel and enables the results toolbar again; does nothing if the panel is
    ''' already hidden.
    ''' </summary>
    Private Sub Tb_SmsCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SmsCancel.Click
        If Panel_SMS.Visible = False Then Exit Sub
        Panel_SMS.Visible = False
        tb_ResultActions.Enabled = True
    End Sub

    Private Sub Tb_SmsOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SmsOk.Click

        ' This handler checks the Print access type. When the user has no matching rights row, the
        ' INNER JOIN and the subqueries yield no row at all.
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        cmd_rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim dbrights As Integer
        ' ExecuteScalar returns Nothing when no row matches, and that converts to 0 here, so a
        ' missing right and a zero right_id both end in the refusal below.
        dbrights = cmd_rights.ExecuteScalar
        If dbrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If
        Dim cmd As MySqlCommand
        Dim str As String
        Dim I As Integer
        For I = 0 To Grd_Results.RowCount - 1
            Dim chked As Boolean = CType(Grd_Results.Rows(I).Cells("Selected").Value, Boolean)
            ' Only checked rows whose cell number is exactly 11 characters long and begins with
            ' "03" are queued; a 10-character value, or one starting "04", is skipped without any
            ' message.
            If chked = True And Len(Grd_Results.Rows(I).Cells("Cell No.").Value) = 11 And Mid(Grd_Results.Rows(I).Cells("Cell No.").Value.ToString(), 1, 2) = "03" Then
                ' Single quotes in the message are swapped for backticks before it is stored, so
                ' the saved text differs from what was typed whenever it contains an apostrophe.
                str = Replace(Txt_SMS.Text, "'", "`")
                ' The sms_id comes from NextAvailableID and is concatenated into the statement
                ' text, while number and message go in as parameters. One row is inserted for each
                ' qualifying grid row, so the same message is stored once per recipient.
                cmd = New MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@number,@message)", conn)
                cmd.Parameters.AddWithValue("@number", Grd_Results.Rows(I).Cells("Cell No.").Value)
                cmd.Parameters.AddWithValue("@message", str)
                cmd.ExecuteNonQuery()
            End If
        Next
        ' This confirmation appears even when no row qualified and nothing was inserted.
        MessageBox.Show("SMS Sent to SMS-Engine successfully", "Bluefield Ledger", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Deletes every checked customer in Grd_Results after a Delete-rights check. For each customer
    ''' it removes the chart-of-accounts row, the customer row and its price-list rows as three
    ''' separate statements.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd_rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim dbrights As Integer
        dbrights = cmd_rights.ExecuteScalar
        If dbrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        Dim cmd As MySqlCommand
        Dim i As Integer
        For i = 0 To Grd_Results.RowCount - 1
            Dim chked As Boolean = CType(Grd_Results.Rows(i).Cells("Selected").Value, Boolean)
            If chked = True Then
                ' The coa row must go first because its id is found through
                ' customers.customer_coaid; once the customer row is deleted, this subquery would
                ' match nothing and the account row would remain.
                cmd = New MySqlCommand("delete from coa where coa_id=(select customer_coaid from customers where customer_id=@customer_id)", conn)
                cmd.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                cmd.ExecuteNonQuery()
                cmd = New MySqlCommand("delete from customers where customer_id=@customer_id", conn)
                cmd.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                cmd.ExecuteNonQuery()
                cmd = New MySqlCommand("delete from customer_pricelist where customer_id=@customer_id", conn)
                cmd.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                cmd.ExecuteNonQuery()
            End If
        Next
        MessageBox.Show("Deleted successfully", "Bluefield Ledger", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Sets active=1 on each checked customer; the permission checked is the Delete access type,
    ''' the same one used for deletion.
    ''' </summary>
    Private Sub TbActionActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbActionActivate.Click
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd_rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim dbrights As Integer
        dbrights = cmd_rights.ExecuteScalar
        If dbrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        Dim cmd As MySqlCommand
        Dim i As Integer
        For i = 0 To Grd_Results.RowCount - 1
            Dim chked As Boolean = CType(Grd_Results.Rows(i).Cells("Selected").Value, Boolean)
            If chked = True Then
                cmd = New MySqlCommand("update customers set active=1 where customer_id=@customer_id", conn)
                cmd.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                cmd.ExecuteNonQuery()
            End If
        Next
        MessageBox.Show("Activated successfully", "Bluefield Ledger", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Works like TbActionActivate_Click but sets active=0, with the same Delete-rights check and
    ''' row selection.
    ''' </summary>
    Private Sub TbActionDeActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbActionDeActivate.Click
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd_rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim dbrights As Integer
        dbrights = cmd_rights.ExecuteScalar
        If dbrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If

        Dim cmd As MySqlCommand
        Dim i As Integer
        For i = 0 To Grd_Results.RowCount - 1
            Dim chked As Boolean = CType(Grd_Results.Rows(i).Cells("Selected").Value, Boolean)
            If chked = True Then
                cmd = New MySqlCommand("update customers set active=0 where customer_id=@customer_id", conn)
                cmd.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                cmd.ExecuteNonQuery()
            End If
        Next
        MessageBox.Show("De-activated successfully", "Bluefield Ledger", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Reuses the edit handler, so a double-click and the edit button open the selected
    ''' subscription in the same way.
    ''' </summary>
    Private Sub Grd_Subscription_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Subscription.DoubleClick
        Tb_SubscriptionEdit_Click(Grd_Subscription, e)
    End Sub

    ''' <summary>
    ''' Opens the subscription under the grid's current cell in a new Frm_Subscription child.
    ''' Nothing happens when no row is current (Y is -1) or when the vouchertype row for
    ''' Subscription_VoucherTypeId is missing.
    ''' </summary>
    Private Sub Tb_SubscriptionEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SubscriptionEdit.Click
        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim FillDs As DataSet = Common.MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If FillDs.Tables(0).Rows.Count > 0 Then
            Dim Childform As New Frm_Subscription
            AddHandler Childform.HandleDestroyed, AddressOf Child_HandleDestroyed
            Childform.MdiParent = mdiMain
            Childform.Tag = Subscription_VoucherTypeId
            Childform.Text = FillDs.Tables(0).Rows(0)!vouchertype_name
            Childform.Show()

            ' Adds a row at the top of mdiMain.Grd_OpenForms holding the voucher type id, its name
            ' and the child's window handle as text, then makes that row current and selected. The
            ' RowCount check always passes right after the insert.
            Dim Row As New DataGridViewRow
            Row.CreateCells(mdiMain.Grd_OpenForms)
            Row.Cells(0).Value = FillDs.Tables(0).Rows(0)!vouchertype_id
            Row.Cells(1).Value = FillDs.Tables(0).Rows(0)!vouchertype_Name
            Row.Cells(2).Value = Childform.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, Row)
            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If

            ' The company and fiscal-year lists are filled before ShowComboText, so the values
            ' chosen in this form's toolbar combos can be shown in them.
            Childform.fill_fiscalyear()
            Childform.fill_Companies()
            ShowComboText(Childform.Cmb_Company, Tb_CmbCompany.SelectedValue)
            ShowComboText(Childform.Cmb_FiscalYear, Tb_CmbFiscalYear.SelectedValue)
            '_____Edit Subscription
            Childform.Find_Externally(Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value)
            ' Find_Externally receives the first-column value of the current Grd_Subscription row;
            ' Edit_subscription and edit_subscriptiond then run in that order on the child.
            Childform.Edit_subscription()
            '_____Edit Subscriptiond
            Childform.edit_subscriptiond()
        End If
    End Sub

    ''' <summary>
    ''' Opens a Frm_Subscription child the same way as the edit path, but without needing a current
    ''' grid row, and fills in this form's customer.
    ''' </summary>
    Private Sub Tb_SubscriptionAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SubscriptionAdd.Click
        Dim FillDs As DataSet = Common.MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")

        If FillDs.Tables(0).Rows.Count > 0 Then
            Dim Childform As New Frm_Subscription
            AddHandler Childform.HandleDestroyed, AddressOf Child_HandleDestroyed
            Childform.MdiParent = mdiMain
            Childform.Text = FillDs.Tables(0).Rows(0)!vouchertype_name
            Childform.Tag = Subscription_VoucherTypeId
            Childform.Show()

            Dim Row As New DataGridViewRow
            Row.CreateCells(mdiMain.Grd_OpenForms)
            Row.Cells(0).Value = FillDs.Tables(0).Rows(0)!vouchertype_id
            Row.Cells(1).Value = FillDs.Tables(0).Rows(0)!vouchertype_Name
            Row.Cells(2).Value = Childform.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, Row)
            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If

            Childform.fill_fiscalyear()
            Childform.fill_Companies()
            ShowComboText(Childform.Cmb_Company, Tb_CmbCompany.SelectedValue)
            ShowComboText(Childform.Cmb_FiscalYear, Tb_CmbFiscalYear.SelectedValue)
            '_____add Subscription
            Childform.Add_subscription()
            ' Copies this form's customer id and name into the child's text box and customer
            ' selector; this step falls between Add_subscription and Add_subscriptiond.
            Childform.Txt_CustId.Text = Txt_CustomerId.Text
            Childform.SlcMultiCombo_Customer.MyId = Txt_CustomerId.Text
            Childform.SlcMultiCombo_Customer.MyText = Txt_CustomerName.Text
            '_____add Subscriptiond
            Childform.Add_subscriptiond()
        End If
    End Sub

    ''' <summary>
    ''' Loads the current subscription into a new child the same way as the edit path, then calls
    ''' delete_subscriptiond and save_subscription; the child window stays open afterwards.
    ''' </summary>
    Private Sub Tb_SubscriptionDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_SubscriptionDelete.Click
        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim FillDs As DataSet = Common.MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")

        If FillDs.Tables(0).Rows.Count > 0 Then
            Dim Childform As New Frm_Subscription
            AddHandler Childform.HandleDestroyed, AddressOf Child_HandleDestroyed
            Childform.MdiParent = mdiMain
            Childform.Tag = Subscription_VoucherTypeId
            Childform.Text = FillDs.Tables(0).Rows(0)!vouchertype_name
            Childform.Show()

            Dim Row As New DataGridViewRow
            Row.CreateCells(mdiMain.Grd_OpenForms)
            Row.Cells(0).Value = FillDs.Tables(0).Rows(0)!vouchertype_id
            Row.Cells(1).Value = FillDs.Tables(0).Rows(0)!vouchertype_Name
            Row.Cells(2).Value = Childform.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, Row)
            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If

            Childform.fill_fiscalyear()
            Childform.fill_Companies()
            ShowComboText(Childform.Cmb_Company, Tb_CmbCompany.SelectedValue)
            ShowComboText(Childform.Cmb_FiscalYear, Tb_CmbFiscalYear.SelectedValue)
            '_____Edit Subscription
            Childform.Find_Externally(Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value)
            Childform.Edit_subscription()
            '_____Delete Subscriptiond
            Childform.delete_subscriptiond()
            ' save_subscription runs last, so it works on the record as left by
            ' delete_subscriptiond.
            Childform.save_subscription()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the left menu. Visibility is tested on mdiMain.TableLayoutPanel1, while Panel1 is
    ''' the panel shown or hidden, and the MDI padding is set to 230 or 0 to add or remove room on
    ''' the left.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim P As New Padding
            P.Left = 230
            mdiMain.Padding = P
            ' Updates the Cmd_ShowMenu caption on every open form, not only this one, and lays
            ' those forms out again to fit the new padding.
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim P As New Padding
            P.Left = 0
            mdiMain.Padding = P
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Scans each open form except mdiMain (the name is compared case-insensitively), looking only
    ''' at its top-level Controls, so a control nested inside a panel is not found.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each CForm As Form In My.Application.OpenForms
            If UCase(CForm.Name) = "MDIMAIN" Then Continue For
            For Each ctl As Control In CForm.Controls
                If ctl.Name = ControlName Then
                    ctl.Text = NewText
                    ' With AutoCascadeWindow = 1, every matching form triggers a cascade of all
                    ' MDI children. Otherwise the form is moved to the origin and sized to the MDI
                    ' client area less 7 pixels each way; for example, an 800x600 display
                    ' rectangle gives 793x593.
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        CForm.Left = 0
                        CForm.Top = 0
                        CForm.Width = mdiMain.DisplayRectangle.Width - 7
                        CForm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    ' Stops at the first matching control on each form.
                    Exit For
                End If
            Next ctl
        Next CForm
    End Sub

    ''' <summary>
    ''' The Created check keeps text set during form construction from starting a search. After
    ''' that, editing the field reruns the results only when ShowResult_Auto is 1.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_VoucherIdFrom.TextChanged
        If Me.Created = False Then Exit Sub
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Follows the same auto-refresh rule as the voucher id box, passing this form as sender and no
    ''' event args.
    ''' </summary>
    Private Sub SlcMultiCombo_BuildingFind_AfterSelectEvent()
        If Me.Created = False Then Exit Sub
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(Me, Nothing)
    End Sub

    Private Sub Txt_CustomerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Entering the results tab requires the Search right. Without it, the user is sent back to
    ''' Tab_mainEntry; with it, results load automatically when ShowResult_Auto is 1.
    ''' </summary>
    Private Sub Tab_mainList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_mainList.Enter
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim dbrights As Integer
        dbrights = cmd_rights.ExecuteScalar
        If dbrights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical, Nothing)
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
            Exit Sub
        End If
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Stores the row's m_id in DefaultTransactionToOpen_Id before Common.Open_Voucher is called
    ''' with the row's vType_Id, so the shared id is already set when the voucher opens; both values
    ''' come from the current row.
    ''' </summary>
    Private Sub Grd_PartyHistory_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_PartyHistory.DoubleClick
        If Grd_PartyHistory.CurrentCellAddress.Y < 0 Then Exit Sub
        DefaultTransactionToOpen_Id = Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("m_id").Value
        Common.Open_Voucher(Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    Private Sub Cmd_PrintPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_PrintPartyLedger.Click

        Setup_Ledger(sender, New Dsr_LedgerAccWOchqDate)
    End Sub

    ''' <summary>
    ''' Refreshes the party history first, then hands Rpt to the shared Frm_PrintPreview viewer with
    ''' a date range from a fixed early date to now; the sender argument is not used.
    ''' </summary>
    Private Sub Setup_Ledger(ByVal sender As Object, ByVal Rpt As Object)
        Cmd_ShowPartyHistory_Click(Me, Nothing)

        Dim Params As New CrystalDecisions.Shared.ParameterFields
        Dim toDate As New CrystalDecisions.Shared.ParameterField
        Dim ToDateVal As New CrystalDecisions.Shared.ParameterDiscreteValue
        toDate.ParameterFieldName = "v_dtto"
        ToDateVal.Value = MySqlDateTime(Now())
        toDate.CurrentValues.Add(ToDateVal)
        Params.Add(toDate)
        Dim FromDate As New CrystalDecisions.Shared.ParameterField
        Dim FromDateVal As New CrystalDecisions.Shared.ParameterDiscreteValue
        FromDate.ParameterFieldName = "v_dtfrom"
        FromDateVal.Value = MySqlDateTime(CDate("1/1/1901"))
        FromDate.CurrentValues.Add(FromDateVal)
        Params.Add(FromDate)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Params
        Dim Report As Object = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = Report
        ' The selection formula keeps only the tmp_accledger rows for the current user; with
        ' CurrentUser_Id 7 it becomes {tmp_accledger.user_id}=7.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Tb_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Copy.Click
        ' Keeps the customer id as a Decimal in CustIdM_Clipboard for Tb_Paste to use.
        CustIdM_Clipboard = MyConvertToDecimal(Txt_CustomerId.Text)
    End Sub

    Private Sub Tb_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Paste.Click
        ' For a Decimal, Nothing equals 0, so an empty clipboard and an id of 0 both stop here.
        ' Otherwise Fill_All reloads the form with the copied id as its fourth argument.
        If CustIdM_Clipboard = Nothing Then Exit Sub
        Fill_All(Nothing, Nothing, Nothing, CustIdM_Clipboard)
    End Sub

End Class
