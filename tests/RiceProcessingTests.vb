' Drives the rice processing screen through scripted runs and checks both the printed output and
' the tables afterwards. Each Fact first calls Lookups, which seeds the contractor, the party,
' three articles, two paddy purchases and one sale order line. It then starts Run with a script
' that calls one shared scenario method by class and name, and asserts on the tagged lines that
' scenario prints. Dialog handlers are registered with OnDialog, OnInputDialog or WhenReady before
' the tap that opens the modal dialog, because that tap only returns once the dialog has closed.
' xUnit calls Dispose after each test, which removes what the scenarios wrote.
Imports System.Reflection
Imports DORNEMEX.Tests.RiceSaleTests

' Rice processing (Frm_ProcessingRice and its line dialogs).
Public Class RiceProcessingTests
    Implements IDisposable
    ''' <summary>
    ''' SQL subquery text spliced into "in" clauses, yielding the ids of the three test articles in
    ''' list 575. It selects by name, so it must run before items of those names are deleted;
    ''' afterwards it matches nothing, and the purchases and transfers of those articles could no
    ''' longer be found.
    ''' </summary>
    Private Const Articles As String = "(select item_id from items where VoucherType_Id=575 and item_name in ('Super Basmati', 'Rice Bran', 'Paddy'))"

    ' The processing contracts of its contractor, and the paddy purchases and transfers of these
    ' articles, go after the test: the Rice Processing and Rice Purchase screens that other tests
    ' open show every row of their types (a contract whose party another test deleted is an error).
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Matches every customer of that name in list 579, so contracts left by an earlier run's
        ' contractor of the same name are caught as well.
        Const Contractor As String = "processingcont_id in (select customer_id from customers where vouchertype_id=579 and customer_name='Mill Contractor')"
        ' The line tables go before processrice because they reach their rows through the
        ' contracts' processrice_Id. Deleting the headers first would leave these lines behind
        ' with nothing to find them by.
        For Each T In {"processrice_input", "processrice_output_core", "processrice_output_by", "processrice_loading", "processrice_output_dustpowder", "processrice_output_service"}
            Scalar("delete from " & T & " where processrice_id in (select processrice_Id from processrice where " & Contractor & ")")
        Next
        Scalar("delete from processrice where " & Contractor)
        ' Matched by article rather than by id, so the two seeded purchases go, along with any
        ' purchase or transfer the scenarios posted against these articles.
        Scalar("delete from purchaserice where article_id in " & Articles & "; delete from transferrice where article_id in " & Articles)
    End Sub

    ''' <summary>
    ''' Raises a grid's double-click handlers on one row, as a user's double-click would. Dialogs
    ''' use this to take a stock or output row.
    ''' </summary>
    Private Shared Sub DoubleClick(ByVal Grid As DataGridView, ByVal Row As Integer)
        ' Setting CurrentCell to a hidden cell throws in WinForms, so the row's first visible cell
        ' is chosen; the handlers then read the row from the current cell.
        Grid.CurrentCell = Grid.Rows(Row).Cells.Cast(Of DataGridViewCell).First(Function(C) C.Visible)
        ' OnDoubleClick is protected, so it is reached by reflection; invoking it raises the
        ' grid's DoubleClick event with empty arguments.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {EventArgs.Empty})
    End Sub

    ' Paddy in two godowns (two purchases), the parties, the articles, and a sale order of Party
    ' One for 100 bags of Super Basmati that the milled rice is loaded against (its line's id is
    ' returned). All numbered as the program numbers them; an earlier run's rows of these names go
    ' first, with the purchases and transfers of these articles. The processing and rice order tables
    ' hold only what the rice tests (here and RiceSaleTests) write, so they are emptied whole.
    Public Shared Function Lookups() As Long
        ' Purchases and transfers go before the items, because Articles finds the article ids by
        ' name and would find nothing once the items were deleted.
        Scalar("delete from purchaserice where article_id in " & Articles & "; delete from transferrice where article_id in " & Articles)
        ' The contractor's account goes first, because it is found through customer_coaid on the
        ' customer row that the next statement deletes.
        Scalar("delete from coa where coa_id in (select customer_coaid from customers where vouchertype_id=579 and customer_name='Mill Contractor')")
        ' AND binds tighter than OR, so this reads as two conditions: Party One in list 551, or
        ' Mill Contractor in list 579.
        Scalar("delete from customers where vouchertype_id=551 and customer_name='Party One' or vouchertype_id=579 and customer_name='Mill Contractor'")
        ' The same id serves as both coa_id and coaCompare_id below, and becomes the contractor's
        ' customer_coaid.
        Dim Coa As Long = NextId("coa", "coa_id")
        Scalar("insert into coa (coa_id, coa_name, ispostable, coatype_id, head_coaid, open_amount, open_date, Vouchertype_Id, active, companies_id, fiscalyear_id, coaCompare_id) values (@p0, 'Mill Contractor', 1, 3, 0, -7500, '2026-01-01', 579, 1, 1, 1, @p0)", Coa)
        ' Party One takes the id NextId returns and the contractor that id plus one. Party One's
        ' customer_coaid is 1, while the contractor's is the account inserted just above.
        Scalar("insert into customers (customer_id, vouchertype_id, fiscalyear_id, companies_id, customer_name, customer_cellno, active, customer_coaid, customertype_id, zone_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values (@p0, 551, 1, 1, 'Party One', '0300', 1, 1, 14002, 14001, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1), (@p0+1, 579, 1, 1, 'Mill Contractor', '0301', 1, @p1, 14002, 14001, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)", NextId("customers", "customer_id"), Coa)
        Scalar("delete from items where item_id in " & Articles)
        Dim Item As Long = NextId("items", "item_id")
        ' Super Basmati takes Item, Rice Bran Item+1 and Paddy Item+2; the purchases below are of
        ' Paddy (Item + 2) and the order line is of Super Basmati (Item).
        Scalar("insert into items (item_id, item_name, ispostable, active, VoucherType_Id, fiscalyear_id, companies_id) values (@p0, 'Super Basmati', 1, 1, 575, 1, 1), (@p0+1, 'Rice Bran', 1, 1, 575, 1, 1), (@p0+2, 'Paddy', 1, 1, 575, 1, 1)", Item)
        ' Whole tables are emptied, so the first contract a scenario saves is the one the Fact
        ' later reads as processrice_Id 1 and prints as Id=1.
        For Each T In {"processrice", "processrice_input", "processrice_output_core", "processrice_output_by", "processrice_loading", "processrice_output_dustpowder", "processrice_output_service", "salerice_m", "salerice_articles_d"}
            Scalar("delete from " & T)
        Next
        ' Two paddy lots, one in each godown: 100 bags, gross 5000, 0.5 kg a bag, net 4950; and 40
        ' bags, gross 2000, net 1980. The second display id is max numeric display_id of type 521
        ' plus one, starting at 1 when there is none.
        Scalar("insert into purchaserice (purchaserice_id, vouchertype_id, display_id, fiscalyear_id, company_id, dated, location_id, article_id, crop_id, brand_id, bags, bag_packing, gross_weight, bag_weight, net_weight) values (@p0, 521, @p1, 1, 1, now(), 5161, @p2, 5141, 5151, 100, 49.5, 5000, 0.5, 4950), (@p0+1, 521, @p1+1, 1, 1, now(), 5162, @p2, 5141, 5151, 40, 49.5, 2000, 0.5, 1980)",
               NextId("purchaserice", "purchaserice_id"), Scalar("select ifnull(max(cast(display_id as unsigned)),0)+1 from purchaserice where vouchertype_id=521"), Item + 2)
        ' Both ids are read before either insert, so the line can point at the order in the same
        ' run.
        Dim Order As Long = NextId("salerice_m", "salerice_id"), Line As Long = NextId("salerice_articles_d", "salerice_articles_id")
        Scalar("insert into salerice_m (salerice_id, Display_Id, vouchertype_id, fiscalyear_id, company_id, customer_id, dated) values (@p0, 1, 522, 1, 1, @p1, now())", Order, PartyId("Party One"))
        ' An order line of 100 bags of Super Basmati at 50 kg, gross 5000 less 50 kg of empty
        ' bags, net 4950. The processing scenario's loading line links to this line.
        Scalar("insert into salerice_articles_d (salerice_articles_id, salerice_id, locationfrom_id, item_id, crop_id, brand_id, bags, bagweight, gross_weight, emptybag_weight, net_weight) values (@p0, @p1, 5161, @p2, 5141, 5151, 100, 50, 5000, 50, 4950)", Line, Order, Item)
        ' The Fact uses this id to find the loading row through linked_salerice_articles_id.
        Return Line
    End Function

    ''' <summary>
    ''' Prints ten totals boxes in a fixed order: input, core weight and %, by-product, loss weight
    ''' and %, milling charges, extra charges, dust value and contractor bill. The Fact's TOTALS
    ''' strings follow the same order.
    ''' </summary>
    Private Shared Sub Totals(ByVal F As Frm_ProcessingRice)
        Console.WriteLine("TOTALS: " & String.Join(" | ", {F.Txt_InputWeight, F.Txt_OutputCoreProduct_Weight, F.Txt_OutputCoreProduct_Percent, F.Txt_OutputByProduct_Weight, F.Txt_Loss_Weight, F.Txt_Loss_Percent, F.Txt_RiceMillingCharges, F.Txt_RiceMillingExtraCharges, F.Txt_RiceMillingDustPowderValue, F.Txt_RiceMillingContBill}.Select(Function(L) L.Text)))
    End Sub

    ' A processing contract: header, then its input lots, core output, by-product, dust/powder,
    ' services and loading lines through their dialogs; edit, browse, find, print, party history.
    Public Shared Sub Processing()
        Dim F As Frm_ProcessingRice = Screen(Of Frm_ProcessingRice)()
        ' Saving a new contract with no contractor chosen produces the dropdown message the Fact
        ' expects.
        Tap(F.Tb_Add)
        Tap(F.Tb_Save)
        ' max picks the contractor that Lookups inserted most recently, if earlier runs left
        ' others of the same name.
        Dim Contractor As String = CStr(Scalar("select max(customer_id) from customers where vouchertype_id=579 and customer_name='Mill Contractor'"))
        ' Both the id and the shown text are set, as a pick from the list would set them.
        F.SlcMultiCombo_ProcessingCont.MyId = Contractor : F.SlcMultiCombo_ProcessingCont.MyText = "Mill Contractor"
        F.SlcMultiCombo_Customer.MyId = PartyId("Party One") : F.SlcMultiCombo_Customer.MyText = "Party One"
        Pick(F.Cmb_ProcessJobType, "Milling")
        Tap(F.Tb_Save)
        ' Two lots, each taken from row 0 of the stock grid; the loop value itself is not used.
        For Each Lot In {0, 0}
            OnDialog(Of Frm_ProcessingRiceInput)(Sub(D)
                                                     DoubleClick(D.Grd_Stock, 0)
                                                     ' 500 bags is more than either lot holds, so the
                                                     ' first OK brings up the balance message; the dialog
                                                     ' stays open for the second OK.
                                                     D.Txt_Bags.Text = "500"
                                                     D.Cmd_Ok.PerformClick()
                                                     ' Puts back the text the box keeps in its Tag, so
                                                     ' that the second OK passes the balance check.
                                                     D.Txt_Bags.Text = D.Txt_Bags.Tag
                                                     D.Txt_MillingRatePerBag.Text = "100"
                                                     D.Cmd_Ok.PerformClick()
                                                 End Sub)
            ' The handler above is already waiting, because this tap blocks until the input dialog
            ' closes.
            Tap(F.Tb_Add_Input)
        Next
        ' The second lot is edited straight away: 30 of its 40 bags.
        OnDialog(Of Frm_ProcessingRiceInput)(Sub(D)
                                                 ' 30 of 40 bags of the 1980 kg lot gives 1485 kg,
                                                 ' and 30 × 0.5 gives the 15 kg of empty bags the
                                                 ' Fact reads back.
                                                 D.Txt_Bags.Text = "30"
                                                 D.Cmd_Ok.PerformClick()
                                             End Sub)
        ' Row 1 is the second lot; the edit tap opens the current row, so it must be chosen first.
        F.Grd_Input.CurrentCell = F.Grd_Input.Rows(1).Cells("Item Name")
        Tap(F.Tb_Edit_Input)
        OnDialog(Of Frm_ProcessingRiceOutputCoreAddEdit)(Sub(D)
                                                              Pick(D.Cmb_Location, "Godown One") : Pick(D.Cmb_Article, "Super Basmati") : Pick(D.Cmb_Crop, "Crop 2026") : Pick(D.Cmb_Brand, "Golden")
                                                              ' Core output: 60 bags × 50 kg = 3000, less 30 kg
                                                              ' bardana = 2970, which is 46.15% of the 6435 kg
                                                              ' input.
                                                              D.Txt_Bags.Text = "60" : D.Txt_WeightPerBag.Text = "50" : D.Txt_BardanaWeight.Text = "30"
                                                              D.Cmd_Ok.PerformClick()
                                                          End Sub)
        Tap(F.Tb_Add_OutputCore)
        OnDialog(Of Frm_ProcessingRiceOutputByAddEdit)(Sub(D)
                                                            Pick(D.Cmb_Location, "Godown Two") : Pick(D.Cmb_Article, "Rice Bran") : Pick(D.Cmb_Crop, "Crop 2026")
                                                            ' By-product: 20 × 40 = 800, less 10 = 790. The loss
                                                            ' is 6435 − 2970 − 790 = 2675, which is 41.57% of
                                                            ' the input.
                                                            D.Txt_Bags.Text = "20" : D.Txt_WeightPerBag.Text = "40" : D.Txt_BardanaWeight.Text = "10" : D.Txt_Rate.Text = "1000"
                                                            D.Cmd_Ok.PerformClick()
                                                        End Sub)
        Tap(F.Tb_Add_OutputBy)
        OnDialog(Of Frm_ProcessingRiceDustPowderAddEdit)(Sub(D)
                                                              ' 100 kg of dust at 800 gives the 2000 that the bill
                                                              ' subtracts, which is 800 for each 40 kg.
                                                              Pick(D.Cmb_Article, "Rice Bran") : D.Txt_Weight.Text = "100" : D.Txt_Rate.Text = "800"
                                                              D.Cmd_Ok.PerformClick()
                                                          End Sub)
        Tap(F.Tb_Add_DustPowder)
        OnDialog(Of Frm_ProcessingRiceServicesAddEdit)(Sub(D)
                                                            ' 1500 is the extra charge: bill = 13000 milling
                                                            ' (100 a bag × 130 bags) + 1500 − 2000 = 12500.
                                                            D.Txt_Service.Text = "Sortex" : D.Txt_Amount.Text = "1500"
                                                            D.Cmd_Ok.PerformClick()
                                                        End Sub)
        Tap(F.Tb_Add_Services)
        ' The loading dialog fills its output, then its stock grid, as it loads.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ProcessingRiceLoadingAddEdit).Any(Function(L) L.Grd_Stock.RowCount > 0),
                  Sub()
                      ' Picks the first row of LinkedWith, which is Lookups' order line. It takes
                      ' 40 bags from core output row 0; 40 × 50 − 40 × 0.5 gives the 1980 net kg
                      ' the Fact reads back.
                      Dim D = Application.OpenForms.OfType(Of Frm_ProcessingRiceLoadingAddEdit).First
                      PickFirst(D.SlcMultiCombo_LinkedWith)
                      DoubleClick(D.Grd_Output, 0)
                      D.Txt_GP_No.Text = "GP-7" : D.Txt_Vehicle.Text = "TLA-1" : D.Txt_Bags.Text = "40"
                      D.Cmd_Ok.PerformClick()
                  End Sub)
        Tap(F.Tb_Add_Loading)
        ' Prints the totals before the edits, for the first TOTALS assertion.
        Totals(F)
        ' Edit: the service's amount through its dialog, the loading line's vehicle (its bags as
        ' they are), the job type on the header.
        OnDialog(Of Frm_ProcessingRiceServicesAddEdit)(Sub(D)
                                                            ' With services at 2500, the bill becomes 13000 +
                                                            ' 2500 − 2000 = 13500.
                                                            D.Txt_Amount.Text = "2500"
                                                            D.Cmd_Ok.PerformClick()
                                                        End Sub)
        F.Grd_Services.CurrentCell = F.Grd_Services.Rows(0).Cells("Services")
        Tap(F.Tb_Edit_Services)
        OnDialog(Of Frm_ProcessingRiceLoadingAddEdit)(Sub(D)
                                                           D.Txt_Vehicle.Text = "TLA-2"
                                                           D.Cmd_Ok.PerformClick()
                                                           ' If OK leaves the dialog open, Cancel closes it, so
                                                           ' the blocking edit tap returns and the scenario can
                                                           ' go on.
                                                           If Not D.IsDisposed Then D.Cmd_Cancel.PerformClick()
                                                       End Sub)
        F.Grd_Loading.CurrentCell = F.Grd_Loading.Rows(0).Cells("Vehicle")
        Tap(F.Tb_Edit_Loading)
        ' The header has to be put in edit mode before its job type can change and be saved.
        Tap(F.Tb_Edit)
        Pick(F.Cmb_ProcessJobType, "Sortex Cleaning")
        Tap(F.Tb_Save)
        ' A second job, then browse back to the first.
        Tap(F.Tb_Add)
        ' Only the ids are set this time; this second job has no lines and exists to give browse,
        ' find and delete a second record.
        F.SlcMultiCombo_ProcessingCont.MyId = Contractor : F.SlcMultiCombo_Customer.MyId = PartyId("Party One")
        Tap(F.Tb_Save)
        ' Moves back to the first job, whose six grids and loading detail make up the LINES
        ' output.
        Tap(F.Move_First)
        Totals(F)
        Console.WriteLine("LINES: " & String.Join(" ", {F.Grd_Input, F.Grd_OutputCore, F.Grd_OutputBy, F.Grd_DustPowder, F.Grd_Services, F.Grd_Loading}.Select(Function(G) G.Rows.Count)) & " | " & F.Cmb_ProcessJobType.Text & " | " & F.Grd_Loading.Rows(0).Cells("Trans. # / Detail").Value)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        ' Both date boxes are unchecked before the search by contractor, which should find both
        ' jobs.
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        F.SlcMultiCombo_FindProcessingCont.MyId = Contractor
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        Press(F.Cmd_ShowPartyHistory)
        Console.WriteLine("HISTORY: " & F.Lbl_PartyNameAddressStatus.Text & " | " & F.Lbl_PartyBalance.Text & " | " & F.Grd_PartyHistory.Rows.Count)
        ' The last job is the empty second one; deleting it leaves exactly one processrice row for
        ' the Fact to count.
        Tap(F.Move_Last)
        Tap(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub RiceProcessingContractWithItsLinesIsSavedEditedBrowsedPrintedAndDeleted()
        ' Keeps the seeded order line's id for the loading checks at the end.
        Dim Line As Long = Lookups()
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Processing", "call", "RiceProcessingTests.Processing", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' Produced by saving the first header before any contractor was chosen.
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        ' Produced by the first OK with 500 bags.
        Assert.Contains("MSG: Enter bags are more than present balance", Output)
        ' Input 4950 + 1485 kg; core 2970, by-product 790; milling 100 a bag; bill = milling +
        ' services - dust (100 kg at 800 a maund).
        Assert.Contains("TOTALS: 6,435.00 | 2,970.00 | 46.15 | 790.00 | 2,675.00 | 41.57 | 13,000.00 | 1,500.00 | 2,000.00 | 12,500.00", Output)
        ' Same as the first TOTALS except services 2500 and bill 13500, after the service edit.
        Assert.Contains("TOTALS: 6,435.00 | 2,970.00 | 46.15 | 790.00 | 2,675.00 | 41.57 | 13,000.00 | 2,500.00 | 2,000.00 | 13,500.00", Output)
        Assert.Contains("LINES: 2 1 1 1 1 1 | Sortex Cleaning | 1/Godown One/Super Basmati/Golden", Output)
        Assert.Contains("REPORT: Dsr_ProcessRice | Id=1", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Contains("HISTORY: Mill Contractor | ", Output)
        ' Two jobs were saved and the last one deleted.
        Assert.Equal(1, CInt(Scalar("select count(*) from processrice")))
        Assert.Equal(13500D, CDec(Scalar("select contractor_bill from processrice where processrice_Id=1")))
        ' 30 bags × 0.5 kg each.
        Assert.Equal(15D, CDec(Scalar("select emptybag_weight from processrice_input where bags=30")))
        Assert.Equal(1980D, CDec(Scalar("select net_weight from processrice_loading where linked_salerice_articles_id=@p0 and processrice_id=1", Line)))
        Assert.Equal("TLA-2", CStr(Scalar("select vehicle from processrice_loading where linked_salerice_articles_id=@p0 and processrice_id=1", Line)))
    End Sub

    ' A job whose core output is entered before any input lot loads again (its % of no input is 0).
    Public Shared Sub OutputBeforeInput()
        Dim F As Frm_ProcessingRice = Screen(Of Frm_ProcessingRice)()
        Tap(F.Tb_Add)
        F.SlcMultiCombo_ProcessingCont.MyId = CStr(Scalar("select max(customer_id) from customers where vouchertype_id=579 and customer_name='Mill Contractor'"))
        F.SlcMultiCombo_Customer.MyId = PartyId("Party One")
        Tap(F.Tb_Save)
        OnDialog(Of Frm_ProcessingRiceOutputCoreAddEdit)(Sub(D)
                                                              Pick(D.Cmb_Location, "Godown One") : Pick(D.Cmb_Article, "Super Basmati") : Pick(D.Cmb_Crop, "Crop 2026") : Pick(D.Cmb_Brand, "Golden")
                                                              D.Txt_Bags.Text = "60" : D.Txt_WeightPerBag.Text = "50" : D.Txt_BardanaWeight.Text = "30"
                                                              D.Cmd_Ok.PerformClick()
                                                          End Sub)
        Tap(F.Tb_Add_OutputCore)
        Tap(F.Move_First)
        ' The reload refills the core output grid; its % column shows 0.00 because there is no
        ' input weight to divide by.
        Console.WriteLine("RELOADED: " & F.Grd_OutputCore.Rows.Count & " | " & F.Grd_OutputCore.Rows(0).Cells("%").Value)
    End Sub

    <Fact>
    Public Sub RiceProcessingJobWithOutputBeforeInputLoads()
        Lookups()
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Processing", "call", "RiceProcessingTests.OutputBeforeInput", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("RELOADED: 1 | 0.00", Output)
    End Sub

    ' Fills the input dialog once its Load has run to the end (it locks the milling amount last).
    Private Shared Sub OnInputDialog(ByVal Action As Action(Of Frm_ProcessingRiceInput))
        ' Waits for Txt_MillingAmount to be disabled rather than only for the dialog to show, so
        ' values typed here are not overwritten by the rest of Load.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ProcessingRiceInput).Any(Function(D) D.Visible AndAlso Not D.Txt_MillingAmount.Enabled),
                  Sub() Action(Application.OpenForms.OfType(Of Frm_ProcessingRiceInput).First(Function(D) D.Visible)))
    End Sub

    ' An input lot whose milling rate is typed before its bags are lowered to 30.
    Public Shared Sub MillingRateThenBags()
        Dim F As Frm_ProcessingRice = Screen(Of Frm_ProcessingRice)()
        Tap(F.Tb_Add)
        F.SlcMultiCombo_ProcessingCont.MyId = CStr(Scalar("select max(customer_id) from customers where vouchertype_id=579 and customer_name='Mill Contractor'"))
        F.SlcMultiCombo_Customer.MyId = PartyId("Party One")
        Tap(F.Tb_Save)
        OnInputDialog(Sub(D)
                          DoubleClick(D.Grd_Stock, 0)
                          ' The rate goes in before the bags; the Fact expects the amount to
                          ' follow the later bags: 100 × 30 = 3000.
                          D.Txt_MillingRatePerBag.Text = "100"
                          D.Txt_Bags.Text = "30"
                          D.Cmd_Ok.PerformClick()
                      End Sub)
        Tap(F.Tb_Add_Input)
    End Sub

    <Fact>
    Public Sub RiceProcessingMillingAmountFollowsBagsTypedAfterTheRate()
        Lookups()
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Processing", "call", "RiceProcessingTests.MillingRateThenBags", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Equal(3000D, CDec(Scalar("select Milling_Amount from processrice_input where bags=30")))
    End Sub

    ' An input lot and a loading line, each first OK'd with its bags box cleared, then with bags.
    Public Shared Sub BagsCleared()
        Dim F As Frm_ProcessingRice = Screen(Of Frm_ProcessingRice)()
        Tap(F.Tb_Add)
        F.SlcMultiCombo_ProcessingCont.MyId = CStr(Scalar("select max(customer_id) from customers where vouchertype_id=579 and customer_name='Mill Contractor'"))
        F.SlcMultiCombo_Customer.MyId = PartyId("Party One")
        Tap(F.Tb_Save)
        OnInputDialog(Sub(D)
                          DoubleClick(D.Grd_Stock, 0)
                          D.Txt_Bags.Text = ""
                          ' If the OK with an empty bags box throws, Finally still types 30 and
                          ' presses OK, so the dialog closes and the blocking tap returns.
                          Try
                              D.Cmd_Ok.PerformClick()
                          Finally
                              D.Txt_Bags.Text = "30" : D.Cmd_Ok.PerformClick()
                          End Try
                      End Sub)
        Tap(F.Tb_Add_Input)
        OnDialog(Of Frm_ProcessingRiceOutputCoreAddEdit)(Sub(D)
                                                              Pick(D.Cmb_Location, "Godown One") : Pick(D.Cmb_Article, "Super Basmati") : Pick(D.Cmb_Crop, "Crop 2026") : Pick(D.Cmb_Brand, "Golden")
                                                              D.Txt_Bags.Text = "60" : D.Txt_WeightPerBag.Text = "50" : D.Txt_BardanaWeight.Text = "30"
                                                              D.Cmd_Ok.PerformClick()
                                                          End Sub)
        Tap(F.Tb_Add_OutputCore)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ProcessingRiceLoadingAddEdit).Any(Function(L) L.Grd_Stock.RowCount > 0),
                  Sub()
                      Dim D = Application.OpenForms.OfType(Of Frm_ProcessingRiceLoadingAddEdit).First
                      DoubleClick(D.Grd_Output, 0)
                      D.Txt_Bags.Text = ""
                      Try
                          D.Cmd_Ok.PerformClick()
                      Finally
                          ' Same pattern for the loading line: if the empty box throws, the second
                          ' OK with 40 bags still closes the dialog.
                          D.Txt_Bags.Text = "40" : D.Cmd_Ok.PerformClick()
                      End Try
                  End Sub)
        Tap(F.Tb_Add_Loading)
    End Sub

    <Fact>
    Public Sub RiceProcessingLineDialogsStayOpenWhenTheirBagsBoxIsCleared()
        Lookups()
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Processing", "call", "RiceProcessingTests.BagsCleared", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        ' An exception from either empty-box OK would show up as UNHANDLED in the output.
        Assert.DoesNotContain("UNHANDLED:", Output)
        ' Each table holds one row, written by the second OK; an empty-box OK that had saved would
        ' make a second row.
        Assert.Equal(40D, CDec(Scalar("select bags from processrice_loading")))
        Assert.Equal(30D, CDec(Scalar("select bags from processrice_input")))
    End Sub
End Class
