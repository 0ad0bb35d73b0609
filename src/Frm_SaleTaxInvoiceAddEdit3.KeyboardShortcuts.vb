' Handles keyboard and window events for the sale tax invoice form: F4 shows or hides a
' recent-transactions grid placed just below the item combo, Escape closes the form, and Enter
' moves focus to the next control. Closing the form disposes it and then calls MoveFocus.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Frm_SaleTaxInvoiceAddEdit3
    Inherits System.Windows.Forms.Form

#Region "Control Form "
    Private Sub Frm_HandleCreated(sender As Object, e As System.EventArgs) Handles Me.HandleCreated
        ' This code to make Form not Zoomed
        Me.Width = 0
        Me.Height = 0
    End Sub
#End Region

#Region "Form close"
    Private Sub Frm_saletaxAddEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
        ' On Escape, MoveFocus runs here during Close and once more after Close returns.
        MoveFocus()
    End Sub
#End Region

#Region "Keys Shortcut to open Recent Transactions Grid"
    Private Sub Frm_SaleTaxInvoiceAddEdit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyValue
            Case Keys.F4 'Open Toggle between expand and collapse Grid Of Recent Transactions 
                Grd_RecentTransactions.Visible = Not Grd_RecentTransactions.Visible
                If Grd_RecentTransactions.Visible Then
                    ' The grid is refilled only when it becomes visible; hiding it leaves its rows
                    ' as they were.
                    Me.Fill_Transactions()
                    Me.Grd_RecentTransactions.Left = Me.SlcMultiCombo_Item.Left
                    Me.Grd_RecentTransactions.Top = Me.SlcMultiCombo_Item.Top + Me.SlcMultiCombo_Item.Height
                End If
                ' The width is recomputed on every F4 press, even when hiding: the sum of the
                ' column widths plus 30, so columns of 100, 80 and 120 give 330.
                Dim Wid As Integer = 0
                For RowCount As Integer = 0 To Me.Grd_RecentTransactions.ColumnCount - 1 ' Cells Width
                    Wid = Wid + Me.Grd_RecentTransactions.Columns(RowCount).Width
                Next
                Me.Grd_RecentTransactions.Width = Wid + 30

                Grd_RecentTransactions.BringToFront()
        End Select
    End Sub
#End Region

#Region "Move To Next Control by Enter Key"
    Private Sub Frm_saletaxAddEdit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(e.KeyChar)
            Case 27 ' ESC.
                'Close Form
                e.Handled = True
                Me.Close()
                MoveFocus()

            Case 13 ' Enter
                ' Enter in Txt_Serial2 does nothing here, so focus stays in that box.
                If ActiveControl.Name = "Txt_Serial2" Then
                Else
                    SendKeys.Send("{Tab}") ' Move To next Control ,Don't Work with ascii 40-41 ( ')' '(' ) 
                End If

        End Select
    End Sub
#End Region

End Class
