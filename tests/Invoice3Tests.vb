Imports System.Reflection

' The gen-3 invoice screen (Frm_SaleTaxInvoice3), invoice printing
' (Frm_SaleTaxInvoice_Printing), single-page entry and the tax authority posting.
Public Class Invoice3Tests
    ' An invoice to a name with "&" is printed; its SMS goes through the HTTP gateway
    ' with the name whole (the text is encoded into the gateway's address).
    Public Shared Sub PrintInvoiceWithSmsToAName()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Tb_Add)
        AddLine(F, "Green", "2")
        Pick(F.SlcMultiCombo_Customer, "Test")
        F.Txt_Name.Text = "Ali & Sons"
        F.Txt_CellNumber.Text = "03001234567"
        Click(F.Tb_Save)
        Click(F.Tb_Print)
        WaitFor(Function() Not F.Bw_SmsHttp.IsBusy, 15)
        Console.WriteLine("PRINTED: " & F.Txt_DisplayId.Text & " " & F.Txt_Name.Text)
    End Sub

    <Fact>
    Public Sub AnSmsToANameWithAnAmpersandIsSentWhole()
        MakeData()
        Scalar("update vouchertype_trans set SmsAtPrint=1, SmsViaHTTP_Enabled=1, SmsGateway='http://127.0.0.1:8731/sms/send?to=@@1&text=@@2', PrintWithoutPreview_Enabled=1 where vouchertype_id=250")
        Dim LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "sms", "sms.log")
        Dim Before As Integer = If(IO.File.Exists(LogFile), IO.File.ReadAllLines(LogFile).Length, 0)
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.PrintInvoiceWithSmsToAName", "quit")
            Assert.Contains("PRINTED: 1 Ali & Sons", Output)
            Dim Sent As String() = IO.File.ReadAllLines(LogFile).Skip(Before).ToArray()
            Assert.Contains(Sent, Function(L) L.Contains(vbTab & "03001234567" & vbTab & "Ali & Sons: your invoice 1 of Rs 240.00 dated "))
        Finally
            Scalar("update vouchertype_trans set SmsAtPrint=0, SmsViaHTTP_Enabled=0, SmsGateway='', PrintWithoutPreview_Enabled=0 where vouchertype_id=250")
        End Try
    End Sub

    ' A customer and two items of the lists the seeded invoice screen reads (253 customers,
    ' 254 items), each item with one unit; their ids are the next the program would give.
    Private Shared Customer As Long
    Private Shared Sub MakeData()
        Scalar("update users set Logged_In=0 where user_name='admin'")
        ' Leftovers of an earlier run, found by the names of this test's customer and items: the
        ' invoices of the customer, then the customer, the items and their units.
        Scalar("delete from saletax_d where saletaxm_id in (select saletaxm_id from saletax_m where customer_id in (select customer_id from customers where customer_name='Test Customer' and vouchertype_id=253))")
        Scalar("delete from saletax_m where customer_id in (select customer_id from customers where customer_name='Test Customer' and vouchertype_id=253)")
        Scalar("delete from customers where customer_name='Test Customer' and vouchertype_id=253")
        Scalar("delete from items_unit where item_id in (select item_id from items where item_name in ('Green Tea', 'Sugar 1kg') and vouchertype_id=254)")
        Scalar("delete from items where item_name in ('Green Tea', 'Sugar 1kg') and vouchertype_id=254")
        Customer = NextId("customers", "customer_id")
        Scalar("insert into customers (customer_id, vouchertype_id, Display_id, customer_name, customer_cellno, customertype_id, fiscalyear_id, companies_id, active, customer_coaid, zone_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values (@p0, 253, (select ifnull(max(c.Display_id),0)+1 from customers c where c.vouchertype_id=253), 'Test Customer', '03001234567', 14002, 1, 1, 1, 1, 14001, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)", Customer)
        For Each It In {New Object() {"Green Tea", 120D, 17D}, New Object() {"Sugar 1kg", 200D, 0D}}
            Dim Item As Long = NextId("items", "item_id")
            Scalar("insert into items (item_id, vouchertype_id, Display_id, item_name, ref, fiscalyear_id, companies_id, active, ispostable, TaxMethod_Id, Tax_Multiplier, Weight) values (@p0, 254, (select ifnull(max(i.Display_id),0)+1 from items i where i.vouchertype_id=254), @p1, '', 1, 1, 1, 1, 0, @p3, 0)", Item, It(0), It(1), It(2))
            Scalar("insert into items_unit (itemunit_id, item_id, uom_name, level, multiplier, packing, weight, discounted_price, retail_price, min_price, cost_price) values (@p0, @p1, 'Pcs', 1, 1, 1, 0, @p2, @p2, @p2, @p2)", NextId("items_unit", "itemunit_id"), Item, It(1))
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
                      ' The editor scrolls to its Save only when its fields' panel holds it.
                      Console.WriteLine("EDITOR HOLDS SAVE: " & E.FlowLayoutPanel1.ClientRectangle.Contains(E.Panel_SaveCancel.Bounds))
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
        Assert.Contains("EDITOR HOLDS SAVE: True", Output)
        Assert.DoesNotContain("EDITOR HOLDS SAVE: False", Output)
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Equal(1L, CLng(Scalar("select count(*) from saletax_m where vouchertype_id=250")))
        Assert.Equal(Customer, CLng(Scalar("select Customer_id from saletax_m where vouchertype_id=250")))
        Assert.Equal(840D, CDec(Scalar("select GrandTotal from saletax_m where vouchertype_id=250")))
        Assert.Equal(2L, CLng(Scalar("select count(*) from saletax_d d join saletax_m m on m.saletaxm_id=d.saletaxm_id where m.vouchertype_id=250")))
        Assert.Equal(-5D, CDec(Scalar("select sum(qty) from saletax_d d join saletax_m m on m.saletaxm_id=d.saletaxm_id where m.vouchertype_id=250")))
    End Sub
    ' A line of 2 x 120 with its tax % typed (17), and the invoice saved.
    Public Shared Sub AddTaxedLine()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Tb_Add)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).Any(Function(E) E.Visible),
                  Sub()
                      Dim E As Frm_SaleTaxInvoiceAddEdit3 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).First(Function(D) D.Visible)
                      Pick(E.SlcMultiCombo_Item, "Green")
                      E.Txt_Qty.Text = "2" : Leave(E.Txt_Qty)
                      E.Txt_TaxPercent.Text = "17" : Leave(E.Txt_TaxPercent)
                      Press(E.Cmd_Save)
                  End Sub)
        Click(F.Tb_AddD) : Pump(0.5)
        Pick(F.SlcMultiCombo_Customer, "Test")
        Click(F.Tb_Save)
    End Sub

    <Fact>
    Public Sub ATypedTaxPercentGivesTheLineItsTax()
        MakeData()
        Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddTaxedLine", "quit")
        Assert.Equal("17.0000 40.8000", Scalar("select concat(d.tax_percent, ' ', d.tax_value) from saletax_d d join saletax_m m on m.saletaxm_id=d.saletaxm_id where m.vouchertype_id=250"))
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
    ' Scenario: open the saved invoice for edit, change the second line's quantity in the line
    ' editor (embedded, as seeded) and save.
    Public Shared Sub EditLineAndSave()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Move_First)
        Click(F.Tb_Edit)
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(1).Cells("Item / Product Name")
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).Any(Function(E) E.Visible),
                  Sub()
                      Dim E As Frm_SaleTaxInvoiceAddEdit3 = Application.OpenForms.OfType(Of Frm_SaleTaxInvoiceAddEdit3).First
                      E.Txt_Qty.Text = "4"
                      Leave(E.Txt_Qty)
                      Press(E.Cmd_Save)
                  End Sub)
        Click(F.Tb_EditD)
        Pump(1)
        Click(F.Tb_Save)
        Console.WriteLine("SAVED: " & F.Txt_GrandTotal.Text & " LINES: " & F.Grd_SaleTax.Rows.Count & " ADD SHOWN: " & F.Tb_Add.Visible)
        Answers.Enqueue(MsgBoxResult.Yes)
        Click(F.Tb_Delete)
    End Sub

    ' Scenario: open the saved invoice for edit, delete its first line, move to the last line and
    ' save.
    Public Shared Sub DeleteLineAndSave()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Move_First)
        Click(F.Tb_Edit)
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(0).Cells("Item / Product Name")
        Click(F.Tb_DeleteD)
        F.Grd_SaleTax.CurrentCell = F.Grd_SaleTax.Rows(1).Cells("Item / Product Name")
        Click(F.Tb_Save)
        Console.WriteLine("SAVED: " & F.Txt_GrandTotal.Text & " LINES: " & F.Grd_SaleTax.Rows.Count & " ADD SHOWN: " & F.Tb_Add.Visible)
        Answers.Enqueue(MsgBoxResult.Yes)
        Click(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub ALineIsDeletedAndTheInvoiceSaved()
        MakeData()
        Assert.Contains("SAVED: 1", Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddInvoice", "quit"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.DeleteLineAndSave", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SAVED: 600.00 LINES: 1 ADD SHOWN: True", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from saletax_m where vouchertype_id=250")))
    End Sub

    <Fact>
    Public Sub ALineIsEditedInTheEmbeddedEditorAndTheInvoiceSaved()
        MakeData()
        Assert.Contains("SAVED: 1", Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddInvoice", "quit"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.EditLineAndSave", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.DoesNotContain("UNHANDLED:", Output)
        Assert.Contains("SAVED: 1,040.00 LINES: 2 ADD SHOWN: True", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from saletax_m where vouchertype_id=250")))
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
        ' A user's choices: fiscal posting (the invoice's Setup tab), the user's point of sale (Users and Rights).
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
            Scalar("update users set FBR_POS_ID='', FBR_POS_Code='' where user_name='admin'")
        End Try
    End Sub

    <Fact>
    Public Sub AFiscalInvoicePostsItsTaxAndTotalWithTheirDecimals()
        MakeData()
        Scalar("update vouchertype_trans set FBR_Integrated=1 where vouchertype_id=250")
        Scalar("update users set FBR_POS_ID=77, FBR_POS_Code='POS-A' where user_name='admin'")
        Try
            Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddTaxedLine", "quit")
            ' The invoice as the fiscal service's stand-in kept it, under its fiscal number.
            Dim Posted As String = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "fiscal", CStr(Scalar("select ref_no from saletax_m where vouchertype_id=250")) & ".json"))
            Assert.Contains("""TotalTaxCharged"":40.8", Posted)
            Assert.Contains("""TotalBillAmount"":280.8", Posted)
        Finally
            Scalar("update vouchertype_trans set FBR_Integrated=0 where vouchertype_id=250")
            Scalar("update users set FBR_POS_ID='', FBR_POS_Code='' where user_name='admin'")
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
    ' Scenario: on the List tab, search the day's invoices, first for a number that does not
    ' exist, then all; open the found one by double-clicking it.
    Public Shared Sub SearchInvoices()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        F.Tab_Main.SelectedTab = F.Tab_List
        Pump()
        F.Txt_VoucherIdFrom.Text = "99"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("FOUND: " & F.Grd_Results.Rows.Count)
        F.Txt_VoucherIdFrom.Text = ""
        Press(F.Cmd_ShowResults)
        Console.WriteLine("FOUND: " & F.Grd_Results.Rows.Count & " #" & CStr(F.Grd_Results.Rows(0).Cells("Trans Id").Value) & " " & CStr(F.Grd_Results.Rows(0).Cells("Item").Value))
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows(0).Cells("Trans Id")
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Results, {EventArgs.Empty})
        Pump(0.5)
        Console.WriteLine("OPENED: " & F.Txt_DisplayId.Text & " " & F.Txt_Ref.Text & " LINES: " & F.Grd_SaleTax.Rows.Count)
    End Sub

    <Fact>
    Public Sub TheListTabFindsTheDaysInvoicesAndOpensOne()
        MakeData()
        Assert.Contains("SAVED: 1", Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddInvoice", "quit"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.SearchInvoices", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("FOUND: 0" & vbLf & "FOUND: 2 #1 Green Tea", Output)
        Assert.Contains("OPENED: 1 R-1 LINES: 2", Output)
    End Sub

    ' Scenario: an invoice with the customer's cell number is saved and printed; the voucher type
    ' sends its SMS through the HTTP gateway at print.
    Public Shared Sub PrintInvoiceWithSms()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Tb_Add)
        AddLine(F, "Green", "2")
        Pick(F.SlcMultiCombo_Customer, "Test")
        F.Txt_CellNumber.Text = "03001234567"
        Click(F.Tb_Save)
        Click(F.Tb_Print)
        WaitFor(Function() Not F.Bw_SmsHttp.IsBusy, 15)
        Console.WriteLine("PRINTED: " & F.Txt_DisplayId.Text)
    End Sub

    <Fact>
    Public Sub PrintingAnInvoiceSendsItsSmsThroughTheGateway()
        MakeData()
        ' SMS at print through the user's gateway: a user's choice in the invoice's Setup tab (off as
        ' seeded); the text is the seed's (SmsToSend_Id 4).
        Scalar("update vouchertype_trans set SmsAtPrint=1, SmsViaHTTP_Enabled=1, SmsGateway='http://127.0.0.1:8731/sms/send?to=@@1&text=@@2', PrintWithoutPreview_Enabled=1 where vouchertype_id=250")
        Dim LogFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "sms", "sms.log")
        Dim Before As Integer = If(IO.File.Exists(LogFile), IO.File.ReadAllLines(LogFile).Length, 0)
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.PrintInvoiceWithSms", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Contains("PRINTED: 1", Output)
            Dim Sent As String() = IO.File.ReadAllLines(LogFile).Skip(Before).ToArray()
            Assert.Contains(Sent, Function(L) L.Contains(vbTab & "03001234567" & vbTab & ": your invoice 1 of Rs 240.00 dated "))
        Finally
            Scalar("update vouchertype_trans set SmsAtPrint=0, SmsViaHTTP_Enabled=0, SmsGateway='', PrintWithoutPreview_Enabled=0 where vouchertype_id=250")
        End Try
    End Sub

    ' Hide Menu, then Close of the screen gives the side menu and its Quit back.
    Public Shared Sub HideMenuAndClose()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        ItemsTests.HideMenuAndClose(F, F.Cmd_ShowMenu, F.tb_Close)
    End Sub

    <Fact>
    Public Sub HideMenuThenCloseGivesTheMenuBack()
        Assert.Contains("MENU: Frm_SaleTaxInvoice3 True", Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.HideMenuAndClose", "quit"))
    End Sub

    ' Enters one transaction on the single page: Sale (0) or Purchase (1), party, item, qty, rate.
    Private Shared Sub EnterSinglePage(ByVal F As Frm_SalePurchaseSinglePage, ByVal TransType As Integer, ByVal Party As String, ByVal Item As String, ByVal Qty As String, ByVal Rate As String)
        Click(F.Tb_Add)
        F.Cmb_TransType.SelectedIndex = TransType
        F.Cmb_Party.SelectedIndex = F.Cmb_Party.FindString(Party)
        Pick(F.SlcMultiCombo_Item, Item)
        F.Txt_Qty.Text = Qty
        F.Txt_Rate.Text = Rate
        Pump(0.1)
    End Sub

    ' Scenario: two purchases of one item, then a sale of it, first without its quantity (refused);
    ' the sale shows the avg. cost, balance and gain; the results list both kinds with totals.
    Public Shared Sub EnterSalesAndPurchases()
        Dim F As Frm_SalePurchaseSinglePage = Screen(Of Frm_SalePurchaseSinglePage)()
        EnterSinglePage(F, 1, "Test", "Green", "10", "100")
        Console.WriteLine("SAVE SHOWN: " & F.Tb_Save.Visible & " ADD SHOWN: " & F.Tb_Add.Visible)
        Click(F.Tb_Save)
        EnterSinglePage(F, 1, "Test", "Green", "5", "130")
        Click(F.Tb_Save)
        EnterSinglePage(F, 0, "Test", "Green", "", "150")
        Click(F.Tb_Save)
        F.Txt_Qty.Text = "4"
        Console.WriteLine("SALE: avg=" & F.Txt_AvgCost.Text & " bal=" & F.Txt_BalQty.Text & " amount=" & F.Txt_Amount.Text & " gain=" & F.Txt_GainLoss.Text)
        Click(F.Tb_Save)
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: sale=" & F.Grd_ResultsSale.Rows.Count & " purchase=" & F.Grd_ResultsPurchase.Rows.Count)
        For Each R As DataGridViewRow In F.Grd_Totals.Rows
            Console.WriteLine("TOTAL: " & CStr(R.Cells("Type").Value) & " " & CDec(R.Cells("Qty").Value).ToString("0.00") & " " & CDec(R.Cells("Amount").Value).ToString("0.00"))
        Next
        Click(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_DisplayId.Text & " " & F.Cmb_TransType.Text & " " & F.Cmb_Party.Text & " " & F.Txt_Qty.Text)
    End Sub

    <Fact>
    Public Sub TheSinglePageEntersSalesAndPurchasesAndShowsTheirResults()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale/Purchase Single Page", "call", "Invoice3Tests.EnterSalesAndPurchases", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("SAVE SHOWN: True ADD SHOWN: False", Output)
        Assert.Contains("MSG: Please enter the Qty.", Output)
        Assert.Contains("SALE: avg=110.00 bal=15.00 amount=600.00 gain=160.00", Output)
        Assert.Contains("RESULTS: sale=1 purchase=2", Output)
        Assert.Contains("TOTAL: Sale 4.00 600.00" & vbLf & "TOTAL: Purchase 15.00 1650.00", Output)
        Assert.Contains("FIRST: 1 Purchase Test Customer 10.00", Output)
        Assert.Equal(3L, CLng(Scalar("select count(*) from saletax_m where vouchertype_id=252")))
        Assert.Equal(11D, CDec(Scalar("select sum(qty) from saletax_d d join saletax_m m on m.saletaxm_id=d.saletaxm_id where m.vouchertype_id=252")))
        Assert.Equal(0L, CLng(Scalar("select QtyPositve from saletax_m where vouchertype_id=252 and Display_Id='3'")))
    End Sub

    ' A saved line's weight (its qty times the unit's weight) keeps its decimals.
    Public Shared Sub ShowWeight()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Move_First)
        Console.WriteLine("WEIGHT: " & CStr(F.Grd_SaleTax.Rows(0).Cells("Weight").Value))
    End Sub

    <Fact>
    Public Sub ASavedLineShowsItsWeightWithDecimals()
        MakeData()
        ' The unit's weight, as the item screen saves it.
        Scalar("update items_unit set weight=0.3 where item_id=(select item_id from items where item_name='Green Tea' and vouchertype_id=254)")
        Assert.Contains("SAVED: 1", Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.AddInvoice", "quit"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.ShowWeight", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("WEIGHT: 0.60" & vbLf, Output)
    End Sub

    ' A line added from the item box, then deleted; leaving the line's type box with no
    ' line left changes nothing.
    Public Shared Sub LeaveTypeWithoutLine()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Tb_Add)
        Pick(F.SlcMultiCombo_ItemAddbyBarcode, "Green")
        Console.WriteLine("ADDED: " & F.Grd_SaleTax.Rows.Count)
        Click(F.Tb_DeleteD)
        Leave(F.Tb_CmbTransType)
        Console.WriteLine("LINES: " & F.Grd_SaleTax.Rows.Count)
    End Sub

    ' A line added from the item box is given a quantity of 0 in the entry strip (the type box
    ' writes it to the line); then the unit boxes and the discount and tax boxes are left.
    Public Shared Sub LeaveUnitsWithZeroQty()
        Dim F As Frm_SaleTaxInvoice3 = Screen(Of Frm_SaleTaxInvoice3)()
        Click(F.Tb_Add)
        Pick(F.SlcMultiCombo_ItemAddbyBarcode, "Green")
        F.Tb_TxtItemsQtyC.Text = "0"
        Leave(F.Tb_CmbTransType)
        For Each Box As Control In New Control() {F.Cmb_Units, F.Cmb_UnitRate, F.Tb_TxtItemsDiscPercent, F.Tb_TxtItemsDisc2Percent, F.Tb_TxtItemsTaxPercent}
            Leave(Box)
            Console.WriteLine("LEFT " & Box.Name & " " & Box.Visible & ": " & CStr(F.Grd_SaleTax.Rows(0).Cells("Total Pcs").Value) & " " & CStr(F.Grd_SaleTax.Rows(0).Cells("Rate/Pc").Value))
        Next
    End Sub

    <Fact>
    Public Sub LeavingTheStripBoxesOfALineOfNoPiecesGivesItNoRatePerPiece()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.LeaveUnitsWithZeroQty", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.DoesNotContain("UNHANDLED:", Output)
        Assert.Contains("LEFT Cmb_Units True: 0.00 0" & vbLf, Output)
        Assert.Contains("LEFT Tb_TxtItemsTaxPercent", Output)
    End Sub

    <Fact>
    Public Sub LeavingTheTypeBoxWithNoLineChangesNothing()
        MakeData()
        Dim Output As String = Run("login", "admin", "admin", "open", "Sale Invoice (gen 3)", "call", "Invoice3Tests.LeaveTypeWithoutLine", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.DoesNotContain("UNHANDLED:", Output)
        Assert.Contains("ADDED: 1" & vbLf, Output)
        Assert.Contains("LINES: 0" & vbLf, Output)
    End Sub
End Class
