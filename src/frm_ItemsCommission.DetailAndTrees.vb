' Builds the customer, item and rep selection trees on the commission form, turns their checked
' nodes into comma-separated id lists, and writes or removes the matching link rows in
' items_commission_cust, items_commission_item and items_commission_rep. The getSelectedTVW
' routines fill the form-level strings SelectedTVWcust, SelectedTVWitems and SelectedTVWreps, and
' Save_Detail reads them, so those routines must run before saving. Delete_Detail clears every
' link row for the id in Txt_ItemCommissionId. fill_tvwCust loads customers into the shared
' Ds_Coa, and Fill_Node_Level_Cust filters Ds_Coa for each type node it adds.
Imports MySql.Data.MySqlClient

Partial Public Class frm_ItemsCommission
    Inherits System.Windows.Forms.Form

#Region "Codes Detail"


    ''' <summary>
    ''' Inserts one row per selected id into each of the three link tables, each paired with the
    ''' commission id from Txt_ItemCommissionId; a selection string that is empty skips its table
    ''' entirely.
    ''' </summary>
    Private Sub Save_Detail()
        Dim str_Field, str_Value, cmd
        Dim Arr(,), Arr2(,) As Object
        Dim I1, I2 As Integer
        Dim Tmp1() As String
        Dim i As Integer

        If Len(SelectedTVWcust) > 0 Then
            Tmp1 = (SelectedTVWcust.Split(","))
            For i = LBound(Tmp1) To UBound(Tmp1)
                ' Row 0 of Arr holds column names and row 1 their values; only columns 0 and 1 are
                ' filled and read.
                Arr = New Object(2, 2) {}
                Arr(0, 0) = "ItemCommission_Id"
                Arr(1, 0) = Txt_ItemCommissionId.Text
                Arr(0, 1) = "Cust_Id"
                Arr(1, 1) = Tmp1(i)

                str_Field = ""
                str_Value = ""
                For I1 = 0 To 1
                    ' The IIf adds a comma only once a name is already present, so for Tmp1 =
                    ' {"12","15"} each pass gives "ItemCommission_Id,Cust_Id" and
                    ' "@ItemCommission_Id,@Cust_Id", and two rows are inserted.
                    str_Field = str_Field & IIf(str_Field = "", "", ",") & Arr(0, I1)
                    str_Value = str_Value & IIf(str_Value = "", "", ",") & "@" & Arr(0, I1)
                Next I1
                cmd = New MySqlCommand("insert into items_commission_cust (" & str_Field & ") values (" & str_Value & ")", conn)
                For I1 = 0 To 1
                    ' Parameter names are built from the same column names as the placeholders, so
                    ' each value is bound rather than written into the SQL text.
                    cmd.Parameters.AddWithValue("@" & Arr(0, I1), Arr(1, I1))
                Next I1
                cmd.ExecuteNonQuery()

                Arr = Nothing
            Next i
        End If

        If Len(SelectedTVWitems) > 0 Then
            Tmp1 = (SelectedTVWitems.Split(","))
            For i = LBound(Tmp1) To UBound(Tmp1)
                Arr = New Object(2, 2) {}
                Arr(0, 0) = "ItemCommission_Id"
                Arr(1, 0) = Txt_ItemCommissionId.Text
                Arr(0, 1) = "Item_Id"
                Arr(1, 1) = Tmp1(i)

                str_Field = ""
                str_Value = ""
                For I1 = 0 To 1
                    str_Field = str_Field & IIf(str_Field = "", "", ",") & Arr(0, I1)
                    str_Value = str_Value & IIf(str_Value = "", "", ",") & "@" & Arr(0, I1)
                Next I1
                cmd = New MySqlCommand("insert into items_commission_item (" & str_Field & ") values (" & str_Value & ")", conn)
                For I1 = 0 To 1
                    cmd.Parameters.AddWithValue("@" & Arr(0, I1), Arr(1, I1))
                Next I1
                cmd.ExecuteNonQuery()

                Arr = Nothing
            Next i
        End If

        ' Reps follow the same pattern as customers and items, using the separate Arr2 and I2.
        If Len(SelectedTVWreps) > 0 Then
            Tmp1 = (SelectedTVWreps.Split(","))
            For i = LBound(Tmp1) To UBound(Tmp1)
                Arr2 = New Object(2, 2) {}
                Arr2(0, 0) = "ItemCommission_Id"
                Arr2(1, 0) = Txt_ItemCommissionId.Text
                Arr2(0, 1) = "Rep_Id"
                Arr2(1, 1) = Tmp1(i)

                str_Field = ""
                str_Value = ""
                For I2 = 0 To 1
                    str_Field = str_Field & IIf(str_Field = "", "", ",") & Arr2(0, I2)
                    str_Value = str_Value & IIf(str_Value = "", "", ",") & "@" & Arr2(0, I2)
                Next I2
                cmd = New MySqlCommand("insert into items_commission_rep (" & str_Field & ") values (" & str_Value & ")", conn)
                For I2 = 0 To 1
                    cmd.Parameters.AddWithValue("@" & Arr2(0, I2), Arr2(1, I2))
                Next I2
                cmd.ExecuteNonQuery()

                Arr2 = Nothing
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Removes all customer, item and rep link rows for the current commission id; the id text goes
    ''' through MyConvertToDecimal before it is placed in each delete statement.
    ''' </summary>
    Private Sub Delete_Detail()
        Dim cmd As MySqlCommand

        cmd = New MySqlCommand("delete from items_commission_cust where ItemCommission_Id=" & MyConvertToDecimal(Txt_ItemCommissionId.Text), conn)
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand("delete from items_commission_item where ItemCommission_Id=" & MyConvertToDecimal(Txt_ItemCommissionId.Text), conn)
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand("delete from items_commission_rep where ItemCommission_Id=" & MyConvertToDecimal(Txt_ItemCommissionId.Text), conn)
        cmd.ExecuteNonQuery()

    End Sub

#End Region

#Region "items_selected"

    ''' <summary>
    ''' Walks every root of the tree and collects the ids of checked customer-level nodes into
    ''' SelectedTVWitems.
    ''' </summary>
    Private Sub getSelectedTVWItems(ByVal sNode As TreeView)
        SelectedTVWitems = ""
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedTVWItems(n)
        Next
        ' Each id is appended with a leading comma, so the first character is dropped: ",12,15"
        ' becomes "12,15", and an empty result stays empty so Save_Detail skips it.
        SelectedTVWitems = Mid(SelectedTVWitems, 2, Len(SelectedTVWitems))
    End Sub

    Private Sub LoopThruSelectedTVWItems(ByVal n As TreeNode)
        ' Only nodes whose Name starts with "C" are collected, so checked "T" group nodes add
        ' nothing; "C42" contributes "42". The recursion then visits every descendant.
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then SelectedTVWitems &= "," & Mid(n.Name, 2)
        For Each childNode As TreeNode In n.Nodes
            LoopThruSelectedTVWItems(childNode)
        Next
    End Sub


    ''' <summary>
    ''' Same collection as for items, filling SelectedTVWreps instead.
    ''' </summary>
    Private Sub getSelectedTVWreps(ByVal sNode As TreeView)
        SelectedTVWreps = ""
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedTVWreps(n)
        Next
        SelectedTVWreps = Mid(SelectedTVWreps, 2, Len(SelectedTVWreps))
    End Sub

    Private Sub LoopThruSelectedTVWreps(ByVal n As TreeNode)
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then SelectedTVWreps &= "," & Mid(n.Name, 2)
        For Each childNode As TreeNode In n.Nodes
            LoopThruSelectedTVWreps(childNode)
        Next
    End Sub

    ''' <summary>
    ''' Shared by both item radio buttons: the item panel shows only in selected mode, its height
    ''' fills what remains of FlowLayoutPanel1 less a 5-pixel margin, and the tree fills the panel
    ''' below its label.
    ''' </summary>
    Private Sub Radio_SelectedItems_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_SelectedItems.CheckedChanged, Radio_AllItems.CheckedChanged
        Flp_Items.Visible = Radio_SelectedItems.Checked
        Flp_Items.Height = FlowLayoutPanel1.Height - Flp_Items.Top - 5
        Tvw_ItemsSelected.Height = Flp_Items.Height - Lbl_SelectedItems.Top - Lbl_SelectedItems.Height - 5
        ' Reloads the item tree whenever selected mode is switched on.
        If Radio_SelectedItems.Checked Then Cmd_SelectedRefreshItems_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Same layout and refresh logic as for items, applied to the rep panel and tree.
    ''' </summary>
    Private Sub Radio_SelectedReps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_SelectedReps.CheckedChanged, Radio_AllReps.CheckedChanged
        Flp_Reps.Visible = Radio_SelectedReps.Checked
        Flp_Reps.Height = FlowLayoutPanel1.Height - Flp_Reps.Top - 5
        Tvw_RepsSelected.Height = Flp_Reps.Height - Lbl_SelectedReps.Top - Lbl_SelectedReps.Height - 5
        If Radio_SelectedReps.Checked Then Cmd_RefreshRep_Click(sender, e)

    End Sub


