' Imports one Excel worksheet of sale tax vouchers into the saletax_m table for the module picked
' in the transactions grid, which the form fills when it is shown. The click handler can first
' delete the module's existing vouchers and their dependent rows. It then writes the sheet's
' header positions into trans_manifestcolumns and reads that row back as a map from field to sheet
' column. Each sheet row whose ref_no is not yet stored becomes one INSERT built from the mapped
' fields, with ids resolved through lookup helpers, and is then passed on for its detail rows.
' SqlValue turns single cells into SQL literals for that INSERT.
Imports MySql.Data.MySqlClient
Imports System
Imports System.IO
Imports BarcodeLib
Imports System.Drawing.Imaging
Imports System.Data.SqlClient

Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole import for the grid's current row. Its first cell gives the module id, its
    ''' second the name shown in the prompt, and its file cell the workbook path. Company and fiscal
    ''' year come from the two combos for the deletes, the map, the duplicate check and the inserts.
    ''' The settings row and the letterhead lookups use the global Company_Id and FiscalYear_id
    ''' instead.
    ''' </summary>
    Private Sub Cmd_Trans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Trans.Click
        ' The caption is kept so the progress text written into the button during the loop can be
        ' replaced by it at the end.
        Dim Mbtn_Caption As String = Cmd_Trans.Text
        ' Paired with the end time taken after the loop, for the summary message.
        Dim StartTime As Date = Now
        Dim Parent_VoucherType_Id As String = "saletax_m"
        Dim ChildtVoucherType_Id As String = "saletax_d"
        ' CurrentCellAddress.Y picks the row that holds focus, so a module row must be selected
        ' before clicking. The id is placed unquoted into every query below.
        Dim VouchertypeId As Object = Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells(0).Value
        Dim DeleteRec As Boolean = False
        ' Yes clears the module's data before importing, No imports on top of what exists, and
        ' Cancel stops before anything is touched. With No, sheet rows whose ref_no is already
        ' stored are later skipped rather than added a second time.
        Dim result As Integer = MsgBox("Do you want to clear all data of [" & Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells(1).Value & "] ", MsgBoxStyle.YesNoCancel)
        If result = MsgBoxResult.Cancel Then

            Exit Sub
        ElseIf result = MsgBoxResult.Yes Then
            DeleteRec = True
        ElseIf result = MsgBoxResult.No Then
            DeleteRec = False
        End If

        ' The deletes run from the outermost dependents inwards. Every subquery finds its targets
        ' through saletax_m, and the detail-level ones also go through saletax_d. So saletax_d
        ' must be deleted only after its dependents, and saletax_m last. Deleting a parent earlier
        ' would leave the later subqueries empty and strand the child rows.
        If DeleteRec Then

            ' The three master-level dependents are tied to saletax_m by its id. Each delete is
            ' scoped to the same module, company and fiscal year as the final master delete.
            ExecuteQuery("delete from saletax_m_settlement where saletax_m_settlement.SaleTaxM_id in (select saletax_m.SaleTaxM_id from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from saletaxm_pic where saletaxm_pic.saletaxm_id in (select saletax_m.SaleTaxM_id from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            ExecuteQuery("delete from saletax_mpic where saletax_mpic.saletaxm_id in (select saletax_m.SaleTaxM_id from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")

            ' Detail-level dependents need a two-step subquery: the module's master ids select its
            ' detail ids, and those select the rows to remove.
            ExecuteQuery("delete from saletax_dpic where saletax_dpic.saletaxd_id in (select saletax_d.saletaxd_id from saletax_d where saletax_d.saletaxm_id in (select saletax_m.SaleTaxM_id from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & "))")
            ExecuteQuery("delete from saletax_d_assettag where saletax_d_assettag.saletaxd_id in (select saletax_d.saletaxd_id from saletax_d where saletax_d.saletaxm_id in (select saletax_m.SaleTaxM_id from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & "))")
            ExecuteQuery("delete from saletax_d_jobs where saletax_d_jobs.saletaxd_id in (select saletax_d.saletaxd_id from saletax_d where saletax_d.saletaxm_id in (select saletax_m.SaleTaxM_id from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & "))")
            ' Runs after the three detail-level deletes above, because their subqueries reach
            ' their rows through these detail rows.
            ExecuteQuery("delete from saletax_d where saletax_d.saletaxm_id in (select saletax_m.SaleTaxM_id from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")

            ' Comes last, because every earlier subquery selects through these master rows.
            ExecuteQuery("delete from saletax_m where vouchertype_id=" & VouchertypeId & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)

        End If
        ' Reads the module's import settings: the voucher type ids of the linked lists and the
        ' account head used for the account lookups below.
        Dim DtSetting As DataSet = MyDataSet("select * from vouchertype_trans where company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=(" & VouchertypeId & ")", "vouchertype_trans")
        Dim RowItemTrans As DataRow
        Dim Item_VouchertypeId As Long
        Dim Item_CurrencyVoucherType_Id As Long
        Dim Item_Location_VoucherTypeId As Long
        Dim Item_LocationTo_VoucherTypeId As Long
        Dim Party_VoucherTypeId As Long
        Dim CustomerAutoCreateAccHead_CoaId As Long
        Dim CashCarryDiscountVouchertype_Id As Long
        Dim Driver_id As Long
        Dim Transporter_id As Long
        Dim CashCarryDiscount2Vouchertype_Id As Long
        Dim Tag_VouchertypeId As Long
        Dim DeliveryPerson_id As Long
        Dim Carrier_id As Long
        Dim Against_VoucherTypeId As Long
        Dim AgainstSellingExp_VoucherTypeId As Long
        Dim VehicleAccount_VouchertypeId As Long
        Dim Rep_VoucherTypeId As Long
        Dim Middleman_VoucherTypeId As Long
        Dim LocationId As Long
        Dim MiddlemanId As Long
        Dim RepId As Long
        Dim CurrencyId As Long
        Dim ExchangeRateCurrId As Long
        Dim CashCarryDiscountId As Long
        Dim DriverId As Long
        Dim CashCarryDiscount2Id As Long
        Dim TagId As Long
        Dim VehicleId As Long


        ' When several settings rows match, the last one's values remain. When none match, every
        ' id below keeps its default of 0. Each column is converted straight to Long, so it must
        ' hold a number, not NULL.
        For Each RowItemTrans In DtSetting.Tables(0).Rows
            Party_VoucherTypeId = RowItemTrans("Party_VoucherTypeId")
            ' The master insert does not use this id. It is passed on, with the location and
            ' currency voucher types, to the detail import.
            Item_VouchertypeId = RowItemTrans("Item_VoucherTypeId")
            Item_CurrencyVoucherType_Id = RowItemTrans("CurrencyVoucherType_Id")
            ' Location_VoucherTypeId resolves location_id here. It and LocationTo_VoucherTypeId
            ' are both passed on to the detail import.
            Item_Location_VoucherTypeId = RowItemTrans("Location_VoucherTypeId")
            Item_LocationTo_VoucherTypeId = RowItemTrans("LocationTo_VoucherTypeId")
            ' This account head is passed to get_from_Coa for all four account columns: cash,
            ' bank, credit card and contra.
            CustomerAutoCreateAccHead_CoaId = RowItemTrans("CustomerAutoCreateAccHead_CoaId")
            CashCarryDiscountVouchertype_Id = RowItemTrans("CashCarryDiscountVouchertype_Id")
            Driver_id = RowItemTrans("Driver_VoucherTypeId")
            Transporter_id = RowItemTrans("transporter_vouchertypeid")
            CashCarryDiscount2Vouchertype_Id = RowItemTrans("CashCarryDiscount2Vouchertype_Id")
            Tag_VouchertypeId = RowItemTrans("Tag_VouchertypeId")
            DeliveryPerson_id = RowItemTrans("DeliveryPerson_VoucherTypeId")
            Carrier_id = RowItemTrans("Carrier_VouchertypeId")
            Against_VoucherTypeId = RowItemTrans("Against_VoucherTypeId")
            AgainstSellingExp_VoucherTypeId = RowItemTrans("AgainstSellingExp_VoucherTypeId")
            VehicleAccount_VouchertypeId = RowItemTrans("VehicleAccount_VouchertypeId")
            Rep_VoucherTypeId = RowItemTrans("Rep_VoucherTypeId")
            Middleman_VoucherTypeId = RowItemTrans("Middleman_VoucherTypeId")
        Next


        Dim OleDbCnn As OleDb.OleDbConnection
        Dim OleDbAdp As OleDb.OleDbDataAdapter
        Dim ImportDs As DataSet

        ' The path comes from the current row's "Import from Excel file" cell, so that cell must
        ' hold a workbook path. The connection string does not set HDR, so the provider's default
        ' applies and the sheet's first row is read as column names.
        OleDbCnn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells("Import from Excel file").Value & "'; Extended Properties=Excel 8.0;")
        ' Only the worksheet named Sheet1 is read, and all of its rows.
        OleDbAdp = New OleDb.OleDbDataAdapter("select * from [Sheet1$]", OleDbCnn)
        ' The mapping renames the adapter's default table, so the filled table is called
        ' TestTable. The code below reaches it by index, not by name.
        OleDbAdp.TableMappings.Add("Table", "TestTable")
        ImportDs = New DataSet
        ' Fill opens the closed connection itself and closes it again when done, so no explicit
        ' Open is needed.
        OleDbAdp.Fill(ImportDs)
        ' Cols keeps the sheet's column names in left-to-right order, and that order gives each
        ' name its position in the map.
        Dim Cols As List(Of String) = New List(Of String)
        ' With no table, Cols stays empty and no positions are written, so the map keeps whatever
        ' it held before.
        If ImportDs.Tables.Count > 0 Then
            Dim dt As DataTable = ImportDs.Tables(0)
            For Each dc As DataColumn In dt.Columns
                Cols.Add(dc.ColumnName)
            Next
        End If
        ' count starts at 0, so positions are zero-based and match the index that DataRow.Item
        ' takes below.
        Dim count As Integer = 0
        ' Stores each header's position in the trans_manifestcolumns column of the same name. For
        ' headers ref_no, dated and remarks, the row gets ref_no=0, dated=1 and remarks=2. Fields
        ' not named in the sheet keep the number they already held. 999 is the value read below as
        ' "not in the sheet".
        For Each item In Cols
            ' The header becomes a column identifier, so any backtick in it is doubled to keep it
            ' inside the quoted name. MySQL rejects an UPDATE that names an unknown column, so
            ' every header must match a column of trans_manifestcolumns.
            ExecuteQuery("update trans_manifestcolumns set `" & Replace(item, "`", "``") & "`=" & count & " where VoucherType_Id=" & VouchertypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue)
            count += 1
        Next

        ' The map is read after the updates, so it includes the positions just written. Only its
        ' first row is used. A map row must therefore already exist for this module, company and
        ' fiscal year, because the updates above change rows but do not create one.
        Dim DtColumns As DataSet = MyDataSet("select * from trans_manifestcolumns where VoucherType_Id=" & VouchertypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "trans_manifestcolumns")
        ' count is reused here as the sheet row index, running from 0 to the last data row.
        For count = 0 To ImportDs.Tables(0).Rows.Count - 1
            ' Checks whether a voucher with this ref_no is already stored for the module, company
            ' and fiscal year. The ref_no position is used without a 999 check, so the sheet must
            ' carry a ref_no column. Quotes become backticks first, matching how ref_no is written
            ' on insert, so a sheet value O'Neil matches a stored O`Neil.
            Dim Prev_Saletaxm As DataSet = MyDataSet("select saletaxm_id from saletax_m where vouchertype_id=" & VouchertypeId & " and fiscalYear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and ref_no='" & MySqlHelper.EscapeString(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ref_no")), "'", "`")) & "'", "saletax_m")
            ' A match means the row was imported before, or kept after choosing No. It is skipped,
            ' and neither the master nor its details are written.
            If Prev_Saletaxm.Tables(0).Rows.Count > 0 Then
            Else
                ' Despite its name, ref_no here gathers the VALUES list, and Parameters gathers
                ' the column list. A counts the fields added so far.
                Dim ref_no As String = ""
                Dim Parameters As String = ""
                Dim A As Integer = 0
                ' The array starts with no elements. Names sit at index 0 of the first dimension
                ' and SQL literals at index 1. ReDim Preserve can only grow the last dimension, so
                ' the field count has to be the second index.
                Dim Arr_Values(,) As String = New String(-1, -1) {}
                ' saletaxm_id is taken once here. It serves as the new master's key and, after the
                ' insert, ties the detail rows to that master.
                Dim saletaxm_id As Long = NextAvailableID("saletax_m", "saletaxm_id", "")
                ' Display_Id is requested within the module, company and fiscal year only, as the
                ' where clause passed shows.
                Dim Display_Id As Long = NextAvailableID("saletax_m", "display_id", "where VoucherType_Id=" & VouchertypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue)

                ' The six fixed columns are always written, so A is 6 before the first optional
                ' field. Their values are added unquoted, so each must already be numeric text.
                ReDim Preserve Arr_Values(1, A)
                Arr_Values(0, A) = "saletaxm_id"
                Arr_Values(1, A) = saletaxm_id
                A = A + 1
                ReDim Preserve Arr_Values(1, A)
                Arr_Values(0, A) = "Owner_Id"
                Arr_Values(1, A) = CurrentUser_Id
                A = A + 1
                ReDim Preserve Arr_Values(1, A)
                Arr_Values(0, A) = "vouchertype_id"
                Arr_Values(1, A) = VouchertypeId
                A = A + 1
                ReDim Preserve Arr_Values(1, A)
                Arr_Values(0, A) = "fiscalYear_id"
                Arr_Values(1, A) = Cmb_FiscalYear.SelectedValue
                A = A + 1
                ReDim Preserve Arr_Values(1, A)
                Arr_Values(0, A) = "companies_id"
                Arr_Values(1, A) = Cmb_Company.SelectedValue
                A = A + 1
                ReDim Preserve Arr_Values(1, A)
                Arr_Values(0, A) = "Display_Id"
                Arr_Values(1, A) = Display_Id
                A = A + 1
                ' Each optional field is written only when its map value is not 999. The map value
                ' is a column position, so Item reads the sheet cell at that index. Fields left
                ' out of the INSERT take the table's defaults.
                If DtColumns.Tables(0).Rows(0)("Inv_Folio") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Inv_Folio"
                    ' Text fields go through four steps. & "" turns an empty cell into an empty
                    ' string, single quotes become backticks, Mid keeps the first 255 characters,
                    ' and EscapeString escapes any remaining special characters before quoting. A
                    ' cell holding O'Neil is written as 'O`Neil'.
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Inv_Folio")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                ' An empty date cell becomes SQL NULL. Otherwise the text gets the same backtick
                ' and 255-character steps, passes through MySqlDateTime and is quoted, without
                ' EscapeString. ref_date, chq_dated, Delivery_Date and PO_Date follow the same
                ' rule.
                If DtColumns.Tables(0).Rows(0)("dated") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "dated"
                    Arr_Values(1, A) = If(IsDBNull(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("dated"))), "NULL", "'" & MySqlDateTime(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("dated")), "'", "`"), 1, 255)) & "'")
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("ref_no") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ref_no"
                    ' Built from the same sheet cell the duplicate check reads, so the next run
                    ' finds this row by the stored value.
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ref_no")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("remarks") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "remarks"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("remarks")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Vehicle") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Vehicle"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Vehicle")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("Freight") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Freight"
                    ' Numeric fields use SqlValue. A number is written as its text, a text cell as
                    ' a quoted string, and an empty cell as DEFAULT.
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Freight")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("ExchangeRate") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ExchangeRate"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ExchangeRate")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("customer_name") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "customer_name"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer_name")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("customer_cellno") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "customer_cellno"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer_cellno")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("cash_tendered") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "cash_tendered"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("cash_tendered")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("cash_adjusted") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "cash_adjusted"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("cash_adjusted")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("disc_tendered") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "disc_tendered"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("disc_tendered")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Prev_Balance") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Prev_Balance"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Prev_Balance")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("FreightRebate") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "FreightRebate"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("FreightRebate")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("ref_date") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ref_date"
                    Arr_Values(1, A) = If(IsDBNull(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ref_date"))), "NULL", "'" & MySqlDateTime(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ref_date")), "'", "`"), 1, 255)) & "'")
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Delivery") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Delivery"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Delivery")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Validity") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Validity"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Validity")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("chq_Detail") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "chq_Detail"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("chq_Detail")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("chq_dated") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "chq_dated"
                    Arr_Values(1, A) = If(IsDBNull(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("chq_dated"))), "NULL", "'" & MySqlDateTime(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("chq_dated")), "'", "`"), 1, 255)) & "'")
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("chq_adjusted") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "chq_adjusted"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("chq_adjusted")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("CardType_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CardType_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("CardType_Id")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("creditcard_adjusted") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "creditcard_adjusted"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("creditcard_adjusted")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("card_detail") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "card_detail"
                    ' For this field and the others built the same way, an empty cell is stored as
                    ' the text '0' rather than an empty string. The value is also not cut to 255
                    ' characters. IIf evaluates both branches, which does no harm here because
                    ' both only read the cell.
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("card_detail"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("card_detail"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("cardApproval_detail") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "cardApproval_detail"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("cardApproval_detail"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("cardApproval_detail"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("customer_Address") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "customer_Address"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer_Address"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer_Address"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("customer_Email") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "customer_Email"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer_Email"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer_Email"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Printed") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Printed"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Printed")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Edited") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Edited"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Edited")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("saletaxm_total") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "saletaxm_total"
                    ' Totals pass through MyConvertToDecimal and are written unquoted, unlike the
                    ' SqlValue fields. The stored value is whatever that function gives for the
                    ' cell.
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("saletaxm_total"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("saletaxm_TaxTotal") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "saletaxm_TaxTotal"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("saletaxm_TaxTotal"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalWeight") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalWeight"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalWeight")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalAsPerMin") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalAsPerMin"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalAsPerMin")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalAsPerMRP") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalAsPerMRP"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalAsPerMRP")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Saving") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Saving"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Saving")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("SubTotalBeforeDisc") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "SubTotalBeforeDisc"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("SubTotalBeforeDisc"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalTradeOffer") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalTradeOffer"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalTradeOffer")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalDistDisc") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalDistDisc"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalDistDisc")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalSoleDisc") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalSoleDisc"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalSoleDisc")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalDisc") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalDisc"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalDisc")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("SubTotalBeforeTax") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "SubTotalBeforeTax"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("SubTotalBeforeTax"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalTax") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalTax"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalTax")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalTax2") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalTax2"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalTax2")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalWht1") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalWht1"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalWht1")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("GrandTotal") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "GrandTotal"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("GrandTotal"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalAfterFreight") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalAfterFreight"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalAfterFreight"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("ValueAddition") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ValueAddition"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ValueAddition")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("AmountAfterValueAddion") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "AmountAfterValueAddion"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("AmountAfterValueAddion"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("SellingExp") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "SellingExp"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("SellingExp")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("AmountAfterSellingExpAddion") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "AmountAfterSellingExpAddion"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("AmountAfterSellingExpAddion"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalAfterSpecialDiscount") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalAfterSpecialDiscount"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalAfterSpecialDiscount"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalAfterPreviousBal") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalAfterPreviousBal"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalAfterPreviousBal"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("ChangeReturn") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ChangeReturn"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ChangeReturn"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TotalAfterPaid") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalAfterPaid"
                    Arr_Values(1, A) = CStr(MyConvertToDecimal(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalAfterPaid"))))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("AgainstSellingExp_mId") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "AgainstSellingExp_mId"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("AgainstSellingExp_mId")))
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("Transportation_Charges") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Transportation_Charges"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Transportation_Charges")))
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("BoM_SaleTaxM_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "BoM_SaleTaxM_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("BoM_SaleTaxM_Id")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("BoM2_SaleTaxM_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "BoM2_SaleTaxM_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("BoM2_SaleTaxM_Id")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("disc2_tendered") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "disc2_tendered"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("disc2_tendered")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("QtyPositve") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "QtyPositve"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("QtyPositve")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("StkLedgerEffect") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "StkLedgerEffect"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("StkLedgerEffect")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("CustJob_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CustJob_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("CustJob_Id")))
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("Delivery_Date") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Delivery_Date"
                    Arr_Values(1, A) = If(IsDBNull(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Delivery_Date"))), "NULL", "'" & MySqlDateTime(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Delivery_Date")), "'", "`"), 1, 255)) & "'")
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Delivery_Validity") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Delivery_Validity"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Delivery_Validity"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Delivery_Validity"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("PO_No") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "PO_No"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("PO_No"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("PO_No"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("PO_Date") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "PO_Date"
                    Arr_Values(1, A) = If(IsDBNull(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("PO_Date"))), "NULL", "'" & MySqlDateTime(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("PO_Date")), "'", "`"), 1, 255)) & "'")
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("TotalDisc2") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TotalDisc2"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TotalDisc2")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("rtf1") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "rtf1"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("rtf1"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("rtf1"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("rtf2") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "rtf2"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Replace(IIf(TypeOf (ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("rtf2"))) Is DBNull, 0, ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("rtf2"))), "'", "`")) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("TouchTransType_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "TouchTransType_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("TouchTransType_Id")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Total_Carry") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Total_Carry"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Total_Carry")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Total_Zakat") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Total_Zakat"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Total_Zakat")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("SubList_EmpId") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "SubList_EmpId"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("SubList_EmpId")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("SubList_EmpName") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "SubList_EmpName"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("SubList_EmpName")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("SubList_EmpDetail") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "SubList_EmpDetail"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("SubList_EmpDetail")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("ParentSaletaxM_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ParentSaletaxM_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ParentSaletaxM_Id")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("PartyFolio") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "PartyFolio"
                    Arr_Values(1, A) = "'" & MySqlHelper.EscapeString(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("PartyFolio")) & "", "'", "`"), 1, 255)) & "'"
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("customer2_saletaxmId") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "customer2_saletaxmId"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer2_saletaxmId")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("wastage_saletaxmId") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "wastage_saletaxmId"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("wastage_saletaxmId")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Hold_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Hold_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Hold_Id")))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("PercentToAdd_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "PercentToAdd_Id"
                    Arr_Values(1, A) = SqlValue(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("PercentToAdd_Id")))
                    A = A + 1
                End If

                ' The sheet cell is not read here. A mapped position only switches the field on,
                ' and the value written is the one from the module settings.
                If DtColumns.Tables(0).Rows(0)("Against_VoucherTypeId") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Against_VoucherTypeId"
                    Arr_Values(1, A) = CStr(Against_VoucherTypeId)
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("AgainstSellingExp_VoucherTypeId") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "AgainstSellingExp_VoucherTypeId"
                    Arr_Values(1, A) = CStr(AgainstSellingExp_VoucherTypeId)
                    A = A + 1
                End If

                ' Reference lists follow one pattern. When the field is mapped, the cell text and
                ' the list's voucher type from the settings go to Insert_Into_Customer_Type, and
                ' the id it returns is stored. When it is not mapped, Get_CustomerType_Defa
                ' supplies an id for that voucher type instead. Either way the column is always
                ' written.
                If DtColumns.Tables(0).Rows(0)("location_id") <> 999 Then
                    LocationId = Insert_Into_Customer_Type(Item_Location_VoucherTypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("location_id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "location_id"
                    Arr_Values(1, A) = CStr(LocationId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    ' Spelled Location_Id here and location_id above. MySQL column names ignore
                    ' case, so both name the same column. The same holds for rep_id and Rep_Id.
                    Arr_Values(0, A) = "Location_Id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(Item_Location_VoucherTypeId))
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("middleman_id") <> 999 Then
                    MiddlemanId = Insert_Into_Customer_Type(Middleman_VoucherTypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("middleman_id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "middleman_id"
                    Arr_Values(1, A) = CStr(MiddlemanId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "middleman_id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(Middleman_VoucherTypeId))
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("rep_id") <> 999 Then
                    RepId = Insert_Into_Customer_Type(Rep_VoucherTypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("rep_id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "rep_id"
                    Arr_Values(1, A) = CStr(RepId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Rep_Id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(Rep_VoucherTypeId))
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("Currency_Id") <> 999 Then
                    CurrencyId = Insert_Into_Customer_Type(Item_CurrencyVoucherType_Id, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Currency_Id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Currency_Id"
                    Arr_Values(1, A) = CStr(CurrencyId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Currency_Id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(Item_CurrencyVoucherType_Id))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("ExchangeRate_CurrId") <> 999 Then
                    ' The exchange rate currency is resolved against the same list as Currency_Id,
                    ' using the settings' CurrencyVoucherType_Id for both.
                    ExchangeRateCurrId = Insert_Into_Customer_Type(Item_CurrencyVoucherType_Id, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ExchangeRate_CurrId")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ExchangeRate_CurrId"
                    Arr_Values(1, A) = CStr(ExchangeRateCurrId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ExchangeRate_CurrId"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(Item_CurrencyVoucherType_Id))
                    A = A + 1
                End If
                ' The two cash-and-carry discount fields each use their own voucher type from the
                ' settings: CashCarryDiscountVouchertype_Id and CashCarryDiscount2Vouchertype_Id.
                If DtColumns.Tables(0).Rows(0)("CashCarryDiscount_Id") <> 999 Then
                    CashCarryDiscountId = Insert_Into_Customer_Type(CashCarryDiscountVouchertype_Id, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("CashCarryDiscount_Id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CashCarryDiscount_Id"
                    Arr_Values(1, A) = CStr(CashCarryDiscountId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CashCarryDiscount_Id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(CashCarryDiscountVouchertype_Id))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Driver_Id") <> 999 Then
                    DriverId = Insert_Into_Customer_Type(Driver_id, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Driver_Id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Driver_Id"
                    Arr_Values(1, A) = CStr(DriverId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Driver_Id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(Driver_id))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("CashCarryDiscount2_Id") <> 999 Then
                    CashCarryDiscount2Id = Insert_Into_Customer_Type(CashCarryDiscount2Vouchertype_Id, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("CashCarryDiscount2_Id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CashCarryDiscount2_Id"
                    Arr_Values(1, A) = CStr(CashCarryDiscount2Id)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CashCarryDiscount2_Id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(CashCarryDiscount2Vouchertype_Id))
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("Tag_id") <> 999 Then
                    TagId = Insert_Into_Customer_Type(Tag_VouchertypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Tag_id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Tag_id"
                    Arr_Values(1, A) = CStr(TagId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Tag_id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(Tag_VouchertypeId))
                    A = A + 1
                End If

                ' Vehicle ids come from the list named by the settings'
                ' VehicleAccount_VouchertypeId.
                If DtColumns.Tables(0).Rows(0)("Vehicle_id") <> 999 Then
                    VehicleId = Insert_Into_Customer_Type(VehicleAccount_VouchertypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Vehicle_id")), "'", "`"), 1)
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Vehicle_id"
                    Arr_Values(1, A) = CStr(VehicleId)
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Vehicle_id"
                    Arr_Values(1, A) = CStr(Get_CustomerType_Defa(VehicleAccount_VouchertypeId))
                    A = A + 1
                End If

                ' The party fields (customer, transporter, carrier and second customer) all
                ' resolve through get_from_Customers with the settings' Party_VoucherTypeId, so
                ' all four draw on one customer list.
                If DtColumns.Tables(0).Rows(0)("customer_id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "customer_id"
                    Arr_Values(1, A) = CStr(get_from_Customers(Party_VoucherTypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer_id")) & "", "'", "`")))
                    A = A + 1
                Else
                    ' With no mapped column, the customer flagged defa=1 for the party voucher
                    ' type, company and fiscal year is used, or 0 when none exists. DtSetting can
                    ' be reused for this query because the settings were already copied into
                    ' locals.
                    DtSetting = MyDataSet("select customer_id from customers where defa=1 and VoucherType_Id=" & Party_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "customers")
                    If DtSetting.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "customer_id"
                        Arr_Values(1, A) = CStr(DtSetting.Tables(0).Rows(0).Item(0))
                        A = A + 1
                    Else
                        ' Writing 0 when no default customer exists keeps the column in the INSERT
                        ' in every case.
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "customer_id"
                        Arr_Values(1, A) = CStr(0)
                        A = A + 1
                    End If
                End If
                ' Uses the same party voucher type and the same default rule as customer_id.
                If DtColumns.Tables(0).Rows(0)("Transporter_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Transporter_Id"
                    Arr_Values(1, A) = CStr(get_from_Customers(Party_VoucherTypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Transporter_Id")) & "", "'", "`")))
                    A = A + 1
                Else
                    DtSetting = MyDataSet("select customer_id from customers where defa=1 and VoucherType_Id=" & Party_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "customers")
                    If DtSetting.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "Transporter_Id"
                        Arr_Values(1, A) = CStr(DtSetting.Tables(0).Rows(0).Item(0))
                        A = A + 1
                    Else
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "Transporter_Id"
                        Arr_Values(1, A) = CStr(0)
                        A = A + 1
                    End If
                End If
                If DtColumns.Tables(0).Rows(0)("Carrier_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "Carrier_Id"
                    Arr_Values(1, A) = CStr(get_from_Customers(Party_VoucherTypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("Carrier_Id")) & "", "'", "`")))
                    A = A + 1
                Else
                    DtSetting = MyDataSet("select customer_id from customers where defa=1 and VoucherType_Id=" & Party_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "customers")
                    If DtSetting.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "Carrier_Id"
                        Arr_Values(1, A) = CStr(DtSetting.Tables(0).Rows(0).Item(0))
                        A = A + 1
                    Else
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "Carrier_Id"
                        Arr_Values(1, A) = CStr(0)
                        A = A + 1
                    End If
                End If
                ' The second customer follows the same mapped-or-default rule as customer_id.
                If DtColumns.Tables(0).Rows(0)("customer2_id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "customer2_id"
                    Arr_Values(1, A) = CStr(get_from_Customers(Party_VoucherTypeId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("customer2_id")) & "", "'", "`")))
                    A = A + 1
                Else
                    DtSetting = MyDataSet("select customer_id from customers where defa=1 and VoucherType_Id=" & Party_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "customers")
                    If DtSetting.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "customer2_id"
                        Arr_Values(1, A) = CStr(DtSetting.Tables(0).Rows(0).Item(0))
                        A = A + 1
                    Else
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "customer2_id"
                        Arr_Values(1, A) = CStr(0)
                        A = A + 1
                    End If
                End If

                ' Account fields are resolved by get_from_Coa under the settings' account head.
                ' When not mapped they are written as 0, with no default lookup.
                If DtColumns.Tables(0).Rows(0)("CashCoa_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CashCoa_Id"
                    Arr_Values(1, A) = CStr(get_from_Coa(CustomerAutoCreateAccHead_CoaId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("CashCoa_Id")) & "", "'", "`")))
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CashCoa_Id"
                    Arr_Values(1, A) = CStr(0)
                    A = A + 1
                End If
                ' Same rule as the cash account: the mapped cell is resolved under the account
                ' head, otherwise 0.
                If DtColumns.Tables(0).Rows(0)("BankCoa_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "BankCoa_Id"
                    Arr_Values(1, A) = CStr(get_from_Coa(CustomerAutoCreateAccHead_CoaId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("BankCoa_Id")) & "", "'", "`")))
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "BankCoa_Id"
                    Arr_Values(1, A) = CStr(0)
                    A = A + 1
                End If
                If DtColumns.Tables(0).Rows(0)("CreditCardCoa_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CreditCardCoa_Id"
                    Arr_Values(1, A) = CStr(get_from_Coa(CustomerAutoCreateAccHead_CoaId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("CreditCardCoa_Id")) & "", "'", "`")))
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "CreditCardCoa_Id"
                    Arr_Values(1, A) = CStr(0)
                    A = A + 1
                End If

                If DtColumns.Tables(0).Rows(0)("ContraCoa_Id") <> 999 Then
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ContraCoa_Id"
                    Arr_Values(1, A) = CStr(get_from_Coa(CustomerAutoCreateAccHead_CoaId, Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ContraCoa_Id")) & "", "'", "`")))
                    A = A + 1
                Else
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "ContraCoa_Id"
                    Arr_Values(1, A) = CStr(0)
                    A = A + 1
                End If

                ' Payment terms are matched by name. A name with no match gives 0. The name is
                ' escaped but, unlike the other text fields, keeps its quotes and full length.
                If DtColumns.Tables(0).Rows(0)("PaymentTerm_Id") <> 999 Then
                    DtSetting = MyDataSet("select PaymentTerm_Id from paymentterms where PaymentTerm_Name='" & MySqlHelper.EscapeString(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("PaymentTerm_Id")) & "") & "'", "paymentterms")
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "PaymentTerm_Id"
                    Arr_Values(1, A) = If(DtSetting.Tables(0).Rows.Count > 0, CStr(DtSetting.Tables(0).Rows(0).Item(0)), CStr(0))
                    A = A + 1
                Else
                    ' The default row is chosen by defa=1 alone, not by company or fiscal year,
                    ' and the first row returned is used.
                    DtSetting = MyDataSet("select PaymentTerm_Id from paymentterms where defa=1", "paymentterms")
                    If DtSetting.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "PaymentTerm_Id"
                        Arr_Values(1, A) = CStr(DtSetting.Tables(0).Rows(0).Item(0))
                        A = A + 1
                    Else
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "PaymentTerm_Id"
                        Arr_Values(1, A) = CStr(0)
                        A = A + 1
                    End If
                End If
                ' Same name-or-default rule as payment terms, applied to freightpaidby.
                If DtColumns.Tables(0).Rows(0)("freightpaidby_Id") <> 999 Then
                    DtSetting = MyDataSet("select FreightPaidBy_Id from freightpaidby where FreightPaidBy_Name='" & MySqlHelper.EscapeString(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("freightpaidby_Id")) & "") & "'", "freightpaidby")
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "freightpaidby_Id"
                    Arr_Values(1, A) = If(DtSetting.Tables(0).Rows.Count > 0, CStr(DtSetting.Tables(0).Rows(0).Item(0)), CStr(0))
                    A = A + 1
                Else
                    DtSetting = MyDataSet("select FreightPaidBy_Id from freightpaidby where defa=1", "freightpaidby")
                    If DtSetting.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "freightpaidby_Id"
                        Arr_Values(1, A) = CStr(DtSetting.Tables(0).Rows(0).Item(0))
                        A = A + 1
                    Else
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "freightpaidby_Id"
                        Arr_Values(1, A) = CStr(0)
                        A = A + 1
                    End If
                End If
                ' Letterheads are matched by name within the global Company_Id and FiscalYear_id,
                ' not within the combo selections.
                If DtColumns.Tables(0).Rows(0)("LetterHead_id") <> 999 Then
                    DtSetting = MyDataSet("select LetterHead_id from letterheads where Company_Id=" & Company_Id & " and FiscalYear_Id=" & FiscalYear_id & " and LetterHead_name='" & MySqlHelper.EscapeString(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("LetterHead_id")) & "") & "'", "letterheads")
                    ReDim Preserve Arr_Values(1, A)
                    Arr_Values(0, A) = "LetterHead_id"
                    Arr_Values(1, A) = If(DtSetting.Tables(0).Rows.Count > 0, CStr(DtSetting.Tables(0).Rows(0).Item(0)), CStr(0))
                    A = A + 1
                Else
                    ' The default letterhead is also sought only within the global company and
                    ' fiscal year, falling back to 0.
                    DtSetting = MyDataSet("select LetterHead_id from letterheads where Company_Id=" & Company_Id & " and FiscalYear_Id=" & FiscalYear_id & " and defa=1", "freightpaidby")
                    If DtSetting.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "LetterHead_id"
                        Arr_Values(1, A) = CStr(DtSetting.Tables(0).Rows(0).Item(0))
                        A = A + 1
                    Else
                        ReDim Preserve Arr_Values(1, A)
                        Arr_Values(0, A) = "LetterHead_id"
                        Arr_Values(1, A) = CStr(0)
                        A = A + 1
                    End If
                End If

                ' Joins the literals in array order into one list in parentheses. With saletaxm_id
                ' 5, owner 2 and ref 'X', the result reads (5,2,'X').
                Dim Prm_Values As String = "("
                For Z = 0 To A - 1
                    Prm_Values = Prm_Values & IIf(Prm_Values = "(", "", ",") & Arr_Values(1, Z)
                Next
                Prm_Values = Prm_Values & ")"
                ' ref_no was empty, so it now equals that list. The Len test below therefore
                ' always passes, since the six fixed fields are always present.
                ref_no = ref_no & IIf(ref_no = "", "", ",") & Prm_Values
                If Len(ref_no) > 0 Then
                    ' Column names are joined from index 0 in the same order as the values, which
                    ' keeps each name aligned with its value in the INSERT.
                    For Z = 0 To A - 1
                        Parameters = Parameters & IIf(Parameters = "", "", ",") & Arr_Values(0, Z)
                    Next
                    ' One master row per statement. The INSERT names only the columns gathered for
                    ' this sheet row, so unmapped optional fields take table defaults.
                    ExecuteQuery("insert into saletax_m (" & Parameters & ") values " & ref_no)
                End If
                ' Erase frees the array. The next sheet row starts again from a new empty array
                ' declared inside the loop body.
                Erase Arr_Values
                ' Detail rows are passed on only after the master INSERT. The call supplies the
                ' new saletaxm_id, the ref_no cut to 255 characters as stored, the module id, and
                ' the item, location and currency voucher types from the settings.
                InsertInto_Saletax_d(Mid(Replace(ImportDs.Tables(0).Rows(count).Item(DtColumns.Tables(0).Rows(0)("ref_no")), "'", "`"), 1, 255), VouchertypeId, saletaxm_id, Item_VouchertypeId, Item_Location_VoucherTypeId, Item_LocationTo_VoucherTypeId, Item_CurrencyVoucherType_Id)
            End If

            ' Progress is shown for every row, skipped ones included. Subtraction binds tighter
            ' than &, so a 50-row sheet shows [0] / 49 through [49] / 49.
            Cmd_Trans.Text = Mbtn_Caption & " [" & count & "]  / " & ImportDs.Tables(0).Rows.Count - 1
            ' DoEvents lets the button repaint between rows. It also processes any other input
            ' that arrives while the import runs.
            Application.DoEvents()
        Next
        Cmd_Trans.Text = Mbtn_Caption
        OleDbCnn.Close()

        Dim EndTime As Date = Now
        ' Reports the start time, finish time and elapsed minutes. The times are shown in short
        ' form, without seconds.
        MsgBox("Started at: " & FormatDateTime(StartTime, DateFormat.ShortTime) & vbCrLf & "Finished at: " & FormatDateTime(EndTime, DateFormat.ShortTime) & vbCrLf & "Time spent: " & DateDiff(DateInterval.Minute, StartTime, EndTime) & " minutes")
    End Sub

    ''' <summary>
    ''' Formats one sheet cell as a SQL literal for the master INSERT. A String is escaped and
    ''' quoted, DBNull becomes DEFAULT, and any other value is written with CStr. A cell holding
    ''' 12.5 gives 12.5, abc gives 'abc', and an empty cell gives DEFAULT.
    ''' </summary>
    Private Function SqlValue(ByVal value As Object) As String
        ' Only String values are quoted. Numbers and other non-text values fall through to CStr
        ' and are written unquoted.
        If TypeOf value Is String Then
            Return "'" & MySqlHelper.EscapeString(CStr(value)) & "'"
        End If
        ' DEFAULT is valid inside a MySQL VALUES list, so an empty cell takes the column's
        ' declared default rather than NULL.
        Return If(IsDBNull(value), "DEFAULT", CStr(value))
    End Function

End Class
