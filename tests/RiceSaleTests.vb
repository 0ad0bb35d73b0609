' Holds the helpers that both rice test classes use, plus the rice sale order and loading
' scenarios. The helpers raise the same handlers a user's click, pick or double-click would,
' through protected or private members reached by reflection, and follow each action with
' Pump(0.1). The dialog helpers register a WhenReady check before the tap that shows a modal form,
' then act on the form once it is visible. Report reads the print preview, so a scenario calls it
' right after tapping Print. RiceProcessingTests imports this class to call these helpers
' unqualified.
Imports System.Reflection

' The rice mill screens beyond purchase and stock transfer (in TradesTests): rice sale
' orders, loadings against them and invoices (Frm_SaleRice and its line dialogs).
Public Class RiceSaleTests

    ' Clicks a tool strip button as the user does.
    Friend Shared Sub Tap(ByVal Item As ToolStripItem)
        ' OnClick is protected, so it is invoked by reflection; it raises the item's Click
        ' handlers directly.
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Item, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    ' Picks the item with this text in a combo, as the user does.
    Friend Shared Sub Pick(ByVal Box As ComboBox, ByVal Text As String)
        ' FindStringExact returns -1 for text that is not in the list, which clears the selection
        ' instead of throwing. A misspelt name therefore leaves the combo empty.
        Box.SelectedIndex = Box.FindStringExact(Text)
        Pump(0.1)
    End Sub

    ' Opens a picker's list (its Dropdown event fills it) and picks its first row, as the user does.
    Friend Shared Sub PickFirst(ByVal Picker As slcMultiCombo.slcMultiCombo)
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' Both private methods are looked up by name; if either is renamed, GetMethod returns
        ' Nothing and the Invoke fails.
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", Flags).Invoke(Picker, Nothing)
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("Pick", Flags).Invoke(Picker, {0})
        Pump(0.1)
    End Sub

    ' Fills the next dialog of this class that the program shows, from inside its modal loop.
    Friend Shared Sub OnDialog(Of T As Form)(ByVal Action As Action(Of T))
        ' Call this before the tap that shows the dialog, since that tap does not return until the
        ' dialog closes. The action should end with OK or Cancel so the dialog does close.
        WhenReady(Function() Application.OpenForms.OfType(Of T).Any(Function(D) D.Visible),
                  Sub() Action(Application.OpenForms.OfType(Of T).First(Function(D) D.Visible)))
    End Sub

    ''' <summary>
    ''' Answers the next modal input box by typing this text and accepting it; used before the find
    ''' tap.
    ''' </summary>
    Private Shared Sub AnswerInput(ByVal Text As String)
        WhenReady(Function() InputForm() IsNot Nothing,
                  Sub()
                      Dim F As Form = InputForm()
                      ' Takes the first text box in a depth-first walk of the form's controls.
                      Dim Box As TextBox = AllControls(F).OfType(Of TextBox).First
                      Box.Text = Text
                      ' Setting DialogResult on a modal form closes it, so the find tap returns
                      ' with the typed value.
                      F.DialogResult = DialogResult.OK
                  End Sub)
    End Sub

    Private Shared Function InputForm() As Form
        ' Message boxes are excluded by their type name, so only a modal form that holds a text
        ' box is taken as the input box.
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Visible AndAlso F.Modal AndAlso F.GetType.Name <> "MessageBoxForm" AndAlso AllControls(F).OfType(Of TextBox).Any)
    End Function

    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        ' Lists each control followed by all its descendants, so text boxes inside panels or group
        ' boxes are found too.
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(AllControls(C)))
    End Function

    Friend Shared Function Report() As String
        Dim V = App.Frm_PrintPreview.rpt_Viewer
        ' Gives the report source's type name, or nothing when there is none, and then each
        ' parameter as name=value, comma-separated. It uses only the first current value, and
        ' throws for a parameter that has none.
        Return If(V.ReportSource Is Nothing, "", V.ReportSource.GetType.Name) & " | " & String.Join(",", V.ParameterFieldInfo.Cast(Of CrystalDecisions.Shared.ParameterField).Select(Function(P) P.ParameterFieldName & "=" & P.CurrentValues.Cast(Of CrystalDecisions.Shared.ParameterDiscreteValue).First.Value.ToString))
    End Function

    ' The id of the rice party (list 551) or article (list 575) of this name: the rice tests number
    ' theirs as the program numbers them, and the scenarios find them again by their names.
    Friend Shared Function PartyId(ByVal Name As String) As String
        ' max returns the newest row when earlier runs left more than one of that name.
        Return CStr(Scalar("select max(customer_id) from customers where vouchertype_id=551 and customer_name=@p0", Name))
    End Function

    Friend Shared Function ArticleId(ByVal Name As String) As String
        Return CStr(Scalar("select max(item_id) from items where VoucherType_Id=575 and item_name=@p0", Name))
    End Function

    ' The parties and articles (an earlier run's of these names go first). The rice orders' tables,
    ' and the processing's loadings against their lines, hold only what the rice tests (here and
    ' RiceProcessingTests) write, so they are emptied whole.
    Private Shared Sub Lookups()
        ' Old rows of these names go first, so PartyId and ArticleId find the fresh ones.
        Scalar("delete from customers where vouchertype_id=551 and customer_name in ('Party One', 'Party Two')")
        Scalar("insert into customers (customer_id, vouchertype_id, fiscalyear_id, companies_id, customer_name, customer_cellno, active, customertype_id, customer_coaid, zone_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values (@p0, 551, 1, 1, 'Party One', '0300', 1, 14002, 1, 14001, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1), (@p0+1, 551, 1, 1, 'Party Two', '0301', 1, 14002, 1, 14001, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)", NextId("customers", "customer_id"))
        Scalar("delete from items where VoucherType_Id=575 and item_name in ('Super Basmati', 'Sella')")
        Scalar("insert into items (item_id, item_name, ispostable, active, VoucherType_Id, fiscalyear_id, companies_id) values (@p0, 'Super Basmati', 1, 1, 575, 1, 1), (@p0+1, 'Sella', 1, 1, 575, 1, 1)", NextId("items", "item_id"))
        ' Loadings go too, since in processrice_loading they point at order lines that are deleted
        ' here.
        Scalar("delete from salerice_m") : Scalar("delete from salerice_articles_d") : Scalar("delete from salerice_services_d") : Scalar("delete from processrice_loading")
    End Sub

    ' ---- Rice sale orders (role 1): header, article and service lines through their dialogs ----
    Public Shared Sub SaleOrder()
        Dim F As Frm_SaleRice = Screen(Of Frm_SaleRice)()
        ' Without a customer the order is refused.
        Tap(F.Tb_Add)
        ' With no customer the save gives the dropdown message that the Fact expects.
        Tap(F.Tb_Save)
        For Each O In {New With {.Customer = PartyId("Party One"), .Name = "Party One", .Article = "Super Basmati", .Gross = "4000", .Rate = "5000"},
                       New With {.Customer = PartyId("Party Two"), .Name = "Party Two", .Article = "Sella", .Gross = "2000", .Rate = "4000"}}
            ' The first header's refused save leaves the form in add mode, so Add is tapped only
            ' once a save has succeeded.
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.SlcMultiCombo_Customer.MyId = O.Customer : F.SlcMultiCombo_Customer.MyText = O.Name
            F.Txt_Brokery.Text = "1000"
            Tap(F.Tb_Save)
            ' The dialog lambda captures this local, which holds the current order's values.
            Dim Line = O
            OnDialog(Of Frm_SaleRiceArticlesAddEdit)(Sub(D)
                                                          Pick(D.Cmb_Article, Line.Article) : Pick(D.Cmb_Crop, "Crop 2026") : Pick(D.Cmb_Brand, "Golden") : Pick(D.Cmb_Location, "Godown One")
                                                          D.Txt_Bags.Text = "80" : D.Txt_WeightPerBag.Text = "50"
                                                          ' Item amount 4000 kg at 5000 = 500,000, that is
                                                          ' 5000 for each 40 kg. Net = 500,000 + 2,500 packing
                                                          ' − 1,000 brokery = 501,500. The second order gives
                                                          ' 200,000 + 2,500 − 1,000 = 201,500.
                                                          D.Txt_GrossWeight.Text = Line.Gross : D.Txt_Rate.Text = Line.Rate
                                                          D.Cmd_Ok.PerformClick()
                                                      End Sub)
            Tap(F.Tb_Add_Items)
            OnDialog(Of Frm_SaleRiceServicesAddEdit)(Sub(D)
                                                          D.Txt_ExtraService.Text = "Packing" : D.Txt_Amount.Text = "2500"
                                                          D.Cmd_Ok.PerformClick()
                                                      End Sub)
            Tap(F.Tb_Add_Extra)
            Console.WriteLine("TOTALS: " & F.Txt_GrossWt.Text & " | " & F.Txt_NetAmountItem.Text & " | " & F.Txt_NetAmountExtra.Text & " | " & F.Txt_NetAmount.Text)
        Next
        ' A service line with no text is refused; the dialog stays until cancelled.
        OnDialog(Of Frm_SaleRiceServicesAddEdit)(Sub(D)
                                                      D.Txt_ExtraService.Text = "" : D.Txt_Amount.Text = "10"
                                                      D.Cmd_Ok.PerformClick()
                                                      ' Prints True when the OK with empty text has left
                                                      ' the dialog open; Cancel then closes it so the tap
                                                      ' returns.
                                                      Console.WriteLine("EMPTY SERVICE OPEN: " & D.Visible)
                                                      D.Cmd_Cancel.PerformClick()
                                                  End Sub)
        Tap(F.Tb_Add_Extra)
        Tap(F.Tb_Edit)
        ' The form is still on the second order, Party Two, so its brokery is saved as 1500.
        F.Txt_Brokery.Text = "1500"
        Tap(F.Tb_Save)
        Tap(F.Tb_Edit)
        F.Txt_Brokery.Text = "9999"
        ' Revert drops the unsaved 9999 and shows the saved 1,500 again.
        Tap(F.Tb_Revert)
        Console.WriteLine("REVERTED: " & F.Txt_Brokery.Text)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.SlcMultiCombo_Customer.MyText & " " & F.Grd_Items.Rows.Count & " " & F.Grd_Extra.Rows.Count & " " & F.Grd_Items.Rows(0).Cells("Crop").Value & " " & F.Grd_Items.Rows(0).Cells("Brand").Value)
        ' Registered before the find tap, which asks for a number; 2 brings back Party Two's
        ' order.
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.SlcMultiCombo_Customer.MyText & " " & F.Txt_Brokery.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        F.SlcMultiCombo_PartyFind.MyId = PartyId("Party Two")
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' The current record is the found order 2, so deleting it leaves Party One's order with
        ' its one article and one service line.
        Tap(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub RiceSaleOrderWithLinesIsAddedEditedRevertedFoundSearchedPrintedAndDeleted()
        Lookups()
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Sale Orders", "call", "RiceSaleTests.SaleOrder", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("TOTALS: 4,000.00 | 500,000.00 | 2,500.00 | 501,500.00", Output)
        Assert.Contains("TOTALS: 2,000.00 | 200,000.00 | 2,500.00 | 201,500.00", Output)
        Assert.Contains("EMPTY SERVICE OPEN: True", Output)
        Assert.Contains("REVERTED: 1,500", Output)
        Assert.Contains("FIRST: Party One 1 1 Crop 2026 Golden", Output)
        Assert.Contains("FOUND: Party Two 1,500", Output)
        Assert.Contains("REPORT: DSR_SaleOrderRice | Id=2", Output)
        Assert.Contains("RESULTS: 1", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from salerice_m")))
        ' The stored values give the same 501,500 net that the form showed for Party One.
        Assert.Equal(501500D, CDec(Scalar("select sale_value+services_value-brokery from salerice_m where customer_id=@p0", PartyId("Party One"))))
        Assert.Equal(1, CInt(Scalar("select count(*) from salerice_articles_d")))
        Assert.Equal(1, CInt(Scalar("select count(*) from salerice_services_d")))
    End Sub

    ' ---- Rice loading (role 2): a loading line against an order line of the customer ----
    Public Shared Sub Loading()
        Dim F As Frm_SaleRice = Screen(Of Frm_SaleRice)()
        Tap(F.Tb_Add)
        F.SlcMultiCombo_Customer.MyId = PartyId("Party One") : F.SlcMultiCombo_Customer.MyText = "Party One"
        Tap(F.Tb_Save)
        ' 100 bags is over the 80-bag order and 60 is within it; only the second should be saved.
        For Each Bags In {"100", "60"}
            ' The dialog lambda captures this local, which holds this pass's bags.
            Dim B = Bags
            OnDialog(Of Frm_SaleRiceArticlesLoadingAddEdit)(Sub(D)
                                                                 PickFirst(D.SlcMultiCombo_LinkedWith)
                                                                 D.Txt_GP_No.Text = "GP-" & B : D.Txt_Vehicle.Text = "TLA-1"
                                                                 D.Txt_Bags.Text = B
                                                                 ' Prints the weights the dialog derived from the
                                                                 ' bags: 100 × 50 = 5000 gross less 100 × 0.5 = 4950
                                                                 ' net, then 3000 and 2970 for 60 bags.
                                                                 Console.WriteLine("LINE: " & D.Txt_Item.Text & " | " & D.Txt_GrossWeight.Text & " | " & D.Txt_NetWeight.Text)
                                                                 D.Cmd_Ok.PerformClick()
                                                                 ' The refused 100-bag line leaves the dialog open;
                                                                 ' Cancel closes it so the tap returns without adding
                                                                 ' a row.
                                                                 If D.Visible Then D.Cmd_Cancel.PerformClick()
                                                             End Sub)
            Tap(F.Tb_Add_Items)
        Next
        Console.WriteLine("LOADED: " & F.Grd_Items.Rows.Count & " | " & F.Txt_Bags.Text & " | " & F.Txt_NetWt.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
    End Sub

    <Fact>
    Public Sub RiceLoadingTakesOnlyTheOrdersBalance()
        Lookups()
        ' An order (type 522) of Party One for 80 bags of 50 kg, 40 kg of empty bags.
        Dim Order As Long = NextId("salerice_m", "salerice_id"), Line As Long = NextId("salerice_articles_d", "salerice_articles_id")
        Scalar("insert into salerice_m (salerice_id, Display_Id, vouchertype_id, fiscalyear_id, company_id, customer_id, dated) values (@p0, 1, 522, 1, 1, @p1, now())", Order, PartyId("Party One"))
        ' 40 kg of empty bags over 80 bags is 0.5 kg a bag; that rate gives the net weights the
        ' loading dialog shows.
        Scalar("insert into salerice_articles_d (salerice_articles_id, salerice_id, locationfrom_id, item_id, crop_id, brand_id, bags, bagweight, gross_weight, emptybag_weight, net_weight, article_rate, net_Amount) values (@p0, @p1, 5161, @p2, 5141, 5151, 80, 50, 4000, 40, 3960, 5000, 495000)", Line, Order, ArticleId("Super Basmati"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Loading", "call", "RiceSaleTests.Loading", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LINE: Super Basmati | 5,000.00 | 4,950.00", Output)
        ' 5000 kg is more than the 4000 kg ordered, so the first OK is refused.
        Assert.Contains("MSG: Entered weight is more than the order's balance", Output)
        Assert.Contains("LINE: Super Basmati | 3,000.00 | 2,970.00", Output)
        Assert.Contains("LOADED: 1 | 60.00 | 2,970.00", Output)
        ' The loading is saved in salerice_m after the order, so the Fact expects the next id.
        Assert.Contains("REPORT: Dsr_LoadingRice | Id=" & Order + 1, Output)
        ' The loading line keeps 3000 kg gross and points at the order line by id and type.
        Assert.Equal(3000D, CDec(Scalar("select gross_weight from salerice_articles_d where linked_salerice_articles_id=@p0 and linked_vouchertype_id=522", Line)))
    End Sub
End Class
