' Builds the record-selection formulas for the travel report form, in Crystal Reports syntax, from
' the form's filter controls. MakeCriteria filters sale-tax master and detail rows together with
' item, customer and rep fields. MakeCriteria_pending builds a shorter formula over the
' pending-transactions query. Both rely on the fiscal year, company and voucher type being
' selected. They also rely on baseTrans_VoucherType_Id holding a comma-separated id list that can
' sit inside square brackets.
Imports MyGeneralLib
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TravelReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each optional filter adds a clause ending in "and", and a filter that is empty or unchecked
    ''' adds nothing. The constant True at the end closes the last "and" so the formula stays valid.
    ''' With no optional filters it reduces to fiscal year, company and voucher type.
    ''' </summary>
    Private Function MakeCriteria() As String
        ' Each of the four loops joins the ids of the checked list items with commas, for use in a
        ' Crystal "in [...]" list. For example, checked items with ids 4 and 9 give "4,9". With
        ' nothing checked the string stays empty and its clause is skipped.
        Dim StrIds As String = ""
        For Each lst As Object In Lst_Item_n.CheckedItems
            StrIds = IIf(Len(StrIds) = 0, lst("item_id").ToString, StrIds & "," & lst("item_id").ToString)
        Next
        Dim strid_party As String = ""
        For Each lst As Object In Lst_Party_n.CheckedItems
            strid_party = IIf(Len(strid_party) = 0, lst("customer_id").ToString, strid_party & "," & lst("customer_id").ToString)
        Next
        Dim strid_representative As String = ""
        For Each lst As Object In Lst_Representative_n.CheckedItems
            strid_representative = IIf(Len(strid_representative) = 0, lst("customertype_id").ToString, strid_representative & "," & lst("customertype_id").ToString)
        Next
        ' The ids for the item-type list come from the "customertype_id" column, as for the
        ' representative list. They are compared against items.itemscategory_id below.
        Dim stritemTypeid As String = ""
        For Each lst As Object In Lst_ItemType_n.CheckedItems
            stritemTypeid = IIf(Len(stritemTypeid) = 0, lst("customertype_id").ToString, stritemTypeid & "," & lst("customertype_id").ToString)
        Next

        ' IIf evaluates both branches before choosing one, so MyConvertToDecimal runs even when
        ' the text is not numeric. Only the IsNumeric test decides whether the clause is used.
        ' Dates are written as Date (year,month,day) from the picker's parts, so the time of day
        ' is dropped. The single pick and the checked list for the same field can both apply, and
        ' their clauses are joined with "and". The item-type clauses apply only while their panels
        ' are visible. A letterhead value of 0 means no letterhead filter. Text values have their
        ' single quotes doubled so they stay inside the quoted literal. For ref and remarks, both
        ' sides are uppercased and wrapped in * wildcards, so the match is a substring match that
        ' ignores case.
        Return IIf(Not IsNumeric(Txt_InvFrom.Text), "", "{saletax_m.display_id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ") & _
IIf(Not IsNumeric(Txt_InvTo.Text), "", "{saletax_m.display_id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ") & _
IIf(Dt_From.Checked = True, "{saletax_m.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ") " & "and ", "") & _
IIf(Dt_To.Checked = True, "{saletax_m.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ") " & "and ", "") & _
IIf(SlcMultiCombo_Item.MyId = "", "", "{saletax_d.item_id} = " & SlcMultiCombo_Item.MyId & " and  ") & IIf(StrIds = "", "", "{saletax_d.item_id} in [" & StrIds & "] and  ") & _
IIf(SlcMultiCombo_ItemClass.MyId = "", "", "{items.head_Itemid} = " & SlcMultiCombo_ItemClass.MyId & " and  ") & _
IIf(SlcMultiCombo_Customer.MyId = "", "", "{saletax_m.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & IIf(strid_party = "", "", "{saletax_m.customer_id} in [" & strid_party & "] and  ") & _
IIf(Not MyConvertToDecimal(SlcMultiCombo_ItemType.MyId) = 0 And Tlp_ItemType.Visible = True, "{items.itemscategory_id} = " & MyConvertToDecimal(SlcMultiCombo_ItemType.MyId) & " and  ", "") & _
IIf(Not stritemTypeid = "" And Tlp_ItemType_n.Visible = True, "{items.itemscategory_id} in [" & stritemTypeid & "] and  ", "") & _
               IIf(SlcMultiCombo_CustType.MyId = "", "", "{customers.customertype_id} = " & SlcMultiCombo_CustType.MyId & " and  ") & _
            IIf(SlcMultiCombo_Location.MyId = "", "", "{saletax_d.locationD_id} = " & SlcMultiCombo_Location.MyId & " and  ") & _
            IIf(SlcMultiCombo_LocationTo.MyId = "", "", "{saletax_d.locationDto_id} = " & SlcMultiCombo_LocationTo.MyId & " and  ") & _
            IIf(SlcMultiCombo_Representative.MyId = "", "", "{saletax_m.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") & IIf(strid_representative = "", "", "{saletax_m.rep_id} in [" & strid_representative & "] and  ") & _
              IIf(SlcMultiCombo_RepHead.MyId = "", "", "{rep.head_coaid} = " & SlcMultiCombo_RepHead.MyId & " and  ") & _
  IIf(SlcMultiCombo_Middleman.MyId = "", "", "{saletax_m.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") & _
            IIf(SlcMultiCombo_Zone.MyId = "", "", "{customers.zone_id} = " & SlcMultiCombo_Zone.MyId & " and  ") & _
            "{saletax_m.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
            "{saletax_m.companies_id} = " & Cmb_Companies.SelectedValue & " and  " & _
   IIf(Cmb_LetterHeads.SelectedValue = 0, "", "{saletax_m.letterhead_id} = " & Cmb_LetterHeads.SelectedValue & " and  ") & _
            "{saletax_m.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
 IIf(Txt_Serial.Text = "", "", "{saletax_d.Serial} = '" & Replace(Txt_Serial.Text, "'", "''") & "' and  ") & _
IIf(Dt_ExpiryFrom.Checked = True, "{saletax_d.Attrib1} >= Date (" & Year(Dt_ExpiryFrom.Value) & "," & Month(Dt_ExpiryFrom.Value) & "," & DateAndTime.Day(Dt_ExpiryFrom.Value) & ") " & "and ", "") & _
IIf(Dt_ExpiryTo.Checked = True, "{saletax_d.Attrib1} <= Date (" & Year(Dt_ExpiryTo.Value) & "," & Month(Dt_ExpiryTo.Value) & "," & DateAndTime.Day(Dt_ExpiryTo.Value) & ") " & "and ", "") & _
IIf(Cmb_Attrib2.Text = "", "", "{saletax_d.Attrib2} = '" & Replace(Cmb_Attrib2.Text, "'", "''") & "' and  ") & _
      IIf(Cmb_Attrib3.Text = "", "", "{saletax_d.Attrib3} = '" & Replace(Cmb_Attrib3.Text, "'", "''") & "' and  ") & _
                  IIf(Cmb_Attrib4.Text = "", "", "{saletax_d.Attrib4} = '" & Replace(Cmb_Attrib4.Text, "'", "''") & "' and  ") & _
      IIf(Cmb_Attrib5.Text = "", "", "{saletax_d.Attrib5} = '" & Replace(Cmb_Attrib5.Text, "'", "''") & "' and  ") & _
     IIf(Txt_Ref.Text = "", "", "UCASE({saletax_m.ref_no}) like '*" & Replace(UCase(Txt_Ref.Text), "'", "''") & "*' and  ") & _
      IIf(Txt_Remarks.Text = "", "", "UCASE({saletax_m.remarks}) like '*" & Replace(UCase(Txt_Remarks.Text), "'", "''") & "*' and  ") & _
               IIf(SlcMultiCombo_BrandCust.MyId = "", "", "{items.BrandCust_Id} = " & SlcMultiCombo_BrandCust.MyId & " and  ") & _
              IIf(SlcMultiCombo_Brand.MyId = "", "", "{items.Brand_Id} = " & SlcMultiCombo_Brand.MyId & " and  ") & _
              IIf(SlcMultiCombo_Origin.MyId = "", "", "{items.origin_id} = " & SlcMultiCombo_Origin.MyId & " and  ") & _
              IIf(SlcMultiCombo_Group1.MyId = "", "", "{items.group1_id} = " & SlcMultiCombo_Group1.MyId & " and  ") & _
              IIf(SlcMultiCombo_Group2.MyId = "", "", "{items.group2_id} = " & SlcMultiCombo_Group2.MyId & " and  ") & _
         "True"
    End Function

    ''' <summary>
    ''' Uses the same controls as MakeCriteria but only a subset of them, mapped onto
    ''' qry_pendingtrans fields.
    ''' </summary>
    Private Function MakeCriteria_pending() As String

        ' The invoice range here compares against qry_pendingtrans.id rather than a display
        ' number. Instead of True, the formula ends with bal_qty<>0, so only rows with a remaining
        ' balance quantity are selected even when no other filter is set.
        Return IIf(Not IsNumeric(Txt_InvFrom.Text), "", "{qry_pendingtrans.id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ") & _
IIf(Not IsNumeric(Txt_InvTo.Text), "", "{qry_pendingtrans.id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ") & _
IIf(Dt_From.Checked = True, "{qry_pendingtrans.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ") " & "and ", "") & _
IIf(Dt_To.Checked = True, "{qry_pendingtrans.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ") " & "and ", "") & _
         IIf(SlcMultiCombo_Item.MyId = "", "", "{qry_pendingtrans.item_id} = " & SlcMultiCombo_Item.MyId & " and  ") & _
          IIf(SlcMultiCombo_Customer.MyId = "", "", "{qry_pendingtrans.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & _
         IIf(SlcMultiCombo_Representative.MyId = "", "", "{qry_pendingtrans.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") & _
          IIf(SlcMultiCombo_Middleman.MyId = "", "", "{qry_pendingtrans.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") & _
            "{qry_pendingtrans.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
            "{qry_pendingtrans.companies_id} = " & Cmb_Companies.SelectedValue & " and  " & _
             "{qry_pendingtrans.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
                             "{qry_pendingtrans.bal_qty}<>0"
    End Function

End Class
