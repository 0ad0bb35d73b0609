' Writes the voucher on the form to the database: one vouchers_m header row, and for each grid row
' in Grd_JV a pair of vouchers_d rows, a left row on the book account from Book CoaId and a right
' row on the account in Account #, tied together through parent_voucherid2. save_JV first checks
' the voucher id box, the back-date limit, a zero total and the fiscal year range, then branches
' on AddorEdit. Add inserts the header and every pair, while Edit rewrites the header and acts on
' each grid row according to its Edit_Status cell. Each detail statement is assembled from a
' two-row string array whose columns depend on form-wide settings such as BookType_Id,
' AmountPositive and the many *_Visible flags. Both branches clear AddorEdit and refill ds_JV from
' sqlCmd_JV, and the voucher is then reloaded through Fill_All and passed to SetRecordStatus with
' "lock".
Imports MySql.Data.MySqlClient
Partial Public Class Frm_PaymentReceiptVoucher3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the header boxes, Grd_JV and the form's settings, and writes with SQL text built by
    ''' concatenation, so the grid's Edit_Status and Id2 cells must agree with what is stored before
    ''' an Edit save. Each statement runs as its own command; if one throws partway through, this
    ''' method does nothing to undo the statements already run, and the reload and lock at the end
    ''' are skipped.
    ''' </summary>
    Public Sub save_JV()
        ' Holds the grid row's plain Amount; the right-hand detail row is written from it, while
        ' the left-hand row reads its amount cell directly and may use an after-tax column
        ' instead.
        Dim amount As Decimal = 0
        Dim dr As DataGridViewRow
        ' Declared as Object because the scalar can come back as DBNull or as whatever numeric
        ' type the server returns; it is tested with IsNumeric before it reaches the id box.
        Dim voucherm_id As Object
        ' iddoc1 is the voucher_id2 given to a pair's left row and iddoc2 the one given to its
        ' right row; both stay set between grid rows, since they are only reassigned when the next
        ' id is read.
        Dim iddoc1, iddoc2 As Integer
        iddoc1 = 0
        iddoc2 = 0

        ' An empty id box ends the save with no message. In the Add branch the box is overwritten
        ' with a fresh id, so on entry it only has to be non-empty, but every later CInt on it
        ' needs a number.
        If Txt_VoucherId.Text = "" Then Exit Sub
        ' DateDiff counts day boundaries from the voucher date up to now, so a voucher dated 10
        ' days back against a limit of 7 gives 10 > 7 and is refused, while a future date gives a
        ' negative count and passes. The test applies only when BackDateEntry_Allowed is 1; with
        ' any other value any past date is accepted.
        If DateDiff(DateInterval.Day, Dt_Voucher.Value, Now) > BackDateEntry_DaysAllowed And BackDateEntry_Allowed = 1 Then
            MsgBox("Back-date entry not allowed for more than " & BackDateEntry_DaysAllowed & " days.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' With the setting at 1, a voucher whose Txt_AmountTotal converts to 0 is refused before
        ' anything is written; with any other setting a zero total is saved like any other.
        If ZeroValueCannotSave_Enabled = 1 Then
            If MyConvertToDecimal(Txt_AmountTotal.Text) = 0 Then
                MsgBox("Cannot save zero valued voucher", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        Dim sqlCmd As MySqlCommand
        ' The fiscal year's start and end are read by two separate scalar queries, with the
        ' selected fiscal year id placed directly into the SQL text.
        sqlCmd = New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        Dim fy_from As Object = sqlCmd.ExecuteScalar

        sqlCmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
        Dim fy_to As Object = sqlCmd.ExecuteScalar

        ' Only the date part of the picker is compared, so a voucher on the first or last day of
        ' the year passes whatever its time of day, provided the stored bounds carry no time part.
        ' On failure the focus moves to the date picker so the user can correct it.
        If Dt_Voucher.Value.Date < fy_from Or Dt_Voucher.Value.Date > fy_to Then
            MsgBox("Date is out of selected Fiscal Year", MsgBoxStyle.Critical)
            Dt_Voucher.Focus()
            Exit Sub
        End If
        ' AddorEdit chooses the path. Any other value, such as the empty string both branches
        ' leave behind, writes nothing but still runs the reload and lock that follow the Select.
        Select Case AddorEdit
            Case "Add"
                ' The next header id is one above the largest voucher_id in vouchers_m; on an
                ' empty table max() yields NULL, which arrives as DBNull and is replaced by 1. IIf
                ' evaluates all its arguments, so the query is sent twice.
                Dim v1 As New MySqlCommand("select max(voucher_id)+1 from vouchers_m ", conn)
                voucherm_id = IIf(TypeOf v1.ExecuteScalar() Is DBNull, 1, v1.ExecuteScalar())
                ' A numeric scalar is written into the id box as text, so with ids up to 41 stored
                ' the box becomes 42; anything else sets the box to 1.
                If IsNumeric(voucherm_id) Then
                    Txt_VoucherId.Text = voucherm_id.ToString
                Else
                    Txt_VoucherId.Text = 1
                End If
                Dim Args As New System.EventArgs
                ' The date handler is run with Tb_Save as its sender after the new id is in the
                ' box and before the header insert reads Lbl_DisplayId and the prefix and suffix
                ' boxes.
                Dt_Voucher_ValueChanged(Tb_Save, Args)

                ' Single quotes in the description become backticks before escaping, so no quote
                ' from that box reaches the stored text. Me.Tag is placed inside parentheses as
                ' the voucher type, posted starts at 0 and Owner_Id is the current user. Display
                ' id and suffix pass through MyConvertToDecimal, while the fiscal year and company
                ' ids go in as selected.
                Dim sqlCmd1 As New MySqlCommand("insert into vouchers_m (voucher_id,display_id,description,dated,fiscalYear_id,companies_id,vouchertype_id,vno_prefix,vno_suffix,posted,Owner_Id) values (" _
                                     & CInt(Txt_VoucherId.Text) & "," & MyConvertToDecimal(Lbl_DisplayId.Text) & ",'" _
                                     & MySqlHelper.EscapeString(Replace(Txt_Description.Text, "'", "`") & "") & "','" _
                                     & MySqlDateTime(Dt_Voucher.Value) & "'," & Cmb_FiscalYear.SelectedValue & "," & Cmb_Company.SelectedValue & ",(" & Me.Tag & "),'" & MySqlHelper.EscapeString(Txt_VoucherPrefix.Text) & "'," & MyConvertToDecimal(Txt_VoucherSuffix.Text) & ",0," & CurrentUser_Id & ")", conn)
                ' The header is stored before the loop below writes any detail row for it.
                sqlCmd1.ExecuteNonQuery()

                'Save  or Grid
                For i = 0 To Grd_JV.Rows.Count - 1
                    ' Read once per grid row and kept for the right-hand row; the left-hand row
                    ' reads its own amount cell further down.
                    amount = MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value)

                    ' Each grid row becomes two vouchers_d rows. This id, one above the largest
                    ' voucher_id2 or 1 when the table is empty, is the left row's voucher_id2 and
                    ' later becomes its partner's parent_voucherid2.
                    v1 = New MySqlCommand("select max(voucher_id2)+1 from vouchers_d ", conn)
                    iddoc1 = IIf(TypeOf v1.ExecuteScalar() Is DBNull, 1, v1.ExecuteScalar())

                    ' The new left id is written into the grid's Id2-left side cell, the cell that
                    ' Edit saves use to find this stored row again.
                    Grd_JV.Rows(i).Cells("Id2-left side").Value = iddoc1
                    Grd_JV.Rows(i).Cells("Id2-Right side").Value = iddoc2
                    Dim strsql As String, strcols As String
                    strsql = ""
                    strcols = ""
                    ' vals pairs columns with values: first index 0 holds a column name and first
                    ' index 1 the SQL literal for it, one pair per second index. ReDim Preserve
                    ' can only grow the last dimension, so each new column extends the second
                    ' index by one, and icol counts the pairs filled so far.
                    Dim vals(,) As String = {}
                    Dim icol As Object = 0
                    icol = 0
                    ' dr points at the current grid row while this row's values are gathered and
                    ' is cleared once its tuple is built.
                    dr = Grd_JV.Rows(i)

                    ' Every column is added the same way: grow vals to hold index icol, set the
                    ' name and the literal, then advance icol, so icol always equals the number of
                    ' filled pairs.
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "voucher_id"
                    vals(1, icol) = CInt(Txt_VoucherId.Text)
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "coa_id"
                    ' The left row is booked to the book account in the grid's Book CoaId column;
                    ' voucher_id ties it to the header inserted above.
                    vals(1, icol) = MyConvertToDecimal(dr.Cells("Book CoaId").Value)
                    icol += 1
                    ' Cheque and deposit-slip columns depend on BookType_Id and AmountPositive.
                    ' For book types 1, 2 and 7 with AmountPositive 0, the cheque fields come from
                    ' the row and depositslip_detail is forced blank; with AmountPositive 1 both
                    ' come from the row. Book type 0 also takes both from the row, and any other
                    ' book type writes none of them. Each field also needs its own visibility flag
                    ' at 1.
                    If (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 0 Then
                        If ChqDetail_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_dated"
                            ' Dates go through MySqlDateTime and are wrapped in single quotes;
                            ' text goes through MySqlHelper.EscapeString inside quotes, and
                            ' appending an empty string first turns a Nothing cell into an empty
                            ' string.
                            vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                            icol += 1
                        End If
                        If DepositSlip_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "depositslip_detail"
                            ' An empty SQL string literal, so in this case depositslip_detail is
                            ' stored blank instead of being read from the grid.
                            vals(1, icol) = "''"
                            icol += 1
                        End If
                    ElseIf (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 1 Then
                        If DepositSlip_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "depositslip_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetail_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_dated"
                            vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                            icol += 1
                        End If
                    ElseIf BookType_Id = 0 Then
                        If ChqDetail_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_dated"
                            vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                            icol += 1
                        End If
                        If DepositSlip_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "depositslip_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                            icol += 1
                        End If
                    End If

                    ReDim Preserve vals(2, icol)
                    ' The one grid narration fills both narration and narration_audit on insert,
                    ' so both start out equal; an Edit save of an existing row later writes only
                    ' one of the two.
                    vals(0, icol) = "narration"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "narration_audit"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                    icol += 1

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "narration_urdu"
                    ' narration_urdu is read from the grid column with the Urdu header, escaped
                    ' and quoted like the other text fields.
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("بیانیہ").Value & "") & "'"
                    icol += 1

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "currency_id"
                    ' currency_id is converted with MyConvertToDecimal and written unquoted as a
                    ' number.
                    vals(1, icol) = MyConvertToDecimal(dr.Cells("Curr_Id").Value)
                    icol += 1

                    ' With AmountPositive 0, the tax figures and the amount on the left row are
                    ' stored negated, so a 50 deduction becomes -50; with AmountPositive 1 they
                    ' keep the grid's sign.
                    If TaxDeduction_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tax_Deduction"
                        vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(dr.Cells(TaxDeduction_Caption + " Deduction").Value), MyConvertToDecimal(dr.Cells(TaxDeduction_Caption + " Deduction").Value))
                        icol += 1

                    End If
                    If TaxAddition_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tax_Addition"
                        vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(dr.Cells(TaxAddition_Caption + " Addition").Value), MyConvertToDecimal(dr.Cells(TaxAddition_Caption + " Addition").Value))
                        icol += 1
                    End If
                    ' The left row's amount follows the visible tax columns: deduction alone uses
                    ' the after-deduction amount, both use the after-addition amount, and neither
                    ' uses the plain Amount. With Amount 1000, a 50 deduction, 950 shown after
                    ' deduction and AmountPositive 0, the left row stores -950 and tax_Deduction
                    ' -50, and the right row below stores +1000, so the three sum to 0.
                    If TaxDeduction_Visible = 1 And TaxAddition_Visible = 0 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "amount"
                        vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxDeduction_Caption + " Deduction").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxDeduction_Caption + " Deduction").Value))
                        icol += 1


                    ElseIf TaxDeduction_Visible = 1 And TaxAddition_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "amount"
                        vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxAddition_Caption + " Addition").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxAddition_Caption + " Addition").Value))
                        icol += 1
                    ElseIf TaxDeduction_Visible = 0 And TaxAddition_Visible = 0 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "amount"
                        vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value))
                        icol += 1
                    End If

                    ' voucher_id2 is the id read before this insert, and parent_voucherid2 0 marks
                    ' the row as the left half of its pair.
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "voucher_id2"
                    vals(1, icol) = iddoc1
                    icol += 1

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "seq_id"
                    ' seq_id is the grid row index, so both rows of a pair share it and pairs keep
                    ' the grid's order.
                    vals(1, icol) = i
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "parent_voucherid2"
                    vals(1, icol) = 0
                    icol += 1
                    ' rep_id and tender_id fall back to 0 when the cell equals an empty string;
                    ' tag_id falls back to 0 for any zero-length value, which in VB includes
                    ' Nothing.
                    If Rep_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "rep_id"
                        vals(1, icol) = IIf(dr.Cells("Rep_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("Rep_Id").Value))
                        icol += 1
                    End If

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "tag_id"
                    vals(1, icol) = IIf(Len(dr.Cells("Tag_Id").Value) = 0, 0, MyConvertToDecimal(dr.Cells("Tag_Id").Value))
                    icol += 1

                    If Tender_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tender_id"
                        vals(1, icol) = IIf(dr.Cells("tender_id").Value = "", 0, MyConvertToDecimal(dr.Cells("tender_id").Value))
                        icol += 1
                    End If
                    ' When tenders are hidden but projects are shown, the project id goes into the
                    ' tender_id column; since this test excludes Tender_Visible 1, tender_id
                    ' appears at most once per statement.
                    If Project_Visible = 1 And Tender_Visible <> 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tender_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("project_id").Value)
                        icol += 1
                    End If

                    ' AgainstTransAcc_VoucherId2 is written only when
                    ' AgainstTransacc_VoucherTypeId is non-empty and does not convert to 0. VB's
                    ' Or evaluates both sides, so the conversion runs even on an empty setting.
                    If Not (MyConvertToDecimal(AgainstTransacc_VoucherTypeId) = 0 Or AgainstTransacc_VoucherTypeId = "") Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "AgainstTransAcc_VoucherId2"
                        vals(1, icol) = IIf(dr.Cells("AgainstTransAcc_VoucherId2").Value = "", 0, MyConvertToDecimal(dr.Cells("AgainstTransAcc_VoucherId2").Value))
                        icol += 1
                    End If

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "book_memo"
                    ' book_memo and coa_memo are read from grid columns whose headers are held in
                    ' SelectBookMemo_Caption and SelectAccountMemo_Caption, so those captions must
                    ' equal real column names in Grd_JV.
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectBookMemo_Caption).Value & "") & "'"
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "coa_memo"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectAccountMemo_Caption).Value & "") & "'"
                    icol += 1
                    ' Each optional cheque field is added only when its own visibility flag is 1,
                    ' regardless of which BookType_Id branch ran above.
                    If ChqDetailAccountName_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "chq_name"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Acc Name").Value & "") & "'"
                        icol += 1
                    End If
                    If ChqDetailBank_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "chq_bank"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Bank Name").Value & "") & "'"
                        icol += 1
                    End If
                    If ChqDetailTID_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "chq_TID"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. TID").Value & "") & "'"
                        icol += 1
                    End If
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "approved"
                    ' Every inserted row starts with Approval_defaultId. The Edit update paths
                    ' further down leave approved out, so editing a row keeps its stored approval.
                    vals(1, icol) = Approval_defaultId
                    icol += 1
                    ' With the balance column shown, the grid's previous and current balances are
                    ' stored as numbers on the row.
                    If BalanceCol_Visible = 1 Then


                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "prev_bal"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Previous Balance").Value)
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "current_bal"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Current Balance").Value)
                        icol += 1
                    End If

                    ' The value half of vals is joined into one parenthesised tuple, with a comma
                    ' before every value but the first; values 42, 101 and 'Rent' give
                    ' (42,101,'Rent'). The values are already SQL literals, so text carries its
                    ' own quotes.
                    strcols = "("
                    For i1 = 0 To icol - 1
                        strcols &= IIf(strcols = "(", "", ",") & vals(1, i1)
                    Next

                    strcols &= ")"
                    ' strsql is empty on arrival here, so it ends up holding just this one tuple
                    ' and the length test below always passes.
                    strsql = strsql & IIf(strsql = "", "", ",") & strcols
                    dr = Nothing
                    ' With SaveDirect_Enabled at 1, the row is marked Original, so a later Edit
                    ' save of this voucher only renumbers it instead of inserting it again.
                    If SaveDirect_Enabled = 1 Then Grd_JV.Rows(i).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original

                    If Len(strsql) > 0 Then
                        strcols = ""
                        ' strcols is reused for the column list, joined from the name half of vals
                        ' in the same order, so names and values line up by position in the
                        ' insert.
                        For i2 = 0 To icol - 1
                            strcols = strcols & IIf(strcols = "", "", ",") & vals(0, i2)

                        Next
                        Dim sqlcmd2 As New MySqlCommand("insert into vouchers_d (" + strcols + ") values " + strsql, conn)
                        sqlcmd2.ExecuteNonQuery()
                    End If
                    ' The right row's id is read only after the left row is stored, so it is above
                    ' iddoc1; with no other writer in between, a left id of 500 gives a right id
                    ' of 501.
                    v1 = New MySqlCommand("select max(voucher_id2)+1 from vouchers_d ", conn)
                    iddoc2 = IIf(TypeOf v1.ExecuteScalar() Is DBNull, 1, v1.ExecuteScalar())

                    strsql = ""
                    strcols = ""

                    icol = 0
                    ' vals is dropped and rebuilt from scratch for the right row; ReDim Preserve
                    ' on a Nothing array simply creates a new one.
                    vals = Nothing
                    dr = Grd_JV.Rows(i)
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "voucher_id"
                    vals(1, icol) = CInt(Txt_VoucherId.Text)
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "coa_id"
                    ' The right row is booked to the account in the Account # column, the other
                    ' side of the entry from the book account.
                    vals(1, icol) = MyConvertToDecimal(dr.Cells("Account #").Value)
                    icol += 1
                    ' For the right row, book types 1, 2 and 7 with AmountPositive 0 write only
                    ' the cheque fields and no depositslip_detail column, where the left row wrote
                    ' a blank one.
                    If (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 0 Then
                        If ChqDetail_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_dated"
                            vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                            icol += 1
                        End If
                    ElseIf (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 1 Then

                        If DepositSlip_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "depositslip_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                            icol += 1
                        End If

                        If ChqDetail_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_dated"
                            vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                            icol += 1
                        End If

                    ElseIf BookType_Id = 0 Then

                        If DepositSlip_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "depositslip_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetail_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_detail"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_dated"
                            vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                            icol += 1
                        End If

                    End If
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "narration"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "narration_audit"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "narration_urdu"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("بیانیہ").Value & "") & "'"
                    icol += 1

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "currency_id"
                    vals(1, icol) = MyConvertToDecimal(dr.Cells("Curr_Id").Value)
                    icol += 1


                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "amount"
                    ' The right row takes the plain Amount with the opposite convention to the
                    ' left row: stored as is when AmountPositive is 0 and negated when it is 1.
                    vals(1, icol) = IIf(AmountPositive = 0, amount, 0 - amount)

                    icol += 1

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "voucher_id2"
                    ' The right row carries its own id iddoc2 and, below, points to its left
                    ' partner through parent_voucherid2; Print's case 7 reads the parent row of
                    ' each copied row through this same link.
                    vals(1, icol) = iddoc2
                    icol += 1

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "seq_id"
                    vals(1, icol) = i
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "parent_voucherid2"
                    vals(1, icol) = iddoc1
                    icol += 1
                    If Rep_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "rep_id"
                        vals(1, icol) = IIf(dr.Cells("Rep_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("Rep_Id").Value))
                        icol += 1
                    End If

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "tag_id"
                    vals(1, icol) = IIf(Len(dr.Cells("Tag_Id").Value) = 0, 0, MyConvertToDecimal(dr.Cells("Tag_Id").Value))
                    icol += 1
                    If Tender_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tender_id"
                        vals(1, icol) = IIf(dr.Cells("Tender_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("Tender_Id").Value))
                        icol += 1
                    End If
                    If Project_Visible = 1 And Tender_Visible <> 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tender_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("project_id").Value)
                        icol += 1
                    End If
                    If Not (MyConvertToDecimal(AgainstTransacc_VoucherTypeId) = 0 Or AgainstTransacc_VoucherTypeId = "") Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "AgainstTransAcc_VoucherId2"
                        vals(1, icol) = IIf(dr.Cells("AgainstTransAcc_VoucherId2").Value = "", 0, MyConvertToDecimal(dr.Cells("AgainstTransAcc_VoucherId2").Value))
                        icol += 1
                    End If

                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "book_memo"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectBookMemo_Caption).Value & "") & "'"
                    icol += 1
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "coa_memo"
                    vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectAccountMemo_Caption).Value & "") & "'"
                    icol += 1
                    If ChqDetailAccountName_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "chq_name"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Acc Name").Value & "") & "'"
                        icol += 1
                    End If
                    If ChqDetailBank_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "chq_bank"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Bank Name").Value & "") & "'"
                        icol += 1
                    End If
                    If ChqDetailTID_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "chq_TID"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. TID").Value & "") & "'"
                        icol += 1
                    End If
                    ReDim Preserve vals(2, icol)
                    vals(0, icol) = "approved"
                    ' The right row also starts with Approval_defaultId, so both halves of a pair
                    ' begin with the same approval value.
                    vals(1, icol) = Approval_defaultId
                    icol += 1

                    If BalanceCol_Visible = 1 Then
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "prev_bal"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Previous Balance").Value)
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "current_bal"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Current Balance").Value)
                        icol += 1
                    End If

                    strcols = "("
                    For i1 = 0 To icol - 1
                        ' The right row's tuple and column list are built exactly as for the left
                        ' row, one insert per row.
                        strcols &= IIf(strcols = "(", "", ",") & vals(1, i1)
                    Next

                    strcols &= ")"
                    strsql = strsql & IIf(strsql = "", "", ",") & strcols
                    dr = Nothing
                    If SaveDirect_Enabled = 1 Then Grd_JV.Rows(i).Cells("Edit_Status").Value = Common.Detail_EditStatus.Original

                    If Len(strsql) > 0 Then
                        strcols = ""
                        For i2 = 0 To icol - 1
                            strcols = strcols & IIf(strcols = "", "", ",") & vals(0, i2)

                        Next
                        Dim sqlcmd2 As New MySqlCommand("insert into vouchers_d (" + strcols + ") values " + strsql, conn)
                        sqlcmd2.ExecuteNonQuery()
                    End If
                Next
                ' AddorEdit is cleared, so a second save without a new Add or Edit choice writes
                ' nothing.
                AddorEdit = ""

                ' ds_JV is filled again from sqlCmd_JV, the command Tb_Refresh_Click builds;
                ' unlike the Edit branch, the data set is not Reset first.
                da_JV.SelectCommand = sqlCmd_JV
                da_JV.Fill(ds_JV, "vouchers_m")

                ' RowPosition is set to the index of the last row in the first table of ds_JV.
                RowPosition = ds_JV.Tables(0).Rows.Count - 1
            Case "Edit"
                ' The header update rewrites display id, description, date, prefix and suffix
                ' only; voucher_id, fiscal year, company, type and owner keep their stored values.
                ' The description gets the same quote-to-backtick step as on insert.
                Dim strCmd As String() = _
                    {"update vouchers_m set display_id=", MyConvertToDecimal(Lbl_DisplayId.Text), ", description = '", _
                    MySqlHelper.EscapeString(Replace(Txt_Description.Text, "'", "`") & ""), "',dated='", MySqlDateTime(Dt_Voucher.Value), _
                    "',vno_prefix='", MySqlHelper.EscapeString(Txt_VoucherPrefix.Text), "',vno_suffix=", MyConvertToDecimal(Txt_VoucherSuffix.Text), " where voucher_id = ", CInt(Txt_VoucherId.Text)}
                ' String.Concat joins the array parts in order; the numeric parts were turned into
                ' text when the array was built.
                ExecuteQuery(String.Concat(strCmd))

                ' Each grid row is handled by its Edit_Status: Original rows are only renumbered,
                ' Inserted rows get a new pair, Edited rows update both stored rows, and Deleted
                ' rows lose both. A status matching none of these leaves the row untouched.
                For i = 0 To Grd_JV.Rows.Count - 1
                    Dim aa As Object = Grd_JV.Rows(i).Cells("Edit_Status").Value
                    If aa = Common.Detail_EditStatus.Original Then
                        ' Both halves of the pair get the row's current index as seq_id, found
                        ' through the ids in the two Id2 cells, so the stored order follows the
                        ' grid; a row now at index 2 gets seq_id 2 on both rows.
                        ExecuteQuery("update vouchers_d set seq_id=" + CInt(i).ToString + " where voucher_id2=" & MyConvertToDecimal(Grd_JV.Rows(i).Cells("Id2-left side").Value))
                        ExecuteQuery("update vouchers_d set seq_id=" + CInt(i).ToString + " where voucher_id2=" & MyConvertToDecimal(Grd_JV.Rows(i).Cells("Id2-Right side").Value))
                    ElseIf aa = Common.Detail_EditStatus.Inserted Then

                        'Save  or Grid


                        amount = MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value)

                        ' An Inserted row gets a new pair built the same way as in the Add branch,
                        ' with the left id taken from max(voucher_id2)+1.
                        Dim v1 As New MySqlCommand("select max(voucher_id2)+1 from vouchers_d ", conn)
                        iddoc1 = IIf(TypeOf v1.ExecuteScalar() Is DBNull, 1, v1.ExecuteScalar())

                        Grd_JV.Rows(i).Cells("Id2-left side").Value = iddoc1
                        Grd_JV.Rows(i).Cells("Id2-Right side").Value = iddoc2
                        Dim strsql As String, strcols As String
                        strsql = ""
                        strcols = ""
                        Dim vals(,) As String = {}
                        Dim icol As Object = 0
                        dr = Grd_JV.Rows(i)
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "voucher_id"
                        vals(1, icol) = CInt(Txt_VoucherId.Text)
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Book CoaId").Value)
                        icol += 1
                        If (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 0 Then
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                            End If
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                ' As on insert in the Add branch, this case stores
                                ' depositslip_detail as an empty string on the left row.
                                vals(1, icol) = "''"
                                icol += 1
                            End If
                        ElseIf (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 1 Then
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        ElseIf BookType_Id = 0 Then
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        End If

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration_audit"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration_urdu"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("بیانیہ").Value & "") & "'"
                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "currency_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Curr_Id").Value)
                        icol += 1


                        If TaxDeduction_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tax_Deduction"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(dr.Cells(TaxDeduction_Caption + " Deduction").Value), MyConvertToDecimal(dr.Cells(TaxDeduction_Caption + " Deduction").Value))
                            icol += 1
                        End If
                        If TaxAddition_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tax_Addition"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(dr.Cells(TaxAddition_Caption + " Addition").Value), MyConvertToDecimal(dr.Cells(TaxAddition_Caption + " Addition").Value))
                            icol += 1

                        End If
                        If TaxDeduction_Visible = 1 And TaxAddition_Visible = 0 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "amount"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxDeduction_Caption + " Deduction").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxDeduction_Caption + " Deduction").Value))
                            icol += 1


                        ElseIf TaxDeduction_Visible = 1 And TaxAddition_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "amount"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxAddition_Caption + " Addition").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxAddition_Caption + " Addition").Value))
                            icol += 1
                        ElseIf TaxDeduction_Visible = 0 And TaxAddition_Visible = 0 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "amount"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value))
                            icol += 1
                        End If

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "voucher_id2"
                        vals(1, icol) = iddoc1
                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "seq_id"
                        vals(1, icol) = i
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "parent_voucherid2"
                        vals(1, icol) = 0
                        icol += 1
                        If Rep_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "rep_id"
                            vals(1, icol) = IIf(dr.Cells("Rep_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("Rep_Id").Value))
                            icol += 1
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tag_id"
                        vals(1, icol) = IIf(Len(dr.Cells("Tag_Id").Value) = 0, 0, MyConvertToDecimal(dr.Cells("Tag_Id").Value))
                        icol += 1
                        If Tender_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = IIf(dr.Cells("tender_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("tender_Id").Value))
                            icol += 1
                        End If

                        If Project_Visible = 1 And Tender_Visible <> 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("project_id").Value)
                            icol += 1
                        End If

                        If Not (MyConvertToDecimal(AgainstTransacc_VoucherTypeId) = 0 Or AgainstTransacc_VoucherTypeId = "") Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "AgainstTransAcc_VoucherId2"
                            vals(1, icol) = IIf(dr.Cells("AgainstTransAcc_VoucherId2").Value = "", 0, MyConvertToDecimal(dr.Cells("AgainstTransAcc_VoucherId2").Value))
                            icol += 1
                        End If

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "book_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectBookMemo_Caption).Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectAccountMemo_Caption).Value & "") & "'"
                        icol += 1
                        If ChqDetailAccountName_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_name"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Acc Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailBank_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_bank"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Bank Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailTID_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_TID"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. TID").Value & "") & "'"
                            icol += 1
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "approved"
                        vals(1, icol) = Approval_defaultId
                        icol += 1
                        If BalanceCol_Visible = 1 Then


                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "prev_bal"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("Previous Balance").Value)
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "current_bal"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("Current Balance").Value)
                            icol += 1
                        End If

                        strcols = "("
                        For i1 = 0 To icol - 1
                            strcols &= IIf(strcols = "(", "", ",") & vals(1, i1)
                        Next

                        strcols &= ")"
                        strsql = strsql & IIf(strsql = "", "", ",") & strcols
                        dr = Nothing

                        If Len(strsql) > 0 Then
                            strcols = ""
                            For i2 = 0 To icol - 1
                                strcols = strcols & IIf(strcols = "", "", ",") & vals(0, i2)

                            Next
                            ' The left row of the newly inserted pair is stored before the right
                            ' row's id is read.
                            Dim sqlcmd2 As New MySqlCommand("insert into vouchers_d (" + strcols + ") values " + strsql, conn)
                            sqlcmd2.ExecuteNonQuery()
                        End If


                        v1 = New MySqlCommand("select max(voucher_id2)+1 from vouchers_d ", conn)
                        ' Read after the left insert, so the right id is above iddoc1, as in the
                        ' Add branch.
                        iddoc2 = IIf(TypeOf v1.ExecuteScalar() Is DBNull, 1, v1.ExecuteScalar())

                        strsql = ""
                        strcols = ""

                        icol = 0
                        vals = Nothing
                        dr = Grd_JV.Rows(i)
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "voucher_id"
                        vals(1, icol) = CInt(Txt_VoucherId.Text)
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Account #").Value)
                        icol += 1
                        If (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 0 Then
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        ElseIf (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 1 Then

                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If

                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If

                        ElseIf BookType_Id = 0 Then
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration_audit"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration_urdu"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("بیانیہ").Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "currency_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Curr_Id").Value)
                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "amount"
                        ' The right row again uses the plain Amount, stored as is for
                        ' AmountPositive 0 and negated for 1.
                        vals(1, icol) = IIf(AmountPositive = 0, amount, 0 - amount)
                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "voucher_id2"
                        vals(1, icol) = iddoc2
                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "seq_id"
                        vals(1, icol) = i
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "parent_voucherid2"
                        ' parent_voucherid2 links this right row to the left row just inserted.
                        vals(1, icol) = iddoc1
                        icol += 1
                        If Rep_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "rep_id"
                            vals(1, icol) = IIf(dr.Cells("Rep_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("Rep_Id").Value))
                            icol += 1
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tag_id"
                        vals(1, icol) = IIf(Len(dr.Cells("Tag_Id").Value) = 0, 0, MyConvertToDecimal(dr.Cells("Tag_Id").Value))
                        icol += 1
                        If Tender_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = IIf(dr.Cells("tender_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("tender_Id").Value))
                            icol += 1
                        End If
                        If Project_Visible = 1 And Tender_Visible <> 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("project_id").Value)
                            icol += 1
                        End If
                        If Not (MyConvertToDecimal(AgainstTransacc_VoucherTypeId) = 0 Or AgainstTransacc_VoucherTypeId = "") Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "AgainstTransAcc_VoucherId2"
                            vals(1, icol) = IIf(dr.Cells("AgainstTransAcc_VoucherId2").Value = "", 0, MyConvertToDecimal(dr.Cells("AgainstTransAcc_VoucherId2").Value))
                            icol += 1
                        End If

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "book_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectBookMemo_Caption).Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectAccountMemo_Caption).Value & "") & "'"
                        icol += 1
                        If ChqDetailAccountName_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_name"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Acc Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailBank_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_bank"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Bank Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailTID_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_TID"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. TID").Value & "") & "'"
                            icol += 1
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "approved"
                        ' The right row of a pair inserted during Edit starts with
                        ' Approval_defaultId, like every inserted row.
                        vals(1, icol) = Approval_defaultId
                        icol += 1

                        strcols = "("
                        For i1 = 0 To icol - 1
                            strcols &= IIf(strcols = "(", "", ",") & vals(1, i1)
                        Next

                        strcols &= ")"
                        strsql = strsql & IIf(strsql = "", "", ",") & strcols
                        dr = Nothing

                        If Len(strsql) > 0 Then
                            strcols = ""
                            For i2 = 0 To icol - 1
                                strcols = strcols & IIf(strcols = "", "", ",") & vals(0, i2)

                            Next
                            Dim sqlcmd2 As New MySqlCommand("insert into vouchers_d (" + strcols + ") values " + strsql, conn)
                            sqlcmd2.ExecuteNonQuery()
                        End If
                    ElseIf aa = Common.Detail_EditStatus.Edited Then
                        ' An Edited row updates its two stored rows in place, found by the
                        ' Id2-left side and Id2-Right side cells, so those cells must still hold
                        ' the ids the rows were saved with.
                        amount = MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value)




                        dr = Grd_JV.Rows(i)
                        Dim vals(,) As String = {}
                        Dim icol As Object = 0
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "voucher_id"
                        vals(1, icol) = CInt(Txt_VoucherId.Text)
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_id"
                        ' voucher_id and coa_id are rewritten, so changing the book account in the
                        ' grid moves the stored left row to the new account.
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Book CoaId").Value)
                        icol += 1
                        If (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 0 Then
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                            End If
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                ' This case blanks depositslip_detail on update too, overwriting
                                ' any stored slip number on the left row.
                                vals(1, icol) = "''"
                                icol += 1
                            End If
                        ElseIf (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 1 Then
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        ElseIf BookType_Id = 0 Then
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        End If
                        ' On update only one narration column is written: narration when
                        ' audituser_enabled is 0 and narration_audit when it is 1, so each kind of
                        ' user edits its own text and the other is kept. Any other value writes
                        ' neither.
                        If audituser_enabled = 0 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "narration"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                            icol += 1
                        ElseIf audituser_enabled = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "narration_audit"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                            icol += 1
                        End If

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration_urdu"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("بیانیہ").Value & "") & "'"
                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "currency_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Curr_Id").Value)
                        icol += 1


                        If TaxDeduction_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tax_Deduction"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(dr.Cells(TaxDeduction_Caption + " Deduction").Value), MyConvertToDecimal(dr.Cells(TaxDeduction_Caption + " Deduction").Value))
                            icol += 1
                        End If
                        If TaxAddition_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tax_Addition"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(dr.Cells(TaxAddition_Caption + " Addition").Value), MyConvertToDecimal(dr.Cells(TaxAddition_Caption + " Addition").Value))
                            icol += 1
                        End If
                        If TaxDeduction_Visible = 1 And TaxAddition_Visible = 0 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "amount"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxDeduction_Caption + " Deduction").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxDeduction_Caption + " Deduction").Value))
                            icol += 1


                        ElseIf TaxDeduction_Visible = 1 And TaxAddition_Visible = 1 Then

                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "amount"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxAddition_Caption + " Addition").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount After " + TaxAddition_Caption + " Addition").Value))
                            icol += 1
                        ElseIf TaxDeduction_Visible = 0 And TaxAddition_Visible = 0 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "amount"
                            vals(1, icol) = IIf(AmountPositive = 0, 0 - MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value), MyConvertToDecimal(Grd_JV.Rows(i).Cells("Amount").Value))
                            icol += 1

                        End If

                        ' voucher_id2, parent_voucherid2 and approved are not in the update, so
                        ' the pair link and the stored approval stay as they were; seq_id follows
                        ' the grid index.
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "seq_id"
                        vals(1, icol) = i
                        icol += 1

                        If Rep_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "rep_id"
                            vals(1, icol) = IIf(dr.Cells("Rep_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("Rep_Id").Value))
                            icol += 1
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tag_id"
                        vals(1, icol) = IIf(Len(dr.Cells("Tag_Id").Value) = 0, 0, MyConvertToDecimal(dr.Cells("Tag_Id").Value))
                        icol += 1
                        If Tender_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = IIf(dr.Cells("tender_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("tender_Id").Value))
                            icol += 1
                        End If
                        If Project_Visible = 1 And Tender_Visible <> 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("project_id").Value)
                            icol += 1
                        End If

                        If Not (MyConvertToDecimal(AgainstTransacc_VoucherTypeId) = 0 Or AgainstTransacc_VoucherTypeId = "") Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "AgainstTransAcc_VoucherId2"
                            vals(1, icol) = IIf(dr.Cells("AgainstTransAcc_VoucherId2").Value = "", 0, MyConvertToDecimal(dr.Cells("AgainstTransAcc_VoucherId2").Value))
                            icol += 1
                        End If

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "book_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectBookMemo_Caption).Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectAccountMemo_Caption).Value & "") & "'"
                        icol += 1
                        If ChqDetailAccountName_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_name"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Acc Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailBank_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_bank"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Bank Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailTID_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_TID"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. TID").Value & "") & "'"
                            icol += 1
                        End If

                        ' Balances are rewritten from the grid only when the balance column is
                        ' shown; otherwise the stored values stay.
                        If BalanceCol_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "prev_bal"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("Previous Balance").Value)
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "current_bal"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("Current Balance").Value)
                            icol += 1
                        End If
                        Dim strsql As String = ""

                        ' The update is built as name=value pairs joined by commas; names
                        ' voucher_id and coa_id with values 42 and 101 give
                        ' voucher_id=42,coa_id=101.
                        For i1 = 0 To icol - 1
                            strsql &= IIf(strsql = "", "", ",") & vals(0, i1) & "=" & vals(1, i1)
                        Next
                        ' The left row is found by the id held in the grid's Id2-left side cell.
                        ExecuteQuery("update vouchers_d set " + strsql + " where voucher_id2=" & MyConvertToDecimal(Grd_JV.Rows(i).Cells("Id2-left side").Value))
                        ' vals is dropped and refilled for the right row, while dr still points at
                        ' the same grid row.
                        vals = Nothing
                        icol = 0
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "voucher_id"
                        vals(1, icol) = CInt(Txt_VoucherId.Text)
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_id"
                        ' The right row is rewritten to the account now in Account #.
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Account #").Value)
                        icol += 1
                        If (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 0 Then
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                            End If
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "''"
                                icol += 1
                            End If
                        ElseIf (BookType_Id = 1 Or BookType_Id = 2 Or BookType_Id = 7) And AmountPositive = 1 Then
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        ElseIf BookType_Id = 0 Then
                            If DepositSlip_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "depositslip_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Deposit Slip No.").Value & "") & "'"
                                icol += 1
                            End If
                            If ChqDetail_Visible = 1 Then
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_detail"
                                vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. No.").Value & "") & "'"
                                icol += 1
                                ReDim Preserve vals(2, icol)
                                vals(0, icol) = "chq_dated"
                                vals(1, icol) = "'" & MySqlDateTime(dr.Cells("Chq. Dated").Value) & "'"
                                icol += 1
                            End If
                        End If
                        ' The same audit rule chooses the narration column for the right row.
                        If audituser_enabled = 0 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "narration"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                            icol += 1
                        ElseIf audituser_enabled = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "narration_audit"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Narration").Value & "") & "'"
                            icol += 1
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "narration_urdu"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("بیانیہ").Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "currency_id"
                        vals(1, icol) = MyConvertToDecimal(dr.Cells("Curr_Id").Value)
                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "amount"
                        ' The right row's amount is the plain Amount read at the start of this
                        ' branch, with the sign set by AmountPositive as on insert.
                        vals(1, icol) = IIf(AmountPositive = 0, amount, 0 - amount)

                        icol += 1

                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "seq_id"
                        vals(1, icol) = i
                        icol += 1
                        If Rep_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "rep_id"
                            vals(1, icol) = IIf(dr.Cells("Rep_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("Rep_Id").Value))
                            icol += 1
                        End If
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "tag_id"
                        vals(1, icol) = IIf(Len(dr.Cells("Tag_Id").Value) = 0, 0, MyConvertToDecimal(dr.Cells("Tag_Id").Value))
                        icol += 1
                        If Tender_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = IIf(dr.Cells("tender_Id").Value = "", 0, MyConvertToDecimal(dr.Cells("tender_Id").Value))
                            icol += 1
                        End If
                        If Project_Visible = 1 And Tender_Visible <> 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "tender_id"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("project_id").Value)
                            icol += 1
                        End If
                        If Not (MyConvertToDecimal(AgainstTransacc_VoucherTypeId) = 0 Or AgainstTransacc_VoucherTypeId = "") Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "AgainstTransAcc_VoucherId2"
                            vals(1, icol) = IIf(dr.Cells("AgainstTransAcc_VoucherId2").Value = "", 0, MyConvertToDecimal(dr.Cells("AgainstTransAcc_VoucherId2").Value))
                            icol += 1
                        End If


                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "book_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectBookMemo_Caption).Value & "") & "'"
                        icol += 1
                        ReDim Preserve vals(2, icol)
                        vals(0, icol) = "coa_memo"
                        vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells(SelectAccountMemo_Caption).Value & "") & "'"
                        icol += 1
                        If ChqDetailAccountName_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_name"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Acc Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailBank_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_bank"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. Bank Name").Value & "") & "'"
                            icol += 1
                        End If
                        If ChqDetailTID_Visible = 1 Then
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "chq_TID"
                            vals(1, icol) = "'" & MySqlHelper.EscapeString(dr.Cells("Chq. TID").Value & "") & "'"
                            icol += 1
                        End If
                        If BalanceCol_Visible = 1 Then


                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "prev_bal"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("Previous Balance").Value)
                            icol += 1
                            ReDim Preserve vals(2, icol)
                            vals(0, icol) = "current_bal"
                            vals(1, icol) = MyConvertToDecimal(dr.Cells("Current Balance").Value)
                            icol += 1
                        End If
                        ' strsql is cleared before the right row's name=value list is built.
                        strsql = ""

                        For i1 = 0 To icol - 1
                            strsql &= IIf(strsql = "", "", ",") & vals(0, i1) & "=" & vals(1, i1)
                        Next
                        ' The right row is found by the id held in the grid's Id2-Right side cell.
                        ExecuteQuery("update vouchers_d set " + strsql + " where voucher_id2=" & MyConvertToDecimal(Grd_JV.Rows(i).Cells("Id2-Right side").Value))
                        dr = Nothing
                    ElseIf aa = Common.Detail_EditStatus.Deleted Then
                        ' Both rows of a deleted pair are removed by voucher_id2; a DBNull id cell
                        ' is replaced by 0 in the statement before it runs.
                        Dim sqlCmd31 As New MySqlCommand("delete from vouchers_d where voucher_id2=" & IIf(IsDBNull(Grd_JV.Rows(i).Cells("Id2-left side").Value), 0, MyConvertToDecimal(Grd_JV.Rows(i).Cells("Id2-left side").Value)), conn)
                        sqlCmd31.ExecuteNonQuery()
                        Dim sqlCmd32 As New MySqlCommand("delete from vouchers_d where voucher_id2=" & IIf(IsDBNull(Grd_JV.Rows(i).Cells("Id2-Right side").Value), 0, MyConvertToDecimal(Grd_JV.Rows(i).Cells("Id2-Right side").Value)), conn)
                        sqlCmd32.ExecuteNonQuery()
                    End If
                Next
                ' AddorEdit is cleared here too, so the next save writes nothing until a new Add
                ' or Edit begins.
                AddorEdit = ""
                ' Unlike Add, the Edit branch resets ds_JV before filling, so vouchers_m
                ' afterwards holds only the rows sqlCmd_JV returns now.
                ds_JV.Reset()
                da_JV.SelectCommand = sqlCmd_JV
                da_JV.Fill(ds_JV, "vouchers_m")
            ' Any other AddorEdit value writes nothing but still reaches the reload and lock
            ' below.
            Case Else
        End Select
        ' The voucher is reloaded through Fill_All, the same call Grd_Results_DoubleClick uses to
        ' open a voucher; CLng needs the id box to hold a number.
        Fill_All(CLng(Txt_VoucherId.Text), 0, 0, 0)
        ' Every path that reaches the end of the method, including Case Else, passes "lock" to
        ' SetRecordStatus.
        SetRecordStatus("lock")
    End Sub

End Class
