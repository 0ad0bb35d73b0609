' Edits one line of a payment or receipt voucher and writes it back into the parent form's grid,
' reading fiscal year, company, voucher-type settings and captions from SourceForm, which must be
' set before any handler runs. Lists are refilled each time they drop down. Picking an account by
' either search combo, by id or by ref ends in ShowAccount, which fills account, ref and balance.
' Tax boxes recompute the after-deduction and after-addition amounts as values change. Saving
' checks book, account and cheque number, then copies every field into a new or the current grid
' row, and can also save the whole voucher at once.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_PaymentReceiptVoucherAddEdit3
    Inherits System.Windows.Forms.Form

#Region "Lists"

    Public Sub Cmb_LetterHead_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_LetterHead.DropDown
        ' The list is refilled on every drop-down, with no filter, so new letterheads show up
        ' without reopening the form.
        FillComboBox(Cmb_LetterHead, "letterheads", "letterheads.letterhead_id", "letterheads.letterhead_name", "", "")
        ' A user drop-down passes the combo as sender, so the selection is only set from
        ' SourceForm.LetterHead_Id when the form itself calls this handler.
        If sender Is Me Then ShowComboText(Cmb_LetterHead, SourceForm.LetterHead_Id)
    End Sub

    ' The books of a book type are rows of the books table of its book voucher type; book type 0
    ' keeps its books in the chart of accounts.
    Public Sub Cmb_Books_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Books.DropDown
        If SourceForm.BookType_Id = 0 Then
            ' IncludeCoa_Id is a comma list that limits the accounts; "" or "0" means no limit.
            ' For example "12,15" adds "and coa.coa_id in (12,15)".
            FillComboBox(Cmb_Books, "coa", "coa.coa_id", "coa.coa_name", " where coa.ispostable=1 and coa.active=1 and coa.fiscalyear_id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " and coa.companies_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue) & IIf(SourceForm.IncludeCoa_Id = "" Or SourceForm.IncludeCoa_Id = "0", "", " and coa.coa_id in (" & SourceForm.IncludeCoa_Id & ")"), "")
        Else
            ' The value member is books.coa_id, so the selected value is an account id, which the
            ' save stores as "Book CoaId".
            FillComboBox(Cmb_Books, "books", "books.coa_id", "books.books_name", " where books.vouchertype_id=" & SourceForm.Book_VoucherTypeId & " and books.fiscalyear_id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " and books.companies_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue), "")
        End If
    End Sub

    Public Sub Cmb_Currency_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Currency.DropDown
        ' Currencies are customer_type rows of the currency voucher type; this table names its
        ' company column company_id, not companies_id.
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where customer_type.vouchertype_id=" & SourceForm.CurrencyVoucherType_Id & " and customer_type.fiscalyear_id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " and customer_type.company_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue), "")
    End Sub

    ''' <summary>
    ''' Runs Sql with three parameters, the fiscal year, the company and a contains-match on the
    ''' combo's typed text (typing "cash" searches "%cash%"). Queries that leave a parameter out
    ''' just ignore it. Every query aliases its key as Id, which becomes the display member, and
    ''' Columns lists the columns shown in the drop-down.
    ''' </summary>
    Private Sub FillSlc(ByVal Combo As slcMultiCombo.slcMultiCombo, ByVal Sql As String, ByVal ParamArray Columns As String())
        Dim cmd As New MySqlCommand(Sql, conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue))
        cmd.Parameters.AddWithValue("@company_id", MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue))
        cmd.Parameters.AddWithValue("@search", "%" & Combo.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Combo.Table = dt
        Combo.DisplayMember = "Id"
        Combo.ColumnsToDisplay = Columns
    End Sub

    Private Function CoaName() As String
        ' Any nonzero audituser_enabled switches to the audit name column; callers use it in both
        ' the select and the like, so the search matches the name that is shown.
        Return IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit")
    End Function

    Private Sub SlcMultiCombo_Coa_Dropdown() Handles SlcMultiCombo_Coa.Dropdown
        ' Both account combos run the same query; selecting from either goes through ShowAccount,
        ' which writes into SlcMultiCombo_Coa.
        FillSlc(SlcMultiCombo_Coa, "SELECT coa.coa_id AS Id, " & CoaName() & " AS Name, coa.ref AS Ref FROM coa WHERE coa.active=1 and coa.ispostable=1 and coa.fiscalyear_id=@fiscalyear_id and coa.companies_id=@company_id and " & CoaName() & " like @search", "Id", "Name", "Ref")
    End Sub

    Private Sub SlcMultiCombo_Name_Dropdown() Handles SlcMultiCombo_Name.Dropdown
        FillSlc(SlcMultiCombo_Name, "SELECT coa.coa_id AS Id, " & CoaName() & " AS Name, coa.ref AS Ref FROM coa WHERE coa.active=1 and coa.ispostable=1 and coa.fiscalyear_id=@fiscalyear_id and coa.companies_id=@company_id and " & CoaName() & " like @search", "Id", "Name", "Ref")
    End Sub

    Private Sub SlcMultiCombo_Books_Dropdown() Handles SlcMultiCombo_Books.Dropdown
        If SourceForm.BookType_Id = 0 Then
            ' Same filter as Cmb_Books but searchable; the save reads this combo or Cmb_Books
            ' according to Book_DropdownStyle.
            FillSlc(SlcMultiCombo_Books, "SELECT coa.coa_id AS Id, " & CoaName() & " AS Name FROM coa WHERE coa.active=1 and coa.ispostable=1 and coa.fiscalyear_id=@fiscalyear_id and coa.companies_id=@company_id and " & CoaName() & " like @search" & IIf(SourceForm.IncludeCoa_Id = "" Or SourceForm.IncludeCoa_Id = "0", "", " and coa.coa_id in (" & SourceForm.IncludeCoa_Id & ")"), "Id", "Name")
        Else
            FillSlc(SlcMultiCombo_Books, "SELECT books.coa_id AS Id, books.books_name AS Name FROM books WHERE books.vouchertype_id=" & SourceForm.Book_VoucherTypeId & " and books.fiscalyear_id=@fiscalyear_id and books.companies_id=@company_id and books.books_name like @search", "Id", "Name")
        End If
    End Sub

    Private Sub SlcMultiCombo_Rep_Dropdown() Handles SlcMultiCombo_Rep.Dropdown
        ' Reps and tags are postable customer_type rows, each of their own voucher type.
        FillSlc(SlcMultiCombo_Rep, "SELECT customertype_id AS Id, customertype_name AS Name FROM customer_type WHERE ispostable=1 and vouchertype_id=" & SourceForm.Rep_VoucherTypeId & " and fiscalyear_id=@fiscalyear_id and company_id=@company_id and customertype_name like @search", "Id", "Name")
    End Sub

    Private Sub SlcMultiCombo_Tag_Dropdown() Handles SlcMultiCombo_Tag.Dropdown
        FillSlc(SlcMultiCombo_Tag, "SELECT customertype_id AS Id, customertype_name AS Name FROM customer_type WHERE ispostable=1 and vouchertype_id=" & SourceForm.Tag_VoucherTypeId & " and fiscalyear_id=@fiscalyear_id and company_id=@company_id and customertype_name like @search", "Id", "Name")
    End Sub

    ' Tenders when the voucher type shows tenders, otherwise projects (both go to tender_id).
    Private Sub SlcMultiCombo_Tender_Dropdown() Handles SlcMultiCombo_Tender.Dropdown
        ' The save writes the chosen id into both tender_Id and project_Id, so either list fills
        ' the same two cells.
        If SourceForm.Tender_Visible = 1 Then
            FillSlc(SlcMultiCombo_Tender, "SELECT tender_id AS Id, ref AS Name FROM tenders WHERE ref like @search", "Id", "Name")
        Else
            FillSlc(SlcMultiCombo_Tender, "SELECT project_id AS Id, project_name AS Name FROM projects WHERE project_name like @search", "Id", "Name")
        End If
    End Sub

    ' Lines of the "against" voucher types that this line can be set against.
    Private Sub SlcMultiCombo_AgainstTransAcc_Dropdown() Handles SlcMultiCombo_AgainstTransAcc.Dropdown
        ' Only lines whose parent_voucherid2 is 0 are offered, from the voucher types in the comma
        ' list. With DisplayType_Id 1 the number is built as prefix-month-suffix, e.g. prefix
        ' "CPV", March, suffix 7 gives "CPV-3-7". The search still matches display_id and
        ' narration.
        FillSlc(SlcMultiCombo_AgainstTransAcc, "SELECT vouchers_d.voucher_id2 AS Id, " & IIf(SourceForm.DisplayType_Id = 1, "CONCAT(vouchers_m.vno_prefix, '-', MONTH(vouchers_m.dated), '-', vouchers_m.vno_suffix)", "vouchers_m.display_id") & " AS 'Voucher No.', vouchers_m.dated AS Dated, abs(vouchers_d.amount) AS Amount, vouchers_d.narration AS Narration FROM vouchers_m INNER JOIN vouchers_d ON vouchers_m.voucher_id = vouchers_d.voucher_id WHERE vouchers_d.parent_voucherid2 = 0 and vouchers_m.vouchertype_id in (" & SourceForm.AgainstTransacc_VoucherTypeId & ") and vouchers_m.fiscalyear_id=@fiscalyear_id and vouchers_m.companies_id=@company_id and concat(vouchers_m.display_id,' ',vouchers_d.narration) like @search", "Id", "Voucher No.", "Dated", "Amount", "Narration")
    End Sub

    Private Sub SlcMultiCombo_AgainstTransAcc_AfterSelectEvent() Handles SlcMultiCombo_AgainstTransAcc.AfterSelectEvent
        If SlcMultiCombo_AgainstTransAcc.SelectedRow IsNot Nothing Then
            ' The display member is Id, so the box is reset to show the voucher number instead.
            SlcMultiCombo_AgainstTransAcc.MyText = SlcMultiCombo_AgainstTransAcc.SelectedRow("Voucher No.").ToString
        End If
    End Sub

    Private Sub SlcMultiCombo_Coa_AfterSelectEvent() Handles SlcMultiCombo_Coa.AfterSelectEvent
        ' MyId is a string and is converted before the lookup.
        ShowAccount(MyConvertToDecimal(SlcMultiCombo_Coa.MyId))
    End Sub

    Private Sub SlcMultiCombo_Name_AfterSelectEvent() Handles SlcMultiCombo_Name.AfterSelectEvent
        ShowAccount(MyConvertToDecimal(SlcMultiCombo_Name.MyId))
    End Sub

    ' Fills the account, its ledger ref and its balance from an account id.
    Private Sub ShowAccount(ByVal Coa_Id As Decimal)
        ' The lookup is by id within the current fiscal year and company.
        Dim ds As DataSet = MyDataSet("select coa_id, " & CoaName() & " as coa_name, ref from coa where coa_id=" & Coa_Id & " and fiscalyear_id=" & MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue) & " and companies_id=" & MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue), "coa")
        ' An id of 0 or one not in this year and company returns no rows, so all fields keep their
        ' values.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' Both id and text are set, so the account shows the same whichever combo or search box
        ' chose it.
        SlcMultiCombo_Coa.MyId = ds.Tables(0).Rows(0)("coa_id").ToString
        SlcMultiCombo_Coa.MyText = ds.Tables(0).Rows(0)("coa_name").ToString
        Txt_Ref.Text = ds.Tables(0).Rows(0)("ref").ToString
        ' The balance is worked out as of the voucher date, and only when the previous-balance
        ' column is shown; otherwise Txt_Balance keeps whatever it held.
        If SourceForm.PreviousBalance_Visible = 1 Then
            show_partybalance(Txt_Balance, SourceForm.Dt_Voucher.Value, 0, Coa_Id, SourceForm.FinancialEntries)
        End If
    End Sub

    Private Sub Txt_SearchId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SearchId.KeyPress
        ' Enter (character 13) looks up the account by the typed id.
        If e.KeyChar = Chr(13) Then ShowAccount(MyConvertToDecimal(Txt_SearchId.Text))
    End Sub

    Private Sub Txt_SearchRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_SearchRef.KeyPress, Txt_Ref.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        ' This handles both Txt_SearchRef and Txt_Ref, so sender.Text reads whichever box raised
        ' it. If a ref is duplicated, max picks the highest id; if no ref matches, ifnull gives 0
        ' and ShowAccount finds nothing.
        Dim cmd As New MySqlCommand("select ifnull(max(coa_id),0) from coa where ref=@ref and fiscalyear_id=@fiscalyear_id and companies_id=@company_id", conn)
        cmd.Parameters.AddWithValue("@ref", sender.Text)
        cmd.Parameters.AddWithValue("@fiscalyear_id", MyConvertToDecimal(SourceForm.Cmb_FiscalYear.SelectedValue))
        cmd.Parameters.AddWithValue("@company_id", MyConvertToDecimal(SourceForm.Cmb_Company.SelectedValue))
        ShowAccount(MyConvertToDecimal(cmd.ExecuteScalar))
    End Sub

    Private Sub FillChqList(ByVal Combo As ComboBox, ByVal Column As String)
        ' Clearing the items can reset the text, so the typed text is kept and put back at the
        ' end.
        Dim Typed As String = Combo.Text
        ' Suggestions are every distinct non-empty past value in vouchers_d, with no fiscal year
        ' or company filter.
        Dim ds As DataSet = MyDataSet("select distinct " & Column & " from vouchers_d where " & Column & "<>'' order by 1", "vouchers_d")
        Combo.Items.Clear()
        For Each r As DataRow In ds.Tables(0).Rows
            Combo.Items.Add(r(0))
        Next
        Combo.Text = Typed
    End Sub

    Private Sub Cmb_ChqBank_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ChqBank.DropDown
        FillChqList(Cmb_ChqBank, "chq_bank")
    End Sub

    Private Sub Cmb_ChqName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ChqName.DropDown
        FillChqList(Cmb_ChqName, "chq_name")
    End Sub

    ' The Urdu narration is typed with the Urdu keyboard layout when one is installed.
    Private Sub Txt_Narration_Urdu_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Narration_Urdu.GotFocus
        ' The layout switches only when the Urdu index is positive.
        If UrduLanguageIndex > 0 Then InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(UrduLanguageIndex)
    End Sub

    Private Sub Txt_Narration_Urdu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Narration_Urdu.LostFocus
        ' Leaving the box always restores the default layout, whatever was active before.
        InputLanguage.CurrentInputLanguage = InputLanguage.DefaultInputLanguage
    End Sub

