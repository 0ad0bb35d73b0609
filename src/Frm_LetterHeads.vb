' Lists the letterheads of one company and fiscal year in a grid and opens add, edit and delete
' actions on them from toolbar buttons, a double click or keys. Each action first asks the rights
' table whether the logged-in user name has the matching access type ('Open', 'Add', 'Edit',
' 'Delete' or 'Search') for the voucher type held in the form's Tag. The grid is loaded from the
' two combo boxes through the shared sql, ds and DataAdapter1 fields, and it reloads whenever
' either selection changes. The Shown handler must run first: it fills and selects both combos and
' then triggers the first load explicitly.
Imports MySql.Data.MySqlClient

Public Class Frm_LetterHeads
    Dim sql As New MySqlCommand
    Dim ds As New DataSet
    Dim DataAdapter1 As New MySqlDataAdapter
    Public RecordOwner_UserId As Integer


    Private Sub Frm_letterhead_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ifnull turns a null right_id into 0, and when no row matches, ExecuteScalar returns
        ' Nothing, which VB converts to 0 when assigning to Integer. Either way HasRights = 0
        ' means no access.
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id" & _
                                               ") AND (rights.user_id = (select user_id from users where user_name=@user_name) " & _
                                               ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmdCheckRights.ExecuteScalar

        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            ' Without 'Open' rights the form is disposed before it is attached to mdiMain, so it
            ' never appears as an MDI child.
            Me.Dispose()
            Exit Sub
        End If
        Me.MdiParent = mdiMain

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        EditRecord()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        AddNewRecord()
    End Sub

    ''' <summary>
    ''' The dialog gets this form through SourceForm. This method and EditRecord differ only in the
    ''' caption prefix and in EditRecord needing a selected row.
    ''' </summary>
    Private Sub AddNewRecord()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id" & _
                                                       ") AND (rights.user_id = (select user_id from users where user_name=@user_name) " & _
                                                       ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmdCheckRights.ExecuteScalar

        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim frm As New Frm_letterheadsAddEdit
        frm.Text = "Add New " & Me.Text
        frm.SourceForm = Me
        frm.ShowDialog()
        frm.Dispose()
    End Sub


    Private Sub DeleteRecord()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id" & _
                                               ") AND (rights.user_id = (select user_id from users where user_name=@user_name) " & _
                                               ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmdCheckRights.ExecuteScalar

        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        ' CurrentCellAddress.Y is -1 when the grid has no current cell, for example when it is
        ' empty. Without this check, Rows(-1) below would throw.
        If DataGridView1.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If

        'check for reference
        Dim chkletterhead_id As New MySqlCommand("SELECT ifnull(count(letterhead_id),0) FROM customers WHERE letterhead_id=@letterhead_id", conn)
        chkletterhead_id.Parameters.AddWithValue("@letterhead_id", Me.DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
        Dim chkletterhead_id2 As New MySqlCommand("SELECT ifnull(count(letterhead_id),0) FROM saletax_m WHERE letterhead_id=@letterhead_id", conn)
        chkletterhead_id2.Parameters.AddWithValue("@letterhead_id", Me.DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
        If chkletterhead_id.ExecuteScalar > 0 Or chkletterhead_id2.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found.", MsgBoxStyle.Information)
            Exit Sub
        End If


        Dim result As Integer
        result = MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' 6 is DialogResult.Yes, so only a Yes answer deletes.
        If result = 6 Then
            Dim cmd As New MySqlCommand("delete from letterheads where letterhead_id=@letterhead_id")
            cmd.Parameters.AddWithValue("@letterhead_id", Me.DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            ' The grid row is removed by hand so the list matches the database without reloading.
            DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
            MessageBox.Show("Record deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' The rights check comes before the row check, so a user without 'Edit' rights is refused even
    ''' on an empty grid.
    ''' </summary>
    Private Sub EditRecord()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id" & _
                                               ") AND (rights.user_id = (select user_id from users where user_name=@user_name) " & _
                                               ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmdCheckRights.ExecuteScalar

        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If DataGridView1.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If

        Dim frm As New Frm_letterheadsAddEdit
        frm.Text = "Edit " & Me.Text
        frm.SourceForm = Me
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub filterRecords()
        Dim cmdCheckRights As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id" & _
                                               ") AND (rights.user_id = (select user_id from users where user_name=@user_name) " & _
                                               ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmdCheckRights.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmdCheckRights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasRights As Integer = cmdCheckRights.ExecuteScalar

        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Each click toggles the filter box, and 'Search' rights are checked again even when the
        ' box is only being hidden.
        tb_FilterTxt.Visible = Not (tb_FilterTxt.Visible)
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        DeleteRecord()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        EditRecord()
    End Sub

    Private Sub Tb_filter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_filter.Click
        filterRecords()
    End Sub


    ''' <summary>
    ''' Runs on every key release and rebinds the grid to a new local DataSet, leaving the shared ds
    ''' untouched. Apostrophes become backticks, and the text is wrapped for LIKE: typing Ab'c
    ''' searches for %Ab`c%. An empty box matches every letterhead of the selected company and year.
    ''' </summary>
    Private Sub tb_FilterTxt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb_FilterTxt.KeyUp
        Dim sql As New MySqlCommand("SELECT letterhead_id,letterhead_name,letterhead_Address,letterhead_CellNo,defa,Owner_Id from letterheads where company_id=@company_id" _
                                    & " and fiscalyear_id=@fiscalyear_id and letterhead_name like @letterhead_name", conn)
        sql.Parameters.AddWithValue("@company_id", Me.Cmb_Company.SelectedValue)
        sql.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sql.Parameters.AddWithValue("@letterhead_name", "%" & Replace(tb_FilterTxt.Text, "'", "`") & "%")
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter

        da.SelectCommand = sql
        da.Fill(ds, "letterheads")
        DataGridView1.DataSource = ds

        DataGridView1.DataMember = "letterheads"
        DataGridView1.Columns(0).HeaderText = "#"
        DataGridView1.Columns(1).HeaderText = "letterheads Name"
        DataGridView1.Columns(2).HeaderText = "Address"
        DataGridView1.Columns(3).HeaderText = "Cell Number"
        DataGridView1.Columns(4).HeaderText = "Default"
        DataGridView1.Columns(5).HeaderText = "Owner_Id"
        ' Owner_Id stays in the data but is hidden, as in the main load.
        DataGridView1.Columns(5).Visible = False

    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Both the numeric-keypad minus and the Delete key delete. Keypad plus adds, and F2 edits.
        Select Case e.KeyCode
            Case Keys.Subtract
                DeleteRecord()
            Case Keys.Add
                AddNewRecord()
            Case Keys.Delete
                DeleteRecord()
            Case Keys.F2
                EditRecord()
        End Select
    End Sub

    Private Sub Frm_CustomerTypes_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Lbl_FormCaption.Text = Me.Text

        ' The combos are filled before ShowComboText so the ids being selected already exist as
        ' items. The global ids are applied first, and the bounded ids override them when the
        ' flags are set.
        fill_Companies()
        fill_fiscalyear()
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Company, Global_CompanyId)
        If FiscalYear_Bounded = 1 Then
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then
            ShowComboText(Cmb_Company, Company_Id)
        End If
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        ' With cascading off, the form fills the MDI client area less a 7-pixel margin.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If

        ' Only user id 1 may change a bounded company or fiscal year. Everyone else has that combo
        ' locked.
        If CurrentUser_Id <> 1 Then
            If FiscalYear_Bounded = 1 Then
                Cmb_FiscalYear.Enabled = False
            End If
            If Company_Bounded = 1 Then
                Cmb_Company.Enabled = False
            End If
        End If
        ' Called directly so the grid loads once both combos hold their final values. The handler
        ' itself skips loading until both values are numeric.
        Cmb_FiscalYear_SelectedIndexChanged(Me, e)
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' The left padding of 230 reserves room in mdiMain for the menu panel, and 0 gives the
        ' space back. The button caption is updated on every open form so they all agree.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New Padding
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Skips the form named mdiMain, compared case-insensitively, and looks only at each form's
    ''' top-level controls, not inside containers. On the first control with the given name it sets
    ''' the text, re-lays out the form (or cascades all MDI children), and moves on to the next
    ''' form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each Frm As Form In My.Application.OpenForms
            If UCase(Frm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In Frm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            Frm.Left = 0
                            Frm.Top = 0
                            Frm.Width = mdiMain.DisplayRectangle.Width - 7
                            Frm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means this form and one other are the only open forms. The menu panel and
        ' its padding are then restored before this form goes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If

        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The list is refilled each time it drops down, so fiscal years added elsewhere show up
    ''' without reopening the form.
    ''' </summary>
    Private Sub Cmb_Fiscalyear_DropDown(sender As Object, e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        fill_fiscalyear()
    End Sub
    Private Sub fill_fiscalyear()
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_Company_DropDown(sender As Object, e As System.EventArgs) Handles Cmb_Company.DropDown
        fill_Companies()
    End Sub

    Private Sub ClearDGV()
        ' Rows are removed from the last index down so the remaining indices stay valid: with 3
        ' rows it removes 2, then 1, then 0.
        For i = DataGridView1.RowCount - 1 To 0 Step -1
            DataGridView1.Rows.RemoveAt(i)
        Next i
    End Sub

    ''' <summary>
    ''' Handles both combos. While a combo is being filled or has no selection, SelectedValue is not
    ''' numeric, so the load waits until both hold ids.
    ''' </summary>
    Private Sub Cmb_FiscalYear_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged
        If Not IsNumeric(Me.Cmb_Company.SelectedValue) Or Not IsNumeric(Me.Cmb_FiscalYear.SelectedValue) Then
            Exit Sub
        End If

        'Fill Datagridview with required fields against Selected Company and Fiscal Year
        ClearDGV()
        sql = New MySqlCommand("SELECT letterhead_id,letterhead_name,letterhead_Address,letterhead_CellNo,defa,Owner_Id from letterheads where company_id=@company_id" _
                                         & " and fiscalyear_id=@fiscalyear_id", conn)
        sql.Parameters.AddWithValue("@company_id", Me.Cmb_Company.SelectedValue)
        sql.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        DataAdapter1.SelectCommand = sql
        ' Fills the form-level ds through the shared DataAdapter1, which keeps the same DataSet
        ' bound between reloads.
        DataAdapter1.Fill(ds, "letterheads")
        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "letterheads"
        DataGridView1.RowHeadersVisible = False

        DataGridView1.Columns(0).HeaderText = "#"
        DataGridView1.Columns(0).Width = 50

        DataGridView1.Columns(1).HeaderText = "letterheads Name"
        DataGridView1.Columns(1).Width = 150
        DataGridView1.Columns(2).HeaderText = "Address"
        DataGridView1.Columns(2).Width = 150
        DataGridView1.Columns(3).HeaderText = "Cell Number"
        DataGridView1.Columns(3).Width = 150
        DataGridView1.Columns(4).HeaderText = "Default"
        DataGridView1.Columns(4).Width = 50
        DataGridView1.Columns(5).HeaderText = "Owner_Id"
        DataGridView1.Columns(5).Visible = False


        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' Sorting is turned off on every column, so rows keep the order the query returned.
        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
End Class
