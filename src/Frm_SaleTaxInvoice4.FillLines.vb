' Loads the detail lines of one or more saletax vouchers from MySQL into a DataGridView and works
' out each line's amount, cost, weight and discount and tax figures. Fill_Detail first builds a
' filter from an item code, a linked-grid flag, a master id, a row of ds_saletax or a clipboard
' id. It then picks one of two queries by DetailLinked_crosscheck_vouchertypeid and builds one
' grid row per result row, running a small lookup query for each caption column. In linked mode
' the remaining balance quantity replaces the stored quantity, and rates come from an earlier line
' in the DcD_id chain or from Item_Detail. After the loop it fills landed-cost columns, loads the
' picture grid for the id in Txt_Id and calls fill_Detail_Jobs.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Grd from scratch on each call. A nonzero Item_Code takes priority over every other
    ''' filter. Linked_Grid switches to balance mode, and Linked_Condition is raw SQL that is
    ''' appended only in that mode. RowPosition indexes the current DefaultView of ds_saletax, and
    ''' -1 means no row. Every Grd.Columns("...") lookup below needs a column with exactly that
    ''' name, including the names built from caption variables such as job_caption and Qty_Caption.
    ''' </summary>
    Public Sub Fill_Detail(ByVal SaleTaxM_Id As Long, ByVal RowPosition As Long, ByVal Display_Id As Integer, _
                           ByVal Linked_Grid As Boolean, ByVal Linked_Condition As String, ByVal Grd As DataGridView, ByVal ClipBoardId As Long, ByVal Item_Code As Long)
        Dim Cmd As New MySqlCommand
        Dim Da As MySqlDataAdapter
        Dim I As Integer
        Dim qry As String
        Dim ZeroId As Integer
        Dim ds_QL As DataSet
        Dim ds_image As DataSet
        Dim Ds_Contract As DataSet
        Dim Ds_Item As DataSet
        Dim Ds_Tag As DataSet
        Dim Ds_Location As DataSet
        Dim DiscOnRate1 As Decimal
        ''' ''''''''''''''''''''''''''''''''''''''''''''' Initaalizations
        Cmd.CommandTimeout = 0
        ds_QL = New DataSet
        Da = New MySqlDataAdapter
        ' The current cell is released before RowCount is set to 0, so no old row stays selected
        ' while the grid is emptied.
        Grd.CurrentCell = Nothing
        Grd.RowCount = 0
        ''' End Initaalizations
        ''' ''''''''''''''''''''''''''''''''''''''''''''

        ZeroId = 0
        ' Every piece of the filter begins with " and", so it can follow either "where true" or
        ' the company and fiscal-year condition in the queries below. An empty string means no
        ' extra filter.
        Dim Condition_Str As String = ""


        '*******************************************************

        If Item_Code <> 0 Then
            ' An item filter matches that item's lines across every voucher the query can reach.
            ' It ignores Linked_Grid, the master id, RowPosition and ClipBoardId.
            Condition_Str = " and saletax_d.item_id=" & Item_Code
        Else
            If Linked_Grid = True Then
                ' Linked mode restricts to the master id only when one is given, and always to the
                ' voucher types in DetailLinked_VoucherTypeId. It adds the customer from the combo
                ' only when DetailLinked_WithCustomer is nonzero, then appends Linked_Condition.
                ' For example, id 0, types "5,7", WithCustomer 1 and customer 12 give " and
                ' (saletax_m.VoucherType_Id in (5,7))  AND (saletax_m.customer_id = 12) " followed
                ' by Linked_Condition.
                Condition_Str = IIf(SaleTaxM_Id = 0, "", " and saletax_m.saletaxm_id=" & SaleTaxM_Id) & " and (saletax_m.VoucherType_Id in (" & DetailLinked_VoucherTypeId & ")) " _
                        & IIf(DetailLinked_WithCustomer = 0, "", " AND (saletax_m.customer_id = " & MyConvertToDecimal(SlcMultiCombo_Customer.MyId) & ") ") & Linked_Condition
            Else
                ' This test repeats the outer Else, so it is true whenever this branch runs.
                If Linked_Grid = False Then
                    If SaleTaxM_Id <> 0 Then
                        ' A given master id selects that voucher's lines directly.
                        Condition_Str = " and saletax_d.saletaxm_id=" & SaleTaxM_Id
                    Else
                        ' Without a master id, the id comes from the ds_saletax row at RowPosition
                        ' in its sorted and filtered view when no clipboard id is set. Otherwise
                        ' ClipBoardId is used.
                        If ClipBoardId = 0 And RowPosition <> -1 Then
                            ' DefaultView indexing follows the view's current sort and filter, so
                            ' RowPosition must be an index in that view and not in the underlying
                            ' table.
                            ZeroId = ds_saletax.Tables(0).DefaultView(RowPosition).Item("saletaxm_id")
                            Condition_Str = " and saletax_d.saletaxm_id=" & ZeroId
                        Else
                            ' This branch also runs when both ClipBoardId is 0 and RowPosition is
                            ' -1, which gives the filter saletaxm_id=0.
                            ZeroId = ClipBoardId
                            Condition_Str = " and saletax_d.saletaxm_id=" & ZeroId
                        End If
                    End If

                End If
            End If

        End If

        qry = ""

        ' The first query applies to an empty or "0" cross-check list. It has no company or
        ' fiscal-year filter, and it uses left joins for units, size and colour, so lines missing
        ' those keep their row. In linked mode it self-joins every line whose DcD_id points at
        ' this line and groups per line, so LinkedBalQty = |Qty| minus the sum of |qty| of those
        ' children. For example, 100 minus (30 + 20) gives 50.
        If (DetailLinked_crosscheck_vouchertypeid = "0" Or DetailLinked_crosscheck_vouchertypeid = "") Then
            ' In non-linked mode this query returns no LinkedBalQty column, so the loop reads that
            ' column only when Linked_Grid is true.
            qry = "SELECT saletax_d.*,saletax_m.*" _
                    & " ,LocationFrom.customertype_name as LocationD_Name" _
                    & " ,items_unit.Weight" _
                    & " ,items.item_name ,items.display_id as ItemDisplay_Id" _
                    & " ,items_unit.uom_name" _
                    & " ,items_unit.packing" _
                    & " ,func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier" _
                    & " ,items_CarryUnit.uom_name as UomCarry_Name" _
                    & " ,items_ZakatUnit.uom_name as UomZakat_Name" _
                    & " ,items_RateUnit.uom_name as UomRate_Name " _
                    & IIf(DiscOnRate_Visible = 0, "", ",items_DiscUnit.uom_name as UomDisc_Name ") _
                    & ",func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " _
                    & IIf(DiscOnRate_Visible = 0, "", ",func_itemMultiplier(saletax_d.item_id, saletax_d.DiscOnRate_unitid) as multiplier_disc ") _
                    & IIf(Linked_Grid, ",saletax_d_1.DcD_id " _
                    & ",(abs(saletax_d.Qty) - sum(abs(ifnull(saletax_d_1.qty, 0)))) AS LinkedBalQty ", "") _
                    & IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") _
                    & IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") _
                    & "FROM " & "saletax_d " _
                    & "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " _
                    & IIf(Size_Visible = 0, "", "LEFT OUTER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") _
                    & IIf(color_visible = 0, "", "LEFT OUTER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") _
                    & "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " _
                    & "INNER Join items ON (saletax_d.item_id = items.item_id) " _
                    & "INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) " _
                    & "left outer Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " _
                    & "left outer Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " _
                    & "left outer Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " _
                    & "left outer Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " _
                    & IIf(DiscOnRate_Visible = 0, "", "left outer Join items_unit items_DiscUnit ON (saletax_d.DiscOnRate_unitid = items_DiscUnit.itemunit_id) ") _
                    & "" _
                    & IIf(Linked_Grid, "LEFT OUTER JOIN saletax_d saletax_d_1 ON saletax_d.saletaxd_id = saletax_d_1.DcD_id " _
                    & "LEFT OUTER JOIN saletax_m saletax_m_1 ON saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id", "") _
                    & " where true " & Condition_Str & IIf(Linked_Grid, " GROUP BY saletax_d.saletaxd_id ", "") _
                    & " order by saletax_m.display_id, saletax_d.seq_id"

        Else
            ' The second query counts only child lines whose voucher type is in
            ' DetailLinked_crosscheck_vouchertypeid and which share Company_Id and FiscalYear_id.
            ' The count is done in a correlated subquery, so LinkedBalQty exists in both modes.
            ' Its unit, size and colour joins are inner joins, so a line lacking any of them is
            ' left out. In linked mode, lines whose balance is not above zero are filtered out in
            ' SQL.
            qry = "SELECT saletax_d.*,saletax_m.*" _
                    & " ,LocationFrom.customertype_name as LocationD_Name" _
                    & " ,items_unit.Weight" _
                    & " ,items_unit.packing" _
                    & " ,items.item_name ,items.display_id as ItemDisplay_Id" _
                    & " ,items_unit.uom_name" _
                    & " ,items_unit.packing" _
                    & " ,func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier" _
                    & ",items_RateUnit.uom_name as UomRate_Name " _
                    & IIf(DiscOnRate_Visible = 0, "", ",items_DiscUnit.uom_name as UomDisc_Name ") _
                    & ",items_CarryUnit.uom_name as UomCarry_Name " _
                    & ",items_ZakatUnit.uom_name as UomZakat_Name " _
                    & ",func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " _
                    & IIf(DiscOnRate_Visible = 0, "", ",func_itemMultiplier(saletax_d.item_id, saletax_d.DiscOnRate_unitid) as multiplier_disc ") _
                    & "" _
                    & ",(abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
                    & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
                    & " where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ")" _
                    & " and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id & " )" _
                    & " as LinkedBalQty" _
                    & IIf(Size_Visible = 0, "", ",saletax_d.size_id, sizes.customertype_name as size_name    ") _
                    & IIf(color_visible = 0, "", ",saletax_d.color_id, colors.customertype_name as color_name    ") _
                    & " FROM " _
                    & " saletax_d " _
                    & "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " _
                    & "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " _
                    & "INNER Join items ON (saletax_d.item_id = items.item_id) " _
                    & "INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) " _
                    & "" & "INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " _
                    & "INNER Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " _
                    & "INNER Join items_unit items_CarryUnit ON (saletax_d.carry_unitid = items_CarryUnit.itemunit_id) " _
                    & "INNER Join items_unit items_ZakatUnit ON (saletax_d.zakat_unitid = items_ZakatUnit.itemunit_id) " _
                    & IIf(DiscOnRate_Visible = 0, "", "INNER Join items_unit items_DiscUnit ON (saletax_d.DiscOnRate_unitid = items_DiscUnit.itemunit_id) ") _
                    & IIf(Size_Visible = 0, "", "INNER Join customer_type sizes  ON (saletax_d.size_id = sizes.customertype_id) ") _
                    & IIf(color_visible = 0, "", "INNER Join customer_type colors  ON (saletax_d.color_id = colors.customertype_id) ") _
                    & " where saletax_m.companies_id=" & Company_Id & " and saletax_m.fiscalyear_id=" & FiscalYear_id _
                    & Condition_Str & IIf(Linked_Grid, " and ((abs(saletax_d.Qty)) - (select ifnull(( sum(abs(ifnull(saletax_d_1.qty, 0)))),0)" _
                    & " from saletax_d saletax_d_1 inner join saletax_m saletax_m_1 on saletax_d_1.saletaxm_id = saletax_m_1.saletaxm_id" _
                    & " where saletax_d.saletaxd_id=saletax_d_1.DcD_id and saletax_m_1.vouchertype_id in (" & DetailLinked_crosscheck_vouchertypeid & ")" _
                    & " and saletax_m_1.companies_id=" & Company_Id & " and saletax_m_1.fiscalyear_id=" & FiscalYear_id _
                    & "))>0 ", "") _
                    & " order by saletax_m.display_id, saletax_d.seq_id"
        End If


        ' The command runs on the shared connection conn. A CommandTimeout of 0 lets the query run
        ' without a time limit.
        Cmd = New MySqlCommand(qry, conn)
        Cmd.CommandTimeout = 0
        Da.SelectCommand = Cmd
        ' Reset drops any earlier tables and schema, so the columns always match the query just
        ' built.
        ds_QL.Reset()
        Da.Fill(ds_QL, "saletax_d")
        Dim eg As DataGridViewRow

        Dim Amount As Decimal
        Dim AmountMax As Decimal
        Dim AmountMin As Decimal
        Dim CostAmount As Decimal
        Dim TotalWeight As Decimal
        ' MinQty and MaxQty hold the line's MinRate and MaxRate values, not quantities. They feed
        ' AmountMin and AmountMax and the Min. Rate and retail price columns.
        Dim MinQty As Object
        Dim MaxQty As Object

        Dim DiscPercent As Decimal
        Dim DiscValue As Decimal
        Dim Disc2Percent As Decimal
        Dim Disc2Value As Decimal

        Dim TaxPercent As Decimal
        Dim TaxValue As Decimal

        Dim TaxCount As Decimal
        Dim TaxWeight As Decimal
        Dim Tax2Percent As Decimal
        Dim Tax2Value As Decimal

        Dim Wht1Percent As Decimal
        Dim Wht1Value As Decimal

        ' Price holds the unit weight (the weight column, or Process.Weight in linked mode). It is
        ' used only to get TotalWeight.
        Dim UnitSale As Object
        Dim Price As Object
        Dim Barcode As Object
        Dim ItemsId_Str As Object
        Dim ItemsIdLocal_Str As Object
        Dim ItemsName_Str As Object
        Dim TradeOffer As Object
        Dim DistDisc1 As Object
        Dim CostPrice As Object
        Dim TotalQty_Str As String
        Dim Process As iDetail


        ' Walks the result rows in order of voucher display id and then line seq_id, so grid rows
        ' appear in that order.
        For I = 0 To ds_QL.Tables(0).Rows.Count - 1
            If Linked_Grid = True Then
                ' In linked mode a line whose remaining balance is exactly 0 is skipped through
                ' Continueline and never reaches the grid.
                If ds_QL.Tables(0).Rows(I)("LinkedBalQty") = 0 Then GoTo Continueline
            End If

            ' The stored line values are taken first. Linked mode may overwrite the item fields
            ' and the rates below.
            UnitSale = ds_QL.Tables(0).Rows(I)("unit_id")
            Price = ds_QL.Tables(0).Rows(I)("weight")
            Barcode = ds_QL.Tables(0).Rows(I)("scancode")
            ItemsId_Str = ds_QL.Tables(0).Rows(I)("item_id")
            ItemsIdLocal_Str = ds_QL.Tables(0).Rows(I)("ItemDisplay_Id")
            ItemsName_Str = ds_QL.Tables(0).Rows(I)("item_name")
            ' Abs is applied to the stored rates and percentages, so the sign saved on a line does
            ' not reach the grid or the amount math.
            TradeOffer = Abs(ds_QL.Tables(0).Rows(I)("rate"))
            DistDisc1 = Abs(ds_QL.Tables(0).Rows(I)("DiscOnRate"))

            CostPrice = Abs(ds_QL.Tables(0).Rows(I)("cost"))
            MaxQty = Abs(ds_QL.Tables(0).Rows(I)("MaxRate"))

            MinQty = Abs(ds_QL.Tables(0).Rows(I)("MinRate"))
            DiscPercent = Abs(ds_QL.Tables(0).Rows(I)("disc_percent"))
            Disc2Percent = Abs(ds_QL.Tables(0).Rows(I)("disc2_percent"))

            TaxPercent = Abs(ds_QL.Tables(0).Rows(I)("tax_percent"))
            TaxCount = Abs(ds_QL.Tables(0).Rows(I)("tax_count"))
            TaxWeight = Abs(ds_QL.Tables(0).Rows(I)("tax_weight"))
            Tax2Percent = Abs(ds_QL.Tables(0).Rows(I)("tax2_percent"))
            Wht1Percent = Abs(ds_QL.Tables(0).Rows(I)("Wht1_percent"))

            ' The derived values are reset for each row, so no value carries over from the
            ' previous line.
            DiscValue = 0
            Disc2Value = 0
            TaxValue = 0
            Tax2Value = 0
            Wht1Value = 0

            If Linked_Grid = True Then

                '********************************************** Load default data in case of linked grid

                Process = Item_Detail(Me, Item_VoucherTypeId, MyConvertToDecimal(SlcMultiCombo_Customer.MyId), ds_QL.Tables(0).Rows(I)("scancode"), ds_QL.Tables(0).Rows(I)("item_id"), ds_QL.Tables(0).Rows(I)("serial"), ds_QL.Tables(0).Rows(I)("attrib1"), ds_QL.Tables(0).Rows(I)("attrib2"), ds_QL.Tables(0).Rows(I)("attrib3"), ds_QL.Tables(0).Rows(I)("attrib4"), ds_QL.Tables(0).Rows(I)("attrib5"), Cmb_Company.SelectedValue, Cmb_FiscalYear.SelectedValue, ds_QL.Tables(0).Rows(I)("unit_id"), 0)

                ' Item_Detail results replace the unit, weight, barcode, item id and name.
                ' ItemsIdLocal_Str keeps the value from the query.
                UnitSale = Process.Units_id
                Price = Process.Weight
                Barcode = Process.barcode
                ItemsId_Str = Process.item_id
                ItemsName_Str = Process.item_name
                ' Rates and percentages come from a line in the DcD_id chain when
                ' RateTaxDisc_NumberOfLoops is 0 or more and the customer price list does not
                ' apply. Otherwise they come from Item_Detail.
                If RateTaxDisc_NumberOfLoops >= 0 And CustPriceList_Applicable = 0 Then
                    ''''''''''''''''' Sales Price, Retail
                    Dim MyDs As DataSet
                    Dim m As Integer
                    Dim dcd_id As Object = ds_QL.Tables(0).Rows(I)("DcD_Id")
                    MyDs = Nothing
                    ' The loop count chooses how far up the chain to read. With 0 the line itself
                    ' is read, and with 1 the line its DcD_Id names. With more than 1, that parent
                    ' is read first and the For loop below follows dcd_id further.
                    If RateTaxDisc_NumberOfLoops > 1 Then
                        MyDs = MyDataSet("select saletaxd_id, rate, MaxRate,MinRate,disc_percent,disc2_percent, tax_percent, tax2_percent, Wht1_percent,DcD_id " _
                                         & " from saletax_d where saletaxd_id=" & dcd_id, "saletax_d")
                    Else
                        If RateTaxDisc_NumberOfLoops = 1 Then
                            MyDs = MyDataSet("select saletaxd_id, rate, MaxRate,MinRate,disc_percent,disc2_percent, tax_percent, tax2_percent, Wht1_percent,DcD_id " _
                                         & " from saletax_d where saletaxd_id=" & dcd_id, "saletax_d")
                        Else
                            If RateTaxDisc_NumberOfLoops = 0 Then
                                MyDs = MyDataSet("select saletaxd_id, rate, MaxRate,MinRate,disc_percent,disc2_percent, tax_percent, tax2_percent, Wht1_percent,DcD_id " _
                                     & " from saletax_d where saletaxd_id=" & ds_QL.Tables(0).Rows(I)("saletaxd_id"), "saletax_d")
                            End If
                        End If
                    End If
                    ' Each pass reads the previous result's dcd_id, so with 3 the code reaches
                    ' three hops up: parent, grandparent, then great-grandparent. Each hop needs
                    ' at least one row in the previous result.
                    For m = 2 To RateTaxDisc_NumberOfLoops
                        MyDs = MyDataSet("select saletaxd_id, rate, MaxRate,MinRate,disc_percent,disc2_percent, tax_percent, tax2_percent, Wht1_percent,DcD_id " _
                                         & " from saletax_d where saletaxd_id=" & MyDs.Tables(0).Rows(0)("dcd_id"), "saletax_d")
                    Next

                    ' Values from the chain are used as stored, without Abs. If the final lookup
                    ' finds no row, every rate and percentage, TaxCount and TaxWeight included,
                    ' becomes 0.
                    If MyDs.Tables(0).Rows.Count > 0 Then
                        TradeOffer = MyDs.Tables(0).Rows(0)("Rate")
                        MaxQty = MyDs.Tables(0).Rows(0)("MaxRate")
                        MinQty = MyDs.Tables(0).Rows(0)("MinRate")
                        DiscPercent = MyDs.Tables(0).Rows(0)("Disc_Percent")
                        Disc2Percent = MyDs.Tables(0).Rows(0)("Disc2_Percent")
                        TaxPercent = MyDs.Tables(0).Rows(0)("Tax_Percent")
                        Tax2Percent = MyDs.Tables(0).Rows(0)("Tax2_Percent")
                        Wht1Percent = MyDs.Tables(0).Rows(0)("Wht1_Percent")
                    Else
                        TradeOffer = 0
                        MaxQty = 0
                        MinQty = 0
                        DiscPercent = 0
                        Disc2Percent = 0
                        TaxPercent = 0
                        TaxCount = 0
                        TaxWeight = 0
                        Tax2Percent = 0
                        Wht1Percent = 0
                    End If

                Else
                    ' Item_Detail supplies discounted_price as the rate, retail_price as the
                    ' maximum and MinSelling_price as the minimum.
                    TradeOffer = Process.discounted_price
                    MaxQty = Process.retail_price
                    MinQty = Process.MinSelling_price
                    DiscPercent = Process.DiscPercent
                    Disc2Percent = Process.Disc2Percent
                    TaxPercent = Process.TaxPercent
                    ' TaxMethod_Id chooses which tax field gets Tax_Multiplier. Methods 0 and 4
                    ' set TaxPercent and Tax2Percent, 1 sets TaxWeight and 2 sets TaxCount. Method
                    ' 3 leaves them as they are.
                    Select Case Process.TaxMethod_Id
                        Case 0
                            TaxPercent = Process.Tax_Multiplier
                            Tax2Percent = Process.Tax2_Multiplier
                        Case 1
                            TaxWeight = Process.Tax_Multiplier
                        Case 2
                            TaxCount = Process.Tax_Multiplier
                        Case 3

                        Case 4
                            TaxPercent = Process.Tax_Multiplier
                            Tax2Percent = Process.Tax2_Multiplier
                    End Select

                    ' Tax2Percent is set again here for every method, so the value assigned in
                    ' cases 0 and 4 is replaced by Process.Tax2Percent.
                    Tax2Percent = Process.Tax2Percent
                    Wht1Percent = Process.Wht1Percent
                End If
            End If
            '''''''''''''''''''''''''''''''    Amount  calculation
            '''''''''''''''''''''''''''''''    '''''''''''''''''''
            Amount = 0
            ' The amounts start at zero, so a line whose Qty_type is not 1 keeps Amount 0.
            CostAmount = 0
            AmountMax = 0
            AmountMin = 0

            '''''''''''''''''''''''''''''''  Last Parameters calculation
            '''''''''''''''''''''''''''''''  '''''''''''''''''''''''''''
            If Linked_Grid = False Then
                ' AmountMax = |qty| × multiplier × (MaxRate ÷ multiplier_rate) × |Qty2|. The
                ' multiplier converts the line unit to base units, and multiplier_rate converts
                ' the rate unit. For example, 5 × 12 × (60 ÷ 12) × 1 gives 300.
                AmountMax = Abs(ds_QL.Tables(0).Rows(I)("qty")) * ds_QL.Tables(0).Rows(I)("multiplier") * (MaxQty / ds_QL.Tables(0).Rows(I)("multiplier_rate"))
                AmountMax = AmountMax * Abs(ds_QL.Tables(0).Rows(I)("Qty2"))
                ' AmountMin uses the same formula with MinRate.
                AmountMin = Abs(ds_QL.Tables(0).Rows(I)("qty")) * ds_QL.Tables(0).Rows(I)("multiplier") * (MinQty / ds_QL.Tables(0).Rows(I)("multiplier_rate"))
                AmountMin = AmountMin * Abs(ds_QL.Tables(0).Rows(I)("Qty2"))

            Else
                If Linked_Grid = True Then
                    ' Linked mode uses the remaining balance in place of the stored qty. For
                    ' example, a balance of 3 with the same figures gives 3 × 12 × 5 × 1 = 180.
                    AmountMax = Abs(ds_QL.Tables(0).Rows(I)("LinkedBalqty")) * ds_QL.Tables(0).Rows(I)("multiplier") * (MaxQty / ds_QL.Tables(0).Rows(I)("multiplier_rate"))
                    AmountMax = AmountMax * Abs(ds_QL.Tables(0).Rows(I)("Qty2"))
                    AmountMin = Abs(ds_QL.Tables(0).Rows(I)("LinkedBalqty")) * ds_QL.Tables(0).Rows(I)("multiplier") * (MinQty / ds_QL.Tables(0).Rows(I)("multiplier_rate"))
                    AmountMin = AmountMin * Abs(ds_QL.Tables(0).Rows(I)("Qty2"))
                End If
            End If
            ''''''''''''''''''''''''''''''''' Item Net Rate
            If DiscOnRate_Visible = 1 Then
                ' DiscOnRate1 is the per-rate discount brought to one base unit. For example, 6
                ' per dozen with multiplier_disc 12 gives 0.5. It is computed only when the column
                ' is visible, since multiplier_disc is selected only then.
                DiscOnRate1 = ds_QL.Tables(0).Rows(I)("DiscOnRate") / ds_QL.Tables(0).Rows(I)("multiplier_disc")
            End If

            '''''''''''''''''''''''''''''''''' Rate with per pc/'kg/...etc  i.e. commercial or FOC
            If Linked_Grid = False Then
                ' Only commercial lines (Qty_type 1) get an amount. Amount = |qty4| × |qty| ×
                ' multiplier × (rate ÷ multiplier_rate − DiscOnRate1). For example, 1 × 5 × 12 ×
                ' (60 ÷ 12 − 0.5) gives 270.
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                    Amount = Abs(ds_QL.Tables(0).Rows(I)("qty4")) * Abs(ds_QL.Tables(0).Rows(I)("qty")) * ds_QL.Tables(0).Rows(I)("multiplier") * ((TradeOffer / ds_QL.Tables(0).Rows(I)("multiplier_rate")) - IIf(DiscOnRate_Visible = 0, 0, DiscOnRate1))
                End If

                ' The amount is then scaled by |Qty2| and the exchange rate. For example, 270 × 2
                ' × 1 gives 540. Qty3 does not enter the amount.
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then Amount = Amount * Abs(ds_QL.Tables(0).Rows(I)("Qty2")) * ds_QL.Tables(0).Rows(I)("ExchangeRate")
            Else
                If Linked_Grid = True Then
                    If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                        ' Same formula as the non-linked case, with the remaining balance as
                        ' quantity.
                        Amount = Abs(ds_QL.Tables(0).Rows(I)("qty4")) * (Abs(ds_QL.Tables(0).Rows(I)("LinkedBalqty")) * ds_QL.Tables(0).Rows(I)("multiplier")) * ((TradeOffer / ds_QL.Tables(0).Rows(I)("multiplier_rate")) - IIf(DiscOnRate_Visible = 0, 0, DiscOnRate1))
                    End If
                    If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then Amount = Amount * Abs(ds_QL.Tables(0).Rows(I)("Qty2")) * ds_QL.Tables(0).Rows(I)("ExchangeRate")
                End If
            End If

            ' The line's absolute tradeoffer, DistDiscount and SoleDiscount values are subtracted
            ' after the forex scaling. For example, 540 − 10 − 5 − 0 gives 525.
            If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                '''' tradeoffer is the amount to be deducted from amount after pc, forex
                Amount = Amount - Abs(ds_QL.Tables(0).Rows(I)("tradeoffer")) - Abs(ds_QL.Tables(0).Rows(I)("DistDiscount")) - Abs(ds_QL.Tables(0).Rows(I)("SoleDiscount"))
            End If


            ' Linked mode recomputes discount and tax from the percentages. Both discounts apply
            ' to the same base: on 1000, 10% and 5% give 100 and 50, leaving 850. Tax 17% of 850
            ' is 144.5. Tax2 3% applies to 850, or to 994.5 when ApplyTax2onValueAfterTax1_enabled
            ' is 1. This gives 1020, then WHT 1% of that gives 1030.2.
            If Linked_Grid = True Then
                DiscValue = Abs(Amount * DiscPercent / 100)
                Disc2Value = Abs(Amount * Disc2Percent / 100)
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                    Amount = Amount - DiscValue - Disc2Value
                End If

                ' Only the percentage tax is computed here. The per-weight and per-count rates are
                ' shown below but not added to the linked amount.
                TaxValue = Abs(Amount * TaxPercent / 100) + 0 + 0
                Tax2Value = Abs(((Amount + (IIf(ApplyTax2onValueAfterTax1_enabled = 1, TaxValue, 0))) * Tax2Percent) / 100)


                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                    Amount = Amount + TaxValue + Tax2Value
                End If
                ' Withholding is computed after both taxes are added, so it applies to the taxed
                ' amount.
                Wht1Value = Abs(Amount * Wht1Percent / 100)
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                    Amount = Amount + Wht1Value
                End If
            Else
                ' For saved lines the stored discount and tax values are used as they are, not
                ' recomputed from the percentages.
                DiscValue = Abs(ds_QL.Tables(0).Rows(I)("disc_value"))
                Disc2Value = Abs(ds_QL.Tables(0).Rows(I)("disc2_value"))
                ' The displayed tax value adds the stored per-weight and per-count tax to the
                ' percentage tax value.
                TaxValue = Abs(ds_QL.Tables(0).Rows(I)("tax_value")) + Abs(ds_QL.Tables(0).Rows(I)("tax_weight")) + Abs(ds_QL.Tables(0).Rows(I)("tax_count"))
                Tax2Value = Abs(ds_QL.Tables(0).Rows(I)("tax2_value"))
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                    Amount = Amount - Abs(ds_QL.Tables(0).Rows(I)("disc_value")) - Abs(ds_QL.Tables(0).Rows(I)("disc2_value"))
                End If

                ' The stored tax_value is added to Amount only when TaxMethod_Id is 0. For method
                ' 3 and any other method it is shown in the tax value column but not added here.
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 And ds_QL.Tables(0).Rows(I)("TaxMethod_Id") = 0 Then
                    Amount = Amount + Abs(ds_QL.Tables(0).Rows(I)("tax_value"))
                ElseIf ds_QL.Tables(0).Rows(I)("Qty_type") = 1 And ds_QL.Tables(0).Rows(I)("TaxMethod_Id") = 3 Then
                    Amount = Amount + 0
                End If
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                    ' Tax2 and the weight and count taxes are added for every commercial line,
                    ' whatever its tax method.
                    Amount = Amount + Abs(ds_QL.Tables(0).Rows(I)("tax2_value")) + Abs(ds_QL.Tables(0).Rows(I)("tax_weight")) + Abs(ds_QL.Tables(0).Rows(I)("tax_count"))
                End If

                Wht1Value = Abs(ds_QL.Tables(0).Rows(I)("wht1_value"))
                If ds_QL.Tables(0).Rows(I)("Qty_type") = 1 Then
                    Amount = Amount + Abs(ds_QL.Tables(0).Rows(I)("wht1_value"))
                End If
            End If

            ' TotalWeight = |qty or balance| × unit weight. For example, 5 × 2.5 gives 12.5.
            TotalWeight = 0
            If Linked_Grid = True Then
                TotalWeight = Abs(ds_QL.Tables(0).Rows(I)("LinkedBalQty")) * Price
            Else
                If Linked_Grid = False Then
                    TotalWeight = Abs(ds_QL.Tables(0).Rows(I)("qty")) * Price
                End If
            End If

            Dim AgainstTable As DataSet
            Dim Op As Integer = 0
            ' The row is built detached, with CreateCells matching Grd's columns. It is added to
            ' the grid only once, after every cell is set.
            eg = New DataGridViewRow
            '''''''''''''' Add Row cell/Columns to Row
            '''''''''''''' '''''''''''''''''''''''''''
            eg.CreateCells(Grd)
            eg.Cells(Grd.Columns("Trans #").Index).Value = ds_QL.Tables(0).Rows(I)("saletaxd_id")
            eg.Cells(Grd.Columns("Temp Trans #").Index).Value = ds_QL.Tables(0).Rows(I)("TempSaletaxd_id")

            ' The link columns are filled only in the linked grid, with the voucher date shown as
            ' "MMM dd, yyyy".
            If Linked_Grid = True Then
                eg.Cells(Grd.Columns("Link #").Index).Value = ds_QL.Tables(0).Rows(I)("display_id")
                eg.Cells(Grd.Columns("Link Ref").Index).Value = ds_QL.Tables(0).Rows(I)("ref_no")
                eg.Cells(Grd.Columns("Link Dt").Index).Value = Date.Parse(ds_QL.Tables(0).Rows(I)("Dated")).ToString("MMM dd, yyyy")
            End If
            eg.Cells(Grd.Columns("Against_VoucherTypeId").Index).Value = ds_QL.Tables(0).Rows(I)("Against_VoucherTypeId")
            ' The against voucher-type name is looked up only when Job_Visible is 1. In every
            ' other case the cell gets "".
            If Job_Visible = 1 Then
                AgainstTable = MyDataSet("SELECT vouchertype_name from vouchertype WHERE vouchertype_id = " & ds_QL.Tables(0).Rows(I)("Against_VoucherTypeId"), "vouchertype")
                If AgainstTable.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns("Against " & job_caption).Index).Value = AgainstTable.Tables(0).Rows(0)(0)
                Else
                    eg.Cells(Grd.Columns("Against " & job_caption).Index).Value = ""
                End If

            Else
                eg.Cells(Grd.Columns("Against " & job_caption).Index).Value = ""
            End If

            eg.Cells(Grd.Columns("Against_mId").Index).Value = ds_QL.Tables(0).Rows(I)("Against_mId")

            If Job_Visible = 1 Then
                ' The description is built as "# [display id] Dt: [date] customer ref" from the
                ' against master and its customer.
                AgainstTable = MyDataSet("SELECT Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)) WHERE saletax_m.saletaxm_id = " & ds_QL.Tables(0).Rows(I)("Against_mId"), "saletax_m")
                If AgainstTable.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns("Against " & job_caption & " Detail").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
                Else
                    eg.Cells(Grd.Columns("Against " & job_caption & " Detail").Index).Value = ""
                End If

            Else
                eg.Cells(Grd.Columns("Against " & job_caption & " Detail").Index).Value = ""
            End If

            eg.Cells(Grd.Columns("Job_SaleTaxD_id").Index).Value = ds_QL.Tables(0).Rows(I)("Job_SaleTaxdId")
            If Job_Visible = 1 Then
                ' Takes the item name of the job line that Job_SaleTaxdId points to.
                AgainstTable = MyDataSet("SELECT items.item_name FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & ds_QL.Tables(0).Rows(I)("Job_SaleTaxdId"), "saletax_d")
                If AgainstTable.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns(job_caption & " Item").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
                Else
                    eg.Cells(Grd.Columns(job_caption & " Item").Index).Value = ""
                End If

            Else
                eg.Cells(Grd.Columns(job_caption & " Item").Index).Value = ""
            End If

            eg.Cells(Grd.Columns(job_caption & " Qty.").Index).Value = ds_QL.Tables(0).Rows(I)("Job_Qty")
            eg.Cells(Grd.Columns(job_caption & " Checked Qty.").Index).Value = ds_QL.Tables(0).Rows(I)("Checked_Qty")
            eg.Cells(Grd.Columns(job_caption & " Bal. Qty.").Index).Value = ds_QL.Tables(0).Rows(I)("Bal_Qty")

            eg.Cells(Grd.Columns("Against " & Qty_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("AgainstQty")
            eg.Cells(Grd.Columns("AgainstQtyUnit_id").Index).Value = ds_QL.Tables(0).Rows(I)("AgainstQtyUnit_id")
            ' The unit name is looked up whether or not the job columns are visible. When no unit
            ' matches, the cell is left empty instead of being set to "".
            AgainstTable = MyDataSet("select uom_name from items_unit where itemunit_id=" & ds_QL.Tables(0).Rows(I)("AgainstQtyUnit_id"), "items_unit")
            If AgainstTable.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns("Against " & Qty_Caption & " Unit").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
            End If


            eg.Cells(Grd.Columns("Against2_VoucherTypeId").Index).Value = ds_QL.Tables(0).Rows(I)("Against2_VoucherTypeId")
            ' The second job columns repeat the first job's lookups, using the Against2 and Job2
            ' fields and job2_caption.
            If Job2_Visible = 1 Then
                AgainstTable = MyDataSet("SELECT vouchertype_name from vouchertype WHERE vouchertype_id = " & ds_QL.Tables(0).Rows(I)("Against2_VoucherTypeId"), "vouchertype")
                If AgainstTable.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns("Against " & job2_caption).Index).Value = AgainstTable.Tables(0).Rows(0)(0)
                Else
                    eg.Cells(Grd.Columns("Against " & job2_caption).Index).Value = ""
                End If

            Else
                eg.Cells(Grd.Columns("Against " & job2_caption).Index).Value = ""
            End If


            eg.Cells(Grd.Columns("Against2_mId").Index).Value = ds_QL.Tables(0).Rows(I)("Against2_mId")
            If Job2_Visible = 1 Then
                AgainstTable = MyDataSet("SELECT Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id)) WHERE saletax_m.saletaxm_id = " & ds_QL.Tables(0).Rows(I)("Against2_mId"), "saletax_m")
                If AgainstTable.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns("Against " & job2_caption & " Detail").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
                Else
                    eg.Cells(Grd.Columns("Against " & job2_caption & " Detail").Index).Value = ""
                End If

            Else
                eg.Cells(Grd.Columns("Against " & job2_caption & " Detail").Index).Value = ""
            End If

            eg.Cells(Grd.Columns("Job2_SaleTaxD_id").Index).Value = ds_QL.Tables(0).Rows(I)("Job2_SaleTaxdId")


            If Job2_Visible = 1 Then
                AgainstTable = MyDataSet("SELECT items.item_name FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & ds_QL.Tables(0).Rows(I)("Job2_SaleTaxdId"), "saletax_d")
                If AgainstTable.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns(job2_caption & " Item").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
                Else
                    eg.Cells(Grd.Columns(job2_caption & " Item").Index).Value = ""
                End If

            Else
                eg.Cells(Grd.Columns(job2_caption & " Item").Index).Value = ""
            End If
            eg.Cells(Grd.Columns(job2_caption & " Qty.").Index).Value = ds_QL.Tables(0).Rows(I)("Job2_Qty")
            eg.Cells(Grd.Columns(job2_caption & " Checked Qty.").Index).Value = ds_QL.Tables(0).Rows(I)("Job2_Checked_Qty")
            eg.Cells(Grd.Columns(job2_caption & " Bal. Qty.").Index).Value = ds_QL.Tables(0).Rows(I)("Job2_Bal_Qty")
            eg.Cells(Grd.Columns("Raise " & Qty_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("RaiseQty")
            eg.Cells(Grd.Columns("RaiseQtyUnit_id").Index).Value = ds_QL.Tables(0).Rows(I)("RaiseQtyUnit_id")
            ' The raise, wastage and total quantity units are each resolved to a name in the same
            ' way, and a missing unit leaves the cell empty.
            AgainstTable = MyDataSet("select uom_name from items_unit where itemunit_id=" & ds_QL.Tables(0).Rows(I)("RaiseQtyUnit_id"), "items_unit")
            If AgainstTable.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns("Raise " & Qty_Caption & " Unit").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
            End If
            eg.Cells(Grd.Columns("Raise %").Index).Value = ds_QL.Tables(0).Rows(I)("RaisePercent")

            eg.Cells(Grd.Columns("Wastage " & Qty_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("WastageQty")
            eg.Cells(Grd.Columns("WastageQtyUnit_id").Index).Value = ds_QL.Tables(0).Rows(I)("WastageQtyUnit_id")
            AgainstTable = MyDataSet("select uom_name from items_unit where itemunit_id=" & ds_QL.Tables(0).Rows(I)("WastageQtyUnit_id"), "items_unit")
            If AgainstTable.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns("Wastage " & Qty_Caption & " Unit").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
            End If
            eg.Cells(Grd.Columns("Wastage %").Index).Value = ds_QL.Tables(0).Rows(I)("WastagePercent")
            eg.Cells(Grd.Columns("Total Qty.").Index).Value = ds_QL.Tables(0).Rows(I)("TotalQty")
            eg.Cells(Grd.Columns("TotalQtyUnit_id").Index).Value = ds_QL.Tables(0).Rows(I)("TotalQtyUnit_id")
            AgainstTable = MyDataSet("select uom_name from items_unit where itemunit_id=" & ds_QL.Tables(0).Rows(I)("TotalQtyUnit_id"), "items_unit")
            If AgainstTable.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns("Total Qty. Unit").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
            End If
            eg.Cells(Grd.Columns("Order_SaleTaxD_id").Index).Value = ds_QL.Tables(0).Rows(I)("Order_SaleTaxdId")
            ' With Order_Visible at 1, the order reference reads "Order: display Dt: date ref
            ' remarks" from the order line's master.
            If Order_Visible = 1 Then
                AgainstTable = MyDataSet("SELECT concat('Order: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref " _
                                         & "  FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) " _
                                         & "INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = " & ds_QL.Tables(0).Rows(I)("Order_SaleTaxdId"), "saletax_d")
                If AgainstTable.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns("Order").Index).Value = AgainstTable.Tables(0).Rows(0)(0)
                Else
                    eg.Cells(Grd.Columns("Order").Index).Value = ""
                End If
            Else
                eg.Cells(Grd.Columns("Order").Index).Value = ""
            End If
            eg.Cells(Grd.Columns("Contract_id").Index).Value = ds_QL.Tables(0).Rows(I)("contract_id")
            eg.Cells(Grd.Columns("QtyIMEI_Id").Index).Value = ds_QL.Tables(0).Rows(I)("QtyIMEI_Id")
            If party2trans_visible = 1 Then
                eg.Cells(Grd.Columns("customer2_saletaxdId").Index).Value = ds_QL.Tables(0).Rows(I)("customer2_saletaxdId")
            End If

            ' The contract reference is built as "display Dt: date Wt: weight @ rate". When no
            ' contract matches, the cell is left empty.
            Ds_Contract = MyDataSet("SELECT concat(Display_Id,' Dt: ', DATE_FORMAT(dated,'%d %b %Y'),' Wt: ',Contracted_Weight,' @ ', Contracted_Rate) as Ref " _
                                         & "  FROM contract WHERE contract_id = " & ds_QL.Tables(0).Rows(I)("contract_id"), "contract")
            If Ds_Contract.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns("Contract #").Index).Value = Ds_Contract.Tables(0).Rows(0)("ref")
            End If

            ' With group_visible at 1, an unknown grouptag_itemid is reset to 0 with a blank name.
            ' With the group columns hidden, the id is always 0.
            If group_visible = 1 Then
                eg.Cells(Grd.Columns("Group").Index).Value = ds_QL.Tables(0).Rows(I)("grouptag")
                eg.Cells(Grd.Columns("grouptag_itemid").Index).Value = ds_QL.Tables(0).Rows(I)("grouptag_itemid")
                Ds_Item = MyDataSet("select item_id, item_name from items where item_id=" & ds_QL.Tables(0).Rows(I)("grouptag_itemid"), "items")
                If Ds_Item.Tables(0).Rows.Count > 0 Then
                    eg.Cells(Grd.Columns("Group Tag Name").Index).Value = Ds_Item.Tables(0).Rows(0)("item_name")
                Else
                    eg.Cells(Grd.Columns("grouptag_itemid").Index).Value = 0
                    eg.Cells(Grd.Columns("Group Tag Name").Index).Value = ""
                End If

            Else
                eg.Cells(Grd.Columns("grouptag_itemid").Index).Value = 0
            End If

            ' The tag id is copied only when the tag exists in customer_type.
            Ds_Tag = MyDataSet("select customertype_name from customer_type where customertype_id=" & ds_QL.Tables(0).Rows(I)("tag_id"), "customer_type")
            If Ds_Tag.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns("Tag_id").Index).Value = ds_QL.Tables(0).Rows(I)("tag_id")
                eg.Cells(Grd.Columns("Tag").Index).Value = Ds_Tag.Tables(0).Rows(0)("customertype_name")
            Else
                ' The tag_id cell is set to 0 when the tag is not found.
                eg.Cells(Grd.Columns("Tag_id").Index).Value = 0
                eg.Cells(Grd.Columns("Tag").Index).Value = ""
            End If

            eg.Cells(Grd.Columns("From Location #").Index).Value = ds_QL.Tables(0).Rows(I)("locationD_id")
            eg.Cells(Grd.Columns(FromLocationD_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("LocationD_Name")
            eg.Cells(Grd.Columns("To Location #").Index).Value = ds_QL.Tables(0).Rows(I)("locationDto_id")
            ' The destination name is shown only for a postable customer_type row (ispostable =
            ' 1). Otherwise its name cell stays empty while the id is still shown.
            Ds_Location = MyDataSet("select customertype_name from customer_type where ispostable=1 and customertype_id=" & ds_QL.Tables(0).Rows(I)("locationDto_id"), "customertype")
            If Ds_Location.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns(ToLocationD_Caption).Index).Value = Ds_Location.Tables(0).Rows(0)("customertype_name")
            End If

            ' In linked mode these item values come from Item_Detail and not from the saved line.
            eg.Cells(Grd.Columns("Item #").Index).Value = ItemsId_Str
            eg.Cells(Grd.Columns("Item Local #").Index).Value = ItemsIdLocal_Str
            eg.Cells(Grd.Columns(Barcode_Caption).Index).Value = Barcode
            eg.Cells(Grd.Columns("Item / Product Name").Index).Value = ItemsName_Str

            ' The size and colour cells are filled only when visible, matching the query, which
            ' selects those columns only then.
            If Size_Visible = 1 Then
                eg.Cells(Grd.Columns("size_id").Index).Value = ds_QL.Tables(0).Rows(I)("size_id")
                eg.Cells(Grd.Columns("Size").Index).Value = ds_QL.Tables(0).Rows(I)("size_name")
            End If
            If color_visible = 1 Then
                eg.Cells(Grd.Columns("color_id").Index).Value = ds_QL.Tables(0).Rows(I)("color_id")
                eg.Cells(Grd.Columns("Color").Index).Value = ds_QL.Tables(0).Rows(I)("color_name")
            End If


            eg.Cells(Grd.Columns(LineRemark_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("Line_Remarks")
            eg.Cells(Grd.Columns(LineRemark2_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("Line_Remarks2")
            eg.Cells(Grd.Columns(LineRemark3_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("Line_Remarks3")
            eg.Cells(Grd.Columns(SerialNumber_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("serial")
            ' attrib1 is shown as "MMM dd, yyyy" when it holds a date, and as stored otherwise.
            Dim Attrib1_Date As Date
            If Date.TryParse(ds_QL.Tables(0).Rows(I)("attrib1").ToString(), Attrib1_Date) Then
                eg.Cells(Grd.Columns(Attrib1_Caption).Index).Value = Attrib1_Date.ToString("MMM dd, yyyy")
            Else
                eg.Cells(Grd.Columns(Attrib1_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("attrib1")
            End If
            eg.Cells(Grd.Columns(Attrib2_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("attrib2")
            eg.Cells(Grd.Columns(Attrib3_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("attrib3")
            eg.Cells(Grd.Columns(Attrib4_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("attrib4")
            eg.Cells(Grd.Columns(Attrib5_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("attrib5")

            ' Each print flag is shown as "X" when stored as 1 and blank otherwise.
            eg.Cells(Grd.Columns("Print" & vbCrLf & SerialNumber_Caption).Index).Value = IIf(ds_QL.Tables(0).Rows(I)("serial_Print") = 1, "X", "")
            eg.Cells(Grd.Columns("Print" & vbCrLf & Attrib1_Caption).Index).Value = IIf(ds_QL.Tables(0).Rows(I)("attrib1_Print") = 1, "X", "")
            eg.Cells(Grd.Columns("Print" & vbCrLf & Attrib2_Caption).Index).Value = IIf(ds_QL.Tables(0).Rows(I)("attrib2_Print") = 1, "X", "")
            eg.Cells(Grd.Columns("Print" & vbCrLf & Attrib3_Caption).Index).Value = IIf(ds_QL.Tables(0).Rows(I)("attrib3_Print") = 1, "X", "")
            eg.Cells(Grd.Columns("Print" & vbCrLf & Attrib4_Caption).Index).Value = IIf(ds_QL.Tables(0).Rows(I)("attrib4_Print") = 1, "X", "")
            eg.Cells(Grd.Columns("Print" & vbCrLf & Attrib5_Caption).Index).Value = IIf(ds_QL.Tables(0).Rows(I)("attrib5_Print") = 1, "X", "")

            ' Quantities are shown as absolute values formatted to Decimals places.
            eg.Cells(Grd.Columns(Qty2_Caption).Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("Qty2")), Decimals)

            eg.Cells(Grd.Columns(Qty3_Caption).Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("Qty3")), Decimals)
            eg.Cells(Grd.Columns(Qty4_Caption).Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("Qty4")), Decimals)
            ' Total Qty = qty4 × qty3 × qty2 × qty × UnitQtyEqualTo, using the stored qty even in
            ' the linked grid. For example, 1 × 1 × 2 × 5 × 1 gives 10.
            TotalQty_Str = MyConvertToCurrency_X(MyConvertToDecimal(Abs(ds_QL.Tables(0).Rows(I)("Qty4"))) * MyConvertToDecimal(Abs(ds_QL.Tables(0).Rows(I)("Qty3"))) _
                            * MyConvertToDecimal(Abs(ds_QL.Tables(0).Rows(I)("Qty2"))) * (MyConvertToDecimal(Abs(ds_QL.Tables(0).Rows(I)("Qty"))) * UnitQtyEqualTo), Decimals)
            eg.Cells(Grd.Columns("Total Qty").Index).Value = TotalQty_Str

            eg.Cells(Grd.Columns(Qty_Caption & " in Hand").Index).Value = ds_QL.Tables(0).Rows(I)("QtyInHand")
            ' The main quantity column shows the remaining balance in the linked grid and the
            ' stored qty otherwise.
            eg.Cells(Grd.Columns(Qty_Caption).Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)(IIf(Linked_Grid = False, "Qty", "LinkedBalQty"))), Decimals)
            eg.Cells(Grd.Columns("QtyUnit_id").Index).Value = ds_QL.Tables(0).Rows(I)("unit_id")
            eg.Cells(Grd.Columns(Qty_Caption & " Unit").Index).Value = ds_QL.Tables(0).Rows(I)("uom_name")
            eg.Cells(Grd.Columns("Last Rate").Index).Value = ds_QL.Tables(0).Rows(I)("Last_Rate")
            ' Kept as text, as the line editor puts it here and reads it back (a line saved without
            ' a last date has none: NULL becomes "").
            eg.Cells(Grd.Columns("Last Date").Index).Value = Convert.ToString(ds_QL.Tables(0).Rows(I)("Last_Date"))
            ' Total Pcs = |qty| × multiplier, for example 5 × 12 = 60. Stick Count uses packing in
            ' place of the multiplier.
            eg.Cells(Grd.Columns("Total Pcs").Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("qty")) * ds_QL.Tables(0).Rows(I)("multiplier"), Decimals)
            eg.Cells(Grd.Columns("Stick Count").Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("qty")) * ds_QL.Tables(0).Rows(I)("packing"), Decimals)

            eg.Cells(Grd.Columns("CurrencyRate_id").Index).Value = ds_QL.Tables(0).Rows(I)("RateCurrency_id")
            ' The currency name comes from the form's currency combo, not from the line's
            ' RateCurrency_id.
            eg.Cells(Grd.Columns("Curr.").Index).Value = Cmb_Currency.Text
            ' The retail price column shows MaxQty, which holds the maximum rate.
            eg.Cells(Grd.Columns(RetailPrice_Caption).Index).Value = MyConvertToCurrency_X(Abs(MaxQty), Decimals)
            eg.Cells(Grd.Columns("Min. Rate").Index).Value = MyConvertToCurrency_X(Abs(MinQty), Decimals)

            eg.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = MyConvertToCurrency_X(Abs(TradeOffer), Decimals)
            eg.Cells(Grd.Columns("Disc. On " & vbCrLf & DiscPrice_Caption).Index).Value = MyConvertToCurrency_X(Abs(DistDisc1), Decimals)

            eg.Cells(Grd.Columns("DiscRateUnit_id").Index).Value = ds_QL.Tables(0).Rows(I)("DiscOnRate_unitid")
            If DiscOnRate_Visible = 1 Then
                eg.Cells(Grd.Columns("Unit Disc. On " & vbCrLf & DiscPrice_Caption).Index).Value = ds_QL.Tables(0).Rows(I)("UomDisc_Name")
            End If

            eg.Cells(Grd.Columns("Cost").Index).Value = MyConvertToCurrency_X(Abs(CostPrice), Decimals)
            ' Saving is the maximum rate minus the trade offer rate. For example, 60 − 55 gives 5.
            eg.Cells(Grd.Columns("Saving" & vbCrLf & "(C)").Index).Value = MyConvertToCurrency_X(Abs(MaxQty), Decimals) - Abs(TradeOffer)
            eg.Cells(Grd.Columns("RateUnit_id(C)").Index).Value = ds_QL.Tables(0).Rows(I)("rate_unitid")
            eg.Cells(Grd.Columns("Rate Unit" & vbCrLf & "(C)").Index).Value = ds_QL.Tables(0).Rows(I)("UomRate_Name")
            eg.Cells(Grd.Columns(Carry_Caption).Index).Value = MyConvertToCurrency_X(ds_QL.Tables(0).Rows(I)("Carry"), Decimals)
            eg.Cells(Grd.Columns("Carry_UnitId").Index).Value = ds_QL.Tables(0).Rows(I)("Carry_UnitId")
            eg.Cells(Grd.Columns(Carry_Caption & " Unit").Index).Value = ds_QL.Tables(0).Rows(I)("UomCarry_Name")

            eg.Cells(Grd.Columns(Zakat_Caption).Index).Value = MyConvertToCurrency_X(ds_QL.Tables(0).Rows(I)("Zakat"), Decimals)
            eg.Cells(Grd.Columns("Zakat_UnitId").Index).Value = ds_QL.Tables(0).Rows(I)("Zakat_UnitId")
            eg.Cells(Grd.Columns(Zakat_Caption & " Unit").Index).Value = ds_QL.Tables(0).Rows(I)("UomZakat_Name")
            eg.Cells(Grd.Columns("TaxMethod_Id").Index).Value = ds_QL.Tables(0).Rows(I)("TaxMethod_Id")

            ' AmountMin and AmountMax are stored unformatted, unlike the other money cells.
            eg.Cells(Grd.Columns("AmountMin").Index).Value = Abs(AmountMin)
            eg.Cells(Grd.Columns("AmountMax").Index).Value = Abs(AmountMax)

            eg.Cells(Grd.Columns(Transportation_Caption).Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("Transportation_rationalized")), Decimals)
            eg.Cells(Grd.Columns("Trade Offer").Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("tradeoffer")), Decimals)



            eg.Cells(Grd.Columns("Dist. Disc.").Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("DistDiscount")), Decimals)
            eg.Cells(Grd.Columns("Sole Disc.").Index).Value = MyConvertToCurrency_X(Abs(ds_QL.Tables(0).Rows(I)("SoleDiscount")), Decimals)
            eg.Cells(Grd.Columns("Disc.%").Index).Value = MyConvertToCurrency_X(Abs(DiscPercent), Decimals)
            eg.Cells(Grd.Columns("Disc. Value").Index).Value = MyConvertToCurrency_X(Abs(DiscValue), Decimals)
            eg.Cells(Grd.Columns("Disc2.%").Index).Value = MyConvertToCurrency_X(Abs(Disc2Percent), Decimals)
            eg.Cells(Grd.Columns("Disc2. Value").Index).Value = MyConvertToCurrency_X(Abs(Disc2Value), Decimals)


            eg.Cells(Grd.Columns(Tax_Caption & " %").Index).Value = MyConvertToCurrency_X(Abs(TaxPercent), Decimals)
            eg.Cells(Grd.Columns(Tax_Caption & " / Weight").Index).Value = MyConvertToCurrency_X(Abs(TaxWeight), Decimals)
            eg.Cells(Grd.Columns(Tax_Caption & " / Count").Index).Value = MyConvertToCurrency_X(Abs(TaxCount), Decimals)
            eg.Cells(Grd.Columns(Tax_Caption & " Value").Index).Value = MyConvertToCurrency_X(Abs(TaxValue), Decimals)

            eg.Cells(Grd.Columns(Tax2_Caption & " %").Index).Value = MyConvertToCurrency_X(Abs(Tax2Percent), Decimals)
            eg.Cells(Grd.Columns(Tax2_Caption & " Value").Index).Value = MyConvertToCurrency_X(Abs(Tax2Value), Decimals)

            eg.Cells(Grd.Columns(WHT1_Caption & " %").Index).Value = MyConvertToCurrency_X(Abs(Wht1Percent), Decimals)
            eg.Cells(Grd.Columns(WHT1_Caption & " Value").Index).Value = MyConvertToCurrency_X(Abs(Wht1Value), Decimals)

            ' Rate/Pc = |Amount| / (|qty| * multiplier), for example 2280 / 60 = 38, with the
            ' linked balance as qty in the linked grid. A zero quantity or amount shows 0 rather
            ' than dividing.
            If Abs(ds_QL.Tables(0).Rows(I)(IIf(Linked_Grid = False, "qty", "LinkedBalQty"))) = 0 Or Amount = 0 Then
                eg.Cells(Grd.Columns("Rate/Pc").Index).Value = 0
            Else
                eg.Cells(Grd.Columns("Rate/Pc").Index).Value = MyConvertToCurrency_X(Abs(Amount) / (Abs(ds_QL.Tables(0).Rows(I)(IIf(Linked_Grid = False, "qty", "LinkedBalQty"))) * ds_QL.Tables(0).Rows(I)("multiplier")), Decimals)
            End If

            eg.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency_X(Abs(Amount), Decimals)
            ' The forex amount reverses the Qty2 and exchange-rate scaling. For example, 540 ÷ 2 ÷
            ' 1 gives 270.
            eg.Cells(Grd.Columns("Amount" & vbCrLf & "(Forex)").Index).Value = MyConvertToCurrency_X(Abs(Amount) / Abs(ds_QL.Tables(0).Rows(I)("Qty2")) / ds_QL.Tables(0).Rows(I)("ExchangeRate"), Decimals)

            ' Cost amount = qty × qty2 × qty3 × qty4 × multiplier × (cost ÷ multiplier_rate),
            ' always from the stored qty. For example, 5 × 2 × 1 × 1 × 12 × (48 ÷ 12) gives 480.
            CostAmount = Abs(ds_QL.Tables(0).Rows(I)("qty")) * Abs(ds_QL.Tables(0).Rows(I)("qty2")) * Abs(ds_QL.Tables(0).Rows(I)("qty3")) * Abs(ds_QL.Tables(0).Rows(I)("qty4")) * ds_QL.Tables(0).Rows(I)("multiplier") * (CostPrice / ds_QL.Tables(0).Rows(I)("multiplier_rate"))

            eg.Cells(Grd.Columns("Cost Amount").Index).Value = MyConvertToCurrency_X(Abs(CostAmount), Decimals)

            ''''''''''''''' fill linked with invoice, display id and ref no. 
            ''''''''''''''' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim ad As DataSet
            ' Finds the display id and ref of the voucher whose line DcD_id points to. With no
            ' match the cells get 0 and "".
            ad = MyDataSet("SELECT ifnull(saletax_m.Display_Id,0),ifnull(saletax_m.ref_no,'') FROM saletax_m INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id WHERE (saletax_d.saletaxd_id= " & ds_QL.Tables(0).Rows(I)("DcD_id") & ")", "saletax_m")
            If ad.Tables(0).Rows.Count > 0 Then
                eg.Cells(Grd.Columns("Linked with").Index).Value = ad.Tables(0).Rows(0)(0)
                eg.Cells(Grd.Columns("Linked Ref.").Index).Value = ad.Tables(0).Rows(0)(1)
            Else
                eg.Cells(Grd.Columns("Linked with").Index).Value = 0
                eg.Cells(Grd.Columns("Linked Ref.").Index).Value = ""
            End If
            eg.Cells(Grd.Columns("DC").Index).Value = ds_QL.Tables(0).Rows(I)("DcD_id")
            eg.Cells(Grd.Columns("S.No.").Index).Value = ds_QL.Tables(0).Rows(I)("seq_id")
            eg.Cells(Grd.Columns(Weight_Caption).Index).Value = MyConvertToCurrency_X(Abs(TotalWeight), Decimals)

            eg.Cells(Grd.Columns("Comm.%").Index).Value = ds_QL.Tables(0).Rows(I)("commission_percent")
            eg.Cells(Grd.Columns("Comm. Value").Index).Value = ds_QL.Tables(0).Rows(I)("commission_value")
            eg.Cells(Grd.Columns("Total after Comm.").Index).Value = ds_QL.Tables(0).Rows(I)("TotalAfter_Commission")

            eg.Cells(Grd.Columns("Shp/Chg").Index).Value = ds_QL.Tables(0).Rows(I)("Shipping_Charges")
            eg.Cells(Grd.Columns("GST/Shp %").Index).Value = ds_QL.Tables(0).Rows(I)("GstShipping_Percent")
            eg.Cells(Grd.Columns("GST/Shp Value").Index).Value = ds_QL.Tables(0).Rows(I)("GstShipping_Value")
            eg.Cells(Grd.Columns("Total After GST/Shp.").Index).Value = ds_QL.Tables(0).Rows(I)("TotalAfter_ShippingGST")

            eg.Cells(Grd.Columns("IBFT %").Index).Value = ds_QL.Tables(0).Rows(I)("IBFT_percent")
            eg.Cells(Grd.Columns("IBFT Value").Index).Value = ds_QL.Tables(0).Rows(I)("IBFT_value")
            eg.Cells(Grd.Columns("Total after IBFT.").Index).Value = ds_QL.Tables(0).Rows(I)("TotalAfter_Ibft")

            If Size_Visible = 1 And color_visible = 1 Then
                ' A row is marked Inserted only when both the size and colour columns are on, and
                ' Original otherwise.
                eg.Cells(Grd.Columns("Edit_Status").Index).Value = Detail_EditStatus.Inserted
            Else
                eg.Cells(Grd.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original

            End If

            ''''' Fill types i.e. Normal, Exchange, Return
            Dim str_type As String = ""
            ' Trans_Type values 1 to 3 map to text, and any other value leaves the cell blank.
            Select Case ds_QL.Tables(0).Rows(I)("Trans_Type")
                Case 1
                    str_type = "Normal"
                Case 2
                    str_type = "Return"
                Case 3
                    str_type = "Exchange"
            End Select

            eg.Cells(Grd.Columns("Type").Index).Value = str_type


            Dim str_qtytype As String = ""
            ' Qty_Type 1 is shown as Commercial and 2 as FOC. These are the same values that
            ' decide above whether a line gets an amount.
            Select Case ds_QL.Tables(0).Rows(I)("Qty_Type")
                Case 1
                    str_qtytype = "Commercial"
                Case 2
                    str_qtytype = "FOC"
            End Select

            eg.Cells(Grd.Columns("Qty. Type").Index).Value = str_qtytype

            ' Load type 2 shows the stored value-addition columns. Type 1 is filled after the loop
            ' from the landed-cost query.
            If ValueAdditionDataLoad_TypeId = 2 Then
                eg.Cells(Grd.Columns("Value Added").Index).Value = MyConvertToCurrency_X(ds_QL.Tables(0).Rows(I)("ValueAdded"), Decimals)
                eg.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = MyConvertToCurrency_X(ds_QL.Tables(0).Rows(I)("RateAfterValueAddition"), Decimals)
                eg.Cells(Grd.Columns("Amount after Value Addition").Index).Value = MyConvertToCurrency_X(ds_QL.Tables(0).Rows(I)("AmountAfterValueAddition"), Decimals)
            End If
            ''''''''''''''''''''''''''''''''' Add row in the grid
            Grd.Rows.Add(eg)

' Linked rows with zero balance jump here, so they skip the row build and Grd.Rows.Add.
Continueline:
        Next

        ''''''''''''' set value added and landed cost
        If ValueAddition_Visible = 1 And RateColumnVisible = 1 And ValueAdditionDataLoad_TypeId = 1 Then
            Dim vds As DataSet
            ' Landed cost is read for the master id in Txt_Id, not for the SaleTaxM_Id argument,
            ' and is matched to each grid row by its Trans # line id.
            vds = MyDataSet("select * from qry_saletax_landedcost where saletaxm_id=" & MyConvertToDecimal(Txt_Id.Text), "qry_saletax_landedcost")
            For I = 0 To Grd.Rows.Count - 1
                Dim egR As DataGridViewRow

                egR = Grd.Rows(I)
                vds.Tables(0).DefaultView.RowFilter = "saletaxd_id=" & egR.Cells("Trans #").Value
                If vds.Tables(0).DefaultView.Count > 0 Then
                    egR.Cells(Grd.Columns("Value Added").Index).Value = MyConvertToCurrency_X(Abs(vds.Tables(0).DefaultView(0)("ValueAddition_Rationalized")), Decimals)
                    egR.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = MyConvertToCurrency_X(Abs(vds.Tables(0).DefaultView(0)("LandedCostCarton")), Decimals)
                    ' Amount after value addition = Value Added + Amount, both parsed back from
                    ' the cell text. For example, 120 + 540 gives 660.
                    egR.Cells(Grd.Columns("Amount after Value Addition").Index).Value = MyConvertToCurrency_X(MyConvertToDecimal(egR.Cells("Value Added").Value) + MyConvertToDecimal(egR.Cells("Amount").Value), Decimals)
                Else
                    ' Rows with no landed-cost match show zeros and keep their plain amount.
                    egR.Cells(Grd.Columns("Value Added").Index).Value = 0
                    egR.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = 0
                    egR.Cells(Grd.Columns("Amount after Value Addition").Index).Value = egR.Cells("Amount").Value
                End If
                ' The filter is cleared after each row, so the view shows every row again once the
                ' loop ends.
                vds.Tables(0).DefaultView.RowFilter = ""
            Next
        End If
        ''''''''''''''''''''''''''''''''''''''/ Enabling Column Auto Size Mode ''''''''''''''''''''''''''''''''''
        Set_GridColumnAutoSizeMode(Grd)

        ''''''''''''''' set the background color.======
        ''''''''''''''' ''''''''''''''''''''''''''''''''''''''''
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        ''''''''''''' Centering the Column Header
        ''''''''''''''' ''''''''''''''''''''''''''''''''''''''''
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ''''''''''''''''''''''''''''''''''''''/ Fill Pics Grid ''''''''''''''''''''''''''''''''''''''''''''''''
        'Grid control Pics
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Grd_Pics.RowCount = 0
        ' Pictures are loaded for the master id in Txt_Id, in the order they were stored.
        ds_image = MyDataSet("SELECT * from saletaxm_pic  WHERE saletaxm_id = " & MyConvertToDecimal(Txt_Id.Text) _
                             & " ORDER BY saletaxmpic_id", "saletaxm_pic")
        For I = 0 To ds_image.Tables(0).Rows.Count - 1
            Grd_Pics.Rows.Add(ds_image.Tables(0).Rows(I).Item("saletaxmpic_id"), ds_image.Tables(0).Rows(I).Item("pic_filename"), ds_image.Tables(0).Rows(I).Item("original_filename"))
        Next
        Grd_Pics.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        ''''''''''''' Centering the Column Header
        ''''''''''''''' ''''''''''''''''''''''''''''''''''''''''
        Grd_Pics.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
        ' fill_Detail_Jobs runs only after both grids are filled.
        fill_Detail_Jobs()
        ' Exit Sub keeps normal flow out of the handler block below.
        Exit Sub
err1:
        ' Shows the error with the query text. Retry resumes at the failing statement, and Cancel
        ' leaves the method.
        I = MsgBox(Err.Description & "(" & Err.Number & ")" & vbCrLf & qry, MsgBoxStyle.RetryCancel)
        Select Case I
            Case vbCancel
                Exit Sub
            Case vbRetry
                Resume
        End Select


    End Sub


End Class
