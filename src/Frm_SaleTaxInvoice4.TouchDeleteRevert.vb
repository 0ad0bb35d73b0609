' Deletes and reverts the touch-mode sale tax invoice, and sends the touch toolbar's delete, edit,
' revert and save clicks to their routines. Deleting passes several guards in turn: a Delete right
' for this user and voucher type (Me.Tag), a numeric Txt_Id, a company and fiscal year, the
' back-date limit, and no saletax_d row referencing a grid line. It then asks for confirmation.
' Once confirmed, it removes linked financial and stock entries when those are enabled, then the
' saletax_m and saletax_d rows, and can rebalance items and reload the form at a clamped
' RowPosition. Reverting clears AddorEdit, reloads the current row and locks the record.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub Delete_saletax_Touch()
        Dim L_ans As Integer

        ' At least one rights row must link this voucher type to the Delete access type for the
        ' user named in Connect_to_Application.Txt_Id. Backslashes and apostrophes in that name
        ' are doubled before it enters the SQL.
        Dim L_rsCount As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype " & _
                                             "ON rights.module_id = vouchertype.vouchertype_id " & _
                                             "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND " & _
                                             "(rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "')" & _
                                             " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", "rights")
        If L_rsCount.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Txt_Id.Text = "" Then
            Exit Sub
        End If
        Dim L_Id As Long
        ' L_Id is placed directly into every delete below, so a non-numeric id stops here.
        If Not Long.TryParse(Txt_Id.Text.Trim(), L_Id) Then
            Exit Sub
        End If
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub

        ' Both conditions must hold. For example, with 7 days allowed, an invoice dated 10 days
        ' ago gives 10 > 7 and is refused.
        If DateDiff(DateInterval.Day, Dt_SaleTax_Touch.Value, Today) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Operations on back-dated entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        For I As Integer = 0 To Grd_SaleTax_Touch.Rows.Count - 1
            Dim Ds As DataSet
            ' Each grid line's Trans # is looked up as DcD_id in saletax_d. One match stops the
            ' delete before anything is removed.
            Ds = MyDataSet("SELECT ifnull(count(saletaxd_id),0) FROM saletax_d WHERE DcD_id=" & Grd_SaleTax_Touch.Rows(I).Cells("Trans #").Value, "saletax_d")
            If Ds.Tables(0).Rows(0).Item(0) > 0 Then
                MsgBox("Cannot delete." & vbNewLine & _
                       "Reason: Reference found.", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        L_ans = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If L_ans = vbYes Then
            If FinancialEntries = 1 Then
                ' floor makes any EntryType_id from 4 up to, but not including, 5 match.
                Call ExecuteQuery("DELETE FROM " & FinancialsTable_Name & "  WHERE (m_id = " & L_Id.ToString() & ") AND floor(EntryType_id)=4")
            End If
            If StockEntries = 1 Then
                Call ExecuteQuery("DELETE FROM " & StocksTable_Name & "  WHERE (m_id = " & L_Id.ToString() & ") AND EntryType_id=2")
            End If

            ExecuteQuery("delete from saletax_m where saletaxm_id=" & L_Id.ToString())
            ExecuteQuery("delete from saletax_d where saletaxm_id=" & L_Id.ToString())

            If UpdateBalanceAtEveryTransaction = 1 Then
                For I As Integer = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                    ' This runs after the deletes and before any refresh, while the grid still
                    ' lists the deleted invoice's items.
                    ItemBalanceUpdate(CLng(Grd_SaleTax_Touch.Rows(I).Cells("Item #").Value))
                Next
            End If
            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

            If AutoRefreshAfterDataManipulation = 1 Then
                Dim e As New System.EventArgs
                Tb_Refresh_Click(Me, e)

                If RowPosition < 0 Then RowPosition = 0
                ' With 5 rows left and RowPosition 5, it becomes 4. With no rows left, it ends at
                ' -1.
                If RowPosition > ds_saletax.Tables(0).DefaultView.Count - 1 Then RowPosition = ds_saletax.Tables(0).DefaultView.Count - 1
                Fill_All(0, CInt(RowPosition), 0, 0, "")
            End If

        End If
    End Sub
    Private Sub Tb_DeleteTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_DeleteTouch.Click
        Delete_saletax_Touch()
    End Sub

    Private Sub Tb_EditTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_EditTouch.Click
        Edit_saletax_Touch()
    End Sub
    Private Sub revert_saletax_Touch()
        If AutoRefreshAfterDataManipulation = 1 Then
            Dim e As New System.EventArgs
            Tb_Refresh_Click(Me, e)
        End If

        ' Clearing AddorEdit before the reload takes the form out of add or edit mode.
        AddorEdit = ""

        Fill_All(0, CInt(RowPosition), 0, 0, "")

        SetRecordStatus("lock")
    End Sub
    Private Sub Tb_RevertTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_RevertTouch.Click
        revert_saletax_Touch()
    End Sub

    Private Sub Tb_SaveTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_SaveTouch.Click
        save_saletax_Touch(e)
    End Sub
End Class
