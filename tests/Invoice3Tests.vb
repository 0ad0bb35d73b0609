Imports System.Reflection

' Issue 11: the gen-3 invoice screen (Frm_SaleTaxInvoice3), invoice printing
' (Frm_SaleTaxInvoice_Printing), single-page entry and the tax authority posting.
Public Class Invoice3Tests
    ' A customer and two items of the lists the seeded invoice screen reads (253 customers,
    ' 254 items), each item with one unit.
    Private Shared Sub MakeData()
        Scalar("update users set Logged_In=0 where user_name='admin'")
        Scalar("delete from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where vouchertype_id=250)")
        Scalar("delete from saletax_m where vouchertype_id=250")
        Scalar("delete from customers where vouchertype_id=253")
        Scalar("delete from items_unit where item_id in (select item_id from items where vouchertype_id=254)")
        Scalar("delete from items where vouchertype_id=254")
        Scalar("delete from customer_type where customertype_id=2510")
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, Display_Id, customertype_name, fiscalyear_id, company_id, ispostable) values (2510, 253, 1, 'Retail', 1, 1, 1)")
        Scalar("insert into customers (customer_id, vouchertype_id, Display_id, customer_name, customer_cellno, customertype_id, fiscalyear_id, companies_id, active) values (2501, 253, 1, 'Test Customer', '03001234567', 2510, 1, 1, 1)")
        For Each It In {New Object() {2541, "Green Tea", 120D, 17D}, New Object() {2542, "Sugar 1kg", 200D, 0D}}
            Scalar("insert into items (item_id, vouchertype_id, Display_id, item_name, ref, fiscalyear_id, companies_id, active, ispostable, TaxMethod_Id, Tax_Multiplier, Weight) values (@p0, 254, @p0 - 2540, @p1, '', 1, 1, 1, 1, 0, @p3, 0)", It(0), It(1), It(2), It(3))
            Scalar("insert into items_unit (itemunit_id, item_id, uom_name, level, multiplier, packing, weight, discounted_price, retail_price, min_price, cost_price) values (@p0, @p0, 'Pcs', 1, 1, 1, 0, @p1, @p1, @p1, @p1)", It(0), It(2))
        Next
    End Sub

    ' Picks the first row the list shows for the text, as the user does in the drop-down.
    Friend Shared Sub Pick(ByVal Combo As Object, ByVal Text As String)
        Combo.MyText = Text
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Combo.GetType.GetMethod("OpenList", Flags).Invoke(Combo, Nothing)
        Combo.GetType.GetMethod("Pick", Flags).Invoke(Combo, {0})
        Pump(0.2)
    End Sub

    ' Clicks a toolbar button as the user does.
    Friend Shared Sub Click(ByVal Button As ToolStripItem)
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Button, {EventArgs.Empty})
        Pump(0.2)
    End Sub

    ' Leaves a box as the user does when tabbing out of it.
    Friend Shared Sub Leave(ByVal Box As Control)
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    ' Adds a line through the line editor (embedded in the screen) with the item and quantity given.
    Friend Shared Sub AddLine(ByVal F As Frm_SaleTaxInvoice3, ByVal Item As String, ByVal Qty As String)
        Dim Before As Integer = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).Count
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).Count > Before AndAlso Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).Last.Visible,
                  Sub()
                      Dim E As Frm_SaleTaxInvoiceAddEdit3 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).Last
                      Pick(E.SlcMultiCombo_Item, Item)
                      E.Txt_Qty.Text = Qty
                      Leave(E.Txt_Qty)
                      Press(E.Cmd_Save)
                      If Not E.IsDisposed AndAlso E.Visible Then E.Close()
                  End Sub)
        Click(F.Tb_AddD)
        Pump(0.5)
    End Sub

    ' Scenario: a new invoice with two lines; first saved without the customer (refused), then
    ' with it.
    Public Shared Sub AddInvoice()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Tb_Add)
        AddLine(F, "Green", "2")
        AddLine(F, "Sugar", "3")
        Console.WriteLine("LINES: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
        Click(F.Tb_Save)
        Pick(F.SlcMultiCombo_Customer, "Test")
        F.Txt_Ref.Text = "R-1"
        Click(F.Tb_Save)
        Console.WriteLine("SAVED: " & F.Txt_DisplayId.Text & " " & F.Tb_Add.Visible)
    End Sub

    <Fact>
    Public Sub AnInvoiceWithTwoLinesIsSavedOnlyWithItsCustomer()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddInvoice", "quit")
        Assert.Contains("OPEN: Frm_SaleTaxInvoice3" & vbLf, Output)
        Assert.Contains("MSG: Please select the proper", Output)
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Equal(1L, CLng(Scalar("select count(*) from saletax_m where vouchertype_id=250")))
        Assert.Equal(2501L, CLng(Scalar("select Customer_id from saletax_m where vouchertype_id=250")))
        Assert.Equal(2L, CLng(Scalar("select count(*) from saletax_d d join saletax_m m on m.saletaxm_id=d.saletaxm_id where m.vouchertype_id=250")))
        Assert.Equal(-5D, CDec(Scalar("select sum(qty) from saletax_d d join saletax_m m on m.saletaxm_id=d.saletaxm_id where m.vouchertype_id=250")))
    End Sub
    ' Scenario: browse to the saved invoice, change its ref and save, then delete it.
    Public Shared Sub EditAndDeleteInvoice()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Move_First)
        Console.WriteLine("SHOWN: " & F.Txt_DisplayId.Text & " " & F.Txt_Ref.Text & " LINES: " & F.Grd_SaleTax.Rows.Count & " TOTAL: " & F.Txt_GrandTotal.Text)
        Click(F.Tb_Edit)
        F.Txt_Ref.Text = "R-2"
        Click(F.Tb_Save)
        Console.WriteLine("EDITED: " & CStr(Scalar("select concat(ref_no, ' ', edited) from saletax_m where vouchertype_id=250")))
        Answers.Enqueue(MsgBoxResult.Yes)
        Click(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub AnInvoiceIsBrowsedEditedAndDeleted()
        MakeData()
        Assert.Contains("SAVED: 1", Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddInvoice", "quit"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.EditAndDeleteInvoice", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SHOWN: 1 R-1 LINES: 2 TOTAL: 840.00", Output)
        Assert.Contains("EDITED: R-2 1", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from saletax_m where vouchertype_id=250")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from saletax_d where saletaxm_id not in (select saletaxm_id from saletax_m)")))
    End Sub
    ' Scenario: search the invoices of the day, first for a number that does not exist, then all;
    ' print the found one by double-clicking it.
    Public Shared Sub PrintInvoice()
        Dim F As Frm_SaleTaxInvoice_Printing = Screen(Of Frm_SaleTaxInvoice_Printing)()
        F.Txt_VoucherIdFrom.Text = "99"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("FOUND: " & F.Grd_Results.Rows.Count)
        F.Txt_VoucherIdFrom.Text = ""
        Press(F.Cmd_ShowResults)
        Console.WriteLine("FOUND: " & F.Grd_Results.Rows.Count)
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows(0).Cells("Trans Id")
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Results, {EventArgs.Empty})
        Pump(0.5)
        Dim P As Frm_PrintPreview = App.Frm_PrintPreview
        Console.WriteLine("PRINTED: " & P.Visible & " " & P.rpt_Viewer.ReportSource.GetType.Name & " id=" & CStr(CType(P.rpt_Viewer.ParameterFieldInfo(0).CurrentValues(0), CrystalDecisions.Shared.ParameterDiscreteValue).Value))
    End Sub

    <Fact>
    Public Sub ThePrintingScreenFindsTheDaysInvoicesAndPrintsOneInItsLayout()
        MakeData()
        Assert.Contains("SAVED: 1", Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddInvoice", "quit"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Invoice Printing", "call", "Invoice3Tests.PrintInvoice", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("FOUND: 0" & vbLf & "FOUND: 1", Output)
        Assert.Matches("PRINTED: True Dsr_SaleTaxInvoicePrintRALTATIA id=\d+", Output)
    End Sub
    ' Scenario: a new invoice of a fiscal voucher type is saved; it is posted to the tax
    ' authority's fiscal service (its stand-in on this machine, setting FBR_API_URL).
    Public Shared Sub PostInvoiceToFiscalService()
        AddInvoice()
        Console.WriteLine("REF: " & Screen(Of Frm_SaleTaxInvoice3)().Txt_Ref.Text)
    End Sub

    <Fact>
    Public Sub AFiscalVoucherTypePostsTheSavedInvoiceAndKeepsTheFiscalNumber()
        MakeData()
        Scalar("update vouchertype_trans set FBR_Integrated=1 where vouchertype_id=250")
        Scalar("update users set FBR_POS_ID=77, FBR_POS_Code='POS-A' where user_name='admin'")
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.PostInvoiceToFiscalService", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            ' The stand-in numbers an invoice from the point of sale, the invoice's time and its number.
            Dim Fiscal As String = Text.RegularExpressions.Regex.Match(Output, "REF: (77\d{12}-\w+)").Groups(1).Value
            Assert.NotEqual("", Fiscal)
            Assert.Equal(Fiscal, CStr(Scalar("select ref_no from saletax_m where vouchertype_id=250")))
            Assert.Contains("""InvoiceNumber"":""" & Fiscal & """", CStr(Scalar("select remarks from saletax_m where vouchertype_id=250")))
        Finally
            Scalar("update vouchertype_trans set FBR_Integrated=0 where vouchertype_id=250")
        End Try
    End Sub

    Public Shared Sub ShowSinglePage()
        Dim F As Frm_SalePurchaseSinglePage = Screen(Of Frm_SalePurchaseSinglePage)()
        Console.WriteLine("SINGLE: " & F.Lbl_FormCaption.Text & " / " & F.Tb_CmbFiscalYear.Text & " / " & F.Tb_CmbCompany.Text & " / " & F.Tb_CmbCompany.Enabled)
    End Sub

    <Fact>
    Public Sub TheSinglePageOpensOnTheUsersYearAndCompany()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale/Purchase Single Page", "call", "Invoice3Tests.ShowSinglePage", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SINGLE: Sale/Purchase Single Page / 2026-2027 / DORNEMEX / False", Output)
    End Sub
End Class
