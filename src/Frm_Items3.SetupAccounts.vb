Imports MySql.Data.MySqlClient
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ' Ported from Frm_Items2 (the older generation of this screen): the Urdu keyboard while the
    ' Urdu name has focus, and the setup tab's ledger and contra-capital account pickers, which
    ' write the screen's settings row as soon as an account is picked.

    Private Sub Txt_NameUrdu_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_NameUrdu.GotFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(UrduLanguageIndex)
    End Sub

    Private Sub Txt_NameUrdu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_NameUrdu.LostFocus
        InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(0)
    End Sub

    ''' <summary>Postable accounts of Coa_VouchertypeId for the chosen year and company, into the picker.</summary>
    Private Sub FillSetupAccounts(ByVal Combo As slcMultiCombo.slcMultiCombo)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT coa_id as 'Id', coa_name as Name FROM coa WHERE vouchertype_id=@CoaVoucherTypeId and coa.companies_id=@CompanyId and coa.fiscalyear_id=@FiscalYearId and coa_name like @CoaName and ispostable=1 order by coa_name", conn)
        cmd.Parameters.AddWithValue("@CoaVoucherTypeId", Coa_VouchertypeId)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CoaName", "%" & Replace(Combo.MyText, "'", "") & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Combo.Table = dt
        Combo.DisplayMember = "id"
        Combo.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>Writes the picked account into the given column of this screen's settings row.</summary>
    Private Sub SaveSetupAccount(ByVal Column As String, ByVal Combo As slcMultiCombo.slcMultiCombo)
        If Not IsNumeric(Cmb_Companies.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("update vouchertype_item set " & Column & "=@CoaId where vouchertype_id=@VoucherTypeId and FiscalYear_Id=@FiscalYearId and Company_Id=@CompanyId", conn)
        cmd.Parameters.AddWithValue("@CoaId", MyConvertToDecimal(Combo.MyId))
        cmd.Parameters.AddWithValue("@VoucherTypeId", Me.Tag)
        cmd.Parameters.AddWithValue("@FiscalYearId", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@CompanyId", Cmb_Companies.SelectedValue)
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub SlcMultiCombo_LedgerAccount_Dropdown() Handles SlcMultiCombo_LedgerAccount.Dropdown
        FillSetupAccounts(SlcMultiCombo_LedgerAccount)
    End Sub

    Private Sub SlcMultiCombo_LedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_LedgerAccount.AfterSelectEvent
        SaveSetupAccount("LedgerAcc_CoaId", SlcMultiCombo_LedgerAccount)
    End Sub

    Private Sub SlcMultiCombo_ContraCapitalAccount_Dropdown() Handles SlcMultiCombo_ContraCapitalAccount.Dropdown
        FillSetupAccounts(SlcMultiCombo_ContraCapitalAccount)
    End Sub

    Private Sub SlcMultiCombo_ContraCapitalAccount_AfterSelectEvent() Handles SlcMultiCombo_ContraCapitalAccount.AfterSelectEvent, SlcMultiCombo_ContraCapitalAccount.LostFocus
        SaveSetupAccount("ContraCapitalCoa_Id", SlcMultiCombo_ContraCapitalAccount)
    End Sub
End Class
