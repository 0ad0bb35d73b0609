' Lets the stock trial report be narrowed by party and by location, then fills the rice balance
' table and opens the report. Parties appear in Tvw_Party as a tree of letterheads, customer types
' and customers; each node key is an L, T or C prefix followed by the database id. Checking a node
' checks its whole subtree, and picking a party in the combo checks and highlights the matching
' customer node. Locations come either from a checked list filtered by Txt_Location_n or from a
' single combo, and the Pic_Location images switch which panel is visible.
' Process_StockTrial_Rice_V3 fills tmp_stkricebalance for the current user, deletes rows outside
' the chosen locations and articles, and shows only that user's rows.
Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserted as the contents of the IN list on vouchertype_id in both location queries, so it
    ''' may hold one id or a comma-separated list.
    ''' </summary>
    Dim LocationVoucherType_Id As Integer
    ''' <summary>
    ''' Comma-separated customer ids built by getSelectedParties from checked C nodes, for example
    ''' "5,9"; empty when nothing is checked.
    ''' </summary>
    Dim SelectedParties As String

    ''' <summary>
    ''' Its SelectedIndex is written straight into the active filter of the party search, so index 0
    ''' or 1 becomes customers.active=0 or 1, and index 2 drops the filter.
    ''' </summary>
    Friend WithEvents Cmb_ActiveParty As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Party picker whose selected id is used to find and check the matching C node in Tvw_Party.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Party As slcMultiCombo.slcMultiCombo
    ''' <summary>
    ''' Each text change reloads Lst_Location_n with the customer types whose names contain this
    ''' text.
    ''' </summary>
    Friend WithEvents Txt_Location_n As System.Windows.Forms.TextBox

