' Builds the record selection formula for the pending-transactions report from the form's filter
' controls, and presets those controls when the form loads. Loading fills the company and
' fiscal-year combos, locks any combo whose bounded flag is 1, and reads the selected fiscal
' year's date range from MySQL. The formula reads Cmb_FiscalYear and Cmb_Companies
' unconditionally, so it depends on the selections made during load.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_PendingTransReport3
    Inherits System.Windows.Forms.Form

    Private Function MakeCriteria_pending() As String
        ' An optional filter adds a clause ending in " and " only when its control holds a value,
        ' so non-numeric invoice bounds, unchecked date pickers and empty MyId values drop out.
        ' The fiscal year, company, voucher-type list and nonzero balance are always appended
        ' last, so the formula never ends on a dangling "and". Example: with Txt_InvFrom "5" and
        ' every other filter empty, the formula starts "{qry_pendingtrans.id} >= 5 and
        ' {qry_pendingtrans.fiscalyear_id} = ...".
        MakeCriteria_pending = IIf(Not IsNumeric(Txt_InvFrom.Text), "", "{qry_pendingtrans.id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ") & IIf(Not IsNumeric(Txt_InvTo.Text), "", "{qry_pendingtrans.id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ") & IIf(Dt_From.Checked, "{qry_pendingtrans.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & DateAndTime.Day(Dt_From.Value) & ") and ", "") & IIf(Dt_To.Checked, "{qry_pendingtrans.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & DateAndTime.Day(Dt_To.Value) & ") and ", "") & IIf(SlcMultiCombo_Item.MyId = "", "", "{qry_pendingtrans.item_id} = " & SlcMultiCombo_Item.MyId & " and  ") & IIf(SlcMultiCombo_Customer.MyId = "", "", "{qry_pendingtrans.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") & IIf(SlcMultiCombo_Representative.MyId = "", "", "{qry_pendingtrans.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") & IIf(SlcMultiCombo_Middleman.MyId = "", "", "{qry_pendingtrans.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") & "{qry_pendingtrans.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " & "{qry_pendingtrans.companies_id} = " & Cmb_Companies.SelectedValue & " and  " & "{qry_pendingtrans.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " & "{qry_pendingtrans.bal_qty}<>0"

    End Function

    Private Sub rpt_VoucherRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_LetterHeads_DropDown(Me, e)
        Dim Cmd
        ' A flag of 1 pins the combo to the assigned id and disables it; otherwise the global
        ' default is only preselected.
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

        If LetterHead_Bounded = 1 Then
            Cmb_LetterHeads.Enabled = False
            ShowComboText(Cmb_LetterHeads, LetterHead_Id)
        Else
            If Cmb_LetterHeads.Items.Count > 0 Then Cmb_LetterHeads.SelectedIndex = 0
        End If

        ' Both scalar queries run only for a numeric fiscal-year selection and copy that year's
        ' start and end dates into the pickers.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Cmd = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_From.Value = Cmd.ExecuteScalar
            Cmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            Cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_To.Value = Cmd.ExecuteScalar
        End If
        Cmb_LetterHeads_DropDown(Me, e)
        ' Overwrites the fiscal-year end date read above with one second before tomorrow's
        ' midnight, which is 23:59:59 today.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Setup_VoucherType()

    End Sub
End Class
