' Exercises the customer screen's list actions and the subscription screens through scripted runs
' of the program. Each Fact first clears rows left by an earlier run, using Forget or the deletes
' in MakeSubscription. It then starts the program on a menu screen with a script that calls one
' public Shared scenario here, and checks the printed output and the database. Scenarios add
' customers through the form itself (AddCustomer), list and tick them (ListAndSelect), then use a
' toolbar action. The subscription scenarios share EditSecondLine, whose printed line is compared
' with the text MakeSubscription returns.
Imports System.Reflection
Imports Xunit

' The list actions of the customer screen (Frm_Customers3.BulkActions.vb: SMS, bulk delete,
' activate/deactivate) and opening a customer's subscription in Frm_Subscription.
Public Class CustomerListTests
    ''' <summary>
    ''' Fills the fields a customer is saved with here, then saves it. The licence text is built
    ''' from the name, so each customer added this way gets a different one.
    ''' </summary>
    Private Shared Sub AddCustomer(ByVal F As Frm_Customers3, ByVal Name As String, ByVal Cell As String)
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = Name
        F.Txt_Address.Text = Name & " Road"
        F.Txt_Cellno.Text = Cell
        F.Cmb_BusinessCategory.Text = "Individual"
        F.Txt_LicienceNumber.Text = "CNIC-" & Name
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    ' The list tab, searched by the start of the name, every row ticked.
    Private Shared Sub ListAndSelect(ByVal F As Frm_Customers3, ByVal Name As String)
        F.Tab_Main.SelectedTab = F.Tab_mainList : Pump()
        ' OnDropDown is protected on ComboBox, so reflection raises the DropDown event as opening
        ' the list would, letting any handler fill the items first. SelectedIndex = 0 throws
        ' ArgumentOutOfRangeException if the list is still empty.
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Cmb_LetterHeadFind, {EventArgs.Empty})
        F.Cmb_LetterHeadFind.SelectedIndex = 0
        ' "Sms " with its trailing space lists the three Sms customers, and "Ship" lists both Ship
        ' Source and Ship One. These are the LISTED counts the Facts expect.
        F.Txt_Name.Text = Name
        F.Cmd_ShowResults.PerformClick() : Pump()
        F.Tb_ActionSelectAll.PerformClick() : Pump()
        Console.WriteLine("LISTED: " & F.Grd_Results.RowCount)
    End Sub

    ' Two customers with mobile numbers and one with a land line (not sent to); the text is queued.
    Public Shared Sub ListSms()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        AddCustomer(F, "Sms One", "03001112233")
        AddCustomer(F, "Sms Two", "03004445566")
        AddCustomer(F, "Sms Landline", "0421234567")
        ListAndSelect(F, "Sms ")
        F.Tb_ActionSMS.PerformClick() : Pump()
        ' The single quotes here are expected back in the sms table as backticks ('Bill due
        ' `today`'), and that stored text is how the Fact finds the queued rows.
        F.Txt_SMS.Text = "Bill due 'today'"
        F.Tb_SmsOk.PerformClick() : Pump()
    End Sub

    Public Shared Sub BulkDelete()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        AddCustomer(F, "Bulk Del One", "03001000001")
        AddCustomer(F, "Bulk Del Two", "03001000002")
        ListAndSelect(F, "Bulk Del ")
        ' Acts on every ticked row. The Fact then expects both the customers and their coa rows to
        ' be gone.
        F.Tb_ActionDeleteSelected.PerformClick() : Pump()
    End Sub

    ' Both deactivated, then only the first row activated again.
    Public Shared Sub ActivateDeactivate()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        AddCustomer(F, "Act One", "03002000001")
        AddCustomer(F, "Act Two", "03002000002")
        ListAndSelect(F, "Act ")
        F.TbActionDeActivate.PerformClick() : Pump()
        ' Printed between the two actions. After both are deactivated, sum(active) over the Act
        ' customers should be 0. After only the first row is activated, the Fact expects 1.
        Console.WriteLine("DEACTIVATED: " & Scalar("select sum(active) from customers where customer_name like 'Act %'").ToString)
        ' Everything is unticked before row 0 is ticked, so activation reaches one customer only.
        F.Tb_ActionSelectNone.PerformClick()
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        F.TbActionActivate.PerformClick() : Pump()
    End Sub

    ' The customer's subscription lines show on its tab; Edit opens the subscription with the line.
    Public Shared Sub OpenSubscription()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tb_Refresh.PerformClick() : Pump()
        ' Shows the last customer record. The Fact expects it to be the Zeta Subscriber made by
        ' MakeSubscription, with its two lines on the subscription tab.
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("CUSTOMER: " & F.Txt_CustomerName.Text & " LINES: " & F.Grd_Subscription.RowCount)
        EditSecondLine(F.Grd_Subscription, F.Tb_SubscriptionEdit)
    End Sub

    ' A customer of the given list with two subscription lines, and a later subscription of another
    ' customer (the one a blank subscription screen shows last), numbered as the program numbers
    ' them (an earlier run's go first, found by their names). What the screens then show:
    ' "SUBSCRIPTION: <Zeta's subscription> CUSTOMER: <Zeta's number> LINES: 2 AT: <its second line>".
    Private Shared Function MakeSubscription(ByVal VoucherTypeId As Integer) As String
        ' Details are deleted before their masters because this delete finds them through
        ' subscription_m. Then the masters go, then the customer, so no earlier run's rows of
        ' these names remain.
        Scalar("delete from subscription_d where subscriptionm_id in (select subscriptionm_id from subscription_m where remarks in ('Zeta services', 'Other services'))")
        Scalar("delete from subscription_m where remarks in ('Zeta services', 'Other services')")
        Scalar("delete from customers where customer_name='Zeta Subscriber'")
        ' All three ids are taken before any insert. The SQL below adds 1 or 2 to them in place
        ' (@p0+1, @p0+2) for the further rows, so each table gets consecutive ids.
        Dim Customer As Long = NextId("customers", "customer_id"), M As Long = NextId("subscription_m", "subscriptionm_id"), D As Long = NextId("subscription_d", "subscriptiond_id")
        ' Display numbers are one past the largest numeric one in the list, or 1 when the list is
        ' empty. Subscription numbers on the next line are derived the same way.
        Dim DisplayId As Long = CLng(Scalar("select ifnull(max(cast(Display_Id as unsigned)),0)+1 from customers where VoucherType_Id=@p0", VoucherTypeId))
        Dim MNo As Long = CLng(Scalar("select ifnull(max(cast(display_id as unsigned)),0)+1 from subscription_m where vouchertype_id=308"))
        Scalar("insert into customers (customer_id, VoucherType_Id, Display_Id, customer_name, fiscalyear_id, companies_id, zone_id, customer_coaid, customertype_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header, active) values (@p2, @p0, @p1, 'Zeta Subscriber', 1, 1, 14001, 1, 14002, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1, 1)", VoucherTypeId, DisplayId, Customer)
        ' The select from dual yields a row only when no service named Zeta Internet exists. The
        ' service is therefore made once and reused on later runs, and its id is looked up by name
        ' afterwards.
        Scalar("insert into subscribables (subscribable_id, VoucherType_Id, Display_Id, subscribable_name, itemscategory_id, BillingMethod_Id, subscription, active, fiscalyear_id, companies_id, subscribable_coaid) select @p0, 309, (select ifnull(max(cast(Display_Id as unsigned)),0)+1 from subscribables where VoucherType_Id=309), 'Zeta Internet', 397, 3, 1000, 1, 1, 1, 1 from dual where not exists (select 1 from subscribables where subscribable_name='Zeta Internet')", NextId("subscribables", "subscribable_id"))
        Dim Service As Long = CLng(Scalar("select max(subscribable_id) from subscribables where subscribable_name='Zeta Internet'"))
        ' Zeta's subscription gets id M and number MNo. The other subscription, for customer 1,
        ' gets M+1, MNo+1 and the later date.
        Scalar("insert into subscription_m (subscriptionm_id, vouchertype_id, letterhead_id, location_id, display_id, dated, ref_no, customer_id, remarks, companies_id, fiscalyear_id, currency_id, Owner_Id) values " &
               "(@p0, 308, 1, 1, @p1, '2026-01-01', '', @p2, 'Zeta services', 1, 1, 390, 1), (@p0+1, 308, 1, 1, @p1+1, '2026-02-01', '', 1, 'Other services', 1, 1, 390, 1)", M, MNo, Customer)
        ' Lines D and D+1 (seq 0 and 1) belong to Zeta's subscription, and D+2 to the other. With
        ' M = 40 and D = 100, say, Zeta's lines are 100 and 101, the other's is 102, and the
        ' returned text begins "SUBSCRIPTION: 40" and ends "LINES: 2 AT: 101".
        Scalar("insert into subscription_d (subscriptiond_id, subscriptionm_id, subscribable_id, Subscription_StartingDate, Subscription_EndingDate, qty, rate, seq_Id) values " &
               "(@p0, @p1, @p2, '2026-01-01', '2026-12-31', 1, 1000, 0), (@p0+1, @p1, @p2, '2027-01-01', '2027-12-31', 1, 1100, 1), (@p0+2, @p1+1, @p2, '2026-02-01', '2026-12-31', 1, 900, 0)", D, M, Service)
        Return "SUBSCRIPTION: " & M & " CUSTOMER: " & DisplayId & " LINES: 2 AT: " & (D + 1)
    End Function

    ' Edits the second subscription line of a grid (its line dialog is closed unchanged) and
    ' prints what the subscription screen then shows.
    Private Shared Sub EditSecondLine(ByVal Grid As DataGridView, ByVal Edit As ToolStripItem)
        ' Row index 1 is the second line; it becomes the current row before Edit is clicked.
        Grid.CurrentCell = Grid.Rows(1).Cells(0)
        ' The handler is registered before the click because the click is what opens the line
        ' dialog. Once a visible Frm_SubscriptionAddEdit appears, its Cancel is pressed so the
        ' line is left unchanged.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SubscriptionAddEdit).Any(Function(D) D.Visible),
                  Sub() Application.OpenForms.OfType(Of Frm_SubscriptionAddEdit).First.Cmd_Cancel.PerformClick())
        Edit.PerformClick() : Pump(1)
        Dim S As Frm_Subscription = Screen(Of Frm_Subscription)()
        ' CurrentCellAddress.Y is the current row index, or -1 when there is no current cell, in
        ' which case Rows(-1) throws. Cell 0 of that row is compared with the line id after "AT:"
        ' in MakeSubscription's text.
        Console.WriteLine("SUBSCRIPTION: " & S.Txt_Id.Text & " CUSTOMER: " & S.Txt_CustId.Text & " LINES: " & S.Grd_Subscription.RowCount &
                          " AT: " & S.Grd_Subscription.Rows(S.Grd_Subscription.CurrentCellAddress.Y).Cells(0).Value.ToString)
    End Sub

    ' The receipt screen: the party's subscriptions are listed, and one opens.
    Public Shared Sub ReceiptSubscription()
        Dim F As Frm_SaleReceipt = Screen(Of Frm_SaleReceipt)()
        ' The highest customer_id with that name is chosen; MakeSubscription leaves just one such
        ' row.
        F.SlcMultiCombo_Customer.MyId = CStr(Scalar("select max(customer_id) from customers where customer_name='Zeta Subscriber'"))
        F.SlcMultiCombo_Customer.MyText = "Zeta Subscriber"
        Press(F.Cmd_ShowSubscription)
        ' Two lines are expected: Zeta's, without the other customer's line.
        Console.WriteLine("LINES: " & F.Grd_Subscription.RowCount)
        EditSecondLine(F.Grd_Subscription, F.Tb_SubscriptionEdit)
    End Sub

    ' The cheque screen: the same.
    Public Shared Sub ChequeSubscription()
        Dim F As Frm_ChequeReceiptIssue = Screen(Of Frm_ChequeReceiptIssue)()
        F.SlcMultiCombo_Customer.MyId = CStr(Scalar("select max(customer_id) from customers where customer_name='Zeta Subscriber'"))
        F.SlcMultiCombo_Customer.MyText = "Zeta Subscriber"
        Press(F.Cmd_ShowSubscription)
        Console.WriteLine("LINES: " & F.Grd_Subscription.RowCount)
        EditSecondLine(F.Grd_Subscription, F.Tb_SubscriptionEdit)
    End Sub

    ' A 13-digit retail barcode scanned into the barcode box (no customer has that number).
    Public Shared Sub ScanBarcode()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.ToolStripTxt_Itembarcode.Text = "8964000123457"
        ' Chr(13) is the Enter key that ends the scan. The Fact expects the customer name and the
        ' barcode box both empty afterwards, with no unhandled error.
        Key(F.ToolStripTxt_Itembarcode.TextBox, Chr(13))
        Console.WriteLine("SCANNED: [" & F.Txt_CustomerName.Text & "] box=[" & F.ToolStripTxt_Itembarcode.Text & "]")
    End Sub

    ' Customers a scenario adds are removed first, with their accounts (a test run again on the same database).
    ' The shipment charges of the shipper "Ship Source" copied to a listed, ticked customer.
    Public Shared Sub BulkShipmentCharges()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        AddCustomer(F, "Ship One", "03003000001")
        ListAndSelect(F, "Ship One")
        F.Tb_ActionApplyShipmentCharges.PerformClick() : Pump()
        ' The source shipper is set straight into the picker's id and text, using the highest id
        ' named Ship Source.
        F.SlcMultiCombo_ShipmentSourceShipper.MyId = CStr(Scalar("select max(customer_id) from customers where customer_name='Ship Source'")) : F.SlcMultiCombo_ShipmentSourceShipper.MyText = "Ship Source"
        F.Tb_PanelShipmentOK.PerformClick() : Pump()
    End Sub

    ' The same with the shipper itself listed and ticked too.
    Public Shared Sub BulkShipmentChargesShipperTicked()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        ' No customer is added here. This runs after BulkShipmentCharges in the same Fact, so Ship
        ' One from that run and Ship Source are both listed.
        ListAndSelect(F, "Ship")
        F.Tb_ActionApplyShipmentCharges.PerformClick() : Pump()
        F.SlcMultiCombo_ShipmentSourceShipper.MyId = CStr(Scalar("select max(customer_id) from customers where customer_name='Ship Source'")) : F.SlcMultiCombo_ShipmentSourceShipper.MyText = "Ship Source"
        F.Tb_PanelShipmentOK.PerformClick() : Pump()
    End Sub

    Private Shared Sub Forget(ByVal Name As String)
        ' The account rows go first because they are found through the customers' customer_coaid,
        ' and that link is gone once the customers are deleted. Name is a LIKE pattern, so "Sms %"
        ' removes every customer whose name starts with "Sms ".
        Scalar("delete from coa where coa_id in (select customer_coaid from customers where customer_name like @p0)", Name)
        Scalar("delete from customers where customer_name like @p0", Name)
    End Sub

    <Fact>
    Public Sub TheListQueuesAnSmsToTheTickedMobileNumbers()
        Forget("Sms %")
        ' Clears messages queued by an earlier run, matched in the stored form with backticks.
        Scalar("delete from sms where message='Bill due `today`'")
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomerListTests.ListSms", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LISTED: 3", Output)
        Assert.Contains("MSG: SMS Sent to SMS-Engine successfully", Output)
        Assert.Equal(2L, CLng(Scalar("select count(*) from sms where message='Bill due `today`' and number in ('03001112233','03004445566')")))
        ' Three customers were listed but only the two mobile numbers got rows; the land line got
        ' none.
        Assert.Equal(0L, CLng(Scalar("select count(*) from sms where number='0421234567'")))
    End Sub

    <Fact>
    Public Sub BulkShipmentChargesAreCopiedFromTheChosenShipper()
        Forget("Ship One")
        Scalar("delete from customer_shipmentcharges where customer_id in (select customer_id from customers where customer_name='Ship Source') or customer_id=''")
        Scalar("delete from customers where customer_name='Ship Source'")
        Dim Shipper As Long = NextId("customers", "customer_id")
        ' Display_Id is computed inside the insert as one past the list's largest numeric value.
        Scalar("insert into customers (customer_id, VoucherType_Id, Display_Id, customer_name, fiscalyear_id, companies_id, zone_id, customer_coaid, customertype_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header, active) values (@p0, 140, (select ifnull(max(cast(c.Display_Id as unsigned)),0)+1 from customers c where c.VoucherType_Id=140), 'Ship Source', 1, 1, 14001, 1, 14002, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1, 1)", Shipper)
        ' Two weight bands, 0 to 5 and 5 to 10, with delivery charges 150 and 250. The copied
        ' charges are read back joined in WeightFrom order, which gives "150,250".
        Scalar("insert into customer_shipmentcharges (customer_id, ShipmentType_CustTypeId, GeoDist_CustTypeId, WeightSlap_CustTypeId, WeightFrom, WeightTo, DeliveryChg, ReturnChg) values (@p0, 1, 2, 3, 0, 5, '150', '75'), (@p0, 1, 2, 4, 5, 10, '250', '95')", Shipper)
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomerListTests.BulkShipmentCharges", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LISTED: 1", Output)
        Assert.Contains("MSG: Done successfully", Output)
        Assert.Equal("150,250", CStr(Scalar("select group_concat(DeliveryChg order by WeightFrom) from customer_shipmentcharges where customer_id=(select customer_id from customers where customer_name='Ship One')")))
        ' The shipper itself listed and ticked too keeps its own charges.
        Output = Run("login", "admin", "admin", "open", "Customers", "call", "CustomerListTests.BulkShipmentChargesShipperTicked", "quit")
        ' Ship One is not forgotten between the two runs, so this run lists it beside Ship Source.
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LISTED: 2", Output)
        ' The source must keep its own two rows and Ship One its copied ones, so both read
        ' "150,250".
        For Each Name As String In {"Ship Source", "Ship One"}
            Assert.Equal("150,250", CStr(Scalar("select group_concat(DeliveryChg order by WeightFrom) from customer_shipmentcharges where customer_id=(select customer_id from customers where customer_name=@p0)", Name)))
        Next
    End Sub

    <Fact>
    Public Sub AThirteenDigitBarcodeScanFindsNoCustomerWithoutFailing()
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomerListTests.ScanBarcode", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.DoesNotContain("UNHANDLED:", Output)
        Assert.Contains("SCANNED: [] box=[]", Output)
    End Sub

    <Fact>
    Public Sub BulkDeleteRemovesTheTickedCustomersWithTheirAccounts()
        ' Removes an earlier run's customers and accounts so the listing finds exactly the two the
        ' scenario adds.
        Forget("Bulk Del %")
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomerListTests.BulkDelete", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LISTED: 2", Output)
        Assert.Contains("MSG: Deleted successfully", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from customers where customer_name like 'Bulk Del %'")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from coa where coa_name like 'Bulk Del %'")))
    End Sub

    <Fact>
    Public Sub TickedCustomersAreDeactivatedAndActivated()
        Forget("Act %")
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomerListTests.ActivateDeactivate", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("DEACTIVATED: 0", Output)
        Assert.Contains("MSG: Activated successfully", Output)
        Assert.Equal(1L, CLng(Scalar("select sum(active) from customers where customer_name like 'Act %'")))
    End Sub

    <Fact>
    Public Sub ACustomersSubscriptionOpensFromItsTab()
        ' The expected line is built from the ids MakeSubscription used, since those change from
        ' run to run.
        Dim Shown As String = MakeSubscription(140)
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomerListTests.OpenSubscription", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("CUSTOMER: Zeta Subscriber LINES: 2", Output)
        Assert.DoesNotContain("MSG: Record ownership conflict", Output)
        Assert.Contains(Shown, Output)
    End Sub

    <Fact>
    Public Sub ASubscriptionOpensFromTheReceiptAndChequeScreens()
        Dim Shown As String = MakeSubscription(394)
        ' Each pair gives the menu screen to open and the scenario to call there.
        For Each Screen As String() In {New String() {"Sale Receipts", "ReceiptSubscription"}, New String() {"Cheque Receipts", "ChequeSubscription"}}
            Dim Output As String = Run("login", "admin", "admin", "open", Screen(0), "call", "CustomerListTests." & Screen(1), "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' No line starting with "MSG:" may appear in either run.
            Assert.DoesNotContain("MSG:", Output)
            ' The vbLf after "LINES: 2" matches only the line the scenario prints itself, not the
            ' "LINES: 2 AT:" part of the SUBSCRIPTION line.
            Assert.Contains("LINES: 2" & vbLf, Output)
            Assert.Contains(Shown, Output)
        Next
    End Sub
End Class
