' Sizes the form to fill the MDI parent. When the form is first shown, it checks the user's Open
' right, logs the opening and sets up the fiscal year and company. It then hands over to
' Setup_Screen, which comes last because its queries read the two combo selections.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SalePurchaseSinglePage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the window handle is created, so the form starts at the top-left corner of the MDI
    ''' client area with 7 pixels taken off each dimension.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = (mdiMain.DisplayRectangle.Width - 7)
        Me.Height = (mdiMain.DisplayRectangle.Height - 7)
    End Sub

    ''' <summary>
    ''' Opening, as on the invoice screens: the user's "Open" right for this voucher type, the log
    ''' entry, the caption, and the fiscal year and company (locked where the user is bound).
    ''' </summary>
    Private Sub Frm_SalePurchaseSinglePage_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not Me.Created Then Exit Sub
        ' Only the existence of a matching row counts here. ExecuteScalar returns Nothing when no
        ' row matches, and the form is then disposed without going any further.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @v) AND (rights.user_id = (select user_id from users where user_name=@u)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd.Parameters.AddWithValue("@v", Me.Tag)
        cmd.Parameters.AddWithValue("@u", Connect_to_Application.Txt_Id.Text)
        If cmd.ExecuteScalar() Is Nothing Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")

        Lbl_FormCaption.Text = Me.Text
        ' The button text follows the main menu's current visibility, so the toggle offers the
        ' opposite action.
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"

        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' A bound user is locked to their own year or company. Other users start on the global one
        ' and can change it.
        If FiscalYear_Bounded = 1 Then
            Tb_CmbFiscalYear.Enabled = False
            ShowComboText(Tb_CmbFiscalYear, FiscalYear_id)
        Else
            ShowComboText(Tb_CmbFiscalYear, Global_FiscalYearId)
        End If
        FillComboBox(Tb_CmbCompany, "companies", "companies.companies_id", "companies.companies_name", "", "")
        If Company_Bounded = 1 Then
            Tb_CmbCompany.Enabled = False
            ShowComboText(Tb_CmbCompany, Company_Id)
        Else
            ShowComboText(Tb_CmbCompany, Global_CompanyId)
        End If
        Setup_Screen()
    End Sub
End Class
