' Reads the chart-of-accounts screen's settings row for the chosen company and year, applies it to
' panels and opening-grid columns, and rebuilds the account tree through the Refresh button, whose
' caption doubles as the stop signal for the fill loops. Group nodes ("T" plus a type id) get
' their top accounts from a query, and each account's sub-accounts come recursively from rows
' already in Ds_Coa. Setup_VoucherType must run before a fill, because the setting fields it sets
' decide sort order and dragging, while audituser_enabled picks the name and head columns
' throughout. Dropping an account writes its new head and group to coa.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_COA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads this screen's row of vouchertype_coa (voucher type in Tag, chosen company and year)
    ''' into the setting fields that the tree, the detail panel and Frm_CoaAddEdit read, fills the
    ''' Setup tab for users with the Setup right, and then loads the tree.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Calls that arrive before the form's window exists, such as combo events raised while it
        ' is being built, return here without touching the database.
        If Me.Created = False Then
            Exit Sub
        End If
        ' Both ids are pasted into the settings query below, so either combo without a numeric
        ' selection stops the whole setup.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Companies.SelectedValue) = False Then
            Exit Sub
        End If

        ' Returns the user's right_id for the Setup access type of this voucher type (Me.Tag). No
        ' matching row makes ExecuteScalar return Nothing, and a null right becomes 0. CInt turns
        ' both into 0, which reads as no right.
        Dim cmd3 As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd3.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' Only the first row feeds the Setup grid. The field loop further down reads every row, so
        ' if several rows matched, the last one's values would stand.
        Dim Ds_VchSetup As DataSet = MyDataSet("select * from vouchertype_coa where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_coa")
        ' Without the Setup right the tab is taken off, and nothing in this method puts it back
        ' when the company or year changes later.
        If CInt(cmd3.ExecuteScalar) = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' Dropping the columns also drops the rows, so a rerun after a company or year change
            ' rebuilds the grid instead of appending to it.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per column of vouchertype_coa, with the column's name in
            ' Field. The grid therefore lists every setting name even when this company and year
            ' have no settings row; the values then stay blank.
            Dim ds As DataSet = MyDataSet("DESCRIBE vouchertype_coa", "vouchertype_coa")
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim value As String = ""
                If Ds_VchSetup.Tables(0).Rows.Count > 0 Then
                    value = Ds_VchSetup.Tables(0).Rows(0).Item(ds.Tables(0).Rows(i)("Field")).ToString
                End If
                Grd_Setup.Rows.Add(ds.Tables(0).Rows(i)("Field"), value)
            Next i
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.RowHeadersVisible = False
        End If

        ' With no settings row the fields keep whatever values they held before, for example those
        ' of the previously chosen company or year.
        For i As Integer = 0 To Ds_VchSetup.Tables(0).Rows.Count - 1
            Dim row As DataRow = Ds_VchSetup.Tables(0).Rows(i)
            LinkTo_Visible = row("LinkTo_Visible")
            LinkTo_CoaVoucherTypeId = row("LinkTo_CoaVoucherTypeId")
            CurrencyVoucherType_Id = row("CurrencyVoucherType_Id")
            Currency_Visible = row("Currency_Visible")
            rep_visible = row("rep_visible")
            RepVoucherType_Id = row("RepVoucherType_Id")
            FinancialEntries = row("FinancialEntries")
            compare_Visible = row("Compare_Visible")
            vouchertypeCompare_id = row("vouchertypeCompare_id")
            CompanyCompare_Id = row("CompanyCompare_Id")
            FiscalYearCompare_Id = row("FiscalYearCompare_Id")
            tag_visible = row("tag_visible")
            tag_VoucherTypeId = row("tag_VoucherTypeId")
            tag_defaultId = row("tag_defaultId")
            SortingType_Id = row("SortingType_Id")
            DragDrop_Allow = row("DragDrop_Allow")
            Urdu_Visible = row("Urdu_Visible")
            ref_visible = row("ref_visible")
            row = Nothing
        Next

        ' Each setting is a flag where 1 means on and any other value off. The tree's AllowDrop
        ' decides whether it accepts drops at all, so with DragDrop_Allow not 1 the drop handlers
        ' below never move a node.
        Tvw_COA.AllowDrop = IIf(DragDrop_Allow = 1, True, False)
        ' audituser_enabled chooses between the normal and the audit name panel: 0 shows only the
        ' normal one, 1 only the audit one, and any other value hides both.
        Tlp_CoaName.Visible = IIf(audituser_enabled = 0, True, False)
        Tlp_CoaName_audit.Visible = IIf(audituser_enabled = 1, True, False)
        Tlp_CoaName_Urdu.Visible = IIf(Urdu_Visible = 1, True, False)
        Tlp_Ref.Visible = IIf(ref_visible = 1, True, False)
        Tlp_CompareWithAccount.Visible = IIf(compare_Visible = 1, True, False)
        Grd_CoaOpening.Columns("rep_name").Visible = IIf(rep_visible = 1, True, False)
        Grd_CoaOpening.Columns("currency_name").Visible = IIf(Currency_Visible = 1, True, False)
        Grd_CoaOpening.Columns("tag_name").Visible = IIf(tag_visible = 1, True, False)

        ' The reload goes through the Refresh handler rather than straight to the fill, so the
        ' caption turns to "Stop" and this fill can be interrupted like one the user started.
        Call Cmd_Refresh_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Company and fiscal year share this handler, because either one selects a different settings
    ''' row and chart.
    ''' </summary>
    Private Sub Cmb_Companies_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Companies.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        If loading Then Exit Sub
        Setup_VoucherType()
    End Sub

    Private Sub Cmd_Refresh_Click(sender As Object, e As EventArgs) Handles Cmd_Refresh.Click
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' The caption doubles as a stop flag: a click while loading sets "&Refresh", which the fill
        ' loops see after their next DoEvents.
        If Cmd_Refresh.Text = "Stop" Then
            Cmd_Refresh.Text = "&Refresh"
        Else
            Cmd_Refresh.Text = "Stop"
        End If
        ' Example: a click while idle turns "&Refresh" into "Stop" and starts the fill. A second
        ' click arrives inside one of the fill's DoEvents calls, turns the caption back to
        ' "&Refresh" and returns without filling. The running loop then exits at its next check.
        If Cmd_Refresh.Text = "Stop" Then
            fill_treeview()
            ' Reached when the fill ends or is stopped; restoring the caption either way leaves
            ' the button ready for the next load.
            Cmd_Refresh.Text = "&Refresh"
        End If
    End Sub

    ''' <summary>
    ''' Adds under a group node ("T" + coatype_id) its top accounts (no head) from the database, and
    ''' below each of them its sub-accounts from the Ds_Coa rows that fill_treeview loaded.
    ''' </summary>
    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)
        ' AppStarting marks the screen as busy yet still responding, since the loop below keeps
        ' pumping events.
        Me.Cursor = Cursors.AppStarting
        ' Top accounts are those whose head (the normal or audit head column, per
        ' audituser_enabled) is 0, within this node's account type, company, year and voucher
        ' type. SortingType_Id 1 orders them by name; any other value orders them by seq_id.
        Dim cmd_Coa As New MySqlCommand("SELECT coa.coa_id, coa.coa_name, coa.coa_name_audit, coa.ispostable " &
                                        "FROM coa INNER JOIN vouchertype ON coa.Vouchertype_Id = vouchertype.vouchertype_id " &
                                        "where " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & "=0 and coa.coatype_id=@coatype_id " &
                                        "and coa.companies_id=@companies_id and coa.fiscalyear_id=@fiscalyear_id and vouchertype.vouchertype_name=@vouchertype_name" &
                                        IIf(SortingType_Id = 1, " order by coa.coa_name ", " order by coa.seq_id "), conn)
        ' The node name carries the type id after its first letter, so a group named "T3" queries
        ' coatype_id 3.
        cmd_Coa.Parameters.AddWithValue("@coatype_id", Mid(Node_1.Name, 2))
        cmd_Coa.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        cmd_Coa.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        ' Text is this form's caption, matched against vouchertype_name, so the caption must equal
        ' the voucher type's name for any account to load.
        cmd_Coa.Parameters.AddWithValue("@vouchertype_name", Text)
        Dim Ds_1 As New DataSet
        Dim Da_1 As New MySqlDataAdapter
        Da_1.SelectCommand = cmd_Coa
        Da_1.Fill(Ds_1, "coa")

        For A As Integer = 0 To Ds_1.Tables(0).Rows.Count - 1
            Dim tNode_Child As TreeNode
            ' Accounts are named "C" plus coa_id, which the drag handlers and
            ' MakeNecessaryDBchanges read back with Mid(…, 2). The label is the normal or the
            ' audit name.
            tNode_Child = Node_1.Nodes.Add("C" & Ds_1.Tables(0).Rows(A)("coa_id"), IIf(audituser_enabled = 0, Ds_1.Tables(0).Rows(A)("coa_name"), Ds_1.Tables(0).Rows(A)("coa_name_audit")))
            ' DoEvents keeps the window painting and lets a click on Stop run. When the loop stops
            ' here, the node just added stays in the tree without sub-accounts.
            Application.DoEvents()
            If Cmd_Refresh.Text = "&Refresh" Then Me.Cursor = Cursors.Arrow : Exit For
            ' Sub-accounts are read from Ds_Coa in memory, so a whole branch costs no further
            ' queries.
            Fill_Node_Level_n(tNode_Child)
        Next
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)
        ' Example: for node "C57" with audituser_enabled 0 the filter is head_coaid=57, sorted by
        ' coa_name when SortingType_Id is 1 and by seq_id otherwise.
        Dim HeadField As String = IIf(audituser_enabled = 0, "head_coaid", "head_coaid_audit")
        ' Select gives a fresh array per call, so the recursion below does not disturb this level.
        Dim Rows() As DataRow = Ds_Coa.Tables(0).Select(HeadField & "=" & Mid(Node_n.Name, 2), IIf(SortingType_Id = 1, "coa_name", "seq_id"))
        For Each R As DataRow In Rows
            Dim tNode_Child As TreeNode = Node_n.Nodes.Add("C" & R("coa_id"), IIf(audituser_enabled = 0, R("coa_name"), R("coa_name_audit")))
            Application.DoEvents()
            ' After a stop, each enclosing level adds at most one more node and then sees the same
            ' caption after its own DoEvents, so the whole recursion unwinds.
            If Cmd_Refresh.Text = "&Refresh" Then Exit For
            ' Only accounts that are not postable can be heads of other accounts.
            If R("ispostable") = 0 Then Fill_Node_Level_n(tNode_Child)
        Next
    End Sub

    Private Sub Tvw_COA_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles Tvw_COA.NodeMouseDoubleClick
        EditRecord()
    End Sub

    Private Sub Tvw_COA_KeyUp(sender As Object, e As KeyEventArgs) Handles Tvw_COA.KeyUp
        ' Keyboard access to the delete and edit actions; a double-click on a node also edits.
        Select Case e.KeyCode
            Case Keys.Delete
                DeleteRecord()
            Case Keys.F2
                EditRecord()
        End Select
    End Sub

