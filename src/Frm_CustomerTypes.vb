' Maintains a tree and a grid of customer-type records in the customer_type table, limited to the
' company and fiscal year chosen in the combo boxes and to the voucher type id held in the form's
' Tag. Root tree nodes are rows with ispostable=0, keyed "T"+id, and their descendants are
' postable rows keyed "C"+id, linked through head_coaid. Selecting a node reloads the grid with
' that node or its siblings. Most actions first run the same rights query for one access type
' (Open, Add, Edit, Delete, Search or Print) and stop with a message when it yields 0. Add and
' edit open a separate dialog that gets this form as SourceForm, deletion is refused while
' children or referencing rows exist, and dropping one node onto another rewrites its parent in
' the database.
Imports MySql.Data.MySqlClient
Public Class Frm_CustomerTypes
    Public ApplicableFor_VoucherTypeId As Integer
    Public RefreshAction As Integer
    Public RecordOwner_UserId As Integer
    Public LastAccessedKey As String
    ''' <summary>
    ''' Set by EditRecord to 1 when the edited record came from the tree and to 2 when it came from
    ''' the grid.
    ''' </summary>
    Public FocusTvwGrd As Integer
    ''' <summary>
    ''' Holds the DragDrop_Allow column of the last vouchertype_setup row read by Setup_VoucherType;
    ''' 1 enables dropping on the tree and any other value disables it.
    ''' </summary>
    Private DragDrop_Allow As Integer
    Dim sql_Coa As MySqlCommand
    Dim Ds_Coa As DataSet
    Dim Da_Coa As MySqlDataAdapter
    ''' <summary>
    ''' The tree or grid that most recently received focus, set by the shared Enter handler. Edit
    ''' and Delete choose their source by which control is focused, so focus is handed back to this
    ''' control after message boxes close.
    ''' </summary>
    Dim LastUsed As Control

    ''' <summary>
    ''' Reads the vouchertype_setup rows for the selected company, fiscal year and Tag voucher type,
    ''' and turns tree dropping on only when DragDrop_Allow is 1. It returns early, leaving
    ''' AllowDrop unchanged, before the form is created or while either combo holds a non-numeric
    ''' value. With several matching rows the last one wins. With none, the field keeps its earlier
    ''' value (0 on first use), so dropping is switched off.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Me.Created = False Then
            Exit Sub
        End If
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
            Exit Sub
        End If
        Dim Ds_VchSetup As DataSet = MyDataSet("select * from vouchertype_setup where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_setup")
        Dim i As Integer
        Dim oRow As DataRow
        For i = 0 To Ds_VchSetup.Tables(0).Rows.Count - 1
            oRow = Ds_VchSetup.Tables(0).Rows(i)
            DragDrop_Allow = oRow.Item("DragDrop_Allow")
            oRow = Nothing
        Next
        Tvw_COA.AllowDrop = IIf(DragDrop_Allow = 1, True, False)
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        EditRecord()
    End Sub
    ''' <summary>
    ''' Checks the Add right, then opens the add/edit dialog modally with this form as SourceForm.
    ''' The sender's Name picks the mode: Tb_AddParent sets AddParentChild to 1. Tb_AddChild sets it
    ''' to 2, but only when a tree node is selected; otherwise the method returns without showing
    ''' the dialog. Any other sender opens the dialog with AddParentChild left as it was.
    ''' </summary>
    Private Sub AddNewRecord(sender As Object)
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                    " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar yields Nothing when no rights row matches, and that converts to 0, so a
        ' missing row and a null right_id both count as no access.
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Obj As New Frm_CustomerTypesAddEdit
        With Obj
            .Text = "Add New " & Me.Text
            .SourceForm = Me

            Dim ButtonPressed As Object
            ' Late-bound read of the sender's Name; the toolbar click handlers pass their button
            ' as sender.
            ButtonPressed = sender.name
            If ButtonPressed = "Tb_AddParent" Then
                Log(Me.Tag, "ADD PARENT", "")
                .AddParentChild = 1
            ElseIf ButtonPressed = "Tb_AddChild" Then
                If Me.Tvw_COA.SelectedNode Is Nothing Then
                    Exit Sub
                End If
                Log(Me.Tag, "ADD CHILD", "PARENT: " & Me.Tvw_COA.SelectedNode.Text)
                .AddParentChild = 2
            End If


            .ShowDialog()
        End With
    End Sub
    ''' <summary>
    ''' Deletes the customer type selected in whichever of the tree or grid has focus. Before that
    ''' it checks the Delete right, runs a chain of reference checks and asks for Yes/No
    ''' confirmation. A tree node that still has child nodes is refused outright. Each reference
    ''' query returns on the first table with a match and names the first matching row in the
    ''' message.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                   " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim IdToDelete As Long = 0
        If Tvw_COA.Focused = True Then
            If Tvw_COA.SelectedNode.Nodes.Count > 0 Then
                MsgBox("Can't Delete, Reason: Child accounts found", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Node names are a one-letter prefix ("T" for roots, "C" for descendants) followed by
            ' the id, so Mid from position 2 yields the id; for "C42" it gives 42.
            IdToDelete = CLng(Mid(Tvw_COA.SelectedNode.Name, 2))
        ElseIf DataGridView1.Focused = True Then
            If DataGridView1.CurrentCellAddress.Y < 0 Then
                Exit Sub
            End If
            ' Cell 0 is the hidden customertype_id column, as laid out by Fill_All.
            IdToDelete = CLng(DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
        End If

        '*******************************************************************Check References
        Dim ds As DataSet
        ' The same id is tested against several id columns of customers, within the selected
        ' fiscal year and company only.
        ds = MyDataSet("SELECT * FROM customers WHERE (customertype_id=" & IdToDelete & " or Building_Id=" & IdToDelete & " or zone_id=" & IdToDelete & ") and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "customers")
        If ds.Tables(0).Rows.Count > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found at: " & ds.Tables(0).Rows(0).Item("customer_name"))
            Exit Sub
        End If
        ' Items are checked across nine id columns in the current company and fiscal year; the
        ' first match's item_name is reported.
        ds = MyDataSet("SELECT * FROM items WHERE (    itemscategory_id=" & IdToDelete & " or ValuationMethod_Id=" & IdToDelete & " or Brand_Id=" & IdToDelete & " or Origin_Id=" & IdToDelete & " or retailPriceCurrency_Id=" & IdToDelete & " or discountedPriceCurrency_Id=" & IdToDelete & " or Current_CostCurrency_Id=" & IdToDelete & " or Group1_Id=" & IdToDelete & " or Group2_Id=" & IdToDelete & ") and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "items")
        If ds.Tables(0).Rows.Count > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found at: " & ds.Tables(0).Rows(0).Item("item_name"))
            Exit Sub
        End If
        ' A row whose head_coaid equals this id is a child of it, so the record is treated as
        ' referenced. This also covers deletes from the grid, where the child-node check above is
        ' not made.
        ds = MyDataSet("SELECT * FROM customer_type WHERE  head_coaid=" & IdToDelete & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
        If ds.Tables(0).Rows.Count > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found at: " & ds.Tables(0).Rows(0).Item("customertype_name"))
            Exit Sub
        End If

        '*******************************************************************Check References
        ds = MyDataSet("SELECT * FROM saletax_m inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id WHERE  (location_id=" & IdToDelete & " or middleman_id=" & IdToDelete & " or rep_id=" & IdToDelete & " or Currency_Id=" & IdToDelete & ") and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & "  and companies_id=" & Cmb_Company.SelectedValue, "saletax_m")
        ' Sale-tax headers are joined to vouchertype so the message can show the voucher type
        ' name, display id and date of the first referencing voucher.
        If ds.Tables(0).Rows.Count > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found at: " & ds.Tables(0).Rows(0).Item("vouchertype_name") & " / " & ds.Tables(0).Rows(0).Item("display_id") & " / " & ds.Tables(0).Rows(0).Item("dated"))
            Exit Sub
        End If
        ' Sale-tax detail lines are reached through their header, which supplies the fiscal-year
        ' and company filter and the voucher shown in the message.
        ds = MyDataSet("SELECT * FROM saletax_d inner join saletax_m on saletax_m.saletaxm_id=saletax_d.saletaxm_id  inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id WHERE  RateCurrency_Id=" & IdToDelete & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "saletax_d")
        If ds.Tables(0).Rows.Count > 0 Then
            MsgBox("Cannot delete." & vbCrLf & "Reason: Reference found at: " & ds.Tables(0).Rows(0).Item("vouchertype_name") & " / " & ds.Tables(0).Rows(0).Item("display_id") & " / " & ds.Tables(0).Rows(0).Item("dated"))
            Exit Sub
        End If

        '************************
        Dim result As Integer = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Under Mono the message returns before the focus is back (see SplitContainer1_GotFocus).
        If LastUsed IsNot Nothing Then LastUsed.Focus()
        ' The delete runs only after confirmation, and the tree node or grid row is then removed
        ' locally instead of reloading the view.
        If result = DialogResult.Yes Then
            ExecuteQuery("delete from customer_type where customertype_id=" & IdToDelete)
            ' The log text is taken before the node or row is removed. Tvw_COA.Focused is read
            ' again here, which is why LastUsed.Focus above must restore the control that supplied
            ' the id. Cell 4 is the Name column.
            Log(Me.Tag, "DELETE", If(Tvw_COA.Focused, Tvw_COA.SelectedNode.Text, Convert.ToString(DataGridView1.CurrentRow.Cells(4).Value)))

            If Tvw_COA.Focused = True Then
                Tvw_COA.SelectedNode.Remove()
            ElseIf DataGridView1.Focused = True Then
                DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks the Edit right, then fills the add/edit dialog from the focused source and shows it
    ''' modally. From the tree, the row is re-read from customer_type by the node's id, and nothing
    ''' happens if no row is found. From the grid, the values come from the current row's cells.
    ''' After a tree edit the grid is reloaded; the grid path does not reload here.
    ''' </summary>
    Private Sub EditRecord()
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                   " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Dim IdToEdit As Long = 0
        If Tvw_COA.Focused = True Then
            FocusTvwGrd = 1
            IdToEdit = CLng(Mid(Tvw_COA.SelectedNode.Name, 2))
            Dim ds As DataSet = MyDataSet("select * from customer_type where customertype_id=" & IdToEdit, "customer_type")
            If ds.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
            Log(Me.Tag, "EDIT", Tvw_COA.SelectedNode.Text)
            Dim Obj As New Frm_CustomerTypesAddEdit
            With Obj
                .Text = "Edit " & Me.Text
                .Lbl_Id.Text = ds.Tables(0).Rows(0).Item("customertype_id")
                .Display_id = ds.Tables(0).Rows(0).Item("Display_Id")
                .Txt_Code.Text = ds.Tables(0).Rows(0).Item("CustomerType_Code")
                .Txt_Name.Text = ds.Tables(0).Rows(0).Item("customertype_name")
                ' A True defa shows "Yes" in the dialog's combo; any other value shows "No".
                .Cmb_Default.Text = IIf(ds.Tables(0).Rows(0).Item("defa") = True, "Yes", "No")
                ' A null Urdu name becomes an empty string in the dialog.
                .Txt_NameUrdu.Text = IIf(ds.Tables(0).Rows(0).Item("customertype_nameUrdu") Is DBNull.Value, "", ds.Tables(0).Rows(0).Item("customertype_nameUrdu"))
                .SourceForm = Me
                .ShowDialog()
            End With
            ' Calling the AfterSelect handler with a null event argument reloads the grid for the
            ' still-selected node, so it reflects the record after the dialog closes.
            Tvw_COA_AfterSelect(Me, Nothing)
        ElseIf DataGridView1.Focused = True Then
            FocusTvwGrd = 2
            If DataGridView1.CurrentCellAddress.Y < 0 Then
                Exit Sub
            End If
            IdToEdit = CLng(DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
            Dim Obj As New Frm_CustomerTypesAddEdit
            With Obj
                .Text = "Edit " & Me.Text
                ' Cell positions follow the column order of Fill_All's SELECT: 0 id, 2 Display_Id,
                ' 3 code, 4 name, 5 defa. The Urdu name is read by column name instead.
                .Lbl_Id.Text = DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells(0).Value
                .Display_id = DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells(2).Value
                .Txt_Code.Text = DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells(3).Value
                .Txt_Name.Text = DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells(4).Value
                .Cmb_Default.Text = IIf(DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells(5).Value = True, "Yes", "No")
                .Txt_NameUrdu.Text = IIf(DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells("customertype_nameUrdu").Value Is DBNull.Value, "", DataGridView1.Rows.Item(DataGridView1.CurrentCellAddress.Y).Cells("customertype_nameUrdu").Value)
                .SourceForm = Me
                .ShowDialog()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Toggles the filter text box after the Search right check; a second click hides it again.
    ''' </summary>
    Private Sub filterRecords()
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=" & Me.Tag & ")" & _
                                   " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        tb_FilterTxt.Visible = Not tb_FilterTxt.Visible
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
    ''' Enter (key value 13) collapses the tree and searches it case-insensitively by node Name, not
    ''' by visible text. The user therefore types the prefixed key: "c42" selects node C42.
    ''' </summary>
    Private Sub tb_FilterTxt_KeyUp(sender As Object, e As KeyEventArgs) Handles tb_FilterTxt.KeyUp
        If e.KeyValue = 13 Then
            Tvw_COA.CollapseAll()
            CallRecursive(Tvw_COA, tb_FilterTxt.Text)
        End If
    End Sub

    ''' <summary>
    ''' Starts a depth-first search at each root. If several nodes match, the last one visited stays
    ''' selected.
    ''' </summary>
    Private Sub CallRecursive(aTreeView As TreeView, txt As String)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n, txt)
        Next
    End Sub
    ''' <summary>
    ''' A matching node is selected and its own children are not searched. Selecting it raises
    ''' AfterSelect, which reloads the grid.
    ''' </summary>
    Private Sub PrintRecursive(n As TreeNode, txt As String)
        If UCase(n.Name) = UCase(txt) Then
            Tvw_COA.SelectedNode = n
        Else
            Dim aNode As TreeNode
            For Each aNode In n.Nodes
                PrintRecursive(aNode, txt)
            Next aNode
        End If
    End Sub

    ''' <summary>
    ''' Numeric-keypad minus and Delete both delete, and F2 edits. The grid has focus when its KeyUp
    ''' fires, so those methods take the grid as their source.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                DeleteRecord()
            Case Keys.Delete
                DeleteRecord()
            Case Keys.F2
                EditRecord()
        End Select
    End Sub
    ''' <summary>
    ''' One handler serves both tree and grid, so LastUsed is whichever of them gained focus most
    ''' recently.
    ''' </summary>
    Private Sub Tvw_COA_Enter(sender As Object, e As EventArgs) Handles Tvw_COA.Enter, DataGridView1.Enter
        LastUsed = sender
    End Sub
    Private Sub SplitContainer1_GotFocus(sender As Object, e As EventArgs) Handles SplitContainer1.GotFocus
        ' When a dialog or message closes, Mono gives the focus to the split container itself, not
        ' (as Windows does) to the tree or grid last used, which Edit and Delete go by.
        If LastUsed IsNot Nothing Then LastUsed.Focus()
    End Sub

    ''' <summary>
    ''' Runs once the form is displayed. It checks the Open right and disposes the form if the right
    ''' is missing. It then fills the company and fiscal-year combos, selects and locks them when
    ''' FiscalYear_Bounded or Company_Bounded is 1, sizes the window, applies the drag-drop setup
    ''' and loads the tree. Setup_VoucherType and the refresh need numeric combo values, so they
    ''' have to run after the combos are filled.
    ''' </summary>
    Sub Frm_CustomerTypes_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Lbl_FormCaption.Text = Me.Text
        ' Set before Setup_VoucherType, which overrides it; if that method exits early, dropping
        ' stays enabled.
        Tvw_COA.AllowDrop = True
        '******************************************************************************* Check Access
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                     " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        '*******************************************************************************
        Call fill_Companies()
        Call fill_fiscalyear()
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
        End If

        ' Keeps this form's menu button caption in step with whether the main window's menu panel
        ' is currently visible.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' Either cascades all MDI children or stretches this form over the parent's display area,
        ' matching what ChangeTextofControlOnAllOpenForms does for other forms.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
        End If
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
        End If
        Setup_VoucherType()
        ' Calls the refresh handler directly, so the first load goes through the same Stop/Refresh
        ' caption toggle as a user click.
        Call Cmd_Refresh_Click(Me, e)
        Tvw_COA.Focus()
    End Sub
    ''' <summary>
    ''' Binds the grid to customer_type rows for the selected company, fiscal year and voucher type,
    ''' narrowed by Criteria, which is appended as-is and so must start with "and". Columns are then
    ''' set up by position. The SELECT order (id, VoucherType_Id, Display_Id, code, name, defa,
    ''' Owner_Id, ...) must stay in step with EditRecord and DeleteRecord, which read cells by
    ''' index.
    ''' </summary>
    Sub Fill_All(ByVal N As TreeNode, Optional Criteria As String = "")
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Then
            Exit Sub
        End If
        Dim sql_ChartOfAccount As New MySqlCommand("SELECT customertype_id,VoucherType_Id,Display_Id,CustomerType_Code,customertype_name,defa,Owner_Id,Company_Id,FiscalYear_Id,customertype_nameUrdu FROM customer_type where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and  VoucherType_Id=" & Me.Tag & " " & Criteria, conn)
        Dim Da_COA As New MySqlDataAdapter(sql_ChartOfAccount)
        Dim Ds_COA As New DataSet
        Da_COA.Fill(Ds_COA, "customer_type")

        ' Resetting both properties before rebinding makes the grid build its columns from the new
        ' table.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataMember = Nothing
        DataGridView1.DataSource = Ds_COA
        DataGridView1.DataMember = "customer_type"
        DataGridView1.RowHeadersVisible = False

        DataGridView1.Columns(0).HeaderText = "customertype_id"
        DataGridView1.Columns(0).Visible = False

        DataGridView1.Columns(1).HeaderText = "VoucherType_Id"
        DataGridView1.Columns(1).Visible = False

        DataGridView1.Columns(2).HeaderText = "Id"
        DataGridView1.Columns(2).Width = 50

        DataGridView1.Columns(3).HeaderText = "Short Code"
        DataGridView1.Columns(3).Width = 150

        DataGridView1.Columns(4).HeaderText = "Name"
        DataGridView1.Columns(4).Width = 150

        DataGridView1.Columns(5).HeaderText = "Default"
        DataGridView1.Columns(5).Width = 70

        DataGridView1.Columns(6).HeaderText = "Owner_Id"
        DataGridView1.Columns(6).Visible = False

        DataGridView1.Columns("customertype_nameUrdu").HeaderText = "Name (Urdu)"
        DataGridView1.Columns("customertype_nameUrdu").Width = 150

        DataGridView1.Columns("FiscalYear_Id").Visible = False
        DataGridView1.Columns("Company_Id").Visible = False


        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Disable sort functionality for all columns
        For Each col As DataGridViewColumn In DataGridView1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Shows or hides the main window's menu panel. It sets a left MDI padding of 230 while the
    ''' panel is shown and 0 while it is hidden. It then updates the Cmd_ShowMenu caption on every
    ''' other open form and lays those windows out again.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim myPadding As New Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim myPadding As New Padding
            myPadding.Left = 0
            mdiMain.Padding = myPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Walks every open form except the one named mdiMain. On the first top-level control named
    ''' ControlName, it sets the text and re-lays out the windows. Controls nested inside containers
    ''' are not visited. With AutoCascadeWindow = 1 the cascade runs once for each matching form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ControlName As String, NewText As String)
        Dim ActiveForm As Form
        Dim ActiveFormControl As Control

        ' Go through the open forms (except mdiMain)
        For Each ActiveForm In My.Application.OpenForms
            If UCase(ActiveForm.Name) = "MDIMAIN" Then
                Continue For
            End If
            For Each ActiveFormControl In ActiveForm.Controls
                If ActiveFormControl.Name = ControlName Then
                    ActiveFormControl.Text = NewText
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        ActiveForm.Left = 0
                        ActiveForm.Top = 0
                        ActiveForm.Width = mdiMain.DisplayRectangle.Width - 7
                        ActiveForm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    ' Leaves only the inner loop, moving on to the next form.
                    Exit For
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' When only two forms are open (the MDI parent and this one, which is not yet disposed), the
    ''' menu panel and its padding are restored before this form goes away.
    ''' </summary>
    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        If My.Application.OpenForms.Count = 2 Then
            Dim myPadding As New Padding
            myPadding.Left = 230
            mdiMain.Padding = myPadding
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    Private Sub fill_fiscalyear()
        FillComboBox(Me.Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Me.Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    ''' <summary>
    ''' The button caption doubles as a cancel flag. A click during a load flips it from "Stop" to
    ''' "&amp;Refresh", which the fill loops see after Application.DoEvents and then abandon the
    ''' load. A click while idle flips it to "Stop", loads the tree and sets it back. Each click is
    ''' logged.
    ''' </summary>
    Private Sub Cmd_Refresh_Click(sender As Object, e As EventArgs) Handles Cmd_Refresh.Click
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Then
            Exit Sub
        End If
        Log(Me.Tag, "REFRESH", "")
        If Cmd_Refresh.Text = "Stop" Then
            Cmd_Refresh.Text = "&Refresh"
        Else
            Cmd_Refresh.Text = "Stop"
        End If
        If Cmd_Refresh.Text = "Stop" Then
            Call fill_treeview()
            Cmd_Refresh.Text = "&Refresh"
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the tree after the Search right check. Roots are rows with ispostable=0 for this
    ''' company, year and voucher type, sorted by name and added as "T"+id. Each root is then filled
    ''' recursively through Fill_Node_Level_1. Existing nodes are cleared first, so a cancelled load
    ''' leaves a partial tree.
    ''' </summary>
    Public Sub fill_treeview()
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                   " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Me.Cursor = Cursors.AppStarting
        Tvw_COA.Nodes.Clear()
        Dim sql_Coa As New MySqlCommand("SELECT * FROM customer_type where ispostable=0 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and  VoucherType_Id=" & Me.Tag & " order by customertype_name", conn)
        Dim Ds_Coa As New DataSet

        Dim Da_Coa As New MySqlDataAdapter
        Da_Coa.SelectCommand = sql_Coa
        Da_Coa.Fill(Ds_Coa, "customer_type")


        Dim i As Integer
        Dim MyChilds As TreeNode
        For i = 0 To Ds_Coa.Tables(0).Rows.Count - 1
            ' Checked before each root is added; the caption turns to "&Refresh" when the user
            ' presses Stop during a DoEvents call.
            If Cmd_Refresh.Text = "&Refresh" Then
                Exit For
            End If
            MyChilds = New TreeNode
            MyChilds = Tvw_COA.Nodes.Add("T" & (Ds_Coa.Tables(0).Rows(i).Item("customertype_id")), (Ds_Coa.Tables(0).Rows(i).Item("customertype_name")))
            ' DoEvents lets a Stop click be handled and the tree repaint during a long load; other
            ' events can also run while the tree is half built.
            Application.DoEvents()
            Fill_Node_Level_1(MyChilds)
        Next
        Me.Cursor = Cursors.Arrow
        Tvw_COA.CollapseAll()
    End Sub
    ''' <summary>
    ''' Adds the direct children of a root node: postable rows whose head_coaid is the root's id,
    ''' named "C"+id and sorted by name. Deeper levels are then filled by Fill_Node_Level_n, whose
    ''' query and loop are the same.
    ''' </summary>
    Private Sub Fill_Node_Level_1(ByVal Node_1 As TreeNode)
        Me.Cursor = Cursors.AppStarting
        Dim Sql_1 As New MySqlCommand("SELECT * FROM customer_type where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and ispostable=1 " & " and head_coaid=" & Mid(Node_1.Name, 2) & " order by customertype_name ", conn)
        Dim Ds_1 As New DataSet
        Dim Da_1 As New MySqlDataAdapter
        Da_1.SelectCommand = Sql_1
        Da_1.Fill(Ds_1, "customer_type")
        Dim i As Integer
        Dim MyChilds As TreeNode
        For i = 0 To Ds_1.Tables(0).Rows.Count - 1
            MyChilds = New TreeNode
            MyChilds = Node_1.Nodes.Add("C" & (Ds_1.Tables(0).Rows(i).Item("customertype_id")), (Ds_1.Tables(0).Rows(i).Item("customertype_name")))
            Application.DoEvents()
            ' The cancel check comes after the node is added, so the node added when Stop is seen
            ' stays in the tree without its children.
            If Cmd_Refresh.Text = "&Refresh" Then
                Me.Cursor = Cursors.Arrow
                Exit For
            End If
            Fill_Node_Level_n(MyChilds)
        Next
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Recursively adds the postable children of a node. Recursion ends at nodes that have no
    ''' postable rows pointing at them. Each call sets the busy cursor and restores the arrow when
    ''' it finishes, so the arrow can show while outer levels are still loading.
    ''' </summary>
    Private Sub Fill_Node_Level_n(ByVal Node_n As TreeNode)
        Me.Cursor = Cursors.AppStarting
        Dim Sql_n As New MySqlCommand("SELECT * FROM customer_type where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and ispostable=1 " & " and head_coaid=" & Mid(Node_n.Name, 2) & " order by customertype_name ", conn)
        Dim Ds_n As New DataSet
        Dim Da_n As New MySqlDataAdapter
        Da_n.SelectCommand = Sql_n
        Da_n.Fill(Ds_n, "customer_type")
        Dim i As Integer
        Dim MyChilds As TreeNode
        For i = 0 To Ds_n.Tables(0).Rows.Count - 1
            MyChilds = New TreeNode
            MyChilds = Node_n.Nodes.Add("C" & (Ds_n.Tables(0).Rows(i).Item("customertype_id")), (Ds_n.Tables(0).Rows(i).Item("customertype_name")))
            Application.DoEvents()
            If Cmd_Refresh.Text = "&Refresh" Then
                Me.Cursor = Cursors.Arrow
                Exit For
            End If
            Fill_Node_Level_n(MyChilds)
        Next
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reloads the grid for the selected node. A root shows only its own row. Any other node shows
    ''' every row sharing its parent's head_coaid, that is, the node and its siblings. For C42 under
    ''' T7 the criteria is "and head_coaid=7".
    ''' </summary>
    Private Sub Tvw_COA_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Tvw_COA.AfterSelect
        If Tvw_COA.SelectedNode.Parent Is Nothing Then
            Fill_All(Tvw_COA.SelectedNode, "and customertype_id=" & Mid(Tvw_COA.SelectedNode.Name, 2))
        Else
            Fill_All(Tvw_COA.SelectedNode, "and head_coaid=" & Mid(Tvw_COA.SelectedNode.Parent.Name, 2))
        End If


    End Sub
    Private Sub Tb_AddChild_Click(sender As Object, e As EventArgs) Handles Tb_AddChild.Click
        AddNewRecord(sender)
    End Sub

    Private Sub Tb_AddParent_Click(sender As Object, e As EventArgs) Handles Tb_AddParent.Click
        AddNewRecord(sender)
    End Sub

    ''' <summary>
    ''' Any node can start a drag, but drops are accepted only while AllowDrop is on, as set by
    ''' Setup_VoucherType.
    ''' </summary>
    Sub TreeView1_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles Tvw_COA.ItemDrag
        ' Move the dragged node.
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Sub TreeView1_DragEnter(sender As Object, e As DragEventArgs) Handles Tvw_COA.DragEnter
        If (e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True)) Then
            ' Yes - allow the user to drop it here.
            e.Effect = DragDropEffects.Move
        Else
            ' No - don't allow the drag/drop.
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Selects the node under the pointer, which raises AfterSelect and reloads the grid. It
    ''' refuses the drop when that node is the dragged node or one of its descendants. DragDrop
    ''' later takes its target from SelectedNode, so this selection decides where the node lands.
    ''' </summary>
    Sub TreeView1_DragOver(sender As Object, e As DragEventArgs) Handles Tvw_COA.DragOver
        ' Retrieve the data that was dragged, and see if we can use it here.
        If Not e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then Return

        ' Retrieve the TreeView that's raising the event.
        Dim tv As TreeView = CType(sender, TreeView)

        ' Retrieve the TreeView's location on the screen.
        ' Note: Y will be given in absolute screen coordinates.
        Dim loc As Point = tv.PointToClient(New Point(e.X, e.Y))

        ' Locate the node underneath the mouse pointer.
        Dim node As TreeNode = tv.GetNodeAt(loc)

        ' If the node under the mouse pointer changed, select it.
        If (Not tv.SelectedNode Is node) Then
            tv.SelectedNode = node
        End If

            ' Make sure we're not trying to drag a node onto its own
            ' or its children.
            Dim addedNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            ' Dragging T7 over its grandchild C42 walks up C42, then its parent, then T7. The walk
            ' meets the dragged node and sets None.
            While Not node Is Nothing
                If node Is addedNode Then
                    e.Effect = DragDropEffects.None
                    Return
                End If
                node = node.Parent
            End While

        ' Otherwise, everything's fine...
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Moves the dragged node under the node selected during DragOver and saves the new parent.
    ''' Dropping on empty space adds it as a root in the tree only, with no database change, so a
    ''' refresh rebuilds it under its stored parent.
    ''' </summary>
    Sub TreeView1_DragDrop(sender As Object, e As DragEventArgs) Handles Tvw_COA.DragDrop
        ' When this event is raised, we've completed the Drag'n'Drop process.

        ' Make sure we retrieve and can drop this data.
        If Not e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then Return

        ' Retrieve the TreeView that's firing the event.
        Dim tv As TreeView = CType(sender, TreeView)

        ' Retrieve the node that was dragged.
        Dim addedNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

        ' Retrieve the node at the drop location.
        Dim targetNode As TreeNode = tv.SelectedNode

        ' Remove the drop node from its current location
        addedNode.Remove()

        ' If there is no targetNode, add this to the bottom of the tree.
        If targetNode Is Nothing Then
            tv.Nodes.Add(addedNode)
        Else
            ' Otherwise, add this node as a child of the target node.

            targetNode.Nodes.Add(addedNode)
            ' The node keeps its old "T" or "C" name, but only the digits after the first
            ' character are used, so its id still parses.
            MakeNecessaryDBchanges(targetNode, addedNode)

        End If


        ' Ensure the newly-added node is visible to the user and selected.
        addedNode.EnsureVisible()
        tv.SelectedNode = addedNode
    End Sub


    ''' <summary>
    ''' Marks the dropped row postable and points its head_coaid at the target's id; dropping C42
    ''' onto T7 runs "head_coaid=7 where customertype_id=42". A root moved this way becomes a
    ''' postable child and is no longer loaded as a root by fill_treeview.
    ''' </summary>
    Private Sub MakeNecessaryDBchanges(targetnode As TreeNode, dropnode As TreeNode)

        Dim cmd As New MySqlCommand("Update customer_type set ispostable=1, head_coaid=" & Mid(targetnode.Name, 2) & " where customertype_id=" & Mid(dropnode.Name, 2), conn)
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DRAG DROP", dropnode.Text & " -> " & targetnode.Text)
    End Sub


    ''' <summary>
    ''' After the Print right check, shows the customer-type report in the shared print-preview form
    ''' as an MDI child. The report is filtered to the current fiscal year, company and voucher
    ''' type, and the form caption is passed as its heading parameter.
    ''' </summary>
    Private Sub Tb_Print_Click(sender As Object, e As EventArgs) Handles Tb_Print.Click
        Dim sql As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ")" & _
                                    " AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Print'))", conn)
        sql.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer = sql.ExecuteScalar()
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Log(Me.Tag, "PRINT", "")
        Dim SelectionFormula As Object = Nothing
        ' A Crystal Reports selection formula; the final "True" closes the chain, so every
        ' condition line can end with "and".
        SelectionFormula = "{customer_type.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
                            "{customer_type.Company_Id} = " & Cmb_Company.SelectedValue & " and  " & _
                            "{customer_type.VoucherType_Id} = " & Me.Tag & " and  " & _
                            "True"


        ' Frm_PrintPreview is used through its default instance, so repeated prints reuse the same
        ' viewer form.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = SelectionFormula
        Dim R As Object = Nothing
        R = New Dsr_CustomerType

        Dim myParams As New CrystalDecisions.Shared.ParameterFields
        Dim myHeadingParam As New CrystalDecisions.Shared.ParameterField
        Dim myCurrentVal As New CrystalDecisions.Shared.ParameterDiscreteValue

        ' The heading takes Lbl_FormCaption's text, which the Shown handler copies from the form
        ' title.
        myHeadingParam.ParameterFieldName = "heading"
        myCurrentVal.Value = Lbl_FormCaption.Text
        myHeadingParam.CurrentValues.Add(myCurrentVal)
        myParams.Add(myHeadingParam)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = myParams

        Frm_PrintPreview.rpt_Viewer.ReportSource = R
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
End Class
