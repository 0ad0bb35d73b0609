' Drives the item screen and the screens around it from end to end. Each Fact clears an earlier
' run's rows with Scalar, then calls Run with a script of login, open and call steps. It then
' checks two things: the labelled lines the scenarios wrote with Console.WriteLine, and the rows
' it reads back from the database. The Public Shared scenario subs are reached by a "call" step
' that names them as ItemsTests.<name>, so renaming one breaks the script string that calls it.
' Scenarios click toolbar buttons, call Pump after each click, and queue answers for
' confirmations, input boxes and modal dialogs before the click that shows them.
Imports Xunit

' The item screen Frm_Items3 opened from the menu, its units and dialogs.
Public Class ItemsTests
    ''' <summary>
    ''' Used by the scenarios whose Run script opens the item screen through a menu entry before
    ''' calling them; every caller works on the instance it returns.
    ''' </summary>
    Private Shared Function Items() As Frm_Items3
        ' The type argument picks the item screen class, so the same helper serves the commission,
        ' ledger and balance screens further down.
        Return Screen(Of Frm_Items3)()
    End Function

    ''' <summary>
    ''' Fills and saves an item with two units and logs its name, id and mode. The first unit is Pc
    ''' at Price. The second is a Box of 12 at twelve times that price. The account is set to id
    ''' 15901 with the text Stock in Trade. Unlike the four-argument overload, it presses Add itself
    ''' and leaves the tree selection as it is.
    ''' </summary>
    Private Shared Sub AddItem(ByVal F As Frm_Items3, ByVal Name As String, ByVal Price As String)
        ' Add is pressed first, so every field set below lands on a new item rather than on the
        ' one shown.
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = Name
        F.Txt_UoM1.Text = "Pc"
        F.Txt_RetailPrice1.Text = Price : F.Txt_DiscPrice1.Text = Price
        F.Txt_UoM2.Text = "Box" : F.Txt_Multiplier2.Text = "12"
        ' CDec(Price) * 12 gives a Decimal that the text boxes take as text; a price of "50" puts
        ' 600 in both box prices.
        F.Txt_RetailPrice2.Text = CDec(Price) * 12 : F.Txt_DiscPrice2.Text = CDec(Price) * 12
        ' The combo's id and its shown text are separate properties, so both are set directly and
        ' no search or dropdown runs.
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        F.Tb_Save.PerformClick() : Pump()
        ' The id comes from Txt_ItemId after Save, so it shows what the saved item was given.
        Console.WriteLine("SAVED: " & F.Txt_Name.Text & " id=" & F.Txt_ItemId.Text & " mode=" & F.AddorEdit)
    End Sub

    ' Save with no unit name (not saved, stays in Add), then two items with two units each; the
    ' first with a size set, a colour and a scan code on its second unit.
    Public Shared Sub AddItems()
        ' The form is taken once and reused, so the refused save, the size and colour choices and
        ' both items all go through the same screen instance.
        Dim F As Frm_Items3 = Items()
        ' The first unit's name is cleared before Save. The Fact expects mode Add and no 'No Unit'
        ' row, which shows that Save refused the item.
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "No Unit" : F.Txt_UoM1.Text = ""
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("NO UNIT: mode=" & F.AddorEdit)
        ' Revert leaves the refused Add, so the next Add starts from a blank form instead of the
        ' unsaved 'No Unit'.
        F.Tb_Revert.PerformClick() : Pump()
        F.Tb_Add.PerformClick() : Pump()
        ' The size set is chosen and pumped before its MRP boxes are filled. The Fact expects the
        ' second box's 55 to be stored under size id 16003 for Soap.
        F.Cmb_Sizes.SelectedValue = 16001 : Pump()
        F.Txt_SizesMRP1.Text = "45" : F.Txt_SizesMRP2.Text = "55"
        ' Tree nodes are looked up by key. The Fact reads back colour id 16102 for Soap.
        F.Tvw_Colors.Nodes("16102").Checked = True
        ' This opens unit 2's scan code grid with a row in edit. The code is typed into the
        ' editing control and committed by EndEdit, and the Fact finds it under the Box unit.
        Press(F.Cmd_ScanCodesUnit2)
        F.Grd_ItemScanCodes.EditingControl.Text = "8964000123457"
        F.Grd_ItemScanCodes.EndEdit() : Pump()
        ' Add is False here because the form is already in Add mode and holds the size set, colour
        ' and scan code, so Soap is saved with all of them. Shampoo then starts a fresh Add and
        ' has none of them.
        AddItem(F, "Soap", "50", False)
        AddItem(F, "Shampoo", "300", True)
    End Sub

    ''' <summary>
    ''' This overload does the same two-unit fill as the three-argument one. With Add True it clears
    ''' the tree selection and presses Add first. With Add False it fills whatever the form holds,
    ''' so callers can set sizes or codes before the item fields.
    ''' </summary>
    Private Shared Sub AddItem(ByVal F As Frm_Items3, ByVal Name As String, ByVal Price As String, ByVal Add As Boolean)
        ' A new item goes under the head selected in the tree: none here.
        If Add Then F.Tvw_COA.SelectedNode = Nothing : F.Tb_Add.PerformClick() : Pump()
        ' The lines below match the three-argument overload, so a change to the unit fields has to
        ' be made in both.
        F.Txt_Name.Text = Name
        F.Txt_UoM1.Text = "Pc"
        F.Txt_RetailPrice1.Text = Price : F.Txt_DiscPrice1.Text = Price
        F.Txt_UoM2.Text = "Box" : F.Txt_Multiplier2.Text = "12"
        ' For example, a price of "500" gives 6000 for the box, which the browse test later
        ' expects to see shown as 6,000.00.
        F.Txt_RetailPrice2.Text = CDec(Price) * 12 : F.Txt_DiscPrice2.Text = CDec(Price) * 12
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        F.Tb_Save.PerformClick() : Pump()
        ' Unlike the other overload, this one logs no id; callers that need the id read Txt_ItemId
        ' right after the call.
        Console.WriteLine("SAVED: " & F.Txt_Name.Text & " mode=" & F.AddorEdit)
    End Sub

    ' Two items; the tree after refresh, one browsed, edited, found by name and by scan code, the
    ' other deleted.
    Public Shared Sub BrowseEditFindDelete()
        ' The two items are added through the same screen, so its tree holds both once it is
        ' refreshed.
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Tea", "500", True)
        AddItem(F, "Rice", "200", True)
        ' Refresh rebuilds the tree so the new items appear. Node text holds more than the name,
        ' so nodes are matched with StartsWith.
        Press(F.Cmd_Refresh) : Pump()
        Console.WriteLine("TREE: " & String.Join(",", F.Tvw_COA.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
        ' Selecting the node is what shows the item in the entry fields. The logged line must read
        ' Tea, Box and 6,000.00 for the Fact to pass.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith("Tea")) : Pump()
        Console.WriteLine("SHOWN: " & F.Txt_Name.Text & " " & F.Txt_UoM2.Text & " " & F.Txt_RetailPrice2.Text)
        F.Tb_Edit.PerformClick() : Pump()
        ' Edit, then a new piece price of 550 and a second name. The Fact reads back 550 for Tea's
        ' Pc unit and Green Tea as item_name2.
        F.Txt_RetailPrice1.Text = "550" : F.Txt_Name2.Text = "Green Tea"
        F.Tb_Save.PerformClick() : Pump()
        ' The list tab is chosen by its key in TabPages, not by its index.
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainList") : Pump()
        ' A partial name is searched. An item has one row per unit, so Distinct folds the rows
        ' into names, and the Fact expects Rice alone followed by a line end.
        F.Txt_ItemFind.Text = "Ric"
        Press(F.Cmd_ShowResults) : Pump()
        Console.WriteLine("FOUND: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Name").Value).Distinct))
        ' Index 0 of the postable filter combined with the scan code saved in AddItems. The Fact
        ' expects zero result rows.
        F.Cmb_IsPostableFind.SelectedIndex = 0 : F.Txt_barcodeFind.Text = "8964000123457"
        Press(F.Cmd_ShowResults) : Pump()
        Console.WriteLine("HEADS WITH CODE: " & F.Grd_Results.RowCount)
        ' Index 1 and a code that matches nothing, confirmed by typing Enter into the code box.
        ' The Fact expects a 'Not found' message in the output.
        F.Cmb_IsPostableFind.SelectedIndex = 1
        F.Txt_ItemFind.Text = ""
        F.Txt_barcodeFind.Text = "nothing"
        Key(F.Txt_barcodeFind, Chr(13))
        ' Back on the entry tab, Rice is selected, so Delete acts on it and not on Tea.
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainEntry") : Pump()
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith("Rice")) : Pump()
        ' Yes is queued before Delete so that the confirmation, which the Fact expects to read
        ' 'Delete Rice ?', gets an answer.
        Answers.Enqueue(MsgBoxResult.Yes)
        F.Tb_Delete.PerformClick() : Pump()
        Console.WriteLine("TREE: " & String.Join(",", F.Tvw_COA.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
    End Sub

    ' An earlier run's items of these names (made on the item screen), taken out with their units,
    ' scan codes, sizes and colours, as the screen's Delete takes them out.
    Private Shared Sub DropItems(ParamArray Names As String())
        ' Each name gets one batch that removes child rows first: scan codes reached through the
        ' units, then units, sizes and colours, and the item last. This order leaves no child row
        ' pointing at a removed item, and a name with no item deletes nothing.
        For Each Name As String In Names
            Scalar("delete from items_unit_scancodes where itemunit_id in (select u.itemunit_id from items_unit u join items i on i.item_id=u.item_id where i.item_name=@p0); " &
                   "delete from items_unit where item_id in (select item_id from items where item_name=@p0); delete from items_sizes where item_id in (select item_id from items where item_name=@p0); " &
                   "delete from items_colors where item_id in (select item_id from items where item_name=@p0); delete from items where item_name=@p0", Name)
        Next
    End Sub

    ''' <summary>
    ''' Runs the browse scenario after removing Tea and Rice. The last query expects no unit row
    ''' whose item is gone, which shows that Delete took out Rice's units too.
    ''' </summary>
    <Fact>
    Public Sub BrowseEditFindDeleteItems()
        DropItems("Tea", "Rice")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.BrowseEditFindDelete", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("SHOWN: Tea Box 6,000.00", Output)
        ' Carriage returns are removed so that the vbLf after Rice matches whatever line ends the
        ' output uses, and so that no other name can follow Rice on that line.
        Assert.Contains("FOUND: Rice" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("HEADS WITH CODE: 0", Output)
        Assert.Contains("MSG: Not found", Output)
        Assert.Contains("MSG: Delete Rice ?", Output)
        ' 550 is the piece price entered while editing. The box price is not rechecked here.
        Assert.Equal(550D, CDec(Scalar("select u.retail_price from items_unit u join items i on i.item_id=u.item_id where i.item_name='Tea' and u.uom_name='Pc'")))
        Assert.Equal("Green Tea", Scalar("select item_name2 from items where item_name='Tea'"))
        Assert.Equal(0L, CLng(Scalar("select count(*) from items where item_name='Rice'")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from items_unit u left join items i on i.item_id=u.item_id where i.item_id is null")))
    End Sub

    ' The item list printed (the print type of the settings); then the print type set to the
    ' barcode sticker (7) in the Setup tab, and the screen closed.
    Public Shared Sub PrintListAndSetSticker()
        ' Sugar is saved before printing, so the list report has at least one item to show.
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Sugar", "115", True)
        ' This prints with the print type currently in the settings. The preview's report class
        ' and selection formula are logged, and the Fact expects the item list filtered on voucher
        ' type 151.
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("REPORT: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " | " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
        ' The Setup tab is shown and pumped before its grid is searched for the print type row.
        F.Tab_Main.SelectedTab = F.Tab_Setup : Pump(0.2)
        ' The row whose first cell is PrintType_Id is made current at its second column, so the
        ' double-click below edits that value.
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "PrintType_Id").Cells(1)
        ' The answer 7 is queued before the double-click that asks for it.
        AnswerInput("7")
        ' OnDoubleClick is protected on Control, so reflection calls it to raise the grid's
        ' DoubleClick event as a user's double-click would.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty})
        Pump()
        ' The Fact's script opens Items again after this close, and PrintSticker works on that
        ' second screen.
        F.Close() : Pump()
    End Sub

    ' Reopened: the item printed as 3 stickers (rows with the Code 128 picture of its code).
    Public Shared Sub PrintSticker()
        Dim F As Frm_Items3 = Items()
        ' Pick refreshes the tree and selects Sugar, so Print acts on it.
        Pick(F, "Sugar")
        ' The first Print gets an empty answer and the second gets 3. Only the second is checked,
        ' through three temp_items rows.
        AnswerInput("")
        F.Tb_Print.PerformClick() : Pump()
        AnswerInput("3")
        F.Tb_Print.PerformClick() : Pump()
        ' Only the report class is logged; the sticker contents are checked in the database by the
        ' Fact.
        Console.WriteLine("STICKER: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name)
    End Sub

    ''' <summary>
    ''' The Finally block puts PrintType_Id back to 1 for voucher type 151 even if Run throws, so
    ''' later tests that print the item list do not get stickers.
    ''' </summary>
    <Fact>
    Public Sub PrintItemListAndBarcodeSticker()
        DropItems("Sugar")
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.PrintListAndSetSticker", "open", "Items", "call", "ItemsTests.PrintSticker", "quit")
        Finally
            Scalar("update vouchertype_item set PrintType_Id=1 where vouchertype_id=151")
        End Try
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("REPORT: Dsr_ItemsList | {items.VoucherType_Id} = 151", Output)
        Assert.Contains("STICKER: Dsr_ItemPriceTag_3up_Code128_Without_MRP", Output)
        ' The sticker code is the display id padded to five digits; display id 42 gives 00042.
        Dim DisplayId As Long = CLng(Scalar("select display_id from items where item_name='Sugar'"))
        Dim Code As String = DisplayId.ToString("00000")
        ' The Fact expects three rows at disc rate 115, which is Sugar's price, one row per
        ' sticker.
        Assert.Equal(3L, CLng(Scalar("select count(*) from temp_items where ID=@p0 and disc_rate=115", Code)))
        Dim Picture As Byte() = Scalar("select pic from temp_items where ID=@p0 limit 1", Code)
        ' The picture bytes are loaded into a Bitmap and decoded by ZXing. The format must be Code
        ' 128 and the decoded text must be the padded code.
        Using Image As New Drawing.Bitmap(New IO.MemoryStream(Picture))
            Dim Result As ZXing.Result = New ZXing.BarcodeReader().Decode(Image)
            Assert.Equal(ZXing.BarcodeFormat.CODE_128, Result.BarcodeFormat)
            Assert.Equal(Code, Result.Text)
        End Using
    End Sub

    ' An item without a name, its second unit entered in the boxes shown on Add, then shown again.
    Public Shared Sub NoNameSecondUnit()
        Dim F As Frm_Items3 = Items()
        ' Clearing the tree selection before Add keeps the new item from starting under a head
        ' selected in the tree.
        F.Tvw_COA.SelectedNode = Nothing : F.Tb_Add.PerformClick() : Pump()
        ' This checks that the second unit's multiplier and price boxes are visible on Add, and
        ' that the page's display area is at least as tall as the units table's bottom edge.
        Console.WriteLine("ON ADD: " & F.Txt_Multiplier2.Visible & " " & F.Txt_RetailPrice2.Visible & " reachable=" & (F.Tab_mainEntry.DisplayRectangle.Height >= F.Tlp_Units.Bottom))
        F.Txt_UoM1.Text = "Pc" : F.Txt_RetailPrice1.Text = "40"
        ' The second unit is named Six, with a multiplier of 6 and a price of 240. No item name is
        ' entered anywhere.
        F.Txt_UoM2.Text = "Six" : F.Txt_Multiplier2.Text = "6" : F.Txt_RetailPrice2.Text = "240"
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        F.Tb_Save.PerformClick() : Pump()
        ' After Save, the same boxes must still be visible and must show 240.
        Console.WriteLine("SHOWN: " & F.Txt_Multiplier2.Visible & " " & F.Txt_RetailPrice2.Visible & " " & F.Txt_RetailPrice2.Text)
    End Sub

    ''' <summary>
    ''' This Fact has no DropItems step; items with an empty name are removed at its end instead.
    ''' The query joins each unit to its head unit through head_itemunitid, so "6 240 40" means a
    ''' multiplier of 6, a price of 240, and the head Pc unit's price of 40.
    ''' </summary>
    <Fact>
    Public Sub AnItemWithoutNameAndItsSecondUnitAreSaved()
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.NoNameSecondUnit", "quit")
        Assert.Contains("CALLED: ItemsTests.NoNameSecondUnit", Output)
        Assert.Contains("ON ADD: True True reachable=True", Output)
        Assert.Contains("SHOWN: True True 240" & vbLf, Output)
        Assert.Equal("6 240 40", Scalar("select concat(round(u.multiplier),' ',round(u.retail_price),' ',round(p.retail_price)) from items_unit u join items i on i.item_id=u.item_id join items_unit p on p.itemunit_id=u.head_itemunitid where i.item_name='' and u.uom_name='Six'"))
        ' Units are deleted before the item, matching the child-first order of DropItems.
        Scalar("delete from items_unit where item_id in (select item_id from items where item_name='')")
        Scalar("delete from items where item_name=''")
    End Sub

    ''' <summary>
    ''' Expects the unit-less save refused, both items stored, and Soap's box multiplier 12 through
    ''' func_itemMultiplier. It also expects the scan code under Box, the second size price 55 under
    ''' size 16003, and colour 16102.
    ''' </summary>
    <Fact>
    Public Sub AddItemsWithUnits()
        DropItems("No Unit", "Soap", "Shampoo")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.AddItems", "quit")
        Assert.Contains("CALLED: ItemsTests.AddItems", Output)
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("NO UNIT: mode=Add", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from items where item_name='No Unit'")))
        Assert.Equal(2L, CLng(Scalar("select count(*) from items where item_name in ('Soap','Shampoo')")))
        Assert.Equal(12D, CDec(Scalar("select func_itemMultiplier(u.item_id,u.itemunit_id) from items_unit u join items i on i.item_id=u.item_id where i.item_name='Soap' and u.uom_name='Box'")))
        Assert.Equal("Box", Scalar("select u.uom_name from items_unit_scancodes c join items_unit u on u.itemunit_id=c.itemunit_id where c.scancode='8964000123457'"))
        Assert.Equal(55D, CDec(Scalar("select s.retail_price from items_sizes s join items i on i.item_id=s.item_id where i.item_name='Soap' and s.size_id=16003")))
        Assert.Equal(16102L, CLng(Scalar("select c.color_id from items_colors c join items i on i.item_id=c.item_id where i.item_name='Soap'")))
    End Sub
    ' The open dialog of the given class (a modal window the screen showed).
    Private Shared Function Dialog(Of T As Form)() As T
        ' Only a visible form counts, so a dialog that is closed but not yet disposed is not
        ' picked up.
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(D) D.Visible)
    End Function

    ' Runs the action on the dialog of this class as soon as it shows.
    Private Shared Sub OnDialog(Of T As Form)(ByVal Action As Action(Of T))
        ' Callers register this before the click that shows the dialog, because a modal ShowDialog
        ' does not return to the clicking code until the dialog closes. The dialog is looked up
        ' again inside the action so the action gets the instance that is actually shown.
        WhenReady(Function() Dialog(Of T)() IsNot Nothing, Sub() Action(Dialog(Of T)()))
    End Sub

    ' Refreshes the tree and selects the item, as a user picks it after saving.
    Private Shared Sub Pick(ByVal F As Frm_Items3, ByVal Name As String)
        ' Refresh comes first, so an item saved since the tree was last built appears in it.
        Press(F.Cmd_Refresh) : Pump()
        ' The name is matched together with " (", so picking Tea cannot select an item whose name
        ' only begins with Tea.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith(Name & " (")) : Pump()
    End Sub

    Private Shared Function Cells(ByVal Grd As DataGridView, ByVal ParamArray Columns As Integer()) As String
        ' Only visible rows count. Within a row the chosen cells are joined by spaces, and rows
        ' are joined by ";". For example, two rows holding Yeast, 3, Pc and a blank new row give
        ' "Yeast 3 Pc;  ". A null cell becomes an empty string through Convert.ToString.
        Return String.Join(";", Grd.Rows.Cast(Of DataGridViewRow).Where(Function(R) R.Visible).Select(Function(R) String.Join(" ", Columns.Select(Function(C) Convert.ToString(R.Cells(C).Value)))))
    End Function

    ' Opening balances of a saved item: an empty line refused, two lines (in boxes and in pieces),
    ' the first edited, the second deleted. Then, while the item is edited, two scheme lines, the
    ' first edited, the second deleted.
    Public Shared Sub OpeningsAndSchemes()
        Dim F As Frm_Items3 = Items()
        ' Flour at 80 a piece with a box of 12; the opening lines below use the same 80 rate.
        AddItem(F, "Flour", "80", True)
        Pick(F, "Flour")
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_OpeningBalance") : Pump()
        ' Each pair is a quantity and a unit index: 10 at index 1 and 5 at index 0. The Fact's
        ' EDITING line shows index 1 as Box.
        For Each Line As String() In {New String() {"10", "1"}, New String() {"5", "0"}}
            Dim Qty As String = Line(0), Unit As Integer = CInt(Line(1))
            ' The dialog first gets OK with an empty quantity and must stay open, which the Fact
            ' checks along with an Invalid Data message. It then gets the real line at rate 80 in
            ' rate unit index 0.
            OnDialog(Of Frm_ItemsAddEdit3)(Sub(D)
                                               D.Txt_Qty.Text = ""
                                               D.Cmd_Ok.PerformClick()
                                               Console.WriteLine("NO QTY KEPT OPEN: " & D.Visible)
                                               D.Txt_Qty.Text = Qty : D.Cmb_Unit.SelectedIndex = Unit
                                               D.Txt_Rate.Text = "80" : D.Cmb_RateUnit.SelectedIndex = 0
                                               D.Cmd_Ok.PerformClick()
                                           End Sub)
            ' Qty and Unit were declared in this loop's body, so each registered action gets its
            ' own line's values.
            F.Tb_AddItemsOpeningD.PerformClick() : Pump()
        Next
        Console.WriteLine("OPENINGS: " & Cells(F.Grd_ItemsOpening, 10, 12, 18))
        ' Making a cell of row 0 current chooses the line that the Edit below acts on.
        F.Grd_ItemsOpening.CurrentCell = F.Grd_ItemsOpening.Rows(0).Cells(10)
        ' The dialog logs the line's quantity and unit and then changes the quantity to 20. The
        ' Fact then expects an amount of 20 × 12 × 80 = 19,200, because the rate was entered per
        ' piece.
        OnDialog(Of Frm_ItemsAddEdit3)(Sub(D)
                                           Console.WriteLine("EDITING: " & D.Txt_Qty.Text & " " & D.Cmb_Unit.Text)
                                           D.Txt_Qty.Text = "20"
                                           D.Cmd_Ok.PerformClick()
                                       End Sub)
        F.Tb_EditItemsOpeningD.PerformClick() : Pump()
        ' Row 1, the 5-piece line, is then deleted. The Fact expects a single opening row for
        ' Flour.
        F.Grd_ItemsOpening.CurrentCell = F.Grd_ItemsOpening.Rows(1).Cells(10)
        F.Tb_DeleteItemsOpeningD.PerformClick() : Pump()
        Console.WriteLine("OPENINGS: " & Cells(F.Grd_ItemsOpening, 10, 12, 18))

        ' The scheme lines are added while the item is in Edit mode.
        F.Tb_Edit.PerformClick() : Pump()
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_SchTO") : Pump()
        For Each Qty As String In {"10", "24"}
            ' The loop value is copied into a local declared in the body, and the dialog action
            ' captures that local.
            Dim Base As String = Qty
            OnDialog(Of Frm_ItemsSchemeAddEdit)(Sub(D)
                                                    ' OK with nothing filled must leave the dialog open.
                                                    ' Then come the base quantity, the same Flour as the
                                                    ' scheme's item, and an FocQty of 1.
                                                    D.Cmd_Ok.PerformClick()
                                                    Console.WriteLine("NO BASE QTY KEPT OPEN: " & D.Visible)
                                                    D.Txt_Qty.Text = Base
                                                    D.SlcMultiCombo_Item.MyId = F.Txt_ItemId.Text : D.SlcMultiCombo_Item.MyText = "Flour"
                                                    D.Txt_FocQty.Text = "1"
                                                    D.Cmd_Ok.PerformClick()
                                                End Sub)
            F.Tb_AddSchemeD.PerformClick() : Pump()
        Next
        ' Row 0, the 10 line, is edited to an FocQty of 2. Row 1, the 24 line, is deleted, so the
        ' Fact expects "10 Flour 2" and nothing after it.
        F.Grd_Scheme.CurrentCell = F.Grd_Scheme.Rows(0).Cells(1)
        OnDialog(Of Frm_ItemsSchemeAddEdit)(Sub(D)
                                                Console.WriteLine("SCHEME EDITING: " & D.Txt_Qty.Text & " " & D.SlcMultiCombo_Item.MyText)
                                                D.Txt_FocQty.Text = "2"
                                                D.Cmd_Ok.PerformClick()
                                            End Sub)
        F.Tb_EditSchemeD.PerformClick() : Pump()
        F.Grd_Scheme.CurrentCell = F.Grd_Scheme.Rows(1).Cells(1)
        F.Tb_DeleteSchemeD.PerformClick() : Pump()
        Console.WriteLine("SCHEMES: " & Cells(F.Grd_Scheme, 1, 11, 12))
    End Sub

    ''' <summary>
    ''' Checks the refused empty entries on both dialogs, then reads back one opening row with
    ''' quantity 20 and amount 19,200 = 20 boxes × 12 × 80.
    ''' </summary>
    <Fact>
    Public Sub OpeningBalancesAndSchemeLines()
        DropItems("Flour")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.OpeningsAndSchemes", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("NO QTY KEPT OPEN: True", Output)
        Assert.Contains("MSG: Invalid Data", Output)
        ' The regex accepts 10 with or without trailing decimal zeros, since the dialog may show
        ' the stored quantity with decimals.
        Assert.Matches("EDITING: 10(\.0+)? Box", Output)
        Assert.Contains("NO BASE QTY KEPT OPEN: True", Output)
        Assert.Contains("SCHEME EDITING: 10 Flour", Output)
        Assert.Contains("SCHEMES: 10 Flour 2" & vbLf, Output.Replace(vbCr, ""))
        Dim Item As Long = CLng(Scalar("select item_id from items where item_name='Flour'"))
        Assert.Equal(1L, CLng(Scalar("select count(*) from items_opening where item_id=@p0", Item)))
        Assert.Equal(20D, CDec(Scalar("select qty from items_opening where item_id=@p0", Item)))
        Assert.Equal(19200D, CDec(Scalar("select Amount from items_opening where item_id=@p0", Item)))
    End Sub

    ' A recipe of a saved item: a header (a zero quantity refused, then 10), two ingredient lines,
    ' the first edited, the second deleted; two maintenance parameters (one without a name refused),
    ' the first edited, the second deleted; two lab test parameters, the first edited, the second
    ' deleted.
    Public Shared Sub RecipesAndParameters()
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Yeast", "30", True)
        ' Yeast's id is read right after its own save, before Bread's save changes the id box.
        Dim Yeast As String = F.Txt_ItemId.Text
        AddItem(F, "Bread", "90", True)
        Pick(F, "Bread")
        ' The second recipe tab: the header dialog must refuse a quantity of 0, stay open, and
        ' then take 10.
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_Receipes2") : Pump()
        OnDialog(Of Frm_ItemsReceipeAddEdit3M)(Sub(D)
                                                   D.Txt_Qty.Text = "0"
                                                   D.Cmd_Ok.PerformClick()
                                                   Console.WriteLine("ZERO QTY KEPT OPEN: " & D.Visible)
                                                   D.Txt_Qty.Text = "10"
                                                   D.Cmd_Ok.PerformClick()
                                               End Sub)
        F.Tb_AddReceipe2M.PerformClick() : Pump()
        ' The new header row is made current before any detail lines are added on this tab.
        F.Grd_Receipes2M.CurrentCell = F.Grd_Receipes2M.Rows(0).Cells(3) : Pump()
        ' Each pair is a quantity and a unit index: 2 at index 0 and 1 at index 1. The Fact
        ' expects index 0 to show as Pc.
        For Each Line As String() In {New String() {"2", "0"}, New String() {"1", "1"}}
            Dim Qty As String = Line(0), Unit As Integer = CInt(Line(1))
            OnDialog(Of Frm_ItemsReceipeAddEdit3D)(Sub(D)
                                                       D.SlcMultiCombo_Item.MyId = Yeast : D.SlcMultiCombo_Item.MyText = "Yeast"
                                                       ' After the id and text are set, the dialog's
                                                       ' private AfterSelect handler is invoked by
                                                       ' reflection, so whatever it does after a pick runs
                                                       ' before Cmb_Units is set.
                                                       GetType(Frm_ItemsReceipeAddEdit3D).GetMethod("SlcMultiCombo_Item_AfterSelectEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D, Nothing)
                                                       D.Cmb_Units.SelectedIndex = Unit
                                                       D.Txt_Qty.Text = Qty
                                                       D.Cmd_Ok.PerformClick()
                                                   End Sub)
            F.Tb_AddReceipe2D.PerformClick() : Pump()
        Next
        ' Row 0, the 2 Pc line, is edited to 3. Row 1 is deleted, so both the grid and the summed
        ' quantity in the database come to 3.
        F.Grd_Receipes2D.CurrentCell = F.Grd_Receipes2D.Rows(0).Cells(6)
        OnDialog(Of Frm_ItemsReceipeAddEdit3D)(Sub(D)
                                                   Console.WriteLine("LINE EDITING: " & D.SlcMultiCombo_Item.MyText & " " & D.Txt_Qty.Text & " " & D.Cmb_Units.Text)
                                                   D.Txt_Qty.Text = "3"
                                                   D.Cmd_Ok.PerformClick()
                                               End Sub)
        F.Tb_EditReceipe2D.PerformClick() : Pump()
        F.Grd_Receipes2D.CurrentCell = F.Grd_Receipes2D.Rows(1).Cells(6)
        F.Tb_DeleteReceipe2D.PerformClick() : Pump()
        Console.WriteLine("RECIPE LINES: " & Cells(F.Grd_Receipes2D, 5, 6, 8))

        ' The first recipe tab: a header and one line, through the same dialogs.
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_Receipes") : Pump()
        OnDialog(Of Frm_ItemsReceipeAddEdit3M)(Sub(D)
                                                   D.Txt_Qty.Text = "5"
                                                   D.Cmd_Ok.PerformClick()
                                               End Sub)
        ' The first recipe tab repeats the flow with a header of 5 and a single line of 4. The
        ' Fact expects the grids and Txt_SumOfQty to read "5 Pc | Yeast 4 Pc | 4".
        F.Tb_AddReceipeM.PerformClick() : Pump()
        F.Grd_ReceipesM.CurrentCell = F.Grd_ReceipesM.Rows(0).Cells(3) : Pump()
        OnDialog(Of Frm_ItemsReceipeAddEdit3D)(Sub(D)
                                                   D.SlcMultiCombo_Item.MyId = Yeast : D.SlcMultiCombo_Item.MyText = "Yeast"
                                                   GetType(Frm_ItemsReceipeAddEdit3D).GetMethod("SlcMultiCombo_Item_AfterSelectEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D, Nothing)
                                                   D.Txt_Qty.Text = "4"
                                                   D.Cmd_Ok.PerformClick()
                                               End Sub)
        F.Tb_AddReceipeD.PerformClick() : Pump()
        Console.WriteLine("FIRST RECIPE: " & Cells(F.Grd_ReceipesM, 3, 5) & " | " & Cells(F.Grd_ReceipesD, 5, 6, 8) & " | " & F.Txt_SumOfQty.Text)

        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_MaintenanceParameters") : Pump()
        ' Each parameter first gets OK with no name, which must leave the dialog open, and then a
        ' name, the status R and the unit ltr.
        For Each Name As String In {"Oil level", "Filter"}
            Dim Parameter As String = Name
            OnDialog(Of Frm_ItemsMaintenanceParameters3)(Sub(D)
                                                             D.Cmd_Ok.PerformClick()
                                                             Console.WriteLine("NO NAME KEPT OPEN: " & D.Visible)
                                                             D.Txt_Parameter.Text = Parameter
                                                             D.Cmb_Status.Text = "R"
                                                             D.Txt_Unit.Text = "ltr"
                                                             D.Cmd_Ok.PerformClick()
                                                         End Sub)
            F.Tb_AddMaintenanceParamD.PerformClick() : Pump()
        Next
        ' The first parameter's unit is changed to ml and the second parameter is deleted, so
        ' group_concat of the units gives "ml" alone.
        F.Grd_MaintenanceParameters.CurrentCell = F.Grd_MaintenanceParameters.Rows(0).Cells(1)
        OnDialog(Of Frm_ItemsMaintenanceParameters3)(Sub(D)
                                                         Console.WriteLine("PARAM EDITING: " & D.Txt_Parameter.Text & " " & D.Cmb_Status.Text)
                                                         D.Txt_Unit.Text = "ml"
                                                         D.Cmd_Ok.PerformClick()
                                                     End Sub)
        F.Tb_EditMaintenanceParamD.PerformClick() : Pump()
        F.Grd_MaintenanceParameters.CurrentCell = F.Grd_MaintenanceParameters.Rows(1).Cells(1)
        F.Tb_DeleteMaintenanceParamD.PerformClick() : Pump()
        Console.WriteLine("MAINTENANCE: " & Cells(F.Grd_MaintenanceParameters, 1, 2, 3))

        ' The test parameters are added from the main entry tab; they show in Grd_TestParams.
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainEntry") : Pump()
        For Each Name As String In {"Moisture", "Gluten"}
            Dim Parameter As String = Name
            OnDialog(Of Frm_ItemsTestParamAddEdit3)(Sub(D)
                                                        ' Both test parameters use the unit %, result type
                                                        ' index 0 and the range 10-14. The first is then
                                                        ' edited to 11-14 and the second deleted.
                                                        D.Txt_ParamName.Text = Parameter
                                                        D.Txt_Unit.Text = "%"
                                                        D.Cmb_ResultType.SelectedIndex = 0
                                                        D.Txt_NormalRange.Text = "10-14"
                                                        D.Cmd_Ok.PerformClick()
                                                    End Sub)
            F.Tb_AddItemsTestParamD.PerformClick() : Pump()
        Next
        F.Grd_TestParams.CurrentCell = F.Grd_TestParams.Rows(0).Cells(1)
        OnDialog(Of Frm_ItemsTestParamAddEdit3)(Sub(D)
                                                    Console.WriteLine("TEST EDITING: " & D.Txt_ParamName.Text & " " & D.Txt_NormalRange.Text)
                                                    D.Txt_NormalRange.Text = "11-14"
                                                    D.Cmd_Ok.PerformClick()
                                                End Sub)
        F.Tb_EditItemsTestParamD.PerformClick() : Pump()
        F.Grd_TestParams.CurrentCell = F.Grd_TestParams.Rows(1).Cells(1)
        F.Tb_DeleteItemsTestParamD.PerformClick() : Pump()
        Console.WriteLine("TESTS: " & Cells(F.Grd_TestParams, 1, 4))
    End Sub

    ''' <summary>
    ''' Reads back header quantity 10, a detail sum of 3, the unit "ml" and the range "11-14" for
    ''' Bread. Each value is a group_concat or sum, so a leftover second row would change the text.
    ''' </summary>
    <Fact>
    Public Sub RecipeLinesAndParameters()
        DropItems("Yeast", "Bread")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.RecipesAndParameters", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("ZERO QTY KEPT OPEN: True", Output)
        Assert.Contains("LINE EDITING: Yeast 2 Pc", Output)
        Assert.Contains("RECIPE LINES: Yeast 3 Pc" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("FIRST RECIPE: 5 Pc | Yeast 4 Pc | 4", Output)
        Assert.Equal(4D, CDec(Scalar("select d.qty from items_receipe_d d join items_receipe_m m on m.items_receipem_id=d.items_receipem_id where m.item_id=(select item_id from items where item_name='Bread')")))
        Assert.Contains("NO NAME KEPT OPEN: True", Output)
        Assert.Contains("PARAM EDITING: Oil level R", Output)
        Assert.Contains("TEST EDITING: Moisture 10-14", Output)
        Assert.Contains("TESTS: Moisture 11-14" & vbLf, Output.Replace(vbCr, ""))
        Dim Item As Long = CLng(Scalar("select item_id from items where item_name='Bread'"))
        Assert.Equal(10D, CDec(Scalar("select qty from items_receipe2_m where item_id=@p0", Item)))
        Assert.Equal(3D, CDec(Scalar("select sum(d.qty) from items_receipe2_d d join items_receipe2_m m on m.items_receipem_id=d.items_receipem_id where m.item_id=@p0", Item)))
        Assert.Equal("ml", Scalar("select group_concat(Unit) from items_maintenanceparam where item_id=@p0", Item))
        Assert.Equal("11-14", Scalar("select group_concat(Normal_Range) from item_params where item_id=@p0", Item))
    End Sub
    ' Two items for the commission rules (the item screen), then the rules: one without a rate
    ' refused, one by percent for a selected item, one by value for a selected rep; the first
    ' browsed to and edited, the last deleted.
    Public Shared Sub CommissionItems()
        ' Only the two items are saved here. The rules are made in Commissions, which the Fact's
        ' script calls after opening the commission screen.
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Coffee", "500", True)
        AddItem(F, "Cocoa", "200", True)
    End Sub

    Public Shared Sub Commissions()
        ' The commission screen comes from the same Screen helper, and its toolbar buttons are
        ' driven the same way as the item screen's.
        Dim F As frm_ItemsCommission = Screen(Of frm_ItemsCommission)()
        F.Tb_Add.PerformClick() : Pump()
        ' Save right after Add, with no rate entered, must leave the screen in Add mode. The Fact
        ' expects an Invalid Data message.
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("NO RATE: mode=" & F.AddorEdit)
        F.Txt_PercentValue.Text = "5"
        F.Radio_SelectedItems.Checked = True : Pump()
        ' The node key is "C" followed by the item id, and the search looks through all levels of
        ' the tree.
        F.Tvw_ItemsSelected.Nodes.Find("C" & Scalar("select item_id from items where item_name='Coffee'"), True).First.Checked = True
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Add.PerformClick() : Pump()
        ' Index 1 of the by-percent/by-value combo, a value of 20, and the first rep node ticked.
        ' The Fact later reads this rule as By Value.
        F.Cmb_ByPercentByValue.SelectedIndex = 1 : F.Txt_PercentValue.Text = "20"
        F.Radio_SelectedReps.Checked = True : Pump()
        F.Tvw_RepsSelected.Nodes(0).Checked = True
        F.Tb_Save.PerformClick() : Pump()
        F.Move_First.PerformClick() : Pump()
        ' The ticked items are child nodes under the top nodes, so SelectMany goes down one level
        ' before filtering on Checked. The Fact expects display id 1, 5.0000 and Coffee.
        Console.WriteLine("FIRST: " & F.Txt_DisplayId.Text & " " & F.Txt_PercentValue.Text & " items " & String.Join(",", F.Tvw_ItemsSelected.Nodes.Cast(Of TreeNode).SelectMany(Function(N) N.Nodes.Cast(Of TreeNode)).Where(Function(N) N.Checked).Select(Function(N) N.Text)))
        F.Tb_Edit.PerformClick() : Pump()
        ' The first rule's rate is edited to 7.5. The Fact reads 7.5 back from the rule with
        ' Items_All=0.
        F.Txt_PercentValue.Text = "7.5"
        F.Tb_Save.PerformClick() : Pump()
        F.Move_Last.PerformClick() : Pump()
        ' The reps are counted on the top level only; the Fact expects display id 2, By Value and
        ' one ticked rep.
        Console.WriteLine("LAST: " & F.Txt_DisplayId.Text & " " & F.Cmb_ByPercentByValue.Text & " reps " & F.Tvw_RepsSelected.Nodes.Cast(Of TreeNode).Count(Function(N) N.Checked))
        ' Yes is queued for the delete confirmation. After the last rule is deleted, the screen is
        ' expected to show display id 1.
        Answers.Enqueue(MsgBoxResult.Yes)
        F.Tb_Delete.PerformClick() : Pump()
        Console.WriteLine("SHOWN: " & F.Txt_DisplayId.Text)
    End Sub

    ' The open screen's Hide Menu, then its Close: the main window's side menu and its Quit.
    Friend Shared Sub HideMenuAndClose(ByVal F As Form, ByVal ShowMenu As Button, ByVal Close As ToolStripItem)
        ' The menu button is pressed before Close. The logged Quit visibility is read after the
        ' screen has closed.
        Press(ShowMenu)
        Close.PerformClick() : Pump()
        Console.WriteLine("MENU: " & F.GetType.Name & " " & App.mdiMain.Cmd_Quit.Visible)
    End Sub

    Public Shared Sub CommissionMenuAndClose()
        Dim F As frm_ItemsCommission = Screen(Of frm_ItemsCommission)()
        ' The commission screen's own menu button and close item are passed in, so the same helper
        ' serves any screen with these two controls.
        HideMenuAndClose(F, F.Cmd_ShowMenu, F.tb_Close)
    End Sub

    Public Shared Sub SinglePageMenuAndClose()
        Dim F As Frm_SalePurchaseSinglePage = Screen(Of Frm_SalePurchaseSinglePage)()
        ' The same check on the single-page sale/purchase screen, which the Fact's script opens
        ' through its own menu entry.
        HideMenuAndClose(F, F.Cmd_ShowMenu, F.tb_Close)
    End Sub

    ''' <summary>
    ''' Both screens are opened and closed in one run. Each must leave the main window's Quit button
    ''' visible.
    ''' </summary>
    <Fact>
    Public Sub CommissionAndSinglePageGiveTheMenuBackOnClose()
        Dim Output As String = Run("login", "admin", "admin", "open", "Item Commission", "call", "ItemsTests.CommissionMenuAndClose", "open", "Sale/Purchase Single Page", "call", "ItemsTests.SinglePageMenuAndClose", "quit")
        Assert.Contains("MENU: frm_ItemsCommission True", Output)
        Assert.Contains("MENU: Frm_SalePurchaseSinglePage True", Output)
    End Sub

    ''' <summary>
    ''' Clears Coffee and Cocoa and every commission table. The Fact then expects one rule left at
    ''' 7.5 with Coffee as its item, and no rep rows, because the by-value rule with the rep was the
    ''' one deleted.
    ''' </summary>
    <Fact>
    Public Sub CommissionRulesAddEditDeleteList()
        DropItems("Coffee", "Cocoa")
        ' (no seed row and no other test writes the commission rules: only this test)
        Scalar("delete from items_commission_item; delete from items_commission_rep; delete from items_commission")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.CommissionItems", "open", "Item Commission", "call", "ItemsTests.Commissions", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("MSG: Invalid Data", Output)
        Assert.Contains("NO RATE: mode=Add", Output)
        Assert.Contains("FIRST: 1 5.0000 items Coffee", Output)
        Assert.Contains("LAST: 2 By Value reps 1", Output)
        Assert.Contains("SHOWN: 1", Output)
        Assert.Equal(1L, CLng(Scalar("select count(*) from items_commission")))
        Assert.Equal(7.5D, CDec(Scalar("select PercentValue from items_commission where Items_All=0")))
        Assert.Equal("Coffee", Scalar("select i.item_name from items_commission_item c join items i on i.item_id=c.Item_Id"))
        Assert.Equal(0L, CLng(Scalar("select count(*) from items_commission_rep")))
    End Sub
    ' A click in the list's box ticks the row, drawn ticked under Mono, and counts it.
    Public Shared Sub ListTick()
        Dim F As Frm_Items3 = Items()
        ' The item gets its own name, so its row can be found in a list that also holds other
        ' tests' items.
        AddItem(F, "Tick Soap", "50", True)
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainList") : Pump()
        Press(F.Cmd_ShowResults) : Pump()
        ' The row is found by the Name cell, and its index is passed to the shared click helper.
        Dim Row As Integer = F.Grd_Results.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells("Name").Value) = "Tick Soap").Index
        ' The tick result is logged together with the status bar's selected count, and the Fact
        ' expects "True 1".
        Console.WriteLine("TICKED: " & TradeSchemeTests.ClickTick(F.Grd_Results, Row) & " " & F.Tb_StatusSelectedCount.Text)
    End Sub

    ''' <summary>
    ''' The Finally block removes Tick Soap's units and then the item, whether or not the assertion
    ''' passes.
    ''' </summary>
    <Fact>
    Public Sub ListRowIsDrawnTicked()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.ListTick", "quit")
            Assert.Contains("TICKED: True 1" & vbLf, Output)
        Finally
            Scalar("delete from items_unit where item_id in (select item_id from items where item_name='Tick Soap'); delete from items where item_name='Tick Soap'")
        End Try
    End Sub

    ' Ticks the listed rows of the named items (all their units) and applies one bulk action.
    Private Shared Sub Bulk(ByVal F As Frm_Items3, ByVal Names As String(), ByVal Action As ToolStripButton, Optional ByVal Ok As ToolStripButton = Nothing, Optional ByVal Fill As Action = Nothing)
        ' The list is reloaded on each call, so results from the previous bulk action are seen.
        Press(F.Cmd_ShowResults) : Pump()
        For Each R As DataGridViewRow In F.Grd_Results.Rows
            ' Every row is set, not only the wanted ones, so ticks left by an earlier call are
            ' cleared. Every unit row of a named item is ticked.
            R.Cells("Selected").Value = Names.Contains(CStr(R.Cells("Name").Value))
        Next
        ' The action button opens its panel. Fill sets the panel's inputs and Ok applies them.
        ' Actions without a panel pass neither, such as setting the disc price or deleting.
        Action.PerformClick() : Pump()
        If Fill IsNot Nothing Then Fill()
        If Ok IsNot Nothing Then Ok.PerformClick() : Pump()
    End Sub

    ' Three items and a head; on the list tab: the price of two up 10%, the disc. price of one set
    ' back to its retail price, their head, box multiplier, tax, group and second name changed; a
    ' percent change with no percent does nothing; the third deleted.
    Public Shared Sub BulkActions()
        Dim F As Frm_Items3 = Items()
        ' Toiletries is saved with IsPostable index 0 and one unit, and it is later chosen as the
        ' head of two items.
        F.Tb_Add.PerformClick() : Pump()
        F.Cmb_IsPostable.SelectedIndex = 0 : F.Txt_Name.Text = "Toiletries" : F.Txt_UoM1.Text = "Pc"
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        F.Tb_Save.PerformClick() : Pump()
        AddItem(F, "Detergent", "50", True)
        AddItem(F, "Conditioner", "300", True)
        AddItem(F, "Lotion", "100", True)
        ' Detergent's disc price is forced to 1, so setting it from the retail price shows up in
        ' the database.
        Scalar("update items_unit set discounted_price=1 where item_id=(select item_id from items where item_name='Detergent')")
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainList") : Pump()
        Dim Two As String() = {"Detergent", "Conditioner"}
        ' An empty percent comes first and must change nothing. The final figures are exactly 10%
        ' up: Conditioner 300 → 330 and 3600 → 3960, Detergent 50 → 55 and 600 → 660.
        Bulk(F, Two, F.Tb_ActionUpdateRateByPercent, F.Tb_RateChangeByPercentOK, Sub() F.Txt_RateChangeByPercent.Text = "")
        Bulk(F, Two, F.Tb_ActionUpdateRateByPercent, F.Tb_RateChangeByPercentOK, Sub()
                                                                                     F.Cmb_RateChangeByPercent.SelectedIndex = 0 : F.Txt_RateChangeByPercent.Text = "10"
                                                                                 End Sub)
        ' Only Detergent's disc price is set back to its retail price, giving 55 and 660 in place
        ' of whatever the 10% made of the 1.
        Bulk(F, {"Detergent"}, F.Tb_ActionSetDiscRateAsMrpRate)
        Bulk(F, Two, F.Tb_ActionChangeHead, F.Tb_HeadChangeOK, Sub()
                                                                   F.SlcMultiCombo_HeadofAccountChange.MyText = "Toilet"
                                                                   ' The text is typed, the private Dropdown handler is
                                                                   ' invoked by reflection so the combo's Table fills,
                                                                   ' and the first row's Id is taken as the new head.
                                                                   GetType(Frm_Items3).GetMethod("SlcMultiCombo_HeadofAccountChange_Dropdown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Nothing)
                                                                   F.SlcMultiCombo_HeadofAccountChange.MyId = F.SlcMultiCombo_HeadofAccountChange.Table.Rows(0)("Id")
                                                               End Sub)
        ' Index 1 with 24 sets the box multiplier. The Fact's expected box prices stay at 660 and
        ' 3960, so the prices are not rescaled.
        Bulk(F, Two, F.Tb_ActionChangeMultiplier, F.Tb_MultiplierChangeOk, Sub()
                                                                               F.Cmb_MultiplierChange.SelectedIndex = 1 : F.Txt_MultiplierChange.Text = "24"
                                                                           End Sub)
        ' Tax method index 0 and rate 17. The Fact reads TaxMethod_Id 0 and Tax_Multiplier 17 for
        ' both items.
        Bulk(F, Two, F.Tb_ActionChangeTax, F.Tb_TaxChangeOk, Sub()
                                                                 F.Cmb_TaxMethodChange.SelectedIndex = 0 : F.Txt_TaxRateChange.Text = "17"
                                                             End Sub)
        Bulk(F, Two, F.Tb_ActionUpdateGroup1, F.Tb_Group1ChangeOK, Sub()
                                                                       ' OnDropDown is protected on ComboBox, so reflection
                                                                       ' raises DropDown before SelectedValue is set to
                                                                       ' 15602.
                                                                       GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Cmb_Group1Change, {EventArgs.Empty})
                                                                       F.Cmb_Group1Change.SelectedValue = 15602
                                                                   End Sub)
        Bulk(F, Two, F.Tb_ActionUpdateName2, F.Tb_Name2ChangeOK, Sub() F.Txt_Name2Change.Text = "Care")
        ' The Yes is queued for the 'Delete selected ?' confirmation before Lotion is ticked and
        ' deleted.
        Answers.Enqueue(MsgBoxResult.Yes)
        Bulk(F, {"Lotion"}, F.Tb_ActionDeleteSelected)
        ' (the list's rows of these items: it lists the items of other tests and runs too)
        Console.WriteLine("LISTED: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Name").Value).Where(Function(N) {"Toiletries", "Detergent", "Conditioner", "Lotion"}.Contains(CStr(N))).Distinct))
    End Sub

    <Fact>
    Public Sub BulkActionsOnSelectedItems()
        DropItems("Toiletries", "Detergent", "Conditioner", "Lotion")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.BulkActions", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("MSG: Delete selected ?", Output)
        ' Lotion is gone after its delete. Toiletries, the head, is not expected among the listed
        ' rows.
        Assert.Contains("LISTED: Conditioner,Detergent" & vbLf, Output.Replace(vbCr, ""))
        Dim Units As String = "select group_concat(concat(u.uom_name,' ',round(u.retail_price),' ',round(u.discounted_price),' ',u.multiplier) order by i.item_name, u.level) from items_unit u join items i on i.item_id=u.item_id where i.item_name in ('Detergent','Conditioner')"
        ' Rows are ordered by item name and then by level, so Conditioner's Pc and Box come before
        ' Detergent's, each with prices, disc prices and multiplier.
        Assert.Equal("Pc 330 330 1,Box 3960 3960 24,Pc 55 55 1,Box 660 660 24", Scalar(Units))
        ' Distinct folds both items into one line: the head Toiletries, tax method 0, tax 17,
        ' group 15602 and second name Care.
        Assert.Equal("Toiletries 0 17 15602 Care", Scalar("select group_concat(distinct concat(h.item_name,' ',i.TaxMethod_Id,' ',round(i.Tax_Multiplier),' ',i.Group1_Id,' ',i.item_name2)) from items i join items h on h.item_id=i.head_Itemid where i.item_name in ('Detergent','Conditioner')"))
        Assert.Equal(0L, CLng(Scalar("select count(*) from items where item_name='Lotion'")))
    End Sub
    ' An item with two opening-balance lines (10 boxes and 5 pieces): its stock balance, then the
    ' ledger of the balance row double-clicked.
    Public Shared Sub StockBalanceAndLedger()
        Dim F As Frm_Items3 = Items()
        ' Salt at 40 a piece; the opening lines below use the same rate.
        AddItem(F, "Salt", "40", True)
        Pick(F, "Salt")
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_OpeningBalance") : Pump()
        ' 10 boxes and 5 pieces at 40 a piece. With 12 pieces to a box, the balance is 10 × 12 + 5
        ' = 125 pieces.
        For Each Line As String() In {New String() {"10", "1"}, New String() {"5", "0"}}
            Dim Qty As String = Line(0), Unit As Integer = CInt(Line(1))
            OnDialog(Of Frm_ItemsAddEdit3)(Sub(D)
                                               D.Txt_Qty.Text = Qty : D.Cmb_Unit.SelectedIndex = Unit
                                               D.Txt_Rate.Text = "40" : D.Cmb_RateUnit.SelectedIndex = 0
                                               D.Cmd_Ok.PerformClick()
                                           End Sub)
            F.Tb_AddItemsOpeningD.PerformClick() : Pump()
        Next
        ' The history button fills the stock balance grid. The Fact expects the Main Store row at
        ' 125.0000 and a total of 125.
        Press(F.Cmd_ShowItemHistory) : Pump()
        Console.WriteLine("BALANCE: " & Cells(F.Grd_ItemStockBalance, 1, 2) & " total " & F.Txt_ItemBalanceC.Text)
        F.Grd_ItemStockBalance.CurrentCell = F.Grd_ItemStockBalance.Rows(0).Cells(1)
        ' The double-click on the balance row is raised through the protected OnDoubleClick, so
        ' the ledger for that row fills.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Grd_ItemStockBalance, {EventArgs.Empty})
        Pump()
        Console.WriteLine("LEDGER: " & F.Grd_ItemStockLedger.RowCount & " | " & String.Join(",", F.Grd_ItemStockLedger.Columns.Cast(Of DataGridViewColumn).Select(Function(C) C.HeaderText)))
        ' Each ledger row is logged. The Fact matches a row with 5.0000 and a running 125.0000,
        ' which is the second line after the first line's 120 pieces.
        For Each R As DataGridViewRow In F.Grd_ItemStockLedger.Rows
            Console.WriteLine("ROW: " & String.Join(" ", R.Cells.Cast(Of DataGridViewCell).Select(Function(C) Convert.ToString(C.Value))))
        Next
    End Sub
    ' The item in the stock ledger's tree, and its opening in the stock balance (the stock table).
    Public Shared Sub StockReportsOfSalt()
        ' Tree keys here are "C" followed by the item id, as on the commission screen.
        Dim Item As String = "C" & CStr(Scalar("select item_id from items where item_name='Salt'"))
        Dim L As rpt_LedgerStock3 = Screen(Of rpt_LedgerStock3)()
        ' After Refresh, the stock ledger's tree must hold exactly one node with Salt's key.
        Press(L.Cmd_Refresh)
        Console.WriteLine("LEDGER TREE: " & L.Tvw_COA.Nodes.Find(Item, True).Length)
        Dim B As rpt_TrialStock3 = Screen(Of rpt_TrialStock3)()
        Press(B.Cmd_Refresh)
        ' Salt is ticked in the balance screen's tree before the level 0 report runs.
        B.Tvw_COA.Nodes.Find(Item, True)(0).Checked = True
        Press(B.Cmd_Level0Report)
        ' The closing quantity is summed from the report's temp table for user_id 1 and formatted
        ' with "0", so 125.0000 is logged as 125.
        Console.WriteLine("CLOSING: " & CDec(Scalar("select sum(BalQtyC) from tmp_stktrialclosingonly where user_id=1 and item_name='Salt'")).ToString("0"))
    End Sub

    ''' <summary>
    ''' One script opens the item screen, the stock ledger and the stock balance, so the report
    ''' steps see the Salt saved just before.
    ''' </summary>
    <Fact>
    Public Sub StockBalanceAndLedgerOfAnItem()
        DropItems("Salt")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.StockBalanceAndLedger",
                                   "open", "Stock Ledger", "open", "Stock Balance", "call", "ItemsTests.StockReportsOfSalt", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("BALANCE: Main Store 125.0000 total 125", Output)
        Assert.Contains("LEDGER: 2 |", Output)
        ' The regex ties voucher type 151 and some number to the second line's 5 pieces and the
        ' running balance of 125.
        Assert.Matches("ROW: .* 151 \d+  5\.0000 0\.0000 125\.0000", Output)
        Assert.Contains("LEDGER TREE: 1", Output)
        Assert.Contains("CLOSING: 125", Output)
    End Sub
    ' Answers the next InputBox the screen shows with Text.
    Private Shared Sub AnswerInput(ByVal Text As String)
        ' The form is awaited because the click that shows it has not returned yet. The first
        ' TextBox anywhere in it gets the text, and setting DialogResult on a modal form closes
        ' it.
        WhenReady(Function() InputForm() IsNot Nothing, Sub()
                                                            Dim D As Form = InputForm()
                                                            Controls(D).OfType(Of TextBox).First.Text = Text
                                                            D.DialogResult = DialogResult.OK
                                                        End Sub)
    End Sub

    Private Shared Function InputForm() As Form
        ' An input form here is any visible modal form that is not a MessageBoxForm and has a
        ' TextBox somewhere inside it.
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(D) D.Visible AndAlso D.Modal AndAlso D.GetType.Name <> "MessageBoxForm" AndAlso Controls(D).OfType(Of TextBox).Any)
    End Function

    Private Shared Function Controls(ByVal Parent As Control) As IEnumerable(Of Control)
        ' Flattens the tree depth first: each control comes before its descendants, so First finds
        ' the outermost TextBox listed first.
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(Controls(C)))
    End Function

    ' Attachments of an item on the FTP server: a file over 1 MB refused, a picture and a text
    ' file attached, the picture clicked (shown), the text downloaded, then deleted; the touch
    ' button's picture file chosen.
    Public Shared Sub Attachments()
        Dim F As Frm_Items3 = Items()
        ' Kettle is saved and picked, so the attachment buttons act on it.
        AddItem(F, "Kettle", "900", True)
        Pick(F, "Kettle")
        ' Each file name is answered in the file dialog before its Add click. big.bin must be
        ' refused as over 1 MB, while kettle.png and manual.txt are attached.
        For Each Name As String In {"big.bin", "kettle.png", "manual.txt"}
            ' T_DIR is set by the Fact to the folder where it wrote these files.
            OverseasEmploymentTests.AnswerFileDialog(IO.Path.Combine(Environment.GetEnvironmentVariable("T_DIR"), Name))
            F.Tb_PicsAdd.PerformClick() : Pump()
        Next
        F.Grd_Pics.CurrentCell = F.Grd_Pics.Rows(0).Cells(2)
        ' OnCellClick is protected, so reflection raises CellClick on column 2 of row 0. The Fact
        ' expects the shown picture to be 7 pixels wide, matching the 7×5 bitmap.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Grd_Pics, {New DataGridViewCellEventArgs(2, 0)})
        Console.WriteLine("SHOWN: " & F.Pic_Pics.Image.Width)
        F.Grd_Pics.CurrentCell = F.Grd_Pics.Rows(1).Cells(2)
        ' The text row is downloaded to copy.txt, and the name the server stored it under is
        ' logged so the Fact can check it is gone after the delete.
        OverseasEmploymentTests.AnswerFileDialog(IO.Path.Combine(Environment.GetEnvironmentVariable("T_DIR"), "copy.txt"))
        F.Tb_PicsDownload.PerformClick() : Pump()
        Console.WriteLine("STORED: " & F.Grd_Pics.CurrentRow.Cells(1).Value)
        F.Tb_PicsDelete.PerformClick() : Pump()
        ' The same png is chosen as the touch button's picture; the Fact expects its full path in
        ' Txt_PicFileName.
        OverseasEmploymentTests.AnswerFileDialog(IO.Path.Combine(Environment.GetEnvironmentVariable("T_DIR"), "kettle.png"))
        Press(F.Cmd_PicFileName) : Pump()
        Console.WriteLine("TOUCH PICTURE: " & F.Txt_PicFileName.Text)
    End Sub

    <Fact>
    Public Sub AttachmentsOnFtp()
        DropItems("Kettle")
        ' The folder name includes the database name, so runs against different databases do not
        ' share files.
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "item attachments " & Database)
        IO.Directory.CreateDirectory(Dir)
        ' File.Delete does not throw for a missing file, and removing an old copy.txt keeps a
        ' previous run's download from passing the content check.
        IO.File.Delete(IO.Path.Combine(Dir, "copy.txt"))
        ' New Byte(1100000) {} holds 1,100,001 zero bytes, which is over 1 MB of 1,048,576.
        IO.File.WriteAllBytes(IO.Path.Combine(Dir, "big.bin"), New Byte(1100000) {})
        Using B As New Drawing.Bitmap(7, 5) : B.Save(IO.Path.Combine(Dir, "kettle.png"), Drawing.Imaging.ImageFormat.Png) : End Using
        IO.File.WriteAllText(IO.Path.Combine(Dir, "manual.txt"), "kettle manual")
        Environment.SetEnvironmentVariable("T_DIR", Dir)
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.Attachments", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("MSG: Please select a file less than 1 MB", Output)
        Assert.Contains("SHOWN: 7", Output)
        Assert.Contains("MSG: Downloaded Successfully", Output)
        Assert.Equal("kettle manual", IO.File.ReadAllText(IO.Path.Combine(Dir, "copy.txt")))
        Assert.Contains("MSG: Deleted Successfully", Output)
        ' The stored name is taken from the STORED line. Downloading it over FTP must throw a
        ' WebException because the file was deleted.
        Dim Stored As String = Text.RegularExpressions.Regex.Match(Output, "STORED: (\S+)").Groups(1).Value
        Assert.ThrowsAny(Of Net.WebException)(Function() New Net.WebClient With {.Credentials = New Net.NetworkCredential("ftpuser@files.example", "FTP_PASSWORD_PLACEHOLDER")}.DownloadString("ftp://127.0.0.1/attachments/" & Stored))
        ' Only kettle.png is left attached to Kettle after the text file's delete.
        Assert.Equal("kettle.png", Scalar("select group_concat(p.original_filename) from items_pic p join items i on i.item_id=p.item_id where i.item_name='Kettle'"))
        Assert.Contains("TOUCH PICTURE: " & IO.Path.Combine(Dir, "kettle.png"), Output)
    End Sub

    ' Spare parts and articles: on a pump, two spare parts by Id (an unknown Id refused), the
    ' first changed to another part, the second deleted; the article a part is applicable in; two
    ' natures of complaint (an empty one not stored), the first renamed, the second deleted.
    Public Shared Sub PartsAndComplaints()
        Dim F As Frm_Items3 = Items()
        ' All five items are saved at 100 through the same screen before Pump is picked.
        For Each Name As String In {"Seal", "Impeller", "Bearing", "Motor", "Pump"}
            AddItem(F, Name, "100", True)
        Next
        ' Spare parts are entered by display id, so ids are read from the database by name.
        Dim Ids As Func(Of String, String) = Function(Name) CStr(Scalar("select display_id from items where item_name=@p0", Name))
        Pick(F, "Pump")
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_SpareParts") : Pump()
        ' Each answer is queued before its Add click. The first id must be refused, as the Fact's
        ' 'Not found' shows, and then Seal and Impeller are added.
        For Each Id As String In {"999", Ids("Seal"), Ids("Impeller")}
            AnswerInput(Id)
            F.Tb_AddSpareParts.PerformClick() : Pump()
        Next
        ' Row 0, Seal, is changed to Bearing and row 1, Impeller, is deleted, so the grid lists
        ' Bearing alone.
        F.Grd_SpareParts.CurrentCell = F.Grd_SpareParts.Rows(0).Cells(1)
        AnswerInput(Ids("Bearing"))
        F.Tb_EditSpareParts.PerformClick() : Pump()
        F.Grd_SpareParts.CurrentCell = F.Grd_SpareParts.Rows(1).Cells(1)
        F.Tb_DeleteSpareParts.PerformClick() : Pump()
        Console.WriteLine("PARTS: " & Cells(F.Grd_SpareParts, 1))
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_ApplicableInArticle") : Pump()
        ' On the applicable-in tab, Motor is added as the article in which Pump is applicable.
        AnswerInput(Ids("Motor"))
        F.Tb_AddApplicableInArticle.PerformClick() : Pump()
        Console.WriteLine("ARTICLES: " & Cells(F.Grd_ApplicableInArticle, 1))
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_NatureOfComplain") : Pump()
        ' The empty name must not be stored. Leaking is renamed to Leaking seal and Noise is
        ' deleted, leaving one complaint.
        For Each Name As String In {"", "Leaking", "Noise"}
            AnswerInput(Name)
            F.Tb_AddNatureOfComplainD.PerformClick() : Pump()
        Next
        F.Grd_NatureOfComplain.CurrentCell = F.Grd_NatureOfComplain.Rows(0).Cells(1)
        AnswerInput("Leaking seal")
        F.Tb_EditNatureOfComplainD.PerformClick() : Pump()
        F.Grd_NatureOfComplain.CurrentCell = F.Grd_NatureOfComplain.Rows(1).Cells(1)
        F.Tb_DeleteNatureOfComplainD.PerformClick() : Pump()
        Console.WriteLine("COMPLAINTS: " & Cells(F.Grd_NatureOfComplain, 1))
        ' Picking Bearing shows the link from the other side: Bearing is applicable in Pump.
        Pick(F, "Bearing")
        Console.WriteLine("BEARING IN: " & Cells(F.Grd_ApplicableInArticle, 1))
    End Sub

    <Fact>
    Public Sub SparePartsArticlesAndComplaints()
        DropItems("Seal", "Impeller", "Bearing", "Motor", "Pump")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.PartsAndComplaints", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("MSG: Not found", Output)
        Assert.Contains("PARTS: Bearing" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("ARTICLES: Motor" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("COMPLAINTS: Leaking seal" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("BEARING IN: Pump" & vbLf, Output.Replace(vbCr, ""))
        Assert.Equal("Leaking seal", Scalar("select group_concat(c.NatureOfComplain_Name) from items_natureofcomplain c join items i on i.item_id=c.item_id where i.item_name='Pump'"))
        ' The count takes rows where Pump is either the item or the spare part. The expected 2
        ' covers Pump's Bearing and Motor's Pump.
        Assert.Equal(2L, CLng(Scalar("select count(*) from items_spareparts s join items i on i.item_id in (s.item_id, s.sparepart_itemid) where i.item_name='Pump'")))
    End Sub

    ' The list tab: two items found by name, their list printed (Print Result); a unit line's
    ' profit, gross weight and name colour as its boxes are filled.
    Public Shared Sub PrintResultAndUnitLine()
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Chair", "1000", True)
        AddItem(F, "Chaise", "2000", True)
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainList") : Pump()
        ' "Chai" matches both Chair and Chaise, so the printed list holds both ids.
        F.Txt_ItemFind.Text = "Chai"
        Press(F.Cmd_ShowResults) : Pump()
        ' Print Result is logged with the report's class and selection formula. The Fact parses
        ' the item_id list out of the formula.
        Press(F.Cmd_PrintResult) : Pump()
        Console.WriteLine("REPORT: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " | " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainEntry") : Pump()
        F.Tb_Add.PerformClick() : Pump()
        ' Unit 3's name is set and then cleared. The Fact expects its background named Pink.
        F.Txt_UoM3.Text = "Crate" : F.Txt_UoM3.Text = ""
        F.Txt_DiscPrice1.Text = "120" : F.Txt_CostPrice1.Text = "90"
        ' OnLostFocus is raised on the cost box by reflection. The expected 25.00 matches (120 −
        ' 90) / 120 × 100.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Txt_CostPrice1, {EventArgs.Empty})
        ' The net and tare weights of unit 2 give the gross 11.5 + 0.5 = 12.0000 that the Fact
        ' expects.
        F.Txt_WeightNet2.Text = "11.5" : F.Txt_WeightTare2.Text = "0.5"
        Console.WriteLine("LINE: " & F.Txt_Profit1.Text & " " & F.Txt_WeightGross2.Text & " " & F.Txt_UoM3.BackColor.Name)
    End Sub

    <Fact>
    Public Sub PrintResultAndUnitLineFigures()
        DropItems("Chair", "Chaise")
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.PrintResultAndUnitLine", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Dim Ids As String = Scalar("select group_concat(item_id order by item_id) from items where item_name like 'Chai%'")
        Assert.Contains("REPORT: Dsr_ItemsList | {items.VoucherType_Id} = 151", Output)
        ' The ids inside "item_id} in [...]" are sorted numerically and joined, so the order in
        ' the formula does not matter. For example, "[12,11]" becomes "11,12", which is compared
        ' with the ids in the database.
        Assert.Equal(Ids, Text.RegularExpressions.Regex.Match(Output, "item_id\} in \[([0-9,]+)\]").Groups(1).Value.Split(","c).OrderBy(Function(I) CLng(I)).Aggregate(Function(A, B) A & "," & B))
        Assert.Contains("LINE: 25.00 12.0000 Pink", Output)
    End Sub

    ' An item of the invoices' list (19) saved with the ledger account the screen starts
    ' it with, then clicked in the tree.
    Public Shared Sub InvoiceItemShown()
        ' Only a name is entered: no unit and no account, so the item is saved with whatever the
        ' screen starts a new item with.
        Dim F As Frm_Items3 = Items()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "Invoice Pen"
        F.Tb_Save.PerformClick() : Pump()
        Pick(F, "Invoice Pen")
        ' The tree is clicked after Pick. The Fact expects the account text Stock in Trade and no
        ' DBNull in the output.
        Console.WriteLine("SHOWN: " & F.Txt_Name.Text & " | " & F.SlcMultiCombo_Coa.MyText)
    End Sub

    <Fact>
    Public Sub AnInvoiceItemIsShownWithItsAccount()
        DropItems("Invoice Pen")
        ' The screen is opened through the Items (invoices) menu entry, so its settings differ
        ' from the plain Items entry.
        Dim Output As String = Run("login", "admin", "admin", "open", "Items (invoices)", "call", "ItemsTests.InvoiceItemShown", "quit")
        Assert.DoesNotContain("DBNull", Output)
        Assert.Contains("SHOWN: Invoice Pen | Stock in Trade", Output)
    End Sub

    ' An item of the rice articles (whose settings start a new item with no ledger account)
    ' saved, then clicked in the tree.
    Public Shared Sub ItemWithoutAccountShown()
        Dim F As Frm_Items3 = Items()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "Plain Grain"
        F.Tb_Save.PerformClick() : Pump()
        Pick(F, "Plain Grain")
        ' The account text is logged between bars. The Fact expects it empty, followed by the
        ' opening balance label starting with the display id and name.
        Console.WriteLine("SHOWN: " & F.Txt_Name.Text & " | " & F.SlcMultiCombo_Coa.MyText & " | " & F.Lbl_ItemNameOpeningBalance.Text)
    End Sub

    <Fact>
    Public Sub AnItemWithoutAccountIsShown()
        DropItems("Plain Grain")
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Articles", "call", "ItemsTests.ItemWithoutAccountShown", "quit")
        Assert.DoesNotContain("DBNull", Output)
        ' The two spaces between the bars mean an empty account text.
        Assert.Matches("SHOWN: Plain Grain \|  \| \([0-9]+\) Plain Grain - ", Output)
    End Sub

    ' The rice articles open twice: an item saved and listed in the first, deleted in the second,
    ' then clicked in the first one's tree (not refreshed since).
    Public Shared Sub DeletedItemClicked()
        ' The script opens Rice Articles twice, so two item screens are MDI children. F saves and
        ' G deletes.
        Dim Both As Frm_Items3() = App.mdiMain.MdiChildren.OfType(Of Frm_Items3).ToArray
        Dim F As Frm_Items3 = Both(0), G As Frm_Items3 = Both(1)
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "Gone Grain"
        F.Tb_Save.PerformClick() : Pump()
        ' F's tree is refreshed after the save so that it lists Gone Grain. It is not refreshed
        ' again after G deletes the item.
        Press(F.Cmd_Refresh) : Pump()
        Pick(G, "Gone Grain")
        Answers.Enqueue(MsgBoxResult.Yes)
        G.Tb_Delete.PerformClick() : Pump()
        ' The stale node in F's tree is clicked. The Fact expects a blank name and a visible
        ' toolbar, with no error.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith("Gone Grain (")) : Pump()
        Console.WriteLine("SHOWN: [" & F.Txt_Name.Text & "] toolbar=" & F.Tb_Main.Visible)
    End Sub

    <Fact>
    Public Sub AnItemDeletedInAnotherScreenIsShownBlank()
        DropItems("Gone Grain")
        ' The Fact expects no "ERROR:" line at all, so showing the deleted item must not fail.
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Articles", "open", "Rice Articles", "call", "ItemsTests.DeletedItemClicked", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SHOWN: [] toolbar=True", Output)
    End Sub

    ' With the list searched, an item whose scan code is typed (Save pressed while the
    ' code is still in its cell) is saved, and a second one added the same way. After
    ' each save, the scan code grid shown by "..." lies in sight (page scrolled to the units).
    Public Shared Sub ScanCodesTyped()
        ' No open step is in this Fact's script; the screen is opened full screen inside the
        ' scenario.
        Dim F As Frm_Items3 = TradesTests.OpenOnFullScreen(Of Frm_Items3)("Items")
        AddItem(F, "Basil", "10", True)
        Press(F.Cmd_Refresh) : Pump()
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainList") : Pump()
        F.Txt_ItemFind.Text = "Basil"
        ' The list is searched once before the loop, so each Add runs while the list holds
        ' results.
        Press(F.Cmd_ShowResults) : Pump()
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainEntry") : Pump()
        For Each Name In {"Thyme", "Sage"}
            Ui.Click(F.Tb_Add) : Pump()
            F.Txt_Name.Text = Name
            F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
            ' The AutoScrollPosition getter returns negative offsets while the setter takes
            ' positive ones. Subtracting the current offset turns the table's visible position
            ' into an absolute one, scrolling the page to the units table.
            F.Tab_mainEntry.AutoScrollPosition = New Drawing.Point(F.Tlp_Units.Right - F.Tab_mainEntry.AutoScrollPosition.X, F.Tlp_Units.Top - F.Tab_mainEntry.AutoScrollPosition.Y) : Pump()
            Press(F.Cmd_ScanCodesUnit1)
            ' The Fact expects exactly one row to type into shown, and no "SCAN ROWS SHOWN: 0" for
            ' either item.
            Console.WriteLine("SCAN ROWS SHOWN: " & F.Grd_ItemScanCodes.DisplayedRowCount(False))
            Console.WriteLine("SCAN GRID IN SIGHT: " & TradesTests.InSight(F.Grd_ItemScanCodes))
            ' The code is left in the editing control with no EndEdit, so Save runs while the cell
            ' is still being edited.
            F.Grd_ItemScanCodes.EditingControl.Text = "SC-" & Name
            Ui.Click(F.Tb_Save) : Pump(1)
        Next
    End Sub

    <Fact>
    Public Sub ScanCodesAreSeenAndAddFollowsASave()
        DropItems("Basil", "Thyme", "Sage")
        Dim Output As String = Run("login", "admin", "admin", "call", "ItemsTests.ScanCodesTyped", "quit")
        ' Any message box line at all fails the Fact, so neither save may raise a complaint.
        Assert.DoesNotContain("MSG:", Output)
        Assert.Contains("SCAN ROWS SHOWN: 1", Output)
        Assert.DoesNotContain("SCAN ROWS SHOWN: 0", Output)
        Assert.DoesNotContain("SCAN GRID IN SIGHT: False", Output)
        Assert.Equal(2L, CLng(Scalar("select count(*) from items where item_name in ('Thyme','Sage')")))
    End Sub

    ' An item saved with two scan codes on unit 1 and one on unit 2 (the last still in its
    ' cell at Save), shown, edited, unit 1's "..." clicked (a row to type into) and saved untyped.
    ' The grid shown covers no other unit's "...". Both codes of unit 1 are
    ' in sight in that grid, with the row to type into.
    Public Shared Sub ScanCodesEdited()
        Dim F As Frm_Items3 = TradesTests.OpenOnFullScreen(Of Frm_Items3)("Items")
        ' Clearing the tree selection before Add keeps Clove from starting under a selected head.
        F.Tvw_COA.SelectedNode = Nothing : Ui.Click(F.Tb_Add) : Pump()
        F.Txt_Name.Text = "Clove" : F.Txt_UoM1.Text = "Pc" : F.Txt_UoM2.Text = "Box"
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        ' SC-A and SC-B go on unit 1 and SC-C2 on unit 2. SC-C2 is still in its cell when Save is
        ' clicked.
        For Each Code In {"SC-A", "SC-B", "SC-C2"}
            Press(If(Code = "SC-C2", F.Cmd_ScanCodesUnit2, F.Cmd_ScanCodesUnit1))
            F.Grd_ItemScanCodes.EditingControl.Text = Code
        Next
        Ui.Click(F.Tb_Save) : Pump(1)
        Pick(F, "Clove")
        Ui.Click(F.Tb_Edit) : Pump()
        Press(F.Cmd_ScanCodesUnit1)
        ' The trailing ";" in the expected "SC-A;SC-B;" is the empty row to type into, which Cells
        ' turns into an empty string.
        Console.WriteLine("CODES SHOWN: " & Cells(F.Grd_ItemScanCodes, 2))
        ' Only rows that are both visible and displayed count, so the codes must be in sight and
        ' not just loaded.
        Console.WriteLine("CODES IN SIGHT: " & String.Join(";", F.Grd_ItemScanCodes.Rows.Cast(Of DataGridViewRow).Where(Function(R) R.Visible And R.Displayed).Select(Function(R) R.Cells(2).Value)))
        For Each B In {F.Cmd_ScanCodesUnit2, F.Cmd_ScanCodesUnit3, F.Cmd_ScanCodesUnit4}
            ' Screen rectangles are compared, so the grid must not overlap units 2 to 4's buttons
            ' wherever they sit on the page.
            If F.Grd_ItemScanCodes.RectangleToScreen(F.Grd_ItemScanCodes.ClientRectangle).IntersectsWith(B.RectangleToScreen(B.ClientRectangle)) Then Console.WriteLine("COVERS: " & B.Name)
        Next
        Ui.Click(F.Tb_Save) : Pump(1)
        ' An item added with an empty code row left open at Save (after the other unit's code), then edited.
        Ui.Click(F.Tb_Add) : Pump()
        F.Txt_Name.Text = "Clove 2" : F.Txt_UoM1.Text = "Pc" : F.Txt_UoM2.Text = "Box"
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        ' Clove 2 ends with an empty code row open on unit 1 when Save is clicked. The Fact
        ' expects no empty code to be stored.
        For Each Code In {"SC-F", "SC-G2", ""}
            Press(If(Code.EndsWith("2"), F.Cmd_ScanCodesUnit2, F.Cmd_ScanCodesUnit1))
            F.Grd_ItemScanCodes.EditingControl.Text = Code
        Next
        Ui.Click(F.Tb_Save) : Pump(1)
        Ui.Click(F.Tb_Edit) : Pump()
        Press(F.Cmd_ScanCodesUnit1)
        Ui.Click(F.Tb_Save) : Pump(1)
        ' Unit 2's "..." left empty, then unit 1's: unit 1's codes in sight from the first.
        Pick(F, "Clove")
        Ui.Click(F.Tb_Edit) : Pump()
        ' Unit 2's grid is opened with nothing typed, then unit 1's. The codes of unit 1 must be
        ' in sight right away.
        Press(F.Cmd_ScanCodesUnit2)
        Press(F.Cmd_ScanCodesUnit1)
        Console.WriteLine("CODES IN SIGHT AFTER AN EMPTY ROW: " & String.Join(";", F.Grd_ItemScanCodes.Rows.Cast(Of DataGridViewRow).Where(Function(R) R.Visible And R.Displayed).Select(Function(R) R.Cells(2).Value)))
        Ui.Click(F.Tb_Save) : Pump(1)
        ' A new name and a code on unit 1 reverted: Clove shown as saved, and Edit + Save write neither.
        Ui.Click(F.Tb_Edit) : Pump()
        F.Txt_Name.Text = "Clove REVERTME"
        Press(F.Cmd_ScanCodesUnit1)
        F.Grd_ItemScanCodes.EditingControl.Text = "SC-R"
        Ui.Click(F.Tb_Revert) : Pump()
        ' After Revert, the name is Clove again and the grid lists SC-C2;SC-A;SC-B without SC-R.
        ' The Fact also finds no 'Clove REVERTME' row.
        Console.WriteLine("REVERTED: " & F.Txt_Name.Text & " " & Cells(F.Grd_ItemScanCodes, 2))
        Ui.Click(F.Tb_Edit) : Pump()
        Ui.Click(F.Tb_Save) : Pump(1)
        ' And an Add reverted shows Clove again.
        Ui.Click(F.Tb_Add) : Pump()
        F.Txt_Name.Text = "Clove GHOST"
        Ui.Click(F.Tb_Revert) : Pump()
        ' Reverting an Add must show Clove again, not the typed 'Clove GHOST'.
        Console.WriteLine("REVERTED ADD: " & F.Txt_Name.Text)
        ' An item added with codes, then edited: a code typed, unit 2's and unit 1's "..." left empty, saved; then Add.
        Ui.Click(F.Tb_Add) : Pump()
        F.Txt_Name.Text = "Clove 3" : F.Txt_UoM1.Text = "Pc" : F.Txt_UoM2.Text = "Box"
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        For Each Code In {"SC-H", "SC-I", "SC-J2"}
            Press(If(Code.EndsWith("2"), F.Cmd_ScanCodesUnit2, F.Cmd_ScanCodesUnit1))
            F.Grd_ItemScanCodes.EditingControl.Text = Code
        Next
        Ui.Click(F.Tb_Save) : Pump(1)
        Ui.Click(F.Tb_Edit) : Pump()
        Press(F.Cmd_ScanCodesUnit1)
        ' SC-K is typed on unit 1, and then unit 2's and unit 1's grids are opened empty before
        ' Save. The Fact expects SC-K stored.
        F.Grd_ItemScanCodes.EditingControl.Text = "SC-K"
        Press(F.Cmd_ScanCodesUnit2)
        Press(F.Cmd_ScanCodesUnit1)
        Ui.Click(F.Tb_Save) : Pump(1)
        Ui.Click(F.Tb_Add) : Pump()
        ' Right after Add, the scan code grid must have zero rows, not the rows left from Clove 3.
        Console.WriteLine("ADDED: rows=" & F.Grd_ItemScanCodes.RowCount)
    End Sub

    <Fact>
    Public Sub ScanCodesEditedAndSavedAndOtherUnitsReachable()
        ' Scan codes, then units, then items, matching all Clove names with like.
        For Each Query As String In {"delete from items_unit_scancodes where itemunit_id in (select itemunit_id from items_unit u join items i on i.item_id=u.item_id where i.item_name like 'Clove%')",
                         "delete u from items_unit u join items i on i.item_id=u.item_id where i.item_name like 'Clove%'", "delete from items where item_name like 'Clove%'"}
            Scalar(Query) ' an earlier run's item (what the screen's Delete removes)
        Next
        Dim Output As String = Run("login", "admin", "admin", "call", "ItemsTests.ScanCodesEdited", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.DoesNotContain("UNHANDLED", Output)
        Assert.Contains("CODES SHOWN: SC-A;SC-B;" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("CODES IN SIGHT: SC-A;SC-B;" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("CODES IN SIGHT AFTER AN EMPTY ROW: SC-A;SC-B;" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("ADDED: rows=0", Output)
        Assert.Contains("REVERTED: Clove SC-C2;SC-A;SC-B" & vbLf, Output.Replace(vbCr, ""))
        Assert.Equal(0L, CLng(Scalar("select count(*) from items where item_name='Clove REVERTME'")))
        Assert.Contains("REVERTED ADD: Clove" & vbLf, Output.Replace(vbCr, ""))
        Assert.DoesNotContain("COVERS:", Output)
        ' All nine codes across the Clove items in sorted order. SC-R and the empty code are not
        ' among them.
        Assert.Equal("SC-A,SC-B,SC-C2,SC-F,SC-G2,SC-H,SC-I,SC-J2,SC-K", Scalar("select group_concat(s.scancode order by s.scancode) from items_unit_scancodes s join items_unit u on u.itemunit_id=s.itemunit_id join items i on i.item_id=u.item_id where i.item_name like 'Clove%'"))
    End Sub

    ' With the opening cost locked (the rate shown from the amount), two opening lines of an
    ' item: 2 boxes (of 12 pieces) at 80 a piece, and 24 pieces at 960 a box.
    Public Shared Sub CostLockedOpenings()
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Lentils", "80", True)
        Pick(F, "Lentils")
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_OpeningBalance") : Pump()
        ' Each line is a quantity, a unit index, a rate and a rate unit index. For example, 2
        ' boxes at 80 a piece is 2 × 12 × 80 = 1,920, and 24 pieces at 960 a box is 24 ÷ 12 × 960
        ' = 1,920.
        For Each Line As String() In {New String() {"2", "1", "80", "0"}, New String() {"24", "0", "960", "1"}}
            Dim Entered As String() = Line
            OnDialog(Of Frm_ItemsAddEdit3)(Sub(D)
                                               D.Txt_Qty.Text = Entered(0) : D.Cmb_Unit.SelectedIndex = CInt(Entered(1))
                                               D.Txt_Rate.Text = Entered(2) : D.Cmb_RateUnit.SelectedIndex = CInt(Entered(3))
                                               D.Cmd_Ok.PerformClick()
                                           End Sub)
            F.Tb_AddItemsOpeningD.PerformClick() : Pump()
        Next
        Console.WriteLine("OPENINGS: " & Cells(F.Grd_ItemsOpening, 10, 12, 15, 17, 18))
    End Sub

    <Fact>
    Public Sub OpeningRatesUnderTheCostLockAreInTheRateUnit()
        ' An earlier run's item with its opening lines and sizes (what Delete would leave otherwise).
        Scalar("delete from items_opening where item_id in (select item_id from items where item_name='Lentils'); delete from items_sizes where item_id in (select item_id from items where item_name='Lentils')")
        ' DropItems then removes the rest of Lentils in child-first order.
        DropItems("Lentils")
        Dim Output As String
        Try
            ' The value lock is turned off and the cost lock on for voucher type 151, and the
            ' Finally block restores both flags even if Run throws.
            Scalar("update vouchertype_item set OpeningValue_Locked=0, OpeningCost_Locked=1 where vouchertype_id=151")
            Output = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.CostLockedOpenings", "quit")
        Finally
            Scalar("update vouchertype_item set OpeningValue_Locked=1, OpeningCost_Locked=0 where vouchertype_id=151")
        End Try
        Assert.DoesNotContain("ERROR", Output)
        ' Each line shows its quantity, unit, rate, rate unit and amount. The rate stays in the
        ' unit it was entered in, and both amounts are 1,920.
        Assert.Contains("OPENINGS: 2.000000000 Box 80.000000000 Pc 1,920.000000000;24.000000000 Pc 960.000000000 Box 1,920.000000000" & vbLf, Output.Replace(vbCr, ""))
    End Sub

    ' An item with the three sizes of the standard set and their prices, then one of a set with a
    ' single size, each shown in turn.
    Public Shared Sub SizesOfTwoItems()
        Dim F As Frm_Items3 = Items()
        ' The id of the one-size set's header row, which the Fact inserts before running.
        Dim Kids As Integer = CInt(Scalar("select customertype_id from customer_type where customertype_name='Kids Z' and ispostable=0"))
        ' Each entry is a name, a size set id and the MRP texts for that set's boxes: three for
        ' 16001 and one for Kids Z.
        For Each Item As Object() In {New Object() {"Big Shirt", 16001, New String() {"10", "20", "30"}}, New Object() {"Kid Shirt", Kids, New String() {"5"}}}
            F.Tvw_COA.SelectedNode = Nothing : F.Tb_Add.PerformClick() : Pump()
            F.Cmb_Sizes.SelectedValue = Item(1) : Pump()
            Dim Prices As String() = CType(Item(2), String())
            For N As Integer = 1 To Prices.Length
                ' Boxes are found by name through all child controls, numbered from 1 to match the
                ' price list.
                F.Controls.Find("Txt_SizesMRP" & N, True)(0).Text = Prices(N - 1)
            Next
            ' Add is False because the form is already in Add mode with the size prices filled.
            AddItem(F, CStr(Item(0)), "10", False)
        Next
        ' The second straight after the first, from the tree the first one's pick refreshed.
        For Each Name As String In {"Big Shirt", "Kid Shirt"}
            ' On a single-line If, ": Pump()" belongs to the Else branch, so Kid Shirt is selected
            ' straight from the tree that Big Shirt's Pick refreshed.
            If Name = "Big Shirt" Then Pick(F, Name) Else F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith(Name & " (")) : Pump()
            ' Each of the three size slots is logged as label, MRP and size id, joined by ";".
            Console.WriteLine("SIZES OF " & Name & ": " & String.Join(";", {1, 2, 3}.Select(Function(N) F.Controls.Find("Lbl_Size" & N, True)(0).Text & " " & F.Controls.Find("Txt_SizesMRP" & N, True)(0).Text & " " & F.Controls.Find("Lbl_SizeId" & N, True)(0).Text)))
        Next
    End Sub

    <Fact>
    Public Sub AnItemWithFewerSizesShowsNoneOfThePreviousItemsSizes()
        ' Both items are dropped before the run and again in the Finally block, so a failed run
        ' leaves neither behind.
        DropItems("Big Shirt", "Kid Shirt")
        ' Size rows of items that other runs took out without them: a new item takes a freed id.
        Scalar("delete s from items_sizes s left join items i on i.item_id=s.item_id where i.item_id is null")
        Scalar("delete from customer_type where customertype_name in ('Kids Z','Tiny Z')")
        ' A size set of one size, as the Item Sizes list writes it.
        Dim Kids As Long = NextId("customer_type", "customertype_id")
        ' Kids Z is inserted as a non-postable row with head 0, and Tiny Z as a postable row under
        ' it at the next id, which forms a set with one size.
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_code, customertype_name, defa, fiscalyear_id, company_id, owner_Id, ispostable, head_coaid) values " &
               "(@p0, 160, 5, 'KZ', 'Kids Z', 0, 1, 1, 1, 0, 0), (@p0+1, 160, 6, 'TZ', 'Tiny Z', 0, 1, 1, 1, 1, @p0)", Kids)
        Dim Output As String
        Try
            Output = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.SizesOfTwoItems", "quit")
        Finally
            ' The shirts are dropped before the size set rows are removed.
            DropItems("Big Shirt", "Kid Shirt")
            Scalar("delete from customer_type where customertype_name in ('Kids Z','Tiny Z')")
        End Try
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("SIZES OF Big Shirt: Small 10", Output)
        ' Kid Shirt's first slot must be Tiny Z at 5 with some id. Slots 2 and 3 must read " 0 0",
        ' which shows that none of Big Shirt's sizes carried over.
        Assert.Matches("SIZES OF Kid Shirt: Tiny Z 5\.0+ [0-9]+; 0 0; 0 0" & vbLf, Output.Replace(vbCr, ""))
    End Sub
End Class
