' When the form is first shown, it checks that the current user has the 'Open' right for the
' voucher type held in Tag and closes the form if not. Otherwise it logs the open and fills the
' fiscal year and company combos, locking each one when the session is bound to it. It then sets
' up the voucher type, blanks the entry and touch panels, refreshes, sizes the window and resets
' the search filters to cover today. The combos are filled before a value is selected in them.
Imports System.Data
Imports System.Windows.Forms.Form
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form


    Private Sub Frm_SaleTaxInvoice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not Me.Created Then Exit Sub

        ' Only the row count is used: one row for each rights record that matches this user, this
        ' voucher type and the 'Open' access type.
        Dim Right_DataSet As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        If Right_DataSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Disposing and exiting here skips all later setup, so no open is logged.
            Me.Dispose()
            Exit Sub
        End If

        Call Log(Me.Tag, "OPEN", "")

        Lbl_FormCaption.Text = Me.Text
        Cursor.Current = Cursors.WaitCursor

        ' The button caption shows the opposite of the main menu panel's current state.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        fill_fiscalyear()
        ' A bound fiscal year is shown and locked; otherwise the global selection is shown and can
        ' still be changed.
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        fill_Companies()
        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
            Cmb_Company.Enabled = False
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        Setup_VoucherType()

        If EntryTab_Visible = 1 Then
            Blank_All()
        End If
        If TouchScreen_Visible = 1 Then
            Blank_All_Touch()
        End If

        Me.Move_First.Visible = False
        Me.Move_Last.Visible = False
        Me.Move_Next.Visible = False
        Me.Move_Previous.Visible = False
        Me.Tb_Refresh_Click(sender, e)
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        ToggleBetweenBarcodeandGrid = 1

        Txt_VoucherIdFrom.Text = ""
        Txt_VoucherIdTo.Text = ""
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Dt_From.Value = Today
        Dt_From.Checked = True
        ' The upper bound is the last second of today: today 00:00 plus one day, minus one second,
        ' gives 23:59:59.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_To.Checked = True

        CreateCheckBoxCol(Grd_Results, "Selected", True)
        ' The pending transaction is loaded once, then cleared so that later openings do not
        ' reload it.
        If DefaultTransactionToOpen_Id <> 0 Then
            Fill_All(DefaultTransactionToOpen_Id, 0, 0, 0)
            DefaultTransactionToOpen_Id = 0
        End If
        Locate_Objects()
        dispose_ROPanel()
        Load_ObjectFont()
        ' Here the grid moves up to 10 pixels below the toolbar, and its height becomes the
        ' parent's height less the toolbar height and 20.
        If SaveDirect_Id = 1 Then
            ULabelX1.Visible = False
            Grd_SaleTax.Top = Tb_AddDeleteEditD.Top + Tb_AddDeleteEditD.Height + 10
            Grd_SaleTax.Height = Grd_SaleTax.Parent.Height - Tb_AddDeleteEditD.Height - 20

        End If
    End Sub


End Class
