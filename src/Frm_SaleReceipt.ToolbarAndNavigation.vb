' Wires the sale receipt form's record-navigation and toolbar buttons to their handlers. The four
' move routines share the RowPosition index over the rows of the first table in ds_SaleReceipt and
' pass it to Fill_All to show that row. Header add, delete, edit, revert and save, and the
' detail-line add, delete and edit buttons, each hand off to one routine. Find first checks in the
' database that the logged-in user holds the Search right for this form's voucher type, then
' switches to the list tab.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    Private Sub move2first()
        RowPosition = 0
        Fill_All(RowPosition)
    End Sub
    Private Sub move2previous()
        ' Decrement first, then validate: from row 0 the index becomes -1, a message is shown, and
        ' it is reset to 0 without refilling the form.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(RowPosition)
        End If
    End Sub
    Private Sub move2next()
        RowPosition = RowPosition + 1
        ' Past the end is clamped: with 5 rows, moving from 4 gives 5 > 4, so the index returns to
        ' 4 and the form is not refilled.
        If RowPosition > ds_SaleReceipt.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
        Else
            Fill_All(RowPosition)
        End If
    End Sub
    Private Sub move2last()
        ' With no rows the index becomes -1 and is still passed to Fill_All.
        RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)
    End Sub
    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        Call move2first()
    End Sub
    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        Call move2previous()
    End Sub
    Private Sub move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        Call move2next()
    End Sub
    Private Sub move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        Call move2last()
    End Sub
    Private Sub tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Call Add_SaleReceipt()
    End Sub
    Private Sub tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Call Delete_SaleReceipt()
    End Sub
    Private Sub tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Call Edit_SaleReceipt()
    End Sub
    Private Sub tb_Revert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        Call revert_SaleReceipt()
    End Sub
    Private Sub tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        Call save_SaleReceipt()

    End Sub
    Private Sub tb_AddD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddD.Click
        Call Add_SaleReceiptd()
    End Sub
    Private Sub tb_DeleteD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteD.Click
        Call delete_SaleReceiptd()
    End Sub
    Private Sub tb_EditD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditD.Click
        Call edit_SaleReceiptd()
    End Sub
    Private Sub tb_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        ' Selects right_id for the user whose name is in Txt_Id on the login form, for this form's
        ' voucher type (Me.Tag), under the 'Search' access type; ifnull turns a null right_id into
        ' 0.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim dr As Integer
        ' Runs on the shared conn, which must already be open. If no row matches, ExecuteScalar
        ' returns Nothing and CInt gives 0, so the user is denied.
        dr = CInt(cmd.ExecuteScalar)
        If dr = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        Else

            Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_List")
        End If
    End Sub
End Class
