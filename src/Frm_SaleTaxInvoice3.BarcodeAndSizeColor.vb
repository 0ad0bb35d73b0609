' Picks an item on the sale tax invoice form through the barcode search combo and prices it by
' size and colour. The dropdown handler fills the combo with items matching the typed text, using
' one of three query shapes chosen by PostableItem_Visible. The after-select handler reads the
' chosen row's Id, Name and Local Id, loads the item's units, and adds the item through either the
' size/colour path or the plain barcode path. The size and colour change handlers share one price
' lookup that writes retail and discounted prices into the rate fields. Item lookups filter on the
' company and fiscal year and on Item_VoucherTypeId.
Imports MySql.Data.MySqlClient
Imports DORNEMEX.Common
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a row is chosen in the barcode combo. A positive MyId loads units and, depending
    ''' on the size and colour flags, adds the item; otherwise the unit combos are reloaded and the
    ''' multipliers reset. Update_net runs on both paths, so totals are recalculated even when the
    ''' selection is cleared.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemAddbyBarcode_AfterSelectEvent() Handles SlcMultiCombo_ItemAddbyBarcode.AfterSelectEvent
        If Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) > 0 Then
            ' The "Local Id", "Id" and "Name" keys must match the column aliases produced by the
            ' dropdown query; all three query shapes there supply them.
            tb_LblItemLocalId.Text = SlcMultiCombo_ItemAddbyBarcode.SelectedRow("Local Id")
            SlcMultiCombo_ItemAddbyBarcode.MyId = SlcMultiCombo_ItemAddbyBarcode.SelectedRow("Id")
            ' Puts the chosen row's name into the combo text, since the dropdown sets
            ' DisplayMember to the id column.
            SlcMultiCombo_ItemAddbyBarcode.MyText = SlcMultiCombo_ItemAddbyBarcode.SelectedRow("Name")
            ' Only unit rows whose level is in VisibleLevels are offered, and the same list fills
            ' both the quantity unit combo and the rate unit combo.
            Common.FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")
            Common.FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")
            ' The flag is set before the two unit change handlers are invoked directly, so it
            ' already reads True when they run.
            UnitComboFilled = True
            Cmb_Unit_SelectedIndexChanged(Me, Nothing)
            Cmb_UnitRate_SelectedIndexChanged(Me, Nothing)

            ' Only two settings act here: size and colour both shown, or both hidden. If just one
            ' is shown, neither branch runs and the item is not added, though the grid-entry call
            ' and Update_net below still run.
            If color_visible = 1 And Size_Visible = 1 Then
                ' Sizes and colours are limited to those linked to this item in items_sizes and
                ' items_colors, and to the company and fiscal year held in Common.
                Common.FillComboBox(Cmb_Sizes, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & Size_VoucherTypeId & " and company_id=" & Common.Company_Id & " and fiscalyear_id=" & Common.FiscalYear_id & " and customertype_id in (select size_id from items_sizes where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")
                Common.FillComboBox(Cmb_Colors, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & color_vouchertypeid & " and company_id=" & Common.Company_Id & " and fiscalyear_id=" & Common.FiscalYear_id & " and customertype_id in (select color_id from items_colors where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")

                ' Fetches the item for the currently selected size and colour. Prices come from
                ' items_sizes, so the size sets the price; the colour join only requires that the
                ' colour is linked to the item, otherwise no row comes back.
                Dim aa As DataSet = MyDataSet("select items.display_id, items.item_name, items_sizes.retail_price, items_sizes.discounted_price, sizes.customertype_id as size_id, colors.customertype_id as color_id, heads.item_name as head_name,category.customertype_name as category_name  " & _
                                                " from items  inner join items_sizes  on items.item_id= items_sizes.item_id   inner join items_colors on items.item_id=items_colors.item_id  inner join customer_type sizes on sizes.customertype_id=items_sizes.size_id   inner join customer_type colors on colors.customertype_id=items_colors.color_id   inner join items heads on heads.Item_id=items.head_Itemid   inner join customer_type category on category.customertype_id=items.itemscategory_id  " & _
                                                " where items.vouchertype_id in (" & Item_VoucherTypeId & ") and  items.item_id=" & MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and  items_sizes.size_id=" & MyConvertToDecimal(Cmb_Sizes.SelectedValue) & " and  items_colors.color_id=" & MyConvertToDecimal(Cmb_Colors.SelectedValue), "items")

                ' With no matching row, the text, local id and rates keep the values set above.
                If aa.Tables(0).Rows.Count > 0 Then
                    ' Shows head and item name together; for example, head "Shirts" and item
                    ' "Polo" give "Shirts / Polo".
                    SlcMultiCombo_ItemAddbyBarcode.MyText = aa.Tables(0).Rows(0)("head_name") & " / " & aa.Tables(0).Rows(0)("item_name")
                    tb_LblItemLocalId.Text = aa.Tables(0).Rows(0)("display_id")
                    Tb_TxtItemsRetailRateC = aa.Tables(0).Rows(0)("retail_price")
                    Tb_TxtItemsRateC.Text = aa.Tables(0).Rows(0)("discounted_price")
                End If

                ' Focus then moves to the size combo so a size can be picked, while the plain path
                ' below returns focus to the barcode combo for the next scan.
                AddbyBarcodebySizeColor(SlcMultiCombo_ItemAddbyBarcode)
                Cmb_Sizes.Focus()
            ElseIf color_visible = 0 And Size_Visible = 0 Then
                AddbyBarcode(SlcMultiCombo_ItemAddbyBarcode)
                SlcMultiCombo_ItemAddbyBarcode.Focus()
            End If
            ' When BarcodeScanning_Brief is 0, the grid cell-enter handler is called directly with
            ' no sender or arguments.
            If BarcodeScanning_Brief = 0 Then
                Grd_SaleTax_CellEnter(Nothing, Nothing)
            End If
        Else
            ' Querying units of item id 0 reloads both unit combos for the cleared selection; the
            ' unit multipliers go back to 1 and the filled flag is cleared.
            Common.FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")
            Common.FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")
            UnitQtyEqualTo = 1
            UnitRateEqualTo = 1
            UnitComboFilled = False
        End If
        Update_net()
    End Sub
    ''' <summary>
    ''' Rebuilds the list each time the combo drops down, using the typed text as a LIKE pattern.
    ''' Without numeric company and fiscal year values it returns before any query, leaving the
    ''' previous table in place.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemAddbyBarcode_Dropdown() Handles SlcMultiCombo_ItemAddbyBarcode.Dropdown
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then
            Exit Sub
        End If
        Dim cmd As New MySqlCommand
        ' Mode 1 lists postable items with their head, mode 0 lists non-postable items with their
        ' category, and mode 2 unions both with names tagged [ITM], [CLS] or [CAT].
        Select Case PostableItem_Visible
            Case 1
                If color_visible = 0 And Size_Visible = 0 Then
                    cmd = New MySqlCommand("SELECT items.item_id as 'Id' ,items.item_name as Name, item_heads.item_name as Head,items.PackingName as Packing ,items.display_id as 'Local Id'  " & _
                                " FROM items  " & _
                                " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                " WHERE  " & _
                                " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and (items.item_name like @search " & " or items.ref like @search)", conn)

                Else
                    ' With sizes or colours on, the search matches the head name instead of the
                    ' reference.
                    cmd = New MySqlCommand("SELECT items.item_id as 'Id' ,items.item_name as Name, item_heads.item_name as Head,items.PackingName as Packing ,items.display_id as 'Local Id'  " & _
                                " FROM items  " & _
                                " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                " WHERE  " & _
                                " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and (items.item_name like @search" & _
                                " or item_heads.item_name like @search)", conn)
                End If
            ' The inner join on category drops any non-postable item whose category has no
            ' customer_type row.
            Case 0
                cmd = New MySqlCommand("SELECT items.item_id as 'Id' ,items.item_name as Name,customer_type.customertype_name as Category ,items.display_id as 'Local Id' " & _
                            " FROM items " & _
                            " inner join customer_type on items.itemscategory_id=customer_type.customertype_id " & _
                            " WHERE  " & _
                            " items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                            " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and items.item_name like @search", conn)
            ' Built as a string so the second SELECT can be appended. Both halves must return the
            ' same four columns in the same order for the UNION, which also removes duplicate
            ' rows.
            Case 2
                Dim abc As Object = "SELECT items.item_id as 'Id' ,concat('[ITM] ',items.item_name) as Name, concat('[CLS] ',item_heads.item_name) as 'CLS/CAT' ,items.display_id as 'Local Id'  " & _
                                " FROM items  " & _
                                " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                " WHERE  " & _
                                " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and items.item_name like @search "
                abc = abc & "union SELECT items.item_id as 'Id' ,concat('[CLS] ',items.item_name) as Name, concat('[CAT] ',customer_type.customertype_name)  as 'CLS/CAT' ,items.display_id as 'Local Id' " & _
                            " FROM items " & _
                            " inner join customer_type on items.itemscategory_id=customer_type.customertype_id " & _
                            " WHERE  " & _
                            " items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                            " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and items.item_name like @search"
                cmd = New MySqlCommand(abc, conn)
        End Select
        ' One parameter serves every @search in the query. Single quotes are removed and the text
        ' is wrapped in wildcards, so typing O'Neil searches "%ONeil%".
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_ItemAddbyBarcode.MyText, "'", "") & "%")
        Dim dtbl As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dtbl)
        SlcMultiCombo_ItemAddbyBarcode.Table = dtbl
        SlcMultiCombo_ItemAddbyBarcode.DisplayMember = "id"
        ' Each ReDim Preserve grows the array by one slot; mode 1, for example, yields Id, Name,
        ' Head, Local Id. The third name must match the alias in the query for that mode, such as
        ' 'CLS/CAT' in mode 2.
        Dim array As String() = New String() {}
        Dim i As Integer = 0
        ReDim Preserve array(i)
        array(i) = "Id"
        i = i + 1
        ReDim Preserve array(i)
        array(i) = "Name"
        i = i + 1
        If PostableItem_Visible = 0 Then
            ReDim Preserve array(i)
            array(i) = "Category"
            i = i + 1
        ElseIf PostableItem_Visible = 1 Then
            ReDim Preserve array(i)
            array(i) = "Head"
            i = i + 1
        ElseIf PostableItem_Visible = 2 Then
            ReDim Preserve array(i)
            array(i) = "CLS/CAT"
            i = i + 1
        End If
        ReDim Preserve array(i)
        array(i) = "Local Id"
        i = i + 1
        SlcMultiCombo_ItemAddbyBarcode.ColumnsToDisplay = array
    End Sub
#Region "Item Size/Color Settings Visibility"

#End Region
    ''' <summary>
    ''' Re-reads prices when the colour changes. All four combos must hold numeric values, otherwise
    ''' nothing is queried.
    ''' </summary>
    Private Sub Cmb_Colors_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles Cmb_Colors.SelectedValueChanged
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Sizes.SelectedValue) = False Or IsNumeric(Cmb_Colors.SelectedValue) = False Then
            Exit Sub
        End If
        ' Stores the colour's display_id first; prices then change only if the item joins with
        ' both the selected size and the selected colour.
        Dim ab1 As DataSet = MyDataSet("select display_id from customer_type where customertype_id=" & Cmb_Colors.SelectedValue, "customer_type")
        If ab1.Tables(0).Rows.Count > 0 Then
            Txt_ColorDisplayId = ab1.Tables(0).Rows(0).Item(0)
            Dim ab As DataSet = MyDataSet("select items.display_id, items_sizes.retail_price, items_sizes.discounted_price, sizes.display_id as size_id, colors.display_id as color_id " & _
                " from items " & _
                " inner join items_sizes  on items.item_id= items_sizes.item_id  " & _
                " inner join items_colors on items.item_id=items_colors.item_id " & _
                " inner join customer_type sizes on sizes.customertype_id=items_sizes.size_id  " & _
                " inner join customer_type colors on colors.customertype_id=items_colors.color_id  " & _
                " where items.vouchertype_id in (" & Item_VoucherTypeId & ") and  items.item_id=" & MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and  items_sizes.size_id=" & Cmb_Sizes.SelectedValue & " and  items_colors.color_id=" & Cmb_Colors.SelectedValue, "items")
            If ab.Tables(0).Rows.Count > 0 Then
                Tb_TxtItemsRetailRateC = ab.Tables(0).Rows(0)("retail_price")
                Tb_TxtItemsRateC.Text = ab.Tables(0).Rows(0)("discounted_price")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the colour handler but stores the size's display_id. A change in either combo
    ''' re-runs the same price lookup, so the rates follow the latest size and colour pair.
    ''' </summary>
    Private Sub Cmb_Sizes_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles Cmb_Sizes.SelectedValueChanged
        If IsNumeric(Cmb_Company.SelectedValue) = False Or IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Sizes.SelectedValue) = False Or IsNumeric(Cmb_Colors.SelectedValue) = False Then
            Exit Sub
        End If
        Dim ab1 As DataSet = MyDataSet("select display_id from customer_type where customertype_id=" & Cmb_Sizes.SelectedValue, "customer_type")
        If ab1.Tables(0).Rows.Count > 0 Then
            Txt_SizeDisplayId = ab1.Tables(0).Rows(0).Item(0)
            Dim ab As DataSet = MyDataSet("select items.display_id, items_sizes.retail_price, items_sizes.discounted_price, sizes.display_id as size_id, colors.display_id as color_id " & _
                " from items " & _
                " inner join items_sizes  on items.item_id= items_sizes.item_id  " & _
                " inner join items_colors on items.item_id=items_colors.item_id " & _
                " inner join customer_type sizes on sizes.customertype_id=items_sizes.size_id  " & _
                " inner join customer_type colors on colors.customertype_id=items_colors.color_id  " & _
                " where items.vouchertype_id in (" & Item_VoucherTypeId & ") and  items.item_id=" & MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and  items_sizes.size_id=" & Cmb_Sizes.SelectedValue & " and  items_colors.color_id=" & Cmb_Colors.SelectedValue, "items")
            If ab.Tables(0).Rows.Count > 0 Then
                Tb_TxtItemsRetailRateC = ab.Tables(0).Rows(0)("retail_price")
                Tb_TxtItemsRateC.Text = ab.Tables(0).Rows(0)("discounted_price")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Hold the display_id of the last colour and size looked up, kept as Object straight from the
    ''' data row.
    ''' </summary>
    Private Txt_ColorDisplayId, Txt_SizeDisplayId As Object

#Region "Unit,Qty & Rate Textboxes settings"

#End Region
#Region "Barcode Scanning Setting"
#End Region
End Class
