' Handles the editing side of the cheque receipt/issue form: switching a saved voucher into edit
' mode, deleting a voucher, and adding, editing or removing its detail rows in the grid.
' Voucher-level actions first query the rights table for the voucher type in Me.Tag and the
' logged-in user name, then check record ownership, and only then act on the open record. Detail
' actions work on the grid through a modal add/edit dialog and recompute totals with Update_net
' afterwards. The fiscal-year and company combos are refilled from the database whenever they are
' opened.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    Private Sub Edit_SaleReceipt()

        'Check Rights
        Dim sqlComm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights" _
            & " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
            & " WHERE (vouchertype.vouchertype_id = @vouchertype_id)" _
            & " AND (rights.user_id = (select user_id from users where user_name=@user_name) )" _
            & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='" & "Edit" & "'))", conn)
        ' Me.Tag holds the voucher type id, so the rights found depend on which voucher type this
        ' form instance was opened for.
        sqlComm.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlComm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' A matching rights row gives a nonzero id; 0 means no Edit right for this user and
        ' voucher type.
        Dim IsAllowed As Integer = sqlComm.ExecuteScalar
        If IsAllowed = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If
        ' Editing is allowed to the record's owner or to a user for whom IsParentOfUser returns
        ' true with the owner; anyone else is refused.
        If RecordOwner_UserId <> CurrentUser_Id And Not IsParentOfUser(RecordOwner_UserId, CurrentUser_Id) Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If

        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        If Txt_Id.Text = "" Then
            Exit Sub
        End If

        ' Only after all checks pass are the read-only panel removed and the record unlocked, and
        ' AddorEdit set to "Edit", which makes detail deletions soft.
        dispose_ROPanel()
        SetRecordStatus("unlock")
        AddorEdit = "Edit"

    End Sub

    Private Sub Delete_SaleReceipt()

        'Check Rights
        Dim sqlComm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights" _
            & " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" _
            & " WHERE (vouchertype.vouchertype_id = @vouchertype_id)" _
            & " AND (rights.user_id = (select user_id from users where user_name=@user_name) )" _
            & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='" & "Delete" & "'))", conn)
        sqlComm.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlComm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim IsAllowed As Integer = sqlComm.ExecuteScalar
        If IsAllowed = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If
        If RecordOwner_UserId <> CurrentUser_Id And Not IsParentOfUser(RecordOwner_UserId, CurrentUser_Id) Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return
        End If

        If Txt_Id.Text = "" Then
            Exit Sub
        End If
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then
            Exit Sub
        End If

        Dim dialog As Integer
        ' Nothing is deleted unless the user answers Yes; any other answer falls through the
        ' Select Case.
        dialog = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        Select Case dialog
            Case vbYes
                'delete Master
                Dim sqlDeleteRow As String = "delete from chequereceiveissue_m where ChequeReceiveIssueM_id=@id"
                Dim sqlCommdeleteRow As New MySqlCommand(sqlDeleteRow)
                sqlCommdeleteRow.Parameters.AddWithValue("@id", Txt_Id.Text)
                sqlCommdeleteRow.Connection = conn
                ' The master row is removed first, then every detail row sharing the same
                ' ChequeReceiveIssueM_id.
                sqlCommdeleteRow.ExecuteNonQuery()
                'delete Detail
                Dim sqlDeleteDetailRow As String = "delete from chequereceiveissue_d where ChequeReceiveIssueM_id=@id"
                Dim sqlCommDeleteDetailRow As New MySqlCommand(sqlDeleteDetailRow)
                sqlCommDeleteDetailRow.Parameters.AddWithValue("@id", Txt_Id.Text)
                sqlCommDeleteDetailRow.Connection = conn
                sqlCommDeleteDetailRow.ExecuteNonQuery()

                MessageBox.Show("Item deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The dataset is cleared and refilled from sqlCmd_SaleReceipt, so the deleted
                ' voucher no longer appears in the navigation list.
                ds_SaleReceipt.Reset()
                da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
                da_SaleReceipt.Fill(ds_SaleReceipt, "chequereceiveissue_m")

                ' Clamps the position after the list shrinks: with 6 rows and position 5, the
                ' refill gives 5 rows, 5 <= 5, so position becomes 4; an empty table gives -1.
                If ds_SaleReceipt.Tables(0).Rows.Count <= RowPosition Then
                    RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
                End If

                Fill_All(RowPosition)

        End Select

    End Sub

    Private Sub Add_SaleReceiptd()
        ' The detail toolbar's visibility gates detail changes, so add is ignored while it is
        ' hidden.
        If Tb_AddDeleteEditD.Visible = False Then
            Exit Sub
        End If

        Dim frm As New Frm_ChequeReceiptIssueAddEdit
        frm.Text = "Add New " & Me.Text
        ' SourceForm lets the dialog work against this form; totals are recalculated once it
        ' closes.
        frm.SourceForm = Me
        frm.ShowDialog()
        frm.Dispose()
        Update_net()

    End Sub

    Private Sub edit_SaleReceiptd()

        ' Y is -1 when the grid has no current cell, so there is no row to edit.
        If Grd_SaleReceipt.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If

        If Tb_AddDeleteEditD.Visible = False Then
            Exit Sub
        End If

        Dim frm As New Frm_ChequeReceiptIssueAddEdit
        With frm
            .Text = "Edit " & Me.Text
            .SourceForm = Me
            .ShowDialog()
            .Dispose()
        End With
        Update_net()

    End Sub

    Private Sub delete_SaleReceiptd()

        If Grd_SaleReceipt.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If

        If Tb_AddDeleteEditD.Visible = False Then
            Exit Sub
        End If

        ' In edit mode the row is kept but flagged Deleted in the grid's last column and hidden;
        ' in add mode it is removed outright. Any other mode leaves the grid unchanged.
        If AddorEdit = "Edit" Then
            Grd_SaleReceipt.Rows(Grd_SaleReceipt.CurrentCellAddress.Y).Cells(Grd_SaleReceipt.ColumnCount - 1).Value = Detail_EditStatus.Deleted
            Grd_SaleReceipt.Rows(Grd_SaleReceipt.CurrentCellAddress.Y).Visible = False
        ElseIf AddorEdit = "Add" Then
            Grd_SaleReceipt.Rows.Remove(Grd_SaleReceipt.CurrentRow)
        End If

        Update_net()

    End Sub

    Private Sub Grd_SaleReceipt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_SaleReceipt.KeyUp
        ' Keypad minus and Delete remove the current detail row, keypad plus adds one, and F2
        ' edits the current one.
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_SaleReceiptd()
            Case Keys.Add
                Add_SaleReceiptd()
            Case Keys.Delete
                delete_SaleReceiptd()
            Case Keys.F2
                edit_SaleReceiptd()
        End Select
    End Sub


    Private Sub Cmb_Fiscalyear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        ' Reloads the fiscal-year list on every drop-down, so entries added elsewhere appear
        ' without reopening the form.
        fill_fiscalyear()
    End Sub

    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_Company_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.DropDown
        ' Reloads the company list each time the combo is opened.
        fill_Companies()
    End Sub


    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged

    End Sub
    Private Sub Grd_SaleReceipt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_SaleReceipt.DoubleClick
        ' Double-clicking the grid opens the same edit dialog as F2, with the same current-row and
        ' toolbar checks.
        edit_SaleReceiptd()
    End Sub

End Class
