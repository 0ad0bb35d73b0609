' Fills the company and fiscal year lists, rebuilds the chart-of-accounts tree from the database,
' and adds, edits and deletes accounts. Each action first asks the rights table whether the
' logged-in user holds the matching access type for the module in the form's Tag, and stops on a
' zero or missing result. It then logs the action and checks the selection. Add and edit open
' Frm_CoaAddEdit modally with the shared AddorEdit mode set, rerun Tvw_COA_AfterSelect to reload
' the details, and then write level_id and seq_id from the selected node. Delete refuses any
' account still referenced by voucher details, books, items or customers.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_COA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list is refilled each time it drops down. The Shown handler also calls this directly,
    ''' before it selects the global company.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(sender As Object, e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ''' <summary>
    ''' This refills the list on each drop-down, and the Shown handler calls it directly before it
    ''' selects the global fiscal year.
    ''' </summary>
    Private Sub Cmb_FiscalYear_DropDown(sender As Object, e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    ''' <summary>
    ''' The rebuild needs the 'Search' right, the same one the filter button checks. Without it the
    ''' old tree stays as it was.
    ''' </summary>
    Public Sub fill_treeview()
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
                                        & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                                    & "WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim User_rights As Integer = cmd_rights.ExecuteScalar
        If User_rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Log(Tag, "REFRESH", "")

        Me.Cursor = Cursors.AppStarting

        Dim i As Integer
        Dim Node As TreeNode

        ' Clearing first means repeated refreshes never duplicate nodes.
        Tvw_COA.Nodes.Clear()

        ' Only rows whose parent column is nonzero are read. The column is head_coaid with the
        ' audit setting off, otherwise head_coaid_audit. Rows are also limited to the chosen
        ' company, the chosen fiscal year and the voucher type named by the form's caption. With
        ' SortingType_Id = 1 they are ordered by name, otherwise by seq_id.
        sql_Coa = New MySqlCommand("SELECT coa.coa_id," &
                       "coa.coa_name," &
                       "coa.coa_name_urdu," &
                       "coa.coa_name_audit," &
                       "coa.ref," &
                       "coa.ispostable," &
                       "coa_1.coa_name," &
                       "coa_type.coatype_name," &
                       "coa.open_date," &
                       "coa.open_amount," &
                       "coa.head_coaid," &
                       "coa.head_coaid_audit," &
                       "coa.seq_id " &
               "FROM coa " &
                   "INNER JOIN vouchertype ON coa.Vouchertype_Id = vouchertype.vouchertype_id " &
                   "INNER JOIN coa_type ON coa.coatype_id = coa_type.coatype_id " & IIf(audituser_enabled = 0, "LEFT OUTER JOIN coa coa_1 on (coa.head_coaid = coa_1.coa_id)", "LEFT OUTER JOIN coa coa_1 on (coa.head_coaid_audit = coa_1.coa_id) ") & _
             "where " & IIf(audituser_enabled = 0, "coa.head_coaid<>0 ", "coa.head_coaid_audit<>0 ") & _
               "and coa.companies_id=" & Cmb_Companies.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and  VoucherType.VoucherType_name=@vouchertype_name" & IIf(SortingType_Id = 1, " order by coa.coa_name ", " order by coa.seq_id "), conn)
        sql_Coa.Parameters.AddWithValue("@vouchertype_name", Text)

        ' The data set and adapter are kept in form-level fields rather than locals, so the loaded
        ' rows outlive this call.
        Ds_Coa = New DataSet
        Da_Coa = New MySqlDataAdapter
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, "coa")
        ''get types

        Dim cmd_type As New MySqlCommand("SELECT * from coa_type order by coatype_id", conn)
        Dim ds_type As New DataSet
        Dim da_type As New MySqlDataAdapter
        da_type.SelectCommand = cmd_type
        da_type.Fill(ds_type, "coa_type")
        ' Each coa_type row becomes one top-level node, in coatype_id order. The loop stops before
        ' adding a type whenever the refresh button's caption reads "&Refresh".
        For i = 0 To ds_type.Tables(0).Rows.Count - 1
            If Cmd_Refresh.Text = "&Refresh" Then
                Exit For
            End If

            Node = New TreeNode
            ' The node's Name is "T" plus the type id, for example "T3". AfterSelect reads that
            ' "T" prefix to show only the Add button.
            Node = Tvw_COA.Nodes.Add("T" & ds_type.Tables(0).Rows(i).Item("coatype_id"), ds_type.Tables(0).Rows(i).Item("coatype_name"))
            ' DoEvents lets pending UI events, such as repaints and clicks, run between types
            ' while the tree fills.
            Application.DoEvents()
            Fill_Node_Level_1(Node)
        Next i
        ' No node is selected after a rebuild, so the detail fields are blanked to avoid showing a
        ' stale account.
        With Me
            .Txt_AccountPath.Text = ""
            .Lbl_CoaId.Text = ""
            .Txt_CoaName.Text = ""
            .Txt_CoaName_audit.Text = ""
            .Txt_CoaName_Urdu.Text = ""
            .Txt_Ispostable.Text = ""
            .Txt_Active.Text = ""
            .Txt_HeadofAccount.Text = ""
            .Txt_Group.Text = ""
        End With
        Tvw_COA.CollapseAll()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As System.EventArgs) Handles Tb_Add.Click
        AddNewRecord()
    End Sub

    ''' <summary>
    ''' Adding needs the 'Add' right. The attempt is logged before the remaining checks, so a
    ''' refused add still leaves a log entry naming the selected parent.
    ''' </summary>
    Private Sub AddNewRecord()
        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
                                 & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                             & "WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim User_rights As Integer = cmd_rights.ExecuteScalar
        If User_rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Log(Tag, "ADD", "Parent: " & If(Tvw_COA.SelectedNode Is Nothing, "", Tvw_COA.SelectedNode.Text))

        ' Adding stops when the selected account shows exactly "Yes" for postable. "Yes & Linked"
        ' does not match this test.
        If Txt_Ispostable.Text = "Yes" Then Exit Sub
        If Cmb_Companies.Text = "" Or Cmb_FiscalYear.Text = "" Then Exit Sub
        If Tvw_COA.SelectedNode Is Nothing Then
            Exit Sub
        End If

        ' The mode is set only while the dialog is open and goes back to empty once it closes.
        AddorEdit = "Add"
        Dim objAddEditdialogForm As New Frm_CoaAddEdit
        objAddEditdialogForm.Text = "Add New " & Me.Text
        objAddEditdialogForm.SourceForm = Me
        objAddEditdialogForm.ShowDialog()
        objAddEditdialogForm.Dispose()

        AddorEdit = ""


        ' Passing Nothing for the event args works because the handler reads only
        ' Tvw_COA.SelectedNode. It refills Txt_AccountPath with the node's full path.
        Tvw_COA_AfterSelect(Me, Nothing)
        ' Depth is the number of path segments minus one. For example, "Assets\Current\Cash" gives
        ' level_id 2. seq_id is the node's position among its siblings, starting at 0.
        ExecuteQuery("update coa set " _
                       & "level_id=" & Txt_AccountPath.Text.Split("\").Length - 1 _
                       & ", seq_id=" & Me.Tvw_COA.SelectedNode.Index & " where coa_id=" & Mid(Tvw_COA.SelectedNode.Name, 2))
    End Sub

    ''' <summary>
    ''' Deleting needs the 'Delete' right. After that, the guards allow only a selected, non-empty
    ''' leaf account node while a company and a fiscal year are chosen.
    ''' </summary>
    Private Sub DeleteRecord()

        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
                        & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                    & "WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim User_rights As Integer = cmd_rights.ExecuteScalar
        If User_rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Log(Tag, "DELETE", If(Tvw_COA.SelectedNode Is Nothing, "", Tvw_COA.SelectedNode.Text))

        If Cmb_Companies.Text = "" Or Cmb_FiscalYear.Text = "" Then Exit Sub
        If Tvw_COA.SelectedNode Is Nothing Then Exit Sub
        If Tvw_COA.SelectedNode.Nodes.Count > 0 Then Exit Sub
        If Tvw_COA.SelectedNode.Text = "" Then Exit Sub
        If Mid(Tvw_COA.SelectedNode.Name, 1, 1) = "T" Then Exit Sub

        ' Each reference check counts rows that point at this coa_id. The first nonzero count
        ' stops the delete, and the message carries a code naming the table: vd, bk, itm or cst.
        Dim cmd_chk As New MySqlCommand("select count(coa_id) from vouchers_d where coa_id=" & Mid(Tvw_COA.SelectedNode.Name, 2), conn)
        If cmd_chk.ExecuteScalar > 0 Then
            MessageBox.Show("Reference exist.  Cannot delete." & vbNewLine & "Internal Code: vd", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only the books check is limited to the current company and fiscal year. The other checks
        ' count references across all of them.
        Dim cmd_chk1 As New MySqlCommand("select count(coa_id) from books where coa_id=" & Mid(Tvw_COA.SelectedNode.Name, 2) & " and companies_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        If cmd_chk1.ExecuteScalar > 0 Then
            MessageBox.Show("Reference exist.  Cannot delete." & vbNewLine & "Internal Code: bk", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim cmd_chk2 As New MySqlCommand("select count(item_coaid) from items where item_coaid=" & Mid(Tvw_COA.SelectedNode.Name, 2), conn)
        If cmd_chk2.ExecuteScalar > 0 Then
            MessageBox.Show("Reference exist.  Cannot delete." & vbNewLine & "Internal Code: itm", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim cmd_chk3 As New MySqlCommand("select count(customer_coaid) from customers where customer_coaid=" & Mid(Tvw_COA.SelectedNode.Name, 2), conn)
        If cmd_chk3.ExecuteScalar > 0 Then
            MessageBox.Show("Reference exist.  Cannot delete." & vbNewLine & "Internal Code: cst", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim RetValue As Integer
        RetValue = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' The row is deleted only after the user confirms. The node is then removed from the tree
        ' directly, with no reload.
        If RetValue = vbYes Then
            Dim SQLQuery As String
            SQLQuery = "delete from coa where coa_id=" & Mid(Tvw_COA.SelectedNode.Name, 2)

            Dim SQLCommand As New MySqlCommand(SQLQuery, conn)
            SQLCommand.ExecuteNonQuery()
            Tvw_COA.SelectedNode.Remove()
        End If
    End Sub

    ''' <summary>
    ''' Editing needs the 'Edit' right. It goes ahead only while the tree holds focus and the
    ''' selection is an account rather than a type node.
    ''' </summary>
    Private Sub EditRecord()

        Dim cmd_rights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " _
                        & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                    & "WHERE (vouchertype.vouchertype_id = " & Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmd_rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        Dim User_rights As Integer = cmd_rights.ExecuteScalar
        If User_rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub

        Log(Tag, "EDIT", If(Tvw_COA.SelectedNode Is Nothing, "", Tvw_COA.SelectedNode.Text))

        If Cmb_Companies.Text = "" Or Cmb_FiscalYear.Text = "" Then Exit Sub
        If Tvw_COA.ContainsFocus = False Then Exit Sub

        If Tvw_COA.SelectedNode Is Nothing Then
            Exit Sub
        End If
        If Mid(Tvw_COA.SelectedNode.Name, 1, 1) = "T" Then Exit Sub

        AddorEdit = "Edit"
        Dim objAddEditdialogForm As New Frm_CoaAddEdit
        With objAddEditdialogForm
            .Text = "Edit " & Me.Text
            .SourceForm = Me
            Dim sender As Object = Nothing

            ' The postable list is filled first because SelectedIndex below picks an item by
            ' position. Stored values 0, 1 and 2 map to the first, second and third item.
            objAddEditdialogForm.Cmb_IsPostable_DropDown(Me, sender)

            ' Both branches of the outer IIf build the same join. The inner IIf picks head_coaid
            ' with the audit setting off, otherwise head_coaid_audit.
            Dim Ds_CoaRecord As DataSet = MyDataSet("SELECT coa.*, coa_1.coa_name AS headofaccount, coa_type.coatype_name FROM coa " &
                                              "LEFT OUTER JOIN coa_type ON coa.coatype_id = coa_type.coatype_id " & IIf(audituser_enabled = 0, "LEFT OUTER JOIN coa coa_1 ON " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & " = coa_1.coa_id ", "LEFT OUTER JOIN coa coa_1 ON " & IIf(audituser_enabled = 0, "coa.head_coaid", "coa.head_coaid_audit") & " = coa_1.coa_id ") _
                                              & "WHERE coa.coa_id = " & Mid(Tvw_COA.SelectedNode.Name, 2), "coa")

            .Lbl_CoaId.Text = Ds_CoaRecord.Tables(0).Rows(0).Item("coa_Id")
            .Txt_CoaName.Text = Ds_CoaRecord.Tables(0).Rows(0).Item("coa_name")
            .Txt_CoaName_Urdu.Text = Ds_CoaRecord.Tables(0).Rows(0).Item("coa_name_urdu")
            .Txt_CoaName_Audit.Text = Ds_CoaRecord.Tables(0).Rows(0).Item("coa_name_audit")
            .Txt_Ref.Text = Ds_CoaRecord.Tables(0).Rows(0).Item("ref")
            .Cmb_IsPostable.SelectedIndex = Ds_CoaRecord.Tables(0).Rows(0).Item("ispostable")
            .Cmb_Active.Text = IIf(Ds_CoaRecord.Tables(0).Rows(0).Item("Active") = 1, "Yes", "No")

            ' The dialog's sections copy the visibility that AfterSelect set for this node, so the
            ' same fields are editable as are shown.
            .Tlp_HeadOfAccount.Visible = Tlp_HeadofAccount.Visible
            .Tlp_IsPostable.Visible = Tlp_Ispostable.Visible
            .Tlp_LinkedAccount.Visible = Tlp_LinkedAccount.Visible
            .Tlp_Type.Visible = Tlp_Group.Visible

            ' An account with children has its postable section hidden.
            If Tvw_COA.SelectedNode.Nodes.Count > 0 Then
                .Tlp_IsPostable.Visible = False
            End If
            .SlcMultiCombo_HeadOfAccount.MyText = IIf(TypeOf (Ds_CoaRecord.Tables(0).Rows(0).Item("headofaccount")) Is DBNull, "", Ds_CoaRecord.Tables(0).Rows(0).Item("headofaccount"))
            ' The parent id comes from the same column the join used, so the shown name and the id
            ' agree.
            .SlcMultiCombo_HeadOfAccount.MyId = IIf(audituser_enabled = 0, Ds_CoaRecord.Tables(0).Rows(0).Item("head_coaid"), Ds_CoaRecord.Tables(0).Rows(0).Item("head_coaid_audit"))
            .fill_Group()
            .Cmb_Type.Text = Ds_CoaRecord.Tables(0).Rows(0).Item("coatype_name")
            Dim id As Object = Ds_CoaRecord.Tables(0).Rows(0).Item("coa_Id")


            .ShowDialog()
            ' After the dialog closes, the details are reloaded. level_id and seq_id are then
            ' rewritten in the same way as after an add.
            Tvw_COA_AfterSelect(Me, Nothing)

            ExecuteQuery("update coa set " _
                           & "level_id=" & Txt_AccountPath.Text.Split("\").Length - 1 _
                           & ", seq_id=" & Me.Tvw_COA.SelectedNode.Index & " where coa_id=" & Mid(Tvw_COA.SelectedNode.Name, 2))

            ' The dialog is disposed only after the update, because the update still runs inside
            ' this With block.
            .Dispose()
        End With

        AddorEdit = ""
    End Sub
End Class
