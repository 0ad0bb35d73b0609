' Loads the detail lines of sale tax vouchers into a DataGridView. It shows either one voucher's
' lines as saved or, in linked mode, the open balances of earlier vouchers that a new voucher can
' draw from. Fill_Detail builds one SQL query from form settings and fills a DataSet. It then
' turns each row into a grid row, recomputing rates, discounts and taxes for linked lines and
' reusing stored values otherwise. Extra per-row queries fetch job, order, contract, location and
' parent-line labels, after which landed-cost figures may be overlaid and the picture grid is
' reloaded for the voucher whose id is in Txt_Id.
Imports System.Math
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Imports ThoughtWorks.QRCode.Codec
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Grd is cleared and refilled. The filter comes from the first case that applies: a non-zero
    ''' Item_Code, then the linked-grid settings, then ClipBoardId or the header at RowPosition.
    ''' Linked_Condition is appended raw to the WHERE clause, so it must be empty or begin with "
    ''' and ". The method also reads form state: conn, ds_saletax, the visibility flags, the column
    ''' captions, Company_Id and FiscalYear_id.
    ''' </summary>
    Public Sub Fill_Detail(ByVal SaleTaxM_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer, ByVal Linked_Grid As Boolean, ByVal Linked_Condition As String, ByVal Grd As DataGridView, ByVal ClipBoardId As Integer, ByVal Item_Code As Integer)

        Dim cmd As New MySqlCommand 'declaration of command
        ' A timeout of zero makes the command wait with no time limit.
        cmd.CommandTimeout = 0
        Dim ds4 As New DataSet 'declaration of dataset
        Dim da4 As New MySqlDataAdapter 'declaration of data adapter

        ' The current cell is released before the rows are dropped, so the grid does not hold a
        ' current cell in a row that is being removed.
        Grd.CurrentCell = Nothing
        Grd.RowCount = 0

        Dim D As Integer = 0
        Dim DcOrGrn As String = ""
        ' An item code overrides every other filter and picks that item's lines from all vouchers.
        ' In the cross-check query, company and fiscal year still narrow the result.
        If Item_Code <> 0 Then
            DcOrGrn = " and saletax_d.item_id=" & Item_Code
        Else

            If Linked_Grid Then
                ' Linked mode takes lines of the configured source voucher types. It narrows them
                ' to one header when SaleTaxM_Id is non-zero, and to the customer picked in
                ' SlcMultiCombo_Customer when DetailLinked_WithCustomer is non-zero. The caller's
                ' extra condition is added last.
                DcOrGrn = IIf(SaleTaxM_Id = 0, "", " and saletax_m.saletaxm_id=" & SaleTaxM_Id) & " and (saletax_m.VoucherType_Id in (" & DetailLinked_VoucherTypeId & ")) " & IIf(DetailLinked_WithCustomer = 0, "", " AND (saletax_m.customer_id = " & Common.MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & ") ") & Linked_Condition

            ElseIf Not Linked_Grid Then
                If ClipBoardId = 0 And Not RowPosition = -1 Then
                    ' RowPosition indexes the DefaultView of ds_saletax, so it follows that view's
                    ' current sort and filter, not the raw table order.
                    D = ds_saletax.Tables(0).DefaultView.Item(RowPosition).Item("saletaxm_id")
                    DcOrGrn = " and saletax_d.saletaxm_id=" & D
                Else
                    ' A clipboard id loads that voucher's lines. With ClipBoardId 0 and
                    ' RowPosition -1, this filters on header id 0.
                    D = ClipBoardId
                    DcOrGrn = " and saletax_d.saletaxm_id=" & D
                End If
            End If
        End If

        Dim SQL As String
        SQL = ""

        ' The cross-check setting is compared as the text "0" because it holds a list of voucher
        ' type ids that the other query drops into an IN clause.
        If DetailLinked_crosscheck_vouchertypeid = "0" Then
            ' With no cross-check voucher types, the balance comes from joining child lines whose
            ' DcD_id points at this line and grouping by saletaxd_id. The GROUP BY keeps one row
            ' per line however many children it has. Example: qty 10 with children of 3 and 2
            ' gives 10 - 5 = 5 in the line's own unit. Rate, carry and zakat units are
            ' outer-joined, so lines without them still load.
            SQL = "SELECT saletax_d.*,saletax_m.* " & _
               ",LocationFrom.customertype_name as LocationD_Name " & _
               ",items_unit.Weight " & _
               ",items.item_name ,items.display_id as ItemDisplay_Id " & _
               ",items_unit.uom_name " & _
               ",items_unit.packing " & _
               ",func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier " & _
                ",items_CarryUnit.uom_name as UomCarry_Name " & _
                ",items_ZakatUnit.uom_name as UomZakat_Name " & _
                ",items_RateUnit.uom_name as UomRate_Name " & _
               ",func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " & _
               IIf(Linked_Grid, ",saletax_d_1.DcD_id " & _
               ",(abs(saletax_d.Qty) - sum(abs(ifnull(saletax_d_1.qty, 0)))) AS LinkedBalQty ", "") & _
               IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") & _
               IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") & _
               "FROM " & _
               "saletax_d " & _
               "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
               IIf(Size_Visible = 0, "", "INNER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") & _
               IIf(color_visible = 0, "", "INNER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") & _
               "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " & _
               "INNER Join items ON (saletax_d.item_id = items.item_id) " & _
               "INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) " & _
               "left outer Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " & _
               "left outer Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " & _
               "left outer Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " & _
               "left outer Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " & _
               "" & _
               IIf(Linked_Grid, "LEFT OUTER JOIN saletax_d saletax_d_1 ON saletax_d.saletaxd_id = saletax_d_1.DcD_id " & _
               "LEFT OUTER JOIN saletax_m saletax_m_1 ON saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id", "") & _
               " where true " & DcOrGrn & IIf(Linked_Grid, " GROUP BY saletax_d.saletaxd_id ", "") & _
               " order by saletax_m.display_id, saletax_d.seq_id"


        Else
            ' With cross-check voucher types set, a correlated subquery sums only child lines
            ' whose headers are of those types and in the current company and fiscal year. The
            ' WHERE clause repeats it and keeps only non-zero balances, in normal and linked mode
            ' alike. Unit tables are inner-joined, so a line lacking a rate, carry or zakat unit
            ' is dropped. Example: qty 10 with children of 4 in a cross-check type and 6 in
            ' another type gives 10 - 4 = 6.
            SQL = "SELECT saletax_d.*,saletax_m.* " & _
               ",LocationFrom.customertype_name as LocationD_Name " & _
               ",items_unit.Weight " & _
               ",items_unit.packing " & _
               ",items.item_name ,items.display_id as ItemDisplay_Id " & _
               ",items_unit.uom_name " & _
               ",items_unit.packing " & _
               ",func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier" & _
               ",items_RateUnit.uom_name as UomRate_Name " & _
               ",items_CarryUnit.uom_name as UomCarry_Name " & _
               ",items_ZakatUnit.uom_name as UomZakat_Name " & _
               ",func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " & _
               ",(abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & " ) as LinkedBalQty" & _
               IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") & _
               IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") & _
               " FROM " & _
               " saletax_d " & _
               "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
               "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " & _
               "INNER Join items ON (saletax_d.item_id = items.item_id) " & _
               "INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) " & _
               "" & _
               "INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " & _
               "INNER Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " & _
               "INNER Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " & _
               "INNER Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " & _
               IIf(Size_Visible = 0, "", "INNER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") & _
               IIf(color_visible = 0, "", "INNER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") & _
               " where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_id & "" & DcOrGrn & " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0) from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ") and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & "))<>0 " & _
               " order by saletax_m.display_id, saletax_d.seq_id"

        End If

        ' The command is rebuilt on the shared conn, so the timeout is set again on the new
        ' object.
        cmd = New MySqlCommand(SQL, conn)
        cmd.CommandTimeout = 0
        da4.SelectCommand = cmd

        ds4.Reset() 'reset the dataset
        ' All later reads go through Tables(0), the table named saletax_d that this fill creates.
        da4.Fill(ds4, "saletax_d") 'fill the dataset with the values of the dataadapter (which is derived from the query)

        Dim i As Integer
        ' Each pass handles one fetched line, in voucher number then seq_id order. A pass may run
        ' several lookup queries of its own, so large loads cost one round trip per lookup per
        ' line.
        For i = 0 To ds4.Tables(0).Rows.Count - 1 'loop start postion indicator is 0 

            With ds4.Tables(0).Rows(i)

                If Linked_Grid Then
                    ' In the grouped query a line with no children has a balance equal to its own
                    ' qty, so only fully drawn-down lines reach zero and are skipped here. The
                    ' cross-check query has already removed them.
                    If .Item("LinkedBalQty") = 0 Then
                        Continue For
                    End If
                End If

                ' These starting values come from the stored line. Linked mode may replace them
                ' with the item lookup or an ancestor line below.
                Dim unit_id = .Item("unit_id") 'unit id holder 
                Dim weight = .Item("weight") 'weight holder 
                Dim barcode = .Item("scancode") 'barcode holder 
                Dim item_id = .Item("item_id")
                Dim LItemId = .Item("ItemDisplay_Id")
                Dim itemname = .Item("item_name")
                ' Figures are read as absolute values, so return lines stored with negative
                ' numbers display and compute as positive ones.
                Dim rate = Abs(.Item("rate"))
                Dim cost = Abs(.Item("cost"))
                Dim MaxRate = Abs(.Item("MaxRate"))
                Dim MinRate = Abs(.Item("MinRate"))
                Dim Disc_Percent = Abs(.Item("Disc_Percent"))
                Dim Disc2_Percent = Abs(.Item("Disc2_Percent"))
                Dim Tax_Percent = Abs(.Item("Tax_Percent"))
                Dim Tax_Count = Abs(.Item("Tax_Count"))
                Dim Tax_Weight = Abs(.Item("Tax_Weight"))
                Dim Tax2_Percent = Abs(.Item("Tax2_Percent"))
                Dim Wht1_Percent = Abs(.Item("Wht1_percent"))
                ' Computed values start at Dec0 and are replaced in whichever branch runs below.
                Dim Disc_Value = Dec0
                Dim Disc2_Value = Dec0
                Dim Tax_Value = Dec0
                Dim Tax2_Value = Dec0
                Dim Wht1_Value = Dec0

                If Linked_Grid Then

                    Dim DcD As iDetail

                    ' For linked lines the item is looked up again through Item_Detail, using this
                    ' line's scancode, serial, attributes and unit. The result replaces unit,
                    ' weight, barcode, item id and name, while the item's local display id still
                    ' comes from the row.
                    DcD = Item_Detail(Me, Item_VoucherTypeId, SlcMultiCombo_Customer.MyId, .Item("scancode"), .Item("item_id"), .Item("serial"), .Item("attrib1"), .Item("attrib2"), .Item("attrib3"), .Item("attrib4"), .Item("attrib5"), Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, Convert.ToInt64(.Item("unit_id")), False)
                    unit_id = DcD.Units_id
                    weight = DcD.Weight
                    barcode = DcD.barcode
                    item_id = DcD.item_id
                    itemname = DcD.item_name

                    ' A positive loop count takes prices from an earlier line in the DcD_id chain
                    ' instead of the item lookup. Count 1 reads the line this row was linked from.
                    ' Count 3 reads that line and then makes two more hops, each following the
                    ' fetched line's own DcD_id.
                    If RateTaxDisc_NumberOfLoops > 0 Then
                        Dim MainDcD_Id = .Item("DcD_Id")
                        Dim DcDRow As DataSet = Nothing
                        If RateTaxDisc_NumberOfLoops > 1 Then
                            ' Both branches fetch the same first parent; the loop below makes the
                            ' extra hops.
                            DcDRow = MyDataSet("select saletaxd_id, rate, MaxRate,MinRate,disc_percent,disc2_percent, tax_percent, tax2_percent, Wht1_percent,DcD_id  from saletax_d where saletaxd_id=" & MainDcD_Id, "saletax_d")
                        ElseIf RateTaxDisc_NumberOfLoops = 1 Then
                            DcDRow = MyDataSet("select saletaxd_id, rate, MaxRate,MinRate,disc_percent,disc2_percent, tax_percent, tax2_percent, Wht1_percent,DcD_id  from saletax_d where saletaxd_id=" & MainDcD_Id, "saletax_d")
                        End If
                        For cnt = 2 To RateTaxDisc_NumberOfLoops
                            DcDRow = MyDataSet("select saletaxd_id, rate, MaxRate,MinRate,disc_percent,disc2_percent, tax_percent, tax2_percent, Wht1_percent,DcD_id  from saletax_d where saletaxd_id=" & DcDRow.Tables(0).Rows(0)("dcd_id"), "saletax_d")
                        Next

                        ' When the final line is found, Tax_Count and Tax_Weight are not in its
                        ' select, so this row's own values stay. When it is not found, every rate,
                        ' discount and tax figure becomes zero.
                        If DcDRow.Tables(0).Rows.Count > 0 Then
                            rate = DcDRow.Tables(0).Rows(0)("Rate")
                            MaxRate = DcDRow.Tables(0).Rows(0)("MaxRate")
                            MinRate = DcDRow.Tables(0).Rows(0)("MinRate")
                            Disc_Percent = DcDRow.Tables(0).Rows(0)("Disc_Percent")
                            Disc2_Percent = DcDRow.Tables(0).Rows(0)("Disc2_Percent")
                            Tax_Percent = DcDRow.Tables(0).Rows(0)("Tax_Percent")
                            Tax2_Percent = DcDRow.Tables(0).Rows(0)("Tax2_Percent")
                            Wht1_Percent = DcDRow.Tables(0).Rows(0)("Wht1_Percent")
                        Else
                            rate = 0
                            MaxRate = 0
                            MinRate = 0
                            Disc_Percent = 0
                            Disc2_Percent = 0
                            Tax_Percent = 0
                            Tax_Count = 0
                            Tax_Weight = 0
                            Tax2_Percent = 0
                            Wht1_Percent = 0
                        End If
                    Else
                        ' Count zero uses the item's current prices from the lookup: discounted
                        ' price as rate, retail price as max and minimum selling price as min.
                        rate = DcD.discounted_price
                        MaxRate = DcD.retail_price
                        MinRate = DcD.MinSelling_price
                        Disc_Percent = DcD.DiscPercent
                        Disc2_Percent = DcD.Disc2Percent

                        Tax_Percent = DcD.TaxPercent
                        ' The tax method override runs only when some tax column is shown. It then
                        ' sends Tax_Multiplier into the one field matching the method, and the
                        ' other two keep their earlier values.
                        If (TaxColumnVisible = 1 Or Tax2_visible = 1 Or WHT1_visible = 1) Then
                            Select Case DcD.TaxMethod_Id
                                Case TaxMethodEnum.PercentTax
                                    Tax_Percent = DcD.Tax_Multiplier
                                Case TaxMethodEnum.WeightTax
                                    Tax_Weight = DcD.Tax_Multiplier
                                Case TaxMethodEnum.CountTax
                                    Tax_Count = DcD.Tax_Multiplier
                            End Select
                        End If

                        Tax2_Percent = DcD.Tax2Percent
                        Wht1_Percent = DcD.Wht1Percent
                    End If
                End If

                Dim Amount = Dec0
                Dim WeightMAXAmount As Decimal = Dec0
                Dim WeightMINAmount As Decimal = Dec0

                If Not Linked_Grid Then

                    ' Quantity becomes pieces through multiplier and is priced per rate unit by
                    ' dividing by multiplier_rate. Example: 2 cartons of 12 at a max rate of 10
                    ' per piece (multiplier_rate 1) with Qty2 1 gives 2 x 12 x 10 = 240.
                    WeightMAXAmount = (Abs(.Item("qty")) * .Item("multiplier")) * (MaxRate / .Item("multiplier_rate"))
                    WeightMAXAmount = WeightMAXAmount * Abs(.Item("Qty2"))

                    WeightMINAmount = (Abs(.Item("qty")) * .Item("multiplier")) * (MinRate / .Item("multiplier_rate"))
                    WeightMINAmount = WeightMINAmount * Abs(.Item("Qty2"))

                ElseIf Linked_Grid Then

                    ' Linked mode prices only the open balance, not the original qty.
                    WeightMAXAmount = (Abs(.Item("LinkedBalqty")) * .Item("multiplier")) * (MaxRate / .Item("multiplier_rate"))
                    WeightMAXAmount = WeightMAXAmount * Abs(.Item("Qty2"))

                    WeightMINAmount = (Abs(.Item("LinkedBalqty")) * .Item("multiplier")) * (MinRate / .Item("multiplier_rate"))
                    WeightMINAmount = WeightMINAmount * Abs(.Item("Qty2"))

                End If


                If Not Linked_Grid Then
                    ' Only Qty_type 1 lines get an amount. For other types Amount stays at Dec0,
                    ' and every percentage value taken from it below follows from that.
                    If .Item("Qty_type") = 1 Then
                        Amount = (Abs(.Item("qty")) * .Item("multiplier")) * (rate / .Item("multiplier_rate"))

                    End If
                    If .Item("Qty_type") = 1 Then
                        ' Qty2 and ExchangeRate scale the amount; the Forex column divides both
                        ' out again.
                        Amount = Abs(Amount) * Abs(.Item("Qty2"))
                        Amount = Abs(Amount) * .Item("ExchangeRate")

                    End If
                ElseIf Linked_Grid Then
                    If .Item("Qty_type") = 1 Then
                        Amount = ((Abs(.Item("LinkedBalqty")) * .Item("multiplier")) * (rate / .Item("multiplier_rate")))

                    End If
                    If .Item("Qty_type") = 1 Then
                        Amount = Abs(Amount) * Abs(.Item("Qty2"))
                        Amount = Abs(Amount) * .Item("ExchangeRate")

                    End If
                End If

                If .Item("Qty_type") = 1 Then
                    ' Trade offer, distributor and sole discounts are flat deductions taken before
                    ' any percentage discount.
                    Amount = Abs(Amount) - Abs(.Item("tradeoffer"))
                    Amount = Abs(Amount) - Abs(.Item("DistDiscount"))
                    Amount = Abs(Amount) - Abs(.Item("SoleDiscount"))
                End If

                If Linked_Grid Then

                    ' Linked lines recompute every value from the percentages. Both discounts are
                    ' taken on the same pre-discount amount, tax on the discounted amount plus the
                    ' weight share and flat count, and withholding on the taxed total. Example:
                    ' 1000 less disc 10% = 100 and disc2 5% = 50 leaves 850. Tax 17% = 144.5 and
                    ' tax2 3% = 25.5 give 1020, and WHT 1% = 10.2 gives 1030.2.
                    Disc_Value = Abs((Amount * Disc_Percent) / 100)
                    Disc2_Value = Abs((Amount * Disc2_Percent) / 100)
                    If .Item("Qty_type") = 1 Then
                        Amount = Abs(Amount) - Abs(Disc_Value)
                        Amount = Abs(Amount) - Abs(Disc2_Value)
                    End If
                    ' Tax_Weight is applied to WeightMAXAmount, the max-rate value of the balance,
                    ' not to the discounted amount.
                    Tax_Value = Abs((Amount * Tax_Percent) / 100) + Abs((WeightMAXAmount * Tax_Weight) / 100) + Abs(Tax_Count)

                    Tax2_Value = Abs((Amount * Tax2_Percent) / 100)
                    If .Item("Qty_type") = 1 Then
                        Amount = Abs(Amount) + Abs(Tax_Value) + Abs(Tax2_Value)
                    End If

                    Wht1_Value = Abs((Amount * Wht1_Percent) / 100)
                    If .Item("Qty_type") = 1 Then
                        Amount = Abs(Amount) + Abs(Wht1_Value)
                    End If
                Else
                    ' Saved lines reuse stored values. The displayed tax value is the sum of the
                    ' stored percent, weight and count parts.
                    Disc_Value = Abs(.Item("disc_value"))
                    Disc2_Value = Abs(.Item("disc2_value"))
                    Tax_Value = Abs(.Item("tax_value"))
                    Tax_Value += Abs(.Item("tax_weight"))
                    Tax_Value += Abs(.Item("tax_count"))

                    Tax2_Value = Abs(.Item("tax2_value"))
                    If .Item("Qty_type") = 1 Then
                        Amount = Abs(Amount) - Abs(Disc_Value)
                        Amount = Abs(Amount) - Abs(Disc2_Value)
                    End If
                    ' The stored tax_value joins the amount only under PercentTax and is left out
                    ' under WeightTax. The weight and count parts are added just below for every
                    ' tax method.
                    If .Item("Qty_type") = 1 And .Item("TaxMethod_Id") = TaxMethodEnum.PercentTax Then
                        Amount = Abs(Amount) + Abs(.Item("tax_value"))
                    ElseIf .Item("Qty_type") = 1 And .Item("TaxMethod_Id") = TaxMethodEnum.WeightTax Then
                        Amount += Dec0 '=> associate with this statement  weight Tax_Value = Abs((Amount*Tax_Percent)/100) + Abs((WeightAmount*Tax_Weight)/100) + Abs(Tax_Count)
                    End If
                    If .Item("Qty_type") = 1 Then
                        Amount = Abs(Amount) + Abs(.Item("tax2_value"))
                        Amount = Abs(Amount) + Abs(.Item("tax_weight"))
                        Amount = Abs(Amount) + Abs(.Item("tax_count"))
                    End If


                    Wht1_Value = Abs(.Item("wht1_value"))
                    If .Item("Qty_type") = 1 Then
                        Amount = Abs(Amount) + Abs(.Item("wht1_value"))
                    End If
                End If

                'ValueAdditionNetAmount
                Dim ValueAdditionNetAmount As Decimal = Dec0
                If Linked_Grid Then
                    ' Weight here is the local weight variable, since VB names ignore case; in
                    ' linked mode it came from the item lookup. Example: a balance of 5 at weight
                    ' 2.5 shows 12.5 in the Weight column.
                    ValueAdditionNetAmount = Abs(.Item("LinkedBalQty") * Weight)
                ElseIf Not Linked_Grid Then
                    ValueAdditionNetAmount = Abs(.Item("qty") * Weight)
                End If


                '****************************End Value Addition***************************

                Dim RowHeight As Integer = 0 'row height indicator is 0

                'declare row
                Dim DGR As New DataGridViewRow 'declare row
                ' CreateCells gives the row one cell per grid column, so cells can be addressed by
                ' column index before the row is added.
                DGR.CreateCells(Grd) 'create cell

                ' Trans # holds the line id, which the landed-cost pass after the loop matches on.
                DGR.Cells(Grd.Columns("Trans #").Index).Value = .Item("saletaxd_id")
                DGR.Cells(Grd.Columns("Temp Trans #").Index).Value = .Item("TempSaletaxd_id")


                If Linked_Grid Then
                    ' Link # and Link Dt show the source voucher's number and date, and only in
                    ' linked mode.
                    DGR.Cells(Grd.Columns("Link #").Index).Value = .Item("display_id")
                    DGR.Cells(Grd.Columns("Link Dt").Index).Value = DateTime.Parse(.Item("Dated")).ToString("MMM dd, yyyy")
                End If

                ' The job link id is always kept, but its readable label is fetched only when the
                ' Job column is shown.
                DGR.Cells(Grd.Columns("Job_SaleTaxD_id").Index).Value = .Item("Job_SaleTaxdId")
                If Job_Visible = 1 Then
                    Dim dsJob As DataSet
                    ' When Job_SaleTaxdId points at no line, the cell is left empty.
                    dsJob = MyDataSet("SELECT concat('Job: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref  " & _
                       " FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & .Item("Job_SaleTaxdId"), "saletax_d")
                    If dsJob.Tables(0).Rows.Count > 0 Then DGR.Cells(Grd.Columns("Job").Index).Value = dsJob.Tables(0).Rows(0)(0)
                    dsJob = Nothing
                Else
                    DGR.Cells(Grd.Columns("Job").Index).Value = ""
                End If

                ' The order link follows the same pattern as the job link.
                DGR.Cells(Grd.Columns("Order_SaleTaxD_id").Index).Value = .Item("Order_SaleTaxdId")
                If Order_Visible = 1 Then
                    Dim dsOrder As DataSet
                    ' Likewise when Order_SaleTaxdId points at no line.
                    dsOrder = MyDataSet("SELECT concat('Order: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref  " & _
                       " FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & .Item("Order_SaleTaxdId"), "saletax_d")
                    If dsOrder.Tables(0).Rows.Count > 0 Then DGR.Cells(Grd.Columns("Order").Index).Value = dsOrder.Tables(0).Rows(0)(0)
                    dsOrder = Nothing
                Else
                    DGR.Cells(Grd.Columns("Order").Index).Value = ""
                End If


                'contract ref
                DGR.Cells(Grd.Columns("Contract_id").Index).Value = .Item("contract_id")

                DGR.Cells(Grd.Columns("QtyIMEI_Id").Index).Value = .Item("QtyIMEI_Id")

                ' The contract label is looked up for every row, whatever the column visibility.
                ' It joins the contract number, date, contracted weight and contracted rate.
                Dim dscont As DataSet = MyDataSet("SELECT concat(Display_Id,' Dt: ', DATE_FORMAT(dated,'%d %b %Y'),' Wt: ',Contracted_Weight,' @ ', Contracted_Rate) as Ref  " & _
           " FROM contract WHERE contract_id = " & .Item("contract_id"), "contract")
                If dscont.Tables(0).Rows.Count > 0 Then
                    DGR.Cells(Grd.Columns("Contract #").Index).Value = dscont.Tables(0).Rows(0).Item("ref")
                End If

                DGR.Cells(Grd.Columns("Group").Index).Value = .Item("grouptag")

                ' The from-location name comes from an inner join, so a line whose location is
                ' missing from customer_type never loads.
                DGR.Cells(Grd.Columns("From Location #").Index).Value = .Item("locationD_id")
                DGR.Cells(Grd.Columns(FromLocationD_Caption).Index).Value = .Item("LocationD_Name")

                DGR.Cells(Grd.Columns("To Location #").Index).Value = .Item("locationDto_id")
                ' The destination name appears only when that customer_type is postable. Otherwise
                ' the name cell stays empty while its id is still shown.
                Dim DS_Begin7 As DataSet = MyDataSet("select customertype_name from customer_type where ispostable=1 and customertype_id=" & .Item("locationDto_id"), "customertype")
                If DS_Begin7.Tables(0).Rows.Count > 0 Then
                    DGR.Cells(Grd.Columns(ToLocationD_Caption).Index).Value = DS_Begin7.Tables(0).Rows(0).Item("customertype_name")
                End If


                ' In linked mode these values come from the item lookup rather than the stored
                ' line.
                DGR.Cells(Grd.Columns("Item #").Index).Value = item_id
                DGR.Cells(Grd.Columns("Item Local #").Index).Value = LItemId
                DGR.Cells(Grd.Columns(Barcode_Caption).Index).Value = barcode
                DGR.Cells(Grd.Columns("Item / Product Name").Index).Value = itemname

                ' Size and colour cells are filled only when their flag is 1, while the query adds
                ' those columns whenever the flag is non-zero.
                If Size_Visible = 1 Then
                    DGR.Cells(Grd.Columns("size_id").Index).Value = .Item("size_id")
                    DGR.Cells(Grd.Columns("size").Index).Value = .Item("size_name")
                End If

                If color_visible = 1 Then
                    DGR.Cells(Grd.Columns("color_id").Index).Value = .Item("color_id")
                    DGR.Cells(Grd.Columns("color").Index).Value = .Item("color_name")
                End If
                DGR.Cells(Grd.Columns(LineRemark_Caption).Index).Value = .Item("Line_Remarks")
                DGR.Cells(Grd.Columns(LineRemark2_Caption).Index).Value = .Item("Line_Remarks2")
                DGR.Cells(Grd.Columns(SerialNumber_Caption).Index).Value = .Item("serial")
                ' attrib1 is shown as "MMM dd, yyyy" when it holds a date, and as stored otherwise.
                Dim Attrib1_Date As DateTime
                If DateTime.TryParse(Convert.ToString(.Item("attrib1")), Attrib1_Date) Then
                    DGR.Cells(Grd.Columns(Attrib1_Caption).Index).Value = Attrib1_Date.ToString("MMM dd, yyyy")
                Else
                    DGR.Cells(Grd.Columns(Attrib1_Caption).Index).Value = .Item("attrib1")
                End If
                DGR.Cells(Grd.Columns(Attrib2_Caption).Index).Value = .Item("attrib2")
                DGR.Cells(Grd.Columns(Attrib3_Caption).Index).Value = .Item("attrib3")
                DGR.Cells(Grd.Columns(Attrib4_Caption).Index).Value = .Item("attrib4")

                DGR.Cells(Grd.Columns(Attrib5_Caption).Index).Value = .Item("attrib5")


                ' Qty2, Qty3 and quantity in hand are shown as stored, without absolute value or
                ' formatting.
                DGR.Cells(Grd.Columns(Qty2_Caption).Index).Value = .Item("Qty2")
                DGR.Cells(Grd.Columns(Qty3_Caption).Index).Value = .Item("Qty3")
                DGR.Cells(Grd.Columns(Qty_Caption & " in Hand").Index).Value = .Item("QtyInHand")

                ' The main quantity cell shows the open balance in linked mode and the stored qty
                ' otherwise.
                DGR.Cells(Grd.Columns(Qty_Caption).Index).Value = MyConvertToCurrency_X(Abs(.Item(IIf(Not Linked_Grid, "Qty", "LinkedBalQty"))), Decimals)

                DGR.Cells(Grd.Columns("QtyUnit_id").Index).Value = .Item("unit_id") 'qty per unit
                DGR.Cells(Grd.Columns(Qty_Caption & " Unit").Index).Value = .Item("uom_name") 'qty per unit
                ' Total Pcs and Stick Count use the stored qty even in linked mode, so they can
                ' exceed the balance shown beside them.
                DGR.Cells(Grd.Columns("Total Pcs").Index).Value = MyConvertToCurrency_X(Abs(.Item("qty") * .Item("multiplier")), Decimals) 'total pcs
                DGR.Cells(Grd.Columns("Stick Count").Index).Value = MyConvertToCurrency_X(Abs(.Item("qty") * .Item("packing")), Decimals)
                DGR.Cells(Grd.Columns("CurrencyRate_id").Index).Value = .Item("RateCurrency_id")
                ' Every row shows the currency now picked in Cmb_Currency, while the line's own
                ' currency id goes in the hidden column above.
                DGR.Cells(Grd.Columns("Curr.").Index).Value = "" + Cmb_Currency.Text

                DGR.Cells(Grd.Columns(RetailPrice_Caption).Index).Value = MyConvertToCurrency_X(Abs(MaxRate), Decimals)
                DGR.Cells(Grd.Columns("Min. Rate").Index).Value = MyConvertToCurrency_X(Abs(MinRate), Decimals)
                DGR.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = MyConvertToCurrency_X(Abs(Rate), Decimals)
                DGR.Cells(Grd.Columns("Cost").Index).Value = MyConvertToCurrency_X(Abs(Cost), Decimals)
                ' Saving per rate unit is max rate minus rate, each taken after formatting.
                ' Example: 12 and 10 give 2.
                DGR.Cells(Grd.Columns("Saving" & vbNewLine & "(C)").Index).Value = MyConvertToCurrency_X(Abs(MaxRate), Decimals) - MyConvertToCurrency_X(Abs(Rate), Decimals)
                DGR.Cells(Grd.Columns("RateUnit_id(C)").Index).Value = .Item("rate_unitid")
                DGR.Cells(Grd.Columns("Rate Unit" & vbNewLine & "(C)").Index).Value = .Item("UomRate_Name")

                ' Carry and zakat are shown without absolute value. Their unit names come from the
                ' unit joins and are null in the grouped query when a line has no such unit.
                DGR.Cells(Grd.Columns(Carry_Caption).Index).Value = MyConvertToCurrency_X(.Item("Carry"), Decimals)
                DGR.Cells(Grd.Columns(Carry_Caption & "_UnitId").Index).Value = .Item("Carry_UnitId")
                DGR.Cells(Grd.Columns(Carry_Caption & " Unit").Index).Value = .Item("UomCarry_Name")
                DGR.Cells(Grd.Columns(Zakat_Caption).Index).Value = MyConvertToCurrency_X(.Item("Zakat"), Decimals)
                DGR.Cells(Grd.Columns(Zakat_Caption & "_UnitId").Index).Value = .Item("Zakat_UnitId")
                DGR.Cells(Grd.Columns(Zakat_Caption & " Unit").Index).Value = .Item("UomZakat_Name")
                DGR.Cells(Grd.Columns("TaxMethod_Id").Index).Value = .Item("TaxMethod_Id")
                ' The min and max value amounts are stored unformatted, unlike the cells around
                ' them.
                DGR.Cells(Grd.Columns("AmountMin").Index).Value = Abs(WeightMINAmount)
                DGR.Cells(Grd.Columns("AmountMax").Index).Value = Abs(WeightMAXAmount)
                DGR.Cells(Grd.Columns("Transport").Index).Value = MyConvertToCurrency_X(Abs(.Item("Transportation_rationalized")), Decimals)
                DGR.Cells(Grd.Columns("Trade Offer").Index).Value = MyConvertToCurrency_X(Abs(.Item("tradeoffer")), Decimals)
                DGR.Cells(Grd.Columns("Dist. Disc.").Index).Value = MyConvertToCurrency_X(Abs(.Item("DistDiscount")), Decimals)
                DGR.Cells(Grd.Columns("Sole Disc.").Index).Value = MyConvertToCurrency_X(Abs(.Item("SoleDiscount")), Decimals)
                DGR.Cells(Grd.Columns("Disc.%").Index).Value = MyConvertToCurrency_X(Abs(Disc_Percent), Decimals)
                DGR.Cells(Grd.Columns("Disc. Value").Index).Value = MyConvertToCurrency_X(Abs(Disc_Value), Decimals)
                DGR.Cells(Grd.Columns("Disc2.%").Index).Value = MyConvertToCurrency_X(Abs(Disc2_Percent), Decimals)
                DGR.Cells(Grd.Columns("Disc2. Value").Index).Value = MyConvertToCurrency_X(Abs(Disc2_Value), Decimals)
                DGR.Cells(Grd.Columns(Tax_Caption & " %").Index).Value = MyConvertToCurrency_X(Abs(Tax_Percent), Decimals)
                DGR.Cells(Grd.Columns(Tax_Caption & " / Weight").Index).Value = MyConvertToCurrency_X(Abs(Tax_Weight), Decimals)
                DGR.Cells(Grd.Columns(Tax_Caption & " / Count").Index).Value = MyConvertToCurrency_X(Abs(Tax_Count), Decimals)
                DGR.Cells(Grd.Columns(Tax_Caption & " Value").Index).Value = MyConvertToCurrency_X(Abs(Tax_Value), Decimals)
                DGR.Cells(Grd.Columns(Tax2_Caption & " %").Index).Value = MyConvertToCurrency_X(Abs(Tax2_Percent), Decimals)
                DGR.Cells(Grd.Columns(Tax2_Caption & " Value").Index).Value = MyConvertToCurrency_X(Abs(Tax2_Value), Decimals)
                DGR.Cells(Grd.Columns(WHT1_Caption & " %").Index).Value = MyConvertToCurrency_X(Abs(Wht1_Percent), Decimals)
                DGR.Cells(Grd.Columns(WHT1_Caption & " Value").Index).Value = MyConvertToCurrency_X(Abs(Wht1_Value), Decimals)


                ' Only a zero qty (the balance in the linked grid) is guarded, so multiplier must
                ' be non-zero. Example: 240 / (2 x 12) = 10 a piece.
                If Abs(.Item(IIf(Not Linked_Grid, "Qty", "LinkedBalQty"))) = 0 Then
                    DGR.Cells(Grd.Columns("Rate/Pc").Index).Value = 0
                Else

                    DGR.Cells(Grd.Columns("Rate/Pc").Index).Value = MyConvertToCurrency_X(Abs(Amount) / (Abs(.Item(IIf(Not Linked_Grid, "Qty", "LinkedBalQty"))) * .Item("multiplier")), Decimals)
                End If
                DGR.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency_X(Abs(Amount), Decimals)
                ' The forex amount divides out Qty2 and ExchangeRate. Example: an amount of 2400
                ' with Qty2 1 and rate 10 gives 240.
                DGR.Cells(Grd.Columns("Amount" & vbNewLine & "(Forex)").Index).Value = MyConvertToCurrency_X((Abs(Amount) / Abs(.Item("Qty2"))) / .Item("ExchangeRate"), Decimals)
                ' Cost amount uses the stored qty and cost per rate unit, with no discount, tax or
                ' Qty_type rule. Example: 2 x 12 pieces at a cost of 8 gives 192.
                DGR.Cells(Grd.Columns("Cost Amount").Index).Value = MyConvertToCurrency_X(Abs(((Abs(.Item("qty")) * .Item("multiplier")) * (Abs(.Item("cost")) / .Item("multiplier_rate")))), Decimals)



                'show linked dc no in detail

                Dim dsSaleTax_D As DataSet = MyDataSet("SELECT ifnull(saletax_m.Display_Id,0) FROM saletax_m INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id WHERE (saletax_d.saletaxd_id= " & .Item("DcD_id") & ")", "saletax_m")
                ' Linked with shows the voucher number that owns the parent line named by DcD_id,
                ' or 0 when there is none.
                If dsSaleTax_D.Tables(0).Rows.Count > 0 Then
                    DGR.Cells(Grd.Columns("Linked with").Index).Value = dsSaleTax_D.Tables(0).Rows(0)(0)
                Else
                    DGR.Cells(Grd.Columns("Linked with").Index).Value = 0
                End If

                DGR.Cells(Grd.Columns("DC").Index).Value = .Item("DcD_id")
                DGR.Cells(Grd.Columns("S.No.").Index).Value = .Item("seq_id")
                DGR.Cells(Grd.Columns("Weight").Index).Value = MyConvertToCurrency_X(Abs(ValueAdditionNetAmount), Decimals)

                ' Commission, shipping and IBFT figures are copied raw from the line, with neither
                ' formatting nor absolute value.
                DGR.Cells(Grd.Columns("Comm.%").Index).Value = .Item("commission_percent")
                DGR.Cells(Grd.Columns("Comm. Value").Index).Value = .Item("commission_value")
                DGR.Cells(Grd.Columns("Total after Comm.").Index).Value = .Item("TotalAfter_Commission")
                DGR.Cells(Grd.Columns("Shp/Chg").Index).Value = .Item("Shipping_Charges")
                DGR.Cells(Grd.Columns("GST/Shp %").Index).Value = .Item("GstShipping_Percent")
                DGR.Cells(Grd.Columns("GST/Shp Value").Index).Value = .Item("GstShipping_Value")
                DGR.Cells(Grd.Columns("Total After GST/Shp.").Index).Value = .Item("TotalAfter_ShippingGST")
                DGR.Cells(Grd.Columns("IBFT %").Index).Value = .Item("IBFT_percent")
                DGR.Cells(Grd.Columns("IBFT Value").Index).Value = .Item("IBFT_value")
                DGR.Cells(Grd.Columns("Total after IBFT.").Index).Value = .Item("TotalAfter_Ibft")

                ' When both size and colour are shown, loaded lines are flagged Inserted instead
                ' of Original.
                If Size_Visible = 1 And color_visible = 1 Then
                    DGR.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Inserted
                Else
                    DGR.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
                End If


                Dim TransType As String = ""
                ' Trans_Type 1, 2 and 3 map to Normal, Return and Exchange; any other value leaves
                ' Type blank.
                Select Case .Item("Trans_Type")
                    Case 1
                        TransType = "Normal"
                    Case 2
                        TransType = "Return"
                    Case 3
                        TransType = "Exchange"
                End Select
                'showing Type column in detail grid

                DGR.Cells(Grd.Columns("Type").Index).Value = TransType
                Dim Qty_Type As String = ""
                ' Qty types other than Commercial and FOC leave the cell blank.
                Select Case .Item("Qty_Type")
                    Case Common.DcdQty_Type.Commercial
                        Qty_Type = "Commercial"
                    Case Common.DcdQty_Type.FOC
                        Qty_Type = "FOC"
                End Select

                DGR.Cells(Grd.Columns("Qty. Type").Index).Value = Qty_Type

                ' Load type 2 shows the value addition saved on the line. Type 1 is computed after
                ' the loop from the landed-cost view.
                If ValueAdditionDataLoad_TypeId = 2 Then
                    DGR.Cells(Grd.Columns("Value Added").Index).Value = MyConvertToCurrency_X(.Item("ValueAdded"), Decimals)
                    DGR.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = MyConvertToCurrency_X(.Item("RateAfterValueAddition"), Decimals)
                    'Cost before and after value addition
                    DGR.Cells(Grd.Columns("Amount after Value Addition").Index).Value = MyConvertToCurrency_X(.Item("AmountAfterValueAddition"), Decimals)
                End If

                ' Rows are added one at a time in query order; lines skipped for a zero balance
                ' add nothing.
                Grd.Rows.Add(DGR) 'add datagrid row

            End With


        Next

        'amount before and after value addition
        If ValueAddition_Visible = 1 And RateColumnVisible = 1 Then
            ' Load type 1 runs only when both value addition and rate columns are shown. It reads
            ' landed-cost rows for the voucher in Txt_Id, so grid lines from other vouchers, as in
            ' linked or item mode, find no match.
            If ValueAdditionDataLoad_TypeId = 1 Then
                'get detail data which is linked with LandCostExpense m/d
                Dim ds As DataSet = MyDataSet("select * from qry_saletax_landedcost where saletaxm_id=" & Common.MyConvertToDecimal(Txt_Id.Text), "qry_saletax_landedcost")
                If ds.Tables(0).Rows.Count > 0 Then
                    'detail loop starts
                    For i1 As Integer = 0 To Grd.Rows.Count - 1
                        Dim dg As DataGridViewRow = Grd.Rows(i1)
                        ' The view is filtered to this line's id, then cleared after each row so
                        ' the next filter starts from the whole table.
                        ds.Tables(0).DefaultView.RowFilter = "saletaxd_id=" & dg.Cells("Trans #").Value
                        If ds.Tables(0).DefaultView.Count > 0 Then
                            dg.Cells(Grd.Columns("Value Added").Index).Value = MyConvertToCurrency_X(Abs(ds.Tables(0).DefaultView(0).Item("ValueAddition_Rationalized")), Decimals)
                            dg.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = MyConvertToCurrency_X(Abs(ds.Tables(0).DefaultView(0).Item("LandedCostCarton")), Decimals)
                            ' Amount after value addition is the added value plus the grid's
                            ' amount. Example: 50 added to 1000 gives 1050.
                            dg.Cells(Grd.Columns("Amount after Value Addition").Index).Value = MyConvertToCurrency_X(MyConvertToDecimal(dg.Cells("Value Added").Value) + MyConvertToDecimal(dg.Cells("Amount").Value), Decimals)
                        Else
                            ' Lines with no landed-cost row show zero value added and keep their
                            ' unchanged amount.
                            dg.Cells(Grd.Columns("Value Added").Index).Value = 0
                            dg.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = 0
                            dg.Cells(Grd.Columns("Amount after Value Addition").Index).Value = dg.Cells("Amount").Value
                        End If
                        ds.Tables(0).DefaultView.RowFilter = ""
                        dg = Nothing
                    Next
                    'detail loop ends
                End If

            End If
        End If

        ' Sizing and styling run after all rows exist, so widths fit the loaded content.
        Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        ' The picture list is rebuilt for the voucher in Txt_Id, whichever Grd was passed. It is
        ' ordered by picture id, and each row carries the stored and original file names.
        Grd_Pics.RowCount = 0
        Dim ds2 As DataSet = MyDataSet("SELECT * from saletaxm_pic " & _
        " WHERE saletaxm_id = " & Common.MyConvertToDecimal(Txt_Id.Text) & " ORDER BY saletaxmpic_id", "saletaxm_pic")

        For i = 0 To ds2.Tables(0).Rows.Count - 1
            With ds2.Tables(0).Rows(i)
                Grd_Pics.Rows.Add(.Item("saletaxmpic_id"), .Item("pic_filename"), .Item("original_filename"))
            End With
        Next
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub


End Class
