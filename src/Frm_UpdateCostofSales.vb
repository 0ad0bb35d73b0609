' Calls the stored procedure proc_ItemPerpetualAVCO once for each item loaded for voucher type 19,
' fiscal year 1 and company 1, spreading the calls over 50 BackgroundWorkers. The Shown handler
' loads the item ids into ds_items, sizes RowStatus to match and starts every worker. Each DoWork
' run atomically claims the next row index from the shared rowPosition counter, runs the procedure
' for that one item on its own connection, and records progress in RowStatus. The completed
' handler reports any error and restarts the same worker until the counter has passed the last
' row, so each worker handles one item per run.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class Frm_UpdateCostofSales
    ''' <summary>
    ''' Filled once in the Shown handler and only read afterwards; every worker indexes its first
    ''' table by the row number it claimed.
    ''' </summary>
    Dim ds_items As DataSet
    Private Sub Frm_UpdateCostofSales_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub Frm_UpdateCostofSales_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Debug.Print(Common.Now2)
        ds_items = Common.MyDataSet("select item_id from items where vouchertype_id=19 and fiscalyear_id=1 and companies_id=1", "items")
        ' With zero rows RowStatus stays empty, and no worker indexes it, because the first
        ' claimed index 0 already exceeds the last row index -1.
        If ds_items.Tables(0).Rows.Count > 0 Then ReDim Preserve RowStatus(ds_items.Tables(0).Rows.Count - 1)
        ' The workers run concurrently, so up to 50 procedure calls can be in progress at once,
        ' each on its own connection.
        BackgroundWorker1.RunWorkerAsync()
        BackgroundWorker2.RunWorkerAsync()
        BackgroundWorker3.RunWorkerAsync()
        BackgroundWorker4.RunWorkerAsync()
        BackgroundWorker5.RunWorkerAsync()
        BackgroundWorker6.RunWorkerAsync()
        BackgroundWorker7.RunWorkerAsync()
        BackgroundWorker8.RunWorkerAsync()
        BackgroundWorker9.RunWorkerAsync()
        BackgroundWorker10.RunWorkerAsync()
        BackgroundWorker11.RunWorkerAsync()
        BackgroundWorker12.RunWorkerAsync()
        BackgroundWorker13.RunWorkerAsync()
        BackgroundWorker14.RunWorkerAsync()
        BackgroundWorker15.RunWorkerAsync()
        BackgroundWorker16.RunWorkerAsync()
        BackgroundWorker17.RunWorkerAsync()
        BackgroundWorker18.RunWorkerAsync()
        BackgroundWorker19.RunWorkerAsync()
        BackgroundWorker20.RunWorkerAsync()
        BackgroundWorker21.RunWorkerAsync()
        BackgroundWorker22.RunWorkerAsync()
        BackgroundWorker23.RunWorkerAsync()
        BackgroundWorker24.RunWorkerAsync()
        BackgroundWorker25.RunWorkerAsync()
        BackgroundWorker26.RunWorkerAsync()
        BackgroundWorker27.RunWorkerAsync()
        BackgroundWorker28.RunWorkerAsync()
        BackgroundWorker29.RunWorkerAsync()
        BackgroundWorker30.RunWorkerAsync()
        BackgroundWorker31.RunWorkerAsync()
        BackgroundWorker32.RunWorkerAsync()
        BackgroundWorker33.RunWorkerAsync()
        BackgroundWorker34.RunWorkerAsync()
        BackgroundWorker35.RunWorkerAsync()
        BackgroundWorker36.RunWorkerAsync()
        BackgroundWorker37.RunWorkerAsync()
        BackgroundWorker38.RunWorkerAsync()
        BackgroundWorker39.RunWorkerAsync()
        BackgroundWorker40.RunWorkerAsync()
        BackgroundWorker41.RunWorkerAsync()
        BackgroundWorker42.RunWorkerAsync()
        BackgroundWorker43.RunWorkerAsync()
        BackgroundWorker44.RunWorkerAsync()
        BackgroundWorker45.RunWorkerAsync()
        BackgroundWorker46.RunWorkerAsync()
        BackgroundWorker47.RunWorkerAsync()
        BackgroundWorker48.RunWorkerAsync()
        BackgroundWorker49.RunWorkerAsync()
        BackgroundWorker50.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Starts at -1 so that the first Interlocked.Increment returns 0, the first row.
    ''' </summary>
    Dim rowPosition As Integer = -1
    ''' <summary>
    ''' One entry per item row: 0 means not yet run, 1 means the procedure has started, 2 means it
    ''' returned.
    ''' </summary>
    Dim RowStatus() As Integer = {}
    Private Sub DoWork1(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork, BackgroundWorker2.DoWork, BackgroundWorker3.DoWork, BackgroundWorker4.DoWork, BackgroundWorker5.DoWork, BackgroundWorker6.DoWork, BackgroundWorker7.DoWork, BackgroundWorker8.DoWork, BackgroundWorker9.DoWork, BackgroundWorker10.DoWork, BackgroundWorker11.DoWork, BackgroundWorker12.DoWork, BackgroundWorker13.DoWork, BackgroundWorker14.DoWork, BackgroundWorker15.DoWork, BackgroundWorker16.DoWork, BackgroundWorker17.DoWork, BackgroundWorker18.DoWork, BackgroundWorker19.DoWork, BackgroundWorker20.DoWork, BackgroundWorker21.DoWork, BackgroundWorker22.DoWork, BackgroundWorker23.DoWork, BackgroundWorker24.DoWork, BackgroundWorker25.DoWork, BackgroundWorker26.DoWork, BackgroundWorker27.DoWork, BackgroundWorker28.DoWork, BackgroundWorker29.DoWork, BackgroundWorker30.DoWork, BackgroundWorker31.DoWork, BackgroundWorker32.DoWork, BackgroundWorker33.DoWork, BackgroundWorker34.DoWork, BackgroundWorker35.DoWork, BackgroundWorker36.DoWork, BackgroundWorker37.DoWork, BackgroundWorker38.DoWork, BackgroundWorker39.DoWork, BackgroundWorker40.DoWork, BackgroundWorker41.DoWork, BackgroundWorker42.DoWork, BackgroundWorker43.DoWork, BackgroundWorker44.DoWork, BackgroundWorker45.DoWork, BackgroundWorker46.DoWork, BackgroundWorker47.DoWork, BackgroundWorker48.DoWork, BackgroundWorker49.DoWork, BackgroundWorker50.DoWork
            ' Increment returns the new value atomically, so no two runs get the same row: with 3
            ' rows the claims are 0, 1 and 2, and the fourth claim gets 3.
            Dim r As Integer = Threading.Interlocked.Increment(rowPosition)
            ' A claim past the last row (3 when the last index is 2) means no items are left, so
            ' this worker requests cancellation and stops without touching RowStatus.
            If ds_items.Tables(0).Rows.Count - 1 < r Then
                Debug.Print(Common.Now2)
                sender.CancelAsync()
                Exit Sub
            End If
            ' Only a row still at status 0 is run; a row that has started or finished is skipped.
            If RowStatus(r) <> 0 Then
                Exit Sub
            End If
            Dim MyConnection2 As MySql.Data.MySqlClient.MySqlConnection
            Dim MyCommand2 As MySql.Data.MySqlClient.MySqlCommand
            ' A new connection per run keeps concurrent workers from sharing one connection.
            MyConnection2 = New MySql.Data.MySqlClient.MySqlConnection(Common.myConnectionString)
            MyConnection2.Open()
            MyCommand2 = New MySql.Data.MySqlClient.MySqlCommand("proc_ItemPerpetualAVCO", MyConnection2)
            MyCommand2.CommandType = CommandType.StoredProcedure
            Dim param As Object
            param = MyCommand2.Parameters.Add("v_itemId", MySqlDbType.Int64)
            param.Value = ds_items.Tables(0).Rows(r)("item_id")
            ' Fiscal year and company are fixed at 1, the same values used to select the items in
            ' the Shown handler.
            MyCommand2.Parameters.Add("v_FiscalYearId", MySqlDbType.Int64).Value = 1
            MyCommand2.Parameters.Add("v_CompanyId", MySqlDbType.Int64).Value = 1
            ' A timeout of 0 lets a long procedure call run to completion instead of being cut
            ' off.
            MyCommand2.CommandTimeout = 0
            Debug.Print("r: " & r & " Started " & Common.Now2())
            ' Status is set to 1 before the call, so a row whose call threw remains at 1 rather
            ' than reaching 2.
            RowStatus(r) = 1
            ' If this throws, the exception ends the run and the connection below is not closed;
            ' the completed handler shows e.Error and restarts the worker.
            MyCommand2.ExecuteNonQuery()
            RowStatus(r) = 2
            Debug.Print("r: " & r & " Ended " & Common.Now2())
            ' Closing and disposing after each item releases the connection before the worker is
            ' restarted for the next row.
            MyConnection2.Close()
            MyConnection2.Dispose()
        End Sub
    ''' <summary>
    ''' Runs once after each DoWork run ends, whether it returned, stopped at the end of the rows,
    ''' or threw.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles BackgroundWorker1.RunWorkerCompleted, BackgroundWorker2.RunWorkerCompleted, BackgroundWorker3.RunWorkerCompleted, BackgroundWorker4.RunWorkerCompleted, BackgroundWorker5.RunWorkerCompleted, BackgroundWorker6.RunWorkerCompleted, BackgroundWorker7.RunWorkerCompleted, BackgroundWorker8.RunWorkerCompleted, BackgroundWorker9.RunWorkerCompleted, BackgroundWorker10.RunWorkerCompleted, BackgroundWorker11.RunWorkerCompleted, BackgroundWorker12.RunWorkerCompleted, BackgroundWorker13.RunWorkerCompleted, BackgroundWorker14.RunWorkerCompleted, BackgroundWorker15.RunWorkerCompleted, BackgroundWorker16.RunWorkerCompleted, BackgroundWorker17.RunWorkerCompleted, BackgroundWorker18.RunWorkerCompleted, BackgroundWorker19.RunWorkerCompleted, BackgroundWorker20.RunWorkerCompleted, BackgroundWorker21.RunWorkerCompleted, BackgroundWorker22.RunWorkerCompleted, BackgroundWorker23.RunWorkerCompleted, BackgroundWorker24.RunWorkerCompleted, BackgroundWorker25.RunWorkerCompleted, BackgroundWorker26.RunWorkerCompleted, BackgroundWorker27.RunWorkerCompleted, BackgroundWorker28.RunWorkerCompleted, BackgroundWorker29.RunWorkerCompleted, BackgroundWorker30.RunWorkerCompleted, BackgroundWorker31.RunWorkerCompleted, BackgroundWorker32.RunWorkerCompleted, BackgroundWorker33.RunWorkerCompleted, BackgroundWorker34.RunWorkerCompleted, BackgroundWorker35.RunWorkerCompleted, BackgroundWorker36.RunWorkerCompleted, BackgroundWorker37.RunWorkerCompleted, BackgroundWorker38.RunWorkerCompleted, BackgroundWorker39.RunWorkerCompleted, BackgroundWorker40.RunWorkerCompleted, BackgroundWorker41.RunWorkerCompleted, BackgroundWorker42.RunWorkerCompleted, BackgroundWorker43.RunWorkerCompleted, BackgroundWorker44.RunWorkerCompleted, BackgroundWorker45.RunWorkerCompleted, BackgroundWorker46.RunWorkerCompleted, BackgroundWorker47.RunWorkerCompleted, BackgroundWorker48.RunWorkerCompleted, BackgroundWorker49.RunWorkerCompleted, BackgroundWorker50.RunWorkerCompleted
        ' A run whose procedure failed is shown, so the item it leaves uncosted is not lost.
        If e.Error IsNot Nothing Then MsgBox(e.Error.Message)
        ' All done. Restart this BackgroundWorker.
        If ds_items.Tables(0).Rows.Count - 1 < rowPosition Then
            ' The counter is shared, so another worker's claim may have already moved it past the
            ' last row; in that case this worker is not restarted.
            Debug.Print(Common.Now2)
            sender.CancelAsync()
            Exit Sub
        End If
        ' Each run handles at most one row, so restarting here is what makes a worker go on to
        ' claim the next item.
        sender.RunWorkerAsync()
    End Sub
End Class
