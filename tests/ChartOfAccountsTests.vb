' Runs the chart of accounts, account groups, lookup lists, re-index and HR screens end to end as
' admin. Each Fact first clears rows that earlier runs left under its own name suffix and seeds
' any rows it needs with SQL. It then runs the program with a list of commands that opens one menu
' item and calls one of the public Shared scenario methods below by its name. The scenario works
' the open screen through the helpers here and writes tagged lines such as "FOUND: ..." to the
' console. The Fact asserts on those lines in the returned output and checks with SQL the rows the
' screen wrote. A dialog handler must be registered with OnDialog before the click that opens the
' dialog.
Imports System.Reflection

' Chart of accounts, lookup lists and HR: each job run from the menu as a user would.
Public Class ChartOfAccountsTests

    ' Runs the program as admin (a run that failed may have left admin's session open).
    Private Shared Function RunAsAdmin(ByVal Menu As String, ByVal Scenario As String) As String
        Scalar("update users set Logged_In=0 where user_name='admin'")
        ' The commands run in the order given: log in, open the menu item, call the named scenario
        ' of this class, then quit. The whole console text of that run comes back as one string.
        Dim Output As String = Run("login", "admin", "admin", "open", Menu, "call", "ChartOfAccountsTests." & Scenario, "quit")
        ' Any "ERROR:" line fails the test. The "CALLED:" marker for this scenario proves the
        ' scenario itself was reached, rather than the run stopping earlier.
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("CALLED: ChartOfAccountsTests." & Scenario, Output)
        Return Output
    End Function

    ' A new account of the chart (vouchertype 110) in group 1 of company 1, year 1; returns its id.
    Private Shared Function NewAccount(ByVal Name As String, ByVal Head As Long, ByVal Postable As Integer) As Long
        ' The next id is the largest id below 2147483647 (Int32.MaxValue) plus one. If the largest
        ' such id is 40, the new account gets 41. The filter leaves out the MaxValue row that
        ' ReindexChartOfAccountsRenumbersAndRewritesReferences inserts, so that adding 1 never
        ' yields 2147483648.
        Dim Id As Long = Scalar("select ifnull(max(coa_id),0)+1 from coa where coa_id<2147483647")
        ' @p3 is bound to both head_coaid and head_coaid_audit, so the two start out equal. A Head
        ' of 0 makes the account a top-level head.
        Scalar("insert into coa (coa_id, coa_name, ispostable, head_coaid, head_coaid_audit, coatype_id, Vouchertype_Id, companies_id, fiscalyear_id) values (@p0,@p1,@p2,@p3,@p3,1,110,1,1)", Id, Name, Postable, Head)
        Return Id
    End Function

    <Fact>
    Public Sub CoaAddEditDeleteWithLinkedAccount()
        ' Each Fact uses its own name suffix (" T" here), so this cleanup removes only the rows
        ' this test left in earlier runs.
        Scalar("delete from coa where coa_name like '% T'")
        ' The tree's top-level node count printed as GROUPS must equal the number of coa_type
        ' rows.
        Dim Groups As Long = Scalar("select count(*) from coa_type")
        Dim Output As String = RunAsAdmin("Chart of Accounts", "CoaAccounts")
        Assert.Contains("GROUPS: " & Groups, Output)
        Assert.Contains("IN SIGHT: True True", Output)
        Assert.Contains("EMPTY NAME KEPT OPEN: True", Output)
        Assert.Contains("EDIT LINKED: Current Assets T", Output)
        ' The head of account is shown in the detail panel and in the Edit dialog.
        Assert.Contains("HEAD SHOWN: Current Assets T" & vbLf, Output)
        Assert.Contains("EDIT HEAD: Current Assets T" & vbLf, Output)
        ' TREE lists the head's subtree in preorder: the head, then what is left under it after
        ' Bank T is deleted and Cash T is renamed.
        Assert.Contains("TREE: Current Assets T,Cash in Hand T" & vbLf, Output)
        Dim Head As Long = Scalar("select coa_id from coa where coa_name='Current Assets T'")
        ' The head is saved with ispostable 0.
        Assert.Equal(0L, CLng(Scalar("select ispostable from coa where coa_id=@p0", Head)))
        ' The linked ledger was saved with Cmb_IsPostable index 2, which is stored as ispostable
        ' 2.
        Assert.Equal(2L, CLng(Scalar("select ispostable from coa where coa_name='Cash in Hand T' and head_coaid=@p0", Head)))
        Assert.Equal(Head, CLng(Scalar("select LinkedCoa_Id from coa where coa_name='Cash in Hand T'")))
        ' Bank T was deleted and Cash T was renamed, so no row keeps either name.
        Assert.Equal(0L, CLng(Scalar("select count(*) from coa where coa_name in ('Bank T','Cash T')")))
    End Sub

    <Fact>
    Public Sub CoaDragFindAndPrint()
        Scalar("delete from coa where coa_name like '% D'")
        ' Two heads and one postable ledger, "Petty Cash D", under the first head. The ledger's
        ' opening amount of 700 is what the HISTORY line must show.
        Dim Head As Long = NewAccount("Cash Head D", 0, 0)
        NewAccount("Other Head D", 0, 0)
        ' NewAccount returns the new id, which is passed straight in as @p0 of the update.
        Scalar("update coa set open_amount=700 where coa_id=@p0", NewAccount("Petty Cash D", Head, 1))
        Dim Output As String = RunAsAdmin("Chart of Accounts", "CoaDragFindPrint")
        Assert.Contains("MOVED UNDER: Other Head D", Output)
        Assert.Contains("FILTER BOX: 230", Output)
        Assert.Contains("FOUND: Petty Cash D / Assets\Other Head D\Petty Cash D", Output)
        ' The expected report is Dsr_Coa, limited to fiscal year 1 and company 1. The two spaces
        ' after "and" must match exactly.
        Assert.Contains("REPORT: Dsr_Coa {fiscalyear.fiscalyear_id} = 1 and  {companies.companies_id} = 1", Output)
        ' After the drag, the ledger's head in the database must be Other Head D.
        Assert.Equal(CLng(Scalar("select coa_id from coa where coa_name='Other Head D'")), CLng(Scalar("select head_coaid from coa where coa_name='Petty Cash D'")))
        ' One history row of 700.00, and a balance label that contains 700, both coming from the
        ' open_amount set above.
        Assert.Matches("HISTORY: 1 700\.00 / .*700", Output)
        Assert.Contains("LEDGER: Dsr_LedgerAccWOchqDate {tmp_accledger.user_id}=1", Output)
    End Sub

    <Fact>
    Public Sub CoaDeleteWithNoAccountSelectedDoesNothing()
        ' Clicking Delete with nothing selected must leave the number of coa rows as it was.
        Dim Accounts As Long = Scalar("select count(*) from coa")
        Dim Output As String = RunAsAdmin("Chart of Accounts", "CoaDeleteNothingSelected")
        Assert.Contains("SELECTED: False", Output)
        Assert.Equal(Accounts, CLng(Scalar("select count(*) from coa")))
    End Sub

    <Fact>
    Public Sub CoaOpeningLines()
        ' coa_d rows are found through the names of their coa rows, so they must be deleted before
        ' those coa rows are.
        Scalar("delete from coa_d where coa_id in (select coa_id from coa where coa_name like '% O')")
        Scalar("delete from coa where coa_name like '% O'")
        Dim Head As Long = NewAccount("Banks O", 0, 0)
        Dim Bank As Long = NewAccount("Bank O", Head, 1)
        Dim Output As String = RunAsAdmin("Chart of Accounts", "CoaOpenings")
        Assert.Contains("OPENING PANEL: True", Output)
        Assert.Contains("NO AMOUNT KEPT OPEN: True", Output)
        ' The first line was saved as 1500 with side index 1, and the edit dialog shows it as
        ' "1,500.00 Credit".
        Assert.Contains("EDITING: 1,500.00 Credit", Output)
        Assert.Contains("LINE: Pak Rupee 1,200.00 Credit", Output)
        Assert.Equal(1L, CLng(Scalar("select count(*) from coa_d where coa_id=@p0", Bank)))
        ' Of the two lines, the second was deleted and the first was edited to 1200 Credit. That
        ' leaves one row, and it is stored as -1200, the credit kept negative.
        Assert.Equal(-1200D, CDec(Scalar("select open_amount from coa_d where coa_id=@p0", Bank)))
        Assert.Matches("BALANCE: .*1,200\.00", Output)
        Assert.Contains("ADD UNDER GROUP: Assets", Output)
    End Sub

    ' The open dialog of the given class (a modal window the screen showed).
    Private Shared Function Dialog(Of T As Form)() As T
        ' Returns Nothing until a visible form of type T is open. The Visible check skips any
        ' instance that is hidden.
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(F) F.Visible)
    End Function

    ' Runs the action on the dialog of this class as soon as it shows.
    Private Shared Sub OnDialog(Of T As Form)(ByVal Action As Action(Of T))
        ' Must be called before the click that opens the dialog, because ShowDialog does not
        ' return until a modal dialog closes. The action then runs while the dialog is up and is
        ' expected to close it.
        WhenReady(Function() Dialog(Of T)() IsNot Nothing, Sub() Action(Dialog(Of T)()))
    End Sub

    ' Raises an event of a control through its protected On... method, as the control itself does.
    Private Shared Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        ' Finds the non-public instance method by name and invokes it with the single argument. If
        ' no such method exists, GetMethod returns Nothing and the call throws. Pump then lets the
        ' screen handle whatever the event started.
        Target.GetType.GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Args})
        Pump(0.1)
    End Sub

    ' Types into a drop-down picker, opens its list and picks the first row, as the user does.
    Private Shared Sub PickFirst(ByVal Picker As Object, ByVal Text As String)
        ' Picker is typed as Object, so MyText and the private OpenList and Pick methods are
        ' reached late-bound and through reflection. Pick(0) takes the first row of the list that
        ' the typed text produced.
        Picker.MyText = Text
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Picker.GetType.GetMethod("OpenList", Flags).Invoke(Picker, Nothing)
        Picker.GetType.GetMethod("Pick", Flags).Invoke(Picker, {0})
        Pump(0.1)
    End Sub

    ' Types a value into a cell of a grid, as the user does in its editing box.
    Private Shared Sub TypeCell(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String, ByVal Text As String)
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        ' BeginEdit(True) selects the cell's text, so the Text that follows replaces it. EndEdit
        ' commits the value into the cell.
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Text
        Grid.EndEdit()
        Pump(0.1)
    End Sub

    ' Clicks a tool strip button as the user does.
    Private Shared Sub Click(ByVal Item As ToolStripItem)
        Raise(Item, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Node(ByVal Tree As TreeView, ByVal Text As String) As TreeNode
        ' Searches every node in preorder and returns the first whose text matches exactly. First
        ' throws if no node has that text, so a missing account fails the scenario at once.
        Return Tree.Nodes.Cast(Of TreeNode).SelectMany(Function(N) Flatten(N)).First(Function(N) N.Text = Text)
    End Function

    Private Shared Function Flatten(ByVal N As TreeNode) As IEnumerable(Of TreeNode)
        ' Yields the node itself, then each child subtree in turn, recursively. A parent always
        ' comes before its children.
        Return {N}.Concat(N.Nodes.Cast(Of TreeNode).SelectMany(Function(C) Flatten(C)))
    End Function

    <Fact>
    Public Sub AccountGroupsAddEditDelete()
        ' Group names ending " G" are this test's own.
        Scalar("delete from coa_type where coatype_name like '% G'")
        Dim Output As String = RunAsAdmin("Account Groups", "CoaTypes")
        Assert.Contains("EMPTY NAME KEPT OPEN: True", Output)
        ' Fails only if the id label was printed empty and the line ended straight after it. "NEW
        ' ID SHOWN: 7" passes.
        Assert.DoesNotContain("NEW ID SHOWN: " & vbLf, Output)
        Assert.Contains("EDITING: Contra G", Output)
        ' Deleting the group Assets is refused with this reason, and the row stays in place.
        Assert.Contains("Reason: Reference found.", Output)
        ' The five groups must come first and in this order, with the renamed group somewhere
        ' after them.
        Assert.Matches("GRID: Assets,Liabilities,Capital,Revenue,Expenses,.*Contra Accounts G", Output)
        Assert.Equal(1L, CLng(Scalar("select count(*) from coa_type where coatype_name='Contra Accounts G'")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from coa_type where coatype_name in ('Suspense G','Contra G')")))
    End Sub

    <Fact>
    Public Sub LookupListParentsChildrenDragFindPrint()
        Scalar("delete from customer_type where customertype_name like '% L'")
        Dim Output As String = RunAsAdmin("Customer Types", "LookupLists")
        Assert.Contains("EMPTY NAME KEPT OPEN: True", Output)
        Assert.Contains("EDIT DEFAULT: Yes", Output)
        ' Walk-in L was deleted and Regular Buyers L was dragged away only after this count was
        ' printed, so Retail L still holds one child.
        Assert.Contains("LEFT UNDER RETAIL: 1", Output)
        Assert.Contains("MOVED UNDER: Wholesale L", Output)
        Assert.Contains("FILTER BOX: 230", Output)
        Assert.Contains("FOUND: Retail L", Output)
        Assert.Contains("REPORT: Dsr_CustomerType {customer_type.fiscalyear_id} = 1 and  {customer_type.Company_Id} = 1 and  {customer_type.VoucherType_Id} = 112", Output)
        ' Wholesale L must be a parent row (ispostable 0) of voucher type 112, the type the report
        ' filter above also uses.
        Dim Wholesale As Long = Scalar("select customertype_id from customer_type where customertype_name='Wholesale L' and ispostable=0 and VoucherType_Id=112")
        ' The dragged child is postable and now points to Wholesale L as its head.
        Assert.Equal(Wholesale, CLng(Scalar("select head_coaid from customer_type where customertype_name='Regular Buyers L' and ispostable=1")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from customer_type where customertype_name in ('Walk-in L','Regular L')")))
        ' The code typed for each parent is the first three letters of its name: Left("Retail L",
        ' 3) gives "Ret".
        Assert.Equal("Ret", Scalar("select customertype_code from customer_type where customertype_name='Retail L'"))
    End Sub

    <Fact>
    Public Sub LookupListChildAddedAsDefaultIsTheOnlyDefault()
        Scalar("delete from customer_type where customertype_name like '% D'")
        ' Records which rows are the list's defaults before the run, so the Finally block can mark
        ' them again.
        Dim Defaults As String = CStr(Scalar("select group_concat(customertype_id) from customer_type where defa=1"))
        Try
            RunAsAdmin("Customer Types", "LookupListDefaults")
            ' In name order the rows are First D, then Second D. Adding Second D as default
            ' cleared First D, which gives "0,1".
            Assert.Equal("0,1", CStr(Scalar("select group_concat(defa order by customertype_name) from customer_type where customertype_name in ('First D','Second D')")))
        Finally
            ' The list's own default (Retail, which the child added as default cleared) is put back.
            Scalar("delete from customer_type where customertype_name like '% D'")
            ' find_in_set matches each id in the comma list kept above.
            Scalar("update customer_type set defa=1 where find_in_set(customertype_id, @p0)", Defaults)
        End Try
    End Sub

    <Fact>
    Public Sub ReindexChartOfAccountsRenumbersAndRewritesReferences()
        Scalar("delete from coa where coa_name like '% R'")
        ' The head sits at the largest Int32 id, with a child under it. Re-indexing must give it a
        ' smaller id and rewrite the child's head_coaid to that new id.
        Scalar("insert into coa (coa_id, coa_name, ispostable, coatype_id, Vouchertype_Id, companies_id, fiscalyear_id) values (2147483647, 'Big Head R', 0, 1, 110, 1, 1)")
        Dim Child As Long = NewAccount("Child R", 2147483647L, 1)
        Dim Output As String = RunAsAdmin("Re-index Chart of Accounts", "ReindexCoa")
        Assert.Contains("FOR: admin / DORNEMEX / 2026-2027", Output)
        Assert.Contains("MSG: Started at:", Output)
        Dim NewId As Long = Scalar("select coa_id from coa where coa_name='Big Head R'")
        Assert.True(NewId < 2147483647L)
        Assert.Equal(NewId, CLng(Scalar("select head_coaid from coa where coa_id=@p0", Child)))
    End Sub

    <Fact>
    Public Sub ReindexLookupListsRenumbersAndRewritesReferences()
        Scalar("delete from customer_type where customertype_name like '% R'")
        ' The child's id is taken while the MaxValue row does not exist yet.
        Dim Child As Long = NextId("customer_type", "customertype_id")
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, customertype_name, fiscalyear_id, company_id, ispostable) values (2147483647, 112, 'Big Type R', 1, 1, 0)")
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, customertype_name, fiscalyear_id, company_id, ispostable, head_coaid) values (@p0, 112, 'Child Type R', 1, 1, 1, 2147483647)", Child)
        Dim Output As String = RunAsAdmin("Re-index Lookup Lists", "ReindexLists")
        Assert.Contains("MSG: Started at:", Output)
        Dim NewId As Long = Scalar("select customertype_id from customer_type where customertype_name='Big Type R'")
        Assert.True(NewId < 2147483647L)
        Assert.Equal(NewId, CLng(Scalar("select head_coaid from customer_type where customertype_name='Child Type R'")))
    End Sub

    <Fact>
    Public Sub DepartmentsAddEditBrowseListDelete()
        Scalar("delete from departments where department_name like '% H'")
        Dim Output As String = RunAsAdmin("Departments", "Departments")
        ' Saving without a name shows this message and leaves the form in editing mode.
        Assert.Contains("MSG: Enter Name", Output)
        Assert.Contains("STILL EDITING: True", Output)
        ' \d+ accepts whatever display id the department was given.
        Assert.Matches("FIRST: \d+ Sales H front office", Output)
        Assert.Contains("NEXT: Accounts H Yes", Output)
        Assert.Contains("OPENED: Accounts H", Output)
        ' The edit appended " and counter" to the first department's description.
        Assert.Equal("front office and counter", Scalar("select department_description from departments where department_name='Sales H'"))
        Assert.Equal(0L, CLng(Scalar("select count(*) from departments where department_name='Accounts H'")))
    End Sub

    <Fact>
    Public Sub EmployeeProfilesAddEditBrowseListDelete()
        ' Profiles are matched through the employees' ids, so they are deleted before those
        ' employees are.
        Scalar("delete from employee_profiles where employee_id in (select Employee_id from employees_m where SecondName='P')")
        Scalar("delete from employees_m where SecondName='P'")
        Scalar("delete from customer_type where customertype_name in ('Staff P','Sundays P')")
        For Each Name As String In {"Asad", "Bilal"}
            ' Each pass takes the current largest Employee_id plus one, for both the id and the
            ' display id. The second insert sees the first and gets the next number.
            Scalar("insert into employees_m (Employee_id, VoucherType_Id, Display_Id, FirstName, SecondName, Company_Id, FiscalYear_Id) select ifnull(max(Employee_id),0)+1, 63, ifnull(max(Employee_id),0)+1, @p0, 'P', 1, 1 from employees_m", Name)
        Next
        ' The largest id below 2147483600 plus one keeps the new id away from any MaxValue row.
        ' The second insert sees the first row, so the two ids differ.
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, customertype_name, fiscalyear_id, company_id) select max(customertype_id)+1, 112, 'Staff P', 1, 1 from customer_type where customertype_id<2147483600")
        Scalar("insert into customer_type (customertype_id, VoucherType_Id, customertype_name, fiscalyear_id, company_id) select max(customertype_id)+1, 62, 'Sundays P', 1, 1 from customer_type where customertype_id<2147483600")
        Dim Output As String = RunAsAdmin("Employee Profiles", "EmployeeProfiles")
        Assert.Contains("MSG: Select Employee", Output)
        Assert.Contains("STILL EDITING: True", Output)
        Assert.Contains("FIRST: Asad P Sundays P 2500.00 Yes", Output)
        Assert.Contains("NEXT: Bilal P", Output)
        Assert.Contains("OPENED: Asad P", Output)
        ' Bilal's profile was saved as 3000 and then edited to 3500.
        Assert.Equal(3500D, CDec(Scalar("select amount from employee_profiles p join employees_m e on p.employee_id=e.Employee_id where e.FirstName='Bilal' and e.SecondName='P'")))
        ' Asad's profile was opened from the list and deleted.
        Assert.Equal(0L, CLng(Scalar("select count(*) from employee_profiles p join employees_m e on p.employee_id=e.Employee_id where e.FirstName='Asad' and e.SecondName='P'")))
        Scalar("delete from customer_type where customertype_name in ('Staff P','Sundays P')")
    End Sub

    <Fact>
    Public Sub EmployeesWithQualificationExperienceResignationRows()
        ' Child rows are matched through the employees' ids, so they are deleted before
        ' employees_m is.
        For Each T As String In {"employee_qualifications", "employee_experience", "employee_resignation"}
            Scalar("delete from " & T & " where Employee_Id in (select Employee_id from employees_m where SecondName='E')")
        Next
        Scalar("delete from employees_m where SecondName='E'")
        ' The attachment is a small temp file whose name includes the database name. Its path
        ' reaches the child process through T_FILE, an environment variable that processes started
        ' afterwards inherit.
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "cv " & Database & ".txt")
        IO.File.WriteAllText(File, "cv")
        Environment.SetEnvironmentVariable("T_FILE", File)
        Dim Output As String = RunAsAdmin("Employees", "Employees")
        ' Saving without a first name is refused with this message.
        Assert.Contains("MSG: Invalid Data", Output)
        Assert.Contains("ATTACHED: " & IO.Path.GetFileName(File), Output)
        Assert.Contains("SAVED: School 1 / Acme Kamran", Output)
        ' Kamran was saved with two qualification rows, one experience row and one resignation
        ' row.
        Assert.Contains("FIRST: Kamran q2 x1 r1", Output)
        Assert.Contains("NEXT: Zubair", Output)
        ' Editing changed the first qualification, deleted the second and added School 3.
        Assert.Contains("AFTER EDIT: School 1 changed,School 3", Output)
        Assert.Contains("OPENED: Zubair", Output)
        Dim Id As Long = Scalar("select Employee_id from employees_m where FirstName='Kamran' and SecondName='E'")
        ' The database must hold the same rows as the grid after the edit.
        Assert.Equal(2L, CLng(Scalar("select count(*) from employee_qualifications where Employee_Id=@p0", Id)))
        Assert.Equal("Acme Kamran", Scalar("select CompanyName from employee_experience where Employee_Id=@p0", Id))
        Assert.Equal(1L, CLng(Scalar("select count(*) from employee_resignation where Employee_Id=@p0", Id)))
        ' Adding the attachment wrote one employees_pic row for Kamran.
        Assert.Equal(1L, CLng(Scalar("select count(*) from employees_pic where employee_id=@p0", Id)))
        Assert.Equal(0L, CLng(Scalar("select count(*) from employees_m where FirstName='Zubair' and SecondName='E'")))
    End Sub

    ' A level typed in the Qualification Levels list, picked in a qualification row.
    <Fact>
    Public Sub EmployeeQualificationLevelIsPickedFromItsList()
        ' Several statements separated by semicolons go in one call.
        Scalar("delete from employee_qualifications where Qualification='Degree Q'; delete from employees_m where SecondName='Q'; delete from customer_type where customertype_name='Masters Q'")
        Scalar("update users set Logged_In=0 where user_name='admin'")
        ' Both screens are opened in one run, so the level added in the first screen can be picked
        ' in the second.
        Dim Output As String = Run("login", "admin", "admin", "open", "Qualification Levels", "call", "ChartOfAccountsTests.QualificationLevel", "open", "Employees", "call", "ChartOfAccountsTests.EmployeeLevel", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("LEVEL SHOWN: Masters Q", Output)
        ' The qualification row stores the id of the picked level, not its name.
        Assert.Equal(CLng(Scalar("select customertype_id from customer_type where customertype_name='Masters Q'")), CLng(Scalar("select QualificationLevel_Id from employee_qualifications where Qualification='Degree Q'")))
    End Sub

    Public Shared Sub QualificationLevel()
        ' The add dialog is handled before Tb_AddParent is clicked to open it.
        OnDialog(Of Frm_CustomerTypesAddEdit)(Sub(D)
                                                  D.Txt_Name.Text = "Masters Q"
                                                  Press(D.Cmd_Ok)
                                              End Sub)
        Click(Screen(Of Frm_CustomerTypes)().Tb_AddParent)
    End Sub

    Public Shared Sub EmployeeLevel()
        Dim F As Frm_Employees = Screen(Of Frm_Employees)()
        Click(F.Tb_Add)
        F.Cmb_Salutation.Text = "Mr."
        F.Txt_FirstName.Text = "Level"
        F.Txt_SecondName.Text = "Q"
        Click(F.Tb_AddQualification)
        TypeCell(F.Grd_Qualification, 0, "Qualification", "Degree Q")
        ' The level is typed by its name into the Level cell. LEVEL SHOWN then reads that cell's
        ' formatted value after the save.
        TypeCell(F.Grd_Qualification, 0, "Level", "Masters Q")
        Click(F.Tb_Save)
        Console.WriteLine("LEVEL SHOWN: " & F.Grd_Qualification.Rows(0).Cells("Level").FormattedValue)
    End Sub

    <Fact>
    Public Sub EmployeesSetupGridEditWritesSettingsRow()
        ' The current value is kept and the column is blanked, so the assertion can only see the
        ' value typed in the dialog. The kept value is written back at the end.
        Dim Kept As Object = Scalar("select ftpServer_address from vouchertype_emp where company_id=1 and fiscalyear_id=1 and vouchertype_id=63")
        Scalar("update vouchertype_emp set ftpServer_address='' where company_id=1 and fiscalyear_id=1")
        Dim Output As String = RunAsAdmin("Employees", "EmployeesSetup")
        Assert.Contains("SETTING: ftpServer_address", Output)
        ' The address typed into the Edit Setup prompt reached the settings row of voucher type
        ' 63.
        Assert.Equal("ftp://127.0.0.1/hr/", Scalar("select ftpServer_address from vouchertype_emp where company_id=1 and fiscalyear_id=1 and vouchertype_id=63"))
        Scalar("update vouchertype_emp set ftpServer_address=@p0 where company_id=1 and fiscalyear_id=1", Kept)
    End Sub

#Region "Chart of accounts"
    Public Shared Sub Hold() ' TEMP
        Pump(10)
    End Sub

    Public Shared Sub CoaAccounts()
        Dim F As Frm_COA = Screen(Of Frm_COA)()
        ' Waits until at least five top-level nodes are shown before the count is read.
        WaitFor(Function() F.Tvw_COA.Nodes.Count >= 5)
        Console.WriteLine("GROUPS: " & F.Tvw_COA.Nodes.Count)
        ' A head under the group Assets; the first Ok has an empty name and saves nothing.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes("T1")
        OnDialog(Of Frm_CoaAddEdit)(Sub(D)
                                        ' The name is cleared on purpose, so the first Ok has to
                                        ' be refused and the dialog stays visible.
                                        D.Txt_CoaName.Text = ""
                                        Press(D.Cmd_Ok)
                                        Console.WriteLine("EMPTY NAME KEPT OPEN: " & D.Visible)
                                        D.Txt_CoaName.Text = "Current Assets T"
                                        Press(D.Cmd_Ok)
                                    End Sub)
        Click(F.Tb_Add)
        ' Two ledger accounts under it; the second is linked to the head.
        For Each Name As String In {"Bank T", "Cash T"}
            F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Current Assets T")
            Dim Linked As Boolean = (Name = "Cash T")
            OnDialog(Of Frm_CoaAddEdit)(Sub(D)
                                            ' Checks that the postable panel and the Ok/Cancel row
                                            ' lie within the flow panel's height. This is printed
                                            ' once per account, and the fact expects "True True".
                                            Console.WriteLine("IN SIGHT: " & (D.Tlp_IsPostable.Visible AndAlso D.Tlp_IsPostable.Bottom <= D.Flp_AddEdit.Height) & " " & (D.Tlp_OkCancel.Bottom <= D.Flp_AddEdit.Height))
                                            D.Txt_CoaName.Text = Name
                                            If Linked Then
                                                ' Index 2 of the postable list is saved as
                                                ' ispostable 2 and lets the account be linked.
                                                D.Cmb_IsPostable.SelectedIndex = 2
                                                ' Raises the drop-down the way a click does, before
                                                ' ShowComboText is called on the linked-account
                                                ' combo.
                                                Raise(D.Cmb_LinkedCOA, "OnDropDown", EventArgs.Empty)
                                                ShowComboText(D.Cmb_LinkedCOA, 110)
                                                ' Mid with a start of 2 drops the key's first
                                                ' character: a key such as "X42" gives "42". That id
                                                ' is the selected head's, so the link points to
                                                ' "Current Assets T".
                                                D.SlcMultiCombo_LlinkedAccount.MyId = Mid(F.Tvw_COA.SelectedNode.Name, 2)
                                                D.SlcMultiCombo_LlinkedAccount.MyText = "Current Assets T"
                                            End If
                                            Press(D.Cmd_Ok)
                                        End Sub)
            Click(F.Tb_Add)
        Next
        ' Edit the linked account's name; its link stays.
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Cash T")
        Console.WriteLine("LINKED SHOWN: " & F.Txt_LinkedCoa.Text)
        Console.WriteLine("HEAD SHOWN: " & F.Txt_HeadofAccount.Text)
        ' Activates the main window, then this screen, and focuses the tree, pumping after each
        ' step. The double-click below then acts on the tree.
        App.mdiMain.Activate() : F.Activate() : Pump() : F.Tvw_COA.Select() : Pump()
        OnDialog(Of Frm_CoaAddEdit)(Sub(D)
                                        Console.WriteLine("EDIT LINKED: " & D.SlcMultiCombo_LlinkedAccount.MyText)
                                        Console.WriteLine("EDIT HEAD: " & D.SlcMultiCombo_HeadOfAccount.MyText)
                                        D.Txt_CoaName.Text = "Cash in Hand T"
                                        Press(D.Cmd_Ok)
                                    End Sub)
        ' A left double-click (two clicks, at point 0,0) on the selected node opens the Edit
        ' dialog registered above.
        Raise(F.Tvw_COA, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(F.Tvw_COA.SelectedNode, MouseButtons.Left, 2, 0, 0))
        ' Delete the other ledger account.
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Bank T")
        Click(F.Tb_Delete)
        ' Preorder from the head after the delete.
        Console.WriteLine("TREE: " & String.Join(",", Flatten(Node(F.Tvw_COA, "Current Assets T")).Select(Function(N) N.Text)))
    End Sub

    Public Shared Sub CoaDragFindPrint()
        Dim F As Frm_COA = Screen(Of Frm_COA)()
        WaitFor(Function() F.Tvw_COA.Nodes.Count >= 5)
        ' Drag the ledger "Petty Cash D" from its head onto the other head.
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Other Head D")
        ' The dragged node is wrapped in a DataObject. The destination head was selected first,
        ' and the drop itself carries only the dragged node, at point 0,0, with Move allowed and
        ' chosen.
        Dim Data As New DataObject(Node(F.Tvw_COA, "Petty Cash D"))
        Raise(F.Tvw_COA, "OnDragDrop", New DragEventArgs(Data, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Console.WriteLine("MOVED UNDER: " & Node(F.Tvw_COA, "Petty Cash D").Parent.Text)
        ' Find: the filter box opens and Enter selects the matching account.
        Click(F.Tb_find)
        ' The width the find box gets when it opens is printed and compared in the fact.
        Console.WriteLine("FILTER BOX: " & F.tb_FilterTxt.Width)
        F.tb_FilterTxt.Text = "petty"
        ' Enter is delivered as a key-up on the filter box, which runs the search for "petty".
        Raise(F.tb_FilterTxt, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Console.WriteLine("FOUND: " & F.Tvw_COA.SelectedNode.Text & " / " & F.Txt_AccountPath.Text)
        ' Print the chart.
        Click(F.Tb_Print)
        ' The report type name and its selection formula show what Print sent to the preview.
        Console.WriteLine("REPORT: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
        ' The ledger's party history, then its printed ledger.
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Petty Cash D")
        Press(F.Cmd_ShowPartyHistory)
        ' Prints the history row count, the first row's Amount and the balance label.
        Console.WriteLine("HISTORY: " & F.Grd_PartyHistory.RowCount & " " & F.Grd_PartyHistory.Rows(0).Cells("Amount").Value & " / " & F.Lbl_PartyBalance.Text)
        Press(F.Cmd_PrintPartyLedger)
        Console.WriteLine("LEDGER: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
    End Sub

    Public Shared Sub CoaDeleteNothingSelected()
        Dim F As Frm_COA = Screen(Of Frm_COA)()
        WaitFor(Function() F.Tvw_COA.Nodes.Count >= 5)
        ' With no node selected, the Delete click has to leave the chart alone, and the fact
        ' counts the rows to check it.
        F.Tvw_COA.SelectedNode = Nothing
        Console.WriteLine("SELECTED: " & (F.Tvw_COA.SelectedNode IsNot Nothing))
        Click(F.Tb_Delete)
    End Sub

    Public Shared Sub CoaOpenings()
        Dim F As Frm_COA = Screen(Of Frm_COA)()
        WaitFor(Function() F.Tvw_COA.Nodes.Count >= 5)
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Bank O")
        Console.WriteLine("OPENING PANEL: " & F.Panel_OB.Visible)
        ' Two lines; the first Ok has no amount and saves nothing.
        For Each Line As String() In {New String() {"1500", "1"}, New String() {"2000", "0"}}
            Dim Amount As String = Line(0), Side As Integer = CInt(Line(1))
            OnDialog(Of Frm_CoaOpeningAddEdit)(Sub(D)
                                                   ' The first Ok has no amount yet and must leave the
                                                   ' dialog open.
                                                   Press(D.Cmd_Ok)
                                                   Console.WriteLine("NO AMOUNT KEPT OPEN: " & D.Visible)
                                                   D.Txt_Amount.Text = Amount
                                                   D.Cmb_DrCr.SelectedIndex = Side
                                                   D.Txt_Narration.Text = "opening " & Amount
                                                   Press(D.Cmd_Ok)
                                               End Sub)
            Click(F.Tb_AddCoaOpeningD)
        Next
        ' Edit the first line, delete the second.
        F.Grd_CoaOpening.CurrentCell = F.Grd_CoaOpening.Rows(0).Cells("drcr")
        OnDialog(Of Frm_CoaOpeningAddEdit)(Sub(D)
                                               Console.WriteLine("EDITING: " & D.Txt_Amount.Text & " " & D.Cmb_DrCr.Text)
                                               D.Txt_Amount.Text = "1200"
                                               Press(D.Cmd_Ok)
                                           End Sub)
        Raise(F.Grd_CoaOpening, "OnDoubleClick", EventArgs.Empty)
        ' Row 1, the 2000 line, is then deleted.
        F.Grd_CoaOpening.CurrentCell = F.Grd_CoaOpening.Rows(1).Cells("drcr")
        Click(F.Tb_DeleteCoaOpeningD)
        ' Reselecting the account reads the lines back from the database.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes("T1")
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Bank O")
        For Each R As DataGridViewRow In F.Grd_CoaOpening.Rows
            Console.WriteLine("LINE: " & R.Cells("currency_name").Value & " " & R.Cells("open_amount").Value & " " & R.Cells("drcr").Value)
        Next
        ' The opening line is the account's balance.
        Press(F.Cmd_ShowPartyHistory)
        Console.WriteLine("BALANCE: " & F.Lbl_PartyBalance.Text)
        ' From the postable account to a group, Add opens its dialog.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes("T1")
        OnDialog(Of Frm_CoaAddEdit)(Sub(D)
                                        Console.WriteLine("ADD UNDER GROUP: " & F.Tvw_COA.SelectedNode.Text)
                                        Press(D.Cmd_Cancel)
                                    End Sub)
        Click(F.Tb_Add)
    End Sub
#End Region

#Region "Account groups, lookup lists, re-index"
    Private Shared Sub SelectRow(ByVal Grid As DataGridView, ByVal Column As Integer, ByVal Text As String)
        ' Makes current the first row whose cell in the given column has exactly this text. First
        ' throws if no row matches.
        Grid.CurrentCell = Grid.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(Column).Value) = Text).Cells(Column)
    End Sub

    Public Shared Sub CoaTypes()
        Dim F As Frm_CoaType = Screen(Of Frm_CoaType)()
        ' Waits until the grid holds at least five rows.
        WaitFor(Function() F.DataGridView1.RowCount >= 5)
        For Each Name As String In {"Suspense G", "Contra G"}
            OnDialog(Of Frm_CoaTypeAddEdit)(Sub(D)
                                                ' The first Ok has no name and must be refused, with
                                                ' the dialog still open.
                                                Press(D.Cmd_Ok)
                                                Console.WriteLine("EMPTY NAME KEPT OPEN: " & D.Visible)
                                                Console.WriteLine("NEW ID SHOWN: " & D.Lbl_CoaTypeId.Text)
                                                D.Txt_CoaTypeName.Text = Name
                                                Press(D.Cmd_Ok)
                                            End Sub)
            Click(F.Tb_Add)
        Next
        ' Column 1 holds the group name, as the GRID line also reads it.
        SelectRow(F.DataGridView1, 1, "Contra G")
        OnDialog(Of Frm_CoaTypeAddEdit)(Sub(D)
                                            Console.WriteLine("EDITING: " & D.Txt_CoaTypeName.Text)
                                            D.Txt_CoaTypeName.Text = "Contra Accounts G"
                                            Press(D.Cmd_Ok)
                                        End Sub)
        Click(F.Tb_Edit)
        ' Deleting Assets is refused with "Reference found." and Suspense G is deleted. That
        ' leaves only Contra Accounts G among this test's groups.
        SelectRow(F.DataGridView1, 1, "Assets")
        Click(F.Tb_Delete)
        SelectRow(F.DataGridView1, 1, "Suspense G")
        Click(F.Tb_Delete)
        Console.WriteLine("GRID: " & String.Join(",", F.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(1).Value)))
    End Sub

    Public Shared Sub LookupLists()
        Dim F As Frm_CustomerTypes = Screen(Of Frm_CustomerTypes)()
        ' Two parents, the first Ok with an empty name saving nothing.
        For Each Name As String In {"Retail L", "Wholesale L"}
            OnDialog(Of Frm_CustomerTypesAddEdit)(Sub(D)
                                                      Press(D.Cmd_Ok)
                                                      Console.WriteLine("EMPTY NAME KEPT OPEN: " & D.Visible)
                                                      ' The code is the first three letters of the name,
                                                      ' which gives "Ret" and "Who".
                                                      D.Txt_Code.Text = Left(Name, 3)
                                                      D.Txt_Name.Text = Name
                                                      Press(D.Cmd_Ok)
                                                  End Sub)
            Click(F.Tb_AddParent)
        Next
        ' A parent added while no node is selected shows after a refresh.
        Press(F.Cmd_Refresh)
        ' Two children of the first parent.
        For Each Name As String In {"Walk-in L", "Regular L"}
            ' The parent is selected again before each Add Child.
            F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Retail L")
            OnDialog(Of Frm_CustomerTypesAddEdit)(Sub(D)
                                                      D.Txt_Name.Text = Name
                                                      ' Only Regular L is added as default, and its Edit
                                                      ' dialog must then show "Yes".
                                                      If Name = "Regular L" Then D.Cmb_Default.Text = "Yes"
                                                      Press(D.Cmd_Ok)
                                                  End Sub)
            Click(F.Tb_AddChild)
        Next
        ' Edit and delete through the tree.
        App.mdiMain.Activate() : F.Activate() : Pump() : F.Tvw_COA.Select() : Pump()
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Regular L")
        OnDialog(Of Frm_CustomerTypesAddEdit)(Sub(D)
                                                  ' Shown as saved; set back to No (Retail stays the list's default).
                                                  Console.WriteLine("EDIT DEFAULT: " & D.Cmb_Default.Text)
                                                  D.Cmb_Default.Text = "No"
                                                  D.Txt_Name.Text = "Regular Buyers L"
                                                  Press(D.Cmd_Ok)
                                              End Sub)
        Click(F.Tb_Edit)
        ' As the dialog closes the window manager activates the main window again; Delete goes by
        ' the tree, the control still in use.
        App.mdiMain.Activate() : Pump()
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Walk-in L")
        Click(F.Tb_Delete)
        ' Counts the children left under Retail L after Walk-in L is deleted.
        Console.WriteLine("LEFT UNDER RETAIL: " & Node(F.Tvw_COA, "Retail L").Nodes.Count)
        ' Drag the child to the other parent.
        F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Wholesale L")
        ' The new parent is selected first, then Regular Buyers L is dropped, as in
        ' CoaDragFindPrint.
        Raise(F.Tvw_COA, "OnDragDrop", New DragEventArgs(New DataObject(Node(F.Tvw_COA, "Regular Buyers L")), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Console.WriteLine("MOVED UNDER: " & Node(F.Tvw_COA, "Regular Buyers L").Parent.Text)
        Console.WriteLine("SIBLINGS: " & F.DataGridView1.RowCount)
        ' Find by key and print.
        Dim Key As String = Node(F.Tvw_COA, "Retail L").Name
        F.Tvw_COA.SelectedNode = Nothing
        Click(F.Tb_filter)
        Console.WriteLine("FILTER BOX: " & F.tb_FilterTxt.Width)
        F.tb_FilterTxt.Text = Key
        Raise(F.tb_FilterTxt, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Console.WriteLine("FOUND: " & F.Tvw_COA.SelectedNode.Text)
        Click(F.Tb_Print)
        ' The report must be filtered to fiscal year 1, company 1 and voucher type 112.
        Console.WriteLine("REPORT: " & App.Frm_PrintPreview.rpt_Viewer.ReportSource.GetType.Name & " " & App.Frm_PrintPreview.rpt_Viewer.SelectionFormula)
    End Sub

    ' A parent and two children, each child added as the default.
    Public Shared Sub LookupListDefaults()
        Dim F As Frm_CustomerTypes = Screen(Of Frm_CustomerTypes)()
        ' The parent is added with no node selected, so a refresh is needed before it shows in the
        ' tree.
        OnDialog(Of Frm_CustomerTypesAddEdit)(Sub(D)
                                                  D.Txt_Name.Text = "Parent D"
                                                  Press(D.Cmd_Ok)
                                              End Sub)
        Click(F.Tb_AddParent)
        Press(F.Cmd_Refresh)
        For Each Name As String In {"First D", "Second D"}
            F.Tvw_COA.SelectedNode = Node(F.Tvw_COA, "Parent D")
            OnDialog(Of Frm_CustomerTypesAddEdit)(Sub(D)
                                                      D.Txt_Name.Text = Name
                                                      ' Both children are added as default. The fact then
                                                      ' checks that only the last one kept the flag.
                                                      D.Cmb_Default.Text = "Yes"
                                                      Press(D.Cmd_Ok)
                                                  End Sub)
            Click(F.Tb_AddChild)
        Next
    End Sub

    Public Shared Sub ReindexCoa()
        Dim F As Frm_Reindex_Coa = Screen(Of Frm_Reindex_Coa)()
        ' Prints the user, company and fiscal year the form preselects, which the fact compares.
        Console.WriteLine("FOR: " & F.Cmb_User.Text & " / " & F.Cmb_Company.Text & " / " & F.Cmb_FiscalYear.Text)
        ' This button starts the re-index. The fact then expects a "Started at:" message, a
        ' smaller id for the MaxValue head, and the child's head rewritten to that id.
        Press(F.Cmd_UpdateAverageCosting)
    End Sub

    Public Shared Sub ReindexLists()
        Dim F As Frm_Reindex_CustomerType = Screen(Of Frm_Reindex_CustomerType)()
        ' ShowComboText is called on the user combo with 1 before Start is pressed.
        ShowComboText(F.Cmb_User, 1)
        Press(F.Cmd_StartReindex)
    End Sub
#End Region

#Region "HR"
    Public Shared Sub Departments()
        Dim F As Frm_Departments = Screen(Of Frm_Departments)()
        ' Save without a name is refused; then two departments, the second the default.
        Click(F.Tb_Add)
        ' Saving with no name is refused, and Save stays visible while the form is still in
        ' editing mode.
        Click(F.Tb_Save)
        Console.WriteLine("STILL EDITING: " & F.Tb_Save.Visible)
        F.Txt_Name.Text = "Sales H"
        F.Txt_Description.Text = "front office"
        Click(F.Tb_Save)
        Click(F.Tb_Add)
        F.Txt_Name.Text = "Accounts H"
        F.Cmb_IsItDefault.Text = "Yes"
        Click(F.Tb_Save)
        ' Browse back to the first and edit it.
        Click(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_DisplayId.Text & " " & F.Txt_Name.Text & " " & F.Txt_Description.Text)
        Click(F.Move_Next)
        Console.WriteLine("NEXT: " & F.Txt_Name.Text & " " & F.Cmb_IsItDefault.Text)
        Click(F.Move_Previous)
        Click(F.Tb_Edit)
        F.Txt_Description.Text = "front office and counter"
        Click(F.Tb_Save)
        ' List, open from the list, delete.
        Click(F.Tb_find)
        F.Txt_NameFind.Text = "H"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("LISTED: " & F.Grd_Results.RowCount)
        ' Column 2 of the results grid holds the department name. Double-clicking its row loads
        ' that department into the form.
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(2).Value) = "Accounts H").Cells(2)
        Raise(F.Grd_Results, "OnDoubleClick", EventArgs.Empty)
        Console.WriteLine("OPENED: " & F.Txt_Name.Text)
        ' Accounts H is deleted, and the fact checks that no such row is left.
        Click(F.Tb_Delete)
        Console.WriteLine("AFTER DELETE: " & F.Txt_StandingCount.Text)
    End Sub
    Public Shared Sub EmployeeProfiles()
        Dim F As Frm_EmployeeProfiles = Screen(Of Frm_EmployeeProfiles)()
        ' Save without an employee is refused; then two profiles.
        Click(F.Tb_Add)
        ' Saving without an employee is refused and the form stays in editing mode, so the first
        ' pass below reuses this open add.
        Click(F.Tb_Save)
        Console.WriteLine("STILL EDITING: " & F.Tb_Save.Visible)
        For Each Emp As String In {"Asad P", "Bilal P"}
            ' Add is clicked only when Save is hidden, that is after a successful save has left
            ' editing mode.
            If Not F.Tb_Save.Visible Then Click(F.Tb_Add)
            ' The pickers list what the user types; the first match is picked.
            PickFirst(F.SlcMultiCombo_Emp, Emp)
            PickFirst(F.SlcMultiCombo_CustomerType, "Staff P")
            PickFirst(F.SlcMultiCombo_HolidayList, "Sundays P")
            F.Cmb_Allowed.Text = "Yes"
            ' Asad gets 2500 and Bilal 3000. Bilal's amount is raised to 3500 by the edit below.
            F.Txt_Amount.Text = IIf(Emp = "Asad P", "2500", "3000")
            Click(F.Tb_Save)
        Next
        Click(F.Move_First)
        Console.WriteLine("FIRST: " & F.SlcMultiCombo_Emp.MyText & " " & F.SlcMultiCombo_HolidayList.MyText & " " & F.Txt_Amount.Text & " " & F.Cmb_Allowed.Text)
        Click(F.Move_Next)
        Console.WriteLine("NEXT: " & F.SlcMultiCombo_Emp.MyText)
        Click(F.Tb_Edit)
        F.Txt_Amount.Text = "3500"
        Click(F.Tb_Save)
        Click(F.Tb_find)
        ' The leading space in " P" matches the second name, as in "Asad P".
        F.Txt_NameFind.Text = " P"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("LISTED: " & F.Grd_Results.RowCount)
        ' Column 3 holds the employee's name.
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(3).Value) = "Asad P").Cells(3)
        Raise(F.Grd_Results, "OnDoubleClick", EventArgs.Empty)
        Console.WriteLine("OPENED: " & F.SlcMultiCombo_Emp.MyText)
        ' Asad's profile is deleted, and the fact checks that none is left.
        Click(F.Tb_Delete)
    End Sub
    Public Shared Sub Employees()
        Dim F As Frm_Employees = Screen(Of Frm_Employees)()
        ' Save without a first name is refused.
        Click(F.Tb_Add)
        ' Refused with "Invalid Data" because no first name was entered.
        Click(F.Tb_Save)
        ' Each pair is a first name and a qualification count: Kamran gets two rows and Zubair
        ' one. The count is also the suffix of the CNIC number.
        For Each Emp As String() In {New String() {"Kamran", "2"}, New String() {"Zubair", "1"}}
            If Not F.Tb_Save.Visible Then Click(F.Tb_Add)
            F.Cmb_Salutation.Text = "Mr."
            F.Txt_FirstName.Text = Emp(0)
            F.Txt_SecondName.Text = "E"
            F.Txt_CNIC_No.Text = "35202-" & Emp(1)
            For q As Integer = 1 To CInt(Emp(1))
                Click(F.Tb_AddQualification)
                ' Rows are filled by index, q - 1, right after each Add Qualification click.
                TypeCell(F.Grd_Qualification, q - 1, "School/University", "School " & q)
                TypeCell(F.Grd_Qualification, q - 1, "Qualification", "Degree " & q)
            Next
            Click(F.Tb_AddExperience)
            TypeCell(F.Grd_Experience, 0, "Company Name", "Acme " & Emp(0))
            Click(F.Tb_AddResignation)
            TypeCell(F.Grd_Resignation, 0, "New Workplace", "Elsewhere")
            ' Saved from the qualification grid, then edited and saved again.
            F.Activate() : F.Grd_Qualification.Select() : Pump()
            ' Save, then Edit, then Save again, so each employee goes through a second save of the
            ' same rows.
            Click(F.Tb_Save)
            Click(F.Tb_Edit)
            Click(F.Tb_Save)
            Console.WriteLine("SAVED: " & F.Grd_Qualification.Rows(0).Cells("School/University").Value & " / " & F.Grd_Experience.Rows(0).Cells("Company Name").Value)
        Next
        ' Open the first employee from the list, then browse on to the next.
        Click(F.Tb_find)
        F.Txt_NameFind.Text = " E"
        Press(F.Cmd_ShowResults)
        ' The results grid shows the salutation before the name, as in "Mr. Kamran E".
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(2).Value) = "Mr. Kamran E").Cells(2)
        Raise(F.Grd_Results, "OnDoubleClick", EventArgs.Empty)
        ' Opening from the list must bring back all three child grids: q2 x1 r1 for Kamran.
        Console.WriteLine("FIRST: " & F.Txt_FirstName.Text & " q" & F.Grd_Qualification.RowCount & " x" & F.Grd_Experience.RowCount & " r" & F.Grd_Resignation.RowCount)
        Click(F.Move_Next)
        Console.WriteLine("NEXT: " & F.Txt_FirstName.Text)
        Click(F.Move_Previous)
        ' Edit: change one qualification, delete the other, add a new one.
        Click(F.Tb_Edit)
        ' Row 0 is changed and row 1 deleted, then a new qualification is typed in. The fact
        ' expects "School 1 changed,School 3".
        TypeCell(F.Grd_Qualification, 0, "School/University", "School 1 changed")
        F.Grd_Qualification.CurrentCell = F.Grd_Qualification.Rows(1).Cells("Qualification")
        Click(F.Tb_DeleteQualification)
        Click(F.Tb_AddQualification)
        TypeCell(F.Grd_Qualification, 2, "School/University", "School 3")
        Click(F.Tb_Save)
        Console.WriteLine("AFTER EDIT: " & String.Join(",", F.Grd_Qualification.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("School/University").Value)))
        ' An attachment, uploaded to the FTP server of the settings row.
        OverseasEmploymentTests.AnswerFileDialog(Environment.GetEnvironmentVariable("T_FILE"))
        Click(F.Tb_AddAttachment)
        ' Column 2 of the attachment grid holds the file name, which the fact compares with the
        ' temp file's name.
        Console.WriteLine("ATTACHED: " & F.Grd_Attachment.Rows(0).Cells(2).Value)
        Click(F.Tb_find)
        F.Txt_NameFind.Text = " E"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("LISTED: " & F.Grd_Results.RowCount)
        ' Zubair is opened from the list and deleted, and the fact checks that no row of his is
        ' left.
        F.Grd_Results.CurrentCell = F.Grd_Results.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(2).Value) = "Mr. Zubair E").Cells(2)
        Raise(F.Grd_Results, "OnDoubleClick", EventArgs.Empty)
        Console.WriteLine("OPENED: " & F.Txt_FirstName.Text)
        Click(F.Tb_Delete)
    End Sub
    ' Double-clicks the ftpServer_address line of the Setup tab and answers the prompt.
    Public Shared Sub EmployeesSetup()
        Dim F As Frm_Employees = Screen(Of Frm_Employees)()
        F.Tab_Main.SelectedTab = F.Tab_Setup
        Pump(0.2)
        ' The current cell is the value column (1) of the row whose name column (0) is
        ' ftpServer_address.
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "ftpServer_address").Cells(1)
        Console.WriteLine("SETTING: " & F.Grd_Setup.CurrentRow.Cells(0).Value)
        ' The prompt is modal, so its handler is registered before the double-click that opens it.
        ' The prompt is found by being visible, modal and titled "Edit Setup".
        WhenReady(Function() Application.OpenForms.Cast(Of Form).Any(Function(D) D.Visible AndAlso D.Modal AndAlso D.Text = "Edit Setup"),
                  Sub()
                      Dim D As Form = Application.OpenForms.Cast(Of Form).First(Function(X) X.Visible AndAlso X.Modal AndAlso X.Text = "Edit Setup")
                      Dim All As New List(Of Control)
                      ' Walk reaches every control at any depth. It can call itself because the
                      ' lambda reads the variable Walk only when it runs, and by then Walk has
                      ' been assigned.
                      Dim Walk As Action(Of Control) = Sub(P)
                                                           For Each C As Control In P.Controls
                                                               All.Add(C)
                                                               Walk(C)
                                                           Next
                                                       End Sub
                      Walk(D)
                      ' The prompt's first text box in this order receives the address.
                      All.OfType(Of TextBox).First.Text = "ftp://127.0.0.1/hr/"
                      ' The button clicked is the one whose DialogResult is OK, or else the form's
                      ' AcceptButton.
                      All.OfType(Of Button).First(Function(B) B.DialogResult = DialogResult.OK OrElse B Is D.AcceptButton).PerformClick()
                  End Sub)
        Raise(F.Grd_Setup, "OnDoubleClick", EventArgs.Empty)
    End Sub
#End Region
End Class
