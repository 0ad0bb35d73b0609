' Handles the lookups and selections on the sale receipt form: dropdown handlers fill the
' schedule, job, sub-job, candidate and tag pickers from MySQL, and select handlers turn the
' chosen row into grid rows or detail text. Every dropdown handler quits unless the fiscal year
' and company combos hold numeric values. It then builds a query scoped to that company, fiscal
' year and a voucher type id, binds the typed text as a wildcard @Search parameter, and hands the
' filled DataTable to the picker with "Id" as display member. The schedule and job lists also
' filter on the selected customer's id, so a customer should be picked before those dropdowns are
' opened. The change-tag action shows a panel over the results list and disables the list and its
' toolbar.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form
#Region "Methods"
    ''' <summary>
    ''' Rebuilds the schedule grid on every pick: it removes the columns, adds them again, clears
    ''' the rows, then loads each detail line of the chosen schedule with its receipt and adjustment
    ''' figures.
    ''' </summary>
    Private Sub SlcMultiCombo_Schedule_AfterSelectEvent() Handles SlcMultiCombo_Schedule.AfterSelectEvent
        Cursor.Current = Cursors.WaitCursor
        With Grd_Schedule
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowHeadersVisible = False
            ' Clearing the columns first stops repeated selections from stacking duplicate
            ' columns, because CreateTextBoxCol adds the whole set again each time.
            .ColumnCount = 0
            CreateTextBoxCol(Grd_Schedule, "SchTransM_Id", False)
            CreateTextBoxCol(Grd_Schedule, "SchTransD_Id", False)
            CreateTextBoxCol(Grd_Schedule, "Dated", True)
            CreateTextBoxCol(Grd_Schedule, "Scheduled Amount", True)
            CreateTextBoxCol(Grd_Schedule, "saleReceiptM_id", False)
            CreateTextBoxCol(Grd_Schedule, "Received Amount", True)
            CreateTextBoxCol(Grd_Schedule, "Amount Adjusted", True)
            CreateTextBoxCol(Grd_Schedule, "Amount Balance", True)
            '----------------------------------
            .Columns.Item("Scheduled Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Received Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Amount Adjusted").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("Amount Balance").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '---------------------------
            .RowCount = 0
            ' When no customer is selected (its id converts to 0), the grid keeps its new columns
            ' but no rows, and the cursor is reset before the early exit.
            If MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Then
                .RowCount = 0
                Cursor.Current = Cursors.Arrow
                Exit Sub
            End If
        End With
        ' The adjustments are left-joined to receipts, and that result is right-joined to the
        ' schedule details. Every detail line of the schedule therefore appears, with NULL receipt
        ' and adjustment columns when it has no adjustment. A line with several adjustments
        ' appears once for each of them.
        Dim Ds As DataSet = MyDataSet("SELECT scheduled_trans_d.SchTransM_Id, " & _
                 " scheduled_trans_d.SchTransD_Id, " & _
                 " scheduled_trans_d.Dated, " & _
                 " scheduled_trans_d.Amount, " & _
                 " salereceipt_m.saleReceiptM_id, " & _
                 " salereceipt_m.Chq_Amount, " & _
                 " scheduled_trans_d_adj.Amount_Adjusted, " & _
                 " scheduled_trans_d_adj.Amount_Balance " & _
                 " FROM scheduled_trans_d_adj " & _
                 " LEFT OUTER JOIN " & _
                 " salereceipt_m ON scheduled_trans_d_adj.SaleReceiptM_Id = salereceipt_m.saleReceiptM_id " & _
                 " RIGHT OUTER JOIN scheduled_trans_d ON scheduled_trans_d.SchTransD_Id = scheduled_trans_d_adj.SchTransD_Id " & _
                 " where scheduled_trans_d.SchTransM_Id=" & MyConvertToDecimal(SlcMultiCombo_Schedule.MyId), "scheduled_trans_d")
        Dim i As Integer = 0
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                ' Dated is shown in "MMM dd, yyyy" form. NULL amounts and ids from the outer joins
                ' become 0, so a line with no adjustment shows 0 received, 0 adjusted and 0
                ' balance.
                Grd_Schedule.Rows.Add(.Item("SchTransM_Id"), .Item("SchTransD_Id"), Date.Parse(.Item("Dated")).ToString("MMM dd, yyyy"), IIf(IsDBNull(.Item("Amount")), 0, .Item("Amount")), IIf(IsDBNull(.Item("saleReceiptM_id")), 0, .Item("saleReceiptM_id")), IIf(IsDBNull(.Item("Chq_Amount")), 0, .Item("Chq_Amount")), _
                                     IIf(IsDBNull(.Item("Amount_Adjusted")), 0, .Item("Amount_Adjusted")), IIf(IsDBNull(.Item("Amount_Balance")), 0, .Item("Amount_Balance")))
            End With
        Next
        ' Turning off sorting keeps the rows in query order, so the selection step below lands on
        ' the last line that was loaded.
        For Each C As DataGridViewColumn In Grd_Schedule.Columns
            C.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The row-count guard avoids indexing row -1 on an empty grid. Making the last row's Dated
        ' cell current also moves the grid's focus and scroll to that row.
        If Grd_Schedule.RowCount > 0 Then
            Grd_Schedule.Rows.Item(Grd_Schedule.Rows.Count - 1).Selected = True
            Grd_Schedule.CurrentCell = Grd_Schedule.Rows.Item(Grd_Schedule.Rows.Count - 1).Cells("Dated")
        End If
        Cursor.Current = Cursors.Arrow
        Set_GridColumnAutoSizeMode(Grd_Schedule)
    End Sub
    Private Sub SlcMultiCombo_Schedule_Dropdown() Handles SlcMultiCombo_Schedule.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' The Detail column joins three values with slashes, for example an actual amount of 1500
        ' and an entry amount of 2000 give "1500.00/2000.00/" followed by the actual date as month
        ' name, day and year. The LIKE clause is added only when text has been typed.
        Dim Cmd As New MySqlCommand("select  SchTransM_Id as Id, Entry_Name as Name, concat(format(ActualTrans_Amount,'0.00'),'/', format(Entry_Amount,'0.00'),'/', date_format(ActualTrans_Date,'%M %d, %Y')) as Detail from scheduled_trans_m where Party_Id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & " and Company_Id=" & Cmb_Company.SelectedValue & " and Fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & " and Vouchertype_Id=" & SchTransVoucherType_Id & _
                                    IIf(SlcMultiCombo_Schedule.MyText = "", "", " and Entry_Name like @Search"), conn)
        ' Single quotes are removed from the search text before it is wrapped in % wildcards, so
        ' typing O'Neil searches for %ONeil%. The parameter is added even when the query has no
        ' @Search placeholder.
        Cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_Schedule.MyText, "'", "") & "%")
        Dim Dt As New DataTable
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Dt)
        SlcMultiCombo_Schedule.Table = Dt
        SlcMultiCombo_Schedule.DisplayMember = "Id"
        SlcMultiCombo_Schedule.ColumnsToDisplay = New String() {"Id", "Name", "Detail"}
    End Sub
    ''' <summary>
    ''' Lists every detail row of the chosen job as "type name : detail", one per line. Only the
    ''' first row has no leading newline, so two rows give "A : x", a line break, then "B : y".
    ''' </summary>
    Private Sub SlcMultiCombo_Job_AfterSelectEvent() Handles SlcMultiCombo_Job.AfterSelectEvent
        Txt_JobDetails.Text = ""
        ' The inner join leaves out detail rows whose JobType_Id has no matching customer_type.
        Dim Ds As DataSet = MyDataSet("select * from customer_jobs_d inner join customer_type on customer_jobs_d.JobType_Id=customer_type.customertype_id   where Customer_Job_Id=" & MyConvertToDecimal(SlcMultiCombo_Job.MyId), "customer_jobs_d")
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            Txt_JobDetails.Text &= IIf(Txt_JobDetails.Text = "", Ds.Tables(0).Rows(i).Item("customertype_name") & " : " & Ds.Tables(0).Rows(i).Item("Detail"), vbNewLine & Ds.Tables(0).Rows(i).Item("customertype_name") & " : " & Ds.Tables(0).Rows(i).Item("Detail"))
        Next
    End Sub
    Private Sub SlcMultiCombo_Job_Dropdown() Handles SlcMultiCombo_Job.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Party_VoucherTypeId is placed inside IN ( ), so it may hold a comma-separated list of
        ' voucher type ids. Search matches the combined prefix and id that is shown as Name.
        Dim Cmd As New MySqlCommand("select  CustomerJob_Id as Id, concat(Display_Prefix,Display_Id) as Name  from customer_jobs where Customer_Id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & " and Company_Id=" & Cmb_Company.SelectedValue & " and Fiscalyear_Id=" & Cmb_FiscalYear.SelectedValue & " and Vouchertype_Id in (" & Party_VoucherTypeId & ") " & _
                                    IIf(SlcMultiCombo_Job.MyText = "", "", " and concat(Display_Prefix,Display_Id) like @Search"), conn)
        Cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_Job.MyText, "'", "") & "%")
        Dim Dt As New DataTable
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Dt)
        SlcMultiCombo_Job.Table = Dt
        SlcMultiCombo_Job.DisplayMember = "Id"
        SlcMultiCombo_Job.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    Private Sub SlcMultiCombo_SubJob_AfterSelectEvent() Handles SlcMultiCombo_SubJob.AfterSelectEvent
        ' Replaces the picker text with the item and its head, e.g. item "Plaster" under head
        ' "Finishing" shows "Plaster / Finishing".
        SlcMultiCombo_SubJob.MyText = SlcMultiCombo_SubJob.SelectedRow.Item("Name") & " / " & SlcMultiCombo_SubJob.SelectedRow.Item("Head")
    End Sub
    Private Sub SlcMultiCombo_subJob_Dropdown() Handles SlcMultiCombo_SubJob.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Items are self-joined to pair each postable item with its head item. The inner join
        ' drops items whose head_Itemid matches no item. Search looks only at the item's own name,
        ' and results are sorted by that name.
        Dim Cmd As New MySqlCommand("SELECT items.item_id as 'Id', items.item_name as 'Name',head.item_name as 'Head' FROM items inner join items Head on items.head_Itemid=head.item_id WHERE items.ispostable=1 and items.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND items.companies_id = " & Cmb_Company.SelectedValue & " and items.vouchertype_id=" & SubJob_VoucherTypeId & _
                                    IIf(SlcMultiCombo_SubJob.MyText = "", "", " and (items.item_name like @Search)") _
                                    & " order by items.item_name ", conn)
        Cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_SubJob.MyText, "'", "") & "%")
        Dim Dt As New DataTable
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Dt)
        SlcMultiCombo_SubJob.Table = Dt
        SlcMultiCombo_SubJob.DisplayMember = "Id"
        SlcMultiCombo_SubJob.ColumnsToDisplay = New String() {"Id", "Name", "Head"}
    End Sub
    Private Sub Lbl_FormCaption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Lbl_FormCaption.Click
        ' Applies DarkMode to the entry tab, the two layout tables and two panels when the caption
        ' is clicked.
        DarkMode(TabMain_Entry)
        DarkMode(Tlp1)
        DarkMode(Tlp2)
        DarkMode(Panel_ChqClearanceStatus)
        DarkMode(Panel3)
    End Sub
    Private Sub SlcMultiCombo_Candidates_AfterSelectEvent() Handles SlcMultiCombo_Candidates.AfterSelectEvent
        ' Builds a labelled multi-line summary from the columns of the selected candidate row
        ' returned by the dropdown query.
        Txt_CandidateDetails.Text = "NAME : " & SlcMultiCombo_Candidates.SelectedRow.Item("Name") & vbNewLine & _
                                    "CNIC : " & SlcMultiCombo_Candidates.SelectedRow.Item("CNIC") & vbNewLine & _
                                    "FATHER : " & SlcMultiCombo_Candidates.SelectedRow.Item("Father") & vbNewLine & _
                                    "PASSPORT : " & SlcMultiCombo_Candidates.SelectedRow.Item("Passport") & vbNewLine & _
                                    "AGENT : " & SlcMultiCombo_Candidates.SelectedRow.Item("Agent")
    End Sub
    Private Sub SlcMultiCombo_Candidates_Dropdown() Handles SlcMultiCombo_Candidates.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If

        ' Unlike the job and schedule lists, the LIKE filter is always applied, across name, CNIC
        ' and passport number. With empty text the pattern is "%%", which matches any non-null
        ' value, so a candidate whose three fields are all NULL never appears. The left join keeps
        ' candidates with no agent, whose Agent is NULL.
        Dim Cmd As New MySqlCommand("SELECT candidate_Id as Id, CandidateName as Name, CandidateCNIC as CNIC, FatherName as Father, CandidatePassportNo Passport, customers.customer_name as Agent from oep_candidates " & _
                                       "       left outer JOIN  customers ON customers.customer_id= oep_candidates.agent_id WHERE oep_candidates.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND oep_candidates.company_id = " & Cmb_Company.SelectedValue & " and (CandidateName like @Search " & " or CandidateCNIC like @Search " & " or CandidatePassportNo like @Search) " & " and oep_candidates.vouchertype_id in (" & Candidate_VoucherTypeId & ")  " & _
                                      " order by oep_candidates.CandidateName", conn)
        Cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_Candidates.MyText, "'", "") & "%")
        Dim Dt As New DataTable
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Dt)
        SlcMultiCombo_Candidates.Table = Dt
        SlcMultiCombo_Candidates.DisplayMember = "id"
        SlcMultiCombo_Candidates.ColumnsToDisplay = New String() {"Id", "Name", "CNIC", "Father", "Passport", "Agent"}

    End Sub
    ''' <summary>
    ''' Clears the details box when focus leaves without a valid selection, so text from an earlier
    ''' pick is not shown beside an empty picker.
    ''' </summary>
    Private Sub SlcMultiCombo_Candidates_LostFocus() Handles SlcMultiCombo_Candidates.LostFocus
        If MyConvertToDecimal(SlcMultiCombo_Candidates.MyId) = 0 Then
            Txt_CandidateDetails.Text = ""
        End If
    End Sub
    Private Sub SlcMultiCombo_TagFind_Dropdown() Handles SlcMultiCombo_TagFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If

        ' Lists postable tags (customer_type rows) of the tag voucher type. Search always applies,
        ' so empty text matches every non-null name.
        Dim Cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' FROM customer_type WHERE vouchertype_id=" & Tag_VoucherTypeId & " and (customer_type.ispostable = 1) AND (fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (company_id = " & Cmb_Company.SelectedValue & ") and (customertype_name like @Search)", conn)
        Cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_TagFind.MyText, "'", "") & "%")

        Dim Dt As New DataTable
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Dt)
        SlcMultiCombo_TagFind.Table = Dt
        SlcMultiCombo_TagFind.DisplayMember = "Id"
        SlcMultiCombo_TagFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub
    Private Sub SlcMultiCombo_Tag_Dropdown() Handles SlcMultiCombo_Tag.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If

        ' Runs the same query as the tag-find picker, but reads the search text from and fills
        ' this picker.
        Dim Cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' FROM customer_type WHERE vouchertype_id=" & Tag_VoucherTypeId & " and (customer_type.ispostable = 1) AND (fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (company_id = " & Cmb_Company.SelectedValue & ") and (customertype_name like @Search)", conn)
        Cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_Tag.MyText, "'", "") & "%")
        Dim Dt As New DataTable
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(Dt)
        SlcMultiCombo_Tag.Table = Dt
        SlcMultiCombo_Tag.DisplayMember = "Id"
        SlcMultiCombo_Tag.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Opens the change-tag panel. The visibility guard stops a second click from resetting a panel
    ''' that is already open.
    ''' </summary>
    Private Sub Tb_ActionChangeTag_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_ActionChangeTag.Click
        If Panel_ChangeTag.Visible Then Exit Sub
        Lbl_ChangeTag.Text = "Select new Tag"
        Grd_Results.Enabled = False
        ' The panel is moved onto the list tab and placed right above the results toolbar.
        Panel_ChangeTag.Parent = TabMain_List
        Panel_ChangeTag.Top = tb_ResultActions.Top - Panel_ChangeTag.Height
        ' The left offset skips the visible select-all and select-none buttons: with widths 80 and
        ' 90 and both visible, Left is 170, and with only one visible it is that button's width.
        Panel_ChangeTag.Left = IIf(Tb_ActionSelectAll.Visible = False, 0, Tb_ActionSelectAll.Width) + IIf(Tb_ActionSelectNone.Visible = False, 0, Tb_ActionSelectNone.Width)
        Panel_ChangeTag.Visible = True
        Panel_ChangeTag.BringToFront()
        ' Clearing the index removes any tag chosen the last time the panel was open.
        Cmb_ChangeTag.SelectedIndex = -1
        ' With the results grid and its toolbar disabled, the change-tag panel is the only part of
        ' the list tab still usable.
        tb_ResultActions.Enabled = False
    End Sub
#End Region
End Class