#End Region

#Region "Tax"

    ''' <summary>
    ''' After deduction is amount minus tax; after addition is that result plus the added tax. For
    ''' example amount 1000, tax 50 and addition 19 give 950 and 969. The second line reads back the
    ''' box the first line just wrote.
    ''' </summary>
    Private Sub Update_Tax()
        Dim Amount As Decimal = MyConvertToDecimal(Txt_Amount.Text)
        Txt_AmountAfterTaxDeduction.Text = Amount - MyConvertToDecimal(Txt_TaxValue.Text)
        Txt_AmountAfterTaxAddition.Text = MyConvertToDecimal(Txt_AmountAfterTaxDeduction.Text) + MyConvertToDecimal(Txt_TaxValueAdd.Text)
    End Sub

    ''' <summary>
    ''' Any change to amount, tax or added tax recomputes both totals.
    ''' </summary>
    Private Sub Txt_Amount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Amount.TextChanged, Txt_TaxValue.TextChanged, Txt_TaxValueAdd.TextChanged
        Update_Tax()
    End Sub

    Private Sub Txt_TaxPercent_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TaxPercent.TextChanged
        ' The value is worked out only while the user types in the percent box, so setting the
        ' percent from code never overwrites a tax value. Writing Txt_TaxValue raises its
        ' TextChanged, which runs Update_Tax. For example 1000 at 5 percent gives 50, rounded to
        ' SourceForm.Decimals.
        If Txt_TaxPercent.Focused Then Txt_TaxValue.Text = Math.Round(MyConvertToDecimal(Txt_Amount.Text) * MyConvertToDecimal(Txt_TaxPercent.Text) / 100, SourceForm.Decimals)
    End Sub

    Private Sub Txt_TaxPercentAdd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TaxPercentAdd.TextChanged
        ' The added tax is a percent of the amount after deduction, e.g. 950 at 2 percent gives
        ' 19.
        If Txt_TaxPercentAdd.Focused Then Txt_TaxValueAdd.Text = Math.Round(MyConvertToDecimal(Txt_AmountAfterTaxDeduction.Text) * MyConvertToDecimal(Txt_TaxPercentAdd.Text) / 100, SourceForm.Decimals)
    End Sub

    Private Sub Txt_TaxPercentAdd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_TaxPercentAdd.LostFocus, Txt_TaxValueAdd.LostFocus
        ' Leaving either added-tax box recomputes the totals once more.
        Update_Tax()
    End Sub

    Private Sub Txt_Numeric_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_TaxPercentAdd.KeyPress, Txt_TaxValueAdd.KeyPress
        ' Backspace (8) is let through so the user can still delete.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        ' Any other key that is not a digit or a dot is dropped.
        If "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub

