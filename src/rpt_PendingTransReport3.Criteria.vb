' Turns the form's filter controls into one Crystal Reports record selection formula over the
' saletax_m, saletax_d, items, customers, rep and saletax_m_token tables. MakeCriteria first
' gathers the ids checked in four list boxes. It then appends one clause for each filled-in
' control, whether a single-pick combo or a checked list. Generate_Report sets the result as the
' viewer's base formula and appends user and balance clauses after it, so the returned text must
' be a complete expression.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.IO.File
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions

Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the Crystal Reports record selection formula. Each optional filter adds "condition
    ''' and " or nothing, and the chain ends with "True", so any mix of filters, including none,
    ''' still forms a valid expression. Fiscal year, company and voucher type are always
    ''' constrained.
    ''' </summary>
    Private Function MakeCriteria() As String
        ' Sel collects item ids, Sel2 customer ids, Sel3 ids from the representative list and Sel4
        ' ids from the item type list; each stays empty when nothing in its list is checked.
        Dim Sel, Sel2, Sel3, Sel4 As String
        ' Checked ids are joined with commas; for example, 3, 7 and 12 give "3,7,12" for an "in
        ' [3,7,12]" clause. An empty list leaves the clause out instead of emitting "in []".
        Sel = ""
        ' Each checked entry is indexed by column name, so every entry must carry an item_id
        ' column or the lookup fails.
        For Each c In Lst_Item_n.CheckedItems
            ' Because IIf evaluates both branches, the comma-joined form is also built for the
            ' first id and then discarded; only the branch chosen by the length test is kept.
            Sel = IIf(Len(Sel) = 0, c("item_id").ToString, Sel & "," & c("item_id").ToString)
        Next
        Sel2 = ""
        ' Customer ids are read from the party list's customer_id column. This list clause and the
        ' single customer combo are both joined with "and", so when both are set a record must
        ' satisfy each of them.
        For Each c In Lst_Party_n.CheckedItems
            ' For example, checking customers 5 and 9 yields "{saletax_m.customer_id} in [5,9] and
            ' " in the formula.
            Sel2 = IIf(Len(Sel2) = 0, c("customer_id").ToString, Sel2 & "," & c("customer_id").ToString)
        Next
        Sel3 = ""
        ' The representative list is filled from customer_type, so its ids come from
        ' customertype_id, yet below they are matched against saletax_m.rep_id.
        For Each c In Lst_Representative_n.CheckedItems
            ' Its clause below has no visibility test, so ids still checked here keep filtering
            ' after the list panel is swapped back to the single combo.
            Sel3 = IIf(Len(Sel3) = 0, c("customertype_id").ToString, Sel3 & "," & c("customertype_id").ToString)
        Next
        Sel4 = ""
        ' Item type ids are matched against items.itemscategory_id. That clause applies only while
        ' Tlp_ItemType_n is visible, and the single item type combo applies only while
        ' Tlp_ItemType is visible; the picture clicks show one panel and hide the other.
        For Each c In Lst_ItemType_n.CheckedItems
            Sel4 = IIf(Len(Sel4) = 0, c("customertype_id").ToString, Sel4 & "," & c("customertype_id").ToString)
        Next
        ' IIf evaluates both branches, so MyConvertToDecimal and the date parts run even when a
        ' field is not numeric or a picker is unchecked, and they must not throw on such input.
        Return IIf(IsNumeric(Txt_InvFrom.Text) = False, "", "{saletax_m.display_id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ") & _
                IIf(IsNumeric(Txt_InvTo.Text) = False, "", "{saletax_m.display_id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ") & _
                IIf(Dt_From.Checked = True, "{saletax_m.dated} >= Datetime (" & Year(Dt_From.Value) & "," & _
                                                Month(Dt_From.Value) & "," & _
                                                DateAndTime.Day(Dt_From.Value) & "," & _
                                                Hour(Dt_From.Value) & "," & _
                                                Minute(Dt_From.Value) & "," & _
                                                Second(Dt_From.Value) & ") and ", "") & _
                IIf(Dt_To.Checked = True, "{saletax_m.dated} <= Datetime (" & Year(Dt_To.Value) & "," & _
                                                Month(Dt_To.Value) & "," & _
                                                DateAndTime.Day(Dt_To.Value) & "," & _
                                                Hour(Dt_To.Value) & "," & _
                                                Minute(Dt_To.Value) & "," & _
                                                Second(Dt_To.Value) & ") and ", "") & _
                IIf(SlcMultiCombo_Item.MyId = "", "", "{items.item_name} = '" & Strings.Replace(SlcMultiCombo_Item.MyText, "'", "''") & "' and  ") & _
                IIf(Sel = "", "", "{saletax_d.item_id} in [" & Sel & "] and  ") & _
                IIf(SlcMultiCombo_ItemClass.MyId = "", "", "{items.head_Itemid} = " & SlcMultiCombo_ItemClass.MyId & " and  ") & _
                IIf(SlcMultiCombo_Customer.MyId = "", "", "{saletax_m.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & _
                IIf(Sel2 = "", "", "{saletax_m.customer_id} in [" & Sel2 & "] and  ") & _
                IIf(MyConvertToDecimal(SlcMultiCombo_ItemType.MyId) <> 0 And Tlp_ItemType.Visible = True, "{items.itemscategory_id} = " & MyConvertToDecimal(SlcMultiCombo_ItemType.MyId) & " and  ", "") & _
                IIf(Sel4 <> "" And Tlp_ItemType_n.Visible = True, "{items.itemscategory_id} in [" & Sel4 & "] and  ", "") & _
                IIf(SlcMultiCombo_CustType.MyId = "", "", "{customers.customertype_id} = " & SlcMultiCombo_CustType.MyId & " and  ") & _
                IIf(SlcMultiCombo_Location.MyId = "", "", "{saletax_d.locationD_id} = " & SlcMultiCombo_Location.MyId & " and  ") & _
                IIf(SlcMultiCombo_LocationTo.MyId = "", "", "{saletax_d.locationDto_id} = " & SlcMultiCombo_LocationTo.MyId & " and  ") & _
                IIf(SlcMultiCombo_Representative.MyId = "", "", "{saletax_m.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") & _
                IIf(Sel3 <> "", "{saletax_m.rep_id} in [" & Sel3 & "] and  ", "") & _
                IIf(SlcMultiCombo_RepHead.MyId = "", "", "{rep.head_coaid} = " & SlcMultiCombo_RepHead.MyId & " and  ") & _
                IIf(SlcMultiCombo_Middleman.MyId = "", "", "{saletax_m.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") & _
                IIf(SlcMultiCombo_Zone.MyId = "", "", "{customers.zone_id} = " & SlcMultiCombo_Zone.MyId & " and  ") & _
                "{saletax_m.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
                "{saletax_m.companies_id} = " & Cmb_Companies.SelectedValue & " and  " & _
                IIf(Cmb_LetterHeads.SelectedValue = 0, "", "{saletax_m.letterhead_id} = " & Cmb_LetterHeads.SelectedValue & " and  ") & _
                "{saletax_m.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
                IIf(Txt_Serial.Text = "", "", "{saletax_d.Serial} = '" & Strings.Replace(Txt_Serial.Text, "'", "''") & "' and  ") & _
                IIf(Dt_ExpiryFrom.Checked = True, "{saletax_d.Attrib1} >= Date (" & Year(Dt_ExpiryFrom.Value) & "," & _
                                                Month(Dt_ExpiryFrom.Value) & "," & _
                                                DateAndTime.Day(Dt_ExpiryFrom.Value) & ") and ", "") & _
                IIf(Dt_ExpiryTo.Checked = True, "{saletax_d.Attrib1} <= Date (" & Year(Dt_ExpiryTo.Value) & "," & _
                                                Month(Dt_ExpiryTo.Value) & "," & _
                                                DateAndTime.Day(Dt_ExpiryTo.Value) & ") and ", "") & _
                IIf(Cmb_Attrib2.Text = "", "", "{saletax_d.Attrib2} = '" & Strings.Replace(Cmb_Attrib2.Text, "'", "''") & "' and  ") & _
                IIf(Cmb_Attrib3.Text = "", "", "{saletax_d.Attrib3} = '" & Strings.Replace(Cmb_Attrib3.Text, "'", "''") & "' and  ") & _
                IIf(Cmb_Attrib4.Text = "", "", "{saletax_d.Attrib4} = '" & Strings.Replace(Cmb_Attrib4.Text, "'", "''") & "' and  ") & _
                IIf(Cmb_Attrib5.Text = "", "", "{saletax_d.Attrib5} = '" & Strings.Replace(Cmb_Attrib5.Text, "'", "''") & "' and  ") & _
                IIf(Txt_Ref.Text = "", "", "UCASE({saletax_m.ref_no}) like '*" & UCase(Strings.Replace(Txt_Ref.Text, "'", "''")) & "*' and  ") & _
                IIf(Txt_Remarks.Text = "", "", "UCASE({saletax_m.remarks}) like '*" & UCase(Strings.Replace(Txt_Remarks.Text, "'", "''")) & "*' and  ") & _
                IIf(SlcMultiCombo_BrandCust.MyId = "", "", "{items.BrandCust_Id} = " & SlcMultiCombo_BrandCust.MyId & " and  ") & _
                IIf(SlcMultiCombo_Brand.MyId = "", "", "{items.Brand_Id} = " & SlcMultiCombo_Brand.MyId & " and  ") & _
                IIf(SlcMultiCombo_Origin.MyId = "", "", "{items.origin_id} = " & SlcMultiCombo_Origin.MyId & " and  ") & _
                IIf(SlcMultiCombo_Group1.MyId = "", "", "{items.group1_id} = " & SlcMultiCombo_Group1.MyId & " and  ") & _
                IIf(SlcMultiCombo_Group2.MyId = "", "", "{items.group2_id} = " & SlcMultiCombo_Group2.MyId & " and  ") & _
                IIf(IsNumeric(Txt_ParentSaletaxMId_From.Text) = False Or Tlp_ParentSaletaxMId.Visible = False, "", "{saletax_m_token.display_Id} >= " & MyConvertToDecimal(Txt_ParentSaletaxMId_From.Text) & " and ") & _
                IIf(IsNumeric(Txt_ParentSaletaxMId_To.Text) = False Or Tlp_ParentSaletaxMId.Visible = False, "", "{saletax_m_token.display_Id} <= " & MyConvertToDecimal(Txt_ParentSaletaxMId_To.Text) & " and ") & _
                "True"
    End Function
End Class
