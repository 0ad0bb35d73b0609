' Shows a borderless text box over the current cell of the grid passed as sender, so the user can
' type into that cell in place. Contentcontrol_TextBox puts a Panel over the cell and a TextBox
' filling that panel. It fills the box with the value of the same cell address in Grd_Results, and
' uses ToHorizontalAlignment to match the column's text alignment. It can filter keys to numeric
' input, and it always wires a key-down handler.
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    Private Sub Contentcontrol_TextBox(ByVal sender As Object, ByVal AllowNumericOnly As Boolean)
        Dim tbxHolder_TextBox As New System.Windows.Forms.Panel
        Dim tbx_TextBox As System.Windows.Forms.TextBox

        tbxHolder_TextBox.Parent = sender.Parent
        tbxHolder_TextBox.BorderStyle = BorderStyle.None

        ' The cell rectangle is relative to the grid, so adding the grid's Top and Left converts
        ' it into the coordinates of the grid's parent, which also holds the panel. For example, a
        ' cell at Top 40 in a grid at Top 100 puts the panel at 140.
        tbxHolder_TextBox.Top = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top + sender.Top
        tbxHolder_TextBox.Left = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left + sender.Left
        tbxHolder_TextBox.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size

        tbxHolder_TextBox.Visible = True
        tbxHolder_TextBox.Name = "Holder_TxtBox"
        tbxHolder_TextBox.BringToFront()

        tbx_TextBox = New System.Windows.Forms.TextBox
        tbx_TextBox.Parent = tbxHolder_TextBox
        tbx_TextBox.BorderStyle = BorderStyle.None
        tbx_TextBox.Top = 0
        tbx_TextBox.Left = 0
        tbx_TextBox.Size = tbxHolder_TextBox.Size
        tbx_TextBox.Visible = True
        tbx_TextBox.BringToFront()

        ' A Nothing cell value is assigned as empty text.
        tbx_TextBox.Text = Grd_Results.Rows.Item(sender.CurrentCellAddress.Y).Cells.Item(sender.CurrentCellAddress.X).Value
        tbx_TextBox.TextAlign = ToHorizontalAlignment(Grd_Results.Columns.Item(sender.CurrentCellAddress.X).DefaultCellStyle.Alignment)
        tbx_TextBox.Focus()

        ' The key-press filter is attached only for numeric-only cells.
        If AllowNumericOnly = True Then
            AddHandler tbx_TextBox.KeyPress, AddressOf Contentcontrol_TextBox_Keypress
        End If

        AddHandler tbx_TextBox.KeyDown, AddressOf Contentcontrol_TextBox_Keydown
    End Sub

    Private Sub Contentcontrol_TextBox_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim ValidCharacters As String = "0123456789."
        ' Asc 8 is backspace, which passes through. Digits and periods also pass, with periods
        ' allowed in any number and position. Every other character is swallowed by setting
        ' Handled.
        If Asc(e.KeyChar) = 8 Then
            'Allow BackSpace
        ElseIf ValidCharacters.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    Private Function ToHorizontalAlignment(ByVal Alignment As System.Windows.Forms.DataGridViewContentAlignment) As System.Windows.Forms.HorizontalAlignment
        ' Only the horizontal part of the grid alignment matters, so each Top, Middle and Bottom
        ' variant maps alike. Case Else covers the left variants and NotSet.
        Select Case Alignment
            Case System.Windows.Forms.DataGridViewContentAlignment.TopCenter, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, System.Windows.Forms.DataGridViewContentAlignment.BottomCenter
                Return System.Windows.Forms.HorizontalAlignment.Center
            Case System.Windows.Forms.DataGridViewContentAlignment.TopRight, System.Windows.Forms.DataGridViewContentAlignment.MiddleRight, System.Windows.Forms.DataGridViewContentAlignment.BottomRight
                Return System.Windows.Forms.HorizontalAlignment.Right
            Case Else
                Return System.Windows.Forms.HorizontalAlignment.Left
        End Select
    End Function

End Class
