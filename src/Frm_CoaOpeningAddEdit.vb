' Load fills the currency, rep and tag lists from customer_type, then either sets defaults or
' copies the current opening row of SourceForm's grid. On OK, the line is written straight to
' coa_d with an insert or an update. After the write, the same values are put in the grid row and
' marked Original, since the database already holds them. The database write comes before the grid
' change, so a failing command leaves the grid as it was.
Imports MySql.Data.MySqlClient
''' <summary>
''' Adds or edits one opening line (coa_d) of the account selected in SourceForm (Frm_COA), and
''' mirrors it in SourceForm.Grd_CoaOpening. The mode comes from the caption, "Add New " or
''' "Edit " followed by SourceForm.Text and " Opening Balance", as Frm_COA sets it.
''' </summary>
Public Class Frm_CoaOpeningAddEdit
    ''' <summary>
    ''' This must be set before Load, which reads its lists' voucher types, flags, account name and
    ''' grid.
    ''' </summary>
    Public SourceForm As Frm_COA

    Private Sub Cmd_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_CoaOpeningAddEdit_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Frm_CoaOpeningAddEdit_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CancelButton = Cmd_Cancel
        ' Each list holds only the postable customer_type entries of the voucher type that
        ' SourceForm names for it.
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & CLng(SourceForm.CurrencyVoucherType_Id) & " and ispostable=1", "")
        FillComboBox(Cmb_Rep, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & SourceForm.RepVoucherType_Id & " and ispostable=1", "-")
        FillComboBox(Cmb_Tag, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & SourceForm.tag_VoucherTypeId & " and ispostable=1", "-")
        ' The rep and tag inputs are shown only when their flags equal 1.
        Lbl_Rep.Visible = IIf(SourceForm.rep_visible = 1, True, False)
        Cmb_Rep.Visible = Lbl_Rep.Visible
        Lbl_Tag.Visible = IIf(SourceForm.tag_visible = 1, True, False)
        Cmb_Tag.Visible = Lbl_Tag.Visible
        Lbl_Account.Text = SourceForm.Txt_CoaName.Text
        ' A caption matching neither string leaves the inputs unset, and Cmd_Ok then closes
        ' without writing anything.
        Select Case Me.Text
            Case "Add New " & SourceForm.Text & " Opening Balance"
                ' A new line starts with the first currency when any exist, rep id 0, the source
                ' form's default tag, and Debit.
                Cmb_Currency.SelectedIndex = IIf(Cmb_Currency.Items.Count > 0, 0, -1)
                ShowComboText(Cmb_Rep, 0)
                ShowComboText(Cmb_Tag, SourceForm.tag_defaultId)
                Cmb_DrCr.SelectedIndex = 0
                Txt_Amount.Text = ""
                Txt_Narration.Text = ""
            Case "Edit " & SourceForm.Text & " Opening Balance"
                With SourceForm.Grd_CoaOpening.Rows(SourceForm.Grd_CoaOpening.CurrentCellAddress.Y)
                    ShowComboText(Cmb_Currency, .Cells("currency_id").Value)
                    ShowComboText(Cmb_Rep, .Cells("rep_id").Value)
                    ShowComboText(Cmb_Tag, .Cells("tag_id").Value)
                    ' The drcr_id value is used as the list index, 0 for Debit and 1 for Credit,
                    ' matching what Cmd_Ok stores in that column.
                    Cmb_DrCr.SelectedIndex = .Cells("drcr_id").Value
                    Txt_Amount.Text = .Cells("open_amount").Value
                    Txt_Narration.Text = .Cells("narration").Value
                End With
        End Select
    End Sub

    Private Sub Cmd_Ok_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Ok.Click
        ' Nothing is saved without a currency and an amount, as the grid shows lines by currency.
        If Not IsNumeric(Cmb_Currency.SelectedValue) Then Exit Sub
        If MyConvertToDecimal(Txt_Amount.Text) = 0 Then Exit Sub
        ' Credit lines are stored negative, as Frm_COA reads them back.
        Dim Amount As Decimal = Math.Abs(MyConvertToDecimal(Txt_Amount.Text)) * IIf(Cmb_DrCr.SelectedIndex = 1, -1, 1)
        ' The sign the user types is ignored: "-150" saved as Debit gives 150, and saved as Credit
        ' gives -150. A rep or tag whose selection is not numeric is stored as 0, and the grid
        ' then shows an empty name.
        Dim Rep_Id As Long = IIf(IsNumeric(Cmb_Rep.SelectedValue), Cmb_Rep.SelectedValue, 0)
        Dim Tag_Id As Long = IIf(IsNumeric(Cmb_Tag.SelectedValue), Cmb_Tag.SelectedValue, 0)
        Dim Grd As DataGridView = SourceForm.Grd_CoaOpening
        Dim Cmd As MySqlCommand
        Select Case Me.Text
            Case "Add New " & SourceForm.Text & " Opening Balance"
                ' The new id is taken before the insert, and seq_id is the row count before the
                ' grid row is added, which puts the line last.
                Dim CoaD_Id As Long = NextAvailableID("coa_d", "coaD_Id")
                Cmd = New MySqlCommand("insert into coa_d (coaD_Id, coa_id, rep_id, currency_id, open_amount, tag_id, narration, seq_id) values (@coad_id, @coa_id, @rep_id, @currency_id, @open_amount, @tag_id, @narration, @seq_id)", conn)
                Cmd.Parameters.AddWithValue("@coad_id", CoaD_Id)
                Cmd.Parameters.AddWithValue("@coa_id", SourceForm.Lbl_CoaId.Text)
                Cmd.Parameters.AddWithValue("@rep_id", Rep_Id)
                Cmd.Parameters.AddWithValue("@currency_id", Cmb_Currency.SelectedValue)
                Cmd.Parameters.AddWithValue("@open_amount", Amount)
                Cmd.Parameters.AddWithValue("@tag_id", Tag_Id)
                Cmd.Parameters.AddWithValue("@narration", Txt_Narration.Text)
                Cmd.Parameters.AddWithValue("@seq_id", Grd.RowCount)
                Cmd.ExecuteNonQuery()
                Log(SourceForm.Tag, "ADD OPENING", SourceForm.Txt_CoaName.Text)
                ' The values follow the grid's column order. The amount is shown unsigned, while
                ' the index and the text carry the side: 0 and "Debit" when positive, 1 and
                ' "Credit" when negative.
                Grd.Rows.Add(CoaD_Id, Rep_Id, IIf(Rep_Id = 0, "", Cmb_Rep.Text), Cmb_Currency.SelectedValue, Cmb_Currency.Text, MyConvertToCurrency(Math.Abs(Amount)), IIf(Amount > 0, 0, 1), IIf(Amount < 0, "Credit", "Debit"), Tag_Id, IIf(Tag_Id = 0, "", Cmb_Tag.Text), Txt_Narration.Text, Grd.RowCount, Common.Detail_EditStatus.Original)
            Case "Edit " & SourceForm.Text & " Opening Balance"
                ' The update leaves coa_id and seq_id alone, and the grid row keeps its existing
                ' id and sequence.
                Dim Row As DataGridViewRow = Grd.Rows(Grd.CurrentCellAddress.Y)
                Cmd = New MySqlCommand("update coa_d set rep_id=@rep_id, currency_id=@currency_id, open_amount=@open_amount, tag_id=@tag_id, narration=@narration where coaD_Id=@coad_id", conn)
                Cmd.Parameters.AddWithValue("@rep_id", Rep_Id)
                Cmd.Parameters.AddWithValue("@currency_id", Cmb_Currency.SelectedValue)
                Cmd.Parameters.AddWithValue("@open_amount", Amount)
                Cmd.Parameters.AddWithValue("@tag_id", Tag_Id)
                Cmd.Parameters.AddWithValue("@narration", Txt_Narration.Text)
                Cmd.Parameters.AddWithValue("@coad_id", Row.Cells("coaD_Id").Value)
                Cmd.ExecuteNonQuery()
                Log(SourceForm.Tag, "EDIT OPENING", SourceForm.Txt_CoaName.Text)
                Row.SetValues(Row.Cells("coaD_Id").Value, Rep_Id, IIf(Rep_Id = 0, "", Cmb_Rep.Text), Cmb_Currency.SelectedValue, Cmb_Currency.Text, MyConvertToCurrency(Math.Abs(Amount)), IIf(Amount > 0, 0, 1), IIf(Amount < 0, "Credit", "Debit"), Tag_Id, IIf(Tag_Id = 0, "", Cmb_Tag.Text), Txt_Narration.Text, Row.Cells("seq_id").Value, Common.Detail_EditStatus.Original)
        End Select
        ' The form closes after either branch and also when the caption matched neither case.
        Me.Close()
    End Sub
End Class
