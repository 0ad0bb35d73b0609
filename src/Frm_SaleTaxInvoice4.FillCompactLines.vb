' Loads the saved lines of a sales-tax voucher into a caller-supplied grid in compact form. Lines
' are grouped by item and QtyIMEI_Id, and lines already fully used by linked vouchers are dropped.
' Each row's amounts are rebuilt from rate, quantity, discounts and taxes, and per-row lookups
' fill the caption cells. The routine then reloads Grd_Pics and Grd_Serial for the voucher whose
' id is in Txt_Id, and calls Fill_Serial last. The main grid's voucher comes from the arguments
' and ds_saletax, while the picture and serial grids come from Txt_Id.Text, so the two must refer
' to the same voucher.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports Newtonsoft.Json.Linq
Imports System.Web.Script.Serialization
Imports Ionic.Zip
Imports System.Management
Imports System.Drawing.Printing

Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills Grd from one combined query, works out each row's money columns, and then refreshes
    ''' the picture and serial grids. The line filter is chosen in order. A nonzero Item_Code
    ''' selects every line of that item in the current company and fiscal year. Otherwise a nonzero
    ''' ClipBoardId is used as the voucher id. Otherwise the id is read from ds_saletax at
    ''' RowPosition. When Linked_Grid is True, the quantity column shows the remaining linked
    ''' balance and the gross and range amounts are not computed.
    ''' </summary>
    Public Sub Fill_Detail_SerialCompact(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal Linked_Grid As Boolean, ByVal Linked_Condition As String, ByVal Grd As DataGridView, ByVal ClipBoardId As Integer, ByVal Item_Code As Integer)
        Dim cmd As New MySqlCommand
        cmd.CommandTimeout = 0
        Dim ds As New DataSet
        Dim Adp As New MySqlDataAdapter
        ' Clears any rows from an earlier load, so each call replaces the grid rather than adding
        ' to it.
        Grd.RowCount = 0
        Dim SaleTaxM_Id1 As Integer = 0
        Dim Item_Code1 As String = ""
        ' The filter is kept as a ready-made "and ..." SQL fragment, which is then appended to the
        ' WHERE clause of both union halves.
        If Item_Code <> 0 Then
            Item_Code1 = " and saletax_d.item_id=" & Item_Code
        Else
            If ClipBoardId = 0 Then
                ' RowPosition indexes the DefaultView, so it follows that view's current sort and
                ' filter, not the order of the underlying table.
                SaleTaxM_Id1 = ds_saletax.Tables(0).DefaultView.Item(RowPosition)("saletaxm_id")
                Item_Code1 = " and saletax_d.saletaxm_id=" & SaleTaxM_Id1
            Else
                SaleTaxM_Id1 = ClipBoardId
                Item_Code1 = " and saletax_d.saletaxm_id=" & SaleTaxM_Id1
            End If
        End If
        Dim StrQuery As String = ""

        Dim Query As Object
        ' The first union half takes only lines with a non-empty serial and sums their quantity
        ' and tax per item and QtyIMEI_Id. LinkedBalQty is the line's absolute quantity minus the
        ' absolute quantities of later lines that point back to it through DcD_id, counting only
        ' voucher types in DetailLinked_crosscheck_vouchertypeid. The same subtraction in the
        ' WHERE clause drops lines whose balance is zero. For example, a line of 10 with two
        ' linked lines of 4 and 6 is excluded. Size and color are inner-joined only when they are
        ' visible, so at those times lines without a matching size or color row are left out.
        Query = "SELECT  sum(saletax_d.tax_value) as tax_value  ,sum(saletax_d.qty) as qty ,LocationFrom.customertype_name as LocationD_Name ,items_unit.Weight ,items_unit.packing ,items.item_name ,items.display_id as ItemDisplay_Id ,items_unit.uom_name ,items_unit.packing ,func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier" & _
                       ",items_CarryUnit.uom_name as UomCarry_Name" & _
                       " ,items_ZakatUnit.uom_name as UomZakat_Name" & _
                       " ,items_RateUnit.uom_name as UomRate_Name" & _
                       " ,func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate" & _
                       " ,(abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) " & _
                       "from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id " & _
                       "where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & " )" & _
                       " as LinkedBalQty" & _
                       IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") & _
                       IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") & _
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
                       IIf(Size_Visible = 0, "", "INNER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") & _
                       IIf(color_visible = 0, "", "INNER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") & _
                       "INNER Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " & _
                       "INNER Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " & _
                       " where saletax_d.serial<>'' and saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & Item_Code1 & _
                       " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) " & _
                   "from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id " & _
                   "where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))<>0 " & _
                       " GROUP BY saletax_d.item_id,QtyIMEI_Id "

        Dim Query1 As Object
        ' The second union half is identical except that it takes lines whose serial is empty. A
        ' NULL serial matches neither half, so such lines appear in neither.
        Query1 = "SELECT  sum(saletax_d.tax_value) as tax_value  ,sum(saletax_d.qty) as qty ,LocationFrom.customertype_name as LocationD_Name ,items_unit.Weight ,items_unit.packing ,items.item_name ,items.display_id as ItemDisplay_Id ,items_unit.uom_name ,items_unit.packing ,func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier" & _
                       ",items_CarryUnit.uom_name as UomCarry_Name" & _
                       " ,items_ZakatUnit.uom_name as UomZakat_Name" & _
                       " ,items_RateUnit.uom_name as UomRate_Name" & _
                       " ,func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate" & _
                        " ,(abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) " & _
                       "from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id " & _
                       "where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & " )" & _
                       " as LinkedBalQty" & _
                       IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") & _
                       IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") & _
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
                       IIf(Size_Visible = 0, "", "INNER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") & _
                       IIf(color_visible = 0, "", "INNER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") & _
                       "INNER Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " & _
                       "INNER Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " & _
                       " where saletax_d.serial='' and saletax_m.companies_id=" & Common.Company_Id & " and saletax_m.fiscalyear_id=" & Common.FiscalYear_id & Item_Code1 & _
                       " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) " & _
                   "from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id " & _
                   "where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Common.Company_Id & " and saletax_m_1.fiscalyear_id=" & Common.FiscalYear_id & "))<>0 " & _
                       " GROUP BY saletax_d.item_id,QtyIMEI_Id "


        ' The ordering applies to the whole union result and sorts by the display_id and seq_id
        ' columns that come through saletax_m.* and saletax_d.*.
        Dim qry2 As Object = " order by display_id, seq_id "

        ' Plain UNION also removes duplicate rows. The two halves never share a line, because
        ' their serial conditions exclude each other.
        StrQuery = Query & " union " & Query1 & qry2
        cmd = New MySqlCommand(StrQuery, Common.conn)
        Adp.SelectCommand = cmd
        ' Resetting first makes Tables(0) hold only this query's result, which the loop below
        ' reads.
        ds.Reset()
        Adp.Fill(ds, "saletax_d")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            With ds.Tables(0).Rows(i)
                Dim ItemUnit_Id As Object = .Item("unit_id")
                Dim ItemWeight_Id As Object = .Item("weight")
                Dim ItemScanCode_Id As Object = .Item("scancode")
                Dim ItemId As Object = .Item("item_id")
                Dim ItemDisplay_Id As Object = .Item("ItemDisplay_Id")
                Dim ItemName As Object = .Item("item_name")

                ' Rates, discounts and taxes are taken as absolute values, so a line stored with
                ' negative signs, such as a return, shows and computes with positive figures.
                Dim Rate As Object = Abs(.Item("rate"))
                Dim cost As Object = Abs(.Item("cost"))
                Dim RetailRate As Object = Abs(.Item("MaxRate"))
                Dim MINRate As Object = Abs(.Item("MinRate"))
                Dim DblDaValue As Decimal = Abs(.Item("disc_percent"))
                Dim DblDisc2Percent As Decimal = Abs(.Item("disc2_percent"))
                Dim DblTaxPercent As Decimal = Abs(.Item("tax_percent"))
                Dim DblTaxCount As Decimal = Abs(.Item("tax_count"))
                Dim DblTaxWeight As Decimal = Abs(.Item("tax_weight"))
                Dim DblTax2Percent As Decimal = Abs(.Item("tax2_percent"))
                Dim DblWht1Percent As Decimal = Abs(.Item("Wht1_percent"))
                Dim DblDisc As Decimal = 0
                Dim DblDisc2 As Decimal = 0
                Dim DblTaxValue As Decimal = 0
                Dim DblTax2Value As Decimal = 0
                Dim DblWht1Value As Decimal = 0
                Dim DblAmount As Decimal = 0
                Dim DblCostAmount As Decimal = 0
                Dim DblAmountMax As Decimal = 0
                Dim DblAmountMin As Decimal = 0
                Dim TotalWeight As Decimal
                ' The retail and minimum amounts scale the per-rate-unit price to the quantity
                ' unit. For example, qty 10 with a multiplier of 12, MaxRate 72 and
                ' multiplier_rate 12 gives 10 × 12 × 6 = 720, and Qty2 of 2 makes it 1440.
                If Linked_Grid = False Then
                    DblAmountMax = Abs(.Item("qty")) * .Item("multiplier") * (RetailRate / .Item("multiplier_rate"))
                    DblAmountMax = DblAmountMax * Abs(.Item("Qty2"))
                    DblAmountMin = Abs(.Item("qty")) * .Item("multiplier") * (MINRate / .Item("multiplier_rate"))
                    DblAmountMin = DblAmountMin * Abs(.Item("Qty2"))
                End If
                ' Only commercial lines (Qty_type 1) get a gross amount, which is quantity ×
                ' multiplier × rate per rate unit × Qty2 × ExchangeRate. For example, 10 × 12 ×
                ' (60 / 12) × 1 × 1 = 600. When Linked_Grid is True this step is skipped and
                ' DblAmount starts at 0, so only the deductions and additions below enter it.
                If Linked_Grid = False Then
                    If .Item("Qty_type") = 1 Then
                        DblAmount = Abs(.Item("qty")) * .Item("multiplier") * (Rate / .Item("multiplier_rate"))
                    End If
                    If .Item("Qty_type") = 1 Then
                        DblAmount = DblAmount * Abs(.Item("Qty2")) * .Item("ExchangeRate")
                    End If
                End If
                ' Trade offer, distributor and sole discounts come off as fixed amounts, not
                ' percentages. With 600 gross and a trade offer of 20, the amount becomes 580.
                If .Item("Qty_type") = 1 Then

                    DblAmount = DblAmount - Abs(.Item("tradeoffer")) - Abs(ds.Tables(0).Rows(i)("DistDiscount")) - Abs(ds.Tables(0).Rows(i)("SoleDiscount"))
                End If

                DblDisc = Abs(ds.Tables(0).Rows(i)("disc_value"))
                DblDisc2 = Abs(ds.Tables(0).Rows(i)("disc2_value"))


                ' The value shown in the tax value column combines the value, weight and count
                ' taxes, although only tax_value is added to the amount conditionally below.
                DblTaxValue = Abs(ds.Tables(0).Rows(i)("tax_value")) + Abs(ds.Tables(0).Rows(i)("tax_weight")) + Abs(ds.Tables(0).Rows(i)("tax_count"))

                DblTax2Value = Abs(ds.Tables(0).Rows(i)("tax2_value"))

                If .Item("Qty_type") = 1 Then
                    DblAmount = DblAmount - Abs(ds.Tables(0).Rows(i)("disc_value")) - Abs(ds.Tables(0).Rows(i)("disc2_value"))
                End If

                ' tax_value is added only under TaxMethod_Id 0. Method 3 and every other method
                ' leave the amount without it, so under those methods the rate is taken as already
                ' carrying this tax.
                If .Item("Qty_type") = 1 And .Item("TaxMethod_Id") = 0 Then
                    DblAmount = DblAmount + Abs(ds.Tables(0).Rows(i)("tax_value"))
                ElseIf .Item("Qty_type") = 1 And .Item("TaxMethod_Id") = 3 Then
                    DblAmount = DblAmount + 0
                End If

                ' Tax2, weight tax and count tax are added for every commercial line, whatever the
                ' tax method. Free (FOC) lines keep an amount of 0 throughout.
                If .Item("Qty_type") = 1 Then
                    DblAmount = DblAmount + Abs(ds.Tables(0).Rows(i)("tax2_value")) + Abs(ds.Tables(0).Rows(i)("tax_weight")) + Abs(ds.Tables(0).Rows(i)("tax_count"))
                End If
                DblWht1Value = Abs(ds.Tables(0).Rows(i)("wht1_value"))
                ' Withholding is added to the amount, not subtracted. For example, 580 plus a
                ' tax_value of 58 under method 0, plus a wht1_value of 5, gives 643.
                If .Item("Qty_type") = 1 Then
                    DblAmount = DblAmount + Abs(ds.Tables(0).Rows(i)("wht1_value"))
                End If

                TotalWeight = 0
                ' TotalWeight keeps the fractional part of qty × weight. For example, 3 × 1.5 = 4.5.
                ' It uses qty alone, not the unit multiplier.
                TotalWeight = Abs(ds.Tables(0).Rows(i)("qty")) * ItemWeight_Id
                Dim intRowIndex As Integer
                intRowIndex = 0
                ' CreateCells gives the new row one cell per column of Grd, so cells can be
                ' addressed by the grid's column indexes before the row is added. Every column
                ' named below must exist in Grd.
                Dim Row As DataGridViewRow = New DataGridViewRow()
                Row.CreateCells(Grd)
                Row.Cells(Grd.Columns("Trans #").Index).Value = .Item("saletaxd_id")
                Row.Cells(Grd.Columns("Temp Trans #").Index).Value = .Item("TempSaletaxd_id")
                Row.Cells(Grd.Columns("Job_SaleTaxD_id").Index).Value = .Item("Job_SaleTaxdId")

                ' The caption needs the job line to exist and its invoice to have a matching
                ' customer row, because of the inner joins. Otherwise the cell stays empty.
                If Job_Visible = 1 Then
                    Dim ds_job_caption As DataSet
                    ds_job_caption = Common.MyDataSet("SELECT concat('Job: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref  " & _
                                                    " FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & .Item("Job_SaleTaxdId"), "saletax_d")
                    If ds_job_caption.Tables(0).Rows.Count > 0 Then
                        Row.Cells(Grd.Columns(job_caption).Index).Value = ds_job_caption.Tables(0).Rows(0)(0)
                    End If
                Else
                    Row.Cells(Grd.Columns(job_caption).Index).Value = ""
                End If

                ' The order id is stored whatever Order_Visible is. Only the caption lookup
                ' depends on it, and the caption goes in the column named "Order", while the job
                ' caption uses the job_caption name.
                Row.Cells(Grd.Columns("Order_SaleTaxD_id").Index).Value = .Item("Order_SaleTaxdId")
                ' Like the job caption, this needs the order line, its invoice and its customer
                ' all present, or the cell stays empty.
                If Order_Visible = 1 Then
                    Dim ds_order_caption As DataSet
                    ds_order_caption = Common.MyDataSet("SELECT concat('Order: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref  " & _
                                                    " FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & .Item("Order_SaleTaxdId"), "saletax_d")
                    If ds_order_caption.Tables(0).Rows.Count > 0 Then
                        Row.Cells(Grd.Columns("Order").Index).Value = ds_order_caption.Tables(0).Rows(0)(0)
                    End If
                Else
                    Row.Cells(Grd.Columns("Order").Index).Value = ""
                End If
                Row.Cells(Grd.Columns("Contract_id").Index).Value = .Item("contract_id")
                Row.Cells(Grd.Columns("QtyIMEI_Id").Index).Value = .Item("QtyIMEI_Id")
                Dim ds_contract As DataSet
                ' The contract caption is looked up for every row, with no visibility check. When
                ' no contract row matches, the "Contract #" cell is left unset.
                ds_contract = Common.MyDataSet("SELECT concat(Display_Id,' Dt: ', DATE_FORMAT(dated,'%d %b %Y'),' Wt: ',Contracted_Weight,' @ ', Contracted_Rate) as Ref  " & _
                                                " FROM contract WHERE contract_id = " & .Item("contract_id"), "contract")
                If ds_contract.Tables(0).Rows.Count > 0 Then
                    Row.Cells(Grd.Columns("Contract #").Index).Value = ds_contract.Tables(0).Rows(0)("ref")
                End If

                Row.Cells(Grd.Columns("Group").Index).Value = .Item("grouptag")
                Row.Cells(Grd.Columns("From Location #").Index).Value = .Item("locationD_id")
                Row.Cells(Grd.Columns(FromLocationD_Caption).Index).Value = .Item("LocationD_Name")
                Row.Cells(Grd.Columns("To Location #").Index).Value = .Item("locationDto_id")
                Dim ds_to_location As DataSet
                ' The destination location name is found only among customer_type rows with
                ' ispostable = 1. Any other id leaves the cell empty even though its id is shown.
                ds_to_location = Common.MyDataSet("select customertype_name from customer_type where ispostable=1 and customertype_id=" & .Item("locationDto_id"), "customertype")
                If ds_to_location.Tables(0).Rows.Count > 0 Then
                    Row.Cells(Grd.Columns(ToLocationD_Caption).Index).Value = ds_to_location.Tables(0).Rows(0)("customertype_name")
                End If

                Row.Cells(Grd.Columns("Item #").Index).Value = ItemId
                Row.Cells(Grd.Columns("Item Local #").Index).Value = ItemDisplay_Id
                Row.Cells(Grd.Columns(Barcode_Caption).Index).Value = ItemScanCode_Id
                Row.Cells(Grd.Columns("Item / Product Name").Index).Value = ItemName
                If Size_Visible = 1 Then
                    Row.Cells(Grd.Columns("size_id").Index).Value = .Item("size_id")
                    Row.Cells(Grd.Columns("Size").Index).Value = .Item("size_name")
                End If
                If color_visible = 1 Then
                    Row.Cells(Grd.Columns("color_id").Index).Value = .Item("color_id")
                    Row.Cells(Grd.Columns("Color").Index).Value = .Item("color_name")
                End If
                Row.Cells(Grd.Columns(LineRemark_Caption).Index).Value = .Item("Line_Remarks")
                Row.Cells(Grd.Columns(LineRemark2_Caption).Index).Value = .Item("Line_Remarks2")
                Row.Cells(Grd.Columns(LineRemark3_Caption).Index).Value = .Item("Line_Remarks3")
                ' The extra quantity factors are shown unsigned and rounded to Decimals places.
                ' They also feed the amount and cost formulas, where Qty2 multiplies and Qty3 and
                ' Qty4 only affect cost.
                Row.Cells(Grd.Columns(Qty2_Caption).Index).Value = Common.MyConvertToCurrency_X(Abs(.Item("Qty2")), Decimals)
                Row.Cells(Grd.Columns(Qty3_Caption).Index).Value = Common.MyConvertToCurrency_X(Abs(.Item("Qty3")), Decimals)
                Row.Cells(Grd.Columns(Qty4_Caption).Index).Value = Common.MyConvertToCurrency_X(Abs(.Item("Qty4")), Decimals)
                Row.Cells(Grd.Columns(Qty_Caption + " in Hand").Index).Value = .Item("QtyInHand")
                ' Under Linked_Grid the quantity column shows what is still open against this line
                ' rather than the stored quantity. For example, 10 ordered with 4 already linked
                ' shows 6.
                Row.Cells(Grd.Columns(Qty_Caption).Index).Value = Common.MyConvertToCurrency_X(Abs(.Item(IIf(Linked_Grid = False, "Qty", "LinkedBalQty"))), Decimals)
                Row.Cells(Grd.Columns("QtyUnit_id").Index).Value = .Item("unit_id")
                Row.Cells(Grd.Columns(Qty_Caption + " Unit").Index).Value = .Item("uom_name")
                ' Total Pcs converts the quantity to base pieces through the unit multiplier.
                ' Stick Count uses the unit's packing figure instead. For example, 3 cartons of 24
                ' give 72.
                Row.Cells(Grd.Columns("Total Pcs").Index).Value = Common.MyConvertToCurrency_X(Abs(.Item("qty")) * .Item("multiplier"), Decimals)
                Row.Cells(Grd.Columns("Stick Count").Index).Value = Common.MyConvertToCurrency_X(Abs(.Item("qty")) * .Item("packing"), Decimals)
                Row.Cells(Grd.Columns("CurrencyRate_id").Index).Value = .Item("RateCurrency_id")
                ' The currency caption is taken from the form's currency combo, not from
                ' RateCurrency_id, so every row shows the same currency text.
                Row.Cells(Grd.Columns("Curr.").Index).Value = Cmb_Currency.Text
                Row.Cells(Grd.Columns(RetailPrice_Caption).Index).Value = Common.MyConvertToCurrency_X(Abs(RetailRate), Decimals)
                Row.Cells(Grd.Columns("Min. Rate").Index).Value = Common.MyConvertToCurrency_X(Abs(MINRate), Decimals)
                Row.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = Common.MyConvertToCurrency_X(Abs(Rate), Decimals)
                Row.Cells(Grd.Columns("Cost").Index).Value = Common.MyConvertToCurrency_X(Abs(cost), Decimals)
                ' Saving is the retail price per rate unit minus the charged rate per rate unit,
                ' not a total for the line.
                Row.Cells(Grd.Columns("Saving" & vbCrLf & "(C)").Index).Value = Common.MyConvertToCurrency_X(Abs(RetailRate), Decimals) - Abs(Rate)
                Row.Cells(Grd.Columns("RateUnit_id(C)").Index).Value = .Item("rate_unitid")
                Row.Cells(Grd.Columns("Rate Unit" & vbCrLf & "(C)").Index).Value = .Item("UomRate_Name")
                Row.Cells(Grd.Columns(Carry_Caption).Index).Value = Common.MyConvertToCurrency_X(.Item("Carry"), Decimals)
                Row.Cells(Grd.Columns("Carry_UnitId").Index).Value = .Item("Carry_UnitId")
                Row.Cells(Grd.Columns(Carry_Caption + " Unit").Index).Value = .Item("UomCarry_Name")
                Row.Cells(Grd.Columns(Zakat_Caption).Index).Value = Common.MyConvertToCurrency_X(.Item("Zakat"), Decimals)
                Row.Cells(Grd.Columns("Zakat_UnitId").Index).Value = .Item("Zakat_UnitId")
                Row.Cells(Grd.Columns(Zakat_Caption + " Unit").Index).Value = .Item("UomZakat_Name")
                Row.Cells(Grd.Columns("TaxMethod_Id").Index).Value = .Item("TaxMethod_Id")
                Row.Cells(Grd.Columns("AmountMin").Index).Value = Abs(DblAmountMin)
                Row.Cells(Grd.Columns("AmountMax").Index).Value = Abs(DblAmountMax)
                Row.Cells(Grd.Columns("Trade Offer").Index).Value = Common.MyConvertToCurrency_X(Abs(ds.Tables(0).Rows(i)("tradeoffer")), Decimals)
                Row.Cells(Grd.Columns("Dist. Disc.").Index).Value = Common.MyConvertToCurrency_X(Abs(.Item("DistDiscount")), Decimals)
                Row.Cells(Grd.Columns("Sole Disc.").Index).Value = Common.MyConvertToCurrency_X(Abs(.Item("SoleDiscount")), Decimals)
                Row.Cells(Grd.Columns("Disc.%").Index).Value = Common.MyConvertToCurrency_X(Abs(DblDaValue), Decimals)
                Row.Cells(Grd.Columns("Disc. Value").Index).Value = Common.MyConvertToCurrency_X(Abs(DblDisc), Decimals)
                Row.Cells(Grd.Columns("Disc2.%").Index).Value = Common.MyConvertToCurrency_X(Abs(DblDisc2Percent), Decimals)
                Row.Cells(Grd.Columns("Disc2. Value").Index).Value = Common.MyConvertToCurrency_X(Abs(DblDisc2), Decimals)
                Row.Cells(Grd.Columns(Tax_Caption + " %").Index).Value = Common.MyConvertToCurrency_X(Abs(DblTaxPercent), Decimals)
                Row.Cells(Grd.Columns(Tax_Caption + " / Weight").Index).Value = Common.MyConvertToCurrency_X(Abs(DblTaxWeight), Decimals)
                Row.Cells(Grd.Columns(Tax_Caption + " / Count").Index).Value = Common.MyConvertToCurrency_X(Abs(DblTaxCount), Decimals)
                Row.Cells(Grd.Columns(Tax_Caption + " Value").Index).Value = Common.MyConvertToCurrency_X(Abs(DblTaxValue), Decimals)
                Row.Cells(Grd.Columns(Tax2_Caption + " %").Index).Value = Common.MyConvertToCurrency_X(Abs(DblTax2Percent), Decimals)
                Row.Cells(Grd.Columns(Tax2_Caption + " Value").Index).Value = Common.MyConvertToCurrency_X(Abs(DblTax2Value), Decimals)
                Row.Cells(Grd.Columns(WHT1_Caption + " %").Index).Value = Common.MyConvertToCurrency_X(Abs(DblWht1Percent), Decimals)
                Row.Cells(Grd.Columns(WHT1_Caption + " Value").Index).Value = Common.MyConvertToCurrency_X(Abs(DblWht1Value), Decimals)
                ' The zero-quantity check keeps the per-piece rate from dividing by zero.
                ' Otherwise the rate is amount / (qty × multiplier). For example, 600 / (10 × 12)
                ' = 5.
                If Abs(ds.Tables(0).Rows(i)("qty")) = 0 Then
                    Row.Cells(Grd.Columns("Rate/Pc").Index).Value = 0
                Else
                    Row.Cells(Grd.Columns("Rate/Pc").Index).Value = Common.MyConvertToCurrency_X(Abs(DblAmount) / (Abs(ds.Tables(0).Rows(i)("qty")) * .Item("multiplier")), Decimals)
                End If
                Row.Cells(Grd.Columns("Amount").Index).Value = Common.MyConvertToCurrency_X(Abs(DblAmount), Decimals)
                ' The forex amount undoes the Qty2 and exchange-rate factors applied to the gross.
                ' For example, 1200 with Qty2 1 and ExchangeRate 2 gives 600.
                Row.Cells(Grd.Columns("Amount" & vbCrLf & "(Forex)").Index).Value = Common.MyConvertToCurrency_X(Abs(DblAmount) / Abs(ds.Tables(0).Rows(i)("Qty2")) / .Item("ExchangeRate"), Decimals)
                ' Cost multiplies all four quantity factors, while the sale amount uses only qty
                ' and Qty2. For example, 10 × 1 × 1 × 1 × 12 × (48 / 12) = 480.
                DblCostAmount = Abs(ds.Tables(0).Rows(i)("qty")) * Abs(.Item("qty2")) * Abs(.Item("qty3")) * Abs(.Item("qty4")) * .Item("multiplier") * (cost / .Item("multiplier_rate"))
                Row.Cells(Grd.Columns("Cost Amount").Index).Value = Common.MyConvertToCurrency_X(Abs(DblCostAmount), Decimals)


                Dim ds_linked As DataSet
                ' DcD_id points at the source line this line was linked from. Its voucher's
                ' display id and reference fill the "Linked with" columns, and 0 and an empty
                ' string mark a line with no source.
                ds_linked = Common.MyDataSet("SELECT ifnull(saletax_m.Display_Id,0),ifnull(saletax_m.ref_no,'') FROM saletax_m INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id WHERE (saletax_d.saletaxd_id= " & .Item("DcD_id") & ")", "saletax_m")
                If ds_linked.Tables(0).Rows.Count > 0 Then
                    Row.Cells(Grd.Columns("Linked with").Index).Value = ds_linked.Tables(0).Rows(0).Item(0)
                    Row.Cells(Grd.Columns("Linked Ref.").Index).Value = ds_linked.Tables(0).Rows(0).Item(1)
                Else
                    Row.Cells(Grd.Columns("Linked with").Index).Value = 0
                    Row.Cells(Grd.Columns("Linked Ref.").Index).Value = ""
                End If

                Row.Cells(Grd.Columns("DC").Index).Value = .Item("DcD_id")
                Row.Cells(Grd.Columns("S.No.").Index).Value = .Item("seq_id")
                Row.Cells(Grd.Columns(Weight_Caption).Index).Value = Common.MyConvertToCurrency_X(Math.Abs(TotalWeight), Decimals)
                ' Rows are marked Inserted only when both size and color are visible, and Original
                ' otherwise. The mark sets how each row is flagged for later saving.
                If Size_Visible = 1 And color_visible = 1 Then
                    Row.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Inserted
                Else
                    Row.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
                End If


                ' Transaction types 1 to 3 map to captions. Any other value leaves the Type cell
                ' as an empty string.
                Dim strTransType = ""
                Dim varTranType As Object = .Item("Trans_Type")
                If varTranType = 1 Then
                    strTransType = "Normal"
                ElseIf varTranType = 2 Then
                    strTransType = "Return"
                ElseIf varTranType = 3 Then
                    strTransType = "Exchange"
                End If
                Row.Cells(Grd.Columns("Type").Index).Value = strTransType

                ' Only quantity types 1 (Commercial) and 2 (FOC) get a caption. These are the same
                ' codes that decide above whether a line has an amount.
                Dim strQtyType = ""
                Dim varQTyType As Object = .Item("Qty_Type")
                If varQTyType = 1 Then
                    strQtyType = "Commercial"
                ElseIf varQTyType = 2 Then
                    strQtyType = "FOC"
                End If
                Row.Cells(Grd.Columns("Qty. Type").Index).Value = strQtyType
                ' In load mode 2 the value-addition figures come straight from each line. Mode 1
                ' is handled after the loop from a separate query.
                If ValueAdditionDataLoad_TypeId = 2 Then
                    Row.Cells(Grd.Columns("Value Added").Index).Value = Common.MyConvertToCurrency_X(.Item("ValueAdded"), Decimals)
                    Row.Cells(Grd.Columns(DiscPrice_Caption + " after Value Addition").Index).Value = Common.MyConvertToCurrency_X(.Item("RateAfterValueAddition"), Decimals)
                    Row.Cells(Grd.Columns("Amount after Value Addition").Index).Value = Common.MyConvertToCurrency_X(.Item("AmountAfterValueAddition"), Decimals)
                End If
                Grd.Rows.Add(Row)
            End With
        Next

        ' This post-pass applies only when value addition and rate columns are both visible in
        ' load mode 1. It runs after every row is in the grid because it matches rows by their
        ' "Trans #" cell.
        If (ValueAddition_Visible = 1 And RateColumnVisible = 1) And ValueAdditionDataLoad_TypeId = 1 Then
            Dim ds_ValueAddition As DataSet
            ' One query loads all landed-cost lines for the voucher in Txt_Id, and each grid row
            ' is then found by filtering the view rather than by querying again.
            ds_ValueAddition = Common.MyDataSet("select * from qry_saletax_landedcost where saletaxm_id=" & Common.MyConvertToDecimal(Txt_Id.Text), "qry_saletax_landedcost")
            For intRowIndex As Integer = 0 To Grd.Rows.Count - 1
                With Grd.Rows(intRowIndex)

                    ds_ValueAddition.Tables(0).DefaultView.RowFilter = "saletaxd_id=" & .Cells("Trans #").Value
                    If ds_ValueAddition.Tables(0).DefaultView.Count > 0 Then
                        .Cells(Grd.Columns("Value Added").Index).Value = Common.MyConvertToCurrency_X(Abs(ds_ValueAddition.Tables(0).DefaultView(0)("ValueAddition_Rationalized")), Decimals)
                        .Cells(Grd.Columns(DiscPrice_Caption + " after Value Addition").Index).Value = Common.MyConvertToCurrency_X(Abs(ds_ValueAddition.Tables(0).DefaultView(0)("LandedCostCarton")), Decimals)
                        ' The amount after value addition is read back from the two cells just
                        ' written, so it uses the rounded displayed values. For example, 50 added
                        ' to an amount of 600 gives 650.
                        .Cells(Grd.Columns("Amount after Value Addition").Index).Value = Common.MyConvertToCurrency_X(Common.MyConvertToDecimal(.Cells("Value Added").Value) + Common.MyConvertToDecimal(.Cells("Amount").Value), Decimals)
                    Else
                        ' When a line has no landed-cost row, value addition is zero and the
                        ' amount after it equals the plain amount.
                        .Cells(Grd.Columns("Value Added").Index).Value = 0
                        .Cells(Grd.Columns(DiscPrice_Caption + " after Value Addition").Index).Value = 0
                        .Cells(Grd.Columns("Amount after Value Addition").Index).Value = .Cells("Amount").Value
                    End If
                    ' The filter is cleared after each row so the next row starts from the full
                    ' view.
                    ds_ValueAddition.Tables(0).DefaultView.RowFilter = ""
                End With
            Next
        End If
        ' Styling runs after all rows and post-pass values are in place, so auto-sizing sees the
        ' final cell contents.
        Common.Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter


        ' The picture grid is rebuilt for the voucher in Txt_Id in saletaxmpic_id order. Cells are
        ' filled by position: id, stored file name, then the original file name.
        Grd_Pics.RowCount = 0
        ds = Common.MyDataSet("SELECT * from saletaxm_pic " & _
                              " WHERE saletaxm_id = " & Common.MyConvertToDecimal(Txt_Id.Text) & " ORDER BY saletaxmpic_id", "saletaxm_pic")
        With ds.Tables(0)
            For i As Integer = 0 To .Rows.Count - 1
                With .Rows(i)
                    Grd_Pics.Rows.Add(.Item("saletaxmpic_id"), .Item("pic_filename"), .Item("original_filename"))
                End With
            Next
        End With
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        ' The serial grid lists each serialised line of the voucher in Txt_Id separately, in
        ' seq_id order. It is not grouped like Grd, so it can hold more rows than Grd shows for
        ' the same item.
        Grd_Serial.RowCount = 0
        Dim ds1 As DataSet
        ds1 = Common.MyDataSet("SELECT * from saletax_d " & _
                              " WHERE serial<>'' and saletaxm_id = " & Common.MyConvertToDecimal(Txt_Id.Text) & " ORDER BY seq_id", "saletax_d")
        With ds1.Tables(0)
            For i As Integer = 0 To .Rows.Count - 1
                With .Rows(i)
                    ' Attrib1 must hold text that Date.Parse accepts, because it is reformatted as
                    ' a date such as "Mar 05, 2021". Every serial row starts as Original.
                    Grd_Serial.Rows.Add(.Item("item_id"), .Item("Serial"), Date.Parse(.Item("Attrib1")).ToString("MMM dd, yyyy"), .Item("Attrib2"), .Item("Attrib3"), .Item("Attrib4"), .Item("Attrib5"), Common.Detail_EditStatus.Original)
                End With
            Next
        End With

        Grd_Serial.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        Common.Set_GridColumnAutoSizeMode(Grd_Serial)
        ' Fill_Serial is called only after Grd and Grd_Serial have both been refilled, so it sees
        ' this load's rows.
        Fill_Serial()
    End Sub

End Class
