' Edits the Grd_JV grid in place and steps through the records in ds_JV. Contentcontrol_ComboBox
' lays a TextBox over the current cell. Its key handler commits the text and moves left or right,
' cancels on Escape, or on F4 swaps in a ComboBox of account names that reuses the same handler.
' Every commit marks the row Edited, then calls Update_Net and save_JV. Grid key-ups add or delete
' lines and copy or paste one value within a column, while the toolbar handlers change RowPosition
' before calling Fill_All, or save, revert and search.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sender is used late-bound as the grid. The panel's position is the current cell's display
    ''' rectangle plus the grid's own Top and Left, which puts it in the coordinates of the grid's
    ''' parent. For example, a cell at Left 30, Top 40 in a grid at Left 10, Top 100 gives a holder
    ''' at Left 40, Top 140.
    ''' </summary>
    Private Sub Contentcontrol_ComboBox(ByVal sender As Object)

        'create a holder
        Dim holder As New Panel
        ' The holder must share the grid's parent, or the offsets added below would not line up
        ' with the cell.
        holder.Parent = sender.Parent

        holder.BorderStyle = BorderStyle.None

        'positioning and such

        holder.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, _
                                                   sender.CurrentCellAddress.Y, _
                                                   True).Top + sender.top

        holder.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, _
                                                    sender.CurrentCellAddress.Y, _
                                                    True).Left + sender.left

        holder.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, _
                                                    sender.CurrentCellAddress.Y, _
                                                    True).Size

        holder.Visible = True
        holder.Name = "Holder_TxtBox"
        holder.BringToFront()

        'create the textbox
        Dim tbox As New TextBox
        tbox.Parent = holder

        tbox.Top = 0
        tbox.Left = 0
        ' The textbox fills the panel, so it covers the cell exactly.
        tbox.Size = holder.size

        'populate and set alignment
        tbox.Visible = True
        tbox.BringToFront()
        ' The text is read from Grd_JV using sender's address, so sender is expected to be Grd_JV
        ' itself.
        tbox.Text = Grd_JV.Rows(sender.CurrentCellAddress.Y).Cells.Item(sender.CurrentCellAddress.X).Value
        tbox.TextAlign = ToTextAlign(Grd_JV.Columns.Item(sender.CurrentCellAddress.X).DefaultCellStyle.Alignment)
        tbox.Focus()
        AddHandler tbox.KeyDown, AddressOf Contentcontrol_ComboBox_Keydown
    End Sub

    ''' <summary>
    ''' Both the overlay TextBox and the F4 ComboBox attach this handler, so sender.text is
    ''' whichever editor raised the key.
    ''' </summary>
    Private Sub Contentcontrol_ComboBox_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)

        If e.KeyCode = Keys.Left Then
            ' In the first column nothing is committed, and the key stays with the editor.
            If Grd_JV.CurrentCellAddress.X > 0 Then
                e.Handled = True
                ' The value is written before the move because CurrentCellAddress still points at
                ' the edited cell. Moving first would write the text into the neighbouring cell.
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Grd_JV.CurrentCellAddress.X).Value = sender.text
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                'Validating code
                Update_Net()
                'validating code
                Dispose_Holder(Panel1)
                ' The next line reads the shared Row and Col fields, so this call must leave the
                ' target cell there.
                GetNextVisibleCell(Grd_JV, Grd_JV.CurrentCellAddress.X, Grd_JV.CurrentCellAddress.Y, -1)
                Grd_JV.CurrentCell = Grd_JV.Rows(Row).Cells(Col)
                Grd_JV.Focus()
                AddorEdit = "Edit"
                ' Each committed cell switches the record to Edit mode and saves it at once.
                save_JV()
            End If
        ElseIf e.KeyCode = Keys.Right Or e.KeyCode = Keys.Enter Then
            ' In the last column, Right and Enter do nothing, and the editor stays open with its
            ' text uncommitted.
            If Grd_JV.CurrentCellAddress.X < Grd_JV.ColumnCount - 1 Then
                e.Handled = True
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Grd_JV.CurrentCellAddress.X).Value = sender.text
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                'Validating code
                Update_Net()
                'validating code
                Dispose_Holder(Panel1)
                GetNextVisibleCell(Grd_JV, Grd_JV.CurrentCellAddress.X, Grd_JV.CurrentCellAddress.Y, +1)
                Grd_JV.CurrentCell = Grd_JV.Rows(Row).Cells(Col)
                Grd_JV.Focus()
                AddorEdit = "Edit"
                save_JV()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape removes the editor without writing anything, so the cell keeps its old value.
            Dispose_Holder(Panel1)
            Grd_JV.Focus()
        ElseIf e.KeyCode = Keys.F4 Then
            ' The typed text is captured before Dispose_Holder runs, because it becomes the filter
            ' for the list below.
            Dim tex As String = sender.text
            Dispose_Holder(Panel1)

            '--Drop Down Code--
            'create a holder
            Dim holdercombo As New Panel
            ' The combo holder is placed in Panel1 and offset by Grd_JV's Top and Left, the same
            ' way as the textbox holder.
            holdercombo.Parent = Panel1

            holdercombo.BorderStyle = BorderStyle.None
            'positioning and such

            holdercombo.Top = Grd_JV.GetCellDisplayRectangle(Grd_JV.CurrentCellAddress.X, _
                                                       Grd_JV.CurrentCellAddress.Y, _
                                                       True).Top + Grd_JV.top

            holdercombo.Left = Grd_JV.GetCellDisplayRectangle(Grd_JV.CurrentCellAddress.X, _
                                                        Grd_JV.CurrentCellAddress.Y, _
                                                        True).Left + Grd_JV.Left

            holdercombo.Size = Grd_JV.GetCellDisplayRectangle(Grd_JV.CurrentCellAddress.X, _
                                                        Grd_JV.CurrentCellAddress.Y, _
                                                        True).Size

            holdercombo.Visible = True
            holdercombo.Name = "Holder_CmbBox"
            holdercombo.BringToFront()

            'create the Combobox
            Dim cmbcontrol As New ComboBox
            cmbcontrol.Parent = holdercombo

            cmbcontrol.DropDownStyle = ComboBoxStyle.DropDown
            cmbcontrol.FlatStyle = FlatStyle.Standard

            cmbcontrol.Top = 0
            cmbcontrol.Left = 0
            cmbcontrol.Size = holdercombo.Size


            'populate and set alignment
            cmbcontrol.Visible = True
            cmbcontrol.BringToFront()
            cmbcontrol.Items.Clear()

            ' Lists the distinct account names in pending vouchers for the current company and
            ' fiscal year. Empty text adds no filter; otherwise the escaped text is matched
            ' anywhere in the name, so typing cash lists every name containing cash.
            Dim ds As DataSet = MyDataSet("SELECT distinct coa_name FROM vouchers_d_pending inner join vouchers_m_pending on vouchers_m_pending.voucher_id=vouchers_d_pending.voucher_id where vouchers_m_pending.companies_id=" & Common.Company_Id & " and vouchers_m_pending.fiscalyear_id=" & Common.FiscalYear_id & IIf(tex = "", "", " and coa_name like '%" & MySqlHelper.EscapeString(tex) & "%'") & " order by coa_name", "vouchers_m_pending")
            For n As Integer = 0 To ds.Tables(0).Rows.Count - 1
                cmbcontrol.Items.Add(ds.Tables(0).Rows(n)("coa_name"))
            Next
            ' The list is opened and focused so the arrow keys can pick an entry straight away.
            cmbcontrol.DroppedDown = True
            cmbcontrol.Focus()


            ' Sharing the handler means Enter or Right commits the combo's text to the cell, and
            ' F4 again re-queries using the combo's current text.
            AddHandler cmbcontrol.KeyDown, AddressOf Contentcontrol_ComboBox_Keydown

        End If

    End Sub

    Private Sub Grd_JV_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Grd_JV.KeyUp

        Select Case e.KeyCode
            Case Keys.Subtract
                delete_JVd()
            Case Keys.Add
                Add_JVd()
            Case Keys.Delete
                delete_JVd()
            Case Keys.Enter
                ' Enter on the grid itself only moves one visible cell right; it writes nothing
                ' and does not save.
                If Grd_JV.CurrentCellAddress.X < Grd_JV.ColumnCount - 1 Then
                    e.Handled = True
                    GetNextVisibleCell(Grd_JV, Grd_JV.CurrentCellAddress.X, Grd_JV.CurrentCellAddress.Y, +1)
                    Grd_JV.CurrentCell = Grd_JV.Rows(Row).Cells(Col)
                    Grd_JV.Focus()
                End If
        End Select
        ' Copy and paste work only when Inline_Editing is 1 and AddorEdit is non-empty; a commit
        ' above sets it to Edit.
        If e.Control = True And Inline_Editing = 1 And AddorEdit <> "" Then
            Select Case e.KeyCode
                Case Keys.C
                    Dim obj As DataGridViewTextBoxCell
                    For Each obj In Grd_JV.SelectedCells
                        ' Each pass re-sizes the array and overwrites slots (0,0) and (0,1). After
                        ' the loop, it holds the current column index and the value of the last
                        ' selected cell enumerated.
                        ReDim Preserve Clipboard_GrdSaleTax(1, 2)
                        Clipboard_GrdSaleTax(0, 0) = Grd_JV.CurrentCellAddress.X
                        Clipboard_GrdSaleTax(0, 1) = obj.Value
                    Next

                Case Keys.V
                    ' Pasting needs the current column to match the column stored at copy time.
                    If Clipboard_GrdSaleTax IsNot Nothing AndAlso (Clipboard_GrdSaleTax(0, 0) = Grd_JV.CurrentCellAddress.X And Clipboard_GrdSaleTax(0, 0) <> Nothing) Then
                        Dim obj As DataGridViewTextBoxCell
                        For Each obj In Grd_JV.SelectedCells
                            ' Selected cells in other columns are skipped. Each pasted cell's row
                            ' gets the same Edited mark as a typed edit.
                            If obj.ColumnIndex = Clipboard_GrdSaleTax(0, 0) Then
                                obj.Value = Clipboard_GrdSaleTax(0, 1)
                                Grd_JV.Rows(obj.RowIndex).Cells(Grd_JV.Columns("Edit_Status").Index).Value = Detail_EditStatus.Edited
                            End If
                        Next
                    End If

            End Select
        End If

    End Sub

    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(0, RowPosition)
    End Sub
    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' Stepping back from 0 gives -1, which shows the message and resets the position to 0
        ' without reloading.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' With 5 rows, stepping from 4 gives 5, which is past the last index 4. The message is
        ' shown and the position stays at 4.
        If RowPosition > ds_JV.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_JV.Tables(0).Rows.Count - 1
        Else
            Fill_All(0, RowPosition)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        RowPosition = ds_JV.Tables(0).Rows.Count - 1
        Fill_All(0, RowPosition)
    End Sub
    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click

        ' Yes goes through Tb_Save_Click and so through save_JV; No discards the changes through
        ' revert_JV.
        Dim MsgRevert As MsgBoxResult = MsgBox("Do you want to save ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If MsgRevert = MsgBoxResult.Yes Then
            Tb_Save_Click(sender, e)
        Else
            revert_JV()
        End If
    End Sub
    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_JV()
    End Sub
    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click

        ' Returns the user's right id for the Search access type on the voucher type held in
        ' Me.Tag. ifnull turns a null id into 0.
        Dim Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", Common.conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' If no row matches, ExecuteScalar returns Nothing, which converts to 0 and counts as
        ' having no right.
        Dim Rights As Integer = Cmd.ExecuteScalar

        If Rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The search is logged and the list tab shown only after the rights check passes.
        Common.Log(Me.Tag, "FIND", "")
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_List")
    End Sub
End Class
