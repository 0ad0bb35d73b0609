' Edits one row of the parent item form's test-parameter grid. When the parent's TestParam_visible
' flag is 1, it also writes that row straight to the item_params table. The caption sets the mode:
' the caller must set SourceForm and a caption of "Add New <parent caption> Parameter" or "Edit
' <parent caption> Parameter" before showing the form, because Load and Cmd_Ok_Click both branch
' on that text. Load fills the controls from the grid's current row or from defaults. OK writes
' them back to grid cells 0 to 14 and optionally to the database, and both OK and Cancel re-show
' the parent's Panel_Params and dispose the form.
Imports MySql.Data.MySqlClient
#Region "Imports"
#End Region

Public Class Frm_ItemsTestParamAddEdit3

#Region "Variables/Class Instances"
    Dim AddorEdit As String
    ''' <summary>
    ''' Parent form whose grid, item fields and flags are read and written throughout; it must be
    ''' assigned before Load runs, or every access to it fails.
    ''' </summary>
    Public SourceForm As Frm_Items3

    ''' <summary>
    ''' Designed size, saved in HandleCreated and put back at the end of Load.
    ''' </summary>
    Dim MyWidth
    Dim MyHeight

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Collapses the form to zero size as soon as its window exists, so the controls are not seen
    ''' while Load fills them.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
        MyWidth = Me.Width
        MyHeight = Me.Height
        Me.Width = 0
        Me.Height = 0
    End Sub

    Private Sub Frm_ItemsAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Frm_ItemsAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Age units come from customer_type rows limited to the parent's age-unit voucher type,
        ' its selected company and fiscal year, and postable rows. The list must be filled before
        ' the Add branch selects index 0 or the Edit branch looks up the saved unit.
        FillComboBox(Me.Cmb_AgeUnit, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & SourceForm.AgeUnit_VoucherTypeId & " and company_id=" & SourceForm.Cmb_Companies.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and ispostable=1", "")

        ' In Add mode the new row takes the parent's item id and a temporary id, and copies name
        ' and unit from the grid's selected row when one exists.
        If Me.Text = "Add New " & SourceForm.Text & " Parameter" Then
            Me.Lbl_ItemId.Text = SourceForm.Txt_ItemId.Text


            ' Rnd returns a value from 0 up to but not including 1, so this id is only a
            ' placeholder; when the row is saved to the database, Cmd_Ok_Click replaces it with
            ' the next free itemparam_id.
            Me.Txt_ItemsTransId.Text = Rnd()

            With SourceForm
                If .Grd_TestParams.CurrentCellAddress.Y <> -1 Then
                    Me.Txt_ParamName.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(1).Value
                    Me.Txt_Unit.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(2).Value
                    Me.Cmb_ResultType.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(3).Value
                Else
                    Me.Txt_ParamName.Text = ""
                    Me.Txt_Unit.Text = ""
                End If
            End With

            ' Clearing the result type here overrides any type copied from the selected row, so
            ' only name and unit carry over. The change handler then matches no case, so control
            ' visibility is left as it was.
            Me.Cmb_ResultType.SelectedIndex = -1
            Me.Txt_NormalRange.Text = ""
            Me.Txt_AgeFrom.Text = "0"
            Me.Txt_AgeTo.Text = "0"
            ' Selecting the first age unit requires the query above to have returned at least one
            ' row.
            Me.Cmb_AgeUnit.SelectedIndex = 0
            Me.Txt_MaleFrom.Text = "0"
            Me.Txt_MaleTo.Text = "0"
            Me.Txt_FemaleFrom.Text = "0"
            Me.Txt_FemaleTo.Text = "0"
            Me.Txt_Seq.Text = 0

        ElseIf Me.Text = "Edit " & SourceForm.Text & " Parameter" Then
            With SourceForm
                Me.Lbl_ItemId.Text = .Txt_ItemId.Text


                Me.Txt_ItemsTransId.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(0).Value
                Me.Txt_ParamName.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(1).Value
                Me.Txt_Unit.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(2).Value
                ' Setting the result type can raise its change handler, which resets the range
                ' fields. Those fields are loaded after this line, so the reset does not wipe
                ' them.
                Me.Cmb_ResultType.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(3).Value


                Me.Txt_NormalRange.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(4).Value
                Me.Txt_AgeFrom.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(5).Value
                Me.Txt_AgeTo.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(6).Value
                ' The combo is positioned by the age unit id in cell 7; cell 8 holds only its
                ' display text and is not read back.
                ShowComboText(Me.Cmb_AgeUnit, .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(7).Value)
                Me.Txt_MaleFrom.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(9).Value
                Me.Txt_MaleTo.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(10).Value
                Me.Txt_FemaleFrom.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(11).Value
                Me.Txt_FemaleTo.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(12).Value
                Me.Txt_Seq.Text = .Grd_TestParams.Rows(.Grd_TestParams.CurrentCellAddress.Y).Cells(13).Value

            End With
        End If
        Me.Width = MyWidth
        Me.Height = MyHeight
    End Sub

    ''' <summary>
    ''' Writes the dialog back to the parent grid in the same layout Load reads. Cell 0 is the id, 1
    ''' the name, 2 the unit and 3 the result type text. Cell 4 is the normal range, 5 and 6 the age
    ''' range, 7 the age unit id and 8 its text. Cells 9 to 12 hold the male and female ranges, 13
    ''' the sequence and 14 the edit status. A database insert or update follows only when the
    ''' parent's TestParam_visible is 1.
    ''' </summary>
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        Dim sqlstring(2, 15) As String
        Dim sqlcolumns, sqlvalues
        Dim sqlcommand
        Dim columnvalues

        Select Case Me.Text
            Case "Add New " & SourceForm.Text & " Parameter"
                With SourceForm.Grd_TestParams
                    ' The new row is the last one, so every cell below is addressed through
                    ' Rows.Count - 1.
                    .Rows.Add()


                    .Rows(.Rows.Count - 1).Cells(0).Value = Txt_ItemsTransId.Text
                    .Rows(.Rows.Count - 1).Cells(1).Value = Txt_ParamName.Text
                    .Rows(.Rows.Count - 1).Cells(2).Value = Txt_Unit.Text
                    .Rows(.Rows.Count - 1).Cells(3).Value = Cmb_ResultType.Text
                    .Rows(.Rows.Count - 1).Cells(4).Value = Txt_NormalRange.Text
                    .Rows(.Rows.Count - 1).Cells(5).Value = Txt_AgeFrom.Text
                    .Rows(.Rows.Count - 1).Cells(6).Value = Txt_AgeTo.Text
                    .Rows(.Rows.Count - 1).Cells(7).Value = Cmb_AgeUnit.SelectedValue
                    .Rows(.Rows.Count - 1).Cells(8).Value = Cmb_AgeUnit.Text
                    .Rows(.Rows.Count - 1).Cells(9).Value = Txt_MaleFrom.Text
                    .Rows(.Rows.Count - 1).Cells(10).Value = Txt_MaleTo.Text
                    .Rows(.Rows.Count - 1).Cells(11).Value = Txt_FemaleFrom.Text
                    .Rows(.Rows.Count - 1).Cells(12).Value = Txt_FemaleTo.Text
                    .Rows(.Rows.Count - 1).Cells(13).Value = Txt_Seq.Text
                    .Rows(.Rows.Count - 1).Cells(14).Value = Detail_EditStatus.Inserted

                    If (SourceForm.TestParam_visible = 1) Then
                        '----SAVE TO DB----
                        Dim key As Integer = NextAvailableID("item_params", "itemparam_id", "")

                        ' Both the grid cell and the text box receive the database key in place of
                        ' the Rnd placeholder, so the insert and any later edit of this row use
                        ' the same id.
                        .Rows(.Rows.Count - 1).Cells(0).Value = key
                        Me.Txt_ItemsTransId.Text = key

                        ' Column names go in row 0 and values in row 1; only entries 0 to 13 of
                        ' those two rows are used.
                        ReDim sqlstring(2, 14)
                        sqlstring(0, 0) = "itemparam_id"
                        sqlstring(1, 0) = Txt_ItemsTransId.Text
                        sqlstring(0, 1) = "item_id"
                        sqlstring(1, 1) = SourceForm.Txt_ItemId.Text
                        sqlstring(0, 2) = "Param_Name"
                        sqlstring(1, 2) = Txt_ParamName.Text
                        sqlstring(0, 3) = "Normal_Range"
                        sqlstring(1, 3) = Txt_NormalRange.Text
                        sqlstring(0, 4) = "Unit"
                        sqlstring(1, 4) = Txt_Unit.Text
                        sqlstring(0, 5) = "AgeFrom"
                        sqlstring(1, 5) = Txt_AgeFrom.Text
                        sqlstring(0, 6) = "AgeTo"
                        sqlstring(1, 6) = Txt_AgeTo.Text
                        sqlstring(0, 7) = "Age_UnitId"
                        sqlstring(1, 7) = Cmb_AgeUnit.SelectedValue
                        sqlstring(0, 8) = "Normal_Range_Male_From"
                        sqlstring(1, 8) = Txt_MaleFrom.Text
                        sqlstring(0, 9) = "Normal_Range_Male_To"
                        sqlstring(1, 9) = Txt_MaleTo.Text
                        sqlstring(0, 10) = "Normal_Range_Female_From"
                        sqlstring(1, 10) = Txt_FemaleFrom.Text
                        sqlstring(0, 11) = "Normal_Range_Female_To"
                        sqlstring(1, 11) = Txt_FemaleTo.Text
                        sqlstring(0, 12) = "seq"
                        ' The database seq is the entered Txt_Seq, the same value grid cell 13
                        ' keeps.
                        sqlstring(1, 12) = Txt_Seq.Text
                        sqlstring(0, 13) = "Result_Type"
                        ' The database receives the result type's list index while grid cell 3
                        ' keeps its text; with no type chosen the index is -1.
                        sqlstring(1, 13) = Cmb_ResultType.SelectedIndex

                        ' Builds matching lists such as "itemparam_id,item_id,Param_Name,..." and
                        ' "@p0,@p1,@p2,...", so column i is bound to parameter @pi. The IIf skips
                        ' the comma before the first entry.
                        sqlcolumns = "" : sqlvalues = ""
                        For ctr As Integer = 0 To 13
                            sqlcolumns = sqlcolumns & IIf(sqlcolumns = "", "", ",") & sqlstring(0, ctr)
                            sqlvalues = sqlvalues & IIf(sqlvalues = "", "", ",") & "@p" & ctr
                        Next
                        ' Values are bound as parameters rather than spliced into the SQL text.
                        ' conn must already be open, since ExecuteNonQuery does not open it.
                        sqlcommand = New MySqlCommand("insert into item_params (" & sqlcolumns & ") values (" & sqlvalues & ")", conn)
                        For ctr As Integer = 0 To 13
                            sqlcommand.Parameters.AddWithValue("@p" & ctr, sqlstring(1, ctr))
                        Next
                        sqlcommand.ExecuteNonQuery()

                        ' The log entry is written only after the insert returns, so a failing
                        ' insert raises before anything is logged.
                        Log(Me.Tag, "ITEM PARAMETER APPENDED", SourceForm.Txt_Name.Text & " [" & SourceForm.Txt_DisplayId.Text & "]")
                    End If

                End With

            ' Overwrites the grid's current row in place, keeping the id held in Txt_ItemsTransId.
            Case "Edit " & SourceForm.Text & " Parameter"
                With SourceForm.Grd_TestParams


                    .Rows(.CurrentCellAddress.Y).Cells(0).Value = Txt_ItemsTransId.Text
                    .Rows(.CurrentCellAddress.Y).Cells(1).Value = Txt_ParamName.Text
                    .Rows(.CurrentCellAddress.Y).Cells(2).Value = Txt_Unit.Text
                    .Rows(.CurrentCellAddress.Y).Cells(3).Value = Cmb_ResultType.Text
                    .Rows(.CurrentCellAddress.Y).Cells(4).Value = Txt_NormalRange.Text
                    .Rows(.CurrentCellAddress.Y).Cells(5).Value = Txt_AgeFrom.Text
                    .Rows(.CurrentCellAddress.Y).Cells(6).Value = Txt_AgeTo.Text
                    .Rows(.CurrentCellAddress.Y).Cells(7).Value = Cmb_AgeUnit.SelectedValue
                    .Rows(.CurrentCellAddress.Y).Cells(8).Value = Cmb_AgeUnit.Text
                    .Rows(.CurrentCellAddress.Y).Cells(9).Value = Txt_MaleFrom.Text
                    .Rows(.CurrentCellAddress.Y).Cells(10).Value = Txt_MaleTo.Text
                    .Rows(.CurrentCellAddress.Y).Cells(11).Value = Txt_FemaleFrom.Text
                    .Rows(.CurrentCellAddress.Y).Cells(12).Value = Txt_FemaleTo.Text
                    .Rows(.CurrentCellAddress.Y).Cells(13).Value = Txt_Seq.Text
                    .Rows(.CurrentCellAddress.Y).Cells(14).Value = Detail_EditStatus.Edited
                End With

                ' A row edited while the parent item is itself in Add mode keeps Inserted status
                ' rather than Edited.
                If SourceForm.AddorEdit = "Add" Then
                    SourceForm.Grd_TestParams.Rows(SourceForm.Grd_TestParams.CurrentCellAddress.Y).Cells(14).Value = Detail_EditStatus.Inserted
                End If

                ' Uses the same 14 columns and values as the insert, including the list index for
                ' Result_Type.
                If (SourceForm.TestParam_visible = 1) Then
                    '----SAVE TO DB----
                    ReDim sqlstring(2, 14)
                    sqlstring(0, 0) = "itemparam_id"
                    sqlstring(1, 0) = Txt_ItemsTransId.Text
                    sqlstring(0, 1) = "item_id"
                    sqlstring(1, 1) = SourceForm.Txt_ItemId.Text
                    sqlstring(0, 2) = "Param_Name"
                    sqlstring(1, 2) = Txt_ParamName.Text
                    sqlstring(0, 3) = "Normal_Range"
                    sqlstring(1, 3) = Txt_NormalRange.Text
                    sqlstring(0, 4) = "Unit"
                    sqlstring(1, 4) = Txt_Unit.Text
                    sqlstring(0, 5) = "AgeFrom"
                    sqlstring(1, 5) = Txt_AgeFrom.Text
                    sqlstring(0, 6) = "AgeTo"
                    sqlstring(1, 6) = Txt_AgeTo.Text
                    sqlstring(0, 7) = "Age_UnitId"
                    sqlstring(1, 7) = Cmb_AgeUnit.SelectedValue
                    sqlstring(0, 8) = "Normal_Range_Male_From"
                    sqlstring(1, 8) = Txt_MaleFrom.Text
                    sqlstring(0, 9) = "Normal_Range_Male_To"
                    sqlstring(1, 9) = Txt_MaleTo.Text
                    sqlstring(0, 10) = "Normal_Range_Female_From"
                    sqlstring(1, 10) = Txt_FemaleFrom.Text
                    sqlstring(0, 11) = "Normal_Range_Female_To"
                    sqlstring(1, 11) = Txt_FemaleTo.Text
                    sqlstring(0, 12) = "seq"
                    sqlstring(1, 12) = Txt_Seq.Text
                    sqlstring(0, 13) = "Result_Type"
                    sqlstring(1, 13) = Cmb_ResultType.SelectedIndex

                    ' Builds "itemparam_id=@p0,item_id=@p1,..." for the SET clause.
                    columnvalues = ""
                    For ctr As Integer = 0 To 13
                        columnvalues = columnvalues & IIf(columnvalues = "", "", ",") & sqlstring(0, ctr) & "=@p" & ctr
                    Next
                    sqlcommand = New MySqlCommand("update item_params set " & columnvalues & " where itemparam_id=@id", conn)
                    For ctr As Integer = 0 To 13
                        sqlcommand.Parameters.AddWithValue("@p" & ctr, sqlstring(1, ctr))
                    Next
                    ' The row is located by the same id that is also written as @p0, so the update
                    ' leaves the id itself unchanged.
                    sqlcommand.Parameters.AddWithValue("@id", Txt_ItemsTransId.Text)
                    sqlcommand.ExecuteNonQuery()

                    Log(Me.Tag, "ITEM PARAMETER UPDATED", SourceForm.Txt_Name.Text & " [" & SourceForm.Txt_DisplayId.Text & "]")
                End If

        End Select


        ' Re-shows the parent's parameter panel before this form is released.
        SourceForm.Panel_Params.Visible = True
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Discards the dialog: nothing is written to the grid or the database.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        SourceForm.Panel_Params.Visible = True
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Shows the range panel for "Range" and the free-text normal range for "Descriptive", and
    ''' neither for "Seen/Not Seen" or "Positive/Negative". Any other text, including an empty
    ''' selection, leaves visibility unchanged.
    ''' </summary>
    Private Sub Cmb_ResultType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_ResultType.SelectedIndexChanged
        Select Case Me.Cmb_ResultType.Text
            Case "Range"
                Me.Panel_Range.Visible = True
                Me.Txt_NormalRange.Visible = False

            Case "Descriptive"
                Me.Panel_Range.Visible = False
                Me.Txt_NormalRange.Visible = True

            Case "Seen/Not Seen"
                Me.Panel_Range.Visible = False
                Me.Txt_NormalRange.Visible = False

            Case "Positive/Negative"
                Me.Panel_Range.Visible = False
                Me.Txt_NormalRange.Visible = False

        End Select
        ' Every type change resets the range fields to empty and zeros, so values entered under
        ' one type are not carried over to another.
        Me.Txt_NormalRange.Text = ""
        Me.Txt_AgeFrom.Text = "0"
        Me.Txt_AgeTo.Text = "0"
        Me.Cmb_AgeUnit.SelectedIndex = 0
        Me.Txt_MaleFrom.Text = "0"
        Me.Txt_MaleTo.Text = "0"
        Me.Txt_FemaleFrom.Text = "0"
        Me.Txt_FemaleTo.Text = "0"
    End Sub

#End Region

End Class
