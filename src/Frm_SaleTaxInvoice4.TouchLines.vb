' Adds or updates item lines on the touch-screen sales tax invoice grid and, when direct saving is
' on, writes each changed line straight to the saletax_d table. A tagged item button calls
' AddToTouchDGV, which passes its tag as the item id to Fill_ItemDetail_to_TouchDGV. The quantity
' and rate controls also call that method to edit the current row instead.
' Fill_ItemDetail_to_TouchDGV looks up the item, picks or adds a grid row, and prices it. It then
' persists the row through Fill_Item_of_TouchDGV_to_Db and refreshes totals, master data,
' discounts and any financial or stock entries. The shared form field LineAddedorEdited (1 = new
' row, 2 = edited row) steers each of these steps.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DORNEMEX.Common.DateManipulation
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The sender's Tag carries the item id, and an empty tag does nothing. After the row is
    ''' filled, the current row's quantity is copied back into the quantity box so the touch
    ''' controls show the line just touched.
    ''' </summary>
    Private Sub AddToTouchDGV(ByVal sender As Object)
        If Len(sender.tag) > 0 Then
            Call Fill_ItemDetail_to_TouchDGV(sender, sender.tag, Tb_Touch_Cmb_QtyUnit.SelectedValue)
            If Grd_SaleTax_Touch.CurrentCellAddress.Y >= 0 Then
                Tb_Touch_Txt_Qty.Text = Grd_SaleTax_Touch.Rows.Item(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Qty").Value
            End If
            Set_GridColumnAutoSizeMode(Grd_SaleTax_Touch)

            Call Update_net_Touch()
        End If

    End Sub

    ''' <summary>
    ''' When item_id is 0, the scan-code check below is not narrowed to one item. The sender's Name
    ''' decides the mode: the rate or quantity controls edit the current row, and any other sender
    ''' adds or merges a line.
    ''' </summary>
    Private Sub Fill_ItemDetail_to_TouchDGV(ByVal sender As Object, ByVal item_id As Int64, ByVal unit_id As Int32)
        ' Editing from the rate or quantity controls needs a current row, so with none selected
        ' there is nothing to change.
        If (sender.name = "Tb_Touch_Txt_Rate" Or sender.name = "Tb_Touch_Cmb_RateUnit" Or sender.name = "Tb_Touch_Txt_Qty" Or sender.name = "Tb_Touch_Cmb_QtyUnit") And Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then
            Exit Sub
        End If
        ' A unit only counts if that item unit has a scan code under the current company, fiscal
        ' year and voucher types. Otherwise unit_id becomes 0, and the unit combos are then
        ' refilled from the item's own units further down.
        If unit_id > 0 Then
            Dim ds2 As DataSet = MyDataSet("SELECT  items.item_id  FROM items_unit  inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id  inner JOIN items ON items.item_id = items_unit.item_id  where items.fiscalyear_id=" & Common.FiscalYear_id & " and items.companies_id=" & Common.Company_Id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " & IIf(item_id = 0, "", " and (items.item_id=" & item_id & ")") & " and (items_unit.itemunit_id=" & unit_id & ")", "items")
            If ds2.Tables(0).Rows.Count = 0 Then unit_id = 0
        End If
        Dim idet As iDetail
        idet = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue), "", item_id, "", "01/01/1901", "", "", "", "", Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, unit_id, 0)

        ' A zero item id means the lookup found nothing, and the Else branch beeps and shows "Not
        ' Found".
        If idet.item_id <> Nothing Then
            Dim grd As DataGridView = Grd_SaleTax_Touch, rw As Integer = 0, i As Integer = 0, q As Decimal = 0

            If sender.name = "Tb_Touch_Txt_Rate" Or sender.name = "Tb_Touch_Txt_Qty" Or sender.name = "Tb_Touch_Cmb_RateUnit" Or sender.name = "Tb_Touch_Cmb_QtyUnit" Then
                i = grd.CurrentCellAddress.Y
                q = MyConvertToDecimal(Tb_Touch_Txt_Qty.Text)
                LineAddedorEdited = 2
            Else
                ' With ItemReScan_Action 1, a rescanned item merges into an existing row that has
                ' the same item (and the same quantity unit when one was given). With 2, every
                ' scan adds a new row with quantity 1.
                Select Case ItemReScan_Action
                    Case 1
                        Dim r As Integer = -1
                        For rw = 0 To Grd_SaleTax_Touch.Rows.Count - 1
                            If grd.Rows(rw).Cells("Item #").Value = idet.item_id And IIf(unit_id = 0, True, grd.Rows(rw).Cells("QtyUnit_id").Value = unit_id) Then
                                r = rw
                                Exit For
                            End If
                        Next
                        If r >= 0 Then
                            grd.Rows().Item(r).Visible = True
                            ' Exit For leaves rw on the matched row, so i here equals r.
                            i = rw
                            q = grd.Rows(r).Cells("Qty").Value
                            ShowComboText(Tb_Touch_Cmb_QtyUnit, grd.Rows(r).Cells("QtyUnit_id").Value)
                            LineAddedorEdited = 2
                        ElseIf r < 0 Then
                            grd.Rows.Add()
                            i = grd.Rows.Count - 1
                            q = 0
                            LineAddedorEdited = 1
                        End If
                        ' With AskOnQtyIncrement 1, the quantity goes up by one. With 2, a new row
                        ' starts at 1 and an existing row prompts with the next value suggested;
                        ' for example, a row at 3 offers 4 and takes whatever is entered. With 0,
                        ' q is unchanged, so a new row stays at 0.
                        Select Case AskOnQtyIncrement
                            Case 1
                                q = q + 1
                            Case 2
                                If q = 0 Then
                                    q = 1
                                Else
                                    Dim FBox1 As New Frm_Inputbox
                                    FBox1.Text = "Enter New Quantity"
                                    FBox1.TextBox1.Text = q + 1
                                    FBox1.ShowDialog()
                                    q = MyConvertToDecimal(FBox1.Result)
                                    FBox1.Dispose()
                                End If
                            Case 0

                        End Select
                    Case 2
                        grd.Rows.Add()
                        i = grd.Rows.Count - 1
                        q = 1
                        LineAddedorEdited = 1
                End Select
            End If

            ' Only new rows get a "Trans #" key. With direct saving it is the next id of
            ' saletax_d, which the later update uses to find the row. Otherwise it is a value from
            ' Rnd().
            If LineAddedorEdited = 1 Then
                If SaveDirect_Enabled = 0 Then grd.Rows.Item(i).Cells("Trans #").Value = Rnd() Else grd.Rows.Item(i).Cells("Trans #").Value = Common.NextAvailableID_AutoIncre("saletax_d")
            ElseIf LineAddedorEdited = 2 Then
            End If

            grd.Rows.Item(i).Cells("Item #").Value = idet.item_id
            grd.Rows.Item(i).Cells("Item / Product Name").Value = idet.item_name
            If unit_id = 0 Then
                FillComboBox(Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & idet.item_id, "")
                FillComboBox(Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & idet.item_id, "")
            End If

            grd.Rows.Item(i).Cells("Qty").Value = q
            ' The unit columns take the combo's choice only when that combo raised the call; any
            ' other sender resets them to the item's default unit. The rate unit below follows the
            ' same rule.
            grd.Rows.Item(i).Cells("QtyUnit_id").Value = IIf(sender.name = "Tb_Touch_Cmb_QtyUnit", Tb_Touch_Cmb_QtyUnit.SelectedValue, idet.Units_id)
            grd.Rows.Item(i).Cells("Qty Unit").Value = IIf(sender.name = "Tb_Touch_Cmb_QtyUnit", Tb_Touch_Cmb_QtyUnit.Text, idet.Units_name)
            ' An edited row keeps the rate already in the grid rather than the looked-up price.
            If LineAddedorEdited = 2 Then idet.discounted_price = grd.Rows.Item(i).Cells(DiscPrice_Caption).Value

            ' A typed rate is taken as entered, and an edited line's rate is already scaled. Any
            ' other rate is scaled by UnitRateEqualTo.
            idet.discounted_price = IIf(sender.name = "Tb_Touch_Txt_Rate", Tb_Touch_Txt_Rate.Text, IIf(LineAddedorEdited = 2, idet.discounted_price, idet.discounted_price * UnitRateEqualTo))
            grd.Rows.Item(i).Cells(DiscPrice_Caption).Value = MyConvertToCurrency_X(idet.discounted_price, Decimals)
            grd.Rows.Item(i).Cells("RateUnit_id").Value = IIf(sender.name = "Tb_Touch_Cmb_RateUnit", Tb_Touch_Cmb_RateUnit.SelectedValue, idet.Units_id)
            grd.Rows.Item(i).Cells("Rate Unit").Value = IIf(sender.name = "Tb_Touch_Cmb_RateUnit", Tb_Touch_Cmb_RateUnit.Text, idet.Units_name)

            ' The amount is rate / UnitRateEqualTo × (Qty × UnitQtyEqualTo). For example, a rate
            ' of 50 with UnitRateEqualTo 10, and Qty 3 with UnitQtyEqualTo 10, gives 50 / 10 × 30
            ' = 150.
            grd.Rows.Item(i).Cells("Amount").Value = MyConvertToCurrency_X(idet.discounted_price / UnitRateEqualTo * (grd.Rows.Item(i).Cells("Qty").Value * UnitQtyEqualTo), Decimals)
            ' The Edit_Status flag marks the line as Inserted or Edited for later saving.
            If LineAddedorEdited = 1 Then
                grd.Rows.Item(i).Cells("Edit_Status").Value = Detail_EditStatus.Inserted
            ElseIf LineAddedorEdited = 2 Then
                grd.Rows.Item(i).Cells("Edit_Status").Value = Detail_EditStatus.Edited
            End If

            ' The touched row becomes current and selected, so a following rate or quantity edit
            ' applies to it, and the row is then persisted. A new row is always the last grid row.
            Select Case LineAddedorEdited
                Case 1
                    If Grd_SaleTax_Touch.RowCount > 0 Then
                        Grd_SaleTax_Touch.CurrentCell = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.Rows.Count - 1).Cells("Item / Product Name")
                        Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.Rows.Count - 1).Selected = True
                        Call Fill_Item_of_TouchDGV_to_Db(Grd_SaleTax_Touch.Rows.Count - 1, LineAddedorEdited)
                    End If
                Case 2
                    If Grd_SaleTax_Touch.RowCount > 0 Then
                        Grd_SaleTax_Touch.CurrentCell = Grd_SaleTax_Touch.Rows(i).Cells("Item / Product Name")
                        Grd_SaleTax_Touch.Rows(i).Selected = True
                        Call Fill_Item_of_TouchDGV_to_Db(i, LineAddedorEdited)
                    End If
            End Select

            grd = Nothing

            ' Totals must be recomputed before the master record is saved, and discounts and the
            ' financial and stock entries follow. All of these use the invoice id in Txt_Id.
            Call Update_net_Touch()
            Call save_touch_masterdata()

            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then update_financials(4, MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then update_StockEntries(2, MyConvertToDecimal(Txt_Id.Text))
        Else
            Beep()
            MsgBox("Not Found", vbCritical)
        End If
    End Sub
    ''' <summary>
    ''' Does nothing unless SaveDirect_Enabled is 1. Builds a list of column name and value pairs
    ''' for the row, then inserts it when LineAddedorEdited is 1 or updates it by "Trans #" when it
    ''' is 2.
    ''' </summary>
    Private Sub Fill_Item_of_TouchDGV_to_Db(ByVal row_num As Integer, ByVal LineAddedorEdited As Integer)
        If SaveDirect_Enabled = 1 Then
            Dim insertcolumns As String = "", updatecolumns As String = ""
            ' ReDim Preserve can only resize the last dimension, so pairs grow along it. Index 0
            ' holds the column name and 1 holds the value.
            Dim Transactions(-1, -1) As String
            Dim cnt As Integer = 0
            Dim rwd As DataGridViewRow
            ' The loop runs exactly once, for row_num alone.
            For r As Integer = row_num To row_num
                cnt = 0
                rwd = Grd_SaleTax_Touch.Rows(r)
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "saletaxm_id"
                Transactions(1, cnt) = MyConvertToDecimal(Txt_Id.Text)
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "TempSaletaxD_Id"
                Transactions(1, cnt) = 0
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "locationD_id"
                Transactions(1, cnt) = LocationFromDefault_Id
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "locationDTo_id"
                Transactions(1, cnt) = LocationToDefault_Id
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "item_id"
                Transactions(1, cnt) = MyConvertToDecimal(rwd.Cells("Item #").Value)
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "qty2"
                Transactions(1, cnt) = 1
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "qty"
                ' When QtyPositve is 0, the stored quantity is negated, so a grid quantity of 3 is
                ' saved as -3.
                Transactions(1, cnt) = IIf(QtyPositve = 0, 0 - MyConvertToDecimal(rwd.Cells("Qty").Value), MyConvertToDecimal(rwd.Cells("Qty").Value))
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "unit_id"
                Transactions(1, cnt) = MyConvertToDecimal(rwd.Cells("QtyUnit_id").Value)
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "RateCurrency_Id"
                Transactions(1, cnt) = Currency_id
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "rate"
                Transactions(1, cnt) = MyConvertToDecimal(rwd.Cells(DiscPrice_Caption).Value)
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "rate_unitid"
                Transactions(1, cnt) = MyConvertToDecimal(rwd.Cells("RateUnit_id").Value)
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "seq_id"
                ' The sequence number is 1-based, so grid row 0 is saved as seq_id 1.
                Transactions(1, cnt) = r + 1
                cnt += 1
                ' Cost comes from the item's level-1 unit cost_price and falls back to 0 when no
                ' such unit exists.
                Dim ds As DataSet = MyDataSet("SELECT items_unit.cost_price FROM items_unit WHERE (items_unit.item_id = " & MyConvertToDecimal(rwd.Cells("Item #").Value) & ") AND (items_unit.level=1)", "saletax_m")
                If ds.Tables(0).Rows.Count > 0 Then
                    ReDim Preserve Transactions(2, cnt)
                    Transactions(0, cnt) = "cost"
                    Transactions(1, cnt) = ds.Tables(0).Rows(0)(0)
                    cnt += 1
                Else
                    ReDim Preserve Transactions(2, cnt)
                    Transactions(0, cnt) = "cost"
                    Transactions(1, cnt) = 0
                    cnt += 1
                End If
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "unit_equalto"
                ' The quantity and rate unit factors come from UnitEqualTo for the row's item and
                ' each of its two units.
                Transactions(1, cnt) = UnitEqualTo(rwd.Cells("Item #").Value, rwd.Cells("QtyUnit_id").Value)
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "rate_unitequalto"
                Transactions(1, cnt) = UnitEqualTo(rwd.Cells("Item #").Value, rwd.Cells("RateUnit_id").Value)
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "Trans_Type"
                Transactions(1, cnt) = 1
                cnt += 1
                ReDim Preserve Transactions(2, cnt)
                Transactions(0, cnt) = "Qty_Type"
                Transactions(1, cnt) = 1
                cnt += 1
                rwd = Nothing

            Next
            Select Case LineAddedorEdited
                Case 1
                    ' Values are joined in the same order as the names, for example "(5,0,2,…)",
                    ' and the column list is built to match it.
                    Dim val As Object = "("
                    For r As Integer = 0 To cnt - 1
                        val = val & IIf(val = "(", "", ",") & Transactions(1, r)
                    Next
                    val = val & ")"
                    If Len(val) > 0 Then
                        For r As Integer = 0 To cnt - 1
                            insertcolumns = insertcolumns & IIf(insertcolumns = "", "", ",") & Transactions(0, r)
                        Next
                        ExecuteQuery("insert into saletax_d (" & insertcolumns & ") values " & val)
                    End If
                Case 2
                    ' The update's SET list pairs each column with its value, such as
                    ' "saletaxm_id=5,TempSaletaxD_Id=0,…".
                    Dim val As Object = ""
                    For r As Integer = 0 To cnt - 1
                        val = val & IIf(val = "", "", ",") & Transactions(0, r) & "=" & Transactions(1, r)
                    Next
                    ExecuteQuery("update saletax_d set " & val & " where saletaxd_id=" & MyConvertToDecimal(Grd_SaleTax_Touch.Rows(row_num).Cells("Trans #").Value))
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Marking Enter (character 13) as handled stops the text box from acting on that keypress.
    ''' </summary>
    Private Sub Tb_Touch_Txt_Qty_Rate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_Touch_Txt_Qty.KeyPress, Tb_Touch_Txt_Rate.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The Down arrow moves focus from the quantity or rate box back to the grid at the current
    ''' row.
    ''' </summary>
    Private Sub Tb_Touch_Txt_Qty_Rate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tb_Touch_Txt_Qty.KeyUp, Tb_Touch_Txt_Rate.KeyUp
        If e.KeyCode = Keys.Down Then
            SetFocusOnGrdSaletax_Touch(Grd_SaleTax_Touch.CurrentCellAddress.Y)
        End If
    End Sub

End Class
