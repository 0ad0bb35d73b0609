' Recomputes process balances for one company and fiscal year by clearing scratch tables and then
' calling MySQL stored procedures once per calendar month over the shared connection conn. Each
' pass reads the earliest and latest invoice dates tied to the voucher type in Me.Tag, then walks
' month by month from the first date to the last. The oil button runs a company-wide pass into
' tmp_ProcessBalances and removes rows dated at the 1901 placeholder or with no date. It then runs
' Update_OilProcessCost_ItemWise, which repeats the walk for each mapped target item into
' tmp_ProcessBalances_item. Tin and plastic share one handler that differs only by process type
' id, and a small event-argument class carries a file name.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_UpdateCost_FE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disables the clicked button for the run and re-enables it only after both the company pass
    ''' and the item-wise pass have finished.
    ''' </summary>
    Private Sub Cmd_UpdateOilProcessCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_UpdateOilProcessCost.Click

        sender.Enabled = False
        ' Clears earlier oil (process type 1) rows for this company and year, so the monthly calls
        ' start from an empty scratch set.
        ExecuteQuery("delete from tmp_ProcessBalances where tmp_ProcessBalances.processtype_id=1 and tmp_ProcessBalances.v_companyid=" & CLng(Cmb_Companies.SelectedValue) & " and tmp_ProcessBalances.v_fiscalyearid=" & CLng(Cmb_FiscalYear.SelectedValue))

        ' MIN and MAX without GROUP BY always return exactly one row, so Rows(0) exists even when
        ' no invoice matches. The invoice voucher types read are those listed as closing-balance
        ' types for the voucher type in Me.Tag.
        Dim TRDataSet = MyDataSet("SELECT min(saletax_m.dated) as MinDate, max(saletax_m.dated) as MaxDate  FROM (vouchertype_reversestock   INNER JOIN saletax_m ON (vouchertype_reversestock.ClosingBalType_VoucherTypeId = saletax_m.VoucherType_Id and vouchertype_reversestock.FiscalYear_Id=saletax_m.fiscalyear_id and vouchertype_reversestock.Company_Id=saletax_m.Companies_Id))   " & _
                   "WHERE(vouchertype_reversestock.Company_Id = " & CLng(Cmb_Companies.SelectedValue) & ") " & _
                   " and  vouchertype_reversestock.FiscalYear_Id=" & CLng(Cmb_FiscalYear.SelectedValue) & "  " & _
                   " AND  (vouchertype_reversestock.vouchertype_id = " & CLng(Me.Tag) & ")  " & _
                   " ORDER BY saletax_m.dated", "saletax_m")
        ' A company without invoices has no dates: its pass starts and ends at 1901-01-01.
        If IsDBNull(TRDataSet.Tables(0).Rows(0)("MinDate")) Then TRDataSet.Tables(0).Rows(0)("MinDate") = #1/1/1901# : TRDataSet.Tables(0).Rows(0)("MaxDate") = #1/1/1901#

        ' Stays True only for the first monthly call, so the procedure gets v_firsttime = 1 once
        ' per run and 0 on every later month.
        Dim firsttime As Boolean = True
        Dim FromDate As Date = GetFirstDayOfMonth(TRDataSet.Tables(0).Rows(0)("MinDate")).Date
        Dim ToDate As Date

