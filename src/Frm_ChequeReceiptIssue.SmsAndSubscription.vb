' Backs the cheque receipt and issue form with account and finder lookups, SMS queuing and
' subscription editing, all scoped to the fiscal year and company picked in Cmb_FiscalYear and
' Cmb_Company. Typing an account id and pressing Enter fills the forward-to-account combo from the
' coa table, while the building and zone finders fill their dropdowns from customer_type rows of
' one voucher type. The SMS path checks the user's Print right, previews the ticked rows of
' Grd_Results, queues one row per message into the sms table, then reloads the master dataset. The
' subscription buttons open a Frm_Subscription MDI child, list it in the main window's open-forms
' grid and drive it into add, edit or delete mode.
Imports MySql.Data.MySqlClient
Imports iGreen.Controls.uControls.uLabelX

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports HtmlAgilityPack
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

#Region "Sale Receipt"
#End Region

    Private Sub dispose_ROPanel()
    End Sub
    Private Sub Txt_ForwardToAnotherAccountFindId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_ForwardToAnotherAccountFindId.KeyPress
        ' Key code 13 is Enter, so the lookup runs only when the user confirms the typed id.
        If Asc(e.KeyChar) = 13 Then

            ' The typed text goes through MyConvertToDecimal before it is joined into the query,
            ' and the match must also share the current fiscal year and company.
            Dim Dt As DataSet = MyDataSet("SELECT * from coa WHERE fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND companies_id = " & Cmb_Company.SelectedValue & " and coa_id=" & MyConvertToDecimal(sender.Text), "Coa")
            If Dt.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_ForwardToAnotherAccountFind.MyId = Dt.Tables(0).Rows(0)("coa_id")
                SlcMultiCombo_ForwardToAnotherAccountFind.MyText = Dt.Tables(0).Rows(0)("coa_name")
            Else
                ' When nothing matches, both id and text are cleared so an earlier account does
                ' not stay selected under a wrong id.
                SlcMultiCombo_ForwardToAnotherAccountFind.MyId = ""
                SlcMultiCombo_ForwardToAnotherAccountFind.MyText = ""
            End If
            ' Focusing and selecting the box lets the user type the next id straight over the old
            ' one.
            sender.Focus()
            sender.SelectAll()
        End If
    End Sub

    Private Sub SlcMultiCombo_BuildingFind_Dropdown() Handles SlcMultiCombo_BuildingFind.Dropdown
        ' Leaves before querying when either combo has no numeric selection, for example while
        ' their lists are still empty.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim thisCommand As New MySqlCommand("SELECT customer_type.customertype_id" _
                                            & " as 'Id'," _
                                            & " customer_type.customertype_name" _
                                             & " as 'Name'" _
                                             & " FROM customer_type" _
                                             & " WHERE customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue _
                                             & " AND customer_type.company_id = " & Cmb_Company.SelectedValue _
                                             & " and vouchertype_id=" & BuildingVoucherType_Id _
                                            & " and (customer_type.customertype_name like @name)", conn)
        ' The name filter is a parameter wrapped in wildcards for a substring match, with single
        ' quotes stripped first, so typing O'Neil searches for "%ONeil%".
        thisCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_BuildingFind.MyText, "'", "") & "%")

        Dim thisTable As New DataTable
        Dim thisAdapter As New MySqlDataAdapter
        thisAdapter.SelectCommand = thisCommand
        thisAdapter.Fill(thisTable)




        ' The combo shows the Id column as its text and lists both Id and Name in the dropdown.
        SlcMultiCombo_BuildingFind.Table = thisTable
        SlcMultiCombo_BuildingFind.DisplayMember = "Id"
        SlcMultiCombo_BuildingFind.ColumnsToDisplay = {("Id"), ("Name")}
    End Sub
    Private Sub SlcMultiCombo_ZoneFind_Dropdown() Handles SlcMultiCombo_ZoneFind.Dropdown
        ' Same as the building finder, except that it limits rows to ispostable=1 and uses
        ' ZoneVoucherType_Id.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim thisCommand As New MySqlCommand("SELECT customer_type.customertype_id" _
                                            & " as 'Id'," _
                                            & " customer_type.customertype_name" _
                                             & " as 'Name'" _
                                             & " FROM customer_type" _
                                             & " WHERE ispostable=1 and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue _
                                             & " AND customer_type.company_id = " & Cmb_Company.SelectedValue _
                                             & " and vouchertype_id=" & ZoneVoucherType_Id _
                                            & " and (customer_type.customertype_name like @name)", conn)
        thisCommand.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_ZoneFind.MyText, "'", "") & "%")

        Dim thisTable As New DataTable
        Dim thisAdapter As New MySqlDataAdapter
        thisAdapter.SelectCommand = thisCommand
        thisAdapter.Fill(thisTable)




        SlcMultiCombo_ZoneFind.Table = thisTable
        SlcMultiCombo_ZoneFind.DisplayMember = "Id"
        SlcMultiCombo_ZoneFind.ColumnsToDisplay = {("Id"), ("Name")}
    End Sub
    Private Sub Tb_ActionSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSMS.Click
        SMSqMultiple()
    End Sub
    Private Sub SMSqMultiple()

        ' Finds the user's "Print" right on this form's voucher type, taken from Me.Tag, for the
        ' user name held in the login form's Txt_Id; ifnull turns a null id into 0.
        Dim thisCommand As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        thisCommand.Parameters.AddWithValue("@user", Connect_to_Application.Txt_Id.Text)

        ' With no matching row ExecuteScalar returns Nothing, which converts to 0 here, so a
        ' missing right and a zero id both block sending.
        Dim HasRights As Integer = thisCommand.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Dim AllSent As String = ""
        Dim ToBeSMSed As Boolean
        Dim HasRightsToSMS As Boolean


        ' This first pass only builds the preview text; nothing is written yet.
        For i1 As Integer = 0 To Grd_Results.RowCount - 1
            ToBeSMSed = Grd_Results.Rows(i1).Cells("Selected").Value
            ' A row qualifies when ticked and its cell number is 11 characters starting with "03";
            ' a 10-character value, or one starting "92", is skipped.
            If ToBeSMSed And Len(Grd_Results.Rows(i1).Cells("Cell No").Value) = 11 And Mid(Grd_Results.Rows(i1).Cells("Cell No").Value.ToString, 1, 2) = "03" Then

                ' ChqDated_Visible picks the preview date: 0 uses the voucher Date column, any
                ' other value uses Chq. Date.
                If ChqDated_Visible = 0 Then
                    AllSent = AllSent + vbCrLf + "Dated: " & Grd_Results.Rows(i1).Cells("Date").Value
                Else
                    AllSent = AllSent + vbCrLf + "Dated: " & Grd_Results.Rows(i1).Cells("Chq. Date").Value
                End If
                ' Cheque detail is added to the preview only when ChqDetail_Visible is 1.
                If ChqDetail_Visible = 1 Then
                    AllSent = AllSent + vbTab + "Chq Detail: " & Grd_Results.Rows(i1).Cells("Chq. Detail").Value
                End If
                AllSent = AllSent + vbTab + "Amount: " & Grd_Results.Rows(i1).Cells("Chq Amount").Value


            End If

        Next
        ' If no row qualified, the method stops without asking anything.
        If Len(AllSent) = 0 Then Exit Sub



        ' The prompt lists every qualifying row, one per line, for the user to confirm.
        Dim Confirmed As Integer = MsgBox("Do you want to send Receipt-SMS to the following ?" + vbCrLf + AllSent, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Confirmed = vbYes Then



            ' The second pass repeats the preview's test, so the rows queued are the rows shown in
            ' the prompt.
            For i1 As Integer = 0 To Grd_Results.RowCount - 1
                HasRightsToSMS = Grd_Results.Rows(i1).Cells("Selected").Value
                If HasRightsToSMS And Len(Grd_Results.Rows(i1).Cells("Cell No").Value) = 11 And Mid(Grd_Results.Rows(i1).Cells("Cell No").Value.ToString, 1, 2) = "03" Then
                    'Send SMS

                    Dim msg As String

                    ' The message always uses the Date column, whatever ChqDated_Visible says,
                    ' along with amount, party, party id and transaction id.
                    msg = "Dear Sir," & vbCrLf & "GARRETO has received Rs." & Grd_Results.Rows(i1).Cells("Chq Amount").Value & " from " & Grd_Results.Rows(i1).Cells("Party").Value & " [" & Grd_Results.Rows(i1).Cells("Party Id").Value & "] against receipt # " & Grd_Results.Rows(i1).Cells("Trans Id").Value & " dated " & Grd_Results.Rows(i1).Cells("Date").Value & vbCrLf & "For further information call: 021-00000000 / 00000000"
                    'Send SMS


                    Dim thisCommand1 As MySqlCommand = New MySqlCommand("insert into sms (sms_id,number,message)values (" & NextAvailableID("sms", "sms_id", "") & ",@number,@message)", conn)
                    ' The sms_id comes from NextAvailableID for each insert; number and text are
                    ' passed as parameters, and the row is only added to the sms table here.
                    thisCommand1.Parameters.AddWithValue("@number", Grd_Results.Rows(i1).Cells("Cell No").Value.ToString)
                    thisCommand1.Parameters.AddWithValue("@message", msg)
                    thisCommand1.ExecuteNonQuery()
                End If

            Next
            MessageBox.Show("SMS Sent to SMS-Engine successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Reloads the master dataset through the same command so the grid reflects current
            ' data after queuing.
            ds_SaleReceipt.Reset()
            da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
            da_SaleReceipt.Fill(ds_SaleReceipt, "ChequeReceiveIssue_M")

            ' Keeps RowPosition inside the reloaded rows: with 5 rows and position 7 it becomes 4,
            ' and with 0 rows it becomes -1.
            If ds_SaleReceipt.Tables(0).Rows.Count <= RowPosition Then
                RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
            End If
            Fill_All(RowPosition)

        End If


    End Sub

    Private Sub SMSqSingle()


        ' Runs the same Print-right query as SMSqMultiple and warns when it yields 0.
        Dim thisCommand As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        thisCommand.Parameters.AddWithValue("@user", Connect_to_Application.Txt_Id.Text)

        Dim HasRights As Integer = thisCommand.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

    End Sub
    Private Sub Tb_SMS_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SMSqSingle()
        MsgBox("Sent to SMS Queue")
    End Sub
    Private Sub Grd_Subscription_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Subscription.DoubleClick
        ' Double-click reuses the edit handler, passing the grid as sender.
        Tb_SubscriptionEdit_Click(Grd_Subscription, e)
    End Sub
    Private Sub Tb_SubscriptionEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_SubscriptionEdit.Click
        ' A Y of -1 means the grid has no current row, so there is nothing to edit.
        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub


        ' The voucher type row supplies the child's caption; if it is missing, no form opens.
        Dim Dt As DataSet = MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If Dt.Tables(0).Rows.Count > 0 Then
            Dim Child As New Frm_Subscription
            ' Child_HandleDestroyed is wired before Show so it is called when the child's window
            ' is destroyed.
            AddHandler Child.HandleDestroyed, AddressOf Child_HandleDestroyed
            Child.MdiParent = mdiMain
            Child.Tag = Subscription_VoucherTypeId
            Child.Text = Dt.Tables(0).Rows(0)("vouchertype_name")
            Child.Show()

            Dim row_Renamed As New DataGridViewRow()
            row_Renamed.CreateCells(mdiMain.Grd_OpenForms)
            row_Renamed.Cells(0).Value = Dt.Tables(0).Rows(0)("vouchertype_id")
            row_Renamed.Cells(1).Value = Dt.Tables(0).Rows(0)("vouchertype_Name")
            ' The child's window handle, stored as text in the third cell, ties this open-forms
            ' row to the child form.
            row_Renamed.Cells(2).Value = Child.Handle.ToString
            ' The new entry goes to the top of the open-forms grid and is then made current and
            ' selected.
            mdiMain.Grd_OpenForms.Rows.Insert(0, row_Renamed)

            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If
            ' The child's combos are filled first so ShowComboText can show this form's company
            ' and fiscal year in them.
            Child.fill_fiscalyear()
            Child.fill_Companies()
            ShowComboText(Child.Cmb_Company, Cmb_Company.SelectedValue)
            ShowComboText(Child.Cmb_FiscalYear, Cmb_FiscalYear.SelectedValue)

            ' The first cell of the current subscription row is the key the child loads before its
            ' edit routines run.
            Child.Find_Externally(Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value)
            Child.Edit_subscription() 'he data dekhanay k liay us k bad jo data hay wo fill if krta ha is b function sa unk zariay
            Child.edit_subscriptiond()
        End If

    End Sub
    Private Sub Tb_SubscriptionAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_SubscriptionAdd.Click
        Dim Dt As DataSet = MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If Dt.Tables(0).Rows.Count > 0 Then
            Dim Child As New Frm_Subscription
            AddHandler Child.HandleDestroyed, AddressOf Child_HandleDestroyed
            Child.MdiParent = mdiMain
            Child.Tag = Subscription_VoucherTypeId
            Child.Text = Dt.Tables(0).Rows(0)("vouchertype_name")
            Child.Show()

            Dim row_Renamed As New DataGridViewRow()
            row_Renamed.CreateCells(mdiMain.Grd_OpenForms)
            row_Renamed.Cells(0).Value = Dt.Tables(0).Rows(0)("vouchertype_id")
            row_Renamed.Cells(1).Value = Dt.Tables(0).Rows(0)("vouchertype_Name")
            row_Renamed.Cells(2).Value = Child.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, row_Renamed)

            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If

            Child.fill_fiscalyear()
            Child.fill_Companies()
            ShowComboText(Child.Cmb_Company, Cmb_Company.SelectedValue)
            ShowComboText(Child.Cmb_FiscalYear, Cmb_FiscalYear.SelectedValue)
            ' The new subscription is tied to the customer shown on this form: its id goes to both
            ' the child's text box and combo id, and the combo text is copied over.
            Child.Add_subscription()
            Child.Txt_CustId.Text = Txt_CustId.Text
            Child.SlcMultiCombo_Customer.MyId = Txt_CustId.Text
            Child.SlcMultiCombo_Customer.MyText = SlcMultiCombo_Customer.MyText

            Child.Add_subscriptiond()

        End If

    End Sub
    Private Sub Tb_SubscriptionDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_SubscriptionDelete.Click
        If Grd_Subscription.CurrentCellAddress.Y < 0 Then Exit Sub


        Dim Dt As DataSet = MyDataSet("select * from vouchertype where vouchertype_id=" & Subscription_VoucherTypeId, "vouchertype")
        If Dt.Tables(0).Rows.Count > 0 Then
            Dim Child As New Frm_Subscription
            AddHandler Child.HandleDestroyed, AddressOf Child_HandleDestroyed
            Child.MdiParent = mdiMain
            Child.Tag = Subscription_VoucherTypeId
            Child.Text = Dt.Tables(0).Rows(0)("vouchertype_name")
            Child.Show()

            Dim row_Renamed As New DataGridViewRow()
            row_Renamed.CreateCells(mdiMain.Grd_OpenForms)
            row_Renamed.Cells(0).Value = Dt.Tables(0).Rows(0)("vouchertype_id")
            row_Renamed.Cells(1).Value = Dt.Tables(0).Rows(0)("vouchertype_Name")
            row_Renamed.Cells(2).Value = Child.Handle.ToString
            mdiMain.Grd_OpenForms.Rows.Insert(0, row_Renamed)

            If mdiMain.Grd_OpenForms.RowCount > 0 Then
                mdiMain.Grd_OpenForms.CurrentCell = mdiMain.Grd_OpenForms.Rows(0).Cells(1)
                mdiMain.Grd_OpenForms.Rows(0).Selected = True
            End If
            Child.fill_fiscalyear()
            Child.fill_Companies()
            ShowComboText(Child.Cmb_Company, Cmb_Company.SelectedValue)
            ShowComboText(Child.Cmb_FiscalYear, Cmb_FiscalYear.SelectedValue)

            ' Delete loads the record and enters edit mode, then delete_subscriptiond and
            ' save_subscription run in that order, with the child still open afterwards.
            Child.Find_Externally(Grd_Subscription.Rows(Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value)
            Child.Edit_subscription()
            Child.delete_subscriptiond() 'he data dekhanay k liay us k bad jo data hay wo fill if krta ha is b function sa unk zariay
            Child.save_subscription()
        End If

    End Sub
End Class
