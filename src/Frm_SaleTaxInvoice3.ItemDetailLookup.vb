' Looks up one sale item and its unit, then works out the price to offer for it. Item_Detail
' builds a query from the item id, unit id or scanned code, tries fallback queries when nothing
' matches, and copies the first row into an iDetail. It then raises the discounted price by the
' percent option checked on the form. Next it applies, in order, the customer price list, the
' customer's last sale rate and the price group rate, each switched on by a form flag, so a later
' step overwrites the price an earlier one set. SqlLiteral escapes the text values that are pasted
' into these statements, and form state (option buttons, combos, flags) is read directly rather
' than passed in.
Imports System.Data.DataTable
Imports System.IO.File
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports Microsoft.VisualBasic.Interaction
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for a quoted SQL string literal: each backslash is doubled, then each single
    ''' quote is doubled, e.g. a\b'c becomes a\\b''c. Only text placed between quotes goes through
    ''' it. Numeric pieces and the voucher type list are concatenated as they are.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return Strings.Replace(Strings.Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Returns an iDetail whose item_id stays at its default when no item matches, and the caller
    ''' tests that to report Not Found. Item_VoucherTypeId is placed inside an IN (...) list, so it
    ''' must be a comma-separated list of ids. In the last-rate step, sender.Tag is read as a
    ''' voucher type id.
    ''' </summary>
    Public Function Item_Detail(ByVal sender As Object, ByVal Item_VoucherTypeId As String, ByVal Customer_id As Long, ByVal barcode As String, ByVal item_id As Long, ByVal Serial As String, ByVal Expiry As Date, ByVal Attrib2 As String, ByVal Attrib3 As String, ByVal Attrib4 As String, ByVal Attrib5 As String, ByVal Company_id As Integer, ByVal FiscalYear_id As Integer, ByVal Unit_id As Long, Optional ByVal BarcodeScanCodeType_Id As Integer = 0) As iDetail
        ' Every field starts at a default so a miss returns a predictable object. The two factors
        ' start at 1, so a caller that multiplies or divides by them gets a neutral value.
        Dim iD As iDetail = New iDetail
        iD.Ref = Nothing
        iD.Weight = Nothing
        iD.barcode = Nothing
        iD.item_id = Nothing
        iD.ItemDisplay_Id = Nothing
        iD.item_name = Nothing
        iD.Units_id = Nothing
        iD.Units_name = Nothing
        iD.discounted_price = Nothing
        iD.retail_price = Nothing
        iD.MinSelling_price = Nothing
        iD.Current_Cost = Nothing
        iD.UnitRateEqualTo = 1
        iD.TaxMethod_Id = Nothing
        iD.Tax_Multiplier = Nothing
        iD.Packing = Nothing
        iD.Qty2 = 1
        Dim extra As String = ""
        Dim ExtraJoin As String = ""
        ' An explicit item or unit id narrows the search by key. When either is given, the barcode
        ' is not used in the filter at all.
        If item_id > 0 Then
            extra = extra & " and items.item_id=" & item_id & " "
        End If
        If Unit_id > 0 Then
            extra = extra & " and items_unit.itemunit_id=" & Unit_id & " "
        End If

        ' Mode 0 with no ids matches the scanned code or, for a numeric input, the item's display
        ' id. For example, "1025" matches scancode '1025' or display_id 1025, while "AB12" matches
        ' the scan code only. The scan code join is needed because the filter names that table.
        ' Its inner join drops units that have no scan code row.
        If Len(Trim(extra)) = 0 And BarcodeScanCodeType_Id = 0 Then
            extra = extra & " and (items_unit_scancodes.scancode='" & SqlLiteral(barcode) & "'" & IIf(IsNumeric(barcode), " or items.display_id=" & Common.MyConvertToDecimal(barcode), "") & ") "
            ExtraJoin = " inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id "
        ElseIf Len(Trim(extra)) = 0 And BarcodeScanCodeType_Id = 1 Then
            extra = " and items_unit_scancodes.scancode='" & SqlLiteral(barcode) & "'"
            ExtraJoin = " inner Join items_unit_scancodes ON items_unit.itemunit_id = items_unit_scancodes.itemunit_id "
        End If

        ' Main lookup. The scancode column takes one code per unit through a LIMIT 1 subquery, or
        ' '' when the unit has none. The multiplier column is the unit's factor from
        ' func_itemMultiplier. Only the first returned row is used below.
        Dim da As DataSet = Common.MyDataSet("SELECT  items.item_id,items.ref,items_unit.Weight,items_unit.packing  ,ifnull((select b.scancode from items_unit_scancodes b inner join items_unit a ON a.itemunit_id = b.itemunit_id where a.itemunit_id=items_unit.itemunit_id limit 1),'')  as scancode  ,items.Display_Id,items.item_name,items.VoucherType_Id  ,items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id  ,items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier  ,items.TaxMethod_Id,items.Tax_Multiplier  FROM items_unit " & ExtraJoin & " inner JOIN items ON items.item_id = items_unit.item_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") " & extra & "", "items")
        ' Fallback for mode 0 when PostableItem_Visible is 1: it matches the display id without
        ' the scan code join, so units with no codes can still be found. Scancode is returned as
        ' ''.
        If da.Tables(0).Rows.Count = 0 And PostableItem_Visible = 1 And BarcodeScanCodeType_Id = 0 Then
            da = Common.MyDataSet("SELECT  items.item_id,items.ref,items_unit.Weight,items_unit.packing  ,''  as scancode  ,items.Display_Id,items.item_name,items.VoucherType_Id  ,items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id  ,items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier   ,items.TaxMethod_Id,items.Tax_Multiplier  FROM items_unit  inner JOIN items ON items.item_id = items_unit.item_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.display_id=" & Common.MyConvertToDecimal(barcode) & "", "items")
        End If
        ' When PostableItem_Visible is 0, an empty result falls back to the item selected in
        ' SlcMultiCombo_ItemAddbyBarcode, whatever the scan mode.
        If da.Tables(0).Rows.Count = 0 And PostableItem_Visible = 0 Then
            da = Common.MyDataSet("SELECT  items.item_id,items.ref,items_unit.Weight,items_unit.packing  ,''  as scancode  ,items.Display_Id ,items.item_name ,items.VoucherType_Id  ,items_unit.itemunit_id,items_unit.discounted_price,items_unit.retail_price,items_unit.min_price,items_unit.cost_price,items_unit.currency_id  ,items_unit.uom_name ,func_itemMultiplier(items.item_id,items_unit.itemunit_id) as multiplier   ,items.TaxMethod_Id,items.Tax_Multiplier  FROM items_unit  inner JOIN items ON items.item_id = items_unit.item_id  where items.fiscalyear_id=" & FiscalYear_id & " and items.companies_id=" & Company_id & " and items.vouchertype_id in (" & Item_VoucherTypeId & ") and items.item_id=" & Common.MyConvertToDecimal(SlcMultiCombo_ItemAddbyBarcode.MyId) & "", "items")
        End If
        ' With no row, iD is returned with its defaults and none of the pricing steps run.
        If da.Tables(0).Rows.Count > 0 Then
            iD.Weight = da.Tables(0).Rows(0)("Weight")
            iD.barcode = da.Tables(0).Rows(0)("scancode")
            iD.item_id = da.Tables(0).Rows(0)("item_id")
            iD.ItemDisplay_Id = da.Tables(0).Rows(0)("display_id")
            iD.item_name = da.Tables(0).Rows(0)("item_name")
            iD.MinSelling_price = da.Tables(0).Rows(0)("min_price")
            iD.discounted_price = da.Tables(0).Rows(0)("discounted_price")
            iD.retail_price = da.Tables(0).Rows(0)("retail_price")
            iD.Current_Cost = da.Tables(0).Rows(0)("cost_price")

            ' The percents start at 0. Only the price list and last-rate steps below can set them.
            iD.DiscPercent = 0
            iD.Disc2Percent = 0
            iD.TaxPercent = 0
            iD.Tax2Percent = 0
            iD.Wht1Percent = 0
            iD.Units_id = da.Tables(0).Rows(0)("itemunit_id")
            iD.Units_name = da.Tables(0).Rows(0)("uom_name")
            iD.UnitRateEqualTo = da.Tables(0).Rows(0)("multiplier")
            iD.TaxMethod_Id = da.Tables(0).Rows(0)("TaxMethod_Id")
            iD.Tax_Multiplier = da.Tables(0).Rows(0)("Tax_Multiplier")
            iD.Packing = da.Tables(0).Rows(0)("packing")
            iD.Ref = da.Tables(0).Rows(0)("ref")


            ' The markup comes from the Opt_PercentToAdd buttons. The checks run in order, so if
            ' several were checked the last one would win. Only discounted_price is raised.
            ' Retail, minimum and cost prices stay as stored.
            Dim VAL As Decimal
            VAL = 0
            If Opt_PercentToAdd0.Checked = True Then
                VAL = 0
            End If
            If Opt_PercentToAdd1.Checked = True Then
                VAL = 2
            End If
            If Opt_PercentToAdd2.Checked = True Then
                VAL = 4
            End If
            If Opt_PercentToAdd3.Checked = True Then
                VAL = 6
            End If
            If Opt_PercentToAdd4.Checked = True Then
                VAL = 8
            End If
            If Opt_PercentToAdd5.Checked = True Then
                VAL = 10
            End If
            If Opt_PercentToAdd6.Checked = True Then
                VAL = 15
            End If
            If Opt_PercentToAdd7.Checked = True Then
                VAL = 20
            End If
            ' Adds VAL percent to the price, e.g. 50 with the 10 option gives 50 * 10 / 100 + 50 =
            ' 55.
            iD.discounted_price = ((iD.discounted_price * VAL) / 100) + iD.discounted_price 'for new change


            ' Matches the customer and item, and also the unit when one was passed. Each serial or
            ' attribute condition applies only where its _applicable flag is 1, otherwise if()
            ' yields true. Expiry is compared with Attrib1. Only the first matching row is used.
            If CustPriceList_Applicable = 1 Then
                Dim cpr As DataSet = Common.MyDataSet("SELECT * FROM customer_pricelist WHERE (customer_id=" & Customer_id & ") and " & _
                                                      " customer_pricelist.item_id =" & iD.item_id & " " & _
                                                      IIf(Unit_id = 0, "", " and (customer_pricelist.unit_id=" & Unit_id & ") ") & _
                                                      " and if(customer_pricelist.Serial_applicable = 1 , customer_pricelist.Serial ='" & SqlLiteral(Serial) & "', true) " & _
                                                      " and if(customer_pricelist.Attrib1_applicable = 1 , customer_pricelist.Attrib1 ='" & Common.MySqlDateTime(Expiry) & "', true) " & _
                                                      " and if(customer_pricelist.Attrib2_applicable = 1 , customer_pricelist.Attrib2 ='" & SqlLiteral(Attrib2) & "', true) " & _
                                                      " and if(customer_pricelist.Attrib3_applicable = 1 , customer_pricelist.Attrib3 ='" & SqlLiteral(Attrib3) & "', true) " & _
                                                      " and if(customer_pricelist.Attrib4_applicable = 1 , customer_pricelist.Attrib4 ='" & SqlLiteral(Attrib4) & "', true) " & _
                                                      " and if(customer_pricelist.Attrib5_applicable = 1 , customer_pricelist.Attrib5 ='" & SqlLiteral(Attrib5) & "', true ) ", "customer_pricelist")
                If cpr.Tables(0).Rows.Count > 0 Then
                    ' A nonzero trade price replaces both the marked-up price and the unit. The
                    ' two discount percents are copied even when the trade price is zero.
                    If cpr.Tables(0).Rows(0)("trade_price") <> 0 Then
                        iD.Units_id = cpr.Tables(0).Rows(0)("unit_id")
                        iD.discounted_price = cpr.Tables(0).Rows(0)("trade_price")
                    End If
                    iD.DiscPercent = cpr.Tables(0).Rows(0)("discount_percent")
                    iD.Disc2Percent = cpr.Tables(0).Rows(0)("discount2_percent")
                End If
            End If

            If CustPreviousRate_Applicable = 1 Then
                Dim v As DataSet = Common.MyDataSet("select * from vouchertype_trans where company_id=" & Company_id & " and fiscalyear_id=" & FiscalYear_id & " and vouchertype_id=" & sender.Tag, "vouchertype_trans")
                Dim i As Integer = 0
                Dim LastRateApplyOn_ItemId = Nothing
                Dim LastRateApplyOn_Serial = Nothing
                Dim LastRateApplyOn_Attrib1 = Nothing
                Dim LastRateApplyOn_Attrib2 = Nothing
                Dim LastRateApplyOn_Attrib3 = Nothing
                Dim LastRateApplyOn_Attrib4 = Nothing
                Dim LastRateApplyOn_Attrib5 = Nothing
                For i = 0 To v.Tables(0).Rows.Count - 1
                    With v.Tables(0).Rows(i)
                        LastRateApplyOn_ItemId = .Item("LastRateApplyOn_ItemId")
                        LastRateApplyOn_Serial = .Item("LastRateApplyOn_Serial")
                        LastRateApplyOn_Attrib1 = .Item("LastRateApplyOn_Attrib1")
                        LastRateApplyOn_Attrib2 = .Item("LastRateApplyOn_Attrib2")
                        LastRateApplyOn_Attrib3 = .Item("LastRateApplyOn_Attrib3")
                        LastRateApplyOn_Attrib4 = .Item("LastRateApplyOn_Attrib4")
                        LastRateApplyOn_Attrib5 = .Item("LastRateApplyOn_Attrib5")
                    End With
                Next
                Dim extraCon As String
                extraCon = ""
                ' A flag of 0 leaves that condition out. The item flag controls both the item
                ' filter and the rate unit filter, so the last rate is matched on the same item
                ' and unit. The unit is the one left by the price list step.
                extraCon = extraCon & IIf(LastRateApplyOn_ItemId = 0, "", " and saletax_d.item_id=" & iD.item_id)
                extraCon = extraCon & IIf(LastRateApplyOn_ItemId = 0, "", " and saletax_d.rate_unitid=" & iD.Units_id)
                extraCon = extraCon & IIf(LastRateApplyOn_Serial = 0, "", " and saletax_d.Serial='" & SqlLiteral(Serial) & "'")
                extraCon = extraCon & IIf(LastRateApplyOn_Attrib1 = 0, "", " and saletax_d.Attrib1='" & Common.MySqlDateTime(Expiry) & "'")
                extraCon = extraCon & IIf(LastRateApplyOn_Attrib2 = 0, "", " and saletax_d.Attrib2='" & SqlLiteral(Attrib2) & "'")
                extraCon = extraCon & IIf(LastRateApplyOn_Attrib3 = 0, "", " and saletax_d.Attrib3='" & SqlLiteral(Attrib3) & "'")
                extraCon = extraCon & IIf(LastRateApplyOn_Attrib4 = 0, "", " and saletax_d.Attrib4='" & SqlLiteral(Attrib4) & "'")
                extraCon = extraCon & IIf(LastRateApplyOn_Attrib5 = 0, "", " and saletax_d.Attrib5='" & SqlLiteral(Attrib5) & "'")
                ' Limits history to invoices of the voucher type stored on the first settings row.
                extraCon = extraCon & " and saletax_m.vouchertype_id=" & v.Tables(0).Rows(0)("vouchertype_id")
                ' Takes this customer's most recent matching invoice line by invoice date, as a
                ' single row.
                Dim Str As String = "SELECT saletax_d.*, items_unit.uom_name FROM saletax_d INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) INNER Join items ON (saletax_d.item_id = items.item_id) INNER Join items_unit ON (saletax_d.rate_unitid = items_unit.itemunit_id) where saletax_m.customer_id=" & Common.MyConvertToDecimal(Customer_id) & "" & extraCon & " order by saletax_m.dated desc LIMIT 1"
                Dim cpr As DataSet = Common.MyDataSet(Str, "saletax_d")
                If cpr.Tables(0).Rows.Count > 0 Then
                    iD.Units_id = cpr.Tables(0).Rows(0)("rate_unitid")
                    ' The stored rate is per rate unit, so it is divided by that unit's factor to
                    ' get a base unit price, e.g. 120 at a factor of 12 gives 10. The caller
                    ' multiplies it back by its own factor. The discounts, Qty2, tax and
                    ' withholding percents of that line are copied as well.
                    iD.discounted_price = cpr.Tables(0).Rows(0)("rate") / cpr.Tables(0).Rows(0)("rate_unitequalto")
                    iD.DiscPercent = cpr.Tables(0).Rows(0)("disc_percent")
                    iD.Disc2Percent = cpr.Tables(0).Rows(0)("disc2_percent")
                    iD.Qty2 = cpr.Tables(0).Rows(0)("Qty2")
                    iD.TaxPercent = cpr.Tables(0).Rows(0)("tax_percent")
                    iD.Tax2Percent = cpr.Tables(0).Rows(0)("tax2_percent")
                    iD.Wht1Percent = cpr.Tables(0).Rows(0)("Wht1_percent")
                End If
            End If

            ' The price group step looks up the level of the unit chosen so far, which earlier
            ' steps may have changed. It then reads the rate for that level from the price group
            ' voucher. The customer's PriceGroup_Id is joined to saletax_m.saletaxm_id, so it
            ' names that voucher. Company and fiscal year come from the form combos here, not from
            ' the parameters.
            If PriceGroup_Applicable = 1 Then
                Dim cpr As DataSet = Common.MyDataSet("select level from items_unit where itemunit_id=" & iD.Units_id, "items_unit")
                If cpr.Tables(0).Rows.Count > 0 Then
                    Dim Query As String = " SELECT saletax_d.rate " & _
                                         ",items_unit.level " & _
                                         ",func_itemMultiplier(saletax_d.item_id,items_unit.itemunit_id) as multiplier " & _
                                         " FROM saletax_d INNER JOIN items_unit ON saletax_d.rate_unitid = items_unit.itemunit_id " & _
                                         "INNER JOIN saletax_m ON saletax_m.saletaxm_id = saletax_d.saletaxm_id " & _
                                         "INNER JOIN customers ON customers.PriceGroup_Id = saletax_m.saletaxm_id  " & _
                                         "WHERE saletax_m.VoucherType_Id = " & PriceGroupVoucherType_Id & " " & _
                                         "AND customers.customer_id = " & Common.MyConvertToDecimal(Customer_id) & " " & _
                                         "AND items_unit.level=" & cpr.Tables(0).Rows(0)(0) & " and (saletax_d.item_id=" & Common.MyConvertToDecimal(iD.item_id) & ")" & _
                                         " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & "" & _
                                         " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ""
                    Dim UnitEqualTo As DataSet = Common.MyDataSet(Query, "saletax_d")
                    ' A group rate is taken as stored, per its unit, and UnitRateEqualTo is set to
                    ' that unit's factor so the caller scales it consistently.
                    If UnitEqualTo.Tables(0).Rows.Count > 0 Then
                        iD.discounted_price = UnitEqualTo.Tables(0).Rows(0)("rate")
                        iD.UnitRateEqualTo = UnitEqualTo.Tables(0).Rows(0)("multiplier")
                    Else
                        ' With no rate for the item itself, this second query looks for a rate
                        ' stored against the item's head item (items.head_Itemid), at the same
                        ' level.
                        Dim Query1 As String = " SELECT saletax_d.rate " & _
                                            ",items_unit.level " & _
                                            ",func_itemMultiplier(saletax_d.item_id,items_unit.itemunit_id) as multiplier " & _
                                            " FROM saletax_d INNER JOIN items_unit ON saletax_d.rate_unitid = items_unit.itemunit_id " & _
                                            "INNER JOIN saletax_m ON saletax_m.saletaxm_id = saletax_d.saletaxm_id " & _
                                            "INNER JOIN customers ON customers.PriceGroup_Id = saletax_m.saletaxm_id " & _
                                            "INNER JOIN items ON saletax_d.item_id = items.head_Itemid  " & _
                                            "WHERE saletax_m.VoucherType_Id = " & PriceGroupVoucherType_Id & " " & _
                                            "AND customers.customer_id = " & Common.MyConvertToDecimal(Customer_id) & " " & _
                                            "AND items_unit.level=" & cpr.Tables(0).Rows(0)(0) & " and (items.item_id=" & Common.MyConvertToDecimal(iD.item_id) & ")" & _
                                            " and saletax_m.companies_id=" & Cmb_Company.SelectedValue & "" & _
                                            " and saletax_m.fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & ""
                        Dim UnitEqualTo1 As DataSet = Common.MyDataSet(Query1, "saletax_d")
                        ' If neither query returns a row, the price and factor from the earlier
                        ' steps stay.
                        If UnitEqualTo1.Tables(0).Rows.Count > 0 Then
                            iD.discounted_price = UnitEqualTo1.Tables(0).Rows(0)("rate")
                            iD.UnitRateEqualTo = UnitEqualTo1.Tables(0).Rows(0)("multiplier")
                        End If
                    End If
                End If
            End If
        End If
        ' Returned by value of the object reference. The caller reads item_id to tell a hit from a
        ' miss.
        Return iD
    End Function


End Class
