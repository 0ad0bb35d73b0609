' Loads one voucher into the payment/receipt form from MySQL. It first picks the voucher id,
' either from the clipboard id or from the selected row of the list in ds_JV. It then reads the
' master row into the header controls, reads the top-level detail lines with their counter-side
' child lines into Grd_JV, and appends any settlement rows into Grd_Settlement. It issues one
' extra lookup per detail line through MyDataSet. Behaviour is steered by many form-level flags
' (BookType_Id, audituser_enabled, the *_Visible switches, AddorEdit), and the grids must already
' hold columns whose names match the ones used here.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RowPosition indexes ds_JV.Tables(0).DefaultView and must be inside that view whenever
    ''' ClipBoardId is 0. A nonzero ClipBoardId is itself taken as the voucher id, and RowPosition
    ''' is then ignored. The body reads neither VoucherM_Id nor Display_Id.
    ''' </summary>
    Private Sub Fill_MasterDetail(ByVal VoucherM_Id As Int64 _
                    , ByVal RowPosition As Int64 _
                    , ByVal Display_Id As Int64 _
                    , ByVal ClipBoardId As Int64)


        ' With no clipboard id and an empty list view there is no row to take a voucher id from,
        ' so nothing on the form is touched. When ClipBoardId is nonzero, the load goes ahead even
        ' if the list is empty.
        If ClipBoardId = 0 And ds_JV.Tables(0).DefaultView.Count = 0 Then
            Exit Sub
        End If

        ''' Fill New MasterDetail With Updated Values

        Dim ds_JV_temp As New DataSet
        ' The command and adapter here serve only the master query; the detail query below builds
        ' its own command and uses a second adapter, da1.
        Dim cmd As New MySqlCommand
        Dim da As New MySqlDataAdapter

        '' Fill Master
        '' ----------------------------------------------
        Dim VoucherID As Integer = 0
        ' The clipboard id takes priority. For example, ClipBoardId = 57 loads voucher 57 whatever
        ' row RowPosition points at, while ClipBoardId = 0 reads voucher_id from that row of the
        ' list.
        If ClipBoardId = 0 Then
            VoucherID = ds_JV.Tables(0).DefaultView.Item(RowPosition)("voucher_id")
        Else
            VoucherID = ClipBoardId
        End If

        ' The WHERE clause matches a single voucher_id, so the ORDER BY chosen by
        ' MasterRecord_Sorting (0 means date, anything else means display_id) only affects the
        ' result if several rows share that id. The id is joined straight into the SQL text.
        cmd = New MySqlCommand("SELECT vouchers_m.* from vouchers_m " _
                                & " WHERE  vouchers_m.voucher_id=" & VoucherID _
                                & " order by " & IIf(MasterRecord_Sorting = 0, " vouchers_m.dated", " vouchers_m.display_id"), conn)

        da.SelectCommand = cmd
        ' Resetting leaves the dataset with no tables, so after Fill, Tables(0) is the
        ' "vouchers_m" table created by this query.
        ds_JV_temp.Reset()
        da.Fill(ds_JV_temp, "vouchers_m")
        ' If the voucher no longer exists, the method stops before the grids are cleared, so the
        ' header controls and both grids keep what the previous voucher put there.
        If ds_JV_temp.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If
        ' These assignments convert the column values implicitly, so voucher_id, display_id,
        ' description, dated, vno_prefix and vno_suffix need non-null values for the header to
        ' fill.
        Txt_VoucherId.Text = ds_JV_temp.Tables(0).Rows(0).Item("voucher_id")
        Lbl_DisplayId.Text = ds_JV_temp.Tables(0).Rows(0).Item("display_id")
        ' The owner of the loaded record is kept in a form-level field, so other form code can
        ' read it after this load.
        RecordOwner_UserId = CInt(ds_JV_temp.Tables(0).Rows(0).Item("Owner_Id"))
        Txt_Description.Text = ds_JV_temp.Tables(0).Rows(0).Item("description")
        Dt_Voucher.Value = ds_JV_temp.Tables(0).Rows(0).Item("dated")
        Txt_VoucherPrefix.Text = ds_JV_temp.Tables(0).Rows(0).Item("vno_prefix")
        ' The month box is derived from the voucher date rather than stored; a voucher dated in
        ' March shows 3. This is the same month number the prefix-month-suffix voucher number
        ' format below uses.
        Txt_VoucherMonth.Text = Month(CDate(ds_JV_temp.Tables(0).Rows(0).Item("dated")))

        Txt_VoucherSuffix.Text = ds_JV_temp.Tables(0).Rows(0).Item("vno_suffix")
        ''''''Protection Panel.Make Visible False
        dispose_ROPanel()

        ' An empty AddorEdit means the form is only viewing a record, so the header layout panel
        ' is locked. In add or edit mode the panel stays editable.
        If AddorEdit = "" Then
            makeTableLayoutPanelReadOnly(Me.Tlp_1)
        End If




        '' Fill Detail
        '' ----------------------------------------------
        Grd_JV.RowCount = 0
        ' Both grids are emptied before refilling so that lines and settlements of the previously
        ' shown voucher do not mix with this one.
        Grd_Settlement.RowCount = 0
        cmd = Nothing
        ' The two detail queries differ only in the book source. Case 0 joins coa under the alias
        ' books and takes its coa_name as books_name. Every other book type joins the books table
        ' and keeps only books whose vouchertype_id equals Book_VoucherTypeId. Both variants keep
        ' top-level lines only (parent_voucherid2 = 0).
        Select Case BookType_Id
            Case 0
                ' Each top-level line is paired with its child line, where
                ' vouchers_d_1.parent_voucherid2 equals the parent's voucher_id2. The child
                ' supplies the counter account (coa_1), its ref and the amount. The inner join on
                ' customer_type drops any line whose currency_id has no matching row. The balance
                ' columns are only selected when BalanceCol_Visible is nonzero, and they are read
                ' further down only when it equals 1.
                cmd = New MySqlCommand("SELECT vouchers_d.AgainstTransAcc_VoucherId2, books.coa_name as books_name, vouchers_d.coa_id, " _
                 & " 0 as LetterHead_id, " _
                   & IIf(LetterHead_visible = 0, "0 as letterhead_name, ", " ifnull((select letterheads.LetterHead_name from letterheads where letterhead_id=(select letterhead_id from customers where customers.customer_coaid=coa_1.coa_id limit 1 ) ),'') as letterhead_name, ") _
                   & IIf(audituser_enabled = 0, " coa.coa_name,", " coa.coa_name_audit,") _
                 & "coa_1.ref, vouchers_d_1.coa_id AS targetcoa_id, " _
                   & IIf(audituser_enabled = 0, "coa_1.coa_name AS targetcoa_name, ", "coa_1.coa_name_audit AS targetcoa_name, ") _
                 & "vouchers_d.Against_VoucherTypeId,vouchers_d.Against_VoucherTypeid as Against_VoucherTypeName,vouchers_d.Against_mId, vouchers_d.Against_mId as Against_mDetail, vouchers_d.depositslip_detail, vouchers_d.chq_detail, vouchers_d.chq_dated, " _
                 & IIf(audituser_enabled = 0, "vouchers_d.narration", "vouchers_d.narration_audit") _
                 & ", vouchers_d.narration_urdu,vouchers_d_1.amount, vouchers_d.voucher_id2, vouchers_d.seq_id, vouchers_d.parent_voucherid2, " _
              & " vouchers_d_1.voucher_id2 AS targetvoucher_id2, vouchers_d.currency_id, customer_type.customertype_name as currency_name, vouchers_d.rep_id, rep.customertype_name as rep_name, vouchers_d.tender_id, vouchers_d.tax_deduction, vouchers_d.tax_addition, vouchers_d.tag_id, ifnull(tag.customertype_name,'') as tag_name, " _
              & " vouchers_d.coa_memo, vouchers_d.book_memo, vouchers_d.chq_name, vouchers_d.chq_TID, vouchers_d.chq_bank  " _
              & IIf(BalanceCol_Visible = 0, "", ",vouchers_d.prev_bal ,vouchers_d.current_bal ") _
             & " FROM vouchers_m  " _
             & " RIGHT OUTER JOIN coa books RIGHT OUTER JOIN vouchers_d" _
                    & " LEFT OUTER JOIN vouchers_d vouchers_d_1" _
                    & " LEFT OUTER JOIN coa coa_1  " _
             & " ON vouchers_d_1.coa_id = coa_1.coa_id ON vouchers_d.voucher_id2 = vouchers_d_1.parent_voucherid2 " _
             & " LEFT OUTER JOIN coa ON vouchers_d.coa_id = coa.coa_id ON books.coa_id = vouchers_d.coa_id  " _
             & " and books.companies_id=@companies_id" _
             & " and books.fiscalyear_id=@fiscalyear_id" _
             & " ON vouchers_m.voucher_id = vouchers_d.voucher_id inner join customer_type on vouchers_d.currency_id = customer_type.customertype_id  " _
             & " left outer join customer_type rep on vouchers_d.rep_id = rep.customertype_id   " _
             & " left outer join customer_type tag on vouchers_d.tag_id = tag.customertype_id   " _
             & " WHERE true" _
               & " and vouchers_d.parent_voucherid2 = 0 and vouchers_m.vouchertype_id=@vouchertype_id" _
                & " AND vouchers_m.voucher_id = " & VoucherID _
             & " ORDER BY vouchers_d.seq_id, vouchers_d.voucher_id2", conn)
            Case Else
                ' This is the same column list and join layout as case 0, except that books_name
                ' comes from the books table and the extra books.vouchertype_id filter applies,
                ' with Book_VoucherTypeId joined into the text.
                cmd = New MySqlCommand("SELECT vouchers_d.AgainstTransAcc_VoucherId2, books.books_name, vouchers_d.coa_id, " _
                   & " 0 as LetterHead_id, " _
                     & IIf(LetterHead_visible = 0, "0 as letterhead_name, ", " ifnull((select letterheads.LetterHead_name from letterheads where letterhead_id=(select letterhead_id from customers where customers.customer_coaid=coa_1.coa_id limit 1 ) ),'') as letterhead_name, ") _
                   & IIf(audituser_enabled = 0, " coa.coa_name, ", " coa.coa_name_audit, ") _
                 & " coa_1.ref, vouchers_d_1.coa_id AS targetcoa_id, " _
                     & IIf(audituser_enabled = 0, " coa_1.coa_name AS targetcoa_name, ", " coa_1.coa_name_audit AS targetcoa_name, ") _
                & "vouchers_d.Against_VoucherTypeId,vouchers_d.Against_VoucherTypeid as Against_VoucherTypeName,vouchers_d.Against_mId, vouchers_d.Against_mId as Against_mDetail, vouchers_d.depositslip_detail, vouchers_d.chq_detail, vouchers_d.chq_dated, " _
                & IIf(audituser_enabled = 0, "vouchers_d.narration", "vouchers_d.narration_audit") _
                 & ", vouchers_d.narration_urdu,vouchers_d_1.amount, vouchers_d.voucher_id2, vouchers_d.seq_id, vouchers_d.parent_voucherid2, " _
              & " vouchers_d_1.voucher_id2 AS targetvoucher_id2, vouchers_d.currency_id, customer_type.customertype_name as currency_name, vouchers_d.rep_id, rep.customertype_name as rep_name, vouchers_d.tender_id, vouchers_d.tax_deduction, vouchers_d.tax_addition, vouchers_d.tag_id, ifnull(tag.customertype_name,'') as tag_name, " _
              & " vouchers_d.coa_memo, vouchers_d.book_memo, vouchers_d.chq_name, vouchers_d.chq_TID, vouchers_d.chq_bank  " _
                & IIf(BalanceCol_Visible = 0, "", ",vouchers_d.prev_bal ,vouchers_d.current_bal ") _
             & " FROM vouchers_m  " _
             & " RIGHT OUTER JOIN books RIGHT OUTER JOIN vouchers_d" _
                    & " LEFT OUTER JOIN vouchers_d vouchers_d_1" _
                    & " LEFT OUTER JOIN coa coa_1  " _
             & " ON vouchers_d_1.coa_id = coa_1.coa_id ON vouchers_d.voucher_id2 = vouchers_d_1.parent_voucherid2 " _
              & " LEFT OUTER JOIN coa ON vouchers_d.coa_id = coa.coa_id ON books.coa_id = vouchers_d.coa_id  " _
             & " and books.companies_id=@companies_id" _
             & " and books.fiscalyear_id=@fiscalyear_id" _
             & " ON vouchers_m.voucher_id = vouchers_d.voucher_id inner join customer_type on vouchers_d.currency_id = customer_type.customertype_id  " _
             & " left outer join customer_type rep on vouchers_d.rep_id = rep.customertype_id   " _
             & " left outer join customer_type tag on vouchers_d.tag_id = tag.customertype_id   " _
             & " WHERE true " _
               & " and books.vouchertype_id=" & Book_VoucherTypeId _
               & " and vouchers_d.parent_voucherid2 = 0 and vouchers_m.vouchertype_id=@vouchertype_id" _
                & " AND vouchers_m.voucher_id = " & VoucherID _
             & " ORDER BY vouchers_d.seq_id, vouchers_d.voucher_id2", conn)
        End Select
        ' Both query variants use all three placeholders. Company and fiscal year come from the
        ' combo boxes, and the voucher type comes from the form's Tag, so the Tag must hold the
        ' voucher type id before this runs.
        cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim ds_JV_temp1 As New DataSet
        Dim da1 As New MySqlDataAdapter
        da1.SelectCommand = cmd

        ' The rows arrive ordered by seq_id and then voucher_id2, and they are added to Grd_JV in
        ' that order.
        da1.Fill(ds_JV_temp1, "vouchers_d")
        ''Fill Grd_JV
        ''---------------
        With Grd_JV
            Dim Amount As String
            Dim RefNo As String
            For myi As Integer = 0 To ds_JV_temp1.Tables(0).Rows.Count - 1
                Amount = ""
                RefNo = ""
                ' A fresh row is built for each detail line. CreateCells sizes it to Grd_JV's
                ' current columns, so that cells can be addressed through the column-name lookups
                ' below before the row is added.
                Dim ro As New DataGridViewRow

                ro.CreateCells(Grd_JV)
                '' For Getting Ref No of Payable/Receivable
                ro.Cells(.Columns("AgainstTransAcc_VoucherId2").Index).Value = _
                    ds_JV_temp1.Tables(0).Rows(myi).Item("AgainstTransAcc_VoucherId2")

                ' The against-transaction voucher number format depends on DisplayType_Id. When it
                ' is 1, prefix "PV", a March date and suffix 12 give "PV-3-12"; any other value
                ' shows display_id instead.
                Dim cmdstring As Object = "SELECT vouchers_d.voucher_id2 as Id " & IIf(DisplayType_Id = 1, ",CONCAT(vouchers_m.vno_prefix, '-', MONTH(vouchers_m.dated), '-', vouchers_m.vno_suffix) AS 'Voucher No.'", ",vouchers_m.display_id AS 'Voucher No.'") _
                                            & " FROM vouchers_m  " _
                                            & " Inner JOIN vouchers_d on vouchers_m.voucher_id = vouchers_d.voucher_id "
                Dim cmdWhere As String = " vouchers_d.voucher_id2=" & ds_JV_temp1.Tables(0).Rows(myi).Item("AgainstTransAcc_VoucherId2")


                ' This lookup runs once per detail line. When no line matches
                ' AgainstTransAcc_VoucherId2, the "Against Transaction" cell stays empty while the
                ' raw id is still kept in its own column.
                Dim ds_Temp As DataSet = MyDataSet(cmdstring & " where " & cmdWhere, "vouchers_m")
                If ds_Temp.Tables(0).Rows.Count > 0 Then
                    ro.Cells(.Columns("Against Transaction").Index).Value = ds_Temp.Tables(0).Rows(0).Item("Voucher No.")
                End If
                ro.Cells(.Columns("Book CoaId").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("coa_id")
                ' Several column names come from form-level caption variables (SelectBook_Caption,
                ' SelectAccount_Caption, Rep_caption and the memo captions), so the grid columns
                ' must have been created under those same names.
                ro.Cells(.Columns(SelectBook_Caption).Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("books_name")

                ro.Cells(.Columns("LetterHead_Id").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("LetterHead_id")
                ro.Cells(.Columns("Head").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("LetterHead_Name")

                ro.Cells(.Columns("L/F").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("ref")
                ro.Cells(.Columns("Account #").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("targetcoa_id")
                ro.Cells(.Columns(SelectAccount_Caption).Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("targetcoa_name")
                ro.Cells(.Columns("Rep_Id").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("rep_id")
                ro.Cells(.Columns(Rep_caption).Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("rep_name")

                ' The tender_id field is read in one of two ways. When tenders are shown it is
                ' looked up in tenders.ref. Otherwise, when projects are shown, the same value is
                ' treated as a project_id and looked up in projects. If both flags are 1, only the
                ' tender reading happens.
                If Tender_Visible = 1 Then
                    ro.Cells(.Columns("tender_Id").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("tender_id")
                    Dim ds_Temp1 As DataSet = MyDataSet("select ref from tenders where tender_id=" & ds_JV_temp1.Tables(0).Rows(myi).Item("tender_id"), _
                        "tenders")
                    If ds_Temp1.Tables(0).Rows.Count > 0 Then
                        ro.Cells(.Columns("Tender Detail").Index).Value = ds_Temp1.Tables(0).Rows(0).Item("ref")
                    End If

                Else
                    If Project_Visible = 1 Then
                        ro.Cells(.Columns("project_Id").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("tender_id")
                        Dim ds_Temp1 As Object = MyDataSet("select project_name from projects where project_id=" & ds_JV_temp1.Tables(0).Rows(myi).Item("tender_id"), _
                        "projects")
                        If ds_Temp1.Tables(0).Rows.Count > 0 Then
                            ro.Cells(.Columns("Project Detail").Index).Value = ds_Temp1.Tables(0).Rows(0).Item("project_name")
                        End If
                    End If
                End If

                ' For book types 1, 2 and 7 with AmountPositive 0, only the cheque fields are
                ' copied. With AmountPositive 1, and for book type 0, the deposit slip number is
                ' copied as well. Other book types get neither set. Each set is further gated by
                ' its own visibility flag, so hidden columns stay empty.
                If ((BookType_Id = 1) Or (BookType_Id = 2) Or (BookType_Id = 7)) And AmountPositive = 0 Then
                    If ChqDetail_Visible = 1 Then
                        ro.Cells(.Columns("Chq. No.").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_detail")
                        ro.Cells(.Columns("Chq. Dated").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_dated")
                    End If
                ElseIf ((BookType_Id = 1) Or (BookType_Id = 2) Or (BookType_Id = 7)) And AmountPositive = 1 Then
                    If ChqDetail_Visible = 1 Then
                        ro.Cells(.Columns("Chq. No.").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_detail")
                        ro.Cells(.Columns("Chq. Dated").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_dated")
                    End If

                    If DepositSlip_Visible = 1 Then
                        ro.Cells(.Columns("Deposit Slip No.").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("depositslip_detail")
                    End If
                ElseIf BookType_Id = 0 Then
                    If ChqDetail_Visible = 1 Then
                        ro.Cells(.Columns("Chq. No.").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_detail")
                        ro.Cells(.Columns("Chq. Dated").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_dated")
                    End If

                    If DepositSlip_Visible = 1 Then
                        ro.Cells(.Columns("Deposit Slip No.").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("depositslip_detail")
                    End If
                End If

                ' This matches the narration column picked in the SQL. An audituser_enabled value
                ' other than 0 or 1 selects narration_audit in the query but leaves the Narration
                ' cell empty here.
                If audituser_enabled = 0 Then
                    ro.Cells(.Columns("Narration").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("narration")
                ElseIf audituser_enabled = 1 Then
                    ro.Cells(.Columns("Narration").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("narration_audit")
                End If

                ' The Urdu narration is copied into the column with the non-Latin header whatever
                ' the audit mode.
                ro.Cells(.Columns("بیانیہ").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("narration_urdu")
                ro.Cells(.Columns("Curr_Id").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("currency_id")
                ro.Cells(.Columns("Currency").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("currency_name")
                If BalanceCol_Visible = 1 Then
                    ' Balances are formatted to the form's Decimals setting through
                    ' MyConvertToCurrency_X, just like the amounts below.
                    ro.Cells(.Columns("Previous Balance").Index).Value = MyConvertToCurrency_X(ds_JV_temp1.Tables(0).Rows(myi).Item("prev_bal"), Decimals)
                    ro.Cells(.Columns("Current Balance").Index).Value = MyConvertToCurrency_X(ds_JV_temp1.Tables(0).Rows(myi).Item("current_bal"), Decimals)
                End If

                ' The absolute value is shown, so the stored sign is not visible in the grid; a
                ' stored -1500 appears as 1500 formatted to Decimals.
                ro.Cells(.Columns("Amount").Index).Value = MyConvertToCurrency_X(Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("amount")), Decimals)

                If TaxDeduction_Visible = 1 Then
                    ' With amount -1000 and Tax_Deduction 50, the deduction column shows 50 and
                    ' the after-deduction column shows |−1000| − 50 = 950.
                    ro.Cells(.Columns(TaxDeduction_Caption & " Deduction").Index).Value = MyConvertToCurrency_X(Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("Tax_Deduction")), Decimals)
                    ro.Cells(.Columns("Amount After " & TaxDeduction_Caption & " Deduction").Index).Value = MyConvertToCurrency_X((Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("amount")) - Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("Tax_Deduction"))), Decimals)
                End If

                If TaxAddition_Visible = 1 Then
                    ' The after-addition figure always subtracts the deduction, even when the
                    ' deduction columns are hidden. For amount 1000, deduction 50 and addition 20
                    ' it shows 1000 − 50 + 20 = 970.
                    ro.Cells(.Columns(TaxAddition_Caption & " Addition").Index).Value = MyConvertToCurrency_X(Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("Tax_Addition")), Decimals)
                    ro.Cells(.Columns("Amount After " & TaxAddition_Caption & " Addition").Index).Value = _
                    MyConvertToCurrency_X((Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("Amount")) - _
                    Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("Tax_Deduction"))) + _
                     Math.Abs(ds_JV_temp1.Tables(0).Rows(myi).Item("Tax_Addition")), Decimals)
                End If

                ro.Cells(.Columns("tag_Id").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("tag_id")
                ro.Cells(.Columns("Tag").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("tag_name")

                ro.Cells(.Columns(SelectAccountMemo_Caption).Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("coa_memo")
                ro.Cells(.Columns(SelectBookMemo_Caption).Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("book_memo")

                ''chq detail
                If ChqDetailAccountName_Visible = 1 Then
                    ro.Cells(.Columns("Chq. Acc Name").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_name")
                End If

                If ChqDetailBank_Visible = 1 Then
                    ro.Cells(.Columns("Chq. Bank Name").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_bank")
                End If

                If ChqDetailTID_Visible = 1 Then
                    ro.Cells(.Columns("Chq. TID").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("chq_TID")
                End If

                ' The hidden id columns record which stored lines this grid row came from: the
                ' top-level line (left side), its child line (right side), the sequence number and
                ' the parent id. The parent id is always 0 here because of the query's filter.
                ro.Cells(.Columns("Id2-left side").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("voucher_id2")

                ro.Cells(.Columns("Id2-Right side").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("targetvoucher_id2")

                ro.Cells(.Columns("Seq_Id").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("seq_id")

                ' Marking the row Original tags it as loaded from the database rather than added
                ' or changed in the grid.
                ro.Cells(.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original

                ro.Cells(.Columns("Parent Id2").Index).Value = ds_JV_temp1.Tables(0).Rows(myi).Item("parent_voucherid2")
                ' The row is added only after every cell has been set.
                Grd_JV.Rows.Add(ro)

                ' Settlement rows are loaded only when the form-level Against_VoucherTypeId is
                ' non-empty. This is not the row's own Against_VoucherTypeId column. Two queries
                ' run per line, one for settlements against sale tax transactions and one for
                ' settlements against vouchers, and both are keyed by the child line id
                ' targetvoucher_id2.
                If Len(Against_VoucherTypeId) > 0 Then
                    ' The inner joins on customer_type, vouchertype, saletax_m and customers drop
                    ' any settlement whose currency, type, sale tax record or customer is missing.
                    ' Against_Detail is built as "Trans: <display id> Dt: <date>".
                    Dim ds_Temp2 As DataSet = MyDataSet("select vouchers_d_settlement.vouchersettlement_id, vouchers_d_settlement.voucherd_id, " _
                     & " vouchers_d_settlement.Against_VoucherTypeId, " _
                    & " vouchertype.vouchertype_name as Against_VoucherTypeName, vouchers_d_settlement.Against_mId, " _
                     & " Concat( 'Trans: ',saletax_m.Display_Id,' Dt: ',saletax_m.dated ) as 'Against_Detail', " _
                    & " vouchers_d_settlement.currency_id, " _
                     & " customer_type.customertype_name as currency_name, vouchers_d_settlement.amount, " _
                     & " vouchers_d_settlement.seq_id from vouchers_d_settlement inner join customer_type on vouchers_d_settlement.currency_id= customer_type.customertype_id" _
                     & " inner join vouchertype on vouchers_d_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id inner join saletax_m on vouchers_d_settlement.Against_mId= saletax_m.saletaxm_id" _
                     & " INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) " _
                     & " where vouchers_d_settlement.voucherd_id=" & MyConvertToDecimal(ds_JV_temp1.Tables(0).Rows(myi).Item("targetvoucher_id2")), "vouchers_d_settlement")
                    If ds_Temp2.Tables(0).Rows.Count > 0 Then
                        For myi1 As Integer = 0 To ds_Temp2.Tables(0).Rows.Count - 1
                            ' Values are passed by position, eleven per row, so their order must
                            ' match the column order of Grd_Settlement, ending with the edit
                            ' status and the settlement id.
                            Grd_Settlement.Rows.Add(ds_Temp2.Tables(0).Rows(myi1).Item("Against_VoucherTypeId"), ds_Temp2.Tables(0).Rows(myi1).Item("Against_VoucherTypeName"), ds_Temp2.Tables(0).Rows(myi1).Item("Against_mId"), ds_Temp2.Tables(0).Rows(myi1).Item("Against_Detail"), ds_Temp2.Tables(0).Rows(myi1).Item("currency_id"), ds_Temp2.Tables(0).Rows(myi1).Item("currency_name"), ds_Temp2.Tables(0).Rows(myi1).Item("amount"), ds_Temp2.Tables(0).Rows(myi1).Item("seq_id"), ds_Temp2.Tables(0).Rows(myi1).Item("voucherd_id"), Detail_EditStatus.Original, ds_Temp2.Tables(0).Rows(myi1).Item("vouchersettlement_id"))
                        Next
                    End If

                    ' The second query matches the settled voucher by its voucher type equal to
                    ' Against_VoucherTypeId and by the detail line whose voucher_id2 equals
                    ' Against_mId. Its results are appended after the sale tax settlements rather
                    ' than replacing them.
                    ds_Temp2 = MyDataSet("select vouchers_d_settlement.vouchersettlement_id, vouchers_d_settlement.voucherd_id, " _
                   & " vouchers_d_settlement.Against_VoucherTypeId, " _
                  & " vouchertype.vouchertype_name as Against_VoucherTypeName, vouchers_d_settlement.Against_mId, " _
                   & " Concat( 'Trans: ',vouchers_m.Display_Id,' Dt: ',vouchers_m.dated ) as 'Against_Detail', " _
                  & " vouchers_d_settlement.currency_id, " _
                   & " customer_type.customertype_name as currency_name, vouchers_d_settlement.amount, " _
                   & " vouchers_d_settlement.seq_id" _
                   & " FROM (((vouchers_d_settlement " _
                       & " INNER JOIN vouchers_m " _
                       & " ON (vouchers_d_settlement.Against_VoucherTypeId=vouchers_m.vouchertype_id))" _
                    & " INNER JOIN vouchers_d" _
                    & " ON     (vouchers_d.voucher_id = vouchers_m.voucher_id)" _
                    & " AND (vouchers_d_settlement.Against_mId=vouchers_d.voucher_id2))" _
                     & " INNER JOIN customer_type " _
                    & " ON (vouchers_d_settlement.currency_id = customer_type.customertype_id))" _
                   & " INNER JOIN vouchertype" _
                    & " ON (vouchers_d_settlement.Against_VoucherTypeId = vouchertype.vouchertype_id)" _
                    & "where vouchers_d_settlement.voucherd_id=" & ds_JV_temp1.Tables(0).Rows(myi).Item("targetvoucher_id2"), "vouchers_d_settlement")
                    If ds_Temp2.Tables(0).Rows.Count > 0 Then
                        For myi1 As Integer = 0 To ds_Temp2.Tables(0).Rows.Count - 1
                            Grd_Settlement.Rows.Add(ds_Temp2.Tables(0).Rows(myi1).Item("Against_VoucherTypeId"), ds_Temp2.Tables(0).Rows(myi1).Item("Against_VoucherTypeName"), ds_Temp2.Tables(0).Rows(myi1).Item("Against_mId"), ds_Temp2.Tables(0).Rows(myi1).Item("Against_Detail"), ds_Temp2.Tables(0).Rows(myi1).Item("currency_id"), ds_Temp2.Tables(0).Rows(myi1).Item("currency_name"), ds_Temp2.Tables(0).Rows(myi1).Item("amount"), ds_Temp2.Tables(0).Rows(myi1).Item("seq_id"), ds_Temp2.Tables(0).Rows(myi1).Item("voucherd_id"), Detail_EditStatus.Original, ds_Temp2.Tables(0).Rows(myi1).Item("vouchersettlement_id"))
                        Next
                    End If

                End If
            Next

            ' Styling is applied once all rows are in; it affects only how rows look and not their
            ' order.
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

        End With
        ''''Update Net Total Amount
        Update_Net()

        ' The net total has already been recomputed from the filled grid at this point. Visible
        ' columns are then sized to their contents, with the column headed exactly "Amount"
        ' right-aligned and the others top-centred. Hidden columns are left unchanged, and the
        ' "Amount After …" columns count as non-Amount columns.
        For FCount As Integer = 0 To Grd_JV.ColumnCount - 1

            If Grd_JV.Columns(FCount).Visible = True And Grd_JV.Columns(FCount).HeaderText <> "Amount" Then
                Grd_JV.Columns(FCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_JV.Columns(FCount).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter

            ElseIf Grd_JV.Columns(FCount).Visible = True And Grd_JV.Columns(FCount).HeaderText = "Amount" Then
                Grd_JV.Columns(FCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Grd_JV.Columns(FCount).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
            End If
        Next

        ' Header-click sorting is turned off on every column, so the grid keeps the seq_id order
        ' given by the detail query.
        For Each c As DataGridViewColumn In Grd_JV.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next


    End Sub


End Class
