Imports System.Data.OleDb
Imports System.Math
Imports MySql.Data.MySqlClient.MySqlException
Imports BarcodeLib.Barcode
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing

Partial Public Class Frm_SaleTaxInvoice_Printing
    Inherits System.Windows.Forms.Form

#Region "Form Behavior"

    ''' <summary>
    ''' Places the form at the top-left of the MDI parent and sizes it to that client area, less 7
    ''' pixels in each direction.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = (mdiMain.DisplayRectangle.Width - 7)
        Me.Height = (mdiMain.DisplayRectangle.Height - 7)
        ' Tab_Main stays hidden until Shown has filled every control. If the rights check fails,
        ' it is never shown. Hidden after the sizing: Mono does not lay out a hidden anchored
        ' control.
        Tab_Main.Visible = False
    End Sub

    Private Sub Frm_SaleTaxInvoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' When the TabOrEnterKey setting is 2, Enter acts like Tab and moves focus to the next
        ' control.
        If e.KeyChar = ChrW(Keys.Enter) And TabOrEnterKey = 2 Then : SendKeys.Send("{Tab}") : End If
    End Sub

#End Region

    Private Sub Frm_SaleTaxInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown can fire after the rights check has already disposed the form, so skip the work
        ' when no live handle remains; DoEvents then lets the form paint before the queries below
        ' run.
        If Not Me.Created Then Exit Sub
        Application.DoEvents()

#Region "Security"
        ' A row comes back only if the logged-in user holds the 'Open' access type on the voucher
        ' type whose id is in Me.Tag; the login text has backslashes and quotes escaped for the
        ' SQL literal.
        Dim dsRights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Connect_to_Application.Txt_Id.Text.Replace("\", "\\").Replace("'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        If dsRights.Tables(0).Rows.Count = 0 Then : MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Me.Dispose() : Exit Sub : End If
#End Region
        ' Logged only after access is granted.
        Log(Me.Tag, "OPEN", "")

        Lbl_FormCaption.Text = Me.Text
        Cursor.Current = Cursors.WaitCursor
        If mdiMain.TableLayoutPanel1.Visible Then : Cmd_ShowMenu.Text = "Hide &Menu" : Else : Cmd_ShowMenu.Text = "Show &Menu" : End If

#Region "Schema related, edit for each form - always use parameters in save function"
        fill_fiscalyear()
        ' A bound fiscal year locks the combo on the user's own year; otherwise it starts at the
        ' global default and stays editable.
        If FiscalYear_Bounded = 1 Then : Cmb_FiscalYear.Enabled = False : ShowComboText(Cmb_FiscalYear, FiscalYear_id) : Else : ShowComboText(Cmb_FiscalYear, Global_FiscalYearId) : End If
        fill_Companies()
        If Company_Bounded = 1 Then : Cmb_Company.Enabled = False : ShowComboText(Cmb_Company, Company_Id) : Else : ShowComboText(Cmb_Company, Global_CompanyId) : End If
        Setup_VoucherType()

        Txt_VoucherIdFrom.Text = ""
        Txt_VoucherIdTo.Text = ""

        Grd_Results.DataSource = Nothing : Grd_Results.DataMember = Nothing
        Dt_From.Value = Today : Dt_From.Checked = True
        ' Tomorrow's midnight minus one second, e.g. 23:59:59 today, so the default range covers
        ' the whole current day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today)) : Dt_To.Checked = True

        CreateCheckBoxCol(Grd_Results, "Selected", True)

#End Region

        ' Any pending id is reset to zero without being used here.
        If DefaultTransactionToOpen_Id <> 0 Then : DefaultTransactionToOpen_Id = 0 : End If
        ' Shown only after every control above is filled.
        Tab_Main.Visible = True
    End Sub

End Class
