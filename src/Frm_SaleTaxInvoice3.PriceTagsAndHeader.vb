' Serves the sale tax invoice form. It shows item balances in two units, prints a
' category-filtered receipt and fills temp_items with one row per price tag. It also fills the
' header combos and turns a typed percentage into a special discount amount. It checks the user's
' Search right before showing the list tab, opens a chosen result into the entry grid and builds
' the item search dropdowns. Many queries are scoped by the selected company, the fiscal year and
' the voucher type held in Me.Tag, and several handlers exit early until the company and
' fiscal-year combos hold numeric values.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    Public Function ItemBal_CPL_2(ByVal Item_id As Long, ByVal ItemBal As Decimal) As String
        ' ifnull turns a null multiplier into 1. When the item has no unit row at a level, the
        ' Else branches below also fall back to 1, so both multipliers always hold a value.
        Dim ds_Level2 As DataSet = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=2", "items_unit")
        Dim ds_Level1 As DataSet = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=1", "items_unit")
        Dim Mult2 As Object
        If ds_Level2.Tables(0).Rows.Count > 0 Then
            Mult2 = ds_Level2.Tables(0).Rows(0)(0)
        Else
            Mult2 = 1
        End If
        Dim Mult1 As Object
        If ds_Level1.Tables(0).Rows.Count > 0 Then
            Mult1 = ds_Level1.Tables(0).Rows(0)(0)
        Else
            Mult1 = 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Looks up the item's level-1 and level-2 unit multipliers and passes them, with the absolute
    ''' balance, to ConvertToUnit2 and ConvertToUnit1.
    ''' </summary>
    Public Function ItemBal_CPL(ByVal Item_id As Long, ByVal ItemBal As Decimal) As String
        Dim ds_Level2 As DataSet = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=2", "items_unit")
        Dim ds_Level1 As DataSet = MyDataSet("select ifnull(multiplier,1) from items_unit where item_id=" & Item_id & " and level=1", "items_unit")
        Dim Mult4, Mult3, Mult2 As Object
        If ds_Level2.Tables(0).Rows.Count > 0 Then
            Mult2 = ds_Level2.Tables(0).Rows(0)(0)
        Else
            Mult2 = 1
        End If
        Dim Mult1 As Object
        If ds_Level1.Tables(0).Rows.Count > 0 Then
            Mult1 = ds_Level1.Tables(0).Rows(0)(0)
        Else
            Mult1 = 1
        End If
        ' The sign is written once, in front of the whole text, and both conversions get the
        ' absolute value. A balance of -5 gives "- " followed by ConvertToUnit2 of 5, then " - ",
        ' then ConvertToUnit1 of 5.
        Return IIf(MyConvertToDecimal(ItemBal) < 0, "- ", "") & ConvertToUnit2(Mult1, Mult2, Mult3, Mult4, Math.Abs(MyConvertToDecimal(ItemBal))) & " - " & ConvertToUnit1(Mult1, Mult2, Mult3, Mult4, Math.Abs(MyConvertToDecimal(ItemBal)))
    End Function

    Private Sub Print_Categorised()
        ' An empty category list skips categorised printing entirely.
        If Len(CategorisedPrinting_CustTypeId) <> 0 Then
            Dim MyReport As Object
            Dim mycrparams As New CrystalDecisions.Shared.ParameterFields
            Dim MyParam As New CrystalDecisions.Shared.ParameterField
            Dim MyCurrentValue As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim MyRangeValue As New CrystalDecisions.Shared.ParameterRangeValue

            MyParam.ParameterFieldName = "id"
            MyCurrentValue.Value = MyConvertToDecimal(Txt_Id.Text)
            MyParam.CurrentValues.Add(MyCurrentValue)
            mycrparams.Add(MyParam)


            Dim frmprintpreview As New Frm_PrintPreview
            frmprintpreview.rpt_Viewer.ParameterFieldInfo = mycrparams
            ' The report is limited to this invoice and to items whose category is in the
            ' comma-separated list. A list of "3,5" becomes the Crystal array [3,5]. The {?id}
            ' parameter comes from Txt_Id, set above.
            frmprintpreview.rpt_Viewer.SelectionFormula = "{saletax_m.saletaxm_id} = {?id} and {items.itemscategory_id} in [" & CategorisedPrinting_CustTypeId & "] "
            MyReport = New Dsr_SaleTaxInvoicePrintBAYLANthermalToken
            frmprintpreview.MdiParent = mdiMain
            frmprintpreview.rpt_Viewer.ReportSource = MyReport

            ' A value of 1 sends the report straight to the printer without showing the preview
            ' form. Any other value opens the preview as an MDI child.
            If PrintWithoutPreview_Enabled = 1 Then
                frmprintpreview.rpt_Viewer.PrintReport()
            Else
                frmprintpreview.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empties temp_items, then inserts one row for every unit of quantity on every sale line, all
    ''' in a single multi-row insert. The price tag report reads its rows from this table.
    ''' </summary>
    Private Sub PrintPriceTag()
        Dim command As MySqlCommand = New MySqlCommand("delete from temp_items", conn)
        command.ExecuteNonQuery()
        Dim Str_Values As String = ""
        Dim Str_Columns As String = ""
        Dim Str_Row As String = ""
        Dim Arr_Fields(2, 5) As String

        For i As Integer = 0 To Grd_SaleTax.Rows.Count - 1
            Dim GrdRow As DataGridViewRow = Me.Grd_SaleTax.Rows(i)
            Arr_Fields(0, 0) = "id"
            ' The local item number is zero-padded to five digits and stored as text, so 42
            ' becomes '00042'.
            Arr_Fields(1, 0) = "'" & MyConvertToDecimal(GrdRow.Cells("Item Local #").Value).ToString("00000") & "'"
            Arr_Fields(0, 1) = "part_no"
            Arr_Fields(1, 1) = "'" & MySqlHelper.EscapeString("" & GrdRow.Cells(Me.Barcode_Caption).Value) & "'"
            Arr_Fields(0, 2) = "name"
            ' Single quotes in the name become backticks before escaping, so a name like Joe's Tea
            ' is stored as Joe`s Tea.
            Arr_Fields(1, 2) = "'" & MySqlHelper.EscapeString("" & Replace(GrdRow.Cells("Item / Product Name").Value, "'", "`")) & "'"
            Arr_Fields(0, 3) = "mrp"
            ' mrp and disc_rate go into the insert unquoted, as numbers.
            Arr_Fields(1, 3) = MyConvertToDecimal(GrdRow.Cells(Me.RetailPrice_Caption).Value)
            Arr_Fields(0, 4) = "disc_rate"
            Arr_Fields(1, 4) = MyConvertToDecimal(GrdRow.Cells(Me.DiscPrice_Caption).Value)
            ' Builds the values tuple for this line, such as ('00042','8901','Tea',120,110), by
            ' joining the five values with commas.
            Str_Row = "("
            Dim j As Integer = 0
            Do
                Str_Row = Str_Row & IIf(Str_Row = "(", "", ",") & Arr_Fields(1, j)
                j += 1
            Loop While j <= 4
            Str_Row = Str_Row & ")"
            ' Copies counts from 1 while it stays at or below Qty. Qty 3 adds the tuple three
            ' times, Qty 2.5 adds it twice, and Qty 0 or a negative Qty adds nothing.
            Dim Qty As Decimal = MyConvertToDecimal(GrdRow.Cells(Me.Qty_Caption).Value)
            Dim Copies As Decimal = Decimal.One
            Do While Copies <= Qty
                Str_Values = Str_Values & IIf(Str_Values = "", "", ",") & Str_Row
                Copies = (Copies + Decimal.One)
            Loop
        Next
        ' When no line has a quantity of at least 1, no insert runs, and temp_items stays empty
        ' after the delete above.
        If Str_Values = "" Then Exit Sub
        ' Column names come from row 0 of Arr_Fields. They are the same for every line, so the
        ' names set in the last loop pass serve for the whole insert.
        Dim k As Integer = 0
        Do
            Str_Columns = Str_Columns & IIf(Str_Columns = "", "", ",") & Arr_Fields(0, k)
            k += 1
        Loop While k <= 4
        Dim Cmd_Insert As MySqlCommand = New MySqlCommand("insert into temp_items (" & Str_Columns & ") values " & Str_Values, conn)
        Cmd_Insert.ExecuteNonQuery()
    End Sub

    Private Sub Cmb_LetterHead_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        If Not IsNumeric(Me.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Me.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' A nonzero LetterHead_Id restricts the list to that one letterhead. At 0, every
        ' letterhead of the selected company and fiscal year is offered.
        FillComboBox(Me.Cmb_LetterHead, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where LetterHeads.Company_Id=" & Me.Cmb_Company.SelectedValue & " and LetterHeads.FiscalYear_Id=" & Me.Cmb_FiscalYear.SelectedValue & IIf(LetterHead_Id = 0, "", " and LetterHeads.letterhead_id=" & LetterHead_Id), "")
    End Sub
    Private Sub Cmb_LetterHead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.SelectedIndexChanged
        If Not IsNumeric(Me.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Me.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Choosing a letterhead sets the display number to the value NextAvailableID returns for
        ' that letterhead, fiscal year, company and voucher type, so each letterhead keeps its own
        ' numbering. A non-numeric selection resets the number to 0 and clears lh_name.
        If (IsNumeric(Me.Cmb_LetterHead.SelectedValue)) Then
            Txt_DisplayId.Text = NextAvailableID("saletax_m", "Display_Id", "where letterhead_id=" & Me.Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and companies_id=" & Me.Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
            lh_name = Me.Cmb_LetterHead.Text
        Else
            Txt_DisplayId.Text = 0
            lh_name = ""
        End If
    End Sub

    Private Sub Cmb_PaymentTerms_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_PaymentTerms.DropDown
        FillComboBox(Me.Cmb_PaymentTerms, "PaymentTerms", "PaymentTerms.PaymentTerm_Id", "PaymentTerms.PaymentTerm_Name", "", "")
    End Sub

    Private Sub Cmb_FreightAccount_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FreightAccount.DropDown
        FillComboBox(Me.Cmb_FreightAccount, "freightpaidby", "freightpaidby.freightpaidby_Id", "freightpaidby.freightpaidby_Name", "", "")
    End Sub

    Private Sub Cmb_FreightAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FreightAccount.LostFocus
        Update_Net()
    End Sub

    Private Sub Txt_SpecialDiscount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SpecialDiscount.KeyPress
        Dim valid As String = "0123456789.%"
        ' Code 8 is Backspace and always passes, so the user can still delete.
        If Asc(e.KeyChar) = 8 Then Exit Sub

        ' Typing % is swallowed and converts the number already in the box into an amount, as a
        ' percentage of the grand total.
        If e.KeyChar = "%" Then
            e.Handled = True
            Calc_SpecialDiscount()
        End If

        If valid.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the first special discount box, but % triggers Calc_SpecialDiscount2.
    ''' </summary>
    Private Sub Txt_SpecialDiscount2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SpecialDiscount2.KeyPress
        Dim valid As String = "0123456789.%"
        If Asc(e.KeyChar) = 8 Then Exit Sub

        If e.KeyChar = "%" Then
            e.Handled = True
            Calc_SpecialDiscount2()
        End If

        If valid.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' With a grand total of 2000 and 5 typed before %, the box becomes 2000 * 5 / 100 = 100,
    ''' rounded to Decimals places. update_Net_2 then recalculates the net.
    ''' </summary>
    Private Sub Calc_SpecialDiscount()
        Txt_SpecialDiscount.Text = MyConvertToCurrency_X(MyConvertToDecimal(Me.Txt_GrandTotal.Text) * MyConvertToDecimal(Txt_SpecialDiscount.Text) / 100, Decimals)
        update_Net_2()
    End Sub
    Private Sub Calc_SpecialDiscount2()
        Txt_SpecialDiscount2.Text = MyConvertToCurrency_X(MyConvertToDecimal(Me.Txt_GrandTotal.Text) * MyConvertToDecimal(Txt_SpecialDiscount2.Text) / 100, Decimals)
        update_Net_2()
    End Sub

    ''' <summary>
    ''' One shared filter lets only digits and the decimal point into every amount box it handles,
    ''' and into the cell number box.
    ''' </summary>
    Private Sub Txt_FreightCharges_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_FreightCharges.KeyPress, Txt_AmountAdjustedCash.KeyPress, Txt_AmountAdjustedCreditCard.KeyPress, Txt_AmountAdjustedChq.KeyPress, Txt_AmountTendered.KeyPress, Txt_CellNumber.KeyPress, Txt_GSTonShipment.KeyPress, Txt_Shipment.KeyPress, Txt_TotalAfterGstOnShipment.KeyPress
        Dim valid As String = "0123456789."
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If valid.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Txt_FreightCharges_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_FreightCharges.LostFocus
        Update_Net()
    End Sub

    Private Sub Cmd_ShowPartyLedger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowPartyLedger.Click
        ' The button stays disabled while the balance and the ledger load, so repeated clicks do
        ' not start overlapping loads.
        Me.Cmd_ShowPartyLedger.Enabled = False
        Common.show_partybalance(Lbl_PartyBalance, Now, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), 0, FinancialEntries)
        ' FinancialEntries of 0 asks Show_PartyLedger for mode 1, and any other value asks for
        ' mode 4. The balance label is filled first, in both cases.
        If FinancialEntries = 0 Then
            Common.Show_PartyLedger(Me.Grd_PartyLedger, Now, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), 0, 1)
        Else
            Common.Show_PartyLedger(Me.Grd_PartyLedger, Now, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), 0, 4)
        End If
        Me.Cmd_ShowPartyLedger.Enabled = True
    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab_List.Click
        ' Looks for a Search right on this voucher type for the logged-in user. When no row is
        ' found, a message is shown and the form returns to the entry tab.
        Dim ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN " & _
                                     "vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                     "WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySqlHelper.EscapeString("" & Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages("Tab_Entry")
            Exit Sub
        Else

        End If
    End Sub
    ''' <summary>
    ''' Voucher id range boxes take digits only, with no decimal point, since the ids are whole
    ''' numbers.
    ''' </summary>
    Private Sub Txt_VoucherIdFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdFrom.KeyPress
        Dim valid As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If valid.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Txt_VoucherIdTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_VoucherIdTo.KeyPress
        Dim valid As String = "0123456789"
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If valid.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub
    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A non-empty AddorEdit means a transaction is already loaded, and opening another would
        ' replace it.
        If Me.AddorEdit <> "" Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Grd_MultiRate As DataGridView = Nothing
        ' The entry grid is checked first. The touch grid is used only when the entry tab is not
        ' shown, and the matching tab is selected before the row is loaded.
        If Me.EntryTab_Visible = 1 Then
            Grd_MultiRate = Grd_SaleTax
            Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages("Tab_Entry")
        ElseIf Me.TouchScreen_Visible = 1 Then
            Grd_MultiRate = Grd_SaleTax_Touch
            Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages("Tab_TouchEntry")
        End If
        ' A double-click on the Selected column only toggles selection and does not open the
        ' transaction.
        Select Case Me.Grd_Results.CurrentCellAddress.X
            Case Me.Grd_Results.Columns("Selected").Index
                Exit Sub
            Case Else
                If Me.Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
                ' Cell 2 of the result row is passed to Fill_All to load the voucher. Cell 3 is
                ' then searched for in the chosen grid, and the grid's row filter is cleared
                ' afterwards.
                Fill_All(Me.Grd_Results.Rows(Me.Grd_Results.CurrentCellAddress.Y).Cells(2).Value, 0, 0, 0)
                FindInGrid(Grd_MultiRate, Me.Grd_Results.Rows(Me.Grd_Results.CurrentCellAddress.Y).Cells(3).Value, True, 0)
                ds_saletax.Tables(0).DefaultView.RowFilter = ""
        End Select
    End Sub
    Private Sub SlcMultiCombo_Item_Dropdown() Handles SlcMultiCombo_ItemFind.Dropdown, SlcMultiCombo1.Dropdown
        If Not IsNumeric(Me.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Me.Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' The event names no sender: the combo being typed in is the one dropped down.
        Dim Cmb As slcMultiCombo.slcMultiCombo = IIf(Me.SlcMultiCombo1.ContainsFocus, Me.SlcMultiCombo1, Me.SlcMultiCombo_ItemFind)
        Dim Cmd As New MySqlCommand, Str_sql As Object
        ' Mode 1 lists postable items with their head item, and mode 0 lists non-postable items
        ' with their category. Mode 2 unions both and prefixes the names with [ITM], [CLS] or
        ' [CAT] to tell the kinds apart.
        Select Case PostableItem_Visible
            Case 1
                Cmd = New MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name, item_heads.item_name as Head ,items.PackingName as Packing,items.display_id as 'Local Id'  FROM items   left outer join items item_heads on items.head_Itemid=item_heads.item_id   WHERE   items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ")  and items.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Me.Cmb_Company.SelectedValue & " and items.item_name like @item_name", conn)
            Case 0
                Cmd = New MySqlCommand("SELECT items.item_id as 'Id',items.item_name as Name,customer_type.customertype_name as Category,items.display_id as 'Local Id'  FROM items  inner join customer_type on items.itemscategory_id=customer_type.customertype_id  WHERE   items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & " and items.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Me.Cmb_Company.SelectedValue & " and items.item_name like @item_name", conn)
            Case 2
                Str_sql = "SELECT items.item_id as 'Id' ,concat('[ITM] ',items.item_name) as Name, concat('[CLS] ',item_heads.item_name) as 'CLS/CAT' ,items.display_id as 'Local Id'   FROM items " & _
            "  left outer join items item_heads on items.head_Itemid=item_heads.item_id   WHERE   items.active=1 and items.ispostable=1 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
            " and items.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Me.Cmb_Company.SelectedValue & " and items.item_name like @item_name "
                Str_sql = Str_sql & _
            "union SELECT items.item_id as 'Id' ,concat('[CLS] ',items.item_name) as Name, concat('[CAT] ',customer_type.customertype_name)  as 'CLS/CAT' ,items.display_id as 'Local Id' " & _
            " FROM items  inner join customer_type on items.itemscategory_id=customer_type.customertype_id " & _
            " WHERE  " & _
            " items.active=1 and items.ispostable=0 and items.vouchertype_Id in (" & Item_VoucherTypeId & ") " & _
            " and items.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and items.companies_id=" & Me.Cmb_Company.SelectedValue & " and items.item_name like @item_name"

                Cmd = New MySqlCommand(Str_sql, conn)

        End Select
        ' The typed text goes in as a parameter, with quotes removed and % added on both sides, so
        ' typing bolt matches any name containing bolt.
        Cmd.Parameters.AddWithValue("@item_name", "%" & Replace(Cmb.MyText, "'", "") & "%")
        Dim ds As New DataTable
        Dim Da As New MySqlDataAdapter
        Da.SelectCommand = Cmd
        Da.Fill(ds)
        Cmb.Table = ds
        Cmb.DisplayMember = "id"

        ' The displayed column list grows one entry at a time: Id, Name, then the column for the
        ' current mode, then Local Id. These names must match the aliases in the query chosen
        ' above.
        Dim ColsStr(-1) As String
        Dim i As Integer = 0
        ReDim Preserve ColsStr(i)
        ColsStr(i) = "Id"
        i += 1
        ReDim Preserve ColsStr(i)
        ColsStr(i) = "Name"
        i += 1
        If PostableItem_Visible = 0 Then
            ReDim Preserve ColsStr(i)
            ColsStr(i) = "Category"
            i += 1
        ElseIf PostableItem_Visible = 1 Then
            ReDim Preserve ColsStr(i)
            ColsStr(i) = "Head"
            i += 1
        ElseIf PostableItem_Visible = 2 Then
            ReDim Preserve ColsStr(i)
            ColsStr(i) = "CLS/CAT"
            i += 1
        End If

        ReDim Preserve ColsStr(i)
        ColsStr(i) = "Local Id"
        i += 1

        Cmb.ColumnsToDisplay = ColsStr
    End Sub
End Class
