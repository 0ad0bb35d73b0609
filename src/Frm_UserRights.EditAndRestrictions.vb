' Implements the editing, deletion, navigation and lookup behaviour of the user-rights form. The
' Edit, Delete, Find and Refresh handlers first run a scalar query against the rights table. That
' query is keyed by the form's Tag as module id, the login name from
' Connect_to_Application.Txt_Id, and a named access type. The handlers stop with a message when
' that query finds nothing. Form-level state is shared across the handlers: AddorEdit steers how
' the detail grid Grd_Rights treats deletions and inserts, and RowPosition indexes
' ds_user.Tables(0) for Fill_All. The dropdown handlers fill each picker from a LIKE query on the
' text typed into it.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_UserRights
    Inherits System.Windows.Forms.Form

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        Edit_user()
    End Sub

    ''' <summary>
    ''' Checks for the 'Edit' right, then for ownership, before unlocking. A missing rights row
    ''' makes ExecuteScalar return Nothing, which converts to 0, so it is refused like a null
    ''' right_id. Setting AddorEdit to "Edit" changes how delete_userd handles grid rows afterwards.
    ''' </summary>
    Private Sub Edit_user()

        Dim cmdm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmdm.Parameters.AddWithValue("@module_id", Me.Tag)
        cmdm.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim iyes As Integer = cmdm.ExecuteScalar
        If iyes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' VB's And does not short-circuit, so IsParentOfUser is called even when the current user
        ' owns the record. Access passes when either the ids match or IsParentOfUser returns True.
        If RecordOwner_UserId <> CurrentUser_Id And IsParentOfUser(RecordOwner_UserId, CurrentUser_Id) = False Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' This test comes after both checks, so a user without rights sees the rights message even
        ' when no record is loaded.
        If Me.Txt_UserId.Text = "" Then Exit Sub

        SetRecordStatus("unlock")

        AddorEdit = "Edit"

        Txt_UserName.Focus()
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click

        Delete_user()

    End Sub

    ''' <summary>
    ''' Runs the same rights and ownership gate as Edit_user, for 'Delete'. After confirmation it
    ''' deletes the user's rows from rights_detail, then rights, then users, so detail rows go
    ''' before the user row they refer to. If no user is left for the selected company and fiscal
    ''' year, it runs proc_DeleteData for that pair. Finally it reloads ds_user and moves the tree
    ''' off the deleted entry.
    ''' </summary>
    Private Sub Delete_user()

        'check rights
        Dim cmdm As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmdm.Parameters.AddWithValue("@module_id", Me.Tag)
        cmdm.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim iyes As Integer = cmdm.ExecuteScalar
        If iyes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If RecordOwner_UserId <> CurrentUser_Id And IsParentOfUser(RecordOwner_UserId, CurrentUser_Id) = False Then
            MsgBox("Record ownership conflict", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The handler is installed only here, so failures in the rights and ownership queries
        ' above are not routed to ErrHandler.
        On Error GoTo ErrHandler

        Dim i As Integer
        Dim sMSG As Object

        If Me.Txt_UserId.Text = "" Then Exit Sub
        ' MessageBox.Show returns a DialogResult, and DialogResult.Yes has the same value (6) as
        ' vbYes.
        i = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If i = vbYes Then
            Dim ds As DataSet
            ' Val turns the text into a number before it is concatenated, so non-numeric text
            ' becomes 0.
            ExecuteQuery("delete from rights_detail where user_id=" & Val(Txt_UserId.Text))
            ExecuteQuery("delete from rights where user_id=" & Val(Txt_UserId.Text))
            ExecuteQuery("delete from users where user_id=" & Val(Txt_UserId.Text))
            MsgBox("User definition deleted successfully", MsgBoxStyle.Information)
            ' This re-query uses the company and fiscal year chosen in the combos, not values read
            ' from the deleted user row.
            ds = MyDataSet("select * from users where company_id=" & MyConvertToDecimal(SlcMultiCombo_Company.MyId) & " and fiscalyear_id=" & MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId), "users")
            If ds.Tables(0).Rows.Count = 0 Then 'this was the last user against the selected company/fiscalyear
                MsgBox("This was the last user existed for this company/fiscal-year profile." & ChrW(13) & ChrW(10) & _
                       "We are starting deletion of all data for this company/fiscal-year profile." & ChrW(13) & ChrW(10) & _
                       "This may take a few minutes." & ChrW(13) & ChrW(10) & _
                       "Keep patience.", MsgBoxStyle.Information)
                Dim cmd_as_p As MySql.Data.MySqlClient.MySqlParameter
                Dim cmd_fy_p As MySql.Data.MySqlClient.MySqlParameter
                Dim cmd_not_as As MySqlCommand = Nothing
                cmd_not_as = New MySqlCommand("proc_DeleteData", conn)
                cmd_not_as.CommandType = CommandType.StoredProcedure
                ' A CommandTimeout of 0 lets the stored procedure run without a time limit.
                cmd_not_as.CommandTimeout = 0

                ' Both parameters are sent as Int64 under the names v_companyid and
                ' v_fiscalyearid, which the procedure call binds by name.
                cmd_as_p = cmd_not_as.Parameters.Add("v_companyid", MySqlDbType.Int64)
                cmd_as_p.Value = MyConvertToDecimal(SlcMultiCombo_Company.MyId)

                cmd_fy_p = cmd_not_as.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
                cmd_fy_p.Value = MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId)

                cmd_not_as.ExecuteNonQuery()
                MsgBox("User data deleted")
            End If
            ds_user.Reset()
            da_user.SelectCommand = sqlCmd_user
            da_user.Fill(ds_user, "users")
            ' RowPosition is clamped to the new last row. For example, with 5 users and
            ' RowPosition 4, one deletion leaves 4 rows; 4 is not below 4, so RowPosition becomes
            ' 3. An empty table gives -1.
            If RowPosition < ds_user.Tables(0).Rows.Count Then
            Else
                RowPosition = ds_user.Tables(0).Rows.Count - 1
            End If
            ' The selected tree node is removed. If a node is selected afterwards, AfterSelect is
            ' invoked by hand with Nothing as its event args to load it.
            If Not Me.Tvw_COA.SelectedNode Is Nothing Then Me.Tvw_COA.SelectedNode.Remove()
            If Not Tvw_COA.SelectedNode Is Nothing Then
                Me.Tvw_COA.Focus()
                Tvw_COA_AfterSelect(Me, Nothing)
                Me.Tvw_COA.Focus()
            End If

        End If
        Exit Sub
