' Imports the line items of one sales tax invoice from a workbook sheet into saletax_d, one insert
' per sheet line. It first reads the size and colour voucher types from the item voucher settings,
' then loads the matching sheet lines, then fetches the column mapping once. For each line it
' builds paired name and value slots in Col, adding mapped sheet fields, then the size, colour,
' location, destination and currency ids, then the item and its unit. Finally it joins the names
' and values into one statement. The grid's current cell, the company and fiscal year combo boxes
' and the Company_Id and FiscalYear_id values are all read while it runs, so none of them may
' change during an import.
Imports System.IO
Imports DORNEMEX.Common
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Microsoft
Imports System.Math
Imports System.Drawing.Drawing2D
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the Excel lines of one sales tax invoice into saletax_d, one row per line whose
    ''' ref_no equals ref. Every row is tied to the header Saletaxm_Id. The voucher type arguments
    ''' decide where items, locations, destination locations and currencies are looked up or
    ''' created. TargetVoucherType_Id selects the column mapping.
    ''' </summary>
    Private Sub InsertInto_Saletax_d(ByVal ref As String, ByVal TargetVoucherType_Id As Int64,
                               ByVal Saletaxm_Id As Int64,
                               ByVal Item_VoucherTypeId As Int64,
                               ByVal Location_VoucherTypeId As Int64,
                               ByVal LocationTo_VoucherTypeId As Int64,
                               ByVal CurrencyVoucherType_Id As Int64)

        ' Holds the voucher type whose customer_type list stands for colours. It is read only in
        ' the Color_Id block, both when a sheet cell is resolved and when the default entry is
        ' looked up, so whatever the settings loop leaves here decides which list colour ids come
        ' from.
        Dim ExtraColor_VoucherTypeId As Int64
        ' The size counterpart of ExtraColor_VoucherTypeId, read only in the Size_Id block.
        ' Keeping the two ids apart lets size and colour cells resolve against different lists,
        ' even though both go through the same Insert_Into_Customer_Type call.
        Dim ExtraSize_VoucherTypeId As Int64
        ' These item voucher settings are filtered by Company_Id and FiscalYear_id. The mapping
        ' and default lookups further down use the company and fiscal year combo box selections
        ' instead.
        Dim VoucherTypeItem_Ds As DataSet = MyDataSet("select * from vouchertype_item where company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=(" & Item_VoucherTypeId & ")", "vouchertype_item")
        ' If several settings rows match, the loop leaves the values from the last row. If none
        ' match, both ids stay at 0, and the size and colour lookups then run against voucher type
        ' 0.
        For i As Integer = 0 To VoucherTypeItem_Ds.Tables(0).Rows.Count - 1
            ' Both ids are read from the same settings row inside one With block, so size and
            ' colour always come from one row together, never from two different matching rows.
            With VoucherTypeItem_Ds.Tables(0).Rows(i)
                ' Assigning the column to an Int64 needs a numeric value. A DBNull in
                ' color_vouchertypeid fails this conversion with an exception, and the import
                ' stops before the workbook is opened.
                ExtraColor_VoucherTypeId = .Item("color_vouchertypeid")
                ' DataRow matches column names without regard to case, so Size_VoucherTypeId here
                ' does not have to match the spelling the table uses. A DBNull value fails the
                ' Int64 conversion just as the colour id does.
                ExtraSize_VoucherTypeId = .Item("Size_VoucherTypeId")
            End With
        Next
        ' The workbook path comes from the "Import from Excel file" cell of the grid row that
        ' holds the current cell. Changing the grid selection before this runs changes which file
        ' is read. Extended Properties Excel 8.0 tells ACE to open the file in the .xls format.
        Dim ExtraSaletaxD_ExcelConString As String = "Provider=Microsoft.ACE.OLEDB.12.0; " _
                  & "Data Source='" & Grd_VType_Trans.Rows(Grd_VType_Trans.CurrentCellAddress.Y).Cells("Import from Excel file").Value & "'; Extended Properties=Excel 8.0;"
        ' Only the adapter below and the Close at the end use this connection. It is created here
        ' but not opened, so a missing or locked workbook first shows up as an exception from
        ' Fill, after the voucher settings have already been read.
        Dim ExtraSaletaxD_excelConnection As New OleDbConnection(ExtraSaletaxD_ExcelConString)

        ' The sheet must be named Sheet1 and have a header row containing a ref_no column. Only
        ' lines whose ref_no matches this invoice are loaded. If no line matches, the loop below
        ' does nothing and no rows are inserted.
        Dim ExtraSaletaxD_excelDA As New OleDbDataAdapter("select * from [Sheet1$] where ref_no=?", ExtraSaletaxD_excelConnection)
        ' OLE DB binds "?" placeholders by position, not by name. The name "@ref_no" has no
        ' effect, and what matters is that this is the first and only parameter added.
        ExtraSaletaxD_excelDA.SelectCommand.Parameters.AddWithValue("@ref_no", ref)
        ' The table name given by the mapping is never used later. All reads go through Tables(0).
        ExtraSaletaxD_excelDA.TableMappings.Add("Table", "TestTable")
        ' When a mapping cell holds an integer such as 3, late binding calls DataRow.Item(Integer)
        ' on the sheet row and reads the fourth sheet column, because column indexes start at 0.
        ' Column positions therefore count every sheet column, ref_no included.
        Dim ExtraSaletaxD_Ds As New DataSet
        ' Fill opens the connection if it is closed and closes it again afterwards. The whole
        ' sheet selection is therefore in memory before any database insert starts.
        ExtraSaletaxD_excelDA.Fill(ExtraSaletaxD_Ds)
        ' The mapping is fetched once, before the loop, and shared by every spreadsheet line. All
        ' lines of one invoice therefore use the same column layout.
        Dim ColumnVtypeItemD_Ds As DataSet = MyDataSet("select * from trans_manifestcolumns where VoucherType_Id=" & TargetVoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "trans_manifestcolumns")
        ' Each pass builds its own Fields, Values and Col from scratch. Nothing carries over from
        ' one spreadsheet line to the next except the ids passed in and the mapping.
        For i = 0 To ExtraSaletaxD_Ds.Tables(0).Rows.Count - 1
            ' Collects the column names for this line's insert. Starting empty is what lets the
            ' IIf in the join loop leave out the comma before the first name.
            Dim Fields As String = ""
            ' Starts empty for each sheet line, so the IIf in the join step adds no leading comma
            ' and the values list holds only this line's tuple.
            Dim Values As String = ""
            ' Counts the filled name and value pairs and is also the next free index. With nothing
            ' mapped it ends at 6: saletaxm_id plus the five lookup columns that are always added.
            ' Mapping item_id and unit_id as well brings it to 8.
            Dim Col_count As Integer = 0
            ' Starting from a zero-length two-dimensional array lets the first ReDim Preserve set
            ' both bounds, because there is nothing yet to keep. Every later ReDim Preserve only
            ' moves the second bound.
            Dim Col(,) As String = New String(,) {}
            ' Col keeps field names in row 0 and values in row 1. This is because ReDim Preserve
            ' can only resize the last dimension, so each new field widens the second index. Its
            ' upper bound is Col_count, which leaves room for exactly Col_count + 1 pairs. Names
            ' and values therefore stay paired by column position j.
            ReDim Preserve Col(1, Col_count)
            ' saletaxm_id is always the first pair, so every inserted line is linked to the header
            ' even when nothing else is mapped.
            Col(0, Col_count) = "saletaxm_id"
            ' The Int64 header id is stored in a String array, so it becomes its decimal text. An
            ' id of 12 is kept as "12" and later goes into the values list without quotes.
            Col(1, Col_count) = Saletaxm_Id
            ' After this step Col_count is 1, so the first mapped field lands at index 1 and the
            ' header id always stays at index 0.
            Col_count = Col_count + 1
            ' Every field block follows one rule: the mapping cell 999 means the field is not
            ' mapped, and the field is left out of the insert entirely. Any other value is passed
            ' to DataRow.Item to pick the spreadsheet column for this field. Only the first
            ' mapping row, Rows(0), is ever read. If the mapping query returns no rows while the
            ' sheet does have matching lines, this first access raises an exception before any
            ' line is inserted.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("qty") <> 999 Then
                ' Each ReDim Preserve allocates a new array one slot wider and copies the existing
                ' pairs into it, so a line with n fields costs n copies. The pairs keep their
                ' positions, which is what keeps names and values aligned.
                ReDim Preserve Col(1, Col_count)
                ' The text placed in row 0 goes straight into the insert's column list, so it must
                ' be the exact saletax_d column name. The mapping lookup by name on the line above
                ' is a separate spelling and only has to match trans_manifestcolumns.
                Col(0, Col_count) = "qty"
                ' Numeric fields are passed through MyConvertToDecimal and placed into the
                ' statement without quotes. Whatever that helper returns is written into the SQL
                ' as it is.
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("qty")))
                ' Col_count only grows inside the If, so an unmapped field leaves no empty slot
                ' between pairs and the next mapped field takes the very next index.
                Col_count = Col_count + 1
            End If
            ' tradeoffer and every later field name are read by name from the mapping row. A name
            ' missing from trans_manifestcolumns makes DataRow.Item throw ArgumentException, so
            ' adding a field block also needs a matching column in that table.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tradeoffer") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "tradeoffer"
                ' The mapping value picks the sheet column, not the header text. With numeric
                ' mappings, moving a column in the sheet means updating the mapping, while
                ' renaming a header has no effect.
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tradeoffer")))
                Col_count = Col_count + 1
            End If
            ' The field blocks run in a fixed order, and that order becomes the column order of
            ' the insert. Moving a block only reorders the statement; each name still pairs with
            ' its own value at the same index.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("DistDiscount") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "DistDiscount"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("DistDiscount")))
                Col_count = Col_count + 1
            End If
            ' Like the other discount fields, SoleDiscount is stored exactly as the sheet provides
            ' it after MyConvertToDecimal. Nothing in this method derives one discount from
            ' another.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("SoleDiscount") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "SoleDiscount"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("SoleDiscount")))
                Col_count = Col_count + 1
            End If
            ' rate is read from the sheet, but rate_unitid further down never is. The unit stored
            ' next to the rate is always the per-item "Each" unit resolved after the item lookup.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("rate") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "rate"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("rate")))
                Col_count = Col_count + 1
            End If
            ' disc_percent and disc_value are separate mapped columns with no link between them
            ' here. A sheet that maps only the percent leaves disc_value out of the insert instead
            ' of computing it.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "disc_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc_percent")))
                Col_count = Col_count + 1
            End If
            ' If disc_value is mapped but its cell is empty, the stored value is whatever
            ' MyConvertToDecimal returns for an empty cell. This block adds no default of its own.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "disc_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc_value")))
                Col_count = Col_count + 1
            End If
            ' tax_percent, tax_weight, tax_count and tax_value each come straight from their own
            ' sheet column. No figure is recomputed from rate or qty, so the stored tax numbers
            ' are exactly the sheet's numbers.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "tax_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_percent")))
                Col_count = Col_count + 1
            End If
            ' The cell for tax_weight is indexed by the mapping value for tax_weight, not by a
            ' fixed position. Two fields mapped to the same sheet column would both receive that
            ' column's value.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_weight") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "tax_weight"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_weight")))
                Col_count = Col_count + 1
            End If
            ' tax_count follows the same numeric path. The converted value goes into the values
            ' list without quotes, so the SQL literal is the helper's output as it stands.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_count") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "tax_count"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_count")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "tax_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax_value")))
                Col_count = Col_count + 1
            End If
            ' seq_Id, DcD_id and the other id-like fields take the same numeric path as the
            ' amounts. Their spreadsheet cells must hold numbers, not codes.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("seq_Id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "seq_Id"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("seq_Id")))
                Col_count = Col_count + 1
            End If
            ' cost and balqty are taken from the sheet like the amounts. Nothing in this method
            ' reads an item's cost or stock from the database.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("cost") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "cost"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("cost")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("balqty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "balqty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("balqty")))
                Col_count = Col_count + 1
            End If
            ' DcD_id is numeric here, so a sheet that holds a code or document number with letters
            ' in this column does not go through the text path's quoting and 255-character cut.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("DcD_id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "DcD_id"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("DcD_id")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Serial") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                ' The & "" after the cell turns an empty cell, which the provider returns as
                ' DBNull, into an empty string before Replace runs. An empty serial is therefore
                ' stored as an empty quoted literal.
                Col(0, Col_count) = "Serial"
                ' Text fields are handled in three steps. Single quotes become backticks first.
                ' The text is then cut to its first 255 characters, then escaped and wrapped in
                ' quotes so it drops into the values list as a literal. For example, a
                ' 300-character serial keeps characters 1 to 255. Because the cut happens before
                ' escaping, the escaped string can end up longer than 255.
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Serial")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            ' Unlike the text fields, this block appends no & "" and calls no EscapeString. The
            ' cell is cut to 255 characters only so that CDate can parse it, and the quoted value
            ' is whatever MySqlDateTime returns.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib1") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Attrib1"
                ' Attrib1 is treated as a date and not as free text. The cell goes through CDate,
                ' which throws on text it cannot parse as a date, and the result is written
                ' through MySqlDateTime inside quotes. The same path is used for Last_Date.
                Col(1, Col_count) = "'" & MySqlDateTime(CDate(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib1")), "'", "`"), 1, 255))) & "'"
                Col_count = Col_count + 1
            End If
            ' Attrib2 through Attrib5 take the text path, unlike Attrib1. A value such as 'A' with
            ' quotes is stored as `A` after the backtick swap and the escaping.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib2") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Attrib2"
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib2")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib3") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Attrib3"
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib3")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib4") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Attrib4"
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib4")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib5") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Attrib5"
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Attrib5")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            ' MaxRate and MinRate take the numeric path. Their unit columns, MaxRate_unitid and
            ' MinRate_unitid, come from the item's "Each" unit and never from the sheet.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MaxRate") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "MaxRate"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MaxRate")))
                Col_count = Col_count + 1
            End If
            ' A remark containing a single quote, such as O'Neil, is stored as O`Neil because the
            ' Replace runs before escaping. The original apostrophe is not kept in the table.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Line_Remarks") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Line_Remarks"
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Line_Remarks")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            ' Job_SaleTaxdId, like the other cross-reference ids in this method, is taken as a
            ' number from the sheet. It is not checked against any existing row.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Job_SaleTaxdId") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Job_SaleTaxdId"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Job_SaleTaxdId")))
                Col_count = Col_count + 1
            End If
            ' Qty2, Qty3 and Qty4 are independent numeric columns. Each one is present in the
            ' insert only when its own mapping differs from 999.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty2") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Qty2"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty2")))
                Col_count = Col_count + 1
            End If
            ' unit_equalto, rate_unitequalto and the related _unitequalto fields come from the
            ' sheet as plain numbers. None of them is derived from the "Each" unit produced by
            ' Insert_Into_Units.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unit_equalto") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "unit_equalto"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unit_equalto")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("rate_unitequalto") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "rate_unitequalto"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("rate_unitequalto")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MaxRate_unitequalto") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "MaxRate_unitequalto"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MaxRate_unitequalto")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax2_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "tax2_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax2_percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax2_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "tax2_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("tax2_value")))
                Col_count = Col_count + 1
            End If
            ' Wht1_percent and Wht1_Value are handled separately from WHT_percent and WHT_value
            ' further down. Each pair has its own mapping columns and its own place in the insert.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Wht1_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Wht1_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Wht1_percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Wht1_Value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Wht1_Value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Wht1_Value")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("OutQty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "OutQty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("OutQty")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Disc_Rationalized") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Disc_Rationalized"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Disc_Rationalized")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Freight_Rationalized") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Freight_Rationalized"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Freight_Rationalized")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AvgCosting_Done") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "AvgCosting_Done"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AvgCosting_Done")))
                Col_count = Col_count + 1
            End If
            ' Order_SaleTaxdId is stored as given. A sheet value that refers to no saletax_d row
            ' is still inserted by this method.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Order_SaleTaxdId") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Order_SaleTaxdId"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Order_SaleTaxdId")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MinRate") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "MinRate"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MinRate")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MinRate_unitequalto") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "MinRate_unitequalto"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MinRate_unitequalto")))
                Col_count = Col_count + 1
            End If
            ' Trans_Type goes through the numeric path, so the sheet must hold the numeric code. A
            ' text label in this column is passed to MyConvertToDecimal like any other cell.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Trans_Type") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Trans_Type"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Trans_Type")))
                Col_count = Col_count + 1
            End If
            ' TempSaletaxD_Id and Qty_type are numeric fields read from their own mapped sheet
            ' columns, with no lookup against other tables.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TempSaletaxD_Id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TempSaletaxD_Id"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TempSaletaxD_Id")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty_type") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Qty_type"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty_type")))
                Col_count = Col_count + 1
            End If
            ' grouptag takes the numeric path, unlike scancode just below, which keeps its cell as
            ' quoted text.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("grouptag") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "grouptag"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("grouptag")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("scancode") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "scancode"
                ' scancode is stored as text, so leading zeros and letters in the cell are kept.
                ' The same 255-character cut as the other text fields applies.
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("scancode")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            ' Amount is read as given and is not checked against qty times rate. The same holds
            ' for the AfterValueAddition and AfterSellingExpAddition totals that follow.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Amount") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Amount"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Amount")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("ValueAdded") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "ValueAdded"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("ValueAdded")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RateAfterValueAddition") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "RateAfterValueAddition"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RateAfterValueAddition")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AmountAfterValueAddition") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "AmountAfterValueAddition"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AmountAfterValueAddition")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("SellingExpAdded") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "SellingExpAdded"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("SellingExpAdded")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RateAfterSellingExpAddition") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "RateAfterSellingExpAddition"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RateAfterSellingExpAddition")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AmountAfterSellingExpAddition") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "AmountAfterSellingExpAddition"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AmountAfterSellingExpAddition")))
                Col_count = Col_count + 1
            End If
            ' Transportation_rationalized, like the other _Rationalized fields, is a stored number
            ' copied from the sheet. This method does not spread any amount across lines.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Transportation_rationalized") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Transportation_rationalized"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Transportation_rationalized")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty3") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Qty3"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty3")))
                Col_count = Col_count + 1
            End If
            ' Contract_Id and QtyInHand are numeric columns copied from the sheet. QtyInHand is
            ' not read from stock.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Contract_Id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Contract_Id"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Contract_Id")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("QtyInHand") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "QtyInHand"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("QtyInHand")))
                Col_count = Col_count + 1
            End If
            ' Line_Remarks2 follows the same text path as Line_Remarks, including the
            ' 255-character cut and the backtick swap.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Line_Remarks2") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Line_Remarks2"
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Line_Remarks2")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc2_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "disc2_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc2_percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc2_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "disc2_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("disc2_value")))
                Col_count = Col_count + 1
            End If
            ' commission_percent, commission_value and TotalAfter_Commission each come from their
            ' own columns, so the stored total is the sheet's figure and not the sum of the other
            ' two.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("commission_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "commission_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("commission_percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("commission_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "commission_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("commission_value")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_Commission") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TotalAfter_Commission"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_Commission")))
                Col_count = Col_count + 1
            End If
            ' The two sets of shipping fields, one plain and one ending in 1, are mapped
            ' separately. One sheet can feed both sets, or only one.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Shipping_Charges") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Shipping_Charges"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Shipping_Charges")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "GstShipping_Percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "GstShipping_Value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Value")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_ShippingGST") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TotalAfter_ShippingGST"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_ShippingGST")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Shipping_Charges1") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Shipping_Charges1"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Shipping_Charges1")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Percent1") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "GstShipping_Percent1"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Percent1")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Value1") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "GstShipping_Value1"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("GstShipping_Value1")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_ShippingGST1") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TotalAfter_ShippingGST1"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_ShippingGST1")))
                Col_count = Col_count + 1
            End If
            ' VAT_percent, VAT_value and TotalAfter_VatWht are copied from the sheet as numbers.
            ' Nothing in this method applies a VAT rate to the amount.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("VAT_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "VAT_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("VAT_percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("VAT_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "VAT_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("VAT_value")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WHT_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "WHT_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WHT_percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WHT_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "WHT_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WHT_value")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_VatWht") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TotalAfter_VatWht"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_VatWht")))
                Col_count = Col_count + 1
            End If
            ' IBFT_percent, IBFT_value and TotalAfter_Ibft follow the same numeric pattern, with
            ' each one mapped on its own.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("IBFT_percent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "IBFT_percent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("IBFT_percent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("IBFT_value") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "IBFT_value"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("IBFT_value")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_Ibft") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TotalAfter_Ibft"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalAfter_Ibft")))
                Col_count = Col_count + 1
            End If
            ' TaxMethod_Id is stored as the sheet's number. It does not go through
            ' Insert_Into_Customer_Type the way the size or location cells do.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TaxMethod_Id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TaxMethod_Id"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TaxMethod_Id")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("QtyIMEI_Id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "QtyIMEI_Id"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("QtyIMEI_Id")))
                Col_count = Col_count + 1
            End If
            ' Carry and Zakat are numeric. Their unit columns, carry_unitid and zakat_unitid, take
            ' the shared "Each" unit_Id further down.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Carry") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Carry"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Carry")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Zakat") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Zakat"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Zakat")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty_CPL") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Qty_CPL"
                ' Qty_CPL goes through the text path, not the decimal one. Its value is quoted,
                ' and the 255-character limit applies, unlike the other quantity fields.
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty_CPL")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            ' chamber is numeric, while seal a few fields later is quoted text, so a seal number
            ' with leading zeros keeps them and a chamber value does not go through the text path.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("chamber") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "chamber"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("chamber")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("qty_ambient") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "qty_ambient"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("qty_ambient")))
                Col_count = Col_count + 1
            End If
            ' seal uses the text path, so it is escaped, quoted and cut to 255 characters like the
            ' other text fields.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("seal") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "seal"
                Col(1, Col_count) = "'" & MySqlHelper.EscapeString(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("seal")) & "", "'", "`"), 1, 255)) & "'"
                Col_count = Col_count + 1
            End If
            ' The loading and unloading measurements are separate numeric columns. None is
            ' computed from another, so for example unloading_qty_at85 is stored as the sheet
            ' gives it.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_temperature") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "loading_temperature"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_temperature")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_density") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "loading_density"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_density")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_refdip") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "loading_refdip"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_refdip")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_productdip") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "loading_productdip"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("loading_productdip")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_temperature") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "unloading_temperature"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_temperature")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_density") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "unloading_density"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_density")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_productdip") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "unloading_productdip"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_productdip")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_qty_ambient") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "unloading_qty_ambient"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_qty_ambient")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_qty_at85") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "unloading_qty_at85"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unloading_qty_at85")))
                Col_count = Col_count + 1
            End If
            ' shortExcess_qty_ambient and shortExcess_qty_at85 are read from the sheet rather than
            ' derived from the loading and unloading quantities.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("shortExcess_qty_ambient") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "shortExcess_qty_ambient"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("shortExcess_qty_ambient")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("shortExcess_qty_at85") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "shortExcess_qty_at85"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("shortExcess_qty_at85")))
                Col_count = Col_count + 1
            End If
            ' Against_VoucherTypeId and Against_mId are stored as plain numbers from the sheet.
            ' They are not resolved through any lookup helper.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Against_VoucherTypeId") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Against_VoucherTypeId"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Against_VoucherTypeId")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Against_mId") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Against_mId"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Against_mId")))
                Col_count = Col_count + 1
            End If
            ' Job_Qty, Checked_Qty and Bal_Qty are independent numeric columns. Bal_Qty is
            ' separate from the earlier balqty field and has its own mapping column.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Job_Qty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Job_Qty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Job_Qty")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Checked_Qty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Checked_Qty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Checked_Qty")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Bal_Qty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Bal_Qty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Bal_Qty")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AgainstQty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "AgainstQty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AgainstQty")))
                Col_count = Col_count + 1
            End If
            ' WastageQty and WastagePercent are both copied as given. Their unit column,
            ' WastageQtyUnit_id, gets the item's "Each" unit below.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WastageQty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "WastageQty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WastageQty")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WastagePercent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "WastagePercent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WastagePercent")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AgainstQty_unitequalto") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "AgainstQty_unitequalto"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AgainstQty_unitequalto")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WastageQty_unitequalto") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "WastageQty_unitequalto"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WastageQty_unitequalto")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RaiseQty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "RaiseQty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RaiseQty")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RaisePercent") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "RaisePercent"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RaisePercent")))
                Col_count = Col_count + 1
            End If
            ' TotalQty is a mapped sheet value and is not summed from other quantities.
            ' TotalQtyUnit_id further down takes unit_Id.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalQty") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TotalQty"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalQty")))
                Col_count = Col_count + 1
            End If
            ' Last_Rate is numeric, while Last_Date a few lines below goes through the date path
            ' and throws on a cell CDate cannot parse.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Last_Rate") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Last_Rate"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Last_Rate")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty4") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Qty4"
                Col(1, Col_count) = MyConvertToDecimal(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Qty4")))
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Last_Date") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Last_Date"
                ' Last_Date follows the Attrib1 date path. An empty or non-date cell makes CDate
                ' throw, and the rest of the invoice lines are then not inserted.
                Col(1, Col_count) = "'" & MySqlDateTime(CDate(Mid(Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Last_Date")), "'", "`"), 1, 255))) & "'"
                Col_count = Col_count + 1
            End If
            ' Size, colour, location, destination location and currency always add a column to the
            ' insert, whatever the mapping says. When a field is mapped, its cell goes through
            ' Insert_Into_Customer_Type with that field's voucher type, after single quotes are
            ' swapped for backticks. When it is not mapped, the postable default entry is looked
            ' up instead, and 0 is used if there is none.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Size_Id") <> 999 Then
                ' The cell text, with quotes already swapped for backticks, is passed to
                ' Insert_Into_Customer_Type with the size voucher type and the argument 1. The
                ' Long it returns becomes the stored Size_Id.
                Dim Size_Id As Long = Insert_Into_Customer_Type(ExtraSize_VoucherTypeId, Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Size_Id")), "'", "`"), 1)
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Size_Id"
                ' The Long id is stored as text in Col and enters the insert unquoted, like the
                ' numeric fields.
                Col(1, Col_count) = Size_Id
                Col_count = Col_count + 1
            Else
                ' The variable is named Extra_Color_Ds, but this query is filtered by
                ' ExtraSize_VoucherTypeId, so it returns the default size entry. Only rows with
                ' defa=1 and ispostable=1 count. The first one returned is taken, so several
                ' defaults for one voucher type leave the choice to the database row order.
                Dim Extra_Color_Ds As DataSet = MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & ExtraSize_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                ' Checking Rows.Count before reading Rows(0) is what keeps a voucher type with no
                ' default entry from throwing here. That case drops to the 0 branch instead.
                If Extra_Color_Ds.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "Size_Id"
                    ' Item(0) is customertype_id, the only column the query selects.
                    Col(1, Col_count) = Extra_Color_Ds.Tables(0).Rows(0).Item(0)
                    Col_count = Col_count + 1
                Else
                    ' This Else branch and the matching one in each lookup block below add the
                    ' same column name as the success branch, so the insert always has exactly one
                    ' Size_Id column.
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "Size_Id"
                    ' The fallback to 0 means a voucher type with no default still yields a
                    ' saletax_d row. The row is inserted with Size_Id 0 and is not skipped.
                    Col(1, Col_count) = 0
                    Col_count = Col_count + 1
                End If
            End If
            ' The colour lookup uses ExtraColor_VoucherTypeId, taken from the item voucher
            ' settings above, and falls back to the default entry in the same way as size.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Color_Id") <> 999 Then
                ' Colour cells resolve against ExtraColor_VoucherTypeId. When no settings row
                ' matched at the start, that id is 0 and the call receives 0 as its voucher type.
                Dim Color_Id As Long = Insert_Into_Customer_Type(ExtraColor_VoucherTypeId, Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("Color_Id")), "'", "`"), 1)
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "Color_Id"
                Col(1, Col_count) = Color_Id
                Col_count = Col_count + 1
            Else
                ' This Extra_Color_Ds is declared inside its own Else block, so it does not clash
                ' with the one in the size block. Each is a separate local that lives only within
                ' its block.
                Dim Extra_Color_Ds As DataSet = MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & ExtraColor_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If Extra_Color_Ds.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "Color_Id"
                    Col(1, Col_count) = Extra_Color_Ds.Tables(0).Rows(0).Item(0)
                    Col_count = Col_count + 1
                Else
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "Color_Id"
                    ' With no default colour entry, Color_Id is written as 0, so the line is still
                    ' inserted.
                    Col(1, Col_count) = 0
                    Col_count = Col_count + 1
                End If
            End If
            ' The source location comes from Location_VoucherTypeId, and its default is looked up
            ' with the same defa/ispostable rule.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("locationD_id") <> 999 Then
                ' The location cell is resolved with Location_VoucherTypeId from the arguments,
                ' not from the voucher settings, so the caller decides which list source locations
                ' come from.
                Dim Sale_LocationD_Id As Long = Insert_Into_Customer_Type(Location_VoucherTypeId, Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("locationD_id")), "'", "`"), 1)
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "locationD_id"
                Col(1, Col_count) = Sale_LocationD_Id
                Col_count = Col_count + 1
            Else
                ' The location default query filters on the combo box company and fiscal year, the
                ' same as the size and colour defaults, not on Company_Id and FiscalYear_id.
                Dim Extra_Location_Ds As DataSet = MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & Location_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If Extra_Location_Ds.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "locationD_id"
                    Col(1, Col_count) = Extra_Location_Ds.Tables(0).Rows(0).Item(0)
                    Col_count = Col_count + 1
                Else
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "locationD_id"
                    ' Without a postable default, locationD_id falls back to 0, as the other
                    ' lookup columns do.
                    Col(1, Col_count) = 0
                    Col_count = Col_count + 1
                End If
            End If

            ' The destination location uses LocationTo_VoucherTypeId, which is kept separate from
            ' the source location so the two can point at different lists.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("locationDto_id") <> 999 Then
                ' When the caller passes the same voucher type for both location arguments, the
                ' source and destination cells resolve against one list. Different arguments keep
                ' them apart.
                Dim Sale_LocationDto_Id As Long = Insert_Into_Customer_Type(LocationTo_VoucherTypeId, Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("locationDto_id")), "'", "`"), 1)
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "locationDto_id"
                Col(1, Col_count) = Sale_LocationDto_Id
                Col_count = Col_count + 1
            Else
                ' The destination default follows the same defa=1 and ispostable=1 rule. The first
                ' returned row wins when more than one matches.
                Dim Extra_LocationTo_Ds As DataSet = MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & LocationTo_VoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If Extra_LocationTo_Ds.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "locationDto_id"
                    Col(1, Col_count) = Extra_LocationTo_Ds.Tables(0).Rows(0).Item(0)
                    Col_count = Col_count + 1
                Else
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "locationDto_id"
                    Col(1, Col_count) = 0
                    Col_count = Col_count + 1
                End If
            End If

            ' The rate currency is resolved against CurrencyVoucherType_Id. The same id is also
            ' passed to Insert_Into_Units below.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RateCurrency_Id") <> 999 Then
                ' The currency cell is resolved against CurrencyVoucherType_Id. The same argument
                ' is later passed to Insert_Into_Units, so the currency list and the unit call
                ' share one voucher type.
                Dim RateCurrency_Id As Long = Insert_Into_Customer_Type(CurrencyVoucherType_Id, Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RateCurrency_Id")), "'", "`"), 1)
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "RateCurrency_Id"
                Col(1, Col_count) = RateCurrency_Id
                Col_count = Col_count + 1
            Else
                ' If RateCurrency_Id is not mapped, the default currency for that voucher type is
                ' used, or 0 if there is none. The insert always carries a RateCurrency_Id column.
                Dim Extra_RateCurrency_Ds As DataSet = MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & CurrencyVoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If Extra_RateCurrency_Ds.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "RateCurrency_Id"
                    Col(1, Col_count) = Extra_RateCurrency_Ds.Tables(0).Rows(0).Item(0)
                    Col_count = Col_count + 1
                Else
                    ReDim Preserve Col(1, Col_count)
                    Col(0, Col_count) = "RateCurrency_Id"
                    ' The 0 fallback means a currency voucher type with no default still produces
                    ' a line.
                    Col(1, Col_count) = 0
                    Col_count = Col_count + 1
                End If
            End If
            ' Insert_Into_Items receives the item cell read through the item_id mapping; with
            ' item_id not mapped (999) the line has no item and Item_Id stays 0. The unit lookup
            ' two steps down takes Item_Id as its first argument, so keep this call ahead of
            ' Insert_Into_Units.
            Dim Item_Id As Long = If(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("item_id") <> 999, Insert_Into_Items(Item_VoucherTypeId, Replace(ExtraSaletaxD_Ds.Tables(0).Rows(i).Item(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("item_id")), "'", "`")), 0)
            ' The item column is only written when it is mapped.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("item_id") <> 999 Then
                ' With item_id not mapped, no item_id column is added. Col_count then grows only
                ' through any mapped unit columns that follow.
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "item_id"
                ' Item_Id is the Long returned by Insert_Into_Items, stored as text and written
                ' unquoted.
                Col(1, Col_count) = Item_Id
                Col_count = Col_count + 1
            End If

            ' The unit is resolved per item with the fixed name "Each" and the constant arguments
            ' shown, so it never comes from the sheet (a line without an item has unit 0). The one
            ' unit_Id produced here goes into every mapped unit column below.
            Dim unit_Id As Long = If(ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("item_id") <> 999, Insert_Into_Units(Item_Id, "Each", 1, CurrencyVoucherType_Id, 0, 0, 0, 0, 1, 0, 1, 0, 0, 0, 1), 0)
            ' unit_id goes into the insert only when it is mapped. Its value is the unit_Id
            ' resolved just above and never a sheet cell, even though the mapping says otherwise.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("unit_id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "unit_id"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            ' The rate, price-limit, carry, zakat, against, wastage, raise and total unit columns
            ' never read the sheet. Each mapped one receives the same "Each" unit_Id.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("rate_unitid") <> 999 Then
                ' rate_unitid reuses unit_Id. With item_id not mapped this is 0, so every mapped
                ' unit column on such a line holds 0.
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "rate_unitid"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            ' MaxRate_unitid and MinRate_unitid get the same unit as rate_unitid. All three unit
            ' ids are always equal on one line.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MaxRate_unitid") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "MaxRate_unitid"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("MinRate_unitid") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "MinRate_unitid"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            ' carry_unitid receives unit_Id whenever it is mapped, whatever the mapping number is.
            ' Only the test against 999 matters for these unit columns.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("carry_unitid") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "carry_unitid"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("zakat_unitid") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "zakat_unitid"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            ' AgainstQtyUnit_id, WastageQtyUnit_id, RaiseQtyUnit_id and TotalQtyUnit_id all take
            ' the shared unit_Id, so a line cannot give these quantities different units.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("AgainstQtyUnit_id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "AgainstQtyUnit_id"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("WastageQtyUnit_id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "WastageQtyUnit_id"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("RaiseQtyUnit_id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "RaiseQtyUnit_id"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            ' TotalQtyUnit_id is the last pair added. After it Col_count equals the number of
            ' names and values to join.
            If ColumnVtypeItemD_Ds.Tables(0).Rows(0).Item("TotalQtyUnit_id") <> 999 Then
                ReDim Preserve Col(1, Col_count)
                Col(0, Col_count) = "TotalQtyUnit_id"
                Col(1, Col_count) = unit_Id
                Col_count = Col_count + 1
            End If
            ' The loop turns row 1 of Col into one parenthesised tuple, in insertion order. Text
            ' values already carry their quotes, while numbers and ids go in bare. For example,
            ' saletaxm_id 12 and qty 5 give "(12,5)".
            Dim ColumnsList As String = "("
            ' The bound Col_count - 1 covers exactly the filled pairs. With Col_count 6 the loop
            ' reads indexes 0 through 5.
            For j As Integer = 0 To Col_count - 1
                ' The test against "(" only works because the first value is never empty.
                ' saletaxm_id always sits at index 0, so every later value gets a comma in front.
                ColumnsList = ColumnsList & IIf(ColumnsList = "(", "", ",") & Col(1, j)
            Next
            ' After the closing bracket ColumnsList is a complete tuple such as "(12,5,0,0,0,0)"
            ' for a line with only qty mapped and no defaults found.
            ColumnsList = ColumnsList & ")"
            ' Values is reset for each spreadsheet row at the top of the loop. It therefore only
            ' ever holds this one tuple, and each Excel line becomes its own single-row insert.
            Values = Values & IIf(Values = "", "", ",") & ColumnsList
            ' Fields is built here from the same Col_count as the values, so the name list and the
            ' value tuple always have the same number of entries.
            If Len(Values) > 0 Then
                ' Field names are joined in the same index order as the values, which keeps each
                ' name aligned with its value. Continuing the example, the statement becomes
                ' "insert into saletax_d (saletaxm_id,qty) values (12,5)".
                For K As Integer = 0 To Col_count - 1
                    ' Names come from row 0 in the same index order as the values from row 1, so
                    ' name K always matches value K in the statement.
                    Fields = Fields & IIf(Fields = "", "", ",") & Col(0, K)
                Next
                ' Each sheet line is sent as its own insert through ExecuteQuery. Within this
                ' method nothing groups the lines of one invoice into a single statement.
                ExecuteQuery("insert into saletax_d (" & Fields & ") values " & Values)
            End If
            ' Col is recreated at the top of the next pass anyway. Erasing it here only releases
            ' this line's pairs a little sooner.
            Erase Col
        Next
        ' The adapter already closed the connection after Fill, so calling Close again here has no
        ' further effect.
        ExtraSaletaxD_excelConnection.Close()
    End Sub

End Class
