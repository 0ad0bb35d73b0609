' Adds, edits, deletes and browses courier shipment records on this form. Tb_Refresh_Click loads
' into ds_trans the ids of all shipments for the selected fiscal year, company and voucher type
' (Me.Tag), ordered by display id. The Move buttons, Tb_find_Click and the save, delete and revert
' paths then call Fill_All, which picks one row of that list by id, display id or position and
' loads the full record into the controls. Tb_Add_Click and Edit_trans set AddorEdit and unlock
' the controls, save_trans writes according to AddorEdit, and SetRecordStatus switches controls
' and toolbar between browsing and editing.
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
            ' Me.Tag is used as the voucher type id in every query of this form and is joined in
            ' as is.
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
            ' The city ids follow the same empty-to-0 rule as the shipper.
            fields_1(1, 13) = IIf(SlcMultiCombo_ShipperCity.MyId = "", 0, SlcMultiCombo_ShipperCity.MyId)
            fields_1(0, 14) = "consignee_name"
            fields_1(1, 14) = SqlText(Txt_ConsigneeName.Text)
            fields_1(0, 15) = "consignee_email"
            fields_1(1, 15) = SqlText(Txt_ConsigneeEmail.Text)
            fields_1(0, 16) = "consignee_phone"
            fields_1(1, 16) = SqlText(Txt_ConsigneePhone.Text)
            fields_1(0, 17) = "consignee_address"
            fields_1(1, 17) = SqlText(Txt_ConsigneeAddress.Text)
            fields_1(0, 18) = "consignee_city"
            fields_1(1, 18) = IIf(SlcMultiCombo_ConsigneeCity.MyId = "", 0, SlcMultiCombo_ConsigneeCity.MyId)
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
            ' The country id goes through MyConvertToDecimal rather than the empty-to-0 check used
            ' for the cities.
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
            ' Reloads ds_trans so that it contains the new row. Fill_All filters that list by id
            ' and would blank the screen if the row were missing from it.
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
            ' On edit the owner is overwritten with the user who saves, not the user who added the
            ' record.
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
            fields_1(1, 13) = IIf(SlcMultiCombo_ShipperCity.MyId = "", 0, SlcMultiCombo_ShipperCity.MyId)
            fields_1(0, 14) = "consignee_name"
            fields_1(1, 14) = SqlText(Txt_ConsigneeName.Text)
            fields_1(0, 15) = "consignee_email"
            fields_1(1, 15) = SqlText(Txt_ConsigneeEmail.Text)
            fields_1(0, 16) = "consignee_phone"
            fields_1(1, 16) = SqlText(Txt_ConsigneePhone.Text)
            fields_1(0, 17) = "consignee_address"
            fields_1(1, 17) = SqlText(Txt_ConsigneeAddress.Text)
            fields_1(0, 18) = "consignee_city"
            fields_1(1, 18) = IIf(SlcMultiCombo_ConsigneeCity.MyId = "", 0, SlcMultiCombo_ConsigneeCity.MyId)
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
            ' The same Credit sign rule as in the Add branch applies here, and Fill_All reverses
            ' it when loading.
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
            ' If the edit moved the record to another fiscal year or company, the refreshed list
            ' no longer holds it and the reload below blanks the screen.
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
        Return "'" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Replace(value, "'", "`"), "")) & "'"
    End Function

    ''' <summary>
    ''' Discards unsaved changes by reloading the record from the database.
    ''' </summary>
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
        ' RowPosition here is the form-level field. Fill_All receives it as a parameter and never
        ' updates it.
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Move_Next.Click

        If ds_trans.Tables.Count = 0 Then Exit Sub
        ' The bound check below uses DefaultView, which still carries whatever RowFilter the last
        ' Fill_All call set.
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
        ' With an empty view this gives -1, and Fill_All then blanks the screen.
        Fill_All(0, RowPosition, 0)
    End Sub


    ''' <summary>
    ''' Shows one record. A positive trans_Id takes priority over Display_Id. With both at 0 the
    ''' filter is cleared and RowPosition picks the row in display id order. For example,
    ''' Fill_All(0, 0, 17) filters to Display_Id=17 and shows the first match. The RowPosition
    ''' parameter hides the form field of the same name, and the RowFilter set here stays on
    ''' ds_trans afterwards.
    ''' </summary>
    Private Sub Fill_All(ByVal trans_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        ' Without a numeric company and fiscal year nothing is loaded, and the screen keeps its
        ' current contents.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        ' Loading any record needs the Search right, so the Move buttons and every reload after
        ' save, delete or revert also depend on it.
        If Rights_ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        If ds_trans.Tables.Count = 0 Then Exit Sub

        If trans_Id > 0 Then
            ds_trans.Tables(0).DefaultView.RowFilter = "courierShipment_id=" & trans_Id
        ElseIf Display_Id > 0 Then
            ds_trans.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ds_trans.Tables(0).DefaultView.RowFilter = ""
        End If
        ' An empty view or an out-of-range position clears the screen instead. For example,
        ' position 5 when the filter leaves 3 rows clears it.
        If ds_trans.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_trans.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If

        ' Both toolbars are flipped here and flipped back after loading, so they end as they
        ' started.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible : Tb_Main.Visible = Not Tb_Main.Visible
        ' The view holds only ids, so the full row is fetched by id together with the names of the
        ' shipper account, cities and country. The left joins return an empty name when a linked
        ' id has no match.
        Dim ds As DataSet = MyDataSet("SELECT couriershipments.*, ifnull(customers.customer_name,'') `Shipper Account`, ifnull(Shipper_City.customertype_name,'') `Shipper City`, " & _
                                      "ifnull(Consignee_City.customertype_name,'') `Consignee City`, ifnull(Consignee_Country.customertype_name,'') `Consignee Country` FROM couriershipments " & _
                                      " left outer join customers ON couriershipments.shipper_id = customers.customer_id " & _
                                      " left outer JOIN customer_type Shipper_City ON couriershipments.shipper_city = Shipper_City.customertype_id " & _
                                      " left outer JOIN customer_type Consignee_City ON couriershipments.consignee_city = Consignee_City.customertype_id " & _
                                      " left outer JOIN customer_type Consignee_Country ON couriershipments.consignee_country = Consignee_Country.customertype_id " & _
                                      " WHERE couriershipments.courierShipment_id=" & ds_trans.Tables(0).DefaultView.Item(RowPosition).Item("courierShipment_id"), "couriershipments")
        ' Rows(0) is read directly, so the id taken from the view must still exist in
        ' couriershipments.
        With ds.Tables(0).Rows(0)
            Txt_Id.Text = .Item("courierShipment_id")
            Txt_DisplayId.Text = .Item("Display_Id")
            Dt_TransDate.Value = .Item("dated")
            Txt_Remarks.Text = .Item("Remarks")
            SlcMultiCombo_Shipper.MyId = .Item("shipper_id")
            SlcMultiCombo_Shipper.MyText = .Item("Shipper Account")
            Txt_ShipperName.Text = .Item("shipper_name")
            Txt_ShipperPhone.Text = .Item("shipper_phone")
            Txt_ShipperAddress.Text = .Item("shipper_address")
            Txt_ShipperEmail.Text = .Item("shipper_email")
            SlcMultiCombo_ShipperCity.MyId = .Item("shipper_city")
            SlcMultiCombo_ShipperCity.MyText = .Item("Shipper City")
            Txt_ConsigneeName.Text = .Item("consignee_name")
            Txt_ConsigneeEmail.Text = .Item("consignee_email")
            Txt_ConsigneePhone.Text = .Item("consignee_phone")
            Txt_ConsigneeAddress.Text = .Item("consignee_address")
            SlcMultiCombo_ConsigneeCity.MyId = .Item("consignee_city")
            SlcMultiCombo_ConsigneeCity.MyText = .Item("Consignee City")
            Txt_BookedPacketCollectAmount.Text = MyConvertToCurrency_X(.Item("CollectedAmount"), 0)
            Txt_PacketId.Text = .Item("CollectPacket_Id")
            Txt_BookedPacketWeight.Text = .Item("CollectPacket_Wt")
            Txt_ProductDescription.Text = .Item("Product_Description")
            ShowComboText(Cmb_ShipmentType, .Item("ShipmentType_Id"))
            Txt_Pieces.Text = .Item("Pieces")
            ShowComboText(Cmb_CourierCompanySentVia, .Item("CourierCompany_Id"))
            Txt_CourierWeight.Text = .Item("CourierCompany_Wt")
            Txt_CourierStandardCharges.Text = .Item("StandardCharges")
            Txt_CourierDeliveryCharges.Text = .Item("DeliveryCharges")
            Txt_CourierTaxPercent.Text = .Item("Tax_Percent")
            Txt_CourierTaxValue.Text = .Item("Tax_Value")
            Txt_CourierPickupCount.Text = .Item("Pickup_Count")
            Txt_CourierPerPickupRate.Text = .Item("PerPickup_Rate")
            Txt_CourierPackingCharges.Text = .Item("Packing_Charges")
            Txt_CourierTrackingId.Text = .Item("CourierTracking_Id")
            Txt_CourierCharges01.Text = .Item("CourierCharges_01")
            Txt_CourierCharges02.Text = .Item("CourierCharges_02")
            Txt_CourierCharges03.Text = .Item("CourierCharges_03")
            Txt_CourierCharges04.Text = .Item("CourierCharges_04")
            Txt_TrackingDetail.Text = .Item("TrackingDetail")
            Txt_CourierPickupAmount.Text = .Item("Pickup_Amount")
            ' Total_Payable is split back into a positive amount and a label. For example, -250
            ' shows as 250 Credit, while 0 or 250 show as Debit, and save_trans reverses this.
            Txt_ShipperBalance.Text = Math.Abs(.Item("Total_Payable"))
            Txt_ShipperBalanceDebitCredit.Text = IIf(.Item("Total_Payable") < 0, "Credit", "Debit")
            Txt_ShipperCNIC.Text = .Item("shipper_cnic")
            SlcMultiCombo_ConsigneeCountry.MyId = .Item("consignee_country")
            SlcMultiCombo_ConsigneeCountry.MyText = .Item("Consignee Country")
            Txt_ConsigneePhone2.Text = .Item("consignee_phone2")
            ' The slip links are set from the loaded record so that they match the record on
            ' screen.
            Print_SlipLink = .Item("slip_link")
            Cmd_receipt_slip_link.Tag = .Item("receipt_slip_link")
        End With
        Tb_Navigation.Visible = Not Tb_Navigation.Visible : Tb_Main.Visible = Not Tb_Main.Visible
        ' Every successful load ends in browse mode.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Resets every entry control to an empty record, with text fields empty and numeric fields
    ''' "0". The tracking id becomes "0", which the upload commands read as not yet booked. The
    ''' empty Debit/Credit label makes save_trans store the balance as positive. Like Fill_All, this
    ''' does nothing without a numeric company and fiscal year.
    ''' </summary>
    Public Sub Blank_All()
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' An empty Txt_Id is what save_trans and Edit_trans read as no record on screen.
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_TransDate.Value = Today()
        SlcMultiCombo_Shipper.MyId = "" : SlcMultiCombo_Shipper.MyText = ""
        SlcMultiCombo_ShipperCity.MyId = "" : SlcMultiCombo_ShipperCity.MyText = ""
        SlcMultiCombo_ConsigneeCity.MyId = "" : SlcMultiCombo_ConsigneeCity.MyText = ""
        SlcMultiCombo_ConsigneeCountry.MyId = "" : SlcMultiCombo_ConsigneeCountry.MyText = ""
        ' SelectedIndex -1 leaves the combo boxes with no selection.
        Cmb_ShipmentType.SelectedIndex = -1
        Cmb_CourierCompanySentVia.SelectedIndex = -1
        Txt_Remarks.Text = ""
        Txt_ShipperName.Text = ""
        Txt_ShipperPhone.Text = ""
        Txt_ShipperAddress.Text = ""
        Txt_ShipperEmail.Text = ""
        Txt_ConsigneeName.Text = ""
        Txt_ConsigneeEmail.Text = ""
        Txt_ConsigneePhone.Text = ""
        Txt_ConsigneeAddress.Text = ""
        Txt_PacketId.Text = ""
        Txt_ProductDescription.Text = ""
        Txt_CourierTrackingId.Text = "0"
        Txt_ShipperCNIC.Text = ""
        Txt_ConsigneePhone2.Text = ""
        Txt_BookedPacketCollectAmount.Text = "0"
        Txt_BookedPacketWeight.Text = "0"
        Txt_Pieces.Text = "0"
        Txt_CourierWeight.Text = "0"
        Txt_CourierStandardCharges.Text = "0"
        Txt_CourierDeliveryCharges.Text = "0"
        Txt_CourierTaxPercent.Text = "0"
        Txt_CourierTaxValue.Text = "0"
        Txt_CourierPickupCount.Text = "0"
        Txt_CourierPerPickupRate.Text = "0"
        Txt_CourierPickupAmount.Text = "0"
        Txt_CourierPackingCharges.Text = "0"
        Txt_CourierCharges01.Text = "0"
        Txt_CourierCharges02.Text = "0"
        Txt_CourierCharges03.Text = "0"
        Txt_CourierCharges04.Text = "0"
        Txt_ShipperBalance.Text = "0"
        Txt_TrackingDetail.Text = ""
        Txt_ShipperBalanceDebitCredit.Text = ""
        Print_SlipLink = ""
        Cmd_receipt_slip_link.Tag = ""
    End Sub

    ''' <summary>
    ''' Switches between browse mode ("lock") and edit mode ("unlock"). Browse mode has read-only
    ''' fields and shows Add, Delete, Edit, Find and Print. Edit mode has editable fields and shows
    ''' only Save and Revert. Any other value changes nothing.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                ' Txt_Id and Txt_DisplayId stay locked in both modes, since their values come from
                ' NextAvailableID or the loaded record.
                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)
                Dt_TransDate.Enabled = False
                SlcMultiCombo_Shipper.Enabled = False
                SlcMultiCombo_ShipperCity.Enabled = False
                SlcMultiCombo_ConsigneeCity.Enabled = False
                SlcMultiCombo_ConsigneeCountry.Enabled = False
                Cmb_ShipmentType.Enabled = False
                Cmb_CourierCompanySentVia.Enabled = False
                LockTextbox(Txt_Remarks)
                LockTextbox(Txt_ShipperName)
                LockTextbox(Txt_ShipperPhone)
                LockTextbox(Txt_ShipperAddress)
                LockTextbox(Txt_ShipperEmail)
                LockTextbox(Txt_ConsigneeName)
                LockTextbox(Txt_ConsigneeEmail)
                LockTextbox(Txt_ConsigneePhone)
                LockTextbox(Txt_ConsigneeAddress)
                LockTextbox(Txt_BookedPacketCollectAmount)
                LockTextbox(Txt_PacketId)
                LockTextbox(Txt_BookedPacketWeight)
                LockTextbox(Txt_ProductDescription)
                LockTextbox(Txt_Pieces)
                LockTextbox(Txt_CourierWeight)
                LockTextbox(Txt_CourierStandardCharges)
                LockTextbox(Txt_CourierTaxPercent)
                LockTextbox(Txt_CourierPickupCount)
                LockTextbox(Txt_CourierPerPickupRate)
                LockTextbox(Txt_CourierPackingCharges)
                LockTextbox(Txt_CourierTrackingId)
                LockTextbox(Txt_ShipperCNIC)
                LockTextbox(Txt_ConsigneePhone2)
                ' Some boxes that save_trans writes are not switched in either mode. These are
                ' Txt_CourierDeliveryCharges, Txt_CourierTaxValue, Txt_CourierPickupAmount, the
                ' four charge boxes, Txt_TrackingDetail and the balance boxes.
                Tb_Add.Visible = True : Tb_Delete.Visible = True : Tb_Edit.Visible = True : Tb_find.Visible = True : Tb_Revert.Visible = False : Tb_Save.Visible = False : Tb_Print.Visible = True
                Tb_Navigation.Visible = True
            Case "unlock"
                LockTextbox(Txt_Id)
                LockTextbox(Txt_DisplayId)
                Dt_TransDate.Enabled = True
                SlcMultiCombo_Shipper.Enabled = True
                SlcMultiCombo_ShipperCity.Enabled = True
                SlcMultiCombo_ConsigneeCity.Enabled = True
                SlcMultiCombo_ConsigneeCountry.Enabled = True
                Cmb_ShipmentType.Enabled = True
                Cmb_CourierCompanySentVia.Enabled = True
                UnLockTextbox(Txt_Remarks)
                UnLockTextbox(Txt_ShipperName)
                UnLockTextbox(Txt_ShipperPhone)
                UnLockTextbox(Txt_ShipperAddress)
                UnLockTextbox(Txt_ShipperEmail)
                UnLockTextbox(Txt_ConsigneeName)
                UnLockTextbox(Txt_ConsigneeEmail)
                UnLockTextbox(Txt_ConsigneePhone)
                UnLockTextbox(Txt_ConsigneeAddress)
                UnLockTextbox(Txt_BookedPacketCollectAmount)
                UnLockTextbox(Txt_PacketId)
                UnLockTextbox(Txt_BookedPacketWeight)
                UnLockTextbox(Txt_ProductDescription)
                UnLockTextbox(Txt_Pieces)
                UnLockTextbox(Txt_CourierWeight)
                UnLockTextbox(Txt_CourierStandardCharges)
                UnLockTextbox(Txt_CourierTaxPercent)
                UnLockTextbox(Txt_CourierPickupCount)
                UnLockTextbox(Txt_CourierPerPickupRate)
                UnLockTextbox(Txt_CourierPackingCharges)
                UnLockTextbox(Txt_CourierTrackingId)
                UnLockTextbox(Txt_ShipperCNIC)
                UnLockTextbox(Txt_ConsigneePhone2)
                Tb_Add.Visible = False : Tb_Delete.Visible = False : Tb_Edit.Visible = False : Tb_find.Visible = False : Tb_Revert.Visible = True : Tb_Save.Visible = True : Tb_Print.Visible = False
                ' Navigation is hidden during editing, along with Find, so no button loads another
                ' record over unsaved entries.
                Tb_Navigation.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the list behind navigation. It holds only courierShipment_id and Display_Id of this
    ''' voucher type, fiscal year and company, in ascending display id order, so position 0 is the
    ''' lowest display id.
    ''' </summary>
    Private Sub Tb_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        ' Navigation is toggled off for the load and back on after it.
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
        Dim Cmd As New Global.MySql.Data.MySqlClient.MySqlCommand("SELECT couriershipments.courierShipment_id, couriershipments.Display_Id FROM couriershipments WHERE couriershipments.vouchertype_id=@vouchertype_id and couriershipments.fiscalyear_id=@fiscalyear_id and couriershipments.company_id=@company_id order by couriershipments.display_id ASC", conn)
        Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        Dim Da As New Global.MySql.Data.MySqlClient.MySqlDataAdapter(Cmd)
        ' Reset drops the old table, its schema and any RowFilter on its view before the new rows
        ' are filled in.
        ds_trans.Reset() : Da.Fill(ds_trans, "couriershipments")
        Tb_Navigation.Visible = Not Tb_Navigation.Visible
    End Sub

    ''' <summary>
    ''' Starts a new record. It checks the Add right, needs both a fiscal year and a company, then
    ''' blanks and unlocks the form and shows the next ids.
    ''' </summary>
    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", "rights")
        If Rights_ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        Blank_All()
        SetRecordStatus("unlock")
        ' Filling Txt_Id also makes the form count as holding a record, which save_trans requires
        ' before it writes anything.
        Txt_Id.Text = NextAvailableID("couriershipments", "courierShipment_id", "")
        Txt_DisplayId.Text = NextAvailableID("couriershipments", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        ' Tells save_trans to insert.
        AddorEdit = "Add"
        Dt_TransDate.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        Edit_trans()
    End Sub
    ''' <summary>
    ''' Unlocks the loaded record for editing after checking the Edit right, and does nothing when
    ''' no record is on screen. AddorEdit "Edit" makes save_trans update the row with the id on
    ''' screen.
    ''' </summary>
    Private Sub Edit_trans()
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If Rights_ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
    End Sub

    ''' <summary>
    ''' Deletes the record on screen after the Delete right check and a confirmation.
    ''' </summary>
    Private Sub Tb_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", "rights")
        If Rights_ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Logged before the delete, using the display id still on screen.
            Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
            ExecuteQuery("delete from couriershipments where courierShipment_id=" & MyConvertToDecimal(Txt_Id.Text))
            MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After the list is reloaded, the same position holds the next record. Deleting
            ' position 3 of 5 shows what was position 4, while deleting the last one leaves the
            ' position past the end, which blanks the screen.
            Tb_Refresh_Click(Me, Nothing)
            Fill_All(0, CInt(RowPosition), 0)
        End If
    End Sub

    ''' <summary>
    ''' Discards edits by reloading the record by the id on screen. After a cancelled Add that id is
    ''' not in the table yet, so Fill_All blanks the screen.
    ''' </summary>
    Private Sub revert_trans()
        Tb_Refresh_Click(Me, Nothing)
        AddorEdit = ""
        Fill_All(CInt(MyConvertToDecimal(Txt_Id.Text)), 0, 0)
        ' Needed because Fill_All can exit before locking, for example when it blanks the screen
        ' or the user lacks the Search right.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Asks for a number and shows the record with that display id, not that courierShipment_id. It
    ''' needs the Search right and logs the search before asking.
    ''' </summary>
    Private Sub Tb_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_find.Click
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If Rights_ds.Tables(0).Rows.Count = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        Log(Me.Tag, "FIND", "")
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        ' Only a non-zero value searches. Fill_All blanks the screen when no record has that
        ' display id.
        If Not Id = 0 Then Fill_All(0, 0, Id)
    End Sub

End Class
