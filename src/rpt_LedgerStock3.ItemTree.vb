' Builds and drives a checkable tree of items grouped under categories for a report form, along
' with the access checks, search handlers and selection collectors around it. fill_treeview loads
' three result sets (all matching items, top-level items and postable categories), and then
' Fill_Node_Level_1 and Fill_Node_Level_n nest them by changing the RowFilter on the shared
' DataSet views. Checking a node pushes the same state down to its descendants under the
' SelectCascading guard and moves a running count. The search handlers highlight and check the
' node whose key matches an item id. Checked item nodes are collected either into a comma list in
' SelectedItems or into tmp_coaids rows under one key, and node keys carry a one-letter prefix
' ("T" for categories, "C" for items) that the traversal code strips with Mid.
Partial Public Class rpt_LedgerStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while AfterCheck pushes a check state down the tree, so the AfterCheck events raised by
    ''' those programmatic Checked changes return at once instead of starting another cascade.
    ''' </summary>
    Private SelectCascading As Boolean


    Public Sub fill_treeview()
        ' Returns right_id when a rights row exists for this form's voucher type (Me.Tag), the
        ' user named in the login box and the 'Search' access type; ifnull turns a null right_id
        ' into 0, and a missing row gives Nothing, which also becomes 0 in the Integer assignment.
        Dim sqGetRigths As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sqGetRigths.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer
        HasXs = sqGetRigths.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.Tvw_COA.Nodes.Clear()
        ' Ds_Coa holds every item of the chosen company, fiscal year and item voucher types, and
        ' Fill_Node_Level_n filters it by head_itemid; Cmb_Active index 2 skips the active test,
        ' while index 0 or 1 is compared directly with items.active.
        sql_Coa = New MySql.Data.MySqlClient.MySqlCommand("SELECT items.item_id, items.display_id, items.item_name, items.ispostable ,items_1.item_name, customer_type.customertype_name, items.head_itemid FROM (items INNER JOIN customer_type ON (items.itemscategory_id = customer_type.customertype_id)) LEFT OUTER JOIN items items_1 ON (items.head_itemid = items_1.item_id) where items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " AND items.vouchertype_id in (" & Item_VoucherTypeId & ") " & IIf(Cmb_Active.SelectedIndex = 2, "", " and items.active=" & Cmb_Active.SelectedIndex) & " order by items.item_name ", conn)
        Ds_Coa = New DataSet
        Da_Coa = New MySql.Data.MySqlClient.MySqlDataAdapter
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, "items")

        ' Ds_Coa1 holds only top-level items (head_itemid=0) with their category id, and it has no
        ' active filter. Fill_Node_Level_1 filters it by itemscategory_id.
        sql_Coa1 = New MySql.Data.MySqlClient.MySqlCommand("SELECT items.item_id, items.display_id, items.item_name, items.ispostable ,items_1.item_name, customer_type.customertype_name, items.itemscategory_id FROM (items INNER JOIN customer_type  ON (items.itemscategory_id = customer_type.customertype_id)) LEFT OUTER JOIN items items_1 ON (items.head_itemid = items_1.item_id) where items.companies_id=" & Cmb_Companies.SelectedValue & " and items.fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & " and items.head_itemid=0  AND items.vouchertype_id in (" & Item_VoucherTypeId & ") " & _
            "  order by items.itemscategory_id,items.head_itemid,items.item_name ", conn)
        Ds_Coa1 = New DataSet
        Da_Coa1 = New MySql.Data.MySqlClient.MySqlDataAdapter
        Da_Coa1.SelectCommand = sql_Coa1
        Da_Coa1.Fill(Ds_Coa1, "items")

        ' Postable categories of the item-type voucher type become the root nodes, keyed "T" plus
        ' customertype_id.
        Dim sqCustomerType As New MySql.Data.MySqlClient.MySqlCommand("SELECT * from customer_type where ispostable=1 and VoucherType_Id=" & ItemType_VoucherTypeId & " and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & "   order by customertype_name ", conn)
        Dim dsCustomerType As New DataSet
        Dim daCustomerType As New MySql.Data.MySqlClient.MySqlDataAdapter
        daCustomerType.SelectCommand = sqCustomerType
        daCustomerType.Fill(dsCustomerType, "customer_type")
        For i As Integer = 0 To dsCustomerType.Tables(0).Rows.Count - 1
            ' Cmd_Refresh_Click sets the button to "Stop" before calling here. A second click,
            ' processed during DoEvents, flips it back to "&Refresh", which ends the loop and
            ' keeps the categories already added.
            If Me.Cmd_Refresh.Text = "&Refresh" Then Exit For
            Dim Node_1 As New TreeNode

            Node_1 = Me.Tvw_COA.Nodes.Add("T" & dsCustomerType.Tables(0).Rows(i)("customertype_id"), dsCustomerType.Tables(0).Rows(i)("customertype_name"))
            ' Lets the form repaint and handle that Stop click between categories.
            Application.DoEvents()
            Fill_Node_Level_1(Node_1)
        Next
        Me.Cursor = Cursors.Arrow
        Tvw_COA.CollapseAll()
    End Sub
    ''' <summary>
    ''' Adds one category's top-level items as "C" plus item_id children; for example, node "T7"
    ''' gives the filter "itemscategory_id=7". Fill_Node_Level_n changes only Ds_Coa's filter, so
    ''' this loop's view of Ds_Coa1 stays valid while each child is expanded.
    ''' </summary>
    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)
        Ds_Coa1.Tables(0).DefaultView.RowFilter = "itemscategory_id=" & Mid(Node_1.Name, 2)
        For i As Integer = 0 To Ds_Coa1.Tables(0).DefaultView.Count - 1
            Dim nNode As New TreeNode
            nNode = Node_1.Nodes.Add("C" & Ds_Coa1.Tables(0).DefaultView.Item(i)("item_id"), Ds_Coa1.Tables(0).DefaultView.Item(i)("item_name"))
            Call Fill_Node_Level_n(nNode)
        Next
    End Sub

    ''' <summary>
    ''' Adds the children of an item node from Ds_Coa by filtering on head_itemid. It recurses only
    ''' into rows whose ispostable is 0, so postable items stay leaves.
    ''' </summary>
    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)
        If IsNothing(Node_n) Then MsgBox("null") : Exit Sub
        Ds_Coa.Tables(0).DefaultView.RowFilter = "head_itemid=" & Mid(Node_n.Name, 2)
        If Ds_Coa.Tables(0).DefaultView.Count > 0 Then
            For i As Integer = 0 To Ds_Coa.Tables(0).DefaultView.Count - 1
                Dim nNode As New TreeNode
                nNode = Node_n.Nodes.Add("C" & Ds_Coa.Tables(0).DefaultView.Item(i)("item_id"), Ds_Coa.Tables(0).DefaultView.Item(i)("item_name"))
                If Ds_Coa.Tables(0).DefaultView.Item(i)("ispostable") = 0 Then
                    Fill_Node_Level_n(nNode)
                    ' The recursive call left the shared filter on the child's id, so it is set
                    ' back to this node's id before the loop reads row i+1. For example, under C5
                    ' with children C8 (heading) and C9, expanding C8 leaves "head_itemid=8", and
                    ' restoring "head_itemid=5" lets index 1 reach C9 again.
                    Ds_Coa.Tables(0).DefaultView.RowFilter = "head_itemid=" & Mid(Node_n.Name, 2)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only the clicked node's descendants are set and counted; the clicked node itself does not
    ''' change the count.
    ''' </summary>
    Private Sub Tvw_COA_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterCheck
        If SelectCascading Then Exit Sub
        SelectCascading = True
        Try
            OuterSelectRecursive(e.Node.Nodes, e.Node.Checked)
        Finally
            ' Cleared in Finally so that an exception during the cascade does not leave every
            ' later check ignored.
            SelectCascading = False
        End Try
    End Sub

    ' Helper function for select and deselect operations
    Private Sub OuterSelectRecursive(ByVal sNode As TreeNodeCollection, ByVal Status As Boolean)
        For Each n As TreeNode In sNode
            InnerSelectRecursive(n, Status)
        Next
    End Sub 'OuterSelectRecursive

    ' This helper function allows cascade selection 
    Private Sub InnerSelectRecursive(ByVal n As TreeNode, ByVal status As Boolean)
        n.Checked = status
        ' The count is read back from the status text and moves by one for each descendant,
        ' whatever that node's earlier state was; checking a category with three items under it
        ' adds 3.
        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + IIf(status, 1, -1)

        For Each x As TreeNode In n.Nodes
            InnerSelectRecursive(x, status)
        Next
    End Sub 'InnerSelectRecursive
    ''' <summary>
    ''' Writes one tmp_coaids row for each checked "C" node at any depth, all tagged with RndKEY.
    ''' Checked "T" nodes are not written, but their checked children are.
    ''' </summary>
    Private Sub OuterInsertRecursive(ByVal sNode As TreeView, ByVal RndKEY As Decimal)
        For Each n As TreeNode In sNode.Nodes
            InnerInsertRecursive(n, RndKEY)
        Next
    End Sub
    Private Sub InnerInsertRecursive(ByVal n As TreeNode, ByVal rndKey As Decimal)
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then
            Dim sqCoa_ids As New MySql.Data.MySqlClient.MySqlCommand("insert into tmp_coaids (`key`,coa_id) values (" & rndKey & "," & Mid(n.Name, 2) & ")", conn)
            sqCoa_ids.ExecuteNonQuery()
        End If
        For Each x As TreeNode In n.Nodes
            InnerInsertRecursive(x, rndKey)
        Next
    End Sub
    ''' <summary>
    ''' Checks the 'Open' right the same way as the search check, and disposes the form without it.
    ''' The form then either cascades with the other MDI children or fills the MDI client area less
    ''' 7 pixels each way.
    ''' </summary>
    Private Sub rpt_LedgerAcc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim sqGetRigths As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        sqGetRigths.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer
        HasXs = sqGetRigths.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Me.Dispose() : Exit Sub
        End If

        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        If Common.AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub
    ''' <summary>
    ''' Walks every root so that PrintRecursive resets or highlights the whole tree in one pass.
    ''' </summary>
    Private Sub CallRecursive(ByVal aTreeView As TreeView, ByVal txt As String)
        Dim n As TreeNode

        For Each n In aTreeView.Nodes
            PrintRecursive(n, txt)
        Next
    End Sub
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal txt As String)
        ' Only "C" nodes are compared on the part after the prefix. Every other node is
        ' reset to white, which clears earlier highlights, but checks set on earlier matches stay.
        If Mid(n.Name, 1, 1) = "C" AndAlso Mid(n.Name, 2) = txt Then
            ' Each match takes the selection, so the last matching node in depth-first order ends
            ' up selected. Setting Checked can raise AfterCheck, which cascades to the match's
            ' descendants and updates the count.
            Me.Tvw_COA.SelectedNode = n
            n.Checked = True
            n.BackColor = Color.Aquamarine
        Else
            n.BackColor = Color.White
        End If
        Dim x As TreeNode
        For Each x In n.Nodes
            PrintRecursive(x, txt)
        Next
    End Sub

    Private Sub SlcMultiCombo_Item_AfterSelectEvent() Handles SlcMultiCombo_Item.AfterSelectEvent
        Tvw_COA.CollapseAll()
        ' MyId is compared with the text after the "C" prefix, which holds item_id, the same value
        ' as the dropdown's Id column.
        Call CallRecursive(Tvw_COA, SlcMultiCombo_Item.MyId)
    End Sub

    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_Item.Dropdown
        ' Exits unless both company and fiscal year hold numeric values, because both are bound as
        ' query parameters.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim SqlString As String
        SqlString = "SELECT item_id as 'Id', item_name as Name, barcode as Barcode, discounted_price AS 'Disc Price' FROM items WHERE VoucherType_Id in (" & Item_VoucherTypeId & ") " & " and companies_id=@companies_id and fiscalyear_id=@fiscalyear_id and (item_name like @search_text or items.ref like @search_text)" & IIf(Cmb_Active.SelectedIndex = 2, "", " and items.active=" & Cmb_Active.SelectedIndex)
        Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(SqlString, conn)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        ' Matches the typed text anywhere in item_name or ref, using % on both sides, after single
        ' quotes are removed.
        cmd.Parameters.AddWithValue("@search_text", "%" & Replace(SlcMultiCombo_Item.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_Item.Table = dt
        SlcMultiCombo_Item.DisplayMember = "id"
        SlcMultiCombo_Item.ColumnsToDisplay = New String() {"Id", "Name", "Barcode", "Disc Price"}
    End Sub
    Private Sub Txt_Barcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress
        ' Enter looks up an item by scan code, by display_id (the text converted to a number) or
        ' by ref. This lookup is scoped by the FiscalYear_id and Company_Id values rather than the
        ' combos.
        If Asc(e.KeyChar) = Keys.Enter Then
            If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
            Dim dear As System.Data.DataSet
            Dim safeBarcode As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(Txt_Barcode.Text)
            ' The inner join on items_unit means an item without a unit row is not found by any of
            ' the three matches.
            dear = MyDataSet("SELECT  items.item_id  FROM items_unit  inner JOIN items ON items.item_id = items_unit.item_id  left outer Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_Id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ")  and (items_unit_scancodes.scancode='" & safeBarcode & "' or items.display_id=" & MyConvertToDecimal(Txt_Barcode.Text) & " or items.ref='" & safeBarcode & "')", "items")
            If dear.Tables(0).Rows.Count > 0 Then
                Tvw_COA.CollapseAll()
                ' Only the first returned item_id is highlighted, even when several rows match.
                Call CallRecursive(Tvw_COA, dear.Tables(0).Rows(0).Item(0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds SelectedItems as the ids of checked "C" nodes in depth-first order. Each id is added
    ''' with a leading comma, and Mid from 2 drops the first one: C4 and C9 checked give ",4,9" and
    ''' then "4,9", and nothing checked leaves "".
    ''' </summary>
    Private Sub getSelectedItems(ByVal sNode As TreeView)
        SelectedItems = ""
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedItems(n)
        Next
        SelectedItems = Mid(SelectedItems, 2, Len(SelectedItems))

    End Sub

    Private Sub LoopThruSelectedItems(ByVal n As TreeNode)
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then
            SelectedItems = SelectedItems & "," & Mid(n.Name, 2)
        End If
        For Each x As TreeNode In n.Nodes
            LoopThruSelectedItems(x)
        Next
    End Sub

    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>
    ''' Fires for either combo. It runs Setup_VoucherType first, then copies the fiscal year's
    ''' dt_from and dt_to into the date pickers.
    ''' </summary>
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        Call Setup_VoucherType()
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim sqGetDate As New MySql.Data.MySqlClient.MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = sqGetDate.ExecuteScalar
            sqGetDate = New MySql.Data.MySqlClient.MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = sqGetDate.ExecuteScalar
        End If

    End Sub


    ''' <summary>
    ''' The button text doubles as a run flag: "Stop" while a load runs, so a click during DoEvents
    ''' turns it back to "&amp;Refresh" without starting a nested load. After fill_treeview returns,
    ''' the text is reset to "&amp;Refresh" either way.
    ''' </summary>
    Private Sub Cmd_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Refresh.Click
        If Me.Cmd_Refresh.Text = "Stop" Then
            Me.Cmd_Refresh.Text = "&Refresh"
        Else
            Me.Cmd_Refresh.Text = "Stop"
        End If
        If Me.Cmd_Refresh.Text = "Stop" Then Call fill_treeview()
        Me.Cmd_Refresh.Text = "&Refresh"
    End Sub
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' Showing the menu reserves 230 pixels of left padding on the MDI parent for Panel1, and
        ' hiding it removes the padding; every open child's menu button text is updated to match.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim paddings As Padding
            paddings.Left = 230
            mdiMain.Padding = paddings
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim paddings As Padding
            paddings.Left = 0
            mdiMain.Padding = paddings
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Searches only the top-level Controls of each open form other than MDIMAIN, compared
    ''' case-insensitively, so a button nested inside a container is not found. On a match, the form
    ''' is laid out again and the search moves to the next form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each ff As Form In My.Application.OpenForms
            If UCase(ff.Name) <> "MDIMAIN" Then
                For Each ctl As Control In ff.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
                        If Common.AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            ff.Left = 0
                            ff.Top = 0
                            ff.Width = mdiMain.DisplayRectangle.Width - 7
                            ff.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' With two open forms, one of which is this form, the menu panel and its 230-pixel padding
        ' are restored before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim paddings As Padding
            paddings.Left = 230
            mdiMain.Padding = paddings
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
End Class
