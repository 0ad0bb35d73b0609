' Looks up or creates rows in the items, customer_type and coa tables, all scoped to one company
' and fiscal year. Both insert functions first search for a row with the same name, voucher type,
' company and fiscal year, and return its id if one is found. Otherwise they collect column name,
' opening quote, value and closing quote in a string array, then join it into a single INSERT run
' through Common.ExecuteQuery. The insert functions take company and fiscal year from Cmb_Company
' and Cmb_FiscalYear, while get_from_Coa uses Common.Company_Id and Common.FiscalYear_id.
' Insert_Into_Customer_Type can call itself once to create a non-postable parent head before
' inserting the requested row.
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If an item with this name already exists, its stored item_id is returned and no row is
    ''' written. Otherwise the row is inserted using the caller's Item_id as given, because no id is
    ''' generated here, and that same Item_id is returned.
    ''' </summary>
    Private Function Insert_Into_ItemsHead(ByVal TargetVoucherType_Id As Integer, ByVal ItemHead_Name As String, ByVal Item_id As Long, ByVal item_coaid As Long, ByVal itemscategory_id As Long, ByVal ValuationMethod_Id As Long, ByVal Brand_Id As Long, ByVal Origin_Id As Long, ByVal Group1_Id As Long, ByVal Group2_Id As Long, ByVal Size_Id As Long) As Long
        ' The name is passed through SqlText both here and in the INSERT, so the duplicate check
        ' compares the same text that gets stored. Only the first matching row is used.
        Dim dsExist As DataSet = Common.MyDataSet("select * from items where item_name='" & SqlText(ItemHead_Name) & "' and vouchertype_id=" & TargetVoucherType_Id & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "items")
        If dsExist.Tables(0).Rows.Count > 0 Then
            Return dsExist.Tables(0).Rows(0)("item_id")
        End If


        Dim VoucherColumn As String = ""
        Dim VoucherValues As String = ""
        Dim ClauseString As String = ""
        Dim ClauseStringValues As String = ""
        ' Column layout: index 0 is the column name, 1 the opening quote, 2 the value and 3 the
        ' closing quote, and the second index runs over columns. ReDim Preserve can only resize
        ' the last dimension, so the array has to grow along the column index.
        Dim DynamicArray(,) As String = {}
        Dim arrayIndex As Integer = 0
        'add this in every function
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "item_id"
        DynamicArray(1, arrayIndex) = ""
        ' Numeric arguments are stored as strings through implicit conversion and are written into
        ' the SQL as they are.
        DynamicArray(2, arrayIndex) = Item_id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "VoucherType_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = TargetVoucherType_Id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "FiscalYear_id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Cmb_FiscalYear.SelectedValue
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Companies_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Cmb_Company.SelectedValue
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Display_id"
        DynamicArray(1, arrayIndex) = ""
        ' Display_id is numbered separately for each voucher type, fiscal year and company, using
        ' the same filter as the duplicate check.
        DynamicArray(2, arrayIndex) = Common.NextAvailableID("items", "display_id", "where VoucherType_Id=" & TargetVoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue)
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "active"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = 1
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Owner_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Common.CurrentUser_Id
        DynamicArray(3, arrayIndex) = ""


        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "item_name"
        ' Text columns get single-quote prefix and suffix entries, while numeric columns leave
        ' them empty, so a name "Bolt" is written as 'Bolt' and an id such as 42 as 42.
        DynamicArray(1, arrayIndex) = "'"
        DynamicArray(2, arrayIndex) = SqlText(ItemHead_Name)
        DynamicArray(3, arrayIndex) = "'"
        ' The increment sits here rather than before the next ReDim, but the rule stays the same:
        ' arrayIndex always points at the next free column slot.
        arrayIndex = arrayIndex + 1

        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "ispostable"
        DynamicArray(1, arrayIndex) = ""
        ' Item heads are always created with ispostable set to 0.
        DynamicArray(2, arrayIndex) = 0
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "item_coaid"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = item_coaid
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "itemscategory_id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = itemscategory_id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "ValuationMethod_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = ValuationMethod_Id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Brand_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Brand_Id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Origin_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Origin_Id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Group1_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Group1_Id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Group2_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Group2_Id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Size_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Size_Id
        DynamicArray(3, arrayIndex) = ""
        ' After this last increment arrayIndex equals the column count, 17 here, so both loops run
        ' from 0 to 16.
        arrayIndex = arrayIndex + 1
        For i As Integer = 0 To arrayIndex - 1
            ' A comma is added only once the list is non-empty, giving
            ' "item_id,VoucherType_Id,...,Size_Id".
            VoucherColumn = VoucherColumn & IIf(VoucherColumn = "", "", ",") & DynamicArray(0, i)
        Next
        ClauseString = "("
        For i As Integer = 0 To arrayIndex - 1
            ' ClauseString starts as "(", so the first value gets no leading comma, which yields a
            ' tuple such as (42,3,...,'Bolt',0,...).
            ClauseString = ClauseString & IIf(ClauseString = "(", "", ",") & DynamicArray(1, i) & DynamicArray(2, i) & DynamicArray(3, i)
        Next
        ClauseString += ")"
        ' The VALUES list can hold several tuples separated by commas, but this method builds
        ' exactly one.
        ClauseStringValues = ClauseStringValues & IIf(ClauseStringValues = "", "", ",") & ClauseString
        If Len(ClauseStringValues) > 0 Then
            Common.ExecuteQuery("insert into items (" & VoucherColumn & ") values " & ClauseStringValues)
        End If
        DynamicArray = Nothing
        ' The id returned is the argument, not a value read back from the table.
        Return Item_id
    End Function

    ''' <summary>
    ''' Returns the customertype_id of an existing row with this name, voucher type, company and
    ''' fiscal year. If none exists, it inserts a new row and returns the id taken from
    ''' Common.NextAvailableID. Ispostable defaults to 1.
    ''' </summary>
    Private Function Insert_Into_Customer_Type(ByVal Vouchertype_Id As Integer, _
                                               ByVal CustomerType_Name As String, _
                                               Optional ByVal Ispostable As Integer = 1) As Long

        Dim tblName As String = "customer_type"
        Dim ValueCondition As String = ""
        Dim RowCondition As String = ""
        Dim ColumnCondition As String = ""
        Dim ColumnConditionValues As String = ""
        Dim DynamicArray(,) As String = {}
        Dim arrayIndex As Integer = 0
        ' Despite its name, Headcoaid holds the new row's customertype_id, and it is the value
        ' returned.
        Dim Headcoaid As Long
        Dim vouchertypeid As Integer = Vouchertype_Id

        ' This table filters on company_id, whereas items uses companies_id.
        Dim dsExist As DataSet = Common.MyDataSet("select * from " & tblName & _
                                                  " where customertype_name='" & SqlText(CustomerType_Name) & _
                                                  "' and vouchertype_id=" & vouchertypeid & _
                                                  " and company_id=" & Cmb_Company.SelectedValue & _
                                                  " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, tblName)
        If dsExist.Tables(0).Rows.Count > 0 Then
            Return dsExist.Tables(0).Rows(0)("customertype_id")
        End If

        Dim DefaultHead As DataSet

        'add this in every function

        Headcoaid = Common.NextAvailableID("customer_type", "customertype_id", "")
        ' Slot 0 must stay customertype_id and slot 3 must stay Display_id, because the
        ' default-head branch below overwrites those positions by index.
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "customertype_id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Headcoaid
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Owner_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Common.CurrentUser_Id
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "VoucherType_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = vouchertypeid
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Display_id"
        DynamicArray(1, arrayIndex) = ""
        ' Display_Id is numbered separately for each voucher type, company and fiscal year.
        DynamicArray(2, arrayIndex) = Common.NextAvailableID("customer_type", "Display_Id", " where vouchertype_id=" & vouchertypeid & _
                                                             " and company_id=" & Cmb_Company.SelectedValue & _
                                                                         " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "CustomerType_Code"
        DynamicArray(1, arrayIndex) = "'"
        ' CustomerType_Code and customertype_nameUrdu are both inserted as empty quoted strings
        ' ('').
        DynamicArray(2, arrayIndex) = ""
        DynamicArray(3, arrayIndex) = "'"

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "customertype_name"
        DynamicArray(1, arrayIndex) = "'"
        DynamicArray(2, arrayIndex) = SqlText(CustomerType_Name)
        DynamicArray(3, arrayIndex) = "'"

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        ' defa is always inserted as 0.
        DynamicArray(0, arrayIndex) = "defa"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = 0
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "Company_Id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Cmb_Company.SelectedValue
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "FiscalYear_id"
        DynamicArray(1, arrayIndex) = ""
        DynamicArray(2, arrayIndex) = Cmb_FiscalYear.SelectedValue
        DynamicArray(3, arrayIndex) = ""

        arrayIndex = arrayIndex + 1
        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "customertype_nameUrdu"
        DynamicArray(1, arrayIndex) = "'"
        DynamicArray(2, arrayIndex) = ""
        DynamicArray(3, arrayIndex) = "'"
        arrayIndex = arrayIndex + 1


        ReDim Preserve DynamicArray(3, arrayIndex)
        DynamicArray(0, arrayIndex) = "ispostable"
        DynamicArray(1, arrayIndex) = ""
        ' The recursive call below passes 0 here, which marks the row it creates as a non-postable
        ' head.
        DynamicArray(2, arrayIndex) = Ispostable
        DynamicArray(3, arrayIndex) = ""
        arrayIndex = arrayIndex + 1

        'Check head exist or not from Master Types
        DefaultHead = Common.MyDataSet("select customertype_id from customer_type where ispostable=0" & _
                                          " and vouchertype_id=" & vouchertypeid & _
                                          " and company_id=" & Cmb_Company.SelectedValue & _
                                          " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, _
                                          tblName)
        ' The first non-postable row for this voucher type, company and fiscal year becomes the
        ' parent through head_coaid. This also applies when the new row is itself non-postable and
        ' such a head already exists.
        If DefaultHead.Tables(0).Rows.Count > 0 Then
            ReDim Preserve DynamicArray(3, arrayIndex)
            DynamicArray(0, arrayIndex) = "head_coaid"
            DynamicArray(1, arrayIndex) = ""
            DynamicArray(2, arrayIndex) = DefaultHead.Tables(0).Rows(0)(0)
            DynamicArray(3, arrayIndex) = ""
            arrayIndex = arrayIndex + 1
        ElseIf Ispostable <> 0 Then
            'Create a Default Head
            Dim VoucherName As DataSet = Common.MyDataSet("select vouchertype_name from vouchertype where vouchertype_id=" & vouchertypeid, "vouchertype")
            ' If the voucher type has no row, head_coaid is left out and the row is inserted
            ' without a parent.
            If VoucherName.Tables(0).Rows.Count > 0 Then
                ' This branch runs only when no non-postable head exists and this row is postable.
                ' The inner call creates "My " plus the voucher type name (for example "My Sales")
                ' with Ispostable 0. Because its Ispostable is 0, it skips this branch, so the
                ' recursion stops after one level. If that name already exists, the inner call
                ' just returns the existing id.
                Dim NewHead_Id As Long = Insert_Into_Customer_Type(Vouchertype_Id, "My " & VoucherName.Tables(0).Rows(0)(0), 0)
                ' The inner insert has added a row to customer_type since the id and Display_id
                ' were first computed, so both are fetched again before this row is written.
                Headcoaid = Common.NextAvailableID("customer_type", "customertype_id", "")
                ' The fixed positions 0 and 3 rely on the order of the first four array entries
                ' set above.
                DynamicArray(2, 0) = Headcoaid
                DynamicArray(2, 3) = Common.NextAvailableID("customer_type", "Display_Id", " where vouchertype_id=" & vouchertypeid & _
                                                             " and company_id=" & Cmb_Company.SelectedValue & _
                                                             " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
                ReDim Preserve DynamicArray(3, arrayIndex)
                DynamicArray(0, arrayIndex) = "head_coaid"
                DynamicArray(1, arrayIndex) = ""
                DynamicArray(2, arrayIndex) = NewHead_Id
                DynamicArray(3, arrayIndex) = ""
                arrayIndex = arrayIndex + 1
            End If
        End If

        ' The SQL is assembled the same way as in Insert_Into_ItemsHead: a comma-joined column
        ' list and a single parenthesised value tuple.
        For i As Integer = 0 To arrayIndex - 1
            ColumnCondition = ColumnCondition & IIf(ColumnCondition = "", "", ",") & DynamicArray(0, i)
        Next
        ValueCondition = "("
        For i As Integer = 0 To arrayIndex - 1
            ValueCondition = ValueCondition & IIf(ValueCondition = "(", "", ",") & DynamicArray(1, i) & DynamicArray(2, i) & DynamicArray(3, i)
        Next
        ValueCondition += ")"
        RowCondition = RowCondition & IIf(RowCondition = "", "", ",") & ValueCondition

        If Len(RowCondition) > 0 Then
            Common.ExecuteQuery("insert into " & tblName & " (" & ColumnCondition & ") values " & RowCondition)
        End If
        DynamicArray = Nothing

        ' Returns the new id, recomputed if a default head was created first.
        Return Headcoaid
    End Function


    ''' <summary>
    ''' Returns the coa_id of the first coa row with this name for the company and fiscal year in
    ''' Common. Company and fiscal year come from Common here, not from the form's combo boxes as in
    ''' the insert functions.
    ''' </summary>
    Public Function get_from_Coa(ByVal CustomerAutoCreateAccHead_CoaId As Long, ByVal Coa_Name As String) As Long
        Dim tblName As String = "coa"
        Dim dsExist As DataSet = Common.MyDataSet("select coa_id from " & tblName & _
                                                  " where coa_name='" & SqlText(Coa_Name) & _
                                                  "' and companies_id=" & Common.Company_Id & _
                                                  " and fiscalyear_id=" & Common.FiscalYear_id, tblName)
        Dim Coa_id As Long
        If dsExist.Tables(0).Rows.Count > 0 Then
            Coa_id = dsExist.Tables(0).Rows(0)("coa_id")
        Else
            ' 0 is returned when no row matches the name.
            Coa_id = 0
        End If
        Return Coa_id
    End Function

End Class
