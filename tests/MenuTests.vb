' Issue "Database": every screen registered in the menu opens for admin without an error box.
Public Class MenuTests
    <Fact>
    Public Sub EveryRegisteredScreenOpensWithoutAnErrorBox()
        Dim Registered As Integer = CInt(Scalar("select count(distinct v.vouchertype_id) from vouchertype v join rights r on r.module_id=v.vouchertype_id and r.accesstype_id=6 where r.user_id=1 and v.head_vouchertypeid=0"))
        Dim Lines As String() = Run("login", "admin", "admin", "openall", "quit").Split(vbLf).Where(Function(L) L.StartsWith("SCREEN: ")).ToArray
        Assert.Equal(Registered, Lines.Length)
        Assert.All(Lines, Sub(L) Assert.Matches("^SCREEN: .* -> \w+$", L))
    End Sub
End Class
