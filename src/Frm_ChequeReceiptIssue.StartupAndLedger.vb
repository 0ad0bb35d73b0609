' Drives the startup and supporting screens of a cheque receipt/issue voucher form over a shared
' MySQL connection `conn`. Each of the three rights checks (on showing the form, printing and
' opening the list tab) looks up `rights` for the logged-in user name, the voucher type in
' `Me.Tag` and one access type name, and stops when no right is found. On show, the form fills its
' company and fiscal year combos and default date ranges, then loads a record through
' `Fill_Master`. The customer picker loads matching customers on dropdown. The party ledger button
' then shows that customer's recent ledger rows and closing balance from two stored procedures.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the selected customer's chart-of-accounts id, then runs the multicurrency ledger
    ''' procedure over the customer's whole history up to now and shows the latest rows. A second
    ''' procedure then gives the closing balance for `Lbl_PartyBalance`.
    ''' </summary>
    Private Sub Show_PartyLedger()
        ' With no customer chosen, the grid and balance are reset instead of querying with id 0.
        If Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
            Grd_PartyLedger.RowCount = 0
            Lbl_PartyBalance.Text = "0.00"
            Exit Sub
        End If
        Dim sql As String
        ' `com` is executed twice: once here for the ledger and again at the closing-balance step,
        ' so both procedures get the same account.
        sql = "select customer_coaid from customers where customer_id=" & Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId)
        Dim com As New MySqlCommand(sql, conn)
        Dim cmd As New MySqlCommand("proc_accLedger_Multicurrency", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim pAccountId As Object
        Dim pDtFrom As Object
        Dim pDtTo As Object
        Dim pDetailed As Object
        Dim pInsertIntoTempTable As Object
        Dim pUserId As Object
        pAccountId = cmd.Parameters.Add("v_coa_id", MySqlDbType.Text)
        pDtFrom = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        pDtTo = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        pDetailed = cmd.Parameters.Add("v_Detailed", MySqlDbType.Int24)
        pInsertIntoTempTable = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        pUserId = cmd.Parameters.Add("v_UserId", MySqlDbType.Int16)
        pAccountId.Value = Common.MyConvertToDecimal(CType(com.ExecuteScalar, String))
        ' The fixed early start date makes the ledger cover all postings rather than one fiscal
        ' year.
        pDtFrom.Value = Common.MySqlDateTime("1/1/1901")
        pDtTo.Value = Common.MySqlDateTime(Now)
        pDetailed.Value = 0
        pInsertIntoTempTable.Value = 0
        pUserId.Value = Common.CurrentUser_Id
        cmd.ExecuteNonQuery()
        Dim Ds As New DataSet
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = cmd
        Da.Fill(Ds, "proc_accLedger_Multicurrency")
        Dim X As Integer
        Grd_PartyLedger.RowCount = 0
        X = 0
        ' Only the last 50 rows are shown: with 120 rows X becomes 70 and rows 70 to 119 are
        ' added; with 50 or fewer, X stays 0 and all rows are added.
        If Ds.Tables(0).Rows.Count > 50 Then X = Ds.Tables(0).Rows.Count - 50
        For I As Integer = X To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(I)
                Grd_PartyLedger.Rows.Add(.Item("Dated"), .Item("OB"), .Item("vno"), Common.MyConvertToCurrency(.Item("open_amount")))
            End With
        Next
        ' Sorting is switched off so a header click cannot reorder the rows out of their procedure
        ' order.
        For Each Col As DataGridViewColumn In Grd_PartyLedger.Columns
            Col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Selecting the last row and making its column 1 current scrolls the grid to the most
        ' recent entry.
        If Grd_PartyLedger.RowCount > 0 Then
            Grd_PartyLedger.Rows(Grd_PartyLedger.Rows.Count - 1).Selected = True
            Grd_PartyLedger.CurrentCell = Grd_PartyLedger.Rows(Grd_PartyLedger.Rows.Count - 1).Cells(1)
        End If

        '-----------------------------------------------------------------------------------------
        '---------------CLOSING BALANCE----------------
        cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency", conn)
        cmd.CommandType = CommandType.StoredProcedure

        Dim pAccountId1 As Object
        Dim pDtTo1 As Object
        Dim pUserId1 As Object
        Dim pInsertIntoTempTable1 As Object

        pAccountId1 = cmd.Parameters.Add("v_coa_id", MySqlDbType.Int32)
        pDtTo1 = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        pUserId1 = cmd.Parameters.Add("v_UserId", MySqlDbType.Int32)
        pInsertIntoTempTable1 = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)

        ' Here the raw scalar from `com` is passed as the account id for the Int32 parameter.
        pAccountId1.Value = com.ExecuteScalar
        pDtTo1.Value = Common.MySqlDateTime(Now)
        pUserId1.Value = Common.CurrentUser_Id
        pInsertIntoTempTable1.Value = 0

        cmd.ExecuteNonQuery()

        Dim Ds1 As New DataSet
        Dim Da1 As New MySqlDataAdapter

        Da1.SelectCommand = cmd
        Da1.Fill(Ds1, "proc_acctrialClosingBalOnly_MultiCurrency")

        ' Each row overwrites the label, so the last row's balance is shown. When no rows come
        ' back, the label keeps its earlier text.
        For I As Integer = 0 To Ds1.Tables(0).Rows.Count - 1
            Lbl_PartyBalance.Text = Common.MyConvertToCurrency(Ds1.Tables(0).Rows(I).Item("balance"))
        Next
    End Sub

    ''' <summary>
    ''' Reloads the customer list each time the picker drops down, filtered by the typed text.
    ''' Nothing is loaded until both fiscal year and company are numeric. Only
    ''' `Multidimensional_Address` values 0 and 1 load anything.
    ''' </summary>
    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        If Not (IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue)) Then Exit Sub
        If Multidimensional_Address = 0 Then
            ' Mode 0 uses outer joins, so customers without a letterhead or customer type still
            ' appear. The optional letterhead filter comes from the `Cmb_LetterHead` selection.
            Dim Cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid',customers.display_id AS Id2 FROM            customers LEFT OUTER JOIN letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @CustomerName and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(IsNumeric(Cmb_LetterHead.SelectedValue), " and customers.letterhead_id=" & Cmb_LetterHead.SelectedValue, "") & " order by customers.customer_name", conn)
            ' The typed text is wrapped in `%` for a substring match, with single quotes removed
            ' first.
            Cmd.Parameters.AddWithValue("@CustomerName", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")

            Dim Dt As New DataTable
            Dim Da As New MySqlDataAdapter
            Da.SelectCommand = Cmd
            Da.Fill(Dt)
            SlcMultiCombo_Customer.Table = Dt
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid", "Id2"}
        ElseIf Multidimensional_Address = 1 Then
            ' Mode 1 inner-joins `Building_id` to `customer_type`, so customers without a matching
            ' row are left out. The letterhead filter here comes from the `LetterHead_Id` field,
            ' not the combo, and no ordering is applied.
            Dim Cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address1 AS Address, customer_type.customertype_name as 'Building',customers.display_id AS Id2 FROM customers INNER JOIN customer_type ON customers.Building_id = customer_type.customertype_id WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @CustomerName and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), conn)
            Cmd.Parameters.AddWithValue("@CustomerName", "%" & Replace(SlcMultiCombo_Customer.MyText, "'", "") & "%")

            Dim Dt As New DataTable
            Dim Da As New MySqlDataAdapter
            Da.SelectCommand = Cmd
            Da.Fill(Dt)
            SlcMultiCombo_Customer.Table = Dt
            SlcMultiCombo_Customer.DisplayMember = "id"
            SlcMultiCombo_Customer.ColumnsToDisplay = {"Id", "Name", "Address", "Building", "Contact", "Id2"}
        End If

    End Sub
    ''' <summary>
    ''' Runs once when the form is first shown: checks the 'Open' right, sizes the window, sets up
    ''' combos and default filters, then loads a record.
    ''' </summary>
    Private Sub Frm_SaleReceiptInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
            "(select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = " & _
            "(select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        ' `ExecuteScalar` gives Nothing when no rights row matches, which converts to 0 in VB. So
        ' a missing row and a zero `right_id` both deny access.
        Dim I As Integer = Cmd.ExecuteScalar()
        If I = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' The form is disposed rather than hidden, so a denied user cannot reach it.
            Me.Dispose()
            Exit Sub
        End If
        Lbl_FormCaption.Text = Me.Text
        ' The button caption mirrors whether the MDI menu panel is currently visible.
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        If Common.AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Without auto-cascade, the form fills the MDI client area less 7 pixels each way.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        Txt_VoucherIdFrom.Text = ""
        Txt_VoucherIdTo.Text = ""
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        SetRecordStatus("lock")
        fill_Companies()
        fill_fiscalyear()
        ' When the user is bound to a fiscal year, that year is forced and the combo locked.
        ' Otherwise the global default year is preselected but can be changed. Company follows the
        ' same rule below.
        If Common.FiscalYear_Bounded = 1 Then
            Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id)
            Cmb_FiscalYear.Enabled = False
        Else
            Common.ShowComboText(Cmb_FiscalYear, Common.Global_FiscalYearId)
        End If
        If Common.Company_Bounded = 1 Then
            Common.ShowComboText(Cmb_Company, Common.Company_Id)
            Cmb_Company.Enabled = False
        Else
            Common.ShowComboText(Cmb_Company, Common.Global_CompanyId)
        End If
        Setup_VoucherType()
        Blank_All()
        Move_First.Visible = False
        Move_Last.Visible = False
        Move_Next.Visible = False
        Move_Previous.Visible = False
        makeTableLayoutPanelReadOnly(Tlp1)
        makeTableLayoutPanelReadOnly(Tlp2)
        ' The dropdown handler is called directly so the letterhead find combo has items before
        ' its first entry is selected.
        Cmb_LetterHeadFind_DropDown(sender, e)
        If Cmb_LetterHeadFind.Items.Count > 0 Then Cmb_LetterHeadFind.SelectedIndex = 0
        ' The cheque-date filter defaults to the whole of today. Today at 00:00:00 plus one day
        ' minus one second gives 23:59:59.
        Dt_FromChq.Checked = True
        Dt_FromChq.Value = Today
        Dt_From.Checked = False
        Dt_FromIssue.Checked = False
        Dt_ToChq.Checked = True
        Dt_ToChq.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_To.Checked = False
        Dt_ToIssue.Checked = False

        ' The general and issue "from" dates start at the fiscal year's `dt_from`. The issue "to"
        ' date is the end of today, not the fiscal year end.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim Cmd_FiscalyearDTFrom As Object = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = Cmd_FiscalyearDTFrom.ExecuteScalar
            Dt_FromIssue.Value = Dt_From.Value

            Dim Cmd_FiscalyearDTTo As Object = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = Cmd_FiscalyearDTTo.ExecuteScalar
            Dt_ToIssue.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        End If
        ' Called with -1 for the first two arguments and the selected fiscal year and company.
        Fill_Master(-1, -1, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)

        If Common.DefaultTransactionToOpen_Id <> 0 Then
            ' The requested voucher's own company and fiscal year are read first. Item(1) (fiscal
            ' year) and Item(0) (company) are then passed in the same order as the call above.
            Dim Ds As DataSet = Common.MyDataSet("select companies_id,fiscalyear_id from vouchers_m where voucher_id=" & Common.DefaultTransactionToOpen_Id, "vouchers_m")
            If Ds.Tables(0).Rows.Count > 0 Then
                Fill_Master(Common.DefaultTransactionToOpen_Id, 0, Ds.Tables(0).Rows(0).Item(1), Ds.Tables(0).Rows(0).Item(0))
                ' The request is cleared only after the voucher is found, so it is opened once.
                Common.DefaultTransactionToOpen_Id = 0
            End If
        End If
        ' The read-only state is applied again after the record load.
        dispose_ROPanel()
        makeTableLayoutPanelReadOnly(Tlp2)
        makeTableLayoutPanelReadOnly(Tlp1)
        fill_PaidFromBooksFind()
        ' The cheque status filter lists postable `customer_type` rows for this year, company and
        ' cheque status voucher type, plus an "-All-" entry. The last item is then selected.
        Common.FillComboBox(Cmb_ChqStatusFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.company_id = " & Cmb_Company.SelectedValue & " and vouchertype_id=" & ChequeStatus_VoucherTypeId, "-All-")
        If Cmb_ChqStatusFind.Items.Count > 0 Then Cmb_ChqStatusFind.SelectedIndex = Cmb_ChqStatusFind.Items.Count - 1
        ' Set only at the very end, after all startup filling is complete.
        SetupVoucherTypeDone = 1
    End Sub

    ''' <summary>
    ''' Prints the current voucher after a 'Print' rights check. Its numeric id in `Txt_Id` is
    ''' passed to the report as the `id` parameter, and nothing is printed when that id is 0.
    ''' </summary>
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        Dim Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
            "(select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = " & _
            "(select accesstype_id from access_types where accesstype_name='Print'))", conn)
        Cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim I As Integer = Cmd.ExecuteScalar()
        If I = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Common.MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Dim Pfs As New CrystalDecisions.Shared.ParameterFields()
        Dim Pf As New CrystalDecisions.Shared.ParameterField()
        Dim Pv As New CrystalDecisions.Shared.ParameterDiscreteValue()
        Dim Pr As New CrystalDecisions.Shared.ParameterRangeValue()
        Pf.ParameterFieldName = "id"
        Pv.Value = Common.MyConvertToDecimal(Txt_Id.Text)
        Pf.CurrentValues.Add(Pv)
        Pfs.Add(Pf)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Pfs
        Dim Report As Object = Nothing
        ' Only `PrintType_Id` 1 picks a report here. For other values `ReportSource` is set to
        ' Nothing.
        Select Case PrintType_Id
            Case 1
                Report = New Dsr_SaleReceipt
        End Select
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.rpt_Viewer.ReportSource = Report
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmb_LetterHead_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        ' When `LetterHead_Id` is nonzero, the combo lists only that letterhead. Otherwise it
        ' lists all of them.
        Common.FillComboBox(Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", IIf(LetterHead_Id = 0, "", " where LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub

    ''' <summary>
    ''' Suggests the next display number, scoped to the chosen letterhead, fiscal year, company and
    ''' this form's voucher type. A non-numeric letterhead gives 0.
    ''' </summary>
    Private Sub Cmb_LetterHead_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.SelectedIndexChanged
        If Not (IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue)) Then Exit Sub
        If IsNumeric(Cmb_LetterHead.SelectedValue) Then
            Txt_DisplayId.Text = Common.NextAvailableID("ChequeReceiveIssue_M", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        Else
            Txt_DisplayId.Text = 0
        End If
    End Sub

    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click
        ' The button is disabled while the ledger loads, so repeated clicks cannot start
        ' overlapping loads.
        Cmd_ShowPartyLedger.Enabled = False
        Show_PartyLedger()
        Cmd_ShowPartyLedger.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles both the list tab's click and any tab change, but acts only when the list tab is
    ''' selected. Without the 'Search' right, the user is sent back to the entry tab.
    ''' </summary>
    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabMain_List.Click, Tab_Main.SelectedIndexChanged
        If Tab_Main.SelectedTab IsNot TabMain_List Then Exit Sub
        Dim Cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = " & _
            "(select user_id from users where user_name=@UserName) ) AND (rights.accesstype_id = " & _
            "(select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        Dim I As Integer = Cmd.ExecuteScalar()
        If I = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_Entry")
            Exit Sub
        End If
    End Sub
End Class
