' Loads one sale invoice into the touch-screen controls and detail grid, totals the grid, spreads
' the special discount over its lines, and saves customer and splitter changes straight to MySQL.
' Fill_Master_Touch and Fill_Detail_Touch take the invoice id from ClipBoardId when it is nonzero.
' Otherwise they take it from ds_saletax's default view at RowPosition, so that data set must
' already be filled. Update_net_Touch writes Txt_TouchTotalB4Disc, and
' Update_DiscRationalized_Touch divides by that value, so totals should be refreshed before the
' discount is spread. The other methods find grid columns by the captions that
' SetupDetailGrid_Touch creates.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports DORNEMEX.Common.DateTimeUtility
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web
Imports System.Web.UI
Imports CrystalDecisions.Windows.Forms
Imports System.Drawing

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    Private Sub Update_DiscRationalized_Touch()
        If MyConvertToDecimal(Txt_TouchSpecialDiscount.Text) = 0 Then
            ExecuteQuery("update saletax_d set Disc_Rationalized=0 where saletaxm_id = " & MyConvertToDecimal(Txt_Id.Text))
        Else
            For i As Integer = 0 To Grd_SaleTax_Touch.RowCount - 1
                Dim DiscRationalized As Decimal = (Grd_SaleTax_Touch.Rows(i).Cells("Amount").Value / MyConvertToDecimal(Txt_TouchTotalB4Disc.Text)) * MyConvertToDecimal(Txt_TouchSpecialDiscount.Text)
                ' The value is negated when QtyPositve is 0, and each row is updated by the detail
                ' id in its "Trans #" cell.
                ExecuteQuery("update saletax_d set Disc_Rationalized=" & IIf(QtyPositve = 0, -DiscRationalized, DiscRationalized) & " where saletaxd_id = " & Grd_SaleTax_Touch.Rows(i).Cells("Trans #").Value)
            Next
        End If
    End Sub

    Private Sub Tb_PrintTouch_Click(sender As Object, e As EventArgs) Handles Tb_PrintTouch.Click
        ' Printing from the touch toolbar goes through the main print handler with the same sender
        ' and arguments.
        Tb_Print_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Fills the touch header controls from one saletax_m row. It exits without changes when there
    ''' is no clipboard id and the browse view is empty, or when the query returns no row.
    ''' </summary>
    Private Sub Fill_Master_Touch(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, Display_Id As Integer, ClipBoardId As Integer)
        If ClipBoardId = 0 And ds_saletax.Tables(0).DefaultView.Count = 0 Then
            Exit Sub
        End If
        Dim cmd As New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        Dim MasterId As Integer = 0
        If ClipBoardId = 0 Then
            MasterId = ds_saletax.Tables(0).DefaultView(RowPosition)("saletaxm_id")
        Else
            MasterId = ClipBoardId
        End If
        cmd = New MySqlCommand("SELECT saletax_m.* " & _
                                "FROM " & _
                                "saletax_m " & _
                                "WHERE " & _
                                "(saletax_m.saletaxm_Id = " & MasterId & ")", conn)
        da.SelectCommand = cmd
        ds.Reset()
        da.Fill(ds, "saletax_m")
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Txt_Id.Text = ds.Tables(0).Rows(0)("saletaxm_id")
        RecordOwner_UserId = ds.Tables(0).Rows(0)("Owner_Id")
        Txt_DisplayId_Touch.Text = ds.Tables(0).Rows(0)("display_id")
        Dt_SaleTax_Touch.Value = ds.Tables(0).Rows(0)("dated")
        ' TouchTransType_Id 0, 1 and 2 select dine-in, delivery and take-away. Any other value
        ' leaves the radio buttons as they were.
        Select Case ds.Tables(0).Rows(0)("TouchTransType_Id")
            Case 0
                Rb_DineIn.Checked = True
            Case 1
                Rb_Delivery.Checked = True
            Case 2
                Rb_TakeAway.Checked = True
        End Select
        Dim dsCustomer As DataSet
        ' The inner join to customer_type means a customer with no matching type returns no row,
        ' and the customer combo is then cleared.
        dsCustomer = MyDataSet("select customers.*,customer_type.customertype_name from customers INNER JOIN customer_type ON customers.customertype_id = customer_type.customertype_id where customers.customer_id=" & ds.Tables(0).Rows(0)("Customer_id"), "customers")
        If dsCustomer.Tables(0).Rows.Count > 0 Then
            ShowComboText(Cmb_Customer_Touch, ds.Tables(0).Rows(0)("Customer_id"))
            ' The delivery name, address and contact number are read from the saletax_m row, not
            ' from dsCustomer.
            Txt_TouchDeliveryName.Text = ds.Tables(0).Rows(0)("customer_name")
            Txt_TouchDeliveryAddress.Text = ds.Tables(0).Rows(0)("customer_Address")
            Txt_TouchDeliveryContNo.Text = ds.Tables(0).Rows(0)("customer_cellno")
        Else
            Cmb_Customer_Touch.SelectedIndex = -1
        End If

        ShowComboText(Cmb_Table, ds.Tables(0).Rows(0)("middleman_id"))
        ' Discount and tendered cash are shown as absolute values, so any stored sign is dropped
        ' on display.
        Txt_TouchSpecialDiscount.Text = MyConvertToCurrency_X(Abs(ds.Tables(0).Rows(0)("disc_tendered")), Decimals)
        Txt_TouchAmountTendered.Text = MyConvertToCurrency_X(Abs(ds.Tables(0).Rows(0)("cash_tendered")), Decimals)
        ' The print count appears in the button caption only when NoOfPrint_Visible is 1.
        If NoOfPrint_Visible = 1 Then Tb_PrintTouch.Text = "&Print (" & ds.Tables(0).Rows(0)("Printed") & ")"
    End Sub
    ''' <summary>
    ''' Rebuilds Grd from saletax_d rows. The filter is chosen in this order: a nonzero Item_Code
    ''' filters by item across all invoices, then a zero ClipBoardId uses the browse view row, and
    ''' otherwise ClipBoardId is used as the master id.
    ''' </summary>
    Sub Fill_Detail_Touch(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, Display_Id As Integer, ByVal Linked_Grid As Boolean, ByVal Linked_Condition As String, Grd As DataGridView, ClipBoardId As Integer, Item_Code As Integer)
        Dim cmd As New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter
        Grd.RowCount = 0
        Dim MasterId As Integer = 0
        Dim ConStr As String = ""
        If Item_Code <> 0 Then
            ConStr = " and saletax_d.item_id=" & Item_Code
        ElseIf ClipBoardId = 0 Then
            MasterId = ds_saletax.Tables(0).DefaultView(RowPosition)("saletaxm_id")
            ConStr = " and saletax_d.saletaxm_id=" & MasterId
        Else
            MasterId = ClipBoardId
            ConStr = " and saletax_d.saletaxm_id=" & MasterId
        End If
        Dim MyStr As String = ""
        ' "where true" lets ConStr always start with " and". func_itemMultiplier is called twice,
        ' once for the quantity unit and once for the rate unit, so the amount can be converted
        ' between them.
        MyStr = "SELECT saletax_d.*,saletax_m.* " & _
                ",items.item_name " & _
                ",items_unit.uom_name " & _
                ",func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier " & _
                ",items_RateUnit.uom_name as UomRate_Name " & _
                ",func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " & _
                "FROM " & _
                "saletax_d " & _
                "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
                "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " & _
                "INNER Join items ON (saletax_d.item_id = items.item_id) " & _
                "INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " & _
                "INNER Join items_unit items_RateUnit " & _
                "ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " & _
                " where true " & ConStr & " order by saletax_m.display_id, saletax_d.seq_id"
        cmd = New MySqlCommand(MyStr, conn)
        da.SelectCommand = cmd
        ds.Reset()
        da.Fill(ds, "saletax_d")
        Dim i As Integer
        Dim QtyY As Decimal
        Dim U_Id As Object, Item As Object, ItemName As Object, DiscPrice As Object
        Dim Grd_Row As DataGridViewRow

        For i = 0 To ds.Tables(0).Rows.Count - 1
            U_Id = ds.Tables(0).Rows(i)("unit_id")
            Item = ds.Tables(0).Rows(i)("item_id")
            ItemName = ds.Tables(0).Rows(i)("item_name")
            DiscPrice = Abs(ds.Tables(0).Rows(i)("rate"))
            QtyY = 0
            ' An amount is computed only for Qty_type 1, and other rows show 0. For example, qty 3
            ' in a unit with multiplier 12 at rate 60 per rate unit with multiplier 12 gives
            ' 3*12*(60/12) = 180.
            If ds.Tables(0).Rows(i)("Qty_type") = 1 Then
                QtyY = Abs(ds.Tables(0).Rows(i)("qty")) * ds.Tables(0).Rows(i)("multiplier") * (DiscPrice / ds.Tables(0).Rows(i)("multiplier_rate"))
            End If
            Dim RowPos As Integer = 0
            Grd_Row = New DataGridViewRow
            Grd_Row.CreateCells(Grd)
            Grd_Row.Cells(Grd.Columns("Trans #").Index).Value = ds.Tables(0).Rows(i)("saletaxd_id")
            Grd_Row.Cells(Grd.Columns("Item #").Index).Value = Item
            Grd_Row.Cells(Grd.Columns("Item / Product Name").Index).Value = ItemName
            ' A linked grid shows the remaining LinkedBalQty instead of the invoiced Qty.
            Grd_Row.Cells(Grd.Columns("Qty").Index).Value = MyConvertToCurrency_X(Abs(ds.Tables(0).Rows(i)(IIf(Linked_Grid = False, "Qty", "LinkedBalQty"))), Decimals)
            Grd_Row.Cells(Grd.Columns("QtyUnit_id").Index).Value = ds.Tables(0).Rows(i)("unit_id")
            Grd_Row.Cells(Grd.Columns("Qty Unit").Index).Value = ds.Tables(0).Rows(i)("uom_name")
            Grd_Row.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = MyConvertToCurrency_X(Abs(DiscPrice), Decimals)
            Grd_Row.Cells(Grd.Columns("RateUnit_id").Index).Value = ds.Tables(0).Rows(i)("rate_unitid")
            Grd_Row.Cells(Grd.Columns("Rate Unit").Index).Value = ds.Tables(0).Rows(i)("UomRate_Name")
            Grd_Row.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency_X(Abs(QtyY), Decimals)
            ' Loaded rows are marked Original so later edits can be told apart from untouched
            ' rows.
            Grd_Row.Cells(Grd.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original
            Grd.Rows.Add(Grd_Row)

        Next
        Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub

    ''' <summary>
    ''' Sums Qty and Amount over visible rows only. The Object accumulators add the cell values by
    ''' late binding. It then derives the discount total and change due from the text boxes.
    ''' </summary>
    Sub Update_net_Touch()
        Dim TotalQty As Object = 0
        Dim x As Object = 0
        StandingCount = 0
        Dim totalamt As Object = 0
        For i As Integer = 0 To Grd_SaleTax_Touch.Rows.Count - 1
            If Grd_SaleTax_Touch.Rows(i).Visible = True Then
                StandingCount += 1
                TotalQty += Grd_SaleTax_Touch.Rows(i).Cells("Qty").Value
                totalamt = totalamt + Grd_SaleTax_Touch.Rows(i).Cells("Amount").Value
            End If

        Next

        Txt_TotalQtyC.Text = TotalQty
        ' The position shown is the current row index minus the hidden rows above it. For example,
        ' current row 5 with rows 1 and 3 hidden gives 3.
        Txt_StandingAt.Text = Grd_SaleTax_Touch.CurrentCellAddress.Y
        For i As Integer = 0 To Grd_SaleTax_Touch.CurrentCellAddress.Y - 1
            If Grd_SaleTax_Touch.Rows(i).Visible = False Then
                Txt_StandingAt.Text = MyConvertToDecimal(Txt_StandingAt.Text) - 1
            End If
        Next
        Txt_StandingCount.Text = StandingCount
        Txt_TouchTotalB4Disc.Text = MyConvertToCurrency_X(totalamt, Decimals)
        Txt_TouchTotalAfterDisc.Text = MyConvertToCurrency_X(totalamt - MyConvertToDecimal(Txt_TouchSpecialDiscount.Text), Decimals)
        ' Change is tendered minus the net total. For example, total 200, discount 10 and tendered
        ' 250 give a net of 190 and change of 60.
        Txt_TouchChangeReturn.Text = MyConvertToCurrency_X(-(MyConvertToDecimal(Txt_TouchTotalAfterDisc.Text) - MyConvertToDecimal(Txt_TouchAmountTendered.Text)), Decimals)
    End Sub

    ''' <summary>
    ''' Creates the detail columns whose captions the fill, total and cell-enter code look up by
    ''' name. A setting of 1 makes the optional columns visible, and the id and status columns are
    ''' always hidden.
    ''' </summary>
    Sub SetupDetailGrid_Touch(ByVal Grd As DataGridView)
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
        ' Sorting is turned off so rows stay in the loaded display_id and seq_id order.
        For Each newColumn As DataGridViewColumn In Grd.Columns
            newColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    ''' <summary>
    ''' The customer is written to the database at once only when direct save is on, the selected
    ''' value is numeric, and the invoice already has an id above 0.
    ''' </summary>
    Private Sub Cmb_Customer_Touch_SelectedValueChanged(sender As Object, e As EventArgs) Handles Cmb_Customer_Touch.SelectedValueChanged
        If SaveDirect_Enabled = 1 And IsNumeric(Cmb_Customer_Touch.SelectedValue) And MyConvertToDecimal(Txt_Id.Text) > 0 Then
            ExecuteQuery("update saletax_m set customer_id=" & MyConvertToDecimal(Cmb_Customer_Touch.SelectedValue) & " where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text))
        End If
    End Sub

    ''' <summary>
    ''' Stores the splitter distance per user and voucher type under object_id 3. It updates an
    ''' existing row, or inserts one with the other dimensions set to 0. Nothing is saved before the
    ''' form is created or while AddorEdit is empty.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        If Me.Created = False Then Exit Sub
        If AddorEdit = "" Then Exit Sub
        Dim dsS As DataSet = MyDataSet("select * from vouchertype_sizelocation where object_id=3 and Vouchertype_Id=" & Me.Tag & " and User_Id=" & CurrentUser_Id, "vouchertype_sizelocation")
        If dsS.Tables(0).Rows.Count > 0 Then
            ExecuteQuery("update vouchertype_sizelocation set Width=" & SplitContainer1.SplitterDistance & " where object_id=3 and Vouchertype_Id=" & Me.Tag & " and User_Id=" & CurrentUser_Id)
        Else
            ExecuteQuery("insert into vouchertype_sizelocation (User_Id,Vouchertype_Id,Object_Id,Width,Height,Top,`Left`,`right`,`bottom`) values (" & CurrentUser_Id & "," & Me.Tag & ",3," & SplitContainer1.SplitterDistance & ",0,0,0,0,0)")
        End If
    End Sub

    Private Sub Grd_SaleTax_Touch_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grd_SaleTax_Touch.CellEnter
        ' This branch runs only with a current row and both barcode and touch modes on. Every
        ' other case falls to the reset branch below.
        If Grd_SaleTax_Touch.CurrentCellAddress.Y >= 0 And AddByBarcode_Visible = 1 And TouchScreen_Visible = 1 Then
            ' A row with item 0 leaves the toolbar fields as they were.
            If MyConvertToDecimal(Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Item #").Value) = 0 Then Exit Sub
            Tb_Touch_Txt_Item.Tag = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Item #").Value
            Tb_Touch_Txt_Item.Text = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Item / Product Name").Value
            ' Both unit combos are reloaded with this item's units before ShowComboText selects
            ' the stored unit ids, because those entries must exist to be selected.
            FillComboBox(Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & Tb_Touch_Txt_Item.Tag, "")
            FillComboBox(Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=" & Tb_Touch_Txt_Item.Tag, "")
            Tb_Touch_Txt_Qty.Text = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("Qty").Value
            ShowComboText(Tb_Touch_Cmb_QtyUnit, Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("QtyUnit_id").Value)
            Tb_Touch_Txt_Rate.Text = Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells(DiscPrice_Caption).Value
            ShowComboText(Tb_Touch_Cmb_RateUnit, Grd_SaleTax_Touch.Rows(Grd_SaleTax_Touch.CurrentCellAddress.Y).Cells("RateUnit_id").Value)
        Else
            Tb_Touch_Txt_Item.Tag = 0
            Tb_Touch_Txt_Item.Text = ""
            ' Filtering on item_id 0 empties the unit combos when no row is being edited.
            FillComboBox(Tb_Touch_Cmb_QtyUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")
            FillComboBox(Tb_Touch_Cmb_RateUnit, "items_unit", "items_unit.itemunit_id", "items_unit.uom_name", " where items_unit.item_id=0", "")
            Tb_Touch_Txt_Qty.Text = 0
            Tb_Touch_Txt_Rate.Text = 0
        End If
    End Sub

End Class
