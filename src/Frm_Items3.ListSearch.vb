' Searches the item master for the voucher type held in Me.Tag and lists matches in Grd_Results,
' from which a row can be opened for editing. The Show Results handler first checks the user's
' Search right, validates the checked filters, then builds a SELECT whose columns and joins follow
' the visibility flags and the postable choice, appends the filter conditions and binds the filled
' DataSet to the grid. Double-click or Space loads the current row's item_id through Fill_All and,
' when the tree is shown, selects its node. The grid setup reads columns by the aliases the query
' builder produces, so both must change together.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Drawing.Image
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        ' Ignores clicks that arrive before the form has been created.
        If Not Me.Created Then Exit Sub

        Dim cmd As MySqlCommand
        ' Returns right_id, or 0 through ifnull, for this user's Search right on the voucher type
        ' in Me.Tag.
        cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row exists, ExecuteScalar gives Nothing, which converts to 0, so a
        ' missing row blocks the search just as a null right_id does.
        Dim RowsCount As Integer = cmd.ExecuteScalar
        If RowsCount = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Call Log(Me.Tag, "SHOW RESULT", "")
        ' Validation runs only when ShowResult_Auto is 0. Otherwise a checked filter with a
        ' non-numeric selection is dropped later, because each filter below also tests IsNumeric.
        If ShowResult_Auto = 0 Then
            ' VB's And does not short-circuit, so IsNumeric is evaluated even when the box is
            ' unchecked.
            If Chk_BrandFind.Checked = True And Not IsNumeric(Cmb_BrandFind.SelectedValue) Then
                MsgBox("Please select the Brand first", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Chk_ItemsHeadOfAccountFind.Checked = True And Not IsNumeric(SlcMultiCombo_ItemsHeadOfAccountFind.MyId) Then

                MsgBox("Please select the " + HeadofArticle_Caption + " first", MsgBoxStyle.Critical)
                Exit Sub
            End If


            If Chk_OriginFind.Checked = True And Not IsNumeric(Cmb_OriginFind.SelectedValue) Then
                MsgBox("Please select the Origin first", MsgBoxStyle.Critical)
                Exit Sub
            End If


            If Chk_ItemCategoryFind.Checked = True And Not IsNumeric(Cmb_ItemsCategoryFind.SelectedValue) Then
                MsgBox("Please select the Category first", MsgBoxStyle.Critical)
                Exit Sub
            End If


            If Chk_Group1Find.Checked = True And Not IsNumeric(Cmb_Group1Find.SelectedValue) Then
                MsgBox("Please select the " + Group1_Caption + " first", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If Chk_Group2Find.Checked = True And Not IsNumeric(Cmb_Group2Find.SelectedValue) Then
                MsgBox("Please select the " + Group2_Caption + " first", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim mysql As String
        ' When Cmb_IsPostableFind is at index 0, one row per item is returned with no unit
        ' columns. Otherwise items_unit is joined and scancodes are left-joined, giving one row
        ' per unit per barcode, with a null barcode for units that have none. A visible brand,
        ' origin or group column uses an inner join, so an item whose id has no matching
        ' customer_type row drops out. For example, with Brand_Visible = 1 and an unmatched
        ' Brand_id, the item is excluded.
        mysql = "SELECT items.fiscalyear_id, items.companies_id, items.vouchertype_id,items.display_id as Id, items.item_id, items.item_name as 'Name' , items.Ref as 'Ref Code' ,customer_type.customertype_name as '" + Me.Category_Caption + "' " &
IIf(HeadofArticle_visible = 0, "", ",heads.item_name as '" + HeadofArticle_Caption + "' ") &
IIf(Cmb_IsPostableFind.SelectedIndex = 0, "", " ,items_unit_scancodes.scancode as '" + Me.Barcode_Caption + "' ") &
IIf(Brand_Visible = 0, "", ",Brands.customertype_name as '" + Me.Brand_Caption + "'") &
IIf(Origin_Visible = 0, "", ",Origins.customertype_name as '" + Me.Origin_Caption + "'") &
IIf(Group1_Visible = 0, "", ",Group1s.customertype_name as '" + Me.Group1_Caption + "'") &
IIf(Group2_Visible = 0, "", ",Group2s.customertype_name as '" + Me.Group2_Caption + "'") &
                IIf(Cmb_IsPostableFind.SelectedIndex = 0, "", ",level,items_unit.itemunit_id,items_unit.uom_name as Unit, items_unit.Multiplier as X " &
IIf(MaxSelling_Visible = 1, ",items_unit.max_price as '" + MaxSelling_Caption + "'", "") &
IIf(MinSelling_Visible = 1, ",items_unit.min_price as '" + MinSelling_Caption + "'", "") &
IIf(Retail_visible = 1, ",items_unit.retail_price as '" + RetailPrice_Caption + "'", "") &
",items_unit.discounted_price as '" & DiscPrice_Caption & "'" &
IIf(Cost_Visible = 1, ",items_unit.cost_price as 'Cost' ", "")) &
IIf(TaxSetup_Visible = 1, ",items.Tax_Multiplier as '" + Tax_Caption + "'", "") &
IIf(TaxSetup_Visible = 1, ",items.Tax2_Multiplier as '" + Tax_Caption + " 2'", "") &
",items.DiscPerentOnDiscountedPrice as 'Disc %'" &
 " FROM items " &
 " INNER JOIN customer_type ON items.itemscategory_id = customer_type.customertype_id" &
    IIf(Cmb_IsPostableFind.SelectedIndex = 0, "", " inner join items_unit on items.item_id=items_unit.item_id" +
    " left outer join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id") &
IIf(HeadofArticle_visible = 0, "", " LEFT OUTER JOIN items HEADs ON items.head_Itemid = HEADs.ITEM_id ") &
IIf(Brand_Visible = 0, "", " INNER JOIN customer_type BRANDS ON items.BRAND_id = BRANDS.customertype_id ") &
IIf(Origin_Visible = 0, "", " INNER JOIN customer_type ORIGINS ON items.Origin_id = ORIGINS.customertype_id ") &
IIf(Group1_Visible = 0, "", " INNER JOIN customer_type GROUP1S ON items.GROUP1_id = GROUP1S.customertype_id ") &
IIf(Group2_Visible = 0, "", " INNER JOIN customer_type GROUP2S ON items.GROUP2_id = GROUP2S.customertype_id ")
        ' Every condition starts with " and" because the text is appended after "where 1=1".
        ' Fiscal year and company apply only when their combo text is non-empty.
        Dim FilterPart As String
        FilterPart = " and items.vouchertype_id=(" & Me.Tag & ") " &
        IIf(Cmb_FiscalYear.Text = "", "", " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue) &
       IIf(Cmb_Companies.Text = "", "", " and items.companies_id=" & Cmb_Companies.SelectedValue & " ") &
        IIf(Txt_VoucherIdFrom.Text = "", "", " and items.display_id>=@VoucherIdFrom") &
        IIf(Txt_VoucherIdTo.Text = "", "", " and items.display_id<=@VoucherIdTo") &
        IIf(Txt_ItemFind.Text = "", "", " and items.item_name like @ItemFind ") &
        IIf(Txt_barcodeFind.Text = "", "", IIf(Cmb_IsPostableFind.SelectedIndex = 0, " and exists (select 1 from items_unit bu inner join items_unit_scancodes bs on bu.itemunit_id=bs.itemunit_id where bu.item_id=items.item_id and bs.scancode = @BarcodeFind) ", " and items_unit_scancodes.scancode = @BarcodeFind ")) &
        IIf(Txt_RefFind.Text = "", "", " and items.ref like @RefFind ")
        ' The numeric ids are concatenated straight into the SQL. The IsNumeric test keeps an
        ' empty or unselected value out of it.
        If Chk_ItemCategoryFind.Checked = True And IsNumeric(Cmb_ItemsCategoryFind.SelectedValue) Then
            FilterPart = FilterPart & " and items.itemscategory_id=" & Cmb_ItemsCategoryFind.SelectedValue
        End If
        If Chk_BrandFind.Checked = True And IsNumeric(Cmb_BrandFind.SelectedValue) Then
            FilterPart = FilterPart & " and items.Brand_Id=" & Cmb_BrandFind.SelectedValue
        End If


        ' Unlike the other filters, this one has no validation above. A checked box without a
        ' numeric id simply adds no condition.
        If Chk_BrandCustFind.Checked = True And IsNumeric(SlcMultiCombo_BrandFind.MyId) Then
            FilterPart = FilterPart & " and items.BrandCust_Id=" & SlcMultiCombo_BrandFind.MyId
        End If


        If Chk_OriginFind.Checked = True And IsNumeric(Cmb_OriginFind.SelectedValue) Then
            FilterPart = FilterPart & " and items.Origin_Id=" & Cmb_OriginFind.SelectedValue
        End If
        If Chk_Group1Find.Checked = True And IsNumeric(Cmb_Group1Find.SelectedValue) Then
            FilterPart = FilterPart & " and items.group1_Id=" & Cmb_Group1Find.SelectedValue
        End If
        If Chk_Group2Find.Checked = True And IsNumeric(Cmb_Group2Find.SelectedValue) Then
            FilterPart = FilterPart & " and items.group2_Id=" & Cmb_Group2Find.SelectedValue
        End If

        ' The index doubles as the ispostable value: 0 or 1 filters on it, and 2 adds no
        ' condition. At index 2 the unit joins are still present, so items without any items_unit
        ' row are excluded.
        If Cmb_IsPostableFind.SelectedIndex <> 2 Then
            FilterPart = FilterPart & " and items.ispostable=" & Cmb_IsPostableFind.SelectedIndex
        End If
        ' The selected index is used directly as the unit level. At postable index 0 there is no
        ' items_unit join, so an EXISTS subquery tests the item's units instead.
        If Cmb_UnitLevel.SelectedIndex <> 0 Then
            If Cmb_IsPostableFind.SelectedIndex = 0 Then
                FilterPart = FilterPart & " and exists (select 1 from items_unit lu where lu.item_id=items.item_id and lu.level=" & Cmb_UnitLevel.SelectedIndex & ")"
            Else
                FilterPart = FilterPart & " and items_unit.level=" & Cmb_UnitLevel.SelectedIndex
            End If
        End If

        If Chk_ItemsHeadOfAccountFind.Checked = True And IsNumeric(SlcMultiCombo_ItemsHeadOfAccountFind.MyId) Then
            ' The head id passes through MyConvertToDecimal before being concatenated.
            FilterPart = FilterPart & " and items.head_Itemid=" & MyConvertToDecimal(SlcMultiCombo_ItemsHeadOfAccountFind.MyId)
        End If


        ' When units are joined, rows sort by item name and then level, so an item's units stay
        ' together in level order.
        Dim cmd5 As New MySqlCommand(mysql + " where  1=1 " + FilterPart + " order by items.item_name" & IIf(Cmb_IsPostableFind.SelectedIndex = 0, "", ",level"), conn)
        cmd5.Parameters.AddWithValue("@VoucherIdFrom", Txt_VoucherIdFrom.Text)
        cmd5.Parameters.AddWithValue("@VoucherIdTo", Txt_VoucherIdTo.Text)
        ' Apostrophes are stripped and the text is wrapped in % for a contains match: "O'Neil"
        ' becomes "%ONeil%". The ref text is wrapped but not stripped.
        cmd5.Parameters.AddWithValue("@ItemFind", "%" & Replace(Txt_ItemFind.Text, "'", "") & "%")
        cmd5.Parameters.AddWithValue("@BarcodeFind", Txt_barcodeFind.Text)
        cmd5.Parameters.AddWithValue("@RefFind", "%" & Txt_RefFind.Text & "%")
        ' A timeout of 0 lets the query run without a time limit.
        cmd5.CommandTimeout = 0
        Dim Ds_Names As New System.Data.DataSet
        Dim Da_Names As New MySqlDataAdapter
        Da_Names.SelectCommand = cmd5
        Da_Names.Fill(Ds_Names, "items")

        Grd_Results.DataSource = Ds_Names
        Grd_Results.DataMember = "items"
        Grd_Results.RowHeadersVisible = False
        ' "Selected" is not among the query's columns, so the grid must already hold that column.
        ' Columns("Selected") would otherwise return Nothing and the Width assignment would throw.
        Grd_Results.Columns("Selected").Width = 55
        Grd_Results.Columns("fiscalyear_id").Visible = False
        Grd_Results.Columns("companies_id").Visible = False
        Grd_Results.Columns("vouchertype_id").Visible = False
        Grd_Results.Columns("Id").Width = 50
        Grd_Results.Columns("item_id").Visible = False
        Grd_Results.Columns("Name").Width = 250
        Grd_Results.Columns(Category_Caption).Width = 70 'Category
        ' Unit columns are sized and hidden only at index 1. At index 2 they exist but keep their
        ' default widths, and level and itemunit_id stay visible.
        If Cmb_IsPostableFind.SelectedIndex = 1 Then
            Grd_Results.Columns("level").Visible = False
            Grd_Results.Columns("itemunit_id").Visible = False
            Grd_Results.Columns("Unit").Width = 50
            Grd_Results.Columns("X").Width = 50
            Grd_Results.Columns(DiscPrice_Caption).Width = 70
            ' These captioned columns exist only when their flags added them to the SELECT, so
            ' each access is guarded by the same flag.
            If Retail_visible = 1 Then Grd_Results.Columns(RetailPrice_Caption).Width = 70
            If Cost_Visible = 1 Then Grd_Results.Columns("Cost").Width = 70
            If TaxSetup_Visible = 1 Then Grd_Results.Columns(Tax_Caption).Width = 70
            If TaxSetup_Visible = 1 Then Grd_Results.Columns(Tax_Caption + " 2").Width = 70

        End If
        ' Processes pending window messages so the grid repaints before the styling and counts are
        ' applied.
        Application.DoEvents()
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Grd_Results.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' The total is also copied to the standing count, and the selected count restarts at 0 for
        ' the new result set.
        Tb_StatusTotalCount.Text = Grd_Results.Rows.Count
        Txt_StandingCount.Text = Tb_StatusTotalCount.Text
        Tb_StatusSelectedCount.Text = 0
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Tb_Revert means an entry is already open in the form, so loading another row
        ' is refused.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        ' The tab switches before this check, so a double-click on an empty area still moves to
        ' the entry tab.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub

        ' Loads the row's hidden item_id into the entry tab; the two zeros are passed as Fill_All
        ' expects.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("item_id").Value, 0, 0)

        If Treeview_visible = 1 Then
            Dim mainfound() As TreeNode
            ' Tree nodes are keyed "C" plus the item id, so item 42 is found as "C42". The search
            ' includes all child levels.
            mainfound = Tvw_COA.Nodes.Find("C" & Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("item_id").Value, True)
            If mainfound.Length > 0 Then
                Tvw_COA.SelectedNode = mainfound(0)
                Tvw_COA.Focus()
            End If
        End If
        ' Clears any row filter on the first table of Ds_Coa so its default view shows every row
        ' again.
        Ds_Coa.Tables(0).DefaultView.RowFilter = ""


    End Sub

    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        Select Case e.KeyChar
            ' The Space key reuses the double-click handler, passing its KeyPressEventArgs as
            ' plain EventArgs.
            Case Chr(32)
                Call Grd_Results_DoubleClick(sender, e)
        End Select
    End Sub
End Class
