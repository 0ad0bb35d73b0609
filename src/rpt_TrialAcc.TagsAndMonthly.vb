' Builds the inputs of the trial report and runs its month-by-month version. The tag tree is
' loaded from customer_type and narrowed by the name box, and its ticked nodes are gathered into
' the comma-separated SelectedTags. The COA tree and the tag tree both use OuterSelectRecursive
' for select all and select none. Setup_Cb4Col_v4_Monthly reads the ticked accounts, runs the
' monthly procedure for the current user, trims its temp table and shows the report, and it needs
' those steps in that order.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the tag tree from the list rows of Tag_VoucherTypeId (customer_type), heads first,
    ''' each tag under its head; Txt_TagName narrows it by name. Node names are "G" and the id, as
    ''' Select_Recursive and getSelectedTags read them.
    ''' </summary>
    Private Sub Cmd_RefreshTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_RefreshTags.Click
        ' Clearing first stops a refresh from adding a second copy of each node, and it also drops
        ' any ticks made earlier.
        tvw_Tags.Nodes.Clear()
        Dim cmd As New MySqlCommand("select customertype_id, customertype_name, head_coaid from customer_type where VoucherType_Id=@VoucherTypeId and customertype_name like @search order by head_coaid, customertype_name", conn)
        cmd.Parameters.AddWithValue("@VoucherTypeId", Tag_VoucherTypeId)
        cmd.Parameters.AddWithValue("@search", "%" & Txt_TagName.Text & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        For Each dr As DataRow In dt.Rows
            ' Find searches the whole tree by key, so a head can be matched at any depth.
            Dim Head() As TreeNode = tvw_Tags.Nodes.Find("G" & dr("head_coaid"), True)
            ' A row goes under its head only when head_coaid is not 0 and that head's node is
            ' already in the tree. Any other row becomes a root node, as happens when the head's
            ' own name fails the Txt_TagName filter and the head is never loaded.
            If dr("head_coaid") <> 0 And Head.Length > 0 Then
                Head(0).Nodes.Add("G" & dr("customertype_id"), dr("customertype_name"))
            Else
                tvw_Tags.Nodes.Add("G" & dr("customertype_id"), dr("customertype_name"))
            End If
        Next
        tvw_Tags.ExpandAll()
    End Sub

    Private Sub Txt_TagName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_TagName.KeyPress
        ' Pressing Enter (character 13) in the name box reruns the refresh with the new filter.
        If e.KeyChar = Chr(13) Then Call Cmd_RefreshTags_Click(sender, e)
    End Sub

    Private Sub tvw_Tags_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvw_Tags.AfterCheck
        ' Passes the changed node's children and its new Checked value to OuterSelectRecursive.
        OuterSelectRecursive(e.Node.Nodes, e.Node.Checked)
    End Sub

    Private Sub Tb_ActionSelectAll_Tag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll_Tag.Click, Tb_ActionSelectNone_Tag.Click
        ' One handler serves both buttons: the comparison gives True for Select All and False for
        ' Select None.
        OuterSelectRecursive(tvw_Tags.Nodes, sender Is Tb_ActionSelectAll_Tag)
    End Sub

    Private Sub Tb_ActionSelectAll_Coa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll_Coa.Click, Tb_ActionSelectNone_Coa.Click
        OuterSelectRecursive(Tvw_COA.Nodes, sender Is Tb_ActionSelectAll_Coa)
    End Sub

    ''' <summary>
    ''' Like getSelectedItems for the tag tree: SelectedTags becomes the ticked tag ids, comma
    ''' separated ("" when none is ticked).
    ''' </summary>
    Private Sub getSelectedTags(ByVal sNode As TreeView)
        SelectedTags = ""
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedTags(n)
        Next
        ' Removes the leading comma that the loop puts before every id. For example, ticks on G5
        ' and G9 give ",5,9", which becomes "5,9", and with nothing ticked the value stays "".
        SelectedTags = Mid(SelectedTags, 2, Len(SelectedTags))
    End Sub

    Private Sub LoopThruSelectedTags(ByVal n As TreeNode)
        ' Mid from position 2 strips the "G" key prefix, so "G17" adds 17. Children are visited
        ' after their parent whether or not the parent is ticked.
        If n.Checked Then SelectedTags = SelectedTags & "," & Mid(n.Name, 2)
        For Each nChild As TreeNode In n.Nodes
            LoopThruSelectedTags(nChild)
        Next
    End Sub

    ''' <summary>
    ''' The month-by-month trial: opening, debit, credit of each ticked account for every month
    ''' from Dt_From to Dt_To, filled by proc_accTrial4Col_Multicurrency_All_v4_Monthly into
    ''' tmp_acctrial4col_monthly.
    ''' </summary>
    Private Sub Setup_Cb4Col_v4_Monthly(ByVal Rpt As Object)
        getSelectedItems(Tvw_COA)
        ' SelectedItems feeds the "not in (...)" list of the delete below, so nothing runs until
        ' at least one account is ticked.
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim paramFields As New CrystalDecisions.Shared.ParameterFields()
        Dim paramField As New CrystalDecisions.Shared.ParameterField()
        Dim disVal As New CrystalDecisions.Shared.ParameterDiscreteValue()
        paramField.ParameterFieldName = "dt_from"
        disVal.Value = MySqlDateTime(Dt_From.Value)
        paramField.CurrentValues.Add(disVal)
        paramFields.Add(paramField)
        Dim paramField2 As New CrystalDecisions.Shared.ParameterField()
        Dim disVal2 As New CrystalDecisions.Shared.ParameterDiscreteValue()
        paramField2.ParameterFieldName = "dt_to"
        disVal2.Value = MySqlDateTime(Dt_To.Value)
        paramField2.CurrentValues.Add(disVal2)
        paramFields.Add(paramField2)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = paramFields

        Dim cmd4 As New MySqlCommand("proc_accTrial4Col_Multicurrency_All_v4_Monthly", conn)
        With cmd4
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add("v_companyid", MySqlDbType.Text).Value = Cmb_Companies.SelectedValue
            .Parameters.Add("v_fiscalyearid", MySqlDbType.Text).Value = Cmb_FiscalYear.SelectedValue
            .Parameters.Add("v_dt_from", MySqlDbType.DateTime).Value = MySqlDateTime(Dt_From.Value)
            .Parameters.Add("v_dt_to", MySqlDbType.DateTime).Value = MySqlDateTime(Dt_To.Value)
            .Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
            .Parameters.Add("v_UserId", MySqlDbType.Int64).Value = CurrentUser_Id
            .Parameters.Add("v_gl", MySqlDbType.Int16).Value = GL_Included
            .Parameters.Add("v_inventory", MySqlDbType.Int16).Value = Inventory_Included
            .Parameters.Add("v_subscription", MySqlDbType.Int16).Value = Subscription_Included
            .Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String).Value = FinancialsTable_Name
            ' A CommandTimeout of 0 lets the procedure run for as long as it needs.
            .CommandTimeout = 0
            .ExecuteNonQuery()
        End With
        ' With v_InsertIntoTempTable set to 1, the procedure writes rows for this user, and this
        ' delete keeps only the ticked accounts. It must run after the call and before the report
        ' is shown.
        ExecuteQuery("delete from tmp_acctrial4col_monthly where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")")

        ' The temp table holds rows for several users, so the formula limits the report to the
        ' current user's rows.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_acctrial4col_monthly.user_Id}=" & CurrentUser_Id
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
End Class
