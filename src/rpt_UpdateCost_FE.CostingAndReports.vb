' Recalculates each item's perpetual average cost through one stored-procedure call per item, and
' fills a grid with stock and gross-profit reports. Load selects the company and fiscal year.
' Setup_VoucherType then reads the setup row for that pair and the form's Tag into shared fields,
' which every later query and button visibility depends on, so it has to run first. An update
' click fills ds_items and RowStatus and starts up to MaxParallelUpdates workers. Each worker
' claims the next row through the shared rowPosition counter and restarts until the list is used
' up, while the timer reads RowStatus to refresh the grid.
Imports MySql.Data.MySqlClient
' rpt_UpdateCost_FE: its opening and setup (as rpt_BOMupdateCosting's), the perpetual average
' cost updates of raw materials, store items and finished goods run by the form's 50 workers
' (as Frm_Reindex_Coa runs them), and its reports, which list in the results grid.
Partial Public Class rpt_UpdateCost_FE

    Private Sub rpt_UpdateCost_FE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The worker array in Cmd_UpdateCosting_Click has exactly 50 entries and is indexed up to
        ' Min(MaxParallelUpdates, Count) - 1, so raising this above 50 would index past that array
        ' once there are more than 50 items.
        MaxParallelUpdates = 50
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Companies, Global_CompanyId)
        ' When the year or company is bounded, the fixed id replaces the global default just shown
        ' and the combo is locked, so the user cannot switch away from it.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        End If
        Dt_To.Value = Now
        ' Runs before the button visibility below because it loads PrintType1_Id to PrintType3_Id;
        ' it exits without loading anything if either combo has no numeric selection, leaving
        ' those fields as they were.
        Setup_VoucherType()
        ' These ids are the ones passed to the stored procedure by the workers; the
        ' SelectedIndexChanged handlers keep them in step with later combo changes.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then MyFiscalyear_id = CInt(Cmb_FiscalYear.SelectedValue)
        If IsNumeric(Cmb_Companies.SelectedValue) Then MyCompanies_id = CInt(Cmb_Companies.SelectedValue)
        ' The setup shows the reports: 1 the oil process's, 2 the tin and plastic processes', 3 the
        ' finished stock and gross profit.
        For Each Button As Button In {Cmd_ProcessStockReport_Daily, Cmd_ProcessStockReport_Monthly, Cmd_OilProcessStockReport_Item}
            ' Val turns an empty or non-numeric setup value into 0, which hides the button.
            Button.Visible = Val(PrintType1_Id) <> 0
        Next
        Cmd_TinProcessStockReport_Daily.Visible = Val(PrintType2_Id) <> 0
        Cmd_PlasticProcessStockReport_Daily.Visible = Val(PrintType2_Id) <> 0
        Cmd_FinishedStockReport.Visible = Val(PrintType3_Id) <> 0
        Cmd_GrossProfitReport.Visible = Val(PrintType3_Id) <> 0
    End Sub

    Private Sub rpt_UpdateCost_FE_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Checks the current user's 'Open' right on the vouchertype whose id is held in the form's
        ' Tag; no matching row makes ExecuteScalar return Nothing, which CInt turns into 0, so a
        ' missing right closes the form.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
        End If
    End Sub

    Private Sub Setup_VoucherType()
        ' Without both a numeric company and a numeric fiscal year there is no setup row to look
        ' up, so the shared setup fields keep their previous values.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' Same rights query as the Shown check but for 'Setup' access; an empty result converts to
        ' 0 and hides the setup tab.
        Dim HasSetup As Integer = cmd.ExecuteScalar
        Dim SetupCmd As New MySqlCommand("select * from vouchertype_reversestock where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        SetupCmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter(SetupCmd)
        da.Fill(ds1, "vouchertype_reversestock")
        If HasSetup = 0 Then
            Tb_Setup.Visible = False
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' Lists every column of vouchertype_reversestock so the setup grid shows one parameter
            ' per column, including those with no stored row yet.
            Dim dt As DataSet = MyDataSet("DESCRIBE  vouchertype_reversestock", "vouchertype_reversestock")
            For j As Integer = 0 To dt.Tables(0).Rows.Count - 1
                Dim vv As String = ""
                ' With no setup row for this company and year, each parameter shows an empty value
                ' instead of failing on Rows(0).
                If ds1.Tables(0).Rows.Count > 0 Then vv = ds1.Tables(0).Rows(0).Item(dt.Tables(0).Rows(j).Item("Field"))
                Grd_Setup.Rows.Add(dt.Tables(0).Rows(j).Item("Field"), vv)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' Copies the setup columns into the shared fields used by the update and report handlers;
        ' if the query returns several rows, the last one wins, and with none the fields are left
        ' unchanged.
        For Each row As DataRow In ds1.Tables(0).Rows
            vouchertype_id = row.Item("vouchertype_id")
            DebitType_VoucherTypeId = row.Item("DebitType_VoucherTypeId")
            ReturnedMaterialType_VoucherTypeId = row.Item("ReturnedMaterialType_VoucherTypeId")
            ProductionType_VoucherTypeId = row.Item("ProductionType_VoucherTypeId")
            ClosingBalType_VoucherTypeId = row.Item("ClosingBalType_VoucherTypeId")
            PrintType1_Id = row.Item("PrintType1_Id")
            PrintType2_Id = row.Item("PrintType2_Id")
            PrintType3_Id = row.Item("PrintType3_Id")
            FinishedGoodVoucherType_Id = row.Item("FinishedGoodVoucherType_Id")
            RawMaterialVoucherType_Id = row.Item("RawMaterialVoucherType_Id")
            SaleVoucherType_Id = row.Item("SaleVoucherType_Id")
            SaleReturnVoucherType_Id = row.Item("SaleReturnVoucherType_Id")
            IssueOfMaterialVoucherType_Id = row.Item("IssueOfMaterialVoucherType_Id")
            UpdateMethod_id = row.Item("UpdateMethod_id")
            Localtion_Id = row.Item("Localtion_Id")
        Next
    End Sub

    ' Update Material / Store / Finished Stock Cost: the items of the raw-material list, the items
    ' issued on the store's issue vouchers, the items of the finished-goods list.
    Private Sub Cmd_UpdateCosting_Click(sender As Object, e As EventArgs) Handles Cmd_UpdateMaterialCosting.Click, Cmd_UpdateStoreCosting.Click, Cmd_UpdateFinishedStockPerpetualAvgCosting.Click
        Dim Sql As String = "select item_id, item_name from items where vouchertype_id=@p0 and companies_id=@p1 and fiscalyear_id=@p2"
        ' The material button uses the raw-material list and both other buttons fall back to the
        ' finished-goods list; the store button then replaces both the query and the id below.
        Dim ListId As Object = IIf(sender Is Cmd_UpdateMaterialCosting, RawMaterialVoucherType_Id, FinishedGoodVoucherType_Id)
        If sender Is Cmd_UpdateStoreCosting Then
            ' Store items are not taken from a list but from the distinct items that appear on
            ' vouchers of the issue-of-material type for the chosen company and year.
            Sql = "select distinct items.item_id, items.item_name from saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join items on items.item_id=saletax_d.item_id where saletax_m.vouchertype_id=@p0 and saletax_m.companies_id=@p1 and saletax_m.fiscalyear_id=@p2"
            ListId = IssueOfMaterialVoucherType_Id
        End If
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@p0", ListId)
        cmd.Parameters.AddWithValue("@p1", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@p2", Cmb_FiscalYear.SelectedValue)
        ' ds_items is replaced on each click and read by every worker by row index, so its row
        ' order defines the index shared with RowStatus and the grid's # column.
        ds_items = New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds_items, "items")
        Dim Count As Integer = ds_items.Tables(0).Rows.Count
        ' Only three slots per item are used: (0,0,0,i) holds the status 0 queued, 1 started, 2
        ' finished; (0,0,1,i) holds the start time; (0,1,1,i) holds the finish time. The array's
        ' Length is 4 × Count, which the timer divides back by 4.
        ReDim RowStatus(0, 1, 1, Count - 1)
        Grd_Results.DataSource = Nothing
        Grd_Results.ColumnCount = 0
        CreateTextBoxCol(Grd_Results, "#", True, 0)
        CreateTextBoxCol(Grd_Results, "Status", True, 0)
        CreateTextBoxCol(Grd_Results, "Started", True, 0)
        CreateTextBoxCol(Grd_Results, "Finished", True, 0)
        CreateTextBoxCol(Grd_Results, "Item", True, 0)
        For i As Integer = 0 To Count - 1
            RowStatus(0, 0, 0, i) = 0
            Grd_Results.Rows.Add(i, "Queued...", "", "", ds_items.Tables(0).Rows(i).Item("item_name"))
        Next
        Lbl_FormCaption.Text = sender.Text
        StartTime = Now
        ' Starts at -1 so the first Interlocked.Increment in DoWork hands out row 0.
        rowPosition = -1
        Queued = Count : Started = 0 : Finished = 0
        Dim Workers As ComponentModel.BackgroundWorker() = {BackgroundWorker1, BackgroundWorker2, BackgroundWorker3, BackgroundWorker4, BackgroundWorker5, BackgroundWorker6, BackgroundWorker7, BackgroundWorker8, BackgroundWorker9, BackgroundWorker10, BackgroundWorker11, BackgroundWorker12, BackgroundWorker13, BackgroundWorker14, BackgroundWorker15, BackgroundWorker16, BackgroundWorker17, BackgroundWorker18, BackgroundWorker19, BackgroundWorker20, BackgroundWorker21, BackgroundWorker22, BackgroundWorker23, BackgroundWorker24, BackgroundWorker25, BackgroundWorker26, BackgroundWorker27, BackgroundWorker28, BackgroundWorker29, BackgroundWorker30, BackgroundWorker31, BackgroundWorker32, BackgroundWorker33, BackgroundWorker34, BackgroundWorker35, BackgroundWorker36, BackgroundWorker37, BackgroundWorker38, BackgroundWorker39, BackgroundWorker40, BackgroundWorker41, BackgroundWorker42, BackgroundWorker43, BackgroundWorker44, BackgroundWorker45, BackgroundWorker46, BackgroundWorker47, BackgroundWorker48, BackgroundWorker49, BackgroundWorker50}
        ' Starts one worker per item up to the cap; for example, 120 items start 50 workers on
        ' rows 0 to 49, and 3 items start only 3. With no items, none start and the first timer
        ' tick reports 0 finished.
        For i As Integer = 0 To Math.Min(MaxParallelUpdates, Count) - 1
            Workers(i).RunWorkerAsync()
        Next
        Tmr_UpdateStatus.Enabled = True
    End Sub

    Private Sub DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork, BackgroundWorker2.DoWork, BackgroundWorker3.DoWork, BackgroundWorker4.DoWork, BackgroundWorker5.DoWork, BackgroundWorker6.DoWork, BackgroundWorker7.DoWork, BackgroundWorker8.DoWork, BackgroundWorker9.DoWork, BackgroundWorker10.DoWork, BackgroundWorker11.DoWork, BackgroundWorker12.DoWork, BackgroundWorker13.DoWork, BackgroundWorker14.DoWork, BackgroundWorker15.DoWork, BackgroundWorker16.DoWork, BackgroundWorker17.DoWork, BackgroundWorker18.DoWork, BackgroundWorker19.DoWork, BackgroundWorker20.DoWork, BackgroundWorker21.DoWork, BackgroundWorker22.DoWork, BackgroundWorker23.DoWork, BackgroundWorker24.DoWork, BackgroundWorker25.DoWork, BackgroundWorker26.DoWork, BackgroundWorker27.DoWork, BackgroundWorker28.DoWork, BackgroundWorker29.DoWork, BackgroundWorker30.DoWork, BackgroundWorker31.DoWork, BackgroundWorker32.DoWork, BackgroundWorker33.DoWork, BackgroundWorker34.DoWork, BackgroundWorker35.DoWork, BackgroundWorker36.DoWork, BackgroundWorker37.DoWork, BackgroundWorker38.DoWork, BackgroundWorker39.DoWork, BackgroundWorker40.DoWork, BackgroundWorker41.DoWork, BackgroundWorker42.DoWork, BackgroundWorker43.DoWork, BackgroundWorker44.DoWork, BackgroundWorker45.DoWork, BackgroundWorker46.DoWork, BackgroundWorker47.DoWork, BackgroundWorker48.DoWork, BackgroundWorker49.DoWork, BackgroundWorker50.DoWork
        ' The atomic increment gives each worker a distinct row even when many start at once, so
        ' no item is claimed twice through this counter.
        Dim RP As Integer = Threading.Interlocked.Increment(rowPosition)
        ' A worker that draws an index past the last row has nothing left to do and ends without
        ' touching RowStatus.
        If ds_items.Tables(0).Rows.Count - 1 < RP Then
            sender.CancelAsync()
            Exit Sub
        End If
        ' Skips a row whose status is no longer queued, so a row already started or finished is
        ' not recalculated.
        If RowStatus(0, 0, 0, RP) <> 0 Then Exit Sub
        RowStatus(0, 0, 0, RP) = 1
        RowStatus(0, 0, 1, RP) = Now2()
        ' Each call opens its own connection from myConnectionString instead of using the shared
        ' conn, so up to 50 procedure calls can run at the same time.
        Using myclone As New MySqlConnection(myConnectionString)
            myclone.Open()
            ' An UpdateMethod_id of 10 from the setup row selects the _v3 procedure; any other
            ' value uses proc_ItemPerpetualAVCO.
            Dim Cmd As New MySqlCommand(IIf(UpdateMethod_id = 10, "proc_ItemPerpetualAVCO_v3", "proc_ItemPerpetualAVCO"), myclone)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("v_itemId", MySqlDbType.Int64).Value = ds_items.Tables(0).Rows(RP).Item("item_id")
            Cmd.Parameters.Add("v_FiscalYearId", MySqlDbType.Int64).Value = MyFiscalyear_id
            Cmd.Parameters.Add("v_CompanyId", MySqlDbType.Int64).Value = MyCompanies_id
            ' A timeout of 0 lets a long recalculation for one item run without the command being
            ' cut off.
            Cmd.CommandTimeout = 0
            Cmd.ExecuteNonQuery()
        End Using
        RowStatus(0, 0, 0, RP) = 2
        RowStatus(0, 1, 1, RP) = Now2()
    End Sub

    Private Sub ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged, BackgroundWorker2.ProgressChanged, BackgroundWorker3.ProgressChanged, BackgroundWorker4.ProgressChanged, BackgroundWorker5.ProgressChanged, BackgroundWorker6.ProgressChanged, BackgroundWorker7.ProgressChanged, BackgroundWorker8.ProgressChanged, BackgroundWorker9.ProgressChanged, BackgroundWorker10.ProgressChanged, BackgroundWorker11.ProgressChanged, BackgroundWorker12.ProgressChanged, BackgroundWorker13.ProgressChanged, BackgroundWorker14.ProgressChanged, BackgroundWorker15.ProgressChanged, BackgroundWorker16.ProgressChanged, BackgroundWorker17.ProgressChanged, BackgroundWorker18.ProgressChanged, BackgroundWorker19.ProgressChanged, BackgroundWorker20.ProgressChanged, BackgroundWorker21.ProgressChanged, BackgroundWorker22.ProgressChanged, BackgroundWorker23.ProgressChanged, BackgroundWorker24.ProgressChanged, BackgroundWorker25.ProgressChanged, BackgroundWorker26.ProgressChanged, BackgroundWorker27.ProgressChanged, BackgroundWorker28.ProgressChanged, BackgroundWorker29.ProgressChanged, BackgroundWorker30.ProgressChanged, BackgroundWorker31.ProgressChanged, BackgroundWorker32.ProgressChanged, BackgroundWorker33.ProgressChanged, BackgroundWorker34.ProgressChanged, BackgroundWorker35.ProgressChanged, BackgroundWorker36.ProgressChanged, BackgroundWorker37.ProgressChanged, BackgroundWorker38.ProgressChanged, BackgroundWorker39.ProgressChanged, BackgroundWorker40.ProgressChanged, BackgroundWorker41.ProgressChanged, BackgroundWorker42.ProgressChanged, BackgroundWorker43.ProgressChanged, BackgroundWorker44.ProgressChanged, BackgroundWorker45.ProgressChanged, BackgroundWorker46.ProgressChanged, BackgroundWorker47.ProgressChanged, BackgroundWorker48.ProgressChanged, BackgroundWorker49.ProgressChanged, BackgroundWorker50.ProgressChanged
    End Sub

    Private Sub RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted, BackgroundWorker2.RunWorkerCompleted, BackgroundWorker3.RunWorkerCompleted, BackgroundWorker4.RunWorkerCompleted, BackgroundWorker5.RunWorkerCompleted, BackgroundWorker6.RunWorkerCompleted, BackgroundWorker7.RunWorkerCompleted, BackgroundWorker8.RunWorkerCompleted, BackgroundWorker9.RunWorkerCompleted, BackgroundWorker10.RunWorkerCompleted, BackgroundWorker11.RunWorkerCompleted, BackgroundWorker12.RunWorkerCompleted, BackgroundWorker13.RunWorkerCompleted, BackgroundWorker14.RunWorkerCompleted, BackgroundWorker15.RunWorkerCompleted, BackgroundWorker16.RunWorkerCompleted, BackgroundWorker17.RunWorkerCompleted, BackgroundWorker18.RunWorkerCompleted, BackgroundWorker19.RunWorkerCompleted, BackgroundWorker20.RunWorkerCompleted, BackgroundWorker21.RunWorkerCompleted, BackgroundWorker22.RunWorkerCompleted, BackgroundWorker23.RunWorkerCompleted, BackgroundWorker24.RunWorkerCompleted, BackgroundWorker25.RunWorkerCompleted, BackgroundWorker26.RunWorkerCompleted, BackgroundWorker27.RunWorkerCompleted, BackgroundWorker28.RunWorkerCompleted, BackgroundWorker29.RunWorkerCompleted, BackgroundWorker30.RunWorkerCompleted, BackgroundWorker31.RunWorkerCompleted, BackgroundWorker32.RunWorkerCompleted, BackgroundWorker33.RunWorkerCompleted, BackgroundWorker34.RunWorkerCompleted, BackgroundWorker35.RunWorkerCompleted, BackgroundWorker36.RunWorkerCompleted, BackgroundWorker37.RunWorkerCompleted, BackgroundWorker38.RunWorkerCompleted, BackgroundWorker39.RunWorkerCompleted, BackgroundWorker40.RunWorkerCompleted, BackgroundWorker41.RunWorkerCompleted, BackgroundWorker42.RunWorkerCompleted, BackgroundWorker43.RunWorkerCompleted, BackgroundWorker44.RunWorkerCompleted, BackgroundWorker45.RunWorkerCompleted, BackgroundWorker46.RunWorkerCompleted, BackgroundWorker47.RunWorkerCompleted, BackgroundWorker48.RunWorkerCompleted, BackgroundWorker49.RunWorkerCompleted, BackgroundWorker50.RunWorkerCompleted
        ' Raised on the thread that started the workers; once rowPosition has reached the last row
        ' index every item has been handed out, so the worker is not restarted. For example, with
        ' 120 items, restarts stop after row 119 is claimed.
        If ds_items.Tables(0).Rows.Count - 1 <= rowPosition Then Exit Sub
        sender.RunWorkerAsync()
    End Sub

    Private Sub Tmr_UpdateStatus_Tick(sender As Object, e As EventArgs) Handles Tmr_UpdateStatus.Tick
        Queued2 = 0 : Started2 = 0 : Finished2 = 0
        ' RowStatus.Length / 4 equals the item count, so this walks every grid row added by the
        ' update click.
        For i As Integer = 0 To RowStatus.Length / 4 - 1
            Select Case RowStatus(0, 0, 0, i)
                Case 0
                    Grd_Results.Rows(i).Cells(1).Value = "Queued..." : Queued2 += 1
                Case 1
                    Grd_Results.Rows(i).Cells(1).Value = ".Started" : Started2 += 1
                Case 2
                    Grd_Results.Rows(i).Cells(1).Value = "..Finished" : Finished2 += 1
            End Select
            ' Both time cells stay empty until DoWork stores the start and finish values from
            ' Now2().
            Grd_Results.Rows(i).Cells(2).Value = RowStatus(0, 0, 1, i)
            Grd_Results.Rows(i).Cells(3).Value = RowStatus(0, 1, 1, i)
        Next
        Lbl_Queued.Text = Queued2
        Lbl_Started.Text = Started2
        Lbl_Finished.Text = Finished2
        ' The run counts as done only when no row is queued or started. A row left at status 1
        ' keeps the timer running.
        If Queued2 = 0 And Started2 = 0 Then
            Tmr_UpdateStatus.Enabled = False
            EndTime = Now
            ' DateDiff reports the run time in whole minutes between the click and the tick that
            ' saw the run complete.
            MsgBox(Lbl_FormCaption.Text & " - Finished: " & Finished2 & " items" & vbNewLine & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
        End If
    End Sub
    ' The reports list in the results grid: the process months (oil, tin, plastic; "Single" is
    ' the month of the To date), the oil months per process product, the finished goods' stock at
    ' the To date at their perpetual average cost, and the gross profit of sales less returns.
    Private Sub Cmd_Report_Click(sender As Object, e As EventArgs) Handles Cmd_ProcessStockReport_Daily.Click, Cmd_ProcessStockReport_Monthly.Click, Cmd_TinProcessStockReport_Daily.Click, Cmd_PlasticProcessStockReport_Daily.Click, Cmd_OilProcessStockReport_Item.Click, Cmd_FinishedStockReport.Click, Cmd_GrossProfitReport.Click
        Dim Balances As String = "select date_format(from_date,'%Y-%m') as Month, opening_qty as 'Opening Qty', opening_value as 'Opening Value', debit_qty as 'Debited Qty', debit_value as 'Debited Value', returned_qty as 'Returned Qty', returned_value as 'Returned Value', closing_qty as 'Closing Qty', closing_value as 'Closing Value', production_qty as 'Production Qty', production_value as 'Production Cost', production_rate as 'Rate' "
        Dim Sql As String = Balances & "from tmp_processbalances where processtype_id=@p3 and v_companyid=@p0 and v_fiscalyearid=@p1 and from_date between @p4 and @p2 order by from_date"
        Dim ProcessType As Integer = 1
        ' Process reports start at the first of the From month, so a From date of the 17th still
        ' includes that whole month's balance row.
        Dim FromDate As Date = GetFirstDayOfMonth(Dt_From.Value)
        Select Case sender.Name
            Case "Cmd_ProcessStockReport_Monthly"
                ' The single-month report moves the start to the first of the To month, so the
                ' range covers only the month that holds the To date.
                FromDate = GetFirstDayOfMonth(Dt_To.Value)
            Case "Cmd_TinProcessStockReport_Daily"
                ProcessType = 2
            Case "Cmd_PlasticProcessStockReport_Daily"
                ProcessType = 3
            Case "Cmd_OilProcessStockReport_Item"
                ' Adds the item name as the first column of the same balance columns and reads the
                ' per-item balance table, ordered by item and then by month.
                Sql = Balances.Replace("select ", "select items.item_name as Item, ") & "from tmp_processbalances_item inner join items on items.item_id=tmp_processbalances_item.item_id where processtype_id=@p3 and v_companyid=@p0 and v_fiscalyearid=@p1 and from_date between @p4 and @p2 order by items.item_name, from_date"
            Case "Cmd_FinishedStockReport"
                ' Quantities are scaled by unit_equalto and rates divided by rate_unitequalto,
                ' with 0 treated as 1; lines with positive qty are valued at rate and the others
                ' at cost. For example, qty 10 with unit_equalto 12 and rate 600 per
                ' rate_unitequalto 12 gives Qty 120 and Value 120 × 600 / 12 = 6000. There is no
                ' start date, so this is the stock at the end of the To date.
                Sql = "select items.item_name as Item, sum(d.qty*if(d.unit_equalto=0,1,d.unit_equalto)) as Qty, sum(d.qty*if(d.unit_equalto=0,1,d.unit_equalto)*if(d.qty>0,d.rate,d.cost)/if(d.rate_unitequalto=0,1,d.rate_unitequalto)) as Value from saletax_d d inner join saletax_m m on m.saletaxm_id=d.saletaxm_id inner join items on items.item_id=d.item_id where items.vouchertype_id=@p3 and m.StkLedgerEffect=1 and m.companies_id=@p0 and m.fiscalyear_id=@p1 and m.dated<=@p2 group by items.item_id, items.item_name order by items.item_name"
                ' Here @p3 is compared with items.vouchertype_id, so it carries the finished-goods
                ' list id instead of a process type.
                ProcessType = FinishedGoodVoucherType_Id
            Case "Cmd_GrossProfitReport"
                ' Sales adds abs(amount) for the sale type and subtracts it for the return type,
                ' so a 1000 sale and a 200 return give 800 whatever the sign of the stored amount.
                ' Qty and Cost negate qty, and lines with negative qty use cost while the others
                ' use rate.
                Sql = "select Item, Qty, Sales, Cost, Sales-Cost as 'Gross Profit' from (select items.item_name as Item, sum(-d.qty*if(d.unit_equalto=0,1,d.unit_equalto)) as Qty, sum(if(m.vouchertype_id=@p3,1,-1)*abs(d.amount)) as Sales, sum(-d.qty*if(d.unit_equalto=0,1,d.unit_equalto)*if(d.qty<0,d.cost,d.rate)/if(d.rate_unitequalto=0,1,d.rate_unitequalto)) as Cost from saletax_d d inner join saletax_m m on m.saletaxm_id=d.saletaxm_id inner join items on items.item_id=d.item_id where m.vouchertype_id in (@p3,@p5) and m.companies_id=@p0 and m.fiscalyear_id=@p1 and m.dated between @p4 and @p2 group by items.item_id, items.item_name) gp order by Item"
                ProcessType = SaleVoucherType_Id
                ' Unlike the process reports, gross profit starts on the exact From day, not at
                ' the start of its month.
                FromDate = Dt_From.Value.Date
        End Select
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@p0", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@p1", Cmb_FiscalYear.SelectedValue)
        ' Moves the end to the last second of the To day, so a To date of the 15th includes
        ' vouchers timed up to 23:59:59 on the 15th.
        cmd.Parameters.AddWithValue("@p2", Dt_To.Value.Date.AddDays(1).AddSeconds(-1))
        cmd.Parameters.AddWithValue("@p3", ProcessType)
        cmd.Parameters.AddWithValue("@p4", FromDate)
        ' Only the gross-profit query uses @p5; the other queries ignore the extra parameter.
        cmd.Parameters.AddWithValue("@p5", SaleReturnVoucherType_Id)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Lbl_FormCaption.Text = sender.Text
        Grd_Results.DataSource = Nothing
        ' Clears the columns made by an update run before binding, so the grid takes its columns
        ' from the report's result.
        Grd_Results.ColumnCount = 0
        Grd_Results.DataSource = dt
    End Sub

    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        ' Refills the list each time it opens, so companies added since load appear.
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged
        ' Keeps the id used by the worker procedure calls in step with the selected fiscal year.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then MyFiscalyear_id = Cmb_FiscalYear.SelectedValue
    End Sub

    Private Sub Cmb_Companies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged
        If IsNumeric(Cmb_Companies.SelectedValue) Then MyCompanies_id = Cmb_Companies.SelectedValue
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Showing gives mdiMain a 230-pixel left padding and shows Panel1; hiding removes both.
        ' The caption flips between the two actions, with & marking M as its access key.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            mdiMain.Padding = New Padding(0)
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' When two forms are open, one of them this one, the menu panel and its padding are
        ' restored before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        ' The setup panel is laid over the main panel's area, and both visibilities are flipped on
        ' each click.
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The parameter name is the prompt and its current value is the default answer.
        Dim S As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' In VB an empty string equals Nothing, so a cancelled box or a cleared answer changes
        ' neither the grid nor the database.
        If S <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = S
            ' The row's parameter name is the column to update, on the setup row for the selected
            ' company and year and this form's Tag. The shared fields loaded by Setup_VoucherType
            ' are not refreshed by this update.
            Dim Comu As New MySqlCommand("update vouchertype_reversestock set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(@vouchertype_id)", conn)
            Comu.Parameters.AddWithValue("@value", S)
            Comu.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            Comu.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Comu.Parameters.AddWithValue("@vouchertype_id", Tag)
            Comu.ExecuteNonQuery()
        End If
    End Sub
End Class
