' Holds part of the line-entry form for a sale tax invoice, which reads its settings and master
' values from SourceForm. Fill_Serial rebuilds the local serial grid from the visible rows of
' SourceForm's serial grid. Setup_Screen applies the detail-screen layout and then calls
' Locate_Objects. blank_all resets the line fields to SourceForm's defaults, keeping whichever
' control the user just used, and moves focus back to the first entry field.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web.Script.Serialization
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when Serialized_Inventory_Compact is 1; otherwise the local serial grid is left
    ''' exactly as it was.
    ''' </summary>
    Private Sub Fill_Serial()
        If SourceForm.Serialized_Inventory_Compact = 1 Then
            ' Rows are cleared first so that calling this again replaces the copied rows instead
            ' of appending duplicates.
            Grd_Serial.RowCount = 0

            For i As Integer = 0 To SourceForm.Grd_Serial.RowCount - 1
                With SourceForm.Grd_SaleTax
                    ' Hidden source rows are skipped, so a source grid of 5 rows with 2 hidden
                    ' yields 3 local rows.
                    If SourceForm.Grd_Serial.Rows(i).Visible = True Then
                        ' Values are added by position, so their order must match the column order
                        ' of Grd_Serial; the attribute cells are read by the caption names
                        ' SourceForm holds, and Edit_Status is carried across unchanged.
                        Grd_Serial.Rows.Add(SourceForm.Grd_Serial.Rows(i).Cells("Item #").Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.SerialNumber_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib1_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib2_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib3_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib4_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells(SourceForm.Attrib5_Caption).Value, _
                                            SourceForm.Grd_Serial.Rows(i).Cells("Edit_Status").Value)

                    End If
                End With
            Next

            Grd_Serial.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' Header alignment and auto-sizing come after the rows are added, so column widths are
            ' fitted to the copied content.
            Common.Set_GridColumnAutoSizeMode(Grd_Serial)
        End If
    End Sub

    Private Sub Setup_Screen()
        ' Value 1 keeps the designer layout and value 2 applies the compact layout; any other
        ' value changes nothing here, and Locate_Objects still runs afterwards.
        Select Case SourceForm.DetailScreenAppearance
            Case 1 'Matrix
                'Nothing to do
            Case 2  'Compact
                FlowLayoutPanel1.Top = 0
                FlowLayoutPanel1.Left = 0
                FlowLayoutPanel1.Height = 5000
                FlowLayoutPanel1.Width = 525
                ' Anchored to the right and bottom, an auto-sized panel is widened by the anchor
                ' distance on every layout pass under Mono, until it can no longer be drawn.
                FlowLayoutPanel1.Anchor = AnchorStyles.Top Or AnchorStyles.Left

                ' AutoSize is switched on after the panel is placed at the origin, so the panel
                ' then takes the size of its content.
                FlowLayoutPanel1.AutoSize = True
                ' The form is sized from the panel's resulting size, so a panel 525 wide and 600
                ' high gives a form 545 wide and 700 high.
                Me.Height = FlowLayoutPanel1.Height + 100
                Me.Width = FlowLayoutPanel1.Width + 20
        End Select
        Locate_Objects()
    End Sub

    ''' <summary>
    ''' DontBlank is the control that triggered the reset and is read late-bound through its name;
    ''' passing the form itself (Me) also restores the default locations. When reset_Did is true,
    ''' Txt_SaleTaxdId gets a new Rnd value in the range 0 to below 1.
    ''' </summary>
    Private Sub blank_all(ByVal DontBlank As Object, ByVal reset_Did As Boolean)
        Lbl_Id.Text = SourceForm.Txt_Id.Text
        If reset_Did = True Then
            Txt_SaleTaxdId.Text = Rnd()
        End If
        Txt_DcdId.Text = 0

        SlcMultiCombo_Tag.MyId = 0
        SlcMultiCombo_Tag.MyText = ""

        ' The last-rate fields are reset only when SourceForm shows them.
        If SourceForm.LastRateDate_Visible = 1 Then
            Txt_LastRate.Text = 0
            Txt_LastRateDate.Text = "-"
        End If
        ' Keeps the field the user just used: a barcode entry clears the item selection, and an
        ' item selection clears the barcode.
        If DontBlank.name = "Txt_Barcode" Then
            SlcMultiCombo_Item.MyId = ""
            SlcMultiCombo_Item.MyText = ""
        ElseIf DontBlank.name = "SlcMultiCombo_Item" Then
            Txt_Barcode.Text = ""
        End If
        ' The item after-select handler runs before the remaining fields are reset, so any of
        ' those fields it sets are overwritten by the assignments below.
        SlcMultiCombo_Item_AfterSelectEvent()

        Dim rst As Object = Nothing

        ' Default locations are looked up only on a full reset; if no customer_type row matches
        ' the voucher types and id, the location combo keeps its previous value.
        If DontBlank Is Me Then
            If SourceForm.LocationFromDefault_Id <> 0 Then
                Dim MyDs As DataSet = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id in (" & SourceForm.Location_VoucherTypeId & ") and customertype_id=" & SourceForm.LocationFromDefault_Id, "customer_type")
                If MyDs.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_FromLocation.MyId = MyDs.Tables(0).Rows(0).Item(0)
                    SlcMultiCombo_FromLocation.MyText = MyDs.Tables(0).Rows(0).Item(1)
                End If
            End If

            If SourceForm.LocationToDefault_Id <> 0 Then
                Dim MyDs As DataSet = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id in (" & SourceForm.LocationTo_VoucherTypeId & ") and customertype_id=" & SourceForm.LocationToDefault_Id, "customer_type")
                If MyDs.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_ToLocation.MyId = MyDs.Tables(0).Rows(0).Item(0)
                    SlcMultiCombo_ToLocation.MyText = MyDs.Tables(0).Rows(0).Item(1)
                End If

            End If
        End If


        Txt_BalQtyC.Text = 0

        Txt_Qty2.Text = 1
        Txt_Qty3.Text = 1
        Txt_Qty4.Text = 1
        ' The secondary quantities always restart at 1, while the main quantity takes SourceForm's
        ' configured default.
        Txt_Qty.Text = SourceForm.Qty_Default



        Chk_Serial.Checked = True
        Chk_Attrib1.Checked = True
        Chk_Attrib2.Checked = True
        Chk_Attrib3.Checked = True
        Chk_Attrib4.Checked = True
        Chk_Attrib5.Checked = True
        ' In this and each attribute block below, a default code without a matching Case leaves
        ' the control's current value in place.
        Select Case SourceForm.Serial_Default
            Case 0 'Blank
                SlcMultiCombo_Serial.MyText = ""
            Case 1
                SlcMultiCombo_Serial.MyText = 0
        End Select

        Select Case SourceForm.Attrib1_Default
            Case 0
                Dt_Expiry.Value = SourceForm.Dt_SaleTax.Value
        End Select

        Select Case SourceForm.Attrib2_Default
            Case 0 'Blank
                Cmb_Attrib2.Text = ""
            Case 1 'Sale Date
                ' Gives a two-digit day, then the full month name in upper case, then a four-digit
                ' year.
                Cmb_Attrib2.Text = UCase(Format(SourceForm.Dt_SaleTax.Value, "dd-MMMM-yyyy"))
        End Select

        Select Case SourceForm.Attrib3_Default
            Case 0 'Blank
                Cmb_Attrib3.Text = ""
            Case 1
                ' DateAdd moves the date six months forward and clamps to the target month's last
                ' day, so day 31 of August becomes the last day of February.
                Cmb_Attrib3.Text = UCase(Format(DateAdd(DateInterval.Month, 6, SourceForm.Dt_SaleTax.Value), "dd-MMMM-yyyy"))
        End Select


        Select Case SourceForm.Attrib4_Default
            Case 0
                Cmb_Attrib4.Text = ""
        End Select

        Select Case SourceForm.Attrib5_Default
            Case 0
                Cmb_Attrib5.Text = ""
        End Select


        SlcMultiCombo_GroupName.MyId = 0
        SlcMultiCombo_GroupName.MyText = ""

        Txt_GroupTag.Text = ""

        TaxMethod_Id = 0

        Txt_Rate.Text = 0
        Txt_DiscOnRate.Text = 0
        Txt_RateMax.Text = 0
        Txt_Saving.Text = 0
        Txt_Carry.Text = 0
        Txt_Zakat.Text = 0
        Txt_TradeOffer.Text = 0
        Txt_DistDisc.Text = 0
        Txt_SoleDisc.Text = 0
        Txt_DiscPerPc.Text = 0
        Txt_DiscPercent.Text = 0
        Txt_DiscValue.Text = 0
        Txt_Disc2OnRate.Text = 0
        Txt_Disc2Percent.Text = 0
        Txt_Disc2Value.Text = 0
        Txt_TaxPercent.Text = 0
        Txt_TaxByWeightMultiplier.Text = 0
        Txt_TaxByCountMultiplier.Text = 0
        Txt_Tax2Percent.Text = 0
        ' Withholding percent is copied from the master form when WHT1 is visible; otherwise it is
        ' 0.
        Txt_Wht1Percent.Text = IIf(SourceForm.WHT1_visible = 1, Common.MyConvertToDecimal(SourceForm.Txt_m_WHTpercent.Text), 0)
        Txt_Seq.Text = 0
        Txt_LineTotal.Text = 0
        Txt_LineTotalAfterTradeOffer.Text = 0
        Txt_LineTotalAfterDistDisc.Text = 0
        Txt_LineTotalAfterSoleDisc.Text = 0
        Txt_LineTotalAfterDiscount.Text = 0
        Txt_LineTotalAfterTax.Text = 0
        Txt_LineTotalAfterWHT.Text = 0


        Txt_CommPercent.Text = 0
        Txt_CommValue.Text = 0
        Txt_LineTotalAfterComm.Text = 0
        Txt_Shipment.Text = 0

        Txt_GstOnShipmentPercent.Text = 0
        Txt_GstOnShipmentValue.Text = 0
        Txt_LineTotalAfterGstOnShipment.Text = 0

        Txt_IbftPercent.Text = 0
        Txt_IbftValue.Text = 0
        Txt_LineTotalAfterIbft.Text = 0


        ' SelectedIndex -1 leaves the against-voucher type combo with no selection.
        cmb_AgainstVoucher.SelectedIndex = -1
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""

        SlcMultiCombo_Job.MyId = ""
        SlcMultiCombo_Job.MyText = ""

        Txt_JobId.Text = "0"
        Txt_JobName.Text = ""
        Txt_JobQty.Text = "0"
        Txt_JobQtyChecked.Text = "0"
        Txt_JobQtyBal.Text = "0"

        cmb_Against2Voucher.SelectedIndex = -1
        SlcMultiCombo_Against2Voucher.MyId = ""
        SlcMultiCombo_Against2Voucher.MyText = ""

        SlcMultiCombo_Job2.MyId = ""
        SlcMultiCombo_Job2.MyText = ""

        Txt_Job2Id.Text = "0"
        Txt_Job2Name.Text = ""
        Txt_Job2Qty.Text = "0"
        Txt_Job2QtyChecked.Text = "0"
        Txt_Job2QtyBal.Text = "0"


        Txt_WastagePercent.Text = 0
        Txt_WastageQty.Text = 0
        ' Both Tag and Text are reset, because the unit wastage box carries a value in its Tag as
        ' well as its visible text.
        Txt_UnitWastage.Tag = 0
        Txt_UnitWastage.Text = ""

        ' Focus goes to the barcode box when it is shown, and to the item combo otherwise, so the
        ' next line can be entered at once.
        If Txt_Barcode.Visible = True Then
            Txt_Barcode.Focus()
        Else
            SlcMultiCombo_Item.Focus()
        End If

    End Sub

End Class
