' Loads the saved lines of a sale tax invoice, or every line of one item, into a detail grid, then
' reloads the invoice's picture and serial grids. Fill_Detail_SerialCompact joins two copies of
' one grouped query with a union: one copy for lines that have a serial and one for lines that do
' not. It turns each result row into a DataGridViewRow, working out the quantities, rates,
' discounts, taxes and amount itself, and it runs further lookups for the job, order, contract,
' destination location and linked document. It reads form state such as ds_saletax, Txt_Id, the
' visibility flags and the column captions, so every named column it writes must exist in the
' grids. Landed cost values are applied only after all rows are added, and Fill_Serial runs last.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears Grd and refills it with one row per item_id and QtyIMEI_Id group whose balance
    ''' against linked documents is not zero. A non-zero Item_Code takes precedence and selects that
    ''' item's lines across all invoices of the current company and fiscal year. Otherwise one
    ''' invoice is used: ClipBoardId if it is set, or else the saletaxm_id at RowPosition in
    ''' ds_saletax's default view. Linked_Grid switches the quantity column to the linked balance
    ''' and skips the base quantity and amount calculations.
    ''' </summary>
    Sub Fill_Detail_SerialCompact(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal Linked_Grid As Boolean, ByVal Linked_Condition As String, ByVal Grd As DataGridView, ByVal ClipBoardId As Integer, ByVal Item_Code As Integer)
        Dim cmd As New MySqlCommand
        cmd.CommandTimeout = 0
        Dim dst As New DataSet
        Dim da As New MySqlDataAdapter

        ' Setting RowCount to 0 empties the grid first, so the rows added below replace an earlier
        ' load instead of adding to it.
        Grd.RowCount = 0

        Dim Where_Condition As Integer = 0
        Dim Item_Condition As String = ""

        ' Only one filter is appended: by item when Item_Code is set, otherwise by invoice id. For
        ' example, Item_Code 57 gives " and saletax_d.item_id=57", and ClipBoardId and RowPosition
        ' are then ignored.
        If Item_Code <> 0 Then
            Item_Condition = " and saletax_d.item_id=" & Item_Code

        Else
            If ClipBoardId = 0 Then
                ' RowPosition indexes the DefaultView of ds_saletax, which follows that view's
                ' current sort and filter rather than the raw row order, so it must be a valid
                ' position in that view.
                Where_Condition = ds_saletax.Tables(0).DefaultView.Item(RowPosition)("saletaxm_id")
                Item_Condition = " and saletax_d.saletaxm_id=" & Where_Condition

            Else
                Where_Condition = ClipBoardId
                Item_Condition = " and saletax_d.saletaxm_id=" & Where_Condition

            End If

        End If

        Dim strsql As String = ""

        ' First half of the union, holding only lines with a non-empty serial. Each result row
        ' sums tax_value and qty within its item_id and QtyIMEI_Id group; non-aggregated columns
        ' such as saletax_d.* come from one line of the group. LinkedBalQty is the line's absolute
        ' qty minus the absolute qty of every line, in the voucher types listed in
        ' DetailLinked_crosscheck_vouchertypeid for this company and fiscal year, whose DcD_id
        ' points back at it. For example, qty 10 with 4 already linked gives 6.
        strsql = "SELECT  sum(saletax_d.tax_value) as tax_value  " & _
       ",sum(saletax_d.qty) as qty " & _
       ",LocationFrom.customertype_name as LocationD_Name " & _
       ",items_unit.Weight " & _
       ",items_unit.packing " & _
       ",items.item_name " & _
       ",items.display_id as ItemDisplay_Id " & _
       ",items_unit.uom_name " & _
       ",items_unit.packing " & _
       ",func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier" & _
       ",items_CarryUnit.uom_name as UomCarry_Name " & _
       ",items_ZakatUnit.uom_name as UomZakat_Name " & _
       ",items_RateUnit.uom_name as UomRate_Name " & _
       ",func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " & _
       ",(abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & " ) as LinkedBalQty" & _
       "" & IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") & _
       "" & IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") & _
       ",saletax_d.*,saletax_m.* " & _
       " FROM " & _
       " saletax_d " & _
       "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
       "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " & _
       "INNER Join items ON (saletax_d.item_id = items.item_id) " & _
       "INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) " & _
       "" & _
       "INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " & _
       "INNER Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " & _
       "" & IIf(Size_Visible = 0, "", "INNER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") & _
       "" & IIf(color_visible = 0, "", "INNER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") & _
       "INNER Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " & _
       "INNER Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " & _
       " where saletax_d.serial<>'' and saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & "" & Item_Condition & " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & "))<>0 " & _
       " GROUP BY saletax_d.item_id,QtyIMEI_Id "


        Dim strsql1 As String = ""

        ' Second half: the same query for lines with an empty serial. All joins are inner, so a
        ' line is left out if its location, unit, rate unit, carry unit or zakat unit has no
        ' matching row; the same holds for size or colour when those columns are shown. The WHERE
        ' clause repeats the LinkedBalQty subquery, so fully linked lines (balance 0) never
        ' appear, whatever Linked_Grid is.
        strsql1 = "SELECT  sum(saletax_d.tax_value) as tax_value  " & _
       ",sum(saletax_d.qty) as qty " & _
       ",LocationFrom.customertype_name as LocationD_Name " & _
       ",items_unit.Weight " & _
       ",items_unit.packing " & _
       ",items.item_name " & _
       ",items.display_id as ItemDisplay_Id " & _
       ",items_unit.uom_name " & _
       ",items_unit.packing " & _
       ",func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier" & _
       ",items_CarryUnit.uom_name as UomCarry_Name " & _
       ",items_ZakatUnit.uom_name as UomZakat_Name " & _
       ",items_RateUnit.uom_name as UomRate_Name " & _
       ",func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " & _
       ",(abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & " ) as LinkedBalQty" & _
       "" & IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") & _
       "" & IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") & _
       ",saletax_d.*,saletax_m.* " & _
       " FROM " & _
       " saletax_d " & _
       "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
       "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " & _
       "INNER Join items ON (saletax_d.item_id = items.item_id) " & _
       "INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) " & _
       "" & _
       "INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " & _
       "INNER Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " & _
       "" & IIf(Size_Visible = 0, "", "INNER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") & _
       "" & IIf(color_visible = 0, "", "INNER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") & _
       "INNER Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " & _
       "INNER Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " & _
       " where saletax_d.serial='' and saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & "" & Item_Condition & " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & "))<>0 " & _
       " GROUP BY saletax_d.item_id,QtyIMEI_Id "

        Dim strOrderBy As String = ""

        ' The ORDER BY comes after the second SELECT, so it sorts the whole union, first by
        ' display_id and then by line seq_id.
        strOrderBy = " order by display_id, seq_id "

        Dim strFull As String = ""

        ' UNION also removes duplicate result rows. A line whose serial is NULL matches neither
        ' serial<>'' nor serial='', so it appears in neither half.
        strFull = strsql & " union " & strsql1 & strOrderBy

        ' The adapter runs this command on the shared conn; DbDataAdapter.Fill opens a closed
        ' connection and closes it again afterwards.
        cmd = New MySqlCommand(strFull, conn)
        da.SelectCommand = cmd

        ' Reset drops any earlier tables, so Tables(0) below holds this result.
        dst.Reset()
        da.Fill(dst, "saletax_d")

        Dim i As Integer = 0

        Dim r As DataRow

        ' Each result row becomes one grid row. Values are read by column name, so the union's
        ' column names, taken from the first SELECT, must include every name used here.
        For i = 0 To dst.Tables(0).Rows.Count - 1
            r = dst.Tables(0).Rows(i)

            Dim unit_id As Object = r("unit_id")

            ' MultiplierCarry is the unit's Weight; it is used below to turn qty into the Weight
            ' column.
            Dim MultiplierCarry As Object = r("weight")
            Dim Barcode As Object = r("scancode")
            Dim Item_Id As Object = r("item_id")
            Dim Item_Local_Id As Object = r("ItemDisplay_Id")
            Dim Product_Name As Object = r("item_name")

            ' Rates and percentages are read as absolute values, so a stored -120 is shown and
            ' used as 120.
            Dim Rate As Object = Math.Abs(r("rate"))
            Dim RateInSales As Object = Math.Abs(r("cost"))
            Dim MaxRate As Object = Math.Abs(r("MaxRate"))
            Dim MinRate As Object = Math.Abs(r("MinRate"))

            Dim Discount_Percent As Decimal = Math.Abs(r("disc_percent"))
            Dim Discount2_Percent As Decimal = Math.Abs(r("disc2_percent"))
            Dim Tax_Percent As Decimal = Math.Abs(r("tax_percent"))
            Dim Tax_Count As Decimal = Math.Abs(r("tax_count"))
            Dim Tax_Weight As Decimal = Math.Abs(r("tax_weight"))
            Dim Tax2_Percent As Decimal = Math.Abs(r("tax2_percent"))
            Dim Wht_Percent As Decimal = Math.Abs(r("Wht1_percent"))

            Dim Discount_Value As Decimal = 0
            Dim Discount2_Value As Decimal = 0
            Dim TaxMaterialize_Value As Decimal = 0
            Dim Tax2_Value As Decimal = 0
            Dim Wht_Value As Decimal = 0
            Dim Amount As Decimal = 0
            Dim CostAmount As Decimal = 0
            Dim Qty As Decimal = 0
            Dim QtyInPcs As Decimal = 0

            ' With Linked_Grid False, Qty is the line valued at retail price (MaxRate) and
            ' QtyInPcs is the line valued at minimum rate, both scaled to the rate unit. For
            ' example, qty 2, multiplier 12, MaxRate 120, multiplier_rate 12 and Qty2 1 give
            ' 2*12*(120/12)*1 = 240. These values feed the AmountMax and AmountMin cells; with
            ' Linked_Grid True they stay 0.
            If Linked_Grid = False Then
                Qty = Math.Abs(r("qty")) * r("multiplier") * (MaxRate / r("multiplier_rate"))
                Qty = Qty * Math.Abs(r("Qty2"))

                QtyInPcs = Math.Abs(r("qty")) * r("multiplier") * (MinRate / r("multiplier_rate"))
                QtyInPcs = QtyInPcs * Math.Abs(r("Qty2"))

            End If

            If Linked_Grid = False Then

                ' Only commercial lines (Qty_type 1) get an amount. Free-of-charge lines (Qty_type
                ' 2) keep Amount at 0 through every step below. For example, qty 2, multiplier 12,
                ' Rate 100 and multiplier_rate 12 give 2*12*(100/12) = 200.
                If r("Qty_type") = 1 Then
                    Amount = Math.Abs(r("qty")) * r("multiplier") * (Rate / r("multiplier_rate"))
                End If

                ' Qty2 and ExchangeRate scale the amount; with Qty2 1 and ExchangeRate 1, the 200
                ' stays 200.
                If r("Qty_type") = 1 Then
                    Amount = Amount * Math.Abs(r("Qty2")) * r("ExchangeRate")
                End If

            End If

            ' Deductions come in this order: trade offer and distributor and sole discounts here,
            ' then the line discounts, then the taxes are added. Continuing the example,
            ' tradeoffer 10 with no other discounts leaves 190.
            If r("Qty_type") = 1 Then
                Amount = Amount - Math.Abs(r("tradeoffer")) - Math.Abs(r("DistDiscount")) - Math.Abs(r("SoleDiscount"))
            End If

            Discount_Value = Math.Abs(r("disc_value"))
            Discount2_Value = Math.Abs(r("disc2_value"))
            ' The tax value column shows the group's summed tax_value plus the per-weight and
            ' per-count taxes, for example 20 + 5 + 3 = 28.
            TaxMaterialize_Value = (Math.Abs(r("tax_value")) + Math.Abs(r("tax_weight")) + Math.Abs(r("tax_count")))
            Tax2_Value = Math.Abs(r("tax2_value"))

            If r("Qty_type") = 1 Then
                Amount = Amount - Math.Abs(r("disc_value")) - Math.Abs(r("disc2_value"))
            End If

            ' TaxMethod_Id 0 adds the main tax to Amount, for example 190 + 20 = 210. Method 3,
            ' and any other method, leaves the main tax out of Amount.
            If r("Qty_type") = 1 And r("TaxMethod_Id") = 0 Then
                Amount = Amount + Math.Abs(r("tax_value"))
            ElseIf r("Qty_type") = 1 And r("TaxMethod_Id") = 3 Then
                Amount = Amount + 0
            End If

            ' The second tax and the weight and count taxes are added for every commercial line,
            ' whatever TaxMethod_Id is: 210 + 0 + 5 + 3 = 218.
            If r("Qty_type") = 1 Then
                Amount = Amount + Math.Abs(r("tax2_value")) + Math.Abs(r("tax_weight")) + Math.Abs(r("tax_count"))
            End If

            Wht_Value = (Math.Abs(r("wht1_value")))

            ' Withholding tax is added to the amount, not subtracted from it.
            If r("Qty_type") = 1 Then
                Amount = Amount + (Math.Abs(r("wht1_value")))
            End If

            ' The weight keeps its fraction, so a weight of 2.5 shows as 2.5.
            Dim r_qty As Decimal = 0
            ' For example, qty 4 with a unit Weight of 1.25 gives a weight of 5.
            r_qty = Math.Abs(r("qty")) * MultiplierCarry

            Dim Weight_Count As Integer = 0

            Dim dg As New DataGridViewRow

            ' CreateCells builds a cell for each of Grd's columns. The lookups by column name
            ' below need every named column to exist in Grd, or the Index access fails.
            dg.CreateCells(Grd)
            dg.Cells(Grd.Columns("Trans #").Index).Value = r("saletaxd_id")
            dg.Cells(Grd.Columns("Temp Trans #").Index).Value = r("TempSaletaxd_id")
            dg.Cells(Grd.Columns("Job_SaleTaxD_id").Index).Value = r("Job_SaleTaxdId")

            ' The job text joins the job's display id, formatted date, reference number and
            ' remarks. It is looked up only when the job column is in use; otherwise the cell gets
            ' an empty string.
            If Job_Visible = 1 Then
                ' When Job_SaleTaxdId matches no line, the cell is left empty. Each grid row
                ' costs one extra query here, and one more for orders.
                Dim dt_Job As DataSet = Common.MyDataSet("SELECT concat('Job: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref  " & _
" FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & r("Job_SaleTaxdId"), "saletax_d")
                If dt_Job.Tables(0).Rows.Count > 0 Then
                    dg.Cells(Grd.Columns("Job").Index).Value = dt_Job.Tables(0).Rows(0).Item(0)
                End If
            Else
                dg.Cells(Grd.Columns("Job").Index).Value = ""
            End If

            ' The raw linked order line id is stored whatever Order_Visible is, so it is kept even
            ' when the caption cell is blank.
            dg.Cells(Grd.Columns("Order_SaleTaxD_id").Index).Value = r("Order_SaleTaxdId")

            If Order_Visible = 1 Then
                ' Same rule as the job lookup: when Order_SaleTaxdId matches no line, the cell
                ' is left empty.
                Dim dt_Order As DataSet = Common.MyDataSet("SELECT concat('Order: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref  " & _
" FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & r("Order_SaleTaxdId"), "saletax_d")
                If dt_Order.Tables(0).Rows.Count > 0 Then
                    dg.Cells(Grd.Columns("Order").Index).Value = dt_Order.Tables(0).Rows(0).Item(0)
                End If
            Else
                dg.Cells(Grd.Columns("Order").Index).Value = ""
            End If

            dg.Cells(Grd.Columns("Contract_id").Index).Value = r("contract_id")
            dg.Cells(Grd.Columns("QtyIMEI_Id").Index).Value = r("QtyIMEI_Id")

            ' Unlike the job and order lookups, the contract caption is looked up for every row. A
            ' contract_id with no contract row leaves the cell empty. The text joins the display
            ' id, date, contracted weight and rate.
            Dim dt_contract1 As DataSet = Common.MyDataSet("SELECT concat(Display_Id,' Dt: ', DATE_FORMAT(dated,'%d %b %Y'),' Wt: ',Contracted_Weight,' @ ', Contracted_Rate) as Ref  " & _
" FROM contract WHERE contract_id = " & r("contract_id"), "contract")
            If dt_contract1.Tables(0).Rows.Count > 0 Then
                dg.Cells(Grd.Columns("Contract #").Index).Value = dt_contract1.Tables(0).Rows(0).Item("ref")
            End If


            dg.Cells(Grd.Columns("Group").Index).Value = r("grouptag")
            dg.Cells(Grd.Columns("From Location #").Index).Value = r("locationD_id")
            dg.Cells(Grd.Columns(FromLocationD_Caption).Index).Value = r("LocationD_Name")
            dg.Cells(Grd.Columns("To Location #").Index).Value = r("locationDto_id")

            Dim dt As DataSet
            ' The destination name is filled only when its customer_type row has ispostable=1.
            ' Otherwise the name cell stays empty, while "To Location #" still holds the id.
            dt = Common.MyDataSet("select customertype_name from customer_type where ispostable=1 and customertype_id=" & r("locationDto_id"), "customertype")

            If dt.Tables(0).Rows.Count > 0 Then
                dg.Cells(Grd.Columns(ToLocationD_Caption).Index).Value = dt.Tables(0).Rows(0).Item("customertype_name")
            End If

            dg.Cells(Grd.Columns("Item #").Index).Value = Item_Id
            dg.Cells(Grd.Columns("Item Local #").Index).Value = Item_Local_Id
            dg.Cells(Grd.Columns(Barcode_Caption).Index).Value = Barcode
            dg.Cells(Grd.Columns("Item / Product Name").Index).Value = Product_Name
            ' Size and colour cells are written only when those columns were added to the query,
            ' because size_id/size_name and color_id/color_name exist in the result only then.
            If Size_Visible = 1 Then
                dg.Cells(Grd.Columns("size_id").Index).Value = r("size_id")
                dg.Cells(Grd.Columns("size").Index).Value = r("size_name")
            End If
            If color_visible = 1 Then
                dg.Cells(Grd.Columns("color_id").Index).Value = r("color_id")
                dg.Cells(Grd.Columns("color").Index).Value = r("color_name")
            End If

            dg.Cells(Grd.Columns(LineRemark_Caption).Index).Value = r("Line_Remarks")
            dg.Cells(Grd.Columns(LineRemark2_Caption).Index).Value = r("Line_Remarks2")
            dg.Cells(Grd.Columns(Qty2_Caption).Index).Value = Math.Abs(r("Qty2"))
            dg.Cells(Grd.Columns(Qty3_Caption).Index).Value = Math.Abs(r("Qty3"))
            dg.Cells(Grd.Columns(Qty_Caption & " in Hand").Index).Value = r("QtyInHand")


            ' The main quantity column shows the grouped qty normally, or the remaining
            ' LinkedBalQty when Linked_Grid is True. For example, a qty of 10 with 4 already
            ' linked shows 6.
            dg.Cells(Grd.Columns(Qty_Caption).Index).Value = MyConvertToCurrency_X(Math.Abs(r(IIf(Linked_Grid = False, "Qty", "LinkedBalQty"))), Decimals)
            dg.Cells(Grd.Columns("QtyUnit_id").Index).Value = r("unit_id")
            dg.Cells(Grd.Columns(Qty_Caption & " Unit").Index).Value = r("uom_name")
            ' Total Pcs converts to base pieces through the unit multiplier, so qty 2 with
            ' multiplier 12 gives 24. Stick Count uses the unit's packing instead.
            dg.Cells(Grd.Columns("Total Pcs").Index).Value = MyConvertToCurrency_X(Math.Abs(r("qty")) * r("multiplier"), Decimals)
            dg.Cells(Grd.Columns("Stick Count").Index).Value = MyConvertToCurrency_X(Math.Abs(r("qty")) * r("packing"), Decimals)
            dg.Cells(Grd.Columns("CurrencyRate_id").Index).Value = r("RateCurrency_id")
            ' The currency name comes from the form's currency combo, not from the row, while the
            ' currency id comes from RateCurrency_id.
            dg.Cells(Grd.Columns("Curr.").Index).Value = Cmb_Currency.Text
            dg.Cells(Grd.Columns(RetailPrice_Caption).Index).Value = MyConvertToCurrency_X(Math.Abs(MaxRate), Decimals)
            dg.Cells(Grd.Columns("Min. Rate").Index).Value = MyConvertToCurrency_X(Math.Abs(MinRate), Decimals)
            dg.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = MyConvertToCurrency_X(Math.Abs(Rate), Decimals)
            dg.Cells(Grd.Columns("Cost").Index).Value = MyConvertToCurrency_X(Math.Abs(RateInSales), Decimals)

            ' Saving is the retail price minus the discounted price, for example 120 - 100 = 20.
            dg.Cells(Grd.Columns("Saving" & vbCrLf & "(C)").Index).Value = MyConvertToCurrency_X(Math.Abs(MaxRate), Decimals) - Math.Abs(Rate)
            dg.Cells(Grd.Columns("RateUnit_id(C)").Index).Value = r("rate_unitid")
            dg.Cells(Grd.Columns("Rate Unit" & vbCrLf & "(C)").Index).Value = r("UomRate_Name")
            dg.Cells(Grd.Columns(Carry_Caption).Index).Value = MyConvertToCurrency_X(r("Carry"), Decimals)
            dg.Cells(Grd.Columns("Carry_UnitId").Index).Value = r("Carry_UnitId")
            dg.Cells(Grd.Columns(Carry_Caption & " Unit").Index).Value = r("UomCarry_Name")

            dg.Cells(Grd.Columns(Zakat_Caption).Index).Value = MyConvertToCurrency_X(r("Zakat"), Decimals)
            dg.Cells(Grd.Columns("Zakat_UnitId").Index).Value = r("Zakat_UnitId")
            dg.Cells(Grd.Columns(Zakat_Caption & " Unit").Index).Value = r("UomZakat_Name")

            dg.Cells(Grd.Columns("TaxMethod_Id").Index).Value = r("TaxMethod_Id")
            ' AmountMin and AmountMax hold the minimum-rate and retail-rate values worked out
            ' above, not quantities.
            dg.Cells(Grd.Columns("AmountMin").Index).Value = Math.Abs(QtyInPcs)
            dg.Cells(Grd.Columns("AmountMax").Index).Value = Math.Abs(Qty)

            dg.Cells(Grd.Columns("Transport").Index).Value = MyConvertToCurrency_X(Math.Abs(r("Transportation_rationalized")), Decimals)
            dg.Cells(Grd.Columns("Trade Offer").Index).Value = MyConvertToCurrency_X(Math.Abs(r("tradeoffer")), Decimals)
            dg.Cells(Grd.Columns("Dist. Disc.").Index).Value = MyConvertToCurrency_X(Math.Abs(r("DistDiscount")), Decimals)
            dg.Cells(Grd.Columns("Sole Disc.").Index).Value = MyConvertToCurrency_X(Math.Abs(r("SoleDiscount")), Decimals)

            dg.Cells(Grd.Columns("Disc.%").Index).Value = MyConvertToCurrency_X(Math.Abs(Discount_Percent), Decimals)
            dg.Cells(Grd.Columns("Disc. Value").Index).Value = MyConvertToCurrency_X(Math.Abs(Discount_Value), Decimals)
            dg.Cells(Grd.Columns("Disc2.%").Index).Value = MyConvertToCurrency_X(Math.Abs(Discount2_Percent), Decimals)
            dg.Cells(Grd.Columns("Disc2. Value").Index).Value = MyConvertToCurrency_X(Math.Abs(Discount2_Value), Decimals)
            dg.Cells(Grd.Columns(Tax_Caption & " %").Index).Value = MyConvertToCurrency_X(Math.Abs(Tax_Percent), Decimals)
            dg.Cells(Grd.Columns(Tax_Caption & " / Weight").Index).Value = MyConvertToCurrency_X(Math.Abs(Tax_Weight), Decimals)
            dg.Cells(Grd.Columns(Tax_Caption & " / Count").Index).Value = MyConvertToCurrency_X(Math.Abs(Tax_Count), Decimals)
            dg.Cells(Grd.Columns(Tax_Caption & " Value").Index).Value = MyConvertToCurrency_X(Math.Abs(TaxMaterialize_Value), Decimals)
            dg.Cells(Grd.Columns(Tax2_Caption & " %").Index).Value = MyConvertToCurrency_X(Math.Abs(Tax2_Percent), Decimals)
            dg.Cells(Grd.Columns(Tax2_Caption & " Value").Index).Value = MyConvertToCurrency_X(Math.Abs(Tax2_Value), Decimals)

            dg.Cells(Grd.Columns(WHT1_Caption & " %").Index).Value = MyConvertToCurrency_X(Math.Abs(Wht_Percent), Decimals)
            dg.Cells(Grd.Columns(WHT1_Caption & " Value").Index).Value = MyConvertToCurrency_X(Math.Abs(Wht_Value), Decimals)

            ' Rate/Pc divides the final amount by the base piece count. A zero qty sets it to 0
            ' instead of dividing by zero. In the example, 218 / (2*12) gives about 9.08.
            If Math.Abs(r("qty")) = 0 Then
                dg.Cells(Grd.Columns("Rate/Pc").Index).Value = 0
            Else
                dg.Cells(Grd.Columns("Rate/Pc").Index).Value = MyConvertToCurrency_X((Math.Abs(Amount)) / (Math.Abs(r("qty")) * r("multiplier")), Decimals)
            End If

            dg.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency_X(Math.Abs(Amount), Decimals)

            ' The forex amount undoes the Qty2 and ExchangeRate scaling: an Amount of 436 with
            ' Qty2 1 and ExchangeRate 2 gives 218.
            dg.Cells(Grd.Columns("Amount" & vbCrLf & "(Forex)").Index).Value = MyConvertToCurrency_X((((Math.Abs(Amount)) / Math.Abs(r("Qty2"))) / r("ExchangeRate")), Decimals)

            ' The cost amount treats the stored cost as a rate per rate unit and uses the same
            ' scaling as Amount, but without Qty2, the exchange rate, discounts or taxes. For
            ' example, qty 2, multiplier 12, cost 90 and multiplier_rate 12 give 180.
            CostAmount = Math.Abs(r("qty")) * r("multiplier") * (RateInSales / r("multiplier_rate"))

            dg.Cells(Grd.Columns("Cost Amount").Index).Value = MyConvertToCurrency_X(Math.Abs(CostAmount), Decimals)

            ' "Linked with" shows the display id of the invoice that owns the line in DcD_id, or 0
            ' when no such line exists.
            Dim dt_M As DataSet = Common.MyDataSet("SELECT ifnull(saletax_m.Display_Id,0) FROM saletax_m INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id WHERE (saletax_d.saletaxd_id= " & r("DcD_id") & ")", "saletax_m")
            If dt_M.Tables(0).Rows.Count > 0 Then
                dg.Cells(Grd.Columns("Linked with").Index).Value = dt_M.Tables(0).Rows(0).Item(0)
            Else
                dg.Cells(Grd.Columns("Linked with").Index).Value = 0
            End If

            dg.Cells(Grd.Columns("DC").Index).Value = r("DcD_id")

            dg.Cells(Grd.Columns("S.No.").Index).Value = r("seq_id")
            dg.Cells(Grd.Columns("Weight").Index).Value = MyConvertToCurrency_X(Math.Abs(r_qty), Decimals)

            ' Rows are marked Inserted only when both the size and colour columns are shown;
            ' otherwise they are marked Original.
            If Size_Visible = 1 And color_visible = 1 Then
                dg.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Inserted
            Else
                dg.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
            End If

            Dim type As String = ""

            ' Trans_Type and Qty_Type codes outside the listed cases leave the text empty.
            Select Case r("Trans_Type")

                Case 1
                    type = "Normal"

                Case 2
                    type = "Return"

                Case 3
                    type = "Exchange"

            End Select

            dg.Cells(Grd.Columns("Type").Index).Value = type

            Dim Qty_Type_str As String = ""

            Select Case r("Qty_Type")

                Case 1
                    Qty_Type_str = "Commercial"

                Case 2
                    Qty_Type_str = "FOC"

            End Select

            dg.Cells(Grd.Columns("Qty. Type").Index).Value = Qty_Type_str

            ' Data load type 2 shows the value addition figures stored on the line. Type 1 fills
            ' them instead from the landed cost query, after all rows exist.
            If ValueAdditionDataLoad_TypeId = 2 Then

                dg.Cells(Grd.Columns("Value Added").Index).Value = MyConvertToCurrency_X(r("ValueAdded"), Decimals)
                dg.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = MyConvertToCurrency_X(r("RateAfterValueAddition"), Decimals)
                dg.Cells(Grd.Columns("Amount after Value Addition").Index).Value = MyConvertToCurrency_X(r("AmountAfterValueAddition"), Decimals)

            End If

            Grd.Rows.Add(dg)

            r = Nothing

        Next i


        ' Landed cost is read once for the invoice in Txt_Id and matched to each grid row by
        ' filtering its view on the saletaxd_id in the Trans # cell. A match sets "Amount after
        ' Value Addition" to Value Added plus Amount, for example 50 + 218 = 268. No match zeroes
        ' the value-added cells and copies Amount.
        If ValueAddition_Visible = 1 And RateColumnVisible = 1 And ValueAdditionDataLoad_TypeId = 1 Then

            Dim ds_LandedCost As DataSet = Common.MyDataSet("select * from qry_saletax_landedcost where saletaxm_id=" & Common.MyConvertToDecimal(Txt_Id.Text) & "", "qry_saletax_landedcost")

            Dim j As Integer = 0

            For j = 0 To Grd.Rows.Count - 1

                Dim row As DataGridViewRow = Grd.Rows(j)

                ds_LandedCost.Tables(0).DefaultView.RowFilter = "saletaxd_id=" & row.Cells("Trans #").Value

                If ds_LandedCost.Tables(0).DefaultView.Count > 0 Then

                    row.Cells(Grd.Columns("Value Added").Index).Value = MyConvertToCurrency_X(Math.Abs(ds_LandedCost.Tables(0).DefaultView(0).Item("ValueAddition_Rationalized")), Decimals)
                    row.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = MyConvertToCurrency_X(Math.Abs(ds_LandedCost.Tables(0).DefaultView(0).Item("LandedCostCarton")), Decimals)
                    row.Cells(Grd.Columns("Amount after Value Addition").Index).Value = MyConvertToCurrency_X(MyConvertToDecimal(row.Cells("Value Added").Value) + MyConvertToDecimal(row.Cells("Amount").Value), Decimals)
                Else

                    row.Cells(Grd.Columns("Value Added").Index).Value = 0
                    row.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = 0
                    row.Cells(Grd.Columns("Amount after Value Addition").Index).Value = row.Cells("Amount").Value

                End If

                ' The filter is cleared after each row, so the view is left unfiltered when the
                ' loop ends.
                ds_LandedCost.Tables(0).DefaultView.RowFilter = ""

                row = Nothing

            Next j

        End If

        ' Column sizing and header styling are applied once, after every row and landed cost value
        ' is in place.
        Common.Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        'pics

        Grd_Pics.RowCount = 0

        ' Pictures and serials are keyed on Txt_Id, not on the filter built from Item_Code or
        ' ClipBoardId, so they follow the invoice id the form currently shows. Pictures are listed
        ' in saletaxmpic_id order with their stored and original file names.
        Dim ds_Pic As DataSet = Common.MyDataSet("SELECT * from saletaxm_pic  WHERE saletaxm_id = " & Common.MyConvertToDecimal(Txt_Id.Text) & " ORDER BY saletaxmpic_id", "saletaxm_pic")

        Dim Rp As DataRow
        For i = 0 To ds_Pic.Tables(0).Rows.Count - 1
            Rp = ds_Pic.Tables(0).Rows(i)

            Grd_Pics.Rows.Add(Rp("saletaxmpic_id"), Rp("pic_filename"), Rp("original_filename"))

            Rp = Nothing
        Next

        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


        '-------SERIAL------'

        Grd_Serial.RowCount = 0

        ' The serial grid lists each line of that invoice with a non-empty serial, in seq_id
        ' order, one row per line rather than per group.
        Dim ds_Serial As DataSet = Common.MyDataSet("SELECT * from saletax_d  WHERE serial<>'' and saletaxm_id = " & Common.MyConvertToDecimal(Txt_Id.Text) & " ORDER BY seq_id", "saletax_d")

        Dim Rs As DataRow
        For i = 0 To ds_Serial.Tables(0).Rows.Count - 1
            Rs = ds_Serial.Tables(0).Rows(i)

            ' Attrib1 is parsed as a date and rewritten as month, day and year text; a value that
            ' Date.Parse cannot read raises an exception and stops the load. Every serial row is
            ' marked Original.
            Grd_Serial.Rows.Add(Rs("item_id"), Rs("Serial"), Date.Parse(Rs("Attrib1")).ToString("MMM dd, yyyy"), Rs("Attrib2"), Rs("Attrib3"), Rs("Attrib4"), Rs("Attrib5"), Common.Detail_EditStatus.Original)
            Rs = Nothing
        Next

        Grd_Serial.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Common.Set_GridColumnAutoSizeMode(Grd_Serial)

        ' Fill_Serial runs last, after Grd_Serial has been refilled.
        Fill_Serial()

    End Sub


End Class
