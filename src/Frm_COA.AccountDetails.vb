' Implements the chart-of-accounts form's behaviour: rights checks, tree filtering, and loading
' the selected account's details and opening balances. Each tree node's Name is a one-letter
' prefix ("T" or "C") followed by a numeric coa_id. The node's prefix and its parent's prefix
' decide which panels and toolbar buttons appear. Frm_COA_Shown checks the 'Open' right against
' the form's Tag and disposes the form if refused. Find checks the 'Search' right before toggling
' the filter box. Pressing Enter in the filter box highlights matching nodes, and each selection
' runs Tvw_COA_AfterSelect, which loads from coa and coa_d.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_COA
    Inherits System.Windows.Forms.Form

    Private Sub filterRecords()
        ' Both rights checks use the form's Tag as the vouchertype id and the login textbox as the
        ' user name, and differ only in the access type name. When no rights row matches,
        ' ExecuteScalar yields Nothing, which becomes 0 and is refused.
        Dim cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " + _
                                            "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmd.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim rights As Integer = cmd.ExecuteScalar
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' The log entry is written only after the check passes, so a refused attempt leaves no
        ' FILTER entry.
        Log(Tag, "FILTER", "")

        ' The box is toggled, not set, so a second click hides it again; matching happens in
        ' tb_FilterTxt_KeyUp.
        tb_FilterTxt.Visible = Not tb_FilterTxt.Visible
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        DeleteRecord()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        EditRecord()
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        filterRecords()
    End Sub

    Private Sub tb_FilterTxt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb_FilterTxt.KeyUp
        ' KeyValue 13 is Enter. Selecting a node expands its parents, so collapsing first leaves
        ' expanded only the branches that contain a match.
        If e.KeyValue = 13 Then
            Me.Tvw_COA.CollapseAll()
            CallRecursive(Me.Tvw_COA)
        End If
    End Sub

    Private Sub CallRecursive(ByVal aTreeView As TreeView)
        For Each n As TreeNode In aTreeView.Nodes
            PrintRecursive(n)
        Next
    End Sub

    Private Sub PrintRecursive(ByVal n As TreeNode)

        ' The match is a case-insensitive substring test, so empty filter text matches every node.
        ' Every match becomes SelectedNode, firing AfterSelect each time, and the last match in
        ' depth-first order stays selected. Non-matches reset to white, which clears earlier
        ' highlights.
        If UCase(n.Text).Contains(UCase(tb_FilterTxt.Text)) Then
            Tvw_COA.SelectedNode = n
            n.BackColor = Color.LightGray
        Else
            n.BackColor = Color.White
        End If

        For Each tn As TreeNode In n.Nodes
            PrintRecursive(tn)
        Next
    End Sub


    Private Sub Tvw_COA_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tvw_COA.AfterSelect
        ' Nodes with empty text are ignored, and the panels keep whatever they showed before.
        If Tvw_COA.SelectedNode.Text = "" Then Exit Sub
        ' A "T" node has no coa record, so only Add is offered and the method returns before
        ' Parent is read.
        If Mid(Tvw_COA.SelectedNode.Name, 1, 1) = "T" Then
            Tb_Add.Visible = True
            Tb_Delete.Visible = False
            Tb_Edit.Visible = False
            Flp1.Visible = False
            Txt_Ispostable.Text = ""
            Exit Sub
        ElseIf Mid(Tvw_COA.SelectedNode.Parent.Name, 1, 1) = "T" And Mid(Tvw_COA.SelectedNode.Name, 1, 1) = "C" Then
            Tlp_Ispostable.Visible = False
            Panel_OB.Visible = False
            Grd_CoaOpening.RowCount = 0
            Tlp_Group.Visible = True
            Tb_Add.Visible = True
            Tb_Delete.Visible = IIf(Tvw_COA.SelectedNode.Nodes.Count > 0, False, True)
            Tb_Edit.Visible = True
        End If


        Flp1.Visible = True


        ' Every node reaching here is non-"T" and needs a parent, because Parent.Name is read here
        ' and again further down.
        If Mid(Tvw_COA.SelectedNode.Parent.Name, 1, 1) = "T" Then
            Tlp_HeadofAccount.Visible = False
        Else
            Tlp_HeadofAccount.Visible = True
        End If


        With Me
            Dim Ds, ds_compare As DataSet

            ' The head-of-account join uses head_coaid or head_coaid_audit, depending on
            ' audituser_enabled. The id is the node name after its prefix, so "C125" gives coa_id
            ' 125.
            Ds = MyDataSet("SELECT coa.*, coa_1.coa_name AS headofaccount, coa_type.coatype_name " + _
                                    "FROM coa LEFT OUTER JOIN " + _
                                    "coa_type ON coa.coatype_id = coa_type.coatype_id " & _
                                    IIf(audituser_enabled = 0, "LEFT OUTER JOIN coa coa_1 ON coa.head_coaid = coa_1.coa_id ", "LEFT OUTER JOIN coa coa_1 ON coa.head_coaid_audit = coa_1.coa_id ") & "WHERE coa.coa_id = " & CLng(Mid(Tvw_COA.SelectedNode.Name, 2)), "coa")

            ' When no row comes back, every field keeps the previously shown account's values.
            If Ds.Tables(0).Rows.Count > 0 Then
                RecordOwner_UserId = Ds.Tables(0).Rows(0).Item("Owner_Id")
                Txt_AccountPath.Text = Tvw_COA.SelectedNode.FullPath
                .Lbl_CoaId.Text = Ds.Tables(0).Rows(0).Item("coa_Id")
                .Txt_CoaName.Text = Ds.Tables(0).Rows(0).Item("coa_name")
                .Txt_CoaName_Urdu.Text = Ds.Tables(0).Rows(0).Item("coa_name_urdu")
                .Txt_CoaName_audit.Text = Ds.Tables(0).Rows(0).Item("coa_name_audit")
                .Txt_Ref.Text = Ds.Tables(0).Rows(0).Item("ref")

                ' Only an Active value of 1 shows "Yes"; any other value shows "No".
                .Txt_Active.Text = IIf(Ds.Tables(0).Rows(0).Item("Active") = 1, "Yes", "No")

                Dim ispostable = Ds.Tables(0).Rows(0).Item("ispostable")
                ' A value outside 0 to 2 leaves Txt_Ispostable and the linked-account panel
                ' unchanged.
                Select Case ispostable
                    Case 0
                        .Txt_Ispostable.Text = "No"
                        Tlp_LinkedAccount.Visible = False
                    Case 1
                        .Txt_Ispostable.Text = "Yes"
                        Tlp_LinkedAccount.Visible = False
                    Case 2
                        .Txt_Ispostable.Text = "Yes & Linked"
                        Tlp_LinkedAccount.Visible = True
                        .Txt_LinkedCoa.Tag = Ds.Tables(0).Rows(0).Item("LinkedCoa_Id")
                        ' The ifnull around a scalar subquery always returns one row, giving an
                        ' empty name when the linked id has no coa record.
                        .Txt_LinkedCoa.Text = MyDataSet("select ifnull((select coa_name from coa where coa_id=" & CLng(Ds.Tables(0).Rows(0).Item("LinkedCoa_Id")) & "),'')", "coa").Tables(0).Rows(0).Item(0)
                End Select

                ' Head of account is DBNull when the left join found no head row.
                .Txt_HeadofAccount.Text = IIf(TypeOf (Ds.Tables(0).Rows(0).Item("headofaccount")) Is DBNull, "", Ds.Tables(0).Rows(0).Item("headofaccount"))
                .Txt_Group.Text = Ds.Tables(0).Rows(0).Item("coatype_name")

                Txt_CompareWithAccount.Tag = Ds.Tables(0).Rows(0).Item("coaCompare_Id")
                ' When this first test fails, the id is nonzero and compare_Visible is nonzero, so
                ' the ElseIf passes whenever it is reached.
                If Ds.Tables(0).Rows(0).Item("coaCompare_Id") = 0 Or compare_Visible = 0 Then
                    Txt_CompareWithAccount.Text = ""
                ElseIf Ds.Tables(0).Rows(0).Item("coaCompare_Id") <> 0 Or compare_Visible = 1 Then
                    ds_compare = MyDataSet("select coa_name from coa where coa_id=" & Ds.Tables(0).Rows(0).Item("coaCompare_Id"), "coa")
                    If ds_compare.Tables(0).Rows.Count > 0 Then
                        Txt_CompareWithAccount.Text = ds_compare.Tables(0).Rows(0).Item(0)
                    Else
                        Txt_CompareWithAccount.Text = ""
                    End If
                End If
            End If
        End With

        ' An account under an account whose postable text starts with "Yes" covers both "Yes" and
        ' "Yes & Linked". This relies on Txt_Ispostable having just been set from this record.
        If Mid(Tvw_COA.SelectedNode.Parent.Name, 1, 1) = "C" And Mid(Tvw_COA.SelectedNode.Name, 1, 1) = "C" And Strings.Left(Txt_Ispostable.Text, 3) = "Yes" Then
            Tlp_Ispostable.Visible = True
            Panel_OB.Visible = True
            ' When Currency_Visible is not 1, the panel is shown but the grid is neither cleared
            ' nor refilled here.
            If Currency_Visible = 1 Then

                Grd_CoaOpening.RowCount = 0
                ' The query takes the coa_id from Lbl_CoaId, set above. A nonzero Tag_Id limits
                ' rows to that tag, and rows come in seq_id order, then coaD_id.
                Dim Ds As DataSet = MyDataSet("SELECT coa_d.*,ifnull((select customertype_name from customer_type where customertype_id=coa_d.rep_id),'') as rep_name " & _
                                            " ,customer_type.customertype_name AS currency_Name " & _
                                            ",ifnull(tag.customertype_name,'') AS tag_name " & _
                                            "FROM coa_d " & _
                                            "INNER JOIN customer_type ON coa_d.currency_id = customer_type.customertype_id " & _
                                            "LEFT OUTER JOIN customer_type tag ON coa_d.tag_id = tag.customertype_id " & _
                                            "WHERE (coa_d.coa_id = " + Lbl_CoaId.Text + ")" & IIf(Tag_Id = 0, "", " and coa_d.tag_id=" & Tag_Id) & "" & " ORDER BY coa_d.seq_id, coa_d.coaD_id", "coa_d")

                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    With Ds.Tables(0).Rows(i)
                        ' The amount is shown unsigned, with its sign moved into two columns. For
                        ' example, -500 gives 500, 1 and "Credit", while 500 gives 500, 0 and
                        ' "Debit". Zero gives 1 but "Debit". The final column marks each row
                        ' Original.
                        Grd_CoaOpening.Rows.Add(.Item("coaD_Id"), .Item("rep_id"), .Item("rep_name"), .Item("currency_id"), .Item("currency_name"), MyConvertToCurrency(Math.Abs(.Item("open_amount"))), IIf(.Item("open_amount") > 0, 0, 1), IIf(.Item("open_amount") < 0, "Credit", "Debit"), .Item("tag_id"), .Item("tag_name"), IIf(TypeOf (.Item("narration")) Is System.DBNull, "", .Item("narration")), .Item("seq_id"), Common.Detail_EditStatus.Original)
                    End With
                Next
                Grd_CoaOpening.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Grd_CoaOpening.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                ' Disabling sorting keeps rows in the seq_id order the query produced.
                For Each DC As DataGridViewColumn In Grd_CoaOpening.Columns
                    DC.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                With Grd_CoaOpening
                    For C As Integer = 0 To .ColumnCount - 1
                        If .Columns(C).Visible Then
                            .Columns(C).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                            .Columns(C).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                        End If
                    Next
                End With
            End If
            Tlp_Group.Visible = False
            Tb_Add.Visible = False
            ' A postable account gets no Add button, and Delete appears only when it has no child
            ' nodes.
            Tb_Delete.Visible = IIf(Tvw_COA.SelectedNode.Nodes.Count > 0, False, True)
            Tb_Edit.Visible = True
        ElseIf Mid(Tvw_COA.SelectedNode.Parent.Name, 1, 1) = "C" And Mid(Tvw_COA.SelectedNode.Name, 1, 1) = "C" And Txt_Ispostable.Text = "No" Then
            Tlp_Ispostable.Visible = True
            Panel_OB.Visible = False
            Grd_CoaOpening.RowCount = 0
            Tlp_Group.Visible = False
            Tb_Add.Visible = True
            Tb_Delete.Visible = IIf(Tvw_COA.SelectedNode.Nodes.Count > 0, False, True)
            Tb_Edit.Visible = True
        End If


    End Sub

    Private Sub Frm_COA_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " + _
                                            "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmd.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim rights As Integer = cmd.ExecuteScalar
        ' A refused user gets the form disposed before anything is logged or laid out.
        If rights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If

        Log(Tag, "OPEN", "")
        ' loading stays True while the fiscal-year and company combos are filled and set, and is
        ' cleared once both are done.
        loading = True
        MdiParent = mdiMain
        Application.DoEvents()
        LockTextbox(Txt_AccountPath)
        LockTextbox(Txt_CoaName)
        LockTextbox(Txt_CoaName_Urdu)
        LockTextbox(Txt_CoaName_audit)
        LockTextbox(Txt_Ref)
        LockTextbox(Txt_Group)
        LockTextbox(Txt_HeadofAccount)
        LockTextbox(Txt_Ispostable)
        LockTextbox(Txt_Active)
        Application.DoEvents()
        ' The DropDown handlers are called directly to fill each list, so that ShowComboText can
        ' then select the global id.
        Cmb_FiscalYear_DropDown(sender, e)
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        Cmb_Companies_DropDown(sender, e)
        ShowComboText(Cmb_Companies, Global_CompanyId)
        loading = False
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' The Bounded settings replace the global selections with FiscalYear_id and Company_Id,
        ' and the combos are disabled further down.
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Companies, Company_Id)
        End If
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            ' Without cascading, the form fills the MDI client area, less 7 pixels in each
            ' dimension.
            Left = 0
            Top = 0
            Width = mdiMain.DisplayRectangle.Width - 7
            Height = mdiMain.DisplayRectangle.Height - 7
        End If
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
        End If
        ' Setup_VoucherType runs last, after the combos have been filled, set and possibly locked.
        Setup_VoucherType()

    End Sub


End Class
