' Drives the program's screens through scripted runs and checks what they print and store. Each
' Fact seeds the database, using Party for the parties and IdOf to find them again by name. It
' then starts the program with a script that logs in, opens a menu screen, calls one of the public
' Shared scenarios here and quits. Finally it asserts on the captured output and on rows read back
' with Scalar. Scenarios act as a user would: Tap, Pick and PickFirst reach event code through
' reflection, and Report reads what the print preview was given. Prefixes such as BOOKED or STATUS
' mark the lines the Facts look for.
Imports System.Reflection

' The courier's web service of Shipments, and the rice purchase report and rice processing.
Public Class CourierAndRiceReportTests

    ' Clicks a tool strip button as the user does.
    Private Shared Sub Tap(ByVal Item As ToolStripItem)
        ' OnClick is protected, so reflection is the way to raise the item's Click event from
        ' here. If no method of that name existed, GetMethod would return Nothing and Invoke would
        ' throw a NullReferenceException.
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Item, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    ' Picks the item with this text in a combo, as the user does.
    Private Shared Sub Pick(ByVal Box As ComboBox, ByVal Text As String)
        ' FindStringExact returns -1 when no item has exactly this text. Setting SelectedIndex to
        ' -1 clears the selection rather than failing, so a misspelt name leaves the combo empty
        ' instead of stopping the scenario.
        Box.SelectedIndex = Box.FindStringExact(Text)
        Pump(0.1)
    End Sub

    ' Opens a picker's list (its Dropdown event fills it) and picks its first row, as the user does.
    Private Shared Sub PickFirst(ByVal Picker As slcMultiCombo.slcMultiCombo)
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' OpenList and Pick are non-public members of the picker, found by name. Pick is given row
        ' index 0, which is the first row of the list that opening it filled.
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", Flags).Invoke(Picker, Nothing)
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("Pick", Flags).Invoke(Picker, {0})
        Pump(0.1)
    End Sub

    Private Shared Function Report() As String
        Dim V = App.Frm_PrintPreview.rpt_Viewer
        ' Gives the report class name, or an empty string when nothing is loaded, then " | " and
        ' the selection formula. An example is "Dsr_PurchaseRiceReportGeneral |
        ' {purchaserice.fiscalyear_id} = 1 and ...", which the rice report Fact matches.
        Return If(V.ReportSource Is Nothing, "", V.ReportSource.GetType.Name) & " | " & V.SelectionFormula
    End Function

    ' A party of list VoucherType named Name, numbered as the program numbers customers (an earlier
    ' run's party of that name goes first); the scenarios find it again by its name (IdOf).
    Private Shared Function Party(ByVal VoucherType As Integer, ByVal Name As String) As Long
        ' Deleting by list and name first leaves at most one row of that name in the list, so
        ' repeated runs do not pile up copies.
        Scalar("delete from customers where vouchertype_id=@p0 and customer_name=@p1", VoucherType, Name)
        Dim Id As Long = NextId("customers", "customer_id")
        Scalar("insert into customers (customer_id, vouchertype_id, fiscalyear_id, companies_id, customer_name, customer_cellno, active, customertype_id, customer_coaid, zone_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values (@p0, @p1, 1, 1, @p2, '0300', 1, 14002, 1, 14001, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)", Id, VoucherType, Name)
        Return Id
    End Function

    Private Shared Function IdOf(ByVal Name As String) As String
        ' max(customer_id) takes the highest id among all rows of that name in any list. It is
        ' returned as a String because the pickers take MyId as text.
        Return CStr(Scalar("select max(customer_id) from customers where customer_name=@p0", Name))
    End Function

    ' The courier delivers a packet (its report to the stand-in): its status becomes "Delivered".
    Private Shared Sub CourierDelivers(ByVal TrackNumber As String)
        ' The configured service address has "webservice/" replaced by "deliver/", and the
        ' tracking number is appended. The reply is discarded. If the address has no "webservice/"
        ' part, Replace leaves it unchanged.
        Call New Net.WebClient().DownloadString(Global.DORNEMEX.My.Settings.CourierService_Url.Replace("webservice/", "deliver/") & TrackNumber)
    End Sub

    ' ---- Shipments: book with the courier, track, payments and charges ----
    Public Shared Sub CourierJobs()
        ' The order matters here. Save stores the shipment before the first Upload books it and
        ' fills Txt_CourierTrackingId. The second Upload of the same shipment is expected to
        ' report a tracking number already present. The status is read once before the courier
        ' delivers and once after.
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        Tap(F.Tb_Add)
        F.SlcMultiCombo_Shipper.MyId = IdOf("Rice2 Shop") : F.SlcMultiCombo_Shipper.MyText = "Rice2 Shop"
        F.Txt_ShipperName.Text = "Rice2 Shop" : F.Txt_ShipperPhone.Text = "03001234567"
        F.SlcMultiCombo_ShipperCity.MyId = "5051" : F.SlcMultiCombo_ShipperCity.MyText = "Karachi"
        F.Txt_ConsigneeName.Text = "Bilal" : F.Txt_ConsigneePhone.Text = "03017654321"
        F.Txt_ConsigneeAddress.Text = "Street 9"
        F.SlcMultiCombo_ConsigneeCity.MyId = "5052" : F.SlcMultiCombo_ConsigneeCity.MyText = "Lahore"
        F.SlcMultiCombo_ConsigneeCountry.MyId = "5061" : F.SlcMultiCombo_ConsigneeCountry.MyText = "Pakistan"
        F.Txt_PacketId.Text = "2501" : F.Txt_BookedPacketCollectAmount.Text = "3000"
        F.Txt_BookedPacketWeight.Text = "1.2" : F.Txt_Pieces.Text = "1"
        F.Cmb_ShipmentType.SelectedValue = 5031
        Pick(F.Cmb_CourierCompanySentVia, "Rice2 Courier")
        Tap(F.Tb_Save)
        Tap(F.tb_Upload)
        ' Printed so the Fact can compare it with the CourierTracking_Id stored for the shop.
        Dim TrackNumber As String = F.Txt_CourierTrackingId.Text
        Console.WriteLine("BOOKED: " & TrackNumber)
        Tap(F.tb_Upload)
        Tap(F.Tb_UpdateDeliveryStatus)
        Console.WriteLine("STATUS: " & F.Txt_DeliveryStatus.Text)
        CourierDelivers(TrackNumber)
        Tap(F.Tb_UpdateDeliveryStatus)
        Console.WriteLine("STATUS: " & F.Txt_DeliveryStatus.Text)
        ' Only the shipper is set for the search, with both dates unchecked. The first result row
        ' is then ticked for the courier payment fetch, which the Fact sees as receipt_status Paid
        ' and an invoice number of "INV-" plus the tracking number.
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        F.SlcMultiCombo_ShipperFind.MyId = IdOf("Rice2 Shop")
        Press(F.Cmd_ShowResults)
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        Tap(F.Tb_SelectedUpdateCourierChq)
    End Sub

    <Fact>
    Public Sub ShipmentIsBookedTrackedAndItsCourierPaymentAndChargesFetched()
        ' This runs before Party because its subquery finds the shop by the earlier run's id, and
        ' Party is about to delete that row. Done the other way round, the old shipments would be
        ' left without a shipper row.
        Scalar("delete from couriershipments where shipper_id in (select customer_id from customers where vouchertype_id=562 and customer_name='Rice2 Shop')")
        Dim Shop As Long = Party(562, "Rice2 Shop")
        Dim Courier As Long = Party(557, "Rice2 Courier")
        Scalar("update customers set ref='77' where customer_id=@p0", Shop)
        Scalar("update users set Logged_In=0 where user_name='admin'")
        ' The courier party gets an API key, password and API_ManualConnected=1 before the run.
        ' CourierJobs picks this party as the courier before uploading.
        Scalar("update customers set API_Key='rice2-key', API_Password='rice2-pass', API_ManualConnected=1 where customer_id=@p0", Courier)
        Scalar("delete from customer_type where VoucherType_Id=558 and customertype_name='Consignment Booked' and customertype_code='CBK'")
        ' The status row is recreated on each run with the next customertype_id. Its Display_Id is
        ' one past the list's largest numeric one, or 1 for an empty list. The Fact expects its
        ' name as the first STATUS line.
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name, defa, fiscalyear_id, company_id, owner_Id, ispostable) values (@p0, 558, @p1, 'CBK', 'Consignment Booked', 0, 1, 1, 1, 1)",
               NextId("customer_type", "customertype_id"), Scalar("select ifnull(max(cast(Display_Id as unsigned)),0)+1 from customer_type where VoucherType_Id=558"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Shipments", "call", "CourierAndRiceReportTests.CourierJobs", "quit")
        Try
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Contains("MSG: Uploaded successfully", Output)
            Assert.Contains("MSG: Tracking-number already present", Output)
            Assert.Contains("STATUS: Consignment Booked", Output)
            Assert.Contains("STATUS: Delivered", Output)
            Dim TrackNumber As String = CStr(Scalar("select CourierTracking_Id from couriershipments where shipper_id=@p0", Shop))
            Assert.Matches("^LE\d+$", TrackNumber)
            Assert.Contains("BOOKED: " & TrackNumber, Output)
            Assert.Equal(5042, CInt(Scalar("select DeliveryStatus_Id from couriershipments where shipper_id=@p0", Shop)))
            Assert.EndsWith("Delivered", CStr(Scalar("select TrackingDetail from couriershipments where shipper_id=@p0", Shop)))
            Assert.Equal("Paid", CStr(Scalar("select receipt_status from couriershipments where shipper_id=@p0", Shop)))
            Assert.Equal("INV-" & TrackNumber, CStr(Scalar("select receipt_invoice_cheque_no from couriershipments where shipper_id=@p0", Shop)))
            ' 1.2 kg is charged as 1.5 kg: 150 + 2 x 90 = 330, cash handling 1% of 3000, fuel 12%.
            Assert.Equal(1.5D, CDec(Scalar("select weight_charged from couriershipments where shipper_id=@p0", Shop)))
            Assert.Equal(330D, CDec(Scalar("select shipment_charges from couriershipments where shipper_id=@p0", Shop)))
            Assert.Equal(30D, CDec(Scalar("select cash_handling_charges from couriershipments where shipper_id=@p0", Shop)))
            ' Net is 330 plus 12% of 330 (39.6) plus the 30 handling charge: 330 + 39.6 + 30 =
            ' 399.6.
            Assert.Equal(399.6D, CDec(Scalar("select net_charges from couriershipments where shipper_id=@p0", Shop)))
            ' Gross is net times 1.16: 399.6 x 1.16 = 463.536, stored as 463.54.
            Assert.Equal(463.54D, CDec(Scalar("select gross_charges from couriershipments where shipper_id=@p0", Shop)))
        Finally
            ' Its shipment goes with it: the shipments list of another test shows every shipper's.
            Scalar("delete from couriershipments where shipper_id=@p0", Shop)
        End Try
    End Sub

    ' ---- Rice purchase report: general, item-wise, party-wise ----
    Public Shared Sub PurchaseRiceReport()
        Dim F As rpt_PurchaseRiceReport = Screen(Of rpt_PurchaseRiceReport)()
        Console.WriteLine("BUTTONS: " & F.Cmd_General.Visible & " " & F.Cmd_ItemWise.Visible & " " & F.Cmd_PartyWise.Visible)
        ' With both dates unchecked, the general formula asserted by the Fact carries no date
        ' condition.
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_General)
        Console.WriteLine("GENERAL: " & Report())
        F.SlcMultiCombo_Customer.MyText = "Rice2 Supplier"
        PickFirst(F.SlcMultiCombo_Customer)
        ' Typed in lower case; the asserted formulas hold it upper-cased, as UCASE(...) like
        ' '*LHR-1*'.
        F.Txt_Vehicle.Text = "lhr-1"
        Press(F.Cmd_PartyWise)
        Console.WriteLine("PARTYWISE: " & Report())
        ' Id and text are both blanked so the item-wise formula has no supplier condition. The
        ' vehicle text set earlier stays and shows up in it.
        F.SlcMultiCombo_Customer.MyId = "" : F.SlcMultiCombo_Customer.MyText = ""
        F.SlcMultiCombo_Item.MyText = "Rice2 Paddy"
        PickFirst(F.SlcMultiCombo_Item)
        Press(F.Cmd_ItemWise)
        Console.WriteLine("ITEMWISE: " & Report())
    End Sub

    <Fact>
    Public Sub RicePurchaseReportPrintsGeneralPartyWiseAndItemWise()
        Scalar("update users set Logged_In=0 where user_name='admin'")
        Dim Supplier As Long = Party(551, "Rice2 Supplier")
        ' The item row is recreated by hand with only id, list and name, after removing an earlier
        ' run's row of that name.
        Scalar("delete from items where vouchertype_id=575 and item_name='Rice2 Paddy'")
        Dim Paddy As Long = NextId("items", "item_id")
        Scalar("insert into items (item_id, vouchertype_id, item_name) values (@p0, 575, 'Rice2 Paddy')", Paddy)
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Purchase Report", "call", "CourierAndRiceReportTests.PurchaseRiceReport", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("BUTTONS: True True True", Output)
        Assert.Contains("GENERAL: Dsr_PurchaseRiceReportGeneral | {purchaserice.fiscalyear_id} = 1 and  {purchaserice.company_id} = 1 and  {purchaserice.vouchertype_id} in [521] and  True", Output)
        ' These formulas are matched only up to their trailing " and", so any conditions the
        ' report appends after that point are not part of the check.
        Assert.Contains("PARTYWISE: Dsr_PurchaseRiceReportPartyWise | UCASE({purchaserice.vehicle_no}) like '*LHR-1*' and  {purchaserice.supplier_id} = " & Supplier & " and", Output)
        Assert.Contains("ITEMWISE: Dsr_PurchaseRiceReportItemWise | UCASE({purchaserice.vehicle_no}) like '*LHR-1*' and  {purchaserice.article_id} = " & Paddy & " and", Output)
    End Sub
End Class
