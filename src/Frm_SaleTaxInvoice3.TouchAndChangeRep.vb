' Drives the touch-screen editing of a sale-tax invoice's detail grid, plus the list tab's bulk
' representative change and search. Choosing a quantity or rate unit looks up that unit's
' multiplier into UnitQtyEqualTo or UnitRateEqualTo, and the LostFocus handlers then use both
' multipliers to recompute the current row's Amount. Each edit also moves the row's Edit_Status
' and calls Update_net_Touch. When direct saving is on and the master already has an id, the edit
' is written straight away: the row where applicable, then the master, the discount
' rationalisation, and the financial and stock entries behind their own flags. Row deletion either
' deletes at once, hides and marks the row, or just removes it. The representative panel disables
' the list controls while open and updates rep_id for every ticked result in one statement.
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the typed rate into the discounted-price column and prices the row in base units,
    ''' e.g. rate 120 per dozen (UnitRateEqualTo 12) and grid Qty 3 of a six-pack unit
    ''' (UnitQtyEqualTo 6) gives (120 / 12) * (3 * 6) = 180. The quantity comes from the grid's Qty
    ''' cell; the Qty text box is only checked for being numeric.
    ''' </summary>
    Private Sub Tb_Touch_Txt_Rate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Touch_Txt_Rate.LostFocus
        If Not IsNumeric(Tb_Touch_Txt_Qty.Text) Or Not IsNumeric(Tb_Touch_Txt_Rate.Text) Then Exit Sub
        ' CurrentCellAddress.Y is -1 when the grid has no current cell, so nothing is written
        ' then.
        Dim RowIndex As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y
        If RowIndex >= 0 Then
            With Grd_SaleTax_Touch
                .Rows(RowIndex).Cells(DiscPrice_Caption).Value = Tb_Touch_Txt_Rate.Text
                .Rows(RowIndex).Cells("Amount").Value = (.Rows(RowIndex).Cells(DiscPrice_Caption).Value / UnitRateEqualTo) * (.Rows(RowIndex).Cells("Qty").Value * UnitQtyEqualTo)
                ' Status only moves forward: in Add mode an Edited row becomes Inserted, in Edit
                ' mode an Original row becomes Edited, and any other status, such as Inserted or
                ' Deleted, is left as it is.
                Select Case AddorEdit
                    Case "Add"
                        If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                    Case "Edit"
                        If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
                End Select
            End With

            ' Totals are refreshed before the save block, so anything Update_net_Touch derives
            ' from the grid is in place before save_touch_masterdata runs.
            Call Update_net_Touch()
            ' Nothing is written for a document whose Txt_Id is not above zero; such edits stay in
            ' the grid until the master is saved.
            If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
                Call save_touch_masterdata()
                Call Update_DiscRationalized_Touch()
                ' The financial and stock refreshes are keyed by the same master id and are
                ' controlled by separate flags, so either can run without the other.
                If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
                If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen quantity unit's id and caption in the row and reprices it, using the
    ''' UnitQtyEqualTo that SelectedIndexChanged set when the unit was picked.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_QtyUnit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_QtyUnit.LostFocus
        If Not IsNumeric(Tb_Touch_Txt_Qty.Text) Or Not IsNumeric(Tb_Touch_Txt_Rate.Text) Then Exit Sub
        If Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim RowIndex As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y

        With Grd_SaleTax_Touch
            .Rows(RowIndex).Cells("QtyUnit_id").Value = Tb_Touch_Cmb_QtyUnit.SelectedValue
            .Rows(RowIndex).Cells("Qty Unit").Value = Tb_Touch_Cmb_QtyUnit.Text
            .Rows(RowIndex).Cells("Amount").Value = (.Rows(RowIndex).Cells(DiscPrice_Caption).Value / UnitRateEqualTo) * (.Rows(RowIndex).Cells("Qty").Value * UnitQtyEqualTo)
            Select Case AddorEdit
                Case "Add"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                Case "Edit"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End Select
        End With
        Call Update_net_Touch()
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ' The current row is written before the master save, so the master-level steps that
            ' follow run with this row already stored.
            Call Fill_Item_of_TouchDGV_to_Db(RowIndex, 2)
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen rate unit's id and caption and reprices the row with the UnitRateEqualTo
    ''' set by SelectedIndexChanged.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_RateUnit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_RateUnit.LostFocus
        If Not IsNumeric(Tb_Touch_Txt_Qty.Text) Or Not IsNumeric(Tb_Touch_Txt_Rate.Text) Then Exit Sub
        If Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim RowIndex As Integer = Grd_SaleTax_Touch.CurrentCellAddress.Y
        With Grd_SaleTax_Touch
            .Rows(RowIndex).Cells("RateUnit_id").Value = Tb_Touch_Cmb_RateUnit.SelectedValue
            .Rows(RowIndex).Cells("Rate Unit").Value = Tb_Touch_Cmb_RateUnit.Text
            .Rows(RowIndex).Cells("Amount").Value = (.Rows(RowIndex).Cells(DiscPrice_Caption).Value / UnitRateEqualTo) * (.Rows(RowIndex).Cells("Qty").Value * UnitQtyEqualTo)
            Select Case AddorEdit
                Case "Add"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Inserted
                Case "Edit"
                    If .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original Then .Rows(RowIndex).Cells("Edit_Status").Value = Common.Detail_EditStatus.Edited
            End Select
        End With
        ' Re-running the rate handler copies Tb_Touch_Txt_Rate, which SelectedIndexChanged may
        ' have just replaced, into the price cell and prices the row again. With direct saving on,
        ' the master save and ledger refreshes therefore run both in that call and in this
        ' handler.
        Call Tb_Touch_Txt_Rate_LostFocus(sender, e)
        Call Update_net_Touch()
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
            Call Fill_Item_of_TouchDGV_to_Db(RowIndex, 2)
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Runs only when SelectedValue is numeric; while a combo is being bound, SelectedValue can be
    ''' something other than the id. An item Tag that converts to 0 is sent as 0.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_QtyUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_QtyUnit.SelectedIndexChanged
        If IsNumeric(Tb_Touch_Cmb_QtyUnit.SelectedValue) Then
            Dim DsUnit As DataSet = Common.MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Tb_Touch_Cmb_QtyUnit.SelectedValue & ") as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & IIf(Common.MyConvertToDecimal(Tb_Touch_Txt_Item.Tag) = 0, 0, Tb_Touch_Txt_Item.Tag) & " and items_unit.itemunit_id=" & Tb_Touch_Cmb_QtyUnit.SelectedValue, "items")
            If DsUnit.Tables(0).Rows.Count > 0 Then
                ' Only the multiplier column is used here. The left join to scan codes can give
                ' several rows per unit, and the first row is taken.
                UnitQtyEqualTo = DsUnit.Tables(0).Rows(0)("multiplier")
            Else
                ' With no matching unit row, quantities count one for one.
                UnitQtyEqualTo = 1
            End If

        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen rate unit for the current item. When ItemProfileRate_Applicable is 1,
    ''' the rate box is reloaded as the unit's discounted price times its multiplier, e.g. 10 * 12 =
    ''' 120 for a dozen. UnitRateEqualTo becomes 12, so the Amount formula divides 120 back to 10
    ''' per base unit.
    ''' </summary>
    Private Sub Tb_Touch_Cmb_RateUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Touch_Cmb_RateUnit.SelectedIndexChanged
        If IsNumeric(Tb_Touch_Cmb_RateUnit.SelectedValue) Then
            Dim DsUnit As DataSet = Common.MyDataSet("select ifnull(items_unit_scancodes.scancode,'') as scancode,items_unit.discounted_price,items_unit.retail_price,items_unit.cost_price,items_unit.min_price,func_itemMultiplier(items.item_id," & Tb_Touch_Cmb_RateUnit.SelectedValue & ") as multiplier,items_unit.weight from items inner join items_unit on items.item_id=items_unit.item_id LEFT OUTER join items_unit_scancodes on items_unit.itemunit_id=items_unit_scancodes.itemunit_id  where items.item_id=" & IIf(Common.MyConvertToDecimal(Tb_Touch_Txt_Item.Tag) = 0, 0, Tb_Touch_Txt_Item.Tag) & " and items_unit.itemunit_id=" & Tb_Touch_Cmb_RateUnit.SelectedValue, "items")
            If DsUnit.Tables(0).Rows.Count > 0 Then
                If ItemProfileRate_Applicable = 1 Then
                    Tb_Touch_Txt_Rate.Text = DsUnit.Tables(0).Rows(0)("discounted_price") * DsUnit.Tables(0).Rows(0)("multiplier")
                End If
                UnitRateEqualTo = DsUnit.Tables(0).Rows(0)("multiplier")
            Else
                ' An unknown unit resets the divisor to 1 and clears the rate to 0 whatever
                ' ItemProfileRate_Applicable says.
                UnitRateEqualTo = 1
                Tb_Touch_Txt_Rate.Text = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Moves focus to row r, or to the nearest visible row above it, because rows deleted in Edit
    ''' mode are hidden rather than removed. For example, r = 5 with rows 5 and 4 hidden lands on
    ''' row 3. If no visible row exists at or above r, selection and focus are left unchanged.
    ''' </summary>
    Private Sub SetFocusOnGrdSaletax_Touch(ByVal r As Integer)
        With Me.Grd_SaleTax_Touch
            ' r must also be below RowCount, since the loop reads .Rows(r) before checking
            ' anything else.
            If .RowCount > 0 And r >= 0 Then

                'make focus on same row if the current row is visible 
                'if not go to the upper row until you reach a visible row
                Do Until r < 0 OrElse .Rows(r).Visible = True
                    r = r - 1
                Loop
                If r < 0 Then Exit Sub
                .Rows(r).Selected = True
                ' Making the product-name cell current also makes this the grid's current row.
                .CurrentCell = .Rows(r).Cells("Item / Product Name")
                .Focus()
            End If
        End With
    End Sub

    Private Sub Tb_DeleteD_Touch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteD_Touch.Click
        Call delete_saletaxd_Touch()
    End Sub
    ''' <summary>
    ''' Deletes the current detail row unless another saletax_d row refers to it through DcD_id. It
    ''' requires a current row and the touch add/delete/edit toolbar to be visible.
    ''' </summary>
    Private Sub delete_saletaxd_Touch()
        If Me.Grd_SaleTax_Touch.CurrentCellAddress.Y < 0 Then Exit Sub
        If Not Me.Tb_AddDeleteEditD_Touch.Visible Then Exit Sub
        ' Only rows with a stored transaction number (1 or more) are checked for references; new
        ' rows skip the lookup.
        If Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Trans #").Value >= 1 Then
            Dim ds As DataSet = Common.MyDataSet("SELECT ifnull(count(saletaxd_id),0) FROM saletax_d WHERE DcD_id=" & Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Trans #").Value, "saletax_d")
            If ds.Tables(0).Rows(0)(0) > 0 Then
                MsgBox("Cannot delete." & vbNewLine & "Reason: Reference found.", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        If SaveDirect_Enabled = 1 Then
            ' Direct save deletes the stored row at once and drops it from the grid, so no
            ' Edit_Status bookkeeping is needed.
            Common.ExecuteQuery("delete from saletax_d where saletaxd_id in (" & Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Trans #").Value & ")")
            Grd_SaleTax_Touch.Rows.Remove(Grd_SaleTax_Touch.CurrentRow)
        ElseIf AddorEdit = "Edit" Then
            ' In Edit mode without direct saving, the row is kept but marked Deleted so a later
            ' save can act on it. It is hidden so the focus helper and the Standing-at counter
            ' skip it.
            Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Edit_Status").Value = Common.Detail_EditStatus.Deleted
            Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Visible = False 'This will hide the row and the delete row won't show when clicked on "section details"
        ElseIf AddorEdit = "Add" Then
            ' A row in an unsaved document was never stored, so removing it from the grid is
            ' enough.
            Grd_SaleTax_Touch.Rows.Remove(Grd_SaleTax_Touch.CurrentRow)
        End If
        Call Update_net_Touch()
        If SaveDirect_Enabled = 1 And Common.MyConvertToDecimal(Txt_Id.Text) > 0 Then
            Call save_touch_masterdata()
            Call Update_DiscRationalized_Touch()
            If FinancialEntries = 1 Then Call Common.update_financials(4, Common.MyConvertToDecimal(Txt_Id.Text))
            If StockEntries = 1 Then Call Common.update_StockEntries(2, Common.MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    Private Sub Grd_SaleTax_Touch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grd_SaleTax_Touch.KeyUp
        Select Case e.KeyCode
            ' The numeric keypad minus key deletes the current row, the same as the toolbar
            ' button.
            Case Keys.Subtract
                Call delete_saletaxd_Touch()
        End Select
    End Sub

    ''' <summary>
    ''' Shows the row's position among visible rows only, e.g. entering row 4 with rows 1 and 3
    ''' hidden gives 4 - 2 = 2.
    ''' </summary>
    Private Sub Grd_SaleTax_Touch_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd_SaleTax_Touch.RowEnter
        'on each row chaged 
        Txt_StandingAt.Text = e.RowIndex
        For r As Integer = 0 To e.RowIndex - 1
            If Not Grd_SaleTax_Touch.Rows(r).Visible Then
                Txt_StandingAt.Text = Common.MyConvertToDecimal(Txt_StandingAt.Text) - 1
            End If
        Next
    End Sub

    Private Sub Tb_FindTouch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_FindTouch.Click


        ' Search is allowed only if a rights row links the user named in
        ' Connect_to_Application.Txt_Id, this form's voucher type (Me.Tag) and the "Search" access
        ' type; the query returns no row otherwise.
        Dim dsRight As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", "rights")
        If dsRight.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        ' An entry that converts to 0, including a cancelled input box, stops the search.
        Dim Find_ID As Integer = CInt(Common.MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find")))
        If Find_ID = 0 Then Exit Sub
        ' The id is passed as Fill_All's third argument; the other arguments are 0.
        Call Fill_All(0, 0, Find_ID, 0)
    End Sub

    ''' <summary>
    ''' Opens the change-representative panel on the list tab and disables the list, results grid
    ''' and result toolbar until OK or Cancel closes it. A second click while the panel is open does
    ''' nothing.
    ''' </summary>
    Private Sub Tb_ActionChangeRep_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ActionChangeRep.Click
        If Not Panel_ChangeRep.Visible Then
            Lbl_ChangeRep.Text = "Select new " & Representative_caption
            Flp_List.Enabled = False
            Grd_Results.Enabled = False
            Panel_ChangeRep.Parent = Tab_List
            Panel_ChangeRep.Top = tb_ResultActions.Top - Panel_ChangeRep.Height
            ' The panel starts right after whichever of the three action buttons are visible, e.g.
            ' Select All 80 wide, Select None hidden and Delete Selected 90 wide give Left = 170.
            Panel_ChangeRep.Left = IIf(Not Tb_ActionSelectAll.Visible, 0, Tb_ActionSelectAll.Width) + IIf(Not Tb_ActionSelectNone.Visible, 0, Tb_ActionSelectNone.Width) + IIf(Not Tb_ActionDeleteSelected.Visible, 0, Tb_ActionDeleteSelected.Width)
            Panel_ChangeRep.Visible = True
            Panel_ChangeRep.BringToFront()
            ' Clearing the picker means OK finds id 0 and stops unless a new representative is
            ' chosen.
            SlcMultiCombo_ChangeRep.MyId = ""
            SlcMultiCombo_ChangeRep.MyText = ""
            tb_ResultActions.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the picker with postable customer types for Rep_VoucherTypeId, the chosen fiscal year
    ''' and company, and names containing the typed text. Without numeric fiscal year and company
    ''' values, the list is left as it was.
    ''' </summary>
    Private Sub SlcMultiCombo_ChangeRep_Dropdown() Handles SlcMultiCombo_ChangeRep.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim strComInter As String = "SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' FROM customer_type WHERE vouchertype_id=@vouchertype_id and (customer_type.ispostable = 1) AND (fiscalyear_id = @fiscalyear_id) AND (company_id = @company_id) and (customertype_name like CONCAT('%', @search, '%'))"

        Dim cmdComInter As New MySql.Data.MySqlClient.MySqlCommand(strComInter, conn)
        cmdComInter.Parameters.AddWithValue("@vouchertype_id", Rep_VoucherTypeId)
        cmdComInter.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmdComInter.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        ' Apostrophes are removed from the search text before it is passed as the @search value.
        cmdComInter.Parameters.AddWithValue("@search", Replace(CType(SlcMultiCombo_ChangeRep.MyText, String), "'", ""))
        Dim dtComIntera As New DataTable
        Dim aptComInter As New MySql.Data.MySqlClient.MySqlDataAdapter
        aptComInter.SelectCommand = cmdComInter
        aptComInter.Fill(dtComIntera)
        SlcMultiCombo_ChangeRep.Table = dtComIntera
        ' The box displays the Id, while the drop-down list shows both Id and Name.
        SlcMultiCombo_ChangeRep.DisplayMember = "Id"
        SlcMultiCombo_ChangeRep.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Restores the controls disabled when the panel opened. OK also calls this, so the panel
    ''' closes after every OK click that gets past the rights and id checks.
    ''' </summary>
    Private Sub Tb_ChangeRepCancel_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ChangeRepCancel.Click
        If Panel_ChangeRep.Visible Then
            Panel_ChangeRep.Visible = False
            Flp_List.Enabled = True
            Grd_Results.Enabled = True
            tb_ResultActions.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Requires the "Edit" right for this voucher type and a nonzero representative. After a Yes
    ''' answer, every ticked result gets that rep_id in one update.
    ''' </summary>
    Private Sub Tb_ChangeRepOK_Click(sender As System.Object, e As System.EventArgs) Handles Tb_ChangeRepOK.Click
        Dim dsRight As DataSet = Common.MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Edit'))", "rights")
        If dsRight.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If

        If Common.MyConvertToDecimal(SlcMultiCombo_ChangeRep.MyId) = 0 Then Exit Sub
        Dim Resp As Integer = MsgBox("Do you want to change " & Representative_caption & " to," & vbNewLine & SlcMultiCombo_ChangeRep.MyText & " (" & SlcMultiCombo_ChangeRep.MyId & ") ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        Dim saletaxm_ids As String = ""
        If Resp = MsgBoxResult.Yes Then
            For i = 0 To (Grd_Results.RowCount - 1)
                Dim Selected As Boolean = Grd_Results.Rows(i).Cells("Selected").Value
                If Selected Then
                    ' Builds a comma list of ids, e.g. ticked rows with ids 15 and 22 give
                    ' "15,22", which the update uses in its IN clause.
                    saletaxm_ids = IIf(Len(saletaxm_ids) = 0, Grd_Results.Rows(i).Cells("saletaxm_id").Value, saletaxm_ids & "," & Grd_Results.Rows(i).Cells("saletaxm_id").Value)
                End If
            Next

            ' The update is skipped when no row is ticked, since an empty IN list would not be
            ' valid SQL.
            If Common.MyConvertToDecimal(SlcMultiCombo_ChangeRep.MyId) <> 0 And Len(saletaxm_ids) > 0 Then
                Dim oCmd = New MySql.Data.MySqlClient.MySqlCommand("update saletax_m set rep_id=" & Common.MyConvertToDecimal(CType(SlcMultiCombo_ChangeRep.MyId, String)) & " where saletaxm_id in (" & saletaxm_ids & ")", conn) : oCmd.ExecuteNonQuery()
            End If

            MessageBox.Show("Changed successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Call Tb_ChangeRepCancel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Loads the representative search picker with the same customer-type query and display
    ''' settings as the change-representative picker, filtered by its own typed text.
    ''' </summary>
    Private Sub SlcMultiCombo_RepFind_Dropdown() Handles SlcMultiCombo_RepFind.Dropdown
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        Dim strComInter As String = "SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' FROM customer_type WHERE vouchertype_id=@vouchertype_id and (customer_type.ispostable = 1) AND (fiscalyear_id = @fiscalyear_id) AND (company_id = @company_id) and (customertype_name like CONCAT('%', @search, '%'))"

        Dim cmdComInter As New MySql.Data.MySqlClient.MySqlCommand(strComInter, conn)
        cmdComInter.Parameters.AddWithValue("@vouchertype_id", Rep_VoucherTypeId)
        cmdComInter.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmdComInter.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmdComInter.Parameters.AddWithValue("@search", Replace(CType(SlcMultiCombo_RepFind.MyText, String), "'", ""))
        Dim dtComIntera As New DataTable
        Dim aptComInter As New MySql.Data.MySqlClient.MySqlDataAdapter
        aptComInter.SelectCommand = cmdComInter
        aptComInter.Fill(dtComIntera)
        SlcMultiCombo_RepFind.Table = dtComIntera
        SlcMultiCombo_RepFind.DisplayMember = "Id"
        SlcMultiCombo_RepFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

End Class
