' When direct saving is on, leaving the date or description field writes that value straight into
' the voucher's vouchers_m row and then reloads the form through Tb_Refresh_Click. Approving
' selected documents first requires an Approval right for the current user on the module whose id
' is the form's Tag. After the user confirms, each checked grid row marks its vouchers_d detail
' rows as approved.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports System.Web.Script.Serialization
Imports System.Drawing.Printing
Imports System.Math
Partial Public Class Frm_JV
    Inherits System.Windows.Forms.Form

#Region "Date and Dates Save direct"
    Private Sub Dt_Voucher_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dt_Voucher.LostFocus
        ' A voucher id that converts to 0 or less is not written, so the voucher must already
        ' exist.
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_VoucherId.Text) > 0 Then
            Common.ExecuteQuery("update vouchers_m set dated='" & Common.MySqlDateTime(Dt_Voucher.Value) & "' where voucher_id=" & Common.MyConvertToDecimal(Txt_VoucherId.Text))
            Tb_Refresh_Click(Me, e)
        End If
    End Sub
    Private Sub Txt_Description_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Description.LostFocus
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_VoucherId.Text) > 0 Then
            ' Quotes in the description are escaped before the text goes into the SQL literal.
            Common.ExecuteQuery("update vouchers_m set description='" & MySqlHelper.EscapeString(Txt_Description.Text) & "' where voucher_id=" & Common.MyConvertToDecimal(Txt_VoucherId.Text))
            Tb_Refresh_Click(Me, e)
        End If
    End Sub
#End Region

#Region "Approve Selected"
    Private Sub Tb_ActionApproveSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionApproveSelected.Click
        Dim dt_Rights = Common.MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id " _
                                             & "WHERE rights_detail.module_id= " & Me.Tag & " AND rights_detail.user_id = " & Common.CurrentUser_Id & " AND accesstype_name='Approval'", "rights_detail")

        ' Having no rights row for Approval counts as having no right.
        If dt_Rights.Tables(0).Rows.Count = 0 Then
            MsgBox("Don't have enough rights")
            Exit Sub
        End If

        ' Any row whose value is 0 refuses approval, even if another row grants it; ifnull turns a
        ' NULL value into 0.
        For index As Integer = 0 To dt_Rights.Tables(0).Rows.Count - 1
            If dt_Rights.Tables(0).Rows(index).Item(0) = 0 Then
                MsgBox("Don't have enough rights")
                Exit Sub
            End If
        Next

        Dim Reply As Integer
        Reply = MsgBox("Do you want to approve all selected documents ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Reply = vbYes Then
            For Row As Integer = 0 To Grd_Results.RowCount - 1
                Dim checki As Boolean = Grd_Results.Rows(Row).Cells("Selected").Value

                If checki = True Then
                    ' The id2 cell goes into IN (...) as it stands, so a value such as "5,7"
                    ' approves both detail rows.
                    Common.ExecuteQuery("update vouchers_d set approved=1 where voucher_id2 in (" & Grd_Results.Rows(Row).Cells("id2").Value & ")")
                End If
                ' DoEvents keeps the window responsive while long selections are processed.
                System.Windows.Forms.Application.DoEvents()
            Next
            System.Windows.Forms.MessageBox.Show("All selected documents approved", "Belralix Accounting", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If
    End Sub
#End Region

End Class
