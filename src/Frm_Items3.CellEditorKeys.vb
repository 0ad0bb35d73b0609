' Handles keys in the inline text editor that sits over a cell of Grd_Results. On an arrow key or
' Enter, the typed value is first saved to the database according to the column header. It is then
' copied into the grid cell, the editor holder on Tab_mainList is disposed, and the current cell
' moves. GetNextVisibleCell walks across columns, skipping hidden or zero-width ones and wrapping
' rows. It leaves its answer in the form-level Row and Col fields, which the caller reads straight
' after the call.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    Private Sub Contentcontrol_TextBox_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim x, y, CaretError, CursorLine, CaretLine, FirstCharIndex As Integer
        ' The save runs on every arrow press, before the caret checks below, so Left or Right
        ' inside the text still writes the current value.
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right) Then
            Select Case Grd_Results.Columns(Grd_Results.CurrentCellAddress.X).HeaderText
                Case RetailPrice_Caption
                    ' The text is converted implicitly to Decimal, so empty or non-numeric text
                    ' is skipped without saving, as for the tax columns below.
                    If IsNumeric(sender.text) Then Update_db_afterEdit(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("itemunit_id").Value, "retail_price", sender.text)
                Case DiscPrice_Caption
                    If IsNumeric(sender.text) Then Update_db_afterEdit(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("itemunit_id").Value, "discounted_price", sender.text)
                Case "Cost"
                    If IsNumeric(sender.text) Then Update_db_afterEdit(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("itemunit_id").Value, "cost_price", sender.text)
                Case MinSelling_Caption
                    If IsNumeric(sender.text) Then Update_db_afterEdit(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("itemunit_id").Value, "min_price", sender.text)
                Case Tax_Caption
                    ' Tax and discount-percent columns are stored on the items row keyed by
                    ' item_id, not the unit row. They bypass Update_db_afterEdit, its invariant
                    ' formatting and the rate alert, and the typed text goes into the statement as
                    ' entered.
                    If IsNumeric(sender.text) Then ExecuteQuery("update items set Tax_Multiplier=" & sender.text & " where item_id=" & Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("item_id").Value)
                Case Tax_Caption & " 2"
                    If IsNumeric(sender.text) Then ExecuteQuery("update items set Tax2_Multiplier=" & sender.text & " where item_id=" & Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("item_id").Value)
                Case MaxSelling_Caption
                    If IsNumeric(sender.text) Then Update_db_afterEdit(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("itemunit_id").Value, "max_price", sender.text)
                Case "Disc %"
                    If IsNumeric(sender.text) Then ExecuteQuery("update items set DiscPerentOnDiscountedPrice=" & sender.text & " where item_id=" & Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("item_id").Value)
            End Select
        End If

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ' The text is put in the cell before the holder is disposed, so the grid shows the
            ' edit once the editor is gone.
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(Grd_Results.CurrentCellAddress.X).Value = sender.text
            Dispose_Holder(Tab_mainList)
            ' On the first row no cell is chosen here, and the grid only regains focus.
            If Grd_Results.CurrentCellAddress.Y > 0 Then
                Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y - 1).Cells(Grd_Results.CurrentCellAddress.X)
            Else
                If Grd_Results.CurrentCellAddress.Y = Grd_Results.RowCount - 1 AndAlso Grd_Results.CurrentCellAddress.Y >= 2 Then
                    Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y - 2).Cells(Grd_Results.CurrentCellAddress.X)
                Else
                    Grd_Results.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(Grd_Results.CurrentCellAddress.X).Value = sender.text
            Dispose_Holder(Tab_mainList)
            ' Rows strictly between the first and the last move down one row. Row 0 moves to row 1
            ' only when a second row exists, and the last row just refocuses; for example,
            ' RowCount 3 at Y 2 ends at Focus.
            If Grd_Results.CurrentCellAddress.Y > 0 And Grd_Results.CurrentCellAddress.Y < Grd_Results.RowCount - 1 Then
                Grd_Results.CurrentCell = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y + 1).Cells(Grd_Results.CurrentCellAddress.X)
            Else
                If Grd_Results.CurrentCellAddress.Y = 0 AndAlso Grd_Results.RowCount > 1 Then
                    Grd_Results.CurrentCell = Grd_Results.Rows(1).Cells(Grd_Results.CurrentCellAddress.X)
                Else
                    Grd_Results.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Left Then
            If Grd_Results.CurrentCellAddress.X >= 0 Then
                FirstCharIndex = sender.SelectionStart
                CursorLine = sender.GetLineFromCharIndex(FirstCharIndex)
                ' x is the caret's offset within its own line. Left leaves the editor only at the
                ' start of a line; otherwise the key moves the caret as usual.
                x = FirstCharIndex - sender.GetFirstCharIndexFromLine(CursorLine)
                If x = 0 Then
                    e.Handled = True
                    Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(Grd_Results.CurrentCellAddress.X).Value = sender.text
                    Dispose_Holder(Tab_mainList)
                    GetNextVisibleCell(Grd_Results, Grd_Results.CurrentCellAddress.X, Grd_Results.CurrentCellAddress.Y, -1)
                    Grd_Results.CurrentCell = Grd_Results.Rows(Row).Cells(Col)
                    Grd_Results.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Grd_Results.CurrentCellAddress.X <= Grd_Results.ColumnCount - 1 Then
                CaretError = sender.SelectionStart
                CaretLine = sender.GetLineFromCharIndex(CaretError)
                y = CaretError - sender.GetFirstCharIndexFromLine(CaretLine)
                ' Right leaves the editor only when the caret is after the last character of the
                ' whole text, for example caret 4 in "12.5".
                If CaretError = Len(sender.Text) Then
                    e.Handled = True
                    Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(Grd_Results.CurrentCellAddress.X).Value = sender.text
                    Dispose_Holder(Tab_mainList)
                    GetNextVisibleCell(Grd_Results, Grd_Results.CurrentCellAddress.X, Grd_Results.CurrentCellAddress.Y, 1)
                    Grd_Results.CurrentCell = Grd_Results.Rows(Row).Cells(Col)
                    Grd_Results.Focus()
                End If
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape neither copies the text into the cell nor saves it.
            Dispose_Holder(Tab_mainList)
            Grd_Results.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The caller's text arrives converted to Decimal and is written with invariant formatting, so
    ''' the separator is a dot in any culture. When RateChange_Alert is 1, each edit also sets a
    ''' notice on the users rows owned by CurrentUser_Id.
    ''' </summary>
    Private Sub Update_db_afterEdit(ByVal KeyField As Long, ByVal FieldName As String, ByVal FieldData As Decimal)
        ExecuteQuery("update items_unit set " & FieldName & "=" & FieldData.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where itemunit_id=" & KeyField)
        If RateChange_Alert = 1 Then ExecuteQuery("update users set message='Rates updated, please check new rates' where owner_id=" & CurrentUser_Id)
    End Sub

    Private Sub Dispose_Holder(ByVal sender As Object)
        ' With inline editing off there is no holder to remove. Any child whose name contains
        ' Holder is disposed, taking the editor with it.
        If Inline_Editing = 0 Then Exit Sub
        Dim c As Control
        For Each c In sender.Controls
            If InStr(c.Name, "Holder") > 0 Then c.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Results go out through the shared Col and Row fields, not a return value; both are first
    ''' clamped into the grid.
    ''' </summary>
    Public Sub GetNextVisibleCell(ByVal grd As DataGridView, ByVal ColumnNumber As Integer, ByVal RowNumber As Integer, ByVal stepp As Integer)
        Col = (ColumnNumber + stepp)
        Row = RowNumber

        If Row > (grd.RowCount - 1) Then Row = grd.RowCount - 1
        If Row < 0 Then
            Row = 0
        End If

        If Col >= grd.ColumnCount - 1 Then Col = grd.ColumnCount - 1
        If Col <= 0 Then Col = 0

        ' Stepping right from the last column restarts as a leftward search from ColumnCount,
        ' giving Col = ColumnCount - 1. The move therefore lands on the last visible column
        ' instead of leaving the grid.
        If stepp > 0 Then
            If ColumnNumber >= grd.ColumnCount - 1 Then
                GetNextVisibleCell(grd, grd.ColumnCount, Row, -1)
                Exit Sub
            End If
        ElseIf stepp < 0 Then
            ' Reaching column 0 while stepping left wraps to the last column of the previous row.
            ' For example, with 6 columns, stepping left from column 1 on row 3 gives Row 2, Col
            ' 5. On row 0 the search restarts rightward from (0, 0), trying column 1 first.
            If Col = 0 Then
                If RowNumber <= 0 Then
                    GetNextVisibleCell(grd, 0, 0, 1)
                    Exit Sub
                End If
                Row = RowNumber - 1
                Col = grd.ColumnCount - 1
            End If
        End If
        With grd
            ' A column counts only if it is Visible and has a non-zero width. Otherwise the search
            ' repeats from the rejected cell in the same direction.
            If .Columns(Col).Visible = True And .Columns(Col).Width <> 0 Then
                Exit Sub
            End If
            GetNextVisibleCell(grd, Col, Row, stepp)
        End With
    End Sub

End Class
