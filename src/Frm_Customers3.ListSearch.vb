' Loads the customer search grid, the party ledger view and some read-only display helpers for the
' customers form. The search first checks the user's Search right for the voucher type in Me.Tag.
' It then builds one SELECT whose columns follow the form's *_Visible flags and whose aliases come
' from the *_Caption fields, and binds the result to Grd_Results. A double-click or Space on a row
' hands that customer_id to Fill_All on the entry tab. The read-only helpers cover a
' TableLayoutPanel with a label copy named "ROPanel", which dispose_ROPanel later finds by that
' name and removes.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

#Region "Search Result Tab Code"
   Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
       Dim cmd As MySqlCommand
       Dim cmdList As MySqlCommand

       Dim str As String
       Dim str_search As String
       Dim da As MySqlDataAdapter
       Dim dsS As DataSet
       Dim Show_Subscriptions As Integer


       ' The subquery returns right_id, or 0 when it is null. When no rights row matches at all,
       ' ExecuteScalar returns Nothing and CInt(Nothing) is 0, so a missing row and a zero right
       ' both stop the search.
       cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @VoucherTypeId) AND (rights.user_id = (select user_id from users where user_name=@UserName)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
       cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
       cmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)

       If CInt(cmd.ExecuteScalar) = 0 Then
           MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
           Exit Sub
       End If

       ' This check runs after the rights query, so a user without rights still sees the message
       ' before this exit.
       If Created = False Then : Exit Sub : End If
       ' The zone check is skipped when results are shown automatically. Otherwise a ticked zone
       ' box needs a numeric MyId, because that id is concatenated straight into the filter text.
       If ShowResult_Auto = 0 Then
           If Chk_ZoneFind.Checked = True And Not IsNumeric(SlcMultiCombo_ZoneFind.MyId) Then
               MsgBox("Please select proper " & Zone_Caption, MsgBoxStyle.Critical)
               Exit Sub
           End If
       End If

       Show_Subscriptions = 0
       If Subscription_visible = 1 Then
           ' MsgBox returns MsgBoxResult, where Yes is 6 and No is 7. Only the value 6 makes the
           ' query add five columns: the subscribable name, ending date and subscriptiond_id of
           ' the subscription with the latest ending date, plus the date and display id of the
           ' customer's latest sale receipt.
           Show_Subscriptions = MsgBox("Do you also want to show Subscription(s)?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
       Else
           Show_Subscriptions = 0
       End If
       '1. Generating SQL Query
       str_search = "SELECT customers.customer_id " & IIf(ref_visible = 0, "", ",customers.ref as '" & ref_caption & "'") & "" & IIf(Folio_Visible = 0, "", ",customers.Customer_Folio as Folio") & "" & IIf(DisplayNumber_Visible = 0, "", ",customers.display_id as Id") & ",customers.fiscalyear_id, customers.companies_id, customers.customer_name as 'Name'" & "" & IIf(Address_Visible = 0, "", ",customers.customer_address as '" & Address_Caption & "' ") & "" & IIf(Cell_Visible = 0, "", ",customers.customer_cellno as '" & Cell_Caption & "' ") & "" & IIf(Phone_Visible = 0, "", ",customers.customer_phone as '" & Phone_Caption & "' ") & "" & IIf(Fax_Visible = 0, "", ",customers.customer_fax as '" & Fax_Caption & "' ") & "" & IIf(Email_Visible = 0, "", ",customers.customer_email as '" & Email_Caption & "' ") & "" & IIf(Show_Subscriptions = 6, ",ifnull((SELECT subscribables.subscribable_name FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = customers.customer_id)  ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1),'') AS 'Subscription' ,ifnull((SELECT subscription_d.Subscription_EndingDate FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = customers.customer_id)  ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1),'') AS 'Subscription Ending Date' ," & _
                         "ifnull((SELECT subscription_d.subscriptiond_id        FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m  ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = customers.customer_id) ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1),'') AS 'Subscription Id' ,ifnull((select salereceipt_m.dated      from salereceipt_m where salereceipt_m.customer_id = customers.customer_id ORDER BY salereceipt_m.dated DESC LIMIT 1),'') as 'Receipt Date' ,ifnull((select salereceipt_m.Display_id from salereceipt_m where salereceipt_m.customer_id = customers.customer_id ORDER BY salereceipt_m.dated DESC LIMIT 1),'') as 'Receipt Id' " & "", "") & ",customers.active as 'Active' " & "" & IIf(HeadCustVouchertype_Visible = 0, "", ",Head_Customer.customer_name as '" & HeadCustVouchertype_Caption & "' ") & "" & IIf(Category_visible = 0, "", ",customer_type.customertype_name as '" & Category_Caption & "' ") & "" & IIf(NTN_Visible = 0, "", ",customers.NTN as '" & NTN_Caption & "' ") & "" & IIf(STN_Visible = 0, "", ",customers.STN as '" & STN_Caption & "' ") & "" & IIf(LicNumber_Visible = 0, "", ",customers.LicienceNumber as '" & LicienceNo_Caption & "' ") & "" & IIf(LicExpiry_Visible = 0, "", ",customers.LicienceExpiry as '" & LicienceExpiry_Caption & "' ") & "" & IIf(ReSaleNumber_Visible = 0, "", ",customers.ResaleNumber as 'Re-Sale No.'") & "" & IIf(Zone_Visible = 0, "", ",zone.customertype_name as '" & Zone_Caption & "' ") & "" & IIf(LedgerAcc_Visible = 0, "", ",coa.coa_name as 'Ledger A/c.' ") & "" & IIf(HeadCustVouchertype_Visible = 0, "", ",Head_Customer.customer_name as '" & HeadCustVouchertype_Caption & "' ") & "" & IIf(freightTerm_visible = 0, "", ",freightpaidby.FreightPaidBy_Name as '" & freightTerm_Caption & "' ") & "" & IIf(LeadDays_visible = 0, "", ",customers.Lead_Days as '" & LeadDays_caption & "' ") & "" & IIf(OurAccountNumber_visible = 0, "", ",customers.OurAccount_Number as '" & OurAccountNumber_Caption & "' ") & "" & IIf(DiscPerPc_Visible = 0, "", ",customers.DiscPerPc as 'Disc on Rate' ") & "" & " FROM ((((( customers    customers " & "" & " INNER JOIN  vouchertype vouchertype " & "" & " ON (customers.VoucherType_Id = vouchertype.vouchertype_id)) " & "" & " LEFT OUTER JOIN  customer_type customer_type " & "" & " ON (customers.customertype_id = customer_type.customertype_id)) " & "" & " LEFT OUTER JOIN  coa coa " & "" & " ON (customers.customer_coaid = coa.coa_id)) " & "" & " LEFT OUTER JOIN  customer_type Zone " & "" & " ON (customers.zone_id = Zone.customertype_id)) " & "" & " LEFT OUTER JOIN  customers Head_Customer " & "" & " ON (customers.HeadCust_Id = Head_Customer.customer_id)) " & "" & " LEFT OUTER JOIN  freightpaidby freightpaidby " & "" & " ON (customers.FreightTerm_Id = freightpaidby.FreightPaidBy_Id)"

       '2. Appending Filters + Controls Visibility base on flag
       str = "  and customers.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & " and customers.vouchertype_id=" & Me.Tag & " AND customers.companies_id=" & Tb_CmbCompany.SelectedValue & " AND customers.FISCALYEAR_ID=" & Tb_CmbFiscalYear.SelectedValue _
      & IIf(Chk_ZoneFind.Checked = False, "", " and customers.zone_Id=" & SlcMultiCombo_ZoneFind.MyId) & "" _
      & IIf(Txt_VoucherIdFrom.Text = "", "", " and customers.display_id>=@IdFrom") & "" _
      & IIf(Txt_VoucherIdTo.Text = "", "", " and customers.display_id<=@IdTo") & "" _
      & IIf(Tb_CmbFiscalYear.Text = "", "", " and customers.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue) & "" _
      & IIf(Tb_CmbCompany.Text = "", "", " and customers.companies_id=" & Tb_CmbCompany.SelectedValue & " ") & "" _
      & IIf(Txt_cellNoFind.Text = "", "", " and customers.customer_cellno like @CellNoFind ") & "" _
      & IIf(Txt_PhoneNoFind.Text = "", "", " and customers.customer_phone like @PhoneNoFind ") & "" _
      & IIf(Txt_Name.Text = "", "", " and customers.customer_name like @NameFind ") & "" _
      & IIf(Txt_SecondNameFind.Text = "", "", " and customers.customer_sname like @SecondNameFind ") & "" _
      & IIf(Txt_NTNFind.Text = "", "", " and customers.NTN like @NTNFind ") & "" _
      & IIf(Txt_FolioFind.Text = "", "", " and customers.Customer_Folio like @FolioFind ") & "" _
      & IIf(Txt_AddressFind.Text = "", "", " and (customers.customer_address like @AddressFind or customers.customer_address1 like @AddressFind  )")


       ' "where true" lets every filter in str begin with "and", including when only the fixed
       ' letterhead, voucher type, company and fiscal year conditions apply. The caption fields
       ' used as column aliases become the grid's column names, which later lookups such as
       ' Columns(Cell_Caption) depend on.
       str_search = str_search & " where true " & str & " order by " & OrderBy
       cmdList = New MySqlCommand(str_search, conn)
       ' Every parameter is added whether or not its placeholder appears in the SQL. Parameters
       ' with no placeholder in the text are not referenced by the statement.
       cmdList.Parameters.AddWithValue("@IdFrom", Txt_VoucherIdFrom.Text)
       cmdList.Parameters.AddWithValue("@IdTo", Txt_VoucherIdTo.Text)
       ' Each LIKE value is wrapped in % on both sides, so it matches as a substring, and single
       ' quotes become backticks. For example, O'Neil is searched as %O`Neil%, so a stored name
       ' that contains the real quote will not match.
       cmdList.Parameters.AddWithValue("@CellNoFind", "%" & Replace(Txt_cellNoFind.Text, "'", "`") & "%")
       cmdList.Parameters.AddWithValue("@PhoneNoFind", "%" & Replace(Txt_PhoneNoFind.Text, "'", "`") & "%")
       cmdList.Parameters.AddWithValue("@NameFind", "%" & Replace(Txt_Name.Text, "'", "`") & "%")
       cmdList.Parameters.AddWithValue("@SecondNameFind", "%" & Replace(Txt_SecondNameFind.Text, "'", "`") & "%")
       cmdList.Parameters.AddWithValue("@NTNFind", "%" & Replace(Txt_NTNFind.Text, "'", "`") & "%")
       cmdList.Parameters.AddWithValue("@FolioFind", "%" & Replace(Txt_FolioFind.Text, "'", "`") & "%")
       cmdList.Parameters.AddWithValue("@AddressFind", "%" & Replace(Txt_AddressFind.Text, "'", "`") & "%")

       '3. loading datagrid
       dsS = New DataSet
       da = New MySqlDataAdapter
       ' A timeout of 0 lets the command wait without limit, because the correlated subscription
       ' and receipt subqueries run once per customer row.
       cmdList.CommandTimeout = 0
       da.SelectCommand = cmdList

       dsS.Reset()
       da.Fill(dsS, "customers")
       ' Detaching the grid first makes it rebuild its columns from the new "customers" table. The
       ' column set can differ between runs, depending on the subscription answer and the
       ' visibility flags.
       Grd_Results.DataSource = Nothing
       Grd_Results.DataMember = Nothing
       Grd_Results.DataSource = dsS
       Grd_Results.DataMember = "customers"
       '4. Now hide unwanted columns headings after updating datasource.



       Grd_Results.RowHeadersVisible = False
       Grd_Results.Columns("customer_id").Visible = False
       Grd_Results.Columns("Name").Width = 350
       ' The Cell and Phone columns exist only when their flag put them in the SELECT, so the
       ' width is set under the same flag. Looking up an absent column name would fail.
       If Cell_Visible = 1 Then
           Grd_Results.Columns(Cell_Caption).Width = 150
       End If
       If Phone_Visible = 1 Then
           Grd_Results.Columns(Phone_Caption).Width = 150
       End If
       ' fiscalyear_id and companies_id are selected only to be present in the table and are
       ' hidden from view.
       Grd_Results.Columns("fiscalyear_id").Visible = False
       Grd_Results.Columns("companies_id").Visible = False

       Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
       Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
       If ShowResult_Auto = 0 Then

           '5. to hide columns with name "column"
           Dim i As Integer
           ' The check is case-sensitive. Any header containing "Column" is hidden, and every
           ' other column is sized to fit all of its cells.
           For i = 0 To Grd_Results.ColumnCount - 1
               If Grd_Results.Columns(i).HeaderText.Contains("Column") = True Then
                   Grd_Results.Columns(i).Visible = False
               Else
                   Grd_Results.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
               End If

               ' DoEvents lets the window repaint between columns, because sizing to all cells can
               ' be slow on a large result.
               Application.DoEvents()
           Next i
       End If
       ' The selection count resets to 0 and the position indicator restarts at row 1 of the new
       ' result.
       Tb_StatusSelectedCount.Text = "0"
       Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
       Txt_StandingCount.Text = Grd_Results.Rows.Count
       Txt_StandingAt.Text = "1"

   End Sub
   Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
       ' A visible Tb_Revert button is taken to mean an entry is being edited, so loading another
       ' customer is refused.
       If Tb_Revert.Visible = True Then
           MsgBox("Cannot open the selected transaction" & vbCrLf & "A transaction is already open", MsgBoxStyle.Information)
           Exit Sub
       End If

       Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")

       ' The entry tab is cleared before the row check. If no cell is current (Y is -1), the user
       ' is left on an empty entry tab.
       Blank_All()


       If Grd_Results.CurrentCellAddress.Y < 0 Then
           Exit Sub
       End If
       ' Only the hidden customer_id column identifies the record. The other three Fill_All
       ' arguments are 0, unlike the barcode path, which passes its value third.
       Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("customer_id").Value, 0, 0, 0)

       ' Clearing the filter makes every row of ds_customer's first table visible again after
       ' Fill_All.
       ds_customer.Tables(0).DefaultView.RowFilter = ""

   End Sub
   Private Sub Tab_mainList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_mainList.Click

   End Sub
   Private Sub Txt_PhoneNoFind_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_PhoneNoFind.KeyPress
       Dim allowedChars As String = "0123456789"
       ' Character code 8 is Backspace. It is let through so digits can be deleted, and any other
       ' key outside 0 to 9 is swallowed by setting Handled.
       If Asc(e.KeyChar) = 8 Then
           Exit Sub
       ElseIf allowedChars.IndexOf(e.KeyChar) = -1 Then
           e.Handled = True
       End If
   End Sub
   Private Sub Txt_cellNoFind_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_cellNoFind.KeyPress
       Dim allowedChars As String = "0123456789"
       ' Same digit-only rule as the phone box: only Backspace and 0 to 9 reach the text.
       If Asc(e.KeyChar) = 8 Then
           Exit Sub
       ElseIf allowedChars.IndexOf(e.KeyChar) = -1 Then
           e.Handled = True
       End If
   End Sub
   Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grd_Results.KeyPress
       Select Case e.KeyChar
           Case ChrW(32) ' spacebar
               ' Space reuses the mouse-click handler but passes Nothing in place of mouse event
               ' arguments. Here that handler has only sender and the grid's current state to work
               ' from.
               Grd_Results_CellMouseClick(sender, Nothing)

       End Select
   End Sub
#End Region


#Region "Party Ledger Tab Code"
   Private Sub Cmd_ShowPartyHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyHistory.Click
       ' Val gives 0 for an empty or non-numeric MyId, so nothing loads until an account is
       ' chosen.
       If Val(SlcMultiCombo_Coa.MyId) = 0 Then Exit Sub

       ' The button stays disabled while the balance and ledger load, which blocks a second click
       ' meanwhile. Both use Now as the date. The ledger mode is 1 when FinancialEntries is 0 and
       ' 4 for any other value.
       Cmd_ShowPartyHistory.Enabled = False
       show_partybalance(Lbl_PartyBalance, Now, 0, SlcMultiCombo_Coa.MyId, FinancialEntries)
       Show_PartyLedger(Grd_PartyHistory, Now, 0, SlcMultiCombo_Coa.MyId, IIf(FinancialEntries = 0, 1, 4))
       Cmd_ShowPartyHistory.Enabled = True

   End Sub
#End Region

#Region "Mail Body"
   Private Sub dispose_ROPanel()
       ' Disposing a control removes it from the collection being enumerated. The loop therefore
       ' stops right after one disposal and restarts through recursion, repeating until no name
       ' containing "ROPanel" remains in either container.
       For Each ConA As Control In FlowLayoutPanel1.Controls
           If InStr(ConA.Name, "ROPanel") > 0 Then
               ConA.Dispose()
               dispose_ROPanel()
               Exit For
           End If
       Next
       For Each ConA As Control In Tab_OtherDetails.Controls
           If InStr(ConA.Name, "ROPanel") > 0 Then
               ConA.Dispose()
               dispose_ROPanel()
               Exit For
           End If
       Next
   End Sub

   ''' <summary>
   ''' Builds a label snapshot of the panel's current texts. The copy takes the panel's parent, size
   ''' and location and is brought to front, so it covers the original until dispose_ROPanel removes
   ''' it.
   ''' </summary>
   Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)
       Dim currentPnl As New TableLayoutPanel
       currentPnl.Name = "ROPanel"
       currentPnl.ColumnCount = tblPanel.ColumnCount
       currentPnl.RowCount = tblPanel.RowCount
       Dim rowno As Integer = 0
       For cr As Integer = 0 To tblPanel.RowCount - 1
           ' Rows whose RowStyle height is 0 are skipped, and rowno counts only the shown rows.
           ' The colours therefore alternate by visible row: the first shown row is SlateGray with
           ' white text, the second GhostWhite with black, and so on.
           If tblPanel.RowStyles(cr).Height > 0 Then
               rowno = rowno + 1
               For cc As Integer = 0 To tblPanel.ColumnCount - 1
                   ' Empty cells have no control at that position and get no label.
                   If Not tblPanel.GetControlFromPosition(cc, cr) Is Nothing Then
                       Dim lbl As New Label
                       lbl.AutoSize = False
                       lbl.Dock = DockStyle.Fill
                       lbl.Height = tblPanel.RowStyles(cr).Height
                       lbl.Width = tblPanel.ColumnStyles(cc).Width
                       lbl.Location = tblPanel.GetControlFromPosition(cc, cr).Location
                       Dim myfont As New Font("Segoe UI", 10, System.Drawing.FontStyle.Regular)
                       lbl.Font = myfont
                       If rowno Mod 2 <> 0 Then
                           lbl.BackColor = Color.SlateGray
                           lbl.Font = myfont
                           lbl.ForeColor = Color.White
                       ElseIf rowno Mod 2 = 0 Then
                           lbl.BackColor = Color.GhostWhite
                           lbl.Font = myfont
                           lbl.ForeColor = Color.Black
                       End If
                       ' The text is copied once, so later edits to the source controls do not
                       ' appear on the read-only copy.
                       lbl.Text = tblPanel.GetControlFromPosition(cc, cr).Text
                       currentPnl.Controls.Add(lbl, cc, cr)
                   End If
               Next
           End If
       Next
       currentPnl.AutoSize = tblPanel.AutoSize
       currentPnl.AutoSizeMode = tblPanel.AutoSizeMode
       currentPnl.Size = tblPanel.Size
       currentPnl.Location = tblPanel.Location
       currentPnl.Parent = tblPanel.Parent
       currentPnl.Visible = True
       currentPnl.Left = tblPanel.Left
       currentPnl.BringToFront()
   End Sub

   Private Sub ReadOnlyPanel_CellPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TableLayoutCellPaintEventArgs)
       Dim display As Rectangle = e.CellBounds
       display.Inflate(0, 0)
       ' Only odd columns (1, 3, 5 and so on) get a black solid border. In a two-column
       ' label/value layout, that outlines the second column of each pair.
       If e.Column Mod 2 <> 0 Then
           ControlPaint.DrawBorder(e.Graphics, display, Color.Black, ButtonBorderStyle.Solid)
       End If
   End Sub

   Private Sub tb_Close_Click(sender As System.Object, e As System.EventArgs) Handles tb_Close.Click
       ' OpenForms includes this form. A count of 2 means only one other form is open, and in that
       ' case mdiMain's left padding of 230 and Panel1 are restored before this form is disposed.
       If My.Application.OpenForms.Count = 2 Then
           Dim p As New Padding
           p.Left = 230
           mdiMain.Padding = p
           mdiMain.Panel1.Visible = True
       End If
       Me.Dispose()
   End Sub

   Private Sub ToolStripTxt_Itembarcode_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTxt_Itembarcode.KeyPress
       ' Enter ends a scan. Setting Handled stops the key from being processed further, and the
       ' box is cleared and refocused so the next barcode can be scanned straight away.
       If e.KeyChar = ChrW(Keys.Enter) Then
           e.Handled = True

           ' The scanned text is passed as the third Fill_All argument. Convert.ToInt64 rounds
           ' halves to even (2.5 becomes 2), and holds a 12 or 13 digit retail barcode.
           Fill_All(0, 0, Convert.ToInt64(MyConvertToDecimal(ToolStripTxt_Itembarcode.Text)), 0)
           ToolStripTxt_Itembarcode.Text = ""
           ToolStripTxt_Itembarcode.Focus()
           Exit Sub


       End If
   End Sub

#End Region

End Class
