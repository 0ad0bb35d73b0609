' Adds item rows for a voucher type and drives two grids that map customer-import fields to Excel
' columns, with every query scoped to the company and fiscal year picked in Cmb_Company and
' Cmb_FiscalYear. Insert_Into_Items returns an existing item's id when the name is already
' present. Otherwise it fills default category, valuation, brand, origin, group and size ids
' through Get_CustomerType_Defa, attaches the item to a non-postable head item (creating one if
' needed) and inserts it. Entering a row of Grd_VType_Cust reloads Grd_CustManifestColumns from
' cust_manifestcolumns. Double-clicking that grid either edits one stored column number or first
' creates the mapping row and reloads.
Imports MySql.Data.MySqlClient

Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    Private Function Insert_Into_Items(ByVal Vouchertype_Id As Integer, ByVal Item_Name As String) As Long
        Dim Ds As DataSet
        Dim Trans_ID As Long
        Dim NewHeadId As Long
        Dim table_Name As String
        Dim ValuesStr As String
        Dim I As Integer
        Dim StrInsert As String
        table_Name = "items"
        ' Escaping lets a name such as O'Brien sit inside the single-quoted literals of both the
        ' lookup and the insert; a null name is treated as the empty name.
        Dim SafeItemName As String = MySqlHelper.EscapeString(If(Item_Name, ""))

        Trans_ID = Vouchertype_Id


        ' The same name under the same voucher type, company and fiscal year yields the stored
        ' item_id, so repeated calls insert nothing.
        Ds = MyDataSet("select item_id from " & table_Name & " where item_name='" & SafeItemName & "' and vouchertype_id=" & Trans_ID & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & "", table_Name)
        If Ds.Tables(0).Rows.Count > 0 Then
            Return Ds.Tables(0).Rows(0)("item_id")
        End If
        Dim VoucherTypeItems As DataSet
        Dim V_CoaId As Long
        Dim V_CategoryVoucherTypeId As Integer
        Dim V_Group1VoucherType As Integer
        Dim V_BrandCustVoucherTypeId As Integer
        Dim V_BrandVoucherType As Integer
        Dim V_Group2VoucherType As Integer
        Dim V_OriginVoucherType As Integer
        Dim V_CurrencyVoucherType As Integer
        Dim V_LocationVoucherTypeId As Integer
        Dim V_ValuationVoucherTypeId As Integer
        Dim V_SizeVoucherTypeId As Integer
        VoucherTypeItems = MyDataSet("select * from vouchertype_item where company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=(" & Vouchertype_Id & ")", "vouchertype_item")
        ' When several configuration rows match, the last one read wins; when none match, every V_
        ' value stays 0 and the default lookups run with voucher type 0.
        For Each row As DataRow In VoucherTypeItems.Tables(0).Rows
            V_CoaId = row("LedgerAcc_CoaId")
            V_CategoryVoucherTypeId = row("CategoryVoucherType_Id")
            V_Group1VoucherType = row("Group1VoucherType_Id")
            V_ValuationVoucherTypeId = row("ValuationVoucherType_Id")
            V_BrandVoucherType = row("BrandVoucherType_Id")
            V_OriginVoucherType = row("OriginVoucherType_Id")
            V_CurrencyVoucherType = row("CurrencyVoucherType_Id")
            V_Group1VoucherType = row("Group1VoucherType_Id")
            V_Group2VoucherType = row("Group2VoucherType_Id")

            V_SizeVoucherTypeId = row("Size_VoucherTypeId")
            V_BrandCustVoucherTypeId = row("BrandCustVoucherType_Id")
            V_CurrencyVoucherType = row("CurrencyVoucherType_Id")
            V_LocationVoucherTypeId = row("LocationVoucherType_Id")

        Next row

        Dim ItemCategory_Id As Long
        Dim ValutationMethodID As Long
        Dim BrandId As Long
        Dim OriginId As Long
        Dim Group1Id As Long
        Dim Group2Id As Long
        Dim SizeId As Long
        ' Each item attribute takes the default entry of the voucher type configured for that
        ' attribute; a missing entry gives 0.
        ItemCategory_Id = Get_CustomerType_Defa(V_CategoryVoucherTypeId)
        ValutationMethodID = Get_CustomerType_Defa(V_ValuationVoucherTypeId)
        BrandId = Get_CustomerType_Defa(V_BrandVoucherType)
        OriginId = Get_CustomerType_Defa(V_OriginVoucherType)
        Group1Id = Get_CustomerType_Defa(V_Group1VoucherType)
        Group2Id = Get_CustomerType_Defa(V_Group2VoucherType)
        SizeId = Get_CustomerType_Defa(V_SizeVoucherTypeId)


        Dim Qrystring As String
        Dim FieldsCol As String
        Qrystring = ""
        FieldsCol = ""
        ValuesStr = ""
        Dim Array(,) As String = New String(,) {}
        Dim Arraycounter As Integer
        Arraycounter = 0

        ' Trans_ID is reused here as the new item's own id and is what the function returns.
        Trans_ID = NextAvailableID("items", "item_id", "")
        ' Fields are stored one per column because ReDim Preserve can only grow the last
        ' dimension. Row 0 holds the column name, rows 1 and 3 an optional quote placed around the
        ' value in row 2.
        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "item_id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = Trans_ID
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "VoucherType_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = Vouchertype_Id
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "FiscalYear_id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = Cmb_FiscalYear.SelectedValue
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "companies_id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = Cmb_Company.SelectedValue
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "Display_id"
        Array(1, Arraycounter) = ""
        ' Display_id is numbered separately within each voucher type, company and fiscal year,
        ' unlike item_id, which is requested for the whole table.
        Array(2, Arraycounter) = NextAvailableID("items", "Display_Id", " where vouchertype_id=" & Vouchertype_Id & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & "")
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "active"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = 1
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "Owner_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = CurrentUser_Id
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "item_name"
        ' Only item_name gets quote wrappers; every other value is numeric and is written bare
        ' into the VALUES list.
        Array(1, Arraycounter) = "'"
        Array(2, Arraycounter) = SafeItemName
        Array(3, Arraycounter) = "'"
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "ispostable"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = 1
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "item_coaid"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = V_CoaId
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "itemscategory_id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = ItemCategory_Id
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "ValuationMethod_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = ValutationMethodID
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "Brand_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = BrandId
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "Origin_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = OriginId
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "Group1_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = Group1Id
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "Group2_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = Group2Id
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "Size_Id"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = SizeId
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1

        NewHeadId = 0
        ' A non-postable item with the same category, voucher type, company and year serves as the
        ' head. The item being built is postable, so it can never match itself.
        Ds = MyDataSet("select item_id from items where ispostable=0 and itemscategory_id=" & ItemCategory_Id & " and VoucherType_Id=" & Vouchertype_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & "", "items")
        If Ds.Tables(0).Rows.Count > 0 Then
            NewHeadId = Ds.Tables(0).Rows(0)(0)
        Else
            ' The new item's row is not inserted yet and already owns Trans_ID, so the head is
            ' given Trans_ID + 1 to keep the two ids apart.
            NewHeadId = Insert_Into_ItemsHead(Vouchertype_Id, "New Head", Trans_ID + 1, V_CoaId, ItemCategory_Id, ValutationMethodID, BrandId, OriginId, Group1Id, Group2Id, SizeId)
        End If
        ReDim Preserve Array(3, Arraycounter)
        Array(0, Arraycounter) = "head_Itemid"
        Array(1, Arraycounter) = ""
        Array(2, Arraycounter) = NewHeadId
        Array(3, Arraycounter) = ""
        Arraycounter = Arraycounter + 1
        ' Builds the comma-separated column list in array order, for example
        ' "item_id,VoucherType_Id,FiscalYear_id,…,head_Itemid".
        For I = 0 To Arraycounter - 1
            FieldsCol = FieldsCol & IIf(FieldsCol = "", "", ",") & Array(0, I)
        Next
        StrInsert = "("
        ' Builds the matching value tuple in the same order, for example
        ' "(57,3,2,1,12,1,4,'Bolt',1,…)"; the comma is skipped only before the first value.
        For I = 0 To Arraycounter - 1
            StrInsert = StrInsert & IIf(StrInsert = "(", "", ",") & Array(1, I) & Array(2, I) & Array(3, I)
        Next
        StrInsert = StrInsert & ")"
        ValuesStr = ValuesStr & IIf(ValuesStr = "", "", ",") & StrInsert
        If Len(ValuesStr) > 0 Then
            Common.ExecuteQuery("insert into " & table_Name & " (" & FieldsCol & ") values " & ValuesStr)
        End If

        Array = Nothing
        Return Trans_ID
    End Function
    ''' <summary>
    ''' Picks a postable entry flagged defa=1 for the voucher type, falls back to any postable
    ''' entry, and returns 0 when neither exists. With no ORDER BY, which of several matching rows
    ''' comes first is left to the database.
    ''' </summary>
    Private Function Get_CustomerType_Defa(ByVal VoucherType_Id As Long) As Long
        Dim Rowds As DataSet
        Rowds = MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & VoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & "", "customer_type")
        If Rowds.Tables(0).Rows.Count > 0 Then
            Return Rowds.Tables(0).Rows(0)(0)
        Else
            Rowds = MyDataSet("select customertype_id from customer_type where defa=0 and ispostable=1 and VoucherType_Id=" & VoucherType_Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & "", "customer_type")
            If Rowds.Tables(0).Rows.Count > 0 Then
                Return Rowds.Tables(0).Rows(0)(0)
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Acts only on the column headed "Import from Excel file"; the filter matches .xls as well as
    ''' .xlsx and .xlsm files.
    ''' </summary>
    Private Sub Grd_VType_cust_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_VType_Cust.DoubleClick
        Dim CU As DataGridViewColumnCollection
        CU = Grd_VType_Cust.Columns

        If CU(Grd_VType_Cust.CurrentCellAddress.X).HeaderText = "Import from Excel file" Then
            Dim excelfile As New OpenFileDialog()
            excelfile.Filter = "Excel Files|*.xls*"
            excelfile.ShowDialog()
            ' Cancelling the dialog leaves FileName empty, so the cell keeps its previous path.
            If excelfile.FileName = "" Then Exit Sub
            Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells(Grd_VType_Cust.CurrentCellAddress.X).Value = excelfile.FileName
        End If

    End Sub

    ''' <summary>
    ''' Runs on CellEnter despite its name. Cell 0 of the current row is read as the voucher type id
    ''' and cell 1 as the label shown on Cmd_Cust.
    ''' </summary>
    Private Sub Grd_VType_Cust_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_VType_Cust.CellEnter
        ' Under Mono the grid enters a new row's cell before the row holds its values.
        If Grd_VType_Cust.CurrentCellAddress.Y < 0 OrElse Grd_VType_Cust.CurrentRow.Cells(0).Value Is Nothing Then Exit Sub
        ' Clearing columns and rows lets the grid be rebuilt from scratch every time another
        ' voucher-type row is entered.
        Grd_CustManifestColumns.ColumnCount = 0
        Grd_CustManifestColumns.RowCount = 0
        Common.CreateTextBoxCol(Grd_CustManifestColumns, "Field Name", True, 0)
        Common.CreateTextBoxCol(Grd_CustManifestColumns, "Excel Column Number", True, 0)

        ' The rows come from the schema listing of cust_manifestcolumns in ordinal order, so the
        ' grid gets one row per table column, in table order.
        Dim ColumnsDs As DataSet = Common.MyDataSetWithConn("select column_name from columns where table_schema='retailer-basic' and table_name='cust_manifestcolumns' order by ordinal_position", "columns", conn_infoschema_my)

        For Each r As DataRow In ColumnsDs.Tables(0).Rows
            Dim Ds As DataSet
            ' Issues one query per column for the current voucher type; with no stored mapping
            ' row, each field shows 0.
            Ds = MyDataSet("select " & r("column_name") & " from cust_manifestcolumns where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and VoucherType_Id=" & Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells(0).Value, "cust_manifestcolumns")
            Dim C As Integer
            C = 0
            If Ds.Tables(0).Rows.Count > 0 Then
                C = Ds.Tables(0).Rows(0)(0)
            End If
            Grd_CustManifestColumns.Rows.Add(r("column_name"), C)
        Next

        Grd_CustManifestColumns.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_CustManifestColumns.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Grd_CustManifestColumns.RowHeadersVisible = False
        ' For example, a row labelled Customers sets the button text to "Import Customers Data".
        Cmd_Cust.Text = "Import " & Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells(1).Value & " Data"
    End Sub


    Private Sub Grd_CustManifestColumns_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_CustManifestColumns.DoubleClick
        Dim C As String
        Dim ColumnNumber As Integer
        ' The bounds check rejects a double-click when no cell is current, since X is then -1.
        If Grd_CustManifestColumns.CurrentCellAddress.X >= 0 And Grd_CustManifestColumns.CurrentCellAddress.X <= Grd_CustManifestColumns.ColumnCount - 1 Then
            ' The first grid row's value decides whether a mapping row exists. A 0 there, as the
            ' loader shows when no row is found, leads to the insert branch instead of an edit.
            If Grd_CustManifestColumns.Rows(0).Cells(1).Value <> 0 Then
                C = InputBox(Grd_CustManifestColumns.Rows(Grd_CustManifestColumns.CurrentCellAddress.Y).Cells(0).Value, "Edit", Grd_CustManifestColumns.Rows(Grd_CustManifestColumns.CurrentCellAddress.Y).Cells(1).Value)
                ' Cancel returns an empty string, which VB compares equal to Nothing, so nothing
                ' changes. Text that fails Integer.TryParse is ignored. The cell gets the raw
                ' text, while the database gets the parsed number.
                If C <> Nothing AndAlso Integer.TryParse(C, ColumnNumber) Then
                    Grd_CustManifestColumns.Rows(Grd_CustManifestColumns.CurrentCellAddress.Y).Cells(1).Value = C
                    ' The field name from column 0 becomes the column being updated; the row is
                    ' keyed on company, fiscal year and the voucher type selected in
                    ' Grd_VType_Cust.
                    ExecuteQuery("update Cust_manifestcolumns set " & Grd_CustManifestColumns.Rows(Grd_CustManifestColumns.CurrentCellAddress.Y).Cells(0).Value & "=" & ColumnNumber & " where companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells(0).Value)
                End If
            Else
                ' Creates the mapping row with only its key columns set, so the user must
                ' double-click again to enter a number.
                ExecuteQuery("insert into Cust_manifestcolumns (companies_id,fiscalyear_id,VoucherType_Id) values (" & Cmb_Company.SelectedValue & "," & Cmb_FiscalYear.SelectedValue & "," & Grd_VType_Cust.Rows(Grd_VType_Cust.CurrentCellAddress.Y).Cells(0).Value & ")")
                ' The reload handler never reads its event arguments and takes its row from
                ' Grd_VType_Cust.CurrentCellAddress, so Nothing is passed for them.
                Grd_VType_Cust_CellContentClick(Me, Nothing)
            End If
        End If

    End Sub
End Class
