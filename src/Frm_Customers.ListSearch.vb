' Runs the customer search on the list tab and supports the entry tabs. The Show Results handler
' checks the rights tables for Search access for the logged-in user and the voucher type held in
' the form's Tag. It then builds one SELECT whose columns follow the visibility settings and
' checkboxes and whose filters follow the find controls, fills a DataSet and binds it to
' Grd_Results. Double-clicking a result loads that customer through Blank_All and Fill_All. Other
' handlers keep phone fields to digits, refresh party balance and ledger, and cover a
' TableLayoutPanel with a read-only label copy or remove such copies.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared font given to every label that makeTableLayoutPanelReadOnly creates, so all copies
    ''' reuse one Font object rather than making one per label.
    ''' </summary>
    Private Shared ReadOnly ROPanelLabelFont As Font = New Font("Segoe UI", CSng(10), FontStyle.Regular)

    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim qry_founder As String
        ' Looks for a rights row that links the voucher type in Tag, the user whose name is in the
        ' login text box, and the 'Search' access type. If no row matches, ExecuteScalar returns
        ' Nothing, which converts to 0 in the Integer below. A null right_id also becomes 0
        ' through ifnull. Either way the search is refused.
        qry_founder = "SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id=" & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))"
        Dim cmd_founder As New MySqlCommand(qry_founder, conn)
        cmd_founder.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim res_founder As Integer
        res_founder = cmd_founder.ExecuteScalar()


        If res_founder = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Log(Me.Tag, "SHOW RESULT", "")

        ' Exits without a message when the form's handle does not exist yet, but only after the
        ' log entry above has been written.
        If Me.Created = False Then Exit Sub

        ' The building and zone checks run only when ShowResult_Auto is 0. With any other value, a
        ' non-numeric id goes straight to MyConvertToDecimal below, and the column autosize loop
        ' further down is also skipped.
        If ShowResult_Auto = 0 Then
            If Chk_BuildingFind.Checked = True And IsNumeric(SlcMultiCombo_BuildingFind.MyId) = False Then
                MsgBox("Please select proper Building/Stress", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Chk_ZoneFind.Checked = True And IsNumeric(SlcMultiCombo_ZoneFind.MyId) = False Then
                MsgBox("Please select proper " & Zone_Caption, MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        Dim S_Qry_main_Final, S_Qry_Secondary, S_Qry_FinalTable As String

        ' Optional columns are switched in by the visibility flags and checkboxes. The address is
        ' one column, or a flat number plus building name when Multidimensional_Address is
        ' nonzero. Each subscription subquery reads the customer's detail row with the latest
        ' ending date, and each receipt subquery reads the latest-dated receipt. Both give '' when
        ' there is no row. customer_type is joined three times, for category, building and zone.
        ' Because these are inner joins, a customer with no matching row for any of the three is
        ' left out.
        S_Qry_main_Final = "SELECT customers.customer_id, " & IIf(Folio_Visible = 0, "", "customers.Customer_Folio as Folio,") & IIf(DisplayNumber_Visible = 0, "", "customers.display_id as Id,") & " 0 as expr1, customers.fiscalyear_id, customers.companies_id, customers.customer_name as 'Name', " & IIf(Multidimensional_Address = 0 _
, "customers.customer_address as 'Address', ", "customers.customer_address1 as 'Flat/Shop#', customer_type_1.customertype_name as 'Appt./Street' ,") & IIf(Cell_Visible = 0, "", "customers.customer_cellno as 'Cell No.', ") & IIf(Phone_Visible = 0, "", "customers.customer_phone as 'Phone No.', ") & IIf(Fax_Visible = 0, "", "customers.customer_fax as 'Fax No.', ") & IIf(Email_Visible = 0, "", "customers.customer_email as 'Email', ") & IIf(Chk_ShowSubscription.CheckState = CheckState.Checked, "ifnull((SELECT subscribables.subscribable_name FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = customers.customer_id)  ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1),'') AS 'Subscription', ", "") & IIf(Chk_ShowSubscription.CheckState = CheckState.Checked, "ifnull((SELECT if(subscription_d.Subscription_EndingDate<curdate(),'Expired','-') FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = customers.customer_id)  ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1),'') AS 'Subscription Expired', ", "") & IIf(Chk_ShowEndingDate.CheckState = CheckState.Checked, "ifnull((SELECT subscription_d.Subscription_EndingDate FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = customers.customer_id)  ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1),'') AS 'Subscription Ending Date', ", "") & IIf(Chk_SubscriptionId.CheckState = CheckState.Checked, "ifnull((SELECT subscription_d.subscriptiond_id        FROM (subscription_d subscription_d INNER JOIN subscribables subscribables ON (subscription_d.subscribable_id = subscribables.subscribable_id)) INNER JOIN subscription_m subscription_m  ON (subscription_m.subscriptionm_id = subscription_d.subscriptionm_id) WHERE (subscription_m.customer_id = customers.customer_id) ORDER BY subscription_d.Subscription_EndingDate DESC LIMIT 1),'') AS 'Subscription Id', ", "") & IIf(Chk_LastReceiptDate.CheckState = CheckState.Checked, "ifnull((select salereceipt_m.dated      from salereceipt_m where salereceipt_m.customer_id = customers.customer_id ORDER BY salereceipt_m.dated DESC LIMIT 1),'') as 'Receipt Date', ", "") & IIf(Chk_LastReceiptId.CheckState = CheckState.Checked, "ifnull((select salereceipt_m.Display_id from salereceipt_m where salereceipt_m.customer_id = customers.customer_id ORDER BY salereceipt_m.dated DESC LIMIT 1),'') as 'Receipt Id', ", "") & "customer_type.customertype_name as '" & Category_Caption & "', " & "customer_type_2.customertype_name as '" & Zone_Caption & "', " & "CASE WHEN customers.Active=0 THEN 'No' WHEN customers.Active=1 THEN 'Yes' END as 'Active' " & "FROM customers " & "INNER JOIN customer_type customer_type " & "ON (customers.customertype_id = customer_type.customertype_id) " & "INNER JOIN customer_type customer_type_1 " & "ON (customers.Building_Id = customer_type_1.customertype_id) " & "INNER JOIN customer_type customer_type_2 " & "ON (customers.Zone_Id = customer_type_2.customertype_id) " & ""

        ' Every clause starts with " and " so it can follow "where true". Empty text boxes add
        ' nothing. For Active, "-ALL-" or empty adds no filter, "Yes" adds Active=1, and any other
        ' text adds Active=0.
        S_Qry_Secondary = " and customers.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & _
                          " and customers.vouchertype_id=" & Me.Tag & _
                          " AND customers.companies_id=" & Tb_CmbCompany.SelectedValue & _
                          " AND customers.FISCALYEAR_ID=" & Tb_CmbFiscalYear.SelectedValue & _
                          IIf(Chk_BuildingFind.Checked = False, "", (" and customers.Building_Id=" & MyConvertToDecimal(SlcMultiCombo_BuildingFind.MyId))) & _
                          IIf(Chk_ZoneFind.Checked = False, "", " and customers.zone_Id=" & MyConvertToDecimal(SlcMultiCombo_ZoneFind.MyId)) & _
                          IIf(Txt_VoucherIdFrom.Text = "", "", " and customers.display_id>=@VoucherIdFrom") & _
                          IIf(Txt_VoucherIdTo.Text = "", "", " and customers.display_id<=@VoucherIdTo") & _
                          IIf(Tb_CmbFiscalYear.Text = "", "", " and customers.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue) & _
                          IIf(Tb_CmbCompany.Text = "", "", " and customers.companies_id=" & Tb_CmbCompany.SelectedValue & " ") & _
                          IIf(Txt_cellNoFind.Text = "", "", " and customers.customer_cellno like @CellNo ") & _
                          IIf(Txt_PhoneNoFind.Text = "", "", " and customers.customer_phone like @PhoneNo ") & _
                          IIf(Txt_Name.Text = "", "", " and customers.customer_name like @Name ") & _
                          IIf(Txt_AddressFind.Text = "", "", (" and (customers.customer_address like @Address or customers.customer_address1 like @Address  )")) & _
                          IIf(Cmb_ActiveFind.Text = "-ALL-" Or Cmb_ActiveFind.Text = "", "", IIf(Cmb_ActiveFind.Text = "Yes", " and customers.Active=1", " and customers.Active=0"))

        ' The main query is wrapped as table_1 so the outer WHERE can filter on the computed
        ' aliases 'Subscription Expired' and 'Subscription'. An inner WHERE cannot refer to those
        ' aliases. For example, with Show Subscription checked and expired set to "Yes", only
        ' customers whose latest subscription ended before today are kept.
        S_Qry_FinalTable = "select * from (" & S_Qry_main_Final & " where true " & _
                            S_Qry_Secondary & _
                             " order by customers.customer_name" & _
                             ") as table_1 where true " & _
                                      IIf(Chk_ShowSubscription.CheckState = CheckState.Unchecked, "", IIf(Cmb_SubscriptionExpiredFind.Text = "Yes", " and `table_1`.`Subscription Expired`='Expired' ", IIf(Cmb_SubscriptionExpiredFind.Text = "No", " and `table_1`.`Subscription Expired`='-'", ""))) & _
                                      IIf(Chk_ShowSubscription.CheckState = CheckState.Unchecked, "", IIf(Cmb_SubscriptionFind.Text = "-ALL-", "", " and `table_1`.`Subscription`=@Subscription"))


        ' Every parameter is added regardless of the filters chosen, because the query text alone
        ' decides which placeholders are used.
        Dim cmd As New MySqlCommand(S_Qry_FinalTable, conn)
        cmd.Parameters.AddWithValue("@VoucherIdFrom", Txt_VoucherIdFrom.Text)
        cmd.Parameters.AddWithValue("@VoucherIdTo", Txt_VoucherIdTo.Text)
        ' Percent signs on both sides turn each text box into a substring match, so "12" becomes
        ' "%12%". Single quotes are swapped for backticks before binding.
        cmd.Parameters.AddWithValue("@CellNo", "%" & Replace(Txt_cellNoFind.Text, "'", "`") & "%")
        cmd.Parameters.AddWithValue("@PhoneNo", "%" & Replace(Txt_PhoneNoFind.Text, "'", "`") & "%")
        cmd.Parameters.AddWithValue("@Name", "%" & Replace(Txt_Name.Text, "'", "`") & "%")
        cmd.Parameters.AddWithValue("@Address", "%" & Replace(Txt_AddressFind.Text, "'", "`") & "%")
        cmd.Parameters.AddWithValue("@Subscription", Cmb_SubscriptionFind.Text)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        ' A timeout of 0 lets the fill run without a time limit.
        cmd.CommandTimeout = 0
        da.SelectCommand = cmd
        ds.Reset()
        da.Fill(ds, "customers")

        ' Both binding properties are cleared before rebinding, so the grid builds its columns
        ' from the new result. The selected columns vary from one search to the next.
        Me.Grd_Results.DataSource = Nothing
        Me.Grd_Results.DataMember = Nothing
        Me.Grd_Results.DataSource = ds
        Me.Grd_Results.DataMember = "customers"
        Me.Grd_Results.RowHeadersVisible = False
        ' customer_id, expr1, fiscalyear_id and companies_id are always selected, so they can be
        ' hidden by name. Id, Cell No. and Phone No. are touched only when their flag says they
        ' were selected, because indexing a missing column name throws.
        Me.Grd_Results.Columns("customer_id").Visible = False
        Me.Grd_Results.Columns("expr1").Visible = False
        If DisplayNumber_Visible <> 0 Then Me.Grd_Results.Columns("Id").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Me.Grd_Results.Columns("Name").Width = 350
        If Cell_Visible = 1 Then Me.Grd_Results.Columns("Cell No.").Width = 150
        If Phone_Visible = 1 Then Me.Grd_Results.Columns("Phone No.").Width = 150

        Me.Grd_Results.Columns("fiscalyear_id").Visible = False
        Me.Grd_Results.Columns("companies_id").Visible = False
        Me.Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Me.Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        ' In manual mode, columns whose header contains "Column" are hidden and every other column
        ' is sized to its content. That autosizing then takes over from the fixed widths set
        ' above.
        If ShowResult_Auto = 0 Then
            For k As Integer = 0 To Me.Grd_Results.ColumnCount - 1
                If Me.Grd_Results.Columns(k).HeaderText.Contains("Column") = True Then
                    Me.Grd_Results.Columns(k).Visible = False
                Else
                    Me.Grd_Results.Columns(k).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                End If

            Next
        End If

        ' Resets the status counters: nothing selected, totals taken from the grid's row count,
        ' and the position set to the first row.
        Me.Tb_StatusSelectedCount.Text = "0"
        Me.Tb_StatusTotalCount.Text = Me.Grd_Results.Rows.Count
        Me.Txt_StandingCount.Text = Me.Grd_Results.Rows.Count
        Me.Txt_StandingAt.Text = "1"

    End Sub

    ''' <summary>
    ''' A visible Tb_Revert is taken to mean a record is already open, so loading another is
    ''' refused.
    ''' </summary>
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
        Else
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
            ' The entry tab is selected and cleared before the current row is checked. With no
            ' current row, the user is left on a blank entry tab.
            Blank_All()
            If Me.Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
            ' Loads the customer whose id is in the hidden customer_id column of the current row.
            ' Afterwards the row filter on ds_customer's first table is cleared.
            Fill_All(Me.Grd_Results.Rows(Me.Grd_Results.CurrentCellAddress.Y).Cells("customer_id").Value, 0, 0, 0)
            Me.ds_customer.Tables(0).DefaultView.RowFilter = ""
        End If
    End Sub

    Private Sub Tab_mainList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Accepts only digits and backspace (character code 8). Any other key is marked handled, so it
    ''' never reaches the text box.
    ''' </summary>
    Private Sub Txt_PhoneNoFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim Space As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then
            ' The backspace key allowed.
        ElseIf Space.IndexOf(e.KeyChar) = -1 Then
            'Input not numbers.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter as the phone box.
    ''' </summary>
    Private Sub Txt_cellNoFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim Space As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then
            ' The backspace key allowed.
        ElseIf Space.IndexOf(e.KeyChar) = -1 Then
            'Input not numbers.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pressing Space reuses the cell click handler and passes Nothing as its event args, so that
    ''' handler has to cope with a missing e.
    ''' </summary>
    Private Sub Grd_Results_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case Chr(Keys.Space)
                Grd_Results_CellMouseClick(sender, Nothing)
        End Select
    End Sub


    ''' <summary>
    ''' The button stays disabled while the balance and ledger are loaded, which blocks a second
    ''' click during the two calls. The ledger gets mode 1 when FinancialEntries is 0 and mode 4
    ''' otherwise.
    ''' </summary>
    Private Sub Cmd_ShowPartyHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Cmd_ShowPartyHistory.Enabled = False
        Common.show_partybalance(Lbl_PartyBalance, Now, 0, Me.SlcMultiCombo_Coa.MyId, FinancialEntries)
        Common.Show_PartyLedger(Grd_PartyHistory, Now, 0, Me.SlcMultiCombo_Coa.MyId, IIf(FinancialEntries = 0, 1, 4))
        Cmd_ShowPartyHistory.Enabled = True

    End Sub

    ''' <summary>
    ''' Removes every control whose name contains "ROPanel" from both tabs. Disposing a control
    ''' takes it out of the collection being enumerated, so each loop stops at its first hit and the
    ''' method calls itself to start over. The recursion ends once a pass finds none, so its depth
    ''' equals the number of panels removed.
    ''' </summary>
    Private Sub dispose_ROPanel()
        For Each cntrl As System.Windows.Forms.Control In Tab_mainEntry.Controls
            If InStr(cntrl.Name, "ROPanel") > 0 Then
                cntrl.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next

        For Each cntrl As System.Windows.Forms.Control In Tab_OtherDetails.Controls
            If InStr(cntrl.Name, "ROPanel") > 0 Then
                cntrl.Dispose()
                dispose_ROPanel()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Covers tblPanel with a new grid of labels that shows each occupied cell's text. The grid has
    ''' the same row and column counts, size, location and parent. It is named "ROPanel" so that
    ''' dispose_ROPanel can find and remove it later.
    ''' </summary>
    Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)

        Dim NewPanel As New TableLayoutPanel
        NewPanel.Name = "ROPanel"
        NewPanel.ColumnCount = tblPanel.ColumnCount
        NewPanel.RowCount = tblPanel.RowCount
        Dim i As Integer = 0
        Dim NewLabel As Label

        For i1 As Integer = 0 To tblPanel.RowCount - 1

            ' Rows of height 0 are skipped, and i counts only the visible rows, so the striping
            ' alternates across what is shown. With row heights 30, 0, 30, rows 0 and 2 get i = 1
            ' and 2, which makes them slate gray and then ghost white. Empty cells get no label.
            If tblPanel.RowStyles(i1).Height > 0 Then
                i = i + 1
                For j As Integer = 0 To tblPanel.ColumnCount - 1
                    If tblPanel.GetControlFromPosition(j, i1) IsNot Nothing Then
                        NewLabel = New Label
                        NewLabel.AutoSize = False
                        ' Dock Fill lets the layout cell decide the label's final size and place.
                        ' The height, width and location set next are replaced when the panel lays
                        ' out.
                        NewLabel.Dock = DockStyle.Fill
                        NewLabel.Height = tblPanel.RowStyles(i1).Height
                        NewLabel.Width = tblPanel.ColumnStyles(j).Width
                        NewLabel.Location = tblPanel.GetControlFromPosition(j, i1).Location
                        Dim myFont As Font = ROPanelLabelFont
                        NewLabel.Font = myFont
                        If i Mod 2 <> 0 Then

                            NewLabel.BackColor = Color.SlateGray
                            NewLabel.Font = myFont
                            NewLabel.ForeColor = Color.White
                        ElseIf i Mod 2 = 0 Then

                            NewLabel.BackColor = Color.GhostWhite
                            NewLabel.Font = myFont
                            NewLabel.ForeColor = Color.Black
                        End If

                        NewLabel.Text = tblPanel.GetControlFromPosition(j, i1).Text
                        NewPanel.Controls.Add(NewLabel, j, i1)
                    End If
                Next
            End If

        Next

        NewPanel.AutoSize = tblPanel.AutoSize
        NewPanel.AutoSizeMode = tblPanel.AutoSizeMode
        NewPanel.Size = tblPanel.Size
        NewPanel.Location = tblPanel.Location
        ' Setting Parent adds the copy to the original's container. Without it the copy would
        ' never be shown.
        NewPanel.Parent = tblPanel.Parent
        NewPanel.Visible = True
        NewPanel.Left = tblPanel.Left

        ' BringToFront places the copy above the original in z-order so that it hides the
        ' original. The original stays in place underneath.
        NewPanel.BringToFront()

    End Sub

End Class