STARTOVER:
        ' Ends the window one second before the day after the month's last day. If
        ' GetLastDayOfMonth returns midnight of 31 March, ToDate is 31 March 23:59:59.
        ToDate = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, GetLastDayOfMonth(FromDate)))

        Dim Cmd As MySqlCommand = Nothing
        ' A fresh command with all its parameters is built for each month, because GoTo jumps back
        ' above this line.
        Cmd = New MySqlCommand("proc_stkProcess_Oil", conn)
        Cmd.CommandType = CommandType.StoredProcedure
        Dim v_dtfrom = Cmd.Parameters.Add("v_dtfrom", MySqlDbType.DateTime)
        v_dtfrom.Value = FromDate
        Dim v_dtto = Cmd.Parameters.Add("v_dtto", MySqlDbType.DateTime)
        v_dtto.Value = ToDate
        Dim v_vouchertypeid = Cmd.Parameters.Add("v_vouchertypeid", MySqlDbType.Int64)
        v_vouchertypeid.Value = Me.Tag
        Dim v_fiscalyearid = Cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
        v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        Dim v_companyid = Cmd.Parameters.Add("v_companyid", MySqlDbType.Int64)
        v_companyid.Value = Cmb_Companies.SelectedValue
        Dim insertIntoTemp = Cmd.Parameters.Add("insertIntoTemp", MySqlDbType.Int64)
        insertIntoTemp.Value = 1
        Dim v_userid = Cmd.Parameters.Add("v_userid", MySqlDbType.Int64)
        v_userid.Value = CurrentUser_Id
        Dim v_firsttime = Cmd.Parameters.Add("v_firsttime", MySqlDbType.Int16)
        v_firsttime.Value = IIf(firsttime = True, 1, 0)
        firsttime = False
        ' Zero removes the command timeout, so a long month keeps the click handler, and with it
        ' the form, waiting until the procedure returns.
        Cmd.CommandTimeout = 0
        Cmd.ExecuteNonQuery()
        ' For example, with FromDate at 1 March and MaxDate at 10 May, the calls cover March,
        ' April and May; 1 June is not below 10 May, so the loop stops. The check comes after the
        ' call, so at least one month always runs, including the 1901 placeholder month.
        FromDate = DateAdd(DateInterval.Month, 1, FromDate)
        If FromDate < TRDataSet.Tables(0).Rows(0)("MaxDate") Then GoTo STARTOVER

        ' Removes oil rows for this company and year whose from_date is the 1901 placeholder or
        ' empty.
        ExecuteQuery("      DELETE FROM tmp_ProcessBalances  WHERE     (from_date = '1901-01-01' OR from_date IS NULL)  AND tmp_ProcessBalances.v_companyid = " & CLng(Cmb_Companies.SelectedValue) & " AND tmp_ProcessBalances.v_fiscalyearid = " & CLng(Cmb_FiscalYear.SelectedValue) & " AND tmp_ProcessBalances.processtype_id = 1 ")
        ' The item pass starts only after the company pass has completed every month.
        Update_OilProcessCost_ItemWise()
        sender.Enabled = True
        MsgBox(sender.text & " - Finished")
    End Sub
    ''' <summary>
    ''' Repeats the monthly walk once for each target item mapped to process type 1, sending the
    ''' item id to proc_stkProcess_Oil_item and using its own scratch table.
    ''' </summary>
    Private Sub Update_OilProcessCost_ItemWise()
        Dim Cmd As MySqlCommand = Nothing
        ExecuteQuery("delete from tmp_ProcessBalances_item where tmp_ProcessBalances_item.processtype_id=1 and tmp_ProcessBalances_item.v_companyid=" & CLng(Cmb_Companies.SelectedValue) & " and tmp_ProcessBalances_item.v_fiscalyearid=" & CLng(Cmb_FiscalYear.SelectedValue))
        ' Lists target items of oil mappings whose item record belongs to the selected company and
        ' year. With no rows the For loop is skipped, and only the two deletes run.
        Dim ItemDataSet As DataSet = MyDataSet("select target_itemid from items_internalmap inner join items target on items_internalmap.target_itemid=target.item_id where processtype_id=1 and target.companies_id=" & CLng(Cmb_Companies.SelectedValue) & " and target.fiscalyear_id=" & CLng(Cmb_FiscalYear.SelectedValue), "items_internalmap")

        For I = 0 To ItemDataSet.Tables(0).Rows.Count - 1
            ' This is the same date-range query as in the company pass and does not depend on the
            ' item, so every iteration reads the same MinDate and MaxDate.
            Dim TRDataSet = MyDataSet("SELECT min(saletax_m.dated) as MinDate, max(saletax_m.dated) as MaxDate  FROM (vouchertype_reversestock   INNER JOIN saletax_m ON (vouchertype_reversestock.ClosingBalType_VoucherTypeId = saletax_m.VoucherType_Id and vouchertype_reversestock.FiscalYear_Id=saletax_m.fiscalyear_id and vouchertype_reversestock.Company_Id=saletax_m.Companies_Id))   " & _
                   "WHERE(vouchertype_reversestock.Company_Id = " & CLng(Cmb_Companies.SelectedValue) & ") " & _
                   " and  vouchertype_reversestock.FiscalYear_Id=" & CLng(Cmb_FiscalYear.SelectedValue) & "  " & _
                   " AND  (vouchertype_reversestock.vouchertype_id = " & CLng(Me.Tag) & ")  " & _
                   " ORDER BY saletax_m.dated", "saletax_m")
            ' A company without invoices has no dates: its pass starts and ends at 1901-01-01.
            If IsDBNull(TRDataSet.Tables(0).Rows(0)("MinDate")) Then TRDataSet.Tables(0).Rows(0)("MinDate") = #1/1/1901# : TRDataSet.Tables(0).Rows(0)("MaxDate") = #1/1/1901#

            ' Declared inside the For body, so it resets to True for each item, while the GoTo
            ' below keeps it False between the months of one item.
            Dim firsttime As Boolean = True
            ' Unlike the company pass, one day is added before taking the month start. If
            ' GetFirstDayOfMonth returns the first of the month, a MinDate of 31 March gives 1
            ' April, while 15 March still gives 1 March.
            Dim FromDate As Date = GetFirstDayOfMonth(DateAdd(DateInterval.Day, 1, TRDataSet.Tables(0).Rows(0)("MinDate"))).Date
            Dim ToDate As Date

