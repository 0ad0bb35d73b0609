' Handles form-level keys for the report form: F9 moves focus to the from-date control, F10 to the
' item selector, and Enter acts like Tab.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports iGreen.Controls.uControls
Imports System.Web.UI
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports HtmlAgilityPack
Imports System.Web


Partial Public Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    Private Sub rpt_LedgerAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F9 Then
            Dt_From.Focus()

        ElseIf e.KeyCode = Keys.F10 Then
            SlcMultiCombo_Item.Focus()


        End If

    End Sub

    Private Sub Frm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Chr(13) is Enter; an active control with an empty Name is left alone.
        If e.KeyChar = Chr(13) And Me.ActiveControl.Name <> "" Then
            ' The queued Tab moves focus along the form's tab order.
            SendKeys.Send("{Tab}")
        End If

    End Sub
End Class
