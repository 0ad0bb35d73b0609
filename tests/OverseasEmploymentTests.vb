' Runs the overseas-employment permission and candidate screens inside the program and checks what
' they print and store. Each Fact first clears the rows earlier runs left. It then enters what its
' screen needs: a temp file to attach, and for candidates an agent and a permission. Next it
' starts the program through RunAsAdmin with a menu entry and a Public Shared scenario sub. The
' scenario works the screen through reflection helpers that raise the controls' protected events
' or call a picker's private methods, and prints marker lines that the Fact then matches, along
' with the tables.
Imports System.Reflection

' The overseas-employment screens: candidates and permissions, each job run
' from the menu as a user would.
Public Class OverseasEmploymentTests

    ''' <summary>
    ''' Admin's Logged_In mark is cleared before every run, because a run that ended in an error
    ''' leaves it set and the login would refuse the next one. The steps are the words Program.Main
    ''' reads in order: log in as admin/admin, open the second-level menu node named Menu, call the
    ''' scenario as Class.Method, then press Quit.
    ''' </summary>
    Private Shared Function RunAsAdmin(ByVal Menu As String, ByVal Scenario As String) As String
        Scalar("update users set Logged_In=0 where user_name='admin'")
        Dim Output As String = Run("login", "admin", "admin", "open", Menu, "call", "OverseasEmploymentTests." & Scenario, "quit")
        ' Program.Main prints ERROR: with the inner exception and stops when the scenario throws.
        ' CALLED: is printed only after the scenario has returned, so together they show it ran to
        ' its end.
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("CALLED: OverseasEmploymentTests." & Scenario, Output)
        Return Output
    End Function

    ' Raises an event of a control through its protected On... method, as the control itself does.
    Private Shared Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        ' NonPublic with Instance on the runtime type also finds protected On... methods declared
        ' on a base class such as Control or ToolStripItem. The single argument is passed as a
        ' one-element array. A name the type lacks makes GetMethod return Nothing, and the Invoke
        ' then fails with a NullReferenceException.
        Target.GetType.GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Args})
        Pump(0.1)
    End Sub

    ''' <summary>
    ''' Toolbar buttons are clicked by raising OnClick, so the screen's Click handlers run as for a
    ''' mouse click. The scenarios read Tb_Save.Visible afterwards to tell whether the screen stayed
    ''' in editing.
    ''' </summary>
    Private Shared Sub Click(ByVal Item As ToolStripItem)
        Raise(Item, "OnClick", EventArgs.Empty)
    End Sub

    ' Types into a drop-down picker, opens its list and picks the first row, as the user does.
    Private Shared Sub PickFirst(ByVal Picker As Object, ByVal Text As String)
        ' Picker is typed Object, so MyText is set by late binding and OpenList and Pick are found
        ' by reflection on its runtime type. Pick is given row 0, the first row the list shows for
        ' the text typed.
        Picker.MyText = Text
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Picker.GetType.GetMethod("OpenList", Flags).Invoke(Picker, Nothing)
        Picker.GetType.GetMethod("Pick", Flags).Invoke(Picker, {0})
        Pump(0.1)
    End Sub

    ' Answers the next file dialog (open or save) with this path, as the user types it and
    ' presses its Open/Save button.
    Friend Shared Sub AnswerFileDialog(ByVal Path As String)
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' This must be called before the click that shows the dialog. A file dialog is shown
        ' modally, so that click does not return until the dialog closes, and the answer has to be
        ' waiting in WhenReady already. The dialog is the visible form whose type is named
        ' DialogForm, and its private owner field holds the FileDialog.
        WhenReady(Function() Application.OpenForms.Cast(Of Form).Any(Function(F) F.Visible AndAlso F.GetType.Name = "DialogForm"),
                  Sub()
                      Dim D As Form = Application.OpenForms.Cast(Of Form).First(Function(F) F.Visible AndAlso F.GetType.Name = "DialogForm")
                      Dim Owner As Object = D.GetType.GetField("owner", Flags).GetValue(D)
                      ' The FileDialog's private fileNameComboBox and openSaveButton are the name
                      ' box and the Open/Save button. The path is written into the name box and
                      ' the button pressed, as a typed answer would be. The same two fields serve
                      ' an open dialog (attach) and a save dialog (download).
                      CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(Owner), ComboBox).Text = Path
                      CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(Owner), Button).PerformClick()
                  End Sub)
    End Sub

    ' Opens the listed row whose column holds this text, as a double click on it does.
    Private Shared Sub OpenListed(ByVal Grid As DataGridView, ByVal Column As String, ByVal Text As String)
        ' The first row whose cell in Column, read as a string, equals Text becomes current, and
        ' the double click then acts on that row. When no row matches, First throws
        ' InvalidOperationException and the scenario ends with ERROR:.
        Grid.CurrentCell = Grid.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(Column).Value) = Text).Cells(Column)
        Raise(Grid, "OnDoubleClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub PermissionsEnterEditBrowseListDelete()
        ' Removes what earlier runs left: the permissions whose employer ends in ' X' (this test's
        ' two) and the 'Agency C' permission that the candidates test enters.
        Scalar("delete from oep_permissions where Employer_Name like '% X' or Employer_Name='Agency C'")
        ' The file name carries Database, so runs on different databases write different temp
        ' files. The scenario inside the program gets the path back through the T_FILE variable.
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "demand letter " & Database & ".txt")
        IO.File.WriteAllText(File, "demand letter")
        Environment.SetEnvironmentVariable("T_FILE", File)
        Dim Output As String = RunAsAdmin("OEP Permissions", "Permissions")
        Assert.Contains("MSG: Attached Successfully", Output)
        Assert.Contains("ATTACHED: " & IO.Path.GetFileName(File), Output)
        ' The stored name of PTN-1's attachment is read from the picture rows joined to their
        ' permission. The FTP download below fetches the file under that name, and matching its
        ' text with what was written shows that the upload carried the content.
        Dim Stored As String = Scalar("select pic_filename from oep_permissions_pic p join oep_permissions o on o.permission_id=p.permission_id where o.PTN='PTN-1' and o.Employer_Name like '% X'")
        Assert.Equal("demand letter", New Net.WebClient With {.Credentials = New Net.NetworkCredential("ftp_user@files.example", "FTP_PASSWORD_PLACEHOLDER")}.DownloadString("ftp://127.0.0.1/attachments/" & Stored))
        ' 'Enter PTN No.' is the refusal of the first Save, made before any field was filled.
        ' STILL EDITING: True shows that the screen kept its Save button after that refusal.
        Assert.Contains("MSG: Enter PTN No.", Output)
        Assert.Contains("STILL EDITING: True", Output)
        ' The browsed fields print joined by spaces: PTN, employer, trade, persons granted,
        ' accommodation and the Cmb_Q1 answer, as saved on PTN-1.
        Assert.Contains("FIRST: PTN-1 Al Noor X Driver 10 Yes Yes", Output)
        Assert.Contains("NEXT: PTN-2 Gulf Star X", Output)
        Assert.Contains("LISTED: 2", Output)
        Assert.Contains("OPENED: PTN-2", Output)
        ' Both permissions matched the ' X' filter. PTN-2 was then opened from the list and
        ' deleted, so one ' X' row remains, and PTN-1 holds the edited salary 1500 in place of the
        ' 1200 first saved.
        Assert.Equal(1L, CLng(Scalar("select count(*) from oep_permissions where Employer_Name like '% X'")))
        Assert.Equal(1500D, CDec(Scalar("select employment_salary from oep_permissions where PTN='PTN-1'")))
        Assert.Equal("Yes", Scalar("select benefits_accomodation from oep_permissions where PTN='PTN-1'"))
        Assert.Equal("shared room", Scalar("select benefits_accomodation_detail from oep_permissions where PTN='PTN-1'"))
        Assert.Equal(7D, CDec(Scalar("select Demand_Skilled from oep_permissions where PTN='PTN-1'")))
    End Sub

    Public Shared Sub Permissions()
        ' The steps depend on the toolbar's state, so their order matters: Add before Save,
        ' Move_Previous before Edit, and the edit's Save before the attachment.
        Dim F As Frm_Permissions = Screen(Of Frm_Permissions)()
        ' Save without the permission number is refused; then two permissions.
        Click(F.Tb_Add)
        Click(F.Tb_Save)
        ' Tb_Save.Visible stands for edit mode; after the refused save it is still True.
        Console.WriteLine("STILL EDITING: " & F.Tb_Save.Visible)
        F.Txt_PTN.Text = "PTN-1"
        F.Txt_Employer_Name.Text = "Al Noor X"
        F.Cmb_Employer_Country.Text = "Saudi Arabia"
        F.Cmb_employment_trade_category.Text = "Driver"
        F.Txt_employment_no_of_persons_granted.Text = "10"
        F.Txt_employment_salary.Text = "1200"
        F.Cmb_benefits_accomodation.Text = "Yes"
        F.txt_benefits_accomodation.Text = "shared room"
        F.Txt_Demand_Skilled.Text = "7"
        F.Cmb_Q1.Text = "Yes"
        ' PTN-1 is saved with every field the Fact reads back. PTN-2 gets only a number and an
        ' employer, which is enough for it to be saved and listed.
        Click(F.Tb_Save)
        Click(F.Tb_Add)
        F.Txt_PTN.Text = "PTN-2"
        F.Txt_Employer_Name.Text = "Gulf Star X"
        Click(F.Tb_Save)
        ' Browse back to the first and edit it.
        Click(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_PTN.Text & " " & F.Txt_Employer_Name.Text & " " & F.Cmb_employment_trade_category.Text & " " & F.Txt_employment_no_of_persons_granted.Text & " " & F.Cmb_benefits_accomodation.Text & " " & F.Cmb_Q1.Text)
        Click(F.Move_Next)
        Console.WriteLine("NEXT: " & F.Txt_PTN.Text & " " & F.Txt_Employer_Name.Text)
        ' Move_Previous returns to PTN-1 after the NEXT line is printed, so the Edit and the
        ' salary change act on PTN-1.
        Click(F.Move_Previous)
        Click(F.Tb_Edit)
        F.Txt_employment_salary.Text = "1500"
        Click(F.Tb_Save)
        ' Attach a file to it (uploaded to the FTP server of the settings row).
        AnswerFileDialog(Environment.GetEnvironmentVariable("T_FILE"))
        Click(F.Tb_AddAttachment)
        Console.WriteLine("ATTACHED: " & F.Grd_Attachment.Rows(0).Cells(2).Value)
        ' List, open from the list, delete.
        Click(F.Tb_find)
        ' ' X', with its space, matches both employers entered here, so LISTED is 2.
        F.Txt_NameFind.Text = " X"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("LISTED: " & F.Grd_Results.RowCount)
        ' PTN-2 is found through the 'PTN No.' column, opened and deleted, leaving PTN-1 as the
        ' only ' X' row.
        OpenListed(F.Grd_Results, "PTN No.", "PTN-2")
        Console.WriteLine("OPENED: " & F.Txt_PTN.Text)
        Click(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub CandidatesAddEditBrowseListDelete()
        ' Clears earlier runs in dependency order: the accounts made for direct passengers (named
        ' with ' C-' and the passport number), then the candidates, the permission and the agent.
        Scalar("delete from coa where coa_name like '% C-%'")
        Scalar("delete from oep_candidates where CandidateName like '% C'")
        Scalar("delete from oep_permissions where Employer_Name='Agency C'")
        Scalar("delete from customers where customer_name='Agent C'")
        ' Both inserts take max(id)+1 (1 on an empty table) for the id and the display id. The
        ' agent goes into customer list 140, where the candidates screen's agent list finds it by
        ' its exact name. The permission PTN-C of 'Agency C' is what the picker lists for 'PTN-C'.
        Scalar("insert into customers (customer_id, customer_name, vouchertype_id, companies_id, fiscalyear_id, Display_id) select ifnull(max(customer_id),0)+1, 'Agent C', 140, 1, 1, ifnull(max(customer_id),0)+1 from customers")
        Scalar("insert into oep_permissions (permission_id, vouchertype_id, display_id, fiscalyear_id, company_id, PTN, Employer_Name, Employer_Country, employment_trade_category) select ifnull(max(permission_id),0)+1, 68, ifnull(max(permission_id),0)+1, 1, 1, 'PTN-C', 'Agency C', 'Qatar', 'Mason' from oep_permissions")
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "passport " & Database & ".txt")
        IO.File.WriteAllText(File, "passport scan")
        ' An earlier run's .back copy is deleted, so the comparison reads only what this run's
        ' download wrote.
        IO.File.Delete(File & ".back")
        Environment.SetEnvironmentVariable("T_FILE", File)
        Dim Output As String
        Try
            Output = RunAsAdmin("Candidates", "Candidates")
        Finally
            ' The agent was only this test's: the customer screens' tests browse all customers.
            Scalar("delete from customers where customer_name='Agent C'")
        End Try
        ' 'Invalid Data' is the refusal of the save that had only a passport number. The FIRST
        ' line shows the agent and the picked permission as the picker shows it, 'PTN-C - Agency
        ' C'.
        Assert.Contains("MSG: Invalid Data", Output)
        Assert.Contains("STILL EDITING: True", Output)
        Assert.Contains("FIRST: Akram C Agent C PTN-C - Agency C", Output)
        Assert.Contains("NEXT: Bashir C True", Output)
        ' Among the ' C' candidates only the second is a direct passenger, so the filtered list
        ' has one row.
        Assert.Contains("LISTED DIRECT: 1", Output)
        Assert.Contains("OPENED: Akram C", Output)
        ' The ATTACHED line is the grid's row count, the shown file name, and the number of
        ' oep_candidates_pic rows under the stored name: 1, the temp file's name, 1.
        Assert.Contains("ATTACHED: 1 " & IO.Path.GetFileName(File) & " 1", Output)
        Assert.Equal("passport scan", IO.File.ReadAllText(File & ".back"))
        Assert.Contains("MSG: Deleted Successfully", Output)
        ' After the attachment is deleted, the grid is empty and the whole oep_candidates_pic
        ' table has no row left.
        Assert.Contains("AFTER DELETE: 0", Output)
        Assert.Equal(0L, CLng(Scalar("select count(*) from oep_candidates_pic")))
        ' The direct passenger got his own account under the head, renamed with his name.
        Dim Coa As Long = CLng(Scalar("select Candidate_CoaId from oep_candidates where CandidateName='Bashir Khan C'"))
        Assert.Equal("Bashir Khan C-P-200", Scalar("select coa_name from coa where coa_id=@p0", Coa))
        Assert.Equal(6701L, CLng(Scalar("select head_coaid from coa where coa_id=@p0", Coa)))
        Assert.Equal(0L, CLng(Scalar("select count(*) from coa where coa_name like 'Akram C-%'")))
        ' The second candidate keeps the permission picked for him, and the first, opened from the
        ' list and deleted, is gone.
        Assert.Equal(CLng(Scalar("select permission_id from oep_permissions where PTN='PTN-C'")), CLng(Scalar("select Permission_Id from oep_candidates where CandidateName='Bashir Khan C'")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from oep_candidates where CandidateName='Akram C'")))
    End Sub

    Public Shared Sub Candidates()
        Dim F As Frm_CandidatesEmployees = Screen(Of Frm_CandidatesEmployees)()
        ' Save without a name is refused; then an agent's candidate and a direct passenger.
        Click(F.Tb_Add)
        F.Txt_CandidatePassportNo.Text = "P-100"
        ' A save with only a passport number is refused, and the screen stays in editing.
        Click(F.Tb_Save)
        Console.WriteLine("STILL EDITING: " & F.Tb_Save.Visible)
        F.Txt_CandidateName.Text = "Akram C"
        F.Txt_CandidateCNIC.Text = "35202-1"
        F.Rb_Agent.Checked = True
        ' FindStringExact gives -1 when 'Agent C' is not listed, which would leave no agent
        ' selected.
        F.Cmb_Agents.SelectedIndex = F.Cmb_Agents.FindStringExact("Agent C")
        F.Cmb_TradeAppliedFor.Text = "Mason"
        ' PickFirst types PTN-C into the permission picker and takes the first row listed, the
        ' 'Agency C' permission entered before the run.
        PickFirst(F.SlcMultiCombo_Permission, "PTN-C")
        Click(F.Tb_Save)
        Click(F.Tb_Add)
        F.Txt_CandidateName.Text = "Bashir C"
        F.Txt_CandidateCNIC.Text = "35202-2"
        F.Txt_CandidatePassportNo.Text = "P-200"
        ' For the direct passenger, the passport P-200 and the name make up his account's name.
        F.Rb_DirectPassenger.Checked = True
        F.Txt_OEPServiceCharges.Text = "25000"
        PickFirst(F.SlcMultiCombo_Permission, "PTN-C")
        Click(F.Tb_Save)
        ' Browse back to the first, then edit the second's name: his account follows.
        Click(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_CandidateName.Text & " " & F.Cmb_Agents.Text & " " & F.SlcMultiCombo_Permission.MyText)
        Click(F.Move_Next)
        Console.WriteLine("NEXT: " & F.Txt_CandidateName.Text & " " & F.Rb_DirectPassenger.Checked)
        ' Move_Next from the first candidate lands on the second. Editing his name and saving
        ' renames his account as well.
        Click(F.Tb_Edit)
        F.Txt_CandidateName.Text = "Bashir Khan C"
        Click(F.Tb_Save)
        ' Attach his passport scan, download it again, then delete it.
        AnswerFileDialog(Environment.GetEnvironmentVariable("T_FILE"))
        Click(F.Tb_AddAttachment)
        ' Cells(1) holds the stored file name and Cells(2) the original one. The count shows that
        ' one picture row was written under the stored name.
        Console.WriteLine("ATTACHED: " & F.Grd_Attachment.RowCount & " " & F.Grd_Attachment.Rows(0).Cells(2).Value & " " & CLng(Scalar("select count(*) from oep_candidates_pic where pic_filename=@p0", F.Grd_Attachment.Rows(0).Cells(1).Value)))
        ' The attachment row is made current so that download and delete act on it. The save
        ' dialog's answer, the .back path, is armed before the download click.
        F.Grd_Attachment.CurrentCell = F.Grd_Attachment.Rows(0).Cells(2)
        AnswerFileDialog(Environment.GetEnvironmentVariable("T_FILE") & ".back")
        Click(F.Tb_DownloadAttachment)
        Click(F.Tb_DeleteAttachment)
        Console.WriteLine("AFTER DELETE: " & F.Grd_Attachment.RowCount)
        ' List the direct passengers, then all, open the first candidate from the list and delete him.
        Click(F.Tb_find)
        F.Txt_CandidateNameFind.Text = " C"
        ' With the direct-passenger filter on, ' C' lists one candidate. With it off, both are
        ' listed, so the first can be opened by the Name column and deleted.
        F.Rb_DirectPassengerFind.Checked = True
        Press(F.Cmd_ShowResults)
        Console.WriteLine("LISTED DIRECT: " & F.Grd_Results.RowCount)
        F.Rb_DirectPassengerFind.Checked = False
        Press(F.Cmd_ShowResults)
        OpenListed(F.Grd_Results, "Name", "Akram C")
        Console.WriteLine("OPENED: " & F.Txt_CandidateName.Text)
        Click(F.Tb_Delete)
    End Sub
End Class
