' Lays out the detail-entry panels and resets the line-entry fields of the sale tax invoice detail
' form, reading settings from SourceForm. Setup_Screen optionally restacks panels, calls
' Locate_Objects, then docks the save/cancel panel beside the packing-weight panel. blank_all
' clears the current line for a new entry, keeps whichever of barcode or item triggered it, and
' reloads default locations only when the form itself is passed.
Partial Public Class Frm_SaleTaxInvoiceAddEdit
    Inherits System.Windows.Forms.Form

    Private Sub Setup_Screen()
        Select Case SourceForm.DetailScreenAppearance
            Case 2
                ' In appearance mode 2, quantity/rate goes directly under packing-weight and
                ' totals under quantity/rate; the next line reads the Top set here, so the order
                ' matters.
                TLP_QtyRate.Top = Tlp_PackingWeight.Top + Tlp_PackingWeight.Height
                Tlp_Totals.Top = TLP_QtyRate.Height + TLP_QtyRate.Top
        End Select
        Locate_Objects()
        ' Runs after Locate_Objects, so it uses the packing-weight panel's position as it stands
        ' after that call.
        Panel_SaveCancel.Top = Tlp_PackingWeight.Top
        Panel_SaveCancel.Left = Tlp_PackingWeight.Left + Tlp_PackingWeight.Width
    End Sub
    Private Sub blank_all(ByVal DontBlank As Object, ByVal reset_Did As Boolean)
        Lbl_Id.Text = SourceForm.Txt_Id.Text
        ' Rnd returns a value in [0, 1), stored as text; the id is kept when reset_Did is False.
        If reset_Did Then Txt_SaleTaxdId.Text = Rnd()
        Txt_DcdId.Text = 0
        Call dispose_FlpPic(Flp_PicsD)
        ' DontBlank is late-bound and must expose a name member; the field that started the reset
        ' keeps its value while the other is cleared.
        If DontBlank.name = "Txt_Barcode" Then
            SlcMultiCombo_Item.MyId = ""
            SlcMultiCombo_Item.MyText = ""
        ElseIf DontBlank.name = "SlcMultiCombo_Item" Then
            Txt_Barcode.Text = ""
        End If
        If DontBlank Is Me Then
            ' A zero id means no default; a nonzero id with no matching row leaves the combo
            ' unchanged.
            If SourceForm.LocationFromDefault_Id <> 0 Then
                Dim myDs As DataSet = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id=" & SourceForm.Location_VoucherTypeId & " and customertype_id=" & SourceForm.LocationFromDefault_Id, "customer_type")
                If myDs.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_FromLocation.MyId = myDs.Tables(0).Rows(0).Item(0)
                    SlcMultiCombo_FromLocation.MyText = myDs.Tables(0).Rows(0).Item(1)
                End If
            End If
            If SourceForm.LocationToDefault_Id <> 0 Then
                Dim myDs As DataSet = Common.MyDataSet("select customertype_id, customertype_name from customer_type where VoucherType_Id=" & SourceForm.Location_VoucherTypeId & " and customertype_id=" & SourceForm.LocationToDefault_Id, "customer_type")
                If myDs.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_ToLocation.MyId = myDs.Tables(0).Rows(0).Item(0)
                    SlcMultiCombo_ToLocation.MyText = myDs.Tables(0).Rows(0).Item(1)
                End If
            End If
        End If

        ' Quantities restart at 1; rate, discount, tax, withholding and sequence fields restart at
        ' 0.
        Txt_Qty2.Text = 1
        Txt_Qty.Text = 1
        Txt_Rate.Text = 0
        Txt_RateMax.Text = 0
        Txt_Saving.Text = 0
        Txt_TradeOffer.Text = 0
        Txt_DiscOnRate.Text = 0
        Txt_DiscPercent.Text = 0
        Txt_DiscValue.Text = 0
        Txt_TaxPercent.Text = 0
        Txt_Tax2Percent.Text = 0
        Txt_Wht1Percent.Text = 0
        Txt_Seq.Text = 0
        ' Focus returns to the barcode box when shown, otherwise to the item selector.
        If Txt_Barcode.Visible Then
            Txt_Barcode.Focus()
        Else
            SlcMultiCombo_Item.Focus()
        End If
    End Sub

End Class
