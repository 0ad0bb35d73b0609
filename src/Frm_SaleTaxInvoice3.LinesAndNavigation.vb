' Handles the detail lines of the sale tax invoice grid, moving between records, and the toolbar
' buttons. Each add, edit, delete or search first asks the rights table whether the user in
' Connect_to_Application.Txt_Id may do it for the voucher type in Me.Tag, and any returned row
' counts as allowed. It then logs the action. Add and edit open a child form, either filling
' Panel1 over the grid or as its own window. Delete changes Grd_SaleTax and Grd_Serial in
' different ways, depending on SaveDirect_Id and AddorEdit. Navigation moves RowPosition through
' the default view of ds_saletax and reloads the form through Fill_All.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Private Sub Add_saletaxd()
        ' Nothing happens while the detail toolbar is hidden. The edit and delete routines use the
        ' same test to decide whether detail changes are allowed at all.
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub
        ' When the representative field is in use (Rep_Visible = 1), a line cannot be added until
        ' a representative is chosen. The method exits without any message.
        If (Rep_Visible = 1 And Cmb_Representative.SelectedIndex = -1) Then Exit Sub

        '-----Add Linked item
        Select Case DetailLinked '0 = master/detail ; 1 = master/Linked detail
            Case 0
                ' Only the row count is checked. ifnull turns a null right_id into 0, but the row
                ' still exists, so access is still granted. The user name is escaped and the
                ' voucher type id from Me.Tag is inserted as it is.
                Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add Item'))", "rights")
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Common.Log(Me.Tag, "Add Item", "")
                ' The child receives this form as SourceForm, so the line it creates is linked
                ' back to this invoice.
                Dim MyChild As New Frm_SaleTaxInvoiceAddEdit3
                MyChild.SendToBack()

                MyChild.Text = "Add New " & Me.Text
                MyChild.Name = "Frm_Child"
                MyChild.SourceForm = Me

                ' With appearance 1 the editor is placed inside Panel1 with no border and fills
                ' the panel over the grid, and the code carries on at once. With appearance 2 it
                ' is a modal window. With any other value the child is created but never shown.
                Select Case DetailScreenAppearance
                    Case 1
                        MyChild.TopLevel = False
                        MyChild.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                        Panel1.Controls.Add(MyChild)
                        MyChild.Location = Grd_SaleTax.Location
                        MyChild.Dock = DockStyle.Fill
                        MyChild.BackColor = Me.Panel1.BackColor

                        MyChild.Show()
                        MyChild.BringToFront()
                    Case 2
                        MyChild.BackColor = Me.Panel1.BackColor
                        MyChild.ShowDialog()
                        MyChild.BringToFront()

                End Select
                ' delete_saletaxd reads this flag to decide whether serial rows are removed
                ' together with their line. With the embedded editor it is set before the user has
                ' finished adding.
                If Grd_Serial.Visible Then Serialized_Inventory_Compact = 1 Else Serialized_Inventory_Compact = 0


            Case 1
                Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add Linked Item'))", "rights")
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Common.Log(Me.Tag, "Add Linked Item", "")

                ' The helper form is created by name and held as Object, so the members below are
                ' resolved at run time. If no form is returned, the add stops quietly.
                Dim MyChild As Object = New_HelperForm("Frm_SaleTaxInvoiceAddEdit_Dc4")
                If MyChild Is Nothing Then Exit Sub
                ' DetailLinked_VoucherTypeId is placed inside an IN list. The window title uses
                ' the name from the first row that comes back.
                Dim ds_x As DataSet = Common.MyDataSet("SELECT vouchertype_name from vouchertype where vouchertype_id in (" & DetailLinked_VoucherTypeId & ")", "vouchertype")

                MyChild.Text = "Select " & ds_x.Tables(0).Rows(0).Item(0)
                MyChild.Name = "Frm_Child"
                MyChild.SourceForm = Me
                Select Case DetailScreenAppearance
                    Case 1
                        MyChild.TopLevel = False
                        MyChild.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                        Panel1.Controls.Add(MyChild)
                        MyChild.Location = Grd_SaleTax.Location
                        MyChild.Dock = DockStyle.Fill
                    Case 2
                End Select

                MyChild.BackColor = Me.Panel1.BackColor
                MyChild.BringToFront()
                ' Only the embedded case clears TopLevel. Appearance 2, or any other value,
                ' therefore leaves the form top level, and it opens as a modal dialog.
                If MyChild.TopLevel Then MyChild.ShowDialog() Else MyChild.Show()

        End Select


        ' With an embedded child this runs while the child is still open, so the columns are sized
        ' for the grid as it was before the add.
        Common.Set_GridColumnAutoSizeMode(Grd_SaleTax)

    End Sub

    Private Sub edit_saletaxd()
        ' CurrentCellAddress.Y is -1 when the grid has no current row, for example when it is
        ' empty.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub

        '=============BOM Validations and Privileges
        If (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value >= 1 And BoM_Voucher_Edit = 0 And BoM2_Voucher_Edit = 0) Then
            ' A Trans # of 1 or more means the line is already saved. Unless either BoM edit
            ' setting allows it, the code counts saletax_d rows whose DcD_id points to this line.
            ' For example, Trans # 57 with two rows that reference it gives a count of 2, and the
            ' edit is refused.
            Dim ds_x As DataSet = Common.MyDataSet("SELECT ifnull(count(saletaxd_id),0) FROM saletax_d WHERE DcD_id=" & Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value, "saletax_d")

            If ds_x.Tables(0).Rows(0).Item(0) > 0 Then
                MsgBox("Cannot edit." & vbCrLf & "Reason: Reference found.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If


        Select Case DetailLinked '0 = master/detail ; 1 = master/Linked detail
            Case 0
                ' Plain master/detail invoices need the 'Edit Item' right. Linked details below
                ' need 'Edit Linked Item' instead.
                Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit Item'))", "rights")
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                ' The log entry names the customer, the displayed invoice number and the invoice
                ' date, so the edit can be traced to one document.
                Common.Log(Me.Tag, "Edit Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

                Dim My_Child As New Frm_SaleTaxInvoiceAddEdit3
                With My_Child
                    .Text = "Edit " & Me.Text
                    My_Child.Name = "Frm_Child"
                    .SourceForm = Me
                    Select Case DetailScreenAppearance
                        Case 1
                            My_Child.TopLevel = False
                            My_Child.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                            Panel1.Controls.Add(My_Child)
                            My_Child.Location = Grd_SaleTax.Location
                            My_Child.Dock = DockStyle.Fill
                        Case 2
                    End Select
                    My_Child.BackColor = Me.Panel1.BackColor
                    My_Child.BringToFront()
                    ' Embedded (1) the editor is shown as Add shows it; as a dialog, ShowDialog waits
                    ' for the child to close, so Update_net below sees the edited line.
                    If DetailScreenAppearance = 1 Then MY_Child.Show() Else MY_Child.ShowDialog()
                End With
                ' After a modal editor closes, this recalculates the invoice totals from the grid.
                ' With the embedded editor it runs right away, before the user saves anything.
                Update_net()

            Case 1
                ' Linked detail lines come from another voucher, so editing them needs their own
                ' right.
                Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit Linked Item'))", "rights")
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Common.Log(Me.Tag, "Edit Linked Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")

                Dim My_Child As New Frm_SaleTaxInvoiceAddEdit3
                With My_Child
                    .Text = "Edit " & Me.Text
                    .SourceForm = Me

                    ' The fields that tie a linked line to its source are locked: locations, item,
                    ' unit, barcode and the three discounts. Quantity stays editable only when
                    ' QtyEditableInLinkedDetail is not 0.
                    .SlcMultiCombo_FromLocation.Enabled = False
                    .SlcMultiCombo_ToLocation.Enabled = False

                    Common.LockTextbox(.Txt_Barcode)
                    If QtyEditableInLinkedDetail = 0 Then Common.LockTextbox(.Txt_Qty)

                    .SlcMultiCombo_Item.Enabled = False
                    .Cmb_Units.Enabled = False
                    Common.LockTextbox(.Txt_TradeOffer)
                    Common.LockTextbox(.Txt_DistDisc)
                    Common.LockTextbox(.Txt_SoleDisc)
                    ' Save & New is hidden, so the editor works on this single linked line and
                    ' cannot start a new one.
                    .Cmd_SaveNew.Visible = False


                    Select Case DetailScreenAppearance
                        Case 1
                            My_Child.TopLevel = False
                            My_Child.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                            Panel1.Controls.Add(My_Child)
                            My_Child.Location = Grd_SaleTax.Location
                            My_Child.Dock = DockStyle.Fill
                        Case 2
                    End Select
                    My_Child.BackColor = Me.Panel1.BackColor
                    My_Child.BringToFront()
                    ' The form is shown modeless in both appearances, so Update_net below runs
                    ' while the editor is still open.
                    MY_Child.Show()
                End With


                Update_net()

        End Select
        Common.Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub
    Public Sub delete_saletaxd()
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub

        ' If either the master or the detail is linked, the 'Del Linked Item' right is needed.
        ' Otherwise 'Del Item' is enough. The check and the log come before the reference test and
        ' before any confirmation.
        If MasterLinked = 1 Or DetailLinked = 1 Then
            Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Del Linked Item'))", "rights")
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Common.Log(Me.Tag, "Del Linked Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")
        Else
            Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Del Item'))", "rights")
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Common.Log(Me.Tag, "Del Item", SlcMultiCombo_Customer.MyText & " [INV #." & Txt_DisplayId.Text & "]" & " [DT # " & Dt_SaleTax.Value & "]")
        End If

        '=============BOM Validations and Privileges
        If (Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value >= 1 And BoM_Voucher_Delete = 0 And BoM2_Voucher_Delete = 0) Then
            ' This is the same reference test as in edit, but with the BoM delete settings. A
            ' saved line that another saletax_d row points to through DcD_id cannot be removed.
            Dim ds_x As DataSet = Common.MyDataSet("SELECT ifnull(count(saletaxd_id),0) FROM saletax_d WHERE DcD_id=" & Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value, "saletax_d")

            If ds_x.Tables(0).Rows(0).Item(0) > 0 Then
                MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If


        ' When SaveDirect_Id is 0, deletes only change the grid and reach the database on save.
        ' Any other value removes the stored row immediately. If AddorEdit is neither "Edit" nor
        ' "Add", this branch does nothing.
        If SaveDirect_Id = 0 Then
            If AddorEdit = "Edit" Then 'in edit mode
                ' In edit mode rows are marked Deleted and hidden, not removed, so the save can
                ' still find them and delete them from the database. Serial rows are matched to
                ' the line on Item # alone.
                If Serialized_Inventory_Compact = 1 Then
                    For x As Integer = 0 To Grd_Serial.Rows.Count - 1
                        If Grd_Serial.Rows(x).Cells("Item #").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value Then
                            Grd_Serial.Rows(x).Cells("Edit_Status").Value = Common.Detail_EditStatus.Deleted
                            Grd_Serial.Rows(x).Visible = False
                        End If
                    Next
                End If

                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Deleted
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Visible = False
            ElseIf AddorEdit = "Add" Then 'in ADD mode
                If Serialized_Inventory_Compact = 1 Then
                    ' This loop runs backwards so that RemoveAt does not move rows it has not yet
                    ' checked. For example, with matches at rows 1 and 2, removing row 2 first
                    ' leaves row 1 where it was.
                    For x As Integer = Grd_Serial.Rows.Count - 1 To 0 Step -1
                        If Grd_Serial.Rows(x).Cells("Item #").Value = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value Then
                            Grd_Serial.Rows.RemoveAt(x)
                        End If
                    Next
                End If
                ' In add mode nothing is stored yet, so the row is simply dropped. CurrentRow is
                ' the same row as index Y used above.
                Grd_SaleTax.Rows.Remove(Grd_SaleTax.CurrentRow)
            End If
        Else '--- Save Direct Mode
            ' A direct delete needs the saved id in Trans #. A row with no id yet (below 1) cannot
            ' be matched to a database row.
            If Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value < 1 Then
                MsgBox("Unable to delete" & vbCrLf & "Please reload the transaction and delete again", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim Msg As MsgBoxResult
            Msg = MsgBox("Are you sure, you want to delete the line", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then
                ' The database row is deleted before the grid row, and only after the user answers
                ' Yes. Answering No leaves both as they are.
                Common.ExecuteQuery("delete from saletax_d where saletaxd_id=" & Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value)
                Grd_SaleTax.Rows.Remove(Grd_SaleTax.CurrentRow)
            End If
        End If

    End Sub

    Private Sub Grd_saletax_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_SaleTax.KeyUp
        ' Key handling runs on KeyUp. Subtract and Delete both delete the line and then refresh
        ' the totals. Add and Space add a line. F2 edits through whichever edit button is visible.
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_saletaxd() : Update_net()
            Case Keys.Add, Keys.Space
                Add_saletaxd()
            Case Keys.Delete
                delete_saletaxd() : Update_net()
            Case Keys.F2
                If Tb_EditD.Visible Then edit_saletaxd() Else If Tb_EditD_SizeColor.Visible Then Edit_saletaxd_SizeColor()
            Case Keys.Up
                ' On KeyUp the grid has already moved, so Y = 0 means the user pressed Up on the
                ' top row. Focus then goes to the barcode box above the grid.
                If Grd_SaleTax.CurrentCellAddress.Y = 0 Then
                    Tb_TxtItemsBarcode.Focus()
                End If


        End Select
        ' Inline copy and paste needs the Ctrl key, inline editing turned on, and the form in Add
        ' or Edit mode.
        If e.Control And Inline_Editing = 1 And AddorEdit <> "" Then
            Select Case e.KeyCode
                Case Keys.C ' Copy method 
                    ' The clipboard array is resized on every pass and keeps only one entry. Slot
                    ' (0,0) holds the current column index and slot (0,1) holds a cell value. When
                    ' several cells are selected, the value from the last one enumerated is kept.
                    For Each c As DataGridViewTextBoxCell In Grd_SaleTax.SelectedCells

                        ReDim Preserve Clipboard_GrdSaleTax(1, 2)
                        Clipboard_GrdSaleTax(0, 0) = Grd_SaleTax.CurrentCellAddress.X
                        Clipboard_GrdSaleTax(0, 1) = c.Value
                    Next
                Case Keys.V ' Paste method
                    ' Paste works only when the current column is the column that was copied from.
                    ' It writes to the selected cells of that column only.
                    If Clipboard_GrdSaleTax(0, 0) = Grd_SaleTax.CurrentCellAddress.X And Clipboard_GrdSaleTax(0, 0) <> Nothing Then
                        For Each c As DataGridViewTextBoxCell In Grd_SaleTax.SelectedCells
                            If c.ColumnIndex = Grd_SaleTax.CurrentCellAddress.X Then
                                c.Value = Clipboard_GrdSaleTax(0, 1)
                                ' Each pasted row is marked Edited so that the save writes the new
                                ' value.
                                Grd_SaleTax.Rows(c.RowIndex).Cells(Grd_SaleTax.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Edited
                            End If
                        Next
                    End If
            End Select
        End If

    End Sub

    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        ' The list is refilled on every drop-down, so fiscal years added elsewhere appear. The
        ' selection is cleared after filling.
        fill_fiscalyear()
    End Sub
    Private Sub fill_fiscalyear()
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub

    Private Sub fill_Companies()
        ' This is filled the same way as the fiscal year list. Clearing the selection means no
        ' company is chosen until the user picks one.
        Common.FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Cmb_Company.SelectedIndex = -1
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    Private Sub Cmb_Company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Double-click behaves like F2: it uses whichever of the two edit buttons is visible.
    ''' </summary>
    Private Sub Grd_saletax_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_SaleTax.DoubleClick
        If Tb_EditD.Visible Then
            edit_saletaxd()
        ElseIf Tb_EditD_SizeColor.Visible Then
            Edit_saletaxd_SizeColor()
        End If

    End Sub

    Private Sub move2first()
        ' RowPosition indexes the default view of ds_saletax. Fill_All takes that position as its
        ' second argument and loads the record there.
        RowPosition = 0 : Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub move2previous()
        ' The position is stepped first and then checked. From 0 it becomes -1, the message
        ' appears, it is reset to 0, and nothing is reloaded.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If
    End Sub

    Private Sub move2next()
        RowPosition = RowPosition + 1
        ' With 5 records in the view, moving on from position 4 gives 5, which is above 4. The
        ' message appears and the position goes back to 4 without a reload.
        If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0, 0)
        End If
    End Sub

    Private Sub move2last()
        ' If the view is empty, Count - 1 is -1, and that value is passed to Fill_All.
        RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1 : Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' The navigation bar is hidden while the move runs. Afterwards it is shown only when
        ' NavigationBar_Visible is 1, so any other setting leaves it hidden. The other three move
        ' handlers follow the same pattern.
        Tb_Navigation.Visible = False
        move2first()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        Tb_Navigation.Visible = False
        move2previous()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
    End Sub

    Private Sub move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        Tb_Navigation.Visible = False
        move2next()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
    End Sub

    Private Sub move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        Tb_Navigation.Visible = False
        move2last()
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
    End Sub

    Private Sub tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        ' The header buttons only pass control to the routines that handle the whole invoice.
        Add_saletax()
    End Sub

    Private Sub tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_saletax()
    End Sub

    Private Sub tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_saletax()
    End Sub

    Private Sub tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_saletax()
    End Sub

    Private Sub tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        ' The save receives both flags as True and passes on the click's event arguments.
        save_saletax(True, True, e)
    End Sub

    Private Sub tb_AddD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddD.Click
        Add_saletaxd()
    End Sub

    Private Sub tb_DeleteD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteD.Click
        delete_saletaxd()
        ' Totals are recalculated even when the delete was refused or cancelled. In that case
        ' nothing has changed.
        Update_net()
    End Sub

    Private Sub tb_EditD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditD.Click
        edit_saletaxd()
    End Sub

    Private Sub tb_Find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        ' Search needs the 'Search' right, checked the same way as the detail actions.
        Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Common.Log(Me.Tag, "FIND", "")
        ' The input is converted to decimal and then to Int32. Convert.ToInt32 rounds a decimal to
        ' the nearest whole number, with halves going to the even one, so 12.5 becomes 12. A
        ' result of 0 ends the search. Any other number is passed to Fill_All as its third
        ' argument.
        Dim find As Int32 = Convert.ToInt32(Common.MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", , )))
        If find = 0 Then Exit Sub
        Fill_All(0, 0, find, 0)
    End Sub


End Class
