' Renumbers chart-of-accounts rows for the chosen company and fiscal year whose coa_id is at or
' above 2147483647, giving each the lowest ids not already in coa. It writes old/new pairs into
' coa_reindex, then rewrites every column listed in coa_fk before changing the coa row itself. The
' button handler does both phases in sequence on the UI thread. DoWork, RunWorkerCompleted and the
' status timer form a parallel path that shares rowPosition, ds_items, RowStatus and the counters:
' each worker claims the next row index, and the timer rebuilds the grid and totals from RowStatus
' until nothing is queued or started.
Imports MySql.Data.MySqlClient
Public Class Frm_Reindex_Coa
    ''' <summary>
    ''' Mapping rows that DoWork and RunWorkerCompleted index by rowPosition; the button handler
    ''' declares its own local of the same name.
    ''' </summary>
    Dim ds_items As DataSet
    ''' <summary>
    ''' Starts at -1 so the first DoWork increment claims row 0.
    ''' </summary>
    Dim rowPosition As Integer = -1
    ''' <summary>
    ''' Per-row slots: (0,0,0,i) holds the status code, (0,0,1,i) the start time and (0,1,1,i) the
    ''' finish time.
    ''' </summary>
    Dim RowStatus(-1, -1, -1, -1) As Object '0=Queued 1=Started 2=Finished
    ''' <summary>
    ''' Running totals changed by DoWork; the timer shows the separately recounted
    ''' Queued2/Started2/Finished2 instead.
    ''' </summary>
    Dim Queued As Integer
    Dim Started As Integer
    Dim Finished As Integer
    Dim Queued2 As Integer
    Dim Started2 As Integer
    Dim Finished2 As Integer
    Dim StartTime As Date
    Dim EndTime As Date
    ''' <summary>
    ''' Set to 50 on load, matching the fifty BackgroundWorker instances wired to the shared
    ''' handlers.
    ''' </summary>
    Dim MaxParallelUpdates As Integer

    ''' <summary>
    ''' Runs the whole reindex synchronously and reports the elapsed time when both phases end.
    ''' </summary>
    Private Sub Cmd_UpdateAverageCosting_Click(sender As Object, e As EventArgs) Handles Cmd_UpdateAverageCosting.Click


        StartTime = Now()
        Dim count As Long = 0

        ' Clears earlier mappings, so every click builds a fresh old-to-new list rather than
        ' resuming.
        ExecuteQuery("delete from coa_reindex")

        ' Descending order means the largest old id receives the smallest free new id.
        Dim ds As DataSet = MyDataSet("select coa_id from coa where coa_id>=2147483647 and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " order by coa_id desc ", "coa")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
NextCount:
            count = count + 1
            ' Shows progress as index/last index plus the old and the proposed id; DoEvents keeps
            ' the form repainting during the long loop.
            Label1.Text = i & "/" & ds.Tables(0).Rows.Count - 1 & "      Old:" & ds.Tables(0).Rows(i).Item(0) & "      New: " & count
            Application.DoEvents()
            ' The existence check covers the whole coa table, not just this company and year.
            ' Example: if ids 1 and 2 exist, count 1 and 2 jump back to NextCount and the row gets
            ' 3.
            Dim ds2 As DataSet = MyDataSet("select coa_id from coa where coa_id=" & count, "coa")
            If ds2.Tables(0).Rows.Count > 0 Then
                GoTo NextCount
            End If
            ' New ids are only recorded here, not yet applied to coa, but count only grows, so no
            ' two mappings share a new id.
            ExecuteQuery("insert into coa_reindex (Coa_Id_Old,Coa_Id_New) values (" & ds.Tables(0).Rows(i).Item(0) & "," & count & ")")
        Next


        ' Only undone mappings are read, so a row already marked done=1 is not applied twice.
        Dim ds_items As DataSet = MyDataSetWithConn("select * from coa_reindex where done=0", "coa_reindex", conn)
        For p As Integer = 0 To ds_items.Tables(0).Rows.Count - 1
            ' coa_fk lists each table and column that stores a coa_id; it is reloaded for every
            ' mapping.
            Dim ds_fk As DataSet = MyDataSetWithConn("select * from coa_fk", "coa_fk", conn)
            For i3 As Integer = 0 To ds_fk.Tables(0).Rows.Count - 1
                ' Rewrites references from the old id to the new one in each listed column before
                ' the coa row changes.
                ExecuteQueryWithConn("update " & ds_fk.Tables(0).Rows(i3).Item("fk_TableName") & " set " & ds_fk.Tables(0).Rows(i3).Item("fk_FieldName") & "=" & ds_items.Tables(0).Rows(p).Item("Coa_Id_New") & " where " & ds_fk.Tables(0).Rows(i3).Item("fk_FieldName") & "=" & ds_items.Tables(0).Rows(p).Item("Coa_Id_Old"), conn)
                Label1.Text = p & "-" & i3
                Application.DoEvents()
            Next
            ' The coa row itself is renumbered only after all its references have moved.
            ExecuteQueryWithConn("update coa set coa_id=" & ds_items.Tables(0).Rows(p).Item("Coa_Id_New") & " where coa_id=" & ds_items.Tables(0).Rows(p).Item("Coa_Id_Old"), conn)
            ' Marking done last means a row is flagged only after all of its updates ran.
            ExecuteQueryWithConn("update coa_reindex set done=1 where Coa_Id_Old=" & ds_items.Tables(0).Rows(p).Item("Coa_Id_Old"), conn)
        Next

        EndTime = Now()

        ' DateDiff by minute counts minute boundaries crossed, so 10:59:50 to 11:00:10 reports 1
        ' minute.
        MsgBox("Started at: " & FormatDateTime(StartTime, DateFormat.ShortTime) & vbNewLine & "Finished at: " & FormatDateTime(EndTime, DateFormat.ShortTime) & vbNewLine & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each worker call claims the next mapping index from rowPosition and applies that single
    ''' mapping on its own MySQL connection.
    ''' </summary>
    Private Sub DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork, BackgroundWorker10.DoWork, BackgroundWorker11.DoWork, BackgroundWorker12.DoWork, BackgroundWorker13.DoWork, BackgroundWorker14.DoWork, BackgroundWorker15.DoWork, BackgroundWorker16.DoWork, BackgroundWorker17.DoWork, BackgroundWorker18.DoWork, BackgroundWorker19.DoWork, BackgroundWorker2.DoWork, BackgroundWorker20.DoWork, BackgroundWorker21.DoWork, BackgroundWorker22.DoWork, BackgroundWorker23.DoWork, BackgroundWorker24.DoWork, BackgroundWorker25.DoWork, BackgroundWorker26.DoWork, BackgroundWorker27.DoWork, BackgroundWorker28.DoWork, BackgroundWorker29.DoWork, BackgroundWorker3.DoWork, BackgroundWorker30.DoWork, BackgroundWorker31.DoWork, BackgroundWorker32.DoWork, BackgroundWorker33.DoWork, BackgroundWorker34.DoWork, BackgroundWorker35.DoWork, BackgroundWorker36.DoWork, BackgroundWorker37.DoWork, BackgroundWorker38.DoWork, BackgroundWorker39.DoWork, BackgroundWorker4.DoWork, BackgroundWorker40.DoWork, BackgroundWorker41.DoWork, BackgroundWorker42.DoWork, BackgroundWorker43.DoWork, BackgroundWorker44.DoWork, BackgroundWorker45.DoWork, BackgroundWorker46.DoWork, BackgroundWorker47.DoWork, BackgroundWorker48.DoWork, BackgroundWorker49.DoWork, BackgroundWorker5.DoWork, BackgroundWorker50.DoWork, BackgroundWorker6.DoWork, BackgroundWorker7.DoWork, BackgroundWorker8.DoWork, BackgroundWorker9.DoWork

        rowPosition = rowPosition + 1
        Dim RP As Integer = rowPosition


        ' Once the claimed index is past the last row, the worker asks its sender to cancel and
        ' does no work.
        If ds_items.Tables(0).Rows.Count - 1 < RP Then
            'If all items were processed
            sender.CancelAsync()
            Exit Sub
        End If


        'If the item for this thread was Already handled, then skip
        If RowStatus(0, 0, 0, RP) <> 0 Then
            Exit Sub
        End If

        Dim conn As New MySqlConnection(myConnectionString)
        conn.Open()


        ' Reads the mapping again by its old id, so this loop covers only rows with that
        ' Coa_Id_Old.
        Dim ds As DataSet = MyDataSetWithConn("select * from coa_reindex where Coa_Id_Old=" & ds_items.Tables(0).Rows(RP).Item("Coa_Id_Old"), "coa_reindex", conn)
        For p As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim ds_fk As DataSet = MyDataSetWithConn("select * from coa_fk", "coa_fk", conn)
            For i3 As Integer = 0 To ds_fk.Tables(0).Rows.Count - 1
                ' Same order as the button path: foreign-key columns first, then coa, then the
                ' done flag.
                ExecuteQueryWithConn("update " & ds_fk.Tables(0).Rows(i3).Item("fk_TableName") & " set " & ds_fk.Tables(0).Rows(i3).Item("fk_FieldName") & "=" & ds.Tables(0).Rows(p).Item("Coa_Id_New") & " where " & ds_fk.Tables(0).Rows(i3).Item("fk_FieldName") & "=" & ds.Tables(0).Rows(p).Item("Coa_Id_Old"), conn)
                Application.DoEvents()
            Next
            ExecuteQueryWithConn("update coa set coa_id=" & ds.Tables(0).Rows(p).Item("Coa_Id_New") & " where coa_id=" & ds.Tables(0).Rows(p).Item("Coa_Id_Old"), conn)
            ExecuteQueryWithConn("update coa_reindex set done=1 where Coa_Id_Old=" & ds.Tables(0).Rows(p).Item("Coa_Id_Old"), conn)
        Next

        ' Status moves 0, then 1 with a start time, then 2 with a finish time, all after the
        ' database work; Started rises and falls again, so it ends at its earlier value.
        Queued -= 1
        Started += 1
        RowStatus(0, 0, 0, RP) = 1
        RowStatus(0, 0, 1, RP) = Now2()

        RowStatus(0, 0, 0, RP) = 2
        RowStatus(0, 1, 1, RP) = Now2()


        Finished += 1
        Started -= 1

        ' The per-call connection is closed and disposed once the mapping and its bookkeeping are
        ' finished.
        conn.Close()
        conn.Dispose()
    End Sub

    ''' <summary>
    ''' Receives progress events from all fifty workers and does nothing with them.
    ''' </summary>
    Private Sub ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged, BackgroundWorker10.ProgressChanged, BackgroundWorker11.ProgressChanged, BackgroundWorker12.ProgressChanged, BackgroundWorker13.ProgressChanged, BackgroundWorker14.ProgressChanged, BackgroundWorker15.ProgressChanged, BackgroundWorker16.ProgressChanged, BackgroundWorker17.ProgressChanged, BackgroundWorker18.ProgressChanged, BackgroundWorker19.ProgressChanged, BackgroundWorker2.ProgressChanged, BackgroundWorker20.ProgressChanged, BackgroundWorker21.ProgressChanged, BackgroundWorker22.ProgressChanged, BackgroundWorker23.ProgressChanged, BackgroundWorker24.ProgressChanged, BackgroundWorker25.ProgressChanged, BackgroundWorker26.ProgressChanged, BackgroundWorker27.ProgressChanged, BackgroundWorker28.ProgressChanged, BackgroundWorker29.ProgressChanged, BackgroundWorker3.ProgressChanged, BackgroundWorker30.ProgressChanged, BackgroundWorker31.ProgressChanged, BackgroundWorker32.ProgressChanged, BackgroundWorker33.ProgressChanged, BackgroundWorker34.ProgressChanged, BackgroundWorker35.ProgressChanged, BackgroundWorker36.ProgressChanged, BackgroundWorker37.ProgressChanged, BackgroundWorker38.ProgressChanged, BackgroundWorker39.ProgressChanged, BackgroundWorker4.ProgressChanged, BackgroundWorker40.ProgressChanged, BackgroundWorker41.ProgressChanged, BackgroundWorker42.ProgressChanged, BackgroundWorker43.ProgressChanged, BackgroundWorker44.ProgressChanged, BackgroundWorker45.ProgressChanged, BackgroundWorker46.ProgressChanged, BackgroundWorker47.ProgressChanged, BackgroundWorker48.ProgressChanged, BackgroundWorker49.ProgressChanged, BackgroundWorker5.ProgressChanged, BackgroundWorker50.ProgressChanged, BackgroundWorker6.ProgressChanged, BackgroundWorker7.ProgressChanged, BackgroundWorker8.ProgressChanged, BackgroundWorker9.ProgressChanged

    End Sub

    ''' <summary>
    ''' Keeps each worker cycling: when a run finishes it restarts the same worker, which claims the
    ''' next row, until rowPosition passes the last row.
    ''' </summary>
    Private Sub RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted, BackgroundWorker10.RunWorkerCompleted, BackgroundWorker11.RunWorkerCompleted, BackgroundWorker12.RunWorkerCompleted, BackgroundWorker13.RunWorkerCompleted, BackgroundWorker14.RunWorkerCompleted, BackgroundWorker15.RunWorkerCompleted, BackgroundWorker16.RunWorkerCompleted, BackgroundWorker17.RunWorkerCompleted, BackgroundWorker18.RunWorkerCompleted, BackgroundWorker19.RunWorkerCompleted, BackgroundWorker2.RunWorkerCompleted, BackgroundWorker20.RunWorkerCompleted, BackgroundWorker21.RunWorkerCompleted, BackgroundWorker22.RunWorkerCompleted, BackgroundWorker23.RunWorkerCompleted, BackgroundWorker24.RunWorkerCompleted, BackgroundWorker25.RunWorkerCompleted, BackgroundWorker26.RunWorkerCompleted, BackgroundWorker27.RunWorkerCompleted, BackgroundWorker28.RunWorkerCompleted, BackgroundWorker29.RunWorkerCompleted, BackgroundWorker3.RunWorkerCompleted, BackgroundWorker30.RunWorkerCompleted, BackgroundWorker31.RunWorkerCompleted, BackgroundWorker32.RunWorkerCompleted, BackgroundWorker33.RunWorkerCompleted, BackgroundWorker34.RunWorkerCompleted, BackgroundWorker35.RunWorkerCompleted, BackgroundWorker36.RunWorkerCompleted, BackgroundWorker37.RunWorkerCompleted, BackgroundWorker38.RunWorkerCompleted, BackgroundWorker39.RunWorkerCompleted, BackgroundWorker4.RunWorkerCompleted, BackgroundWorker40.RunWorkerCompleted, BackgroundWorker41.RunWorkerCompleted, BackgroundWorker42.RunWorkerCompleted, BackgroundWorker43.RunWorkerCompleted, BackgroundWorker44.RunWorkerCompleted, BackgroundWorker45.RunWorkerCompleted, BackgroundWorker46.RunWorkerCompleted, BackgroundWorker47.RunWorkerCompleted, BackgroundWorker48.RunWorkerCompleted, BackgroundWorker49.RunWorkerCompleted, BackgroundWorker5.RunWorkerCompleted, BackgroundWorker50.RunWorkerCompleted, BackgroundWorker6.RunWorkerCompleted, BackgroundWorker7.RunWorkerCompleted, BackgroundWorker8.RunWorkerCompleted, BackgroundWorker9.RunWorkerCompleted
        If ds_items.Tables(0).Rows.Count - 1 < rowPosition Then
            'If all items were processed 
            sender.CancelAsync()
            Exit Sub
        End If

        'Start a new background worker
        sender.RunWorkerAsync()
    End Sub


    ''' <summary>
    ''' Rebuilds the grid and the three totals from RowStatus on every tick, and ends the run when
    ''' nothing is queued or started.
    ''' </summary>
    Private Sub Tmr_UpdateStatus_Tick(sender As Object, e As EventArgs) Handles Tmr_UpdateStatus.Tick
        Dim RecentStatus As String = ""
        Dim i As Integer = 0

        Queued2 = 0
        Started2 = 0
        Finished2 = 0
        ' Treats each row as four RowStatus slots, so Length divided by 4 gives the row count.
        For i = 0 To RowStatus.Length / 4 - 1
            Grd_Results.Rows(i).Cells(0).Value = i
            ' A status other than 0, 1 or 2 keeps the label from the previous row.
            Select Case (RowStatus(0, 0, 0, i))
                Case 0
                    RecentStatus = "Queued..."
                    Queued2 += 1
                Case 1
                    RecentStatus = ".Started"
                    Started2 += 1
                Case 2
                    RecentStatus = "..Finished"
                    Finished2 += 1
            End Select
            Grd_Results.Rows(i).Cells(1).Value = RecentStatus
            Grd_Results.Rows(i).Cells(2).Value = RowStatus(0, 0, 1, i)
            Grd_Results.Rows(i).Cells(3).Value = RowStatus(0, 1, 1, i)
        Next

        Lbl_Queued.Text = Queued2
        Lbl_Started.Text = Started2
        Lbl_Finished.Text = Finished2

        ' When only finished rows remain, the button is re-enabled, the timer stops and the
        ' elapsed time is shown once.
        If Queued2 = 0 And Started2 = 0 Then
            Cmd_UpdateAverageCosting.Enabled = True
            Tmr_UpdateStatus.Enabled = False
            EndTime = Now()

            MsgBox("Started at: " & FormatDateTime(StartTime, DateFormat.ShortTime) & vbNewLine & "Finished at: " & FormatDateTime(EndTime, DateFormat.ShortTime) & vbNewLine & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
        End If

    End Sub

    Private Sub Frm_Reindex_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MaxParallelUpdates = 50

        ' Fills the company and fiscal-year lists that scope the query in the button handler.
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")

        fill_users()

    End Sub

    Private Sub fill_users()
        ' User id 1 may pick any user; anyone else sees only their own entry.
        If CurrentUser_Id = 1 Then
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " order by users.user_name", "")
        Else
            FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " where user_id=" & CurrentUser_Id & " order by users.user_name", "")
        End If
    End Sub

    Private Sub Cmb_User_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_User.SelectedIndexChanged
        ' Skips calls where SelectedValue is not yet a number, such as while the list is still
        ' being bound.
        If Not IsNumeric(Cmb_User.SelectedValue) Then
            Exit Sub
        End If

        Dim ds As DataSet = MyDataSet("select * from users where user_id=" & Cmb_User.SelectedValue, "users")
        If ds.Tables(0).Rows.Count > 0 Then
            ' Selects the chosen user's stored company and fiscal year in the two scope combos.
            ShowComboText(Cmb_Company, CLng(ds.Tables(0).Rows(0).Item("company_id")))
            ShowComboText(Cmb_FiscalYear, CLng(ds.Tables(0).Rows(0).Item("fiscalyear_id")))

        End If
    End Sub
End Class
