' Builds a four-column trial balance report filtered by chosen accounts and tags, then opens it in
' the print preview form. It passes the date range to the report viewer as parameters and runs a
' stored procedure that fills tmp_acctrial4col for the current user. It then trims that user's
' rows to the selected accounts and tags and attaches the report passed in as Rpt. The deletes
' only make sense after the procedure has run, and the report source is set last so it reads the
' trimmed rows.
Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    Private Sub Setup_Cb4Col_v4_Tag(ByVal Rpt As Object)
        getSelectedItems(Tvw_COA)
        ' An empty SelectedItems after getSelectedItems means no accounts are ticked in Tvw_COA,
        ' so the method returns before any database work and no temp rows are written.
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The same From and To values go to the report as dt_from and dt_to and to the procedure
        ' below, so the printed range matches the data range.
        Dim pFields As New CrystalDecisions.Shared.ParameterFields
        Dim pField As New CrystalDecisions.Shared.ParameterField
        Dim pValue As New CrystalDecisions.Shared.ParameterDiscreteValue

        pField.ParameterFieldName = "dt_from"
        pValue.Value = MySqlDateTime(Dt_From.Value)
        pField.CurrentValues.Add(pValue)
        pFields.Add(pField)

        Dim pField1 As New CrystalDecisions.Shared.ParameterField
        Dim pValue1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        pField1.ParameterFieldName = "dt_to"
        pValue1.Value = MySqlDateTime(Dt_To.Value)
        pField1.CurrentValues.Add(pValue1)
        pFields.Add(pField1)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pFields
        Dim com As New MySql.Data.MySqlClient.MySqlCommand("proc_accTrial4Col_Multicurrency_All_v4_Tag", conn)
        com.CommandType = CommandType.StoredProcedure

        Dim pcomp_id As Object
        pcomp_id = com.Parameters.Add("v_companyid", MySql.Data.MySqlClient.MySqlDbType.Text)
        pcomp_id.Value = Cmb_Companies.SelectedValue
        Dim Parameterfiscalyearid As Object

        Dim Parameterfromdate As Object
        Parameterfiscalyearid = com.Parameters.Add("v_fiscalyearid", MySql.Data.MySqlClient.MySqlDbType.Text)
        Parameterfiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        Parameterfromdate = com.Parameters.Add("v_dt_from", MySql.Data.MySqlClient.MySqlDbType.DateTime)
        Parameterfromdate.Value = MySqlDateTime(Dt_From.Value)
        Dim Parametertodate As Object
        Parametertodate = com.Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
        Parametertodate.Value = MySqlDateTime(Dt_To.Value)
        Dim par_InsertIntoTempTbl As Object
        par_InsertIntoTempTbl = com.Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int64)
        ' The value 1 is sent so the procedure's output goes into the temp table that the deletes
        ' and the report read afterwards.
        par_InsertIntoTempTbl.Value = 1
        Dim pUserId As Object
        pUserId = com.Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int64)
        pUserId.Value = CurrentUser_Id

        Dim par_gl As Object
        par_gl = com.Parameters.Add("v_gl", MySql.Data.MySqlClient.MySqlDbType.Int16)
        par_gl.Value = GL_Included
        Dim par_inv As Object
        par_inv = com.Parameters.Add("v_inventory", MySql.Data.MySqlClient.MySqlDbType.Int16)
        par_inv.Value = Inventory_Included
        Dim par_subsc As Object
        par_subsc = com.Parameters.Add("v_subscription", MySql.Data.MySqlClient.MySqlDbType.Int16)
        par_subsc.Value = Subscription_Included

        Dim par_FinancialsTable As Object
        par_FinancialsTable = com.Parameters.Add("v_FinancialsTable_Name", MySql.Data.MySqlClient.MySqlDbType.String)
        par_FinancialsTable.Value = FinancialsTable_Name
        ' A CommandTimeout of 0 removes the client-side limit, so a long-running procedure is not
        ' cut off.
        com.CommandTimeout = 0
        com.ExecuteNonQuery()

        ' Both deletes are limited to CurrentUser_Id, so other users' rows in the shared temp
        ' table are left alone, and SelectedItems is placed directly into the NOT IN list.
        Call ExecuteQuery("delete from tmp_acctrial4col where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")")

        Call getSelectedTags(tvw_Tags)
        ' When no tags are selected, the tag delete is skipped and all rows for the selected
        ' accounts are kept.
        If SelectedTags.Length > 0 Then
            Call ExecuteQuery("delete from tmp_acctrial4col where user_id=" & CurrentUser_Id & " and tag_id not in (" & SelectedTags & " )")
        End If
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeCriteria4Col()

        Dim ObjRpt = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = ObjRpt
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub
End Class
