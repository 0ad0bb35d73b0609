' Drives the customer screen and its neighbours (trial balance, receipt voucher, trade schemes and
' both re-index screens) through their controls, then checks the results in the run's output and
' in the database. Each Fact passes Run a script of login, open, call and quit steps. Each "call"
' step names one of the Public Shared scenario methods here, which works on a form the script
' already opened and writes tagged lines such as SAVED: or PRICE ROWS:. The Fact then asserts on
' those lines together with the CALLED: and MSG: lines in the output. Facts remove or create rows
' by name with Scalar before the run so a rerun starts from the same data. Dialogs are answered by
' WhenReady handlers set up before the click that shows them, and private members are reached
' through reflection.
Imports System.Reflection
Imports Xunit

' The customer screen Frm_Customers3 opened from the
' menu, its price-list and opening-balance dialogs, its list and its print.
Public Class CustomersTests
    ''' <summary>
    ''' Every customer scenario gets its form through this, so each acts on the screen that the
    ''' script's preceding "open", "Customers" step put up.
    ''' </summary>
    Private Shared Function Customers() As Frm_Customers3
        Return Screen(Of Frm_Customers3)()
    End Function

    ' Drops the list of a multi-column combo (its Dropdown fills it from the typed text) and picks
    ' the first row, as the user does with the arrow and Enter.
    Private Shared Sub PickFirst(ByVal Combo As slcMultiCombo.slcMultiCombo, ByVal Typed As String)
        ' The text has to be in place before OpenList, and Pick then takes row 0, whatever matches
        ' first. The typed text must therefore single out the wanted row: "Mu Holdings (" matches
        ' the account named "Mu Holdings (n)" and not a customer merely called Mu Holdings.
        Combo.MyText = Typed
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' OpenList and Pick are non-public, so they are found by name. If either is renamed in
        ' slcMultiCombo, GetMethod returns Nothing and the Invoke call raises a
        ' NullReferenceException.
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", Flags).Invoke(Combo, Nothing)
        ' The argument array carries one Integer, the row index 0.
        GetType(slcMultiCombo.slcMultiCombo).GetMethod("Pick", Flags).Invoke(Combo, {0})
    End Sub

    ''' <summary>
    ''' Fills what a save needs for an "Individual" customer, including a licence. The licence is
    ''' built from the name, e.g. "CNIC-Alpha Traders", so each customer gets its own.
    ''' </summary>
    Private Shared Sub AddCustomer(ByVal F As Frm_Customers3, ByVal Name As String)
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = Name
        F.Txt_Address.Text = Name & " Road"
        F.Txt_Cellno.Text = "0300-1234567"
        F.Cmb_BusinessCategory.Text = "Individual"
        F.Txt_LicienceNumber.Text = "CNIC-" & Name
        F.Tb_Save.PerformClick() : Pump()
        ' The customer Facts do not assert on this line; it only puts each saved customer's ids
        ' into the run output.
        Console.WriteLine("SAVED: " & F.Txt_CustomerName.Text & " id=" & F.Txt_CustomerId.Text & " display=" & F.Txt_DisplayId.Text)
    End Sub

    ' Add with the name left empty, then with an individual's licence (CNIC) left empty (neither is
    ' saved, the form stays in Add), then two customers.
    Public Shared Sub AddCustomers()
        Dim F As Frm_Customers3 = Customers()
        F.Tb_Add.PerformClick() : Pump()
        ' Save with every field empty. The Fact expects the mode to stay "Add" and no customer row
        ' with an empty name.
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("EMPTY NAME: mode=" & F.AddorEdit)
        ' Only a name and the Individual category are given, so the licence is missing. The Fact
        ' expects "MSG: Licience No is mandatory" and no row for 'No Licence'.
        F.Txt_CustomerName.Text = "No Licence"
        F.Cmb_BusinessCategory.Text = "Individual"
        F.Tb_Save.PerformClick() : Pump()
        Console.WriteLine("NO LICENCE: mode=" & F.AddorEdit)
        ' The refused record is reverted before AddCustomer presses Add again for the two real
        ' customers.
        F.Tb_Revert.PerformClick() : Pump()
        AddCustomer(F, "Alpha Traders")
        AddCustomer(F, "Beta Stores")
    End Sub

    ' The trial balance's account tree and the receipt voucher line's account picker: is the
    ' ledger account of the customer Alpha Traders listed?
    Public Shared Sub AlphaInTrialBalance()
        Dim F As rpt_TrialAcc = Screen(Of rpt_TrialAcc)()
        Press(F.Cmd_Refresh)
        ' Find with True searches every level of the tree. The key is "C" followed by the
        ' customer's account id, e.g. account 512 gives "C512", and the Fact expects exactly one
        ' match ("TREE: 1").
        Console.WriteLine("TREE: " & F.Tvw_COA.Nodes.Find("C" & Scalar("select customer_coaid from customers where customer_name='Alpha Traders'").ToString, True).Length)
    End Sub

    Public Shared Sub AlphaInReceiptVoucher()
        Dim F As Frm_PaymentReceiptVoucher3 = Screen(Of Frm_PaymentReceiptVoucher3)()
        ' A voucher is put into Add before a line can be added to it; the line dialog opens only
        ' at the Tb_AddJVd click below.
        F.Tb_Add.PerformClick() : Pump()
        ' The handler is set up before the Tb_AddJVd click and waits for a visible line dialog.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_PaymentReceiptVoucherAddEdit3).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_PaymentReceiptVoucherAddEdit3 = Application.OpenForms.OfType(Of Frm_PaymentReceiptVoucherAddEdit3).First
                      D.SlcMultiCombo_Coa.MyText = "Alpha Traders"
                      ' This is the same reflective OpenList as in PickFirst, but without Pick, so
                      ' the rows offered for the typed text can be read from Table.
                      GetType(slcMultiCombo.slcMultiCombo).GetMethod("OpenList", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(D.SlcMultiCombo_Coa, Nothing)
                      ' The Fact expects "OFFERED: Alpha Traders (", meaning the account is
                      ' offered under its name followed by the display id in parentheses.
                      Console.WriteLine("OFFERED: " & String.Join(",", D.SlcMultiCombo_Coa.Table.Rows.Cast(Of DataRow).Select(Function(R) R("Name"))))
                      ' Cancel closes the dialog without adding a voucher line.
                      Press(D.Cmd_Cancel)
                  End Sub)
        F.Tb_AddJVd.PerformClick() : Pump()
    End Sub

    ' A customer is added, its address edited, the records browsed (after Refresh, which loads the
    ' list the navigation moves in), then it is deleted.
    Public Shared Sub EditBrowseDelete()
        Dim F As Frm_Customers3 = Customers()
        AddCustomer(F, "Gamma Co")
        F.Tb_Edit.PerformClick() : Pump()
        F.Txt_Address.Text = "New Market Road"
        ' These edited values are printed only after the navigation below, so the EDITED line
        ' reflects the record as reloaded, not the text just typed.
        F.Cmb_Default.Text = "Yes"
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_First.PerformClick() : Pump()
        Console.WriteLine("FIRST: " & F.Txt_CustomerName.Text)
        ' The new customer is expected to be the last record; the Fact asserts "LAST: Gamma Co".
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("LAST: " & F.Txt_CustomerName.Text)
        Console.WriteLine("EDITED: " & F.Txt_Address.Text & " default=" & F.Cmb_Default.Text)
        ' Previous has to land on some other customer; the Fact asserts that "PREVIOUS: Gamma Co"
        ' never appears.
        F.Move_Previous.PerformClick() : Pump()
        Console.WriteLine("PREVIOUS: " & F.Txt_CustomerName.Text)
        ' Last is pressed again so that Delete acts on Gamma Co. The Fact expects the "Are you
        ' Sure ?" and "Deleted successfully" messages, with both the customer and its "Gamma Co ("
        ' account gone.
        F.Move_Last.PerformClick() : Pump()
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    ' Price-list lines and opening-balance lines through their dialogs, once with no item picked.
    Public Shared Sub PriceListAndOpening()
        Dim F As Frm_Customers3 = Customers()
        AddCustomer(F, "Delta Mart")
        F.Tb_Edit.PerformClick() : Pump()
        ' The price-list tab is chosen while the customer is in Edit, before the line dialog is
        ' opened.
        F.Tab_Main.SelectedTab = F.Tab_PriceList : Pump()
        Dim Tries As Integer = 0
        ' The handler is set up before the Tb_AddItemsD click further down, which shows the
        ' price-list line dialog.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_CustomerAddEdit3).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_CustomerAddEdit3 = Application.OpenForms.OfType(Of Frm_CustomerAddEdit3).First
                      ' The first OK is pressed with no item picked. The Fact expects "MSG:
                      ' Invalid Data", and the same dialog is then filled in and confirmed.
                      D.Cmd_Ok.PerformClick()
                      Pump()
                      ' The Fact creates "Delta Soap" with one unit before the run, so the first
                      ' row offered is that item.
                      PickFirst(D.SlcMultiCombo_Item, "Delta Soap")
                      D.Txt_Price.Text = "12.5"
                      D.Txt_Discount.Text = "2"
                      D.Cmd_Ok.PerformClick()
                  End Sub)
        F.Tb_AddItemsD.PerformClick() : Pump()
        ' Cell 4 holds the item name and cell 7 the price; the Fact expects "PRICE ROWS: 1 Delta
        ' Soap 12.5".
        Console.WriteLine("PRICE ROWS: " & F.Grd_PriceList.RowCount & " " & F.Grd_PriceList.Rows(0).Cells(4).Value & " " & F.Grd_PriceList.Rows(0).Cells(7).Value)

        ' No field names the opening-balance page, so it is found by walking up the parents from
        ' its grid until the first TabPage is reached, or the top if there is none.
        Dim ObPage As TabPage = Nothing
        Dim P As Control = F.Grd_CoaOpening
        While P IsNot Nothing And ObPage Is Nothing
            ObPage = TryCast(P, TabPage) : P = P.Parent
        End While
        F.Tab_Main.SelectedTab = ObPage : Pump()
        ' Two lines are added. 500 takes type index 0 and 120 takes index 1, and the Fact expects
        ' their stored sum to be 380, which is 500 − 120, so the index-1 line counts against the
        ' balance.
        For Each Amount As String In {"500", "120"}
            ' A fresh handler is set up in each pass, before that pass's Tb_AddCoaOpeningD click.
            WhenReady(Function() Application.OpenForms.OfType(Of Frm_Customer3_OpeningBal).Any(Function(D) D.Visible),
                      Sub()
                          Dim D As Frm_Customer3_OpeningBal = Application.OpenForms.OfType(Of Frm_Customer3_OpeningBal).First
                          D.Txt_Amount.Text = Amount
                          D.Cmb_Type.SelectedIndex = If(Amount = "120", 1, 0)
                          D.Cmd_Ok.PerformClick()
                      End Sub)
            F.Tb_AddCoaOpeningD.PerformClick() : Pump()
        Next
        Console.WriteLine("OPENING ROWS: " & F.Grd_CoaOpening.RowCount)
        ' This save stores both kinds of lines. The Fact then reads the price line by the item's
        ' single unit and the opening lines by the customer.
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    ' The list tab shows the customers; the print shows the customer list report.
    Public Shared Sub ListAndPrint()
        Dim F As Frm_Customers3 = Customers()
        AddCustomer(F, "Epsilon Ltd")
        ' The list tab has to be shown before Cmd_ShowResults fills Grd_Results.
        F.Tab_Main.SelectedTab = F.Tab_mainList : Pump()
        F.Cmd_ShowResults.PerformClick() : Pump()
        Console.WriteLine("LISTED ROWS: " & F.Grd_Results.RowCount)
        F.Tb_Print.PerformClick() : Pump()
        ' The report is read from the shared preview form. The Fact expects Dsr_Customers filtered
        ' by "{Customers.VoucherType_Id} = 140".
        Console.WriteLine("REPORT: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
    End Sub

    ' After a customer of a category, Add starts with none; a customer saved without one shows none
    ' and is edited and saved again.
    Public Shared Sub NoCategory()
        Dim F As Frm_Customers3 = Customers()
        AddCustomer(F, "Kappa NoCat")
        ' This Add comes right after an Individual customer was saved. The Fact expects the
        ' category to be empty ("ADD CATEGORY: []"), not carried over.
        F.Tb_Add.PerformClick() : Pump()
        Console.WriteLine("ADD CATEGORY: [" & F.Cmb_BusinessCategory.Text & "]")
        ' No category is given, so the licence check of Individuals does not apply; the Fact
        ' asserts that no "mandatory" message appears.
        F.Txt_CustomerName.Text = "Lambda NoCat"
        F.Tb_Save.PerformClick() : Pump()
        ' Refresh and Last reload Lambda NoCat from the stored list, so the category shown is the
        ' one that was saved.
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_Last.PerformClick() : Pump()
        Console.WriteLine("SAVED CATEGORY: " & F.Txt_CustomerName.Text & " [" & F.Cmb_BusinessCategory.Text & "]")
        F.Tb_Edit.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        ' An empty mode ("mode=[]") shows that the edit save went through and left Edit.
        Console.WriteLine("EDIT SAVED: mode=[" & F.AddorEdit & "]")
    End Sub

    ' A customer saved on the ledger account of another customer (picked in the account box), then
    ' edited and saved.
    Public Shared Sub PickedAccountEdit()
        Dim F As Frm_Customers3 = Customers()
        AddCustomer(F, "Mu Holdings")
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Mu Branch"
        ' The customer's account is picked from those of other customers instead of getting a new
        ' one.
        PickFirst(F.SlcMultiCombo_Coa, "Mu Holdings (")
        F.Tb_Save.PerformClick() : Pump()
        F.Tb_Edit.PerformClick() : Pump()
        F.Txt_Address.Text = "Branch Road"
        ' After this edit save, the Fact checks that both customers share one account id and that
        ' the account is still named "Mu Holdings (n)".
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    ' Each print type of the screen's settings (1-7) for a new customer, then (browsed to it) its
    ' ledger and an attachment.
    Public Shared Sub PrintsAndLedger()
        Dim F As Frm_Customers3 = Customers()
        AddCustomer(F, "Eta Foods")
        ' Refresh and Last make the new customer the current record. The single price-list print
        ' (type 5) filters by its party id, which the Fact expects to be non-zero.
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_Last.PerformClick() : Pump()
        For Each Type As Integer In {1, 2, 3, 4, 5, 6, 7}
            ' PrintType_Id is private and is set through reflection on each pass. If the field is
            ' renamed, GetField returns Nothing and the SetValue call fails.
            GetType(Frm_Customers3).GetField("PrintType_Id", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(F, Type)
            F.Tb_Print.PerformClick() : Pump()
            Console.WriteLine("PRINT " & Type & ": " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
        Next
        ' The Fact expects a row count and a numeric balance in the HISTORY line, and the ledger
        ' report Dsr_LedgerAccWOchqDate for user 1.
        Press(F.Cmd_PrintPartyLedger)
        Console.WriteLine("HISTORY: " & F.Grd_PartyHistory.RowCount & " / " & F.Lbl_PartyBalance.Text)
        Console.WriteLine("LEDGER: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
        ' An attachment, uploaded to the FTP server of the settings row.
        OverseasEmploymentTests.AnswerFileDialog(Environment.GetEnvironmentVariable("T_FILE"))
        ' OnClick is protected on ToolStripItem, so it is invoked through reflection with empty
        ' EventArgs. The file-dialog answer has to be queued beforehand.
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Tb_PicsAdd, {EventArgs.Empty})
        Pump()
        ' Cell 1 of the last row holds the stored name. The Fact downloads that name and compares
        ' its content with "licence scan".
        Console.WriteLine("ATTACHED: " & F.Grd_Pics.Rows(F.Grd_Pics.RowCount - 1).Cells(1).Value)
    End Sub

    ' Family member, delivery days (saved with the customer), a job (stored when added) and a
    ' brand discount (stored when the percent cell's editor is left with Enter), then reopened; a
    ' customer added next has no delivery days.
    Public Shared Sub TabLines()
        Dim F As Frm_Customers3 = Customers()
        ' Walks up from a control to its TabPage and selects that page. The control has to sit
        ' inside a TabPage; otherwise C becomes Nothing and reading C.Parent fails.
        Dim Show As Action(Of Control) = Sub(C)
                                             While Not TypeOf C Is TabPage : C = C.Parent : End While
                                             F.Tab_Main.SelectedTab = C : Pump()
                                         End Sub
        AddCustomer(F, "Theta Foods")
        F.Tb_Edit.PerformClick() : Pump()
        Show(F.Grd_FamilyMembers)
        ' The answer "Sara" is queued before the add that asks for the member's name.
        Invoice4Tests.AnswerInput("Sara")
        F.Tb_FamilyMembersAdd.PerformClick() : Pump()
        Show(F.chk_DDMonday)
        F.chk_DDMonday.Checked = True : F.chk_DDfri.Checked = True
        ' Monday and Friday are saved with the customer. The Fact expects day ids "2,6", in that
        ' order, for this customer.
        F.Tb_Save.PerformClick() : Pump()
        Show(F.Tvw_Jobs)
        ' The job is stored at this click without a save; the Fact expects one job node after
        ' reopening, and "JOB-1:2" in the database.
        F.Tb_JobsAdd.PerformClick() : Pump()
        Show(F.Grd_Discounts)
        ' Making the "%" cell of row 0 current brings up its editor. That editor is a TextBox
        ' inside "Holder_TxtBox" in the grid's parent, which the next line finds.
        F.Grd_Discounts.CurrentCell = F.Grd_Discounts.Rows(0).Cells("%") : Pump()
        Dim Box As TextBox = F.Grd_Discounts.Parent.Controls.Find("Holder_TxtBox", False)(0).Controls.OfType(Of TextBox).First
        Box.Text = "7.5"
        ' OnKeyDown is protected, so Enter is sent through reflection.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)})
        F.Tb_Refresh.PerformClick() : Pump()
        F.Move_Last.PerformClick() : Pump()
        ' Starting from the last record, this steps back at most nine times to find Theta Foods.
        ' If it is further back, the REOPENED line names another customer and the Fact fails.
        For Tries As Integer = 1 To 9
            If F.Txt_CustomerName.Text = "Theta Foods" Then Exit For
            F.Move_Previous.PerformClick() : Pump()
        Next
        Console.WriteLine("REOPENED: " & F.Txt_CustomerName.Text & " members=" & F.Grd_FamilyMembers.RowCount & " jobs=" & F.Tvw_Jobs.Nodes.Count & " monday=" & F.chk_DDMonday.Checked & " discount=" & F.Grd_Discounts.Rows(0).Cells("%").Value)
        ' A customer added right after this one must have no delivery days; the Fact checks that
        ' Iota Foods has none stored.
        AddCustomer(F, "Iota Foods")
    End Sub

    ' The setup tab: the subscriptions' voucher type set to 0 (none has a settings row), then the
    ' screen closed; opened again it shows its family member and opening balance grids.
    Public Shared Sub SubscriptionTypeWithoutSettings()
        Dim F As Frm_Customers3 = Customers()
        F.Tab_Main.SelectedTab = F.Tab_Setup : Pump()
        ' The setup row is found by its name in cell 0. First throws if no row has that name.
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "Subscription_VoucherTypeId").Cells(0)
        Invoice4Tests.AnswerInput("0")
        ' OnDoubleClick is protected; the double-click asks for the value, which the queued "0"
        ' answers. The Fact checks that 0 was stored for voucher type 140 and restores the setting
        ' afterwards.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty}) : Pump()
        ' The screen is closed so the script's next "open", "Customers" builds it again, and
        ' ShowGrids reads that new instance.
        F.tb_Close.PerformClick() : Pump()
    End Sub

    Public Shared Sub ShowGrids()
        Dim F As Frm_Customers3 = Customers()
        ' The Fact expects 3 family-member columns and 11 opening-balance columns even with the
        ' subscription type set to 0.
        Console.WriteLine("GRIDS: family=" & F.Grd_FamilyMembers.ColumnCount & " opening=" & F.Grd_CoaOpening.ColumnCount)
    End Sub

    ' Re-index: the company and year come from the chosen user; Start renumbers the ids out of
    ' int range to the lowest free ids, with the rows that refer to them.
    Public Shared Sub Reindex()
        ' The screen is taken from the open forms, where the script's "open" step left it. First
        ' throws if it is not open.
        Dim F As Frm_Reindex_Customers = Application.OpenForms.OfType(Of Frm_Reindex_Customers).First
        F.Cmb_User.SelectedValue = 1 : Pump()
        ' The Fact expects "MSG: Started at:", then the customer at 3000000000 moved below
        ' 2147483647 together with its opening line.
        F.Cmd_UpdateAverageCosting.PerformClick() : Pump()
    End Sub

    ' Trade schemes: an empty name is refused; a trade-offer scheme for all customers and items; a
    ' tiered less-percent scheme for a customer picked in the ask-customer dialog and one item;
    ' browse, edit, list and delete.
    Public Shared Sub TradeSchemes()
        Dim F As Frm_TransactionAllowance = Screen(Of Frm_TransactionAllowance)()
        F.Tb_Add.PerformClick() : Pump()
        ' Saving with no name or type is refused with "Please enter the name and the type".
        F.Tb_Save.PerformClick() : Pump()

        F.Txt_TransName.Text = "Summer Offer"
        F.Cmb_TransType.SelectedValue = 14605 : Pump()
        ' The Pump after setting the type lets the panel's visibility update; the Fact expects
        ' True for this type.
        Console.WriteLine("TRADE OFFER PANEL: " & F.Tlp_TraderOfferPercent.Visible)
        F.Txt_TradeOfferPercent.Text = "5"
        ' The Fact later finds this scheme stored with Customer_All=1 and Item_All=1.
        F.Rb_CustomersAll.Checked = True
        F.Rb_ItemsAll.Checked = True
        F.Tb_Save.PerformClick() : Pump()

        F.Tb_Add.PerformClick() : Pump()
        F.Txt_TransName.Text = "Soap Tiers"
        F.Cmb_TransType.SelectedValue = 14602 : Pump()
        F.Txt_Tier1MinQtyLessPercentage.Text = "10" : F.Txt_Tier1LessPercent.Text = "2"
        F.Txt_Tier2MinQtyLessPercentage.Text = "50" : F.Txt_Tier2LessPercent.Text = "4"
        ' The handler is set up before the Cmd_AddCustSelected click, which shows the ask-customer
        ' dialog. "Zeta" finds Zeta Foods, which the Fact creates if it is missing.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_TransactionAllowance_AskCustomer).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_TransactionAllowance_AskCustomer = Application.OpenForms.OfType(Of Frm_TransactionAllowance_AskCustomer).First
                      PickFirst(D.SlcMultiCombo_Cust, "Zeta")
                      D.OK_Button.PerformClick()
                  End Sub)
        F.Cmd_AddCustSelected.PerformClick() : Pump()
        ' Items are switched to "multiple" before the single-item picker and its add button are
        ' used.
        F.Rb_ItemsMultiple.Checked = True
        PickFirst(F.SlcMultiCombo_ItemSingle, "Soap")
        F.Cmd_AddItemSelected.PerformClick() : Pump()
        F.Tb_Save.PerformClick() : Pump()
        ' The Fact expects display id 2 with one customer and one item; it deletes earlier runs'
        ' schemes by name beforehand.
        Console.WriteLine("SAVED: " & F.Txt_DisplayId.Text & " " & F.Txt_TransName.Text & " customers=" & F.Grd_CustSelected.RowCount & " items=" & F.Grd_ItemSelected.RowCount)

        ' The first scheme is Summer Offer at 5. The edit below sets it to 7, and the Fact reads
        ' that 7 from the database.
        F.Move_First.PerformClick() : Pump()
        Console.WriteLine("FIRST: " & F.Txt_TransName.Text & " " & F.Txt_TradeOfferPercent.Text)
        F.Tb_Edit.PerformClick() : Pump()
        F.Txt_TradeOfferPercent.Text = "7"
        F.Tb_Save.PerformClick() : Pump()

        F.Tab_Main.SelectedTab = F.Tab_mainList : Pump()
        F.Cmd_ShowResults.PerformClick() : Pump()
        ' The Fact expects exactly the two schemes in the list.
        Console.WriteLine("LISTED ROWS: " & F.Grd_Results.RowCount)

        F.Tab_Main.SelectedTab = F.Tab_mainEntry : Pump()
        ' First then Next lands on Soap Tiers, which is the one deleted. The Fact checks that it
        ' is gone and that no customer lines are left without their scheme.
        F.Move_First.PerformClick() : Pump()
        F.Move_Next.PerformClick() : Pump()
        Console.WriteLine("NEXT: " & F.Txt_TransName.Text & " customers=" & F.Grd_CustSelected.RowCount)
        F.Tb_Delete.PerformClick() : Pump()
    End Sub

    ' Item re-index for all users (the first entry, "-ALL-", of the user list): Start renumbers.
    Public Shared Sub ReindexItems()
        Dim F As Frm_Reindex_Items = Application.OpenForms.OfType(Of Frm_Reindex_Items).First
        F.Cmb_User.SelectedValue = 0 : Pump()
        ' The Fact expects "MSG: Started at:", then the item at 2147483647 moved down together
        ' with its unit and price line.
        F.Cmd_StartReindex.PerformClick() : Pump()
    End Sub

    ' Keeps the opened screen up for a while (to look at it).
    Public Shared Sub Look()
        Pump(8)
    End Sub

    <Fact>
    Public Sub CustomersAreAddedWithTheirLedgerAccountsAndAnEmptyNameIsNotSaved()
        ' The steps run in order in one session: the customers are added first, so the trial
        ' balance and the voucher steps find Alpha Traders.
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.AddCustomers", "open", "Trial Balance", "call", "CustomersTests.AlphaInTrialBalance",
                                   "open", "Receipt Voucher", "call", "CustomersTests.AlphaInReceiptVoucher", "quit")
        Assert.Contains("CALLED: CustomersTests.AddCustomers", Output)
        ' Its ledger account is active: the trial balance lists it and the voucher offers it.
        Assert.Contains("TREE: 1", Output)
        Assert.Contains("OFFERED: Alpha Traders (", Output)
        Assert.Contains("EMPTY NAME: mode=Add", Output)
        Assert.Contains("MSG: Licience No is mandatory", Output)
        Assert.Contains("NO LICENCE: mode=Add", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from customers where customer_name='No Licence'")))
        For Each Name As String In {"Alpha Traders", "Beta Stores"}
            Dim CoaId As Object = Scalar("select customer_coaid from customers where customer_name=@p0", Name)
            Assert.NotNull(CoaId)
            ' Each customer's account lies under head_coaid 1 and is named from its display id,
            ' e.g. display id 7 gives "Alpha Traders (7)".
            Assert.Equal(Name & " (" & Scalar("select display_id from customers where customer_name=@p0", Name).ToString & ")", Scalar("select coa_name from coa where coa_id=@p0 and head_coaid=1", CoaId))
        Next
        ' This also covers the empty-name save at the start of AddCustomers.
        Assert.Equal(0L, CLng(Scalar("select count(*) from customers where customer_name=''")))
    End Sub

    <Fact>
    Public Sub ACustomerIsEditedBrowsedAndDeletedWithItsAccount()
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.EditBrowseDelete", "quit")
        Assert.Contains("CALLED: CustomersTests.EditBrowseDelete", Output)
        Assert.Contains("MSG: Are you Sure ?", Output)
        Assert.Contains("MSG: Deleted successfully", Output)
        Assert.Contains("LAST: Gamma Co", Output)
        Assert.DoesNotContain("PREVIOUS: Gamma Co", Output)
        Assert.Contains("EDITED: New Market Road default=Yes", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from customers where customer_name='Gamma Co'")))
        ' The account is matched by its name prefix "Gamma Co (", because the customer row holding
        ' its id is already gone.
        Assert.Equal(0L, CLng(Scalar("select count(*) from coa where coa_name like 'Gamma Co (%'")))
    End Sub

    <Fact>
    Public Sub PriceListAndOpeningBalanceLinesAreStored()
        ' Its item (made once, then found by its name).
        Scalar("insert into items (item_id, item_name, ispostable) select @p0, 'Delta Soap', 1 from dual where not exists (select 1 from items where item_name='Delta Soap')", NextId("items", "item_id"))
        Dim Item As Object = Scalar("select item_id from items where item_name='Delta Soap'")
        ' Each item gets exactly one unit. The stored-price check below selects the unit by item
        ' id in a subquery, which must return a single row.
        Scalar("insert into items_unit (itemunit_id, item_id, uom_name) select @p0, @p1, 'Pcs' from dual where not exists (select 1 from items_unit where item_id=@p1)", NextId("items_unit", "itemunit_id"), Item)
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.PriceListAndOpening", "quit")
        Assert.Contains("CALLED: CustomersTests.PriceListAndOpening", Output)
        Assert.Contains("MSG: Invalid Data", Output)
        Assert.Contains("PRICE ROWS: 1 Delta Soap 12.5", Output)
        Assert.Contains("OPENING ROWS: 2", Output)
        Dim CustId As Object = Scalar("select customer_id from customers where customer_name='Delta Mart'")
        Assert.Equal(12.5D, CDec(Scalar("select trade_price from customer_pricelist where customer_id=@p0 and item_id=@p1 and unit_id=(select itemunit_id from items_unit where item_id=@p1) and currency_id=3", CustId, Item)))
        ' 500 − 120 = 380.
        Assert.Equal(380D, CDec(Scalar("select sum(open_amount) from customer_opening where customer_id=@p0", CustId)))
    End Sub

    <Fact>
    Public Sub FamilyMembersJobsDiscountsAndDeliveryDaysAreStored()
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.TabLines", "quit")
        ' All of these are read after Refresh and browsing back, so they show what was stored, not
        ' what is still in the form.
        Assert.Contains("REOPENED: Theta Foods members=1 jobs=1 monday=True discount=7.5", Output)
        Dim CustId As Object = Scalar("select customer_id from customers where customer_name='Theta Foods'")
        Assert.Equal("Sara", Scalar("select group_concat(FamilyMember_Name) from customer_familymembers where customer_id=@p0", CustId))
        Assert.Equal("2,6", Scalar("select group_concat(day_id order by day_id) from customer_deliverydays where customer_id=@p0", CustId))
        Assert.Equal("JOB-1:2", Scalar("select concat(j.Display_Prefix, j.Display_Id, ':', count(d.CustomerJobD_Id)) from customer_jobs j join customer_jobs_d d on d.Customer_Job_Id=j.CustomerJob_Id where j.Customer_Id=@p0 group by j.CustomerJob_Id", CustId))
        Assert.Equal(7.5D, CDec(Scalar("select Discount_Percent from customer_discounts where Customer_Id=@p0 and Brand_Id=15401", CustId)))
        ' Iota Foods is added after the days were checked for Theta Foods.
        Assert.Equal(0L, CLng(Scalar("select count(*) from customer_deliverydays where customer_id=(select customer_id from customers where customer_name='Iota Foods')")))
    End Sub

    <Fact>
    Public Sub ACustomerWithoutCategoryIsShownAndEditedWithoutOne()
        Scalar("delete from customers where customer_name like '% NoCat'")
        ' The admin user's Logged_In flag is cleared before the script logs in, whatever an
        ' earlier run left it at.
        Scalar("update users set Logged_In=0 where user_name='admin'")
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.NoCategory", "quit")
        Assert.Contains("CALLED: CustomersTests.NoCategory", Output)
        Assert.Contains("ADD CATEGORY: []", Output)
        Assert.Contains("SAVED CATEGORY: Lambda NoCat []", Output)
        Assert.Contains("EDIT SAVED: mode=[]", Output)
        Assert.DoesNotContain("mandatory", Output)
        ' The accounts are deleted before the customers, matched by the "name (display id)"
        ' pattern.
        Scalar("delete from coa where coa_name like '% NoCat (%'")
        Scalar("delete from customers where customer_name like '% NoCat'")
    End Sub

    <Fact>
    Public Sub EditingACustomerOnAPickedAccountLeavesThatAccountsName()
        ' An earlier run's Mu accounts and customers are removed so each name matches one row.
        Scalar("delete from coa where coa_name like 'Mu %'")
        Scalar("delete from customers where customer_name like 'Mu %'")
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.PickedAccountEdit", "quit")
        Assert.Contains("CALLED: CustomersTests.PickedAccountEdit", Output)
        Dim CoaId As Object = Scalar("select customer_coaid from customers where customer_name='Mu Holdings'")
        ' The address filter confirms that the edit save of Mu Branch was stored on the shared
        ' account.
        Assert.Equal(CoaId, Scalar("select customer_coaid from customers where customer_name='Mu Branch' and customer_address='Branch Road'"))
        ' After the edit, the account still carries the name of the customer it was created for.
        Assert.Equal("Mu Holdings (" & Scalar("select display_id from customers where customer_name='Mu Holdings'").ToString & ")", Scalar("select coa_name from coa where coa_id=@p0", CoaId))
    End Sub

    <Fact>
    Public Sub TheListShowsTheCustomersAndPrintShowsTheCustomerListReport()
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.ListAndPrint", "quit")
        Assert.Contains("CALLED: CustomersTests.ListAndPrint", Output)
        ' At least one row is required; the pattern checks only that the count starts with a
        ' non-zero digit.
        Assert.Matches("LISTED ROWS: [1-9]", Output)
        Assert.Contains("REPORT: Dsr_Customers {Customers.VoucherType_Id} = 140", Output)
    End Sub

    <Fact>
    Public Sub EachPrintTypeShowsItsReportAndTheLedgerPrints()
        ' The account is deleted first, because its subquery finds the account through the
        ' customer row deleted next.
        Scalar("delete from coa where coa_id in (select customer_coaid from customers where customer_name='Eta Foods')")
        Scalar("delete from customers where customer_name='Eta Foods'")
        ' The file name includes Database, so runs against different databases each write their
        ' own file.
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "licence " & Database & ".txt")
        IO.File.WriteAllText(File, "licence scan")
        ' PrintsAndLedger reads this variable to answer the file dialog.
        Environment.SetEnvironmentVariable("T_FILE", File)
        Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.PrintsAndLedger", "quit")
        Assert.Contains("CALLED: CustomersTests.PrintsAndLedger", Output)
        Assert.Contains("PRINT 1: Dsr_CustomersWithPriceList_", Output)
        Assert.Contains("PRINT 2: Dsr_CustomerToken", Output)
        ' Type 5 filters on the party id of the current customer, which must be non-zero.
        Assert.Matches("PRINT 5: Dsr_Customer_Single_PriceList \{tmp_pricelist.Party_Id\} = [1-9]", Output)
        Assert.Contains("PRINT 7: Dsr_Customers_Zone {Customers.VoucherType_Id} = 140", Output)
        Assert.Matches("HISTORY: [0-9]+ / [0-9.,-]+", Output)
        Assert.Contains("LEDGER: Dsr_LedgerAccWOchqDate {tmp_accledger.user_id}=1", Output)
        Assert.Contains("MSG: Attached Successfully", Output)
        ' This takes the non-space token after "ATTACHED: ", the name under which the file was
        ' stored.
        Dim Stored As String = Text.RegularExpressions.Regex.Match(Output, "ATTACHED: (\S+)").Groups(1).Value
        ' The stored file is fetched back from the attachments folder of the local FTP server and
        ' must hold the text written above.
        Assert.Equal("licence scan", New Net.WebClient With {.Credentials = New Net.NetworkCredential("ftpuser@files.example", "FTP_PASSWORD_PLACEHOLDER")}.DownloadString("ftp://127.0.0.1/attachments/" & Stored))
    End Sub

    <Fact>
    Public Sub ASubscriptionTypeWithoutSettingsStillBuildsTheOtherGrids()
        ' Finally puts the setting back to 308 even when an assert fails, so other tests see it as
        ' before.
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "CustomersTests.SubscriptionTypeWithoutSettings",
                                       "open", "Customers", "call", "CustomersTests.ShowGrids", "quit")
            Assert.Equal(0L, CLng(Scalar("select Subscription_VoucherTypeId from vouchertype_cust where vouchertype_id=140")))
            Assert.DoesNotContain("UNHANDLED:", Output)
            ' The screen was reopened with the subscription type at 0, and both grids still have
            ' their columns.
            Assert.Contains("GRIDS: family=3 opening=11", Output)
        Finally
            Scalar("update vouchertype_cust set Subscription_VoucherTypeId=308 where vouchertype_id=140")
        End Try
    End Sub

    <Fact>
    Public Sub ReindexMovesCustomerIdsOutOfIntRangeWithTheirReferences()
        ' A party out of int range (an earlier run's, renumbered, taken out by its name) with an opening line.
        Scalar("delete from customer_opening where customer_Id in (select customer_id from customers where customer_name='Far Id'); delete from customers where customer_name='Far Id'")
        ' The id is taken before the inserts, so the opening line can be found again after
        ' re-indexing.
        Dim Opening As Long = NextId("customer_opening", "customeropening_Id")
        ' 3000000000 is above the Int32 maximum of 2147483647. The display id is one past the
        ' highest for voucher type 140.
        Scalar("insert into customers (customer_id, VoucherType_Id, Display_Id, customer_name, fiscalyear_id, companies_id, zone_id, customer_coaid, customertype_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values (3000000000, 140, @p0, 'Far Id', 1, 1, 14001, 1, 14002, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)", Scalar("select ifnull(max(display_id),0)+1 from customers where vouchertype_id=140"))
        Scalar("insert into customer_opening (customeropening_Id, customer_Id, currency_id, open_amount) values (@p0, 3000000000, 3, 75)", Opening)
        Dim Output As String = Run("login", "admin", "admin", "open", "Re-index Customers", "call", "CustomersTests.Reindex", "quit")
        Assert.Contains("MSG: Started at:", Output)
        Dim NewId As Object = Scalar("select customer_id from customers where customer_name='Far Id'")
        ' The new id fits in an Int32.
        Assert.True(CLng(NewId) < 2147483647)
        ' The opening line must point to the new id, showing that the reference moved with the
        ' customer.
        Assert.Equal(CLng(NewId), CLng(Scalar("select customer_Id from customer_opening where customeropening_Id=@p0", Opening)))
        ' customers_reindex keeps the old id, marked done.
        Assert.Equal(1L, CLng(Scalar("select done from customers_reindex where customer_id_Old=3000000000")))
    End Sub

    <Fact>
    Public Sub TradeSchemesAreAddedEditedListedAndDeleted()
        ' An earlier run's schemes (the test numbers and counts its own).
        Scalar("delete d from transallowance_cust d join transallowance t on t.TransAllowance_Id=d.TransAllowance_Id where t.Name in ('Summer Offer', 'Soap Tiers'); " &
               "delete d from transallowance_item d join transallowance t on t.TransAllowance_Id=d.TransAllowance_Id where t.Name in ('Summer Offer', 'Soap Tiers'); " &
               "delete from transallowance where Name in ('Summer Offer', 'Soap Tiers')")
        ' The party and the item of the schemes (made once, then found by their names).
        Scalar("insert into customers (customer_id, VoucherType_Id, Display_Id, customer_name, fiscalyear_id, companies_id, zone_id, customer_coaid, customertype_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) select @p0, 140, @p1, 'Zeta Foods', 1, 1, 14001, 1, 14002, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1 from dual where not exists (select 1 from customers where customer_name='Zeta Foods')",
               NextId("customers", "customer_id"), Scalar("select ifnull(max(display_id),0)+1 from customers where vouchertype_id=140"))
        ' Reused when present, like the customer above; the scheme's item picker finds it through
        ' "Soap".
        Scalar("insert into items (item_id, item_name, ispostable) select @p0, 'Zeta Soap', 1 from dual where not exists (select 1 from items where item_name='Zeta Soap')", NextId("items", "item_id"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Trade Schemes", "call", "CustomersTests.TradeSchemes", "quit")
        Assert.Contains("CALLED: CustomersTests.TradeSchemes", Output)
        Assert.Contains("MSG: Please enter the name and the type", Output)
        Assert.Contains("TRADE OFFER PANEL: True", Output)
        ' Display id 2 follows from the scheme's earlier runs having been deleted by name.
        Assert.Contains("SAVED: 2 Soap Tiers customers=1 items=1", Output)
        Assert.Contains("FIRST: Summer Offer 5", Output)
        Assert.Contains("LISTED ROWS: 2", Output)
        Assert.Contains("NEXT: Soap Tiers customers=1", Output)
        Assert.Contains("MSG: Deleted successfully", Output)
        Assert.Equal(7D, CDec(Scalar("select TradeOffer_Percent from transallowance where Name='Summer Offer' and Customer_All=1 and Item_All=1")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from transallowance where Name='Soap Tiers'")))
        ' Deleting Soap Tiers must also remove its customer lines.
        Assert.Equal(0L, CLng(Scalar("select count(*) from transallowance_cust where TransAllowance_Id not in (select TransAllowance_Id from transallowance)")))
    End Sub

    <Fact>
    Public Sub ItemReindexMovesItemIdsAtTheIntLimitWithTheirUnitsAndPrices()
        ' An item at the int limit (an earlier run's, renumbered, taken out by its name) with a unit
        ' and a price line (of no party).
        Scalar("delete from customer_pricelist where item_id in (select item_id from items where item_name='Far Item'); delete from items_unit where item_id in (select item_id from items where item_name='Far Item'); delete from items where item_name='Far Item'")
        Dim Unit As Long = NextId("items_unit", "itemunit_id")
        ' Both ids are taken before the inserts, so the unit and price rows can be found by them
        ' afterwards.
        Dim Price As Long = NextId("customer_pricelist", "customerpricelist_id")
        ' 2147483647 is exactly the Int32 maximum.
        Scalar("insert into items (item_id, item_name, ispostable) values (2147483647, 'Far Item', 1)")
        Scalar("insert into items_unit (itemunit_id, item_id, uom_name) values (@p0, 2147483647, 'Box')", Unit)
        Scalar("insert into customer_pricelist (customerpricelist_id, customer_id, item_id) values (@p0, 0, 2147483647)", Price)
        Dim Output As String = Run("login", "admin", "admin", "open", "Re-index Items", "call", "CustomersTests.ReindexItems", "quit")
        Assert.Contains("MSG: Started at:", Output)
        Dim NewId As Object = Scalar("select item_id from items where item_name='Far Item'")
        Assert.True(CLng(NewId) < 2147483647)
        Assert.Equal(CLng(NewId), CLng(Scalar("select item_id from items_unit where itemunit_id=@p0", Unit)))
        ' The price line, which has no party (customer 0), has to follow the item to its new id as
        ' well.
        Assert.Equal(CLng(NewId), CLng(Scalar("select item_id from customer_pricelist where customerpricelist_id=@p0", Price)))
    End Sub
End Class
