' Shows one letterhead for adding or editing and saves it back to the database. Load either fills
' the boxes from the row selected in SourceForm's grid or shows the next free id. Ok checks the
' name and runs a parameterised update or insert. It then refreshes SourceForm's grid, either by
' patching the current row or by reloading the whole list, and closes.
Imports MySql.Data.MySqlClient
''' <summary>
''' Adds or edits one letterhead of Frm_LetterHeads, for the company and fiscal year chosen there.
''' The mode comes from the title the caller sets: "Add New " or "Edit " followed by its title.
''' </summary>
Public Class Frm_letterheadsAddEdit
    ''' <summary>
    ''' This must be set before the form is shown, because Load and Ok both read its title, grid and
    ''' combos.
    ''' </summary>
    Public SourceForm As Frm_LetterHeads

    Private Sub Cmd_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub SourceFormAddEdit_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub SourceFormAddEdit_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Me.Text = "Edit " & SourceForm.Text Then
            Dim cmd As New MySqlCommand("select * from letterheads where letterhead_id=@letterhead_id", conn)
            ' Cell 0 of the grid's current row holds the letterhead_id being edited.
            cmd.Parameters.AddWithValue("@letterhead_id", SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value)
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter(cmd)
            da.Fill(ds, "letterheads")
            ' When the row no longer exists, loading stops without filling any box.
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            With ds.Tables(0).Rows(0)
                Lbl_LetterHeadId.Text = .Item("letterhead_id")
                Txt_LetterHeadName.Text = .Item("letterhead_name")
                ' These columns are copied straight into text boxes, so a NULL value in any of
                ' them throws here.
                Txt_ShortCode.Text = .Item("Short_Code")
                Txt_Address.Text = .Item("letterhead_Address")
                Txt_CellNo.Text = .Item("letterhead_CellNo")
                ' Only a defa of 1 ticks the box, and any other value leaves it clear.
                Chk_Default.Checked = (.Item("defa") = 1)
            End With
        Else
            ' This id is only shown to the user; Ok asks for the next id again just before
            ' inserting.
            Lbl_LetterHeadId.Text = NextAvailableID("letterheads", "letterhead_id", "")
        End If
    End Sub

    Private Sub Cmd_Ok_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Ok.Click
        ' The name is the only required field, and the other boxes may be left empty.
        If Txt_LetterHeadName.Text = "" Then
            MsgBox("Invalid [Name]")
            Exit Sub
        End If
        Dim Cmd As MySqlCommand
        Select Case Me.Text
            Case "Edit " & SourceForm.Text
                Cmd = New MySqlCommand("update letterheads set letterhead_name=@letterhead_name, Short_Code=@Short_Code, letterhead_Address=@letterhead_Address, letterhead_CellNo=@letterhead_CellNo, defa=@defa where letterhead_id=@letterhead_id", conn)
            Case "Add New " & SourceForm.Text
                ' Because the id is read again here, the saved id can differ from the one shown if
                ' another row took it in the meantime.
                Lbl_LetterHeadId.Text = NextAvailableID("letterheads", "letterhead_id", "")
                Cmd = New MySqlCommand("insert into letterheads (letterhead_id, letterhead_name, Short_Code, letterhead_Address, letterhead_CellNo, defa, Company_Id, FiscalYear_Id, Owner_Id) values (@letterhead_id, @letterhead_name, @Short_Code, @letterhead_Address, @letterhead_CellNo, @defa, @Company_Id, @FiscalYear_Id, @Owner_Id)", conn)
            ' Any other title closes the form without saving anything.
            Case Else
                Me.Close()
                Exit Sub
        End Select
        ' CInt throws when the label does not hold a number.
        Cmd.Parameters.AddWithValue("@letterhead_id", CInt(Lbl_LetterHeadId.Text))
        Cmd.Parameters.AddWithValue("@letterhead_name", Txt_LetterHeadName.Text)
        Cmd.Parameters.AddWithValue("@Short_Code", Txt_ShortCode.Text)
        Cmd.Parameters.AddWithValue("@letterhead_Address", Txt_Address.Text)
        Cmd.Parameters.AddWithValue("@letterhead_CellNo", Txt_CellNo.Text)
        Cmd.Parameters.AddWithValue("@defa", IIf(Chk_Default.Checked, 1, 0))
        ' The update statement does not use company, fiscal year or owner, so editing keeps the
        ' row's stored values for those three.
        Cmd.Parameters.AddWithValue("@Company_Id", SourceForm.Cmb_Company.SelectedValue)
        Cmd.Parameters.AddWithValue("@FiscalYear_Id", SourceForm.Cmb_FiscalYear.SelectedValue)
        Cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
        Cmd.ExecuteNonQuery()
        With SourceForm.DataGridView1
            If Me.Text = "Edit " & SourceForm.Text Then
                ' The edited row is updated in place, so it must still be the current row.
                .Rows(.CurrentCellAddress.Y).Cells(1).Value = Txt_LetterHeadName.Text
                ' Short_Code is not shown in the grid, so it has no cell to update; cells 1 to 4
                ' follow the reload query's columns.
                .Rows(.CurrentCellAddress.Y).Cells(2).Value = Txt_Address.Text
                .Rows(.CurrentCellAddress.Y).Cells(3).Value = Txt_CellNo.Text
                .Rows(.CurrentCellAddress.Y).Cells(4).Value = IIf(Chk_Default.Checked, 1, 0)
            Else
                ' After an insert the list of the company and year is reloaded and rebound.
                Dim sc As New MySqlCommand("SELECT letterhead_id,letterhead_name,letterhead_Address,letterhead_CellNo,defa,Owner_Id from letterheads where company_id=@company_id and fiscalyear_id=@fiscalyear_id", conn)
                sc.Parameters.AddWithValue("@company_id", SourceForm.Cmb_Company.SelectedValue)
                sc.Parameters.AddWithValue("@fiscalyear_id", SourceForm.Cmb_FiscalYear.SelectedValue)
                Dim ds As New DataSet
                Dim da As New MySqlDataAdapter(sc)
                da.Fill(ds, "letterheads")
                .DataSource = ds
                .DataMember = "letterheads"
            End If
        End With
        Me.Close()
    End Sub
End Class
