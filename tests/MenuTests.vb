' Issue "Database": every screen registered in the menu opens for admin without an error box.
Public Class MenuTests
    <Fact>
    Public Sub EveryRegisteredScreenOpensWithoutAnErrorBox()
        Dim Registered As Integer = CInt(Scalar("select count(distinct v.vouchertype_id) from vouchertype v join rights r on r.module_id=v.vouchertype_id and r.accesstype_id=6 where r.user_id=1 and v.head_vouchertypeid=0"))
        Dim Lines As String() = Run("login", "admin", "admin", "openall", "quit").Split(vbLf).Where(Function(L) L.StartsWith("SCREEN: ")).ToArray
        Assert.Equal(Registered, Lines.Length)
        Assert.All(Lines, Sub(L) Assert.Matches("^SCREEN: .* -> \w+$", L))
    End Sub
    ' Numbers given as MAX()+1 (Common.NextAvailableID) go on past 9 (on a text column MAX('9','10')
    ' is '9'): after ten items numbered in a row, the item saved from the item screen is the eleventh.
    Public Shared Sub AddEleventhItem()
        Dim F As Frm_Items3 = Screen(Of Frm_Items3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_Name.Text = "Db Eleventh" : F.Txt_UoM1.Text = "Pc"
        F.SlcMultiCombo_Coa.MyId = "15901" : F.SlcMultiCombo_Coa.MyText = "Stock in Trade"
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    <Fact>
    Public Sub TheEleventhNumberFollowsTheTenth()
        Dim Top As Long = CLng(Scalar("select ifnull(max(display_id),0) from items where vouchertype_id=151"))
        Try
            For I As Integer = 1 To 10
                Scalar("insert into items (item_id, display_id, item_name, VoucherType_Id, companies_id, fiscalyear_id, ispostable, active) values (99000+@p0, @p1, concat('Db ', @p0), 151, 1, 1, 1, 1)", I, Top + I)
            Next
            Run("login", "admin", "admin", "open", "Items", "call", "MenuTests.AddEleventhItem", "quit")
            Assert.Equal((Top + 11).ToString, Scalar("select group_concat(display_id) from items where vouchertype_id=151 and display_id>=@p0", Top + 11).ToString)
        Finally
            Scalar("delete from items_unit where item_id in (select item_id from items where item_name like 'Db %'); delete from items where item_name like 'Db %'")
        End Try
    End Sub
End Class
