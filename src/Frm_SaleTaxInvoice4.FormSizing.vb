Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' HandleCreated fires again whenever the handle is recreated, so the tabs are hidden and the
    ''' size is reapplied each time, not only on first creation.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As System.EventArgs) Handles Me.HandleCreated
        ' The size is read once here, so a later resize of mdiMain does not resize this form.
        Me.Left = 0
        Me.Top = 0
        ' The width and height are each 7 pixels smaller than mdiMain's display rectangle; for
        ' example, a 1280 x 720 area gives a 1273 x 713 form. Tab_Main is hidden after: Mono
        ' does not lay out a hidden anchored control and keeps it at its designer width.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
        ' Any code that needs Tab_Main must set Visible back to True after the handle exists.
        Me.Tab_Main.Visible = False
    End Sub
End Class
