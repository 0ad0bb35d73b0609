' Handles the header, charge, search and item-entry events of the sale tax invoice form. Amount
' fields filter keystrokes, and the charge fields, the freight account and the barcode item pick
' all end by calling Update_net; the special discount fields go through update_Net_2 instead. A
' search result is opened by passing its id to Fill_All and then locating its row in the entry or
' touch grid. Item pickers query the items table in one of three shapes chosen by
' PostableItem_Visible. The barcode pick loads the item's units while ItemLoading_Started is set,
' then its sizes, colors and prices, and hands the item to the add routines.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub Cmb_LetterHead_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.SelectedIndexChanged

        ' Exits when the fiscal year or company is not numeric, when LetterHead_visible is 0, or
        ' when LetterHeadEnabled is 0, so the display number is only recomputed for a usable
        ' letterhead setup.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Or Not CBool(LetterHead_visible) Or LetterHeadEnabled = 0 Then Exit Sub
        If IsNumeric(Cmb_LetterHead.SelectedValue) Then
            ' Display numbers run separately for each letterhead, fiscal year, company and this
            ' form's voucher type, which is held in Me.Tag.
            Me.Txt_DisplayId.Text = NextAvailableID("saletax_m", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
            lh_name = Cmb_LetterHead.Text
        Else
            ' A non-numeric selection resets the display number to 0 and clears lh_name.
            Me.Txt_DisplayId.Text = 0
            lh_name = ""
        End If
    End Sub

    Private Sub Cmb_PaymentTerms_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_PaymentTerms.DropDown
        FillComboBox(Cmb_PaymentTerms, "PaymentTerms", "PaymentTerms.PaymentTerm_Id", "PaymentTerms.PaymentTerm_Name", "", "")
    End Sub

    Private Sub Cmb_FreightAccount_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FreightAccount.DropDown
        FillComboBox(Cmb_FreightAccount, "freightpaidby", "freightpaidby.freightpaidby_Id", "freightpaidby.freightpaidby_Name", "", "")
    End Sub

    Private Sub Cmb_FreightAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FreightAccount.LostFocus
        Update_net()
    End Sub

    ''' <summary>
    ''' Backspace (code 8) always passes. Pressing % is swallowed and turns the typed figure into an
    ''' amount, while any other key outside digits, dot and % is dropped.
    ''' </summary>
    Private Sub Txt_SpecialDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SpecialDiscount.KeyPress
        Dim Validchars As String = "0123456789.%"
        If Asc(e.KeyChar) = 8 Then
            'allows to press backspace
        ElseIf e.KeyChar = "%" Then
            e.Handled = True
            Calc_SpecialDiscount()
        ElseIf Validchars.IndexOf(e.KeyChar) = -1 Then
            'validchars doesn't contain the key pressed
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter as the first special discount, but % runs Calc_SpecialDiscount2 against
    ''' Txt_SpecialDiscount2.
    ''' </summary>
    Private Sub Txt_SpecialDiscount2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SpecialDiscount2.KeyPress
        Dim Validchars As String = "0123456789.%"
        If Asc(e.KeyChar) = 8 Then
            'allows to press backspace
        ElseIf e.KeyChar = "%" Then
            e.Handled = True
            Calc_SpecialDiscount2()
        ElseIf Validchars.IndexOf(e.KeyChar) = -1 Then
            'validchars doesn't contain the key pressed
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Reads the field as a percentage of the grand total and overwrites it with the amount,
    ''' formatted to Decimals places. For example, a grand total of 2000 and a typed 5 gives 100. A
    ''' second % press treats the shown 100 as a percentage, giving 2000.
    ''' </summary>
    Private Sub Calc_SpecialDiscount()
        Me.Txt_SpecialDiscount.Text = MyConvertToCurrency_X((MyConvertToDecimal(Me.Txt_GrandTotal.Text) * MyConvertToDecimal(Me.Txt_SpecialDiscount.Text)) / 100, Decimals)
        update_Net_2()
    End Sub
    ''' <summary>
    ''' Works like Calc_SpecialDiscount, but on the second special discount field, and is also
    ''' followed by update_Net_2.
    ''' </summary>
    Private Sub Calc_SpecialDiscount2()
        Me.Txt_SpecialDiscount2.Text = MyConvertToCurrency_X((MyConvertToDecimal(Me.Txt_GrandTotal.Text) * MyConvertToDecimal(Me.Txt_SpecialDiscount2.Text)) / 100, Decimals)

        update_Net_2()
    End Sub
    ''' <summary>
    ''' One filter serves all these amount fields: digits and dot only, plus backspace. The %
    ''' shortcut of the discount fields is not offered here.
    ''' </summary>
    Private Sub Txt_FreightCharges_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_FreightCharges.KeyPress _
        , Txt_Shipment.KeyPress, Txt_GSTonShipment.KeyPress, Txt_TotalAfterGstOnShipment.KeyPress, Txt_CellNumber.KeyPress, Txt_AmountTendered.KeyPress, Txt_AmountAdjustedCash.KeyPress, Txt_AmountAdjustedChq.KeyPress, Txt_AmountAdjustedCreditCard.KeyPress
        Dim Validchars As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then
            'allows to press backspace
        ElseIf Validchars.IndexOf(e.KeyChar) = -1 Then
            'validchars doesn't contain the key pressed
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving either the freight or the transport charge field runs Update_net.
    ''' </summary>
    Private Sub Txt_FreightCharges_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_FreightCharges.LostFocus, Txt_TransportCharges.LostFocus
        Update_net()
    End Sub

    ''' <summary>
    ''' The button is disabled while the balance and ledger load and re-enabled afterwards. Both are
    ''' taken as of Now for the customer id in SlcMultiCombo_Customer.
    ''' </summary>
    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click
        Cmd_ShowPartyLedger.Enabled = False
        Common.show_partybalance(Lbl_PartyBalance, Now, CType(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Long), 0, FinancialEntries)
        ' The last argument to Show_PartyLedger is 1 when FinancialEntries is 0 and 4 otherwise.
        If FinancialEntries = 0 Then
            Common.Show_PartyLedger(Grd_PartyLedger, Now, CType(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Long), 0, 1)
        Else
            Common.Show_PartyLedger(Grd_PartyLedger, Now, CType(Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId), Long), 0, 4)

        End If
        Cmd_ShowPartyLedger.Enabled = True

    End Sub

    ''' <summary>
    ''' Only the row count matters. A row exists when the user named in
    ''' Connect_to_Application.Txt_Id holds a Search right on this voucher type. Backslashes and
    ''' quotes in that name are doubled before it goes into the SQL.
    ''' </summary>
    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_List.Click
        'rights working
        Dim ds = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & Replace(Replace(Connect_to_Application.Txt_Id.Text, "\", "\\"), "'", "''") & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        ' With no matching right, the user is told and sent back to the entry tab.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The voucher id range fields accept digits and backspace only, with no dot.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim Validchars As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then
            'allows to press backspace
        ElseIf Validchars.IndexOf(e.KeyChar) = -1 Then
            'validchars doesn't contain the key pressed
            e.Handled = True
        End If
    End Sub

    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim Validchars As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then
            'allows to press backspace
        ElseIf Validchars.IndexOf(e.KeyChar) = -1 Then
            'validchars doesn't contain the key pressed
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' A result cannot be opened while AddorEdit is non-empty.
    ''' </summary>
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        If AddorEdit <> "" Then
            MsgBox("Cannot open the selected transaction" & vbCrLf & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim gr As DataGridView = Nothing
        ' The entry grid takes priority when both the entry and touch screens are visible.
        If EntryTab_Visible = 1 Then
            gr = Grd_SaleTax
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_Entry")
        ElseIf TouchScreen_Visible = 1 Then
            gr = Grd_SaleTax_Touch
            Tab_Main.SelectedTab = Tab_Main.TabPages("Tab_TouchEntry")
        End If


        Dim p As Point = Grd_Results.CurrentCellAddress
        Dim sCol As Int32 = p.X

        ' A double-click in the Selected column opens nothing.
        If sCol = Grd_Results.Columns("Selected").Index Then Exit Sub

        p = Grd_Results.CurrentCellAddress

        ' A negative row index means there is no current row, so nothing is loaded.
        If p.Y < 0 Then Exit Sub

        ' Cells are read by position: cell 2 goes to Fill_All and cell 3 is searched for in the
        ' chosen grid. Reordering the Grd_Results columns changes both.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(2).Value, 0, 0, 0, "")
        FindInGrid(gr, Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(3).Value, True, 0)
        ' The row filter on ds_saletax's first table view is cleared after the voucher is loaded.
        ds_saletax.Tables(0).DefaultView.RowFilter = ""

    End Sub
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_ItemFind.Dropdown, SlcMultiCombo1.Dropdown

        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The event names no sender: the combo being typed in is the one dropped down.
        Dim Cmb As slcMultiCombo.slcMultiCombo = IIf(SlcMultiCombo1.ContainsFocus, SlcMultiCombo1, SlcMultiCombo_ItemFind)

        Dim cmd1 As New MySql.Data.MySqlClient.MySqlCommand

        ' Mode 1 lists postable items with their head item. Mode 0 lists non-postable items with a
        ' category, and its inner join drops items that have no customer_type match. Mode 2 lists
        ' both.
        If PostableItem_Visible = 1 Then
            cmd1 = New MySql.Data.MySqlClient.MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name, item_heads.item_name as Head" & _
                                                           " ,items.PackingName as Packing,items.display_id as 'Local Id'  FROM items  " & _
                                                           " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                                           " WHERE   items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                    " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                     " and items.companies_id=" & Cmb_Company.SelectedValue & _
                    " and items.item_name like @ItemName", conn)
        ElseIf PostableItem_Visible = 0 Then
            cmd1 = New MySql.Data.MySqlClient.MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name,customer_type.customertype_name as Category" & _
                                                           ",items.display_id as 'Local Id'  FROM items " & _
                                                           " inner join customer_type on items.itemscategory_id=customer_type.customertype_id " & _
                                                           " WHERE   items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                    " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                     " and items.companies_id=" & Cmb_Company.SelectedValue & _
                    " and items.item_name like @ItemName", conn)

        ElseIf PostableItem_Visible = 2 Then ' for all items union

            ' In the union, column names come from the first SELECT, so both halves must keep the
            ' same column count and order. The [ITM], [CLS] and [CAT] prefixes show which half a
            ' row came from.
            Dim strx = "SELECT items.item_id as 'Id' ,concat('[ITM] ',items.item_name) as Name, concat('[CLS] ',item_heads.item_name) as 'CLS/CAT' ,items.display_id as 'Local Id'  " & _
                                                              " FROM items  " & _
                                                              " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                                              " WHERE   items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                       " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                        " and items.companies_id=" & Cmb_Company.SelectedValue & _
                       " and items.item_name like @ItemName "

            strx = strx & "union SELECT items.item_id as 'Id' ,concat('[CLS] ',items.item_name) as Name, concat('[CAT] ',customer_type.customertype_name)  as 'CLS/CAT'" & _
                                                           " ,items.display_id as 'Local Id' " & _
                                                           " FROM items  inner join customer_type on items.itemscategory_id=customer_type.customertype_id " & _
                                                           " WHERE  " & _
                                                           " items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                    " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                     " and items.companies_id=" & Cmb_Company.SelectedValue & _
                    " and items.item_name like @ItemName"
            cmd1 = New MySql.Data.MySqlClient.MySqlCommand(strx, conn)

        End If
        ' Quotes are stripped before wrapping the text. Empty text becomes %%, which matches every
        ' non-null item name.
        cmd1.Parameters.AddWithValue("@ItemName", "%" & Replace(Cmb.MyText, "'", "") & "%")
        Dim dttItem As New DataTable
        Dim dtaItem As New MySql.Data.MySqlClient.MySqlDataAdapter
        dtaItem.SelectCommand = cmd1
        Dim rowsAffectedItem As Int32 = dtaItem.Fill(dttItem)
        Cmb.Table = dttItem
        Cmb.DisplayMember = "id"

        ' The column list is built to match the chosen query: Id, Name, that mode's third column,
        ' then Local Id. Packing is fetched in mode 1 but not displayed.
        Dim ColumnsToDisplay(-1) As String
        Dim n As Integer = 0
        ReDim Preserve ColumnsToDisplay(n)
        ColumnsToDisplay(n) = "Id"
        n = n + 1
        ReDim Preserve ColumnsToDisplay(n)
        ColumnsToDisplay(n) = "Name"
        n = n + 1

        If PostableItem_Visible = 0 Then
            ReDim Preserve ColumnsToDisplay(n)
            ColumnsToDisplay(n) = "Category"
            n = n + 1
        ElseIf PostableItem_Visible = 1 Then
            ReDim Preserve ColumnsToDisplay(n)
            ColumnsToDisplay(n) = "Head"
            n = n + 1
        ElseIf PostableItem_Visible = 2 Then
            ReDim Preserve ColumnsToDisplay(n)
            ColumnsToDisplay(n) = "CLS/CAT"
            n = n + 1
        End If

        ReDim Preserve ColumnsToDisplay(n)
        ColumnsToDisplay(n) = "Local Id"
        n = n + 1

        Cmb.ColumnsToDisplay = ColumnsToDisplay

    End Sub


    Private Sub SlcMultiCombo_ItemAddbyBarcode_AfterSelectEvent() Handles SlcMultiCombo_ItemAddbyBarcode.AfterSelectEvent

        ' Only a positive selected id loads an item; anything else takes the Else branch and
        ' clears the unit combos.
        If MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) > 0 Then


            tb_LblItemLocalId.Text = SlcMultiCombo_ItemAddbyBarcode.SelectedRow("Local Id")

            ' Id and name are copied back from the selected row, so the combo shows the item name.
            SlcMultiCombo_ItemAddbyBarcode.MyId = SlcMultiCombo_ItemAddbyBarcode.SelectedRow("Id")
            SlcMultiCombo_ItemAddbyBarcode.MyText = SlcMultiCombo_ItemAddbyBarcode.SelectedRow("Name")

            ' ItemLoading_Started is true only while the two unit combos are filled. After that,
            ' UnitComboFilled is set and both index-changed handlers are called directly with no
            ' event arguments.
            ItemLoading_Started = True

            ' Both unit combos get the same list: this item's units at the levels in
            ' VisibleLevels.
            FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")


            FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")

            ItemLoading_Started = False
            UnitComboFilled = True

            Cmb_Unit_SelectedIndexChanged(Me, Nothing)
            Cmb_UnitRate_SelectedIndexChanged(Me, Nothing)


            If color_visible = 1 And Size_Visible = 1 Then

                ' Sizes and colors are limited to those linked to the item in items_sizes and
                ' items_colors. They are filtered by Common.Company_Id and Common.FiscalYear_id,
                ' not by the form's combos.
                FillComboBox(Cmb_Sizes, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", _
                             "where vouchertype_id=" & Size_VoucherTypeId & " and company_id=" & Common.Company_Id & " and fiscalyear_id=" & Common.FiscalYear_id & _
                             " and customertype_id in (select size_id from items_sizes where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")

                FillComboBox(Cmb_Colors, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", _
                                             "where vouchertype_id=" & color_vouchertypeid & " and company_id=" & Common.Company_Id & " and fiscalyear_id=" & Common.FiscalYear_id & _
                                             " and customertype_id in (select color_id from items_colors where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")


                ' Prices come from the size and color just selected in the refilled combos. Every
                ' join is inner, so a missing head item, category, size or color returns no row
                ' and leaves the name and price fields unchanged.
                Dim ds = MyDataSet("select items.display_id, items.item_name, items_sizes.retail_price, items_sizes.discounted_price, sizes.customertype_id as size_id, colors.customertype_id as color_id, heads.item_name as head_name,category.customertype_name as category_name  " & _
                                 " from items " & _
                                 " inner join items_sizes  on items.item_id= items_sizes.item_id  " & _
                                 " inner join items_colors on items.item_id=items_colors.item_id " & _
                                 " inner join customer_type sizes on sizes.customertype_id=items_sizes.size_id  " & _
                                 " inner join customer_type colors on colors.customertype_id=items_colors.color_id  " & _
                                 " inner join items heads on heads.Item_id=items.head_Itemid  " & _
                                 " inner join customer_type category on category.customertype_id=items.itemscategory_id  " & _
                                 " where items.vouchertype_id in (" & Item_VoucherTypeId & ") and  items.item_id=" & MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & _
                                 " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & _
                                 " and items.companies_id=" & Cmb_Company.SelectedValue & _
                                 " and  items_sizes.size_id=" & MyConvertToDecimal(Cmb_Sizes.SelectedValue) & _
                                 " and  items_colors.color_id=" & MyConvertToDecimal(Cmb_Colors.SelectedValue) _
                                 , "items")

                If ds.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_ItemAddbyBarcode.MyText = ds.Tables(0).Rows(0).Item("head_name") & " / " & ds.Tables(0).Rows(0).Item("item_name")
                    tb_LblItemLocalId.Text = ds.Tables(0).Rows(0).Item("display_id")

                    Tb_TxtItemsMRP.Text = ds.Tables(0).Rows(0).Item("retail_price")
                    Tb_TxtItemsRateC.Text = ds.Tables(0).Rows(0).Item("discounted_price")
                    ' The saving is retail minus discounted price. For example, 500 and 450 give
                    ' 50.
                    Tb_TxtItemsSaving.Text = ds.Tables(0).Rows(0).Item("retail_price") - ds.Tables(0).Rows(0).Item("discounted_price")
                End If

                AddbyBarcodebySizeColor(SlcMultiCombo_ItemAddbyBarcode)

                Cmb_Sizes.Focus()

            ElseIf color_visible = 0 And Size_Visible = 0 Then
                AddbyBarcode(SlcMultiCombo_ItemAddbyBarcode)
                Tb_TxtItemsQtyC.Focus()

            End If

            ' Grd_SaleTax_CellEnter is called with no sender or arguments only when
            ' BarcodeScanning_Brief is 0.
            If BarcodeScanning_Brief = 0 Then
                Grd_SaleTax_CellEnter(Nothing, Nothing)
            End If

            ' The sale rate is taken from the selected rate unit's discounted_price and formatted
            ' to Decimals places.
            If SaleRate_Visible = 1 And IsNumeric(Cmb_UnitRate.SelectedValue) Then

                Dim ds = Common.MyDataSet("select discounted_price from items_unit where itemunit_id=" & Cmb_UnitRate.SelectedValue, "items_unit")
                If ds.Tables(0).Rows.Count > 0 Then
                    Tb_TxtItemsSaleRate.Text = MyConvertToCurrency_X(ds.Tables(0).Rows(0).Item(0), Decimals)

                End If
            End If

        Else
            ItemLoading_Started = True
            ' Filling with item_id=0 is used to empty both unit combos. The unit factors then
            ' return to 1 and UnitComboFilled to False.
            FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")
            FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")
            ItemLoading_Started = False


            UnitQtyEqualTo = 1
            UnitRateEqualTo = 1
            UnitComboFilled = False
        End If

        ' Update_net runs on both the loaded and the cleared path.
        Update_net()

        ' When sizes and colors are in use, focus stays on Cmb_Sizes. Otherwise it goes to the
        ' quantity field.
        If color_visible = 0 And Size_Visible = 0 Then
            Tb_TxtItemsQtyC.Focus()
        End If

    End Sub


End Class