ErrHandler:
        ' Retry runs Resume, which re-executes the statement that raised the error. Cancel leaves
        ' the sub without further changes.
        Select Case MsgBox(Err.Description & "(" & Err.Number & ")" & Chr(13) & Chr(10) & sMSG, MsgBoxStyle.RetryCancel)
            Case vbRetry
                Resume
            Case vbCancel
                Exit Sub
        End Select

    End Sub

    Private Sub Tb_Addcontractord_Click(sender As Object, e As EventArgs) Handles Tb_AddD.Click
        Add_userd()
    End Sub

    ''' <summary>
    ''' The visibility test makes the keypad shortcut in Grd_Rights_KeyUp obey the same toolbar
    ''' state as the button. The dialog is disposed explicitly because forms shown with ShowDialog
    ''' are not disposed when closed.
    ''' </summary>
    Private Sub Add_userd()
        If Not tb_AddD.Visible Then Exit Sub
        Dim FrmNew As New Frm_UserRightsAddEdit
        FrmNew.Text = "Add New " & Me.Text
        FrmNew.SourceForm = Me
        FrmNew.ShowDialog()
        FrmNew.Dispose()
    End Sub


    Private Sub Tb_Editcontractord_Click(sender As Object, e As EventArgs) Handles Tb_EditD.Click
        edit_userd()
    End Sub

    ''' <summary>
    ''' Assumes this column layout in Grd_Rights: column 0 is the right id, 1 the module id, 2 the
    ''' module name, 3 through ColumnCount-2 hold one column per access type, and the last column is
    ''' the edit status. CurrentCellAddress.Y is -1 when there is no current cell, so nothing opens
    ''' then.
    ''' </summary>
    Private Sub edit_userd()
        Dim cp As Point = Grd_Rights.CurrentCellAddress
        If cp.Y < 0 Then Exit Sub
        If Not tb_EditD.Visible Then Exit Sub

        Dim FrmNew As New Frm_UserRightsAddEdit
        FrmNew.Text = "Edit " & Me.Text
        FrmNew.SourceForm = Me

        With FrmNew
            .Lbl_UserId.Text = Me.Txt_UserId.Text

            .Txt_RightId.Text = Grd_Rights.Rows(cp.Y).Cells(0).Value
            .SlcMultiCombo_Module.MyId = Grd_Rights.Rows(cp.Y).Cells(1).Value
            .SlcMultiCombo_Module.MyText = Grd_Rights.Rows(cp.Y).Cells(2).Value

            Dim ids, names, tables, wheres As String
            ids = "access_types.accesstype_id"
            names = "access_types.accesstype_name"
            tables = "access_types"
            wheres = "where type_id=0"
            Dim lst As CheckedListBox = .Lst_Rights
            ' The dialog's check list is loaded from access_types rows with type_id 0, with id
            ' first and name second.
            Dim cmd As New MySqlCommand("SELECT " & ids & "," & names & " FROM " & tables & " " & wheres & " order by " & ids, conn)
            Dim ds As New DataSet
            Dim da As MySqlDataAdapter

            da = New MySqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(ds, tables)
            lst.DataSource = ds.Tables(tables)
            lst.DisplayMember = "accesstype_name"
            lst.ValueMember = "accesstype_id"

            Dim i As Integer

            ' The loop skips the three leading columns and the trailing status column, visiting
            ' only access-type columns.
            For i = 3 To Grd_Rights.ColumnCount - 2
                If Grd_Rights.Rows(cp.Y).Cells(i).Value = "X" Then
                    Dim j As Integer
                    For j = 0 To .Lst_Rights.Items.Count - 1
                        Dim s As DataRowView
                        s = .Lst_Rights.Items(j)
                        ' s(1) is accesstype_name because of the column order in the SELECT. For
                        ' example, if the column headed "Edit" holds "X", the list item named
                        ' "Edit" is checked.
                        If s(1).ToString = Grd_Rights.Columns(i).HeaderText Then .Lst_Rights.SetItemChecked(j, True)
                    Next
                End If
            Next

            .ShowDialog()

            ' This runs after the modal dialog closes and stamps the row's status column as
            ' Inserted when AddorEdit is "Add".
            If AddorEdit = "Add" Then Grd_Rights.Rows(cp.Y).Cells(Grd_Rights.ColumnCount - 1).Value = Detail_EditStatus.Inserted
        End With
        FrmNew.Dispose()

    End Sub

    Private Sub Tb_Deletecontractord_Click(sender As Object, e As EventArgs) Handles Tb_DeleteD.Click
        delete_userd()
    End Sub

    ''' <summary>
    ''' In Edit mode the row is kept, marked Deleted in the status column and hidden. In Add mode it
    ''' is removed from the grid outright. For any other AddorEdit value nothing happens.
    ''' </summary>
    Private Sub delete_userd()
        Dim cp As Point = Me.Grd_Rights.CurrentCellAddress
        If cp.Y < 0 Then Exit Sub
        If Not tb_DeleteD.Visible Then Exit Sub


        If AddorEdit = "Edit" Then
            Grd_Rights.Rows(cp.Y).Cells(Grd_Rights.Columns.Count - 1).Value = Detail_EditStatus.Deleted
            Grd_Rights.Rows(cp.Y).Visible = False
        ElseIf AddorEdit = "Add" Then
            Grd_Rights.Rows.Remove(Grd_Rights.CurrentRow)
        End If
    End Sub

    ''' <summary>
    ''' Keys.Subtract and Keys.Add are the numeric keypad minus and plus keys; Delete also deletes
    ''' and F2 edits.
    ''' </summary>
    Private Sub Grd_Rights_KeyUp(sender As Object, e As KeyEventArgs) Handles Grd_Rights.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                delete_userd()
            Case Keys.Add
                Add_userd()
            Case Keys.Delete
                delete_userd()
            Case Keys.F2
                edit_userd()
        End Select
    End Sub

    ''' <summary>
    ''' Each navigation button sets RowPosition and, when it is in range, loads that row of ds_user
    ''' through Fill_All.
    ''' </summary>
    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(RowPosition)
    End Sub

    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        ' On underflow RowPosition is reset to 0 and Fill_All is not called, so the displayed
        ' record stays as it was.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(RowPosition)
        End If
    End Sub

    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' For example, with 3 rows and RowPosition 2, Next makes it 3; 3 exceeds 2, so the message
        ' shows and RowPosition returns to 2.
        If RowPosition > (ds_user.Tables(0).Rows.Count - 1) Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_user.Tables(0).Rows.Count - 1
        Else
            Fill_All(RowPosition)
        End If
    End Sub

    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        ' With an empty table this passes -1 to Fill_All.
        RowPosition = ds_user.Tables(0).Rows.Count - 1
        Fill_All(RowPosition)

    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        Dim MsgAns As Integer
        ' Answering Yes saves through Tb_Save_Click and skips the revert; any other answer calls
        ' revert_user.
        MsgAns = MsgBox("Do you want to save ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If MsgAns = vbYes Then
            Tb_Save_Click(sender, e)
            Exit Sub
        End If
        revert_user()
        Exit Sub
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        save_user(sender, Txt_UserName.Text)
    End Sub

    Private Sub Grd_Rights_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Rights.DoubleClick
        edit_userd()

    End Sub

    ''' <summary>
    ''' Runs the 'Search' rights query and shows the refusal message when it returns 0.
    ''' </summary>
    Private Sub Tb_Find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@module_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim iyes As Integer = cmd.ExecuteScalar
        If iyes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub
  

    ''' <summary>
    ''' This handles both Tb_Refresh and Cmd_Refresh. After the 'Search' check it calls
    ''' Fill_Master(-1, -1) and then shows all four navigation buttons.
    ''' </summary>
    Private Sub Tb_Refresh_Click(sender As Object, e As EventArgs) Handles Tb_Refresh.Click, Cmd_Refresh.Click
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @module_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@module_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", My.Forms.Connect_to_Application.Txt_Id.Text)
        Dim iyes As Integer = cmd.ExecuteScalar
        If iyes = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Fill_Master(-1, -1)

        Me.Move_First.Visible = True
        Me.Move_Previous.Visible = True
        Me.Move_Next.Visible = True
        Me.Move_Last.Visible = True

    End Sub

    ''' <summary>
    ''' The branch is chosen by mdiMain.TableLayoutPanel1.Visible. One side reserves 230 pixels of
    ''' left padding and shows Panel1; the other sets the padding to 0 and hides Panel1. Both
    ''' relabel Cmd_ShowMenu on every open form.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        If Not (mdiMain.TableLayoutPanel1.Visible) Then
            Dim myPad As New Padding()
            myPad.Left = 230
            mdiMain.Padding = myPad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim myPad As New Padding()
            myPad.Left = 0
            mdiMain.Padding = myPad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only each form's top-level Controls collection is searched, so a control nested in a
    ''' container is not found. mdiMain is skipped by a case-insensitive name test. After the first
    ''' match on a form, that form is either cascaded (AutoCascadeWindow = 1) or sized to mdiMain's
    ''' display rectangle less 7 pixels each way.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ControlName As String, NewText As String)
        Dim ChildForm As Form
        For Each ChildForm In My.Application.OpenForms
            If UCase(ChildForm.Name) <> "MDIMAIN" Then
                Dim Ctrl As Control
                For Each Ctrl In ChildForm.Controls
                    If Ctrl.Name = ControlName Then
                        Ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            ChildForm.Left = 0
                            ChildForm.Top = 0
                            ChildForm.Width = mdiMain.DisplayRectangle.Width - 7
                            ChildForm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub


    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_close.Click
        ' When OpenForms holds exactly two forms, the menu panel and its 230-pixel padding are
        ' restored before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim myPad As New Padding()
            myPad.Left = 230
            mdiMain.Padding = myPad
            mdiMain.Panel1.Visible = True
        End If
        Dispose()
    End Sub

    Private Sub Chk_FiscalYear_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_FiscalYear.CheckedChanged
        ' CheckState converts implicitly to Boolean: Unchecked (0) gives False, while Checked (1)
        ' and Indeterminate (2) both give True.
        SlcMultiCombo_FiscalYear.Enabled = Chk_FiscalYear.CheckState

    End Sub

    Private Sub Chk_Company_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Company.CheckedChanged
        SlcMultiCombo_Company.Enabled = Chk_Company.CheckState
    End Sub

    Private Sub Chk_Letterhead_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Letterhead.CheckedChanged
        SlcMultiCombo_Letterhead.Enabled = Chk_Letterhead.CheckState
    End Sub

    Private Sub Chk_Location_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Location.CheckedChanged
        SlcMultiCombo_Location.Enabled = Chk_Location.CheckState
    End Sub

    Private Sub Chk_Rep_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Rep.CheckedChanged
        SlcMultiCombo_Rep.Enabled = Chk_Rep.CheckState
    End Sub

    Private Sub Chk_DeliveryRoutes_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_DeliveryRoutes.CheckedChanged
        SlcMultiCombo_DeliveryRoutes.Enabled = Chk_DeliveryRoutes.CheckState
    End Sub

    Private Sub Chk_BackDateEntryAllowed_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_BackDateEntryAllowed.CheckedChanged
        Txt_BackDateEntryAllowedDays.Enabled = Chk_BackDateEntryAllowed.CheckState
    End Sub

    ''' <summary>
    ''' Single quotes are stripped from the typed text, which is then wrapped in % wildcards. Typing
    ''' "Nor" searches for names matching "%Nor%".
    ''' </summary>
    Private Sub SlcMultiCombo_Company_Dropdown() Handles SlcMultiCombo_Company.Dropdown

        Dim cmd As New MySqlCommand("SELECT companies_id as 'Id', companies_name as Name  FROM companies WHERE  companies_name like @name", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Company.MyText, "'", "") & "%")
        Dim da As MySqlDataAdapter
        Dim tbl As New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_Company.Table = tbl
        SlcMultiCombo_Company.DisplayMember = "id"
        SlcMultiCombo_Company.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub

    Private Sub SlcMultiCombo_FiscalYear_Dropdown() Handles SlcMultiCombo_FiscalYear.Dropdown

        Dim cmd As New MySqlCommand("SELECT fiscalyear_id as 'Id', fiscalyear_name as Name  FROM fiscalyear WHERE  fiscalyear_name like @name", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_FiscalYear.MyText, "'", "") & "%")
        Dim da As MySqlDataAdapter
        Dim tbl As New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_FiscalYear.Table = tbl
        SlcMultiCombo_FiscalYear.DisplayMember = "id"
        SlcMultiCombo_FiscalYear.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub

    Private Sub SlcMultiCombo_Letterhead_Dropdown() Handles SlcMultiCombo_Letterhead.Dropdown

        Dim cmd As New MySqlCommand("SELECT LetterHead_id as 'Id', LetterHead_name as Name  FROM letterheads WHERE  LetterHead_name like @name", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Letterhead.MyText, "'", "") & "%")
        Dim da As MySqlDataAdapter
        Dim tbl As New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_Letterhead.Table = tbl
        SlcMultiCombo_Letterhead.DisplayMember = "id"
        SlcMultiCombo_Letterhead.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Nothing loads until both company and fiscal year hold numeric ids. The list is limited to
    ''' customer types whose VoucherType_Id appears as a Location_VoucherTypeId in vouchertype_trans
    ''' for that company and fiscal year, and is then filtered by the typed name.
    ''' </summary>
    Private Sub SlcMultiCombo_Location_Dropdown() Handles SlcMultiCombo_Location.Dropdown

        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then Exit Sub

        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as Id, customer_type.customertype_name as Name " & _
        "FROM customer_type customer_type INNER Join (SELECT DISTINCT vouchertype_trans.Location_VoucherTypeId " & _
        "FROM vouchertype_trans vouchertype_trans WHERE (vouchertype_trans.Company_Id = " & MyConvertToDecimal(SlcMultiCombo_Company.MyId) & " AND vouchertype_trans.FiscalYear_Id = " & MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId) & ")) table_1 ON (customer_type.VoucherType_Id = table_1.Location_VoucherTypeId) where customer_type.customertype_name like @name ", conn)
        cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Location.MyText, "'", "") & "%")
        Dim da As MySqlDataAdapter
        Dim tbl As New DataTable
        da = New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_Location.Table = tbl
        SlcMultiCombo_Location.DisplayMember = "id"
        SlcMultiCombo_Location.ColumnsToDisplay = New String() {"Id", "Name"}

    End Sub

End Class
