' Builds a three-level tree in Tvw_COA for the selected company and fiscal year: letterheads at
' the top, postable customer types under each, and customers under each type. Letterheads and
' customer types are read from the database. Customers come from the already loaded ds_cust1
' table, so that table must be filled before the tree is built. Each node's key is a one-letter
' prefix (L, T or C) followed by its id, and the customer step reads the ids back from those keys.
Imports System.Math
Partial Public Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form

    Public Sub fill_treeview_LetterHeadDeliveryRouteCust()
        ' Or evaluates both checks, and the tree is left untouched when either combo has no
        ' numeric selection.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If

        Tvw_COA.Nodes.Clear()
        Dim cmdCoa As MySql.Data.MySqlClient.MySqlCommand
        Dim adpCoa As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dscoa As DataSet
        cmdCoa = New MySql.Data.MySqlClient.MySqlCommand("SELECT * from letterheads where fiscalyear_id=@fiscalyear_id and company_id=@company_id", conn)
        cmdCoa.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmdCoa.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        dscoa = New DataSet
        adpCoa = New MySql.Data.MySqlClient.MySqlDataAdapter
        adpCoa.SelectCommand = cmdCoa
        adpCoa.Fill(dscoa, "letterheads")
        Dim nodeParentL As New TreeNode
        For I1 As Integer = 0 To dscoa.Tables(0).Rows.Count - 1
            nodeParentL = New TreeNode
            nodeParentL = Tvw_COA.Nodes.Add("L" & dscoa.Tables(0).Rows(I1).Item("LetterHead_id"), dscoa.Tables(0).Rows(I1).Item("LetterHead_name"))
            ' Lets the form repaint between letterheads, since each letterhead runs its own
            ' database query.
            Application.DoEvents()
            ' The type query does not use the letterhead, so every letterhead gets the same type
            ' list. A nonzero DeliveryRoute_Id narrows it to that one type, and zero keeps all
            ' postable types.
            Dim cmdTree As New MySql.Data.MySqlClient.MySqlCommand("SELECT * from customer_type where fiscalyear_id=@fiscalyear_id and company_id=@company_id and vouchertype_id=@vouchertype_id and ispostable=1 " & IIf(DeliveryRoute_Id <> 0, " and customertype_id=@customertype_id", "") & " order by customertype_name ", conn)
            cmdTree.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmdTree.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            cmdTree.Parameters.AddWithValue("@vouchertype_id", DeliveryRoute_VouchertypeId)
            If DeliveryRoute_Id <> 0 Then
                cmdTree.Parameters.AddWithValue("@customertype_id", DeliveryRoute_Id)
            End If
            Dim tvwTree As DataSet = New DataSet
            Dim adpTree As New MySql.Data.MySqlClient.MySqlDataAdapter
            adpTree.SelectCommand = cmdTree
            adpTree.Fill(tvwTree, "customer_type")
            Dim NodeParentTree As New TreeNode
            For I As Integer = 0 To tvwTree.Tables(0).Rows.Count - 1
                NodeParentTree = New TreeNode
                NodeParentTree = nodeParentL.Nodes.Add("T" & tvwTree.Tables(0).Rows(I).Item("customertype_id"), tvwTree.Tables(0).Rows(I).Item("customertype_name"))
                Fill2_Node_Level_LetterHeadDeliveryRouteCust(NodeParentTree)
            Next
        Next
        ' Leaves only the letterhead level visible after the build.
        Tvw_COA.CollapseAll()
    End Sub

    Private Sub Fill2_Node_Level_LetterHeadDeliveryRouteCust(ByVal Node_1 As TreeNode)
        Cursor = Cursors.AppStarting
        ' Strips the prefix from the node and parent keys. For example, node "T7" under "L3"
        ' filters on DeliveryRoute_Id=7 and LetterHead_id=3.
        ds_cust1.Tables(0).DefaultView.RowFilter = "DeliveryRoute_Id=" & Mid(Node_1.Name, 2) & " and LetterHead_id=" & Mid(Node_1.Parent.Name, 2)
        If (ds_cust1.Tables(0).DefaultView.Count > 0) Then
            Dim nodeP As New TreeNode
            For I As Integer = 0 To ds_cust1.Tables(0).DefaultView.Count - 1
                nodeP = New TreeNode
                nodeP = Node_1.Nodes.Add("C" & ds_cust1.Tables(0).DefaultView(I).Item("customer_coaid"), ds_cust1.Tables(0).DefaultView(I).Item("customer_name") & "-" & ds_cust1.Tables(0).DefaultView(I).Item("customer_address1") & " (" & ds_cust1.Tables(0).DefaultView(I).Item("display_id") & ")")
            Next
        End If
        Cursor = Cursors.Arrow
    End Sub
End Class
