' Area admin: users and rights, validities, configuration, letterheads,
' currency rates, unlinked data, dashboard; data import, Excel migration, backup and restore.
' Each test starts the program in a child process, logs in, opens the screen from the menu and
' runs one of the scenarios below inside it.
Public Class AdminTests

    ' ---- Scenarios (run inside the program by the step "call") ----

    ' Fills a new user on Frm_UserRights (Add), grants it Open on Change Password through
    ' Frm_UserRightsAddEdit and saves. Name, password and validity come from the environment.
    Public Shared Sub AddUser()
        ' Add is clicked and pumped before any field is typed, so the blank form for the new user
        ' is in place when the values below are set; Tb_Save at the end reads what was typed.
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        F.AddToolStripMenuItem.PerformClick()
        Pump()
        ' RunWith sets T_USER, T_PASSWORD and the other T_ variables in the test process before
        ' Run starts the program, and the child process inherits them, which is how a scenario
        ' gets its inputs.
        F.Txt_UserName.Text = Environment.GetEnvironmentVariable("T_USER")
        F.Txt_Password.Text = Environment.GetEnvironmentVariable("T_PASSWORD")
        ' Each multi-combo gets both MyId and MyText set to id 1. The test that makes t_made
        ' checks that the saved row has Company_Id 1, Location_Id 1 and Location_Bounded 1, which
        ' these ticks and ids produce.
        F.Chk_Company.Checked = True
        F.SlcMultiCombo_Company.MyId = "1" : F.SlcMultiCombo_Company.MyText = "DORNEMEX"
        F.Chk_FiscalYear.Checked = True
        F.SlcMultiCombo_FiscalYear.MyId = "1" : F.SlcMultiCombo_FiscalYear.MyText = "2026-2027"
        F.Chk_Location.Checked = True
        F.SlcMultiCombo_Location.MyId = "1" : F.SlcMultiCombo_Location.MyText = "Main Store"
        F.Cmb_UserType.SelectedIndex = 0
        ' Only Monday and Friday are ticked here; the same test checks Monday_Working=1 and
        ' Sunday_Working=0 on the saved row.
        F.chk_DDMonday.Checked = True : F.chk_DDfri.Checked = True
        ' Validity is today plus T_DAYS. With T_DAYS "10" the user stays valid for the test's
        ' logins; with "-2" the date is two days gone, and the past-validity test expects the
        ' login to be refused as expired.
        F.Dt_ValildUpto.Value = Today.AddDays(CInt(Environment.GetEnvironmentVariable("T_DAYS")))
        ' T_MODULES is a comma list of module ids, each granted through its own add-edit dialog,
        ' in order. For example, "1,11" gives two grants, and the test then counts two rights rows
        ' and a menu of 2.
        For Each Module_Id As String In Environment.GetEnvironmentVariable("T_MODULES").Split(","c)
            GrantOpen(F, Module_Id)
        Next
        ' T_BACKUP (time|sender|password|recipient): the Backup tab turned on.
        If Environment.GetEnvironmentVariable("T_BACKUP") <> "" Then
            ' T_BACKUP must have at least four parts split on "|": time, sender, password and
            ' recipient, in that order.
            Dim B As String() = Environment.GetEnvironmentVariable("T_BACKUP").Split("|"c)
            F.Chk_SendBackupEmail.Checked = True
            ' The time part is parsed as a TimeSpan and added to today's midnight. For example,
            ' "14:07" gives today at 14:07, the moment mdiMain's backup timer is meant to act on.
            F.Dt_EmailSendingTime.Value = Today.Add(TimeSpan.Parse(B(0)))
            F.Txt_GmailId.Text = B(1) : F.Txt_GmailPassword.Text = B(2) : F.Txt_SendtoEmailAddress.Text = B(3)
        End If
        F.Tb_Save.PerformClick()
        Pump()
    End Sub

    ' Shows admin and prints its rights rows.
    Public Shared Sub ShowAdmin()
        ' Tree nodes are keyed "U" followed by the user id, so "U1" is user 1. Find searches every
        ' level, and indexing (0) throws if no such node exists.
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Find("U1", True)(0)
        Pump()
        ' The grid shows one row per module, so AdminsRightsAreShownWholeWithoutError compares
        ' this count with the number of distinct module_id values in admin's rights.
        Console.WriteLine("RIGHTS ROWS: " & F.Grd_Rights.Rows.Count)
    End Sub

    ' Shows admin, presses Edit, gives it a point-of-sale id (T_POS) and saves.
    Public Shared Sub SaveAdmin()
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        ' ShowAdmin puts admin on the screen first, so Edit applies to user 1, whose FBR_POS_ID
        ' the approval test then reads back.
        ShowAdmin()
        F.Tb_Edit.PerformClick() : Pump()
        ' T_POS goes into the field as given. The rate-lock test passes "" so that admin's
        ' FBR_POS_ID is saved empty.
        F.Txt_FBRPOS_ID.Text = Environment.GetEnvironmentVariable("T_POS")
        F.Tb_Save.PerformClick() : Pump()
    End Sub

    ' Copies admin with Add Like as T_USER, then presses Edit on admin and on the copy (printing
    ' whether each opened for editing).
    Public Shared Sub EditAdminAndItsCopy()
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        ShowAdmin()
        ' The answer for Add Like's name prompt is queued before the click, because the prompt
        ' appears while the click runs. The copy is named T_USER.
        Invoice4Tests.AnswerInput(Environment.GetEnvironmentVariable("T_USER"))
        F.Tb_AddLike.PerformClick()
        Pump()
        ' User 1 (admin) is visited first, then the copy, whose id is read from the users table
        ' after Add Like has saved it.
        For Each Id As String In {"1", CStr(Scalar("select user_id from users where user_name=@p0", Environment.GetEnvironmentVariable("T_USER")))}
            F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Find("U" & Id, True)(0)
            Pump()
            F.Tb_Edit.PerformClick()
            ' Tb_Save's visibility shows whether Edit opened the record. The test expects True for
            ' both users and no ownership-conflict message.
            Console.WriteLine("EDITING: " & F.Txt_UserName.Text & " " & F.Tb_Save.Visible)
        Next
    End Sub

    ' Opens the user on Frm_UserRights, takes away its first rights row and saves.
    Public Shared Sub RevokeFirstRight()
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        ' T_USERID is the numeric user id; the node key adds the "U" prefix.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Find("U" & Environment.GetEnvironmentVariable("T_USERID"), True)(0)
        Pump()
        F.Tb_Edit.PerformClick()
        Pump()
        ' Making a cell of the first rights row current makes that row the target of the detail
        ' delete. The revoke test starts with two rights rows and expects one left.
        F.Grd_Rights.CurrentCell = F.Grd_Rights.Rows(0).Cells(2)
        ' Delete and Save are clicked back to back with no pump between; only the save is pumped.
        F.Tb_DeleteD.PerformClick()
        F.Tb_Save.PerformClick()
        Pump()
    End Sub

    ' Shows the seeded user clerk (its rights rows printed), grants it Open on Users and Rights and
    ' saves.
    Public Shared Sub GrantSeededUser()
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        ' "U2" is the seeded clerk (user id 2), the user whose module-10 right the test removed
        ' beforehand.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Find("U2", True)(0)
        Pump()
        ' The count is printed before the grant, so the test's "RIGHTS ROWS: 1" is clerk's row
        ' count with only the seeded right.
        Console.WriteLine("RIGHTS ROWS: " & F.Grd_Rights.Rows.Count)
        F.Tb_Edit.PerformClick()
        Pump()
        ' Module "10" is the grant the test then finds next to module 1 in clerk's rights, giving
        ' clerk a menu of 2.
        GrantOpen(F, "10")
        F.Tb_Save.PerformClick()
        Pump()
    End Sub

    ' Walks the users with Move First, then Move Next until the screen says the records are
    ' finished, printing each user shown.
    Public Shared Sub WalkUsers()
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        ' Move First shows the first user, and it is printed before the loop, so each user appears
        ' once.
        F.Move_First.PerformClick() : Pump()
        Console.WriteLine("WALK: " & F.Txt_UserName.Text)
        ' The loop is capped at 100 moves, so at most 101 names are printed; the walk test expects
        ' as many WALK lines as there are users.
        For i As Integer = 1 To 100
            ' The message count is taken before each move; a new message (the test expects
            ' "Records finished") means the move went past the last user, so that pass prints
            ' nothing and the loop ends.
            Dim Shown As Integer = Messages.Count
            F.Move_Next.PerformClick() : Pump()
            If Messages.Count > Shown Then Exit For
            Console.WriteLine("WALK: " & F.Txt_UserName.Text)
        Next
    End Sub

    ' Tries to save a new user without a name (the screen refuses it).
    Public Shared Sub AddUserWithoutName()
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        ' Unlike AddUser, there is no pump after Add; the name is left empty while a password is
        ' set, and the test expects "Invalid User Name" with the users count unchanged.
        F.AddToolStripMenuItem.PerformClick()
        F.Txt_Password.Text = "x"
        F.Txt_UserName.Text = ""
        F.Tb_Save.PerformClick()
        Pump()
    End Sub

    ''' <summary>
    ''' Prints the second and third cell of every row of the validities grid; the test reads them as
    ''' the user name and the validity date in the grid's own text.
    ''' </summary>
    Public Shared Sub ShowValidities()
        Dim F As Frm_UserValidities = Screen(Of Frm_UserValidities)()
        For Each R As DataGridViewRow In F.Grd_Rights.Rows
            Console.WriteLine("VALIDITY: " & R.Cells(1).Value & " " & R.Cells(2).Value)
        Next
    End Sub

    ' Prints the header panel's bounds on the open gen-4 invoice screen.
    Public Shared Sub ShowHeaderPanel()
        Dim F As Frm_SaleTaxInvoice4 = Screen(Of Frm_SaleTaxInvoice4)()
        ' Flp_Master's Bounds are printed as Rectangle.ToString writes them
        ' ({X=..,Y=..,Width=..,Height=..}), which is the exact text the layout test matches.
        Console.WriteLine("HEADER: " & F.Flp_Master.Bounds.ToString)
    End Sub

    ''' <summary>
    ''' Grants one module through Frm_UserRightsAddEdit. The handler is registered with WhenReady
    ''' before Tb_AddD is clicked, because the dialog opens during that click; this
    ''' register-then-click order is used for every dialog in this file.
    ''' </summary>
    Private Shared Sub GrantOpen(ByVal F As Frm_UserRights, ByVal Module_Id As String)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_UserRightsAddEdit).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_UserRightsAddEdit = Application.OpenForms.OfType(Of Frm_UserRightsAddEdit).First
                      D.SlcMultiCombo_Module.MyId = Module_Id
                      ' MyText is looked up from vouchertype for the same id, so the combo's id
                      ' and shown name belong to the same module.
                      D.SlcMultiCombo_Module.MyText = CStr(Scalar("select vouchertype_name from vouchertype where vouchertype_id=@p0", Module_Id))
                      ' T_RIGHTS: the rights ticked (Open if not given).
                      For i As Integer = 0 To D.Lst_Rights.Items.Count - 1

                          ' An item is ticked when its shown text exactly matches one entry of
                          ' T_RIGHTS (default "Open"). For example, "Open,Add,Add Item" ticks
                          ' those three items; a name with different case or spacing is not
                          ' ticked.
                          If If(Environment.GetEnvironmentVariable("T_RIGHTS"), "Open").Split(","c).Contains(D.Lst_Rights.GetItemText(D.Lst_Rights.Items(i))) Then D.Lst_Rights.SetItemChecked(i, True)
                      Next
                      ' T_APPROVAL: the value given to the parameter T_PARAMETER, Approval if not given (double-click, as a user does).
                      Dim A As DataGridViewRow = D.Grd_RightsDetail.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(R) CStr(R.Cells("Parameter").Value) = If(Environment.GetEnvironmentVariable("T_PARAMETER"), "Approval"))
                      ' The parameter is set only when T_APPROVAL is given and its row exists;
                      ' otherwise the dialog is confirmed with rights only, with no message.
                      If Environment.GetEnvironmentVariable("T_APPROVAL") <> "" AndAlso A IsNot Nothing Then
                          D.Grd_RightsDetail.CurrentCell = A.Cells("Value")
                          ' The value prompt's answer is queued first, because the grid asks for
                          ' it while handling the double-click.
                          Invoice4Tests.AnswerInput(Environment.GetEnvironmentVariable("T_APPROVAL"))
                          ' Control.OnDoubleClick is protected, so it is called by reflection on
                          ' the detail grid; this raises the DoubleClick event with the current
                          ' cell set just above.
                          GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D.Grd_RightsDetail, {EventArgs.Empty})
                      End If
                      Press(D.Cmd_Ok)
                  End Sub)
        ' This click opens the add-edit dialog that the handler registered above fills and
        ' confirms.
        F.Tb_AddD.PerformClick()
        Pump()
    End Sub


    ' Letterheads: adds two (the first try without a name), edits the second, deletes the first.
    Public Shared Sub LetterHeadsAddEditDelete()
        Dim F As Frm_LetterHeads = Screen(Of Frm_LetterHeads)()
        Pump()
        For Each Name As String In {"North Branch", "South Branch"}
            ' Each pass's handler uses its own copy of the name.
            Dim N As String = Name
            WhenReady(Function() Application.OpenForms.OfType(Of Frm_letterheadsAddEdit).Any(Function(D) D.Visible),
                      Sub()
                          Dim D As Frm_letterheadsAddEdit = Application.OpenForms.OfType(Of Frm_letterheadsAddEdit).First
                          ' For "North Branch" OK is pressed once while the name is still empty,
                          ' which gives the "Invalid [Name]" message the test expects; the dialog
                          ' stays up, is then filled and confirmed again.
                          If N = "North Branch" Then Press(D.Cmd_Ok)
                          D.Txt_LetterHeadName.Text = N
                          ' The address is the name plus " Road"; the edit below changes only the
                          ' name, so the test finds "South Branch Road" under "South Office".
                          D.Txt_Address.Text = N & " Road"
                          D.Txt_CellNo.Text = "0300"
                          Press(D.Cmd_Ok)
                      End Sub)
            F.Tb_Add.PerformClick()
            Pump()
        Next
        ' The last grid row is taken as the newest letterhead (South Branch) and is the row Edit
        ' opens.
        F.DataGridView1.CurrentCell = F.DataGridView1.Rows(F.DataGridView1.Rows.Count - 1).Cells(1)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_letterheadsAddEdit).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_letterheadsAddEdit = Application.OpenForms.OfType(Of Frm_letterheadsAddEdit).First
                      D.Txt_LetterHeadName.Text = "South Office"
                      Press(D.Cmd_Ok)
                  End Sub)
        F.Tb_Edit.PerformClick()
        Pump()
        ' The next-to-last row is North Branch. The grid is printed before Delete, so both North
        ' Branch and the renamed South Office appear in the output, and then North Branch is
        ' deleted.
        F.DataGridView1.CurrentCell = F.DataGridView1.Rows(F.DataGridView1.Rows.Count - 2).Cells(1)
        For Each R As DataGridViewRow In F.DataGridView1.Rows
            Console.WriteLine("LETTERHEAD: " & R.Cells(1).Value)
        Next
        F.Tb_Delete.PerformClick()
        Pump()
    End Sub

    ' Currency rates: sets the dollar's rate (first a wrong one), then changes it.
    Public Shared Sub CurrencyRateAddAndEdit()
        Dim F As Frm_CurrencyRates = Screen(Of Frm_CurrencyRates)()
        Pump()
        For Each Rate As String In {"280.5", "281"}
            Dim R As String = Rate
            ' The Dollar row is looked up again on each pass, so the current row comes from the
            ' grid as it stands after the previous save. First throws if no row shows "Dollar".
            Dim Row As DataGridViewRow = F.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Currency").Value) = "Dollar")
            F.DataGridView1.CurrentCell = Row.Cells("Currency")
            WhenReady(Function() Application.OpenForms.OfType(Of Frm_CurrencyRatesAddEdit).Any(Function(D) D.Visible),
                      Sub()
                          Dim D As Frm_CurrencyRatesAddEdit = Application.OpenForms.OfType(Of Frm_CurrencyRatesAddEdit).First
                          ' In a single-line If, every statement after Then and its colon belongs
                          ' to the If, so only the first pass types "abc" and presses OK. That
                          ' refusal gives "Invalid [Rate]", and the dialog then takes 280.5.
                          If R = "280.5" Then D.Txt_Rate.Text = "abc" : Press(D.Cmd_Ok)
                          D.Txt_Rate.Text = R
                          Press(D.Cmd_Ok)
                      End Sub)
            ' The second pass edits the same row to 281; the test expects one currency_rate row
            ' with 281, so the change updates that row rather than adding another.
            F.Tb_Edit.PerformClick()
            Pump()
        Next
        For Each X As DataGridViewRow In F.DataGridView1.Rows
            ' Every currency is printed; the test expects Rupee at 0 and Dollar at 281.
            Console.WriteLine("RATE: " & X.Cells("Currency").Value & " " & X.Cells("Rate").Value)
        Next
    End Sub

    ' Unlinked data: picks the user admin (which sets company and year) and shows the four lists
    ' (their rows of the invoice and ledger ids T_IDS).
    Public Shared Sub ShowUnlinked()
        Dim F As Frm_UnlinkedData = Screen(Of Frm_UnlinkedData)()
        ShowComboText(F.Cmb_UserName, 1)
        Press(F.Cmd_ShowDetail)
        ' T_IDS holds the test's own invoice and ledger ids, so rows that other data in the
        ' database puts in these lists are not printed.
        Dim Ids As String() = Environment.GetEnvironmentVariable("T_IDS").Split(","c)
        For Each G As DataGridView In {F.Grd_ST_Yes_Fin_No, F.Grd_ST_No_Fin_Yes, F.Grd_ST_Yes_Stk_No, F.Grd_ST_No_Stk_Yes}
            ' Grids with a Display_Id column list invoices: they are filtered by saletaxm_id and
            ' print Display_Id. The ledger and stock grids are filtered and printed by m_id.
            Dim Invoices As Boolean = G.Columns.Contains("Display_Id")
            ' A worked example from the unlinked test: invoice I (display 71) has a ledger entry
            ' and no stock, I+1 (display 72) has stock and no ledger, and I+2 is a ledger entry
            ' alone. This gives 72, I+2, 71 and an empty list, in grid order.
            Console.WriteLine("UNLINKED: " & G.Name & " " & String.Join(",", G.Rows.Cast(Of DataGridViewRow).Where(Function(R) Ids.Contains(CStr(R.Cells(If(Invoices, "saletaxm_id", "m_id")).Value))).Select(Function(R) CStr(R.Cells(If(Invoices, "Display_Id", "m_id")).Value))))
        Next
    End Sub


    ' Waits (up to 190 s) for mdiMain's backup timer to make and send the user's backup.
    Public Shared Sub WaitForBackup()
        ' The timer's Enabled state is printed first; the folder backup test expects True.
        Console.WriteLine("TIMER: " & App.mdiMain.Timer_BackupPing.Enabled)
        ' Waits up to 190 seconds for any alert containing ": Backup ".
        WaitFor(Function() App.mdiMain.Lst_Alerts.Items.Cast(Of String).Any(Function(L) L.Contains(": Backup ")), 190)
        ' One more second of pumping lets alerts that follow the first one reach the list before
        ' all of them are printed.
        Pump(1)
        For Each Line As String In App.mdiMain.Lst_Alerts.Items
            Console.WriteLine("ALERT: " & Line)
        Next
    End Sub


    ' Dashboard: lists the panels and tiles drawn for the period, then clicks the tile of the
    ' screen named in T_TILE.
    Public Shared Sub DashboardOpenTile()
        Dim F As Frm_DashBoard = Screen(Of Frm_DashBoard)()
        Pump(1)
        Dim Tiles As New List(Of Label)
        ' Walk is declared as Nothing first so the lambda assigned to it can call itself for
        ' nested controls.
        Dim Walk As Action(Of Control) = Nothing
        Walk = Sub(C As Control)
                   For Each Child As Control In C.Controls
                       ' A tile is a Label with a Tag.
                       If TypeOf Child Is Label AndAlso Child.Tag IsNot Nothing Then Tiles.Add(CType(Child, Label))
                       ' A visible FlowLayoutPanel is a panel; its first child's text is its
                       ' caption, with line breaks shown as " | ". For example, "Main Menu" over
                       ' "Now" prints as "Main Menu | Now". A visible panel with no children would
                       ' throw here.
                       If TypeOf Child Is FlowLayoutPanel AndAlso Child.Visible Then Console.WriteLine("PANEL: " & Child.Controls(0).Text.Replace(vbCrLf, " | "))
                       Walk(Child)
                   Next
               End Sub
        Walk(F.Flp_Main)
        For Each T As Label In Tiles
            Console.WriteLine("TILE: " & T.Text)
        Next
        ' T_LOOK: seconds to leave the screen up for a look (by hand).
        Pump(Val(Environment.GetEnvironmentVariable("T_LOOK")))
        ' The tile is matched by its exact text, and First throws if no tile shows T_TILE.
        Press(Tiles.First(Function(T) T.Text = Environment.GetEnvironmentVariable("T_TILE")))
        Pump(1)
        ' Only visible MDI children are printed; the dashboard test expects Frm_ChangePassword
        ' after clicking the Change Password tile.
        For Each Child As Form In App.mdiMain.MdiChildren
            If Child.Visible Then Console.WriteLine("NOW OPEN: " & Child.GetType.Name)
        Next
    End Sub


    ' Restore: the screen's file dialog (shown as it loads) is answered with the zip T_ZIP; the
    ' screen extracts it beside the program, then runs its restore.bat (Windows only).
    Public Shared Sub RestoreZip()
        ' The answer to the file dialog is queued before the screen is opened, because the dialog
        ' is shown as the screen loads.
        OverseasEmploymentTests.AnswerFileDialog(Environment.GetEnvironmentVariable("T_ZIP"))
        ' Only the second level of the menu tree (children of the top nodes) is searched for
        ' "Restore from Zip"; First throws if no node there matches.
        App.mdiMain.Tvw_Menu.SelectedNode = App.mdiMain.Tvw_Menu.Nodes.Cast(Of TreeNode).SelectMany(Function(N) N.Nodes.Cast(Of TreeNode)).First(Function(N) N.Text = "Restore from Zip")
        ' Enter on the menu tree opens the selected node's screen, as a user would.
        Key(App.mdiMain.Tvw_Menu, Chr(13))
    End Sub


    ' Dashboard: every label its panels show (panel captions, tile values and names).
    Public Shared Sub DashboardLabels()
        Dim F As Frm_DashBoard = Screen(Of Frm_DashBoard)()
        Pump(1)
        Dim Walk As Action(Of Control) = Nothing
        Walk = Sub(C As Control)
                   For Each Child As Control In C.Controls
                       ' Labels with empty text are skipped, and line breaks are shown as " | ".
                       ' The balance test matches the value label directly followed by the account
                       ' label.
                       If TypeOf Child Is Label AndAlso Child.Text <> "" Then Console.WriteLine("LABEL: " & Child.Text.Replace(vbCrLf, " | "))
                       Walk(Child)
                   Next
               End Sub
        Walk(F.Flp_Main)
    End Sub


    ' Dashboard settings: adds a balance panel of the account picked from its list, closes the
    ' settings (the dashboard draws it) and opens them again.
    Public Shared Sub DashboardAddPanelAndReopenSettings()
        Dim F As Frm_DashBoard = Screen(Of Frm_DashBoard)()
        ' Each toolbar click is pumped before the next step so the settings page and the new panel
        ' are ready for typing.
        F.Tb_Settings.PerformClick() : Pump()
        F.Tb_AddPanel.PerformClick() : Pump()
        F.Txt_TileHeight.Text = "60" : F.Txt_TileWidth.Text = "140" : F.Cmb_Active.Text = "Yes"
        ' The item list is searched for "Direct", and that item is added to the panel. The test
        ' later expects Tile_Id 6701, the picked account's id, in the saved panel.
        Invoice4Tests.PickFrom(F.SlcMultiCombo_Item, "Direct")
        Press(F.Cmd_AddItemSelected)
        Press(F.Cmd_SavePanel)
        ' Closing the settings makes the dashboard draw the new panel; reopening them then lists
        ' the saved panel in Grd_Details.
        Press(F.Cmd_CloseSettings)
        F.Tb_Settings.PerformClick() : Pump()
        For Each R As DataGridViewRow In F.Grd_Details.Rows
            ' Cells 4, 6 and 7 are printed; the test expects "Balances | Account Balance | 6701".
            Console.WriteLine("PANEL ROW: " & R.Cells(4).Value & " | " & R.Cells(6).Value & " | " & R.Cells(7).Value)
        Next
    End Sub


    ' Dashboard settings: adds a balance panel with no account picked, closes the settings (the
    ' dashboard draws it) and prints its labels.
    Public Shared Sub DashboardAddPanelWithoutAccounts()
        Dim F As Frm_DashBoard = Screen(Of Frm_DashBoard)()
        F.Tb_Settings.PerformClick() : Pump()
        F.Tb_AddPanel.PerformClick() : Pump()
        F.Txt_TileHeight.Text = "60" : F.Txt_TileWidth.Text = "140" : F.Cmb_Active.Text = "Yes"
        ' No account is picked, so the saved panel has an empty Tile_Id; the test still expects
        ' the dashboard to draw it, with its "Balances" label.
        Press(F.Cmd_SavePanel)
        Press(F.Cmd_CloseSettings)
        DashboardLabels()
    End Sub

    ' Dashboard settings: adds a picture panel, closes the settings (the dashboard draws it) and
    ' prints the size of the picture it shows.
    Public Shared Sub DashboardAddPicturePanel()
        Dim F As Frm_DashBoard = Screen(Of Frm_DashBoard)()
        F.Tb_Settings.PerformClick() : Pump()
        F.Tb_AddPanel.PerformClick() : Pump()
        ' The panel type is set through SelectedValue 3206, and the test then counts one saved
        ' dashboard row with that Panel_TypeId.
        F.Cmb_PanelType.SelectedValue = 3206 : F.Cmb_Active.Text = "Yes"
        Press(F.Cmd_SavePanel)
        Press(F.Cmd_CloseSettings)
        Pump(1)
        ' Only PictureBoxes that are direct children of Flp_Main's own children are found. An
        ' image that was not loaded prints "none"; the test expects the 123x45 file it wrote
        ' beside the program.
        For Each P As PictureBox In F.Flp_Main.Controls.Cast(Of Control).SelectMany(Function(C) C.Controls.OfType(Of PictureBox))
            Console.WriteLine("PICTURE: " & If(P.Image Is Nothing, "none", P.Image.Width & "x" & P.Image.Height))
        Next
    End Sub

    ' Configuration: loads the settings tree for admin's company and year, adds a blank row of the
    ' screen T_NEWVT to the table T_TABLE (Add Blank), shows the row T_ROW of that table, edits its
    ' field T_FIELD to T_VALUE (double-click on the field) and copies the row (Add Like).
    Public Shared Sub ConfigEditCopyDelete()
        Dim F As Frm_ConfigData = Screen(Of Frm_ConfigData)()
        ' The user combo is set to index 1 and Refresh reloads the settings tree for it.
        ShowComboText(F.Cmb_User, 1)
        Press(F.Cmd_Refresh)
        Pump(1)
        ' The table node is taken by its key (the table's name), so T_TABLE must name a table node
        ' at the top of the tree.
        Dim Table As TreeNode = F.Tvw_COA.Nodes(Environment.GetEnvironmentVariable("T_TABLE"))
        ' The table's records are printed by their shown text; the test expects three screen names
        ' under vouchertype_users.
        Console.WriteLine("TABLE: " & Table.Text & " " & String.Join(",", Table.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
        F.Tvw_COA.SelectedNode = Table
        Pump()
        ' (once its Load has filled the list of screens: the cursor is back to the arrow)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ConfigDataAddEdit).Any(Function(D) D.Visible AndAlso D.Tvw_VT.Nodes.Count > 0 AndAlso D.Cursor Is Cursors.Arrow),
                  Sub()
                      Dim D As Frm_ConfigDataAddEdit = Application.OpenForms.OfType(Of Frm_ConfigDataAddEdit).First
                      ' Screen nodes in the dialog are keyed "T" followed by the module id, so
                      ' T_NEWVT "12" selects node "T12".
                      D.Tvw_VT.SelectedNode = D.Tvw_VT.Nodes.Find("T" & Environment.GetEnvironmentVariable("T_NEWVT"), True)(0)
                      Press(D.Cmd_Ok)
                  End Sub)
        ' Add Blank opens the dialog handled above. The test then finds one vouchertype_users row
        ' of module 12 with Company_Id 1 and FiscalYear_Id 1.
        F.Tb_AddNewBlank.PerformClick()
        Pump()
        ' The field is edited before Add Like, so the copy carries the new value, and the test
        ' finds "Route" on both the original and the copy.
        ConfigEditField(F, Table)
        F.Tb_AddLike.PerformClick()
        Pump()
    End Sub

    ' Configuration: shows the row T_ROW of the table T_TABLE and edits its field T_FIELD to T_VALUE
    ' (double-click on the field, the value typed).
    Public Shared Sub ConfigEdit()
        Dim F As Frm_ConfigData = Screen(Of Frm_ConfigData)()
        ShowComboText(F.Cmb_User, 1)
        Press(F.Cmd_Refresh)
        ' ConfigEdit does the same edit as ConfigEditCopyDelete without adding or copying; the
        ' test expects vouchertype_trans's FBR_Integrated to read 1 afterwards.
        ConfigEditField(F, F.Tvw_COA.Nodes(Environment.GetEnvironmentVariable("T_TABLE")))
    End Sub

    Private Shared Sub ConfigEditField(ByVal F As Frm_ConfigData, ByVal Table As TreeNode)
        ' A record's node is keyed by its Setting_Id, which is what the tests put in T_ROW.
        F.Tvw_COA.SelectedNode = Table.Nodes(Environment.GetEnvironmentVariable("T_ROW"))
        Pump()
        ' Each grid row is one field: cell 0 holds its name and cell 1 its value. First throws if
        ' T_FIELD is not a field of the record.
        Dim Row As DataGridViewRow = F.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = Environment.GetEnvironmentVariable("T_FIELD"))
        Console.WriteLine("FIELD: " & Row.Cells(0).Value & "=" & Row.Cells(1).Value)
        ' The grid gets focus before the current cell is set, as a user's click would give it.
        F.DataGridView1.Focus()
        F.DataGridView1.CurrentCell = Row.Cells(1)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ConfigDataAddEdit).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_ConfigDataAddEdit = Application.OpenForms.OfType(Of Frm_ConfigDataAddEdit).First
                      D.Txt_Text.Text = Environment.GetEnvironmentVariable("T_VALUE")
                      Press(D.Cmd_Ok)
                  End Sub)
        ' DataGridView.OnCellDoubleClick is protected, so it is called by reflection with column 1
        ' and the field's row index, raising CellDoubleClick on the value cell. The dialog handled
        ' above types T_VALUE and confirms it.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.DataGridView1, {New DataGridViewCellEventArgs(1, Row.Index)})
        Pump()
        ' The row is read again after the pump, so the printed value is what the grid shows once
        ' the edit has been saved.
        Console.WriteLine("EDITED: " & Row.Cells(0).Value & "=" & Row.Cells(1).Value)
    End Sub


    ' A record's settings scrolled down (its last field made current), then the next
    ' record and another table shown.
    Public Shared Sub ConfigScrollAndSwitch()
        Dim F As Frm_ConfigData = Screen(Of Frm_ConfigData)()
        ShowComboText(F.Cmb_User, 1)
        Press(F.Cmd_Refresh)
        ' Visits the first two records of vouchertype_cust, then the vouchertype_item table node
        ' itself.
        For Each N As TreeNode In {F.Tvw_COA.Nodes("vouchertype_cust").Nodes(0), F.Tvw_COA.Nodes("vouchertype_cust").Nodes(1), F.Tvw_COA.Nodes("vouchertype_item")}
            ' Before each switch the last field's value cell is made current, scrolling the grid
            ' to its end. The RowCount guard skips this when the grid is empty, where index -1
            ' would throw.
            If F.DataGridView1.RowCount > 0 Then F.DataGridView1.CurrentCell = F.DataGridView1.Rows(F.DataGridView1.RowCount - 1).Cells(1)
            Pump()
            F.Tvw_COA.SelectedNode = N
            Pump()
        Next
        ' The row count after the last switch is printed; the test checks only that no unhandled
        ' error occurred and that the scenario ran.
        Console.WriteLine("SHOWN: " & F.DataGridView1.RowCount)
    End Sub

    ' The date field T_FIELD of the row T_ROW of T_TABLE double-clicked: the picker's date.
    Public Shared Sub ConfigEditDate()
        Dim F As Frm_ConfigData = Screen(Of Frm_ConfigData)()
        ShowComboText(F.Cmb_User, 1)
        Press(F.Cmd_Refresh)
        ' The record is picked the same way as in ConfigEditField, by table key then Setting_Id
        ' key.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes(Environment.GetEnvironmentVariable("T_TABLE")).Nodes(Environment.GetEnvironmentVariable("T_ROW"))
        Pump()
        F.DataGridView1.Focus()
        F.DataGridView1.CurrentCell = F.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = Environment.GetEnvironmentVariable("T_FIELD")).Cells(1)
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_ConfigDataAddEdit).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_ConfigDataAddEdit = Application.OpenForms.OfType(Of Frm_ConfigDataAddEdit).First
                      ' Prints whether the date picker is shown and whether it holds today's date.
                      ' For the null AgingStarting_Date the test expects "True True" and no DBNull
                      ' text.
                      Console.WriteLine("PICKER: " & D.Dt_DateTime.Visible & " " & (D.Dt_DateTime.Value.Date = Today))
                      ' Cancel closes the dialog without saving, so the null date stays as it is.
                      Press(D.Cmd_Cancel)
                  End Sub)
        ' The double-click goes to the current cell's row, the T_FIELD row made current above.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.DataGridView1, {New DataGridViewCellEventArgs(1, F.DataGridView1.CurrentCell.RowIndex)})
        Pump()
    End Sub

    ' Configuration: deletes the row T_ROW of the table T_TABLE.
    Public Shared Sub ConfigDelete()
        Dim F As Frm_ConfigData = Screen(Of Frm_ConfigData)()
        ShowComboText(F.Cmb_User, 1)
        Press(F.Cmd_Refresh)
        ' The table node is kept before the delete so that its remaining children can be listed
        ' afterwards.
        Dim Table As TreeNode = F.Tvw_COA.Nodes(Environment.GetEnvironmentVariable("T_TABLE"))
        F.Tvw_COA.SelectedNode = Table.Nodes(Environment.GetEnvironmentVariable("T_ROW"))
        Pump()
        F.Tb_Delete.PerformClick()
        Pump()
        ' Prints the table's records left after the delete; the test expects Configuration, the
        ' copy made earlier, to be gone.
        Console.WriteLine("AFTER DELETE: " & String.Join(",", Table.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
    End Sub

    ' Configuration: deletes the row T_ROW of the table T_TABLE picked in the table's own list.
    Public Shared Sub ConfigDeleteFromTable()
        Dim F As Frm_ConfigData = Screen(Of Frm_ConfigData)()
        ShowComboText(F.Cmb_User, 1)
        Press(F.Cmd_Refresh)
        Dim Table As TreeNode = F.Tvw_COA.Nodes(Environment.GetEnvironmentVariable("T_TABLE"))
        ' Selecting the table node itself makes the grid list its records, one per row, with the
        ' Setting_Id in cell 0.
        F.Tvw_COA.SelectedNode = Table
        Pump()
        ' The record whose first cell equals T_ROW is made current, so Delete removes that record
        ' rather than one picked in the tree.
        F.DataGridView1.CurrentCell = F.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = Environment.GetEnvironmentVariable("T_ROW")).Cells(0)
        F.Tb_Delete.PerformClick()
        Pump()
        Console.WriteLine("AFTER DELETE: " & String.Join(",", Table.Nodes.Cast(Of TreeNode).Select(Function(N) N.Text)))
    End Sub


    ' Excel migration: shows the column map of the items module T_VT; the first double-click
    ' makes the module's map row, the second edits the Excel column of item_name (answered 3).
    Public Shared Sub MigrationColumnMap()
        Dim F As frm_DataMigrationCore3 = Screen(Of frm_DataMigrationCore3)()
        Pump()
        ' The items-module grid is searched for T_VT in its first cell; making its second cell
        ' current shows that module's column map below.
        Dim Row As DataGridViewRow = F.Grd_VType_Items.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = Environment.GetEnvironmentVariable("T_VT"))
        Console.WriteLine("MODULE: " & Row.Cells(0).Value & " " & Row.Cells(1).Value)
        F.Grd_VType_Items.CurrentCell = Row.Cells(1)
        Pump()
        ' The first pass queues no answer: that double-click makes the module's map row. The
        ' second pass queues "3" as the Excel column for item_name.
        For Each Answer As String In {"", "3"}
            ' The item_name row is looked up again on each pass, because the first double-click
            ' adds the module's map row.
            F.Grd_ItemsManifestColumns.CurrentCell = F.Grd_ItemsManifestColumns.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "item_name").Cells(1)
            If Answer <> "" Then Invoice4Tests.AnswerInput(Answer)
            ' Control.OnDoubleClick is protected and is called by reflection, raising DoubleClick
            ' on the columns grid.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.Grd_ItemsManifestColumns, {EventArgs.Empty})
            Pump()
        Next
        ' The whole map is printed as name=column pairs; the test matches item_name=3.
        Console.WriteLine("MAP: " & String.Join(",", F.Grd_ItemsManifestColumns.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(0).Value & "=" & R.Cells(1).Value)))
    End Sub


    ' Data import: picks the schema T_SCHEMA and starts the import.
    Public Shared Sub ImportSchema()
        Dim F As Frm_DataImport = Screen(Of Frm_DataImport)()
        ' The private DropDown handler is called by reflection with the combo as sender, so the
        ' schema list is filled as if the list had been opened, before SelectedValue is set.
        GetType(Frm_DataImport).GetMethod("Cmb_Schemas_DropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.Cmb_Schemas, EventArgs.Empty})
        F.Cmb_Schemas.SelectedValue = Environment.GetEnvironmentVariable("T_SCHEMA")
        Press(F.Cmd_DoImport)
        Pump()
        ' The import log is printed on one line, with its line breaks shown as " / ".
        Console.WriteLine("IMPORT LOG: " & F.TextBox1.Text.Replace(vbCrLf, " / "))
    End Sub

    ' ---- Tests ----

    Private Shared Function RunWith(ByVal Env As Dictionary(Of String, String), ParamArray Steps As String()) As String
        ' Variables are set in the test process and stay set after the run, so later Runs in the
        ' same process still see them. Tests that set T_RIGHTS, T_PARAMETER or T_BACKUP set them
        ' back to Nothing, which removes them.
        For Each KV In Env
            Environment.SetEnvironmentVariable(KV.Key, KV.Value)
        Next
        Return Run(Steps)
    End Function

    Private Shared Sub DropUser(ByVal Name As String)
        ' The rights, rights_detail and vouchertype_sizelocation rows are deleted first, while the
        ' users row that their subqueries go through still exists; deleting users first would
        ' leave those rows behind. An absent name deletes nothing.
        Scalar("delete from rights where user_id in (select user_id from users where user_name=@p0)", Name)
        Scalar("delete from rights_detail where user_id in (select user_id from users where user_name=@p0)", Name)
        Scalar("delete from vouchertype_sizelocation where user_id in (select user_id from users where user_name=@p0)", Name)
        Scalar("delete from users where user_name=@p0", Name)
    End Sub

    <Fact>
    Public Sub UserAddedOnTheUsersScreenOpensTheInvoiceLaidOutAsTheUserWhoAddedIt()
        ' The user is dropped before and after the run, so a leftover from an earlier failed run
        ' cannot block the add.
        DropUser("t_layout")
        Try
            ' T_MODULES "200" grants Open on the module of the Sale Invoice screen that the second
            ' run opens as the new user.
            RunWith(New Dictionary(Of String, String) From {{"T_USER", "t_layout"}, {"T_PASSWORD", "lay1"}, {"T_DAYS", "10"}, {"T_MODULES", "200"}},
                    "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.AddUser", "quit")
            ' The new user's header panel must sit at the same bounds as for the user who added
            ' it.
            Assert.Contains("HEADER: {X=20,Y=45,Width=1000,Height=230}", Run("login", "t_layout", "lay1", "open", "Sale Invoice", "call", "AdminTests.ShowHeaderPanel", "quit"))
        Finally
            DropUser("t_layout")
        End Try
    End Sub

    <Fact>
    Public Sub UserMadeOnTheUsersScreenLogsInAndSeesOnlyItsGrantedScreens()
        DropUser("t_made")
        Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_USER", "t_made"}, {"T_PASSWORD", "made1"}, {"T_DAYS", "10"}, {"T_MODULES", "1,11"}},
                                       "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.AddUser", "quit")
        ' "CALLED:" shows that the scenario ran.
        Assert.Contains("CALLED: AdminTests.AddUser", Output)
        ' Matches the company, location, bound flag and working days that AddUser sets.
        Assert.Equal(1L, CLng(Scalar("select count(*) from users where user_name='t_made' and Company_Id=1 and Location_Id=1 and Location_Bounded=1 and Monday_Working=1 and Sunday_Working=0")))
        ' Both modules of T_MODULES must have a rights row of access type 6 for the new user.
        Assert.Equal(2L, CLng(Scalar("select count(*) from rights where accesstype_id=6 and module_id in (1,11) and user_id=(select user_id from users where user_name='t_made')")))
        Dim Login As String = Run("login", "t_made", "made1", "quit")
        ' The login reports two menu entries, one for each granted module.
        Assert.Contains("MAIN: menu 2", Login)
        ' Revoke one of the two screens: the menu then lists one.
        Dim Revoke As String = RunWith(New Dictionary(Of String, String) From {{"T_USERID", CStr(Scalar("select user_id from users where user_name='t_made'"))}},
                                       "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.RevokeFirstRight", "quit")
        Assert.Contains("CALLED: AdminTests.RevokeFirstRight", Revoke)
        Assert.Equal(1L, CLng(Scalar("select count(*) from rights where user_id=(select user_id from users where user_name='t_made')")))
        ' After the revoke the new user's menu lists one screen.
        Assert.Contains("MAIN: menu 1", Run("login", "t_made", "made1", "quit"))
    End Sub

    <Fact>
    Public Sub ApprovalIsKeptWhenAdminIsSavedAndGrantedToANewUser()
        DropUser("t_approver")
        ' FinanceTests.MakeAccounts prepares the accounts that FinanceTests.ApproveNewPayment
        ' needs for its payment.
        FinanceTests.MakeAccounts()
        Try
            ' All steps run in one program session: admin is saved with POS-7, then t_approver is
            ' added with Approval set to 1 on module 301, and a payment is then approved.
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_POS", "POS-7"}, {"T_USER", "t_approver"}, {"T_PASSWORD", "appr1"}, {"T_DAYS", "10"}, {"T_MODULES", "301"}, {"T_APPROVAL", "1"}},
                                           "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.SaveAdmin", "call", "AdminTests.AddUser",
                                           "open", "Payment Voucher", "call", "FinanceTests.ApproveNewPayment", "quit")
            Assert.DoesNotContain("Don't have enough rights", Output)
            Assert.Contains("MSG: All selected documents approved", Output)
            Assert.Equal("POS-7", CStr(Scalar("select FBR_POS_ID from users where user_id=1")))
            ' Neither the edit nor the add keeps the password in plain text: password_w holds the encrypted one.
            Assert.Equal(0L, CLng(Scalar("select count(*) from users where (user_id=1 or user_name='t_approver') and password_w<>password")))
            ' The Approval value is read from rights_detail through access_types, by the type's
            ' name.
            Assert.Equal(1D, CDec(Scalar("select d.Value from rights_detail d join access_types a on a.accesstype_id=d.accesstype_id where a.accesstype_name='Approval' and d.module_id=301 and d.user_id=(select user_id from users where user_name='t_approver')")))
        Finally
            DropUser("t_approver")
            ' Removes the voucher lines that the approval scenario made.
            Scalar("delete from vouchers_d where narration='To approve'")
            ' The save stored admin's unbound letterhead and location as 0 and its password_w.
            Scalar("update users set FBR_POS_ID='', LetterHead_Id=1, Location_Id=1, password_w='' where user_id=1")
        End Try
    End Sub

    <Fact>
    Public Sub ImportFromExcelIsKeptWhenAdminIsSavedAndRateLockedIsGivenToANewUser()
        DropUser("t_ratelock")
        Try
            ' The T_POS "" empties admin's POS id, and T_RIGHTS and T_PARAMETER tick three rights
            ' and set "Rate Locked" to 1 for module 200.
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_POS", ""}, {"T_USER", "t_ratelock"}, {"T_PASSWORD", "rate1"}, {"T_DAYS", "10"}, {"T_MODULES", "200"},
                                                                                    {"T_RIGHTS", "Open,Add,Add Item"}, {"T_PARAMETER", "Rate Locked"}, {"T_APPROVAL", "1"}},
                                           "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.SaveAdmin", "call", "AdminTests.AddUser",
                                           "open", "Sale Invoice", "call", "Invoice4Tests.OpenScreen", "quit")
            ' Admin's "Import from Excel" must still be on after admin's own save, which
            ' OpenScreen reports as "excel=True".
            Assert.Contains("excel=True", Output)
            ' With Rate Locked given, the new user's rate field on a new invoice line is disabled.
            Assert.Contains("RATE ENABLED: False", Run("login", "t_ratelock", "rate1", "open", "Sale Invoice", "call", "Invoice4Tests.NewLineRate", "quit"))
        Finally
            ' These two are removed so later GrantOpen runs in this process fall back to "Open"
            ' and "Approval".
            Environment.SetEnvironmentVariable("T_RIGHTS", Nothing) : Environment.SetEnvironmentVariable("T_PARAMETER", Nothing)
            DropUser("t_ratelock")
            Scalar("update users set LetterHead_Id=1, Location_Id=1, password_w='' where user_id=1")
        End Try
    End Sub

    <Fact>
    Public Sub ASeededUsersRightsAreShownAndSaved()
        ' Clerk's module-10 right is removed first, so the screen starts from one rights row.
        Scalar("delete from rights where user_id=2 and module_id=10")
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.GrantSeededUser", "quit")
            Assert.DoesNotContain("MSG:", Output)
            Assert.Contains("RIGHTS ROWS: 1", Output)
            ' After the save, clerk has the right on both module 1 and module 10.
            Assert.Equal(2L, CLng(Scalar("select count(*) from rights where user_id=2 and accesstype_id=6 and module_id in (1,10)")))
            Assert.Contains("MAIN: menu 2", Run("login", "clerk", "clerk", "quit"))
        Finally
            ' The save also stored clerk's unbound letterhead and location as 0, and its password_w.
            Scalar("delete from rights where user_id=2 and module_id=10")
            Scalar("update users set LetterHead_Id=1, Location_Id=1, password_w='' where user_id=2")
        End Try
    End Sub

    <Fact>
    Public Sub AdminsRightsAreShownWholeWithoutError()
        Dim Output As String = Run("login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.ShowAdmin", "quit")
        Assert.DoesNotContain("MSG:", Output)
        ' The count is followed by vbLf so that, for example, "RIGHTS ROWS: 1" cannot match inside
        ' "RIGHTS ROWS: 12".
        Assert.Contains("RIGHTS ROWS: " & CLng(Scalar("select count(distinct module_id) from rights where user_id=1")) & vbLf, Output)
    End Sub

    <Fact>
    Public Sub AdminEditsItselfAndTheUserItCopied()
        DropUser("t_copy")
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_USER", "t_copy"}},
                                           "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.EditAdminAndItsCopy", "quit")
            ' Editing admin and then its copy must raise no ownership conflict.
            Assert.DoesNotContain("MSG: Record ownership conflict", Output)
            Assert.Contains("EDITING: admin True", Output)
            Assert.Contains("EDITING: t_copy True", Output)
        Finally
            DropUser("t_copy")
        End Try
    End Sub

    <Fact>
    Public Sub UserWhoTurnsTheBackupOnInUsersAndRightsGetsItByMailAtItsTime()
        DropUser("t_bkuser")
        ' The database name is part of the recipient, so mails of runs against different databases
        ' can be told apart.
        Dim Recipient As String = "bkuser-" & Database & "@example.com"
        ' When more than 40 seconds of the minute have passed, the wait lasts until second 1 of
        ' the next minute. For example, at 45 s it sleeps 16 s.
        If Now.Second > 40 Then Threading.Thread.Sleep((61 - Now.Second) * 1000)
        Try
            ' The time is the minute two minutes from now, without seconds. At s seconds (40 or
            ' less) that is 120−s seconds ahead, between 80 and 120, so it falls inside
            ' WaitForBackup's 190 seconds.
            RunWith(New Dictionary(Of String, String) From {{"T_USER", "t_bkuser"}, {"T_PASSWORD", "pw"}, {"T_DAYS", "10"}, {"T_MODULES", "1"},
                                                            {"T_BACKUP", Now.AddMinutes(2).ToString("HH:mm") & "|office@example.com|mailpw|" & Recipient}},
                    "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.AddUser", "quit")
        Finally
            ' T_BACKUP is cleared even when the add fails, so later AddUser runs leave the Backup
            ' tab off.
            Environment.SetEnvironmentVariable("T_BACKUP", Nothing)
        End Try
        ' Checks the PingTime_User value that the Users and Rights save stores for the user with
        ' the backup turned on.
        Assert.Equal(10000L, CLng(Scalar("select PingTime_User from users where user_name='t_bkuser'")))
        ' The wait runs in the new user's own session, whose timer sends the backup.
        Dim Output As String = Run("login", "t_bkuser", "pw", "call", "AdminTests.WaitForBackup", "quit")
        Assert.Contains(": Backup sent: " & Database & "_", Output)
        Dim Mails As String = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "mail")
        ' One of the mail files in the temp folder's mail directory must name the recipient and
        ' carry an X-Auth-User header with the sender typed in T_BACKUP.
        Assert.Contains(IO.Directory.GetFiles(Mails, "*.eml").Select(Function(M) IO.File.ReadAllText(M)), Function(M) M.Contains(Recipient) AndAlso M.Contains("X-Auth-User: office@example.com"))
    End Sub

    <Fact>
    Public Sub AfterANewUserIsSavedMoveNextShowsEachUserOnceAndTheNewOneLast()
        DropUser("t_walk")
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_USER", "t_walk"}, {"T_PASSWORD", "walk1"}, {"T_DAYS", "10"}, {"T_MODULES", "1"}},
                                           "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.AddUser", "call", "AdminTests.WalkUsers", "quit")
            Assert.Contains("MSG: Records finished", Output)
            ' The output is split on line feeds and the 6-character "WALK: " prefix is cut off;
            ' Trim also drops a trailing carriage return.
            Dim Walked As String() = Output.Split(ChrW(10)).Where(Function(L) L.StartsWith("WALK: ")).Select(Function(L) L.Substring(6).Trim()).ToArray()
            ' One line per user: no user is skipped or shown twice.
            Assert.Equal(CInt(Scalar("select count(*) from users")), Walked.Length)
            Assert.Equal("t_walk", Walked.Last)
        Finally
            DropUser("t_walk")
        End Try
    End Sub

    <Fact>
    Public Sub UserMadeWithAPastValidityIsRefusedAndANamelessUserIsNotSaved()
        DropUser("t_late")
        ' T_DAYS "-2" saves a validity two days past.
        RunWith(New Dictionary(Of String, String) From {{"T_USER", "t_late"}, {"T_PASSWORD", "late1"}, {"T_DAYS", "-2"}, {"T_MODULES", "1"}},
                "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.AddUser", "quit")
        ' There is no "quit" step, because the login is expected to stop at the expiry message
        ' without reaching the main screen.
        Dim Output As String = Run("login", "t_late", "late1")
        Assert.Contains("MSG: Validty Expired", Output)
        Assert.DoesNotContain("MAIN:", Output)
        ' The users count is taken before the nameless save so the test can show that no row was
        ' added.
        Dim Users As Long = CLng(Scalar("select count(*) from users"))
        Assert.Contains("MSG: Invalid User Name", Run("login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.AddUserWithoutName", "quit"))
        Assert.Equal(Users, CLng(Scalar("select count(*) from users")))
    End Sub

    <Fact>
    Public Sub ValiditiesListEveryUserWithItsDate()
        ' MakeUser writes the user directly with the validity date shown by the assertion below.
        MakeUser("t_valid", "pw", New Date(2027, 3, 4))
        Dim Output As String = Run("login", "admin", "admin", "open", "User Validities", "call", "AdminTests.ShowValidities", "quit")
        Assert.Contains("VALIDITY: t_valid 2027-3-4 0:0:0", Output)
        ' Clerk is a seeded user, listed with its seeded validity.
        Assert.Contains("VALIDITY: clerk 2027-12-15 0:0:0", Output)
    End Sub
    <Fact>
    Public Sub LetterHeadsAreAddedEditedAndDeleted()
        ' Leftovers from earlier runs are removed so that the names below are only those made by
        ' this run.
        Scalar("delete from letterheads where letterhead_name in ('North Branch','South Branch','South Office')")
        Dim Output As String = Run("login", "admin", "admin", "open", "Letter Heads", "call", "AdminTests.LetterHeadsAddEditDelete", "quit")
        Assert.Contains("MSG: Invalid [Name]", Output)
        Assert.Contains("MSG: Record deleted successfully", Output)
        Assert.Contains("LETTERHEAD: North Branch", Output)
        Assert.Contains("LETTERHEAD: South Office", Output)
        ' Exactly one of the three names must be left: South Office, with the South Branch address
        ' and company and year 1, once North Branch is deleted.
        Assert.Equal("South Office|South Branch Road|1|1", CStr(Scalar("select concat(letterhead_name,'|',letterhead_Address,'|',Company_Id,'|',FiscalYear_Id) from letterheads where letterhead_name in ('North Branch','South Branch','South Office')")))
    End Sub

    <Fact>
    Public Sub CurrencyRateIsAddedThenChanged()
        ' (no seed row and no other test writes currency_rate: only this screen, in this test)
        Scalar("delete from currency_rate")
        Dim Output As String = Run("login", "admin", "admin", "open", "Currency Rates", "call", "AdminTests.CurrencyRateAddAndEdit", "quit")
        Assert.Contains("MSG: Invalid [Rate]", Output)
        ' The pattern allows zero or more decimal zeros and needs a line feed right after, so "0",
        ' "0.0" and "0.00" match.
        Assert.Matches("RATE: Rupee 0(\.0+)?\n", Output)
        Assert.Matches("RATE: Dollar 281(\.0+)?\n", Output)
        ' The Dollar rate is stored once, for company 1.
        Assert.Equal(1L, CLng(Scalar("select count(*) from currency_rate where currency_custtypeid=31 and currency_rate=281 and Company_Id=1")))
    End Sub

    <Fact>
    Public Sub UnlinkedDataListsInvoicesWithoutPostingsAndPostingsWithoutInvoices()
        ' Two invoices and a ledger entry under ids that no invoice, ledger or stock entry has yet.
        Dim Invoice As Long = {NextId("saletax_m", "saletaxm_id"), NextId("financials", "m_id"), NextId("stocks", "m_id")}.Max
        Dim Orphan As Long = Invoice + 2
        ' Two invoices with display ids 71 and 72 are made. Invoice gets a ledger entry below and
        ' no stock, and Invoice+1 gets stock and no ledger entry.
        Scalar("insert into saletax_m (saletaxm_id, VoucherType_Id, Display_Id, dated, companies_id, fiscalyear_id) values (@p0, 1, 71, now(), 1, 1), (@p0+1, 1, 72, now(), 1, 1)", Invoice)
        ' The second ledger entry, Orphan, has no invoice.
        Scalar("insert into financials (m_id, VoucherType_Id, Dated, Amount) values (@p0, 1, now(), 10), (@p1, 1, now(), 5)", Invoice, Orphan)
        Scalar("insert into stocks (m_id, VoucherType_Id, Dated) values (@p0+1, 1, now())", Invoice)
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_IDS", Invoice & "," & (Invoice + 1) & "," & Orphan}}, "login", "admin", "admin", "open", "Unlinked Data", "call", "AdminTests.ShowUnlinked", "quit")
            Assert.Contains("UNLINKED: Grd_ST_Yes_Fin_No 72" & vbLf, Output)
            Assert.Contains("UNLINKED: Grd_ST_No_Fin_Yes " & Orphan & vbLf, Output)
            Assert.Contains("UNLINKED: Grd_ST_Yes_Stk_No 71" & vbLf, Output)
            ' No test row lacks an invoice on the stock side, so the list is printed empty.
            Assert.Contains("UNLINKED: Grd_ST_No_Stk_Yes " & vbLf, Output)
        Finally
            ' Removes only the rows made above, by id and voucher type.
            Scalar("delete from saletax_m where saletaxm_id in (@p0, @p0+1); delete from financials where VoucherType_Id=1 and m_id in (@p0, @p1); delete from stocks where VoucherType_Id=1 and m_id=@p0+1", Invoice, Orphan)
        End Try
    End Sub
    <Fact>
    Public Sub ScheduledBackupDumpsZipsAndSavesToTheUsersFolder()
        ' A folder per database keeps parallel runs apart, and any folder left over from an
        ' earlier run is deleted so that exactly one zip is found.
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex_backup_test_" & Database)
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        ' The backup time is now, or 30 seconds on when more than 40 seconds of the minute have
        ' passed, and the extra settings point the backup at Folder.
        MakeUser("t_backup", "pw", Today.AddDays(30), ", BackupEmailSending_Enabled=1, BackupEmailSending_Time=if(second(now()) < 40, now(), now() + interval 30 second), PingTime_Backup=1000, BackupSendingMethod_Id=2, BackupLocalFolderName='" & Folder & "'")
        Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_FOLDER", Folder}}, "login", "t_backup", "pw", "call", "AdminTests.WaitForBackup", "quit")
        Assert.Contains("TIMER: True", Output)
        Assert.Contains("ALERT: ", Output)
        Assert.Contains(": Backup sent: ", Output)
        Dim Zips As String() = IO.Directory.GetFiles(Folder, "*.zip")
        ' Assert.Single requires exactly one zip in the folder.
        Assert.Single(Zips)
        Using Zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Zips(0))
            ' The zip must hold a backup.sql dump containing the users table and the new user's
            ' row, and a restore.bat that refers to that dump.
            Dim Dump As String = New IO.StreamReader(Zip("backup.sql").OpenReader()).ReadToEnd()
            Assert.Contains("CREATE TABLE `users`", Dump)
            Assert.Contains("t_backup", Dump)
            Assert.Contains("backup.sql", New IO.StreamReader(Zip("restore.bat").OpenReader()).ReadToEnd())
        End Using
    End Sub
    <Fact>
    Public Sub ScheduledBackupGoesByMailAndByFtp()
        Dim Mails As String = IO.Path.Combine(IO.Path.GetTempPath(), "dornemex-stand-ins", "mail")
        Dim Recipient As String = "backup-" & Database & "@example.com"
        ' Both users share the same timing settings and differ only in how the backup is sent.
        Dim Timing As String = ", BackupEmailSending_Enabled=1, BackupEmailSending_Time=if(second(now()) < 40, now(), now() + interval 30 second), PingTime_Backup=1000"
        ' The mail password is stored as the program's AES_Encrypt function makes it.
        MakeUser("t_bkmail", "pw", Today.AddDays(30), Timing & ", BackupSendingMethod_Id=0, BackupEmailSending_GmailId='office@example.com', BackupEmailSending_SendToEmailAddress='" & Recipient & "', BackupEmailSending_GmailPassword='" & Global.DORNEMEX.AES_Encrypt("mailpw", "YOUR_AES_KEY") & "'")
        MakeUser("t_bkftp", "pw", Today.AddDays(30), Timing & ", BackupSendingMethod_Id=1, BackupFtp_Path='ftp://127.0.0.1/backup/', BackupFtpUser_Id='backup', BackupFtpPassword='backup'")
        Dim Output As String = Run("login", "t_bkmail", "pw", "call", "AdminTests.WaitForBackup", "quit")
        Assert.Contains(": Backup sent: " & Database & "_", Output)
        ' Last with a predicate throws when no mail names the recipient.
        Dim Mail As String = IO.Directory.GetFiles(Mails, "*.eml").Select(Function(M) IO.File.ReadAllText(M)).Last(Function(M) M.Contains(Recipient))
        Assert.Contains("X-Auth-User: office@example.com", Mail)
        Assert.Contains(Database & "_", Mail)
        Output = Run("login", "t_bkftp", "pw", "call", "AdminTests.WaitForBackup", "quit")
        ' The zip's file name is taken from the "Backup sent:" alert. An empty group means that no
        ' alert named a zip.
        Dim Zip As String = Text.RegularExpressions.Regex.Match(Output, "Backup sent: (\S+\.zip)").Groups(1).Value
        Assert.NotEqual("", Zip)
        ' The named zip is downloaded from the FTP folder set for t_bkftp, with the same user and
        ' password; more than 1000 bytes is taken as a real backup.
        Dim Bytes As Byte() = New Net.WebClient With {.Credentials = New Net.NetworkCredential("backup", "backup")}.DownloadData("ftp://127.0.0.1/backup/" & Zip)
        Assert.True(Bytes.Length > 1000)
    End Sub

    <Fact>
    Public Sub RestoreExtractsTheChosenZipBesideTheProgram()
        Dim Zip As String = IO.Path.Combine(IO.Path.GetTempPath(), "restore_" & Database & ".zip")
        Using Z As New Ionic.Zip.ZipFile()
            Z.AddEntry("backup.sql", "-- dump " & Database)
            Z.AddEntry("restore.bat", "mysql < backup.sql")
            Z.Save(Zip)
        End Using
        ' The expected location is the folder of the test assembly, the folder the program runs
        ' from.
        Dim Extracted As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(AdminTests).Assembly.Location), "backup.sql")
        ' File.Delete does not throw when the file is absent, so the first run needs no check.
        IO.File.Delete(Extracted)
        Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_ZIP", Zip}}, "login", "admin", "admin", "call", "AdminTests.RestoreZip", "quit")
        ' The content must match the dump entry written into the zip above, so an older file
        ' cannot pass.
        Assert.Equal("-- dump " & Database, IO.File.ReadAllText(Extracted))
        Assert.Contains("CALLED: AdminTests.RestoreZip", Output)
    End Sub

    <Fact>
    Public Sub DashboardDrawsTheMenuPanelAndItsTileOpensTheScreen()
        ' (no seed row and no other class writes dashboard: only the dashboard tests here)
        Scalar("delete from dashboard")
        ' One active panel row is written for company 1, year 1 and owner 1; the period value 3301
        ' leads to the "Now" caption that the test expects.
        Scalar("insert into dashboard (vouchertype_id, company_id, fiscalyear_id, owner_id, active, Panel_Id, Panel_TypeId, Panel_PeriodId, Tile_Id, Tile_BG_Color, Tile_FG_Color, Tile_Height, Tile_Width, Panel_BG_Color, Panel_FG_Color, Refresh_Time, seq_id) " &
               "values (16, 1, 1, 1, 1, 3101, 3204, 3301, '', '-16744448', '-1', '60', '140', '-8355712', '-1', 30, 1)")
        ' T_TILE names the tile that DashboardOpenTile clicks.
        Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_TILE", "Change Password"}}, "login", "admin", "admin", "open", "Dashboard", "call", "AdminTests.DashboardOpenTile", "quit")
        Assert.Contains("PANEL: Main Menu | Now", Output)
        Assert.Contains("PANEL: Administration", Output)
        Assert.Contains("TILE: Users and Rights", Output)
        Assert.Contains("NOW OPEN: Frm_ChangePassword", Output)
        ' "ERROR" must not appear anywhere in the output.
        Assert.DoesNotContain("ERROR", Output)
    End Sub
    <Fact>
    Public Sub DashboardBalancePanelsShowTheAccountsBalances()
        Scalar("delete from dashboard")
        Scalar("delete from coa where coa_name='Cash Tile'")
        ' NextId gives an unused account id, so the Cash Tile account cannot collide with existing
        ' accounts.
        Dim Coa As Long = NextId("coa", "coa_id")
        ' The opening amount of 1500 is what the panels show as 1,500.00 and "[=] 1,500".
        Scalar("insert into coa (coa_id, VoucherType_Id, fiscalyear_id, companies_id, coa_name, ispostable, head_coaid, open_amount) values (@p0, 1, 1, 1, 'Cash Tile', 1, 0, 1500)", Coa)
        For Each Panel As String In {"3201", "3203"}
            ' Two panels, types 3201 and 3203, both show the same account; each panel's type id is
            ' also its seq_id.
            Scalar("insert into dashboard (vouchertype_id, company_id, fiscalyear_id, owner_id, active, Panel_Id, Panel_TypeId, Panel_PeriodId, Tile_Id, Tile_BG_Color, Tile_FG_Color, Tile_Height, Tile_Width, Panel_BG_Color, Panel_FG_Color, Refresh_Time, seq_id) " &
                   "values (16, 1, 1, 1, 1, 3102, @p0, 3309, @p1, '-16744448', '-1', '60', '140', '-8355712', '-1', 30, @p0)", Panel, CStr(Coa))
        Next
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Dashboard", "call", "AdminTests.DashboardLabels", "quit")
            Assert.Matches("LABEL: 1,500\.00\s+LABEL: Cash Tile", Output)
            Assert.Contains("LABEL: [=] 1,500", Output)
            Assert.DoesNotContain("MSG:", Output)
        Finally
            Scalar("delete from dashboard")
            Scalar("delete from coa where coa_id=@p0", Coa)
        End Try
    End Sub

    <Fact>
    Public Sub DashboardSettingsAddABalancePanelAndOpenAgain()
        Scalar("delete from dashboard")
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Dashboard", "call", "AdminTests.DashboardAddPanelAndReopenSettings", "quit")
            ' The line feed right after 6701 makes the match stop at the panel row's last cell.
            Assert.Contains("PANEL ROW: Balances | Account Balance | 6701" & vbLf, Output)
            Assert.DoesNotContain("UNHANDLED", Output)
            ' The balance panel's saved Tile_Id is the account picked by name.
            Assert.Equal("6701", CStr(Scalar("select Tile_Id from dashboard where Panel_TypeId=3201")))
        Finally
            Scalar("delete from dashboard")
        End Try
    End Sub

    <Fact>
    Public Sub DashboardDrawsABalancePanelSavedWithoutAccounts()
        Scalar("delete from dashboard")
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Dashboard", "call", "AdminTests.DashboardAddPanelWithoutAccounts", "quit")
            ' The panel saved without an account has an empty Tile_Id.
            Assert.Equal("", CStr(Scalar("select Tile_Id from dashboard where Panel_TypeId=3201")))
            Assert.DoesNotContain("MSG:", Output)
            Assert.Contains("LABEL: Balances", Output)
        Finally
            Scalar("delete from dashboard")
        End Try
    End Sub

    <Fact>
    Public Sub DashboardPicturePanelShowsThePictureBesideTheProgram()
        Scalar("delete from dashboard")
        ' The picture installed beside the program.
        Dim Picture As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Db).Assembly.Location), "dornemex2.jpg")
        ' The 123x45 size is what DashboardAddPicturePanel must print.
        Using B As New Drawing.Bitmap(123, 45)
            B.Save(Picture, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Dashboard", "call", "AdminTests.DashboardAddPicturePanel", "quit")
            Assert.Equal(1L, CLng(Scalar("select count(*) from dashboard where Panel_TypeId=3206")))
            Assert.Contains("PICTURE: 123x45", Output)
        Finally
            Scalar("delete from dashboard")
            ' The picture file is removed again even when the test fails.
            IO.File.Delete(Picture)
        End Try
    End Sub

    ' Configuration, data import and Excel migration read information_schema under the database
    ' name their SQL names ('retailer-basic', the program's database): their tests run against
    ' that database only (the README's test command), and do nothing against another one.
    ' T_NAMED_DB names another database for a run by hand with a build whose SQL names that one.
    Private Shared ReadOnly Property NamedDatabase As Boolean
        Get
            ' The property is true when Database equals T_NAMED_DB, or "retailer-basic" when that
            ' variable is unset. The tests that check it return at once, and pass, when it is
            ' false.
            Return Database = If(Environment.GetEnvironmentVariable("T_NAMED_DB"), "retailer-basic")
        End Get
    End Property

    ' Runs SQL as the server's administrator (root on the local socket), for a second schema.
    Private Shared Sub RootSql(ByVal Sql As String)
        ' The mysql client runs as root with its standard input redirected; UseShellExecute must
        ' be off for the redirect.
        Dim Info As New ProcessStartInfo("mysql", "-uroot") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using P As Process = Process.Start(Info)
            P.StandardInput.WriteLine(Sql)
            ' Closing standard input ends the client's input, so it runs the SQL, exits, and
            ' WaitForExit returns.
            P.StandardInput.Close()
            P.WaitForExit()
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurationRedrawsARecordsSettingsAfterTheyWereScrolled()
        ' The program's information_schema queries name their own database, so this test runs only
        ' against that database.
        If Not NamedDatabase Then Return
        Dim Output As String = Run("login", "admin", "admin", "open", "Configuration", "call", "AdminTests.ConfigScrollAndSwitch", "quit")
        Assert.DoesNotContain("UNHANDLED", Output)
        Assert.Contains("CALLED: AdminTests.ConfigScrollAndSwitch", Output)
    End Sub

    <Fact>
    Public Sub ConfigurationEditsADateSettingLeftNull()
        If Not NamedDatabase Then Return
        ' Setting_Id of the module-250 row of vouchertype_trans, whose AgingStarting_Date the test
        ' opens while it is null.
        Dim Row As String = CStr(Scalar("select Setting_Id from vouchertype_trans where vouchertype_id=250"))
        Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_TABLE", "vouchertype_trans"}, {"T_ROW", Row}, {"T_FIELD", "AgingStarting_Date"}},
                                       "login", "admin", "admin", "open", "Configuration", "call", "AdminTests.ConfigEditDate", "quit")
        Assert.DoesNotContain("DBNull", Output)
        Assert.Contains("PICKER: True True", Output)
    End Sub

    <Fact>
    Public Sub ConfigurationAddsABlankRowEditsAFieldCopiesAndDeletesARow()
        If Not NamedDatabase Then Return
        ' The smallest Setting_Id of module 10 is the row kept.
        Dim Row As String = CStr(Scalar("select min(Setting_Id) from vouchertype_users where vouchertype_id=10"))
        ' Other module-10 rows and all module-12 rows are removed, so the screen starts with that
        ' one record and no blank row of module 12.
        Scalar("delete from vouchertype_users where vouchertype_id=12 or (vouchertype_id=10 and Setting_Id<>@p0)", Row)
        Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_TABLE", "vouchertype_users"}, {"T_NEWVT", "12"}, {"T_ROW", Row}, {"T_FIELD", "DeliveryRoute_Caption"}, {"T_VALUE", "Route"}},
                                       "login", "admin", "admin", "open", "Configuration", "call", "AdminTests.ConfigEditCopyDelete", "quit")
        Try
            ' The listed records must be the three screens before the blank row is added.
            Assert.Contains("TABLE: vouchertype_users Change Password,Users and Rights,User Validities", Output)
            Assert.DoesNotContain("MSG:", Output)
            Assert.Equal(1L, CLng(Scalar("select count(*) from vouchertype_users where vouchertype_id=12 and Company_Id=1 and FiscalYear_Id=1")))
            Assert.Contains("EDITED: DeliveryRoute_Caption=Route", Output)
            ' Both module-10 rows of Frm_UserRights, the original and its copy, must have the
            ' edited caption.
            Assert.Equal("Route|Route", CStr(Scalar("select group_concat(DeliveryRoute_Caption separator '|') from vouchertype_users where vouchertype_id=10 and BaseObject_Name='Frm_UserRights'")))
            ' Then the copy is deleted, and only the copy.
            Dim Copy As String = CStr(Scalar("select max(Setting_Id) from vouchertype_users where vouchertype_id=10"))
            Output = RunWith(New Dictionary(Of String, String) From {{"T_ROW", Copy}}, "login", "admin", "admin", "open", "Configuration", "call", "AdminTests.ConfigDelete", "quit")
            ' The list after the delete still has the blank row of module 12 (Configuration), and
            ' the copy is gone.
            Assert.Contains("AFTER DELETE: Change Password,Users and Rights,User Validities,Configuration" & vbLf, Output)
            Assert.Equal(1L, CLng(Scalar("select count(*) from vouchertype_users where vouchertype_id=10")))
        Finally
            Scalar("delete from vouchertype_users where vouchertype_id=12 or (vouchertype_id=10 and Setting_Id<>@p0)", Row)
            ' Every row gets back the caption used before the test.
            Scalar("update vouchertype_users set DeliveryRoute_Caption='Delivery Route'")
        End Try
    End Sub

    <Fact>
    Public Sub ConfigurationDeletesTheRowPickedInATablesList()
        If Not NamedDatabase Then Return
        Dim Row As String = CStr(Scalar("select min(Setting_Id) from vouchertype_users where vouchertype_id=10"))
        Scalar("delete from vouchertype_users where vouchertype_id=12 or (vouchertype_id=10 and Setting_Id<>@p0)", Row)
        Try
            RunWith(New Dictionary(Of String, String) From {{"T_TABLE", "vouchertype_users"}, {"T_NEWVT", "12"}, {"T_ROW", Row}, {"T_FIELD", "DeliveryRoute_Caption"}, {"T_VALUE", "Route"}},
                    "login", "admin", "admin", "open", "Configuration", "call", "AdminTests.ConfigEditCopyDelete", "quit")
            ' The blank row of Configuration (12) picked in the table's list and deleted.
            Dim Blank As String = CStr(Scalar("select Setting_Id from vouchertype_users where vouchertype_id=12"))
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_ROW", Blank}}, "login", "admin", "admin", "open", "Configuration", "call", "AdminTests.ConfigDeleteFromTable", "quit")
            Assert.DoesNotContain("MSG:", Output)
            ' The list shows both Users and Rights rows (the original and its copy), and the blank
            ' Configuration row is gone.
            Assert.Contains("AFTER DELETE: Change Password,Users and Rights,Users and Rights,User Validities" & vbLf, Output)
            Assert.Equal(0L, CLng(Scalar("select count(*) from vouchertype_users where vouchertype_id=12")))
            ' Both module-10 rows remain, so only the picked row was deleted.
            Assert.Equal(2L, CLng(Scalar("select count(*) from vouchertype_users where vouchertype_id=10")))
        Finally
            Scalar("delete from vouchertype_users where vouchertype_id=12 or (vouchertype_id=10 and Setting_Id<>@p0)", Row)
            Scalar("update vouchertype_users set DeliveryRoute_Caption='Delivery Route'")
        End Try
    End Sub

    <Fact>
    Public Sub ConfigurationEditsASettingTheInvoicesSetupTabDoesNotOffer()
        If Not NamedDatabase Then Return
        ' The module-200 settings row of company 1 and year 1.
        Dim Row As String = CStr(Scalar("select Setting_Id from vouchertype_trans where vouchertype_id=200 and FiscalYear_Id=1 and Company_Id=1"))
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_TABLE", "vouchertype_trans"}, {"T_ROW", Row}, {"T_FIELD", "FBR_Integrated"}, {"T_VALUE", "1"}},
                                           "login", "admin", "admin", "open", "Configuration", "call", "AdminTests.ConfigEdit", "quit")
            Assert.DoesNotContain("MSG:", Output)
            ' FBR_Integrated must be 1 after editing it on Configuration, a field that the
            ' invoice's setup tab does not offer.
            Assert.Equal(1L, CLng(Scalar("select FBR_Integrated from vouchertype_trans where Setting_Id=@p0", Row)))
        Finally
            ' (as shipped: fiscal posting off)
            Scalar("update vouchertype_trans set FBR_Integrated=0 where Setting_Id=@p0", Row)
        End Try
    End Sub

    <Fact>
    Public Sub MigrationColumnMapRowIsMadeOnceThenEdited()
        If Not NamedDatabase Then Return
        ' Old map rows and settings rows of module 101 are removed so the first double-click has
        ' to make the map row.
        Scalar("delete from items_manifestcolumns where VoucherType_Id=101")
        Scalar("delete from vouchertype_item where vouchertype_id=101")
        ' A settings row of module 101, as Configuration's Add Blank makes one.
        Scalar("insert into vouchertype_item (vouchertype_id, FiscalYear_Id, Company_Id, BaseObject_Name) values (101, 1, 1, '')")
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_VT", "101"}}, "login", "admin", "admin", "open", "Data Migration from Excel", "call", "AdminTests.MigrationColumnMap", "quit")
            ' The module row shows 101 with its name.
            Assert.Contains("MODULE: 101 Locations", Output)
            Assert.Matches("MAP: .*item_name=3", Output)
            Assert.DoesNotContain("MSG:", Output)
            ' Exactly one map row exists for module 101, with item_name 3: the map row is made
            ' once and then edited.
            Assert.Equal("3", CStr(Scalar("select group_concat(item_name) from items_manifestcolumns where VoucherType_Id=101 and companies_id=1 and fiscalyear_id=1")))
        Finally
            Scalar("delete from items_manifestcolumns where VoucherType_Id=101")
            Scalar("delete from vouchertype_item where vouchertype_id=101")
        End Try
    End Sub

    <Fact>
    Public Sub ImportMergesAnotherSchemaWithMovedIds()
        If Not NamedDatabase Then Return
        ' A second schema gets a letterheads table shaped like this database's, two rows with ids
        ' 1 and 2, and access for the program's database user on both local hosts.
        RootSql("drop database if exists dornemex_import_src; create database dornemex_import_src; " &
                "create table dornemex_import_src.letterheads like `" & Database & "`.letterheads; " &
                "insert into dornemex_import_src.letterheads (letterhead_id, letterhead_name, Company_Id, FiscalYear_Id) values (1, 'Imported A', 1, 1), (2, 'Imported B', 1, 1); " &
                "grant all privileges on dornemex_import_src.* to 'dornemex'@'localhost'; grant all privileges on dornemex_import_src.* to 'dornemex'@'127.0.0.1';")
        Scalar("delete from letterheads where letterhead_name in ('Imported A','Imported B')")
        ' (past the letterheads here: the seed's and other tests')
        Dim Moved As Long = NextId("letterheads", "letterhead_id") - 1
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_SCHEMA", "dornemex_import_src"}}, "login", "admin", "admin", "open", "Data Import", "call", "AdminTests.ImportSchema", "quit")
            Assert.Contains("MSG: Import finished: 2 rows", Output)
            Assert.Contains("letterheads: 2 rows, ids moved by " & Moved, Output)
            ' The imported names are read at Moved+1 and Moved+2, in id order.
            Assert.Equal("Imported A,Imported B", CStr(Scalar("select group_concat(letterhead_name order by letterhead_id) from letterheads where letterhead_id in (@p0+1,@p0+2)", Moved)))
        Finally
            Scalar("delete from letterheads where letterhead_name in ('Imported A','Imported B')")
            RootSql("drop database if exists dornemex_import_src;")
        End Try
    End Sub

    <Fact>
    Public Sub ImportGivesEachTableRowANewIdAndKeepsItsOtherColumns()
        If Not NamedDatabase Then Return
        Dim Src As String = "dornemex_import_src."
        ' Four tables are copied in shape from this database, each with one row. The coa row is
        ' inactive (0), so the import can be seen to keep non-id columns.
        RootSql("drop database if exists dornemex_import_src; create database dornemex_import_src; " &
                String.Join(" ", {"coa", "items", "paymentterms", "settlement_manifestcolumns"}.Select(Function(T) "create table " & Src & T & " like `" & Database & "`." & T & ";")) &
                "insert into " & Src & "coa (coa_id, coa_name, active, companies_id, fiscalyear_id) values (6701, 'Imported cash', 0, 1, 1); " &
                "insert into " & Src & "items (item_id, item_name, active, companies_id, fiscalyear_id) values (5801, 'Imported item', 1, 1, 1); " &
                "insert into " & Src & "paymentterms (PaymentTerm_Id, PaymentTerm_Name, defa) values (1, 'Imported 30 days', 0); " &
                "insert into " & Src & "settlement_manifestcolumns (VoucherType_Id, fiscalyear_id, companies_id) values (777, 1, 1); " &
                "grant all privileges on dornemex_import_src.* to 'dornemex'@'localhost'; grant all privileges on dornemex_import_src.* to 'dornemex'@'127.0.0.1';")
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_SCHEMA", "dornemex_import_src"}}, "login", "admin", "admin", "open", "Data Import", "call", "AdminTests.ImportSchema", "quit")
            Assert.Contains("MSG: Import finished: 4 rows", Output)
            ' The imported account keeps active 0, and exactly one row has its new id.
            Assert.Equal("0|1", CStr(Scalar("select concat(active, '|', count(*)) from coa where coa_id=(select coa_id from coa where coa_name='Imported cash')")))
            Assert.Equal("1|1", CStr(Scalar("select concat(companies_id, '|', count(*)) from items where item_id=(select item_id from items where item_name='Imported item')")))
            Assert.Equal(1L, CLng(Scalar("select count(*) from paymentterms where PaymentTerm_Id=(select PaymentTerm_Id from paymentterms where PaymentTerm_Name='Imported 30 days')")))
            ' A row of a table with no id column of its own keeps its companies_id of 1.
            Assert.Equal(1L, CLng(Scalar("select companies_id from settlement_manifestcolumns where VoucherType_Id=777")))
        Finally
            Scalar("delete from coa where coa_name='Imported cash'; delete from items where item_name='Imported item'; delete from paymentterms where PaymentTerm_Name='Imported 30 days'; delete from settlement_manifestcolumns where VoucherType_Id=777")
            RootSql("drop database if exists dornemex_import_src;")
        End Try
    End Sub

    <Fact>
    Public Sub ImportKeepsTheCompanyOfATableWhoseFirstColumnIsNotItsId()
        If Not NamedDatabase Then Return
        ' A vehicle of this database, entered in Vehicles (its first column is company_id, its id Vehicle_Id).
        Scalar("delete from vehicle where Reg='IMP-1'")
        ' Made is taken before the Vehicles screen adds its vehicle, so the cleanup below deletes
        ' that vehicle and the imported one.
        Dim Made As Long = NextId("vehicle", "Vehicle_Id")
        Run("login", "admin", "admin", "open", "Vehicles", "call", "TradesTests.Vehicles", "quit")
        Dim Src As String = "dornemex_import_src."
        ' The source schema holds one vehicle with id 1 and a tmp_selected row.
        RootSql("drop database if exists dornemex_import_src; create database dornemex_import_src; " &
                "create table " & Src & "vehicle like `" & Database & "`.vehicle; create table " & Src & "tmp_selected like `" & Database & "`.tmp_selected; " &
                "insert into " & Src & "vehicle (Vehicle_Id, Display_Id, Reg, Make, company_id, fiscalyear_id, vouchertype_id) values (1, 1, 'IMP-1', 'Hino', 1, 1, 510); " &
                "insert into " & Src & "tmp_selected (Selected) values (0); " &
                "grant all privileges on dornemex_import_src.* to 'dornemex'@'localhost'; grant all privileges on dornemex_import_src.* to 'dornemex'@'127.0.0.1';")
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_SCHEMA", "dornemex_import_src"}}, "login", "admin", "admin", "open", "Data Import", "call", "AdminTests.ImportSchema", "quit")
            ' Only the vehicle is counted as imported; the tmp_selected row is not.
            Assert.Contains("MSG: Import finished: 1 rows", Output)
            ' The imported vehicle keeps company 1 and year 1 and gets the id after the largest
            ' other vehicle id.
            Assert.Equal("1|1|" & (CLng(Scalar("select max(Vehicle_Id) from vehicle where Reg<>'IMP-1'")) + 1), CStr(Scalar("select concat(company_id, '|', fiscalyear_id, '|', Vehicle_Id) from vehicle where Reg='IMP-1'")))
            ' tmp_selected holds one row after the import.
            Assert.Equal(1L, CLng(Scalar("select count(*) from tmp_selected")))
        Finally
            ' (the vehicles entered and imported here)
            Scalar("delete from vehicle where Vehicle_Id>=@p0", Made)
            RootSql("drop database if exists dornemex_import_src;")
        End Try
    End Sub

    ' Deletes the user T_USERID on Frm_UserRights (answering Yes).
    Public Shared Sub DeleteUser()
        Dim F As Frm_UserRights = Screen(Of Frm_UserRights)()
        ' The node key is "U" plus T_USERID, as in the other Frm_UserRights scenarios.
        F.Tvw_COA.SelectedNode = F.Tvw_COA.Nodes.Find("U" & Environment.GetEnvironmentVariable("T_USERID"), True)(0)
        Pump()
        F.Tb_Delete.PerformClick()
        Pump()
    End Sub

    <Fact>
    Public Sub DeletingTheLastUserOfAProfileDeletesThatProfilesData()
        ' t_lone is the only user of company 9 and year 9, owned by user 1.
        MakeUser("t_lone", "pw", New Date(2027, 1, 1), ", Company_Id=9, FiscalYear_Id=9, Owner_Id=1")
        ' An account and a voucher of profile 9, and a voucher of profile 1 (its display the next of its type).
        Dim Coa As Long = NextId("coa", "coa_id")
        Dim Voucher As Long = NextId("vouchers_m", "voucher_id")
        Dim Line As Long = NextId("vouchers_d", "voucher_id2")
        ' The profile-1 voucher takes the next display id of type 302, so it sits after that
        ' profile's existing vouchers.
        Dim Display As Long = CLng(Scalar("select ifnull(max(display_id),0)+1 from vouchers_m where vouchertype_id=302"))
        Scalar("insert into coa (coa_id, coa_name, fiscalyear_id, companies_id) values (@p0, 'Profile 9 cash', 9, 9)", Coa)
        ' Voucher belongs to profile 9 and Voucher+1 to profile 1, both of type 302 and on the
        ' same date.
        Scalar("insert into vouchers_m (voucher_id, display_id, dated, fiscalyear_id, companies_id, vouchertype_id) values (@p0, 1, '2026-08-01', 9, 9, 302), (@p0+1, @p1, '2026-08-01', 1, 1, 302)", Voucher, Display)
        ' Each voucher gets one line of 10; the profile-9 line posts to the new account, and the
        ' profile-1 line posts to account 3901.
        Scalar("insert into vouchers_d (voucher_id, voucher_id2, coa_id, amount) values (@p0, @p1, @p2, 10), (@p0+1, @p1+1, 3901, 10)", Voucher, Line, Coa)
        Try
            Dim Output As String = RunWith(New Dictionary(Of String, String) From {{"T_USERID", CStr(Scalar("select user_id from users where user_name='t_lone'"))}},
                                           "login", "admin", "admin", "open", "Users and Rights", "call", "AdminTests.DeleteUser", "quit")
            ' Deleting the profile's last user brings up the last-user message, and then its data
            ' is deleted.
            Assert.Contains("MSG: This was the last user existed for this company/fiscal-year profile.", Output)
            Assert.Contains("MSG: User data deleted", Output)
            Assert.Equal(0L, CLng(Scalar("select count(*) from users where user_name='t_lone'")))
            ' The profile-9 account, voucher and its line must all be gone: the sum of the three
            ' counts is 0.
            Assert.Equal(0L, CLng(Scalar("select (select count(*) from coa where coa_id=@p0) + (select count(*) from vouchers_m where voucher_id=@p1) + (select count(*) from vouchers_d where voucher_id=@p1)", Coa, Voucher)))
            ' The other profile keeps its data.
            Assert.Equal(1L, CLng(Scalar("select count(*) from vouchers_d where voucher_id=@p0+1", Voucher)))
        Finally
            ' Removes whatever is left of both vouchers, their lines and the account.
            Scalar("delete from vouchers_d where voucher_id in (@p0, @p0+1); delete from vouchers_m where voucher_id in (@p0, @p0+1); delete from coa where coa_id=@p1", Voucher, Coa)
        End Try
    End Sub
End Class
