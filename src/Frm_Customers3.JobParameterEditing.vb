' Lets the user edit the job parameter grid in place. Contentcontrol_ComboBox lays a ComboBox
' inside a panel named "Holder_ComboBox" over the current cell. Contentcontrol_TextBox_Keydown
' handles keys from an editor control: it writes the editor's text to the grid cell and to the
' customer_jobs_d row whose id comes from the row's JobD_Id cell, then disposes the overlay
' through Dispose_Holder and moves the grid's current cell. For Left and Right, the cell it moves
' to is read from Row and Col after GetNextVisibleCell is called.
Imports MySql.Data.MySqlClient
Imports System.IO.Compression
Imports Ionic.Zip
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up, Down, Enter, Left and Right save the text before moving, so a change is stored before
    ''' the editor goes away. Escape discards the overlay without saving.
    ''' </summary>
    Private Sub Contentcontrol_TextBox_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim CHARINDEX As Integer
        Dim CurrentLine As Integer
        Dim CurrentColumn As Integer
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells(Grd_JobParameters.CurrentCellAddress.X).Value = sender.text
            ' The detail text is escaped with MySqlHelper.EscapeString. The id is appended as the
            ' cell value stands.
            ExecuteQuery("update customer_jobs_d set detail='" & MySqlHelper.EscapeString(CStr(sender.text)) & "' where CustomerJobD_Id=" & Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells("JobD_Id").Value)
            Call Dispose_Holder(Tab_Jobs)
            ' Up moves one row up. On row 0, both inner branches just return focus to the grid, so
            ' the current cell stays where it is.
            If Grd_JobParameters.CurrentCellAddress.Y > 0 Then
                Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y - 1).Cells(Grd_JobParameters.CurrentCellAddress.X)
            Else
                If Grd_JobParameters.CurrentCellAddress.Y = Grd_JobParameters.RowCount - 1 Then
                    Grd_JobParameters.Focus()
                Else
                    Grd_JobParameters.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells(Grd_JobParameters.CurrentCellAddress.X).Value = sender.text
            ExecuteQuery("update customer_jobs_d set detail='" & MySqlHelper.EscapeString(CStr(sender.text)) & "' where CustomerJobD_Id=" & Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells("JobD_Id").Value)
            Call Dispose_Holder(Tab_Jobs)
            ' With 5 rows: Y=2 moves to row 3, Y=0 goes to row 1 through the next branch, and Y=4
            ' (the last row) only refocuses the grid.
            If Grd_JobParameters.CurrentCellAddress.Y > 0 And Grd_JobParameters.CurrentCellAddress.Y < Grd_JobParameters.RowCount - 1 Then
                Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y + 1).Cells(Grd_JobParameters.CurrentCellAddress.X)
            ElseIf Grd_JobParameters.CurrentCellAddress.Y = 0 Then
                Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(1).Cells(Grd_JobParameters.CurrentCellAddress.X)
            Else
                Grd_JobParameters.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left Then
            If Grd_JobParameters.CurrentCellAddress.X > 0 Then
                CurrentColumn = sender.SelectionStart
                CurrentLine = sender.GetLineFromCharIndex(CurrentColumn)
                CHARINDEX = CurrentColumn - sender.GetFirstCharIndexFromLine(CurrentLine)
                ' Left leaves the cell only when the caret is at the start of a line; otherwise
                ' the key moves the caret as usual.
                If CHARINDEX = 0 Then
                    e.Handled = True
                    Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells(Grd_JobParameters.CurrentCellAddress.X).Value = sender.text
                    ExecuteQuery("update customer_jobs_d set detail='" & MySqlHelper.EscapeString(CStr(sender.text)) & "' where CustomerJobD_Id=" & Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells("JobD_Id").Value)
                    Call Dispose_Holder(Tab_Jobs)
                    ' The -1 asks for the visible cell to the left. A negative Row leaves the
                    ' current cell unchanged.
                    Call GetNextVisibleCell(Grd_JobParameters, Grd_JobParameters.CurrentCellAddress.X, Grd_JobParameters.CurrentCellAddress.Y, -1)
                    If Row >= 0 Then Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(Row).Cells(Col)
                    Grd_JobParameters.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Grd_JobParameters.CurrentCellAddress.X < Grd_JobParameters.ColumnCount - 1 Then
                CurrentColumn = sender.SelectionStart
                CurrentLine = sender.GetLineFromCharIndex(CurrentColumn)
                CHARINDEX = CurrentColumn - sender.GetFirstCharIndexFromLine(CurrentLine)
                ' Right leaves the cell only when the caret is after the last character of the
                ' whole text, not at the end of an inner line.
                If CurrentColumn = Len(sender.Text) Then
                    e.Handled = True
                    Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells(Grd_JobParameters.CurrentCellAddress.X).Value = sender.text
                    ExecuteQuery("update customer_jobs_d set detail='" & MySqlHelper.EscapeString(CStr(sender.text)) & "' where CustomerJobD_Id=" & Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells("JobD_Id").Value)
                    Call Dispose_Holder(Tab_Jobs)
                    ' The 1 asks for the visible cell to the right of the current one.
                    Call GetNextVisibleCell(Grd_JobParameters, Grd_JobParameters.CurrentCellAddress.X, Grd_JobParameters.CurrentCellAddress.Y, 1)
                    Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(Row).Cells(Col)
                    Grd_JobParameters.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            Call Dispose_Holder(Tab_Jobs)
            Grd_JobParameters.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Backspace (code 8) is let through. Any other key that is not a digit or "." is swallowed, so
    ''' "-" and letters never reach the editor.
    ''' </summary>
    Private Sub Contentcontrol_TextBox_Keypress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim validkeystring As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then
        ElseIf validkeystring.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    Private Sub Dispose_Holder(ByVal sender As Object)
        ' InStr returns 0 when the name lacks "Holder", so only controls whose names contain it
        ' are disposed.
        For Each Ctrl As Windows.Forms.Control In sender.Controls
            If InStr(Ctrl.Name, "Holder") > 0 Then
                Ctrl.Dispose()
            End If
        Next
    End Sub
    Private Sub Contentcontrol_ComboBox(ByVal sender As Object, ByVal AllowNumericOnly As Boolean)
        Dim HolderPanel As New Panel
        Dim holderTextBox As ComboBox
        HolderPanel.Parent = sender.Parent
        HolderPanel.BorderStyle = 0
        ' The cell rectangle is relative to the grid, and the panel's parent is the grid's parent,
        ' so the grid's Top and Left are added. True clips the rectangle to the visible part of
        ' the cell.
        HolderPanel.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top
        HolderPanel.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
        HolderPanel.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size
        HolderPanel.Visible = True
        HolderPanel.Name = "Holder_ComboBox"
        HolderPanel.BringToFront()
        holderTextBox = New ComboBox()
        holderTextBox.Parent = HolderPanel
        holderTextBox.Top = 0
        holderTextBox.Left = 0
        holderTextBox.Size = HolderPanel.Size

        holderTextBox.Visible = True
        holderTextBox.BringToFront()
        ' The starting text always comes from Grd_JobParameters, whatever grid is passed as
        ' sender.
        holderTextBox.Text = Grd_JobParameters.Rows(sender.CurrentCellAddress.Y).Cells.Item(sender.CurrentCellAddress.X).Value
        Dim dg As New Font("Segoe UI", 14, FontStyle.Regular)
        holderTextBox.Font = dg
        holderTextBox.Focus()
        ' The numeric filter is attached only on request, while the keydown handler is always
        ' attached.
        If AllowNumericOnly Then AddHandler holderTextBox.KeyPress, AddressOf Contentcontrol_TextBox_Keypress
        AddHandler holderTextBox.KeyDown, AddressOf Contentcontrol_ComboBox_Keydown
    End Sub
End Class
