Imports VB = Microsoft.VisualBasic

Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    Private Sub Frm_HandleCreated(sender As System.Object, e As System.EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        ' Fills the MDI client area less 7 pixels each way, e.g. a 1200-pixel-wide area gives a
        ' width of 1193.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_SaleTaxInvoice_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown can arrive for a form that is no longer created, so all setup is skipped then.
        If Not Me.Created Then
            Exit Sub
        End If

        ' Lets pending paint messages run so the form is drawn before the blocking database
        ' queries below.
        System.Windows.Forms.Application.DoEvents()

        'Check for Open Rights
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs " _
                                   & "FROM rights " _
                                   & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                                   & "WHERE (vouchertype.vouchertype_id = " & Me.Tag _
                                   & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') " _
                                   & ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        ' No row means the user has no Open right on this voucher type, so the form is disposed
        ' before logging or filling anything; the OPEN log entry is written only after this check
        ' passes.
        If Rights_ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Me.Dispose()
            Exit Sub
        End If
        'insert logs
        Log(Me.Tag, "OPEN", "")

        Lbl_FormCaption.Text = Me.Text
        Cursor.Current = Cursors.WaitCursor
        If mdiMain.TableLayoutPanel1.Visible Then
            ' The button caption follows the current menu panel state; the & makes M the Alt
            ' access key.
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If



        ' The combo is filled before ShowComboText, which selects among its items.
        fill_fiscalyear()
        ' A bounded user is locked to their own fiscal year; others start on the global one.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        fill_Companies()
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)


        Dt_From.Value = Today
        ' Checked marks each date filter as active from the start.
        Dt_From.Checked = True
        ' End of today, one second before midnight: Today 00:00:00 plus one day minus one second
        ' gives 23:59:59 the same day, so the range covers the whole day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_To.Checked = True

        Dt_CheckinFrom.Value = Today
        Dt_CheckinFrom.Checked = True
        Dt_CheckinTo.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_CheckinTo.Checked = True

        Dt_CheckoutFrom.Value = Today
        Dt_CheckoutFrom.Checked = True
        Dt_CheckoutTo.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_CheckoutTo.Checked = True

    End Sub
End Class
