' Runs an entry and list form for payment and receipt vouchers of one voucher type, whose id is
' held in Me.Tag, for the chosen company and fiscal year. Setup_VoucherType must run first: it
' checks the user's rights, copies the type's settings row into form fields, and uses those flags
' to build the line and settlement grids and to decide which controls are shown. The add, blank,
' totals and lock methods read the same fields, and a SaveDirect setting saves a new voucher and
' its description as soon as they are entered. On the list tab a search with bound parameters
' returns one row per book line and account line. The bulk actions then work on the ticked rows
' through SelectedIds, and the lookup handlers refill the pick lists each time one is opened.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared

Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

#Region "Setup"

    ''' <summary>
    ''' Reads the rights and settings for the voucher type in Me.Tag under the selected company and
    ''' fiscal year, then rebuilds the grids and sets which controls are visible. It must run again
    ''' whenever any of those three changes, because every later method reads the fields filled
    ''' here.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Both combos must hold numeric selected values, because the settings query below puts
        ' them straight into its text.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then
            Exit Sub
        End If
        ' Returns the user's right_id for the 'Setup' access type on this voucher type. The user
        ' is found by the login name typed on Connect_to_Application.
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing, and assigning that to an
        ' Integer gives 0, so a missing row counts the same as having no right.
        Dim idRight As Integer = cmd.ExecuteScalar
        ' Loaded before the rights branch, because both the setup grid and the field-copy loop
        ' below read this DataSet.
        Dim dsVoucherType As DataSet = MyDataSet("select * from vouchertype_transacc where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_transacc")

        ' Without the Setup right the Setup tab is removed from the tab control, not just hidden.
        If idRight = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' Clearing ColumnCount first means a second call rebuilds the grid instead of adding
            ' duplicate columns.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per column of the settings table, with the column name in
            ' "Field". Each name becomes a grid row paired with that column's value from the first
            ' settings row; for example, a Decimals column holding 2 gives the row ("Decimals",
            ' "2").
            Dim ds_Descr As DataSet = MyDataSet("DESCRIBE vouchertype_transacc", "vouchertype_transacc")
            For i As Integer = 0 To ds_Descr.Tables(0).Rows.Count - 1
                Dim Value As String = ""
                ' With no settings row every value stays "", so the grid still lists all parameter
                ' names.
                If dsVoucherType.Tables(0).Rows.Count > 0 Then
                    Value = dsVoucherType.Tables(0).Rows(0).Item(ds_Descr.Tables(0).Rows(i).Item("Field")).ToString
                End If
                Grd_Setup.Rows.Add(ds_Descr.Tables(0).Rows(i).Item("Field"), Value)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If

        ' Copies each setting into form fields that the rest of the form reads. If several rows
        ' match, the last row's values remain; with no rows the fields keep whatever they held
        ' before.
        For i As Integer = 0 To dsVoucherType.Tables(0).Rows.Count - 1
            Dim dr As DataRow = dsVoucherType.Tables(0).Rows(i)
            BookType_Id = dr.Item("BookType_Id")
            Book_VoucherTypeId = dr.Item("Book_VoucherTypeId")
            Book_DropdownStyle = dr.Item("Book_DropdownStyle")
            BookDefault_Id = dr.Item("BookDefault_Id")
            Book_enabled = dr.Item("Book_enabled")
            AmountPositive = dr.Item("AmountPositive")
            ChqDetail_Visible = dr.Item("ChqDetail_Visible")
            ChqDetailTID_Visible = dr.Item("ChqDetailTID_Visible")
            ChqDetailBank_Visible = dr.Item("ChqDetailBank_Visible")
            ChqDetailAccountName_Visible = dr.Item("ChqDetailAccountName_Visible")
            DepositSlip_Visible = dr.Item("DepositSlip_Visible")
            ' The type-id lists are kept as text so they can hold a list of ids; Panel_Settlement
            ' and the Against Transaction column test them as strings.
            Against_VoucherTypeId = dr.Item("Against_VoucherTypeId").ToString
            AgainstCoaLink = dr.Item("AgainstCoaLink")
            AgainstTransacc_VoucherTypeId = dr.Item("AgainstTransacc_VoucherTypeId").ToString
            PrintType_Id = dr.Item("PrintType_Id")
            DisplayType_Id = dr.Item("DisplayType_Id")
            CurrencyVoucherType_Id = dr.Item("CurrencyVoucherType_Id")
            Currency_Visible = dr.Item("Currency_Visible")
            CurrencyDefault_Id = dr.Item("CurrencyDefault_Id")
            Multidimensional_Address = dr.Item("Multidimensional_Address")
            PreviousBalance_Visible = dr.Item("PreviousBalance_Visible")
            PreviousBalanceBook_Visible = dr.Item("PreviousBalanceBook_Visible")
            BalanceCol_Visible = dr.Item("BalanceCol_Visible")
            Rep_caption = dr.Item("Rep_caption")
            Rep_Visible = dr.Item("Rep_Visible")
            Rep_VoucherTypeId = dr.Item("Rep_VoucherTypeId")
            Rep_DefaultId = dr.Item("Rep_DefaultId")
            ChangeRep_Visible = dr.Item("ChangeRep_Visible")
            LetterHead_Id = dr.Item("LetterHead_Id")
            LetterHeadEnabled = dr.Item("LetterHeadEnabled")
            LetterHead_visible = dr.Item("LetterHead_visible")
            Voucher_Prefix = dr.Item("Voucher_Prefix")
            SearchVoucherType_Id = dr.Item("SearchVoucherType_Id").ToString
            SearchById_Visible = dr.Item("SearchById_Visible")
            SearchByName_Visible = dr.Item("SearchByName_Visible")
            AgingStarting_Date = dr.Item("AgingStarting_Date")
            TaxDeduction_Visible = dr.Item("TaxDeduction_Visible")
            TaxDeduction_Caption = dr.Item("TaxDeduction_Caption")
            TaxDeduction_CoaId = dr.Item("TaxDeduction_CoaId")
            TaxAddition_Visible = dr.Item("TaxAddition_Visible")
            TaxAddition_Caption = dr.Item("TaxAddition_Caption")
            TaxAddition_CoaId = dr.Item("TaxAddition_CoaId")
            FinancialEntries = dr.Item("FinancialEntries")
            tag_visible = dr.Item("tag_visible")
            tag_defaultId = dr.Item("tag_defaultId")
            Tag_VoucherTypeId = dr.Item("Tag_VoucherTypeId")
            ChangeAccountSelected_Visible = dr.Item("ChangeAccountSelected_Visible")
            ConvertToAnotherVoucherType_Visible = dr.Item("ConvertToAnotherVoucherType_Visible")
            MasterRecord_Sorting = dr.Item("MasterRecord_Sorting")
            Tender_Visible = dr.Item("Tender_Visible")
            Tender_VoucherTypeId = dr.Item("Tender_VoucherTypeId")
            Project_Visible = dr.Item("Project_Visible")
            Project_VoucherTypeId = dr.Item("Project_VoucherTypeId")
            IncludeCoa_Id = dr.Item("IncludeCoa_Id").ToString
            Decimals = dr.Item("Decimals")
            SaveDirect_Enabled = dr.Item("SaveDirect_Enabled")
            ZeroValueCannotSave_Enabled = dr.Item("ZeroValueCannotSave_Enabled")
            Approval_Required = dr.Item("Approval_Required")
            Approval_defaultId = dr.Item("Approval_defaultId")
            Urdu_Visible = dr.Item("Urdu_Visible")
            ref_visible = dr.Item("ref_visible")
            SelectBook_Caption = dr.Item("SelectBook_Caption")
            SelectAccount_Caption = dr.Item("SelectAccount_Caption")
            SelectBookMemo_Visible = dr.Item("SelectBookMemo_Visible")
            SelectBookMemo_Caption = dr.Item("SelectBookMemo_Caption")
            SelectAccountMemo_Visible = dr.Item("SelectAccountMemo_Visible")
            SelectAccountMemo_Caption = dr.Item("SelectAccountMemo_Caption")
            CheckForDuplicateDepositSlip_Enabled = dr.Item("CheckForDuplicateDepositSlip_Enabled")
            CheckForDuplicateChequeDetail_Enabled = dr.Item("CheckForDuplicateChequeDetail_Enabled")
            CheckForDuplicateChequeTID_Enabled = dr.Item("CheckForDuplicateChequeTID_Enabled")
        Next

        ' Without a settings row for this company, year and type, the tabs and toolbars are hidden
        ' and the method stops before any grid or control is rebuilt.
        If dsVoucherType.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
            Exit Sub
        End If
        Tab_Main.Visible = True
        Tb_Navigation.Visible = True
        Tb_Main.Visible = True

        ' Line grid: hidden columns carry the keys of each line next to the visible ones. Each
        ' column's visibility comes from a flag loaded above, compared with 1, so any other value
        ' hides it.
        With Grd_JV
            .ColumnCount = 0
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            ' Columns are created in this fixed order, and hidden columns are never dropped, so
            ' any code that reads cells by position stays in step with this list.
            CreateTextBoxCol(Grd_JV, "AgainstTransAcc_VoucherId2", False)
            ' The Against Transaction column shows only when the setting converts to a nonzero
            ' number; for example, "" or "0" hides it.
            CreateTextBoxCol(Grd_JV, "Against Transaction", Not (MyConvertToDecimal(AgainstTransacc_VoucherTypeId) = 0))
            CreateTextBoxCol(Grd_JV, "Book CoaId", False)
            CreateTextBoxCol(Grd_JV, SelectBook_Caption, True)
            CreateTextBoxCol(Grd_JV, SelectBookMemo_Caption, SelectBookMemo_Visible = 1)
            CreateTextBoxCol(Grd_JV, "LetterHead_Id", False)
            CreateTextBoxCol(Grd_JV, "Head", LetterHead_visible = 1)
            CreateTextBoxCol(Grd_JV, "L/F", ref_visible = 1)
            CreateTextBoxCol(Grd_JV, "Account #", True)
            CreateTextBoxCol(Grd_JV, SelectAccount_Caption, True)
            CreateTextBoxCol(Grd_JV, SelectAccountMemo_Caption, SelectAccountMemo_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Rep_Id", False)
            CreateTextBoxCol(Grd_JV, Rep_caption, Rep_Visible = 1)
            CreateTextBoxCol(Grd_JV, "tender_Id", False)
            CreateTextBoxCol(Grd_JV, "Tender Detail", Tender_Visible = 1)
            CreateTextBoxCol(Grd_JV, "project_Id", False)
            CreateTextBoxCol(Grd_JV, "Project Detail", Project_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Chq. No.", ChqDetail_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Chq. Dated", ChqDetail_Visible = 1)
            ' The cheque account name, bank and TID columns need both the general cheque flag and
            ' their own flag to be 1.
            CreateTextBoxCol(Grd_JV, "Chq. Acc Name", ChqDetail_Visible = 1 And ChqDetailAccountName_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Chq. Bank Name", ChqDetail_Visible = 1 And ChqDetailBank_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Chq. TID", ChqDetail_Visible = 1 And ChqDetailTID_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Deposit Slip No.", DepositSlip_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Narration", True)
            CreateTextBoxCol(Grd_JV, "بیانیہ", Urdu_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Curr_Id", False)
            CreateTextBoxCol(Grd_JV, "Currency", Currency_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Previous Balance", BalanceCol_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Amount", True)
            ' Tax column headers are built from the captions; for example, the caption "WHT" gives
            ' "WHT Deduction" and "Amount After WHT Deduction". Update_Net looks cells up by these
            ' same texts, so a change here must also be made there.
            CreateTextBoxCol(Grd_JV, TaxDeduction_Caption & " Deduction", TaxDeduction_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Amount After " & TaxDeduction_Caption & " Deduction", TaxDeduction_Visible = 1)
            CreateTextBoxCol(Grd_JV, TaxAddition_Caption & " Addition", TaxAddition_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Amount After " & TaxAddition_Caption & " Addition", TaxAddition_Visible = 1)
            CreateTextBoxCol(Grd_JV, "Current Balance", BalanceCol_Visible = 1)
            CreateTextBoxCol(Grd_JV, "tag_Id", False)
            CreateTextBoxCol(Grd_JV, "Tag", tag_visible = 1)
            ' The two Id2 columns and Parent Id2 hold the database ids of the two sides of a line
            ' and of its parent.
            CreateTextBoxCol(Grd_JV, "Id2-left side", False)
            CreateTextBoxCol(Grd_JV, "Id2-Right side", False)
            CreateTextBoxCol(Grd_JV, "Seq_Id", False)
            CreateTextBoxCol(Grd_JV, "Edit_Status", False)
            CreateTextBoxCol(Grd_JV, "Parent Id2", False)
            ' Both grids start empty; rows arrive only when a voucher is loaded or added.
            .RowCount = 0
        End With

        ' Settlement lines, in the order Fill_MasterDetail adds their values.
        With Grd_Settlement
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Settlement, "Against_VoucherTypeId", False)
            CreateTextBoxCol(Grd_Settlement, "Against Type", True)
            CreateTextBoxCol(Grd_Settlement, "Against m_id", False)
            CreateTextBoxCol(Grd_Settlement, "Link Detail", True)
            CreateTextBoxCol(Grd_Settlement, "Curr_Id", False)
            CreateTextBoxCol(Grd_Settlement, "Currency", Currency_Visible = 1)
            CreateTextBoxCol(Grd_Settlement, "Amount", True)
            CreateTextBoxCol(Grd_Settlement, "Seq_Id", False)
            CreateTextBoxCol(Grd_Settlement, "d_id", False)
            CreateTextBoxCol(Grd_Settlement, "Edit_Status", False)
            CreateTextBoxCol(Grd_Settlement, "m_id", False)
            .RowCount = 0
        End With
        ' The settlement panel shows only when an against-type list is set and is not "0"; for
        ' example, "5" shows it, while "" or "0" hide it.
        Panel_Settlement.Visible = Len(Against_VoucherTypeId) > 0 And Against_VoucherTypeId <> "0"

        ' The summary boxes and action buttons follow the same flags as the grid columns, each
        ' compared with 1.
        Lbl_TaxTotal.Visible = TaxDeduction_Visible = 1
        Txt_TaxTotal.Visible = TaxDeduction_Visible = 1
        Lbl_AfterTaxTotal.Visible = TaxDeduction_Visible = 1
        Txt_AfterTaxTotal.Visible = TaxDeduction_Visible = 1
        Lbl_TaxTotalAdded.Visible = TaxAddition_Visible = 1
        Txt_TaxTotalAdded.Visible = TaxAddition_Visible = 1
        Lbl_AfterTaxTotalAddition.Visible = TaxAddition_Visible = 1
        Txt_AfterTaxTotalAddition.Visible = TaxAddition_Visible = 1
        Tlp_TaxLedgerAccount.Visible = TaxDeduction_Visible = 1
        Tlp_TaxAddLedgerAccount.Visible = TaxAddition_Visible = 1
        Lbl_RepFind.Visible = Rep_Visible = 1
        SlcMultiCombo_RepFind.Visible = Rep_Visible = 1
        Tb_ActionChangeRep.Visible = ChangeRep_Visible = 1
        Tb_ActionChangeAccount.Visible = ChangeAccountSelected_Visible = 1
        Tb_ConvertToAnotherVoucherType.Visible = ConvertToAnotherVoucherType_Visible = 1
        Lbl_TagFind.Visible = tag_visible = 1
        SlcMultiCombo_TagFind.Visible = tag_visible = 1
        Tb_ActionChangeTag.Visible = tag_visible = 1
        Panel_FindChq.Visible = ChqDetail_Visible = 1
        Tb_ActionApproveSelected.Visible = Approval_Required = 1
        Tb_ActionUnApproveSelected.Visible = Approval_Required = 1
        Lbl_FindApproved.Visible = Approval_Required = 1
        Cmb_FindApproved.Visible = Approval_Required = 1
        ' Preselects the stored ledger account for tax deductions when a positive id is stored.
        If IsNumeric(TaxDeduction_CoaId) AndAlso TaxDeduction_CoaId > 0 Then
            SlcMultiCombo_TaxLedgerAccount.MyId = TaxDeduction_CoaId
            ' The union adds an extra row so that Rows(0) exists even when no account has that id,
            ' and LIMIT 1 keeps only one row.
            SlcMultiCombo_TaxLedgerAccount.MyText = CStr(MyDataSet("select coa_name from coa where coa_id=" & MyConvertToDecimal(TaxDeduction_CoaId) & " union select '' limit 1", "coa").Tables(0).Rows(0)(0))
        End If
        ' Same preselection for the tax-addition ledger account.
        If TaxAddition_CoaId > 0 Then
            SlcMultiCombo_TaxAddLedgerAccount.MyId = TaxAddition_CoaId
            SlcMultiCombo_TaxAddLedgerAccount.MyText = CStr(MyDataSet("select coa_name from coa where coa_id=" & TaxAddition_CoaId & " union select '' limit 1", "coa").Tables(0).Rows(0)(0))
        End If

        ' Unchecked date pickers leave the date filters off in Cmd_ShowResults. Clearing the
        ' DataSource drops results that belonged to the previous company, year or type.
        Dt_From.Checked = False
        Dt_To.Checked = False
        Dt_FindChqDatedFrom.Checked = False
        Dt_FindChqDatedTo.Checked = False
        Grd_Results.DataSource = Nothing
        ' The form always ends in the locked layout, so nothing can be edited until Add or Edit is
        ' used.
        SetRecordStatus("lock")
    End Sub

#End Region

#Region "Add, blank, totals, lock"

    Private Sub Tb_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Add.Click
        Add_JV()
    End Sub

    ''' <summary>
    ''' Starts a new voucher in this order: check the Add right, write a log entry, require a fiscal
    ''' year, clear the form, unlock it, then assign the new ids.
    ''' </summary>
    Private Sub Add_JV()
        Dim RightsCmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Add'))", conn)
        RightsCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        RightsCmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' A missing rights row gives Nothing from ExecuteScalar, which CInt turns into 0, so the
        ' user is refused.
        If CInt(RightsCmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Exit Sub
        End If
        ' The log entry is written before the fiscal-year check, so it is recorded even when the
        ' method then stops.
        Log(Me.Tag, "ADD", "")

        ' An empty fiscal-year combo stops the method quietly, after the rights check and the log
        ' entry.
        If Cmb_FiscalYear.Text = "" Then
            Exit Sub
        End If
        dispose_ROPanel()
        AddorEdit = "Add"
        Blank_All()
        SetRecordStatus("unlock")
        ' The voucher id is the next one across the whole vouchers_m table. The display id is
        ' counted only within this fiscal year, company and type, so display numbers run
        ' separately for each combination.
        Txt_VoucherId.Text = NextAvailableID("vouchers_m", "voucher_id", "")
        Lbl_DisplayId.Text = NextAvailableID("vouchers_m", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
        ' Runs the date-change handler once for the new voucher, with Tb_Add as the sender.
        Dt_Voucher_ValueChanged(Tb_Add, New EventArgs)
        Dt_Voucher.Focus()
        ' In SaveDirect mode the new voucher is saved at once through save_JV. Lines are then
        ' added with the line buttons, which the lock layout keeps visible in that mode.
        If SaveDirect_Enabled = 1 Then
            save_JV()
        End If
    End Sub

    ''' <summary>
    ''' Resets the header, both grids and the totals. It does not change AddorEdit or the lock
    ''' layout, so callers must set those themselves.
    ''' </summary>
    Public Sub Blank_All()
        ' IsPosted goes back to 0 for the blank voucher.
        IsPosted = 0
        Txt_VoucherId.Text = ""
        Lbl_DisplayId.Text = ""
        Txt_Description.Text = ""
        ' A DateTimePicker throws when Value falls outside MinDate..MaxDate. Today's date is
        ' therefore used only when it lies in range; otherwise the earliest allowed date is used.
        If Now >= Dt_Voucher.MinDate And Now <= Dt_Voucher.MaxDate Then
            Dt_Voucher.Value = Now
        Else
            Dt_Voucher.Value = Dt_Voucher.MinDate
        End If
        ' Setting RowCount to 0 removes every line and settlement row, including hidden ones.
        Grd_JV.RowCount = 0
        Grd_Settlement.RowCount = 0
        Txt_AmountTotal.Text = 0
        Txt_TaxTotal.Text = 0
        Txt_AfterTaxTotal.Text = 0
        Txt_TaxTotalAdded.Text = 0
        Txt_AfterTaxTotalAddition.Text = 0
        Txt_VoucherPrefix.Text = ""
        Txt_VoucherMonth.Text = ""
        Txt_VoucherSuffix.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the edit mode, reloads the record at RowPosition through Fill_All, and locks the
    ''' form, so unsaved changes on screen are discarded.
    ''' </summary>
    Private Sub revert_JV()
        AddorEdit = ""
        Fill_All(0, RowPosition, 0, 0)
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Sums the amount and both tax columns over the line grid and writes five formatted totals,
    ''' each using the Decimals setting.
    ''' </summary>
    Private Sub Update_Net()
        Dim Total, TaxTotal, TaxAdded As Decimal
        For i As Integer = 0 To Grd_JV.Rows.Count - 1
            ' Rows hidden in the grid are left out of all three sums.
            If Grd_JV.Rows(i).Visible = True Then
                Total += MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value)
                TaxTotal += MyConvertToDecimal(Grd_JV.Rows(i).Cells(TaxDeduction_Caption & " Deduction").Value)
                TaxAdded += MyConvertToDecimal(Grd_JV.Rows(i).Cells(TaxAddition_Caption & " Addition").Value)
            End If
        Next
        Txt_AmountTotal.Text = MyConvertToCurrency_X(Total, Decimals)
        Txt_TaxTotal.Text = MyConvertToCurrency_X(TaxTotal, Decimals)
        ' After-deduction total = Total - TaxTotal; for example, 1000 - 50 gives 950.
        Txt_AfterTaxTotal.Text = MyConvertToCurrency_X(Total - TaxTotal, Decimals)
        Txt_TaxTotalAdded.Text = MyConvertToCurrency_X(TaxAdded, Decimals)
        ' After-addition total adds the added tax to the after-deduction figure; continuing the
        ' example, 950 + 20 gives 970.
        Txt_AfterTaxTotalAddition.Text = MyConvertToCurrency_X(Total - TaxTotal + TaxAdded, Decimals)
    End Sub

    ''' <summary>
    ''' Switches between two layouts. "lock" is for browsing and "unlock" is for editing. Any other
    ''' text changes no buttons, but the total boxes are still locked at the end.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Select Case Status
            Case "lock"
                ' The year and company combos are re-enabled only when their bound flag is 0.
                If FiscalYear_Bounded = 0 Then Cmb_FiscalYear.Enabled = True
                If Company_Bounded = 0 Then Cmb_Company.Enabled = True
                Txt_VoucherId.Enabled = False
                Tb_Add.Visible = True
                Tb_Delete.Visible = True
                ' With SaveDirect on there is no Edit button. Instead the date, the description
                ' and the line buttons stay usable in the locked layout, because changes are
                ' written at once; for example, Txt_Description_LostFocus stores the description.
                Tb_Edit.Visible = (SaveDirect_Enabled = 0)
                Tb_find.Visible = True
                Tb_Print.Visible = True
                Tb_Revert.Visible = False
                Tb_Save.Visible = False
                Tb_AddJVd.Visible = (SaveDirect_Enabled = 1)
                Tb_EditJvd.Visible = (SaveDirect_Enabled = 1)
                Tb_DeleteJVd.Visible = (SaveDirect_Enabled = 1)
                Dt_Voucher.Enabled = (SaveDirect_Enabled = 1)
                Txt_Description.Enabled = (SaveDirect_Enabled = 1)
                Tb_AddSettlementd.Visible = True
                Tb_EditSettlementd.Visible = True
                Tb_DeleteSettlementd.Visible = True
                Move_First.Visible = True
                Move_Previous.Visible = True
                Tb_Refresh.Visible = True
                Move_Next.Visible = True
                Move_Last.Visible = True
            ' Editing disables the year and company combos, so a voucher cannot move to another
            ' company or year in the middle of an edit.
            Case "unlock"
                Cmb_FiscalYear.Enabled = False
                Cmb_Company.Enabled = False
                Txt_VoucherId.Enabled = False
                Dt_Voucher.Enabled = True
                Txt_Description.Enabled = True
                ' Only in normal mode are navigation, add, find and print hidden and Save and
                ' Revert shown; in SaveDirect mode the browse buttons stay.
                If SaveDirect_Enabled = 0 Then
                    Tb_Add.Visible = False
                    Tb_Delete.Visible = False
                    Tb_Edit.Visible = False
                    Tb_find.Visible = False
                    Tb_Print.Visible = False
                    Tb_Revert.Visible = True
                    Tb_Save.Visible = True
                    Move_First.Visible = False
                    Move_Previous.Visible = False
                    Tb_Refresh.Visible = False
                    Move_Next.Visible = False
                    Move_Last.Visible = False
                End If
                ' The line buttons are shown in both modes while unlocked.
                Tb_AddJVd.Visible = True
                Tb_EditJvd.Visible = True
                Tb_DeleteJVd.Visible = True
                ' The settlement line buttons are available only in the locked layout.
                Tb_AddSettlementd.Visible = False
                Tb_EditSettlementd.Visible = False
                Tb_DeleteSettlementd.Visible = False
        End Select
        ' The total boxes are filled only by Update_Net, so they are locked in both layouts.
        LockTextbox(Txt_AmountTotal)
        LockTextbox(Txt_TaxTotal)
        LockTextbox(Txt_AfterTaxTotal)
        LockTextbox(Txt_TaxTotalAdded)
        LockTextbox(Txt_AfterTaxTotalAddition)
    End Sub

    Private Sub Txt_Description_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Description.LostFocus
        ' The description is written at once only in SaveDirect mode and only for a voucher with a
        ' positive id. Refreshing afterwards reloads the record from the database.
        If SaveDirect_Enabled = 1 And MyConvertToDecimal(Txt_VoucherId.Text) > 0 Then
            Dim cmd As New MySqlCommand("update vouchers_m set description=@description where voucher_id=@voucher_id", conn)
            cmd.Parameters.AddWithValue("@description", Txt_Description.Text)
            cmd.Parameters.AddWithValue("@voucher_id", MyConvertToDecimal(Txt_VoucherId.Text))
            cmd.ExecuteNonQuery()
            Tb_Refresh_Click(Me, e)
        End If
    End Sub

