Imports System.Data
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports

Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the record on screen. AddorEdit decides the action: "Add" inserts, "Edit" updates, and
    ''' any other value only locks the record. An empty Txt_Id means there is no record on screen,
    ''' so nothing is saved or locked.
    ''' </summary>
    Private Sub save_trans()
        If Txt_Id.Text = "" Then Exit Sub
        If AddorEdit = "Add" Then
            ' The new ids are fetched only at save time, and the fields below read Txt_Id and
            ' Txt_DisplayId. These two calls must therefore run before the fields are filled.
            Txt_Id.Text = NextAvailableID("couriershipments", "courierShipment_id", "")
            ' Display_Id counts within one fiscal year, company and voucher type (Me.Tag), so each
            ' combination has its own sequence. Courier_Shipment_id counts across the whole table.
            Txt_DisplayId.Text = NextAvailableID("couriershipments", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
            ' Row 0 holds column names and row 1 holds SQL literals for the same index. The loops
            ' read only indexes 0 to 44, so any new field must also raise the loop bound.
            Dim fields_1(2, 45) As String
            Dim ctr As Integer


            fields_1(0, 0) = "courierShipment_id"
            fields_1(1, 0) = MyConvertToDecimal(Txt_Id.Text)
            fields_1(0, 1) = "VoucherType_Id"
            fields_1(1, 1) = Me.Tag
            fields_1(0, 2) = "fiscalYear_id"
            fields_1(1, 2) = Cmb_FiscalYear.SelectedValue
            fields_1(0, 3) = "company_id"
            fields_1(1, 3) = Cmb_Company.SelectedValue
            fields_1(0, 4) = "Owner_Id"
            fields_1(1, 4) = CurrentUser_Id
            fields_1(0, 5) = "Display_Id"
            fields_1(1, 5) = MyConvertToDecimal(Txt_DisplayId.Text)
            fields_1(0, 6) = "dated"
            ' Values are joined into the statement as raw SQL, so the date is quoted here. Text
            ' goes through SqlText, and numbers and ids go in unquoted.
            fields_1(1, 6) = "'" & MySqlDateTime(Dt_TransDate.Value) & "'"
            fields_1(0, 7) = "Remarks"
            fields_1(1, 7) = SqlText(Txt_Remarks.Text)
            fields_1(0, 8) = "shipper_id"
            ' An empty shipper selection is stored as 0.
            fields_1(1, 8) = IIf(SlcMultiCombo_Shipper.MyId = "", 0, SlcMultiCombo_Shipper.MyId)
            fields_1(0, 9) = "shipper_name"
            fields_1(1, 9) = SqlText(Txt_ShipperName.Text)
            fields_1(0, 10) = "shipper_phone"
            fields_1(1, 10) = SqlText(Txt_ShipperPhone.Text)
            fields_1(0, 11) = "shipper_address"
            fields_1(1, 11) = SqlText(Txt_ShipperAddress.Text)
            fields_1(0, 12) = "shipper_email"
            fields_1(1, 12) = SqlText(Txt_ShipperEmail.Text)
            fields_1(0, 13) = "shipper_city"
            fields_1(1, 13) = SlcMultiCombo_ShipperCity.MyId
            fields_1(0, 14) = "consignee_name"
            fields_1(1, 14) = SqlText(Txt_ConsigneeName.Text)
            fields_1(0, 15) = "consignee_email"
            fields_1(1, 15) = SqlText(Txt_ConsigneeEmail.Text)
            fields_1(0, 16) = "consignee_phone"
            fields_1(1, 16) = SqlText(Txt_ConsigneePhone.Text)
            fields_1(0, 17) = "consignee_address"
            fields_1(1, 17) = SqlText(Txt_ConsigneeAddress.Text)
            fields_1(0, 18) = "consignee_city"
            fields_1(1, 18) = SlcMultiCombo_ConsigneeCity.MyId
            fields_1(0, 19) = "CollectedAmount"
            fields_1(1, 19) = MyConvertToDecimal(Txt_BookedPacketCollectAmount.Text)
            fields_1(0, 20) = "CollectPacket_Id"
            fields_1(1, 20) = SqlText(Txt_PacketId.Text)
            fields_1(0, 21) = "CollectPacket_Wt"
            fields_1(1, 21) = MyConvertToDecimal(Txt_BookedPacketWeight.Text)
            fields_1(0, 22) = "Product_Description"
            fields_1(1, 22) = SqlText(Txt_ProductDescription.Text)
            fields_1(0, 23) = "ShipmentType_Id"
            fields_1(1, 23) = Cmb_ShipmentType.SelectedValue
            fields_1(0, 24) = "Pieces"
            fields_1(1, 24) = MyConvertToDecimal(Txt_Pieces.Text)
            fields_1(0, 25) = "CourierCompany_Id"
            fields_1(1, 25) = Cmb_CourierCompanySentVia.SelectedValue
            fields_1(0, 26) = "CourierCompany_Wt"
            fields_1(1, 26) = MyConvertToDecimal(Txt_CourierWeight.Text)
            fields_1(0, 27) = "StandardCharges"
            fields_1(1, 27) = MyConvertToDecimal(Txt_CourierStandardCharges.Text)
            fields_1(0, 28) = "DeliveryCharges"
            fields_1(1, 28) = MyConvertToDecimal(Txt_CourierDeliveryCharges.Text)
            fields_1(0, 29) = "Tax_Percent"
            fields_1(1, 29) = MyConvertToDecimal(Txt_CourierTaxPercent.Text)
            fields_1(0, 30) = "Tax_Value"
            fields_1(1, 30) = MyConvertToDecimal(Txt_CourierTaxValue.Text)
            fields_1(0, 31) = "Pickup_Count"
            fields_1(1, 31) = MyConvertToDecimal(Txt_CourierPickupCount.Text)
            fields_1(0, 32) = "PerPickup_Rate"
            fields_1(1, 32) = MyConvertToDecimal(Txt_CourierPerPickupRate.Text)
            fields_1(0, 33) = "Packing_Charges"
            fields_1(1, 33) = MyConvertToDecimal(Txt_CourierPackingCharges.Text)
            fields_1(0, 34) = "CourierTracking_Id"
            fields_1(1, 34) = SqlText(Txt_CourierTrackingId.Text)
            fields_1(0, 35) = "CourierCharges_01"
            fields_1(1, 35) = MyConvertToDecimal(Txt_CourierCharges01.Text)
            fields_1(0, 36) = "CourierCharges_02"
            fields_1(1, 36) = MyConvertToDecimal(Txt_CourierCharges02.Text)
            fields_1(0, 37) = "CourierCharges_03"
            fields_1(1, 37) = MyConvertToDecimal(Txt_CourierCharges03.Text)
            fields_1(0, 38) = "CourierCharges_04"
            fields_1(1, 38) = MyConvertToDecimal(Txt_CourierCharges04.Text)
            fields_1(0, 39) = "TrackingDetail"
            fields_1(1, 39) = SqlText(Txt_TrackingDetail.Text)
            fields_1(0, 40) = "Pickup_Amount"
            fields_1(1, 40) = MyConvertToDecimal(Txt_CourierPickupAmount.Text)
            fields_1(0, 41) = "Total_Payable"
            ' The balance is signed by the Debit/Credit label: 250 shown as "Credit" is stored as
            ' -250, and any other label stores 250.
            fields_1(1, 41) = IIf(Txt_ShipperBalanceDebitCredit.Text = "Credit", 0 - MyConvertToDecimal(Txt_ShipperBalance.Text), MyConvertToDecimal(Txt_ShipperBalance.Text))
            fields_1(0, 42) = "shipper_cnic"
            fields_1(1, 42) = SqlText(Txt_ShipperCNIC.Text)
            fields_1(0, 43) = "consignee_country"
            fields_1(1, 43) = MyConvertToDecimal(SlcMultiCombo_ConsigneeCountry.MyId)
            fields_1(0, 44) = "consignee_phone2"
            fields_1(1, 44) = SqlText(Txt_ConsigneePhone2.Text)
            Dim s_fields As String = ""
            Dim s_values As String = ""
            ctr = 0
            ' Names and values are joined in the same index order, with commas only between
            ' entries, so column i receives value i.
            While ctr <= 44
                s_fields &= IIf(s_fields = "", "", ",") & fields_1(0, ctr)
                s_values &= IIf(s_values = "", "", ",") & fields_1(1, ctr)
                ctr = ctr + 1
            End While

            ' No commit is needed here: the insert is one statement, and the new row is reloaded
            ' below by the id chosen above.
            ExecuteQuery("insert into couriershipments (" & s_fields & ") values (" & s_values & ")")
            ' Cleared before the refresh so that a second Save press only locks the record until
            ' Add or Edit is chosen again.
            AddorEdit = ""
            Tb_Refresh_Click(Me, Nothing)
            ' The saved row is reloaded by id, with row position 0.
            Fill_All(Convert.ToInt32(MyConvertToDecimal(Txt_Id.Text)), 0, 0)

        ElseIf AddorEdit = "Edit" Then
            ' This list must stay identical to the Add list, or an edit would write different
            ' columns than an add.
            Dim fields_1(2, 45) As String
            Dim ctr As Integer


            fields_1(0, 0) = "courierShipment_id"
            ' On edit the ids are taken from the screen as loaded; Display_Id is not renumbered,
            ' even if the fiscal year or company changed.
            fields_1(1, 0) = MyConvertToDecimal(Txt_Id.Text)
            fields_1(0, 1) = "VoucherType_Id"
            fields_1(1, 1) = Me.Tag
            fields_1(0, 2) = "fiscalYear_id"
            fields_1(1, 2) = Cmb_FiscalYear.SelectedValue
            fields_1(0, 3) = "company_id"
            fields_1(1, 3) = Cmb_Company.SelectedValue
            fields_1(0, 4) = "Owner_Id"
            fields_1(1, 4) = CurrentUser_Id
            fields_1(0, 5) = "Display_Id"
            fields_1(1, 5) = MyConvertToDecimal(Txt_DisplayId.Text)
            fields_1(0, 6) = "dated"
            fields_1(1, 6) = "'" & MySqlDateTime(Dt_TransDate.Value) & "'"
            fields_1(0, 7) = "Remarks"
            fields_1(1, 7) = SqlText(Txt_Remarks.Text)
            fields_1(0, 8) = "shipper_id"
            fields_1(1, 8) = IIf(SlcMultiCombo_Shipper.MyId = "", 0, SlcMultiCombo_Shipper.MyId)
            fields_1(0, 9) = "shipper_name"
            fields_1(1, 9) = SqlText(Txt_ShipperName.Text)
            fields_1(0, 10) = "shipper_phone"
            fields_1(1, 10) = SqlText(Txt_ShipperPhone.Text)
            fields_1(0, 11) = "shipper_address"
            fields_1(1, 11) = SqlText(Txt_ShipperAddress.Text)
            fields_1(0, 12) = "shipper_email"
            fields_1(1, 12) = SqlText(Txt_ShipperEmail.Text)
            fields_1(0, 13) = "shipper_city"
            fields_1(1, 13) = SlcMultiCombo_ShipperCity.MyId
            fields_1(0, 14) = "consignee_name"
            fields_1(1, 14) = SqlText(Txt_ConsigneeName.Text)
            fields_1(0, 15) = "consignee_email"
            fields_1(1, 15) = SqlText(Txt_ConsigneeEmail.Text)
            fields_1(0, 16) = "consignee_phone"
            fields_1(1, 16) = SqlText(Txt_ConsigneePhone.Text)
            fields_1(0, 17) = "consignee_address"
            fields_1(1, 17) = SqlText(Txt_ConsigneeAddress.Text)
            fields_1(0, 18) = "consignee_city"
            fields_1(1, 18) = SlcMultiCombo_ConsigneeCity.MyId
            fields_1(0, 19) = "CollectedAmount"
            fields_1(1, 19) = MyConvertToDecimal(Txt_BookedPacketCollectAmount.Text)
            fields_1(0, 20) = "CollectPacket_Id"
            fields_1(1, 20) = SqlText(Txt_PacketId.Text)
            fields_1(0, 21) = "CollectPacket_Wt"
            fields_1(1, 21) = MyConvertToDecimal(Txt_BookedPacketWeight.Text)
            fields_1(0, 22) = "Product_Description"
            fields_1(1, 22) = SqlText(Txt_ProductDescription.Text)
            fields_1(0, 23) = "ShipmentType_Id"
            fields_1(1, 23) = Cmb_ShipmentType.SelectedValue
            fields_1(0, 24) = "Pieces"
            fields_1(1, 24) = MyConvertToDecimal(Txt_Pieces.Text)
            fields_1(0, 25) = "CourierCompany_Id"
            fields_1(1, 25) = Cmb_CourierCompanySentVia.SelectedValue
            fields_1(0, 26) = "CourierCompany_Wt"
            fields_1(1, 26) = MyConvertToDecimal(Txt_CourierWeight.Text)
            fields_1(0, 27) = "StandardCharges"
            fields_1(1, 27) = MyConvertToDecimal(Txt_CourierStandardCharges.Text)
            fields_1(0, 28) = "DeliveryCharges"
            fields_1(1, 28) = MyConvertToDecimal(Txt_CourierDeliveryCharges.Text)
            fields_1(0, 29) = "Tax_Percent"
            fields_1(1, 29) = MyConvertToDecimal(Txt_CourierTaxPercent.Text)
            fields_1(0, 30) = "Tax_Value"
            fields_1(1, 30) = MyConvertToDecimal(Txt_CourierTaxValue.Text)
            fields_1(0, 31) = "Pickup_Count"
            fields_1(1, 31) = MyConvertToDecimal(Txt_CourierPickupCount.Text)
            fields_1(0, 32) = "PerPickup_Rate"
            fields_1(1, 32) = MyConvertToDecimal(Txt_CourierPerPickupRate.Text)
            fields_1(0, 33) = "Packing_Charges"
            fields_1(1, 33) = MyConvertToDecimal(Txt_CourierPackingCharges.Text)
            fields_1(0, 34) = "CourierTracking_Id"
            fields_1(1, 34) = SqlText(Txt_CourierTrackingId.Text)
            fields_1(0, 35) = "CourierCharges_01"
            fields_1(1, 35) = MyConvertToDecimal(Txt_CourierCharges01.Text)
            fields_1(0, 36) = "CourierCharges_02"
            fields_1(1, 36) = MyConvertToDecimal(Txt_CourierCharges02.Text)
            fields_1(0, 37) = "CourierCharges_03"
            fields_1(1, 37) = MyConvertToDecimal(Txt_CourierCharges03.Text)
            fields_1(0, 38) = "CourierCharges_04"
            fields_1(1, 38) = MyConvertToDecimal(Txt_CourierCharges04.Text)
            fields_1(0, 39) = "TrackingDetail"
            fields_1(1, 39) = SqlText(Txt_TrackingDetail.Text)
            fields_1(0, 40) = "Pickup_Amount"
            fields_1(1, 40) = MyConvertToDecimal(Txt_CourierPickupAmount.Text)
            fields_1(0, 41) = "Total_Payable"
            fields_1(1, 41) = IIf(Txt_ShipperBalanceDebitCredit.Text = "Credit", 0 - MyConvertToDecimal(Txt_ShipperBalance.Text), MyConvertToDecimal(Txt_ShipperBalance.Text))
            fields_1(0, 42) = "shipper_cnic"
            fields_1(1, 42) = SqlText(Txt_ShipperCNIC.Text)
            fields_1(0, 43) = "consignee_country"
            fields_1(1, 43) = MyConvertToDecimal(SlcMultiCombo_ConsigneeCountry.MyId)
            fields_1(0, 44) = "consignee_phone2"
            fields_1(1, 44) = SqlText(Txt_ConsigneePhone2.Text)
            Dim s_fields_values As String = ""
            ctr = 0
            While ctr <= 44
                ' Each pair becomes "name=value". courierShipment_id is set to its own value, so
                ' the key stays the same.
                s_fields_values &= IIf(s_fields_values = "", "", ",") & fields_1(0, ctr) & "=" & fields_1(1, ctr)
                ctr = ctr + 1
            End While
            ' Only the row with the id on screen is changed.
            ExecuteQuery("update couriershipments set " & s_fields_values & " where courierShipment_id=" & MyConvertToDecimal(Txt_Id.Text))
            AddorEdit = ""
            Tb_Refresh_Click(Me, Nothing)
            Fill_All(Convert.ToInt32(MyConvertToDecimal(Txt_Id.Text)), 0, 0)
        End If
        ' Runs after both branches, and also when AddorEdit is neither value.
        SetRecordStatus("lock")
    End Sub
    ''' <summary>
    ''' Wraps text as a quoted SQL literal. Single quotes become backticks before escaping, so
    ''' O'Neil is stored as O`Neil and a stored value never holds a single quote.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return "'" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Replace(value, "'", "`")) & "'"
    End Function

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_trans()
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        save_trans()
    End Sub

    Private Sub Move_First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_First.Click
        ' A DataSet with no table has nothing to move through.
        If ds_trans.Tables.Count = 0 Then Exit Sub
        RowPosition = 0
        ' An id of 0 makes the position in the view select the row.
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        If ds_trans.Tables.Count = 0 Then Exit Sub
        ' Stepping back past the first row shows a message and stays on row 0, without reloading.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", 0 + 0, "Belralix Accounting")
            RowPosition = 0
            Exit Sub
        End If
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click

        If ds_trans.Tables.Count = 0 Then Exit Sub
        RowPosition = RowPosition + 1
        ' Stepping past the last row in the view shows a message and stays on the last row.
        If RowPosition > ds_trans.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", 0 + 0, "Belralix Accounting")
            RowPosition = ds_trans.Tables(0).DefaultView.Count - 1
            Exit Sub
        End If
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        If ds_trans.Tables.Count = 0 Then Exit Sub
        ' Jumps straight to the last row of the view.
        RowPosition = ds_trans.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub


End Class