#Region "Drag an account to another head"
    Sub Tvw_COA_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles Tvw_COA.ItemDrag
        ' Group nodes stay where they are; only accounts move.
        If Mid(CType(e.Item, TreeNode).Name, 1, 1) = "T" Then Exit Sub
        ' The TreeNode object itself is the drag data, and the other handlers fetch it by its full
        ' type name.
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Sub Tvw_COA_DragEnter(sender As Object, e As DragEventArgs) Handles Tvw_COA.DragEnter
        ' Only drags carrying a tree node get the Move effect; anything else dragged in is
        ' refused.
        If (e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True)) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Sub Tvw_COA_DragOver(sender As Object, e As DragEventArgs) Handles Tvw_COA.DragOver
        If Not e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then Return
        Dim tv As TreeView = CType(sender, TreeView)
        ' Drag coordinates are in screen pixels, and converting them finds the node under the
        ' cursor. Selecting that node is what lets DragDrop use SelectedNode as the target.
        Dim node As TreeNode = tv.GetNodeAt(tv.PointToClient(New Point(e.X, e.Y)))
        If (Not tv.SelectedNode Is node) Then
            tv.SelectedNode = node
            ' A node may not go under itself or one of its own sub-accounts.
            Dim addedNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            ' Walks up from the hovered node to the root. Example: dragging C10 over C12, whose
            ' parent is C10, meets C10 on the way and sets no effect.
            While Not node Is Nothing
                If node Is addedNode Then
                    e.Effect = DragDropEffects.None
                    Return
                End If
                node = node.Parent
            End While
        End If
        e.Effect = DragDropEffects.Move
    End Sub

    Sub Tvw_COA_DragDrop(sender As Object, e As DragEventArgs) Handles Tvw_COA.DragDrop
        If Not e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then Return
        Dim tv As TreeView = CType(sender, TreeView)
        Dim addedNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        ' The target is the node DragOver last selected. With nothing under the cursor it is
        ' Nothing, and the drop is ignored.
        Dim targetNode As TreeNode = tv.SelectedNode
        ' Accounts go under a group or under an account that is not postable.
        If targetNode Is Nothing Then Return
        ' An account target must have ispostable 0 in the database; dropping onto a postable
        ' account leaves everything unchanged. Group nodes, whose names start with T, are accepted
        ' without a check.
        If Mid(targetNode.Name, 1, 1) = "C" Then
            Dim cmd As New MySqlCommand("select ispostable from coa where coa_id=@coa_id", conn)
            cmd.Parameters.AddWithValue("@coa_id", Mid(targetNode.Name, 2))
            If CInt(cmd.ExecuteScalar) <> 0 Then Return
        End If
        ' A TreeNode can sit in only one Nodes collection, so it is detached from its old head
        ' before being added under the target. Its sub-accounts move with it.
        addedNode.Remove()
        targetNode.Nodes.Add(addedNode)
        ' The tree is changed first and the database second; if the update throws, the tree shows
        ' the new place until the next refresh.
        MakeNecessaryDBchanges(targetNode, addedNode)
        addedNode.EnsureVisible()
        tv.SelectedNode = addedNode
    End Sub

    ''' <summary>
    ''' The dropped account takes the target as its head (none under a group node) and the
    ''' target's group, which its sub-accounts follow as in Frm_CoaAddEdit.
    ''' </summary>
    Private Sub MakeNecessaryDBchanges(targetnode As TreeNode, dropnode As TreeNode)
        ' Example: target "T5" gives head 0, making the account a top account of that group;
        ' target "C42" gives head 42.
        Dim HeadId As Long = IIf(Mid(targetnode.Name, 1, 1) = "T", 0, CLng(Mid(targetnode.Name, 2)))
        ' Climbing to the root finds the branch's group node, whose name after the first letter
        ' becomes the coatype_id of everything moved.
        Dim GroupNode As TreeNode = targetnode
        While Not GroupNode.Parent Is Nothing
            GroupNode = GroupNode.Parent
        End While
        Dim cmd As New MySqlCommand("update coa set " & IIf(audituser_enabled = 0, "head_coaid", "head_coaid_audit") & "=@head_coaid where coa_id=@coa_id", conn)
        cmd.Parameters.AddWithValue("@head_coaid", HeadId)
        cmd.Parameters.AddWithValue("@coa_id", Mid(dropnode.Name, 2))
        cmd.ExecuteNonQuery()
        ' Collects the dropped account and every sub-account loaded beneath it. For example, C10
        ' with children C11 and C12 gives "10,11,12", which FIND_IN_SET matches against coa_id so
        ' one statement updates the whole branch. Sub-accounts that a stopped fill never added to
        ' the tree are not in the list.
        Dim Ids As New List(Of String)
        CollectAccountIds(dropnode, Ids)
        Dim cmd2 As New MySqlCommand("update coa set coatype_id=@coatype_id where FIND_IN_SET(coa_id, @ids)", conn)
        cmd2.Parameters.AddWithValue("@coatype_id", Mid(GroupNode.Name, 2))
        cmd2.Parameters.AddWithValue("@ids", String.Join(",", Ids))
        cmd2.ExecuteNonQuery()
        Log(Me.Tag, "DRAG DROP", dropnode.Text & " -> " & targetnode.Text)
    End Sub

    Private Sub CollectAccountIds(n As TreeNode, Ids As List(Of String))
        ' Depth-first, parent before children; Mid drops the "C" from each node name.
        Ids.Add(Mid(n.Name, 2))
        For Each m As TreeNode In n.Nodes
            CollectAccountIds(m, Ids)
        Next
    End Sub
