' Builds and searches a customer tree for a ledger report form, and runs report and WhatsApp
' balance actions from it. The tree's top level is letterhead rows, the middle level is customer
' types, and customers are the leaves. The leaves come from the form's preloaded ds_cust1 table by
' changing its default view's RowFilter, so that shared view state decides which customers attach
' to each node. Every node name is a one-letter prefix plus an id, and Mid(name, 2) strips the
' prefix back off. The button handlers run the same "Search" rights query and default three combos
' before doing their work.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds customer leaves under a customer-type node whose parent is a letterhead node. For
    ''' example, parent "L4" and node "T12" give the filter "LetterHead_id=4 and
    ''' customertype_id=12". Each leaf is named "C" plus customer_coaid and shows "name-address
    ''' (display_id)".
    ''' </summary>
    Private Sub Fill2_Node_Level_2(ByVal Node_1 As TreeNode)
        Me.Cursor = Cursors.AppStarting
        ' The RowFilter on ds_cust1's default view is shared state, and each call replaces the
        ' filter left by the previous call.
        ds_cust1.Tables(0).DefaultView.RowFilter = "LetterHead_id=" & Mid(Node_1.Parent.Name, 2) & " and customertype_id=" & Mid(Node_1.Name, 2)
        If ds_cust1.Tables(0).DefaultView.Count > 0 Then
            For i = 0 To ds_cust1.Tables(0).DefaultView.Count - 1
                Dim Node_2 As New TreeNode
                Node_2 = Node_1.Nodes.Add("C" & ds_cust1.Tables(0).DefaultView(i).Item("customer_coaid"), ds_cust1.Tables(0).DefaultView(i).Item("customer_name") & "-" & ds_cust1.Tables(0).DefaultView(i).Item("customer_address1") & " (" & ds_cust1.Tables(0).DefaultView(i).Item("display_id") & ")")
            Next
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Highlights the tree node for the building id picked in the combo.
    ''' </summary>
    Private Sub SlcMultiCombo_Building_AfterSelectEvent() Handles SlcMultiCombo_Building.AfterSelectEvent
        CallRecursive_Building(Tvw_COA, SlcMultiCombo_Building.MyId)
    End Sub

    Private Sub SlcMultiCombo_Building_Dropdown() Handles SlcMultiCombo_Building.Dropdown
        ' The combo is only filled when Multidimensional_Address is 1. Otherwise its current Table
        ' is left as it is.
        If Multidimensional_Address = 1 Then
            Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.company_id = " & Cmb_Companies.SelectedValue & " and customertype_name like concat('%', @search, '%') and vouchertype_id=" & BuildingVoucherType_Id, conn)
            ' The search text goes in as a parameter with single quotes stripped, and LIKE wraps
            ' it in % on both sides, so an empty text matches every customer type of the building
            ' voucher type.
            cmd.Parameters.AddWithValue("@search", Replace(SlcMultiCombo_Building.MyText, "'", ""))
            Dim dt As New DataTable
            Dim da As New MySqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(dt)
            SlcMultiCombo_Building.Table = dt
            SlcMultiCombo_Building.DisplayMember = "id"
            SlcMultiCombo_Building.ColumnsToDisplay = {"Id", "Name"}
        End If
    End Sub

    ''' <summary>
    ''' Starts a depth-first walk from each root node, so every node in the tree is visited.
    ''' </summary>
    Private Sub CallRecursive_Building(ByVal aTreeView As TreeView, ByVal txt As String)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive_Building(n, txt)
        Next
    End Sub

    ''' <summary>
    ''' A node matches when its name is "B" followed by the id. A matching node is selected and
    ''' painted aquamarine, and every other node is reset to white, which clears earlier highlights.
    ''' If several nodes match, the last one visited stays selected. Account_Found is only set to
    ''' True here, never cleared.
    ''' </summary>
    Private Sub PrintRecursive_Building(ByVal n As TreeNode, ByVal txt As String)
        If n.Name = "B" & txt Then
            Tvw_COA.SelectedNode = n
            n.BackColor = Color.Aquamarine
            Account_Found = True
        Else
            n.BackColor = Color.White
        End If
        Dim aNode As TreeNode
        For Each aNode In n.Nodes
            PrintRecursive_Building(aNode, txt)
        Next
    End Sub

    Public Sub fill_treeview_LetterHeadZoneCust()
        ' Leaves the tree untouched unless both the company and the fiscal-year selections are
        ' numeric.
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Tvw_COA.Nodes.Clear()
        Dim cmd As New MySqlCommand("SELECT * from letterheads where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue, conn)
        Dim ds_groups As New DataSet
        Dim da_groups As New MySqlDataAdapter
        da_groups.SelectCommand = cmd
        da_groups.Fill(ds_groups, "letterheads")

        ' Each letterhead row becomes a root node named "L" plus its id. Application.DoEvents lets
        ' the form repaint between letterheads.
        For i_group = 0 To ds_groups.Tables(0).Rows.Count - 1
            Dim Node_1 As New TreeNode
            Node_1 = Tvw_COA.Nodes.Add("L" & ds_groups.Tables(0).Rows(i_group)("LetterHead_id"), ds_groups.Tables(0).Rows(i_group)("LetterHead_name"))
            Application.DoEvents()
            ' The same zone query runs for every letterhead, so each zone appears under every
            ' letterhead. Its customers are narrowed by both ids in the leaf filter.
            Dim cmd2 As New MySqlCommand("SELECT * from customer_type where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Companies.SelectedValue & " and vouchertype_id=" & zone_VoucherTypeId & " and ispostable=1 order by customertype_name ", conn)
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter
            da.SelectCommand = cmd2
            da.Fill(ds, "customer_type")
            For i = 0 To ds.Tables(0).Rows.Count - 1
                Dim node As New TreeNode
                node = Node_1.Nodes.Add("T" & ds.Tables(0).Rows(i)("customertype_id"), ds.Tables(0).Rows(i)("customertype_name"))
                Fill2_Node_Level_LetterHeadZoneCust(node)
            Next
        Next
        ' The tree ends fully collapsed after a rebuild.
        Tvw_COA.CollapseAll()
    End Sub
    ''' <summary>
    ''' Works like Fill2_Node_Level_2, but the middle node's id is matched against zone_id instead
    ''' of customertype_id. For example, "T7" under "L2" gives "zone_id=7 and LetterHead_id=2".
    ''' </summary>
    Private Sub Fill2_Node_Level_LetterHeadZoneCust(ByVal Node_1 As TreeNode)
        Me.Cursor = Cursors.AppStarting
        ds_cust1.Tables(0).DefaultView.RowFilter = "zone_id=" & Mid(Node_1.Name, 2) & " and LetterHead_id=" & Mid(Node_1.Parent.Name, 2)
        If ds_cust1.Tables(0).DefaultView.Count > 0 Then
            For i = 0 To ds_cust1.Tables(0).DefaultView.Count - 1
                Dim Node_2 As New TreeNode
                Node_2 = Node_1.Nodes.Add("C" & ds_cust1.Tables(0).DefaultView(i).Item("customer_coaid"), ds_cust1.Tables(0).DefaultView(i).Item("customer_name") & "-" & ds_cust1.Tables(0).DefaultView(i).Item("customer_address1") & " (" & ds_cust1.Tables(0).DefaultView(i).Item("display_id") & ")")
            Next
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SlcMultiCombo_Rep_Dropdown() Handles SlcMultiCombo_Rep.Dropdown

        ' rep_VoucherTypeId is placed inside IN (...), so it can hold one id or a comma-separated
        ' list of ids.
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.company_id=" & Cmb_Companies.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & rep_VoucherTypeId & ") and customertype_name like concat('%', @search, '%')", conn)
        cmd.Parameters.AddWithValue("@search", Replace(SlcMultiCombo_Rep.MyText, "'", ""))
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_Rep.Table = dt
        SlcMultiCombo_Rep.DisplayMember = "id"
        SlcMultiCombo_Rep.ColumnsToDisplay = {"Id", "Name"}
    End Sub


    Private Sub Cmd_ShowSummary2Col_Click(sender As Object, e As EventArgs) Handles Cmd_ShowSummary2Col.Click

        ' Looks up the current user's right_id for the "Search" access type on the voucher type
        ' held in Me.Tag.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no right row exists, ExecuteScalar returns Nothing, which converts to 0, so a
        ' missing row and a null right_id are both refused.
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Unselected filters get defaults: zero-balance index 0, include-balances index 2 and
        ' active index 1.
        If cmb_Zerobalance.SelectedIndex = -1 Then
            cmb_Zerobalance.SelectedIndex = 0
        End If
        If Cmb_IncludeBalances.SelectedIndex = -1 Then
            Cmb_IncludeBalances.SelectedIndex = 2
        End If
        If Cmb_Active.SelectedIndex = -1 Then
            Cmb_Active.SelectedIndex = 1
        End If
        Setup_Cb2Col_v4(New Dsr_TrialCustCBonly_2_Summary)
    End Sub

    Private Sub Cmd_ShowBalancesWA_Click(sender As Object, e As EventArgs) Handles Cmd_ShowBalancesWA.Click


        ' Uses the same rights check and combo defaults as the summary button before sending
        ' messages.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If cmb_Zerobalance.SelectedIndex = -1 Then
            cmb_Zerobalance.SelectedIndex = 0
        End If
        If Cmb_IncludeBalances.SelectedIndex = -1 Then
            Cmb_IncludeBalances.SelectedIndex = 2
        End If
        If Cmb_Active.SelectedIndex = -1 Then
            Cmb_Active.SelectedIndex = 1
        End If
        ' This runs before the delete below, which uses SelectedItems in its IN list to keep only
        ' the checked accounts.
        getSelectedItems(Tvw_COA)
        Dim cmd2 As MySqlCommand
        ' The stored procedure is called with v_InsertIntoTempTable = 1, and the rows are then
        ' read back from tmp_acctrialclosingbalonly by user_id. A CommandTimeout of 0 lets it run
        ' without a time limit.
        cmd2 = New MySqlCommand("proc_acctrialClosingBalOnly_MultiCurrency_all_v4", conn)
        cmd2.CommandType = CommandType.StoredProcedure
        Dim param = cmd2.Parameters.Add("v_companyid", MySqlDbType.Text)
        param.Value = Cmb_Companies.SelectedValue
        param = cmd2.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        param.Value = Cmb_FiscalYear.SelectedValue
        param = cmd2.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        param.Value = MySqlDateTime(Dt_To.Value)
        param = cmd2.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        param.Value = 1
        param = cmd2.Parameters.Add("v_UserId", MySqlDbType.Int64)
        param.Value = CurrentUser_Id
        param = cmd2.Parameters.Add("v_gl", MySqlDbType.Int16)
        param.Value = GL_Included
        param = cmd2.Parameters.Add("v_inventory", MySqlDbType.Int16)
        param.Value = Inventory_Included
        param = cmd2.Parameters.Add("v_subscription", MySqlDbType.Int16)
        param.Value = Subscription_Included
        param = cmd2.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
        param.Value = FinancialsTable_Name
        cmd2.CommandTimeout = 0
        cmd2.ExecuteNonQuery()

        ' Removes this user's closing-balance rows for accounts that are not in the selection, so
        ' only checked accounts receive a message.
        ExecuteQuery("delete from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")")
        Dim ds As DataSet = MyDataSet("select * from tmp_acctrialclosingbalonly where user_id=" & CurrentUser_Id, "tmp_acctrialclosingbalonly")
        For i = 0 To ds.Tables(0).Rows.Count - 1

            ' Finds the party customer whose chart-of-accounts id matches the balance row. Rows
            ' with no such customer send nothing, but they still get the pause below.
            Dim dsCust As DataSet = MyDataSet("select * from customers where companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Party_VoucherTypeId & " and customer_coaid=" & ds.Tables(0).Rows(i)("coa_id"), "customers")
            If dsCust.Tables(0).Rows.Count > 0 Then

                Dim msgText As String = ""

                ' PrintType7_Id chooses the sms_Strings template and also serves as its row id.
                ' Values other than 6 and 3 leave msgText empty.
                Select Case (PrintType7_Id)

                    Case 6
                        Dim balance As String = MyConvertToCurrency(ds.Tables(0).Rows(i)("balance"))
                        Dim accn As Object = dsCust.Tables(0).Rows(0)("customer_name")
                        Dim accc As Object = dsCust.Tables(0).Rows(0)("Display_Id")
                        Dim date1 As Date = Now
                        Dim dss As DataSet = MyDataSet("select * from sms_Strings where smsString_id=" & PrintType7_Id, "sms_Strings")

                        If dss.Tables(0).Rows.Count > 0 Then
                            msgText = dss.Tables(0).Rows(0)("SmsString_Text")

                            ' Placeholders: @@1 is the formatted balance, @@2 the customer name,
                            ' @@3 the display id and @@4 the current date and time as text.
                            msgText = Replace(msgText, "@@1", balance)
                            msgText = Replace(msgText, "@@2", accn)
                            msgText = Replace(msgText, "@@3", accc)
                            msgText = Replace(msgText, "@@4", date1)
                        End If

                    Case 3
                        Dim balance As String = MyConvertToCurrency(ds.Tables(0).Rows(i)("balance"))
                        Dim accn As Object = dsCust.Tables(0).Rows(0)("customer_name")
                        Dim accc As Object = dsCust.Tables(0).Rows(0)("Display_Id")
                        Dim date1 As Date = Now
                        ' This template also fills @@5 with the trimmed company name shown in the
                        ' combo.
                        Dim Company As String = Trim(Cmb_Companies.Text)

                        Dim dss As DataSet = MyDataSet("select * from sms_Strings where smsString_id=" & PrintType7_Id, "sms_Strings")

                        If dss.Tables(0).Rows.Count > 0 Then
                            msgText = dss.Tables(0).Rows(0)("SmsString_Text")
                            msgText = Replace(msgText, "@@1", balance)
                            msgText = Replace(msgText, "@@2", accn)
                            msgText = Replace(msgText, "@@3", accc)
                            msgText = Replace(msgText, "@@4", date1)
                            msgText = Replace(msgText, "@@5", Company)

                        End If
                End Select
                ' Only API type 1 sends the message, to the customer's cell number with
                ' WA_api_Param1. If no template row was found, msgText is still empty when it is
                ' passed.
                If WA_api_TypeId = 1 Then
                    WhatsApp_Text2(msgText, dsCust.Tables(0).Rows(0)("customer_cellno"), WA_api_Param1)
                End If
            End If
            ' Waits 7 seconds between rows and skips the wait after the last row. For example, 3
            ' rows wait 14 seconds in total, and the form does not respond during each wait.
            If i <> ds.Tables(0).Rows.Count - 1 Then
                Threading.Thread.Sleep(7000)
            End If
        Next
        ' Reached only after every row has been processed.
        MsgBox("Done")
    End Sub

    Private Sub Cmd_ShowLedgerWA_Click(sender As Object, e As EventArgs) Handles Cmd_ShowLedgerWA.Click

        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If cmb_Zerobalance.SelectedIndex = -1 Then
            cmb_Zerobalance.SelectedIndex = 0
        End If
        If Cmb_IncludeBalances.SelectedIndex = -1 Then
            Cmb_IncludeBalances.SelectedIndex = 2
        End If
        If Cmb_Active.SelectedIndex = -1 Then
            Cmb_Active.SelectedIndex = 1
        End If
        ' Only ledger print type 3 produces output, passing "WA" to Setup_Ledger_v4. Any other
        ' value ends the click silently after the rights check.
        If PrintType1_Id = 3 Then 'Drdc Sorted
            Setup_Ledger_v4(sender, New Dsr_LedgerAccDrCrSorted_YellowBlack, "WA")
        End If

    End Sub

End Class
