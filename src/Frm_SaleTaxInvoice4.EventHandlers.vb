' Runs the event handlers and helpers behind the sale-tax invoice screen: the lookup combos, the
' touch and standard item-grid editors, the search-results list actions, settlements, attached
' pictures, and drag-to-move panels. Dropdown handlers query MySQL on demand, always scoped by the
' company and fiscal year chosen in Cmb_Company and Cmb_FiscalYear, and most do nothing until both
' hold numeric values. The drag handlers share the dragging, beginX and beginY fields, so a
' MouseDown must come before the matching MouseMove and MouseUp. MouseUp saves the new geometry
' per user in vouchertype_sizelocation. When SaveDirect_Enabled is 1 and the invoice already has
' an id, edits in the touch grid are written at once, followed by the financial and stock
' postings.
Imports System.IO
Imports System.Net
Imports MySql.Data.MySqlClient

' Handlers and helpers this screen shares with its older generation (Frm_SaleTaxInvoice3), ported to this class.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the size/colour line editor as a modal child. It runs only while the detail
    ''' add/edit/delete toolbar is visible, and it hands this form over as SourceForm so the dialog
    ''' can work on this form's data.
    ''' </summary>
    Private Sub Add_saletaxd_SizeColor()
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub
        Dim txt As New Frm_SaleTaxInvoiceAddEdit4_SizeColor
        txt.SendToBack()
        txt.Text = "Add New " & Me.Text
        txt.Name = "Frm_Child"
        txt.SourceForm = Me
        txt.BackColor = Panel1.BackColor
        txt.ShowDialog()
        ' ShowDialog blocks until the editor closes, so the grid's column sizing is reset only
        ' after any rows have been added.
        Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub

    Private Sub Cmb_BooksCash_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_BooksCash.SelectedIndexChanged
        Debug.Print("")
    End Sub

    ''' <summary>
    ''' Fills whichever of the three books combos is dropping down with the books of one book type
    ''' for the current company and fiscal year. The type comes from the sender's control name: cash
    ''' 1, cheque 2, credit card 4. A sender with any other name would leave m at 0.
    ''' </summary>
    Private Sub Cmb_Books_DropDown(sender As Object, e As EventArgs) Handles Cmb_BooksCash.DropDown, Cmb_BooksChq.DropDown, Cmb_BooksCreditCard.DropDown
        ' Both ids are joined straight into the SQL text, so the query runs only when both are
        ' numeric.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim m As Integer
        Select Case sender.name
            Case "Cmb_BooksCash"
                m = 1
            Case "Cmb_BooksChq"
                m = 2
            Case "Cmb_BooksCreditCard"
                m = 4
        End Select

        ' Example: opening the cheque combo for company 3 in fiscal year 9 selects books with
        ' booktype_id=2, companies_id=3 and fiscalYear_id=9. Each row's coa_id becomes the item
        ' value.
        Dim SqlCmd As New MySqlCommand("SELECT books.coa_id, books.Books_Name FROM books WHERE books.booktype_id=" & m & " and (companies_id = " & Cmb_Company.SelectedValue & ") AND (fiscalYear_id= " & Cmb_FiscalYear.SelectedValue & ")", conn)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = SqlCmd
        da.Fill(ds, "books")
        ' The list is bound to the table itself (as Common.FillComboBox binds), so its items are
        ' rows under Mono too.
        sender.DataSource = ds.Tables("books")
        sender.DisplayMember = "books_name"
        sender.ValueMember = "coa_id"
        ' Picks the first book so the combo never stays blank after a refresh that returned rows.
        ' An empty result leaves the list empty and unselected.
        If sender.Items.Count > 0 Then sender.SelectedIndex = 0
    End Sub

    Private Sub Cmb_Company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Company.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Rebuilds the table (middleman) list so that it shows only tables with no open bill. The
    ''' handler reads every postable middleman of this company and year, then, one query per table,
    ''' sums the touch bills (TouchTransType_Id=1) dated within the last 12 hours. A table whose sum
    ''' is null or zero is added to the allowed list.
    ''' </summary>
    Private Sub Cmb_Table_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Table.DropDown
        Dim ds = MyDataSet("select customer_type.customertype_id,customer_type.customertype_name from customer_type where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId, "customer_type")
        ' Seeded with "0" so the IN (...) clause built below is never empty, even when every table
        ' is busy. In that case the filter reads "in (0)" and the combo comes back empty instead
        ' of the query failing.
        Dim TableFilterString As String = "0"
        Dim j As Integer
        For j = 0 To ds.Tables(0).Rows.Count - 1
            ' Open_Bill is the bills' TotalAfterSpecialDiscount plus cash_adjusted, summed. Worked
            ' example: tables 3, 5 and 8, where table 5 has a recent bill summing to 1200 and the
            ' others have none. TableFilterString ends as "0,3,8".
            Dim dsCheck As DataSet = MyDataSet("select middleman_id, sum(TotalAfterSpecialDiscount)+ sum(cash_adjusted) Open_Bill from saletax_m where TouchTransType_Id=1 and dated>='" & MySqlDateTime(DateAdd(DateInterval.Hour, -12, Now)) & "' and middleman_id=" & ds.Tables(0).Rows(j).Item(0), "saletax_m")
            If dsCheck.Tables(0).Rows.Count > 0 Then
                ' A null sum means no recent bill matched, and a zero sum means the bills net to
                ' nothing. Both count as a free table, and so does a result with no rows at all.
                If IsDBNull(dsCheck.Tables(0).Rows(0).Item("open_bill")) = True Then
                    TableFilterString = TableFilterString & "," & ds.Tables(0).Rows(j).Item("customertype_id")
                ElseIf dsCheck.Tables(0).Rows(0).Item("open_bill") = 0 Then
                    TableFilterString = TableFilterString & "," & ds.Tables(0).Rows(j).Item("customertype_id")
                End If
            ElseIf dsCheck.Tables(0).Rows.Count = 0 Then
                TableFilterString = TableFilterString & "," & ds.Tables(0).Rows(j).Item("customertype_id")
            End If
        Next
        ' The final fill reuses the same company, year and voucher-type conditions as the first
        ' query, narrowed by the free-table list.
        FillComboBox(Cmb_Table, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Middleman_VoucherTypeId & " and customertype_id in (" & TableFilterString & ")", "")
    End Sub 'end of weiter combo box

    ''' <summary>
    ''' Picking a table writes it to the saved invoice straight away, but only in direct-save mode
    ''' and only once the invoice has an id. Otherwise the choice waits for the normal save.
    ''' </summary>
    Private Sub Cmb_Table_SelectedValueChanged(sender As Object, e As EventArgs) Handles Cmb_Table.SelectedValueChanged
        If Not IsNumeric(Cmb_Table.SelectedValue) Then Exit Sub
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Cmb_Table.SelectedValue) > 0 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set middleman_id=" & MyConvertToDecimal(Cmb_Table.SelectedValue) & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag of the settlement mover. The press point is kept in control coordinates so
    ''' MouseMove can work out how far the pointer has moved.
    ''' </summary>
    Private Sub Cmd_MoveSettlement_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveSettlement.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Cmd_MoveSettlement_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveSettlement.MouseMove
        If dragging Then
            ' The button moves by the pointer's offset from the press point. Example: pressed at
            ' (10,5), now at (25,5) inside the button, so the button shifts 15 pixels right.
            Cmd_MoveSettlement.Location = New Point(Cmd_MoveSettlement.Location.X + e.X - beginX, Cmd_MoveSettlement.Location.Y + e.Y - beginY)
            ' The settlement panel hangs off the button's bottom-right corner. Example: a 20x20
            ' button at (100,50) puts the panel at (120,70).
            Panel_Settlement.Location = New Point(Cmd_MoveSettlement.Location.X + Cmd_MoveSettlement.Width, Cmd_MoveSettlement.Location.Y + Cmd_MoveSettlement.Height)
            ' The resize handle is put on the panel's bottom-right corner and raised above it.
            ' Example: a 300x200 panel at (120,70) puts the handle at (420,270).
            Cmd_ResizeSettlement.Left = Panel_Settlement.Left + Panel_Settlement.Width - 0
            Cmd_ResizeSettlement.Top = Panel_Settlement.Top + Panel_Settlement.Height - 0
            Cmd_ResizeSettlement.BringToFront()
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Ends a drag and saves the totals panel's geometry for this user and voucher type (Tag) under
    ''' object_id 5. The existing row is updated; if there is none, a new one is inserted.
    ''' </summary>
    Private Sub Cmd_MoveTotals_MouseUp(sender As Object, e As MouseEventArgs) Handles Cmd_MoveTotals.MouseUp
        dragging = False
        ' The lookup only decides between update and insert. The user is found by the login name
        ' typed on the connection screen.
        Dim DsSizeLocation As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DsSizeLocation.Tables(0).Rows.Count > 0 Then
            ' When the menu button does not read "Hide &Menu", the saved width is 230 less than
            ' the shown width. The right and bottom margins are the gaps to the parent's edges.
            ' Example: parent width 1000, Left 600, Width 300 gives `right` = 100.
            Dim Mycom As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & ",Height=" & Flp_Totals.Height & ",Top=" & Flp_Totals.Top & ",`Left`=" & Flp_Totals.Left & ",`right`=" & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & ",`bottom`=" & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & " where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name=@UserName)", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        Else
            Dim Mycom As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name=@UserName)," & Tag & ",5," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & "," & Flp_Totals.Height & "," & Flp_Totals.Top & "," & Flp_Totals.Left & "," & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & "," & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & ") ", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        End If
        ' Re-anchors the resize handle to the panel's new bottom-right corner, so that the next
        ' resize drag starts from the right spot.
        Cmd_ResizeTotals.Left = Flp_Totals.Left + Flp_Totals.Width - 0
        Cmd_ResizeTotals.Top = Flp_Totals.Top + Flp_Totals.Height - 0
        Cmd_ResizeTotals.BringToFront()
    End Sub

    ''' <summary>
    ''' Starts a resize drag of the totals panel. It shares dragging, beginX and beginY with the
    ''' other drag handles, so only one drag can be tracked at a time.
    ''' </summary>
    Private Sub Cmd_ResizeTotals_MouseDown(sender As Object, e As MouseEventArgs) Handles Cmd_ResizeTotals.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    ''' <summary>
    ''' Moves the handle by the pointer offset, in the same way as the settlement mover.
    ''' </summary>
    Private Sub Cmd_ResizeTotals_MouseMove(sender As Object, e As MouseEventArgs) Handles Cmd_ResizeTotals.MouseMove
        If dragging Then
            Cmd_ResizeTotals.Location = New Point(Cmd_ResizeTotals.Location.X + e.X - beginX, Cmd_ResizeTotals.Location.Y + e.Y - beginY)
            ' The panel's size follows the handle: the panel's top-left corner stays put, and the
            ' size is the handle position minus that corner. Example: panel at (500,300) and
            ' handle dragged to (700,400) give a 200x100 panel. Dragging above or left of the
            ' corner gives a zero or negative size request.
            Flp_Totals.Size = New Size(Cmd_ResizeTotals.Location.X - Flp_Totals.Left, Cmd_ResizeTotals.Location.Y - Flp_Totals.Top)
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Saves the resized totals panel exactly as the move handler does, with the same object_id 5
    ''' row and the same 230-pixel width rule, so moves and resizes share one stored record.
    ''' </summary>
    Private Sub Cmd_ResizeTotals_MouseUp(sender As Object, e As MouseEventArgs) Handles Cmd_ResizeTotals.MouseUp
        dragging = False
        Dim DsSizeLocation As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DsSizeLocation.Tables(0).Rows.Count > 0 Then
            Dim Mycom As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & ",Height=" & Flp_Totals.Height & ",Top=" & Flp_Totals.Top & ",`Left`=" & Flp_Totals.Left & ",`right`=" & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & ",`bottom`=" & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & " where object_id=5 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name=@UserName)", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        Else
            Dim Mycom As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values ((select user_id from users where user_name=@UserName)," & Tag & ",5," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Flp_Totals.Width, Flp_Totals.Width - 230) & "," & Flp_Totals.Height & "," & Flp_Totals.Top & "," & Flp_Totals.Left & "," & Flp_Totals.Parent.Width - (Flp_Totals.Width + Flp_Totals.Left) & "," & Flp_Totals.Parent.Height - (Flp_Totals.Height + Flp_Totals.Top) & ") ", conn)
            Mycom.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
            Mycom.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Adds a new scan code to the unit chosen in Cmb_Units of the item picked in the barcode item
    ''' box. An item and a numeric unit are needed, and a blank entry or a cancelled prompt does
    ''' nothing.
    ''' </summary>
    Private Sub Cmd_ScanCodesAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ScanCodesAdd.Click
        If SlcMultiCombo_ItemAddbyBarcode.MyId = "" Or SlcMultiCombo_ItemAddbyBarcode.MyId = "0" Or IsNumeric(Cmb_Units.SelectedValue) = False Then Exit Sub
        Dim scanCode As String
        scanCode = InputBox("Enter ScanCode")
        If scanCode = "" Then Exit Sub
        ' A scan code must be unique among items of this company, fiscal year and item voucher
        ' type. If it is already used, the item, unit and code that hold it are shown and nothing
        ' is inserted.
        Dim dsCheckScanCode As DataSet = MyDataSet("SELECT items.item_name, items_unit.uom_name, items_unit_scancodes.scancode FROM (items_unit INNER JOIN items_unit_scancodes ON (items_unit.itemunit_id = items_unit_scancodes.itemunit_id)) INNER JOIN items ON (items.item_id = items_unit.item_id) where items.companies_id=" & Cmb_Company.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.VoucherType_Id=" & Item_VoucherTypeId & " and items_unit_scancodes.scancode='" & MySqlHelper.EscapeString(scanCode) & "'", "items")
        If dsCheckScanCode.Tables(0).Rows.Count > 0 Then
            MsgBox("Already Exist" & vbNewLine & dsCheckScanCode.Tables(0).Rows(0).Item("item_name") & vbNewLine & dsCheckScanCode.Tables(0).Rows(0).Item("uom_name") & vbNewLine & dsCheckScanCode.Tables(0).Rows(0).Item("scancode"))
            Exit Sub
        End If

        ' The new row's key comes from NextAvailableID, not from the database, and the code is
        ' stored against the unit's itemunit_id.
        Dim IdScan As Long = NextAvailableID("items_unit_scancodes", "itemunitscancode_id", "")
        ExecuteQuery("insert into items_unit_scancodes (itemunitscancode_id,itemunit_id,scancode) values (" & IdScan & "," & Cmb_Units.SelectedValue & ",'" & MySqlHelper.EscapeString(scanCode) & "')")
    End Sub

    ''' <summary>
    ''' Changing the date picks the next free invoice folio again, but only while adding. An invoice
    ''' being edited keeps its folio when its date changes.
    ''' </summary>
    Private Sub Dt_SaleTax_ValueChanged(sender As Object, e As EventArgs) Handles Dt_SaleTax.ValueChanged
        If AddorEdit = "Add" Then
            NextAvailableInvoiceFolio()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the add variant; only the caption differs. Whatever the dialog edits, it
    ''' reaches it through SourceForm.
    ''' </summary>
    Private Sub Edit_saletaxd_SizeColor()
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub
        Dim txt As New Frm_SaleTaxInvoiceAddEdit4_SizeColor
        txt.SendToBack()
        txt.Text = "Edit " & Me.Text
        txt.Name = "Frm_Child"
        txt.SourceForm = Me
        txt.BackColor = Panel1.BackColor
        txt.ShowDialog()
        Set_GridColumnAutoSizeMode(Grd_SaleTax)
    End Sub

    ''' <summary>
    ''' Opens the voucher behind a party-ledger row. The transaction id is put in
    ''' Common.DefaultTransactionToOpen_Id first, so it is already set when Open_Voucher runs for
    ''' that row's voucher type.
    ''' </summary>
    Private Sub Grd_PartyLedger_DoubleClick(sender As Object, e As EventArgs) Handles Grd_PartyLedger.DoubleClick
        Common.DefaultTransactionToOpen_Id = Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("m_id").Value
        Open_Voucher(Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    ''' <summary>
    ''' In compact search mode, a click on the Selected cell toggles the row and keeps the
    ''' status-bar count and the selected and unselected totals in step, with no rescan of the grid.
    ''' The handler does nothing unless both the total column and the rate column are visible.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        If Me.Chk_CompactSearch.CheckState = CheckState.Unchecked Then Exit Sub
        If TotalAfterSpecialDiscount_visible = 0 Or RateColumnVisible = 0 Then Exit Sub
        With Grd_Results
            Select Case .CurrentCellAddress.X
                Case .Columns("Selected").Index
                    ' CBool treats an empty cell as False, so the first click on a fresh row
                    ' selects it.
                    .Rows(.CurrentCellAddress.Y).Cells("Selected").Value = Not CBool(.Rows(.CurrentCellAddress.Y).Cells("Selected").Value)
                    If .Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value Then
                        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
                        ' Example: 2 rows selected totalling 500 with 1500 unselected. Selecting a
                        ' row whose Total Bill is 300 gives a count of 3, a selected total of 800
                        ' and an unselected total of 1200. Deselecting reverses each step.
                        Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) + MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                        Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) - MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                    Else
                        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
                        Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) - MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                        Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) + MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                    End If
            End Select
        End With
        ' Both totals are formatted to Decimals on every click, even a click outside the Selected
        ' column, since MyConvertToDecimal reads them back from text on the next toggle.
        Tb_StatusSelected.Text = MyConvertToCurrency_X(Tb_StatusSelected.Text, Decimals)
        Tb_StatusUnSelected.Text = MyConvertToCurrency_X(Tb_StatusUnSelected.Text, Decimals)

    End Sub

    ''' <summary>
    ''' Shows the current row's 1-based position in the results toolbar.
    ''' </summary>
    Private Sub Grd_Results_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Results.RowEnter
        Me.ToolStripLabel8.Text = e.RowIndex + 1
    End Sub

    ''' <summary>
    ''' The numeric keypad minus key deletes the current touch line, the same as the delete button.
    ''' </summary>
    Private Sub Grd_SaleTax_Touch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_SaleTax_Touch.KeyUp
        Select Case e.KeyCode
            Case Keys.Subtract
                Call delete_saletaxd_Touch()
        End Select
    End Sub

    ''' <summary>
    ''' Txt_StandingAt shows the row's position counted over visible rows only. Lines deleted in
    ''' Edit mode stay in the grid hidden, so they must not be counted.
    ''' </summary>
    Private Sub Grd_SaleTax_Touch_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_SaleTax_Touch.RowEnter
        'on each row chaged 
        Txt_StandingAt.Text = e.RowIndex
        ' Example: entering row 5 while rows 1 and 3 are hidden gives 5 − 2 = 3.
        For r As Integer = 0 To e.RowIndex - 1
            If Not Grd_SaleTax_Touch.Rows(r).Visible Then
                Txt_StandingAt.Text = Common.MyConvertToDecimal(Txt_StandingAt.Text) - 1
            End If
        Next
    End Sub

    '------------------------------------------------------------------------//updating datagridview posting when double click on settlement grid row
    Private Sub Grd_Settlement_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Settlement.DoubleClick
        ' Double-clicking a settlement row goes through the Edit button's handler, so the same
        ' visibility and current-row checks apply.
        Tb_EditSettlement_Click(Grd_Settlement, e)
    End Sub

    ''' <summary>
    ''' Fills the item-comparison grid with purchase history for the item on the current sale line.
    ''' First it finds every party that bought that item under PurchaseVoucherType_Id in this
    ''' company and year. Then it lists each party's three most recent purchases with date, invoice
    ''' reference, rate and rate unit.
    ''' </summary>
    Private Sub ItemComparison_show()
        With Grd_ItemComparison
            ' The grid is cleared even when the feature is off, so stale history from a previous
            ' item never stays on screen.
            .RowCount = 0
            If ItemComparison_visible = 1 And ItemComparison_HiddenShown = 1 Then
                ' Grouping by customer_id gives one row per party that has at least one purchase
                ' of the item.
                Dim ds As DataSet = MyDataSet("SELECT saletax_m.customer_id,customers.customer_name,saletax_d.item_id," & _
                                                 "saletax_m.VoucherType_Id,saletax_m.fiscalyear_id,saletax_m.companies_id" & _
                                                 " FROM saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) " & _
                                                 " INNER JOIN saletax_d ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
                                                 " WHERE     (saletax_d.item_id = " & Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value & ")" & _
                                                 " AND (saletax_m.VoucherType_Id = " & PurchaseVoucherType_Id & ")" & _
                                                 " AND (saletax_m.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ")" & _
                                                 " AND (saletax_m.companies_id = " & Cmb_Company.SelectedValue & ") " & _
                                                 " GROUP BY saletax_m.customer_id " & _
                                                 "", "customers")
                If ds.Tables(0).Rows.Count > 0 Then
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        ' ORDER BY dated DESC LIMIT 3 keeps only each party's three newest
                        ' purchase lines. A party with one purchase adds one row.
                        Dim ds2 As DataSet = MyDataSet("SELECT saletax_m.Display_Id,saletax_m.dated,saletax_d.rate,items_unit.uom_name " & _
                                                " FROM saletax_d INNER JOIN saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
                                                " INNER JOIN items_unit ON (saletax_d.rate_unitid = items_unit.itemunit_id) " & _
                                                " WHERE saletax_d.item_id = " & ds.Tables(0).Rows(i).Item("item_id") & _
                                                " AND saletax_m.customer_id = " & ds.Tables(0).Rows(i).Item("customer_id") & _
                                                " AND saletax_m.VoucherType_Id = " & PurchaseVoucherType_Id & _
                                                " AND saletax_m.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & _
                                                " AND saletax_m.companies_id = " & Cmb_Company.SelectedValue & _
                                                " ORDER BY saletax_m.dated DESC LIMIT 3 " & _
                                                "", "saletax_d")
                        For k = 0 To ds2.Tables(0).Rows.Count - 1
                            .Rows.Add()
                            ' The party column is addressed by Lbl_PartyName's caption, so the
                            ' grid's column name must match that label's text.
                            .Rows(.RowCount - 1).Cells(Lbl_PartyName.Text).Value = ds.Tables(0).Rows(i).Item("customer_name")
                            .Rows(.RowCount - 1).Cells("Date").Value = ds2.Tables(0).Rows(k).Item("dated")
                            .Rows(.RowCount - 1).Cells("Inv.#/Ref.").Value = ds2.Tables(0).Rows(k).Item("Display_Id")
                            ' Rates are shown rounded to Decimals places. CDec fails on a null
                            ' rate.
                            .Rows(.RowCount - 1).Cells("Rate").Value = MyConvertToCurrency_X(CDec(ds2.Tables(0).Rows(k).Item("rate")), Decimals)
                            .Rows(.RowCount - 1).Cells("Unit").Value = ds2.Tables(0).Rows(k).Item("uom_name")
                        Next
                    Next
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Starts dragging the pictures panel by its caption label.
    ''' </summary>
    Private Sub Lbl_Pics_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_Pics.MouseDown
        dragging = True
        beginX = e.X
        beginY = e.Y

    End Sub

    ''' <summary>
    ''' The panel moves by the pointer's offset from the press point. The label rides along inside
    ''' it, so the offset stays relative.
    ''' </summary>
    Private Sub Lbl_Pics_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_Pics.MouseMove
        If dragging = True Then
            Panel_Pics.Location = New Point(Panel_Pics.Location.X + e.X - beginX, Panel_Pics.Location.Y + e.Y - beginY)
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Saves only the pictures panel's Top and Left, under object_id 7, for this user and voucher
    ''' type. Width and height are not stored for this panel.
    ''' </summary>
    Private Sub Lbl_Pics_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbl_Pics.MouseUp
        dragging = False

        Dim DS As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=7 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If DS.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Top=" & Panel_Pics.Top & ",`Left`=" & Panel_Pics.Left & " where object_id=7 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')")
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",7," & Panel_Pics.Top & "," & Panel_Pics.Left & ") ")
        End If

    End Sub

    ''' <summary>
    ''' Loads the invoices of the "insert from" voucher type into the shared ds_saletax for this
    ''' company and year. A zero SaleTaxM_Id or Display_Id means that filter is left out, so passing
    ''' (0,0) loads every invoice of that type.
    ''' </summary>
    Private Sub Load_InsertFromVoucherType(ByVal SaleTaxM_Id As Integer, ByVal Display_Id As Integer)
        ' The command is kept in the field sqlCmd_saletax. Later refills, such as the one after a
        ' bulk delete, therefore rerun whatever query was set last.
        sqlCmd_saletax = New MySqlCommand("SELECT saletax_m.saletaxm_Id,saletax_m.display_Id " & _
                                          " FROM saletax_m " & _
                                          " WHERE (saletax_m.VoucherType_Id = " & InsertFrom_VoucherTypeId & ")" & _
                                          " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                          " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                                          IIf(SaleTaxM_Id = 0, "", " and saletax_m.saletaxm_Id=" & SaleTaxM_Id) & _
                                          IIf(Display_Id = 0, "", " and saletax_m.display_id=" & Display_Id) & "", conn)
        ' Reset clears both rows and schema, so columns from an earlier query do not linger into
        ' this fill.
        da_saletax.SelectCommand = sqlCmd_saletax
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "saletax_m")
    End Sub

    ''' <summary>
    ''' Reapplies the fonts this user saved by double-clicking the total boxes. Each object_params
    ''' row names a control in Obj and a font string in Param, which GetFontByString turns back into
    ''' a Font.
    ''' </summary>
    Private Sub Load_ObjectFont()
        Dim ds As DataSet = MyDataSet("select * from object_params where User_Id=" & CurrentUser_Id, "object_params")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Dim Obj_Name As String = ds.Tables(0).Rows(i).Item("Obj")
            ' The search goes through all nested containers. Only the first control with that name
            ' is used, and names that no longer exist are skipped.
            Dim ctls() As Control = Me.Controls.Find(Obj_Name, True)
            If ctls.Length > 0 Then
                Dim ctl As Label = ctls(0)
                ctl.Font = GetFontByString(ds.Tables(0).Rows(i).Item("Param"))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fires from both the comparison panel and its caption. It raises the panel and saves its Top
    ''' and Left under object_id 6 for this user and voucher type.
    ''' </summary>
    Private Sub Panel_ItemComparison_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel_ItemComparison.MouseUp, Lbl_ItemComparison.MouseUp
        dragging = False
        Panel_ItemComparison.BringToFront()
        Dim ds As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=6 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If ds.Tables(0).Rows.Count > 0 Then
            Dim sqlCmd As New MySqlCommand("update vouchertype_sizelocation set Top=" & Panel_ItemComparison.Top & ",`Left`=" & Panel_ItemComparison.Left & " where object_id=6 and Vouchertype_Id=" & Tag & " and User_Id=(select user_id from users where user_name=@user)", conn)
            sqlCmd.Parameters.AddWithValue("@user", Connect_to_Application.Txt_Id.Text)
            sqlCmd.ExecuteNonQuery()
        Else
            Dim sqlCmd As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Top,`Left`) values ((select user_id from users where user_name=@user)," & Tag & ",6," & Panel_ItemComparison.Top & "," & Panel_ItemComparison.Left & ") ", conn)
            sqlCmd.Parameters.AddWithValue("@user", Connect_to_Application.Txt_Id.Text)
            sqlCmd.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Focuses the touch grid on row r or, if that row is hidden, on the nearest visible row above
    ''' it. Example: r = 4 with rows 4 and 3 hidden lands on row 2.
    ''' </summary>
    Private Sub SetFocusOnGrdSaletax_Touch(ByVal r As Integer)
        With Me.Grd_SaleTax_Touch
            ' A negative start row or an empty grid does nothing.
            If .RowCount > 0 And r >= 0 Then

                'make focus on same row if the current row is visible 
                'if not go to the upper row until you reach a visible row
                Do Until r < 0 OrElse .Rows(r).Visible = True
                    r = r - 1
                Loop
                ' Every row from r up to the top is hidden, so there is nothing to focus.
                If r < 0 Then Exit Sub
                .Rows(r).Selected = True
                ' The product-name cell is made current so typing goes to the line's item.
                .CurrentCell = .Rows(r).Cells("Item / Product Name")
                .Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lists active carriers (customers of the Carrier_VouchertypeId types) whose name contains the
    ''' typed text, in name order. Single quotes are stripped from the search text before it is
    ''' wrapped in % wildcards.
    ''' </summary>
    Private Sub SlcMultiCombo_CarryWala_Dropdown() Handles SlcMultiCombo_CarryWala.Dropdown
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim sqlCmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                       "customers.customer_address AS Address FROM customers " & _
                                       "WHERE customers.active=1 and customers.vouchertype_id in (" & Carrier_VouchertypeId & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @name order by customers.customer_name", conn)
        sqlCmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_CarryWala.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sqlCmd
        da.Fill(dt)
        SlcMultiCombo_CarryWala.Table = dt
        ' The combo shows and returns the Id column; Name and Address are shown only as extra
        ' columns in the drop list.
        SlcMultiCombo_CarryWala.DisplayMember = "id"
        SlcMultiCombo_CarryWala.ColumnsToDisplay = {"Id", "Name", "Address"}
    End Sub

    ''' <summary>
    ''' Lists postable representatives of this company and year whose name contains the typed text.
    ''' CONCAT adds the wildcards in SQL, so the parameter carries only the bare search text.
    ''' </summary>
    Private Sub SlcMultiCombo_ChangeRep_Dropdown() Handles SlcMultiCombo_ChangeRep.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim strComInter As String = "SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' FROM customer_type WHERE vouchertype_id=@vouchertype_id and (customer_type.ispostable = 1) AND (fiscalyear_id = @fiscalyear_id) AND (company_id = @company_id) and (customertype_name like CONCAT('%', @search, '%'))"

        Dim cmdComInter As New MySql.Data.MySqlClient.MySqlCommand(strComInter, conn)
        cmdComInter.Parameters.AddWithValue("@vouchertype_id", Rep_VoucherTypeId)
        cmdComInter.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmdComInter.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        ' Example: typing O'Neil searches for names containing ONeil, since quotes are removed
        ' first.
        cmdComInter.Parameters.AddWithValue("@search", Replace(CType(SlcMultiCombo_ChangeRep.MyText, String), "'", ""))
        Dim dtComIntera As New DataTable
        Dim aptComInter As New MySql.Data.MySqlClient.MySqlDataAdapter
        aptComInter.SelectCommand = cmdComInter
        aptComInter.Fill(dtComIntera)
        SlcMultiCombo_ChangeRep.Table = dtComIntera
        SlcMultiCombo_ChangeRep.DisplayMember = "Id"
        SlcMultiCombo_ChangeRep.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Shows the chosen customer job's detail lines, one per line, each as job type then detail.
    ''' Example: two rows "Cutting"/"A4" and "Binding"/"spiral" give "Cutting : A4" and then
    ''' "Binding : spiral" on the next line.
    ''' </summary>
    Private Sub SlcMultiCombo_CustJob_AfterSelectEvent() Handles SlcMultiCombo_CustJob.AfterSelectEvent
        Txt_CustJobDetails.Text = ""
        Dim ds As DataSet = MyDataSet("select * from customer_jobs_d inner join customer_type on customer_jobs_d.JobType_Id=customer_type.customertype_id " & _
                                       "  where Customer_Job_Id=" & SlcMultiCombo_CustJob.MyId, "customer_jobs_d")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            ' The first line goes in without a leading newline; each later line is appended after
            ' vbNewLine.
            Txt_CustJobDetails.Text = IIf(Txt_CustJobDetails.Text = "", ds.Tables(0).Rows(i)("customertype_name") & " : " & ds.Tables(0).Rows(i)("Detail"), Txt_CustJobDetails.Text & vbNewLine & ds.Tables(0).Rows(i)("customertype_name") & " : " & ds.Tables(0).Rows(i)("Detail"))
        Next
        ' AutoSize lets the box grow to fit however many detail lines were added.
        Txt_CustJobDetails.AutoSize = True
    End Sub

    ''' <summary>
    ''' Lists the jobs of the customer picked in the customer combo, shown as prefix plus display
    ''' id. With no customer picked, MyConvertToDecimal gives 0.
    ''' </summary>
    Private Sub SlcMultiCombo_CustJob_Dropdown() Handles SlcMultiCombo_CustJob.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The name filter is added only when text was typed. The @text parameter is always bound;
        ' a blank box lists all of the customer's jobs.
        Dim sqlCmd As New MySqlCommand("select  CustomerJob_Id as Id, concat(Display_Prefix,Display_Id) as Name " & _
                                       " from customer_jobs where Customer_Id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & _
                                       " and Company_Id=" & Cmb_Company.SelectedValue & _
                                       " and Fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & _
                                       " and Vouchertype_Id=" & Party_VoucherTypeId & _
                                       IIf(SlcMultiCombo_CustJob.MyText = "", "", " and concat(Display_Prefix,Display_Id) like @text"), conn)
        sqlCmd.Parameters.AddWithValue("@text", "%" & Replace(SlcMultiCombo_CustJob.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sqlCmd
        da.Fill(dt)
        SlcMultiCombo_CustJob.Table = dt
        SlcMultiCombo_CustJob.DisplayMember = "Id"
        SlcMultiCombo_CustJob.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Lists postable middlemen of this company and year whose name contains the typed text, for
    ''' the search panel.
    ''' </summary>
    Private Sub SlcMultiCombo_MmFind_Dropdown() Handles SlcMultiCombo_MmFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' " & _
           "FROM customer_type WHERE vouchertype_id=" & Middleman_VoucherTypeId & " and (customer_type.ispostable = 1) AND (fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (company_id = " & Cmb_Company.SelectedValue & ")" & _
           " and (customertype_name like '%" & MySqlHelper.EscapeString(Replace(SlcMultiCombo_MmFind.MyText, "'", "")) & "%')", conn)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_MmFind.Table = dt
        SlcMultiCombo_MmFind.DisplayMember = "Id"
        SlcMultiCombo_MmFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Runs the same representative query as the change-rep combo, feeding the search panel's rep
    ''' filter.
    ''' </summary>
    Private Sub SlcMultiCombo_RepFind_Dropdown() Handles SlcMultiCombo_RepFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim strComInter As String = "SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' FROM customer_type WHERE vouchertype_id=@vouchertype_id and (customer_type.ispostable = 1) AND (fiscalyear_id = @fiscalyear_id) AND (company_id = @company_id) and (customertype_name like CONCAT('%', @search, '%'))"

        Dim cmdComInter As New MySql.Data.MySqlClient.MySqlCommand(strComInter, conn)
        cmdComInter.Parameters.AddWithValue("@vouchertype_id", Rep_VoucherTypeId)
        cmdComInter.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmdComInter.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmdComInter.Parameters.AddWithValue("@search", Replace(CType(SlcMultiCombo_RepFind.MyText, String), "'", ""))
        Dim dtComIntera As New DataTable
        Dim aptComInter As New MySql.Data.MySqlClient.MySqlDataAdapter
        aptComInter.SelectCommand = cmdComInter
        aptComInter.Fill(dtComIntera)
        SlcMultiCombo_RepFind.Table = dtComIntera
        SlcMultiCombo_RepFind.DisplayMember = "Id"
        SlcMultiCombo_RepFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Same as the carrier lookup, but over customers whose voucher type is in
    ''' transporter_vouchertypeid.
    ''' </summary>
    Private Sub SlcMultiCombo_Transporter_Dropdown() Handles SlcMultiCombo_Transporter.Dropdown
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim sqlCmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                       "customers.customer_address AS Address FROM customers " & _
                                       "WHERE customers.active=1 and customers.vouchertype_id in (" & transporter_vouchertypeid & ") and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & " and Customer_name like @name order by customers.customer_name", conn)
        sqlCmd.Parameters.AddWithValue("@name", "%" & Replace(SlcMultiCombo_Transporter.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = sqlCmd
        da.Fill(dt)
        SlcMultiCombo_Transporter.Table = dt
        SlcMultiCombo_Transporter.DisplayMember = "id"
        SlcMultiCombo_Transporter.ColumnsToDisplay = {"Id", "Name", "Address"}
    End Sub

    ''' <summary>
    ''' Stores the chosen zakat expense ledger in vouchertype_trans for this voucher type, company
    ''' and year. It runs on select and also on leaving the box, so clearing the box writes 0 and
    ''' removes the setting.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatExpLedger_AfterSelectEvent() Handles SlcMultiCombo_ZakatExpLedger.AfterSelectEvent, SlcMultiCombo_ZakatExpLedger.LostFocus
        If IsNumeric(Cmb_Company.SelectedValue) <> True Or IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Then Exit Sub
        ' MyId is compared as a number. Any id above zero is saved as picked; anything else resets
        ' the column to 0.
        If SlcMultiCombo_ZakatExpLedger.MyId > 0 Then
            ExecuteQuery("update vouchertype_trans set Zakat_ExpCoaId= " & SlcMultiCombo_ZakatExpLedger.MyId & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
        Else
            ExecuteQuery("update vouchertype_trans set Zakat_ExpCoaId=0 where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Offers only postable chart-of-accounts entries of this company and year whose name contains
    ''' the typed text, in name order.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatExpLedger_Dropdown() Handles SlcMultiCombo_ZakatExpLedger.Dropdown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Or IsNumeric(Cmb_Company.SelectedValue) <> True Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa" &
                                        " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like '%" & Replace(SlcMultiCombo_ZakatExpLedger.MyText, "'", "") & "%' and ispostable=1 order by coa_name", conn)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ZakatExpLedger.Table = dt
        SlcMultiCombo_ZakatExpLedger.DisplayMember = "id"
        SlcMultiCombo_ZakatExpLedger.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Same rule as the expense ledger, for the Zakat_PayableCoaId column: a positive id is stored,
    ''' otherwise 0.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatPayableLedger_AfterSelectEvent() Handles SlcMultiCombo_ZakatPayableLedger.AfterSelectEvent, SlcMultiCombo_ZakatPayableLedger.LostFocus
        If IsNumeric(Cmb_Company.SelectedValue) <> True Or IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Then Exit Sub
        If SlcMultiCombo_ZakatPayableLedger.MyId > 0 Then
            ExecuteQuery("update vouchertype_trans set Zakat_PayableCoaId=" & SlcMultiCombo_ZakatPayableLedger.MyId & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
        Else
            ExecuteQuery("update vouchertype_trans set Zakat_PayableCoaId=0 where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Same account lookup as the expense-ledger combo, feeding the payable-ledger box.
    ''' </summary>
    Private Sub SlcMultiCombo_ZakatPayableLedger_Dropdown() Handles SlcMultiCombo_ZakatPayableLedger.Dropdown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) <> True Or IsNumeric(Cmb_Company.SelectedValue) <> True Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa" &
                                        " WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like '%" & Replace(SlcMultiCombo_ZakatPayableLedger.MyText, "'", "") & "%' and ispostable=1 order by coa_name", conn)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_ZakatPayableLedger.Table = dt
        SlcMultiCombo_ZakatPayableLedger.DisplayMember = "id"
        SlcMultiCombo_ZakatPayableLedger.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Turns text into a MySQL string-literal body by doubling backslashes and then single quotes.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        ' Example: O'Brien\x becomes O''Brien\\x. Only backslashes are doubled in the first pass
        ' and only quotes in the second, so neither pass alters what the other added.
        Return Strings.Replace(Strings.Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Opens the change-representative panel over the results tab. The list, the grid and the
    ''' action toolbar are locked until OK or Cancel closes the panel again.
    ''' </summary>
    Private Sub Tb_ActionChangeRep_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ActionChangeRep.Click
        If Not Panel_ChangeRep.Visible Then
            Lbl_ChangeRep.Text = "Select new " & Representative_caption
            Flp_List.Enabled = False
            Grd_Results.Enabled = False
            Panel_ChangeRep.Parent = Tab_List
            Panel_ChangeRep.Top = tb_ResultActions.Top - Panel_ChangeRep.Height
            ' The panel's left edge is the summed width of the visible select-all, select-none and
            ' delete buttons, so it opens beside them. Example: widths 80, 90 and 100 give 270;
            ' with select-none hidden, 180.
            Panel_ChangeRep.Left = IIf(Not Tb_ActionSelectAll.Visible, 0, Tb_ActionSelectAll.Width) + IIf(Not Tb_ActionSelectNone.Visible, 0, Tb_ActionSelectNone.Width) + IIf(Not Tb_ActionDeleteSelected.Visible, 0, Tb_ActionDeleteSelected.Width)
            Panel_ChangeRep.Visible = True
            Panel_ChangeRep.BringToFront()
            SlcMultiCombo_ChangeRep.MyId = ""
            SlcMultiCombo_ChangeRep.MyText = ""
            ' The picker is emptied first, so an earlier choice cannot be applied by mistake.
            tb_ResultActions.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes every selected invoice in the results grid after checking the user's Delete right on
    ''' this voucher type and asking for confirmation.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(sender As Object, e As EventArgs) Handles Tb_ActionDeleteSelected.Click
        Dim y As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " &
             "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " &
             "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", "rights")
        ' No rights row for this user, voucher type and the 'Delete' access type means the user
        ' lacks the right.
        If y.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Dim myresult As Integer = MsgBox("Do you want to delete all selected invoices ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If myresult = DialogResult.Yes Then
                PBar.Visible = True
                PBar.Minimum = 0
                ' The progress bar's maximum is the last row index, matching the loop's x values.
                PBar.Maximum = Me.Grd_Results.RowCount - 1
                For x As Integer = 0 To Grd_Results.RowCount - 1
                    PBar.Value = x
                    ' Equals(…, True) is False for empty or null cells, so rows never ticked are
                    ' skipped.
                    If Equals(Grd_Results.Rows(x).Cells("Selected").Value, True) Then
                        ' The master row is deleted first, then its detail lines and postings, all
                        ' keyed by the same saletaxm_id.
                        Dim CmdDeleteSendSms As New MySqlCommand("delete from saletax_m where saletaxm_id=" & Grd_Results.Rows(x).Cells("saletaxm_id").Value, conn)
                        CmdDeleteSendSms.ExecuteNonQuery()

                        CmdDeleteSendSms = New MySqlCommand("delete from saletax_d where saletaxm_id=" & Grd_Results.Rows(x).Cells("saletaxm_id").Value, conn)
                        CmdDeleteSendSms.ExecuteNonQuery()
                        ' Its postings go as the entry tab's Delete (Delete_saletax) removes them.
                        CmdDeleteSendSms = New MySqlCommand("DELETE FROM " & FinancialsTable_Name & " WHERE m_id=@id AND floor(EntryType_id)=4", conn)
                        CmdDeleteSendSms.Parameters.AddWithValue("@id", Grd_Results.Rows(x).Cells("saletaxm_id").Value)
                        ' Postings are removed only when this voucher type keeps financial entries
                        ' or stock entries. The ids 4 and 2 match the ones update_financials and
                        ' update_StockEntries are given elsewhere in this class.
                        If FinancialEntries = 1 Then CmdDeleteSendSms.ExecuteNonQuery()
                        CmdDeleteSendSms = New MySqlCommand("DELETE FROM " & StocksTable_Name & " WHERE m_id=@id AND EntryType_id=2", conn)
                        CmdDeleteSendSms.Parameters.AddWithValue("@id", Grd_Results.Rows(x).Cells("saletaxm_id").Value)
                        If StockEntries = 1 Then CmdDeleteSendSms.ExecuteNonQuery()
                    End If
                    ' DoEvents lets the progress bar repaint during a long delete.
                    Application.DoEvents()
                Next
                MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Reloads ds_saletax with the saved sqlCmd_saletax, so the record list no longer
                ' holds deleted invoices.
                ds_saletax.Reset()
                da_saletax.SelectCommand = sqlCmd_saletax
                da_saletax.Fill(ds_saletax, "saletax_m")
                ' RowPosition is pulled back to the last row when it now points past the end.
                ' Example: 10 rows left and RowPosition 12 gives 9. If no rows remain it becomes
                ' −1.
                If ds_saletax.Tables(0).Rows.Count > RowPosition Then
                Else
                    RowPosition = ds_saletax.Tables(0).Rows.Count - 1
                End If
                PBar.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticks every result row. The status bar is then set from the list totals instead of being
    ''' summed row by row.
    ''' </summary>
    Private Sub Tb_ActionSelectAll_Click(sender As Object, e As EventArgs) Handles Tb_ActionSelectAll.Click
        If Grd_Results.RowCount <= 0 Then Exit Sub
        PBar.Visible = True
        PBar.Minimum = 0
        PBar.Maximum = Me.Grd_Results.RowCount - 1
        For x As Integer = 0 To Grd_Results.RowCount - 1
            PBar.Value = x
            Grd_Results.Rows(x).Cells("Selected").Value = True
            Application.DoEvents()
        Next
        PBar.Visible = False
        ' With all rows selected, the selected count and value equal the list totals and the
        ' unselected value is 0.
        Tb_StatusSelectedCount.Text = Tb_StatusTotalCount.Text
        Tb_StatusSelected.Text = Lbl_ListTotal.Text
        Tb_StatusUnSelected.Text = 0
    End Sub

    ''' <summary>
    ''' Unticks every row and sets the status bar to show nothing selected.
    ''' </summary>
    Private Sub Tb_ActionSelectNone_Click(sender As Object, e As EventArgs) Handles Tb_ActionSelectNone.Click
        PBar.Visible = True
        PBar.Minimum = 0
        ' With no rows the maximum is left alone, the loop never runs and only the status totals
        ' reset.
        If Grd_Results.RowCount > 0 Then PBar.Maximum = Me.Grd_Results.RowCount - 1
        For x As Integer = 0 To Grd_Results.RowCount - 1
            PBar.Value = x
            Grd_Results.Rows(x).Cells("Selected").Value = False
            Application.DoEvents()
        Next
        PBar.Visible = False
        Tb_StatusSelectedCount.Text = 0
        Tb_StatusSelected.Text = 0
        Tb_StatusUnSelected.Text = Lbl_ListTotal.Text
    End Sub

    ''' <summary>
    ''' Toolbar entry for adding size/colour lines.
    ''' </summary>
    Private Sub Tb_AddD_SizeColor_Click(sender As Object, e As EventArgs) Handles Tb_AddD_SizeColor.Click
        Add_saletaxd_SizeColor()
    End Sub

    ' **************************************************************************
    '   Routine contains the code for Add Option in toolstip .
    ' **************************************************************************
    Private Sub Tb_AddSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddSettlement.Click
        ' Opens the settlement dialog for a new settlement on this invoice. It returns at once if
        ' the Add button is hidden.
        Dim thisForm As Frm_SaleTaxInvoice4_Settlement
        If Not Tb_AddSettlement.Visible Then Exit Sub

        ' The dialog is given this form as SourceForm and is disposed once ShowDialog returns.
        thisForm = New Frm_SaleTaxInvoice4_Settlement()
        thisForm.Text = "Add New " & Me.Text & " Settlement"
        thisForm.SourceForm = Me
        thisForm.ShowDialog()
        thisForm.Dispose()
        ' Recomputes the settlement figures after the dialog closes, whether it saved or was
        ' cancelled.
        update_settlement()

    End Sub

    ''' <summary>
    ''' Closes the change-rep panel and unlocks what opening it had locked.
    ''' </summary>
    Private Sub Tb_ChangeRepCancel_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ChangeRepCancel.Click
        If Panel_ChangeRep.Visible Then
            Panel_ChangeRep.Visible = False
            Flp_List.Enabled = True
            Grd_Results.Enabled = True
            tb_ResultActions.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen representative to every selected invoice with one UPDATE. The user needs
    ''' the 'Edit' right on this voucher type.
    ''' </summary>
    Private Sub Tb_ChangeRepOK_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ChangeRepOK.Click
        Dim dsRight As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If dsRight.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        ' With no representative chosen the panel stays open and nothing is asked.
        If Common.MyConvertToDecimal(SlcMultiCombo_ChangeRep.MyId) = 0 Then Exit Sub
        Dim Resp As Integer = MsgBox("Do you want to change " & Representative_caption & " to," & vbNewLine & SlcMultiCombo_ChangeRep.MyText & " (" & SlcMultiCombo_ChangeRep.MyId & ") ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        Dim saletaxm_ids As String = ""
        If Resp = MsgBoxResult.Yes Then
            For i = 0 To (Grd_Results.RowCount - 1)
                Dim Selected As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
                If Selected Then
                    ' Builds a comma list of the selected invoices' ids. Example: rows 12, 15 and
                    ' 20 selected give "12,15,20".
                    saletaxm_ids = IIf(Len(saletaxm_ids) = 0, Grd_Results.Rows(i).Cells("saletaxm_id").Value, saletaxm_ids & "," & Grd_Results.Rows(i).Cells("saletaxm_id").Value)
                End If
            Next

            ' The UPDATE runs only when at least one row was selected. The success message still
            ' appears even if none was.
            If Common.MyConvertToDecimal(SlcMultiCombo_ChangeRep.MyId) <> 0 And Len(saletaxm_ids) > 0 Then
                Dim oCmd = New MySql.Data.MySqlClient.MySqlCommand("update saletax_m set rep_id=" & Common.MyConvertToDecimal(CType(SlcMultiCombo_ChangeRep.MyId, String)) & " where saletaxm_id in (" & saletaxm_ids & ")", conn) : oCmd.ExecuteNonQuery()
            End If

            MessageBox.Show("Changed successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The panel is closed and the list unlocked whether the user answered Yes or No.
        Call Tb_ChangeRepCancel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Leaving the transaction-type box refills the item detail fields for the picked item and
    ''' quantity unit, with the new type taken into account.
    ''' </summary>
    Private Sub Tb_CmbTransType_LostFocus(sender As Object, e As System.EventArgs) Handles Tb_CmbTransType.LostFocus
        Fill_ItemDetail(Tb_CmbTransType, "", MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId), Cmb_Units.SelectedValue, 0)
    End Sub

    ''' <summary>
    ''' Removes the current item's lines and then recalculates the invoice totals.
    ''' </summary>
    Private Sub Tb_DeleteD_SizeColor_Click(sender As Object, e As EventArgs) Handles Tb_DeleteD_SizeColor.Click
        delete_saletaxd_SizeColor()
        Update_net()
    End Sub

    ''' <summary>
    ''' Toolbar delete for touch lines; same path as the keypad minus key.
    ''' </summary>
    Private Sub Tb_DeleteD_Touch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteD_Touch.Click
        Call delete_saletaxd_Touch()
    End Sub

    ' **************************************************************************
    '   Routine contains the code for Delete Option in toolstip .
    ' **************************************************************************
    Private Sub Tb_DeleteSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteSettlement.Click

        ' Deletes the current settlement row from the database and from the grid, then recomputes
        ' the settlement figures. Nothing happens without a current row or when the button is
        ' hidden.
        If Grd_Settlement.CurrentCellAddress.Y < 0 Then Exit Sub

        If Not Tb_DeleteSettlement.Visible Then Exit Sub

        ' The first cell of a settlement row holds its SaleTaxMsettlement_id.
        Dim cmd As New MySqlCommand("delete from saletax_m_settlement  where SaleTaxMsettlement_id=" & Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells(0).Value, conn)
        cmd.ExecuteNonQuery()
        ' The grid row is removed only after the database delete, so a failed delete leaves the
        ' grid as it was.
        Grd_Settlement.Rows.Remove(Grd_Settlement.CurrentRow)
        update_settlement()

    End Sub

    ''' <summary>
    ''' Toolbar entry for editing size/colour lines.
    ''' </summary>
    Private Sub Tb_EditD_SizeColor_Click(sender As Object, e As EventArgs) Handles Tb_EditD_SizeColor.Click
        Edit_saletaxd_SizeColor()
    End Sub

    ' **************************************************************************
    '   Routine contains the code for Edit Option in toolstip .
    ' **************************************************************************
    Private Sub Tb_EditSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditSettlement.Click
        ' Opens the settlement dialog in edit mode. A current row is needed, but the dialog gets
        ' only this form as SourceForm, not the row itself.
        Dim thisForm As Frm_SaleTaxInvoice4_Settlement
        If Grd_Settlement.CurrentCellAddress.Y < 0 Then Exit Sub

        If Not Tb_EditSettlement.Visible Then Exit Sub

        thisForm = New Frm_SaleTaxInvoice4_Settlement()
        thisForm.Text = "Edit " & Me.Text & " Settlement"

        thisForm.SourceForm = Me
        thisForm.ShowDialog()
        thisForm.Dispose()
        ' Recomputes settlements after the dialog closes, as the Add path does.
        update_settlement()

    End Sub

    ''' <summary>
    ''' Asks for an invoice number and loads it, after checking the user's 'Search' right on this
    ''' voucher type.
    ''' </summary>
    Private Sub Tb_FindTouch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_FindTouch.Click


        Dim dsRight As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If dsRight.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        ' The entry goes through MyConvertToDecimal and then CInt. An entry that converts to 0, or
        ' a cancelled prompt, loads nothing.
        Dim Find_ID As Integer = CInt(Common.MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find")))
        If Find_ID = 0 Then Exit Sub
        Call Fill_All(0, 0, Find_ID, 0)
    End Sub

    ''' <summary>
    ''' Loads an invoice of the "insert from" voucher type by its display number, so its content can
    ''' be brought into this screen. The prompt names that voucher type.
    ''' </summary>
    Private Sub Tb_InsertFrom_Click(sender As Object, e As EventArgs) Handles Tb_InsertFrom.Click
        Dim ds As DataSet = MyDataSet("select vouchertype_name from vouchertype where vouchertype_id=" & InsertFrom_VoucherTypeId, "vouchertype")
        ' The voucher type's name is read from the first row of the lookup and shown in the
        ' prompt.
        Dim InvoiceNo As Integer = MyConvertToDecimal(InputBox("Enter " & ds.Tables(0).Rows(0)(0) & " to insert", "", ""))
        ' Nothing for an Integer is 0, so an invoice number of 0, or a blank prompt, skips the
        ' load.
        If Not InvoiceNo = Nothing Then
            Load_InsertFromVoucherType(0, InvoiceNo)
            ' The InsertFrom query has already been loaded into ds_saletax before Fill_All runs
            ' with the same number.
            Fill_All(0, 0, InvoiceNo, 0)
        End If
    End Sub

    ''' <summary>
    ''' Shows the history of the current line's item in a modal window titled with the item's name.
    ''' </summary>
    Private Sub Tb_ItemAndThisVTypeHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ItemAndThisVTypeHistory1.Click
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub

        Dim thisform = New Frm_ShowItemDetails4()
        thisform.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value
        thisform.Lbl_FormCaption.Text = thisform.Text
        ' The window receives this form and the button that opened it, so it can tell which
        ' history to show.
        thisform.SourceForm = Me
        thisform.SourceControl = Tb_ItemAndThisVTypeHistory1
        thisform.StartPosition = FormStartPosition.CenterScreen
        thisform.ShowDialog()
        thisform.Dispose()
    End Sub

    ''' <summary>
    ''' Attaches a picture to the current invoice. The file is uploaded by FTP under a new unique
    ''' name, then recorded in saletaxm_pic and added to the pictures grid.
    ''' </summary>
    Private Sub Tb_PicsAdd_Click(sender As Object, e As EventArgs) Handles Tb_PicsAdd.Click
        Dim O As New OpenFileDialog
        O.ShowDialog()
        ' A cancelled dialog leaves FileName empty.
        If O.FileName = "" Then Exit Sub
        Dim fileName As String = O.FileName
        Dim inFile As FileInfo
        Dim request As FtpWebRequest
        Dim requestStream As Stream

        inFile = New FileInfo(fileName)
        ' Files above 1,048,576 bytes (1 MB) are refused before anything is uploaded.
        If inFile.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The stored name is the user id, then the time down to milliseconds, then the original
        ' extension. Two uploads by the same user therefore get different names unless they fall
        ' in the same millisecond.
        Dim NewFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & inFile.Extension

        ' The FTP target is ftpServer_address followed by the new name, so the address must end
        ' with a path separator.
        request = DirectCast(WebRequest.Create(ftpServer_address & NewFileName), FtpWebRequest)
        request.Credentials = New NetworkCredential(My.Settings.InvoicePicturesFtp_User, My.Settings.InvoicePicturesFtp_Password)
        request.Method = WebRequestMethods.Ftp.UploadFile

        '-- Copy the contents of the file to the request stream.
        Dim fileContents As Byte() = IO.File.ReadAllBytes(O.FileName)

        ' The whole file is read into memory before the request stream opens. The Finally block
        ' closes the stream even if the write fails.
        requestStream = request.GetRequestStream()
        Try
            requestStream.Write(fileContents, 0, fileContents.Length)
        Finally
            requestStream.Close()
            requestStream.Dispose()
        End Try

        ' The database row is written only after the upload has finished. A failed upload throws
        ' before it, so no row points to a missing file.
        Dim Pictureman_id As Long = NextAvailableID("saletaxm_pic", "saletaxmpic_id", "")
        Dim MyCmd As New MySqlCommand("insert into saletaxm_pic (saletaxmpic_id,saletaxm_id,pic_filename,original_filename) values (" & Pictureman_id & "," & MyConvertToDecimal(Txt_Id.Text) & ",'" & MySqlHelper.EscapeString(NewFileName) & "','" & MySqlHelper.EscapeString(inFile.Name) & "')", conn)
        MyCmd.ExecuteNonQuery()
        Grd_Pics.Rows.Add(Pictureman_id, NewFileName, inFile.Name)
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        MsgBox("Attached Successfully", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Deletes the current picture from the FTP server first, then removes its row from the
    ''' database and from the grid.
    ''' </summary>
    Private Sub Tb_PicsDelete_Click(sender As Object, e As EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub

        ' The file to delete is named by the row's pic_filename cell, the unique name made at
        ' upload.
        Dim request As FtpWebRequest = WebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value)
        request.Credentials = New NetworkCredential(My.Settings.InvoicePicturesFtp_User, My.Settings.InvoicePicturesFtp_Password)
        request.Method = WebRequestMethods.Ftp.DeleteFile
        ' GetResponse throws if the server refuses the delete, so the database row and grid row
        ' are kept.
        Dim response As FtpWebResponse = request.GetResponse()
        Try
            '-- delete the file in database

            Dim MyCmd As New MySqlCommand("delete from saletaxm_pic where saletaxmpic_id=" & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("custpic_id").Value, conn)
            MyCmd.ExecuteNonQuery()

            Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)
        Finally
            ' The FTP response is closed even if the database delete fails.
            response.Close()
        End Try
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)


    End Sub

    ''' <summary>
    ''' Applies the chosen quantity unit to the current touch line. The line amount is recomputed,
    ''' the edit status updated and the totals refreshed, and in direct-save mode the line, the
    ''' master and the postings are written at once.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_QtyUnit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_QtyUnit.LostFocus
        If Not IsNumeric(Tb_Touch_Txt_Qty.Text) Or Not IsNumeric(Tb_Touch_Txt_Rate.Text) Then Exit Sub
        If Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim RowIndex As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y

        With Grd_SaleTax_Touch
            .Rows(RowIndex).Cells("QtyUnit_id").Value = Tb_Touch_Cmb_QtyUnit.SelectedValue
            .Rows(RowIndex).Cells("Qty Unit").Value = Tb_Touch_Cmb_QtyUnit.Text
            ' Amount = rate ÷ rate-unit multiplier × qty × qty-unit multiplier. Example: rate 120
            ' per dozen (UnitRateEqualTo 12) and qty 3 packs of 6 (UnitQtyEqualTo 6) give 120/12 ×
            ' 18 = 180.
            .Rows(RowIndex).Cells("Amount").Value = (.Rows(RowIndex).Cells(DiscPrice_Caption).Value / UnitRateEqualTo) * (.Rows(RowIndex).Cells("Qty").Value * UnitQtyEqualTo)
            ' Status rule: while adding, an Edited line is marked Inserted; while editing, an
            ' Original line becomes Edited. A line already Inserted or Deleted keeps its status.
            Select Case AddorEdit
                Case "Add"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                Case "Edit"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End Select
        End With
        Call Update_net_Touch()
        ' The direct-save chain runs in a fixed order: write the line, save the master,
        ' rationalize discounts, then refresh financial postings (4) and stock postings (2) if
        ' this voucher type keeps them.
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
            Call Fill_Item_of_TouchDGV_to_Db(RowIndex, 2)
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Reads the multiplier for the chosen quantity unit through func_itemMultiplier, for the item
    ''' whose id is in Tb_Touch_Txt_Item.Tag, and keeps it in UnitQtyEqualTo for the amount formula.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_QtyUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_QtyUnit.SelectedIndexChanged
        If IsNumeric(Tb_Touch_Cmb_QtyUnit.SelectedValue) Then
            ' A Tag that converts to 0 is sent as 0, so the item id in the SQL is always a number.
            Dim DsUnit As DataSet = Common.MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Tb_Touch_Cmb_QtyUnit.SelectedValue & ") as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & IIf(Common.MyConvertToDecimal(Tb_Touch_Txt_Item.Tag) = 0, 0, Tb_Touch_Txt_Item.Tag) & " and items_unit.itemunit_id=" & Tb_Touch_Cmb_QtyUnit.SelectedValue, "items")
            If DsUnit.Tables(0).Rows.Count > 0 Then
                ' A unit not found for the item falls back to 1, which leaves quantities unscaled.
                UnitQtyEqualTo = DsUnit.Tables(0).Rows(0)("multiplier")
            Else
                UnitQtyEqualTo = 1
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same as the quantity-unit handler, for the rate unit. It then reruns the rate handler so the
    ''' rate box and the line agree before totals are refreshed.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_RateUnit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_RateUnit.LostFocus
        If Not IsNumeric(Tb_Touch_Txt_Qty.Text) Or Not IsNumeric(Tb_Touch_Txt_Rate.Text) Then Exit Sub
        If Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim RowIndex As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y
        With Grd_SaleTax_Touch
            .Rows(RowIndex).Cells("RateUnit_id").Value = Tb_Touch_Cmb_RateUnit.SelectedValue
            .Rows(RowIndex).Cells("Rate Unit").Value = Tb_Touch_Cmb_RateUnit.Text
            .Rows(RowIndex).Cells("Amount").Value = (.Rows(RowIndex).Cells(DiscPrice_Caption).Value / UnitRateEqualTo) * (.Rows(RowIndex).Cells("Qty").Value * UnitQtyEqualTo)
            Select Case AddorEdit
                Case "Add"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                Case "Edit"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End Select
        End With
        ' The rate handler also refreshes totals and, in direct-save mode, saves the master, so
        ' both steps run twice on this path.
        Call Tb_Touch_Txt_Rate_LostFocus(sender, e)
        Call Update_net_Touch()
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
            Call Fill_Item_of_TouchDGV_to_Db(RowIndex, 2)
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen rate unit, stores its multiplier in UnitRateEqualTo and, when
    ''' item-profile rates apply, fills the rate box with that unit's price.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_RateUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_RateUnit.SelectedIndexChanged
        If IsNumeric(Tb_Touch_Cmb_RateUnit.SelectedValue) Then
            Dim DsUnit As DataSet = Common.MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Tb_Touch_Cmb_RateUnit.SelectedValue & ") as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & IIf(Common.MyConvertToDecimal(Tb_Touch_Txt_Item.Tag) = 0, 0, Tb_Touch_Txt_Item.Tag) & " and items_unit.itemunit_id=" & Tb_Touch_Cmb_RateUnit.SelectedValue, "items")
            If DsUnit.Tables(0).Rows.Count > 0 Then
                If ItemProfileRate_Applicable = 1 Then
                    ' Rate = discounted price × unit multiplier. Example: a unit price of 10 with
                    ' multiplier 12 gives 120.
                    Tb_Touch_Txt_Rate.Text = DsUnit.Tables(0).Rows(0)("discounted_price") * DsUnit.Tables(0).Rows(0)("multiplier")
                End If
                UnitRateEqualTo = DsUnit.Tables(0).Rows(0)("multiplier")
            Else
                ' An unknown unit resets the multiplier to 1 and the rate to 0.
                UnitRateEqualTo = 1
                Tb_Touch_Txt_Rate.Text = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the typed quantity into the current touch line and recomputes its amount with the
    ''' same formula. It then follows the same status and direct-save steps as the unit handlers.
    ''' </summary>
    Private Sub Tb_Touch_Txt_Qty_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Touch_Txt_Qty.LostFocus
        If IsNumeric(Me.Tb_Touch_Txt_Qty.Text) = False Or IsNumeric(Me.Tb_Touch_Txt_Rate.Text) = False Then Exit Sub
        If Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim task_row As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y
        With Grd_SaleTax_Touch
            .Rows(task_row).Cells("Qty").Value = Me.Tb_Touch_Txt_Qty.Text
            ' Reads the just-written Qty cell back, so the amount uses the same value the line now
            ' holds.
            .Rows(task_row).Cells("Amount").Value = .Rows(task_row).Cells(Me.DiscPrice_Caption).Value / Me.UnitRateEqualTo * (.Rows(task_row).Cells("Qty").Value * Me.UnitQtyEqualTo)
            Select Case Me.AddorEdit
                Case "Add"
                    If .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                Case "Edit"
                    If .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End Select

        End With
        Call Update_net_Touch()
        If Me.SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            Call Fill_Item_of_TouchDGV_to_Db(task_row, 2)
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Copies the typed rate into the line's discounted-price column, named by DiscPrice_Caption,
    ''' and recomputes the amount, status and totals.
    ''' </summary>
    Private Sub Tb_Touch_Txt_Rate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Touch_Txt_Rate.LostFocus
        If Not IsNumeric(Tb_Touch_Txt_Qty.Text) Or Not IsNumeric(Tb_Touch_Txt_Rate.Text) Then Exit Sub
        ' The row is read before the check, so with no current row only the guard below stops the
        ' update.
        Dim RowIndex As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y
        If RowIndex >= 0 Then
            With Grd_SaleTax_Touch
                .Rows(RowIndex).Cells(DiscPrice_Caption).Value = Tb_Touch_Txt_Rate.Text
                .Rows(RowIndex).Cells("Amount").Value = (.Rows(RowIndex).Cells(DiscPrice_Caption).Value / UnitRateEqualTo) * (.Rows(RowIndex).Cells("Qty").Value * UnitQtyEqualTo)
                Select Case AddorEdit
                    Case "Add"
                        If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                    Case "Edit"
                        If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                End Select
            End With

            Call Update_net_Touch()
            ' In direct-save mode this path saves the master and postings but does not call
            ' Fill_Item_of_TouchDGV_to_Db for the line, unlike the quantity and unit handlers.
            If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
                Call save_touch_masterdata()
                Call Update_DiscRationalized_Touch()
                If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
                If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole value on entry, so typing replaces it.
    ''' </summary>
    Private Sub Tb_TxtItemsDisc2Percent_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDisc2Percent.GotFocus
        Tb_TxtItemsDisc2Percent.SelectAll()
    End Sub

    ''' <summary>
    ''' Only digits, '.' and '%' can be typed, plus backspace (8). A minus sign is blocked, so
    ''' negative values cannot be typed in.
    ''' </summary>
    Private Sub Tb_TxtItemsDisc2Percent_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsDisc2Percent.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Dim strValidChars As String
        strValidChars = "0123456789.%"
        ' Backspace is let through before the character check, since it is not in the allowed
        ' list.
        If KeyAscii = 8 Then Exit Sub
        If strValidChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Puts the second discount percent into the current line, then recomputes the amount, the
    ''' per-piece rate, the edit status and the invoice totals. Every editor box involved must hold
    ''' a number, or nothing happens.
    ''' </summary>
    Private Sub Tb_TxtItemsDisc2Percent_LostFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDisc2Percent.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Then
            Exit Sub
        End If
        With Grd_SaleTax
            Dim SelectedRowIndex As Integer = Grd_SaleTax.CurrentCellAddress.Y
            If SelectedRowIndex < 0 Then
                Exit Sub
            End If
            ' Calc_Amount runs after the cell is written, so it sees the new percent.
            .Rows(SelectedRowIndex).Cells("Disc2.%").Value = Tb_TxtItemsDisc2Percent.Text
            Calc_Amount()
            ' Rate/Pc = Amount ÷ Total Pcs, rounded to Decimals. Example: 500 over 40 pieces gives
            ' 12.5. Zero pieces give 0 instead of a division by zero.
            If MyConvertToDecimal(.Rows(SelectedRowIndex).Cells("Total Pcs").Value) = 0 Then
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = 0
            Else
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = Common.MyConvertToCurrency_X(.Rows(SelectedRowIndex).Cells("Amount").Value / .Rows(SelectedRowIndex).Cells("Total Pcs").Value, Decimals)
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        Update_net()
    End Sub

    ''' <summary>
    ''' Selects the whole value on entry, so typing replaces it.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscPercent_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDiscPercent.GotFocus
        Tb_TxtItemsDiscPercent.SelectAll()
    End Sub

    ''' <summary>
    ''' Same key filter as the second-discount box.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscPercent_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsDiscPercent.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Dim strValidChars As String
        strValidChars = "0123456789.%"
        If KeyAscii = 8 Then Exit Sub
        If strValidChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same flow as the second-discount handler, for the first discount percent. Its guard does not
    ''' look at the second-discount boxes.
    ''' </summary>
    Private Sub Tb_TxtItemsDiscPercent_LostFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsDiscPercent.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Then
            Exit Sub
        End If
        With Grd_SaleTax
            Dim SelectedRowIndex As Integer = Grd_SaleTax.CurrentCellAddress.Y
            If SelectedRowIndex < 0 Then
                Exit Sub
            End If
            .Rows(SelectedRowIndex).Cells("Disc.%").Value = Tb_TxtItemsDiscPercent.Text
            Calc_Amount()
            If MyConvertToDecimal(.Rows(SelectedRowIndex).Cells("Total Pcs").Value) = 0 Then
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = 0
            Else
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = Common.MyConvertToCurrency_X(.Rows(SelectedRowIndex).Cells("Amount").Value / .Rows(SelectedRowIndex).Cells("Total Pcs").Value, Decimals)
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        Update_net()
    End Sub

    ''' <summary>
    ''' Selects the whole value on entry, so typing replaces it.
    ''' </summary>
    Private Sub Tb_TxtItemsTaxPercent_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsTaxPercent.GotFocus
        Tb_TxtItemsTaxPercent.SelectAll()
    End Sub

    ''' <summary>
    ''' Same key filter as the discount boxes.
    ''' </summary>
    Private Sub Tb_TxtItemsTaxPercent_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsTaxPercent.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        Dim strValidChars As String
        strValidChars = "0123456789.%"
        If KeyAscii = 8 Then Exit Sub
        If strValidChars.IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same flow for the tax percent. The column name is built from Tax_Caption plus " %", so it
    ''' changes when the tax caption changes.
    ''' </summary>
    Private Sub Tb_TxtItemsTaxPercent_LostFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsTaxPercent.LostFocus
        If Not IsNumeric(Tb_TxtItemsQtyC.Text) Or Not IsNumeric(Tb_TxtItemsRateC.Text) Or _
    Not IsNumeric(Tb_TxtItemsDisc2Percent.Text) Or Not IsNumeric(Tb_TxtItemsDisc2Value.Text) Or Not IsNumeric(Tb_TxtItemsDiscPercent.Text) _
    Or Not IsNumeric(Tb_TxtItemsDiscValue.Text) Or Not IsNumeric(Tb_TxtItemsTaxPercent.Text) Or Not IsNumeric(Tb_TxtItemsTaxValue.Text) Then
            Exit Sub
        End If
        With Grd_SaleTax
            Dim SelectedRowIndex As Integer = Grd_SaleTax.CurrentCellAddress.Y
            If SelectedRowIndex < 0 Then
                Exit Sub
            End If
            ' Example: with Tax_Caption "GST" the value goes into the "GST %" column.
            .Rows(SelectedRowIndex).Cells(Tax_Caption & " %").Value = Tb_TxtItemsTaxPercent.Text
            Calc_Amount()
            If MyConvertToDecimal(.Rows(SelectedRowIndex).Cells("Total Pcs").Value) = 0 Then
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = 0
            Else
                .Rows(SelectedRowIndex).Cells("Rate/Pc").Value = Common.MyConvertToCurrency_X(.Rows(SelectedRowIndex).Cells("Amount").Value / .Rows(SelectedRowIndex).Cells("Total Pcs").Value, Decimals)
            End If
            Select Case AddorEdit
                Case "Add"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
                    End If
                Case "Edit"
                    If .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Original Then
                        .Rows(SelectedRowIndex).Cells("Edit_Status").Value = Detail_EditStatus.Edited
                    End If
            End Select
        End With
        Update_net()
    End Sub

    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    Private Sub Tmr_GridCellEnter_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_GridCellEnter.Tick
        ' Timer-driven sync from the current item line to the editor controls above the grid. With
        ' no current row the timer stays enabled and tries again on the next tick.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub

        Txt_GroupTag.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Group").Value
        tb_LblItemLocalId.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item Local #").Value

        ' The barcode box is cleared, and the item picker is set straight from the line's item id
        ' and name.
        Tb_TxtItemsBarcode.Text = ""    '------barcode
        SlcMultiCombo_ItemAddbyBarcode.MyId = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value
        SlcMultiCombo_ItemAddbyBarcode.MyText = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value

        '-----------------------------Sizes and colors---------------------------------------------------------------------------------
        If Size_Visible = 1 And color_visible = 1 Then
            ' The sizes and colours combos are limited to those linked to this item through
            ' items_sizes and items_colors.
            If 1 = 1 Then
                FillComboBox(Cmb_Sizes, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & Size_VoucherTypeId & " and company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and customertype_id in (select size_id from items_sizes where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")
                FillComboBox(Cmb_Colors, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & color_vouchertypeid & " and company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and customertype_id in (select color_id from items_colors where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")
                ShowComboText(Cmb_Colors, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("color_id").Value)
                ShowComboText(Cmb_Sizes, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("size_id").Value)
            End If
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        If UnitComboFilled = False Then
            ' The unit combos are refilled only while UnitComboFilled is False. Only units whose
            ' level is in VisibleLevels are offered.
            FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")
            FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")
        End If
        SlcMultiCombo_FromLocation.MyId = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("From Location #").Value
        SlcMultiCombo_FromLocation.MyText = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(FromLocationD_Caption).Value
        SlcMultiCombo_ToLocation.MyId = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("To Location #").Value
        SlcMultiCombo_ToLocation.MyText = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(ToLocationD_Caption).Value

        Tb_TxtItemsQtyC.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value
        ShowComboText(Cmb_Units, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value)

        Tb_TxtItemsRateC.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value
        ShowComboText(Cmb_UnitRate, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value)

        Tb_TxtItemsDiscPercent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc.%").Value
        Tb_TxtItemsDiscValue.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value

        Tb_TxtItemsDisc2Percent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2.%").Value
        Tb_TxtItemsDisc2Value.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value

        Tb_TxtItemsTaxPercent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " %").Value
        Tb_TxtItemsTaxValue.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " Value").Value

        Tb_TxtItemsMinRate.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Min. Rate").Value

        Tb_CmbTransType.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Type").Value

        ' Balance and cost lookups run only while adding or editing, and only if enabled for this
        ' voucher type.
        If WhileScrollingItemsGrid_ShowBalance = 1 And AddorEdit <> "" Then showTb_ItemBalance()
        If WhileScrollingItemsGrid_ShowCost = 1 And AddorEdit <> "" Then ShowTb_ItemCost()

        ' Stops the timer, so each sync runs once per cell change.
        Tmr_GridCellEnter.Enabled = False
    End Sub

    ''' <summary>
    ''' On Enter, finds a customer of the party voucher types by display number or by reference. It
    ''' fills the customer fields, or clears them when no match is found.
    ''' </summary>
    Private Sub Txt_CustId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_CustId.KeyPress
        ' Character 13 is the Enter key; other keys pass through untouched.
        If Asc(e.KeyChar) = 13 Then
            Dim CmdCommand As New MySqlCommand("" & _
                                              "SELECT        customers.customer_id AS Id, customers.customer_name AS Name, " & _
                                               "customers.customer_cellno AS Contact, customers.customer_address AS Address, " & _
                                               "customer_type.customertype_name as 'Cust Type', " & _
                                               "letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid' " & _
                                              "FROM            customers LEFT OUTER JOIN " & _
                                               "letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN " & _
                                               "customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                              "WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & _
                                              " and (customers.display_id=" & MyConvertToDecimal(sender.Text) & " or customers.ref =@ref ) " _
                                                                         & "and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " _
                                               & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id) & "", conn)
            ' The same text is tried as a number against display_id and as text against ref.
            ' Example: "105" matches display id 105 or reference "105". Text that is not a number
            ' gives display_id 0.
            CmdCommand.Parameters.AddWithValue("@ref", CStr(sender.Text))

            Dim adp As New MySqlDataAdapter(CmdCommand)
            Dim ds As New DataSet
            adp.Fill(ds, "customers")
            ' If several customers match, the first returned row wins.
            If ds.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer.MyId = ds.Tables(0).Rows(0).Item("id")
                SlcMultiCombo_Customer.MyText = ds.Tables(0).Rows(0).Item("name")
                Txt_CustomerCellNo.Text = ds.Tables(0).Rows(0).Item("Contact")
                Txt_CustomerDetail.Text = ds.Tables(0).Rows(0).Item("Address")
                txt_CustType.Text = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("Cust Type")), "", ds.Tables(0).Rows(0).Item("Cust Type"))
                Cmb_LetterHead.SelectedValue = ds.Tables(0).Rows(0).Item("Hid")
            Else
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""
                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
                txt_CustType.Text = ""
                ' SelectedIndex −1 leaves the letter-head combo with nothing chosen.
                Cmb_LetterHead.SelectedIndex = -1
            End If
            ' The follow-up runs after a miss as well as a hit, so dependent fields are cleared
            ' together with the customer.
            doAfterSelectingCustomer()
            sender.Focus()
            sender.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a font for any total box by double-clicking it. The font is stored per
    ''' user in object_params under the control's name, which is how Load_ObjectFont finds it again.
    ''' </summary>
    Private Sub Txt_GrandTotal_DoubleClick(sender As Object, e As EventArgs) Handles _
        Txt_GrandTotal.DoubleClick, Txt_TotalTax.DoubleClick, Txt_TotalTradeOffer.DoubleClick, Txt_TotalDisc.DoubleClick, Txt_SubTotalBeforeTax.DoubleClick, Txt_SubTotalBeforeDisc.DoubleClick, _
        Txt_TotalWeight.DoubleClick, Txt_FreightTotal.DoubleClick, Txt_TotalAfterFreight.DoubleClick, Txt_TotalAfterSpecialDiscount.DoubleClick, Txt_TotalAfterPaid.DoubleClick, _
        Txt_TotalAfterPreviousBal.DoubleClick, Txt_PreviousBal.DoubleClick, Txt_ChangeReturn.DoubleClick, Txt_AmountAfterValueAddion.DoubleClick, Txt_ValueAddition.DoubleClick, Txt_Saving.DoubleClick, _
        Txt_TotalAsPerMRP.DoubleClick, Txt_TotalAsPerMin.DoubleClick, Txt_TotalTax2.DoubleClick, Txt_TotalWht.DoubleClick, Txt_TotalDistDisc.DoubleClick, Txt_TotalSoleDisc.DoubleClick, _
        Txt_GrandTotalForex.DoubleClick, Txt_TotalDisc2.DoubleClick, Txt_Commission.DoubleClick, Txt_TotalAfterCommission.DoubleClick, Txt_IbftCharges.DoubleClick, Txt_TotalAfterIbftCharges.DoubleClick, Txt_TotalCarry.DoubleClick, Txt_TotalZakat.DoubleClick
        ' The dialog opens on the box's current font.
        Dim fd As New FontDialog
        fd.Font = sender.Font
        ' The dialog result is not checked. A cancelled dialog leaves fd.Font as it started, so
        ' the current font is stored again.
        fd.ShowDialog()
        sender.Font = fd.Font
        ' One object_params row per user and control: it is updated if found, otherwise inserted.
        Dim ds As DataSet = MyDataSet("select * from object_params where User_Id=" & CurrentUser_Id & " and Obj='" & sender.name & "'", "object_params")
        If ds.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update object_params set Param='" & fd.Font.ToString & "' where User_Id=" & CurrentUser_Id & " and Obj='" & sender.name & "'")
        Else
            ExecuteQuery("insert into object_params (User_Id,Obj,Param) values (" & CurrentUser_Id & ",'" & sender.name & "','" & fd.Font.ToString & "')")
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the net totals whenever the special discount changes.
    ''' </summary>
    Private Sub Txt_SpecialDiscount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_SpecialDiscount.TextChanged
        update_Net_2()
        ' When cash adjustment is recommended and both the cash-adjustment and discount-tender
        ' fields are shown, the cash adjusted is set to the new total after discount. The totals
        ' are then computed again so they include that cash.
        If RecommendCashAdjAfterDiscTender_Enabled = 1 And CashAdj_Visible = 1 And DiscTender_Visible = 1 Then
            Txt_AmountAdjustedCash.Text = Txt_TotalAfterSpecialDiscount.Text
            update_Net_2()
        End If
    End Sub

    ''' <summary>
    ''' On Enter, looks up an employee in a per-customer external list. The customer record holds
    ''' the server type, connection string and table to search.
    ''' </summary>
    Private Sub Txt_SubListEmpId_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SubListEmpId.KeyPress
        If e.KeyChar = Chr(13) Then

            ' Settings are read for the customer in the customer picker; with none picked the id
            ' is 0.
            Dim ds As DataSet = MyDataSet("select SubList_ServerType,SubList_ConnectionString,SubList_DbName,SubList_TableName,SubList_IdFieldName,SubList_DetailFieldName   from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
            If ds.Tables(0).Rows.Count > 0 Then
                ' A blank or "-" server type means the customer has no external list, and the
                ' connection string is cleared.
                If ds.Tables(0).Rows(0).Item("SubList_ServerType") <> "" And ds.Tables(0).Rows(0).Item("SubList_ServerType") <> "-" Then
                    ' Only "MSSQL" is handled. Any other type does nothing and keeps the previous
                    ' connection settings.
                    Select Case ds.Tables(0).Rows(0).Item("SubList_ServerType")
                        Case "MSSQL"
                            MsConnectionString = ds.Tables(0).Rows(0).Item("SubList_ConnectionString")
                            MsSqlConn = New SqlClient.SqlConnection(MsConnectionString)
                            Dim dsSub As DataSet = MyMsDataSet("select * from " & ds.Tables(0).Rows(0).Item("SubList_TableName") & " where id=" & MyConvertToDecimal(Txt_SubListEmpId.Text), ds.Tables(0).Rows(0).Item("SubList_TableName"))
                            If dsSub.Tables(0).Rows.Count > 0 Then

                                Txt_SubListEmpName.Text = dsSub.Tables(0).Rows(0).Item("name")
                                Txt_SubListEmpDetail.Text = dsSub.Tables(0).Rows(0).Item("detail")

                            Else
                                Txt_SubListEmpName.Text = ""
                                Txt_SubListEmpDetail.Text = ""
                            End If
                    End Select
                Else
                    ' Clearing MsConnectionString drops any external connection string kept from
                    ' an earlier customer.
                    MsConnectionString = ""
                End If
            Else
                MsConnectionString = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes every line of the current line's item, not just the current row, so all size/colour
    ''' variants of that item go together.
    ''' </summary>
    Public Sub delete_saletaxd_SizeColor()
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Tb_AddDeleteEditD.Visible Then Exit Sub
        With Grd_SaleTax
            Dim ItemId As Object = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value
            ' The loop runs from the last row to the first, so removing a row never shifts rows
            ' still to be checked. Example: item 7 on rows 1 and 3 of 5 gets row 3 removed, then
            ' row 1.
            For i = .RowCount - 1 To 0 Step -1
                ' Rows are matched by the current row's Item # cell value.
                If .Rows(i).Cells("Item #").Value = ItemId Then .Rows.RemoveAt(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Deletes the current touch line unless another sale line refers to it through DcD_id. How it
    ''' deletes depends on the save mode, and afterwards totals and any direct-save postings are
    ''' refreshed.
    ''' </summary>
    Private Sub delete_saletaxd_Touch()
        If Me.Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Me.Tb_AddDeleteEditD_Touch.Visible Then Exit Sub
        ' Only a line that already has a database id (Trans # ≥ 1) can be referenced, so new lines
        ' skip the check.
        If Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Trans #").Value >= 1 Then
            Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(count(saletaxd_id),0) FROM saletax_d WHERE DcD_id=" & Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Trans #").Value, "saletax_d")
            If ds.Tables(0).Rows(0)(0) > 0 Then
                MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        ' Direct save deletes the line from saletax_d at once and drops the grid row.
        If SaveDirect_Enabled = 1 Then
            Common.ExecuteQuery("delete from saletax_d where saletaxd_id in (" & Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Trans #").Value & ")")
            Grd_SaleTax_Touch.Rows.Remove(Grd_SaleTax_Touch.CurrentRow)
        ElseIf AddorEdit = "Edit" Then
            ' While editing without direct save, the line is marked Deleted and hidden instead of
            ' removed, so the later save still knows to delete it. Row-position counting skips
            ' such hidden rows.
            Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Deleted
            Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Visible = False 'This will hide the row and the delete row won't show when clicked on "section details"
        ElseIf AddorEdit = "Add" Then
            ' A line added in this session is not in the database yet, so removing the grid row is
            ' enough.
            Grd_SaleTax_Touch.Rows.Remove(Grd_SaleTax_Touch.CurrentRow)
        End If
        Call Update_net_Touch()
        ' After a direct delete, the master, discounts and postings are refreshed in the same
        ' order as the edit handlers.
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

End Class
