' A dialog that lets the user pick a customer and passes the choice back to the allowance form
' that opened it. The caller must set SourceForm before showing it, because every handler reads
' from or writes to that form. OK copies the chosen id and name into the caller's NewAddedCust
' fields, while Cancel resets them to 0 and an empty name. Each time the customer list drops down,
' it is reloaded from the database, filtered by the caller's voucher type, fiscal year and
' company.
Imports MySql.Data.MySqlClient

Public Class Frm_TransactionAllowance_AskCustomer
    Public SourceForm As Frm_TransactionAllowance
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        SourceForm.NewAddedCust_Id = Common.MyConvertToDecimal(SlcMultiCombo_Cust.MyId)
        SourceForm.NewAddedCust_name = SlcMultiCombo_Cust.MyText
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        SourceForm.NewAddedCust_Id = 0
        SourceForm.NewAddedCust_name = ""
        Me.Close()
    End Sub

    Private Sub SlcMultiCombo_Cust_Dropdown() Handles SlcMultiCombo_Cust.Dropdown
        Dim command As MySqlCommand
        command = New MySqlCommand("SELECT customer_id as 'Id', customer_name as 'Name' FROM customers" & _
                                             " WHERE vouchertype_id=@vouchertypeid" & _
                                             " and fiscalyear_id = @fiscalyearid" & _
                                             " and companies_id = @companiesid" & _
                                             " and customer_name like @customername", Common.conn)
        command.Parameters.AddWithValue("@vouchertypeid", CStr(SourceForm.cust_vouchertypeid))
        command.Parameters.AddWithValue("@fiscalyearid", SourceForm.Tb_CmbFiscalYear.SelectedValue)
        command.Parameters.AddWithValue("@companiesid", SourceForm.Tb_CmbCompany.SelectedValue)
        ' The typed text is wrapped in % wildcards, so typing "Ali" matches any name containing
        ' "Ali". Single quotes are swapped for backticks before matching.
        command.Parameters.AddWithValue("@customername", "%" & Replace(CStr(SlcMultiCombo_Cust.MyText), "'", "`") & "%")

        Dim dt As DataTable = New DataTable
        Dim sda As MySqlDataAdapter = New MySqlDataAdapter
        sda.SelectCommand = command
        sda.Fill(dt)
        ' A new table is filled on every dropdown, so the list follows the text typed so far.
        SlcMultiCombo_Cust.Table = dt
        SlcMultiCombo_Cust.DisplayMember = "Id"
        SlcMultiCombo_Cust.ColumnsToDisplay = {"Id", "Name"}
    End Sub
End Class