#End Region

#Region "Save"

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' The form closes only when the save succeeded.
        If SavetoMasterGrid() Then Me.Close()
    End Sub

    Private Sub Cmd_SaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_SaveNew.Click
        If Not SavetoMasterGrid() Then Exit Sub
        ' The title must contain "Add" so that the next save adds a new row instead of editing the
        ' current one.
        Me.Text = "Add New " & SourceForm.Text
        ' The load handler runs again with the form as sender to prepare the next line.
        Frm_PaymentReceiptVoucherAddEdit_Load(Me, e)
        SlcMultiCombo_Coa.Focus()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Me.Close()
    End Sub

    ' Writes the line into the voucher's grid: a new row when adding, the current row when editing.
    Private Function SavetoMasterGrid() As Boolean
        ' Book_DropdownStyle 1 reads the plain combo; any other value reads the search combo.
        Dim BookId As String = IIf(SourceForm.Book_DropdownStyle = 1, CStr(Cmb_Books.SelectedValue), SlcMultiCombo_Books.MyId)
        Dim BookName As String = IIf(SourceForm.Book_DropdownStyle = 1, Cmb_Books.Text, SlcMultiCombo_Books.MyText)
        ' A book id that converts to 0 stops the save before the grid is touched.
        If MyConvertToDecimal(BookId) = 0 Then
            MsgBox("Select " & SourceForm.SelectBook_Caption, MsgBoxStyle.Information)
            Return False
        End If
        If MyConvertToDecimal(SlcMultiCombo_Coa.MyId) = 0 Then
            MsgBox("Select " & SourceForm.SelectAccount_Caption, MsgBoxStyle.Information)
            Return False
        End If
        ' The check runs only when the cheque column is shown, a cheque number was typed and the
        ' duplicate check is on.
        If SourceForm.ChqDetail_Visible = 1 And Txt_ChqDetail.Text <> "" And SourceForm.CheckForDuplicateChequeDetail_Enabled = 1 Then
            ' The count is over every voucher line, leaving out this line's own voucher_id2, so
            ' saving an edit does not match itself.
            Dim cmd As New MySqlCommand("select count(*) from vouchers_d where chq_detail=@chq and voucher_id2<>@id2", conn)
            cmd.Parameters.AddWithValue("@chq", Txt_ChqDetail.Text)
            cmd.Parameters.AddWithValue("@id2", MyConvertToDecimal(Txt_VoucherId2.Text))
            If CInt(cmd.ExecuteScalar) > 0 Then
                MsgBox("Cheque No. already entered", MsgBoxStyle.Information)
                Return False
            End If
        End If

        Dim Grd As DataGridView = SourceForm.Grd_JV
        Dim Row As DataGridViewRow
        ' Add or edit is decided by the title: any title containing "Add" adds a row.
        Dim Adding As Boolean = InStr(Me.Text, "Add") > 0
        If Adding Then
            Grd.Rows.Add()
            ' The new row is the last one, and its ids are zero until the voucher is saved.
            Row = Grd.Rows(Grd.Rows.Count - 1)
            Row.Cells("Edit_Status").Value = Detail_EditStatus.Inserted
            Row.Cells("Id2-left side").Value = 0
            Row.Cells("Id2-Right side").Value = 0
            Row.Cells("Parent Id2").Value = 0
            ' Seq_Id is the new row's position counting from 1; a grid with 3 rows gets row 4 and
            ' Seq_Id 4.
            Row.Cells("Seq_Id").Value = Grd.Rows.Count
        Else
            ' Editing overwrites the row at the grid's current cell, so that row must be the line
            ' this form was opened for.
            Row = Grd.Rows(Grd.CurrentCellAddress.Y)
            ' A row inserted earlier but not yet saved stays Inserted, so the voucher save still
            ' inserts it instead of updating it.
            If Row.Cells("Edit_Status").Value <> Detail_EditStatus.Inserted Then Row.Cells("Edit_Status").Value = Detail_EditStatus.Edited
        End If
        ' Empty ids from unselected combos are stored as "0".
        Row.Cells("AgainstTransAcc_VoucherId2").Value = IIf(SlcMultiCombo_AgainstTransAcc.MyId = "", "0", SlcMultiCombo_AgainstTransAcc.MyId)
        Row.Cells("Against Transaction").Value = SlcMultiCombo_AgainstTransAcc.MyText
        Row.Cells("Book CoaId").Value = BookId
        ' Column names taken from SourceForm captions must match the grid's column names exactly.
        Row.Cells(SourceForm.SelectBook_Caption).Value = BookName
        Row.Cells("LetterHead_Id").Value = MyConvertToDecimal(Cmb_LetterHead.SelectedValue)
        Row.Cells("Head").Value = Cmb_LetterHead.Text
        Row.Cells("L/F").Value = Txt_Ref.Text
        Row.Cells("Account #").Value = SlcMultiCombo_Coa.MyId
        Row.Cells(SourceForm.SelectAccount_Caption).Value = SlcMultiCombo_Coa.MyText
        Row.Cells("Rep_Id").Value = IIf(SlcMultiCombo_Rep.MyId = "", "0", SlcMultiCombo_Rep.MyId)
        Row.Cells(SourceForm.Rep_caption).Value = SlcMultiCombo_Rep.MyText
        Row.Cells("tender_Id").Value = IIf(SlcMultiCombo_Tender.MyId = "", "0", SlcMultiCombo_Tender.MyId)
        Row.Cells("Tender Detail").Value = SlcMultiCombo_Tender.MyText
        ' Tender and project cells get the same id and text, whichever list the combo showed.
        Row.Cells("project_Id").Value = IIf(SlcMultiCombo_Tender.MyId = "", "0", SlcMultiCombo_Tender.MyId)
        Row.Cells("Project Detail").Value = SlcMultiCombo_Tender.MyText
        Row.Cells("Chq. No.").Value = Txt_ChqDetail.Text
        Row.Cells("Chq. Dated").Value = Dt_Cheque.Value.Date
        Row.Cells("Chq. Acc Name").Value = Cmb_ChqName.Text
        Row.Cells("Chq. Bank Name").Value = Cmb_ChqBank.Text
        Row.Cells("Chq. TID").Value = Txt_ChqTID.Text
        Row.Cells("Deposit Slip No.").Value = Txt_DepositSlip.Text
        Row.Cells("Narration").Value = Txt_Narration.Text
        Row.Cells("بیانیہ").Value = Txt_Narration_Urdu.Text
        Row.Cells("Curr_Id").Value = MyConvertToDecimal(Cmb_Currency.SelectedValue)
        Row.Cells("Currency").Value = Cmb_Currency.Text
        Row.Cells("Previous Balance").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Balance.Text), SourceForm.Decimals)
        Row.Cells("Amount").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Amount.Text), SourceForm.Decimals)
        Row.Cells(SourceForm.TaxDeduction_Caption & " Deduction").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_TaxValue.Text), SourceForm.Decimals)
        Row.Cells("Amount After " & SourceForm.TaxDeduction_Caption & " Deduction").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_AmountAfterTaxDeduction.Text), SourceForm.Decimals)
        Row.Cells(SourceForm.TaxAddition_Caption & " Addition").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_TaxValueAdd.Text), SourceForm.Decimals)
        Row.Cells("Amount After " & SourceForm.TaxAddition_Caption & " Addition").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_AmountAfterTaxAddition.Text), SourceForm.Decimals)
        ' Current balance is the previous balance plus the amount when AmountPositive is 0, and
        ' minus it otherwise. For example balance 500 and amount 200 give 700 or 300.
        Row.Cells("Current Balance").Value = MyConvertToCurrency_X(MyConvertToDecimal(Txt_Balance.Text) + IIf(SourceForm.AmountPositive = 0, 1, -1) * MyConvertToDecimal(Txt_Amount.Text), SourceForm.Decimals)
        Row.Cells("tag_Id").Value = IIf(SlcMultiCombo_Tag.MyId = "", "0", SlcMultiCombo_Tag.MyId)
        Row.Cells("Tag").Value = SlcMultiCombo_Tag.MyText
        Row.Cells(SourceForm.SelectAccountMemo_Caption).Value = Txt_CoaMemo.Text
        Row.Cells(SourceForm.SelectBookMemo_Caption).Value = Txt_BooksMemo.Text
        ' Moving the current cell to this row keeps a later edit on the line just saved.
        Grd.CurrentCell = Row.Cells("Account #")
        ' With direct save on, the whole voucher is saved after each line, in edit mode.
        If SourceForm.SaveDirect_Enabled = 1 Then
            SourceForm.AddorEdit = "Edit"
            SourceForm.save_JV()
        End If
        Return True
    End Function

#End Region

End Class
