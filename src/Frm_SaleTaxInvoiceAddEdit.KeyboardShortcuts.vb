' Handles form-level keys and lifecycle events for the sale tax invoice form. F4 toggles a
' recent-transactions grid, which drops below the item combo and is sized to its columns. Escape
' closes the form, and Enter moves focus on like Tab.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoiceAddEdit
    Inherits System.Windows.Forms.Form

    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' The size is zeroed as soon as the window handle exists.
        Me.Width = 0
        Me.Height = 0
    End Sub
    Private Sub Frm_saletaxAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
        Me.MoveFocus()
    End Sub
    Private Sub Frm_SaleTaxInvoiceAddEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Lin_ColWidth, I As Integer
        Select Case e.KeyValue
            Case Windows.Forms.Keys.F4
                Grd_RecentTransactions.Visible = Not Grd_RecentTransactions.Visible
                If Grd_RecentTransactions.Visible = True Then
                    Fill_Transactions()
                    ' This places the grid directly under the item combo so it reads as a
                    ' drop-down.
                    Grd_RecentTransactions.Left = SlcMultiCombo_Item.Left
                    Grd_RecentTransactions.Top = SlcMultiCombo_Item.Top + SlcMultiCombo_Item.Height
                End If
                ' The width is recomputed on every F4, even when hiding; for example, columns of
                ' 100 and 80 give a width of 210.
                Lin_ColWidth = 0
                For I = 0 To Grd_RecentTransactions.ColumnCount - 1
                    Lin_ColWidth = Lin_ColWidth + Grd_RecentTransactions.Columns(I).Width
                Next
                Grd_RecentTransactions.Width = Lin_ColWidth + 30
                Grd_RecentTransactions.BringToFront()
        End Select
    End Sub
    Private Sub Frm_saletaxAddEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(e.KeyChar)
            ' Code 27 is Escape.
            Case 27
                e.Handled = True
                Me.Close()
                Me.MoveFocus()
            ' Code 13 is Enter, which is resent as Tab so that focus moves to the next control.
            Case 13
                System.Windows.Forms.SendKeys.Send("{Tab}")
        End Select
    End Sub
End Class
