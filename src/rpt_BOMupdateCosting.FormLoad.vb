' Fills the company and fiscal-year combos, selects the global defaults or locks them to bound
' values, sets the end date to now, stores the selected ids, and shows each action button only
' when its print type id is nonzero.
Imports slcMultiCombo
Partial Public Class rpt_BOMupdateCosting
    Inherits System.Windows.Forms.Form

    Private Sub rpt_LedgerStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Loading Companies
        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")

        'Loading FiscalYear
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")

        'Loading Default Fiscalyear
        Call ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)

        'Loading Default Company
        Call ShowComboText(Cmb_Companies, Global_CompanyId)

        'Disable Unselect Fiscalyear
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ' When bound, the combo is locked and this id replaces the global default selected
            ' above.
            Call ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If

        'Disable Unselect Company
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            Call ShowComboText(Cmb_Companies, Company_Id)
        End If

        'Loading current date

        Dt_To.Value = Now

        Call Setup_VoucherType()

        ' The ids are read only after every selection step, so they reflect any bound override; a
        ' non-numeric selection leaves the earlier value unchanged.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            MyFiscalyear_id = CInt(Cmb_FiscalYear.SelectedValue)
        End If
        If IsNumeric(Cmb_Companies.SelectedValue) Then
            MyCompanies_id = CInt(Cmb_Companies.SelectedValue)
        End If

        Cmd_UpdateProductionCosting.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_UpdateAverageCostofSales.Visible = IIf(PrintType2_Id = 0, False, True)
        Cmd_ShowIncomeStatement.Visible = IIf(PrintType3_Id = 0, False, True)
        Cmd_UpdateAverageCosting.Visible = IIf(PrintType4_Id = 0, False, True)
        ' The errors button copies the averaging button's visibility, so both depend on
        ' PrintType4_Id.
        Cmd_UpdateAverageCostingErrors.Visible = Cmd_UpdateAverageCosting.Visible


        ' The date and its label are shown only alongside the income statement button.
        If PrintType3_Id = 0 Then
            Label4.Visible = False
            Dt_To.Visible = False
        Else
            Label4.Visible = True
            Dt_To.Visible = True
        End If

    End Sub

End Class
