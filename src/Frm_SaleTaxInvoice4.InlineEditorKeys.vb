' Handles the keys typed into a temporary editor laid over a cell of Grd_SaleTax. Arrow keys and
' Enter write the editor text back to the current cell, run Calc_Amount, remove the editor through
' Dispose_Holder(Panel1) and then move the grid's current cell, while Escape removes the editor
' without writing anything back. When DetailLinked and DetailLinked_CheckAvailableBalance are both
' 1, the typed quantity is first compared with a balance read from tmp_pendingtrans after
' proc_pendingtrans runs on conn. A drop-down editor can also be built over a cell, filled from a
' table and preselected from the cell to its left.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "TextBOX Keypress PROCEDURE"

    ''' <summary>
    ''' Up goes to the previous row, or keeps the same cell when the grid has a single row. Down and
    ''' Enter go to the next row, and on the last row they only focus the grid. Left and Right leave
    ''' the cell only when the caret is already at the edge of the text. Each move that writes a
    ''' value first refuses a quantity above the checked balance.
    ''' </summary>
    Private Sub Contentcontrol_TextBox_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)

        Dim LineFromCharIndex As Integer
        Dim FirstCharIndexFromLine As Integer
        Dim RightCurrentIndexFromLine As Integer

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ' And evaluates every operand, so the balance function runs on each such key. When the
            ' flags are not both 1, that function returns 0 without querying.
            If Common.MyConvertToDecimal(sender.Text) > DetailLinked_CheckAvailableBal() And DetailLinked = 1 And DetailLinked_CheckAvailableBalance = 1 Then
                MsgBox("Entered qty. is greater than the checked balance qty.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The cell value is set before Calc_Amount so the calculation sees the new text. The
            ' editor is disposed only after this, while CurrentCellAddress still points at the
            ' edited cell.
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X).Value = sender.text
            Call Calc_Amount()
            Call Dispose_Holder(Panel1)
            If Grd_SaleTax.CurrentCellAddress.Y > 0 Then
                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y - 1).Cells(Grd_SaleTax.CurrentCellAddress.X)
            Else
                ' Reached only on row 0, so this holds only when the grid has exactly one row.
                If Grd_SaleTax.CurrentCellAddress.Y = Grd_SaleTax.RowCount - 1 Then
                    Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X)
                Else
                    Grd_SaleTax.Focus()
                End If

            End If

        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            If Common.MyConvertToDecimal(sender.Text) > DetailLinked_CheckAvailableBal() And DetailLinked = 1 And DetailLinked_CheckAvailableBalance = 1 Then
                MsgBox("Entered qty. is greater than the checked balance qty.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X).Value = sender.text
            Call Calc_Amount()
            Call Dispose_Holder(Panel1)
            ' Middle rows step down by one. Row 0 is handled below, and the last row falls through
            ' to focusing the grid.
            If Grd_SaleTax.CurrentCellAddress.Y > 0 And Grd_SaleTax.CurrentCellAddress.Y < Grd_SaleTax.RowCount - 1 Then
                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y + 1).Cells(Grd_SaleTax.CurrentCellAddress.X)
            Else
                If Grd_SaleTax.CurrentCellAddress.Y = 0 And Grd_SaleTax.RowCount > 1 Then
                    Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(1).Cells(Grd_SaleTax.CurrentCellAddress.X)
                Else
                    Grd_SaleTax.Focus()
                End If
            End If


        ElseIf e.KeyCode = Keys.Left Then
            If Grd_SaleTax.CurrentCellAddress.X > 0 Then
                ' LineFromCharIndex holds the caret position, FirstCharIndexFromLine holds the
                ' line number, and their difference gives the caret's offset within its line. For
                ' example, with the caret at 0 the offset is 0, so the key leaves the cell.
                LineFromCharIndex = sender.SelectionStart
                FirstCharIndexFromLine = sender.GetLineFromCharIndex(LineFromCharIndex)
                RightCurrentIndexFromLine = LineFromCharIndex - sender.GetFirstCharIndexFromLine(FirstCharIndexFromLine)
                If RightCurrentIndexFromLine = 0 Then
                    e.Handled = True
                    If Common.MyConvertToDecimal(sender.Text) > DetailLinked_CheckAvailableBal() And DetailLinked = 1 And DetailLinked_CheckAvailableBalance = 1 Then
                        MsgBox("Entered qty. is greater than the checked balance qty.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X).Value = sender.text
                    Call Calc_Amount()
                    Call Dispose_Holder(Panel1)
                    ' The target cell is read from Row and Col after this call, with -1 meaning
                    ' the leftward direction.
                    Call GetNextVisibleCell(Grd_SaleTax, Grd_SaleTax.CurrentCellAddress.X, Grd_SaleTax.CurrentCellAddress.Y, -1)
                    Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Row).Cells(Col)
                    Grd_SaleTax.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Grd_SaleTax.CurrentCellAddress.X < Grd_SaleTax.ColumnCount - 1 Then
                LineFromCharIndex = sender.SelectionStart
                FirstCharIndexFromLine = sender.GetLineFromCharIndex(LineFromCharIndex)
                RightCurrentIndexFromLine = LineFromCharIndex - sender.GetFirstCharIndexFromLine(FirstCharIndexFromLine)

                ' Only the caret position is compared with the text length here. For "12.5" the
                ' caret must be at 4 for the key to leave the cell.
                If LineFromCharIndex = Len(sender.Text) Then
                    e.Handled = True
                    If Common.MyConvertToDecimal(sender.Text) > DetailLinked_CheckAvailableBal() And DetailLinked = 1 And DetailLinked_CheckAvailableBalance = 1 Then
                        MsgBox("Entered qty. is greater than the checked balance qty.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X).Value = sender.text
                    Call Calc_Amount()
                    Call Dispose_Holder(Panel1)
                    Call GetNextVisibleCell(Grd_SaleTax, Grd_SaleTax.CurrentCellAddress.X, Grd_SaleTax.CurrentCellAddress.Y, 1)
                    Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Row).Cells(Col)
                    Grd_SaleTax.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' The cell keeps its old value because the text is not written back.
            Call Dispose_Holder(Panel1)
            Grd_SaleTax.Focus()
        End If

    End Sub
    'Calculate Blance Qty.
    Private Function DetailLinked_CheckAvailableBal() As Decimal
        ' Each comma-separated id in DetailLinked_VoucherTypeId runs proc_pendingtrans in turn,
        ' and then bal_qty is summed for the current user and the row's DC and Item # values. The
        ' first non-null sum is returned. For "3,7", id 7 is tried only when id 3 gives a null
        ' sum, and the function returns 0 when every sum is null or the flags are off.
        If DetailLinked = 1 And DetailLinked_CheckAvailableBalance = 1 Then
            Dim yy, zz As Object
            Dim cmd As MySqlCommand
            Dim x() As String = DetailLinked_VoucherTypeId.Split(",")
            For i As Integer = x.GetLowerBound(0) To x.GetUpperBound(0)
                cmd = New MySqlCommand("proc_pendingtrans", conn)
                cmd.CommandType = CommandType.StoredProcedure

                yy = cmd.Parameters.Add("v_company_id", MySqlDbType.Int64)
                yy.Value = Cmb_Company.SelectedValue

                yy = cmd.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                yy.Value = Cmb_FiscalYear.SelectedValue

                yy = cmd.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64)
                yy.Value = x(i)

                zz = cmd.Parameters.Add("v_user_id", MySqlDbType.Int64)
                zz.Value = CurrentUser_Id

                cmd.ExecuteNonQuery()
                ' The current row's values are bound as parameters instead of being joined into
                ' the SQL text.
                Dim balCmd As New MySqlCommand("select sum(bal_qty) from tmp_pendingtrans where user_id=@user_id and saletaxd_id=@saletaxd_id and item_id=@item_id", conn)
                balCmd.Parameters.AddWithValue("@user_id", CurrentUser_Id)
                balCmd.Parameters.AddWithValue("@saletaxd_id", Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("DC").Value)
                balCmd.Parameters.AddWithValue("@item_id", Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value)
                Dim rs As New DataSet
                Dim balAdapter As New MySqlDataAdapter(balCmd)
                balAdapter.Fill(rs, "tmp_pendingtrans")
                If rs.Tables(0).Rows.Count > 0 Then
                    If TypeOf (rs.Tables(0).Rows(0).Item(0)) Is System.DBNull = False Then
                        Return rs.Tables(0).Rows(0).Item(0)
                    End If
                End If
            Next
        End If

    End Function

    'NUMERIC KEYPRESS
    Private Sub Contentcontrol_TextBox_Keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Only digits, the point and backspace (code 8) reach the editor. Any other key is marked
        ' handled and dropped.
        Dim checkVal As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then
        ElseIf checkVal.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "COMBOBOX PROCEDURE"

    ''' <summary>
    ''' A panel placed over the current cell hosts a drop-down list sized to that cell. The current
    ''' column must not be the first, because the value to preselect is read from column X - 1.
    ''' </summary>
    Private Sub Contentcontrol_ComboBox(ByVal sender As Object, ByVal TblName As String, ByVal idField As String, ByVal NameField As String, Optional ByVal Where As String = "", Optional ByVal ItemTextToAdd As String = "")

        Dim Holder_Cmb As New Panel

        Holder_Cmb.Parent = sender.Parent

        Holder_Cmb.BorderStyle = BorderStyle.None
        ' The panel's parent is the grid's parent, so the cell rectangle, which is relative to the
        ' grid, is offset by the grid's Top and Left.
        Holder_Cmb.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top
        Holder_Cmb.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
        Holder_Cmb.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size
        Holder_Cmb.Visible = True
        ' The panel gets the same name as the text box holder, so the editor can be looked up by
        ' one name whichever kind it is.
        Holder_Cmb.Name = "Holder_TxtBox"
        Holder_Cmb.BringToFront()

        Dim cmbTemp As New ComboBox
        cmbTemp.Parent = Holder_Cmb
        cmbTemp.DropDownStyle = ComboBoxStyle.DropDownList
        cmbTemp.FlatStyle = FlatStyle.Standard
        cmbTemp.Top = 0
        cmbTemp.Left = 0
        cmbTemp.Size = Holder_Cmb.Size
        cmbTemp.Visible = True
        cmbTemp.BringToFront()
        ' The list is filled before the text is selected, so the preselection can find the
        ' matching item.
        Call Common.FillComboBox(cmbTemp, TblName, idField, NameField, Where)
        Call Common.ShowComboText(cmbTemp, Grd_SaleTax.Rows(sender.CurrentCellAddress.Y).Cells(sender.CurrentCellAddress.X - 1).Value)
        cmbTemp.Focus()
        ' The handler is attached after filling and selection, so from here on keys in the list go
        ' to Contentcontrol_ComboBox_Keydown.
        AddHandler cmbTemp.KeyDown, AddressOf Contentcontrol_ComboBox_Keydown
   End Sub
#End Region

End Class
