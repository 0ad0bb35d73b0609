' Provides inline editing for the JV grid by laying a borderless panel holding an editor control
' over the current cell. When a cell is edited, any earlier overlay whose name contains "Holder"
' is disposed first. Then, by column header, a TextBox or a combo is built over the cell.
' GetNextVisibleCell writes the next visible column and row into the shared Col and Row fields,
' wrapping to the next row and adding one through Add_JVd when needed.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_JV_Pending
    Inherits System.Windows.Forms.Form

    Private Sub GrdCellEditing(ByVal sender As Object)
        Dim XY As Point = Grd_JV.CurrentCellAddress
        ' A negative Y means there is no current cell, so nothing is edited.
        If XY.Y >= 0 Then
            If Tb_AddDeleteEditD.Visible = False Then Exit Sub
            Select Case Grd_JV.Columns(Grd_JV.CurrentCellAddress.X).HeaderText
                ' These columns get a free-text box; passing False leaves the numeric KeyPress
                ' filter off.
                Case "Chq. No.", "Chq. Dated", "Deposit Slip No.", "Clear Description", "Amount", "Bank Name", "Branch Name", "Rec From", "Clear Date"
                    Dispose_Holder(Panel1)
                    Contentcontrol_TextBox(sender, False)
                Case "Account Name"
                    Dispose_Holder(Panel1)
                    Contentcontrol_ComboBox(sender)
                ' Other columns only lose the overlay and get no editor.
                Case Else
                    Dispose_Holder(Panel1)
            End Select
        End If
    End Sub

    Private Sub Dispose_Holder(ByVal sender As Object)
        ' When Inline_Editing is 0, earlier overlays are left in place.
        If Inline_Editing = 0 Then Exit Sub
        For Each ctrl As Control In sender.Controls
            If InStr(ctrl.Name, "Holder") > 0 Then ctrl.Dispose()
        Next
    End Sub

    Sub GetNextVisibleCell(ByVal grd As DataGridView, ByVal ColumnNumber As Integer, ByVal RowNumber As Integer, ByVal stepp As Integer)
        Dim p, i As Integer
        p = 0
        ' Collects visible column indices in order; with columns 0 to 4 and column 2 hidden this
        ' gives [0,1,3,4].
        Dim aryTabIndices(-1) As Integer
        For Dtstrip = 0 To grd.Columns.Count - 1

            If grd.Columns(Dtstrip).Visible = True Then
                ReDim Preserve aryTabIndices(p)
                aryTabIndices(p) = Dtstrip
                p = p + 1
            End If
        Next
        For i = 0 To p - 1
            If ColumnNumber = aryTabIndices(i) And i <> p - 1 Then
                ' From column 1 with stepp 1, the result is Col 3 on the same row.
                Col = aryTabIndices(i + stepp)
                Row = RowNumber
                Exit Sub
            ElseIf ColumnNumber = aryTabIndices(i) And i = p - 1 Then
                ' From the last visible column, 4, the result wraps to column 0 on the next row.
                Col = aryTabIndices(0)
                Row = RowNumber + 1
                ' A Row equal to RowCount is past the last row, so a new detail row is added
                ' first.
                If grd.RowCount = Row Then
                    Add_JVd()
                End If
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Contentcontrol_TextBox(ByVal sender As Object, ByVal AllowNumericOnly As Boolean)

        Dim Tb As TextBox
        Dim Pnl As New Panel

        ' The cell rectangle is relative to the grid, so the grid's Top and Left are added to
        ' place the panel on the grid's parent.
        Pnl.Parent = sender.Parent
        Pnl.BorderStyle = BorderStyle.None

        With Pnl
            .Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top
            .Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
            .Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size
            ' Dispose_Holder finds this panel by the "Holder" text in its name.
            .Visible = True : .Name = "Holder_TxtBox" : .BringToFront()
        End With

        Tb = New TextBox
        With Tb
            .Parent = Pnl
            .BorderStyle = BorderStyle.None
            .Top = 0
            .Left = 0
            .Size = Pnl.Size
            .Visible = True
            .BringToFront()
            .Text = Grd_JV.Rows(sender.CurrentCellAddress.Y).Cells.Item(sender.CurrentCellAddress.X).Value
            .TextAlign = ToTextAlign(Grd_JV.Columns.Item(sender.CurrentCellAddress.X).DefaultCellStyle.Alignment)
            .Focus()
        End With

        If AllowNumericOnly Then AddHandler Tb.KeyPress, AddressOf Contentcontrol_TextBox_Keypress
        AddHandler Tb.KeyDown, AddressOf Contentcontrol_TextBox_Keydown

    End Sub

    ''' <summary>
    ''' Right and center alignments map across; every other value, including NotSet, gives Left.
    ''' </summary>
    Private Function ToTextAlign(ByVal a As DataGridViewContentAlignment) As HorizontalAlignment
        Select Case a
            Case DataGridViewContentAlignment.TopRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.BottomRight
                Return HorizontalAlignment.Right
            Case DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.BottomCenter
                Return HorizontalAlignment.Center
            Case Else
                Return HorizontalAlignment.Left
        End Select
    End Function

End Class
