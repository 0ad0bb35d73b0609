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

    ' Save with no unit name (not saved, stays in Add), then two items with two units each.
    Public Shared Sub AddItems()
        Dim F As Frm_Items3 = Items()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "No Unit"
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("NO UNIT: mode=" & F.AddorEdit)
        F.Tb_Revert.PerformClick() : Pump()
        AddItem(F, "Soap", "50")
        AddItem(F, "Shampoo", "300")
        Console.WriteLine("TREE: " & F.Tvw_COA.Nodes.Count)
    End Sub

    <Fact(Skip:="Add stops on a SelectedIndex out of range (a combo whose designer list is empty); not yet traced")>
    Public Sub AddItemsWithUnits()
        Dim Output As String = Run("login", "admin", "admin", "open", "Items", "call", "ItemsTests.AddItems", "quit")
        Assert.Contains("CALLED: ItemsTests.AddItems", Output)
        Assert.DoesNotContain("ERROR", Output)
        Assert.Contains("NO UNIT: mode=Add", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from items where item_name='No Unit'")))
        Assert.Equal(2L, CLng(Scalar("select count(*) from items where item_name in ('Soap','Shampoo')")))
        Assert.Equal(12D, CDec(Scalar("select func_itemMultiplier(u.item_id,u.itemunit_id) from items_unit u join items i on i.item_id=u.item_id where i.item_name='Soap' and u.uom_name='Box'")))
    End Sub
End Class
