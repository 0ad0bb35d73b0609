Imports System.Reflection

' Issues 12-14 (finance): vouchers, journal, post-dated cheques, receipts, cheques, schedules,
' subscriptions and costing, each run from the program's start through its own screens.
Public Class FinanceTests
    ' Types text into the in-cell editor the grid opened and leaves it with a key, as a user does.
    Private Shared Sub TypeInCell(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String, ByVal Text As String, ByVal Leave As Keys)
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        Pump(0.2)
        Dim Editor As TextBox = Grid.Parent.Controls.Cast(Of Control).Where(Function(C) C.Name = "Holder_TxtBox").SelectMany(Function(C) C.Controls.OfType(Of TextBox)).Last
        Editor.Text = Text
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Editor, {New KeyEventArgs(Leave)})
        Pump(0.2)
    End Sub

    ' Keeps the screen up for a look by hand when FINANCE_HOLD names seconds.
    Private Shared Sub Hold()
        Dim Seconds As String = Environment.GetEnvironmentVariable("FINANCE_HOLD")
        If Seconds <> "" Then Pump(CDbl(Seconds))
    End Sub

    ' --- Frm_JV_Pending (issue 12, job 5) ---
    Public Shared Sub PendingChequesScenario()
        Dim F As Global.DORNEMEX.Frm_JV_Pending = Screen(Of Global.DORNEMEX.Frm_JV_Pending)()
        F.Txt_Description.Text = "Cheques of week 1"
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Description.Text = "Cheques of week 1"
        F.Tb_AddJVd.PerformClick() : Pump()
        F.Tb_AddJVd.PerformClick() : Pump()
        TypeInCell(F.Grd_JV, 0, "Chq. No.", "100201", Keys.Down)
        TypeInCell(F.Grd_JV, 0, "Amount", "1500", Keys.Down)
        TypeInCell(F.Grd_JV, 1, "Chq. No.", "100202", Keys.Up)
        TypeInCell(F.Grd_JV, 1, "Amount", "2500", Keys.Up)
        TypeInCell(F.Grd_JV, 1, "Bank Name", "City Bank", Keys.Up)
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("TOTAL: " & F.Txt_AmountTotal.Text)
        Hold()
        F.Tb_find.PerformClick() : Pump()
        F.Txt_AmountFrom.Text = "2000"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        Press(F.Cmd_PrintSummary)
        Pump(0.5)
    End Sub

    <Fact>
    Public Sub PendingChequeRegisterSavesItsLinesAndSearches()
        Dim Output As String = Run("login", "admin", "admin", "open", "Post-dated Cheques", "call", "FinanceTests.PendingChequesScenario", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("RESULTS: 1", Output)
        Dim Id As Object = Scalar("select max(voucher_id) from vouchers_m_pending where vouchertype_id=303")
        Assert.Equal(2L, CLng(Scalar("select count(*) from vouchers_d_pending where voucher_id=@p0", Id)))
        Assert.Equal(4000D, CDec(Scalar("select sum(amount) from vouchers_d_pending where voucher_id=@p0", Id)))
        Assert.Equal("City Bank", CStr(Scalar("select Bank_Name from vouchers_d_pending where voucher_id=@p0 and chq_detail='100202'", Id)))
    End Sub
End Class
