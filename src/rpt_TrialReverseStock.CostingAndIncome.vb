' Three jobs share this form's handlers: a parallel costing run over a list of items, an income
' statement that is previewed or sent as a PDF, and a list of stock lines with a negative balance.
' The costing run loads the items into ds_items and the grid, then starts up to MaxParallelUpdates
' background workers. Each worker claims the next row through the shared rowPosition counter,
' calls a per-item procedure on its own connection and records the row's status and times in
' RowStatus. Its completed event restarts it while rows remain. A timer on the UI thread copies
' RowStatus into the grid and reports the total once no row is queued or started.
Imports MySql.Data.MySqlClient
' rpt_TrialReverseStock: its buttons, ported from rpt_UpdateCost_Seq (the income statement, here
' also sent as a PDF by WhatsApp as rpt_TrialAcc sends its reports, the negative-balance list) and
' from rpt_UpdateCost_FE (perpetual average costing of the items by the form's workers); its setup.
Partial Public Class rpt_TrialReverseStock

    Private Sub rpt_TrialReverseStock_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The value 50 matches the 50 workers in the array of Cmd_UpdateAverageCosting_Click, and
        ' that click starts at most this many workers.
        MaxParallelUpdates = 50
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When the user has no Open right, ExecuteScalar finds no row and returns Nothing, which
        ' CInt turns into 0, so the form is disposed before anything else runs.
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0 : Me.Top = 0
            ' When windows are not cascaded, the form fills the MDI client area less 7 pixels in
            ' each direction.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub

    ' Update Average Costing: the raw materials, or the items on the vouchers of the sale vouchertype
    ' picked in the options.
    Private Sub Cmd_UpdateAverageCosting_Click(sender As Object, e As EventArgs) Handles Cmd_UpdateAverageCosting.Click
        Dim Sql As String = "select item_id, item_name from items where vouchertype_id=@p0 and companies_id=@p1 and fiscalyear_id=@p2"
        ' By default the items of the raw-material vouchertype are costed. When a sale vouchertype
        ' is picked (a MyId whose Val is nonzero), the items are instead the distinct items on
        ' that vouchertype's saletax_d lines, and @p0 switches to match.
        If Val(SlcMultiCombo_SaleVoucherType.MyId) <> 0 Then Sql = "select distinct items.item_id, items.item_name from saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join items on items.item_id=saletax_d.item_id where saletax_m.vouchertype_id=@p0 and saletax_m.companies_id=@p1 and saletax_m.fiscalyear_id=@p2"
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@p0", IIf(Val(SlcMultiCombo_SaleVoucherType.MyId) <> 0, Val(SlcMultiCombo_SaleVoucherType.MyId), RawMaterialVoucherType_Id))
        cmd.Parameters.AddWithValue("@p1", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@p2", Cmb_FiscalYear.SelectedValue)
        Grd_ItemLedger.Visible = False
        Grd_Results.Visible = True
        ds_items = New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds_items, "items")
        Dim Count As Integer = ds_items.Tables(0).Rows.Count
        ' RowStatus has one slot per item in its last dimension. (0,0,0,i) holds the status (0
        ' queued, 1 started, 2 finished), (0,0,1,i) the start time and (0,1,1,i) the finish time.
        ' The array therefore has 4 × Count elements, which Tmr_UpdateStatus_Tick divides back by
        ' 4.
        ReDim RowStatus(0, 1, 1, Count - 1)
        Grd_Results.DataSource = Nothing
        ' Setting ColumnCount to 0 removes the columns left by an earlier run or by a data-bound
        ' list before the status columns are built.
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
        ' Starting at -1 makes the first Interlocked.Increment in DoWork return row 0.
        rowPosition = -1
        ' The workers cost the items for the company and year picked now, not those of the form's start.
        MyFiscalyear_id = CInt(Cmb_FiscalYear.SelectedValue) : MyCompanies_id = CInt(Cmb_Companies.SelectedValue)
        Queued = Count : Started = 0 : Finished = 0
        Dim Workers As ComponentModel.BackgroundWorker() = {BackgroundWorker1, BackgroundWorker2, BackgroundWorker3, BackgroundWorker4, BackgroundWorker5, BackgroundWorker6, BackgroundWorker7, BackgroundWorker8, BackgroundWorker9, BackgroundWorker10, BackgroundWorker11, BackgroundWorker12, BackgroundWorker13, BackgroundWorker14, BackgroundWorker15, BackgroundWorker16, BackgroundWorker17, BackgroundWorker18, BackgroundWorker19, BackgroundWorker20, BackgroundWorker21, BackgroundWorker22, BackgroundWorker23, BackgroundWorker24, BackgroundWorker25, BackgroundWorker26, BackgroundWorker27, BackgroundWorker28, BackgroundWorker29, BackgroundWorker30, BackgroundWorker31, BackgroundWorker32, BackgroundWorker33, BackgroundWorker34, BackgroundWorker35, BackgroundWorker36, BackgroundWorker37, BackgroundWorker38, BackgroundWorker39, BackgroundWorker40, BackgroundWorker41, BackgroundWorker42, BackgroundWorker43, BackgroundWorker44, BackgroundWorker45, BackgroundWorker46, BackgroundWorker47, BackgroundWorker48, BackgroundWorker49, BackgroundWorker50}
        ' With 3 items only 3 workers start, and with 0 items none start. In the 0 case the
        ' timer's first tick finds nothing queued or started and reports 0 items.
        For i As Integer = 0 To Math.Min(MaxParallelUpdates, Count) - 1
            Workers(i).RunWorkerAsync()
        Next
        ' The grid is updated only by this timer on the UI thread, so the workers never touch
        ' controls.
        Tmr_UpdateStatus.Enabled = True
    End Sub

    Private Sub DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork, BackgroundWorker2.DoWork, BackgroundWorker3.DoWork, BackgroundWorker4.DoWork, BackgroundWorker5.DoWork, BackgroundWorker6.DoWork, BackgroundWorker7.DoWork, BackgroundWorker8.DoWork, BackgroundWorker9.DoWork, BackgroundWorker10.DoWork, BackgroundWorker11.DoWork, BackgroundWorker12.DoWork, BackgroundWorker13.DoWork, BackgroundWorker14.DoWork, BackgroundWorker15.DoWork, BackgroundWorker16.DoWork, BackgroundWorker17.DoWork, BackgroundWorker18.DoWork, BackgroundWorker19.DoWork, BackgroundWorker20.DoWork, BackgroundWorker21.DoWork, BackgroundWorker22.DoWork, BackgroundWorker23.DoWork, BackgroundWorker24.DoWork, BackgroundWorker25.DoWork, BackgroundWorker26.DoWork, BackgroundWorker27.DoWork, BackgroundWorker28.DoWork, BackgroundWorker29.DoWork, BackgroundWorker30.DoWork, BackgroundWorker31.DoWork, BackgroundWorker32.DoWork, BackgroundWorker33.DoWork, BackgroundWorker34.DoWork, BackgroundWorker35.DoWork, BackgroundWorker36.DoWork, BackgroundWorker37.DoWork, BackgroundWorker38.DoWork, BackgroundWorker39.DoWork, BackgroundWorker40.DoWork, BackgroundWorker41.DoWork, BackgroundWorker42.DoWork, BackgroundWorker43.DoWork, BackgroundWorker44.DoWork, BackgroundWorker45.DoWork, BackgroundWorker46.DoWork, BackgroundWorker47.DoWork, BackgroundWorker48.DoWork, BackgroundWorker49.DoWork, BackgroundWorker50.DoWork
        ' Interlocked.Increment gives each concurrent worker its own row index, so no two workers
        ' claim the same item.
        Dim RP As Integer = Threading.Interlocked.Increment(rowPosition)
        ' Once the counter has passed the last row, the worker ends without doing any work.
        If ds_items.Tables(0).Rows.Count - 1 < RP Then
            sender.CancelAsync()
            Exit Sub
        End If
        ' A row whose status is no longer 0 has already been claimed, so it is skipped.
        If RowStatus(0, 0, 0, RP) <> 0 Then Exit Sub
        RowStatus(0, 0, 0, RP) = 1
        RowStatus(0, 0, 1, RP) = Now2()
        ' Each worker opens its own connection from myConnectionString instead of sharing conn,
        ' because up to 50 calls run at the same time.
        Using myclone As New MySqlConnection(myConnectionString)
            myclone.Open()
            ' When UpdateMethod_id is 10, the v3 procedure is used. The company and year come from
            ' MyCompanies_id and MyFiscalyear_id, which were set at the click.
            Dim Cmd As New MySqlCommand(IIf(UpdateMethod_id = 10, "proc_ItemPerpetualAVCO_v3", "proc_ItemPerpetualAVCO"), myclone)
            Cmd.CommandType = CommandType.StoredProcedure
            Cmd.Parameters.Add("v_itemId", MySqlDbType.Int64).Value = ds_items.Tables(0).Rows(RP).Item("item_id")
            Cmd.Parameters.Add("v_FiscalYearId", MySqlDbType.Int64).Value = MyFiscalyear_id
            Cmd.Parameters.Add("v_CompanyId", MySqlDbType.Int64).Value = MyCompanies_id
            Cmd.CommandTimeout = 0
            Cmd.ExecuteNonQuery()
        End Using
        RowStatus(0, 0, 0, RP) = 2
        RowStatus(0, 1, 1, RP) = Now2()
    End Sub

    Private Sub ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged, BackgroundWorker2.ProgressChanged, BackgroundWorker3.ProgressChanged, BackgroundWorker4.ProgressChanged, BackgroundWorker5.ProgressChanged, BackgroundWorker6.ProgressChanged, BackgroundWorker7.ProgressChanged, BackgroundWorker8.ProgressChanged, BackgroundWorker9.ProgressChanged, BackgroundWorker10.ProgressChanged, BackgroundWorker11.ProgressChanged, BackgroundWorker12.ProgressChanged, BackgroundWorker13.ProgressChanged, BackgroundWorker14.ProgressChanged, BackgroundWorker15.ProgressChanged, BackgroundWorker16.ProgressChanged, BackgroundWorker17.ProgressChanged, BackgroundWorker18.ProgressChanged, BackgroundWorker19.ProgressChanged, BackgroundWorker20.ProgressChanged, BackgroundWorker21.ProgressChanged, BackgroundWorker22.ProgressChanged, BackgroundWorker23.ProgressChanged, BackgroundWorker24.ProgressChanged, BackgroundWorker25.ProgressChanged, BackgroundWorker26.ProgressChanged, BackgroundWorker27.ProgressChanged, BackgroundWorker28.ProgressChanged, BackgroundWorker29.ProgressChanged, BackgroundWorker30.ProgressChanged, BackgroundWorker31.ProgressChanged, BackgroundWorker32.ProgressChanged, BackgroundWorker33.ProgressChanged, BackgroundWorker34.ProgressChanged, BackgroundWorker35.ProgressChanged, BackgroundWorker36.ProgressChanged, BackgroundWorker37.ProgressChanged, BackgroundWorker38.ProgressChanged, BackgroundWorker39.ProgressChanged, BackgroundWorker40.ProgressChanged, BackgroundWorker41.ProgressChanged, BackgroundWorker42.ProgressChanged, BackgroundWorker43.ProgressChanged, BackgroundWorker44.ProgressChanged, BackgroundWorker45.ProgressChanged, BackgroundWorker46.ProgressChanged, BackgroundWorker47.ProgressChanged, BackgroundWorker48.ProgressChanged, BackgroundWorker49.ProgressChanged, BackgroundWorker50.ProgressChanged
    End Sub

    Private Sub RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted, BackgroundWorker2.RunWorkerCompleted, BackgroundWorker3.RunWorkerCompleted, BackgroundWorker4.RunWorkerCompleted, BackgroundWorker5.RunWorkerCompleted, BackgroundWorker6.RunWorkerCompleted, BackgroundWorker7.RunWorkerCompleted, BackgroundWorker8.RunWorkerCompleted, BackgroundWorker9.RunWorkerCompleted, BackgroundWorker10.RunWorkerCompleted, BackgroundWorker11.RunWorkerCompleted, BackgroundWorker12.RunWorkerCompleted, BackgroundWorker13.RunWorkerCompleted, BackgroundWorker14.RunWorkerCompleted, BackgroundWorker15.RunWorkerCompleted, BackgroundWorker16.RunWorkerCompleted, BackgroundWorker17.RunWorkerCompleted, BackgroundWorker18.RunWorkerCompleted, BackgroundWorker19.RunWorkerCompleted, BackgroundWorker20.RunWorkerCompleted, BackgroundWorker21.RunWorkerCompleted, BackgroundWorker22.RunWorkerCompleted, BackgroundWorker23.RunWorkerCompleted, BackgroundWorker24.RunWorkerCompleted, BackgroundWorker25.RunWorkerCompleted, BackgroundWorker26.RunWorkerCompleted, BackgroundWorker27.RunWorkerCompleted, BackgroundWorker28.RunWorkerCompleted, BackgroundWorker29.RunWorkerCompleted, BackgroundWorker30.RunWorkerCompleted, BackgroundWorker31.RunWorkerCompleted, BackgroundWorker32.RunWorkerCompleted, BackgroundWorker33.RunWorkerCompleted, BackgroundWorker34.RunWorkerCompleted, BackgroundWorker35.RunWorkerCompleted, BackgroundWorker36.RunWorkerCompleted, BackgroundWorker37.RunWorkerCompleted, BackgroundWorker38.RunWorkerCompleted, BackgroundWorker39.RunWorkerCompleted, BackgroundWorker40.RunWorkerCompleted, BackgroundWorker41.RunWorkerCompleted, BackgroundWorker42.RunWorkerCompleted, BackgroundWorker43.RunWorkerCompleted, BackgroundWorker44.RunWorkerCompleted, BackgroundWorker45.RunWorkerCompleted, BackgroundWorker46.RunWorkerCompleted, BackgroundWorker47.RunWorkerCompleted, BackgroundWorker48.RunWorkerCompleted, BackgroundWorker49.RunWorkerCompleted, BackgroundWorker50.RunWorkerCompleted
        ' RunWorkerCompleted runs on the UI thread. It restarts the same worker until rowPosition
        ' reaches the last index. For example, with 60 items, workers take rows 0–49, and the
        ' first 10 completions restart their workers to take rows 50–59.
        If ds_items.Tables(0).Rows.Count - 1 <= rowPosition Then Exit Sub
        sender.RunWorkerAsync()
    End Sub

    Private Sub Tmr_UpdateStatus_Tick(sender As Object, e As EventArgs) Handles Tmr_UpdateStatus.Tick
        Queued2 = 0 : Started2 = 0 : Finished2 = 0
        ' RowStatus.Length / 4 is the item count. For example, 10 items give a Length of 40, so
        ' the loop covers rows 0 to 9.
        For i As Integer = 0 To RowStatus.Length / 4 - 1
            Select Case RowStatus(0, 0, 0, i)
                Case 0
                    Grd_Results.Rows(i).Cells(1).Value = "Queued..." : Queued2 += 1
                Case 1
                    Grd_Results.Rows(i).Cells(1).Value = ".Started" : Started2 += 1
                Case 2
                    Grd_Results.Rows(i).Cells(1).Value = "..Finished" : Finished2 += 1
            End Select
            Grd_Results.Rows(i).Cells(2).Value = RowStatus(0, 0, 1, i)
            Grd_Results.Rows(i).Cells(3).Value = RowStatus(0, 1, 1, i)
        Next
        Lbl_Queued.Text = Queued2
        Lbl_Started.Text = Started2
        Lbl_Finished.Text = Finished2
        ' The run counts as done only when no row is queued or started. The timer then stops and
        ' reports the finished count and the minutes since StartTime.
        If Queued2 = 0 And Started2 = 0 Then
            Tmr_UpdateStatus.Enabled = False
            EndTime = Now
            MsgBox(Lbl_FormCaption.Text & " - Finished: " & Finished2 & " items" & vbNewLine & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
        End If
    End Sub
    Private Sub Cmd_ShowIncomeStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowIncomeStatement.Click, Cmd_ShowIncomeStatementWA.Click
        ' Showing the statement needs the Search right on this form's vouchertype, which comes
        ' from Me.Tag.
        Dim XsCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", Common.conn)
        XsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim XsResult As Integer = CInt(XsCmd.ExecuteScalar)
        If XsResult = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The clicked button stays disabled until the statement has been shown or sent, so it
        ' cannot start a second run meanwhile.
        sender.Enabled = False
        ' Both buttons share this handler. A name ending in "WA" sends the PDF, and any other name
        ' previews it.
        Dim Target As String = IIf(sender.Name.EndsWith("WA"), "WA", "Print")
        Select Case sender.name
            Case "Cmd_ShowIncomeStatement", "Cmd_ShowIncomeStatementWA"
                ' The arguments after the procedure name are GL, Inventory and OB_CB_Value. Only
                ' case 4 sets OB_CB_Value to 1, and a PrintType3_Id outside 2–5 shows nothing.
                Select Case PrintType3_Id
                    Case 2 'Inventory,without Opening, with expence grouping
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory_ExpencesGrouped, "Proc_NetGainLoss_GLInventory", 1, 0, 0, Target)
                    Case 3 'Inventory,with Opening
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory, "Proc_NetGainLoss_GLInventory", 1, 1, 0, Target)
                    Case 4 'Inventory, with Closing
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory, "Proc_NetGainLoss_GLInventory", 1, 0, 1, Target)
                    Case 5 'Inventory, with Closing Value
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory, "Proc_NetGainLoss_GLInventory", 0, 1, 0, Target)
                End Select

        End Select
        sender.Enabled = True
    End Sub
    Private Sub IncomeStatement(ByVal Rpt As Object, ByVal proc As String, ByVal GL As Integer, ByVal Inventory As Integer, ByVal OB_CB_Value As Integer, ByVal Target As String)
        Dim IncomeStatementCmd As New MySqlCommand(proc, Common.conn)
        IncomeStatementCmd.CommandType = CommandType.StoredProcedure
        Dim StartDate As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_StartDate", MySqlDbType.DateTime)
        StartDate.Value = Common.MySqlDateTime(Me.Dt_From.Value)
        Dim EndDate As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_EndDate", MySqlDbType.DateTime)
        ' The end date is the date returned for Dt_To with its time set to 23:59:59, so that whole
        ' day is included.
        EndDate.Value = Common.MySqlDateTime(CDate(Common.GetLastDayOfMonth(Me.Dt_To.Value).ToShortDateString & " 23:59:59"))


        Dim vouchertypeId As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_vouchertypeid", MySqlDbType.Int64)
        vouchertypeId.Value = Me.Tag
        Dim fiscalyearid As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
        fiscalyearid.Value = Me.Cmb_FiscalYear.SelectedValue
        Dim companyid As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_companyid", MySqlDbType.Int64)
        companyid.Value = Me.Cmb_Companies.SelectedValue
        Dim InsertIntoTempTable As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        InsertIntoTempTable.Value = 1
        Dim userid As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_userid", MySqlDbType.Int64)
        userid.Value = Common.CurrentUser_Id
        ' The userid variable now holds the v_gl parameter. The v_userid parameter is already in
        ' the collection and keeps CurrentUser_Id.
        userid = IncomeStatementCmd.Parameters.Add("v_gl", MySqlDbType.Int64)
        userid.Value = GL
        Dim v_inventory As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_inventory", MySqlDbType.Int64)
        v_inventory.Value = Inventory

        Dim FinancialsTable_Name_param As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.VarChar)
        ' OB_CB_Value is not sent to the procedure; it only decides whether the inserts below run.
        FinancialsTable_Name_param.Value = Common.FinancialsTable_Name
        IncomeStatementCmd.CommandTimeout = 0
        IncomeStatementCmd.ExecuteNonQuery()

        ' The stock value at the month ends is on the closing-balance vouchers.
        Dim vouchertypeid_Opening As Object = ClosingBalType_VoucherTypeId
        If OB_CB_Value = 1 Then
            ' C/B is the grandtotal of the first closing-balance voucher dated on or after the end
            ' date.
            Common.ExecuteQuery("insert into tmp_netgainlossd (NetGainLossM_Id,Name,Result,v_userid) select 14,'C/B',(select grandtotal from saletax_m where companies_id=" & Me.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & vouchertypeid_Opening & " and dated>='" & Common.MySqlDateTime(CDate(Common.GetLastDayOfMonth(Me.Dt_To.Value).ToShortDateString & " 23:59:59")) & "' order by dated asc limit 1 )," & Common.CurrentUser_Id)
            ' O/B is the negated grandtotal of the latest closing-balance voucher dated on or
            ' before the start of Dt_From's month at 23:59:59. The minus sign lets a plain sum of
            ' the two rows give closing less opening.
            Common.ExecuteQuery("insert into tmp_netgainlossd (NetGainLossM_Id,Name,Result,v_userid) select 14,'O/B',(select 0-grandtotal from saletax_m where companies_id=" & Me.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & vouchertypeid_Opening & " and dated<='" & Common.MySqlDateTime(CDate(Common.GetFirstDayOfMonth(Me.Dt_From.Value).ToShortDateString & " 23:59:59")) & "' order by dated desc limit 1 )," & Common.CurrentUser_Id)
            ' Master row 14 becomes the sum of its detail rows for this user. For example, C/B 500
            ' and O/B −300 give 200.
            Common.ExecuteQuery("UPDATE tmp_netgainlossM SET result=(select sum(result) from tmp_netgainlossD where tmp_netgainlossD.v_userid=tmp_netgainlossM.v_userid and tmp_netgainlossD.NetGainLossM_id=tmp_netgainlossM.NetGainLossM_id ) where tmp_netgainlossM.v_userid=" & Common.CurrentUser_Id & " and tmp_netgainlossM.NetGainLossM_Id=14")
            Dim dsOb As DataSet = MyDataSet("select sum(result) from tmp_netgainlossM where v_userid=" & Common.CurrentUser_Id & " and NetGainLossM_Id in (14,15)", "tmp_netgainlossM")
            ' Master row 18 gets the sum of rows 14 and 15. For example, if row 14 is 200 and row
            ' 15 is 1000, row 18 becomes 1200.
            If dsOb.Tables(0).Rows.Count > 0 Then Common.ExecuteQuery("UPDATE tmp_netgainlossM SET result=" & dsOb.Tables(0).Rows(0)(0) & " where tmp_netgainlossM.v_userid=" & Common.CurrentUser_Id & " and NetGainLossM_Id=18")
        End If

        Dim CrParams As New CrystalDecisions.Shared.ParameterFields
        Dim CrParam As New CrystalDecisions.Shared.ParameterField
        Dim CrParamValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        CrParam.ParameterFieldName = "user_Id"
        CrParamValue.Value = Common.CurrentUser_Id
        CrParam.CurrentValues.Add(CrParamValue)
        CrParams.Add(CrParam)
        ' The viewer receives user_Id as a parameter, so the report reads this user's temp rows.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = CrParams

        Dim Rpt_obj As Object
        Dim txtobj As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim txtobj2 As CrystalDecisions.CrystalReports.Engine.TextObject
        Rpt_obj = Nothing
        Rpt_obj = Rpt
        txtobj = Rpt_obj.ReportDefinition.ReportObjects.Item("TxtFrom")
        ' The report's TxtFrom and TxtTo text objects show the dates exactly as they were sent to
        ' the procedure.
        txtobj.Text = StartDate.Value
        txtobj2 = Rpt_obj.ReportDefinition.ReportObjects.Item("TxtTo")
        txtobj2.Text = EndDate.Value
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_obj
        Frm_PrintPreview.MdiParent = mdiMain
        If Target = "Print" Then
            Frm_PrintPreview.Show()
            Exit Sub
        End If
