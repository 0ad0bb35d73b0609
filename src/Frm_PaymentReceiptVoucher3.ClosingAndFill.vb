' Handles closing the voucher form and loading a voucher into it. On closing, it offers to save
' while the revert button shows that a transaction is open. Fill_All checks the user's Search
' right for this voucher type, filters ds_JV to the requested voucher and validates the row
' position. It then fills master and detail, updates the net totals and re-runs the grid selection
' handler.
Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

#Region "  Common Property "


#End Region
#Region " Form LOAD Event"


#End Region


    Private Sub Frm_PaymentReceiptVoucher_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Tb_Revert.Visible = True Then
            Dim result As MsgBoxResult = MsgBox("Transaction is open. Do you want to save ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
            If result = MsgBoxResult.Yes Then
                ' Answering No leaves e.Cancel unset, so the form closes without saving.
                Tb_Save_Click(sender, e)
            End If
        End If
    End Sub

    Sub Fill_All(ByVal VoucherM_Id As Long, ByVal RowPosition As Long, ByVal Display_Id As Long, ByVal ClipBoardId As Integer)
        Dim hasRight As Integer

        Dim rightsCommand As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        rightsCommand.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        rightsCommand.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing and CInt turns it into 0, so a
        ' missing row is treated the same as a denied right.
        hasRight = CInt(rightsCommand.ExecuteScalar())
        If hasRight = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Call Log(Me.Tag, "FILL RECORD", Txt_VoucherPrefix.Text + "-" + Txt_VoucherMonth.Text + "-" + Txt_VoucherSuffix.Text)
        Dispose_Holder()
        ' A zero or negative id clears the filter, so the row position is checked against the
        ' whole voucher set.
        If VoucherM_Id > 0 Then
            ds_JV.Tables(0).DefaultView.RowFilter = "voucher_id=" & VoucherM_Id
        Else
            ds_JV.Tables(0).DefaultView.RowFilter = ""
        End If
        ' The row-position checks run only when ClipBoardId is 0; with 3 filtered rows, positions
        ' 0 to 2 pass and position 3 blanks the form.
        If ClipBoardId = 0 Then

            If ds_JV.Tables(0).DefaultView.Count = 0 Then
                Blank_All()
                Exit Sub
            End If
            If RowPosition < 0 Then
                Blank_All()
                Exit Sub
            End If
            If RowPosition > ds_JV.Tables(0).DefaultView.Count - 1 Then
                Blank_All()
                Exit Sub
            End If
        End If
        ' Each toolbar's visibility is flipped here and flipped back after the fill, so both end
        ' as they started.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        Fill_MasterDetail(VoucherM_Id, RowPosition, Display_Id, ClipBoardId)
        Update_Net()


        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Tb_Main.Visible = Not Tb_Main.Visible

        ' Called with Nothing as its args to refresh whatever depends on the current grid row.
        Grd_JV_SelectionChanged(Me, Nothing)


        Exit Sub


    End Sub

End Class
