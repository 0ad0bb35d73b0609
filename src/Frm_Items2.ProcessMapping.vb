' Handles the item form's process-mapping toolbar actions. Each action looks up the current user's
' right of the needed access type ('Add', 'Edit' or 'Delete') for this form's voucher type, taken
' from Tag, and refuses with a message when none is found. Add and edit then open
' Frm_ItemsProcessMappingAddEdit modally, with this form as SourceForm. Delete asks for
' confirmation, deletes the items_internalmap row whose id is in the first cell of the current
' grid row, and then removes that row from the grid. Add and edit exit early while their toolbar
' button is hidden, and edit and delete need a current grid row.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports BarcodeLib
Partial Public Class Frm_Items2
    Inherits System.Windows.Forms.Form

    Private Sub Add_Itemsd_ProcessMapping()
        ' A hidden add button blocks this method for every caller, not only for the toolbar click.
        If Tb_AddProcessMapping.Visible = False Then
            Exit Sub
        End If
        Dim cmd_val As MySqlCommand
        Dim rights As Integer
        cmd_val = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmd_val.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd_val.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' With no matching rights row, ExecuteScalar returns Nothing, which converts to 0. A null
        ' right_id also becomes 0 through ifnull, so both cases count as no right.
        rights = cmd_val.ExecuteScalar

        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Log(Me.Tag, "ADD PROCESS MAPPING", Txt_Name.Text + " [" + Txt_DisplayId.Text + "]")
            Dim f As New Frm_ItemsProcessMappingAddEdit
            f.Text = ("Add New " + Text + " Process Mapping")
            f.SourceForm = Me
            ' The dialog runs modally and is disposed as soon as it closes.
            f.ShowDialog()
            f.Dispose()
        End If
    End Sub

    Private Sub Tb_EditProcessMapping_Click(sender As Object, e As EventArgs)
        edit_Itemsd_ProcessMapping()
    End Sub


    Private Sub edit_Itemsd_ProcessMapping()
        ' Y is -1 when the grid has no current cell, so editing needs a selected mapping row.
        If Grd_ProcessMapping.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        If Tb_EditProcessMapping.Visible = False Then
            Exit Sub
        End If
        Dim cmd_val As MySqlCommand
        Dim rights As Integer
        cmd_val = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd_val.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd_val.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        rights = cmd_val.ExecuteScalar

        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Log(Me.Tag, "EDIT PROCESS MAPPING", Txt_Name.Text + " [" + Txt_DisplayId.Text + "]")
            Dim f As New Frm_ItemsProcessMappingAddEdit
            f.Text = ("Edit " + Text + " Process Mapping")
            f.SourceForm = Me
            f.ShowDialog()
            f.Dispose()
        End If
    End Sub

    Private Sub Tb_DeleteProcessMapping_Click(sender As Object, e As EventArgs)
        ' This check runs before the rights query, so an empty selection never reaches the
        ' database.
        If Grd_ProcessMapping.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        Dim cmd_val As MySqlCommand
        Dim rights As Integer
        cmd_val = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd_val.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd_val.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        rights = cmd_val.ExecuteScalar
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim SQLQuery As String
        Dim w As Integer
        w = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' 6 is the value of DialogResult.Yes, so only a Yes answer deletes.
        If w = 6 Then
            ' The first cell of the current row holds the mapping id. It is joined into the SQL
            ' text rather than passed as a parameter.
            SQLQuery = "delete from items_internalmap where ItemsInternalMap_Id=" & Grd_ProcessMapping.Rows(Grd_ProcessMapping.CurrentCellAddress.Y).Cells(0).Value
            Common.ExecuteQuery(SQLQuery)
            ' The grid row is removed only after ExecuteQuery returns. If that call throws, the
            ' row stays on screen.
            Grd_ProcessMapping.Rows.Remove(Grd_ProcessMapping.CurrentRow)
        Else
            Exit Sub
        End If
    End Sub


End Class
