' Edits one settlement line of a sale tax invoice in a dialog opened over the invoice form held in
' SourceForm. Each Ok writes the line both to that form's Grd_Settlement grid and straight to the
' saletax_m_settlement table. The mode is chosen by comparing the dialog's caption with "Add New"
' or "Edit" plus the parent's caption, in Load and again in Ok, so the caller must set Text before
' showing it. Voucher types come from the parent's Against_VoucherTypeId list. The voucher
' picker's rows come from sale tax invoices or from a per-user temporary table filled by a stored
' procedure, as the parent's Against_DropdownDetailTypeId chooses.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Public Class Frm_SaleTaxInvoice4_Settlement
    Dim AddorEdit As String
    Public SourceForm As Frm_SaleTaxInvoice4
    ''' <summary>
    ''' Form size saved in HandleCreated and restored at the end of Load; these are untyped, so they
    ''' are held as Object.
    ''' </summary>
    Dim MyWidth, MyHeight

    ''' <summary>
    ''' Shrinks the form to nothing while it is built, so it does not show half filled before Load
    ''' restores the size.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        MyWidth = Me.Width
        MyHeight = Me.Height
        Me.Width = 0
        Me.Height = 0
    End Sub

    Private Sub Frm_ItemsAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means a closed instance cannot be shown again; callers need a new one
        ' each time.
        Me.Dispose()
    End Sub

    Private Sub Frm_PContractAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The currency controls show only when the parent sets Currency_Visible to a non-zero
        ' value.
        Lbl_Currency.Visible = IIf(SourceForm.Currency_Visible = 0, False, True)
        Cmb_Currency.Visible = IIf(SourceForm.Currency_Visible = 0, False, True)
        ' Voucher types are loaded before the mode branch so that edit mode has a list to select
        ' the stored type from.
        fill_AgainstVoucher()
        ' Any caption other than these two exact forms leaves every field blank, and Ok would then
        ' neither insert nor update but still close with OK.
        If Me.Text = "Add New " & SourceForm.Text & " Settlement" Then
            Lbl_Id.Text = SourceForm.Txt_Id.Text
            ' A temporary id for the grid only, until Ok's insert puts the stored id in its place.
            Txt_SaleTaxMsettlementId.Text = Rnd()
            SlcMultiCombo_AgainstVoucher.MyId = 0
            SlcMultiCombo_AgainstVoucher.MyText = ""

            Cmb_Currency_DropDown(Me, e)
            ' Add mode needs at least one postable currency row, or setting index 0 fails.
            Cmb_Currency.SelectedIndex = 0

        ElseIf Me.Text = "Edit " & SourceForm.Text & " Settlement" Then
            Dim f As Frm_SaleTaxInvoice4
            f = SourceForm
            Lbl_Id.Text = SourceForm.Txt_Id.Text
            ' Edit reads the parent grid's current row: cell 0 settlement id, 1 voucher type id, 3
            ' and 4 voucher id and text, 5 currency id, 7 amount, 8 sequence; cells 2 and 6 hold
            ' only display text.
            Txt_SaleTaxMsettlementId.Text = f.Grd_Settlement.Rows(f.Grd_Settlement.CurrentCellAddress.Y).Cells(0).Value
            ShowComboText(cmb_AgainstVoucher, f.Grd_Settlement.Rows(f.Grd_Settlement.CurrentCellAddress.Y).Cells(1).Value)
            SlcMultiCombo_AgainstVoucher.MyId = f.Grd_Settlement.Rows(f.Grd_Settlement.CurrentCellAddress.Y).Cells(3).Value
            SlcMultiCombo_AgainstVoucher.MyText = f.Grd_Settlement.Rows(f.Grd_Settlement.CurrentCellAddress.Y).Cells(4).Value

            Cmb_Currency_DropDown(Me, e)
            ShowComboText(Cmb_Currency, f.Grd_Settlement.Rows(f.Grd_Settlement.CurrentCellAddress.Y).Cells(5).Value)
            Txt_Amount.Text = f.Grd_Settlement.Rows(f.Grd_Settlement.CurrentCellAddress.Y).Cells(7).Value
            Txt_Seq.Text = f.Grd_Settlement.Rows(f.Grd_Settlement.CurrentCellAddress.Y).Cells(8).Value

        End If
        Me.Width = MyWidth
        Me.Height = MyHeight
    End Sub
    ''' <summary>
    ''' Copies the fields into the parent grid and writes the same values to the database at once,
    ''' then closes.
    ''' </summary>
    Private Sub Cmd_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Ok.Click
        ' Ok does nothing, and shows no message, until both a voucher type and a voucher are
        ' chosen.
        If MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId) = 0 Or cmb_AgainstVoucher.Text = "" Then
            Exit Sub
        End If

        Select Case Me.Text
            Case "Add New " & SourceForm.Text & " Settlement"
                Dim dgGr As DataGridView
                dgGr = SourceForm.Grd_Settlement
                dgGr.Rows.Add()

                ' The grid columns follow the layout that Load's edit branch reads; cell 9 marks
                ' the row as Inserted for the parent.
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(0).Value = Txt_SaleTaxMsettlementId.Text
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(1).Value = cmb_AgainstVoucher.SelectedValue
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(2).Value = cmb_AgainstVoucher.Text
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(3).Value = SlcMultiCombo_AgainstVoucher.MyId
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(4).Value = SlcMultiCombo_AgainstVoucher.MyText
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(5).Value = Cmb_Currency.SelectedValue
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(6).Value = Cmb_Currency.Text
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(7).Value = Txt_Amount.Text
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(8).Value = Txt_Seq.Text
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(9).Value = Detail_EditStatus.Inserted

                ' The row is stored as soon as Ok is pressed, under the parent invoice id in
                ' Txt_Id.
                Dim cmd As MySqlCommand = New MySqlCommand("insert into saletax_m_settlement (SaleTaxM_id,Against_VoucherTypeId,Against_mId,currency_id,amount,seq_id) values (@SaleTaxM_id,@Against_VoucherTypeId,@Against_mId,@currency_id,@amount,@seq_id)", conn)
                cmd.Parameters.AddWithValue("@SaleTaxM_id", SourceForm.Txt_Id.Text)
                cmd.Parameters.AddWithValue("@Against_VoucherTypeId", cmb_AgainstVoucher.SelectedValue)
                cmd.Parameters.AddWithValue("@Against_mId", MyConvertToDecimal(SlcMultiCombo_AgainstVoucher.MyId))
                cmd.Parameters.AddWithValue("@currency_id", Cmb_Currency.SelectedValue)
                cmd.Parameters.AddWithValue("@amount", MyConvertToDecimal(Txt_Amount.Text))
                cmd.Parameters.AddWithValue("@seq_id", MyConvertToDecimal(Txt_Seq.Text))
                cmd.ExecuteNonQuery()
                dgGr.Rows(dgGr.Rows.Count - 1).Cells(0).Value = cmd.LastInsertedId

            Case "Edit " & SourceForm.Text & " Settlement"
                Dim dgGr As DataGridView
                dgGr = SourceForm.Grd_Settlement
                ' Writes to the row at the parent's current cell, the same row Load read, so that
                ' selection must not move while the dialog is open.
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(0).Value = Txt_SaleTaxMsettlementId.Text
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(1).Value = cmb_AgainstVoucher.SelectedValue
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(2).Value = cmb_AgainstVoucher.Text
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(3).Value = SlcMultiCombo_AgainstVoucher.MyId
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(4).Value = SlcMultiCombo_AgainstVoucher.MyText
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(5).Value = Cmb_Currency.SelectedValue
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(6).Value = Cmb_Currency.Text
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(7).Value = Txt_Amount.Text
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(8).Value = Txt_Seq.Text
                dgGr.Rows(dgGr.CurrentCellAddress.Y).Cells(9).Value = Detail_EditStatus.Edited

                Dim cmd As MySqlCommand = New MySqlCommand("update saletax_m_settlement set Against_VoucherTypeId=@Against_VoucherTypeId,Against_mId=@Against_mId,seq_id=@seq_id,currency_id=@currency_id,amount=@amount where SaleTaxMsettlement_id=@SaleTaxMsettlement_id", conn)
                cmd.Parameters.AddWithValue("@Against_VoucherTypeId", cmb_AgainstVoucher.SelectedValue)
                cmd.Parameters.AddWithValue("@Against_mId", SlcMultiCombo_AgainstVoucher.MyId)
                cmd.Parameters.AddWithValue("@seq_id", MyConvertToDecimal(Txt_Seq.Text))
                cmd.Parameters.AddWithValue("@currency_id", Cmb_Currency.SelectedValue)
                cmd.Parameters.AddWithValue("@amount", MyConvertToDecimal(Txt_Amount.Text))
                ' Matches on the id in cell 0, which an earlier insert replaced with the stored
                ' id.
                cmd.Parameters.AddWithValue("@SaleTaxMsettlement_id", Txt_SaleTaxMsettlementId.Text)
                cmd.ExecuteNonQuery()
        End Select
        ' Both Ok and Cancel show the parent's settlement panel again, and close the dialog as
        ' Cancel's DialogResult does (Mono keeps a modal dialog disposed unclosed as the one that
        ' takes all input).
        SourceForm.Panel_Settlement.Visible = True
        Me.DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        SourceForm.Panel_Settlement.Visible = True
        ' Cancel writes nothing to the grid or the database.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Changing the voucher type refills the list and clears the chosen voucher, so a voucher
    ''' picked under the old type is not kept.
    ''' </summary>
    Private Sub cmb_AgainstVoucher_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_AgainstVoucher.DropDown
        fill_AgainstVoucher()
        SlcMultiCombo_AgainstVoucher.MyId = ""
        SlcMultiCombo_AgainstVoucher.MyText = ""
    End Sub
    Public Sub fill_AgainstVoucher()
        ' Against_VoucherTypeId is a comma list pasted into the IN clause; when it is empty the
        ' combo keeps whatever it held before.
        If Len(SourceForm.Against_VoucherTypeId) > 0 Then
            FillComboBox(cmb_AgainstVoucher, "vouchertype", "vouchertype.vouchertype_id", "vouchertype.vouchertype_name", " where vouchertype.vouchertype_id in (" & SourceForm.Against_VoucherTypeId & ")", "")
        End If
    End Sub
    ''' <summary>
    ''' The amount defaults to the chosen voucher's Bal column (Amount in the list of type 0, which
    ''' has no Bal). The user may overwrite it.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_AfterSelectEvent() Handles SlcMultiCombo_AgainstVoucher.AfterSelectEvent
        SlcMultiCombo_AgainstVoucher.MyId = SlcMultiCombo_AgainstVoucher.SelectedRow("Id")
        SlcMultiCombo_AgainstVoucher.MyText = SlcMultiCombo_AgainstVoucher.SelectedRow("Detail")
        Txt_Amount.Text = MyConvertToCurrency(SlcMultiCombo_AgainstVoucher.SelectedRow(IIf(SourceForm.Against_DropdownDetailTypeId = 0, "Amount", "Bal")))
    End Sub
    ''' <summary>
    ''' Fills the voucher picker for the chosen type; nothing happens until a numeric voucher type
    ''' is chosen.
    ''' </summary>
    Private Sub SlcMultiCombo_AgainstVoucher_Dropdown() Handles SlcMultiCombo_AgainstVoucher.Dropdown
        If Not IsNumeric(cmb_AgainstVoucher.SelectedValue) Then
        ElseIf SourceForm.Against_DropdownDetailTypeId = 0 Then
            Dim Str As String
            ' Lists the company's invoices of the chosen type in the parent's fiscal year, matched
            ' by the typed text on reference, customer name or Display_Id. Amount adds absolute
            ' values, so a total of -100 and tax of -17 give 117. When AgainstCoaLink is not 0,
            ' only the parent's customer is listed.
            Str = "SELECT saletax_m.saletaxm_Id as 'Id',   Concat('# [',saletax_m.Display_Id,'] Dt: [',DATE_FORMAT(saletax_m.dated,'%d %b %y'),'] ',customers.customer_name, ' ' , saletax_m.ref_no) as 'Detail', abs(saletaxm_total)+abs(saletaxm_TaxTotal) as Amount" & _
                " FROM (saletax_m INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id))  " & _
                " WHERE saletax_m.fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & _
                " AND saletax_m.companies_id=" & SourceForm.Cmb_Company.SelectedValue & IIf(SourceForm.AgainstCoaLink = 0, "", " and saletax_m.customer_id=" & MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)) & " and saletax_m.VoucherType_Id = " & cmb_AgainstVoucher.SelectedValue & " and (saletax_m.ref_no like @search or customers.customer_name like @search or saletax_m.Display_Id like @search )"

            Dim cmd As MySqlCommand = New MySqlCommand(Str, conn)
            cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_AgainstVoucher.MyText & "%")
            Dim dt As New DataTable
            Dim da As New MySqlDataAdapter
            da.SelectCommand = cmd
            da.Fill(dt)

            SlcMultiCombo_AgainstVoucher.Table = dt
            SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
            SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = {"Id", "Detail", "Amount"}
        ElseIf SourceForm.Against_DropdownDetailTypeId = 1 Then
            'Fetch Customer Coa
            Dim CustomerQtr As DataSet = MyDataSet("select customer_coaid from customers where customer_id=" & MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId), "customers")
            ' With no such customer the picker keeps its previous list.
            If CustomerQtr.Tables(0).Rows.Count > 0 Then


                ' With v_InsertIntoTempTable set to 1, the procedure is called for the customer's
                ' account and the current user; the rows read next come from tmp_saletax_adj.
                Dim CmdSatr As MySqlCommand = New MySqlCommand("proc_saletax_adj_1", conn)
                CmdSatr.CommandType = CommandType.StoredProcedure
                CmdSatr.Parameters.Add("v_companies_id", MySqlDbType.Int64).Value = SourceForm.Cmb_Company.SelectedValue
                CmdSatr.Parameters.Add("v_fiscalyear_id", MySqlDbType.Int64).Value = SourceForm.Cmb_FiscalYear.SelectedValue
                CmdSatr.Parameters.Add("v_coa_id", MySqlDbType.Int64).Value = CustomerQtr.Tables(0).Rows(0)(0)
                CmdSatr.Parameters.Add("v_vouchertype_id", MySqlDbType.Int64).Value = cmb_AgainstVoucher.SelectedValue
                CmdSatr.Parameters.Add("v_partytype_id", MySqlDbType.Int64).Value = 0
                CmdSatr.Parameters.Add("v_zone_id", MySqlDbType.Int64).Value = 0
                CmdSatr.Parameters.Add("v_InsertIntoTempTable", MySqlDbType.Int64).Value = 1
                CmdSatr.Parameters.Add("v_UserId", MySqlDbType.Int64).Value = CurrentUser_Id
                CmdSatr.ExecuteNonQuery()

                ' Reads back only this user's rows dated from the parent's AgingStarting_Date on;
                ' the account filter applies only when AgainstCoaLink is 1, and the typed search
                ' text is not used here.
                Dim cmd As MySqlCommand = New MySqlCommand("select * from tmp_saletax_adj where companies_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & IIf(SourceForm.AgainstCoaLink = 1, " and coa_id=" & CustomerQtr.Tables(0).Rows(0)(0), "") & " and vouchertype_id=" & cmb_AgainstVoucher.SelectedValue & " and dated>='" & MySqlDateTime(SourceForm.AgingStarting_Date) & "' and user_id=" & CurrentUser_Id, conn)
                Dim dt As New DataTable
                Dim da As New MySqlDataAdapter
                da.SelectCommand = cmd
                da.Fill(dt)

                SlcMultiCombo_AgainstVoucher.Table = dt
                SlcMultiCombo_AgainstVoucher.DisplayMember = "Id"
                SlcMultiCombo_AgainstVoucher.ColumnsToDisplay = {"Id", "Detail", "Amount", "Paid", "Bal"}
            End If
        End If
    End Sub
    ''' <summary>
    ''' Currencies are the postable customer_type rows of the parent's company, fiscal year and
    ''' CurrencyVoucherType_Id; Load calls this directly so the list is filled before one is
    ''' selected.
    ''' </summary>
    Public Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", "where ispostable=1 and company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & SourceForm.CurrencyVoucherType_Id, "")
    End Sub
    Private Sub SlcMultiCombo_AgainstVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlcMultiCombo_AgainstVoucher.Load

    End Sub
End Class
