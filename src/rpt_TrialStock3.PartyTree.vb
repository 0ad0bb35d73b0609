' Runs stock trial stored procedures that fill per-user temp tables, then shows a Crystal report
' in the shared print preview form, and builds the party tree used to pick customers.
' Cmd_RefreshParty picks a tree layout through fill_treeview_id: zone, building, customer; or
' letterhead, customer type, customer. The upper levels are queried from MySQL node by node, while
' the customer leaves come from ds_cust1, which must already be loaded before a fill runs. Each
' node's Name is a one-letter prefix plus an id, and child builders recover parent ids with
' Mid(Name, 2).
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sent as the text parameter v_IssueReturnVoucherTypeId of the batch procedure.
    ''' </summary>
    Dim baseTrans_VoucherType_Id As String
    ''' <summary>
    ''' Chooses the tree builder run by Cmd_RefreshParty: 1 is the zone/building layout, 2 is the
    ''' letterhead/customer-type layout, 3 is fill_treeview_PartyLetterHeadZoneCust, and any other
    ''' value builds nothing.
    ''' </summary>
    Dim fill_treeview_id As Integer
    ''' <summary>
    ''' Voucher type filter for the top-level customer_type rows in fill_treeview_party.
    ''' </summary>
    Dim zone_VoucherTypeId As Integer
    ''' <summary>
    ''' Voucher type filter for the customers rows that are grouped into building nodes.
    ''' </summary>
    Dim Party_VoucherTypeId As Integer
    ''' <summary>
    ''' Voucher type filter for the customer_type rows placed under every letterhead in
    ''' fill_treeview_Party2.
    ''' </summary>
    Dim CustTypeVouchertype_Id As Integer
    ''' <summary>
    ''' Source of every customer leaf; its first table needs Building_id, zone_id, customertype_id,
    ''' LetterHead_id, customer_id, customer_name, customer_address1 and display_id. Its DefaultView
    ''' RowFilter is overwritten per node and stays at the last node's filter.
    ''' </summary>
    Dim ds_cust1 As DataSet

    Friend WithEvents Cmd_RefreshParty As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs the batch procedure for the chosen company and fiscal year with v_InsertIntoTempTable=1
    ''' and the current user, then shows Rpt as passed in; no parameter fields or selection formula
    ''' are set on the viewer here.
    ''' </summary>
    Private Sub Process_StockTrial_ColdStorage(ByVal Rpt As Object)
        Dim MyRpt As Object = Nothing
        Dim cmd As New MySqlCommand("proc_stkTrialClosingOnly_Batch", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim IssueReturnVoucherTypeQPrm As Object = cmd.Parameters.Add("v_IssueReturnVoucherTypeId", MySqlDbType.Text) : IssueReturnVoucherTypeQPrm.Value = baseTrans_VoucherType_Id
        Dim PrmFiscalyearId As Object = cmd.Parameters.Add("v_FiscalyearId", MySqlDbType.Int64) : PrmFiscalyearId.Value = Cmb_FiscalYear.SelectedValue
        Dim PrmCompanyId As Object = cmd.Parameters.Add("v_CompanyId", MySqlDbType.Int64) : PrmCompanyId.Value = Cmb_Companies.SelectedValue
        Dim PrmInsertIntoTempTable As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64) : PrmInsertIntoTempTable.Value = 1
        Dim PrmUserId As Object = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64) : PrmUserId.Value = CurrentUser_Id


        ' A timeout of 0 makes the command wait with no time limit.
        cmd.CommandTimeout = 0
        ' Runs synchronously, so the preview opens only after the procedure has finished; an error
        ' here propagates and no report is shown.
        cmd.ExecuteNonQuery()

        MyRpt = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = MyRpt
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    ''' <summary>
    ''' columns = 6 selects the four-column procedure proc_stkTrial4Col3, which also takes a from
    ''' date; any other value selects the closing-only procedure.
    ''' </summary>
    Private Sub Process_StockTrial_RalneRex(ByVal Rpt As Object, ByVal Level As Integer, ByVal columns As Integer)
        Dim MyRpt As Object = Nothing


        ' Report parameters: v_dtto is always supplied, v_dtfrom only for the six-column layout.
        Dim Paramfields As New ParameterFields
        Dim ParamField1 As New ParameterField
        Dim PDV As New ParameterDiscreteValue
        ParamField1.ParameterFieldName = "v_dtto"
        PDV.Value = MySqlDateTime(Dt_To.Value)
        ParamField1.CurrentValues.Add(PDV)
        Paramfields.Add(ParamField1)

        If columns = 6 Then
            Dim ParamField2 As New ParameterField
            Dim PDV2 As New ParameterDiscreteValue
            ParamField2.ParameterFieldName = "v_dtfrom"
            PDV2.Value = MySqlDateTime(Dt_From.Value)
            ParamField2.CurrentValues.Add(PDV2)
            Paramfields.Add(ParamField2)
        End If

        ' The viewer parameters are replaced here, before the article check below, so an early
        ' return still leaves them changed.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Paramfields

        Dim cmd As MySqlCommand
        If columns = 6 Then
            cmd = New MySqlCommand("proc_stkTrial4Col3", conn)
        Else
            cmd = New MySqlCommand("proc_stkTrialClosingOnly_RalneRex", conn)
        End If

        cmd.CommandType = CommandType.StoredProcedure

        ' Location id is 0 when the location panel is hidden; otherwise the multi-combo's MyId is
        ' converted with MyConvertToDecimal.
        Dim PrmLocationId As Object = cmd.Parameters.Add("v_LocationId", MySqlDbType.Int64) : PrmLocationId.Value = IIf(Tlp_Location.Visible, MyConvertToDecimal(SlcMultiCombo_Location.MyId), 0)

        ' On the item tab getSelectedItems fills SelectedItems, and an empty selection stops
        ' before any procedure runs. On the party tab getSelectedParties is called and no
        ' emptiness check is made.
        If Tab_Source.SelectedTab Is Tab_SelectItem Then
            getSelectedItems(Tvw_COA)
            If SelectedItems = "" Then
                MsgBox("Please select atleast one article")
                Return
            End If
        ElseIf Tab_Source.SelectedTab Is Tab_SelectParty Then
            getSelectedParties(Tvw_Party)
        End If
        Dim PrmArticleId As Object = cmd.Parameters.Add("v_itemid", MySqlDbType.Text) : PrmArticleId.Value = SelectedItems
        Dim PrmSerial As Object = cmd.Parameters.Add("v_serial", MySqlDbType.Text) : PrmSerial.Value = Txt_Serial.Text
        Dim PrmDtTo As Object = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime) : PrmDtTo.Value = MySqlDateTime(Dt_To.Value)
        ' The combo's SelectedIndex is sent, so the order of its entries is the meaning of the
        ' value; with nothing selected it is -1.
        Dim PrmShowZeroBalance As Object = cmd.Parameters.Add("v_ShowZeroBalance", MySqlDbType.Int16) : PrmShowZeroBalance.Value = Cmb_ShowZeroBalanced.SelectedIndex
        Dim PrmInsertIntoTempTable As Object = cmd.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64) : PrmInsertIntoTempTable.Value = 1
        Dim PrmUserId As Object = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64) : PrmUserId.Value = CurrentUser_Id
        If columns = 6 Then
            Dim PrmDtFrom As Object = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime) : PrmDtFrom.Value = MySqlDateTime(Dt_From.Value)
        End If


        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()

        MyRpt = Rpt

        ' Value footers are hidden when Show Values is "No" or blank; any other text keeps them
        ' visible.
        If Cmb_ShowValues.Text = "No" Or Cmb_ShowValues.Text = "" Then
            MyRpt.ReportDefinition.Sections("GroupFooterSection_ItemCategoryValue").SectionFormat.EnableSuppress = True
            MyRpt.ReportDefinition.Sections("GroupFooterSection_LocationValue").SectionFormat.EnableSuppress = True
            Dim ReportFooter_ValueTotalSEC As CrystalDecisions.CrystalReports.Engine.Section = MyRpt.ReportDefinition.Sections("ReportFooter_ValueTotal")
            ReportFooter_ValueTotalSEC.SectionFormat.EnableSuppress = True
        End If

        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrialclosingonly.user_Id}=" & CurrentUser_Id

        ' The temp tables hold rows keyed by user_Id; the formula keeps only the current user's
        ' rows, and the table name must match the procedure chosen above.
        If columns = 6 Then
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrial_4col.user_Id}=" & CurrentUser_Id
        Else
            Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_stktrialclosingonly.user_Id}=" & CurrentUser_Id
        End If

        Frm_PrintPreview.rpt_Viewer.ReportSource = MyRpt
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    ''' <summary>
    ''' The text doubles as state: it reads "Stop" while a fill runs. A click during a fill, handled
    ''' through DoEvents, sees "Stop", resets the text and returns without starting another fill;
    ''' the fill already running carries on.
    ''' </summary>
    Private Sub Cmd_RefreshParty_Click(sender As Object, e As EventArgs) Handles Cmd_RefreshParty.Click
        If Cmd_RefreshParty.Text = "Stop" Then
            Cmd_RefreshParty.Text = "&Refresh"
        Else
            Cmd_RefreshParty.Text = "Stop"
        End If

        If Cmd_RefreshParty.Text = "Stop" Then

            Select Case fill_treeview_id
                Case 1
                    fill_treeview_party()
                Case 2
                    fill_treeview_Party2()
                Case 3
                    fill_treeview_PartyLetterHeadZoneCust()
            End Select
            ' Restored once the synchronous fill returns.
            Cmd_RefreshParty.Text = "&Refresh"

        End If
    End Sub



    ''' <summary>
    ''' Exits without clearing the tree when company or fiscal year is not numeric. Top nodes are
    ''' postable customer_type rows for zone_VoucherTypeId, sorted by name and named "Z" plus
    ''' customertype_id; each is filled to full depth before the next.
    ''' </summary>
    Sub fill_treeview_party()
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If
        Tvw_Party.Nodes.Clear()
        Dim SQL As String
        SQL = "SELECT * from customer_type where fiscalyear_id=@fiscalyear_id and company_id=@company_id and vouchertype_id=@vouchertype_id and ispostable=1 order by customertype_name "
        Dim cmd As New MySqlCommand(SQL, conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", zone_VoucherTypeId)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "customer_type")
        Dim Node_1 As TreeNode
        Dim i As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Node_1 = New TreeNode
            Node_1 = Tvw_Party.Nodes.Add("Z" & ds.Tables(0).Rows(i)("customertype_id"), ds.Tables(0).Rows(i)("customertype_name"))
            ' Lets the form repaint and handle clicks between top-level nodes.
            Application.DoEvents()
            Fill_Node_Level_party_1(Node_1)
        Next
        ' Collapsed only after every level has been added.
        Tvw_Party.CollapseAll() 'Procedure to fill the nodes and collapse after that
    End Sub
    ''' <summary>
    ''' Adds one node per distinct Building_Id among customers in the zone, with the name taken from
    ''' the matching customer_type row. The zone id comes from the parent name, so "Z12" gives "12".
    ''' Each node is named "B" plus Building_Id.
    ''' </summary>
    Private Sub Fill_Node_Level_party_1(ByVal Node_1 As TreeNode)
        Dim SQL As String
        SQL = "SELECT DISTINCT customers.Building_Id, customer_type.customertype_name FROM customers customers INNER JOIN customer_type customer_type ON (customers.Building_Id = customer_type.customertype_id) where customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@companies_id and customers.vouchertype_id=@vouchertype_id and customers.zone_id=@zone_id order by customer_type.customertype_name "
        Dim cmd As New MySqlCommand(SQL, conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Party_VoucherTypeId)
        cmd.Parameters.AddWithValue("@zone_id", Mid(Node_1.Name, 2))
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "customers")
        Dim Node_2 As TreeNode
        Dim i As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Node_2 = New TreeNode
            Node_2 = Node_1.Nodes.Add("B" & ds.Tables(0).Rows(i)("Building_Id"), ds.Tables(0).Rows(i)("customertype_name"))
            Fill_Node_Level_party_2(Node_2)
        Next
    End Sub
    ''' <summary>
    ''' Filters ds_cust1 for the building and its zone; a node "B7" under "Z12" gives "Building_id=7
    ''' and zone_id=12". Each leaf is named "C" plus customer_id and reads "name-address1
    ''' (display_id)".
    ''' </summary>
    Private Sub Fill_Node_Level_party_2(ByVal Node_1 As TreeNode)
        Me.Cursor = Cursors.AppStarting


        ds_cust1.Tables(0).DefaultView.RowFilter = "Building_id=" & Mid(Node_1.Name, 2) & " and zone_id=" & Mid(Node_1.Parent.Name, 2)
        ' No matching customers leaves the building node with no children.
        If ds_cust1.Tables(0).DefaultView.Count > 0 Then
            Dim Node_2 As TreeNode
            Dim i As Integer
            For i = 0 To ds_cust1.Tables(0).DefaultView.Count - 1
                Node_2 = New TreeNode
                Node_2 = Node_1.Nodes.Add("C" & ds_cust1.Tables(0).DefaultView(i)("customer_id"), ds_cust1.Tables(0).DefaultView(i)("customer_name") & "-" & ds_cust1.Tables(0).DefaultView(i)("customer_address1") & " (" & ds_cust1.Tables(0).DefaultView(i)("display_id") & ")")
            Next
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Top nodes are named "L" plus LetterHead_id. The same customer_type query runs again for
    ''' every letterhead, so each letterhead gets the same type nodes, named "T" plus
    ''' customertype_id. The leaves are then filtered by both ids, so a type can be empty under one
    ''' letterhead.
    ''' </summary>
    Sub fill_treeview_Party2()
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If
        Tvw_Party.Nodes.Clear()
        Dim SQL As String
        SQL = "SELECT * from letterheads where fiscalyear_id=@fiscalyear_id and company_id=@company_id"
        Dim cmd As New MySqlCommand(SQL, conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds, "letterheads")
        Dim Node_1 As TreeNode
        Dim i As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Node_1 = New TreeNode
            Node_1 = Tvw_Party.Nodes.Add("L" & ds.Tables(0).Rows(i)("LetterHead_id"), ds.Tables(0).Rows(i)("LetterHead_name"))
            Application.DoEvents()
            Dim SQL2 As String
            SQL2 = "SELECT * from customer_type where fiscalyear_id=@fiscalyear_id and company_id=@company_id and vouchertype_id=@vouchertype_id and ispostable=1 order by customertype_name "
            Dim cmd2 As New MySqlCommand(SQL2, conn)
            cmd2.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd2.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            cmd2.Parameters.AddWithValue("@vouchertype_id", CustTypeVouchertype_Id)
            Dim ds2 As New DataSet
            Dim da2 As New MySqlDataAdapter
            da2.SelectCommand = cmd2
            da2.Fill(ds2, "customer_type")
            Dim Node_2 As TreeNode
            Dim i2 As Integer
            For i2 = 0 To ds2.Tables(0).Rows.Count - 1
                Node_2 = New TreeNode
                Node_2 = Node_1.Nodes.Add("T" & ds2.Tables(0).Rows(i2)("customertype_id"), ds2.Tables(0).Rows(i2)("customertype_name"))
                Fill2_Node_Level_2(Node_2)
            Next
        Next
        Tvw_Party.CollapseAll() 'Procedure to fill the nodes and collapse after that
    End Sub

    ''' <summary>
    ''' Same leaf build as Fill_Node_Level_party_2, keyed by customer type and letterhead; "T5"
    ''' under "L2" gives "customertype_id=5 and LetterHead_id=2".
    ''' </summary>
    Private Sub Fill2_Node_Level_2(ByVal Node_1 As TreeNode)
        Me.Cursor = Cursors.AppStarting

        ds_cust1.Tables(0).DefaultView.RowFilter = "customertype_id=" & Mid(Node_1.Name, 2) & " and LetterHead_id=" & Mid(Node_1.Parent.Name, 2)
        If ds_cust1.Tables(0).DefaultView.Count > 0 Then
            Dim Node_2 As TreeNode
            Dim i As Integer
            For i = 0 To ds_cust1.Tables(0).DefaultView.Count - 1
                Node_2 = New TreeNode
                Node_2 = Node_1.Nodes.Add("C" & ds_cust1.Tables(0).DefaultView(i)("customer_id"), ds_cust1.Tables(0).DefaultView(i)("customer_name") & "-" & ds_cust1.Tables(0).DefaultView(i)("customer_address1") & " (" & ds_cust1.Tables(0).DefaultView(i)("display_id") & ")")
            Next
        End If


        ' Restores the cursor set at entry, once all leaves are added.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
