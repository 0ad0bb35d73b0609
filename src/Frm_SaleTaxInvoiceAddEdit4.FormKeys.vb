' Handles keyboard shortcuts and lifecycle events for the invoice form: F4 toggles a
' recent-transactions grid, Escape closes the form, and Enter moves focus like Tab. Closing
' disposes the form, then calls MoveFocus.
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
  Inherits System.Windows.Forms.Form

  Private Sub Frm_HandleCreated(sender As Object, e As System.EventArgs) Handles Me.HandleCreated
    ' Collapses the form to zero size as soon as its window handle exists.
    Me.Width = 0
    Me.Height = 0
  End Sub

  Private Sub Frm_saletaxAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Me.Dispose()
    MoveFocus()
  End Sub

  Private Sub Frm_SaleTaxInvoiceAddEdit_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyValue
      Case Windows.Forms.Keys.F4
        ' Each F4 press flips visibility, and the grid is refilled and placed below
        ' SlcMultiCombo_Item only when it becomes visible.
        Me.Grd_RecentTransactions.Visible = Not Grd_RecentTransactions.Visible
        If Me.Grd_RecentTransactions.Visible Then
          Fill_Transactions()
          Me.Grd_RecentTransactions.Left = Me.SlcMultiCombo_Item.Left
          Me.Grd_RecentTransactions.Top = Me.SlcMultiCombo_Item.Top + Me.SlcMultiCombo_Item.Height
        End If
        Dim columnswith As Integer = 0
        Dim i As Integer = 0
        For i = 0 To Me.Grd_RecentTransactions.ColumnCount - 1
          columnswith += Me.Grd_RecentTransactions.Columns(i).Width
        Next
        ' Runs on every F4 press: the summed column widths plus 30, so columns of 100 and 150 give
        ' 280.
        Me.Grd_RecentTransactions.Width = columnswith + 30
        Me.Grd_RecentTransactions.BringToFront()
    End Select
  End Sub

  Private Sub Frm_saletaxAddEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    Select Case Asc(e.KeyChar)
      ' Asc yields the character code, so Escape (27) and Enter (13) match these Keys values.
      Case Windows.Forms.Keys.Escape
        e.Handled = True
        Me.Close()
        MoveFocus()
      Case Windows.Forms.Keys.Enter
        If Not Me.ActiveControl.Name = "Txt_Serial2" Then
          System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Select
  End Sub

End Class
