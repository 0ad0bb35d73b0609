' Event handlers for the sale tax invoice form that fill lookup lists from MySQL, mostly through
' the shared connection conn, look up a customer from a typed code, and manage the invoice results
' grid. The grid handlers keep the status-bar tallies (selected count, selected total, unselected
' total) in step as rows are ticked one by one, ticked or cleared all at once, or deleted. The
' against-voucher picker is filled in two steps: the voucher-type combo is populated first, and
' its value then drives the query behind the multi-column picker. That query is either a direct
' SELECT or a stored procedure that writes to a per-user temporary table. Printing the party
' ledger reruns the ledger display before passing a report to the shared preview form.
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Net.Http

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills whichever of the three book combos is dropping down with books of one booktype for the
    ''' selected company and fiscal year. It exits without querying when either selector is not
    ''' numeric. sender is late-bound, so Name, DataSource and Items resolve at run time.
    ''' </summary>
    Private Sub Cmb_Books_DropDown(sender As Object, e As EventArgs) Handles Cmb_BooksCash.DropDown, Cmb_BooksChq.DropDown, Cmb_BooksCreditCard.DropDown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim m As Integer
        ' Cmb_BooksCash maps to booktype 1, Cmb_BooksChq to 2 and Cmb_BooksCreditCard to 4.
        Select Case sender.name
            Case "Cmb_BooksCash"
                m = 1
            Case "Cmb_BooksChq"
                m = 2
            Case "Cmb_BooksCreditCard"
                m = 4
        End Select

        ' Company and fiscal year are concatenated into the SQL text, which is why the numeric
        ' guard above must pass first.
        Dim SqlCmd As New MySqlCommand("SELECT books.coa_id, books.Books_Name FROM books WHERE books.booktype_id=" & m & " and (companies_id = " & Cmb_Company.SelectedValue & ") AND (fiscalYear_id= " & Cmb_FiscalYear.SelectedValue & ")", conn)
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        da.SelectCommand = SqlCmd
        ' The list binds the books table itself, so the members below are its column names.
        da.Fill(ds, "books")
        ' The list is rebound on every dropdown, so it reflects the current company and year. The
        ' first book is preselected only when at least one exists.
        sender.DataSource = ds.Tables(0)
        sender.DisplayMember = "books_name"
        sender.ValueMember = "coa_id"
        If sender.Items.Count > 0 Then sender.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Enter (character 13) runs the lookup; other keys type normally. A customer matches when
    ''' display_id equals the numeric value of the text or ref equals the text itself. The match is
    ''' limited to the selected company and year and to the party voucher types, and to
    ''' LetterHead_Id when that is nonzero.
    ''' </summary>
    Private Sub Txt_CustId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt_CustId.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' Only @ref is a parameter; every other value is spliced into the text.
            ' Party_VoucherTypeId goes straight into the IN list, so it must be a comma-separated
            ' list of ids.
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
            CmdCommand.Parameters.AddWithValue("@ref", CStr(sender.Text))

            Dim adp As New MySqlDataAdapter(CmdCommand)
            Dim ds As New DataSet
            adp.Fill(ds, "customers")
            ' When several customers match, only the first returned row is used.
            If ds.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Customer.MyId = ds.Tables(0).Rows(0).Item("id")
                SlcMultiCombo_Customer.MyText = ds.Tables(0).Rows(0).Item("name")
                Txt_CustomerCellNo.Text = ds.Tables(0).Rows(0).Item("Contact")
                Txt_CustomerDetail.Text = ds.Tables(0).Rows(0).Item("Address")
                ' Only this column is checked for DBNull, because the LEFT OUTER JOIN to
                ' customer_type yields NULL for customers without a type.
                txt_CustType.Text = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("Cust Type")), "", ds.Tables(0).Rows(0).Item("Cust Type"))
                Cmb_LetterHead.SelectedValue = ds.Tables(0).Rows(0).Item("Hid")
            Else
                ' When nothing matches, every customer field is cleared, so no earlier customer
                ' stays on the form.
                SlcMultiCombo_Customer.MyId = ""
                SlcMultiCombo_Customer.MyText = ""
                Txt_CustomerCellNo.Text = ""
                Txt_CustomerDetail.Text = ""
                txt_CustType.Text = ""
                Cmb_LetterHead.SelectedIndex = -1
            End If
            ' Runs in both branches, so dependent state follows either the found customer or the
            ' cleared one. Focus and selection then return to the code box so the next code can be
            ' typed over it.
            doAfterSelectingCustomer()
            sender.Focus()
            sender.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Deletes all ticked invoices once the user holds the Delete right for this form's voucher
    ''' type, read from Me.Tag. The list is then reloaded.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(sender As Object, e As EventArgs) Handles Tb_ActionDeleteSelected.Click
        ' A row comes back only if rights links the user named in Connect_to_Application.Txt_Id to
        ' this voucher type and the Delete access type. Zero rows means refusal.
        Dim y As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights " &
             "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " &
             "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Delete'))", "rights")
        If y.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
        Else
            Dim myresult As Integer = MsgBox("Do you want to delete all selected invoices ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If myresult = DialogResult.Yes Then
                PBar.Visible = True
                PBar.Minimum = 0
                ' The range 0 to RowCount-1 keeps PBar.Value = x in bounds. With no rows the
                ' Maximum is left alone and the loop does not run.
                If Grd_Results.RowCount > 0 Then PBar.Maximum = Me.Grd_Results.RowCount - 1
                For x As Integer = 0 To Grd_Results.RowCount - 1
                    PBar.Value = x
                    ' Equals against True treats empty or null cells as not selected.
                    If Equals(Grd_Results.Rows(x).Cells("Selected").Value, True) Then
                        ' Each ticked invoice is removed by saletaxm_id from saletax_m first, then
                        ' from saletax_d, each command running at once.
                        Dim CmdDeleteSendSms As New MySqlCommand("delete from saletax_m where saletaxm_id=" & Grd_Results.Rows(x).Cells("saletaxm_id").Value, conn)
                        CmdDeleteSendSms.ExecuteNonQuery()

                        CmdDeleteSendSms = New MySqlCommand("delete from saletax_d where saletaxm_id=" & Grd_Results.Rows(x).Cells("saletaxm_id").Value, conn)
                        CmdDeleteSendSms.ExecuteNonQuery()
                    End If
                    ' DoEvents lets the progress bar repaint during the loop.
                    Application.DoEvents()
                Next
                MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Reloads saletax_m with sqlCmd_saletax and clamps RowPosition to the last
                ' remaining index. For example, 10 rows left with RowPosition 12 gives 9, and no
                ' rows gives -1.
                ds_saletax.Reset()
                da_saletax.SelectCommand = sqlCmd_saletax
                da_saletax.Fill(ds_saletax, "saletax_m")
                If ds_saletax.Tables(0).Rows.Count > RowPosition Then
                Else
                    RowPosition = ds_saletax.Tables(0).Rows.Count - 1
                End If
                PBar.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' In compact search mode, a click on the Selected column toggles that row and moves its Total
    ''' Bill between the selected and unselected tallies. The handler does nothing unless compact
    ''' search is checked and both column flags are nonzero.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        If Me.Chk_CompactSearch.CheckState = CheckState.Unchecked Then Exit Sub
        If TotalAfterSpecialDiscount_visible = 0 Or RateColumnVisible = 0 Then Exit Sub
        With Grd_Results
            Select Case .CurrentCellAddress.X
                Case .Columns("Selected").Index
                    ' The tick is flipped here in code. For example, with count 2, selected 500
                    ' and unselected 1200, ticking a row with Total Bill 300 gives 3, 800 and 900.
                    .Rows(.CurrentCellAddress.Y).Cells("Selected").Value = Not .Rows(.CurrentCellAddress.Y).Cells("Selected").Value
                    If .Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value Then
                        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
                        Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) + MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                        Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) - MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                    Else
                        Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
                        Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) - MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                        Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) + MyConvertToDecimal(.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Total Bill").Value)
                    End If
            End Select
        End With
        ' Both totals are reformatted to Decimals places after every qualifying click, including
        ' clicks on other columns.
        Tb_StatusSelected.Text = MyConvertToCurrency_X(Tb_StatusSelected.Text, Decimals)
        Tb_StatusUnSelected.Text = MyConvertToCurrency_X(Tb_StatusUnSelected.Text, Decimals)

    End Sub

    Private Sub Grd_Results_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_Results.RowEnter
        ' Shows the entered row as a 1-based position.
        Me.ToolStripLabel8.Text = e.RowIndex + 1
    End Sub

    ''' <summary>
    ''' Ticks every row, then copies the tallies from Tb_StatusTotalCount and Lbl_ListTotal instead
    ''' of summing them. Those two must already hold the list's totals.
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
        Tb_StatusSelectedCount.Text = Tb_StatusTotalCount.Text
        Tb_StatusSelected.Text = Lbl_ListTotal.Text
        Tb_StatusUnSelected.Text = 0
    End Sub

    ''' <summary>
    ''' Clears every tick and resets the tallies, so all of Lbl_ListTotal becomes unselected. With
    ''' zero rows the loop is skipped, but the bar is still shown and hidden.
    ''' </summary>
    Private Sub Tb_ActionSelectNone_Click(sender As Object, e As EventArgs) Handles Tb_ActionSelectNone.Click
        PBar.Visible = True
        PBar.Minimum = 0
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
    ''' Reruns NextAvailableInvoiceFolio on each date change only while adding. In other modes the
    ''' invoice number is left as it is.
    ''' </summary>
    Private Sub Dt_SaleTax_ValueChanged(sender As Object, e As EventArgs) Handles Dt_SaleTax.ValueChanged
        If AddorEdit = "Add" Then
            NextAvailableInvoiceFolio()
        End If
    End Sub

    ''' <summary>
    ''' The ledger row's m_id is stored in Common.DefaultTransactionToOpen_Id before Open_Voucher is
    ''' called with the row's voucher type, so the id is already set when the voucher opens.
    ''' </summary>
    Private Sub Grd_PartyLedger_DoubleClick(sender As Object, e As EventArgs) Handles Grd_PartyLedger.DoubleClick
        Common.DefaultTransactionToOpen_Id = Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("m_id").Value
        Open_Voucher(Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub


    ''' <summary>
    ''' Refills the voucher types and clears the picker, so a voucher chosen under an earlier type
    ''' is not kept.
    ''' </summary>
    Private Sub cmb_AgainstVoucher_DropDown(sender As Object, e As EventArgs) Handles cmb_AgainstVoucher.DropDown
        fill_AgainstVoucher()
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""
    End Sub

    Public Sub fill_AgainstVoucher()
        ' With no configured types the fill is skipped, since the IN list would otherwise be
        ' empty.
        If Len(Against_VoucherTypeId) > 0 Then
            FillComboBox(cmb_AgainstVoucher, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", " where vouchertype.vouchertype_id in (" & Against_VoucherTypeId & ")", "")
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen row's Id and Detail into the picker's own fields.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_AfterSelectEvent() Handles SlcMultiCombo_AgainstVoucher.AfterSelectEvent
        SlcMultiCombo_AgainstVoucher.MyId = SlcMultiCombo_AgainstVoucher.SelectedRow.Item("Id")
        SlcMultiCombo_AgainstVoucher.MyText = SlcMultiCombo_AgainstVoucher.SelectedRow.Item("Detail")
    End Sub

    ''' <summary>
    ''' Builds the picker table for the voucher type chosen in cmb_AgainstVoucher.
    ''' Against_DropdownDetailTypeId 0 queries saletax_m directly, 1 uses the adjustment procedure,
    ''' and any other value leaves the table unchanged.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_Dropdown() Handles SlcMultiCombo_AgainstVoucher.Dropdown
        If Not IsNumeric(cmb_AgainstVoucher.SelectedValue) Then Exit Sub
        If Against_DropdownDetailTypeId = 0 Then
            ' The search text matches anywhere in ref_no, customer name or Display_Id. Amount adds
            ' absolute values, so a total of -1000 with tax of -170 shows 1170. A nonzero
            ' AgainstCoaLink also restricts the list to the current customer.
            Dim str As String = "SELECT saletax_m.saletaxm_Id as 'Id',   " &
                "Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail', " &
                "abs(saletaxm_total)+abs(saletaxm_TaxTotal) as Amount " &
                "FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)) " &
                " WHERE saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " AND saletax_m.companies_id=" & Cmb_Company.SelectedValue & _
                IIf(AgainstCoaLink = 0, "", " and saletax_m.customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId)) _
                  & " and saletax_m.VoucherType_Id = " & cmb_AgainstVoucher.SelectedValue _
                & " and (ref_no like @search or customers.customer_name like @search or saletax_m.Display_Id like @search )"
            Dim SqlCmd As New MySqlCommand(str, conn)
            SqlCmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_AgainstVoucher.MyText & "%")
            Dim dtTable As New DataTable
            Dim da As New MySqlDataAdapter
            da.SelectCommand = SqlCmd
            da.Fill(dtTable)
            SlcMultiCombo_AgainstVoucher.Table = dtTable
            SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
            SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount"}
        ElseIf Against_DropdownDetailTypeId = 1 Then

            ' The procedure needs the customer's account id, so nothing is refreshed when the
            ' customer row is not found.
            Dim ds As DataSet = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
            If ds.Tables(0).Rows.Count > 0 Then
                ' With v_InsertIntoTempTable set to 1 the procedure writes its rows for v_UserId,
                ' and zero is passed for party type and zone. ExecuteNonQuery must finish before
                ' tmp_saletax_adj is read below.
                Dim cmdGetVoucherDateFromView As New MySqlCommand("proc_saletax_adj_1", conn)
                cmdGetVoucherDateFromView.CommandType = CommandType.StoredProcedure
                Dim param1 = cmdGetVoucherDateFromView.Parameters.Add("v_companies_id", MySqlDbType.Int64)
                param1.Value = Cmb_Company.SelectedValue
                Dim param2 = cmdGetVoucherDateFromView.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64)
                param2.Value = Cmb_FiscalYear.SelectedValue
                Dim param3 = cmdGetVoucherDateFromView.Parameters.Add("v_coa_id", MySqlDbType.Int64)
                param3.Value = ds.Tables(0).Rows(0).Item(0)
                Dim param4 = cmdGetVoucherDateFromView.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64)
                param4.Value = cmb_AgainstVoucher.SelectedValue
                Dim param5 = cmdGetVoucherDateFromView.Parameters.Add("v_partytype_id", MySqlDbType.Int64)
                param5.Value = 0
                Dim param6 = cmdGetVoucherDateFromView.Parameters.Add("v_zone_id", MySqlDbType.Int64)
                param6.Value = 0
                Dim param7 = cmdGetVoucherDateFromView.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64)
                param7.Value = 1
                Dim param8 = cmdGetVoucherDateFromView.Parameters.Add("v_UserId", MySqlDbType.Int64)
                param8.Value = CurrentUser_Id

                cmdGetVoucherDateFromView.ExecuteNonQuery()

                ' Filtering by CurrentUser_Id keeps each user's rows apart in the shared temporary
                ' table.
                Dim str As String = "SELECT * from tmp_saletax_adj WHERE user_id=" & CurrentUser_Id
                Dim SqlCmd As New MySqlCommand(str, conn)
                Dim dtTable As New DataTable
                Dim da As New MySqlDataAdapter
                da.SelectCommand = SqlCmd
                da.Fill(dtTable)
                SlcMultiCombo_AgainstVoucher.Table = dtTable
                SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
                SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = New String() {"Id", "Detail", "Amount", "Paid", "Bal"}
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the party ledger using the Dsr_LedgerAccWOchqDate report.
    ''' </summary>
    Private Sub Cmd_PrintPartyLedger_Click(sender As Object, e As EventArgs) Handles Cmd_PrintPartyLedger.Click
        Setup_Ledger(sender, New Dsr_LedgerAccWOchqDate)
    End Sub
    ''' <summary>
    ''' Cmd_ShowPartyLedger_Click runs first so tmp_accledger holds this user's ledger. The report
    ''' then gets a date range from a fixed early date to now, and its selection formula keeps only
    ''' CurrentUser_Id's rows.
    ''' </summary>
    Private Sub Setup_Ledger(sender As Object, Rpt As Object)

        Cmd_ShowPartyLedger_Click(Me, Nothing)

        Dim PF As New CrystalDecisions.Shared.ParameterFields
        Dim PF1 As New CrystalDecisions.Shared.ParameterField
        Dim C1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        PF1.ParameterFieldName = "v_dtto"
        C1.Value = MySqlDateTime(Now)
        PF1.CurrentValues.Add(C1)
        PF.Add(PF1)

        Dim PF2 As New CrystalDecisions.Shared.ParameterField
        Dim C2 As New CrystalDecisions.Shared.ParameterDiscreteValue
        PF2.ParameterFieldName = "v_dtfrom"
        C2.Value = MySqlDateTime(CDate("1/1/1901"))
        PF2.CurrentValues.Add(C2)
        PF.Add(PF2)

        ' Frm_PrintPreview is used as a shared instance and opened as a child of mdiMain.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = PF
        Dim myReportSource As Object
        myReportSource = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = myReportSource
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_accledger.user_id}=" & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub


    ''' <summary>
    ''' Selects the rate so typing replaces it, and records the text as it was on entry in
    ''' RateGotFocusValue.
    ''' </summary>
    Private Sub Tb_TxtItemsRateC_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsRateC.GotFocus
        Tb_TxtItemsRateC.SelectAll()
        RateGotFocusValue = Tb_TxtItemsRateC.Text
    End Sub

    Private Sub Tb_TxtItemsRateC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsRateC.KeyPress
        ' Marking Enter as handled stops the text box from doing its default processing of that
        ' key.
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub

    Private Sub Tb_TxtItemsQtyC_GotFocus(sender As Object, e As EventArgs) Handles Tb_TxtItemsQtyC.GotFocus
        Tb_TxtItemsQtyC.SelectAll()
    End Sub

    Private Sub Tb_TxtItemsQtyC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tb_TxtItemsQtyC.KeyPress
        ' Same Enter handling as the rate box.
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub


End Class
