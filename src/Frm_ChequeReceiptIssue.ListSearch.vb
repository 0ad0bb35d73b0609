' Runs the search tab of the cheque receipt/issue form: voucher-range boxes that accept only
' digits, a results grid built from the filter controls, running totals for selected and
' unselected cheques, and opening a chosen row in the entry tab. Cmd_ShowResults_Click first
' checks that the current user has the Search right for the voucher type held in Me.Tag. It then
' builds one filter string and uses it for both the grid query and a sum/count query that fills
' the status boxes. Grid clicks toggle a row's Selected cell and move its cheque amount between
' the two totals, starting from the zeroed values each search leaves. Double-clicking a row clears
' the entry tab and loads that row's master record, unless a transaction is already open.
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets through only digits and backspace (character code 8); any other key is swallowed by
    ''' setting Handled. The search still passes the text through Val before using it.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim numbers As String = "0123456789"
        If Asc(e.KeyChar) <> 8 Then
            If numbers.IndexOf(e.KeyChar) = -1 Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same digit-and-backspace filter to the upper voucher bound.
    ''' </summary>
    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim numbers As String = "0123456789"
        If Asc(e.KeyChar) <> 8 Then
            If numbers.IndexOf(e.KeyChar) = -1 Then e.Handled = True
        End If
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        Dim InnerJoin As String
        Dim HasRights As Integer
        ' Looks for a rights row that links the logged-in user name to the Search access type for
        ' the voucher type in Me.Tag. ifnull turns a null right_id into 0. If no row matches,
        ' ExecuteScalar returns Nothing, which becomes 0 in the Integer assignment, so both cases
        ' stop the search.
        Dim RightsCmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@UserName)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        RightsCmd.Parameters.AddWithValue("@UserName", Connect_to_Application.Txt_Id.Text)
        HasRights = RightsCmd.ExecuteScalar
        If HasRights = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Resets the selected total here because the grid is about to be rebuilt and earlier
        ' selections no longer apply.
        Tb_StatusSelected.Text = "0.00"
        ' A ticked building or zone filter needs a numeric MyId, because that id is appended to
        ' the SQL as a bare number.
        If Chk_BuildingFind.Checked = True And IsNumeric(SlcMultiCombo_BuildingFind.MyId) = False Then
            MsgBox("Please select proper Building/Stress", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If Chk_ZoneFind.Checked = True And IsNumeric(SlcMultiCombo_ZoneFind.MyId) = False Then
            MsgBox("Please select proper " & Zone_Caption, MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Builds the SELECT list from the *_Visible settings, so a column left out here is missing
        ' from the grid, and the formatting below must test the same flags. The literal 0 gets the
        ' column name "0". The trailing comma cross-joins tmp_selected, which supplies the
        ' Selected column. Each row pairs a master with one detail line, so a master with several
        ' cheques appears several times.
        InnerJoin = "SELECT tmp_selected.Selected as Selected, ChequeReceiveIssue_M.Display_Id as 'Trans Id',ChequeReceiveIssue_M.ChequeReceiveIssueM_id, ChequeReceiveIssue_D.ChequeReceiveIssueD_id, 0" _
                    & IIf(Ref_Visible = 0, "", ",ChequeReceiveIssue_M.ref_no as 'Ref.'") _
                    & IIf(Date_Visible = 0, "", ",DATE_FORMAT(ChequeReceiveIssue_M.dated,'%M %d, %Y') AS `Date`") _
                    & IIf(PartySearch_Visible = 0, "", ",Customers.display_id AS 'Party Id', Customers.Customer_name AS Party, Customers.customer_cellno AS 'Cell No'") _
                    & IIf(PaidFromBank_Visible = 1, " ,IssuedChqBank.coa_name as 'Paid from Bank' ", "") _
                    & IIf(ChqDetail_Visible = 0, "", ",ChequeReceiveIssue_D.Chq_Detail as 'Chq. Detail'") _
                    & IIf(ChqDated_Visible = 0, "", ",DATE_FORMAT(ChequeReceiveIssue_D.Chq_Dated,'%M %d, %Y') as 'Chq. Date'") _
                    & IIf(Amount_Visible = 0, "", ",format(abs(ChequeReceiveIssue_D.Chq_Amount),2,'###,###,###') AS 'Chq Amount'") _
                    & IIf(Disc_Visible = 0, "", ",abs(ChequeReceiveIssue_D.Discount) AS 'Disc.'") _
                    & IIf(TaxDed_Visible = 0, "", ",abs(ChequeReceiveIssue_D.Tax) AS 'Tax'") _
                    & ",ChequeReceiveIssue_M.VoucherType_Id" _
                    & IIf(ChqClearanceStatus_Visible = 0, "", ",customer_type.customertype_name as 'Status',coa.coa_name as 'Cleared by A/c',DATE_FORMAT(ChequeReceiveIssue_D.Clearing_Dated,'%M %d, %Y') as 'Cleared On'") _
                    & ",ChequeReceiveIssue_M.LetterHead_id " _
                    & " From ChequeReceiveIssue_M " _
                    & " INNER Join Customers ON ChequeReceiveIssue_M.customer_id = Customers.customer_id" _
                    & " LEFT OUTER JOIN ChequeReceiveIssue_D ON ChequeReceiveIssue_M.ChequeReceiveIssueM_id = ChequeReceiveIssue_D.ChequeReceiveIssueM_id " _
                    & " LEFT OUTER JOIN customer_type ON ChequeReceiveIssue_D.ClearingStatus_Id = customer_type.customertype_id " _
                    & " LEFT OUTER JOIN coa IssuedChqBank ON ChequeReceiveIssue_D.ChqBankCoa_Id = IssuedChqBank.coa_id " _
                    & " LEFT OUTER JOIN coa ON ChequeReceiveIssue_D.Clearing_CoaId = coa.coa_id" _
                    & ",tmp_selected "

        Dim FinalString As String
        ' Every optional filter is added as " and ...", ready to follow the "where 1=1" anchor in
        ' both queries; an empty control adds nothing. A date range with only one end checked uses
        ' January 1, 1901 or January 1, 2999 as the open end. For example, ticking only Dt_To
        ' gives "dated between 1901 and Dt_To". The status, bank, detail, cheque-date and clearing
        ' filters apply only when their columns are visible. The clearing-date range is skipped
        ' for the "Void / Cancelled" and "Not Yet Cleared" statuses.
        FinalString = " and ChequeReceiveIssue_M.vouchertype_id=(" & Me.Tag & ") " _
                    & IIf(Chk_BuildingFind.Checked = False, "", " and customers.Building_Id=" & SlcMultiCombo_BuildingFind.MyId) _
                    & IIf(Chk_ZoneFind.Checked = False, "", " and customers.zone_Id=" & SlcMultiCombo_ZoneFind.MyId) _
                    & IIf(Txt_VoucherIdFrom.Text = "", "", " and ChequeReceiveIssue_M.display_id>=" & Val(Txt_VoucherIdFrom.Text)) _
                    & _
                    IIf(Txt_VoucherIdTo.Text = "", "", " and ChequeReceiveIssue_M.display_id<=" & Val(Txt_VoucherIdTo.Text)) _
                    & IIf(Cmb_FiscalYear.Text = "", "", " and ChequeReceiveIssue_M.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) _
                    & IIf(Cmb_Company.Text = "", "", " and ChequeReceiveIssue_M.companies_id=" & Cmb_Company.SelectedValue & " ") _
                    & IIf(Cmb_LetterHeadFind.Text = "", "", " and ChequeReceiveIssue_M.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue & " ") _
                    & IIf(Cmb_ChqStatusFind.Text = "" Or Cmb_ChqStatusFind.Text = "-All-" Or ChqClearanceStatus_Visible = 0, "", " and ChequeReceiveIssue_D.ClearingStatus_Id=" & Cmb_ChqStatusFind.SelectedValue & " ") _
                    & IIf(Cmb_PaidFromBanksFind.Text = "" Or Cmb_PaidFromBanksFind.Text = "-All-" Or PaidFromBank_Visible = 0, "", " and ChequeReceiveIssue_D.ChqBankCoa_Id=" & Cmb_PaidFromBanksFind.SelectedValue & " ") _
                    & IIf(Txt_ChqDetailFind.Text = "" Or ChqDetail_Visible = 0, "", " and ChequeReceiveIssue_D.Chq_Detail like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Txt_ChqDetailFind.Text) & "%'") _
                    & IIf((Dt_From.Checked Or Dt_To.Checked) And Date_Visible = 1, " and dated between '" & IIf(Dt_From.Checked, MySqlDateTime(Dt_From.Value), MySqlDateTime(#1/1/1901#)) & "' and '" & IIf(Dt_To.Checked, MySqlDateTime(Dt_To.Value), MySqlDateTime(#1/1/2999#)) & "' ", "") _
                    & IIf((Dt_FromChq.Checked Or Dt_ToChq.Checked) And ChqDated_Visible = 1, " and Chq_Dated between '" & IIf(Dt_FromChq.Checked, MySqlDateTime(Dt_FromChq.Value), MySqlDateTime(#1/1/1901#)) & "' and '" & IIf(Dt_ToChq.Checked, MySqlDateTime(Dt_ToChq.Value), MySqlDateTime(#1/1/2999#)) & "' ", "") _
                    & IIf(Cmb_ChqStatusFind.Text <> "Void / Cancelled" And Cmb_ChqStatusFind.Text <> "Not Yet Cleared" And (Dt_FromIssue.Checked Or Dt_ToIssue.Checked) And ChqClearanceStatus_Visible = 1, " and Clearing_Dated between '" & IIf(Dt_FromIssue.Checked, MySqlDateTime(Dt_FromIssue.Value), MySqlDateTime(#1/1/1901#)) & "' and '" & IIf(Dt_ToIssue.Checked, MySqlDateTime(Dt_ToIssue.Value), MySqlDateTime(#1/1/2999#)) & "' ", "") _
                    & IIf(IsNumeric(SlcMultiCombo_CustomerFind.MyId) = False, "", " and ChequeReceiveIssue_M.Customer_id =" & MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId)) _
                    & IIf(IsNumeric(SlcMultiCombo_ForwardToAnotherAccountFind.MyId) = False Or ChqClearanceStatus_Visible = 0, "", " and ChequeReceiveIssue_d.Clearing_CoaId=" & MyConvertToDecimal(SlcMultiCombo_ForwardToAnotherAccountFind.MyId))
        ' Orders by Display_id, so transactions are listed by their display number.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(InnerJoin & " where  1=1 " & FinalString & " order by ChequeReceiveIssue_M.Display_id", conn)
        Dim ds As DataSet = New DataSet
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter
        da.SelectCommand = cmd
        ' The table name passed to Fill must match the DataMember set two lines below.
        da.Fill(ds, "ChequeReceiveIssue_M")
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "ChequeReceiveIssue_M"
        Grd_Results.RowHeadersVisible = False

        ' These names are the column aliases from the SELECT list. A column left out because its
        ' flag is 0 is not in the grid, so referring to it would fail; that is why each access is
        ' guarded by the same flag.
        Grd_Results.Columns("Selected").Width = 50
        If Ref_Visible = 1 Then
            Grd_Results.Columns("Ref.").Width = 50
        End If
        Grd_Results.Columns("Trans Id").Width = 50
        Grd_Results.Columns("ChequeReceiveIssueM_id").Visible = False
        Grd_Results.Columns("ChequeReceiveIssueD_id").Visible = False
        Grd_Results.Columns("0").Visible = False
        ' The party columns exist only when PartySearch_Visible is nonzero; the code and
        ' cell-number columns are then shown or hidden by their own settings.
        If PartySearch_Visible <> 0 Then
            If PartyCodeSearch_Visible = 0 Then
                Grd_Results.Columns("Party Id").Visible = False
            Else
                Grd_Results.Columns("Party Id").Visible = True
                Grd_Results.Columns("Party Id").Width = 30
            End If
            If PartyCellNo_Visible = 0 Then
                Grd_Results.Columns("Cell No").Visible = False
            Else
                Grd_Results.Columns("Cell No").Visible = True
            End If
        End If
        If Date_Visible = 1 Then
            Grd_Results.Columns("Date").Width = 100
        End If
        If ChqDated_Visible = 1 Then
            Grd_Results.Columns("Chq. Date").Width = 100
        End If
        If Amount_Visible = 1 Then
            Grd_Results.Columns("Chq Amount").Width = 70
            Grd_Results.Columns("Chq Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
        If ChqClearanceStatus_Visible = 1 Then
            Grd_Results.Columns("Cleared On").Width = 100
            Grd_Results.Columns("Cleared by A/c").Width = 100
            Grd_Results.Columns("Status").Width = 70
        End If
        Grd_Results.Columns("VoucherType_Id").Visible = False
        Grd_Results.Columns("LetterHead_id").Visible = False
        If Disc_Visible = 1 Then
            Grd_Results.Columns("Disc.").Width = 30
            Grd_Results.Columns("Disc.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
        If TaxDed_Visible = 1 Then
            Grd_Results.Columns("Tax").Width = 30
            Grd_Results.Columns("Tax").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If

        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Dim TmpSqlstring As String
        Dim dsAging As DataSet
        ' The totals query joins the detail table with INNER JOIN, so masters with no cheque line
        ' add nothing. It sums the signed Chq_Amount, while the grid shows its absolute value. It
        ' counts one for each detail row, not each master.
        TmpSqlstring = "SELECT ifnull(sum(ChequeReceiveIssue_d.Chq_Amount),0) , ifnull(count(ChequeReceiveIssue_M.ChequeReceiveIssueM_id),0)  " _
                      & " From ChequeReceiveIssue_m " _
                      & " INNER Join ChequeReceiveIssue_d ON ChequeReceiveIssue_M.ChequeReceiveIssueM_id = ChequeReceiveIssue_D.ChequeReceiveIssueM_id " _
                      & " INNER Join Customers ON ChequeReceiveIssue_M.customer_id = Customers.customer_id" _
                      & " LEFT OUTER JOIN customer_type ON ChequeReceiveIssue_d.ClearingStatus_Id = customer_type.customertype_id " _
                      & " LEFT OUTER JOIN coa ON ChequeReceiveIssue_d.Clearing_CoaId = coa.coa_id "
        ' Reuses FinalString, so the totals cover exactly the rows the grid filters select.
        dsAging = MyDataSet(TmpSqlstring & " where 1=1 " & FinalString, "ChequeReceiveIssue_m")
        ' An aggregate with no GROUP BY returns one row, so this branch runs whenever the query
        ' succeeds.
        If dsAging.Tables(0).Rows.Count > 0 Then
            Tb_StatusUnSelected.Text = MyConvertToCurrency(CDec(dsAging.Tables(0).Rows(0)(0)))
            Tb_StatusTotalCount.Text = MyConvertToCurrency(CDec(dsAging.Tables(0).Rows(0)(1)))
        End If
        ' The counters restart at zero for the new result set, matching the add/subtract
        ' arithmetic in the click handler.
        Tb_StatusSelected.Text = "0.00"
        Tb_StatusSelectedCount.Text = "0"
        ' This replaces the WhiteSmoke set earlier, so Gainsboro is the alternating colour the
        ' user sees.
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.Gainsboro
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub

    ''' <summary>
    ''' Reads Checked late-bound from sender. The picker is usable only while the box is ticked, and
    ''' the search still checks its MyId.
    ''' </summary>
    Private Sub Chk_BuildingFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_BuildingFind.CheckedChanged
        SlcMultiCombo_BuildingFind.Enabled = sender.checked
    End Sub

    Private Sub Chk_ZoneFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_ZoneFind.CheckedChanged
        SlcMultiCombo_ZoneFind.Enabled = sender.checked
    End Sub

    ''' <summary>
    ''' Toggles Selected on the row that holds the current cell, then moves that row's Chq Amount
    ''' between the totals. Example: selected 0.00, unselected 5,000.00 and a row amount of 1,200
    ''' give selected 1,200.00, unselected 3,800 and a count of 1. This relies on the Chq Amount
    ''' column, which exists only when Amount_Visible is 1.
    ''' </summary>
    Private Sub Grd_Results_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grd_Results.CellMouseClick
        Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value = Not Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value
        If Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Selected").Value Then
            Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) + Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Chq Amount").Value
            Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) - Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Chq Amount").Value
            Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) + 1
        Else
            Tb_StatusSelected.Text = MyConvertToDecimal(Tb_StatusSelected.Text) - Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Chq Amount").Value
            Tb_StatusUnSelected.Text = MyConvertToDecimal(Tb_StatusUnSelected.Text) + Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("Chq Amount").Value
            Tb_StatusSelectedCount.Text = MyConvertToDecimal(Tb_StatusSelectedCount.Text) - 1
        End If
        ' Only the selected total is reformatted; the unselected total and the count keep the
        ' plain converted text.
        Tb_StatusSelected.Text = MyConvertToCurrency(CDec(Tb_StatusSelected.Text))
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert is taken to mean a transaction is already open in the entry tab, so
        ' it is not replaced.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The tab switch and Blank_All run before the row check, so with no current row the entry
        ' tab is shown empty.
        Tab_Main.SelectedTab = Tab_Main.TabPages("TabMain_Entry")

        Blank_All()

        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Loads the master using the hidden ChequeReceiveIssueM_id of the current row, with 0 and
        ' the fiscal year and company chosen in the search filters.
        Fill_Master(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("ChequeReceiveIssueM_id").Value, 0, Cmb_FiscalYear.SelectedValue, Cmb_Company.SelectedValue)

        ' Hides the record navigation buttons for a transaction opened from the search results.
        Move_First.Visible = False
        Move_Previous.Visible = False
        Move_Next.Visible = False
        Move_Last.Visible = False
        ' Cells(3) is ChequeReceiveIssueD_id by its position in the SELECT list (Selected, Trans
        ' Id, M_id, D_id), so FindInGrid moves to that detail line in Grd_SaleReceipt. Reordering
        ' the first columns of the query would change which value is passed.
        FindInGrid(Grd_SaleReceipt, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(3).Value, True, 0)
    End Sub

End Class
