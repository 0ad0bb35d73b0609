' Handles the settlement side of the sales tax invoice form, plus item-grid helpers. It filters
' the middleman lookup by typed text and copies the current item grid row into the editing
' controls on a timer tick. Settlement rows are added and edited through a helper dialog, or
' deleted directly, and update_settlement runs after each of these. The settlement panel can be
' dragged and resized by two handle buttons, which share the dragging, beginX and beginY fields.
' On mouse release its geometry is saved per user and voucher type under object_id 4.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Data
Imports System.Math
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the middleman lookup each time its list drops down, so the rows always match the
    ''' current search text, fiscal year and company.
    ''' </summary>
    Private Sub SlcMultiCombo_MmFind_Dropdown() Handles SlcMultiCombo_MmFind.Dropdown
        ' Both selected values are concatenated into the query, so nothing is loaded unless each
        ' of them is numeric.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' Apostrophes are removed and the rest escaped before the text goes into a LIKE pattern
        ' with % on both sides. Typing "ali" therefore matches any middleman name containing
        ' "ali", and empty text matches all of them.
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id as 'Id', customer_type.customertype_name 'Name' " & _
           "FROM customer_type WHERE vouchertype_id=" & Middleman_VoucherTypeId & " and (customer_type.ispostable = 1) AND (fiscalyear_id = " & Cmb_FiscalYear.SelectedValue & ") AND (company_id = " & Cmb_Company.SelectedValue & ")" & _
           " and (customertype_name like '%" & MySqlHelper.EscapeString(Replace(SlcMultiCombo_MmFind.MyText, "'", "")) & "%')", conn)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter
        da.SelectCommand = cmd
        da.Fill(dt)
        SlcMultiCombo_MmFind.Table = dt
        ' The closed control shows the Id column, while the dropdown lists Id and Name together.
        SlcMultiCombo_MmFind.DisplayMember = "Id"
        SlcMultiCombo_MmFind.ColumnsToDisplay = {"Id", "Name"}
    End Sub
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    Private Sub Tmr_GridCellEnter_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_GridCellEnter.Tick
        ' Returns while no row is current and leaves the timer enabled, so it fires again until a
        ' row exists. Only a full pass reaches the disable step at the end.
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub

        Txt_GroupTag.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Group").Value
        tb_LblItemLocalId.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item Local #").Value

        Tb_TxtItemsBarcode.Text = ""    '------barcode
        ' MyId must be set before the size, colour and unit combos are filled, because their
        ' queries concatenate it to limit the choices to this item.
        SlcMultiCombo_ItemAddbyBarcode.MyId = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value
        SlcMultiCombo_ItemAddbyBarcode.MyText = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value

        '-----------------------------Sizes and colors---------------------------------------------------------------------------------
        If Size_Visible = 1 And color_visible = 1 Then
            If 1 = 1 Then
                ' Sizes and colours are listed only when both are switched on. Each list is
                ' limited to the ids linked to the item in items_sizes or items_colors, for the
                ' current company and fiscal year.
                FillComboBox(Cmb_Sizes, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & Size_VoucherTypeId & " and company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and customertype_id in (select size_id from items_sizes where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")
                FillComboBox(Cmb_Colors, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where vouchertype_id=" & color_vouchertypeid & " and company_id=" & Company_Id & " and fiscalyear_id=" & FiscalYear_id & " and customertype_id in (select color_id from items_colors where item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId & ")", "")
                ' Selections are restored only after the lists are refilled, so the row's stored
                ' colour and size ids are looked up in the new item's lists.
                ShowComboText(Cmb_Colors, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("color_id").Value)
                ShowComboText(Cmb_Sizes, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("size_id").Value)
            End If
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        If UnitComboFilled = False Then
            ' Quantity and rate units come from the same query over the item's units at the
            ' visible levels. They are reloaded only while UnitComboFilled is False.
            FillComboBox(Cmb_Units, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")
            FillComboBox(Cmb_UnitRate, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where level in (" & VisibleLevels & ") and items_unit.item_id=" & SlcMultiCombo_ItemAddbyBarcode.MyId, "")
        End If
        SlcMultiCombo_FromLocation.MyId = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("From Location #").Value
        SlcMultiCombo_FromLocation.MyText = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(FromLocationD_Caption).Value
        SlcMultiCombo_ToLocation.MyId = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("To Location #").Value
        SlcMultiCombo_ToLocation.MyText = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(ToLocationD_Caption).Value

        ' Each control receives the value of the matching column in the current row. Qty,
        ' discounted price and tax columns are found through caption variables rather than fixed
        ' names.
        Tb_TxtItemsQtyC.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Qty_Caption).Value
        ShowComboText(Cmb_Units, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("QtyUnit_id").Value)

        Tb_TxtItemsRateC.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value
        ShowComboText(Cmb_UnitRate, Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("RateUnit_id(C)").Value)

        Tb_TxtItemsDiscPercent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc.%").Value
        Tb_TxtItemsDiscValue.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc. Value").Value

        Tb_TxtItemsDisc2Percent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2.%").Value
        Tb_TxtItemsDisc2Value.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Disc2. Value").Value

        Tb_TxtItemsTaxPercent.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " %").Value
        Tb_TxtItemsTaxValue.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells(Tax_Caption & " Value").Value

        Tb_TxtItemsMinRate.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Min. Rate").Value

        Tb_CmbTransType.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Type").Value

        ' Balance and cost are refreshed only when their setting equals 1 and the form is in add
        ' or edit mode, where AddorEdit is not empty.
        If WhileScrollingItemsGrid_ShowBalance = 1 And AddorEdit <> "" Then showTb_ItemBalance()
        If WhileScrollingItemsGrid_ShowCost = 1 And AddorEdit <> "" Then ShowTb_ItemCost()

        ' Disabling here makes each grid cell change cost one tick; whatever re-enables the timer
        ' triggers the next copy.
        Tmr_GridCellEnter.Enabled = False
    End Sub

    Private Sub Tb_ItemAndThisVTypeHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ItemAndThisVTypeHistory1.Click
        If Grd_SaleTax.CurrentCellAddress.Y < 0 Then Exit Sub

        ' Opens the item-detail dialog modally, captioned with the current row's product name. It
        ' is disposed once the dialog returns.
        Dim thisform = New Frm_ShowItemDetails3()
        thisform.Text = Grd_SaleTax.Rows(Grd_SaleTax.CurrentCellAddress.Y).Cells("Item / Product Name").Value
        thisform.Lbl_FormCaption.Text = thisform.Text
        thisform.SourceForm = Me
        thisform.SourceControl = Tb_ItemAndThisVTypeHistory1
        thisform.StartPosition = FormStartPosition.CenterScreen
        thisform.ShowDialog()
        thisform.Dispose()
    End Sub
    ' **************************************************************************
    '   Routine contains the code for Add Option in toolstip .
    ' **************************************************************************
    Private Sub Tb_AddSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_AddSettlement.Click
        Dim thisForm As Object
        ' A hidden Add button makes the handler do nothing, even when it is invoked another way.
        If Not Tb_AddSettlement.Visible Then Exit Sub

        ' The settlement dialog is created by name, and nothing happens if New_HelperForm returns
        ' Nothing.
        thisForm = New_HelperForm("Frm_SaleTaxInvoice4_Settlement")
        If thisForm Is Nothing Then Exit Sub
        thisForm.Text = "Add New " & Me.Text & " Settlement"
        thisForm.SourceForm = Me
        thisForm.ShowDialog()
        thisForm.Dispose()
        ' Runs only after the modal dialog has closed, so whatever the dialog saved is already in
        ' place.
        update_settlement()

    End Sub
    ' **************************************************************************
    '   Routine contains the code for Delete Option in toolstip .
    ' **************************************************************************
    Private Sub Tb_DeleteSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_DeleteSettlement.Click

        ' Requires a current settlement row, because its first cell supplies the id to delete.
        If Grd_Settlement.CurrentCellAddress.Y < 0 Then Exit Sub

        If Not Tb_DeleteSettlement.Visible Then Exit Sub

        ' Cells(0) holds SaleTaxMsettlement_id. The database row is removed first, then the grid
        ' row, with no confirmation. update_settlement runs after both.
        Dim cmd As New MySqlCommand("delete from saletax_m_settlement  where SaleTaxMsettlement_id=" & Grd_Settlement.Rows(Grd_Settlement.CurrentCellAddress.Y).Cells(0).Value, conn)
        cmd.ExecuteNonQuery()
        Grd_Settlement.Rows.Remove(Grd_Settlement.CurrentRow)
        update_settlement()

    End Sub
    ' **************************************************************************
    '   Routine contains the code for Edit Option in toolstip .
    ' **************************************************************************
    Private Sub Tb_EditSettlement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_EditSettlement.Click
        Dim thisForm As Object
        If Grd_Settlement.CurrentCellAddress.Y < 0 Then Exit Sub

        If Not Tb_EditSettlement.Visible Then Exit Sub

        ' Edit opens the same dialog as Add; only the caption differs, and a current settlement
        ' row is required.
        thisForm = New_HelperForm("Frm_SaleTaxInvoice4_Settlement")
        If thisForm Is Nothing Then Exit Sub
        thisForm.Text = "Edit " & Me.Text & " Settlement"

        thisForm.SourceForm = Me
        thisForm.ShowDialog()
        thisForm.Dispose()
        update_settlement()

    End Sub
    '------------------------------------------------------------------------//updating datagridview posting when double click on settlement grid row
    Private Sub Grd_Settlement_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Settlement.DoubleClick
        ' Double-click reuses the Edit handler, so its row and visibility checks still apply.
        Tb_EditSettlement_Click(Grd_Settlement, e)
    End Sub

    Private Sub Cmd_MoveSettlement_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveSettlement.MouseDown
        ' Records where inside the button the press happened; MouseMove measures pointer travel
        ' from this point.
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Cmd_MoveSettlement_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveSettlement.MouseMove
        If dragging Then
            ' e.X and e.Y are relative to the button, so e.X - beginX is the pointer's travel. For
            ' example, a button at (100,50) with the pointer 5 pixels right of its press point
            ' moves to (105,50).
            Cmd_MoveSettlement.Location = New Point(Cmd_MoveSettlement.Location.X + e.X - beginX, Cmd_MoveSettlement.Location.Y + e.Y - beginY)
            ' The panel follows the button's bottom-right corner. A 20x20 button at (105,50) puts
            ' the panel at (125,70), and the resize handle then sits on the panel's bottom-right
            ' corner.
            Panel_Settlement.Location = New Point(Cmd_MoveSettlement.Location.X + Cmd_MoveSettlement.Width, Cmd_MoveSettlement.Location.Y + Cmd_MoveSettlement.Height)
            Cmd_ResizeSettlement.Left = Panel_Settlement.Left + Panel_Settlement.Width - 0
            Cmd_ResizeSettlement.Top = Panel_Settlement.Top + Panel_Settlement.Height - 0
            Cmd_ResizeSettlement.BringToFront()
            Me.Refresh()
        End If
    End Sub

    Private Sub Cmd_MoveSettlement_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_MoveSettlement.MouseUp

        dragging = False
        ' Looks for a saved geometry row for object 4, this voucher type (Me.Tag) and the
        ' logged-in user name. It updates that row if found and inserts one otherwise.
        Dim RS As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If RS.Tables(0).Rows.Count > 0 Then
            ' The stored width is the panel width, less 230 whenever the menu button does not read
            ' "Hide &Menu". A 900-pixel panel is stored as 670 in that state.
            Dim cmd11 As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & ",Height=" & Panel_Settlement.Height & ",Top=" & Panel_Settlement.Top & ",`Left`=" & Panel_Settlement.Left & " where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", Common.conn)
            cmd11.ExecuteNonQuery()
        Else
            Dim cmd11 As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",4," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & "," & Panel_Settlement.Height & "," & Panel_Settlement.Top & "," & Panel_Settlement.Left & ") ", Common.conn)
            cmd11.ExecuteNonQuery()
        End If
        ' Re-anchors the resize handle to the panel's final bottom-right corner after the move is
        ' saved.
        Cmd_ResizeSettlement.Left = Panel_Settlement.Left + Panel_Settlement.Width - 0
        Cmd_ResizeSettlement.Top = Panel_Settlement.Top + Panel_Settlement.Height - 0
        Cmd_ResizeSettlement.BringToFront()
    End Sub

    Private Sub Cmd_ResizeSettlement_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeSettlement.MouseDown
        ' Uses the same dragging and begin fields as the move handle; only one handle is expected
        ' to be held at a time.
        dragging = True
        beginX = e.X
        beginY = e.Y
    End Sub

    Private Sub Cmd_ResizeSettlement_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeSettlement.MouseMove
        If dragging Then
            Cmd_ResizeSettlement.Location = New Point(Cmd_ResizeSettlement.Location.X + e.X - beginX, Cmd_ResizeSettlement.Location.Y + e.Y - beginY)
            ' The panel size is the handle position minus the panel origin. A handle at (600,400)
            ' with the panel at (125,70) gives 475 by 330.
            Panel_Settlement.Size = New Size(Cmd_ResizeSettlement.Location.X - Panel_Settlement.Left, Cmd_ResizeSettlement.Location.Y - Panel_Settlement.Top)
            Me.Refresh()
        End If
    End Sub

    Private Sub Cmd_ResizeSettlement_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Cmd_ResizeSettlement.MouseUp
        dragging = False
        ' Saves the new size with the same lookup, update-or-insert logic and 230-pixel width
        ' adjustment as the move handle.
        Dim RS As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", "vouchertype_sizelocation")
        If RS.Tables(0).Rows.Count > 0 Then
            Dim cmd11 As New MySqlCommand("update vouchertype_sizelocation set Width=" & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & ",Height=" & Panel_Settlement.Height & ",Top=" & Panel_Settlement.Top & ",`Left`=" & Panel_Settlement.Left & " where object_id=4 and Vouchertype_Id=" & Me.Tag & " and User_Id=(select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')", Common.conn)
            cmd11.ExecuteNonQuery()
        Else
            Dim cmd11 As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`) values ((select user_id from users where user_name='" & MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "')," & Me.Tag & ",4," & IIf(Cmd_ShowMenu.Text = "Hide &Menu", Panel_Settlement.Width, Panel_Settlement.Width - 230) & "," & Panel_Settlement.Height & "," & Panel_Settlement.Top & "," & Panel_Settlement.Left & ") ", Common.conn)
            cmd11.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Txt_TouchSpecialDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TouchSpecialDiscount.LostFocus


    End Sub

End Class
