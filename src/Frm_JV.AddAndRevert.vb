' Sets up the journal voucher form for a new entry or discards unsaved edits. Add_JV first checks
' that the current user has the Add right for the voucher type in Me.Tag, logs the attempt, clears
' the form, unlocks it and assigns fresh ids. Revert_JV reloads from RowPosition and relocks.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_JV
    Inherits System.Windows.Forms.Form

    Private Sub Add_JV()
        Dim RightsCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        RightsCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        RightsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' A missing rights row or a null right_id both give 0 here, which blocks the add.
        If CInt(RightsCmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If
        Log(Me.Tag, "ADD", "")

        ' The log entry is already written even when this check stops the add.
        If Cmb_FiscalYear.Text = "" Then
            Exit Sub
        End If
        AddorEdit = "Add"
        Blank_All()
        SetRecordStatus("unlock")
        Txt_VoucherId.Text = Common.NextAvailableID("vouchers_m", "voucher_id", "")
        ' The display id is numbered only among vouchers of the same fiscal year, company and
        ' voucher type.
        Lbl_DisplayId.Text = Common.NextAvailableID("vouchers_m", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        ' Runs the date handler directly for the date Blank_All set.
        Dt_Voucher_ValueChanged(Tb_Add, New EventArgs)
        Dt_Voucher.Focus()
        If SaveDirect_Enabled = 1 Then
            save_JV()

        End If

    End Sub

    Public Sub Blank_All()
        IsPosted = 0

        Txt_VoucherId.Text = ""
        Lbl_DisplayId.Text = ""
        Txt_Description.Text = ""
        ' Assigning a Value outside MinDate to MaxDate throws, so MinDate is used instead.
        If Now >= Dt_Voucher.MinDate And Now <= Dt_Voucher.MaxDate Then
            Dt_Voucher.Value = Now
        Else
            Dt_Voucher.Value = Dt_Voucher.MinDate
        End If

        Grd_JV.RowCount = 0
        Grd_Settlement.RowCount = 0

        Txt_CreditTotal.Text = 0
        Txt_DebitTotal.Text = 0
        Txt_Difference.Text = 0
        Txt_VoucherPrefix.Text = ""
        Txt_VoucherMonth.Text = ""
        Txt_VoucherSuffix.Text = ""

    End Sub

    Private Sub revert_JV()

        Fill_All(0, RowPosition)
        SetRecordStatus("lock")

    End Sub


End Class
