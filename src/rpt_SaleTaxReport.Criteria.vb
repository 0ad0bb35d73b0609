' Builds the Crystal Reports record selection formula for the sale tax report from the filter
' controls on this form. Each filter that is set adds one clause ending in "and". The fiscal year,
' company and voucher type clauses are always added. A final "True" closes the chain so that the
' last "and" still has a right-hand side.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class rpt_SaleTaxReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a single formula string in Crystal syntax, with field references in braces, rather
    ''' than SQL. When no optional filter is set, the result holds only the fiscal year, company and
    ''' voucher type clauses followed by "True".
    ''' </summary>
    Private Function MakeCriteria() As String


        ' IIf is a function, so both of its branches are evaluated before one is picked. For
        ' example, Txt_InvFrom set to "100" and Txt_InvTo left blank adds a lower bound on
        ' display_id and no upper bound, since the blank text is not numeric. Dates are passed as
        ' Date(year, month, day), so any time of day is dropped. Text values have single quotes
        ' doubled. Ref and remarks are upper-cased on both sides and wrapped in * wildcards, which
        ' gives a case-insensitive contains match.
        Return IIf(Not IsNumeric(Txt_InvFrom.Text), "", "{saletax_m.display_id} >= " & Common.MyConvertToDecimal(Txt_InvFrom.Text) & " and ") & _
       IIf(Not IsNumeric(Txt_InvTo.Text), "", "{saletax_m.display_id} <= " & Common.MyConvertToDecimal(Txt_InvTo.Text) & " and ") & _
   IIf(Dt_From.Checked = True, "{saletax_m.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.Day(Dt_From.Value) & ") and ", "") & _
   IIf(Dt_To.Checked = True, "{saletax_m.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.Day(Dt_To.Value) & ") and ", "") & _
   IIf(SlcMultiCombo_Item.MyId = "", "", "{saletax_d.item_id} = " & SlcMultiCombo_Item.MyId & " and  ") & _
   IIf(SlcMultiCombo_Customer.MyId = "", "", "{saletax_m.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & _
     IIf(SlcMultiCombo_ItemType.MyId = "", "", "{items.itemscategory_id} = " & SlcMultiCombo_ItemType.MyId & " and  ") & _
      IIf(SlcMultiCombo_CustType.MyId = "", "", "{customers.customertype_id} = " & SlcMultiCombo_CustType.MyId & " and  ") & _
         IIf(SlcMultiCombo_Representative.MyId = "", "", "{saletax_m.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") & _
     IIf(SlcMultiCombo_Middleman.MyId = "", "", "{saletax_m.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") & _
     IIf(SlcMultiCombo_Zone.MyId = "", "", "{customers.zone_id} = " & SlcMultiCombo_Zone.MyId & " and  ") & _
     "{saletax_m.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & _
      "{saletax_m.companies_id} = " & Cmb_Companies.SelectedValue & " and  " & _
     IIf(Cmb_LetterHeads.SelectedIndex = -1, "", "{saletax_m.letterhead_id} = " & Cmb_LetterHeads.SelectedValue & " and  ") & _
                 "{saletax_m.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & _
 IIf(Txt_Serial.Text = "", "", "{saletax_d.Serial} = '" & Replace(Txt_Serial.Text, "'", "''") & "' and  ") & _
   IIf(Dt_ExpiryFrom.Checked = True, "{saletax_d.Attrib1} >= Date (" & Year(Dt_ExpiryFrom.Value) & "," & Month(Dt_ExpiryFrom.Value) & "," & Microsoft.VisualBasic.Day(Dt_ExpiryFrom.Value) & ") and ", "") & _
   IIf(Dt_ExpiryTo.Checked = True, "{saletax_d.Attrib1} <= Date (" & Year(Dt_ExpiryTo.Value) & "," & Month(Dt_ExpiryTo.Value) & "," & Microsoft.VisualBasic.Day(Dt_ExpiryTo.Value) & ") and ", "") & _
IIf(Cmb_Attrib2.Text = "", "", "{saletax_d.Attrib2} = '" & Replace(Cmb_Attrib2.Text, "'", "''") & "' and  ") & _
   IIf(Cmb_Attrib3.Text = "", "", "{saletax_d.Attrib3} = '" & Replace(Cmb_Attrib3.Text, "'", "''") & "' and  ") & _
   IIf(Cmb_Attrib4.Text = "", "", "{saletax_d.Attrib4} = '" & Replace(Cmb_Attrib4.Text, "'", "''") & "' and  ") & _
   IIf(Cmb_Attrib5.Text = "", "", "{saletax_d.Attrib5} = '" & Replace(Cmb_Attrib5.Text, "'", "''") & "' and  ") & _
   IIf(Txt_Ref.Text = "", "", "UCASE({saletax_m.ref_no}) like '*" & UCase(Replace(Txt_Ref.Text, "'", "''")) & "*' and  ") & _
IIf(Txt_Remarks.Text = "", "", "UCASE({saletax_m.remarks}) like '*" & UCase(Replace(Txt_Remarks.Text, "'", "''")) & "*' and  ") & _
IIf(SlcMultiCombo_Brand.MyId = "", "", "{items.brand_id} = " & SlcMultiCombo_Brand.MyId & " and  ") & _
IIf(SlcMultiCombo_Origin.MyId = "", "", "{items.origin_id} = " & SlcMultiCombo_Origin.MyId & " and  ") & _
IIf(SlcMultiCombo_Group1.MyId = "", "", "{items.group1_id} = " & SlcMultiCombo_Group1.MyId & " and  ") & _
IIf(SlcMultiCombo_Group2.MyId = "", "", "{items.group2_id} = " & SlcMultiCombo_Group2.MyId & " and  ") & _
"True"
    End Function




End Class
