' Sets up the filter controls of a pending-transactions sale tax report and turns their values
' into a report selection formula. On load, the company and fiscal-year combos are filled and
' selected first, because the letterhead query and the date range both read their selected values.
' MakeCriteria_pending then reads those same controls to build the formula.
Partial Public Class rpt_SaleTaxReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each optional filter adds a clause ending in " and " only when set, and the fixed fiscal
    ''' year, company, voucher type and bal_qty clauses close the chain, so no "and" is left
    ''' trailing. For example, an InvFrom of "10" adds "{qry_pendingtrans.id} &gt;= 10 and ". Dates
    ''' become Date(y,m,d) literals without time, and baseTrans_VoucherType_Id goes inside [ ] as an
    ''' "in" list.
    ''' </summary>
    Private Function MakeCriteria_pending() As String
        Return _
          "" _
          & IIf(IsNumeric(Txt_InvFrom.Text), "{qry_pendingtrans.id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ", "") _
          & IIf(IsNumeric(Txt_InvTo.Text), "{qry_pendingtrans.id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ", "") _
          & IIf(Dt_From.Checked, "{qry_pendingtrans.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ") and ", "") _
          & IIf(Dt_To.Checked, "{qry_pendingtrans.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ") and ", "") _
          & IIf(SlcMultiCombo_Item.MyId = "", "", "{qry_pendingtrans.item_id} = " & SlcMultiCombo_Item.MyId & " and  ") _
          & IIf(SlcMultiCombo_Customer.MyId = "", "", "{qry_pendingtrans.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") _
          & IIf(SlcMultiCombo_Representative.MyId = "", "", "{qry_pendingtrans.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") _
          & IIf(SlcMultiCombo_Middleman.MyId = "", "", "{qry_pendingtrans.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") _
          & "{qry_pendingtrans.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " _
          & "{qry_pendingtrans.companies_id} = " & Cmb_Companies.SelectedValue & " and  " _
          & "{qry_pendingtrans.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " _
          & "{qry_pendingtrans.bal_qty}<>0"
    End Function
    Private Sub rpt_VoucherRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When bounded, the combo is locked to the bound id; otherwise it shows the global
        ' default.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        Else
            ShowComboText(Cmb_Companies, Global_CompanyId)
        End If

        ' This must run after the company and fiscal-year combos are selected, since its where
        ' clause uses their SelectedValue.
        FillComboBox(Cmb_LetterHeads, "LetterHeads", "LetterHeads.letterhead_id", "LetterHeads.letterhead_name", " where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, "")

        ' With no comma there is a single voucher type and a letterhead is preselected; a
        ' comma-separated list leaves it unselected.
        If InStr(baseTrans_VoucherType_Id, ",") = 0 Then
            If LetterHead_Bounded = 1 Then
                Cmb_LetterHeads.Enabled = False
                ShowComboText(Cmb_LetterHeads, LetterHead_Id)

            Else
                If Cmb_LetterHeads.Items.Count > 0 Then
                    Cmb_LetterHeads.SelectedIndex = 0
                End If
            End If
        Else
            Cmb_LetterHeads.SelectedIndex = -1
        End If

        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim Cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            ' The picker's start is set to the fiscal year's dt_from.
            Dt_From.Value = Cmd.ExecuteScalar
            ' One second before tomorrow's midnight, so Dt_To ends today at 23:59:59.
            Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        End If
        Setup_VoucherType()
    End Sub
End Class
