' Sets up the stock report form when it loads: it fills the company and fiscal-year lists, picks
' their defaults, sets a month date range and shows or hides the report buttons. Company and
' fiscal year are picked from the global defaults first and then from the bound ids, and
' MyFiscalyear_id and MyCompanies_id are read from the final picks.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Math
Imports System.Threading
Imports Ionic.Zip
Partial Public Class rpt_TrialReverseStock
    Inherits System.Windows.Forms.Form

    Private Sub rpt_LedgerStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Call ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        Call ShowComboText(Cmb_Companies, Global_CompanyId)

        ' Runs after the global default, so a bound fiscal year replaces it, and the list is
        ' locked.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            Call ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            Call ShowComboText(Cmb_Companies, Company_Id)
        End If
        Dt_From.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        ' Day 28 exists in every month, so this never throws, but the range stops before month
        ' end.
        Dt_To.Value = New Date(Date.Today.Year, Date.Today.Month, 28)

        Call Setup_VoucherType()

        ' A non-numeric selection leaves the previous id unchanged.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = True Then
            MyFiscalyear_id = CInt(Cmb_FiscalYear.SelectedValue)
        End If

        If IsNumeric(Cmb_Companies.SelectedValue) = True Then
            MyCompanies_id = CInt(Cmb_Companies.SelectedValue)
        End If


        Cmd_ShowIncomeStatement.Visible = IIf(Me.PrintType3_Id = 0, False, True)
        Cmd_ShowIncomeStatementWA.Visible = IIf(Me.PrintType3_Id = 0, False, True)

        Cmd_UpdateAverageCosting.Visible = IIf(Me.PrintType4_Id = 0, False, True)
        Cmd_UpdateAverageCostingErrors.Visible = Cmd_UpdateAverageCosting.Visible

        ' The date range only shows with the income-statement buttons.
        If PrintType3_Id = 0 Then
            Label4.Visible = False
            Dt_To.Visible = False
            Dt_From.Visible = False
        Else
            Label4.Visible = True
            Dt_To.Visible = True
            Dt_From.Visible = True
        End If

    End Sub

End Class