#End Region

#Region "Opening lines"
    Private Sub Tb_AddCoaOpeningD_Click(sender As Object, e As EventArgs) Handles Tb_AddCoaOpeningD.Click
        ' Needs an account on display (Lbl_CoaId filled) and the opening-balance panel visible.
        If Lbl_CoaId.Text = "" Or Panel_OB.Visible = False Then Exit Sub
        ' Add and Edit open the same dialog with this form as SourceForm; the caption is the only
        ' difference between the two handlers.
        Dim Obj As New Frm_CoaOpeningAddEdit
        Obj.Text = "Add New " & Me.Text & " Opening Balance"
        Obj.SourceForm = Me
        Obj.ShowDialog()
        Obj.Dispose()
    End Sub

    Private Sub Tb_EditCoaOpeningD_Click(sender As Object, e As EventArgs) Handles Tb_EditCoaOpeningD.Click
        ' Editing needs a current opening row as well as a shown account.
        If Grd_CoaOpening.CurrentCellAddress.Y < 0 Or Lbl_CoaId.Text = "" Then Exit Sub
        Dim Obj As New Frm_CoaOpeningAddEdit
        Obj.Text = "Edit " & Me.Text & " Opening Balance"
        Obj.SourceForm = Me
        Obj.ShowDialog()
        Obj.Dispose()
    End Sub

    Private Sub Tb_DeleteCoaOpeningD_Click(sender As Object, e As EventArgs) Handles Tb_DeleteCoaOpeningD.Click
        If Grd_CoaOpening.CurrentCellAddress.Y < 0 Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim cmd As New MySqlCommand("delete from coa_d where coaD_Id=@coad_id", conn)
        ' The key is the coaD_Id cell of the grid's current row, the row confirmed above.
        cmd.Parameters.AddWithValue("@coad_id", Grd_CoaOpening.Rows(Grd_CoaOpening.CurrentCellAddress.Y).Cells("coaD_Id").Value)
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE OPENING", Txt_CoaName.Text)
        ' The grid row is removed locally instead of reloading the opening lines.
        Grd_CoaOpening.Rows.Remove(Grd_CoaOpening.CurrentRow)
    End Sub

    Private Sub Grd_CoaOpening_DoubleClick(sender As Object, e As EventArgs) Handles Grd_CoaOpening.DoubleClick
        ' Double-click goes through the Edit handler, so its checks for a current row and an
        ' account apply.
        Tb_EditCoaOpeningD_Click(Grd_CoaOpening, e)
    End Sub
