' Sizes the form when it starts and moves focus in response to keys. When the handle is created,
' the form fills the MDI parent's display area. After that, form-level key events move focus
' between fields. Enter becomes Tab under one setting, and F1 flips focus between the item entry
' controls and the grid, using ToggleBetweenBarcodeandGrid as shared state. F12, F3, F9 and F10
' jump to fixed fields, and F12 also raises the F12_Pressed flag.
Imports CrystalDecisions.CrystalReports.Engine
Imports MySql.Data.MySqlClient
Imports System.Math
Imports DORNEMEX.Common_Lib_Functions

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        ' Leaves a 7-pixel margin on each dimension, so a 1024-pixel-wide display area gives a
        ' 1017-pixel-wide form.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
        ' Hidden after the sizing: Mono does not lay out a hidden anchored control.
        Tab_Main.Visible = False

    End Sub

    Private Sub Frm_SaleTaxInvoice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is turned into Tab only when TabOrEnterKey is 2 and the focused control is none of
        ' the listed ones, so those controls still receive Enter unchanged. The And operator does
        ' not short-circuit, so every name test runs.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) And TabOrEnterKey = 2 _
            And Me.ActiveControl.Name <> "SlcMultiCombo_ToLocation" And Me.ActiveControl.Name <> "SlcMultiCombo_FromLocation" And Me.ActiveControl.Name <> "Tb_TxtItemsBarcode" _
            And Me.ActiveControl.Name <> "SlcMultiCombo_ItemAddbyBarcode" And Me.ActiveControl.Name <> "Tb_TxtItemsQtyC" And Me.ActiveControl.Name <> "Cmb_Units" And Me.ActiveControl.Name <> "Tb_TxtItemsRateC" _
            And Me.ActiveControl.Name <> "Cmb_UnitRate" And Me.ActiveControl.Name <> "Tb_TxtItemsDiscPercent" And Me.ActiveControl.Name <> "Tb_TxtItemsDiscValue" _
            And Me.ActiveControl.Name <> "Tb_TxtItemsDisc2Percent" And Me.ActiveControl.Name <> "Tb_TxtItemsDisc2Value" And Me.ActiveControl.Name <> "Tb_TxtItemsTaxPercent" _
            And Me.ActiveControl.Name <> "Tb_TxtItemsTaxValue" And Me.ActiveControl.Name <> "Tb_CmbTransType" Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub Frm_SaleTaxInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' In state 1, F1 sends focus to the entry side and switches to 2. In state 2, it sends
            ' focus to the grid row at the current cell and switches back, so repeated F1
            ' alternates. Any other value does nothing.
            Select Case ToggleBetweenBarcodeandGrid
                Case 1

                    ' The first visible control wins, in this order: from-location, to-location,
                    ' barcode box, otherwise the barcode combo.
                    If SlcMultiCombo_FromLocation.Visible = True Then
                        SlcMultiCombo_FromLocation.Focus()
                    ElseIf SlcMultiCombo_ToLocation.Visible = True Then
                        SlcMultiCombo_ToLocation.Focus()
                    ElseIf Tb_TxtItemsBarcode.Visible = True Then
                        Tb_TxtItemsBarcode.Focus()
                    Else
                        SlcMultiCombo_ItemAddbyBarcode.Focus()
                    End If
                    ToggleBetweenBarcodeandGrid = 2 'Change to Grid
                Case 2
                    SetFocusOnGrdSaletax(Grd_SaleTax.CurrentCellAddress.Y)
                    ToggleBetweenBarcodeandGrid = 1 'Change to Barcode
            End Select
            ' Related to F12

        ElseIf e.KeyCode = Keys.F12 Then

            F12_Pressed = True

            ' Payment fields are tried in a fixed priority order, and if none is shown, focus
            ' returns to the grid's current row.
            If CashCarryDiscount_Visible = 1 Then
                Cmb_CashCarryDiscount.Focus()
            ElseIf DiscTender_Visible = 1 Then
                Txt_SpecialDiscount.Focus()
            ElseIf Tlp_PaidByCash.Visible = True Then
                Txt_AmountAdjustedCash.Focus()

            ElseIf Tlp_AmountTendered.Visible = True Then
                Txt_AmountTendered.Focus()

            Else
                SetFocusOnGrdSaletax(Grd_SaleTax.CurrentCellAddress.Y)
            End If
        ElseIf e.KeyCode = Keys.F3 Then
            Tb_TxtItemsQtyC.Focus()
        ElseIf e.KeyCode = Keys.F9 Then
            SlcMultiCombo_Customer.Focus()
        ElseIf e.KeyCode = Keys.F10 Then
            Txt_CellNumber.Focus()
        End If

    End Sub
End Class
