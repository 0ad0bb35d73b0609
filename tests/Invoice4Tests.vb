' Issue "Sale and purchase invoices": Frm_SaleTaxInvoice4 opened from the menu for its voucher
' types, run as a user would.
Public Class Invoice4Tests
    Public Shared Sub Shot(ByVal Name As String)
        Pump(0.5)
        Process.Start("import", "-window root /tmp/inv4_" & Name & ".png").WaitForExit()
    End Sub

    Public Shared Sub Explore()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        Console.WriteLine("TAB: " & F.Tab_Main.Visible & " " & F.Tab_Main.TabPages.Count & " add:" & F.Tb_Add.Visible)
        Shot("open")
        F.Tb_Add.PerformClick() : Pump()
        Console.WriteLine("ADD: id=" & F.Txt_Id.Text & " no=" & F.Txt_DisplayId.Text & " mode=" & F.AddorEdit)
        Shot("add")
        Console.WriteLine("FLP: " & F.Flp_Master.Visible & " " & F.Flp_Master.Bounds.ToString & " kids=" & F.Flp_Master.Controls.Cast(Of Control).Count(Function(c) c.Visible) & " parent=" & F.Flp_Master.Parent.Name)
        For Each c As Control In F.Tab_Entry.Controls
            If c.Visible Then Console.WriteLine("VIS: " & c.Name & " " & c.Bounds.ToString)
        Next
    End Sub
End Class
