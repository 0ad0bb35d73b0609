' Issue "Sale and purchase invoices": Frm_SaleTaxInvoice4 opened from the menu for its voucher
' types, run as a user would.
Public Class Invoice4Tests
    Public Shared Sub Explore()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        Console.WriteLine("TAB: " & F.Tab_Main.Visible & " " & F.Tab_Main.TabPages.Count & " add:" & F.Tb_Add.Visible)
    End Sub
End Class
