' Provides in-place editing for two grids on the customer form by laying a child control over the
' current cell. For the discounts grid, entering a cell first checks the user's Edit right for the
' voucher type held in the form's Tag. If the right exists and the cell is in the "%" column, any
' earlier overlay is removed and a borderless TextBox inside a Panel is placed over the cell. For
' the job parameters grid, a combo-box overlay's key handler writes the chosen text to the cell
' and to customer_jobs_d, removes the overlay, then moves the current cell. GetNextVisibleCell
' hands back its result through the Col and Row fields rather than a return value.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every discount editor reuses this one Font instead of creating a new one on each
    ''' cell entry.
    ''' </summary>
    Private Shared ReadOnly DiscountEditorFont As New Font("Segoe UI", 14, FontStyle.Regular)

    ''' <summary>
    ''' Key handler for the combo-box overlay on Grd_JobParameters, which is read late-bound through
    ''' sender.text. Up, Down and Enter save the text to the cell and the database; Escape removes
    ''' the overlay and changes neither.
    ''' </summary>
    Private Sub Contentcontrol_ComboBox_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            e.Handled = True

            'Return to original Drop Down Content
            Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells(Grd_JobParameters.CurrentCellAddress.X).Value = sender.text
            'Update DB
            ExecuteQuery("update customer_jobs_d set detail='" & MySqlHelper.EscapeString(sender.text) & "' where CustomerJobD_Id=" & Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells("JobD_Id").Value)
            'dispose holder
            Dispose_Holder(Tab_Jobs)

            ' After saving, the cursor moves one row up; on row 0 the grid only regains focus.
            If Grd_JobParameters.CurrentCellAddress.Y > 0 Then
                Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y - 1).Cells(Grd_JobParameters.CurrentCellAddress.X)
            ElseIf Grd_JobParameters.CurrentCellAddress.Y = Grd_JobParameters.RowCount - 1 And Grd_JobParameters.CurrentCellAddress.Y >= 2 Then
                Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y - 2).Cells(Grd_JobParameters.CurrentCellAddress.X)
            Else
                Grd_JobParameters.Focus()
            End If
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            'Return to original Drop Down Content
            Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells(Grd_JobParameters.CurrentCellAddress.X).Value = sender.text
            'Update DB
            ExecuteQuery("update customer_jobs_d set detail='" & MySqlHelper.EscapeString(sender.text) & "' where CustomerJobD_Id=" & Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y).Cells("JobD_Id").Value)
            'dispose holder
            Dispose_Holder(Tab_Jobs)

            ' From a middle row the cell moves down one row, and from row 0 it moves to row 1. On
            ' the last row the grid only regains focus; with 4 rows, for example, row 3 stays
            ' current.
            If Grd_JobParameters.CurrentCellAddress.Y > 0 And Grd_JobParameters.CurrentCellAddress.Y < Grd_JobParameters.RowCount - 1 Then
                Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(Grd_JobParameters.CurrentCellAddress.Y + 1).Cells(Grd_JobParameters.CurrentCellAddress.X)
            ElseIf Grd_JobParameters.CurrentCellAddress.Y = 0 Then
                Grd_JobParameters.CurrentCell = Grd_JobParameters.Rows(1).Cells(Grd_JobParameters.CurrentCellAddress.X)
            Else
                Grd_JobParameters.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            'dispose holder
            Dispose_Holder(Tab_Jobs)
            Grd_JobParameters.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Steps stepp columns from ColumnNumber, wrapping to the next or previous row at the grid's
    ''' edges, and skips hidden or zero-width columns by calling itself again. The cell it finds is
    ''' left in Col and Row.
    ''' </summary>
    Public Sub GetNextVisibleCell(grd As DataGridView, ColumnNumber As Integer, RowNumber As Integer, stepp As Integer)

        Col = ColumnNumber + stepp
        Row = RowNumber

        ' Clamping keeps Columns(Col) below in range, whatever column and row are passed in.
        If Row > grd.RowCount - 1 Then Row = grd.RowCount - 1

        If Row < 0 Then Row = 0

        If Col > grd.ColumnCount - 1 Then Col = grd.ColumnCount - 1

        If Col < 0 Then Col = 0

        If stepp > 0 Then
            If Col = grd.ColumnCount - 1 Then
                Row = RowNumber + 1
            End If
        ElseIf stepp < 0 Then
            ' Stepping back onto column 0 moves to the last column of the previous row.
            If Col = 0 Then
                Row = RowNumber - 1
                Col = grd.ColumnCount - 1
            End If
        End If

        With grd
            'determine visibility of the column
            If .Columns(Col).Visible = True And .Columns(Col).Width <> 0 Then

                Exit Sub
            Else
                If stepp > 0 And Col = .ColumnCount - 1 Then
                    ' Passing -stepp as the column makes the next call compute Col = 0 on the row
                    ' already advanced. With 5 columns, stepp 1, a start at column 3 and column 4
                    ' hidden, the first pass gives Col 4 and Row R+1, and the next call gives Col
                    ' 0 on row R+1.
                    GetNextVisibleCell(grd, -stepp, Row, stepp)
                Else
                    GetNextVisibleCell(grd, Col, Row, stepp)
                End If
            End If
        End With
    End Sub

    Private Sub Grd_Discounts_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Discounts.CellEnter
        ' Finds the user's Edit right for this voucher type. The user is matched by the name in
        ' Connect_to_Application.Txt_Id, and the voucher type is taken from Me.Tag. conn must
        ' already be open.
        Dim Cmd_Add As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", conn)
        Cmd_Add.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Add.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim Dt_Add As Integer = Cmd_Add.ExecuteScalar
        ' When no row matches, ExecuteScalar returns Nothing, which converts to 0. So a missing
        ' right and a right_id of 0 both leave the cell without an editor.
        If Dt_Add = 0 Then
            Exit Sub
        End If
        GrdDiscCellEditing(Grd_Discounts)
    End Sub

    Private Sub GrdDiscCellEditing(sender As Object)
        ' A row index of -1 means the grid has no current cell.
        If Grd_Discounts.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If

        ' Matching is on header text, so only a column whose header is exactly "%" gets an editor.
        Select Case Grd_Discounts.Columns(Grd_Discounts.CurrentCellAddress.X).HeaderText
            Case "%"
                Dispose_Holder(Panel_Discounts)
                Contentcontrol_TextBox_Grd_Discounts(sender, False)
        End Select
    End Sub

    Private Sub Contentcontrol_TextBox_Grd_Discounts(sender As Object, AllowNumericOnly As Boolean)
        Dim Holder As New Panel
        Dim Holder1 As New System.Windows.Forms.TextBox
        Dim txtFont As System.Drawing.Font
        'Define Holder for the TextBox
        Holder.Parent = sender.Parent
        Holder.BorderStyle = BorderStyle.None
        ' The grid's offset inside its parent is added to the cell's rectangle inside the grid.
        ' True asks for only the displayed part, so a partly scrolled-out cell gets a smaller
        ' overlay.
        Holder.Top = sender.Top + sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Top
        Holder.Left = sender.Left + sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Left
        Holder.Size = sender.GetCellDisplayRectangle(sender.CurrentCellAddress.X, sender.CurrentCellAddress.Y, True).Size

        Holder.Visible = True
        Holder.Name = "Holder_TxtBox"
        ' The panel is brought to the front within the grid's parent so that the grid does not
        ' draw over it.
        Holder.BringToFront()
        'Create and format the TextBox and put it in Holder
        Holder1.Parent = Holder
        Holder1.BorderStyle = BorderStyle.None
        Holder1.Top = 0
        Holder1.Left = 0
        Holder1.Size = Holder.Size
        Holder1.Visible = True
        Holder1.BringToFront()
        Holder1.Text = Grd_Discounts.Rows(sender.CurrentCellAddress.Y).Cells(sender.CurrentCellAddress.X).Value
        ' The editor copies the column's default alignment, so its text lines up like the cell's
        ' own text.
        Holder1.TextAlign = Grd_Discounts.Columns(sender.CurrentCellAddress.X).DefaultCellStyle.Alignment
        txtFont = DiscountEditorFont
        Holder1.Font = txtFont
        Holder1.Focus()

        'format textBox
        If AllowNumericOnly Then
            ' The numeric-only KeyPress filter is attached only on request; the "%" column passes
            ' False.
            AddHandler Holder1.KeyPress, AddressOf Contentcontrol_TextBox_Grd_Discounts_Keypress
        End If
        AddHandler Holder1.KeyDown, AddressOf Contentcontrol_TextBox_Grd_Discounts_Keydown
    End Sub
End Class
