Imports MySql.Data.MySqlClient
Public Class Frm_ItemsReceipeAddEditM
    Dim AddorEdit As String
    ''' <summary>
    ''' Load and Cmd_Ok_Click read this parent's item id, unit selection, grid and caption, so it
    ''' must be assigned before the form is shown.
    ''' </summary>
    Public SourceForm As Frm_Items2
    'For Slide Effect Code
    Dim MyWidth, MyHeight
    'End Of Code
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        'Stores Width/Height Here
        MyWidth = Me.Width
        ' The designed size is captured when the handle is created and restored only at the end of
        ' Load, after the fields are filled.
        MyHeight = Me.Height

        'Set Width/Height As 0 For Sliding Effect
        Me.Width = 0
        Me.Height = 0
    End Sub
    Private Sub Frm_ItemsAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close releases the form's resources, so each add or edit needs a new
        ' instance.
        Dispose()
    End Sub
    Private Sub Frm_PContractAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A Unit_Visible of 1 gives the unit column a width of 70; any other value collapses it to
        ' 0. The Column >= 0 check skips resizing when Cmb_Units does not sit in Tlp1, where
        ' GetPositionFromControl reports -1.
        If SourceForm.Unit_Visible = 1 Then
            If Tlp1.GetPositionFromControl(Cmb_Units).Column >= 0 Then Tlp1.ColumnStyles(Tlp1.GetPositionFromControl(Cmb_Units).Column).Width = 70
            Cmb_Units.Visible = True
        Else
            If Tlp1.GetPositionFromControl(Cmb_Units).Column >= 0 Then Tlp1.ColumnStyles(Tlp1.GetPositionFromControl(Cmb_Units).Column).Width = 0
            Cmb_Units.Visible = False
        End If

        ' The mode comes from the caption. If SourceForm.Text is "Bread", "Add New Bread Receipe"
        ' selects add and "Edit Bread Receipe" selects edit. Any other caption leaves the fields
        ' untouched.
        If Me.Text = "Add New " & SourceForm.Text & " Receipe" Then
            ' The unit list is filled through the dropdown handler, so it is filtered by the
            ' parent's unit. If that fails, the list stays empty and the selection is cleared.
            Cmb_Units_DropDown(Cmb_Units, e)
            Txt_Qty.Text = 0
            If Cmb_Units.Items.Count = 0 Then
                Cmb_Units.SelectedIndex = -1
            Else
                Cmb_Units.SelectedIndex = 0
            End If
            ' A new recipe defaults to being valid from today until the end of 2030.
            Dt_From.Value = Today
            Dt_To.Value = New Date(2030, 12, 31, 23, 59, 59)
        ElseIf Me.Text = "Edit " & SourceForm.Text & " Receipe" Then
            With SourceForm
                ' Grid columns are 0 id, 1 valid from, 2 valid to, 3 qty, 4 unit id, 5 unit name,
                ' 6 sequence and 7 edit status. Edit reads the row holding the current cell.
                ' Unlike add, it loads the unfiltered unit list before showing the stored unit.
                Txt_Qty.Text = .Grd_ReceipesM.Rows(.Grd_ReceipesM.CurrentCellAddress.Y).Cells(3).Value
                FillComboBox(Cmb_Units, "units", "units.unit_id", "units.unit_name", "", "")
                ShowComboText(Cmb_Units, CLng(.Grd_ReceipesM.Rows(.Grd_ReceipesM.CurrentCellAddress.Y).Cells(4).Value))
                Dt_From.Value = .Grd_ReceipesM.Rows(.Grd_ReceipesM.CurrentCellAddress.Y).Cells(1).Value
                Dt_To.Value = .Grd_ReceipesM.Rows(.Grd_ReceipesM.CurrentCellAddress.Y).Cells(2).Value
            End With
        End If
        Me.Width = MyWidth
        Me.Height = MyHeight
    End Sub
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        Dim MyValues(2, 8) As String
        Dim linsertcommand As Object
        Dim lvaluestr As Object
        Dim cmd As Object

        Dim loadingcommand As Object
        Dim loadingcmd As Object
        ' With an empty quantity or unit, nothing is saved and the form stays open.
        If Txt_Qty.Text = "" Or Cmb_Units.Text = "" Then Exit Sub

        Select Case Text
            Case "Add New " & SourceForm.Text & " Receipe"
                With SourceForm.Grd_ReceipesM
                    ' The row is appended first, so every later reference to Rows.Count - 1
                    ' targets it. For example, with two existing rows the new row's index and
                    ' sequence are both 2.
                    .Rows.Add()
                    'NExt Available ID is a generalised Function
                    Dim Selected_ID As Integer = NextAvailableID("items_receipe_m", "items_receipem_id", "")
                    .Rows(.Rows.Count - 1).Cells(0).Value = Selected_ID
                    'Here We are adding Current Row As it is saved into database so we Make Status Inserted 
                    .Rows(.Rows.Count - 1).Cells(1).Value = Dt_From.Value
                    .Rows(.Rows.Count - 1).Cells(2).Value = Dt_To.Value
                    .Rows(.Rows.Count - 1).Cells(3).Value = Txt_Qty.Text
                    .Rows(.Rows.Count - 1).Cells(4).Value = Cmb_Units.SelectedValue
                    .Rows(.Rows.Count - 1).Cells(5).Value = Cmb_Units.Text
                    .Rows(.Rows.Count - 1).Cells(6).Value = .Rows.Count - 1
                    ' The row is marked Inserted in the grid, and the insert below writes it to
                    ' the database straight away.
                    .Rows(.Rows.Count - 1).Cells(7).Value = Detail_EditStatus.Inserted
                End With


                With SourceForm.Grd_ReceipesM.Rows(SourceForm.Grd_ReceipesM.Rows.Count - 1)
                    ' ReDim discards earlier contents. Row 0 of MyValues holds column names and
                    ' row 1 holds their values, in seven pairs at indexes 0 to 6.
                    ReDim MyValues(2, 7)
                    MyValues(0, 0) = "items_receipem_id"
                    MyValues(1, 0) = .Cells(0).Value
                    MyValues(0, 1) = "item_id"
                    MyValues(1, 1) = SourceForm.Txt_ItemId.Text
                    MyValues(0, 2) = "valid_from"
                    MyValues(1, 2) = MySqlDateTime(.Cells(1).Value)
                    MyValues(0, 3) = "valid_to"
                    MyValues(1, 3) = MySqlDateTime(.Cells(2).Value)
                    MyValues(0, 4) = "qty"
                    MyValues(1, 4) = .Cells(3).Value
                    MyValues(0, 5) = "qty_unitid"
                    MyValues(1, 5) = .Cells(4).Value
                    MyValues(0, 6) = "seq_id"
                    MyValues(1, 6) = SourceForm.Grd_ReceipesM.Rows.Count - 1
                    linsertcommand = ""
                    lvaluestr = ""
                    ' The two strings become "items_receipem_id,item_id,…,seq_id" and
                    ' "@p0,@p1,…,@p6". Names and placeholders share indexes, so values are bound
                    ' as parameters and not concatenated.
                    For I = 0 To 6
                        linsertcommand = linsertcommand & IIf(linsertcommand = "", "", ",") & MyValues(0, I)
                        lvaluestr = lvaluestr & IIf(lvaluestr = "", "", ",") & "@p" & I
                    Next
                    cmd = New MySqlCommand("insert into items_receipe_m (" & linsertcommand & ") values (" & lvaluestr & ")", conn)
                    For I = 0 To 6
                        cmd.Parameters.AddWithValue("@p" & I, MyValues(1, I))
                    Next
                    ' The shared conn must already be open when OK is pressed.
                    cmd.ExecuteNonQuery()
                End With

            Case "Edit " & SourceForm.Text & " Receipe"
                With SourceForm.Grd_ReceipesM
                    .Rows(.CurrentCellAddress.Y).Cells(1).Value = Dt_From.Value
                    .Rows(.CurrentCellAddress.Y).Cells(2).Value = Dt_To.Value
                    .Rows(.CurrentCellAddress.Y).Cells(3).Value = Txt_Qty.Text
                    .Rows(.CurrentCellAddress.Y).Cells(4).Value = Cmb_Units.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells(5).Value = Cmb_Units.Text
                    ' The sequence is reset to the row's current grid position, matching the
                    ' seq_id written below.
                    .Rows(.CurrentCellAddress.Y).Cells(6).Value = .CurrentCellAddress.Y
                    .Rows(.CurrentCellAddress.Y).Cells(7).Value = Detail_EditStatus.Edited
                End With
                With SourceForm.Grd_ReceipesM.Rows(SourceForm.Grd_ReceipesM.CurrentCellAddress.Y)
                    ' Index 0 is left empty here because the id is not updated. It identifies the
                    ' row in the WHERE clause through @id.
                    ReDim MyValues(2, 7)
                    MyValues(0, 1) = "item_id"
                    MyValues(1, 1) = SourceForm.Txt_ItemId.Text
                    MyValues(0, 2) = "valid_from"
                    MyValues(1, 2) = MySqlDateTime(.Cells(1).Value)
                    MyValues(0, 3) = "valid_to"
                    MyValues(1, 3) = MySqlDateTime(.Cells(2).Value)
                    MyValues(0, 4) = "qty"
                    MyValues(1, 4) = .Cells(3).Value
                    MyValues(0, 5) = "qty_unitid"
                    MyValues(1, 5) = .Cells(4).Value
                    MyValues(0, 6) = "seq_id"
                    MyValues(1, 6) = SourceForm.Grd_ReceipesM.CurrentCellAddress.Y
                    loadingcommand = ""
                    ' The loop builds "item_id=@p1,valid_from=@p2,…,seq_id=@p6".
                    For I = 1 To 6
                        loadingcommand = loadingcommand & IIf(loadingcommand = "", "", ",") & MyValues(0, I) & "=@p" & I
                    Next
                    loadingcmd = New MySqlCommand("update items_receipe_m set " & loadingcommand & " where items_receipem_id=@id", conn)
                    For I = 1 To 6
                        loadingcmd.Parameters.AddWithValue("@p" & I, MyValues(1, I))
                    Next
                    loadingcmd.Parameters.AddWithValue("@id", .Cells(0).Value)
                    loadingcmd.ExecuteNonQuery()
                End With
        End Select
        ' Both OK and Cancel make the parent's Panel_OB visible again before releasing this form.
        SourceForm.Panel_OB.Visible = True
        Dispose()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        SourceForm.Panel_OB.Visible = True
        Dispose()
    End Sub

    Private Sub Txt_qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Qty.KeyPress
        Dim strValid As String = "0123456789."
        ' Backspace (code 8) is always allowed. Any other typed character outside the digits and
        ' "." is swallowed.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If strValid.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    Private Sub Cmb_Units_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Units.DropDown
        ' Only units whose equalunit_id matches the parent's selected unit are listed. A parent
        ' value of 5 adds " where equalunit_id=5". A non-numeric selection shows a prompt instead
        ' and leaves the list unchanged.
        If IsNumeric(SourceForm.Cmb_Units.SelectedValue) Then
            FillComboBox(sender, "units", "units.unit_id", "units.unit_name", " where equalunit_id=" & SourceForm.Cmb_Units.SelectedValue, "")
        Else
            MsgBox("Please select the Unit in " & SourceForm.Txt_Name.Text & "'s Entry-Page")
        End If
    End Sub
End Class
