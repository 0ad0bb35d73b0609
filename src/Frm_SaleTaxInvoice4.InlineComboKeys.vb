' Commits a choice from a combo box laid over a Grd_SaleTax cell, then moves on through the grid.
' On Enter, Left or Right, the combo's text goes into the current cell and its selected value into
' the cell to its left. Calc_Amount then runs and Dispose_Holder is called on Panel1 before the
' current cell moves. Escape calls Dispose_Holder without writing anything. Left and Right read
' Row and Col right after GetNextVisibleCell, so those must hold the target cell once it returns.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub Contentcontrol_ComboBox_Keydown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X).Value = sender.text
            Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X - 1).Value = sender.selectedvalue
            Call Calc_Amount()
            Call Dispose_Holder(Panel1)
            ' Moves down one row in the same column unless on the last row; with 5 rows, row 3
            ' goes to row 4, while row 4 stays put and only the grid takes focus.
            If Grd_SaleTax.CurrentCellAddress.Y >= 0 And Grd_SaleTax.CurrentCellAddress.Y < Grd_SaleTax.RowCount - 1 Then
                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y + 1).Cells(Grd_SaleTax.CurrentCellAddress.X)
            Else
                Grd_SaleTax.Focus()
            End If
        ElseIf e.KeyCode = Keys.Left Then
            ' At column 0 the key is left unhandled and nothing is written.
            If Grd_SaleTax.CurrentCellAddress.X > 0 Then
                e.Handled = True
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X).Value = sender.text
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X - 1).Value = sender.selectedvalue
                Call Calc_Amount()
                Call Dispose_Holder(Panel1)
                Call GetNextVisibleCell(Grd_SaleTax, Grd_SaleTax.CurrentCellAddress.X, Grd_SaleTax.CurrentCellAddress.Y, -1)
                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Row).Cells(Col)
                Grd_SaleTax.Focus()
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Grd_SaleTax.CurrentCellAddress.X < Grd_SaleTax.ColumnCount - 1 Then
                e.Handled = True
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X).Value = sender.text
                Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Grd_SaleTax.CurrentCellAddress.X - 1).Value = sender.selectedvalue
                Call Calc_Amount()
                Call Dispose_Holder(Panel1)
                Call GetNextVisibleCell(Grd_SaleTax, Grd_SaleTax.CurrentCellAddress.X, Grd_SaleTax.CurrentCellAddress.Y, 1)
                Grd_SaleTax.CurrentCell = Grd_SaleTax.Rows(Row).Cells(Col)
                Grd_SaleTax.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Both cells keep their earlier values.
            Call Dispose_Holder(Panel1)
            Grd_SaleTax.Focus()
        End If

    End Sub

End Class
