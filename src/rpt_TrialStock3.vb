' Builds a checkable tree of stock item categories and items, lets the user find and highlight an
' item by search or barcode, and turns the filter controls into record-selection formula strings.
' fill_treeview runs three queries: all items, top-level items and postable categories. It then
' nests them through Fill_Node_Level_1 and the recursive Fill_Node_Level_n, which share each
' DataSet's DefaultView filter. Tree node names carry a "T" (category) or "C" (item) prefix before
' the id, and every lookup, cascade and insert relies on that prefix. Rights are checked against
' the rights table twice: "Open" when the form is shown and "Search" before the tree is filled.
Imports MySql.Data.MySqlClient

Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each expiry bound is applied only while its picker's check box is ticked; both bounds
    ''' compare against Attrib1 as a date.
    ''' </summary>
    Friend WithEvents Dt_ExpiryFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Dt_ExpiryTo As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The SelectedValue of this combo and Cmb_Companies is inserted into every item query, so both
    ''' must hold numeric ids before any query runs.
    ''' </summary>
    Friend WithEvents Cmb_FiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Companies As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' An empty text in any of the Attrib2 to Attrib5 combos means no condition on that attribute.
    ''' </summary>
    Friend WithEvents Cmb_Attrib2 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib3 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib4 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib5 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    ''' <summary>
    ''' Running count of checked nodes, kept as text and adjusted by one for each node the cascade
    ''' visits.
    ''' </summary>
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Index 2 means no active filter; index 0 or 1 is used directly as the items.active value.
    ''' </summary>
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Tvw_COA As System.Windows.Forms.TreeView
    Friend WithEvents Txt_Barcode As System.Windows.Forms.TextBox
    Friend WithEvents SlcMultiCombo_Item As slcMultiCombo.slcMultiCombo
    ''' <summary>
    ''' Its caption doubles as a stop signal: while it reads "&amp;Refresh", the tree-fill loop
    ''' quits between categories.
    ''' </summary>
    Friend WithEvents Cmd_Refresh As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' Concatenated inside IN (...), so it must be a comma-separated list of numeric ids.
    ''' </summary>
    Dim Item_VoucherTypeId As String
    Dim ItemType_VoucherTypeId As String


    ''' <summary>
    ''' Holds every item of the company and year; Fill_Node_Level_n filters its default view by
    ''' head_itemid.
    ''' </summary>
    Private sql_Coa As MySqlCommand
    Private Ds_Coa As DataSet
    Private Da_Coa As MySqlDataAdapter

    ''' <summary>
    ''' Holds only top-level items (head_itemid=0); Fill_Node_Level_1 filters its default view by
    ''' itemscategory_id.
    ''' </summary>
    Private sql_Coa1 As MySqlCommand
    Private Ds_Coa1 As DataSet
    Private Da_Coa1 As MySqlDataAdapter


    ''' <summary>
    ''' Each active condition ends in " and ", and the closing "True" completes the chain. With no
    ''' filters set the result is just "True"; with only Attrib2 = Red it is
    ''' "{proc_stkTrialClosingOnly.Attrib2} = 'Red' and  True".
    ''' </summary>
    Private Function MakeCriteria2Col() As String

        ' Date(year, month, day) is assembled from the picker's parts, so the time of day is
        ' dropped.
        Dim ExFrm As Object = IIf(Dt_ExpiryFrom.Checked = False, "", "{proc_stkTrialClosingOnly.Attrib1} >= Date (" & Year(Dt_ExpiryFrom.Value) & "," & Month(Dt_ExpiryFrom.Value) & "," & DateAndTime.Day(Dt_ExpiryFrom.Value) & ") and ")
        Dim ExTo As Object = IIf(Dt_ExpiryTo.Checked = False, "", "{proc_stkTrialClosingOnly.Attrib1} <= Date (" & Year(Dt_ExpiryTo.Value) & "," & Month(Dt_ExpiryTo.Value) & "," & DateAndTime.Day(Dt_ExpiryTo.Value) & ") and ")
        MakeCriteria2Col = ExFrm & ExTo _
                    & IIf(Cmb_Attrib2.Text = "", "", "{proc_stkTrialClosingOnly.Attrib2} = '" & Cmb_Attrib2.Text & "' and  ") _
                    & IIf(Cmb_Attrib3.Text = "", "", "{proc_stkTrialClosingOnly.Attrib3} = '" & Cmb_Attrib3.Text & "' and  ") _
                    & IIf(Cmb_Attrib4.Text = "", "", "{proc_stkTrialClosingOnly.Attrib4} = '" & Cmb_Attrib4.Text & "' and  ") _
                    & IIf(Cmb_Attrib5.Text = "", "", "{proc_stkTrialClosingOnly.Attrib5} = '" & Cmb_Attrib5.Text & "' and  ") _
                    & "True"
    End Function

    ''' <summary>
    ''' Same construction as MakeCriteria2Col but against proc_stkTrial4Col fields; a change to one
    ''' usually belongs in both.
    ''' </summary>
    Private Function MakeCriteria6Col() As String

        Dim ExFrm As Object = IIf(Dt_ExpiryFrom.Checked = False, "", "{proc_stkTrial4Col.Attrib1} >= Date (" & Year(Dt_ExpiryFrom.Value) & "," & Month(Dt_ExpiryFrom.Value) & "," & DateAndTime.Day(Dt_ExpiryFrom.Value) & ") and ")
        Dim ExTo As Object = IIf(Dt_ExpiryTo.Checked = False, "", "{proc_stkTrial4Col.Attrib1} <= Date (" & Year(Dt_ExpiryTo.Value) & "," & Month(Dt_ExpiryTo.Value) & "," & DateAndTime.Day(Dt_ExpiryTo.Value) & ") and ")
        MakeCriteria6Col = ExFrm & ExTo _
                    & IIf(Cmb_Attrib2.Text = "", "", "{proc_stkTrial4Col.Attrib2} = '" & Cmb_Attrib2.Text & "' and  ") _
                    & IIf(Cmb_Attrib3.Text = "", "", "{proc_stkTrial4Col.Attrib3} = '" & Cmb_Attrib3.Text & "' and  ") _
                    & IIf(Cmb_Attrib4.Text = "", "", "{proc_stkTrial4Col.Attrib4} = '" & Cmb_Attrib4.Text & "' and  ") _
                    & IIf(Cmb_Attrib5.Text = "", "", "{proc_stkTrial4Col.Attrib5} = '" & Cmb_Attrib5.Text & "' and  ") _
                    & "True"
    End Function


    Sub fill_treeview()

        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" _
                         & " AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')" & " )" _
                         & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        ' When no rights row exists ExecuteScalar yields Nothing, which converts to 0 and is
        ' treated as denied.
        Dim HasRights As Integer = sql.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor
        Tvw_COA.Nodes.Clear()
        Dim Node_1 As TreeNode

        ' Unlike the top-level query below, this one honours the Active filter, so inactive
        ' children drop out while their top-level heads stay.
        sql_Coa = New MySqlCommand("SELECT items.item_id, items.display_id, items.item_name, " & _
                     "items.ispostable ,items_1.item_name, customer_type.customertype_name, " & _
                     "items.head_itemid FROM (items INNER JOIN customer_type " & _
                     "ON (items.itemscategory_id = customer_type.customertype_id)) " & _
                     "LEFT OUTER JOIN items items_1 ON (items.head_itemid = items_1.item_id) " & _
                     "where items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " AND items.vouchertype_id in (" & Item_VoucherTypeId & ") " & _
                      IIf(Cmb_Active.SelectedIndex = 2, "", " and items.active=" & Cmb_Active.SelectedIndex) & " order by items.item_name ", conn)
        Ds_Coa = New DataSet
        Da_Coa = New MySqlDataAdapter
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, "items")

        ' Ordered by category so each category's top-level items come out grouped when
        ' Fill_Node_Level_1 filters by itemscategory_id.
        sql_Coa1 = New MySqlCommand("SELECT items.item_id, items.display_id, items.item_name, " & _
                     "items.ispostable ,items_1.item_name, customer_type.customertype_name, " & _
                     "items.itemscategory_id FROM (items INNER JOIN customer_type " & _
                     " ON (items.itemscategory_id = customer_type.customertype_id)) " & _
                     "LEFT OUTER JOIN items items_1 ON (items.head_itemid = items_1.item_id) " & _
                     "where items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & " and items.head_itemid=0  AND items.vouchertype_id in (" & Item_VoucherTypeId & ") " & _
                      " order by items.itemscategory_id,items.head_itemid,items.item_name ", conn)
        Ds_Coa1 = New DataSet
        Da_Coa1 = New MySqlDataAdapter
        Da_Coa1.SelectCommand = sql_Coa1
        Da_Coa1.Fill(Ds_Coa1, "items")


        ' Only postable categories become root nodes; items whose category is not listed here
        ' never appear in the tree.
        Dim Sql_custtype As New MySqlCommand("SELECT * from customer_type where ispostable=1 and VoucherType_Id in (" & ItemType_VoucherTypeId & ") and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & "  " & _
                                            " order by customertype_name ", conn)
        Dim Ds_custtype As DataSet = New DataSet
        Dim Da_custtype As MySqlDataAdapter = New MySqlDataAdapter
        Da_custtype.SelectCommand = Sql_custtype
        Da_custtype.Fill(Ds_custtype, "customer_type")

        For x As Integer = 0 To Ds_custtype.Tables(0).Rows.Count - 1
            If Cmd_Refresh.Text = "&Refresh" Then
                Exit For
            End If

            Node_1 = New TreeNode
            ' Nodes.Add returns the node it creates, so the TreeNode made on the previous line is
            ' discarded.
            Node_1 = Tvw_COA.Nodes.Add("T" & Ds_custtype.Tables(0).Rows(x).Item("customertype_id"), Ds_custtype.Tables(0).Rows(x).Item("customertype_name"))
            ' Processing pending messages here lets a click on Cmd_Refresh change its caption
            ' mid-fill, which is what ends the loop above.
            Application.DoEvents()

            Fill_Node_Level_1(Node_1)
        Next

        Me.Cursor = Cursors.Arrow

        Tvw_COA.CollapseAll()

    End Sub

    ''' <summary>
    ''' The category id is taken from the root's name by stripping the "T" prefix. Fill_Node_Level_n
    ''' only touches Ds_Coa's view, so this loop's filtered view stays stable while descendants are
    ''' added.
    ''' </summary>
    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)
        Dim Node_N As TreeNode
        Ds_Coa1.Tables(0).DefaultView.RowFilter = "itemscategory_id=" & Mid(Node_1.Name, 2)
        For x As Integer = 0 To Ds_Coa1.Tables(0).DefaultView.Count - 1
            Node_N = New TreeNode
            Node_N = Node_1.Nodes.Add("C" & Ds_Coa1.Tables(0).DefaultView(x).Item("item_id"), Ds_Coa1.Tables(0).DefaultView(x).Item("item_name"))
            Fill_Node_Level_n(Node_N)
        Next
    End Sub

    ''' <summary>
    ''' Adds the children of a node by filtering the shared Ds_Coa view on the parent's id, then
    ''' recurses into each child.
    ''' </summary>
    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)
        Dim Child_Node As TreeNode
        If IsNothing(Node_n) Then
            MsgBox("null")
            Exit Sub
        End If
        Ds_Coa.Tables(0).DefaultView.RowFilter = "head_itemid=" & Mid(Node_n.Name, 2)
        If Ds_Coa.Tables(0).DefaultView.Count > 0 Then
            For x As Integer = 0 To Ds_Coa.Tables(0).DefaultView.Count - 1
                Child_Node = New TreeNode
                Child_Node = Node_n.Nodes.Add("C" & Ds_Coa.Tables(0).DefaultView(x).Item("item_id"), Ds_Coa.Tables(0).DefaultView(x).Item("item_name"))
                ' Only non-postable items are treated as heads and descended into; postable items
                ' stay leaves.
                If Ds_Coa.Tables(0).DefaultView(x).Item("ispostable") = 0 Then
                    Fill_Node_Level_n(Child_Node)
                    ' The recursive call replaced the shared RowFilter with the child's id. It is
                    ' restored so x again indexes this parent's children. Example: while listing
                    ' children of item 5, recursing into item 7 sets head_itemid=7, and without
                    ' this reset the next x would read item 7's rows.
                    Ds_Coa.Tables(0).DefaultView.RowFilter = "head_itemid=" & Mid(Node_n.Name, 2)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Setting Checked inside the cascade raises AfterCheck again; this flag makes those nested
    ''' events return at once.
    ''' </summary>
    Private SelectCascading As Boolean

    Private Sub Tvw_COA_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterCheck
        If SelectCascading Then Exit Sub
        SelectCascading = True
        Try
            ' Only the clicked node's descendants are set and counted; the clicked node itself
            ' does not change the count.
            OuterSelectRecursive(e.Node.Nodes, e.Node.Checked)
        Finally
            SelectCascading = False
        End Try
    End Sub

    Private Sub OuterSelectRecursive(ByVal sNode As TreeNodeCollection, ByVal Status As Boolean)
        For Each tnSelectedNode As TreeNode In sNode
            InnerSelectRecursive(tnSelectedNode, Status)
        Next
    End Sub

    Private Sub InnerSelectRecursive(ByVal n As TreeNode, ByVal status As Boolean)
        n.Checked = status
        ' Example: checking a node with three descendants adds 3; unchecking it subtracts 3.
        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + IIf(status, 1, -1)
        For Each tnSelectedNode As TreeNode In n.Nodes
            InnerSelectRecursive(tnSelectedNode, status)
        Next
    End Sub

    ''' <summary>
    ''' Walks the whole tree and writes every checked item id to tmp_coaids, each row tagged with
    ''' the same RndKEY.
    ''' </summary>
    Private Sub OuterInsertRecursive(ByVal sNode As TreeView, ByVal RndKEY As Decimal)
        For Each tnSelectedNode As TreeNode In sNode.Nodes
            InnerInsertRecursive(tnSelectedNode, RndKEY)
        Next
    End Sub

    Private Sub InnerInsertRecursive(ByVal n As TreeNode, ByVal rndKey As Decimal)
        ' "T" category roots are never inserted, but their children are still walked below.
        If n.Checked = True And Mid(n.Name, 1, 1) = "C" Then
            Dim Sql_Ins As New MySqlCommand("insert into tmp_coaids (`key`,coa_id) values (" & rndKey & "," & Mid(n.Name, 2) & ")", conn)
            Sql_Ins.ExecuteNonQuery()
        End If
        For Each tnSelectedNode As TreeNode In n.Nodes
            InnerInsertRecursive(tnSelectedNode, rndKey)
        Next
    End Sub

    ''' <summary>
    ''' Without the "Open" right the form is disposed before any layout is set.
    ''' </summary>
    Private Sub rpt_LedgerAcc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" _
                         & " AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')" & " )" _
                         & " AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Dim HasRights As Integer = sql.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        ' The button caption mirrors whether the main menu panel is currently shown.
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        ' With AutoCascadeWindow set to 1 all MDI children are cascaded; otherwise this form fills
        ' the MDI client area, less 7 pixels each way.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = (mdiMain.DisplayRectangle.Width - 7)
            Me.Height = (mdiMain.DisplayRectangle.Height - 7)
        End If

    End Sub


    ''' <summary>
    ''' Starts the highlight walk from every root; the Long id becomes the string compared against
    ''' node names.
    ''' </summary>
    Private Sub CallRecursive(ByVal aTreeView As TreeView, ByVal txt As Long)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n, txt)
        Next n
    End Sub
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal txt As String)

        ' Only the item node ("C" and the id) matches. Every other node is reset to white, so only
        ' the latest match stays highlighted.
        If n.Name = "C" & txt Then
            ' Assigning SelectedNode expands the node's parents and scrolls it into view. Setting
            ' Checked then raises AfterCheck, so the node's descendants are checked too.
            Tvw_COA.SelectedNode = n
            n.Checked = True
            n.BackColor = Color.Aquamarine
        Else
            n.BackColor = Color.White
        End If
        Dim tn As TreeNode
        For Each tn In n.Nodes
            PrintRecursive(tn, txt)
        Next
    End Sub

    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        ' Collapsing first leaves only the branch of the matched item expanded after the walk.
        Tvw_COA.CollapseAll()
        CallRecursive(Tvw_COA, SlcMultiCombo_Item.MyId)
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Both ids must be numeric, since they are inserted unquoted into the query.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim sqlitem As New MySqlCommand("SELECT item_id as 'Id', item_name as Name FROM items WHERE VoucherType_Id in (" & Item_VoucherTypeId & ") and companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and (item_name like @searchText or items.ref like @searchText)" _
                                & IIf(Cmb_Active.SelectedIndex = 2, "", " and items.active=" & Cmb_Active.SelectedIndex), conn)
        ' The text matches anywhere in the name or ref; single quotes are removed before it
        ' becomes the LIKE pattern.
        sqlitem.Parameters.AddWithValue("@searchText", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        Dim ittem As DataTable = New DataTable
        Dim ditem As MySqlDataAdapter = New MySqlDataAdapter
        ditem.SelectCommand = sqlitem
        ditem.Fill(ittem)
        SlcMultiCombo_Item.Table = ittem
        SlcMultiCombo_Item.DisplayMember = "id"
        SlcMultiCombo_Item.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Only the Enter key (character 13) starts a lookup.
        If Asc(e.KeyChar) <> 13 Then Exit Sub

        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub

        ' Matches a unit scan code, the display id or the ref. It filters by FiscalYear_id and
        ' Company_Id, not by the two combos checked above.
        Dim xsql As DataSet = MyDataSet("SELECT  items.item_id  FROM items_unit  inner JOIN items ON items.item_id = items_unit.item_id  left outer Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_Id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ")  and (items_unit_scancodes.scancode='" & MySqlHelper.EscapeString(Txt_Barcode.Text) & "' or items.display_id=" & MyConvertToDecimal(Txt_Barcode.Text) & "  or items.ref='" & MySqlHelper.EscapeString(Txt_Barcode.Text) & "')", "items")
        If xsql.Tables(0).Rows.Count > 0 Then
            Tvw_COA.CollapseAll()
            ' Only the first matching row's item id is highlighted, even when several items match.
            CallRecursive(Tvw_COA, xsql.Tables(0).Rows(0).Item(0))
        End If

    End Sub


End Class
