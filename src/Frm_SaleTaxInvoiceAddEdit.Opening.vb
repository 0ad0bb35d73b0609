' Prepares the dialog used to add or edit one line of a sale tax invoice, entirely from the
' settings and grid of the owning SourceForm. On load it first gives each layout row a uniform
' height, then shows, hides, relabels or locks each field from SourceForm's 0/1 flags and
' captions, and collapses the layout rows of hidden fields to zero height. The caption of this
' form picks the mode: an "Add New" caption blanks every input, while an "Edit" caption copies the
' current row of SourceForm.Grd_SaleTax into the inputs. Setup_Screen then runs, and focus goes to
' the first visible entry field.
Partial Public Class Frm_SaleTaxInvoiceAddEdit
    Inherits System.Windows.Forms.Form

    Private Sub Frm_saletaxAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stops at RowCount - 2, so the last row of TLP_Item keeps its designer height; with 20
        ' rows, rows 0 to 18 become 27 and row 19 is untouched. The other three panels loop to
        ' RowCount - 1 and reset every row.
        For i As Integer = 0 To TLP_Item.RowCount - 2
            TLP_Item.RowStyles(i).Height = 27
        Next
        For i As Integer = 0 To Tlp_PackingWeight.RowCount - 1
            Tlp_PackingWeight.RowStyles(i).Height = 27
        Next
        For i As Integer = 0 To TLP_QtyRate.RowCount - 1
            TLP_QtyRate.RowStyles(i).Height = 27
        Next
        For i As Integer = 0 To Tlp_Totals.RowCount - 1
            Tlp_Totals.RowStyles(i).Height = 27
        Next
        ' Saving, and the unit combos beside the maximum rate and saving, are locked or disabled
        ' whatever the settings are.
        LockTextbox(Txt_Saving)
        Cmb_UnitRateMax.Enabled = False
        Cmb_UnitSaving.Enabled = False

        With SourceForm
            ' A PicsD_Visible of 0 hides the line picture panel and its move and resize buttons;
            ' any other value shows all three.
            If .PicsD_Visible = 0 Then
                Panel_PicsD.Visible = False
                Cmd_MovePanelPicsD.Visible = False
                Cmd_ResizePanelPicsD.Visible = False
            Else
                Panel_PicsD.Visible = True
                Cmd_MovePanelPicsD.Visible = True
                Cmd_ResizePanelPicsD.Visible = True
            End If

            ' FOC_Active and LineItemTransType_Visible only toggle visibility; SelectedIndex 0 is
            ' still set on the hidden combo, so each combo needs at least one entry or the
            ' assignment throws.
            Lbl_QtyType.Visible = IIf(SourceForm.FOC_Active = 1, True, False)
            Cmb_QtyType.Visible = IIf(SourceForm.FOC_Active = 1, True, False)
            Cmb_QtyType.SelectedIndex = 0
            Lbl_TransType.Visible = IIf(SourceForm.LineItemTransType_Visible = 1, True, False)
            Cmb_TransType.Visible = IIf(SourceForm.LineItemTransType_Visible = 1, True, False)
            Cmb_TransType.SelectedIndex = 0

            Lbl_FromLocation.Text = .FromLocationD_Caption
            Lbl_ToLocation.Text = .ToLocationD_Caption
            Lbl_Rate.Text = .DiscPrice_Caption
            Lbl_RateMax.Text = .RetailPrice_Caption
            Lbl_Barcode.Text = .Barcode_Caption

            ' Both the strict job link and job visibility must be 1 before the item picker is
            ' disabled and the barcode box locked, so the item can't be chosen directly.
            If (.JobTransLink_Strict = 1 And .Job_Visible = 1) Then
                SlcMultiCombo_Item.Enabled = False
                LockTextbox(Txt_Barcode)
            End If
            ' A DefaultSaveButton value of 2 takes Save out of the tab order; other values leave
            ' its tab stop as designed.
            If (.DefaultSaveButton = 2) Then Cmd_Save.TabStop = False
            Lbl_Job.Visible = IIf(.Job_Visible = 1, True, False)
            SlcMultiCombo_Job.Visible = Lbl_Job.Visible
            Lbl_Order.Visible = IIf(.Order_Visible = 1, True, False)
            SlcMultiCombo_Order.Visible = Lbl_Order.Visible
            Lbl_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False)
            SlcMultiCombo_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False)
            Lbl_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False)
            SlcMultiCombo_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False)
            Lbl_Head.Visible = IIf(.ItemHead_Visible = 1, True, False)
            SlcMultiCombo_ItemHead.Visible = Lbl_Head.Visible
            Lbl_Barcode.Visible = IIf(.BarcodeActive = 1, True, False)
            Txt_Barcode.Visible = Lbl_Barcode.Visible
            Lbl_item.Visible = True
            SlcMultiCombo_Item.Visible = Lbl_item.Visible
            ' A QtyPositve of 0 disables the expiry picker and attributes 2 to 5; the serial
            ' picker is not touched here.
            Dt_Expiry.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib2.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib3.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib4.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib5.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            ' Each serial or attribute label needs three things at once: a non-empty caption,
            ' Serialized_Inventory = 1 and its own visible flag = 1. An empty caption hides the
            ' row even when both flags are 1, and the paired input copies the label's visibility.
            Lbl_Serial.Visible = IIf(Len(.SerialNumber_Caption) > 0 And .Serialized_Inventory = 1 And .Serial_visible = 1, True, False)
            Lbl_Serial.Text = SourceForm.SerialNumber_Caption
            SlcMultiCombo_Serial.Visible = Lbl_Serial.Visible
            Lbl_Attrib1.Visible = IIf(Len(.Attrib1_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib1_Visible = 1, True, False)
            Lbl_Attrib1.Text = SourceForm.Attrib1_Caption
            ' Attribute 1 is entered through the date picker Dt_Expiry, so the picker follows the
            ' Attrib1 label.
            Dt_Expiry.Visible = Lbl_Attrib1.Visible
            Lbl_Attrib2.Visible = IIf(Len(.Attrib2_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib2_Visible = 1, True, False)
            Lbl_Attrib2.Text = SourceForm.Attrib2_Caption
            Cmb_Attrib2.Visible = Lbl_Attrib2.Visible
            Lbl_Attrib3.Visible = IIf(Len(.Attrib3_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib3_Visible = 1, True, False)
            Lbl_Attrib3.Text = SourceForm.Attrib3_Caption
            Cmb_Attrib3.Visible = Lbl_Attrib3.Visible
            Lbl_Attrib4.Visible = IIf(Len(.Attrib4_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib4_Visible = 1, True, False)
            Lbl_Attrib4.Text = SourceForm.Attrib4_Caption
            Cmb_Attrib4.Visible = Lbl_Attrib4.Visible
            Lbl_Attrib5.Visible = IIf(Len(.Attrib5_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib5_Visible = 1, True, False)
            Lbl_Attrib5.Text = SourceForm.Attrib5_Caption
            Cmb_Attrib5.Visible = Lbl_Attrib5.Visible
            Lbl_LineRemarks.Visible = IIf(.LineRemarks_Visible = 1, True, False)
            Txt_LineRemarks.Visible = Lbl_LineRemarks.Visible
            Lbl_Weight.Visible = IIf(.WeightVisible = 1, True, False)
            Txt_Weight.Visible = Lbl_Weight.Visible
            Lbl_qty2.Visible = IIf(.Qty2_Visible = 1, True, False)
            Txt_Qty2.Visible = Lbl_qty2.Visible
            Lbl_qty2.Text = .Qty2_Caption
            Lbl_Qty.Visible = True
            Txt_Qty.Visible = Lbl_Qty.Visible
            Cmb_Units.Visible = IIf(.Unit_Visible = 1, True, False)
            Lbl_Rate.Visible = IIf(.RateColumnVisible = 1, True, False)
            Txt_Rate.Visible = Lbl_Rate.Visible
            ' Unit combos beside a rate appear only when the rate column and units are both on.
            ' Maximum rate, saving, minimum rate and cost also need their own flag, e.g.
            ' RateColumnVisible = 1, Unit_Visible = 1, SavingColumn_Visible = 0 shows Cmb_UnitRate
            ' but hides Cmb_UnitRateMax.
            Cmb_UnitRate.Visible = IIf(.RateColumnVisible = 1 And .Unit_Visible = 1, True, False)
            Lbl_RateMax.Visible = IIf(.RateColumnVisible = 1 And .SavingColumn_Visible = 1, True, False)
            Txt_RateMax.Visible = Lbl_RateMax.Visible
            Cmb_UnitRateMax.Visible = IIf(.RateColumnVisible = 1 And .Unit_Visible = 1 And .SavingColumn_Visible = 1, True, False)
            Lbl_Saving.Visible = IIf(.RateColumnVisible = 1 And .SavingColumn_Visible = 1, True, False)
            Txt_Saving.Visible = Lbl_Saving.Visible
            Cmb_UnitSaving.Visible = IIf(.RateColumnVisible = 1 And .Unit_Visible = 1 And .SavingColumn_Visible = 1, True, False)
            Lbl_MinRate.Visible = IIf(.RateColumnVisible = 1 And .MinRate_Visible = 1, True, False)
            Txt_MinRateC.Visible = Lbl_MinRate.Visible
            Cmb_UnitMinRateC.Visible = IIf(.RateColumnVisible = 1 And .MinRate_Visible = 1 And .Unit_Visible = 1, True, False)
            Lbl_BalQty.Visible = IIf(.ItemBalance_Visible = 1, True, False)
            Txt_BalQtyC.Visible = Lbl_BalQty.Visible
            Cmb_UnitBalQtyC.Visible = IIf(.ItemBalance_Visible = 1 And .Unit_Visible = 1, True, False)
            Lbl_CostRate.Visible = IIf(.RateColumnVisible = 1 And .ItemCost_Visible = 1, True, False)
            Txt_CostRateC.Visible = Lbl_CostRate.Visible
            Cmb_UnitCostRateC.Visible = IIf(.RateColumnVisible = 1 And .ItemCost_Visible = 1 And .Unit_Visible = 1, True, False)
            Lbl_TradeOffer.Visible = IIf(.TO_Active = 1 And .RateColumnVisible = 1, True, False)
            Txt_TradeOffer.Visible = Lbl_TradeOffer.Visible
            lbl_LineTotalBeforeDiscount.Visible = IIf(.RateColumnVisible = 1, True, False)
            Txt_LineTotalBeforeDiscount.Visible = lbl_LineTotalBeforeDiscount.Visible
            ' The discount percent, discount on rate, discount value and before-tax total all
            ' share one flag pair, so turning discount off also hides the before-tax total.
            Lbl_DiscPercent.Visible = IIf(.Discount_Visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_DiscPercent.Visible = Lbl_DiscPercent.Visible
            Txt_DiscOnRate.Visible = Lbl_DiscPercent.Visible
            Lbl_DiscValue.Visible = Lbl_DiscPercent.Visible
            Txt_DiscValue.Visible = Lbl_DiscPercent.Visible
            Lbl_LineTotalBeforeTax.Visible = Lbl_DiscPercent.Visible
            Txt_LineTotalBeforeTax.Visible = Lbl_DiscPercent.Visible
            Lbl_TaxPercent.Visible = IIf(.TaxColumnVisible = 1 And .RateColumnVisible = 1, True, False)
            Txt_TaxPercent.Visible = Lbl_TaxPercent.Visible
            Lbl_TaxValue.Visible = Lbl_TaxPercent.Visible
            Txt_TaxValue.Visible = Lbl_TaxPercent.Visible
            Lbl_Tax2Percent.Visible = IIf(.Tax2_visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_Tax2Percent.Visible = Lbl_Tax2Percent.Visible
            Lbl_Tax2Value.Visible = Lbl_Tax2Percent.Visible
            Txt_Tax2Value.Visible = Lbl_Tax2Percent.Visible
            ' The before-withholding total shows when either tax pair is shown; the final line
            ' total follows only the Wht1 flag.
            Lbl_LineTotalBeforeWht.Visible = IIf(Lbl_TaxPercent.Visible Or Lbl_Tax2Percent.Visible, True, False)
            Txt_LineTotalBeforeWht.Visible = Lbl_LineTotalBeforeWht.Visible
            Lbl_Wht1Percent.Visible = IIf(.WHT1_visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_Wht1Percent.Visible = Lbl_Wht1Percent.Visible
            Lbl_Wht1Value.Visible = Lbl_Wht1Percent.Visible
            Txt_Wht1Value.Visible = Lbl_Wht1Percent.Visible
            Lbl_LineTotal.Visible = IIf(Lbl_Wht1Percent.Visible, True, False)
            Txt_LineTotal.Visible = Lbl_LineTotal.Visible

            ' Hidden controls would still leave gaps of 27 pixels, so each flagged-off field's row
            ' is set to height 0. The Row >= 0 guard skips a control for which the panel reports
            ' no row. This must come after the height loops above, which would otherwise restore
            ' 27.
            Dim pos As TableLayoutPanelCellPosition
            pos = TLP_Item.GetPositionFromControl(Lbl_TransType)
            If pos.Row >= 0 And .LineItemTransType_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_TransType).Row).Height = 0

            pos = TLP_Item.GetPositionFromControl(SlcMultiCombo_FromLocation)
            If pos.Row >= 0 And .FromLocationD_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(SlcMultiCombo_FromLocation).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(SlcMultiCombo_ToLocation)
            If pos.Row >= 0 And .ToLocationD_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(SlcMultiCombo_ToLocation).Row).Height = 0

            pos = TLP_Item.GetPositionFromControl(SlcMultiCombo_Job)
            If pos.Row >= 0 And .Job_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(SlcMultiCombo_Job).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(SlcMultiCombo_Order)
            If pos.Row >= 0 And .Order_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(SlcMultiCombo_Order).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(Lbl_Head)
            If pos.Row >= 0 And .ItemHead_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_Head).Row).Height = 0

            pos = TLP_Item.GetPositionFromControl(Lbl_ItemLocalId)
            If pos.Row >= 0 And .ItemDisplayId_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_ItemLocalId).Row).Height = 0

            pos = TLP_Item.GetPositionFromControl(Txt_Barcode)
            If pos.Row >= 0 And .BarcodeActive = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Txt_Barcode).Row).Height = 0

            ' Serial and attribute rows use the label visibility computed above, not a single
            ' flag, so a missing caption also collapses the row.
            pos = TLP_Item.GetPositionFromControl(Lbl_Serial)
            If pos.Row >= 0 And Lbl_Serial.Visible = False Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_Serial).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(Lbl_Attrib1)
            If pos.Row >= 0 And Lbl_Attrib1.Visible = False Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_Attrib1).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(Lbl_Attrib2)
            If pos.Row >= 0 And Lbl_Attrib2.Visible = False Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_Attrib2).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(Lbl_Attrib3)
            If pos.Row >= 0 And Lbl_Attrib3.Visible = False Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_Attrib3).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(Lbl_Attrib4)
            If pos.Row >= 0 And Lbl_Attrib4.Visible = False Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_Attrib4).Row).Height = 0
            pos = TLP_Item.GetPositionFromControl(Lbl_Attrib5)
            If pos.Row >= 0 And Lbl_Attrib5.Visible = False Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_Attrib5).Row).Height = 0

            pos = TLP_Item.GetPositionFromControl(Lbl_LineRemarks)
            If pos.Row >= 0 And .LineRemarks_Visible = 0 Then TLP_Item.RowStyles.Item(TLP_Item.GetPositionFromControl(Lbl_LineRemarks).Row).Height = 0

            ' Weight lives in its own panel, so its row is looked up in Tlp_PackingWeight rather
            ' than TLP_Item.
            pos = Tlp_PackingWeight.GetPositionFromControl(Lbl_Weight)
            If pos.Row >= 0 And .WeightVisible = 0 Then Tlp_PackingWeight.RowStyles.Item(Tlp_PackingWeight.GetPositionFromControl(Lbl_Weight).Row).Height = 0


            ' The collapse conditions here are the inverse of the visibility tests above, with And
            ' turned into Or. For example, the maximum-rate row collapses when either the rate
            ' column or the saving column is off.
            pos = TLP_QtyRate.GetPositionFromControl(Txt_Qty2)
            If pos.Row >= 0 And .Qty2_Visible = 0 Then TLP_QtyRate.RowStyles.Item(TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row).Height = 0
            pos = TLP_QtyRate.GetPositionFromControl(Txt_Rate)
            If pos.Row >= 0 And .RateColumnVisible = 0 Then TLP_QtyRate.RowStyles.Item(TLP_QtyRate.GetPositionFromControl(Txt_Rate).Row).Height = 0
            pos = TLP_QtyRate.GetPositionFromControl(Txt_RateMax)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .SavingColumn_Visible = 0) Then TLP_QtyRate.RowStyles.Item(TLP_QtyRate.GetPositionFromControl(Txt_RateMax).Row).Height = 0
            pos = TLP_QtyRate.GetPositionFromControl(Txt_Saving)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .SavingColumn_Visible = 0) Then TLP_QtyRate.RowStyles.Item(TLP_QtyRate.GetPositionFromControl(Txt_Saving).Row).Height = 0

            pos = TLP_QtyRate.GetPositionFromControl(Txt_MinRateC)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .MinRate_Visible = 0) Then TLP_QtyRate.RowStyles.Item(TLP_QtyRate.GetPositionFromControl(Txt_MinRateC).Row).Height = 0
            pos = TLP_QtyRate.GetPositionFromControl(Txt_BalQtyC)
            If pos.Row >= 0 And .ItemBalance_Visible = 0 Then TLP_QtyRate.RowStyles.Item(TLP_QtyRate.GetPositionFromControl(Txt_BalQtyC).Row).Height = 0
            pos = TLP_QtyRate.GetPositionFromControl(Txt_CostRateC)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .ItemCost_Visible = 0) Then TLP_QtyRate.RowStyles.Item(TLP_QtyRate.GetPositionFromControl(Txt_CostRateC).Row).Height = 0

            ' The three discount rows and the tax, tax 2 and Wht1 rows in the totals panel
            ' collapse under the same flag pairs that hid their controls.
            pos = Tlp_Totals.GetPositionFromControl(Txt_DiscOnRate)
            If pos.Row >= 0 And (.Discount_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_DiscOnRate).Row).Height = 0
            pos = Tlp_Totals.GetPositionFromControl(Txt_DiscPercent)
            If pos.Row >= 0 And (.Discount_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_DiscPercent).Row).Height = 0
            pos = Tlp_Totals.GetPositionFromControl(Txt_DiscValue)
            If pos.Row >= 0 And (.Discount_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_DiscValue).Row).Height = 0

            pos = Tlp_Totals.GetPositionFromControl(Txt_TaxPercent)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .TaxColumnVisible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_TaxPercent).Row).Height = 0
            pos = Tlp_Totals.GetPositionFromControl(Txt_TaxValue)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .TaxColumnVisible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_TaxValue).Row).Height = 0

            pos = Tlp_Totals.GetPositionFromControl(Txt_Tax2Percent)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .Tax2_visible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_Tax2Percent).Row).Height = 0
            pos = Tlp_Totals.GetPositionFromControl(Txt_Tax2Value)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .Tax2_visible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_Tax2Value).Row).Height = 0

            pos = Tlp_Totals.GetPositionFromControl(Txt_Wht1Percent)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .WHT1_visible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_Wht1Percent).Row).Height = 0
            pos = Tlp_Totals.GetPositionFromControl(Txt_Wht1Value)
            If pos.Row >= 0 And (.RateColumnVisible = 0 Or .WHT1_visible = 0) Then Tlp_Totals.RowStyles.Item(Tlp_Totals.GetPositionFromControl(Txt_Wht1Value).Row).Height = 0
        End With


        With SourceForm
            ' A TO_Editable of 0 locks the trade offer box and 1 enables it; any other value
            ' leaves the box as it is.
            If .TO_Editable = 0 Then
                LockTextbox(Txt_TradeOffer)
            ElseIf .TO_Editable = 1 Then
                Txt_TradeOffer.Enabled = True
            End If
        End With

        ' The mode comes from comparing this form's caption with SourceForm's. With
        ' SourceForm.Text "Invoice", "Add New Invoice" blanks the inputs and "Edit Invoice" loads
        ' the grid row. The caller must set the caption before Load; any other caption loads
        ' nothing and only runs Setup_Screen and focus.
        If Me.Text = "Add New " & SourceForm.Text Then
            blank_all(Me, True)
        ElseIf Me.Text = "Edit " & SourceForm.Text Then
            With SourceForm
                Lbl_Id.Text = .Txt_Id.Text
                ' Every read in edit mode uses CurrentCellAddress.Y, the grid's current row, as
                ' the line being edited, so that grid needs a current cell. Trans # then goes
                ' through MyConvertToDecimal to select this line's pictures from Grd_PicsD.
                Txt_SaleTaxdId.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value
                FillPictureFromGrdToFlp(Flp_PicsD, SourceForm.Grd_PicsD, MyConvertToDecimal(Txt_SaleTaxdId.Text))

                SlcMultiCombo_Job.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Job_SaleTaxD_id").Value
                SlcMultiCombo_Job.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Order").Value

                Cmb_TransType.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Type").Value
                Cmb_QtyType.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Qty. Type").Value
                SlcMultiCombo_FromLocation.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("From Location #").Value
                ' Location, barcode, serial and attribute cells are found by column names equal to
                ' SourceForm's captions, so those captions must match the grid's column headers.
                SlcMultiCombo_FromLocation.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.FromLocationD_Caption).Value
                SlcMultiCombo_ToLocation.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("To Location #").Value
                SlcMultiCombo_ToLocation.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.ToLocationD_Caption).Value
                SlcMultiCombo_Item.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value
                Txt_Barcode.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Barcode_Caption).Value
                SlcMultiCombo_Item.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value
                SlcMultiCombo_Serial.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.SerialNumber_Caption).Value
                ' With no Attrib1 caption there is no column to read, so the picker gets the fixed
                ' placeholder date. A stored value at or beyond the picker's MinDate or MaxDate
                ' gets the placeholder too, because the picker can't hold it.
                If Len(SourceForm.Attrib1_Caption) <> 0 Then
                    If .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value > Dt_Expiry.MinDate And .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value < Dt_Expiry.MaxDate Then
                        Dt_Expiry.Value = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value
                    Else
                        Dt_Expiry.Value = CDate("1/1/1901")
                    End If
                Else
                    Dt_Expiry.Value = CDate("1/1/1901")
                End If
                Cmb_Attrib2.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib2_Caption).Value
                Cmb_Attrib3.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib3_Caption).Value
                Cmb_Attrib4.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib4_Caption).Value
                Cmb_Attrib5.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib5_Caption).Value
                Dim dsUom As DataSet
                ' Weight is not taken from the grid. It is read from the items table for the
                ' chosen item id, and ifnull turns a null weight into 0. Rows(0) assumes the item
                ' still exists in the table.
                dsUom = MyDataSet("select ifnull(weight,0) from items where item_id=" & MyConvertToDecimal(SlcMultiCombo_Item.MyId), "items")
                Txt_Weight.Text = dsUom.Tables(0).Rows(0).Item(0)
                Txt_Qty2.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty2_Caption).Value
                Txt_Qty.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Qty").Value
                ' Each unit combo goes through Cmb_Units_DropDown before ShowComboText is handed
                ' the unit id stored in the grid. The same pair repeats for the maximum-rate, rate
                ' and saving units.
                Cmb_Units_DropDown(Cmb_Units, e)
                ShowComboText(Cmb_Units, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id(C)").Value)

                ' IIf evaluates both arguments, so the retail-price cell is read even when the
                ' saving column is off; only the chosen value, here 0, reaches the box. The same
                ' holds for Saving below.
                Txt_RateMax.Text = IIf(SourceForm.SavingColumn_Visible = 1, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption).Value, 0)
                Cmb_Units_DropDown(Cmb_UnitRateMax, e)
                ShowComboText(Cmb_UnitRateMax, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("RateMaxUnitC_id").Value)

                Txt_Rate.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value
                Cmb_Units_DropDown(Cmb_UnitRate, e)
                ShowComboText(Cmb_UnitRate, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnitC_id").Value)

                Txt_Saving.Text = IIf(SourceForm.SavingColumn_Visible = 1, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Saving").Value, 0)
                Cmb_Units_DropDown(Cmb_UnitSaving, e)
                ShowComboText(Cmb_UnitSaving, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("SavingUnitC_id").Value)

                Txt_TradeOffer.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value
                Txt_DiscValue.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value
                ' The discount-value focus-leave handler is called directly, with this Load's
                ' sender and e. At that point the rates, trade offer and discount value are
                ' filled, but the tax, tax 2 and Wht1 percentages are not yet loaded.
                Txt_DiscValue_LostFocus(sender, e)

                Txt_TaxPercent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Tax %").Value
                Txt_Tax2Percent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Tax2 %").Value
                Txt_Wht1Percent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Wht1 %").Value
                Txt_DcdId.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("DC").Value
                Txt_Seq.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("S.No.").Value
                Txt_LineRemarks.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Particulars/Description").Value
            End With
        End If
        ' Setup_Screen runs in both modes and with any caption, after all visibility and values
        ' are set.
        Setup_Screen()
        ' Focus goes to the first visible field among from location, to location and barcode. When
        ' all three are hidden, the item picker gets focus.
        If SlcMultiCombo_FromLocation.Visible Then
            SlcMultiCombo_FromLocation.Focus()
        ElseIf SlcMultiCombo_ToLocation.Visible Then
            SlcMultiCombo_ToLocation.Focus()
        ElseIf Txt_Barcode.Visible Then
            Txt_Barcode.Focus()
        Else
            SlcMultiCombo_Item.Focus()
        End If
    End Sub

End Class
