' When the form is first shown, it checks that the logged-in user holds the 'Open' right for the
' voucher type stored in the form's Tag, and closes the form if not. Otherwise it logs the
' opening, fills the fiscal-year and company lists, selects bound or global defaults, sizes the
' window and refreshes. It may also load a pending transaction.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    Private Sub Frm_PaymentReceiptVoucher_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Rights As Integer
        Dim Sql_Cmd As MySqlCommand
        Sql_Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", Common.conn)
        Sql_Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Sql_Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing, which converts to 0, so a
        ' missing row counts as no right.
        Rights = Sql_Cmd.ExecuteScalar
        If (Rights = 0) Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Exit Sub keeps the remaining setup from running on the disposed form.
            Me.Dispose()
            Exit Sub
        End If
        Common.Log(Me.Tag, "OPEN", Txt_VoucherPrefix.Text & "-" & Txt_VoucherMonth.Text & "-" & Txt_VoucherSuffix.Text)
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        fill_fiscalyear()
        fill_Companies()
        If Common.FiscalYear_Bounded = 1 Then Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id) Else Common.ShowComboText(Cmb_FiscalYear, Common.Global_FiscalYearId)
        If Common.Company_Bounded = 1 Then Common.ShowComboText(Cmb_Company, Common.Company_Id) Else Common.ShowComboText(Cmb_Company, Common.Global_CompanyId)
        Setup_VoucherType()
        If Common.AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        If Common.FiscalYear_Bounded = 1 Then Cmb_FiscalYear.Enabled = False
        If Common.Company_Bounded = 1 Then Cmb_Company.Enabled = False
        Call Tb_Refresh_Click(sender, e)
        Common.CreateCheckBoxCol(Grd_Results, "Selected", True)
        ' Any nonzero id counts as true here.
        If Common.DefaultTransactionToOpen_Id Then
            Call Fill_All(Common.DefaultTransactionToOpen_Id, 0, 0, 0)

            ' Clearing the id keeps forms opened later from loading the same transaction again.
            Common.DefaultTransactionToOpen_Id = Nothing
        End If
    End Sub
End Class
