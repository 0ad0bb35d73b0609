' Keeps the item-entry text boxes and the current row of Grd_SaleTax in step while a sale tax
' invoice is keyed in. Key filters turn a typed percentage into an amount when "%" is pressed.
' Lost-focus handlers copy the boxes into the row, call Calc_Amount, re-derive "Rate/Pc", update
' the row's Edit_Status and then call Update_net, in that order. Those handlers do nothing unless
' all twelve amount boxes hold numeric text. Further handlers cover barcode lookup, editing setup
' values into VOUCHERTYPE_TRANS, laying out Panel1 and dragging Flp_Master around with its button.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "Textbox LOST Focus"

    ''' <summary>
    ''' Down arrow leaves the quantity box and returns focus to the grid at the row currently
    ''' selected.
    ''' </summary>
    Private Sub Tb_TxtItemsQtyC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb_TxtItemsQtyC.KeyUp
        If (e.KeyCode = Keys.Down) Then
            SetFocusOnGrdSaletax(Grd_SaleTax.CurrentCellAddress.Y)
        End If
    End Sub
    ''' <summary>
    ''' Selecting all the text lets the next keystroke replace the old discount instead of adding to
    ''' it.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscValue_GotFocus(sender As Object, e As System.EventArgs) Handles Tb_TxtItemsDiscValue.GotFocus
        Tb_TxtItemsDiscValue.SelectAll()
    End Sub

    ''' <summary>
    ''' Only digits, "." and "%" get through. Backspace (code 8) returns early so it is never
    ''' blocked. On "%" the key itself is swallowed and the typed number becomes a percentage of
    ''' quantity times rate. For example, Qty 10, Rate 50, typed 5 then "%" gives 10*50*5/100 = 25,
    ''' passed through MyConvertToCurrency_X with Decimals.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsDiscValue.KeyPress
        Dim validsingle = "0123456789.%"
        If Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            If e.KeyChar = "%" Then
                e.Handled = True
                Tb_TxtItemsDiscValue.Text = MyConvertToCurrency_X(MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * MyConvertToDecimal(Tb_TxtItemsRateC.Text) * MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) / 100, Decimals)
            End If
            If validsingle.IndexOf(e.KeyChar) < 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub Tb_TxtItemsDisc2Value_GotFocus(sender As Object, e As System.EventArgs) Handles Tb_TxtItemsDisc2Value.GotFocus
        Tb_TxtItemsDisc2Value.SelectAll()
    End Sub

    ''' <summary>
    ''' Same filter and "%" conversion as the first discount box. The base is still the gross
    ''' quantity times rate, not the amount left after the first discount.
    ''' </summary>
    Private Sub Tb_TxtItemsDisc2Value_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsDisc2Value.KeyPress
        Dim validsingle = "0123456789.%"
        If Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            If e.KeyChar = "%" Then
                e.Handled = True
                Tb_TxtItemsDisc2Value.Text = MyConvertToCurrency_X(MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * MyConvertToDecimal(Tb_TxtItemsRateC.Text) * MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text) / 100, Decimals)
            End If
            If validsingle.IndexOf(e.KeyChar) < 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' On "%" the typed rate is applied to the gross amount less both discount values. For example,
    ''' Qty 10, Rate 50, Disc 25, Disc2 0, typed 18 then "%" gives (500-25)*18/100 = 85.5. The
    ''' discount boxes must therefore be filled in before the tax.
    ''' </summary>
    Private Sub Tb_TxtItemsTaxValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsTaxValue.KeyPress
        Dim validsingle = "0123456789.%"
        If Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            If e.KeyChar = "%" Then
                e.Handled = True
                Tb_TxtItemsTaxValue.Text = MyConvertToCurrency_X(((MyConvertToDecimal(Tb_TxtItemsQtyC.Text) * MyConvertToDecimal(Tb_TxtItemsRateC.Text)) - MyConvertToDecimal(Tb_TxtItemsDiscValue.Text) - MyConvertToDecimal(Tb_TxtItemsDisc2Value.Text)) * MyConvertToDecimal(Tb_TxtItemsTaxValue.Text) / 100, Decimals)
            End If
            If validsingle.IndexOf(e.KeyChar) < 0 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' One shared handler gives every rate, discount, tax, saving and MRP box the same Down-arrow
    ''' exit to the grid row.
    ''' </summary>
    Private Sub Tb_TxtItemsRateC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb_TxtItemsRateC.KeyUp, Tb_TxtItemsDiscValue.KeyUp, Tb_TxtItemsTaxValue.KeyUp, Tb_TxtItemsDiscPercent.KeyUp, Tb_TxtItemsTaxPercent.KeyUp, Tb_TxtItemsDisc2Value.KeyUp, Tb_TxtItemsDisc2Percent.KeyUp, Tb_TxtItemsSaving.KeyUp, Tb_TxtItemsMRP.KeyUp, Tb_TxtItemsTax2Value.KeyUp, Tb_TxtItemsTax2Percent.KeyUp
        If (e.KeyCode = Keys.Down) Then
            SetFocusOnGrdSaletax(Grd_SaleTax.CurrentCellAddress.Y)
        End If
    End Sub

    ''' <summary>
    ''' Needs a selected grid row. The dialog title comes from that row's "Item / Product Name"
    ''' cell, and the dialog is told which form and control opened it. It is disposed only after
    ''' ShowDialog returns.
    ''' </summary>
    Private Sub Tb_ItemHistory_Click(sender As Object, e As System.EventArgs) Handles Tb_ItemHistory1.Click
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim ob As New Frm_ShowItemDetails4
        ob.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value
        ob.Lbl_FormCaption.Text = ob.Text
        ob.SourceForm = Me
        ob.SourceControl = Tb_ItemHistory1
        ob.StartPosition = FormStartPosition.CenterScreen
        ob.ShowDialog()
        ob.Dispose()
    End Sub
    Private Sub Grd_Setup_DoubleClick(sender As Object, e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' Column 0 of the setup row is both the prompt and, in the update, the database column
        ' name; column 1 is the default answer. InputBox returns an empty string on Cancel, and VB
        ' treats Nothing as equal to "", so a cancelled or blank entry changes nothing. The update
        ' is limited to the selected company, fiscal year and the voucher type id held in Me.Tag.
        Dim str As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If str <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = str
            ExecuteQuery("update VOUCHERTYPE_TRANS set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "='" & str.Replace("'", "''") & "' where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        End If
    End Sub
    Private Sub Txt_Barcode_GotFocus(sender As Object, e As System.EventArgs) Handles Txt_Barcode.GotFocus, TextBox8.GotFocus
        Txt_Barcode.SelectAll()
    End Sub
    ''' <summary>
    ''' Enter (code 13) is swallowed so it causes no beep or default-button action. A non-empty code
    ''' is looked up through Item_Detail with the selected customer, company and fiscal year, and
    ''' the result fills the item finder. The code is then reselected so the next scan overwrites
    ''' it. An empty box just moves focus to the item finder.
    ''' </summary>
    Private Sub Txt_Barcode_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Barcode.KeyPress, TextBox8.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If Txt_Barcode.TextLength > 0 Then
                Dim Temp As iDetail
                Temp = Item_Detail(Me, Item_VoucherTypeId, Convert.ToInt64(MyConvertToDecimal(SlcMultiCombo_Customer.MyId)), Txt_Barcode.Text, 0, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, 0, 0)
                SlcMultiCombo_ItemFind.MyId = Temp.item_id
                SlcMultiCombo_ItemFind.MyText = Temp.item_name
                Txt_Barcode.SelectAll()
            Else
                SlcMultiCombo_ItemFind.Focus()
            End If
        End If
    End Sub
    Private Sub Tb_LBLItemsName_Click(sender As Object, e As System.EventArgs)

    End Sub


#End Region
#Region "Lost Focus"

    ''' <summary>
    ''' Copies the group tag into the current row. A row added in "Add" mode goes from Edited to
    ''' Inserted. An Original row in "Edit" mode becomes Edited, so saving can tell new rows from
    ''' changed ones.
    ''' </summary>
    Private Sub Txt_GroupTag_LostFocus(sender As Object, e As System.EventArgs) Handles Txt_GroupTag.LostFocus
        Dim CurrRow As Integer
        CurrRow = Grd_SaleTax.CurrentCellAddress.Y
        If CurrRow < 0 Then Exit Sub
        With Grd_SaleTax
            .Rows(CurrRow).Cells("Group").Value = Txt_GroupTag.Text
            Select Case AddorEdit
                Case "Add"
                    If .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
    End Sub
    Private Sub Tb_TxtItemsRateC_LostFocus(sender As Object, e As System.EventArgs) Handles Tb_TxtItemsRateC.LostFocus, Tb_TxtItemsSaving.LostFocus, Tb_TxtItemsMRP.LostFocus
        ' Every amount box must parse as numeric, not just the one that lost focus, or the whole
        ' handler exits without touching the grid.
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsMRP.Text) Or Not IsNumeric(Tb_TxtItemsSaving.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Or Not IsNumeric(Tb_TxtItemsTax2Percent.Text) Or Not IsNumeric(Tb_TxtItemsTax2Value.Text) Then Exit Sub
        ' RateChanged records whether the rate text now differs from RateGotFocusValue. Other code
        ' can read that shared flag after the box is left.
        RateLostFocusValue = Tb_TxtItemsRateC.Text
        If RateGotFocusValue = RateLostFocusValue Then
            RateChanged = False
        Else
            RateChanged = True
        End If

        Dim CurrRow As Integer
        CurrRow = Grd_SaleTax.CurrentCellAddress.Y
        If CurrRow < 0 Then Exit Sub
        With Grd_SaleTax
            .Rows(CurrRow).Cells(RetailPrice_Caption).Value = Tb_TxtItemsMRP.Text
            .Rows(CurrRow).Cells(DiscPrice_Caption).Value = Tb_TxtItemsRateC.Text
            ' Saving is MRP minus rate, for example MRP 120 and Rate 100 give 20. It is written
            ' back to both the box and the grid cell whose header holds a line break.
            Tb_TxtItemsSaving.Text = MyConvertToDecimal(Tb_TxtItemsMRP.Text) - MyConvertToDecimal(Tb_TxtItemsRateC.Text)
            .Rows(CurrRow).Cells("Saving" & vbCrLf & "(C)").Value = Tb_TxtItemsSaving.Text

            ' Calc_Amount must run before "Rate/Pc" is derived, because the per-piece rate divides
            ' the row's freshly computed "Amount". For example, Amount 500 over Total Pcs 20 gives
            ' 25. A zero piece count sets 0 and avoids the division.
            Calc_Amount()
            If .Rows(CurrRow).Cells("Total Pcs").Value > 0 Then
                .Rows(CurrRow).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(CurrRow).Cells("Amount").Value / .Rows(CurrRow).Cells("Total Pcs").Value, Decimals)
            Else
                .Rows(CurrRow).Cells("Rate/Pc").Value = 0
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(CurrRow).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With


        ' Update_net runs after the row cells and status are written, so it reads the updated
        ' values.
        Update_net()
    End Sub
    Private Sub Tb_TxtItemsQtyC_LostFocus(sender As Object, e As System.EventArgs) Handles Tb_TxtItemsQtyC.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsMRP.Text) Or Not IsNumeric(Tb_TxtItemsSaving.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Or Not IsNumeric(Tb_TxtItemsTax2Percent.Text) Or Not IsNumeric(Tb_TxtItemsTax2Value.Text) Then Exit Sub

        Dim i As Integer
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        With Grd_SaleTax
            i = Grd_SaleTax.CurrentCellAddress.Y
            ' The quantity is stored first so Calc_Amount sees the new value.
            .Rows(i).Cells(Qty_Caption).Value = Tb_TxtItemsQtyC.Text

            Calc_Amount()
            ' Total pieces are the entered quantity times UnitQtyEqualTo, for example 5 at 12 per
            ' unit gives 60. "Rate/Pc" below uses this new count.
            .Rows(i).Cells("Total Pcs").Value = MyConvertToCurrency(.Rows(i).Cells(Qty_Caption).Value * UnitQtyEqualTo)

            If .Rows(i).Cells("Total Pcs").Value > 0 Then
                .Rows(i).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(i).Cells("Amount").Value / .Rows(i).Cells("Total Pcs").Value, Decimals)
            Else
                .Rows(i).Cells("Rate/Pc").Value = 0
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With


        Update_net()
        ' With scan codes visible, focus goes next to the rate box if the rate column is shown,
        ' otherwise straight to Txt_IgpId for the next scan.
        If IGP_ScanCode_Visible = 1 Then
            If RateColumnVisible = 1 Then
                Tb_TxtItemsRateC.Focus()
            Else
                Txt_IgpId.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by both discount boxes, so both discount cells are rewritten whichever box was left.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscValue_LostFocus(sender As Object, e As System.EventArgs) Handles Tb_TxtItemsDiscValue.LostFocus, Tb_TxtItemsDisc2Value.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsMRP.Text) Or Not IsNumeric(Tb_TxtItemsSaving.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Or Not IsNumeric(Tb_TxtItemsTax2Percent.Text) Or Not IsNumeric(Tb_TxtItemsTax2Value.Text) Then Exit Sub
        Dim i As Integer
        i = Grd_SaleTax.CurrentCellAddress.Y
        If i < 0 Then Exit Sub
        With Grd_SaleTax
            .Rows(i).Cells("Disc. Value").Value = Tb_TxtItemsDiscValue.Text
            .Rows(i).Cells("Disc2. Value").Value = Tb_TxtItemsDisc2Value.Text
            Calc_Amount()
            If .Rows(i).Cells("Total Pcs").Value > 0 Then
                .Rows(i).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(i).Cells("Amount").Value / .Rows(i).Cells("Total Pcs").Value, Decimals)
            Else
                .Rows(i).Cells("Rate/Pc").Value = 0
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        Update_net()
    End Sub
    Private Sub Tb_TxtItemsTaxValue_LostFocus(sender As Object, e As System.EventArgs) Handles Tb_TxtItemsTaxValue.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsMRP.Text) Or Not IsNumeric(Tb_TxtItemsSaving.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Or Not IsNumeric(Tb_TxtItemsTax2Percent.Text) Or Not IsNumeric(Tb_TxtItemsTax2Value.Text) Then Exit Sub
        Dim i As Integer
        i = Grd_SaleTax.CurrentCellAddress.Y
        If i < 0 Then Exit Sub
        With Grd_SaleTax
            ' The tax cell name is built from Tax_Caption plus " Value", so it follows whatever
            ' caption is configured.
            .Rows(i).Cells(Tax_Caption & " Value").Value = Tb_TxtItemsTaxValue.Text
            Calc_Amount()
            If .Rows(i).Cells("Total Pcs").Value > 0 Then
                .Rows(i).Cells("Rate/Pc").Value = MyConvertToCurrency_X(.Rows(i).Cells("Amount").Value / .Rows(i).Cells("Total Pcs").Value, Decimals)
            Else
                .Rows(i).Cells("Rate/Pc").Value = 0
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        Update_net()
    End Sub

#End Region
    ''' <summary>
    ''' The grid and the item-entry panel stretch to the panel width less 20. The grid fills the
    ''' height below its own top, and the filter strip stays pinned at the top-left.
    ''' </summary>
    Private Sub Panel1_Resize(sender As Object, e As System.EventArgs) Handles Panel1.Resize
        Grd_SaleTax.Left = 0
        Grd_SaleTax.Width = Panel1.Width - 20
        Grd_SaleTax.Height = Panel1.Height - Grd_SaleTax.Top
        Tlp_ItemEntry.Left = 0
        Tlp_ItemEntry.Width = Panel1.Width - 20
        Tlp_Filter.Left = 0
        Tlp_Filter.Top = 0
    End Sub

    ''' <summary>
    ''' Records where inside the button the press happened. MouseMove uses this offset so the button
    ''' moves with the cursor instead of jumping.
    ''' </summary>
    Private Sub Cmd_MoveFlpMaster_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub
    Private Sub Cmd_MoveFlpMaster_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveFlpMaster.MouseMove
        If dragging Then
            ' e.X minus beginX is how far the cursor moved since the press, so the button shifts
            ' by that much. Flp_Master then sits at the button's bottom-right corner, ULabelX1
            ' overlays the panel, and the resize button goes to the panel's bottom-right corner
            ' and is brought to the front so it stays clickable.
            Cmd_MoveFlpMaster.Location = New Point(Cmd_MoveFlpMaster.Location.X + e.X - beginX, Cmd_MoveFlpMaster.Location.Y + e.Y - beginY)
            Flp_Master.Location = New Point(Cmd_MoveFlpMaster.Location.X + Cmd_MoveFlpMaster.Width, Cmd_MoveFlpMaster.Location.Y + Cmd_MoveFlpMaster.Height)
            ULabelX1.Location = Flp_Master.Location
            Cmd_ResizeFlpMaster.Left = Flp_Master.Left + Flp_Master.Width - 0
            Cmd_ResizeFlpMaster.Top = Flp_Master.Top + Flp_Master.Height - 0
            Cmd_ResizeFlpMaster.BringToFront()
            Me.Refresh()
        End If
    End Sub

End Class
