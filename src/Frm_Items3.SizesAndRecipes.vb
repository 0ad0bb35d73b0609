' Fills up to 25 size labels from the customer types under a chosen size, and manages a two-level
' recipe (master rows with detail rows) through two grids and separate add and edit dialogs.
' Master add, edit and delete first ask the rights table whether the logged-in user holds the
' matching access type for the voucher type in Me.Tag; a missing right reads as 0 and blocks the
' action. Entering a master grid cell reloads the detail grid for that master id, and each detail
' row carries an edit status in its last column. Tab-entry handlers only write log entries. The
' maintenance-parameter buttons open a dialog and then re-run the tree's AfterSelect handler.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    Private Sub Cmb_Sizes_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Sizes.SelectedValueChanged
        ' Because Or evaluates every operand, all three combos are tested, and the method returns
        ' unless company, year and size all hold numeric values, even though only the size value
        ' goes into the query.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Sizes.SelectedValue) Then Exit Sub
        Dim DS As DataSet
        Dim i As Integer
        ' The selected size id is joined straight into the SQL, so it must be numeric, which the
        ' guard above ensures. Each returned row gives a label caption and an id.
        DS = MyDataSet("select * from customer_type where head_coaid=" & Cmb_Sizes.SelectedValue, "customer_type")
        ' With no rows this block is skipped and i stays 0, so the clearing loop below blanks all
        ' 25 labels.
        If DS.Tables(0).Rows.Count > 0 Then
            Dim q As Integer = DS.Tables(0).Rows.Count - 1
            For i = 0 To q
                ' Row index 0 to 24 maps to Lbl_Size1 to Lbl_Size25. The caption goes to Text and
                ' the customertype_id goes to Tag. Rows past the 25th match no Case and are
                ' dropped.
                Select Case i
                    Case 0
                        Lbl_Size1.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size1.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 1
                        Lbl_Size2.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size2.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 2
                        Lbl_Size3.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size3.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 3
                        Lbl_Size4.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size4.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 4
                        Lbl_Size5.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size5.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 5
                        Lbl_Size6.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size6.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 6
                        Lbl_Size7.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size7.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 7
                        Lbl_Size8.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size8.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 8
                        Lbl_Size9.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size9.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 9
                        Lbl_Size10.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size10.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 10
                        Lbl_Size11.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size11.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 11
                        Lbl_Size12.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size12.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 12
                        Lbl_Size13.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size13.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 13
                        Lbl_Size14.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size14.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 14
                        Lbl_Size15.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size15.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 15
                        Lbl_Size16.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size16.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 16
                        Lbl_Size17.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size17.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 17
                        Lbl_Size18.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size18.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 18
                        Lbl_Size19.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size19.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 19
                        Lbl_Size20.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size20.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 20
                        Lbl_Size21.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size21.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 21
                        Lbl_Size22.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size22.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 22
                        Lbl_Size23.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size23.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 23
                        Lbl_Size24.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size24.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                    Case 24
                        Lbl_Size25.Text = DS.Tables(0).Rows(i).Item("customertype_name")
                        Lbl_Size25.Tag = DS.Tables(0).Rows(i).Item("customertype_id")
                End Select
            Next
        End If
            ' After the fill loop, i equals the row count (the For counter ends at q + 1).
            ' Counting s down from 25 to i + 1 blanks labels i + 1 to 25. For example, 3 rows fill
            ' Lbl_Size1 to Lbl_Size3, i ends at 3, and s runs 25 to 4, clearing Lbl_Size25 down to
            ' Lbl_Size4. With 25 or more rows the loop does not run.
            For s As Integer = 25 To i + 1 Step -1
                Select Case s - 1
                    Case 24
                        Lbl_Size25.Text = ""
                        ' A cleared label gets Tag 0, so a 0 tag marks an unused size slot, while
                        ' a filled slot holds a customertype_id.
                        Lbl_Size25.Tag = 0
                    Case 23
                        Lbl_Size24.Text = ""
                        Lbl_Size24.Tag = 0
                    Case 22
                        Lbl_Size23.Text = ""
                        Lbl_Size23.Tag = 0
                    Case 21
                        Lbl_Size22.Text = ""
                        Lbl_Size22.Tag = 0
                    Case 20
                        Lbl_Size21.Text = ""
                        Lbl_Size21.Tag = 0
                    Case 19
                        Lbl_Size20.Text = ""
                        Lbl_Size20.Tag = 0
                    Case 18
                        Lbl_Size19.Text = ""
                        Lbl_Size19.Tag = 0
                    Case 17
                        Lbl_Size18.Text = ""
                        Lbl_Size18.Tag = 0
                    Case 16
                        Lbl_Size17.Text = ""
                        Lbl_Size17.Tag = 0
                    Case 15
                        Lbl_Size16.Text = ""
                        Lbl_Size16.Tag = 0
                    Case 14
                        Lbl_Size15.Text = ""
                        Lbl_Size15.Tag = 0
                    Case 13
                        Lbl_Size14.Text = ""
                        Lbl_Size14.Tag = 0
                    Case 12
                        Lbl_Size13.Text = ""
                        Lbl_Size13.Tag = 0
                    Case 11
                        Lbl_Size12.Text = ""
                        Lbl_Size12.Tag = 0
                    Case 10
                        Lbl_Size11.Text = ""
                        Lbl_Size11.Tag = 0
                    Case 9
                        Lbl_Size10.Text = ""
                        Lbl_Size10.Tag = 0
                    Case 8
                        Lbl_Size9.Text = ""
                        Lbl_Size9.Tag = 0
                    Case 7
                        Lbl_Size8.Text = ""
                        Lbl_Size8.Tag = 0
                    Case 6
                        Lbl_Size7.Text = ""
                        Lbl_Size7.Tag = 0
                    Case 5
                        Lbl_Size6.Text = ""
                        Lbl_Size6.Tag = 0
                    Case 4
                        Lbl_Size5.Text = ""
                        Lbl_Size5.Tag = 0
                    Case 3
                        Lbl_Size4.Text = ""
                        Lbl_Size4.Tag = 0
                    Case 2
                        Lbl_Size3.Text = ""
                        Lbl_Size3.Tag = 0
                    Case 1
                        Lbl_Size2.Text = ""
                        Lbl_Size2.Tag = 0
                    Case 0
                        Lbl_Size1.Text = ""
                        Lbl_Size1.Tag = 0
                End Select
            Next
    End Sub

    Private Sub Tb_AddReceipe2M_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddReceipe2M.Click
        Add_Receipe2M()
    End Sub

    Private Sub Tb_DeleteReceipe2M_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_DeleteReceipe2M.Click
        delete_Receipe2M()
    End Sub

    Private Sub Tb_EditReceipe2M_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_EditReceipe2M.Click
        edit_Receipe2M()
    End Sub

    ''' <summary>
    ''' Opens the master recipe dialog in add mode after an Add-rights check. The dialog receives
    ''' this form, the table prefix items_receipe2 and the tag R2.
    ''' </summary>
    Private Sub Add_Receipe2M()
        If Not Tb_AddReceipe2D.Visible Then Exit Sub
        ' Returns the user's right_id for this voucher type and the Add access type. Me.Tag is
        ' joined into the SQL as the numeric voucher type id, and the user name goes in as a
        ' parameter.
        Dim Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " _
                                    & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' CInt turns a Nothing result (no rights row) into 0, so a missing row and a null right_id
        ' both deny access.
        Dim x = CInt(Cmd.ExecuteScalar)
        If x = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim f As New Frm_ItemsReceipeAddEdit3M
        With f
            .Text = "Add New " & Me.Text & " Receipe"
            .SourceForm = Me
            .Receipe_TableName = "items_receipe2"
            .SourceReceipe = "R2"
            .ShowDialog()
            ' ShowDialog blocks until the dialog closes, so Dispose runs only after the user is
            ' done.
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Deletes the selected master recipe and its details after a Delete-rights check, then removes
    ''' the row from the grid. Nothing happens when no row is current.
    ''' </summary>
    Private Sub delete_Receipe2M()
        Dim Cmd As MySqlCommand
        If Grd_Receipes2M.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_DeleteReceipe2D.Visible Then Exit Sub

        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " _
                                    & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim x = CInt(Cmd.ExecuteScalar)
        If x = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The master id is read from cell 0 of the current row. Both DELETE statements use that id
        ' before the grid row is removed, so the row index they read stays valid.
        Cmd = New MySqlCommand("delete from items_receipe2_m where items_receipem_id=" & Grd_Receipes2M.Rows(Grd_Receipes2M.CurrentCellAddress.Y).Cells(0).Value, conn)
        Cmd.ExecuteNonQuery()
        ' Detail rows are matched on items_receipem_id, the same id the detail grid loads by in
        ' Grd_Receipes2M_CellEnter.
        Cmd = New MySqlCommand("delete from items_receipe2_d where items_receipem_id=" & Grd_Receipes2M.Rows(Grd_Receipes2M.CurrentCellAddress.Y).Cells(0).Value, conn)
        Cmd.ExecuteNonQuery()

        Grd_Receipes2M.Rows.Remove(Grd_Receipes2M.CurrentRow)
    End Sub

    ''' <summary>
    ''' Opens the same master dialog with an Edit caption after an Edit-rights check. It needs a
    ''' current master row, but the row is not passed, so the dialog reads what it needs through
    ''' SourceForm.
    ''' </summary>
    Private Sub edit_Receipe2M()
        If Grd_Receipes2M.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_EditReceipe2D.Visible Then Exit Sub
        Dim Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " _
                                    & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim x = CInt(Cmd.ExecuteScalar)
        If x = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim f As New Frm_ItemsReceipeAddEdit3M
        With f
            .Text = "Edit " & Me.Text & " Receipe"
            .SourceForm = Me
            .Receipe_TableName = "items_receipe2"
            .SourceReceipe = "R2"
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub Tb_AddReceipe2D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddReceipe2D.Click
        Add_Receipe2D()
    End Sub

    Private Sub Tb_DeleteReceipe2D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_DeleteReceipe2D.Click
        delete_Receipe2D()
    End Sub

    Private Sub Tb_EditReceipe2D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_EditReceipe2D.Click
        edit_Receipe2D()
    End Sub

    ''' <summary>
    ''' Opens the detail recipe dialog in add mode with the same table prefix and R2 tag as the
    ''' master dialog. There is no rights query on this path.
    ''' </summary>
    Private Sub Add_Receipe2D()
        If Not Tb_AddReceipe2D.Visible Then Exit Sub
        Dim f As New Frm_ItemsReceipeAddEdit3D
        With f
            .Text = "Add New " & Me.Text & " Receipe"
            .SourceForm = Me
            .SourceReceipe = "R2"
            .Receipe_TableName = "items_receipe2"
            .ShowDialog()
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Deletes one detail row by items_receiped_id, taken from cell 0 of the current detail row,
    ''' then removes it from the grid.
    ''' </summary>
    Private Sub delete_Receipe2D()
        Dim Cmd As MySqlCommand
        If Grd_Receipes2D.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_DeleteReceipe2D.Visible Then Exit Sub
        Cmd = New MySqlCommand("delete from items_receipe2_d where items_receiped_id=" & Grd_Receipes2D.Rows(Grd_Receipes2D.CurrentCellAddress.Y).Cells(0).Value, conn)
        Cmd.ExecuteNonQuery()
        Grd_Receipes2D.Rows.Remove(Grd_Receipes2D.CurrentRow)
    End Sub

    ''' <summary>
    ''' Opens the detail dialog with an Edit caption. The guard checks for a current master row, not
    ''' a current detail row.
    ''' </summary>
    Private Sub edit_Receipe2D()
        If Grd_Receipes2M.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_EditReceipe2D.Visible Then Exit Sub
        Dim f As New Frm_ItemsReceipeAddEdit3D
        With f
            .Text = "Edit " & Me.Text & " Receipe"
            .SourceForm = Me
            .Receipe_TableName = "items_receipe2"
            .SourceReceipe = "R2"
            .ShowDialog()
            ' Read after ShowDialog returns. When AddorEdit holds Add, the current detail row's
            ' last column (the status column that CellEnter fills with Original) is set to
            ' Inserted. This relies on the status being the grid's last column.
            If AddorEdit = "Add" Then
                Grd_Receipes2D.Rows(Grd_Receipes2D.CurrentCellAddress.Y).Cells(Grd_Receipes2D.ColumnCount - 1).Value = Detail_EditStatus.Inserted
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Runs on every cell entry, so moving between cells of the same master row reloads its details
    ''' as well. A master id of 0 or empty (MyConvertToDecimal gives 0) leaves the detail grid as it
    ''' is.
    ''' </summary>
    Private Sub Grd_Receipes2M_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_Receipes2M.CellEnter
        If Grd_Receipes2M.CurrentCellAddress.Y < 0 Or MyConvertToDecimal(Grd_Receipes2M.Rows(Grd_Receipes2M.CurrentCellAddress.Y).Cells(0).Value) = 0 Then Exit Sub
        Dim Cmd As New MySqlCommand
        Dim Ds As New DataSet
        Dim Da As New MySqlDataAdapter
        ' The detail grid is emptied before refilling, so rows from the previously selected master
        ' never mix with the new ones.
        Grd_Receipes2D.RowCount = 0

        ' Inner joins to items, vouchertype and items_unit mean a detail row whose item, item
        ' voucher type or unit is missing is not shown.
        Cmd = New MySqlCommand("SELECT items_receipe2_d.*, items.vouchertype_id, vouchertype.vouchertype_name, items.item_name, items_unit.uom_name FROM items_receipe2_d INNER JOIN items ON items_receipe2_d.item_id = items.item_id INNER JOIN vouchertype on items.vouchertype_id=vouchertype.vouchertype_id INNER JOIN items_unit ON items_receipe2_d.qty_unitid = items_unit.itemunit_id WHERE items_receipe2_d.items_receipem_id = " & Grd_Receipes2M.Rows(Grd_Receipes2M.CurrentCellAddress.Y).Cells(0).Value, conn)
        Da.SelectCommand = Cmd
        Da.Fill(Ds, "items_receipe2_d")

        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = Ds.Tables(0).Rows(i)
            ' The 11 values must match the detail grid's column order. The last value is the edit
            ' status, which edit_Receipe2D later finds by ColumnCount - 1. Every loaded row starts
            ' as Original.
            Grd_Receipes2D.Rows.Add(row.Item("items_receiped_id"), _
                               row.Item("items_receipem_id"), _
                               row.Item("vouchertype_id"), _
                               row.Item("vouchertype_name"), _
                               row.Item("item_id"), _
                               row.Item("item_name"), _
                               row.Item("qty"), _
                               row.Item("qty_unitid"), _
                               row.Item("uom_name"), _
                               row.Item("seq_id"), _
                               Detail_EditStatus.Original)
        Next
        Grd_Receipes2D.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Receipes2D.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Header-click sorting is turned off on every column, so rows stay in the order they were
        ' added from the query.
        For Each c As DataGridViewColumn In Grd_Receipes2D.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    Private Sub Tab_mainEntry_Enter(sender As Object, e As EventArgs) Handles Tab_mainEntry.Enter
        ' Writes a log entry for this voucher type when the tab gains focus. The sibling handlers
        ' below do the same with their own labels.
        Log(Me.Tag, "ENTRY TAB SELECTED", "")
    End Sub

    Private Sub Tab_mainStatus_Enter(sender As Object, e As EventArgs) Handles Tab_mainStatus.Enter
        Log(Me.Tag, "TAB STATUS SELECTED", "")
    End Sub

    Private Sub Tab_OpeningBalance_Enter(sender As Object, e As EventArgs) Handles Tab_OpeningBalance.Enter
        Log(Me.Tag, "TAB OPENING BALANCE SELECTED", "")
    End Sub

    Private Sub Tab_Options_Enter(sender As Object, e As EventArgs) Handles Tab_Options.Enter
        Log(Me.Tag, "TAB OPTIONS SELECTED", "")
    End Sub

    Private Sub Tab_Receipes_Enter(sender As Object, e As EventArgs) Handles Tab_Receipes.Enter
        Log(Me.Tag, "TAB RECEIPE SELECTED", "")
    End Sub

    Private Sub Tab_Setup_Enter(sender As Object, e As EventArgs) Handles Tab_Setup.Enter
        Log(Me.Tag, "TAB SETUP SELECTED", "")
    End Sub

    ''' <summary>
    ''' Logs the action with the item name and display id, then opens the maintenance-parameter
    ''' dialog with this form as its source.
    ''' </summary>
    Private Sub Tb_AddMaintenanceParamD_Click(sender As Object, e As EventArgs) Handles Tb_AddMaintenanceParamD.Click
        If Not Tb_AddMaintenanceParamD.Visible Then Exit Sub
        Log(Me.Tag, "ADD MAINTENANCE PARAMETERS", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

        Dim f As New Frm_ItemsMaintenanceParameters3
        With f
            .Text = "Add New " & Me.Text & " Maintenance Parameter"
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With

        ' Called after the dialog is disposed, passing the dialog as sender and Nothing as event
        ' args, so the AfterSelect handler must not depend on e.
        Tvw_COA_AfterSelect(f, Nothing)
    End Sub

    Private Sub Tb_EditMaintenanceParamD_Click(sender As Object, e As EventArgs) Handles Tb_EditMaintenanceParamD.Click
        ' Edit needs a current row in the parameters grid. The dialog receives no row, only this
        ' form through SourceForm.
        If Grd_MaintenanceParameters.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_EditMaintenanceParamD.Visible Then Exit Sub
        Log(Me.Tag, "EDIT MAINTENANCE PARAMETERS", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

        Dim f As New Frm_ItemsMaintenanceParameters3
        With f
            .Text = "Edit " & Me.Text & " Maintenance Parameter"
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With

        ' Runs the tree's selection handler again after editing, in the same way as the add path.
        Tvw_COA_AfterSelect(f, Nothing)
    End Sub
End Class
