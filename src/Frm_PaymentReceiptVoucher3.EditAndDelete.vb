' Provides the edit, delete and add-line actions of a voucher form, working against the MySQL
' connection conn. Edit and delete each look up the current user's Edit or Delete right for the
' voucher type held in Me.Tag and write a log entry. They then refuse vouchers older than the
' back-date window. Delete also refuses if any grid row is referenced in a settlement table, asks
' for confirmation, then removes the master, its detail settlements and its details before
' reloading ds_JV and redisplaying through Fill_All. Add_JVd opens a modal entry dialog tied to
' this form and calls Update_Net once it closes.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

#Region "JV Method"

    ''' <summary>
    ''' Toolbar handler that only delegates to Edit_JV.
    ''' </summary>
    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_JV()
    End Sub

    ''' <summary>
    ''' Switches the loaded voucher into edit mode after checking rights, that a voucher is loaded
    ''' and the back-date rule, in that order.
    ''' </summary>
    Private Sub Edit_JV()

        Dim MycmdJV As MySqlCommand
        MycmdJV = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        MycmdJV.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        MycmdJV.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' If no rights row matches, ExecuteScalar gives Nothing, which converts to 0, so a missing
        ' row and a null right_id both block the edit.
        Dim IsEnabled As Integer = MycmdJV.ExecuteScalar()
        If IsEnabled = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        Else
            ' The log entry is written before the empty-id check, so an edit attempt is logged
            ' even when no voucher is loaded.
            Log(Me.Tag, "EDIT", Txt_VoucherPrefix.Text + "-" + Txt_VoucherMonth.Text + "-" + Txt_VoucherSuffix.Text)

            If Txt_VoucherId.Text = "" Then Exit Sub
            ' The limit applies only when BackDateEntry_Allowed is 1. With 30 days allowed, a
            ' voucher dated 31 days ago gives 31 > 30 and is blocked, while one dated exactly 30
            ' days ago passes.
            If DateDiff(DateInterval.Day, Dt_Voucher.Value, Now) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
                MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
                Exit Sub
            Else
                dispose_ROPanel()
                SetRecordStatus("unlock")
                ' AddorEdit is form-level state and stays set to "Edit" after this method returns.
                AddorEdit = "Edit"
            End If
        End If
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Delete_JV()
    End Sub

    ''' <summary>
    ''' Applies the same rights, logging and back-date gates as Edit_JV, then checks settlement
    ''' references before deleting anything.
    ''' </summary>
    Private Sub Delete_JV()

        Dim MycmdJV As MySqlCommand
        MycmdJV = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        MycmdJV.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        MycmdJV.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim IsEnabled As Integer = MycmdJV.ExecuteScalar()
        If IsEnabled = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        Else
            Log(Me.Tag, "DELETE", Txt_VoucherPrefix.Text + "-" + Txt_VoucherMonth.Text + "-" + Txt_VoucherSuffix.Text)

            If Txt_VoucherId.Text = "" Then Exit Sub
            If DateDiff(DateInterval.Day, Dt_Voucher.Value, Now) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
                MsgBox("Operations on back-dated entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim MysqlCommandSub6 As Object

            ' Each row's left and right detail ids are looked up in both settlement tables. Any
            ' count above zero exits before the confirmation prompt, so no rows are removed. An
            ' empty grid skips the loop entirely.
            For i As Integer = 0 To Grd_JV.RowCount - 1 Step +1

                MysqlCommandSub6 = New MySqlCommand("SELECT ifnull(count(SaleTaxMsettlement_id),0) FROM saletax_m_settlement WHERE Against_VoucherTypeId=@Against_VoucherTypeId and Against_mId=@Against_mId", conn)
                MysqlCommandSub6.Parameters.AddWithValue("@Against_VoucherTypeId", Me.Tag)
                ' A DBNull cell is sent as 0 rather than as a null parameter.
                MysqlCommandSub6.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(i).Cells("Id2-left side").Value), 0, Grd_JV.Rows(i).Cells("Id2-left side").Value))
                If (MysqlCommandSub6.ExecuteScalar > 0) Then
                    MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found in Settlement.", 64)
                    Exit Sub
                End If

                MysqlCommandSub6 = New MySqlCommand("SELECT ifnull(count(vouchersettlement_id),0) FROM vouchers_d_settlement WHERE Against_VoucherTypeId=@Against_VoucherTypeId and Against_mId=@Against_mId", conn)
                MysqlCommandSub6.Parameters.AddWithValue("@Against_VoucherTypeId", Me.Tag)
                MysqlCommandSub6.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(i).Cells("Id2-left side").Value), 0, Grd_JV.Rows(i).Cells("Id2-left side").Value))
                If (MysqlCommandSub6.ExecuteScalar > 0) Then
                    MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found in Settlement.", 64)
                    Exit Sub
                End If


                MysqlCommandSub6 = New MySqlCommand("SELECT ifnull(count(SaleTaxMsettlement_id),0) FROM saletax_m_settlement WHERE Against_VoucherTypeId=@Against_VoucherTypeId and Against_mId=@Against_mId", conn)
                MysqlCommandSub6.Parameters.AddWithValue("@Against_VoucherTypeId", Me.Tag)
                MysqlCommandSub6.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(i).Cells("Id2-Right side").Value), 0, Grd_JV.Rows(i).Cells("Id2-Right side").Value))
                If (MysqlCommandSub6.ExecuteScalar > 0) Then
                    MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found in Settlement.", 64)
                    Exit Sub
                End If

                MysqlCommandSub6 = New MySqlCommand("SELECT ifnull(count(vouchersettlement_id),0) FROM vouchers_d_settlement WHERE Against_VoucherTypeId=@Against_VoucherTypeId and Against_mId=@Against_mId", conn)
                MysqlCommandSub6.Parameters.AddWithValue("@Against_VoucherTypeId", Me.Tag)
                MysqlCommandSub6.Parameters.AddWithValue("@Against_mId", IIf(IsDBNull(Grd_JV.Rows(i).Cells("Id2-Right side").Value), 0, Grd_JV.Rows(i).Cells("Id2-Right side").Value))
                If (MysqlCommandSub6.ExecuteScalar > 0) Then
                    MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found in Settlement.", 64)
                    Exit Sub
                End If
            Next

            Dim msg As Long
            ' MessageBox.Show returns DialogResult.Yes, which has the same value (6) as vbYes, so
            ' the comparison below holds.
            msg = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = vbYes Then

                Dim Query_V_M As String
                ' The settlements delete must run before the vouchers_d delete. Its subquery finds
                ' voucher_id2 values in vouchers_d, and once those rows are gone it would match
                ' nothing.
                Query_V_M = "delete from vouchers_m where voucher_id=@voucher_id"
                Dim Cmd_V_M As New MySqlCommand(Query_V_M)
                Cmd_V_M.Parameters.AddWithValue("@voucher_id", Txt_VoucherId.Text)
                Cmd_V_M.Connection = conn
                Cmd_V_M.ExecuteNonQuery()

                Dim Query_V_D_S As String
                Query_V_D_S = "delete from vouchers_d_settlement where voucherd_id in (select voucher_id2 from vouchers_d where voucher_id=@voucher_id)"
                Dim Cmd_V_D_S As New MySqlCommand(Query_V_D_S)
                Cmd_V_D_S.Parameters.AddWithValue("@voucher_id", Txt_VoucherId.Text)
                Cmd_V_D_S.Connection = conn
                Cmd_V_D_S.ExecuteNonQuery()

                Dim Query_V_D As String
                Query_V_D = "delete from vouchers_d where voucher_id=@voucher_id"
                Dim Cmd_V_D As New MySqlCommand(Query_V_D)
                Cmd_V_D.Parameters.AddWithValue("@voucher_id", Txt_VoucherId.Text)
                Cmd_V_D.Connection = conn
                Cmd_V_D.ExecuteNonQuery()
                MessageBox.Show("Voucher deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The dataset is cleared and refilled from sqlCmd_JV, so the grid reflects the
                ' deletion.
                ds_JV.Reset()
                da_JV.SelectCommand = sqlCmd_JV
                da_JV.Fill(ds_JV, "vouchers_m")
                ' RowPosition is clamped to the new last row. For example, with 5 rows and
                ' RowPosition 4, deleting leaves 4 rows; since 4 <= 4, RowPosition becomes 3. An
                ' empty table sets it to -1.
                If ds_JV.Tables(0).Rows.Count <= RowPosition Then
                    RowPosition = ds_JV.Tables(0).Rows.Count - 1
                End If

                Fill_All(0, RowPosition, 0, 0)

            End If
        End If
    End Sub

    Private Sub Tb_AddJVd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_AddJVd.Click
        Add_JVd()
    End Sub

    ''' <summary>
    ''' Returns at once while the Tb_AddJVd button is hidden, so the dialog opens only when that
    ''' button is visible.
    ''' </summary>
    Private Sub Add_JVd()
        If Tb_AddJVd.Visible = False Then Exit Sub
        Dim AddJvd As New Frm_PaymentReceiptVoucherAddEdit3
        AddJvd.Text = "Add New " & Me.Text
        ' SourceForm gives the dialog a reference back to this form.
        AddJvd.SourceForm = Me

        ' ShowDialog blocks until the dialog closes, so Dispose and Update_Net run only after the
        ' user finishes adding.
        AddJvd.ShowDialog()

        AddJvd.Dispose()
        Update_Net()
    End Sub

    ''' <summary>
    ''' Toolbar handler that only delegates to edit_JVd.
    ''' </summary>
    Private Sub Tb_EditJVd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_EditJvd.Click
        edit_JVd()
    End Sub

#End Region

End Class
