' Fills the form's item and party pickers from MySQL, and refreshes the price boxes when a size or
' colour is chosen. Each drop-down handler picks a query shape from settings such as
' PostableItem_Visible, Party_Visible and Multidimensional_Address. It binds the typed text to
' @search, fills a DataTable, and passes the table to the picker with the list of columns to show.
' The size and colour handlers share one price query for the item held in the item picker's MyId,
' the same id Item_Detail falls back on. Every handler exits early until the company and fiscal
' year combos hold numeric ids.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the item list each time the picker drops down, using the text typed so far. Only
    ''' the search text is a parameter; company, year and Item_VoucherTypeId are concatenated into
    ''' the SQL text.
    ''' </summary>
    Private Sub SlcMultiCombo_ItemAddbyBarcode_Dropdown() Handles SlcMultiCombo_ItemAddbyBarcode.Dropdown
        ' During binding SelectedValue may be Nothing or a row object. IsNumeric is False for
        ' both, so the query waits until real ids are selected.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        Dim cmd As New MySqlCommand
        ' PostableItem_Visible picks the list: 1 lists postable items with their head, 0 lists
        ' non-postable items with their category, and 2 lists both kinds together.
        Select Case PostableItem_Visible
            Case 1
                ' When colour or size is hidden, the search covers name or ref, and the ref is
                ' shown under Ref_Caption. When both are shown, the query below selects the
                ' packing name instead and searches the head item's name.
                If color_visible = 0 Or Size_Visible = 0 Then
                    ' Ref_Caption is quoted with backticks as a column alias, so the table column
                    ' carries the same name that the display list uses for it.
                    cmd = New MySqlCommand("SELECT items.item_id as 'Id' ,items.item_name as Name, items.Ref as `" & Ref_Caption & "`, item_heads.item_name as Head, items.display_id as 'Local Id' " & _
                                                  " FROM items  " & _
                                                  " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                                  " WHERE  " & _
                                                  " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                                  " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and (items.item_name like @search " & _
                                                  " or items.ref like @search)", Common.conn)
                ElseIf color_visible = 1 And Size_Visible = 1 Then
                    ' This query selects no ref column, so matching on the head name takes the
                    ' place of matching on ref.
                    cmd = New MySqlCommand("SELECT items.item_id as 'Id' ,items.item_name as Name, item_heads.item_name as Head,items.PackingName as Packing ,items.display_id as 'Local Id'  " & _
                                              " FROM items  " & _
                                              " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                              " WHERE  " & _
                                              " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                              " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and (items.item_name like @search" & _
                                              " or item_heads.item_name like @search)", Common.conn)
                End If
            Case 0
                ' The inner join leaves out items whose category has no customer_type row.
                cmd = New MySqlCommand("SELECT items.item_id as 'Id' ,items.item_name as Name,customer_type.customertype_name as Category ,items.display_id as 'Local Id' " & _
                                         " FROM items " & _
                                         " inner join customer_type on items.itemscategory_id=customer_type.customertype_id " & _
                                         " WHERE  " & _
                                         " items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                         " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and items.item_name like @search", Common.conn)
            Case 2
                Dim Query_string
                ' Mode 2 merges postable items, tagged [ITM] with their class head, and
                ' non-postable class rows, tagged [CLS] with their category. Both halves share the
                ' 'CLS/CAT' alias so the UNION lines up column by column.
                Query_string = "SELECT items.item_id as 'Id' ,concat('[ITM] '," & "items.item_name)" & _
                                " as Name, concat('[CLS] '," & "item_heads.item_name)" & _
                                " as 'CLS/CAT' ,items.display_id as 'Local Id'  " & _
                                " FROM items  " & _
                                " left outer join items item_heads on items.head_Itemid=item_heads.item_id  " & _
                                " WHERE  " & _
                                " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and items.item_name like @search"
                ' UNION drops rows that are exact duplicates across the two halves.
                Query_string = Query_string & " union SELECT items.item_id as 'Id' ,concat('[CLS] '," & "items.item_name)" & _
                                " as Name, concat('[CAT] '," & "customer_type.customertype_name) " & _
                                " as 'CLS/CAT' ,items.display_id as 'Local Id' " & _
                                " FROM items " & _
                                " inner join customer_type on items.itemscategory_id=customer_type.customertype_id " & _
                                " WHERE  " & _
                                " items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
                                " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and items.item_name like @search"
                cmd = New MySqlCommand(Query_string, Common.conn)
        End Select
        ' Single quotes are stripped from the typed text. The text is then wrapped in % so it
        ' matches anywhere in the name or ref.
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_ItemAddbyBarcode.MyText, "'", "") & "%")
        ' The adapter opens Common.conn for the fill if it is closed, and closes it again
        ' afterwards.
        Dim tble As New DataTable
        Dim adapter As New MySqlDataAdapter()
        adapter.SelectCommand = cmd
        adapter.Fill(tble)
        ' The new table replaces the previous list each time, so the picker shows only the latest
        ' search result.
        SlcMultiCombo_ItemAddbyBarcode.Table = tble
        SlcMultiCombo_ItemAddbyBarcode.DisplayMember = "id"
        ' The display list grows one name at a time, so its order is the order shown. Each name
        ' must match a column alias in the SELECT for the active PostableItem_Visible mode.
        Dim arr(-1) As String
        Dim cntr As Integer = 0
        ReDim Preserve arr(cntr)
        arr(cntr) = "Id"
        cntr = cntr + 1
        ReDim Preserve arr(cntr)
        arr(cntr) = "Name"
        cntr = cntr + 1
        If PostableItem_Visible = 0 Then
            ReDim Preserve arr(cntr)
            arr(cntr) = "Category"
            cntr = cntr + 1
        ElseIf PostableItem_Visible = 1 Then
            ' The ref column is listed only when ref_visible is 1, even though the query used for
            ' hidden colour or size always selects it.
            If ref_visible = 1 Then
                ReDim Preserve arr(cntr)
                arr(cntr) = Ref_Caption
                cntr = cntr + 1
            End If
            ReDim Preserve arr(cntr)
            arr(cntr) = "Head"
            cntr = cntr + 1
        ElseIf PostableItem_Visible = 2 Then
            ReDim Preserve arr(cntr)
            arr(cntr) = "CLS/CAT"
            cntr = cntr + 1
        End If
        ' Local Id is always the last column in the list.
        ReDim Preserve arr(cntr)
        arr(cntr) = "Local Id"
        cntr = cntr + 1
        SlcMultiCombo_ItemAddbyBarcode.ColumnsToDisplay = arr
    End Sub

    ''' <summary>
    ''' Refreshes the price boxes when the colour changes. It uses the item picked in the item
    ''' picker and the size currently chosen.
    ''' </summary>
    Private Sub Cmb_Colors_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Colors.SelectedValueChanged
        ' All four ids must be numeric because each one is concatenated into the SQL text.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Sizes.SelectedValue) Or Not IsNumeric(Cmb_Colors.SelectedValue) Then
            Exit Sub
        End If
        ' When the colour has no customer_type row, neither the display id nor the prices are
        ' updated.
        Dim DS = Common.MyDataSet("select display_id from customer_type where customertype_id=" & Cmb_Colors.SelectedValue, "customer_type")
        If DS.Tables(0).Rows.Count > 0 Then
            ' The colour display id is stored before the price lookup, so it is kept even when no
            ' price row matches.
            Txt_ColorDisplayId = DS.Tables(0).Rows(0)(0)
            ' Joins the item's size and colour rows, each named through customer_type, and filters
            ' to the chosen size and colour ids. A row therefore exists only when the item carries
            ' both.
            Dim Ds2 = Common.MyDataSet("select items.display_id, items_sizes.retail_price, items_sizes.discounted_price, sizes.display_id as size_id, colors.display_id as color_id " & _
                        " from items " & _
                        " inner join items_sizes " & _
                        " on items.item_id= items_sizes.item_id  " & _
                        " inner join items_colors on items.item_id=items_colors.item_id " & _
                        " inner join customer_type sizes on sizes.customertype_id=items_sizes.size_id  " & _
                        " inner join customer_type colors on colors.customertype_id=items_colors.color_id  " & _
                        " where items.vouchertype_id in (" & Item_VoucherTypeId & ") and " & _
                        " items.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and " & _
                        " items_sizes.size_id=" & Cmb_Sizes.SelectedValue & " and " & _
                        " items_colors.color_id=" & Cmb_Colors.SelectedValue, "items")
            ' With no match, the MRP, rate and saving boxes keep their earlier text.
            If Ds2.Tables(0).Rows.Count > 0 Then
                Tb_TxtItemsMRP.Text = Ds2.Tables(0).Rows(0).Item("retail_price")
                Tb_TxtItemsRateC.Text = Ds2.Tables(0).Rows(0).Item("discounted_price")
                ' Saving is retail price minus discounted price from the same row, for example
                ' 1200 - 950 = 250. Only the first matching size and colour row is read.
                Tb_TxtItemsSaving.Text = Ds2.Tables(0).Rows(0).Item("retail_price") - Ds2.Tables(0).Rows(0).Item("discounted_price")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles a size change the same way the colour handler handles a colour change. It stores the
    ''' size display id and refreshes the same three price boxes.
    ''' </summary>
    Private Sub Cmb_Sizes_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Sizes.SelectedValueChanged
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Sizes.SelectedValue) Or Not IsNumeric(Cmb_Colors.SelectedValue) Then
            Exit Sub
        End If
        ' When the size has no customer_type row, the price boxes keep their earlier values.
        Dim DS = Common.MyDataSet("select display_id from customer_type where customertype_id=" & Cmb_Sizes.SelectedValue, "customer_type")
        If DS.Tables(0).Rows.Count > 0 Then
            Txt_SizeDisplayId = DS.Tables(0).Rows(0)(0)
            ' Same lookup as the colour handler. Both handlers need a numeric size and colour, so
            ' the price fills only once both are chosen, from whichever changes last. The item
            ' comes from the item drop-down's MyId.
            Dim Ds2 = Common.MyDataSet("select items.display_id, items_sizes.retail_price, items_sizes.discounted_price, sizes.display_id as size_id, colors.display_id as color_id " & _
                        " from items " & _
                        " inner join items_sizes " & _
                        " on items.item_id= items_sizes.item_id  " & _
                        " inner join items_colors on items.item_id=items_colors.item_id " & _
                        " inner join customer_type sizes on sizes.customertype_id=items_sizes.size_id  " & _
                        " inner join customer_type colors on colors.customertype_id=items_colors.color_id  " & _
                        " where items.vouchertype_id in (" & Item_VoucherTypeId & ") and " & _
                        " items.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & " and items.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Cmb_Company.SelectedValue & " and " & _
                        " items_sizes.size_id=" & Cmb_Sizes.SelectedValue & " and " & _
                        " items_colors.color_id=" & Cmb_Colors.SelectedValue, "items")
            If Ds2.Tables(0).Rows.Count > 0 Then
                Tb_TxtItemsMRP.Text = Ds2.Tables(0).Rows(0).Item("retail_price")
                Tb_TxtItemsRateC.Text = Ds2.Tables(0).Rows(0).Item("discounted_price")
                Tb_TxtItemsSaving.Text = Ds2.Tables(0).Rows(0).Item("retail_price") - Ds2.Tables(0).Rows(0).Item("discounted_price")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the party list on drop-down. When Party_Visible is 1, customers are listed, and
    ''' Multidimensional_Address chooses between the letterhead layout and the building layout. For
    ''' any other Party_Visible value, locations are listed instead.
    ''' </summary>
    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        If Party_Visible = 1 Then
            If Multidimensional_Address = 0 Then
                ' The search filter is added only when text has been typed, so an empty box lists
                ' every active customer in the company and year. When added, it matches name, cell
                ' number or ref. Delivery persons are included when DeliveryPerson_VoucherTypeId
                ' is nonzero; for example, party type 5 and delivery type 9 give in (5,9). The
                ' letterhead filter follows Cmb_LetterHeadFind only when it holds a numeric id,
                ' and the list is sorted by customer name.
                Dim cmd As New MySqlCommand("SELECT        customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact," & _
                                            " customers.customer_address AS Address, customer_type.customertype_name as 'Cust Type', letterheads.LetterHead_name as 'Head',customers.LetterHead_id as 'Hid'" & _
                                            " FROM            customers LEFT OUTER JOIN" & _
                                            " letterheads ON customers.LetterHead_id = letterheads.LetterHead_id LEFT OUTER JOIN" & _
                                            " customer_type ON customers.customertype_id = customer_type.customertype_id " & _
                                            " WHERE customers.active=1 and customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & _
                                            IIf(SlcMultiCombo_CustomerFind.MyText = "", "", " and (Customer_name like @search or customer_cellno like @search or ref like @search)  ") & _
                                            " and customers.vouchertype_id in (" & Party_VoucherTypeId & "" & IIf(DeliveryPerson_VoucherTypeId = 0, "", "," & DeliveryPerson_VoucherTypeId) & ") " & IIf(Not IsNumeric(Cmb_LetterHeadFind.SelectedValue), "", " and customers.letterhead_id=" & Cmb_LetterHeadFind.SelectedValue) & " order by customers.customer_name", Common.conn)
                cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
                Dim tble As New DataTable
                Dim adapter As New MySqlDataAdapter()
                adapter.SelectCommand = cmd
                adapter.Fill(tble)
                SlcMultiCombo_CustomerFind.Table = tble
                SlcMultiCombo_CustomerFind.DisplayMember = "id"
                ' Seven columns are shown; Hid holds the customer's letterhead id.
                SlcMultiCombo_CustomerFind.ColumnsToDisplay = New String(6) {"Id", "Name", "Contact", "Address", "Cust Type", "Head", "Hid"}
            ElseIf Multidimensional_Address = 1 Then
                ' The inner join on Building_id lists only customers that have a building row. The
                ' same customertype_name fills both Building and Cust Type.
                Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact," & _
                                            " customers.customer_address1 AS Address, customer_type.customertype_name as 'Building',customer_type.customertype_name as 'Cust Type'" & _
                                            " FROM customers" & _
                                            " INNER JOIN customer_type" & _
                                            " ON customers.Building_id = customer_type.customertype_id" & _
                                            " WHERE customers.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customers.companies_id = " & Cmb_Company.SelectedValue & _
                                            " and Customer_name like @search" & _
                                            " and customers.vouchertype_id in (" & Party_VoucherTypeId & ") " & _
                                            "" & IIf(LetterHead_Id = 0, "", " and customers.letterhead_id=" & LetterHead_Id), Common.conn)
                cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
                Dim tble As New DataTable
                Dim adapter As New MySqlDataAdapter()
                adapter.SelectCommand = cmd
                adapter.Fill(tble)
                SlcMultiCombo_CustomerFind.Table = tble
                SlcMultiCombo_CustomerFind.DisplayMember = "id"
                ' Columns are shown in this order, not in SELECT order, so Contact comes last and
                ' Cust Type is fetched but not shown.
                SlcMultiCombo_CustomerFind.ColumnsToDisplay = New String(4) {"Id", "Name", "Address", "Building", "Contact"}
            End If
        Else
            ' When parties are hidden, locations from both location voucher types are listed
            ' instead of customers. This table keys the company by Company_Id rather than
            ' companies_id.
            Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name" & _
                                        " FROM customer_type" & _
                                        " WHERE customer_type.vouchertype_id in (" & Location_VoucherTypeId & "," & LocationTo_VoucherTypeId & ")" & _
                                        " and customer_type.fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & " AND customer_type.Company_Id = " & Cmb_Company.SelectedValue & _
                                        " and customer_type.customertype_name like @search" & _
                                        " order by customer_type.customertype_name", Common.conn)
            ' Here the name filter always applies; an empty box gives '%%', which matches every
            ' location that has a name.
            cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_CustomerFind.MyText, "'", "") & "%")
            Dim tble As New DataTable
            Dim adapter As New MySqlDataAdapter()
            adapter.SelectCommand = cmd
            adapter.Fill(tble)
            SlcMultiCombo_CustomerFind.Table = tble
            SlcMultiCombo_CustomerFind.DisplayMember = "id"
            SlcMultiCombo_CustomerFind.ColumnsToDisplay = New String(1) {"Id", "Name"}
        End If
    End Sub

End Class