' The label sits inside the For body, so GoTo repeats months only for the current item, and Next
' moves on once its months are done.
STARTOVER:
            ToDate = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, GetLastDayOfMonth(FromDate)))

            Cmd = New MySqlCommand("proc_stkProcess_Oil_item", conn)
            Cmd.CommandType = CommandType.StoredProcedure
            Dim v_dtfrom = Cmd.Parameters.Add("v_dtfrom", MySqlDbType.DateTime)
            v_dtfrom.Value = FromDate
            Dim v_dtto = Cmd.Parameters.Add("v_dtto", MySqlDbType.DateTime)
            v_dtto.Value = ToDate
            Dim v_vouchertypeid = Cmd.Parameters.Add("v_vouchertypeid", MySqlDbType.Int64)
            v_vouchertypeid.Value = Me.Tag
            Dim v_fiscalyearid = Cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
            v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
            Dim v_companyid = Cmd.Parameters.Add("v_companyid", MySqlDbType.Int64)
            v_companyid.Value = Cmb_Companies.SelectedValue
            Dim insertIntoTemp = Cmd.Parameters.Add("insertIntoTemp", MySqlDbType.Int64)
            insertIntoTemp.Value = 1
            Dim v_userid = Cmd.Parameters.Add("v_userid", MySqlDbType.Int64)
            v_userid.Value = CurrentUser_Id
            Dim v_processitemid = Cmd.Parameters.Add("v_processitemid", MySqlDbType.Int64)
            ' Column 0 of the current item row is target_itemid.
            v_processitemid.Value = ItemDataSet.Tables(0).Rows(I)(0)
            Dim v_firsttime = Cmd.Parameters.Add("v_firsttime", MySqlDbType.Int16)
            v_firsttime.Value = IIf(firsttime = True, 1, 0)
            firsttime = False
            Cmd.CommandTimeout = 0
            Cmd.ExecuteNonQuery()
            FromDate = DateAdd(DateInterval.Month, 1, FromDate)
            ' Uses the same stop rule as the company pass, checked separately for each item.
            If FromDate < TRDataSet.Tables(0).Rows(0)("MaxDate") Then GoTo STARTOVER
        Next

        ' Runs the same placeholder cleanup on the item table, once, after every item has run.
        ExecuteQuery("      DELETE FROM tmp_ProcessBalances_item  WHERE     (from_date = '1901-01-01' OR from_date IS NULL)  AND tmp_ProcessBalances_item.v_companyid = " & CLng(Cmb_Companies.SelectedValue) & " AND tmp_ProcessBalances_item.v_fiscalyearid = " & CLng(Cmb_FiscalYear.SelectedValue) & " AND tmp_ProcessBalances_item.processtype_id = 1 ")
    End Sub

    ''' <summary>
    ''' One handler serves both the tin and plastic buttons and tells them apart by control name.
    ''' </summary>
    Private Sub Cmd_UpdateTinPlasticProcessCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_UpdateTinProcessCost.Click, Cmd_UpdatePlasticProcessCost.Click
        sender.Enabled = False
        ' Stays 0 if the sender name matches neither case, and that 0 then goes into both the
        ' delete and the procedure call.
        Dim process_type = 0
        Select Case sender.name
            Case "Cmd_UpdateTinProcessCost"
                process_type = 2
            Case "Cmd_UpdatePlasticProcessCost"
                process_type = 3
        End Select

        ' Deletes only rows of the chosen process type, leaving oil rows and the other type's rows
        ' in place.
        ExecuteQuery("delete from tmp_ProcessBalances where tmp_ProcessBalances.processtype_id=" & process_type & " and tmp_ProcessBalances.v_companyid=" & CLng(Cmb_Companies.SelectedValue) & " and tmp_ProcessBalances.v_fiscalyearid=" & CLng(Cmb_FiscalYear.SelectedValue))

        Dim TRDataSet = MyDataSet("SELECT min(saletax_m.dated) as MinDate, max(saletax_m.dated) as MaxDate  FROM (vouchertype_reversestock   INNER JOIN saletax_m ON (vouchertype_reversestock.ClosingBalType_VoucherTypeId = saletax_m.VoucherType_Id and vouchertype_reversestock.FiscalYear_Id=saletax_m.fiscalyear_id and vouchertype_reversestock.Company_Id=saletax_m.Companies_Id))   " & _
                   "WHERE(vouchertype_reversestock.Company_Id = " & CLng(Cmb_Companies.SelectedValue) & ") " & _
                   " and  vouchertype_reversestock.FiscalYear_Id=" & CLng(Cmb_FiscalYear.SelectedValue) & "  " & _
                   " AND  (vouchertype_reversestock.vouchertype_id = " & CLng(Me.Tag) & ")  " & _
                   " ORDER BY saletax_m.dated", "saletax_m")
        ' A company without invoices has no dates: its pass starts and ends at 1901-01-01.
        If IsDBNull(TRDataSet.Tables(0).Rows(0)("MinDate")) Then TRDataSet.Tables(0).Rows(0)("MinDate") = #1/1/1901# : TRDataSet.Tables(0).Rows(0)("MaxDate") = #1/1/1901#

        ' This pass sends no first-time flag; the procedure receives the process type instead.
        Dim FromDate As Date = GetFirstDayOfMonth(TRDataSet.Tables(0).Rows(0)("MinDate")).Date
        Dim ToDate As Date

STARTOVER:
        ToDate = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, GetLastDayOfMonth(FromDate)))

        Dim Cmd As MySqlCommand = Nothing
        Cmd = New MySqlCommand("proc_stkProcess_TinPlastic", conn)
        Cmd.CommandType = CommandType.StoredProcedure
        Dim v_dtfrom = Cmd.Parameters.Add("v_dtfrom", MySqlDbType.DateTime)
        v_dtfrom.Value = FromDate
        Dim v_dtto = Cmd.Parameters.Add("v_dtto", MySqlDbType.DateTime)
        v_dtto.Value = ToDate
        Dim v_vouchertypeid = Cmd.Parameters.Add("v_vouchertypeid", MySqlDbType.Int64)
        v_vouchertypeid.Value = Me.Tag
        Dim v_fiscalyearid = Cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
        v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        Dim v_companyid = Cmd.Parameters.Add("v_companyid", MySqlDbType.Int64)
        v_companyid.Value = Cmb_Companies.SelectedValue
        Dim insertIntoTemp = Cmd.Parameters.Add("insertIntoTemp", MySqlDbType.Int64)
        insertIntoTemp.Value = 1
        Dim v_userid = Cmd.Parameters.Add("v_userid", MySqlDbType.Int64)
        v_userid.Value = CurrentUser_Id
        Dim v_ProcessTypeId = Cmd.Parameters.Add("v_ProcessTypeId", MySqlDbType.Int64)
        v_ProcessTypeId.Value = process_type
        Cmd.CommandTimeout = 0
        Cmd.ExecuteNonQuery()
        FromDate = DateAdd(DateInterval.Month, 1, FromDate)
        If FromDate < TRDataSet.Tables(0).Rows(0)("MaxDate") Then GoTo STARTOVER
        ' The pass ends here with no placeholder cleanup and no item-wise step.
        sender.Enabled = True
        MsgBox(sender.text & " - Finished")
    End Sub
End Class

''' <summary>
''' Event data carrying one file name string, given to the constructor and kept in a public field.
''' </summary>
Public Class ThumbnailControllerEventArgs
    Inherits EventArgs

    Public ImageFilename As String

    Public Sub New(ByVal imageFilename As String)
        Me.ImageFilename = imageFilename
    End Sub
End Class
