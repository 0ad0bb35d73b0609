' Sets up and serves the sale receipt form: on first display it checks the user's Open right,
' sizes the window, fills the company, fiscal year and lookup combos, sets the date filters and
' can load one receipt straight away. Other handlers here depend on that setup. The customer
' dropdown queries customers by the chosen fiscal year and company. Print checks the Print right
' and hands the receipt id to a report preview. The list tab checks the Search right, and the two
' voucher id boxes accept only digits.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when both the fiscal year and company combos hold numeric selections; otherwise
    ''' the list is left as it was. Multidimensional_Address picks the query, and any value other
    ''' than 0 or 1 also leaves the list unchanged.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then

        ElseIf Multidimensional_Address = 0 Then
            Dim Cmd As MySqlCommand
            ' Left outer joins keep customers that have no letterhead or customer type, with those
            ' columns empty. The letterhead filter is added only when Cmb_LetterHead has a numeric
            ' selection. Party_VoucherTypeId is placed inside IN (...), so it may hold a
            ' comma-separated list of ids.
            Cmd = New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid',customers.display_id AS Id2 FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @customer_name and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(IsNumeric(Cmb_LetterHead.SelectedValue), " and customers.letterhead_id=" & Cmb_LetterHead.SelectedValue, "") & " order by customers.customer_name", conn)
            ' The typed text has single quotes removed and is wrapped in % wildcards, so it
            ' matches anywhere in the name; typing O'Neil searches for %ONeil%.
            Cmd.Parameters.AddWithValue("@customer_name", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")
            Dim SDA As New MySqlDataAdapter
            Dim dbDataSet As New DataTable
            SDA.SelectCommand = Cmd
            SDA.Fill(dbDataSet)
            SlcMultiCombo_Customer.Table = dbDataSet
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid", "Id2"}
        ElseIf Multidimensional_Address = 1 Then
            Dim Cmd As MySqlCommand
            ' The inner join on Building_id drops customers without a matching customer_type row.
            ' The letterhead filter comes from LetterHead_Id, where 0 means no filter, instead of
            ' the combo. This query has no ORDER BY.
            Cmd = New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, customer_type.customertype_name as 'Building',customers.display_id AS Id2 FROM customers INNER JOIN customer_type ON customers.Building_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @customer_name and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), conn)
            Cmd.Parameters.AddWithValue("@customer_name", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")
            Dim SDA As New MySqlDataAdapter
            Dim dbDataSet As New DataTable
            SDA.SelectCommand = Cmd
            SDA.Fill(dbDataSet)
            SlcMultiCombo_Customer.Table = dbDataSet
            SlcMultiCombo_Customer.DisplayMember = "id"
            ' The column set and order differ from the other branch: Building replaces Cust Type,
            ' and Head and Hid are absent.
            SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Address", "Building", "Contact", "Id2"}
        End If
    End Sub
    ''' <summary>
    ''' Order matters here: rights check, layout, company and fiscal year combos, date ranges,
    ''' optional default receipt, lookup combos, then the setup flag and Blank_All.
    ''' </summary>
    Private Sub Frm_SaleReceiptInvoice_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Dim Cmd As MySqlCommand
        ' Returns a right_id only when the current user holds the Open access type for the voucher
        ' type stored in Me.Tag.
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' With no matching row ExecuteScalar returns Nothing, which becomes 0 in the Integer.
        ' ifnull turns a NULL right_id into 0.
        Dim HasRights As Integer = Cmd.ExecuteScalar
        ' Comparing with False treats 0 as no right. The form is then disposed and none of the
        ' later setup runs.
        If HasRights = False Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        ' The menu button caption mirrors whether the main window's menu panel is currently
        ' showing.
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' When AutoCascadeWindow is 1, all MDI children are cascaded. Otherwise this form fills
        ' the parent's display area, less 7 pixels in width and height.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        Txt_VoucherIdFrom.Text = ""
        Txt_VoucherIdTo.Text = ""
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing

        Call SetRecordStatus("lock")
        Call fill_Companies()
        Call fill_fiscalyear()

        ' A bounded fiscal year or company is preselected and its combo disabled, so the user
        ' cannot switch it. Otherwise the global default is only preselected.
        If FiscalYear_Bounded = 1 Then
            Call ShowComboText(Cmb_FiscalYear, FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        Else
            Call ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        If Company_Bounded = 1 Then
            Call ShowComboText(Cmb_Company, Company_Id)
            Cmb_Company.Enabled = False
        Else
            Call ShowComboText(Cmb_Company, Global_CompanyId)
        End If
        Call Setup_VoucherType()
        Move_First.Visible = False
        Move_Last.Visible = False
        Move_Next.Visible = False
        Move_Previous.Visible = False
        ' The picker is checked, given today's date and unchecked again. It therefore shows today
        ' while the cheque-date filter starts switched off.
        Dt_FromChq.Checked = True
        Dt_FromChq.Value = Today
        Dt_FromChq.Checked = False
        Dt_ToChq.Checked = True
        ' One day added to Today, minus one second, gives the last second of today, i.e. today at
        ' 23:59:59.
        Dt_ToChq.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_ToChq.Checked = False
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = True Then
            ' The main date range is read from the selected fiscal year's start and end dates.
            Cmd = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = Cmd.ExecuteScalar
            Dt_FromIssue.Value = Dt_From.Value
            Dt_FromIssue.Checked = False

            Cmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = Cmd.ExecuteScalar
            ' The issue range ends at the close of today, not at the fiscal year end, and both
            ' issue pickers start unchecked.
            Dt_ToIssue.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Dt_ToIssue.Checked = False
        End If
        ' A nonzero DefaultTransactionToOpen_Id opens that receipt under its own company and
        ' fiscal year. Column 1 (fiscalyear_id) and column 0 (companies_id) are passed to
        ' Fill_Master. The id is reset to 0 only when the receipt row exists.
        If DefaultTransactionToOpen_Id <> 0 Then
            Dim rs As DataSet
            rs = MyDataSet("select companies_id,fiscalyear_id from salereceipt_m where salereceiptm_id=" & DefaultTransactionToOpen_Id, "salereceipt_m")
            If rs.Tables(0).Rows.Count > 0 Then
                Fill_Master(DefaultTransactionToOpen_Id, 0, rs.Tables(0).Rows(0)(1), rs.Tables(0).Rows(0)(0))
                DefaultTransactionToOpen_Id = 0
            End If
        End If
        Call dispose_ROPanel()

        ' Location, middleman, representative and currency are all read from customer_type, told
        ' apart only by voucher type id. Each combo selects its first item when it has any.
        FillComboBox(Cmb_Location, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & location_VoucherTypeId, "")
        If Cmb_Location.Items.Count > 0 Then
            Cmb_Location.SelectedIndex = 0
        End If
        FillComboBox(Cmb_Middleman, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & middleman_VoucherTypeId, "")
        If Cmb_Middleman.Items.Count > 0 Then
            Cmb_Middleman.SelectedIndex = 0
        End If
        FillComboBox(Cmb_Representative, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & rep_VoucherTypeId, "")
        If Cmb_Representative.Items.Count > 0 Then
            Cmb_Representative.SelectedIndex = 0
        End If
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue & " and ispostable=1 and vouchertype_id=" & CurrencyVoucherType_Id, "")
        If Cmb_Currency.Items.Count > 0 Then
            Cmb_Currency.SelectedIndex = 0
        End If
        ' The flag is raised only after every combo above is filled, and Blank_All then clears the
        ' entry fields.
        SetupVoucherTypeDone = 1
        Call Blank_All()
    End Sub
    ''' <summary>
    ''' Printing needs the Print access type for this voucher type, and a receipt id that converts
    ''' to a nonzero number.
    ''' </summary>
    Private Sub Tb_Print_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Print.Click
        Dim HasRights As Integer
        Dim Cmd As MySqlCommand
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        HasRights = Cmd.ExecuteScalar
        If HasRights = False Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub

        Dim rv As New ParameterFields
        Dim rvf As New ParameterField
        Dim rdv As New ParameterDiscreteValue
        Dim rrv As New ParameterRangeValue

        ' The receipt id reaches the report as the discrete value of the parameter named id, set
        ' on the preview's viewer instead of the report object.
        rvf.ParameterFieldName = "id"
        rdv.Value = MyConvertToDecimal(Txt_Id.Text)
        rvf.CurrentValues.Add(rdv)
        rv.Add(rvf)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = rv

        Dim myCrystalReport As Object = Nothing

        ' PrintType_Id chooses one of three report layouts. Any other value leaves myCrystalReport
        ' as Nothing, so the preview opens with no report source.
        Select Case PrintType_Id
            Case 1
                myCrystalReport = New Dsr_SaleReceipt
                ' The cheque amount is spelled out, upper-cased and followed by " ONLY", then
                ' written into the report's Txt_AmountInWords text object.
                Dim num As String = SpellNumber(MyConvertToDecimal(Txt_ChqAmount.Text), True)
                Dim txtWords As TextObject = myCrystalReport.ReportDefinition.ReportObjects.Item("Txt_AmountInWords")
                txtWords.Text = UCase(num) & " ONLY"
            Case 2
                myCrystalReport = New Dsr_SaleReceipt_CytemexTrust
                Dim num As String = SpellNumber(MyConvertToDecimal(Txt_ChqAmount.Text), True)
                Dim txtWords As TextObject = myCrystalReport.ReportDefinition.ReportObjects.Item("Txt_AmountInWords")
                txtWords.Text = UCase(num) & " ONLY"
            Case 3
                myCrystalReport = New Dsr_SaleReceipt_GalsaTra
                Dim num As String = SpellNumber(MyConvertToDecimal(Txt_ChqAmount.Text), True)
                Dim txtWords As TextObject = myCrystalReport.ReportDefinition.ReportObjects.Item("Txt_AmountInWords")
                txtWords.Text = UCase(num) & " ONLY"
        End Select

        ' The preview opens as a child window of the main MDI form.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = myCrystalReport
        Frm_PrintPreview.Show()
    End Sub
    ''' <summary>
    ''' The letterhead list is rebuilt on every dropdown for the chosen fiscal year and company. It
    ''' is narrowed to LetterHead_Id when that is nonzero.
    ''' </summary>
    Private Sub Cmb_LetterHead_DropDown(sender As Object, e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & IIf(LetterHead_Id = 0, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub
    ''' <summary>
    ''' The button stays disabled while the balance and ledger load, so repeated clicks cannot start
    ''' a second load. Both are computed for the selected customer up to Now. The ledger's last
    ''' argument is 1 when FinancialEntries is 0 and 4 otherwise.
    ''' </summary>
    Private Sub Cmd_ShowPartyLedger_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click
        Cmd_ShowPartyLedger.Enabled = False
        Call show_partybalance(Lbl_PartyBalance, Now, SlcMultiCombo_Customer.MyId, 0, FinancialEntries)
        Call Show_PartyLedger(Grd_PartyLedger, Now, SlcMultiCombo_Customer.MyId, 0, IIf(FinancialEntries = 0, 1, 4))
        Cmd_ShowPartyLedger.Enabled = True
    End Sub
    ''' <summary>
    ''' Bound to both the tab click and the selection change, it acts only when the list tab is
    ''' selected. Without the Search right, the user is sent back to the entry tab.
    ''' </summary>
    Private Sub TabPage3_Click(sender As Object, e As System.EventArgs) Handles TabMain_List.Click, Tab_Main.SelectedIndexChanged
        If Tab_Main.SelectedTab IsNot TabMain_List Then Exit Sub
        Dim HasRights As Integer
        Dim Cmd As MySqlCommand
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)" & " ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        HasRights = Cmd.ExecuteScalar
        If HasRights = False Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = (Tab_Main.TabPages("TabMain_Entry"))
        End If
    End Sub
    ''' <summary>
    ''' Only digits and backspace (character code 8) reach the box; any other keystroke is marked
    ''' handled and discarded.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim allowedChars As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then
        ElseIf allowedChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Applies the same digits-and-backspace filter as the From box.
    ''' </summary>
    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim allowedChars As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then
        ElseIf allowedChars.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
End Class
