' Checks the account, stock, sales, costing and contract reports from outside. Each Fact writes
' the rows its report reads straight into the tables, or sets a Setup choice in a vouchertype_*
' row. It then runs a Public Shared scenario inside the program as admin and asserts on the
' printed lines. Scenarios set dates, ticks and pickers, press report buttons, and print the
' viewer's report, formula and parameters, the text objects and the tmp_* rows. Ids handed out in
' the test process are kept in shared fields for the Facts, while scenarios find rows again by
' name.
Imports System.Reflection

' Account and stock reports; sales, receipts, costing and contract reports: the report screens
' opened from the menu, their procedures' tmp_* rows and what they hand the viewer. The accounts,
' vouchers and postings most reports read are entered here through SQL, as the chart of accounts,
' voucher and invoice screens store them.
Public Class ReportsTests
    Implements IDisposable
    ' The reports' own invoices, items and parties go after each test: the invoice, item and party
    ' screens of other tests browse and list every row of their types.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after each test. Invoice lines go before their headers, both found through ref_no
        ' 'ReportsTests'.
        Scalar("delete from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where ref_no='ReportsTests'); delete from saletax_m where ref_no='ReportsTests'")
        ' Stocks go before items because OwnStock finds them through the items' names. Items of
        ' vouchertype 0 are the ones the pending-transactions test inserts without a list.
        Scalar("delete from stocks where " & OwnStock) : Scalar("delete from items where item_name in ('Bolt', 'Nut') and vouchertype_id in (0, 19)")
        ' These are the parties of the ledger and contract tests; a leftover would show in the
        ' customer screens' lists.
        Scalar("delete from customers where customer_name in ('Ali Traders', 'Spinning A', 'Spinning B', 'Buyer')")
    End Sub

    ' Accounts (two heads, five postable accounts), an opening balance, two vouchers and one
    ' invoice posting in the financials table:
    '   opening 2026-01-01  Cash 200 Dr, Capital 200 Cr
    '   voucher 2026-03-10  Cash 1000 Dr, Sales 1000 Cr
    '   voucher 2026-04-05  Bank 300 Dr, Cash 300 Cr
    '   posting 2026-04-20  Debtors 500 Dr, Sales 500 Cr
    Private Shared Voucher As Long
    ''' <summary>
    ''' Its own accounts and everything posted to them are removed first. The account types,
    ''' accounts, vouchers and posting are then entered again under fresh ids, so Voucher and the
    ''' account ids change from run to run and are read back by name through Coa.
    ''' </summary>
    Private Shared Sub EnterAccounts()
        ' The reports' own rows, left by an earlier run: the vouchers and postings of their accounts,
        ' then the accounts; other areas' rows stay.
        Scalar("delete from vouchers_m where voucher_id in (select voucher_id from vouchers_d where " & OwnAccounts & ")")
        Scalar("delete from vouchers_d where " & OwnAccounts)
        Scalar("delete from financials where " & OwnAccounts)
        Scalar("delete from coa where " & OwnAccounts)
        ' The account groups of the seed (the table has no key: each is added only when missing).
        For Each T As Object() In {New Object() {1, "Assets"}, New Object() {3, "Capital"}, New Object() {4, "Revenue"}, New Object() {5, "Expenses"}}
            ' The where-not-exists guard makes a rerun add nothing. T supplies @p0 (the id) and
            ' @p1 (the name) in that order.
            Scalar("insert into coa_type (coatype_id, coatype_name) select @p0, @p1 from dual where not exists (select 1 from coa_type where coatype_id=@p0)", T)
        Next
        ' Vouchertype_Id: the screen that made the account; the trial balance's own id stands in.
        Dim Id As Long = NextId("coa", "coa_id")
        Dim Accounts As Object()() = {
            New Object() {Id, "Current Assets", 0, 1, 0, 0},
            New Object() {Id + 1, "Cash", 1, 1, Id, 200},
            New Object() {Id + 2, "Bank", 1, 1, Id, 0},
            New Object() {Id + 3, "Debtors", 1, 1, Id, 0},
            New Object() {Id + 4, "Capital and Income", 0, 3, 0, 0},
            New Object() {Id + 5, "Capital", 1, 3, Id + 4, -200},
            New Object() {Id + 6, "Sales", 1, 4, Id + 4, 0}}
        For Each A As Object() In Accounts
            ' coaCompare_id is the account's own id, so the comparative layout sets each account
            ' beside itself.
            Scalar("insert into coa (coa_id, coa_name, ispostable, coatype_id, head_coaid, open_amount, open_date, Vouchertype_Id, active, companies_id, fiscalyear_id, coaCompare_id) " &
                   "values (@p0, @p1, @p2, @p3, @p4, @p5, '2026-01-01', 400, 1, 1, 1, @p0)", A)
        Next
        ' Voucher is the March voucher (display 1, posted 1) and Voucher + 1 the April one
        ' (display 2, posted 0). The tag test reaches the April voucher's lines through it.
        Voucher = NextId("vouchers_m", "voucher_id")
        Scalar("insert into vouchers_m (voucher_id, display_id, dated, fiscalYear_id, companies_id, vouchertype_id, posted) values (@p0, 1, '2026-03-10', 1, 1, 499, 1), (@p0 + 1, 2, '2026-04-05', 1, 1, 499, 0)", Voucher)
        ' @p1 is Cash, @p2 Sales and @p3 Bank. March debits Cash 1000 against Sales, and April
        ' moves 300 from Cash to Bank. Cash at 30 April is 200 + 1000 - 300 = 900, and Sales is
        ' -1000 - 500 = -1500.
        Scalar("insert into vouchers_d (voucher_id, seq_id, coa_id, amount) values (@p0, 1, @p1, 1000), (@p0, 2, @p2, -1000), (@p0 + 1, 1, @p3, 300), (@p0 + 1, 2, @p1, -300)", Voucher, Id + 1, Id + 6, Id + 2)
        ' The posting's invoice id: the next the program would give an invoice.
        Scalar("insert into financials (m_id, EntryType_Id, Dated, coa_id, Amount) values (@p0, 4, '2026-04-20', @p1, 500), (@p0, 4, '2026-04-20', @p2, -500)", NextId("saletax_m", "saletaxm_id"), Id + 3, Id + 6)
    End Sub

    ' The accounts EnterAccounts enters (and Feed expense), found by their names and the trial
    ' balance's id they carry; their ids are the next the program gave when they were entered.
    Private Const OwnAccounts As String = "coa_id in (select coa_id from coa where Vouchertype_Id=400 and coa_name in ('Current Assets', 'Cash', 'Bank', 'Debtors', 'Capital and Income', 'Capital', 'Sales', 'Feed expense'))"
    ''' <summary>
    ''' Finds an account above by name among the Vouchertype_Id 400 accounts. Scenarios run in the
    ''' program's process, where the ids held here are not set, so they look accounts up this way.
    ''' </summary>
    Private Shared Function Coa(ByVal Name As String) As Long
        Return CLng(Scalar("select coa_id from coa where Vouchertype_Id=400 and coa_name=@p0", Name))
    End Function

    ' Logs in as admin and runs the steps; a run that ended in an error leaves admin marked as
    ' logged in, which the login refuses, so that mark is cleared first.
    Private Shared Function RunAsAdmin(ParamArray Steps As String()) As String
        ' Concat puts the login first and the caller's steps after it unchanged; callers end their
        ' steps with quit.
        Scalar("update users set Logged_In=0 where user_name='admin'")
        Return Run({"login", "admin", "admin"}.Concat(Steps).ToArray())
    End Function

    ' Prints what the viewer was handed: report class, formula, parameters.
    Private Shared Sub PrintViewer()
        ' Prints one line: the report class, the record selection formula, and the parameters as
        ' name=value joined by commas. Only each parameter's first current value is shown, cast to
        ' a discrete value. The Facts match this exact layout, separators included.
        With App.Frm_PrintPreview.rpt_Viewer
            Console.WriteLine("VIEW: " & If(.ReportSource Is Nothing, "(none)", .ReportSource.GetType.Name) & " | " & .SelectionFormula &
                              " | " & If(.ParameterFieldInfo Is Nothing, "", String.Join(",", .ParameterFieldInfo.Select(Function(P) P.ParameterFieldName & "=" & CType(P.CurrentValues(0), CrystalDecisions.Shared.ParameterDiscreteValue).Value))))
        End With
    End Sub

    Private Shared Sub PrintRows(ByVal Sql As String)
        ' Runs the query on a fresh connection and prints each row as 'ROW: ' followed by its
        ' cells.
        Using C = Connection(), Cmd As New MySql.Data.MySqlClient.MySqlCommand(Sql, C), R = Cmd.ExecuteReader
            While R.Read
                Dim Cells As New List(Of String)
                For I As Integer = 0 To R.FieldCount - 1
                    ' Decimals print with the invariant culture and at most two places, so 900.00
                    ' prints as 900 and 12.50 as 12.5 on any culture. Other values go through
                    ' Convert.ToString, which turns a DBNull into an empty cell; that is where
                    ' runs of spaces such as '1     -' come from.
                    Cells.Add(If(TypeOf R(I) Is Decimal, CDec(R(I)).ToString("0.##", Globalization.CultureInfo.InvariantCulture), Convert.ToString(R(I))))
                Next
                Console.WriteLine("ROW: " & String.Join(" ", Cells))
            End While
        End Using
    End Sub

    ' The trial balance screen: accounts ticked in its tree, each layout the setup offers.
    Public Shared Sub TrialBalance()
        ' Works through the layouts in turn, moving the dates between them. April is used for two
        ' and six columns, March to April for the monthly layout, and 1 March 2026 to 31 March
        ' 2027 for the comparison.
        Dim F As rpt_TrialAcc = Screen(Of rpt_TrialAcc)()
        F.Dt_From.Value = #4/1/2026#
        ' The To date ends at 23:59:59, so anything dated during 30 April falls in the period.
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        ' Refresh fills the account tree. Its nodes are keyed 'C' plus the coa_id, which Find
        ' looks up; a missing key makes the (0) index throw.
        Press(F.Cmd_Refresh)
        ' A harmless mistake: nothing ticked.
        Press(F.Cmd_Show2Col)
        F.Tb_ActionSelectAll_Coa.PerformClick()
        ' Everything is ticked but Capital, so Capital gets no tmp row and the Fact checks that it
        ' is absent.
        F.Tvw_COA.Nodes.Find("C" & Coa("Capital"), True)(0).Checked = False
        Press(F.Cmd_Show2Col)
        PrintViewer()
        ' The tmp rows are kept per user; the formula shown carries user_Id=1, and OwnAccounts
        ' keeps other tests' accounts out.
        PrintRows("select concat('2col ', coa_id), Balance from tmp_acctrialclosingbalonly where user_id=1 and " & OwnAccounts & " order by coa_id")
        Press(F.Cmd_Show6Col)
        PrintViewer()
        PrintRows("select concat('6col ', coa_id), Opening, Debit, Credit from tmp_acctrial4col where user_id=1 and " & OwnAccounts & " order by coa_id")
        ' From 1 March gives Cash two monthly rows: March opens at 200 with 1000 debit, and April
        ' at 1200 with 300 credit.
        F.Dt_From.Value = #3/1/2026#
        Press(F.Cmd_Show6Col_Monthly)
        PrintViewer()
        PrintRows("select concat('month ', coa_id, ' ', month(Month_Start)), Opening, Debit, Credit from tmp_acctrial4col_monthly where user_id=1 and coa_id=" & Coa("Cash") & " order by Month_Start")
        ' Moved a year on for the comparison: Cash closes at 900 on 31 March 2027 against 1200
        ' (200 + 1000) on 31 March 2026.
        F.Dt_To.Value = #3/31/2027 11:59:59 PM#
        Press(F.Cmd_2ColComparitive)
        PrintViewer()
        PrintRows("select concat('compare ', coa_id), Balance, Balance_2 from tmp_acctrialclosingbalonly_comparitive where user_id=1 and " & OwnAccounts & " order by coa_id")
    End Sub

    ' The trial balance's Monthly and Comparative buttons can be brought into sight
    ' (their panel scrolls to them), then Reverse Stock Balance opens within the main window.
    Public Shared Sub ReportButtonsInSight()
        ' OpenOnFullScreen and InSight come from TradesTests. The Comparative result is taken
        ' before scrolling to Monthly, since the second scroll may take the first button out of
        ' view again.
        Dim F As rpt_TrialAcc = TradesTests.OpenOnFullScreen(Of rpt_TrialAcc)("Trial Balance")
        F.FlowLayoutPanel1.ScrollControlIntoView(F.Cmd_2ColComparitive) : Pump()
        Dim Comparative As Boolean = TradesTests.InSight(F.Cmd_2ColComparitive)
        F.FlowLayoutPanel1.ScrollControlIntoView(F.Cmd_Show6Col_Monthly) : Pump()
        Console.WriteLine("TRIAL: " & Comparative & " " & TradesTests.InSight(F.Cmd_Show6Col_Monthly))
        ' 6 Columns keeps the designer's access key Alt+6 (SendKeys reaches no window here).
        Console.WriteLine("ALT6: " & Control.IsMnemonic("6"c, F.Cmd_Show6Col.Text))
        Dim R As rpt_TrialReverseStock = TradesTests.OpenOnFullScreen(Of rpt_TrialReverseStock)("Reverse Stock Balance")
        ' REVERSE prints whether the screen is in sight and whether its toolbar ends within the
        ' screen's client width.
        Console.WriteLine("REVERSE: " & TradesTests.InSight(R) & " " & (R.Tb_Main.Right <= R.ClientSize.Width))
    End Sub

    <Fact>
    Public Sub TrialBalanceButtonsAndReverseStockBalanceAreInSight()
        ' There is no open step here, because ReportButtonsInSight opens its screens itself.
        Dim Output As String = RunAsAdmin("call", "ReportsTests.ReportButtonsInSight", "quit")
        Assert.Contains("TRIAL: True True", Output)
        Assert.Contains("ALT6: True", Output)
        Assert.Contains("REVERSE: True True", Output)
    End Sub

    <Fact>
    Public Sub TrialBalanceInEachLayoutFromVouchersAndPostings()
        EnterAccounts()
        ' The comparison company and year come from the first vouchertype_coa row of the company
        ' and year (the chart of accounts screen's); this year is compared with itself here.
        ' (Open_Voucher searches vouchertype_coa before vouchertype_reports: the stand-in row takes an
        ' id no menu item has.)
        Scalar("insert ignore into vouchertype_coa (vouchertype_id, FiscalYear_Id, Company_Id) values (499, 1, 1)")
        ' Saves each row's compare ids as 'type:company:year', comma-separated. The Finally splits
        ' them back and restores every row, whatever the run did.
        Dim Saved As String = Scalar("select group_concat(concat(vouchertype_id, ':', CompanyCompare_Id, ':', FiscalYearCompare_Id)) from vouchertype_coa where company_id=1 and fiscalyear_id=1")
        ' Every row of the company and year is pointed at itself, so the comparison reads this
        ' year's vouchers on both sides.
        Scalar("update vouchertype_coa set CompanyCompare_Id=1, FiscalYearCompare_Id=1 where company_id=1 and fiscalyear_id=1")
        Dim Output As String
        Try
            Output = RunAsAdmin("open", "Trial Balance", "call", "ReportsTests.TrialBalance", "quit")
        Finally
            For Each Row As String In Saved.Split(","c)
                Dim V As String() = Row.Split(":"c)
                Scalar("update vouchertype_coa set CompanyCompare_Id=@p1, FiscalYearCompare_Id=@p2 where vouchertype_id=@p0 and company_id=1 and fiscalyear_id=1", V(0), V(1), V(2))
            Next
            Scalar("delete from vouchertype_coa where vouchertype_id=499")
        End Try
        Assert.Contains("MSG: Nothing selected to show", Output)
        ' Closing balances at 30 April; Capital was not ticked.
        Assert.Contains("VIEW: Dsr_TrialAccPortraitCBonly | ({tmp_acctrialclosingbalonly.balance} < -1 or {tmp_acctrialclosingbalonly.balance} > 1)  and {tmp_acctrialclosingbalonly.user_Id}=1 | dt_to=2026-4-30 23:59:59", Output)
        ' CR is dropped and a line feed is required after 900, so a balance such as 9000 cannot
        ' pass.
        Assert.Contains("ROW: 2col " & Coa("Cash") & " 900" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("ROW: 2col " & Coa("Bank") & " 300", Output)
        Assert.Contains("ROW: 2col " & Coa("Debtors") & " 500", Output)
        Assert.Contains("ROW: 2col " & Coa("Sales") & " -1500", Output)
        Assert.DoesNotContain("ROW: 2col " & Coa("Capital"), Output)
        ' Opening before 1 April, the month's debits and credits.
        Assert.Contains("VIEW: Dsr_TrialAccFourColumn | ", Output)
        ' Each row is the opening before 1 April, then April's debit and credit. Cash opens at
        ' 1200 (200 + 1000) with 300 out. Sales opens at -1000 with the 500 posting on the credit
        ' side. Debtors opens at 0 with 500 in.
        Assert.Contains("ROW: 6col " & Coa("Cash") & " 1200 0 300", Output)
        Assert.Contains("ROW: 6col " & Coa("Sales") & " -1000 0 500", Output)
        Assert.Contains("ROW: 6col " & Coa("Debtors") & " 0 500 0", Output)
        ' March and April for Cash.
        Assert.Contains("VIEW: Dsr_TrialAcc_Monthly | {tmp_acctrial4col_monthly.user_Id}=1", Output)
        Assert.Contains("ROW: month " & Coa("Cash") & " 3 200 1000 0", Output)
        Assert.Contains("ROW: month " & Coa("Cash") & " 4 1200 0 300", Output)
        ' 31 March 2027 against 31 March 2026.
        Assert.Contains("VIEW: Dsr_TrialAccPortraitCBonly_Comparitive | ", Output)
        Assert.Contains("ROW: compare " & Coa("Cash") & " 900 1200", Output)
        Assert.Contains("ROW: compare " & Coa("Sales") & " -1500 -1000", Output)
        Assert.Contains("CALLED: ReportsTests.TrialBalance", Output)
    End Sub
    ' The worksheet: the ticked heads under one key for the layout.
    Public Shared Sub Worksheet()
        Dim F As rpt_Worksheet = Screen(Of rpt_Worksheet)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        ' The ticked head 'Current Assets' stands for its accounts. The layout gets them as
        ' tmp_coaids rows under one key, handed over as the coaid_key parameter.
        F.Tvw_COA.Nodes.Find("C" & Coa("Current Assets"), True)(0).Checked = True
        Press(F.Cmd_ShowResults)
        PrintViewer()
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = App.Frm_PrintPreview.rpt_Viewer.ReportSource
        Console.WriteLine("TEXT: " & CType(Report.ReportDefinition.ReportObjects("Txt_Companies"), CrystalDecisions.CrystalReports.Engine.TextObject).Text)
        ' coaid_key is a fraction (the Fact matches 0, a point or comma, and digits), so rows are
        ' matched within 0.00001 rather than exactly.
        Dim Key As Object = App.Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo.First(Function(P) P.ParameterFieldName = "coaid_key").CurrentValues(0)
        ' The key is written with the invariant culture, so on the de-DE thread the SQL still gets
        ' a decimal point and not a comma.
        PrintRows("select concat('key ', coa_id) from tmp_coaids where " & OwnAccounts & " and abs(`key` - " & Convert.ToString(CType(Key, CrystalDecisions.Shared.ParameterDiscreteValue).Value, Globalization.CultureInfo.InvariantCulture) & ") < 0.00001 order by coa_id")
    End Sub

    <Fact>
    Public Sub WorksheetHandsTheTickedAccountsToItsLayout()
        EnterAccounts()
        Dim Output As String = RunAsAdmin("open", "Worksheet", "call", "ReportsTests.Worksheet", "quit")
        ' The parameters are Posted=2, then the two dates as the screen formats them, then the
        ' key, whose separator may be a point or a comma.
        Assert.Matches("VIEW: Dsr_WorkSheetAcc \| [^|]*\| Posted=2,dt_from=2026-4-1 0:0:0,dt_to=2026-4-30 23:59:59,coaid_key=0[.,]\d+", Output)
        Assert.Contains("TEXT: DORNEMEX", Output)
        Assert.Contains("ROW: key " & Coa("Current Assets"), Output)
        Assert.DoesNotContain("ROW: key " & Coa("Capital and Income"), Output)
    End Sub
    ' The worksheet on a machine that writes numbers with a decimal comma.
    Public Shared Sub WorksheetOnADecimalCommaMachine()
        ' Only the program's thread culture changes. The Fact checks that the worksheet then
        ' neither fails nor loses the ticked head.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Worksheet()
    End Sub

    <Fact>
    Public Sub WorksheetHandsTheTickedAccountsToItsLayoutOnADecimalCommaMachine()
        EnterAccounts()
        Dim Output As String = RunAsAdmin("open", "Worksheet", "call", "ReportsTests.WorksheetOnADecimalCommaMachine", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.DoesNotContain("UNHANDLED:", Output)
        Assert.Contains("ROW: key " & Coa("Current Assets"), Output)
        Assert.DoesNotContain("ROW: key " & Coa("Capital and Income"), Output)
    End Sub

    ' Invoices as the invoice screens store them: header (n, number, vouchertype, date) and lines
    ' (n, header's n, item, qty, amount, cost, n of the line it delivers or settles), of the party
    ' given (an item of no row, 4001-4005, has an id below the seed's last, which the program never
    ' gives). Header n and line n take the ids M0 + n and D0 + n, after the last the program gave;
    ' an invoice of an invoice screen's own vouchertype (not a stand-in) takes its next number.
    Private Shared M0, D0 As Long
    ''' <summary>
    ''' Each call first removes the previous call's invoices, so only one set exists at a time and
    ''' M0 and D0 describe it. The Customer given goes on every header, and callers move single
    ''' headers to other parties afterwards.
    ''' </summary>
    Private Shared Sub EnterInvoices(ByVal Headers As Object()(), ByVal Lines As Object()(), Optional ByVal Customer As Long = 0)
        ' The reports' own invoices (ref_no 'ReportsTests'), left by an earlier run; other areas' invoices stay.
        Scalar("delete from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where ref_no='ReportsTests')")
        Scalar("delete from saletax_m where ref_no='ReportsTests'")
        M0 = NextId("saletax_m", "saletaxm_id") - 1
        D0 = NextId("saletax_d", "saletaxd_id") - 1
        For Each H As Object() In Headers
            ' The pending lists join vouchertype: the test's stand-in vouchertypes (483, 484, ...) get a row.
            If H(2) >= 400 AndAlso H(2) <= 499 Then Scalar("insert ignore into vouchertype (vouchertype_id, vouchertype_name) values (@p0, concat('Invoices ', @p0))", H(2))
            Dim Number As Object = If(H(2) >= 400 AndAlso H(2) <= 499, H(1), Scalar("select ifnull(max(display_id),0)+1 from saletax_m where vouchertype_id=@p0", H(2)))
            Scalar("insert into saletax_m (saletaxm_id, display_id, vouchertype_id, dated, companies_id, fiscalyear_id, customer_id, ref_no) values (@p0, @p1, @p2, @p3, 1, 1, @p4, 'ReportsTests')", M0 + H(0), Number, H(2), H(3), Customer)
        Next
        For Each L As Object() In Lines
            ' Line n becomes D0 + n under header M0 + L(1). A nonzero L(6) becomes DcD_id D0 +
            ' L(6), and 0 stays 0. seq_id repeats the line id. For example, {3, 2, Item, 4, 0, 0,
            ' 1} is line D0+3, quantity 4, on header M0+2, against line D0+1.
            Scalar("insert into saletax_d (saletaxd_id, saletaxm_id, item_id, qty, amount, cost, DcD_id, seq_id, unit_equalto, rate_unitequalto) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p0, 1, 1)", D0 + L(0), M0 + L(1), L(2), L(3), L(4), L(5), If(L(6) = 0, 0, D0 + L(6)))
        Next
    End Sub

    ' The lines of the reports' own invoices.
    Private Const OwnLines As String = "(select saletaxd_id from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where ref_no='ReportsTests'))"

    Public Shared Sub PendingTransactions()
        Dim F As rpt_PendingTransReport3 = Screen(Of rpt_PendingTransReport3)()
        ' General is pressed first: it stages the rows printed next. Brief_Bal then only needs its
        ' view line.
        Press(F.Cmd_General)
        PrintViewer()
        PrintRows("select concat('pending ', saletaxd_id), qty, delivered_qty, bal_qty from tmp_pendingtrans where user_id=1 and saletaxd_id in " & OwnLines & " order by saletaxd_id")
        ' tmp_pendingtrans_d holds what was delivered against each pending line; m_saletaxd_id is
        ' the pending line.
        PrintRows("select concat('delivery ', m_saletaxd_id), saletaxd_id, qty from tmp_pendingtrans_d where m_saletaxd_id in " & OwnLines)
        Press(F.Cmd_Brief_Bal)
        PrintViewer()
    End Sub

    <Fact>
    Public Sub PendingTransactionsShowWhatIsNotYetDelivered()
        ' A delivery note (202) of two lines; a sale invoice (200) of 4 of the first line.
        Scalar("delete from items where item_name in ('Bolt', 'Nut') and vouchertype_id=0")
        ' Bolt and Nut take the ids Item and Item + 1. They are given no vouchertype_id and are
        ' removed as vouchertype 0.
        Dim Item As Long = NextId("items", "item_id")
        Scalar("insert into items (item_id, item_name) values (@p0, 'Bolt'), (@p0 + 1, 'Nut')", Item)
        EnterInvoices({New Object() {1, 1, 202, "2026-04-02", 0}, New Object() {2, 1, 200, "2026-04-03", 0}},
                      {New Object() {1, 1, Item, 10, 0, 0, 0}, New Object() {2, 1, Item + 1, 5, 0, 0, 0}, New Object() {3, 2, Item, 4, 0, 0, 1}})
        Dim Output As String = RunAsAdmin("open", "Pending Transactions", "call", "ReportsTests.PendingTransactions", "quit")
        Assert.Contains("VIEW: Dsr_PendingTransReportGeneral_NORTEVO | ", Output)
        Assert.Contains("{saletax_m.vouchertype_id} in [202] and  True and {tmp_pendingtrans.user_id}=1 | CriteriaText=", Output)
        Assert.Contains("ROW: pending " & D0 + 1 & " 10 -4 6", Output)
        Assert.Contains("ROW: pending " & D0 + 2 & " 5 0 5", Output)
        Assert.Contains("ROW: delivery " & D0 + 1 & " " & D0 + 3 & " 4", Output)
        Assert.Contains("VIEW: Dsr_PendingTransReportBrief_NORTEVO | ", Output)
        Assert.Contains("{tmp_pendingtrans.bal_qty}<>0  |", Output)
    End Sub

    Public Shared Sub PoultryGrossProfit()
        Dim F As Rpt_PnL_Poultry = Screen(Of Rpt_PnL_Poultry)()
        ' Only Dt_To is set: the report covers that one day, as the criteria text 'Date: April 10,
        ' 2026' shows.
        F.Dt_To.Value = #4/10/2026#
        Press(F.Cmd_GrossProfitReport)
        PrintViewer()
        PrintRows("select 'poultry', Purchase_Qty, Purchase_Amount, Sale_Qty, Sale_Amount, SaleReturn_Qty, SaleReturn_Amount, Expenses, GrossProfit from tmp_poultrypnlm where user_id=1")
    End Sub

    <Fact>
    Public Sub PoultryGrossProfitOfTheDay()
        EnterAccounts()
        ' Feed expense is an Expenses (type 5) account under 'Capital and Income'. It carries 500
        ' on 10 April and 70 on the 11th, both paid from Cash.
        Scalar("insert into coa (coa_id, coa_name, coatype_id, head_coaid, Vouchertype_Id, companies_id, fiscalyear_id) values (@p0, 'Feed expense', 5, @p1, 400, 1, 1)", NextId("coa", "coa_id"), Coa("Capital and Income"))
        Dim V As Long = NextId("vouchers_m", "voucher_id")
        Scalar("insert into vouchers_m (voucher_id, dated, fiscalYear_id, companies_id, vouchertype_id) values (@p0, '2026-04-10 09:00', 1, 1, 499), (@p0 + 1, '2026-04-11', 1, 1, 499)", V)
        Scalar("insert into vouchers_d (voucher_id, coa_id, amount) values (@p0, @p1, 500), (@p0, @p2, -500), (@p0 + 1, @p1, 70), (@p0 + 1, @p2, -70)", V, Coa("Feed expense"), Coa("Cash"))
        ' Purchase 483, sale 484, sale return 485 (the user's choice in Configuration: the report's Setup
        ' tab edits vouchertype_reports); one sale on the next day is not counted.
        EnterInvoices({New Object() {1, 1, 483, "2026-04-10 08:00", 0}, New Object() {2, 1, 484, "2026-04-10 12:00", 0},
                       New Object() {3, 1, 485, "2026-04-10 16:00", 0}, New Object() {4, 2, 484, "2026-04-11 10:00", 0}},
                      {New Object() {1, 1, 4001, 100, 20000, 0, 0}, New Object() {2, 2, 4001, 90, 22500, 0, 0},
                       New Object() {3, 3, 4001, 5, 1250, 0, 0}, New Object() {4, 4, 4001, 10, 2500, 0, 0}})
        Scalar("update vouchertype_reversestock set PurchaseVouchertype_id=483, SaleVoucherType_Id=484, SaleReturnVoucherType_Id=485 where vouchertype_id=404")
        Dim Output As String = RunAsAdmin("open", "Poultry Gross Profit", "call", "ReportsTests.PoultryGrossProfit", "quit")
        Assert.Contains("VIEW: Dsr_PnL_Poultry | {tmp_poultrypnlm.User_Id} = 1 | CriteriaText=Date: April 10, 2026,User_Id=1", Output)
        ' 100 bought for 20000, 90 sold for 22500, 5 returned for 1250 and 500 of expenses give
        ' 22500 - 1250 - 20000 - 500 = 750. The 11 April sale and the 70 fall outside the day.
        Assert.Contains("ROW: poultry 100 20000 90 22500 5 1250 500 750", Output)
    End Sub

    Public Shared Sub BatteryClaims()
        Dim F As rpt_PnL_Battery = Screen(Of rpt_PnL_Battery)()
        Press(F.Cmd_General)
        PrintViewer()
        ' ifnull prints '-' for a claim with no receipt; the other missing stages print as empty
        ' cells.
        PrintRows("select concat('claim ', claimd_id), claimd_qty, claimissue_displayid, claimissue_amount, claimissuetovendor_displayid, claimapproval_amount, ifnull(claimreceipt_displayid, '-') from tmp_claim_gainloss where user_id=1 and claimd_id in " & OwnLines & " order by claimd_id")
    End Sub

    <Fact>
    Public Sub BatteryClaimFollowedThroughItsStages()
        ' Claim (486) of two batteries; the first was replaced from stock (issue 488, cost 3000),
        ' sent to the vendor (489) and approved (490, 2500); the second is still open.
        EnterInvoices({New Object() {1, 1, 486, "2026-04-02", 0}, New Object() {2, 7, 488, "2026-04-03", 0},
                       New Object() {3, 8, 489, "2026-04-04", 0}, New Object() {4, 9, 490, "2026-04-20", 0}},
                      {New Object() {1, 1, 4005, 1, 0, 0, 0}, New Object() {2, 1, 4005, 1, 0, 0, 0}, New Object() {3, 2, 4005, 1, 0, 3000, 1},
                       New Object() {4, 3, 4005, 1, 0, 0, 1}, New Object() {5, 4, 4005, 1, 2500, 0, 4}})
        ' The claim's voucher types: a user's choice in Configuration (the report's row).
        Scalar("update vouchertype_report_battclaim_gainloss set baseTrans_VoucherType_Id=486, PaymentOfClaimToCust_VoucherTypeId=487, IssueOfClaimBattToCust_VoucherTypeId=488, IssueOfClaimBattToVendor_VoucherTypeId=489, ApprovalOfClaimFromVendor_VoucherTypeId=490, ReceiptOfClaimBattFromVendor_VoucherTypeId=491, RejectCust_VoucherTypeId=492, RejectVendor_VoucherTypeId=493 where vouchertype_id=403")
        Dim Output As String = RunAsAdmin("open", "Battery Claims Gain/Loss", "call", "ReportsTests.BatteryClaims", "quit")
        Assert.Contains("VIEW: Dsr_PnL_Battery_General | {tmp_claim_gainloss.user_id}=1 | CriteriaText=", Output)
        Assert.Contains("ROW: claim " & D0 + 1 & " 1 7 3000 8 2500 -", Output)
        Assert.Contains("ROW: claim " & D0 + 2 & " 1     -", Output)
    End Sub
    ' Claims 1 to 9; then the company list opened and closed without a pick, and the party finder.
    Public Shared Sub BatteryClaimsBoundsAndPartyFinder()
        Dim F As rpt_PnL_Battery = Screen(Of rpt_PnL_Battery)()
        ' Claim numbers 1 to 9 are to appear in the criteria text as two lines, 'From # 1' and 'To
        ' # 9'.
        F.Txt_InvFrom.Text = "1" : F.Txt_InvTo.Text = "9"
        Press(F.Cmd_General)
        ' CRITERIA is the first parameter's value with each CRLF turned into ' | '. The Fact
        ' expects it to begin with an empty line.
        Console.WriteLine("CRITERIA: " & CStr(CType(App.Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo(0).CurrentValues(0), CrystalDecisions.Shared.ParameterDiscreteValue).Value).Replace(vbCrLf, " | "))
        ' OnDropDown opens the company list as a click would, and the list is left with nothing
        ' picked. The party finder then opens without a company chosen.
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Cmb_Companies, {EventArgs.Empty})
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.SlcMultiCombo_Customer, Nothing)
        Console.WriteLine("PARTY FINDER OPENED")
    End Sub

    <Fact>
    Public Sub BatteryClaimBoundsOnTwoLinesAndPartyFinderWithoutCompany()
        Dim Output As String = RunAsAdmin("open", "Battery Claims Gain/Loss", "call", "ReportsTests.BatteryClaimsBoundsAndPartyFinder", "quit")
        ' The line feed after 9 makes sure nothing else follows the two bound lines.
        Assert.Contains("CRITERIA:  | From # 1 | To # 9" & vbLf, Output)
        Assert.Contains("PARTY FINDER OPENED", Output)
    End Sub

    Public Shared Sub PartyLedger()
        Dim F As rpt_LedgerCust = Screen(Of rpt_LedgerCust)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        ' A harmless mistake: no account ticked.
        Press(F.Cmd_ShowLedger)
        ' With Cash ticked alone, its April ledger opens at 1200, shows voucher 2's 300 out, and
        ' closes at 900.
        F.Tvw_COA.Nodes.Find("C" & Coa("Cash"), True)(0).Checked = True
        Press(F.Cmd_ShowLedger)
        PrintViewer()
        ' OB desc puts the 'OB' opening row before the entries, whose OB is empty.
        PrintRows("select concat('ledger ', coa_id), OB, date_format(Dated, '%m-%d'), vno, debit, credit, balance from tmp_accledger where user_id=1 and " & OwnAccounts & " order by coa_id, OB desc, Dated")
        ' Debtors is ticked beside Cash, so the balances, summaries and SMS cover both.
        F.Tvw_COA.Nodes.Find("C" & Coa("Debtors"), True)(0).Checked = True
        Press(F.Cmd_ShowBalances)
        PrintViewer()
        PrintRows("select concat('balance ', coa_id), Balance from tmp_acctrialclosingbalonly where user_id=1 and " & OwnAccounts & " order by coa_id")
        Press(F.Cmd_ShowSummary2Col)
        PrintViewer()
        Press(F.Cmd_ShowBalances_6Col)
        PrintViewer()
        ' The SMS goes to the party whose account is ticked: the party linked to Debtors gets an
        ' sms row with its cell number.
        Press(F.Cmd_SendSMS)
        ' Cash is unticked, so the bills report is handed Debtors alone as v_coa_id.
        F.Tvw_COA.Nodes.Find("C" & Coa("Cash"), True)(0).Checked = False
        Press(F.Cmd_ShowBills)
        PrintViewer()
    End Sub

    <Fact>
    Public Sub PartyLedgerBalancesBillsAndSms()
        EnterAccounts()
        Scalar("delete from customers where customer_name='Ali Traders'") : Scalar("delete from sms where message like 'Dear Ali Traders%'")
        ' Display_Id 5 is the number the SMS text shows in brackets after the party's name.
        Scalar("insert into customers (customer_id, Display_Id, customer_name, customer_cellno, customer_coaid, companies_id, fiscalyear_id) values (@p0, 5, 'Ali Traders', '03001234567', @p1, 1, 1)", NextId("customers", "customer_id"), Coa("Debtors"))
        Dim Output As String = RunAsAdmin("open", "Party Ledger", "call", "ReportsTests.PartyLedger", "quit")
        Assert.Contains("MSG: Please select the account to show", Output)
        ' Cash in April: brought forward 1200, voucher 2 pays 300 to the bank.
        Assert.Contains("VIEW: Dsr_LedgerAccDrCrSorted_YellowBlack | {tmp_accLedger.user_Id}=1 | v_dtto=2026-4-30 23:59:59,v_dtfrom=2026-4-1 0:0:0", Output)
        ' The opening row is OB, 1 April, no voucher number, 1200 debit, 0 credit, 1200 balance.
        ' Then comes 5 April, voucher 2, 300 credit, balance 900.
        Assert.Contains("ROW: ledger " & Coa("Cash") & " OB 04-01  1200 0 1200", Output)
        Assert.Contains("ROW: ledger " & Coa("Cash") & "  04-05 2 0 300 900", Output)
        Assert.Contains("VIEW: Dsr_TrialCustCBonly_2 | ", Output)
        Assert.Contains("ROW: balance " & Coa("Cash") & " 900", Output)
        Assert.Contains("ROW: balance " & Coa("Debtors") & " 500", Output)
        Assert.Contains("VIEW: Dsr_TrialCustCBonly_2_Summary | ", Output)
        Assert.Contains("VIEW: Dsr_TrialAccFourColumn | {@Closing}  <> 0 and {coa.active} = 1 and {tmp_acctrial4col.user_Id}=1", Output)
        Assert.Contains("MSG: Sent to Sms-Engine Successfully", Output)
        Assert.Equal("03001234567", Scalar("select number from sms where message like 'Dear Ali Traders%'"))
        Assert.StartsWith("Dear Ali Traders (5), your balance is ", CStr(Scalar("select message from sms where number='03001234567' and message like 'Dear Ali Traders%'")))
        Assert.Contains("VIEW: Dsr_LedgerCustBill |  | v_coa_id=" & Coa("Debtors") & ",v_dt_from=2026-4-1 0:0:0,v_dt_to=2026-4-30 23:59:59,v_Detailed=1,v_InsertIntoTempTable=0,v_UserId=1", Output)
    End Sub
    Public Shared Sub StockLedger()
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        ' A harmless mistake: no item ticked.
        Press(F.Cmd_ShowResults)
        ' Bolt is ticked alone. Cmb_WithValue index 1 makes the ledger carry values, so each sale
        ' prints its value out.
        F.Tvw_COA.Nodes.Find("C" & StockItem("Bolt"), True)(0).Checked = True
        F.Cmb_WithValue.SelectedIndex = 1
        Press(F.Cmd_ShowResults)
        PrintViewer()
        ' attrib2 carries the invoice's remarks, which is how 'Cash sale' reaches the 5 April row.
        PrintRows("select concat('stock ', item_id), OB, date_format(dated, '%m-%d'), qty_in, qty_out, balance, value_out, attrib2 from tmp_stkledgerserial where user_id=1 and " & OwnStock & " order by item_id, OB desc, dated")
    End Sub

    ' Items and their stock postings as the item and invoice screens store them: Bolt bought 100
    ' on 1 March, sold 30 and 20 in April; Nut bought 50 in April.
    Private Shared Bolt As Long
    ''' <summary>
    ''' Removes its own stock and items, then enters two items, three invoice headers without lines,
    ''' and four stock rows. The stock reports therefore read stock rows alone.
    ''' </summary>
    Private Shared Sub EnterStock()
        Scalar("delete from stocks where " & OwnStock) : Scalar("delete from items where vouchertype_id=19 and item_name in ('Bolt', 'Nut')")
        ' Two items of the invoices' item list (19), in the seed's category 'General', numbered after the list's last.
        Bolt = NextId("items", "item_id")
        Scalar("insert into items (item_id, display_id, item_name, itemscategory_id, vouchertype_id, companies_id, fiscalyear_id) values (@p0, @p1, 'Bolt', 15201, 19, 1, 1), (@p0 + 1, @p1 + 1, 'Nut', 15201, 19, 1, 1)", Bolt, Scalar("select ifnull(max(display_id),0)+1 from items where vouchertype_id=19"))
        ' The invoices of the postings: a purchase and two sales.
        EnterInvoices({New Object() {1, 1, 483, "2026-03-01", 0}, New Object() {2, 3, 484, "2026-04-05", 0}, New Object() {3, 4, 484, "2026-04-20", 0}}, {})
        Scalar("update saletax_m set remarks='Cash sale' where saletaxm_id=@p0", M0 + 2)
        ' Stock postings as the invoice screens make them: Bolt bought 100, sold 30 and 20; Nut bought 50.
        Scalar("insert into stocks (m_id, EntryType_Id, vouchertype_id, item_id, dated, qty, rate, companies_id, fiscalyear_id) values " &
               "(@p0 + 1, 2, 483, @p1, '2026-03-01', 100, 5, 1, 1), (@p0 + 2, 2, 484, @p1, '2026-04-05', -30, 5, 1, 1), (@p0 + 3, 2, 484, @p1, '2026-04-20', -20, 5, 1, 1), (@p0 + 1, 2, 483, @p1 + 1, '2026-04-02', 50, 2, 1, 1)", M0, Bolt)
    End Sub

    ' The items EnterStock enters, found by their names in the list.
    Private Const OwnStock As String = "item_id in (select item_id from items where vouchertype_id=19 and item_name in ('Bolt', 'Nut'))"
    Private Shared Function StockItem(ByVal Name As String) As Long
        Return CLng(Scalar("select item_id from items where vouchertype_id=19 and item_name=@p0", Name))
    End Function

    <Fact>
    Public Sub StockLedgerOfTheTickedItem()
        EnterStock()
        Dim Output As String = RunAsAdmin("open", "Stock Ledger", "call", "ReportsTests.StockLedger", "quit")
        Assert.Contains("MSG: Please select atleast one article", Output)
        Assert.Contains("VIEW: Dsr_LedgerStkMultiWithoutSerial_Landscape | {tmp_stkledgerserial.user_Id}=1 | v_dtfrom=2026-4-1 0:0:0,v_dtto=2026-4-30 23:59:59", Output)
        ' Value out is qty times rate 5: 30 gives 150 and 20 gives 100. The balances run 100, 70,
        ' 50.
        Assert.Contains("ROW: stock " & Bolt & " OB 04-01 100 0 100 0 ", Output)
        Assert.Contains("ROW: stock " & Bolt & "  04-05 0 30 70 150 Cash sale", Output)
        Assert.Contains("ROW: stock " & Bolt & "  04-20 0 20 50 100 ", Output)
        Assert.DoesNotContain("ROW: stock " & Bolt + 1, Output)
    End Sub
    Private Shared Sub PrintTexts()
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = App.Frm_PrintPreview.rpt_Viewer.ReportSource
        ' Each text object prints as name=text with its line breaks turned into '|', so a
        ' multi-line filter fits on one line.
        For Each T As CrystalDecisions.CrystalReports.Engine.TextObject In Report.ReportDefinition.ReportObjects.OfType(Of CrystalDecisions.CrystalReports.Engine.TextObject)()
            Console.WriteLine("TEXT: " & T.Name & "=" & Replace(T.Text, vbNewLine, "|"))
        Next
    End Sub

    Public Shared Sub ContractProduction()
        Dim F As Rpt_ContractProduction = Screen(Of Rpt_ContractProduction)()
        Press(F.Cmd_ProdDeptBalanceReport)
        PrintViewer()
        ' Only this test's three parties are printed, in customer order. The absence of the third
        ' is checked on the whole output.
        PrintRows("select concat('dept ', customer_name), RawMaterial01_Qty, RawMaterial02_Qty, FinishedMaterial01_Qty, FinishedMaterial02_Qty from tmp_proddeptbalance where user_id=1 and customer_name in ('Spinning A', 'Spinning B', 'Buyer') order by customer_id")
        Press(F.Cmd_ProdDeptLedgerReport)
        PrintViewer()
        PrintRows("select concat('line ', customer_name, ' ', display_id), RawMaterial01_Qty, FinishedMaterial01_Qty from tmp_proddeptledger where user_id=1 and customer_name in ('Spinning A', 'Spinning B', 'Buyer') order by display_id")
    End Sub

    <Fact>
    Public Sub ContractProductionBalancesAndLedgerPerDepartment()
        ' Two processing departments (parties of the customers list 210); cotton and polyester sent,
        ' yarn and waste received back. A third party of another list is not counted.
        Scalar("delete from customers where customer_name in ('Spinning A', 'Spinning B') and vouchertype_id=210 or customer_name='Buyer' and vouchertype_id=211")
        Dim Party As Long = NextId("customers", "customer_id")
        Scalar("insert into customers (customer_id, customer_name, vouchertype_id, companies_id, fiscalyear_id) values (@p0, 'Spinning A', 210, 1, 1), (@p0 + 1, 'Spinning B', 210, 1, 1), (@p0 + 2, 'Buyer', 211, 1, 1)", Party)
        ' All four headers start on the first spinning party, as the Customer argument. 494 sends
        ' 500 of 4001 and 100 of 4002, and 495 brings back 450 of 4003 and 40 of 4004. Headers 3
        ' (200 of 4001) and 4 (999) are moved to the second spinning party and to Buyer below.
        EnterInvoices({New Object() {1, 1, 494, "2026-04-02", 0}, New Object() {2, 2, 495, "2026-04-09", 0}, New Object() {3, 3, 494, "2026-04-03", 0}, New Object() {4, 4, 494, "2026-04-04", 0}},
                      {New Object() {1, 1, 4001, 500, 0, 0, 0}, New Object() {2, 1, 4002, 100, 0, 0, 0}, New Object() {3, 2, 4003, 450, 0, 0, 0},
                       New Object() {4, 2, 4004, 40, 0, 0, 0}, New Object() {5, 3, 4001, 200, 0, 0, 0}, New Object() {6, 4, 4001, 999, 0, 0, 0}}, Party)
        Scalar("update saletax_m set customer_id=@p0 where saletaxm_id=@p1", Party + 1, M0 + 3)
        Scalar("update saletax_m set customer_id=@p0 where saletaxm_id=@p1", Party + 2, M0 + 4)
        ' The materials and products: a user's choice in the report's Setup tab.
        Scalar("update vouchertype_contprod set RawMaterial01_ItemId=4001, RawMaterial02_ItemId=4002, FinishedMaterial01_ItemId=4003, FinishedMaterial02_ItemId=4004 where vouchertype_id=408")
        Dim Output As String = RunAsAdmin("open", "Contract Production", "call", "ReportsTests.ContractProduction", "quit")
        Assert.Contains("VIEW: Dsr_ContractProduction | {tmp_proddeptbalance.User_Id} = 1 | CriteriaText=Date: ", Output)
        ' The first department has 500 and 100 sent and 450 and 40 back. The second has 200 sent
        ' and nothing back. Buyer's 999 is not counted, since Buyer belongs to list 211.
        Assert.Contains("ROW: dept Spinning A 500 100 450 40", Output)
        Assert.Contains("ROW: dept Spinning B 200 0 0 0", Output)
        Assert.DoesNotContain("Buyer", Output)
        Assert.Contains("VIEW: Dsr_ContractProductionLedger | {tmp_proddeptledger.User_Id} = 1 | ", Output)
        Assert.Contains("ROW: line Spinning A 1 500 0", Output)
        Assert.Contains("ROW: line Spinning A 2 0 450", Output)
    End Sub

    Public Shared Sub RegisterButtons()
        ' Presses each report button the open register screen shows, and prints what the viewer got.
        For Each F As Form In App.mdiMain.MdiChildren.Where(Function(X) X.Visible)
            For Each Name As String In {"Cmd_BalanceSummary", "Cmd_BalanceDetail_Invoice", "Cmd_BalanceDetail_Item", "Cmd_General", "Cmd_PartyWise", "Cmd_Party", "Cmd_Job", "Cmd_SubJob",
                                          "Cmd_Brief", "Cmd_DayWise", "Cmd_ItemWiseDetail", "Cmd_PartyWiseDetail", "Cmd_ItemWiseBrief", "Cmd_ItemClassWiseBrief", "Cmd_ItemDayWise",
                                          "Cmd_PartyWiseBrief", "Cmd_MonthlyRepWise", "Cmd_AgainstVoucherDetail"}
                ' Find searches every nested control. A button that is missing or hidden on this
                ' screen is skipped, so each screen is pressed only for the buttons it shows.
                Dim Found As Control() = F.Controls.Find(Name, True)
                If Found.Length = 0 OrElse Not Found(0).Visible Then Continue For
                Press(Found(0))
                PrintViewer()
                PrintTexts()
            Next
        Next
    End Sub

    <Fact>
    Public Sub PurchaseContractReportsInThreeLayouts()
        Dim Output As String = RunAsAdmin("open", "Purchase Contracts Report", "call", "ReportsTests.RegisterButtons", "quit")
        For Each Layout As String In {"Dsr_PurchaseContract_BalanceSummary", "Dsr_PurchaseContract_BalanceDetail_Invoice", "Dsr_PurchaseContract_BalanceDetail_Item"}
            Assert.Contains("VIEW: " & Layout & " | {qry_contract_bal.fiscalyear_id} = 1 and  {qry_contract_bal.company_id} = 1 and  {qry_contract_bal.vouchertype_id} in [507] and  ", Output)
        Next
        Assert.Contains("TEXT: Txt_Heading1=Purchase Contracts Report", Output)
    End Sub

    <Fact>
    Public Sub RepairOrderReportGeneralAndPartyWise()
        Dim Output As String = RunAsAdmin("open", "Repair Orders Report", "call", "ReportsTests.RegisterButtons", "quit")
        ' Splitting on the view text gives one more piece than there are matches, so this means
        ' exactly two presses handed over the General repair-order layout.
        Assert.Equal(2, Output.Split({"VIEW: Dsr_RepairOrderReportGeneral | "}, StringSplitOptions.None).Length - 1)
        Assert.Matches("VIEW: Dsr_RepairOrderReportGeneral \| [^|]*\{repairorder\.", Output)
    End Sub

    <Fact>
    Public Sub SaleReceiptsReportGeneralAndByParty()
        Dim Output As String = RunAsAdmin("open", "Sale Receipts Report", "call", "ReportsTests.RegisterButtons", "quit")
        For Each Layout As String In {"Dsr_SaleReceiptReportGeneral", "Dsr_SaleReceiptReportParty_OneTen", "Dsr_SaleReceiptReportJob_OneTen", "Dsr_SaleReceiptReportSubJob_OneTen"}
            Assert.Contains("VIEW: " & Layout & " | ", Output)
        Next
        Assert.Contains("{salereceipt_m.fiscalyear_id} = 1 and  {salereceipt_m.companies_id} = 1 and  {salereceipt_m.letterhead_id} = 1 and  {salereceipt_m.vouchertype_id} in [307] and  True", Output)
        Assert.Contains("TEXT: Txt_Heading1=Sale Receipts Report - ", Output)
        ' The filter text's lines are fiscal year, company name and head, joined by '|'.
        Assert.Contains("TEXT: Txt_filter=Fiscal Year: 2026-2027|Company Name: DORNEMEX|Head: DORNEMEX", Output)
    End Sub
    Public Shared Sub SaleReceiptsByParty()
        Dim F As rpt_SaleReceiptReport = Screen(Of rpt_SaleReceiptReport)()
        Press(F.Cmd_Party)
        Console.WriteLine("PARTY BUTTON ENABLED: " & F.Cmd_Party.Enabled)
    End Sub

    <Fact>
    Public Sub SaleReceiptsByPartyInALayoutTypeWithoutReportLeavesTheButtonUsable()
        ' Party layout type 1, which no layout of the screen takes (a user's choice in the report's Setup tab).
        Dim Was As Object = Scalar("select PrintType2_Id from vouchertype_reports where vouchertype_id=411 limit 1")
        ' Was keeps the row's setting, and the Finally puts it back whatever the run did.
        Scalar("update vouchertype_reports set PrintType2_Id=1 where vouchertype_id=411")
        Try
            Dim Output As String = RunAsAdmin("open", "Sale Receipts Report", "call", "ReportsTests.SaleReceiptsByParty", "quit")
            ' After Party is pressed in a layout type that no layout takes, the button must be
            ' enabled again.
            Assert.Contains("PARTY BUTTON ENABLED: True", Output)
        Finally
            Scalar("update vouchertype_reports set PrintType2_Id=@p0 where vouchertype_id=411", Was)
        End Try
    End Sub

    <Fact>
    Public Sub SalesRegisterInEachFamily()
        Dim Output As String = RunAsAdmin("open", "Sales Register", "call", "ReportsTests.RegisterButtons", "quit")
        ' Each family name becomes Dsr_SaleTaxInvoiceReport plus the name, one VIEW line per
        ' pressed button.
        For Each Layout As String In {"GarderioGeneral", "GarderioBrief", "GarderioDayWise", "GarderioItemGeneral", "GarderioPartyGeneral", "GarderioItemSummary",
                                      "GarderioItemClassSummary", "GarderioDayItem", "GarderioPartySummary", "GarderioRepMonthlyCrossTab", "GarderioAgainstVoucherDetailed"}
            Assert.Contains("VIEW: Dsr_SaleTaxInvoiceReport" & Layout & " | ", Output)
        Next
        Assert.Contains("{saletax_m.vouchertype_id} in [200]", Output)
        Assert.Contains("TEXT: Txt_Heading1=Sales Register", Output)
    End Sub

    Public Shared Sub PendingOrdersInTheRegister()
        Dim F As rpt_SaleTaxReport3 = Screen(Of rpt_SaleTaxReport3)()
        Press(F.Cmd_General)
        PrintViewer()
        PrintRows("select concat('pending ', saletaxd_id), qty, delivered_qty, bal_qty from tmp_pendingtrans where user_id=1 and saletaxd_id in " & OwnLines & " order by saletaxd_id")
    End Sub

    <Fact>
    Public Sub SalesRegisterPendingLayoutStagesTheOrders()
        EnterInvoices({New Object() {1, 1, 200, "2026-04-02", 0}, New Object() {2, 1, 202, "2026-04-03", 0}},
                      {New Object() {1, 1, 4001, 10, 0, 0, 0}, New Object() {2, 1, 4002, 5, 0, 0, 0}, New Object() {3, 2, 4001, 4, 0, 0, 1}})
        ' The pending layout (24): a user's choice in the report's Setup tab.
        Scalar("update vouchertype_reports set PrintType1_Id=24 where vouchertype_id=412")
        Dim Output As String = RunAsAdmin("open", "Sales Register", "call", "ReportsTests.PendingOrdersInTheRegister", "quit")
        Scalar("update vouchertype_reports set PrintType1_Id=1 where vouchertype_id=412")
        Assert.Contains("VIEW: Dsr_PendingTransReportGeneral | ", Output)
        Assert.Contains(" and {tmp_pendingtrans.bal_qty}<>0  and {tmp_pendingtrans.user_id}=1 | CriteriaText=", Output)
        Assert.Contains("ROW: pending " & D0 + 1 & " 10 -4 6", Output)
        Assert.Contains("ROW: pending " & D0 + 2 & " 5 0 5", Output)
    End Sub

    Public Shared Sub AgainstVoucherDetailPressed()
        Dim F As rpt_SaleTaxReport3 = Screen(Of rpt_SaleTaxReport3)()
        Press(F.Cmd_AgainstVoucherDetail)
        Console.WriteLine("ENABLED: " & F.Cmd_AgainstVoucherDetail.Enabled)
    End Sub

    <Fact>
    Public Sub SalesRegisterLayoutWithoutACaseIsNotApplicable()
        ' Against-voucher detail has a layout for 1 only; 2 is a user's choice in the Setup tab.
        Scalar("update vouchertype_reports set PrintType8_Id=2 where vouchertype_id=412")
        Dim Output As String
        Try
            Output = RunAsAdmin("open", "Sales Register", "call", "ReportsTests.AgainstVoucherDetailPressed", "quit")
        Finally
            Scalar("update vouchertype_reports set PrintType8_Id=1 where vouchertype_id=412")
        End Try
        ' The press shows 'Not Applicable' and leaves the button enabled, with no error.
        Assert.Contains("MSG: Not Applicable", Output)
        Assert.Contains("ENABLED: True", Output)
        Assert.DoesNotContain("ERROR:", Output)
    End Sub

    Public Shared Sub CompanyListOpenedAndClosed()
        Dim F As rpt_SaleTaxReport3 = Screen(Of rpt_SaleTaxReport3)()
        ' Opens the company drop-down without picking; the formula must still select company 1.
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Cmb_Companies, {EventArgs.Empty})
        Press(F.Cmd_General)
        PrintViewer()
    End Sub

    <Fact>
    Public Sub SalesRegisterKeepsTheCompanyWhenItsListIsOpenedAndClosed()
        Dim Output As String = RunAsAdmin("open", "Sales Register", "call", "ReportsTests.CompanyListOpenedAndClosed", "quit")
        Assert.Contains("{saletax_m.companies_id} = 1 and ", Output)
    End Sub

    Public Shared Sub IncomeStatement()
        Dim F As rpt_UpdateCost_Seq = Screen(Of rpt_UpdateCost_Seq)()
        F.Dt_From.Value = #4/1/2026#
        ' Both dates are at midnight; TxtFrom shows the From date as '2026-4-1 0:0:0'.
        F.Dt_To.Value = #4/30/2026#
        Press(F.Cmd_ShowIncomeStatement)
        PrintViewer()
        PrintTexts()
        ' The tmp_netgainloss* rows are keyed by v_userid. Heads are listed by NetGainLossM_Id,
        ' and below them this test's accounts only.
        PrintRows("select concat('head ', NetGainLossM_Id), Result from tmp_netgainlossm where v_userid=1 order by NetGainLossM_Id")
        PrintRows("select concat('account ', NetGainLossM_Id, ' ', Name), Result from tmp_netgainlossd where v_userid=1 and " & OwnAccounts & " order by coa_id")
    End Sub

    <Fact>
    Public Sub IncomeStatementOfApril()
        ' Sales (Revenue, type 4) 1000 in March and 500 in April; feed expense (Expenses, type 5) 500
        ' and 70 in April.
        EnterAccounts()
        Scalar("insert into coa (coa_id, coa_name, coatype_id, head_coaid, Vouchertype_Id, companies_id, fiscalyear_id) values (@p0, 'Feed expense', 5, @p1, 400, 1, 1)", NextId("coa", "coa_id"), Coa("Capital and Income"))
        Dim V As Long = NextId("vouchers_m", "voucher_id")
        Scalar("insert into vouchers_m (voucher_id, dated, fiscalYear_id, companies_id, vouchertype_id) values (@p0, '2026-04-10 09:00', 1, 1, 499), (@p0 + 1, '2026-04-11', 1, 1, 499)", V)
        Scalar("insert into vouchers_d (voucher_id, coa_id, amount) values (@p0, @p1, 500), (@p0, @p2, -500), (@p0 + 1, @p1, 70), (@p0 + 1, @p2, -70)", V, Coa("Feed expense"), Coa("Cash"))
        Dim Output As String = RunAsAdmin("open", "Income Statement", "call", "ReportsTests.IncomeStatement", "quit")
        Assert.Contains("VIEW: Dsr_NetGainLossDetailed_GLInventory |", Output)
        Assert.Contains("| user_Id=1", Output)
        Assert.Contains("TEXT: TxtFrom=2026-4-1 0:0:0", Output)
        ' April alone counts. Sales is 500 (the 20 April posting; the March voucher falls before).
        ' Feed expense is -570 (500 + 70 as a debit). Their sum, -70, appears on head 16.
        Assert.Contains("ROW: account 1 Sales 500", Output)
        Assert.Contains("ROW: account 3 Feed expense -570", Output)
        Assert.Contains("ROW: head 16 -70", Output)
    End Sub
    Public Shared Sub StockBalance()
        Dim F As rpt_TrialStock3 = Screen(Of rpt_TrialStock3)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        ' A harmless mistake: no item ticked.
        Press(F.Cmd_Level0Report)
        ' Both items are ticked. Cmb_ShowValues index 1 adds the average rate and cost columns.
        F.Tvw_COA.Nodes.Find("C" & StockItem("Bolt"), True)(0).Checked = True
        F.Tvw_COA.Nodes.Find("C" & StockItem("Nut"), True)(0).Checked = True
        F.Cmb_ShowValues.SelectedIndex = 1
        Press(F.Cmd_Level0Report)
        PrintViewer()
        ' At closing, Bolt's 50 at rate 5 gives cost 250 and Nut's 50 at 2 gives 100.
        PrintRows("select concat('closing ', item_name), BalQtyC, QtyC, AvgRateC, CostC from tmp_stktrialclosingonly where user_id=1 and " & OwnStock & " order by item_id")
        Press(F.Cmd_Level0Report6Col)
        PrintViewer()
        ' For the period, Bolt opens at 100 with 50 out (30 + 20) and 50 left. Nut opens at 0 with
        ' its 50 bought in April.
        PrintRows("select concat('period ', item_name), OpQty, InQty, OutQty, BalQtyC from tmp_stktrial_4col where user_id=1 and " & OwnStock & " order by item_id")
    End Sub

    <Fact>
    Public Sub StockBalanceInTwoAndSixColumns()
        EnterStock()
        Dim Output As String = RunAsAdmin("open", "Stock Balance", "call", "ReportsTests.StockBalance", "quit")
        Assert.Contains("MSG: Please select atleast one article", Output)
        Assert.Contains("VIEW: Dsr_TrialStkPortrait2Col_NameQty | {tmp_stktrialclosingonly.user_Id}=1 | v_dtto=2026-4-30 23:59:59", Output)
        Assert.Contains("ROW: closing Bolt 50 100 5 250", Output)
        Assert.Contains("ROW: closing Nut 50 50 2 100", Output)
        Assert.Contains("VIEW: Dsr_TrialStkPortrait4Col_WithoutValues | {tmp_stktrial_4col.user_Id}=1 | v_dtto=2026-4-30 23:59:59,v_dtfrom=2026-4-1 0:0:0", Output)
        Assert.Contains("ROW: period Bolt 100 0 50 50", Output)
        Assert.Contains("ROW: period Nut 0 50 0 50", Output)
    End Sub
    Public Shared Sub TrialBalanceByTag()
        Dim F As rpt_TrialAcc = Screen(Of rpt_TrialAcc)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        F.Tb_ActionSelectAll_Coa.PerformClick()
        ' Typing 'Shop' and pressing Enter filters the tag tree to the two shop tags, leaving
        ' Warehouse out.
        F.Txt_TagName.Text = "Shop"
        Key(F.Txt_TagName, Chr(13))
        Console.WriteLine("TAGS: " & String.Join(",", F.tvw_Tags.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
        ' Tag nodes are keyed 'G' plus the customertype_id; only Shop B is ticked.
        F.tvw_Tags.Nodes.Find("G" & Scalar("select customertype_id from customer_type where VoucherType_Id=392 and customertype_name='Shop B'"), True)(0).Checked = True
        Press(F.Cmd_Show2Col)
        PrintViewer()
        ' Untagged Cash carries 1200 (the opening 200 and March's 1000), Cash on Shop A -300, and
        ' Bank on Shop B 300. The two-column layout lists every tag, while the six-column one
        ' keeps only the ticked Shop B.
        PrintRows("select concat('tag2 ', coa_id, ' ', tag_id), Balance from tmp_acctrialclosingbalonly where user_id=1 and " & OwnAccounts & " order by coa_id, tag_id")
        Press(F.Cmd_Show6Col)
        PrintViewer()
        PrintRows("select concat('tag6 ', coa_id, ' ', tag_id), Opening, Debit, Credit from tmp_acctrial4col where user_id=1 and " & OwnAccounts & " order by coa_id, tag_id")
    End Sub

    <Fact>
    Public Sub TrialBalanceByTagWithTagSelection()
        ' Two shop tags (rows of the vouchers' tag list 392) and an unrelated one; the April voucher's bank
        ' line is tagged Shop B, its cash line Shop A.
        EnterAccounts()
        Scalar("delete from customer_type where VoucherType_Id=392 and customertype_name in ('Shop A', 'Shop B', 'Warehouse')")
        Dim Tag As Long = NextId("customer_type", "customertype_id")
        ' Tag, Tag + 1 and Tag + 2 are Shop A, Shop B and Warehouse, all of list 392.
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, customertype_name, company_id, fiscalyear_id) values (@p0, 392, 'Shop A', 1, 1), (@p0 + 1, 392, 'Shop B', 1, 1), (@p0 + 2, 392, 'Warehouse', 1, 1)", Tag)
        ' Voucher + 1 is the April voucher: its Bank debit goes to Shop B and its Cash credit to
        ' Shop A.
        Scalar("update vouchers_d set tag_id=@p0 where voucher_id=@p1 and coa_id=@p2", Tag + 1, Voucher + 1, Coa("Bank"))
        Scalar("update vouchers_d set tag_id=@p0 where voucher_id=@p1 and coa_id=@p2", Tag, Voucher + 1, Coa("Cash"))
        ' The tag layout shown: a user's choice in the report's Setup tab.
        Scalar("update vouchertype_reports set PrintType1_Id=7, PrintType3_Id=4, tag_visible=1 where vouchertype_id=400")
        Dim Output As String
        Try
            Output = RunAsAdmin("open", "Trial Balance", "call", "ReportsTests.TrialBalanceByTag", "quit")
        Finally
            Scalar("update vouchertype_reports set PrintType1_Id=5, PrintType3_Id=3, tag_visible=0 where vouchertype_id=400")
            Scalar("delete from customer_type where VoucherType_Id=392 and customertype_name in ('Shop A', 'Shop B', 'Warehouse')")
        End Try
        Assert.Contains("TAGS: Shop A,Shop B", Output)
        Assert.Contains("VIEW: Dsr_TrialTagPortraitCBonly_Tag | ", Output)
        Assert.Contains("ROW: tag2 " & Coa("Cash") & " 0 1200", Output)
        Assert.Contains("ROW: tag2 " & Coa("Cash") & " " & Tag & " -300", Output)
        Assert.Contains("ROW: tag2 " & Coa("Bank") & " " & Tag + 1 & " 300", Output)
        ' 4/6 columns by tag keep only the ticked tag.
        Assert.Contains("VIEW: Dsr_TrialAccFourColumn_Tag | ", Output)
        Assert.Contains("ROW: tag6 " & Coa("Bank") & " " & Tag + 1 & " 0 300 0", Output)
        Assert.DoesNotContain("ROW: tag6 " & Coa("Cash"), Output)
    End Sub
    ' Costing. Presses a costing button and waits for the screen's "Finished".
    Private Shared Sub Costing(ByVal Button As Control)
        ' Counts the messages before the press, so only a 'Finished' shown after it ends the wait,
        ' for which WaitFor is given 30.
        Dim Before As Integer = Messages.Count
        Press(Button)
        WaitFor(Function() Messages.Skip(Before).Any(Function(M) M.Contains("Finished")), 30)
    End Sub

    Public Shared Sub ProcessCosting()
        Dim F As rpt_UpdateCost_FE = Screen(Of rpt_UpdateCost_FE)()
        ' BUTTONS lists the visible buttons' captions in the panel's order.
        Console.WriteLine("BUTTONS: " & String.Join(",", F.FlowLayoutPanel1.Controls.Cast(Of Control).Where(Function(C) C.Visible).Select(Function(C) C.Text)))
        ' The order matters: the oil's 24 is built on the seed's 12, and the sale's cost on the
        ' oil's 24.
        Costing(F.Cmd_UpdateMaterialCosting)
        Costing(F.Cmd_UpdateOilProcessCost)
        Costing(F.Cmd_UpdateFinishedStockPerpetualAvgCosting)
        PrintRows("select concat('line ', saletaxd_id), cost, rate, balqty from saletax_d where saletaxd_id in " & OwnLines & " order by saletaxd_id")
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026#
        For Each Button As Button In {F.Cmd_ProcessStockReport_Daily, F.Cmd_GrossProfitReport, F.Cmd_FinishedStockReport}
            ' Gross profit moves the dates to May, where the oil sale of 2 May falls; the other
            ' two reports keep April.
            If Button Is F.Cmd_GrossProfitReport Then F.Dt_From.Value = #5/1/2026# : F.Dt_To.Value = #5/31/2026#
            Press(Button)
            For Each Row As DataGridViewRow In F.Grd_Results.Rows
                ' Each grid row prints its cells joined by spaces, with decimals formatted as in
                ' PrintRows.
                Console.WriteLine("GRID: " & Button.Name & " " & String.Join(" ", Row.Cells.Cast(Of DataGridViewCell).Select(Function(C) If(TypeOf C.Value Is Decimal, CDec(C.Value).ToString("0.##", Globalization.CultureInfo.InvariantCulture), Convert.ToString(C.Value)))))
            Next
        Next
    End Sub

    ' Seed (raw material, list 9180) bought 100 at 10 and 100 at 14, 150 debited to the oil
    ' process (consumed by the production line), 30 still in the process at the month end; 60 oil
    ' (list 9181) produced, 40 sold in May.
    Private Shared Seed As Long
    Private Shared Sub EnterOilProcess()
        ' The map, stock rows and items of an earlier run go first; the map and stock are found
        ' through the items' names.
        Scalar("delete from items_internalmap where target_itemid in (select item_id from items where item_name='Oil' and vouchertype_id=9181)") : Scalar("delete from stocks where " & OilItems)
        Scalar("delete from items where item_name='Seed' and vouchertype_id=9180 or item_name='Oil' and vouchertype_id=9181")
        Seed = NextId("items", "item_id")
        Scalar("insert into items (item_id, item_name, vouchertype_id, companies_id, fiscalyear_id, ispostable) values (@p0, 'Seed', 9180, 1, 1, 1), (@p0 + 1, 'Oil', 9181, 1, 1, 1)", Seed)
        Scalar("insert into items_internalmap (source_itemid, target_itemid, processtype_id) values (@p0, @p0 + 1, 1)", Seed)
        EnterInvoices({New Object() {1, 1, 471, "2026-04-01", 0}, New Object() {2, 2, 471, "2026-04-03", 0}, New Object() {3, 1, 472, "2026-04-05", 0},
                       New Object() {4, 1, 473, "2026-04-30", 0}, New Object() {5, 1, 474, "2026-04-30", 0}, New Object() {6, 1, 475, "2026-05-02", 0}},
                      {New Object() {1, 1, Seed, 100, 1000, 0, 0}, New Object() {2, 2, Seed, 100, 1400, 0, 0}, New Object() {3, 3, Seed, -150, 0, 0, 5},
                       New Object() {4, 4, Seed, 30, 0, 0, 0}, New Object() {5, 5, Seed + 1, 60, 0, 0, 0}, New Object() {6, 6, Seed + 1, -40, 2000, 0, 0}})
        ' rate = |amount / qty|: 10 and 14 for the purchases, 50 for the oil sale, and 0 where the
        ' amount is 0.
        Scalar("update saletax_d set rate=abs(amount/qty) where saletaxm_id in (select saletaxm_id from saletax_m where ref_no='ReportsTests')")
        ' The comparison gives StkLedgerEffect 0 on the closing-balance header (473) and 1 on
        ' every other header.
        Scalar("update saletax_m set StkLedgerEffect=(vouchertype_id<>473) where ref_no='ReportsTests'")
        ' The process's lists and voucher types: a user's choice in the report's Setup tab.
        Scalar("update vouchertype_reversestock set RawMaterialVoucherType_Id=9180, FinishedGoodVoucherType_Id=9181, DebitType_VoucherTypeId=472, ClosingBalType_VoucherTypeId=473, ProductionType_VoucherTypeId=474, SaleVoucherType_Id=475 where vouchertype_id=415")
    End Sub

    ' The items EnterOilProcess enters, found by their names in their lists.
    Private Const OilItems As String = "item_id in (select item_id from items where item_name='Seed' and vouchertype_id=9180 or item_name='Oil' and vouchertype_id=9181)"

    <Fact>
    Public Sub ProcessCostingFromMaterialToOilAndItsProfit()
        EnterOilProcess()
        Dim Output As String = RunAsAdmin("open", "Process Costing", "call", "ReportsTests.ProcessCosting", "quit")
        Assert.Contains("Oil Process Report,Oil Process Report (Single),Oil Process Report (Itemized),Tin Process Report,Plastic Process Report,Finished Stock Report,Show Profit/Loss Report", Output)
        Assert.Contains("MSG: Update Material Cost - Finished: 1 items", Output)
        ' Material at the average 12; April's oil: 1800 debited less 360 still in process = 1440 for 60.
        Assert.Contains("ROW: line " & D0 + 3 & " 12 0 50", Output)
        Assert.Contains("ROW: line " & D0 + 5 & " 0 24 60", Output)
        Assert.Contains("ROW: line " & D0 + 6 & " 24 50 20", Output)
        Assert.Contains("GRID: Cmd_ProcessStockReport_Daily 2026-04 0 0 150 1800 0 0 30 360 60 1440 24", Output)
        ' May's profit: 40 oil sold for 2000 at a cost of 40 x 24 = 960 gives 1040. The 20 oil
        ' left at 24 is 480.
        Assert.Contains("GRID: Cmd_GrossProfitReport Oil 40 2000 960 1040", Output)
        Assert.Contains("GRID: Cmd_FinishedStockReport Oil 20 480", Output)
    End Sub

    Public Shared Sub ProcessCostingWithoutInvoices()
        Dim F As rpt_UpdateCost_FE = Screen(Of rpt_UpdateCost_FE)()
        For Each Button As Button In {F.Cmd_UpdateOilProcessCost, F.Cmd_UpdateTinProcessCost, F.Cmd_UpdatePlasticProcessCost}
            Costing(Button)
        Next
    End Sub

    <Fact>
    Public Sub ProcessCostsAreUpdatedWhereNoClosingBalancesAreEntered()
        ' As seeded: no closing-balance voucher type, so the costing finds no invoices to date it.
        Scalar("update vouchertype_reversestock set ClosingBalType_VoucherTypeId=0 where vouchertype_id=415")
        Dim Output As String = RunAsAdmin("open", "Process Costing", "call", "ReportsTests.ProcessCostingWithoutInvoices", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' Each of the three process buttons must still reach 'Finished' with nothing to cost.
        Assert.Contains("MSG: Update Oil Process Cost - Finished", Output)
        Assert.Contains("MSG: Update Tin Process Cost - Finished", Output)
        Assert.Contains("MSG: Update Plastic Process Cost - Finished", Output)
    End Sub

    ' A purchase of 15 April 2026 through the purchase invoice screen.
    Public Shared Sub AprilPurchase()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Add, date, supplier, one line of 10, save: this purchase's date gives the tin process
        ' its first month.
        F.Tb_Add.PerformClick() : Pump()
        F.Dt_SaleTax.Value = #4/15/2026#
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Customer, "Ledger Supplier")
        Invoice4Tests.AddLine(F, "Ledger Item", "10")
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    ' The tin process costed on a machine whose dates are written day first.
    Public Shared Sub TinProcessOnADayFirstMachine()
        ' en-GB writes dates day first; only the program's thread changes.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Costing(Screen(Of rpt_UpdateCost_FE)().Cmd_UpdateTinProcessCost)
        ' Process type 2 rows, one per month costed, are printed by their start dates.
        PrintRows("select concat('tin month ', date_format(from_date, '%Y-%m-%d')) from tmp_processbalances where processtype_id=2 order by from_date")
    End Sub

    <Fact>
    Public Sub ProcessCostsStartAtTheFirstVouchersMonthOnADayFirstMachine()
        FinanceTests.RemoveLedgerData()
        ' Purchases count as the month-end process stock: a user's choice in the report's Setup tab.
        Scalar("update vouchertype_reversestock set ClosingBalType_VoucherTypeId=201 where vouchertype_id=415")
        Dim Output As String
        Try
            ' One run makes a supplier and an item through FinanceTests' scenarios, enters the 15
            ' April purchase, then runs the tin costing on the day-first culture.
            Output = RunAsAdmin("open", "Suppliers", "call", "FinanceTests.NewSupplier", "open", "Items (invoices)", "call", "FinanceTests.NewItem",
                                "open", "Purchase Invoice", "call", "ReportsTests.AprilPurchase", "open", "Process Costing", "call", "ReportsTests.TinProcessOnADayFirstMachine", "quit")
        Finally
            Scalar("update vouchertype_reversestock set ClosingBalType_VoucherTypeId=0 where vouchertype_id=415")
            FinanceTests.RemoveLedgerData()
        End Try
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Update Tin Process Cost - Finished", Output)
        ' The first month is April 2026, the purchase's month; no January row may appear.
        Assert.Contains("ROW: tin month 2026-04-01", Output)
        Assert.DoesNotContain("ROW: tin month 2026-01", Output)
    End Sub

    ' The tin process costed where the dates are written day first with a two-digit year (fr-BE:
    ' dd-MM-yy), for a company without closing balances (its pass is January 1901).
    Public Shared Sub TinProcessOnATwoDigitYearMachine()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-BE")
        Costing(Screen(Of rpt_UpdateCost_FE)().Cmd_UpdateTinProcessCost)
        PrintRows("select concat('tin month ', date_format(from_date, '%Y-%m-%d'), ' to ', date_format(to_date, '%Y-%m-%d %H:%i:%s')) from tmp_processbalances where processtype_id=2 order by from_date")
    End Sub

    <Fact>
    Public Sub ProcessCostsEndAtTheMonthsLastSecondOnATwoDigitYearMachine()
        ' As seeded: no closing-balance voucher type, so the costing finds no invoices to date it.
        Scalar("update vouchertype_reversestock set ClosingBalType_VoucherTypeId=0 where vouchertype_id=415")
        Dim Output As String = RunAsAdmin("open", "Process Costing", "call", "ReportsTests.TinProcessOnATwoDigitYearMachine", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Update Tin Process Cost - Finished", Output)
        ' The month runs to its last second, 23:59:59 on 31 January 1901.
        Assert.Contains("ROW: tin month 1901-01-01 to 1901-01-31 23:59:59", Output)
    End Sub

    Public Shared Sub SequenceCosting()
        Dim F As rpt_UpdateCost_Seq = Screen(Of rpt_UpdateCost_Seq)()
        Costing(F.Cmd_UpdateAverageCosting)
        ' Prints the line costs of this test's invoices, then each oil item's total stock
        ' quantity.
        PrintRows("select concat('line ', saletaxd_id), cost, rate, balqty from saletax_d where saletaxd_id in " & OwnLines & " order by saletaxd_id")
        PrintRows("select concat('stock ', item_id), sum(qty) from stocks where " & OilItems & " group by item_id order by item_id")
    End Sub

    <Fact>
    Public Sub CostingSequenceAveragesMaterialThenCostsProduction()
        ' Seed at its average, the oil produced at the Seed it consumed, then the oil at its average.
        EnterOilProcess()
        ' Gives the lists 9180 and 9181 names; insert ignore keeps rows that already exist.
        Scalar("insert ignore into vouchertype (vouchertype_id, vouchertype_name) values (9180, 'Raw materials'), (9181, 'Oils')")
        ' Its steps after the seed's (costing by sequence, method 10, is on as seeded).
        Scalar("insert into updatecosting_seq (vouchertype_id, company_id, fiscalyear_id, seq, item_prod, item_prod_vouchertypeid) values (413, 1, 1, 3, 1, 9180), (413, 1, 1, 4, 2, 474), (413, 1, 1, 5, 1, 9181)")
        Dim Output As String = RunAsAdmin("open", "Income Statement", "call", "ReportsTests.SequenceCosting", "quit")
        ' Only the steps above 2, the ones added here, are removed.
        Scalar("delete from updatecosting_seq where vouchertype_id=413 and seq>2")
        Assert.Contains("MSG: Started at: ", Output)
        Assert.Contains("ROW: line " & D0 + 3 & " 12 0 50", Output)
        ' Oil is costed at the seed it consumed: 150 x 12 = 1800 for 60 oil, 30 each, with nothing
        ' taken off for seed still in process. Stock totals: seed 100 + 100 - 150 = 50 without the
        ' closing-balance line, oil 60 - 40 = 20.
        Assert.Contains("ROW: line " & D0 + 5 & " 0 30 60", Output)
        Assert.Contains("ROW: line " & D0 + 6 & " 30 50 20", Output)
        Assert.Contains("ROW: stock " & Seed & " 50", Output)
        Assert.Contains("ROW: stock " & Seed + 1 & " 20", Output)
    End Sub

    Public Shared Sub ProductionCostingLogged()
        Dim F As rpt_UpdateCost_Seq = Screen(Of rpt_UpdateCost_Seq)()
        ' With logging ticked, the Fact expects a case 3 row for each line of the production
        ' voucher.
        F.Chk_LogUpdate.Checked = True
        Costing(F.Cmd_UpdateAverageCosting)
        PrintRows("select concat('log ', m_id), d_id from log_updatecosting where case_id=3 order by d_id")
    End Sub

    <Fact>
    Public Sub ProductionCostingLogsTheLinesOfEachProductionVoucher()
        ' A production voucher (474) of two lines, and a step costing such vouchers, logged.
        EnterInvoices({New Object() {1, 1, 474, "2026-04-30", 0}}, {New Object() {1, 1, 4001, 60, 0, 0, 0}, New Object() {2, 1, 4002, 40, 0, 0, 0}})
        ' Step 3 with item_prod 3 costs production vouchers (474). The voucher's lines D0+1 and
        ' D0+2 are each to be logged under header M0+1.
        Scalar("insert into updatecosting_seq (vouchertype_id, company_id, fiscalyear_id, seq, item_prod, item_prod_vouchertypeid) values (413, 1, 1, 3, 3, 474)")
        Dim Output As String = RunAsAdmin("open", "Income Statement", "call", "ReportsTests.ProductionCostingLogged", "quit")
        Scalar("delete from updatecosting_seq where vouchertype_id=413 and seq>2")
        Assert.Contains("ROW: log " & M0 + 1 & " " & D0 + 1, Output)
        Assert.Contains("ROW: log " & M0 + 1 & " " & D0 + 2, Output)
    End Sub

    Public Shared Sub BomCosting()
        Dim F As rpt_BOMupdateCosting = Screen(Of rpt_BOMupdateCosting)()
        ' A harmless mistake: cost of sales with no sale vouchertype picked.
        Costing(F.Cmd_UpdateAverageCostofSales)
        ' Average, production, then average again: the oil's average needs the production cost the
        ' middle step sets.
        Costing(F.Cmd_UpdateAverageCosting)
        Costing(F.Cmd_UpdateProductionCosting)
        Costing(F.Cmd_UpdateAverageCosting)
        PrintRows("select concat('line ', saletaxd_id), cost, rate, balqty from saletax_d where saletaxd_id in " & OwnLines & " order by saletaxd_id")
    End Sub

    <Fact>
    Public Sub BomCostingCostsProductionAtTheMaterialsIssuedAgainstIt()
        ' The Seed debited (invoice 3) is issued against the oil production (invoice 5).
        EnterOilProcess()
        ' The seed debit (M0 + 3) is issued against the production (M0 + 5), which is how the BOM
        ' costing finds that production's materials.
        Scalar("update saletax_m set Against_mId=@p0 where saletaxm_id=@p1", M0 + 5, M0 + 3)
        ' The lists and production type: a user's choice in the report's Setup tab.
        Scalar("update vouchertype_reversestock set RawMaterialVoucherType_Id=9180, FinishedGoodVoucherType_Id=9181, ProductionType_VoucherTypeId=474 where vouchertype_id=416")
        Dim Output As String = RunAsAdmin("open", "BOM Costing", "call", "ReportsTests.BomCosting", "quit")
        Assert.Contains("MSG: Update Average Cost of Sales - Finished: 0 items", Output)
        ' One production voucher is costed: 150 seed at 12 = 1800 over 60 oil gives 30 each.
        Assert.Contains("MSG: Update Production Costing - Finished: 1 vouchers", Output)
        ' 150 Seed at 12 for 60 oil: 30 a unit, the oil sold at that cost.
        Assert.Contains("ROW: line " & D0 + 3 & " 12 0 50", Output)
        Assert.Contains("ROW: line " & D0 + 5 & " 0 30 60", Output)
        Assert.Contains("ROW: line " & D0 + 6 & " 30 50 20", Output)
    End Sub

    ' "Sale Invoice" picked in the options of Reverse Stock Balance and of BOM
    ' Costing; each costs the items of its invoices.
    Public Shared Sub SaleTypeCosting()
        Dim R As rpt_TrialReverseStock = Screen(Of rpt_TrialReverseStock)()
        ' Options shows where the sale voucher type is picked; on BOM Costing the pick must leave
        ' Cost of Sales enabled.
        R.Tb_Options.PerformClick() : Pump()
        Invoice4Tests.PickFrom(R.SlcMultiCombo_SaleVoucherType, "Sale Invoice")
        Costing(R.Cmd_UpdateAverageCosting)
        Dim B As rpt_BOMupdateCosting = Screen(Of rpt_BOMupdateCosting)()
        B.Tb_Options.PerformClick() : Pump()
        Invoice4Tests.PickFrom(B.SlcMultiCombo_SaleVoucherType, "Sale Invoice")
        Console.WriteLine("COST OF SALES ENABLED: " & B.Cmd_UpdateAverageCostofSales.Enabled)
        Costing(B.Cmd_UpdateAverageCostofSales)
    End Sub

    <Fact>
    Public Sub SaleTypePickedInTheOptionsCostsItsInvoicesItems()
        FinanceTests.RemoveLedgerData()
        Try
            Dim Output As String = RunAsAdmin("open", "Customers (invoices)", "call", "FinanceTests.NewCustomer", "open", "Items (invoices)", "call", "FinanceTests.NewItem",
                                              "open", "Sale Invoice", "call", "FinanceTests.NewSale", "open", "Reverse Stock Balance", "open", "BOM Costing", "call", "ReportsTests.SaleTypeCosting", "quit")
            ' Sold counts the distinct existing items on company 1, year 1 sale invoices after the
            ' run; both costings must report that many items.
            Dim Sold As Object = Scalar("select count(distinct d.item_id) from saletax_d d join saletax_m m on m.saletaxm_id=d.saletaxm_id join items i on i.item_id=d.item_id where m.vouchertype_id=200 and m.companies_id=1 and m.fiscalyear_id=1")
            Assert.Contains("MSG: Update Average Costing - Finished: " & Sold & " items", Output)
            Assert.Contains("COST OF SALES ENABLED: True", Output)
            Assert.Contains("MSG: Update Average Cost of Sales - Finished: " & Sold & " items", Output)
        Finally
            FinanceTests.RemoveLedgerData()
        End Try
    End Sub

    ' WhatsApp-PDF variants: answers the number the screen asks for (InputBox), presses the button,
    ' prints the PDF names exported beside the program.
    Private Shared Sub SendByWhatsApp(ByVal Button As Control)
        ' Armed before the press, because the number prompt is modal; it is the visible modal form
        ' that is not a message box. Its first text box gets the number, and setting DialogResult
        ' to OK closes it.
        WhenReady(Function() Application.OpenForms.Cast(Of Form).Any(Function(F) F.Modal AndAlso F.Visible AndAlso F.GetType.Name <> "MessageBoxForm"),
                  Sub()
                      Dim F As Form = Application.OpenForms.Cast(Of Form).First(Function(X) X.Modal AndAlso X.Visible AndAlso X.GetType.Name <> "MessageBoxForm")
                      F.Controls.OfType(Of TextBox).First.Text = "3001234567"
                      F.DialogResult = DialogResult.OK
                  End Sub)
        ' Taken a second back, so a file written in the very second of the press still counts as
        ' new.
        Dim Started As Date = Now.AddSeconds(-1)
        Press(Button)
        Pump(1)
        ' Only PDFs beside the program written since then are printed. The first two lines of each
        ' are read as text, which is where the Facts find 'Report:' and the selection formula.
        For Each Pdf As String In IO.Directory.GetFiles(Application.StartupPath, "*.pdf").Where(Function(P) IO.File.GetLastWriteTime(P) >= Started)
            Console.WriteLine("PDF: " & IO.Path.GetFileName(Pdf) & " " & String.Join(" | ", IO.File.ReadAllLines(Pdf).Take(2)))
        Next
    End Sub

    Public Shared Sub TrialBalanceWA()
        Dim F As rpt_TrialAcc = Screen(Of rpt_TrialAcc)()
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        F.Tb_ActionSelectAll_Coa.PerformClick()
        ' Both variants export to the same name, 400-1-1-1.pdf, and each press prints the file it
        ' rewrote.
        SendByWhatsApp(F.Cmd_Show2ColWA)
        SendByWhatsApp(F.Cmd_Show6ColWA)
    End Sub

    Public Shared Sub PartyLedgerWA()
        Dim F As rpt_LedgerCust = Screen(Of rpt_LedgerCust)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & Coa("Debtors"), True)(0).Checked = True
        SendByWhatsApp(F.Cmd_ShowLedgerWA)
    End Sub

    Public Shared Sub StockLedgerWA()
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & StockItem("Bolt"), True)(0).Checked = True
        SendByWhatsApp(F.Cmd_WA)
    End Sub

    Public Shared Sub SalesRegisterWA()
        Dim F As rpt_SaleTaxReport3 = Screen(Of rpt_SaleTaxReport3)()
        ' The checked date pickers put the dates into the formula; the From number is 2 and the To
        ' is 'x'.
        F.Dt_From.Checked = True : F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Checked = True : F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        F.Txt_InvFrom.Text = "2" : F.Txt_InvTo.Text = "x"
        SendByWhatsApp(F.Cmd_GeneralWA)
        SendByWhatsApp(F.Cmd_PartyWiseBriefWA)
    End Sub

    <Fact>
    Public Sub AccountAndStockReportsSentAsPdfStopAtTheMessagingAccount()
        ' The party's number as the senders take it (ten digits); the stock ledger's WA layout (20, a
        ' user's choice in its Setup tab).
        EnterAccounts()
        EnterStock()
        Scalar("delete from customers where customer_name='Ali Traders'")
        ' Number continues list 210's display ids and names the ledger's file, 405-1-1-Number.pdf.
        Dim Number As Long = Scalar("select ifnull(max(Display_Id),0)+1 from customers where vouchertype_id=210")
        Scalar("insert into customers (customer_id, vouchertype_id, Display_Id, customer_name, customer_cellno, customer_coaid, companies_id, fiscalyear_id) values (@p0, 210, @p1, 'Ali Traders', '3001234567', @p2, 1, 1)", NextId("customers", "customer_id"), Number, Coa("Debtors"))
        Scalar("update vouchertype_reports set PrintType1_Id=20 where vouchertype_id=407")
        Dim Output As String
        Try
            Output = RunAsAdmin("open", "Trial Balance", "call", "ReportsTests.TrialBalanceWA", "open", "Party Ledger", "call", "ReportsTests.PartyLedgerWA",
                                     "open", "Stock Ledger", "call", "ReportsTests.StockLedgerWA", "quit")
        Finally
            Scalar("update vouchertype_reports set PrintType1_Id=3 where vouchertype_id=407")
        End Try
        Assert.Contains("PDF: 400-1-1-1.pdf Report: Dsr_TrialAccPortraitCBonly", Output)
        Assert.Contains("PDF: 400-1-1-1.pdf Report: Dsr_TrialAccFourColumn", Output)
        Assert.Contains("PDF: 405-1-1-" & Number & ".pdf Report: Dsr_LedgerAccDrCrSorted_YellowBlack", Output)
        ' The stock ledger's file has one more word after its four numbers, matched by \w+.
        Assert.Matches("PDF: 407-1-1-1-\w+\.pdf Report: Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait_WithDecimals", Output)
        ' Two trial balance sends, one party ledger and one stock ledger each end at the expired
        ' messaging account.
        Assert.Equal(4, Text.RegularExpressions.Regex.Matches(Output, "MSG: WA-Account Expired").Count)
        Assert.DoesNotContain("ERROR", Output)
    End Sub

    ' Cancels the number prompt of the stock ledger's WA button; a second prompt gets a number.
    Public Shared Sub StockLedgerWACancelled()
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & StockItem("Bolt"), True)(0).Checked = True
        Dim Prompts As Integer = 0, Last As Form = Nothing, Answer As Action = Nothing
        ' Last is the prompt already answered. Prompt skips it, since it may still be among the
        ' open forms when the next wait begins.
        Dim Prompt As Func(Of Form) = Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(X) X.Modal AndAlso X.Visible AndAlso X.GetType.Name <> "MessageBoxForm" AndAlso X IsNot Last)
        Answer = Sub() WhenReady(Function() Prompt() IsNot Nothing,
                                 Sub()
                                     Last = Prompt() : Prompts += 1
                                     ' The first prompt is cancelled and a new wait is armed at
                                     ' once, so a second prompt, if one came, would get the
                                     ' number.
                                     If Prompts = 1 Then Last.DialogResult = DialogResult.Cancel : Answer() : Exit Sub
                                     Last.Controls.OfType(Of TextBox).First.Text = "3001234567" : Last.DialogResult = DialogResult.OK
                                 End Sub)
        Answer()
        Press(F.Cmd_WA)
        Pump(1)
        ' PROMPTS: 1 shows the cancel ended the send without a second prompt, and the button is
        ' usable again.
        Console.WriteLine("PROMPTS: " & Prompts & " ENABLED: " & F.Cmd_WA.Enabled)
    End Sub

    <Fact>
    Public Sub StockLedgerSendEndsWhenTheNumberPromptIsCancelled()
        EnterStock()
        Scalar("update vouchertype_reports set PrintType1_Id=20 where vouchertype_id=407")
        Dim Output As String
        Try
            Output = RunAsAdmin("open", "Stock Ledger", "call", "ReportsTests.StockLedgerWACancelled", "quit")
        Finally
            Scalar("update vouchertype_reports set PrintType1_Id=3 where vouchertype_id=407")
        End Try
        Assert.Contains("PROMPTS: 1 ENABLED: True", Output)
    End Sub

    ' Picks the year from the stock ledger's period list as a user does: the label, then the entry.
    Public Shared Sub StockLedgerYearPeriod()
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        ' Pressing the label shows the period list beside it; entry 2 is the year.
        Press(F.Label9)
        Dim L As ListBox = F.Label9.Parent.Controls.OfType(Of ListBox).First(Function(X) X.Name = "Lst_periods")
        L.Focus()
        L.SelectedIndex = 2
        Pump(0.5)
        ' Printed to the second, so the Fact can see that 31 December runs to 23:59:59.
        Console.WriteLine("PERIOD: " & F.Dt_From.Value.ToString("yyyy-MM-dd HH:mm:ss") & " - " & F.Dt_To.Value.ToString("yyyy-MM-dd HH:mm:ss"))
    End Sub

    <Fact>
    Public Sub StockLedgerYearPeriodTakesAllOfDec31()
        Dim Output As String = RunAsAdmin("open", "Stock Ledger", "call", "ReportsTests.StockLedgerYearPeriod", "quit")
        Assert.Contains("PERIOD: " & Today.Year & "-01-01 00:00:00 - " & Today.Year & "-12-31 23:59:59", Output)
    End Sub

    <Fact>
    Public Sub SalesRegisterSentAsPdfStopsAtTheMessagingAccount()
        Dim Output As String = RunAsAdmin("open", "Sales Register", "call", "ReportsTests.SalesRegisterWA", "quit")
        ' The invoice and date range chosen (a To number that is no number is left out).
        Assert.Contains("PDF: 412-1-1-1.pdf Report: Dsr_SaleTaxInvoiceReportGarderioGeneral | Record selection formula: {saletax_m.display_id} >= 2 and {saletax_m.dated} >= Datetime (2026,4,1,0,0,0) and {saletax_m.dated} <= Datetime (2026,4,30,23,59,59) and {saletax_m.fiscalyear_id} = 1 and ", Output)
        Assert.Contains("PDF: 412-1-1-1.pdf Report: Dsr_SaleTaxInvoiceReportGarderioPartySummary", Output)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Output, "MSG: WA-Account Expired").Count)
    End Sub

    ' A customer saved in Customers (invoices) with a ten-digit cell, its ledger sent.
    ' With a second one, both ticked.
    Public Shared Sub NewCellCustomer()
        Dim C As Frm_Customers3 = Screen(Of Frm_Customers3)()
        ' Both customers get the same ten-digit cell number.
        For Each Name In {"Ledger Customer", "Ledger Second"}
            C.Tb_Add.PerformClick() : Pump()
            C.Txt_CustomerName.Text = Name : C.Txt_Cellno.Text = "3001234567"
            C.Tb_Save.PerformClick() : Pump()
        Next
    End Sub

    Public Shared Sub CellCustomerLedgerWA()
        Dim F As rpt_LedgerCust = Screen(Of rpt_LedgerCust)()
        Press(F.Cmd_Refresh)
        ' Each customer's account, found through customer_coaid, is ticked in the tree, keyed 'C'
        ' plus the coa_id.
        For Each Coa_Id In {Scalar("select customer_coaid from customers where customer_name='Ledger Customer'"), Scalar("select customer_coaid from customers where customer_name='Ledger Second'")}
            F.Tvw_COA.Nodes.Find("C" & Coa_Id, True)(0).Checked = True
        Next
        SendByWhatsApp(F.Cmd_ShowLedgerWA)
    End Sub

    <Fact>
    Public Sub PartyLedgerOfAnInvoiceCustomerSentAsPdfStopsAtTheMessagingAccount()
        FinanceTests.RemoveLedgerData()
        Try
            Dim Output As String = RunAsAdmin("open", "Customers (invoices)", "call", "ReportsTests.NewCellCustomer", "open", "Party Ledger", "call", "ReportsTests.CellCustomerLedgerWA", "quit")
            Assert.Contains("PDF: 405-1-1-" & Scalar("select display_id from customers where customer_name='Ledger Customer'") & ".pdf Report: Dsr_LedgerAccDrCrSorted_YellowBlack", Output)
            Assert.Contains("MSG: WA-Account Expired", Output)
            For Each Name In {"Ledger Customer", "Ledger Second"}
                ' Each ticked customer gets its own file named after its display id. Its text must
                ' carry its own account as v_coaid, and a from date.
                Dim Pdf As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "405-1-1-" & Scalar("select display_id from customers where customer_name=@p0", Name) & ".pdf"))
                Assert.Contains(vbLf & "  v_coaid = " & Scalar("select customer_coaid from customers where customer_name=@p0", Name) & vbLf, Pdf)
                Assert.Matches("\n  v_dtfrom = [^,\n]+\n", Pdf)
            Next
        Finally
            FinanceTests.RemoveLedgerData()
        End Try
    End Sub

    ' Account Ledger (406): a part of the customer's name typed in Find by Name lists the customer,
    ' then its account ticked is sent by WhatsApp as a PDF.
    Public Shared Sub CellCustomerFoundByNameAndLedgerWA()
        Dim F As rpt_LedgerCust = Screen(Of rpt_LedgerCust)()
        ' Part of the name, in lower case: the finder must still list 'Ledger Customer', and only
        ' it.
        F.SlcMultiCombo_Customer.MyText = "ledger cust"
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.SlcMultiCombo_Customer, Nothing)
        Console.WriteLine("FOUND: " & String.Join(", ", F.SlcMultiCombo_Customer.Table.Rows.Cast(Of DataRow).Select(Function(R) R("Name"))))
        CellCustomerLedgerWA()
    End Sub

    <Fact>
    Public Sub AccountLedgerFindsAnInvoiceCustomerByNameAndSendsItsLedgerAsPdf()
        FinanceTests.RemoveLedgerData()
        Try
            Dim Output As String = RunAsAdmin("open", "Customers (invoices)", "call", "ReportsTests.NewCellCustomer", "open", "Account Ledger", "call", "ReportsTests.CellCustomerFoundByNameAndLedgerWA", "quit")
            Assert.Contains("FOUND: Ledger Customer" & vbLf, Output.Replace(vbCrLf, vbLf))
            Assert.Contains("PDF: 406-1-1-" & Scalar("select display_id from customers where customer_name='Ledger Customer'") & ".pdf Report: Dsr_LedgerAccDrCrSorted_YellowBlack", Output)
            Assert.Contains("MSG: WA-Account Expired", Output)
        Finally
            FinanceTests.RemoveLedgerData()
        End Try
    End Sub

    Public Shared Sub ReverseStock()
        Dim F As rpt_TrialReverseStock = Screen(Of rpt_TrialReverseStock)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026#
        Press(F.Cmd_ShowIncomeStatement)
        PrintViewer()
        PrintRows("select concat('account ', Name), Result from tmp_netgainlossd where v_userid=1 and " & OwnAccounts & " order by coa_id")
        ' The income statement goes out by WhatsApp after it is viewed, and then the average
        ' costing runs on the raw-materials list.
        SendByWhatsApp(F.Cmd_ShowIncomeStatementWA)
        Costing(F.Cmd_UpdateAverageCosting)
        ' Prints the lines of the debit invoices (472) with their cost and balance.
        PrintRows("select concat('line ', saletaxd_id), cost, balqty from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where ref_no='ReportsTests' and vouchertype_id=472)")
    End Sub

    <Fact>
    Public Sub ReverseStockBalanceIncomeStatementSentAndMaterialCosted()
        ' April's sales 500 and feed expense 570 (as in the income statement test); Seed's average 12.
        EnterAccounts()
        EnterOilProcess()
        Scalar("insert into coa (coa_id, coa_name, coatype_id, head_coaid, Vouchertype_Id, companies_id, fiscalyear_id) values (@p0, 'Feed expense', 5, @p1, 400, 1, 1)", NextId("coa", "coa_id"), Coa("Capital and Income"))
        Dim V As Long = NextId("vouchers_m", "voucher_id")
        Scalar("insert into vouchers_m (voucher_id, dated, fiscalYear_id, companies_id, vouchertype_id) values (@p0, '2026-04-10 09:00', 1, 1, 499), (@p0 + 1, '2026-04-11', 1, 1, 499)", V)
        Scalar("insert into vouchers_d (voucher_id, coa_id, amount) values (@p0, @p1, 500), (@p0, @p2, -500), (@p0 + 1, @p1, 70), (@p0 + 1, @p2, -70)", V, Coa("Feed expense"), Coa("Cash"))
        ' The raw materials' list: a user's choice in the report's Setup tab.
        Scalar("update vouchertype_reversestock set RawMaterialVoucherType_Id=9180 where vouchertype_id=417")
        Dim Output As String = RunAsAdmin("open", "Reverse Stock Balance", "call", "ReportsTests.ReverseStock", "quit")
        Assert.Contains("VIEW: Dsr_NetGainLossDetailed_GLInventory |", Output)
        Assert.Contains("ROW: account Sales 500", Output)
        Assert.Contains("ROW: account Feed expense -570", Output)
        Assert.Contains("PDF: 417-1-1-1.pdf Report: Dsr_NetGainLossDetailed_GLInventory", Output)
        Assert.Contains("MSG: WA-Account Expired", Output)
        Assert.Contains("MSG: Update Average Costing - Finished: 1 items", Output)
        ' The seed debit is costed at the average 12, with 50 seed left.
        Assert.Contains("ROW: line " & D0 + 3 & " 12 50", Output)
    End Sub

    Public Shared Sub StockBalanceAtLocation()
        Dim F As rpt_TrialStock3 = Screen(Of rpt_TrialStock3)()
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & StockItem("Bolt"), True)(0).Checked = True
        F.Tvw_COA.Nodes.Find("C" & StockItem("Nut"), True)(0).Checked = True
        ' MyId 1 picks the Main Store as the single location.
        F.SlcMultiCombo_Location.MyId = "1"
        Press(F.Cmd_Level0Report)
        PrintRows("select concat('closing ', item_name, ' ', locationd_id), BalQtyC from tmp_stktrialclosingonly where user_id=1 and " & OwnStock & " order by item_id")
    End Sub

    <Fact>
    Public Sub StockBalanceOfOneLocation()
        ' Bolt bought and first sold at the Main Store (location 1); the rest has no location.
        EnterStock()
        ' The rows before 10 April are Bolt's 1 March purchase and 5 April sale, so at location 1
        ' Bolt has 100 - 30 = 70. The 20 April sale and Nut's rows have no location.
        Scalar("update stocks set locationd_id=1 where item_id=@p0 and dated<'2026-04-10'", Bolt)
        Dim Output As String = RunAsAdmin("open", "Stock Balance", "call", "ReportsTests.StockBalanceAtLocation", "quit")
        Assert.Contains("ROW: closing Bolt 1 70", Output)
        Assert.DoesNotContain("ROW: closing Nut", Output)
    End Sub

    Public Shared Sub StockBalanceAtTickedLocations()
        Dim F As rpt_TrialStock3 = Screen(Of rpt_TrialStock3)()
        F.Dt_From.Value = #4/1/2026#
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & StockItem("Bolt"), True)(0).Checked = True
        F.Tvw_COA.Nodes.Find("C" & StockItem("Nut"), True)(0).Checked = True
        ' The list of locations instead of the single one, filtered by name, with the Main Store ticked.
        F.Txt_Location_n.Text = "Main"
        ' Typing 'Main' and pressing the picture shows the filtered list, whose first entry, the
        ' Main Store, is then ticked.
        Press(F.Pic_Location)
        F.Lst_Location_n.SetItemChecked(0, True)
        Press(F.Cmd_Level0Report6Col)
        PrintRows("select concat('period ', item_name, ' ', locationd_id), OpQty, OutQty, BalQtyC from tmp_stktrial_4col where user_id=1 and " & OwnStock & " order by item_id, locationd_id")
    End Sub

    <Fact>
    Public Sub StockBalanceInSixColumnsOfTheTickedLocations()
        EnterStock()
        Scalar("update stocks set locationd_id=1 where item_id=@p0 and dated<'2026-04-10'", Bolt)
        ' The locations' list (the Main Store's): a user's choice in the report's Setup tab.
        Scalar("update vouchertype_reports set location_VoucherTypeId=101 where vouchertype_id=414")
        Dim Output As String = RunAsAdmin("open", "Stock Balance", "call", "ReportsTests.StockBalanceAtTickedLocations", "quit")
        Scalar("update vouchertype_reports set location_VoucherTypeId=0 where vouchertype_id=414")
        ' At location 1 Bolt opens at 100, with 30 out and 70 left. There is no location-0 row for
        ' Bolt and no Nut row.
        Assert.Contains("ROW: period Bolt 1 100 30 70", Output)
        Assert.DoesNotContain("ROW: period Bolt 0", Output)
        Assert.DoesNotContain("ROW: period Nut", Output)
    End Sub

    Public Shared Sub StockBalanceOfNoTickedParty()
        Dim F As rpt_TrialStock3 = Screen(Of rpt_TrialStock3)()
        ' The party tab is chosen with no party ticked; the report opens empty, without a message.
        F.Tab_Source.SelectedTab = F.Tab_SelectParty
        Press(F.Cmd_Level0Report)
        PrintViewer()
    End Sub

    <Fact>
    Public Sub StockBalanceByPartyWithNoPartyTickedShowsAnEmptyReport()
        Dim Output As String = RunAsAdmin("open", "Stock Balance", "call", "ReportsTests.StockBalanceOfNoTickedParty", "quit")
        Assert.DoesNotContain("MSG:", Output)
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("VIEW: Dsr_TrialStkPortrait2Col_NameQty | {tmp_stktrialclosingonly.user_Id}=1", Output)
    End Sub

    Public Shared Sub StockBalanceWA()
        Dim F As rpt_TrialStock3 = Screen(Of rpt_TrialStock3)()
        F.Dt_To.Value = #4/30/2026 11:59:59 PM#
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & StockItem("Bolt"), True)(0).Checked = True
        ' Both variants export to 414-1-1-1.pdf, so the file uploaded last is the six-column one.
        SendByWhatsApp(F.Cmd_Level1ReportWA)
        SendByWhatsApp(F.Cmd_Level1Report6ColWA)
    End Sub

    <Fact>
    Public Sub StockBalanceSentAsPdfIsUploadedAndStopsAtTheMessagingAccount()
        EnterStock()
        Dim Output As String = RunAsAdmin("open", "Stock Balance", "call", "ReportsTests.StockBalanceWA", "quit")
        Assert.Contains("PDF: 414-1-1-1.pdf Report: Dsr_TrialStkPortrait2Col_NameQty", Output)
        Assert.Contains("PDF: 414-1-1-1.pdf Report: Dsr_TrialStkPortrait4Col_WithoutValues", Output)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Output, "MSG: WA-Account Expired").Count)
        ' The upload (as the user the screen names) is the 6-column export.
        Assert.StartsWith("Report: Dsr_TrialStkPortrait4Col_WithoutValues", New Net.WebClient With {.Credentials = New Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")}.DownloadString("ftp://127.0.0.1/files/414-1-1-1.pdf"))
    End Sub
    ' Stock entered through the invoice screen (Invoice4Tests' parties and items, today): 10 Widgets
    ' and 4 Gadgets bought, 3 Widgets sold; the item's balance as the delivery note's line editor
    ' shows it when that screen posts no stock table (StockEntries 0).
    Private Shared Function InvoiceScreen(ByVal VoucherTypeId As Integer) As Frm_SaleTaxInvoice4
        ' Waits, with 10 given, until an open invoice screen's Tag holds the voucher type, then
        ' returns that screen; First throws if none came.
        WaitFor(Function() App.mdiMain.MdiChildren.OfType(Of Frm_SaleTaxInvoice4).Any(Function(F) CInt(F.Tag) = VoucherTypeId), 10)
        Return App.mdiMain.MdiChildren.OfType(Of Frm_SaleTaxInvoice4).First(Function(F) CInt(F.Tag) = VoucherTypeId)
    End Function
    Public Shared Sub BuyStock()
        ' A purchase (201) of 10 Widget and 4 Gadget, ref B-1; then a sale (200) of 3 Widget, ref
        ' S-1.
        Invoice4Tests.MakeInvoice(InvoiceScreen(201), "Beta", "B-1", "Widget:10", "Gadget:4")
    End Sub
    Public Shared Sub SellStock()
        Invoice4Tests.MakeInvoice(InvoiceScreen(200), "Alpha", "S-1", "Widget:3")
    End Sub
    Public Shared Sub BalanceInLineEditor()
        Dim F As Frm_SaleTaxInvoice4 = InvoiceScreen(202)
        F.Tb_Add.PerformClick() : Pump()
        ' The line editor opens when a line is added, so the handler that picks Widget and reads
        ' its balance is armed before Tb_AddD. It closes the editor without adding anything.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Last
                      Invoice4Tests.PickFrom(D.SlcMultiCombo_Item, "Widget")
                      ' 10 bought less 3 sold gives 7, shown even though delivery notes post no
                      ' stock.
                      Console.WriteLine("BALANCE: " & D.Txt_BalQtyC.Text)
                      D.Close()
                  End Sub)
        F.Tb_AddD.PerformClick() : Pump()
    End Sub

    ' The stock ledger of both items today in the layouts the setting picks (PrintType1_Id).
    Public Shared Sub StockLedgerLayouts()
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        F.Dt_From.Value = Today
        ' Runs from the start of today to its last second, since the invoices are dated today.
        F.Dt_To.Value = Today.AddDays(1).AddSeconds(-1)
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & Scalar("select item_id from items where item_name='Inv4 Widget'"), True)(0).Checked = True
        F.Tvw_COA.Nodes.Find("C" & Scalar("select item_id from items where item_name='Inv4 Gadget'"), True)(0).Checked = True
        For Each Layout As Integer In {15, 16, 17, 13, 11, 4, 6, 8, 7, 10, 5}
            ' Each layout, as the user picks it in the Setup tab.
            Scalar("update vouchertype_reports set PrintType1_Id=@p0 where vouchertype_id=407", Layout)
            ' The setting is changed in the table, and the screen's private Setup_VoucherType
            ' rereads it, so each press uses the new layout without reopening the screen.
            GetType(rpt_LedgerStock3).GetMethod("Setup_VoucherType", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F, Nothing)
            Press(F.Cmd_ShowResults)
            PrintViewer()
            ' Layout 11's running balance is computed row by row in the screen, so its rows are
            ' read before the next layout overwrites them.
            If Layout = 11 Then PrintRows("select concat('running ', item_id), QtyC, BalQtyC from tmp_stkledgerserial where user_id=1 order by item_id, dated, QtyC desc")
        Next
        ' The other tables are read once after the loop; each holds what its own layout staged
        ' last.
        PrintRows("select concat('ledger ', item_id), qty_in, qty_out, balance, rate, value_in, value_out from tmp_stkledgerserial where user_id=1 order by item_id, dated, id")
        PrintRows("select concat('tax ', item_name), qty_in, qty_out, balance, tax_percent, tax_value, customer_name from tmp_stkledgertax where user_id=1 order by item_id, dated")
        PrintRows("select concat('fifo ', Item_id), Qty_Received, Qty_Issued, customer_name from tmp_stkledgerfifo where user_id=1 order by Item_id, Dated")
        PrintRows("select concat('rice ', location_id), bags_qty, net_wt, bal_bags, bal_net_wt from tmp_stkriceledger where user_id=1 order by location_id, dated, bags_qty")
    End Sub

    <Fact>
    Public Sub StockLedgerLayoutsOfBoughtAndSoldItems()
        Invoice4Tests.MakeData()
        Dim Widget As Long = Scalar("select item_id from items where item_name='Inv4 Widget'"), Gadget As Long = Scalar("select item_id from items where item_name='Inv4 Gadget'")
        Scalar("update items set itemscategory_id=15201 where item_id in (@p0, @p1)", Widget, Gadget)
        ' Delivery notes without stock entries, showing the balance: a user's choice in their Setup tab.
        Scalar("update vouchertype_trans set StockEntries=0, ItemBalance_Visible=1 where vouchertype_id=202")
        ' Rice (layout 13): 100 bags bought at godown 11, 40 of them moved to godown 12.
        Dim Rice As Long = NextId("purchaserice", "purchaserice_id"), Transfer As Long = NextId("transferrice", "transferrice_Id")
        Scalar("insert into purchaserice (purchaserice_id, vouchertype_id, display_id, fiscalyear_id, company_id, dated, location_id, article_id, crop_id, bags, gross_weight, bag_weight, net_weight) values (@p0, 500, (select ifnull(max(p.display_id),0)+1 from purchaserice p where p.vouchertype_id=500), 1, 1, now(), 11, @p1, 7, 100, 5000, 0.5, 4950)", Rice, Widget)
        Scalar("insert into transferrice (transferrice_Id, VoucherType_Id, display_id, fiscalyear_id, company_id, dated, locationfrom_id, locationto_id, article_id, crop_id, bags_qty, gross_wt, emptybag_wt, net_wt) values (@p0, 501, (select ifnull(max(t.display_id),0)+1 from transferrice t where t.VoucherType_Id=501), 1, 1, now(), 11, 12, @p1, 7, 40, 2000, 20, 1980)", Transfer, Widget)
        Dim Output As String
        Try
            Output = RunAsAdmin("open", "Purchase Invoice", "call", "ReportsTests.BuyStock", "open", "Sale Invoice", "call", "ReportsTests.SellStock",
                                "open", "Delivery Note", "call", "ReportsTests.BalanceInLineEditor", "open", "Stock Ledger", "call", "ReportsTests.StockLedgerLayouts", "quit")
        Finally
            Scalar("update vouchertype_reports set PrintType1_Id=3 where vouchertype_id=407")
            Scalar("update vouchertype_trans set StockEntries=1 where vouchertype_id=202")
            Scalar("delete from purchaserice where purchaserice_id=@p0; delete from transferrice where transferrice_Id=@p1", Rice, Transfer)
        End Try
        ' Widget: 10 in, 3 out at 120, 7 left (first in, first out: 3 of the 10 issued); Gadget: 4 in.
        Assert.Contains("BALANCE: 7", Output)
        For Each View As String In {"Dsr_LedgerStkMultiPortraitWithoutSerial | {tmp_stkledgerserial", "Dsr_LedgerStkRalneRex_Landscape | {tmp_stkledgerserial",
                                    "Dsr_LedgerStkMulti_Tax_StoreMaterial | {tmp_stkledgertax", "Dsr_LedgerStkMultiPortrait_v31 | {tmp_stkledgerserial",
                                    "Dsr_BalanceStk_Lot_FIFO_Value | {@Qty_Bal} <> 0.00 and {tmp_stkledgerfifo", "Dsr_LedgerStk_Rice | {tmp_stkriceledger"}
            Assert.Contains("VIEW: " & View & ".user_Id}=1", Output)
        Next
        Assert.Contains("ROW: tax Inv4 Widget 0 3 7 0 0 Inv4 Alpha Stores", Output)
        ' Widget's 3 out at 120 is 360 out; Gadget's 4 in at 60 is 240 in.
        Assert.Contains("ROW: ledger " & Widget & " 0 3 7 120 0 360", Output)
        ' Layout 11's running balance, worked out in the screen's code row by row.
        Assert.Contains("ROW: running " & Widget & " -3 7", Output)
        Assert.Contains("ROW: ledger " & Gadget & " 4 0 4 60 240 0", Output)
        Assert.Contains("ROW: fifo " & Widget & " 10 3 Inv4 Beta Mills", Output)
        ' Godown 11 has 100 - 40 = 60 bags and 4950 - 1980 = 2970 net; the transfer row itself
        ' shows -40 and -1980.
        Assert.Contains("ROW: rice 11 -40 -1980 60 2970", Output)
        Assert.DoesNotContain("ERROR", Output)
    End Sub
    ' A party in each party list the menu opened (Customers (invoices), Suppliers) and an
    ' item in Items (invoices), entered in their screens; all named "Rpt36 ...".
    Public Shared Sub EnterPartiesAndItem()
        For Each C As Frm_Customers3 In App.mdiMain.MdiChildren.OfType(Of Frm_Customers3).ToList
            C.Tb_Add.PerformClick() : Pump()
            ' The party's name is 'Rpt36 ' plus the screen's title, so each list's party can be
            ' told apart, for example 'Rpt36 Suppliers'.
            C.Txt_CustomerName.Text = "Rpt36 " & C.Text
            C.Tb_Save.PerformClick() : Pump()
        Next
        For Each I As Frm_Items3 In App.mdiMain.MdiChildren.OfType(Of Frm_Items3).ToList
            I.Tvw_COA.SelectedNode = Nothing : I.Tb_Add.PerformClick() : Pump()
            I.Txt_Name.Text = "Rpt36 Item" : I.Txt_UoM1.Text = "Each" : I.Txt_RetailPrice1.Text = "10" : I.Txt_DiscPrice1.Text = "10"
            ' The item's account is set by the id 15901 and its text together, as a pick would set
            ' them.
            I.SlcMultiCombo_Coa.MyId = "15901" : I.SlcMultiCombo_Coa.MyText = "Stock in Trade"
            I.Tb_Save.PerformClick() : Pump()
        Next
    End Sub

    Private Shared Function RunWithPartiesAndItem(ParamArray Steps As String()) As String
        Try
            Return RunAsAdmin(Steps)
        Finally
            ' Cleanup runs even when the run fails, in dependency order: the item's stock, then
            ' the sale's postings, lines and header (ref_no RPT36), then the item's units and the
            ' item. The parties' accounts are found through the customers, so they go before the
            ' customers.
            Scalar("delete from stocks where item_id in (select item_id from items where item_name='Rpt36 Item'); delete from financials where vouchertype_id=200 and m_id in (select saletaxm_id from saletax_m where ref_no='RPT36'); " &
                   "delete from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where ref_no='RPT36'); delete from saletax_m where ref_no='RPT36'; " &
                   "delete from items_unit where item_id in (select item_id from items where item_name='Rpt36 Item'); delete from items where item_name='Rpt36 Item'; " &
                   "delete from coa where coa_id in (select customer_coaid from customers where customer_name like 'Rpt36 %'); delete from customers where customer_name like 'Rpt36 %'")
        End Try
    End Function

    ' The worksheet as seeded (options.Refresh_Action 0) loads a head's accounts on a double-click.
    Public Shared Sub WorksheetHeadDoubleClicked()
        Dim F As rpt_Worksheet = Screen(Of rpt_Worksheet)()
        Press(F.Cmd_Refresh)
        ' The head is the parent of the supplier party's account; the Fact expects the customer
        ' party's account under it too.
        Dim Head As TreeNode = F.Tvw_COA.Nodes.Find("C" & Scalar("select head_coaid from coa where coa_name like 'Rpt36 Suppliers%'"), True)(0)
        F.Tvw_COA.SelectedNode = Head
        ' The double click is raised with the head as its node and a click count of 2, as a mouse
        ' double click reports it.
        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Tvw_COA, {New TreeNodeMouseClickEventArgs(Head, MouseButtons.Left, 2, 0, 0)})
        Console.WriteLine("ACCOUNTS: " & String.Join(",", Head.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
    End Sub

    <Fact>
    Public Sub WorksheetHeadDoubleClickedLoadsEveryAccount()
        Dim Output As String = RunWithPartiesAndItem("open", "Customers (invoices)", "open", "Suppliers", "call", "ReportsTests.EnterPartiesAndItem",
                                                     "open", "Worksheet", "call", "ReportsTests.WorksheetHeadDoubleClicked", "quit")
        Assert.Contains("Rpt36 Customers (invoices)", Output.Substring(Output.IndexOf("ACCOUNTS: ")))
        Assert.Contains("Rpt36 Suppliers", Output.Substring(Output.IndexOf("ACCOUNTS: ")))
    End Sub

    ' The head WorksheetHeadDoubleClicked loaded, double-clicked once more.
    Public Shared Sub WorksheetHeadDoubleClickedAgain()
        Dim F As rpt_Worksheet = Screen(Of rpt_Worksheet)()
        ' Same run, same screen: the head selected by the first double click is still selected.
        Dim Head As TreeNode = F.Tvw_COA.SelectedNode
        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Tvw_COA, {New TreeNodeMouseClickEventArgs(Head, MouseButtons.Left, 2, 0, 0)})
        Console.WriteLine("AGAIN: " & String.Join(",", Head.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
    End Sub

    <Fact>
    Public Sub WorksheetHeadDoubleClickedTwiceListsEachAccountOnce()
        Dim Output As String = RunWithPartiesAndItem("open", "Customers (invoices)", "open", "Suppliers", "call", "ReportsTests.EnterPartiesAndItem", "open", "Worksheet",
                                                     "call", "ReportsTests.WorksheetHeadDoubleClicked", "call", "ReportsTests.WorksheetHeadDoubleClickedAgain", "quit")
        Dim Again As String = Output.Substring(Output.IndexOf("AGAIN: "))
        ' Equal first and last positions mean 'Rpt36 Suppliers' appears exactly once after the
        ' second double click.
        Assert.Equal(Again.IndexOf("Rpt36 Suppliers"), Again.LastIndexOf("Rpt36 Suppliers"))
        Assert.Contains("Rpt36 Suppliers", Again)
    End Sub

    ' The main window over the whole screen, as a window manager shows it maximized (the tests run under none).
    Public Shared Sub MainWindowOnWholeScreen()
        ' The primary screen's bounds stand for a maximized window, giving the pickers' lists the
        ' full height.
        App.mdiMain.Bounds = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        Pump()
    End Sub

    ' The sales register's party and item pickers as shipped: what each lists for the text typed,
    ' whether the list is inside the screen, and what is picked from it.
    Public Shared Sub SalesRegisterPickers()
        Dim F As rpt_SaleTaxReport3 = Screen(Of rpt_SaleTaxReport3)()
        For Each Combo As slcMultiCombo.slcMultiCombo In {F.SlcMultiCombo_Customer, F.SlcMultiCombo_Item}
            Combo.MyText = "Rpt36"
            GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Combo, Nothing)
            Pump(0.2)
            ' The drop list is taken as the first visible grid among the screen's own controls;
            ' with none there is no LIST line.
            Dim List As DataGridView = F.Controls.OfType(Of DataGridView).FirstOrDefault(Function(G) G.Visible)
            ' '(inside)' when the list's bottom lies within the screen's client height.
            If List IsNot Nothing Then Console.WriteLine("LIST: " & String.Join(",", List.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Name").Value)) & If(List.Bottom <= F.ClientSize.Height, " (inside)", " (below the screen)"))
            GetType(slcMultiCombo.slcMultiCombo).GetMethod("Pick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Combo, {0})
            Console.WriteLine("PICKED: " & Combo.MyText)
        Next
    End Sub

    <Fact>
    Public Sub SalesRegisterPickersListTheInvoicesPartiesAndItems()
        Dim Output As String = RunWithPartiesAndItem("open", "Customers (invoices)", "open", "Items (invoices)", "call", "ReportsTests.EnterPartiesAndItem",
                                                     "call", "ReportsTests.MainWindowOnWholeScreen", "open", "Sales Register", "call", "ReportsTests.SalesRegisterPickers", "quit")
        Assert.Contains("LIST: Rpt36 Customers (invoices) (inside)", Output)
        Assert.Contains("PICKED: Rpt36 Customers (invoices)", Output)
        Assert.Contains("LIST: Rpt36 Item (inside)", Output)
        Assert.Contains("PICKED: Rpt36 Item", Output)
    End Sub

    ' A sale of the item to the party, then its stock ledger in the seeded layout (3).
    Public Shared Sub StockLedgerOfASale()
        ' The sale's party is picked by typing 'Rpt36', and the invoice carries ref_no RPT36,
        ' which the cleanup finds.
        Invoice4Tests.MakeInvoice(Screen(Of Frm_SaleTaxInvoice4)(), "Rpt36", "RPT36", "Rpt36 Item:2")
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & Scalar("select item_id from items where item_name='Rpt36 Item'"), True)(0).Checked = True
        Press(F.Cmd_ShowResults)
        PrintViewer()
        ' Rows with an empty OB are the entries, not the opening line.
        PrintRows("select concat('party ', vouchertype_id), qty_out, customer_name from tmp_stkledgerserial where user_id=1 and OB=''")
    End Sub

    <Fact>
    Public Sub StockLedgerNamesTheInvoicesParty()
        Dim Output As String = RunWithPartiesAndItem("open", "Customers (invoices)", "open", "Items (invoices)", "call", "ReportsTests.EnterPartiesAndItem",
                                                     "open", "Sale Invoice", "open", "Stock Ledger", "call", "ReportsTests.StockLedgerOfASale", "quit")
        Assert.Contains("VIEW: Dsr_LedgerStkMultiWithoutSerialAndValue_Potrait_WithRemarks | ", Output)
        Assert.Contains("ROW: party 200 2 Rpt36 Customers (invoices)", Output)
    End Sub

    ' An item with an opening of 30 at 50 entered in its screen, 10 bought on a
    ' purchase invoice, then the stock ledger in the FIFO layout (15) set in its Setup tab.
    Public Shared Sub FifoItemWithOpening()
        Dim I As Frm_Items3 = Screen(Of Frm_Items3)()
        I.Tvw_COA.SelectedNode = Nothing : I.Tb_Add.PerformClick() : Pump()
        I.Txt_Name.Text = "Fifo Item" : I.Txt_UoM1.Text = "Each" : I.Txt_RetailPrice1.Text = "60" : I.Txt_DiscPrice1.Text = "60"
        I.SlcMultiCombo_Coa.MyId = "15901" : I.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        I.Tb_Save.PerformClick() : Pump()
        Press(I.Cmd_Refresh) : Pump()
        ' After a refresh the item's node is found by its caption, the name followed by ' ('.
        I.Tvw_COA.SelectedNode = I.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith("Fifo Item (")) : Pump()
        I.Tab_Main.SelectedTab = I.Tab_Main.TabPages("Tab_OpeningBalance") : Pump()
        ' The opening editor is answered before Tb_AddItemsOpeningD shows it: 30 at 50, with the
        ' first unit for both.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ItemsAddEdit3).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_ItemsAddEdit3 = Application.OpenForms.OfType(Of Frm_ItemsAddEdit3).First(Function(X) X.Visible)
                      D.Txt_Qty.Text = "30" : D.Cmb_Unit.SelectedIndex = 0 : D.Txt_Rate.Text = "50" : D.Cmb_RateUnit.SelectedIndex = 0
                      D.Cmd_Ok.PerformClick()
                  End Sub)
        I.Tb_AddItemsOpeningD.PerformClick() : Pump()
        Invoice4Tests.MakeInvoice(InvoiceScreen(201), "Beta", "FIFO-1", "Fifo Item:10")
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        F.Tb_Setup.PerformClick() : Pump()
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "PrintType1_Id").Cells(1)
        ' The layout prompt is answered with 15 before the double click on the PrintType1_Id row
        ' that raises it.
        Invoice4Tests.AnswerInput("15")
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty})
        Pump()
        ' The screen is closed so that the next 'open' step shows a fresh Stock Ledger that reads
        ' layout 15.
        F.Close() : Pump()
    End Sub
    Public Shared Sub FifoLedger()
        Dim F As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        F.Dt_To.Value = Today.AddDays(1).AddSeconds(-1)
        Press(F.Cmd_Refresh)
        F.Tvw_COA.Nodes.Find("C" & Scalar("select item_id from items where item_name='Fifo Item'"), True)(0).Checked = True
        Press(F.Cmd_ShowResults)
        PrintViewer()
        PrintRows("select concat('fifo ', round(Qty_Received)), customer_id, customer_name, Cost from tmp_stkledgerfifo where user_id=1 order by Dated")
    End Sub

    <Fact>
    Public Sub FifoLedgerShowsTheOpeningAtItsCostWithoutAParty()
        ' On a fresh database the opening's and the purchase's ids both start at 1. Here the opening
        ' takes the next id of items_opening; when no invoice has that id, a purchase of Beta's (as
        ' the invoice screen stores it) is written under it: no other invoice can take that id then,
        ' as the program numbers invoices after the last.
        Invoice4Tests.MakeData()
        Dim Beta As Long = Scalar("select customer_id from customers where customer_name='Inv4 Beta Mills'")
        Scalar("delete from saletax_m where ref_no='FIFO-0'")
        Scalar("insert into saletax_m (saletaxm_id, display_id, vouchertype_id, dated, companies_id, fiscalyear_id, customer_id, ref_no) select @p0, (select ifnull(max(display_id),0)+1 from saletax_m where vouchertype_id=201), 201, now(), 1, 1, @p1, 'FIFO-0' from dual where not exists (select 1 from saletax_m where saletaxm_id=@p0)", NextId("items_opening", "itemsopening_id"), Beta)
        Dim Output As String
        Try
            Output = RunAsAdmin("open", "Items (invoices)", "open", "Purchase Invoice", "open", "Stock Ledger", "call", "ReportsTests.FifoItemWithOpening",
                                "open", "Stock Ledger", "call", "ReportsTests.FifoLedger", "quit")
        Finally
            Scalar("update vouchertype_reports set PrintType1_Id=3 where vouchertype_id=407")
            Scalar("delete from saletax_m where ref_no='FIFO-0'; delete from items_opening where item_id in (select item_id from items where item_name='Fifo Item'); delete from items_unit where item_id in (select item_id from items where item_name='Fifo Item'); delete from items where item_name='Fifo Item'")
        End Try
        Assert.Contains("VIEW: Dsr_LedgerStk_FIFO_Value | ", Output)
        ' The opening row has 30 received, customer_id 0, an empty name and cost 50; the purchase
        ' row carries the supplier.
        Assert.Contains("ROW: fifo 30 0  50", Output)
        Assert.Contains("ROW: fifo 10 " & Beta & " Inv4 Beta Mills", Output)
    End Sub

    ' Average costing (Common.Update_AvgCost, which no menu entry joins): run as mdiMain runs it.
    Public Shared Sub UpdateAverageCost()
        Update_AvgCost()
    End Sub

    ' Bolt bought 10 at 10 less 20 discount (landed 8), then 10 at 12, then 5 sold: the running
    ' balances and costs 10 at 8, 20 at 10 and 15 at 10, the item's 15 at 10. Every other row's
    ' costing is put back after.
    <Fact>
    Public Sub AverageCostingCountsTheDiscountOnce()
        ' (an id above every item id a line or opening names: a deleted item's lines stay behind)
        Scalar("delete from items where vouchertype_id=19 and item_name='Bolt'")
        Bolt = CLng(Scalar("select greatest(ifnull(max(item_id),0), (select ifnull(max(item_id),0) from saletax_d), (select ifnull(max(item_id),0) from items_opening)) + 1 from items"))
        Scalar("insert into items (item_id, display_id, item_name, itemscategory_id, vouchertype_id, companies_id, fiscalyear_id) values (@p0, @p1, 'Bolt', 15201, 19, 1, 1)", Bolt, Scalar("select ifnull(max(display_id),0)+1 from items where vouchertype_id=19"))
        EnterInvoices({New Object() {1, 1, 483, "2026-03-01", 0}, New Object() {2, 2, 483, "2026-03-05", 0}, New Object() {3, 3, 484, "2026-04-05", 0}},
                      {New Object() {1, 1, Bolt, 10, 80, 0, 0}, New Object() {2, 2, Bolt, 10, 120, 0, 0}, New Object() {3, 3, Bolt, -5, -100, 0, 0}})
        ' The rates are 10 with a discount of 20 on the first purchase (amount 80), 12 on the
        ' second, and 20 on the sale of 5.
        Scalar("update saletax_d set rate=10, disc_value=20 where saletaxd_id=@p0; update saletax_d set rate=12 where saletaxd_id=@p0 + 1; update saletax_d set rate=20 where saletaxd_id=@p0 + 2", D0 + 1)
        ' keep_d, keep_o and keep_i hold every line's, opening's and item's balance and cost
        ' before the run. The Finally writes them back by id and drops the tables.
        Scalar("drop table if exists keep_d, keep_o, keep_i; create table keep_d select saletaxd_id, balqty, cost from saletax_d; create table keep_o select itemsopening_id, balqty, cost from items_opening; create table keep_i select item_id, current_balqty, current_cost from items")
        Try
            Dim Output As String = RunAsAdmin("call", "ReportsTests.UpdateAverageCost", "quit")
            Assert.Contains("MSG: Updation of Items Costing, finished", Output)
            ' First purchase: 80 / 10 = 8. With 120 more, 200 / 20 = 10. The sale of 5 leaves 15
            ' at 10. A discount taken twice would give (80 - 20) / 10 = 6 instead.
            Assert.Equal("10 8|20 10|15 10", CStr(Scalar("select group_concat(concat(round(balqty), ' ', round(cost)) order by saletaxd_id separator '|') from saletax_d where item_id=@p0", Bolt)))
            Assert.Equal("15 10", CStr(Scalar("select concat(round(current_balqty), ' ', round(current_cost)) from items where item_id=@p0", Bolt)))
        Finally
            Scalar("update saletax_d d join keep_d k using (saletaxd_id) set d.balqty=k.balqty, d.cost=k.cost; update items_opening o join keep_o k using (itemsopening_id) set o.balqty=k.balqty, o.cost=k.cost; " &
                   "update items i join keep_i k using (item_id) set i.current_balqty=k.current_balqty, i.current_cost=k.current_cost; drop table keep_d, keep_o, keep_i")
        End Try
    End Sub
End Class
