' Finds or creates customer records during a data migration and handles the voucher-type grid that
' sets up Excel imports. get_from_Customers looks a customer up by name, voucher type, company and
' fiscal year. When none exists, it first calls Insert_Into_COA to add a ledger account under the
' voucher type's configured head, then inserts the customer row pointing to that account. Both
' insert functions fill a two-dimensional string array with column name, opening quote, value and
' closing quote, then join it into one INSERT statement. The grid handlers let the user pick an
' Excel file per voucher type and show the stored Excel column number for each manifest column.
Imports MySql.Data.MySqlClient
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the customer_id for Customer_Name within this voucher type and the company and
    ''' fiscal year chosen in the combo boxes, inserting a new customer when none matches.
    ''' Apostrophes are turned into backticks before both the lookup and the insert, so a name such
    ''' as O'Neil is stored and later found as O`Neil.
    ''' </summary>
    Private Function get_from_Customers(ByVal Vouchertype_Id As Long, ByVal Customer_Name As String) As Long
        Dim l_DataSet As DataSet
        Dim l_TableName As String = "customers"
        Dim l_VoucherTypeId As Long = Vouchertype_Id
        Dim l_ZoneVoucherType_Id, l_SuppCusVoucherType_Id, l_LedgerCOA_ID, l_BuildingVoucherType_Id As Long
        Dim l_Sql_Str As String
        Dim l_row As DataRow
        Dim i As Integer
        Dim l_InsertQuery, l_InsertData As String
        Dim l_Array(,) As String
        Dim l_RecordCount As Integer
        Dim l_ID As Long
        ' Placeholder names return 0 without touching the database. A Nothing name also returns 0,
        ' because Visual Basic treats Nothing as equal to "" in string comparison.
        If Customer_Name = "0" Or Customer_Name = "-" Or Customer_Name = "" Then Return 0
        l_DataSet = Common.MyDataSet("select customer_id from " & l_TableName & " where customer_name='" & MySqlHelper.EscapeString(Replace(Customer_Name, "'", "`")) & "' and vouchertype_id=" & l_VoucherTypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, l_TableName)
        If l_DataSet.Tables(0).Rows.Count > 0 Then
            ' When several rows match, the first returned row's id is used.
            Return l_DataSet.Tables(0).Rows(0).Item("customer_id")
        Else
            ' Configuration is read with Common.Company_Id and Common.FiscalYear_id, not the combo
            ' selections. If several rows match, the loop keeps the last row's values. If none
            ' match, all four ids stay at the Long default of 0.
            l_DataSet = Common.MyDataSet("select * from vouchertype_cust where company_id=" & Common.Company_Id & " and fiscalyear_id=" & Common.FiscalYear_id & " and vouchertype_id=(" & l_VoucherTypeId & ")", "vouchertype_cust")
            For i = 0 To l_DataSet.Tables(0).Rows.Count - 1
                l_row = l_DataSet.Tables(0).Rows(i)
                l_ZoneVoucherType_Id = l_row.Item("ZoneVoucherType_Id")
                l_SuppCusVoucherType_Id = l_row.Item("CustTypeVouchertype_Id")
                l_LedgerCOA_ID = l_row.Item("LedgerAccHead_CoaId")
                l_BuildingVoucherType_Id = l_row.Item("BuildingVoucherType_Id")
                l_row = Nothing
            Next i

            l_Sql_Str = ""
            l_InsertQuery = ""

            l_Sql_Str = ""
            l_InsertQuery = ""
            ReDim l_Array(-1, -1)
            l_RecordCount = 0

            ' The key comes from the whole customers table (empty filter). Display_id below is
            ' numbered only within this voucher type, company and fiscal year.
            l_ID = Common.NextAvailableID("customers", "customer_id", "")
            ' ReDim Preserve can resize only the last dimension, so the array is indexed (field,
            ' record): the first bound 3 gives four slots for the RecFlds indexes, and each column
            ' adds one record.
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "customer_id"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            ' Numeric values get empty quote slots, so they go into the VALUES list bare.
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_ID
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "VoucherType_Id"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_VoucherTypeId
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "Display_id"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Common.NextAvailableID("customers", "Display_Id", " where vouchertype_id=" & l_VoucherTypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "Owner_Id"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Common.CurrentUser_Id
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "active"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = 1
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "companies_id"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Cmb_Company.SelectedValue
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "FiscalYear_id"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Cmb_FiscalYear.SelectedValue
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "customer_coaid"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
            ' Insert_Into_COA writes the coa row here, while the array is still being built and
            ' before the customer insert. Its returned coa_id becomes customer_coaid. It needs a
            ' coa row for l_LedgerCOA_ID to exist.
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Insert_Into_COA(l_LedgerCOA_ID, Replace(Customer_Name, "'", "`"))
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
            l_RecordCount += 1
            ReDim Preserve l_Array(3, l_RecordCount)
            l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "customer_name"
            l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = "'"
            ' Only text column here, so it is the only one wrapped in single quotes. The earlier
            ' backtick swap means no apostrophe reaches the escaping.
            l_Array(Common.RecFlds.fld_Values, l_RecordCount) = MySqlHelper.EscapeString(Replace(Customer_Name, "'", "`"))
            l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = "'"
            l_RecordCount += 1

            ' Looks up the default postable customer type for the customer-type voucher type. When
            ' there is none, 0 is written instead, so the column is always present in the insert.
            l_DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & l_SuppCusVoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")

            If l_DataSet.Tables(0).Rows.Count > 0 Then
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "customertype_id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_DataSet.Tables(0).Rows(0).Item(0)
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            Else
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "customertype_id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = 0
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            End If

            ' Uses the same lookup as the customer type but for the zone voucher type. The found
            ' customertype_id is stored as zone_id, or 0 when none is found.
            l_DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & l_ZoneVoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")

            If l_DataSet.Tables(0).Rows.Count > 0 Then
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "zone_id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_DataSet.Tables(0).Rows(0).Item(0)
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            Else
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "zone_id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = 0
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            End If

            ' Uses the same pattern for the building voucher type, filling Building_Id with the
            ' default postable type or 0.
            l_DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & l_BuildingVoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")

            If l_DataSet.Tables(0).Rows.Count > 0 Then
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "Building_Id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_DataSet.Tables(0).Rows(0).Item(0)
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            Else
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "Building_Id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = 0
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            End If

            ' The default letterhead depends only on company and fiscal year, not on the voucher
            ' type.
            l_DataSet = Common.MyDataSet("select LetterHead_id from letterheads where defa=1 and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "letterheads")


            If l_DataSet.Tables(0).Rows.Count > 0 Then
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "LetterHead_id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_DataSet.Tables(0).Rows(0).Item(0)
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            Else
                ReDim Preserve l_Array(3, l_RecordCount)
                l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "LetterHead_id"
                l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
                l_Array(Common.RecFlds.fld_Values, l_RecordCount) = 0
                l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
                l_RecordCount += 1
            End If

            ' Builds the comma-separated column list. The empty-string test keeps a comma off the
            ' front of the first name.
            For i = 0 To l_RecordCount - 1
                l_InsertQuery = l_InsertQuery & IIf(l_InsertQuery = "", "", ",") & l_Array(Common.RecFlds.fld_Name, i)
            Next
            l_InsertData = "("
            For i = 0 To l_RecordCount - 1
                ' Builds the parenthesised value tuple in the same order as the column list. For
                ' example, customer_id 12 and name O`Neil give "(12,...,'O`Neil')". The test
                ' against "(" detects the first value.
                l_InsertData = l_InsertData & IIf(l_InsertData = "(", "", ",") & l_Array(Common.RecFlds.fld_OpQuote, i) & l_Array(Common.RecFlds.fld_Values, i) & l_Array(Common.RecFlds.fld_ClQuote, i)
            Next
            l_InsertData = l_InsertData & ")"
            ' l_Sql_Str holds a single tuple and is at least "()", so the length check passes on
            ' every call.
            l_Sql_Str = l_Sql_Str & IIf(l_Sql_Str = "", "", ",") & l_InsertData
            If Len(l_Sql_Str) > 0 Then
                Common.ExecuteQuery("insert into " & l_TableName & " (" & l_InsertQuery & ") values " & l_Sql_Str)
            End If

            l_Array = Nothing
            ' Returns the id chosen before the insert; it is not read back from the database.
            Return l_ID
        End If
    End Function

    ''' <summary>
    ''' Inserts a postable account under the head account LedgerAccHead_CoaId and returns the new
    ''' coa_id. coatype_id and Vouchertype_Id are copied from the head, and level_id is the head's
    ''' plus one. The head row must exist: with no row, Rows(0) throws and nothing is inserted.
    ''' </summary>
    Private Function Insert_Into_COA(ByVal LedgerAccHead_CoaId As Long, ByVal Coa_Name As String) As Long
        Dim l_Sql_Str As String
        Dim l_Array(,) As String
        Dim l_RecordCount As Integer
        Dim l_ID As Long
        Dim l_DataSet As DataSet
        Dim l_InsertQuery, l_InsertData As String
        Dim i As Integer
        l_Sql_Str = ""
        l_InsertQuery = ""
        l_Sql_Str = ""
        l_InsertQuery = ""
        ReDim l_Array(-1, -1)
        l_RecordCount = 0

        ' The new key comes from the whole coa table (empty filter).
        l_ID = Common.NextAvailableID("coa", "coa_id", "")
        ' Reads the head row whose values the new account inherits below.
        l_DataSet = Common.MyDataSet("select * from coa where coa_id=" & LedgerAccHead_CoaId, "coa")

        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "coa_id"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_ID
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "Coa_Name"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = "'"
        ' The caller has already replaced apostrophes with backticks. The value is escaped again
        ' here and then quoted.
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = MySqlHelper.EscapeString(Coa_Name)
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = "'"
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "ispostable"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = 1
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "head_coaid"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = LedgerAccHead_CoaId
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "coatype_id"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        ' The new account takes the same account type as its head.
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_DataSet.Tables(0).Rows(0).Item("coatype_id")
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "FiscalYear_id"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        ' Company and fiscal year come from Common, not from the form's combo boxes used for the
        ' customer row.
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Common.FiscalYear_id
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "companies_id"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Common.Company_Id
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "Owner_Id"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = Common.CurrentUser_Id
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "Vouchertype_Id"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        ' The voucher type is the head's, not the one passed to get_from_Customers.
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_DataSet.Tables(0).Rows(0).Item("Vouchertype_Id")
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "active"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = 1
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        ReDim Preserve l_Array(3, l_RecordCount)
        l_Array(Common.RecFlds.fld_Name, l_RecordCount) = "level_id"
        l_Array(Common.RecFlds.fld_OpQuote, l_RecordCount) = ""
        ' The level is one more than the head's level_id. For example, a head with
        ' level_id 3 gives level_id 4.
        l_Array(Common.RecFlds.fld_Values, l_RecordCount) = l_DataSet.Tables(0).Rows(0).Item("level_id") + 1
        l_Array(Common.RecFlds.fld_ClQuote, l_RecordCount) = ""
        l_RecordCount += 1
        For i = 0 To l_RecordCount - 1
            ' Joins the column names the same way get_from_Customers does, with no comma before
            ' the first.
            l_InsertQuery = l_InsertQuery & IIf(l_InsertQuery = "", "", ",") & l_Array(Common.RecFlds.fld_Name, i)
        Next
        l_InsertData = "("
        For i = 0 To l_RecordCount - 1
            ' Values follow the same order as the column names, with quotes only around Coa_Name.
            l_InsertData = l_InsertData & IIf(l_InsertData = "(", "", ",") & l_Array(Common.RecFlds.fld_OpQuote, i) & l_Array(Common.RecFlds.fld_Values, i) & l_Array(Common.RecFlds.fld_ClQuote, i)
        Next
        l_InsertData = l_InsertData & ")"
        l_Sql_Str = l_Sql_Str & IIf(l_Sql_Str = "", "", ",") & l_InsertData
        If Len(l_Sql_Str) > 0 Then
            ' Runs a single-row insert into coa.
            Common.ExecuteQuery("insert into coa (" & l_InsertQuery & ") values " & l_Sql_Str)
        End If
        l_Array = Nothing
        Return l_ID
    End Function

    ''' <summary>
    ''' Only the column whose header reads "Import from Excel file" reacts to a double-click. The
    ''' chosen path is written into the clicked cell, which lets each voucher-type row keep its own
    ''' source file.
    ''' </summary>
    Private Sub Grd_VType_Trans_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_VType_Trans.DoubleClick
        Dim l_ColCollection As DataGridViewColumnCollection
        l_ColCollection = Grd_VType_Trans.Columns
        Select Case l_ColCollection(Grd_VType_Trans.CurrentCellAddress.X).HeaderText
            Case "Import from Excel file"
                Dim l_OpenFileDlg As New OpenFileDialog
                ' The *.xls* pattern matches both .xls and .xlsx files.
                l_OpenFileDlg.Filter = "Excel Files|*.xls*"
                l_OpenFileDlg.ShowDialog()
                ' A cancelled dialog leaves FileName empty, so the cell keeps its previous value.
                If l_OpenFileDlg.FileName = "" Then Exit Sub
                Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells(Grd_VType_Trans.CurrentCellAddress.X).Value = l_OpenFileDlg.FileName
        End Select
    End Sub

    ''' <summary>
    ''' Runs on CellEnter, so the manifest grid is rebuilt every time the user moves to any cell of
    ''' the voucher-type grid.
    ''' </summary>
    Private Sub Grd_VType_Trans_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grd_VType_Trans.CellEnter
        ' Under Mono the grid enters a new row's cell before the row holds its values.
        If Grd_VType_Trans.CurrentCellAddress.Y < 0 OrElse Grd_VType_Trans.CurrentRow.Cells(0).Value Is Nothing Then Exit Sub
        Dim l_DataSet As DataSet
        ' Clearing columns and rows first stops repeated entries from stacking duplicate columns
        ' or rows.
        Grd_TransManifestColumns.ColumnCount = 0
        Grd_TransManifestColumns.RowCount = 0
        Call Common.CreateTextBoxCol(Grd_TransManifestColumns, "Field Name", True, 0)
        Call Common.CreateTextBoxCol(Grd_TransManifestColumns, "Excel Column Number", True, 0)

        ' Reads the column names of trans_manifestcolumns from the information schema over a
        ' separate connection, in table order. Each name becomes one row of the manifest grid.
        l_DataSet = Common.MyDataSetWithConn("select column_name from columns where table_schema='retailer-basic' and table_name='trans_manifestcolumns' order by ordinal_position", "columns", conn_infoschema_my)
        For l_RowCount As Integer = 0 To l_DataSet.Tables(0).Rows.Count - 1
            Dim l_ROw As DataRow
            l_ROw = l_DataSet.Tables(0).Rows(l_RowCount)
            Dim l_TempDataSet As DataSet
            ' Runs one query per manifest column, selecting that column's value for the voucher
            ' type in cell 0 and the chosen company and fiscal year. The value is the Excel column
            ' number stored for that field.
            l_TempDataSet = Common.MyDataSet("select " & l_ROw.Item("column_name") & " from trans_manifestcolumns where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and VoucherType_Id=" & Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells(0).Value, "trans_manifestcolumns")
            Dim l_Col_No As Integer = 0
            If l_TempDataSet.Tables(0).Rows.Count > 0 Then
                ' Only the first matching row is used. When there is no settings row, the number
                ' shown stays 0.
                l_Col_No = l_TempDataSet.Tables(0).Rows(0).Item(0)
            End If
            ' Each grid row pairs a field name with its column number, for example a field shown
            ' with 3 when its data sits in Excel column 3.
            Grd_TransManifestColumns.Rows.Add(l_ROw.Item("column_name"), l_Col_No)
            l_ROw = Nothing
        Next
        Grd_TransManifestColumns.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_TransManifestColumns.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_TransManifestColumns.RowHeadersVisible = False
        ' Takes the button caption from cell 1 of the current row. For example, "Sales" gives
        ' "Import Sales Data".
        Cmd_Trans.Text = "Import " & Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells(1).Value & " Data"

    End Sub

End Class