tryagain:
        ' Cancel returns "", which ends the send. An invalid number asks again until
        ' check4validnumber accepts one.
        Dim whatsappnumber As String = InputBox("Enter WhatsApp No. in the format (3001234567)", "WhatsApp No.", "3001234567")
        If whatsappnumber = "" Then Exit Sub
        If Not check4validnumber(whatsappnumber) Then GoTo tryagain
        Dim parameterField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = Rpt_obj.DataDefinition.ParameterFields("user_Id")
        Dim parameterValues As CrystalDecisions.Shared.ParameterValues = parameterField.CurrentValues
        ' The PDF export does not go through the viewer, so user_Id is also applied to the report
        ' object itself.
        parameterValues.Add(New CrystalDecisions.Shared.ParameterDiscreteValue With {.Value = Common.CurrentUser_Id})
        parameterField.ApplyCurrentValues(parameterValues)
        Dim objOpt As New CrystalDecisions.Shared.DiskFileDestinationOptions()
        ' The file name is built from Tag, Company_Id, FiscalYear_id and CurrentUser_Id. These are
        ' not the combo selections, and a repeat run writes to the same name. For example, Tag 45,
        ' company 2, year 7 and user 3 give "45-2-7-3.pdf".
        Dim ReportName As String = Me.Tag & "-" & Company_Id & "-" & FiscalYear_id & "-" & CurrentUser_Id & ".pdf"
        Dim FileName As String = Application.StartupPath & "\" & ReportName
        objOpt.DiskFileName = FileName
        Dim Link As String = My.Settings.FilesLink_Url & "share/" & ReportName
        With CType(Rpt_obj.ExportOptions, CrystalDecisions.Shared.ExportOptions)
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = objOpt
            .FormatOptions = New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
        End With
        Rpt_obj.Export()
        ' The exported file is uploaded over FTP with credentials from My.Settings. The Link built
        ' above points to the same file name under the "share/" path.
        Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(My.Settings.FilesFtp_Url & ReportName), System.Net.FtpWebRequest)
        request.Credentials = New Net.NetworkCredential(My.Settings.FilesUploaderFtp_User, My.Settings.FilesUploaderFtp_Password)
        request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        Dim fileContents() As Byte = System.IO.File.ReadAllBytes(FileName)
        Using requestStream As IO.Stream = request.GetRequestStream()
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        ' The link goes to WhatsApp only when WA_api_TypeId is 1. With any other value, the file
        ' is uploaded but nothing is sent.
        Select Case WA_api_TypeId
            Case 1
                Whatsapp_Doc2(Link, whatsappnumber, WA_api_Param1, "Belralix")
        End Select
    End Sub
    ''' <summary>
    ''' This handler is attached to Cmd_UpdateAverageCostingErrors.
    ''' </summary>
    Private Sub Cmd_ShowNegativeBalanceErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_UpdateAverageCostingErrors.Click
        Grd_ItemLedger.Visible = False
        Grd_Results.Visible = True
        ' The query lists lines whose balqty is below zero for the chosen company and year. The
        ' oldest date comes first, and within a day larger quantities come first.
        Dim cmd As New MySqlCommand("SELECT DATE_FORMAT(saletax_m.dated,'%Y-%m-%d') as dated1, vouchertype.vouchertype_name as 'Trans Type', saletax_m.display_id as Id, items.item_name as Item, saletax_d.qty as Qty, saletax_d.balqty as 'Bal. Qty.' FROM saletax_m INNER JOIN vouchertype ON saletax_m.VoucherType_Id = vouchertype.vouchertype_id INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id INNER JOIN items ON saletax_d.item_id = items.item_id where items.vouchertype_id in (@p0, @p3) and saletax_d.balqty<0 and saletax_m.fiscalyear_id=@p2 and saletax_m.companies_id=@p1 ORDER BY dated1 asc, qty desc", conn)
        cmd.Parameters.AddWithValue("@p0", RawMaterialVoucherType_Id)
        cmd.Parameters.AddWithValue("@p1", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@p2", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@p3", RawMaterialVoucherType_Id)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Grd_Results.DataSource = Nothing
        ' Setting ColumnCount to 0 removes the unbound status columns of a costing run before the
        ' table is bound.
        Grd_Results.ColumnCount = 0
        Grd_Results.DataSource = dt
    End Sub

    Private Sub SlcMultiCombo_SaleVoucherType_Dropdown() Handles SlcMultiCombo_SaleVoucherType.Dropdown
        ' Only vouchertypes that have a vouchertype_trans row for the chosen company and year are
        ' listed, and the text typed in the combo narrows them by name.
        Dim cmd As New MySqlCommand("SELECT vouchertype.vouchertype_id as Id, vouchertype.vouchertype_name as Name FROM vouchertype INNER JOIN vouchertype_trans ON vouchertype_trans.vouchertype_id = vouchertype.vouchertype_id WHERE vouchertype_trans.company_id=@p0 and vouchertype_trans.fiscalyear_id=@p1 and vouchertype.vouchertype_name like CONCAT('%', @p2, '%') ORDER BY vouchertype.vouchertype_name", conn)
        cmd.Parameters.AddWithValue("@p0", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@p1", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@p2", SlcMultiCombo_SaleVoucherType.MyText)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_SaleVoucherType.Table = dt
        SlcMultiCombo_SaleVoucherType.DisplayMember = "Id"
        SlcMultiCombo_SaleVoucherType.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub Tb_Options_Click(sender As Object, e As EventArgs) Handles Tb_Options.Click
        Flp_Options.Visible = Not Flp_Options.Visible
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            ' The 230-pixel left padding leaves room for the menu panel; a padding of 0 gives the
            ' MDI area the full width again.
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
        ' When exactly two forms are open, the menu panel and its padding are restored before this
        ' form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        ' The setup panel is laid over the main panel with the same place and size, and the two
        ' Visible flags are flipped together so that one panel replaces the other.
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt shows the setting's name from column 0, and the default text is its current
        ' value from column 1.
        Dim S As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' In Visual Basic an empty string equals Nothing, so Cancel or an empty entry leaves the
        ' setting unchanged.
        If S <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = S
            ' Column 0 supplies the name of the vouchertype_reversestock column to update. The row
            ' is chosen by the selected company and year and by this form's Tag.
            Dim Comu As New MySqlCommand("update vouchertype_reversestock set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(@vouchertype_id)", conn)
            Comu.Parameters.AddWithValue("@value", S)
            Comu.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            Comu.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Comu.Parameters.AddWithValue("@vouchertype_id", Tag)
            Comu.ExecuteNonQuery()
        End If
    End Sub
End Class
