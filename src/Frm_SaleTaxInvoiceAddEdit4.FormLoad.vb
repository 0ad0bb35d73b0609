' Sets up the sale-tax line editor when it loads and, in edit mode, fills it from the invoice
' grid's current row. Nearly every step reads a setting on SourceForm, mostly integer flags
' compared with 0 or 1, to set captions, visibility, tab stops, locks and the row heights of the
' TableLayoutPanels. Row heights are set in passes: heights given early to TLP_QtyRate and
' Tlp_Totals are wiped by a reset to 27, and only assignments made after that reset stand. In edit
' mode, values are copied from SourceForm.Grd_SaleTax by column names partly built from SourceForm
' captions, and then the discount LostFocus handlers derive the dependent fields. Focus, the final
' quantity locks, the last-rate row and Setup_Screen come last.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' sender and e are passed on unchanged to Cmb_RateType_SelectedIndexChanged and, in edit mode,
    ''' to the two discount-value LostFocus handlers, so in those calls sender is not the control
    ''' that lost focus.
    ''' </summary>
    Private Sub Frm_saletaxAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' cmd is used only in edit mode, for the unit-weight query, and tempds holds the
        ' against-voucher lookups for the two jobs. Both get fresh instances before they are read.
        Dim cmd As MySqlCommand
        Dim tempds As DataSet
        Dim Sdr As MySqlDataAdapter
        ' The two against-voucher lists are filled before anything else, so they already hold
        ' their entries when edit mode later selects a voucher type in cmb_AgainstVoucher and
        ' cmb_Against2Voucher through ShowComboText.
        fill_AgainstVoucher()
        fill_Against2Voucher()


        ' i and j are loop counters shared by several loops below. Ds and Ds2 are reused, first
        ' for the user-rights lookups and then in edit mode for the job line's item and its units.
        Dim i As Integer
        Dim Ds As DataSet
        Dim j As Integer
        Dim Ds2 As DataSet
        cmd = New MySqlCommand
        tempds = New DataSet
        Sdr = New MySqlDataAdapter

        ' Each job quantity label joins the job caption and a quantity caption with one space. For
        ' example, a job caption of Job and a Qty2 caption of Bags give Job Bags.
        Lbl_JobQty2.Text = SourceForm.job_caption & " " & SourceForm.Qty2_Caption
        Lbl_JobQty4.Text = SourceForm.job_caption & " " & SourceForm.Qty4_Caption
        Lbl_JobQty.Text = SourceForm.job_caption & " " & SourceForm.Qty_Caption
        ' Only the values 0 and 1 change the job quantity-2 and quantity-4 controls. Any other
        ' value leaves their visibility as it was.
        Select Case SourceForm.Job_DropdownDetailTypeId
            Case 0
                Lbl_JobQty2.Visible = False
                Txt_JobQty2.Visible = False
                Lbl_JobQty4.Visible = False
                Txt_JobQty4.Visible = False
            Case 1
                Lbl_JobQty2.Visible = True
                Txt_JobQty2.Visible = True
                Lbl_JobQty4.Visible = True
                Txt_JobQty4.Visible = True
        End Select

        ' The second job's labels are built the same way from job2_caption, so the two sets differ
        ' only in their caption.
        Lbl_Job2Qty2.Text = SourceForm.job2_caption & " " & SourceForm.Qty2_Caption
        Lbl_Job2Qty4.Text = SourceForm.job2_caption & " " & SourceForm.Qty4_Caption
        Lbl_Job2Qty.Text = SourceForm.job2_caption & " " & SourceForm.Qty_Caption
        ' This applies the same rule to the second job.
        Select Case SourceForm.Job2_DropdownDetailTypeId
            Case 0
                Lbl_Job2Qty2.Visible = False
                Txt_Job2Qty2.Visible = False
                Lbl_Job2Qty4.Visible = False
                Txt_Job2Qty4.Visible = False
            Case 1
                Lbl_Job2Qty2.Visible = True
                Txt_Job2Qty2.Visible = True
                Lbl_Job2Qty4.Visible = True
                Txt_Job2Qty4.Visible = True

        End Select

        ' Only a value of 1 shows the picture panel, and any other value hides it. Several flag
        ' blocks further down act only on 1 and otherwise leave the designer's setting.
        If SourceForm.itemAttachmentViewer_Visible = 1 Then
            Panel_Pics.Visible = True
        Else
            Panel_Pics.Visible = False
        End If
        ' The attachment grid starts with no rows. Its columns are looked up by name afterwards,
        ' as the width setting below does, so the column name strings act as keys.
        With Grd_Pics
            .RowCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Pics, "custpic_id", False, 0)
            CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
            ' Only the file-name column is visible, and it is 30 pixels narrower than the grid. A
            ' 400-pixel grid, for example, gives a 370-pixel column. The id and stored file-name
            ' columns stay hidden.
            Grd_Pics.Columns("File Name(s)").width = Grd_Pics.Width - 30
        End With
        ' A value of 1 shows the conversion quantity, its direction combo and two total fields.
        ' The totals' labels come from captions, so a Qty caption of Pcs gives Total Pcs.
        If SourceForm.QtyForConversion_Visible = 1 Then
            Lbl_QtyForConversion.Text = SourceForm.QtyForConversion_Caption
            Lbl_QtyxQty4.Text = "Total " & SourceForm.Qty_Caption
            Lbl_QtyForConvXqty4.Text = "Total " & SourceForm.QtyForConversion_Caption
            Txt_QtyxQty4.Visible = True
            Txt_QtyForConvXqty4.Visible = True
            Lbl_QtyxQty4.Visible = True
            Lbl_QtyForConvXqty4.Visible = True
            Lbl_QtyForConversion.Visible = True
            Txt_QtyForConversion.Visible = True
            Cmb_UnitForConversion.Visible = True
            ' GetPositionFromControl gives a row of -1 for a control outside the panel. The >= 0
            ' check keeps RowStyles from being indexed with -1. The same guard recurs throughout
            ' this method.
            If TLP_QtyRate.GetPositionFromControl(Txt_QtyForConversion).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_QtyForConversion).Row).Height = 26
            ' The direction texts added here are the exact strings that edit mode compares
            ' Cmb_UnitForConversion.Text against when it recalculates the conversion quantity.
            ' Renaming one changes which conversion, if any, is applied.
            Select Case SourceForm.QtyForConversionIndex_Visible
                Case 1
                    Cmb_UnitForConversion.Items.Clear()
                    Cmb_UnitForConversion.Items.Add("Mtr>Yrd")
                    Cmb_UnitForConversion.Items.Add("Yrd>Mtr")
                Case 2
                    Cmb_UnitForConversion.Items.Clear()
                    Cmb_UnitForConversion.Items.Add("Kg>Pound")
                    Cmb_UnitForConversion.Items.Add("Pound>Kg")
            End Select
            ' Setting index 0 needs at least one item in the combo. Only the values 1 and 2 of
            ' QtyForConversionIndex_Visible fill it here. Any other value keeps whatever items the
            ' combo already has, and an empty combo throws here.
            Cmb_UnitForConversion.SelectedIndex = 0
        Else
            ' With SelectedIndex at -1 no direction is chosen, so edit mode's conversion step
            ' matches none of its texts, and the conversion quantity keeps the value copied from
            ' the against quantity.
            Txt_QtyxQty4.Visible = False
            Txt_QtyForConvXqty4.Visible = False
            Lbl_QtyxQty4.Visible = False
            Lbl_QtyForConvXqty4.Visible = False

            Lbl_QtyForConversion.Visible = False
            Txt_QtyForConversion.Visible = False
            Cmb_UnitForConversion.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Txt_QtyForConversion).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_QtyForConversion).Row).Height = 0
            Cmb_UnitForConversion.SelectedIndex = -1
        End If
        ' A pending voucher type of "0" or an empty string hides the stock-pending panel. Any
        ' other value rebuilds its two grids.
        If SourceForm.PendingInfo_VoucherTypeId = "0" Or SourceForm.PendingInfo_VoucherTypeId = "" Then
            Panel_StockPending.Visible = False
        Else

            '***********Stock Pending****************
            With Grd_StockInTransit_M
                ' With AutoGenerateColumns off, a bound data source adds no columns of its own, so
                ' only the columns created here appear.
                .AutoGenerateColumns = False
                .RowHeadersVisible = False
                ' The columns are cleared before they are created, so the grid never holds
                ' duplicate columns.
                .ColumnCount = 0
                CreateTextBoxCol(Grd_StockInTransit_M, "vtype_id", False, 0)
                CreateTextBoxCol(Grd_StockInTransit_M, "Location", True, 0)
                CreateTextBoxCol(Grd_StockInTransit_M, "Qty", True, 0)
                .RowCount = 0
                Set_GridColumnAutoSizeMode(Grd_StockInTransit_M)
            End With
            ' The detail grid is rebuilt the same way: its columns are cleared, four visible
            ' columns are created, its rows are emptied and the auto-size mode is applied.
            With Grd_StockInTransit_D
                .AutoGenerateColumns = False
                .RowHeadersVisible = False
                .ColumnCount = 0
                CreateTextBoxCol(Grd_StockInTransit_D, "#", True, 0)
                CreateTextBoxCol(Grd_StockInTransit_D, "Date", True, 0)
                CreateTextBoxCol(Grd_StockInTransit_D, "Name", True, 0)
                CreateTextBoxCol(Grd_StockInTransit_D, "Qty", True, 0)
                .RowCount = 0
                Set_GridColumnAutoSizeMode(Grd_StockInTransit_D)
            End With
        End If
        ' The wastage and against-quantity controls appear only when both wastage and job are
        ' visible. Wastage_Editable chooses between the editable set, which adds raise and
        ' total-quantity fields, and the read-only set.
        If SourceForm.Wastage_Visible = 1 And SourceForm.Job_Visible = 1 Then
            If SourceForm.Wastage_Editable = 1 Then
                ' The editable set shows both raise and wastage rows, each with a percent, a
                ' quantity and a unit combo that also needs Unit_Visible.
                Lbl_RaisePercentEditable.Visible = True
                Lbl_RaiseValueEditable.Visible = True
                Txt_RaisePercentEditable.Visible = True
                Txt_RaiseQtyEditable.Visible = True
                ' Wastage_Visible and Job_Visible are already 1 inside this branch, so only
                ' Unit_Visible decides whether this unit combo shows.
                Cmb_UnitRaiseEditable.Visible = IIf(SourceForm.Unit_Visible = 1 And SourceForm.Wastage_Visible = 1 And SourceForm.Job_Visible = 1, True, False)
                If TLP_QtyRate.GetPositionFromControl(Lbl_RaisePercentEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_RaisePercentEditable).Row).Height = 26
                If TLP_QtyRate.GetPositionFromControl(Lbl_RaiseValueEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_RaiseValueEditable).Row).Height = 26

                Lbl_WastagePercentEditable.Visible = True
                Lbl_WastageValueEditable.Visible = True
                Txt_WastagePercentEditable.Visible = True
                Txt_WastageQtyEditable.Visible = True
                Cmb_UnitWastageEditable.Visible = IIf(SourceForm.Unit_Visible = 1 And SourceForm.Wastage_Visible = 1 And SourceForm.Job_Visible = 1, True, False)
                If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row).Height = 26
                If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row).Height = 26

                ' In the editable set the against-quantity unit is a text box, not a combo. In
                ' edit mode it is filled from the first unit row of the job line's item.
                Lbl_AgainstQtyEditable.Visible = True
                Txt_AgainstQtyEditable.Visible = True
                Txt_UnitAgainstQtyEditable.Visible = True
                If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row).Height = 26

                Txt_TotalQtyEditable.Visible = True
                Lbl_TotalQtyEditable.Visible = True
                Txt_UnitTotalQtyEditable.Visible = True

            Else

                ' The read-only set shows wastage with a text-box unit and the against quantity
                ' with a unit combo. Edit mode fills that combo from the job line's item.
                Lbl_WastagePercent.Visible = True
                Lbl_WastageValue.Visible = True
                Txt_WastagePercent.Visible = True
                Txt_WastageQty.Visible = True
                Txt_UnitWastage.Visible = IIf(SourceForm.Unit_Visible = 1 And SourceForm.Wastage_Visible = 1 And SourceForm.Job_Visible = 1, True, False)
                If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row).Height = 26
                If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row).Height = 26

                Lbl_AgainstQty.Visible = True
                Txt_AgainstQty.Visible = True
                Cmb_UnitAgainstQty.Visible = True
                If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row).Height = 26

                ' The total-quantity fields belong to the editable set and are hidden in read-only
                ' mode.
                Txt_TotalQtyEditable.Visible = False
                Lbl_TotalQtyEditable.Visible = False
                Txt_UnitTotalQtyEditable.Visible = False
            End If
        Else
            ' With wastage or job hidden, both the read-only and the editable sets are hidden and
            ' their rows collapsed. Dock is also set to None on the wastage controls, so they no
            ' longer fill their table cells.
            Lbl_WastagePercent.Visible = False
            Lbl_WastageValue.Visible = False
            Txt_WastagePercent.Visible = False
            Txt_WastageQty.Visible = False
            Txt_UnitWastage.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercent).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValue).Row).Height = 0
            Lbl_WastagePercent.Dock = DockStyle.None
            Lbl_WastageValue.Dock = DockStyle.None
            Txt_WastagePercent.Dock = DockStyle.None
            Txt_WastageQty.Dock = DockStyle.None
            Txt_UnitWastage.Dock = DockStyle.None

            Lbl_AgainstQty.Visible = False
            Txt_AgainstQty.Visible = False
            Cmb_UnitAgainstQty.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQty).Row).Height = 0


            Lbl_WastagePercentEditable.Visible = False
            Lbl_WastageValueEditable.Visible = False
            Txt_WastagePercentEditable.Visible = False
            Txt_WastageQtyEditable.Visible = False
            Cmb_UnitWastageEditable.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastagePercentEditable).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_WastageValueEditable).Row).Height = 0
            Lbl_WastagePercentEditable.Dock = DockStyle.None
            Lbl_WastageValueEditable.Dock = DockStyle.None
            Txt_WastagePercentEditable.Dock = DockStyle.None
            Txt_WastageQtyEditable.Dock = DockStyle.None
            Cmb_UnitWastageEditable.Dock = DockStyle.None

            Lbl_AgainstQtyEditable.Visible = False
            Txt_AgainstQtyEditable.Visible = False
            Txt_UnitAgainstQtyEditable.Visible = False
            If TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_AgainstQtyEditable).Row).Height = 0


        End If

        ' There is no Else branch, so a value other than 1 leaves these controls as the designer
        ' set them. The zakat, carry, commission, shipping, GST-on-shipping and IBFT blocks below
        ' work the same way.
        If SourceForm.SaleRate_Visible = 1 Then
            Lbl_SaleRate.Visible = True
            Cmb_UnitSaleRate.Visible = IIf(SourceForm.Unit_Visible = 1 And SourceForm.SaleRate_Visible = 1, True, False)
            Txt_SaleRate.Visible = True
        End If

        ' Captions are set whether or not the fields are shown, and the same captions name the
        ' grid columns read in edit mode.
        Lbl_Zakat.Text = SourceForm.Zakat_Caption
        Lbl_Carry.Text = SourceForm.Carry_Caption

        If SourceForm.Zakat_Visible = 1 Then
            Lbl_Zakat.Visible = True
            Cmb_UnitZakat.Visible = True
            Txt_Zakat.Visible = True
        End If
        ' Clearing first keeps the order fixed, so a default id of 0 selects Retail, 1 selects W/S
        ' and 2 selects Final.
        Cmb_RateType.Items.Clear()
        Cmb_RateType.Items.Add("Retail")
        Cmb_RateType.Items.Add("W/S")
        Cmb_RateType.Items.Add("Final")
        ' RateType_DefaultId must be 0, 1 or 2 to match the three items just added. Any other
        ' value makes SelectedIndex throw.
        Cmb_RateType.SelectedIndex = SourceForm.RateType_DefaultId
        ' The handler is called directly so the default rate type is applied even when the
        ' assignment above raises no change event.
        Cmb_RateType_SelectedIndexChanged(Me, e)
        ' Hiding the selector does not undo the default rate type, because its change handler has
        ' already run above.
        If SourceForm.RateType_Visible = 1 Then
            Lbl_RateType.Visible = True
            Cmb_RateType.Visible = True
        Else
            Lbl_RateType.Visible = False
            Cmb_RateType.Visible = False
        End If
        ' Only 0 hides the IMEI quantity controls. Tlp_Item_0 is not touched by the later
        ' row-height reset loops, so this zero height stands.
        If SourceForm.QtyIMEI_Visible = 0 Then
            Lbl_QtyIMEI.Visible = False
            Cmb_QtyIMEI.Visible = False
            If Tlp_Item_0.GetPositionFromControl(Cmb_QtyIMEI).Row >= 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(Cmb_QtyIMEI).Row).Height = 0
        End If
        If SourceForm.Carry_Visible = 1 Then
            Lbl_Carry.Visible = True
            Cmb_UnitCarry.Visible = True
            Txt_Carry.Visible = True
        End If
        If SourceForm.Commission_Visible = 1 Then
            Lbl_Commission.Visible = True
            Lbl_CommValue.Visible = True
            Txt_CommPercent.Visible = True
            Txt_CommValue.Visible = True
            Lbl_LineTotalAfterComm.Visible = True
            Txt_LineTotalAfterComm.Visible = True
            If Tlp_Totals.GetPositionFromControl(Txt_CommPercent).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_CommPercent).Row).Height = 26
            If Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterComm).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterComm).Row).Height = 26

        End If

        If SourceForm.Shippingcharges_Visible = 1 Then
            Lbl_Shipment.Visible = True
            Txt_Shipment.Visible = True
            If Tlp_Totals.GetPositionFromControl(Txt_Shipment).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_Shipment).Row).Height = 26
        End If
        If SourceForm.ShippingGST_Visible = 1 Then
            Lbl_GstOnShipmentPercent.Visible = True
            Txt_GstOnShipmentPercent.Visible = True
            Lbl_GstOnShipmentValue.Visible = True
            Txt_GstOnShipmentValue.Visible = True
            Lbl_LineTotalAfterGstOnShipment.Visible = True
            Txt_LineTotalAfterGstOnShipment.Visible = True
            If Tlp_Totals.GetPositionFromControl(Txt_GstOnShipmentPercent).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_GstOnShipmentPercent).Row).Height = 26
            If Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterGstOnShipment).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterGstOnShipment).Row).Height = 26
        End If
        If SourceForm.IBFT_Visible = 1 Then
            Lbl_IbftPercent.Visible = True
            Lbl_IbftValue.Visible = True
            Txt_IbftPercent.Visible = True
            Txt_IbftValue.Visible = True
            Lbl_LineTotalAfterIbft.Visible = True
            Txt_LineTotalAfterIbft.Visible = True
            If Tlp_Totals.GetPositionFromControl(Txt_IbftPercent).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_IbftPercent).Row).Height = 26
            If Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterIbft).Row >= 0 Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_LineTotalAfterIbft).Row).Height = 26
        End If
        ' For each percent/value pair, a flag of 0 puts the percent box in the tab order and any
        ' other value puts the value box there instead. Both boxes stay visible. The same rule
        ' holds for the blocks below.
        If SourceForm.disc1_percentValue_enabled = 0 Then
            Txt_DiscPercent.TabStop = True
            Txt_DiscValue.TabStop = False
        Else
            Txt_DiscPercent.TabStop = False
            Txt_DiscValue.TabStop = True
        End If
        If SourceForm.disc2_percentValue_enabled = 0 Then
            Txt_Disc2Percent.TabStop = True
            Txt_Disc2Value.TabStop = False
        Else
            Txt_Disc2Percent.TabStop = False
            Txt_Disc2Value.TabStop = True
        End If
        If SourceForm.tax1_percentValue_enabled = 0 Then
            Txt_TaxPercent.TabStop = True
            Txt_TaxValue.TabStop = False
        Else
            Txt_TaxPercent.TabStop = False
            Txt_TaxValue.TabStop = True
        End If
        If SourceForm.tax2_percentValue_enabled = 0 Then
            Txt_Tax2Percent.TabStop = True
            Txt_Tax2Value.TabStop = False
        Else
            Txt_Tax2Percent.TabStop = False
            Txt_Tax2Value.TabStop = True
        End If
        If SourceForm.wht1_percentValue_enabled = 0 Then
            Txt_Wht1Percent.TabStop = True
            Txt_Wht1Value.TabStop = False
        Else
            Txt_Wht1Percent.TabStop = False
            Txt_Wht1Value.TabStop = True
        End If
        If SourceForm.commission_percentValue_enabled = 0 Then
            Txt_CommPercent.TabStop = True
            Txt_CommValue.TabStop = False
        Else
            Txt_CommPercent.TabStop = False
            Txt_CommValue.TabStop = True
        End If
        If SourceForm.IBFT_percentValue_enabled = 0 Then
            Txt_IbftPercent.TabStop = True
            Txt_IbftValue.TabStop = False
        Else
            Txt_IbftPercent.TabStop = False
            Txt_IbftValue.TabStop = True
        End If
        ' In non-compact mode, quantity and unit stay editable and serial details use the per-line
        ' serial and attribute controls. In compact mode with QtyIMEI_Id of 1, a serial grid is
        ' shown and quantity and unit are locked. With QtyIMEI_Id of 0, serial controls are
        ' hidden.
        If SourceForm.Serialized_Inventory_Compact = 0 Then
            ' Only the values 0 and 1 are handled, and any other value changes none of the serial
            ' controls. Panel_Serial is hidden only in this branch, and the compact branch leaves
            ' it as it was.
            Tb_Serial.Visible = False
            Lbl_HeadingSerial.Visible = False
            Grd_Serial.Visible = False
            UnLockTextbox(Txt_Qty)
            Cmb_Units.Enabled = True
            Panel_Serial.Visible = False
        ElseIf SourceForm.Serialized_Inventory_Compact = 1 Then
            ' QtyIMEI_Id is read as it stands when Load runs. In compact mode, a value other than
            ' 0 or 1 leaves the serial controls, Txt_Qty and Cmb_Units untouched.
            If QtyIMEI_Id = 1 Then
                Tb_Serial.Visible = True
                Lbl_HeadingSerial.Visible = True
                Grd_Serial.Visible = True
                LockTextbox(Txt_Qty)
                Cmb_Units.Enabled = False
                ' Clearing ColumnCount first drops any earlier columns, so the grid ends up with
                ' exactly eight: the item id, the serial, five attributes and the hidden
                ' Edit_Status.
                With Grd_Serial
                    .AutoGenerateColumns = False
                    .RowHeadersVisible = False
                    .ColumnCount = 0
                    ' Each serial or attribute column shows only when inventory is serialized, its
                    ' caption is non-empty and its own visible flag is 1. Edit_Status stays
                    ' hidden.
                    CreateTextBoxCol(Grd_Serial, "Item #", IIf(SourceForm.ItemId_Visible = 1, True, False), 0)
                    CreateTextBoxCol(Grd_Serial, SourceForm.SerialNumber_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.SerialNumber_Caption) > 0 And SourceForm.Serial_visible = 1, True, False), 0)
                    CreateTextBoxCol(Grd_Serial, SourceForm.Attrib1_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib1_Caption) > 0 And SourceForm.Attrib1_Visible = 1, True, False), 0)
                    CreateTextBoxCol(Grd_Serial, SourceForm.Attrib2_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib2_Caption) > 0 And SourceForm.Attrib2_Visible = 1, True, False), 0)
                    CreateTextBoxCol(Grd_Serial, SourceForm.Attrib3_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib3_Caption) > 0 And SourceForm.Attrib3_Visible = 1, True, False), 0)
                    CreateTextBoxCol(Grd_Serial, SourceForm.Attrib4_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib4_Caption) > 0 And SourceForm.Attrib4_Visible = 1, True, False), 0)
                    CreateTextBoxCol(Grd_Serial, SourceForm.Attrib5_Caption, IIf(SourceForm.Serialized_Inventory = 1 And Len(SourceForm.Attrib5_Caption) > 0 And SourceForm.Attrib5_Visible = 1, True, False), 0)
                    CreateTextBoxCol(Grd_Serial, "Edit_Status", False, 0)
                    .RowCount = 0
                End With
            ElseIf QtyIMEI_Id = 0 Then
                Tb_Serial.Visible = False
                Lbl_HeadingSerial.Visible = False
                Grd_Serial.Visible = False
                UnLockTextbox(Txt_Qty)
                Cmb_Units.Enabled = True
            End If

        End If
        '********RateAndDiscTabOrder*********
        Select Case SourceForm.TabOrderOfRateAndUnit
            ' With 1 the rate unit follows the rate in the tab order, and with 2 it comes just
            ' before it. For example, a rate TabIndex of 10 gives the unit 11 or 9. Other values
            ' keep the designer order.
            Case 1
                Cmb_UnitRate.TabIndex = Txt_Rate.TabIndex + 1
            Case 2
                Cmb_UnitRate.TabIndex = Txt_Rate.TabIndex - 1
        End Select
        ' This puts the rate-unit combo and the disc-on-rate combo into or out of the tab order
        ' together.
        Select Case SourceForm.TabStopAtRateUnit
            ' Values other than 0 and 1 leave both tab stops as designed.
            Case 0
                Cmb_UnitRate.TabStop = False
                Cmb_DiscOnRate.TabStop = False
            Case 1
                Cmb_UnitRate.TabStop = True
                Cmb_DiscOnRate.TabStop = True
        End Select

        ' Packing-weight rows are sized only when weight is shown. When weight is hidden, the
        ' whole panel is hidden below.
        If SourceForm.WeightVisible = 1 Then
            ' Each row style from 0 to RowCount - 1 is set, so every row of the packing-weight
            ' table must have a row style.
            For i = 0 To Tlp_PackingWeight.RowCount - 1
                Tlp_PackingWeight.RowStyles(i).Height = 27
            Next
        End If
        ' Every row of TLP_QtyRate and Tlp_Totals is reset to 27 here. Any height set for these
        ' two panels above this point does not last, including the 0 and 26 heights in the
        ' conversion, wastage, commission, shipping and IBFT blocks. Only heights assigned further
        ' down, such as the zero-height rules inside the With block and the last-rate row, decide
        ' the final layout.
        For i = 0 To TLP_QtyRate.RowCount - 1
            TLP_QtyRate.RowStyles(i).Height = 27
        Next
        For i = 0 To Tlp_Totals.RowCount - 1
            Tlp_Totals.RowStyles(i).Height = 27
        Next
        ' Txt_Saving is locked whatever the settings. In edit mode it receives the stored saving,
        ' or 0 when the saving column is hidden.
        LockTextbox(Txt_Saving)
        ' Inside this block a leading dot refers to SourceForm, so a member written as .Name and
        ' one written as SourceForm.Name are the same.
        With SourceForm
            Lbl_CostRate.Text = SourceForm.Cost_Caption
            ' The contract row collapses only when contract is hidden.
            If Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_Contract).Row >= 0 And .Contract_Visible = 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_Contract).Row).Height = 0
            SlcMultiCombo_Contract.Visible = IIf(.Contract_Visible = 0, False, True)
            Lbl_Contract.Visible = IIf(.Contract_Visible = 0, False, True)
            ' The Serial2 text box takes its visibility from the label, so Serial2_Visible alone
            ' decides both.
            Lbl_Serial2.Text = SourceForm.Serial2_Caption
            Lbl_Serial2.Visible = IIf(SourceForm.Serial2_Visible = 1, True, False)
            Txt_Serial2.Visible = Lbl_Serial2.Visible
            ' When Serial2 is on, the item, serial and attribute inputs are disabled and quantity
            ' is locked. Dt_Expiry and the attribute combos are enabled or disabled again further
            ' down from QtyPositve.
            If SourceForm.Serial2_Visible = 1 Then
                SlcMultiCombo_Item.Enabled = False
                SlcMultiCombo_Serial.Enabled = False
                Dt_Expiry.Enabled = False
                Cmb_Attrib2.Enabled = False
                Cmb_Attrib3.Enabled = False
                Cmb_Attrib4.Enabled = False
                Cmb_Attrib5.Enabled = False
                LockTextbox(Txt_Qty)

            End If
            ' Group controls are hidden only when the flag is exactly 0. Other values leave them
            ' as designed.
            If .group_visible = 0 Then
                Lbl_GroupName.Visible = False
                SlcMultiCombo_GroupName.Visible = False
                Lbl_GroupTag.Visible = False
                Txt_GroupTag.Visible = False
                If Tlp_Item_0.GetPositionFromControl(Lbl_GroupTag).Row >= 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(Txt_GroupTag).Row).Height = 0
                If Tlp_Item_0.GetPositionFromControl(Txt_GroupTag).Row >= 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(Lbl_GroupTag).Row).Height = 0
            End If
            ' The row rules inside this block test the flag again, and that test is already true
            ' here, so they depend only on whether the control sits in TLP_Item.
            If .AddByCategory_Visible = 0 Then
                SlcMultiCombo_ItemCategories.Visible = False
                Txt_CategoryItemId.Visible = False
                If TLP_Item.GetPositionFromControl(Txt_CategoryItemId).Row >= 0 And .AddByCategory_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Txt_CategoryItemId).Row).Height = 0
                If TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemCategories).Row >= 0 And .AddByCategory_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemCategories).Row).Height = 0
            End If
            If .AddByItemHead_Visible = 0 Then
                SlcMultiCombo_ItemHead.Visible = False
                If TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemHead).Row >= 0 And .AddByItemHead_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(SlcMultiCombo_ItemHead).Row).Height = 0
            End If

            ' The quantity caption also names the quantity grid column and the Against, Wastage,
            ' Raise and in-Hand columns read in edit mode, so changing it changes which cells are
            ' found.
            Lbl_Qty.Text = SourceForm.Qty_Caption
            ' When FOC_Active is 1, the quantity type defaults to its first item, and edit mode
            ' later sets its text from the Qty. Type column. This height is assigned after the
            ' reset loops, so 27 stands.
            If SourceForm.FOC_Active = 1 Then
                Lbl_QtyType.Visible = True
                Cmb_QtyType.Visible = True
                Cmb_QtyType.SelectedIndex = 0
                If TLP_QtyRate.GetPositionFromControl(Cmb_QtyType).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Cmb_QtyType).Row).Height = 27
            Else
                Lbl_QtyType.Visible = False
                Cmb_QtyType.Visible = False
            End If
            ' The transaction type is set to its first item whether or not it is shown. In edit
            ' mode the Type column replaces it.
            Lbl_TransType.Visible = IIf(SourceForm.LineItemTransType_Visible = 1, True, False)
            Cmb_TransType.Visible = IIf(SourceForm.LineItemTransType_Visible = 1, True, False)
            Cmb_TransType.SelectedIndex = 0
            ' These captions also name the location text columns read from Grd_SaleTax in edit
            ' mode.
            Lbl_FromLocation.Text = .FromLocationD_Caption
            Lbl_ToLocation.Text = .ToLocationD_Caption
            ' The rate label takes the discounted-price caption only when the rate-type selector
            ' is hidden.
            If .RateType_Visible = 0 Then Lbl_Rate.Text = .DiscPrice_Caption
            ' RetailPrice_Caption and Barcode_Caption likewise name the grid columns for the
            ' retail price and the barcode in edit mode.
            Lbl_RateMax.Text = .RetailPrice_Caption
            Lbl_Barcode.Text = .Barcode_Caption
            ' With DefaultSaveButton set to 2, the save button is left out of the tab order.
            If .DefaultSaveButton = 2 Then Cmd_Save.TabStop = False
            ' Every first-job control follows Lbl_Job.Visible, so Job_Visible alone governs the
            ' whole first-job section.
            Lbl_Job.Visible = IIf(.Job_Visible = 1, True, False)
            SlcMultiCombo_Job.Visible = Lbl_Job.Visible
            cmb_AgainstVoucher.Visible = Lbl_Job.Visible
            SlcMultiCombo_AgainstVoucher.Visible = Lbl_Job.Visible
            Lbl_AgainstVoucher0.Visible = Lbl_Job.Visible
            Lbl_AgainstVoucher1.Visible = Lbl_Job.Visible
            ' The against labels put "Against " before the job caption, so a caption of Job gives
            ' Against Job and Against Job Detail.
            Lbl_AgainstVoucher0.Text = "Against " & SourceForm.job_caption
            Lbl_AgainstVoucher1.Text = "Against " & SourceForm.job_caption & " Detail"

            Lbl_Job.Text = SourceForm.job_caption & " Item"
            Lbl_JobDetail.Text = SourceForm.job_caption & " Detail"
            Tlp_job1_d.Visible = Lbl_Job.Visible
            Lbl_JobDetail.Visible = Lbl_Job.Visible

            ' The second job section follows Lbl_Job2.Visible the same way, so Job2_Visible alone
            ' governs it.
            Lbl_Job2.Visible = IIf(.Job2_Visible = 1, True, False)
            SlcMultiCombo_Job2.Visible = Lbl_Job2.Visible
            cmb_Against2Voucher.Visible = Lbl_Job2.Visible
            SlcMultiCombo_Against2Voucher.Visible = Lbl_Job2.Visible
            Lbl_Against2Voucher0.Visible = Lbl_Job2.Visible
            Lbl_Against2Voucher1.Visible = Lbl_Job2.Visible
            Lbl_Against2Voucher0.Text = "Against " & SourceForm.job2_caption
            Lbl_Against2Voucher1.Text = "Against " & SourceForm.job2_caption & " Detail"
            Lbl_Job2.Text = SourceForm.job2_caption & " Item"
            Lbl_Job2Detail.Text = SourceForm.job2_caption & " Detail"
            Tlp_job2_d.Visible = Lbl_Job2.Visible
            Lbl_Job2Detail.Visible = Lbl_Job2.Visible

            ' From here on the IIf form is used: 1 shows and any other value hides, unlike the If
            ' blocks above that act only on 1.
            Lbl_Tag.Visible = IIf(.TagD_Visible = 1, True, False)
            SlcMultiCombo_Tag.Visible = IIf(.TagD_Visible = 1, True, False)
            Lbl_Order.Visible = IIf(.Order_Visible = 1, True, False)
            SlcMultiCombo_Order.Visible = Lbl_Order.Visible
            Lbl_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False)
            SlcMultiCombo_FromLocation.Visible = IIf(.FromLocationD_Visible = 1, True, False)
            Lbl_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False)
            SlcMultiCombo_ToLocation.Visible = IIf(.ToLocationD_Visible = 1, True, False)
            ' The item label and combo are always shown, whatever the settings.
            Lbl_Barcode.Visible = IIf(.BarcodeActive = 1, True, False)
            Txt_Barcode.Visible = Lbl_Barcode.Visible
            Lbl_item.Visible = True
            SlcMultiCombo_Item.Visible = Lbl_item.Visible
            ' This re-sets Enabled for Dt_Expiry and Cmb_Attrib2 to Cmb_Attrib5 from QtyPositve.
            ' For these five controls it replaces the value set in the Serial2 block above. When
            ' QtyPositve is 0 they are disabled. Any other value enables them.
            Dt_Expiry.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib2.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib3.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib4.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            Cmb_Attrib5.Enabled = IIf(SourceForm.QtyPositve = 0, False, True)
            ' The per-line serial and attribute labels need a non-empty caption, serialized
            ' inventory, their own visible flag and non-compact mode. The matching print
            ' checkboxes also need both print flags to be 1.
            Lbl_Serial.Visible = IIf(Len(.SerialNumber_Caption) > 0 And .Serialized_Inventory = 1 And .Serial_visible = 1 And .Serialized_Inventory_Compact = 0, True, False)
            Chk_Serial.Visible = IIf(Len(.SerialNumber_Caption) > 0 And .Serialized_Inventory = 1 And .Serial_visible = 1 And .Serialized_Inventory_Compact = 0 And .Serialized_Inventory_Print = 1 And .Serial_Print_visible = 1, True, False)
            Lbl_Serial.Text = SourceForm.SerialNumber_Caption
            SlcMultiCombo_Serial.Visible = Lbl_Serial.Visible
            Lbl_Attrib1.Visible = IIf(Len(.Attrib1_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib1_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False)
            Chk_Attrib1.Visible = IIf(Len(.Attrib1_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib1_Visible = 1 And .Serialized_Inventory_Compact = 0 And .Serialized_Inventory_Print = 1 And .Attrib1_Print_Visible = 1, True, False)
            Lbl_Attrib1.Text = SourceForm.Attrib1_Caption
            ' The expiry picker is the input for attribute 1 and shows or hides with its label.
            Dt_Expiry.Visible = Lbl_Attrib1.Visible
            Lbl_Attrib2.Visible = IIf(Len(.Attrib2_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib2_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False)
            Chk_Attrib2.Visible = IIf(Len(.Attrib2_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib2_Visible = 1 And .Serialized_Inventory_Compact = 0 And .Serialized_Inventory_Print = 1 And .Attrib2_Print_Visible = 1, True, False)
            Lbl_Attrib2.Text = SourceForm.Attrib2_Caption
            Cmb_Attrib2.Visible = Lbl_Attrib2.Visible
            Lbl_Attrib3.Visible = IIf(Len(.Attrib3_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib3_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False)
            Chk_Attrib3.Visible = IIf(Len(.Attrib3_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib3_Visible = 1 And .Serialized_Inventory_Compact = 0 And .Serialized_Inventory_Print = 1 And .Attrib3_Print_Visible = 1, True, False)
            Lbl_Attrib3.Text = SourceForm.Attrib3_Caption
            Cmb_Attrib3.Visible = Lbl_Attrib3.Visible
            Lbl_Attrib4.Visible = IIf(Len(.Attrib4_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib4_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False)
            Chk_Attrib4.Visible = IIf(Len(.Attrib4_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib4_Visible = 1 And .Serialized_Inventory_Compact = 0 And .Serialized_Inventory_Print = 1 And .Attrib4_Print_Visible = 1, True, False)
            Lbl_Attrib4.Text = SourceForm.Attrib4_Caption
            Cmb_Attrib4.Visible = Lbl_Attrib4.Visible
            Lbl_Attrib5.Visible = IIf(Len(.Attrib5_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib5_Visible = 1 And .Serialized_Inventory_Compact = 0, True, False)
            Chk_Attrib5.Visible = IIf(Len(.Attrib5_Caption) > 0 And .Serialized_Inventory = 1 And .Attrib5_Visible = 1 And .Serialized_Inventory_Compact = 0 And .Serialized_Inventory_Print = 1 And .Attrib5_Print_Visible = 1, True, False)
            Lbl_Attrib5.Text = SourceForm.Attrib5_Caption
            Cmb_Attrib5.Visible = Lbl_Attrib5.Visible

            ' The three remark captions also name the remark grid columns read in edit mode. Each
            ' remark's text box follows its label.
            Lbl_LineRemarks.Text = .LineRemark_Caption
            Lbl_LineRemarks2.Text = .LineRemark2_Caption
            Lbl_LineRemarks3.Text = .LineRemark3_Caption
            Lbl_LineRemarks.Visible = IIf(.LineRemarks_Visible = 1, True, False)
            Txt_LineRemarks.Visible = Lbl_LineRemarks.Visible
            Lbl_LineRemarks2.Visible = IIf(.LineRemarks2_Visible = 1, True, False)
            Txt_LineRemarks2.Visible = Lbl_LineRemarks2.Visible
            Lbl_LineRemarks3.Visible = IIf(.LineRemarks3_Visible = 1, True, False)
            Txt_LineRemarks3.Visible = Lbl_LineRemarks3.Visible

            '********************************************
            Lbl_Weight.Visible = IIf(.WeightVisible = 1, True, False)
            Txt_Weight.Visible = Lbl_Weight.Visible

            ' The Qty3, Qty2 and Qty4 blocks size their rows after the reset loops, so the 27 or 0
            ' set here stands for each row.
            If .Qty3_Visible = 1 Then
                Lbl_qty3.Visible = True
                Txt_Qty3.Visible = True
                Lbl_qty3.Text = .Qty3_Caption
                If TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row).Height = 27
            Else
                Lbl_qty3.Visible = False
                Txt_Qty3.Visible = False
                If TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row).Height = 0

            End If
            '********************************************
            If .Qty2_Visible = 1 Then
                Lbl_qty2.Visible = True
                Txt_Qty2.Visible = True
                Lbl_qty2.Text = .Qty2_Caption
                If TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row).Height = 27
            Else
                Lbl_qty2.Visible = False

                Txt_Qty2.Visible = False

                If TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row).Height = 0
            End If
            '********************************************
            If .Qty4_Visible = 1 Then
                Lbl_Qty4.Visible = True
                Txt_Qty4.Visible = True
                Lbl_Qty4.Text = .Qty4_Caption
                If TLP_QtyRate.GetPositionFromControl(Txt_Qty4).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty4).Row).Height = 27
            Else
                Lbl_Qty4.Visible = False

                Txt_Qty4.Visible = False
                If TLP_QtyRate.GetPositionFromControl(Txt_Qty4).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty4).Row).Height = 0

            End If
            ' Quantity is always shown, while its unit combo needs Unit_Visible = 1.
            Lbl_Qty.Visible = True
            Txt_Qty.Visible = Lbl_Qty.Visible
            Cmb_Units.Visible = IIf(.Unit_Visible = 1, True, False)

            ' The total-after-Qty4 row is also sized after the reset, so its 27 or 0 holds.
            If .TotalQty_Visible = 1 Then
                Lbl_LineTotalAfterQty4.Visible = True
                Txt_LineTotalAfterQty4.Visible = True
                If TLP_QtyRate.GetPositionFromControl(Txt_LineTotalAfterQty4).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_LineTotalAfterQty4).Row).Height = 27
            Else
                Lbl_LineTotalAfterQty4.Visible = False

                Txt_LineTotalAfterQty4.Visible = False
                If TLP_QtyRate.GetPositionFromControl(Txt_LineTotalAfterQty4).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_LineTotalAfterQty4).Row).Height = 0
            End If
            ' RateColumnVisible = 0 hides the rate here, and through the And conditions below it
            ' hides most price, discount, tax and withholding controls as well.
            Lbl_Rate.Visible = IIf(.RateColumnVisible = 1, True, False)
            Txt_Rate.Visible = Lbl_Rate.Visible
            Lbl_DiscOnRate.Visible = IIf(.DiscOnRate_Visible = 1, True, False)
            Txt_DiscOnRate.Visible = IIf(.DiscOnRate_Visible = 1, True, False)
            Cmb_DiscOnRate.Visible = IIf(.DiscOnRate_Visible = 1, True, False)

            ' The 'Rate Locked' right is looked up for the current user on this module, with
            ' SourceForm.Tag used as the module id. A stored value of 1 locks the rate and its
            ' unit. A null value becomes 0 through ifnull, and a missing row leaves both controls
            ' editable.
            Ds = MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id WHERE rights_detail.module_id= " & SourceForm.Tag & " AND rights_detail.user_id = " & CurrentUser_Id & " AND accesstype_name='Rate Locked'", "rights_detail")
            ' Each pass tests the first row's value, so with one or more rows the outcome depends
            ' on that value alone. LockTextbox is given the rate unit combo as well as the rate
            ' box.
            For i = 0 To Ds.Tables(0).Rows.Count - 1
                If Ds.Tables(0).Rows(0).Item(0) = 1 Then
                    LockTextbox(Txt_Rate)
                    LockTextbox(Cmb_UnitRate)
                End If
            Next
            ' A value of 1 for 'Disc. Locked' locks both discount sets: per piece or on rate,
            ' percent, and value.
            Ds = MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id WHERE rights_detail.module_id= " & SourceForm.Tag & " AND rights_detail.user_id = " & CurrentUser_Id & " AND accesstype_name='Disc. Locked'", "rights_detail")
            For j = 0 To Ds.Tables(0).Rows.Count - 1
                If Ds.Tables(0).Rows(0).Item(0) = 1 Then
                    LockTextbox(Txt_DiscPerPc)

                    LockTextbox(Txt_DiscPercent)
                    LockTextbox(Txt_DiscValue)

                    LockTextbox(Txt_Disc2OnRate)
                    LockTextbox(Txt_Disc2Percent)
                    LockTextbox(Txt_Disc2Value)
                End If
            Next
            ' The rate unit needs both Unit_Visible and RateColumnVisible to be 1.
            Cmb_UnitRate.Visible = IIf(.Unit_Visible = 1 And .RateColumnVisible = 1, True, False)

            ' The retail price and saving share one condition. Their rows collapse further down
            ' under the opposite test, RateColumnVisible = 0 Or SavingColumn_Visible = 0.
            Lbl_RateMax.Visible = IIf(.RateColumnVisible = 1 And .SavingColumn_Visible = 1, True, False)
            Txt_RateMax.Visible = Lbl_RateMax.Visible


            Lbl_Saving.Visible = IIf(.RateColumnVisible = 1 And .SavingColumn_Visible = 1, True, False)
            Txt_Saving.Visible = Lbl_Saving.Visible

            Lbl_MinRate.Visible = IIf(.RateColumnVisible = 1 And .MinRate_Visible = 1, True, False)
            Txt_MinRateC.Visible = Lbl_MinRate.Visible

            ' The serial balance follows only ItemSerialBalance_Visible, not the rate flag.
            Lbl_BalQtySerial.Visible = IIf(SourceForm.ItemSerialBalance_Visible = 1, True, False)
            Txt_BalQtySerial.Visible = Lbl_BalQtySerial.Visible

            ' The stock-in-hand panel and the balance field follow ItemBalance_Visible, and the
            ' panel's grid is built only when that flag is 1.
            Lbl_BalQty.Visible = IIf(.ItemBalance_Visible = 1, True, False)
            Txt_BalQtyC.Visible = Lbl_BalQty.Visible
            Panel_StockInHand.Visible = Lbl_BalQty.Visible

            ' The stock-in-hand columns take 68% and 30% of the grid width. A 500-pixel grid, for
            ' example, gives 340 and 150 pixels.
            If .ItemBalance_Visible = 1 Then
                With Grd_StockInHand
                    .AutoGenerateColumns = False
                    .RowHeadersVisible = False
                    .ColumnCount = 0
                    CreateTextBoxCol(Grd_StockInHand, "Location", True, 0)
                    CreateTextBoxCol(Grd_StockInHand, "Qty", True, 0)
                    .RowCount = 0
                    .Columns(0).width = .width * 68 / 100
                    .Columns(1).width = .width * 30 / 100
                End With
            End If

            Lbl_CostRate.Visible = IIf(.RateColumnVisible = 1 And .ItemCost_Visible = 1, True, False)
            Txt_CostRateC.Visible = Lbl_CostRate.Visible

            Lbl_LineTotal.Visible = IIf(.RateColumnVisible = 1, True, False)
            Txt_LineTotal.Visible = Lbl_LineTotal.Visible

            ' Trade offer and the total after it need both TO_Active and the rate column. The
            ' first discount's handlers still read that total when it is hidden.
            Lbl_TradeOffer.Visible = IIf(.TO_Active = 1 And .RateColumnVisible = 1, True, False)
            Txt_TradeOffer.Visible = Lbl_TradeOffer.Visible

            lbl_LineTotalBeforeDiscount.Visible = IIf(.TO_Active = 1 And .RateColumnVisible = 1, True, False)
            Txt_LineTotalAfterTradeOffer.Visible = lbl_LineTotalBeforeDiscount.Visible

            ' Only the dist. and sole discount text boxes follow their flags here, and no label is
            ' set for them in this method.
            Txt_DistDisc.Visible = IIf(.distdisc_Active = 1 And .RateColumnVisible = 1, True, False)
            Txt_LineTotalAfterDistDisc.Visible = IIf(.distdisc_Active = 1 And .RateColumnVisible = 1, True, False)


            Txt_SoleDisc.Visible = IIf(.soledisc_Active = 1 And .RateColumnVisible = 1, True, False)
            Txt_LineTotalAfterSoleDisc.Visible = IIf(.soledisc_Active = 1 And .RateColumnVisible = 1, True, False)

            ' All five first-discount controls follow Lbl_DiscPercent, so one condition governs
            ' the percent, per-piece and value fields together.
            Lbl_DiscPercent.Visible = IIf(.Discount_Visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_DiscPercent.Visible = Lbl_DiscPercent.Visible
            Txt_DiscPerPc.Visible = Lbl_DiscPercent.Visible
            Lbl_DiscValue.Visible = Lbl_DiscPercent.Visible
            Txt_DiscValue.Visible = Lbl_DiscPercent.Visible

            ' The same 'Rate Locked' right is read again here. A value of 1 also locks the
            ' discount, tax, tax-by-weight, tax-by-count, second tax and withholding inputs, not
            ' just the rate.
            Ds2 = MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id WHERE rights_detail.module_id= " & SourceForm.Tag & " AND rights_detail.user_id = " & CurrentUser_Id & " AND accesstype_name='Rate Locked'", "rights_detail")
            For j = 0 To Ds2.Tables(0).Rows.Count - 1
                If Ds2.Tables(0).Rows(0).Item(0) = 1 Then
                    LockTextbox(Txt_DiscPercent)
                    LockTextbox(Txt_DiscPerPc)
                    LockTextbox(Txt_DiscValue)
                    LockTextbox(Txt_Disc2Percent)
                    LockTextbox(Txt_Disc2Value)
                    LockTextbox(Txt_TaxPercent)
                    LockTextbox(Txt_TaxValue)
                    LockTextbox(Txt_TaxByWeightMultiplier)
                    LockTextbox(Txt_TaxByWeightValue)
                    LockTextbox(Txt_TaxByCountMultiplier)
                    LockTextbox(Txt_TaxByCountValue)
                    LockTextbox(Txt_Tax2Percent)
                    LockTextbox(Txt_Tax2Value)
                    LockTextbox(Txt_Wht1Percent)
                    LockTextbox(Txt_Wht1Value)
                End If
            Next
            ' The second discount's five controls follow Lbl_Disc2Percent the same way.
            Lbl_Disc2Percent.Visible = IIf(.Discount2_Visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_Disc2Percent.Visible = Lbl_Disc2Percent.Visible
            Txt_Disc2OnRate.Visible = Lbl_Disc2Percent.Visible
            Lbl_Disc2Value.Visible = Lbl_Disc2Percent.Visible
            Txt_Disc2Value.Visible = Lbl_Disc2Percent.Visible
            ' In VB the first = here is an assignment and the rest are comparisons. The
            ' total-before-tax row shows when either discount row is visible. It reads visibility
            ' set just above, so it must stay after both discount blocks.
            Lbl_LineTotalBeforeTax.Visible = Lbl_DiscPercent.Visible = True Or Lbl_Disc2Percent.Visible = True
            Txt_LineTotalAfterDiscount.Visible = Lbl_DiscPercent.Visible = True Or Lbl_Disc2Percent.Visible = True

            ' The tax label reads Tax_Caption plus " %", which is also the tax-percent column name
            ' used in edit mode. A caption of GST gives GST %.
            Lbl_TaxPercent.Visible = IIf(.TaxColumnVisible = 1 And .RateColumnVisible = 1, True, False)
            Txt_TaxPercent.Visible = Lbl_TaxPercent.Visible
            Lbl_TaxPercent.Text = SourceForm.Tax_Caption & " %"
            Lbl_TaxValue.Visible = Lbl_TaxPercent.Visible
            Txt_TaxValue.Visible = Lbl_TaxPercent.Visible

            ' Tax by weight and tax by count each show a multiplier box and a value box under
            ' their own labels, both gated by the rate column as well.
            Lbl_TaxByWeight.Visible = IIf(.TaxPerWeight_Visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_TaxByWeightMultiplier.Visible = Lbl_TaxByWeight.Visible
            Lbl_TaxByWeight.Text = SourceForm.Tax_Caption & " / Wt."
            Lbl_TaxByWeightValue.Visible = Lbl_TaxByWeight.Visible
            Txt_TaxByWeightValue.Visible = Lbl_TaxByWeight.Visible

            Lbl_TaxByCount.Visible = IIf(.TaxPerCount_Visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_TaxByCountMultiplier.Visible = Lbl_TaxByCount.Visible
            Lbl_TaxByCount.Text = SourceForm.Tax_Caption & " / Count."
            Lbl_TaxByCountValue.Visible = Lbl_TaxByCount.Visible
            Txt_TaxByCountValue.Visible = Lbl_TaxByCount.Visible

            Lbl_Tax2Percent.Visible = IIf(.Tax2_visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_Tax2Percent.Visible = Lbl_Tax2Percent.Visible
            Lbl_Tax2Percent.Text = SourceForm.Tax2_Caption & " %"
            Lbl_Tax2Value.Visible = Lbl_Tax2Percent.Visible
            Txt_Tax2Value.Visible = Lbl_Tax2Percent.Visible

            ' This follows the tax labels' visibility, so it must come after all four tax blocks.
            Lbl_LineTotalBeforeWht.Visible = IIf(Lbl_TaxPercent.Visible = True Or Lbl_Tax2Percent.Visible = True Or Lbl_TaxByWeight.Visible = True Or Lbl_TaxByCount.Visible = True, True, False)
            Txt_LineTotalAfterTax.Visible = Lbl_LineTotalBeforeWht.Visible

            ' The withholding label reads WHT1_Caption plus " %", matching the column read in edit
            ' mode.
            Lbl_Wht1Percent.Visible = IIf(.WHT1_visible = 1 And .RateColumnVisible = 1, True, False)
            Txt_Wht1Percent.Visible = Lbl_Wht1Percent.Visible
            Lbl_Wht1Percent.Text = SourceForm.WHT1_Caption & " %"
            Lbl_Wht1Value.Visible = Lbl_Wht1Percent.Visible
            Txt_Wht1Value.Visible = Lbl_Wht1Percent.Visible

            ' This follows the withholding label, so it must come after the withholding block.
            Lbl_LineTotalAfterWHT.Visible = IIf(Lbl_Wht1Percent.Visible = True, True, False)
            Txt_LineTotalAfterWHT.Visible = Lbl_LineTotalAfterWHT.Visible

            ' From here on, rows are collapsed under the same flags that hide their controls
            ' above. Change a visibility rule and its matching row rule together, or an empty row
            ' or a clipped control will remain.
            If Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_Tag).Row >= 0 And .TagD_Visible = 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_Tag).Row).Height = 0
            If Tlp_Item_0.GetPositionFromControl(Lbl_TransType).Row >= 0 And .LineItemTransType_Visible = 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(Lbl_TransType).Row).Height = 0
            If Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_FromLocation).Row >= 0 And .FromLocationD_Visible = 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_FromLocation).Row).Height = 0
            If Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_ToLocation).Row >= 0 And .ToLocationD_Visible = 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_ToLocation).Row).Height = 0
            If Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_Order).Row >= 0 And .Order_Visible = 0 Then Tlp_Item_0.RowStyles(Tlp_Item_0.GetPositionFromControl(SlcMultiCombo_Order).Row).Height = 0
            ' Each job table collapses its three rows when its job is hidden, matching the
            ' visibility set above.
            If Tlp_Job1.GetPositionFromControl(SlcMultiCombo_Job).Row >= 0 And .Job_Visible = 0 Then Tlp_Job1.RowStyles(Tlp_Job1.GetPositionFromControl(SlcMultiCombo_Job).Row).Height = 0
            If Tlp_Job1.GetPositionFromControl(cmb_AgainstVoucher).Row >= 0 And .Job_Visible = 0 Then Tlp_Job1.RowStyles(Tlp_Job1.GetPositionFromControl(cmb_AgainstVoucher).Row).Height = 0
            If Tlp_Job1.GetPositionFromControl(SlcMultiCombo_AgainstVoucher).Row >= 0 And .Job_Visible = 0 Then Tlp_Job1.RowStyles(Tlp_Job1.GetPositionFromControl(SlcMultiCombo_AgainstVoucher).Row).Height = 0

            If Tlp_Job2.GetPositionFromControl(SlcMultiCombo_Job2).Row >= 0 And .Job2_Visible = 0 Then Tlp_Job2.RowStyles(Tlp_Job2.GetPositionFromControl(SlcMultiCombo_Job2).Row).Height = 0
            If Tlp_Job2.GetPositionFromControl(cmb_Against2Voucher).Row >= 0 And .Job2_Visible = 0 Then Tlp_Job2.RowStyles(Tlp_Job2.GetPositionFromControl(cmb_Against2Voucher).Row).Height = 0
            If Tlp_Job2.GetPositionFromControl(SlcMultiCombo_Against2Voucher).Row >= 0 And .Job2_Visible = 0 Then Tlp_Job2.RowStyles(Tlp_Job2.GetPositionFromControl(SlcMultiCombo_Against2Voucher).Row).Height = 0

            ' ItemDisplayId_Visible is used only to collapse this row. The control's own
            ' visibility is not set in this method.
            If TLP_Item.GetPositionFromControl(Lbl_ItemLocalId).Row >= 0 And .ItemDisplayId_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_ItemLocalId).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Txt_Barcode).Row >= 0 And .BarcodeActive = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Txt_Barcode).Row).Height = 0

            ' For Serial2, the row is 40 high unless Serial2 is hidden.
            If TLP_Item.GetPositionFromControl(Lbl_Serial2).Row >= 0 And Not Lbl_Serial2.Visible Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Serial2).Row).Height = 0
            Else
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Serial2).Row).Height = 40
            End If


            ' The serial and attribute rows collapse from their labels' visibility, not from a
            ' single flag, so they follow the full caption, serialized, visible and compact
            ' conditions set above.
            If TLP_Item.GetPositionFromControl(Lbl_Serial).Row >= 0 And Not Lbl_Serial.Visible Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Serial).Row).Height = 0
            End If
            If TLP_Item.GetPositionFromControl(Lbl_Attrib1).Row >= 0 And Not Lbl_Attrib1.Visible Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib1).Row).Height = 0
            End If
            If TLP_Item.GetPositionFromControl(Lbl_Attrib2).Row >= 0 And Not Lbl_Attrib2.Visible Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib2).Row).Height = 0
            End If

            If TLP_Item.GetPositionFromControl(Lbl_Attrib3).Row >= 0 And Not Lbl_Attrib3.Visible Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib3).Row).Height = 0
            End If
            If TLP_Item.GetPositionFromControl(Lbl_Attrib4).Row >= 0 And Not Lbl_Attrib4.Visible Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib4).Row).Height = 0
            End If
            If TLP_Item.GetPositionFromControl(Lbl_Attrib5).Row >= 0 And Not Lbl_Attrib5.Visible Then
                TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_Attrib5).Row).Height = 0
            End If
            If TLP_Item.GetPositionFromControl(Lbl_LineRemarks).Row >= 0 And .LineRemarks_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_LineRemarks).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_LineRemarks2).Row >= 0 And .LineRemarks2_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_LineRemarks2).Row).Height = 0
            If TLP_Item.GetPositionFromControl(Lbl_LineRemarks3).Row >= 0 And .LineRemarks3_Visible = 0 Then TLP_Item.RowStyles(TLP_Item.GetPositionFromControl(Lbl_LineRemarks3).Row).Height = 0
            ' The packing-weight table is shown or hidden as a whole from WeightVisible.
            If .WeightVisible = 0 Then
                Tlp_PackingWeight.Visible = False
            Else
                Tlp_PackingWeight.Visible = True
            End If
            ' These repeat the zero heights set in the Qty2, Qty3 and Qty4 blocks, under the same
            ' flags.
            If TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row >= 0 And .Qty2_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty2).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row >= 0 And .Qty3_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty3).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_Qty4).Row >= 0 And .Qty4_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Qty4).Row).Height = 0

            ' Each Or condition is the opposite of the And used for visibility above. For example,
            ' RateColumnVisible 1 with SavingColumn_Visible 0 hides the retail price and the
            ' saving and collapses both their rows.
            If TLP_QtyRate.GetPositionFromControl(Txt_Rate).Row >= 0 And .RateColumnVisible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Rate).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_RateMax).Row >= 0 And (.RateColumnVisible = 0 Or .SavingColumn_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_RateMax).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_Saving).Row >= 0 And (.RateColumnVisible = 0 Or .SavingColumn_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_Saving).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_MinRateC).Row >= 0 And (.RateColumnVisible = 0 Or .MinRate_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_MinRateC).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_BalQtyC).Row >= 0 And .ItemBalance_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_BalQtyC).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_BalQtySerial).Row >= 0 And .ItemSerialBalance_Visible = 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_BalQtySerial).Row).Height = 0
            If TLP_QtyRate.GetPositionFromControl(Txt_CostRateC).Row >= 0 And (.RateColumnVisible = 0 Or .ItemCost_Visible = 0) Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Txt_CostRateC).Row).Height = 0
            ' Totals rows use the same pairing, so a feature flag or RateColumnVisible at 0
            ' collapses the row.
            If Tlp_Totals.GetPositionFromControl(Txt_TradeOffer).Row >= 0 And (.TO_Active = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_TradeOffer).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_DistDisc).Row >= 0 And (.distdisc_Active = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_DistDisc).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_SoleDisc).Row >= 0 And (.soledisc_Active = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_SoleDisc).Row).Height = 0
            If Tlp_Totals.GetPositionFromControl(Txt_DiscPerPc).Row >= 0 And (.Discount_Visible = 0 Or .RateColumnVisible = 0) Then Tlp_Totals.RowStyles(Tlp_Totals.GetPositionFromControl(Txt_DiscPerPc).Row).Height = 0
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

        ' Computed totals and the shipping fields are always read-only, whatever the rights or
        ' settings.
        LockTextbox(Txt_LineTotal)
        LockTextbox(Txt_TradeOffer)
        LockTextbox(Txt_LineTotalAfterTradeOffer)
        LockTextbox(Txt_DistDisc)
        LockTextbox(Txt_LineTotalAfterDistDisc)
        LockTextbox(Txt_SoleDisc)
        LockTextbox(Txt_LineTotalAfterSoleDisc)
        LockTextbox(Txt_LineTotalAfterDiscount)
        LockTextbox(Txt_LineTotalAfterTax)
        LockTextbox(Txt_LineTotalAfterWHT)

        LockTextbox(Txt_Shipment)
        LockTextbox(Txt_GstOnShipmentPercent)
        LockTextbox(Txt_GstOnShipmentValue)
        LockTextbox(Txt_LineTotalAfterGstOnShipment)

        ' The form's caption selects the mode, and it must read exactly "Add New " or "Edit "
        ' followed by SourceForm.Text. Any other caption neither blanks the fields nor loads a
        ' line.
        If Me.Text = "Add New " & SourceForm.Text Then
            ' Add mode calls blank_all and reads nothing from the grid.
            blank_all(Me, True)
        ElseIf Me.Text = "Edit " & SourceForm.Text Then
            '************Line Item*********
            With SourceForm

                ' The line editor shows the invoice id from SourceForm.Txt_Id.
                Lbl_Id.Text = .Txt_Id.Text
                ' Every value in edit mode comes from the row at Grd_SaleTax.CurrentCellAddress.Y.
                ' The caller must leave a current row selected, because a Y of -1 makes Rows()
                ' throw. Several column names are built from SourceForm captions, so those
                ' captions must match the grid headers exactly, or Cells() throws.
                Txt_SaleTaxdId.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trans #").Value

                ' The group tag's id and name go to the combo, and the Group column goes to the
                ' tag box.
                SlcMultiCombo_GroupName.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("grouptag_itemid").Value
                SlcMultiCombo_GroupName.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Group Tag Name").Value
                Txt_GroupTag.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Group").Value

                ' The QtyIMEI_Id cell must be a valid index into Cmb_QtyIMEI's items, or
                ' SelectedIndex throws.
                Cmb_QtyIMEI.SelectedIndex = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyIMEI_Id").Value
                ' TaxMethod_Id is a form field, so the row's method stays available after Load.
                TaxMethod_Id = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("TaxMethod_Id").Value
                ' The voucher behind the job line is looked up only when the job section is shown.
                ' Items 0, 1 and 2 are VoucherType_Id, saletaxm_Id and Detail, so the SELECT
                ' column order must not change. When no row matches, the against-voucher controls
                ' keep their current contents.
                If SourceForm.Job_Visible = 1 Then
                    ' The Detail text joins the display id, the date, the customer name and the
                    ' reference. The date is formatted by '%d %b %y' as day, short month name and
                    ' two-digit year.
                    tempds = MyDataSet("select saletax_m.VoucherType_Id,saletax_m.saletaxm_Id,Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail' from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id INNER JOIN customers ON saletax_m.customer_id = customers.customer_id where saletax_d.saletaxd_id=" & .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Job_SaleTaxD_id").Value, "saletax_m")
                    If tempds.Tables(0).Rows.Count > 0 Then
                        ' Item(0) selects the voucher type, and Items 1 and 2 give the
                        ' against-voucher combo its id and text.
                        ShowComboText(cmb_AgainstVoucher, tempds.Tables(0).Rows(0).Item(0))
                        SlcMultiCombo_AgainstVoucher.MyId = tempds.Tables(0).Rows(0).Item(1)
                        SlcMultiCombo_AgainstVoucher.MyText = tempds.Tables(0).Rows(0).Item(2)
                    End If


                End If
                ' The job item, its ids and its quantities are copied even when the job section is
                ' hidden.
                SlcMultiCombo_Job.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Job_SaleTaxD_id").Value
                SlcMultiCombo_Job.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Item").Value
                ' Txt_JobId and Txt_JobName copy the job combo's id and text.
                Txt_JobId.Text = SlcMultiCombo_Job.MyId
                Txt_JobName.Text = SlcMultiCombo_Job.MyText

                ' The job quantity columns are named from the job caption, so a caption of Job
                ' reads Job Qty., Job Checked Qty. and Job Bal. Qty.
                Txt_JobQty.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Qty.").Value
                Txt_JobQtyChecked.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Checked Qty.").Value
                Txt_JobQtyBal.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job_caption & " Bal. Qty.").Value

                ' This mirrors the first job block, using the Job2_SaleTaxD_id column and
                ' job2_caption.
                If SourceForm.Job2_Visible = 1 Then
                    tempds = MyDataSet("select saletax_m.VoucherType_Id,saletax_m.saletaxm_Id,Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail' from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id INNER JOIN customers ON saletax_m.customer_id = customers.customer_id where saletax_d.saletaxd_id=" & .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Job2_SaleTaxD_id").Value, "saletax_m")
                    If tempds.Tables(0).Rows.Count > 0 Then
                        ShowComboText(cmb_Against2Voucher, tempds.Tables(0).Rows(0).Item(0))
                        SlcMultiCombo_Against2Voucher.MyId = tempds.Tables(0).Rows(0).Item(1)
                        SlcMultiCombo_Against2Voucher.MyText = tempds.Tables(0).Rows(0).Item(2)
                    End If


                End If
                ' The second job's id, name and quantities are copied the same way, also whether
                ' or not that section is shown.
                SlcMultiCombo_Job2.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Job2_SaleTaxD_id").Value
                SlcMultiCombo_Job2.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Item").Value
                Txt_Job2Id.Text = SlcMultiCombo_Job2.MyId
                Txt_Job2Name.Text = SlcMultiCombo_Job2.MyText

                Txt_Job2Qty.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Qty.").Value
                Txt_Job2QtyChecked.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Checked Qty.").Value
                Txt_Job2QtyBal.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.job2_caption & " Bal. Qty.").Value

                ' Only the item id is set before the item-select handler runs. The item name comes
                ' from the Item / Product Name column further down.
                SlcMultiCombo_Item.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value
                ' This runs the item-selection logic before the stored quantities, units, rates
                ' and totals are copied. Anything it puts into those controls is replaced by the
                ' grid values written below. Moving it after them would let it overwrite the
                ' line's saved figures.
                SlcMultiCombo_Item_AfterSelectEvent()

                ' Column names are built from the quantity caption, so a caption of Pcs reads
                ' Against Pcs, Wastage Pcs and Wastage Pcs Unit.
                Txt_AgainstQty.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Against " & SourceForm.Qty_Caption).Value
                ' The conversion quantity starts as the against quantity. It is recalculated from
                ' Txt_Qty further down when the conversion field is shown.
                Txt_QtyForConversion.Text = Txt_AgainstQty.Text

                Txt_WastageQty.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption).Value
                Txt_UnitWastage.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption & " Unit").Value
                ' The wastage unit keeps its id in Tag and its name in Text. Both may be replaced
                ' below when the job line's item is found.
                Txt_UnitWastage.Tag = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("WastageQtyUnit_id").Value
                Txt_WastagePercent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Wastage %").Value
                ' An empty job id is sent as 0 so the SQL stays well-formed. The units offered for
                ' the against quantity come from the job line's item, limited to
                ' SourceForm.VisibleLevels, not from this line's item.
                Ds = MyDataSet("select item_id from saletax_d where saletaxd_id=" & IIf(SlcMultiCombo_Job.MyId = "", 0, SlcMultiCombo_Job.MyId), "saletax_d")
                ' When the job line is not found, the against-quantity unit combo is not refilled
                ' and the wastage unit keeps the grid's values.
                If Ds.Tables(0).Rows.Count > 0 Then
                    ' VisibleLevels is pasted into an IN list, so it must be a non-empty,
                    ' comma-separated list of levels. The stored AgainstQtyUnit_id is then
                    ' selected in the newly filled combo.
                    FillComboBox(Cmb_UnitAgainstQty, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.level in (" & SourceForm.VisibleLevels & ") and items_unit.item_id=" & Ds.Tables(0).Rows(0).Item(0), "")
                    ShowComboText(Cmb_UnitAgainstQty, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("AgainstQtyUnit_id").Value)
                    ' When the job line's item is found, the wastage unit is replaced by the
                    ' against-quantity unit just selected. This overrides the WastageQtyUnit_id
                    ' value loaded a few lines above.
                    Txt_UnitWastage.Tag = Cmb_UnitAgainstQty.SelectedValue
                    Txt_UnitWastage.Text = Cmb_UnitAgainstQty.Text
                    ' The editable against-quantity unit takes the first unit row this query
                    ' returns for the job's item.
                    Ds2 = MyDataSet("select itemunit_id,uom_name from items_unit where items_unit.level in (" & SourceForm.VisibleLevels & ") and items_unit.item_id=" & Ds.Tables(0).Rows(0).Item(0), "items_unit")
                    ' When the job's item has no unit rows at the visible levels, the editable
                    ' against unit keeps its current contents.
                    If Ds2.Tables(0).Rows.Count > 0 Then
                        Txt_UnitAgainstQtyEditable.Tag = Ds2.Tables(0).Rows(0).Item("itemunit_id")
                        Txt_UnitAgainstQtyEditable.Text = Ds2.Tables(0).Rows(0).Item("uom_name")
                    End If
                End If

                ' The editable wastage, raise and total fields are filled from the grid as well,
                ' so either wastage layout shows the stored figures.
                Txt_WastageQtyEditable.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Wastage " & SourceForm.Qty_Caption).Value
                Txt_WastagePercentEditable.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Wastage %").Value
                ShowComboText(Cmb_UnitWastageEditable, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("WastageQtyUnit_id").Value)


                Txt_RaiseQtyEditable.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Raise " & SourceForm.Qty_Caption).Value
                Txt_RaisePercentEditable.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Raise %").Value
                ShowComboText(Cmb_UnitRaiseEditable, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("RaiseQtyUnit_id").Value)


                Txt_TotalQtyEditable.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Qty.").Value
                Txt_UnitTotalQtyEditable.Tag = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("TotalQtyUnit_id").Value
                Txt_UnitTotalQtyEditable.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total Qty. Unit").Value

                ' Type and Qty. Type are applied by text, not by index.
                Cmb_TransType.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Type").Value
                Cmb_QtyType.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Qty. Type").Value
                SlcMultiCombo_Contract.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Contract_Id").Value
                SlcMultiCombo_Contract.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Contract #").Value

                ' The tag and location ids come from fixed columns, while the location names come
                ' from columns named by the location captions.
                SlcMultiCombo_Tag.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("tag_id").Value
                SlcMultiCombo_Tag.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("tag").Value
                SlcMultiCombo_FromLocation.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("From Location #").Value
                SlcMultiCombo_FromLocation.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.FromLocationD_Caption).Value
                SlcMultiCombo_ToLocation.MyId = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("To Location #").Value
                SlcMultiCombo_ToLocation.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.ToLocationD_Caption).Value
                Txt_Barcode.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Barcode_Caption).Value
                ' The item name is set after the item-select handler, so the stored name is what
                ' the combo shows.
                SlcMultiCombo_Item.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value
                ' Compact mode 0 fills the per-line serial and attribute controls, and compact
                ' mode 1 with QtyIMEI_Id 1 fills the serial grid through Fill_Serial. Any other
                ' combination loads neither.
                If SourceForm.Serialized_Inventory_Compact = 0 Then
                    ' In the grid, the print flags are stored as the text "X". Any other value,
                    ' including an empty cell, leaves the box unchecked.
                    Chk_Serial.Checked = IIf(.Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.SerialNumber_Caption).Value = "X", True, False)
                    Chk_Attrib1.Checked = IIf(.Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib1_Caption).Value = "X", True, False)
                    Chk_Attrib2.Checked = IIf(.Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib2_Caption).Value = "X", True, False)
                    Chk_Attrib3.Checked = IIf(.Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib3_Caption).Value = "X", True, False)
                    Chk_Attrib4.Checked = IIf(.Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib4_Caption).Value = "X", True, False)
                    Chk_Attrib5.Checked = IIf(.Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Print" & vbCrLf & SourceForm.Attrib5_Caption).Value = "X", True, False)
                    SlcMultiCombo_Serial.MyText = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.SerialNumber_Caption).Value
                    If Len(SourceForm.Attrib1_Caption) <> 0 Then
                        ' The attribute-1 cell goes into Dt_Expiry only when it lies strictly
                        ' between the picker's MinDate and MaxDate. Assigning a value outside that
                        ' range throws. Every other case gets 1/1/1901, a string parsed with the
                        ' current culture, which itself has to lie inside the picker's range.
                        If .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value > Dt_Expiry.MinDate And .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value < Dt_Expiry.MaxDate Then
                            Dt_Expiry.Value = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib1_Caption).Value
                        Else
                            Dt_Expiry.Value = "1/1/1901"
                        End If
                    Else
                        Dt_Expiry.Value = "1/1/1901"
                    End If
                    ' Attributes 2 to 5 are applied as plain text from columns named by their
                    ' captions.
                    Cmb_Attrib2.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib2_Caption).Value

                    Cmb_Attrib3.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib3_Caption).Value

                    Cmb_Attrib4.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib4_Caption).Value

                    Cmb_Attrib5.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Attrib5_Caption).Value
                ElseIf SourceForm.Serialized_Inventory_Compact = 1 And QtyIMEI_Id = 1 Then
                    Fill_Serial()
                End If

                ' The unit passed here is whatever Cmb_Units holds at this point. The line's
                ' stored unit is applied to Cmb_Units only further down, so reordering these steps
                ' changes which unit's weight is shown. ifnull turns a null weight into 0.
                ' ExecuteScalar requires conn to be open already, because nothing here opens it.
                cmd = New MySqlCommand("select ifnull(weight,0) from items_unit where itemunit_id=@itemunit_id and item_id=@item_id", conn)
                cmd.Parameters.AddWithValue("@itemunit_id", Cmb_Units.SelectedValue)
                cmd.Parameters.AddWithValue("@item_id", MyConvertToDecimal(SlcMultiCombo_Item.MyId))
                ' When no unit row matches, ExecuteScalar returns Nothing and the weight box ends
                ' up empty.
                Txt_Weight.Text = cmd.ExecuteScalar


                ' Balance, Qty2 to Qty4 and the main quantity come from columns named by the
                ' quantity captions, so a Qty caption of Pcs reads Pcs and Pcs in Hand.
                Txt_BalQtyC.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption & " in Hand").Value
                Txt_Qty2.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty2_Caption).Value
                Txt_Qty3.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty3_Caption).Value
                Txt_Qty4.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty4_Caption).Value
                Txt_Qty.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Qty_Caption).Value
                ShowComboText(Cmb_Units, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value)
                If SourceForm.QtyForConversion_Visible = 1 Then
                    If Cmb_UnitForConversion.Text = "Mtr>Yrd" Then
                        ' The stored quantity is divided by the factor for the selected direction.
                        ' With a quantity of 10, the results are about 9.144 for Mtr>Yrd, 10.936
                        ' for Yrd>Mtr, 4.536 for Kg>Pound and 22.046 for Pound>Kg. When the combo
                        ' text matches none of these, the value copied from the against quantity
                        ' earlier stays.
                        Txt_QtyForConversion.Text = MyConvertToDecimal(Txt_Qty.Text) / 1.09361
                    ElseIf Cmb_UnitForConversion.Text = "Yrd>Mtr" Then
                        Txt_QtyForConversion.Text = MyConvertToDecimal(Txt_Qty.Text) / 0.9144
                    ElseIf Cmb_UnitForConversion.Text = "Kg>Pound" Then
                        Txt_QtyForConversion.Text = MyConvertToDecimal(Txt_Qty.Text) / 2.2046
                    ElseIf Cmb_UnitForConversion.Text = "Pound>Kg" Then
                        Txt_QtyForConversion.Text = MyConvertToDecimal(Txt_Qty.Text) / 0.453592
                    End If
                End If
                ' The last rate and its date are copied as stored.
                Txt_LastRate.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Last Rate").Value
                Txt_LastRateDate.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Last Date").Value

                ' When the saving column is hidden, the retail price and saving are set to 0
                ' whatever the grid holds.
                Txt_RateMax.Text = IIf(SourceForm.SavingColumn_Visible = 1, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.RetailPrice_Caption).Value, 0)
                ' The rate unit and the sale-rate unit both come from the single grid column
                ' "RateUnit_id(C)".
                ShowComboText(Cmb_UnitRate, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value)
                ShowComboText(Cmb_DiscOnRate, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("DiscRateUnit_id").Value)
                ' The rate column is named by DiscPrice_Caption. The disc-on-rate column is named
                ' by "Disc. On ", a line break, and then that caption.
                Txt_Rate.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.DiscPrice_Caption).Value
                ShowComboText(Cmb_UnitSaleRate, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value)
                Txt_DiscOnRate.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. On " & vbCrLf & SourceForm.DiscPrice_Caption).Value
                ' Carry and zakat each take a unit from their own id column and a value from a
                ' column named by their caption.
                ShowComboText(Cmb_UnitCarry, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Carry_UnitId").Value)
                Txt_Carry.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Carry_Caption).Value
                ShowComboText(Cmb_UnitZakat, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Zakat_UnitId").Value)
                Txt_Zakat.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Zakat_Caption).Value
                Txt_Saving.Text = IIf(SourceForm.SavingColumn_Visible = 1, .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Saving" & vbCrLf & "(C)").Value, 0)
                ' Only the discount values are copied. The percents and per-piece amounts are
                ' derived from them by the LostFocus handlers called further down.
                Txt_TradeOffer.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Trade Offer").Value
                Txt_DistDisc.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Dist. Disc.").Value
                Txt_SoleDisc.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Sole Disc.").Value
                Txt_DiscValue.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value
                Txt_Disc2Value.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value

                ' Only the tax percents and the by-weight and by-count values are copied. When the
                ' quantity is not 0, the tax values are recomputed when the discount handlers
                ' below call the tax routines.
                Txt_TaxPercent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " %").Value
                Txt_TaxByWeightValue.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Weight").Value

                Txt_TaxByCountValue.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax_Caption & " / Count").Value

                Txt_Tax2Percent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.Tax2_Caption & " %").Value

                Txt_Wht1Percent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.WHT1_Caption & " %").Value

                ' These discount handlers run only after quantity, rate, discount and tax fields
                ' hold the line's stored values. Anything they derive therefore uses the saved
                ' line. Calling them earlier would compute from partly filled fields.
                Txt_DiscValue_LostFocus(sender, e)
                ' The second handler measures its value against the total after the first
                ' discount. For example, 95 on 1000 - 50 = 950 gives 10%, and a quantity of 4
                ' gives 23.75 per piece.
                Txt_Disc2Value_LostFocus(sender, e)
                ' The DC and S.No. values are carried over, so the edited line keeps its delivery
                ' link and sequence.
                Txt_DcdId.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("DC").Value
                Txt_Seq.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("S.No.").Value
                ' The remark columns are named by the remark captions.
                Txt_LineRemarks.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.LineRemark_Caption).Value
                Txt_LineRemarks2.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.LineRemark2_Caption).Value
                Txt_LineRemarks3.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells(SourceForm.LineRemark3_Caption).Value
                ' Commission, shipping, GST on shipping and IBFT figures are copied exactly as
                ' stored, not recalculated.
                Txt_CommPercent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Comm.%").Value
                Txt_CommValue.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Comm. Value").Value
                Txt_LineTotalAfterComm.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total after Comm.").Value

                Txt_Shipment.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Shp/Chg").Value
                Txt_GstOnShipmentPercent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("GST/Shp %").Value
                Txt_GstOnShipmentValue.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("GST/Shp Value").Value
                Txt_LineTotalAfterGstOnShipment.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total After GST/Shp.").Value

                Txt_IbftPercent.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("IBFT %").Value
                Txt_IbftValue.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("IBFT Value").Value
                Txt_LineTotalAfterIbft.Text = .Grd_SaleTax.Rows(.Grd_SaleTax.CurrentCellAddress.Y).Cells("Total after IBFT.").Value

            End With
        End If
        ' Focus goes to the first shown control in the order from location, to location, barcode,
        ' Serial2, category, then item.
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
        ' When item head is shown it takes focus, overriding the choice above.
        If SourceForm.AddByItemHead_Visible = 1 Then SlcMultiCombo_ItemHead.Focus()
        ' This runs after the serial-grid and Serial2 rules, so its lock or unlock of Txt_Qty is
        ' the one that stands. While the conversion quantity is shown, quantity, unit and the
        ' editable wastage and raise units are read-only. Otherwise all four are unlocked, even if
        ' an earlier block locked Txt_Qty.
        If SourceForm.QtyForConversion_Visible = 1 Then
            LockTextbox(Txt_Qty)
            LockTextbox(Cmb_Units)
            LockTextbox(Cmb_UnitWastageEditable)
            LockTextbox(Cmb_UnitRaiseEditable)

        Else
            UnLockTextbox(Txt_Qty)
            UnLockTextbox(Cmb_Units)
            UnLockTextbox(Cmb_UnitWastageEditable)
            UnLockTextbox(Cmb_UnitRaiseEditable)
        End If

        ' This is set after the row-height reset above, so the last-rate row keeps 26 or 0.
        If SourceForm.LastRateDate_Visible = 1 Then
            ' The last-rate date shows and hides with the last rate, and only the last-rate
            ' label's row is sized.
            Lbl_LastRate.Visible = True
            Txt_LastRate.Visible = True
            Txt_LastRateDate.Visible = True

            If TLP_QtyRate.GetPositionFromControl(Lbl_LastRate).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_LastRate).Row).Height = 26
        Else
            Lbl_LastRate.Visible = False
            Txt_LastRate.Visible = False
            Txt_LastRateDate.Visible = False

            If TLP_QtyRate.GetPositionFromControl(Lbl_LastRate).Row >= 0 Then TLP_QtyRate.RowStyles(TLP_QtyRate.GetPositionFromControl(Lbl_LastRate).Row).Height = 0
        End If
        ' Setup_Screen runs last, after all visibility, locking and loaded values are in place.
        Setup_Screen()

    End Sub

End Class
