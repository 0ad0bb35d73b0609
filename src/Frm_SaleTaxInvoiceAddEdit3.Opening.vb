' Sets up the sale-tax line-item dialog when it loads, using flags and captions read from
' SourceForm, and in edit mode copies the selected Grd_SaleTax row into its controls. The flags
' decide which labels, inputs and grid rows appear, which box in each percent/value pair gets the
' tab stop, and how serialized stock is entered. When a control is hidden, its TableLayoutPanel
' row is collapsed to zero height so the form shrinks. Calculated total boxes are locked. Add or
' edit mode is chosen by comparing this form's caption with SourceForm's text. Setup_Screen then
' runs, focus moves to the first visible entry control, and the form is sized from its panels.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_SaleTaxInvoiceAddEdit3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load handler and the only entry point here. Everything it configures depends on SourceForm
    ''' already holding its settings and, in edit mode, a current row in Grd_SaleTax. The steps run
    ''' in a fixed order: show/hide flags first, then the uniform row-height reset, then the row
    ''' collapses, then the data load. Reordering these would undo layout work, because the reset
    ''' overwrites any row height set before it.
    ''' </summary>
    Private Sub Frm_saletaxAddEdit_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim Cmd As New MySqlCommand
        Dim Ds As DataSet = New DataSet
        Dim Adp As MySqlDataAdapter = New MySqlDataAdapter

        ' Captions for the Zakat and Carry plugin fields come from SourceForm, so the labels match
        ' the grid column names that edit mode reads later.
        Lbl_Zakat.Text = SourceForm.Zakat_Caption
        Lbl_Carry.Text = SourceForm.Carry_Caption

        'Plugin Code Design
        If SourceForm.Zakat_Visible = 1 Then
            ' A flag of 1 shows the label, unit combo and amount box together. Any other value
            ' leaves them at their designer visibility, because there is no Else branch.
            Lbl_Zakat.Visible = True : Cmb_UnitZakat.Visible = True : Txt_Zakat.Visible = True
        End If
        If SourceForm.Carry_Visible = 1 Then
            Lbl_Carry.Visible = True : Cmb_UnitCarry.Visible = True : Txt_Carry.Visible = True
        End If

        'Hide / Show QtyIMEI
        If SourceForm.QtyIMEI_Visible = 0 Then
            ' When QtyIMEI is switched off, its label and combo are hidden and its TLP_Item row is
            ' collapsed. The uniform 27-pixel reset further down restores that row, and the later
            ' QtyIMEI_Visible check collapses it again.
            Lbl_QtyIMEI.Visible = False
            Cmb_QtyIMEI.Visible = False
            ' GetPositionFromControl returns row -1 for a control that is not in the panel. The
            ' Row >= 0 guard keeps RowStyles from being indexed with -1, which would throw. Every
            ' later collapse uses the same guard.
            If TLP_Item.GetPositionFromControl(Cmb_QtyIMEI).Row >= 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Cmb_QtyIMEI).Row).Height = 0
        End If

        'Commision
        If SourceForm.Commission_Visible = 1 Then
            ' Commission adds a percent box, a value box and a post-commission subtotal, which are
            ' shown together.
            Lbl_Commission.Visible = True
            Lbl_CommValue.Visible = True
            Txt_CommPercent.Visible = True
            Txt_CommValue.Visible = True
            Lbl_LineTotalAfterComm.Visible = True
            Txt_LineTotalAfterComm.Visible = True

            ' Height is applied as pixels only to rows whose SizeType is Absolute. The 26 set here
            ' is replaced by 27 when the Tlp_Totals reset loop runs later in this method.
            If Tlp_Totals.GetPositionFromControl(Txt_CommPercent).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_CommPercent).Row).Height = 26
            If Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterComm).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterComm).Row).Height = 26
        End If

        'Shipment
        If SourceForm.Shippingcharges_Visible = 1 Then
            ' Shipping charges use a single label/box pair. The box is locked further down, so the
            ' value comes only from loaded data.
            Lbl_Shipment.Visible = True
            Txt_Shipment.Visible = True

            If Tlp_Totals.GetPositionFromControl(Txt_Shipment).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Shipment).Row).Height = 26
        End If

        'Shipment_GST
        If SourceForm.ShippingGST_Visible = 1 Then
            ' GST on shipment shows percent, value and post-GST subtotal together. All three boxes
            ' are locked later in this method.
            Lbl_GstOnShipmentPercent.Visible = True
            Txt_GstOnShipmentPercent.Visible = True
            Lbl_GstOnShipmentValue.Visible = True
            Txt_GstOnShipmentValue.Visible = True
            Lbl_LineTotalAfterGstOnShipment.Visible = True
            Txt_LineTotalAfterGstOnShipment.Visible = True

            If Tlp_Totals.GetPositionFromControl(Txt_GstOnShipmentPercent).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_GstOnShipmentPercent).Row).Height = 26
            If Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterGstOnShipment).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterGstOnShipment).Row).Height = 26
        End If

        'IBFT
        If SourceForm.IBFT_Visible = 1 Then
            ' IBFT follows the same percent/value/subtotal pattern as commission, and its rows get
            ' the same 26 height, which the reset later replaces.
            Lbl_IbftPercent.Visible = True
            Lbl_IbftValue.Visible = True
            Txt_IbftPercent.Visible = True
            Txt_IbftValue.Visible = True
            Lbl_LineTotalAfterIbft.Visible = True
            Txt_LineTotalAfterIbft.Visible = True

            If Tlp_Totals.GetPositionFromControl(Txt_IbftPercent).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_IbftPercent).Row).Height = 26
            If Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterIbft).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterIbft).Row).Height = 26
        End If


        ' For each percent/value pair, a flag of 0 puts the tab stop on the percent box and any
        ' other value puts it on the value box. Tabbing therefore lands in exactly one box of the
        ' pair. These seven lines only change TabStop, not visibility or locking.
        If SourceForm.disc1_percentValue_enabled = 0 Then Txt_DiscPercent.TabStop = True : Txt_DiscValue.TabStop = False Else Txt_DiscPercent.TabStop = False : Txt_DiscValue.TabStop = True
        If SourceForm.disc2_percentValue_enabled = 0 Then Txt_Disc2Percent.TabStop = True : Txt_Disc2Value.TabStop = False Else Txt_Disc2Percent.TabStop = False : Txt_Disc2Value.TabStop = True
        If SourceForm.tax1_percentValue_enabled = 0 Then Txt_TaxPercent.TabStop = True : Txt_TaxValue.TabStop = False Else Txt_TaxPercent.TabStop = False : Txt_TaxValue.TabStop = True
        If SourceForm.tax2_percentValue_enabled = 0 Then Txt_Tax2Percent.TabStop = True : Txt_Tax2Value.TabStop = False Else Txt_Tax2Percent.TabStop = False : Txt_Tax2Value.TabStop = True
        If SourceForm.wht1_percentValue_enabled = 0 Then Txt_Wht1Percent.TabStop = True : Txt_Wht1Value.TabStop = False Else Txt_Wht1Percent.TabStop = False : Txt_Wht1Value.TabStop = True
        If SourceForm.commission_percentValue_enabled = 0 Then Txt_CommPercent.TabStop = True : Txt_CommValue.TabStop = False Else Txt_CommPercent.TabStop = False : Txt_CommValue.TabStop = True
        If SourceForm.IBFT_percentValue_enabled = 0 Then Txt_IbftPercent.TabStop = True : Txt_IbftValue.TabStop = False Else Txt_IbftPercent.TabStop = False : Txt_IbftValue.TabStop = True

        ' Compact serialized inventory at 0 uses the single-field serial and attribute controls.
        ' The serial grid, its heading and its panel are hidden, and Qty and unit stay editable.
        If SourceForm.Serialized_Inventory_Compact = 0 Then

            Tb_Serial.Visible = False
            Lbl_HeadingSerial.Visible = False
            Grd_Serial.Visible = False
            Common.UnLockTextbox(Txt_Qty)
            Cmb_Units.Enabled = True
            Panel_Serial.Visible = False

        ElseIf SourceForm.Serialized_Inventory_Compact = 1 Then 'Active
            ' QtyIMEI_Id is read as it stands when Load runs. A value of 1 shows the serial grid
            ' and locks Qty and the unit combo, 0 hides the grid, and any other value changes
            ' nothing.
            If QtyIMEI_Id = 1 Then 'Visible
                Tb_Serial.Visible = True
                Lbl_HeadingSerial.Visible = True
                Grd_Serial.Visible = True
                Common.LockTextbox(Txt_Qty)
                Cmb_Units.Enabled = False

                ' The grid is built by hand. AutoGenerateColumns is off and ColumnCount is reset
                ' to 0 first, so it holds exactly the eight columns added below, in this order,
                ' regardless of any designer columns.
                With Grd_Serial

                    .AutoGenerateColumns = False

                    .RowHeadersVisible = False

                    .ColumnCount = 0

                    ' Item # is shown only when ItemId_Visible is 1. Each serial/attribute column
                    ' needs three things to be visible: Serialized_Inventory = 1, a non-empty
                    ' caption, and its own visible flag. Edit_Status is always hidden.
                    Common.CreateTextBoxCol(Grd_Serial, "Item #", IIf(SourceForm.ItemId_Visible = 1, True, False), 0)
                    ' The caption is also the column header. If two attribute captions are equal,
                    ' the grid ends up with two columns of the same name.
                    Common.CreateTextBoxCol(Grd_Serial, SourceForm.SerialNumber_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.SerialNumber_Caption) > 0 And SourceForm.Serial_visible = 1, True, False), 0)
                    Common.CreateTextBoxCol(Grd_Serial, SourceForm.Attrib1_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib1_Caption) > 0 And SourceForm.Attrib1_Visible = 1, True, False), 0)
                    Common.CreateTextBoxCol(Grd_Serial, SourceForm.Attrib2_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib2_Caption) > 0 And SourceForm.Attrib2_Visible = 1, True, False), 0)
                    Common.CreateTextBoxCol(Grd_Serial, SourceForm.Attrib3_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib3_Caption) > 0 And SourceForm.Attrib3_Visible = 1, True, False), 0)
                    Common.CreateTextBoxCol(Grd_Serial, SourceForm.Attrib4_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib4_Caption) > 0 And SourceForm.Attrib4_Visible = 1, True, False), 0)
                    Common.CreateTextBoxCol(Grd_Serial, SourceForm.Attrib5_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib5_Caption) > 0 And SourceForm.Attrib5_Visible = 1, True, False), 0)
                    Common.CreateTextBoxCol(Grd_Serial, "Edit_Status", False, 0)


                    ' Starts the serial grid with no rows. In edit mode, Fill_Serial fills it
                    ' later.
                    .RowCount = 0

                End With
            ElseIf QtyIMEI_Id = 0 Then 'No
                Tb_Serial.Visible = False
                Lbl_HeadingSerial.Visible = False
                Grd_Serial.Visible = False
                Common.UnLockTextbox(Txt_Qty)
                Cmb_Units.Enabled = True
            End If

        End If

        ' Value 1 puts the rate before its unit combo in tab order and 2 puts the unit first. Any
        ' other value keeps the designer TabIndex values.
        Select Case SourceForm.TabOrderOfRateAndUnit
            Case 1
                Txt_Rate.TabIndex = 5
                Cmb_UnitRate.TabIndex = 6
            Case 2
                Txt_Rate.TabIndex = 6
                Cmb_UnitRate.TabIndex = 5
        End Select

        ' Only 0 and 1 are handled. Other values keep the unit-rate combo's designer TabStop.
        Select Case SourceForm.TabStopAtRateUnit
            Case 0 : Cmb_UnitRate.TabStop = False
            Case 1 : Cmb_UnitRate.TabStop = True
        End Select

        ' Gives every row a uniform 27-pixel height before the collapses below. The loop stops at
        ' RowCount - 2, so the last TLP_Item row keeps its designed height. For example, with 20
        ' rows, rows 0 to 18 become 27 and row 19 is left unchanged.
        For i = 0 To TLP_Item.RowCount - 2
            TLP_Item.RowStyles(i).Height = 27
        Next

        For i = 0 To Tlp_PackingWeight.RowCount - 1
            Tlp_PackingWeight.RowStyles(i).Height = 27
        Next

        For i = 0 To TLP_QtyRate.RowCount - 1
            TLP_QtyRate.RowStyles(i).Height = 27
        Next

        ' Because this reset runs after the plugin sections above, it replaces their 26-pixel
        ' Tlp_Totals heights with 27. Zero heights needed for hidden rows are applied only after
        ' this point.
        For i = 0 To Tlp_Totals.RowCount - 1
            Tlp_Totals.RowStyles(i).Height = 27
        Next

        ' Saving is a calculated figure, so its box is read-only from the start.
        Common.LockTextbox(Txt_Saving)
        With SourceForm
            Lbl_CostRate.Text = SourceForm.Cost_Caption

            ' The contract row is collapsed and its picker hidden whenever Contract_Visible is 0.
            ' Any other value shows the picker.
            If TLP_Item.GetPositionFromControl(SlcMultiCombo_Contract).Row >= 0 And .Contract_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_Contract).Row).Height = 0
            SlcMultiCombo_Contract.Visible = IIf(.Contract_Visible = 0, False, True)

            ' Serial2 shows its label and box together. When Serial2 is on, the item, serial and
            ' expiry pickers are disabled and Qty is locked.
            Lbl_Serial2.Text = SourceForm.Serial2_Caption : Lbl_Serial2.Visible = IIf(SourceForm.Serial2_Visible = 1, True, False) : Txt_Serial2.Visible = Lbl_Serial2.Visible
            If SourceForm.Serial2_Visible = 1 Then
                ' The QtyPositve assignments further down set Dt_Expiry and Cmb_Attrib2-5 Enabled
                ' again, so for those controls the later assignment is the one that takes effect.
                SlcMultiCombo_Item.Enabled = False : SlcMultiCombo_Serial.Enabled = False : Dt_Expiry.Enabled = False
                Cmb_Attrib2.Enabled = False : Cmb_Attrib3.Enabled = False : Cmb_Attrib4.Enabled = False : Cmb_Attrib5.Enabled = False
                Common.LockTextbox(Txt_Qty)
            End If

            ' When grouping is off, both the group label and the group box are hidden, and both of
            ' their TLP_Item rows are collapsed.
            If .group_visible = 0 Then
                Lbl_GroupTag.Visible = False : Txt_GroupTag.Visible = False

                If TLP_Item.GetPositionFromControl(Lbl_GroupTag).Row >= 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Txt_GroupTag).Row).Height = 0
                If TLP_Item.GetPositionFromControl(Txt_GroupTag).Row >= 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_GroupTag).Row).Height = 0
            End If

            ' Add-by-category hides both the category picker and its id box, then collapses their
            ' rows. The inner checks repeat the outer condition, so they always hold here.
            If .AddByCategory_Visible = 0 Then
                SlcMultiCombo_ItemCategories.Visible = False : Txt_CategoryItemId.Visible = False

                If TLP_Item.GetPositionFromControl(Txt_CategoryItemId).Row >= 0 And .AddByCategory_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Txt_CategoryItemId).Row).Height = 0
                If TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemCategories).Row >= 0 And .AddByCategory_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemCategories).Row).Height = 0
            End If

            ' The item-head picker is hidden and its row collapsed when AddByItemHead_Visible is
            ' 0.
            If .AddByItemHead_Visible = 0 Then
                SlcMultiCombo_ItemHead.Visible = False
                If TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemHead).Row >= 0 And .AddByItemHead_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemHead).Row).Height = 0
            End If

            Lbl_Qty.Text = SourceForm.Qty_Caption
            ' The FOC quantity-type label and combo appear only when FOC_Active is 1. Cmb_QtyType
            ' still gets index 0, so it needs at least one item or the assignment throws.
            Lbl_QtyType.Visible = IIf(SourceForm.FOC_Active = 1, True, False)
            Cmb_QtyType.Visible = IIf(SourceForm.FOC_Active = 1, True, False)
            Cmb_QtyType.SelectedIndex = 0

            ' The line transaction-type label and combo follow LineItemTransType_Visible.
            ' Cmb_TransType is also reset to its first item, which again requires the combo to
            ' have items.
            Lbl_TransType.Visible = IIf(SourceForm.LineItemTransType_Visible = 1, True, False)
            Cmb_TransType.Visible = IIf(SourceForm.LineItemTransType_Visible = 1, True, False)
            Cmb_TransType.SelectedIndex = 0


            Lbl_FromLocation.Text = .FromLocationD_Caption
            Lbl_ToLocation.Text = .ToLocationD_Caption
            Lbl_Rate.Text = .DiscPrice_Caption
            Lbl_RateMax.Text = .RetailPrice_Caption
            Lbl_Barcode.Text = .Barcode_Caption

            ' Under strict job linking with jobs visible, the item picker is disabled and the
            ' barcode box locked.
            If .JobTransLink_Strict = 1 And .Job_Visible = 1 Then SlcMultiCombo_Item.Enabled = False : Common.LockTextbox(Txt_Barcode)

            ' With DefaultSaveButton set to 2, Tab skips the Save button.
            If .DefaultSaveButton = 2 Then Cmd_Save.TabStop = False

            Lbl_Job.Visible = IIf(.Job_Visible = 1, True, False) : SlcMultiCombo_Job.Visible = Lbl_Job.Visible
            Lbl_Order.Visible = IIf(.Order_Visible = 1, True, False) : SlcMultiCombo_Order.Visible = Lbl_Order.Visible

            Lbl_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False) : SlcMultiCombo_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False)
            Lbl_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False) : SlcMultiCombo_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False)

            Lbl_Barcode.Visible = IIf(.BarcodeActive = 1, True, False) : Txt_Barcode.Visible = Lbl_Barcode.Visible
            Lbl_item.Visible = True : SlcMultiCombo_Item.Visible = Lbl_item.Visible
            ' A QtyPositve of 0 disables the expiry picker and attribute combos 2 to 5, and any
            ' other value enables them. This happens even when Serial2 disabled them above.
            Dt_Expiry.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib2.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib3.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib4.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib5.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            ' The single-field serial and attribute controls appear only outside compact mode. In
            ' compact mode the serial grid carries these values instead. Each control also needs a
            ' non-empty caption, Serialized_Inventory = 1 and its own visible flag.
            Lbl_Serial.Visible = IIf(Len(.SerialNumber_Caption) > 0 And .Serialized_Inventory = 1 And .Serial_visible = 1 And .Serialized_Inventory_Compact = 0, True, False) : Lbl_Serial.Text = SourceForm.SerialNumber_Caption : SlcMultiCombo_Serial.Visible = Lbl_Serial.Visible
            Lbl_Attrib1.Visible = IIf(Len(.Attrib1_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib1_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False) : Lbl_Attrib1.Text = SourceForm.Attrib1_Caption : Dt_Expiry.Visible = Lbl_Attrib1.Visible
            Lbl_Attrib2.Visible = IIf(Len(.Attrib2_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib2_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False) : Lbl_Attrib2.Text = SourceForm.Attrib2_Caption : Cmb_Attrib2.Visible = Lbl_Attrib2.Visible
            Lbl_Attrib3.Visible = IIf(Len(.Attrib3_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib3_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False) : Lbl_Attrib3.Text = SourceForm.Attrib3_Caption : Cmb_Attrib3.Visible = Lbl_Attrib3.Visible
            Lbl_Attrib4.Visible = IIf(Len(.Attrib4_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib4_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False) : Lbl_Attrib4.Text = SourceForm.Attrib4_Caption : Cmb_Attrib4.Visible = Lbl_Attrib4.Visible
            Lbl_Attrib5.Visible = IIf(Len(.Attrib5_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib5_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False) : Lbl_Attrib5.Text = SourceForm.Attrib5_Caption : Cmb_Attrib5.Visible = Lbl_Attrib5.Visible

            Lbl_LineRemarks.Text = .LineRemark_Caption
            Lbl_LineRemarks2.Text = .LineRemark2_Caption
            Lbl_LineRemarks.Visible = IIf(.LineRemarks_Visible = 1, True, False) : Txt_LineRemarks.Visible = Lbl_LineRemarks.Visible
            Lbl_LineRemarks2.Visible = IIf(.LineRemarks2_Visible = 1, True, False) : Txt_LineRemarks2.Visible = Lbl_LineRemarks2.Visible

            Lbl_Weight.Visible = IIf(.WeightVisible = 1, True, False) : Txt_Weight.Visible = Lbl_Weight.Visible
            Lbl_qty2.Visible = IIf(.Qty2_Visible = 1, True, False) : Txt_Qty2.Visible = Lbl_qty2.Visible : Lbl_qty2.Text = .Qty2_Caption
            Lbl_qty3.Visible = IIf(.Qty3_Visible = 1, True, False) : Txt_Qty3.Visible = Lbl_qty3.Visible : Lbl_qty3.Text = .Qty3_Caption

            ' Qty and its label are always shown. The unit combos for quantity and rate both
            ' follow Unit_Visible.
            Lbl_Qty.Visible = True : Txt_Qty.Visible = Lbl_Qty.Visible : Cmb_Units.Visible = IIf(.Unit_Visible = 1, True, False)
            ' RateColumnVisible controls every money figure. When it is 0, the rate, retail price,
            ' saving, minimum rate, cost, line total, trade offer and all discounts, taxes and WHT
            ' are hidden, whatever their own flags say.
            Lbl_Rate.Visible = IIf(.RateColumnVisible = 1, True, False) : Txt_Rate.Visible = Lbl_Rate.Visible : Cmb_UnitRate.Visible = IIf(.Unit_Visible = 1, True, False)

            Lbl_RateMax.Visible = IIf(.RateColumnVisible = 1 And .SavingColumn_Visible = 1, True, False) : Txt_RateMax.Visible = Lbl_RateMax.Visible
            Lbl_Saving.Visible = IIf(.RateColumnVisible = 1 And .SavingColumn_Visible = 1, True, False) : Txt_Saving.Visible = Lbl_Saving.Visible
            Lbl_MinRate.Visible = IIf(.RateColumnVisible = 1 And .MinRate_Visible = 1, True, False) : Txt_MinRateC.Visible = Lbl_MinRate.Visible
            ' Item balance is the only figure in this block that does not depend on the rate
            ' column.
            Lbl_BalQty.Visible = IIf(.ItemBalance_Visible = 1, True, False) : Txt_BalQtyC.Visible = Lbl_BalQty.Visible
            Lbl_CostRate.Visible = IIf(.RateColumnVisible = 1 And .ItemCost_Visible = 1, True, False) : Txt_CostRateC.Visible = Lbl_CostRate.Visible
            Lbl_LineTotal.Visible = IIf(.RateColumnVisible = 1, True, False) : Txt_LineTotal.Visible = Lbl_LineTotal.Visible

            Lbl_TradeOffer.Visible = IIf(.TO_Active = 1 And .RateColumnVisible = 1, True, False) : Txt_TradeOffer.Visible = Lbl_TradeOffer.Visible
            lbl_LineTotalBeforeDiscount.Visible = IIf(.TO_Active = 1 And .RateColumnVisible = 1, True, False) : Txt_LineTotalAfterTradeOffer.Visible = lbl_LineTotalBeforeDiscount.Visible

            ' The distributor and sole discount boxes and their subtotals have no labels set here.
            ' They follow their Active flag combined with the rate column.
            Txt_DistDisc.Visible = IIf(.distdisc_Active = 1 And .RateColumnVisible = 1, True, False) : Txt_LineTotalAfterDistDisc.Visible = IIf(.distdisc_Active = 1 And .RateColumnVisible = 1, True, False)
            Txt_SoleDisc.Visible = IIf(.soledisc_Active = 1 And .RateColumnVisible = 1, True, False) : Txt_LineTotalAfterSoleDisc.Visible = IIf(.soledisc_Active = 1 And .RateColumnVisible = 1, True, False)

            ' The first discount's percent, on-rate and value boxes all copy the label's
            ' visibility.
            Lbl_DiscPercent.Visible = IIf(.Discount_Visible = 1 And .RateColumnVisible = 1, True, False) : Txt_DiscPercent.Visible = Lbl_DiscPercent.Visible
            Txt_DiscOnRate.Visible = Lbl_DiscPercent.Visible : Lbl_DiscValue.Visible = Lbl_DiscPercent.Visible : Txt_DiscValue.Visible = Lbl_DiscPercent.Visible

            Lbl_Disc2Percent.Visible = IIf(.Discount2_Visible = 1 And .RateColumnVisible = 1, True, False) : Txt_Disc2Percent.Visible = Lbl_Disc2Percent.Visible
            Txt_Disc2OnRate.Visible = Lbl_Disc2Percent.Visible : Lbl_Disc2Value.Visible = Lbl_Disc2Percent.Visible : Txt_Disc2Value.Visible = Lbl_Disc2Percent.Visible
            ' The post-discount subtotal is shown when either discount is shown. Example:
            ' Discount_Visible 1 and Discount2_Visible 0 still shows it.
            Lbl_LineTotalBeforeTax.Visible = Lbl_DiscPercent.Visible Or Lbl_Disc2Percent.Visible : Txt_LineTotalAfterDiscount.Visible = Lbl_DiscPercent.Visible Or Lbl_Disc2Percent.Visible

            Lbl_TaxPercent.Visible = IIf(.TaxColumnVisible = 1 And .RateColumnVisible = 1, True, False)
            Txt_TaxPercent.Visible = Lbl_TaxPercent.Visible
            ' Tax labels are built by appending a suffix to Tax_Caption. Edit mode looks up grid
            ' columns with their own suffixes.
            Lbl_TaxPercent.Text = SourceForm.Tax_Caption & " %" : Lbl_TaxValue.Visible = Lbl_TaxPercent.Visible : Txt_TaxValue.Visible = Lbl_TaxPercent.Visible
            Lbl_TaxByWeight.Visible = IIf(.TaxPerWeight_Visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_TaxByWeightMultiplier.Visible = Lbl_TaxByWeight.Visible
            Lbl_TaxByWeight.Text = SourceForm.Tax_Caption & " / Wt." : Lbl_TaxByWeightValue.Visible = Lbl_TaxByWeight.Visible : Txt_TaxByWeightValue.Visible = Lbl_TaxByWeight.Visible
            Lbl_TaxByCount.Visible = IIf(.TaxPerCount_Visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_TaxByCountMultiplier.Visible = Lbl_TaxByCount.Visible
            Lbl_TaxByCount.Text = SourceForm.Tax_Caption & " / Count." : Lbl_TaxByCountValue.Visible = Lbl_TaxByCount.Visible : Txt_TaxByCountValue.Visible = Lbl_TaxByCount.Visible

            Lbl_Tax2Percent.Visible = IIf(.Tax2_visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_Tax2Percent.Visible = Lbl_Tax2Percent.Visible
            Lbl_Tax2Percent.Text = SourceForm.Tax2_Caption & " %" : Lbl_Tax2Value.Visible = Lbl_Tax2Percent.Visible : Txt_Tax2Value.Visible = Lbl_Tax2Percent.Visible

            ' The post-tax subtotal appears if any of the four tax rows (percent, per weight, per
            ' count, tax 2) is shown.
            Lbl_LineTotalBeforeWht.Visible = IIf(Lbl_TaxPercent.Visible Or Lbl_Tax2Percent.Visible Or Lbl_TaxByWeight.Visible Or Lbl_TaxByCount.Visible = True, True, False)

            Txt_LineTotalAfterTax.Visible = Lbl_LineTotalBeforeWht.Visible

            Lbl_Wht1Percent.Visible = IIf(.WHT1_visible = 1 And .RateColumnVisible = 1, True, False) : Txt_Wht1Percent.Visible = Lbl_Wht1Percent.Visible
            Lbl_Wht1Percent.Text = SourceForm.WHT1_Caption & " %" : Lbl_Wht1Value.Visible = Lbl_Wht1Percent.Visible : Txt_Wht1Value.Visible = Lbl_Wht1Percent.Visible
            ' The post-WHT subtotal follows the WHT1 label exactly.
            Lbl_LineTotalAfterWHT.Visible = IIf(Lbl_Wht1Percent.Visible = True, True, False) : Txt_LineTotalAfterWHT.Visible = Lbl_LineTotalAfterWHT.Visible


            ' Collapses the rows of controls hidden above. Each line re-checks the same flag that
            ' hid the control, so the row and the control stay in step.
            If TLP_Item.GetPositionFromControl(Lbl_TransType).Row >= 0 And .LineItemTransType_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_TransType).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Cmb_QtyIMEI).Row >= 0 And .QtyIMEI_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Cmb_QtyIMEI).Row).Height = 0
            If TLP_Item.GetPositionFromControl(SlcMultiCombo_FromLocation).Row >= 0 And .FromLocationD_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_FromLocation).Row).Height = 0
            If TLP_Item.GetPositionFromControl(SlcMultiCombo_ToLocation).Row >= 0 And .ToLocationD_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_ToLocation).Row).Height = 0
            If TLP_Item.GetPositionFromControl(SlcMultiCombo_Job).Row >= 0 And .Job_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_Job).Row).Height = 0
            If TLP_Item.GetPositionFromControl(SlcMultiCombo_Order).Row >= 0 And .Order_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_Order).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_ItemLocalId).Row >= 0 And .ItemDisplayId_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_ItemLocalId).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Txt_Barcode).Row >= 0 And .BarcodeActive = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Txt_Barcode).Row).Height = 0

            ' The Serial2 row is 0 when hidden and 40 otherwise. The Else branch also runs when
            ' the label is not in the panel, and in that case it indexes RowStyles with that row
            ' number.
            If TLP_Item.GetPositionFromControl(Lbl_Serial2).Row >= 0 And Lbl_Serial2.Visible = False Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Serial2).Row).Height = 0
            Else
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Serial2).Row).Height = 40
            End If

            ' These checks read the label's Visible value computed above, not the raw flags, so a
            ' row is collapsed exactly when its label was hidden.
            If TLP_Item.GetPositionFromControl(Lbl_Serial).Row >= 0 And Lbl_Serial.Visible = False Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Serial).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_Attrib1).Row >= 0 And Lbl_Attrib1.Visible = False Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib1).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_Attrib2).Row >= 0 And Lbl_Attrib2.Visible = False Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib2).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_Attrib3).Row >= 0 And Lbl_Attrib3.Visible = False Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib3).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_Attrib4).Row >= 0 And Lbl_Attrib4.Visible = False Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib4).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_Attrib5).Row >= 0 And Lbl_Attrib5.Visible = False Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib5).Row).Height = 0

            If TLP_Item.GetPositionFromControl(Lbl_LineRemarks).Row >= 0 And .LineRemarks_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_LineRemarks).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_LineRemarks2).Row >= 0 And .LineRemarks2_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_LineRemarks2).Row).Height = 0
            ' Weight, Qty2 and Qty3 live in other panels, so each one is collapsed in its own
            ' TableLayoutPanel.
            If Tlp_PackingWeight.GetPositionFromControl(Lbl_Weight).Row >= 0 And .WeightVisible = 0 Then Tlp_PackingWeight.RowStyles(Tlp_PackingWeight.GetPositionFromControl(Lbl_Weight).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row >= 0 And .Qty2_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row >= 0 And .Qty3_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row).Height = 0

            ' The rate-area rows use Or: a row is collapsed if the rate column is off or its own
            ' flag is off. This mirrors the And used when the control was shown.
            If TLP_QtyRate.GetPositionFromControl(Txt_Rate).Row >= 0 And .RateColumnVisible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Rate).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_RateMax).Row >= 0 And (.RateColumnVisible = 0 Or .SavingColumn_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_RateMax).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_Saving).Row >= 0 And (.RateColumnVisible = 0 Or .SavingColumn_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Saving).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_MinRateC).Row >= 0 And (.RateColumnVisible = 0 Or .MinRate_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_MinRateC).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_BalQtyC).Row >= 0 And .ItemBalance_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_BalQtyC).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_CostRateC).Row >= 0 And (.RateColumnVisible = 0 Or .ItemCost_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_CostRateC).Row).Height = 0

            ' The totals rows follow the same rule. Each tax row, discount row, trade-offer row
            ' and WHT row is collapsed when either its flag or RateColumnVisible is 0.
            If Tlp_Totals.GetPositionFromControl(Txt_TradeOffer).Row >= 0 And (.TO_Active = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TradeOffer).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_DistDisc).Row >= 0 And (.distdisc_Active = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_DistDisc).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_SoleDisc).Row >= 0 And (.soledisc_Active = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_SoleDisc).Row).Height = 0

            If Tlp_Totals.GetPositionFromControl(Txt_DiscOnRate).Row >= 0 And (.Discount_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_DiscOnRate).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_DiscPercent).Row >= 0 And (.Discount_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_DiscPercent).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_DiscValue).Row >= 0 And (.Discount_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_DiscValue).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_Disc2OnRate).Row >= 0 And (.Discount2_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Disc2OnRate).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_Disc2Percent).Row >= 0 And (.Discount2_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Disc2Percent).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_Disc2Value).Row >= 0 And (.Discount2_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Disc2Value).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_TaxPercent).Row >= 0 And (.RateColumnVisible = 0 Or .TaxColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TaxPercent).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_TaxValue).Row >= 0 And (.RateColumnVisible = 0 Or .TaxColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TaxValue).Row).Height = 0

            If Tlp_Totals.GetPositionFromControl(Txt_TaxByWeightMultiplier).Row >= 0 And (.RateColumnVisible = 0 Or .TaxPerWeight_Visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TaxByWeightMultiplier).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_TaxByWeightValue).Row >= 0 And (.RateColumnVisible = 0 Or .TaxPerWeight_Visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TaxByWeightValue).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_TaxByCountMultiplier).Row >= 0 And (.RateColumnVisible = 0 Or .TaxPerCount_Visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TaxByCountMultiplier).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_TaxByCountValue).Row >= 0 And (.RateColumnVisible = 0 Or .TaxPerCount_Visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TaxByCountValue).Row).Height = 0

            If Tlp_Totals.GetPositionFromControl(Txt_Tax2Percent).Row >= 0 And (.RateColumnVisible = 0 Or .Tax2_visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Tax2Percent).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_Tax2Value).Row >= 0 And (.RateColumnVisible = 0 Or .Tax2_visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Tax2Value).Row).Height = 0

            If Tlp_Totals.GetPositionFromControl(Txt_Wht1Percent).Row >= 0 And (.RateColumnVisible = 0 Or .WHT1_visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Wht1Percent).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_Wht1Value).Row >= 0 And (.RateColumnVisible = 0 Or .WHT1_visible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Wht1Value).Row).Height = 0

        End With
        ' These subtotal boxes are always locked because they show calculated amounts, not user
        ' input.
        Common.LockTextbox(Txt_LineTotal)
        Common.LockTextbox(Txt_TradeOffer)
        Common.LockTextbox(Txt_LineTotalAfterTradeOffer)

        Common.LockTextbox(Txt_DistDisc)
        Common.LockTextbox(Txt_LineTotalAfterDistDisc)

        Common.LockTextbox(Txt_SoleDisc)
        Common.LockTextbox(Txt_LineTotalAfterSoleDisc)
        Common.LockTextbox(Txt_LineTotalAfterDiscount)

        Common.LockTextbox(Txt_LineTotalAfterTax)
        Common.LockTextbox(Txt_LineTotalAfterWHT)

        ' All four shipment boxes are locked, including the GST percent, so their values come only
        ' from loaded data.
        Common.LockTextbox(Txt_Shipment)
        Common.LockTextbox(Txt_GstOnShipmentPercent)
        Common.LockTextbox(Txt_GstOnShipmentValue)
        Common.LockTextbox(Txt_LineTotalAfterGstOnShipment)

        ' The mode is picked by matching this form's caption against "Add New " or "Edit "
        ' followed by SourceForm.Text. A caption matching neither skips both blanking and loading.
        If Me.Text = "Add New " & SourceForm.Text Then
            blank_all(Me, True)
        ElseIf Me.Text = "Edit " & SourceForm.Text Then
            With SourceForm
                ' Edit mode reads the row under Grd_SaleTax's current cell. CurrentCellAddress.Y
                ' is that row's index, so the grid must have a current cell. Columns are looked up
                ' by header text, and several header names are built from SourceForm captions, so
                ' those captions must match the grid's headers exactly.
                Lbl_Id.Text = SourceForm.Txt_Id.Text
                Txt_SaleTaxdId.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value
                Txt_GroupTag.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Group").Value
                ' The stored QtyIMEI_Id is used directly as the combo's index.
                Cmb_QtyIMEI.SelectedIndex = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyIMEI_Id").Value
                TaxMethod_Id = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("TaxMethod_Id").Value
                ' The job picker takes its id from Job_SaleTaxD_id and its display text from the
                ' Order column.
                SlcMultiCombo_Job.MyId = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Job_SaleTaxD_id").Value
                SlcMultiCombo_Job.MyText = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Order").Value
                Cmb_TransType.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Type").Value
                Cmb_QtyType.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Qty. Type").Value

                SlcMultiCombo_Contract.MyId = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Contract_Id").Value
                SlcMultiCombo_Contract.MyText = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Contract #").Value
                SlcMultiCombo_FromLocation.MyId = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("From Location #").Value
                SlcMultiCombo_FromLocation.MyText = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.FromLocationD_Caption).Value
                SlcMultiCombo_ToLocation.MyId = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("To Location #").Value
                SlcMultiCombo_ToLocation.MyText = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.ToLocationD_Caption).Value
                ' The item id is set and the after-select routine runs first. The barcode and item
                ' name are then set from the saved row, replacing any value the routine put in
                ' those two controls.
                SlcMultiCombo_Item.MyId = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value
                SlcMultiCombo_Item_AfterSelectEvent()
                Txt_Barcode.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Barcode_Caption).Value
                SlcMultiCombo_Item.MyText = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value


                ' Outside compact mode, the serial and attributes go into the single-field
                ' controls. In compact mode with QtyIMEI_Id = 1, Fill_Serial is called instead.
                If SourceForm.Serialized_Inventory_Compact = 0 Then
                    SlcMultiCombo_Serial.MyText = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.SerialNumber_Caption).Value

                    ' Len works as a condition here: any non-empty Attrib1 caption counts as true,
                    ' and an empty one skips the grid lookup.
                    If Len(SourceForm.Attrib1_Caption) Then
                        ' DateTimePicker.Value throws for dates outside MinDate to MaxDate, so the
                        ' stored value is checked against both bounds first. An out-of-range or
                        ' unreadable value falls back to a fixed date string.
                        If SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value > Dt_Expiry.MinDate And SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value < Dt_Expiry.MaxDate Then
                            Dt_Expiry.Value = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value
                        Else
                            Dt_Expiry.Value = "1/1/1901"
                        End If
                    Else
                        Dt_Expiry.Value = "1/1/1901"
                    End If
                    Cmb_Attrib2.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib2_Caption).Value
                    Cmb_Attrib3.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib3_Caption).Value
                    Cmb_Attrib4.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib4_Caption).Value
                    Cmb_Attrib5.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib5_Caption).Value

                ElseIf SourceForm.Serialized_Inventory_Compact = 1 And QtyIMEI_Id = 1 Then
                    Fill_Serial()
                End If

                ' Cmb_Units is set from the row's QtyUnit_id before the weight lookup,
                ' so it uses the row's unit. Common.conn must already be open.
                Common.ShowComboText(Cmb_Units, SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value)
                ' ifnull turns a null weight into 0, and no matching row returns Nothing, which
                ' leaves the box empty.
                Dim Cmd_Weight As Object = New MySqlCommand("select ifnull(weight,0) from items_unit where itemunit_id=@itemunit_id and item_id=@item_id", Common.conn)
                Cmd_Weight.Parameters.AddWithValue("@itemunit_id", Cmb_Units.SelectedValue)
                Cmd_Weight.Parameters.AddWithValue("@item_id", Common.MyConvertToDecimal(SlcMultiCombo_Item.MyId))
                Txt_Weight.Text = Cmd_Weight.ExecuteScalar

                ' The balance column's header is Qty_Caption followed by " in Hand". Qty2, Qty3
                ' and Qty are read from columns named by their captions.
                Txt_BalQtyC.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption & " in Hand").Value
                Txt_Qty2.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty2_Caption).Value
                Txt_Qty3.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty3_Caption).Value
                Txt_Qty.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value
                ' The unit combo is set again from QtyUnit_id after the quantity boxes are filled,
                ' so it ends on the row's unit.
                Common.ShowComboText(Cmb_Units, SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value)

                ' Retail price and saving are taken from the row only when the saving column is
                ' visible. Otherwise both boxes get 0.
                Txt_RateMax.Text = IIf(SourceForm.SavingColumn_Visible = 1, SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption).Value, 0)
                ' The unit combos for rate, carry and zakat are each set from their own stored
                ' unit id through ShowComboText.
                Common.ShowComboText(Cmb_UnitRate, SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value)

                Txt_Rate.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value
                Common.ShowComboText(Cmb_UnitCarry, SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Carry_UnitId").Value)

                Txt_Carry.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Carry_Caption).Value
                Common.ShowComboText(Cmb_UnitZakat, SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Zakat_UnitId").Value)

                Txt_Zakat.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Zakat_Caption).Value


                ' The saving column's header contains a line break (vbNewLine between "Saving" and
                ' "(C)"), so the lookup key has to include it.
                Txt_Saving.Text = IIf(SourceForm.SavingColumn_Visible = 1, SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Saving" & vbNewLine & "(C)").Value, 0)


                Txt_TradeOffer.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value

                Txt_DistDisc.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value
                Txt_SoleDisc.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value

                ' Only the value side of each discount is loaded. The percent boxes are not read
                ' from the grid here.
                Txt_DiscValue.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value
                Txt_Disc2Value.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value

                ' Tax percent, tax per weight, tax per count, tax 2 and WHT are read from columns
                ' named by their captions plus a fixed suffix.
                Txt_TaxPercent.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " %").Value
                Txt_TaxByWeightValue.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Weight").Value

                Txt_TaxByCountValue.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Count").Value

                Txt_Tax2Percent.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax2_Caption & " %").Value
                Txt_Wht1Percent.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " %").Value

                ' Calls the two discount-value LostFocus handlers directly, passing Load's sender
                ' and e. Whatever they derive from the loaded values runs without the user
                ' visiting those boxes.
                Txt_DiscValue_LostFocus(sender, e)
                Txt_Disc2Value_LostFocus(sender, e)


                ' DC, serial number and both line remarks are copied as stored. The remark columns
                ' are named by the remark captions.
                Txt_DcdId.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("DC").Value
                Txt_Seq.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("S.No.").Value
                Txt_LineRemarks.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.LineRemark_Caption).Value
                Txt_LineRemarks2.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.LineRemark2_Caption).Value

                ' Commission, shipment, GST-on-shipment and IBFT figures, including their
                ' subtotals, are copied from the row, not recalculated in this method.
                Txt_CommPercent.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Comm.%").Value
                Txt_CommValue.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Comm. Value").Value
                Txt_LineTotalAfterComm.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total after Comm.").Value

                Txt_Shipment.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Shp/Chg").Value
                Txt_GstOnShipmentPercent.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("GST/Shp %").Value
                Txt_GstOnShipmentValue.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("GST/Shp Value").Value
                Txt_LineTotalAfterGstOnShipment.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total After GST/Shp.").Value

                Txt_IbftPercent.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("IBFT %").Value
                Txt_IbftValue.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("IBFT Value").Value
                Txt_LineTotalAfterIbft.Text = SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total after IBFT.").Value


            End With
        End If


        ' Setup_Screen runs after both modes have filled the controls, so it sees either the
        ' blanked or the loaded values.
        Setup_Screen()

        ' Focus goes to the first visible entry control in this order: from-location, to-location,
        ' barcode, Serial2, category picker, and finally the item picker.
        If SlcMultiCombo_FromLocation.Visible = True Then
            SlcMultiCombo_FromLocation.Focus()
        ElseIf SlcMultiCombo_ToLocation.Visible = True Then
            SlcMultiCombo_ToLocation.Focus()
        ElseIf Txt_Barcode.Visible = True Then
            Txt_Barcode.Focus()
        ElseIf SourceForm.Serial2_Visible = 1 Then
            Txt_Serial2.Focus()
        ElseIf SourceForm.AddByCategory_Visible = 1 Then
            SlcMultiCombo_ItemCategories.Focus()
        Else
            SlcMultiCombo_Item.Focus()
        End If
        ' This runs after the chain above, so when item heads are enabled they take focus over
        ' every other choice.
        If SourceForm.AddByItemHead_Visible = 1 Then SlcMultiCombo_ItemHead.Focus()

        ' The form height is the sum of the four panels, plus the serial panel only when it is
        ' visible, plus three times the save/cancel panel height. Example: 300 + 60 + 120 + 400 +
        ' 0 + 3 × 40 = 1000 pixels.
        Me.Height = TLP_Item.Height + Tlp_PackingWeight.Height + TLP_QtyRate.Height + Tlp_Totals.Height + IIf(Panel_Serial.Visible = True, Panel_Serial.Height, 0) + (Panel_SaveCancel.Height * 3)
        ' The width follows Tlp_Totals. FlowLayoutPanel1 is then given the form's full size so it
        ' covers the client area.
        Me.Width = Tlp_Totals.Width
        FlowLayoutPanel1.Size = Me.Size

    End Sub

End Class
