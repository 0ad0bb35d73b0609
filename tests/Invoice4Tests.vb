' Drives the invoice screen for sale, purchase and delivery-note voucher types through its own
' buttons, grids and dialogs, and checks both the text a run prints and the database rows it
' leaves. Each Fact calls MakeData, which clears an earlier run's rows by name, inserts a
' customer, a supplier, two items and their accounts, and keeps their ids and the next invoice id
' and number in shared fields that later assertions compare against. A Fact then switches on any
' voucher-type setting it needs and calls Run with a script that logs in, opens menu items and
' calls Public Shared scenario methods of this class by name. After the run it switches the
' setting back and asserts on lines such as SAVED:, ROWS: or MSG:. Scenario methods hand each
' dialog's handling to WhenReady before clicking the button that opens the dialog, and Dispose
' drops the made rows after every test.
Imports System.Reflection

' Sale and purchase invoices: Frm_SaleTaxInvoice4 opened from the menu for its voucher
' types (Sale Invoice 200, Purchase Invoice 201, Delivery Note 202), run as a user would, on a
' customer, a supplier and two items made here.
Public Class Invoice4Tests
    Implements IDisposable
    ' A customer, a supplier, two items (Pcs, and Box of 12) and their ledger accounts (the sales side
    ' goes to the seed's Sales account, 9602). Their ids, and the id and number the next invoice takes,
    ' are kept here; an earlier run's rows (found by these names) go first, with their invoices and postings.
    Public Shared Alpha, Beta, CashCoa, AlphaCoa, BetaCoa, Widget, Gadget, WidgetPcs, WidgetBox, GadgetPcs, FirstId, FirstNo As Long
    Public Shared Sub MakeData()
        ' Clears the admin's Logged_In flag so that the login at the start of each run finds the
        ' user logged out, whatever an earlier run left behind.
        Scalar("update users set Logged_In=0 where user_name='admin'")
        ' Leftovers go before any id is read, so the NextId values and display numbers below are
        ' computed without an earlier run's rows.
        DropData()
        ' Only one NextId is read, and the other two accounts take the next two numbers. This
        ' holds because all three rows go in one insert right after: a NextId of 500 gives 500,
        ' 501 and 502.
        CashCoa = NextId("coa", "coa_id") : AlphaCoa = CashCoa + 1 : BetaCoa = CashCoa + 2
        Scalar("insert into coa (coa_id, coa_name, companies_id, fiscalyear_id) values (@p0,'Inv4 Cash',1,1),(@p1,'Inv4 Alpha Stores',1,1),(@p2,'Inv4 Beta Mills',1,1)", CashCoa, AlphaCoa, BetaCoa)
        ' Beta is taken as Alpha + 1 for the same reason: both customers go in the single insert
        ' that follows, with no other insert in between.
        Alpha = NextId("customers", "customer_id") : Beta = Alpha + 1
        ' Alpha goes into list 210 and Beta into list 211, each with its own ledger account as
        ' customer_coaid. The display numbers are passed as @p4 and @p5, each read as that list's
        ' max + 1, which is 1 on an empty list.
        Scalar("insert into customers (customer_id, Display_id, customer_name, customer_cellno, customer_address, customertype_id, vouchertype_id, companies_id, fiscalyear_id, active, customer_coaid, LetterHead_id, zone_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values " &
               "(@p0,@p4,'Inv4 Alpha Stores','03001234567','Mall Road',14002,210,1,1,1,@p2,1, 14001, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1),(@p1,@p5,'Inv4 Beta Mills','03007654321','Canal Road',14002,211,1,1,1,@p3,1, 14001, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)",
               Alpha, Beta, AlphaCoa, BetaCoa, Scalar("select ifnull(max(Display_id),0)+1 from customers where vouchertype_id=210"), Scalar("select ifnull(max(Display_id),0)+1 from customers where vouchertype_id=211"))
        ' Widget and Gadget take consecutive item ids, again because both rows go in one insert
        ' below.
        Widget = NextId("items", "item_id") : Gadget = Widget + 1
        ' Both items join item list 19, numbered No and No + 1 after that list's current maximum.
        Dim No As Long = CLng(Scalar("select ifnull(max(display_id),0)+1 from items where VoucherType_Id=19"))
        Scalar("insert into items (item_id, display_id, item_name, VoucherType_Id, companies_id, fiscalyear_id, ispostable, active, TaxMethod_Id) values (@p0,@p2,'Inv4 Widget',19,1,1,1,1,'0'),(@p1,@p3,'Inv4 Gadget',19,1,1,1,1,'0')", Widget, Gadget, No, No + 1)
        ' Three unit ids in a row: Widget's Pcs, Widget's Box and Gadget's Pcs, matching the order
        ' of the rows inserted next.
        WidgetPcs = NextId("items_unit", "itemunit_id") : WidgetBox = WidgetPcs + 1 : GadgetPcs = WidgetPcs + 2
        ' Box is level 2, with a multiplier of 12 and WidgetPcs as its head unit, and its prices
        ' are twelve times the piece's (1200 = 12 × 100, 1440 = 12 × 120, 840 = 12 × 70). Gadget
        ' has only Pcs, at 50 discounted, 60 retail and 30 cost.
        Scalar("insert into items_unit (itemunit_id, item_id, level, uom_name, unit_id, multiplier, head_itemunitid, discounted_price, retail_price, cost_price, packing) values " &
               "(@p2,@p0,'1','Pcs',1,'1',0,100,120,70,'1'),(@p3,@p0,'2','Box',1,'12',@p2,1200,1440,840,'12'),(@p4,@p1,'1','Pcs',1,'1',0,50,60,30,'1')", Widget, Gadget, WidgetPcs, WidgetBox, GadgetPcs)
        ' Read after the parties and items exist but before any invoice, so the first invoice a
        ' scenario saves takes this id. Assertions select this test's invoices with saletaxm_id >=
        ' FirstId.
        FirstId = NextId("saletax_m", "saletaxm_id")
        ' The display number the next sale invoice (type 200) gets; later invoices of the same run
        ' are FirstNo + 1, FirstNo + 2 and so on.
        FirstNo = NextNo(200)
    End Sub

    ' This class's customers, items, accounts and their invoices, found by their names: an earlier
    ' run's go before each test, and each test's go after it, so that the lists other tests open
    ' hold only their own rows.
    Public Shared Sub DropData()
        ' Ids are copied into temporary tables c, a, i and m before any delete, because the
        ' deletes remove the very rows the later subqueries would read. For example, m is built
        ' from customers while they still exist. Child tables go before their parents: jobs,
        ' settlements, postings, stock, lines, invoices, vouchers, books, item units and extras,
        ' items, then customers and accounts. In the financials delete, AND binds tighter than OR,
        ' so a row goes when its account is one of ours or when it belongs to one of our invoices
        ' of types 200 to 202.
        Scalar("drop temporary table if exists c, a, i, m; create temporary table c select customer_id from customers where customer_name in ('Inv4 Alpha Stores','Inv4 Beta Mills'); " &
               "create temporary table a select coa_id from coa where coa_name in ('Inv4 Cash','Inv4 Alpha Stores','Inv4 Beta Mills'); " &
               "create temporary table i select item_id from items where item_name in ('Inv4 Widget','Inv4 Gadget'); " &
               "create temporary table m select saletaxm_id from saletax_m where Customer_id in (select customer_id from c); " &
               "delete from saletax_d_jobs where saletaxd_id in (select saletaxd_id from saletax_d where saletaxm_id in (select saletaxm_id from m)); " &
               "delete from saletax_m_settlement where saletaxm_id in (select saletaxm_id from m); " &
               "delete from financials where coa_id in (select coa_id from a) or vouchertype_id in (200,201,202) and m_id in (select saletaxm_id from m); " &
               "delete from stocks where item_id in (select item_id from i); " &
               "delete from saletax_d where saletaxm_id in (select saletaxm_id from m); delete from saletax_m where saletaxm_id in (select saletaxm_id from m); " &
               "delete from vouchers_m where voucher_id in (select voucher_id from vouchers_d where coa_id in (select coa_id from a)); delete from vouchers_d where coa_id in (select coa_id from a); " &
               "delete from books where coa_id in (select coa_id from a); " &
               "delete from items_unit_scancodes where itemunit_id in (select itemunit_id from items_unit where item_id in (select item_id from i)); " &
               "delete from items_sizes where item_id in (select item_id from i); delete from items_colors where item_id in (select item_id from i); " &
               "delete from items_unit where item_id in (select item_id from i); delete from items where item_id in (select item_id from i); " &
               "delete from customers where customer_id in (select customer_id from c); delete from coa where coa_id in (select coa_id from a)")
    End Sub

    ''' <summary>
    ''' xUnit creates a fresh instance for each Fact and disposes it afterwards, so this cleanup
    ''' runs after every test, passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DropData()
    End Sub

    ' The number the program gives the next invoice of voucher type Vt (max + 1 of its type).
    Public Shared Function NextNo(ByVal Vt As Integer) As Long
        ' With no invoice of type Vt yet, max is null and ifnull makes the answer 1. Because the
        ' number is the highest present + 1, deleting the last invoice makes its number the next
        ' one again.
        Return CLng(Scalar("select ifnull(max(display_id),0)+1 from saletax_m where vouchertype_id=@p0", Vt))
    End Function

    ' An entry of list Vt (customer_type: tags, reps, sizes, colours ...) named Name, numbered as the
    ' program numbers it; an earlier run's entry of that name goes first.
    Public Shared Function ListEntry(ByVal Vt As Integer, ByVal Name As String) As Long
        ' An earlier run's entry of this name is removed first, so the name stays unique in the
        ' list and the new id is the one tests compare against.
        Scalar("delete from customer_type where VoucherType_Id=@p0 and customertype_name=@p1", Vt, Name)
        ' The id is taken from the whole customer_type table, while the display number below
        ' counts only within list Vt.
        Dim Id As Long = NextId("customer_type", "customertype_id")
        ' The select is an aggregate without group by, so it yields exactly one row even when list
        ' Vt is empty: max is null and ifnull gives 1. Each call therefore inserts exactly one
        ' entry.
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_name, fiscalyear_id, company_id, ispostable) select @p0, @p1, ifnull(max(Display_Id),0)+1, @p2, 1, 1, 1 from customer_type where VoucherType_Id=@p1", Id, Vt, Name)
        Return Id
    End Function

    ' Types Text into a multi-column combo and picks the first row listed, as a user does.
    Public Shared Sub PickFrom(ByVal Combo As slcMultiCombo.slcMultiCombo, ByVal Text As String)
        ' Sets the text the list is filtered by. An empty text is passed where a test wants the
        ' first row of the unfiltered list.
        Combo.MyText = Text
        ' OpenList and Pick are non-public, so they are reached through reflection on the
        ' slcMultiCombo type. Invoking them runs the same code the drop-down runs for a user.
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Combo, Nothing)
        ' Messages are pumped between opening and picking, so the list has its rows before row 0
        ' is chosen.
        Pump(0.2)
        ' Picks index 0, the first row listed for the text. If the text matches several rows, the
        ' first one is taken.
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("Pick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Combo, {0})
        Pump(0.2)
    End Sub

    ' Leaves a box as the user does by tabbing on (its LostFocus runs).
    Public Shared Sub Leave(ByVal Box As Control)
        ' Raises the control's LostFocus handlers directly, without moving focus anywhere. The
        ' screen's leave logic therefore runs even though no real focus change happens in the run.
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    ' Adds one line through the line editor (the dialog Add opens): item, quantity, then Save.
    Public Shared Sub AddLine(ByVal F As Frm_SaleTaxInvoice4, ByVal Item As String, ByVal Qty As String)
        ' Counts the editors already open, so the condition below waits for a new editor and not
        ' one left over from an earlier line.
        Dim Before As Integer = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Count
        ' The actions are handed to WhenReady before the click on Tb_AddD that opens the editor.
        ' The condition holds once there are more editors than before and the newest one is
        ' visible.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Count > Before AndAlso Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Last.Visible,
                  Sub()
                      ' Last is the newest editor, the one Tb_AddD has just opened.
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Last
                      ' An empty Item skips the pick, leaving a line with no item for the editor
                      ' to refuse, as RefusedEntries needs.
                      If Item <> "" Then PickFrom(D.SlcMultiCombo_Item, Item)
                      D.Txt_Qty.Text = Qty
                      ' Leaving the quantity box runs the editor's recalculation, so the LINE
                      ' output below shows the unit, rate and total worked out from the quantity.
                      Leave(D.Txt_Qty)
                      ' The line as the editor computed it, for example 'Inv4 Widget 3 Pcs x 120 =
                      ' 360' when sizes are on, as EditorLinesStayAfterSaveWithSizesAndColoursOn
                      ' expects.
                      Console.WriteLine("LINE: " & D.SlcMultiCombo_Item.MyText & " " & D.Txt_Qty.Text & " " & D.Cmb_Units.Text & " x " & D.Txt_Rate.Text & " = " & D.Txt_LineTotalAfterTax.Text)
                      ' Clicked without pumping messages here, so the dialog's own loop sees it close.
                      D.Cmd_Save.PerformClick()
                      ' A line the editor refused stays on screen; the user closes it.
                      If D.Visible Then D.Close()
                  End Sub)
        ' Opens the line editor. The WhenReady actions above fill it and close it.
        F.Tb_AddD.PerformClick()
        ' Gives the invoice grid and totals time to take the saved line before the next step reads
        ' them.
        Pump(0.3)
    End Sub

    Public Shared Sub OpenScreen()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Tb_ImportFromExcel.Available is read rather than Visible: Available is the value the
        ' item is set to, while Visible is also false whenever its strip is not on screen.
        Console.WriteLine("SCREEN: " & F.Lbl_FormCaption.Text & " party=" & F.Lbl_PartyName.Text & " tabs=" & F.Tab_Main.Visible & " columns=" & F.Grd_SaleTax.ColumnCount & " add=" & F.Tb_Add.Visible & " excel=" & F.Tb_ImportFromExcel.Available)
        Pump(0.5)
    End Sub

    ' Add, then the line editor opened by Add of the lines: whether its rate can be typed in.
    Public Shared Sub NewLineRate()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                      Console.WriteLine("RATE ENABLED: " & D.Txt_Rate.Enabled)
                      D.Close()
                  End Sub)
        F.Tb_AddD.PerformClick() : Pump()
    End Sub

    ' An invoice for the party picked by Party with the lines Items (name:qty, ...), saved.
    Public Shared Sub MakeInvoice(ByVal F As Frm_SaleTaxInvoice4, ByVal Party As String, ByVal Ref As String, ByVal ParamArray Lines As String())
        ' A new invoice is started first, so the party, ref and lines below belong to it and not
        ' to an invoice left on screen.
        F.Tb_Add.PerformClick() : Pump()
        ' An empty Party leaves the customer unpicked.
        If Party <> "" Then PickFrom(F.SlcMultiCombo_Customer, Party)
        F.Txt_Ref.Text = Ref
        ' Each entry of Lines is 'name:qty', for example 'Widget:3' gives AddLine(F, "Widget",
        ' "3"). A name that itself holds a colon would be cut at the colon.
        For Each L As String In Lines
            AddLine(F, L.Split(":"c)(0), L.Split(":"c)(1))
        Next
        ' ROWS counts the grid's rows before the save, for comparison with the saved saletax_d
        ' rows.
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
        ' Saves the invoice. A refused save leaves AddorEdit as it was, and the SAVED line below
        ' shows that.
        F.Tb_Save.PerformClick() : Pump()
        ' After a successful save AddorEdit is empty, so tests match 'mode=' followed by a line
        ' break.
        Console.WriteLine("SAVED: id=" & F.Txt_Id.Text & " no=" & F.Txt_DisplayId.Text & " mode=" & F.AddorEdit)
    End Sub

    Public Shared Sub PurchaseInvoice()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Beta", "B-12", "Widget:10")
        Pump(0.5)
    End Sub

    Public Shared Sub RefusedEntries()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' A new invoice with no customer picked, so both the line editor and the save can be seen
        ' refusing.
        F.Tb_Add.PerformClick() : Pump()
        ' An empty item name: the editor shows 'Incomplete Data', keeps the dialog open, and
        ' AddLine closes it, so no line is added.
        AddLine(F, "", "2")
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count)
        ' Saving with no customer is refused with 'Please select the proper Customer', and the
        ' mode printed next stays in add.
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("MODE: " & F.AddorEdit)
    End Sub

    Public Shared Sub EditRevertDelete()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Widget:3 and Gadget:4 give 600 at the retail prices of 120 and 60 (360 + 240).
        MakeInvoice(F, "Alpha", "PO-77", "Widget:3", "Gadget:4")
        F.Tb_Edit.PerformClick() : Pump()
        F.Txt_Ref.Text = "PO-78"
        ' Saving the edit should set the invoice's edited flag, which the db= part of the next
        ' output reads as ref/edited.
        F.Tb_Save.PerformClick() : Pump()
        ' The invoice id comes from the screen's Txt_Id, so the query reads the very invoice just
        ' edited.
        Console.WriteLine("EDITED: ref=" & F.Txt_Ref.Text & " mode=" & F.AddorEdit & " db=" & Scalar("select concat(ref_no,'/',edited) from saletax_m where saletaxm_id=@p0", F.Txt_Id.Text)) 
        F.Tb_Edit.PerformClick() : Pump()
        ' The ref is changed and then reverted; the REVERTED line must show PO-78 again, the last
        ' saved value.
        F.Txt_Ref.Text = "WRONG"
        F.Tb_Revert.PerformClick() : Pump()
        Console.WriteLine("REVERTED: ref=" & F.Txt_Ref.Text & " mode=" & F.AddorEdit)
        ' Answers the delete confirmation with Yes before Delete is clicked, so the message box
        ' does not wait for a user.
        Answers.Enqueue(MsgBoxResult.Yes)
        F.Tb_Delete.PerformClick() : Pump()
        ' After the delete Txt_Id should be empty. The Fact checks in the database that the
        ' invoice, its lines, postings and stock are all gone.
        Console.WriteLine("DELETED: id=" & F.Txt_Id.Text)
    End Sub

    ' Two invoices; the second (on screen after its save) edited, then reverted.
    Public Shared Sub RevertSecond()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "ONE", "Widget:1")
        ' The second invoice stays on screen after its save, so Edit and Revert below act on it
        ' (FirstNo + 1, one Gadget line).
        MakeInvoice(F, "Alpha", "TWO", "Gadget:2")
        F.Tb_Edit.PerformClick() : Pump()
        F.Txt_Ref.Text = "WRONG"
        F.Tb_Revert.PerformClick() : Pump()
        ' Revert must show the invoice being edited, not the first one.
        Console.WriteLine("REVERTED: " & F.Txt_DisplayId.Text & " " & F.Txt_Ref.Text & " rows=" & F.Grd_SaleTax.Rows.Count)
    End Sub

    ' An invoice whose line comes from the line editor (no size or colour), saved.
    Public Shared Sub EditorLineWithSizesOn()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' The line comes from the line editor, which fills no size or colour. With sizes and
        ' colours on, the line must still be in the grid after the save.
        MakeInvoice(F, "Alpha", "PLAIN", "Widget:3")
        Console.WriteLine("AFTER SAVE: " & F.Grd_SaleTax.Rows.Count)
    End Sub

    Public Shared Sub PrintInvoice()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "PO-90", "Widget:2")
        ' An earlier file is deleted first, so the export read below can only be the one this
        ' print writes.
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "temptest.pdf"))
        Try
            ' A Win32Exception from the print, such as no program to open the file with, is
            ' written as NO VIEWER and does not stop the test; the exported file is still read.
            F.Tb_Print.PerformClick() : Pump()
        Catch ex As ComponentModel.Win32Exception
            Console.WriteLine("NO VIEWER: " & ex.Message)
        End Try
        ' The file is read as text, and line breaks become ' | ' so the whole export sits on one
        ' output line for the Fact to match.
        Console.WriteLine("EXPORT: " & IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "temptest.pdf")).Replace(vbLf, " | "))
    End Sub

    Public Shared Sub PrintWithoutPreview()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "PO-91", "Widget:2")
        ' With PrintWithoutPreview_Enabled set by the Fact, the print goes out without a preview;
        ' the Fact counts the new files in the printed folder.
        F.Tb_Print.PerformClick() : Pump()
    End Sub

    Public Shared Sub Browse()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Three invoices numbered FirstNo, FirstNo + 1 and FirstNo + 2, with refs FIRST, SECOND
        ' and THIRD.
        MakeInvoice(F, "Alpha", "FIRST", "Widget:1")
        MakeInvoice(F, "Alpha", "SECOND", "Gadget:2")
        MakeInvoice(F, "Alpha", "THIRD", "Gadget:3")
        ' First, Next, Last, Previous should give FIRST, SECOND, THIRD, SECOND, each line printed
        ' straight after its move.
        F.Move_First.PerformClick() : Pump()
        Console.WriteLine("AT: " & F.Txt_DisplayId.Text & " " & F.Txt_Ref.Text)
        F.Move_Next.PerformClick() : Pump()
        Console.WriteLine("AT: " & F.Txt_DisplayId.Text & " " & F.Txt_Ref.Text)
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("AT: " & F.Txt_DisplayId.Text & " " & F.Txt_Ref.Text)
        F.Move_Previous.PerformClick() : Pump()
        Console.WriteLine("AT: " & F.Txt_DisplayId.Text & " " & F.Txt_Ref.Text)
    End Sub

    Public Shared Sub NewSaleInvoice()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' The same invoice as in EditRevertDelete: 3 Widgets and 4 Gadgets, 600 in all.
        MakeInvoice(F, "Alpha", "PO-77", "Widget:3", "Gadget:4")
        Pump(0.5)
    End Sub

    ' Two invoices, then the list tab: a (seeded) compact search of today's invoices, one narrowed by
    ' reference, and the found invoice approved through the action on selected rows.
    Public Shared Sub SearchAndApprove()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "FIRST", "Widget:1")
        MakeInvoice(F, "Alpha", "SECOND", "Gadget:2")
        ' The list tab works on the invoices saved by this run's session; the compact search is on
        ' as seeded.
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        F.Cmd_ShowResults.PerformClick() : Pump()
        ' The compact search lists one row per invoice, with columns Selected, then saletaxm_id in
        ' position 2 and saletaxd_id in position 3.
        Console.WriteLine("FOUND: " & F.Grd_Results.Rows.Count & " " & F.Grd_Results.Columns(0).Name & "," & F.Grd_Results.Columns(2).Name & "," & F.Grd_Results.Columns(3).Name)
        ' Part of a ref is enough: 'sec' finds SECOND.
        F.Txt_RefFind.Text = "sec"
        F.Cmd_ShowResults.PerformClick() : Pump()
        Console.WriteLine("FOUND: " & F.Grd_Results.Rows.Count & " ref=" & F.Grd_Results.Rows(0).Cells("Ref").Value & " total=" & F.Grd_Results.Rows(0).Cells("Total Bill").Value)
        Pump(0.5)
        ' The row is ticked by a click on its box (the grid is read-only: its click handler ticks).
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows(0).Cells("Selected")
        ' The grid is read-only, so setting the cell's value is not how a user ticks it.
        ' OnCellMouseClick is raised with column 0, row 0 and a left click, and the screen's
        ' handler ticks the box. Column 0 is Selected, as the FOUND line shows.
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Results, {New DataGridViewCellMouseEventArgs(0, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
        ' The tick must be a Boolean True and the status count must read 1.
        Console.WriteLine("TICKED: " & F.Grd_Results.Rows(0).Cells("Selected").FormattedValue.ToString & " " & F.Grd_Results.Rows(0).Cells("Selected").Value.GetType.Name & " " & F.Tb_StatusSelectedCount.Text)
        ' Yes answers the approval confirmation. A user without the Approval right instead gets
        ' 'Don't have enough rights'.
        Answers.Enqueue(MsgBoxResult.Yes)
        F.Tb_ActionApproveSelected.PerformClick() : Pump()
        ' With the compact search off the list shows one row per line, so SECOND's two lines give
        ' 'LINES: 2'.
        F.Chk_CompactSearch.Checked = False
        F.Txt_RefFind.Text = ""
        F.Cmd_ShowResults.PerformClick() : Pump()
        Console.WriteLine("LINES: " & F.Grd_Results.Rows.Count)
    End Sub

    ' In the Add Multiple dialog: the items listed, Qty typed on the last row (Gadget), then OK.
    Public Shared Sub MultipleQty(ByVal F As Frm_SaleTaxInvoice4, ByVal Qty As String)
        ' The dialog is the first Add Multiple form open. This runs inside WhenReady actions,
        ' which run only once the dialog is visible.
        Dim D As Frm_SaleTaxInvoice4_AddMultiple = Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_AddMultiple).First
        D.Cmd_Show.PerformClick()
        ' Lists every item unit: Widget Pcs, Widget Box and Gadget Pcs, three rows.
        Console.WriteLine("LISTED: " & D.Grd_UnInvoicedDCs.Rows.Count)
        ' The user enters the quantity cell, types into the box laid over it and presses Enter.
        D.Grd_UnInvoicedDCs.CurrentCell = D.Grd_UnInvoicedDCs.Rows(D.Grd_UnInvoicedDCs.Rows.Count - 1).Cells(F.Qty_Caption)
        ' The text box the dialog lays over the current cell sits inside a control named
        ' Holder_TxtBox, found anywhere in the dialog's control tree.
        Dim Box As TextBox = D.Controls.Find("Holder_TxtBox", True).First.Controls.OfType(Of TextBox).First
        Box.Text = Qty
        ' Enter in that box is what writes the typed quantity into the grid cell, and it must come
        ' before OK, or OK would take an empty quantity.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)})
        D.Cmd_Ok.PerformClick()
    End Sub

    ' Select All on the list counts the listed invoices.
    Public Shared Sub SelectAllCounts()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "ALL-1", "Widget:1")
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        F.Cmd_ShowResults.PerformClick() : Pump()
        ' Select All ticks every listed row, and the status count must then equal the row count,
        ' 'ALL: 1 of 1' for the one invoice.
        F.Tb_ActionSelectAll.PerformClick() : Pump()
        Console.WriteLine("ALL: " & F.Tb_StatusSelectedCount.Text & " of " & F.Grd_Results.Rows.Count)
    End Sub

    ' Lines by scan code (Enter in the barcode box of the entry strip), then several at once:
    ' the Add Multiple dialog lists the items, a quantity is typed on one row, OK copies it.
    Public Shared Sub ScanAndAddMultiple()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        F.Txt_Ref.Text = "SCAN"
        ' The scan code that the Fact stores for WidgetPcs.
        F.Tb_TxtItemsBarcode.Text = "8964000000011"
        Key(F.Tb_TxtItemsBarcode, ChrW(13))
        ' The same code again. With the re-scan action the Fact turns on, the second scan raises
        ' the first line's quantity to 2 instead of adding a line.
        F.Tb_TxtItemsBarcode.Text = "8964000000011"
        Key(F.Tb_TxtItemsBarcode, ChrW(13))
        ' An unknown code gives 'Not Found' and adds no line.
        F.Tb_TxtItemsBarcode.Text = "NOSUCHCODE"
        Key(F.Tb_TxtItemsBarcode, ChrW(13))
        ' One line with a quantity of 2, read from the first row's quantity cell.
        Console.WriteLine("SCANNED: " & F.Grd_SaleTax.Rows.Count & " qty=" & F.Grd_SaleTax.Rows(0).Cells(F.Qty_Caption).Value)
        ' Add Multiple gives Gadget 5, so the invoice holds 2 Widgets at 100 and 5 Gadgets at 50,
        ' which is the 450 the Fact finds posted on Alpha's account.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_AddMultiple).Any(Function(D) D.Visible),
                  Sub() MultipleQty(F, "5"))
        F.Tb_AddMultipleD.PerformClick() : Pump()
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
        Pump(0.5)
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: id=" & F.Txt_Id.Text & " mode=" & F.AddorEdit)
    End Sub

    ' A delivery note of two lines, closed again.
    Public Shared Sub DeliveryNote()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "DN-1", "Widget:3", "Gadget:4")
        ' Closing the screen leaves the delivery note saved, so the Sale Invoice opened next in
        ' the same run can take its lines.
        F.Close() : Pump()
    End Sub

    ' A sale invoice whose line is taken from the delivery note in the linked-document dialog:
    ' the notes' lines listed, one added by Space (twice: the second is refused), then closed.
    Public Shared Sub LinesFromDeliveryNote()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        ' With lines linked to delivery notes, Tb_AddD opens the linked-document dialog instead of
        ' the line editor.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit_Dc4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit_Dc4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit_Dc4).First
                      D.Cmd_ShowResults.PerformClick()
                      Console.WriteLine("LISTED: " & D.Grd_UnInvoicedDCs.Rows.Count)
                      ' Row 1 is the note's second line, Gadget × 4, which gives 'ROWS: 1 TOTAL:
                      ' 240', 4 × 60.
                      D.Grd_UnInvoicedDCs.CurrentCell = D.Grd_UnInvoicedDCs.Rows(1).Cells(F.Qty_Caption)
                      Key(D.Grd_UnInvoicedDCs, " "c)
                      ' The second Space on the same line is refused with 'Already found', so the
                      ' line is added only once.
                      Key(D.Grd_UnInvoicedDCs, " "c)
                      ' The dialog is left by Cancel, yet the line added by Space stays on the
                      ' invoice.
                      D.Cancel.PerformClick()
                  End Sub)
        F.Tb_AddD.PerformClick() : Pump()
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: id=" & F.Txt_Id.Text & " mode=" & F.AddorEdit)
    End Sub

    ' An invoice, then a settlement against the party's receipt: the receipt is listed with its
    ' open balance, which the dialog takes as the amount.
    Public Shared Sub SettleAgainstReceipt()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "SET-1", "Widget:5")
        ' The settlement dialog opens when Tb_AddSettlement is clicked below. It is handed to
        ' WhenReady first, and then an invoice open for edit is needed.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_Settlement).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoice4_Settlement = Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_Settlement).First
                      ' The first voucher kind listed is the receipt voucher, so only receipts are
                      ' offered below.
                      D.cmb_AgainstVoucher.SelectedIndex = 0
                      ' An empty text picks the first receipt listed. The dialog then fills
                      ' Txt_Amount with that receipt's open balance, 500.
                      PickFrom(D.SlcMultiCombo_AgainstVoucher, "")
                      Console.WriteLine("AGAINST: " & D.cmb_AgainstVoucher.Text & " " & D.SlcMultiCombo_AgainstVoucher.MyText & " = " & D.Txt_Amount.Text)
                      D.Cmd_Ok.PerformClick()
                  End Sub)
        ' Settlements are added while the invoice is being edited, so Edit comes before the
        ' settlement's add.
        F.Tb_Edit.PerformClick() : Pump()
        F.Tb_AddSettlement.PerformClick() : Pump()
        Console.WriteLine("SETTLED: " & F.Grd_Settlement.Rows.Count & " " & F.Txt_SettlementTotal.Text)
        ' The screen takes a click again once the dialog is gone: Save ends the edit.
        Click(F.Tb_Save) : Pump()
        Console.WriteLine("SAVED: mode=" & F.AddorEdit)
        ' Move_Last reads the invoice back from the database, so RELOADED shows the saved
        ' settlement and not the grid kept in memory.
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("RELOADED: " & F.Grd_Settlement.Rows.Count & " " & F.Txt_SettlementTotal.Text)
    End Sub

    ' A settlement added, then edited to 300 before the invoice is reloaded.
    Public Shared Sub SettleThenEdit()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "SET-2", "Widget:5")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_Settlement).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoice4_Settlement = Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_Settlement).First
                      D.cmb_AgainstVoucher.SelectedIndex = 0
                      ' The same first receipt as in SettleAgainstReceipt, 500 open.
                      PickFrom(D.SlcMultiCombo_AgainstVoucher, "")
                      D.Cmd_Ok.PerformClick()
                  End Sub)
        F.Tb_Edit.PerformClick() : Pump()
        F.Tb_AddSettlement.PerformClick() : Pump()
        ' The second dialog opens when Tb_EditSettlement is clicked, so its actions are handed
        ' over before the current cell is set and the button pressed.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_Settlement).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoice4_Settlement = Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_Settlement).First
                      D.Txt_Amount.Text = "300"
                      D.Cmd_Ok.PerformClick()
                  End Sub)
        ' The current cell must be a visible cell of the settlement's row, so the first visible
        ' one is chosen rather than a fixed column.
        F.Grd_Settlement.CurrentCell = F.Grd_Settlement.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(C) C.Visible)
        F.Tb_EditSettlement.PerformClick() : Pump()
        Click(F.Tb_Save) : Pump()
    End Sub

    ' Answers the next InputBox with Text.
    Public Shared Sub AnswerInput(ByVal Text As String)
        ' Looks for the first visible modal form that is not a message box and has a TextBox among
        ' its own controls, which is how the InputBox is found. A form whose text box sits deeper
        ' in a panel would not be found.
        Dim Box As Func(Of TextBox) = Function() Application.OpenForms.Cast(Of Form).Where(Function(D) D.Visible AndAlso D.Modal AndAlso D.GetType.Name <> "MessageBoxForm").SelectMany(Function(D) D.Controls.OfType(Of TextBox)).FirstOrDefault
        ' Box is looked up again on each call, since the form does not exist yet when this is set
        ' up.
        WhenReady(Function() Box() IsNot Nothing, Sub()
                                                     Box().Text = Text
                                                     ' Setting DialogResult on a modal form closes it, so
                                                     ' the InputBox returns the text as if OK had been
                                                     ' pressed.
                                                     Box().FindForm.DialogResult = DialogResult.OK
                                                 End Sub)
    End Sub

    ' Two invoices listed; the first renumbered, given a tag and a rep, the second deleted, each by
    ' ticking its row and pressing the action.
    Public Shared Sub ListActions()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "FIRST", "Widget:1")
        MakeInvoice(F, "Alpha", "SECOND", "Gadget:2")
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        ' The compact search gives one row per invoice, so row 0 and row 1 are FIRST and SECOND.
        F.Chk_CompactSearch.Checked = True
        F.Cmd_ShowResults.PerformClick() : Pump()
        ' Setting the cell value is enough here to tick row 0.
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        ' The answer must be set up before Change Id is clicked, because the InputBox it opens
        ' would otherwise wait.
        AnswerInput("7")
        F.Tb_ActionChangeId.PerformClick() : Pump()
        F.Tb_ActionChangeTag.PerformClick() : Pump()
        ' OnDropDown is raised first because the tag list is filled when it drops down; index 0 is
        ' then the only entry, Urgent.
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Cmb_ChangeTag, {EventArgs.Empty})
        F.Cmb_ChangeTag.SelectedIndex = 0
        F.Tb_ChangeTagOK.PerformClick() : Pump()
        F.Tb_ActionChangeRep.PerformClick() : Pump()
        ' 'Ali' finds the rep entry 'Rep Ali' made by the Fact.
        PickFrom(F.SlcMultiCombo_ChangeRep, "Ali")
        F.Tb_ChangeRepOK.PerformClick() : Pump()
        ' Row 0 is unticked before row 1 is ticked, so Delete removes only SECOND.
        F.Grd_Results.Rows(0).Cells("Selected").Value = False
        F.Grd_Results.Rows(1).Cells("Selected").Value = True
        F.Tb_ActionDeleteSelected.PerformClick() : Pump()
        ' A fresh search must show one invoice, FIRST, now numbered 7 with its tag and rep.
        F.Cmd_ShowResults.PerformClick() : Pump()
        Console.WriteLine("LEFT: " & F.Grd_Results.Rows.Count & " " & F.Grd_Results.Rows(0).Cells("Ref").Value)
    End Sub

    ' Two invoices listed, ticked and sent by WhatsApp (the list's WA action, layout 206).
    Public Shared Sub SendTickedByWhatsApp()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "FIRST", "Widget:1")
        MakeInvoice(F, "Alpha", "SECOND", "Gadget:2")
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        F.Chk_CompactSearch.Checked = True
        F.Cmd_ShowResults.PerformClick() : Pump()
        F.Grd_Results.Rows(0).Cells("Selected").Value = True
        F.Grd_Results.Rows(1).Cells("Selected").Value = True
        F.Tb_ActionWA.PerformClick() : Pump()
        ' Counts the rows still ticked after sending. The Fact expects 0: each sent row is
        ' unticked even though the messaging account refuses.
        Console.WriteLine("STILL TICKED: " & F.Grd_Results.Rows.Cast(Of DataGridViewRow).Count(Function(R) R.Cells("Selected").Value))
    End Sub

    ' Two invoices listed and both ticked (the user clicks their check boxes), knocked off against
    ' the cash book; then the first knocked off again, which the screen refuses.
    Public Shared Sub KnockOff()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "FIRST", "Widget:1")
        MakeInvoice(F, "Alpha", "SECOND", "Gadget:2")
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        F.Chk_CompactSearch.Checked = True
        ' Two rounds: Take(3 - Round) ticks two rows in round 1 and one row in round 2, so FIRST
        ' is knocked off a second time and the screen must refuse it once.
        For Round As Integer = 1 To 2
            F.Cmd_ShowResults.PerformClick() : Pump()
            For Each R As DataGridViewRow In F.Grd_Results.Rows.Cast(Of DataGridViewRow).Take(3 - Round)
                ' The current cell is moved to the box before the tick, as a user's click would
                ' do.
                F.Grd_Results.CurrentCell = R.Cells("Selected")
                R.Cells("Selected").Value = True
            Next
            F.Tb_ActionKnockOffSelected.PerformClick() : Pump()
            ' Picks the cash book made by the Fact.
            PickFrom(F.SlcMultiCombo_KnockOff, "Cash")
            Pump(0.5)
            ' Yes answers the knock-off confirmation. In round 2 the screen instead reports
            ' 'Already knocked-off' for FIRST.
            Answers.Enqueue(MsgBoxResult.Yes)
            F.Tb_KnockOffOk.PerformClick() : Pump()
        Next
        F.Cmd_ShowResults.PerformClick() : Pump()
        ' Each invoice's cash adjustment after both rounds: 120 for FIRST (1 × 120) and 120 for
        ' SECOND (2 × 60), taken once each.
        Console.WriteLine("KNOCKED: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Cash Adj.").Value)))
    End Sub

    ' Types Qty into the size/colour matrix cell (Row, Col) as the user does: the cell is entered,
    ' the box laid over it takes the text.
    Public Shared Sub MatrixQty(ByVal D As Frm_SaleTaxInvoiceAddEdit4_SizeColor, ByVal Row As Integer, ByVal Col As Integer, ByVal Qty As String)
        ' Entering the cell moves the overlay text box onto it; Pump lets that happen before the
        ' box is written.
        D.Grd_Items_SizeColor.CurrentCell = D.Grd_Items_SizeColor.Rows(Row).Cells(Col)
        Pump(0.1)
        ' The typed text goes into the overlay box, and the dialog takes it from there into the
        ' cell.
        D.Controls.Find("Holder_TxtBox", True).First.Controls.OfType(Of TextBox).First.Text = Qty
    End Sub

    ' A sale of one item in two colours and two sizes through the matrix (Save once with no item
    ' picked, which the dialog refuses), saved; then the item's lines edited in the matrix again.
    Public Shared Sub SizeColorLines()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        F.Txt_Ref.Text = "MATRIX"
        ' The size/colour dialog opens from Tb_AddD_SizeColor below; its whole session is handed
        ' to WhenReady first.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_SizeColor).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4_SizeColor = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_SizeColor).First
                      ' Save with no item picked yet must be refused with 'Incomplete Data', and
                      ' the dialog stays open for the rest.
                      D.Cmd_Save.PerformClick()
                      PickFrom(D.SlcMultiCombo_Item, "Widget")
                      ' Rows of the matrix are colours and columns sizes, with column 0 their
                      ' labels: (0,1) is Red/S and (1,2) is Blue/M, as the Fact's saved
                      ' size/colour rows show.
                      MatrixQty(D, 0, 1, "2")
                      MatrixQty(D, 1, 2, "3")
                      ' 2 + 3 = 5 pieces at the item's size price of 100 gives 'qty=5
                      ' amount=500.00'. A 3 × 3 grid means one label column plus two sizes, and
                      ' two colours plus one more row.
                      Console.WriteLine("MATRIX: " & D.Grd_Items_SizeColor.ColumnCount & "x" & D.Grd_Items_SizeColor.RowCount & " qty=" & D.Txt_Qty.Text & " amount=" & D.Txt_Amount.Text)
                      Pump(0.5)
                      ' Saves the matrix into two invoice lines, one per filled cell.
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Tb_AddD_SizeColor.PerformClick() : Pump()
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: id=" & F.Txt_Id.Text & " mode=" & F.AddorEdit)
        F.Tb_Edit.PerformClick() : Pump()
        ' Editing reopens the matrix from the invoice's lines, which must load back as 5 pieces.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_SizeColor).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4_SizeColor = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_SizeColor).First
                      Console.WriteLine("LOADED: qty=" & D.Txt_Qty.Text)
                      ' Adds 1 Blue/S, so the item has three lines of 6 pieces, 600 in all.
                      MatrixQty(D, 1, 1, "1")
                      D.Cmd_Save.PerformClick()
                  End Sub)
        ' The current line must be the item's line, so Edit opens the matrix for Widget.
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        F.Tb_EditD_SizeColor.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("EDITED: rows=" & F.Grd_SaleTax.Rows.Count & " total=" & F.Txt_GrandTotal.Text & " mode=" & F.AddorEdit)
        Pump(0.5)
    End Sub

    ' Adds one job link to the current line in the jobs dialog: the job list opened before a
    ' document is picked (it stays empty), then the delivery note and its line of Item.
    Public Shared Sub AddJob(ByVal F As Frm_SaleTaxInvoice4, ByVal Item As String)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_Jobs).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4_Jobs = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_Jobs).First
                      ' Picks a job before any document is chosen; the job's MyId must stay empty,
                      ' printed between brackets.
                      PickFrom(D.SlcMultiCombo_Job, "")
                      Console.WriteLine("NO DOCUMENT: [" & D.SlcMultiCombo_Job.MyId & "]")
                      ' An empty text picks the first document listed, the delivery note saved
                      ' earlier in this run.
                      PickFrom(D.SlcMultiCombo_AgainstVoucher, "")
                      ' Picks that note's line of the item, and its quantity fills Txt_JobQty with
                      ' the balance alongside.
                      PickFrom(D.SlcMultiCombo_Job, Item)
                      Console.WriteLine("JOB: " & D.cmb_AgainstVoucher.Text & " " & D.SlcMultiCombo_AgainstVoucher.MyText & " / " & D.Txt_JobName.Text & " " & D.Txt_JobQty.Text & " " & D.Txt_JobQtyBal.Text)
                      Pump(0.5)
                      ' Saves the job link to the invoice's current line.
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Tb_JobAdd.PerformClick() : Pump()
    End Sub

    ' An invoice of two lines, each given the delivery-note line it does as its job; the invoice
    ' read again; one job edited (the mill's beam now), the other deleted.
    Public Shared Sub JobLines()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "JOB-1", "Widget:3", "Gadget:4")
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        AddJob(F, "Widget")
        ' The second line, Gadget, is made current before its job is added, so each job goes to
        ' its own line.
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(1).Cells("Item / Product Name")
        AddJob(F, "Gadget")
        ' Move_First reads the invoice back, so Grd_Job shows the jobs as saved.
        F.Move_First.PerformClick() : Pump()
        Console.WriteLine("JOBS: " & String.Join(",", F.Grd_Job.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Item Detail").Value & "/" & R.Cells("Item Bal.").Value)))
        Pump(0.5)
        ' Selecting the first job's row; Tb_JobEdit below opens it in the jobs dialog.
        F.Grd_Job.CurrentCell = F.Grd_Job.Rows(0).Cells("Beam/Waft")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_Jobs).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4_Jobs = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_Jobs).First
                      Console.WriteLine("EDITING: " & D.Cmb_BeamWaft.Text & " " & D.SlcMultiCombo_Job.MyText & " " & D.Txt_JobQty.Text)
                      ' Index 1 is Waft, saved as BeamWaft_Id 1; the first job was Beam before.
                      D.Cmb_BeamWaft.SelectedIndex = 1
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Tb_JobEdit.PerformClick() : Pump()
        F.Grd_Job.CurrentCell = F.Grd_Job.Rows(1).Cells("Beam/Waft")
        ' Deletes the second job, so one job is left, the edited one showing Waft.
        F.Tb_JobDelete.PerformClick() : Pump()
        Console.WriteLine("LEFT: " & F.Grd_Job.Rows.Count & " " & F.Grd_Job.Rows(0).Cells("Beam/Waft").Value)
    End Sub

    ' The courier's settlement import: the workbook dialog cancelled, then a workbook chosen.
    Public Shared Sub ImportTransportCheques()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        Console.WriteLine("BUTTON: " & F.Tb_ImportTransportChqAdjfromExcel.Available)
        ' A workbook file holding only the two header names, separated by a tab.
        IO.File.WriteAllText(IO.Path.Combine(IO.Path.GetTempPath(), "inv4_courier.xls"), "Order_ID" & vbTab & "Retained_Amount")
        ' Two passes: an empty choice cancels the file dialog, then the file's path is chosen.
        For Each Chosen As String In {"", IO.Path.Combine(IO.Path.GetTempPath(), "inv4_courier.xls")}
            ' The file dialog is found as the first visible modal form, without looking at its
            ' type.
            WhenReady(Function() Application.OpenForms.Cast(Of Form).Any(Function(D) D.Visible AndAlso D.Modal),
                      Sub()
                          Dim D As Form = Application.OpenForms.Cast(Of Form).First(Function(X) X.Visible AndAlso X.Modal)
                          ' Cancel must end the import quietly, which is the DONE IMPORT line
                          ' printed straight after.
                          If Chosen = "" Then D.Controls.OfType(Of Button).First(Function(B) B.Text = "Cancel").PerformClick() : Exit Sub
                          ' The file name box is picked as a plain ComboBox that is still empty,
                          ' so combos of derived types and ones already holding text are passed
                          ' over.
                          D.Controls.OfType(Of ComboBox).First(Function(C) C.GetType Is GetType(ComboBox) AndAlso C.Text = "").Text = Chosen
                          D.Controls.OfType(Of Button).First(Function(B) B.Text = "Open").PerformClick()
                      End Sub)
            Try
                ' The import reads the chosen workbook. What stops it is caught and written as
                ' STOPPED with the exception's type and message.
                F.Tb_ImportTransportChqAdjfromExcel.PerformClick() : Pump()
                Console.WriteLine("DONE IMPORT")
            Catch ex As Exception
                Console.WriteLine("STOPPED: " & ex.GetType.Name & " " & ex.Message)
            End Try
        Next
    End Sub

    ' An invoice held (its postings taken off) and unheld (posted again).
    Public Shared Sub HoldAndUnhold()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "HOLD", "Widget:2")
        ' Hold takes the invoice's postings and stock off: 0/0 in HELD, with the button shown
        ' Crimson.
        F.Tb_HoldTrans.PerformClick() : Pump()
        Console.WriteLine("HELD: " & F.Tb_HoldTrans.BackColor.Name & " " & CStr(Scalar("select count(*) from financials where vouchertype_id=200 and m_id=@p0", F.Txt_Id.Text)) & "/" & CStr(Scalar("select count(*) from stocks where VoucherType_Id=200 and m_id=@p0", F.Txt_Id.Text)))
        ' A second click unholds: two postings (party and sales) and one stock row come back, 2/1
        ' in UNHELD.
        F.Tb_HoldTrans.PerformClick() : Pump()
        Console.WriteLine("UNHELD: " & F.Tb_HoldTrans.BackColor.Name & " " & CStr(Scalar("select count(*) from financials where vouchertype_id=200 and m_id=@p0", F.Txt_Id.Text)) & "/" & CStr(Scalar("select count(*) from stocks where VoucherType_Id=200 and m_id=@p0", F.Txt_Id.Text)))
    End Sub

    ' Point-of-sale entry: new sale, item buttons pressed (one twice), saved, printed.
    Public Shared Sub TouchSale()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Point-of-sale mode, set up by the Fact: items are buttons on the touch tab.
        F.Tb_AddTouch.PerformClick() : Pump()
        ' The item buttons are those inside the first control of the first touch tab page;
        ' Buttons(0) is Widget and Buttons(1) Gadget.
        Dim Buttons As List(Of Button) = F.Tab_TouchItems.TabPages(0).Controls(0).Controls.OfType(Of Button).ToList
        Console.WriteLine("BUTTONS: " & String.Join(",", Buttons.Select(Function(B) B.Text)))
        ' Gadget is pressed twice; with the re-scan action on, its line's quantity goes to 2.
        ' Touch total: 1 × 100 + 2 × 50 = 200, over 2 lines.
        Buttons(0).PerformClick() : Buttons(1).PerformClick() : Buttons(1).PerformClick() : Pump()
        Console.WriteLine("TOUCH: " & F.Grd_SaleTax_Touch.Rows.Count & " " & F.Txt_TouchTotalAfterDisc.Text & " " & F.Cmb_Customer_Touch.Text)
        ' With SaveDirect_Enabled the save asks nothing.
        F.Tb_SaveTouch.PerformClick() : Pump()
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "temptest.pdf"))
        Try
            ' A Win32Exception when the print file is opened is swallowed, so only the exported
            ' file is checked.
            F.Tb_PrintTouch.PerformClick() : Pump()
        Catch ex As ComponentModel.Win32Exception
        End Try
        Console.WriteLine("EXPORT: " & IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "temptest.pdf")).Replace(vbLf, " | "))
    End Sub

    ' Point-of-sale entry: one of each item, a special discount of 30, saved.
    Public Shared Sub TouchSaleWithDiscount()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_AddTouch.PerformClick() : Pump()
        Dim Buttons As List(Of Button) = F.Tab_TouchItems.TabPages(0).Controls(0).Controls.OfType(Of Button).ToList
        Buttons(0).PerformClick() : Buttons(1).PerformClick() : Pump()
        ' 30 off a sale of 100 + 50 is spread by each line's share: 30 × 100/150 = 20 on Widget
        ' and 30 × 50/150 = 10 on Gadget.
        F.Txt_TouchSpecialDiscount.Text = "30"
        F.Tb_SaveTouch.PerformClick() : Pump()
    End Sub

    ' The totals and the Grand Total are in sight on a 1280 x 1024 screen.
    Public Shared Sub TotalsInSight()
        Dim F As Frm_SaleTaxInvoice4 = TradesTests.OpenOnFullScreen(Of Frm_SaleTaxInvoice4)("Sale Invoice")
        Console.WriteLine("TOTALS: " & TradesTests.InSight(F.Txt_SubTotalBeforeTax) & " " & TradesTests.InSight(F.Txt_GrandTotal))
    End Sub

    <Fact>
    Public Sub TotalsAndGrandTotalAreInSight()
        MakeData()
        ' No 'open' here: TotalsInSight opens the screen itself through OpenOnFullScreen.
        Assert.Contains("TOTALS: True True", Run("login", "admin", "admin", "call", "Invoice4Tests.TotalsInSight", "quit"))
    End Sub

    ' Two invoices of a party; then the history of a line's item.
    Public Shared Sub SidePanels()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "P-1", "Widget:2", "Gadget:1")
        MakeInvoice(F, "Alpha", "P-2", "Widget:3")
        ' Once its Load is through (both lines of the item listed, and the grid's new row).
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ShowItemDetails4).Any(Function(D) D.Visible AndAlso D.Tab_History.TabPages.ContainsKey("200") AndAlso D.Tab_History.TabPages("200").Controls.OfType(Of DataGridView).Single.Rows.Count > 2),
                  Sub()
                      Dim D As Frm_ShowItemDetails4 = Application.OpenForms.OfType(Of Frm_ShowItemDetails4).First
                      ' One entry per history tab page: its text and the rows of its grids, new
                      ' row included.
                      Console.WriteLine("HISTORY: " & D.Text & " " & String.Join(",", D.Tab_History.TabPages.Cast(Of TabPage).Select(Function(T) T.Text & "=" & T.Controls.OfType(Of DataGridView).Sum(Function(G) G.Rows.Count))))
                      D.Close()
                  End Sub)
        ' The first line is Widget's, so its history is the one opened.
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        ' The button is clicked only if the screen makes it available. When it is not, no history
        ' opens and the Fact's HISTORY line is missing.
        If F.Tb_ItemHistory1.Available Then F.Tb_ItemHistory1.PerformClick() : Pump()
    End Sub

    ' An invoice with the customer's cell number, printed where the voucher type sends its SMS at
    ' print through the HTTP gateway and queues it for the GSM modem.
    Public Shared Sub PrintWithSms()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        ' The number the SMS goes to, as typed on the invoice.
        F.Txt_CellNumber.Text = "03001234567"
        AddLine(F, "Widget", "2")
        F.Tb_Save.PerformClick() : Pump()
        ' Yes answers the question the print asks. The screen does that before sending the SMS.
        Answers.Enqueue(MsgBoxResult.Yes)
        F.Tb_Print.PerformClick() : Pump()
        ' The HTTP SMS is sent on a background worker. The output is written only once it is done,
        ' for at most 15 seconds, so the log holds the message when the Fact reads it.
        WaitFor(Function() Not F.Bw_SmsHttp.IsBusy, 15)
        Console.WriteLine("PRINTED: " & F.Txt_CellNumber.Text)
    End Sub

    ' The party's ledger asked for with no party picked (empty), then two invoices of a party; a
    ' third started for it shows its previous balance and aging; then its ledger and balance, printed.
    Public Shared Sub PartyLedgerAndAging()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' The ledger asked for before any party is picked must come back empty, NO PARTY: 0.
        F.Tab_Main.SelectedTab = F.Tab_Status : Pump()
        F.Cmd_ShowPartyLedger.PerformClick() : Pump()
        Console.WriteLine("NO PARTY: " & F.Grd_PartyLedger.Rows.Count)
        F.Tab_Main.SelectedTab = F.Tab_Entry : Pump()
        ' Two invoices of Alpha at retail: 2 × 120 = 240 and 3 × 60 = 180, 420 owed in all.
        MakeInvoice(F, "Alpha", "L-1", "Widget:2")
        MakeInvoice(F, "Alpha", "L-2", "Gadget:3")
        F.Tb_Add.PerformClick() : Pump()
        ' Picking the party on a new invoice fills its previous balance and aging panels.
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        ' The aging summary's first row: Total Balance and 1~30 Days both 420, since both invoices
        ' are from today.
        Dim Aging As DataGridViewRow = F.Grd_PartyAgingSummary.Rows(0)
        Console.WriteLine("PREVIOUS: " & F.Txt_PreviousBal.Text & " AGING: " & Aging.Cells("Total Balance").Value & "/" & Aging.Cells("1~30 Days").Value & " DETAIL: " & F.Grd_PartyAgingDetail.Rows.Count & " SHOWN: " & F.Panel_PartyAging.Visible)
        Pump(0.5)
        F.Tab_Main.SelectedTab = F.Tab_Status : Pump()
        F.Cmd_ShowPartyLedger.PerformClick() : Pump()
        Console.WriteLine("LEDGER: " & String.Join(",", F.Grd_PartyLedger.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("V.No.").Value & "=" & R.Cells("Amount").Value)) & " BALANCE: " & F.Lbl_PartyBalance.Text)
        Pump(0.5)
        ' The balance figure is shown whole, in its label and right of the caption.
        Dim B As Label = F.Lbl_PartyBalance, W As Integer = TextRenderer.MeasureText(B.Text, B.Font).Width
        ' Readable when the text fits the label and, centred in it, starts at or right of the
        ' caption's right edge. For example, Left 300, Width 100 and W 60 start the text at 300 +
        ' 20 = 320.
        Console.WriteLine("BALANCE READABLE: " & (W <= B.Width AndAlso B.Left + (B.Width - W) \ 2 >= F.Lbl_PartyLedger.Right))
        ' Prints the ledger, and the preview's viewer shows the ledger report filtered on the
        ' current user's temporary rows.
        F.Cmd_PrintPartyLedger.PerformClick() : Pump()
        Dim Viewer = Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer
        Console.WriteLine("LEDGER PRINT: " & Viewer.ReportSource.GetType.Name & " " & Viewer.SelectionFormula)
    End Sub

    ' Two invoices listed, both ticked and printed together in the voucher type's layout.
    Public Shared Sub PrintTicked()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "T-1", "Widget:1")
        MakeInvoice(F, "Alpha", "T-2", "Gadget:2")
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        F.Chk_CompactSearch.Checked = True
        ' Compact search on, so each row is one invoice, and both are ticked below.
        F.Cmd_ShowResults.PerformClick() : Pump()
        For Each R As DataGridViewRow In F.Grd_Results.Rows
            R.Cells("Selected").Value = True
        Next
        ' Both ticked invoices are printed in one report whose selection formula lists their ids,
        ' and each gets its printed flag set.
        F.Tb_ActionPrint.PerformClick() : Pump()
        Dim Viewer = Global.DORNEMEX.My.MyProject.Forms.Frm_PrintPreview.rpt_Viewer
        Console.WriteLine("PRINTED: " & Viewer.ReportSource.GetType.Name & " " & Viewer.SelectionFormula)
        Pump(0.5)
    End Sub

    ' WhatsApp: an invoice without a WhatsApp number and one with it (ten digits, no leading 0);
    ' the second's text and PDF sent, then both ticked in the list and sent (the first is skipped).
    Public Shared Sub WhatsAppInvoice()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' The first invoice is saved with no WhatsApp number, so the later send of both skips it.
        MakeInvoice(F, "Alpha", "W-1", "Widget:1")
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        ' Ten digits, no leading 0, the form of a WhatsApp number here.
        F.Txt_CellNumber.Text = "3001234567"
        AddLine(F, "Gadget", "2")
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("TEXT:")
        ' Sent as text. Each send, here and below, ends in 'WA-Account Expired'.
        F.Tb_WhatsappText.PerformClick() : Pump()
        Console.WriteLine("AS PDF:")
        F.Tb_Whatsapp.PerformClick() : Pump()
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        F.Chk_CompactSearch.Checked = True
        F.Cmd_ShowResults.PerformClick() : Pump()
        For Each R As DataGridViewRow In F.Grd_Results.Rows
            R.Cells("Selected").Value = True
        Next
        Console.WriteLine("PDF:")
        ' Both ticked; only the one with a number is sent, and the row that was sent is unticked,
        ' giving 'True,False'.
        F.Tb_ActionWA.PerformClick() : Pump()
        Console.WriteLine("TICKED: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Selected").Value)))
    End Sub

    <Fact>
    Public Sub ScreenOpensWithTheSettingsOfItsVoucherType()
        MakeData()
        ' The sale screen opens with its Customer label and tabs and shows no message.
        Dim Sale As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.OpenScreen", "quit")
        Assert.Contains("SCREEN: Sale Invoice party=Customer tabs=True", Sale)
        Assert.DoesNotContain("MSG:", Sale)
        ' The purchase type of the same screen shows Supplier instead.
        Assert.Contains("SCREEN: Purchase Invoice party=Supplier tabs=True", Run("login", "admin", "admin", "open", "Purchase Invoice", "call", "Invoice4Tests.OpenScreen", "quit"))
        ' Its parties taken from the customers list (140, Masters > Customers), set in its Setup tab.
        Scalar("update vouchertype_trans set Party_VoucherTypeId=140 where vouchertype_id=200")
        Try
            ' Opened again with the parties taken from list 140. The screen must still open
            ' without an error, although Alpha and Beta are in lists 210 and 211.
            Sale = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.OpenScreen", "quit")
        Finally
            ' Restored in Finally, so later tests get list 210 even if the run throws.
            Scalar("update vouchertype_trans set Party_VoucherTypeId=210 where vouchertype_id=200")
        End Try
        Assert.Contains("SCREEN: Sale Invoice party=Customer tabs=True", Sale)
        Assert.DoesNotContain("ERROR", Sale)
    End Sub

    <Fact>
    Public Sub SaleInvoiceWithTwoLinesIsSavedWithItsPostings()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.NewSaleInvoice", "quit")
        ' 3 × 120 + 4 × 60 = 600 at retail prices.
        Assert.Contains("ROWS: 2 TOTAL: 600", Output)
        ' The saved invoice takes FirstId and FirstNo, and an empty mode after the save.
        Assert.Contains("SAVED: id=" & FirstId & " no=" & FirstNo & " mode=" & vbLf, Output)
        Assert.Equal("200/" & Alpha & "/PO-77/600.0000", Scalar("select concat(vouchertype_id,'/',Customer_id,'/',ref_no,'/',GrandTotal) from saletax_m where saletaxm_id>=@p0", FirstId))
        ' Sale lines keep their quantity negative, -3 and -4 in line order.
        Assert.Equal("-3.0000,-4.0000", Scalar("select group_concat(qty order by seq_id) from saletax_d where saletaxm_id>=@p0", FirstId))
        ' The party's account is debited +600, and the sales side is credited -600 under this
        ' invoice's type and id.
        Assert.Equal("600.0000", Scalar("select Amount from financials where coa_id=@p0", AlphaCoa).ToString)
        Assert.Equal("-600.0000", Scalar("select Amount from financials where coa_id=9602 and vouchertype_id=200 and m_id=@p0", FirstId).ToString)
        ' Posted in the currency the receipt vouchers post in, so the party's ledger nets them.
        Assert.Equal(Scalar("select CurrencyDefault_Id from vouchertype_transacc where vouchertype_id=302").ToString, Scalar("select group_concat(distinct currency_id) from financials where vouchertype_id=200 and m_id=@p0", FirstId).ToString)
        ' Stock goes out by 3 + 4 = 7, stored as -7.
        Assert.Equal("-7.0000", Scalar("select sum(Qty) from stocks where VoucherType_Id=200 and m_id=@p0", FirstId).ToString)
    End Sub

    <Fact>
    Public Sub LineWithoutItemAndInvoiceWithoutCustomerAreRefused()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.RefusedEntries", "quit")
        Assert.Contains("MSG: Incomplete Data", Output)
        ' The line the editor refused never reaches the grid.
        Assert.Contains("ROWS: 0", Output)
        Assert.Contains("MSG: Please select the proper Customer", Output)
        ' No invoice is saved after the two refusals.
        Assert.Equal(0L, CLng(Scalar("select count(*) from saletax_m where saletaxm_id>=@p0", FirstId)))
    End Sub

    <Fact>
    Public Sub InvoiceIsEditedRevertedAndDeletedWithItsPostings()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.EditRevertDelete", "quit")
        ' ref PO-78 saved, with edited = 1 in the database, and the mode empty again.
        Assert.Contains("EDITED: ref=PO-78 mode= db=PO-78/1", Output)
        Assert.Contains("REVERTED: ref=PO-78 mode=" & vbLf, Output)
        Assert.Contains("MSG: Deleted successfully", Output)
        ' Invoice, lines, postings and stock counts added together must be 0 after the delete.
        Assert.Equal(0L, CLng(Scalar("select count(*) from saletax_m where saletaxm_id>=@p0", FirstId)) + CLng(Scalar("select count(*) from saletax_d where saletaxm_id>=@p0", FirstId)) + CLng(Scalar("select count(*) from financials where vouchertype_id=200 and m_id>=@p0", FirstId)) + CLng(Scalar("select count(*) from stocks where item_id in (@p0,@p1)", Widget, Gadget)))
    End Sub

    <Fact>
    Public Sub RevertShowsTheInvoiceBeingEdited()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.RevertSecond", "quit")
        ' The second invoice, FirstNo + 1, with ref TWO and its one line.
        Assert.Contains("REVERTED: " & FirstNo + 1 & " TWO rows=1", Output)
    End Sub

    <Fact>
    Public Sub EditorLinesStayAfterSaveWithSizesAndColoursOn()
        MakeData()
        ' Sizes and colours on: a user's choice in the item screen's Setup tab (list 19; off as seeded).
        Scalar("update vouchertype_item set Size_Visible=1, color_visible=1, Size_VoucherTypeId=237, color_vouchertypeid=238 where vouchertype_id=19")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.EditorLineWithSizesOn", "quit")
        ' Switched back straight after the run, before the assertions, so a failed assertion
        ' cannot leave sizes on.
        Scalar("update vouchertype_item set Size_Visible=0, color_visible=0, Size_VoucherTypeId=0, color_vouchertypeid=0 where vouchertype_id=19")
        ' 3 × 120 = 360.
        Assert.Contains("ROWS: 1 TOTAL: 360", Output)
        Assert.Contains("AFTER SAVE: 1", Output)
    End Sub

    <Fact>
    Public Sub InvoiceIsPrintedInTheLayoutItsPrintTypePicks()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.PrintInvoice", "quit")
        ' The export's report is the one the print type picks, and its id parameter is the saved
        ' invoice's id.
        Assert.Contains("EXPORT: Report: Dsr_SaleTaxInvoicePrintLorveza | Parameters: |   id = " & FirstId, Output)
    End Sub

    <Fact>
    Public Sub InvoicePrintedWithoutPreviewIsPutOutByThePrinter()
        MakeData()
        ' Print without preview: a user's choice in Configuration (the invoice's settings row; off as seeded).
        Scalar("update vouchertype_trans set PrintWithoutPreview_Enabled=1 where vouchertype_id=200")
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "printed")
        ' Files already in the folder are kept, so only the one this run prints is counted.
        Dim Before As String() = If(IO.Directory.Exists(Folder), IO.Directory.GetFiles(Folder), {})
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.PrintWithoutPreview", "quit")
        Scalar("update vouchertype_trans set PrintWithoutPreview_Enabled=0 where vouchertype_id=200")
        Dim Printed As String() = If(IO.Directory.Exists(Folder), IO.Directory.GetFiles(Folder).Except(Before).ToArray, {})
        ' Exactly one file is new.
        Assert.Single(Printed)
        Assert.StartsWith("Report: Dsr_SaleTaxInvoicePrintLorveza" & vbLf & "Parameters:" & vbLf & "  id = " & FirstId, IO.File.ReadAllText(Printed(0)))
    End Sub

    <Fact>
    Public Sub InvoicesAreBrowsedFirstNextLastPrevious()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.Browse", "quit")
        ' FIRST, SECOND, THIRD, then back to SECOND, each on its own line in that order.
        Assert.Contains("AT: " & FirstNo & " FIRST" & vbLf & "AT: " & FirstNo + 1 & " SECOND" & vbLf & "AT: " & FirstNo + 2 & " THIRD" & vbLf & "AT: " & FirstNo + 1 & " SECOND", Output)
    End Sub

    <Fact>
    Public Sub PurchaseInvoiceTakesStockInAndCreditsTheSupplier()
        MakeData()
        ' Read before the run, so it is the number the purchase takes.
        Dim No As Long = NextNo(201)
        Dim Output As String = Run("login", "admin", "admin", "open", "Purchase Invoice", "call", "Invoice4Tests.PurchaseInvoice", "quit")
        Assert.Contains("SAVED: id=" & FirstId & " no=" & No, Output)
        ' Stock comes in as +10, positive for a purchase.
        Assert.Equal("10.0000", Scalar("select sum(Qty) from stocks where item_id in (@p0,@p1)", Widget, Gadget).ToString)
        ' The supplier's account is credited 10 × 120 = 1200, stored as -1200.
        Assert.Equal("-1200.0000", Scalar("select Amount from financials where coa_id=@p0", BetaCoa).ToString)
    End Sub

    <Fact>
    Public Sub SelectAllCountsTheListedInvoices()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SelectAllCounts", "quit")
        ' A line break follows, so a count such as '1 of 10' does not match.
        Assert.Contains("ALL: 1 of 1" & vbLf, Output)
    End Sub

    <Fact>
    Public Sub ListSearchFindsInvoicesAndApprovesTheSelected()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SearchAndApprove", "quit")
        Assert.DoesNotContain("ERROR", Output)
        ' Two invoices in compact mode, with the columns named as the screen sets them.
        Assert.Contains("FOUND: 2 Selected,saletaxm_id,saletaxd_id", Output)
        Assert.Contains("FOUND: 1 ref=SECOND", Output)
        ' The tick is a Boolean True, and the status bar counts 1.
        Assert.Contains("TICKED: True Boolean 1", Output)
        Assert.Contains("LINES: 2", Output)
        Assert.Equal("1", Scalar("select approved from saletax_m where ref_no='SECOND' and saletaxm_id>=@p0", FirstId).ToString)
        ' FIRST was not ticked, so its approved field stays empty.
        Assert.Equal("", Scalar("select approved from saletax_m where ref_no='FIRST' and saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    <Fact>
    Public Sub UserWithoutTheApprovalRightCannotApprove()
        MakeData()
        ' A user with admin's rights on the screens and no Approval value of his own.
        MakeUser("t_noapproval", "pw", Today.AddDays(30))
        Dim Output As String = Run("login", "t_noapproval", "pw", "open", "Sale Invoice", "call", "Invoice4Tests.SearchAndApprove", "quit")
        Assert.Contains("TICKED: True Boolean 1", Output)
        Assert.Contains("MSG: Don't have enough rights", Output)
        ' The approval is refused, and SECOND stays unapproved.
        Assert.Equal("", Scalar("select approved from saletax_m where ref_no='SECOND' and saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    <Fact>
    Public Sub TickedInvoicesAreUploadedAsPdfAndStopAtTheMessagingAccount()
        MakeData()
        ' A ten-digit number with no leading 0, so both invoices have a number to send to.
        Scalar("update customers set customer_cellno='3001234567' where customer_id=@p0", Alpha)
        ' The WhatsApp layout (206): a user's choice in the invoice's Setup tab.
        Scalar("update vouchertype_trans set PrintType_Id=206 where vouchertype_id=200")
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SendTickedByWhatsApp", "quit")
        Finally
            ' Restored in Finally; 60 is the print type this voucher type has otherwise.
            Scalar("update vouchertype_trans set PrintType_Id=60 where vouchertype_id=200")
        End Try
        Assert.DoesNotContain("ERROR", Output)
        ' One expiry message for each of the two invoices.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Output, "MSG: WA-Account Expired").Count)
        Assert.Contains("MSG: Finished sending", Output)
        Assert.Contains("STILL TICKED: 0", Output)
        ' Each uploaded (as the user the screen names) under its number.
        Dim Ftp As New Net.WebClient With {.Credentials = New Net.NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")}
        ' The second invoice's file, named by voucher type, company, fiscal year and number, holds
        ' the multiple-invoice layout.
        Assert.StartsWith("Report: Dsr_SaleTaxInvoicePrint_FenveRio_Multiple", Ftp.DownloadString("ftp://127.0.0.1/files/200-1-1-" & FirstNo + 1 & ".pdf"))
        ' Each carries its own invoice alone.
        For Each Ref In {"FIRST", "SECOND"}
            ' Each file is named by its own invoice's display number.
            Dim Pdf As String = Ftp.DownloadString("ftp://127.0.0.1/files/200-1-1-" & Scalar("select display_id from saletax_m where ref_no=@p0 and saletaxm_id>=@p1", Ref, FirstId) & ".pdf")
            ' Each PDF's Id parameter is its own invoice's id alone, not a list.
            Assert.Contains(vbLf & "  Id = " & Scalar("select saletaxm_id from saletax_m where ref_no=@p0 and saletaxm_id>=@p1", Ref, FirstId) & vbLf, Pdf)
            Assert.Contains(vbLf & "  PreviousBal = 0" & vbLf, Pdf)
        Next
    End Sub

    <Fact>
    Public Sub LinesAreAddedByScanCodeAndSeveralAtOnce()
        MakeData()
        ' A packing of 1 on both items, so a scanned piece counts as one.
        Scalar("update items_unit set packing='1' where item_id in (@p0,@p1)", Widget, Gadget)
        Scalar("insert into items_unit_scancodes (itemunitscancode_id, itemunit_id, scancode) values (@p0, @p1, '8964000000011')", NextId("items_unit_scancodes", "itemunitscancode_id"), WidgetPcs)
        ' Scanning on: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set BarcodeActive=1, ItemReScan_Action=1, AskOnQtyIncrement=1 where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.ScanAndAddMultiple", "quit")
        ' Set back after the run without a Try, so a run that throws leaves scanning on for later
        ' tests.
        Scalar("update vouchertype_trans set BarcodeActive=0, ItemReScan_Action=0, AskOnQtyIncrement=0 where vouchertype_id=200")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("MSG: Not Found", Output)
        ' Two scans of the same code made one line of quantity 2.
        Assert.Contains("SCANNED: 1 qty=2", Output)
        Assert.Contains("SAVED: id=" & FirstId & " mode=", Output)
        Assert.Equal("2", Scalar("select count(*) from saletax_d where saletaxm_id>=@p0", FirstId).ToString)
        ' The Widget line holds both scans, as -2.
        Assert.Equal("-2.0000", Scalar("select qty from saletax_d where item_id=@p0", Widget).ToString)
        ' 2 × 100 + 5 × 50 = 450.
        Assert.Equal("450.0000", Scalar("select Amount from financials where coa_id=@p0", AlphaCoa).ToString)
    End Sub

    <Fact>
    Public Sub LinesAreTakenFromADeliveryNote()
        MakeData()
        ' Lines from delivery notes: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set DetailLinked=1, DetailLinked_VoucherTypeId=202, StockEntries=0 where vouchertype_id=200")
        ' One run opens the Delivery Note first and saves a note, then the Sale Invoice that takes
        ' its line.
        Dim Output As String = Run("login", "admin", "admin", "open", "Delivery Note", "call", "Invoice4Tests.DeliveryNote", "open", "Sale Invoice", "call", "Invoice4Tests.LinesFromDeliveryNote", "quit")
        Scalar("update vouchertype_trans set DetailLinked=0, DetailLinked_VoucherTypeId=0, StockEntries=1 where vouchertype_id=200")
        Assert.Contains("LISTED: 2", Output)
        Assert.Contains("MSG: Already found", Output)
        Assert.Contains("ROWS: 1 TOTAL: 240", Output)
        ' The invoice is FirstId + 1, since the note took FirstId. Its line points through DcD_id
        ' to the note's Gadget line and keeps -4.
        Assert.Equal(Gadget & "/-4.0000", Scalar("select concat(d.item_id,'/',d.qty) from saletax_d d join saletax_d n on n.saletaxd_id=d.DcD_id where d.saletaxm_id=@p0", FirstId + 1))
        ' Only the note's 3 + 4 leave stock; the invoice, with StockEntries off, adds none.
        Assert.Equal("-7.0000", Scalar("select sum(Qty) from stocks where item_id in (@p0,@p1)", Widget, Gadget).ToString)
    End Sub

    <Fact>
    Public Sub InvoiceIsSettledAgainstTheReceiptOfItsParty()
        MakeData()
        ' A receipt of the customer (its rows go with the customer's account in MakeData).
        Dim Receipt As Long = NextId("vouchers_m", "voucher_id"), Detail As Long = NextId("vouchers_d", "voucher_id2+0"), No As Long = CLng(Scalar("select ifnull(max(display_id),0)+1 from vouchers_m where vouchertype_id=302"))
        Scalar("insert into vouchers_m (voucher_id, vouchertype_id, display_id, dated, companies_id, fiscalyear_id) values (@p0, 302, @p1, now(), 1, 1)", Receipt, No)
        ' The receipt credits Alpha 500 and debits cash 500. MakeData's cleanup finds the rows
        ' through these accounts.
        Scalar("insert into vouchers_d (voucher_id, voucher_id2, coa_id, amount, seq_id) values (@p0, @p1, @p3, -500, 1), (@p0, @p2, @p4, 500, 2)", Receipt, Detail, Detail + 1, AlphaCoa, CashCoa)
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SettleAgainstReceipt", "quit")
        Assert.Contains("AGAINST: Receipt Voucher # [" & No & "]", Output)
        Assert.Contains("= 500.00", Output)
        ' Line endings are normalised, so 'mode=' followed by a line break matches whether the
        ' output uses CR LF or LF.
        Assert.Contains("SAVED: mode=" & vbLf, Output.Replace(vbCr, ""))
        ' One settlement of 500, read back from the database.
        Assert.Contains("RELOADED: 1 500", Output)
        ' Against_mId is the receipt's party-side detail row (Detail), not the receipt's voucher
        ' id.
        Assert.Equal(FirstId & "/302/" & Detail & "/500.0000", Scalar("select concat(saletaxm_id,'/',Against_VoucherTypeId,'/',Against_mId,'/',amount) from saletax_m_settlement where saletaxm_id>=@p0", FirstId))
    End Sub

    <Fact>
    Public Sub SettlementAddedAndThenEditedKeepsTheEditedAmount()
        MakeData()
        Dim Receipt As Long = NextId("vouchers_m", "voucher_id"), Detail As Long = NextId("vouchers_d", "voucher_id2+0"), No As Long = CLng(Scalar("select ifnull(max(display_id),0)+1 from vouchers_m where vouchertype_id=302"))
        Scalar("insert into vouchers_m (voucher_id, vouchertype_id, display_id, dated, companies_id, fiscalyear_id) values (@p0, 302, @p1, now(), 1, 1)", Receipt, No)
        Scalar("insert into vouchers_d (voucher_id, voucher_id2, coa_id, amount, seq_id) values (@p0, @p1, @p3, -500, 1), (@p0, @p2, @p4, 500, 2)", Receipt, Detail, Detail + 1, AlphaCoa, CashCoa)
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SettleThenEdit", "quit")
        Assert.Contains("CALLED: Invoice4Tests.SettleThenEdit", Output)
        ' Only one settlement row, with the edited 300, not 500 or both.
        Assert.Equal("300.0000", Scalar("select group_concat(amount) from saletax_m_settlement where saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    <Fact>
    Public Sub SelectedInvoicesAreRenumberedTaggedGivenARepAndDeleted()
        MakeData()
        ' Makes the tag and rep entries the list actions pick.
        Dim Tag As Long = ListEntry(392, "Urgent"), Rep As Long = ListEntry(391, "Rep Ali")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.ListActions", "quit")
        Assert.Contains("MSG: Done", Output)
        Assert.Contains("MSG: Changed successfully", Output)
        Assert.Contains("MSG: Deleted successfully", Output)
        Assert.Contains("LEFT: 1 FIRST", Output)
        ' FIRST is renumbered 7 and carries the new tag and rep.
        Assert.Equal("FIRST/7/" & Tag & "/" & Rep, Scalar("select concat(ref_no,'/',display_id,'/',tag_id,'/',rep_id) from saletax_m where saletaxm_id>=@p0", FirstId))
        ' Its postings carry the new number 7 as their ref.
        Assert.Equal("7", Scalar("select distinct ref from financials where vouchertype_id=200 and m_id=@p0", FirstId).ToString)
        ' The list entries are removed here; DropData does not find them by name.
        Scalar("delete from customer_type where customertype_id in (@p0, @p1)", Tag, Rep)
    End Sub

    <Fact>
    Public Sub SelectedInvoicesAreKnockedOffAgainstTheCashBookOnce()
        MakeData()
        Scalar("insert into books (books_name, booktype_id, coa_id, companies_id, fiscalyear_id) values ('Cash Book', 1, @p0, 1, 1)", CashCoa)
        ' Knock-off against cash books: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set cashadj_booktype_id='1' where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.KnockOff", "quit")
        Scalar("update vouchertype_trans set cashadj_booktype_id='0' where vouchertype_id=200")
        Assert.Contains("Ref : FIRST", Output)
        ' Splitting on the message and skipping the first part leaves one part per occurrence;
        ' Single means exactly one refusal.
        Assert.Single(Output.Split({"Already knocked-off"}, StringSplitOptions.None).Skip(1))
        ' Both invoices knocked off once each, 120 apiece.
        Assert.Contains("KNOCKED: 120.00,120.00", Output)
        Assert.Equal("-120.0000/" & CashCoa & ",-120.0000/" & CashCoa, Scalar("select group_concat(concat(cash_adjusted,'/',CashCoa_Id) order by saletaxm_id) from saletax_m where saletaxm_id>=@p0", FirstId))
        ' The cash account holds 120 + 120.
        Assert.Equal("240.0000", Scalar("select sum(Amount) from financials where coa_id=@p0", CashCoa).ToString)
        Assert.Equal(0L, CLng(Scalar("select count(*) from financials where coa_id=@p0", AlphaCoa)))
    End Sub

    <Fact>
    Public Sub SizeAndColourMatrixAddsAndRewritesTheItemsLines()
        MakeData()
        ' Two sizes and two colours of their own lists, made fresh.
        Dim S As Long = ListEntry(237, "S"), M As Long = ListEntry(237, "M"), Red As Long = ListEntry(238, "Red"), Blue As Long = ListEntry(238, "Blue")
        ' Widget's sizes at 100 each, and both colours.
        Scalar("insert into items_sizes (item_id, size_id, discounted_price) values (@p0, @p1, 100), (@p0, @p2, 100); insert into items_colors (item_id, color_id) values (@p0, @p3), (@p0, @p4)", Widget, S, M, Red, Blue)
        ' Sizes and colours on: a user's choice in the item screen's Setup tab (list 19; off as seeded).
        Scalar("update vouchertype_item set Size_Visible=1, color_visible=1, Size_VoucherTypeId=237, color_vouchertypeid=238 where vouchertype_id=19")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SizeColorLines", "quit")
        Scalar("update vouchertype_item set Size_Visible=0, color_visible=0, Size_VoucherTypeId=0, color_vouchertypeid=0 where vouchertype_id=19")
        Assert.Contains("MSG: Incomplete Data", Output)
        ' See SizeColorLines: 5 pieces at 100 = 500.
        Assert.Contains("MATRIX: 3x3 qty=5 amount=500.00", Output)
        Assert.Contains("ROWS: 2 TOTAL: 500", Output)
        Assert.Contains("LOADED: qty=5", Output)
        ' Three lines after the edit, 6 × 100 = 600.
        Assert.Contains("EDITED: rows=3 total=600", Output)
        ' Ordered by size, then colour: S/Red 2, S/Blue 1, M/Blue 3, each negative as sold.
        Assert.Equal(S & "/" & Red & "/-2.0000," & S & "/" & Blue & "/-1.0000," & M & "/" & Blue & "/-3.0000", Scalar("select group_concat(concat(size_id,'/',color_id,'/',qty) order by size_id, color_id) from saletax_d where saletaxm_id>=@p0", FirstId))
        Assert.Equal("600.0000", Scalar("select Amount from financials where coa_id=@p0", AlphaCoa).ToString)
        ' -6, the six pieces out of stock.
        Assert.Equal("-6.0000", Scalar("select sum(Qty) from stocks where item_id in (@p0,@p1)", Widget, Gadget).ToString)
    End Sub

    <Fact>
    Public Sub LinesAreGivenTheirJobsAgainstADeliveryNote()
        MakeData()
        ' The delivery note's number, read before the run saves it.
        Dim No As Long = NextNo(202)
        ' Jobs against delivery notes: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set JobMultiple_Visible=1, Job_VoucherTypeId='202' where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Delivery Note", "call", "Invoice4Tests.DeliveryNote", "open", "Sale Invoice", "call", "Invoice4Tests.JobLines", "quit")
        Scalar("update vouchertype_trans set JobMultiple_Visible=0, Job_VoucherTypeId='0' where vouchertype_id=200")
        Assert.Contains("NO DOCUMENT: []", Output)
        Assert.Contains("JOB: Delivery Note # [" & No & "]", Output)
        ' Each line's job shows the note line's item and its quantity.
        Assert.Contains("JOBS: Inv4 Widget/3.0000,Inv4 Gadget/4.0000", Output)
        Assert.Contains("EDITING: Beam Inv4 Widget 3.0000", Output)
        Assert.Contains("LEFT: 1 Waft", Output)
        ' The remaining job belongs to the invoice (FirstId + 1), is Waft (1), points at note type
        ' 202, quantity 3, and its note line is Widget's.
        Assert.Equal("1/202/3.0000/" & Widget, Scalar("select concat(j.BeamWaft_Id,'/',j.Against_VoucherTypeId,'/',j.Job_Qty,'/',n.item_id) from saletax_d_jobs j join saletax_d d on d.saletaxd_id=j.saletaxd_id join saletax_d n on n.saletaxd_id=j.Job_SaleTaxdId where d.saletaxm_id=@p0", FirstId + 1))
        ' One job left after the delete.
        Assert.Equal(1L, CLng(Scalar("select count(*) from saletax_d_jobs where saletaxd_id in (select saletaxd_id from saletax_d where saletaxm_id>=@p0)", FirstId)))
    End Sub

    <Fact>
    Public Sub CourierSettlementImportIsShownByTheImportRightAndStopsAtTheWorkbookProvider()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.ImportTransportCheques", "quit")
        ' The order of the three lines must hold: the button is available, the cancelled import
        ' ends quietly, then the chosen file stops with this exception.
        Assert.Contains("BUTTON: True" & vbLf & "DONE IMPORT" & vbLf & "STOPPED: NotImplementedException OleDb is not implemented.", Output)
        Assert.Equal("999/999", Scalar("select concat(Order_ID,'/',Retained_Amount) from settlement_manifestcolumns where VoucherType_Id=200"))
    End Sub

    <Fact>
    Public Sub HeldInvoiceLosesItsPostingsUntilUnheld()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.HoldAndUnhold", "quit")
        ' Crimson with no postings and no stock while held.
        Assert.Contains("HELD: Crimson 0/0", Output)
        ' Two postings and one stock row return when unheld.
        Assert.Contains("UNHELD: DarkGray 2/1", Output)
        ' The invoice's hold_id is 0 after the unhold.
        Assert.Equal("0", Scalar("select hold_id from saletax_m where saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    <Fact>
    Public Sub TouchEntryAddsItemsByButtonsSavesAndPrints()
        MakeData()
        ' A counter category for the items' buttons, and the middleman entry the touch screen
        ' uses.
        Dim Counter As Long = ListEntry(234, "Counter") : ListEntry(235, "Table 1")
        ' Both items shown as touch buttons under that category.
        Scalar("update items set touch=1, itemscategory_id=@p0 where item_id in (@p1,@p2)", Counter, Widget, Gadget)
        Const Touch As String = "TouchScreen_Visible=1, EntryTab_Visible=0, Touch_FontName='Segoe UI', Touch_FontSize=10, Touch_ButtonWidth=120, Touch_ButtonHeight=50, ItemReScan_Action=1, AskOnQtyIncrement=1, SaveDirect_Enabled=1, Middleman_VoucherTypeId=235"
        ' Touch entry: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set " & Touch & " where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.TouchSale", "quit")
        ' Set back after the run; the font and button size are left as they are.
        Scalar("update vouchertype_trans set TouchScreen_Visible=0, EntryTab_Visible=1, ItemReScan_Action=0, AskOnQtyIncrement=0, SaveDirect_Enabled=0, Middleman_VoucherTypeId=0 where vouchertype_id=200")
        ' Two lines, 200, and the party filled by the touch screen.
        Assert.Contains("TOUCH: 2 200 Inv4 Alpha Stores", Output)
        Assert.Contains("EXPORT: Report: Dsr_SaleTaxInvoicePrintLorveza |", Output)
        ' Widget 1 and Gadget 2, negative, in item order.
        Assert.Equal("-1.0000,-2.0000", Scalar("select group_concat(qty order by item_id) from saletax_d where saletaxm_id>=@p0", FirstId))
        Assert.Equal("200.0000", Scalar("select Amount from financials where coa_id=@p0", AlphaCoa).ToString)
        ' 1 + 2 = 3 pieces out.
        Assert.Equal("-3.0000", Scalar("select sum(Qty) from stocks where item_id in (@p0,@p1)", Widget, Gadget).ToString)
    End Sub

    <Fact>
    Public Sub TouchSaleSharesItsSpecialDiscountOverItsLines()
        MakeData()
        Dim Counter As Long = ListEntry(234, "Counter") : ListEntry(235, "Table 1")
        Scalar("update items set touch=1, itemscategory_id=@p0 where item_id in (@p1,@p2)", Counter, Widget, Gadget)
        Scalar("update vouchertype_trans set TouchScreen_Visible=1, EntryTab_Visible=0, Touch_FontName='Segoe UI', Touch_FontSize=10, Touch_ButtonWidth=120, Touch_ButtonHeight=50, ItemReScan_Action=1, AskOnQtyIncrement=1, Middleman_VoucherTypeId=235 where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.TouchSaleWithDiscount", "quit")
        Scalar("update vouchertype_trans set TouchScreen_Visible=0, EntryTab_Visible=1, ItemReScan_Action=0, AskOnQtyIncrement=0, SaveDirect_Enabled=0, Middleman_VoucherTypeId=0 where vouchertype_id=200")
        Assert.Contains("CALLED: Invoice4Tests.TouchSaleWithDiscount", Output)
        ' The special discount split by amount: 20 on Widget, 10 on Gadget.
        Assert.Equal("-20.0000,-10.0000", Scalar("select group_concat(Disc_Rationalized order by item_id) from saletax_d where saletaxm_id>=@p0", FirstId))
    End Sub

    <Fact>
    Public Sub ItemHistoryListsTheItemsLinesOfThisVoucherType()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SidePanels", "quit")
        ' Two Widget lines plus the grid's new row in the Sale Invoice tab.
        Assert.Contains("HISTORY: Inv4 Widget Sale Invoice=3", Output)
        Assert.DoesNotContain("MSG:", Output)
    End Sub

    <Fact>
    Public Sub PrintingSendsTheInvoiceSmsThroughTheGateway()
        MakeData()
        ' Earlier runs' queued SMS rows to this number are removed, so the select below sees only
        ' this run's text.
        Scalar("delete from sms where number='03001234567' and message like '%: your invoice %'")
        ' SMS at print through the user's gateway: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set SmsAtPrint=1, SmsViaHTTP_Enabled=1, SmsViaGSM_Enabled=1, SmsGateway='http://127.0.0.1:8731/sms/send?to=@@1&text=@@2', PrintWithoutPreview_Enabled=1 where vouchertype_id=200")
        Dim LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "sms", "sms.log")
        Dim Before As Integer = If(IO.File.Exists(LogFile), IO.File.ReadAllLines(LogFile).Length, 0)
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.PrintWithSms", "quit")
        ' Switched back straight after the run, before the assertions.
        Scalar("update vouchertype_trans set SmsAtPrint=0, SmsViaHTTP_Enabled=0, SmsViaGSM_Enabled=0, SmsGateway='', PrintWithoutPreview_Enabled=0 where vouchertype_id=200")
        Assert.Contains("PRINTED: 03001234567", Output)
        ' The seeded text of SmsToSend_Id 4, filled in.
        Assert.Matches("^03001234567 .*: your invoice " & FirstNo & " of Rs 240 dated .+\.$", Scalar("select distinct concat(number,' ',message) from sms where number='03001234567' and message like '%: your invoice %'").ToString)
        ' The gateway's log has a new line with the number between tabs and the same text.
        Assert.Contains(IO.File.ReadAllLines(LogFile).Skip(Before), Function(L) L.Contains(vbTab & "03001234567" & vbTab) AndAlso L.Contains(": your invoice " & FirstNo & " of Rs 240 dated "))
    End Sub

    <Fact>
    Public Sub PartyLedgerBalanceAndAgingAreShown()
        MakeData()
        ' Aging and party history shown (the invoice's Setup tab; off as seeded) and the party's previous
        ' balance (the customer screen's "Prev.Bal in Trans."): a user's choices.
        Scalar("update vouchertype_trans set Aging_Visible=1, PartyHistory_Visible=1 where vouchertype_id=200")
        ' Alpha's previous balance is shown on a new invoice.
        Scalar("update customers set PrevBalanceInTrans_Visible=1 where customer_id=@p0", Alpha)
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.PartyLedgerAndAging", "quit")
        Scalar("update vouchertype_trans set Aging_Visible=0, PartyHistory_Visible=0 where vouchertype_id=200")
        ' No party, no ledger rows.
        Assert.Contains("NO PARTY: 0", Output)
        ' Previous balance 240 + 180 = 420, all of it 1~30 days, over two detail rows.
        Assert.Contains("PREVIOUS: 420 AGING: 420/420 DETAIL: 2 SHOWN: True", Output)
        ' One ledger row per invoice, by number, with the balance.
        Assert.Contains("LEDGER: " & FirstNo & "=240.00," & FirstNo + 1 & "=180.00 BALANCE: 420.00", Output)
        Assert.Contains("BALANCE READABLE: True", Output)
        ' The ledger report filtered on user 1's temporary rows.
        Assert.Contains("LEDGER PRINT: Dsr_LedgerAccWOchqDate {tmp_accledger.user_id}=1", Output)
    End Sub

    <Fact>
    Public Sub TickedInvoicesArePrintedTogether()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.PrintTicked", "quit")
        ' Both invoice ids in one selection formula.
        Assert.Contains("PRINTED: Dsr_SaleTaxInvoicePrintLorveza_Multiple {saletax_m.saletaxm_id} in [" & FirstId & "," & FirstId + 1 & "]", Output)
        ' Both flagged printed.
        Assert.Equal("1,1", Scalar("select group_concat(printed order by saletaxm_id) from saletax_m where saletaxm_id>=@p0", FirstId))
    End Sub

    <Fact>
    Public Sub WhatsAppOfAnInvoiceStopsAtTheExpiredAccount()
        MakeData()
        ' The WhatsApp layout (206): a user's choice in the invoice's Setup tab.
        Scalar("update vouchertype_trans set PrintType_Id=206 where vouchertype_id=200")
        ' The PDF the send writes for the second invoice, deleted first so the check below sees
        ' this run's file.
        Dim Pdf As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "200-1-1-" & FirstNo + 1 & ".pdf")
        IO.File.Delete(Pdf)
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.WhatsAppInvoice", "quit")
        Scalar("update vouchertype_trans set PrintType_Id=60 where vouchertype_id=200")
        ' One expiry after TEXT:, one after AS PDF:, one for the list send, then 'Finished
        ' sending', in that order.
        Assert.Contains("TEXT:" & vbLf & "MSG: WA-Account Expired" & vbLf & "AS PDF:" & vbLf & "MSG: WA-Account Expired" & vbLf & "PDF:" & vbLf & "MSG: WA-Account Expired" & vbLf & "MSG: Finished sending", Output)
        Assert.Contains("TICKED: True,False", Output)
        ' The PDF is written even though the send stops at the account.
        Assert.True(IO.File.Exists(Pdf))
    End Sub

    ' End to end, on the lists as shipped: a party saved in "Customers (invoices)", two
    ' items with an opening stock in "Items (invoices)", a sale of them; then the stock ledger,
    ' the stock balance and the party's ledger, each from its menu item.
    Public Shared Sub PartyItemsSaleAndReports()
        ' Walk Party is made in the customers screen, with its account made by that screen.
        Dim C As Frm_Customers3 = Screen(Of Frm_Customers3)()
        C.Tb_Add.PerformClick() : Pump()
        C.Txt_CustomerName.Text = "Walk Party"
        C.Tb_Save.PerformClick() : Pump()
        Dim I As Frm_Items3 = Screen(Of Frm_Items3)()
        For Each It As String() In {New String() {"Walk Item A", "100", "10"}, New String() {"Walk Item B", "200", "5"}}
            ' No node selected, so the new item is not put under an existing one.
            I.Tvw_COA.SelectedNode = Nothing : I.Tb_Add.PerformClick() : Pump()
            I.Txt_Name.Text = It(0) : I.Txt_UoM1.Text = "Each" : I.Txt_RetailPrice1.Text = It(1) : I.Txt_DiscPrice1.Text = It(1)
            ' The stock account is set by id and text directly, without picking.
            I.SlcMultiCombo_Coa.MyId = "15901" : I.SlcMultiCombo_Coa.MyText = "Stock in Trade"
            I.Tb_Save.PerformClick() : Pump()
            Press(I.Cmd_Refresh) : Pump()
            ' The item's node is found by its text, the name followed by ' ('.
            I.Tvw_COA.SelectedNode = I.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith(It(0) & " (")) : Pump()
            ' The opening balance tab opens the opening-stock dialog when Tb_AddItemsOpeningD is
            ' clicked below.
            I.Tab_Main.SelectedTab = I.Tab_Main.TabPages("Tab_OpeningBalance") : Pump()
            ' Qty is copied to a local so that each pass's handler gets its own item's quantity.
            Dim Qty As String = It(2)
            WhenReady(Function() Application.OpenForms.OfType(Of Frm_ItemsAddEdit3).Any(Function(D) D.Visible),
                      Sub()
                          Dim D As Frm_ItemsAddEdit3 = Application.OpenForms.OfType(Of Frm_ItemsAddEdit3).First(Function(X) X.Visible)
                          ' Opening stock at 50 per unit, in the first unit listed.
                          D.Txt_Qty.Text = Qty : D.Cmb_Unit.SelectedIndex = 0 : D.Txt_Rate.Text = "50" : D.Cmb_RateUnit.SelectedIndex = 0
                          D.Cmd_Ok.PerformClick()
                      End Sub)
            I.Tb_AddItemsOpeningD.PerformClick() : Pump()
        Next
        ' Walk Item A × 3 and Walk Item B × 2 at retail: 300 + 400 = 700.
        MakeInvoice(Screen(Of Frm_SaleTaxInvoice4)(), "Walk", "WALK-1", "Walk Item A:3", "Walk Item B:2")
        ' Item nodes are keyed 'C' followed by the item id.
        Dim Items As String() = {"C" & Scalar("select item_id from items where item_name='Walk Item A'"), "C" & Scalar("select item_id from items where item_name='Walk Item B'")}
        Dim L As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        Press(L.Cmd_Refresh)
        ' Both items ticked in the stock ledger's tree before the results are shown.
        For Each Id As String In Items : L.Tvw_COA.Nodes.Find(Id, True)(0).Checked = True : Next
        Press(L.Cmd_ShowResults)
        Dim B As rpt_TrialStock3 = Screen(Of rpt_TrialStock3)()
        Press(B.Cmd_Refresh)
        For Each Id As String In Items : B.Tvw_COA.Nodes.Find(Id, True)(0).Checked = True : Next
        ' The stock balance report at level 0.
        Press(B.Cmd_Level0Report)
        Dim P As rpt_LedgerCust = Screen(Of rpt_LedgerCust)()
        Press(P.Cmd_Refresh)
        ' The party's ledger by its account node, 'C' followed by its coa id.
        P.Tvw_COA.Nodes.Find("C" & Scalar("select customer_coaid from customers where customer_name='Walk Party'"), True)(0).Checked = True
        Press(P.Cmd_ShowLedger)
        ' The stock ledger rows as the report wrote them for user 1, per item by date.
        Console.WriteLine("STOCK LEDGER: " & Scalar("select group_concat(concat(i.item_name,' ',round(qty_in),'/',round(qty_out),'=',round(balance)) order by i.item_name, dated) from tmp_stkledgerserial t join items i on i.item_id=t.item_id where t.user_id=1"))
        Console.WriteLine("STOCK BALANCE: " & Scalar("select group_concat(concat(item_name,' ',round(BalQtyC)) order by item_name) from tmp_stktrialclosingonly where user_id=1"))
        Console.WriteLine("PARTY LEDGER: " & Scalar("select group_concat(concat(round(debit),'/',round(credit),'=',round(balance))) from tmp_accledger where user_id=1"))
    End Sub

    <Fact>
    Public Sub PartyAndItemsMadeInTheirScreensAreSoldAndReported()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers (invoices)", "open", "Items (invoices)", "open", "Sale Invoice",
                                       "open", "Stock Ledger", "open", "Stock Balance", "open", "Party Ledger", "call", "Invoice4Tests.PartyItemsSaleAndReports", "quit")
            Assert.Contains("ROWS: 2 TOTAL: 700", Output)
            ' A: 10 in, then 3 out leaves 7; B: 5 in, then 2 out leaves 3.
            Assert.Contains("STOCK LEDGER: Walk Item A 10/0=10,Walk Item A 0/3=7,Walk Item B 5/0=5,Walk Item B 0/2=3" & vbLf, Output)
            Assert.Contains("STOCK BALANCE: Walk Item A 7,Walk Item B 3" & vbLf, Output)
            ' One debit of 700 to the party.
            Assert.Contains("PARTY LEDGER: 700/0=700" & vbLf, Output)
        Finally
            ' The party and items made by name here are removed in Finally, since DropData knows
            ' only this class's own names.
            Scalar("delete from stocks where item_id in (select item_id from items where item_name like 'Walk Item %'); delete from financials where vouchertype_id=200 and m_id in (select saletaxm_id from saletax_m where ref_no='WALK-1'); " &
                   "delete from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where ref_no='WALK-1'); delete from saletax_m where ref_no='WALK-1'; delete from items_opening where item_id in (select item_id from items where item_name like 'Walk Item %'); " &
                   "delete from items_unit where item_id in (select item_id from items where item_name like 'Walk Item %'); delete from items where item_name like 'Walk Item %'; " &
                   "delete from coa where coa_id in (select customer_coaid from customers where customer_name='Walk Party'); delete from customers where customer_name='Walk Party'")
        End Try
    End Sub
    ' Two invoices listed, the second ticked and deleted there.
    Public Shared Sub DeleteTickedWithPostings()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "KEEP", "Widget:1")
        MakeInvoice(F, "Alpha", "GONE", "Gadget:2")
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        F.Cmd_ShowResults.PerformClick() : Pump()
        ' Only the second row, GONE, is ticked.
        F.Grd_Results.Rows(1).Cells("Selected").Value = True
        F.Tb_ActionDeleteSelected.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub TickedInvoiceIsDeletedWithItsPostings()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.DeleteTickedWithPostings", "quit")
        Assert.Contains("MSG: Deleted successfully", Output)
        Assert.Equal("KEEP", Scalar("select group_concat(ref_no) from saletax_m where saletaxm_id>=@p0", FirstId).ToString)
        ' Postings remain only for KEEP (FirstId).
        Assert.Equal(FirstId.ToString, Scalar("select group_concat(distinct m_id) from financials where vouchertype_id=200 and m_id>=@p0", FirstId).ToString)
        ' Stock remains only for KEEP.
        Assert.Equal(FirstId.ToString, Scalar("select group_concat(distinct m_id) from stocks where item_id in (@p0,@p1)", Widget, Gadget).ToString)
    End Sub

    ' A scan code typed in the barcode box and Enter, as the seed's re-scan action has it.
    Public Shared Sub ScanWithSeededAction()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        F.Tb_TxtItemsBarcode.Text = "8964000000011"
        ' One scan of the code with the seeded re-scan action.
        Key(F.Tb_TxtItemsBarcode, ChrW(13))
        Console.WriteLine("SCANNED: " & F.Grd_SaleTax.Rows.Count & " " & F.Grd_SaleTax.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Item / Product Name").Value & "=" & R.Cells(F.Qty_Caption).Value).FirstOrDefault)
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub ScanCodeAddsALineWithTheSeededReScanAction()
        MakeData()
        Scalar("insert into items_unit_scancodes (itemunitscancode_id, itemunit_id, scancode) values (@p0, @p1, '8964000000011')", NextId("items_unit_scancodes", "itemunitscancode_id"), WidgetPcs)
        ' Scanning on: a user's choice in the invoice's Setup tab (BarcodeActive; ItemReScan_Action as seeded).
        Scalar("update vouchertype_trans set BarcodeActive=1 where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.ScanWithSeededAction", "quit")
        Scalar("update vouchertype_trans set BarcodeActive=0 where vouchertype_id=200")
        Assert.DoesNotContain("MSG: Index was out of range", Output)
        ' One Widget line of 1.
        Assert.Contains("SCANNED: 1 Inv4 Widget=1", Output)
        Assert.Equal("-1.0000", Scalar("select group_concat(qty) from saletax_d where item_id=@p0", Widget).ToString)
    End Sub

    ' The entry tab's Insert From, as seeded (no voucher type to insert from); then the
    ' Setup tab names Delivery Note (InsertFrom_VoucherTypeId 202) and turns it on (InsertFrom_Visible 1).
    Public Shared Sub InsertFrom()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' As seeded, Insert From is not available, and nothing is clicked.
        Console.WriteLine("INSERT FROM: " & F.Tb_InsertFrom.Available)
        If F.Tb_InsertFrom.Available Then F.Tb_InsertFrom.PerformClick() : Pump()
        F.Tab_Main.SelectedTab = F.Tab_Setup : Pump(0.2)
        For Each Setting As String In {"InsertFrom_VoucherTypeId:202", "InsertFrom_Visible:1"}
            ' The Setup grid's row is found by its setting name in column 0, and its value cell in
            ' column 1 is made current.
            F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = Setting.Split(":"c)(0)).Cells(1)
            ' The answer is set up before the double-click opens the InputBox for the value.
            AnswerInput(Setting.Split(":"c)(1))
            ' A double-click on the Setup grid edits the current setting.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty})
            Pump(0.2)
        Next
        ' Closing the screen lets the next 'open' read the new setup.
        F.Close() : Pump()
    End Sub

    ' Delivery note 1 inserted into the sale invoice screen, opened again with the new setup.
    Public Shared Sub InsertFromDeliveryNote()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' The number of the delivery note to insert, typed in the box Insert From opens.
        AnswerInput("1")
        F.Tb_InsertFrom.PerformClick() : Pump()
        ' The button names its voucher type, and the note's ref, party and two lines come over.
        Console.WriteLine("INSERTED: " & F.Tb_InsertFrom.Text & " " & F.Txt_Ref.Text & " " & F.SlcMultiCombo_Customer.MyText & " " & F.Grd_SaleTax.Rows.Count)
    End Sub

    <Fact>
    Public Sub InsertFromIsOffUntilTheSetupNamesItsVoucherType()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Delivery Note", "call", "Invoice4Tests.DeliveryNote",
                                   "open", "Sale Invoice", "call", "Invoice4Tests.InsertFrom", "open", "Sale Invoice", "call", "Invoice4Tests.InsertFromDeliveryNote", "quit")
        ' Reset with no Try.
        Scalar("update vouchertype_trans set InsertFrom_Visible=0, InsertFrom_VoucherTypeId=0 where vouchertype_id=200")
        Assert.DoesNotContain("MSG:", Output)
        Assert.Contains("INSERT FROM: False", Output)
        ' Insert From names Delivery Note, with DN-1, Alpha and its 2 lines.
        Assert.Contains("INSERTED: Insert from Delivery Note DN-1 Inv4 Alpha Stores 2", Output)
    End Sub

    ' A line's item history, closed by its Close button; then the invoice takes a click.
    Public Shared Sub HistoryClosed()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "H-1", "Widget:2")
        ' Once its Load is through (the invoice's line listed in its voucher type's tab).
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ShowItemDetails4).Any(Function(D) D.Visible AndAlso D.Tab_History.TabPages.ContainsKey("200") AndAlso D.Tab_History.TabPages("200").Controls.OfType(Of DataGridView).Single.Rows.Count > 1),
                  Sub()
                      Dim D As Frm_ShowItemDetails4 = Application.OpenForms.OfType(Of Frm_ShowItemDetails4).First
                      Dim G As DataGridView = D.Tab_History.TabPages("200").Controls.OfType(Of DataGridView).First
                      ' The new row is left out, so only real lines' customers are listed.
                      Console.WriteLine("CUSTOMER: " & String.Join(",", G.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) R.Cells("Customer").Value)) & " shown=" & G.Visible)
                      ' Closed by its own Close button, not by Close().
                      D.tb_Close.PerformClick()
                  End Sub)
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        F.Tb_ItemHistory1.PerformClick() : Pump()
        ' Both the invoice and the main window must be enabled again, with no history form open.
        Console.WriteLine("AFTER: " & F.Enabled & " " & App.mdiMain.Enabled & " " & Application.OpenForms.OfType(Of Frm_ShowItemDetails4).Count)
        F.Tb_Add.PerformClick() : Pump()
        ' The invoice must take Add after the history closes.
        Console.WriteLine("ADDING: " & F.AddorEdit)
    End Sub

    <Fact>
    Public Sub ItemHistoryClosesBackToTheInvoiceAndShowsTheCustomer()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.HistoryClosed", "quit")
        Assert.DoesNotContain("MSG:", Output)
        Assert.Contains("CUSTOMER: Inv4 Alpha Stores shown=True", Output)
        Assert.Contains("AFTER: True True 0" & vbLf & "ADDING: Add", Output)
    End Sub

    ' A saved invoice's line opened in the line editor (Edit, then the line's Edit).
    Public Shared Sub EditSavedLine()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "E-1", "Widget:2")
        ' With one line, Edit opens that line's editor when Tb_EditD is clicked below.
        F.Tb_Edit.PerformClick() : Pump()
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                      Console.WriteLine("EDITING: " & D.SlcMultiCombo_Item.MyText & " " & D.Txt_Qty.Text)
                      D.Txt_Qty.Text = "3"
                      Leave(D.Txt_Qty)
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        ' The first line is current, so Edit of the lines opens it.
        F.Tb_EditD.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub LineOfASavedInvoiceIsEdited()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.EditSavedLine", "quit")
        ' Loading a saved line into the editor must not fail on a DBNull.
        Assert.DoesNotContain("MSG: Conversion from type 'DBNull'", Output)
        Assert.Contains("EDITING: Inv4 Widget 2", Output)
        Assert.Equal("-3.0000", Scalar("select group_concat(qty) from saletax_d where saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    ' A line added in the line editor and edited there again before the invoice is saved.
    Public Shared Sub EditUnsavedLine()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        ' A line added but not saved; the editor then opens it again.
        AddLine(F, "Widget", "2")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                      Console.WriteLine("EDITING: " & D.SlcMultiCombo_Item.MyText & " " & D.Txt_Qty.Text)
                      D.Txt_Qty.Text = "3"
                      Leave(D.Txt_Qty)
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        F.Tb_EditD.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub LineNotYetSavedIsEditedInTheLineEditor()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.EditUnsavedLine", "quit")
        Assert.DoesNotContain("MSG:", Output)
        Assert.Contains("EDITING: Inv4 Widget 2", Output)
        Assert.Equal("-3.0000", Scalar("select group_concat(qty) from saletax_d where saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    ' A line added at an exchange rate of 2 (Widget 120) and edited again before the save keeps its amount converted.
    Public Shared Sub EditUnsavedLineAtRate2()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        ' An exchange rate of 2, set before the line is added.
        F.Txt_ExchangeRate.Text = "2"
        AddLine(F, "Widget", "2")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                      D.Txt_Qty.Text = "3"
                      Leave(D.Txt_Qty)
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        F.Tb_EditD.PerformClick() : Pump()
        ' 3 × 120 × 2 = 720.
        Console.WriteLine("TOTAL: " & F.Txt_GrandTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub LineEditedAtAnExchangeRateKeepsItsAmountConverted()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.EditUnsavedLineAtRate2", "quit")
        Assert.DoesNotContain("MSG:", Output)
        ' The amount stays converted after the edit.
        Assert.Contains("TOTAL: 720", Output)
        Assert.Equal("720.0000", Scalar("select Amount from financials where coa_id=@p0", AlphaCoa).ToString)
    End Sub

    ' A line of Add Multiple saved, then the invoice edited and saved with no change.
    Public Shared Sub MultipleResaved()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        ' Two pieces given on Add Multiple's last row, Gadget, at 50 each.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_AddMultiple).Any(Function(D) D.Visible), Sub() MultipleQty(F, "2"))
        F.Tb_AddMultipleD.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        ' Edit then Save with no change must keep the amount.
        F.Tb_Edit.PerformClick() : Pump()
        Console.WriteLine("SHOWN: " & F.Txt_GrandTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub LinesOfAddMultipleKeepTheirAmountWhenShownAndResaved()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.MultipleResaved", "quit")
        Assert.Contains("SHOWN: 100", Output)
        ' The saved line's qty and two other quantity fields, kept as the first save wrote them.
        Assert.Equal("-2.0000/-1.0000/1.0000", Scalar("select concat(qty,'/',Qty3,'/',Qty4) from saletax_d where saletaxm_id>=@p0", FirstId).ToString)
        ' 2 × 50 = 100 on Alpha's account, unchanged by the second save.
        Assert.Equal("100.0000", Scalar("select Amount from financials where coa_id=@p0", AlphaCoa).ToString)
    End Sub

    ' The first of two lines deleted with the Delete of the line strip; the strip then shows the line left.
    Public Shared Sub DeleteLineInStrip()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        AddLine(F, "Widget", "1") : AddLine(F, "Gadget", "2")
        ' The first line is current before Delete, with time for the strip to show it.
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name") : Pump(1)
        Click(F.Tb_DeleteD) : Pump(1)
        ' One line left, Gadget, and the strip now shows it.
        Console.WriteLine("LEFT: " & F.Grd_SaleTax.Rows(0).Cells("Item / Product Name").Value & " " & F.Grd_SaleTax.Rows.Count & " STRIP: " & F.SlcMultiCombo_ItemAddbyBarcode.MyText)
    End Sub

    <Fact>
    Public Sub LineDeletedInTheStripLeavesNoError()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.DeleteLineInStrip", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LEFT: Inv4 Gadget 1 STRIP: Inv4 Gadget", Output)
    End Sub

    ' Job 2 turned on in the invoice's Setup tab (off as seeded), the screen closed.
    Public Shared Sub Job2On()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tab_Main.SelectedTab = F.Tab_Setup : Pump(0.2)
        ' Job2_Visible is found by its name in the Setup grid.
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "Job2_Visible").Cells(1)
        AnswerInput("1")
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty})
        Pump(0.2)
        F.Close() : Pump()
    End Sub

    <Fact>
    Public Sub LineNotYetSavedIsEditedInTheLineEditorWithJob2On()
        MakeData()
        ' Two opens in one run: Setup first, then a fresh screen with Job 2 on.
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.Job2On", "open", "Sale Invoice", "call", "Invoice4Tests.EditUnsavedLine", "quit")
        ' Switched back straight after the run.
        Scalar("update vouchertype_trans set Job2_Visible=0 where vouchertype_id=200")
        Assert.DoesNotContain("MSG:", Output)
        Assert.Contains("EDITING: Inv4 Widget 2", Output)
        Assert.Equal("-3.0000", Scalar("select group_concat(qty) from saletax_d where saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    ' A saved invoice of three lines, Edit, its middle line deleted in the line strip, then Save.
    Public Shared Sub DeleteLineInStripOnEdit()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Widget 1, Gadget 2, Widget 3: 120 + 120 + 360 = 600.
        MakeInvoice(F, "Alpha", "PO-48", "Widget:1", "Gadget:2", "Widget:3")
        F.Tb_Edit.PerformClick() : Pump()
        ' The middle line, Gadget, is current before the delete.
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(1).Cells("Item / Product Name") : Pump(1)
        Click(F.Tb_DeleteD) : Pump(1)
        ' The strip shows the line now current, Widget, and the total drops to 480.
        Console.WriteLine("STRIP: " & F.SlcMultiCombo_ItemAddbyBarcode.MyText & " TOTAL: " & F.Txt_GrandTotal.Text)
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: mode=" & F.AddorEdit & " rows=" & F.Grd_SaleTax.Rows.Count)
    End Sub

    <Fact>
    Public Sub LineDeletedInTheStripOnEditIsLeftAndSaved()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.DeleteLineInStripOnEdit", "quit")
        Assert.DoesNotContain("MSG:", Output)
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("STRIP: Inv4 Widget TOTAL: 480", Output)
        ' Two lines after the save.
        Assert.Contains("SAVED: mode= rows=2", Output)
        ' The lines of 1 and 3 Widgets, in order.
        Assert.Equal("-1.0000,-3.0000", Scalar("select group_concat(qty order by seq_id) from saletax_d where saletaxm_id>=@p0", FirstId))
        Assert.Equal("480.0000", Scalar("select Amount from financials where coa_id=@p0", AlphaCoa).ToString)
    End Sub

    ' The invoice's Hide Menu hides the main window's side menu, and Show Menu gives it back.
    Public Shared Sub HideAndShowMenu()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        For I As Integer = 1 To 2
            Press(F.Cmd_ShowMenu)
            Console.WriteLine("MENU: " & F.Cmd_ShowMenu.Text & " " & App.mdiMain.Cmd_Quit.Visible)
        Next
    End Sub

    <Fact>
    Public Sub HideMenuHidesTheSideMenuAndShowMenuGivesItBack()
        ' The first press hides the menu (text Show Menu, Quit hidden); the second gives it back.
        Assert.Contains("MENU: Show &Menu False" & vbLf & "MENU: Hide &Menu True" & vbLf, Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.HideAndShowMenu", "quit"))
    End Sub

    ' A purchase and a sale of part of its stock, each saved and closed; then the purchase,
    ' shown again in its screen, deleted.
    Public Shared Sub BuyAndClose()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Beta", "B-63", "Widget:10")
        F.Close() : Pump()
    End Sub

    Public Shared Sub SellAndClose()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "S-63", "Widget:3")
        F.Close() : Pump()
    End Sub

    Public Shared Sub DeleteShown()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("SHOWN: " & F.Txt_Ref.Text)
        Answers.Enqueue(MsgBoxResult.Yes)
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub DeletedPurchaseIsNoLongerInTheCostOfTheSale()
        MakeData()
        ' Balances recalculated at every save and delete: a user's choice in the invoices' Setup tab (off as seeded).
        Scalar("update vouchertype_trans set UpdateBalanceAtEveryTransaction=1 where vouchertype_id in (200,201)")
        ' Three screens in one run: the purchase, the sale, then the purchase again to delete it.
        Dim Output As String = Run("login", "admin", "admin", "open", "Purchase Invoice", "call", "Invoice4Tests.BuyAndClose", "open", "Sale Invoice", "call", "Invoice4Tests.SellAndClose",
                                   "open", "Purchase Invoice", "call", "Invoice4Tests.DeleteShown", "quit")
        ' Set back after the run.
        Scalar("update vouchertype_trans set UpdateBalanceAtEveryTransaction=0 where vouchertype_id in (200,201)")
        ' The purchase is the last of its type, so Move_Last shows it.
        Assert.Contains("SHOWN: B-63", Output)
        Assert.Contains("MSG: Deleted successfully", Output)
        ' With the purchase deleted, the sale line's cost is 0.
        Assert.Equal("0.0000", Scalar("select cost from saletax_d where saletaxm_id>=@p0", FirstId).ToString)
    End Sub

    ' A saved line whose attrib1 holds no date (the touch entry saves none) is shown.
    Public Shared Sub LineWithoutDateShown()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "NODATE", "Widget:2")
        ' attrib1 is emptied on the saved line, so the reload below finds a line with no date.
        Scalar("update saletax_d set attrib1='' where saletaxm_id=@p0", F.Txt_Id.Text)
        ' Move_Last reads the invoice back from the database, with the empty field.
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("SHOWN: " & F.Grd_SaleTax.Rows.Count & " " & F.Txt_Ref.Text)
    End Sub

    <Fact>
    Public Sub LineWithoutADateIsShown()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.LineWithoutDateShown", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("SHOWN: 1 NODATE", Output)
    End Sub

    ' With the navigation bar off, an invoice is found by its reference.
    Public Shared Sub FindByRef()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        MakeInvoice(F, "Alpha", "R-1", "Widget:1")
        MakeInvoice(F, "Alpha", "R-2", "Gadget:1")
        AnswerInput("R-1")
        ' With the navigation bar off, Find is the way to reach an invoice; the ref is answered
        ' above.
        F.Tb_find.PerformClick() : Pump()
        Console.WriteLine("FOUND: " & F.Txt_Ref.Text)
    End Sub

    <Fact>
    Public Sub InvoiceIsFoundByItsReferenceWithTheNavigationBarOff()
        MakeData()
        ' The navigation bar is off, and Find searches by id or ref.
        Scalar("update vouchertype_trans set NavigationBar_Visible=0, find_idref=1 where vouchertype_id=200")
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.FindByRef", "quit")
        Finally
            ' Restored in Finally.
            Scalar("update vouchertype_trans set NavigationBar_Visible=1, find_idref=0 where vouchertype_id=200")
        End Try
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("FOUND: R-1", Output)
    End Sub

    ' The strip's only line deleted, then the line type changed and left (no line is current).
    Public Shared Sub TransTypeLeftWithNoLine()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        PickFrom(F.SlcMultiCombo_ItemAddbyBarcode, "Widget")
        ' The only line is made current before the delete.
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name") : Pump(1)
        Click(F.Tb_DeleteD) : Pump(1)
        ' Return is chosen in the type box with no line current.
        F.Tb_CmbTransType.SelectedItem = "Return"
        ' Leaving the box must not touch a line that is gone.
        Leave(F.Tb_CmbTransType)
        Console.WriteLine("LINES: " & F.Grd_SaleTax.Rows.Count)
    End Sub

    <Fact>
    Public Sub TransTypeLeftWithNoLineLeavesNoError()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.TransTypeLeftWithNoLine", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LINES: 0", Output)
    End Sub

    ' A line picked in the strip given 10% discount there, then a second item picked.
    Public Shared Sub StripDiscountThenNextItem()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        PickFrom(F.SlcMultiCombo_ItemAddbyBarcode, "Widget")
        F.Tb_TxtItemsDiscPercent.Text = "10"
        Leave(F.Tb_TxtItemsDiscPercent)
        PickFrom(F.SlcMultiCombo_ItemAddbyBarcode, "Gadget")
        Console.WriteLine("DISC: " & String.Join(",", F.Grd_SaleTax.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Item / Product Name").Value & "=" & R.Cells("Disc.%").Value & "/" & R.Cells("Disc. Value").Value)))
    End Sub

    <Fact>
    Public Sub NextItemInTheStripTakesNoDiscountOfTheLineBefore()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.StripDiscountThenNextItem", "quit")
        ' Widget keeps its 10% discount.
        Assert.Contains("DISC: Inv4 Widget=10/", Output)
        ' Gadget starts with 0% and 0, not Widget's discount.
        Assert.Contains(",Inv4 Gadget=0/0" & vbLf, Output)
    End Sub

    ' A touch sale of one item edited, its line deleted, then Down in the touch quantity box.
    Public Shared Sub TouchDownAfterLineDeleted()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_AddTouch.PerformClick() : Pump()
        ' One Widget button press, saved at once.
        F.Tab_TouchItems.TabPages(0).Controls(0).Controls.OfType(Of Button).First.PerformClick() : Pump()
        F.Tb_SaveTouch.PerformClick() : Pump()
        F.Tb_EditTouch.PerformClick() : Pump()
        F.Grd_SaleTax_Touch.CurrentCell = F.Grd_SaleTax_Touch.Rows(0).Cells("Item / Product Name") : Pump(0.5)
        Click(F.Tb_DeleteD_Touch) : Pump(0.5)
        ' Raises KeyUp with Down in the touch quantity box after the only line is deleted.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Tb_Touch_Txt_Qty, {New KeyEventArgs(Keys.Down)})
        ' Counts only the visible rows, which must be 0.
        Console.WriteLine("SHOWN: " & F.Grd_SaleTax_Touch.Rows.GetRowCount(DataGridViewElementStates.Visible))
    End Sub

    <Fact>
    Public Sub TouchLineDeletedOnEditLeavesNoErrorOnDown()
        MakeData()
        ' See TouchEntryAddsItemsByButtonsSavesAndPrints.
        Dim Counter As Long = ListEntry(234, "Counter") : ListEntry(235, "Table 1")
        Scalar("update items set touch=1, itemscategory_id=@p0 where item_id in (@p1,@p2)", Counter, Widget, Gadget)
        ' Touch entry: a user's choice in the invoice's Setup tab (off as seeded).
        Scalar("update vouchertype_trans set TouchScreen_Visible=1, EntryTab_Visible=0, Touch_FontName='Segoe UI', Touch_FontSize=10, Touch_ButtonWidth=120, Touch_ButtonHeight=50, ItemReScan_Action=1, AskOnQtyIncrement=1, Middleman_VoucherTypeId=235 where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.TouchDownAfterLineDeleted", "quit")
        Scalar("update vouchertype_trans set TouchScreen_Visible=0, EntryTab_Visible=1, ItemReScan_Action=0, AskOnQtyIncrement=0, Middleman_VoucherTypeId=0 where vouchertype_id=200")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SHOWN: 0", Output)
    End Sub

    ' The strip's item list, where the setup lists items and classes together (PostableItem_Visible 2).
    Public Shared Sub StripListOfItemsAndClasses()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        ' 'Inv4' matches both items.
        F.SlcMultiCombo_ItemAddbyBarcode.MyText = "Inv4"
        ' Opening the list fills its Table without picking.
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.SlcMultiCombo_ItemAddbyBarcode, Nothing)
        ' Each row's Name, as listed.
        Console.WriteLine("LISTED: " & String.Join(",", F.SlcMultiCombo_ItemAddbyBarcode.Table.Rows.Cast(Of DataRow).Select(Function(R) R("Name"))))
    End Sub

    <Fact>
    Public Sub StripListsItemsAndClassesTogether()
        MakeData()
        ' 2 lists items and classes together.
        Scalar("update vouchertype_trans set PostableItem_Visible=2 where vouchertype_id=200")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.StripListOfItemsAndClasses", "quit")
        ' Restored to 1.
        Scalar("update vouchertype_trans set PostableItem_Visible=1 where vouchertype_id=200")
        ' Both items, tagged [ITM].
        Assert.Contains("LISTED: [ITM] Inv4 Widget,[ITM] Inv4 Gadget", Output)
    End Sub

    ' An item without sizes or colours picked in the strip, with sizes and colours on.
    Public Shared Sub StripItemWithoutSizes()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        PickFrom(F.SlcMultiCombo_ItemAddbyBarcode, "Widget")
        Console.WriteLine("PICKED: " & F.SlcMultiCombo_ItemAddbyBarcode.MyText & " " & F.Grd_SaleTax.Rows.Count)
    End Sub

    <Fact>
    Public Sub StripItemWithoutSizesLeavesNoError()
        MakeData()
        ' Sizes and colours on, while Widget has none.
        Scalar("update vouchertype_item set Size_Visible=1, color_visible=1, Size_VoucherTypeId=237, color_vouchertypeid=238 where vouchertype_id=19")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.StripItemWithoutSizes", "quit")
        Scalar("update vouchertype_item set Size_Visible=0, color_visible=0, Size_VoucherTypeId=0, color_vouchertypeid=0 where vouchertype_id=19")
        Assert.DoesNotContain("ERROR:", Output)
        ' The item is picked, but no line is added for it.
        Assert.Contains("PICKED: Inv4 Widget 0", Output)
    End Sub

    ' A line of Widget picked in the strip and given a quantity of 0 there; then the strip's unit,
    ' discount and tax boxes are left.
    Public Shared Sub LeaveStripBoxesWithZeroQty()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        PickFrom(F.SlcMultiCombo_ItemAddbyBarcode, "Widget")
        ' The strip's quantity of 0, then leaving it.
        F.Tb_TxtItemsQtyC.Text = "0"
        Leave(F.Tb_TxtItemsQtyC)
        ' Each box is left in turn, and the line is read after each.
        For Each Box As Control In New Control() {F.Cmb_Units, F.Cmb_UnitRate, F.Tb_TxtItemsDiscPercent, F.Tb_TxtItemsDisc2Percent, F.Tb_TxtItemsTaxPercent}
            Leave(Box)
            Console.WriteLine("LEFT " & Box.Name & " " & Box.Visible & ": " & CStr(F.Grd_SaleTax.Rows(0).Cells("Total Pcs").Value) & " " & CStr(F.Grd_SaleTax.Rows(0).Cells("Rate/Pc").Value))
        Next
    End Sub

    <Fact>
    Public Sub LeavingTheStripBoxesOfALineOfNoPiecesGivesItNoRatePerPiece()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.LeaveStripBoxesWithZeroQty", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.DoesNotContain("UNHANDLED:", Output)
        ' With 0 pieces the rate per piece is 0 and not a division by zero.
        Assert.Contains("LEFT Cmb_Units True: 0 0" & vbLf, Output)
        Assert.Contains("LEFT Tb_TxtItemsTaxPercent True: 0 0" & vbLf, Output)
    End Sub

    ' A line of Widget whose quantity is still empty, given a discount per piece (first and second).
    Public Shared Sub DiscountPerPieceWithoutQty()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                      PickFrom(D.SlcMultiCombo_Item, "Widget")
                      ' The quantity is left empty before the discounts per piece.
                      D.Txt_Qty.Text = "" : Leave(D.Txt_Qty)
                      ' 5 off per piece, with no quantity.
                      D.Txt_DiscPerPc.Text = "5" : Leave(D.Txt_DiscPerPc)
                      ' A second discount of 5 on the rate.
                      D.Txt_Disc2OnRate.Text = "5" : Leave(D.Txt_Disc2OnRate)
                      ' Rate 120 stays; with no quantity both discounts come to 0/0.
                      Console.WriteLine("DISC: " & D.Txt_Rate.Text & " " & D.Txt_DiscValue.Text & "/" & D.Txt_DiscPercent.Text & " " & D.Txt_Disc2Value.Text & "/" & D.Txt_Disc2Percent.Text)
                      D.Close()
                  End Sub)
        F.Tb_AddD.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub DiscountPerPieceOnALineWithoutQuantityLeavesNoError()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.DiscountPerPieceWithoutQty", "quit")
        Assert.DoesNotContain("MSG:", Output)
        Assert.Contains("DISC: 120 0/0 0/0", Output)
    End Sub

    ' A purchase contract of 100 for Beta Mills, made in its screen.
    Public Shared Sub ContractForBeta()
        Dim F As Frm_PurchaseContract = Screen(Of Frm_PurchaseContract)()
        F.Tb_Add.PerformClick() : Pump()
        ' The party is set by id and text directly.
        F.SlcMultiCombo_Party.MyId = Scalar("select customer_id from customers where customer_name='Inv4 Beta Mills'") : F.SlcMultiCombo_Party.MyText = "Inv4 Beta Mills"
        ' A contract of 100 weight at 50.
        F.Txt_Wt.Text = "100" : F.Txt_Rate.Text = "50"
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    ' 2 Pcs of Widget bought against Beta's contract; then the contract list of the next line.
    Public Shared Sub PurchaseAgainstContract()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Beta")
        ' The first pass adds and saves 2 Widgets; the second only reads the contract list.
        For Each Last As Boolean In {False, True}
            WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                      Sub()
                          Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                          PickFrom(D.SlcMultiCombo_Item, "Widget")
                          ' An empty text picks the first contract listed, Beta's.
                          PickFrom(D.SlcMultiCombo_Contract, "")
                          If Last Then
                              ' Each listed contract's delivered and balance weight.
                              Console.WriteLine("CONTRACT: " & String.Join(",", D.SlcMultiCombo_Contract.Table.Rows.Cast(Of DataRow).Select(Function(R) R("Delivered Wt.") & "/" & R("Balance Wt."))))
                              D.Close()
                          Else
                              D.Txt_Qty.Text = "2" : Leave(D.Txt_Qty)
                              D.Cmd_Save.PerformClick()
                          End If
                      End Sub)
            F.Tb_AddD.PerformClick() : Pump()
            ' After the first pass the invoice is saved and a new one is started for Beta.
            If Not Last Then F.Tb_Save.PerformClick() : Pump() : F.Tb_Add.PerformClick() : Pump() : PickFrom(F.SlcMultiCombo_Customer, "Beta")
        Next
    End Sub

    <Fact>
    Public Sub ContractDeliveredWeightCountsEachLineOnceWhateverTheItemsUnits()
        MakeData()
        ' Pcs weighs 0.5, Box 6; only the Pcs weight counts for 2 pieces.
        Scalar("update items_unit set weight=0.5 where itemunit_id=@p0", WidgetPcs) : Scalar("update items_unit set weight=6 where itemunit_id=@p0", WidgetBox)
        ' Purchases are made against contracts of type 507.
        Scalar("update vouchertype_trans set Contract_VouchertypeId=507 where vouchertype_id=201")
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Purchase Contracts", "call", "Invoice4Tests.ContractForBeta", "open", "Purchase Invoice", "call", "Invoice4Tests.PurchaseAgainstContract", "quit")
        Finally
            Scalar("update vouchertype_trans set Contract_VouchertypeId=0 where vouchertype_id=201")
            ' The contract is removed here; DropData does not find it.
            Scalar("delete from contract where party_id=@p0", Beta)
        End Try
        ' Delivered 2 × 0.5 = 1, balance 100 - 1 = 99.
        Assert.Contains("CONTRACT: 1.00/99.00", Output)
    End Sub

    ' A line of 10 Widget at 120 given a first discount of 10%, then a second discount of 108
    ' typed as a value, then as 10.8 per piece.
    Public Shared Sub SecondDiscountAfterFirst()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).First(Function(X) X.Visible)
                      PickFrom(D.SlcMultiCombo_Item, "Widget")
                      ' 10 Widgets at 120, 1200.
                      D.Txt_Qty.Text = "10" : Leave(D.Txt_Qty)
                      ' 10% first: 120 off, 1080 left.
                      D.Txt_DiscPercent.Text = "10" : Leave(D.Txt_DiscPercent)
                      ' A second discount of 108 on 1080 is 10%.
                      D.Txt_Disc2Value.Text = "108" : Leave(D.Txt_Disc2Value)
                      ' Write, not WriteLine: the rest of the line follows below.
                      Console.Write("DISC2: " & CDbl(D.Txt_DiscValue.Text) & " " & CDbl(D.Txt_Disc2Percent.Text))
                      ' 10.8 per piece × 10 = 108 again, 10%.
                      D.Txt_Disc2OnRate.Text = "10.8" : Leave(D.Txt_Disc2OnRate)
                      Console.WriteLine(" " & CDbl(D.Txt_Disc2Value.Text) & "/" & CDbl(D.Txt_Disc2Percent.Text))
                      D.Close()
                  End Sub)
        F.Tb_AddD.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub SecondDiscountPercentIsTakenAfterTheFirstDiscount()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.SecondDiscountAfterFirst", "quit")
        Assert.DoesNotContain("MSG:", Output)
        ' The first discount is 120; the second is 10% of what the first leaves.
        Assert.Contains("DISC2: 120 10 108/10", Output)
    End Sub

    ' On a machine whose dates are written day first, the linked-document dialog listed with an
    ' expiry from the 25th of March.
    Public Shared Sub ExpiryFilterOnADayFirstMachine()
        ' A culture with dates day first, for this run's thread.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit_Dc4).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit_Dc4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit_Dc4).First
                      ' A day of the month that no month number can be, so reading it month first
                      ' would show.
                      D.Dt_ExpiryFrom.Value = New Date(2026, 3, 25) : D.Dt_ExpiryFrom.Checked = True
                      ' The note lines from that expiry on.
                      D.Cmd_ShowResults.PerformClick()
                      Console.WriteLine("LISTED: " & D.Grd_UnInvoicedDCs.Rows.Count)
                      D.Cancel.PerformClick()
                  End Sub)
        F.Tb_AddD.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub ExpiryFilterOfLinkedLinesWorksOnADayFirstMachine()
        MakeData()
        Scalar("update vouchertype_trans set DetailLinked=1, DetailLinked_VoucherTypeId=202, StockEntries=0 where vouchertype_id=200")
        Dim Output As String
        Try
            ' Lines from delivery notes on, so the dialog opens.
            Output = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.ExpiryFilterOnADayFirstMachine", "quit")
        Finally
            ' Restored in Finally.
            Scalar("update vouchertype_trans set DetailLinked=0, DetailLinked_VoucherTypeId=0, StockEntries=1 where vouchertype_id=200")
        End Try
        Assert.DoesNotContain("MSG:", Output)
        ' No note line matches, and the date raises no message.
        Assert.Contains("LISTED: 0", Output)
    End Sub

    ' Widget, whose tax goes by its weight, picked in the line strip; then its line's weight and tax.
    Public Shared Sub StripLineTaxedByWeight()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        PickFrom(F.SlcMultiCombo_ItemAddbyBarcode, "Widget")
        ' The unit's caption is the quantity caption followed by ' Unit'.
        Console.WriteLine("TAXED: " & F.Grd_SaleTax.Rows.Count & " " & F.Grd_SaleTax.Rows(0).Cells(F.Qty_Caption & " Unit").Value & " " & CDbl(F.Grd_SaleTax.Rows(0).Cells("Net Wt").Value) & " x " & CDbl(F.Grd_SaleTax.Rows(0).Cells("Tax / Weight").Value) & " = " & CDbl(F.Grd_SaleTax.Rows(0).Cells("Tax Value").Value))
    End Sub

    <Fact>
    Public Sub LineTaxedByWeightIsAddedWhenTheWeightColumnHasItsOwnCaption()
        MakeData()
        ' Tax by weight: 2 a kilo, on Widget's piece of 3 kilos (the item screen's fields).
        Scalar("update items set TaxMethod_Id='1', Tax_Multiplier=2 where item_id=@p0", Widget)
        ' A piece of 3 kilos.
        Scalar("update items_unit set weight=3 where itemunit_id=@p0", WidgetPcs)
        ' The weight column's caption: a user's choice in the item screen's Setup tab (list 19).
        Scalar("update vouchertype_item set Weight_Caption='Net Wt' where vouchertype_id=19")
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.StripLineTaxedByWeight", "quit")
        Finally
            ' Restored in Finally.
            Scalar("update vouchertype_item set Weight_Caption='Weight' where vouchertype_id=19")
        End Try
        Assert.DoesNotContain("MSG:", Output)
        Assert.DoesNotContain("ERROR:", Output)
        ' One line: 3 × 2 = 6 tax.
        Assert.Contains("TAXED: 1 Pcs 3 x 2 = 6" & vbLf, Output)
    End Sub

    ' Add Multiple of the lines: the items listed, Gadget's row given 2, taken (a dialog left open
    ' by an error is closed, as a user closes it).
    Public Shared Sub MultipleWithOwnWeightCaption()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_AddMultiple).Any(Function(D) D.Visible),
                  Sub()
                      ' Even if MultipleQty throws, the Finally closes the dialog, so the run goes
                      ' on.
                      Try
                          MultipleQty(F, "2")
                      Finally
                          ' Every visible Add Multiple dialog is closed.
                          For Each D As Frm_SaleTaxInvoice4_AddMultiple In Application.OpenForms.OfType(Of Frm_SaleTaxInvoice4_AddMultiple).Where(Function(X) X.Visible).ToList
                              D.Close()
                          Next
                      End Try
                  End Sub)
        F.Tb_AddMultipleD.PerformClick() : Pump()
        ' The lines and total after the dialog.
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
    End Sub

    <Fact>
    Public Sub AddMultipleAddsLinesWhenTheWeightColumnHasItsOwnCaption()
        MakeData()
        ' The weight column's caption: a user's choice in the item screen's Setup tab (list 19).
        Scalar("update vouchertype_item set Weight_Caption='Net Wt' where vouchertype_id=19")
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.MultipleWithOwnWeightCaption", "quit")
        Finally
            Scalar("update vouchertype_item set Weight_Caption='Weight' where vouchertype_id=19")
        End Try
        Assert.DoesNotContain("UNHANDLED:", Output)
        ' The three item units listed.
        Assert.Contains("LISTED: 3" & vbLf, Output)
        ' Gadget 2 × 50 = 100.
        Assert.Contains("ROWS: 1 TOTAL: 100" & vbLf, Output)
    End Sub

    ' Widget in two cells of the size/colour matrix, saved into the lines (a dialog left open by an
    ' error is closed, as a user closes it).
    Public Shared Sub MatrixWithOwnWeightCaption()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_SizeColor).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4_SizeColor = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4_SizeColor).First
                      ' A throw in the matrix must not leave the dialog open.
                      Try
                          PickFrom(D.SlcMultiCombo_Item, "Widget")
                          MatrixQty(D, 0, 1, "2")
                          MatrixQty(D, 1, 2, "3")
                          Pump(0.5)
                          D.Cmd_Save.PerformClick()
                      Finally
                          ' Closed only if still on screen.
                          If D.Visible Then D.Close()
                      End Try
                  End Sub)
        F.Tb_AddD_SizeColor.PerformClick() : Pump()
        ' Two lines, 5 × 100 = 500.
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
    End Sub

    <Fact>
    Public Sub SizeAndColourMatrixAddsLinesWhenTheWeightColumnHasItsOwnCaption()
        MakeData()
        ' Sizes and colours as in SizeAndColourMatrixAddsAndRewritesTheItemsLines.
        Dim S As Long = ListEntry(237, "S"), M As Long = ListEntry(237, "M"), Red As Long = ListEntry(238, "Red"), Blue As Long = ListEntry(238, "Blue")
        Scalar("insert into items_sizes (item_id, size_id, discounted_price) values (@p0, @p1, 100), (@p0, @p2, 100); insert into items_colors (item_id, color_id) values (@p0, @p3), (@p0, @p4)", Widget, S, M, Red, Blue)
        ' Sizes and colours on, and the weight column's caption: a user's choices in the item
        ' screen's Setup tab (list 19).
        Scalar("update vouchertype_item set Size_Visible=1, color_visible=1, Size_VoucherTypeId=237, color_vouchertypeid=238, Weight_Caption='Net Wt' where vouchertype_id=19")
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Sale Invoice", "call", "Invoice4Tests.MatrixWithOwnWeightCaption", "quit")
        Finally
            ' Restored in Finally.
            Scalar("update vouchertype_item set Size_Visible=0, color_visible=0, Size_VoucherTypeId=0, color_vouchertypeid=0, Weight_Caption='Weight' where vouchertype_id=19")
        End Try
        Assert.DoesNotContain("UNHANDLED:", Output)
        ' Two lines, 500.
        Assert.Contains("ROWS: 2 TOTAL: 500" & vbLf, Output)
    End Sub
End Class
