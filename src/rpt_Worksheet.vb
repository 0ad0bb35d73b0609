' Lets the user pick a company and fiscal year, loads that chart of accounts into a tree, lets
' them tick accounts or pick a single account, and opens a Crystal Reports worksheet for the
' chosen accounts and date range in the preview form. The tree is built in layers: fill_treeview
' loads every non-root account into Ds_Coa once and adds a node per account type.
' Fill_Node_Level_1 then queries each type's root accounts, and Fill_Node_Level_n walks Ds_Coa by
' head_coaid. The Cmd_Refresh caption doubles as a stop flag, which the fill loops read between
' nodes while Application.DoEvents lets clicks through. Cmd_ShowResults_Click writes the chosen
' ids to tmp_coaids under one random key and passes that key to the report as coaid_key.
Imports MySql.Data.MySqlClient

Public Class rpt_Worksheet

    ''' <summary>
    ''' Set by PrintRecursive when any node text matches the search;
    ''' SlcMultiCombo_Item_AfterSelectEvent resets it before each search.
    ''' </summary>
    Dim Account_Found As Boolean
    ''' <summary>
    ''' Read from the options table on Load; Cmd_ShowResults_Click creates a report only when it is
    ''' 1.
    ''' </summary>
    Dim AccWS_Id As Integer
    ''' <summary>
    ''' Also from options: 2 fills every subtree while the tree loads; any other value leaves
    ''' subtrees to be loaded by double-click.
    ''' </summary>
    Dim RefreshAction As Integer
    Dim sql_Coa As MySqlCommand
    ''' <summary>
    ''' Holds all non-root accounts of the current company and year; Fill_Node_Level_n reads it
    ''' through its DefaultView filter, so fill_treeview must load it before any subtree is filled.
    ''' </summary>
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter

    ''' <summary>
    ''' Turns Enter into Tab so focus moves to the next control; the form sees child keystrokes only
    ''' when KeyPreview is set.
    ''' </summary>
    Private Sub rpt_Worksheet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) And Not Me.ActiveControl.Name = "" Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub rpt_Worksheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = mdiMain
        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")

        Dim sql As New MySqlCommand("select fiscalyear_name from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
        sql.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
        ' ExecuteScalar returns Nothing when no row matches, and CStr(Nothing) is "", so the combo
        ' is then left blank.
        Cmb_FiscalYear.Text = CStr(sql.ExecuteScalar)

        Dim sql1 As New MySqlCommand("select companies_name from companies where companies_id=@companies_id", conn)
        sql1.Parameters.AddWithValue("@companies_id", Global_CompanyId)
        Cmb_Companies.Text = CStr(sql1.ExecuteScalar)

        Dt_From.Value = Today
        ' Makes the range end at the last second of today, e.g. today 00:00:00 + 1 day - 1 second
        ' = today 23:59:59.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))

        Dim Sql_Rates As New MySqlCommand("select AccWS_Id,Refresh_Action from options", conn)

        Dim Ds_Rates As New DataSet
        Dim DA As MySqlDataAdapter = New MySqlDataAdapter()

        DA.SelectCommand = Sql_Rates
        DA.Fill(Ds_Rates, "options")
        Dim myrow As DataRow
        ' If options holds several rows, the values of the last row are kept; with none, both
        ' fields stay 0.
        For Each myrow In Ds_Rates.Tables(0).Rows
            AccWS_Id = myrow("AccWS_Id")
            RefreshAction = myrow("Refresh_Action")
        Next
        If Ds_Rates.Tables(0).Rows.Count = 0 Then
            MsgBox("Not properly setup", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Re-queries on every drop-down so the list shows rows added since the form loaded.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub


    ''' <summary>
    ''' Runs for the button and also from SlcMultiCombo_Item_AfterSelectEvent; the sender decides
    ''' which account ids reach tmp_coaids.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        Dim Sql_Rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Sql_Rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Sql_Rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ifnull maps a null right to 0, and when no row matches, CInt(Nothing) is also 0, so both
        ' cases are refused.
        Dim rights As Integer = CInt(Sql_Rights.ExecuteScalar)
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' With nothing chosen, index 2 is used; the index itself, not the item text, becomes the
        ' Posted parameter.
        If cmb_Posted.SelectedIndex = -1 Then
            cmb_Posted.SelectedIndex = 2
        End If

        ' All report parameters are collected here and handed to the viewer's ParameterFieldInfo
        ' before the report source is set.
        Dim crParameterFields As New CrystalDecisions.Shared.ParameterFields

        ' Posted
        Dim crParameterField As New CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterField.ParameterFieldName = "Posted"
        crParameterDiscreteValue.Value = MyConvertToDecimal(cmb_Posted.SelectedIndex)
        crParameterField.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFields.Add(crParameterField)

        ' From
        Dim crParameterField1 As New CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterField1.ParameterFieldName = "dt_from"
        crParameterDiscreteValue1.Value = MySqlDateTime(Dt_From.Value)
        crParameterField1.CurrentValues.Add(crParameterDiscreteValue1)
        crParameterFields.Add(crParameterField1)

        ' To
        Dim crParameterField2 As New CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue2 As New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterField2.ParameterFieldName = "dt_to"
        crParameterDiscreteValue2.Value = MySqlDateTime(Dt_To.Value)
        crParameterField2.CurrentValues.Add(crParameterDiscreteValue2)
        crParameterFields.Add(crParameterField2)


        ' Insert the coa_ids in tmp_coaids table
        Dim Sql_Del As New MySqlCommand("delete from tmp_coaids", conn)
        ' Clears every row of tmp_coaids, not only rows under an earlier key, before the new ids
        ' are written.
        Sql_Del.ExecuteNonQuery()

        ' Rnd gives a Single in [0, 1); it is written into the SQL text with the invariant culture
        ' so the decimal separator is always a dot, e.g. 0.7055475 rather than 0,7055475.
        Dim key As Single = Rnd()
        ' The button inserts every checked node; the search combo inserts only its selected id.
        ' Any other sender inserts nothing.
        If sender.name = "Cmd_ShowResults" Then
            OuterInsertRecursive(Tvw_COA, key)
        ElseIf sender.name = "SlcMultiCombo_Item" Then
            ' The key is part of the SQL text while the account id goes in as a parameter.
            Dim Sql_ins As New MySqlCommand("insert into tmp_coaids (`key`,coa_id) values (" & key.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",@coa_id)", conn)
            Sql_ins.Parameters.AddWithValue("@coa_id", SlcMultiCombo_Item.MyId)
            Sql_ins.ExecuteNonQuery()
        End If

        ' Key
        Dim crParameterField3 As New CrystalDecisions.Shared.ParameterField
        Dim crParameterDiscreteValue3 As New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterField3.ParameterFieldName = "coaid_key"
        crParameterDiscreteValue3.Value = key
        crParameterField3.CurrentValues.Add(crParameterDiscreteValue3)
        crParameterFields.Add(crParameterField3)


        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = crParameterFields

        Dim Report As Object = Nothing
        ' Only AccWS_Id 1 is mapped to a report class here.
        Select Case AccWS_Id
            Case 1
                Report = New Dsr_WorkSheetAcc
        End Select

        ' The report header shows the names as the combos currently display them, not as looked up
        ' by id.
        CType(Report.ReportDefinition.ReportObjects.Item("Txt_FiscalYear"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Cmb_FiscalYear.Text
        CType(Report.ReportDefinition.ReportObjects.Item("Txt_Companies"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Cmb_Companies.Text

        Frm_PrintPreview.rpt_Viewer.ReportSource = Report
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()

    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree for the selected company and year; it does nothing until both combos
    ''' hold numeric values, for example while their lists are still binding.
    ''' </summary>
    Sub fill_treeview()
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting
        Tvw_COA.Nodes.Clear()


        ' head_coaid<>0 leaves out root accounts, which Fill_Node_Level_1 queries per type
        ' instead.
        sql_Coa = New MySqlCommand("SELECT coa.coa_id, coa.coa_name, coa.ispostable ,coa_1.coa_name, coa_type.coatype_name, coa.open_date, coa.open_amount,coa.head_coaid FROM (coa INNER JOIN coa_type ON (coa.coatype_Id = coa_type.coatype_id)) LEFT OUTER JOIN coa coa_1 ON (coa.head_coaid = coa_1.coa_id) where coa.head_coaid<>0 and coa.companies_id=@companies_id and coa.fiscalyear_id=@fiscalyear_id order by coa.coa_name ", conn)
        sql_Coa.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        sql_Coa.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)

        Ds_Coa = New DataSet
        Da_Coa = New MySqlDataAdapter()

        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, "coa")

        ' Load Header Levels
        Dim sql_coa_type As New MySqlCommand("SELECT * from coa_type order by coatype_id", conn)

        Dim Ds_coa_type As New DataSet
        Dim DA_coa_type As MySqlDataAdapter = New MySqlDataAdapter()

        DA_coa_type.SelectCommand = sql_coa_type
        DA_coa_type.Fill(Ds_coa_type, "coa_type")

        For i = 0 To Ds_coa_type.Tables(0).Rows.Count - 1
            ' Cmd_Refresh_Click sets the caption to "Refresh" when a second click arrives during
            ' DoEvents, so this reads as a stop request.
            If Cmd_Refresh.Text = "Refresh" Then
                Exit For
            End If

            Dim node_1 As New TreeNode

            ' Type nodes are named "T" + coatype_id; Fill_Node_Level_1 strips the one-letter
            ' prefix with Mid(Name, 2), so "T3" gives "3".
            node_1 = Tvw_COA.Nodes.Add("T" & Ds_coa_type.Tables(0).Rows(i).Item("coatype_id"), Ds_coa_type.Tables(0).Rows(i).Item("coatype_name"))
            Application.DoEvents()

            Call Fill_Node_Level_1(node_1)
        Next

        Tvw_COA.CollapseAll()

    End Sub

    ''' <summary>
    ''' Adds the root accounts (head_coaid=0) of one account type under its type node, naming each
    ''' "C" + coa_id. When RefreshAction is 2 it fills each root's subtree at once.
    ''' </summary>
    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)
        Me.Cursor = Cursors.AppStarting

        Dim Sql As New MySqlCommand("SELECT coa.coa_id, coa.coa_name, coa.ispostable ,coa_1.coa_name, coa_type.coatype_name, coa.open_date, coa.open_amount,coa.coatype_id FROM ( coa coa INNER JOIN  coa_type coa_type ON (coa.coatype_id = coa_type.coatype_id)) LEFT OUTER JOIN  coa coa_1 ON (coa.head_coaid = coa_1.coa_id) where coa.companies_id=@companies_id and coa.fiscalyear_Id=@fiscalyear_id and coa.head_coaid=0 and coa.coatype_id=@coatype_id order by coa.coatype_id,coa.head_coaid,coa.coa_name ", conn)
        Sql.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        Sql.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Sql.Parameters.AddWithValue("@coatype_id", Mid(Node_1.Name, 2))

        Dim Ds As New DataSet
        Dim Da As MySqlDataAdapter = New MySqlDataAdapter()

        Da.SelectCommand = Sql
        Da.Fill(Ds, "coa")

        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim node_n As New TreeNode
            node_n = Node_1.Nodes.Add("C" & Ds.Tables(0).Rows(i).Item("coa_id"), Ds.Tables(0).Rows(i).Item("coa_name"))
            Application.DoEvents()

            ' The stop check follows the Add, so the node just added stays but gets no children.
            If Cmd_Refresh.Text = "Refresh" Then Me.Cursor = Cursors.Arrow : Exit For

            If RefreshAction = 2 Then Call Fill_Node_Level_n(node_n)
        Next
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Adds the children of an account node from Ds_Coa and recurses into each non-postable child;
    ''' postable rows are added as leaves.
    ''' </summary>
    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)

        If IsNothing(Node_n) Then
            MsgBox("null")
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting

        ' Mid strips the "C" prefix, e.g. node "C45" filters on head_coaid=45.
        Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_n.Name, 2)
        If Ds_Coa.Tables(0).DefaultView.Count > 0 Then
            ' The loop bound is taken once at loop start, so the view must show the same rows
            ' again after each recursive call.
            For i As Integer = 0 To Ds_Coa.Tables(0).DefaultView.Count - 1
                Dim node_nn As New TreeNode
                node_nn = Node_n.Nodes.Add("C" & Ds_Coa.Tables(0).DefaultView.Item(i).Item("coa_id"), Ds_Coa.Tables(0).DefaultView.Item(i).Item("coa_name"))
                Application.DoEvents()

                If Cmd_Refresh.Text = "Refresh" Then Me.Cursor = Cursors.Arrow : Exit For

                If Ds_Coa.Tables(0).DefaultView.Item(i).Item("ispostable") = False Then
                    Call Fill_Node_Level_n(node_nn)
                    ' The recursive call re-filters the shared DefaultView for its own children;
                    ' restoring the parent filter here makes Item(i + 1) the parent's next child
                    ' again. Example: under C10 the view shows A and B; recursing into A filters
                    ' on A, and this line resets it to 10 so B follows.
                    Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_n.Name, 2)
                End If

            Next
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Checking or unchecking a node gives all of its descendants the same state.
    ''' </summary>
    Private Sub Tvw_COA_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterCheck
        OuterSelectRecursive(e.Node.Nodes, e.Node.Checked)
    End Sub

    Private Sub OuterSelectRecursive(ByVal sNode As TreeNodeCollection, ByVal Status As Boolean)
        For Each subNode As TreeNode In sNode
            InnerSelectRecursive(subNode, Status)
        Next
    End Sub

    Private Sub InnerSelectRecursive(ByVal n As TreeNode, ByVal status As Boolean)
        n.Checked = status
        For Each tn As TreeNode In n.Nodes
            InnerSelectRecursive(tn, status)
        Next
    End Sub
    ''' <summary>
    ''' Walks every top-level node so each checked node at any depth is inserted under the same key.
    ''' </summary>
    Private Sub OuterInsertRecursive(ByVal sNode As TreeView, ByVal RndKEY As Decimal)
        For Each subNode As TreeNode In sNode.Nodes
            InnerInsertRecursive(subNode, RndKEY)
        Next
    End Sub

    ''' <summary>
    ''' A checked parent and its checked children are each inserted, since checking is tested per
    ''' node.
    ''' </summary>
    Private Sub InnerInsertRecursive(ByVal n As TreeNode, ByVal rndKey As Decimal)
        If n.Checked Then
            Dim Sql_ins As New MySqlCommand("insert into tmp_coaids (`key`,coa_id) values (" & rndKey.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",@coa_id)", conn)
            ' The id is the node name without its one-letter prefix.
            Sql_ins.Parameters.AddWithValue("@coa_id", Mid(n.Name, 2))
            Sql_ins.ExecuteNonQuery()
        End If
        For Each tn As TreeNode In n.Nodes
            InnerInsertRecursive(tn, rndKey)
        Next
    End Sub

    ''' <summary>
    ''' Changing company rebuilds the tree; if a fill is running, the caption reads "Stop" and the
    ''' call ends that fill instead.
    ''' </summary>
    Private Sub Cmb_Companies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged
        Call Cmd_Refresh_Click(sender, e)
    End Sub

    Private Sub Cmb_FiscalYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged
        Call Cmd_Refresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs after Load. It checks the 'Open' right for the module id in Me.Tag and disposes the
    ''' form on refusal, so nothing below runs.
    ''' </summary>
    Private Sub rpt_LedgerAcc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim Sql_Rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Sql_Rights.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Sql_Rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim rights As Integer = CInt(Sql_Rights.ExecuteScalar)
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If


        Lbl_FormCaption.Text = Me.Text


        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If



        ' When bound to 1, the combo is disabled so the fiscal year cannot be switched on this
        ' form.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        End If

        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
        Else
            ' Without cascading, the form fills the MDI client area less 7 pixels on each
            ' dimension.
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub
    ''' <summary>
    ''' Lists postable accounts of the selected company and year whose name contains the typed text,
    ''' e.g. "cash" becomes the pattern "%cash%" once quotes are removed.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        Dim Da1 As MySqlDataAdapter
        Dim Dt1 As DataTable
        Dim Sql1 As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE fiscalyear_id=@fiscalyear_id and companies_id=@companies_id and ispostable=1 and coa_name like @coa_name", conn)
        Sql1.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Sql1.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        Sql1.Parameters.AddWithValue("@coa_name", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        Dt1 = New DataTable
        Da1 = New MySqlDataAdapter()
        Da1.SelectCommand = Sql1
        Da1.Fill(Dt1)
        SlcMultiCombo_Item.Table = Dt1
        SlcMultiCombo_Item.DisplayMember = "id"
        SlcMultiCombo_Item.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Highlights matching tree nodes; when none match, the report runs at once for the selected
    ''' account through the single-id branch of Cmd_ShowResults_Click.
    ''' </summary>
    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        Account_Found = False
        Tvw_COA.CollapseAll()
        CallRecursive(Tvw_COA, SlcMultiCombo_Item.MyText)
        If Not Account_Found Then Call Cmd_ShowResults_Click(SlcMultiCombo_Item, Nothing)
    End Sub

    Private Sub CallRecursive(ByVal aTreeView As TreeView, ByVal txt As String)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n, txt)
        Next
    End Sub

    ''' <summary>
    ''' Compares case-insensitively and visits every node. Non-matches are reset to white, and each
    ''' match replaces SelectedNode, so the last match in tree order stays selected.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal txt As String)
        If UCase(n.Text).Contains(UCase(txt)) Then
            Tvw_COA.SelectedNode = n
            n.BackColor = Color.Aquamarine
            Account_Found = True
        Else
            n.BackColor = Color.White
        End If
        Dim aNode As TreeNode
        For Each aNode In n.Nodes
            PrintRecursive(aNode, txt)
        Next
    End Sub
    ''' <summary>
    ''' The caption is the only state: a first click sets "Stop" and fills, a click during the fill
    ''' sets "Refresh", which the fill loops read as a stop. Either way it reads "Refresh"
    ''' afterwards.
    ''' </summary>
    Private Sub Cmd_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click
        If Cmd_Refresh.Text = "Stop" Then
            Cmd_Refresh.Text = "Refresh"
        Else
            Cmd_Refresh.Text = "Stop"
        End If
        If Cmd_Refresh.Text = "Stop" Then
            fill_treeview()
            Cmd_Refresh.Text = "Refresh"
        End If
    End Sub
    ''' <summary>
    ''' Loads one account's children on demand; with RefreshAction 2 they were already loaded during
    ''' the tree fill.
    ''' </summary>
    Private Sub Tvw_COA_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tvw_COA.NodeMouseDoubleClick
        If RefreshAction = 2 Then Exit Sub

        ' Type nodes are skipped because their children come from Fill_Node_Level_1, and their "T"
        ' names would be read as account ids.
        If Tvw_COA.SelectedNode.Parent Is Nothing Then Exit Sub
        ' A fill runs while the button reads "Stop" (as Cmd_Refresh_Click runs it), over the node's
        ' children cleared, so a second double-click does not add them twice.
        Cmd_Refresh.Text = "Stop"
        Tvw_COA.SelectedNode.Nodes.Clear()
        Call Fill_Node_Level_n(Tvw_COA.SelectedNode)
        Cmd_Refresh.Text = "Refresh"
    End Sub

    ''' <summary>
    ''' Shows or hides the side menu by setting mdiMain's left padding (230 or 0) and Panel1's
    ''' visibility, then updates the button caption on every open form.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim Padding As New Padding
            Padding.Left = 230
            mdiMain.Padding = Padding
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim Padding As New Padding
            Padding.Left = 0
            mdiMain.Padding = Padding
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks only each form's top-level Controls, not nested ones, and stops at the first match
    ''' per form; mdiMain is skipped by a case-insensitive name test. Each renamed form is also
    ''' re-laid out.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each frm As Form In My.Application.OpenForms
            If UCase(frm.Name) <> "MDIMAIN" Then
                For Each ctl As Control In frm.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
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
        ' When exactly two forms are open, the menu padding and Panel1 are restored before this
        ' form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim Padding As New Padding
            Padding.Left = 230
            mdiMain.Padding = Padding
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        ShowPeriodsList(Label9)
    End Sub

    ''' <summary>
    ''' Builds a list of preset periods over the clicked label, in the same parent and at the same
    ''' location. Item order must match the index branches in ShowPeriodsList_LostFocus: today, this
    ''' month, this calendar year, then the fiscal year when Global_FiscalYearId is numeric.
    ''' </summary>
    Public Sub ShowPeriodsList(ByVal sender As Object)
        Dim Lst_periods As New ListBox
        Lst_periods.Items.Clear()
        Lst_periods.Items.Add(DateTime.Parse(Today.ToString).ToString("MMM dd, yyyy"))
        Lst_periods.Items.Add(DateTime.Parse(Today.ToString).ToString("MMMM , yyyy"))
        Lst_periods.Items.Add(DateTime.Parse(CDate("01/01/" & Year(Today))).ToString("MMM dd, yyyy") & " - " & DateTime.Parse(CDate("12/31/" & Year(Today))).ToString("MMM dd, yyyy"))
        If IsNumeric(Global_FiscalYearId) Then
            Dim Sql_From As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            Sql_From.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
            Dim Sql_To As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            Sql_To.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
            Lst_periods.Items.Add(DateTime.Parse(Sql_From.ExecuteScalar).ToString("MMM dd, yyyy") & " - " & DateTime.Parse(Sql_To.ExecuteScalar).ToString("MMM dd, yyyy"))
        End If


        ' Sender is late-bound, so any control with Parent and Location can host the list.
        Lst_periods.Parent = sender.parent
        Lst_periods.Location = sender.location
        Lst_periods.Name = "Lst_periods"
        Lst_periods.Visible = True
        Lst_periods.BringToFront()

        AddHandler Lst_periods.SelectedIndexChanged, AddressOf ShowPeriodsList_SelectedIndexChanged
        AddHandler Lst_periods.LostFocus, AddressOf ShowPeriodsList_LostFocus
    End Sub

    ''' <summary>
    ''' Removes the list once an item is chosen; the date range itself is set in
    ''' ShowPeriodsList_LostFocus from the list's SelectedIndex.
    ''' </summary>
    Public Sub ShowPeriodsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        For Each ctrl As Control In sender.parent.Controls
            If InStr(ctrl.Name, "Lst_periods") > 0 Then
                ctrl.Dispose()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the list index to a range: 0 today, 1 this month, 2 January 1 00:00 to December 31
    ''' 23:59:59, 3 the fiscal year's stored dates. With no selection (-1), no branch runs and the
    ''' dates stay unchanged.
    ''' </summary>
    Public Sub ShowPeriodsList_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        Dim indx As Object = sender.selectedindex
        If indx = 0 Then
            Dt_From.Value = Today
            Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        ElseIf indx = 1 Then
            Dt_From.Value = GetFirstDayOfMonth(Today)
            Dt_To.Value = GetLastDayOfMonth(Today)
        ElseIf indx = 2 Then
            Dt_From.Value = New Date(Date.Now.Year, 1, 1)
            Dt_To.Value = New Date(Date.Now.Year, 12, 31, 23, 59, 59)
        ElseIf indx = 3 Then
            If IsNumeric(Global_FiscalYearId) Then
                Dim Sql_From As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
                Sql_From.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
                Dim Sql_To As New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
                Sql_To.Parameters.AddWithValue("@fiscalyear_id", Global_FiscalYearId)
                ' The fiscal dates are formatted as text and then converted back to a date, so any
                ' time of day is dropped.
                Dt_From.Value = DateTime.Parse(Sql_From.ExecuteScalar).ToString("MMM dd, yyyy")
                Dt_To.Value = DateTime.Parse(Sql_To.ExecuteScalar).ToString("MMM dd, yyyy")
            End If
        End If

    End Sub

End Class
