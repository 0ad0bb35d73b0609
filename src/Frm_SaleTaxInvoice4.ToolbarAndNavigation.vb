' Runs the sale-tax invoice form's toolbar, grid keys and record navigation. Toolbar buttons and
' grid keys call the add, edit, delete, revert, save and find routines. The move routines step
' RowPosition through the default view of ds_saletax and reload the form through Fill_All.
' Detail-line deletion checks the user's right for this voucher type, logs the action, refuses
' lines referenced by other detail rows, and then flags, removes or deletes the line. Every caller
' follows that deletion with Update_net so totals catch up. Picking a customer loads the
' customer's details, resizes the party rows and may switch to a sub-list panel.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the current detail line in one of three ways. In Edit mode without direct saving,
    ''' the row is flagged Deleted and hidden. In Add mode, the row is dropped from the grid. When
    ''' SaveDirect_Id is nonzero, the database row is deleted after a confirmation. In the first two
    ''' cases, serial rows with the same Item # are flagged or dropped with it.
    ''' </summary>
    Sub delete_saletaxd()
        'if user deleting then log it
        Dim dsDeleted As DataSet
        Dim dsCheckHasXs As DataSet
        Dim j As Integer
        Dim i As Integer
        Dim msg As MsgBoxResult
        ' A negative Y means there is no current cell, so there is no row to act on.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub 'invalid_selection interferes bw tables 

        ' When the detail add/delete/edit strip is hidden, detail editing is off and the key or
        ' button does nothing.
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub


        ' Linked lines need the 'Del Linked Item' right and other lines need 'Del Item'. The query
        ' returns a row only when this user holds that right for the voucher type in Me.Tag.
        If MasterLinked = 1 Or DetailLinked = 1 Then 'must be deleting a linked item
            dsCheckHasXs = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Del Linked Item'))", "rights")
            ' Only the presence of a row decides the right; the HasXs value itself is never read.
            If dsCheckHasXs.Tables(0).Rows.Count = 0 Then
                MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The log entry is written before the reference check and the confirmation, so it is
            ' recorded even if the deletion stops afterwards.
            Log(Me.Tag, "Del Linked Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

        Else
            dsCheckHasXs = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Del Item'))", "rights")
            If dsCheckHasXs.Tables(0).Rows.Count = 0 Then
                MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Log(Me.Tag, "Del Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")
        End If


        ' A Trans # of 1 or more means the line already has a saved id. The check is skipped while
        ' either BoM delete flag is set. Otherwise it counts saletax_d rows whose DcD_id points at
        ' this id, and any count above zero blocks the delete.
        If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value >= 1 And BoM_Voucher_Delete = 0 And BoM2_Voucher_Delete = 0 Then
            Dim ds As DataSet
            ds = MyDataSet("SELECT ifnull(count(saletaxd_id),0) FROM saletax_d WHERE DcD_id=" & Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value, "saletax_d")
            If ds.Tables(0).Rows(0).Item(0) > 0 Then
                MsgBox("Cannot delete." + vbNewLine + "Reason: Reference found.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If


        If SaveDirect_Id = 0 Then
            If AddorEdit = "Edit" Then
                If Serialized_Inventory_Compact = 1 Then
                    For i = 0 To Grd_Serial.Rows.Count - 1
                        ' Serial rows are matched to the detail row by comparing both Item #
                        ' values after decimal conversion.
                        If (MyConvertToDecimal(CStr(Grd_Serial.Rows(i).Cells("Item #").Value))) = (MyConvertToDecimal(CStr(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value))) Then
                            Grd_Serial.Rows(i).Cells("Edit_Status").Value = DORNEMEX.Common.Detail_EditStatus.Deleted
                            Grd_Serial.Rows(i).Visible = False
                        End If
                    Next
                End If
                ' The row stays in the grid, marked Deleted and hidden, rather than being removed.
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Edit_Status").Value = DORNEMEX.Common.Detail_EditStatus.Deleted
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Visible = False
                ' Mono leaves the current cell on the hidden row, which the strip's timer reads.
                Dim Shown As Integer = Grd_SaleTax.Rows.GetFirstRow(DataGridViewElementStates.Visible)
                ' Moves the current cell to the same column of the first visible row, or clears it
                ' when no row is visible.
                Grd_SaleTax.CurrentCell = If(Shown < 0, Nothing, Grd_SaleTax.Rows(Shown).Cells(Grd_SaleTax.CurrentCell.ColumnIndex))
            ElseIf AddorEdit = "Add" Then
                If Serialized_Inventory_Compact = 1 Then
                    ' The loop runs backwards because RemoveAt shifts later rows up; a forward
                    ' loop would skip the row after each removal.
                    For i = Grd_Serial.Rows.Count - 1 To 0 Step -1
                        If (MyConvertToDecimal(CStr(Grd_Serial.Rows(i).Cells("Item #").Value))) = (MyConvertToDecimal(CStr(Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value))) Then
                            Grd_Serial.Rows.RemoveAt(i)
                        End If
                    Next
                End If

                Grd_SaleTax.Rows.Remove(Grd_SaleTax.CurrentRow)
                ' Mono can keep the removed row's index as CurrentCellAddress, which the strip's timer reads.
                If Grd_SaleTax.CurrentRow IsNot Nothing Then Grd_SaleTax.CurrentCell = Grd_SaleTax.CurrentRow.Cells(Grd_SaleTax.CurrentCell.ColumnIndex)
            End If
        Else 'save directly
            ' A Trans # below 1 means the line has no saved id, so there is no database row to
            ' delete.
            If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value < 1 Then
                MsgBox("Unable to delete" + vbNewLine + "Please reload the transaction and delete again", MsgBoxStyle.Critical)
                Exit Sub
            End If
            msg = MsgBox("Are you sure, you want to delete the line", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If msg = MsgBoxResult.Yes Then
                ' The database row is deleted before the grid row. Answering No leaves both
                ' untouched.
                ExecuteQuery("delete from saletax_d where saletaxd_id=" & (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value))
                Grd_SaleTax.Rows.Remove(Grd_SaleTax.CurrentRow)
                If Grd_SaleTax.CurrentRow IsNot Nothing Then Grd_SaleTax.CurrentCell = Grd_SaleTax.CurrentRow.Cells(Grd_SaleTax.CurrentCell.ColumnIndex)
            End If
        End If

    End Sub
    Private Sub Grd_SaleTax_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_SaleTax.CellLeave


    End Sub
    ''' <summary>
    ''' Subtract and Delete remove the line and recalculate totals. Add and Space add a line. F2
    ''' opens whichever detail-edit button is visible. Up on the first row sends focus to the
    ''' barcode box.
    ''' </summary>
    Private Sub Grd_saletax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_SaleTax.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_saletaxd()
                Update_net()
            Case Keys.Add, Keys.Space
                Add_saletaxd()
            Case Keys.Delete
                delete_saletaxd()
                Update_net()
            Case Keys.F2
                If Tb_EditD.Visible = True Then
                    edit_saletaxd()
                ElseIf Tb_EditD_SizeColor.Visible = True Then
                    Edit_saletaxd_SizeColor()
                End If
            Case Keys.Up 'if pressed up key at the first row then move the focus to barcode box
                If Grd_SaleTax.CurrentCellAddress.Y = 0 Then
                    Tb_TxtItemsBarcode.Focus()
                End If
        End Select
        'copy paste grd cells
        If e.Control And Inline_Editing = 1 And Not AddorEdit = "" Then
            ' Ctrl+C and Ctrl+V act only when inline editing is on and the form is in a mode. Copy
            ' keeps a single value: the current column index in (0,0) and, in (0,1), the value of
            ' the last selected cell enumerated, because each pass overwrites the one before.
            Select Case e.KeyCode   'copy
                Case Keys.C
                    For Each vardtgrdtxtcol As DataGridViewTextBoxCell In Grd_SaleTax.SelectedCells
                        ' Resizing to (1,2) gives a 2-by-3 array, of which only row 0, columns 0
                        ' and 1, are used.
                        ReDim Preserve Clipboard_GrdSaleTax(1, 2)
                        Clipboard_GrdSaleTax(0, 0) = Grd_SaleTax.CurrentCellAddress.X
                        Clipboard_GrdSaleTax(0, 1) = vardtgrdtxtcol.Value
                    Next
                Case Keys.V 'paste
                    ' Paste happens only in the column the value was copied from. It writes the
                    ' value into each selected cell of that column and marks that cell's row
                    ' Edited.
                    If Clipboard_GrdSaleTax(0, 0) = Grd_SaleTax.CurrentCellAddress.X And Not Clipboard_GrdSaleTax(0, 0) = Nothing Then  'copy and paste in same column
                        For Each vardtgrdtxtcol As DataGridViewTextBoxCell In Grd_SaleTax.SelectedCells
                            If vardtgrdtxtcol.ColumnIndex = Grd_SaleTax.CurrentCellAddress.X Then
                                vardtgrdtxtcol.Value = Clipboard_GrdSaleTax(0, 1)
                                Grd_SaleTax.Rows(vardtgrdtxtcol.RowIndex).Cells(Grd_SaleTax.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Edited
                            End If
                        Next
                    End If
            End Select
        End If
    End Sub


    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub
    ''' <summary>
    ''' The list is refilled each time it drops down and left with no selection until the user picks
    ''' one.
    ''' </summary>
    Private Sub fill_fiscalyear()

        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1

    End Sub
    Private Sub fill_Companies()

        ' Refilled on every drop-down, like the fiscal year list, and left unselected.
        Common.FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1

    End Sub
    Private Sub Cmb_Company_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub
    Private Sub Grd_saletax_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_SaleTax.DoubleClick

        If Tb_EditD.Visible = True Then
            edit_saletaxd()
        ElseIf Tb_EditD_SizeColor.Visible = True Then
            Edit_saletaxd_SizeColor()
        End If
    End Sub


    ''' <summary>
    ''' RowPosition indexes the default view of ds_saletax, and Fill_All loads the record at that
    ''' position.
    ''' </summary>
    Private Sub move2first()
        RowPosition = 0
        Fill_All(0, RowPosition, 0, 0, "")
    End Sub
    Private Sub move2previous()
        ' At position 0 this gives -1, so a message is shown, the position returns to 0 and
        ' nothing is reloaded.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0, 0, "")
        End If
    End Sub
    Private Sub move2next()
        RowPosition = RowPosition + 1
        ' Example: with 5 rows in the view and RowPosition at 4, the step makes it 5. Since 5 > 4,
        ' a message is shown, RowPosition goes back to 4 and no reload happens.
        If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0, 0, "")
        End If
    End Sub
    Private Sub move2last()
        ' With an empty view this sets RowPosition to -1, and Fill_All is still called with it.
        RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0, 0, "")
    End Sub
    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_First.Click

        ' The navigation bar is hidden while the record loads. Afterwards it is shown again only
        ' if NavigationBar_Visible is 1.
        Tb_Navigation.Visible = False
        move2first()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Previous.Click

        Tb_Navigation.Visible = False
        move2previous()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
    End Sub

    Private Sub move_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Next.Click

        Tb_Navigation.Visible = False
        move2next()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
    End Sub

    Private Sub move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Last.Click

        Tb_Navigation.Visible = False
        move2last()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)

    End Sub

    Private Sub tb_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_saletax()
    End Sub
    Private Sub tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_saletax()
    End Sub
    Private Sub tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_saletax()
    End Sub
    Private Sub tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_saletax()
    End Sub
    Private Sub tb_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_saletax(True, True, e)
    End Sub
    Private Sub tb_AddD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddD.Click
        Add_saletaxd()
    End Sub
    Private Sub tb_DeleteD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_DeleteD.Click
        delete_saletaxd()
        Update_net()
    End Sub
    Private Sub tb_EditD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_EditD.Click
        edit_saletaxd()
    End Sub

    Private Sub tb_Find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        ' Uses the same rights query with the 'Search' access type. A missing row stops the find
        ' before anything is logged.
        Dim ds = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "FIND", "")
        Dim findid As Integer
        Dim findnum As String
        ' With find_idref 0, the input is converted to a number and passed as Fill_All's third
        ' argument; a result of 0 is ignored. With find_idref 1, the text is passed as the fifth
        ' argument. There, blank input and numeric zero are ignored: "0.00" passes IsNumeric and
        ' CDbl gives 0, so it is skipped, while "A12" is passed on.
        Select Case find_idref
            Case 0
                findid = MyConvertToDecimal(InputBox("Enter " + Lbl_FormCaption.Text + " to find"))
                If Not findid = 0 Then
                    Fill_All(0, 0, findid, 0, "")
                End If
            Case 1
                findnum = InputBox("Enter " + Lbl_FormCaption.Text + " to find")
                If findnum <> "" AndAlso Not (IsNumeric(findnum) AndAlso CDbl(findnum) = 0) Then
                    Fill_All(0, 0, 0, 0, findnum)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The row heights are set from the text in these boxes, after the newly picked
    ''' customer's details are loaded below. An empty box collapses its row to 0, and a filled one
    ''' gets 26.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_AfterSelectEvent() Handles SlcMultiCombo_Customer.AfterSelectEvent
        ' When detail lines are linked, picking a customer empties the detail grid.
        If DetailLinked = 1 Then Grd_SaleTax.RowCount = 0

        ' The customer row is joined to its type for the type name. When no row is found,
        ' PrevBalanceInTrans_Visible is reset to 0 and the customer text boxes keep their old
        ' values.
        Dim ds As DataSet = MyDataSet("select *,customer_type.customertype_name from customers inner join customer_type on customers.customertype_id=customer_type.customertype_id where customer_id=" + MyConvertToDecimal(SlcMultiCombo_Customer.MyId).ToString, "customers")
        If ds.Tables(0).Rows.Count > 0 Then
            Txt_CustomerDetail.Text = ds.Tables(0).Rows(0).Item("customer_address")
            Txt_CustomerCellNo.Text = ds.Tables(0).Rows(0).Item("customer_cellno")
            txt_CustType.Text = ds.Tables(0).Rows(0).Item("customertype_name")
            If CustomersLetterheadLink_Enabled = 1 Then
                ShowComboText(Cmb_LetterHead, ds.Tables(0).Rows(0).Item("LetterHead_id"))
            End If
            ' This per-customer flag is one of the two conditions Update_PreviousBalance checks
            ' before showing the balance.
            PrevBalanceInTrans_Visible = ds.Tables(0).Rows(0).Item("PrevBalanceInTrans_Visible")
            If DeliveryRoute_Visible = 1 Then 'load delivery route name
                ' The route name is looked up in customer_type using the customer's
                ' DeliveryRoute_Id, and is blank when no such row exists.
                Dim ds_DeliveryRoute As DataSet = MyDataSet("select customertype_name from customer_type where customertype_id=" & ds.Tables(0).Rows(0).Item("DeliveryRoute_Id"), "customer_type")
                If ds_DeliveryRoute.Tables(0).Rows.Count > 0 Then
                    Txt_DeliveryRoute.Text = ds_DeliveryRoute.Tables(0).Rows(0).Item(0)
                Else
                    Txt_DeliveryRoute.Text = ""
                End If
            End If

        Else
            PrevBalanceInTrans_Visible = 0
        End If
        ' GetPositionFromControl reports row -1 when the box is not placed in this layout, so each
        ' resize is guarded by Row >= 0.
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length = 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row >= 0 And Txt_CustomerDetail.Text.Length > 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerDetail).Row).Height = 26
        End If

        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length = 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 0
        End If
        If Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row >= 0 And Txt_CustomerCellNo.Text.Length > 0 Then
            Tlp_PartyName.RowStyles(Tlp_PartyName.GetPositionFromControl(Txt_CustomerCellNo).Row).Height = 26
        End If
        doAfterSelectingCustomer()

        ' While adding or editing, the payment term defaults to the one on this customer's most
        ' recent saletax_m row by dated. If the customer has no such row, the combo is left as it
        ' was.
        If SlcMultiCombo_Customer.MyId <> "" And Not AddorEdit = "" Then
            Dim ds_paymentterm As DataSet = MyDataSet("select PaymentTerm_Id from saletax_m where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId).ToString & " order by dated desc limit 1", "saletax_m")
            If ds_paymentterm.Tables(0).Rows.Count > 0 Then
                Common.ShowComboText(Cmb_PaymentTerms, ds_paymentterm.Tables(0).Rows(0).Item(0))
            End If
        End If

        ' For master-linked vouchers, the linked-transaction grid is refilled for the newly picked
        ' customer.
        If MasterLinked = 1 Then
            MasterLinked_Detail(MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Grd_LinkedTransM)
        End If
        If SubListOptions_Visible = 1 Then
            Dim ds_sublist As DataSet = MyDataSet("select SubList_ServerType,SubList_ConnectionString,SubList_DbName,SubList_TableName,SubList_IdFieldName,SubList_DetailFieldName   from customers where customer_id=" + MyConvertToDecimal(SlcMultiCombo_Customer.MyId).ToString, "customers")
            If ds_sublist.Tables(0).Rows.Count > 0 Then
                ' A server type other than blank or "-" switches to the sub-list employee panel.
                ' It stores the customer's connection string in MsConnectionString, clears the
                ' three employee boxes, locks name and detail, and leaves the id box editable.
                ' Otherwise the connection string is cleared and the name/cell panel follows
                ' CustNameCellNumber_visible.
                If ds_sublist.Tables(0).Rows(0).Item("SubList_ServerType") <> "" And ds_sublist.Tables(0).Rows(0).Item("SubList_ServerType") <> "-" Then
                    MsConnectionString = ds_sublist.Tables(0).Rows(0).Item("SubList_ConnectionString")
                    Tlp_PartyNameCustNameCellNumber.Visible = False
                    Tlp_SubListEmp.Visible = True
                    Txt_SubListEmpId.Text = ""
                    Txt_SubListEmpName.Text = ""
                    Txt_SubListEmpDetail.Text = ""
                    LockTextbox(Txt_SubListEmpName)
                    LockTextbox(Txt_SubListEmpDetail)
                    UnLockTextbox(Txt_SubListEmpId)
                Else
                    MsConnectionString = ""
                    Tlp_SubListEmp.Visible = False
                    Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
                End If
            Else
                ' A customer id with no row also hides the sub-list panel, but leaves
                ' MsConnectionString unchanged.
                Tlp_SubListEmp.Visible = False
                Tlp_PartyNameCustNameCellNumber.Visible = IIf(CustNameCellNumber_visible = 1, True, False)
            End If
        End If


    End Sub

    ''' <summary>
    ''' The balance panel appears only when both the global and the per-customer flags are 1, with
    ''' the balance taken as of the invoice date. If either flag is 0, both panels are hidden. Any
    ''' other value, such as 2 with the other flag at 1, leaves visibility unchanged.
    ''' </summary>
    Private Sub Update_PreviousBalance()
        If PreviousBalance_Visible = 1 And PrevBalanceInTrans_Visible = 1 Then
            Tlp_PreviousBal.Visible = True
            Tlp_TotalAfterPreviousBal.Visible = IIf(TotalAfterPreviousBal_visible = 1, True, False)
            show_partyBalance(Txt_PreviousBal, Dt_SaleTax.Value)

        ElseIf PreviousBalance_Visible = 0 Or PrevBalanceInTrans_Visible = 0 Then
            Tlp_PreviousBal.Visible = False
            Tlp_TotalAfterPreviousBal.Visible = False
        End If
    End Sub
End Class
