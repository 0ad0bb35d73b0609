' Manages the journal and settlement detail grids of the payment/receipt voucher form, along with
' record navigation, save/revert, find and voucher numbering. Deleting a journal row first checks
' both settlement tables for the row's left-side and right-side detail ids. It then either stages
' the change in the grids or, in direct-save mode, deletes it in the database at once. Each
' settlement add, edit or delete first runs the same rights query for the voucher type held in
' Me.Tag and the logged-in user name, then opens a modal dialog or deletes directly. Update_Net
' runs after each change to the grid contents. Navigation moves RowPosition through
' ds_JV.Tables(0) and reloads the form through Fill_All.
Imports System.Data.OleDb
Imports System.Net.Mime
Imports MySql.Data.MySqlClient


Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each journal row carries two detail ids, "Id2-left side" and "Id2-Right side", and each id
    ''' is checked against both settlement tables, so four lookups run before the delete is
    ''' confirmed; a DBNull id is looked up as 0.
    ''' </summary>
    Private Sub delete_JVd()
        If Grd_JV.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_DeleteJVd.Visible = False Then Exit Sub
        ' The scalar is a row count, so one or more settlement rows that point at this voucher
        ' type and this detail id is enough to refuse the delete.
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(count(SaleTaxMsettlement_id),0) FROM saletax_m_settlement WHERE Against_VoucherTypeId=@VoucherTypeId and Against_mId=@Against_mId", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-left side").Value), 0, Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-left side").Value))
        If cmd.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If
        cmd = New MySqlCommand("SELECT ifnull(count(vouchersettlement_id),0) FROM vouchers_d_settlement WHERE Against_VoucherTypeId=@VoucherTypeId and Against_mId=@Against_mId", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-left side").Value), 0, Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-left side").Value))
        If cmd.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If
        cmd = New MySqlCommand("SELECT ifnull(count(SaleTaxMsettlement_id),0) FROM saletax_m_settlement WHERE Against_VoucherTypeId=@VoucherTypeId and Against_mId=@Against_mId", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value), 0, Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value))
        If cmd.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If
        cmd = New MySqlCommand("SELECT ifnull(count(vouchersettlement_id),0) FROM vouchers_d_settlement WHERE Against_VoucherTypeId=@VoucherTypeId and Against_mId=@Against_mId", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value), 0, Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value))
        If cmd.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found in Settlement.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The delete goes ahead only after all four settlement checks pass and the user confirms.
        Dim result = MessageBox.Show("Are you Sure ?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' 6 is the numeric value of DialogResult.Yes.
        If result = 6 Then

            ' When SaveDirect_Enabled is 0, changes stay in the grids until the voucher is saved;
            ' otherwise the database is changed immediately.
            If SaveDirect_Enabled = 0 Then
                ' In Edit mode the rows already exist in the database, so they are marked Deleted
                ' and hidden rather than removed, leaving the edit status in the grid.
                If AddorEdit = "Edit" Then
                    ' Mark editstatus 
                    For i As Integer = 0 To Grd_Settlement.RowCount - 1
                        ' A settlement row belongs to this journal row when its d_id equals the
                        ' journal row's right-side id; the forward loop is fine here because rows
                        ' are only hidden, never removed.
                        If Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value = Grd_Settlement.Rows(i).Cells("d_id").Value Then
                            Grd_Settlement.Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Deleted 'Deleted
                            Grd_Settlement.Rows(i).Visible = False
                        End If
                    Next
                    Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Deleted 'Deleted
                    Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Visible = False
                ElseIf AddorEdit = "Add" Then
                    ' delete records from grids

                    For i As Integer = Grd_Settlement.RowCount - 1 To 0 Step -1
                        If Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value = Grd_Settlement.Rows(i).Cells("d_id").Value Then
                            Grd_Settlement.Rows.Remove(Grd_Settlement.Rows(i))
                        End If
                    Next
                    Grd_JV.Rows.Remove(Grd_JV.CurrentRow)
                End If
            Else
                ' Direct mode removes both sides' detail rows in one statement by listing the two
                ' voucher_id2 values in the IN clause, then drops the grid row.
                ExecuteQuery("delete from vouchers_d where voucher_id2 in (" & Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-left side").Value & "," & Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value & ")")
                Grd_JV.Rows.Remove(Grd_JV.CurrentRow)
            End If
            Update_Net()

        End If
    End Sub

    Private Sub Tb_AddSettlementd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddSettlementd.Click
        Add_Settlementd()
    End Sub
    ''' <summary>
    ''' The rights lookup joins rights to vouchertype on module_id and filters by voucher type, user
    ''' and access type 'Add'. If no row matches, ExecuteScalar returns Nothing, which becomes 0
    ''' when assigned to an Integer, so a user with no matching right is refused.
    ''' </summary>
    Private Sub Add_Settlementd()
        If Tb_AddSettlementd.Visible = False Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE" _
         & " (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim RightId As Integer = cmd.ExecuteScalar
        If RightId = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The dialog receives this form as SourceForm. Forms shown with ShowDialog are not
        ' disposed when they close, hence the explicit Dispose once the dialog returns.
        Dim OBJ As New Frm_PaymentReceiptVoucherAddEdit3Settlement
        OBJ.Text = "Add New " & Me.Text
        OBJ.SourceForm = Me
        OBJ.ShowDialog()
        OBJ.Dispose()
        Update_Net()
    End Sub
    Private Sub Tb_EditSettlementd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditSettlementd.Click
        edit_Settlementd()
    End Sub
    ''' <summary>
    ''' Fills the settlement dialog from the selected Grd_Settlement row before showing it. The fill
    ''' order matters: fill_AgainstVoucher and Cmb_Currency_DropDown load each combo's items before
    ''' ShowComboText selects a value in it, so the stored id has an item to match.
    ''' </summary>
    Private Sub edit_Settlementd()
        If Grd_Settlement.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_EditSettlementd.Visible = False Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE" _
            & " (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim RightId As Integer = cmd.ExecuteScalar
        If RightId = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim OBJ As New Frm_PaymentReceiptVoucherAddEdit3Settlement
        OBJ.Text = "Edit " & Me.Text
        OBJ.SourceForm = Me
        With OBJ

            .Text = "Edit " & Me.Text
            .fill_AgainstVoucher()
            Common.ShowComboText(.cmb_AgainstVoucher, Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("Against_VoucherTypeId").Value)

            ' The multi-select combo is given the stored id and display text directly, not through
            ' a lookup.
            .SlcMultiCombo_AgainstVoucher.MyId = Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("Against m_id").Value
            .SlcMultiCombo_AgainstVoucher.MyText = Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("Link Detail").Value
            .Cmb_Currency_DropDown(Me, Nothing)
            Common.ShowComboText(.Cmb_Currency, Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("Curr_Id").Value)
            .Txt_Amount.Text = MyConvertToDecimal(Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("Amount").Value)
            .Txt_VoucherId2.Text = Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("d_id").Value
            .Txt_Seq.Text = Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("Seq_Id").Value
            .Txt_ParentVoucherId2.Text = Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("m_id").Value
            .ShowDialog()
            ' After the dialog closes, in Add mode the current settlement row is marked Inserted,
            ' and Update_Net runs before the dialog is disposed.
            If AddorEdit = "Add" Then
                Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("Edit_Status").Value = Detail_EditStatus.Inserted ' Inserted
            End If
            Update_Net()
            .Dispose()
        End With
    End Sub
    Private Sub Tb_DeleteSettlementd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteSettlementd.Click
        delete_Settlementd()
    End Sub
    ''' <summary>
    ''' Needs the 'Delete' right and a confirmation. The settlement row is then deleted from
    ''' vouchers_d_settlement straight away, keyed by the row's "m_id" cell, whatever
    ''' SaveDirect_Enabled holds, and removed from the grid.
    ''' </summary>
    Private Sub delete_Settlementd()
        If Grd_Settlement.CurrentCellAddress.Y < 0 Then Exit Sub
        If Tb_DeleteSettlementd.Visible = False Then Exit Sub
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE" _
               & " (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim RightId As Integer = cmd.ExecuteScalar
        If RightId = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim result = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            Dim cmd1 As New MySqlCommand("delete from vouchers_d_settlement where vouchersettlement_id=@vouchersettlement_id", conn)
            cmd1.Parameters.AddWithValue("@vouchersettlement_id", Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells("m_id").Value)
            cmd1.ExecuteNonQuery()
            Grd_Settlement.Rows.Remove(Grd_Settlement.CurrentRow)
            Update_Net()
        End If
    End Sub
    Private Sub Grd_JV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_JV.DoubleClick
        edit_JVd()
    End Sub

    ''' <summary>
    ''' Numeric-keypad minus and Delete both delete, keypad plus adds and F2 edits; the settlement
    ''' grid below uses the same key map.
    ''' </summary>
    Private Sub Grd_JV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_JV.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_JVd()
            Case Keys.Add
                Add_JVd()
            Case Keys.Delete
                delete_JVd()
            Case Keys.F2
                edit_JVd()
        End Select
    End Sub

    Private Sub Grd_Settlement_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Settlement.DoubleClick
        edit_Settlementd()
    End Sub

    Private Sub Grd_Settlement_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_Settlement.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_Settlementd()
            Case Keys.Add
                Add_Settlementd()
            Case Keys.Delete
                delete_Settlementd()
            Case Keys.F2
                edit_Settlementd()
        End Select
    End Sub

    ''' <summary>
    ''' RowPosition is a zero-based index into ds_JV.Tables(0); each navigation button sets it and
    ''' passes it to Fill_All as the second argument.
    ''' </summary>
    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' The position is decremented first and then clamped: at position 0 it becomes -1, the
        ' message shows, it is reset to 0 and nothing is reloaded.
        RowPosition -= 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
            Exit Sub
        End If
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        ' Clamped the same way at the top: with 5 rows and RowPosition at 4, the step to 5 exceeds
        ' 4, so it is set back to 4 without reloading.
        RowPosition += 1
        If RowPosition > ds_JV.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_JV.Tables(0).Rows.Count - 1
            Exit Sub
        End If
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click

        RowPosition = ds_JV.Tables(0).Rows.Count - 1
        Fill_All(0, RowPosition, 0, 0)
    End Sub

    Private Sub Tb_CmbFiscalYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Answering Yes runs the same path as the Save button; No reverts through revert_JV.
    ''' </summary>
    Private Sub Tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        Dim response = MsgBox("Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If response = MsgBoxResult.Yes Then
            Tb_Save_Click(sender, e)
        Else
            revert_JV()
        End If
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_JV()
    End Sub

    ''' <summary>
    ''' Needs the 'Search' right; the request is logged as FIND under the voucher type and the list
    ''' tab is brought forward.
    ''' </summary>
    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE" _
      & " (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim RightId As Integer = cmd.ExecuteScalar
        If RightId = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "FIND", "")

        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_List")
    End Sub


    Private Sub Dt_Voucher_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dt_Voucher.LostFocus
        ' Only in direct-save mode and for a voucher with a positive id; a voucher not yet saved
        ' has no row in vouchers_m to update. The form is refreshed after the date is written.
        If Me.SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_VoucherId.Text) > 0 Then
            ExecuteQuery("update vouchers_m set dated='" & MySqlDateTime(Dt_Voucher.Value) & "' where voucher_id=" & MyConvertToDecimal(Txt_VoucherId.Text))
            Tb_Refresh_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the voucher number from the prefix, the month of the chosen date and a suffix one
    ''' above the highest suffix used for the same company, fiscal year, month and voucher type. If
    ''' that month's vouchers use suffixes 1 to 7, the suffix becomes 8; with none, ifnull gives 0 +
    ''' 1 = 1.
    ''' </summary>
    Private Sub Dt_Voucher_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dt_Voucher.ValueChanged
        Txt_VoucherPrefix.Text = Voucher_Prefix
        Txt_VoucherMonth.Text = Month(Dt_Voucher.Value)

        ' The suffix is recomputed on every date change, so moving a voucher to another month
        ' gives it the next number in that month's series.
        Dim cmd As MySqlCommand = New MySqlCommand("select ifnull(max(vno_suffix),0)+1 from vouchers_m where companies_id= @companies_id and fiscalyear_id=@fiscalyear_id and month(dated)=@month and vouchertype_id=(@VoucherTypeId)", conn)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@month", Month(Dt_Voucher.Value))
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        Txt_VoucherSuffix.Text = cmd.ExecuteScalar
    End Sub

    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub

    ''' <summary>
    ''' Shared by both the company and fiscal year combos; nothing is cleared or reloaded until both
    ''' hold numeric ids, such as while either one is still empty.
    ''' </summary>
    Private Sub Cmb_Fiscalyear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Blank_All()
        Tb_Refresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The company and fiscal year lists are reloaded each time the dropdown opens, so rows added
    ''' elsewhere appear without reopening the form.
    ''' </summary>
    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

End Class
