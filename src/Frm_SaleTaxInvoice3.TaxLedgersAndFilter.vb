' Fills the form's lookup pickers for ledger accounts, items and locations from MySQL, scoped to
' the selected company and fiscal year, and writes the chosen contra ledgers back to
' vouchertype_trans for this voucher type. Every dropdown and save handler first checks that both
' the company and fiscal year combos hold numeric values, and silently returns otherwise. Picking
' an item or entering a barcode highlights matching, non-deleted sale grid rows in aquamarine and
' turns all other rows white; the clear button undoes this. A balance routine runs a stored
' procedure up to the invoice date and keeps the customer's closing balance in Pbal.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports GSMCommServer
Imports GSMCommunication
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

#Region "ComboBoxes"

    ''' <summary>
    ''' Lists postable accounts whose name contains the text typed in the picker, ordered by name,
    ''' as the Id/Name choices for the GST02 contra ledger.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGst02Ledger_Dropdown() Handles SlcMultiCombo_ContraGst02Ledger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Or Not IsNumeric(Cmb_Company.SelectedValue) = True Then Exit Sub

        Dim cmd As New MySqlCommand(("SELECT coa_id as 'Id', coa_name as Name FROM coa " _
            & "WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @filter and ispostable=1 order by coa_name"), conn)
        ' The typed text is wrapped in % for a contains-match and has single quotes stripped, so
        ' typing Sal'es searches for '%Sales%'.
        cmd.Parameters.AddWithValue("@filter", "%" & Replace(SlcMultiCombo_ContraGst02Ledger.MyText, "'", "") & "%")
        Dim tbl As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_ContraGst02Ledger.Table = tbl
        SlcMultiCombo_ContraGst02Ledger.DisplayMember = "id"
        SlcMultiCombo_ContraGst02Ledger.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Bound to LostFocus as well as AfterSelect, so the stored WHT contra ledger is rewritten each
    ''' time the picker loses focus, even without a new selection. The update touches only the
    ''' vouchertype_trans row for this form's Tag within the selected year and company.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraWht01Ledger_AfterSelectEvent() Handles SlcMultiCombo_ContraWht01Ledger.AfterSelectEvent, SlcMultiCombo_ContraWht01Ledger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) = True Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraWHTcoa_Id= " & MyConvertToDecimal(SlcMultiCombo_ContraWht01Ledger.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub

    ''' <summary>
    ''' Same postable-account search as the GST02 picker, feeding the WHT contra ledger picker.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraWht01Ledger_Dropdown() Handles SlcMultiCombo_ContraWht01Ledger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Or Not IsNumeric(Cmb_Company.SelectedValue) = True Then Exit Sub
        Dim cmd As New MySqlCommand(("SELECT coa_id as 'Id', coa_name as Name FROM coa " _
           & "WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @filter and ispostable=1 order by coa_name"), conn)
        cmd.Parameters.AddWithValue("@filter", "%" & Replace(SlcMultiCombo_ContraWht01Ledger.MyText, "'", "") & "%")
        Dim tbl As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_ContraWht01Ledger.Table = tbl
        SlcMultiCombo_ContraWht01Ledger.DisplayMember = "id"
        SlcMultiCombo_ContraWht01Ledger.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Saves the job ledger with the same triggers as the WHT ledger. Unlike that handler, it runs
    ''' the command directly on the shared conn, so conn must already be open.
    ''' </summary>
    Private Sub SlcMultiCombo_JobLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_JobLedgerAccount.AfterSelectEvent, SlcMultiCombo_JobLedgerAccount.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) = True Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Then Exit Sub
        Dim dpjcc As New MySqlCommand("update vouchertype_trans set ContraJobCoa_Id= " & MyConvertToDecimal(SlcMultiCombo_JobLedgerAccount.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue, conn)
        dpjcc.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Unlike the other ledger pickers, this one lists accounts with ispostable=0.
    ''' </summary>
    Private Sub SlcMultiCombo_JobLedgerAccount_Dropdown() Handles SlcMultiCombo_JobLedgerAccount.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Or Not IsNumeric(Cmb_Company.SelectedValue) = True Then Exit Sub
        Dim cmd As New MySqlCommand(("SELECT coa_id as 'Id', coa_name as Name FROM coa " _
           & "WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @filter and ispostable=0 order by coa_name"), conn)
        cmd.Parameters.AddWithValue("@filter", "%" & Replace(SlcMultiCombo_JobLedgerAccount.MyText, "'", "") & "%")
        Dim tbl As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_JobLedgerAccount.Table = tbl
        SlcMultiCombo_JobLedgerAccount.DisplayMember = "id"
        SlcMultiCombo_JobLedgerAccount.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Copies the selected row's barcode, id and name into the filter box and the picker. It then
    ''' compares each grid row's "Item #" text with the picked Id.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemFilterbyBarcode_AfterSelectEvent() Handles SlcMultiCombo_ItemFilterbyBarcode.AfterSelectEvent
        Tb_TxtItemsBarcodeFilter.Text = SlcMultiCombo_ItemFilterbyBarcode.SelectedRow("Barcode")
        SlcMultiCombo_ItemFilterbyBarcode.MyId = SlcMultiCombo_ItemFilterbyBarcode.SelectedRow("Id")
        SlcMultiCombo_ItemFilterbyBarcode.MyText = SlcMultiCombo_ItemFilterbyBarcode.SelectedRow("Name")
        For Each ro As DataGridViewRow In Grd_SaleTax.Rows
            Dim codeNo As String = ro.Cells("Item #").Value.ToString
            ' Rows whose Edit_Status is Deleted stay white even when the item matches.
            If codeNo = SlcMultiCombo_ItemFilterbyBarcode.MyId And ro.Cells("Edit_Status").Value <> Detail_EditStatus.Deleted Then
                ro.DefaultCellStyle.BackColor = Color.Aquamarine
            Else
                ro.DefaultCellStyle.BackColor = Color.White
            End If
        Next
    End Sub

    ''' <summary>
    ''' Items are searched by name only, though the barcode is returned for display.
    ''' Item_VoucherTypeId is placed inside an IN list, so it may hold several comma-separated ids.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemFilterbyBarcode_Dropdown() Handles SlcMultiCombo_ItemFilterbyBarcode.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Or Not IsNumeric(Cmb_Company.SelectedValue) = True Then Exit Sub
        Dim cmd As New MySqlCommand(("SELECT item_id as 'Id', display_id as 'Local Id', item_name as Name, barcode as Barcode  FROM items " _
            & "WHERE  items.companies_id=" & Cmb_Company.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ") and item_name like @filter order by item_name"), conn)
        cmd.Parameters.AddWithValue("@filter", "%" & Replace(SlcMultiCombo_ItemFilterbyBarcode.MyText, "'", "") & "%")
        Dim tbl As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_ItemFilterbyBarcode.Table = tbl
        SlcMultiCombo_ItemFilterbyBarcode.DisplayMember = "id"
        SlcMultiCombo_ItemFilterbyBarcode.ColumnsToDisplay = {"Id", "Name", "Local Id", "Barcode"}
    End Sub

    ''' <summary>
    ''' Resets every row colour and empties both the picker and the barcode box, so no highlight
    ''' remains from either filter path.
    ''' </summary>
    Private Sub Cmd_ClearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ClearFilter.Click
        For Each ro As DataGridViewRow In Grd_SaleTax.Rows
            ro.DefaultCellStyle.BackColor = Color.White
        Next
        SlcMultiCombo_ItemFilterbyBarcode.MyId = ""
        SlcMultiCombo_ItemFilterbyBarcode.MyText = ""
        Tb_TxtItemsBarcodeFilter.Text = ""
    End Sub

    Private Sub Tb_TxtItemsBarcodeFilter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_TxtItemsBarcodeFilter.GotFocus
        ' Selecting the whole text on focus lets the next typed or scanned barcode replace the
        ' previous one.
        Tb_TxtItemsBarcodeFilter.SelectAll()
    End Sub

    Private Sub Tb_TxtItemsBarcodeFilter_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsBarcodeFilter.KeyPress
        ' Only Enter (character 13) applies the filter; marking the key handled keeps it from
        ' being processed further by the text box.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ' An empty box leaves the current highlighting as it is.
            If Tb_TxtItemsBarcodeFilter.Text <> "" Then
                For Each ro As DataGridViewRow In Grd_SaleTax.Rows
                    ' Matches on the column named by Barcode_Caption, as an exact string
                    ' comparison with the typed text.
                    Dim codeNo As String = ro.Cells(Barcode_Caption).Value.ToString
                    If codeNo = Tb_TxtItemsBarcodeFilter.Text And ro.Cells("Edit_Status").Value <> Detail_EditStatus.Deleted Then
                        ro.DefaultCellStyle.BackColor = Color.Aquamarine
                    Else
                        ro.DefaultCellStyle.BackColor = Color.White
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' From-locations come from customer_type rows of Location_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_FromLocation_Dropdown() Handles SlcMultiCombo_FromLocation.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Or Not IsNumeric(Cmb_Company.SelectedValue) = True Then Exit Sub
        Dim cmd As New MySqlCommand(("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " _
            & "WHERE  customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name like @filter and vouchertype_id=" & Location_VoucherTypeId & " order by customertype_name"), conn)
        cmd.Parameters.AddWithValue("@filter", "%" & Replace(SlcMultiCombo_FromLocation.MyText, "'", "") & "%")
        Dim tbl As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_FromLocation.Table = tbl
        SlcMultiCombo_FromLocation.DisplayMember = "id"
        SlcMultiCombo_FromLocation.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' To-locations use LocationTo_VoucherTypeId, so this list can differ from the from-location
    ''' list.
    ''' </summary>
    Private Sub SlcMultiCombo_ToLocation_Dropdown() Handles SlcMultiCombo_ToLocation.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) = True Or Not IsNumeric(Cmb_Company.SelectedValue) = True Then Exit Sub
        Dim cmd As New MySqlCommand(("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type " _
           & "WHERE  customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name like @filter and vouchertype_id=" & LocationTo_VoucherTypeId & " order by customertype_name"), conn)
        cmd.Parameters.AddWithValue("@filter", "%" & Replace(SlcMultiCombo_ToLocation.MyText, "'", "") & "%")
        Dim tbl As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(tbl)
        SlcMultiCombo_ToLocation.Table = tbl
        SlcMultiCombo_ToLocation.DisplayMember = "id"
        SlcMultiCombo_ToLocation.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Computes the selected customer's closing balance as of the invoice date. It works on its own
    ''' connection, opened here and disposed by Using, rather than the shared conn.
    ''' </summary>
    Private Sub PartyBalance()
        Using cmd_proc As New MySqlConnection(myConnectionString)
        cmd_proc.Open()

        Dim _ComposedPartnerTrialBalanceProc = New MySqlCommand("proc_acctrialClosingBalOnly", cmd_proc)
        _ComposedPartnerTrialBalanceProc.CommandType = CommandType.StoredProcedure
        Dim v_coa_id As MySqlParameter = _ComposedPartnerTrialBalanceProc.Parameters.Add("v_coa_id", MySqlDbType.Int32)
        Dim v_dt_to As MySqlParameter = _ComposedPartnerTrialBalanceProc.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        Dim v_InsertIntoTempTable = _ComposedPartnerTrialBalanceProc.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int16)
        Dim v_userid = _ComposedPartnerTrialBalanceProc.Parameters.Add("v_UserId", MySqlDbType.Int64)

        ' Looks up the customer's ledger account. Rows(0) requires a matching customer row, so an
        ' unknown customer id raises an exception before the procedure runs.
        Dim coafind As DataSet = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SlcMultiCombo_Customer.MyId), "customers")
        v_coa_id.Value = coafind.Tables(0).Rows(0).Item(0)
        ' The balance cut-off is the invoice date shown in Dt_SaleTax.
        v_dt_to.Value = MySqlDateTime(Dt_SaleTax.Value)
        v_InsertIntoTempTable.Value = 1
        v_userid.Value = CurrentUser_Id

        ' A timeout of 0 lets the procedure run without a time limit.
        _ComposedPartnerTrialBalanceProc.CommandTimeout = 0
        ' ExecuteNonQuery runs the procedure once, and the Fill below executes the same command
        ' again to read its result set, so the procedure runs twice per call.
        _ComposedPartnerTrialBalanceProc.ExecuteNonQuery()
        Dim trialtable As New DataSet
        Dim trialsda As New MySqlDataAdapter
        trialsda.SelectCommand = _ComposedPartnerTrialBalanceProc
        trialsda.Fill(trialtable, "proc_acctrialClosingBalOnly")

        ' Takes the first row whose coa_id equals the customer's account. If no row matches, Pbal
        ' stays zero.
        Pbal = 0
        For i As Integer = 0 To trialtable.Tables(0).Rows.Count - 1
            ' Compares the result row's coa_id with the account id sent as the procedure
            ' parameter.
            If trialtable.Tables(0).Rows(i).Item("coa_id") = v_coa_id.Value Then
                Pbal = trialtable.Tables(0).Rows(i).Item("balance")
                Exit For
            End If
        Next

        End Using
    End Sub

#End Region

    ''' <summary>
    ''' Selects row r, or the nearest visible row above it, and puts the current cell on the item
    ''' name column. r must be below RowCount; with no visible row at or above r, nothing is
    ''' selected.
    ''' </summary>
    Private Sub SetFocusOnGrdSaletax(ByVal r As Integer)
        With Grd_SaleTax
            ' Does nothing when the grid is empty or r is negative.
            If .RowCount > 0 And r >= 0 Then

                ' AndAlso stops the scan at r = -1 before Rows(-1) is read. For example, with r =
                ' 5 and rows 5 and 4 hidden, row 3 is chosen.
                While r >= 0 AndAlso Not .Rows(r).Visible
                    r = r - 1
                End While
                If r < 0 Then Exit Sub
                .Rows(r).Selected = True
                ' Setting CurrentCell to the item name column places the caret on that row's
                ' product name.
                .CurrentCell = .Rows(r).Cells("Item / Product Name")
                .Focus()
            End If
        End With
    End Sub
End Class
