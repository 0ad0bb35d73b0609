' Sets up the travel report form on load: fills the company, fiscal year and letterhead lists,
' preselects bound or global defaults, then loads the date range from the selected fiscal year.
Imports MySql.Data.MySqlClient

Partial Public Class rpt_TravelReport
    Inherits System.Windows.Forms.Form

    Private Sub rpt_VoucherRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_LetterHeads_DropDown(Me, e)

        ' A bound flag of 1 disables the combo, so the preselected entry cannot be changed.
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
            ' Picks the first letterhead only when entries exist, since index 0 is out of range on
            ' an empty list.
            If Cmb_LetterHeads.Items.Count > 0 Then Cmb_LetterHeads.SelectedIndex = 0
        End If

        Dim cmd As Object
        ' The date queries run only for a numeric fiscal year id; otherwise both pickers keep
        ' their values.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            cmd = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_From.Value = cmd.ExecuteScalar

            cmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_To.Value = cmd.ExecuteScalar
        End If
        Cmb_LetterHeads_DropDown(Me, e)

        ' Overrides the fiscal year end just loaded: today 00:00 plus one day, minus one second,
        ' gives today 23:59:59.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Setup_VoucherType()
    End Sub

End Class
