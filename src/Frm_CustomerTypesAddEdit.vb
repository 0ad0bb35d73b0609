' Adds or edits one customer type for the company, fiscal year and voucher type selected on the
' parent form, and mirrors the change in the parent's tree or grid. The caller sets SourceForm,
' the caption and AddParentChild before showing it; the caption picks the add or edit path in both
' Load and OK. On OK, a Yes default first clears defa on matching sibling rows, then the row is
' updated or inserted and logged. The Urdu name box switches the keyboard to Urdu while focused.
Imports MySql.Data.MySqlClient

Public Class Frm_CustomerTypesAddEdit
    ''' <summary>
    ''' Parent form whose caption, Tag (used as voucher type id), company and fiscal year combos,
    ''' tree and grid this form reads and changes; it must be set before Load.
    ''' </summary>
    Public SourceForm As Frm_CustomerTypes
    ''' <summary>
    ''' Used only when adding: 1 adds a top-level tree node, 2 adds a child under the selected node,
    ''' any other value adds no node.
    ''' </summary>
    Public AddParentChild As Integer
    Public Display_id As Integer
    ''' <summary>
    ''' Position of the Urdu Pakistan layout in InstalledInputLanguages; stays 0 when that layout is
    ''' absent.
    ''' </summary>
    Dim UrduLanguageIndex As Integer

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Cancel.Click
        ' Closes without saving, as Escape does below.
        Dispose()
    End Sub

    Private Sub frm_customerTypesAddEdit_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Dispose()
        End Select
    End Sub

    Private Sub Frm_customerTypesAddEdit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        AcceptButton = Cmd_Ok
        CancelButton = Cmd_Cancel

        Dim i As Integer

        ' Matches only when the caller set Text to "Add New " or "Edit " followed by the parent's
        ' caption; in edit mode the fields are left as the caller filled them.
        Select Case Me.Text
            Case "Add New " & SourceForm.Text
                Lbl_Id.Text = NextAvailableID("customer_type", "customertype_id", "")
                Display_id = NextAvailableID("customer_type", "Display_Id", "where vouchertype_id=" & SourceForm.Tag & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and Company_id=" & SourceForm.Cmb_Company.SelectedValue)
                Txt_Name.Text = ""
                Cmb_Default.Text = "No"
        End Select

        For i = 0 To Windows.Forms.InputLanguage.InstalledInputLanguages.Count - 1
            If Windows.Forms.InputLanguage.InstalledInputLanguages.Item(i).LayoutName = "Urdu Pakistan" Then
                UrduLanguageIndex = i
                Exit For
            End If
        Next i
    End Sub

    Private Sub Cmd_Ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Ok.Click
        Dim Parent_Node_id As Int64
        Dim IsGroup As Integer
        Dim ParentNode As TreeNode



        ' An empty name leaves the form open with nothing saved.
        If Txt_Name.Text = "" Then Exit Sub

        Select Case Me.Text
            Case "Edit " & SourceForm.Text
                ' FocusTvwGrd says which parent control was edited: 1 the tree (rows with
                ' ispostable=0), 2 the grid (ispostable=1), so defa is cleared only within that
                ' kind.
                If SourceForm.FocusTvwGrd = 1 Then


                SourceForm.Tvw_COA.SelectedNode.Text = Txt_Name.Text

                If Cmb_Default.Text = "Yes" Then
                    Dim Cmd As New MySqlCommand("Update customer_type set defa=0 WHERE Company_Id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and ispostable=0 and VOUCHERTYPE_ID=" & SourceForm.Tag & "", Common.conn)
                    Cmd.ExecuteNonQuery()
                End If
            ElseIf SourceForm.FocusTvwGrd = 2 Then
                    If Cmb_Default.Text = "Yes" Then
                        Dim Cmd As New MySqlCommand("Update customer_type set defa=0 WHERE Company_Id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and ispostable=1 and VOUCHERTYPE_ID=" & SourceForm.Tag & "", Common.conn)
                        Cmd.ExecuteNonQuery()
                    End If
                    ' Cells 3, 4 and 5 of the current grid row hold code, name and default flag.
                    SourceForm.DataGridView1.Rows.Item(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(3).Value = Txt_Code.Text
                    SourceForm.DataGridView1.Rows.Item(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(4).Value = Trim(Txt_Name.Text)
                    SourceForm.DataGridView1.Rows.Item(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells(5).Value = IIf(Cmb_Default.Text = "Yes", True, False)
                    SourceForm.DataGridView1.Rows.Item(SourceForm.DataGridView1.CurrentCellAddress.Y).Cells("customertype_nameUrdu").Value = Txt_NameUrdu.Text
                End If
                ' Runs for either focus case; the row is found by the id in Lbl_Id.
                Dim Cmd2 As New MySqlCommand("Update customer_type set customertype_nameUrdu=@nameUrdu,customertype_code=@code, customertype_name=@name, defa=" & IIf(Cmb_Default.Text = "Yes", 1, 0) & " where customertype_id=" & Lbl_Id.Text, Common.conn)
                Cmd2.Parameters.AddWithValue("@nameUrdu", Txt_NameUrdu.Text)
                Cmd2.Parameters.AddWithValue("@code", Replace(Txt_Code.Text, "'", "`"))
                Cmd2.Parameters.AddWithValue("@name", Replace(Txt_Name.Text, "'", "`"))
                Cmd2.ExecuteNonQuery()
                Common.Log(SourceForm.Tag, "UPDATED", Replace(Txt_Name.Text, "'", "`"))
            Case "Add New " & SourceForm.Text

                ' Ids are fetched again here, so the saved ids can differ from those shown when
                ' the form opened.
                Lbl_Id.Text = NextAvailableID("customer_type", "customertype_id", "")
                Display_id = NextAvailableID("customer_type", "Display_Id", "where vouchertype_id=" & SourceForm.Tag & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and Company_id=" & SourceForm.Cmb_Company.SelectedValue)
                IsGroup = 0
                Parent_Node_id = 0
                ' With no tree selection the row is saved as top-level and no tree node is added.
                If SourceForm.Tvw_COA.SelectedNode Is Nothing Then

                    IsGroup = 0
                    Parent_Node_id = 0
                Else
                    If AddParentChild = 1 Then

                        IsGroup = 0
                        Parent_Node_id = 0
                        SourceForm.LastAccessedKey = "T" & Lbl_Id.Text

                        ParentNode = New TreeNode

                        ' Node keys are the id prefixed with T for top-level and C for child
                        ' entries.
                        ParentNode = SourceForm.Tvw_COA.Nodes.Add("T" & Lbl_Id.Text, Txt_Name.Text)
                    ElseIf AddParentChild = 2 Then

                        IsGroup = 1
                        ' Mid drops the one-letter prefix: a selected node named T12 gives parent
                        ' id 12, stored in head_coaid.
                        Parent_Node_id = Mid(SourceForm.Tvw_COA.SelectedNode.Name, 2)
                        SourceForm.LastAccessedKey = "C" & Lbl_Id.Text

                        SourceForm.Tvw_COA.SelectedNode.Nodes.Add("C" & Lbl_Id.Text, Txt_Name.Text)
                    End If
                End If

                If Cmb_Default.Text = "Yes" Then
                    ' IsGroup is stored as ispostable, so a child (1) clears defaults among
                    ' ispostable=1 rows and a top-level entry among ispostable=0 rows.
                    Dim Cmd4 As New MySqlCommand("Update customer_type set defa=0 WHERE Company_Id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and ispostable=" & IsGroup & " and VOUCHERTYPE_ID=" & SourceForm.Tag & "", Common.conn)
                    Cmd4.ExecuteNonQuery()
                End If
                ' Apostrophes in code, name and Urdu name become backticks before storing; the
                ' name is also trimmed.
                Dim Cmd3 As New MySqlCommand("insert into customer_type (customertype_id,VoucherType_Id,Display_Id,customertype_code,customertype_name,defa,fiscalyear_id,company_id,owner_Id,customertype_nameUrdu,ispostable,head_coaid) values (" & Lbl_Id.Text & "," & SourceForm.Tag & "," & Display_id & ",@code,@name," & IIf(Cmb_Default.Text = "Yes", 1, 0) & "," & SourceForm.Cmb_FiscalYear.SelectedValue & "," & SourceForm.Cmb_Company.SelectedValue & "," & CurrentUser_Id & ",@nameUrdu," & IsGroup & "," & Parent_Node_id & ")", Common.conn)
                Cmd3.Parameters.AddWithValue("@code", Replace(Txt_Code.Text, "'", "`"))
                Cmd3.Parameters.AddWithValue("@name", Trim(Replace(Txt_Name.Text, "'", "`")))
                Cmd3.Parameters.AddWithValue("@nameUrdu", Replace(Txt_NameUrdu.Text, "'", "`"))
                Cmd3.ExecuteNonQuery()
                Common.Log(SourceForm.Tag, "APPENDED", Replace(Txt_Name.Text, "'", "`"))
        End Select
        Dispose()

    End Sub

    Private Sub Txt_NameUrdu_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_NameUrdu.LostFocus
        ' Switches to the first installed layout, which need not be the one active before focus.
        Windows.Forms.InputLanguage.CurrentInputLanguage = Windows.Forms.InputLanguage.InstalledInputLanguages.Item(0)
    End Sub

    Private Sub Txt_NameUrdu_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txt_NameUrdu.GotFocus
        Windows.Forms.InputLanguage.CurrentInputLanguage = Windows.Forms.InputLanguage.InstalledInputLanguages.Item(UrduLanguageIndex)
    End Sub
End Class
