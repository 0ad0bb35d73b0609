' Links one voucher line to an invoice or to another voucher line, and records that link as a
' settlement. On load, and only when the caption holds "Add", it fills the type and currency
' combos. It seeds the amount, the sequence and the voucher line id from the parent form's current
' Grd_JV row. Picking a type clears the chosen entry. Each drop-down of the entry picker runs a
' fresh query for that type and the line's account. Save writes vouchers_d_settlement at once and
' copies the same values into the parent's Grd_Settlement, adding a row or overwriting the current
' one.
Imports MySql.Data.MySqlClient

' Settles one line of a payment / receipt voucher against invoices (saletax_m) or voucher lines
' (vouchers_d) of the voucher types its settings name; opened by Frm_PaymentReceiptVoucher3 on a
' saved voucher and written straight to vouchers_d_settlement, as the parent deletes them.
Partial Public Class Frm_PaymentReceiptVoucherAddEdit3Settlement
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be assigned before the form is shown, because Load, every query and Save read the
    ''' parent's grids, combos and settings through it.
    ''' </summary>
    Public SourceForm As Frm_PaymentReceiptVoucher3

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_PaymentReceiptVoucherAddEdit3Settlement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only an "Add" caption seeds the boxes; any other caption leaves them as they were when
        ' the form was shown.
        If InStr(Me.Text, "Add") > 0 Then
            fill_AgainstVoucher()
            Cmb_Currency_DropDown(Me, e)
            ShowComboText(Cmb_Currency, SourceForm.CurrencyDefault_Id)
            Txt_Amount.Text = 0
            Txt_VoucherId2.Text = 0
            ' The next sequence after the settlements already listed, e.g. 3 grid rows give 4.
            Txt_Seq.Text = SourceForm.Grd_Settlement.RowCount + 1
            ' Zero marks a settlement not yet stored: Cmd_Save_Click inserts when it is 0 and
            ' updates that row otherwise.
            Txt_ParentVoucherId2.Text = 0
            ' With no current Grd_JV row the voucher line id stays 0, and Save then refuses.
            If SourceForm.Grd_JV.CurrentCellAddress.Y >= 0 Then
                Txt_VoucherId2.Text = SourceForm.Grd_JV.Rows(SourceForm.Grd_JV.CurrentCellAddress.Y).Cells("Id2-Right side").Value
            End If
        End If
        ' The comparison binds before the assignment, so the label shows only when
        ' Currency_Visible equals 1.
        Lbl_Currency.Visible = SourceForm.Currency_Visible = 1
        Cmb_Currency.Visible = SourceForm.Currency_Visible = 1
    End Sub

    Public Sub fill_AgainstVoucher()
        ' An empty type list becomes "in (0)", which keeps the SQL valid and leaves the combo
        ' without types.
        FillComboBox(cmb_AgainstVoucher, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", " where vouchertype.vouchertype_id in (" & IIf(SourceForm.Against_VoucherTypeId = "", "0", SourceForm.Against_VoucherTypeId) & ")", "")
    End Sub

    Public Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customer_type.vouchertype_id=" & SourceForm.CurrencyVoucherType_Id & " and customer_type.fiscalyear_id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " and customer_type.company_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue), "")
    End Sub

    ' Voucher types with a vouchertype_transacc row are vouchers; the others are invoices.
    Private Function AgainstIsVoucher() As Boolean
        ' Runs a query on each call, and the entry picker calls it on every drop-down.
        Return MyDataSet("select vouchertype_id from vouchertype_transacc where vouchertype_id=" & MyConvertToDecimal(cmb_AgainstVoucher.SelectedValue), "vouchertype_transacc").Tables(0).Rows.Count > 0
    End Function

    Private Sub cmb_AgainstVoucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_AgainstVoucher.SelectedIndexChanged
        ' The chosen entry belongs to the previous type, so it is cleared whenever the type
        ' changes.
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""
    End Sub

    ' Open entries of the line's account in the chosen type.
    Private Sub SlcMultiCombo_AgainstVoucher_Dropdown() Handles SlcMultiCombo_AgainstVoucher.Dropdown
        ' Without a current Grd_JV row this stays 0, and both queries then look for account 0.
        Dim Coa_Id As Decimal = 0
        If SourceForm.Grd_JV.CurrentCellAddress.Y >= 0 Then Coa_Id = MyConvertToDecimal(SourceForm.Grd_JV.Rows(SourceForm.Grd_JV.CurrentCellAddress.Y).Cells("Account #").Value)
        Dim cmd As MySqlCommand
        ' Vouchers list the voucher_id2 of lines posted to this account; invoices list the
        ' saletaxm_id of invoices whose customer uses this account. Save stores the chosen Id as
        ' Against_mId either way.
        If AgainstIsVoucher() Then
            cmd = New MySqlCommand("SELECT vouchers_d.voucher_id2 AS Id, Concat('Trans: ',vouchers_m.Display_Id,' Dt: ',vouchers_m.dated) AS Detail, abs(vouchers_d.amount) AS Amount FROM vouchers_m INNER JOIN vouchers_d ON vouchers_d.voucher_id = vouchers_m.voucher_id WHERE vouchers_m.vouchertype_id=@type AND vouchers_d.coa_id=@coa AND vouchers_m.display_id like @search", conn)
        Else
            cmd = New MySqlCommand("SELECT saletax_m.saletaxm_id AS Id, Concat('Trans: ',saletax_m.Display_Id,' Dt: ',saletax_m.dated) AS Detail FROM saletax_m INNER JOIN customers ON saletax_m.customer_id = customers.customer_id WHERE saletax_m.VoucherType_Id=@type AND customers.customer_coaid=@coa AND saletax_m.display_id like @search", conn)
        End If
        cmd.Parameters.AddWithValue("@type", MyConvertToDecimal(cmb_AgainstVoucher.SelectedValue))
        cmd.Parameters.AddWithValue("@coa", Coa_Id)
        ' The text in the picker filters display_id with LIKE, so empty text lists every open
        ' entry and "12" lists every display id containing 12.
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_AgainstVoucher.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_AgainstVoucher.Table = dt
        SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
        SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = New String() {"Id", "Detail"}
    End Sub

    Private Sub SlcMultiCombo_AgainstVoucher_AfterSelectEvent() Handles SlcMultiCombo_AgainstVoucher.AfterSelectEvent
        If SlcMultiCombo_AgainstVoucher.SelectedRow IsNot Nothing Then
            ' The picker then shows the Detail text of the chosen row instead of its Id.
            SlcMultiCombo_AgainstVoucher.MyText = SlcMultiCombo_AgainstVoucher.SelectedRow("Detail").ToString
        End If
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' Both the entry to settle against and the voucher line must be non-zero before anything
        ' is written.
        If MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId) = 0 Or MyConvertToDecimal(Txt_VoucherId2.Text) = 0 Then
            MsgBox("Select the transaction to settle against", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Zero means insert under a new id from NextAvailableID; any other value updates that
        ' settlement row.
        Dim Settlement_Id As Long = MyConvertToDecimal(Txt_ParentVoucherId2.Text)
        Dim cmd As MySqlCommand
        If Settlement_Id = 0 Then
            Settlement_Id = NextAvailableID("vouchers_d_settlement", "vouchersettlement_id", "")
            cmd = New MySqlCommand("insert into vouchers_d_settlement (vouchersettlement_id, voucherd_id, Against_VoucherTypeId, Against_mId, currency_id, amount, seq_id) values (@id, @d_id, @type, @m_id, @currency, @amount, @seq)", conn)
        Else
            cmd = New MySqlCommand("update vouchers_d_settlement set voucherd_id=@d_id, Against_VoucherTypeId=@type, Against_mId=@m_id, currency_id=@currency, amount=@amount, seq_id=@seq where vouchersettlement_id=@id", conn)
        End If
        cmd.Parameters.AddWithValue("@id", Settlement_Id)
        cmd.Parameters.AddWithValue("@d_id", MyConvertToDecimal(Txt_VoucherId2.Text))
        cmd.Parameters.AddWithValue("@type", MyConvertToDecimal(cmb_AgainstVoucher.SelectedValue))
        cmd.Parameters.AddWithValue("@m_id", MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId))
        cmd.Parameters.AddWithValue("@currency", MyConvertToDecimal(Cmb_Currency.SelectedValue))
        cmd.Parameters.AddWithValue("@amount", MyConvertToDecimal(Txt_Amount.Text))
        cmd.Parameters.AddWithValue("@seq", MyConvertToDecimal(Txt_Seq.Text))
        ' The row is written here, not when the parent voucher is saved.
        cmd.ExecuteNonQuery()
        Log(SourceForm.Tag, "SETTLEMENT", SourceForm.Txt_VoucherId.Text)

        ' The order of these values must match the columns of the parent's Grd_Settlement.
        ' Detail_EditStatus.Original marks the row as one already stored.
        Dim Values As Object() = {cmb_AgainstVoucher.SelectedValue, cmb_AgainstVoucher.Text, SlcMultiCombo_AgainstVoucher.MyId, SlcMultiCombo_AgainstVoucher.MyText,
                                  Cmb_Currency.SelectedValue, Cmb_Currency.Text, MyConvertToDecimal(Txt_Amount.Text), Txt_Seq.Text, Txt_VoucherId2.Text, Detail_EditStatus.Original, Settlement_Id}
        ' This reads the box again, because Settlement_Id has already been replaced by the new id
        ' on insert.
        If MyConvertToDecimal(Txt_ParentVoucherId2.Text) = 0 Then
            SourceForm.Grd_Settlement.Rows.Add(Values)
        Else
            ' This overwrites the parent's current grid row, so that row must be the settlement
            ' that was opened for editing.
            SourceForm.Grd_Settlement.Rows(SourceForm.Grd_Settlement.CurrentCellAddress.Y).SetValues(Values)
        End If
        Me.Close()
    End Sub
End Class
