Imports MySql.Data.MySqlClient
Public Class Frm_Reindex_Customers
    Dim ds_items As DataSet
    ''' <summary>
    ''' Shared claim cursor for the parallel workers: it starts at -1 so the first increment in
    ''' DoWork hands out row 0 of ds_items, and RunWorkerCompleted compares it with the last row
    ''' index to decide whether to restart a worker.
    ''' </summary>
    Dim rowPosition As Integer = -1
    ''' <summary>
    ''' Per-row status table with shape 1×2×2×rows. (0,0,0,r) holds 0 for queued, 1 for started and
    ''' 2 for finished; (0,0,1,r) holds the start stamp and (0,1,1,r) the finish stamp. It is
    ''' declared with zero-length dimensions, so Length is 0 until it is resized.
    ''' </summary>
    Dim RowStatus(,,,) As Object = New Object(-1, -1, -1, -1) {}
    ''' <summary>
    ''' Queued, Started and Finished are moved by DoWork as rows complete. Queued2, Started2 and
    ''' Finished2 are recounted from RowStatus on every timer tick and drive the labels.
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
    ''' Set to 50 in the Load handler, the same as the number of BackgroundWorker components wired
    ''' to DoWork.
    ''' </summary>
    Dim MaxParallelUpdates As Integer


    ''' <summary>
    ''' Runs the reindex on the UI thread. It picks customers of the selected company and fiscal
    ''' year whose id is at or above 2147483647, maps each to the next unused low id in
    ''' customers_reindex, then rewrites every referencing column listed in customers_fk and finally
    ''' the customer row itself.
    ''' </summary>
    Private Sub Cmd_UpdateAverageCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_UpdateAverageCosting.Click
        StartTime = Now()

        ' NewID is never reset between customers, so candidates only grow and no new id is handed
        ' out twice. For example, if ids 1 and 2 are taken, the first customer gets 3 and the next
        ' starts probing at 4.
        Dim NewID As Long
        NewID = 0

        '00/Remove the people with a customer_id>2147483647  as that exceeds the limits of int->but they still need to get an ID from the sequence
        ExecuteQuery("delete from customers_reindex")
        Dim ds As DataSet
        ' The comparison is >=, so an id of exactly 2147483647 is included. The descending order
        ' gives the highest old id the lowest new id.
        ds = Common.MyDataSet("select customer_id from customers where customer_id>=2147483647  and " & _
                              "companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " order by customer_id desc ", "customers")

        '03/Calculate the new ID for each item and insert it into the reindex table
        For c As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim ds2 As DataSet
            ' The increment comes before the check, so the first candidate is 1. The probe looks
            ' at customers across every company and fiscal year, so a new id is skipped if any
            ' customer row already holds it.
            Do
                NewID = NewID + 1
                ' Shows the current index over the last index, e.g. "4/9" on the fifth of ten
                ' customers.
                Label1.Text = c & "/" & ds.Tables(0).Rows.Count - 1 & "      Old:" & ds.Tables(0).Rows(c).Item(0) & "      New: " & NewID
                ' Pumps window messages so the label repaints during the long loop; the same
                ' applies to the later DoEvents calls.
                Application.DoEvents()
                '01/Check if the id is free, and if it is not, skip
                '00/check if the current new id is already taken by someone else
                ds2 = Common.MyDataSet("select customer_id from customers where customer_id=" & NewID, "customers")
            Loop While ds2.Tables(0).Rows.Count > 0
            '02/mark it as the new id
            ExecuteQuery("insert into customers_reindex (customer_id_Old,customer_id_New) values (" & ds.Tables(0).Rows(c).Item(0) & "," & NewID & ")")
        Next
        ' Customers_reindex was emptied at the start of the handler, so every mapping inserted
        ' above has done=0 and is picked up here.
        Dim ds3 As DataSet
        ds3 = Common.MyDataSetWithConn("select * from customers_reindex where done=0", "customers_reindex", Common.conn)
        For c1 As Integer = 0 To ds3.Tables(0).Rows.Count - 1
            Dim ds4 As DataSet
            ' Each customers_fk row names a table and column holding a customer id. Every one of
            ' them is rewritten from the old id to the new id before the customer row itself is
            ' changed.
            ds4 = Common.MyDataSetWithConn("select * from customers_fk", "customers_fk", Common.conn)
            For c2 As Integer = 0 To ds4.Tables(0).Rows.Count - 1
                '*Change the id of the referential columns
                ExecuteQueryWithConn("update " & ds4.Tables(0).Rows(c2).Item("fk_TableName") & " set " & ds4.Tables(0).Rows(c2).Item("fk_FieldName") & "=" & ds3.Tables(0).Rows(c1).Item("customer_id_New") & " where " & ds4.Tables(0).Rows(c2).Item("fk_FieldName") & "=" & ds3.Tables(0).Rows(c1).Item("customer_id_Old"), conn)
                ' Shows the mapping index and the referencing-column index being processed.
                Label1.Text = c1 & "-" & c2
                Application.DoEvents()
            Next
            '*Change the id itself
            ExecuteQueryWithConn("update customers set customer_id=" & ds3.Tables(0).Rows(c1).Item("customer_id_New") & " where customer_id=" & ds3.Tables(0).Rows(c1).Item("customer_id_Old"), conn)
            '*Delete marker
            ExecuteQueryWithConn("update customers_reindex set done=1 where customer_id_Old=" & ds3.Tables(0).Rows(c1).Item("customer_id_Old"), conn)
        Next

        ' The elapsed figure comes from DateDiff in minutes between the two stamps.
        EndTime = Now()
        MsgBox("Started at: " & FormatDateTime(StartTime, DateFormat.ShortTime) & _
          vbNewLine & "Finished at: " & FormatDateTime(EndTime, DateFormat.ShortTime) & _
          vbNewLine & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")

    End Sub

    ''' <summary>
    ''' Shared DoWork body for all 50 workers, run off the UI thread. Each call claims one ds_items
    ''' row through rowPosition and applies that row's mapping to the referencing columns and the
    ''' customer row. It then stamps RowStatus and updates the counters; RunWorkerCompleted restarts
    ''' the worker for the next row.
    ''' </summary>
    Private Sub DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _
            BackgroundWorker1.DoWork, BackgroundWorker2.DoWork, BackgroundWorker3.DoWork, BackgroundWorker4.DoWork, BackgroundWorker5.DoWork, _
            BackgroundWorker6.DoWork, BackgroundWorker7.DoWork, BackgroundWorker8.DoWork, BackgroundWorker9.DoWork, BackgroundWorker10.DoWork, _
            BackgroundWorker11.DoWork, BackgroundWorker12.DoWork, BackgroundWorker13.DoWork, BackgroundWorker14.DoWork, BackgroundWorker15.DoWork, _
            BackgroundWorker16.DoWork, BackgroundWorker17.DoWork, BackgroundWorker18.DoWork, BackgroundWorker19.DoWork, BackgroundWorker20.DoWork, _
            BackgroundWorker21.DoWork, BackgroundWorker22.DoWork, BackgroundWorker23.DoWork, BackgroundWorker24.DoWork, BackgroundWorker25.DoWork, _
            BackgroundWorker26.DoWork, BackgroundWorker27.DoWork, BackgroundWorker28.DoWork, BackgroundWorker29.DoWork, BackgroundWorker30.DoWork, _
            BackgroundWorker31.DoWork, BackgroundWorker32.DoWork, BackgroundWorker33.DoWork, BackgroundWorker34.DoWork, BackgroundWorker35.DoWork, _
            BackgroundWorker36.DoWork, BackgroundWorker37.DoWork, BackgroundWorker38.DoWork, BackgroundWorker39.DoWork, BackgroundWorker40.DoWork, _
            BackgroundWorker41.DoWork, BackgroundWorker42.DoWork, BackgroundWorker43.DoWork, BackgroundWorker44.DoWork, BackgroundWorker45.DoWork, _
            BackgroundWorker46.DoWork, BackgroundWorker47.DoWork, BackgroundWorker48.DoWork, BackgroundWorker49.DoWork, BackgroundWorker50.DoWork
        ' The claimed index is copied into CurrentRow so that later lines keep using this row
        ' while other workers advance rowPosition.
        rowPosition = rowPosition + 1
        Dim CurrentRow As Integer = rowPosition
        ' With 3 rows (indexes 0 to 2), a claim of 3 gives 2 < 3, so the worker stops instead of
        ' reading past the table.
        If ds_items.Tables(0).Rows.Count - 1 < CurrentRow Then
            sender.CancelAsync()
            Exit Sub
        End If
        'We check if it is processed already, because it might already be processed because this function is run by all threads simultaneously
        If RowStatus(0, 0, 0, CurrentRow) <> 0 Then
            Exit Sub
        End If

        ' Each call opens its own connection instead of using Common.conn, because up to 50
        ' workers run at once; it is closed and disposed at the end of the method.
        Dim conn1 As MySqlConnection
        conn1 = New MySqlConnection(myConnectionString)
        conn1.Open()
        ' Mappings are looked up by old id; the click handler inserts one row per old id.
        Dim ds2 As DataSet = MyDataSetWithConn("select * from customers_reindex where customer_id_Old=" & ds_items.Tables(0).Rows(CurrentRow).Item("customer_id_Old"), "customers_reindex", conn1)
        For c1 As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            Dim ds3 As DataSet
            ds3 = Common.MyDataSetWithConn("select * from customers_fk", "customers_fk", conn1)
            For c2 As Integer = 0 To ds3.Tables(0).Rows.Count - 1
                '*Change the id of the referential columns
                ExecuteQueryWithConn("update " & ds3.Tables(0).Rows(c2).Item("fk_TableName") & " set " & ds3.Tables(0).Rows(c2).Item("fk_FieldName") & "=" & ds2.Tables(0).Rows(c1).Item("customer_id_New") & " where " & ds3.Tables(0).Rows(c2).Item("fk_FieldName") & "=" & ds2.Tables(0).Rows(c1).Item("customer_id_Old"), conn1)
                Application.DoEvents()
            Next
            '*Change the id itself
            ExecuteQueryWithConn("update customers set customer_id=" & ds2.Tables(0).Rows(c1).Item("customer_id_New") & " where customer_id=" & ds2.Tables(0).Rows(c1).Item("customer_id_Old"), conn1)
            '*Delete marker
            ExecuteQueryWithConn("update customers_reindex set done=1 where customer_id_Old=" & ds2.Tables(0).Rows(c1).Item("customer_id_Old"), conn1)
        Next

        ' Both status changes and both time stamps happen only after all the updates for this row.
        ' A row therefore shows as queued during its work and then moves to finished almost
        ' immediately.
        Queued = Queued - 1 : Started = Started + 1
        RowStatus(0, 0, 0, CurrentRow) = 1 : RowStatus(0, 0, 1, CurrentRow) = Now2()

        RowStatus(0, 0, 0, CurrentRow) = 2 : RowStatus(0, 1, 1, CurrentRow) = Now2()
        Finished = Finished + 1 : Started = Started - 1

        conn1.Close() : conn1.Dispose()

    End Sub

    ''' <summary>
    ''' No worker reports progress; the timer polls RowStatus instead.
    ''' </summary>
    Private Sub ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles _
            BackgroundWorker1.ProgressChanged, BackgroundWorker2.ProgressChanged, BackgroundWorker3.ProgressChanged, BackgroundWorker4.ProgressChanged, BackgroundWorker5.ProgressChanged, _
            BackgroundWorker6.ProgressChanged, BackgroundWorker7.ProgressChanged, BackgroundWorker8.ProgressChanged, BackgroundWorker9.ProgressChanged, BackgroundWorker10.ProgressChanged, _
            BackgroundWorker11.ProgressChanged, BackgroundWorker12.ProgressChanged, BackgroundWorker13.ProgressChanged, BackgroundWorker14.ProgressChanged, BackgroundWorker15.ProgressChanged, _
            BackgroundWorker16.ProgressChanged, BackgroundWorker17.ProgressChanged, BackgroundWorker18.ProgressChanged, BackgroundWorker19.ProgressChanged, BackgroundWorker20.ProgressChanged, _
            BackgroundWorker21.ProgressChanged, BackgroundWorker22.ProgressChanged, BackgroundWorker23.ProgressChanged, BackgroundWorker24.ProgressChanged, BackgroundWorker25.ProgressChanged, _
            BackgroundWorker26.ProgressChanged, BackgroundWorker27.ProgressChanged, BackgroundWorker28.ProgressChanged, BackgroundWorker29.ProgressChanged, BackgroundWorker30.ProgressChanged, _
            BackgroundWorker31.ProgressChanged, BackgroundWorker32.ProgressChanged, BackgroundWorker33.ProgressChanged, BackgroundWorker34.ProgressChanged, BackgroundWorker35.ProgressChanged, _
            BackgroundWorker36.ProgressChanged, BackgroundWorker37.ProgressChanged, BackgroundWorker38.ProgressChanged, BackgroundWorker39.ProgressChanged, BackgroundWorker40.ProgressChanged, _
            BackgroundWorker41.ProgressChanged, BackgroundWorker42.ProgressChanged, BackgroundWorker43.ProgressChanged, BackgroundWorker44.ProgressChanged, BackgroundWorker45.ProgressChanged, _
            BackgroundWorker46.ProgressChanged, BackgroundWorker47.ProgressChanged, BackgroundWorker48.ProgressChanged, BackgroundWorker49.ProgressChanged, BackgroundWorker50.ProgressChanged
    End Sub

    ''' <summary>
    ''' Raised after each DoWork call ends. It restarts the same worker while rowPosition has not
    ''' passed the last row, so each of the 50 workers chains through rows one at a time.
    ''' </summary>
    Private Sub RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _
            BackgroundWorker1.RunWorkerCompleted, BackgroundWorker2.RunWorkerCompleted, BackgroundWorker3.RunWorkerCompleted, BackgroundWorker4.RunWorkerCompleted, BackgroundWorker5.RunWorkerCompleted, _
            BackgroundWorker6.RunWorkerCompleted, BackgroundWorker7.RunWorkerCompleted, BackgroundWorker8.RunWorkerCompleted, BackgroundWorker9.RunWorkerCompleted, BackgroundWorker10.RunWorkerCompleted, _
            BackgroundWorker11.RunWorkerCompleted, BackgroundWorker12.RunWorkerCompleted, BackgroundWorker13.RunWorkerCompleted, BackgroundWorker14.RunWorkerCompleted, BackgroundWorker15.RunWorkerCompleted, _
            BackgroundWorker16.RunWorkerCompleted, BackgroundWorker17.RunWorkerCompleted, BackgroundWorker18.RunWorkerCompleted, BackgroundWorker19.RunWorkerCompleted, BackgroundWorker20.RunWorkerCompleted, _
            BackgroundWorker21.RunWorkerCompleted, BackgroundWorker22.RunWorkerCompleted, BackgroundWorker23.RunWorkerCompleted, BackgroundWorker24.RunWorkerCompleted, BackgroundWorker25.RunWorkerCompleted, _
            BackgroundWorker26.RunWorkerCompleted, BackgroundWorker27.RunWorkerCompleted, BackgroundWorker28.RunWorkerCompleted, BackgroundWorker29.RunWorkerCompleted, BackgroundWorker30.RunWorkerCompleted, _
            BackgroundWorker31.RunWorkerCompleted, BackgroundWorker32.RunWorkerCompleted, BackgroundWorker33.RunWorkerCompleted, BackgroundWorker34.RunWorkerCompleted, BackgroundWorker35.RunWorkerCompleted, _
            BackgroundWorker36.RunWorkerCompleted, BackgroundWorker37.RunWorkerCompleted, BackgroundWorker38.RunWorkerCompleted, BackgroundWorker39.RunWorkerCompleted, BackgroundWorker40.RunWorkerCompleted, _
            BackgroundWorker41.RunWorkerCompleted, BackgroundWorker42.RunWorkerCompleted, BackgroundWorker43.RunWorkerCompleted, BackgroundWorker44.RunWorkerCompleted, BackgroundWorker45.RunWorkerCompleted, _
            BackgroundWorker46.RunWorkerCompleted, BackgroundWorker47.RunWorkerCompleted, BackgroundWorker48.RunWorkerCompleted, BackgroundWorker49.RunWorkerCompleted, BackgroundWorker50.RunWorkerCompleted
        ' This reads the shared cursor, not the row the finished call handled, so a worker stops
        ' once all rows have been claimed, even if other workers are still busy.
        If ds_items.Tables(0).Rows.Count - 1 < rowPosition Then
            sender.CancelAsync()
            Exit Sub
        End If
        sender.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Polling refresh: rebuilds the grid from RowStatus, recounts queued, started and finished
    ''' rows, and once none are queued or started, re-enables the button, stops itself and reports
    ''' the elapsed time.
    ''' </summary>
    Private Sub Tmr_UpdateStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_UpdateStatus.Tick
        Dim StatusText As String = ""
        Dim RowCount As Integer = 0

        Queued2 = 0 : Started2 = 0 : Finished2 = 0

        ' RowStatus.Length is 1×2×2×rows, so dividing by 4 gives the row count; for 10 rows Length
        ' is 40 and c runs from 0 to 9. Grd_Results must already have at least that many rows.
        For c As Integer = 0 To RowStatus.Length / 4 - 1
            Grd_Results.Rows(RowCount).Cells(0).Value = RowCount
            ' A status outside 0–2 leaves StatusText as it was for the previous row and is not
            ' counted.
            Select Case RowStatus(0, 0, 0, RowCount)
                Case 0
                    StatusText = "Queued..." : Queued2 = Queued2 + 1
                Case 1
                    StatusText = ".Started" : Started2 = Started2 + 1
                Case 2
                    StatusText = "..Finished" : Finished2 = Finished2 + 1
            End Select
            Grd_Results.Rows(RowCount).Cells(1).Value = StatusText
            Grd_Results.Rows(RowCount).Cells(2).Value = RowStatus(0, 0, 1, RowCount)
            Grd_Results.Rows(RowCount).Cells(3).Value = RowStatus(0, 1, 1, RowCount)
            RowCount = RowCount + 1
        Next
        Lbl_Queued.Text = Queued2
        Lbl_Started.Text = Started2
        Lbl_Finished.Text = Finished2
        ' When RowStatus is empty, both counts are 0, so the first tick already re-enables the
        ' button and shows the timing box.
        If Queued2 = 0 And Started2 = 0 Then
            Cmd_UpdateAverageCosting.Enabled = True
            Tmr_UpdateStatus.Enabled = False
            EndTime = Now()
            MsgBox("Started at: " & FormatDateTime(StartTime, DateFormat.ShortTime) & _
                   vbNewLine & "Finished at: " & FormatDateTime(EndTime, DateFormat.ShortTime) & _
                   vbNewLine & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
        End If

    End Sub

    Private Sub Frm_Reindex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the fiscal year and company combos that the click handler reads, then the user
        ' combo.
        MaxParallelUpdates = 50

        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Common.FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        fill_users()
    End Sub
    ''' <summary>
    ''' User id 1 is offered every user; any other user only sees their own entry.
    ''' </summary>
    Private Sub fill_users()
        If CurrentUser_Id = 1 Then
            Common.FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " order by users.user_name", "")
        Else
            Common.FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " where user_id=" & CurrentUser_Id & " order by users.user_name", "")
        End If

    End Sub

    Private Sub Cmb_User_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_User.SelectedIndexChanged

        ' Non-numeric selections are skipped, so only a numeric id is put into the query below.
        If Not IsNumeric(Cmb_User.SelectedValue) Then
            Exit Sub
        End If

        Dim ds As DataSet
        ds = Common.MyDataSet("select * from users where user_id=" & Cmb_User.SelectedValue, "users")

        ' Moves the company and fiscal year combos to the selected user's values, which the click
        ' handler then uses to pick the customers to reindex.
        If ds.Tables(0).Rows.Count > 0 Then
            Common.ShowComboText(Cmb_Company, CLng(ds.Tables(0).Rows(0).Item("company_id")))
            Common.ShowComboText(Cmb_FiscalYear, CLng(ds.Tables(0).Rows(0).Item("fiscalyear_id")))
        End If
    End Sub

End Class
