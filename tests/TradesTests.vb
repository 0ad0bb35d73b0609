' Drives the program's trade screens through whole user sessions and checks what they print and
' what they store. A Fact method clears its old rows and makes the parties, items or vehicles it
' needs through Scalar, storing their ids with Keep. It then calls Run with a script that logs in,
' opens a menu entry and calls one of the Public Shared scenario methods here by name. The
' scenario taps buttons, fills fields and writes tagged lines such as FOUND: or REPORT: to the
' console, and the Fact asserts on that output and on the rows left. The helpers at the top raise
' protected WinForms events by reflection, so buttons, combos and scroll bars react as they do for
' a user. An answer to an InputBox or file dialog must be registered before the tap that opens it.
Imports System.Reflection

' The trade screens (hotel, transport, shipments, complaints, repair orders,
' tenders, purchase contracts, sizing/yarn/beam, vehicles, rice mill).
Public Class TradesTests

    ' Clicks a tool strip button as the user does.
    Private Shared Sub Tap(ByVal Item As ToolStripItem)
        ' OnClick is protected, so it is found by reflection with NonPublic and Instance and
        ' invoked on the item itself. This runs the item's Click handlers at once, whether or not
        ' the item is drawn on screen. A handler that opens a modal box does not return until that
        ' box closes, which is why answers are registered before a tap.
        GetType(ToolStripItem).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Item, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    ' Opens a combo's list as the user does (its DropDown event fills it).
    Private Shared Sub Drop(ByVal Box As ComboBox)
        ' OnDropDown is protected and is invoked the same way. It raises DropDown without opening
        ' the list, so a combo whose items are loaded by that handler is filled before the
        ' scenario sets a value on it.
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
        Pump(0.1)
    End Sub

    ' Picks the item with this text in a combo, as the user does.
    Private Shared Sub Pick(ByVal Box As ComboBox, ByVal Text As String)
        ' FindStringExact matches the whole item text, ignoring case, and returns -1 when no item
        ' matches. SelectedIndex = -1 then clears the selection rather than failing, so a misspelt
        ' name leaves the combo empty. That shows only in later output or in the screen's own
        ' validation.
        Box.SelectedIndex = Box.FindStringExact(Text)
        Pump(0.1)
    End Sub

    ' Whether a control lies wholly inside each of its containers, i.e. a user can see it.
    Friend Shared Function InSight(ByVal C As Control) As Boolean
        ' The control's client area and each ancestor's client area are all converted to screen
        ' coordinates, so the rectangles can be compared directly.
        Dim R As Drawing.Rectangle = C.RectangleToScreen(C.ClientRectangle)
        Dim P As Control = C.Parent
        While P IsNot Nothing
            ' Contains needs the whole rectangle inside, so a control clipped by a single pixel on
            ' any side counts as out of sight. The climb ends at the top-level form, whose client
            ' area leaves out its title bar and borders.
            If Not P.RectangleToScreen(P.ClientRectangle).Contains(R) Then Return False
            P = P.Parent
        End While
        ' Reached only when every ancestor, up to the top-level window, held the whole control.
        Return True
    End Function

    ' Opens a screen from the menu with the main window over the whole screen, as a window manager
    ' shows it (the tests' display has none, so the window keeps its designed size).
    Friend Shared Function OpenOnFullScreen(Of T As Form)(ByVal MenuText As String) As T
        ' The main window takes the primary screen's bounds before the child screen opens, so the
        ' child is laid out at full screen size. The pump lets that resize take effect first.
        App.mdiMain.Bounds = System.Windows.Forms.Screen.PrimaryScreen.Bounds : Pump()
        ' Only the second level of the menu tree is searched, that is the children of each root
        ' node. First throws if no node has exactly this text, which stops the scenario instead of
        ' opening a wrong screen.
        App.mdiMain.Tvw_Menu.SelectedNode = App.mdiMain.Tvw_Menu.Nodes.Cast(Of TreeNode).SelectMany(Function(N) N.Nodes.Cast(Of TreeNode)).First(Function(N) N.Text = MenuText)
        ' Enter on the tree opens the selected node, as the user's key does. A whole second is
        ' pumped before the screen of type T is taken.
        Key(App.mdiMain.Tvw_Menu, Chr(13)) : Pump(1)
        Return Screen(Of T)()
    End Function

    ' Answers the next InputBox the program shows with the given text.
    Private Shared Sub AnswerInput(ByVal Text As String)
        ' WhenReady gets a condition and an action. AnswerInput is called before the tap that
        ' shows the InputBox, because that box is modal and the tap only returns once the box has
        ' closed.
        WhenReady(Function() InputForm() IsNot Nothing,
                  Sub()
                      Dim F As Form = InputForm()
                      ' The first TextBox found depth-first in the box is taken as its entry
                      ' field.
                      Dim Box As TextBox = AllControls(F).OfType(Of TextBox).First
                      Box.Text = Text
                      ' The INPUT: line records in the output what was answered, which helps when
                      ' a find or print lands on an unexpected record.
                      Console.WriteLine("INPUT: " & Text)
                      ' Setting DialogResult on a form shown modally closes it, and ShowDialog
                      ' returns OK, as if the OK button had been pressed.
                      F.DialogResult = DialogResult.OK
                  End Sub)
    End Sub

    ''' <summary>
    ''' A visible modal form with a TextBox somewhere inside it, other than the message box form, is
    ''' taken as the open InputBox. FirstOrDefault gives Nothing while no such form is open, and
    ''' that is the state the condition in AnswerInput waits to leave.
    ''' </summary>
    Private Shared Function InputForm() As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Visible AndAlso F.Modal AndAlso F.GetType.Name <> "MessageBoxForm" AndAlso AllControls(F).OfType(Of TextBox).Any)
    End Function

    ''' <summary>
    ''' Depth-first and lazy: each control comes before its own children, and the tree is walked
    ''' again on every enumeration, so controls added later are found too.
    ''' </summary>
    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(AllControls(C)))
    End Function

    ' A party of list VoucherType named Name, numbered as the program numbers customers (one made
    ' before by a test here is kept, so that the rows made for it stay found by its name); its id is
    ' returned and kept for the child runs (IdOf).
    Private Shared Function Party(ByVal VoucherType As Integer, ByVal Name As String) As Long
        ' max() over no rows gives DBNull. A non-null value therefore means a party of this list
        ' and name already exists, and its highest id is reused instead of making a duplicate.
        Dim Made As Object = Scalar("select max(customer_id) from customers where vouchertype_id=@p0 and customer_name=@p1", VoucherType, Name)
        If Not IsDBNull(Made) Then Return Keep(Name, CLng(Made))
        ' A new party takes the id NextId gives for the customers table.
        Dim Id As Long = NextId("customers", "customer_id")
        ' Only the id, the list and the name vary; every other column gets a fixed value. The
        ' complaint test later overwrites the cell number '0300' with its own numbers.
        Scalar("insert into customers (customer_id, vouchertype_id, fiscalyear_id, companies_id, customer_name, customer_cellno, active, customertype_id, customer_coaid, zone_id, LetterHead_id, dob, LicienceExpiry, API_ManualConnected, gender, Lead_Days, PartyFiler, PartyLeakageAllowancee, PartyReDistAllowance, PartyUnloadingAllowance, Print_Header) values (@p0, @p1, 1, 1, @p2, '0300', 1, 14002, 1, 14001, 1, '2000-01-01', '2030-01-01', 0, 0, 0, 0, 0, 0, 0, 1)", Id, VoucherType, Name)
        Return Keep(Name, Id)
    End Function

    ' Items of list VoucherType named Names, numbered as the program numbers items (as Party: one made
    ' before is kept); each id kept for the child runs (IdOf).
    Private Shared Sub Items(ByVal VoucherType As Integer, ParamArray Names As String())
        For Each Name In Names
            ' As in Party, a DBNull max means no item of this list has this name yet; otherwise
            ' the existing id is kept and the insert is skipped.
            Dim Made As Object = Scalar("select max(item_id) from items where VoucherType_Id=@p0 and item_name=@p1", VoucherType, Name)
            If Not IsDBNull(Made) Then Keep(Name, CLng(Made)) : Continue For
            Keep(Name, NextId("items", "item_id"))
            ' IdOf reads back the id Keep has just stored, as a string, and the insert takes it as
            ' its first parameter.
            Scalar("insert into items (item_id, item_name, ispostable, active, VoucherType_Id, fiscalyear_id, companies_id) values (@p0, @p1, 1, 1, @p2, 1, 1)", IdOf(Name), Name, VoucherType)
        Next
    End Sub

    ' The id the test gave the row named Name, as the child runs read it (from their environment).
    Private Shared Function Keep(ByVal Name As String, ByVal Id As Long) As Long
        ' Environment variables of this process are inherited by processes it starts afterwards,
        ' so a child run started later can read the id; a value set after a run has started is not
        ' seen by it. The key is the name alone, so rows of different lists with the same name
        ' share one key, and the later Keep wins.
        Environment.SetEnvironmentVariable("T_ID " & Name, Id.ToString)
        Return Id
    End Function

    ''' <summary>
    ''' Gives Nothing when no id was kept under this name. The scenarios pass the result straight
    ''' into combo ids.
    ''' </summary>
    Private Shared Function IdOf(ByVal Name As String) As String
        Return Environment.GetEnvironmentVariable("T_ID " & Name)
    End Function

    ' Follows a party column in a where clause: the rows of the parties (list 551) Party One and Party Two.
    Private Const OfParties As String = " in (select customer_id from customers where vouchertype_id=551 and customer_name in ('Party One','Party Two'))"

    ''' <summary>
    ''' Reads the print preview window's report viewer as it stands after a print tap. It gives the
    ''' report class name (empty when no report is loaded) and the selection formula, joined by " |
    ''' ". For example, the tender print gives 'Dsr_Tender | {tenders.tender_id} = ' followed by the
    ''' first tender's id.
    ''' </summary>
    Private Shared Function Report() As String
        Dim V = App.Frm_PrintPreview.rpt_Viewer
        Return If(V.ReportSource Is Nothing, "", V.ReportSource.GetType.Name) & " | " & V.SelectionFormula
    End Function

    ''' <summary>
    ''' Writes one line for each combo of the first visible MDI child: its name, item count,
    ''' selected value, text and the type of its first item. First throws when no child is visible,
    ''' so it is called only while a screen is open. If(..., "null") turns a Nothing SelectedValue
    ''' into printable text.
    ''' </summary>
    Public Shared Sub Probe()
        Dim F As Form = App.mdiMain.MdiChildren.First(Function(X) X.Visible)
        For Each C In AllControls(F).OfType(Of ComboBox)
            Console.WriteLine("COMBO " & C.Name & " n=" & C.Items.Count & " v=" & If(C.SelectedValue, "null").ToString & " t=" & C.Text & " first=" & If(C.Items.Count > 0, C.Items(0).GetType.Name, ""))
        Next
    End Sub

    ' Attaches the test's file twice, downloads the first copy (as T_FILE.back), deletes the second.
    Private Shared Sub Attachments(ByVal Grid As DataGridView, ByVal Add As ToolStripItem, ByVal Download As ToolStripItem, ByVal Delete As ToolStripItem)
        ' Each of the two adds uses up one file-dialog answer, so a fresh answer is registered
        ' before each tap.
        For N = 1 To 2
            OverseasEmploymentTests.AnswerFileDialog(Environment.GetEnvironmentVariable("T_FILE"))
            Tap(Add)
        Next
        ' Making a cell of row 0 current selects the first attachment for the download.
        Grid.CurrentCell = Grid.Rows(0).Cells(2)
        ' The download's save dialog is answered with the file name plus .back. That is the copy
        ' the Facts read back and compare with 'scan'.
        OverseasEmploymentTests.AnswerFileDialog(Environment.GetEnvironmentVariable("T_FILE") & ".back")
        Tap(Download)
        ' Row 1 is the second attachment. Deleting it leaves one row, so the line reads
        ' 'ATTACHMENTS: True 1' when the grid's container is visible.
        Grid.CurrentCell = Grid.Rows(1).Cells(2)
        Tap(Delete)
        Console.WriteLine("ATTACHMENTS: " & Grid.Parent.Visible & " " & Grid.RowCount)
    End Sub

    ' A file to attach; the test reads the copy downloaded beside it and the FTP tree.
    Private Shared Function AttachmentFile() As String
        ' The database name goes into the file name, so runs against different databases use
        ' different temp files.
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "scan " & Database & ".txt")
        ' Any .back copy left by an earlier run is removed, so reading it later proves this run
        ' downloaded it. File.Delete does nothing when the file is absent.
        IO.File.WriteAllText(File, "scan") : IO.File.Delete(File & ".back")
        ' The path goes to the child run through the environment, where Attachments reads it back.
        Environment.SetEnvironmentVariable("T_FILE", File)
        Return File
    End Function

    ' Scrolls the screen's panel to the control, as the user moves its scroll bars; whether the
    ' control is then wholly in sight.
    Private Shared Function InSight(ByVal Panel As ScrollableControl, ByVal C As Control) As Boolean
        ' The control's client area in the panel's client coordinates, which already reflect the
        ' current scroll offset. A control below the visible part has a Y beyond the panel's
        ' client height.
        Dim At As Drawing.Rectangle = Panel.RectangleToClient(C.RectangleToScreen(C.ClientRectangle))
        ' AutoScrollPosition reads back as negative offsets but is set with positive ones, so
        ' subtracting it turns a client position into a position in the scrolled content. For
        ' example, scrolled 100 down (read as -100) with the control at client Y 50, Y is set to
        ' 50 + 100 = 150. That brings the control's top to the panel's top edge, or as far as the
        ' scroll range allows.
        Panel.AutoScrollPosition = New Drawing.Point(At.X - Panel.AutoScrollPosition.X, At.Y - Panel.AutoScrollPosition.Y)
        Pump(0.1)
        ' Measured again after the scroll; true only when the whole control now lies inside the
        ' panel's client area.
        Return Panel.ClientRectangle.Contains(Panel.RectangleToClient(C.RectangleToScreen(C.ClientRectangle)))
    End Function

    ' Leaves the screen up for a while (to look at it).
    Public Shared Sub Look()
        ' Fifteen seconds of pumping keep the open screen drawn and responsive while it is
        ' watched.
        Pump(15)
    End Sub

    ' ---- Hotel services ----
    Public Shared Sub HotelBookings()
        Dim F As Frm_HotelService_Trans = Screen(Of Frm_HotelService_Trans)()
        ' A booking without a room type is refused.
        Tap(F.Tb_Add)
        ' Only a guest name is typed, so the save is refused for the missing room type. The Fact
        ' expects the dropdown message.
        F.Txt_GuestName.Text = "Mr. A"
        ' After the refusal the screen stays in entry mode, so the first pass of the loop fills
        ' this same entry.
        Tap(F.Tb_Save)
        ' Two bookings.
        For Each B In {New With {.Guest = "Mr. A", .Qty = "2", .Rate = "100", .Room = "5021"},
                       New With {.Guest = "Ms. B", .Qty = "1", .Rate = "250", .Room = "5022"}}
            ' Save stays visible after a refused save, so Add is tapped only after a save has
            ' succeeded and left entry mode.
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            ' A pick-list combo is set through both its id and its text; the ids come from the
            ' parties the Fact made.
            F.SlcMultiCombo_TravelAgent.MyId = IdOf("Agent One") : F.SlcMultiCombo_TravelAgent.MyText = "Agent One"
            F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
            F.Cmb_Hotel.SelectedValue = 5011
            F.SlcMultiCombo_RoomType.MyId = B.Room : F.SlcMultiCombo_RoomType.MyText = "Room"
            F.Cmb_Currency.SelectedValue = 5002
            F.Txt_GuestName.Text = B.Guest
            F.Txt_ConfirmationCode.Text = "CC-" & B.Guest
            ' A stay from 1 to 4 March is three days, which the Fact reads back as RoomDays 3.
            F.Dt_StayFrom.Value = #2026-03-01#
            F.Dt_StayTo.Value = #2026-03-04#
            F.Txt_HotelRoomQty.Text = B.Qty
            F.Txt_HotelRate.Text = B.Rate
            Tap(F.Tb_Save)
        Next
        ' Shows the last saved booking's amount: Ms. B's 1 room × 250 × 3 days = 750.
        Console.WriteLine("AMOUNT: " & F.Txt_HotelAmount.Text)
        ' Edit the second one.
        Tap(F.Tb_Edit)
        ' Edits the booking still shown, Ms. B. The new amount, 1 × 300 × 3 = 900, is the
        ' RoomAmount the Fact expects.
        F.Txt_HotelRate.Text = "300"
        Tap(F.Tb_Save)
        ' Browse and find.
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_GuestName.Text)
        Tap(F.Move_Last)
        Console.WriteLine("LAST: " & F.Txt_GuestName.Text)
        ' The number 1 answers Find's modal prompt and brings back the first booking, Mr. A,
        ' together with his party.
        AnswerInput("1")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_GuestName.Text & " " & F.SlcMultiCombo_Party.MyText)
        ' Search all.
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        ' With every date filter unchecked, the Fact expects both bookings in the results
        ' (RESULTS: 2).
        F.Dt_CheckinFrom.Checked = False : F.Dt_CheckinTo.Checked = False
        F.Dt_CheckoutFrom.Checked = False : F.Dt_CheckoutTo.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Print the guest copy.
        AnswerInput("2")
        ' The print prompt is answered with 2, the guest copy, whose report name and first-booking
        ' id the Fact checks.
        Tap(F.Tb_Print)
        ' Extra time for the report to reach the preview before Report() reads the viewer.
        Pump(0.5)
        Console.WriteLine("REPORT: " & Report())
        ' Delete the first one.
        AnswerInput("1")
        ' Find 1 shows Mr. A again, so the delete removes him and leaves Ms. B as the single row
        ' the Fact counts.
        Tap(F.Tb_find)
        Tap(F.Tb_Delete)
        Pump(0.5)
    End Sub

    ''' <summary>
    ''' Earlier runs' bookings of both guests are deleted first, so the counts see only this run's
    ''' rows. The agent is a party of list 550 and the customer one of list 551. First is read
    ''' before the run: the first booking saved takes that id, and the printed selection formula
    ''' must name it.
    ''' </summary>
    <Fact>
    Public Sub HotelBookingIsAddedEditedFoundPrintedAndDeleted()
        Scalar("delete from hotelroom_trans where Guest_Name in ('Mr. A', 'Ms. B')")
        Party(550, "Agent One")
        Party(551, "Party One")
        Dim First As Long = NextId("hotelroom_trans", "hotelRoomTrans_id")
        ' The script words are taken in order: log in with user and password, open the menu entry,
        ' call this class's scenario by name, then quit.
        Dim Output As String = Run("login", "admin", "admin", "open", "Hotel Services", "call", "TradesTests.HotelBookings", "quit")
        ' Any ERROR: line in the output fails the test, whatever the other assertions find.
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("AMOUNT: 750.00", Output)
        Assert.Contains("FIRST: Mr. A", Output)
        Assert.Contains("LAST: Ms. B", Output)
        Assert.Contains("FOUND: Mr. A Party One", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Contains("REPORT: Dsr_HotelService_Sale_Guest_Colored | {hotelroom_trans.hotelRoomTrans_id} = " & First, Output)
        ' Of the two bookings only Ms. B is left, with three days at the edited rate.
        Assert.Equal(1, CInt(Scalar("select count(*) from hotelroom_trans where Guest_Name in ('Mr. A', 'Ms. B')")))
        Assert.Equal(3, CInt(Scalar("select RoomDays from hotelroom_trans where Guest_Name='Ms. B'")))
        Assert.Equal(900D, CDec(Scalar("select RoomAmount from hotelroom_trans where Guest_Name='Ms. B'")))
    End Sub
    ' ---- Transport services ----
    Public Shared Sub TransportServices()
        Dim F As Frm_TransportService_Trans = Screen(Of Frm_TransportService_Trans)()
        For Each T In {New With {.Guest = "Mr. C", .Dest = "Airport", .Rate = "1500"},
                       New With {.Guest = "Ms. D", .Dest = "Harbour", .Rate = "2000"}}
            ' Add is tapped on every pass; each pass has its own refused save before the good one,
            ' on the same entry.
            Tap(F.Tb_Add)
            F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
            F.SlcMultiCombo_TravelAgent.MyId = IdOf("Agent One") : F.SlcMultiCombo_TravelAgent.MyText = "Agent One"
            F.Txt_GuestName.Text = T.Guest : F.Txt_GuestContact.Text = "0301"
            F.Txt_Destination.Text = T.Dest : F.Txt_Vehicle.Text = "LEA-1" : F.Txt_DriverName.Text = "Driver"
            F.Txt_TransportRate.Text = T.Rate
            ' SelectedIndex -1 clears the currency, so the first save is refused with 'Invalid
            ' Currency' and the entry stays open.
            F.Cmb_Currency.SelectedIndex = -1
            ' No currency: refused.
            Tap(F.Tb_Save)
            ' With a currency chosen, the same entry is saved.
            F.Cmb_Currency.SelectedValue = 5001
            Tap(F.Tb_Save)
        Next
        ' Edits the record shown after the loop, Ms. D. Move_Next then shows her new destination
        ' after Mr. C.
        Tap(F.Tb_Edit)
        F.Txt_Destination.Text = "Railway Station"
        Tap(F.Tb_Save)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_GuestName.Text)
        Tap(F.Move_Next)
        Console.WriteLine("NEXT: " & F.Txt_Destination.Text)
        ' The answer 1 finds Mr. C; the print that follows answers its own prompt with 1 as well.
        AnswerInput("1")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_GuestName.Text)
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        F.Dt_TransportFrom.Checked = False : F.Dt_TransportTo.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        AnswerInput("1")
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        ' AutoAddSave ends with the 'Finished Auto-Correction' message the Fact expects.
        Tap(F.Tb_AutoAddSave)
        ' The Fact expects Mr. C's row to be the one left after this delete.
        Tap(F.Tb_Delete)
    End Sub

    ''' <summary>
    ''' Transport rows are kept in the hotel bookings table, so the cleanup and First use
    ''' hotelroom_trans. The assertions single them out by VoucherType_Id 501.
    ''' </summary>
    <Fact>
    Public Sub TransportServiceIsAddedEditedFoundPrintedResavedAndDeleted()
        Scalar("delete from hotelroom_trans where Guest_Name in ('Mr. C', 'Ms. D')")
        Party(550, "Agent One")
        Party(551, "Party One")
        Dim First As Long = NextId("hotelroom_trans", "hotelRoomTrans_id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Transport Services", "call", "TradesTests.TransportServices", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Invalid Currency", Output)
        Assert.Contains("FIRST: Mr. C", Output)
        Assert.Contains("NEXT: Railway Station", Output)
        Assert.Contains("FOUND: Mr. C", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Contains("REPORT: Dsr_TransportService_Sale_Agent | {hotelroom_trans.hotelRoomTrans_id} = " & First, Output)
        Assert.Contains("MSG: Finished Auto-Correction", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from hotelroom_trans where VoucherType_Id=501 and Guest_Name in ('Mr. C', 'Ms. D')")))
        Assert.Equal("Mr. C", Scalar("select Guest_Name from hotelroom_trans where VoucherType_Id=501 and Guest_Name in ('Mr. C', 'Ms. D')"))
    End Sub
    ' ---- Purchase contracts ----
    Public Shared Sub PurchaseContracts()
        Dim F As Frm_PurchaseContract = Screen(Of Frm_PurchaseContract)()
        ' Without a party the contract is not saved: the screen stays open for entry.
        Tap(F.Tb_Add)
        ' Weight and rate are typed without a party.
        F.Txt_Wt.Text = "1000" : F.Txt_Rate.Text = "55"
        ' Refused; instead of a message, the output records that Save is still visible, meaning
        ' the screen is still in entry.
        Tap(F.Tb_Save)
        Console.WriteLine("STILL EDITING: " & F.Tb_Save.Visible)
        ' The party is added to the same open entry, and this time it saves.
        F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
        Tap(F.Tb_Save)
        ' The second contract is Party Two's: 2500 at 60, with a remark.
        Tap(F.Tb_Add)
        F.SlcMultiCombo_Party.MyId = IdOf("Party Two") : F.SlcMultiCombo_Party.MyText = "Party Two"
        F.Txt_Wt.Text = "2500" : F.Txt_Rate.Text = "60" : F.Txt_Remarks.Text = "second"
        Tap(F.Tb_Save)
        ' Edit works on the contract shown, the second. Its rate becomes 62, which the Fact reads
        ' back from the database.
        Tap(F.Tb_Edit)
        F.Txt_Rate.Text = "62"
        Tap(F.Tb_Save)
        ' FIRST shows the first contract's weight, printed with four decimals (1000.0000).
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_Wt.Text)
        ' The answer 2 finds the second contract: Party Two at 62.
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.SlcMultiCombo_Party.MyText & " " & F.Txt_Rate.Text)
        ' The attachments go on the found contract, Party Two's. The Fact later looks for the
        ' remaining file by that party's contract row.
        Attachments(F.Grd_Pics, F.Tb_PicsAdd, F.Tb_PicsDownload, F.Tb_PicsDelete)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        ' The ledger button's report replaces the contract print in the preview, so LEDGER: shows
        ' the ledger report.
        Press(F.Cmd_PrintPartyLedger)
        Console.WriteLine("LEDGER: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        ' The list is searched with no dates and only Party Two's id on the find combo, so one
        ' contract is found (RESULTS: 1).
        F.SlcMultiCombo_PartyFind.MyId = IdOf("Party Two")
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Move_First shows Party One's contract, which is deleted, leaving only Party Two's.
        Tap(F.Move_First)
        Tap(F.Tb_Delete)
    End Sub

    ''' <summary>
    ''' Pictures are deleted before the contracts they belong to, for the contracts of both test
    ''' parties. Party Two's id is kept to check its rate and its picture. AttachmentFile runs
    ''' before Run, so the child inherits T_FILE.
    ''' </summary>
    <Fact>
    Public Sub PurchaseContractIsAddedEditedFoundPrintedAndDeleted()
        Scalar("delete from contract_pic where contract_id in (select contract_id from contract where party_id" & OfParties & ")") : Scalar("delete from contract where party_id" & OfParties)
        Party(551, "Party One")
        Dim Two As Long = Party(551, "Party Two")
        Dim File As String = AttachmentFile()
        Dim Output As String = Run("login", "admin", "admin", "open", "Purchase Contracts", "call", "TradesTests.PurchaseContracts", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("STILL EDITING: True", Output)
        Assert.Contains("FIRST: 1000.0000", Output)
        Assert.Contains("FOUND: Party Two 62.0000", Output)
        ' Display number 2 is the found contract; the report filters on display_id.
        Assert.Contains("REPORT: Dsr_PurchaseContract_BalanceDetail_Invoice | {qry_contract_bal.display_id} = 2", Output)
        Assert.Contains("LEDGER: Dsr_LedgerAccWOchqDate | {tmp_accledger.user_id}=", Output)
        Assert.Contains("RESULTS: 1", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from contract where party_id" & OfParties)))
        Assert.Equal(62D, CDec(Scalar("select Contracted_Rate from contract where Party_Id=@p0", Two)))
        ' Two attached, one downloaded, one deleted: the other is left, in the table and on the FTP tree.
        Assert.Contains("ATTACHMENTS: True 1", Output)
        ' Regex.Matches counts every occurrence, so both adds must report success.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Output, "MSG: Attached Successfully").Count)
        Assert.Equal("scan", IO.File.ReadAllText(File & ".back"))
        ' The remaining picture's file name is read from contract_pic and looked for in the FTP
        ' server's attachment folder.
        Assert.True(IO.File.Exists("/srv/dornemex-ftp/attachments/" & Scalar("select pic_filename from contract_pic where contract_id in (select contract_id from contract where party_id=@p0)", Two)))
    End Sub
    ' ---- Repair orders and bills ----
    Private Shared Sub Source(ByVal F As Frm_RepairOrder, ByVal Repairer As String, ByVal Detail As String, ByVal Cost As String, Optional ByVal FirstWithoutRepairer As Boolean = False)
        ' The sourcing dialog opens on the tap below and is modal, so the action is registered
        ' first. It waits until a sourcing form is visible.
        WhenReady(Function() Application.OpenForms.OfType(Of Frm_RepairOrderSourcing).Any(Function(D) D.Visible),
                  Sub()
                      Dim D As Frm_RepairOrderSourcing = Application.OpenForms.OfType(Of Frm_RepairOrderSourcing).First
                      ' Detail and cost are filled before any OK.
                      D.Txt_Detail.Text = Detail : D.Txt_Cost.Text = Cost
                      ' With FirstWithoutRepairer set, OK is pressed once with no repairer. The
                      ' dialog refuses that with the dropdown message, and the same dialog then
                      ' gets a repairer and a second OK.
                      If FirstWithoutRepairer Then D.Cmd_Ok.PerformClick()
                      D.SlcMultiCombo_Repairer.MyId = IdOf(Repairer) : D.SlcMultiCombo_Repairer.MyText = Repairer
                      D.Cmd_Ok.PerformClick()
                  End Sub)
        ' This tap opens the dialog. The extra 0.3 s of pumping follows the line's acceptance.
        Tap(F.Tb_Add_RepairSourcing)
        Pump(0.3)
    End Sub

    ''' <summary>
    ''' Two repair orders, each with two sourcing lines, are saved. The second is edited, found,
    ''' printed and listed, then the first is given two attached files and deleted.
    ''' </summary>
    Public Shared Sub RepairOrders()
        Dim F As Frm_RepairOrder = Screen(Of Frm_RepairOrder)()
        For Each O In {New With {.Cust = "Party One", .Product = "Laptop A", .Estimate = "5000"},
                       New With {.Cust = "Party Two", .Product = "Laptop B", .Estimate = "3000"}}
            Tap(F.Tb_Add)
            ' The customer's text is just 'Party'. The FOUND line shows the name the screen fills
            ' in itself, Party Two.
            F.SlcMultiCombo_SelectCustomer.MyId = IdOf(O.Cust) : F.SlcMultiCombo_SelectCustomer.MyText = "Party"
            F.Txt_CustName.Text = "Walk in" : F.Txt_CustCell.Text = "0302"
            F.Txt_ProductName.Text = O.Product : F.Txt_Problem.Text = "no power"
            F.Txt_RepairingEstimate.Text = O.Estimate : F.Txt_PaidAdvance.Text = "1000"
            ' A sourcing line without a repairer is refused by the dialog.
            Source(F, "Repairer One", "board repair", "1200", True)
            ' Each order gets 1200 (after one refused OK) and then 800. Their total, 2,000.00, is
            ' printed after the loop for the last order.
            Source(F, "Repairer One", "screen", "800")
            Tap(F.Tb_Save)
        Next
        Console.WriteLine("SOURCED: " & F.Txt_RepairSourcingTotal.Text)
        Tap(F.Tb_Edit)
        F.Txt_Problem.Text = "no power, fan noise"
        ' Row 1 is the 800 screen line. Deleting it during the edit leaves 1,200.00, which FOUND
        ' shows for Laptop B.
        F.Grd_RepairSourcing.CurrentCell = F.Grd_RepairSourcing.Rows(1).Cells("Detail")
        Tap(F.Tb_Delete_RepairSourcing)
        Tap(F.Tb_Save)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_ProductName.Text & " " & F.Txt_Balance.Text)
        ' The answer 2 finds the second order, Laptop B.
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_ProductName.Text & " " & F.Txt_RepairSourcingTotal.Text & " " & F.SlcMultiCombo_SelectCustomer.MyText)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        ' With both dates unchecked, both orders are listed.
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' The first order is shown. The files are attached to it, and it is deleted with them.
        Tap(F.Move_First)
        ' Two files of the first order (its screen has no attachment controls); they go with it.
        Dim Ftp As New Net.WebClient With {.Credentials = New Net.NetworkCredential("<ftp-user>", "<ftp-password>")}
        ' Two files are uploaded over FTP and recorded in repairorder_pic for the shown order
        ' (Txt_Id), so the delete must remove both rows and both files, as the Fact checks.
        For N = 1 To 2
            Ftp.UploadString("ftp://127.0.0.1/attachments/ro-" & Database & "-" & N & ".txt", "scan")
            Scalar("insert into repairorder_pic (repairorderpic_id, repairorder_id, pic_filename) values (@p0, @p1, @p2)", NextId("repairorder_pic", "repairorderpic_id"), F.Txt_Id.Text, "ro-" & Database & "-" & N & ".txt")
        Next
        Tap(F.Tb_Delete)
    End Sub

    ''' <summary>
    ''' Makes a bill for an existing repair order. The order number is typed, Enter loads that
    ''' order, and a final payment is saved.
    ''' </summary>
    Public Shared Sub RepairBill()
        Dim F As Frm_RepairOrder = Screen(Of Frm_RepairOrder)()
        Tap(F.Tb_Add)
        ' Typing 2 and pressing Enter loads repair order 2, and its product and advance are
        ' printed.
        F.Txt_RO_No.Text = "2"
        Key(F.Txt_RO_No, Chr(13))
        Console.WriteLine("RO: " & F.Txt_ProductName.Text & " " & F.Txt_PaidAdvance.Text)
        ' The final payment of 2000 is saved as a bill; the Fact finds it under voucher type 505.
        F.Txt_PaidFinal.Text = "2000"
        Tap(F.Tb_Save)
        Console.WriteLine("BALANCE: " & F.Txt_Balance.Text)
    End Sub

    ''' <summary>
    ''' Picture rows, then detail lines, then the orders of both laptops are deleted, children
    ''' before their parents. The repairer is a party of list 555, the one the sourcing dialog
    ''' picks. Counting from First covers only this run's orders.
    ''' </summary>
    <Fact>
    Public Sub RepairOrderWithSourcingIsSavedFoundPrintedDeletedAndBilled()
        Scalar("delete from repairorder_pic where repairorder_id in (select repairorder_Id from repairorder where ProductName in ('Laptop A','Laptop B'))")
        Scalar("delete from repairorder_d where repairorderM_id in (select repairorder_Id from repairorder where ProductName in ('Laptop A','Laptop B'))") : Scalar("delete from repairorder where ProductName in ('Laptop A','Laptop B')")
        Party(551, "Party One")
        Party(551, "Party Two")
        Party(555, "Repairer One")
        Dim First As Long = NextId("repairorder", "repairorder_Id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Repair Orders", "call", "TradesTests.RepairOrders", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("SOURCED: 2,000.00", Output)
        Assert.Contains("FOUND: Laptop B 1,200.00 Party Two", Output)
        Assert.Contains("REPORT: Dsr_SaleTaxInvoicePrint_CW_RO", Output)
        Assert.Contains("RESULTS: 2", Output)
        ' From First onward one order is left, Laptop B, with one detail line, the 1,200 that
        ' survived the edit.
        Assert.Equal(1, CInt(Scalar("select count(*) from repairorder where repairorder_Id>=@p0", First)))
        Assert.Equal(1, CInt(Scalar("select count(*) from repairorder_d where repairorderM_id>=@p0", First)))
        Assert.Equal("no power, fan noise", Scalar("select problem from repairorder where repairorder_Id>=@p0", First))
        ' The deleted first order took both picture rows and both uploaded files with it.
        Assert.Equal(0, CInt(Scalar("select count(*) from repairorder_pic where repairorder_id>=@p0", First)))
        Assert.False(IO.File.Exists("/srv/dornemex-ftp/attachments/ro-" & Database & "-1.txt") OrElse IO.File.Exists("/srv/dornemex-ftp/attachments/ro-" & Database & "-2.txt"))
        ' A second run, the bill screen, works on the order the first run left.
        Output = Run("login", "admin", "admin", "open", "Repair Bills", "call", "TradesTests.RepairBill", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("RO: Laptop B", Output)
        Assert.Equal(2000D, CDec(Scalar("select repair_finalpaid from repairorder where vouchertype_id=505 and repairorder_Id>=@p0", First)))
    End Sub
    ' Find shows the list page; the Status page then clicked shows in place of the entry.
    Public Shared Sub RepairOrderFound()
        ' Saves one order, finds it, and records which page the screen then shows. It then selects
        ' the status tab.
        Dim F As Frm_RepairOrder = Screen(Of Frm_RepairOrder)()
        Tap(F.Tb_Add)
        F.SlcMultiCombo_SelectCustomer.MyId = IdOf("Party One") : F.SlcMultiCombo_SelectCustomer.MyText = "Party"
        F.Txt_ProductName.Text = "Laptop A" : F.Txt_Problem.Text = "no power"
        Tap(F.Tb_Save)
        AnswerInput("1")
        Tap(F.Tb_find)
        ' After Find the Fact expects Tab_mainList selected, the results grid visible and the
        ' entry field hidden. ?. keeps a missing tab from throwing.
        Console.WriteLine("FOUND: " & F.Txt_ProductName.Text & " ON " & F.Tab_Main.SelectedTab?.Name & " " & F.Grd_Results.Visible & " " & F.Txt_ProductName.Visible)
        ' Selecting the status tab in code, followed by a pump, must show it in place of the entry
        ' page (STATUS: True False).
        F.Tab_Main.SelectedTab = F.Tab_mainStatus : Pump()
        Console.WriteLine("STATUS: " & F.Tab_mainStatus.Visible & " " & F.Txt_ProductName.Visible)
    End Sub

    <Fact>
    Public Sub RepairOrderFindShowsTheListAndTheClickedTab()
        Scalar("delete from repairorder_d where repairorderM_id in (select repairorder_Id from repairorder where ProductName in ('Laptop A','Laptop B'))") : Scalar("delete from repairorder where ProductName in ('Laptop A','Laptop B')")
        Party(551, "Party One")
        Dim Output As String = Run("login", "admin", "admin", "open", "Repair Orders", "call", "TradesTests.RepairOrderFound", "quit")
        Assert.Contains("FOUND: Laptop A ON Tab_mainList True False", Output)
        Assert.Contains("STATUS: True False", Output)
    End Sub
    ' ---- Shipments ----
    ' Two shipments entered and saved, as a user does.
    Private Shared Sub EnterShipments(ByVal F As Frm_ShipmentCollection)
        For Each P In {New With {.Packet = "ORD-9001", .Consignee = "Ali", .Amount = "2500", .Wt = "0.5"},
                       New With {.Packet = "ORD-9002", .Consignee = "Sara", .Amount = "1800", .Wt = "1.25"}}
            Tap(F.Tb_Add)
            ' The shipper is the shop party; its name and phone are typed as well.
            F.SlcMultiCombo_Shipper.MyId = IdOf("Shop One") : F.SlcMultiCombo_Shipper.MyText = "Shop One"
            F.Txt_ShipperName.Text = "Shop One" : F.Txt_ShipperPhone.Text = "03001234567"
            ' The city and country combos get fixed ids together with their names.
            F.SlcMultiCombo_ShipperCity.MyId = "5051" : F.SlcMultiCombo_ShipperCity.MyText = "Karachi"
            F.Txt_ConsigneeName.Text = P.Consignee : F.Txt_ConsigneePhone.Text = "03017654321"
            F.Txt_ConsigneeAddress.Text = "Street 1"
            F.SlcMultiCombo_ConsigneeCity.MyId = "5052" : F.SlcMultiCombo_ConsigneeCity.MyText = "Lahore"
            F.SlcMultiCombo_ConsigneeCountry.MyId = "5061" : F.SlcMultiCombo_ConsigneeCountry.MyText = "Pakistan"
            ' Packet id, cash to collect and weight. The second shipment's 1800 is the amount the
            ' Fact reads back.
            F.Txt_PacketId.Text = P.Packet : F.Txt_BookedPacketCollectAmount.Text = P.Amount
            F.Txt_BookedPacketWeight.Text = P.Wt : F.Txt_Pieces.Text = "1"
            F.Cmb_ShipmentType.SelectedValue = 5031
            ' The courier is picked by its text, which must match the Courier One party the Fact
            ' made.
            Pick(F.Cmb_CourierCompanySentVia, "Courier One")
            Tap(F.Tb_Save)
        Next
    End Sub

    ''' <summary>
    ''' Two shipments are entered and one is edited. The shown packet is booked, synced, marked
    ''' delivered by the courier and synced again. The list is then searched, invoiced and paid, and
    ''' the first shipment is deleted.
    ''' </summary>
    Public Shared Sub Shipments()
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        EnterShipments(F)
        ' Edits the shipment shown after entry, the second one (Sara).
        Tap(F.Tb_Edit)
        F.Txt_Remarks.Text = "fragile"
        Tap(F.Tb_Save)
        ' Book the shown packet with the courier and sync its status.
        Tap(F.tb_Upload)
        ' Upload has just booked the shown packet. The sync is expected to give a tracking id
        ' starting with LE and the status 'Consignment Booked'.
        Tap(F.Tb_UpdateDeliveryStatus)
        Console.WriteLine("BOOKED: " & F.Txt_CourierTrackingId.Text.StartsWith("LE") & " " & F.Txt_DeliveryStatus.Text)
        ' The courier delivers it; its status is synced again.
        Call New Net.WebClient().DownloadString(Global.DORNEMEX.My.Settings.CourierService_Url.Replace("webservice/", "deliver/") & F.Txt_CourierTrackingId.Text)
        ' The request above goes to the courier service's deliver path for this tracking id, built
        ' from the configured web service address. The Fact expects this sync to read Delivered.
        Tap(F.Tb_UpdateDeliveryStatus)
        Console.WriteLine("SYNCED: " & F.Txt_DeliveryStatus.Text)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_PacketId.Text & " " & F.SlcMultiCombo_ConsigneeCity.MyText)
        ' The answer 2 finds Sara's shipment, with the fragile remark.
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_ConsigneeName.Text & " " & F.Txt_Remarks.Text)
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Invoice the ticked shipments.
        Tap(F.Tb_ActionSelectAll)
        ' All listed shipments are ticked and invoiced. The Fact expects the invoice number to be
        ' one above the highest before the run.
        Tap(F.Tb_ActionMakeInvoiceSelected)
        ' The courier's payment and charges of the ticked (delivered) shipments.
        Tap(F.Tb_ActionSelectAll)
        ' Ticking all again and updating the courier's payment is expected to leave the surviving
        ' shipment's receipt status Paid.
        Tap(F.Tb_SelectedUpdateCourierChq)
        Tap(F.Move_First)
        ' The first shipment, ORD-9001, is deleted, leaving ORD-9002 and its 1800.
        Tap(F.Tb_Delete)
        Console.WriteLine("AFTER DELETE: " & F.Txt_PacketId.Text)
    End Sub

    ''' <summary>
    ''' Earlier shipments of the shop party (list 562) are deleted first. The shop gets a ref and
    ''' the courier an API key, password and manual connection flag before the booking runs.
    ''' ifnull(max(Invoice_No),0)+1 gives 1 when voucher type 502 has no shipments yet.
    ''' </summary>
    <Fact>
    Public Sub ShipmentIsAddedEditedFoundSearchedAndDeleted()
        Scalar("delete from couriershipments where shipper_id in (select customer_id from customers where vouchertype_id=562 and customer_name='Shop One')")
        Dim Shop As Long = Party(562, "Shop One")
        Dim Courier As Long = Party(557, "Courier One")
        Scalar("update customers set ref='7' where customer_id=@p0", Shop)
        Scalar("update customers set API_Key='K1', API_Password='P1', API_ManualConnected='1' where customer_id=@p0", Courier)
        Dim Invoice As Long = CLng(Scalar("select ifnull(max(Invoice_No),0)+1 from couriershipments where vouchertype_id=502"))
        Dim Output As String = Run("login", "admin", "admin", "open", "Shipments", "call", "TradesTests.Shipments", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Uploaded successfully", Output)
        Assert.Contains("BOOKED: True Consignment Booked", Output)
        Assert.Contains("SYNCED: Delivered", Output)
        Assert.Equal("Paid", Scalar("select receipt_status from couriershipments where shipper_id=@p0", Shop))
        Assert.Equal(Invoice, CLng(Scalar("select Invoice_No from couriershipments where shipper_id=@p0", Shop)))
        Assert.Contains("FIRST: ORD-9001 Lahore", Output)
        Assert.Contains("FOUND: Sara fragile", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from couriershipments where shipper_id=@p0", Shop)))
        Assert.Equal("ORD-9002", Scalar("select CollectPacket_Id from couriershipments where shipper_id=@p0", Shop))
        Assert.Equal(1800D, CDec(Scalar("select CollectedAmount from couriershipments where shipper_id=@p0", Shop)))
    End Sub
    ' The results scrolled right to their end (the scroll bar's thumb dragged), then
    ' Show Results pressed again.
    Public Shared Sub ShipmentsScrolledRight()
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        EnterShipments(F)
        ' The list tab is brought up and pumped, so the grid is laid out before it is searched and
        ' scrolled.
        F.Tab_Main.SelectedTab = F.Tab_mainList : Pump()
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        ' DataGridView keeps its horizontal scroll bar in a non-public property, which is read
        ' here by reflection.
        Dim Bar As ScrollBar = GetType(DataGridView).GetProperty("HorizontalScrollBar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F.Grd_Results)
        ' A user's drag reaches at most Maximum - LargeChange + 1, so this puts the thumb at the
        ' right end. For example, Maximum 1000 and LargeChange 200 give 800.
        Bar.Value = Bar.Maximum - Bar.LargeChange
        ' Setting Value raises ValueChanged but not Scroll, so the protected OnScroll is invoked
        ' with ThumbPosition, the event a released drag raises.
        GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, Bar.Value)})
        Pump()
        ' Showing the results again from the scrolled position must not end in an unhandled
        ' exception. The Fact checks for UNHANDLED and for both rows.
        Press(F.Cmd_ShowResults)
        Pump()
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
    End Sub

    <Fact>
    Public Sub ShipmentResultsScrolledRightAreShownAgain()
        Scalar("delete from couriershipments where shipper_id in (select customer_id from customers where vouchertype_id=562 and customer_name='Shop One')")
        Party(562, "Shop One")
        Party(557, "Courier One")
        Dim Output As String = Run("login", "admin", "admin", "open", "Shipments", "call", "TradesTests.ShipmentsScrolledRight", "quit")
        Assert.DoesNotContain("UNHANDLED", Output)
        Assert.Contains("RESULTS: 2", Output)
    End Sub
    ' Both shipments booked with the courier in one run, then the last one's status synced.
    Public Shared Sub TwoBookingsThenSync()
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        EnterShipments(F)
        ' Each packet is found by its number and uploaded, so two bookings happen in one run; the
        ' second stays shown.
        For Each No In {"1", "2"}
            AnswerInput(No)
            Tap(F.Tb_find)
            Tap(F.tb_Upload)
        Next
        ' This sync is for packet 2. The Fact expects its success message and no sync error.
        Tap(F.Tb_UpdateDeliveryStatus)
        Console.WriteLine("SYNCED: " & F.Txt_DeliveryStatus.Text)
    End Sub

    <Fact>
    Public Sub StatusIsSyncedAfterTwoBookingsInOneRun()
        Scalar("delete from couriershipments where shipper_id in (select customer_id from customers where vouchertype_id=562 and customer_name='Shop One')")
        Dim Shop As Long = Party(562, "Shop One")
        Dim Courier As Long = Party(557, "Courier One")
        Scalar("update customers set ref='7' where customer_id=@p0", Shop)
        Scalar("update customers set API_Key='K1', API_Password='P1', API_ManualConnected='1' where customer_id=@p0", Courier)
        Dim Output As String = Run("login", "admin", "admin", "open", "Shipments", "call", "TradesTests.TwoBookingsThenSync", "quit")
        Assert.DoesNotContain("Wt/Status Sync Error", Output)
        Assert.Contains("MSG: Status sync successfully", Output)
        Assert.Contains("SYNCED: Consignment Booked", Output)
    End Sub
    ' The shown packet's status synced twice before it is booked (the courier has no such
    ' packet), then it is booked and synced twice while the courier's word names no delivery
    ' status of the list; then the other packet is booked.
    Public Shared Sub BookingsAfterFailedSyncs()
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        EnterShipments(F)
        ' On the first pass, two syncs of the unbooked packet, which the courier does not know,
        ' are followed by its upload. On the second pass the now booked packet is synced twice,
        ' while the Fact's renamed status list has no name matching the courier's word.
        For Each Booked In {False, True}
            Tap(F.Tb_UpdateDeliveryStatus)
            Tap(F.Tb_UpdateDeliveryStatus)
            If Not Booked Then Tap(F.tb_Upload)
        Next
        Tap(F.Move_First)
        ' Move_First shows the other packet, which is then booked. The Fact counts two LE tracking
        ' ids.
        Tap(F.tb_Upload)
    End Sub

    <Fact>
    Public Sub PacketsAreBookedAfterFailedStatusSyncs()
        Scalar("delete from couriershipments where shipper_id in (select customer_id from customers where vouchertype_id=562 and customer_name='Shop One')")
        Dim Shop As Long = Party(562, "Shop One")
        Dim Courier As Long = Party(557, "Courier One")
        Scalar("update customers set ref='7' where customer_id=@p0", Shop)
        Scalar("update customers set API_Key='K1', API_Password='P1', API_ManualConnected='1' where customer_id=@p0", Courier)
        ' The delivery status list names the courier's "Consignment Booked" otherwise.
        Scalar("update customer_type set customertype_name='Booked' where customertype_id=5041")
        Dim Output As String
        ' The rename is undone in Finally, even when Run throws, so later runs see the status list
        ' as it was.
        Try
            Output = Run("login", "admin", "admin", "open", "Shipments", "call", "TradesTests.BookingsAfterFailedSyncs", "quit")
        Finally
            Scalar("update customer_type set customertype_name='Consignment Booked' where customertype_id=5041")
        End Try
        ' Output is assigned inside the Try, so these assertions run only after a normal return.
        Assert.Contains("Wt/Status Sync Error", Output)
        Assert.Equal(2, CInt(Scalar("select count(*) from couriershipments where shipper_id=@p0 and CourierTracking_Id like 'LE%'", Shop)))
    End Sub
    ' A shipment saved with neither shipper nor consignee city picked.
    Public Shared Sub ShipmentWithoutCities()
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        Tap(F.Tb_Add)
        ' Only a consignee name, a packet id, a type and a courier are given: no shipper, cities
        ' or country.
        F.Txt_ConsigneeName.Text = "No City" : F.Txt_PacketId.Text = "ORD-9100"
        F.Cmb_ShipmentType.SelectedValue = 5031
        Pick(F.Cmb_CourierCompanySentVia, "Courier One")
        Tap(F.Tb_Save)
    End Sub

    <Fact>
    Public Sub ShipmentWithoutCitiesIsSaved()
        Scalar("delete from couriershipments where CollectPacket_Id='ORD-9100'")
        Party(557, "Courier One")
        Run("login", "admin", "admin", "open", "Shipments", "call", "TradesTests.ShipmentWithoutCities", "quit")
        ' The count is read and the row deleted before asserting, so a failing assertion does not
        ' leave the packet behind for the next run.
        Dim Saved As Integer = CInt(Scalar("select count(*) from couriershipments where CollectPacket_Id='ORD-9100'"))
        Scalar("delete from couriershipments where CollectPacket_Id='ORD-9100'")
        Assert.Equal(1, Saved)
    End Sub
    ' The shown packet's consignee, address and remarks edited to hold "&", "+" and "#", then
    ' the packet booked with the courier and its status synced.
    Public Shared Sub ShipmentWithSignsBooked()
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        EnterShipments(F)
        Tap(F.Tb_Edit)
        ' The ampersand, hash and plus signs go into the fields the courier receives; the remark
        ' carries a sign too.
        F.Txt_ConsigneeName.Text = "Sara & Sons"
        F.Txt_ConsigneeAddress.Text = "House #5, Street 1+2"
        F.Txt_Remarks.Text = "Glass & china"
        Tap(F.Tb_Save)
        Tap(F.tb_Upload)
        Tap(F.Tb_UpdateDeliveryStatus)
        Console.WriteLine("BOOKED: " & F.Txt_CourierTrackingId.Text.StartsWith("LE") & " " & F.Txt_DeliveryStatus.Text)
    End Sub

    <Fact>
    Public Sub ShipmentWithSignsIsBookedAsEntered()
        Scalar("delete from couriershipments where shipper_id in (select customer_id from customers where vouchertype_id=562 and customer_name='Shop One')")
        Dim Shop As Long = Party(562, "Shop One")
        Dim Courier As Long = Party(557, "Courier One")
        Scalar("update customers set ref='7' where customer_id=@p0", Shop)
        Scalar("update customers set API_Key='K1', API_Password='P1', API_ManualConnected='1' where customer_id=@p0", Courier)
        Dim Output As String = Run("login", "admin", "admin", "open", "Shipments", "call", "TradesTests.ShipmentWithSignsBooked", "quit")
        Assert.Contains("MSG: Uploaded successfully", Output)
        Assert.Contains("BOOKED: True Consignment Booked", Output)
        ' The courier's booking slip shows what it received.
        Dim Slip As String = New Net.WebClient().DownloadString(CStr(Scalar("select slip_link from couriershipments where shipper_id=@p0 and CollectPacket_Id='ORD-9002'", Shop)))
        ' In the HTML an ampersand appears as &amp;, while # and + appear as they are, so each
        ' value reached the courier unchanged.
        Assert.Contains("<td>consignment_name_eng</td><td>Sara &amp; Sons</td>", Slip)
        Assert.Contains("<td>consignment_address</td><td>House #5, Street 1+2</td>", Slip)
        Assert.Contains("<td>special_instructions</td><td>Glass &amp; china</td>", Slip)
    End Sub
    ' The courier cannot be reached (its address answers nothing) when the shown packet is booked.
    Public Shared Sub ShipmentBookedWhileCourierUnreachable()
        Dim F As Frm_ShipmentCollection = Screen(Of Frm_ShipmentCollection)()
        EnterShipments(F)
        ' Only the in-memory setting of this child run is changed, before the upload; it is not
        ' saved.
        Global.DORNEMEX.My.Settings("CourierMerchantApi_Url") = "http://127.0.0.1:1/courier/api/"
        Tap(F.tb_Upload)
        ' The tracking id stays 0 after the failed booking.
        Console.WriteLine("TRACKING: " & F.Txt_CourierTrackingId.Text)
    End Sub

    <Fact>
    Public Sub BookingWhileCourierUnreachableReportsTheError()
        Scalar("delete from couriershipments where shipper_id in (select customer_id from customers where vouchertype_id=562 and customer_name='Shop One')")
        Dim Shop As Long = Party(562, "Shop One")
        Dim Courier As Long = Party(557, "Courier One")
        Scalar("update customers set API_Key='K1', API_Password='P1', API_ManualConnected='1' where customer_id=@p0", Courier)
        Dim Output As String = Run("login", "admin", "admin", "open", "Shipments", "call", "TradesTests.ShipmentBookedWhileCourierUnreachable", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.DoesNotContain("UNHANDLED", Output)
        ' The error names the shown packet, ORD-9002, the second one entered.
        Assert.Contains("MSG: Error at Packet Id: ORD-9002", Output)
        Assert.Contains("TRACKING: 0", Output)
    End Sub
    ' ---- Complaints ----
    Public Shared Sub Complaints()
        Dim F As Frm_Complain = Screen(Of Frm_Complain)()
        ' Saving without a customer is refused.
        Tap(F.Tb_Add)
        ' Right after Add, the first technician combo and the how-solved combo must both be
        ' reachable by scrolling the flow panel.
        Console.WriteLine("IN SIGHT: " & InSight(F.FlowLayoutPanel1, F.Cmb_Technician1) & " " & InSight(F.FlowLayoutPanel1, F.Cmb_HowComplainSolved))
        ' Saved with no customer: refused with 'Select a customer', and the entry stays open for
        ' the first pass of the loop.
        Tap(F.Tb_Save)
        For Each C In {New With {.Cust = "Customer A", .Nature = 5071, .Detail = "AC not starting"},
                       New With {.Cust = "Customer B", .Nature = 5072, .Detail = "Fan noise"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.SlcMultiCombo_Customer.MyId = IdOf(C.Cust) : F.SlcMultiCombo_Customer.MyText = C.Cust
            ' Each combo's list is filled by its DropDown handler, so it is dropped before its
            ' value is set.
            Drop(F.Cmb_LetterHead) : F.Cmb_LetterHead.SelectedValue = 1
            Drop(F.Cmb_NatureOfComplain) : F.Cmb_NatureOfComplain.SelectedValue = C.Nature
            Drop(F.Cmb_Technician1) : Pick(F.Cmb_Technician1, "Tech One")
            Drop(F.Cmb_Technician2) : Pick(F.Cmb_Technician2, "Tech Two")
            Drop(F.Cmb_HowComplainSolved) : F.Cmb_HowComplainSolved.SelectedValue = 5081
            F.Cmb_Priority.Text = "High"
            F.Txt_ComplainDetail.Text = C.Detail
            Tap(F.Tb_Save)
        Next
        Tap(F.Tb_Edit)
        ' A remark typed during an edit and then reverted must vanish. It is printed between
        ' brackets so that an empty value is visible.
        F.Txt_Remarks.Text = "not kept"
        Tap(F.Tb_Revert)
        Console.WriteLine("REVERTED: [" & F.Txt_Remarks.Text & "]")
        Tap(F.Tb_Edit)
        ' The second complaint, Customer B's, is edited for real; the Fact reads its remarks back.
        F.Txt_Remarks.Text = "call first"
        Tap(F.Tb_Save)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_ComplainDetail.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Tab_Main.SelectedTab = F.TabMain_List
        ' With the solved filter ALL, both complaints are listed.
        F.Cmb_ComplainSolvedFind.Text = "ALL"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Setting the Selected cell ticks row 0. Visited then marks it, Customer A's complaint
        ' according to the Fact.
        F.Grd_Results.Rows(0).Cells("Selected").Value = 1
        Tap(F.Tb_ActionVisited)
        ' The results are shown again after each action, so the rows reflect it before the next
        ' tick.
        Press(F.Cmd_ShowResults)
        F.Grd_Results.Rows(1).Cells("Selected").Value = 1
        ' Row 1, Customer B's, is ticked, and Solved opens the solved panel.
        Tap(F.Tb_ActionSolved)
        Tap(F.Tb_SolvedCancel)
        ' Cancel hides the panel and enables the result actions again (CANCELLED: False True).
        Console.WriteLine("CANCELLED: " & F.Panel_Solved.Visible & " " & F.tb_ResultActions.Enabled)
        Tap(F.Tb_ActionSolved)
        Console.WriteLine("PANEL: " & F.Panel_Solved.Visible)
        Drop(F.Cmb_HowComplainSolvedList)
        ' Opened again, the how-solved list is filled and a way is chosen. OK then closes the
        ' panel, and the Fact finds B's complaint solved.
        F.Cmb_HowComplainSolvedList.SelectedValue = 5082
        Tap(F.Tb_SolvedOK)
        Console.WriteLine("PANEL: " & F.Panel_Solved.Visible)
        Press(F.Cmd_ShowResults)
        F.Grd_Results.Rows(0).Cells("Selected").Value = 1
        ' SMS for the ticked row. The Fact expects two sms rows for the two cell numbers.
        Tap(F.Tb_ActionSMS)
    End Sub

    ''' <summary>
    ''' Complaints of both customers and sms rows for their numbers are cleared first. Party is
    ''' called inside the update, so each customer exists before its building and cell number are
    ''' set. The sms rows are matched on those numbers.
    ''' </summary>
    <Fact>
    Public Sub ComplaintIsRegisteredRevertedVisitedSolvedAndQueuedForSms()
        Scalar("delete from complain_m where customer_id in (select customer_id from customers where vouchertype_id=551 and customer_name in ('Customer A','Customer B'))") : Scalar("delete from sms where number in ('03001112223','03004445556')")
        For Each P In {New With {.Name = "Customer A", .Cell = "03001112223"}, New With {.Name = "Customer B", .Cell = "03004445556"}}
            Scalar("update customers set building_id=5091, customer_cellno=@p1 where customer_id=@p0", Party(551, P.Name), P.Cell)
        Next
        Party(564, "Tech One")
        Party(564, "Tech Two")
        Dim A As String = IdOf("Customer A"), B As String = IdOf("Customer B")
        Dim Output As String = Run("login", "admin", "admin", "open", "Complaints", "call", "TradesTests.Complaints", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Select a customer", Output)
        Assert.Contains("IN SIGHT: True True", Output)
        Assert.Contains("REVERTED: []", Output)
        Assert.Contains("FIRST: AC not starting", Output)
        Assert.Contains("REPORT: Dsr_ComplainTokenGARRETO", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Contains("CANCELLED: False True", Output)
        Assert.Contains("PANEL: True", Output)
        Assert.Contains("PANEL: False", Output)
        Assert.Equal(2, CInt(Scalar("select count(*) from complain_m where customer_id in (@p0,@p1)", A, B)))
        Assert.Equal("call first", Scalar("select Remarks from complain_m where customer_id=@p0", B))
        Assert.Equal(1, CInt(Scalar("select Visited from complain_m where customer_id=@p0", A)))
        Assert.Equal(1, CInt(Scalar("select Solved from complain_m where customer_id=@p0", B)))
        Assert.Equal(2, CInt(Scalar("select count(*) from sms where number in ('03001112223','03004445556')")))
    End Sub
    ' A complaint not yet forwarded nor solved (no technician, no way solved, a customer with no
    ' building) is listed among the unsolved ones.
    Public Shared Sub OpenComplaint()
        Dim F As Frm_Complain = Screen(Of Frm_Complain)()
        Tap(F.Tb_Add)
        F.SlcMultiCombo_Customer.MyId = IdOf("Customer C") : F.SlcMultiCombo_Customer.MyText = "Customer C"
        Drop(F.Cmb_LetterHead) : F.Cmb_LetterHead.SelectedValue = 1
        Drop(F.Cmb_NatureOfComplain) : F.Cmb_NatureOfComplain.SelectedValue = 5071
        F.Txt_ComplainDetail.Text = "No cooling"
        Tap(F.Tb_Save)
        F.Tab_Main.SelectedTab = F.TabMain_List
        ' The filter No lists the unsolved complaints. The output line joins every listed Party
        ' value, and the Fact only needs Customer C among them.
        F.Cmb_ComplainSolvedFind.Text = "No"
        Press(F.Cmd_ShowResults)
        Console.WriteLine("UNSOLVED: " & String.Join(",", F.Grd_Results.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("Party").Value)))
    End Sub

    ''' <summary>
    ''' Party comes first so that Customer C's id is kept, then any old complaint of that customer
    ''' is removed.
    ''' </summary>
    <Fact>
    Public Sub ComplaintWithoutTechnicianIsListedAsUnsolved()
        Party(551, "Customer C")
        Scalar("delete from complain_m where customer_id=@p0", IdOf("Customer C"))
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Complaints", "call", "TradesTests.OpenComplaint", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Equal(1, CInt(Scalar("select count(*) from complain_m where customer_id=@p0", IdOf("Customer C"))))
            Assert.Matches("UNSOLVED: .*Customer C", Output)
        Finally
            ' The complaint goes, so the other complaint tests list only their own.
            Scalar("delete from complain_m where customer_id=@p0", IdOf("Customer C"))
        End Try
    End Sub
    ' ---- A courier's API account on the customer screen ----
    Public Shared Sub ShowApiPanel()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        F.Tab_Main.SelectedTab = F.Tab_Setup
        ' The setup row whose first cell reads API_Visible has its second cell made current before
        ' the double-click.
        F.Grd_Setup.CurrentCell = F.Grd_Setup.Rows.Cast(Of DataGridViewRow).First(Function(R) CStr(R.Cells(0).Value) = "API_Visible").Cells(1)
        ' The double-click asks for a value, and 1 is given. The Fact sets the value back to 0
        ' afterwards.
        AnswerInput("1")
        ' OnDoubleClick is protected on Control and is raised on the grid by reflection.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.Grd_Setup, {EventArgs.Empty})
        Pump(0.5)
        ' The screen is closed, so the script's second open makes a new one.
        F.Close()
    End Sub

    Public Shared Sub ApiPanel()
        Dim F As Frm_Customers3 = Screen(Of Frm_Customers3)()
        ' The API panel must be visible and, once the flow panel is scrolled to it, wholly in
        ' sight.
        Console.WriteLine("API IN SIGHT: " & F.Tlp_API.Visible & " " & InSight(F.FlowLayoutPanel1, F.Tlp_API))
    End Sub

    ''' <summary>
    ''' One run opens Customers twice: first to change the setting, then to look for the panel in a
    ''' freshly opened screen. Finally sets API_Visible back to 0 for voucher type 140, even when an
    ''' assertion fails.
    ''' </summary>
    <Fact>
    Public Sub CourierApiPanelComesIntoSight()
        Try
            Dim Output As String = Run("login", "admin", "admin", "open", "Customers", "call", "TradesTests.ShowApiPanel", "open", "Customers", "call", "TradesTests.ApiPanel", "quit")
            Assert.DoesNotContain("ERROR:", Output)
            Assert.Contains("API IN SIGHT: True True", Output)
        Finally
            Scalar("update vouchertype_cust set API_Visible=0 where vouchertype_id=140")
        End Try
    End Sub
    ' ---- Tenders ----
    Public Shared Sub Tenders()
        Dim F As Frm_Tender = Screen(Of Frm_Tender)()
        ' A tender without a customer and number is refused.
        Tap(F.Tb_Add)
        ' Saved empty: refused with 'Enter customer and tender no.'.
        Tap(F.Tb_Save)
        For Each T In {New With {.No = "T-100", .Cost = "1000", .Freight = "100"}, New With {.No = "T-200", .Cost = "2000", .Freight = "300"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.SlcMultiCombo_Customer.MyId = IdOf("Party One") : F.SlcMultiCombo_Customer.MyText = "Party One"
            F.Txt_TenderNo.Text = T.No : F.Txt_Ref.Text = "F-" & T.No : F.Txt_ItemDetail.Text = "Pumps"
            F.Txt_EstiCost.Text = T.Cost : F.Txt_EstiFreight.Text = T.Freight : F.Txt_ForexRate.Text = "280"
            F.Txt_CustomValuation.Text = "300000" : F.Txt_CustomDuty.Text = "30000" : F.Txt_SalesTax.Text = "54000"
            F.Txt_ContractPriceInclGST.Text = "500000" : F.Txt_ContractPriceGST.Text = "76271"
            Tap(F.Tb_Save)
        Next
        ' For the last tender: 2000 + 300 = 2,300 in foreign currency, × 280 = 644,000 local.
        ' Adding duty 30,000 and sales tax 54,000 gives a landed cost of 728,000, and 674,000
        ' without the tax. The contract price without GST is 500,000 - 76,271 = 423,729.
        Console.WriteLine("COSTING: " & F.Txt_CF_Forex.Text & " | " & F.Txt_CF_Local.Text & " | " & F.Txt_LandedCost.Text & " | " & F.Txt_LandedCostExGST.Text & " | " & F.Txt_ContractPriceExclGST.Text)
        Tap(F.Tb_Edit)
        F.Txt_Remarks.Text = "revised"
        Tap(F.Tb_Save)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_TenderNo.Text)
        Tap(F.Move_Next)
        ' Move_Next from T-100 shows T-200 with the remark saved by the edit.
        Console.WriteLine("NEXT: " & F.Txt_TenderNo.Text & " " & F.Txt_Remarks.Text)
        AnswerInput("1")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_TenderNo.Text)
        ' The pictures panel must be scrollable fully into sight within the flow panel.
        Console.WriteLine("PICS IN SIGHT: " & InSight(F.FlowLayoutPanel1, F.Panel_Pics))
        Attachments(F.Grd_Pics, F.Tb_PicsAdd, F.Tb_PicsDownload, F.Tb_PicsDelete)
        ' The file named by a tenders_pic row is looked for on the FTP tree.
        Console.WriteLine("PICTURE ON FTP: " & IO.File.Exists("/srv/dornemex-ftp/attachments/" & Scalar("select pic_filename from tenders_pic")))
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes the found tender, T-100. The Fact then expects no picture rows from First on,
        ' and T-200 left with its landed cost.
        Tap(F.Tb_Delete)
    End Sub

    ''' <summary>
    ''' Pictures are deleted before the tenders they belong to. First is the id of T-100, the first
    ''' tender saved, which the printed selection formula names.
    ''' </summary>
    <Fact>
    Public Sub TenderIsEnteredCostedFoundPrintedAndDeleted()
        Scalar("delete from tenders_pic where tender_id in (select tender_id from tenders where tender_no in ('T-100','T-200'))") : Scalar("delete from tenders where tender_no in ('T-100','T-200')")
        Party(551, "Party One")
        Dim First As Long = NextId("tenders", "tender_id")
        Dim File As String = AttachmentFile()
        Dim Output As String = Run("login", "admin", "admin", "open", "Tenders", "call", "TradesTests.Tenders", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Enter customer and tender no.", Output)
        Assert.Contains("COSTING: 2,300.00 | 644,000.00 | 728,000.00 | 674,000.00 | 423,729.00", Output)
        Assert.Contains("FIRST: T-100", Output)
        Assert.Contains("NEXT: T-200 revised", Output)
        Assert.Contains("FOUND: T-100", Output)
        Assert.Contains("PICS IN SIGHT: True", Output)
        Assert.Contains("REPORT: Dsr_Tender | {tenders.tender_id} = " & First, Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from tenders where tender_no in ('T-100','T-200')")))
        Assert.Equal(728000D, CDec(Scalar("select LandedCost from tenders where tender_no='T-200'")))
        Assert.Contains("ATTACHMENTS: True 1", Output)
        Assert.Contains("PICTURE ON FTP: True", Output)
        Assert.Equal("scan", IO.File.ReadAllText(File & ".back"))
        Assert.Equal(0, CInt(Scalar("select count(*) from tenders_pic where tender_id>=@p0", First)))
    End Sub
    ' ---- Vehicle calibration charts ----
    Public Shared Sub CalibrationCharts()
        Dim F As Frm_Veh_CalibrationChart = Screen(Of Frm_Veh_CalibrationChart)()
        ' A chart without a vehicle is refused.
        Tap(F.Tb_Add)
        F.Txt_Calibration_Ref.Text = "C-1"
        ' A reference without a vehicle: refused with 'Invalid Data'.
        Tap(F.Tb_Save)
        For Each C In {New With {.Vehicle = "TLA-101", .Ref = "C-1", .Capacity = "40000"}, New With {.Vehicle = "TLB-202", .Ref = "C-2", .Capacity = "25000"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            ' The vehicle ids come from MakeVehicles. The text typed here is replaced by the
            ' screen's own after Refresh.
            F.SlcMultiCombo_Vehicle.MyId = IdOf(C.Vehicle) : F.SlcMultiCombo_Vehicle.MyText = "Vehicle " & C.Vehicle
            Drop(F.Cmb_LetterHead) : F.Cmb_LetterHead.SelectedValue = 1
            F.Txt_Calibration_Ref.Text = C.Ref : F.Txt_Calibration_At.Text = "Depot"
            F.Txt_calibrated_capacity.Text = C.Capacity : F.Txt_length_of_tank.Text = "9.5"
            Tap(F.Tb_Save)
        Next
        Tap(F.Move_First)
        Tap(F.Tb_Edit)
        F.Txt_calibrated_capacity.Text = "99999"
        ' Revert drops the 99999 and shows the saved 40000 again (40000.0000).
        Tap(F.Tb_Revert)
        Console.WriteLine("REVERTED: " & F.Txt_calibrated_capacity.Text)
        Tap(F.Tb_Edit)
        F.Txt_Vendor_Code.Text = "V-9"
        Tap(F.Tb_Save)
        ' After Refresh the vehicle combo shows the screen's own text, registration, make and
        ' model (TLB-202 Isuzu 2021), not the 'Vehicle ...' typed in.
        Tap(F.Tb_Refresh)
        Tap(F.Move_Last)
        Console.WriteLine("LAST: " & F.Txt_Calibration_Ref.Text & " " & F.SlcMultiCombo_Vehicle.MyText)
        AnswerInput("1")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_Calibration_Ref.Text & " " & F.Txt_Vendor_Code.Text)
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes the found chart, C-1, so only C-2 is left.
        Tap(F.Tb_Delete)
    End Sub

    ' Two vehicles for the charts, numbered as the program numbers vehicles (an earlier run's go
    ' first, with their charts); each id kept for the child runs (IdOf).
    Private Shared Sub MakeVehicles()
        ' Charts go before their vehicles; both are keyed by the test's references and
        ' registrations.
        Scalar("delete from veh_calibration_chart where Calibration_Ref in ('C-1','C-2')")
        Scalar("delete from vehicle where Reg in ('TLA-101','TLB-202')")
        Dim Id As Long = NextId("vehicle", "Vehicle_Id")
        ' One insert makes both vehicles with ids Id and Id + 1. Keep returns the id, so each call
        ' both stores it and passes it as a parameter.
        Scalar("insert into vehicle (Vehicle_Id, Reg, Make, Model, company_id, fiscalyear_id) values (@p0, 'TLA-101', 'Hino', '2020', 1, 1), (@p1, 'TLB-202', 'Isuzu', '2021', 1, 1)", Keep("TLA-101", Id), Keep("TLB-202", Id + 1))
    End Sub

    <Fact>
    Public Sub CalibrationChartIsEnteredRevertedBrowsedFoundAndDeleted()
        MakeVehicles()
        Dim Output As String = Run("login", "admin", "admin", "open", "Vehicle Calibration Charts", "call", "TradesTests.CalibrationCharts", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Invalid Data", Output)
        Assert.Contains("REVERTED: 40000.0000", Output)
        Assert.Contains("LAST: C-2 TLB-202 Isuzu 2021", Output)
        Assert.Contains("FOUND: C-1 V-9", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from veh_calibration_chart where Calibration_Ref in ('C-1','C-2')")))
        Assert.Equal("C-2", Scalar("select Calibration_Ref from veh_calibration_chart where Calibration_Ref in ('C-1','C-2')"))
    End Sub
    ' Two charts; the first edited and saved, then Move Last and Delete: the last chart goes.
    Public Shared Sub EditThenDeleteLast()
        Dim F As Frm_Veh_CalibrationChart = Screen(Of Frm_Veh_CalibrationChart)()
        For Each C In {New With {.Vehicle = "TLA-101", .Ref = "C-1"}, New With {.Vehicle = "TLB-202", .Ref = "C-2"}}
            Tap(F.Tb_Add)
            F.SlcMultiCombo_Vehicle.MyId = IdOf(C.Vehicle) : F.SlcMultiCombo_Vehicle.MyText = "Vehicle " & C.Vehicle
            Drop(F.Cmb_LetterHead) : F.Cmb_LetterHead.SelectedValue = 1
            F.Txt_Calibration_Ref.Text = C.Ref
            Tap(F.Tb_Save)
        Next
        Tap(F.Move_First)
        Tap(F.Tb_Edit)
        F.Txt_Vendor_Code.Text = "V-9"
        Tap(F.Tb_Save)
        ' After an edit of the first chart is saved, Move_Last must go to C-2. The delete then
        ' leaves C-1, which the Fact reads.
        Tap(F.Move_Last)
        Console.WriteLine("LAST: " & F.Txt_Calibration_Ref.Text)
        Tap(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub MoveLastAfterSavingAnEditShowsTheLastChart()
        MakeVehicles()
        Dim Output As String = Run("login", "admin", "admin", "open", "Vehicle Calibration Charts", "call", "TradesTests.EditThenDeleteLast", "quit")
        Assert.Contains("LAST: C-2", Output)
        Assert.Equal("C-1", Scalar("select Calibration_Ref from veh_calibration_chart where Calibration_Ref in ('C-1','C-2')"))
    End Sub
    ' ---- Vehicles ----
    Public Shared Sub Vehicles()
        Dim F As Frm_Vehicles = Screen(Of Frm_Vehicles)()
        ' A vehicle without a registration number is refused.
        Tap(F.Tb_Add)
        F.Txt_Make.Text = "Hino"
        ' A make without a registration: refused with 'Invalid Data'.
        Tap(F.Tb_Save)
        For Each V In {New With {.Reg = "TLA-101", .Make = "Hino", .Model = "2020"}, New With {.Reg = "TLB-202", .Make = "Isuzu", .Model = "2021"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.Txt_Reg.Text = V.Reg : F.Txt_Make.Text = V.Make : F.Txt_Model.Text = V.Model
            F.Txt_Chassis.Text = "CH-" & V.Reg : F.Txt_Loading_Capacity.Text = "40000"
            Tap(F.Tb_Save)
        Next
        ' Edits the vehicle shown after the loop, TLB-202, giving it an owner.
        Tap(F.Tb_Edit)
        F.Txt_Ownership_Name.Text = "Fleet Co."
        Tap(F.Tb_Save)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_Reg.Text)
        Tap(F.Move_Next)
        Console.WriteLine("NEXT: " & F.Txt_Reg.Text & " " & F.Txt_Ownership_Name.Text)
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        Tap(F.Move_First)
        ' Move_First shows TLA-101, which is deleted, leaving the Isuzu.
        Tap(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub VehicleIsAddedEditedBrowsedAndDeleted()
        Scalar("delete from vehicle where Reg in ('TLA-101','TLB-202')")
        Dim Output As String = Run("login", "admin", "admin", "open", "Vehicles", "call", "TradesTests.Vehicles", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Invalid Data", Output)
        Assert.Contains("FIRST: TLA-101", Output)
        Assert.Contains("NEXT: TLB-202 Fleet Co.", Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from vehicle where Reg in ('TLA-101','TLB-202')")))
        Assert.Equal("Isuzu", Scalar("select Make from vehicle where Reg in ('TLA-101','TLB-202')"))
    End Sub
    ' ---- Beam inward ----
    Public Shared Sub BeamInward()
        Dim F As Frm_BeamInward = Screen(Of Frm_BeamInward)()
        ' Without a beam the inward is refused.
        Tap(F.Tb_Add)
        F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
        ' A party without a beam: refused with the dropdown message.
        Tap(F.Tb_Save)
        For Each B In {New With {.Beam = "Beam 72in", .Width = "72", .Weight = "310.5", .Qty = "2"}, New With {.Beam = "Beam 60in", .Width = "60", .Weight = "280", .Qty = "3"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
            F.SlcMultiCombo_Beam.MyId = IdOf(B.Beam) : F.SlcMultiCombo_Beam.MyText = B.Beam
            F.Txt_BeamWidth.Text = B.Width : F.Txt_BeamWeight.Text = B.Weight : F.Txt_BeamQty.Text = B.Qty
            Tap(F.Tb_Save)
        Next
        Tap(F.Tb_Edit)
        ' The second inward's quantity becomes 4, which FOUND shows.
        F.Txt_BeamQty.Text = "4"
        Tap(F.Tb_Save)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_BeamWidth.Text & " " & F.SlcMultiCombo_Beam.MyText)
        ' The answer 2 finds the second inward, whose id First + 1 appears in the printed formula.
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_BeamQty.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes the found inward, leaving the 72-inch one.
        Tap(F.Tb_Delete)
    End Sub

    ''' <summary>
    ''' Beams are items of list 567. First is the first inward's id, and the second inward takes
    ''' First + 1.
    ''' </summary>
    <Fact>
    Public Sub BeamInwardIsAddedEditedFoundPrintedAndDeleted()
        Scalar("delete from beaminward where party_id" & OfParties)
        Party(551, "Party One")
        Items(567, "Beam 72in", "Beam 60in")
        Dim First As Long = NextId("beaminward", "beaminward_id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Beam Inward", "call", "TradesTests.BeamInward", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("FIRST: 72.0000 Beam 72in", Output)
        Assert.Contains("FOUND: 4.0000", Output)
        Assert.Contains("REPORT: Dsr_BeamInward | {beaminward.beaminward_id} = " & First + 1, Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from beaminward where party_id" & OfParties)))
        Assert.Equal(72D, CDec(Scalar("select beam_width from beaminward where party_id" & OfParties)))
    End Sub
    ' ---- Yarn inward ----
    Public Shared Sub YarnInward()
        Dim F As Frm_YarnInward = Screen(Of Frm_YarnInward)()
        ' Without a yarn count the inward is refused.
        Tap(F.Tb_Add)
        ' A party without a yarn count: refused with the dropdown message.
        F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
        Tap(F.Tb_Save)
        For Each Y In {New With {.Yarn = "20s Cotton", .Cone = "1.5", .Packing = "24", .Bags = "10"}, New With {.Yarn = "30s Cotton", .Cone = "2", .Packing = "20", .Bags = "5"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
            F.SlcMultiCombo_YarnCount.MyId = IdOf(Y.Yarn) : F.SlcMultiCombo_YarnCount.MyText = Y.Yarn
            F.SlcMultiCombo_YarnBrand.MyId = "5101" : F.SlcMultiCombo_YarnBrand.MyText = "Kohinoor"
            F.Cmb_Unit.SelectedIndex = 0
            F.Txt_ConeWt.Text = Y.Cone : F.Txt_BagPacking.Text = Y.Packing : F.Txt_Bags.Text = Y.Bags
            ' The total weight is computed as the fields are typed: 1.5 × 24 × 10 = 360 for the
            ' first inward, 2 × 20 × 5 = 200 for the second.
            Console.WriteLine("TOTAL: " & F.Txt_TotalWeight.Text)
            Tap(F.Tb_Save)
        Next
        Tap(F.Tb_Edit)
        ' Six bags on the second inward give 2 × 20 × 6 = 240, which FOUND prints.
        F.Txt_Bags.Text = "6"
        Tap(F.Tb_Save)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_Bags.Text & " " & F.SlcMultiCombo_YarnBrand.MyText)
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_TotalWeight.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes the found second inward, leaving the first with its 360.
        Tap(F.Tb_Delete)
    End Sub

    ''' <summary>
    ''' Yarn counts are items of list 568. As with the beams, the found second inward has id First +
    ''' 1.
    ''' </summary>
    <Fact>
    Public Sub YarnInwardIsWeighedAddedEditedFoundPrintedAndDeleted()
        Scalar("delete from yarninward where party_id" & OfParties)
        Party(551, "Party One")
        Items(568, "20s Cotton", "30s Cotton")
        Dim First As Long = NextId("yarninward", "yarninward_id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Yarn Inward", "call", "TradesTests.YarnInward", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("TOTAL: 360", Output)
        Assert.Contains("FIRST: 10.0000 Kohinoor", Output)
        Assert.Contains("FOUND: 240", Output)
        Assert.Contains("REPORT: Dsr_YarnInward | {yarninward.yarninward_id} = " & First + 1, Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from yarninward where party_id" & OfParties)))
        Assert.Equal(360D, CDec(Scalar("select total_weight from yarninward where party_id" & OfParties)))
    End Sub
    ' ---- Sizing work orders ----
    Public Shared Sub SizingWorkOrders()
        Dim F As Frm_SizingWorkOrder = Screen(Of Frm_SizingWorkOrder)()
        ' Without a beam stock the order is refused.
        Tap(F.Tb_Add)
        ' A party without a beam stock: refused with the dropdown message.
        F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
        Tap(F.Tb_Save)
        For Each W In {New With {.Length = "1200", .Ends = "3600"}, New With {.Length = "1500", .Ends = "4200"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
            ' The beam and yarn stock ids are the inward rows the Fact inserted, kept under the
            ' names beaminward and yarninward.
            F.SlcMultiCombo_BeamStock.MyId = IdOf("beaminward") : F.SlcMultiCombo_BeamStock.MyText = "Beam 1"
            F.SlcMultiCombo_YarnStock.MyId = IdOf("yarninward") : F.SlcMultiCombo_YarnStock.MyText = "Yarn 1"
            F.Txt_SizingLength.Text = W.Length : F.Txt_SizingEnds.Text = W.Ends : F.Txt_SizingWidth.Text = "72" : F.Txt_BeamQty.Text = "2"
            Tap(F.Tb_Save)
        Next
        Tap(F.Tb_Edit)
        F.Txt_BeamQty.Text = "3"
        Tap(F.Tb_Save)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        ' After Refresh the stock combos show a display number and an item name, such as '1 Beam
        ' 72in'.
        Console.WriteLine("FIRST: " & F.Txt_SizingEnds.Text & " | " & F.SlcMultiCombo_BeamStock.MyText & " | " & F.SlcMultiCombo_YarnStock.MyText)
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_BeamQty.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes the found second order, leaving one order for Party One.
        Tap(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub SizingWorkOrderIsAddedEditedFoundPrintedAndDeleted()
        ' Work orders are deleted first, then the test parties' beam and yarn inwards they draw
        ' on.
        Scalar("delete from sizingworkorder where party_id" & OfParties) : Scalar("delete from beaminward where party_id" & OfParties) : Scalar("delete from yarninward where party_id" & OfParties)
        Dim One As Long = Party(551, "Party One")
        Items(567, "Beam 72in") : Items(568, "20s Cotton")
        ' The insert-select numbers display_id as the highest for voucher type 509 plus one, or 1
        ' when there is none. Keep stores the new id under 'beaminward' while passing it as @p0.
        Scalar("insert into beaminward (beaminward_id, vouchertype_id, display_id, fiscalyear_id, company_id, party_id, beam_id, beam_qty) select @p0, 509, ifnull(max(display_id),0)+1, 1, 1, @p1, @p2, 2 from beaminward where vouchertype_id=509", Keep("beaminward", NextId("beaminward", "beaminward_id")), One, IdOf("Beam 72in"))
        ' The same for yarn, under voucher type 508 and the name 'yarninward'.
        Scalar("insert into yarninward (yarninward_id, vouchertype_id, display_id, fiscalyear_id, company_id, party_id, yarn_id, bags) select @p0, 508, ifnull(max(display_id),0)+1, 1, 1, @p1, @p2, 10 from yarninward where vouchertype_id=508", Keep("yarninward", NextId("yarninward", "yarninward_id")), One, IdOf("20s Cotton"))
        Dim First As Long = NextId("sizingworkorder", "sizingworkorder_id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sizing Work Orders", "call", "TradesTests.SizingWorkOrders", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("FIRST: 3600.0000 | 1 Beam 72in | 1 20s Cotton", Output)
        Assert.Contains("FOUND: 3.0000", Output)
        Assert.Contains("REPORT: Dsr_SizingWorkOrder | {sizingworkorder.sizingworkorder_id} = " & First + 1, Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from sizingworkorder where party_id=@p0", One)))
    End Sub
    ' ---- Sizing orders ----
    Public Shared Sub SizingOrders()
        Dim F As Frm_SizingOrder = Screen(Of Frm_SizingOrder)()
        ' Without a customer the order is refused.
        Tap(F.Tb_Add)
        ' Saved empty: refused with the dropdown message.
        Tap(F.Tb_Save)
        For Each O In {New With {.Quality = "Poplin", .Ends = "3600", .Weight = "450"}, New With {.Quality = "Lawn", .Ends = "4800", .Weight = "520"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.SlcMultiCombo_Customer.MyId = IdOf("Party One") : F.SlcMultiCombo_Customer.MyText = "Party One"
            F.Txt_RequiredQuality.Text = O.Quality : F.Txt_Ends.Text = O.Ends
            F.SlcMultiCombo_YarnBrand.MyId = "5101" : F.SlcMultiCombo_YarnBrand.MyText = "Kohinoor"
            F.SlcMultiCombo_YarnCount.MyId = "5111" : F.SlcMultiCombo_YarnCount.MyText = "20s"
            ' Index 0 picks the first unit in each unit combo.
            F.Txt_YarnBags.Text = "10" : F.Cmb_YarnBags.SelectedIndex = 0
            F.Txt_YarnWeight.Text = O.Weight : F.Cmb_YarnWeight.SelectedIndex = 0
            Tap(F.Tb_Save)
        Next
        Tap(F.Tb_Edit)
        F.Txt_Remarks.Text = "urgent"
        Tap(F.Tb_Save)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_RequiredQuality.Text & " " & F.SlcMultiCombo_YarnCount.MyText & " " & F.Txt_YarnWeight.Text)
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_RequiredQuality.Text & " " & F.Txt_Remarks.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes the found second order, Lawn, leaving Poplin.
        Tap(F.Tb_Delete)
    End Sub

    <Fact>
    Public Sub SizingOrderIsAddedEditedFoundPrintedAndDeleted()
        Scalar("delete from sizingorder where customer_id" & OfParties)
        Dim One As Long = Party(551, "Party One")
        Dim First As Long = NextId("sizingorder", "sizingorder_id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Sizing Orders", "call", "TradesTests.SizingOrders", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("FIRST: Poplin 20s 450.0000", Output)
        Assert.Contains("FOUND: Lawn urgent", Output)
        Assert.Contains("REPORT: Dsr_SizingOrder | {sizingorder.sizingorder_id} = " & First + 1, Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from sizingorder where customer_id=@p0", One)))
        Assert.Equal("Poplin", Scalar("select RequiredQuality from sizingorder where customer_id=@p0", One))
    End Sub
    ' The entry's second column and the list's Show Results are in sight.
    Public Shared Sub SizingOrderColumns()
        ' The screen is opened through the menu on a full-screen main window. Its entry's
        ' second-column fields and the list's Show Results must lie wholly inside every container.
        Dim F As Frm_SizingOrder = OpenOnFullScreen(Of Frm_SizingOrder)("Sizing Orders")
        Console.WriteLine("ENTRY: " & InSight(F.Txt_WarpingBeam) & " " & InSight(F.Txt_Remarks))
        F.Tab_Main.SelectedTab = F.Tab_List : Pump()
        Console.WriteLine("LIST: " & InSight(F.Cmd_ShowResults))
    End Sub

    <Fact>
    Public Sub SizingOrderShowsEachColumnOfItsFlowPanels()
        ' There is no open step: the scenario opens the screen itself.
        Dim Output As String = Run("login", "admin", "admin", "call", "TradesTests.SizingOrderColumns", "quit")
        Assert.Contains("ENTRY: True True", Output)
        Assert.Contains("LIST: True", Output)
    End Sub

    ' Hotel Services' Show Results is in sight, not under the finder table beside it.
    Public Shared Sub HotelListColumns()
        Dim F As Frm_HotelService_Trans = OpenOnFullScreen(Of Frm_HotelService_Trans)("Hotel Services")
        F.Tab_Main.SelectedTab = F.Tab_mainList : Pump()
        ' Show Results must be in sight, and its Bounds must not intersect the finder table's.
        ' Both Bounds are compared as given, in their parents' coordinates.
        Console.WriteLine("SHOW: " & InSight(F.Cmd_ShowResults) & " " & F.TableLayoutPanel1.Bounds.IntersectsWith(F.Cmd_ShowResults.Bounds))
    End Sub

    <Fact>
    Public Sub HotelServicesShowResultsIsBesideItsFinder()
        Assert.Contains("SHOW: True False", Run("login", "admin", "admin", "call", "TradesTests.HotelListColumns", "quit"))
    End Sub

    ' After Add the entry's second column (COD, weight) is in sight.
    Public Shared Sub ShipmentColumns()
        Dim F As Frm_ShipmentCollection = OpenOnFullScreen(Of Frm_ShipmentCollection)("Shipments")
        Tap(F.Tb_Add)
        Console.WriteLine("SECOND: " & InSight(F.Txt_PacketId) & " " & InSight(F.Txt_BookedPacketCollectAmount) & " " & InSight(F.Txt_BookedPacketWeight))
        ' Revert drops the new entry, so nothing is saved.
        Tap(F.Tb_Revert)
    End Sub

    <Fact>
    Public Sub ShipmentEntryShowsItsSecondColumn()
        Dim Output As String = Run("login", "admin", "admin", "call", "TradesTests.ShipmentColumns", "quit")
        Assert.Contains("SECOND: True True True", Output)
    End Sub

    ' ---- Rice stock transfer ----
    Public Shared Sub RiceStockTransfer()
        Dim F As Frm_StockTransferRice = Screen(Of Frm_StockTransferRice)()
        For Each T In {New With {.Bags = "100", .Packing = "50", .Bardana = "20"}, New With {.Bags = "40", .Packing = "25", .Bardana = "8"}}
            Tap(F.Tb_Add)
            F.SlcMultiCombo_Article.MyId = IdOf("Super Basmati") : F.SlcMultiCombo_Article.MyText = "Super Basmati"
            F.SlcMultiCombo_BagType.MyId = IdOf("PP Bag") : F.SlcMultiCombo_BagType.MyText = "PP Bag"
            Pick(F.Cmb_Crop, "Crop 2026") : Pick(F.Cmb_Brand, "Golden")
            Pick(F.Cmb_LocationFrom, "Godown One") : Pick(F.Cmb_LocationTo, "Godown Two")
            F.Txt_Bags.Text = T.Bags : F.Txt_BagPacking.Text = T.Packing : F.Txt_BardanaWeight.Text = T.Bardana
            ' Gross is bags × packing and net is gross minus the bardana weight: 100 × 50 = 5,000
            ' and 4,980; then 40 × 25 = 1,000 and 992.
            Console.WriteLine("WEIGHTS: " & F.Txt_GrossWeight.Text & " " & F.Txt_NetWeight.Text)
            Tap(F.Tb_Save)
        Next
        Tap(F.Tb_Edit)
        ' The second transfer is changed to 50 bags: 50 × 25 = 1,250, which FOUND shows.
        F.Txt_Bags.Text = "50"
        Tap(F.Tb_Save)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_Bags.Text & " " & F.Cmb_LocationTo.Text)
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_GrossWeight.Text)
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes the found second transfer, leaving the first with its net 4,980.
        Tap(F.Tb_Delete)
    End Sub

    ''' <summary>
    ''' Transfers are found by their bag-type item, PP Bag of list 576. The articles are items of
    ''' list 575.
    ''' </summary>
    <Fact>
    Public Sub RiceStockTransferIsAddedEditedFoundPrintedAndDeleted()
        Scalar("delete from transferrice where emptybag_articleid in (select item_id from items where VoucherType_Id=576 and item_name='PP Bag')")
        Items(575, "Super Basmati") : Items(576, "PP Bag")
        Dim First As Long = NextId("transferrice", "transferrice_Id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Stock Transfer", "call", "TradesTests.RiceStockTransfer", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("WEIGHTS: 5,000.00 4,980.00", Output)
        Assert.Contains("FIRST: 100.0000 Godown Two", Output)
        Assert.Contains("FOUND: 1250.0000", Output)
        Assert.Contains("REPORT: Dsr_StockTransferRice | {transferrice.transferrice_Id} = " & First + 1, Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from transferrice where transferrice_Id>=@p0", First)))
        Assert.Equal(4980D, CDec(Scalar("select net_wt from transferrice where transferrice_Id>=@p0", First)))
    End Sub
    ' ---- Rice purchase ----
    Public Shared Sub RicePurchase()
        Dim F As Frm_PurchaseRice = Screen(Of Frm_PurchaseRice)()
        ' Without a supplier and article the purchase is refused.
        Tap(F.Tb_Add)
        ' Saved empty: refused with the dropdown message.
        Tap(F.Tb_Save)
        For Each P In {New With {.Gp = "GP-1", .Bags = "100", .Gross = "8050", .Rate = "3500"}, New With {.Gp = "GP-2", .Bags = "50", .Gross = "4025", .Rate = "3600"}}
            If Not F.Tb_Save.Visible Then Tap(F.Tb_Add)
            F.Txt_GpNo.Text = P.Gp : F.Txt_VehicleNo.Text = "TLA-101"
            F.SlcMultiCombo_Party.MyId = IdOf("Party One") : F.SlcMultiCombo_Party.MyText = "Party One"
            F.SlcMultiCombo_CommissionAgent.MyId = IdOf("Agent") : F.SlcMultiCombo_CommissionAgent.MyText = "Agent"
            F.SlcMultiCombo_Article.MyId = IdOf("Super Basmati") : F.SlcMultiCombo_Article.MyText = "Super Basmati"
            F.SlcMultiCombo_BagType.MyId = IdOf("PP Bag") : F.SlcMultiCombo_BagType.MyText = "PP Bag"
            Pick(F.Cmb_CropYear, "Crop 2026") : Pick(F.Cmb_Location, "Godown One") : Pick(F.Cmb_Brand, "Golden")
            F.Txt_Bags.Text = P.Bags : F.Txt_GrossWeight.Text = P.Gross : F.Txt_BagWeight.Text = "0.5"
            F.Txt_ArticleRate.Text = P.Rate : F.Txt_BagRate.Text = "40"
            F.Txt_FreightAmount.Text = "5000" : F.Txt_Brokery.Text = "1000"
            ' Net kg is gross minus bags × bag weight: 8050 - 100 × 0.5 = 8,000. That is 200 in
            ' the second unit (8,000 / 40), and 200 × 3500 = 700,000 for the article.
            Console.WriteLine("WEIGHTS: " & F.Txt_NetWeightKg.Text & " | " & F.Txt_NetWeightMnd.Text & " | " & F.Txt_ArticleAmount.Text & " | " & F.Txt_NetAmount.Text)
            Tap(F.Tb_Save)
        Next
        Tap(F.Tb_Edit)
        ' The second purchase, GP-2, gets the remark that FOUND shows.
        F.Txt_Remarks.Text = "moist"
        Tap(F.Tb_Save)
        Tap(F.Tb_Refresh)
        Tap(F.Move_First)
        Console.WriteLine("FIRST: " & F.Txt_GpNo.Text & " " & F.Cmb_Location.Text & " " & F.SlcMultiCombo_Article.MyText)
        AnswerInput("2")
        Tap(F.Tb_find)
        Console.WriteLine("FOUND: " & F.Txt_GpNo.Text & " " & F.Txt_Remarks.Text)
        Attachments(F.Grd_Pics, F.Tb_PicsAdd, F.Tb_PicsDownload, F.Tb_PicsDelete)
        ' The picture path is read while the found purchase (GP-2) is shown, so the same file can
        ' be checked again after the delete.
        Dim Picture As String = "/srv/dornemex-ftp/attachments/" & Scalar("select pic_filename from purchaserice_pic where purchaserice_id=@p0", F.Txt_Id.Text)
        Console.WriteLine("PICTURE ON FTP: " & IO.File.Exists(Picture))
        Tap(F.Tb_Print)
        Console.WriteLine("REPORT: " & Report())
        F.Dt_From.Checked = False : F.Dt_To.Checked = False
        Press(F.Cmd_ShowResults)
        Console.WriteLine("RESULTS: " & F.Grd_Results.Rows.Count)
        ' Deletes GP-2, and the Fact expects its picture row and file to go with it.
        Tap(F.Tb_Delete)
        Console.WriteLine("PICTURE AFTER DELETE: " & IO.File.Exists(Picture))
    End Sub

    ''' <summary>
    ''' Pictures are deleted before their purchases, for the test parties' purchases. The commission
    ''' agent is a party of list 578. The attachment file is written before the run, so the child
    ''' inherits T_FILE.
    ''' </summary>
    <Fact>
    Public Sub RicePurchaseIsWeighedAddedEditedFoundPrintedAndDeleted()
        Scalar("delete from purchaserice_pic where purchaserice_id in (select purchaserice_id from purchaserice where supplier_id" & OfParties & ")") : Scalar("delete from purchaserice where supplier_id" & OfParties)
        Dim File As String = AttachmentFile()
        Party(551, "Party One")
        Party(578, "Agent")
        Items(575, "Super Basmati") : Items(576, "PP Bag")
        Dim First As Long = NextId("purchaserice", "purchaserice_id")
        Dim Output As String = Run("login", "admin", "admin", "open", "Rice Purchase", "call", "TradesTests.RicePurchase", "quit")
        Assert.DoesNotContain("ERROR:", Output)
        Assert.Contains("MSG: Please select proper value from dropdown list", Output)
        Assert.Contains("WEIGHTS: 8,000.00 | 200.000 | 700,000.00 | 704,000.00", Output)
        Assert.Contains("FIRST: GP-1 Godown One Super Basmati", Output)
        Assert.Contains("FOUND: GP-2 moist", Output)
        Assert.Contains("REPORT: Dsr_PurchaseRice | {purchaserice.purchaserice_id} = " & First + 1, Output)
        Assert.Contains("RESULTS: 2", Output)
        Assert.Equal(1, CInt(Scalar("select count(*) from purchaserice where purchaserice_id>=@p0", First)))
        Assert.Equal(8000D, CDec(Scalar("select net_weight from purchaserice where purchaserice_id>=@p0", First)))
        ' The purchase shown (GP-2) is deleted with its picture (row and file).
        Assert.Contains("ATTACHMENTS: True 1", Output)
        ' The file existed on the FTP tree before the delete and was gone after it.
        Assert.Contains("PICTURE ON FTP: True", Output)
        Assert.Contains("PICTURE AFTER DELETE: False", Output)
        Assert.Equal("scan", IO.File.ReadAllText(File & ".back"))
        Assert.Equal(0, CInt(Scalar("select count(*) from purchaserice_pic where purchaserice_id>=@p0", First)))
    End Sub
End Class
