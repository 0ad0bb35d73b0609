Imports MySql.Data.MySqlClient
Public Class Frm_CoaTypeAddEdit
    ''' <summary>
    ''' Must be set before the form loads, because Load and OK both read its caption, and OK writes
    ''' back to its DataGridView1.
    ''' </summary>
    Public SourceForm As Frm_CoaType

    Private Sub Cmd_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Dispose()
    End Sub

    Private Sub Cmd_Ok_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Ok.Click
        ' With an empty name nothing is written, and the dialog stays open.
        If Txt_CoaTypeName.Text = "" Then Exit Sub
        ' The mode comes from matching this form's caption against the source form's caption. For
        ' a source titled "Types", the captions are "Edit Types" and "Add New Types". Any other
        ' caption skips both branches and just closes.
        Select Case Me.Text
            Case "Edit " + SourceForm.Text
                ' The id goes through CInt before it is joined into the SQL, so a non-numeric
                ' label throws instead. The name is passed as a parameter.
                Dim Cmd As New MySqlCommand("Update coa_type set coatype_name=@coatype_name where coatype_id=" + CStr(CInt(Lbl_CoaTypeId.Text)), conn)
                Cmd.Parameters.AddWithValue("@coatype_name", Txt_CoaTypeName.Text)
                Cmd.ExecuteNonQuery()
                ' This changes the grid's current row in place instead of reloading it, so that
                ' row must still be the one being edited.
                SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(0).Value = Lbl_CoaTypeId.Text
                SourceForm.DataGridView1.Rows(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(1).Value = Txt_CoaTypeName.Text

            Case "Add New " + SourceForm.Text
                ' The new id is one past the current maximum, so ids 1 to 4 give 5. On an empty
                ' table max() returns NULL, which maps to 1.
                Dim command As New MySqlCommand("select max(coatype_id)+1 from coa_type ", conn)
                Dim maxid As Integer = IIf(TypeOf (command.ExecuteScalar) Is DBNull, 1, command.ExecuteScalar())
                If IsNumeric(maxid) Then
                    Lbl_CoaTypeId.Text = maxid.ToString
                Else
                    Lbl_CoaTypeId.Text = 1
                End If

                Dim Cmd As New MySqlCommand("insert into coa_type (coatype_id,coatype_name) values (" + CStr(CInt(Lbl_CoaTypeId.Text)) + ",@coatype_name)", conn)
                Cmd.Parameters.AddWithValue("@coatype_name", Txt_CoaTypeName.Text)
                Cmd.ExecuteNonQuery()

                ' The whole table is reloaded into a new DataSet and the grid is rebound so the
                ' new row appears. Captions and widths are set again afterwards.
                Dim sc As New MySqlCommand("SELECT * FROM coa_type", conn)
                Dim ds As New DataSet

                Dim da As New MySqlDataAdapter
                da.SelectCommand = sc
                da.Fill(ds, "coa_type")
                SourceForm.DataGridView1.DataSource = ds
                SourceForm.DataGridView1.DataMember = "coa_type"
                SourceForm.DataGridView1.Columns(0).HeaderText = "Group Id"
                SourceForm.DataGridView1.Columns(0).Width = 50
                SourceForm.DataGridView1.Columns(1).HeaderText = "Account Group"
                SourceForm.DataGridView1.Columns(1).Width = 200
        End Select
        ' Every path through the Select, including an unmatched caption, ends by disposing the
        ' dialog.
        Me.Dispose()
    End Sub

    Private Sub SourceFormAddEdit_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape closes the dialog without saving anything.
                Me.Dispose()
        End Select
    End Sub

    Private Sub SourceFormAddEdit_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Select Case Me.Text
            Case "Add New " + SourceForm.Text
                ' The id is only displayed here. OK works it out again before inserting.
                Dim command As New MySqlCommand("select max(coatype_id)+1 from coa_type ", conn)
                Dim maxid As Integer = IIf(TypeOf (command.ExecuteScalar) Is DBNull, 1, command.ExecuteScalar())
                If IsNumeric(maxid) Then
                    Lbl_CoaTypeId.Text = maxid.ToString
                Else
                    Lbl_CoaTypeId.Text = 1
                End If
                Txt_CoaTypeName.Text = ""
        End Select
    End Sub
End Class
