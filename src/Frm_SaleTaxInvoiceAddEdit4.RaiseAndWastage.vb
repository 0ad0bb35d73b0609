' Keeps the raise and wastage quantities in step with their percentages, so the user can type
' either the amount or the percent, and recomputes the total quantity after each edit. Each of
' these four handlers detaches the other three TextChanged handlers before writing a dependent
' box, so its own write does not fire them, and then reattaches them. The wastage percent is taken
' of base quantity plus raise, so any raise edit also recomputes the wastage quantity. The file
' also fills two search pickers from MySQL, with items and with customer types limited to the
' selected fiscal year and company. When the discount unit changes, it reloads that unit's
' multiplier.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

#Region "Disc"

#End Region
#Region "Txt_QtyForConversion Textbox Events"
    Private Sub Txt_QtyForConversion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_QtyForConversion.TextChanged, Cmb_UnitForConversion.SelectedIndexChanged
    End Sub
#End Region


#Region "Edit Qty Unit Sum Events And Function()"
    ''' <summary>
    ''' Raise quantity typed: the raise percent becomes raise / Txt_Qty * 100, e.g. qty 200 and
    ''' raise 10 give 5. When the base quantity is zero, the percent is set to 0 so there is no
    ''' division by zero.
    ''' </summary>
    Private Sub Txt_RaiseQtyEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_RaiseQtyEditable.TextChanged
        RemoveHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        RemoveHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        RemoveHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        If MyConvertToDecimal(Txt_Qty.Text) <> 0 Then
            Txt_RaisePercentEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_RaiseQtyEditable.Text) / MyConvertToDecimal(Txt_Qty.Text) * 100)
        Else
            Txt_RaisePercentEditable.Text = 0
        End If
        AddHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        AddHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        AddHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        ' Called after the raise boxes are updated because it reads the new raise quantity: the
        ' wastage percent stays as typed and the wastage quantity is recalculated against the new
        ' base plus raise.
        Txt_WastagePercentEditable_TextChanged(sender, e)
        update_TotalQtyEditable()
    End Sub

    ''' <summary>
    ''' Raise percent typed: the raise quantity becomes percent * Txt_Qty / 100, e.g. 5% of 200
    ''' gives 10. It multiplies rather than divides, so it needs no zero check.
    ''' </summary>
    Private Sub Txt_RaisePercentEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_RaisePercentEditable.TextChanged
        RemoveHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        RemoveHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        RemoveHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        Txt_RaiseQtyEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_RaisePercentEditable.Text) * MyConvertToDecimal(Txt_Qty.Text) / 100)
        AddHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        AddHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        AddHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        Txt_WastagePercentEditable_TextChanged(sender, e)
        update_TotalQtyEditable()
    End Sub

    ''' <summary>
    ''' Wastage quantity typed: the percent is taken of qty plus raise, e.g. 21 of (200 + 10) gives
    ''' 10. The raise boxes do not depend on wastage, so nothing else cascades from here.
    ''' </summary>
    Private Sub Txt_WastageQtyEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_WastageQtyEditable.TextChanged
        RemoveHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        RemoveHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        RemoveHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        ' The guard checks the same sum used as the divisor, so a negative raise that cancels the
        ' quantity also yields 0.
        If (MyConvertToDecimal(Txt_Qty.Text) + MyConvertToDecimal(Txt_RaiseQtyEditable.Text)) <> 0 Then
            Txt_WastagePercentEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_WastageQtyEditable.Text) / (MyConvertToDecimal(Txt_Qty.Text) + MyConvertToDecimal(Txt_RaiseQtyEditable.Text)) * 100)
        Else
            Txt_WastagePercentEditable.Text = 0
        End If
        AddHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        AddHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        AddHandler Txt_WastagePercentEditable.TextChanged, AddressOf Txt_WastagePercentEditable_TextChanged
        update_TotalQtyEditable()
    End Sub

    ''' <summary>
    ''' Wastage percent typed, or called directly by the raise handlers: the wastage quantity
    ''' becomes percent * (qty + raise) / 100, e.g. 10% of 210 gives 21.
    ''' </summary>
    Private Sub Txt_WastagePercentEditable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_WastagePercentEditable.TextChanged
        RemoveHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        RemoveHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        RemoveHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        Txt_WastageQtyEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_WastagePercentEditable.Text) * (MyConvertToDecimal(Txt_Qty.Text) + MyConvertToDecimal(Txt_RaiseQtyEditable.Text)) / 100)
        AddHandler Txt_RaiseQtyEditable.TextChanged, AddressOf Txt_RaiseQtyEditable_TextChanged
        AddHandler Txt_RaisePercentEditable.TextChanged, AddressOf Txt_RaisePercentEditable_TextChanged
        AddHandler Txt_WastageQtyEditable.TextChanged, AddressOf Txt_WastageQtyEditable_TextChanged
        update_TotalQtyEditable()
    End Sub
    ''' <summary>
    ''' The total is qty + raise - wastage, e.g. 200 + 10 - 21 = 189. The total's unit is copied
    ''' from Cmb_Units, with the unit's selected value kept in Tag.
    ''' </summary>
    Private Sub update_TotalQtyEditable()
        Txt_TotalQtyEditable.Text = MyConvertToCurrency(MyConvertToDecimal(Txt_Qty.Text) + MyConvertToDecimal(Txt_RaiseQtyEditable.Text) - MyConvertToDecimal(Txt_WastageQtyEditable.Text))
        Txt_UnitTotalQtyEditable.Text = Cmb_Units.Text
        Txt_UnitTotalQtyEditable.Tag = Cmb_Units.SelectedValue
    End Sub

#End Region
    ''' <summary>
    ''' The rate label follows the chosen rate type, and Get_ItemRates runs again for that type.
    ''' </summary>
    Private Sub Cmb_RateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_RateType.SelectedIndexChanged
        Lbl_Rate.Text = Cmb_RateType.Text & " Rate"
        Get_ItemRates()
    End Sub

    Private Sub Calc_TotalAfterQty4()
        ' Multiplies Qty4, Qty3 and Qty2 by the base quantity scaled by UnitQtyEqualTo, e.g. 2 * 3
        ' * 1 * (5 * 12) = 360, and formats the result with SourceForm.Decimals.
        Txt_LineTotalAfterQty4.Text = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Qty4.Text) * MyConvertToDecimal(Txt_Qty3.Text) * MyConvertToDecimal(Txt_Qty2.Text) * (MyConvertToDecimal(Txt_Qty.Text) * UnitQtyEqualTo), SourceForm.Decimals)
    End Sub

