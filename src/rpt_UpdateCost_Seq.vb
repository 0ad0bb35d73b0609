' A Windows form that runs a configured sequence of costing passes over sale-tax voucher lines for
' one company and fiscal year, rebuilds the stocks table, shows an income-statement report and
' lists lines whose running balance went negative. The voucher type id in the form's Tag is the
' key for everything. Setup_VoucherType reads that type's settings from vouchertype_reversestock
' into the form's fields, and those fields decide which buttons appear and how the passes run.
' Cmd_UpdateAverageCosting_Click walks updatecosting_seq rows in seq order and hands each to a
' pass chosen by item_prod, then calls Update_StocksTable. The errors grid drills into an item's
' ledger, from which a date can be edited, balances recomputed or a voucher opened.
Imports MySql.Data.MySqlClient

Public Class rpt_UpdateCost_Seq
    ''' <summary>
    ''' Items for the current perpetual-average pass; Cmd_UpdateAverageCosting_Click fills it just
    ''' before calling Do_Costing_Work, which reads it.
    ''' </summary>
    Private ds_items As DataSet
    Private rowPosition As Integer = -1
    Private vouchertype_id = Nothing
    ''' <summary>
    ''' Costing method from vouchertype_reversestock; only 10 enables the sequence run, the button
    ''' caption and the stored-procedure calls.
    ''' </summary>
    Private UpdateMethod_id As Integer
    ''' <summary>
    ''' The next four hold Object values read by Setup_VoucherType. While PrintType3_Id and
    ''' PrintType4_Id are still Nothing, comparing them with 0 is true in VB, so their buttons stay
    ''' hidden.
    ''' </summary>
    Private PrintType3_Id = Nothing
    Private PrintType4_Id = Nothing
    Private RawMaterialVoucherType_Id = Nothing
    Private ClosingBalType_VoucherTypeId = Nothing
    Dim MyFiscalyear_id As Integer
    ''' <summary>
    ''' Kept in step with Cmb_Companies by Load and SelectedIndexChanged, because Do_Costing_Work
    ''' sends this field rather than the combo value.
    ''' </summary>
    Dim MyCompanies_id As Integer
    ''' <summary>
    ''' Set at the start and end of a costing run to report its duration.
    ''' </summary>
    Dim StartTime As DateTime
    Dim EndTime As DateTime
    ''' <summary>
    ''' Sequence rows, ordered by seq. Each row names a pass type (item_prod) and the voucher type
    ''' ids that pass works on.
    ''' </summary>
    Dim ds_UpdateCostSeq As DataSet
    ''' <summary>
    ''' Fills both combos and preselects the global company and year. Where a bound flag is 1, the
    ''' combo is disabled and pinned to the bound id. The settings are then loaded, and they decide
    ''' which buttons and date pickers are shown.
    ''' </summary>
    Private Sub rpt_LedgerStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Common.FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Common.ShowComboText(Cmb_FiscalYear, Common.Global_FiscalYearId)
        Common.ShowComboText(Cmb_Companies, Common.Global_CompanyId)
        If Common.FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id)
        End If
        If Common.Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            Common.ShowComboText(Cmb_Companies, Common.Company_Id)
        End If
        Me.Dt_From.Value = New DateTime(DateTime.Today.Year, DateTime.Today.Month, 1)
        ' The 28th exists in every month. IncomeStatement moves this date to the end of its month
        ' through Common.GetLastDayOfMonth, so the day chosen here does not limit the report.
        Me.Dt_To.Value = New DateTime(DateTime.Today.Year, DateTime.Today.Month, 28)
        ' Has to run before the visibility checks below, because it sets PrintType3_Id,
        ' PrintType4_Id and UpdateMethod_id.
        Me.Setup_VoucherType()
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then MyFiscalyear_id = Cmb_FiscalYear.SelectedValue
        If IsNumeric(Cmb_Companies.SelectedValue) Then MyCompanies_id = Cmb_Companies.SelectedValue
        Me.Cmd_ShowIncomeStatement.Visible = IIf(Me.PrintType3_Id = 0, False, True)
        Me.Cmd_UpdateAverageCosting.Visible = IIf(Me.PrintType4_Id = 0, False, True)
        Me.Cmd_UpdateAverageCostingErrors.Visible = Me.Cmd_UpdateAverageCosting.Visible
        If Me.PrintType3_Id = 0 Then
            Me.Label4.Visible = False
            Me.Dt_To.Visible = False
            Me.Dt_From.Visible = False
        Else
            Me.Label4.Visible = True
            Me.Dt_To.Visible = True
            Me.Dt_From.Visible = True
        End If
        ' This copy uses the global company and year ids. The costing click reloads the sequence
        ' from the combo values before using it.
        If UpdateMethod_id = 10 Then
            ds_UpdateCostSeq = MyDataSet("select updatecosting_seq.*,vouchertype.vouchertype_name  from updatecosting_seq inner join vouchertype on vouchertype.vouchertype_id=updatecosting_seq.item_prod_vouchertypeid where updatecosting_seq.vouchertype_id=" & Me.Tag & " and updatecosting_seq.company_id=" & Common.Company_Id & " and updatecosting_seq.fiscalyear_id=" & Common.FiscalYear_id & " order by updatecosting_seq.seq", "updatecosting_seq")
        End If

    End Sub
    ''' <summary>
    ''' Checks the 'Search' right for this voucher type and the user name typed on the login form.
    ''' When no rights row matches, ExecuteScalar returns Nothing, CInt turns that into 0, and the
    ''' handler stops.
    ''' </summary>
    Private Sub Cmd_ShowIncomeStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowIncomeStatement.Click
        Dim XsCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", Common.conn)
        XsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim XsResult As Integer = CInt(XsCmd.ExecuteScalar)
        If XsResult = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The button stays disabled while the report builds and is enabled again at the end.
        sender.Enabled = False
        Select Case sender.name
            Case "Cmd_ShowIncomeStatement"
                ' Arguments after the procedure name are GL, Inventory and OB_CB_Value. Only case
                ' 4 passes OB_CB_Value = 1, which adds the opening and closing stock rows. Any
                ' PrintType3_Id not listed here does nothing.
                Select Case PrintType3_Id
                    Case 2 'Inventory,without Opening, with expence grouping
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory_ExpencesGrouped, "Proc_NetGainLoss_GLInventory", 1, 0, 0)
                    Case 3 'Inventory,with Opening
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory, "Proc_NetGainLoss_GLInventory", 1, 1, 0)
                    Case 4 'Inventory, with Closing
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory, "Proc_NetGainLoss_GLInventory", 1, 0, 1)
                    Case 5 'Inventory, with Closing Value
                        Call IncomeStatement(New Dsr_NetGainLossDetailed_GLInventory, "Proc_NetGainLoss_GLInventory", 0, 1, 0)
                End Select

        End Select
        sender.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs the given stored procedure with v_InsertIntoTempTable = 1, so its results go to temp
    ''' tables tagged with the current user id. When OB_CB_Value is 1, it adds stock-value rows,
    ''' then opens Rpt in the shared preview form. Rpt is late-bound and must contain text objects
    ''' named TxtFrom and TxtTo.
    ''' </summary>
    Private Sub IncomeStatement(ByVal Rpt As Object, ByVal proc As String, ByVal GL As Integer, ByVal Inventory As Integer, ByVal OB_CB_Value As Integer)
        Dim IncomeStatementCmd As New MySqlCommand(proc, Common.conn)
        IncomeStatementCmd.CommandType = CommandType.StoredProcedure
        Dim StartDate As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_StartDate", MySqlDbType.DateTime)
        ' The start is the From picker's value as Common.MySqlDateTime renders it, time of day
        ' included.
        StartDate.Value = Common.MySqlDateTime(Me.Dt_From.Value)
        Dim EndDate As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_EndDate", MySqlDbType.DateTime)
        ' The end is the day Common.GetLastDayOfMonth gives for the To date, with 23:59:59
        ' appended so the whole day counts. The text is parsed back with CDate under the current
        ' culture.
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
        ' The userid variable is reused for the v_gl parameter. The v_userid parameter added just
        ' above stays in the collection with its value.
        userid = IncomeStatementCmd.Parameters.Add("v_gl", MySqlDbType.Int64)
        userid.Value = GL
        Dim v_inventory As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_inventory", MySqlDbType.Int64)
        v_inventory.Value = Inventory

        Dim FinancialsTable_Name_param As MySqlParameter = IncomeStatementCmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.VarChar)
        FinancialsTable_Name_param.Value = Common.FinancialsTable_Name
        ' A timeout of 0 lets the procedure run as long as it needs.
        IncomeStatementCmd.CommandTimeout = 0
        ' Has to finish before the inserts below, which add detail rows beside the ones the
        ' procedure wrote and then total them.
        IncomeStatementCmd.ExecuteNonQuery()

        ' The stock value at the month ends is on the closing-balance vouchers.
        Dim vouchertypeid_Opening As Object = ClosingBalType_VoucherTypeId
        If OB_CB_Value = 1 Then
            ' C/B row under master 14: the grandtotal of the first closing-balance voucher dated
            ' on or after the report end. If no such voucher exists, the subquery yields NULL and
            ' the row is inserted with a NULL result.
            Common.ExecuteQuery("insert into tmp_netgainlossd (NetGainLossM_Id,Name,Result,v_userid) select 14,'C/B',(select grandtotal from saletax_m where companies_id=" & Me.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & vouchertypeid_Opening & " and dated>='" & Common.MySqlDateTime(CDate(Common.GetLastDayOfMonth(Me.Dt_To.Value).ToShortDateString & " 23:59:59")) & "' order by dated asc limit 1 )," & Common.CurrentUser_Id)
            ' O/B row under master 14, negated: the latest closing-balance voucher dated at or
            ' before 23:59:59 of the date Common.GetFirstDayOfMonth gives for the From picker.
            Common.ExecuteQuery("insert into tmp_netgainlossd (NetGainLossM_Id,Name,Result,v_userid) select 14,'O/B',(select 0-grandtotal from saletax_m where companies_id=" & Me.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & vouchertypeid_Opening & " and dated<='" & Common.MySqlDateTime(CDate(Common.GetFirstDayOfMonth(Me.Dt_From.Value).ToShortDateString & " 23:59:59")) & "' order by dated desc limit 1 )," & Common.CurrentUser_Id)
            ' Master 14 becomes C/B minus O/B for this user. For example, 50,000 closing and
            ' 30,000 opening give 20,000. SUM skips NULL rows.
            Common.ExecuteQuery("UPDATE tmp_netgainlossM SET result=(select sum(result) from tmp_netgainlossD where tmp_netgainlossD.v_userid=tmp_netgainlossM.v_userid and tmp_netgainlossD.NetGainLossM_id=tmp_netgainlossM.NetGainLossM_id ) where tmp_netgainlossM.v_userid=" & Common.CurrentUser_Id & " and tmp_netgainlossM.NetGainLossM_Id=14")
            ' Masters 14 and 15 are added and the total is written into master 18. With 20,000 in
            ' 14 and -8,000 in 15, master 18 becomes 12,000. An aggregate query always returns one
            ' row.
            Dim dsOb As DataSet = MyDataSet("select sum(result) from tmp_netgainlossM where v_userid=" & Common.CurrentUser_Id & " and NetGainLossM_Id in (14,15)", "tmp_netgainlossM")
            If dsOb.Tables(0).Rows.Count > 0 Then Common.ExecuteQuery("UPDATE tmp_netgainlossM SET result=" & dsOb.Tables(0).Rows(0)(0) & " where tmp_netgainlossM.v_userid=" & Common.CurrentUser_Id & " and NetGainLossM_Id=18")
        End If

        ' The user_Id parameter is given to the viewer so the report can pick out the temp rows
        ' written under Common.CurrentUser_Id.
        Dim CrParams As New CrystalDecisions.Shared.ParameterFields
        Dim CrParam As New CrystalDecisions.Shared.ParameterField
        Dim CrParamValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        CrParam.ParameterFieldName = "user_Id"
        CrParamValue.Value = Common.CurrentUser_Id
        CrParam.CurrentValues.Add(CrParamValue)
        CrParams.Add(CrParam)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = CrParams

        Dim Rpt_obj As Object
        Dim txtobj As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim txtobj2 As CrystalDecisions.CrystalReports.Engine.TextObject
        Rpt_obj = Nothing
        Rpt_obj = Rpt
        txtobj = Rpt_obj.ReportDefinition.ReportObjects.Item("TxtFrom")
        ' The header texts show the parameter values exactly as they were sent to the procedure.
        txtobj.Text = StartDate.Value
        txtobj2 = Rpt_obj.ReportDefinition.ReportObjects.Item("TxtTo")
        txtobj2.Text = EndDate.Value
        ' The preview is the default instance of Frm_PrintPreview, shown inside mdiMain. A second
        ' report replaces the first one's source.
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_obj
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
    ''' <summary>
    ''' Checks the 'Open' right on the first show and disposes the form when the user lacks it.
    ''' Otherwise it syncs the menu button caption with the main menu panel and cascades the MDI
    ''' windows or fills the MDI client area.
    ''' </summary>
    Private Sub rpt_LedgerAcc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim XsCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", Common.conn)
        XsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim XsResult As Integer = CInt(XsCmd.ExecuteScalar)
        If XsResult = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Dispose()
            Exit Sub
        End If
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        If Common.AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            ' Leaves 7 pixels at the right and bottom inside the MDI display rectangle.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub

    ''' <summary>
    ''' The list is reloaded on every drop-down, so companies added elsewhere appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        Common.FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>
    ''' Runs the costing sequence for the selected company and year, logging one grid row per pass
    ''' and per item, and then rebuilds the stocks table. The results grid is reset before the combo
    ''' check, so an invalid selection leaves an empty four-column grid and nothing else. Passes run
    ''' in seq order because later passes read costs and rates that earlier ones wrote.
    ''' </summary>
    Private Sub Cmd_UpdateAverageCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_UpdateAverageCosting.Click
        StartTime = Now
        Grd_ItemLedger.Visible = False
        Grd_Results.Visible = True
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.ColumnCount = 0
        CreateTextBoxCol(Grd_Results, "#", True, 0)
        CreateTextBoxCol(Grd_Results, "Type", True, 0)
        CreateTextBoxCol(Grd_Results, "Description", True, 0)
        CreateTextBoxCol(Grd_Results, "Time-stamp", True, 0)
        Grd_Results.Columns("Type").Width = 200
        Grd_Results.Columns("Description").Width = 300
        Grd_Results.Columns("Time-stamp").Width = 200
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' Keeps the user from starting a second run while DoEvents below keeps the form
        ' responsive. The errors button is hidden until the run ends.
        Cmd_UpdateAverageCosting.Enabled = False
        Cmd_UpdateAverageCostingErrors.Visible = False
        If UpdateMethod_id = 10 Then
            ' Clears this company and year's log before the passes, so rows logged under
            ' Chk_LogUpdate come from this run only.
            ExecuteQuery("delete from log_updatecosting where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
            ' Placeholders are bound in order: @p0 is the form's Tag, @p1 the company and @p2 the
            ' fiscal year.
            ds_UpdateCostSeq = ParamDataSet("select updatecosting_seq.*,vouchertype.vouchertype_name  from updatecosting_seq inner join vouchertype on vouchertype.vouchertype_id=updatecosting_seq.item_prod_vouchertypeid where updatecosting_seq.vouchertype_id=@p0 and updatecosting_seq.company_id=@p1 and updatecosting_seq.fiscalyear_id=@p2 order by updatecosting_seq.seq", "updatecosting_seq", Me.Tag, Cmb_Companies.SelectedValue, Cmb_FiscalYear.SelectedValue)
            ' Set by a type 2 pass and read by any later type 5 pass. A type 5 pass that runs
            ' before any type 2 pass filters on 0.
            Dim RawMaterial_VoucherTypeId = 0
            For i As Integer = 0 To ds_UpdateCostSeq.Tables(0).Rows.Count - 1
                ' item_prod selects the pass. Values outside 1 to 7 skip the row with no grid
                ' entry.
                Select Case ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod")
                    Case 1  'Perpetual AVCO
                        ' Only postable items of the sequence row's item voucher type are
                        ' selected. Do_Costing_Work then runs the average-costing procedure once
                        ' for each of them.
                        ds_items = MyDataSet("select item_id,item_name from items where ispostable=1 and vouchertype_id=" & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid") & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Companies.SelectedValue, "items")
                        ' Each pass adds one grid row. Later progress text goes into the
                        ' Description cell of the last row.
                        Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, ds_UpdateCostSeq.Tables(0).Rows(i).Item("vouchertype_name"), "", Now.ToLocalTime)
                        If Grd_Results.RowCount > 0 Then
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                        End If
                        ' Lets the grid repaint between long database steps.
                        Application.DoEvents()
                        Call Do_Costing_Work()
                    Case 2
                        Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, ds_UpdateCostSeq.Tables(0).Rows(i).Item("vouchertype_name"), "", Now)
                        If Grd_Results.RowCount > 0 Then
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                        End If
                        Application.DoEvents()

                        ' Records this row's voucher type for later type 5 passes, which look up
                        ' lines raised against it.
                        RawMaterial_VoucherTypeId = ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid")
                        ' Every detail line of this voucher type for the company and year, in
                        ' voucher date order.
                        Dim ds_saletaxD As DataSet = MyDataSet("select saletaxd_id from saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id where companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id in (" & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid") & ") order by dated", "saletax_d")
                        For j As Integer = 0 To ds_saletaxD.Tables(0).Rows.Count - 1
                            ' Total cost of the lines whose DcD_id points at this line, as qty ×
                            ' unit_equalto × cost / rate_unitequalto. For example, linked lines of
                            ' 10 units at cost 5 and 4 units at cost 20, both with factors of 1,
                            ' give 130.
                            Dim dsM As DataSet = MyDataSet(" select ifnull(sum(qty*unit_equalto*(cost/rate_unitequalto)),0) as CostAmountOfProd from saletax_d where DcD_id=" & ds_saletaxD.Tables(0).Rows(j).Item("saletaxd_id"), "saletax_d")
                            If dsM.Tables(0).Rows.Count > 0 Then
                                ' Cost is cleared and rate becomes the negative cost per base unit
                                ' of this line. 130 over a line of 13 units gives a rate of -10.
                                ExecuteQuery("update saletax_d set cost=0, rate=0-(" & dsM.Tables(0).Rows(0)(0) & " /(qty*unit_equalto)) where saletaxd_id=" & ds_saletaxD.Tables(0).Rows(j).Item(0))
                                If Chk_LogUpdate.Checked Then
                                    ' The log stores the full quantity (qty × qty2 × qty3 × qty4 ×
                                    ' unit_equalto), the rate per base unit, the current cost,
                                    ' balqty, the pass number as case_id and 0 as against_m_id.
                                    ExecuteQuery("insert into log_updatecosting (company_id,fiscalyear_id,vouchertype_id,dated,m_id,d_id,display_id,party_id,item_id,qty,rate,cost,bal,case_id,against_m_id)  select companies_id, fiscalyear_id, vouchertype_id, dated, saletax_m.saletaxm_id,saletax_d.saletaxd_id,display_id,customer_id,item_id ,qty*qty2*qty3*qty4*unit_equalto ,rate/rate_unitequalto ,cost,balqty ," & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod") & ",0 " & " from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id  " & " where saletaxd_id=" & ds_saletaxD.Tables(0).Rows(j)(0))
                                End If
                                ' Shows progress as "line number / total lines".
                                Grd_Results.Rows(Grd_Results.Rows.Count - 1).Cells("Description").Value = j + 1 & "/" & ds_saletaxD.Tables(0).Rows.Count & " ... Done"
                                Application.DoEvents()
                            Else
                                ExecuteQuery("update saletax_d set cost=0,rate=0 where saletaxd_id=" & ds_saletaxD.Tables(0).Rows(j).Item(0))
                            End If
                        Next
                    ' Type 3 pass: for each voucher of this type, the cost of all lines on
                    ' vouchers whose Against_mId is this voucher is spread evenly over this
                    ' voucher's base quantity. Every line on the voucher gets the same negative
                    ' rate.
                    Case 3
                        Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, ds_UpdateCostSeq.Tables(0).Rows(i).Item("vouchertype_name"), "", Now)
                        If Grd_Results.RowCount > 0 Then
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                        End If
                        Application.DoEvents()
                        Dim ds_saletaxM As DataSet = MyDataSet("select saletaxm_id from saletax_m where companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and VoucherType_Id in (" & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid") & ") order by dated", "saletax_d")
                        For j As Integer = 0 To ds_saletaxM.Tables(0).Rows.Count - 1
                            Dim dsM As DataSet = MyDataSet(" select ifnull(sum(qty*unit_equalto*(cost/rate_unitequalto)),0) as CostAmountOfProd from saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.Against_mId=" & ds_saletaxM.Tables(0).Rows(j).Item("saletaxm_id"), "saletax_m")
                            If dsM.Tables(0).Rows.Count > 0 Then
                                ' Base quantity of the current voucher, summed over all its lines.
                                Dim dsTotQty As DataSet = MyDataSet("select ifnull(sum(qty*unit_equalto),0) as TotQtyOfProd from saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id where saletax_m.saletaxm_id=" & ds_saletaxM.Tables(0).Rows(j).Item("saletaxm_id"), "saletax_m")
                                ' A zero total clears cost and rate rather than dividing. For
                                ' example, a cost of 600 over lines of 20 and 10 units gives 600 /
                                ' 30 = 20, and every line gets a rate of -20.
                                If dsTotQty.Tables(0).Rows.Count > 0 AndAlso CDbl(dsTotQty.Tables(0).Rows(0)(0)) <> 0 Then
                                    ExecuteQuery("update saletax_d set cost=0, rate=0-(" & (dsM.Tables(0).Rows(0)(0) / dsTotQty.Tables(0).Rows(0)(0)) & ")  where saletaxm_id=" & ds_saletaxM.Tables(0).Rows(j).Item(0))
                                    If Chk_LogUpdate.Checked Then
                                        ExecuteQuery("insert into log_updatecosting (company_id,fiscalyear_id,vouchertype_id,dated,m_id,d_id,display_id,party_id,item_id,qty,rate,cost,bal,case_id,against_m_id)  select companies_id, fiscalyear_id, vouchertype_id, dated, saletax_m.saletaxm_id,saletax_d.saletaxd_id,display_id,customer_id,item_id ,qty*qty2*qty3*qty4*unit_equalto ,rate/rate_unitequalto ,cost,balqty ," & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod") & ",saletax_m.Against_mId " & " from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id  " & " where saletax_m.saletaxm_id=" & ds_saletaxM.Tables(0).Rows(j)(0))
                                    End If

                                    Grd_Results.Rows(Grd_Results.Rows.Count - 1).Cells("Description").Value = j + 1 & "/" & ds_saletaxM.Tables(0).Rows.Count & " ... Done"
                                    Application.DoEvents()
                                Else
                                    ExecuteQuery("update saletax_d set cost=0,rate=0 where saletaxm_id=" & ds_saletaxM.Tables(0).Rows(j).Item(0))
                                End If
                            Else
                                ExecuteQuery("update saletax_d set cost=0,rate=0 where saletaxm_id=" & ds_saletaxM.Tables(0).Rows(j).Item(0))
                            End If
                        Next
                    ' Type 4 pass: for each item, then each party, the pass walks issue,
                    ' party-opening and consumption lines in date order. It carries the latest
                    ' inbound cost forward and writes it as the cost of each outbound line.
                    Case 4
                        Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, ds_UpdateCostSeq.Tables(0).Rows(i).Item("vouchertype_name"), "", Now)
                        If Grd_Results.RowCount > 0 Then
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                        End If
                        Application.DoEvents()
                        ' Items are the union of items on issue-type vouchers and consumption-type
                        ' lines whose item_id is 0. FIND_IN_SET lets each sequence column hold a
                        ' comma-separated list of voucher type ids, so the values are passed as
                        ' strings.
                        Dim dsTypeId_Sub As DataSet = ParamDataSet("select distinct item_id from (SELECT issued_d.item_id FROM saletax_m issued_m INNER JOIN saletax_d issued_d ON (issued_m.saletaxm_id = issued_d.saletaxm_id) WHERE (issued_m.companies_id = @p0)" & " AND issued_m.fiscalyear_id = @p1" & " AND FIND_IN_SET(issued_m.VoucherType_Id, @p2) " & _
                                                   "union " & _
                                                    "SELECT consumption_d.item_id FROM saletax_m consumption_m INNER JOIN saletax_d consumption_d ON (consumption_m.saletaxm_id = consumption_d.saletaxm_id) WHERE(consumption_m.companies_id = @p0)" & " AND consumption_m.fiscalyear_id = @p1" & " AND consumption_d.item_id=0 AND FIND_IN_SET(consumption_m.VoucherType_Id, @p3)" & _
                                                    ") table_1", "saletax_d", Cmb_Companies.SelectedValue, Cmb_FiscalYear.SelectedValue, Convert.ToString(ds_UpdateCostSeq.Tables(0).Rows(i).Item("issue_vouchertypeid")), Convert.ToString(ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid")))

                        For j As Integer = 0 To dsTypeId_Sub.Tables(0).Rows.Count - 1

                            ' Starting rate for each item. Outbound lines met before any inbound
                            ' line get 0.0001. The value carries over from one party to the next
                            ' within the same item.
                            Dim dblRate As Decimal = 0.0001

                            ' Parties that appear on either kind of voucher. The result does not
                            ' depend on the item, but the query runs again for each item.
                            Dim dsCustoSub As DataSet = ParamDataSet("select distinct customer_id from (SELECT issued_m.customer_id FROM saletax_m issued_m WHERE (issued_m.companies_id = @p0)" & " AND issued_m.fiscalyear_id = @p1" & " AND FIND_IN_SET(issued_m.VoucherType_Id, @p2) " & _
                                   "union " & _
                                    "SELECT consumption_m.customer_id FROM saletax_m consumption_m WHERE(consumption_m.companies_id = @p0)" & " AND consumption_m.fiscalyear_id = @p1" & " AND FIND_IN_SET(consumption_m.VoucherType_Id, @p3)" & _
                                                    ") table_1", "saletax_d", Cmb_Companies.SelectedValue, Cmb_FiscalYear.SelectedValue, Convert.ToString(ds_UpdateCostSeq.Tables(0).Rows(i).Item("issue_vouchertypeid")), Convert.ToString(ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid")))

                            For jk As Integer = 0 To dsCustoSub.Tables(0).Rows.Count - 1


                                ' Issue lines bring their cost, party-opening lines bring their
                                ' rate under the same 'cost' column, and consumption lines bring a
                                ' negated quantity. Sorting by date, then voucher type, then
                                ' quantity descending puts inbound rows before outbound rows
                                ' within the same date and type.
                                Dim dsTrans As DataSet = ParamDataSet("select * from (SELECT issued_m.vouchertype_id,issued_d.saletaxd_id,DATE_FORMAT(issued_m.dated,'%Y-%m-%d') as dated1,abs(issued_d.qty*issued_d.qty4) 'tot_qty', issued_d.cost FROM saletax_m issued_m INNER JOIN saletax_d issued_d ON (issued_m.saletaxm_id = issued_d.saletaxm_id) WHERE (issued_m.companies_id = @p0)" & " AND issued_m.fiscalyear_id = @p1" & " AND issued_m.customer_id=@p2" & " AND issued_d.item_id=@p3" & " AND FIND_IN_SET(issued_m.VoucherType_Id, @p4) " & _
                                               "union " & _
                                                "SELECT issued_m.vouchertype_id,issued_d.saletaxd_id,DATE_FORMAT(issued_m.dated,'%Y-%m-%d') as dated1,abs(issued_d.qty*issued_d.qty4) 'tot_qty', issued_d.rate FROM saletax_m issued_m INNER JOIN saletax_d issued_d ON (issued_m.saletaxm_id = issued_d.saletaxm_id) WHERE (issued_m.companies_id = @p0)" & " AND issued_m.fiscalyear_id = @p1" & " AND issued_m.customer_id=@p2" & " AND issued_d.item_id=@p3" & " AND FIND_IN_SET(issued_m.VoucherType_Id, @p5) " & _
                                               "union " & _
                                                "SELECT consumption_m.vouchertype_id,consumption_d.saletaxd_id,DATE_FORMAT(consumption_m.dated,'%Y-%m-%d') as dated1,0-abs(consumption_d.qty*consumption_d.qty4) 'tot_qty', consumption_d.cost  FROM saletax_m consumption_m INNER JOIN saletax_d consumption_d ON (consumption_m.saletaxm_id = consumption_d.saletaxm_id) WHERE(consumption_m.companies_id = @p0)" & " AND consumption_m.fiscalyear_id = @p1" & " AND consumption_m.customer_id=@p2" & " AND consumption_d.item_id=@p3" & " AND FIND_IN_SET(consumption_m.VoucherType_Id, @p6)" & _
                                                                    ") table_1 order by dated1 asc, vouchertype_id asc ,tot_qty desc", "saletax_d", Cmb_Companies.SelectedValue, Cmb_FiscalYear.SelectedValue, dsCustoSub.Tables(0).Rows(jk)(0), dsTypeId_Sub.Tables(0).Rows(j)(0), Convert.ToString(ds_UpdateCostSeq.Tables(0).Rows(i).Item("issue_vouchertypeid")), Convert.ToString(ds_UpdateCostSeq.Tables(0).Rows(i).Item("partyOB_vouchertypeid")), Convert.ToString(ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid")))

                                For k As Integer = 0 To dsTrans.Tables(0).Rows.Count - 1


                                    ' A positive quantity sets the running rate and a negative one
                                    ' receives it. Zero-quantity rows do neither. For example, an
                                    ' issue of 100 at 12 makes a later -40 consumption cost 12. A
                                    ' following issue at 15 makes the next consumption cost 15.
                                    If dsTrans.Tables(0).Rows(k).Item("tot_qty") > 0 Then
                                        dblRate = dsTrans.Tables(0).Rows(k).Item("cost")
                                    ElseIf dsTrans.Tables(0).Rows(k).Item("tot_qty") < 0 Then
                                        ' Only the cost column is written. Rates and quantities
                                        ' stay as they are.
                                        ExecuteQuery("update saletax_d set cost=" & dblRate & " where saletaxd_id=" & dsTrans.Tables(0).Rows(k).Item("saletaxd_id"))
                                    End If
                                    ' Every transaction row is logged, inbound rows included.
                                    If Chk_LogUpdate.Checked Then
                                        ExecuteQuery("insert into log_updatecosting (company_id,fiscalyear_id,vouchertype_id,dated,m_id,d_id,display_id,party_id,item_id,qty,rate,cost,bal,case_id,against_m_id)  select companies_id, fiscalyear_id, vouchertype_id, dated, saletax_m.saletaxm_id,saletax_d.saletaxd_id,display_id,customer_id,item_id ,qty*qty2*qty3*qty4*unit_equalto ,rate/rate_unitequalto ,cost,balqty ," & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod") & ",saletax_m.Against_mId " & " from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id  " & " where saletaxd_id=" & dsTrans.Tables(0).Rows(k).Item("saletaxd_id"))
                                    End If
                                    ' Progress counts items, not transactions, so the text repeats
                                    ' until the next item.
                                    Grd_Results.Rows(Grd_Results.Rows.Count - 1).Cells("Description").Value = j + 1 & "/" & dsTypeId_Sub.Tables(0).Rows.Count & " ... Done"
                                    Application.DoEvents()
                                Next

                            Next
                        Next
                    ' Type 5 pass: for lines on this voucher type that were raised against the
                    ' raw-material voucher type, the line's unit rate is added to the job line
                    ' named by Job_SaleTaxdId. The absolute value is taken first, so a rate of -20
                    ' left by a type 3 pass plus 5 becomes 25.
                    Case 5 'Assembly Production
                        Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, ds_UpdateCostSeq.Tables(0).Rows(i).Item("vouchertype_name"), "", Now)
                        If Grd_Results.RowCount > 0 Then
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                        End If
                        Application.DoEvents()

                        Dim ds_Cmt As DataSet = MyDataSet(" select saletax_m.saletaxm_id " & _
                                                       " , saletax_d.saletaxd_id " & _
                                                       " , abs(saletax_d.amount) as CmtValue " & _
                                                       " , abs(saletax_d.rate/saletax_d.rate_unitequalto) as CmtRate " & _
                                                       " , saletax_d.Against_VoucherTypeId " & _
                                                       " , saletax_d.Job_SaleTaxdId " & _
                                                       " from saletax_m inner join saletax_d on saletax_d.saletaxm_id=saletax_m.saletaxm_id " & _
                                                       " where companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_d.Against_VoucherTypeId=" & RawMaterial_VoucherTypeId & " and saletax_m.VoucherType_Id in (" & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid") & ") order by dated", "saletax_d")
                        For j As Integer = 0 To ds_Cmt.Tables(0).Rows.Count - 1
                            If ds_Cmt.Tables(0).Rows.Count > 0 Then
                                ' If several lines point at the same job line, each addition
                                ' accumulates on it.
                                ExecuteQuery("update saletax_d set rate=abs(rate)+" & ds_Cmt.Tables(0).Rows(j).Item("CmtRate") & "  where saletaxd_id=" & ds_Cmt.Tables(0).Rows(j).Item("Job_SaleTaxdId"))
                                ' The log row describes the job line that was updated, not the
                                ' source line.
                                If Chk_LogUpdate.Checked Then
                                    ExecuteQuery("insert into log_updatecosting (company_id,fiscalyear_id,vouchertype_id,dated,m_id,d_id,display_id,party_id,item_id,qty,rate,cost,bal,case_id,against_m_id)  select companies_id, fiscalyear_id, vouchertype_id, dated, saletax_m.saletaxm_id,saletax_d.saletaxd_id,display_id,customer_id,item_id ,qty*qty2*qty3*qty4*unit_equalto ,rate/rate_unitequalto ,cost,balqty ," & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod") & ",saletax_m.Against_mId " & " from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id  " & " where saletaxd_id=" & ds_Cmt.Tables(0).Rows(j).Item("Job_SaleTaxdId"))
                                End If
                                Grd_Results.Rows(Grd_Results.Rows.Count - 1).Cells("Description").Value = j + 1 & "/" & ds_Cmt.Tables(0).Rows.Count & " ... Done"
                                Application.DoEvents()
                            End If
                        Next
                    ' Type 6 pass: lines on vouchers of this type whose setup has StkLedgerEffect
                    ' = 1, Party_Visible = 1 and ContraEntryType_Id = 4 take the rate of their
                    ' linked Job_SaleTaxdId line as their cost. A link that matches no line leaves
                    ' the cost unchanged.
                    Case 6
                        Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, ds_UpdateCostSeq.Tables(0).Rows(i).Item("vouchertype_name"), "", Now.ToLocalTime)
                        If Grd_Results.RowCount > 0 Then
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                        End If
                        Dim ds_SaleTaxD As DataSet = MyDataSet("select saletaxd_id,Job_SaleTaxdId " & " from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m INNER JOIN vouchertype_trans ON (saletax_m.VoucherType_Id = vouchertype_trans.vouchertype_id and saletax_m.fiscalyear_id = vouchertype_trans.fiscalyear_id and saletax_m.companies_id = vouchertype_trans.company_id)  where saletax_m.vouchertype_id=" & ds_UpdateCostSeq.Tables(0).Rows(i).Item("item_prod_vouchertypeid") & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Companies.SelectedValue & " and vouchertype_trans.StkLedgerEffect=1 and vouchertype_trans.Party_Visible=1 and vouchertype_trans.ContraEntryType_Id=4)", "saletax_d")
                        For j As Integer = 0 To ds_SaleTaxD.Tables(0).Rows.Count - 1
                            Dim ds_costOfJobSaleD As DataSet = MyDataSet("select rate from saletax_d where saletaxd_id=" & ds_SaleTaxD.Tables(0).Rows(j).Item("Job_SaleTaxdId"), "saletax_d")
                            If ds_costOfJobSaleD.Tables(0).Rows.Count > 0 Then
                                ExecuteQuery("update saletax_d set cost=" & ds_costOfJobSaleD.Tables(0).Rows(0).Item(0) & " where saletaxd_id=" & ds_SaleTaxD.Tables(0).Rows(j).Item("saletaxd_id"))
                            End If
                            Application.DoEvents()
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                            Grd_Results.Rows(Grd_Results.Rows.Count - 1).Cells("Description").Value = "Sale->Purchase Cost : " & j + 1 & " / " & ds_SaleTaxD.Tables(0).Rows.Count

                        Next
                    ' Type 7 pass: financial postings are redone for every voucher whose type has
                    ' FinancialEntries = 1 in this company and year. The sequence row's voucher
                    ' type ids are not used in this pass.
                    Case 7
                        Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, ds_UpdateCostSeq.Tables(0).Rows(i).Item("vouchertype_name"), "", Now.ToLocalTime)
                        If Grd_Results.RowCount > 0 Then
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                        End If

                        Dim ds_SaleTaxM As DataSet = MyDataSet("select saletaxm_id from saletax_m " & _
                                                               " inner join vouchertype_trans on  " & _
                                                               " saletax_m.vouchertype_id=vouchertype_trans.vouchertype_id  " & _
                                                               " and saletax_m.fiscalyear_id=vouchertype_trans.fiscalyear_id  " & _
                                                               " and saletax_m.companies_id=vouchertype_trans.company_id  " & _
                                                               " where vouchertype_trans.FinancialEntries=1 " & _
                                                               " and saletax_m.companies_id=" & Cmb_Companies.SelectedValue & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "saletax_m")
                        For j As Integer = 0 To ds_SaleTaxM.Tables(0).Rows.Count - 1
                            ' Each voucher is passed to Common.update_financials with the first
                            ' argument 4.
                            Common.update_financials(4, ds_SaleTaxM.Tables(0).Rows(j)(0))
                            Application.DoEvents()
                            Grd_Results.Rows(Grd_Results.RowCount - 1).Selected = True
                            Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.RowCount - 1).Cells("#")
                            Grd_Results.Rows(Grd_Results.Rows.Count - 1).Cells("Description").Value = "Update Financials : " & j + 1 & " / " & ds_SaleTaxM.Tables(0).Rows.Count
                        Next
                End Select
            Next

        End If
        ' Also runs when UpdateMethod_id is not 10. In that case the stocks table is rebuilt
        ' without any costing pass.
        Call Update_StocksTable()

        EndTime = Now
        Cmd_UpdateAverageCosting.Enabled = True
        Cmd_UpdateAverageCostingErrors.Visible = True
        ' The duration is in whole minutes from DateDiff, so runs shorter than a minute can show
        ' 0.
        MsgBox("Started at: " & (FormatDateTime(StartTime, vbShortTime)) & vbCrLf _
               & "Finished at: " & (FormatDateTime(EndTime, vbShortTime)) & vbCrLf _
               & "Time spent: " & (DateDiff(DateInterval.Minute, StartTime, EndTime)) & " minutes")
    End Sub
    Private Function ParamDataSet(ByVal sql As String, ByVal tableName As String, ByVal ParamArray values() As Object) As DataSet
        Dim cmd As New MySqlCommand(sql, conn)
        For n As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & n, values(n))
        Next
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, tableName)
        Return ds
    End Function
    ''' <summary>
    ''' Runs the perpetual-average procedure once for each row in ds_items, on a separate connection
    ''' that this method opens. The Finally block closes and disposes that connection even when a
    ''' call fails. It is only called from inside the UpdateMethod_id = 10 block, which is the value
    ''' that creates the command.
    ''' </summary>
    Private Sub Do_Costing_Work()
        Dim myclone As New MySqlConnection(myConnectionString)
        myclone.Open()
        Try

        For i As Integer = 0 To ds_items.Tables(0).Rows.Count - 1
            Dim Cmd As MySqlCommand = Nothing
            Select Case Me.UpdateMethod_id
                Case 10
                    Cmd = New MySqlCommand("proc_ItemPerpetualAVCO_v3", myclone)
            End Select
            Cmd.CommandType = CommandType.StoredProcedure
            Dim itemId As MySqlParameter = Cmd.Parameters.Add("v_itemId", MySqlDbType.Int64)
            itemId.Value = ds_items.Tables(0).Rows(i).Item("item_id")
            Dim FiscalYearId As MySqlParameter = Cmd.Parameters.Add("v_FiscalYearId", MySqlDbType.Int64)
            ' The fiscal year comes from the combo, but the company comes from MyCompanies_id,
            ' which the combo handlers keep in step.
            FiscalYearId.Value = Cmb_FiscalYear.SelectedValue
            Dim CompanyId As MySqlParameter = Cmd.Parameters.Add("v_CompanyId", MySqlDbType.Int64)
            CompanyId.Value = Me.MyCompanies_id
            ' The grid row is added before the procedure runs, so the last row names the item
            ' being costed while it runs.
            Grd_Results.Rows.Add(Grd_Results.Rows.Count + 1, "", ds_items.Tables(0).Rows(i).Item("item_name"), Now)
            Application.DoEvents()
            Cmd.CommandTimeout = 0
            Cmd.ExecuteNonQuery()
        Next
        Finally
        myclone.Close()
        myclone.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every stocks-table row for this company and year's items, then rebuilds them with
    ''' the stored procedure. The table name comes from Common.StocksTable_Name. The Int16
    ''' parameters hold ids up to 32,767. Called after a full costing run and after a single-item
    ''' Running Bal. update.
    ''' </summary>
    Public Sub Update_StocksTable()
        Common.ExecuteQuery("delete from " & Common.StocksTable_Name & " where item_id in (select item_id from items where companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
        Dim proc As String = "proc_StockEntry_CompanyFiscalYear"
        Dim StocksCmd As New MySqlCommand(proc, Common.conn)
        StocksCmd.CommandType = CommandType.StoredProcedure
        Dim companyid As MySqlParameter = StocksCmd.Parameters.Add("v_companyid", MySqlDbType.Int16)
        companyid.Value = Cmb_Companies.SelectedValue
        Dim fiscalyearid As MySqlParameter = StocksCmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int16)
        fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        Dim FinancialsTable_Name_param As MySqlParameter = StocksCmd.Parameters.Add("v_StocksTable_Name", MySqlDbType.String)
        FinancialsTable_Name_param.Value = Common.StocksTable_Name
        StocksCmd.CommandTimeout = 0
        StocksCmd.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Which way to toggle is decided by TableLayoutPanel1's visibility, and then Panel1 is shown
    ''' or hidden along with a 230-pixel left padding. The button caption on every open form is
    ''' updated to match.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            mdiMain.Padding = New System.Windows.Forms.Padding(230, 0, 0, 0)
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            mdiMain.Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Searches only each form's top-level controls, not nested ones. Only the first match on each
    ''' form is changed, and that form is then cascaded or resized to the MDI area.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each obj As Control In frm.Controls
                    If obj.Name = ControlName Then
                        obj.Text = NewText
                        If Common.AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            frm.Left = 0
                            frm.Top = 0
                            frm.Width = mdiMain.DisplayRectangle.Width - 7
                            frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means only the main form and this one are open, so the menu panel is
        ' restored before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            mdiMain.Padding = New System.Windows.Forms.Padding(230, 0, 0, 0)
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Loads this voucher type's settings and applies the user's Setup and Options rights. It
    ''' returns without changing anything until the form reports Created and both combos have
    ''' numeric values.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        'Set Setup Access Enabled or Visible = False
        Dim XsCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", Common.conn)
        XsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim XsResult As Integer = CInt(XsCmd.ExecuteScalar)
        If XsResult = 0 Then
            Tb_Setup.Visible = False
        Else
            ' The settings row for this company, year and voucher type, shown in the Setup grid.
            Dim ds As DataSet = MyDataSet("select * from vouchertype_reports where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_trans")
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE gives one row per column of vouchertype_reports, so the grid lists every
            ' setting name. Values stay empty when no settings row exists.
            Dim ds_Xs As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
            For i As Integer = 0 To ds_Xs.Tables(0).Rows.Count - 1
                Dim dr As DataRow = ds_Xs.Tables(0).Rows(i)
                Dim V_Val As String = ""
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Only the first settings row is shown.
                    V_Val = Convert.ToString(ds.Tables(0).Rows(0).Item(dr("Field")))
                End If
                Grd_Setup.Rows.Add(dr("Field"), V_Val)
                dr = Nothing
            Next
            Common.Set_GridColumnAutoSizeMode(Grd_Setup)
            Me.Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Me.Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.Grd_Setup.RowHeadersVisible = False
        End If
        'Set Options Access Enabled or Visible = False
        XsCmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Options'))", Common.conn)
        XsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        XsResult = CInt(XsCmd.ExecuteScalar)
        If XsResult = 0 Then
            Tb_Options.Visible = False
        Else
            Tb_Options.Visible = True
        End If

        ' Reads the costing and report settings. If several rows match, the values from the last
        ' row are the ones that remain.
        Dim cmd As New MySqlCommand("select * from vouchertype_reversestock where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
        Dim dt As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt, "vouchertype_reversestock")
        If dt.Tables(0).Rows.Count <> 0 Then
            For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
                Dim dr As DataRow = dt.Tables(0).Rows(i)
                Me.vouchertype_id = dr("vouchertype_id")
                PrintType3_Id = dr("PrintType3_Id")
                PrintType4_Id = dr("PrintType4_Id")
                UpdateMethod_id = dr("UpdateMethod_id")
                RawMaterialVoucherType_Id = dr("RawMaterialVoucherType_Id")
                ClosingBalType_VoucherTypeId = dr("ClosingBalType_VoucherTypeId")
                dr = Nothing
            Next
        End If
        ' Any other method keeps the caption set in the designer.
        Select Case UpdateMethod_id
            Case 10
                Me.Cmd_UpdateAverageCosting.Text = "Update Costing {Perp.Avg.v3]/[Prod.Costing]"
        End Select

    End Sub

    Private Sub Cmb_Companies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged
        If IsNumeric(Cmb_Companies.SelectedValue) Then MyCompanies_id = Cmb_Companies.SelectedValue
    End Sub

    ''' <summary>
    ''' Moves the setup panel over the main panel and flips both, so each click switches between the
    ''' two views.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub
    ''' <summary>
    ''' Edits the current setting through an InputBox and writes it back. The column name comes from
    ''' the row's first cell and the value is sent as a parameter. Cancel returns "", which VB
    ''' treats as equal to Nothing, so nothing is saved. A value also cannot be cleared to empty
    ''' this way.
    ''' </summary>
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim str As String = InputBox(Me.Grd_Setup.Rows(Me.Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Me.Grd_Setup.Rows(Me.Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If str <> Nothing Then
            Me.Grd_Setup.Rows(Me.Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = str
            Dim cmd As New MySqlCommand("update vouchertype_reports set " & Me.Grd_Setup.Rows(Me.Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
            cmd.Parameters.AddWithValue("@value", str)
            cmd.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Lists detail lines of raw-material items whose balqty is below zero, oldest first. The id
    ''' columns stay in the grid but are hidden, because the drill-down reads item_id from them.
    ''' </summary>
    Private Sub Cmd_ShowNegativeBalanceErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_UpdateAverageCostingErrors.Click
        Grd_ItemLedger.Visible = False
        Grd_Results.Visible = True
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.ColumnCount = 0

        Dim cmd As Object = New MySqlCommand("SELECT saletax_m.saletaxm_id, saletax_d.saletaxd_id, DATE_FORMAT(saletax_m.dated,'%Y-%m-%d') as dated1, saletax_m.VoucherType_Id, vouchertype.vouchertype_name as 'Trans Type', saletax_m.display_id as Id, customers.customer_name as Customer, saletax_d.item_id, items.item_name as Item, saletax_d.qty as Qty, saletax_d.balqty as 'Bal. Qty.', saletax_m.fiscalyear_id, saletax_m.companies_id FROM saletax_m  INNER JOIN vouchertype ON saletax_m.VoucherType_Id = vouchertype.vouchertype_id INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id INNER JOIN items ON saletax_d.item_id = items.item_id INNER JOIN customers ON saletax_m.customer_id = customers.customer_id where items.vouchertype_id=" & RawMaterialVoucherType_Id & " and saletax_d.balqty<0 and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and saletax_m.companies_id=" & Cmb_Companies.SelectedValue & " ORDER BY dated1 asc, qty desc", conn)
        Dim ds As Object = New DataSet
        Dim da As Object = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "saletax_m")

        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "saletax_m"
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns("saletaxm_id").Visible = False
        Grd_Results.Columns("saletaxd_id").Visible = False
        Grd_Results.Columns("fiscalyear_id").Visible = False
        Grd_Results.Columns("companies_id").Visible = False
        Grd_Results.Columns("vouchertype_id").Visible = False
        Grd_Results.Columns("item_id").Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub

    ''' <summary>
    ''' Works only in the errors view, where an Item column exists. A double-click in that column
    ''' replaces the grid with the row's item ledger. Other columns are ignored.
    ''' </summary>
    Private Sub Grd_Results_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_Results.CellDoubleClick
        If Not Grd_Results.Columns.Contains("Item") Then Exit Sub
        Select Case Grd_Results.CurrentCellAddress.X
            Case Grd_Results.Columns("Item").Index
                Grd_ItemLedger.Location = Grd_Results.Location
                Grd_ItemLedger.Size = Grd_Results.Size
                Grd_ItemLedger.RowCount = 0
                Grd_ItemLedger.Visible = True
                Grd_Results.Visible = False
                Common.Show_ItemHistory(Grd_ItemLedger, 0, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("item_id").Value, "", Now, 0, "", "", "", "", "", "", 1, 1, False)
        End Select
    End Sub
    ''' <summary>
    ''' Acts on the ledger column that was double-clicked. "Dated" changes the voucher date,
    ''' "Running Bal." recomputes the item's balances, and any other column opens the voucher. Cell
    ''' 13 is used as the voucher's saletaxm_id and cell 14 is passed to Open_Voucher.
    ''' </summary>
    Private Sub Grd_ItemLedger_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_ItemLedger.CellDoubleClick

        With Grd_ItemLedger.Columns
            Select Case .Item(Grd_ItemLedger.CurrentCellAddress.X).HeaderText
                Case "Dated"  ' To Change Dates
                    Dim InpFrm As New Frm_InputBoxDateTime
                    InpFrm.Dated.Value = Grd_ItemLedger.Rows(Grd_ItemLedger.CurrentCellAddress.Y).Cells(1).Value
                    InpFrm.ShowDialog()
                    If InpFrm.DialogResult = DialogResult.OK Then
                        Grd_ItemLedger.Rows(Grd_ItemLedger.CurrentCellAddress.Y).Cells(1).Value = DateTime.Parse(InpFrm.Dated.Value).ToString("MMM dd, yyyy")
                        ' The date is changed on the voucher header and on every stocks-table row
                        ' for that voucher id, so both stay in step.
                        ExecuteQuery("update saletax_m set dated='" & MySqlDateTime(InpFrm.Dated.Value) & "' where saletaxm_id=" & Grd_ItemLedger.Rows(Grd_ItemLedger.CurrentCellAddress.Y).Cells(13).Value)
                        ExecuteQuery("update " & Common.StocksTable_Name & " set dated='" & MySqlDateTime(InpFrm.Dated.Value) & "' where m_id=" & Grd_ItemLedger.Rows(Grd_ItemLedger.CurrentCellAddress.Y).Cells(13).Value)
                        Dim Return_Id = Grd_ItemLedger.Rows(Grd_ItemLedger.CurrentCellAddress.Y).Cells(13).Value
                        ' Reloads the ledger through the hidden results grid, whose current cell
                        ' is still in the Item column. FindInGrid then reselects the edited
                        ' voucher.
                        Grd_Results_CellDoubleClick(sender, e)
                        FindInGrid(Grd_ItemLedger, Return_Id, True, -1)
                    End If
                    InpFrm.Close()

                ' Runs the average-costing procedure on the shared connection for the item of the
                ' current errors row, then rebuilds the stocks table for the whole company and
                ' year.
                Case "Running Bal."
                    Dim itemId As MySqlParameter
                    Dim FiscalYearId As MySqlParameter
                    Dim CompanyId As MySqlParameter
                    Dim Cmd As MySqlCommand = Nothing
                    Select Case Me.UpdateMethod_id
                        Case 10
                            Cmd = New MySqlCommand("proc_ItemPerpetualAVCO_v3", conn)
                    End Select

                    Cmd.CommandType = CommandType.StoredProcedure

                    itemId = Cmd.Parameters.Add("v_itemId", MySqlDbType.Int64)
                    itemId.Value = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("item_id").Value
                    FiscalYearId = Cmd.Parameters.Add("v_FiscalYearId", MySqlDbType.Int64)
                    FiscalYearId.Value = Cmb_FiscalYear.SelectedValue
                    CompanyId = Cmd.Parameters.Add("v_CompanyId", MySqlDbType.Int64)
                    CompanyId.Value = Cmb_Companies.SelectedValue
                    Cmd.CommandTimeout = 0
                    Cmd.ExecuteNonQuery()
                    Update_StocksTable()
                    MsgBox("Running Balances Updated for " & Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Item").Value)
                Case Else   'Open Voucher
                    ' Set before Open_Voucher is called with cell 14, so the voucher id is already
                    ' stored when the voucher form opens.
                    DefaultTransactionToOpen_Id = Grd_ItemLedger.Rows(Grd_ItemLedger.CurrentCellAddress.Y).Cells(13).Value
                    Open_Voucher(Grd_ItemLedger.Rows(Grd_ItemLedger.CurrentCellAddress.Y).Cells(14).Value)

            End Select

        End With

    End Sub

End Class
