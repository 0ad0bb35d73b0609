Imports MySql.Data.MySqlClient
''' <summary>
''' Sets the rate of one currency of Frm_CurrencyRates for the company and fiscal year chosen
''' there. Lbl_Id holds the stored currency_rate id, 0 when the currency has no rate yet (then
''' the rate is added), and Txt_Name.Tag the currency (customer_type) id.
''' </summary>
Public Class Frm_CurrencyRatesAddEdit
    Public SourceForm As Frm_CurrencyRates

    Private Sub Frm_CurrencyRatesAddEdit_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Txt_Name.ReadOnly = True
        Txt_Rate.Select()
    End Sub

    Private Sub Cmd_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub SourceFormAddEdit_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Cmd_Ok_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Ok.Click
        If Not IsNumeric(Txt_Rate.Text) Then
            MsgBox("Invalid [Rate]")
            Exit Sub
        End If
        Dim Cmd As MySqlCommand
        If MyConvertToDecimal(Lbl_Id.Text) = 0 Then
            Lbl_Id.Text = NextAvailableID("currency_rate", "currencyrate_id", "")
            Cmd = New MySqlCommand("insert into currency_rate (currencyrate_id, currency_custtypeid, Company_Id, FiscalYear_Id, currency_rate) values (@currencyrate_id, @currency_custtypeid, @Company_Id, @FiscalYear_Id, @currency_rate)", conn)
        Else
            Cmd = New MySqlCommand("update currency_rate set currency_rate=@currency_rate where currencyrate_id=@currencyrate_id", conn)
        End If
        Cmd.Parameters.AddWithValue("@currencyrate_id", CInt(Lbl_Id.Text))
        Cmd.Parameters.AddWithValue("@currency_custtypeid", Txt_Name.Tag)
        Cmd.Parameters.AddWithValue("@Company_Id", SourceForm.Cmb_Company.SelectedValue)
        Cmd.Parameters.AddWithValue("@FiscalYear_Id", SourceForm.Cmb_FiscalYear.SelectedValue)
        Cmd.Parameters.AddWithValue("@currency_rate", CDec(Txt_Rate.Text))
        Cmd.ExecuteNonQuery()
        SourceForm.Fill_All()
        Me.Close()
    End Sub
End Class
