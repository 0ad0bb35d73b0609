' Drives the program's finance screens end to end, one screen area per group of tests. Each Fact
' builds its fixture rows directly through Db.Scalar, then starts the program in a child process
' with Db.Run. The child logs in, opens a menu entry, calls a Shared scenario of this class by
' name and quits. The scenario works the open screen through its buttons, dialogs and grids and
' prints tagged "KEY: value" lines. The Fact then checks those lines in the returned output and
' the rows left in the database. Runner and child share only the database, so fixture rows are
' numbered with Db.NextId, KeptId or NextDisplay and found again by name through Account, Party,
' Service and Bill.
Imports System.Reflection

' Finance: vouchers, journal, post-dated cheques, receipts, cheques, schedules,
' subscriptions and costing, each run from the program's start through its own screens.
Public Class FinanceTests
    Implements IDisposable
    ' The fixture's bills are sale invoices (200): they go after each test, with the settlements made
    ' against them, so that no other test's invoice list, browsing or settlement (whose next invoice
    ' may take a bill's id) finds them.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The bill ids are first copied into the temporary table b, because the settlements and
        ' lines are matched by those ids and the bills are deleted last. Deleting saletax_m first
        ' would leave nothing to match the children against. All three statements run in one
        ' Scalar call, which opens its own unpooled connection, so b exists only for this call.
        ' xUnit builds a new instance of the class for each test and disposes it afterwards, so
        ' this runs after every Fact.
        Scalar("create temporary table b select saletaxm_id from saletax_m where remarks in ('Finance bill 95','Finance bill 96'); " &
               "delete from vouchers_d_settlement where Against_VoucherTypeId=200 and Against_mId in (select saletaxm_id from b); " &
               "delete from saletax_d where saletaxm_id in (select saletaxm_id from b); delete from saletax_m where saletaxm_id in (select saletaxm_id from b)")
    End Sub
    ' Types text into the in-cell editor the grid opened and leaves it with a key, as a user does.
    Private Shared Sub TypeInCell(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String, ByVal Text As String, ByVal Leave As Keys)
        ' Making the cell current is what leads the grid to show its in-cell editor. The short
        ' pump after it must come before the editor is looked for.
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        Pump(0.2)
        ' The editor is searched for among the grid's siblings named Holder_TxtBox, and the last
        ' TextBox inside them is used. If there is none, Last throws and the scenario stops here.
        ' The grid therefore has to share its parent with that holder.
        Dim Editor As TextBox = Grid.Parent.Controls.Cast(Of Control).Where(Function(C) C.Name = "Holder_TxtBox").SelectMany(Function(C) C.Controls.OfType(Of TextBox)).Last
        Editor.Text = Text
        ' OnKeyDown is protected, so it is reached by reflection on Control and raised on the
        ' editor with the leaving key (Down, Up or Enter). The text set just before is left for
        ' whatever handles that key to take into the cell.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Editor, {New KeyEventArgs(Leave)})
        Pump(0.2)
    End Sub

    ' Keeps the screen up for a look by hand when FINANCE_HOLD names seconds.
    Private Shared Sub Hold()
        ' GetEnvironmentVariable gives Nothing when the variable is unset. In VB, Nothing compares
        ' equal to "", so an unset variable and an empty one both skip the hold.
        Dim Seconds As String = Environment.GetEnvironmentVariable("FINANCE_HOLD")
        ' The value must parse as a number of seconds: FINANCE_HOLD=5 pumps for five seconds. A
        ' value that is not numeric makes CDbl throw and fails the scenario.
        If Seconds <> "" Then Pump(CDbl(Seconds))
    End Sub

    ' --- Frm_JV_Pending ---
    Public Shared Sub PendingChequesScenario()
        ' This runs in the child after the "Post-dated Cheques" entry has been opened. Screen(Of
        ' T) is what hands back that open form.
        Dim F As Global.DORNEMEX.Frm_JV_Pending = Screen(Of Global.DORNEMEX.Frm_JV_Pending)()
        F.Txt_Description.Text = "Cheques of week 1"
        F.Tb_Add.PerformClick() : Pump()
        ' The description is typed again after Add, so whatever Add does to the box, the register
        ' is saved with this text.
        F.Txt_Description.Text = "Cheques of week 1"
        F.Tb_AddJVd.PerformClick() : Pump()
        F.Tb_AddJVd.PerformClick() : Pump()
        ' The first cheque is entered at 1500 and the second at 2500, so this first save totals
        ' 4000. The edit further down raises the first to 1600, giving the 4100 the Fact sums.
        TypeInCell(F.Grd_JV, 0, "Chq. No.", "100201", Keys.Down)
        TypeInCell(F.Grd_JV, 0, "Amount", "1500", Keys.Down)
        TypeInCell(F.Grd_JV, 1, "Chq. No.", "100202", Keys.Up)
        TypeInCell(F.Grd_JV, 1, "Amount", "2500", Keys.Up)
        ' The bank name is typed on the second line only. The Fact reads it back through that
        ' line's cheque number.
        TypeInCell(F.Grd_JV, 1, "Bank Name", "City Bank", Keys.Up)
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("TOTAL: " & F.Txt_AmountTotal.Text)
        Hold()
        ' Find switches to the search side. Amount From 2000 is the only filter typed, and the
        ' Fact expects exactly one result from it.
        F.Tb_find.PerformClick() : Pump()
        F.Txt_AmountFrom.Text = "2000"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' The summary report is printed before the detail report, so the preview afterwards holds
        ' the detail one. Its report class name is what DETAIL prints.
        Press(F.Cmd_PrintSummary)
        Pump(0.5)
        Press(F.Cmd_PrintDetail) : Pump(0.5)
        ' The report's class name is read through the preview form's viewer, so the Fact can tell
        ' which report the button chose.
        Console.WriteLine("DETAIL: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
        ' Edit the first cheque's amount, print the register, then add a wrong one and delete it.
        F.Tab_Main.SelectedIndex = 0
        ' Edit acts on the register still shown, which is the one just saved.
        F.Tb_Edit.PerformClick() : Pump()
        ' This replaces the first cheque's 1500 with 1600.
        TypeInCell(F.Grd_JV, 0, "Amount", "1600", Keys.Down)
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
        F.Txt_Description.Text = "Wrong register"
        ' This second register is saved with no lines and then deleted at once. Being the newest,
        ' it is the one shown when Delete is pressed.
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Wrong register"
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub PendingChequeRegisterSavesItsLinesAndSearches()
        ' The steps go to the child in this order: log in as admin, open the menu entry, call the
        ' scenario, quit. Output is only the child's standard output. Db.Run prints the whole run
        ' to the runner's console when the child fails, hangs or reports an error.
        Dim Output As String = Run("login", "admin", "admin", "open", "Post-dated Cheques", "call", "FinanceTests.PendingChequesScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("RESULTS: 1", Output)
        ' max(voucher_id) of type 303 is this run's week-1 register. The later "Wrong register"
        ' had a higher id but was deleted, so the max falls back to the week-1 register.
        Dim Id As Object = Scalar("select max(voucher_id) from vouchers_m_pending where vouchertype_id=303")
        Assert.Equal(2L, CLng(Scalar("select count(*) from vouchers_d_pending where voucher_id=@p0", Id)))
        ' 1600 + 2500 = 4100: the edited first cheque plus the untouched second.
        Assert.Equal(4100D, CDec(Scalar("select sum(amount) from vouchers_d_pending where voucher_id=@p0", Id)))
        Assert.Contains("DETAIL: Dsr_VoucherRegAcc_Outlined_PrintResults_Pending", Output)
        Assert.Contains("PRINTED: Dsr_VoucherDrCr", Output)
        Assert.Contains("MSG: Voucher deleted successfully", Output)
        ' The register that was saved and then deleted must leave no master row behind.
        Assert.Equal(0L, CLng(Scalar("select count(*) from vouchers_m_pending where description='Wrong register'")))
        Assert.Equal("City Bank", CStr(Scalar("select Bank_Name from vouchers_d_pending where voucher_id=@p0 and chq_detail='100202'", Id)))
    End Sub
    ' A register of two lines, only the second's account typed; shown again (Move Last), then
    ' deleted.
    Public Shared Sub PendingChequeLinesScenario()
        Dim F As Global.DORNEMEX.Frm_JV_Pending = Screen(Of Global.DORNEMEX.Frm_JV_Pending)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Cheques of week 2"
        F.Tb_AddJVd.PerformClick() : Pump()
        F.Tb_AddJVd.PerformClick() : Pump()
        ' Only the second line gets an account. The first line's account is left blank, so its
        ' shown name is empty.
        TypeInCell(F.Grd_JV, 1, "Account Name", "Chand Bros", Keys.Enter)
        F.Move_Last.PerformClick() : Pump()
        ' Each line is written as its account name, a space and its cheque date as yyyy-MM-dd,
        ' with the lines joined by commas. CDate needs every line to carry a date. None is typed
        ' here, so the dates come from the screen.
        Console.WriteLine("SHOWN: " & String.Join(",", F.Grd_JV.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Account Name").Value & " " & CDate(R.Cells("Chq. Dated").Value).ToString("yyyy-MM-dd"))))
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub PendingChequeLinesAreStoredWithTheirDates()
        Dim Output As String = Run("login", "admin", "admin", "open", "Post-dated Cheques", "call", "FinanceTests.PendingChequeLinesScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' Both dates are today's, though none was typed. The blank first name leaves two spaces
        ' after the colon: "" + " " + date.
        Assert.Contains("SHOWN:  " & Today.ToString("yyyy-MM-dd") & ",Chand Bros " & Today.ToString("yyyy-MM-dd"), Output)
        Assert.Contains("MSG: Voucher deleted successfully", Output)
    End Sub
    ' A register line whose account is typed as O'Brien, shown again (Move Last), then deleted.
    Public Shared Sub PendingChequeApostropheScenario()
        Dim F As Global.DORNEMEX.Frm_JV_Pending = Screen(Of Global.DORNEMEX.Frm_JV_Pending)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Cheques of week 3"
        F.Tb_AddJVd.PerformClick() : Pump()
        ' The account name typed here contains an apostrophe. It must survive the save and come
        ' back unchanged.
        TypeInCell(F.Grd_JV, 0, "Account Name", "O'Brien", Keys.Enter)
        F.Move_Last.PerformClick() : Pump()
        ' The name is read after Move Last reloads the register, so it is the stored value and not
        ' the typed one.
        Console.WriteLine("SHOWN: " & F.Grd_JV.Rows(0).Cells("Account Name").Value)
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub PendingChequeLineKeepsAnAccountNameWithAnApostrophe()
        Dim Output As String = Run("login", "admin", "admin", "open", "Post-dated Cheques", "call", "FinanceTests.PendingChequeApostropheScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' Line ends are turned into LF, so the check works whether the child wrote CRLF or LF. The
        ' trailing LF makes a name that came back longer fail as well.
        Assert.Contains("SHOWN: O'Brien" & vbLf, Output.Replace(vbCrLf, vbLf))
    End Sub
    ' Two registers added in turn (each saved as it is added), then browsed from the first to the last.
    Public Shared Sub PendingChequeBrowseScenario()
        ' No description or line is entered. The two Adds alone must each leave a register, which
        ' the Fact counts.
        Dim F As Global.DORNEMEX.Frm_JV_Pending = Screen(Of Global.DORNEMEX.Frm_JV_Pending)()
        F.Tb_Add.PerformClick() : Pump()
        F.Tb_Add.PerformClick() : Pump()
        ' Browsing starts at the first register, counted as 1, and each Next that does not end the
        ' records reaches one more.
        F.Move_First.PerformClick() : Pump()
        Dim Browsed As Integer = 1
        F.Move_Next.PerformClick() : Pump(0.1)
        ' Trace with three registers: first (1), Next → second; 2, Next → third; 3, Next →
        ' "Records finished"; the loop stops at 3. The cap of 100 ends the loop if the message
        ' never comes.
        While Not Messages.Contains("Records finished") AndAlso Browsed < 100
            Browsed += 1
            F.Move_Next.PerformClick() : Pump(0.1)
        End While
        Console.WriteLine("BROWSED: " & Browsed)
    End Sub

    <Fact>
    Public Sub PendingChequeRegistersAddedInTurnAreEachBrowsedOnce()
        ' The highest id before the run marks where this run's registers start. The Finally block
        ' removes every register above it, even when an assertion fails.
        Dim Before As Long = CLng(Scalar("select ifnull(max(voucher_id),0) from vouchers_m_pending"))
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Post-dated Cheques", "call", "FinanceTests.PendingChequeBrowseScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' Exactly two new registers are expected, one for each Add.
            Assert.Equal(Before + 2, CLng(Scalar("select max(voucher_id) from vouchers_m_pending")))
            ' BROWSED must equal the number of type-303 registers of fiscal year 1 and company 1.
            ' Every register is then reached once, none skipped and none repeated. The count is
            ' taken after the run, so it includes the two new ones.
            Assert.Contains("BROWSED: " & CLng(Scalar("select count(*) from vouchers_m_pending where vouchertype_id=303 and fiscalyear_id=1 and companies_id=1")) & vbLf, Output.Replace(vbCrLf, vbLf))
        Finally
            Scalar("delete from vouchers_m_pending where voucher_id>@p0", Before)
        End Try
    End Sub
    ' A register of two cheques (saved as they are typed); then direct saving is turned off in
    ' Setup, the screen opened again, the register edited, its first line deleted and saved.
    Public Shared Sub PendingChequeDeleteLineScenario()
        ' The register is saved line by line while direct saving is on. The later edit then runs
        ' with direct saving off, which is the case the Fact checks.
        Dim F As Global.DORNEMEX.Frm_JV_Pending = Screen(Of Global.DORNEMEX.Frm_JV_Pending)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Line deleted"
        F.Tb_AddJVd.PerformClick() : Pump()
        F.Tb_AddJVd.PerformClick() : Pump()
        TypeInCell(F.Grd_JV, 0, "Amount", "1500", Keys.Down)
        TypeInCell(F.Grd_JV, 1, "Amount", "2500", Keys.Up)
        F.Tab_Main.SelectedTab = F.Tab_Setup : Pump(0.2)
        ' The Setup row is found by the setting name in its first cell, and its value cell, cell
        ' 1, is made current. First throws if the setting is missing.
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "SaveDirect_Enabled").Cells(1)
        ' The answer "0" is queued before the double-click, because the prompt that the
        ' double-click raises has to find it waiting.
        Invoice4Tests.AnswerInput("0")
        ' OnDoubleClick is protected, so it is raised by reflection on the setup grid, as a user's
        ' double-click on the current cell would be.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty})
        Pump(0.2)
        ' The screen is closed and opened again by voucher type 303, so that the register is
        ' edited in a screen that starts with direct saving off.
        F.Close() : Pump()
        Global.DORNEMEX.Common.Open_Voucher(303) : Pump(1)
        ' F is fetched again because the old form was closed. The screen now open is the new one.
        F = Screen(Of Global.DORNEMEX.Frm_JV_Pending)()
        F.Move_Last.PerformClick() : Pump()
        F.Tb_Edit.PerformClick() : Pump()
        ' Making the first line's Amount cell current picks the 1500 cheque for DeleteJVd, leaving
        ' only the 2500 one.
        F.Grd_JV.CurrentCell = F.Grd_JV.Rows(0).Cells("Amount")
        F.Tb_DeleteJVd.PerformClick() : Pump()
        Console.WriteLine("TOTAL: " & F.Txt_AmountTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub PendingChequeLineIsDeletedInEditWithoutDirectSaving()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Post-dated Cheques", "call", "FinanceTests.PendingChequeDeleteLineScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' 4000 − 1500 = 2500, in the screen's currency format.
            Assert.Contains("TOTAL: 2,500.00", Output)
            ' The database sum proves the deleted line is gone from vouchers_d_pending once the
            ' edit is saved, not just from the grid.
            Assert.Equal(2500D, CDec(Scalar("select sum(amount) from vouchers_d_pending where voucher_id=(select max(voucher_id) from vouchers_m_pending where description='Line deleted')")))
        Finally
            ' Direct saving is turned back on for type 303 whether or not the test passed, because
            ' other tests of this screen rely on it.
            Scalar("update vouchertype_transacc set SaveDirect_Enabled=1 where vouchertype_id=303")
            ' Lines are deleted before their registers, because they are found through the
            ' registers' description.
            Scalar("delete from vouchers_d_pending where voucher_id in (select voucher_id from vouchers_m_pending where description='Line deleted'); delete from vouchers_m_pending where description='Line deleted'")
        End Try
    End Sub
    ' The open dialog of the given class, once it shows.
    Private Shared Function Dialog(Of T As Form)() As T
        ' Gives Nothing while no form of that type is visible. WhenReady's condition relies on
        ' that to wait.
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(F) F.Visible)
    End Function

    ' Runs the action on the modal dialog of the given class once it shows, then clicks the button.
    Private Shared Sub OnDialog(Of T As Form)(ByVal Fill As Action(Of T))
        ' The dialog is looked up again when its action runs. Because it is modal, the toolbar
        ' click that opens it blocks, so OnDialog must be called before that click. Every caller
        ' in this class does so.
        WhenReady(Function() Dialog(Of T)() IsNot Nothing, Sub() Fill(Dialog(Of T)()))
    End Sub

    ' Enters one voucher line through the line dialog, as a user does.
    Private Shared Sub VoucherLine(ByVal F As Global.DORNEMEX.Frm_PaymentReceiptVoucher3, ByVal Book As String, ByVal Account As String, ByVal Amount As String, ByVal Narration As String, ByVal Cheque As String)
        ' The fill is registered first. The Tb_AddJVd click below opens the dialog, and the fill
        ' then sets the line and presses Save.
        OnDialog(Of Global.DORNEMEX.Frm_PaymentReceiptVoucherAddEdit3)(
            Sub(D)
                ' Each picker gets the caller's id and, as its text, the name read from coa for
                ' that id, so the id and the shown name always agree.
                D.SlcMultiCombo_Books.MyId = Book
                D.SlcMultiCombo_Books.MyText = CStr(Scalar("select coa_name from coa where coa_id=@p0", Book))
                D.SlcMultiCombo_Coa.MyId = Account
                D.SlcMultiCombo_Coa.MyText = CStr(Scalar("select coa_name from coa where coa_id=@p0", Account))
                ' The amount is given unsigned. Which side it lands on is left to the dialog,
                ' which is why the tests compare absolute values.
                D.Txt_Amount.Text = Amount
                D.Txt_Narration.Text = Narration
                D.Txt_ChqDetail.Text = Cheque
                Press(D.Cmd_Save)
            End Sub)
        ' The click opens the line dialog that the fill above completes.
        F.Tb_AddJVd.PerformClick()
        Pump()
    End Sub

    ' The fixture's accounts and parties are numbered as the program numbers them (Db.NextId) and
    ' found again by their names, also by the scenarios, which run in the program's own process.
    Friend Shared Function Account(ByVal Name As String) As String
        ' max() takes the newest row of that name. Rows left by older runs under the same name
        ' therefore lose to the ones the current fixture made.
        Return CStr(Scalar("select max(coa_id) from coa where coa_name=@p0", Name))
    End Function

    Private Shared Function Party(ByVal Name As String) As String
        ' This gives the customers row's id, which differs from the chart-of-accounts id that
        ' Account returns for the same name. Parties and their accounts are different rows.
        Return CStr(Scalar("select max(customer_id) from customers where customer_name=@p0", Name))
    End Function

    Private Shared Function Service(ByVal Name As String) As String
        ' Subscribables are found by name in the same way, the newest one winning.
        Return CStr(Scalar("select max(subscribable_id) from subscribables where subscribable_name=@p0", Name))
    End Function

    ' The id of the first of the fixture's rows that Where finds (an earlier run's: what that run left
    ' pointing at them, such as receipts and subscriptions, still finds them when they are made
    ' again), or else the id the program would give the next row (Db.NextId).
    Private Shared Function KeptId(ByVal Table As String, ByVal Column As String, ByVal Where As String) As Long
        ' Trace: coa ids run to 57. With no matching row the result is 58 (1 for an empty table).
        ' With an old "Assets"/"A" row at 40, 40 is returned and reused when the caller deletes
        ' and reinserts. Column, Table and Where are pasted into the SQL text, so they must be
        ' code constants.
        Return CLng(Scalar("select ifnull((select min(" & Column & ") from " & Table & " where " & Where & "), (select ifnull(max(" & Column & "),0)+1 from " & Table & "))"))
    End Function

    ' The number a screen would show for the next row of the voucher type (max + 1).
    Private Shared Function NextDisplay(ByVal Table As String, ByVal VoucherType As Integer) As Long
        ' display_id is compared as a number. As text, "9" sorts after "10"; cast, displays 9 and
        ' 10 give 11. Only rows of the given voucher type count, so each type numbers separately.
        Return CLng(Scalar("select ifnull(max(cast(display_id as unsigned)),0)+1 from " & Table & " where vouchertype_id=@p0", VoucherType))
    End Function

    ' A bill of the fixture (saletax_m) found by its remarks, and its number.
    Private Shared Function Bill(ByVal Remarks As String, Optional ByVal Column As String = "saletaxm_id") As String
        ' The caller names the column: the bill's id for pickers and settlements, or display_id
        ' for what a screen shows. Remarks are expected to be unique; the fixtures delete before
        ' inserting.
        Return CStr(Scalar("select " & Column & " from saletax_m where remarks=@p0", Remarks))
    End Function

    ' Alpha's receipt (MakeReceipt): the voucher, and its line of Alpha.
    Private Shared Function AlphaReceipt(Optional ByVal Column As String = "m.voucher_id") As String
        ' The join keeps only lines whose parent_voucherid2 is not 0. In MakeReceipt that is just
        ' the second line, Alpha's. So "d.voucher_id2" gives Alpha's line id, while "m.voucher_id"
        ' and "m.display_id" give the voucher's.
        Return CStr(Scalar("select max(" & Column & ") from vouchers_m m join vouchers_d d on d.voucher_id=m.voucher_id and d.parent_voucherid2<>0 where m.description='Alpha receipt'"))
    End Function

    Friend Shared Sub MakeAccounts()
        ' The id is taken before the delete, so a rerun puts Assets back at its old id. Whatever
        ' earlier runs left pointing at these accounts then finds them again.
        Dim Id As Long = KeptId("coa", "coa_id", "coa_name='Assets' and ref='A'")
        ' The row-value IN deletes exactly these five name and ref pairs. Other accounts that
        ' merely share a name are kept.
        Scalar("delete from coa where (coa_name, ref) in (('Assets','A'),('Cash in Hand','C1'),('City Bank','B1'),('Customer Alpha','R1'),('Customer Beta','R2'))")
        ' Assets is a non-postable head (head 0, ispostable 0), and the four others hang under it
        ' and are postable. With Id 58: 58 Assets, 59 Cash in Hand, 60 the bank, 61 Alpha, 62
        ' Beta. This Id + n layout is why the lookups go by name.
        Scalar("insert into coa (coa_id, coa_name, ref, head_coaid, ispostable, active, fiscalyear_id, companies_id) values " &
               "(@p0,'Assets','A',0,0,1,1,1),(@p0+1,'Cash in Hand','C1',@p0,1,1,1,1),(@p0+2,'City Bank','B1',@p0,1,1,1,1)," &
               "(@p0+3,'Customer Alpha','R1',@p0,1,1,1,1),(@p0+4,'Customer Beta','R2',@p0,1,1,1,1)", Id)
    End Sub

    ' A payment entered, found on the list and approved by ticking it.
    Public Shared Sub ApproveNewPayment()
        Dim F As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Screen(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3)()
        F.Tb_Add.PerformClick() : Pump()
        ' The line pays 300 from cash to Alpha with the narration "To approve", which the search
        ' below filters on.
        VoucherLine(F, Account("Cash in Hand"), Account("Customer Alpha"), "300", "To approve", "")
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_find.PerformClick() : Pump()
        F.Txt_Narration.Text = "To approve"
        Press(F.Cmd_ShowResults)
        ' Select All ticks every row the narration search found, so Approve acts on all of them.
        F.Tb_ActionSelectAll.PerformClick()
        F.Tb_ActionApproveSelected.PerformClick() : Pump()
    End Sub

    ' --- Frm_PaymentReceiptVoucher3 ---
    Public Shared Sub ReceiptVoucherScenario()
        Dim F As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Screen(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Receipts of the day"
        ' A line without an account is refused by the dialog.
        OnDialog(Of Global.DORNEMEX.Frm_PaymentReceiptVoucherAddEdit3)(
            Sub(D)
                ' The fill gives a book and an amount but no account. Save is then refused with
                ' "Select Account", and Cancel closes the dialog so the click that opened it
                ' returns.
                D.SlcMultiCombo_Books.MyId = Account("Cash in Hand")
                D.SlcMultiCombo_Books.MyText = "Cash in Hand"
                D.Txt_Amount.Text = "10"
                Press(D.Cmd_Save)
                Press(D.Cmd_Cancel)
            End Sub)
        F.Tb_AddJVd.PerformClick() : Pump()
        ' 1200 from Alpha into cash plus 800 from Beta into the bank: two lines, a total of 2000.
        VoucherLine(F, Account("Cash in Hand"), Account("Customer Alpha"), "1200", "Alpha pays bill 7", "")
        VoucherLine(F, Account("City Bank"), Account("Customer Beta"), "800", "Beta cheque", "556677")
        Console.WriteLine("LINES: " & F.Grd_JV.Rows.Count & " TOTAL: " & F.Txt_AmountTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
        ' Printed after the save, to show that the lines and the total survived it.
        Console.WriteLine("SAVED: " & F.Txt_VoucherId.Text & " LINES: " & F.Grd_JV.Rows.Count & " TOTAL: " & F.Txt_AmountTotal.Text)
        Hold()
        ' Edit the second line's amount and save again.
        F.Tb_Edit.PerformClick() : Pump()
        ' Making the second line's cell current is what picks Beta's line for EditJvd.
        F.Grd_JV.CurrentCell = F.Grd_JV.Rows(1).Cells("Account #")
        OnDialog(Of Global.DORNEMEX.Frm_PaymentReceiptVoucherAddEdit3)(
            Sub(D)
                ' Beta's 800 becomes 850, so the voucher totals 1200 + 850 = 2050.
                D.Txt_Amount.Text = "850"
                Press(D.Cmd_Save)
            End Sub)
        F.Tb_EditJvd.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("EDITED TOTAL: " & F.Txt_AmountTotal.Text)
        ' Settle Alpha's line against Alpha's sale invoice 95 (the invoices of both screens offered).
        F.Grd_JV.CurrentCell = F.Grd_JV.Rows(0).Cells("Account #")
        OnDialog(Of Global.DORNEMEX.Frm_PaymentReceiptVoucherAddEdit3Settlement)(
            Sub(D)
                ' The item texts of the against-voucher type list are printed. The Fact expects
                ' both sale invoice kinds to be offered.
                Console.WriteLine("AGAINST TYPES: " & String.Join(",", D.cmb_AgainstVoucher.Items.Cast(Of Object).Select(Function(I) D.cmb_AgainstVoucher.GetItemText(I))))
                ' The picker gets bill 95's id, and its text shows the bill's display number as a
                ' screen would.
                D.SlcMultiCombo_AgainstVoucher.MyId = Bill("Finance bill 95")
                D.SlcMultiCombo_AgainstVoucher.MyText = "Trans: " & Bill("Finance bill 95", "display_id")
                ' The whole of Alpha's 1200 line is settled against the bill.
                D.Txt_Amount.Text = "1200"
                Press(D.Cmd_Save)
            End Sub)
        F.Tb_AddSettlementd.PerformClick() : Pump()
        ' Find this voucher (by its id: other tests' receipts are listed too), tick all and approve.
        Dim Saved As String = F.Txt_VoucherId.Text
        F.Tb_find.PerformClick() : Pump()
        F.Txt_VoucherIdFrom.Text = Saved : F.Txt_VoucherIdTo.Text = Saved
        Press(F.Cmd_ShowResults)
        ' The Fact expects two result rows for this single voucher.
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        F.Tb_ActionSelectAll.PerformClick()
        F.Tb_ActionApproveSelected.PerformClick() : Pump()
        ' Print the voucher.
        F.Tb_Print.PerformClick() : Pump()
        ' The printed report is told apart by its class name: the Fact expects the amount-in-words
        ' report.
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
        ' The party ledger and balance of Alpha's line.
        F.Grd_JV.CurrentCell = F.Grd_JV.Rows(0).Cells("Account #")
        ' The ledger is shown for the account of the line made current just before, Alpha's.
        Press(F.Cmd_ShowPartyLedger)
        Console.WriteLine("LEDGER: " & F.Grd_PartyLedger.Rows.Count & " BALANCE: " & F.Lbl_PartyBalance.Text)
        Press(F.Cmd_PrintPartyLedger)
        Console.WriteLine("LEDGER PRINT: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
    End Sub

    ' A receipt without a description, saved and saved again after Edit.
    Public Shared Sub ReceiptWithoutDescription()
        Dim F As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Screen(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3)()
        F.Tb_Add.PerformClick() : Pump()
        VoucherLine(F, Account("Cash in Hand"), Account("Customer Alpha"), "300", "", "")
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Edit.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        ' Whether Add shows again after the second save is printed. The Fact expects True.
        Console.WriteLine("SAVED: " & F.Tb_Add.Visible)
    End Sub

    <Fact>
    Public Sub ReceiptVoucherIsSavedWithoutADescription()
        MakeAccounts()
        Dim Output As String = Run("login", "admin", "admin", "open", "Receipt Voucher", "call", "FinanceTests.ReceiptWithoutDescription", "quit")
        ' The newest receipt voucher (type 302) is taken as the one this run saved.
        Dim Id As Object = Scalar("select max(voucher_id) from vouchers_m where vouchertype_id=302")
        Dim Lines As Long = CLng(Scalar("select count(*) from vouchers_d where voucher_id=@p0", Id))
        ' The voucher is deleted before any assertion, so it goes even when one fails.
        Scalar("delete from vouchers_d where voucher_id=@p0", Id) : Scalar("delete from vouchers_m where voucher_id=@p0", Id)
        Assert.DoesNotContain("UNHANDLED", Output)
        Assert.Contains("SAVED: True", Output)
        ' One dialog line is stored as two rows, the cash book's and Alpha's.
        Assert.Equal(2L, Lines)
    End Sub

    <Fact>
    Public Sub ReceiptVoucherWithTwoLinesSavesEditsFindsApprovesAndPrints()
        MakeAccounts()
        ' The bill keeps its id across runs, so settlements left by earlier runs still point at
        ' it.
        Dim Sale As Long = KeptId("saletax_m", "saletaxm_id", "remarks='Finance bill 95'")
        Scalar("delete from saletax_m where remarks='Finance bill 95'")
        ' The bill is dated now and numbered after the last sale invoice, and its customer_id is
        ' the coa id of Customer Alpha.
        Scalar("insert into saletax_m (saletaxm_id, VoucherType_Id, display_id, customer_id, dated, fiscalyear_id, companies_id, remarks) values (@p0, 200, @p1, @p2, now(), 1, 1, 'Finance bill 95')", Sale, NextDisplay("saletax_m", 200), Account("Customer Alpha"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Receipt Voucher", "call", "FinanceTests.ReceiptVoucherScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Select Account", Output)
        Assert.Contains("AGAINST TYPES: Sale Invoice,Sale Invoice (gen 3)", Output)
        Assert.Contains("LINES: 2 TOTAL: 2,000.00", Output)
        Assert.Contains("EDITED TOTAL: 2,050.00", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Contains("PRINTED: Dsr_VoucherInWords", Output)
        ' At least one ledger row is required, and a balance that starts with a minus sign
        ' followed by a non-zero digit.
        Assert.Matches("LEDGER: [1-9]\d* BALANCE: -[1-9]", Output)
        Assert.Contains("LEDGER PRINT: Dsr_LedgerAccWOchqDate", Output)
        Dim Id As Object = Scalar("select max(voucher_id) from vouchers_m where vouchertype_id=302")
        Assert.Equal("Receipts of the day", CStr(Scalar("select description from vouchers_m where voucher_id=@p0", Id)))
        ' Two entered lines give four rows, one on the book's side and one on the party's side for
        ' each.
        Assert.Equal(4L, CLng(Scalar("select count(*) from vouchers_d where voucher_id=@p0", Id)))
        ' The sign depends on the side, so only the size is compared: the edited 850.
        Assert.Equal(850D, Math.Abs(CDec(Scalar("select amount from vouchers_d where voucher_id=@p0 and coa_id=@p1", Id, Account("Customer Beta")))))
        Assert.Equal("556677", CStr(Scalar("select chq_detail from vouchers_d where voucher_id=@p0 and coa_id=@p1", Id, Account("City Bank"))))
        ' The four rows sum to zero, so each line's two halves balance.
        Assert.Equal(0D, CDec(Scalar("select sum(amount) from vouchers_d where voucher_id=@p0", Id)))
        ' Approve from the list reached every row of the voucher.
        Assert.Equal(4L, CLng(Scalar("select count(*) from vouchers_d where voucher_id=@p0 and approved=1", Id)))
        ' The settlement is tied to this voucher's lines through voucher_id2 and to bill 95
        ' through type 200 and Against_mId.
        Assert.Equal(1200D, CDec(Scalar("select amount from vouchers_d_settlement where Against_VoucherTypeId=200 and Against_mId=@p1 and voucherd_id in (select voucher_id2 from vouchers_d where voucher_id=@p0)", Id, Sale)))
    End Sub
    ''' <summary>
    ''' A payment (type 301) is settled against Alpha's receipt line. The receipt must then refuse
    ''' deletion until the settlement is removed.
    ''' </summary>
    Public Shared Sub PaymentSettlementScenario()
        Dim F As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Screen(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3)()
        ' A voucher added and reverted (answering No to saving) leaves nothing behind.
        F.Tb_Add.PerformClick() : Pump()
        VoucherLine(F, Account("Cash in Hand"), Account("Customer Beta"), "75", "Not wanted", "")
        ' No is queued before Revert so that the question asked on reverting gets it. Nothing from
        ' this voucher is then saved.
        Answers.Enqueue(MsgBoxResult.No)
        F.Tb_Revert.PerformClick() : Pump()
        ' A payment to Alpha, settled against Alpha's receipt line.
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Refund to Alpha"
        VoucherLine(F, Account("Cash in Hand"), Account("Customer Alpha"), "500", "Refund", "")
        F.Tb_Save.PerformClick() : Pump()
        F.Grd_JV.CurrentCell = F.Grd_JV.Rows(0).Cells("Account #")
        OnDialog(Of Global.DORNEMEX.Frm_PaymentReceiptVoucherAddEdit3Settlement)(
            Sub(D)
                ' The settlement points at Alpha's line of the receipt (its voucher_id2), not at
                ' the receipt voucher itself.
                D.SlcMultiCombo_AgainstVoucher.MyId = AlphaReceipt("d.voucher_id2")
                D.SlcMultiCombo_AgainstVoucher.MyText = "Trans: " & AlphaReceipt("m.display_id")
                D.Txt_Amount.Text = "500"
                Press(D.Cmd_Save)
            End Sub)
        F.Tb_AddSettlementd.PerformClick() : Pump()
        ' One settlement row is expected under the payment.
        Console.WriteLine("SETTLEMENTS: " & F.Grd_Settlement.Rows.Count)
        ' Browse back to the receipt and try to delete it: the settlement refers to it.
        Global.DORNEMEX.Common.DefaultTransactionToOpen_Id = AlphaReceipt()
        ' DefaultTransactionToOpen_Id is set just before this call, so the receipt screen opens at
        ' Alpha's receipt.
        Global.DORNEMEX.Common.Open_Voucher(302) : Pump(1)
        ' The receipt screen is told apart from the payment screen F by its Tag, "302". First
        ' throws if it did not open.
        Dim R As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Global.DORNEMEX.My.MyProject.Forms.mdiMain.MdiChildren.OfType(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3).First(Function(X) X.Tag.ToString = "302")
        Console.WriteLine("BROWSED: " & R.Txt_Description.Text)
        ' This delete is the one expected to be refused, because the settlement still refers to
        ' the receipt.
        R.Tb_Delete.PerformClick() : Pump()
        ' Remove the settlement, then the payment itself.
        F.Grd_Settlement.CurrentCell = F.Grd_Settlement.Rows(0).Cells("Amount")
        ' The settlement is removed first. Only after that is the payment deleted.
        F.Tb_DeleteSettlementd.PerformClick() : Pump()
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    ' A receipt voucher of 500 from Alpha (its first line is the cash, its second Alpha's).
    Private Shared Sub MakeReceipt()
        ' Any receipt of a previous run is removed, lines before master, because the lines are
        ' found through the master's description.
        Scalar("delete from vouchers_d where voucher_id in (select voucher_id from vouchers_m where description='Alpha receipt'); delete from vouchers_m where description='Alpha receipt'")
        ' All three numbers are read before inserting, so the new rows take the next ids and the
        ' next receipt number.
        Dim M As Long = NextId("vouchers_m", "voucher_id"), D As Long = NextId("vouchers_d", "voucher_id2"), Display As Long = NextDisplay("vouchers_m", 302)
        Scalar("insert into vouchers_m (voucher_id, display_id, description, dated, fiscalyear_id, companies_id, vouchertype_id, vno_prefix, vno_suffix) values (@p0, @p1, 'Alpha receipt', now(), 1, 1, 302, 'RV', @p1)", M, Display)
        Scalar("insert into vouchers_d (voucher_id2, voucher_id, seq_id, parent_voucherid2, coa_id, currency_id, amount, rep_id, chq_dated) values (@p1, @p0, 0, 0, @p2, 390, 500, 391, now()), (@p1+1, @p0, 0, @p1, @p3, 390, -500, 391, now())", M, D, Account("Cash in Hand"), Account("Customer Alpha"))
    End Sub

    <Fact>
    Public Sub PaymentIsSettledAgainstAReceiptWhichThenCannotBeDeleted()
        MakeAccounts()
        MakeReceipt()
        ' The number of payments before the run. Both the reverted payment and the deleted one
        ' must leave it unchanged.
        Dim Before As Long = CLng(Scalar("select count(*) from vouchers_m where vouchertype_id=301"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Payment Voucher", "call", "FinanceTests.PaymentSettlementScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SETTLEMENTS: 1", Output)
        Assert.Contains("BROWSED: Alpha receipt", Output)
        ' Line ends are normalised, because the expected message spans two lines.
        Assert.Contains("MSG: Cannot delete." & vbLf & "Reason: Reference found in Settlement.", Output.Replace(vbCrLf, vbLf))
        Assert.Contains("MSG: Voucher deleted successfully", Output)
        Assert.Equal(Before, CLng(Scalar("select count(*) from vouchers_m where vouchertype_id=301")))
        ' No settlement remains against Alpha's line after the payment's settlement was deleted.
        Assert.Equal(0L, CLng(Scalar("select count(*) from vouchers_d_settlement where Against_mId=@p0", AlphaReceipt("d.voucher_id2"))))
        ' The receipt survived the refused delete.
        Assert.Equal(1L, CLng(Scalar("select count(*) from vouchers_m where description='Alpha receipt'")))
    End Sub
    ' The Setup tab turns projects on (Project_Visible 1, tenders stay on); then the tendered
    ' receipt's line is edited and saved again, unchanged.
    Public Shared Sub TenderedLineWithProjectsOn()
        Dim F As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Screen(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3)()
        F.Tab_Main.SelectedTab = F.Tab_Setup : Pump(0.2)
        ' The Project_Visible row is found by name in the Setup grid, and its value cell is made
        ' current for the double-click.
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "Project_Visible").Cells(1)
        ' "1" is queued before the double-click, as the value that turns projects on for the
        ' receipt screen.
        Invoice4Tests.AnswerInput("1")
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty})
        Pump(0.2)
        ' The screen is closed so that it opens again with projects on.
        F.Close() : Pump()
        ' The tendered receipt is chosen as the voucher to open.
        Global.DORNEMEX.Common.DefaultTransactionToOpen_Id = Scalar("select max(voucher_id) from vouchers_m where description='Tendered receipt'")
        Global.DORNEMEX.Common.Open_Voucher(302) : Pump(1)
        ' The receipt screen opened by type 302 is found among the main window's children by its
        ' Tag.
        F = Global.DORNEMEX.My.MyProject.Forms.mdiMain.MdiChildren.OfType(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3).First(Function(X) X.Tag.ToString = "302")
        F.Tb_Edit.PerformClick() : Pump()
        F.Grd_JV.CurrentCell = F.Grd_JV.Rows(0).Cells("Account #")
        ' Save is pressed without changing anything. The tender must come through an unchanged
        ' save intact.
        OnDialog(Of Global.DORNEMEX.Frm_PaymentReceiptVoucherAddEdit3)(Sub(D) Press(D.Cmd_Save))
        F.Tb_EditJvd.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub TenderedLineKeepsItsTenderWhenProjectsAreOn()
        MakeAccounts()
        Scalar("delete from tenders where tender_no='T-PRV'")
        Dim Tender As Long = NextId("tenders", "tender_id")
        ' The tender is numbered after the last one of its voucher type, and its tender_no
        ' identifies it for the next run's delete.
        Scalar("insert into tenders (tender_id, vouchertype_id, display_id, fiscalyear_id, company_id, dated, tender_no, ref) values (@p0, 506, @p1, 1, 1, now(), 'T-PRV', 'F-T-PRV')", Tender, NextDisplay("tenders", 506))
        Scalar("delete from vouchers_d where voucher_id in (select voucher_id from vouchers_m where description='Tendered receipt'); delete from vouchers_m where description='Tendered receipt'")
        Dim M As Long = NextId("vouchers_m", "voucher_id"), D As Long = NextId("vouchers_d", "voucher_id2"), Display As Long = NextDisplay("vouchers_m", 302)
        Scalar("insert into vouchers_m (voucher_id, display_id, description, dated, fiscalyear_id, companies_id, vouchertype_id, vno_prefix, vno_suffix) values (@p0, @p1, 'Tendered receipt', now(), 1, 1, 302, 'RV', @p1)", M, Display)
        ' Both halves of the 400 receipt carry the tender. The cash line, with parent 0, is the
        ' one the Fact reads back.
        Scalar("insert into vouchers_d (voucher_id2, voucher_id, seq_id, parent_voucherid2, coa_id, currency_id, amount, rep_id, tender_id, chq_dated) values (@p1, @p0, 0, 0, @p2, 390, 400, 391, @p4, now()), (@p1+1, @p0, 0, @p1, @p3, 390, -400, 391, @p4, now())", M, D, Account("Cash in Hand"), Account("Customer Alpha"), Tender)
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Receipt Voucher", "call", "FinanceTests.TenderedLineWithProjectsOn", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' The setting did change, so the save ran with projects on.
            Assert.Equal(1, CInt(Scalar("select Project_Visible from vouchertype_transacc where vouchertype_id=302")))
            ' The tender is still on the parent line after the edit.
            Assert.Equal(Tender, CLng(Scalar("select tender_id from vouchers_d where voucher_id=@p0 and parent_voucherid2=0", M)))
        Finally
            ' Projects are turned off again for type 302, and the receipt and the tender are
            ' removed, whether or not the test passed.
            Scalar("update vouchertype_transacc set Project_Visible=0 where vouchertype_id=302")
            Scalar("delete from vouchers_d where voucher_id=@p0; delete from vouchers_m where voucher_id=@p0; delete from tenders where tender_id=@p1", M, Tender)
        End Try
    End Sub
    ' --- Frm_PaymentReceiptVoucher3 list ---
    Public Shared Sub VoucherListScenario()
        Dim F As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Screen(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3)()
        F.Tb_find.PerformClick() : Pump()
        ' The narration "Listed" is shared by both fixture vouchers, so the search returns just
        ' those two.
        F.Txt_Narration.Text = "Listed"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Pressed with nothing ticked, this gives "Nothing selected", which the Fact expects.
        F.Tb_ActionUnApproveSelected.PerformClick() : Pump()
        F.Tb_ActionSelectAll.PerformClick()
        ' With everything ticked, the vouchers are un-approved. The Fact finds approved = 0 on the
        ' remaining one.
        F.Tb_ActionUnApproveSelected.PerformClick() : Pump()
        F.Tb_ActionChangeAccount.PerformClick() : Pump()
        ' The account change picks Customer Beta by its coa id.
        F.SlcMultiCombo_ChangeAccount.MyId = Account("Customer Beta")
        F.SlcMultiCombo_ChangeAccount.MyText = "Customer Beta"
        F.Tb_ChangeAccountOK.PerformClick() : Pump()
        F.Tb_ActionChangeRep.PerformClick() : Pump()
        ' The rep is picked by the id of the fixture's "Field rep" type.
        F.SlcMultiCombo_ChangeRep.MyId = CStr(Scalar("select max(customertype_id) from customer_type where customertype_name='Field rep'"))
        F.SlcMultiCombo_ChangeRep.MyText = "Field rep"
        F.Tb_ChangeRepOK.PerformClick() : Pump()
        F.Tb_ActionChangeTag.PerformClick() : Pump()
        ' The tag is picked by the id of the "Eid sale" type, which is Rep + 1 in the Fact.
        Global.DORNEMEX.Common.ShowComboText(F.Cmb_ChangeTag, CLng(Scalar("select max(customertype_id) from customer_type where customertype_name='Eid sale'")))
        F.Tb_ChangeTagOK.PerformClick() : Pump()
        F.Tb_ActionPrintSelected.PerformClick() : Pump()
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
        F.Tb_ActionSelectNone.PerformClick()
        ' After Select None, only the second result row is ticked. The delete then removes just
        ' that voucher.
        F.Grd_Results.Rows(1).Cells("Selected").Value = True
        F.Tb_ActionDeleteSelected.PerformClick() : Pump()
        Console.WriteLine("LEFT: " & F.Grd_Results.Rows.Count)
    End Sub

    <Fact>
    Public Sub VoucherListActsOnTheTickedVouchers()
        MakeAccounts()
        ' Rep types of earlier runs are removed before new ones are numbered.
        Scalar("delete from customer_type where customertype_name in ('Field rep', 'Eid sale') and VoucherType_Id in (391, 392)")
        Dim Rep As Long = NextId("customer_type", "customertype_id")
        ' The two types take Rep and Rep + 1, each numbered within its own voucher type.
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name, fiscalyear_id, company_id, ispostable) values (@p0, 391, @p1, 'FLD', 'Field rep', 1, 1, 1), (@p0+1, 392, @p2, 'EID', 'Eid sale', 1, 1, 1)", Rep, NextDisplay("customer_type", 391), NextDisplay("customer_type", 392))
        Scalar("delete from vouchers_d where voucher_id in (select voucher_id from vouchers_m where description in ('L1', 'L2') and vouchertype_id=302); delete from vouchers_m where description in ('L1', 'L2') and vouchertype_id=302")
        Dim M As Long = NextId("vouchers_m", "voucher_id"), D As Long = NextId("vouchers_d", "voucher_id2"), Display As Long = NextDisplay("vouchers_m", 302)
        ' L1 takes id M and L2 takes M + 1, with consecutive display numbers.
        Scalar("insert into vouchers_m (voucher_id, display_id, description, dated, fiscalyear_id, companies_id, vouchertype_id, vno_prefix, vno_suffix) values (@p0, @p1, 'L1', now(), 1, 1, 302, 'RV', @p1), (@p0+1, @p1+1, 'L2', now(), 1, 1, 302, 'RV', @p1+1)", M, Display)
        ' L1 has a 100 line and L2 a 200 line, each split into a cash half and a party half. All
        ' four are approved, so un-approving has an effect to show.
        Scalar("insert into vouchers_d (voucher_id2, voucher_id, seq_id, parent_voucherid2, coa_id, currency_id, amount, rep_id, narration, approved, chq_dated) values " &
               "(@p1, @p0, 0, 0, @p2, 390, 100, 391, 'Listed', 1, now()), (@p1+1, @p0, 0, @p1, @p3, 390, -100, 391, 'Listed', 1, now()), (@p1+2, @p0+1, 0, 0, @p2, 390, 200, 391, 'Listed', 1, now()), (@p1+3, @p0+1, 0, @p1+2, @p3, 390, -200, 391, 'Listed', 1, now())", M, D, Account("Cash in Hand"), Account("Customer Alpha"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Receipt Voucher", "call", "FinanceTests.VoucherListScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Contains("MSG: Nothing selected", Output)
        Assert.Contains("PRINTED: Dsr_VoucherRegAccPaymentReceipt_Outlined_PrintResults", Output)
        Assert.Contains("LEFT: 1", Output)
        ' The voucher deleted from the list is L2: it has no lines left.
        Assert.Equal(0L, CLng(Scalar("select count(*) from vouchers_d where voucher_id=@p0", M + 1)))
        ' Both of L1's lines were un-approved and given the new rep and tag.
        Assert.Equal(2L, CLng(Scalar("select count(*) from vouchers_d where voucher_id=@p0 and approved=0 and rep_id=@p1 and tag_id=@p2", M, Rep, Rep + 1)))
        ' D + 1 is L1's party line, whose account was changed to Beta.
        Assert.Equal(CLng(Account("Customer Beta")), CLng(Scalar("select coa_id from vouchers_d where voucher_id2=@p0", D + 1)))
        ' The rep types are deleted only when every assertion has passed.
        Scalar("delete from customer_type where customertype_id in (@p0, @p1)", Rep, Rep + 1)
    End Sub
    ' Types a value into a cell of the journal grid, as a user does.
    Private Shared Sub Cell(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String, ByVal Text As String)
        ' Unlike TypeInCell, this goes through the grid's own editing control. A cell that cannot
        ' be edited leaves EditingControl empty, and the next line then throws.
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        ' True selects the cell's current text, so the new text replaces it.
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Text
        ' EndEdit commits the typed text into the cell.
        Grid.EndEdit()
        Pump(0.1)
    End Sub

    ' --- Frm_JV ---
    Public Shared Sub JournalScenario()
        Dim F As Global.DORNEMEX.Frm_JV = Screen(Of Global.DORNEMEX.Frm_JV)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Month-end adjustments"
        ' The new line is typed into straight away; Cell pumps after each value.
        F.Tb_AddJVd.PerformClick()
        ' The account is entered as its coa id.
        Cell(F.Grd_JV, 0, "Account #", Account("Cash in Hand"))
        Cell(F.Grd_JV, 0, "Debit", "1000")
        Cell(F.Grd_JV, 0, "Narration", "Cash found")
        F.Tb_AddJVd.PerformClick()
        Cell(F.Grd_JV, 1, "Account #", Account("Customer Alpha"))
        ' At this point debits are 1000 and credits 600, so the save below is refused.
        Cell(F.Grd_JV, 1, "Credit", "600")
        ' Not balanced yet: the save is refused.
        F.Tb_Save.PerformClick() : Pump()
        ' The footer text is printed, so the Fact can check that it shows the refusal too.
        Console.WriteLine("FOOTER: " & F.Lbl_StatusFooter.Text)
        F.Tb_AddJVd.PerformClick()
        Cell(F.Grd_JV, 2, "Account #", Account("Customer Beta"))
        ' 600 + 400 = 1000 of credits against 1000 of debits, so this save goes through.
        Cell(F.Grd_JV, 2, "Credit", "400")
        F.Tb_Save.PerformClick() : Pump()
        ' The Fact expects three lines with debits of 1,000.00 and credits of 1,000.00.
        Console.WriteLine("SAVED: " & F.Txt_VoucherId.Text & " LINES: " & F.Grd_JV.Rows.Count & " DR: " & F.Txt_DebitTotal.Text & " CR: " & F.Txt_CreditTotal.Text)
        Hold()
        ' Edit: move 100 from Beta to Alpha, drop nothing; save.
        F.Tb_Edit.PerformClick() : Pump()
        ' Alpha goes from 600 to 700 and Beta from 400 to 300, so the totals stay at 1000 each.
        Cell(F.Grd_JV, 1, "Credit", "700")
        Cell(F.Grd_JV, 2, "Credit", "300")
        F.Tb_Save.PerformClick() : Pump()
        ' A second voucher, reverted instead of saved.
        F.Tb_Add.PerformClick() : Pump()
        F.Tb_AddJVd.PerformClick()
        Cell(F.Grd_JV, 0, "Account #", Account("City Bank"))
        ' No is queued before Revert, so the unsaved second voucher is dropped and the saved one
        ' is shown again.
        Answers.Enqueue(MsgBoxResult.No)
        F.Tb_Revert.PerformClick() : Pump()
        ' Printed to show that Revert came back to the saved voucher.
        Console.WriteLine("REVERTED TO: " & F.Txt_Description.Text)
        F.Move_First.PerformClick() : Pump()
        F.Tb_find.PerformClick() : Pump()
        ' Nothing is typed into the search, so every journal voucher may be listed.
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
        ' A second, balanced voucher is saved and then deleted.
        F.Tab_Main.SelectedTab = F.Tab_Entry
        ' A second, balanced voucher is added, saved and then deleted.
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "To be deleted"
        F.Tb_AddJVd.PerformClick()
        Cell(F.Grd_JV, 0, "Account #", Account("City Bank"))
        Cell(F.Grd_JV, 0, "Debit", "50")
        F.Tb_AddJVd.PerformClick()
        Cell(F.Grd_JV, 1, "Account #", Account("Cash in Hand"))
        ' 50 on each side, so it is balanced and saves.
        Cell(F.Grd_JV, 1, "Credit", "50")
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SECOND: " & F.Txt_Description.Text)
        ' The delete acts on the voucher just saved, the one shown.
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub JournalIsRefusedUntilBalancedThenSavedEditedFoundAndPrinted()
        MakeAccounts()
        Dim Output As String = Run("login", "admin", "admin", "open", "Journal Voucher", "call", "FinanceTests.JournalScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Voucher not balanced", Output)
        Assert.Contains("FOOTER: Voucher not balanced", Output)
        Assert.Contains("LINES: 3 DR: 1,000.00 CR: 1,000.00", Output)
        Assert.Contains("REVERTED TO: Month-end adjustments", Output)
        Assert.Contains("PRINTED: Dsr_VoucherDrCr", Output)
        Assert.Contains("SECOND: To be deleted", Output)
        Assert.Contains("MSG: Voucher deleted successfully", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from vouchers_m where description='To be deleted'")))
        ' The newest journal voucher (type 304) is taken as the edited one.
        Dim Id As Object = Scalar("select max(voucher_id) from vouchers_m where vouchertype_id=304")
        ' Exactly one voucher has this description, because the reverted Add saved nothing.
        Assert.Equal(1L, CLng(Scalar("select count(*) from vouchers_m where vouchertype_id=304 and description='Month-end adjustments'")))
        Assert.Equal(3L, CLng(Scalar("select count(*) from vouchers_d where voucher_id=@p0", Id)))
        Assert.Equal(0D, CDec(Scalar("select sum(amount) from vouchers_d where voucher_id=@p0", Id)))
        ' Credits are stored as negative amounts: Alpha's edited 700 is −700.
        Assert.Equal(-700D, CDec(Scalar("select amount from vouchers_d where voucher_id=@p0 and coa_id=@p1", Id, Account("Customer Alpha"))))
    End Sub
    ''' <summary>
    ''' The parties need the accounts, so MakeAccounts runs first and every caller gets both.
    ''' </summary>
    Private Shared Sub MakeParties()
        MakeAccounts()
        ' The customers keep their ids across runs, so receipts and subscriptions left by earlier
        ' runs still find them.
        Dim Id As Long = KeptId("customers", "customer_id", "customer_name='Customer Alpha' and vouchertype_id=394")
        ' Gamma is deleted here too. The ledger test that needs it inserts it again afterwards.
        Scalar("delete from customers where customer_name in ('Customer Alpha', 'Customer Beta', 'Customer Gamma') and vouchertype_id=394")
        ' Alpha and Beta take consecutive ids and display numbers, and each points at its coa
        ' account of the same name.
        Scalar("insert into customers (customer_id, display_id, vouchertype_id, customertype_id, customer_name, customer_coaid, customer_cellno, letterhead_id, active, fiscalyear_id, companies_id, zone_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values " &
               "(@p0, @p1, 394, 396, 'Customer Alpha', @p2, '03001234567', 1, 1, 1, 1, 14001, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1), (@p0+1, @p1+1, 394, 396, 'Customer Beta', @p3, '03007654321', 1, 1, 1, 1, 14001, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)",
               Id, NextDisplay("customers", 394), Account("Customer Alpha"), Account("Customer Beta"))
    End Sub

    ' Enters one cheque through the cheque dialog.
    Private Shared Sub ChequeLine(ByVal F As Global.DORNEMEX.Frm_ChequeReceiptIssue, ByVal Amount As String, ByVal Cheque As String)
        OnDialog(Of Global.DORNEMEX.Frm_ChequeReceiptIssueAddEdit)(
            Sub(D)
                D.Txt_Amount.Text = Amount
                D.Txt_ChqDetail.Text = Cheque
                ' The cheque is dated ten days ahead, so it counts as post-dated.
                D.Dt_Cheque.Value = Today.AddDays(10)
                Press(D.Cmd_Save)
            End Sub)
        ' The click opens the cheque dialog that the fill above completes.
        F.Tb_AddD.PerformClick()
        Pump()
    End Sub

    ' --- Frm_ChequeReceiptIssue ---
    Public Shared Sub ChequeReceiptScenario()
        Dim F As Global.DORNEMEX.Frm_ChequeReceiptIssue = Screen(Of Global.DORNEMEX.Frm_ChequeReceiptIssue)()
        F.Tb_Add.PerformClick() : Pump()
        ' The party is set by its customers id, from Party and not from Account.
        F.SlcMultiCombo_Customer.MyId = Party("Customer Alpha")
        F.SlcMultiCombo_Customer.MyText = "Customer Alpha"
        ' A cheque without an amount is refused by the dialog.
        OnDialog(Of Global.DORNEMEX.Frm_ChequeReceiptIssueAddEdit)(Sub(D)
                                                                        ' Save with no amount is refused with "Enter
                                                                        ' Amount", and Cancel closes the dialog.
                                                                        Press(D.Cmd_Save)
                                                                        Press(D.Cmd_Cancel)
                                                                    End Sub)
        F.Tb_AddD.PerformClick() : Pump()
        ChequeLine(F, "2500", "CHQ-1001")
        ' 2500 + 1500 = 4000 over two cheques.
        ChequeLine(F, "1500", "CHQ-1002")
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: " & F.Txt_Id.Text & " CHEQUES: " & F.Grd_SaleReceipt.Rows.Count & " TOTAL: " & F.Txt_TotalAmount.Text)
        Hold()
        ' Edit: change the second cheque's amount.
        F.Tb_Edit.PerformClick() : Pump()
        ' The second row's cell is made current, so EditD edits that cheque.
        F.Grd_SaleReceipt.CurrentCell = F.Grd_SaleReceipt.Rows(1).Cells(1)
        OnDialog(Of Global.DORNEMEX.Frm_ChequeReceiptIssueAddEdit)(Sub(D)
                                                                        ' The second cheque becomes 1750.
                                                                        D.Txt_Amount.Text = "1750"
                                                                        Press(D.Cmd_Save)
                                                                    End Sub)
        F.Tb_EditD.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
        ' Find the cheques, deposit both in the bank, then revert the first to not cleared.
        F.Dt_FromChq.Checked = False
        ' Both cheque-date limits are off, so the two cheques are listed whatever their dates.
        F.Dt_ToChq.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        F.Tb_ActionSelectAll.PerformClick()
        ' Both ticked cheques are deposited into the bank account picked below.
        F.Tb_ActionBankDepositEncash.PerformClick() : Pump()
        F.SlcMultiCombo_ForwardToAnotherAccount.MyId = Account("City Bank")
        F.SlcMultiCombo_ForwardToAnotherAccount.MyText = "City Bank"
        F.Tb_ForwardOK.PerformClick() : Pump()
        Press(F.Cmd_ShowResults)
        ' The first cheque is ticked again after the list is refreshed, and reverted.
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        F.Tb_ActionRevertToNotCleared.PerformClick() : Pump()
        ' The first is then cleared and voided; the second issued to Beta.
        F.TbActionCleared.PerformClick() : Pump()
        ' Clearing and then voiding act on the first cheque, which is still ticked.
        F.TbActionVoidCancelled.PerformClick() : Pump()
        Press(F.Cmd_ShowResults)
        ' Only the second cheque is ticked in the refreshed list, to be issued to Beta.
        F.Grd_Results.Rows(1).Cells("Selected").Value = True
        F.Tb_ActionIssueToAnotherAccount.PerformClick() : Pump()
        F.SlcMultiCombo_ForwardToAnotherAccount.MyId = Account("Customer Beta")
        F.SlcMultiCombo_ForwardToAnotherAccount.MyText = "Customer Beta"
        F.Tb_ForwardOK.PerformClick() : Pump()
        ' Each cheque is printed as status / clearing account / size of amount, ordered by line
        ' id.
        Console.WriteLine("STATES: " & Scalar("select group_concat(concat(ClearingStatus_Id, '/', Clearing_CoaId, '/', abs(Chq_Amount)) order by ChequeReceiveIssueD_id) from chequereceiveissue_d where ChequeReceiveIssueM_id=@p0", F.Txt_Id.Text))
        ' The whole receipt is deleted, which the Fact proves through the cheque numbers.
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub ChequeReceiptWithTwoChequesIsSavedAndCleared()
        MakeParties()
        Dim Output As String = Run("login", "admin", "admin", "open", "Cheque Receipts", "call", "FinanceTests.ChequeReceiptScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Enter Amount", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Contains("MSG: Transaction(s) deposited / encashed", Output)
        Assert.Contains("MSG: Transaction(s) set to [Cleared] status", Output)
        Assert.Contains("PRINTED: Dsr_SaleReceipt", Output)
        ' The first cheque ends as Void / Cancelled (3934) with no clearing account. The second is
        ' Issued to Another Account (3932) to Beta at its edited 1750.
        Assert.Contains("STATES: 3934/0/2500.0000,3932/" & Account("Customer Beta") & "/1750.0000", Output)
        Assert.Contains("MSG: Item deleted successfully", Output)
        ' Looking up by cheque number shows the delete removed both lines.
        Assert.Equal(0L, CLng(Scalar("select count(*) from chequereceiveissue_d where Chq_Detail in ('CHQ-1001', 'CHQ-1002')")))
    End Sub
    ' --- Frm_Schedule_PaymentReceipt ---
    Public Shared Sub ScheduleScenario()
        Dim F As Global.DORNEMEX.Frm_Schedule_PaymentReceipt = Screen(Of Global.DORNEMEX.Frm_Schedule_PaymentReceipt)()
        F.Tb_Add.PerformClick() : Pump()
        F.SlcMultiCombo_Party.MyId = Party("Customer Alpha")
        F.SlcMultiCombo_Party.MyText = "Customer Alpha"
        ' The entry's voucher type is set to receipt vouchers (302), so Alpha's receipt line can
        ' be picked as the entry.
        Global.DORNEMEX.Common.ShowComboText(F.Cmb_VoucherType, 302)
        F.SlcMultiCombo_Voucher.MyId = AlphaReceipt("d.voucher_id2")
        F.SlcMultiCombo_Voucher.MyText = "Alpha receipt"
        ' The entry total is typed as formatted text, 3000, which the instalments must add up to.
        F.Txt_EntryAmountTotal.Text = "3,000.00"
        ' One instalment of 1000: the schedule does not add up and the save is refused.
        OnDialog(Of Global.DORNEMEX.Frm_Schedule_PaymentRecceipt_AddEdit)(
            Sub(D)
                D.Txt_Description.Text = "Advance"
                D.Txt_Amount.Text = "1000"
                ' One instalment of 1000 against a 3000 entry leaves a difference of 2000, so the
                ' save below is refused.
                Press(D.Cmd_Save)
            End Sub)
        F.Tb_AddJVd.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        ' The remaining 2000 in two monthly instalments.
        OnDialog(Of Global.DORNEMEX.Frm_Schedule_PaymentRecceiptMultiple_AddEdit)(
            Sub(D)
                D.Txt_Description.Text = "Balance"
                D.Txt_Instalments.Text = "2"
                ' Only the number of instalments is given. With the Fact expecting three rows and
                ' a difference of 0.00, these two must cover the remaining 2000.
                Press(D.Cmd_Save)
            End Sub)
        F.Tb_AddJvMultipleD.PerformClick() : Pump()
        ' The schedule should now have 1000 plus two instalments and a difference of 0.00.
        Console.WriteLine("INSTALMENTS: " & F.Grd_Schedule.Rows.Count & " DIFF: " & F.Txt_Difference.Text)
        F.Tb_Save.PerformClick() : Pump()
        Hold()
        ' Refresh, then Move Last shows the saved schedule.
        F.Tb_Refresh.PerformClick() : F.Move_Last.PerformClick() : Pump()
        ' The party shown after Move Last should be Alpha's, from the saved schedule.
        Console.WriteLine("LAST: " & F.SlcMultiCombo_Party.MyText)
        F.Tb_find.PerformClick() : Pump()
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' The saved schedule ticked in the list: its instalments count in the selected totals.
        Dim Saved As Integer = F.Grd_Results.Rows.Cast(Of DataGridViewRow).OrderBy(Function(R) CLng(R.Cells("SchTransM_Id").Value)).Last.Index
        ' The tick must count its 3000 of instalments among the selected debits and none among the
        ' credits.
        Console.WriteLine("TICKED: " & TradeSchemeTests.ClickTick(F.Grd_Results, Saved) & " " & F.Tb_StatusSelectedDebits.Text & " " & F.Tb_StatusSelectedCredits.Text)
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
    End Sub

    <Fact>
    Public Sub ScheduleSplitsAnEntryIntoInstalmentsThatMustAddUp()
        MakeParties()
        MakeReceipt()
        ' Exactly one schedule master is expected from the run, because the refused save wrote
        ' none.
        Dim Before As Long = CLng(Scalar("select count(*) from scheduled_trans_m"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Payment Schedules", "call", "FinanceTests.ScheduleScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Difference Found", Output)
        Assert.Contains("INSTALMENTS: 3 DIFF: 0.00", Output)
        Assert.Contains("LAST: Customer Alpha", Output)
        Assert.Equal(Before + 1, CLng(Scalar("select count(*) from scheduled_trans_m")))
        Dim Id As Object = Scalar("select max(SchTransM_Id) from scheduled_trans_m")
        Assert.Equal(3L, CLng(Scalar("select count(*) from scheduled_trans_d where SchTransM_Id=@p0", Id)))
        ' 1000 + 2000 = 3000 over the three stored instalments.
        Assert.Equal(3000D, CDec(Scalar("select sum(Amount) from scheduled_trans_d where SchTransM_Id=@p0", Id)))
        ' The expected totals are built with the program's own currency formatting, so they match
        ' what the status bar shows.
        Assert.Contains("TICKED: True " & Global.DORNEMEX.Common.MyConvertToCurrency(3000D) & " " & Global.DORNEMEX.Common.MyConvertToCurrency(0D), Output)
        Assert.Contains("PRINTED: Dsr_VoucherDrCr", Output)
    End Sub

    ' --- A customer ("Customers (invoices)"), a supplier ("Suppliers") and an
    ' item ("Items (invoices)") made in their screens, bought and sold through the invoices. ---
    Private Shared Sub NewParty(ByVal Name As String)
        Screen(Of Global.DORNEMEX.Frm_Customers3)()
        ' The form is found again as the last visible Frm_Customers3 among the main window's
        ' children. When the customer and supplier lists are both open, the newest one is used.
        Dim C As Global.DORNEMEX.Frm_Customers3 = App.mdiMain.MdiChildren.OfType(Of Global.DORNEMEX.Frm_Customers3).Last(Function(F) F.Visible)
        C.Tb_Add.PerformClick() : Pump()
        C.Txt_CustomerName.Text = Name
        C.Tb_Save.PerformClick() : Pump()
    End Sub

    Public Shared Sub NewCustomer()
        NewParty("Ledger Customer")
    End Sub

    Public Shared Sub NewSupplier()
        NewParty("Ledger Supplier")
    End Sub

    Public Shared Sub NewItem()
        Dim I As Global.DORNEMEX.Frm_Items3 = Screen(Of Global.DORNEMEX.Frm_Items3)()
        ' No tree node is selected when Add is pressed.
        I.Tvw_COA.SelectedNode = Nothing : I.Tb_Add.PerformClick() : Pump()
        ' One unit, "Each", with retail and discount prices of 100.
        I.Txt_Name.Text = "Ledger Item" : I.Txt_UoM1.Text = "Each" : I.Txt_RetailPrice1.Text = "100" : I.Txt_DiscPrice1.Text = "100"
        ' The item's account is picked by name from its picker.
        Invoice4Tests.PickFrom(I.SlcMultiCombo_Coa, "Stock in Trade")
        I.Tb_Save.PerformClick() : Pump()
    End Sub

    ' One invoice of the open invoice screen: Qty of the item at Rate, for Party.
    Private Shared Sub NewInvoice(ByVal Party As String, ByVal Qty As String, ByVal Rate As String)
        Dim F As Global.DORNEMEX.Frm_SaleTaxInvoice4 = Screen(Of Global.DORNEMEX.Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Customer, Party)
        ' Registered before AddD opens the modal line dialog; the dialog is filled once it is
        ' visible.
        WhenReady(Function() Application.OpenForms.OfType(Of Global.DORNEMEX.Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Global.DORNEMEX.Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Global.DORNEMEX.Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                      Invoice4Tests.PickFrom(D.SlcMultiCombo_Item, "Ledger Item")
                      ' Leaving each box after typing lets the dialog take the value before Save.
                      D.Txt_Qty.Text = Qty : Invoice4Tests.Leave(D.Txt_Qty)
                      D.Txt_Rate.Text = Rate : Invoice4Tests.Leave(D.Txt_Rate)
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Tb_AddD.PerformClick() : Pump(0.3)
        F.Tb_Save.PerformClick() : Pump()
        ' The invoice screen is disposed once saved. The purchase and sale screens share this
        ' class, so the next lookup then finds only the one just opened.
        F.Dispose()
    End Sub

    Public Shared Sub NewPurchase()
        ' 10 at 60: the item's only purchase, so its average cost is 60.
        NewInvoice("Ledger Supplier", "10", "60")
    End Sub

    Public Shared Sub NewSale()
        ' 4 at 100 = 400, the sale that the schedule splits into instalments.
        NewInvoice("Ledger Customer", "4", "100")
    End Sub

    ' Removes what the invoices' tests above made.
    Friend Shared Sub RemoveLedgerData()
        ' Order matters. The costing log and stocks go first. Invoice masters and financials are
        ' found through saletax_d lines, so they are deleted before those lines. The parties'
        ' accounts are found through the customers, so they are deleted before the customers.
        Scalar("delete from log_updatecosting where item_id in (select item_id from items where item_name='Ledger Item'); delete from stocks where item_id in (select item_id from items where item_name='Ledger Item'); " &
               "delete from scheduled_trans_d where SchTransM_Id in (select SchTransM_Id from scheduled_trans_m where Party_Id in (select customer_id from customers where customer_name='Ledger Customer')); " &
               "delete from scheduled_trans_m where Party_Id in (select customer_id from customers where customer_name='Ledger Customer'); " &
               "delete from financials where m_id in (select saletaxm_id from saletax_d where item_id in (select item_id from items where item_name='Ledger Item')); " &
               "delete from saletax_m where saletaxm_id in (select saletaxm_id from saletax_d where item_id in (select item_id from items where item_name='Ledger Item')); " &
               "delete from saletax_d where item_id in (select item_id from items where item_name='Ledger Item'); delete from items_opening where item_id in (select item_id from items where item_name='Ledger Item'); delete from items_unit where item_id in (select item_id from items where item_name='Ledger Item'); " &
               "delete from items where item_name='Ledger Item'; delete from coa where coa_id in (select customer_coaid from customers where customer_name like 'Ledger %'); delete from customers where customer_name like 'Ledger %'")
    End Sub

    ' The customer's sale invoice, offered by the schedule for the customer, split in three.
    Public Shared Sub ScheduleInvoiceScenario()
        Dim F As Global.DORNEMEX.Frm_Schedule_PaymentReceipt = Screen(Of Global.DORNEMEX.Frm_Schedule_PaymentReceipt)()
        F.Tb_Add.PerformClick() : Pump()
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Party, "Ledger Customer")
        ' Type 200 makes the screen offer the customer's sale invoices as the entry.
        Global.DORNEMEX.Common.ShowComboText(F.Cmb_VoucherType, 200)
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Voucher, "")
        OnDialog(Of Global.DORNEMEX.Frm_Schedule_PaymentRecceiptMultiple_AddEdit)(Sub(D)
                                                                                       ' The whole entry total is spread over three
                                                                                       ' instalments.
                                                                                       D.Txt_Amount.Text = F.Txt_EntryAmountTotal.Text
                                                                                       D.Txt_Instalments.Text = "3"
                                                                                       Press(D.Cmd_Save)
                                                                                       ' If Save is refused, Cancel closes the still-open
                                                                                       ' modal dialog, so the click that opened it can
                                                                                       ' return.
                                                                                       If D.Visible Then Press(D.Cmd_Cancel)
                                                                                   End Sub)
        F.Tb_AddJvMultipleD.PerformClick() : Pump()
        ' Type text, picked invoice id and entry total are printed for the Fact.
        Console.WriteLine("ENTRY: " & F.Cmb_VoucherType.Text & " " & F.SlcMultiCombo_Voucher.MyId & " " & F.Txt_EntryAmountTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
        Hold()
    End Sub

    <Fact>
    Public Sub ScheduleSplitsTheSaleInvoiceOfACustomerMadeInItsScreen()
        RemoveLedgerData()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers (invoices)", "call", "FinanceTests.NewCustomer", "open", "Items (invoices)", "call", "FinanceTests.NewItem",
                                       "open", "Sale Invoice", "call", "FinanceTests.NewSale", "open", "Payment Schedules", "call", "FinanceTests.ScheduleInvoiceScenario", "quit")
            ' The sale invoice made in this run is the newest one holding the item.
            Dim Sale As Object = Scalar("select max(saletaxm_id) from saletax_d where item_id=(select item_id from items where item_name='Ledger Item')")
            Assert.DoesNotContain("ERROR:", Output)
            ' The entry shows the sale invoice's 400 (4 at 100).
            Assert.Contains("ENTRY: Sale Invoice " & Sale & " 400.00", Output)
            ' 400 / 3 gives 133.33 twice, and the last instalment takes the rest, 133.34, so the
            ' three add up to 400.00.
            Assert.Equal("133.3300,133.3300,133.3400", CStr(Scalar("select group_concat(Amount order by SchTransD_Id) from scheduled_trans_d where SchTransM_Id=(select max(SchTransM_Id) from scheduled_trans_m where Entry_VoucherTypeId=200 and Entry_Id=@p0)", Sale)))
        Finally
            ' The run's customer, item, invoices and schedule are removed, whether or not the test
            ' passed.
            RemoveLedgerData()
        End Try
    End Sub
    ' --- Frm_SaleReceipt ---
    Public Shared Sub SaleReceiptScenario()
        Dim F As Global.DORNEMEX.Frm_SaleReceipt = Screen(Of Global.DORNEMEX.Frm_SaleReceipt)()
        F.Tb_Add.PerformClick() : Pump()
        ' No customer yet: the save is refused.
        F.Tb_Save.PerformClick() : Pump()
        ' The party is picked by its customers id.
        F.SlcMultiCombo_Customer.MyId = Party("Customer Beta")
        F.SlcMultiCombo_Customer.MyText = "Customer Beta"
        F.Txt_ChqDetail.Text = "BETA-77"
        F.Txt_ChqAmount.Text = "900"
        F.Txt_Remarks.Text = "First receipt"
        F.Tb_Save.PerformClick() : Pump()
        ' The number of receipt masters at this point is printed.
        Console.WriteLine("SAVED: " & F.Txt_Id.Text & " " & F.Txt_ChqAmount.Text & " ROWS: " & Scalar("select count(*) from salereceipt_m"))
        Hold()
        ' A second receipt, from Alpha; then edit its amount.
        F.Tb_Add.PerformClick() : Pump()
        F.SlcMultiCombo_Customer.MyId = Party("Customer Alpha")
        F.SlcMultiCombo_Customer.MyText = "Customer Alpha"
        F.Txt_ChqDetail.Text = "ALPHA-12"
        F.Txt_ChqAmount.Text = "400"
        F.Txt_Remarks.Text = "Second receipt"
        ' Adjusted against Alpha's sale invoice 96.
        OnDialog(Of Global.DORNEMEX.Frm_SaleReceiptAddEdit)(
            Sub(D)
                ' OnDropDown is protected. Raising it by reflection fills the voucher-type list
                ' before the type is chosen.
                GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D.Cmb_VoucherType, {EventArgs.Empty})
                Global.DORNEMEX.Common.ShowComboText(D.Cmb_VoucherType, 200)
                ' The bill is identified by its display number, as a user would type it.
                D.Txt_DisplayId.Text = Bill("Finance bill 96", "display_id")
                ' Losing focus is what looks up the typed number, so the history below has a bill
                ' to show.
                GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D.Txt_DisplayId, {EventArgs.Empty})
                Press(D.Cmd_ShowBillHistory)
                ' No receipt has been adjusted against the bill yet, so the Fact expects its full
                ' 1000.
                Console.WriteLine("BILL BALANCE: " & D.Lbl_BillBalance.Text)
                ' 400 of the receipt is adjusted against the bill.
                D.Txt_AmountAdj.Text = "400"
                Press(D.Cmd_Save)
            End Sub)
        F.Tb_AddD.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Edit.PerformClick() : Pump()
        ' Only the receipt's amount changes to 450. The adjustment stays at 400.
        F.Txt_ChqAmount.Text = "450"
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("ROWS2: " & Scalar("select count(*) from salereceipt_m"))
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
        ' The list: find both, queue SMS, issue both to the bank, then revert one.
        F.Dt_FromChq.Checked = False
        ' All six date limits are turned off, so both receipts are listed whatever their dates.
        F.Dt_ToChq.Checked = False
        F.Dt_From.Checked = False
        F.Dt_To.Checked = False
        F.Dt_FromIssue.Checked = False
        F.Dt_ToIssue.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        F.Tb_ActionSelectAll.PerformClick()
        ' SMS is queued for both ticked receipts. The Fact looks for a message that mentions 450.
        F.Tb_ActionSMS.PerformClick() : Pump()
        F.Tb_ActionIssueToAnotherAccount.PerformClick() : Pump()
        F.SlcMultiCombo_ForwardToAnotherAccount.MyId = Account("City Bank")
        F.SlcMultiCombo_ForwardToAnotherAccount.MyText = "City Bank"
        ' Both receipts are forwarded to the bank account picked above.
        F.Tb_ForwardOK.PerformClick() : Pump()
        Press(F.Cmd_ShowResults)
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        ' The first listed receipt is reverted to not cleared.
        F.Tb_ActionRevertToNotCleared.PerformClick() : Pump()
        ' Only the not-cleared one: open it, then delete it from the list.
        GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Cmb_ChqStatusFind, {EventArgs.Empty})
        ' The status filter is set to Not Yet Cleared (3931), after the list was filled through
        ' its drop-down.
        Global.DORNEMEX.Common.ShowComboText(F.Cmb_ChqStatusFind, 3931)
        F.Dt_FromIssue.Checked = False
        F.Dt_ToIssue.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("NOT CLEARED: " & F.Grd_Results.Rows.Count)
        ' The first row's Trans Id cell is made current, so Open loads that receipt.
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows(0).Cells("Trans Id")
        F.Tb_ActionOpen.PerformClick() : Pump()
        Console.WriteLine("OPENED: " & F.Txt_Remarks.Text)
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        ' The reverted receipt is deleted from the list. The Fact then finds none left in that
        ' status.
        F.Tb_ActionDeleteSelected.PerformClick() : Pump()
        ' A receipt by scanning "<party no.> <amount>".
        F.Txt_ScanCodeEntry.Text = Scalar("select display_id from customers where customer_id=@p0", Party("Customer Beta")) & " 300"
        ' Enter (character 13) is typed into the scan box, after the party's display number and an
        ' amount of 300.
        Key(F.Txt_ScanCodeEntry, Chr(13))
        Press(F.Cmd_ScanCodeSave)
        ' The Fact expects the scanned party number and one receipt of 300 from Beta.
        Console.WriteLine("SCANNED: " & F.Txt_ScancodeDisplayId.Text & " " & Scalar("select count(*) from salereceipt_m where customer_id=@p0 and Chq_Amount=300", Party("Customer Beta")))
        ' Void it from the list; edit it and revert; then delete it.
        Press(F.Cmd_ShowResults)
        ' The first listed row is taken as the scanned receipt and voided.
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        F.TbActionVoidCancelled.PerformClick() : Pump()
        F.Tb_Edit.PerformClick() : Pump()
        ' 999 is typed in Edit, and Revert must bring back 300.
        F.Txt_ChqAmount.Text = "999"
        F.Tb_Revert.PerformClick() : Pump()
        Console.WriteLine("REVERTED: " & F.Txt_ChqAmount.Text)
        ' The scanned receipt is deleted. The Fact then finds no 300 receipt from Beta.
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub SaleReceiptIsSavedForACustomer()
        MakeParties()
        ' Bill 96 keeps its id across runs, as bill 95 does.
        Dim Sale As Long = KeptId("saletax_m", "saletaxm_id", "remarks='Finance bill 96'")
        Scalar("delete from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where remarks='Finance bill 96'); delete from saletax_m where remarks='Finance bill 96'")
        Scalar("delete from salereceipt_d where SaleReceiptm_id in (select saleReceiptM_id from salereceipt_m where remarks in ('First receipt', 'Second receipt')); delete from salereceipt_m where remarks in ('First receipt', 'Second receipt')")
        Scalar("insert into saletax_m (saletaxm_id, VoucherType_Id, display_id, customer_id, dated, fiscalyear_id, companies_id, remarks) values (@p0, 200, @p1, @p2, now(), 1, 1, 'Finance bill 96')", Sale, NextDisplay("saletax_m", 200), Party("Customer Alpha"))
        ' One line of 1 at 1000 gives the bill its total of 1000.
        Scalar("insert into saletax_d (saletaxd_id, saletaxm_id, qty, rate, unit_equalto, amount) values (@p0, @p1, 1, 1000, 1, 1000)", NextId("saletax_d", "saletaxd_id"), Sale)
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Receipts", "call", "FinanceTests.SaleReceiptScenario", "quit")
        Try
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Contains("MSG: Select Party Search", Output)
            ' The edited amount was saved on the second receipt.
            Assert.Equal(450D, CDec(Scalar("select Chq_Amount from salereceipt_m where remarks='Second receipt'")))
            ' The sum of the adjustments against the bill is the 400 that was adjusted.
            Assert.Equal(400D, CDec(Scalar("select sum(AmountAdjusted) from salereceipt_d where AgainstSaleTaxM_Id=@p0", Sale)))
            ' The bill's balance is its total less the receipts adjusted against it (none yet).
            Assert.Contains("BILL BALANCE: " & Global.DORNEMEX.Common.MyConvertToCurrency(1000D), Output)
            ' Any party number followed by exactly one matching receipt.
            Assert.Matches("SCANNED: \d+ 1", Output)
            Assert.Contains("MSG: Transaction(s) set to [Void / Cancelled] status", Output)
            Assert.Contains("REVERTED: 300", Output)
            Assert.Equal(0L, CLng(Scalar("select count(*) from salereceipt_m where customer_id=@p0 and Chq_Amount=300", Party("Customer Beta"))))
            Assert.Contains("PRINTED: Dsr_SaleReceipt", Output)
            Assert.Contains("RESULTS: 2", Output)
            Assert.Contains("MSG: Forwarded successfully", Output)
            ' Of the two receipts, only one is still Issued to Another Account (3932) at the bank.
            ' The other was reverted and deleted.
            Assert.Equal(1L, CLng(Scalar("select count(*) from salereceipt_m where remarks in ('First receipt','Second receipt') and Clearing_CoaId=@p0 and ClearingStatus_Id=3932", Account("City Bank"))))
            Assert.Contains("NOT CLEARED: 1", Output)
            Assert.Contains("OPENED: First receipt", Output)
            ' None is left not cleared.
            Assert.Equal(0L, CLng(Scalar("select count(*) from salereceipt_m where remarks in ('First receipt','Second receipt') and ClearingStatus_Id=3931")))
            ' At least one queued SMS mentions 450, the edited amount.
            Assert.True(CLng(Scalar("select count(*) from sms where message like '%450%'")) >= 1)
        Finally
            ' The receipts are taken out again: the receipt lists of the other tests show every receipt.
            Scalar("delete from salereceipt_d where SaleReceiptm_id in (select saleReceiptM_id from salereceipt_m where remarks in ('First receipt', 'Second receipt')); delete from salereceipt_m where remarks in ('First receipt', 'Second receipt')")
        End Try
    End Sub
    ' The bill-adjustment panel is the topmost control at its Add button, in Add
    ' with the side menu shown and hidden, and in Edit of a receipt saved for a party.
    Public Shared Sub SaleReceiptPanelScenario()
        Dim F As Global.DORNEMEX.Frm_SaleReceipt = Screen(Of Global.DORNEMEX.Frm_SaleReceipt)()
        ' The point checked is 5 pixels inside the top-left corner of the Add button, in the entry
        ' tab's coordinates: the panel's location plus the button's location within it. The panel
        ' is on top when the tab's child there is the panel itself.
        Dim OnTop = Function() F.TabMain_Entry.GetChildAtPoint(F.Panel_Detail.Location + F.Tb_AddDeleteEditD.Location + New Drawing.Size(5, 5)) Is F.Panel_Detail
        F.Tb_Add.PerformClick() : Pump()
        Dim Seen As String = "ADD: " & OnTop()
        Press(F.Cmd_ShowMenu) : Pump()
        Seen &= " MENU HIDDEN: " & OnTop()
        ' "Screen Party" comes from NewPartyScenario, run earlier in the same child run.
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Customer, "Screen Party")
        F.Txt_ChqAmount.Text = "700"
        F.Tb_Save.PerformClick() : Pump()
        Press(F.Cmd_ShowMenu) : Pump()
        F.Tb_Edit.PerformClick() : Pump()
        ' All three checks are printed on one line: Add, Add with the menu hidden, and Edit.
        Console.WriteLine(Seen & " EDIT: " & OnTop())
        ' Revert leaves the Edit without saving it.
        F.Tb_Revert.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub SaleReceiptShowsItsBillAdjustmentPanel()
        Try
            ' The party is made through the Finance Parties screen first. The receipt screen then
            ' has a party to pick.
            Dim Output As String = Run("login", "admin", "admin", "open", "Finance Parties", "call", "FinanceTests.NewPartyScenario", "open", "Sale Receipts", "call", "FinanceTests.SaleReceiptPanelScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Contains("ADD: True MENU HIDDEN: True EDIT: True", Output)
        Finally
            ' The receipts go first, then the party's account, then the party. The account is
            ' found through the party, so it must go before the party.
            Scalar("delete from salereceipt_m where customer_id in (select customer_id from customers where customer_name='Screen Party'); " &
                   "delete from coa where coa_id in (select customer_coaid from customers where customer_name='Screen Party'); delete from customers where customer_name='Screen Party'")
        End Try
    End Sub
    ' "Void / Cancelled" deleted from the cheque statuses in their list.
    Public Shared Sub DeleteVoidStatusScenario()
        Dim F As Global.DORNEMEX.Frm_CustomerTypes = Screen(Of Global.DORNEMEX.Frm_CustomerTypes)()
        ' Both windows are activated and the tree is focused, so the delete acts on the tree's
        ' selected node.
        App.mdiMain.Activate() : F.Activate() : Pump() : F.Tvw_COA.Select() : Pump()
        ' Only the second level of the tree is searched. First throws if no status has this text.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).SelectMany(Function(N) N.Nodes.Cast(Of TreeNode)).First(Function(N) N.Text = "Void / Cancelled")
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    Public Shared Sub SaleReceiptStatusesScenario()
        Dim F As Global.DORNEMEX.Frm_SaleReceipt = Screen(Of Global.DORNEMEX.Frm_SaleReceipt)()
        ' Each status button is printed as its text and the status id in its Tag.
        Console.WriteLine("STATUSES: " & String.Join(",", {F.Rb_ClearingStatus1, F.Rb_ClearingStatus2, F.Rb_ClearingStatus3}.Select(Function(R) R.Text & "/" & R.Tag)))
    End Sub

    <Fact>
    Public Sub SaleReceiptOpensWithThreeChequeStatuses()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Cheque Statuses", "call", "FinanceTests.DeleteVoidStatusScenario", "open", "Sale Receipts", "call", "FinanceTests.SaleReceiptStatusesScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' This message must not appear: the screen must open cleanly with one status missing.
            Assert.DoesNotContain("MSG: There is no row", Output)
            ' The delete removed the Void / Cancelled status.
            Assert.Equal(0L, CLng(Scalar("select count(*) from customer_type where customertype_id=3934")))
            ' The three statuses that remain fill the three buttons in order.
            Assert.Contains("STATUSES: Not Yet Cleared/3931,Issued to Another Account/3932,Cleared/3933" & vbLf, Output.Replace(vbCrLf, vbLf))
        Finally
            ' The status is put back, copying the head account of Not Yet Cleared (3931). It is
            ' inserted only when absent, so this works whether or not the delete happened.
            Scalar("insert into customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name, defa, fiscalyear_id, company_id, owner_Id, ispostable, head_coaid) " &
                   "select 3934, 393, 4, 'VOID', 'Void / Cancelled', 0, 1, 1, 1, 1, head_coaid from customer_type where customertype_id=3931 and not exists (select 1 from customer_type where customertype_id=3934)")
        End Try
    End Sub
    Private Shared Sub MakeSubscribables()
        MakeParties()
        ' The subscribables keep their ids across runs, so subscriptions left by earlier runs
        ' still find them.
        Dim Id As Long = KeptId("subscribables", "subscribable_id", "subscribable_name='Internet 10MB' and VoucherType_Id=309")
        Scalar("delete from subscribables where subscribable_name in ('Internet 10MB', 'Cable TV', 'Maintenance') and VoucherType_Id=309")
        ' Three services with consecutive ids: Internet 10MB at 12000, Cable TV at 3000,
        ' Maintenance at 500, all on the bank account. The due-date checks treat them as yearly,
        ' half-yearly and monthly.
        Scalar("insert into subscribables (subscribable_id, VoucherType_Id, Display_Id, subscribable_name, itemscategory_id, BillingMethod_Id, subscription, active, fiscalyear_id, companies_id, subscribable_coaid) values " &
               "(@p0, 309, @p1, 'Internet 10MB', 397, 3, 12000, 1, 1, 1, @p2), (@p0+1, 309, @p1+1, 'Cable TV', 397, 6, 3000, 1, 1, 1, @p2), (@p0+2, 309, @p1+2, 'Maintenance', 397, 2, 500, 1, 1, 1, @p2)",
               Id, NextDisplay("subscribables", 309), Account("City Bank"))
    End Sub

    ' Enters one subscribed service through the line dialog.
    Private Shared Sub SubscriptionLine(ByVal F As Global.DORNEMEX.Frm_Subscription, ByVal Id As String, ByVal Name As String, ByVal Rate As String, ByVal Qty As String)
        OnDialog(Of Global.DORNEMEX.Frm_SubscriptionAddEdit)(
            Sub(D)
                D.SlcMultiCombo_Subscribable.MyId = Id
                D.SlcMultiCombo_Subscribable.MyText = Name
                ' Each line runs over one full year.
                D.Dt_Starting.Value = New Date(2026, 1, 1)
                D.Dt_Ending.Value = New Date(2026, 12, 31)
                D.Txt_Qty.Text = Qty
                D.Txt_Rate.Text = Rate
                Press(D.Cmd_Save)
            End Sub)
        ' The click opens the line dialog that the fill above completes.
        F.Tb_AddD.PerformClick()
        Pump()
    End Sub

    ' --- Frm_Subscription ---
    Public Shared Sub SubscriptionScenario()
        Dim F As Global.DORNEMEX.Frm_Subscription = Screen(Of Global.DORNEMEX.Frm_Subscription)()
        F.Tb_Add.PerformClick() : Pump()
        F.SlcMultiCombo_Customer.MyId = Party("Customer Alpha")
        F.SlcMultiCombo_Customer.MyText = "Customer Alpha"
        F.Dt_subscription.Value = New Date(2026, 1, 1)
        F.Txt_Remarks.Text = "Alpha services"
        ' A line without a subscribable is refused by the dialog.
        OnDialog(Of Global.DORNEMEX.Frm_SubscriptionAddEdit)(Sub(D)
                                                                  ' Save with no subscribable is refused with "Select
                                                                  ' the subscribable".
                                                                  Press(D.Cmd_Save)
                                                                  ' Enter in the open list picks its row, not Save.
                                                                  D.SlcMultiCombo_Subscribable.MyText = "Internet 10MB"
                                                                  ' OpenList is not public, so it is invoked by
                                                                  ' reflection on the picker to show its list.
                                                                  GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(D.SlcMultiCombo_Subscribable, Nothing)
                                                                  Dim Box As TextBox = D.SlcMultiCombo_Subscribable.Controls.OfType(Of TextBox).First
                                                                  ' Enter is first offered to the box as a window
                                                                  ' message through PreProcessMessage. Only when that
                                                                  ' does not handle it is OnKeyDown raised directly.
                                                                  If Not Box.PreProcessMessage(Message.Create(Box.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)) Then GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)})
                                                                  ' The Fact expects Internet's id and True: Enter
                                                                  ' picked the row and left the dialog open.
                                                                  Console.WriteLine("PICKED: " & D.SlcMultiCombo_Subscribable.MyId & " " & D.Visible)
                                                                  Press(D.Cmd_Cancel)
                                                              End Sub)
        F.Tb_AddD.PerformClick() : Pump()
        SubscriptionLine(F, Service("Internet 10MB"), "Internet 10MB", "12000", "1")
        ' Cable TV at 3000 for two connections.
        SubscriptionLine(F, Service("Cable TV"), "Cable TV", "3000", "2")
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: " & F.Txt_Id.Text & " LINES: " & F.Grd_Subscription.Rows.Count)
        Hold()
        ' Cable TV for three connections.
        F.Tb_Edit.PerformClick() : Pump()
        ' Row 1, column 3, makes Cable TV's line current for EditD.
        F.Grd_Subscription.CurrentCell = F.Grd_Subscription.Rows(1).Cells(3)
        OnDialog(Of Global.DORNEMEX.Frm_SubscriptionAddEdit)(Sub(D)
                                                                  ' Three connections, so each half-yearly due date
                                                                  ' becomes 3 × 3000 = 9000.
                                                                  D.Txt_Qty.Text = "3"
                                                                  Press(D.Cmd_Save)
                                                              End Sub)
        F.Tb_EditD.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_find.PerformClick() : Pump()
        ' Every date limit is turned off, so that only the validity date below filters.
        For Each Picker As DateTimePicker In {F.Dt_From, F.Dt_To, F.Dt_StartingFrom, F.Dt_StartingTo, F.Dt_EndingFrom, F.Dt_EndingTo}
            Picker.Checked = False
        Next
        F.Dt_ValidOn.Checked = True
        ' Mid-year falls inside both lines' year, so both are listed.
        F.Dt_ValidOn.Value = New Date(2026, 6, 1)
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
    End Sub

    <Fact>
    Public Sub SubscriptionWithTwoServicesIsSavedAndPostedAsDueDates()
        MakeSubscribables()
        Dim Output As String = Run("login", "admin", "admin", "open", "Subscriptions", "call", "FinanceTests.SubscriptionScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Select the subscribable", Output)
        Assert.Contains("PICKED: " & Service("Internet 10MB") & " True", Output)
        Assert.Contains("LINES: 2", Output)
        Assert.Matches("RESULTS: ([2-9]|\d\d)", Output)
        Dim Id As Object = Scalar("select max(subscriptionm_id) from subscription_m where remarks='Alpha services'")
        Assert.Equal(2L, CLng(Scalar("select count(*) from subscription_d where subscriptionm_id=@p0", Id)))
        ' Yearly internet: one due date of 12000; half-yearly cable TV x3: two of 9000.
        Assert.Equal(3L, CLng(Scalar("select count(*) from subscription_duedates where customer_id=@p1 and subscriptiond_id in (select subscriptiond_id from subscription_d where subscriptionm_id=@p0)", Id, Party("Customer Alpha"))))
        ' 12000 + 9000 + 9000 = 30000 over the three due dates.
        Assert.Equal(30000D, CDec(Scalar("select sum(amount) from subscription_duedates where customer_id=@p1 and subscriptiond_id in (select subscriptiond_id from subscription_d where subscriptionm_id=@p0)", Id, Party("Customer Alpha"))))
    End Sub
    ' A subscription of Beta to the three subscribables for 2026, made directly (test data).
    Friend Shared Function MakeSubscription() As Long
        MakeSubscribables()
        Dim M As Long = NextId("subscription_m", "subscriptionm_id")
        ' Beta's subscription starts on the first day of the year and is numbered after the last
        ' of its type.
        Scalar("insert into subscription_m (subscriptionm_id, vouchertype_id, letterhead_id, location_id, display_id, dated, ref_no, customer_id, remarks, companies_id, fiscalyear_id, currency_id, middleman_id, rep_id) values (@p0, 308, 1, 1, @p1, '2026-01-01', '', @p2, 'Beta services', 1, 1, 390, 395, 391)", M, NextDisplay("subscription_m", 308), Party("Customer Beta"))
        ' The lines use Internet's id + 1 and + 2 for Cable TV and Maintenance. That relies on
        ' MakeSubscribables numbering the three services consecutively in that order. Cable TV
        ' ends after half a year; the others after a full year.
        Scalar("insert into subscription_d (subscriptionm_id, subscribable_id, Subscription_StartingDate, Subscription_EndingDate, qty, rate, seq_Id) values " &
               "(@p0, @p1, '2026-01-01', '2026-12-31', 1, 12000, 0), (@p0, @p1+1, '2026-01-01', '2026-06-30', 1, 3000, 1), (@p0, @p1+2, '2026-01-01', '2026-12-31', 1, 500, 2)", M, Service("Internet 10MB"))
        Return M
    End Function

    ' A click in a row's box of the subscription list and of the receipt list ticks
    ' it (drawn ticked under Mono) and counts it, the receipt list its amount too.
    Public Shared Sub SubscriptionTickScenario()
        Dim F As Global.DORNEMEX.Frm_Subscription = Screen(Of Global.DORNEMEX.Frm_Subscription)()
        For Each Picker As DateTimePicker In {F.Dt_From, F.Dt_To, F.Dt_StartingFrom, F.Dt_StartingTo, F.Dt_EndingFrom, F.Dt_EndingTo, F.Dt_ValidOn}
            Picker.Checked = False
        Next
        Press(F.Cmd_ShowResults)
        ' The Fact expects the row ticked and a count of 1.
        Console.WriteLine("SUBSCRIPTION TICKED: " & TradeSchemeTests.ClickTick(F.Grd_Results, 0) & " " & F.Tb_StatusSelectedCount.Text)
    End Sub

    Public Shared Sub ReceiptTickScenario()
        Dim F As Global.DORNEMEX.Frm_SaleReceipt = Screen(Of Global.DORNEMEX.Frm_SaleReceipt)()
        F.Tb_Add.PerformClick() : Pump()
        F.SlcMultiCombo_Customer.MyId = Party("Customer Beta") : F.SlcMultiCombo_Customer.MyText = "Customer Beta"
        F.Txt_ChqDetail.Text = "TICK-41" : F.Txt_ChqAmount.Text = "900"
        F.Tb_Save.PerformClick() : Pump()
        For Each Picker As DateTimePicker In {F.Dt_From, F.Dt_To, F.Dt_FromChq, F.Dt_ToChq, F.Dt_FromIssue, F.Dt_ToIssue}
            Picker.Checked = False
        Next
        F.Txt_ChqDetailFind.Text = "TICK-41"
        Press(F.Cmd_ShowResults)
        ' The receipt list must also show the ticked amount, 900.00.
        Console.WriteLine("RECEIPT TICKED: " & TradeSchemeTests.ClickTick(F.Grd_Results, 0) & " " & F.Tb_StatusSelectedCount.Text & " " & F.Tb_StatusSelected.Text)
    End Sub

    <Fact>
    Public Sub SubscriptionAndReceiptListsTickAndCountTheClickedRow()
        MakeSubscription()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Subscriptions", "call", "FinanceTests.SubscriptionTickScenario", "open", "Sale Receipts", "call", "FinanceTests.ReceiptTickScenario", "quit")
            Assert.Contains("SUBSCRIPTION TICKED: True 1" & vbLf, Output)
            Assert.Contains("RECEIPT TICKED: True 1 900.00" & vbLf, Output)
        Finally
            ' The receipt is removed by its cheque number, whether or not the test passed.
            Scalar("delete from salereceipt_m where Chq_Detail='TICK-41'")
        End Try
    End Sub

    ' --- Frm_Subscription list: bulk actions, copy and paste ---
    Public Shared Sub SubscriptionBulkScenario()
        Dim F As Global.DORNEMEX.Frm_Subscription = Screen(Of Global.DORNEMEX.Frm_Subscription)()
        F.Tb_find.PerformClick() : Pump()
        For Each Picker As DateTimePicker In {F.Dt_From, F.Dt_To, F.Dt_StartingFrom, F.Dt_StartingTo, F.Dt_EndingFrom, F.Dt_EndingTo, F.Dt_ValidOn}
            Picker.Checked = False
        Next
        ' The voucher range is limited to Beta's subscription, so its three lines are the results.
        F.Txt_VoucherIdFrom.Text = CStr(Scalar("select max(display_id) from subscription_m where remarks='Beta services'"))
        F.Txt_VoucherIdTo.Text = F.Txt_VoucherIdFrom.Text
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        F.Tb_TvwSelectAll.PerformClick()
        F.Tb_ActionUpdateRateSelected.PerformClick()
        F.Rb_PreviousRatePlus_UpdateRate.Checked = True
        ' All three lines get their rate plus 100: Cable TV 3100, Internet 12100, Maintenance 600.
        F.Txt_PreviousRatePlus_UpdateRate.Text = "100"
        F.Cmd_UpdateRateOK.PerformClick() : Pump()
        F.Tb_ActionUpdateEndingDateSelected.PerformClick()
        F.Rb_EndingDatePlus.Checked = True
        ' Ending dates move on by one year: Cable TV's end of June moves a year later.
        F.Txt_EndingDatePlusYear.Text = "1"
        F.Tb_UpdateEndingDateOk.PerformClick() : Pump()
        F.Tb_TvwSelectNone.PerformClick()
        ' Only the first row, Internet, is extended by a further year. The Fact finds a 12100 line
        ' ending two years after the original end.
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        F.Tb_ActionExtendSubscriptionSelected.PerformClick()
        F.Rb_EndingDatePlusExtendSubscription.Checked = True
        F.Txt_EndingDatePlusYearExtendSubscription.Text = "1"
        F.Tb_ExtendSubscriptionOk.PerformClick() : Pump()
        F.Tb_TvwSelectNone.PerformClick()
        ' The third row, Maintenance, is deleted. The Fact finds no Maintenance line left.
        F.Grd_Results.Rows(2).Cells("Selected").Value = True
        F.Tb_ActionDeleteSelected.PerformClick() : Pump()
        ' Open the subscription, copy it and paste it into a new one.
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows(0).Cells("Trans Id")
        ' A double-click on the current results row opens that subscription in the entry tab.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Grd_Results, {EventArgs.Empty})
        Pump()
        F.Tb_Copy.PerformClick() : Pump()
        F.Tb_Add.PerformClick() : Pump()
        ' Paste fills the new subscription with the copied lines before it is saved.
        F.Tb_Paste.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        ' The newest subscription is taken as the copy.
        Dim Copy As Object = Scalar("select max(subscriptionm_id) from subscription_m")
        Console.WriteLine("PASTED LINES: " & Scalar("select count(*) from subscription_d where subscriptionm_id=@p0", Copy))
        ' The copy is the last one: delete it.
        F.Tb_Refresh.PerformClick() : Pump()
        ' After Refresh, Move Last shows the newest subscription, so LAST should equal the copy's
        ' id.
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("LAST: " & F.Txt_Id.Text & " COPY: " & CStr(Copy))
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub SubscriptionListUpdatesExtendsDeletesAndCopiesTheTickedLines()
        Dim M As Long = MakeSubscription()
        Dim Output As String = Run("login", "admin", "admin", "open", "Subscriptions", "call", "FinanceTests.SubscriptionBulkScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("RESULTS: 3", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1", M, Service("Maintenance"))))
        Assert.Equal(3100D, CDec(Scalar("select rate from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1", M, Service("Cable TV"))))
        ' Cable TV's end date moved by exactly one year.
        Assert.Equal(CDate("2027-06-30"), CDate(Scalar("select Subscription_EndingDate from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1", M, Service("Cable TV"))))
        Assert.Equal(CDate("2028-12-31"), CDate(Scalar("select max(Subscription_EndingDate) from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1 and rate=12100", M, Service("Internet 10MB"))))
        Assert.Contains("PASTED LINES: 3", Output)
        ' The regex back-reference requires LAST and COPY to be the same number.
        Assert.Matches("LAST: (\d+) COPY: \1", Output)
        Assert.Contains("MSG: Item deleted successfully", Output)
        ' The copy is gone, so Beta's subscription is the newest again.
        Assert.Equal(M, CLng(Scalar("select max(subscriptionm_id) from subscription_m")))
    End Sub
    ' A saved subscription moved to another customer, its last line deleted: the first customer keeps no due dates of it.
    Public Shared Sub SubscriptionMoveScenario()
        Dim F As Global.DORNEMEX.Frm_Subscription = Screen(Of Global.DORNEMEX.Frm_Subscription)()
        ' The subscription is loaded straight by its id, without browsing.
        F.Fill_Master(CLng(Scalar("select max(subscriptionm_id) from subscription_m where remarks='Beta services'")), 0, 0, 0)
        Console.WriteLine("OPENED: " & F.Txt_Id.Text)
        F.Tb_Edit.PerformClick() : Pump()
        ' The customer is switched from Beta to Alpha during Edit.
        F.SlcMultiCombo_Customer.MyId = Party("Customer Alpha") : F.SlcMultiCombo_Customer.MyText = "Customer Alpha"
        ' The last column of the third line holds its edit status, and 2 marks the line deleted,
        ' as the trailing comment names it.
        F.Grd_Subscription.Rows(2).Cells(F.Grd_Subscription.ColumnCount - 1).Value = 2 ' Detail_EditStatus.Deleted
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub SubscriptionMovedToAnotherCustomerLeavesTheFirstNoDueDates()
        Dim M As Long = MakeSubscription()
        Try
            ' The subscription is given admin as owner, and the procedure is called for Beta's
            ' account over the year, before the run.
            Scalar("update subscription_m set Owner_Id=(select user_id from users where user_name='admin') where subscriptionm_id=@p0; call proc_AccSubscriptionTransCoa((select customer_coaid from customers where customer_id=@p1), '2026-01-01', '2026-12-31')", M, Party("Customer Beta"))
            ' The line ids are read before the run, because the scenario deletes one of them.
            ' find_in_set matches against this comma-separated list.
            Dim Lines As String = CStr(Scalar("select group_concat(subscriptiond_id) from subscription_d where subscriptionm_id=@p0", M))
            Dim Output As String = Run("login", "admin", "admin", "open", "Subscriptions", "call", "FinanceTests.SubscriptionMoveScenario", "quit")
            Assert.Contains("OPENED: " & M, Output)
            ' The subscription now belongs to Alpha.
            Assert.Equal(CLng(Party("Customer Alpha")), CLng(Scalar("select customer_id from subscription_m where subscriptionm_id=@p0", M)))
            ' Beta keeps no due dates of any of the original lines, the deleted one included.
            Assert.Equal(0L, CLng(Scalar("select count(*) from subscription_duedates where customer_id=@p1 and find_in_set(subscriptiond_id, @p0)", Lines, Party("Customer Beta"))))
        Finally
            ' AND binds tighter than OR. This removes the subscription's own due dates, and also
            ' those of Beta whose lines no longer exist.
            Scalar("delete from subscription_duedates where subscriptiond_id in (select subscriptiond_id from subscription_d where subscriptionm_id=@p0) or customer_id=@p1 and subscriptiond_id not in (select subscriptiond_id from subscription_d); delete from subscription_d where subscriptionm_id=@p0; delete from subscription_m where subscriptionm_id=@p0", M, Party("Customer Beta"))
        End Try
    End Sub
    ' --- closure screens ---
    Public Shared Sub MonthlyClosureScenario()
        Dim F As Global.DORNEMEX.Frm_SubscriptionClosureAndExtension = Screen(Of Global.DORNEMEX.Frm_SubscriptionClosureAndExtension)()
        ' Nothing picked: nothing happens.
        Press(F.Cmd_OK)
        ' The list is closed before it is filled through the protected OnDropDown, raised by
        ' reflection.
        F.Cmb_Subscribables.DroppedDown = False
        GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Cmb_Subscribables, {EventArgs.Empty})
        ' Maintenance is picked by its id.
        Global.DORNEMEX.Common.ShowComboText(F.Cmb_Subscribables, CLng(Service("Maintenance")))
        ' Lines active in mid-June are closed at the end of June and extended to the end of June a
        ' year later.
        F.Dt_ActiveOn.Value = New Date(2026, 6, 15)
        F.Dt_CloseOn.Value = New Date(2026, 6, 30)
        F.Dt_ExtendUpto.Value = New Date(2027, 6, 30)
        ' 50 is added to the rate: 500 becomes 550.
        F.Txt_AddToRate.Text = "50"
        ' The Fact expects "Finished Successfully" from this OK.
        Press(F.Cmd_OK)
    End Sub

    Public Shared Sub YearlyExtensionScenario()
        Dim F As Global.DORNEMEX.Frm_SubscriptionClosureAndExtensionYearly = Screen(Of Global.DORNEMEX.Frm_SubscriptionClosureAndExtensionYearly)()
        GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Cmb_Subscribables, {EventArgs.Empty})
        ' Internet is picked by its id, and lines active in mid-June are extended by one year.
        Global.DORNEMEX.Common.ShowComboText(F.Cmb_Subscribables, CLng(Service("Internet 10MB")))
        F.Dt_ActiveOn.Value = New Date(2026, 6, 15)
        F.Txt_YearsExtention.Text = "1"
        ' The Fact expects one Internet line at 13000 after the extension.
        F.Txt_AddToRate.Text = "13000"
        Press(F.Cmd_OK)
    End Sub

    <Fact>
    Public Sub MonthlyClosureClosesAndExtendsTheRunningLinesAtTheNewRate()
        Dim M As Long = MakeSubscription()
        Dim Output As String = Run("login", "admin", "admin", "open", "Close and Extend Subscriptions", "call", "FinanceTests.MonthlyClosureScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Finished Successfully", Output)
        ' The old line stops at the end of June at its old rate.
        Assert.Equal(CDate("2026-06-30"), CDate(Scalar("select Subscription_EndingDate from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1 and rate=500", M, Service("Maintenance"))))
        ' The new line starts the next day at 500 + 50 = 550.
        Assert.Equal(CDate("2026-07-01"), CDate(Scalar("select Subscription_StartingDate from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1 and rate=550", M, Service("Maintenance"))))
        ' Monthly: 6 due dates of the closed line (Jan-Jun 2026) and 12 of the extension (Jul 2026 - Jun 2027).
        Assert.Equal(18L, CLng(Scalar("select count(*) from subscription_duedates where subscriptiond_id in (select subscriptiond_id from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1)", M, Service("Maintenance"))))
    End Sub

    <Fact>
    Public Sub YearlyExtensionRenewsTheYearlyLines()
        Dim M As Long = MakeSubscription()
        Dim Output As String = Run("login", "admin", "admin", "open", "Extend Yearly Subscriptions", "call", "FinanceTests.YearlyExtensionScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' Extending adds a second Internet line beside the original.
        Assert.Equal(2L, CLng(Scalar("select count(*) from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1", M, Service("Internet 10MB"))))
        Assert.Equal(1L, CLng(Scalar("select count(*) from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1 and rate=13000", M, Service("Internet 10MB"))))
    End Sub
    Public Shared Sub HalfYearlyExtensionScenario()
        Dim F As Global.DORNEMEX.Frm_SubscriptionClosureAndExtensionHalfYearly = Screen(Of Global.DORNEMEX.Frm_SubscriptionClosureAndExtensionHalfYearly)()
        GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Cmb_Subscribables, {EventArgs.Empty})
        ' Cable TV is picked by its id, and lines active in mid-March are extended by one year at
        ' 3300.
        Global.DORNEMEX.Common.ShowComboText(F.Cmb_Subscribables, CLng(Service("Cable TV")))
        F.Dt_ActiveOn.Value = New Date(2026, 3, 15)
        F.Txt_YearsExtention.Text = "1"
        F.Txt_AddToRate.Text = "3300"
        Press(F.Cmd_OK)
    End Sub

    <Fact>
    Public Sub HalfYearlyExtensionAddsTheNextHalfYearAtTheNewRate()
        Dim M As Long = MakeSubscription()
        Dim Output As String = Run("login", "admin", "admin", "open", "Extend Half-yearly Subscriptions", "call", "FinanceTests.HalfYearlyExtensionScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' The half-yearly line also gains a second line.
        Assert.Equal(2L, CLng(Scalar("select count(*) from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1", M, Service("Cable TV"))))
        Assert.Equal(1L, CLng(Scalar("select count(*) from subscription_d where subscriptionm_id=@p0 and subscribable_id=@p1 and rate=3300", M, Service("Cable TV"))))
    End Sub
    ' --- Frm_UpdateCostofSales ---
    Public Shared Sub UpdateCostScenario()
        Dim F As Global.DORNEMEX.Frm_UpdateCostofSales = Screen(Of Global.DORNEMEX.Frm_UpdateCostofSales)()
        Dim Item As Object = Scalar("select item_id from items where item_name='Cable drum'")
        ' The wait lasts until all three of the item's rows are costed, or for 20. The cost is
        ' read only after that.
        WaitFor(Function() CInt(Scalar("select count(*) from saletax_d where item_id=@p0 and AvgCosting_Done=1", Item)) = 3, 20)
        ' The issue is the row with a negative quantity.
        Console.WriteLine("COSTED: " & Scalar("select cost from saletax_d where item_id=@p0 and qty<0", Item))
    End Sub

    <Fact>
    Public Sub UpdateCostOfSalesCostsTheIssuesAtThePerpetualAverage()
        ' Leftovers of an earlier run are removed first, so the new ids do not meet old rows.
        DropCableDrum()
        Dim Item As Long = NextId("items", "item_id"), M As Long = NextId("saletax_m", "saletaxm_id"), D As Long = NextId("saletax_d", "saletaxd_id")
        ' An item of the invoices' list as its screen saves one (postable, category General), taken out after.
        Scalar("insert into items (item_id, item_name, vouchertype_id, fiscalyear_id, companies_id, ispostable, itemscategory_id, display_id) select @p0, 'Cable drum', 19, 1, 1, 1, 15201, ifnull(max(display_id),0)+1 from items where vouchertype_id=19", Item)
        ' Three documents in the same month: two of voucher type 201 and a third of type 202.
        Scalar("insert into saletax_m (saletaxm_id, VoucherType_Id, dated, fiscalyear_id, companies_id) values (@p0, 201, '2026-02-01', 1, 1), (@p0+1, 201, '2026-02-10', 1, 1), (@p0+2, 202, '2026-02-20', 1, 1)", M)
        ' 10 at 100 and 10 at 120 come in, then 5 go out. The average is (1000 + 1200) / 20 = 110,
        ' so the issue costs 110.
        Scalar("insert into saletax_d (saletaxd_id, saletaxm_id, item_id, qty, rate, unit_equalto) values (@p0, @p1, @p2, 10, 100, 1), (@p0+1, @p1+1, @p2, 10, 120, 1), (@p0+2, @p1+2, @p2, -5, 150, 1)", D, M, Item)
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Update Cost of Sales", "call", "FinanceTests.UpdateCostScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Equal(110D, CDec(Scalar("select cost from saletax_d where saletaxd_id=@p0", D + 2)))
        Finally
            ' Removed again whether or not the test passed.
            DropCableDrum()
        End Try
    End Sub

    Private Shared Sub DropCableDrum()
        ' Masters are found through the item's lines, so they are deleted before the lines.
        Scalar("delete from saletax_m where saletaxm_id in (select saletaxm_id from saletax_d where item_id in (select item_id from items where item_name='Cable drum'))")
        Scalar("delete from saletax_d where item_id in (select item_id from items where item_name='Cable drum')")
        Scalar("delete from items where item_name='Cable drum'")
    End Sub
    ' The invoices' item costed by Update Cost of Sales (list 19), then by the
    ' income statement's costing sequence with Do Logging ticked; the Costing Log lists its lines.
    Public Shared Sub InvoicesCostScenario()
        Dim Item As Object = Scalar("select item_id from items where item_name='Ledger Item'")
        Screen(Of Global.DORNEMEX.Frm_UpdateCostofSales)()
        ' The wait lasts until the purchase and the sale are both costed.
        WaitFor(Function() CInt(Scalar("select count(*) from saletax_d where item_id=@p0 and AvgCosting_Done=1", Item)) = 2, 20)
        ' The only purchase was 10 at 60, so the sale's cost should be 60.
        Console.WriteLine("COSTED: " & Scalar("select cost from saletax_d where item_id=@p0 and qty<0", Item))
    End Sub

    Public Shared Sub InvoicesLogScenario()
        Dim F As Global.DORNEMEX.rpt_UpdateCost_Seq = Screen(Of Global.DORNEMEX.rpt_UpdateCost_Seq)()
        ' Logging is ticked before the costing run, so its lines reach the costing log.
        F.Chk_LogUpdate.Checked = True
        Press(F.Cmd_UpdateAverageCosting)
        ' The wait lasts until a message starting "Started at" appears, or for 30.
        WaitFor(Function() Messages.Any(Function(M) M.StartsWith("Started at")), 30)
        F.Dispose()
        Dim L As Global.DORNEMEX.Frm_LogUpdateCosting = Screen(Of Global.DORNEMEX.Frm_LogUpdateCosting)()
        Press(L.Cmd_ShowResult)
        ' Only the item's rows are printed, as "Module Qty Cost", sorted as text. The purchase
        ' therefore always comes before the sale.
        Console.WriteLine("LOGGED: " & String.Join(" | ", L.Grd_Log.Rows.Cast(Of DataGridViewRow).Where(Function(R) R.Cells("Article").Value = "Ledger Item").Select(Function(R) R.Cells("Module").Value & " " & CDec(R.Cells("Qty").Value).ToString("0") & " " & CDec(R.Cells("Cost").Value).ToString("0")).OrderBy(Function(T) T)))
    End Sub

    <Fact>
    Public Sub InvoicesItemsAreCostedAndLogged()
        RemoveLedgerData()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers (invoices)", "call", "FinanceTests.NewCustomer", "open", "Suppliers", "call", "FinanceTests.NewSupplier",
                                       "open", "Items (invoices)", "call", "FinanceTests.NewItem", "open", "Purchase Invoice", "call", "FinanceTests.NewPurchase", "open", "Sale Invoice", "call", "FinanceTests.NewSale",
                                       "open", "Update Cost of Sales", "call", "FinanceTests.InvoicesCostScenario", "open", "Income Statement", "open", "Costing Log", "call", "FinanceTests.InvoicesLogScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Contains("COSTED: 60.0000", Output)
            ' The purchase is logged with qty 10 and cost 0, and the sale with qty 4 at the
            ' average of 60.
            Assert.Contains("LOGGED: Purchase Invoice 10 0 | Sale Invoice 4 60", Output)
        Finally
            RemoveLedgerData()
        End Try
    End Sub
    ' The item's opening of 30 at 60 entered in its opening grid, 20 bought at 55,
    ' 12 sold; then the income statement's Update Costing and the Stock Balance.
    Public Shared Sub NewOpening()
        Dim I As Global.DORNEMEX.Frm_Items3 = Screen(Of Global.DORNEMEX.Frm_Items3)()
        Press(I.Cmd_Refresh) : Pump()
        ' The new item's node is found by its text. First throws if it is missing.
        I.Tvw_COA.SelectedNode = I.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith("Ledger Item (")) : Pump()
        I.Tab_Main.SelectedTab = I.Tab_Main.TabPages("Tab_OpeningBalance") : Pump()
        OnDialog(Of Global.DORNEMEX.Frm_ItemsAddEdit3)(Sub(D)
                                                          ' An opening of 30 at 60, in each list's first unit.
                                                          D.Txt_Qty.Text = "30" : D.Cmb_Unit.SelectedIndex = 0 : D.Txt_Rate.Text = "60" : D.Cmb_RateUnit.SelectedIndex = 0
                                                          D.Cmd_Ok.PerformClick()
                                                      End Sub)
        ' The click opens the opening dialog that the fill above completes.
        I.Tb_AddItemsOpeningD.PerformClick() : Pump()
    End Sub

    Public Shared Sub OpeningPurchase()
        ' 20 bought at 55, to be averaged with the opening.
        NewInvoice("Ledger Supplier", "20", "55")
    End Sub

    Public Shared Sub OpeningSale()
        ' 12 sold, costed at the average.
        NewInvoice("Ledger Customer", "12", "100")
    End Sub

    Public Shared Sub OpeningCostScenario()
        Dim Item As Object = Scalar("select item_id from items where item_name='Ledger Item'")
        ' The income statement's Update Costing is pressed.
        Press(Screen(Of Global.DORNEMEX.rpt_UpdateCost_Seq)().Cmd_UpdateAverageCosting)
        WaitFor(Function() Messages.Any(Function(M) M.StartsWith("Started at")), 30)
        ' The sale's cost is printed to two decimals, followed by its balance quantity after the
        ' sale.
        Console.WriteLine("SALE COST: " & Scalar("select concat(round(cost, 2), ' bal ', round(balqty)) from saletax_d where item_id=@p0 and qty<0", Item))
        Dim B As Global.DORNEMEX.rpt_TrialStock3 = Screen(Of Global.DORNEMEX.rpt_TrialStock3)()
        Press(B.Cmd_Refresh)
        ' The item's node is keyed "C" followed by its id and is found anywhere in the tree.
        B.Tvw_COA.Nodes.Find("C" & Item, True)(0).Checked = True
        Press(B.Cmd_Level0Report)
        ' The closing balance is read from the report's working table for user 1.
        Console.WriteLine("STOCK BALANCE: " & Scalar("select round(BalQtyC) from tmp_stktrialclosingonly where user_id=1 and item_id=@p0", Item))
    End Sub

    <Fact>
    Public Sub OpeningStockSurvivesUpdateCostingAndCountsInTheAverage()
        RemoveLedgerData()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers (invoices)", "call", "FinanceTests.NewCustomer", "open", "Suppliers", "call", "FinanceTests.NewSupplier",
                                       "open", "Items (invoices)", "call", "FinanceTests.NewItem", "call", "FinanceTests.NewOpening", "open", "Purchase Invoice", "call", "FinanceTests.OpeningPurchase",
                                       "open", "Sale Invoice", "call", "FinanceTests.OpeningSale",
                                       "open", "Income Statement", "open", "Stock Balance", "call", "FinanceTests.OpeningCostScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' (30 x 60 + 20 x 55) / 50 = 58; 30 + 20 - 12 = 38.
            Assert.Contains("SALE COST: 58.00 bal 38", Output)
            ' 30 + 20 − 12 = 38 in the stock report too.
            Assert.Contains("STOCK BALANCE: 38", Output)
        Finally
            RemoveLedgerData()
        End Try
    End Sub
    ' Update Cost of Sales starts the average from the item's opening as well.
    <Fact>
    Public Sub UpdateCostOfSalesCountsTheOpeningInTheAverage()
        RemoveLedgerData()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers (invoices)", "call", "FinanceTests.NewCustomer", "open", "Suppliers", "call", "FinanceTests.NewSupplier",
                                       "open", "Items (invoices)", "call", "FinanceTests.NewItem", "call", "FinanceTests.NewOpening", "open", "Purchase Invoice", "call", "FinanceTests.OpeningPurchase",
                                       "open", "Sale Invoice", "call", "FinanceTests.OpeningSale", "open", "Update Cost of Sales", "call", "FinanceTests.InvoicesCostScenario", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' (30 x 60 + 20 x 55) / 50 = 58.
            Assert.Contains("COSTED: 58.0000", Output)
        Finally
            RemoveLedgerData()
        End Try
    End Sub
    ' --- Frm_LogUpdateCosting ---
    Public Shared Sub CostingLogScenario()
        Dim F As Global.DORNEMEX.Frm_LogUpdateCosting = Screen(Of Global.DORNEMEX.Frm_LogUpdateCosting)()
        ' The button's bounds lie inside the form's client area, so it can be reached without
        ' scrolling.
        Console.WriteLine("SHOW RESULT IN SIGHT: " & F.ClientRectangle.Contains(F.Cmd_ShowResult.Bounds))
        Press(F.Cmd_ShowResult)
        Console.WriteLine("LOG ROWS: " & F.Grd_Log.Rows.Count)
        ' Open the logged voucher by double-clicking its "Doc #" cell: the pointer on the cell, and the
        ' presses and releases posted to the grid's window and dispatched by the message loop, as X's are.
        Dim Cell As Drawing.Rectangle = F.Grd_Log.GetCellDisplayRectangle(F.Grd_Log.Columns("Doc #").Index, 0, False)
        ' The middle of the first row's "Doc #" cell, in the grid's own coordinates.
        Dim At As New Drawing.Point(Cell.Left + Cell.Width \ 2, Cell.Top + Cell.Height \ 2)
        Cursor.Position = F.Grd_Log.PointToScreen(At)
        ' XplatUI and Msg are not public in the Windows Forms assembly, so they are fetched by
        ' name through reflection.
        Dim XplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        Dim Msg As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
        ' The overload taking a handle, a Msg and two IntPtrs is chosen.
        Dim Post As MethodInfo = XplatUI.GetMethod("PostMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing, {GetType(IntPtr), Msg, GetType(IntPtr), GetType(IntPtr)}, Nothing)
        ' The four messages are a press, a release, a double-click press and a release.
        For Each M As Integer In {&H201, &H202, &H203, &H202}
            ' Presses carry 1 and releases 0. The point is packed with Y in the high 16 bits: (50,
            ' 10) gives 10 << 16 Or 50 = 655410.
            Post.Invoke(Nothing, {F.Grd_Log.Handle, [Enum].ToObject(Msg, M), New IntPtr(If(M = &H202, 0, 1)), New IntPtr(At.Y << 16 Or At.X)})
        Next
        ' The posted messages are handled during this pump.
        Pump(1)
        Dim Opened As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Global.DORNEMEX.My.MyProject.Forms.mdiMain.MdiChildren.OfType(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3).FirstOrDefault
        ' Prints an empty description when no voucher screen opened.
        Console.WriteLine("OPENED: " & If(Opened Is Nothing, "", Opened.Txt_Description.Text))
        ' Only case 2: none.
        F.Cmb_Case.Text = "2"
        Press(F.Cmd_ShowResult)
        ' The fixture's log row has case 1. The Fact expects none for case 2.
        Console.WriteLine("CASE 2 ROWS: " & F.Grd_Log.Rows.Count)
    End Sub

    <Fact>
    Public Sub CostingLogListsItsRowsAndOpensTheLoggedVoucher()
        ' The log row goes first, because it is found through the voucher's description.
        Scalar("delete from log_updatecosting where vouchertype_id=302 and m_id in (select voucher_id from vouchers_m where description='Logged receipt'); delete from vouchers_m where description='Logged receipt'")
        Dim M As Long = NextId("vouchers_m", "voucher_id"), Display As Long = NextDisplay("vouchers_m", 302)
        Scalar("insert into vouchers_m (voucher_id, display_id, description, dated, fiscalyear_id, companies_id, vouchertype_id, vno_prefix, vno_suffix) values (@p0, @p1, 'Logged receipt', now(), 1, 1, 302, 'RV', @p1)", M, Display)
        ' One log row for the new receipt: qty 5 at 150, cost 110, balance 15, case 1.
        Scalar("insert into log_updatecosting (dated, m_id, d_id, vouchertype_id, display_id, qty, rate, cost, bal, case_id, company_id, fiscalyear_id) values (now(), @p0, 0, 302, @p1, 5, 150, 110, 15, 1, 1, 1)", M, CStr(Display))
        Dim Output As String = Run("login", "admin", "admin", "open", "Costing Log", "call", "FinanceTests.CostingLogScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SHOW RESULT IN SIGHT: True", Output)
        Assert.Matches("LOG ROWS: [1-9]", Output)
        Assert.Contains("OPENED: Logged receipt", Output)
        Assert.Contains("CASE 2 ROWS: 0", Output)
    End Sub

    ' On a machine whose dates are written day first, the From Date label sets this hour of today.
    Public Shared Sub CostingLogHourOnADayFirstMachine()
        ' The thread's culture is changed before the screen is opened, so the screen works with
        ' day-first dates.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim F As Global.DORNEMEX.Frm_LogUpdateCosting = Screen(Of Global.DORNEMEX.Frm_LogUpdateCosting)()
        Press(F.Lbl_Tag)
        ' True when the From date is today at the start of the current hour.
        Console.WriteLine("FROM THIS HOUR: " & (F.Dt_From.Value = Today.AddHours(Now.Hour)))
    End Sub

    <Fact>
    Public Sub CostingLogFromDateLabelSetsThisHourOnADayFirstMachine()
        Dim Output As String = Run("login", "admin", "admin", "open", "Costing Log", "call", "FinanceTests.CostingLogHourOnADayFirstMachine", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("FROM THIS HOUR: True", Output)
    End Sub
    ' --- Frm_Subscribables ---
    Public Shared Sub SubscribablesScenario()
        Dim F As Global.DORNEMEX.Frm_Subscribables = Screen(Of Global.DORNEMEX.Frm_Subscribables)()
        ' The first has no name.
        For Each Service As String() In {New String() {"", "3", "4321"}, New String() {"Web hosting", "3", "9000"}, New String() {"Backup service", "6", "2400"}}
            ' Three services are added in turn, the first one without a name.
            F.Tb_Add.PerformClick() : Pump()
            F.Txt_Name.Text = Service(0)
            ' The billing method list is filled through its drop-down before the method is picked
            ' by id.
            GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Cmb_BillingMethod, {EventArgs.Empty})
            Global.DORNEMEX.Common.ShowComboText(F.Cmb_BillingMethod, CLng(Service(1)))
            F.Txt_Subscription.Text = Service(2)
            F.SlcMultiCombo_SubscriptionCoaId.MyId = Account("City Bank")
            F.SlcMultiCombo_SubscriptionCoaId.MyText = "City Bank"
            F.Tb_Save.PerformClick() : Pump()
        Next
        ' Edit the price of the last one.
        F.Tb_Edit.PerformClick() : Pump()
        ' The last one saved, Backup service, gets 2600 instead of 2400.
        F.Txt_Subscription.Text = "2600"
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("PRINTED: " & Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
    End Sub

    <Fact>
    Public Sub SubscribablesAreAddedEditedAndListed()
        MakeParties()
        Dim Output As String = Run("login", "admin", "admin", "open", "Subscribables", "call", "FinanceTests.SubscribablesScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' The newest row of each name is read, so rows of earlier runs are ignored.
        Assert.Equal(9000D, CDec(Scalar("select subscription from subscribables where subscribable_name='Web hosting' order by subscribable_id desc limit 1")))
        Assert.Equal(2600D, CDec(Scalar("select subscription from subscribables where subscribable_name='Backup service' order by subscribable_id desc limit 1")))
        Assert.Equal(6L, CLng(Scalar("select BillingMethod_Id from subscribables where subscribable_name='Backup service' order by subscribable_id desc limit 1")))
        ' Saved active (the screen's default) and shown active again: the edit saved what it showed.
        Assert.True(CBool(Scalar("select active from subscribables where subscribable_name='Backup service' order by subscribable_id desc limit 1")))
        Assert.Contains("PRINTED: Dsr_ItemsList", Output)
        ' The nameless one was saved, with its price of 4321.
        Assert.Equal(1L, CLng(Scalar("select count(*) from subscribables where ifnull(subscribable_name,'')='' and subscription='4321'")))
        ' It is removed only after this check has passed.
        Scalar("delete from subscribables where ifnull(subscribable_name,'')='' and subscription='4321'")
    End Sub

    ' --- The party ledger and balance of the cheque, complaint and subscription screens:
    ' Gamma's opening 5000 (2026-07-01), a receipt of 1200 and a debit note of 300. ---
    Public Shared Sub PartyLedgerScenario()
        ' The screen is the last visible child of the main window. One scenario therefore serves
        ' all three screens.
        Dim F As Form = App.mdiMain.MdiChildren.Last(Function(C) C.Visible)
        ' Controls are found by name anywhere in the form. Index 0 throws when a screen lacks one.
        Dim Find = Function(Name As String) F.Controls.Find(Name, True)(0)
        Dim Customer As Object = Find("SlcMultiCombo_Customer")
        ' Customer is an Object, so MyId and MyText are set through late binding.
        Customer.MyId = Party("Customer Gamma")
        Customer.MyText = "Customer Gamma"
        Press(Find("Cmd_ShowPartyLedger"))
        Dim Grid As DataGridView = Find("Grd_PartyLedger")
        ' Brings the ledger's tab to the front for a look by hand.
        For Each Page As TabPage In {Grid.Parent, Grid.Parent.Parent}.OfType(Of TabPage)
            ' Each tab page holding the grid is brought to the front of its tab control.
            CType(Page.Parent, TabControl).SelectedTab = Page
        Next
        Hold()
        ' Each ledger row is printed as its document and amount cells (2 and 3), then the balance
        ' label.
        Console.WriteLine("LEDGER " & F.GetType.Name & ": " & String.Join(" | ", Grid.Rows.Cast(Of DataGridViewRow).Select(Function(R) Trim(R.Cells(2).Value & " " & R.Cells(3).Value))) & " BALANCE: " & Find("Lbl_PartyBalance").Text)
    End Sub

    <Fact>
    Public Sub PartyLedgerOfChequeComplaintAndSubscriptionScreens()
        MakeParties()
        ' Gamma's account keeps its id across runs.
        Dim Gamma As Long = KeptId("coa", "coa_id", "coa_name='Customer Gamma' and ref='R3'")
        Scalar("delete from coa where coa_name='Customer Gamma' and ref='R3'")
        ' Gamma's account opens at 5000 on the first of July under Assets.
        Scalar("insert into coa (coa_id, coa_name, ref, head_coaid, ispostable, active, fiscalyear_id, companies_id, currency_id, open_amount, open_date) values (@p0, 'Customer Gamma', 'R3', @p1, 1, 1, 1, 1, 390, 5000, '2026-07-01')", Gamma, Account("Assets"))
        Scalar("insert into customers (customer_id, display_id, vouchertype_id, customertype_id, customer_name, customer_coaid, letterhead_id, active, fiscalyear_id, companies_id, zone_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values (@p0, @p1, 394, 396, 'Customer Gamma', @p2, 1, 1, 1, 1, 14001, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)", NextId("customers", "customer_id"), NextDisplay("customers", 394), Gamma)
        Scalar("delete from vouchers_d where voucher_id in (select voucher_id from vouchers_m where description in ('Gamma pays', 'Gamma charged')); delete from vouchers_m where description in ('Gamma pays', 'Gamma charged')")
        ' The receipt is numbered as type 302 and the charge as type 301.
        Dim M As Long = NextId("vouchers_m", "voucher_id"), D As Long = NextId("vouchers_d", "voucher_id2"), Receipt As Long = NextDisplay("vouchers_m", 302), Journal As Long = NextDisplay("vouchers_m", 301)
        Scalar("insert into vouchers_m (voucher_id, display_id, description, dated, fiscalyear_id, companies_id, vouchertype_id, vno_prefix, vno_suffix, posted) values " &
               "(@p0, @p1, 'Gamma pays', '2026-08-01', 1, 1, 302, 'RV', '', 1), (@p0+1, @p2, 'Gamma charged', '2026-09-01', 1, 1, 301, 'JV', '', 1)", M, Receipt, Journal)
        ' The receipt credits Gamma 1200 (−1200), and the charge debits Gamma 300.
        Scalar("insert into vouchers_d (voucher_id, voucher_id2, coa_id, currency_id, amount, narration) values (@p0, @p1, @p2, 390, 1200, ''), " &
               "(@p0, @p1+1, @p3, 390, -1200, ''), (@p0+1, @p1+2, @p3, 390, 300, ''), (@p0+1, @p1+3, @p4, 390, -300, '')", M, D, Account("Cash in Hand"), Gamma, Account("City Bank"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Cheque Receipts", "call", "FinanceTests.PartyLedgerScenario",
                                   "open", "Complaints", "call", "FinanceTests.PartyLedgerScenario", "open", "Subscriptions", "call", "FinanceTests.PartyLedgerScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        For Each Screen As String In {"Frm_ChequeReceiptIssue", "Frm_Complain", "Frm_Subscription"}
            ' 5000 − 1200 + 300 = 4100, and the same line is expected from each of the three
            ' screens.
            Assert.Contains("LEDGER " & Screen & ": 5,000.00 | RV" & Receipt & " -1,200.00 | JV" & Journal & " 300.00 BALANCE: 4,100.00", Output)
        Next
    End Sub
    ' --- A party entered in Finance Parties (list 394) and a subscribable entered in its
    ' screen take a receipt, a cheque and a subscription, each made in its screen (the schedules are
    ' the invoices' customers'). ---
    Public Shared Sub NewPartyScenario()
        Dim F As Global.DORNEMEX.Frm_Customers3 = Screen(Of Global.DORNEMEX.Frm_Customers3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Screen Party"
        ' The party gets only a name. The rest is the screen's defaults.
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    ' Saved with the revenue account its Add starts with (the seed's LedgerAcc_CoaId).
    Public Shared Sub NewSubscribableScenario()
        Dim F As Global.DORNEMEX.Frm_Subscribables = Screen(Of Global.DORNEMEX.Frm_Subscribables)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "Screen Service"
        F.Txt_Subscription.Text = "500"
        ' Only a name and a price of 500 are given.
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    Public Shared Sub NewPartyReceiptScenario()
        Dim V As Global.DORNEMEX.Frm_PaymentReceiptVoucher3 = Screen(Of Global.DORNEMEX.Frm_PaymentReceiptVoucher3)()
        V.Tb_Add.PerformClick() : Pump()
        OnDialog(Of Global.DORNEMEX.Frm_PaymentReceiptVoucherAddEdit3)(
            Sub(D)
                Invoice4Tests.PickFrom(D.SlcMultiCombo_Books, "Cash in Hand")
                ' The party is picked by name in the line dialog, as a user would.
                Invoice4Tests.PickFrom(D.SlcMultiCombo_Coa, "Screen Party")
                D.Txt_Amount.Text = "1000"
                D.Txt_Narration.Text = "Screen pays"
                Press(D.Cmd_Save)
            End Sub)
        V.Tb_AddJVd.PerformClick() : Pump()
        V.Tb_Save.PerformClick() : Pump()
    End Sub

    Public Shared Sub NewPartyChequeScenario()
        Dim C As Global.DORNEMEX.Frm_ChequeReceiptIssue = Screen(Of Global.DORNEMEX.Frm_ChequeReceiptIssue)()
        C.Tb_Add.PerformClick() : Pump()
        Invoice4Tests.PickFrom(C.SlcMultiCombo_Customer, "Screen Party")
        ' A single post-dated cheque of 2500 for the party.
        ChequeLine(C, "2500", "CHQ-S1")
        C.Tb_Save.PerformClick() : Pump()
    End Sub

    ' Saved without remarks; then the party's ledger of the subscription screen.
    Public Shared Sub NewPartySubscriptionScenario()
        Dim F As Global.DORNEMEX.Frm_Subscription = Screen(Of Global.DORNEMEX.Frm_Subscription)()
        F.Tb_Add.PerformClick() : Pump()
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Customer, "Screen Party")
        ' The service is found by name: 500, quantity 1.
        SubscriptionLine(F, CStr(Scalar("select max(subscribable_id) from subscribables where subscribable_name='Screen Service'")), "Screen Service", "500", "1")
        F.Tb_Save.PerformClick() : Pump()
        Press(F.Cmd_ShowPartyLedger)
        ' The Fact expects the 1000 receipt in the ledger, with a balance of −1000.
        Console.WriteLine("LEDGER: " & String.Join(" | ", F.Grd_PartyLedger.Rows.Cast(Of DataGridViewRow).Select(Function(R) Trim(R.Cells(2).Value & " " & R.Cells(3).Value))) & " BALANCE: " & F.Lbl_PartyBalance.Text)
    End Sub

    <Fact>
    Public Sub PartyEnteredInItsScreenTakesAReceiptAChequeAndASubscription()
        MakeAccounts()
        Dim Output As String = Run("login", "admin", "admin", "open", "Finance Parties", "call", "FinanceTests.NewPartyScenario",
                                   "open", "Subscribables", "call", "FinanceTests.NewSubscribableScenario",
                                   "open", "Receipt Voucher", "call", "FinanceTests.NewPartyReceiptScenario", "open", "Cheque Receipts", "call", "FinanceTests.NewPartyChequeScenario",
                                   "open", "Subscriptions", "call", "FinanceTests.NewPartySubscriptionScenario", "quit")
        ' All ids are read before any assertion, so the Finally block can remove what the run
        ' made.
        Dim Party As Object = Scalar("select max(customer_id) from customers where customer_name='Screen Party' and vouchertype_id=394")
        Dim Coa As Object = Scalar("select customer_coaid from customers where customer_id=@p0", Party)
        Dim Service As Object = Scalar("select max(subscribable_id) from subscribables where subscribable_name='Screen Service'")
        Dim Voucher As Object = Scalar("select max(voucher_id) from vouchers_d where coa_id=@p0", Coa)
        Dim Cheque As Object = Scalar("select max(ChequeReceiveIssueM_id) from chequereceiveissue_m where customer_id=@p0", Party)
        Dim Subscription As Object = Scalar("select max(subscriptionm_id) from subscription_m where customer_id=@p0", Party)
        Try
            Assert.DoesNotContain("ERROR:", Output)
            ' The subscribable kept the account its Add started with.
            Assert.Equal(9602L, CLng(Scalar("select subscribable_coaid from subscribables where subscribable_id=@p0", Service)))
            ' The party's account was credited with the receipt's 1000.
            Assert.Equal(-1000D, CDec(Scalar("select sum(amount) from vouchers_d where coa_id=@p0", Coa)))
            Assert.Equal(2500D, Math.Abs(CDec(Scalar("select sum(Chq_Amount) from chequereceiveissue_d where ChequeReceiveIssueM_id=@p0", Cheque))))
            ' 6000 is twelve times the service's 500.
            Assert.Equal(6000D, CDec(Scalar("select sum(amount) from subscription_duedates where customer_id=@p0", Party)))
            Assert.Matches("LEDGER: .*-1,000\.00 BALANCE: -1,000\.00", Output)
        Finally
            ' Due dates go first, then lines, then the subscription.
            Scalar("delete from subscription_duedates where customer_id=@p0; delete from subscription_d where subscriptionm_id=@p1; delete from subscription_m where subscriptionm_id=@p1", Party, Subscription)
            Scalar("delete from chequereceiveissue_d where ChequeReceiveIssueM_id=@p0; delete from chequereceiveissue_m where ChequeReceiveIssueM_id=@p0", Cheque)
            Scalar("delete from vouchers_d where voucher_id=@p0; delete from vouchers_m where voucher_id=@p0", Voucher)
            Scalar("delete from subscribables where subscribable_id=@p0; delete from customers where customer_id=@p1; delete from coa where coa_id=@p2", Service, Party, Coa)
        End Try
    End Sub
End Class
