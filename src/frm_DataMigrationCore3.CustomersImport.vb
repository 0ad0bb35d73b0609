' Imports customer master records from an Excel worksheet into the customers table for the voucher
' type selected in Grd_VType_Cust and the company and fiscal year chosen in the combo boxes. A
' single click handler does the work in a fixed order. It can first wipe the existing customers of
' that voucher type, along with their child rows and ledger accounts. It then reads
' per-voucher-type lookup settings, loads Sheet1 through the ACE OLE DB provider, and records each
' header's position in cust_manifestcolumns. Next it walks every sheet row, building a string
' array of column name, opening quote, value and closing quote, resolving lookup columns to ids
' through helper calls and small select queries, and issuing one insert per row. Progress appears
' in the button caption, and a message box reports the start time, finish time and elapsed
' minutes.
Imports DORNEMEX.Common
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.IO

Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole import on the UI thread. It needs a current cell in Grd_VType_Cust, because
    ''' that cell's row index picks the voucher type, the name shown in the prompt and the workbook
    ''' path. With no current cell, CurrentCellAddress.Y is -1 and the row lookup fails.
    ''' </summary>
    Private Sub Cmd_Cust_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Cust.Click

        ' Saved so the caption can be put back after the per-row progress text has overwritten it.
        Dim _Previous_Caption As String = Cmd_Cust.Text
        Dim _Msg As Integer
        ' Taken before the prompt, so the reported elapsed time includes the time the user spends
        ' answering the clear-data question.
        Dim _StartTime As Date = Now
        Dim _EndTime As Date
        ' Target table for the insert statement built at the end of each sheet row.
        Dim _TableName As String = "customers"
        ' Cell 0 of the current grid row holds the voucher type id. It is kept as Object and
        ' spliced directly into every SQL string below, so its text form becomes part of each
        ' where clause and of the inserted values.
        Dim _VoucherType_Id As Object = Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells(0).Value
        ' These six ids are filled from the vouchertype_cust row read below and stay 0 if that
        ' query returns no rows.
        Dim _Zone_VouchertypeId As Long
        Dim _CustType_VoucherTypeId As Long
        Dim _LedgerAccHead_CoaId As Long
        Dim _Building_VoucherTypeId As Long
        Dim _DeliveryRoute_VouchertypeId As Long
        Dim _Gender_VouchertypeId As Long

        ' Defaults to keeping existing data; only a Yes answer turns the wipe on.
        Dim _ClearData As Boolean = False

        ' Cell 1 of the same grid row supplies the name shown in the question. Yes wipes before
        ' importing, No imports on top of the existing customers, and Cancel leaves the method
        ' before anything is touched.
        _Msg = MsgBox("Do you want to clear all data of [" & Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells(1).Value & "] ", MsgBoxStyle.YesNoCancel)

        If _Msg = MsgBoxResult.Cancel Then
            Exit Sub
        ElseIf _Msg = MsgBoxResult.Yes Then
            _ClearData = True
        ElseIf _Msg = MsgBoxResult.No Then
            _ClearData = False
        End If

        If _ClearData = True Then
            ' The child tables are cleared first because each delete finds its rows through a
            ' subquery on customers. If customers were deleted earlier, those subqueries would
            ' match nothing and the child rows would remain. Every statement filters on the same
            ' voucher type, company and fiscal year.
            ExecuteQuery("delete from customer_deliverydays where customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from  customer_discounts where  customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and  customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from  customer_familymembers where  customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and  customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from  customer_jobs where  customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and  customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from  customer_opening where  customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from  customer_pic where  customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from  customer_pricelist where  customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from  customer_shipmentcharges where  customer_id in (select customers.customer_id FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ' Removes the chart of accounts rows these customers point to through customer_coaid.
            ' The import below creates a fresh account per customer through Insert_Into_COA.
            ExecuteQuery("delete from coa where coa_id in (select customers.customer_coaid FROM customers where customers.VoucherType_Id=" & _VoucherType_Id & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ' Runs last, once no other delete still needs the customers rows to locate related
            ' data.
            ExecuteQuery("delete from customers where customers.VoucherType_Id=" & _VoucherType_Id & " and customers.companies_id=" & Cmb_Company.SelectedValue & " and customers.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
        End If

        ' Reads the settings row for the voucher type. This query filters on Company_Id and
        ' FiscalYear_id rather than on the combo box selections used by the deletes and inserts,
        ' so the settings found belong to that pair.
        Dim _DS_Cust_VType_ColumnsName As DataSet = MyDataSet("select * from vouchertype_cust where company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=(" & _VoucherType_Id & ")", "vouchertype_cust")

        ' If several rows match, each pass overwrites the ids and the last row returned wins; with
        ' no rows, the ids keep their default of 0.
        For _Controls As Integer = 0 To _DS_Cust_VType_ColumnsName.Tables(0).Rows.Count - 1

            With _DS_Cust_VType_ColumnsName.Tables(0).Rows(_Controls)
                ' Each value is converted to Long on assignment. These ids are later passed to
                ' Insert_Into_COA and Insert_Into_Customer_Type together with the text read from
                ' the sheet.
                _Zone_VouchertypeId = .Item("ZoneVoucherType_Id")
                _CustType_VoucherTypeId = .Item("CustTypeVouchertype_Id")
                _LedgerAccHead_CoaId = .Item("LedgerAccHead_CoaId")
                _Building_VoucherTypeId = .Item("BuildingVoucherType_Id")
                _DeliveryRoute_VouchertypeId = .Item("DeliveryRoute_VouchertypeId")
                _Gender_VouchertypeId = .Item("Gender_VouchertypeId")
            End With

        Next

        ' Opens the workbook whose path is held in the grid column named Import from Excel file,
        ' using the ACE 12.0 provider with the Excel 8.0 extended property.
        Dim _Connection As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells("Import from Excel file").Value & "'; Extended Properties=Excel 8.0;")
        ' Reads every column of the worksheet named Sheet1; other sheets in the workbook are not
        ' read. With the provider's default header setting, the first sheet row supplies the
        ' column names.
        Dim _dt As New OleDbDataAdapter("select * from [Sheet1$]", _Connection)
        ' Names the filled table TestTable. The rest of the method reaches it by index 0, so
        ' nothing relies on that name.
        _dt.TableMappings.Add("Table", "TestTable")
        Dim _Excel_DS As New DataSet
        ' Fill opens the connection itself when it is closed and loads every sheet row into memory
        ' before any per-row database work starts.
        _dt.Fill(_Excel_DS)

        ' Header texts in sheet order, used next to record where each field sits.
        Dim _Each_Controls_List As New List(Of String)
        If _Excel_DS.Tables.Count > 0 Then
            ' Only the first table is read, which is the one filled from Sheet1.
            Dim _Column_Table As DataTable = _Excel_DS.Tables(0)
            Dim _Control_Name As DataColumn
            For Each _Control_Name In _Column_Table.Columns
                _Each_Controls_List.Add(_Control_Name.ColumnName)
            Next
        End If

        Dim _Counter As Integer = 0
        ' Writes each header's zero-based position into the cust_manifestcolumns row for this
        ' voucher type, company and year. The header text is spliced in as a column name, so each
        ' header must match a column of that table. For example, headers customer_name, zone_id
        ' and Gender give customer_name=0, zone_id=1 and Gender=2.
        For Each _ControlName As String In _Each_Controls_List
            ExecuteQuery("update cust_manifestcolumns set " & _ControlName & "=" & _Counter & " where VoucherType_Id=" & _VoucherType_Id & _
                         " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue)
            _Counter += 1
        Next

        ' Reads back the positions just written. Every field below reads Rows(0) of this result,
        ' so a matching cust_manifestcolumns row must already exist. The stored position is then
        ' used as the column index into the sheet row.
        Dim _ColumnList As DataSet = MyDataSet("select * from cust_manifestcolumns where VoucherType_Id=" & _VoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "cust_manifestcolumns")

        ' One pass per data row of the sheet; each pass builds and runs exactly one insert.
        For _Rows As Integer = 0 To _Excel_DS.Tables(0).Rows.Count - 1

            ' Comma-separated list of column names for this row's insert, rebuilt from empty for
            ' each row.
            Dim _Values_Combine As String = ""
            Dim _Ids_Combine As String = ""
            Dim _Values_Columns As String = ""
            Dim _Ids_Columns As String = ""

            ' Row 0 holds the column name, row 1 the text placed before the value, row 2 the
            ' value, and row 3 the text placed after it. Rows 1 and 3 are either empty or a single
            ' quote, which decides whether the value is written as a quoted string or a bare
            ' literal.
            Dim _Arr(,) As String = {}
            Dim _Count As Integer = 0
            ' Requested anew for each sheet row, after the previous row's insert has already been
            ' executed.
            Dim _NextID As Long = NextAvailableID("customers", "customer_id", "")

            ' ReDim Preserve can only resize the last dimension of an array, which is why fields
            ' are counted along the second dimension. This first call turns the empty array into a
            ' 4 by 1 array.
            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_id"
            _Arr(1, _Count) = ""
            _Arr(2, _Count) = _NextID
            _Arr(3, _Count) = ""
            ' _Count always equals the number of filled slots and doubles as the next slot index.
            ' The joining loops at the end run from 0 to _Count - 1.
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "VoucherType_Id"
            _Arr(1, _Count) = ""
            ' The voucher type object from the grid is stored as it is and written unquoted.
            _Arr(2, _Count) = _VoucherType_Id
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Display_id"
            _Arr(1, _Count) = ""
            ' Display_id is requested with a where clause limited to this voucher type, company
            ' and fiscal year, while customer_id is requested over the whole table.
            _Arr(2, _Count) = NextAvailableID("customers", "Display_Id", " where vouchertype_id=" & _VoucherType_Id & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Owner_Id"
            _Arr(1, _Count) = ""
            ' Owner_Id is the current user. The next field, active, is always 1 for imported
            ' customers.
            _Arr(2, _Count) = CurrentUser_Id
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "active"
            _Arr(1, _Count) = ""
            _Arr(2, _Count) = 1
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "companies_id"
            _Arr(1, _Count) = ""
            ' Company and fiscal year come from the combo boxes, the same selections the clear
            ' step used.
            _Arr(2, _Count) = Cmb_Company.SelectedValue
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "FiscalYear_id"
            _Arr(1, _Count) = ""
            _Arr(2, _Count) = Cmb_FiscalYear.SelectedValue
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_name"
            _Arr(1, _Count) = "'"
            ' Cell pattern used by most text fields. The position read from cust_manifestcolumns
            ' selects the sheet column, and ToString turns DBNull into an empty string. Single
            ' quotes become backticks so the value can sit inside the quotes in rows 1 and 3, and
            ' Mid keeps at most 255 characters. For example, O'Brien & Sons is stored as O`Brien &
            ' Sons.
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_name")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_coaid"
            _Arr(1, _Count) = ""
            ' The customer name, cleaned exactly as for customer_name, is passed along with the
            ' ledger head from vouchertype_cust. Whatever Insert_Into_COA returns is stored
            ' unquoted as customer_coaid, so this account call happens before the customer row
            ' itself is inserted.
            _Arr(2, _Count) = Insert_Into_COA(_LedgerAccHead_CoaId, Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_name")).ToString(), "'", "`"), 1, 255))
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customertype_id"
            _Arr(1, _Count) = ""
            ' Customer type, zone, building, delivery route and gender each pass the cell through
            ' Replace, without ToString or truncation. They then go to Insert_Into_Customer_Type
            ' with their own voucher type id from vouchertype_cust, and the returned value is
            ' stored. Of the five, only Gender is wrapped in quotes.
            _Arr(2, _Count) = Insert_Into_Customer_Type(_CustType_VoucherTypeId, Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customertype_id")), "'", "`"), 1)
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "zone_id"
            _Arr(1, _Count) = ""
            _Arr(2, _Count) = Insert_Into_Customer_Type(_Zone_VouchertypeId, Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("zone_id")), "'", "`"), 1)
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Building_Id"
            _Arr(1, _Count) = ""
            _Arr(2, _Count) = Insert_Into_Customer_Type(_Building_VoucherTypeId, Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Building_Id")), "'", "`"), 1)
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "DeliveryRoute_Id"
            _Arr(1, _Count) = ""
            _Arr(2, _Count) = Insert_Into_Customer_Type(_DeliveryRoute_VouchertypeId, Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("DeliveryRoute_Id")), "'", "`"), 1)
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Gender"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Insert_Into_Customer_Type(_Gender_VouchertypeId, Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Gender")), "'", "`"), 1)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "ContactPerson"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("ContactPerson")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_address"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_address")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "State_Id"
            _Arr(1, _Count) = "'"
            ' State_Id and ShipTo_State_Id are taken as quoted sheet text, not resolved through a
            ' lookup query as the party columns further down are.
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("State_Id")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "ZipCode"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("ZipCode")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_cellno"
            _Arr(1, _Count) = "'"
            ' The cell number keeps the cell value except that DBNull becomes an empty string. It
            ' does not go through Replace or Mid like the neighbouring text fields. IIf evaluates
            ' both branches, so the cell is read twice whichever way the test goes.
            _Arr(2, _Count) = IIf(IsDBNull(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_cellno"))), "", _Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_cellno")))
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_phone"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_phone")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_fax"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_fax")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_email"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_email")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "defa"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("defa")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_address1"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_address1")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "NTN"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("NTN")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "STN"
            _Arr(1, _Count) = "'"
            ' STN, and Customer_Folio after it, follow the same DBNull-to-empty pattern as
            ' customer_cellno.
            _Arr(2, _Count) = IIf(IsDBNull(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("STN"))), "", _Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("STN")))
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Customer_Folio"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = IIf(IsDBNull(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Customer_Folio"))), "", _Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Customer_Folio")))
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "LicienceNumber"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("LicienceNumber")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "LicienceExpiry"
            _Arr(1, _Count) = "'"
            ' The expiry cell is cleaned like the text fields and then handed to MySqlDateTime.
            ' Whatever that returns is placed between single quotes.
            _Arr(2, _Count) = MySqlDateTime(Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("LicienceExpiry")), "'", "`"), 1, 255))
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "ResaleNumber"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("ResaleNumber")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_address2"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_address2")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1


            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Nominee_Name"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Nominee_Name")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Nominee_CNIC"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Nominee_CNIC")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Nominee_ContactRes"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Nominee_ContactRes")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Nominee_ContactOff"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Nominee_ContactOff")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Nominee_Cell"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Nominee_Cell")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Nominee_Email"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Nominee_Email")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Credit_Limit"
            _Arr(1, _Count) = "'"
            ' Numeric-looking fields such as Credit_Limit, Lead_Days and PartyCreditDays are still
            ' quoted, so the database receives them as string literals.
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Credit_Limit")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "PrevBalanceInTrans_Visible"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PrevBalanceInTrans_Visible")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1


            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "shipto_ContactPerson"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("shipto_ContactPerson")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "shipto_name"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("shipto_name")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "shipto_address"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("shipto_address")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "ShipTo_State_Id"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("ShipTo_State_Id")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "ShipTo_ZipCode"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("ShipTo_ZipCode")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "shipto_cellno"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("shipto_cellno")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "shipto_phone"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("shipto_phone")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "shipto_fax"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("shipto_fax")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "shipto_email"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("shipto_email")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "ref"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("ref")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Lead_Days"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Lead_Days")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "OurAccount_Number"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("OurAccount_Number")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "TaxJurisdiction_Id"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("TaxJurisdiction_Id")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Print_Header"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Print_Header")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "SubList_ConnectionString"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("SubList_ConnectionString")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "SubList_DbName"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("SubList_DbName")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "SubList_TableName"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("SubList_TableName")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "SubList_IdFieldName"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("SubList_IdFieldName")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "SubList_DetailFieldName"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("SubList_DetailFieldName")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "SubList_ServerType"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("SubList_ServerType")).ToString(), "'", "`"), 1, 255)

            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "cust_nameUrdu"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("cust_nameUrdu")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "relation"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("relation")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "customer_sname"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("customer_sname")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "DOB"
            _Arr(1, _Count) = "'"
            ' DOB is converted through MySqlDateTime in the same way as LicienceExpiry and is
            ' likewise quoted.
            _Arr(2, _Count) = MySqlDateTime(Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("DOB")), "'", "`"), 1, 255))
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "Saluatation"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("Saluatation")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "PartyFiler"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyFiler")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "PartyCreditDays"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyCreditDays")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "PartyReDistAllowance"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyReDistAllowance")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "PartyLeakageAllowancee"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyLeakageAllowancee")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "PartyUnloadingAllowance"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyUnloadingAllowance")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1


            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "API_ManualConnected"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("API_ManualConnected")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "API_Key"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("API_Key")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "API_Password"
            _Arr(1, _Count) = "'"
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("API_Password")).ToString(), "'", "`"), 1, 255)
            _Arr(3, _Count) = "'"
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "PercentToAdd_Id"
            _Arr(1, _Count) = ""
            ' PercentToAdd_Id has empty quote slots, so the cleaned cell text goes into the SQL as
            ' a bare literal and must already be a valid number. An empty cell would leave nothing
            ' between two commas in the tuple.
            _Arr(2, _Count) = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PercentToAdd_Id")), "'", "`"), 1, 255)
            _Arr(3, _Count) = ""
            _Count += 1

            ReDim Preserve _Arr(3, _Count)
            _Arr(0, _Count) = "HeadCust_Id"
            _Arr(1, _Count) = ""
            ' The raw HeadCust_Id cell and the voucher type go to get_from_Customers. Its return
            ' is stored unquoted, so it has to be a literal the insert can accept.
            _Arr(2, _Count) = get_from_Customers(_VoucherType_Id, _Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("HeadCust_Id")))
            _Arr(3, _Count) = ""
            _Count += 1

            ' The lookup-or-zero pattern starting here repeats for letter head, freight term,
            ' price group, party company, party type, zone, area, territory, sub-territory, route
            ' and belt. The cleaned sheet text is matched against a descriptive column, and the
            ' first column of the first row found supplies the id. When nothing matches, 0 is
            ' stored. For example, a sheet value missing from letterheads gives LetterHead_id 0.
            Dim _letterHead As DataSet
            ' Letter heads are matched by name within the selected fiscal year and company.
            _letterHead = MyDataSet("select LetterHead_id from letterheads where LetterHead_name='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("LetterHead_id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "letterheads")
            If _letterHead.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "LetterHead_id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _letterHead.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "LetterHead_id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            Dim _FreightPaidBy As DataSet
            ' Freight terms are matched by name in freightpaidby, with no company or fiscal year
            ' filter.
            _FreightPaidBy = MyDataSet("select FreightPaidBy_Id from freightpaidby where FreightPaidBy_Name='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("FreightTerm_Id")), "'", "`"), 1, 255) & "'", "freightpaidby")
            If _FreightPaidBy.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "FreightTerm_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _FreightPaidBy.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "FreightTerm_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            Dim _SaleTax As DataSet
            ' The PriceGroup_Id cell is matched against saletax_m.ref_no, also without a company
            ' or fiscal year filter. The saletaxm_id found is stored as PriceGroup_Id.
            _SaleTax = MyDataSet("select saletaxm_id from saletax_m where ref_no='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PriceGroup_Id")), "'", "`"), 1, 255) & "'", "saletax_m")
            If _SaleTax.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PriceGroup_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _SaleTax.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PriceGroup_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            ' _letterHead is reused as a scratch dataset here and for the area, territory,
            ' sub-territory, route and belt lookups. Each assignment replaces the previous result
            ' before its row count is checked. PartyCompany_Id receives the Company_Code of the
            ' salecompany row whose name matches.
            _letterHead = MyDataSet("select Company_Code from salecompany where Company_Name='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyCompany_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "salecompany")
            If _letterHead.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyCompany_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _letterHead.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyCompany_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            Dim _SalePartyType As DataSet
            ' Party types are matched on Sale_party_Detail, and Sale_Party_Type is stored as the
            ' id.
            _SalePartyType = MyDataSet("select Sale_Party_Type from salepartytype where Sale_party_Detail='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyType_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "salepartytype")
            If _SalePartyType.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyType_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _SalePartyType.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyType_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            Dim _SaleZone As DataSet
            ' Sale zones are matched on SaleZone_Detail within the selected company and fiscal
            ' year.
            _SaleZone = MyDataSet("select SaleZone_ID from salezones where SaleZone_Detail='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyZone_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "salezones")
            If _SaleZone.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyZone_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _SaleZone.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyZone_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            ' Sale areas are matched on SaleArea_Detail, and SaleArea_ID is stored.
            _letterHead = MyDataSet("select SaleArea_ID from saleareas where SaleArea_Detail='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyArea_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "saleareas")
            If _letterHead.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyArea_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _letterHead.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyArea_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            ' Territories are matched on SaleTerritory_Detail, and SaleTerritory_ID is stored.
            _letterHead = MyDataSet("select SaleTerritory_ID from saleterritories where SaleTerritory_Detail='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyTerritory_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "saleterritories")
            If _letterHead.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyTerritory_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _letterHead.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyTerritory_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If


            'PartyTerritorySub_Id
            _letterHead = MyDataSet("select SaleSubTerritory_Id from salesubterritories where SaleSubTerritory_Description='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyTerritorySub_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "salesubterritories")
            ' Sub-territories are matched on SaleSubTerritory_Description rather than on a Detail
            ' column.
            If _letterHead.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyTerritorySub_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _letterHead.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyTerritorySub_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            ' Routes are matched on Route_Detail, and Route_ID is stored.
            _letterHead = MyDataSet("select Route_ID from saleroute where Route_Detail='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyRoute_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "saleroute")
            If _letterHead.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyRoute_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _letterHead.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyRoute_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            ' Belts are matched on BeltDesc in salebelts_main, and BeltId is stored.
            _letterHead = MyDataSet("select BeltId from salebelts_main where BeltDesc='" & Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyBelt_Id")), "'", "`"), 1, 255) & "' and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "salebelts_main")
            If _letterHead.Tables(0).Rows.Count > 0 Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyBelt_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = _letterHead.Tables(0).Rows(0).Item(0)
                _Arr(3, _Count) = ""
                _Count += 1
            Else
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyBelt_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            Dim _PartyNatureOfBusiness_Id As String
            _PartyNatureOfBusiness_Id = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyNatureOfBusiness_Id")), "'", "`"), 1, 255)

            ' Fixed text-to-code mapping: Consumer gives 0, Distributor 1 and Retailer 2. Any
            ' other text, including an empty cell, adds no entry. PartyNatureOfBusiness_Id is then
            ' left out of both this row's column list and its value tuple.
            If _PartyNatureOfBusiness_Id = "Consumer" Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyNatureOfBusiness_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            ElseIf _PartyNatureOfBusiness_Id = "Distributor" Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyNatureOfBusiness_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 1
                _Arr(3, _Count) = ""
                _Count += 1
            ElseIf _PartyNatureOfBusiness_Id = "Retailer" Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyNatureOfBusiness_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 2
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            Dim _PartyBusinessCategory_Id As String
            _PartyBusinessCategory_Id = Mid(Replace(_Excel_DS.Tables(0).Rows(_Rows).Item(_ColumnList.Tables(0).Rows(0).Item("PartyBusinessCategory_Id")), "'", "`"), 1, 255)

            ' Same scheme for business category: AOP gives 0, Company 1 and Individual 2, and any
            ' other text leaves the column out of the insert.
            If _PartyBusinessCategory_Id = "AOP" Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyBusinessCategory_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 0
                _Arr(3, _Count) = ""
                _Count += 1
            ElseIf _PartyBusinessCategory_Id = "Company" Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyBusinessCategory_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 1
                _Arr(3, _Count) = ""
                _Count += 1
            ElseIf _PartyBusinessCategory_Id = "Individual" Then
                ReDim Preserve _Arr(3, _Count)
                _Arr(0, _Count) = "PartyBusinessCategory_Id"
                _Arr(1, _Count) = ""
                _Arr(2, _Count) = 2
                _Arr(3, _Count) = ""
                _Count += 1
            End If

            Dim _CustomerFields As String = ""
            Dim _CustomerValues As String
            ' Holds the full values clause. It is declared inside the row loop, so it only ever
            ' carries this row's single tuple.
            Dim _CustomerValues_With_VAlues_Each As String = ""

            ' Joins the column names from row 0 with commas, adding no comma before the first.
            For _i As Integer = 0 To _Count - 1

                _Values_Combine = _Values_Combine & IIf(_Values_Combine = "", "", ",") & _Arr(0, _i)
            Next

            ' Each value is written as prefix, value, suffix, so quoted fields come out as 'text'
            ' and the rest as bare literals. Two entries, customer_id 5 and customer_name Ali,
            ' give the column list customer_id,customer_name and the tuple (5,'Ali'). The two stay
            ' aligned because both loops walk the same _Count entries in the same order.
            _CustomerValues = "("
            For _a As Integer = 0 To _Count - 1

                ' Comparing with the opening parenthesis detects the first element, so no leading
                ' comma is written.
                _CustomerValues = _CustomerValues & IIf(_CustomerValues = "(", "", ",") & _Arr(1, _a) & _Arr(2, _a) & _Arr(3, _a)
            Next
            _CustomerValues = _CustomerValues & ")"

            ' The comma-joining form would let several tuples share one insert. With one tuple per
            ' row, it simply copies _CustomerValues.
            _CustomerValues_With_VAlues_Each = _CustomerValues_With_VAlues_Each & IIf(_CustomerValues_With_VAlues_Each = "", "", ",") & _CustomerValues

            ' The tuple always contains at least its surrounding parentheses, so this test passes
            ' for every row and one insert is sent per sheet row.
            If Len(_CustomerValues_With_VAlues_Each) > 0 Then
                ExecuteQuery("insert into " & _TableName & " (" & _Values_Combine & ") values " & _CustomerValues_With_VAlues_Each)
            End If

            ' Drops the array; the next pass declares a fresh empty one.
            _Arr = Nothing

            ' Shows the zero-based row index against the last index. Subtraction binds tighter
            ' than &, so Count - 1 is computed first. A 10-row sheet shows [0] / 9 through [9] /
            ' 9.
            Cmd_Cust.Text = _Previous_Caption & " [" & _Rows & "]  / " & _Excel_DS.Tables(0).Rows.Count - 1
            ' Lets the form process pending messages so the new caption is painted during the long
            ' loop. Other queued UI events can also run at this point.
            Application.DoEvents()
        Next

        ' Restores the original button text once every sheet row has been processed.
        Cmd_Cust.Text = _Previous_Caption
        ' Fill leaves the connection in the closed state it found it in, and Close on an already
        ' closed connection does nothing.
        _Connection.Close()

        _EndTime = Now()

        ' DateDiff with DateInterval.Minute counts minute boundaries crossed, not whole elapsed
        ' minutes. A run from 10:59:50 to 11:00:10 reports 1 minute, while one from 10:00:05 to
        ' 10:00:55 reports 0. Start and end are shown in short time format.
        MsgBox("Started at: " & FormatDateTime(_StartTime, DateFormat.ShortTime) & vbCrLf & "Finished at: " & FormatDateTime(_EndTime, DateFormat.ShortTime) & vbCrLf & "Time spent: " & DateDiff(DateInterval.Minute, _StartTime, _EndTime) & " minutes")

    End Sub
End Class
