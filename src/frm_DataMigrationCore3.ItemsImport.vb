' Imports item master data from the first worksheet of an Excel file into the items tables, for
' the voucher type selected in a grid and the chosen company and fiscal year. The click handler
' can first delete that voucher type's existing items and their dependent rows. It then reads
' lookup voucher-type ids from vouchertype_item and records each sheet header's position in
' items_manifestcolumns. Each sheet row becomes one items insert, followed by a unit, a scancode
' and an opening balance; category-like fields are resolved to ids through
' Insert_Into_Customer_Type or default rows. SheetCell reads cells through the manifest positions,
' while SqlQuote and SqlColumnName quote values and identifiers for the SQL text built here.
Partial Public Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole import on the UI thread, in a fixed order: optional purge, lookup ids,
    ''' manifest positions, then one pass per sheet row. Within a row, the items row is inserted
    ''' before its unit, and the unit before its scancode and opening balance, because each later
    ''' step uses ids produced by the earlier one.
    ''' </summary>
    Private Sub Cmd_Items_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Items.Click
        ' Saves the button caption so the progress text written into it during the loop can be
        ' replaced by the original caption at the end.
        Dim mMessage As String = Cmd_Items.Text
        ' Start time, compared with the finish time in the closing message box.
        Dim MyStartedAt As Date = Now
        ' pVType is column 0 of the grid row holding the current cell, and it scopes every delete,
        ' manifest update and insert below. The other ids stay 0 unless vouchertype_item returns a
        ' row.
        Dim pCatId As Integer, pG1Id As Integer, pLedCoaId As Long, pG2Id As Integer, pSizeVTypeId As Integer, pVType As Object = Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells(0).Value
        Dim pValVtypeId As Integer, pBrvTypeId As Integer, pOriginVoucherTypeId As Integer, pBranCustVtypeId As Integer, pCurVtypeId As Integer, pLocation_VtypeId As Integer
        Dim AllClear As Boolean = False
        ' Cancel leaves before anything is changed. Yes deletes this voucher type's items first.
        ' No keeps existing items, and the sheet rows are added alongside them.
        Select Case MsgBox("Do you want to clear all data of [" & Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells(1).Value & "] ", vbYesNoCancel)
            Case MsgBoxResult.Cancel
                Exit Sub
            Case MsgBoxResult.Yes
                AllClear = True
            Case MsgBoxResult.No
                AllClear = False
        End Select
        If AllClear = True Then
            ' Deletes run from dependants to parents: openings, scancodes (found through units),
            ' units, then items. Each delete finds its rows through a subquery on items, so
            ' deleting items first would make the later subqueries match nothing and leave the
            ' dependent rows in place.
            Common.ExecuteQuery("delete from items_opening where items_opening.item_id in (select  item_id from items where vouchertype_id=" & pVType & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            Common.ExecuteQuery("delete from items_unit_scancodes where items_unit_scancodes.itemunit_id in (select itemunit_id from items_unit where items_unit.item_id in (select  item_id from items where vouchertype_id=" & pVType & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & "))")
            Common.ExecuteQuery("delete from items_unit where items_unit.item_id in (select  item_id from items where vouchertype_id=" & pVType & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ")")
            Common.ExecuteQuery("delete from items where vouchertype_id=" & pVType & " and companies_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue)
        End If
        ' This lookup is filtered by Company_Id and FiscalYear_id rather than by the combo
        ' selections used by the other queries in this handler.
        Dim dsCats As DataSet = Common.MyDataSet("select * from vouchertype_item where company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=(" & pVType & ")", "vouchertype_item")
        ' Copies the lookup voucher-type ids for category, groups, valuation, brand, origin,
        ' currency, size, brand customer and location. If several rows match, the values left
        ' after the loop are those of the last row; if none match, every id keeps its default of
        ' 0.
        For x As Integer = 0 To dsCats.Tables(0).Rows.Count - 1
            With dsCats.Tables(0).Rows(x)
                pCatId = .Item("CategoryVoucherType_Id")
                pG1Id = .Item("Group1VoucherType_Id")
                pLedCoaId = .Item("LedgerAcc_CoaId")
                pValVtypeId = .Item("ValuationVoucherType_Id")
                pBrvTypeId = .Item("BrandVoucherType_Id")
                pOriginVoucherTypeId = .Item("OriginVoucherType_Id")
                pCurVtypeId = .Item("CurrencyVoucherType_Id")
                pG1Id = .Item("Group1VoucherType_Id")
                pG2Id = .Item("Group2VoucherType_Id")
                pSizeVTypeId = .Item("Size_VoucherTypeId")
                pBranCustVtypeId = .Item("BrandCustVoucherType_Id")
                pCurVtypeId = .Item("CurrencyVoucherType_Id")
                pLocation_VtypeId = .Item("LocationVoucherType_Id")
            End With
        Next
        Dim conx As OleDb.OleDbConnection
        Dim dadu As OleDb.OleDbDataAdapter

        ' Opens the workbook whose path is in the grid column "Import from Excel file", through
        ' the ACE OLE DB provider with Excel extended properties.
        conx = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; Data Source='" & Grd_VType_Items.Rows(Grd_VType_Items.CurrentCellAddress.Y).Cells("Import from Excel file").Value & "'; Extended Properties=Excel 8.0;")
        ' Only the worksheet named Sheet1 is read; its first row supplies the column names. Fill
        ' opens and closes the connection itself.
        dadu = New OleDb.OleDbDataAdapter("select * from [Sheet1$]", conx)
        ' Names the filled table TestTable, although the code below reaches it by index 0.
        dadu.TableMappings.Add("Table", "TestTable")
        Dim dsUpdateCOlumns As New DataSet
        dadu.Fill(dsUpdateCOlumns)
        ' Sheet headers in their left-to-right order, so a header's list index equals its column
        ' position in the filled table.
        Dim columnList As New List(Of String)
        If dsUpdateCOlumns.Tables.Count > 0 Then
            Dim tempdata = dsUpdateCOlumns.Tables(0)
            For Each col As DataColumn In tempdata.Columns
                columnList.Add(col.ColumnName)
            Next
        End If
        Dim jj As Integer = 0
        ' Stores each header's zero-based position in the manifest column of the same name. For
        ' example, headers item_name, uom_name, qty set item_name=0, uom_name=1, qty=2. Manifest
        ' columns not named by any header keep whatever value they already had, so headers must
        ' match manifest column names exactly.
        For Each manCol In columnList
            Call Common.ExecuteQuery("update items_manifestcolumns set " & SqlColumnName(manCol) & "=" & jj & " where VoucherType_Id=" & pVType & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue)
            jj += 1
        Next

        Dim dsManifest As DataSet
        ' Only row 0 of this result is used as the map from field name to sheet position, so at
        ' least one manifest row must exist for this voucher type, company and year.
        dsManifest = Common.MyDataSet("select * from items_manifestcolumns where VoucherType_Id=" & pVType & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "items_manifestcolumns")
        ' One pass per sheet row. Each pass builds and runs its own insert statement, so a failure
        ' partway through leaves the rows that came before it already written.
        For itm As Integer = 0 To dsUpdateCOlumns.Tables(0).Rows.Count - 1
            ' ItemArray keeps column names in row 0 and values in row 1. ReDim Preserve can only
            ' grow the last dimension, so each added field widens the second index; X counts the
            ' fields added so far.
            Dim xDetail As String = "", pckdsCol As String = "", X As Integer = 0, ItemArray(,) As String = New String(,) {}
            ' ItemId is used for the items row and later links the unit, the opening balance and
            ' the unit lookups to this item.
            Dim ItemId As Long = Common.NextAvailableID("items", "item_id", "")
            ' The display id is requested with a where clause limited to this voucher type, fiscal
            ' year and company, unlike item_id, which is requested across the whole table.
            Dim DisplayId As Long = Common.NextAvailableID("items", "display_id", "where VoucherType_Id=" & pVType & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue)
            ReDim Preserve ItemArray(1, X)
            ' These nine fixed fields are added to every row whatever the manifest says; the
            ' values come from the form, the lookup and the current user.
            ItemArray(0, X) = "item_id" : ItemArray(1, X) = ItemId : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "vouchertype_id" : ItemArray(1, X) = pVType : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "fiscalYear_id" : ItemArray(1, X) = Cmb_FiscalYear.SelectedValue : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "companies_id" : ItemArray(1, X) = Cmb_Company.SelectedValue : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "Display_Id" : ItemArray(1, X) = DisplayId : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "active" : ItemArray(1, X) = 1 : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "item_coaid" : ItemArray(1, X) = pLedCoaId : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "Owner_Id" : ItemArray(1, X) = CurrentUser_Id : X += 1
            ReDim Preserve ItemArray(1, X)
            ItemArray(0, X) = "ispostable" : ItemArray(1, X) = 1 : X += 1
            ' Each optional field is added only when its manifest position is not 999. Text fields
            ' have single quotes turned into backticks, are wrapped by SqlQuote, and an empty cell
            ' becomes ''. item_name is also cut to its first 255 characters.
            If dsManifest.Tables(0).Rows(0).Item("item_name") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "item_name" : ItemArray(1, X) = SqlQuote(Mid(Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("item_name")) & "", "'", "`"), 1, 255)) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("item_name2") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "item_name2" : ItemArray(1, X) = SqlQuote(Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("item_name2")) & "", "'", "`")) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("item_name3") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "item_name3" : ItemArray(1, X) = SqlQuote(Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("item_name3")) & "", "'", "`")) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("item_nameUrdu") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "item_nameUrdu" : ItemArray(1, X) = SqlQuote(Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("item_nameUrdu")) & "", "'", "`")) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("ref") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ' An empty ref cell becomes 0 before quoting, not an empty string.
                ItemArray(0, X) = "ref" : ItemArray(1, X) = SqlQuote(Replace(IIf(TypeOf (dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("ref"))) Is DBNull, 0, dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("ref"))), "'", "`") & "") : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("pic_filename") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "pic_filename" : ItemArray(1, X) = SqlQuote(Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("pic_filename")) & "", "'", "`")) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("touch") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ' These numeric-style fields are passed to SqlQuote without the backtick
                ' replacement, so quotes and backslashes in them are escaped there instead.
                ItemArray(0, X) = "touch" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("touch"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("TaxMethod_Id") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "TaxMethod_Id" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("TaxMethod_Id"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("Tax_Multiplier") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Tax_Multiplier" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Tax_Multiplier"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("MinorServiceTime") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "MinorServiceTime" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("MinorServiceTime"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("MajorServiceTime") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "MajorServiceTime" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("MajorServiceTime"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("PCT_Code") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "PCT_Code" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("PCT_Code"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("Remarks1") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Remarks1" : ItemArray(1, X) = SqlQuote(Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Remarks1")) & "", "'", "`")) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("Remarks2") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Remarks2" : ItemArray(1, X) = SqlQuote(Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Remarks2")) & "", "'", "`")) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("Company_Code") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Company_Code" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Company_Code"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("BeamUsage_Pound") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "BeamUsage_Pound" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("BeamUsage_Pound"))) : X = X + 1
            End If
            If dsManifest.Tables(0).Rows(0).Item("WaftUsage_Pound") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "WaftUsage_Pound" : ItemArray(1, X) = SqlQuote(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("WaftUsage_Pound"))) : X = X + 1
            End If
            ' Category, valuation, brand, origin, group 1, group 2 and size all use the same
            ' three-step rule. A mapped cell is passed with its lookup voucher type to
            ' Insert_Into_Customer_Type, and the id it returns is stored. Otherwise the
            ' customer_type row with defa=1 and ispostable=1 is used, and failing that 0. The
            ' resolved ids are kept in variables because the item head call below needs them.
            Dim pCatTypeId As Long
            If dsManifest.Tables(0).Rows(0).Item("itemscategory_id") <> 999 Then
                pCatTypeId = Insert_Into_Customer_Type(pCatId, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("itemscategory_id")), "'", "`"), 1)
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "itemscategory_id" : ItemArray(1, X) = pCatTypeId : X += 1
            Else
                Dim dsCat As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & pCatId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dsCat.Tables(0).Rows.Count > 0 Then
                    pCatTypeId = dsCat.Tables(0).Rows(0).Item(0)
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "itemscategory_id" : ItemArray(1, X) = pCatTypeId : X += 1
                Else
                    pCatTypeId = 0
                    ReDim Preserve ItemArray(1, X)
                    ' "" & 0 & "" is just the string "0", so the column gets the same value as the
                    ' numeric 0 used elsewhere.
                    ItemArray(0, X) = "itemscategory_id" : ItemArray(1, X) = "" & 0 & "" : X = X + 1
                End If
            End If
            Dim pValVtypeName As Long
            If dsManifest.Tables(0).Rows(0).Item("ValuationMethod_Id") <> 999 Then
                ' The valuation id comes from the lookup row's ValuationVoucherType_Id; the
                ' variable holds an id despite its name.
                pValVtypeName = Insert_Into_Customer_Type(pValVtypeId, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("ValuationMethod_Id")), "'", "`"), 1)
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "ValuationMethod_Id" : ItemArray(1, X) = pValVtypeName : X += 1
            Else
                Dim dsValuation As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & pValVtypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dsValuation.Tables(0).Rows.Count > 0 Then
                    pValVtypeName = dsValuation.Tables(0).Rows(0).Item(0)
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "ValuationMethod_Id" : ItemArray(1, X) = pValVtypeName : X = X + 1
                Else
                    pValVtypeName = 0
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "ValuationMethod_Id" : ItemArray(1, X) = "" & 0 & "" : X = X + 1
                End If
            End If
            Dim pBrvTypeName As Long
            If dsManifest.Tables(0).Rows(0).Item("Brand_Id") <> 999 Then
                pBrvTypeName = Insert_Into_Customer_Type(pBrvTypeId, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Brand_Id")), "'", "`"), 1)
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Brand_Id" : ItemArray(1, X) = pBrvTypeName : X += 1
            Else
                Dim dsBrand As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & pBrvTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dsBrand.Tables(0).Rows.Count > 0 Then
                    pBrvTypeName = dsBrand.Tables(0).Rows(0).Item(0)
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Brand_Id" : ItemArray(1, X) = pBrvTypeName : X = X + 1
                Else
                    pBrvTypeName = 0
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Brand_Id" : ItemArray(1, X) = "" & 0 & "" : X = X + 1
                End If
            End If
            Dim pOriginVtypeName As Long
            If dsManifest.Tables(0).Rows(0).Item("Origin_Id") <> 999 Then
                pOriginVtypeName = Insert_Into_Customer_Type(pOriginVoucherTypeId, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Origin_Id")), "'", "`"), 1)
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Origin_Id" : ItemArray(1, X) = pOriginVtypeName : X += 1
            Else
                Dim dsOrigin As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & pOriginVoucherTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dsOrigin.Tables(0).Rows.Count > 0 Then
                    pOriginVtypeName = dsOrigin.Tables(0).Rows(0).Item(0)
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Origin_Id" : ItemArray(1, X) = pOriginVtypeName : X = X + 1
                Else
                    pOriginVtypeName = 0
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Origin_Id" : ItemArray(1, X) = "" & 0 & "" : X = X + 1
                End If
            End If
            Dim pG1TypeId As Long
            If dsManifest.Tables(0).Rows(0).Item("Group1_Id") <> 999 Then
                pG1TypeId = Insert_Into_Customer_Type(pG1Id, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Group1_Id")), "'", "`"), 1)
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Group1_Id" : ItemArray(1, X) = pG1TypeId : X += 1
            Else
                Dim dsG1 As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & pG1Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dsG1.Tables(0).Rows.Count > 0 Then
                    pG1TypeId = dsG1.Tables(0).Rows(0).Item(0)
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Group1_Id" : ItemArray(1, X) = pG1TypeId : X = X + 1
                Else
                    pG1TypeId = 0
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Group1_Id" : ItemArray(1, X) = "" & 0 & "" : X = X + 1
                End If
            End If
            Dim pG2TypeId As Long
            If dsManifest.Tables(0).Rows(0).Item("Group2_Id") <> 999 Then
                pG2TypeId = Insert_Into_Customer_Type(pG2Id, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Group2_Id")), "'", "`"), 1)
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Group2_Id" : ItemArray(1, X) = pG2TypeId : X += 1
            Else
                Dim dsG2 As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & pG2Id & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dsG2.Tables(0).Rows.Count > 0 Then
                    pG2TypeId = dsG2.Tables(0).Rows(0).Item(0)
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Group2_Id" : ItemArray(1, X) = pG2TypeId : X = X + 1
                Else
                    pG2TypeId = 0
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Group2_Id" : ItemArray(1, X) = "" & 0 & "" : X = X + 1
                End If
            End If
            Dim pSizeTypeId As Long
            If dsManifest.Tables(0).Rows(0).Item("Size_Id") <> 999 Then
                pSizeTypeId = Insert_Into_Customer_Type(pSizeVTypeId, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("Size_Id")), "'", "`"), 1)
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "Size_Id" : ItemArray(1, X) = pSizeTypeId : X += 1
            Else
                Dim dsSize As DataSet = Common.MyDataSet("select customertype_id from customer_type where defa=1 and ispostable=1 and VoucherType_Id=" & pSizeVTypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue, "customer_type")
                If dsSize.Tables(0).Rows.Count > 0 Then
                    pSizeTypeId = dsSize.Tables(0).Rows(0).Item(0)
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Size_Id" : ItemArray(1, X) = pSizeTypeId : X = X + 1
                Else
                    pSizeTypeId = 0
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "Size_Id" : ItemArray(1, X) = "" & 0 & "" : X = X + 1
                End If
            End If
            ' The brand customer uses get_from_Customers for a mapped cell, and otherwise falls
            ' back to the customers table's default row (defa=1) for the brand-customer voucher
            ' type, then to 0.
            If dsManifest.Tables(0).Rows(0).Item("BrandCust_Id") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "BrandCust_Id" : ItemArray(1, X) = get_from_Customers(pBranCustVtypeId, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("BrandCust_Id")), "'", "`")) : X = X + 1
            Else
                Dim dsBrandCustName As DataSet = Common.MyDataSet("select customer_id from customers where defa=1 and VoucherType_Id=" & pBranCustVtypeId & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "customers")
                If dsBrandCustName.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "BrandCust_Id" : ItemArray(1, X) = dsBrandCustName.Tables(0).Rows(0).Item(0) : X = X + 1
                Else
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "BrandCust_Id" : ItemArray(1, X) = 0 : X = X + 1
                End If
            End If

            ' A mapped head cell is resolved by Insert_Into_ItemsHead, which receives the id after
            ' this row's item id along with all the ids resolved above. Otherwise the first
            ' item_id returned for this voucher type is used, or 0 when none exists.
            If dsManifest.Tables(0).Rows(0).Item("head_Itemid") <> 999 Then
                ReDim Preserve ItemArray(1, X)
                ItemArray(0, X) = "head_Itemid" : ItemArray(1, X) = Insert_Into_ItemsHead(pVType, Replace(dsUpdateCOlumns.Tables(0).Rows(itm).Item(dsManifest.Tables(0).Rows(0).Item("head_Itemid")), "'", "`"), ItemId + 1, pLedCoaId, pCatTypeId, pValVtypeName, pBrvTypeName, pOriginVtypeName, pG1TypeId, pG2TypeId, pSizeTypeId) : X = X + 1
            Else
                Dim dshead As DataSet = Common.MyDataSet("select item_id from items where VoucherType_Id=" & pVType & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue, "items")
                If dshead.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "head_Itemid" : ItemArray(1, X) = dshead.Tables(0).Rows(0).Item(0) : X = X + 1
                Else
                    ReDim Preserve ItemArray(1, X)
                    ItemArray(0, X) = "head_Itemid" : ItemArray(1, X) = 0 : X = X + 1
                End If
            End If

            ' Joins row 1 into a values tuple, for example (57,3,2,1,12,1,...), and row 0 into a
            ' column list in the same order, giving insert into items (item_id,vouchertype_id,...)
            ' values (57,3,...). xDetail starts empty on each pass, so exactly one row is inserted
            ' per sheet row.
            Dim Query_Insert_Row As String = "("
            For y As Integer = 0 To X - 1
                Query_Insert_Row = Query_Insert_Row & IIf(Query_Insert_Row = "(", "", ",") & ItemArray(1, y)
            Next
            Query_Insert_Row &= ")"
            xDetail = xDetail & IIf(xDetail = "", "", ",") & Query_Insert_Row
            If Len(xDetail) > 0 Then
                For p As Integer = 0 To X - 1
                    pckdsCol = pckdsCol & IIf(pckdsCol = "", "", ",") & ItemArray(0, p)
                Next
                Call Common.ExecuteQuery("insert into items (" & pckdsCol & ") values " & xDetail)
            End If
            ' Clears the array so the next sheet row starts with no fields.
            Erase ItemArray
            ' SheetCell returns Nothing for unmapped fields, and Nothing converts to 0 for the
            ' numeric variables below; a mapped cell is converted by the variable's type.
            Dim puom_name As String = Replace(SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "uom_name"), "'", "`")
            Dim pMultiplier As Integer = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "multiplier")
            ' Unmapped currency gives 0. A mapped currency cell is resolved through
            ' Insert_Into_Customer_Type under the currency lookup voucher type, like the category
            ' fields.
            Dim pCurId As Long = If(dsManifest.Tables(0).Rows(0).Item("currency_id") = 999, 0, Insert_Into_Customer_Type(pCurVtypeId, SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "currency_id"), 1))
            Dim pRate As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "retail_price")
            Dim pRate2 As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "discounted_price")
            Dim pRate3 As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "min_price")
            Dim pCostPrice As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "cost_price")
            Dim pUomLvl As Integer = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "level")
            Dim pNetWeight As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "weight")
            Dim pPacking As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "packing")
            Dim pReorderQty As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "ReOrder_Qty")
            Dim pWeightTare As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "weight_tare")
            Dim pWeightNet As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "weight_net")
            Dim pKgRatio As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "kg_ratio")
            ' Creates the unit for the item inserted just above and returns its key, which ties
            ' the scancode to that unit. An empty scancode cell is sent as 0.
            Dim UnitKey As Long = Insert_Into_Units(ItemId, puom_name, pMultiplier, pCurId, pRate, pRate2, pRate3, pCostPrice, pUomLvl, pNetWeight, pPacking, pReorderQty, pWeightTare, pWeightNet, pKgRatio)
            Call Insert_Into_UnitScancodes(UnitKey, Replace(IIf(TypeOf (SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "scancode")) Is DBNull, 0, SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "scancode")), "'", "`"))
            Dim BalQty As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "qty")
            ' Runs after the unit insert, so a unit name in the sheet can resolve to the unit just
            ' created for this item; the rate unit is resolved the same way.
            Dim pUnitId As Long = Get_from_Units(ItemId, SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "unit_id"))
            Dim pCustCurrencyMultiplier As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "rate")
            Dim pRateUnitId As Long = Get_from_Units(ItemId, SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "rate_UnitId"))
            Dim pCustomeCurrencyId As Long = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "seq_id")
            Dim pCustomCurrencyCost As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "cost")
            Dim pBalCustomCurrencyQty As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "balqty")
            Dim Serial As String = IIf(TypeOf (SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Serial")) Is DBNull, "", SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Serial"))
            ' Attrib1 is the only attribute converted through MySqlDateTime; when it is unmapped,
            ' ExpDate stays an empty string.
            Dim ExpDate As String = If(dsManifest.Tables(0).Rows(0).Item("Attrib1") = 999, "", Common.MySqlDateTime(Replace(SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib1"), "'", "`")))
            Dim Attrib2 As String = IIf(TypeOf (SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib2")) Is DBNull, "", SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib2"))
            Dim Attrib3 As String = IIf(TypeOf (SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib3")) Is DBNull, "", SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib3"))
            Dim Attrib4 As String = IIf(TypeOf (SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib4")) Is DBNull, "", SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib4"))
            Dim Attrib5 As String = IIf(TypeOf (SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib5")) Is DBNull, "", SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Attrib5"))
            ' The rate currency and location are resolved like currency_id: 0 when unmapped,
            ' otherwise through Insert_Into_Customer_Type with their own lookup voucher types. The
            ' rate currency reuses the currency voucher type.
            Dim pRateCurId As Long = If(dsManifest.Tables(0).Rows(0).Item("RateCurrency_Id") = 999, 0, Insert_Into_Customer_Type(pCurVtypeId, SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "RateCurrency_Id"), 1))
            Dim pLocationId As Long = If(dsManifest.Tables(0).Rows(0).Item("Location_Id") = 999, 0, Insert_Into_Customer_Type(pLocation_VtypeId, SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Location_Id"), 1))
            Dim pUnit_Equalto As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "unit_equalto")
            Dim pRate_Unitequalto As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "rate_Unitequalto")
            Dim pOutQty As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "OutQty")
            Dim pTag_Id As Long = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Tag_Id")
            Dim pAmount As Decimal = SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "Amount")
            ' Writes the opening balance for this item from the values gathered above; the detail
            ' cell has quotes turned into backticks, and an empty detail becomes an empty string.
            Call Insert_Into_OpeningBal(ItemId, BalQty, pUnitId, pCustCurrencyMultiplier, pRateUnitId, pCustomeCurrencyId, pCustomCurrencyCost, pBalCustomCurrencyQty, Serial, ExpDate, Attrib2, Attrib3, Attrib4, Attrib5, pRateCurId, pLocationId, pUnit_Equalto, pRate_Unitequalto, pOutQty, pTag_Id, pAmount, Replace(SheetCell(dsUpdateCOlumns.Tables(0).Rows(itm), dsManifest.Tables(0).Rows(0), "detail") & "", "'", "`"))

            ' Shows progress as the zero-based row index against the last index, so the third of
            ' ten rows reads [2]  / 9. DoEvents lets the form repaint between rows.
            Cmd_Items.Text = mMessage & " [" & itm & "]  / " & (dsUpdateCOlumns.Tables(0).Rows.Count - 1)
            Application.DoEvents()
        Next
        Cmd_Items.Text = mMessage
        conx.Close()

        Dim COMPLETED As Date = Now
        ' Reports the start and finish clock times and the whole minutes between them.
        MsgBox("Started at: " & FormatDateTime(MyStartedAt, DateFormat.ShortTime) & vbCrLf & _
               "Finished at: " & FormatDateTime(COMPLETED, DateFormat.ShortTime) & vbCrLf & _
               "Time spent: " & DateDiff(DateInterval.Minute, MyStartedAt, COMPLETED) & " minutes")
    End Sub

    ''' <summary>
    ''' Wraps a value in single quotes after doubling backslashes and single quotes; value &amp; ""
    ''' turns Nothing or DBNull into an empty string. For example, it's becomes 'it''s' and a\b
    ''' becomes 'a\\b'.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal value As Object) As String
        Return "'" & CStr(value & "").Replace("\", "\\").Replace("'", "''") & "'"
    End Function

    ' The sheet's cell of this manifest field in Row, or Nothing (read as 0 or empty) when the
    ' manifest marks the field not present (999).
    Private Shared Function SheetCell(ByVal Row As DataRow, ByVal Manifest As DataRow, ByVal Field As String) As Object
        ' Manifest must have a column named Field, or the lookup by name throws before the 999
        ' test.
        If Manifest.Item(Field) = 999 Then Return Nothing
        ' The manifest value is a column position written by the header loop, so the cell is read
        ' by ordinal, not by name.
        Return Row.Item(Manifest.Item(Field))
    End Function

    ''' <summary>
    ''' Builds a backtick-quoted identifier for the manifest update, doubling embedded backticks;
    ''' for example, a`b becomes `a``b`.
    ''' </summary>
    Private Shared Function SqlColumnName(ByVal name As String) As String
        Return "`" & name.Replace("`", "``") & "`"
    End Function
End Class
