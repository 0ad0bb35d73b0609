' Retags checked sale receipts in the result grid from a tag panel. The dropdown fills the tag
' list only when fiscal year and company are numeric. OK checks the user's Edit right for the
' voucher type in Me.Tag, joins the ids of checked rows, updates their tag_id, then closes through
' the cancel handler.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports BarcodeLib

Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    Private Sub Cmb_ChangeTag_DropDown(sender As Object, e As EventArgs) Handles Cmb_ChangeTag.DropDown
        With Me
            ' Both selected values are concatenated into the filter, so a non-numeric selection
            ' skips the fill.
            If Not IsNumeric(.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(.Cmb_Company.SelectedValue) Then Exit Sub
            ' Lists only postable customer_type rows for this company, fiscal year and the voucher
            ' type in Tag_VoucherTypeId.
            FillComboBox(sender, _
                "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & .Cmb_Company.SelectedValue & " and fiscalyear_id=" & .Cmb_FiscalYear.SelectedValue & " and VoucherType_Id=" & Tag_VoucherTypeId, "")
        End With

    End Sub

    Private Sub Tb_ChangeTagCancel_Click(sender As Object, e As EventArgs) Handles Tb_ChangeTagCancel.Click
        With Me
            ' Hides the panel and sets the grid and result toolbar back to enabled; does nothing
            ' if the panel is already hidden.
            If .Panel_ChangeTag.Visible = True Then
                .Panel_ChangeTag.Visible = False
                .Grd_Results.Enabled = True
                .tb_ResultActions.Enabled = True
            End If
        End With
    End Sub
    Private Sub Tb_ChangeTagOK_Click(sender As Object, e As EventArgs) Handles Tb_ChangeTagOK.Click
        Dim dialog As Integer
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' A null right_id becomes 0 through ifnull, and with no matching row CInt(Nothing) is also
        ' 0, so both mean no right.
        Dim HasXs As Integer = CInt(cmd.ExecuteScalar())
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            If Me.Cmb_ChangeTag.SelectedIndex = -1 Then Exit Sub
            dialog = MsgBox("Do you want to change Tag to [" & Me.Cmb_ChangeTag.Text & "] ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
            Dim list As String = ""
            If dialog = MsgBoxResult.Yes Then
                Dim Selected As Boolean
                For i As Integer = 0 To Me.Grd_Results.RowCount - 1
                    Selected = Me.Grd_Results.Rows(i).Cells("Selected").Value
                    ' Checked rows with ids 5 and 9 give "5,9".
                    If Selected = True Then list = IIf(Len(list) = 0, Me.Grd_Results.Rows(i).Cells("saleReceiptM_id").Value, list & "," & Me.Grd_Results.Rows(i).Cells("saleReceiptM_id").Value)
                Next
                ' The update is skipped when no row is checked or the tag value is 0, but the
                ' success message still shows.
                If Len(list) > 0 AndAlso Me.Cmb_ChangeTag.SelectedValue <> 0 Then ExecuteQuery("update SaleReceipt_m set tag_id=" & Me.Cmb_ChangeTag.SelectedValue & " where saleReceiptM_id in (" & list & ")")
                MessageBox.Show("Changed successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Reached after both Yes and No, so the panel always closes once the right is held and
            ' a tag is chosen.
            Call Tb_ChangeTagCancel_Click(sender, e)
        End If
    End Sub
End Class