#End Region

#Region "List: search and actions on selected vouchers"

    ''' <summary>
    ''' Builds and runs the list search. It needs the Search right and uses the current company,
    ''' year and type, with each filter that has been filled in.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The log entry is written before the company and year check, so it is recorded even when
        ' the search then stops.
        Log(Me.Tag, "SHOW RESULT", "")
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub

        ' Each result row is a book line (parent_voucherid2 = 0) joined to each account line whose
        ' parent_voucherid2 is that book line's voucher_id2, so a book line with two account lines
        ' gives two rows. With DisplayType_Id 1 the V.No. reads prefix-month-suffix; for example,
        ' "PV", a March date and suffix 12 give "PV-3-12".
        Dim sql As String = "SELECT vouchers_m.voucher_id, vouchers_d.voucher_id2, " _
            & IIf(DisplayType_Id = 1, "CONCAT(vouchers_m.vno_prefix, '-', MONTH(vouchers_m.dated), '-', vouchers_m.vno_suffix)", "vouchers_m.display_id") & " AS 'V.No.', " _
            & " vouchers_m.dated AS 'Dated', books.coa_name AS '" & MySqlHelper.EscapeString(SelectBook_Caption) & "', coa.coa_name AS '" & MySqlHelper.EscapeString(SelectAccount_Caption) & "', " _
            & " vouchers_d.narration AS 'Narration', vouchers_d.chq_detail AS 'Chq. No.', vouchers_d.chq_dated AS 'Chq. Dated', " _
            & " ifnull(rep.customertype_name,'') AS '" & MySqlHelper.EscapeString(Rep_caption) & "', ifnull(tag.customertype_name,'') AS 'Tag', " _
            & " abs(vouchers_d_1.amount) AS 'Amount', abs(vouchers_d.tax_deduction) AS '" & MySqlHelper.EscapeString(TaxDeduction_Caption) & " Deducted', " _
            & " abs(vouchers_d.tax_addition) AS '" & MySqlHelper.EscapeString(TaxAddition_Caption) & " Added', if(vouchers_d.approved=1,'Yes','No') AS 'Approved' " _
            & " FROM vouchers_m INNER JOIN vouchers_d ON vouchers_m.voucher_id = vouchers_d.voucher_id AND vouchers_d.parent_voucherid2 = 0 " _
            & " INNER JOIN vouchers_d vouchers_d_1 ON vouchers_d_1.parent_voucherid2 = vouchers_d.voucher_id2 " _
            & " LEFT JOIN coa books ON books.coa_id = vouchers_d.coa_id LEFT JOIN coa ON coa.coa_id = vouchers_d_1.coa_id " _
            & " LEFT JOIN coa coa_head ON coa_head.coa_id = coa.head_coaid " _
            & " LEFT JOIN customer_type rep ON rep.customertype_id = vouchers_d.rep_id LEFT JOIN customer_type tag ON tag.customertype_id = vouchers_d.tag_id " _
            & " WHERE vouchers_m.vouchertype_id = @vouchertype_id AND vouchers_m.fiscalyear_id = @fiscalyear_id AND vouchers_m.companies_id = @companies_id "
        ' A new command replaces the rights command. Every filter below appends its SQL condition
        ' and adds its parameter on the same line, so the text and the parameter list stay in
        ' step.
        cmd = New MySqlCommand("", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        If Txt_VoucherIdFrom.Text <> "" Then sql &= " AND vouchers_m.voucher_id >= @IdFrom" : cmd.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_VoucherIdFrom.Text))
        If Txt_VoucherIdTo.Text <> "" Then sql &= " AND vouchers_m.voucher_id <= @IdTo" : cmd.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_VoucherIdTo.Text))
        If Txt_DisplayIdFrom.Text <> "" Then sql &= " AND vouchers_m.display_id >= @DisplayIdFrom" : cmd.Parameters.AddWithValue("@DisplayIdFrom", MyConvertToDecimal(Txt_DisplayIdFrom.Text))
        If Txt_DisplayIdTo.Text <> "" Then sql &= " AND vouchers_m.display_id <= @DisplayIdTo" : cmd.Parameters.AddWithValue("@DisplayIdTo", MyConvertToDecimal(Txt_DisplayIdTo.Text))
        ' Dates are compared from midnight of the chosen From day onward.
        If Dt_From.Checked Then sql &= " AND vouchers_m.dated >= @DtFrom" : cmd.Parameters.AddWithValue("@DtFrom", Dt_From.Value.Date)
        ' The To date is moved one day on and compared with "<", so the whole chosen day is
        ' included. For example, picking the 31st gives "< the 1st of the next month at 00:00".
        If Dt_To.Checked Then sql &= " AND vouchers_m.dated < @DtTo" : cmd.Parameters.AddWithValue("@DtTo", Dt_To.Value.Date.AddDays(1))
        ' The account-head filter matches by the name of the head account of the account side.
        If SlcMultiCombo_CoaHead.MyText <> "" Then sql &= " AND coa_head.coa_name = @CoaHead" : cmd.Parameters.AddWithValue("@CoaHead", SlcMultiCombo_CoaHead.MyText)
        ' A chosen account matches a line on either side, book or account.
        If MyConvertToDecimal(SlcMultiCombo_Coa.MyId) <> 0 Then sql &= " AND (vouchers_d.coa_id = @CoaId OR vouchers_d_1.coa_id = @CoaId)" : cmd.Parameters.AddWithValue("@CoaId", MyConvertToDecimal(SlcMultiCombo_Coa.MyId))
        ' The typed text is wrapped in % so it can match anywhere in the narration; any % or _ the
        ' user types also acts as a LIKE wildcard.
        If Txt_Narration.Text <> "" Then sql &= " AND vouchers_d.narration LIKE @Narration" : cmd.Parameters.AddWithValue("@Narration", "%" & Txt_Narration.Text & "%")
        If Txt_AmountFrom.Text <> "" Then sql &= " AND abs(vouchers_d_1.amount) >= @AmountFrom" : cmd.Parameters.AddWithValue("@AmountFrom", MyConvertToDecimal(Txt_AmountFrom.Text))
        If Txt_AmountTo.Text <> "" Then sql &= " AND abs(vouchers_d_1.amount) <= @AmountTo" : cmd.Parameters.AddWithValue("@AmountTo", MyConvertToDecimal(Txt_AmountTo.Text))
        ' The rep filter applies only while the rep column is visible, but the tag and letterhead
        ' filters apply whenever an id is picked.
        If Rep_Visible = 1 And MyConvertToDecimal(SlcMultiCombo_RepFind.MyId) > 0 Then sql &= " AND vouchers_d.rep_id = @RepId" : cmd.Parameters.AddWithValue("@RepId", MyConvertToDecimal(SlcMultiCombo_RepFind.MyId))
        If MyConvertToDecimal(SlcMultiCombo_TagFind.MyId) > 0 Then sql &= " AND vouchers_d.tag_id = @TagId" : cmd.Parameters.AddWithValue("@TagId", MyConvertToDecimal(SlcMultiCombo_TagFind.MyId))
        ' The letterhead filter keeps lines whose account side is a customer account with that
        ' letterhead.
        If MyConvertToDecimal(SlcMultiCombo_LetterheadFind.MyId) > 0 Then sql &= " AND vouchers_d_1.coa_id IN (select customer_coaid from customers where letterhead_id = @LetterHeadId)" : cmd.Parameters.AddWithValue("@LetterHeadId", MyConvertToDecimal(SlcMultiCombo_LetterheadFind.MyId))
        ' Cheque filters apply only while cheque details are visible, so values left in the hidden
        ' panel are ignored.
        If ChqDetail_Visible = 1 Then
            If Dt_FindChqDatedFrom.Checked Then sql &= " AND vouchers_d.chq_dated >= @ChqFrom" : cmd.Parameters.AddWithValue("@ChqFrom", Dt_FindChqDatedFrom.Value.Date)
            If Dt_FindChqDatedTo.Checked Then sql &= " AND vouchers_d.chq_dated < @ChqTo" : cmd.Parameters.AddWithValue("@ChqTo", Dt_FindChqDatedTo.Value.Date.AddDays(1))
            If Txt_FindChqDetail.Text <> "" Then sql &= " AND vouchers_d.chq_detail LIKE @ChqDetail" : cmd.Parameters.AddWithValue("@ChqDetail", "%" & Txt_FindChqDetail.Text & "%")
            If Txt_FindChqTID.Text <> "" Then sql &= " AND vouchers_d.chq_TID LIKE @ChqTID" : cmd.Parameters.AddWithValue("@ChqTID", "%" & Txt_FindChqTID.Text & "%")
            If Cmb_FindChqBank.Text <> "" Then sql &= " AND vouchers_d.chq_bank = @ChqBank" : cmd.Parameters.AddWithValue("@ChqBank", Cmb_FindChqBank.Text)
            If Cmb_FindChqName.Text <> "" Then sql &= " AND vouchers_d.chq_name = @ChqName" : cmd.Parameters.AddWithValue("@ChqName", Cmb_FindChqName.Text)
        End If
        ' "Yes" filters for approved lines (1), and any other non-empty text filters for
        ' unapproved lines (0).
        If Approval_Required = 1 And Cmb_FindApproved.Text <> "" Then sql &= " AND vouchers_d.approved = @Approved" : cmd.Parameters.AddWithValue("@Approved", IIf(Cmb_FindApproved.Text = "Yes", 1, 0))
        ' Results are sorted by voucher date, or by display id when MasterRecord_Sorting is not 0,
        ' and then by seq_id within each voucher.
        cmd.CommandText = sql & " ORDER BY " & IIf(MasterRecord_Sorting = 0, "vouchers_m.dated", "vouchers_m.display_id") & ", vouchers_d.seq_id"

        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        ' The table is named "vouchers_m" so that DataMember can bind the grid to it.
        da.Fill(ds, "vouchers_m")
        Grd_Results.DataSource = ds
        Grd_Results.DataMember = "vouchers_m"
        Grd_Results.RowHeadersVisible = False
        ' Columns are looked up by the alias texts used in the SQL, so a changed caption must be
        ' the same in both places.
        Grd_Results.Columns("voucher_id").Visible = False
        Grd_Results.Columns("voucher_id2").Visible = False
        Grd_Results.Columns(TaxDeduction_Caption & " Deducted").Visible = (TaxDeduction_Visible = 1)
        Grd_Results.Columns(TaxAddition_Caption & " Added").Visible = (TaxAddition_Visible = 1)
        Grd_Results.Columns("Approved").Visible = (Approval_Required = 1)
        Grd_Results.Columns(Rep_caption).Visible = (Rep_Visible = 1)
        Grd_Results.Columns("Tag").Visible = (tag_visible = 1)
        Grd_Results.Columns("Chq. No.").Visible = (ChqDetail_Visible = 1)
        Grd_Results.Columns("Chq. Dated").Visible = (ChqDetail_Visible = 1)
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        ' Every new result list starts with nothing ticked and the selection counters at 0.
        Tb_ActionSelectNone_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Ticks every result row and adds its Amount to the debit counter; the credit counter stays 0.
    ''' </summary>
    Private Sub Tb_ActionSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectAll.Click
        Tb_StatusSelectedDebits.Text = 0
        Tb_StatusSelectedCredits.Text = 0
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = True
            ' The running total is kept in the status text and converted back to a number on each
            ' pass.
            Tb_StatusSelectedDebits.Text = MyConvertToDecimal(Tb_StatusSelectedDebits.Text) + MyConvertToDecimal(Grd_Results.Rows(i).Cells("Amount").Value)
        Next
        ' The total is formatted only once, at the end, using the Decimals setting.
        Tb_StatusSelectedDebits.Text = MyConvertToCurrency_X(Tb_StatusSelectedDebits.Text, Decimals)
    End Sub

    ''' <summary>
    ''' Unticks every row and zeroes both counters.
    ''' </summary>
    Private Sub Tb_ActionSelectNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_ActionSelectNone.Click
        Tb_StatusSelectedDebits.Text = 0
        Tb_StatusSelectedCredits.Text = 0
        For i As Integer = 0 To Grd_Results.RowCount - 1
            Grd_Results.Rows(i).Cells("Selected").Value = False
        Next
    End Sub

    ' The left-side (book) ids of the ticked result lines; each line's account side has it as parent.
    Private Function SelectedIds() As String
        Dim Ids As String = ""
        For i As Integer = 0 To Grd_Results.RowCount - 1
            ' A Selected cell that is empty or DBNull counts as not ticked.
            If CBool(IIf(IsDBNull(Grd_Results.Rows(i).Cells("Selected").Value) OrElse Grd_Results.Rows(i).Cells("Selected").Value Is Nothing, False, Grd_Results.Rows(i).Cells("Selected").Value)) Then
                ' Ids are joined with commas; for example, ticked rows with ids 12 and 15 give
                ' "12,15", which goes straight into the IN (...) lists below.
                Ids = IIf(Ids = "", "", Ids & ",") & CStr(MyConvertToDecimal(Grd_Results.Rows(i).Cells("voucher_id2").Value))
            End If
        Next
        Return Ids
    End Function

    ''' <summary>
    ''' A shared rights check for one access type that shows the refusal message itself, so callers
    ''' only need to exit.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name)) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype", AccessType)
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Approves or unapproves the ticked lines. Approval rights come from rights_detail.value, not
    ''' from the rights table that HasRight reads.
    ''' </summary>
    Private Sub SetApproved(ByVal Approved As Integer)
        Dim dt_Rights As DataSet = MyDataSet("SELECT ifnull(rights_detail.value,0) FROM rights_detail inner join access_types on rights_detail.accesstype_id=access_types.accesstype_id " _
                                             & "WHERE rights_detail.module_id= " & Me.Tag & " AND rights_detail.user_id = " & CurrentUser_Id & " AND accesstype_name='Approval'", "rights_detail")
        ' No rights_detail row, or a value of 0, refuses the action.
        If dt_Rights.Tables(0).Rows.Count = 0 OrElse dt_Rights.Tables(0).Rows(0).Item(0) = 0 Then
            MsgBox("Don't have enough rights")
            Exit Sub
        End If
        Dim Ids As String = SelectedIds()
        If Ids = "" Then
            MsgBox("Nothing selected")
            Exit Sub
        End If
        ' The user must confirm with Yes before anything is changed.
        If MsgBox("Do you want to " & IIf(Approved = 1, "approve", "unapprove") & " all selected documents ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
            ' Updates the book line and its account lines together, so both sides of a pair always
            ' share one approval state.
            ExecuteQuery("update vouchers_d set approved=" & Approved & " where voucher_id2 in (" & Ids & ") or parent_voucherid2 in (" & Ids & ")")
            Log(Me.Tag, IIf(Approved = 1, "APPROVED", "UNAPPROVED"), Ids)
            MessageBox.Show("All selected documents " & IIf(Approved = 1, "approved", "unapproved"), "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Tb_ActionApproveSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionApproveSelected.Click
        SetApproved(1)
    End Sub

    Private Sub Tb_ActionUnApproveSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionUnApproveSelected.Click
        SetApproved(0)
    End Sub

    ''' <summary>
    ''' Deletes the ticked book lines, their account lines and the settlements of those account
    ''' lines, after the Delete right and a confirmation.
    ''' </summary>
    Private Sub Tb_ActionDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionDeleteSelected.Click
        If Not HasRight("Delete") Then Exit Sub
        Dim Ids As String = SelectedIds()
        If Ids = "" Then
            MsgBox("Nothing selected")
            Exit Sub
        End If
        If MsgBox("Are you Sure ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub
        ' Settlements are deleted first, because their voucherd_id values are found through the
        ' account lines. Deleting the lines first would leave those settlement rows impossible to
        ' find with this query.
        ExecuteQuery("delete from vouchers_d_settlement where voucherd_id in (select voucher_id2 from vouchers_d where parent_voucherid2 in (" & Ids & "))")
        ' Removes the book lines and their account lines; the vouchers_m headers are not touched
        ' here.
        ExecuteQuery("delete from vouchers_d where voucher_id2 in (" & Ids & ") or parent_voucherid2 in (" & Ids & ")")
        Log(Me.Tag, "DELETE SELECTED", Ids)
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Runs the search again so the deleted lines disappear from the list; this also checks the
        ' Search right again.
        Cmd_ShowResults_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows an action panel over the list. The filters, the result grid and the action toolbar are
    ''' disabled so the selection cannot change while it is open; HideActionPanel undoes this.
    ''' </summary>
    Private Sub ShowActionPanel(ByVal ThisPanel As Panel)
        Panel_ListFilter.Enabled = False
        Grd_Results.Enabled = False
        ThisPanel.Parent = Tab_List
        ' The panel sits just above the action toolbar; for example, a toolbar at Top 400 and a
        ' panel 60 high give Top 340.
        ThisPanel.Top = tb_ResultActions.Top - ThisPanel.Height
        ' The panel starts to the right of the visible select buttons; for example, widths of 80
        ' and 90 give Left 170, and a hidden button adds 0.
        ThisPanel.Left = IIf(Tb_ActionSelectAll.Visible = False, 0, Tb_ActionSelectAll.Width) + IIf(Tb_ActionSelectNone.Visible = False, 0, Tb_ActionSelectNone.Width)
        ThisPanel.Visible = True
        ThisPanel.BringToFront()
        tb_ResultActions.Enabled = False
    End Sub

    Private Sub HideActionPanel(ByVal ThisPanel As Panel)
        ThisPanel.Visible = False
        Panel_ListFilter.Enabled = True
        Grd_Results.Enabled = True
        tb_ResultActions.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the panel for choosing a new account for the ticked lines, with the pick cleared.
    ''' </summary>
    Private Sub Tb_ActionChangeAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionChangeAccount.Click
        ' A second click while the panel is open does nothing, so the current pick is not cleared.
        If Panel_ChangeAccount.Visible = True Then Exit Sub
        Lbl_ChangeAccount.Text = "Select new Account"
        SlcMultiCombo_ChangeAccount.MyId = ""
        SlcMultiCombo_ChangeAccount.MyText = ""
        ShowActionPanel(Panel_ChangeAccount)
    End Sub

    Private Sub Tb_ChangeAccountCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeAccountCancel.Click
        HideActionPanel(Panel_ChangeAccount)
    End Sub

    ''' <summary>
    ''' Writes the picked account to the ticked lines after the Edit right and a confirmation.
    ''' </summary>
    Private Sub Tb_ChangeAccountOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeAccountOK.Click
        If Not HasRight("Edit") Then Exit Sub
        ' With no account picked the handler exits and the panel stays open.
        If MyConvertToDecimal(SlcMultiCombo_ChangeAccount.MyId) = 0 Then Exit Sub
        If MsgBox("Do you want to change Account to," & vbCrLf & SlcMultiCombo_ChangeAccount.MyText & " (" & SlcMultiCombo_ChangeAccount.MyId & ") ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
            ' The "Nothing selected" exit leaves the panel open, because it returns before the
            ' Cancel call below.
            Dim Ids As String = SelectedIds()
            If Ids = "" Then
                MsgBox("Nothing selected")
                Exit Sub
            End If
            ' The account is the right side of each line; the book side stays.
            ExecuteQuery("update vouchers_d set coa_id=" & MyConvertToDecimal(SlcMultiCombo_ChangeAccount.MyId) & " where parent_voucherid2 in (" & Ids & ")")
            MessageBox.Show("Changed Accounts successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Log(Me.Tag, "ACCOUNT(S) CHANGED", Ids)
        End If
        ' Otherwise the panel closes whether the user answered Yes or No.
        Tb_ChangeAccountCancel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the panel for choosing a new rep, with the label built from the rep caption.
    ''' </summary>
    Private Sub Tb_ActionChangeRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionChangeRep.Click
        If Panel_ChangeRep.Visible = True Then Exit Sub
        Lbl_ChangeRep.Text = "Select new " & Rep_caption
        SlcMultiCombo_ChangeRep.MyId = ""
        SlcMultiCombo_ChangeRep.MyText = ""
        ShowActionPanel(Panel_ChangeRep)
    End Sub

    Private Sub Tb_ChangeRepCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeRepCancel.Click
        HideActionPanel(Panel_ChangeRep)
    End Sub

    ''' <summary>
    ''' Writes the picked rep after the Edit right and a confirmation, following the same panel
    ''' rules as the account change.
    ''' </summary>
    Private Sub Tb_ChangeRepOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeRepOK.Click
        If Not HasRight("Edit") Then Exit Sub
        If MyConvertToDecimal(SlcMultiCombo_ChangeRep.MyId) = 0 Then Exit Sub
        If MsgBox("Do you want to change " & Rep_caption & " to [" & SlcMultiCombo_ChangeRep.MyText & "] ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
            Dim Ids As String = SelectedIds()
            If Ids = "" Then
                MsgBox("Nothing selected")
                Exit Sub
            End If
            ' Unlike the account change, the rep is written to both sides of each ticked pair.
            ExecuteQuery("update vouchers_d set rep_id=" & MyConvertToDecimal(SlcMultiCombo_ChangeRep.MyId) & " where voucher_id2 in (" & Ids & ") or parent_voucherid2 in (" & Ids & ")")
            MessageBox.Show("Changed successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Log(Me.Tag, "REP CHANGED", Ids)
        End If
        Tb_ChangeRepCancel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the tag panel with its list already filled.
    ''' </summary>
    Private Sub Tb_ActionChangeTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionChangeTag.Click
        If Panel_ChangeTag.Visible = True Then Exit Sub
        Lbl_ChangeTag.Text = "Select new Tag"
        ' The tag list is filled before the panel is shown, so it has entries before the user
        ' opens it.
        Cmb_ChangeTag_DropDown(sender, e)
        ShowActionPanel(Panel_ChangeTag)
    End Sub

    Private Sub Tb_ChangeTagCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ChangeTagCancel.Click
        HideActionPanel(Panel_ChangeTag)
    End Sub

    Private Sub Cmb_ChangeTag_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_ChangeTag.DropDown
        ' Lists only postable tag entries of the current company and year that belong to
        ' Tag_VoucherTypeId.
        FillComboBox(Cmb_ChangeTag, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where vouchertype_id=" & Tag_VoucherTypeId & " and ispostable=1 and company_id=" & MyConvertToDecimal(Cmb_Company.SelectedValue) & " and fiscalyear_id=" & MyConvertToDecimal(Cmb_FiscalYear.SelectedValue), "")
    End Sub

    ''' <summary>
    ''' Prints the ticked lines after the Print right is checked.
    ''' </summary>
    Private Sub Tb_ActionPrintSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_ActionPrintSelected.Click
        If Not HasRight("Print") Then Exit Sub
        Dim Ids As String = SelectedIds()
        If Ids = "" Then
            MsgBox("Nothing selected")
            Exit Sub
        End If
        Log(Me.Tag, "PRINT SELECTED", Ids)
        ' The Crystal selection formula keeps this voucher type and the ticked book-line ids; [..]
        ' is Crystal's list syntax for in.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{vouchers_m.vouchertype_id}=" & Me.Tag & " and {vouchers_d.voucher_id2} in [" & Ids & "]"
        Dim myreport As Object = Nothing
        ' PrintType_Id 5 picks the tag layout; every other value picks a layout according to
        ' audituser_enabled.
        Select Case PrintType_Id
            Case 5
                myreport = New Dsr_VoucherRegAccPaymentReceipt_Outlined_Tag_PrintResults
            Case Else
                If audituser_enabled = 0 Then
                    myreport = New Dsr_VoucherRegAccPaymentReceipt_Outlined_PrintResults
                Else
                    myreport = New Dsr_VoucherRegAccPaymentReceipt_Outlined_PrintResults_Audit
                End If
        End Select
        ' The report receives one "Heading" parameter: the form caption followed by " (Selected)".
        Dim Fields As New ParameterFields
        Dim Field As New ParameterField
        Dim Value As New ParameterDiscreteValue
        Field.ParameterFieldName = "Heading"
        Value.Value = Lbl_FormCaption.Text & " (Selected)"
        Field.CurrentValues.Add(Value)
        Fields.Add(Field)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = Fields
        Frm_PrintPreview.rpt_Viewer.ReportSource = myreport
        ' Opens the shared Frm_PrintPreview instance as a child of mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

#End Region

#Region "Lookups"

    ''' <summary>
    ''' Fills a pick list with postable customer_type entries of the current company and year that
    ''' belong to the given voucher type ids, and uses the typed text as a search.
    ''' </summary>
    Private Sub FillTypeCombo(ByVal Combo As slcMultiCombo.slcMultiCombo, ByVal VoucherTypeIds As String)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' An empty id list becomes "0", so IN (...) stays valid SQL.
        Dim cmd As New MySqlCommand("SELECT customer_type.customertype_id AS Id, customer_type.customertype_name AS Name FROM customer_type WHERE ispostable=1 and fiscalyear_id=@fiscalyear_id and company_id=@company_id and customertype_name like @search and vouchertype_id in (" & IIf(VoucherTypeIds = "", "0", VoucherTypeIds) & ")", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        ' The typed text is searched anywhere in the name; for example, "ali" becomes "%ali%".
        cmd.Parameters.AddWithValue("@search", "%" & Combo.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        ' The combo shows Id and Name columns, and Id is its display member.
        Combo.Table = dt
        Combo.DisplayMember = "Id"
        Combo.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Fills a pick list with active, postable accounts of the current company and year that match
    ''' the typed text.
    ''' </summary>
    Private Sub FillCoaCombo(ByVal Combo As slcMultiCombo.slcMultiCombo)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' When audituser_enabled is not 0, the coa_name_audit column is both shown and searched
        ' instead of coa_name.
        Dim cmd As New MySqlCommand("SELECT coa.coa_id as 'Id', " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " 'Name' FROM coa WHERE coa.active=1 and coa.ispostable = 1 AND fiscalyear_id=@fiscalyear_id AND companies_id=@companies_id and " & IIf(audituser_enabled = 0, "coa.coa_name", "coa.coa_name_audit") & " like @search", conn)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@search", "%" & Combo.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Combo.Table = dt
        Combo.DisplayMember = "Id"
        Combo.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ''' <summary>
    ''' Each dropdown handler refills its list when it opens, so the list always uses the current
    ''' text, company and year.
    ''' </summary>
    Private Sub SlcMultiCombo_ChangeAccount_Dropdown() Handles SlcMultiCombo_ChangeAccount.Dropdown
        FillCoaCombo(SlcMultiCombo_ChangeAccount)
    End Sub

    ''' <summary>
    ''' Rep choices come from Rep_VoucherTypeId, and tag search choices from Tag_VoucherTypeId.
    ''' </summary>
    Private Sub SlcMultiCombo_ChangeRep_Dropdown() Handles SlcMultiCombo_ChangeRep.Dropdown
        FillTypeCombo(SlcMultiCombo_ChangeRep, CStr(Rep_VoucherTypeId))
    End Sub

    Private Sub SlcMultiCombo_TagFind_Dropdown() Handles SlcMultiCombo_TagFind.Dropdown
        FillTypeCombo(SlcMultiCombo_TagFind, CStr(Tag_VoucherTypeId))
    End Sub

    Private Sub SlcMultiCombo_LetterheadFind_Dropdown() Handles SlcMultiCombo_LetterheadFind.Dropdown
        ' Letterheads are not filtered by company or year.
        Dim cmd As New MySqlCommand("SELECT letterhead_id AS Id, letterhead_name AS Name FROM letterheads WHERE letterhead_name like @search", conn)
        cmd.Parameters.AddWithValue("@search", "%" & SlcMultiCombo_LetterheadFind.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_LetterheadFind.Table = dt
        SlcMultiCombo_LetterheadFind.DisplayMember = "Id"
        SlcMultiCombo_LetterheadFind.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    Private Sub SlcMultiCombo_TaxLedgerAccount_Dropdown() Handles SlcMultiCombo_TaxLedgerAccount.Dropdown
        FillCoaCombo(SlcMultiCombo_TaxLedgerAccount)
    End Sub

    Private Sub SlcMultiCombo_TaxAddLedgerAccount_Dropdown() Handles SlcMultiCombo_TaxAddLedgerAccount.Dropdown
        FillCoaCombo(SlcMultiCombo_TaxAddLedgerAccount)
    End Sub

    ' Picking the ledger account of the deducted / added tax stores it in this voucher type's settings.
    Private Sub SlcMultiCombo_TaxLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_TaxLedgerAccount.AfterSelectEvent
        ' The field is updated as well, so the LostFocus handler restores this new pick and not
        ' the old one.
        TaxDeduction_CoaId = MyConvertToDecimal(SlcMultiCombo_TaxLedgerAccount.MyId)
        ' The row is matched by company, fiscal year and type, the same keys Setup_VoucherType
        ' reads, so the pick is shown again the next time setup runs.
        ExecuteQuery("update vouchertype_transacc set TaxDeduction_CoaId=" & TaxDeduction_CoaId & " where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
    End Sub

    Private Sub SlcMultiCombo_TaxAddLedgerAccount_AfterSelectEvent() Handles SlcMultiCombo_TaxAddLedgerAccount.AfterSelectEvent
        TaxAddition_CoaId = MyConvertToDecimal(SlcMultiCombo_TaxAddLedgerAccount.MyId)
        ExecuteQuery("update vouchertype_transacc set TaxAddition_CoaId=" & TaxAddition_CoaId & " where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")")
    End Sub

    ' Leaving the box without a pick shows the stored account again.
    Private Sub SlcMultiCombo_TaxLedgerAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlcMultiCombo_TaxLedgerAccount.LostFocus
        ' The stored account is restored only when the box was left without an id and a positive
        ' account is stored; for example, clearing the box when 45 is stored puts 45 and its name
        ' back.
        If SlcMultiCombo_TaxLedgerAccount.MyId = "" And MyConvertToDecimal(TaxDeduction_CoaId) > 0 Then
            SlcMultiCombo_TaxLedgerAccount.MyId = TaxDeduction_CoaId
            SlcMultiCombo_TaxLedgerAccount.MyText = CStr(MyDataSet("select coa_name from coa where coa_id=" & MyConvertToDecimal(TaxDeduction_CoaId) & " union select '' limit 1", "coa").Tables(0).Rows(0)(0))
        End If
    End Sub

    Private Sub SlcMultiCombo_TaxAddLedgerAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlcMultiCombo_TaxAddLedgerAccount.LostFocus
        If SlcMultiCombo_TaxAddLedgerAccount.MyId = "" And TaxAddition_CoaId > 0 Then
            SlcMultiCombo_TaxAddLedgerAccount.MyId = TaxAddition_CoaId
            SlcMultiCombo_TaxAddLedgerAccount.MyText = CStr(MyDataSet("select coa_name from coa where coa_id=" & TaxAddition_CoaId & " union select '' limit 1", "coa").Tables(0).Rows(0)(0))
        End If
    End Sub

    ''' <summary>
    ''' Both cheque combos are refilled from the saved lines every time they drop down.
    ''' </summary>
    Private Sub Cmb_FindChqBank_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FindChqBank.DropDown
        FillDistinct(Cmb_FindChqBank, "chq_bank")
    End Sub

    Private Sub Cmb_FindChqName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FindChqName.DropDown
        FillDistinct(Cmb_FindChqName, "chq_name")
    End Sub

    ' Lists the cheque banks / account names already written on this voucher type's lines.
    Private Sub FillDistinct(ByVal Combo As ComboBox, ByVal Column As String)
        ' The typed text is saved before the list is cleared and put back afterwards, so the
        ' user's filter text is kept.
        Dim Typed As String = Combo.Text
        ' Lists the distinct non-empty values from every voucher of this type, in any company or
        ' year, sorted by that value.
        Dim ds As DataSet = MyDataSet("select distinct vouchers_d." & Column & " from vouchers_d inner join vouchers_m on vouchers_m.voucher_id=vouchers_d.voucher_id where vouchers_m.vouchertype_id=" & MyConvertToDecimal(Me.Tag) & " and vouchers_d." & Column & "<>'' order by 1", "vouchers_d")
        Combo.Items.Clear()
        For Each r As DataRow In ds.Tables(0).Rows
            Combo.Items.Add(r(0))
        Next
        Combo.Text = Typed
    End Sub

    ' Opens the document of the picked ledger line.
    Private Sub Grd_PartyLedger_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_PartyLedger.DoubleClick
        ' CurrentCellAddress.Y is -1 when there is no current cell, and the handler then does
        ' nothing.
        If Grd_PartyLedger.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The document id is set before Open_Voucher is called with the line's voucher type.
        Common.DefaultTransactionToOpen_Id = MyConvertToDecimal(Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("m_id").Value)
        Common.Open_Voucher(MyConvertToDecimal(Grd_PartyLedger.Rows(Grd_PartyLedger.CurrentCellAddress.Y).Cells("vType_Id").Value))
    End Sub

#End Region

End Class
