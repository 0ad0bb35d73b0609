' Lets the user choose the contra ledger accounts for this form's voucher type and saves each
' choice at once. It also highlights invoice grid rows for a chosen item or a typed barcode. Each
' ledger picker has two handlers: a Dropdown handler fills its list from the chart of accounts for
' the selected company and fiscal year, filtered by the text typed so far, and an
' AfterSelect/LostFocus handler writes the picked id into one column of vouchertype_trans. That
' row is found by Me.Tag plus the same company and fiscal year, so both combos must hold numeric
' values before any handler here queries or writes. The item picker and the barcode box use the
' same rule for colouring rows, and Cmd_ClearFilter resets both.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs both on a pick and when focus leaves the control, so the stored id follows whatever
    ''' MyId holds when the user moves on, even if nothing new was picked.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFreightLedger_AfterSelectEvent() Handles SlcMultiCombo_ContraFreightLedger.AfterSelectEvent, SlcMultiCombo_ContraFreightLedger.LostFocus
        ' Exits without writing when the company or the fiscal year has no numeric selection,
        ' because both values go straight into the WHERE clause.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ' Changes only ContraFreightCoa_Id on the rows that match this form's voucher type
        ' (Me.Tag), fiscal year and company. If no such row exists, nothing changes.
        ExecuteQuery("update vouchertype_trans set ContraFreightCoa_Id= " & MyConvertToDecimal(SlcMultiCombo_ContraFreightLedger.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    ''' <summary>
    ''' Rebuilds the list each time it opens, so it reflects the current company, fiscal year and
    ''' typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraFreightLedger_Dropdown() Handles SlcMultiCombo_ContraFreightLedger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Company and fiscal year are joined into the SQL text, while the search text is passed
        ' through @Search. Only postable accounts (ispostable=1) are listed, sorted by name.
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @Search and ispostable=1 order by coa_name", conn)
        ' Wraps the typed text in % so LIKE matches it anywhere in the name. For example, "frei"
        ' becomes "%frei%". Single quotes are removed first. Empty text gives "%%", which matches
        ' every postable account.
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_ContraFreightLedger.MyText, "'", "") & "%")
        Dim adp As MySqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        ' Fill runs the query and loads the result. The adapter opens conn for the call if it is
        ' closed.
        adp.Fill(dt)
        SlcMultiCombo_ContraFreightLedger.Table = dt
        SlcMultiCombo_ContraFreightLedger.DisplayMember = "id"
        ' Sets the grid columns of the dropdown: id first, then name.
        SlcMultiCombo_ContraFreightLedger.ColumnsToDisplay() = New String(1) {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Same save flow as the freight ledger, but it writes ContraGst1Coa_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGst01Ledger_AfterSelectEvent() Handles SlcMultiCombo_ContraGst01Ledger.AfterSelectEvent, SlcMultiCombo_ContraGst01Ledger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraGst1Coa_Id= " & MyConvertToDecimal(SlcMultiCombo_ContraGst01Ledger.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    ''' <summary>
    ''' Same postable-account lookup as the freight ledger list.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGst01Ledger_Dropdown() Handles SlcMultiCombo_ContraGst01Ledger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @Search and ispostable=1 order by coa_name", conn)
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_ContraGst01Ledger.MyText, "'", "") & "%")
        Dim adp As MySqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dt)
        SlcMultiCombo_ContraGst01Ledger.Table = dt
        SlcMultiCombo_ContraGst01Ledger.DisplayMember = "id"
        SlcMultiCombo_ContraGst01Ledger.ColumnsToDisplay() = New String(1) {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Same save flow, writing ContraGst2Coa_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraGst02Ledger_AfterSelectEvent() Handles SlcMultiCombo_ContraGst02Ledger.AfterSelectEvent, SlcMultiCombo_ContraGst02Ledger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraGst2Coa_Id= " & MyConvertToDecimal(SlcMultiCombo_ContraGst02Ledger.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    Private Sub SlcMultiCombo_ContraGst02Ledger_Dropdown() Handles SlcMultiCombo_ContraGst02Ledger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @Search and ispostable=1 order by coa_name", conn)
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_ContraGst02Ledger.MyText, "'", "") & "%")
        Dim adp As MySqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dt)
        SlcMultiCombo_ContraGst02Ledger.Table = dt
        SlcMultiCombo_ContraGst02Ledger.DisplayMember = "id"
        SlcMultiCombo_ContraGst02Ledger.ColumnsToDisplay() = New String(1) {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Same save flow, writing ContraWHTcoa_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_ContraWht01Ledger_AfterSelectEvent() Handles SlcMultiCombo_ContraWht01Ledger.AfterSelectEvent, SlcMultiCombo_ContraWht01Ledger.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraWHTcoa_Id= " & MyConvertToDecimal(SlcMultiCombo_ContraWht01Ledger.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    Private Sub SlcMultiCombo_ContraWht01Ledger_Dropdown() Handles SlcMultiCombo_ContraWht01Ledger.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @Search and ispostable=1 order by coa_name", conn)
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_ContraWht01Ledger.MyText, "'", "") & "%")
        Dim adp As MySqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dt)
        SlcMultiCombo_ContraWht01Ledger.Table = dt
        SlcMultiCombo_ContraWht01Ledger.DisplayMember = "id"
        SlcMultiCombo_ContraWht01Ledger.ColumnsToDisplay() = New String(1) {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Same save flow, writing ContraJobCoa_Id.
    ''' </summary>
    Private Sub SlcMultiCombo_JobLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_JobLedgerAccount.AfterSelectEvent, SlcMultiCombo_JobLedgerAccount.LostFocus
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        ExecuteQuery("update vouchertype_trans set ContraJobCoa_Id= " & MyConvertToDecimal(SlcMultiCombo_JobLedgerAccount.MyId) & " where vouchertype_id=" & Me.Tag & " and FiscalYear_Id=" & Cmb_FiscalYear.SelectedValue & " and Company_Id=" & Cmb_Company.SelectedValue)
    End Sub
    Private Sub SlcMultiCombo_JobLedgerAccount_Dropdown() Handles SlcMultiCombo_JobLedgerAccount.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Unlike the other ledger lists, this one offers only non-postable accounts
        ' (ispostable=0).
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE  coa.companies_id=" & Cmb_Company.SelectedValue & " and coa.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and coa_name like @Search and ispostable=0 order by coa_name", conn)
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_JobLedgerAccount.MyText, "'", "") & "%")
        Dim adp As MySqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dt)
        SlcMultiCombo_JobLedgerAccount.Table = dt
        SlcMultiCombo_JobLedgerAccount.DisplayMember = "id"
        SlcMultiCombo_JobLedgerAccount.ColumnsToDisplay() = New String(1) {"Id", "Name"}
    End Sub
    ''' <summary>
    ''' Copies the chosen item's barcode into the barcode box and its id and name into the picker,
    ''' then recolours the grid for that item.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemFilterbyBarcode_AfterSelectEvent() Handles SlcMultiCombo_ItemFilterbyBarcode.AfterSelectEvent
        Tb_TxtItemsBarcodeFilter.Text = SlcMultiCombo_ItemFilterbyBarcode.SelectedRow.Item("Barcode")
        SlcMultiCombo_ItemFilterbyBarcode.MyId = SlcMultiCombo_ItemFilterbyBarcode.SelectedRow.Item("Id")
        SlcMultiCombo_ItemFilterbyBarcode.MyText = SlcMultiCombo_ItemFilterbyBarcode.SelectedRow.Item("Name")
        ' Every row is set to either aquamarine or white, so the highlight from an earlier pick or
        ' barcode search is replaced, not added to.
        For Each MyRow As System.Windows.Forms.DataGridViewRow In Grd_SaleTax.Rows
            Dim Cell As String = MyRow.Cells("Item #").Value.ToString()
            ' The comparison is on text: the "Item #" cell is turned into a string and compared
            ' with MyId. Rows marked Deleted stay white even when the item matches, so removed
            ' lines are not shown as present.
            Dim Mydel As Boolean = (Cell = SlcMultiCombo_ItemFilterbyBarcode.MyId) And (MyRow.Cells("Edit_Status").Value <> Detail_EditStatus.Deleted)
            If Mydel = True Then
                MyRow.DefaultCellStyle.BackColor = Color.Aquamarine
            Else
                MyRow.DefaultCellStyle.BackColor = Color.White
            End If
        Next
    End Sub
    Private Sub SlcMultiCombo_ItemFilterbyBarcode_Dropdown() Handles SlcMultiCombo_ItemFilterbyBarcode.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Lists items for the company and fiscal year whose voucher type is in Item_VoucherTypeId.
        ' That value is placed as-is inside IN (...), so it must be a comma-separated list of ids.
        ' Barcode is selected because the AfterSelect handler reads it from the chosen row.
        Dim cmd As New MySqlCommand("SELECT item_id as 'Id', display_id as 'Local Id', item_name as Name, barcode as Barcode  FROM items WHERE  items.companies_id=" & Cmb_Company.SelectedValue & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ") and item_name like @Search order by item_name", conn)
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_ItemFilterbyBarcode.MyText, "'", "") & "%")
        Dim adp As MySqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        adp.Fill(dt)
        SlcMultiCombo_ItemFilterbyBarcode.Table = dt
        SlcMultiCombo_ItemFilterbyBarcode.DisplayMember = "id"
        ' Shows four columns, with Name before Local Id and Barcode.
        SlcMultiCombo_ItemFilterbyBarcode.ColumnsToDisplay() = New String(3) {"Id", "Name", "Local Id", "Barcode"}

    End Sub
    ''' <summary>
    ''' Clears the highlight on every row and empties the picker and the barcode box, so the next
    ''' filter starts from a white grid.
    ''' </summary>
    Private Sub Cmd_ClearFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ClearFilter.Click
        For Each MyRow As System.Windows.Forms.DataGridViewRow In Grd_SaleTax.Rows
            MyRow.DefaultCellStyle.BackColor = Color.White
        Next
        SlcMultiCombo_ItemFilterbyBarcode.MyId = ""
        SlcMultiCombo_ItemFilterbyBarcode.MyText = ""
        Tb_TxtItemsBarcodeFilter.Text = ""
    End Sub
    ''' <summary>
    ''' Selects the existing text, so a new scan or typed barcode replaces it instead of being
    ''' appended.
    ''' </summary>
    Private Sub Tb_TxtItemsBarcodeFilter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_TxtItemsBarcodeFilter.GotFocus
        Tb_TxtItemsBarcodeFilter.SelectAll()
    End Sub
    Private Sub Tb_TxtItemsBarcodeFilter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_TxtItemsBarcodeFilter.KeyPress
        Dim MyString As String
        ' Only Enter (key code 13) runs the search. Marking it handled stops the text box from
        ' processing the key further. An empty box leaves the row colours as they are.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If Tb_TxtItemsBarcodeFilter.Text <> "" Then
                For Each MyRow As System.Windows.Forms.DataGridViewRow In Grd_SaleTax.Rows
                    ' Barcode_Caption is the name of the grid's barcode column. The match is exact
                    ' string equality, so a partial barcode highlights nothing and turns every row
                    ' white.
                    MyString = MyRow.Cells(Barcode_Caption).Value.ToString()
                    ' Deleted rows are excluded here as well, the same rule the item picker uses.
                    Dim Mydel As Boolean = (MyString = Tb_TxtItemsBarcodeFilter.Text) And (MyRow.Cells("Edit_Status").Value <> Detail_EditStatus.Deleted)
                    If Mydel = True Then
                        MyRow.DefaultCellStyle.BackColor = Color.Aquamarine
                    Else
                        MyRow.DefaultCellStyle.BackColor = Color.White
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists locations from customer_type for the company and fiscal year, limited to the voucher
    ''' types in Location_VoucherTypeId. This table is filtered on company_id, while the other
    ''' lookups use companies_id. The search works the same way as the ledger lists.
    ''' </summary>
    Private Sub SlcMultiCombo_FromLocation_Dropdown() Handles SlcMultiCombo_FromLocation.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE  customer_type.company_id=" & Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and customertype_name like @Search and vouchertype_id in (" & Location_VoucherTypeId & ") order by customertype_name", conn)
        cmd.Parameters.AddWithValue("@Search", "%" & Replace(SlcMultiCombo_FromLocation.MyText, "'", "") & "%")
        Dim adp As MySqlDataAdapter
        Dim dt As DataTable
        dt = New DataTable
        adp = New MySqlDataAdapter
        adp.SelectCommand = cmd
        ' Loads the matching locations, sorted by name, before they are handed to the picker with
        ' Id and Name columns.
        adp.Fill(dt)
        SlcMultiCombo_FromLocation.Table = dt
        SlcMultiCombo_FromLocation.DisplayMember = "id"
        SlcMultiCombo_FromLocation.ColumnsToDisplay() = New String(1) {"Id", "Name"}

    End Sub
End Class
