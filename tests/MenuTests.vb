' Drives the application through scripted runs and checks what it prints, or what it saves,
' against the database. Each `Run` is given a login followed by commands, and its "call" commands
' invoke this class's shared subs by name inside the running application. Those subs click through
' screens and print lines tagged "LIST:", "ROWS:", "OFFERED:" or "MENU:", which the `Fact` methods
' filter from the output. Within one run the order of commands matters: a screen is opened before
' the sub that drives it, and a save comes before the lookup that must see it. Tests that insert
' rows delete them in `Finally`, so later runs start from the same data.
Imports System.Reflection
Imports MySql.Data.MySqlClient

' Every screen registered in the menu opens for admin without an error box.
Public Class MenuTests
    <Fact>
    Public Sub EveryRegisteredScreenOpensWithoutAnErrorBox()
        ' Expected count is the distinct top-level voucher types (`head_vouchertypeid=0`) that
        ' user 1 holds with access type 6; each should give exactly one "SCREEN: " line.
        Dim Registered As Integer = CInt(Scalar("select count(distinct v.vouchertype_id) from vouchertype v join rights r on r.module_id=v.vouchertype_id and r.accesstype_id=6 where r.user_id=1 and v.head_vouchertypeid=0"))
        Dim Lines As String() = Run("login", "admin", "admin", "openall", "quit").Split(vbLf).Where(Function(L) L.StartsWith("SCREEN: ")).ToArray
        Assert.Equal(Registered, Lines.Length)
        ' Each screen line must end in " -> " followed by a single word-character token, with
        ' nothing after it.
        Assert.All(Lines, Sub(L) Assert.Matches("^SCREEN: .* -> \w+$", L))
    End Sub
    ' Each list a screen keeps (its settings row names the screen) and the table that
    ' holds its rows.
    Private Const ListScreens As String = "select l.vouchertype_id, l.BaseObject_Name, l.t from (" &
        "select vouchertype_id, BaseObject_Name, 'customers' t from vouchertype_cust where BaseObject_Name='Frm_Customers3' union all " &
        "select vouchertype_id, BaseObject_Name, 'items' from vouchertype_item where BaseObject_Name='Frm_Items3' union all " &
        "select vouchertype_id, BaseObject_Name, 'coa' from vouchertype_coa where BaseObject_Name='Frm_COA' union all " &
        "select vouchertype_id, BaseObject_Name, 'customer_type' from vouchertype_setup where BaseObject_Name='Frm_CustomerTypes') l order by 1"

    ' Each list screen opened from its menu item: the screen, its list and how many rows it lists
    ' (a lookup list shows its groups and the entries under them).
    Public Shared Sub OpenLists()
        ' Used to read the private `ds_customer` field of the customer screen.
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim Lists As New DataTable
        Using C As MySqlConnection = Connection()
            ' One row per list screen: voucher type id, screen name and source table, ordered by
            ' id so the printed lines come out in the same order as the expected list built in the
            ' test.
            Call New MySqlDataAdapter(ListScreens, C).Fill(Lists)
        End Using
        For Each R As DataRow In Lists.Rows
            ' Only second-level menu nodes are searched, by the name "C" plus the voucher type id,
            ' for example "C210"; `First` throws if a listed voucher type has no menu item.
            App.mdiMain.Tvw_Menu.SelectedNode = App.mdiMain.Tvw_Menu.Nodes.Cast(Of TreeNode).SelectMany(Function(N) N.Nodes.Cast(Of TreeNode)).First(Function(N) N.Name = "C" & R(0))
            Key(App.mdiMain.Tvw_Menu, Chr(13)) : Pump(1)
            ' The visible children are copied to a list first because each one is disposed inside
            ' the loop, so no screen is still open when the next menu item is opened.
            For Each F As Form In App.mdiMain.MdiChildren.Where(Function(X) X.Visible).ToList
                Dim Listed As Integer
                Select Case F.GetType.Name
                    Case "Frm_CustomerTypes"
                        ' All tree nodes at every depth are counted, so both the groups and the
                        ' entries under them add to the total.
                        Listed = Nodes(CType(F, Frm_CustomerTypes).Tvw_COA.Nodes).Count
                        Console.WriteLine("ROWS: " & F.Tag & " |" & String.Join("|", Nodes(CType(F, Frm_CustomerTypes).Tvw_COA.Nodes).Select(Function(N) N.Text)) & "|")
                    Case "Frm_Customers3" : Listed = CType(F.GetType.GetField("ds_customer", Flags).GetValue(F), DataSet).Tables(0).Rows.Count
                    Case "Frm_Items3" : Listed = Nodes(CType(F, Frm_Items3).Tvw_COA.Nodes).Count
                    ' Only the four screen names of `ListScreens` reach this `Select`, so the else
                    ' branch is the chart screen; only nodes named with a leading "C" are counted
                    ' there.
                    Case Else : Listed = Nodes(CType(F, Frm_COA).Tvw_COA.Nodes).Count(Function(N) N.Name.StartsWith("C"))
                End Select
                ' `F.Tag` must hold the voucher type id for this line to match the expected "id
                ' name count" form.
                Console.WriteLine("LIST: " & F.Tag & " " & F.GetType.Name & " " & Listed)
                F.Dispose()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Flattens a tree in pre-order: each node, then its descendants. A group A with children a1
    ''' and a2 yields A, a1, a2.
    ''' </summary>
    Private Shared Function Nodes(ByVal Level As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return Level.Cast(Of TreeNode).SelectMany(Function(N) {N}.Concat(Nodes(N.Nodes)))
    End Function

    <Fact>
    Public Sub EachListOpensFromTheMenuInItsScreenWithItsRows()
        Dim Expected As New List(Of String)
        Using C As MySqlConnection = Connection(), Rd As MySqlDataReader = New MySqlCommand(ListScreens, C).ExecuteReader
            While Rd.Read
                ' The expected count comes from the table named in the query's third column.
                ' Customer types filter on `company_id` and keep groups (`ispostable=0`) plus
                ' entries under a head, which matches the all-depth node count. The resulting line
                ' reads like "210 Frm_Customers3 4".
                Expected.Add(Rd.GetInt32(0) & " " & Rd.GetString(1) & " " & Scalar("select count(*) from " & Rd.GetString(2) & " where vouchertype_id=@p0 and fiscalyear_id=1 and " & If(Rd.GetString(2) = "customer_type", "company_id=1 and (ispostable=0 or head_coaid<>0)", "companies_id=1"), Rd.GetInt32(0)))
            End While
        End Using
        Dim Output As String = Run("login", "admin", "admin", "call", "MenuTests.OpenLists", "quit")
        ' A single "MSG:" anywhere in the output fails the test.
        Assert.DoesNotContain("MSG:", Output)
        ' `Substring(6)` drops the "LIST: " prefix; the comparison is ordered, so each screen must
        ' report in id order.
        Assert.Equal(Expected, Output.Split(vbLf).Where(Function(L) L.StartsWith("LIST: ")).Select(Function(L) L.Substring(6)).ToList)
        ' The rows the seed gives a list are in its screen's tree (where the user edits and deletes them).
        Assert.Matches("ROWS: 112 .*\|Retail\|(.*\|)?Wholesale\|", Output)
        Assert.Matches("ROWS: 141 .*\|City\|", Output)
        ' Among them the lists the invoices', finance and trade screens' pickers read.
        For Each L As String In {"141 Frm_CustomerTypes", "159 Frm_COA", "210 Frm_Customers3", "211 Frm_Customers3", "19 Frm_Items3", "253 Frm_Customers3", "254 Frm_Items3", "394 Frm_Customers3", "551 Frm_Customers3", "575 Frm_Items3"}
            ' The trailing space makes the pair match whole, so "19 Frm_Items3" cannot match a
            ' line whose screen name merely begins the same way.
            Assert.Contains(Expected, Function(E) E.StartsWith(L & " "))
        Next
    End Sub

    ' A party saved in the sale invoice's party list (its own menu item) is offered by the sale
    ' invoice's party picker.
    Public Shared Sub AddInvoiceCustomer()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tb_Add.PerformClick() : Pump()
        F.Txt_CustomerName.Text = "Omega Listed"
        F.Cmb_BusinessCategory.Text = "Individual" : F.Txt_LicienceNumber.Text = "CNIC-Omega"
        F.Tb_Save.PerformClick() : Pump()
        F.Dispose()
    End Sub

    Public Shared Sub OfferedParties()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        F.Tb_Add.PerformClick() : Pump()
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Customer, "Omega")
        Console.WriteLine("OFFERED: " & String.Join(",", F.SlcMultiCombo_Customer.Table.Rows.Cast(Of DataRow).Select(Function(R) R("Name"))))
    End Sub

    <Fact>
    Public Sub APartyOfTheInvoiceListIsOfferedByTheInvoice()
        Try
            ' The add runs before the invoice is opened so the invoice's picker loads after the
            ' save.
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers (invoices)", "call", "MenuTests.AddInvoiceCustomer", "open", "Sale Invoice", "call", "MenuTests.OfferedParties", "quit")
            ' `group_concat` would give "210,210" on a duplicate save, or another id if the party
            ' landed in a different list.
            Assert.Equal("210", Scalar("select group_concat(vouchertype_id) from customers where customer_name='Omega Listed'").ToString)
            Assert.Contains("OFFERED: Omega Listed" & vbLf, Output)
        Finally
            ' The chart rows go first because their subquery reads the customer rows deleted next.
            Scalar("delete from coa where coa_id in (select customer_coaid from customers where customer_name='Omega Listed'); delete from customers where customer_name='Omega Listed'")
        End Try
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
        ' `ifnull` makes an empty item list start from 0.
        Dim Top As Long = CLng(Scalar("select ifnull(max(display_id),0) from items where vouchertype_id=151"))
        Dim Base As Long = NextId("items", "item_id")
        Try
            For I As Integer = 1 To 10
                ' Parameters are `@p0=I`, `@p1=Top+I` and `@p2=Base`. With `Top=0` and `Base=500`,
                ' items 500..509 get display numbers 1..10 and the names "Db 1".."Db 10".
                Scalar("insert into items (item_id, display_id, item_name, VoucherType_Id, companies_id, fiscalyear_id, ispostable, active) values (@p2+@p0-1, @p1, concat('Db ', @p0), 151, 1, 1, 1, 1)", I, Top + I, Base)
            Next
            Run("login", "admin", "admin", "open", "Items", "call", "MenuTests.AddEleventhItem", "quit")
            ' Only one number at or above `Top+11` may exist, and it must be `Top+11`: for `Top=0`
            ' the result must be "11", while a repeat of 10 or a gap would change the string.
            Assert.Equal((Top + 11).ToString, Scalar("select group_concat(display_id) from items where vouchertype_id=151 and display_id>=@p0", Top + 11).ToString)
        Finally
            ' Unit rows are removed first because their subquery reads the items. The 'Db %'
            ' pattern also catches the item saved from the screen.
            Scalar("delete from items_unit where item_id in (select item_id from items where item_name like 'Db %'); delete from items where item_name like 'Db %'")
        End Try
    End Sub

    ' Hide Menu, then Close of the only open screen (Trade Schemes, Journal Voucher,
    ' Invoice Printing) gives the side menu and its Quit back.
    Public Shared Sub SchemesMenuAndClose()
        Dim F As Frm_TransactionAllowance = Screen(Of Frm_TransactionAllowance)()
        ItemsTests.HideMenuAndClose(F, F.Cmd_ShowMenu, F.tb_Close)
    End Sub

    Public Shared Sub JournalMenuAndClose()
        Dim F As Frm_JV = Screen(Of Frm_JV)()
        ItemsTests.HideMenuAndClose(F, F.Cmd_ShowMenu, F.tb_Close)
    End Sub

    Public Shared Sub PrintingMenuAndClose()
        Dim F As Frm_SaleTaxInvoice_Printing = Screen(Of Frm_SaleTaxInvoice_Printing)()
        ItemsTests.HideMenuAndClose(F, F.Cmd_ShowMenu, F.tb_Close)
    End Sub

    <Fact>
    Public Sub HideMenuThenCloseOfTheLastScreenGivesTheMenuBack()
        ' Each screen is opened and closed before the next one opens, so it is the only open
        ' screen when its Close is pressed.
        Dim Output As String = Run("login", "admin", "admin", "open", "Trade Schemes", "call", "MenuTests.SchemesMenuAndClose", "open", "Journal Voucher", "call", "MenuTests.JournalMenuAndClose", "open", "Invoice Printing", "call", "MenuTests.PrintingMenuAndClose", "quit")
        Assert.Contains("MENU: Frm_TransactionAllowance True", Output)
        Assert.Contains("MENU: Frm_JV True", Output)
        Assert.Contains("MENU: Frm_SaleTaxInvoice_Printing True", Output)
    End Sub
End Class
