' Two functions build Crystal Reports record selection formulas from the same form controls, one
' for the purchaserice table and one for salerice_m with its salerice_articles_d detail rows. Each
' joins the checked ids from the item and party lists into comma lists. It then adds one
' "and"-terminated clause per filled filter, followed by the fiscal year, company and voucher type
' clauses that are always present, and closes with "True". Neither function keeps state or calls
' the other. Each only reads the controls, so they can be called in any order and as often as
' needed.
Partial Public Class rpt_PurchaseRiceReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a Crystal Reports record selection formula for the purchase report from the form's
    ''' filters. A single-id combo and its checked list both apply when set, so their results
    ''' intersect.
    ''' </summary>
    Private Function MakeCriteria_PurchaseRice() As String
        Dim mItem_n As String = ""
        ' Joins the checked item ids with commas, so ids 4, 7 and 9 give "4,7,9" for the "in
        ' [...]" clause. When nothing is checked the string stays empty and the clause is skipped.
        For Each mRow In Lst_Item_n.CheckedItems
            ' IIf evaluates both branches on every pass, which is harmless here because both are
            ' plain string joins. Testing the length first keeps the first id from getting a
            ' leading comma.
            mItem_n = IIf(Len(mItem_n) = 0, mRow("item_id").ToString, mItem_n + "," + mRow("item_id").ToString)
        Next
        Dim mParty_n As String = ""
        ' Party ids come from each checked row's "customer_id" column, but the purchase formula
        ' tests them against supplier_id.
        For Each mRow In Lst_Party_n.CheckedItems
            mParty_n = IIf(Len(mParty_n) = 0, mRow("customer_id").ToString, mParty_n + "," + mRow("customer_id").ToString)
        Next
        ' Invoice bounds apply only when IsNumeric accepts the text, and Val then writes the
        ' number, so "12" gives ">= 12". Dates are rebuilt from Year, Month and Day into Crystal's
        ' Date(y,m,d), so the local date format never reaches the formula. Text filters double
        ' single quotes and upper-case both sides, then wrap the text in "*" wildcards. Typing
        ' ab'c therefore gives like '*AB''C*', a case-insensitive substring match.
        Dim mQuery As String = ""
        ' Every optional clause ends in "and", and the chain always ends in "True" so the last
        ' "and" has a right operand. With no optional filter set, only the fiscal year, company
        ' and voucher type clauses remain.
        mQuery = mQuery + IIf(IsNumeric(Txt_InvFrom.Text) = False, "", "{purchaserice.display_id} >= " & Val(Txt_InvFrom.Text) & " and ") & _
                          IIf(IsNumeric(Txt_InvTo.Text) = False, "", "{purchaserice.display_id} <= " & Val(Txt_InvTo.Text) & " and ") & _
                          IIf(Dt_From.Checked = True, "{purchaserice.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.Day(Dt_From.Value) & ") and ", "") & _
                          IIf(Dt_To.Checked = True, "{purchaserice.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.Day(Dt_To.Value) & ") and ", "") & _
                          IIf(Txt_GP.Text = "", "", "UCASE({purchaserice.gp_no}) like '*" & UCase(Replace(Txt_GP.Text, "'", "''")) & "*' and  ") & _
                          IIf(Txt_Vehicle.Text = "", "", "UCASE({purchaserice.vehicle_no}) like '*" & UCase(Replace(Txt_Vehicle.Text, "'", "''")) & "*' and  ") & _
                          IIf(Txt_BLT.Text = "", "", "UCASE({purchaserice.blt_no}) like '*" & UCase(Replace(Txt_BLT.Text, "'", "''")) & "*' and  ") & _
                          IIf(SlcMultiCombo_Location.MyId = "", "", "{purchaserice.location_id} = " & SlcMultiCombo_Location.MyId & " and  ") & _
                          IIf(SlcMultiCombo_Item.MyId = "", "", "{purchaserice.article_id} = " & SlcMultiCombo_Item.MyId & " and  ") & _
                          IIf(mItem_n = "", "", "{purchaserice.article_id} in [" & mItem_n & "] and  ") & _
                          IIf(SlcMultiCombo_Crop.MyId = "", "", "{purchaserice.crop_id} = " & SlcMultiCombo_Crop.MyId & " and  ") & _
                          IIf(SlcMultiCombo_Brand.MyId = "", "", "{purchaserice.brand_id} = " & SlcMultiCombo_Brand.MyId & " and  ") & _
                          IIf(SlcMultiCombo_BagType.MyId = "", "", "{purchaserice.emptybag_articleid} = " & SlcMultiCombo_BagType.MyId & " and  ") & _
                          IIf(SlcMultiCombo_Customer.MyId = "", "", "{purchaserice.supplier_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & _
                          IIf(mParty_n = "", "", "{purchaserice.supplier_id} in [" & mParty_n & "] and  ") & _
                          IIf(SlcMultiCombo_CommissionAgent.MyId = "", "", "{purchaserice.commissionagent_id} = " & SlcMultiCombo_CommissionAgent.MyId & " and  ") & _
                          IIf(SlcMultiCombo_LabourContractor.MyId = "", "", "{purchaserice.labourcontractor_id} = " & SlcMultiCombo_LabourContractor.MyId & " and  ") & _
                          IIf(SlcMultiCombo_OtherServicesCont.MyId = "", "", "{purchaserice.otherchargescontractor_id} = " & SlcMultiCombo_OtherServicesCont.MyId & " and  ") & _
                          IIf(SlcMultiCombo_UnloadingContractor.MyId = "", "", "{purchaserice.unloadingcontractor_id} = " & SlcMultiCombo_UnloadingContractor.MyId & " and  ") & _
                          "{purchaserice.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
                          "{purchaserice.company_id} = " & Cmb_Companies.SelectedValue & " and  " & _
                          "{purchaserice.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
                          IIf(Txt_Remarks.Text = "", "", "UCASE({purchaserice.remarks}) like '*" & UCase(Replace(Txt_Remarks.Text, "'", "''")) & "*' and  ") & _
                          "True"
        ' With only Txt_InvFrom set to 100, the result reads "{purchaserice.display_id} >= 100 and
        ' " followed by the fiscal year, company and voucher type clauses and "True". The doubled
        ' spaces after some "and"s do not change the formula.
        Return mQuery
    End Function

    ''' <summary>
    ''' Uses the same scheme for the sale report. The gate pass, vehicle, location, item, crop and
    ''' brand filters test salerice_articles_d, and the rest test salerice_m. BLT, bag type, agents,
    ''' contractors and remarks are not applied here.
    ''' </summary>
    Private Function MakeCriteria_SaleRice() As String
        ' The item and party lists are rebuilt here rather than shared with the purchase function,
        ' so each builder reads the lists' current checked state.
        Dim mItem_n As String = ""
        For Each mRow In Lst_Item_n.CheckedItems
            mItem_n = IIf(Len(mItem_n) = 0, mRow("item_id").ToString, mItem_n + "," + mRow("item_id").ToString)
        Next
        Dim mParty_n As String = ""
        ' As in the purchase report, the party list's customer_id values are joined here and
        ' matched against salerice_m.customer_id.
        For Each mRow In Lst_Party_n.CheckedItems
            mParty_n = IIf(Len(mParty_n) = 0, mRow("customer_id").ToString, mParty_n + "," + mRow("customer_id").ToString)
        Next
        Dim mQuery As String = ""
        ' The quote doubling and wildcard scheme matches the purchase builder. Clauses on
        ' salerice_articles_d test detail rows, so a sale passes if any selected row of it
        ' matches.
        mQuery = mQuery + IIf(IsNumeric(Txt_InvFrom.Text) = False, "", "{salerice_m.display_id} >= " & Val(Txt_InvFrom.Text) & " and ") & _
                          IIf(IsNumeric(Txt_InvTo.Text) = False, "", "{salerice_m.display_id} <= " & Val(Txt_InvTo.Text) & " and ") & _
                          IIf(Dt_From.Checked = True, "{salerice_m.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.Day(Dt_From.Value) & ") and ", "") & _
                          IIf(Dt_To.Checked = True, "{salerice_m.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.Day(Dt_To.Value) & ") and ", "") & _
                          IIf(Txt_GP.Text = "", "", "UCASE({salerice_articles_d.gp_no}) like '*" & UCase(Replace(Txt_GP.Text, "'", "''")) & "*' and  ") & _
                          IIf(Txt_Vehicle.Text = "", "", "UCASE({salerice_articles_d.vehicle}) like '*" & UCase(Replace(Txt_Vehicle.Text, "'", "''")) & "*' and  ") & _
                          IIf(SlcMultiCombo_Location.MyId = "", "", "{salerice_articles_d.locationfrom_id} = " & SlcMultiCombo_Location.MyId & " and  ") & _
                          IIf(SlcMultiCombo_Item.MyId = "", "", "{salerice_articles_d.item_id} = " & SlcMultiCombo_Item.MyId & " and  ") & _
                          IIf(mItem_n = "", "", "{salerice_articles_d.item_id} in [" & mItem_n & "] and  ") & _
                          IIf(SlcMultiCombo_Crop.MyId = "", "", "{salerice_articles_d.crop_id} = " & SlcMultiCombo_Crop.MyId & " and  ") & _
                          IIf(SlcMultiCombo_Brand.MyId = "", "", "{salerice_articles_d.brand_id} = " & SlcMultiCombo_Brand.MyId & " and  ") & _
                          IIf(SlcMultiCombo_Customer.MyId = "", "", "{salerice_m.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & _
                          IIf(mParty_n = "", "", "{salerice_m.customer_id} in [" & mParty_n & "] and  ") & _
                          "{salerice_m.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
                          "{salerice_m.company_id} = " & Cmb_Companies.SelectedValue & " and  " & _
                          "{salerice_m.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
                          "True"
        ' Fiscal year and company go in as the raw SelectedValue of their combos, and
        ' baseTrans_VoucherType_Id is placed inside "in [...]". A value with nothing in it there
        ' would leave an empty or broken clause rather than one that is skipped.
        Return mQuery
    End Function


End Class
