Imports System.Reflection

' Issue "Sale and purchase invoices": Frm_SaleTaxInvoice4 opened from the menu for its voucher
' types (Sale Invoice 200, Purchase Invoice 201, Delivery Note 202), run as a user would, on a
' customer, a supplier and two items made here.
Public Class Invoice4Tests
    ' A customer, a supplier, two items (Pcs, and Box of 12) and the ledger accounts the postings use.
    Public Shared Sub MakeData()
        Scalar("delete from saletax_d; delete from saletax_m; delete from financials; delete from stocks; " &
               "delete from customers where vouchertype_id in (210,211); delete from items where VoucherType_Id=220; " &
               "delete from items_unit where item_id in (901,902); delete from coa where coa_id between 9001 and 9010; " &
               "delete from customer_type where customertype_id=241")
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_name, fiscalyear_id, company_id, ispostable) values (241, 240, 1, 'Retail', 1, 1, 1)")
        Scalar("insert into coa (coa_id, coa_name, companies_id, fiscalyear_id) values (9001,'Cash',1,1),(9002,'Sales',1,1),(9003,'Alpha Traders',1,1),(9004,'Beta Supplies',1,1),(9005,'Sales Tax',1,1)")
        Scalar("insert into customers (customer_id, Display_id, customer_name, customer_cellno, customer_address, customertype_id, vouchertype_id, companies_id, fiscalyear_id, active, customer_coaid, LetterHead_id) values " &
               "('501','1','Alpha Traders','03001234567','Mall Road',241,210,1,1,1,9003,1),('502','1','Beta Supplies','03007654321','Canal Road',241,211,1,1,1,9004,1)")
        Scalar("insert into items (item_id, display_id, item_name, VoucherType_Id, companies_id, fiscalyear_id, ispostable, active, TaxMethod_Id) values (901,'1','Widget',220,1,1,1,1,'0'),(902,'2','Gadget',220,1,1,1,1,'0')")
        Scalar("insert into items_unit (itemunit_id, item_id, level, uom_name, unit_id, multiplier, discounted_price, retail_price, cost_price) values " &
               "(9011,901,'1','Pcs',1,'1',100,120,70),(9012,901,'2','Box',1,'12',1200,1440,840),(9021,902,'1','Pcs',1,'1',50,60,30)")
        Scalar("update vouchertype_trans set ContraGainCoa_Id=9002, ContraGst1Coa_Id=9005 where vouchertype_id in (200,201,202)")
    End Sub

    ' Types Text into a multi-column combo and picks the first row listed, as a user does.
    Public Shared Sub PickFrom(ByVal Combo As slcMultiCombo.slcMultiCombo, ByVal Text As String)
        Combo.MyText = Text
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Combo, Nothing)
        Pump(0.2)
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("Pick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Combo, {0})
        Pump(0.2)
    End Sub

    ' Leaves a box as the user does by tabbing on (its LostFocus runs).
    Public Shared Sub Leave(ByVal Box As Control)
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    Public Shared Sub Shot(ByVal Name As String)
        Pump(0.5)
        Process.Start("import", "-window root /tmp/inv4_" & Name & ".png").WaitForExit()
    End Sub

    ' Adds one line through the line editor (the dialog Add opens): item, quantity, then Save.
    Public Shared Sub AddLine(ByVal F As Frm_SaleTaxInvoice4, ByVal Item As String, ByVal Qty As String)
        Dim Before As Integer = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Count
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Count > Before AndAlso Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Last.Visible,
                  Sub()
                      Dim D As Frm_SaleTaxInvoiceAddEdit4 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit4).Last
                      If Item <> "" Then PickFrom(D.SlcMultiCombo_Item, Item)
                      D.Txt_Qty.Text = Qty
                      Leave(D.Txt_Qty)
                      Console.WriteLine("SV: " & String.Join("|", {D.Cmb_Units, D.Cmb_UnitRate, D.Cmb_UnitCarry, D.Cmb_UnitZakat, D.Cmb_QtyType}.Select(Function(C) C.Name & "=" & Convert.ToString(C.SelectedValue) & "/" & C.Text)) & " lt=" & D.Txt_LineTotal.Text)
                      Console.WriteLine("LINE: id=" & D.SlcMultiCombo_Item.MyId & " units=" & D.Cmb_Units.Items.Count & " lv=" & F.VisibleLevels & " " & D.SlcMultiCombo_Item.MyText & " unit=" & D.Cmb_Units.Text & " rate=" & D.Txt_Rate.Text & " total=" & D.Txt_LineTotalAfterTax.Text)
                      ' Clicked without pumping messages here, so the dialog's own loop sees it close.
                      D.Cmd_Save.PerformClick()
                  End Sub)
        F.Tb_AddD.PerformClick()
        Pump(0.3)
    End Sub

    Public Shared Sub NewSaleInvoice()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        Console.WriteLine("COLS: " & F.Grd_SaleTax.ColumnCount)
        F.Tb_Add.PerformClick() : Pump()
        Console.WriteLine("COLS: " & F.Grd_SaleTax.ColumnCount)
        PickFrom(F.SlcMultiCombo_Customer, "Alpha")
        F.Txt_Ref.Text = "PO-77"
        AddLine(F, "Widget", "3")
        AddLine(F, "Gadget", "4")
        Console.WriteLine("ROWS: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
        Shot("lines")
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("SAVED: id=" & F.Txt_Id.Text & " no=" & F.Txt_DisplayId.Text & " mode=" & F.AddorEdit)
        Shot("saved")
    End Sub
End Class
