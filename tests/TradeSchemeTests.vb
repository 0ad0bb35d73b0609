' Tests that drive the trade-scheme screen, a sale invoice and the customer screen, then check
' both what the program prints and what it stores. Each public shared scenario works a screen
' through its buttons and prints tagged lines such as "FOUND:" or "KAPPA:". The matching fact
' seeds rows with SQL, runs the program with a list of steps that ends in "call" of that scenario,
' and matches the tagged lines in the output. It then reads the database or the FTP server back.
' Cleanup sits in Finally blocks or runs before seeding, because one test's schemes can change
' what another test sees.
Imports System.Reflection
Imports Xunit

' Trade schemes of the types CustomersTests left
' (tiers of less amount and fixed rate, buy X get Y free, distributor and sole discount), schemes
' applied on a sale invoice's line, and a customer's attachments on the FTP server.
Public Class TradeSchemeTests
    ''' <summary>
    ''' Adds one customer to the scheme through the ask-customer dialog. The handler is registered
    ''' before the click at the end because the dialog appears during that click.
    ''' </summary>
    Private Shared Sub AskCustomer(ByVal F As Frm_TransactionAllowance, ByVal Typed As String)
        ' Waits until a visible ask-customer dialog exists, picks the typed customer in it and
        ' confirms. Two calls in a row give the scheme two customers, as 466 and 469 check.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_TransactionAllowance_AskCustomer).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_TransactionAllowance_AskCustomer = Application.OpenForms.OfType(Of Frm_TransactionAllowance_AskCustomer).First
                      Invoice4Tests.PickFrom(D.SlcMultiCombo_Cust, Typed)
                      D.OK_Button.PerformClick()
                  End Sub)
        ' Cmd_AddCustSelected is the click that brings up the dialog the handler above answers.
        F.Cmd_AddCustSelected.PerformClick() : Pump()
    End Sub

    ''' <summary>
    ''' Starts a new scheme and sets its type by value. The caller passes values such as 14606,
    ''' which the "Dist Disc" scheme uses. The pump after the type change comes before the caller
    ''' fills that type's fields.
    ''' </summary>
    Private Shared Sub NewScheme(ByVal F As Frm_TransactionAllowance, ByVal Name As String, ByVal TypeId As Integer)
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_TransName.Text = Name
        F.Cmb_TransType.SelectedValue = TypeId : Pump()
    End Sub

    ''' <summary>
    ''' Picks one item and adds it to the selected-items list. Two calls give the "items=2" that the
    ''' found Buy Ten scheme reports.
    ''' </summary>
    Private Shared Sub AddItem(ByVal F As Frm_TransactionAllowance, ByVal Typed As String)
        Invoice4Tests.PickFrom(F.SlcMultiCombo_ItemSingle, Typed)
        F.Cmd_AddItemSelected.PerformClick() : Pump()
    End Sub

    ' The menu hidden and shown again; five schemes, one a type; a single item left unpicked once (refused). Then one found by its
    ' id and edited, the list searched by customer and by type, and the sole discount deleted.
    Public Shared Sub SchemeTypes()
        Dim F As Frm_TransactionAllowance = Screen(Of Frm_TransactionAllowance)()
        ' The first press hides the side menu: the printed line must read "Show &Menu False". The
        ' second press brings the menu back before the schemes are entered.
        Press(F.Cmd_ShowMenu)
        Console.WriteLine("MENU: " & F.Cmd_ShowMenu.Text & " " & App.mdiMain.Panel1.Visible)
        Press(F.Cmd_ShowMenu)
        NewScheme(F, "Gel Tiers", 14601)
        F.Txt_Tier1MinQtyLessAmount.Text = "10" : F.Txt_Tier1LessAmount.Text = "1"
        F.Txt_Tier2MinQtyLessAmount.Text = "20" : F.Txt_Tier2LessAmount.Text = "3"
        AskCustomer(F, "Lambda") : AskCustomer(F, "Kappa")
        ' Single-item mode with no item picked, so the first save is refused with "Please select
        ' the item". The item is picked only afterwards and the second save succeeds.
        F.Rb_ItemSingle.Checked = True
        F.Tb_Save.PerformClick() : Pump()
        Invoice4Tests.PickFrom(F.SlcMultiCombo_ItemSingle, "Soap Gel")
        F.Tb_Save.PerformClick() : Pump()
        NewScheme(F, "Rate Tiers", 14603)
        ' Only tiers 1 and 3 are filled and tier 2 stays blank; 467 checks that Tier3_FixedAmount
        ' is stored as 80.
        F.Txt_Tier1MinQtyFixedRate.Text = "5" : F.Txt_Tier1FixedRate.Text = "90"
        F.Txt_Tier3MinQtyFixedRate.Text = "50" : F.Txt_Tier3FixedRate.Text = "80"
        F.Rb_CustomerSingle.Checked = True
        Invoice4Tests.PickFrom(F.SlcMultiCombo_CustomerSingle, "Kappa")
        AddItem(F, "Soap Cake") : AddItem(F, "Soap Gel")
        F.Tb_Save.PerformClick() : Pump()
        NewScheme(F, "Buy Ten", 14604)
        F.Txt_TransQty.Text = "10" : F.Txt_QtyFree.Text = "1"
        ' Printed after the quantities are typed and before the free item is picked; the test
        ' expects the picker to be enabled by then.
        Console.WriteLine("FREE ITEM PICKER: " & F.SlcMultiCombo_ItemFree.Enabled)
        Invoice4Tests.PickFrom(F.SlcMultiCombo_ItemFree, "Soap Gel")
        ' Index 1 of the free-unit list is picked. The test expects this to show as "Carton",
        ' which is stored as Unit+2, the third unit row the fact inserted.
        F.Cmb_UnitFree.SelectedIndex = 1
        F.Rb_CustomersAll.Checked = True
        AddItem(F, "Soap Cake") : AddItem(F, "Soap Gel")
        F.Tb_Save.PerformClick() : Pump()
        ' The Buy Ten display id is kept so that the find at 268 can answer the input prompt with
        ' it.
        Dim BuyTen As String = F.Txt_DisplayId.Text
        NewScheme(F, "Dist Disc", 14606)
        F.Txt_DistDiscPercent.Text = "4"
        AskCustomer(F, "Lambda") : AskCustomer(F, "Kappa")
        F.Rb_ItemsAll.Checked = True
        F.Tb_Save.PerformClick() : Pump()
        NewScheme(F, "Sole Disc", 14607)
        F.Txt_SoleDiscPercent.Text = "2"
        F.Rb_CustomerSingle.Checked = True
        Invoice4Tests.PickFrom(F.SlcMultiCombo_CustomerSingle, "Lambda")
        F.Rb_ItemSingle.Checked = True
        Invoice4Tests.PickFrom(F.SlcMultiCombo_ItemSingle, "Soap Cake")
        F.Tb_Save.PerformClick() : Pump()

        ' The answer is queued before the click, because the find asks for the id during Tb_find's
        ' click.
        Invoice4Tests.AnswerInput(BuyTen)
        F.Tb_find.PerformClick() : Pump()
        Console.WriteLine("FOUND: " & F.Txt_TransName.Text & " " & F.Txt_TransQty.Text & "+" & F.Txt_QtyFree.Text & " " & F.SlcMultiCombo_ItemFree.MyText & " " & F.Cmb_UnitFree.Text & " items=" & F.Grd_ItemSelected.RowCount &
                          " shown=" & F.Tlp_BuyXgetYfree.Visible)
        ' The edit changes the free quantity from 1 to 2, so 468 expects Free_Qty 2.0000 rather
        ' than the 1.0000 printed by "FOUND".
        F.Tb_Edit.PerformClick() : Pump()
        F.Txt_QtyFree.Text = "2"
        F.Tb_Save.PerformClick() : Pump()

        F.Tab_Main.SelectedTab = F.Tab_mainList : Pump()
        ' Filtering by Kappa should list Gel Tiers and Dist Disc (Kappa asked in), Rate Tiers
        ' (Kappa as the single customer) and Buy Ten (all customers), in that order.
        Invoice4Tests.PickFrom(F.SlcMultiCombo_CustFind, "Kappa")
        F.Cmd_ShowResults.PerformClick() : Pump()
        Console.WriteLine("KAPPA: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Name").Value))))
        ' Calls the protected ComboBox.OnDropDown through reflection, so any DropDown handler of
        ' the type filter runs before its value is set, as when the list is opened by hand.
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Cmb_TransTypeFind, {EventArgs.Empty})
        F.Cmb_TransTypeFind.SelectedValue = 14606
        F.Cmd_ShowResults.PerformClick() : Pump()
        Console.WriteLine("TYPE 6: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Name").Value))))
        F.Tab_Main.SelectedTab = F.Tab_mainEntry : Pump()
        ' The last record is expected to be "Sole Disc", the newest save. Deleting it is checked
        ' at 470 as no row left with that name.
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("LAST: " & F.Txt_TransName.Text)
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    ' A sale invoice for the party the schemes name, with two lines.
    Public Shared Sub SchemeInvoice()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Lines of 10 widgets and 2 gadgets for the party the seeded schemes name; the fact checks
        ' the discounts and amounts of both lines.
        Invoice4Tests.MakeInvoice(F, "Alpha", "SCHEMES", "Widget:10", "Gadget:2")
    End Sub

    ' A customer with two attachments: one downloaded, one deleted; the customer is found by its
    ' id, then deleted with the attachment it keeps.
    Public Shared Sub Attachments()
        ' The customer is saved first so that the attachments added below belong to a stored
        ' record with a display id.
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Attach Co" : F.Cmb_BusinessCategory.Text = "Individual" : F.Txt_LicienceNumber.Text = "LIC-ATTACH-7"
        F.Tb_Save.PerformClick() : Pump()
        Dim DisplayId As String = F.Txt_DisplayId.Text
        Dim Dir As String = Environment.GetEnvironmentVariable("T_DIR")
        ' For each file, the dialog's answer is queued before the click that opens the file
        ' dialog; scan1 is added before scan2.
        For Each N As String In {"scan1.txt", "scan2.txt"}
            OverseasEmploymentTests.AnswerFileDialog(IO.Path.Combine(Dir, N))
            F.Tb_PicsAdd.PerformClick() : Pump()
        Next
        ' Column 1 of each attachment row is printed as "STORED:"; the fact later uses these names
        ' to look the files up on the FTP server.
        For Each R As DataGridViewRow In F.Grd_Pics.Rows
            Console.WriteLine("STORED: " & CStr(R.Cells(1).Value))
        Next
        ' Refresh and a move to the first record take the screen off the new customer, so the find
        ' below has to load it and its two files again.
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_First.PerformClick() : Pump()
        Invoice4Tests.AnswerInput(DisplayId)
        F.Tb_find.PerformClick() : Pump()
        Console.WriteLine("FOUND: " & F.Txt_CustomerName.Text & " files=" & F.Grd_Pics.RowCount & " shown=" & F.Panel_Pics.Visible)
        ' Row 0 is the first file added, so the download writes "first scan" into back.txt, which
        ' 533 checks.
        F.Grd_Pics.CurrentCell = F.Grd_Pics.Rows(0).Cells(2)
        OverseasEmploymentTests.AnswerFileDialog(IO.Path.Combine(Dir, "back.txt"))
        F.Tb_PicsDownload.PerformClick() : Pump()
        ' Row 1 (scan2) is deleted from the list; the customer delete that follows must take scan1
        ' with it.
        F.Grd_Pics.CurrentCell = F.Grd_Pics.Rows(1).Cells(2)
        F.Tb_PicsDelete.PerformClick() : Pump()
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    ' The read-only copy of the shown customer: the value beside a caption, and whether it is in sight.
    Private Shared Function Shown(ByVal F As Frm_Customers3, ByVal Caption As String) As String
        ' Searches only the panels named "ROPanel". When a control's text equals the caption, the
        ' value is the control in column 1 of the same row. The result is its text followed by its
        ' in-sight flag, or "(none)" when no caption matches.
        For Each P As TableLayoutPanel In F.FlowLayoutPanel1.Controls.OfType(Of TableLayoutPanel).Where(Function(C) C.Name = "ROPanel")
            For Each L As Control In P.Controls
                If L.Text = Caption Then
                    Dim V As Control = P.GetControlFromPosition(1, P.GetRow(L))
                    Return V.Text & " " & TradesTests.InSight(V)
                End If
            Next
        Next
        Return "(none)"
    End Function

    ' A customer added and saved: its name, cell, zone and ledger
    ' account in the read-only copy, each in sight, after the save and when shown again.
    Public Shared Sub ReadOnlyCopy()
        ' Opened on a full-screen main window, so that whether each copied value is in sight is
        ' judged at that width.
        Dim F As Frm_Customers3 = TradesTests.OpenOnFullScreen(Of Frm_Customers3)("Customers")
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Shown Co" : F.Txt_CellNo.Text = "03005550101" : F.Cmb_BusinessCategory.Text = "Individual" : F.Txt_LicienceNumber.Text = "LIC-SHOWN-1"
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: " & Shown(F, "Name") & " | " & Shown(F, "Cell No.") & " | " & Shown(F, "Zone") & " | " & Shown(F, "Party Ledger A/c."))
        ' Refresh then the last record brings the saved customer back through browsing; "copies"
        ' must then still be 2 and not grow with each record shown.
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("BROWSED: " & Shown(F, "Name") & " | " & Shown(F, "Zone") & " | " & Shown(F, "Party Ledger A/c.") & " | copies " & F.FlowLayoutPanel1.Controls.Cast(Of Control).Count(Function(C) C.Name = "ROPanel"))
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub ShownCustomerIsReadableInItsReadOnlyCopy()
        ' Removes a leftover "Shown Co" from an earlier run before the scenario adds it again.
        Scalar("delete from customers where customer_name='Shown Co'")
        Dim Output As String = Run("login", "admin", "admin", "call", "TradeSchemeTests.ReadOnlyCopy", "quit")
        Assert.Matches("SAVED: Shown Co True \| 03005550101 True \| City True \| Shown Co \(\d+\) True", Output)
        ' One copy of each of the two panels, not one more at each record shown.
        Assert.Matches("BROWSED: Shown Co True \| City True \| Shown Co \(\d+\) True \| copies 2", Output)
    End Sub

    ' The Entry tab's Type box lists the sale party types; a customer saved with one
    ' shows it again when browsed to.
    Public Shared Sub PartyType()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Type Co" : F.Cmb_BusinessCategory.Text = "Individual" : F.Txt_LicienceNumber.Text = "LIC-TYPE-1"
        ' Raises the Type box's DropDown through reflection before its items are read, as opening
        ' it by hand would.
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Cmb_Type, {EventArgs.Empty})
        ' Each entry is read with GetItemText, so the printed names are the box's display text
        ' whatever objects fill it.
        Console.WriteLine("TYPES: " & String.Join(",", Enumerable.Range(0, F.Cmb_Type.Items.Count).Select(Function(I) F.Cmb_Type.GetItemText(F.Cmb_Type.Items(I)))))
        RiceSaleTests.Pick(F.Cmb_Type, "Wholesaler")
        F.Tb_Save.PerformClick() : Pump()
        ' Refresh and the last record reload the saved customer, so the Type shown comes from the
        ' database rather than from the box as it was left.
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("SHOWN: " & F.Txt_CustomerName.Text & " | " & F.Cmb_Type.Text)
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub TheTypeBoxListsThePartyTypesAndShowsTheSavedOne()
        Scalar("delete from customers where customer_name='Type Co'")
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "TradeSchemeTests.PartyType", "quit")
        ' The trailing vbLf makes the match exact: no fourth type may follow Wholesaler on that
        ' line.
        Assert.Contains("TYPES: Distributor,Retailer,Wholesaler" & vbLf, Output)
        Assert.Contains("SHOWN: Type Co | Wholesaler" & vbLf, Output)
    End Sub

    ' A click in the box of list row Row (the handler reads the current cell, or e); its tick as drawn.
    Public Shared Function ClickTick(ByVal G As DataGridView, ByVal Row As Integer) As String
        ' The cell is made current before the click, and the click is raised through the protected
        ' OnCellMouseClick as a single left click at (5,5) inside that cell. The tick is read back
        ' as its formatted value, the text of what is drawn.
        G.CurrentCell = G.Rows(Row).Cells("Selected")
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(G, {New DataGridViewCellMouseEventArgs(G.CurrentCell.ColumnIndex, Row, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
        Return G.Rows(Row).Cells("Selected").FormattedValue.ToString
    End Function

    ' The list's Select Inverse and a click tick rows that Mono draws ticked.
    Public Shared Sub ListTicks()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Tick Co" : F.Cmb_BusinessCategory.Text = "Individual" : F.Txt_LicienceNumber.Text = "LIC-TICK-1"
        F.Tb_Save.PerformClick() : Pump()
        F.Tab_Main.SelectedTab = F.Tab_mainList : Pump()
        F.Txt_Name.Text = "Tick Co"
        F.Cmd_ShowResults.PerformClick() : Pump()
        ' With one "Tick Co" row listed, Select Inverse ticks that row; it is read at once, with
        ' no pump.
        F.Tb_ActionSelectInverse.PerformClick()
        Console.WriteLine("INVERSE: " & F.Grd_Results.Rows(0).Cells("Selected").FormattedValue.ToString)
        ' The list is shown again before the click; a count of "1" beside "True" is expected
        ' afterwards.
        F.Cmd_ShowResults.PerformClick() : Pump()
        Console.WriteLine("TICKED: " & ClickTick(F.Grd_Results, 0) & " " & F.Tb_StatusSelectedCount.Text)
    End Sub

    <Fact>
    Public Sub ListRowsAreDrawnTicked()
        ' Try/Finally removes the customer and its ledger account even when an assertion fails.
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "TradeSchemeTests.ListTicks", "quit")
            Assert.Contains("INVERSE: True" & vbLf, Output)
            Assert.Contains("TICKED: True 1" & vbLf, Output)
        Finally
            ' The coa rows go first because their ids are found through the customers rows;
            ' deleting customers first would leave the subquery empty.
            Scalar("delete from coa where coa_id in (select customer_coaid from customers where customer_name='Tick Co'); delete from customers where customer_name='Tick Co'")
        End Try
    End Sub

    ' A party of the complaints' party list (Trade Parties, whose settings name the buildings list)
    ' is saved with the building picked, then found again by its number.
    Public Shared Sub PartyBuilding()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Tower Resident" : F.Cmb_BusinessCategory.Text = "Individual" : F.Txt_LicienceNumber.Text = "LIC-TOWER-1"
        ' The building is picked from the list that Trade Parties' settings name; "Tower" is typed
        ' and "Tower A" is expected back.
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Building, "Tower")
        F.Tb_Save.PerformClick() : Pump()
        Dim DisplayId As String = F.Txt_DisplayId.Text
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_First.PerformClick() : Pump()
        ' The display id is queued as the find's input before the click that asks for it.
        Invoice4Tests.AnswerInput(DisplayId)
        F.Tb_find.PerformClick() : Pump()
        Console.WriteLine("FOUND: " & F.Txt_CustomerName.Text & " / " & F.SlcMultiCombo_Building.MyText)
    End Sub

    <Fact>
    Public Sub APartyOfTheComplaintsListIsGivenItsBuilding()
        ' Same order as 413: the ledger accounts are deleted while their customer rows can still
        ' name them.
        Scalar("delete from coa where coa_id in (select customer_coaid from customers where customer_name='Tower Resident'); delete from customers where customer_name='Tower Resident'")
        Dim Output As String = Run("login", "admin", "admin", "open", "Trade Parties", "call", "TradeSchemeTests.PartyBuilding", "quit")
        Assert.Contains("FOUND: Tower Resident / Tower A" & vbLf, Output)
        ' Checks the stored Building_Id by its name, through a join to customer_type restricted to
        ' that party list's voucher type.
        Assert.Equal("Tower A", Scalar("select t.customertype_name from customers c join customer_type t on t.customertype_id=c.Building_Id where c.customer_name='Tower Resident' and c.vouchertype_id=551"))
    End Sub

    <Fact>
    Public Sub SchemesOfTheOtherTypesAreEnteredFoundEditedListedAndDeleted()
        ' The parties and items are this test's own (numbered as the program numbers them); an earlier
        ' run's go first, found by their names.
        Scalar("delete from customers where customer_name in ('Lambda Foods', 'Kappa Foods') and VoucherType_Id=140")
        ' Kappa's id is Lambda's plus one, so both inserts below use ids that follow the table's
        ' current ones.
        Dim Lambda As Long = NextId("customers", "customer_id"), Kappa As Long = Lambda + 1
        ' Display_Id is cast to a number so that max works numerically; as text, "9" would rank
        ' above "10". For example, a highest of 12 gives Lambda 13 and Kappa 14.
        Dim Display As Long = CLng(Scalar("select ifnull(max(cast(Display_Id as unsigned)),0)+1 from customers where VoucherType_Id=140"))
        ' Each Object() row binds @p0, @p1 and @p2 in order: id, display id and name.
        For Each C As Object() In {New Object() {Lambda, Display, "Lambda Foods"}, New Object() {Kappa, Display + 1, "Kappa Foods"}}
            Scalar("insert into customers (customer_id, VoucherType_Id, Display_Id, customer_name, fiscalyear_id, companies_id, zone_id, customer_coaid, customertype_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header, active) values (@p0, 140, @p1, @p2, 1, 1, 14001, 1, 14002, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1, 1)", C)
        Next
        Const Items As String = "(select item_id from items where item_name in ('Soap Cake', 'Soap Gel'))"
        ' Units are deleted before their items because the unit rows are found through the item
        ' ids.
        Scalar("delete from items_unit where item_id in " & Items & "; delete from items where item_id in " & Items)
        Dim Cake As Long = NextId("items", "item_id"), Gel As Long = Cake + 1, Unit As Long = NextId("items_unit", "itemunit_id")
        Scalar("insert into items (item_id, item_name, ispostable) values (@p0, 'Soap Cake', 1), (@p1, 'Soap Gel', 1)", Cake, Gel)
        ' Pcs for Soap Cake, and Tube then Carton for Soap Gel, at Unit, Unit+1 and Unit+2; 468
        ' expects Carton (Unit+2) as the free unit.
        Scalar("insert into items_unit (itemunit_id, item_id, uom_name) values (@p2, @p0, 'Pcs'), (@p2+1, @p1, 'Tube'), (@p2+2, @p1, 'Carton')", Cake, Gel, Unit)
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Trade Schemes", "call", "TradeSchemeTests.SchemeTypes", "quit")
            Assert.Contains("CALLED: TradeSchemeTests.SchemeTypes", Output)
            Assert.Contains("MSG: Please select the item", Output)
            Assert.Contains("MENU: Show &Menu False", Output)
            Assert.Contains("FREE ITEM PICKER: True", Output)
            Assert.Contains("FOUND: Buy Ten 10.0000+1.0000 Soap Gel Carton items=2 shown=True", Output)
            Assert.Matches("KAPPA: .*Gel Tiers,Rate Tiers,Buy Ten,Dist Disc", Output)
            Assert.Contains("TYPE 6: Dist Disc" & vbLf, Output)
            Assert.Contains("LAST: Sole Disc", Output)
            ' Gel Tiers was saved only on the second try: tiers 10:1 and 20:3, item Soap Gel, and
            ' customers Lambda and Kappa in id order, e.g.
            ' "10.0000:1.0000,20.0000:3.0000/<Gel>/<Lambda>,<Kappa>".
            Assert.Equal("10.0000:1.0000,20.0000:3.0000/" & Gel & "/" & Lambda & "," & Kappa, Scalar("select concat(Tier1_MinQty,':',Tier1_LessAmount,',',Tier2_MinQty,':',Tier2_LessAmount,'/',Item_Id,'/',(select group_concat(customer_id order by customer_id) from transallowance_cust c where c.TransAllowance_Id=t.TransAllowance_Id)) from transallowance t where Name='Gel Tiers'"))
            Assert.Equal(Kappa & "/80.0000/" & Cake & "," & Gel, Scalar("select concat(Customer_id,'/',Tier3_FixedAmount,'/',(select group_concat(item_id order by item_id) from transallowance_item i where i.TransAllowance_Id=t.TransAllowance_Id)) from transallowance t where Name='Rate Tiers'"))
            ' Customer_All is 1 from the all-customers choice, the free item is Soap Gel in
            ' Cartons, and the free quantity is the edited 2.
            Assert.Equal("1/" & Gel & "/" & (Unit + 2) & "/2.0000", Scalar("select concat(Customer_All,'/',Free_ItemId,'/',Free_ItemUnitId,'/',Free_Qty) from transallowance where Name='Buy Ten'"))
            Assert.Equal("1/4.0000/2", Scalar("select concat(Item_All,'/',DistDisc_Percent,'/',(select count(*) from transallowance_cust c where c.TransAllowance_Id=t.TransAllowance_Id)) from transallowance t where Name='Dist Disc'"))
            Assert.Equal(0L, CLng(Scalar("select count(*) from transallowance where Name='Sole Disc'")))
        Finally
            ' The schemes are taken out again: the first scheme test numbers and counts its own.
            Scalar("delete d from transallowance_cust d join transallowance t on t.TransAllowance_Id=d.TransAllowance_Id where t.Name in ('Gel Tiers', 'Rate Tiers', 'Buy Ten', 'Dist Disc', 'Sole Disc'); " &
                   "delete d from transallowance_item d join transallowance t on t.TransAllowance_Id=d.TransAllowance_Id where t.Name in ('Gel Tiers', 'Rate Tiers', 'Buy Ten', 'Dist Disc', 'Sole Disc'); " &
                   "delete from transallowance where Name in ('Gel Tiers', 'Rate Tiers', 'Buy Ten', 'Dist Disc', 'Sole Disc')")
            ' The seeded parties and items are removed by the ids kept above, whatever the
            ' scenario did to them.
            Scalar("delete from items_unit where item_id in (@p0, @p1); delete from items where item_id in (@p0, @p1); delete from customers where customer_id in (@p2, @p3)", Cake, Gel, Lambda, Kappa)
        End Try
    End Sub

    <Fact>
    Public Sub TradeOfferDistributorAndSoleDiscountSchemesAreTakenOffTheInvoiceLine()
        ' MakeData supplies the party, the widget and the gadget that SchemeInvoice names.
        Invoice4Tests.MakeData()
        ' The party, its widget, another customer and another item (a seeded one), found by their names.
        Dim Party As Object = Scalar("select max(customer_id) from customers where customer_name='Inv4 Alpha Stores'"), Other As Object = Scalar("select max(customer_id) from customers where customer_name='Inv4 Beta Mills'")
        ' max() picks the newest row when earlier runs left several with the same name.
        Dim Widget As Object = Scalar("select max(item_id) from items where item_name='Inv4 Widget'"), OtherItem As Object = Scalar("select item_id from items where item_name='Milling' and VoucherType_Id=580")
        ' Only these schemes of the three types the invoice reads (it takes the first that matches, in
        ' no order): schemes of these types that another test saved (CustomersTests' trade offer) go too.
        Scalar("delete d from transallowance_cust d join transallowance t on t.TransAllowance_Id=d.TransAllowance_Id where t.TransAllowanceType_Id in (14605, 14606, 14607); " &
               "delete d from transallowance_item d join transallowance t on t.TransAllowance_Id=d.TransAllowance_Id where t.TransAllowanceType_Id in (14605, 14606, 14607); " &
               "delete from transallowance where TransAllowanceType_Id in (14605, 14606, 14607)")
        ' Trade offer 5% for every customer and item; distributor discount 4% for the party (one of
        ' several customers) on the widget; sole discount 2% for the party on the widget (one of
        ' several items); one scheme past its date window.
        Dim Id As Long = NextId("transallowance", "TransAllowance_Id")
        ' Display numbers follow the highest numeric display_id of voucher type 148 in the same
        ' way as the customers at 447.
        Dim No As Long = CLng(Scalar("select ifnull(max(cast(display_id as unsigned)),0)+1 from transallowance where VoucherType_Id=148"))
        ' Ids Id to Id+3: a 5% offer for all customers and items; 4% for the customers listed at
        ' 500 on the widget; 2% for the party on the items listed at 501. "Old TO" offers 50%, but
        ' its 2020 window excludes today, so it must not apply. The other three span yesterday to
        ' tomorrow.
        Scalar("insert into transallowance (TransAllowance_Id, display_id, VoucherType_Id, fiscalyear_id, company_id, Name, From_Dated, To_Dated, TransAllowanceType_Id, Customer_id, Customer_All, Customer_Multiple, Item_Id, Item_All, Item_Multiple, TradeOffer_Percent, DistDisc_Percent, SoleDisc_Percent) values " &
               "(@p2, @p3, 148, 1, 1, 'All TO', @p0, @p1, 14605, 0, 1, 0, 0, 1, 0, 5, 0, 0), (@p2+1, @p3+1, 148, 1, 1, 'Party DD', @p0, @p1, 14606, 0, 0, 1, @p4, 0, 0, 0, 4, 0), " &
               "(@p2+2, @p3+2, 148, 1, 1, 'Party SD', @p0, @p1, 14607, @p5, 0, 0, 0, 0, 1, 0, 0, 2), (@p2+3, @p3+3, 148, 1, 1, 'Old TO', '2020-01-01', '2020-12-31', 14605, 0, 1, 0, 0, 1, 0, 50, 0, 0)",
               Today.AddDays(-1), Today.AddDays(1), Id, No, Widget, Party)
        ' Party DD's customer list (Id+1) holds another customer beside the party, so the party
        ' matches as one of several.
        Scalar("insert into transallowance_cust (TransAllowance_Id, customer_id) values (@p0, @p1), (@p0, @p2)", Id + 1, Other, Party)
        ' Party SD's item list (Id+2) holds a seeded item beside the widget.
        Scalar("insert into transallowance_item (TransAllowance_Id, item_id) values (@p0, @p1), (@p0, @p2)", Id + 2, OtherItem, Widget)
        ' The schemes turned on: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set TO_Active=1, distdisc_Active=1, soledisc_Active=1 where vouchertype_id=200")
        ' The invoice is expected to be saved under the next id, which the "SAVED: id=" line and
        ' the saletax_d query both use.
        Dim Invoice As Long = NextId("saletax_m", "saletaxm_id")
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "TradeSchemeTests.SchemeInvoice", "quit")
            ' The amounts are the line totals less all three discounts: widget 1200 - 60 - 46 - 22
            ' = 1072, gadget 120 - 6 = 114, both stored negative.
            Assert.Contains("SAVED: id=" & Invoice & " ", Output)
            ' Widget 10 x 120 = 1200: 5% = 60, 4% of 1140 = 46 (no decimals), 2% of 1094 = 22; gadget
            ' 2 x 60 = 120: 5% = 6 only.
            Assert.Equal("-60.0000/-46.0000/-22.0000/-1072.0000,-6.0000/0.0000/0.0000/-114.0000", Scalar("select group_concat(concat(tradeoffer,'/',DistDiscount,'/',SoleDiscount,'/',amount) order by seq_id) from saletax_d where saletaxm_id=@p0", Invoice))
        Finally
            ' The three scheme switches go back to off, and the four schemes are removed by their
            ' id range Id to Id+3.
            Scalar("update vouchertype_trans set TO_Active=0, distdisc_Active=0, soledisc_Active=0 where vouchertype_id=200")
            Scalar("delete from transallowance_cust where TransAllowance_Id between @p0 and @p0+3; delete from transallowance_item where TransAllowance_Id between @p0 and @p0+3; delete from transallowance where TransAllowance_Id between @p0 and @p0+3", Id)
            Invoice4Tests.DropData()
        End Try
    End Sub

    <Fact>
    Public Sub AttachmentsAreUploadedDownloadedAndDeletedWithTheirCustomer()
        Scalar("delete from customers where customer_name='Attach Co'")
        ' The folder name includes the Database value, so runs against different databases use
        ' separate folders.
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "attach " & Database)
        IO.Directory.CreateDirectory(Dir)
        IO.File.WriteAllText(IO.Path.Combine(Dir, "scan1.txt"), "first scan")
        IO.File.WriteAllText(IO.Path.Combine(Dir, "scan2.txt"), "second scan")
        ' back.txt from an earlier run is removed (File.Delete does not throw when the file is
        ' absent), so 533 reads this run's download.
        IO.File.Delete(IO.Path.Combine(Dir, "back.txt"))
        ' Hands the folder to the Attachments scenario, which reads T_DIR for its file dialogs.
        Environment.SetEnvironmentVariable("T_DIR", Dir)
        ' The highest attachment id before the run; no row above it afterwards shows that both
        ' attachments the run added are gone.
        Dim Before As Object = Scalar("select ifnull(max(custpic_id),0) from customer_pic")
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "TradeSchemeTests.Attachments", "quit")
        Assert.Contains("FOUND: Attach Co files=2 shown=True", Output)
        Assert.Contains("MSG: Downloaded Successfully", Output)
        ' Both "Deleted Successfully" and "Deleted successfully" are required; they differ only in
        ' the case of the last word.
        Assert.Contains("MSG: Deleted Successfully", Output)
        Assert.Contains("MSG: Deleted successfully", Output)
        Assert.Equal("first scan", IO.File.ReadAllText(IO.Path.Combine(Dir, "back.txt")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from customer_pic where custpic_id>@p0", Before)))
        Assert.Equal(0L, CLng(Scalar("select count(*) from customers where customer_name='Attach Co'")))
        ' Both files are gone from the server: the one deleted from the list and the one deleted
        ' with the customer.
        Dim Client As New Net.WebClient With {.Credentials = New Net.NetworkCredential("ftpuser@files.example", "FTP_PASSWORD_PLACEHOLDER")}
        ' The stored names come from the "STORED:" lines; there must be exactly two, one for each
        ' scan added.
        Dim Stored As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(Output, "STORED: (\S+)")
        Assert.Equal(2, Stored.Count)
        For Each File As Text.RegularExpressions.Match In Stored
            ' A WebException from the download is taken as the file no longer being on the server.
            Assert.Throws(Of Net.WebException)(Function() Client.DownloadString("ftp://127.0.0.1/attachments/" & File.Groups(1).Value))
        Next
    End Sub
End Class
