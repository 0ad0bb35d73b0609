' Handles touch-screen invoice lines: it puts a scanned or picked item into the touch grid,
' optionally writes that line straight to the saletax_d table, and keeps quantity edits in step.
' Fill_ItemDetail_to_TouchDGV decides whether to add a new row or reuse one and fills item, unit,
' rate and amount. It then hands the row to Fill_Item_of_TouchDGV_to_Db, which inserts or updates
' one detail record. The net, master, discount, financial and stock refresh calls run in that
' order after each change. The grid's "Trans #" cell is the link between a grid row and its
' database record.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the item and unit from the caller and the rate, quantity or unit from the touch
    ''' controls when the sender is one of them, so one routine serves both scans and edits to the
    ''' current line.
    ''' </summary>
    Private Sub Fill_ItemDetail_to_TouchDGV(ByVal sender As Object, ByVal item_id As Integer, ByVal unit_id As Integer)
        ' The four touch edit controls only change an existing line, so with no current grid row
        ' (Y is -1) there is nothing to edit.
        If ((sender.name = "Tb_Touch_Txt_Rate" Or sender.name = "Tb_Touch_Cmb_RateUnit" Or sender.name = "Tb_Touch_Txt_Qty" Or sender.name = "Tb_Touch_Cmb_QtyUnit") And (Grd_SaleTax_Touch.CurrentCellAddress.Y < 0)) Then Exit Sub
        If unit_id > 0 Then
            ' Keeps unit_id only if that unit belongs to a matching item in the current fiscal
            ' year, company and voucher types and has at least one scan-code row; otherwise
            ' unit_id becomes 0 and the item's own unit is used.
            Dim ds As DataSet = MyDataSet("SELECT  items.item_id " & _
                                                                              " FROM items_unit " & _
                                                                              " inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id " & _
                                                                              " inner JOIN items ON items.item_id = items_unit.item_id " & _
                                                                              " where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_Id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " & IIf(item_id = 0, "", " and (items.item_id=" & item_id & ")") & " and (items_unit.itemunit_id=" & unit_id & ")", "items")
            If ds.Tables(0).Rows.Count = 0 Then unit_id = 0
        End If
        Dim iDetail As iDetail
        ' When no item matches, iDetail.item_id comes back as Nothing (0 for a number), which
        ' sends control to the Not Found branch.
        iDetail = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue), "", item_id, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, unit_id, 0)
        If iDetail.item_id <> Nothing Then
            With Grd_SaleTax_Touch
                Dim i As Integer = 0
                Dim task_row As Integer = 0
                Dim task_qty As Decimal = 0
                'find row with same item id in dgv
                If (sender.name = "Tb_Touch_Txt_Rate" Or sender.name = "Tb_Touch_Txt_Qty" Or sender.name = "Tb_Touch_Cmb_RateUnit" Or sender.name = "Tb_Touch_Cmb_QtyUnit") Then
                    'dont check row and quantity because these textboxes are not intended to fill new row
                    'dont check unit because rate button may be clicked an change the unit already entered
                    task_row = .CurrentCellAddress.Y
                    task_qty = MyConvertToDecimal(Me.Tb_Touch_Txt_Qty.Text)
                    Me.LineAddedorEdited = 2
                Else
                    ' Value 1 merges repeat scans into an existing line, and value 2 always starts
                    ' a new one. Any other value leaves task_row at 0 and LineAddedorEdited as it
                    ' was.
                    Select Case ItemReScan_Action
                        Case 1
                            'add/edit qty
                            'add row if not this item already found in dgv
                            Dim found_row As Integer = -1
                            For i = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                                ' A row matches on item id alone when unit_id is 0, and on item
                                ' plus quantity unit otherwise, so the same item in two units
                                ' stays on two lines.
                                If .Rows(i).Cells("Item #").Value = iDetail.item_id And IIf(unit_id = Nothing, True, .Rows(i).Cells("QtyUnit_id").Value = unit_id) Then
                                    found_row = i
                                    Exit For
                                End If
                            Next
                            If found_row >= 0 Then
                                ' A matching row that had been hidden is shown again and reused
                                ' rather than duplicated.
                                .Rows(found_row).Visible = True
                                ' After Exit For, i still equals found_row, so this points at the
                                ' matched row.
                                task_row = i
                                task_qty = .Rows(found_row).Cells("Qty").Value
                                Common.ShowComboText(Me.Tb_Touch_Cmb_QtyUnit, .Rows(found_row).Cells("QtyUnit_id").Value)
                                Me.LineAddedorEdited = 2
                            ElseIf found_row < 0 Then
                                'add line
                                .Rows.Add()
                                task_row = .Rows.Count - 1
                                task_qty = 0
                                Me.LineAddedorEdited = 1
                            End If
                            Select Case Me.AskOnQtyIncrement
                                Case 1
                                    task_qty += 1
                                Case 2
                                    If task_qty = 0 Then
                                        task_qty = 1
                                    Else
                                        Dim myform As New Frm_Inputbox
                                        myform.Text = "Enter New Quantity"
                                        myform.TextBox1.Text = task_qty + 1
                                        myform.ShowDialog()
                                        ' The typed result is converted with MyConvertToDecimal
                                        ' before use, and the dialog is disposed once it has been
                                        ' read.
                                        task_qty = MyConvertToDecimal(myform.Result)
                                        myform.Dispose()
                                    End If
                                Case 0
                            End Select
                        Case 2
                            'separate add 
                            'always add line
                            .Rows.Add()
                            task_row = .Rows.Count - 1
                            task_qty = 1
                            Me.LineAddedorEdited = 1
                    End Select
                End If

                If Me.LineAddedorEdited = 1 Then
                    If Me.SaveDirect_Enabled = False Then
                        ' Without direct saving the new line gets a random fraction from Rnd as
                        ' its Trans # value.
                        .Rows(task_row).Cells("Trans #").Value = Rnd()
                    Else
                        ' The insert in Fill_Item_of_TouchDGV_to_Db does not write saletaxd_id, and
                        ' replaces this id with the one the table assigned to the new row.
                        .Rows(task_row).Cells("Trans #").Value = NextAvailableID("saletax_d", "saletaxd_id", "")
                    End If
                ElseIf Me.LineAddedorEdited = 2 Then
                End If

                .Rows(task_row).Cells("Item #").Value = iDetail.item_id
                .Rows(task_row).Cells("Item / Product Name").Value = iDetail.item_name
                ' With no unit given, both unit combos are refilled with every unit of this item,
                ' so the user can pick from them later.
                If unit_id = Nothing Then
                    'reload qty units
                    Call Common.FillComboBox(Me.Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & iDetail.item_id, "")
                    'reload rate units
                    Call Common.FillComboBox(Me.Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & iDetail.item_id, "")
                End If

                .Rows(task_row).Cells("Qty").Value = task_qty
                ' The quantity unit comes from the combo only when that combo raised the call; in
                ' every other case the item's default unit is written.
                .Rows(task_row).Cells("QtyUnit_id").Value = IIf(sender.name = "Tb_Touch_Cmb_QtyUnit", Me.Tb_Touch_Cmb_QtyUnit.SelectedValue, iDetail.Units_id)
                .Rows(task_row).Cells("Qty Unit").Value = IIf(sender.name = "Tb_Touch_Cmb_QtyUnit", Me.Tb_Touch_Cmb_QtyUnit.Text, iDetail.Units_name)
                ' For an edited line the rate already in the grid is kept instead of the price
                ' just looked up.
                If Me.LineAddedorEdited = 2 Then iDetail.discounted_price = .Rows(task_row).Cells(Me.DiscPrice_Caption).Value
                ' A typed rate is used as entered, and an edited line's grid rate is already
                ' scaled; otherwise the price is scaled by UnitRateEqualTo.
                iDetail.discounted_price = IIf(sender.name = "Tb_Touch_Txt_Rate", Me.Tb_Touch_Txt_Rate.Text, IIf(Me.LineAddedorEdited = 2, iDetail.discounted_price, iDetail.discounted_price * Me.UnitRateEqualTo))
                .Rows(task_row).Cells(Me.DiscPrice_Caption).Value = MyConvertToCurrency_X(iDetail.discounted_price, Me.Decimals)
                .Rows(task_row).Cells("RateUnit_id").Value = IIf(sender.name = "Tb_Touch_Cmb_RateUnit", Me.Tb_Touch_Cmb_RateUnit.SelectedValue, iDetail.Units_id)
                .Rows(task_row).Cells("Rate Unit").Value = IIf(sender.name = "Tb_Touch_Cmb_RateUnit", Me.Tb_Touch_Cmb_RateUnit.Text, iDetail.Units_name)
                ' The amount is the rate divided by UnitRateEqualTo, times the quantity times
                ' UnitQtyEqualTo. For example, a rate of 120 with UnitRateEqualTo 12 and a
                ' quantity of 2 with UnitQtyEqualTo 6 gives 120 / 12 * 12 = 120.
                .Rows(task_row).Cells("Amount").Value = MyConvertToCurrency_X(iDetail.discounted_price / Me.UnitRateEqualTo * (.Rows(task_row).Cells("Qty").Value * Me.UnitQtyEqualTo), Me.Decimals)
                ' This status tells the later save which lines are new and which changed.
                If Me.LineAddedorEdited = 1 Then
                    .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                ElseIf Me.LineAddedorEdited = 2 Then
                    .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                End If

                Select Case Me.LineAddedorEdited
                    Case 1
                        If Grd_SaleTax_Touch.RowCount > 0 Then
                            ' Rows.Add appends, so the last row is the line just added; it becomes
                            ' current and is written to the table.
                            Grd_SaleTax_Touch.CurrentCell = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.Rows.Count - 1).Cells("Item / Product Name")
                            Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.Rows.Count - 1).Selected = True
                            Call Fill_Item_of_TouchDGV_to_Db(Grd_SaleTax_Touch.Rows.Count - 1, LineAddedorEdited)
                        End If
                    Case 2
                        If Grd_SaleTax_Touch.RowCount > 0 Then
                            Grd_SaleTax_Touch.CurrentCell = Grd_SaleTax_Touch.Rows(task_row).Cells("Item / Product Name")
                            Grd_SaleTax_Touch.Rows(task_row).Selected = True
                            Call Fill_Item_of_TouchDGV_to_Db(task_row, LineAddedorEdited)
                        End If
                End Select

            End With
            ' These run after every grid change in this order: net totals, then the master record,
            ' then discount rationalising. Financial and stock postings for the invoice in Txt_Id
            ' follow only when those switches are 1.
            Call Update_net_Touch()
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
        Else
            Beep()
            MsgBox("Not Found", MsgBoxStyle.Critical)
        End If
    End Sub
    
    ''' <summary>
    ''' Works on one grid row and writes it only when direct saving is on. LineAddedorEdited 1
    ''' inserts a record, and 2 updates the record whose saletaxd_id is in the row's Trans # cell.
    ''' </summary>
    Private Sub Fill_Item_of_TouchDGV_to_Db(ByVal row_num As Integer, ByVal LineAddedorEdited As Integer)
        If Me.SaveDirect_Enabled = 1 Then
            Dim Req_Cols
            Dim sqlstring As String = ""
            Dim sqlstring_cols As String = ""
            ' ar1 pairs a column name in its first index with that column's value in the second.
            ' ReDim Preserve can only grow the last dimension, so each new field adds a column to
            ' the array.
            Dim ar1(,) As Object = New Object(,) {}
            Dim ar1_cnt As Integer = 0
            Dim temp_Int As Int32
            ' The loop runs exactly once, for row_num.
            For temp_Int = row_num To row_num
                'prepare columns array
                ar1_cnt = 0
                With Grd_SaleTax_Touch.Rows(temp_Int)
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "saletaxm_id"
                    ' Ties the detail record to the invoice whose id is shown in Txt_Id.
                    ar1(1, ar1_cnt) = Txt_Id.Text
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "TempSaletaxD_Id"
                    ar1(1, ar1_cnt) = 0
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "locationD_id"
                    ar1(1, ar1_cnt) = LocationFromDefault_Id
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "locationDTo_id"
                    ar1(1, ar1_cnt) = LocationToDefault_Id
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "item_id"
                    ar1(1, ar1_cnt) = .Cells("Item #").Value
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "qty2"
                    ar1(1, ar1_cnt) = 1
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "qty"
                    ' When QtyPositve is 0 the quantity is stored negated, so a grid quantity of 3
                    ' is saved as -3.
                    ar1(1, ar1_cnt) = IIf(Me.QtyPositve = 0, 0 - MyConvertToDecimal(.Cells("Qty").Value), MyConvertToDecimal(.Cells("Qty").Value))
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "unit_id"
                    ar1(1, ar1_cnt) = .Cells("QtyUnit_id").Value
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "RateCurrency_Id"
                    ar1(1, ar1_cnt) = Me.Currency_id
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "rate"
                    ar1(1, ar1_cnt) = MyConvertToDecimal(.Cells(Me.DiscPrice_Caption).Value)
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "rate_unitid"
                    ar1(1, ar1_cnt) = .Cells("RateUnit_id").Value
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "seq_id"
                    ' seq_id is the grid position counted from 1, so row index 0 is stored as 1.
                    ar1(1, ar1_cnt) = temp_Int + 1
                    ar1_cnt += 1
                    ' Cost comes from the item's level-1 unit row; an item without one is stored
                    ' with a cost of 0.
                    Dim ds As DataSet = MyDataSet("SELECT items_unit.cost_price" & _
                    " FROM items_unit" & _
                    " WHERE (items_unit.item_id = " & .Cells("Item #").Value & ") AND (items_unit.level=1)", "saletax_m")
                    If ds.Tables(0).Rows.Count > 0 Then
                        ReDim Preserve ar1(2, ar1_cnt)
                        ar1(0, ar1_cnt) = "cost"
                        ar1(1, ar1_cnt) = ds.Tables(0).Rows(0).Item(0)
                        ar1_cnt += 1
                    Else
                        ReDim Preserve ar1(2, ar1_cnt)
                        ar1(0, ar1_cnt) = "cost"
                        ar1(1, ar1_cnt) = 0
                        ar1_cnt += 1
                    End If
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "unit_equalto"
                    ' Both factors come from Common.UnitEqualTo, one for the line's quantity unit
                    ' and one for its rate unit.
                    ar1(1, ar1_cnt) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("QtyUnit_id").Value)
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "rate_unitequalto"
                    ar1(1, ar1_cnt) = Common.UnitEqualTo(.Cells("Item #").Value, .Cells("RateUnit_id").Value)
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "Trans_Type"
                    ar1(1, ar1_cnt) = 1
                    ar1_cnt += 1
                    ReDim Preserve ar1(2, ar1_cnt)
                    ar1(0, ar1_cnt) = "Qty_Type"
                    ar1(1, ar1_cnt) = 1
                    ar1_cnt += 1
                End With
            Next
            Select Case LineAddedorEdited
                Case 1
                    ' Builds the placeholder list "(@p0,@p1,...)" with one entry per filled field,
                    ' in the same order as the column names built below.
                    Req_Cols = "("
                    For i As Int32 = 0 To ar1_cnt - 1
                        Req_Cols = Req_Cols & IIf(Req_Cols = "(", "", ",") & "@p" & i
                    Next
                    Req_Cols = Req_Cols & ")"
                    If Len(Req_Cols) > 0 Then
                        For i As Int32 = 0 To ar1_cnt - 1
                            sqlstring_cols = sqlstring_cols & IIf(sqlstring_cols = "", "", ",") & ar1(0, i)
                        Next
                        ' Column names come from the fixed names in ar1, while every value goes in
                        ' as a parameter.
                        Dim sc As New MySqlCommand("insert into saletax_d (" & sqlstring_cols & ") values " & Req_Cols, conn)
                        For i As Int32 = 0 To ar1_cnt - 1
                            ' ar1 keeps each value with its own type, so decimals are passed
                            ' as numbers rather than culture-formatted text.
                            sc.Parameters.AddWithValue("@p" & i, ar1(1, i))
                        Next
                        sc.ExecuteNonQuery()
                        ' Writing the new id back to Trans # lets later edits of this row find the
                        ' record through the update branch.
                        Grd_SaleTax_Touch.Rows(row_num).Cells("Trans #").Value = sc.LastInsertedId
                    End If
                Case 2
                    Req_Cols = ""
                    For i As Int32 = 0 To ar1_cnt - 1
                        ' Produces "col=@p0,col=@p1,..." over every field, so an update rewrites
                        ' the whole record, including cost and both unit factors.
                        Req_Cols = Req_Cols & IIf(Req_Cols = "", "", ",") & ar1(0, i) & "=@p" & i
                    Next
                    Dim sc As New MySqlCommand("update saletax_d set " & Req_Cols & " where saletaxd_id=@id", conn)
                    For i As Int32 = 0 To ar1_cnt - 1
                        sc.Parameters.AddWithValue("@p" & i, ar1(1, i))
                    Next
                    ' The record to update is found by the row's Trans # value, which must already
                    ' hold the id from the insert.
                    sc.Parameters.AddWithValue("@id", Grd_SaleTax_Touch.Rows(row_num).Cells("Trans #").Value)
                    sc.ExecuteNonQuery()
            End Select
        End If
    End Sub
    Private Sub Tb_Touch_Txt_Qty_Rate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Tb_Touch_Txt_Qty.KeyPress, Tb_Touch_Txt_Rate.KeyPress
        ' Character 13 (Enter) is marked handled, so the qty and rate boxes swallow Enter.
        If Asc(e.KeyChar) = 13 Then e.Handled = True
    End Sub
    Private Sub Tb_Touch_Txt_Qty_Rate_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Tb_Touch_Txt_Qty.KeyUp, Tb_Touch_Txt_Rate.KeyUp
        ' The Down arrow moves focus back to the grid at the current row.
        If e.KeyCode = Keys.Down Then Call SetFocusOnGrdSaletax_Touch(Grd_SaleTax_Touch.CurrentCellAddress.Y)
    End Sub
    Private Sub Tb_Touch_Txt_Qty_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Touch_Txt_Qty.LostFocus
        ' Both the qty and the rate text must be numeric and a grid row must be current, or
        ' nothing changes.
        If IsNumeric(Me.Tb_Touch_Txt_Qty.Text) = False Or IsNumeric(Me.Tb_Touch_Txt_Rate.Text) = False Then Exit Sub
        If Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim task_row As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y
        With Grd_SaleTax_Touch
            .Rows(task_row).Cells("Qty").Value = Me.Tb_Touch_Txt_Qty.Text
            ' The amount uses the same formula as a scanned line, with the rate taken from the
            ' grid cell.
            .Rows(task_row).Cells("Amount").Value = .Rows(task_row).Cells(Me.DiscPrice_Caption).Value / Me.UnitRateEqualTo * (.Rows(task_row).Cells("Qty").Value * Me.UnitQtyEqualTo)
            ' In Add mode an Edited row is put back to Inserted. In Edit mode an Original row
            ' becomes Edited, and Inserted rows stay Inserted.
            Select Case Me.AddorEdit
                Case "Add"
                    If .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                Case "Edit"
                    If .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(task_row).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End Select

        End With
        Call Update_net_Touch()
        ' The database is written only with direct saving on and an invoice id above 0. The row is
        ' then updated in place (mode 2), followed by the same refresh sequence as for a scan.
        If Me.SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            Call Fill_Item_of_TouchDGV_to_Db(task_row, 2)
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub
End Class
