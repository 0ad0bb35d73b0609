' Lists and edits the rows of the retailer-basic tables whose names match VOUCHERTYPE_%, for one
' company and fiscal year. A refresh adds each such table as a root node of the tree, with one
' child per row keyed by that row's first column. Selecting a node fills the grid, either with the
' table's rows or with one record shown as column-name and value pairs. Table layout is read from
' information_schema through a second connection, and data through the shared conn. Every action
' first checks the user's right for this form's voucher type, and delete, edit and copy act on the
' selected node and on whatever grid contents Fill_All last produced.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.ScrollBar
''' <summary>
''' Me.Tag must hold the numeric voucher type id, because each rights query joins it into its SQL
''' text without quotes or parameters.
''' </summary>
Public Class Frm_ConfigData
    Public ApplicableFor_VoucherTypeId As Integer
    Public RefreshAction As Integer
    Public RecordOwner_UserId As Integer
    Public LastAccessedKey As String
    Public FocusTvwGrd As Integer
    ''' <summary>
    ''' Built from the shared connection string by replacing each "retailer-basic" with
    ''' "information_schema", matched case-sensitively, so the column and table lookups run against
    ''' the metadata schema with the same credentials. It is opened by fill_treeview if it is
    ''' closed.
    ''' </summary>
    Public conn_infoschema As New MySqlConnection(Replace(myConnectionString, "retailer-basic", "information_schema", , , CompareMethod.Binary))
    ''' <summary>
    ''' At table level, the current row's first cell is used as a node key and searched for through
    ''' the whole tree. A row that has a child node with that key selects it, and AfterSelect then
    ''' redraws the grid as name and value pairs. At record level the double-click opens the edit
    ''' dialog through EditRecord. EditRecord also calls this method with e set to Nothing, and e is
    ''' never read.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If (Tvw_COA.SelectedNode.Parent Is Nothing) Then
            Dim MyFoundNodes() As TreeNode = Tvw_COA.Nodes.Find(Me.DataGridView1.Rows(Me.DataGridView1.CurrentCellAddress.Y).Cells(0).Value, True)
            ' Find returns an empty array when no node has that key, and then nothing changes.
            If MyFoundNodes.Length > 0 Then
                Tvw_COA.SelectedNode = MyFoundNodes(0)
                Tvw_COA.Focus()
            End If
        Else
            Me.EditRecord()
        End If

    End Sub
    ''' <summary>
    ''' Wraps an identifier in backticks and doubles any backtick inside it, so a name such as a`b
    ''' becomes `a``b` and cannot end the quoted name early.
    ''' </summary>
    Private Function QuoteName(ByVal name As Object) As String
        Return "`" & Replace(CStr(name), "`", "``") & "`"
    End Function
    ''' <summary>
    ''' Reads one column of the row whose idColumn equals idValue into a DataSet table named after
    ''' the table. Fill_All reads the result as Tables(0).Rows(0).Item(0). The value is sent as a
    ''' parameter, while the names are quoted.
    ''' </summary>
    Private Function ReadCell(ByVal tableName As String, ByVal columnName As Object, ByVal idColumn As Object, ByVal idValue As Object) As DataSet
        Dim cmd As New MySqlCommand("select " & QuoteName(columnName) & " from " & QuoteName(tableName) & " where " & QuoteName(idColumn) & "=@id", conn)
        cmd.Parameters.AddWithValue("@id", idValue)
        Dim ds As New DataSet()
        Dim adp As New MySqlDataAdapter(cmd)
        adp.Fill(ds, tableName)
        Return ds
    End Function
    ''' <summary>
    ''' Deletes either one record (record level) or the current grid row (table level), then prunes
    ''' the tree and redraws the grid.
    ''' </summary>
    Private Sub DeleteRecord()
        ' ExecuteScalar returns the first column of the first row. If the user has no matching
        ' rights row it returns Nothing, and CInt(Nothing) is 0, so a missing row and a null
        ' right_id both deny. Each action repeats this check with its own access type name: Open,
        ' Search, Edit, Delete or Add.
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                            "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                            "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                            "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CheckRight_Result As Integer = CInt(cmdCheckRights.ExecuteScalar())
        If CheckRight_Result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim cmd As MySqlCommand
        cmd = Nothing
        If Tvw_COA.SelectedNode Is Nothing Then Exit Sub
        If (Tvw_COA.SelectedNode.Parent Is Nothing) = False Then
            ' At record level, grid row 0 holds the column name and value that Fill_All put first,
            ' and this pair picks the row. For example, row 0 = ("id", 12) gives delete from
            ' `parent` where `id`=12.
            cmd = New MySqlCommand("delete from " & QuoteName(Tvw_COA.SelectedNode.Parent.Text) & " where " & QuoteName(Me.DataGridView1.Rows(0).Cells(0).Value) & "=@id", conn)
            cmd.Parameters.AddWithValue("@id", Me.DataGridView1.Rows(0).Cells(1).Value)
            cmd.ExecuteNonQuery()
            ' The node is removed first, and the handler is then called directly so the grid shows
            ' whatever node the tree now has selected. The handler ignores its event argument.
            Tvw_COA.SelectedNode.Remove()
            Tvw_COA_AfterSelect(Me, Nothing)
        Else
            ' At table level the grid is bound to select *, so column 0's header is the table's
            ' first column and the current row's first cell is its value.
            Dim s As String = "delete from " & QuoteName(Tvw_COA.SelectedNode.Text) & " where " & QuoteName(Me.DataGridView1.Columns(0).HeaderText) & "=@id"
            cmd = New MySqlCommand(s, conn)
            cmd.Parameters.AddWithValue("@id", Me.DataGridView1.Rows(Me.DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
            cmd.ExecuteNonQuery()
            ' Child node keys are first-column values, so the deleted id, as text, also names the
            ' child node to drop.
            Tvw_COA.SelectedNode.Nodes.RemoveByKey(CStr(cmd.Parameters("@id").Value))
            Tvw_COA_AfterSelect(Me, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Opens the edit dialog for the record shown at record level, or jumps from a table-level row
    ''' to its record.
    ''' </summary>
    Private Sub EditRecord()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                                    "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                    "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                                    "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CheckRight_Result As Integer = CInt(cmdCheckRights.ExecuteScalar())
        If CheckRight_Result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Tvw_COA.SelectedNode Is Nothing Then Exit Sub
        If (Tvw_COA.SelectedNode.Parent Is Nothing) = False Then
            ' The dialog opens only while the grid has focus and a current row.
            ' CurrentCellAddress.Y is -1 when there is no current cell.
            If Me.DataGridView1.Focused = True Then
                If Me.DataGridView1.CurrentCellAddress.Y < 0 Then Exit Sub
                Dim MyAddNewRecord As New Frm_ConfigDataAddEdit
                With MyAddNewRecord
                    .Text = "Edit " & Me.Text
                    ' The dialog gets this form through SourceForm, presumably to read the
                    ' selected node and grid back.
                    .SourceForm = Me
                    .ShowDialog()
                End With
            End If
        Else
            ' At table level the double-click handler takes its table branch, so it selects the
            ' row's child node rather than opening a dialog. The two methods therefore never call
            ' each other in a loop.
            DataGridView1_CellDoubleClick(Me, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Shows or hides the filter box after a Search rights check. Hiding the box does not clear its
    ''' text, and Fill_All applies tb_FilterTxt.Text whether or not the box is visible.
    ''' </summary>
    Private Sub filterRecords()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                            "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                            "WHERE (vouchertype.vouchertype_id=" & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                            "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CheckRight_Result As Integer = CInt(cmdCheckRights.ExecuteScalar())
        If CheckRight_Result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        tb_FilterTxt.Visible = Not (tb_FilterTxt.Visible)
    End Sub
    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        DeleteRecord()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        EditRecord()
    End Sub

    Private Sub Tb_filter_Click(sender As Object, e As EventArgs) Handles Tb_filter.Click
        filterRecords()
    End Sub

    ''' <summary>
    ''' Enter redraws the current node. The filter changes only the record-level view, where it
    ''' limits which column names are listed.
    ''' </summary>
    Private Sub tb_FilterTxt_KeyUp(sender As Object, e As KeyEventArgs) Handles tb_FilterTxt.KeyUp
        If e.KeyValue = Keys.Enter Then
            Fill_All(Tvw_COA.SelectedNode)
        End If
    End Sub
    ''' <summary>
    ''' Walks every root node and its descendants, comparing each node's text case-insensitively
    ''' against txt.
    ''' </summary>
    Private Sub CallRecursive(aTreeView As TreeView, txt As String)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n, txt)
        Next
    End Sub
    ''' <summary>
    ''' A node whose text contains txt is shaded light gray, and any other node is set to white.
    ''' Each match becomes the selected node, so the last match in depth-first order stays selected.
    ''' Each selection also raises AfterSelect and redraws the grid.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode, ByVal txt As String)
        If (UCase(n.Text).Contains(UCase(txt))) Then
            Me.Tvw_COA.SelectedNode = n
            n.BackColor = Color.LightGray
        Else
            n.BackColor = Color.White
        End If

        Dim x As TreeNode
        For Each x In n.Nodes
            PrintRecursive(x, txt)
        Next
    End Sub

    Private Sub DataGridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp
    End Sub

    ''' <summary>
    ''' Runs once the form is shown. It closes the form if the user lacks the Open right for this
    ''' voucher type, and otherwise loads the combos and sizes the window.
    ''' </summary>
    Public Sub Frm_CustomerTypes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Lbl_FormCaption.Text = Me.Text
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                                "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                                "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CheckRight_Result As Integer = CInt(cmdCheckRights.ExecuteScalar())
        If CheckRight_Result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Dispose closes the form. Exit Sub keeps the combo and layout code from touching the
            ' disposed form.
            Me.Dispose()
            Exit Sub
        End If
        Me.fill_users()
        Me.fill_Companies()
        Me.fill_fiscalyear()
        ' Company and year cannot be picked by hand. They are set from the selected user or from
        ' the bound values below.
        Me.Cmb_Company.Enabled = False
        Me.Cmb_FiscalYear.Enabled = False

        ' When a bound flag is 1, the combo is forced to the application-wide company or fiscal
        ' year.
        If Common.FiscalYear_Bounded = 1 Then
            Common.ShowComboText(Cmb_FiscalYear, Common.FiscalYear_id)
        End If
        If Common.Company_Bounded = 1 Then
            Common.ShowComboText(Cmb_Company, Common.Company_Id)
        End If

        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            ' Without cascading, the form is placed at the top-left of the MDI client area and
            ' given its size less 7 pixels each way.
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        Tvw_COA.Focus()
    End Sub

    ''' <summary>
    ''' Redraws the grid for node N. For a root node it shows the table's rows for the chosen
    ''' company and year. For a child node it shows one record as name and value rows, with one
    ''' ReadCell query per column. Company and year must both be numeric, or nothing changes.
    ''' </summary>
    Public Sub Fill_All(ByVal N As TreeNode)
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Then
            Exit Sub
        End If
        Dim ds As DataSet, hasID As DataSet
        Dim idColumns As DataSet
        Dim companyIdName As String = ""
        ' A table's list scrolled right is brought back to its first cell before its columns go
        ' (Mono kept drawing from the scrolled-to column and threw).
        If DataGridView1.RowCount > 0 Then DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        ' At table level the grid is cleared and refilled with the table's rows only when the table
        ' has a company column. Otherwise it keeps its previous contents.
        If N.Parent Is Nothing = True Then
            ' The table is searched for a company column named company_id first, then
            ' companies_id. Table names come from the tree, so they are escaped for the string
            ' literal.
            hasID = Common.MyDataSetWithConn("select * from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(N.Text) & "' and COLUMN_NAME='company_id'", "columns", conn_infoschema)
            If hasID.Tables(0).Rows.Count > 0 Then
                companyIdName = "company_id"
            Else
                hasID = Common.MyDataSetWithConn("select * from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(N.Text) & "' and COLUMN_NAME='companies_id'", "columns", conn_infoschema)
                If hasID.Tables(0).Rows.Count > 0 Then
                    companyIdName = "companies_id"
                Else
                    companyIdName = ""
                End If
            End If
            If companyIdName <> "" Then
                DataGridView1.DataSource = Nothing
                DataGridView1.DataMember = Nothing
                ' Nothing converts to 0 here, so all rows and columns are removed before the Name
                ' and Value columns are rebuilt. The rows go first (Mono moves the current cell of a
                ' row whose columns are being removed, and throws drawing a scrolled grid).
                DataGridView1.RowCount = Nothing
                DataGridView1.ColumnCount = Nothing
                ' The table's rows of the chosen company and year, key column first, as the
                ' double-click and delete read them.
                Dim cmdRows As New MySqlCommand("select * from " & QuoteName(N.Text) & " where " & QuoteName(companyIdName) & "=@company_id and fiscalyear_id=@fiscalyear_id", conn)
                cmdRows.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
                cmdRows.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
                ds = New DataSet()
                Dim adpRows As New MySqlDataAdapter(cmdRows)
                adpRows.Fill(ds, N.Text)
                ' Binding select * generates one grid column per table column in result order,
                ' which is why column 0 is the table's first column.
                DataGridView1.DataSource = ds.Tables(0)
            End If
        Else
            ' At record level the grid is always cleared and rebuilt by hand from two text
            ' columns.
            DataGridView1.DataSource = Nothing
            DataGridView1.DataMember = Nothing
            DataGridView1.RowCount = Nothing
            DataGridView1.ColumnCount = Nothing

            ' The column at ORDINAL_POSITION 1 of the parent table is the lookup column.
            ' Fill_Node_Level_1 keyed each child with Item(0) of table.*, which is that same
            ' column, so N.Name is its value.
            idColumns = Common.MyDataSetWithConn("select COLUMN_NAME as field0 from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(N.Parent.Text) & "' and ORDINAL_POSITION=1", "columns", conn_infoschema)

            DataGridView1.RowHeadersVisible = False
            Common.CreateTextBoxCol(DataGridView1, "Name", True, Nothing)
            Common.CreateTextBoxCol(DataGridView1, "Value", True, Nothing)

            ' Every column of the parent table is listed with a placeholder Value of 0. The loop
            ' below takes only the first row returned, with no ordering in the query, and makes it
            ' grid row 0, which delete and copy later use as the where pair.
            ds = Common.MyDataSetWithConn("select COLUMN_NAME as Name,0 as Value from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(N.Parent.Text) & "'", "columns", conn_infoschema)
            If ds.Tables(0).Rows.Count > 0 Then

                For i As Integer = 0 To 0
                    Dim r As DataGridViewRow = New DataGridViewRow
                    r.CreateCells(DataGridView1)
                    r.Cells(0).Value = ds.Tables(0).Rows(i).Item(0)
                    ' Each cell value is a separate select on the parent table, filtered by the
                    ' first-ordinal column equal to the node's key.
                    Dim ds2 As DataSet = ReadCell(N.Parent.Text, ds.Tables(0).Rows(i).Item(0), idColumns.Tables(0).Rows(0).Item(0), N.Name)
                    r.Cells(1).Value = ds2.Tables(0).Rows(0).Item(0)
                    DataGridView1.Rows.Add(r)
                Next
            End If

            ' All the remaining columns, without row 0's name and with the optional LIKE filter.
            ' EscapeString leaves % and _ as they are, so typing them in the filter acts as a
            ' wildcard. Row 0 is shown whatever the filter says.
            ds = Common.MyDataSetWithConn("select COLUMN_NAME as Name,0 as Value from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(N.Parent.Text) & "'" &
                                          " and COLUMN_NAME<>'" & MySqlHelper.EscapeString(CStr(DataGridView1.Rows(0).Cells(0).Value)) & "'" &
                                          IIf(tb_FilterTxt.Text = "", "", " and COLUMN_NAME like '%" & MySqlHelper.EscapeString(tb_FilterTxt.Text) & "%'"), "columns", conn_infoschema)

            If ds.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim r As DataGridViewRow = New DataGridViewRow
                    r.CreateCells(DataGridView1)
                    r.Cells(0).Value = ds.Tables(0).Rows(i).Item(0)
                    Dim ds2 As DataSet = ReadCell(N.Parent.Text, ds.Tables(0).Rows(i).Item(0), idColumns.Tables(0).Rows(0).Item(0), N.Name)
                    r.Cells(1).Value = ds2.Tables(0).Rows(0).Item(0)
                    DataGridView1.Rows.Add(r)

                Next
            End If
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' Styling is applied only to the record-level view, after all rows are added.
            Common.Set_GridColumnAutoSizeMode(DataGridView1)

        End If
    End Sub

    ''' <summary>
    ''' Toggles the side menu. Showing it sets a 230-pixel left padding on the MDI parent, and
    ''' hiding it sets 0. The button caption is updated on every open child form so each one
    ''' matches.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        If (mdiMain.TableLayoutPanel1.Visible = False) Then
            Dim myp As New Padding
            myp.Left = 230
            mdiMain.Padding = myp
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim myp As New Padding
            myp.Left = 0
            mdiMain.Padding = myp
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Skips the form named mdiMain (case-insensitive) and looks only at each form's top-level
    ''' controls. On a form that has a matching control it changes that control's text and lays the
    ''' form out again, once per form. With cascading on, this means one LayoutMdi call per matching
    ''' form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        Dim chiF As Form
        For Each chiF In My.Application.OpenForms
            If UCase(chiF.Name) = UCase("mdiMain") Then
                Continue For
            End If
            For Each ctl As Control In chiF.Controls
                If ctl.Name = ControlName Then
                    ctl.Text = NewText
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        chiF.Left = 0
                        chiF.Top = 0
                        chiF.Width = mdiMain.DisplayRectangle.Width - 7
                        chiF.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' With exactly two forms open, the menu panel and its 230-pixel padding are restored
        ' before this form goes.
        If (My.Application.OpenForms.Count = 2) Then
            Dim myp As New Padding
            myp.Left = 230
            mdiMain.Padding = myp
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' User id 1 gets every user in the combo, and any other user gets only their own row.
    ''' </summary>
    Private Sub fill_users()
        If Common.CurrentUser_Id = 1 Then
            Common.FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " order by users.user_name", "")
        Else
            Common.FillComboBox(Cmb_User, "users", "users.user_id", "users.user_name", " where user_id=" & Common.CurrentUser_Id & " order by users.user_name", "")
        End If
    End Sub
    Private Sub fill_fiscalyear()
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        Common.FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ''' <summary>
    ''' A change of company or year empties the tree, so rows listed for the old pair cannot stay
    ''' selected. Refresh reloads it.
    ''' </summary>
    Private Sub Cmb_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        Tvw_COA.Nodes().Clear()
    End Sub

    ''' <summary>
    ''' The button caption serves as the stop flag. The first click sets it to "Stop" and loads the
    ''' tree. Because loading calls DoEvents, a second click can run during the load and set it back
    ''' to "&amp;Refresh". The loading loops then see "&amp;Refresh" and quit, and the second click
    ''' starts no load of its own.
    ''' </summary>
    Private Sub Cmd_Refresh_Click(sender As Object, e As EventArgs) Handles Cmd_Refresh.Click
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Then
            Exit Sub
        End If
        If Cmd_Refresh.Text = "Stop" Then
            Cmd_Refresh.Text = "&Refresh"
        Else
            Cmd_Refresh.Text = "Stop"
        End If
        If Cmd_Refresh.Text = "Stop" Then
            fill_treeview()
            Cmd_Refresh.Text = "&Refresh"
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the tree after a Search rights check: one root per matching table, filled by
    ''' Fill_Node_Level_1, then collapsed.
    ''' </summary>
    Sub fill_treeview()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                            "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                            "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                            "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CheckRight_Result As Integer = CInt(cmdCheckRights.ExecuteScalar())
        If CheckRight_Result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting
        Tvw_COA.Nodes().Clear()
        If conn_infoschema.State = ConnectionState.Closed Then conn_infoschema.Open()
        ' In LIKE, _ matches any single character, so the pattern means names that start with
        ' VOUCHERTYPE followed by at least one more character.
        Dim ds As DataSet = Common.MyDataSetWithConn("select TABLES.TABLE_NAME from TABLES " & _
                                                     " where TABLES.TABLE_SCHEMA='retailer-basic' and " & _
                                                     " TABLES.TABLE_NAME like ('VOUCHERTYPE_%')", "TABLES", conn_infoschema)

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Checked before each table, so a stop during Fill_Node_Level_1 also ends this outer
            ' loop on its next pass. The tree is still collapsed afterwards.
            If (Cmd_Refresh.Text = "&Refresh") Then
                 Exit For
            End If

            Dim x As New TreeNode
            ' The table name serves as both key and text. Fill_Node_Level_1 reads it back through
            ' Node_1.Name, and the other methods through Text.
            x = Tvw_COA.Nodes.Add(ds.Tables(0).Rows(i).Item("TABLE_NAME"), ds.Tables(0).Rows(i).Item("TABLE_NAME"))
            Application.DoEvents()
            Fill_Node_Level_1(x)
        Next
        Me.Cursor = Cursors.Arrow
        Tvw_COA.CollapseAll()
    End Sub
    ''' <summary>
    ''' Adds one child per row of the table for the chosen company and year, in MenuType_Id then
    ''' seq_id order. The table's rows are inner-joined to vouchertype, so rows without a matching
    ''' voucher type are left out. A table with neither company column removes its own root node.
    ''' </summary>
    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)

        Me.Cursor = Cursors.AppStarting


        Dim ds1 As DataSet
        Dim cmdSelect As MySqlCommand = Nothing
        Dim rowExists As Boolean = False
        ds1 = Common.MyDataSetWithConn("select * from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(Node_1.Name) & "' and COLUMN_NAME='company_id'", "columns", conn_infoschema)
        If ds1.Tables(0).Rows.Count > 0 Then
            ' Company and year go into this SQL as raw SelectedValue text. Cmd_Refresh_Click
            ' allows the load only when both are numeric.
            cmdSelect = New MySqlCommand("SELECT " & QuoteName(Node_1.Name) & ".*,vouchertype.vouchertype_name FROM " & _
                                               QuoteName(Node_1.Name) & " inner join vouchertype on " & QuoteName(Node_1.Name) & ".vouchertype_id=vouchertype.vouchertype_id" & _
                                                " where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                                " order by MenuType_Id,seq_id", conn)
            rowExists = True
        Else
            ds1 = Common.MyDataSetWithConn("select * from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(Node_1.Name) & "' and COLUMN_NAME='companies_id'", "columns", conn_infoschema)
            If ds1.Tables(0).Rows.Count > 0 Then
                cmdSelect = New MySqlCommand("SELECT " & QuoteName(Node_1.Name) & ".*,vouchertype.vouchertype_name FROM " & _
                                                   QuoteName(Node_1.Name) & " inner join vouchertype on " & QuoteName(Node_1.Name) & ".vouchertype_id=vouchertype.vouchertype_id" & _
                                                    " where companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                                    " order by MenuType_Id,seq_id", conn)
                rowExists = True
            Else
                rowExists = False
            End If

        End If
        If rowExists = True Then
            Dim ds As DataSet = New DataSet()
            Dim adp As MySqlDataAdapter = New MySqlDataAdapter()
            adp.SelectCommand = cmdSelect
            adp.Fill(ds, Node_1.Name)
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim x As New TreeNode
                ' The key is the row's first column (table.* comes first in the select list), and
                ' the text is the voucher type name. Fill_All and delete both look rows up by this
                ' key.
                x = Node_1.Nodes.Add(ds.Tables(0).Rows(i).Item(0), ds.Tables(0).Rows(i).Item("vouchertype_name"))
                Application.DoEvents()
                ' If a stop is seen mid-table, the cursor is reset here because the normal reset
                ' below is skipped.
                If (Cmd_Refresh.Text = "&Refresh") Then
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            Next

        Else
            Node_1.Remove()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each selection, whether by the user or by code, redraws the grid for the selected node.
    ''' </summary>
    Private Sub Tvw_COA_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Tvw_COA.AfterSelect
        Fill_All(Me.Tvw_COA.SelectedNode)
    End Sub

    Private Sub Tb_AddNewBlank_Click(sender As Object, e As EventArgs) Handles Tb_AddNewBlank.Click
        AddBlankRecord()

    End Sub

    ''' <summary>
    ''' Shows the chosen user's stored company and fiscal year in the two disabled combos.
    ''' </summary>
    Private Sub Cmb_User_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_User.SelectedIndexChanged
        If IsNumeric(Cmb_User.SelectedValue) = False Then
            Exit Sub
        End If
        Dim ds As DataSet = Common.MyDataSet("select * from users where user_id=" & Cmb_User.SelectedValue, "users")
        If ds.Tables(0).Rows.Count > 0 Then
            Common.ShowComboText(Cmb_Company, ds.Tables(0).Rows(0).Item("company_id"))
            Common.ShowComboText(Cmb_FiscalYear, ds.Tables(0).Rows(0).Item("fiscalyear_id"))
        End If
    End Sub

    Private Sub Tb_AddLike_Click(sender As Object, e As EventArgs) Handles Tb_AddLike.Click
        CopySelectedRecord()
    End Sub
    ''' <summary>
    ''' Opens the add dialog, but only when a table (root) node is selected, after an Add rights
    ''' check.
    ''' </summary>
    Private Sub AddBlankRecord()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                            "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                            "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                            "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CheckRight_Result As Integer = CInt(cmdCheckRights.ExecuteScalar())
        If CheckRight_Result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If (Tvw_COA.SelectedNode.Parent Is Nothing) = True Then
            Dim MyAddNewRecord As New Frm_ConfigDataAddEdit
            With MyAddNewRecord
                .Text = "Add New " & Me.Text
                .SourceForm = Me
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Duplicates the record shown at record level within its own table. It needs the Add right and
    ''' a child node selected.
    ''' </summary>
    Private Sub CopySelectedRecord()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs " & _
                            "FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                            "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                            "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim CheckRight_Result As Integer = CInt(cmdCheckRights.ExecuteScalar())
        If CheckRight_Result = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If (Tvw_COA.SelectedNode.Parent Is Nothing) = False Then
            Dim PrimaryColumns As String = ""
            ' ORDINAL_POSITION=1 picks the table's first column, so at most one name is collected
            ' here.
            Dim colDs As DataSet = Common.MyDataSetWithConn("select * from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(Tvw_COA.SelectedNode.Parent.Text) & "' and ORDINAL_POSITION=1 order by ORDINAL_POSITION", "columns", conn_infoschema)
            If colDs.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To colDs.Tables(0).Rows.Count - 1
                    PrimaryColumns = PrimaryColumns & IIf(Len(PrimaryColumns) = 0, colDs.Tables(0).Rows(i).Item("column_name"), "," & colDs.Tables(0).Rows(i).Item("column_name"))
                Next
            End If

            Dim FinalColumns As String = ""
            ' Every other column, backtick-quoted in ordinal order and joined with commas.
            colDs = Common.MyDataSetWithConn("select * from columns where TABLE_SCHEMA='retailer-basic' and TABLE_NAME='" & MySqlHelper.EscapeString(Tvw_COA.SelectedNode.Parent.Text) & "' and ORDINAL_POSITION>1 order by ORDINAL_POSITION", "columns", conn_infoschema)
            If colDs.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To colDs.Tables(0).Rows.Count - 1
                    FinalColumns = FinalColumns & IIf(Len(FinalColumns) = 0, QuoteName(colDs.Tables(0).Rows(i).Item("column_name")), "," & QuoteName(colDs.Tables(0).Rows(i).Item("column_name")))
                Next
            End If

            Dim cmdSelect As MySqlCommand = Nothing
            ' For a table t with columns id, a, b this builds: insert into `t`(`id`,`a`,`b`)
            ' select <NextAvailableID text>,`a`,`b` from `t` where <row 0 column>=@id. The new row
            ' gets a new first-column value and copies every other column. Nothing here reloads
            ' the tree or the grid.
            cmdSelect = New MySqlCommand("insert into " & QuoteName(Tvw_COA.SelectedNode.Parent.Text) & "(" & QuoteName(PrimaryColumns) & "," & FinalColumns & ") " & _
                                        "select " & NextAvailableID(Tvw_COA.SelectedNode.Parent.Text, PrimaryColumns, "") & "," & FinalColumns & " from " & QuoteName(Tvw_COA.SelectedNode.Parent.Text) & " where " & QuoteName(DataGridView1.Rows(0).Cells(0).Value) & "=@id", conn)
            cmdSelect.Parameters.AddWithValue("@id", DataGridView1.Rows(0).Cells(1).Value)
            cmdSelect.ExecuteNonQuery()
        End If
    End Sub


End Class
