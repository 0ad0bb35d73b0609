' Handles the subscription, quick-scan and party-ledger features of the sale receipt form. The
' edit, add and delete buttons each open a Frm_Subscription MDI child, list it in
' mdiMain.Grd_OpenForms, copy this form's company and fiscal year into it and then drive it
' through its own methods. Cmd_ShowSubscription fills Grd_Subscription, and its first column
' supplies the detail id that edit and delete pass on. The scan box splits typed text into a party
' id and an amount, and Cmd_ScanCodeSave posts a full receipt from them. The ledger button sets
' report parameters and shows the shared print preview form.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.io
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the Print right for the current user on the voucher type held in Me.Tag. ifnull
    ''' turns a null right_id into 0, and ExecuteScalar gives Nothing when no row matches, which
    ''' also converts to 0, so both cases show the "rights" message.
    ''' </summary>
    Private Sub SMSqSingle()
        Dim sql As String
        sql = "SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))"
        Dim Mycms As New MySqlCommand(sql, conn)
        Mycms.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim Common_right_id As Integer = Mycms.ExecuteScalar
        If Common_right_id = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
        End If

    End Sub
    Private Sub Tb_SMS_Click(sender As System.Object, e As System.EventArgs)
        SMSqSingle()
        MsgBox("Sent to SMS Queue")
    End Sub
    ''' <summary>
    ''' A double click on a subscription row does the same as the Edit toolbar button.
    ''' </summary>
    Private Sub Grd_Subscription_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Subscription.DoubleClick
        Tb_SubscriptionEdit_Click(Grd_Subscription, e)
    End Sub

    ''' <summary>
    ''' Needs a current row, because the value in its first cell (subscriptiond_id, as loaded by
    ''' Cmd_ShowSubscription) identifies the record to load.
    ''' </summary>
    Private Sub Tb_SubscriptionEdit_Click(sender As System.Object, e As System.EventArgs) Handles Tb_SubscriptionEdit.Click
        Dim R As DataSet
        Dim mdichild As Frm_Subscription
        Dim Opened_form As DataGridViewRow
        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The voucher type row gives the child its caption and the id and name shown in the
        ' open-forms list. If the row is missing, nothing opens.
        R = MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If R.Tables(0).Rows.Count > 0 Then
            mdichild = New Frm_Subscription
            AddHandler mdichild.HandleDestroyed, AddressOf Common.Child_HandleDestroyed
            mdichild.MdiParent = mdiMain
            mdichild.Tag = Subscription_VoucherTypeId
            mdichild.Text = R.Tables(0).Rows(0).Item("vouchertype_name")


            mdichild.Show()
            ' The child is listed at the top of mdiMain's open-forms grid with its window handle
            ' as text, and that row is then made current and selected.
            Opened_form = New DataGridViewRow
            Opened_form.CreateCells(mdiMain.Grd_OpenForms)
            Opened_form.Cells(0).Value = R.Tables(0).Rows(0).Item("vouchertype_id")
            Opened_form.Cells(1).Value = R.Tables(0).Rows(0).Item("vouchertype_Name")
            Opened_form.Cells(2).Value = mdichild.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, Opened_form)

            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If
            ' The child's company and fiscal year lists are filled before ShowComboText selects
            ' the values chosen on this form.
            mdichild.fill_fiscalyear()
            mdichild.fill_Companies()
            ShowComboText(mdichild.Cmb_Company, Cmb_Company.SelectedValue)
            ShowComboText(mdichild.Cmb_FiscalYear, Cmb_FiscalYear.SelectedValue)
            ' The child is loaded with the record, then switched to editing at header level and at
            ' detail level, in that order.
            mdichild.Find_Externally(Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value)
            mdichild.Edit_subscription()
            mdichild.edit_subscriptiond()
        End If

    End Sub

    ''' <summary>
    ''' Unlike edit and delete, this needs no selected row, because it starts a new subscription
    ''' instead of loading one.
    ''' </summary>
    Private Sub Tb_SubscriptionAdd_Click(sender As System.Object, e As System.EventArgs) Handles Tb_SubscriptionAdd.Click
        Dim R As DataSet
        Dim mdichild As Frm_Subscription
        Dim Opened_form As DataGridViewRow

        R = MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If R.Tables(0).Rows.Count > 0 Then
            mdichild = New Frm_Subscription
            AddHandler mdichild.HandleDestroyed, AddressOf Common.Child_HandleDestroyed
            mdichild.MdiParent = mdiMain
            mdichild.Tag = Subscription_VoucherTypeId
            mdichild.Text = R.Tables(0).Rows(0).Item("vouchertype_name")


            mdichild.Show()
            Opened_form = New DataGridViewRow
            Opened_form.CreateCells(mdiMain.Grd_OpenForms)
            Opened_form.Cells(0).Value = R.Tables(0).Rows(0).Item("vouchertype_id")
            Opened_form.Cells(1).Value = R.Tables(0).Rows(0).Item("vouchertype_Name")
            Opened_form.Cells(2).Value = mdichild.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, Opened_form)

            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If
            mdichild.fill_fiscalyear()
            mdichild.fill_Companies()
            ShowComboText(mdichild.Cmb_Company, Cmb_Company.SelectedValue)
            ShowComboText(mdichild.Cmb_FiscalYear, Cmb_FiscalYear.SelectedValue)
            ' The customer is copied from this form after Add_subscription and before
            ' Add_subscriptiond, so the detail entry starts with the customer already set in the
            ' child.
            mdichild.Add_subscription()
            mdichild.Txt_CustId.Text = Txt_CustId.Text
            mdichild.SlcMultiCombo_Customer.MyId = Txt_CustId.Text
            mdichild.SlcMultiCombo_Customer.MyText = (SlcMultiCombo_Customer.MyText)

            mdichild.Add_subscriptiond()
        End If

    End Sub

    ''' <summary>
    ''' Opens the selected subscription in a child form, puts it in edit mode, deletes the detail
    ''' and saves straight away. The child form stays open afterwards.
    ''' </summary>
    Private Sub Tb_SubscriptionDelete_Click(sender As System.Object, e As System.EventArgs) Handles Tb_SubscriptionDelete.Click
        Dim R As DataSet
        Dim mdichild As Frm_Subscription
        Dim Opened_form As DataGridViewRow
        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub
        R = MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If R.Tables(0).Rows.Count > 0 Then
            mdichild = New Frm_Subscription
            AddHandler mdichild.HandleDestroyed, AddressOf Common.Child_HandleDestroyed
            mdichild.MdiParent = mdiMain
            mdichild.Tag = Subscription_VoucherTypeId
            mdichild.Text = R.Tables(0).Rows(0).Item("vouchertype_name")


            mdichild.Show()
            Opened_form = New DataGridViewRow
            Opened_form.CreateCells(mdiMain.Grd_OpenForms)
            Opened_form.Cells(0).Value = R.Tables(0).Rows(0).Item("vouchertype_id")
            Opened_form.Cells(1).Value = R.Tables(0).Rows(0).Item("vouchertype_Name")
            Opened_form.Cells(2).Value = mdichild.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, Opened_form)

            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If
            mdichild.fill_fiscalyear()
            mdichild.fill_Companies()
            ShowComboText(mdichild.Cmb_Company, Cmb_Company.SelectedValue)
            ShowComboText(mdichild.Cmb_FiscalYear, Cmb_FiscalYear.SelectedValue)
            mdichild.Find_Externally(Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value)
            mdichild.Edit_subscription()
            mdichild.delete_subscriptiond()
            mdichild.save_subscription()
        End If
    End Sub

    ''' <summary>
    ''' Reloads only when the subscription feature is switched on (Subscription_visible = 1) and a
    ''' customer id above 0 is chosen. The grid is emptied first, so a reload never adds duplicate
    ''' rows.
    ''' </summary>
    Private Sub Cmd_ShowSubscription_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_ShowSubscription.Click
        Dim Total As Object
        Dim r As DataSet
        Dim Adp As MySqlDataAdapter
        If Subscription_visible = 1 And MyConvertToDecimal(SlcMultiCombo_Customer.MyId) > 0 Then
            Grd_Subscription.RowCount = 0
            Dim SQL As String = "SELECT subscription_d.subscriptiond_id, subscription_d.subscriptionm_id, subscription_d.subscribable_id, subscribables.subscribable_id as barcode, subscribables.subscribable_name, subscription_d.Subscription_StartingDate, subscription_d.Subscription_EndingDate, subscription_d.qty, subscription_d.SubscriptionBillingMethod_Detail, subscription_d.rate, subscription_d.disc_percent, subscription_d.disc_value, subscription_d.tax_percent, subscription_d.tax_value, subscription_d.seq_Id  FROM subscription_d INNER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id INNER JOIN subscription_m ON subscription_d.subscriptionm_id = subscription_m.subscriptionm_id WHERE (subscription_m.customer_id = @customer_id)"
            Dim cms As New MySqlCommand(SQL, conn)
            cms.Parameters.AddWithValue("@customer_id", SlcMultiCombo_Customer.MyId)
            r = New DataSet
            Adp = New MySqlDataAdapter
            Adp.SelectCommand = cms
            Adp.Fill(r, "subscription_d")
            For i As Integer = 0 To r.Tables(0).Rows.Count - 1
                With r.Tables(0).Rows(i)
                    ' Line total is |qty| * rate - |disc_value| + |tax_value|, and its absolute
                    ' value is shown. For example, qty -2, rate 50, disc 10 and tax 5 give 100 -
                    ' 10 + 5 = 95.
                    Total = Math.Abs(.Item("qty")) * .Item("rate") - Math.Abs(.Item("disc_value")) + Math.Abs(.Item("tax_value"))
                    ' Cells follow the grid's column order. Quantity, discount and tax are shown
                    ' as absolute values, and each row ends with its seq_id and the Original edit
                    ' status.
                    Grd_Subscription.Rows.Add(.Item("subscriptiond_id"), .Item("subscribable_id"), .Item("barcode"), .Item("subscribable_name"), .Item("SubscriptionBillingMethod_Detail"), .Item("Subscription_StartingDate"), .Item("Subscription_EndingDate"), Math.Abs(.Item("qty")), .Item("rate"), .Item("disc_percent"), Math.Abs(.Item("disc_value")), .Item("tax_percent"), Math.Abs(.Item("tax_value")), MyConvertToCurrency1(Math.Abs(Total)), .Item("seq_id"), Detail_EditStatus.Original)
                End With
            Next
            ' Column 4 holds the billing method text and is sized to fit its longest cell.
            Grd_Subscription.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            Grd_Subscription.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
            Grd_Subscription.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        End If
    End Sub

    ''' <summary>
    ''' All three status counters are reset before the loop, so running it twice does not double
    ''' them. For example, cheque amounts 100 and 250.5 give a selected total of 350.5 and a count
    ''' of 2.
    ''' </summary>
    Private Sub Tb_ActionSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ActionSelectAll.Click
        Tb_StatusSelected.Text = 0
        Tb_StatusUnSelected.Text = 0
        Tb_StatusSelectedCount.Text = 0
        For i = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = True
            Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) + Grd_Results.Rows(i).Cells("Chq Amount").Value
            Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
        Next
        ' The total is summed as a plain number and formatted as currency only once, at the end.
        Tb_StatusSelected.Text = MyConvertToCurrency(Tb_StatusSelected.Text)


    End Sub

    ''' <summary>
    ''' Clears every tick and adds every cheque amount into the unselected total, leaving the
    ''' selected total and count at zero.
    ''' </summary>
    Private Sub Tb_ActionSelectNone_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ActionSelectNone.Click
        Tb_StatusSelected.Text = 0
        Tb_StatusUnSelected.Text = 0
        Tb_StatusSelectedCount.Text = 0
        For i = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = False
            Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) + Grd_Results.Rows(i).Cells("Chq Amount").Value
        Next
        Tb_StatusSelected.Text = MyConvertToCurrency(Tb_StatusSelected.Text)

    End Sub


    ''' <summary>
    ''' While the cheque date is not shown (ChqDated_Visible = 0), it follows the receipt date.
    ''' </summary>
    Private Sub Dt_SaleReceipt_ValueChanged(sender As System.Object, e As System.EventArgs) Handles Dt_SaleReceipt.ValueChanged
        If ChqDated_Visible = 0 Then Dt_ChqDated.Value = Dt_SaleReceipt.Value
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets the next scan replace the previous entry.
    ''' </summary>
    Private Sub Txt_ScanCodeEntry_GotFocus(sender As Object, e As EventArgs) Handles Txt_ScanCodeEntry.GotFocus
        Txt_ScanCodeEntry.SelectAll()
    End Sub

    Private Sub Txt_ScanCodeEntry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_ScanCodeEntry.KeyPress
        ' Acts only on Enter (character 13), and only when the text has a space. Text before the
        ' first space becomes the party id and the rest becomes the amount. For example, "1045
        ' 2500" gives party "1045" and amount "2500", and "1045 25 00" gives amount "25 00".
        If Asc(e.KeyChar) = 13 Then
            If InStr(Txt_ScanCodeEntry.Text, " ") > 0 And Txt_ScanCodeEntry.TextLength > 0 Then
                Txt_ScanCodePartyId.Text = Mid(Txt_ScanCodeEntry.Text, 1, InStr(Txt_ScanCodeEntry.Text, " ") - 1)
                Txt_ScanCodeAmount.Text = Mid(Txt_ScanCodeEntry.Text, InStr(Txt_ScanCodeEntry.Text, " ") + 1, Txt_ScanCodeEntry.TextLength)
                Txt_ScanCodeDisc.Text = 0
                ' Moves focus to the save button, so a second Enter posts the receipt.
                Cmd_ScanCodeSave.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a new receipt and sets the customer, then loads that customer's details before the
    ''' amount and discount are filled in and the receipt is saved.
    ''' </summary>
    Private Sub Cmd_ScanCodeSave_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_ScanCodeSave.Click
        Dim i As Integer
        Add_SaleReceipt()
        Txt_CustId.Text = Txt_ScanCodePartyId.Text
        show_CustDetails()

        Txt_ChqAmount.Text = Txt_ScanCodeAmount.Text()
        Txt_DiscGiven.Text = Txt_ScanCodeDisc.Text
        save_SaleReceipt()
        ' Shows the display id of the receipt just saved, then clears the entry fields for the
        ' next scan. Clearing Txt_ScanCodeEntry also fires its TextChanged handler, which zeroes
        ' the same three fields.
        Txt_ScancodeDisplayId.Text = Txt_DisplayId.Text
        Txt_ScanCodeEntry.Text = ""
        Txt_ScanCodePartyId.Text = 0
        Txt_ScanCodeAmount.Text = 0
        Txt_ScanCodeDisc.Text = 0
        ' Finds the tab by its caption "Entry/Scan" instead of by index, so renaming that tab
        ' stops the switch.
        For i = 0 To Tab_Main.TabCount - 1
            If Tab_Main.TabPages.Item(i).Text = "Entry/Scan" Then
                Tab_Main.SelectedTab = Tab_Main.TabPages.Item(i)
                Exit For
            End If
        Next i
        Txt_ScanCodeEntry.Focus()

       
    End Sub

    ''' <summary>
    ''' Blanking the scan text resets the parsed party id, amount and discount to 0, so stale values
    ''' cannot be saved.
    ''' </summary>
    Private Sub Txt_ScanCodeEntry_TextChanged(sender As System.Object, e As System.EventArgs) Handles Txt_ScanCodeEntry.TextChanged
        If Txt_ScanCodeEntry.Text = "" Then
            Txt_ScanCodePartyId.Text = 0
            Txt_ScanCodeAmount.Text = 0
            Txt_ScanCodeDisc.Text = 0
        End If
    End Sub

    Private Sub Cmd_PrintPartyLedger_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_PrintPartyLedger.Click
        Setup_Ledger(sender, New Dsr_LedgerAccWOchqDate)
    End Sub
    ''' <summary>
    ''' Cmd_ShowPartyLedger_Click runs first, before the report parameters are set.
    ''' </summary>
    Private Sub Setup_Ledger(ByVal sender As Object, ByVal Rpt As Object)

        Cmd_ShowPartyLedger_Click(Me, Nothing)

        Dim PF As New ParameterFields
        Dim p_dtfrom As New ParameterField
        Dim p_dtto As New ParameterField
        Dim p_dtto_Value As New ParameterDiscreteValue
        Dim p_dtfrom_Value As New ParameterDiscreteValue
        Dim Rep As Object


        ' The date range runs from 1/1/1901 up to now, which covers all dated entries up to the
        ' present. Both values go through MySqlDateTime.
        p_dtto.ParameterFieldName = "v_dtto"
        p_dtto_Value.Value = MySqlDateTime(Now)
        p_dtto.CurrentValues.Add(p_dtto_Value)
        PF.Add(p_dtto)

        p_dtfrom.ParameterFieldName = "v_dtfrom"
        p_dtfrom_Value.Value = MySqlDateTime(CDate("1/1/1901"))
        p_dtfrom.CurrentValues.Add(p_dtfrom_Value)
        PF.Add(p_dtfrom)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = PF

        Rep = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rep
        ' The selection formula restricts the report to tmp_accledger rows whose user_id equals
        ' CurrentUser_Id.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id
        ' The shared Frm_PrintPreview instance is shown as an MDI child of mdiMain with the
        ' report, parameters and formula set above.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub


 
End Class
