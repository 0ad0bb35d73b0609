' Shown first checks the Open right and disposes the form when it is missing, otherwise docks the
' form in mdiMain and loads the grid. Add, Edit and Delete each check their own right through
' HasRight, which reads the module id from the form's Tag. Edit hands the current row's id and
' name to the dialog. Delete is refused while any account uses the group, and only a completed
' delete reloads the grid here.
Imports MySql.Data.MySqlClient
''' <summary>
''' Lists the account groups (coa_type) that head the chart of accounts, and adds, renames and
''' deletes them through Frm_CoaTypeAddEdit, which reads DataGridView1 and Text from here.
''' </summary>
Public Class Frm_CoaType

    ''' <summary>
    ''' Tag must hold this module's vouchertype id, and the user is the name typed in
    ''' Connect_to_Application. When no rights row matches, ExecuteScalar gives Nothing, which
    ''' converts to 0 and is refused. The refusal message is shown here, so callers simply stop.
    ''' </summary>
    Private Function HasRight(AccessTypeName As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id" & _
                                    ") AND (rights.user_id = (select user_id from users where user_name=@user_name) " & _
                                    ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessTypeName)
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    Private Sub Frm_CoaType_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Lbl_FormCaption.Text = Me.Text
        If Not HasRight("Open") Then
            ' Without the Open right, the form is disposed before it is logged or attached to
            ' mdiMain.
            Me.Dispose()
            Exit Sub
        End If
        Log(Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        ' The button caption follows whether the menu panel is visible when the form opens.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' A setting of 1 cascades all child windows, and any other value fills mdiMain's client
        ' area minus 7 pixels.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
        Fill_All()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh DataSet on every call. Edit and Delete take cell 0 as the group
    ''' id and cell 1 as the name, so they rely on coa_type's column order. Sorting is turned off on
    ''' every column.
    ''' </summary>
    Private Sub Fill_All()
        Dim sc As New MySqlCommand("SELECT * FROM coa_type", conn)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sc
        da.Fill(ds, "coa_type")
        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "coa_type"
        DataGridView1.RowHeadersVisible = False
        DataGridView1.Columns(0).HeaderText = "Group Id"
        DataGridView1.Columns(0).Width = 50
        DataGridView1.Columns(1).HeaderText = "Account Group"
        DataGridView1.Columns(1).Width = 200
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub AddNewRecord()
        If Not HasRight("Add") Then Exit Sub
        Log(Tag, "ADD", "")
        ' The Add right is checked and logged before the dialog opens, and this form does not
        ' reload its grid after the dialog closes.
        Dim frm As New Frm_CoaTypeAddEdit
        frm.Text = "Add New " & Me.Text
        frm.SourceForm = Me
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub EditRecord()
        ' With no current row the index is -1, and nothing happens.
        If DataGridView1.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not HasRight("Edit") Then Exit Sub
        Log(Tag, "EDIT", DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
        Dim frm As New Frm_CoaTypeAddEdit
        frm.Text = "Edit " & Me.Text
        frm.SourceForm = Me
        ' The dialog receives the id and name through its controls before it is shown.
        frm.Lbl_CoaTypeId.Text = DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(0).Value
        frm.Txt_CoaTypeName.Text = DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(1).Value
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub DeleteRecord()
        If DataGridView1.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not HasRight("Delete") Then Exit Sub
        ' The reference count is checked before the user is asked to confirm, so a group in use
        ' never reaches the prompt.
        Dim cmd_chk As New MySqlCommand("select count(coa_id) from coa where coatype_id=@coatype_id", conn)
        cmd_chk.Parameters.AddWithValue("@coatype_id", DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
        If cmd_chk.ExecuteScalar > 0 Then
            MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim cmd As New MySqlCommand("delete from coa_type where coatype_id=@coatype_id", conn)
            cmd.Parameters.AddWithValue("@coatype_id", DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
            cmd.ExecuteNonQuery()
            ' The name is read after the delete but before Fill_All rebinds, while the grid still
            ' shows the deleted row.
            Log(Tag, "DELETE", DataGridView1.Rows(DataGridView1.CurrentCellAddress.Y).Cells(1).Value)
            Fill_All()
        End If
    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        AddNewRecord()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        EditRecord()
    End Sub

    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        DeleteRecord()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        EditRecord()
    End Sub

    Private Sub DataGridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp
        ' Delete and F2 reach the same methods as the toolbar, with the same rights checks.
        Select Case e.KeyCode
            Case Keys.Delete
                DeleteRecord()
            Case Keys.F2
                EditRecord()
        End Select
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        ' The toggle reads TableLayoutPanel1's visibility, then sets the left padding to 230 or 0
        ' and shows or hides Panel1 to match.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            p.Left = 0
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' With exactly two open forms, the menu panel and its 230-pixel padding are restored
        ' before this form is disposed.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
End Class
