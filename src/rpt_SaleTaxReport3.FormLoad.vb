' Builds a Crystal Reports selection formula for pending transactions from the form's filters, and
' prepares those filters when the form loads. MakeCriteria_pending chains optional clauses that
' each end in "and", then appends fixed fiscal-year, company, voucher-type and balance clauses
' that finish the formula. The load handler fills the company and fiscal-year combos before
' ShowComboText selects values in them. It reads the fiscal-year dates only after a year is
' selected, and it presets and locks the representative and delivery-route filters.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

    Private Function MakeCriteria_pending() As String
        ' Each optional clause is added only when its input is numeric or its id is non-empty. For
        ' example, InvFrom "5" with InvTo blank yields "{qry_pendingtrans.id} >= 5 and " followed
        ' by the later clauses. Dates become Crystal Date(y,m,d) literals, so the time of day is
        ' dropped.
        Return IIf(Not IsNumeric(Txt_InvFrom.Text), "", "{qry_pendingtrans.id} >= " & MyConvertToDecimal(Txt_InvFrom.Text) & " and ") _
            & IIf(Not IsNumeric(Txt_InvTo.Text), "", "{qry_pendingtrans.id} <= " & MyConvertToDecimal(Txt_InvTo.Text) & " and ") _
            & IIf(Dt_From.Checked, "{qry_pendingtrans.dated} >= Date (" & Year(Dt_From.Value) & "," & Month(Dt_From.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_From.Value) & ") and ", "") _
            & IIf(Dt_To.Checked, "{qry_pendingtrans.dated} <= Date (" & Year(Dt_To.Value) & "," & Month(Dt_To.Value) & "," & Microsoft.VisualBasic.DateAndTime.Day(Dt_To.Value) & ") and ", "") _
            & IIf(SlcMultiCombo_Item.MyId = "", "", "{qry_pendingtrans.item_id} = " & SlcMultiCombo_Item.MyId & " and  ") _
            & IIf(SlcMultiCombo_Customer.MyId = "", "", "{qry_pendingtrans.customer_id} = " & SlcMultiCombo_Customer.MyId & " and  ") _
            & IIf(SlcMultiCombo_Representative.MyId = "", "", "{qry_pendingtrans.rep_id} = " & SlcMultiCombo_Representative.MyId & " and  ") _
            & IIf(SlcMultiCombo_Middleman.MyId = "", "", "{qry_pendingtrans.middleman_id} = " & SlcMultiCombo_Middleman.MyId & " and  ") _
            & "{qry_pendingtrans.fiscalyear_id} = " & Cmb_FiscalYear.SelectedValue & " and  " _
             & "{qry_pendingtrans.companies_id} = " & Cmb_Companies.SelectedValue & " and  " _
            & "{qry_pendingtrans.vouchertype_id} in [" & baseTrans_VoucherType_Id & "] and  " _
            & "{qry_pendingtrans.bal_qty}<>0"
    End Function
    Private Sub rpt_VoucherRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_LetterHeads_DropDown(Me, e)
        ' A bound fiscal year is shown and locked. Otherwise the global default is shown and can
        ' still be changed. Company and letterhead follow the same pattern below.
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
            ' An unbound letterhead defaults to the first entry, but only when the list has items.
            If Cmb_LetterHeads.Items.Count > 0 Then Cmb_LetterHeads.SelectedIndex = 0
        End If

        ' The date pickers are seeded from the selected fiscal year's start and end, read by two
        ' separate queries.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim sqlCmd2 As MySql.Data.MySqlClient.MySqlCommand
            sqlCmd2 = New MySql.Data.MySqlClient.MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            sqlCmd2.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_From.Value = sqlCmd2.ExecuteScalar
            sqlCmd2 = New MySql.Data.MySqlClient.MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            sqlCmd2.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_To.Value = sqlCmd2.ExecuteScalar
        End If
        Cmb_LetterHeads_DropDown(Me, e)

        ' This replaces the fiscal-year end with the last second of today: midnight tomorrow minus
        ' one second gives 23:59:59 today.
        Dt_To.Value = Microsoft.VisualBasic.DateAndTime.DateAdd(DateInterval.Second, -1, DateAndTime.DateAdd(DateInterval.Day, 1, Microsoft.VisualBasic.DateAndTime.Today))
        Setup_VoucherType()

        ' A positive Rep_Id fixes the representative filter to that id and loads its display name
        ' from customer_type. It also hides the representative header and picture.
        If Rep_Id > 0 Then
            SlcMultiCombo_Representative.MyId = Rep_Id
            Dim rep_dt As DataSet = MyDataSet("select * from customer_type where customertype_id=" & Rep_Id, "customer_type")
            SlcMultiCombo_Representative.MyText = rep_dt.Tables(0).Rows(0).Item("customertype_name")
            SlcMultiCombo_Representative.Enabled = False
            Tlp_RepHead.Visible = False
            Pic_Representative.Visible = False
        End If
        ' The delivery route is preset and locked the same way, with its name from the same table,
        ' but no controls are hidden.
        If DeliveryRoute_Id > 0 Then
            SlcMultiCombo_DeliveryRoutes.MyId = DeliveryRoute_Id
            Dim rep_dt As DataSet = MyDataSet("select * from customer_type where customertype_id=" & DeliveryRoute_Id, "customer_type")
            SlcMultiCombo_DeliveryRoutes.MyText = rep_dt.Tables(0).Rows(0).Item("customertype_name")
            SlcMultiCombo_DeliveryRoutes.Enabled = False
        End If

    End Sub

End Class
