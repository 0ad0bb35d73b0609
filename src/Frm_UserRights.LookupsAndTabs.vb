' Loads the user-rights form's lookup lists on demand, switches their inputs on and off from
' paired check boxes, and reacts to tab changes. Each Dropdown handler runs a MySQL query over the
' shared Common.conn, fills a fresh DataTable, and hands it to its combo as Table with Id and Name
' columns, using the combo's typed text as a contains filter on the name. Most of the lookups need
' the company and fiscal-year combos set first and do nothing until both hold numeric ids. The
' Reporter list depends on the bureau picked in Cmb_Bureau, so the bureau must be chosen before
' the reporter list is opened.
Imports MySql.Data.MySqlClient
Imports System.Web.Script.Serialization
Imports System.Management
Imports Newtonsoft.Json
Imports Newtonsoft

Partial Public Class Frm_UserRights
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists customer_type rows whose VoucherType_Id appears as Rep_VoucherTypeId in
    ''' vouchertype_trans for the chosen company and fiscal year.
    ''' </summary>
    Private Sub SlcMultiCombo_Rep_Dropdown() Handles SlcMultiCombo_Rep.Dropdown
        ' Or evaluates both checks; if either id is not numeric the handler exits and the combo
        ' keeps whatever Table it held before.
        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then
            Exit Sub
        End If
        ' Company and fiscal-year ids go into the SQL text after Common.MyConvertToDecimal; only
        ' the search text is a parameter. The DISTINCT derived table gives one row per voucher
        ' type, so each customer_type row joins at most once even when many vouchertype_trans rows
        ' share a Rep voucher type.
        Dim command As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as Id, customer_type.customertype_name as Name FROM customer_type customer_type " & _
                                            "INNER Join (SELECT DISTINCT vouchertype_trans.Rep_VoucherTypeId FROM vouchertype_trans vouchertype_trans" & _
                                            " WHERE (vouchertype_trans.Company_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_Company.MyId) & " AND vouchertype_trans.FiscalYear_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId) & ")) table_1 " & _
                                                "ON (customer_type.VoucherType_Id = table_1.Rep_VoucherTypeId) where customer_type.customertype_name like @SearchText ", Common.conn)
        ' Quotes are stripped and the text wrapped in wildcards: typing Al'i sends %Ali%, and an
        ' empty box sends %%, which matches every name.
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_Rep.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter

        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_Rep.Table = table
        SlcMultiCombo_Rep.DisplayMember = "id"
        SlcMultiCombo_Rep.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Same query shape as the Rep lookup, joined on the middleman voucher-type column; MySQL
    ''' column names ignore case, so the two spellings in the query refer to one column.
    ''' </summary>
    Private Sub SlcMultiCombo_Middleman_Dropdown() Handles SlcMultiCombo_Middleman.Dropdown
        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then
            Exit Sub
        End If
        Dim command As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as Id, customer_type.customertype_name as Name FROM customer_type customer_type " & _
                                            "INNER Join (SELECT DISTINCT vouchertype_trans.middleman_VoucherTypeId FROM vouchertype_trans vouchertype_trans" & _
                                            " WHERE (vouchertype_trans.Company_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_Company.MyId) & " AND vouchertype_trans.FiscalYear_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId) & ")) table_1 " & _
                                                "ON (customer_type.VoucherType_Id = table_1.Middleman_VoucherTypeId) where customer_type.customertype_name like @SearchText ", Common.conn)
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_Middleman.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter

        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_Middleman.Table = table
        SlcMultiCombo_Middleman.DisplayMember = "id"
        SlcMultiCombo_Middleman.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Same query shape again, joined on CurrencyVoucherType_Id for the chosen company and fiscal
    ''' year.
    ''' </summary>
    Private Sub SlcMultiCombo_Currency_Dropdown() Handles SlcMultiCombo_Currency.Dropdown
        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then
            Exit Sub
        End If
        Dim command As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as Id, customer_type.customertype_name as Name FROM customer_type customer_type " & _
                                            "INNER Join (SELECT DISTINCT vouchertype_trans.CurrencyVoucherType_Id FROM vouchertype_trans vouchertype_trans" & _
                                            " WHERE (vouchertype_trans.Company_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_Company.MyId) & " AND vouchertype_trans.FiscalYear_Id = " & Common.MyConvertToDecimal(SlcMultiCombo_FiscalYear.MyId) & ")) table_1 " & _
                                                "ON (customer_type.VoucherType_Id = table_1.CurrencyVoucherType_Id) where customer_type.customertype_name like @SearchText ", Common.conn)
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_Currency.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter

        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_Currency.Table = table
        SlcMultiCombo_Currency.DisplayMember = "id"
        SlcMultiCombo_Currency.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Has no company or fiscal-year guard, so it lists every payment term whose name contains the
    ''' typed text, even before those combos are set.
    ''' </summary>
    Private Sub SlcMultiCombo_PaymentTerms_Dropdown() Handles SlcMultiCombo_PaymentTerms.Dropdown
        Dim command As MySqlCommand = New MySqlCommand("SELECT PaymentTerm_Id as 'Id', PaymentTerm_Name as Name " & _
                     " FROM paymentterms" & _
                     " WHERE  PaymentTerm_Name like @SearchText", Common.conn)
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_PaymentTerms.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter

        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_PaymentTerms.Table = table
        SlcMultiCombo_PaymentTerms.DisplayMember = "id"
        SlcMultiCombo_PaymentTerms.ColumnsToDisplay = {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' The three book lookups differ only in booktype_id: 1 here, 2 for bank books, 3 for deduction
    ''' books. Id is books.coa_id, so the value a user picks is the book's coa_id.
    ''' </summary>
    Private Sub SlcMultiCombo_CashBook_Dropdown() Handles SlcMultiCombo_CashBook.Dropdown

        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then
            Exit Sub
        End If
        ' Company and fiscal-year ids are concatenated as typed, without MyConvertToDecimal; the
        ' IsNumeric guard above is what keeps them numeric in the SQL.
        Dim command As MySqlCommand = New MySqlCommand("SELECT books.coa_id as Id, books.Books_Name as Name" & _
                                                 " FROM books" &
                                                 " WHERE books.Books_Name like @SearchText and booktype_id=" & 1 & " and (companies_id=" & SlcMultiCombo_Company.MyId & ") AND (fiscalyear_id=" & SlcMultiCombo_FiscalYear.MyId & ")", Common.conn)
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_CashBook.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_CashBook.Table = table
        SlcMultiCombo_CashBook.DisplayMember = "id"
        SlcMultiCombo_CashBook.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Same as the cash book lookup with booktype_id 2.
    ''' </summary>
    Private Sub SlcMultiCombo_BankBook_Dropdown() Handles SlcMultiCombo_BankBook.Dropdown

        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then
            Exit Sub
        End If
        Dim command As MySqlCommand = New MySqlCommand("SELECT books.coa_id as Id, books.Books_Name as Name" & _
                                                 " FROM books" &
                                                 " WHERE books.Books_Name like @SearchText and booktype_id=" & 2 & " and (companies_id=" & SlcMultiCombo_Company.MyId & ") AND (fiscalyear_id=" & SlcMultiCombo_FiscalYear.MyId & ")", Common.conn)
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_BankBook.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_BankBook.Table = table
        SlcMultiCombo_BankBook.DisplayMember = "id"
        SlcMultiCombo_BankBook.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Same as the cash book lookup with booktype_id 3.
    ''' </summary>
    Private Sub SlcMultiCombo_DeductionBook_Dropdown() Handles SlcMultiCombo_DeductionBook.Dropdown

        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then
            Exit Sub
        End If
        Dim command As MySqlCommand = New MySqlCommand("SELECT books.coa_id as Id, books.Books_Name as Name" & _
                                                 " FROM books" &
                                                 " WHERE books.Books_Name like @SearchText and booktype_id=" & 3 & " and (companies_id=" & SlcMultiCombo_Company.MyId & ") AND (fiscalyear_id=" & SlcMultiCombo_FiscalYear.MyId & ")", Common.conn)
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_DeductionBook.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_DeductionBook.Table = table
        SlcMultiCombo_DeductionBook.DisplayMember = "id"
        SlcMultiCombo_DeductionBook.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    ''' <summary>
    ''' Filters customer_type directly by company, fiscal year and DeliveryRoute_VouchertypeId
    ''' instead of joining through vouchertype_trans.
    ''' </summary>
    Private Sub SlcMultiCombo_DeliveryRoutes_Dropdown() Handles SlcMultiCombo_DeliveryRoutes.Dropdown
        If Not IsNumeric(SlcMultiCombo_Company.MyId) Or Not IsNumeric(SlcMultiCombo_FiscalYear.MyId) Then
            Exit Sub
        End If
        ' The name filter is appended only when text was typed; with an empty box every route for
        ' that company, year and voucher type comes back.
        Dim command As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as Id, customer_type.customertype_name as Name " &
                                                                       "FROM customer_type where customer_type.company_id=" & SlcMultiCombo_Company.MyId & " and customer_type.fiscalyear_id=" & SlcMultiCombo_FiscalYear.MyId & " and customer_type.vouchertype_id=" & DeliveryRoute_VouchertypeId & IIf(SlcMultiCombo_DeliveryRoutes.MyText = "", "", " and customer_type.customertype_name like @SearchText "), Common.conn)
        ' The parameter is added in both cases; when the LIKE clause was left out the query simply
        ' has no use for it.
        command.Parameters.AddWithValue("@SearchText", "%" & Replace(SlcMultiCombo_DeliveryRoutes.MyText, "'", "") & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = command
        da.Fill(table)
        SlcMultiCombo_DeliveryRoutes.Table = table
        SlcMultiCombo_DeliveryRoutes.DisplayMember = "id"
        SlcMultiCombo_DeliveryRoutes.ColumnsToDisplay = {"Id", "Name"}

    End Sub
    Private Sub makeTableLayoutPanelReadOnly(ByVal tblPanel As TableLayoutPanel)

    End Sub
    Private Sub dispose_ROPanel(ByVal Tp As Control)
    End Sub
    ''' <summary>
    ''' CheckState is converted to Boolean for Enabled: Unchecked is 0 and gives False, while
    ''' Checked (1) and Indeterminate (2) both give True.
    ''' </summary>
    Private Sub Chk_Middleman_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Middleman.CheckedChanged
        SlcMultiCombo_Middleman.Enabled = Chk_Middleman.CheckState
    End Sub

    Private Sub Chk_PaymentTerms_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_PaymentTerms.CheckedChanged
        SlcMultiCombo_PaymentTerms.Enabled = Chk_PaymentTerms.CheckState
    End Sub

    Private Sub Chk_Currency_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Currency.CheckedChanged
        SlcMultiCombo_Currency.Enabled = Chk_Currency.CheckState
    End Sub

    Private Sub Chk_CashBook_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_CashBook.CheckedChanged
        SlcMultiCombo_CashBook.Enabled = Chk_CashBook.CheckState
    End Sub
    Private Sub Chk_BankBook_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_BankBook.CheckedChanged
        SlcMultiCombo_BankBook.Enabled = Chk_BankBook.CheckState
    End Sub
    Private Sub Chk_DeductionBook_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_DeductionBook.CheckedChanged
        SlcMultiCombo_DeductionBook.Enabled = Chk_DeductionBook.CheckState
    End Sub
    ''' <summary>
    ''' One check box switches the sending time, account id, password and recipient fields together,
    ''' so they are never left partly enabled.
    ''' </summary>
    Private Sub Chk_SendBackupEmail_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_SendBackupEmail.CheckedChanged
        Dt_EmailSendingTime.Enabled = Chk_SendBackupEmail.CheckState
        Txt_GmailId.Enabled = Chk_SendBackupEmail.CheckState
        Txt_GmailPassword.Enabled = Chk_SendBackupEmail.CheckState
        Txt_SendtoEmailAddress.Enabled = Chk_SendBackupEmail.CheckState

    End Sub
    ''' <summary>
    ''' Same CheckState-to-Enabled conversion for the time server text box.
    ''' </summary>
    Private Sub Chk_TimeServer_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_TimeServer.CheckedChanged
        Txt_TimeServer.Enabled = Chk_TimeServer.CheckState
    End Sub

    Private Sub Tab_Credentials_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Tab_Accounts_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Tab_Inventory_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Tab_Backup_Click(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Does nothing while AddorEdit holds any text; the per-tab calls run only when it is empty.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If AddorEdit <> "" Then
            Exit Sub
        End If
        ' Matches on the tab's Name string, so a renamed tab no longer matches any case, and tabs
        ' not listed here trigger nothing.
        Select Case Me.TabControl1.SelectedTab.Name
            Case "Tab_Credentials"
                dispose_ROPanel(Tab_Credentials)
            Case "Tab_Misc"
                dispose_ROPanel(Tab_Misc)
                ' Each tab first gets dispose_ROPanel, then the TableLayoutPanels it contains are
                ' passed on; Tab_Credentials gets only the first call and Tab_Inventory has two
                ' panels.
                makeTableLayoutPanelReadOnly(Me.TableLayoutPanel1)
            Case "Tab_Accounts"
                dispose_ROPanel(Tab_Accounts)
                makeTableLayoutPanelReadOnly(Me.TableLayoutPanel2)
            Case "Tab_Inventory"
                dispose_ROPanel(Tab_Inventory)
                makeTableLayoutPanelReadOnly(Me.TableLayoutPanel3)
                makeTableLayoutPanelReadOnly(Me.TableLayoutPanel7)
            Case "Tab_Backup"
                dispose_ROPanel(Tab_Backup)
                makeTableLayoutPanelReadOnly(Me.TableLayoutPanel4)
        End Select
    End Sub

    ''' <summary>
    ''' Fills bureaus with the shared helper: customer_type rows of BureauVouchertype_Id with
    ''' ispostable=0. FillReporter then takes ispostable=1 rows of the same voucher type under the
    ''' bureau chosen here.
    ''' </summary>
    Private Sub Cmb_Bureau_DropDown(sender As Object, e As EventArgs) Handles Cmb_Bureau.DropDown
        Common.FillComboBox(sender, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where  vouchertype_id=" & BureauVouchertype_Id & " and ispostable=0", "")
    End Sub
    ''' <summary>
    ''' Passes the combo and its current text to FillReporter, which does the query and binding.
    ''' </summary>
    Private Sub SlcMultiCombo_Reporter_Dropdown() Handles SlcMultiCombo_Reporter.Dropdown
        FillReporter(SlcMultiCombo_Reporter, SlcMultiCombo_Reporter.MyText)
    End Sub

    ''' <summary>
    ''' reporter is typed As Object, so Table, DisplayMember and ColumnsToDisplay are resolved by
    ''' late binding at run time; any control passed in must expose those three members or the call
    ''' fails at run time.
    ''' </summary>
    Private Sub FillReporter(ByVal reporter As Object, ByVal txtToFind As String)
        ' Reporter rows must match the bureau voucher type, be postable, sit under the chosen
        ' head_coaid and match the search text; DISTINCT drops any duplicate rows.
        Dim command As MySqlCommand = New MySqlCommand("SELECT DISTINCT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name" & _
                                                           " FROM customer_type WHERE vouchertype_id=" & BureauVouchertype_Id & " and ispostable=1 and head_coaid=@HeadCoaId and " & _
                                                          " customer_type.customertype_name like @SearchText", Common.conn)
        ' The head id comes from Cmb_Bureau.SelectedValue, so which reporters appear depends
        ' entirely on the bureau selected when the list opens.
        command.Parameters.AddWithValue("@HeadCoaId", Cmb_Bureau.SelectedValue)
        ' Unlike the other handlers, quotes are not stripped from the text; it still reaches MySQL
        ' only as a parameter value.
        command.Parameters.AddWithValue("@SearchText", "%" & txtToFind & "%")
        Dim table As DataTable = New DataTable
        Dim da As MySqlDataAdapter = New MySqlDataAdapter
        da.SelectCommand = command
        da.Fill(table)
        reporter.Table = table
        reporter.DisplayMember = "Id"
        reporter.ColumnsToDisplay = {"Id", "Name"}
    End Sub
End Class
