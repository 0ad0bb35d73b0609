' Builds trial balance reports and shows them in the shared print preview form. Each routine
' follows the same path: it sets report parameters on the viewer, runs stored procedures on the
' shared connection with the current user's id, and some routines then trim or copy that user's
' rows in the temporary tables with direct SQL. Finally each sets a selection formula and the
' report source and shows the preview as a child of the main window. The procedures must finish
' before the report is shown, because the report reads what they leave behind. Three routines need
' getSelectedItems to fill SelectedItems from the account tree and stop with a message when it is
' empty.
Imports MySql.Data.MySqlClient

Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

#Region "Functions"
    ''' <summary>
    ''' columns picks the procedure, the parameters and the criteria: 2 uses the
    ''' closing-balance-only procedure with MakeCriteria2Col, while 4 and 6 use the four-column
    ''' procedure and also pass dt_from. Any other value, such as 3, still runs the four-column
    ''' procedure but without v_dt_from, and the Select Case leaves the selection formula unchanged.
    ''' </summary>
    Private Sub Setup_Report(ByVal Rpt As Object, ByVal columns As Integer)
        Dim myFields As New CrystalDecisions.Shared.ParameterFields
        ' Only the 4- and 6-column layouts take a period start date; the 2-column layout receives
        ' dt_to alone.
        If columns = 4 Or columns = 6 Then
            Dim myField As New CrystalDecisions.Shared.ParameterField
            Dim myDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            myField.ParameterFieldName = "dt_from"
            myDiscreteValue.Value = MySqlDateTime(Dt_From.Value)
            myField.CurrentValues.Add(myDiscreteValue)
            myFields.Add(myField)
        End If
        Dim myField1 As New CrystalDecisions.Shared.ParameterField
        Dim myDiscreteValue1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        myField1.ParameterFieldName = "dt_to"
        myDiscreteValue1.Value = MySqlDateTime(Dt_To.Value)
        myField1.CurrentValues.Add(myDiscreteValue1)
        myFields.Add(myField1)

        ' The viewer parameters are assigned before the selection check, so they are already set
        ' even when the routine exits at the empty-selection message.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = myFields

        Dim cmd As MySqlCommand
        ' For example, columns = 2 runs proc_acctrialClosingBalOnly_MultiCurrency, and columns = 6
        ' runs proc_acctrial4col_MultiCurrency.
        cmd = New MySqlCommand(IIf(columns = 2, "proc_acctrialClosingBalOnly_MultiCurrency", "proc_acctrial4col_MultiCurrency"), conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim p_1, p3, p4, p5, p6
        ' SelectedItems is a shared value filled by this call; the other routines paste it into an
        ' SQL "in (...)" list.
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        p_1 = cmd.Parameters.Add("v_coa_id", MySqlDbType.Text)
        p_1.Value = SelectedItems

        p3 = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        p3.Value = MySqlDateTime(Dt_To.Value)
        p4 = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        p4.Value = 1
        p5 = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        p5.Value = CurrentUser_Id
        If columns = 4 Or columns = 6 Then
            p6 = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
            p6.Value = MySqlDateTime(Dt_From.Value)
        End If
        ' With MySqlCommand a timeout of 0 means the call waits without limit, so long procedures
        ' are not cut off.
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()

        Select Case columns
            Case 2
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria2Col()
            Case 4
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria4Col()
            ' The 6-column layout reuses the 4-column criteria; only the report object passed in
            ' as Rpt differs.
            Case 6
                Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria4Col()
        End Select
        Dim MyReport = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = MyReport
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub
    ''' <summary>
    ''' Reports a whole company and fiscal year without using the tree selection. Two procedures run
    ''' in order on the same connection: the first gets the dates and user id, and the second gets
    ''' only the company and fiscal year.
    ''' </summary>
    Private Sub Setup_Cb2Col_H(ByVal Rpt As Object)
        Dim myFields As New CrystalDecisions.Shared.ParameterFields
        Dim myField1 As New CrystalDecisions.Shared.ParameterField
        Dim myDiscreteValue1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        myField1.ParameterFieldName = "dt_to"
        myDiscreteValue1.Value = MySqlDateTime(Dt_To.Value)
        myField1.CurrentValues.Add(myDiscreteValue1)
        myFields.Add(myField1)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = myFields
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim p_0, p_1, p3, p4, p5
        p_0 = cmd.Parameters.Add("v_companyid", MySqlDbType.Text)
        p_0.Value = Cmb_Companies.SelectedValue
        p_1 = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        p_1.Value = Cmb_FiscalYear.SelectedValue
        p3 = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        p3.Value = MySqlDateTime(Dt_To.Value)
        p4 = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        p4.Value = 1
        p5 = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        p5.Value = CurrentUser_Id
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
        cmd = Nothing
        cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_All_Coaheadbal_Update", conn)
        cmd.CommandType = CommandType.StoredProcedure
        p_0 = cmd.Parameters.Add("v_companyid", MySqlDbType.Text)
        p_0.Value = Cmb_Companies.SelectedValue
        p_1 = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        p_1.Value = Cmb_FiscalYear.SelectedValue
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
        ' The combo values are joined into the formula without quotes. For example, company 3 and
        ' year 7 give "{coa.companies_id}=3 and {coa.fiscalyear_id}=7".
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{coa.companies_id}=" & Cmb_Companies.SelectedValue & " and {coa.fiscalyear_id}=" & Cmb_FiscalYear.SelectedValue
        Dim MyReport = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = MyReport
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub

    ''' <summary>
    ''' Builds a two-period comparison. Current balances are computed, filtered to the selected
    ''' accounts and copied to the comparative table. The procedure then runs again for the
    ''' comparison company and year, one year earlier. Each copied row gets balance_2 from the
    ''' second run through coa.coaCompare_id.
    ''' </summary>
    Private Sub Setup_Cb2Col_comparitive(ByVal Rpt As Object)
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim myFields As New CrystalDecisions.Shared.ParameterFields

        Dim myField1 As New CrystalDecisions.Shared.ParameterField
        Dim myDiscreteValue1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        myField1.ParameterFieldName = "dt_to"
        myDiscreteValue1.Value = MySqlDateTime(Dt_To.Value)
        myField1.CurrentValues.Add(myDiscreteValue1)
        myFields.Add(myField1)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = myFields

        Dim cmd As MySqlCommand
        Dim cmd1
        cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim p_0, p_1, p3, p4, p5
        p_0 = cmd.Parameters.Add("v_companyid", MySqlDbType.Text)
        p_0.Value = Cmb_Companies.SelectedValue
        p_1 = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        p_1.Value = Cmb_FiscalYear.SelectedValue
        p3 = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        p3.Value = MySqlDateTime(Dt_To.Value)
        p4 = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        p4.Value = 1
        p5 = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        p5.Value = CurrentUser_Id
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()


        ' Keeps only this user's rows whose account is among the selected ones; other users' rows
        ' are left alone.
        cmd1 = New MySqlCommand("delete from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)
        cmd1.ExecuteNonQuery()
        ' The comparative table is cleared and refilled before the second procedure call, so its
        ' balance column holds only the first period's figures.
        ExecuteQuery("delete from tmp_acctrialclosingbalonly_comparitive where user_id=" & CurrentUser_Id)
        ExecuteQuery("insert into tmp_acctrialclosingbalonly_comparitive (Coa_Id,Balance,User_Id,Currency_Id) select Coa_Id,Balance,User_Id,Currency_Id from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id)
        ''comparitive
        cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all", conn)
        cmd.CommandType = CommandType.StoredProcedure
        p_0 = cmd.Parameters.Add("v_companyid", MySqlDbType.Text)
        p_0.Value = CompanyCompare_Id
        p_1 = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        p_1.Value = FiscalYearCompare_Id
        p3 = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        ' DateAdd moves the end date back one calendar year, and 29 February becomes 28 February.
        p3.Value = MySqlDateTime(DateAdd(DateInterval.Year, -1, Dt_To.Value))
        p4 = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        p4.Value = 1
        p5 = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        p5.Value = CurrentUser_Id
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
        ' For each comparative row with account A, balance_2 is the sum of this user's temp
        ' balances whose coa_id equals the coaCompare_id of A's coa row. If several rows match,
        ' such as one per currency, they are added together. If no row matches, the subquery's sum
        ' is NULL.
        ExecuteQuery("update tmp_acctrialclosingbalonly_comparitive set balance_2=(select sum(tmp_acctrialclosingbalonly.balance) from tmp_acctrialclosingbalonly inner join coa on coa.coaCompare_id=tmp_acctrialclosingbalonly.coa_id where tmp_acctrialclosingbalonly.user_id=" & CurrentUser_Id & " and tmp_acctrialclosingbalonly_comparitive.coa_id=coa.coa_id ) where user_id=" & CurrentUser_Id)

        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria_2col_Comparitive()
        Dim MyReport = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = MyReport
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub
    ''' <summary>
    ''' Uses the same first procedure call and account filter as the comparative routine, then shows
    ''' the result with MakeCriteria and no second period.
    ''' </summary>
    Private Sub Setup_Cb2Col(ByVal Rpt As Object)
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim myFields As New CrystalDecisions.Shared.ParameterFields

        Dim myField1 As New CrystalDecisions.Shared.ParameterField
        Dim myDiscreteValue1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        myField1.ParameterFieldName = "dt_to"
        myDiscreteValue1.Value = MySqlDateTime(Dt_To.Value)
        myField1.CurrentValues.Add(myDiscreteValue1)
        myFields.Add(myField1)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = myFields

        Dim cmd As MySqlCommand
        Dim cmd1

        cmd = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim p_0, p_1, p3, p4, p5
        p_0 = cmd.Parameters.Add("v_companyid", MySqlDbType.Text)
        p_0.Value = Cmb_Companies.SelectedValue
        p_1 = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        p_1.Value = Cmb_FiscalYear.SelectedValue
        p3 = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        p3.Value = MySqlDateTime(Dt_To.Value)
        p4 = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        p4.Value = 1
        p5 = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        p5.Value = CurrentUser_Id
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
        ' The filter runs after the procedure because it removes rows that the procedure has just
        ' written for this user.
        cmd1 = New MySqlCommand("delete from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)
        cmd1.ExecuteNonQuery()

        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria()
        Dim MyReport = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = MyReport
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
#End Region
End Class
