' Runs the customer ledger screen. Loading fills the company and fiscal year lists, honours the
' bound flags, loads the year's dates and reads this screen's configuration row, which decides
' which report buttons and options appear. The account tree is built from one query of active
' accounts and walked recursively, and ticking a node ticks its whole subtree. getSelectedItems
' turns the ticked leaf accounts into the comma list SelectedItems, which the report routines read
' first. The report buttons check the user's Search right, then run a stored procedure or pass
' parameters, and open the shared preview form.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Partial Public Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters: the combos are filled and positioned first, since Setup_VoucherType and
    ''' fill_treeview both exit unless both combos hold numeric values.
    ''' </summary>
    Private Sub rpt_LedgerCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = mdiMain
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When the session is bound to a fiscal year, the list is locked to FiscalYear_id.
        ' Otherwise it starts at Global_FiscalYearId and stays editable. Companies follow the same
        ' rule below.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        Else
            ShowComboText(Cmb_Companies, Global_CompanyId)
        End If
        ' The year's dates, as a change of year loads them.
        Cmb_FiscalYear_SelectedIndexChanged(Me, e)
        Setup_VoucherType()
    End Sub

    Private Sub rpt_LedgerCust_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next control as Tab would, for any active control that has a
        ' name.
        If e.KeyChar = ChrW(Keys.Enter) And Not Me.ActiveControl.Name = "" Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Reads this screen's row of vouchertype_reports (layouts, which party tree, the lists its
    ''' finders read, the ledger options) and fills the setup grid for users with the Setup right.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Nothing is read or changed when either combo lacks a numeric id, so earlier PrintType
        ' and option values stay in force.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns nothing when the user has no Setup row. That converts to 0 and
        ' hides the setup tab below.
        Dim HasSetup As Integer = cmd.ExecuteScalar

        Dim SetupCmd As New MySqlCommand("select * from vouchertype_reports where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        SetupCmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter(SetupCmd)
        da.Fill(ds1, "vouchertype_reports")

        If HasSetup = 0 Then
            Tb_Setup.Visible = False
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE lists every column of vouchertype_reports, so the grid shows one row per
            ' column name. Each row holds that column's value from the first configuration row, or
            ' "" when there is none.
            Dim dt As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
            For j As Integer = 0 To dt.Tables(0).Rows.Count - 1
                Dim vv As String = ""
                If ds1.Tables(0).Rows.Count > 0 Then vv = ds1.Tables(0).Rows(0).Item(dt.Tables(0).Rows(j).Item("Field"))
                Grd_Setup.Rows.Add(dt.Tables(0).Rows(j).Item("Field"), vv)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' If several rows match, the last one's values win. With none, the shared ids keep
        ' whatever they held before.
        For Each row As DataRow In ds1.Tables(0).Rows
            PrintType1_Id = row.Item("PrintType1_Id")
            PrintType2_Id = row.Item("PrintType2_Id")
            PrintType3_Id = row.Item("PrintType3_Id")
            PrintType4_Id = row.Item("PrintType4_Id")
            PrintType5_Id = row.Item("PrintType5_Id")
            PrintType6_Id = row.Item("PrintType6_Id")
            PrintType7_Id = row.Item("PrintType7_Id")
            PrintType8_Id = row.Item("PrintType8_Id")
            Party_VoucherTypeId = row.Item("Party_VoucherTypeId")
            rep_VoucherTypeId = row.Item("rep_VoucherTypeId")
            zone_VoucherTypeId = row.Item("zone_VoucherTypeId")
            fill_treeview_id = row.Item("fill_treeview_id")
            CustTypeVouchertype_Id = row.Item("CustTypeVouchertype_Id")
            Detailed_Visible = row.Item("Detailed_Visible")
            ZeroValueTransInLedger_Visible = row.Item("ZeroValueTransInLedger_Visible")
            DevelopedBy_visible = row.Item("DevelopedBy_visible")
        Next

        ' A zero id hides the matching button. For example, PrintType1_Id 3 shows both the ledger
        ' and WA buttons, while 0 hides both.
        Cmd_ShowLedger.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_ShowLedgerWA.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_ShowBalances.Visible = IIf(PrintType2_Id = 0, False, True)
        Cmd_ShowBills.Visible = IIf(PrintType3_Id = 0, False, True)
        Cmd_SendSMS.Visible = IIf(PrintType4_Id = 0, False, True)
        Cmd_ShowBalances_6Col.Visible = IIf(PrintType5_Id = 0, False, True)
        Cmb_Detailed.Visible = IIf(Detailed_Visible = 0, False, True)
        Lbl_Detailed.Visible = Cmb_Detailed.Visible

        ' Without a configuration row the main panel is hidden, so no report can be started from
        ' it.
        If ds1.Tables(0).Rows.Count = 0 Then
            Panel_Main.Visible = False
            MsgBox("Not properly setup", vbCritical)
        Else
            Panel_Main.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The chart of accounts tree (fill_treeview_id 1): account types, then heads and accounts
    ''' under them, node names "T" and "C" plus the id (as rpt_TrialAcc fills it).
    ''' </summary>
    Public Sub fill_treeview()
        ' Every active account of the company and year is fetched once into Ds_Coa. The tree is
        ' then built from filtered views of that one table rather than one query per level.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Cursor = Cursors.AppStarting
        Tvw_COA.Nodes.Clear()
        sql_Coa = New MySqlCommand("SELECT coa.coa_id, coa.coa_name, coa.ispostable, coa.head_coaid, coa.coatype_id FROM coa where coa.active=1 and coa.companies_id=@companies_id and coa.fiscalyear_id=@fiscalyear_id order by coa.coa_name", conn)
        sql_Coa.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        sql_Coa.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Ds_Coa = New DataSet
        Da_Coa = New MySqlDataAdapter(sql_Coa)
        Da_Coa.Fill(Ds_Coa, "coa")
        Dim Ds_Coa_Type As DataSet = MyDataSet("SELECT * from coa_type order by coatype_id", "coa_type")
        For Each TypeRow As DataRow In Ds_Coa_Type.Tables(0).Rows
            ' While Cmd_Refresh reads "Refresh", the loop stops before adding the next account
            ' type and keeps the types added so far.
            If Cmd_Refresh.Text = "Refresh" Then Exit For
            Dim Node As TreeNode = Tvw_COA.Nodes.Add("T" & TypeRow("coatype_id"), TypeRow("coatype_name"))
            ' Top-level heads are the accounts of this type with head_coaid 0. Each becomes a "C"
            ' node and is filled recursively.
            Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=0 and coatype_id=" & TypeRow("coatype_id")
            ' ToList copies the filtered rows before looping. This matters because
            ' Fill_Node_Level_n resets the same RowFilter while this loop is still running.
            For Each Head As DataRowView In Ds_Coa.Tables(0).DefaultView.Cast(Of DataRowView).ToList
                Fill_Node_Level_n(Node.Nodes.Add("C" & Head("coa_id"), Head("coa_name")))
            Next
            ' DoEvents lets pending window messages, such as a click, be handled between account
            ' types.
            System.Windows.Forms.Application.DoEvents()
        Next
        Cursor = Cursors.Arrow
        Tvw_COA.CollapseAll()
    End Sub

    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)
        ' Mid drops the node's "C" prefix, e.g. "C45" gives "45", to filter for the node's direct
        ' children.
        Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_n.Name, 2)
        For Each Child As DataRowView In Ds_Coa.Tables(0).DefaultView.Cast(Of DataRowView).ToList
            Dim tNode_Child As TreeNode = Node_n.Nodes.Add("C" & Child("coa_id"), Child("coa_name"))
            ' Only non-postable accounts are descended into; postable ones stay leaves. The deeper
            ' call's filter change does not disturb this loop, because its rows were already
            ' listed.
            If Child("ispostable") = 0 Then Fill_Node_Level_n(tNode_Child)
        Next
    End Sub

    ''' <summary>
    ''' Setting a child's Checked raises AfterCheck for that child too, so one tick or untick
    ''' cascades through the whole subtree.
    ''' </summary>
    Private Sub Tvw_COA_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterCheck
        For Each n As TreeNode In e.Node.Nodes
            n.Checked = e.Node.Checked
        Next
    End Sub

    ''' <summary>
    ''' SelectedItems becomes the ticked accounts (leaf "C" nodes), comma separated, as in
    ''' rpt_TrialAcc.
    ''' </summary>
    Private Sub getSelectedItems(ByVal sNode As TreeView)
        ' Each id is appended with a leading comma, e.g. ",12,45", and Mid from position 2 drops
        ' the first comma to give "12,45". When nothing is ticked the result stays "".
        SelectedItems = ""
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedItems(n)
        Next
        SelectedItems = Mid(SelectedItems, 2, Len(SelectedItems))
    End Sub

    Private Sub LoopThruSelectedItems(ByVal n As TreeNode)
        ' Only ticked "C" nodes without children count. Type nodes and heads with children are
        ' never listed, though a non-postable account with no children is.
        If n.Checked And Mid(n.Name, 1, 1) = "C" And n.Nodes.Count = 0 Then SelectedItems = SelectedItems & "," & Mid(n.Name, 2)
        For Each nChild As TreeNode In n.Nodes
            LoopThruSelectedItems(nChild)
        Next
    End Sub

    ''' <summary>
    ''' Index 0 of cmb_Zerobalance hides zero closing balances; Cmb_IncludeBalances 0 keeps credit
    ''' balances, 1 debit balances, 2 both; Cmb_Active 0 inactive, 1 active, 2 both accounts.
    ''' </summary>
    Private Function MakeBalancesCriteria_6Col() As String
        ' Each clause ends in " and " and the user filter always closes the chain. For example,
        ' zero-balance index 0, balances index 2, active index 1 and user 7 give "{@Closing}  <> 0
        ' and {coa.active} = 1 and {tmp_acctrial4col.user_Id}=7".
        Return IIf(cmb_Zerobalance.SelectedIndex = 0, "{@Closing}  <> 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 0, "{@Closing}  < 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 1, "{@Closing}  > 0 and ", "") &
            IIf(Cmb_Active.SelectedIndex = 2, "", "{coa.active} = " & Cmb_Active.SelectedIndex & " and ") & "{tmp_acctrial4col.user_Id}=" & CurrentUser_Id
    End Function

    ''' <summary>
    ''' Closing balances of the ticked parties at Dt_To (as rpt_TrialAcc.Setup_Cb2Col_v4).
    ''' </summary>
    Private Sub Setup_Cb2Col_v4(ByVal Rpt As Object)
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim paramFields As New ParameterFields()
        Dim paramField As New ParameterField()
        Dim disVal As New ParameterDiscreteValue()
        paramField.ParameterFieldName = "dt_to"
        disVal.Value = MySqlDateTime(Dt_To.Value)
        paramField.CurrentValues.Add(disVal)
        paramFields.Add(paramField)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

        ' The procedure fills the temp table under this user for every account of the company and
        ' year, not only the ticked ones.
        Dim cmd4 As New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all_v4", conn)
        With cmd4
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("v_companyid", MySqlDbType.Text).Value = Cmb_Companies.SelectedValue
            .Parameters.Add("v_fiscalyearid", MySqlDbType.Text).Value = Cmb_FiscalYear.SelectedValue
            .Parameters.Add("v_dt_to", MySqlDbType.DateTime).Value = MySqlDateTime(Dt_To.Value)
            .Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
            .Parameters.Add("v_UserId", MySqlDbType.Int64).Value = CurrentUser_Id
            .Parameters.Add("v_gl", MySqlDbType.Int16).Value = GL_Included
            .Parameters.Add("v_inventory", MySqlDbType.Int16).Value = Inventory_Included
            .Parameters.Add("v_subscription", MySqlDbType.Int16).Value = Subscription_Included
            .Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String).Value = FinancialsTable_Name
            .CommandTimeout = 0
            .ExecuteNonQuery()
        End With
        ' Trims this user's rows to the ticked accounts, e.g. SelectedItems "12,45" keeps only
        ' accounts 12 and 45.
        ExecuteQuery("delete from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")")

        ' Hiding zero balances here uses a band: balances from -1 to 1 are dropped, so 0.75 is
        ' hidden and -3 kept. Balance index 0 keeps negative and index 1 positive balances.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = IIf(cmb_Zerobalance.SelectedIndex = 0, "({tmp_acctrialclosingbalonly.balance} < -1 or {tmp_acctrialclosingbalonly.balance} > 1)  and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 0, "{tmp_acctrialclosingbalonly.balance} < 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 1, "{tmp_acctrialclosingbalonly.balance} > 0 and ", "") & "{tmp_acctrialclosingbalonly.user_Id}=" & CurrentUser_Id
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    ''' <summary>
    ''' The ledger of the ticked accounts in the layout PrintType1_Id picks (as the WhatsApp
    ''' button, shown in the viewer).
    ''' </summary>
    Private Sub Cmd_ShowLedger_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowLedger.Click
        ' The user needs the Search right on this screen's voucher type. A missing row converts to
        ' 0 and stops here.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only layout 3 is handled; any other PrintType1_Id does nothing after the rights check.
        If PrintType1_Id = 3 Then 'Drdc Sorted
            Setup_Ledger_v4(sender, New Dsr_LedgerAccDrCrSorted_YellowBlack, "Print")
        End If
    End Sub

    ''' <summary>
    ''' The bill-wise ledger of one party: the layout reads proc_accLedger_Multicurrency_SingleAcc
    ''' itself, with the account, dates and detail given as its parameters.
    ''' </summary>
    Private Sub Cmd_ShowBills_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowBills.Click
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        getSelectedItems(Tvw_COA)
        ' The bill layout takes exactly one account, so an empty list or one containing a comma is
        ' refused.
        If SelectedItems = "" Or InStr(SelectedItems, ",") > 0 Then
            MsgBox("Please select one account to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Report As Object = Nothing
        Select Case PrintType3_Id
            Case 1
                Report = New Dsr_LedgerCustBill
            Case 2
                Report = New Dsr_LedgerCustBillDejaVu
        End Select
        ' Any PrintType3_Id other than 1 or 2 leaves Report empty and returns silently.
        If Report Is Nothing Then Exit Sub
        Dim Fields As New ParameterFields
        ' Each pair is a report parameter name and its value. v_Detailed is 0 for "No" and 1 for
        ' any other text. v_InsertIntoTempTable is 0 here, unlike the temp-table routines, which
        ' pass 1.
        For Each Pair As Object() In {New Object() {"v_coa_id", SelectedItems}, New Object() {"v_dt_from", MySqlDateTime(Dt_From.Value)},
                                      New Object() {"v_dt_to", MySqlDateTime(Dt_To.Value)}, New Object() {"v_Detailed", IIf(Cmb_Detailed.Text = "No", 0, 1)},
                                      New Object() {"v_InsertIntoTempTable", 0}, New Object() {"v_UserId", CurrentUser_Id}}
            Dim Field As New ParameterField With {.ParameterFieldName = Pair(0)}
            Field.CurrentValues.Add(New ParameterDiscreteValue With {.Value = Pair(1)})
            Fields.Add(Field)
        Next
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Fields
        ' Cleared so a user-id formula left on the shared viewer by an earlier report does not
        ' filter this one.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = ""
        Frm_PrintPreview.rpt_Viewer.ReportSource = Report
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
End Class
