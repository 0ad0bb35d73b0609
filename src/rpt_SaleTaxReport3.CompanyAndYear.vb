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
        Dim prevCompany As String = Cmb_Companies.Text
        Common.FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        ' Keeps the earlier choice if it is still listed.
        Cmb_Companies.SelectedIndex = Cmb_Companies.FindStringExact(prevCompany)
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        Dim prevFiscalYear As String = Cmb_FiscalYear.Text
        Common.FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = Cmb_FiscalYear.FindStringExact(prevFiscalYear)
    End Sub
    ''' <summary>
    ''' Shared by both lists. Refilling a list on open can also raise this event.
    ''' </summary>
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged, Cmb_Companies.SelectedIndexChanged
    End Sub

End Class
