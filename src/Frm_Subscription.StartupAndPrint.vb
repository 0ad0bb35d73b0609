' Drives the subscription form's startup, permission checks, customer lookup, party balance,
' search list and printing. On Shown, the form checks the user's Open right, sizes itself inside
' mdiMain and fills the company and fiscal-year combos. It then loads either the subscription
' named by DefaultTransactionToOpen_Id or an empty master, and starts a new subscription when
' StartupInstructions asks for one. The Open, Print and Search checks share one query pattern
' keyed on Me.Tag as the voucher type and the login name from Connect_to_Application. The search
' tab fills Grd_Results, whose "Selected" checkbox column is created at startup and set by the
' select-all and select-none buttons.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Frm_Subscription
    Inherits Form

    ''' <summary>
    ''' Shows the chosen customer's closing balance as of now by passing the customer's
    ''' chart-of-accounts id to the proc_acctrialClosingBalOnly procedure, with
    ''' v_InsertIntoTempTable set to 0.
    ''' </summary>
    Private Sub show_partyBalance()
        Dim SqlCmd As Object = New MySqlCommand("proc_acctrialClosingBalOnly", conn)
        SqlCmd.CommandType = CommandType.StoredProcedure
        Dim prmAccountID As MySqlParameter = SqlCmd.Parameters.Add("v_coa_id", MySqlDbType.Int32)
        Dim prmToDate As MySqlParameter = SqlCmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim _InsertIntoTempTable As Object = SqlCmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)


        ' Maps the combo's customer id to that customer's account id. If no customer row matches,
        ' ExecuteScalar returns Nothing and that becomes the parameter value.
        Dim SQL As New MySqlCommand("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), conn)
        prmAccountID.Value = SQL.ExecuteScalar

        prmToDate.Value = MySqlDateTime(Now)
        _InsertIntoTempTable.Value = 0
        SqlCmd.ExecuteNonQuery()

        Dim SqlDs As New DataSet
        Dim SqlDA As New MySqlDataAdapter
        SqlDA.SelectCommand = SqlCmd
        SqlDA.Fill(SqlDs, "proc_acctrialClosingBalOnly")

        ' Each row overwrites the label, so the last row's balance is the one shown. With no rows
        ' the label keeps whatever text it had before.
        For i As Integer = 0 To SqlDs.Tables(0).Rows.Count - 1
            Lbl_PartyBalance.Text = MyConvertToCurrency(SqlDs.Tables(0).Rows(i).Item("balance"))
        Next
    End Sub

    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' Both combos must hold numeric ids, because their values are pasted straight into the SQL
        ' text below.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        ' Limits customers to the current fiscal year and company and to the voucher types in
        ' Party_VoucherTypeId. It also limits them to LetterHead_Id when that is non-zero.
        Dim MySqlCmdQuery As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @CustName and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) & " order by customers.customer_name", conn)
        ' The typed text becomes a contains-match with single quotes removed: typing "o'neil"
        ' searches for "%oneil%".
        MySqlCmdQuery.Parameters.AddWithValue("@CustName", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")

        Dim MySqlDtTable As New DataTable
        Dim MysqlDataAdapter As New MySqlDataAdapter
        MysqlDataAdapter.SelectCommand = MySqlCmdQuery
        MysqlDataAdapter.Fill(MySqlDtTable)
        SlcMultiCombo_Customer.Table = MySqlDtTable
        SlcMultiCombo_Customer.DisplayMember = "id"
        SlcMultiCombo_Customer.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
    End Sub

    Public Sub Frm_subscriptionInvoice_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Counts as a grant only when a rights row links this user, this voucher type (Me.Tag) and
        ' the 'Open' access type. With no such row ExecuteScalar returns Nothing, which converts
        ' to 0 and is treated as no right.
        Dim SQLCmdR = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        SQLCmdR.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        'Open Right
        Dim RRes As Integer = SQLCmdR.ExecuteScalar
        If RRes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Disposing and exiting here stops the rest of the setup from running against a form
            ' the user may not open.
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text

        ' Keeps the menu toggle button's caption in step with whether mdiMain's menu panel is
        ' currently visible.
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Without cascading, the form fills mdiMain's client area less 7 pixels on each
            ' dimension.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        Txt_VoucherIdFrom.Text = ""
        Txt_VoucherIdTo.Text = ""
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Dt_From.Value = Today
        Dt_From.Checked = True
        ' Sets the upper search bound to the last second of today: midnight tomorrow minus one
        ' second gives today 23:59:59.
        Dt_To.Value = DateAdd("s", -1, DateAdd("d", 1, Today))
        Dt_To.Checked = True
        SetRecordStatus("lock")
        fill_Companies()
        fill_fiscalyear()
        ' When the session is bound to one fiscal year or company, the combo is forced to that
        ' value and locked so searches and new entries cannot leave it.
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        End If

        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
            Cmb_Company.Enabled = False
        End If


        Setup_VoucherType()

        ' Calls the letterhead-find dropdown handler directly so the search combo is populated
        ' before the user opens it.
        Cmb_LetterHeadFind_DropDown(sender, e)
        ' The select-all and select-none handlers address this column by the name "Selected".
        CreateCheckBoxCol(Grd_Results, "Selected", True)


        Blank_All()
        Move_First.Visible = False
        Move_Last.Visible = False
        Move_Next.Visible = False
        Move_Previous.Visible = False

        Dim dsFil As DataSet
        makeGroupBoxReadOnly(Panel2)


        ' A non-zero DefaultTransactionToOpen_Id asks for a specific subscription. Its fiscal year
        ' and company are read from the database so Fill_Master gets values that match that record
        ' rather than the combos.
        If Not DefaultTransactionToOpen_Id = 0 Then

            dsFil = MyDataSet("select subscription_m.companies_id,subscription_m.fiscalyear_id,subscription_m.subscriptionm_id, subscription_d.subscriptiond_id, subscription_duedates.subscriptionduedates_id FROM subscription_d left outer JOIN subscription_duedates ON subscription_d.subscriptiond_id = subscription_duedates.subscriptiond_id  INNER JOIN  subscription_m  ON subscription_m.subscriptionm_id = subscription_d.subscriptionm_id where subscription_m.subscriptionm_id =" & DefaultTransactionToOpen_Id, "subscription_m")
            If dsFil.Tables(0).Rows.Count > 0 Then
                Fill_Master(dsFil.Tables(0).Rows(0).Item("subscriptionm_id"), 0, dsFil.Tables(0).Rows(0).Item("fiscalyear_id"), dsFil.Tables(0).Rows(0).Item("companies_id"))
                ' Reset only after a row is found, so the same subscription is not reopened by the
                ' next form. If no row matches, the id is left as it was.
                DefaultTransactionToOpen_Id = 0
            End If
        Else
            Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)
        End If

        ' StartupInstructions carries a marker followed by a customer id, for example
        ' "AddNewSubscriptionFromCustomer42". The marker is stripped to give customer 42, and the
        ' instruction is cleared so it runs only once.
        If InStr(StartupInstructions, "AddNewSubscriptionFromCustomer") > 0 Then
            Add_subscription()
            Txt_CustId.Text = MyConvertToDecimal(Replace(StartupInstructions, "AddNewSubscriptionFromCustomer", ""))
            Show_CustName()
            Add_subscriptiond()
            StartupInstructions = ""
        End If
    End Sub

    Private Sub Tb_Print_Click(sender As Object, e As System.EventArgs) Handles Tb_Print.Click
        ' Uses the same rights lookup as the Shown handler, but for the 'Print' access type. A
        ' missing row again converts to 0 and blocks printing.
        Dim SQLCmdR = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        SQLCmdR.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        'Print Right
        Dim RRes As Integer = SQLCmdR.ExecuteScalar
        If RRes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' Nothing is printed until a saved subscription id is present in Txt_Id.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub

        Dim Mysql_fields As New ParameterFields
        Dim Mysql_field As New ParameterField
        Dim Discrete_Value As New ParameterDiscreteValue
        Dim Mysql_range_value As New ParameterRangeValue

        ' The report receives one discrete parameter named "id" holding the current master id.
        Mysql_field.ParameterFieldName = "id"
        Discrete_Value.Value = MyConvertToDecimal(Txt_Id.Text)
        Mysql_field.CurrentValues.Add(Discrete_Value)
        Mysql_fields.Add(Mysql_field)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Mysql_fields


        Dim APPR As Object = Nothing
        ' Only PrintType_Id 15 selects a report class; for any other value the viewer's report
        ' source is set to Nothing.
        Select Case PrintType_Id
            Case 15
                APPR = New Dsr_SaleTaxInvoicePrintPelsaZa
        End Select
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = APPR
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmb_LetterHead_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        ' Letterheads are limited to the selected fiscal year and company, and to LetterHead_Id
        ' alone when that is non-zero.
        FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", IIf(LetterHead_Id = 0, " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue, " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and letterhead_id=" & LetterHead_Id), "")
    End Sub

    Private Sub Cmb_LetterHead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.SelectedIndexChanged
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        If IsNumeric(Cmb_LetterHead.SelectedValue) Then
            ' Proposes the next display id within the same letterhead, fiscal year, company and
            ' voucher type, so numbering runs separately per letterhead. A non-numeric selection
            ' shows 0 instead.
            Txt_DisplayId.Text = NextAvailableID("subscription_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        Else
            Txt_DisplayId.Text = 0
        End If
    End Sub
    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click
        ' The button stays disabled while the ledger loads so repeated clicks cannot start it
        ' again.
        Cmd_ShowPartyLedger.Enabled = False
        Show_PartyLedger()
        Cmd_ShowPartyLedger.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on both a click on the list page and any tab change, but acts only when the list tab
    ''' ends up selected.
    ''' </summary>
    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_List.Click, Tab_Main.SelectedIndexChanged
        If Tab_Main.SelectedTab IsNot Tab_List Then Exit Sub
        ' Checks the 'Search' right. Without it the user is sent back to the Tab_Entry page; with
        ' it the handler simply returns.
        Dim SQLCmdR = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        SQLCmdR.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        'Search Right
        Dim RRes As Integer = SQLCmdR.ExecuteScalar
        If RRes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
        Else
            Exit Sub
        End If
    End Sub


    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Const ValidChars As String = "0123456789"
        ' Character code 8 is backspace, which is always let through. Any other key that is not a
        ' digit is marked handled so it never reaches the box.
        If Asc(e.KeyChar) = 8 Then
        Else
            If ValidChars.IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Const ValidChars As String = "0123456789"
        ' Same rule as the From box: backspace and digits only.
        If Asc(e.KeyChar) = 8 Then
        Else
            If ValidChars.IndexOf(e.KeyChar) = -1 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub ShowResults_WithoutPaging()

        Dim MySqlCmdStr As String
        ' The RIGHT OUTER JOIN keeps masters that have no detail lines. The result has one row per
        ' detail line, so a master with three items appears three times.
        MySqlCmdStr = "SELECT subscription_m.Display_Id as 'Trans Id',subscription_m.subscriptionm_id, subscription_d.subscriptiond_id, subscription_m.fiscalyear_id, subscription_m.companies_id, subscription_m.dated AS `Date`, Customers.Customer_name AS Party, subscribables.subscribable_name AS Item, abs(subscription_d.qty) AS Qty,subscription_m.VoucherType_Id,subscription_m.LetterHead_id FROM  subscription_d RIGHT OUTER JOIN subscription_m ON subscription_d.subscriptionm_id = subscription_m.subscriptionm_id LEFT OUTER JOIN subscribables ON subscription_d.subscribable_id = subscribables.subscribable_id LEFT OUTER JOIN Customers ON subscription_m.Customer_id = Customers.Customer_id"

        Dim where As String
        ' Each filter starts with " and" so it can follow the fixed "1=1" condition, and an empty
        ' control adds nothing. When either date box is checked, the unchecked side falls back to
        ' 1901/1/1 or 2999/1/1: checking only From gives "between From and 2999-01-01". Item ids
        ' of 0 or below add no item filter.
        where = " and subscription_m.vouchertype_id=(" & Me.Tag & ") " & IIf(Txt_VoucherIdFrom.Text = "", "", " and subscription_m.display_id>=@VoucherIdFrom") & IIf(Txt_VoucherIdTo.Text = "", "", " and subscription_m.display_id<=@VoucherIdTo") & IIf(Cmb_FiscalYear.Text = "", "", " and subscription_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) & IIf(Cmb_Company.Text = "", "", " and subscription_m.companies_id=" & Cmb_Company.SelectedValue & " ") & IIf(Cmb_LetterHeadFind.Text = "", "", " and subscription_m.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & " ") & IIf(Dt_From.Checked Or Dt_To.Checked = True, " and dated between '" & IIf(Dt_From.Checked = True, MySqlDateTime(Dt_From.Value), MySqlDateTime("1901/1/1")) & "' and '" & IIf(Dt_To.Checked = True, MySqlDateTime(Dt_To.Value), MySqlDateTime("2999/1/1")) & "' ", "") & IIf(IsNumeric(SlcMultiCombo_CustomerFind.MyId) = False, "", " and subscription_m.Customer_id =" & MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId)) & IIf(MyConvertToDecimal(SlcMultiCombo_Item.MyId) <= 0, "", " and subscription_d.subscribable_id =" & MyConvertToDecimal(SlcMultiCombo_Item.MyId)) & IIf(Len(Txt_RemarksFind.Text) = 0, "", " and subscription_m.remarks  like @Remarks")



        Dim MySqlcmd As MySqlCommand
        ' Sorting by master id and then seq_id keeps each subscription's lines together and in
        ' entry order.
        MySqlcmd = New MySqlCommand(MySqlCmdStr + " where  1=1 " + where + " order by subscription_m.subscriptionm_id,subscription_d.seq_id", conn)
        ' The voucher range and remarks values are bound as parameters rather than pasted into the
        ' SQL text.
        MySqlcmd.Parameters.AddWithValue("@VoucherIdFrom", Txt_VoucherIdFrom.Text)
        MySqlcmd.Parameters.AddWithValue("@VoucherIdTo", Txt_VoucherIdTo.Text)
        MySqlcmd.Parameters.AddWithValue("@Remarks", "%" & Txt_RemarksFind.Text & "%")
        Dim MySqlDs As New DataSet
        Dim MysqlDataAdapter As New MySqlDataAdapter
        MysqlDataAdapter.SelectCommand = MySqlcmd
        MysqlDataAdapter.Fill(MySqlDs, "subscription_m")
        Grd_Results.DataSource = MySqlDs
        Grd_Results.DataMember = "subscription_m"
        Grd_Results.RowHeadersVisible = False
        ' Columns are addressed by position, so changing the SELECT column order or the grid's own
        ' column set changes which columns are sized or hidden.
        Grd_Results.Columns(0).Width = 50
        Grd_Results.Columns(1).Visible = False
        Grd_Results.Columns(2).Visible = False
        Grd_Results.Columns(3).Visible = False
        Grd_Results.Columns(4).Visible = False
        Grd_Results.Columns(5).Width = 100
        Grd_Results.Columns(6).Width = 300
        Grd_Results.Columns(7).Width = 200
        Grd_Results.Columns(8).Width = 70
        Grd_Results.Columns(9).Visible = False
        Grd_Results.Columns(10).Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

    End Sub
    Private Sub Tb_TvwSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_TvwSelectAll.Click
        ' Returns at once when the grid has no rows.
        If Grd_Results.RowCount <= 0 Then Exit Sub
        For I As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(I).Cells("Selected").Value = True
            ' DoEvents lets the grid repaint and stay responsive while every row's checkbox is
            ' set.
            Application.DoEvents()
        Next
        ' Every row is now ticked, so the selected count is copied from the total count label.
        Tb_StatusSelectedCount.Text = Tb_StatusTotalCount.Text
    End Sub

    Private Sub Tb_TvwSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_TvwSelectNone.Click
        For I As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(I).Cells("Selected").Value = False
            Application.DoEvents()
        Next
        ' Every row is now unticked, so the selected count becomes 0.
        Tb_StatusSelectedCount.Text = 0

    End Sub

End Class
