' Handles ticking rows in the results grid, bulk changes to ticked shipments, WhatsApp from the
' entry screen and the entry screen's charge arithmetic. Ticks live in the grid's "Selected"
' column, and Tb_StatusSelectedCount keeps a running count of them. A bulk change opens a panel
' and locks the grid, writes the chosen id to each ticked couriershipments row, then closes the
' panel and re-runs the search. Lookup_Rates fills charge boxes whose TextChanged events drive
' Update_Charges, so the derived totals follow every rate lookup. Query and Value run statements
' on the shared conn with positional @p0, @p1... parameters.
Imports MySql.Data.MySqlClient

' The list's tick and change actions, the entry screen's WhatsApp and its charges.
Partial Public Class Frm_ShipmentCollection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Select-all and select-none share this handler; whether sender is the select-all button
    ''' decides if every row gets True or False.
    ''' </summary>
    Private Sub Tb_ActionSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ActionSelectAll.Click, Tb_ActionSelectNone.Click
        For Each Row As DataGridViewRow In Grd_Results.Rows
            Row.Cells("Selected").Value = (sender Is Tb_ActionSelectAll)
        Next
        ' The count is set outright, to RowCount or 0, rather than adjusted, so it starts fresh
        ' after either button.
        Tb_StatusSelectedCount.Text = IIf(sender Is Tb_ActionSelectAll, Grd_Results.RowCount, 0)
    End Sub

    ' A click in the "Selected" column ticks or unticks the row.
    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        ' The toggle follows the grid's current cell, not e's row and column; -1 in either
        ' coordinate means there is no current cell.
        If Grd_Results.CurrentCellAddress.X = -1 Or Grd_Results.CurrentCellAddress.Y = -1 Then Exit Sub
        Dim Cell As DataGridViewCell = Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected")
        ' Only a current cell in the "Selected" column toggles; clicks elsewhere in the row leave
        ' the tick alone.
        If Grd_Results.CurrentCellAddress.X <> Cell.ColumnIndex Then Exit Sub
        ' An empty cell (DBNull or Nothing) counts as unticked, so the first click on a fresh row
        ' ticks it.
        Cell.Value = Not CBool(IIf(IsDBNull(Cell.Value) OrElse Cell.Value Is Nothing, False, Cell.Value))
        ' The count moves by one per click instead of being recounted, e.g. "3" becomes 4 on a
        ' tick and 2 on an untick, so it only matches the grid while ticks change through this
        ' handler and the select buttons.
        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + IIf(Cell.Value, 1, -1)
    End Sub

    ' The change panels sit over the list, which stays disabled until OK or Cancel.
    Private Sub Tb_ChangeSelected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ChangeSelectedDeliveryStatus.Click, Tb_ChangeSelectedShipment.Click
        ' Only one change panel can be open; a second click while either panel shows is ignored.
        If Panel_DeliveryStatus.Visible Or Panel_ShipmentType.Visible Then Exit Sub
        Dim Panel As Panel = IIf(sender Is Tb_ChangeSelectedShipment, Panel_ShipmentType, Panel_DeliveryStatus)
        Dim Box As ComboBox = IIf(sender Is Tb_ChangeSelectedShipment, Cmb_ChangeShipmentType, Cmb_ChangeDeliveryStatus)
        ' The list is reloaded on every open from the postable customer_type rows of the current
        ' fiscal year and company, under the shipment-type or delivery-status voucher type that
        ' Setup_VoucherType stored.
        Box.DataSource = Query("select customertype_id, customertype_name from customer_type where ispostable=1 and fiscalyear_id=@p0 and company_id=@p1 and vouchertype_id=@p2", Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue, IIf(sender Is Tb_ChangeSelectedShipment, Shipmenttype_VouchertypeId, DeliveryStatus_VoucherTypeId))
        Box.DisplayMember = "customertype_name"
        Box.ValueMember = "customertype_id"
        Box.SelectedIndex = -1
        ' With the grid and toolbar disabled, ticks cannot change while a panel is open;
        ' Tb_ChangeCancel_Click enables them again.
        Grd_Results.Enabled = False
        tb_ResultActions.Enabled = False
        Panel.Visible = True
        Panel.BringToFront()
    End Sub

    ''' <summary>
    ''' Cancel hides both panels whichever button was pressed, so OK can also call it to close its
    ''' panel.
    ''' </summary>
    Private Sub Tb_ChangeCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ChangeDeliveryStatusCancel.Click, Tb_ChangeShipmentTypeCancel.Click
        Panel_DeliveryStatus.Visible = False
        Panel_ShipmentType.Visible = False
        Grd_Results.Enabled = True
        tb_ResultActions.Enabled = True
    End Sub

    ' Writes the chosen delivery status or shipment type to every ticked shipment.
    Private Sub Tb_ChangeOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ChangeDeliveryStatusOK.Click, Tb_ChangeShipmentTypeOK.Click
        Dim Box As ComboBox = IIf(sender Is Tb_ChangeShipmentTypeOK, Cmb_ChangeShipmentType, Cmb_ChangeDeliveryStatus)
        ' With nothing chosen, OK does nothing and the panel stays open.
        If Box.SelectedIndex = -1 Then Exit Sub
        If Not HasRight_("Edit") Then Exit Sub
        ' Only these two column names are ever put into the UPDATE text; the new value and the
        ' shipment id go in as parameters.
        Dim Column As String = IIf(sender Is Tb_ChangeShipmentTypeOK, "ShipmentType_Id", "DeliveryStatus_Id")
        For Each Row As DataGridViewRow In Grd_Results.Rows
            If CBool(IIf(IsDBNull(Row.Cells("Selected").Value) OrElse Row.Cells("Selected").Value Is Nothing, False, Row.Cells("Selected").Value)) Then
                ' Each ticked row gets its own UPDATE, run at once, so an exception partway leaves
                ' the earlier rows already changed.
                Dim Cmd As New MySqlCommand("update couriershipments set " & Column & "=@Value where courierShipment_id=@Id", conn)
                Cmd.Parameters.AddWithValue("@Value", Box.SelectedValue)
                Cmd.Parameters.AddWithValue("@Id", Row.Cells("courierShipment_id").Value)
                Cmd.ExecuteNonQuery()
            End If
        Next
        ' One log entry covers the whole batch and records the chosen item's display text.
        Log(Me.Tag, "CHANGE " & Column, Box.Text)
        ' Closes the panel and re-enables the grid before the search is run again, so the grid
        ' shows the new values.
        Tb_ChangeCancel_Click(sender, e)
        Cmd_ShowResults_Click(sender, e)
    End Sub

    ' The shown shipment's details to its shipper and consignee, as the list's WhatsApp does.
    Private Sub Tb_Whatsapp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Whatsapp.Click
        ' Sending WhatsApp requires the "SMS" access right.
        If Not HasRight_("SMS") Then Exit Sub
        ' An Id of zero means no saved shipment is on the screen, so there is nothing to send.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        Log(Me.Tag, "WA", Txt_DisplayId.Text)
        WA_ShipperConsignee_Text(CLng(MyConvertToDecimal(Txt_Id.Text)))
        ' This message appears once the send routine returns, however many numbers it actually
        ' used.
        MsgBox("Job done")
    End Sub

    ' The entry screen's computed boxes, as the manifest import computes them: pickup amount,
    ' delivery and tax within the standard charges, the shipper's total and balance (Credit when
    ' more was collected than charged), the courier's total and balance and the weight difference.
    Private Sub Update_Charges() Handles Txt_BookedPacketCollectAmount.TextChanged, Txt_BookedPacketWeight.TextChanged, Txt_CourierWeight.TextChanged,
            Txt_CourierCharges01.TextChanged, Txt_CourierCharges02.TextChanged, Txt_CourierCharges03.TextChanged, Txt_CourierCharges04.TextChanged,
            Txt_CourierStandardCharges.TextChanged, Txt_CourierTaxPercent.TextChanged, Txt_CourierDeliveryCharges.TextChanged, Txt_CourierTaxValue.TextChanged,
            Txt_CourierPickupCount.TextChanged, Txt_CourierPerPickupRate.TextChanged, Txt_CourierPickupAmount.TextChanged, Txt_CourierPackingCharges.TextChanged
        ' Standard charges include tax. Delivery is the pre-tax part, rounded to 2 places, and tax
        ' is the rest: 1160 at 16% gives 1000 and 160.
        Dim Standard As Decimal = MyConvertToDecimal(Txt_CourierStandardCharges.Text)
        Dim Delivery As Decimal = Math.Round(Standard / (1 + MyConvertToDecimal(Txt_CourierTaxPercent.Text) / 100), 2)
        ' Writing the derived boxes raises their TextChanged and re-enters this handler; the
        ' nested pass computes the same figures, and an unchanged text raises no further event, so
        ' the calls settle.
        Txt_CourierDeliveryCharges.Text = Delivery
        Txt_CourierTaxValue.Text = Standard - Delivery
        Txt_CourierPickupAmount.Text = MyConvertToDecimal(Txt_CourierPickupCount.Text) * MyConvertToDecimal(Txt_CourierPerPickupRate.Text)
        Dim ShipperTotal As Decimal = Standard + MyConvertToDecimal(Txt_CourierPickupAmount.Text) + MyConvertToDecimal(Txt_CourierPackingCharges.Text)
        Dim Collected As Decimal = MyConvertToDecimal(Txt_BookedPacketCollectAmount.Text)
        Txt_ShipperTotalCharges.Text = MyConvertToCurrency_X(ShipperTotal, 2)
        ' The balance is shown unsigned and the sign goes to the Debit/Credit box: a total of 1200
        ' against 1500 collected shows 300 Credit.
        Txt_ShipperBalance.Text = Math.Abs(ShipperTotal - Collected)
        Txt_ShipperBalanceDebitCredit.Text = IIf(ShipperTotal - Collected < 0, "Credit", "Debit")
        Dim CourierTotal As Decimal = MyConvertToDecimal(Txt_CourierCharges01.Text) + MyConvertToDecimal(Txt_CourierCharges02.Text) + MyConvertToDecimal(Txt_CourierCharges03.Text) + MyConvertToDecimal(Txt_CourierCharges04.Text)
        Txt_CourierChargesTotal.Text = MyConvertToCurrency_X(CourierTotal, 2)
        ' Unlike the shipper balance, the courier balance keeps its sign: collected minus the four
        ' courier charges.
        Txt_CourierBalance.Text = MyConvertToCurrency_X(Collected - CourierTotal, 2)
        Txt_CourierWtDiff.Text = MyConvertToDecimal(Txt_BookedPacketWeight.Text) - MyConvertToDecimal(Txt_CourierWeight.Text)
    End Sub

    ' While a shipment is entered, its cities, courier, type and weight give the courier's and
    ' the shipper's rates from customer_shipmentcharges, by distance band, as the import does.
    Private Sub Lookup_Rates() Handles Cmb_CourierCompanySentVia.SelectedValueChanged, Cmb_ShipmentType.SelectedValueChanged, Txt_BookedPacketWeight.TextChanged
        ' Rates are looked up only while the entry screen is in save mode and both fiscal year and
        ' company hold numeric ids.
        If Not Tb_Save.Visible Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' A city's province is the head_coaid of its customer_type row.
        Dim Province As Func(Of String, Decimal) = Function(City) Value("select head_coaid from customer_type where customertype_id=@p0", MyConvertToDecimal(City))
        ' The band is 4 for the same city, 3 when the two cities lie in different provinces and 2
        ' for different cities in one province.
        Dim Band As Integer = IIf(MyConvertToDecimal(SlcMultiCombo_ShipperCity.MyId) = MyConvertToDecimal(SlcMultiCombo_ConsigneeCity.MyId), 4, IIf(Province(SlcMultiCombo_ShipperCity.MyId) <> Province(SlcMultiCombo_ConsigneeCity.MyId), 3, 2))
        ' The distance-band row is the GeoDist list entry whose display_id equals the band number;
        ' Value gives 0 when none matches.
        Dim GeoDist As Decimal = Value("select customertype_id from customer_type where Company_Id=@p0 and fiscalyear_id=@p1 and vouchertype_id=@p2 and display_id=@p3", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, GeoDist_VoucherType_Id, Band)
        ' Sums every rate row whose Weightfrom is at or below the booked weight times 1000, so a
        ' weight of 1.5 takes rows starting at 0 and at 1000. ifnull keeps the result at exactly
        ' one row even when none match.
        Dim Rates = Function(Customer As Object) Query("select ifnull(sum(DeliveryChg),0),ifnull(sum(FuelSurcharge),0),ifnull(sum(GST),0) from customer_shipmentcharges where customer_id=@p0 and ShipmentType_CustTypeId=@p1 and @p2 >= Weightfrom and GeoDist_CustTypeId=@p3", MyConvertToDecimal(Customer), MyConvertToDecimal(Cmb_ShipmentType.SelectedValue), MyConvertToDecimal(Txt_BookedPacketWeight.Text) * 1000, GeoDist).Rows(0)
        ' The courier's delivery, fuel-surcharge and GST sums go, in that order, to the first
        ' three courier charge boxes, which triggers Update_Charges.
        Dim Courier As DataRow = Rates(Cmb_CourierCompanySentVia.SelectedValue)
        Txt_CourierCharges01.Text = MyConvertToCurrency_X(Courier(0), 2)
        Txt_CourierCharges02.Text = MyConvertToCurrency_X(Courier(1), 2)
        Txt_CourierCharges03.Text = MyConvertToCurrency_X(Courier(2), 2)
        Dim Shipper As DataRow = Rates(SlcMultiCombo_Shipper.MyId)
        ' The tax percent is GST over delivery charge, e.g. 160 over 1000 gives 16. IIf evaluates
        ' both branches, so the inner IIf keeps the division from ever using zero.
        Txt_CourierTaxPercent.Text = IIf(Shipper(0) = 0, 0, Shipper(2) / IIf(Shipper(0) = 0, 1, Shipper(0)) * 100)
        ' The standard charge is delivery plus GST, which Update_Charges then splits back into its
        ' two parts using the percent set above.
        Txt_CourierStandardCharges.Text = Shipper(0) + Shipper(2)
    End Sub

    ' The rows of a query whose values are @p0, @p1, ...
    Private Function Query(ByVal Sql As String, ByVal ParamArray Values As Object()) As DataTable
        ' Parameter names follow argument position: the first value binds to @p0, the second to
        ' @p1, and so on.
        Dim Cmd As New MySqlCommand(Sql, conn)
        For I As Integer = 0 To Values.Length - 1
            Cmd.Parameters.AddWithValue("@p" & I, Values(I))
        Next
        Dim Dt As New DataTable
        Call New MySqlDataAdapter(Cmd).Fill(Dt)
        Return Dt
    End Function

    ' The first value a query gives, as a number (0 when it gives no row).
    Private Function Value(ByVal Sql As String, ByVal ParamArray Values As Object()) As Decimal
        Dim Dt As DataTable = Query(Sql, Values)
        ' Only the first column of the first row is used; appending "" turns DBNull into a string
        ' before conversion.
        Return If(Dt.Rows.Count = 0, 0, MyConvertToDecimal(Dt.Rows(0)(0) & ""))
    End Function

    ''' <summary>
    ''' Counts rights rows for this form's module (its Tag), the user named on the login form and
    ''' the given access type name. Any count above zero grants the right; otherwise the user is
    ''' told and False is returned.
    ''' </summary>
    Private Function HasRight_(ByVal AccessType As String) As Boolean
        If Value("SELECT count(*) FROM rights WHERE rights.module_id=@p0 AND rights.user_id=(select user_id from users where user_name=@p1) AND rights.accesstype_id=(select accesstype_id from access_types where accesstype_name=@p2)", Me.Tag, Connect_to_Application.Txt_Id.Text, AccessType) > 0 Then Return True
        MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Return False
    End Function
End Class
