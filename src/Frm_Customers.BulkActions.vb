' Handles the customer form's bulk and side actions: texting, deleting, activating and
' deactivating the rows ticked in Grd_Results, editing the subscription and party-history grids,
' printing the party ledger, copy/paste of a customer and editing setup values. Each guarded
' handler first asks the rights table whether the user named in Connect_to_Application.Txt_Id has
' the needed access type for the voucher type held in Me.Tag, and stops with a message if not. All
' SQL runs on the shared open connection conn. Most actions are recorded through Log with Me.Tag
' before they run.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Windows.Forms

Partial Public Class Frm_Customers
    Inherits System.Windows.Forms.Form

#Region "Private Functions"
#End Region

#Region "Public Variables"
#End Region

#Region "SMS Subs"
    ''' <summary>
    ''' Queues one SMS row per ticked customer with a valid mobile number and needs the Print right.
    ''' ExecuteScalar returns Nothing when no rights row matches, and VB converts that to 0, so a
    ''' missing right and a null right_id both stop the handler.
    ''' </summary>
    Private Sub Tb_SmsOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rightX As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        rightX.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        rightX.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim hasX As Int32 = rightX.ExecuteScalar
        If hasX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "SMS", "")

        Dim Ok As Boolean
        Dim con As MySqlCommand
        Dim str As String
        ' An unticked or empty Selected cell converts to False, so that row is skipped.
        For i As Int32 = 0 To Grd_Results.RowCount - 1
            Ok = Grd_Results.Rows(i).Cells("Selected").Value
            ' Only 11-character numbers starting "03" are queued. For example, "03001234567"
            ' passes, while "3001234567" (10 characters) and "04001234567" are skipped. Rows that
            ' fail are skipped silently.
            If Ok And Len(Grd_Results.Rows(i).Cells("Cell No.").Value) = 11 And Mid(Grd_Results.Rows(i).Cells("Cell No.").Value.ToString, 1, 2) = "03" Then
                ' Apostrophes in the message become backticks before storage. The same text goes
                ' to every recipient.
                str = Replace(Txt_SMS.Text, "'", "`")
                ' A fresh id is taken from NextAvailableID for each inserted row and placed
                ' directly in the SQL text. Number and message go in as parameters.
                con = New MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@number,@message)", conn)
                con.Parameters.AddWithValue("@number", Grd_Results.Rows(i).Cells("Cell No.").Value)
                con.Parameters.AddWithValue("@message", str)
                con.ExecuteNonQuery()
            End If
        Next
        ' The success message only means rows were written to the sms table. It does not confirm
        ' any delivery.
        MessageBox.Show("SMS Sent to SMS-Engine successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "Modeless Subs"
    ''' <summary>
    ''' Permanently removes each ticked customer after the Delete right check.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rightX As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        rightX.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        rightX.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim hasX As Int32 = rightX.ExecuteScalar
        If hasX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "DELETE SELECTED", "")
        Dim Ok As Boolean
        Dim con As MySqlCommand
        For i As Int32 = 0 To Grd_Results.RowCount - 1
            Ok = Grd_Results.Rows(i).Cells("Selected").Value
            If Ok Then
                ' The chart-of-accounts row must go first. Its subquery reads customer_coaid from
                ' the customers row, which the next statement deletes. Reversing the order would
                ' leave the account row behind.
                con = New MySqlCommand("delete from coa where coa_id=(select customer_coaid from customers where customer_id=@customer_id)", conn)
                con.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                con.ExecuteNonQuery()
                con = New MySqlCommand("delete from customers where customer_id=@customer_id", conn)
                con.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                con.ExecuteNonQuery()
                ' Price-list rows are removed per customer id last. They do not depend on the
                ' customers row still existing.
                con = New MySqlCommand("delete from customer_pricelist where customer_id=@customer_id", conn)
                con.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                con.ExecuteNonQuery()
            End If
        Next
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Sets active=1 on each ticked customer. The rights query is the same one the delete handler
    ''' uses, so the Delete access type is required here as well.
    ''' </summary>
    Private Sub TbActionActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rightX As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        rightX.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        rightX.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim hasX As Int32 = rightX.ExecuteScalar
        If hasX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "ACTIVE SELECTED", "")
        Dim Ok As Boolean
        Dim con As MySqlCommand
        For i As Int32 = 0 To Grd_Results.RowCount - 1
            Ok = Grd_Results.Rows(i).Cells("Selected").Value
            If Ok Then
                con = New MySqlCommand("update customers set active=1 where customer_id=@customer_id", conn)
                con.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                con.ExecuteNonQuery()
            End If
        Next
        MessageBox.Show("Activated successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Mirrors the activate handler but writes active=0. It has the same Delete access requirement
    ''' and the same per-row update.
    ''' </summary>
    Private Sub TbActionDeActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rightX As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id =@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        rightX.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        rightX.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim hasX As Int32 = rightX.ExecuteScalar
        If hasX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "DEACTIVE SELECTED", "")
        Dim Ok As Boolean
        Dim con As MySqlCommand
        For i As Int32 = 0 To Grd_Results.RowCount - 1
            Ok = Grd_Results.Rows(i).Cells("Selected").Value
            If Ok Then
                con = New MySqlCommand("update customers set active=0 where customer_id=@customer_id", conn)
                con.Parameters.AddWithValue("@customer_id", Grd_Results.Rows(i).Cells("customer_id").Value)
                con.ExecuteNonQuery()
            End If
        Next
        MessageBox.Show("De-activated successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

#Region "Subs/History Subs"
    ''' <summary>
    ''' A double-click reuses the edit handler, passing the grid itself as sender.
    ''' </summary>
    Private Sub Grd_Subscription_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Tb_SubscriptionEdit_Click(Grd_Subscription, e)
    End Sub

    Private Sub Tb_SubscriptionEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A CurrentCellAddress.Y of -1 means no row is current, so there is nothing to open.
        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub
        Log(Me.Tag, "SUBSCRIPTION EDIT", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")
        ' Looks up the master subscription id from the detail id in the first cell of the current
        ' row.
        Dim m_ds As DataSet = MyDataSet("select subscriptionm_id from subscription_d where subscriptiond_id=" & Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value, "subscription_d")
        ' The master id is stored in the shared DefaultTransactionToOpen_Id before Open_Voucher is
        ' called for the subscription voucher type.
        DefaultTransactionToOpen_Id = m_ds.Tables(0).Rows(0)(0)
        Dim objX = Open_Voucher(Subscription_VoucherTypeId)
    End Sub

    Private Sub Tb_SubscriptionAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Log(Me.Tag, "SUBSCRIPTION ADD", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")
        Dim objX = Open_Voucher(Subscription_VoucherTypeId)
        ' StartupInstructions is assigned after the voucher form opens. For display id 42 it reads
        ' "AddNewSubscriptionFromCustomer42".
        objX.StartupInstructions = "AddNewSubscriptionFromCustomer" & Txt_DisplayId.Text
    End Sub

    ''' <summary>
    ''' Deletes the selected subscription detail line by driving a new Frm_Subscription window
    ''' through find, edit, delete and save. Nothing happens if the subscription voucher type row is
    ''' missing.
    ''' </summary>
    Private Sub Tb_SubscriptionDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim pnt As System.Drawing.Point = Grd_Subscription.CurrentCellAddress
        If pnt.Y < 0 Then Exit Sub
        Log(Me.Tag, "SUBSCRIPTION DELETE", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")

        Dim m_ds As DataSet = MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If m_ds.Tables(0).Rows.Count > 0 Then
            Dim m_Frm As New Frm_Subscription
            ' The window is registered in mdiMain.Grd_OpenForms at row 0, using its handle text as
            ' the key. Child_HandleDestroyed is attached so closing the window can be tracked.
            AddHandler m_Frm.HandleDestroyed, AddressOf Child_HandleDestroyed
            m_Frm.MdiParent = mdiMain
            m_Frm.Tag = Subscription_VoucherTypeId
            m_Frm.Text = m_ds.Tables(0).Rows(0)("vouchertype_name")
            m_Frm.Show()

            Dim m_AttachedMdiChildsDataRow As New DataGridViewRow
            m_AttachedMdiChildsDataRow.CreateCells(mdiMain.Grd_OpenForms)
            m_AttachedMdiChildsDataRow.Cells(0).Value = m_ds.Tables(0).Rows(0)("vouchertype_id")
            m_AttachedMdiChildsDataRow.Cells(1).Value = m_ds.Tables(0).Rows(0)("vouchertype_Name")
            m_AttachedMdiChildsDataRow.Cells(2).Value = m_Frm.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, m_AttachedMdiChildsDataRow)

            ' After the insert the count is at least 1. Row 0, the new window, becomes current and
            ' selected.
            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If
            ' The company and fiscal-year lists are filled before ShowComboText picks this form's
            ' current company and year in them.
            m_Frm.fill_fiscalyear()
            m_Frm.fill_Companies()

            ShowComboText(m_Frm.Cmb_Company, Tb_CmbCompany.SelectedValue)
            ShowComboText(m_Frm.Cmb_FiscalYear, Tb_CmbFiscalYear.SelectedValue)
            ' The subscription is located by the detail id in the first cell of the current row.
            ' It is then put into edit mode, its detail removed and the result saved, in that
            ' order.
            m_Frm.Find_Externally(Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value)
            m_Frm.Edit_subscription()
            m_Frm.delete_subscriptiond()

            m_Frm.save_subscription()
        End If
    End Sub
#End Region

#Region "Common Subs"
    ''' <summary>
    ''' Toggles the side menu. A left padding of 230 on mdiMain makes room for Panel1, and 0 gives
    ''' the space back. The button caption on every open form is updated to match.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim m_Pad As System.Windows.Forms.Padding
            m_Pad.Left = 230
            mdiMain.Padding = m_Pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim m_Pad As System.Windows.Forms.Padding
            m_Pad.Left = 0
            mdiMain.Padding = m_Pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For every open form except mdiMain (compared case-insensitively), finds the first top-level
    ''' control with the given name. Nested controls are not searched. After setting its text, it
    ''' re-lays the windows.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each Frm As Form In My.Application.OpenForms
            If UCase(Frm.Name) <> "MDIMAIN" Then
                For Each Ctrl As Control In Frm.Controls
                    If Ctrl.Name = ControlName Then
                        Ctrl.Text = NewText
                        ' When AutoCascadeWindow is 1, all MDI children are cascaded. Otherwise
                        ' the form is placed at the origin and sized to the MDI client area less 7
                        ' pixels each way.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            Frm.Left = 0
                            Frm.Top = 0
                            Frm.Width = mdiMain.DisplayRectangle.Width - 7
                            Frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Only the first matching control on each form is changed.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub Txt_VoucherIdFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The Created check stops text set while the form is still being built from triggering a
        ' search.
        If Not Me.Created Then Exit Sub
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)
    End Sub

    Private Sub SlcMultiCombo_BuildingFind_AfterSelectEvent()
        If Not Me.Created Then Exit Sub
        Dim e As System.EventArgs = Nothing
        ' The search handler is called with a Nothing EventArgs, because this event supplies none.
        If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(Me, e)
    End Sub

    Private Sub Txt_CustomerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only in Add mode, the customer folio is recomputed on every change to the name.
        If AddorEdit = "Add" Then NextAvailableCustomerFolio()
    End Sub

#End Region

#Region "Grd_PartyHistory"
    ''' <summary>
    ''' Entering the list tab needs the Search right. Without it, the user is sent back to
    ''' Tab_mainEntry.
    ''' </summary>
    Private Sub Tab_mainList_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rightX As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=@vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        rightX.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        rightX.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim hasX As Int32 = rightX.ExecuteScalar
        If hasX = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
            Exit Sub
        Else
            Log(Me.Tag, "LIST TAB SELECTED", "")
            If ShowResult_Auto = 1 Then Cmd_ShowResults_Click(sender, e)
        End If
    End Sub

    Private Sub Grd_PartyHistory_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Grd_PartyHistory.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The transaction id comes from the m_id column and the voucher type from vType_Id. The id
        ' is stored in DefaultTransactionToOpen_Id before Open_Voucher runs.
        DefaultTransactionToOpen_Id = Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("m_id").Value
        Open_Voucher(Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub
#End Region
    Private Sub Cmd_PrintPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Setup_Ledger(sender, New Dsr_LedgerAccWOchqDate)
    End Sub

    ''' <summary>
    ''' Prints the party ledger. Party history is recomputed first, and the report is filtered to
    ''' rows belonging to the current user.
    ''' </summary>
    Private Sub Setup_Ledger(ByVal sender As System.Object, ByVal Rpt As Object)
        Cmd_ShowPartyHistory_Click(Me, Nothing)

        Dim m_ParameterFields As New CrystalDecisions.Shared.ParameterFields

        Dim m_ParameterDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim m_ParameterField As New CrystalDecisions.Shared.ParameterField
        m_ParameterField.ParameterFieldName = "v_dtto"
        ' v_dtto is the current moment. Paired with the fixed early v_dtfrom below, it covers the
        ' whole history.
        m_ParameterDiscreteValue.Value = Common.MySqlDateTime(Now)
        m_ParameterField.CurrentValues.Add(m_ParameterDiscreteValue)
        m_ParameterFields.Add(m_ParameterField)

        Dim m_ParameterDiscreteValue1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim m_ParameterField1 As New CrystalDecisions.Shared.ParameterField
        m_ParameterField1.ParameterFieldName = "v_dtfrom"
        ' Day and month are equal in this literal, so CDate reads it the same under either
        ' day-first or month-first culture settings.
        m_ParameterDiscreteValue1.Value = Common.MySqlDateTime(CDate("1/1/1901"))
        m_ParameterField1.CurrentValues.Add(m_ParameterDiscreteValue1)
        m_ParameterFields.Add(m_ParameterField1)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = m_ParameterFields
        Dim rptdoc = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = rptdoc

        ' The selection formula restricts tmp_accledger to CurrentUser_Id, so each user's report
        ' shows only their own rows.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub


    Private Sub Tb_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stores the current customer id in CustIdM_Clipboard for a later paste.
        CustIdM_Clipboard = MyConvertToDecimal(Txt_CustomerId.Text)
    End Sub

    Private Sub Tb_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A clipboard value of 0 is treated as empty. Otherwise the copied customer is loaded
        ' through Fill_All, with the id in the fourth argument and zeros in the first three.
        If CustIdM_Clipboard = 0 Then Exit Sub
        Fill_All(0, 0, 0, CustIdM_Clipboard)

    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The prompt is the setting name from column 0 and the default is its current value from
        ' column 1. Cancel returns an empty string, which the next test treats as Nothing, so
        ' nothing is changed.
        Dim strX = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If strX <> Nothing Then
            ' The grid cell is updated before the database write.
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = strX
            ' The column named in column 0 is updated for this company, fiscal year and voucher
            ' type only.
            Dim optionX As New MySqlCommand("update VOUCHERTYPE_cust set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            optionX.Parameters.AddWithValue("@value", strX)
            optionX.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
            optionX.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
            optionX.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
            optionX.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Tb_FamilyMembersAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Exits when the add button is hidden, so the action cannot run while it is unavailable.
        If Not Tb_FamilyMembersAdd.Visible Then Exit Sub
        Log(Me.Tag, "ADD FAMILY MEMBER", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")
        ' An empty or cancelled name ends the handler without adding a row.
        Dim famName As String = InputBox("Enter " & Lbl_FamilyMembers.Text & " name", Lbl_FormCaption.Text, "")
        If famName = Nothing Then Exit Sub
        With Grd_FamilyMembers
            .Rows.Add()
            ' The new row's "Trans #" gets a value from Rnd, which is at least 0 and below 1. Its
            ' Edit_Status is set to Inserted.
            .Rows(.Rows.Count - 1).Cells("Trans #").Value = Rnd()
            .Rows(.Rows.Count - 1).Cells("Family Member Name").Value = famName
            .Rows(.Rows.Count - 1).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
        End With
    End Sub
End Class
