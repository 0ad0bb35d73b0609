' Handles keys typed into a text box that edits a cell of the Grd_JV grid. Up, Down, Left, Right
' and Return commit the typed text, Escape drops it, and F3 copies the row above into the last
' row. Each committing path does the same steps in order: it writes the text into the current
' cell, marks the row Edited, calls Update_Net, calls Dispose_Holder on Panel1, moves the current
' cell, sets AddorEdit to "Edit" and calls save_JV. Left, Right and Return read the form-level Row
' and Col right after calling GetNextVisibleCell. The key-press handler lets through only digits,
' the decimal point and backspace.
Imports System.IO.Path
Imports Microsoft.SqlServer.Server

Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

    Private Sub Contentcontrol_TextBox_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            ' Marking the key handled stops the text box from also acting on it, for example by
            ' moving its caret.
            e.Handled = True
            Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Grd_JV.CurrentCellAddress.X).Value = sender.text
            Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            Update_Net()
            Dispose_Holder(Panel1)
            ' Moves up one row unless on row 0. In that case both remaining branches only return
            ' focus to the grid, and the current cell stays where it is.
            If Grd_JV.CurrentCellAddress.Y > 0 Then
                Grd_JV.CurrentCell = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells(Grd_JV.CurrentCellAddress.X)
            ElseIf Grd_JV.CurrentCellAddress.Y = Grd_JV.RowCount - 1 Then
                Grd_JV.Focus()
            Else
                Grd_JV.Focus()
            End If
            AddorEdit = "Edit"
            save_JV()
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Grd_JV.CurrentCellAddress.X).Value = sender.text
            Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            Update_Net()
            Dispose_Holder(Panel1)
            ' Moves down one row unless on the last row. Row 0 needs its own branch because the
            ' first test requires Y > 0. With 5 rows, row 4 falls to Else and only regains focus.
            ' A single-row grid also lands in Else.
            If Grd_JV.CurrentCellAddress.Y > 0 And Grd_JV.CurrentCellAddress.Y < Grd_JV.RowCount - 1 Then
                Grd_JV.CurrentCell = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y + 1).Cells(Grd_JV.CurrentCellAddress.X)
            ElseIf Grd_JV.CurrentCellAddress.Y = 0 And Grd_JV.RowCount > 1 Then
                Grd_JV.CurrentCell = Grd_JV.Rows(1).Cells(Grd_JV.CurrentCellAddress.X)
            Else
                Grd_JV.Focus()
            End If
            AddorEdit = "Edit"
            save_JV()
        ElseIf e.KeyCode = Keys.Left Then
            ' In the first column Left is never intercepted, so it just moves the caret inside the
            ' text box.
            If Grd_JV.CurrentCellAddress.X > 0 Then
                Dim lineNumber As Integer
                Dim b As Integer
                Dim c As Integer
                ' b is the caret's offset within its own line. The cell is left only when b is 0.
                ' With text "12.5", caret 0 leaves the cell, while caret 2 lets Left move the
                ' caret normally.
                c = sender.SelectionStart
                lineNumber = sender.GetLineFromCharIndex(c)
                b = c - sender.GetFirstCharIndexFromLine(lineNumber)
                If b = 0 Then
                    e.Handled = True
                    Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Grd_JV.CurrentCellAddress.X).Value = sender.text
                    Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                    Update_Net()
                    Dispose_Holder(Panel1)
                    GetNextVisibleCell(Grd_JV, Grd_JV.CurrentCellAddress.X, Grd_JV.CurrentCellAddress.Y, -1)
                    Grd_JV.CurrentCell = Grd_JV.Rows(Row).Cells(Col)
                    Grd_JV.Focus()
                    AddorEdit = "Edit"
                    save_JV()
                End If
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Grd_JV.CurrentCellAddress.X < Grd_JV.ColumnCount - 1 Then
                Dim lineNumber As Integer
                Dim b As Integer
                Dim c As Integer
                c = sender.SelectionStart
                lineNumber = sender.GetLineFromCharIndex(c)
                b = c - sender.GetFirstCharIndexFromLine(lineNumber)
                ' Right leaves the cell only when the caret is past the last character of the
                ' whole text, for example position 4 in "12.5".
                If c = Len(sender.Text) Then
                    e.Handled = True
                    Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Grd_JV.CurrentCellAddress.X).Value = sender.text
                    Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                    Update_Net()
                    Dispose_Holder(Panel1)
                    GetNextVisibleCell(Grd_JV, Grd_JV.CurrentCellAddress.X, Grd_JV.CurrentCellAddress.Y, +1)
                    Grd_JV.CurrentCell = Grd_JV.Rows(Row).Cells(Col)
                    Grd_JV.Focus()
                    AddorEdit = "Edit"
                    save_JV()
                End If
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' The typed text is not written back, so the cell keeps its old value and nothing is
            ' saved.
            Dispose_Holder(Panel1)
            Grd_JV.Focus()
        ElseIf e.KeyCode = Keys.Return Then
            ' In the last column Return is not handled, and the text is neither committed nor
            ' saved.
            If Grd_JV.CurrentCellAddress.X < Grd_JV.ColumnCount - 1 Then
                e.Handled = True
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells(Grd_JV.CurrentCellAddress.X).Value = sender.text
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                Update_Net()
                Dispose_Holder(Panel1)
                GetNextVisibleCell(Grd_JV, Grd_JV.CurrentCellAddress.X, Grd_JV.CurrentCellAddress.Y, 1)
                Grd_JV.CurrentCell = Grd_JV.Rows(Row).Cells(Col)
                Grd_JV.Focus()
                AddorEdit = "Edit"
                save_JV()
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            ' Works only on the last row when a row exists above it. The editor is disposed
            ' without writing its text into the cell.
            If Grd_JV.CurrentCellAddress.Y = Grd_JV.RowCount - 1 And Grd_JV.CurrentCellAddress.Y > 0 Then
                Dispose_Holder(Panel1)
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. No.").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Chq. No.").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Bank Name").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Bank Name").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Branch Name").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Branch Name").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Deposit Slip No.").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Deposit Slip No.").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Curr_Id").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Curr_Id").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Currency").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Currency").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Amount").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Amount").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Chq. Dated").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Chq. Dated").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Account Name").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Account Name").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Rec From").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Rec From").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Clear Date").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Clear Date").Value
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Clear Description").Value = Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y - 1).Cells("Clear Description").Value
                ' Id2 gets a random value from Rnd. Seq is the 1-based row position, so row index
                ' 3 gets Seq 4. The row is marked Inserted rather than Edited, and save_JV is not
                ' called here.
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Id2").Value = Rnd()
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Seq").Value = Grd_JV.CurrentCellAddress.Y + 1
                Grd_JV.Rows(Grd_JV.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted

            End If
        End If
    End Sub

    Private Sub Contentcontrol_TextBox_Keypress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Each character is checked on its own, so nothing limits how many points are typed. A
        ' minus sign is rejected.
        Dim validchar As String = "0123456789."
        ' Asc 8 is backspace. It falls through unhandled, so deleting still works.
        If Asc(e.KeyChar) = 8 Then
            'backspace press,so allow
        ElseIf (validchar.IndexOf(e.KeyChar) = -1) Then
            'character not found in validchar characters
            e.Handled = True
        End If
    End Sub
End Class
