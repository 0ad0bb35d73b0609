' Shows and edits a sale invoice on a touch-screen layout, backed by the saletax_m (master) and
' saletax_d (detail) tables in MySQL. SetupDetailGrid_Touch has to build the named grid columns
' first, because Fill_Detail_Touch, Update_net_Touch, the cell-enter handler and the discount
' spreader all find cells by those names. Fill_Master_Touch fills the header controls and
' Fill_Detail_Touch fills the item rows. Update_net_Touch then works out the totals that
' Update_DiscRationalized_Touch needs to spread the special discount over the detail rows. Some
' handlers write single changes straight back to the database, such as the customer and the
' splitter width.
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports slcMultiCombo
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports Ionic.Zip
Imports System.Management
Imports System.Xml.Serialization
Imports Newtonsoft.Json

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads the special discount over the detail rows in proportion to each row's Amount,
    ''' against the pre-discount total that Update_net_Touch shows. A zero discount instead clears
    ''' Disc_Rationalized for every detail row of the current invoice and returns early.
    ''' </summary>
    Private Sub Update_DiscRationalized_Touch() 'for TouchScreen
        If MyConvertToDecimal(Txt_TouchSpecialDiscount.Text) = 0 Then
            Dim cmd_DiscRationalized As New MySqlCommand("update saletax_d set Disc_Rationalized=0 where saletaxm_id = " & MyConvertToDecimal(Txt_Id.Text), conn)
            cmd_DiscRationalized.ExecuteNonQuery()
            Exit Sub
        End If

        For R As Integer = 0 To Grd_SaleTax_Touch.RowCount - 1
            ' The row's share is its Amount divided by the pre-discount total, times the discount.
            ' For example, Amount 200 with total 1000 and discount 50 gives 200 / 1000 * 50 = 10.
            Dim amount_Rationalized As Decimal = (Grd_SaleTax_Touch.Rows(R).Cells("Amount").Value / MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)) * MyConvertToDecimal(Txt_TouchSpecialDiscount.Text)
            ' When QtyPositve is 0 the share is stored negated. The row is found by "Trans #",
            ' which holds the saletaxd_id loaded by Fill_Detail_Touch.
            Dim cmd_DiscRationalized As New MySqlCommand("update saletax_d set Disc_Rationalized=" & IIf(QtyPositve = 0, 0 - amount_Rationalized, amount_Rationalized) & " where saletaxd_id = " & Grd_SaleTax_Touch.Rows(R).Cells("Trans #").Value, conn)
            cmd_DiscRationalized.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' The touch Print button reuses the normal print handler with the same sender and event
    ''' arguments.
    ''' </summary>
    Private Sub Tb_PrintTouch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_PrintTouch.Click
        Call Tb_Print_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Picks the master id from ClipBoardId when it is non-zero, otherwise from the RowPosition row
    ''' of ds_saletax's default view. It then loads that saletax_m row into the touch header
    ''' controls. It exits without changes when there is no clipboard id and the view is empty, or
    ''' when the master row is not found.
    ''' </summary>
    Private Sub Fill_Master_Touch(SaleTaxM_Id As Integer, RowPosition As Integer, Display_Id As Integer, ClipBoardId As Integer)
        If ClipBoardId = 0 And ds_saletax.Tables(0).DefaultView.Count = 0 Then Exit Sub
        Dim cmd_Master As New MySqlCommand
        Dim ds_Master As New DataSet
        Dim da_Master As New MySqlDataAdapter
        Dim SaletaxId As Integer = 0

        If ClipBoardId = 0 Then
            SaletaxId = ds_saletax.Tables(0).DefaultView(RowPosition)("saletaxm_id")
        Else
            SaletaxId = ClipBoardId
        End If

        cmd_Master = New MySqlCommand("SELECT saletax_m.* " _
                               & "FROM saletax_m WHERE (saletax_m.saletaxm_Id = " & SaletaxId & ")", conn)
        da_Master.SelectCommand = cmd_Master
        ds_Master.Reset()
        da_Master.Fill(ds_Master, "saletax_m")
        If ds_Master.Tables(0).Rows.Count = 0 Then Exit Sub

        Txt_Id.Text = ds_Master.Tables(0).Rows(0)("saletaxm_id")
        RecordOwner_UserId = ds_Master.Tables(0).Rows(0)("Owner_Id")
        Txt_DisplayId_Touch.Text = ds_Master.Tables(0).Rows(0)("display_id")
        Dt_SaleTax_Touch.Value = ds_Master.Tables(0).Rows(0)("dated")
        ' TouchTransType_Id maps 0 to dine-in, 1 to delivery and 2 to take-away; any other value
        ' leaves the radio buttons as they were.
        Select Case ds_Master.Tables(0).Rows(0)("TouchTransType_Id")
            Case 0
                Rb_DineIn.Checked = True
            Case 1
                Rb_Delivery.Checked = True
            Case 2
                Rb_TakeAway.Checked = True
        End Select

        ' The customers query only decides whether the customer exists. The delivery name, address
        ' and cell number come from the master row's own columns.
        Dim ds_customers As DataSet = MyDataSet("select customers.*,customer_type.customertype_name from customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id where customers.customer_id=" & ds_Master.Tables(0).Rows(0)("Customer_id"), "customers")

        If ds_customers.Tables(0).Rows.Count > 0 Then
            ShowComboText(Cmb_Customer_Touch, ds_Master.Tables(0).Rows(0)("Customer_id"))
            Txt_TouchDeliveryName.Text = ds_Master.Tables(0).Rows(0)("customer_name")
            Txt_TouchDeliveryAddress.Text = ds_Master.Tables(0).Rows(0)("customer_Address")
            Txt_TouchDeliveryContNo.Text = ds_Master.Tables(0).Rows(0)("customer_cellno")
        Else
            Cmb_Customer_Touch.SelectedIndex = -1
        End If

        ' The table combo is loaded with just the customer_type row whose id equals middleman_id
        ' and then selected, so it holds at most that one entry.
        FillComboBox(Cmb_Table, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customertype_id=" & ds_Master.Tables(0).Rows(0)("middleman_id"), "")
        ShowComboText(Cmb_Table, ds_Master.Tables(0).Rows(0)("middleman_id"))

        ' Discount and cash tendered are shown as magnitudes, whatever sign they are stored with.
        Txt_TouchSpecialDiscount.Text = MyConvertToCurrency_X(Math.Abs(ds_Master.Tables(0).Rows(0)("disc_tendered")), Decimals)
        Txt_TouchAmountTendered.Text = MyConvertToCurrency_X(Math.Abs(ds_Master.Tables(0).Rows(0)("cash_tendered")), Decimals)

        ' The print count appears in the button caption only when NoOfPrint_Visible is 1.
        If NoOfPrint_Visible = 1 Then Tb_PrintTouch.Text = "&Print (" & ds_Master.Tables(0).Rows(0)("Printed") & ")"
    End Sub
    ''' <summary>
    ''' Rebuilds the given grid from saletax_d rows joined with their master, item and unit names. A
    ''' non-zero Item_Code filters by item alone, across all invoices. Otherwise the filter is the
    ''' master id, taken from ClipBoardId or from the view row, as in Fill_Master_Touch.
    ''' </summary>
    Sub Fill_Detail_Touch(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal Linked_Grid As Boolean, ByVal Linked_Condition As String, ByVal Grd As DataGridView, ByVal ClipBoardId As Integer, ByVal Item_Code As Integer)
        Dim cmd As New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        Dim Str As String

        Grd.RowCount = 0
        Dim Master_Id As Integer = 0, StrCondition As String = ""
        If Item_Code <> 0 Then
            StrCondition = " and saletax_d.item_id=" & Item_Code
        Else
            If ClipBoardId = 0 Then
                Master_Id = ds_saletax.Tables(0).DefaultView(RowPosition)("saletaxm_id")
                StrCondition = " and saletax_d.saletaxm_id=" & Master_Id
            Else
                Master_Id = ClipBoardId
                StrCondition = " and saletax_d.saletaxm_id=" & Master_Id
            End If
        End If

        Str = ""
        ' "where true" lets StrCondition always start with " and". func_itemMultiplier supplies
        ' the unit multipliers used to price each row. Rows come back ordered by invoice display
        ' id and then line sequence.
        Str = "SELECT saletax_d.*,saletax_m.* ," _
                & "items.item_name ," _
                & "items_unit.uom_name ," _
                & "func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier ," _
                & "items_RateUnit.uom_name as UomRate_Name ," _
                & "func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " _
                & "FROM saletax_d " _
                & "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " _
                & "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " _
                & "INNER Join items ON (saletax_d.item_id = items.item_id) " _
                & "INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " _
                & "INNER Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " _
                & " where true " & StrCondition _
                & " order by saletax_m.display_id, saletax_d.seq_id"

        cmd = New MySqlCommand(Str, conn)
        da.SelectCommand = cmd
        ds.Reset()
        da.Fill(ds, "saletax_d")


        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            With ds.Tables(0).Rows(i)
                Dim UnitId = .Item("unit_id")
                Dim ItemId = .Item("item_id")
                Dim ItemName = .Item("item_name")
                ' The rate is used as a magnitude, as are the quantity and amount below.
                Dim Rate As Object = Math.Abs(.Item("rate"))

                Dim Qty As Decimal = 0

                ' Despite its name, Qty here holds the line amount that goes into the Amount
                ' column. It is qty × quantity-unit multiplier × rate ÷ rate-unit multiplier, for
                ' example 2 boxes × 12 × 5 per piece ÷ 1 = 120. Rows whose Qty_type is not 1 keep
                ' an amount of 0.
                If .Item("Qty_type") = 1 Then
                    Qty = Math.Abs(.Item("qty")) * .Item("multiplier") * (Rate / .Item("multiplier_rate"))
                End If

                Dim j = 0
                Dim Row As New DataGridViewRow()
                Row.CreateCells(Grd)

                Row.Cells(Grd.Columns("Trans #").Index).Value = .Item("saletaxd_id")
                Row.Cells(Grd.Columns("Item #").Index).Value = ItemId
                Row.Cells(Grd.Columns("Item / Product Name").Index).Value = ItemName

                ' Linked grids show the remaining LinkedBalQty instead of the recorded Qty.
                Row.Cells(Grd.Columns("Qty").Index).Value = MyConvertToCurrency_X(Math.Abs(.Item(IIf(Linked_Grid = False, "Qty", "LinkedBalQty"))), Decimals)
                Row.Cells(Grd.Columns("QtyUnit_id").Index).Value = .Item("unit_id")
                Row.Cells(Grd.Columns("Qty Unit").Index).Value = .Item("uom_name")

                Row.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = MyConvertToCurrency_X(Math.Abs(Rate), Decimals)
                Row.Cells(Grd.Columns("RateUnit_id").Index).Value = .Item("rate_unitid")
                Row.Cells(Grd.Columns("Rate Unit").Index).Value = .Item("UomRate_Name")

                Row.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency_X(Math.Abs(Qty), Decimals)
                ' Rows loaded from the database are marked Original in the hidden Edit_Status
                ' column.
                Row.Cells(Grd.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original

                Grd.Rows.Add(Row)
            End With
            ' Lets the UI process messages on rows 0, 5, 10 and so on during long loads.
            If i Mod 5 = 0 Then System.Windows.Forms.Application.DoEvents()
        Next

        Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

    End Sub
    ''' <summary>
    ''' Adds up Qty and Amount over visible rows only, with the visible-row count kept in
    ''' StandingCount. From these it derives the pre-discount total, the after-discount total and
    ''' the change due.
    ''' </summary>
    Sub Update_net_Touch()
        Dim totQty As Object = 0, TotDisc As Object = 0, TotAmount As Object = 0
        StandingCount = 0

        For r = 0 To Grd_SaleTax_Touch.Rows.Count - 1
            If Grd_SaleTax_Touch.Rows(r).Visible = True Then
                StandingCount = StandingCount + 1
                totQty = totQty + Grd_SaleTax_Touch.Rows(r).Cells("Qty").Value
                TotAmount = TotAmount + Grd_SaleTax_Touch.Rows(r).Cells("Amount").Value

                System.Windows.Forms.Application.DoEvents()
            End If
        Next

        Txt_TotalQtyC.Text = totQty
        ' Starts from the current row index, which is -1 when there is no current cell; in that
        ' case the loop below does not run.
        Txt_StandingAt.Text = Grd_SaleTax_Touch.CurrentCellAddress.Y

        ' Subtracts each hidden row above the current one, turning the index into a position among
        ' visible rows. For example, current row 4 with rows 1 and 2 hidden gives 2.
        For r = 0 To Grd_SaleTax_Touch.CurrentCellAddress.Y - 1
            If Grd_SaleTax_Touch.Rows(r).Visible = False Then
                Txt_StandingAt.Text = MyConvertToDecimal(Txt_StandingAt.Text) - 1
            End If
        Next

        Txt_StandingCount.Text = StandingCount

        Txt_TouchTotalB4Disc.Text = MyConvertToCurrency_X(TotAmount, Decimals)
        Txt_TouchTotalAfterDisc.Text = MyConvertToCurrency_X(TotAmount - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), Decimals)
        ' Change is tendered minus the after-discount total, for example 1000 − 950 = 50; a
        ' negative result means money is still owed.
        Txt_TouchChangeReturn.Text = MyConvertToCurrency_X((MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) - MyConvertToDecimal(Txt_TouchAmountTendered.Text)) * -1, Decimals)
    End Sub
    ''' <summary>
    ''' Recreates the detail columns from scratch. Their names are the keys other methods use to
    ''' read and write cells. Id and status columns are always hidden, and the other columns follow
    ''' the visibility settings.
    ''' </summary>
    Sub SetupDetailGrid_Touch(Grd As DataGridView)
        With Grd
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd, "Trans #", IIf(TransIdDetail_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Item #", IIf(ItemId_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Item / Product Name", True, 0)
            CreateTextBoxCol(Grd, "Qty", True, 0)
            CreateTextBoxCol(Grd, "QtyUnit_id", False, 0)
            CreateTextBoxCol(Grd, "Qty Unit", IIf(Unit_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, DiscPrice_Caption, IIf(RateColumnVisible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "RateUnit_id", False, 0)
            CreateTextBoxCol(Grd, "Rate Unit", IIf(Unit_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Amount", IIf(RateColumnVisible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Edit_Status", False, 0)

            .RowCount = 0
        End With

        ' Sorting is disabled so rows stay in load order.
        For Each col As DataGridViewColumn In Grd.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub Cmb_Customer_Touch_SelectedValueChanged(sender As Object, e As EventArgs) Handles Cmb_Customer_Touch.SelectedValueChanged
        ' Saves the customer change straight away only when direct saving is on, the selection is
        ' numeric and the invoice already has an id.
        If SaveDirect_Enabled = 1 And IsNumeric(Cmb_Customer_Touch.SelectedValue) And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set customer_id=" & MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue) & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        ' Skips saving while the form is still being created or when no add/edit mode is set.
        If Not Me.Created Then Exit Sub
        If AddorEdit = "" Then Exit Sub
        ' Splitter width is stored per user and voucher type (the form's Tag) under object_id 3.
        ' An existing row is updated; otherwise a row is inserted with the other dimensions set to
        ' 0.
        Dim ds_STSL As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=3 and Vouchertype_Id=" & Tag & " and User_Id=" & CurrentUser_Id, "vouchertype_sizelocation")

        If ds_STSL.Tables(0).Rows.Count > 0 Then
            Dim cmd_update_size As New MySqlCommand("update vouchertype_sizelocation set Width=" & SplitContainer1.SplitterDistance & " where object_id=3 and Vouchertype_Id=" & Tag & " and User_Id=" & CurrentUser_Id, conn)
            cmd_update_size.ExecuteNonQuery()
        Else
            Dim cmd_insert_size As New MySqlCommand("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values (" & CurrentUser_Id & "," & Tag & ",3," & SplitContainer1.SplitterDistance & ",0,0,0,0,0)", conn)
            cmd_insert_size.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Grd_SaleTax_Touch_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grd_SaleTax_Touch.CellEnter
        ' Copies the current row into the touch edit controls only when a row is current and the
        ' barcode and touch-screen options are both on. Rows whose item id is 0 leave the controls
        ' as they were.
        If Grd_SaleTax_Touch.CurrentCellAddress.Y >= 0 And AddByBarcode_Visible = 1 And TouchScreen_Visible = 1 Then

            If MyConvertToDecimal(Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Item #").Value) = 0 Then Exit Sub

            Tb_Touch_Txt_Item.Tag = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Item #").Value
            Tb_Touch_Txt_Item.Text = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Item / Product Name").Value

            ' Both unit combos are reloaded with this item's units before ShowComboText selects
            ' the stored unit ids, so those ids can be found in the lists.
            FillComboBox(Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & Tb_Touch_Txt_Item.Tag, "")
            FillComboBox(Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & Tb_Touch_Txt_Item.Tag, "")

            Tb_Touch_Txt_Qty.Text = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Qty").Value
            ShowComboText(Tb_Touch_Cmb_QtyUnit, Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("QtyUnit_id").Value)

            Tb_Touch_Txt_Rate.Text = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value
            ShowComboText(Tb_Touch_Cmb_RateUnit, Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("RateUnit_id").Value)
        Else
            ' With no usable row, the controls are cleared and the unit combos are reloaded with
            ' the query for item id 0.
            Tb_Touch_Txt_Item.Tag = 0
            Tb_Touch_Txt_Item.Text = ""

            FillComboBox(Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")
            FillComboBox(Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")

            Tb_Touch_Txt_Qty.Text = 0
            Tb_Touch_Txt_Rate.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' The sender's Tag holds the item id to add, and a sender with an empty Tag does nothing. Qty
    ''' is reset to 0 before Fill_ItemDetail_to_TouchDGV runs. Afterwards Qty is refreshed from the
    ''' current grid row, the columns are resized and the totals are recomputed.
    ''' </summary>
    Private Sub AddToTouchDGV(ByVal sender As Object)
        If Len(sender.tag) > 0 Then
            Tb_Touch_Txt_Qty.Text = 0
            Fill_ItemDetail_to_TouchDGV(sender, MyConvertToDecimal(sender.tag), Tb_Touch_Cmb_QtyUnit.SelectedValue)

            If Grd_SaleTax_Touch.CurrentCellAddress.Y >= 0 Then
                Tb_Touch_Txt_Qty.Text = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Qty").Value
            End If

            Set_GridColumnAutoSizeMode(Grd_SaleTax_Touch)

            Update_net_Touch()
        End If
    End Sub

End Class
