' Looks up one invoice line's item, unit and starting prices in MySQL and returns them as an
' iDetail. Item_Detail first finds an item row in one of three ways: by id and unit, by scan code,
' or by display id. Its fallbacks depend on PostableItem_Visible, and only the first row found is
' read. The price then passes through up to four stages in a fixed order: the markup radio
' buttons, the customer price list, the customer's last sale rate and the price group rate. Each
' stage is gated by its own form setting and can overwrite the stages before it. SqlEscape
' prepares the text values that are spliced into these queries.
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each backslash and each single quote so the text can sit inside a single-quoted
    ''' MySQL literal. For example, O'Neil becomes O''Neil and a\b becomes a\\b. Nothing is returned
    ''' as Nothing, and VB concatenation turns it into an empty literal ''.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns an iDetail for the requested item. If item_id or Unit_id is above zero, the search
    ''' is by id; if both are zero, the barcode text is used instead. Customer_id, Serial, Expiry
    ''' and Attrib2 to Attrib5 are used only by the price list and last rate stages. sender.Tag
    ''' gives the voucher type for the last rate stage. Item_VoucherTypeId is spliced into an IN
    ''' (...) clause, so it may hold one id or several ids separated by commas.
    ''' </summary>
    Function Item_Detail(ByVal sender As Object, ByVal Item_VoucherTypeId As String, ByVal Customer_id As Long, ByVal barcode As String, ByVal item_id As Long, ByVal Serial As String, ByVal Expiry As Date, ByVal Attrib2 As String, ByVal Attrib3 As String, ByVal Attrib4 As String, ByVal Attrib5 As String, ByVal Company_id As Integer, ByVal FiscalYear_id As Integer, ByVal Unit_id As Long, Optional ByVal BarcodeScanCodeType_Id As Integer = 0) As iDetail
        ' These are the values returned when no item row is found. The looked-up fields are
        ' Nothing, while UnitRateEqualTo, Qty2 and Qty4 start at 1. DiscPercent, Disc2Percent and
        ' the tax percents are only set once a row is found.
        Dim iDetail As New iDetail
        iDetail.Ref = Nothing
        iDetail.Weight = Nothing
        iDetail.barcode = Nothing
        iDetail.item_id = Nothing
        iDetail.ItemDisplay_Id = Nothing
        iDetail.item_name = Nothing
        iDetail.Units_id = Nothing
        iDetail.Units_name = Nothing
        iDetail.discounted_price = Nothing
        iDetail.retail_price = Nothing
        iDetail.MinSelling_price = Nothing
        iDetail.Current_Cost = Nothing
        iDetail.UnitRateEqualTo = 1
        iDetail.TaxMethod_Id = Nothing
        iDetail.Tax_Multiplier = Nothing
        iDetail.Tax2_Multiplier = Nothing
        iDetail.Packing = Nothing
        iDetail.Qty2 = 1
        iDetail.Qty4 = 1


        Dim DsDetail As DataSet
        Dim qry As String = ""
        Dim qry2 As String = ""
        ' Ids are appended as bare numbers. When either id is set, the search is by id only and
        ' the barcode text is ignored. The scan code table is also not joined in that case, so the
        ' scancode column comes only from the subquery in the select list.
        If item_id > 0 Then qry += " and items.item_id=" & item_id & " "
        If Unit_id > 0 Then qry += " and items_unit.itemunit_id=" & Unit_id & " "

        ' With no ids, BarcodeScanCodeType_Id decides how the barcode is matched. Type 0 matches a
        ' scan code, and also the item's display id when the text is numeric; for example, "1045"
        ' matches scan code '1045' or display_id 1045. Type 1 matches the scan code only. Both
        ' types join the scan code table so the scancode filter can refer to it.
        If Len(Trim(qry)) = 0 And BarcodeScanCodeType_Id = 0 Then
            qry = " and (items_unit_scancodes.scancode='" & SqlEscape(barcode) & "'" & IIf(IsNumeric(barcode), " or items.display_id=" & MyConvertToDecimal(barcode) & "", "") & ") "
            qry2 = " inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id "
        ElseIf Len(Trim(qry)) = 0 And BarcodeScanCodeType_Id = 1 Then
            qry = " and items_unit_scancodes.scancode='" & SqlEscape(barcode) & "'"
            qry2 = " inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id "
        End If
        ' The scancode column holds one scan code of the found unit, or '' when the unit has none.
        ' It comes from a subquery that does not depend on the join, so an item found by id still
        ' reports a code. func_itemMultiplier gives the unit's multiplier, which later becomes
        ' UnitRateEqualTo.
        DsDetail = MyDataSet("SELECT  items.item_id,items.ref,items_unit.Weight,items_unit.packing  ,ifnull((select b.scancode from items_unit_scancodes b inner join items_unit a ON a.itemunit_id = b.itemunit_id where a.itemunit_id=items_unit.itemunit_id limit 1),'')  as scancode  ,items.Display_Id,items.item_name,items.VoucherType_Id  ,items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id  ,items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier  ,items.TaxMethod_Id,items.Tax_Multiplier,items.Tax2_Multiplier  FROM items_unit " & qry2 & " inner JOIN items ON items.item_id = items_unit.item_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " & qry, "items")
        ' Second try, only for barcode type 0 when postable items are shown. It matches on display
        ' id alone and drops the scan code inner join, so units that have no scan code can still
        ' be found. The barcode text goes through MyConvertToDecimal here without the IsNumeric
        ' check used above.
        If DsDetail.Tables(0).Rows.Count = 0 And PostableItem_Visible = 1 And BarcodeScanCodeType_Id = 0 Then
            DsDetail = MyDataSet("SELECT  items.item_id,items.ref,items_unit.Weight,items_unit.packing  ,''  as scancode  ,items.Display_Id,items.item_name,items.VoucherType_Id  ,items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id  ,items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier   ,items.TaxMethod_Id,items.Tax_Multiplier,items.Tax2_Multiplier  FROM items_unit  inner JOIN items ON items.item_id = items_unit.item_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.display_id=" & MyConvertToDecimal(barcode) & "", "items")
        End If
        ' Third try, when non-postable items are shown. It uses the item currently picked in
        ' SlcMultiCombo_ItemAddbyBarcode, by its MyId, whatever the barcode text was and whatever
        ' BarcodeScanCodeType_Id is.
        If DsDetail.Tables(0).Rows.Count = 0 And PostableItem_Visible = 0 Then
            DsDetail = MyDataSet("SELECT  items.item_id,items.ref,items_unit.Weight,items_unit.packing  ,''  as scancode  ,items.Display_Id ,items.item_name ,items.VoucherType_Id  ,items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id  ,items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier   ,items.TaxMethod_Id,items.Tax_Multiplier,items.Tax2_Multiplier  FROM items_unit  inner JOIN items ON items.item_id = items_unit.item_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.item_id=" & MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & "", "items")
        End If
        ' Only the first row is read. If several units of an item match, the unit MySQL returns
        ' first is the one used.
        If DsDetail.Tables(0).Rows.Count > 0 Then
            iDetail.Weight = DsDetail.Tables(0).Rows(0)("Weight")
            iDetail.barcode = DsDetail.Tables(0).Rows(0)("scancode")
            iDetail.item_id = DsDetail.Tables(0).Rows(0)("item_id")
            iDetail.ItemDisplay_Id = DsDetail.Tables(0).Rows(0)("display_id")
            iDetail.item_name = DsDetail.Tables(0).Rows(0)("item_name")
            iDetail.MinSelling_price = DsDetail.Tables(0).Rows(0)("min_price")
            iDetail.discounted_price = DsDetail.Tables(0).Rows(0)("discounted_price")
            iDetail.retail_price = DsDetail.Tables(0).Rows(0)("retail_price")
            iDetail.Current_Cost = DsDetail.Tables(0).Rows(0)("cost_price")
            iDetail.DiscPercent = 0
            iDetail.Disc2Percent = 0
            iDetail.TaxPercent = 0
            iDetail.Tax2Percent = 0
            iDetail.Wht1Percent = 0
            iDetail.Units_id = DsDetail.Tables(0).Rows(0)("itemunit_id")
            iDetail.Units_name = DsDetail.Tables(0).Rows(0)("uom_name")
            iDetail.UnitRateEqualTo = DsDetail.Tables(0).Rows(0)("multiplier")

            iDetail.TaxMethod_Id = DsDetail.Tables(0).Rows(0)("TaxMethod_Id")
            iDetail.Tax_Multiplier = DsDetail.Tables(0).Rows(0)("Tax_Multiplier")
            iDetail.Tax2_Multiplier = DsDetail.Tables(0).Rows(0)("Tax2_Multiplier")
            iDetail.Packing = DsDetail.Tables(0).Rows(0)("packing")
            iDetail.Ref = DsDetail.Tables(0).Rows(0)("ref")



            ' Sets the markup percent from the radio buttons: options 0 to 7 map to 0, 2, 4, 6, 8,
            ' 10, 15 and 20. The checks run in order, so a later checked option overrides an
            ' earlier one. With none checked, the markup stays 0.
            Dim Increase_Discounted_Price As Decimal = 0

            If Opt_PercentToAdd0.Checked = True Then
                Increase_Discounted_Price = 0
            End If
            If Opt_PercentToAdd1.Checked = True Then
                Increase_Discounted_Price = 2
            End If
            If Opt_PercentToAdd2.Checked = True Then
                Increase_Discounted_Price = 4
            End If
            If Opt_PercentToAdd3.Checked = True Then
                Increase_Discounted_Price = 6
            End If
            If Opt_PercentToAdd4.Checked = True Then
                Increase_Discounted_Price = 8
            End If
            If Opt_PercentToAdd5.Checked = True Then
                Increase_Discounted_Price = 10
            End If
            If Opt_PercentToAdd6.Checked = True Then
                Increase_Discounted_Price = 15
            End If
            If Opt_PercentToAdd7.Checked = True Then
                Increase_Discounted_Price = 20
            End If

            ' Adds the markup to the discounted price; for example, 500 with 10 percent gives 500
            ' * 10 / 100 + 500 = 550. Retail and minimum prices keep the values read from the item
            ' row.
            iDetail.discounted_price = ((iDetail.discounted_price * Increase_Discounted_Price) / 100) + iDetail.discounted_price



            ' Customer price list stage. Each attribute condition uses MySQL IF: when the row's
            ' _applicable flag is 1, the stored value must equal the line's value; otherwise the
            ' condition is true and that attribute is ignored. Attrib1 is compared with Expiry
            ' formatted by MySqlDateTime. The unit filter is added only when Unit_id was passed.
            If CustPriceList_Applicable = 1 Then
                Dim DsPrice As DataSet = MyDataSet("SELECT * FROM customer_pricelist WHERE (customer_id=" & Customer_id & ") and " & _
                                                     " customer_pricelist.item_id =" & iDetail.item_id & " " & IIf(Unit_id = 0, "", " and (customer_pricelist.unit_id=" & Unit_id & ") ") & " and if(customer_pricelist.Serial_applicable = 1 , customer_pricelist.Serial ='" & SqlEscape(Serial) & "', true) " & " and if(customer_pricelist.Attrib1_applicable = 1 , customer_pricelist.Attrib1 ='" & MySqlDateTime(Expiry) & "', true) " & " and if(customer_pricelist.Attrib2_applicable = 1 , customer_pricelist.Attrib2 ='" & SqlEscape(Attrib2) & "', true) " & " and if(customer_pricelist.Attrib3_applicable = 1 , customer_pricelist.Attrib3 ='" & SqlEscape(Attrib3) & "', true) " & " and if(customer_pricelist.Attrib4_applicable = 1 , customer_pricelist.Attrib4 ='" & SqlEscape(Attrib4) & "', true) " & " and if(customer_pricelist.Attrib5_applicable = 1 , customer_pricelist.Attrib5 ='" & SqlEscape(Attrib5) & "', true ) ", "customer_pricelist")
                If DsPrice.Tables(0).Rows.Count > 0 Then
                    ' A trade price of 0 keeps the marked-up price and the unit found earlier. A
                    ' nonzero trade price replaces both, so the markup no longer applies.
                    If DsPrice.Tables(0).Rows(0)("trade_price") <> 0 Then
                        iDetail.Units_id = DsPrice.Tables(0).Rows(0)("unit_id")
                        iDetail.discounted_price = DsPrice.Tables(0).Rows(0)("trade_price")
                    End If

                    ' The discount percents come from the first matching row even when its trade
                    ' price is 0.
                    iDetail.DiscPercent = DsPrice.Tables(0).Rows(0)("discount_percent")
                    iDetail.Disc2Percent = DsPrice.Tables(0).Rows(0)("discount2_percent")
                End If
            End If



            ' Last rate stage. It reuses the figures from this customer's most recent sale that
            ' matches the criteria set for the voucher type in vouchertype_trans. The voucher type
            ' is read from sender.Tag.
            If CustPreviousRate_Applicable = 1 Then
                Dim DsLastRateApplyOn As DataSet
                Dim intI As Integer
                Dim LastRateApplyOn_ItemId, LastRateApplyOn_Serial, LastRateApplyOn_Attrib1, LastRateApplyOn_Attrib2, LastRateApplyOn_Attrib3, LastRateApplyOn_Attrib4, LastRateApplyOn_Attrib5
                Dim strSQLCriteria As String
                Dim StrSql As String
                Dim DsOldRate As DataSet
                intI = 0
                LastRateApplyOn_ItemId = Nothing
                LastRateApplyOn_Serial = Nothing
                LastRateApplyOn_Attrib1 = Nothing
                LastRateApplyOn_Attrib2 = Nothing
                LastRateApplyOn_Attrib3 = Nothing
                LastRateApplyOn_Attrib4 = Nothing
                LastRateApplyOn_Attrib5 = Nothing
                DsLastRateApplyOn = MyDataSet("select * from vouchertype_trans where company_id=" & Company_id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=" & sender.Tag, "vouchertype_trans")

                ' Only the values of the last row survive this loop. Rows(0) is read again below
                ' for the voucher type, so at least one vouchertype_trans row must exist for this
                ' company, year and voucher type.
                For intI = 0 To DsLastRateApplyOn.Tables(0).Rows.Count - 1
                    With DsLastRateApplyOn.Tables(0).Rows(intI)
                        LastRateApplyOn_ItemId = .Item("LastRateApplyOn_ItemId")
                        LastRateApplyOn_Serial = .Item("LastRateApplyOn_Serial")
                        LastRateApplyOn_Attrib1 = .Item("LastRateApplyOn_Attrib1")
                        LastRateApplyOn_Attrib2 = .Item("LastRateApplyOn_Attrib2")
                        LastRateApplyOn_Attrib3 = .Item("LastRateApplyOn_Attrib3")
                        LastRateApplyOn_Attrib4 = .Item("LastRateApplyOn_Attrib4")
                        LastRateApplyOn_Attrib5 = .Item("LastRateApplyOn_Attrib5")
                    End With
                Next

                strSQLCriteria = ""
                ' Each nonzero LastRateApplyOn flag adds one equality filter. The item flag adds
                ' both the item and the rate unit, using Units_id as it stands after the price
                ' list stage. For example, item 7, unit 21 and serial A1, with only the item and
                ' serial flags set, give " and saletax_d.item_id=7 and saletax_d.rate_unitid=21
                ' and saletax_d.Serial='A1'".
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_ItemId = 0, "", " and saletax_d.item_id=" & iDetail.item_id)
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_ItemId = 0, "", " and saletax_d.rate_unitid=" & iDetail.Units_id)
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_Serial = 0, "", " and saletax_d.Serial='" & SqlEscape(Serial) & "'")
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_Attrib1 = 0, "", " and saletax_d.Attrib1='" & MySqlDateTime(Expiry) & "'")
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_Attrib2 = 0, "", " and saletax_d.Attrib2='" & SqlEscape(Attrib2) & "'")
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_Attrib3 = 0, "", " and saletax_d.Attrib3='" & SqlEscape(Attrib3) & "'")
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_Attrib4 = 0, "", " and saletax_d.Attrib4='" & SqlEscape(Attrib4) & "'")
                strSQLCriteria = strSQLCriteria & IIf(LastRateApplyOn_Attrib5 = 0, "", " and saletax_d.Attrib5='" & SqlEscape(Attrib5) & "'")
                strSQLCriteria = strSQLCriteria & " and saletax_m.vouchertype_id=" & DsLastRateApplyOn.Tables(0).Rows(0)("vouchertype_id")
                ' Sales are sorted newest first and only one row is kept, so the latest matching
                ' sale wins over older ones.
                StrSql = "SELECT saletax_d.*, items_unit.uom_name FROM saletax_d INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) INNER Join items ON (saletax_d.item_id = items.item_id) INNER Join items_unit ON (saletax_d.rate_unitid = items_unit.itemunit_id) where saletax_m.customer_id=" & MyConvertToDecimal(Customer_id) & strSQLCriteria & " order by saletax_m.dated desc LIMIT 1"
                DsOldRate = MyDataSet(StrSql, "saletax_d")
                If DsOldRate.Tables(0).Rows.Count > 0 Then
                    iDetail.Units_id = DsOldRate.Tables(0).Rows(0)("rate_unitid")
                    ' Stored rates are per rate unit; dividing by rate_unitequalto converts them,
                    ' so rate 1200 with rate_unitequalto 12 gives 100. MaxRate becomes
                    ' retail_price the same way, using MaxRate_unitequalto.
                    iDetail.discounted_price = DsOldRate.Tables(0).Rows(0)("rate") / DsOldRate.Tables(0).Rows(0)("rate_unitequalto")
                    iDetail.retail_price = DsOldRate.Tables(0).Rows(0)("MaxRate") / DsOldRate.Tables(0).Rows(0)("MaxRate_unitequalto")
                    iDetail.DiscPercent = DsOldRate.Tables(0).Rows(0)("disc_percent")
                    iDetail.Disc2Percent = DsOldRate.Tables(0).Rows(0)("disc2_percent")
                    ' A found sale also replaces Qty2 and Qty4, which otherwise stay at 1. It also
                    ' replaces the tax and withholding percents, which otherwise stay at 0.
                    iDetail.Qty2 = DsOldRate.Tables(0).Rows(0)("Qty2")
                    iDetail.Qty4 = DsOldRate.Tables(0).Rows(0)("Qty4")

                    iDetail.TaxPercent = DsOldRate.Tables(0).Rows(0)("tax_percent")
                    iDetail.Tax2Percent = DsOldRate.Tables(0).Rows(0)("tax2_percent")
                    iDetail.Wht1Percent = DsOldRate.Tables(0).Rows(0)("Wht1_percent")
                End If
            End If

            ' Price group stage. It reads the level of the unit chosen so far, which the earlier
            ' stages may have replaced. It then takes a rate from invoices of voucher type
            ' PriceGroupVoucherType_Id linked to this customer, for that level and item. Company
            ' and year come from the form's combos here, not from the Company_id and FiscalYear_id
            ' parameters.
            If PriceGroup_Applicable = 1 Then
                Dim DsLevel As DataSet = MyDataSet("select level from items_unit where itemunit_id=" & iDetail.Units_id, "items_unit")
                If DsLevel.Tables(0).Rows.Count > 0 Then
                    Dim QryOldPrice As String
                    Dim DsOldPrice As DataSet
                    Dim qry4 As String
                    QryOldPrice = " SELECT saletax_d.rate ,items_unit.level ,func_itemMultiplier(saletax_d.item_id,items_unit.itemunit_id) as multiplier " & _
                                            " FROM saletax_d INNER JOIN items_unit ON saletax_d.rate_unitid = items_unit.itemunit_id INNER JOIN saletax_m ON saletax_m.saletaxm_id = saletax_d.saletaxm_id INNER JOIN customers ON customers.PriceGroup_Id = saletax_m.saletaxm_id " & _
                                            " WHERE saletax_m.VoucherType_Id = " & PriceGroupVoucherType_Id & " AND customers.customer_id = " & MyConvertToDecimal(Customer_id) & " AND items_unit.level=" & DsLevel.Tables(0).Rows(0)(0) & " and (saletax_d.item_id=" & MyConvertToDecimal(iDetail.item_id) & ")" & _
                                            " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue
                    DsOldPrice = MyDataSet(QryOldPrice, "saletax_d")
                    ' The first row's rate replaces the discounted price outright, and
                    ' UnitRateEqualTo takes that row's multiplier. So when this stage finds a row,
                    ' it overrides every earlier stage.
                    If DsOldPrice.Tables(0).Rows.Count > 0 Then
                        iDetail.discounted_price = DsOldPrice.Tables(0).Rows(0)("rate")
                        iDetail.UnitRateEqualTo = DsOldPrice.Tables(0).Rows(0)("multiplier")
                    Else
                        qry4 = " SELECT saletax_d.rate ,items_unit.level ,func_itemMultiplier(saletax_d.item_id,items_unit.itemunit_id) as multiplier " & _
                                            " FROM saletax_d INNER JOIN items_unit ON saletax_d.rate_unitid = items_unit.itemunit_id INNER JOIN saletax_m ON saletax_m.saletaxm_id = saletax_d.saletaxm_id INNER JOIN customers ON customers.PriceGroup_Id = saletax_m.saletaxm_id INNER JOIN items ON saletax_d.item_id = items.head_Itemid " & _
                                            " WHERE saletax_m.VoucherType_Id = " & PriceGroupVoucherType_Id & " AND customers.customer_id = " & MyConvertToDecimal(Customer_id) & " AND items_unit.level=" & DsLevel.Tables(0).Rows(0)(0) & " and (items.item_id=" & MyConvertToDecimal(iDetail.item_id) & ")" & _
                                            " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue
                        DsOldPrice = MyDataSet(qry4, "saletax_d")
                        If DsOldPrice.Tables(0).Rows.Count > 0 Then
                            iDetail.discounted_price = DsOldPrice.Tables(0).Rows(0)("rate")
                            iDetail.UnitRateEqualTo = DsOldPrice.Tables(0).Rows(0)("multiplier")
                        End If
                    End If
                End If
            End If

        End If
        ' The iDetail is returned whether or not an item row was found. When none was found,
        ' item_id is still Nothing.
        Return iDetail
    End Function
End Class
