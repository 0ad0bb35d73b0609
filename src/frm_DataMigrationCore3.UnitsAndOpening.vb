' Writes migrated item data into the database as plain SQL insert statements: opening balances
' into items_opening, units of measure into items_unit and barcodes into items_unit_scancodes.
' Each insert method takes a key from NextAvailableID and records every column in a 4-by-n string
' array as a name, an opening quote, a value and a closing quote. It then joins that array into
' one column list and one value tuple and passes the statement to ExecuteQuery. Text values go
' through SqlText and are wrapped in quotes, while numbers are written bare. Each method returns
' the key it found or created, so a caller can pass a unit id from Insert_Into_Units or
' Get_from_Units on to the opening-balance and scancode inserts.
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

#Region "INSERT INTO TABLES"

    ''' <summary>
    ''' Turns any value into SQL literal text by joining it to an empty string, so Nothing becomes
    ''' an empty string, then doubles each backslash and each single quote. For example O'Neil\2
    ''' comes back as O''Neil\\2. The result has no surrounding quotes; callers add those
    ''' themselves.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim text As String = "" & value
        Return text.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns the itemunit_id of the item's level 1 unit with this name, or 0 when no row matches.
    ''' item_id is untyped and is put into the SQL without quotes, so it must hold a number, while
    ''' unit_name is escaped through SqlText. When several rows match, the first row the database
    ''' returns is used, because the query has no ordering.
    ''' </summary>
    Private Function Get_from_Units(ByVal item_id, ByVal unit_name) As Int64
        Dim DS As DataSet = MyDataSet("select itemunit_id from items_unit where level=1 and uom_name='" & SqlText(unit_name) & "' and item_id=" & item_id, "items_unit")
        If DS.Tables(0).Rows.Count > 0 Then
            Return (DS.Tables(0).Rows(0).Item(0))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Inserts one items_opening row and returns the key it generated. Each parameter maps onto the
    ''' column with the same name, in the order the cmd rows are added below. The string parameters
    ''' are quoted and escaped, and all others are written as bare numbers.
    ''' </summary>
    Private Function Insert_Into_OpeningBal(ByVal item_id As Long, ByVal qty As Decimal, ByVal unit_id As Long, ByVal rate As Decimal, ByVal rate_UnitId As Long, ByVal seq_id As Long, ByVal cost As Decimal, ByVal balqty As Decimal, ByVal Serial As String, ByVal Attrib1 As String, ByVal Attrib2 As String, ByVal Attrib3 As String, ByVal Attrib4 As String, ByVal Attrib5 As String, ByVal RateCurrency_Id As Long, ByVal Location_Id As Long, ByVal unit_equalto As Decimal, ByVal rate_Unitequalto As Decimal, ByVal OutQty As Decimal, ByVal Tag_Id As Long, ByVal Amount As Decimal, ByVal detail As String) As Long
        Dim sql_Common_predrow As String = "", sql_Common_predrow_values As String = ""
        Dim str1 As String = "", str2 As String = ""
        Dim Max_RowNum As Int32, cmd As String(,)

        str1 = "" : str2 = ""
        sql_Common_predrow = "" : sql_Common_predrow_values = ""

        ' cmd is indexed (part, row): part 0 is the column name, part 1 the text before the value,
        ' part 2 the value and part 3 the text after it. Rows are kept in the last dimension
        ' because ReDim Preserve can only resize the last dimension of an array.
        ReDim cmd(-1, -1)
        Max_RowNum = 0


        ' The key is fetched before the insert and written as the first column, so the same number
        ' can be returned without reading the row back.
        Dim itemsopening_id As Long
        'generating last id
        itemsopening_id = NextAvailableID("items_opening", "itemsopening_id", "")

        'Inserting data into predrow table for insert
        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "itemsopening_id"
        cmd(1, Max_RowNum) = ""
        ' cmd is a String array, so numeric arguments are stored here through implicit conversion
        ' to text and are later written without quotes.
        cmd(2, Max_RowNum) = itemsopening_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "item_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = item_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "qty"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = qty
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "unit_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = unit_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "rate"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = rate
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "rate_UnitId"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = rate_UnitId
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "seq_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = seq_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "cost"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = cost
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "balqty"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = balqty
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Serial"
        ' Text columns get a single quote on each side around an escaped body, so a serial of A'1
        ' appears in the tuple as 'A''1'.
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(Serial)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Attrib1"
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(Attrib1)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Attrib2"
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(Attrib2)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Attrib3"
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(Attrib3)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Attrib4"
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(Attrib4)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Attrib5"
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(Attrib5)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "RateCurrency_Id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = RateCurrency_Id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1


        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Location_Id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = Location_Id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1


        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "unit_equalto"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = unit_equalto
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1


        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "rate_Unitequalto"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = rate_Unitequalto
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1


        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "OutQty"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = OutQty
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Tag_Id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = Tag_Id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1


        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "Amount"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = Amount
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "detail"
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(detail)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1


        ' Joins the column names with commas, giving itemsopening_id,item_id,qty,... The
        ' empty-string test leaves out the comma before the first name.
        For i = 0 To Max_RowNum - 1
            str1 = str1 & IIf(str1 = "", "", ",") & cmd(0, i)
        Next
        sql_Common_predrow = "("
        For i = 0 To Max_RowNum - 1
            ' Builds the value tuple the same way, and the test against "(" skips the comma only
            ' before the first value. This relies on the first value, the generated key, never
            ' being empty text. With qty 5 and rate 2.5 the tuple begins (key,item,5,unit,2.5,...
            sql_Common_predrow = sql_Common_predrow & IIf(sql_Common_predrow = "(", "", ",") & cmd(1, i) & cmd(2, i) & cmd(3, i)
        Next
        sql_Common_predrow = sql_Common_predrow & ")"

        ' This list could hold several comma-separated tuples for a multi-row insert, but here it
        ' receives only the single tuple built above.
        sql_Common_predrow_values = sql_Common_predrow_values & IIf(sql_Common_predrow_values = "", "", ",") & sql_Common_predrow
        If Len(sql_Common_predrow_values) > 0 Then
            ' The column list and the tuple line up because both loops walk cmd from row 0 upward.
            ' Adding a column therefore only needs one more cmd row.
            ExecuteQuery("insert into items_opening (" & str1 & ") values " & sql_Common_predrow_values)
        End If
        cmd = Nothing


        Return itemsopening_id
    End Function

    ''' <summary>
    ''' If a unit with this item and name already exists, returns its itemunit_id without inserting
    ''' anything. Otherwise inserts a new items_unit row and returns the generated key. Calling it
    ''' twice with the same item and name gives the same id and leaves one row.
    ''' </summary>
    Private Function Insert_Into_Units(ByVal item_id As Long, ByVal uom_name As String, ByVal multiplier As Integer, ByVal currency_id As Long, ByVal retail_price As Decimal, ByVal discounted_price As Decimal, ByVal min_price As Decimal, ByVal cost_price As Decimal, ByVal level As Integer, ByVal weight As Decimal, ByVal packing As Decimal, ByVal ReOrder_Qty As Decimal, ByVal weight_tare As Decimal, ByVal weight_net As Decimal, ByVal kg_ratio As Decimal) As Int64
        ' Unlike Get_from_Units, this lookup ignores level. A name already used at level 2
        ' therefore blocks a new row with that name, and the existing level 2 id is returned
        ' instead.
        Dim DS As DataSet = MyDataSet("select itemunit_id from items_unit where item_id=" & item_id & " and uom_name='" & SqlText(uom_name) & "'", "items_unit")
        If DS.Tables(0).Rows.Count > 0 Then
            Return (DS.Tables(0).Rows(0)("itemunit_id"))
        End If

        Dim sql_Common_predrow As String = "", sql_Common_predrow_values As String = ""
        Dim str1 As String = "", str2 As String = ""
        Dim Max_RowNum As Int32, cmd As String(,)

        str1 = "" : str2 = ""
        sql_Common_predrow = "" : sql_Common_predrow_values = ""

        ' Same (part, row) layout as in Insert_Into_OpeningBal, with the generated key again
        ' placed first.
        ReDim cmd(-1, -1)
        Max_RowNum = 0

        Dim itemunit_id As Long
        'generating last id
        itemunit_id = NextAvailableID("items_unit", "itemunit_id", "")

        'Inserting data into predrow table for insert
        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "itemunit_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = itemunit_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "item_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = item_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "uom_name"
        cmd(1, Max_RowNum) = "'"
        cmd(2, Max_RowNum) = SqlText(uom_name)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "multiplier"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = multiplier
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        ' head_itemunitid is always written as 0, because no parameter feeds it.
        cmd(0, Max_RowNum) = "head_itemunitid"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = 0
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "currency_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = currency_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "retail_price"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = retail_price
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "discounted_price"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = discounted_price
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "min_price"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = min_price
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "cost_price"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = cost_price
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "level"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = level
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "weight"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = weight
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "packing"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = packing
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "ReOrder_Qty"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = ReOrder_Qty
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "weight_tare"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = weight_tare
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "weight_net"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = weight_net
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "kg_ratio"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = kg_ratio
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ' Produces itemunit_id,item_id,uom_name,multiplier,head_itemunitid,... in the same order
        ' as the tuple built next.
        For i = 0 To Max_RowNum - 1
            str1 = str1 & IIf(str1 = "", "", ",") & cmd(0, i)
        Next
        sql_Common_predrow = "("
        For i = 0 To Max_RowNum - 1
            ' Only uom_name is quoted here, so a unit named Box appears as 'Box' and every other
            ' value is a bare number.
            sql_Common_predrow = sql_Common_predrow & IIf(sql_Common_predrow = "(", "", ",") & cmd(1, i) & cmd(2, i) & cmd(3, i)
        Next
        sql_Common_predrow = sql_Common_predrow & ")"

        sql_Common_predrow_values = sql_Common_predrow_values & IIf(sql_Common_predrow_values = "", "", ",") & sql_Common_predrow
        If Len(sql_Common_predrow_values) > 0 Then
            ExecuteQuery("insert into items_unit (" & str1 & ") values " & sql_Common_predrow_values)
        End If
        cmd = Nothing

        ' Only the new-row path reaches this point, because the existing-row case already returned
        ' after the lookup.
        Return itemunit_id
    End Function

    ''' <summary>
    ''' Adds one barcode row for a unit and returns the new itemunitscancode_id. There is no lookup
    ''' first, so each call inserts a new row even when the same code is already stored for that
    ''' unit.
    ''' </summary>
    Private Function Insert_Into_UnitScancodes(ByVal itemunit_id As Long, ByVal scancode As String) As Int64
        Dim sql_Common_predrow As String = "", sql_Common_predrow_values As String = ""
        Dim str1 As String = "", str2 As String = ""
        Dim Max_RowNum As Int32, cmd As String(,)

        str1 = "" : str2 = ""
        sql_Common_predrow = "" : sql_Common_predrow_values = ""

        ReDim cmd(-1, -1)
        Max_RowNum = 0

        Dim itemunitscancode_id As Long
        'generating last id
        itemunitscancode_id = NextAvailableID("items_unit_scancodes", "itemunitscancode_id", "")

        'Inserting data into predrow table for insert
        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "itemunitscancode_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = itemunitscancode_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "itemunit_id"
        cmd(1, Max_RowNum) = ""
        cmd(2, Max_RowNum) = itemunit_id
        cmd(3, Max_RowNum) = ""
        Max_RowNum = Max_RowNum + 1

        ReDim Preserve cmd(3, Max_RowNum)
        cmd(0, Max_RowNum) = "scancode"
        cmd(1, Max_RowNum) = "'"
        ' The scancode is stored as quoted text, so leading zeros such as 0012 are kept.
        cmd(2, Max_RowNum) = SqlText(scancode)
        cmd(3, Max_RowNum) = "'"
        Max_RowNum = Max_RowNum + 1


        For i = 0 To Max_RowNum - 1
            str1 = str1 & IIf(str1 = "", "", ",") & cmd(0, i)
        Next
        sql_Common_predrow = "("
        For i = 0 To Max_RowNum - 1
            sql_Common_predrow = sql_Common_predrow & IIf(sql_Common_predrow = "(", "", ",") & cmd(1, i) & cmd(2, i) & cmd(3, i)
        Next
        sql_Common_predrow = sql_Common_predrow & ")"

        sql_Common_predrow_values = sql_Common_predrow_values & IIf(sql_Common_predrow_values = "", "", ",") & sql_Common_predrow
        If Len(sql_Common_predrow_values) > 0 Then
            ' Runs insert into items_unit_scancodes (itemunitscancode_id,itemunit_id,scancode)
            ' values (key,unit,'code').
            ExecuteQuery("insert into items_unit_scancodes (" & str1 & ") values " & sql_Common_predrow_values)
        End If
        cmd = Nothing


        Return itemunitscancode_id
    End Function

#End Region

End Class
