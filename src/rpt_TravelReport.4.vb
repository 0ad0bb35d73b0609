Partial Public Class rpt_TravelReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refilled on every open, so database changes show without reloading the form.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id" _
                          , "companies.companies_name", "", "")
        ' Each open clears the previous pick, raising SelectedIndexChanged if something was
        ' selected.
        Cmb_Companies.SelectedIndex = -1
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        Cmb_FiscalYear.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Shared by both lists, so it also runs when either list resets to -1.
    ''' </summary>
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
    End Sub
End Class
