' Resets the permissions form and backs out of an in-progress edit. Blank_All clears the record's
' fields to their defaults: empty text, zero counts, today's date and the first combo item, and it
' also empties the attachment grid. revert_saletax reloads through the refresh handler, leaves
' add/edit mode, refills from RowPosition, locks the record and calls Dispose_Holder.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Permissions
    Inherits System.Windows.Forms.Form

    Sub Blank_All()
        ' Txt_Id is cleared before the guard, so it is emptied even when a missing fiscal year or
        ' company leaves every other field untouched.
        Txt_Id.Text = ""
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Call Dispose_Holder()
        Txt_DisplayId.Text = ""
        Txt_PTN.Text = ""
        Txt_Demand.Text = ""
        ' Today is converted implicitly to text, so its format follows the current culture.
        Txt_DemandDate.Text = Today
        Dt_RequestDate.Value = Today
        Txt_POA_No.Text = ""
        Txt_PoaDate.Text = Today
        cmb_EmployerType.Text = ""
        Txt_Employer_Name.Text = ""
        Txt_Employer_National_Id.Text = ""
        Txt_EmployerAddress.Text = ""
        Cmb_Employer_Country.Text = ""
        Txt_Employer_Phone.Text = ""
        Txt_Employer_Fax.Text = ""
        Txt_Employer_Email.Text = ""
        Txt_Employer_Website.Text = ""
        Txt_Employment_Detail_Id.Text = ""
        Cmb_employment_trade_category.Text = ""
        Txt_employment_job_title.Text = ""
        ' Count and amount fields reset to 0 rather than empty, so they display "0".
        Txt_employment_no_of_persons_granted.Text = 0
        Txt_employment_no_of_persons_reg_requests.Text = 0
        Txt_employment_no_of_persons_registered.Text = 0
        Txt_employment_no_of_persons_requested.Text = 0
        Txt_employment_overtime.Text = 0
        Txt_employment_salary.Text = 0
        Txt_employment_working_hours.Text = 0
        Txt_employment_contract_period.Text = 0
        Cmb_employment_place_of_duty.Text = ""
        ' SelectedIndex 0 selects each combo's first item and throws if that combo has no items.
        Cmb_benefits_accomodation.SelectedIndex = 0
        Cmb_benefits_freefood.SelectedIndex = 0
        Cmb_benefits_freemedical.SelectedIndex = 0
        Cmb_benefits_healthinsurance.SelectedIndex = 0
        Cmb_benefits_others.SelectedIndex = 0
        Cmb_benefits_transportation.SelectedIndex = 0
        Cmb_benefits_freeticket.SelectedIndex = 0
        txt_benefits_accomodation.Text = ""
        txt_benefits_freefood.Text = ""
        Txt_benefits_freemedical.Text = ""
        Txt_benefits_freeticket.Text = ""
        Txt_benefits_healthinsurance.Text = ""
        Txt_benefits_others.Text = ""
        txt_benefits_transportation.Text = ""
        Txt_Demand_UnSkilled.Text = 0
        Txt_Demand_SemiSkilled.Text = 0
        Txt_Demand_Skilled.Text = 0
        Txt_Demand_HighlySkilled.Text = 0
        Txt_Demand_HighlyQualified.Text = 0
        Cmb_Q1.SelectedIndex = 0
        Cmb_Q2.SelectedIndex = 0
        Cmb_Q3.SelectedIndex = 0
        Cmb_Q4.SelectedIndex = 0
        Cmb_Q5.SelectedIndex = 0
        Cmb_Q6.SelectedIndex = 0
        Cmb_Q7.SelectedIndex = 0
        Cmb_Q8.SelectedIndex = 0
        Cmb_Q9.SelectedIndex = 0

        ' Setting RowCount to 0 removes every attachment row.
        Grd_Attachment.RowCount = 0


        Txt_StandingAt.Text = 0
        Txt_StandingCount.Text = 0
        Tb_AddDeleteDownloadAttachment.Visible = False
    End Sub
    Sub Update_net()

    End Sub
    Private Sub revert_saletax()
        Dim F As New System.EventArgs
        ' The refresh handler is called directly with a fresh EventArgs, before the mode flag is
        ' cleared.
        Call Tb_Refresh_Click(Me, F)
        AddorEdit = ""
        ' The form is refilled at RowPosition and only then locked, so the reloaded values are
        ' what the user sees read-only.
        Call Fill_All(0, RowPosition, 0)
        Call SetRecordStatus("lock")
        Call Dispose_Holder()
        Flp_1.Focus()

    End Sub

End Class
