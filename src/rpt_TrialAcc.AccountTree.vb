' Loads the chart of accounts for the chosen company and fiscal year into a checkable tree, lets
' the user check, search and collect accounts, and sets up the window when it is shown.
' fill_treeview loads every account that has a head into Ds_Coa and adds one root node per account
' type. Fill_Node_Level_1 then queries that type's top-level accounts, and Fill_Node_Level_n nests
' the remaining accounts by filtering Ds_Coa on the parent's id. Node names are "T" plus a type id
' or "C" plus an account id, and later walkers strip that first character with Mid to get the id.
' The Cmd_Refresh caption works as a shared stop flag, which the loaders read after each DoEvents.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    Public Sub fill_treeview()
        ' Both combos must hold numeric ids, because their values are pasted straight into the SQL
        ' text below.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub

        Cursor = Cursors.AppStarting
        Tvw_COA.Nodes.Clear()
        ' Fetches every active account that has a head (head id <> 0), ordered by name.
        ' Fill_Node_Level_n later filters this result in memory. When audituser_enabled is
        ' nonzero, the audit name and head columns are used, so the head column in the result is
        ' named head_coaid_audit.
        sql_Coa = New MySqlCommand("SELECT coa.coa_id, " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & ", " & _
                                   "coa.ispostable ," & IIf(audituser_enabled = 0, "coa_1.coa_name", "coa_1.coa_name_audit") & _
                                                         ", coa_type.coatype_name, coa.open_date, coa.open_amount," & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & " " & _
                                                         "FROM (coa INNER JOIN coa_type " & _
                                                         "ON (coa.coatype_Id = coa_type.coatype_id)) " & _
                                                         "LEFT OUTER JOIN coa coa_1 " & _
                                                         "ON (" & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & " = coa_1.coa_id) " & _
                                                         " INNER JOIN vouchertype ON coa.Vouchertype_Id = vouchertype.vouchertype_id " & _
                                                         "where " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & "<>0 and coa.active=1 and coa.companies_id=" & Cmb_Companies.SelectedValue & " and " & _
                                                         "coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " " & _
                                                         "order by " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " ", conn)
        Ds_Coa = New DataSet
        Da_Coa = New MySqlDataAdapter
        Da_Coa.SelectCommand = sql_Coa
        ' The account's own name comes before coa_1's name in the select list, so lookups by
        ' "coa_name" read the account itself, not its head.
        Da_Coa.Fill(Ds_Coa, "coa")

        Dim sql_Coa_Type As New MySqlCommand("SELECT * from coa_type order by coatype_id", conn)
        Dim Ds_Coa_Type As New DataSet
        Dim Da_Coa_Type As New MySqlDataAdapter
        Da_Coa_Type.SelectCommand = sql_Coa_Type
        Da_Coa_Type.Fill(Ds_Coa_Type, "coa_type")

        Dim A As Integer

        For A = 0 To Ds_Coa_Type.Tables(0).Rows.Count - 1
            ' The caption becomes "Refresh" when the user clicks Stop during a DoEvents, which
            ' ends the load before the next type node is added.
            If Cmd_Refresh.Text = "Refresh" Then Exit For
            Dim Node As New TreeNode
            ' Example: type id 3 gives the node name "T3". Fill_Node_Level_1 recovers "3" with
            ' Mid(Name, 2).
            Node = Tvw_COA.Nodes.Add("T" & Ds_Coa_Type.Tables(0).Rows(A)("coatype_id"), Ds_Coa_Type.Tables(0).Rows(A)("coatype_name"))
            System.Windows.Forms.Application.DoEvents()
            Fill_Node_Level_1(Node)
        Next
        Cursor = Cursors.Arrow
        ' The tree is built expanded as nodes are added, so it is collapsed only once loading ends
        ' or stops.
        Me.Tvw_COA.CollapseAll()
    End Sub

    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)
        Cursor = Cursors.AppStarting
        ' Queries the database for the top-level accounts (head id = 0) of one type. The type id
        ' is taken from the parent node's name after its "T".
        Dim cmd_Coa As New MySqlCommand("SELECT coa.coa_id, " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & ", coa.ispostable ," _
                                        & IIf(audituser_enabled = 0, "coa_1.coa_name", "coa_1.coa_name_audit") & ", coa_type.coatype_name, coa.open_date, coa.open_amount,coa.coatype_id" _
                                                             & " FROM ( coa coa INNER JOIN  coa_type coa_type" _
                                                             & " ON (coa.coatype_id = coa_type.coatype_id))" _
                                                             & " LEFT OUTER JOIN  coa coa_1" _
                                                             & " ON (" & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & " = coa_1.coa_id) " _
                                                             & " INNER JOIN vouchertype ON coa.Vouchertype_Id = vouchertype.vouchertype_id " _
                                                             & " where coa.active=1 and coa.companies_id=" & Cmb_Companies.SelectedValue & " and coa.fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & " and " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & "=0 and coa.coatype_id=" & Mid(Node_1.Name, 2) _
                                                             & " order by coa.coatype_id," & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & "," & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " ", conn)
        ' This local Ds_Coa shadows the one filled by fill_treeview, so Fill_Node_Level_n still
        ' filters the sub-account set.
        Dim Ds_Coa As New DataSet
        Dim Da_Coa As New MySqlDataAdapter
        Da_Coa.SelectCommand = cmd_Coa
        Da_Coa.Fill(Ds_Coa, "coa")

        Dim A As Integer
        For A = 0 To Ds_Coa.Tables(0).Rows.Count - 1
            Dim tNode_Child As New TreeNode
            If audituser_enabled = 0 Then
                tNode_Child = Node_1.Nodes.Add("C" & Ds_Coa.Tables(0).Rows(A)("coa_id"), Ds_Coa.Tables(0).Rows(A)("coa_name"))
            ElseIf audituser_enabled = 1 Then
                tNode_Child = Node_1.Nodes.Add("C" & Ds_Coa.Tables(0).Rows(A)("coa_id"), Ds_Coa.Tables(0).Rows(A)("coa_name_audit"))
            End If
            System.Windows.Forms.Application.DoEvents()

            ' Exiting here ends only this type's loop. fill_treeview sees the same caption on its
            ' next pass and stops too.
            If Cmd_Refresh.Text = "Refresh" Then Cursor = Cursors.Arrow : Exit For
            Fill_Node_Level_n(tNode_Child)
        Next
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Recursively adds the children of an account node from the in-memory Ds_Coa set, using the
    ''' digits after "C" as the head id.
    ''' </summary>
    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)

        If IsNothing(Node_n) Then MsgBox("null") : Exit Sub
        Cursor = Cursors.AppStarting
        Dim A As Integer
        If audituser_enabled = 0 Then
            ' Example: node "C17" sets the filter "head_coaid=17", which leaves only the accounts
            ' whose head is 17.
            Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_n.Name, 2)
        ElseIf audituser_enabled = 1 Then
            Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid_audit=" & Mid(Node_n.Name, 2)
        End If

        If Ds_Coa.Tables(0).DefaultView.Count > 0 Then
            For A = 0 To Ds_Coa.Tables(0).DefaultView.Count - 1
                Dim tNode_Child As New TreeNode
                If audituser_enabled = 0 Then
                    tNode_Child = Node_n.Nodes.Add("C" & Ds_Coa.Tables(0).DefaultView.Item(A)("coa_id"), Ds_Coa.Tables(0).DefaultView.Item(A)("coa_name"))
                ElseIf audituser_enabled = 1 Then
                    tNode_Child = Node_n.Nodes.Add("C" & Ds_Coa.Tables(0).DefaultView.Item(A)("coa_id"), Ds_Coa.Tables(0).DefaultView.Item(A)("coa_name_audit"))
                End If

                System.Windows.Forms.Application.DoEvents()
                If Cmd_Refresh.Text = "Refresh" Then Cursor = Cursors.Arrow : Exit For
                ' Only non-postable accounts can have children, so only they are descended into.
                If Ds_Coa.Tables(0).DefaultView.Item(A)("ispostable") = False Then
                    ' The recursive call replaces the shared DefaultView filter with its own. The
                    ' filter is put back before the next pass so that index A again points into
                    ' this node's children.
                    Fill_Node_Level_n(tNode_Child)
                    If audituser_enabled = 0 Then
                        Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid=" & Mid(Node_n.Name, 2)
                    ElseIf audituser_enabled = 1 Then
                        Ds_Coa.Tables(0).DefaultView.RowFilter = "head_coaid_audit=" & Mid(Node_n.Name, 2)
                    End If
                End If
            Next
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private SelectCascading As Boolean

    ''' <summary>
    ''' The whole subtree of the clicked node takes its state; the Checked set on each descendant
    ''' raises this event again, which SelectCascading stops.
    ''' </summary>
    Private Sub Tvw_COA_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterCheck
        ' Setting Checked on descendants raises AfterCheck again. The flag makes those nested
        ' events return at once, so the cascade runs once, from the clicked node.
        If SelectCascading Then Exit Sub
        SelectCascading = True
        Try
            OuterSelectRecursive(e.Node.Nodes, e.Node.Checked)
        Finally
            SelectCascading = False
        End Try
    End Sub

    Private Sub OuterSelectRecursive(ByVal sNode As TreeNodeCollection, ByVal Status As Boolean)
        For Each n As TreeNode In sNode
            InnerSelectRecursive(n, Status)
        Next
    End Sub

    Private Sub InnerSelectRecursive(ByVal n As TreeNode, ByVal status As Boolean)
        n.Checked = status
        For Each nChild As TreeNode In n.Nodes
            InnerSelectRecursive(nChild, status)
        Next
    End Sub

    ''' <summary>
    ''' Writes the id of every checked account node under the same key into tmp_coaids, so later
    ''' queries can join on that key. It needs conn to be open.
    ''' </summary>
    Private Sub OuterInsertRecursive(ByVal sNode As TreeView, ByVal RndKEY As Decimal)
        For Each n As TreeNode In sNode.Nodes
            InnerInsertRecursive(n, RndKEY)
        Next
    End Sub

    Private Sub InnerInsertRecursive(ByVal n As TreeNode, ByVal rndKey As Decimal)
        ' Type roots ("T") are never written, but their children are still walked. Checked heads
        ' are written as well as leaves.
        If n.Checked And Not Mid(n.Name, 1, 1) = "T" Then
            Dim cmdoldids As New MySqlCommand("insert into tmp_coaids (`key`,coa_id) values (" & rndKey & "," & Mid(n.Name, 2) & ")", conn)
            cmdoldids.ExecuteNonQuery()
        End If
        For Each nChild As TreeNode In n.Nodes
            InnerInsertRecursive(nChild, rndKey)
        Next
    End Sub

    Private Sub rpt_TrialAcc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Looks up whether the logged-in user has "Open" rights on the voucher type whose id is in
        ' the form's Tag.
        Dim cmd_rts As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs" & _
                    " FROM rights" & _
                        " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                    " WHERE (vouchertype.vouchertype_id = " & Tag & ")" & _
                        " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd_rts.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' If no rights row exists, ExecuteScalar returns Nothing, which converts to 0, so the form
        ' closes the same way as with a zero id.
        Dim HasXs As Integer = cmd_rts.ExecuteScalar

        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Me.Dispose() : Exit Sub
        End If
        Lbl_FormCaption.Text = Me.Text

        ' The menu button caption follows the current visibility of the MDI panel.
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If


        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0 : Me.Top = 0
            ' Without cascading, the form fills the MDI client area, leaving 7 pixels on the width
            ' and on the height.
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        Setup_VoucherType()
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Lists active, postable accounts whose name contains the typed text. The text is passed
        ' as a parameter, and apostrophes are removed before it is wrapped in %.
        Dim CMD As New MySqlCommand("SELECT coa.coa_id as 'Id', " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " as Name, " & IIf(audituser_enabled = 0, "coa_head.coa_name", "coa_head.coa_name_audit") & " as 'Head',if(Coa.Active=0,'No','Yes') 'Active'   FROM coa  left outer join coa coa_head on " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & "=coa_head.coa_id WHERE coa.active=1 and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa.companies_id=" & Cmb_Companies.SelectedValue & " and coa.ispostable=1 and " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " like @search", conn)
        CMD.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        Dim dtCombo As New DataTable
        Dim adpCombo As New MySqlDataAdapter
        adpCombo.SelectCommand = CMD
        adpCombo.Fill(dtCombo)
        SlcMultiCombo_Item.Table = dtCombo
        SlcMultiCombo_Item.DisplayMember = "id"
        SlcMultiCombo_Item.ColumnsToDisplay() = New String() {"Id", "Name", "Head", "Active"}
    End Sub

    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        Tvw_COA.CollapseAll()
        ' Each search starts from a collapsed tree, then every match is highlighted.
        Call CallRecursive(Tvw_COA, SlcMultiCombo_Item.MyText)
    End Sub

    Private Sub CallRecursive(ByVal aTreeView As TreeView, ByVal txt As String)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n, txt)
        Next
    End Sub

    ''' <summary>
    ''' The match is a case-insensitive substring test. Each match turns Aquamarine and becomes
    ''' SelectedNode, so the last match in tree order stays selected. Empty text matches every node.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal txt As String)
        Dim tn As TreeNode
        If UCase(n.Text).Contains(UCase(txt)) Then
            Tvw_COA.SelectedNode = n
            n.BackColor = Color.Aquamarine
        Else
            n.BackColor = Color.White
        End If
        For Each tn In n.Nodes
            PrintRecursive(tn, txt)
        Next
    End Sub

    Private Sub Cmd_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click
        ' If the caption reads "Stop", the click only flips it back to "Refresh", which stops a
        ' load already running. Otherwise the tree is loaded, and the caption is restored once the
        ' load returns or is stopped.
        If Cmd_Refresh.Text = "Stop" Then Cmd_Refresh.Text = "Refresh" Else Cmd_Refresh.Text = "Stop"
        If Cmd_Refresh.Text = "Stop" Then
            fill_treeview()
            Cmd_Refresh.Text = "Refresh"
        End If
    End Sub

    Private Sub Tvw_COA_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles Tvw_COA.NodeMouseDoubleClick

    End Sub

    ''' <summary>
    ''' Builds SelectedItems as a comma list of checked account ids that have no child nodes.
    ''' Example: checked leaves C5 and C9 give ",5,9", and Mid from 2 gives "5,9". With none
    ''' checked, the result stays "".
    ''' </summary>
    Private Sub getSelectedItems(ByVal sNode As TreeView)
        Dim n As TreeNode
        SelectedItems = ""
        For Each n In sNode.Nodes
            LoopThruSelectedItems(n)
        Next
        SelectedItems = Mid(SelectedItems, 2, Len(SelectedItems))
    End Sub

    Private Sub LoopThruSelectedItems(ByVal n As TreeNode)
        ' The leaf test is on the tree, not on ispostable. A head shown with no children still
        ' qualifies.
        If n.Checked And Mid(n.Name, 1, 1) = "C" And n.Nodes.Count = 0 Then SelectedItems = SelectedItems & "," & Mid(n.Name, 2)

        Dim nChild As TreeNode
        For Each nChild In n.Nodes
            LoopThruSelectedItems(nChild)
        Next
    End Sub

    Private Sub Cmb_FiscalYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Companies.SelectedIndexChanged


    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Showing the menu reserves 230 pixels of left padding on the MDI form, and hiding it sets
        ' that padding back to 0.
        If Not mdiMain.TableLayoutPanel1.Visible Then

            Dim PAd As New Padding
            PAd.Left = 230
            mdiMain.Padding = PAd
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim PAd As New Padding
            PAd.Left = 0
            mdiMain.Padding = PAd
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets the text of the matching control on every open form except the MDI form, then re-lays
    ''' out that form. Only each form's direct Controls are searched, and the search stops at the
    ''' first match.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each FRM As Form In My.Application.OpenForms
            If UCase(FRM.Name) <> "MDIMAIN" Then

                For Each ctrl As Control In FRM.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            FRM.Left = 0 : FRM.Top = 0
                            FRM.Width = mdiMain.DisplayRectangle.Width - 7
                            FRM.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

End Class
