' Loads one item from the item list Ds_Coa into every tab of the item entry screen. Fill_All first
' checks the user's Search right, then narrows the list's default view by item id, display id or
' nothing, takes the row at RowPosition and re-reads that item with its joined names. The item row
' fills the header fields and decides which header panels show. Its item_id then drives separate
' queries for opening stock, test parameters, both recipe masters, the four-level unit chain, scan
' codes, sizes, colours, pictures and spare-part links. A failed lookup ends in Blank_All, and
' only a full load switches to the entry tab and writes a log entry.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridViewColumn
Imports BarcodeLib
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows one item from Ds_Coa's list on the entry page. First the user's Search right for this
    ''' form's voucher type is checked. Then the item is found by id, by display id, or by position
    ''' in the unfiltered list. If the position does not resolve to a row, the form is blanked;
    ''' otherwise every tab is filled and the view is logged.
    ''' </summary>
    Private Sub Fill_All(ByVal Item_Id As Long, ByVal RowPosition As Integer, ByVal Display_Id As Integer)

        ' Me.Tag holds this form's voucher type id, and it is checked against the rights granted
        ' to the user named in the login box.
        Dim cmdtemp As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        ' The user name is bound as a parameter, but Me.Tag is concatenated straight into the
        ' query text. Me.Tag must therefore hold a plain numeric voucher type id, or the statement
        ' is not valid SQL.
        cmdtemp.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when no rights row matches, and VB converts Nothing to 0.
        ' A missing rights row is therefore refused in the same way as a null right_id, which the
        ' query already maps to 0 with ifnull.
        Dim HaveRights As Integer = cmdtemp.ExecuteScalar
        ' The method leaves before the row filter is touched, so a refused user still sees the
        ' filter and fields of the previous item.
        If HaveRights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        ' For example, Fill_All(105, 0, 0) filters to item_id=105 and shows row 0 of that view,
        ' while Fill_All(0, 7, 0) clears the filter and shows the eighth row of the whole list.
        If Item_Id > 0 Then
            ' This replaces whatever filter the shared default view had, and the filter stays in
            ' place after the method returns. Item_Id wins over Display_Id. When both are 0 or
            ' less, the filter is cleared and RowPosition indexes the whole list.
            Ds_Coa.Tables(0).DefaultView.RowFilter = "item_id=" & Item_Id
        ElseIf Display_Id > 0 Then
            ' The filter text is built from an Integer argument, so it is always a plain number,
            ' as in Display_Id=42.
            Ds_Coa.Tables(0).DefaultView.RowFilter = "Display_Id=" & Display_Id
        Else
            ' An empty RowFilter removes filtering, so the view holds every row of
            ' Ds_Coa.Tables(0) in the view's current sort, and RowPosition counts from the top of
            ' that list.
            Ds_Coa.Tables(0).DefaultView.RowFilter = ""
        End If

        ' The form is blanked when nothing matches the filter.
        If Ds_Coa.Tables(0).DefaultView.Count = 0 Then
            ' Blank_All clears nothing unless the company and fiscal year combos hold numbers, so
            ' on this path the form can still show the previous item's fields.
            Blank_All()
            ' Every early exit before the toggle further down leaves Tb_Main's visibility exactly
            ' as it was, because nothing on the form has been changed yet.
            Exit Sub
        End If
        ' The view is known to hold rows at this point, so only a negative position from the
        ' caller lands here. For example, an item filter that matches one row, together with
        ' RowPosition -1, still blanks the form.
        If RowPosition < 0 Then
            Blank_All()
            Exit Sub
        End If


        ' RowPosition is checked against the filtered view. With an id filter the view usually
        ' holds one row, so any position other than 0 blanks the form.
        If RowPosition > Ds_Coa.Tables(0).DefaultView.Count - 1 Then
            ' With no filter and a view of 10 rows, positions 0 to 9 load an item and any position
            ' of 10 or more blanks the form.
            Blank_All()

            Exit Sub

        End If

        ' Tb_Main is flipped here and flipped back near the end, so it finishes in the state it
        ' started in. If it was shown, it stays hidden while the fields are filled. The
        ' empty-result exit below flips it back before blanking, which keeps the two flips paired.
        Tb_Main.Visible = Not Tb_Main.Visible

        ' The command, data set and adapter for the item row are local, so each call reads into a
        ' fresh DataSet and no rows carry over from an earlier call.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim Ds As New DataSet
        Dim Da As New MySql.Data.MySqlClient.MySqlDataAdapter

        ' Opening stock and both recipe masters are loaded through their own command, data set and
        ' adapter. The other lists below go through MyDataSet instead.
        Dim Cmd_Grd_ItemsOpening As New MySql.Data.MySqlClient.MySqlCommand
        Dim Ds_Grd_ItemsOpening As New DataSet
        Dim Da_Grd_items_opening As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim Cmd_Grd_ReceipesM As New MySql.Data.MySqlClient.MySqlCommand
        Dim Ds_Grd_ReceiptesM As New DataSet
        Dim Da_Grd_ReceipesM As New MySql.Data.MySqlClient.MySqlDataAdapter

        Dim Cmd_Grd_Receipes2M As New MySql.Data.MySqlClient.MySqlCommand
        Dim Ds_Grd_Receipes2M As New DataSet
        Dim Da_Grd_Receipes2M As New MySql.Data.MySqlClient.MySqlDataAdapter

        ' ea is never given a value. It is passed as the EventArgs argument when the valuation
        ' drop-down handler is called directly further down.
        Dim ea As EventArgs

        ' The item is re-read by the item_id of the chosen view row, not by the Item_Id argument,
        ' so a lookup by Display_Id also ends up here. Voucher type and category are inner joins:
        ' an item whose category or voucher type row is missing returns no row, and the form is
        ' blanked. Chart account, head item and brand customer are outer
        ' joins and can come back DBNull.
        cmd = New MySql.Data.MySqlClient.MySqlCommand("SELECT Items.*, items_1.item_name AS headofaccount, customer_type.customertype_name, coa.coa_name AS item_coaname, customers.customer_name as BrandCust_Name   FROM ((items INNER JOIN vouchertype ON (items.VoucherType_Id = vouchertype.vouchertype_id)) INNER JOIN customer_type ON (items.itemscategory_id = customer_type.customertype_id)) left outer JOIN coa ON (items.item_coaid = coa.coa_id) LEFT OUTER JOIN items items_1 ON items.head_itemid = items_1.item_id left outer join customers on items.brandcust_id=customers.customer_id WHERE items.item_id =" & Ds_Coa.Tables(0).DefaultView(RowPosition).Item("item_id"), conn)

        Da.SelectCommand = cmd

        ' Ds was just created, so Reset leaves it empty, and the Items table filled next is
        ' Tables(0) for the rest of the method.
        Ds.Reset()
        ' As a standard DataAdapter does, Fill opens conn itself if it is closed and closes it
        ' again afterwards, so this read works whether or not conn is already open.
        Da.Fill(Ds, "Items")
        ' All three statements after Then belong to this single-line If, so they run only when no
        ' row came back. Tb_Main is flipped back first, then the form is blanked, and then the
        ' method leaves.
        If Ds.Tables(0).Rows.Count = 0 Then Tb_Main.Visible = Not Tb_Main.Visible : Blank_All() : Exit Sub

        ' After the exit above, this test always passes. Every DefaultView(0) below refers to the
        ' first row returned for this item_id.
        If Ds.Tables(0).Rows.Count > 0 Then

            ' Txt_ItemId receives the item_id of the re-read row. The detail queries further down
            ' use that same id.
            Txt_ItemId.Text = Ds.Tables(0).DefaultView(0).Item("item_id")
            Txt_DisplayId.Text = Ds.Tables(0).DefaultView(0).Item("display_id")

            ' The Tag keeps the display id as loaded, apart from any later edit to the box's Text.
            Txt_DisplayId.Tag = Ds.Tables(0).DefaultView(0).Item("display_id")

            ' Only a stored 1 shows Yes, and 0 or any other number shows No. For example, active=2
            ' is shown as No.
            Cmb_Active.Text = IIf(Ds.Tables(0).DefaultView(0).Item("active") = 1, "Yes", "No")

            ' Touch follows the same rule, where only a stored 1 shows Yes.
            Cmb_Touch.Text = IIf(Ds.Tables(0).DefaultView(0).Item("Touch") = 1, "Yes", "No")

            ' The RTF box is loaded only once the description tab exists. Before then the box
            ' keeps its earlier content, and a null description becomes an empty string.
            If Tab_Description.Created Then Rtb_Description.Rtf = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("description")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("description"))
            ea = Nothing
            ' The size combo is set only when sizes are enabled. Blank_All resets the same combo
            ' under the same setting.
            If size_visible = 1 Then ShowCombotext(Cmb_Sizes, Ds.Tables(0).DefaultView(0).Item("size_id"))

            ' The category combo's shown text is later built into the item-name caption, so this
            ' lookup has to run before that caption is composed.
            ShowCombotext(Cmb_ItemsCategory, Ds.Tables(0).DefaultView(0).Item("itemscategory_id"))

            ' The Tag keeps the raw category id next to the shown text.
            Cmb_ItemsCategory.Tag = Ds.Tables(0).DefaultView(0).Item("itemscategory_id")

            ' Brand, origin and both groups take their stored ids the same way as the category,
            ' through ShowCombotext.
            ShowCombotext(Cmb_Brand, Ds.Tables(0).DefaultView(0).Item("Brand_Id"))
            ShowCombotext(Cmb_Origin, Ds.Tables(0).DefaultView(0).Item("Origin_Id"))

            ShowCombotext(Cmb_Group1, Ds.Tables(0).DefaultView(0).Item("Group1_id"))
            ShowCombotext(Cmb_Group2, Ds.Tables(0).DefaultView(0).Item("Group2_id"))

            ' If no salecompany row matches the item's company code, the company picker's id and
            ' text are both cleared rather than left over from the last item.
            Dim DtCompany As DataSet = MyDataSet("select Company_Name from salecompany where Company_Code=" & Ds.Tables(0).DefaultView(0).Item("Company_Code"), "salecompany")
            ' Only the first matching salecompany row supplies the name. The id itself comes from
            ' the item row, so the picker ends up with the code and the name read by two separate
            ' queries.
            If DtCompany.Tables(0).Rows.Count > 0 Then
                SlcMultiCombo_Company.MyId = Ds.Tables(0).DefaultView(0).Item("Company_Code")
                SlcMultiCombo_Company.MyText = DtCompany.Tables(0).Rows(0)("Company_Name")
            Else
                SlcMultiCombo_Company.MyId = ""
                SlcMultiCombo_Company.MyText = ""
            End If
            ' The brand customer id is copied as stored. The name comes from an outer join, so a
            ' missing customer row leaves the name empty.
            SlcMultiCombo_Brand.MyId = Ds.Tables(0).DefaultView(0).Item("BrandCust_Id")
            SlcMultiCombo_Brand.MyText = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("BrandCust_Name")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("BrandCust_Name"))

            ' RecordOwner_UserId is a form-level field that Blank_All does not reset, so it keeps
            ' this item's owner until another item is loaded.
            RecordOwner_UserId = Ds.Tables(0).DefaultView(0).Item("Owner_Id")


            ' Index 0 means not postable, and any other flag value maps to index 1.
            Cmb_IsPostable.SelectedIndex = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("ispostable")) Is System.DBNull OrElse Ds.Tables(0).DefaultView(0).Item("ispostable") = 0, 0, 1)

            ' A null head name means the outer join found no head item, so this item has no
            ' parent. The head-of-account row is then collapsed whatever HeadofArticle_visible
            ' says.
            If TypeOf (Ds.Tables(0).DefaultView(0).Item("headofaccount")) Is System.DBNull Then
                ' Tlp0 is shown in both head branches. Only Tlp1, Tlp2, the unit and size panels
                ' and the opening panel depend on the postable flag.
                Tlp0.Visible = True
                ' This repeats the postable test used for Cmb_IsPostable. A DBNull or 0 flag hides
                ' the detail panels, and any other value shows them.
                If TypeOf (Ds.Tables(0).DefaultView(0).Item("ispostable")) Is System.DBNull OrElse Ds.Tables(0).DefaultView(0).Item("ispostable") = 0 Then
                    Tlp1.Visible = False
                    Tlp2.Visible = False
                    ' A non-postable item uses UnitInGroup_Visible for its unit panel, and a
                    ' postable one uses UnitInArticle_Visible, so each kind of item can show or
                    ' hide units on its own.
                    Tlp_Units.Visible = IIf(UnitInGroup_Visible = 1, True, False)
                    Tlp_Sizes.Visible = False

                    Panel_OB.Visible = False
                Else
                    Tlp1.Visible = True
                    Tlp2.Visible = True
                    Tlp_Units.Visible = IIf(UnitInArticle_Visible = 1, True, False)
                    ' Sizes show only for postable items, and then only when size_visible is 1. A
                    ' non-postable item always hides them.
                    Tlp_Sizes.Visible = IIf(size_visible = 1, True, False)
                    Panel_OB.Visible = True
                End If

                SlcMultiCombo_HeadOfAccount.Visible = False
                Lbl_HeadOfAccount.Visible = False

                Dim Ps As TableLayoutPanelCellPosition
                Ps = Tlp0.GetPositionFromControl(Lbl_HeadOfAccount)
                ' GetPositionFromControl returns a row of -1 when the label is not inside this
                ' panel, so the row height is set only for a real row. Height 0 collapses the row,
                ' and 26 restores it.
                If Ps.Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(Lbl_HeadOfAccount).Row).Height = 0

                ' The category row follows Category_Visible in the same way in both head branches.
                ' Its row height is set to 26 when shown and 0 when hidden, and only when the
                ' label sits in Tlp0.
                If Category_Visible = 1 Then
                    Cmb_ItemsCategory.Visible = True
                    ' The label copies the combo's Visible value, so the two are always shown or
                    ' hidden together.
                    lbl_category.Visible = Cmb_ItemsCategory.Visible
                    Ps = Tlp0.GetPositionFromControl(lbl_category)
                    If Ps.Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 26
                Else
                    Cmb_ItemsCategory.Visible = False
                    lbl_category.Visible = Cmb_ItemsCategory.Visible
                    Ps = Tlp0.GetPositionFromControl(lbl_category)
                    If Ps.Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 0
                End If

            ElseIf Not TypeOf (Ds.Tables(0).DefaultView(0).Item("headofaccount")) Is System.DBNull Then
                ' For an item with a head, the panels follow Cmb_IsPostable.SelectedIndex as set
                ' above. That index was derived from the same flag, so the outcome matches the raw
                ' test in the other branch.
                Tlp0.Visible = True
                If Cmb_IsPostable.SelectedIndex = 1 Then
                    Tlp1.Visible = True
                    Tlp2.Visible = True
                    Tlp_Units.Visible = IIf(UnitInArticle_Visible = 1, True, False)
                    Tlp_Sizes.Visible = IIf(size_visible = 1, True, False)
                    Panel_OB.Visible = True
                Else
                    Tlp1.Visible = False
                    Tlp2.Visible = False
                    Tlp_Units.Visible = IIf(UnitInGroup_Visible = 1, True, False)
                    Tlp_Sizes.Visible = False
                    Panel_OB.Visible = False
                End If

                ' One setting drives both the head picker on the entry page and the head filter in
                ' the results panel, so the two always show or hide together.
                If HeadofArticle_visible = 1 Then
                    SlcMultiCombo_HeadOfAccount.Visible = True
                    Lbl_HeadOfAccount.Visible = True
                    Dim Ps As TableLayoutPanelCellPosition
                    Ps = Tlp0.GetPositionFromControl(Lbl_HeadOfAccount)
                    ' Height 26 restores a row that an earlier item without a head item collapsed
                    ' to 0.
                    If Ps.Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(Lbl_HeadOfAccount).Row).Height = 26

                    ' The results-panel head filter is changed only in this branch. An item
                    ' without a head leaves the filter's visibility as it was before.
                    SlcMultiCombo_ItemsHeadOfAccountFind.Visible = True
                    Lbl_ItemsHeadOfAccountFind.Visible = True
                    ' Tlp_Result is checked the same way as Tlp0: a row of -1 means the label is
                    ' not in that panel, and its row heights are then left alone.
                    Ps = Tlp_Result.GetPositionFromControl(Lbl_ItemsHeadOfAccountFind)
                    If Ps.Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_ItemsHeadOfAccountFind).Row).Height = 26


                Else
                    ' Here the head picker and the results filter are both hidden because of the
                    ' setting alone, even though this item does have a head.
                    SlcMultiCombo_HeadOfAccount.Visible = False
                    Lbl_HeadOfAccount.Visible = False
                    Dim Ps As TableLayoutPanelCellPosition
                    Ps = Tlp0.GetPositionFromControl(Lbl_HeadOfAccount)
                    If Ps.Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(Lbl_HeadOfAccount).Row).Height = 0

                    SlcMultiCombo_ItemsHeadOfAccountFind.Visible = False
                    Lbl_ItemsHeadOfAccountFind.Visible = False
                    Ps = Tlp_Result.GetPositionFromControl(Lbl_ItemsHeadOfAccountFind)
                    If Ps.Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_ItemsHeadOfAccountFind).Row).Height = 0

                End If


                If Category_Visible = 1 Then
                    Cmb_ItemsCategory.Visible = True
                    lbl_category.Visible = Cmb_ItemsCategory.Visible
                    Dim Ps As TableLayoutPanelCellPosition
                    Ps = Tlp0.GetPositionFromControl(lbl_category)
                    If Ps.Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 26
                Else
                    Cmb_ItemsCategory.Visible = False
                    lbl_category.Visible = Cmb_ItemsCategory.Visible
                    Dim Ps As TableLayoutPanelCellPosition
                    Ps = Tlp0.GetPositionFromControl(lbl_category)


                    If Ps.Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 0

                End If

            End If
            ' The head name is empty when there is no head item. The id is copied as stored.
            SlcMultiCombo_HeadOfAccount.MyText = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("headofaccount")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("headofaccount"))
            SlcMultiCombo_HeadOfAccount.MyId = Ds.Tables(0).DefaultView(0).Item("head_Itemid")

            ' Ref, the second and third names and PCT_Code are copied straight from the row. The
            ' Urdu name, the remarks and the picture file name turn DBNull into an empty string
            ' first.
            Txt_Ref.Text = Ds.Tables(0).DefaultView(0).Item("Ref")
            Txt_Name.Text = Ds.Tables(0).DefaultView(0).Item("item_name")
            Txt_NameUrdu.Text = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("item_nameUrdu")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("item_nameUrdu"))
            Txt_Name2.Text = Ds.Tables(0).DefaultView(0).Item("item_name2")
            Txt_Name3.Text = Ds.Tables(0).DefaultView(0).Item("item_name3")

            Txt_Remarks1.Text = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("Remarks1")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("Remarks1"))
            Txt_Remarks2.Text = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("Remarks2")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("Remarks2"))

            Txt_PCTcode.Text = Ds.Tables(0).DefaultView(0).Item("PCT_Code")


            Txt_PicFileName.Text = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("pic_filename")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("pic_filename"))
            ' Service times are copied as stored, and Blank_All resets both to 0.
            Txt_MinorServiceTime.Text = Ds.Tables(0).DefaultView(0).Item("MinorServiceTime")
            Txt_MajorServiceTime.Text = Ds.Tables(0).DefaultView(0).Item("MajorServiceTime")
            ' The account id is copied as stored. The name comes from the outer join to coa and is
            ' empty when no coa row matches.
            SlcMultiCombo_Coa.MyId = Ds.Tables(0).DefaultView(0).Item("item_coaid")
            SlcMultiCombo_Coa.MyText = IIf(TypeOf (Ds.Tables(0).DefaultView(0).Item("item_coaname")) Is System.DBNull, "", Ds.Tables(0).DefaultView(0).Item("item_coaname"))
            ' The valuation list has to be filled before ShowCombotext looks up the stored method
            ' id in it. Reversing these two lines leaves the combo without a match.
            Cmb_Valuation_DropDown(Me, ea)

            ShowCombotext(Cmb_Valuation, Ds.Tables(0).DefaultView(0).Item("ValuationMethod_Id"))

            ' TaxMethod_Id is used directly as the list index. The combo's items must stay in id
            ' order starting at 0, and an id past the last item cannot be selected.
            Cmb_TaxMethod.SelectedIndex = Ds.Tables(0).DefaultView(0).Item("TaxMethod_Id")
            ' The two tax multipliers and the discount percent are the same items columns that the
            ' results grid updates in place by item_id, so the entry page and the grid read one
            ' stored value.
            Txt_TaxMultiplier.Text = Ds.Tables(0).DefaultView(0).Item("Tax_Multiplier")
            Txt_Tax2Multiplier.Text = Ds.Tables(0).DefaultView(0).Item("Tax2_Multiplier")

            Txt_DiscOnRate.Text = Ds.Tables(0).DefaultView(0).Item("DiscPerentOnDiscountedPrice")
            Txt_WaftUsagePound.Text = Ds.Tables(0).DefaultView(0).Item("WaftUsage_Pound")
            Txt_BeamUsagePound.Text = Ds.Tables(0).DefaultView(0).Item("BeamUsage_Pound")

            ' The caption joins display id, name and category text. For example, display id 105,
            ' name Bolt and category Hardware give "(105) Bolt - Hardware".
            Lbl_ItemNameOpeningBalance.Text = "(" & Txt_DisplayId.Text & ") " & Txt_Name.Text & " - " & Cmb_ItemsCategory.Text
            Lbl_ItemNameReceipes.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameReceipes2.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameDescription.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameStatus.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameMaintenanceParameters.Text = Lbl_ItemNameOpeningBalance.Text
            ' Unlike Blank_All, this also fills the NatureOfComplain, SpareParts and
            ' ApplicableInArticle captions. It does not set Lbl_ItemNameScheme, which keeps
            ' whatever text it held before.
            Lbl_ItemNameNatureOfComplain.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameSpareParts.Text = Lbl_ItemNameOpeningBalance.Text : Lbl_ApplicableInArticle.Text = Lbl_ItemNameOpeningBalance.Text
            Lbl_ItemNameTestParms.Text = Lbl_ItemNameOpeningBalance.Text

            ' These calls come only after every header field and panel visibility has been set for
            ' this item.
            dispose_ROPanel()

            makeTableLayoutPanelReadOnly(Tlp0)
            makeTableLayoutPanelReadOnly(Tlp1)
            makeTableLayoutPanelReadOnly(Tlp2)
            makeTableLayoutPanelReadOnly(Tlp_Units)
            makeTableLayoutPanelReadOnly(Tlp_Sizes)


            ''''''''''''''''''''''''OB'''''''
            If OB_visible = 1 Then
                ' The grid is emptied first so rows from the previous item do not stay behind.
                Grd_ItemsOpening.RowCount = 0
                ' Currency and location are inner joins, so an opening row without a matching
                ' currency or location is not listed. Unit names are outer joins and may be null.
                ' Rows follow seq_id, then id.
                Cmd_Grd_ItemsOpening = New MySql.Data.MySqlClient.MySqlCommand("SELECT items_opening.*, Currencies.customertype_name AS RateCurrency_Name, Locations.customertype_name  AS Location_Name, items_unit.uom_name, items_unit.multiplier, items_unit.cost_price, items_unitRate.uom_name as RateUom_name ,func_itemMultiplier(items_opening.item_id,items_opening.unit_id) as QtyUnitEqualTo ,func_itemMultiplier(items_opening.item_id,items_opening.rate_UnitId) as RateUnitEqualTo FROM (((items_opening left outer JOIN items_unit ON (items_opening.unit_id = items_unit.itemunit_id)) left outer JOIN items_unit items_unitRate ON (items_opening.rate_UnitId = items_unitRate.itemunit_id)) INNER JOIN customer_type Currencies ON (items_opening.RateCurrency_Id = Currencies.customertype_id)) INNER JOIN customer_type Locations ON (items_opening.Location_Id = Locations.customertype_id) WHERE (items_opening.item_id = " & Ds.Tables(0).DefaultView(0).Item("item_id") & ") ORDER BY items_opening.seq_id, items_opening.itemsopening_id", conn)
                Da_Grd_items_opening.SelectCommand = Cmd_Grd_ItemsOpening
                ' This fill uses its own new DataSet, so Tables(0) holds only the opening rows for
                ' this item.
                Da_Grd_items_opening.Fill(Ds_Grd_ItemsOpening, "items_opening")
                Dim dgvr As DataRow

                ' Rows are added only under one of the two lock settings. With both
                ' OpeningValue_Locked and OpeningCost_Locked off, the rows are read but the grid
                ' stays empty.
                For n As Integer = 0 To Ds_Grd_ItemsOpening.Tables(0).Rows.Count - 1
                    dgvr = Ds_Grd_ItemsOpening.Tables(0).Rows(n)
                    ' Under the value lock the amount is rebuilt from quantity and rate, both
                    ' first brought to the base unit. Amount = qty × QtyUnitEqualTo × rate ÷
                    ' RateUnitEqualTo. For example, 2 boxes of 12 base units at a rate of 5 per
                    ' 6-unit pack give 2 × 12 × 5 ÷ 6 = 20.
                    If OpeningValue_Locked = 1 Then
                        ' Both branches add the same 21 cells in the same order and differ only in
                        ' how the amount cell is computed.
                        If dgvr("RateUnitEqualTo") <> 0 Then
                            With Grd_ItemsOpening.Rows()
                                ' Cells are matched by position, so this array must follow
                                ' Grd_ItemsOpening's column order: opening id, location id and
                                ' name, detail, serial and five attributes, quantity, unit id and
                                ' name, currency id and name, rate, rate unit id and name, amount,
                                ' seq_id and edit status.
                                .Add(
                                   {dgvr("itemsopening_id"), _
                                    dgvr("location_id"), _
                                    dgvr("Location_name"), _
                                    dgvr("Detail"), dgvr("Serial"), dgvr("Attrib1"), dgvr("Attrib2"), dgvr("Attrib3"), dgvr("Attrib4"), dgvr("Attrib5"), _
                                    MyConvertToCurrency_X(dgvr("qty"), 9), _
                                    dgvr("unit_id"),
                                    dgvr("uom_name"),
                                    dgvr("RateCurrency_Id"), dgvr("RateCurrency_Name"),
                                    MyConvertToCurrency_X(dgvr("rate"), 9),
                                    dgvr("rate_UnitId"), dgvr("RateUom_name"), _
                                    MyConvertToCurrency_X((dgvr("qty") * dgvr("QtyUnitEqualTo")) * (dgvr("rate") / dgvr("RateUnitEqualTo")), 9), _
                                    dgvr("seq_id"), Detail_EditStatus.Original})


                            End With

                        Else

                            ' When the rate unit's factor is 0 the rate is divided by 1, so the
                            ' rate counts as per base unit. For example, 2 boxes of 12 at rate 5
                            ' give 2 × 12 × 5 = 120.
                            With Grd_ItemsOpening.Rows()
                                .Add(
                                   {dgvr("itemsopening_id"), _
                                    dgvr("location_id"), _
                                    dgvr("Location_name"), _
                                    dgvr("Detail"), dgvr("Serial"), dgvr("Attrib1"), dgvr("Attrib2"), dgvr("Attrib3"), dgvr("Attrib4"), dgvr("Attrib5"), _
                                    MyConvertToCurrency_X(dgvr("qty"), 9), _
                                    dgvr("unit_id"),
                                    dgvr("uom_name"),
                                    dgvr("RateCurrency_Id"), dgvr("RateCurrency_Name"),
                                    MyConvertToCurrency_X(dgvr("rate"), 9),
                                    dgvr("rate_UnitId"), dgvr("RateUom_name"), _
                                    MyConvertToCurrency_X((dgvr("qty") * dgvr("QtyUnitEqualTo")) * (dgvr("rate") / 1), 9), _
                                    dgvr("seq_id"), Detail_EditStatus.Original})

                            End With

                        End If

                    ElseIf OpeningCost_Locked = 1 Then

                        ' Under the cost lock the rate is rebuilt from the amount, per rate unit:
                        ' Amount ÷ (qty × QtyUnitEqualTo) × RateUnitEqualTo. For example, 2 boxes
                        ' of 12 worth 1,920 give 80 per piece. A line of no quantity shows its rate.
                        With Grd_ItemsOpening.Rows()
                            ' Here the stored Amount is shown unchanged, and only the rate cell is
                            ' derived. With the rate unit at 1 base unit, 2 boxes of 12 worth
                            ' 1,920 give 1,920 ÷ 24 × 1 = 80.
                            .Add(
                               {dgvr("itemsopening_id"), _
                                dgvr("location_id"), _
                                dgvr("Location_name"), _
                                dgvr("Detail"), dgvr("Serial"), dgvr("Attrib1"), dgvr("Attrib2"), dgvr("Attrib3"), dgvr("Attrib4"), dgvr("Attrib5"), _
                                MyConvertToCurrency_X(dgvr("qty"), 9), _
                                dgvr("unit_id"),
                                dgvr("uom_name"),
                                dgvr("RateCurrency_Id"), dgvr("RateCurrency_Name"),
                                MyConvertToCurrency_X(If(dgvr("Qty") * dgvr("QtyUnitEqualTo") = 0, dgvr("rate"), dgvr("Amount") / (dgvr("Qty") * dgvr("QtyUnitEqualTo")) * dgvr("RateUnitEqualTo")), 9),
                                dgvr("rate_UnitId"), dgvr("RateUom_name"), _
                                MyConvertToCurrency_X(dgvr("Amount"), 9), _
                                dgvr("seq_id"), Detail_EditStatus.Original})

                        End With

                    End If
                    dgvr = Nothing
                Next
                ' Column 1 is sized here, and the loop below gives every visible column the same
                ' auto size.
                Grd_ItemsOpening.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Grd_ItemsOpening.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                Grd_ItemsOpening.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                For Each col As DataGridViewColumn In Grd_ItemsOpening.Columns
                    ' Sorting is turned off so the grid keeps the seq_id order from the query.
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                With Grd_ItemsOpening
                    For Colcntr As Integer = 0 To .ColumnCount - 1
                        If Grd_ItemsOpening.Columns(Colcntr).Visible = True Then
                            .Columns(Colcntr).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                            ' NotSet lets each visible column fall back to the alignment of the
                            ' grid's default cell style, instead of keeping one of its own.
                            .Columns(Colcntr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                        End If
                    Next
                End With
            End If


            ''''''''''''''''''''''''OB'''''''''




            ''''''''''''''''''''  TEST PARAMS'''''''''''''''''''''''''''
            If TestParam_visible = 1 Then

                ' The grid is emptied only when test parameters are enabled. Blank_All does not
                ' touch this grid, so with the setting off it keeps its rows.
                Grd_TestParams.RowCount = 0
                ' Age unit is an outer join, so a parameter without an age unit is still listed.
                ' Rows are ordered by parameter name.
                Dim DtTestParam As DataSet = MyDataSet("SELECT * from item_params left outer join customer_type on item_params.Age_UnitId=customer_type.customertype_id WHERE (item_id = " & Ds.Tables(0).DefaultView(0).Item("item_id") & ") ORDER BY Param_Name", "item_params")
                For Each row As DataRow In DtTestParam.Tables(0).Rows
                    ' The name is set back to empty for every row, so a Result_Type outside 0 to 3
                    ' never inherits the previous row's name.
                    Dim Result_Type_Name As String = ""

                    ' Result types 0 to 3 have names. Any other value leaves the type column
                    ' blank.
                    Select Case row("Result_Type")
                        Case 0
                            Result_Type_Name = "Range"
                        Case 1
                            Result_Type_Name = "Descriptive"
                        Case 2
                            Result_Type_Name = "Seen/Not Seen"
                        Case 3
                            Result_Type_Name = "Positive/Negative"
                    End Select
                    ' Fifteen cells are added by position. The age unit name comes from the joined
                    ' customer_type row and is DBNull when no age unit matches.
                    Grd_TestParams.Rows.Add({row("itemparam_id"), _
                                             row("Param_Name"), _
                                             row("Unit"), _
                                             Result_Type_Name, _
                                             row("Normal_Range"), _
                                             row("AgeFrom"), _
                                             row("AgeTo"), _
                                             row("Age_UnitId"), _
                                             row("customertype_name"), _
                                             row("Normal_Range_Male_From"), _
                                             row("Normal_Range_Male_To"), _
                                             row("Normal_Range_Female_From"), _
                                             row("Normal_Range_Female_To"), _
                                             row("Seq"), Detail_EditStatus.Original})
                Next

                ' Unlike the opening grid, this grid gets no alternating row colour or header
                ' alignment here.
                For Each col As DataGridViewColumn In Grd_TestParams.Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                With Grd_TestParams
                    For Colcntr As Integer = 0 To .ColumnCount - 1
                        If Grd_TestParams.Columns(Colcntr).Visible = True Then
                            .Columns(Colcntr).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                            .Columns(Colcntr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet
                        End If
                    Next
                End With
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''


            If Receipe_Visible = 1 Then

                Grd_ReceipesM.RowCount = 0
                Grd_ReceipesD.RowCount = 0


                ' The inner join on the quantity unit drops any recipe whose unit row is missing.
                ' Only the master grid is filled here; the detail grid is just cleared.
                Cmd_Grd_ReceipesM = New MySql.Data.MySqlClient.MySqlCommand("SELECT items_receipe_m.*, items_unit.uom_name FROM items_receipe_m INNER JOIN items_unit ON items_receipe_m.qty_unitid = items_unit.itemunit_id WHERE items_receipe_m.item_id = " & Ds.Tables(0).DefaultView(0).Item("item_id"), conn)
                Da_Grd_ReceipesM.SelectCommand = Cmd_Grd_ReceipesM
                Da_Grd_ReceipesM.Fill(Ds_Grd_ReceiptesM, "items_receipe_m")
                Dim dgvr As DataRow

                For n As Integer = 0 To Ds_Grd_ReceiptesM.Tables(0).Rows.Count - 1
                    dgvr = Ds_Grd_ReceiptesM.Tables(0).Rows(n)

                    With Grd_ReceipesM.Rows()
                        ' Eight cells are added by position: master id, the two validity dates,
                        ' quantity, unit id and name, seq_id and edit status.
                        .Add(
                           {dgvr("items_receipem_id"), _
                            dgvr("valid_from"),
                            dgvr("valid_to"),
                            dgvr("qty"),
                            dgvr("qty_unitid"),
                            dgvr("uom_name"),
                            dgvr("seq_id"),
                            Detail_EditStatus.Original})

                    End With
                    dgvr = Nothing

                Next
                Grd_ReceipesM.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Grd_ReceipesM.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

                For Each col As DataGridViewColumn In Grd_ReceipesM.Columns
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                Next

            End If
            ' This runs whenever the item row was found, even with recipes hidden, and only after
            ' the detail grid has been cleared.
            Update_ReceipeDtotal()
        End If

        ' This block sits outside the item-row check above. Only Receipe2_Visible controls it.
        If Receipe2_Visible = 1 Then

            Grd_Receipes2M.RowCount = 0
            Grd_Receipes2D.RowCount = 0


            ' Ds is declared at the top of the method, and the early exit guarantees that it holds
            ' the item row. DefaultView(0) is therefore valid here even though this block sits
            ' outside the row check.
            Cmd_Grd_Receipes2M = New MySql.Data.MySqlClient.MySqlCommand("SELECT items_receipe2_m.*, items_unit.uom_name FROM items_receipe2_m INNER JOIN items_unit ON items_receipe2_m.qty_unitid = items_unit.itemunit_id WHERE items_receipe2_m.item_id = " & Ds.Tables(0).DefaultView(0).Item("item_id"), conn)
            Da_Grd_Receipes2M.SelectCommand = Cmd_Grd_Receipes2M
            Da_Grd_Receipes2M.Fill(Ds_Grd_Receipes2M, "items_receipe2_m")
            Dim dgvr As DataRow

            For n As Integer = 0 To Ds_Grd_Receipes2M.Tables(0).Rows.Count - 1
                dgvr = Ds_Grd_Receipes2M.Tables(0).Rows(n)

                With Grd_Receipes2M.Rows()
                    ' The second recipe master uses the same eight-cell layout, and its table also
                    ' supplies a column named items_receipem_id.
                    .Add(
                       {dgvr("items_receipem_id"), _
                        dgvr("valid_from"),
                        dgvr("valid_to"),
                        dgvr("qty"),
                        dgvr("qty_unitid"),
                        dgvr("uom_name"),
                        dgvr("seq_id"),
                        Detail_EditStatus.Original})

                End With
                dgvr = Nothing

            Next
            Grd_Receipes2M.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Receipes2M.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

            For Each col As DataGridViewColumn In Grd_Receipes2M.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next


        End If

        ' This resets the unit ids before the chain is read, so a unit missing for this item does
        ' not keep the previous item's id.
        Lbl_Unit1.Text = 0
        Lbl_Unit2.Text = 0
        Lbl_Unit3.Text = 0
        Lbl_Unit4.Text = 0


        ' Only the first unit has a kg ratio box.
        Txt_KgRatio2.Visible = False



        Txt_KgRatio3.Visible = False


        Txt_KgRatio4.Visible = False


        ' Units form a chain of up to four levels. Level 1 has head_itemunitid = 0, and each next
        ' level is the unit whose head is the previous level's itemunit_id. Only the first
        ' matching row per level is used. The chain stops at the first missing level, and that
        ' level's UoM box turns pink.
        If Ds.Tables(0).Rows.Count > 0 Then
            ' For example, with Piece (head 0, id 10), Box (head 10, id 11) and Carton (head 11,
            ' id 12), three lookups fill units 1 to 3. The fourth finds nothing, so only Txt_UoM4
            ' turns pink.
            Dim ds_Unit1 As DataSet = MyDataSet("select * from items_unit where head_itemunitid=0 and item_id=" & Ds.Tables(0).DefaultView(0).Item("item_id"), "items_unit")
            If ds_Unit1.Tables(0).Rows.Count > 0 Then
                ' Lbl_Unit1 now holds the real itemunit_id, which replaces the 0 set above and is
                ' later read by the scan code query.
                Lbl_Unit1.Text = ds_Unit1.Tables(0).Rows(0).Item("itemunit_id")

                ' A DBNull unit name shows as empty text, while the white box still marks the
                ' level as found.
                Txt_UoM1.Text = IIf(TypeOf (ds_Unit1.Tables(0).Rows(0).Item("uom_name")) Is System.DBNull, "", ds_Unit1.Tables(0).Rows(0).Item("uom_name"))
                Txt_UoM1.BackColor = Color.White

                ' SelectedValue picks the currency item whose value equals currency_id. Units 2 to
                ' 4 later copy the text this leaves in Cmb_Curr.
                Cmb_Curr.SelectedValue = ds_Unit1.Tables(0).Rows(0).Item("currency_id")

                ' The multiplier is shown as stored. Prices and the kg ratio go through
                ' MyConvertToCurrency, and weights go through MyConvertToCurrency_X with 4.
                Txt_Multiplier1.Text = ds_Unit1.Tables(0).Rows(0).Item("multiplier")
                ' The kg ratio is read for every level that is found, but boxes 2 to 4 were hidden
                ' just above, so only unit 1's value is visible.
                Txt_KgRatio1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("kg_ratio"))
                Txt_RetailPrice1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("retail_price"))
                ' The profit below is computed from the raw row values, not from these formatted
                ' texts, so the formatting cannot change the profit figure.
                Txt_DiscPrice1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("discounted_price"))
                Txt_MinPrice1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("min_price"))
                Txt_MaxPrice1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("max_price"))
                Txt_CostPrice1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("cost_price"))

                If ds_Unit1.Tables(0).Rows(0).Item("discounted_price") <> 0 Then
                    ' Profit is the margin on the discounted price, as a percentage. For example,
                    ' discounted 120 and cost 90 give (120 − 90) ÷ 120 × 100 = 25. A discounted
                    ' price of 0 shows 0 and avoids the division.
                    Txt_Profit1.Text = MyConvertToCurrency(((ds_Unit1.Tables(0).Rows(0).Item("discounted_price") - ds_Unit1.Tables(0).Rows(0).Item("cost_price")) / ds_Unit1.Tables(0).Rows(0).Item("discounted_price")) * 100)
                Else
                    Txt_Profit1.Text = 0
                End If

                ' Weights are passed 4 as the second argument, while the opening grid passes 9 for
                ' its quantities, rates and amounts.
                Txt_WeightGross1.Text = MyConvertToCurrency_X(ds_Unit1.Tables(0).Rows(0).Item("weight"), 4)
                Txt_WeightNet1.Text = MyConvertToCurrency_X(ds_Unit1.Tables(0).Rows(0).Item("weight_net"), 4)
                Txt_WeightTare1.Text = MyConvertToCurrency_X(ds_Unit1.Tables(0).Rows(0).Item("weight_tare"), 4)
                Txt_ReOrderQty1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("ReOrder_Qty"))
                Txt_Packing1.Text = MyConvertToCurrency(ds_Unit1.Tables(0).Rows(0).Item("packing"))

                Dim ds_Unit2 As DataSet = MyDataSet("select * from items_unit where head_itemunitid=" & ds_Unit1.Tables(0).Rows(0).Item("itemunit_id") & " and item_id=" & Ds.Tables(0).DefaultView(0).Item("item_id"), "items_unit")
                If ds_Unit2.Tables(0).Rows.Count > 0 Then

                    Lbl_Unit2.Text = ds_Unit2.Tables(0).Rows(0).Item("itemunit_id")

                    Txt_UoM2.Text = IIf(TypeOf (ds_Unit2.Tables(0).Rows(0).Item("uom_name")) Is System.DBNull, "", ds_Unit2.Tables(0).Rows(0).Item("uom_name"))
                    Txt_UoM2.BackColor = Color.White
                    ' Units 2 to 4 show unit 1's currency text. Only the first unit carries its
                    ' own currency selection here.
                    Txt_Curr2.Text = Cmb_Curr.Text
                    ' Each level's multiplier is taken as stored. Nothing here multiplies the
                    ' factors along the chain.
                    Txt_Multiplier2.Text = ds_Unit2.Tables(0).Rows(0).Item("multiplier")
                    Txt_KgRatio2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("kg_ratio"))
                    Txt_RetailPrice2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("retail_price"))
                    Txt_DiscPrice2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("discounted_price"))
                    Txt_MinPrice2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("min_price"))
                    Txt_MaxPrice2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("max_price"))
                    Txt_CostPrice2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("cost_price"))

                    ' Units 2 to 4 use the same margin rule on their own prices. For example, a
                    ' discounted price of 50 and a cost of 40 give (50 − 40) ÷ 50 × 100 = 20.
                    If ds_Unit2.Tables(0).Rows(0).Item("discounted_price") <> 0 Then
                        Txt_Profit2.Text = MyConvertToCurrency(((ds_Unit2.Tables(0).Rows(0).Item("discounted_price") - ds_Unit2.Tables(0).Rows(0).Item("cost_price")) / ds_Unit2.Tables(0).Rows(0).Item("discounted_price")) * 100)
                    Else
                        Txt_Profit2.Text = 0
                    End If

                    Txt_WeightGross2.Text = MyConvertToCurrency_X(ds_Unit2.Tables(0).Rows(0).Item("weight"), 4)
                    Txt_WeightNet2.Text = MyConvertToCurrency_X(ds_Unit2.Tables(0).Rows(0).Item("weight_net"), 4)
                    Txt_WeightTare2.Text = MyConvertToCurrency_X(ds_Unit2.Tables(0).Rows(0).Item("weight_tare"), 4)
                    Txt_ReOrderQty2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("ReOrder_Qty"))
                    Txt_Packing2.Text = MyConvertToCurrency(ds_Unit2.Tables(0).Rows(0).Item("packing"))


                    Dim ds_Unit3 As DataSet = MyDataSet("select * from items_unit where head_itemunitid=" & ds_Unit2.Tables(0).Rows(0).Item("itemunit_id") & " and item_id=" & Ds.Tables(0).DefaultView(0).Item("item_id"), "items_unit")
                    If ds_Unit3.Tables(0).Rows.Count > 0 Then
                        Lbl_Unit3.Text = ds_Unit3.Tables(0).Rows(0).Item("itemunit_id")

                        Txt_UoM3.Text = IIf(TypeOf (ds_Unit3.Tables(0).Rows(0).Item("uom_name")) Is System.DBNull, "", ds_Unit3.Tables(0).Rows(0).Item("uom_name"))
                        Txt_UoM3.BackColor = Color.White
                        Txt_Curr3.Text = Cmb_Curr.Text
                        Txt_Multiplier3.Text = ds_Unit3.Tables(0).Rows(0).Item("multiplier")
                        Txt_KgRatio3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("kg_ratio"))
                        Txt_RetailPrice3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("retail_price"))
                        Txt_DiscPrice3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("discounted_price"))
                        Txt_MinPrice3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("min_price"))
                        Txt_MaxPrice3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("max_price"))
                        Txt_CostPrice3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("cost_price"))
                        If ds_Unit3.Tables(0).Rows(0).Item("discounted_price") <> 0 Then
                            Txt_Profit3.Text = MyConvertToCurrency(((ds_Unit3.Tables(0).Rows(0).Item("discounted_price") - ds_Unit3.Tables(0).Rows(0).Item("cost_price")) / ds_Unit3.Tables(0).Rows(0).Item("discounted_price")) * 100)
                        Else
                            Txt_Profit3.Text = 0
                        End If
                        Txt_WeightGross3.Text = MyConvertToCurrency_X(ds_Unit3.Tables(0).Rows(0).Item("weight"), 4)
                        Txt_WeightNet3.Text = MyConvertToCurrency_X(ds_Unit3.Tables(0).Rows(0).Item("weight_net"), 4)
                        Txt_WeightTare3.Text = MyConvertToCurrency_X(ds_Unit3.Tables(0).Rows(0).Item("weight_tare"), 4)
                        Txt_ReOrderQty3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("ReOrder_Qty"))
                        Txt_Packing3.Text = MyConvertToCurrency(ds_Unit3.Tables(0).Rows(0).Item("packing"))

                        Dim ds_Unit4 As DataSet = MyDataSet("select * from items_unit where head_itemunitid=" & ds_Unit3.Tables(0).Rows(0).Item("itemunit_id") & " and item_id=" & Ds.Tables(0).DefaultView(0).Item("item_id"), "items_unit")
                        If ds_Unit4.Tables(0).Rows.Count > 0 Then
                            Lbl_Unit4.Text = ds_Unit4.Tables(0).Rows(0).Item("itemunit_id")

                            Txt_UoM4.Text = IIf(TypeOf (ds_Unit4.Tables(0).Rows(0).Item("uom_name")) Is System.DBNull, "", ds_Unit4.Tables(0).Rows(0).Item("uom_name"))
                            Txt_UoM4.BackColor = Color.White
                            Txt_Curr4.Text = Cmb_Curr.Text
                            Txt_Multiplier4.Text = ds_Unit4.Tables(0).Rows(0).Item("multiplier")
                            Txt_KgRatio4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("kg_ratio"))
                            Txt_RetailPrice4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("retail_price"))
                            Txt_DiscPrice4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("discounted_price"))
                            Txt_MinPrice4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("min_price"))
                            Txt_MaxPrice4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("max_price"))
                            Txt_CostPrice4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("cost_price"))
                            If ds_Unit4.Tables(0).Rows(0).Item("discounted_price") <> 0 Then
                                Txt_Profit4.Text = MyConvertToCurrency(((ds_Unit4.Tables(0).Rows(0).Item("discounted_price") - ds_Unit4.Tables(0).Rows(0).Item("cost_price")) / ds_Unit4.Tables(0).Rows(0).Item("discounted_price")) * 100)
                            Else
                                Txt_Profit4.Text = 0
                            End If
                            Txt_WeightGross4.Text = MyConvertToCurrency_X(ds_Unit4.Tables(0).Rows(0).Item("weight"), 4)
                            Txt_WeightNet4.Text = MyConvertToCurrency_X(ds_Unit4.Tables(0).Rows(0).Item("weight_net"), 4)
                            Txt_WeightTare4.Text = MyConvertToCurrency_X(ds_Unit4.Tables(0).Rows(0).Item("weight_tare"), 4)
                            Txt_ReOrderQty4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("ReOrder_Qty"))
                            Txt_Packing4.Text = MyConvertToCurrency(ds_Unit4.Tables(0).Rows(0).Item("packing"))

                        Else
                            ' Pink marks only the first level with no row. The levels below it are
                            ' not visited, so their boxes keep their current colour.
                            Txt_UoM4.BackColor = Color.Pink
                        End If
                    Else
                        Txt_UoM3.BackColor = Color.Pink
                    End If
                Else
                    Txt_UoM2.BackColor = Color.Pink
                End If
            Else
                ' With no top unit, all four unit labels stay at 0 until the fallback below, and
                ' only Txt_UoM1 is marked.
                Txt_UoM1.BackColor = Color.Pink
            End If
        End If
        ' Any level still at 0 gets Rnd's fraction, at least 0 and below 1, which is the same
        ' filler Blank_All writes. A missing level therefore never reaches the scan code query as
        ' 0.
        If Lbl_Unit1.Text = 0 Then Lbl_Unit1.Text = Rnd()
        If Lbl_Unit2.Text = 0 Then Lbl_Unit2.Text = Rnd()
        If Lbl_Unit3.Text = 0 Then Lbl_Unit3.Text = Rnd()
        If Lbl_Unit4.Text = 0 Then Lbl_Unit4.Text = Rnd()

        Dim DcCodes As DataSet = Nothing

        ' One query fetches the scan codes of all four unit levels. Each row keeps its
        ' itemunit_id, so it can be told apart from the others.
        DcCodes = MyDataSet("select itemunitscancode_id,itemunit_id ,scancode as 'Scan Code' from items_unit_scancodes where itemunit_id in (" & MyConvertToDecimal(Lbl_Unit1.Text) & "," & MyConvertToDecimal(Lbl_Unit2.Text) & "," & MyConvertToDecimal(Lbl_Unit3.Text) & "," & MyConvertToDecimal(Lbl_Unit4.Text) & ")", "items_unit_scancodes")

        Grd_ItemScanCodes.RowHeadersVisible = False

        ' The columns are dropped and rebuilt on every call. Cells below are addressed by column
        ' name, so they do not depend on the column order.
        Grd_ItemScanCodes.CurrentCell = Nothing
        Grd_ItemScanCodes.RowCount = 0
        Grd_ItemScanCodes.ColumnCount = 0
        CreateTextBoxCol(Grd_ItemScanCodes, "itemunitscancode_id", True, 0)
        CreateTextBoxCol(Grd_ItemScanCodes, "itemunit_id", True, 0)
        CreateTextBoxCol(Grd_ItemScanCodes, "Scan Code", True, 0)
        CreateTextBoxCol(Grd_ItemScanCodes, "Edit_Status", True, 0)
        For i As Integer = 0 To DcCodes.Tables(0).Rows.Count - 1
            ' A new DataGridViewRow has no cells until CreateCells gives it one cell for each of
            ' the grid's current columns.
            Dim Cmsgrow As New DataGridViewRow
            Cmsgrow.CreateCells(Grd_ItemScanCodes)
            Cmsgrow.Cells(Grd_ItemScanCodes.Columns("itemunitscancode_id").Index).Value = DcCodes.Tables(0).Rows(i)("itemunitscancode_id")
            Cmsgrow.Cells(Grd_ItemScanCodes.Columns("itemunit_id").Index).Value = DcCodes.Tables(0).Rows(i)("itemunit_id")
            Cmsgrow.Cells(Grd_ItemScanCodes.Columns("Scan Code").Index).Value = DcCodes.Tables(0).Rows(i)("Scan Code")
            ' Rows read from the database are marked Original, as in every other detail grid
            ' filled here.
            Cmsgrow.Cells(Grd_ItemScanCodes.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
            Grd_ItemScanCodes.Rows.Add(Cmsgrow)
        Next

        ' Sizes and colours are both loaded only under size_visible, so with sizes off the colour
        ' tree keeps the ticks it had before.
        If size_visible = 1 Then
            ' The inner join drops any size row whose size_id has no customer_type row.
            Dim ds_Sizes As DataSet = MyDataSet("select items_sizes.*,customer_type.customertype_name from items_sizes inner join customer_type on items_sizes.size_id=customer_type.customertype_id where item_id=" & Ds.Tables(0).DefaultView(0).Item("item_id"), "items_sizes")
            ' Sizes go into 25 fixed slots in the order the database returns them, since the query
            ' has no ORDER BY. Any row past the 25th has no slot and is not shown.
            For n As Integer = 0 To ds_Sizes.Tables(0).Rows.Count - 1
                ' Row n goes to slot n + 1, so row 0 fills slot 1 and row 24 fills slot 25.
                Select Case n
                    Case 0
                        Lbl_SizeId1.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size1.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        ' The Tag keeps the size_id while the Text shows its name, and Lbl_SizeId
                        ' keeps the items_sizes row id.
                        Lbl_Size1.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        ' Size prices are copied as stored, without the MyConvertToCurrency
                        ' formatting used for unit prices.
                        Txt_SizesMRP1.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate1.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate1.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate1.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")

                    Case 1
                        Lbl_SizeId2.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size2.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size2.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP2.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate2.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate2.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate2.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 2
                        Lbl_SizeId3.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size3.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size3.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP3.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate3.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate3.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate3.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 3
                        Lbl_SizeId4.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size4.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size4.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP4.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate4.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate4.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate4.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")

                    Case 4
                        Lbl_SizeId5.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size5.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size5.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP5.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate5.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate5.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate5.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")

                    Case 5
                        Lbl_SizeId6.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size6.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size6.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP6.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate6.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate6.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate6.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")

                    Case 6
                        Lbl_SizeId7.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size7.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size7.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP7.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate7.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate7.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate7.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")

                    Case 7
                        Lbl_SizeId8.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size8.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size8.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP8.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate8.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate8.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate8.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 8
                        Lbl_SizeId9.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size9.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size9.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP9.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate9.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate9.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate9.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")

                    Case 9
                        Lbl_SizeId10.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size10.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size10.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP10.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate10.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate10.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate10.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")

                    Case 10
                        Lbl_SizeId11.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size11.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size11.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP11.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate11.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate11.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate11.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 11
                        Lbl_SizeId12.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size12.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size12.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP12.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate12.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate12.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate12.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 12
                        Lbl_SizeId13.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size13.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size13.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP13.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate13.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate13.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate13.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 13
                        Lbl_SizeId14.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size14.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size14.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP14.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate14.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate14.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate14.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 14
                        Lbl_SizeId15.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size15.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size15.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP15.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate15.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate15.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate15.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 15
                        Lbl_SizeId16.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size16.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size16.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP16.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate16.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate16.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate16.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 16
                        Lbl_SizeId17.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size17.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size17.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP17.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate17.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate17.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate17.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 17
                        Lbl_SizeId18.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size18.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size18.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP18.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate18.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate18.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate18.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 18
                        Lbl_SizeId19.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size19.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size19.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP19.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate19.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate19.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate19.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 19
                        Lbl_SizeId20.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size20.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size20.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP20.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate20.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate20.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate20.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 20
                        Lbl_SizeId21.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size21.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size21.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP21.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate21.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate21.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate21.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 21
                        Lbl_SizeId22.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size22.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size22.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP22.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate22.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate22.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate22.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 22
                        Lbl_SizeId23.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size23.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size23.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP23.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate23.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate23.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate23.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 23
                        Lbl_SizeId24.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size24.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size24.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP24.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate24.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate24.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate24.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")
                    Case 24
                        Lbl_SizeId25.Text = ds_Sizes.Tables(0).Rows(n).Item("itemsize_id")
                        Lbl_Size25.Text = ds_Sizes.Tables(0).Rows(n).Item("customertype_name")
                        Lbl_Size25.Tag = ds_Sizes.Tables(0).Rows(n).Item("size_id")
                        Txt_SizesMRP25.Text = ds_Sizes.Tables(0).Rows(n).Item("retail_price")
                        Txt_SizesDiscRate25.Text = ds_Sizes.Tables(0).Rows(n).Item("discounted_price")
                        Txt_SizesMinRate25.Text = ds_Sizes.Tables(0).Rows(n).Item("min_price")
                        Txt_SizesCostRate25.Text = ds_Sizes.Tables(0).Rows(n).Item("cost_price")


                End Select
            Next
            ' Slots past this item's sizes are blanked as Blank_All and the size set's list blank
            ' them, so they keep no size or price of the item shown before.
            For s As Integer = ds_Sizes.Tables(0).Rows.Count + 1 To 25
                For Each Box As String In {"Lbl_SizeId", "Txt_SizesMRP", "Txt_SizesDiscRate", "Txt_SizesMinRate", "Txt_SizesCostRate"}
                    ' Find with True searches nested containers, and (0) takes the first match, so
                    ' each slot name must exist on the form. For an item with 3 sizes, slots 4 to
                    ' 25 are reset.
                    Me.Controls.Find(Box & s, True)(0).Text = 0
                Next
                ' The Tag goes back to 0 together with the caption, so a cleared slot keeps no
                ' size_id.
                Me.Controls.Find("Lbl_Size" & s, True)(0).Text = "" : Me.Controls.Find("Lbl_Size" & s, True)(0).Tag = 0
            Next

            ' All colour nodes are unchecked first, so only this item's colours end up ticked.
            For i As Integer = 0 To Tvw_Colors.Nodes.Count - 1
                Tvw_Colors.Nodes(i).Checked = False
            Next

            Dim ds_Colors As DataSet = MyDataSet("select * from items_colors where item_id=" & Ds.Tables(0).DefaultView(0).Item("item_id"), "items_colors")

            ' Each colour row scans all top-level nodes, so 3 colours and 20 nodes make 60
            ' comparisons. Child nodes are never compared.
            For n As Integer = 0 To ds_Colors.Tables(0).Rows.Count - 1
                For i As Integer = 0 To Tvw_Colors.Nodes.Count - 1
                    ' This relies on each node's Name holding the colour id, compared with the
                    ' color_id value read from the table.
                    If Tvw_Colors.Nodes(i).Name = ds_Colors.Tables(0).Rows(n).Item("color_id") Then
                        ' A colour id that matches no node is skipped without any message.
                        Tvw_Colors.Nodes(i).Checked = True
                    End If
                Next
            Next
        End If
        ' Unlike Blank_All, this does not clear Pic_Pics together with the picture grid.
        Grd_Pics.RowCount = 0
        ' Pictures are ordered by their id and do not depend on the size setting.
        Dim DsPics As DataSet = MyDataSet("SELECT * from items_pic  WHERE item_id = " & Ds.Tables(0).DefaultView(0).Item("item_id") & " ORDER BY itempic_id", "items_pic")
        Dim dr As DataRow

        For n As Integer = 0 To DsPics.Tables(0).Rows.Count - 1
            dr = DsPics.Tables(0).Rows(n)

            With Grd_Pics.Rows()
                ' Each row gets three cells: the picture id, the stored file name and the original
                ' file name.
                .Add(
                   {dr("itempic_id"), _
                    dr("pic_filename"),
                    dr("original_filename")})

            End With
            dr = Nothing

        Next
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Grd_ApplicableInArticle.RowCount = 0
        ' These are rows where this item is the parent. The grid shows the spare part's name and
        ' keeps the spare part's item id in the name cell's Tag.
        Dim DsAppliableArticle As DataSet = MyDataSet("SELECT items_spareparts.*,items.item_name from items_spareparts inner join items on items.item_id=items_spareparts.sparepart_itemid  WHERE items_spareparts.item_id = " & Ds.Tables(0).DefaultView(0).Item("item_id") & " ORDER BY itemspareparts_id", "items_spareparts")
        ' The inner join drops any link whose sparepart_itemid has no row in items.
        For n As Integer = 0 To DsAppliableArticle.Tables(0).Rows.Count - 1
            dr = DsAppliableArticle.Tables(0).Rows(n)

            With Grd_ApplicableInArticle.Rows()
                ' The third cell is always 0, and the fourth is the edit status Original.
                .Add(
                   {dr("itemspareparts_id"), _
                    dr("item_name"), 0, _
                    Detail_EditStatus.Original})

                ' Rows(n) is the row just added. This holds because the grid was emptied above and
                ' rows are added in the same order as n.
                Grd_ApplicableInArticle.Rows(n).Cells(1).Tag = dr("sparepart_itemid")

            End With
            dr = Nothing

        Next
        Grd_ApplicableInArticle.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_ApplicableInArticle.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        Grd_SpareParts.RowCount = 0
        ' This is the reverse link: rows where this item is itself the spare part. The grid lists
        ' the parent items and keeps each parent's item_id in the Tag.
        Dim DsSpareParts As DataSet = MyDataSet("SELECT items_spareparts.*,items.item_name from items_spareparts inner join items on items.item_id=items_spareparts.item_id  WHERE items_spareparts.sparepart_itemid = " & Ds.Tables(0).DefaultView(0).Item("item_id") & " ORDER BY itemspareparts_id", "items_spareparts")
        ' The join here is on items_spareparts.item_id, so item_name is the parent item's name,
        ' not this item's.
        For n As Integer = 0 To DsSpareParts.Tables(0).Rows.Count - 1
            dr = DsSpareParts.Tables(0).Rows(n)

            With Grd_SpareParts.Rows()
                .Add(
                   {dr("itemspareparts_id"), _
                    dr("item_name"), 0, _
                    Detail_EditStatus.Original})

                ' Here the Tag holds the parent's item_id, which is the opposite end of the link
                ' from the grid above.
                Grd_SpareParts.Rows(n).Cells(1).Tag = dr("item_id")

            End With
            dr = Nothing

        Next
        Grd_SpareParts.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_SpareParts.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


        ' The ledger, balance and balance total are cleared so they do not show another item's
        ' figures. They are not filled here.
        Grd_ItemStockLedger.RowCount = 0
        Grd_ItemStockBalance.RowCount = 0
        Txt_ItemBalanceC.Text = 0

        ' Both conditions must hold: the description tab must exist and pictures must be enabled.
        If Tab_Description.Created And Picture_Enabled = 1 Then
            ' The same Created test guards the description load earlier, so neither runs until the
            ' description tab exists.
            GetPicture()
        End If

        Tb_Main.Visible = Not Tb_Main.Visible


        ' This moves from the list tab to the entry tab. Any other selected tab stays where it is.
        If Tab_Main.SelectedTab Is Tab_Main.TabPages("Tab_mainList") Then Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_mainEntry")


        ' This is reached only after a full load, so blanked or refused calls are not logged. The
        ' detail text reads, for example, "Bolt [105]".
        Log(Me.Tag, "SHOW ITEM", Txt_Name.Text & " [" & Txt_DisplayId.Text & "]")


    End Sub

End Class
