' Each time a list opens, refills the company and fiscal-year combo boxes from their tables,
' restores the earlier pick by exact text, and sends both boxes' selection changes to one shared
' handler.
Partial Public Class rpt_TravelReport
    Inherits System.Windows.Forms.Form

    Private Sub Cmb_Companies_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        ' The text is read before the refill so the earlier pick can still be looked up afterward.
        Dim prevCompany As String = Cmb_Companies.Text
        Call FillComboBox(Cmb_Companies, "companies", "companies.companies_id" _
                          , "companies.companies_name", "", "")
        ' Each open keeps the previous pick if it is still listed, raising SelectedIndexChanged
        ' if the selection changes.
        Cmb_Companies.SelectedIndex = Cmb_Companies.FindStringExact(prevCompany)
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        Dim prevFiscalYear As String = Cmb_FiscalYear.Text
        Call FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' FindStringExact returns -1 when the old name is no longer listed, so the selection is
        ' cleared.
        Cmb_FiscalYear.SelectedIndex = Cmb_FiscalYear.FindStringExact(prevFiscalYear)
    End Sub

    ''' <summary>
    ''' This handler also receives the events raised by the restores in both dropdown handlers.
    ''' </summary>
    Private Sub Cmb_CompanyAndFiscalyear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
    End Sub
End Class
