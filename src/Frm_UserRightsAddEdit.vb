' Runs a dialog that adds or edits one module's rights for a user and writes the result back into
' the grids of the Frm_UserRights that opened it. Load fills a checked list of access types and a
' parameter/value grid, and the OK handler copies the chosen module, ticked access types and
' parameter values into SourceForm.Grd_Rights and SourceForm.Grd_RightsDetail. The mode comes from
' comparing the form title with "Add New " or "Edit " plus SourceForm.Text, so the caller must set
' SourceForm and Text before the form loads. The module picker is refilled each time it drops
' down.
Imports MySql.Data.MySqlClient

Public Class Frm_UserRightsAddEdit
    Dim AddorEdit As String
    ''' <summary>
    ''' Must be set before Load, which reads its Text and Txt_UserId; OK writes into its Grd_Rights
    ''' and Grd_RightsDetail.
    ''' </summary>
    Public SourceForm As Frm_UserRights
    Private Sub Frm_UserRightsAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A dialog is disposed by its caller after ShowDialog returns (disposing it inside its own
        ' modal loop leaves that loop waiting under Mono).
        If Not Me.Modal Then Me.Dispose()
    End Sub

    Private Sub Frm_UserRightsAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Str1 As String = "access_types.accesstype_id"
        Dim Str2 As String = "access_types.accesstype_name"
        Dim Str3 As String = "access_types"
        Dim Str5 As String = "where type_id=0"

        ' Access types with type_id 0 are the checkable rights, ordered by id so list positions
        ' follow ids.
        Dim Cmd As New MySqlCommand("SELECT " & Str1 & "," & Str2 & " FROM " & Str3 & " " & Str5 & " order by " & Str1, conn)
        Dim Ds_Table As New DataSet
        Dim Da_Table As New MySqlDataAdapter
        Da_Table.SelectCommand = Cmd
        Da_Table.Fill(Ds_Table, Str3)
        ' Edit mode binds and ticks the list before the dialog shows (Frm_UserRights.edit_userd).
        If Lst_Rights.DataSource Is Nothing Then
            With Lst_Rights
                .DataSource = Ds_Table.Tables(Str3)
                .DisplayMember = "accesstype_name"
                .ValueMember = "accesstype_id"
            End With
        End If

        CreateTextBoxCol(Grd_RightsDetail, "Id", False, 0)
        CreateTextBoxCol(Grd_RightsDetail, "Parameter", True, 0)
        CreateTextBoxCol(Grd_RightsDetail, "Value", True, 0)

        Grd_RightsDetail.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_RightsDetail.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_RightsDetail.RowHeadersVisible = False

        Set_GridColumnAutoSizeMode(Grd_RightsDetail)

        ' When the title matches neither mode, the detail grid gets columns but no rows.
        If Me.Text = "Add New " & SourceForm.Text Then
            Lbl_UserId.Text = SourceForm.Txt_UserId.Text
            ' Rnd yields a number in [0,1), shown as text, which becomes the new rights row's id
            ' in column 0.
            Txt_RightId.Text = Rnd()
            SlcMultiCombo_Module.MyId = ""
            SlcMultiCombo_Module.MyText = ""
            Txt_Seq.Text = 0

            ' Access types with type_id 1 become parameter rows, each starting with value 0.
            Dim Ds_AccessType As DataSet = MyDataSet("select * from access_types where type_id=1", "access_types")
            For i As Integer = 0 To Ds_AccessType.Tables(0).Rows.Count - 1
                Dim Dr_AccessType As DataRow = Ds_AccessType.Tables(0).Rows(i)
                Grd_RightsDetail.Rows.Add(Dr_AccessType("accesstype_id"), Dr_AccessType("accesstype_name"), 0)
            Next
        ElseIf Me.Text = "Edit " & SourceForm.Text Then
            With SourceForm.Grd_RightsDetail
                For i As Integer = 0 To .Rows.Count - 1
                    ' Only detail rows of the already chosen module are copied; the name lookup
                    ' reads Rows(0), so each accesstype_id there must exist in access_types.
                    If SlcMultiCombo_Module.MyId = .Rows(i).Cells("module_id").Value Then
                        Dim Ds_AccessType As DataSet = MyDataSet("select * from access_types where accesstype_id=" & .Rows(i).Cells("accesstype_id").Value, "access_types")
                        Grd_RightsDetail.Rows.Add(.Rows(i).Cells("accesstype_id").Value, Ds_AccessType.Tables(0).Rows(0).Item("accesstype_name"), .Rows(i).Cells("value").Value)
                    End If
                Next
            End With
        End If
    End Sub
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' With no module chosen the click does nothing and the dialog stays open.
        If SlcMultiCombo_Module.MyId = "" Or SlcMultiCombo_Module.MyText = "" Then Exit Sub

        With SourceForm.Grd_Rights
            For i As Integer = 0 To .Rows.Count - 1
                ' InStr returns the match position, and any nonzero position counts as True, so
                ' the duplicate check runs only in add mode; Cells(1) holds the module id.
                If .Rows(i).Cells(1).Value = SlcMultiCombo_Module.MyId And InStr(Me.Text, "Add") Then
                    Dim x As Object = .Rows(i).Cells(.Columns.Count - 1).Value

                    ' The last column holds the row's Detail_EditStatus: Original or Inserted rows
                    ' block adding the same module again, while Edited or Deleted rows let it
                    ' through.
                    If x = Detail_EditStatus.Original Then
                        MsgBox("Given module already found")
                        Exit Sub
                    ElseIf x = Detail_EditStatus.Inserted Then
                        MsgBox("Given module already found")
                        Exit Sub
                    ElseIf x = Detail_EditStatus.Edited Then
                    ElseIf x = Detail_EditStatus.Deleted Then
                    End If
                End If
            Next
        End With

        Select Case Me.Text
            Case "Add New " & SourceForm.Text
                With SourceForm.Grd_Rights
                    ' The new row is the last one, so every write below targets index Rows.Count -
                    ' 1.
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = Txt_RightId.Text
                    .Rows(.Rows.Count - 1).Cells(1).Value = SlcMultiCombo_Module.MyId
                    .Rows(.Rows.Count - 1).Cells(2).Value = SlcMultiCombo_Module.MyText

                    For Each i As Object In Lst_Rights.CheckedIndices
                        Dim Dr_Row As DataRowView = Lst_Rights.Items(i)
                        Dim Dr_Col As Integer
                        Dim Ds_AS As DataSet

                        ' The lookup uses the logged-in user name from
                        ' Connect_to_Application.Txt_Id, not SourceForm.Txt_UserId, so a tick
                        ' becomes "X" only if that user holds the same right.
                        Dim Cmd_AS As New MySqlCommand("SELECT IFNULL(rights.right_id, 0) AS Expr1 FROM users INNER JOIN rights ON users.user_id = rights.user_id WHERE (UCASE(users.user_name) = UCASE(@user_name)) AND (rights.module_id = @module_id) AND (rights.accesstype_id = @accesstype_id)", conn)
                        Cmd_AS.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
                        Cmd_AS.Parameters.AddWithValue("@module_id", SlcMultiCombo_Module.MyId)
                        Cmd_AS.Parameters.AddWithValue("@accesstype_id", Dr_Row.Item(0))
                        Ds_AS = New DataSet
                        Dim Da_AS As New MySqlDataAdapter
                        Da_AS.SelectCommand = Cmd_AS
                        Da_AS.Fill(Ds_AS, "rights")

                        ' No matching row gives 0, which leaves the column unmarked.
                        Dim Obj As Long = If(Ds_AS.Tables(0).Rows.Count > 0, Ds_AS.Tables(0).Rows(0).Item(0), 0)

                        If Obj <> 0 Then
                            ' Access type id plus 2 gives the column: id 1 maps to column 3, the
                            ' first after id, module id and module name.
                            Dr_Col = Dr_Row(0) + 2
                            .Rows(.Rows.Count - 1).Cells(Dr_Col).Value = "X"
                        End If
                    Next

                    ' Marks the row as Inserted so the duplicate check above rejects a second add
                    ' of this module.
                    .Rows(.Rows.Count - 1).Cells(.Columns.Count - 1).Value = Detail_EditStatus.Inserted
                End With

                With SourceForm.Grd_RightsDetail
                    For i As Integer = 0 To Me.Grd_RightsDetail.Rows.Count - 1
                        ' Each detail row is stored as a Rnd id, module id, user id, parameter id
                        ' and value.
                        .Rows.Add(Rnd(), SlcMultiCombo_Module.MyId, SourceForm.Txt_UserId.Text, Me.Grd_RightsDetail.Rows(i).Cells("Id").Value, Me.Grd_RightsDetail.Rows(i).Cells("value").Value)

                    Next

                End With
            Case "Edit " & SourceForm.Text
                With SourceForm.Grd_Rights
                    ' Edit mode writes into the row holding Grd_Rights' current cell, so that
                    ' selection must still be the row being edited.
                    .Rows(.CurrentCellAddress.Y).Cells(0).Value = Txt_RightId.Text
                    .Rows(.CurrentCellAddress.Y).Cells(1).Value = SlcMultiCombo_Module.MyId
                    .Rows(.CurrentCellAddress.Y).Cells(2).Value = SlcMultiCombo_Module.MyText

                    ' Clears every access-type column, which runs from 3 to the column before the
                    ' status column, so unticked rights lose their "X".
                    For Dr_Col As Integer = 3 To .Columns.Count - 2
                        .Rows(.CurrentCellAddress.Y).Cells(Dr_Col).Value = ""
                    Next

                    For Each i As Object In Lst_Rights.CheckedIndices
                        Dim Dr_Row As DataRowView = Lst_Rights.Items(i)

                        Dim cmdstring As String = "SELECT IFNULL(rights.right_id, 0) AS Expr1 FROM users INNER JOIN rights ON users.user_id = rights.user_id WHERE (UCASE(users.user_name) = UCASE(@user_name)) AND (rights.module_id = @module_id) AND (rights.accesstype_id = @accesstype_id)"
                        Dim schCmd As New MySqlCommand(cmdstring, conn)
                        schCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
                        schCmd.Parameters.AddWithValue("@module_id", SlcMultiCombo_Module.MyId)
                        schCmd.Parameters.AddWithValue("@accesstype_id", Dr_Row.Item(0))
                        ' Unlike Fill, which opens a closed connection itself, ExecuteScalar needs
                        ' conn already open.
                        Dim result As Object = schCmd.ExecuteScalar()

                        If result <> 0 Then
                            .Rows(.CurrentCellAddress.Y).Cells.Item(Dr_Row(0) + 2).Value = "X"
                        End If
                    Next

                    ' The row is flagged Edited whatever its earlier status.
                    .Rows(.CurrentCellAddress.Y).Cells(.Columns.Count - 1).Value = Detail_EditStatus.Edited
                End With

                With SourceForm.Grd_RightsDetail
                    ' Removal runs backwards so RemoveAt does not shift rows not yet visited; with
                    ' matches at 2 and 5, removing 5 first leaves index 2 valid.
                    For i As Integer = SourceForm.Grd_RightsDetail.Rows.Count - 1 To 0 Step -1
                        If SlcMultiCombo_Module.MyId = SourceForm.Grd_RightsDetail.Rows(i).Cells("module_id").Value Then
                            SourceForm.Grd_RightsDetail.Rows.RemoveAt(i)
                        End If
                    Next

                    ' The module's detail rows are rebuilt from this dialog's grid after the old
                    ' ones are removed.
                    For i As Integer = 0 To Me.Grd_RightsDetail.Rows.Count - 1
                        .Rows.Add(Rnd(), SlcMultiCombo_Module.MyId, SourceForm.Txt_UserId.Text, Me.Grd_RightsDetail.Rows(i).Cells("Id").Value, Me.Grd_RightsDetail.Rows(i).Cells("value").Value)

                    Next

                End With
        End Select

        ' A modal dialog is disposed by its caller, not by FormClosed.
        Me.Close()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub SlcMultiCombo_Module_Dropdown() Handles SlcMultiCombo_Module.Dropdown

        ' Lists only modules the logged-in user already holds rights on; the id test is added only
        ' for numeric text, so "12" matches names containing 12 or id 12.
        Dim Cmd As New MySqlCommand("SELECT DISTINCT vouchertype.vouchertype_id AS Id, vouchertype.vouchertype_name AS Name FROM users INNER JOIN rights ON users.user_id = rights.user_id INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " &
                                    "WHERE (UCASE(users.user_name) = UCASE(@user_name)) and (vouchertype.vouchertype_name like @name" & IIf(IsNumeric(SlcMultiCombo_Module.MyText), " or vouchertype.vouchertype_id = @id", "") & ")", conn)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' Apostrophes are stripped from the typed text before it is wrapped in % wildcards.
        Cmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Module.MyText, "'", "") & "%")
        ' Added in every case; the query refers to @id only when the text is numeric.
        Cmd.Parameters.AddWithValue("@id", Replace(SlcMultiCombo_Module.MyText, "'", ""))

        Dim Da_Table As New MySqlDataAdapter
        Dim Dt_Table As New DataTable

        Da_Table.SelectCommand = Cmd
        Da_Table.Fill(Dt_Table)


        SlcMultiCombo_Module.Table = Dt_Table
        ' DisplayMember is Id, so the picker shows the module id after a choice.
        SlcMultiCombo_Module.DisplayMember = "Id"
        SlcMultiCombo_Module.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub Grd_RightsDetail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_RightsDetail.DoubleClick

        ' The prompt is prefilled with the current value of the row at the grid's current cell.
        Dim Value As String = InputBox("Enter Value", "Rights", Grd_RightsDetail.Rows(Grd_RightsDetail.CurrentCellAddress.Y).Cells("Value").Value)

        ' An empty answer, which Cancel also returns, leaves the value unchanged, so a value
        ' cannot be cleared to empty here.
        If Value = "" Then
        Else
            Grd_RightsDetail.Rows(Grd_RightsDetail.CurrentCellAddress.Y).Cells("Value").Value = Value
        End If
    End Sub
End Class
