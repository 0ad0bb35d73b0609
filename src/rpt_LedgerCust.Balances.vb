' Builds customer ledger balance reports. It fills the date range from a chosen fiscal year and
' checks the current user's rights before the form opens and before each report. Each report
' button sets defaults on three filter combos, then picks a setup routine using PrintType5_Id or
' PrintType2_Id. A setup routine passes the date range both as Crystal report parameters and as
' stored procedure arguments, runs the procedure, and deletes temporary rows whose coa_id is
' outside the tree selection. It then sets a selection formula and shows the shared
' Frm_PrintPreview inside mdiMain. Other handlers toggle the main menu panel, lay out child
' windows and highlight a matching tree node.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form

    Private Sub Cmb_FiscalYear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged
        ' Only a numeric SelectedValue is treated as a fiscalyear_id. Any other value leaves both
        ' date pickers unchanged.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then

            ' Two separate scalar queries read the start and end dates of the same fiscal year,
            ' and Dt_From is set before Dt_To.
            Dim sqlstring As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, Conn)
            Dt_From.Value = sqlstring.ExecuteScalar
            sqlstring = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, Conn)
            Dt_To.Value = sqlstring.ExecuteScalar

        End If
    End Sub

    Private Sub rpt_LedgerAcc_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The query returns right_id only when the user has the 'Open' access type. It matches on
        ' this form's voucher type (Me.Tag) and the user name typed in
        ' Connect_to_Application.Txt_Id.
        Dim cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' With no matching row, ExecuteScalar returns Nothing and CInt(Nothing) is 0. A missing
        ' rights row is therefore refused just like a null right_id, which ifnull already turns
        ' into 0.
        If CInt(cmd.ExecuteScalar()) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' The form is disposed before any caption or layout work, and Exit Sub keeps the rest
            ' of the handler from touching it.
            Me.Dispose()
            Exit Sub
        End If
        Lbl_FormCaption.Text = Me.Text

        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' With AutoCascadeWindow = 1, all MDI children are cascaded. Otherwise this form fills
        ' mdiMain's display area less 7 pixels each way: a 1000x700 area gives a 993x693 form at
        ' the top-left corner.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If

    End Sub



    ''' <summary>
    ''' Passes every root node to PrintRecursive, so the whole tree is searched for a node named "C"
    ''' followed by txt.
    ''' </summary>
    Private Sub CallRecursive(ByVal aTreeView As TreeView, ByVal txt As String)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n, txt)
        Next
    End Sub

    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal txt As String)
        ' Depth-first pass. Every node named "C" & txt is highlighted and selected, and every
        ' other node is reset to white, so an earlier highlight is cleared in the same pass. If
        ' several nodes match, the last one visited ends up as SelectedNode.
        If n.Name = "C" & txt Then
            Tvw_COA.SelectedNode = n
            n.BackColor = Color.Aquamarine
            ' Account_Found is only ever set to True here, so it keeps an earlier True unless it
            ' is cleared elsewhere.
            Account_Found = True
        Else
            n.BackColor = Color.White
        End If
        Dim x As TreeNode
        ' Print each node recursively.
        For Each x In n.Nodes
            PrintRecursive(x, txt)
        Next
    End Sub

    Private Sub Cmd_Refresh_Click(sender As Object, e As EventArgs) Handles Cmd_Refresh.Click
        ' A click while the caption reads "Refresh" flips it to "Stop" and reloads the tree, then
        ' sets it back to "Refresh". A click while it reads "Stop" only flips it back and loads
        ' nothing.
        If Cmd_Refresh.Text = "Stop" Then Cmd_Refresh.Text = "Refresh" Else Cmd_Refresh.Text = "Stop"
        If Cmd_Refresh.Text = "Stop" Then
            ' fill_treeview_id picks the loader. Values other than 1 to 4 load nothing.
            Select Case fill_treeview_id
                Case 1
                    fill_treeview()
                Case 2
                    fill_treeview_2()
                Case 3
                    fill_treeview_LetterHeadZoneCust()
                Case 4
                    fill_treeview_LetterHeadDeliveryRouteCust()
            End Select
            Cmd_Refresh.Text = "Refresh"
        End If
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        ' Reads TableLayoutPanel1's visibility but shows or hides Panel1. When showing, mdiMain
        ' gets a left padding of 230; when hiding, the padding goes back to 0.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim P As New Padding
            P.Left = 230
            mdiMain.Padding = P
            ' The new caption goes to the same-named button on every open child form, so all of
            ' them stay in step.
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim P As New Padding
            P.Left = 0
            mdiMain.Padding = P
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Each form except mdiMain is checked, using a case-insensitive name compare. Only its
    ''' top-level Controls collection is searched, not nested containers.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each childform As Form In My.Application.OpenForms
            If UCase(childform.Name) <> "MDIMAIN" Then
                For Each ctl As Control In childform.Controls
                    If ctl.Name = ControlName Then
                        ctl.Text = NewText
                        ' After each matching form is updated, the layout is applied again.
                        ' Cascading reruns once per matching form, while the full-size branch
                        ' resizes only that form.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            childform.Left = 0
                            childform.Top = 0
                            childform.Width = mdiMain.DisplayRectangle.Width - 7
                            childform.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Stops at the first control with the name on each form.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' OpenForms is counted while this form is still open. When the count is exactly two, the
        ' menu panel is shown again with its 230 padding before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim P As New Padding
            P.Left = 230
            mdiMain.Padding = P
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowBalances_6Col_Click(sender As Object, e As EventArgs) Handles Cmd_ShowBalances_6Col.Click

        ' Same rights query as on opening, but it asks for the 'Search' access type. On refusal
        ' the form stays open.
        Dim cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        If CInt(cmd.ExecuteScalar()) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Defaults apply only when nothing is chosen: index 0 for zero balances, 2 for included
        ' balances and 1 for active.
        If cmb_Zerobalance.SelectedIndex = -1 Then
            cmb_Zerobalance.SelectedIndex = 0
        End If

        If Cmb_IncludeBalances.SelectedIndex = -1 Then
            Cmb_IncludeBalances.SelectedIndex = 2
        End If

        If Cmb_Active.SelectedIndex = -1 Then
            Cmb_Active.SelectedIndex = 1
        End If
        ' Cases 4 and 6 use the same procedure, but case 6 also trims tmp_acctrans through
        ' WithDetail. Case 7 takes the v4 routine. Any other PrintType5_Id shows no report.
        Select Case PrintType5_Id
            Case 4
                Setup_Cb6Col(New Dsr_TrialAccFourColumn, "proc_accTrial4Col_Multicurrency_All", False)
            Case 5
                Setup_Cb6Col(New Dsr_TrialCustFourColumn_ZoneRep, "proc_accTrial4Col_Multicurrency_All_rep", False)
            Case 6
                Setup_Cb6Col(New Dsr_TrialAccFourColumnWithDetail, "proc_accTrial4Col_Multicurrency_All", True)
            Case 7
                Setup_Cb4Col_v4(New Dsr_TrialAccFourColumn)
        End Select
    End Sub


    ''' <summary>
    ''' Unlike Setup_Cb6Col, this routine reads the tree selection first and refuses to run when it
    ''' is empty. It also sends the GL, inventory and subscription flags and the financials table
    ''' name to the procedure.
    ''' </summary>
    Private Sub Setup_Cb4Col_v4(Rpt As Object)
        getSelectedItems(Tvw_COA)
        If SelectedItems = "" Then
            MsgBox("Nothing selected to show", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The dt_from and dt_to report parameters are set on the viewer before the report source
        ' is assigned.
        Dim pValue As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim pField1 As CrystalDecisions.Shared.ParameterField
        Dim pDVs As New CrystalDecisions.Shared.ParameterFields
        pField1 = New CrystalDecisions.Shared.ParameterField
        pValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        pField1.ParameterFieldName = "dt_from"
        pValue.Value = MySqlDateTime(Dt_From.Value)
        pField1.CurrentValues.Add(pValue)
        pDVs.Add(pField1)

        Dim pField2 As CrystalDecisions.Shared.ParameterField
        pField2 = New CrystalDecisions.Shared.ParameterField
        pValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        pField2.ParameterFieldName = "dt_to"
        pValue.Value = MySqlDateTime(Dt_To.Value)
        pField2.CurrentValues.Add(pValue)
        pDVs.Add(pField2)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pDVs

        Dim myCommand As New MySqlCommand("proc_accTrial4Col_Multicurrency_All_v4", conn)
        myCommand.CommandType = CommandType.StoredProcedure
        Dim P_CompanyId = myCommand.Parameters.Add("v_companyid", MySqlDbType.Text)
        P_CompanyId.Value = Cmb_Companies.SelectedValue
        Dim P_FiscalYearId = myCommand.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        P_FiscalYearId.Value = Cmb_FiscalYear.SelectedValue

        Dim P_dt_from = myCommand.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        P_dt_from.Value = MySqlDateTime(Dt_From.Value)
        Dim P_dt_to = myCommand.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        P_dt_to.Value = MySqlDateTime(Dt_To.Value)
        Dim P_InsertIntoTempTable = myCommand.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        ' v_InsertIntoTempTable is 1, and the delete below works on tmp_acctrial4col rows keyed by
        ' user_id. One user's run therefore does not trim another user's rows.
        P_InsertIntoTempTable.Value = 1
        Dim P_UserId = myCommand.Parameters.Add("v_UserId", MySqlDbType.Int64)
        P_UserId.Value = CurrentUser_Id
        Dim p_gl = myCommand.Parameters.Add("v_gl", MySqlDbType.Int16)
        p_gl.Value = GL_Included
        Dim p_inventory = myCommand.Parameters.Add("v_inventory", MySqlDbType.Int16)
        p_inventory.Value = Inventory_Included
        Dim p_subscription = myCommand.Parameters.Add("v_subscription", MySqlDbType.Int16)
        p_subscription.Value = Subscription_Included
        Dim P_FinancialsTable_Name = myCommand.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.String)
        P_FinancialsTable_Name.Value = FinancialsTable_Name

        ' A CommandTimeout of 0 lets the procedure run with no time limit.
        myCommand.CommandTimeout = 0
        myCommand.ExecuteNonQuery()

        ' Keeps only this user's rows whose coa_id is in SelectedItems. For example, "12,15" keeps
        ' accounts 12 and 15 and deletes the rest.
        Dim cmdDelete As New MySqlCommand("delete from tmp_acctrial4col where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)
        cmdDelete.ExecuteNonQuery()

        ' The selection formula is applied on top of the data already trimmed by the delete.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeBalancesCriteria_6Col()

        Dim r = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = r
        ' MdiParent is set before Show, so the preview opens inside mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
    ''' <summary>
    ''' The caller supplies the report object and the procedure name. Here the tree selection is
    ''' read only after the procedure has run, and an empty selection skips trimming, so every row
    ''' for the user stays in the report.
    ''' </summary>
    Private Sub Setup_Cb6Col(Rpt As Object, ByVal proc As String, ByVal WithDetail As Boolean)
        Dim pValue As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim pField1 As CrystalDecisions.Shared.ParameterField
        Dim pDVs As New CrystalDecisions.Shared.ParameterFields
        pField1 = New CrystalDecisions.Shared.ParameterField
        pValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        pField1.ParameterFieldName = "dt_from"
        pValue.Value = MySqlDateTime(Dt_From.Value)
        pField1.CurrentValues.Add(pValue)
        pDVs.Add(pField1)

        Dim pField2 As CrystalDecisions.Shared.ParameterField
        pField2 = New CrystalDecisions.Shared.ParameterField
        pValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        pField2.ParameterFieldName = "dt_to"
        pValue.Value = MySqlDateTime(Dt_To.Value)
        pField2.CurrentValues.Add(pValue)
        pDVs.Add(pField2)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pDVs

        Dim myCommand As New MySqlCommand(proc, conn)
        myCommand.CommandType = CommandType.StoredProcedure
        Dim P_CompanyId = myCommand.Parameters.Add("v_companyid", MySqlDbType.Text)
        P_CompanyId.Value = Cmb_Companies.SelectedValue
        Dim P_FiscalYearId = myCommand.Parameters.Add("v_fiscalyearid", MySqlDbType.Text)
        P_FiscalYearId.Value = Cmb_FiscalYear.SelectedValue
        Dim P_dt_to = myCommand.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        P_dt_to.Value = MySqlDateTime(Dt_To.Value)
        Dim P_dt_from = myCommand.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        P_dt_from.Value = MySqlDateTime(Dt_From.Value)
        Dim P_InsertIntoTempTable = myCommand.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
        P_InsertIntoTempTable.Value = 1
        Dim P_UserId = myCommand.Parameters.Add("v_UserId", MySqlDbType.Int64)
        P_UserId.Value = CurrentUser_Id
        myCommand.CommandTimeout = 0
        myCommand.ExecuteNonQuery()
        getSelectedItems(Tvw_COA)
        If SelectedItems <> "" Then
            Dim cmdDelete As New MySqlCommand("delete from tmp_acctrial4col where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)
            cmdDelete.ExecuteNonQuery()
        End If
        ' Only detail reports also trim tmp_acctrans, using the same coa_id list.
        If WithDetail = True AndAlso SelectedItems <> "" Then
            Dim cmdDelete As New MySqlCommand("delete from tmp_acctrans where user_id=" & CurrentUser_Id & " and coa_id not in (" & SelectedItems & ")", conn)
            cmdDelete.ExecuteNonQuery()
        End If

        ' Same criteria builder as the v4 routine, so both report paths filter alike.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = MakeBalancesCriteria_6Col()

        Dim r = Rpt
        Frm_PrintPreview.rpt_viewer.ReportSource = r
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub


    Private Sub Cmd_ShowBalances_Click(sender As Object, e As EventArgs) Handles Cmd_ShowBalances.Click
        ' Same 'Search' rights check and combo defaults as the six-column button.
        Dim cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        If CInt(cmd.ExecuteScalar()) = 0 Then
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

        ' Cases 9 and 8 both go through Setup_Cb2Col_v4 with the full or Brief report. Any other
        ' PrintType2_Id shows nothing.
        Select Case PrintType2_Id
            Case 9
                Setup_Cb2Col_v4(New Dsr_TrialCustCBonly_2)
            Case 8
                Setup_Cb2Col_v4(New Dsr_TrialCustCBonly_2_Brief)
        End Select
    End Sub

End Class