#End Region

#Region "Party history"
    Private Sub Cmd_ShowPartyHistory_Click(sender As Object, e As EventArgs) Handles Cmd_ShowPartyHistory.Click
        If Not IsNumeric(Lbl_CoaId.Text) Then Exit Sub
        Cmd_ShowPartyHistory.Enabled = False
        ' Balance and ledger both run up to Now for this account. The ledger's last argument is 1
        ' when FinancialEntries is 0 and 4 otherwise.
        show_partybalance(Lbl_PartyBalance, Now, 0, CLng(Lbl_CoaId.Text), FinancialEntries)
        Show_PartyLedger(Grd_PartyHistory, Now, 0, CLng(Lbl_CoaId.Text), IIf(FinancialEntries = 0, 1, 4))
        Cmd_ShowPartyHistory.Enabled = True
    End Sub

    Private Sub Grd_PartyHistory_DoubleClick(sender As Object, e As EventArgs) Handles Grd_PartyHistory.DoubleClick
        If Grd_PartyHistory.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The transaction id is stored before Open_Voucher is called with the row's voucher type,
        ' so it is already set when that voucher screen opens.
        DefaultTransactionToOpen_Id = Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("m_id").Value
        Common.Open_Voucher(Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    Private Sub Grd_PartyHistory_KeyUp(sender As Object, e As KeyEventArgs) Handles Grd_PartyHistory.KeyUp
        ' Enter in the history grid opens the row like a double-click.
        If e.KeyCode = Keys.Enter Then Grd_PartyHistory_DoubleClick(sender, e)
    End Sub

    Private Sub Cmd_PrintPartyLedger_Click(sender As Object, e As EventArgs) Handles Cmd_PrintPartyLedger.Click
        ' The ledger is refreshed first, so tmp_accledger holds this account's rows for this user.
        Cmd_ShowPartyHistory_Click(Me, Nothing)
        ' v_dtto is now and v_dtfrom is the fixed early date below, so the report's range covers
        ' every ledger row. That literal's day and month are both 1, so it parses the same under
        ' month-first and day-first culture settings.
        Dim Params As New CrystalDecisions.Shared.ParameterFields
        Dim toDate As New CrystalDecisions.Shared.ParameterField
        Dim ToDateVal As New CrystalDecisions.Shared.ParameterDiscreteValue
        toDate.ParameterFieldName = "v_dtto"
        ToDateVal.Value = MySqlDateTime(Now())
        toDate.CurrentValues.Add(ToDateVal)
        Params.Add(toDate)
        Dim FromDate As New CrystalDecisions.Shared.ParameterField
        Dim FromDateVal As New CrystalDecisions.Shared.ParameterDiscreteValue
        FromDate.ParameterFieldName = "v_dtfrom"
        FromDateVal.Value = MySqlDateTime(CDate("1/1/1901"))
        FromDate.CurrentValues.Add(FromDateVal)
        Params.Add(FromDate)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Params
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_LedgerAccWOchqDate
        ' tmp_accledger holds rows per user, so the selection keeps only the current user's
        ' ledger.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
#End Region

    ''' <summary>
    ''' Prints the chart of the chosen fiscal year and company.
    ''' </summary>
    Private Sub Tb_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Print.Click
        ' Printing needs the Print right on this voucher type. A missing row gives Nothing, which
        ' becomes 0 in the Integer.
        Dim HasXs As Integer
        Dim MyCommand As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " _
                                      & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name" & _
                                       ") ) AND (rights.accesstype_id = " & _
                                       "(select accesstype_id from access_types where accesstype_name='Print'))", conn)
        MyCommand.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        HasXs = MyCommand.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "PRINT", "")

        Dim Formula As Object = Nothing
        ' Example: year 3 and company 1 give "{fiscalyear.fiscalyear_id} = 3 and
        ' {companies.companies_id} = 1 and  True"; the trailing True leaves the filter unchanged.
        Formula = "{fiscalyear.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & "{companies.companies_id} = " & Cmb_Companies.SelectedValue & " and  " & "True"
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = Formula
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_Coa
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Showing puts a 230-pixel left padding on the MDI parent so Panel1 has room, and hiding
        ' sets the padding back to 0. The new caption goes to the button of every open form, and
        ' those forms are laid out again.
        If Not mdiMain.TableLayoutPanel1.Visible Then
            Dim x As New Padding
            x.Left = 230
            mdiMain.Padding = x
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim x As New Padding
            x.Left = 0
            mdiMain.Padding = x
            Call ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        ' Only controls placed directly on each form are searched, not those inside containers.
        ' After the first match on a form, the window is cascaded when AutoCascadeWindow is 1,
        ' otherwise stretched to the parent's display area less 7 pixels, and the search moves on
        ' to the next form.
        For Each Frm As Form In My.Application.OpenForms
            If UCase(Frm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In Frm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            Frm.Left = 0
                            Frm.Top = 0
                            Frm.Width = mdiMain.DisplayRectangle.Width - 7
                            Frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' Two open forms means the main window plus this one, so closing the last child shows
        ' Panel1 again with its padding.
        If My.Application.OpenForms.Count = 2 Then
            Dim x As New Padding
            x.Left = 230
            mdiMain.Padding = x
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
End Class