#End Region

#Region "Cust selected"

    ''' <summary>
    ''' Same layout and refresh logic as for items, applied to the customer panel and tree.
    ''' </summary>
    Private Sub Radio_SelectedCust_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_SelectedCust.CheckedChanged, Radio_AllCust.CheckedChanged
        Flp_Cust.Visible = Radio_SelectedCust.Checked
        Flp_Cust.Height = FlowLayoutPanel1.Height - Flp_Cust.Top - 5
        Tvw_CustSelected.Height = Flp_Cust.Height - Lbl_SelectedCust.Top - Lbl_SelectedCust.Height - 5
        If Radio_SelectedCust.Checked Then Cmd_SelectedRefreshCust_Click(sender, e)

    End Sub

    Private Sub Cmd_SelectedRefreshCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_SelectedRefreshCust.Click
        fill_tvwCust("", "", Tvw_CustSelected)
    End Sub

    ''' <summary>
    ''' Fills tvw with customer-type nodes named "T" plus the type id, each holding customer nodes
    ''' named "C" plus the customer id. filtr is placed between customer_id and a parenthesised id
    ''' list: filtr "in" with Cust_ids "3,7" adds " and customer_id in (3,7) ", and an empty
    ''' Cust_ids becomes "(0)".
    ''' </summary>
    Public Sub fill_tvwCust(ByVal filtr As String, ByVal Cust_ids As String, ByVal tvw As TreeView)
        Dim I As Integer
        Dim Rs As DataSet
        Dim Da As MySqlDataAdapter
        Dim rw_Type As TreeNode
        Dim sql_Type As MySqlCommand
        Me.Cursor = Cursors.WaitCursor
        tvw.Nodes.Clear()

        ' sql_Coa, Ds_Coa and Da_Coa are form-level, so Fill_Node_Level_Cust can read the
        ' customers loaded here.
        sql_Coa = New MySqlCommand("SELECT customer_id, customer_name,zone_id from customers where active=1 and companies_id=@companies_id and fiscalyear_id=@fiscalyear_id AND vouchertype_id=" & Cust_VouchertypeId & IIf(Len(filtr) = 0, "", " and customer_id " & filtr & " (" & IIf(Len(Cust_ids) = 0, "0", Cust_ids) & ") ") & " order by customer_name ", conn)
        sql_Coa.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        sql_Coa.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Ds_Coa = New DataSet
        Da_Coa = New MySqlDataAdapter
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, "customers")

        sql_Type = New MySqlCommand("SELECT * from customer_type where ispostable=1 and VoucherType_Id=" & ZoneVoucherType_Id & " and customer_type.company_id=@company_id and customer_type.fiscalyear_Id=@fiscalyear_Id   order by customertype_name ", conn)
        sql_Type.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        sql_Type.Parameters.AddWithValue("@fiscalyear_Id", Cmb_FiscalYear.SelectedValue)
        Rs = New DataSet
        Da = New MySqlDataAdapter
        Da.SelectCommand = sql_Type
        Da.Fill(Rs, "customer_type")
        For I = 0 To Rs.Tables(0).Rows.Count - 1
            ' Stops adding further type nodes while the refresh button's caption reads "&Refresh".
            If Cmd_SelectedRefreshCust.Text = "&Refresh" Then Exit For
            rw_Type = New TreeNode
            rw_Type = tvw.Nodes.Add("T" & Rs.Tables(0).Rows(I)("customertype_id"), Rs.Tables(0).Rows(I)("customertype_name"))
            Fill_Node_Level_Cust(rw_Type)
        Next I
        Me.Cursor = Cursors.Arrow
        tvw.CollapseAll()
    End Sub

    Private Sub Fill_Node_Level_Cust(ByVal Node_1 As TreeNode)
        Dim Node_2 As TreeNode
        Dim I As Integer

        ' Strips the "T" to filter customers whose zone_id equals the type id, so a type node
        ' named "T5" receives the customers with zone_id 5; customers whose zone_id matches no
        ' loaded type get no node.
        Ds_Coa.Tables(0).DefaultView.RowFilter = "zone_id=" & Mid(Node_1.Name, 2)
        For I = 0 To Ds_Coa.Tables(0).DefaultView.Count - 1

            Node_2 = New TreeNode
            Node_2 = Node_1.Nodes.Add("C" & Ds_Coa.Tables(0).DefaultView(I)("customer_id"), Ds_Coa.Tables(0).DefaultView(I)("customer_name"))
        Next I
    End Sub

    ''' <summary>
    ''' Checks only the top-level nodes; any change to their children comes from the AfterCheck
    ''' handler.
    ''' </summary>
    Private Sub Cmd_SelectedCustSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SelectedCustSelectAll.Click
        For Each rw As TreeNode In Tvw_CustSelected.Nodes
            rw.Checked = True
        Next
    End Sub

    Private Sub Cmd_SelectedCustSelectNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SelectedCustSelectNone.Click
        For Each rw As TreeNode In Tvw_CustSelected.Nodes
            rw.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Each click moves DateCase one step through 0, 1, 2, 3 and back to 0, then applies the new
    ''' range; any other value is left unchanged.
    ''' </summary>
    Private Sub Lbl_StartingDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl_StartingDate.Click
        If DateCase = 0 Then
            DateCase = 1
            ToggleDateCase()
        ElseIf DateCase = 1 Then
            DateCase = 2
            ToggleDateCase()
        ElseIf DateCase = 2 Then
            DateCase = 3
            ToggleDateCase()
        ElseIf DateCase = 3 Then
            DateCase = 0
            ToggleDateCase()
        End If
    End Sub

    ''' <summary>
    ''' Sets the start and end pickers for DateCase: 0 today, 1 the current month, 2 the current
    ''' calendar year, 3 the fiscal year of Global_FiscalYearId. Each end is set to 23:59:59 of its
    ''' last day; for case 0 that comes from adding one day to today and subtracting one second.
    ''' </summary>
    Private Sub ToggleDateCase()
        Select Case DateCase
            Case 0    ' Daily
                Dt_StartingDate.Value = Today
                Dt_EndingDate.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
            Case 1
                Dt_StartingDate.Value = GetFirstDayOfMonth(Today)
                Dt_EndingDate.Value = GetLastDayOfMonth(Today) & " 23:59:59"
            Case 2
                Dt_StartingDate.Value = New Date(Date.Now.Year, 1, 1)
                Dt_EndingDate.Value = New Date(Date.Now.Year, 12, 31) & " 23:59:59"
            Case 3
                ' When Global_FiscalYearId is not numeric, both pickers keep their earlier values.
                If IsNumeric(Global_FiscalYearId) Then
                    Dim SQL1 As MySqlCommand = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    Dim SQL2 As MySqlCommand = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Global_FiscalYearId, conn)
                    ' The fiscal dates are parsed, reformatted as text and assigned back to the
                    ' pickers, which keeps only the day; the end value has " 23:59:59" appended
                    ' before it is assigned.
                    Dt_StartingDate.Value = Date.Parse(SQL1.ExecuteScalar).ToString("MMM dd, yyyy")
                    Dt_EndingDate.Value = Date.Parse(SQL2.ExecuteScalar).ToString("MMM dd, yyyy") & " 23:59:59"
                End If

        End Select
    End Sub


    ''' <summary>
    ''' Passes the checked node's children and its new checked state to OuterSelectRecursive.
    ''' </summary>
    Private Sub Tvw_CustSelected_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_CustSelected.AfterCheck
        OuterSelectRecursive(e.Node.Nodes, e.Node.Checked)

    End Sub

    ''' <summary>
    ''' Same collection as for items, filling SelectedTVWcust, which Save_Detail writes to
    ''' items_commission_cust.
    ''' </summary>
    Private Sub getSelectedTVWcust(ByVal sNode As TreeView)
        SelectedTVWcust = ""
        For Each n As TreeNode In sNode.Nodes
            LoopThruSelectedTVWcust(n)
        Next
        SelectedTVWcust = Mid(SelectedTVWcust, 2, Len(SelectedTVWcust))
    End Sub

    Private Sub LoopThruSelectedTVWcust(ByVal n As TreeNode)
        If n.Checked And Mid(n.Name, 1, 1) = "C" Then SelectedTVWcust &= "," & Mid(n.Name, 2)
        For Each childNode As TreeNode In n.Nodes
            LoopThruSelectedTVWcust(childNode)
        Next
    End Sub

#End Region

End Class