#Region "Backup"

    Private Sub Txt_Qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Qty.TextChanged, Txt_Qty3.TextChanged
    End Sub
#End Region
    Private Sub SlcMultiCombo_GroupName_Dropdown() Handles SlcMultiCombo_GroupName.Dropdown
        ' Exits unless both the fiscal year and the company values are numeric, because both are
        ' concatenated straight into the SQL text.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then Exit Sub
        Dim query As String = "SELECT items.item_id as Id,items.item_name as Name " & " FROM items  " & " WHERE  " & " items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & SourceForm.groupvouchertype_id & ") " & " and items.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & SourceForm.Cmb_Company.SelectedValue
        ' The search condition is appended only when text has been typed; with no text, every
        ' active postable item of the listed voucher types is returned.
        Dim cmd = New MySqlCommand(query & IIf(SlcMultiCombo_GroupName.MyText = "", "", " and (items.item_name like @search or items.ref like @search)") & " order by items.item_name", conn)
        ' Single quotes are stripped, and the text is wrapped in % so that it matches anywhere in
        ' the item name or ref.
        cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_GroupName.MyText, "'", "") & "%")
        Dim dt As New DataTable, da As New MySqlDataAdapter
        da.SelectCommand = cmd : da.Fill(dt) : SlcMultiCombo_GroupName.Table = dt
        SlcMultiCombo_GroupName.DisplayMember = "id"
        ' The column list grows one slot at a time with ReDim Preserve, ending as Id then Name,
        ' the same result as the literal array in the tag picker.
        Dim ColumnsToDisplay() As String = {}, iColumn As Integer = 0
        ReDim Preserve ColumnsToDisplay(iColumn) : ColumnsToDisplay(iColumn) = "Id" : iColumn += 1
        ReDim Preserve ColumnsToDisplay(iColumn) : ColumnsToDisplay(iColumn) = "Name" : iColumn += 1
        SlcMultiCombo_GroupName.ColumnsToDisplay = ColumnsToDisplay
    End Sub
    Private Sub SlcMultiCombo_Tag_Dropdown() Handles SlcMultiCombo_Tag.Dropdown
        ' Same scoping guard as the group picker.
        If Not IsNumeric(SourceForm.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(SourceForm.Cmb_Company.SelectedValue) Then Exit Sub
        ' Here the LIKE filter is always applied, so empty text becomes "%%" and matches every
        ' non-null name. Results are also limited to SourceForm.Tag_VouchertypeId.
        Dim Cmd As New MySqlCommand("SELECT customertype_id as 'Id', customertype_name as Name FROM customer_type WHERE customer_type.ispostable=1 and customer_type.company_id=" & SourceForm.Cmb_Company.SelectedValue & " and customer_type.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and customertype_name like @search and vouchertype_id=" & SourceForm.Tag_VouchertypeId & " order by customertype_name", conn)
        Cmd.Parameters.AddWithValue("@search", "%" & Replace(SlcMultiCombo_Tag.MyText, "'", "") & "%")
        Dim dt As New DataTable, da As New MySqlDataAdapter
        da.SelectCommand = Cmd : da.Fill(dt) : SlcMultiCombo_Tag.Table = dt
        SlcMultiCombo_Tag.DisplayMember = "id" : SlcMultiCombo_Tag.ColumnsToDisplay = {"Id", "Name"}
    End Sub

#Region "Disc"

    Private Sub Cmb_DiscOnRate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_DiscOnRate.SelectedIndexChanged
        ' A non-numeric selection exits before any query runs.
        If Not IsNumeric(Cmb_DiscOnRate.SelectedValue) Then Exit Sub
        ' func_itemMultiplier gives how many base units the chosen unit stands for. The left join
        ' to scan codes means one unit can return several rows.
        Dim Cmd As New MySqlCommand("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id,@itemunit_id) as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=@item_id and items_unit.itemunit_id=@itemunit_id", conn)
        ' An item id that converts to zero is sent as 0, so no item matches and the multiplier
        ' falls back to 1.
        Cmd.Parameters.AddWithValue("@item_id", IIf(MyConvertToDecimal(SlcMultiCombo_Item.MyId) = 0, 0, SlcMultiCombo_Item.MyId))
        Cmd.Parameters.AddWithValue("@itemunit_id", Cmb_DiscOnRate.SelectedValue)
        Dim ds As New DataSet, da As New MySqlDataAdapter
        da.SelectCommand = Cmd : da.Fill(ds, "items")
        ' Only the first row's multiplier is used. With no row, the multiplier defaults to 1, so
        ' quantities stay unscaled.
        If ds.Tables(0).Rows.Count > 0 Then
            UnitDiscEqualTo = ds.Tables(0).Rows(0).Item("multiplier")
        Else
            UnitDiscEqualTo = 1
        End If
        ' After the multiplier changes, runs the quantity box's lost-focus handler as if the user
        ' had just left that box.
        Txt_Qty_LostFocus(sender, e)

    End Sub

#End Region

End Class
