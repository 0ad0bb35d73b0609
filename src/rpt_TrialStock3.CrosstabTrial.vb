' Runs stock trial reports. Each procedure fills a Crystal Reports date parameter and calls a
' MySQL stored procedure with the form's current selections. It then points the shared preview
' form at the report, filtered to the current user's rows in a temp table. The selections read at
' call time are location, article tree or party tree, serial, zero-balance choice and dates.
' getSelectedItems must run before SelectedItems is read, and the stored procedure runs before the
' preview is shown.
Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    'Items should be selected sting 
    Dim Serialized_Inventory As Integer

    Friend WithEvents Cmb_ShowZeroBalanced As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Serial As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Source As System.Windows.Forms.TabControl
    Friend WithEvents Tab_SelectItem As System.Windows.Forms.TabPage
    Friend WithEvents Tab_SelectParty As System.Windows.Forms.TabPage
    Friend WithEvents Tvw_Party As System.Windows.Forms.TreeView
    Friend WithEvents Tlp_Location As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Its MyId, converted to a number, becomes the v_LocationId sent to the stored procedures when
    ''' Tlp_Location is visible; otherwise 0 is sent.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Location As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_Location_n As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Checked entries supply customertype_id values that Process_StockTrial3_V3_1 joins into a
    ''' list for trimming the temp table by location.
    ''' </summary>
    Friend WithEvents Lst_Location_n As System.Windows.Forms.CheckedListBox

    ''' <summary>
    ''' Closing-only stock trial: runs proc_stkTrialClosingOnly for the articles ticked in Tvw_COA
    ''' and shows Rpt in the preview, filtered to the current user.
    ''' </summary>
    Private Sub Process_StockTrialCrosstab(ByVal Rpt As Object, ByVal Level As Integer, ByVal columns As Integer)
        Dim PdvTmpCtrl As Object = Nothing 'Temporary PDV control
        Dim Param As CrystalDecisions.Shared.ParameterFields = New CrystalDecisions.Shared.ParameterFields()
        Dim Param_V_dtto As CrystalDecisions.Shared.ParameterField = New CrystalDecisions.Shared.ParameterField()
        Dim Param_V_DtControllavel As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()


        Param_V_dtto.ParameterFieldName = "v_dtto"
        ' The report parameter v_dtto and the procedure's v_dt_to both come from Dt_To, so the
        ' printed date matches the date the data is cut off at.
        Param_V_DtControllavel.Value = MySqlDateTime(Dt_To.Value)
        Param_V_dtto.CurrentValues.Add(Param_V_DtControllavel)

        Param.Add(Param_V_dtto)
        ' Parameters are given to the viewer before the article check below, so a run that stops
        ' there still leaves them set.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Param


        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrialClosingOnly", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim v_LocationId, v_itemid, v_serial, v_dt_to, v_ShowZeroBalance, v_InsertIntoTempTable, v_UserId As Object
        v_LocationId = cmd.Parameters.Add("v_LocationId", MySql.Data.MySqlClient.MySqlDbType.Int64)
        v_LocationId.Value = IIf(Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
        'Items should be selected'
        getSelectedItems(Tvw_COA)
        ' With no article ticked the run stops here, before the stored procedure is called.
        If SelectedItems = "" Then
            MsgBox("Please select atleast one article")
            Exit Sub
        End If
        v_itemid = cmd.Parameters.Add("v_itemid", MySql.Data.MySqlClient.MySqlDbType.Text)
        v_itemid.Value = SelectedItems
        v_serial = cmd.Parameters.Add("v_serial", MySql.Data.MySqlClient.MySqlDbType.Text)
        v_serial.Value = Txt_Serial.Text
        v_dt_to = cmd.Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
        v_dt_to.value = MySqlDateTime(Dt_To.Value)
        v_ShowZeroBalance = cmd.Parameters.Add("v_ShowZeroBalance", MySql.Data.MySqlClient.MySqlDbType.Int16)
        ' The combo's index is sent as the flag, so the order of its entries defines the meaning;
        ' with nothing selected WinForms gives -1.
        v_ShowZeroBalance.Value = Cmb_ShowZeroBalanced.SelectedIndex
        v_InsertIntoTempTable = cmd.Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int64)
        ' Always 1 here; the report afterwards reads tmp_stktrialclosingonly rows tagged with this
        ' user id.
        v_InsertIntoTempTable.Value = 1
        v_UserId = cmd.Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int64)
        v_UserId.Value = CurrentUser_Id
        ' 0 removes the command timeout, so a long-running procedure is waited for without limit.
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
        PdvTmpCtrl = Rpt
        ' Temp table rows carry user_Id, so this filter keeps rows written for other users out of
        ' this preview.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrialclosingonly.user_Id}=" & CurrentUser_Id
        Frm_PrintPreview.rpt_Viewer.ReportSource = PdvTmpCtrl
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub

    ''' <summary>
    ''' Columns = 6 gives the four-column report with from and to dates via proc_stkTrial4Col_v3_1;
    ''' any other value gives closing balances only via proc_stkTrialClosingOnly_v3_1. Company,
    ''' fiscal year and stocks table name are also passed.
    ''' </summary>
    Private Sub Process_StockTrial3_V3_1(ByVal Rpt As Object, ByVal Columns As Integer)
        Dim PdvTmpCtrl As Object = Nothing 'Temporary PDV control
        Dim LocationString As String = ""
        If Tlp_Location_n.Visible = True Then
            For Each Val As Object In Lst_Location_n.CheckedItems
                ' Builds a comma-separated id list: checked ids 3 and 7 give "3", then "3,7". The
                ' list stays empty when the panel is hidden or nothing is checked.
                LocationString = IIf(Len(LocationString) = 0, Val("customertype_id").ToString(), LocationString & "," & Val("customertype_id").ToString())
            Next
        End If
        Dim Param As CrystalDecisions.Shared.ParameterFields = New CrystalDecisions.Shared.ParameterFields()
        Dim Param_V_dtto As CrystalDecisions.Shared.ParameterField = New CrystalDecisions.Shared.ParameterField()
        Dim Param_V_DtControllavel As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
        Param_V_dtto.ParameterFieldName = "v_dtto"
        Param_V_DtControllavel.Value = MySqlDateTime(Dt_To.Value)
        Param_V_dtto.CurrentValues.Add(Param_V_DtControllavel)
        Param.Add(Param_V_dtto)
        ' Only the four-column report takes a start date, so v_dtfrom is added just when Columns =
        ' 6.
        If Columns = 6 Then
            Dim Param_V_dtfrom As CrystalDecisions.Shared.ParameterField = New CrystalDecisions.Shared.ParameterField()
            Dim Param_V_dtfromControllavel As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue()
            Param_V_dtfrom.ParameterFieldName = "v_dtfrom"
            Param_V_dtfromControllavel.Value = MySqlDateTime(Dt_From.Value)
            Param_V_dtfrom.CurrentValues.Add(Param_V_dtfromControllavel)
            Param.Add(Param_V_dtfrom)
        End If
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Param
        'Items should be selected'
        If Tab_Source.SelectedTab Is Tab_SelectItem Then
            getSelectedItems(Tvw_COA)
            If SelectedItems = "" Then
                MsgBox("Please select atleast one article")
                Exit Sub
            End If
        ElseIf Tab_Source.SelectedTab Is Tab_SelectParty Then
            getSelectedParties(Tvw_Party)
        End If
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand
        If Columns = 6 Then
            cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrial4Col_v3_1", conn)
        Else
            cmd = New MySql.Data.MySqlClient.MySqlCommand("proc_stkTrialClosingOnly_v3_1", conn)
        End If
        cmd.CommandType = CommandType.StoredProcedure
        Dim v_companyid, v_fiscalyearid, v_LocationId, _
        v_itemid, v_serial, v_ShowZeroBalance, v_dt_to, v_InsertIntoTempTable, _
        v_UserId, v_StocksTable_Name, v_dt_from As Object
        v_companyid = cmd.Parameters.Add("v_companyid", MySql.Data.MySqlClient.MySqlDbType.Int16)
        v_fiscalyearid = cmd.Parameters.Add("v_fiscalyearid", MySql.Data.MySqlClient.MySqlDbType.Int16)
        v_LocationId = cmd.Parameters.Add("v_LocationId", MySql.Data.MySqlClient.MySqlDbType.Int16)
        v_itemid = cmd.Parameters.Add("v_itemid", MySql.Data.MySqlClient.MySqlDbType.Text)
        v_serial = cmd.Parameters.Add("v_serial", MySql.Data.MySqlClient.MySqlDbType.VarChar)
        v_ShowZeroBalance = cmd.Parameters.Add("v_ShowZeroBalance", MySql.Data.MySqlClient.MySqlDbType.Int16)
        v_dt_to = cmd.Parameters.Add("v_dt_to", MySql.Data.MySqlClient.MySqlDbType.DateTime)
        v_InsertIntoTempTable = cmd.Parameters.Add("v_InsertIntoTempTable", MySql.Data.MySqlClient.MySqlDbType.Int16)
        v_UserId = cmd.Parameters.Add("v_UserId", MySql.Data.MySqlClient.MySqlDbType.Int16)
        v_StocksTable_Name = cmd.Parameters.Add("v_StocksTable_Name", MySql.Data.MySqlClient.MySqlDbType.VarChar)
        v_companyid.Value = Cmb_Companies.SelectedValue
        v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        v_LocationId.Value = IIf(Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)
        v_itemid.Value = SelectedItems
        ' For example, with Serialized_Inventory = 0 and "A12" typed in Txt_Serial, the procedure
        ' receives an empty string.
        v_serial.Value = IIf(Serialized_Inventory = 0, "", Txt_Serial.Text)
        v_ShowZeroBalance.Value = Cmb_ShowZeroBalanced.SelectedIndex
        v_dt_to.value = MySqlDateTime(Dt_To.Value)
        v_InsertIntoTempTable.Value = 1
        v_UserId.Value = CurrentUser_Id
        v_StocksTable_Name.Value = StocksTable_Name
        ' v_dt_from is added after the shared parameters and only for the four-column procedure.
        If Columns = 6 Then
            v_dt_from = cmd.Parameters.Add("v_dt_from", MySql.Data.MySqlClient.MySqlDbType.DateTime)
            v_dt_from.value = MySqlDateTime(Dt_From.Value)
        End If
        cmd.ExecuteNonQuery()
        ' After the procedure runs, this user's rows whose locationd_id is outside the checked
        ' list are deleted from whichever temp table was filled. For example, the list "3,7" keeps
        ' only locations 3 and 7.
        If LocationString.Length > 0 And Tlp_Location_n.Visible = True Then
            ExecuteQuery("delete from " & IIf(Columns = 6, "tmp_stktrial_4col", "tmp_stktrialclosingonly") & " where user_id=" & CurrentUser_Id & " and locationd_id not in (" & LocationString & ")")
        End If
        PdvTmpCtrl = Rpt
        ' The selection formula must name the same temp table the procedure filled, hence the same
        ' Columns = 6 switch.
        If Columns = 6 Then
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrial_4col.user_Id}=" & CurrentUser_Id
        Else
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrialclosingonly.user_Id}=" & CurrentUser_Id
        End If
        Frm_PrintPreview.rpt_Viewer.ReportSource = PdvTmpCtrl
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub

End Class