#Region "Party"

    ''' <summary>
    ''' Builds the party tree in three levels. Letterheads become L nodes, postable customer types
    ''' of the zone voucher type become T nodes under each letterhead, and customers from ds_cust1
    ''' become C nodes under each T node.
    ''' </summary>
    Sub fill_treeview_PartyLetterHeadZoneCust()
        ' Without a numeric company and fiscal year the queries below could not be built, so the
        ' tree is left as it is.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub

        Tvw_Party.Nodes.Clear()
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT * from letterheads where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue & "", conn)
        Dim ds As New DataSet
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "letterheads")

        Dim node1, node2 As TreeNode

        ' DoEvents inside the loop keeps the form repainting while each letterhead is filled.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            node1 = New TreeNode
            node1 = Tvw_Party.Nodes.Add("L" & ds.Tables(0).Rows(i).Item("LetterHead_id"), ds.Tables(0).Rows(i).Item("LetterHead_name"))
            Application.DoEvents()
            ' The customer type query does not use the letterhead, so the same list of types is
            ' repeated under every letterhead; only the customers added below differ by
            ' letterhead.
            Dim cmd1 As New MySql.Data.MySqlClient.MySqlCommand("SELECT * from customer_type where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=" & zone_VoucherTypeId & " and ispostable=1 order by customertype_name ", conn)
            Dim ds1 As New DataSet
            Dim da1 As New MySql.Data.MySqlClient.MySqlDataAdapter
            da1.SelectCommand = cmd1
            da1.Fill(ds1, "customer_type")
            For j As Integer = 0 To ds1.Tables(0).Rows.Count - 1
                node2 = New TreeNode
                node2 = node1.Nodes.Add("T" & ds1.Tables(0).Rows(j).Item("customertype_id"), ds1.Tables(0).Rows(j)!customertype_name)

                ' Must be called after node2 is added to node1, because the filter reads the
                ' letterhead id from node2.Parent.
                Fill2_Node_Level_PartyLetterHeadZoneCust(node2)
            Next
        Next
        Tvw_Party.CollapseAll()
    End Sub
    ''' <summary>
    ''' Filters the preloaded ds_cust1 rather than querying. For node "T12" under "L3", Mid strips
    ''' the prefixes and the filter becomes "zone_id=12 and LetterHead_id=3". Each matching customer
    ''' is added as "C" &amp; customer_id, with a label of name-address1 (display_id).
    ''' </summary>
    Private Sub Fill2_Node_Level_PartyLetterHeadZoneCust(ByVal Node_1 As TreeNode)
        Cursor = Cursors.AppStarting
        ' Setting RowFilter changes the shared DefaultView of ds_cust1, so that view stays
        ' filtered to the last node filled.
        ds_cust1.Tables(0).DefaultView.RowFilter = "zone_id=" & Mid(Node_1.Name, 2) & " and LetterHead_id=" & Mid(Node_1.Parent.Name, 2)
        If ds_cust1.Tables(0).DefaultView.Count > 0 Then
            Dim n3 As TreeNode

            For j As Integer = 0 To ds_cust1.Tables(0).DefaultView.Count - 1
                n3 = New TreeNode
                n3 = Node_1.Nodes.Add("C" & ds_cust1.Tables(0).DefaultView(j)!customer_id, ds_cust1.Tables(0).DefaultView(j)!customer_name & "-" & ds_cust1.Tables(0).DefaultView(j)!customer_address1 & " (" & ds_cust1.Tables(0).DefaultView(j)!display_id & ")")
            Next
        End If

        Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Collapses the tree first, then walks every node so that only the chosen customer stays
    ''' highlighted.
    ''' </summary>
    Private Sub SlcMultiCombo_Party_AfterSelectEvent() Handles SlcMultiCombo_Party.AfterSelectEvent
        Tvw_Party.CollapseAll()
        CallRecursive_Party(Tvw_Party, SlcMultiCombo_Party.MyId)
    End Sub
    ''' <summary>
    ''' Reloads the picker's rows each time it drops down, so the search text in MyText and the
    ''' active-party choice are applied at that moment.
    ''' </summary>
    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Party.Dropdown
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customer_id as 'Id', customer_name as Name " & _
                                                                    "FROM customers " & _
                                                                    "WHERE VoucherType_Id=" & Party_VoucherTypeId & _
                                                                    " and companies_id=" & Cmb_Companies.SelectedValue & _
                                                                    " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                                                    " and " & "customer_name like @name" & _
                                                                    IIf(Cmb_ActiveParty.SelectedIndex = 2, "", " and customers.active=" & Cmb_ActiveParty.SelectedIndex), conn)
        ' Quotes are removed and the text is wrapped in % signs, so typing "ali" matches any
        ' customer name containing "ali".
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Party.MyText, "'", "") & "%")
        Dim DT As New DataTable
        Dim DA As New MySql.Data.MySqlClient.MySqlDataAdapter
        DA.SelectCommand = cmd
        DA.Fill(DT)
        SlcMultiCombo_Party.Table = DT
        ' DisplayMember is set to the id column, while both Id and Name are shown as columns.
        SlcMultiCombo_Party.DisplayMember = "id"
        SlcMultiCombo_Party.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' The Long id becomes the String parameter of PrintRecursive_Party, so 42 is compared as the
    ''' key "C42".
    ''' </summary>
    Private Sub CallRecursive_Party(ByVal aTreeView As TreeView, ByVal txt As Long)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive_Party(n, txt)
        Next
    End Sub
    ''' <summary>
    ''' Every node that does not match is reset to white, which clears the highlight left by an
    ''' earlier selection.
    ''' </summary>
    Private Sub PrintRecursive_Party(ByVal n As TreeNode, ByVal txt As String)
        Dim aNode As TreeNode
        ' Only the customer node whose key is "C" followed by this number matches and gets
        ' checked and highlighted.
        If n.Name = "C" & txt Then
            Tvw_Party.SelectedNode = n
            ' Setting Checked raises AfterCheck, which also checks every child of this node.
            n.Checked = True
            n.BackColor = Color.Aquamarine
        Else
            n.BackColor = Color.White
        End If
        For Each aNode In n.Nodes
            PrintRecursive_Party(aNode, txt)
        Next
    End Sub
    ''' <summary>
    ''' Gives every descendant the checked state of the node the user changed.
    ''' </summary>
    Private Sub Tvw_Party_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_Party.AfterCheck
        OuterSelectRecursive_Party(e.Node.Nodes, e.Node.Checked)
    End Sub
    Private Sub OuterSelectRecursive_Party(ByVal sNode As TreeNodeCollection, ByVal Status As Boolean)
        Dim n As TreeNode
        For Each n In sNode
            InnerSelectRecursive_Party(n, Status)
        Next

    End Sub
    ''' <summary>
    ''' Each Checked change made here raises AfterCheck again for that node, so deeper levels are
    ''' visited more than once. The end state is still that every descendant matches the parent.
    ''' </summary>
    Private Sub InnerSelectRecursive_Party(ByVal n As TreeNode, ByVal status As Boolean)
        n.Checked = status
        Dim aNode As TreeNode
        For Each aNode In n.Nodes
            InnerSelectRecursive_Party(aNode, status)
        Next
    End Sub
    ''' <summary>
    ''' Collects the checked customers and derives SelectedItems from their sales. Only C nodes
    ''' count, so a checked letterhead or type contributes only through the customers under it.
    ''' </summary>
    Private Sub getSelectedParties(ByVal sNode As TreeView)
        SelectedParties = ""
        Dim n As TreeNode
        For Each n In sNode.Nodes
            LoopThruSelectedParties(n)
        Next
        ' Drops the leading comma added by LoopThruSelectedParties, so ",5,9" becomes "5,9".
        SelectedParties = Mid(SelectedParties, 2)
        SelectedItems = ""
        ' With no party checked, SelectedItems is left empty and no query runs.
        If SelectedParties = "" Then Exit Sub
        ' Finds the distinct item ids on sale tax lines for these customers, limited to voucher
        ' types flagged QtyPositve=1 for this company, fiscal year and party voucher type.
        Dim DA As DataSet = MyDataSet("select distinct item_id from saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join vouchertype_trans on saletax_m.companies_id=vouchertype_trans.Company_Id and saletax_m.FiscalYear_Id=vouchertype_trans.FiscalYear_Id and saletax_m.vouchertype_id=vouchertype_trans.vouchertype_id where vouchertype_trans.QtyPositve=1 and saletax_m.companies_id=" & Cmb_Companies.SelectedValue & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_trans.Party_VoucherTypeId=" & Party_VoucherTypeId & " and saletax_m.customer_id in (" & SelectedParties & ")", "saletax_m")
        If DA.Tables(0).Rows.Count > 0 Then
            For i As Integer = 0 To DA.Tables(0).Rows.Count - 1
                SelectedItems = SelectedItems & "," & DA.Tables(0).Rows(i).Item(0)
            Next
            ' Removes the leading comma, so ",7,8" becomes "7,8".
            SelectedItems = Mid(SelectedItems, 2, Len(SelectedItems))
        End If

    End Sub
    Private Sub LoopThruSelectedParties(ByVal n As TreeNode)
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then SelectedParties += "," & Mid(n.Name, 2)
        Dim aNode As TreeNode
        For Each aNode In n.Nodes
            LoopThruSelectedParties(aNode)
        Next
    End Sub
    ''' <summary>
    ''' Switches from the single location combo to the checked list and fills the list at once with
    ''' the current filter text.
    ''' </summary>
    Private Sub Pic_Party_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Location.Click
        Tlp_Location_n.Visible = True
        Tlp_Location.Visible = False
        Txt_Party_n_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Switches back to the single location combo. The report then prunes by the combo's id instead
    ''' of the list's checked items.
    ''' </summary>
    Private Sub Pic_Party_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Location_n.Click
        Tlp_Location.Visible = True
        Tlp_Location_n.Visible = False
    End Sub
    Private Sub Txt_Party_n_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Location_n.TextChanged
        ' Only customer types of LocationVoucherType_Id whose names contain the typed text are
        ' listed, sorted by name.
        FillListBox(Lst_Location_n, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " WHERE  customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & LocationVoucherType_Id & ") and customertype_name like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Replace(Txt_Location_n.Text, "'", "")) & "%' order by customertype_name", "")

    End Sub
#End Region

#Region "Afermath"

    ''' <summary>
    ''' Loads only postable location types whose names contain the search text into the location
    ''' picker.
    ''' </summary>
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name " & _
                                                                    "FROM customer_type " & _
                                                                    "WHERE  customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & LocationVoucherType_Id & ") and customertype_name like @name", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Location.MyText, "'", "") & "%")
        Dim DT As New DataTable
        Dim DA As New MySql.Data.MySqlClient.MySqlDataAdapter
        DA.SelectCommand = cmd
        DA.Fill(DT)
        SlcMultiCombo_Location.Table = DT
        SlcMultiCombo_Location.DisplayMember = "id"
        SlcMultiCombo_Location.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Order matters here. The procedure first fills tmp_stkricebalance for all locations and
    ''' items, because it is passed 0 for location, item, crop and brand. Then the rows outside the
    ''' user's choices are deleted, and only then is the report shown.
    ''' </summary>
    Private Sub Process_StockTrial_Rice_V3(ByVal Rpt As Object)

        Dim MyReport As Object = Nothing

        Dim crParameterDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim crParameterFields As CrystalDecisions.Shared.ParameterFields
        Dim crParameterField As CrystalDecisions.Shared.ParameterField
        Dim SelectedLocationIdString As String = ""
        ' Checked locations count only while the list panel is visible. Each checked entry is read
        ' through its customertype_id column, giving a string such as "3,8".
        If Tlp_Location_n.Visible Then
            For Each SelectedLocationId In Lst_Location_n.CheckedItems
                SelectedLocationIdString = IIf(Len(SelectedLocationIdString) = 0, SelectedLocationId("customertype_id").ToString, SelectedLocationIdString & "," & SelectedLocationId("customertype_id").ToString)
            Next
        End If

        crParameterFields = New CrystalDecisions.Shared.ParameterFields
        crParameterField = New CrystalDecisions.Shared.ParameterField
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

        crParameterField.ParameterFieldName = "v_dtto"
        ' The report's v_dtto parameter gets the To date in the format returned by MySqlDateTime.
        crParameterDiscreteValue.Value = MySqlDateTime(Dt_To.Value)
        crParameterField.CurrentValues.Add(crParameterDiscreteValue)
        crParameterFields.Add(crParameterField)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = crParameterFields

        ' The article check below relies on SelectedItems as left by getSelectedItems, and it
        ' returns before the procedure runs if no article is selected.
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Please select atleast one article")
            Return
        End If


        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("proc_stkRiceBal", conn)
        With cmd
            .CommandType = CommandType.StoredProcedure
            ' A CommandTimeout of 0 lets the procedure run without a time limit.
            .CommandTimeout = 0
            Dim ParamUserId As MySql.Data.MySqlClient.MySqlParameter = .Parameters.Add("v_user_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim ParamCompanyId As MySql.Data.MySqlClient.MySqlParameter = .Parameters.Add("v_company_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim ParamFiscalYearId As MySql.Data.MySqlClient.MySqlParameter = .Parameters.Add("v_fiscalyear_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim ParamLocationId As MySql.Data.MySqlClient.MySqlParameter = .Parameters.Add("v_location_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim ParamItemId As MySql.Data.MySqlClient.MySqlParameter = .Parameters.Add("v_item_id", MySql.Data.MySqlClient.MySqlDbType.Text)
            Dim ParamCustomerCropId As MySql.Data.MySqlClient.MySqlParameter = .Parameters.Add("v_crop_id", MySql.Data.MySqlClient.MySqlDbType.Int16)
            Dim ParamCustomerBrandId As MySql.Data.MySqlClient.MySqlParameter = .Parameters.Add("v_brand_id", MySql.Data.MySqlClient.MySqlDbType.Int16)


            ParamUserId.Value = CurrentUser_Id
            ParamCompanyId.Value = Cmb_Companies.SelectedValue
            ParamFiscalYearId.Value = Cmb_FiscalYear.SelectedValue
            ParamLocationId.Value = 0
            ParamItemId.Value = 0
            ParamCustomerCropId.Value = 0
            ParamCustomerBrandId.Value = 0

            .ExecuteNonQuery()
        End With
        ' In list mode, keeps only this user's rows whose location is among the checked ones. With
        ' nothing checked, no location rows are removed.
        If SelectedLocationIdString.Length > 0 And Tlp_Location_n.Visible = True Then
            ExecuteQuery("delete from tmp_stkricebalance where user_id=" & CurrentUser_Id & " and location_id not in (" & SelectedLocationIdString & ")")
        End If
        ' In combo mode, keeps only the picked location, and only when the picker holds an id
        ' above zero.
        If MyConvertToDecimal(SlcMultiCombo_Location.MyId) > 0 And Tlp_Location_n.Visible = False Then
            ExecuteQuery("delete from tmp_stkricebalance where user_id=" & CurrentUser_Id & " and location_id not in (" & SlcMultiCombo_Location.MyId & ")")
        End If
        If SelectedItems.Length > 0 Then
            ' Keeps only the selected articles. Rows are always limited to this user's user_id.
            ExecuteQuery("delete from tmp_stkricebalance where user_id=" & CurrentUser_Id & " and article_id not in (" & SelectedItems & ")")
        End If
        MyReport = Rpt

        ' The selection formula shows only the current user's rows, so other users' data in the
        ' shared table stays out of this report.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stkricebalance.user_Id}=" & CurrentUser_Id
        Frm_PrintPreview.rpt_Viewer.ReportSource = MyReport
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()


    End Sub


#End Region


End Class
