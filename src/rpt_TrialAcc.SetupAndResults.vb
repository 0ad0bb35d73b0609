' Sets up and runs the account balance reports screen. On load it fills the company and
' fiscal-year pickers, pins them when the session is bound to one value, and sets the date range.
' Setup_VoucherType reads the report configuration for the chosen company, fiscal year and the
' voucher type held in the form's Tag into shared fields such as print type ids, captions, tag and
' compare settings, then shows or hides buttons and panels to match. Cmd_ShowResults_Click reads
' those same fields to choose a report object and setup routine, so Setup_VoucherType must have
' run for the current selection first. The MakeCriteria functions turn the zero-balance and
' balance-sign pickers into record-selection formulas.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    Private Sub rpt_TrialAcc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = mdiMain

        ' Both pickers are filled before ShowComboText runs below, because a value can only be
        ' selected once its item is in the list.
        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")

        ' A bounded flag of 1 locks the session to one fiscal year: the picker is disabled and
        ' forced to that id. Otherwise it starts on the global default and stays editable.
        If FiscalYear_Bounded = 1 Then
            Me.Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        If Company_Bounded = 1 Then
            Me.Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        Else
            ShowComboText(Cmb_Companies, Global_CompanyId)
        End If

        Dim cmdTemp As MySqlCommand
        ' From comes from the selected fiscal year's dt_from, or is today when no numeric year is
        ' selected. To is the last second of today: midnight today plus one day is midnight
        ' tomorrow, and minus one second gives 23:59:59 today, so entries stamped at any time
        ' today fall inside the range.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            cmdTemp = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_From.Value = cmdTemp.ExecuteScalar
            Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Else
            Dt_From.Value = Today
            Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        End If

    End Sub
    Private Sub Setup_VoucherType()
        ' Returns until the form's handle exists and both pickers hold numeric ids, so a call made
        ' while the form is still being built, or with nothing selected, does nothing.
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        ' The rights lookup yields right_id, or 0 when it is null. When no row matches,
        ' ExecuteScalar returns Nothing, which becomes 0 in the Integer. Either way a user without
        ' the Setup right loses the setup tab.
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim readr As Integer = cmd_rights.ExecuteScalar
        If readr = 0 Then
            Me.Tb_Setup.Visible = False
        Else

            ' Holds the configuration row for this company, fiscal year and voucher type, and
            ' supplies the Value column of the setup grid.
            Dim dsSetup As DataSet = MyDataSet("select * from vouchertype_reports where company_id=" & Me.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_trans")

            Me.Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Me.Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Me.Grd_Setup, "Value", True, 0)

            ' DESCRIBE returns one row per table column, with its name in "Field". The grid gets
            ' one row per column, showing that column's value from the first configuration row, or
            ' an empty string when no configuration row exists.
            Dim Ds As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
            Dim dr As DataRow
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                dr = Ds.Tables(0).Rows.Item(i)
                Dim chk As String = ""
                If dsSetup.Tables(0).Rows.Count > 0 Then chk = dsSetup.Tables(0).Rows(0).Item(dr.Item("Field")).ToString()
                Me.Grd_Setup.Rows.Add(dr.Item("Field"), chk)
                dr = Nothing
            Next
            Set_GridColumnAutoSizeMode(Me.Grd_Setup)

            Me.Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Me.Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Me.Grd_Setup.RowHeadersVisible = False
        End If

        Me.Tvw_COA.Nodes.Clear()
        ' Re-pins the bound fiscal year and company, so a bound session keeps its fixed value
        ' whatever the picker was changed to.
        If FiscalYear_Bounded = 1 Then
            Me.Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If

        If Company_Bounded = 1 Then
            Me.Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        End If

        Dim cmd As New MySqlCommand("select * from vouchertype_reports where company_id=" & Me.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(ds1, "vouchertype_reports")
        ' Each configuration row overwrites the same shared fields, so with several matching rows
        ' the last one wins.
        For inte As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            Dim dr As DataRow
            dr = ds1.Tables(0).Rows(inte)
            PrintType1_Id = dr.Item("PrintType1_Id")
            PrintType2_Id = dr.Item("PrintType2_Id")
            PrintType3_Id = dr.Item("PrintType3_Id")
            PrintType4_Id = dr.Item("PrintType4_Id")
            PrintType5_Id = dr.Item("PrintType5_Id")
            PrintType6_Id = dr.Item("PrintType6_Id")

            PrintType1_caption = dr.Item("PrintType1_caption")
            PrintType2_caption = dr.Item("PrintType2_caption")
            PrintType3_caption = dr.Item("PrintType3_caption")
            PrintType4_caption = dr.Item("PrintType4_caption")
            PrintType5_caption = dr.Item("PrintType5_caption")
            PrintType6_caption = dr.Item("PrintType6_caption")


            tag_visible = dr.Item("tag_visible")
            tag_defaultId = dr.Item("tag_defaultId")
            Tag_VoucherTypeId = dr.Item("Tag_VoucherTypeId")
            AllSelected_Enabled = dr.Item("AllSelected_Enabled")

            dr = Nothing
            Dim ds As DataSet
            ' This lookup is filtered only by company and fiscal year and takes the first row.
            ' When it finds nothing, the compare fields keep whatever values they held before.
            ds = MyDataSet("select * from vouchertype_coa where company_id=" & Me.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue, "vouchertype_coa")
            If ds.Tables(0).Rows.Count > 0 Then
                vouchertypeCompare_id = ds.Tables(0).Rows(0).Item("vouchertypeCompare_id")
                CompanyCompare_Id = ds.Tables(0).Rows(0).Item("CompanyCompare_Id")
                FiscalYearCompare_Id = ds.Tables(0).Rows(0).Item("FiscalYearCompare_Id")
                Compare_Visible = ds.Tables(0).Rows(0).Item("Compare_Visible")


            End If
            ' An AllSelected_Enabled value of 1 hides the tag and account flow panel; any other
            ' value shows it.
            Me.Flp_TagsCOA.Visible = IIf(AllSelected_Enabled = 1, False, True)
        Next

        ' With no configuration row the main panel is hidden and the method stops before any
        ' button is set up. The shared print fields then still hold the previous selection's
        ' values.
        If ds1.Tables(0).Rows.Count = 0 Then
            Panel_Main.Visible = False
            MsgBox("Not properly setup", vbCritical)
            Exit Sub
        Else
            Panel_Main.Visible = True
        End If

        ' The tag panel hides when either flag is 0 and shows only when both are 1. Any other
        ' combination leaves its visibility as it was.
        If tag_visible = 0 Or tag_Visible_User = 0 Then Me.Panel_Tags.Visible = False
        If tag_visible = 1 And tag_Visible_User = 1 Then
            Me.Panel_Tags.Height = Flp_TagsCOA.Height - 10
            Me.Panel_Tags.Visible = True
        End If

        ' The refresh handler is called directly, with Nothing as its event arguments.
        Dim e As Object = Nothing

        ' The tag tree is refreshed before each selection so the nodes to check exist. When both a
        ' default tag and Tag_Id are set, the tree is refreshed twice and both tags end up
        ' checked.
        If tag_defaultId > 0 Then Call Cmd_RefreshTags_Click(Me, e) : Select_Recursive(Me.tvw_Tags, tag_defaultId)
        If Tag_Id > 0 Then Call Cmd_RefreshTags_Click(Me, e) : Select_Recursive(Me.tvw_Tags, Tag_Id)

        Me.Panel_Coa.Height = Flp_TagsCOA.Height - 10
        ' Each report button is shown only when its print type id is non-zero. Its caption is set
        ' from the configuration row further down.
        Me.Cmd_Show2Col.Visible = IIf(PrintType1_Id = 0, False, True)

        Me.Cmd_Show6Col.Visible = IIf(PrintType3_Id = 0, False, True)

        Me.Cmd_2ColComparitive.Visible = IIf(PrintType5_Id = 0, False, True)

        Me.Cmd_Show6Col_Monthly.Visible = IIf(PrintType6_Id = 0, False, True)


        Cmd_Show2Col.Text = PrintType1_caption
        Cmd_Show6Col.Text = PrintType3_caption
        Cmd_2ColComparitive.Text = PrintType5_caption
        Cmd_Show6Col_Monthly.Text = PrintType6_caption
        ' The buttons wrap past the panel's height (under Mono they are wider too): it scrolls to them.
        FlowLayoutPanel1.AutoScroll = True

        ' AccTrial_Id values of 3 or 4 lock the From date at the value set on load.
        If AccTrial_Id = 3 Or AccTrial_Id = 4 Then
            Me.Dt_From.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Starts a depth-first search from every root node of the tree.
    ''' </summary>
    Private Sub Select_Recursive(ByVal aTreeView As TreeView, ByVal txt As String)
        For Each n As TreeNode In aTreeView.Nodes
            Select_Recursive_Inside(n, aTreeView, txt)
        Next
        Exit Sub
    End Sub
    Private Sub Select_Recursive_Inside(ByVal n As TreeNode, ByVal aTreeView As TreeView, ByVal txt As String)
        ' Mid(n.Name, 2) drops the first character of the node name, so a node named "T15" matches
        ' txt "15". A matching node is selected and checked, and its children are not searched.
        ' Its siblings are still visited, so every match gets checked and the last one visited
        ' stays selected.
        If Mid(n.Name, 2) = txt Then
            aTreeView.SelectedNode = n
            n.Checked = True
        Else
            For Each node As TreeNode In n.Nodes
                Select_Recursive_Inside(node, aTreeView, txt)
            Next
        End If
    End Sub

    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>
    ''' One handler serves six buttons. The late-bound sender.name decides which branch runs, so
    ''' renaming a button silently breaks its branch.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Show2Col.Click, Cmd_Show6Col.Click, Cmd_2ColComparitive.Click, Cmd_Show6Col_Monthly.Click, Cmd_Show2ColWA.Click, Cmd_Show6ColWA.Click
        ' The user must hold the Search right on this voucher type. The lookup works the same way
        ' as in Setup_VoucherType: no row or a null right counts as 0, which blocks the report.
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim readr As Integer = cmd_rights.ExecuteScalar
        If readr = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        End If
        ' Default picks when nothing is selected. Index 0 of the zero-balance picker filters out
        ' near-zero balances, and index 2 of the include picker adds no sign filter in the
        ' MakeCriteria functions.
        If cmb_Zerobalance.SelectedIndex = -1 Then cmb_Zerobalance.SelectedIndex = 0
        If Cmb_IncludeBalances.SelectedIndex = -1 Then Cmb_IncludeBalances.SelectedIndex = 2
        ' The button chooses which print type id to consult, and that id chooses the report object
        ' and the mode string passed on ("Print" or "WA"). An id with no Case here does nothing
        ' and shows no message.
        Select Case sender.name

            Case "Cmd_Show2Col"
                Select Case PrintType1_Id
                    Case 2 'TrialBalance
                        Call Setup_Cb2Col(New Dsr_TrialAccPortraitCBonly)
                    Case 5  'TrialBalance_CB_Only
                        ' An audituser_enabled value of 0 picks the plain layout, and any other
                        ' value picks the audit layout.
                        If audituser_enabled = 0 Then
                            Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly, "Print")
                        Else
                            Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly_Audit, "Print")
                        End If
                    Case 6  'TrialBalance_CB_Only_Tag
                        Call Setup_Cb2Col_v4_Tag(New Dsr_TrialAccPortraitCBonly_Tag)
                    Case 7  'TrialBalance_CB_Only_Tag_TagCoa
                        Call Setup_Cb2Col_v4_Tag(New Dsr_TrialTagPortraitCBonly_Tag)
                    Case 8  'TrialBalance_CB_Only_WOTimestamp
                        Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly_WoTimeStamp, "Print")
                    Case 9  'TrialBalance_CB_Only_WO_Decimals
                        Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly_WithoutDecimal, "Print")
                    Case 10  'TrialBalance_CB_Only_Tag_WO_TagDetail
                        Call Setup_Cb2Col_v4_Tag(New Dsr_TrialAccPortraitCBonly_Tag_WoDetail)
                    Case 11  'TrialBalance_CB_Only_Tag_WO_TagDetail_WO_Grouping
                        Call Setup_Cb2Col_v4_Tag(New Dsr_TrialAccPortraitCBonly_Tag_WoDetail_WoGrouping)
                    Case 12  'TrialBalance_CB_Only_ToUrdu
                        Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly_Urdu, "Print")
                End Select
            Case "Cmd_Show2ColWA"
                Select Case PrintType1_Id
                    Case 5  'TrialBalance_CB_Only
                        Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly, "WA")
                    Case 8  'TrialBalance_CB_Only_WOTimestamp
                        Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly_WoTimeStamp, "WA")
                    Case 9  'TrialBalance_CB_Only_WO_Decimals
                        Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly_WithoutDecimal, "WA")
                    Case 12  'TrialBalance_CB_Only_ToUrdu
                        Call Setup_Cb2Col_v4(New Dsr_TrialAccPortraitCBonly_Urdu, "WA")
                End Select
            Case "Cmd_Show6Col"
                Select Case PrintType3_Id
                    Case 3  'ClosingBalance_Only
                        ' Unlike the two-column branch, only the values 0 and 1 produce a report
                        ' here; any other audituser_enabled value runs nothing.
                        If audituser_enabled = 0 Then
                            Call Setup_Cb4Col_v4(New Dsr_TrialAccFourColumn, "Print")
                        ElseIf audituser_enabled = 1 Then
                            Call Setup_Cb4Col_v4(New Dsr_TrialAccFourColumn_Audit, "Print")
                        End If


                    Case 4  'Tagged_ClosingBalance_Only
                        Call Setup_Cb4Col_v4_Tag(New Dsr_TrialAccFourColumn_Tag)
                    Case 5  'Tagged_ClosingBalance_Only_Garvitix
                        Call Setup_Cb4Col_v4(New Dsr_TrialAcc6Col_garvitix, "Print")
                    Case 6  'Tagged_ClosingBalance_Only_Fe
                        Call Setup_Cb4Col_v4(New Dsr_TrialAccFourColumn_Fe, "Print")
                    Case 7  'Tagged_ClosingBalance_Only_WOTagDetail
                        Call Setup_Cb4Col_v4_Tag(New Dsr_TrialAccFourColumn_Tag_WoDetail)

                End Select
            Case "Cmd_Show6ColWA"
                Select Case PrintType3_Id
                    Case 3  'ClosingBalance_Only
                        Call Setup_Cb4Col_v4(New Dsr_TrialAccFourColumn, "WA")

                    Case 5  'Tagged_ClosingBalance_Only_Garvitix
                        Call Setup_Cb4Col_v4(New Dsr_TrialAcc6Col_garvitix, "WA")
                    Case 6  'Tagged_ClosingBalance_Only_Fe
                        Call Setup_Cb4Col_v4(New Dsr_TrialAccFourColumn_Fe, "WA")

                End Select
            Case "Cmd_2ColComparitive"
                Select Case PrintType5_Id
                    Case 2 'Comparitive_ClosingBalance_Only
                        Call Setup_Cb2Col_comparitive(New Dsr_TrialAccPortraitCBonly_Comparitive)
                End Select
            Case "Cmd_Show6Col_Monthly"
                Select Case PrintType6_Id
                    Case 2  'Monthly_ClosingBalance_Only
                        Call Setup_Cb4Col_v4_Monthly(New Dsr_TrialAcc_Monthly)

                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Same rules as MakeCriteria, applied to the comparative temporary table.
    ''' </summary>
    Private Function MakeCriteria_2col_Comparitive() As String
        Return IIf(cmb_Zerobalance.SelectedIndex = 0, "({tmp_acctrialclosingbalonly_comparitive.balance} < -1 or {tmp_acctrialclosingbalonly_comparitive.balance} > 1)  and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 0, "{tmp_acctrialclosingbalonly_comparitive.balance} < 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 1, "{tmp_acctrialclosingbalonly_comparitive.balance} > 0 and ", "") & "{tmp_acctrialclosingbalonly_comparitive.user_Id}=" & CurrentUser_Id
    End Function
    ''' <summary>
    ''' Builds the formula for the closing-balance table. For example, with zero-balance index 0,
    ''' include index 1 and CurrentUser_Id 7, it returns "({tmp_acctrialclosingbalonly.balance} &lt;
    ''' -1 or {tmp_acctrialclosingbalonly.balance} &gt; 1)  and {tmp_acctrialclosingbalonly.balance}
    ''' &gt; 0 and {tmp_acctrialclosingbalonly.user_Id}=7". Each optional clause ends in "and", so
    ''' the user filter always closes the formula.
    ''' </summary>
    Private Function MakeCriteria() As String
        Return IIf(cmb_Zerobalance.SelectedIndex = 0, "({tmp_acctrialclosingbalonly.balance} < -1 or {tmp_acctrialclosingbalonly.balance} > 1)  and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 0, "{tmp_acctrialclosingbalonly.balance} < 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 1, "{tmp_acctrialclosingbalonly.balance} > 0 and ", "") & "{tmp_acctrialclosingbalonly.user_Id}=" & CurrentUser_Id
    End Function
    ''' <summary>
    ''' Differs from MakeCriteria only in the zero-balance test: this one drops only exact zeros,
    ''' while MakeCriteria also drops balances between -1 and 1, inclusive.
    ''' </summary>
    Private Function MakeCriteria2Col() As String
        Return IIf(cmb_Zerobalance.SelectedIndex = 0, "{tmp_acctrialclosingbalonly.balance} <> 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 0, "{tmp_acctrialclosingbalonly.balance} < 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 1, "{tmp_acctrialclosingbalonly.balance} > 0 and ", "") & "{tmp_acctrialclosingbalonly.user_Id}=" & CurrentUser_Id
    End Function
    Private Function MakeCriteria4Col() As String
        Return IIf(cmb_Zerobalance.SelectedIndex = 0, "{@Closing}  <> 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 0, "{@Closing}  < 0 and ", "") &
            IIf(Cmb_IncludeBalances.SelectedIndex = 1, "{@Closing}  > 0 and ", "") & "{tmp_acctrial4col.user_Id}=" & CurrentUser_Id
    End Function

End Class
