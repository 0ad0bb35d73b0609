' Loads one item record from a filtered list view into this entry form, after checking that the
' logged-in user has Search rights for the voucher type held in the form's Tag. Fill_All applies
' an item-id or display-id filter to Ds_Coa, picks a row by position, queries the full item row,
' and writes its fields into text boxes and combos through ShowComboText. It switches groups of
' layout panels on or off depending on whether the item has a head item and whether it is
' postable. It then fills the opening-balance, recipe and process-mapping grids when their
' form-level visibility flags equal 1. It ends by clearing the stock grids, stacking the panels
' vertically, switching to the entry tab and writing a log entry.
Partial Public Class Frm_Items2
    Inherits System.Windows.Forms.Form

#Region "Functions"

#Region "Fill FUnctions"

    ''' <summary>
    ''' Item_Id takes precedence over Display_Id, and RowPosition indexes the resulting filtered
    ''' view of Ds_Coa. Every exit before the Tb_Main toggle blanks the form, or leaves it as it is
    ''' when rights fail.
    ''' </summary>
    Private Sub Fill_All(ByVal Item_Id As Long, ByVal RowPosition As Integer, ByVal Display_Id As Integer)

    
        'Rights Start
        Dim Rights_Cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights " & _
                                                                   "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                                                   "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") " & _
                                                                   "AND (rights.user_id = (select user_id from users where user_name=@user_name) ) " & _
                                                                   "AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", _
                                                                   Conn)
        ' The user name comes from the login form's text box and is sent as a parameter, while the
        ' voucher type id is taken from Me.Tag and concatenated into the SQL.
        Rights_Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and assigning Nothing to an
        ' Integer gives 0. Both "no row" and a null right_id therefore end in the rights message.
        Dim HasRs As Integer = Rights_Cmd.ExecuteScalar
        If HasRs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'Rights Ends

        If Item_Id > 0 Then
            ' The filter is left set on Ds_Coa's shared default view after this method returns.
            ' For example, Item_Id=0 and Display_Id=15 give "Display_Id=15", and both at 0 clear
            ' the filter so the whole list is visible.
            Ds_Coa.Tables(0).DefaultView.RowFilter = "item_id=" & Item_Id
        Else
            If Display_Id > 0 Then
                Ds_Coa.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
            Else
                Ds_Coa.Tables(0).DefaultView.RowFilter = ""
            End If
        End If

        ' An empty filtered view blanks the form rather than showing the previous item.
        If Ds_Coa.Tables(0).DefaultView.Count = 0 Then
            Blank_All()
            Exit Sub
        End If

        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        Else
            ' RowPosition must lie within 0 to Count-1 of the filtered view. With 3 matching rows,
            ' RowPosition 3 blanks the form.
            If RowPosition > (Ds_Coa.Tables(0).DefaultView.Count - 1) Then
                Blank_All()
                Exit Sub
            End If
        End If

        'Row Exisits
        '------------------------------------------------------------------------------------------------------------------------------
        Tb_Main.Visible = Not Tb_Main.Visible

        '---------------------------------------
        'Fill Master Table
        '---------------------------------------
        Dim MainCmd As New MySql.Data.MySqlClient.MySqlCommand
        ' Each of the four queries below gets its own command, dataset and adapter, so leftover
        ' rows from one fill cannot mix into another.
        Dim MainDs As New DataSet
        Dim MainDa As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim OB_Cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim OB_Ds As New DataSet
        Dim OB_Da As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim RM_Cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim RM_Ds As New DataSet
        Dim RM_Da As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim PM_Cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim PM_Ds As New DataSet
        Dim PM_Da As New MySql.Data.MySqlClient.MySqlDataAdapter

        ' The inner joins mean the item is found only when its voucher type, category and
        ' chart-of-accounts rows all exist. The left join leaves headofaccount null when the item
        ' has no head item.
        MainCmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT Items.*, items_1.item_name AS headofaccount, customer_type.customertype_name, coa.coa_name AS item_coaname  " & _
                                        " FROM ((items INNER JOIN vouchertype ON (items.VoucherType_Id = vouchertype.vouchertype_id)) INNER JOIN customer_type ON (items.itemscategory_id = customer_type.customertype_id)) INNER JOIN coa ON (items.item_coaid = coa.coa_id)" & _
                                        " LEFT OUTER JOIN items items_1 ON items.head_itemid = items_1.item_id" & _
                                        " WHERE items.item_id =" & Ds_Coa.Tables(0).DefaultView.Item(RowPosition).Item("item_id"), Conn)
        MainDa.SelectCommand = MainCmd
        MainDs.Reset()
        MainDa.Fill(MainDs, "Items")
        ' When the joined query returns no row, all field filling is skipped, but the stock grids,
        ' panel layout, tab switch and log below still run using whatever the text boxes already
        ' hold.
        If MainDs.Tables(0).Rows.Count > 0 Then
            Txt_ItemId.Text = MainDs.Tables(0).DefaultView.Item(0).Item("item_id")
            Txt_DisplayId.Text = MainDs.Tables(0).DefaultView.Item(0).Item("display_id")
            Cmb_Active.Text = IIf(MainDs.Tables(0).DefaultView.Item(0).Item("active") = 1, "Yes", "No")

            ' The Units combo is filled before ShowComboText sets its selection below, so the
            ' stored unit_id can be found in the list.
            FillComboBox(Cmb_Units, "Units", "units.unit_id", "units.unit_name", "where readonly=1", "")

            ' CType of a DBNull value to Long throws, so each id column passed to ShowComboText
            ' must be non-null in the database.
            ShowComboText(Cmb_ItemsCategory, CType(MainDs.Tables(0).DefaultView.Item(0).Item("itemscategory_id"), Long))

            ShowComboText(Cmb_Brand, CType(MainDs.Tables(0).DefaultView.Item(0).Item("Brand_Id"), Long))
            ShowComboText(Cmb_Origin, CType(MainDs.Tables(0).DefaultView.Item(0).Item("Origin_Id"), Long))
            ShowComboText(Cmb_Units, CType(MainDs.Tables(0).DefaultView.Item(0).Item("unit_id"), Long))

            ShowComboText(Cmb_Group1, CType(MainDs.Tables(0).DefaultView.Item(0).Item("Group1_id"), Long))
            ShowComboText(Cmb_Group2, CType(MainDs.Tables(0).DefaultView.Item(0).Item("Group2_id"), Long))

            ' The owner id is kept in form-level state rather than being shown in a control.
            RecordOwner_UserId = CType(MainDs.Tables(0).DefaultView.Item(0).Item("Owner_Id"), Integer)

            ' A null or 0 value in ispostable counts as "Group", and any other value counts as
            ' "Article". The panel-visibility tests below depend on this same text.
            Cmb_IsPostable.Text = IIf(MainDs.Tables(0).DefaultView.Item(0).Item("ispostable") Is DBNull.Value OrElse MainDs.Tables(0).DefaultView.Item(0).Item("ispostable") = 0, "Group", "Article")

            ' A null head item marks a top-level item. Its head-of-account row is collapsed to
            ' height 0, and the category row is shown at height 26.
            If TypeOf MainDs.Tables(0).DefaultView.Item(0).Item("headofaccount") Is DBNull Then
                Tlp0.Visible = True
                ' Tlp1 through Tlp_4 are shown only for postable items, and Tlp_4 is decided again
                ' further down.
                If MainDs.Tables(0).DefaultView.Item(0).Item("ispostable") Is DBNull.Value OrElse MainDs.Tables(0).DefaultView.Item(0).Item("ispostable") = 0 Then
                    Tlp1.Visible = False
                    Tlp2.Visible = False
                    Tlp3.Visible = False
                    Tlp_4.Visible = False
                Else
                    Tlp1.Visible = True
                    Tlp2.Visible = True
                    Tlp3.Visible = True
                    Tlp_4.Visible = True
                End If

                SlcMultiCombo_HeadOfAccount.Visible = False
                Lbl_HeadOfAccount.Visible = False
                ' GetPositionFromControl returns row -1 when the label is not in Tlp0, so this
                ' check keeps RowStyles from being indexed with -1.
                If Tlp0.GetPositionFromControl(Lbl_HeadOfAccount).Row >= 0 Then
                    Tlp0.RowStyles(Tlp0.GetPositionFromControl(Lbl_HeadOfAccount).Row).Height = 0
                End If

                Cmb_ItemsCategory.Visible = True
                lbl_category.Visible = True
                If Tlp0.GetPositionFromControl(lbl_category).Row >= 0 Then
                    Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 26
                End If


            Else
                ' This branch is reached only when headofaccount is not DBNull. It reverses the
                ' layout: the head-of-account row is shown and the category row is collapsed.
                If TypeOf MainDs.Tables(0).DefaultView.Item(0).Item("headofaccount") IsNot DBNull Then
                    Tlp0.Visible = True
                    If Cmb_IsPostable.Text = "Article" Then
                        Tlp1.Visible = True
                        Tlp2.Visible = True
                        Tlp3.Visible = True
                        Tlp_4.Visible = True
                    Else
                        Tlp1.Visible = False
                        Tlp2.Visible = False
                        Tlp3.Visible = False
                        Tlp_4.Visible = False
                    End If

                    SlcMultiCombo_HeadOfAccount.Visible = True
                    Lbl_HeadOfAccount.Visible = True
                    If Tlp0.GetPositionFromControl(Lbl_HeadOfAccount).Row >= 0 Then
                        Tlp0.RowStyles(Tlp0.GetPositionFromControl(Lbl_HeadOfAccount).Row).Height = 26
                    End If

                    Cmb_ItemsCategory.Visible = False
                    lbl_category.Visible = False
                    If Tlp0.GetPositionFromControl(lbl_category).Row >= 0 Then
                        Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 0
                    End If
                End If
            End If

            ' MyText falls back to an empty string when there is no head item. MyId is given
            ' head_Itemid as it stands, so it may receive DBNull.
            SlcMultiCombo_HeadOfAccount.MyText = IIf(MainDs.Tables(0).DefaultView.Item(0).Item("headofaccount") Is DBNull.Value, "", MainDs.Tables(0).DefaultView.Item(0).Item("headofaccount"))
            SlcMultiCombo_HeadOfAccount.MyId = MainDs.Tables(0).DefaultView.Item(0).Item("head_Itemid")

            Txt_Name.Text = MainDs.Tables(0).DefaultView.Item(0).Item("item_name")
            Txt_NameUrdu.Text = IIf(MainDs.Tables(0).DefaultView.Item(0).Item("item_nameUrdu") Is DBNull.Value, "", MainDs.Tables(0).DefaultView.Item(0).Item("item_nameUrdu"))
            ' Unlike the Urdu name and the barcode, these columns have no DBNull guard, and
            ' converting DBNull to a String throws. They must hold values.
            Txt_Name2.Text = MainDs.Tables(0).DefaultView.Item(0).Item("item_name2")
            Txt_Name3.Text = MainDs.Tables(0).DefaultView.Item(0).Item("item_name3")

            Txt_ItemBarcode.Text = IIf(MainDs.Tables(0).DefaultView.Item(0).Item("barcode") Is DBNull.Value, "", MainDs.Tables(0).DefaultView.Item(0).Item("barcode"))
            Txt_MRP.Text = MainDs.Tables(0).DefaultView.Item(0).Item("retail_price")
            Txt_DiscountedPrice.Text = MainDs.Tables(0).DefaultView.Item(0).Item("discounted_price")
            Txt_Weight.Text = MainDs.Tables(0).DefaultView.Item(0).Item("weight")
            Txt_Packing.Text = MainDs.Tables(0).DefaultView.Item(0).Item("PackingName")
            Txt_CostBox.Text = MainDs.Tables(0).DefaultView.Item(0).Item("Current_Cost")
            Txt_ReOrderQtyC.Text = MainDs.Tables(0).DefaultView.Item(0).Item("ReOrderQtyC")
            Txt_MinSellingCarton.Text = MainDs.Tables(0).DefaultView.Item(0).Item("MinSelling_price")

            SlcMultiCombo_Coa.MyId = MainDs.Tables(0).DefaultView.Item(0).Item("item_coaid")
            SlcMultiCombo_Coa.MyText = MainDs.Tables(0).DefaultView.Item(0).Item("item_coaname")

            ' The dropdown handler is called directly, with the form as sender and no event args,
            ' before ShowComboText selects ValuationMethod_Id in Cmb_Valuation.
            Cmb_Valuation_DropDown(Me, Nothing)

            ShowComboText(Cmb_Valuation, CType(MainDs.Tables(0).DefaultView.Item(0).Item("ValuationMethod_Id"), Long))

            ShowComboText(Cmb_MRPCurrency, CType(MainDs.Tables(0).DefaultView.Item(0).Item("retailPriceCurrency_Id"), Long))
            ShowComboText(Cmb_DiscountedPriceCurrency, CType(MainDs.Tables(0).DefaultView.Item(0).Item("discountedPriceCurrency_Id"), Long))
            ShowComboText(Cmb_CostBoxCurrency, CType(MainDs.Tables(0).DefaultView.Item(0).Item("Current_CostCurrency_Id"), Long))
            ShowComboText(Cmb_MinSellingCartonCurrency, CType(MainDs.Tables(0).DefaultView.Item(0).Item("MinSellingPriceCurrency_Id"), Long))

            ShowComboText(Cmb_MRPUnit, CType(MainDs.Tables(0).DefaultView.Item(0).Item("retailPriceUnit_Id"), Long))
            ShowComboText(Cmb_DiscountedPriceUnit, CType(MainDs.Tables(0).DefaultView.Item(0).Item("discountedPriceUnit_Id"), Long))
            ShowComboText(Cmb_CostBoxUnit, CType(MainDs.Tables(0).DefaultView.Item(0).Item("Current_CostUnitId"), Long))
            ShowComboText(Cmb_MinSellingCartonUnit, CType(MainDs.Tables(0).DefaultView.Item(0).Item("MinSellingPriceUnit_Id"), Long))
            ShowComboText(Cmb_ReOrderQtyUnitC, CType(MainDs.Tables(0).DefaultView.Item(0).Item("ReOrderQtyC_UnitId"), Long))

            ' For example, display id 15, name "Sugar" and category "Raw" give "(15) Sugar - Raw".
            ' Category text is used even when the category combo is hidden for items that have a
            ' head item.
            Lbl_ItemNameOpeningBalance.Text = "(" & Txt_DisplayId.Text & ") " + Txt_Name.Text + " - " + Cmb_ItemsCategory.Text
            Lbl_ItemNameReceipes.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameDescription.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameStatus.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameProcessMapping.Text = Lbl_ItemNameOpeningBalance.Text

            ' dispose_ROPanel runs before the panels are passed to makeTableLayoutPanelReadOnly,
            ' and that order is kept on every load.
            dispose_ROPanel()

            Call makeTableLayoutPanelReadOnly(Tlp0)
            Call makeTableLayoutPanelReadOnly(Tlp1)
            Call makeTableLayoutPanelReadOnly(Tlp2)
            Call makeTableLayoutPanelReadOnly(Tlp3)

            ' This overrides the Tlp_4 visibility set earlier, so the reorder panel appears only
            ' when its form-level flag is 1 and the item is an Article.
            If ReorderQty_Visible = 1 And Cmb_IsPostable.Text = "Article" Then
                Tlp_4.Visible = True
                Call makeTableLayoutPanelReadOnly(Tlp_4)
            Else
                Tlp_4.Visible = False
            End If

            '---------------------------------------
            'Fill Grd_ItemsOpening 
            '---------------------------------------
            If OB_visible = 1 Then
                ' Setting RowCount to 0 empties the grid so rows from a previously shown item are
                ' not kept.
                Grd_ItemsOpening.RowCount = 0

                ' The inner joins drop opening rows that lack a matching currency, unit, rate unit
                ' or location. Ordering is by seq_id, with the row id breaking ties.
                OB_Cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT        items_opening.*,  units.unit_name, " & _
                             " RateUnit.unit_name AS rate_UnitName, Currencies.customertype_name AS RateCurrency_Name, Locations.customertype_name AS Location_Name" & _
                             " FROM            items_opening INNER JOIN" & _
                             " customer_type Currencies ON items_opening.RateCurrency_Id = Currencies.customertype_id INNER JOIN  units ON items_opening.unit_id = units.unit_id INNER JOIN" & _
                             " units RateUnit ON items_opening.rate_UnitId = RateUnit.unit_id INNER JOIN customer_type Locations ON items_opening.Location_Id = Locations.customertype_id" & _
                             " WHERE (items_opening.item_id = " & Ds_Coa.Tables(0).DefaultView.Item(RowPosition).Item("item_id") & ")" & _
                             " ORDER BY items_opening.seq_id, items_opening.itemsopening_id", Conn)

                OB_Da.SelectCommand = OB_Cmd
                OB_Da.Fill(OB_Ds, "items_opening")

                For I As Integer = 0 To OB_Ds.Tables(0).Rows.Count - 1 Step 1
                    With OB_Ds.Tables(0).Rows(I)
                        ' The argument order must match the grid's column order. Each row is
                        ' tagged Detail_EditStatus.Original as its final value.
                        Grd_ItemsOpening.Rows.Add(.Item("itemsopening_id"), .Item("location_id"), .Item("Location_name"), _
                                                   .Item("Serial"), .Item("Attrib1"), .Item("Attrib2"), .Item("Attrib3"), _
                                                   .Item("Attrib4"), .Item("Attrib5"), .Item("qty"), _
                                                   .Item("unit_id"), .Item("unit_name"), .Item("RateCurrency_Id"), .Item("RateCurrency_Name"), .Item("rate"), .Item("rate_UnitId"), .Item("rate_UnitName"), .Item("seq_id"), _
                                                   Detail_EditStatus.Original)

                    End With
                Next

                Grd_ItemsOpening.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.LightGray
                Grd_ItemsOpening.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

                Grd_ItemsOpening.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                'Disable Sorting
                For Each column As DataGridViewColumn In Grd_ItemsOpening.Columns
                    ' Sorting is turned off so the grid keeps the seq_id order loaded from the
                    ' database.
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                Next

                'Expand column start

                With Me.Grd_ItemsOpening
                    ' Every visible column is auto-sized to its cells, which also covers column 1,
                    ' already set above.
                    For I As Integer = 0 To .ColumnCount - 1 Step 1
                        If .Columns(I).Visible = True Then
                            .Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                            .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                        End If
                    Next
                End With

                'Expand column End

            End If


            '---------------------------------------
            'Fill Grd_ReceipeM and Grd_ReceipeD 
            '---------------------------------------
            If Receipe_Visible = 1 Then
                ' Only the recipe master grid is filled here. The detail grid is just emptied.
                Grd_ReceipesM.RowCount = 0
                Grd_ReceipesD.RowCount = 0

                RM_Cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT items_receipe_m.*, units.unit_name FROM items_receipe_m INNER JOIN " & _
                                                    "units ON items_receipe_m.qty_unitid = units.unit_id WHERE items_receipe_m.item_id = " & Ds_Coa.Tables(0).DefaultView.Item(RowPosition).Item("item_id"), Conn)
                RM_Da.SelectCommand = RM_Cmd
                RM_Da.Fill(RM_Ds, "items_receipe_m")

                For I As Integer = 0 To RM_Ds.Tables(0).Rows.Count - 1 Step 1
                    With RM_Ds.Tables(0).Rows(I)
                        ' The argument order must match the grid's column order. Each row is
                        ' tagged Detail_EditStatus.Original as its final value.
                        Grd_ReceipesM.Rows.Add(.Item("items_receipem_id"), .Item("valid_from"), .Item("valid_to"), .Item("qty"), .Item("qty_unitid"), .Item("unit_name"), .Item("seq_id"), _
                                               Detail_EditStatus.Original)

                    End With
                Next

                Grd_ReceipesM.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.LightGray
                Grd_ReceipesM.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

                'Disable Sorting
                For Each column As DataGridViewColumn In Grd_ReceipesM.Columns
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End If

            '---------------------------------------
            'Fill Grd_ProcessMapping
            '---------------------------------------
            If ProcessMapping_visible = 1 Then
                Grd_ProcessMapping.RowCount = 0
                ' The current item is matched as the target, so the grid lists the source items
                ' mapped into it, with their names taken from the items table.
                PM_Cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT items_internalmap.*, items.item_name as source_itemname FROM items_internalmap inner join items on items_internalmap.source_itemid=items.item_id WHERE items_internalmap.target_itemid = " & Ds_Coa.Tables(0).DefaultView.Item(RowPosition).Item("item_id"), Conn)
                PM_Da.SelectCommand = PM_Cmd
                PM_Da.Fill(PM_Ds, "items_internalmap")

                Dim ProcessName As String = ""

                For I As Integer = 0 To PM_Ds.Tables(0).Rows.Count - 1 Step 1
                    With PM_Ds.Tables(0).Rows(I)

                        ' ProcessType_Id values 1, 2 and 3 map to Oil, Tin and Plastic. Any other
                        ' id leaves ProcessName empty.
                        ProcessName = ""
                        Select Case .Item("ProcessType_Id")
                            Case 1
                                ProcessName = "Oil"
                            Case 2
                                ProcessName = "Tin"
                            Case 3
                                ProcessName = "Plastic"
                        End Select

                        ' The process type id and its derived name are both added, so a type
                        ' outside 1 to 3 shows the id with an empty name.
                        Grd_ProcessMapping.Rows.Add(.Item("ItemsInternalMap_Id"), .Item("source_itemid"), .Item("source_itemname"), .Item("ProcessType_Id"), ProcessName)

                    End With
                Next

                Grd_ProcessMapping.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.LightGray
                Grd_ProcessMapping.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

                'Disable Sorting
                For Each column As DataGridViewColumn In Grd_ProcessMapping.Columns
                    column.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End If

        End If

        ' Stock grids and the balance box are reset on every load, even when no item row was
        ' found, so figures from a previous item are not shown.
        Grd_ItemStockLedger.RowCount = 0
        Grd_ItemStockBalance.RowCount = 0

        Txt_ItemBalanceC.Text = 0

        ' The panels are stacked top to bottom with a 5-pixel gap, including hidden ones. For
        ' example, Tlp0 at Top 10 with Height 100 puts Tlp1 at Top 115. Tlp2, Tlp3 and Tlp_4 share
        ' Tlp1's Left, which is Tlp0's Left.
        Tlp1.Top = Tlp0.Top + Tlp0.Height + 5
        Tlp1.Left = Tlp0.Left

        Tlp2.Top = Tlp1.Top + Tlp1.Height + 5
        Tlp2.Left = Tlp1.Left

        Tlp3.Top = Tlp2.Top + Tlp2.Height + 5
        Tlp3.Left = Tlp1.Left

        Tlp_4.Top = Tlp3.Top + Tlp3.Height + 5
        Tlp_4.Left = Tlp1.Left

        ' This second toggle reverses the one made when the row was found, so Tb_Main returns to
        ' the visibility it had before filling. No Exit Sub lies between the two toggles.
        Tb_Main.Visible = Not Tb_Main.Visible
        ' The form moves to the entry tab only when the list tab is showing, and it stays on any
        ' other tab.
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")
        End If

        ' The log entry uses the name and display id as they stand in the text boxes after
        ' filling, formatted as "Name [15]".
        Call Log(Me.Tag, "SHOW ITEM", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")

    End Sub

#End Region


#End Region

End Class
