Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports iGreen.Controls

Partial Public Class rpt_SaleTaxReport3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refilled on every open so the list shows current database rows, at the cost of one query per
    ''' open.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(sender As Object, e As EventArgs) Handles Cmb_Companies.DropDown
        Common.FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        ' Clears any earlier choice, so the user must pick again after each open.
        Cmb_Companies.SelectedIndex = -1
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Shared by both lists. Clearing the selection on open can also raise this event.
    ''' </summary>
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Companies.SelectedIndexChanged
    End Sub

End Class
