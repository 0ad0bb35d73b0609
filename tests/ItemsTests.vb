Imports Xunit

' Issue "Items": the item screen Frm_Items3 opened from the menu, its units and dialogs.
Public Class ItemsTests
    Private Shared Function Items() As Frm_Items3
        Return Screen(Of Frm_Items3)()
    End Function

    Private Shared Sub AddItem(ByVal F As Frm_Items3, ByVal Name As String, ByVal Price As String)
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = Name
        F.Txt_UoM1.Text = "Pc"
        F.Txt_RetailPrice1.Text = Price : F.Txt_DiscPrice1.Text = Price
        F.Txt_UoM2.Text = "Box" : F.Txt_Multiplier2.Text = "12"
        F.Txt_RetailPrice2.Text = CDec(Price) * 12 : F.Txt_DiscPrice2.Text = CDec(Price) * 12
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: " & F.Txt_Name.Text & " id=" & F.Txt_ItemId.Text & " mode=" & F.AddorEdit)
    End Sub

    ' Save with no unit name (not saved, stays in Add), then two items with two units each; the
    ' first with a size set, a colour and a scan code on its second unit.
    Public Shared Sub AddItems()
        Dim F As Frm_Items3 = Items()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "No Unit" : F.Txt_UoM1.Text = ""
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("NO UNIT: mode=" & F.AddorEdit)
        F.Tb_Revert.PerformClick() : Pump()
        F.Tb_Add.PerformClick() : Pump()
        F.Cmb_Sizes.SelectedValue = 16001 : Pump()
        F.Txt_SizesMRP1.Text = "45" : F.Txt_SizesMRP2.Text = "55"
        F.Tvw_Colors.Nodes("16102").Checked = True
        Press(F.Cmd_ScanCodesUnit2)
        F.Grd_ItemScanCodes.EditingControl.Text = "8964000123457"
        F.Grd_ItemScanCodes.EndEdit() : Pump()
        AddItem(F, "Soap", "50", False)
        AddItem(F, "Shampoo", "300", True)
    End Sub

    Private Shared Sub AddItem(ByVal F As Frm_Items3, ByVal Name As String, ByVal Price As String, ByVal Add As Boolean)
        If Add Then F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = Name
        F.Txt_UoM1.Text = "Pc"
        F.Txt_RetailPrice1.Text = Price : F.Txt_DiscPrice1.Text = Price
        F.Txt_UoM2.Text = "Box" : F.Txt_Multiplier2.Text = "12"
        F.Txt_RetailPrice2.Text = CDec(Price) * 12 : F.Txt_DiscPrice2.Text = CDec(Price) * 12
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: " & F.Txt_Name.Text & " mode=" & F.AddorEdit)
    End Sub

    ' Two items; the tree after refresh, one browsed, edited, found by name and by scan code, the
    ' other deleted.
    Public Shared Sub BrowseEditFindDelete()
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Tea", "500", True)
        AddItem(F, "Rice", "200", True)
        Press(F.Cmd_Refresh) : Pump()
        Console.WriteLine("TREE: " & String.Join(",", F.Tvw_COA.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith("Tea")) : Pump()
        Console.WriteLine("SHOWN: " & F.Txt_Name.Text & " " & F.Txt_UoM2.Text & " " & F.Txt_RetailPrice2.Text)
        F.Tb_Edit.PerformClick() : Pump()
        F.Txt_RetailPrice1.Text = "550" : F.Txt_Name2.Text = "Green Tea"
        F.Tb_Save.PerformClick() : Pump()
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainList") : Pump()
        F.Txt_ItemFind.Text = "Ric"
        Press(F.Cmd_ShowResults) : Pump()
        Console.WriteLine("FOUND: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Name").Value).Distinct))
        F.Txt_ItemFind.Text = ""
        F.Txt_barcodeFind.Text = "nothing"
        Key(F.Txt_barcodeFind, Chr(13))
        F.Tab_Main.SelectedTab = F.Tab_Main.TabPages("Tab_mainEntry") : Pump()
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Cast(Of TreeNode).First(Function(N) N.Text.StartsWith("Rice")) : Pump()
        Answers.Enqueue(MsgBoxResult.Yes)
        F.Tb_Delete.PerformClick() : Pump()
        Console.WriteLine("TREE: " & String.Join(",", F.Tvw_COA.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
    End Sub

    <Fact>
    Public Sub BrowseEditFindDeleteItems()
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.BrowseEditFindDelete", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("SHOWN: Tea Box 6,000.00", Output)
        Assert.Contains("FOUND: Rice" & vbLf, Output.Replace(vbCr, ""))
        Assert.Contains("MSG: Not found", Output)
        Assert.Contains("MSG: Delete Rice ?", Output)
        Assert.Equal(550D, CDec(Scalar("select u.retail_price from items_unit u join items i on i.item_id=u.item_id where i.item_name='Tea' and u.uom_name='Pc'")))
        Assert.Equal("Green Tea", Scalar("select item_name2 from items where item_name='Tea'"))
        Assert.Equal(0L, CLng(Scalar("select count(*) from items where item_name='Rice'")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from items_unit u left join items i on i.item_id=u.item_id where i.item_id is null")))
    End Sub

    ' The item list printed (the print type of the settings), then the sticker rows of one item
    ' (as the sticker prints write them, with the Code 128 picture of its code).
    Public Shared Sub PrintListAndSticker()
        Dim F As Frm_Items3 = Items()
        AddItem(F, "Sugar", "120", True)
        F.Tb_Print.PerformClick() : Pump()
        Console.WriteLine("REPORT: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " | " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
        GetType(Frm_Items3).GetMethod("PrintBarcode", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, New Object() {3, 115D, ""})
        Console.WriteLine("STICKER: " & F.Txt_DisplayId.Text)
    End Sub

    <Fact>
    Public Sub PrintItemListAndBarcodeSticker()
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.PrintListAndSticker", "quit")
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("REPORT: Dsr_ItemsList | {items.VoucherType_Id} = 151", Output)
        Dim DisplayId As Long = CLng(Scalar("select display_id from items where item_name='Sugar'"))
        Dim Code As String = DisplayId.ToString("00000")
        Assert.Equal(3L, CLng(Scalar("select count(*) from temp_items where ID=@p0 and disc_rate=115", Code)))
        Dim Picture As Byte() = Scalar("select pic from temp_items where ID=@p0 limit 1", Code)
        Using Image As New Drawing.Bitmap(New IO.MemoryStream(Picture))
            Dim Result As ZXing.Result = New ZXing.BarcodeReader().Decode(Image)
            Assert.Equal(ZXing.BarcodeFormat.CODE_128, Result.BarcodeFormat)
            Assert.Equal(Code, Result.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddItemsWithUnits()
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
End Class
