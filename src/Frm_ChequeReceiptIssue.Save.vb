' Saves a cheque receipt/issue voucher as one master row in ChequeReceiveIssue_M and one detail
' row per grid line in chequereceiveissue_d, all through the shared connection conn.
' save_SaleReceipt first checks the header controls and that the voucher date falls inside the
' fiscal year chosen in Cmb_FiscalYear. It then branches on the form-level AddorEdit flag. "Add"
' allocates fresh ids and inserts the master and every grid row; "Edit" updates the master and
' applies each grid row according to the status value in its last cell. Both paths reload
' ds_SaleReceipt through da_SaleReceipt and sqlCmd_SaleReceipt, then Fill_All,
' SetRecordStatus("lock") and clearing AddorEdit finish the save.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_ChequeReceiptIssue
    Inherits System.Windows.Forms.Form

    Private Sub save_SaleReceipt()

        ' Any missing header value ends the save silently, with no message. Txt_Id and
        ' Txt_DisplayId must already hold a value even in Add mode, although they are overwritten
        ' there. A display id of "0" or "abc" stops here. Or evaluates every operand, which is
        ' harmless because each test is a plain read.
        If Txt_Id.Text = "" Or SlcMultiCombo_Customer.MyId = "" _
            Or (Not IsNumeric(Cmb_LetterHead.SelectedValue)) _
            Or (Not IsNumeric(Txt_DisplayId.Text)) _
            Or MyConvertToDecimal(Txt_DisplayId.Text) = 0 Then
            Exit Sub
        End If
        ' A combo with nothing selected has a non-numeric SelectedValue, so middleman and
        ' representative must both be chosen before anything is written.
        If (Not IsNumeric(Cmb_Middleman.SelectedValue)) Or (Not IsNumeric(Cmb_Representative.SelectedValue)) Then
            Exit Sub
        End If
        ' Left untyped, so both hold whatever object ExecuteScalar returns, and the comparison
        ' below is late-bound.
        Dim FinancialYearStart, FinancialYearEnd
        ' Two separate queries read the start and end bounds of the fiscal year currently selected
        ' in Cmb_FiscalYear.
        Dim mc As New MySqlCommand("select dt_from from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
        mc.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        FinancialYearStart = mc.ExecuteScalar
        mc = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
        mc.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        FinancialYearEnd = mc.ExecuteScalar
        ' Only the date part of the picker is compared, and both bounds are inclusive. A voucher
        ' dated exactly on dt_to passes; one a day later is rejected and the picker gets focus.
        If Dt_SaleReceipt.Value.Date < FinancialYearStart Or Dt_SaleReceipt.Value.Date > FinancialYearEnd Then
            MsgBox("Date is out of selected Fiscal Year", MsgBoxStyle.Critical)
            Dt_SaleReceipt.Focus()
            Exit Sub
        End If
        ' Any value of AddorEdit other than "Add" or "Edit" skips both branches but still runs the
        ' refresh and lock at the end.
        Select Case AddorEdit
            Case "Add"
                ' The master id is allocated over the whole table with no filter.
                Txt_Id.Text = NextAvailableID("ChequeReceiveIssue_M", "ChequeReceiveIssueM_id", "")
                ' The display id is numbered within the combination of letterhead, fiscal year,
                ' company and voucher type, so two such combinations can reuse the same display
                ' number.
                Txt_DisplayId.Text = NextAvailableID("ChequeReceiveIssue_M", "Display_Id", "where letterhead_id=" & Cmb_LetterHead.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and companies_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)

                ' The voucher type is spliced in from Me.Tag as literal SQL text, not as a
                ' parameter, so Tag must hold something that reads as a valid SQL value.
                Dim cmd As New MySqlCommand("insert into ChequeReceiveIssue_M (ChequeReceiveIssueM_id,VoucherType_Id,LetterHead_Id,Display_Id,dated,ref_no,customer_id,middleman_id,rep_id,fiscalyear_id,companies_id,Owner_Id,currency_id" & _
                                         ") values (@ChequeReceiveIssueM_id,(" & Me.Tag & "),@LetterHead_Id,@Display_Id,@dated,@ref_no,@customer_id" _
                                             & ",@middleman_id,@rep_id,@fiscalyear_id,@companies_id,@Owner_Id,@currency_id)", conn)
                cmd.Parameters.AddWithValue("@ChequeReceiveIssueM_id", Txt_Id.Text)
                cmd.Parameters.AddWithValue("@LetterHead_Id", Cmb_LetterHead.SelectedValue)
                cmd.Parameters.AddWithValue("@Display_Id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.Parameters.AddWithValue("@dated", MySqlDateTime(Dt_SaleReceipt.Value))
                ' Apostrophes in the reference are stored as backticks, so a saved ref_no never
                ' contains one.
                cmd.Parameters.AddWithValue("@ref_no", Replace(Txt_Ref.Text, "'", "`"))
                cmd.Parameters.AddWithValue("@customer_id", SlcMultiCombo_Customer.MyId)
                cmd.Parameters.AddWithValue("@middleman_id", Cmb_Middleman.SelectedValue)
                cmd.Parameters.AddWithValue("@rep_id", Cmb_Representative.SelectedValue)
                cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
                cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
                ' Owner_Id is written only here; the Edit update leaves it unchanged.
                cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
                cmd.Parameters.AddWithValue("@currency_id", Cmb_Currency.SelectedValue)
                cmd.ExecuteNonQuery()
                Dim NewId As Integer
                ' In Add mode every grid row is inserted whatever its status cell says. Each row
                ' gets a new detail id, which is written back into cell 0 so the grid matches the
                ' stored row.
                For i As Integer = 0 To Grd_SaleReceipt.Rows.Count - 1
                    NewId = NextAvailableID("chequereceiveissue_d", "ChequeReceiveIssueD_id", "")
                    Grd_SaleReceipt.Rows(i).Cells(0).Value = NewId
                    With Grd_SaleReceipt.Rows(i)
                        ' Row 0 of arr holds column names and row 1 the matching values, in
                        ' columns 0 to 12; the array's extra row and column stay unused. Grid
                        ' cells 6, 9 and 11 are not read. Every value is held as a string, and the
                        ' & "" turns an empty cell into an empty string.
                        Dim arr(2, 13) As String
                        arr(0, 0) = "ChequeReceiveIssueD_id"
                        arr(1, 0) = .Cells(0).Value
                        arr(0, 1) = "ChequeReceiveIssueM_id"
                        arr(1, 1) = Txt_Id.Text
                        arr(0, 2) = "ChqBankCoa_Id"
                        arr(1, 2) = MyConvertToDecimal(.Cells(5).Value)
                        arr(0, 3) = "Chq_Detail"
                        arr(1, 3) = .Cells(7).Value & ""
                        arr(0, 4) = "Chq_Dated"
                        arr(1, 4) = MySqlDateTime(.Cells(4).Value)
                        arr(0, 5) = "Chq_Amount"
                        arr(1, 5) = MyConvertToDecimal(.Cells(1).Value)
                        arr(0, 6) = "Discount"
                        arr(1, 6) = MyConvertToDecimal(.Cells(2).Value)
                        arr(0, 7) = "Tax"
                        arr(1, 7) = MyConvertToDecimal(.Cells(3).Value)
                        arr(0, 8) = "ClearingStatus_Id"
                        arr(1, 8) = .Cells(8).Value
                        arr(0, 9) = "Clearing_CoaId"
                        arr(1, 9) = .Cells(10).Value
                        arr(0, 10) = "Clearing_Dated"
                        arr(1, 10) = MySqlDateTime(.Cells(12).Value)
                        arr(0, 11) = "remarks"
                        arr(1, 11) = .Cells(13).Value & ""
                        arr(0, 12) = "seq"
                        ' seq records the row's zero-based grid position, which keeps the
                        ' on-screen order.
                        arr(1, 12) = i
                        Dim fld As String = ""
                        Dim fldval As String = ""
                        ' For the first two entries this builds
                        ' "ChequeReceiveIssueD_id,ChequeReceiveIssueM_id" and
                        ' "@ChequeReceiveIssueD_id,@ChequeReceiveIssueM_id". Parameter names equal
                        ' column names, so the binding loop below can reuse arr(0, counter).
                        For counter As Integer = 0 To 12
                            fld = fld & IIf(fld = "", "", ",") & arr(0, counter)
                            fldval = fldval & IIf(fldval = "", "", ",") & "@" & arr(0, counter)
                        Next

                        Dim cmd1 As New MySqlCommand("insert into chequereceiveissue_d (" & fld & ") values (" & fldval & ")", conn)
                        For counter As Integer = 0 To 12
                            cmd1.Parameters.AddWithValue("@" & arr(0, counter), arr(1, counter))
                        Next
                        ' Each statement runs on its own, so if a later row throws, the master and
                        ' the earlier detail rows stay written.
                        cmd1.ExecuteNonQuery()
                    End With
                Next
                ' The dataset is cleared and refilled from sqlCmd_SaleReceipt. RowPosition is then
                ' set to the last loaded row, and Fill_All later receives that position.
                AddorEdit = ""
                ds_SaleReceipt.Reset()
                da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
                da_SaleReceipt.Fill(ds_SaleReceipt, "chequereceiveissue_m")
                RowPosition = ds_SaleReceipt.Tables(0).Rows.Count - 1
            Case "Edit"
                ' Every header field except Owner_Id and the master id itself is rewritten from
                ' the controls.
                Dim cmd As New MySqlCommand("update chequereceiveissue_m set vouchertype_id=" & Me.Tag & _
                                                                             ", letterhead_id=@letterhead_id" & _
                                                                             ", display_id=@display_id" & _
                                                                             ",dated=@dated" & _
                                                                             ",ref_no=@ref_no, Customer_id=@Customer_id" _
                                                                             & ",middleman_id=@middleman_id" _
                                                                             & ",rep_id=@rep_id" _
                                                                             & ",companies_id=@companies_id" _
                                                                             & ",fiscalyear_id=@fiscalyear_id" _
                                                                             & ",currency_id=@currency_id" _
                                                                             & " where ChequeReceiveIssueM_id = @ChequeReceiveIssueM_id", conn)
                cmd.Parameters.AddWithValue("@letterhead_id", Cmb_LetterHead.SelectedValue)
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.Parameters.AddWithValue("@dated", MySqlDateTime(Dt_SaleReceipt.Value))
                cmd.Parameters.AddWithValue("@ref_no", Replace(Txt_Ref.Text, "'", "`"))
                cmd.Parameters.AddWithValue("@Customer_id", SlcMultiCombo_Customer.MyId)
                cmd.Parameters.AddWithValue("@middleman_id", Cmb_Middleman.SelectedValue)
                cmd.Parameters.AddWithValue("@rep_id", Cmb_Representative.SelectedValue)
                cmd.Parameters.AddWithValue("@companies_id", Cmb_Company.SelectedValue)
                cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
                cmd.Parameters.AddWithValue("@currency_id", Cmb_Currency.SelectedValue)
                cmd.Parameters.AddWithValue("@ChequeReceiveIssueM_id", Txt_Id.Text)


                cmd.ExecuteNonQuery()
                For i As Integer = 0 To Grd_SaleReceipt.Rows.Count - 1
                    ' The last grid column holds the row status. A row marked Edited whose id cell
                    ' converts below 1 has no stored row yet, so it is re-flagged Inserted and
                    ' handled by the insert case below.
                    If Grd_SaleReceipt.Rows(i).Cells(Grd_SaleReceipt.ColumnCount - 1).Value = Detail_EditStatus.Edited And MyConvertToDecimal(Grd_SaleReceipt.Rows(i).Cells(0).Value) < 1 Then
                        Grd_SaleReceipt.Rows(i).Cells(Grd_SaleReceipt.ColumnCount - 1).Value = Detail_EditStatus.Inserted
                    End If
                    Select Case Grd_SaleReceipt.Rows(i).Cells(Grd_SaleReceipt.ColumnCount - 1).Value
                        ' Unchanged rows only get seq rewritten, so order survives inserts and
                        ' deletes elsewhere. Deleted rows still use up an index. For rows
                        ' Original, Deleted, Original, the two kept rows get seq 0 and 2.
                        Case Detail_EditStatus.Original
                            Dim cmd1 As New MySqlCommand("update chequereceiveissue_d set seq=@seq" &
                                                " where ChequeReceiveIssueD_id=@ChequeReceiveIssueD_id", conn)
                            cmd1.Parameters.AddWithValue("@seq", i)
                            cmd1.Parameters.AddWithValue("@ChequeReceiveIssueD_id", Grd_SaleReceipt.Rows(i).Cells(0).Value)
                            cmd1.ExecuteNonQuery()
                        ' This follows the same id allocation and column mapping as the Add path,
                        ' so a change to one mapping must be made in all three copies.
                        Case Detail_EditStatus.Inserted
                            Dim NewId As Integer
                            NewId = NextAvailableID("chequereceiveissue_d", "ChequeReceiveIssueD_id", "")
                            Grd_SaleReceipt.Rows(i).Cells(0).Value = NewId
                            With Grd_SaleReceipt.Rows(i)
                                Dim arr(2, 13) As String
                                arr(0, 0) = "ChequeReceiveIssueD_id"
                                arr(1, 0) = .Cells(0).Value
                                arr(0, 1) = "ChequeReceiveIssueM_id"
                                arr(1, 1) = Txt_Id.Text
                                arr(0, 2) = "ChqBankCoa_Id"
                                arr(1, 2) = MyConvertToDecimal(.Cells(5).Value)
                                arr(0, 3) = "Chq_Detail"
                                arr(1, 3) = .Cells(7).Value & ""
                                arr(0, 4) = "Chq_Dated"
                                arr(1, 4) = MySqlDateTime(.Cells(4).Value)
                                arr(0, 5) = "Chq_Amount"
                                arr(1, 5) = MyConvertToDecimal(.Cells(1).Value)
                                arr(0, 6) = "Discount"
                                arr(1, 6) = MyConvertToDecimal(.Cells(2).Value)
                                arr(0, 7) = "Tax"
                                arr(1, 7) = MyConvertToDecimal(.Cells(3).Value)
                                arr(0, 8) = "ClearingStatus_Id"
                                arr(1, 8) = .Cells(8).Value
                                arr(0, 9) = "Clearing_CoaId"
                                arr(1, 9) = .Cells(10).Value
                                arr(0, 10) = "Clearing_Dated"
                                arr(1, 10) = MySqlDateTime(.Cells(12).Value)
                                arr(0, 11) = "remarks"
                                arr(1, 11) = .Cells(13).Value & ""
                                arr(0, 12) = "seq"
                                arr(1, 12) = i
                                Dim fld As String = ""
                                Dim fldval As String = ""
                                For counter As Integer = 0 To 12
                                    fld = fld & IIf(fld = "", "", ",") & arr(0, counter)
                                    fldval = fldval & IIf(fldval = "", "", ",") & "@" & arr(0, counter)
                                Next

                                Dim cmd1 As New MySqlCommand("insert into chequereceiveissue_d (" & fld & ") values (" & fldval & ")", conn)
                                For counter As Integer = 0 To 12
                                    cmd1.Parameters.AddWithValue("@" & arr(0, counter), arr(1, counter))
                                Next
                                cmd1.ExecuteNonQuery()
                            End With
                        ' The update rewrites all 13 columns, including the id, which is set to
                        ' its own current value.
                        Case Detail_EditStatus.Edited
                            With Grd_SaleReceipt.Rows(i)
                                Dim arr(2, 13) As String
                                arr(0, 0) = "ChequeReceiveIssueD_id"
                                arr(1, 0) = .Cells(0).Value
                                arr(0, 1) = "ChequeReceiveIssueM_id"
                                arr(1, 1) = Txt_Id.Text
                                arr(0, 2) = "ChqBankCoa_Id"
                                arr(1, 2) = MyConvertToDecimal(.Cells(5).Value)
                                arr(0, 3) = "Chq_Detail"
                                arr(1, 3) = .Cells(7).Value & ""
                                arr(0, 4) = "Chq_Dated"
                                arr(1, 4) = MySqlDateTime(.Cells(4).Value)
                                arr(0, 5) = "Chq_Amount"
                                arr(1, 5) = MyConvertToDecimal(.Cells(1).Value)
                                arr(0, 6) = "Discount"
                                arr(1, 6) = MyConvertToDecimal(.Cells(2).Value)
                                arr(0, 7) = "Tax"
                                arr(1, 7) = MyConvertToDecimal(.Cells(3).Value)
                                arr(0, 8) = "ClearingStatus_Id"
                                arr(1, 8) = .Cells(8).Value
                                arr(0, 9) = "Clearing_CoaId"
                                arr(1, 9) = .Cells(10).Value
                                arr(0, 10) = "Clearing_Dated"
                                arr(1, 10) = MySqlDateTime(.Cells(12).Value)
                                arr(0, 11) = "remarks"
                                arr(1, 11) = .Cells(13).Value & ""
                                arr(0, 12) = "seq"
                                arr(1, 12) = i
                                Dim fld As String = ""
                                For counter As Integer = 0 To 12
                                    ' This builds
                                    ' "ChequeReceiveIssueD_id=@ChequeReceiveIssueD_id,ChequeReceiveIssueM_id=@ChequeReceiveIssueM_id,..."
                                    ' for all 13 columns.
                                    fld = fld & IIf(fld = "", "", ",") & arr(0, counter) & "=@" & arr(0, counter)
                                Next

                                ' The WHERE clause uses a separately named parameter so it does
                                ' not collide with @ChequeReceiveIssueD_id from the SET list.
                                Dim cmd1 As New MySqlCommand("update chequereceiveissue_d set " & fld & " where ChequeReceiveIssueD_id=@Where_ChequeReceiveIssueD_id", conn)
                                For counter As Integer = 0 To 12
                                    cmd1.Parameters.AddWithValue("@" & arr(0, counter), arr(1, counter))
                                Next
                                cmd1.Parameters.AddWithValue("@Where_ChequeReceiveIssueD_id", Grd_SaleReceipt.Rows(i).Cells(0).Value)
                                cmd1.ExecuteNonQuery()
                            End With
                        ' Rows flagged Deleted are removed by their id. A status matching none of
                        ' the four cases is skipped without any write.
                        Case Detail_EditStatus.Deleted
                            Dim cmd1 As New MySqlCommand("delete from chequereceiveissue_d where ChequeReceiveIssueD_id=@ChequeReceiveIssueD_id", conn)
                            cmd1.Parameters.AddWithValue("@ChequeReceiveIssueD_id", Grd_SaleReceipt.Rows(i).Cells(0).Value)
                            cmd1.ExecuteNonQuery()
                    End Select
                Next
                ' The Edit path leaves RowPosition unchanged, so Fill_All reopens at the position
                ' held before the save.
                AddorEdit = ""
                ds_SaleReceipt.Reset()
                da_SaleReceipt.SelectCommand = sqlCmd_SaleReceipt
                da_SaleReceipt.Fill(ds_SaleReceipt, "chequereceiveissue_m")
        End Select

        ' This runs after either branch: the form is redrawn at RowPosition, locked, and the mode
        ' flag is cleared again.
        Fill_All(RowPosition)
        SetRecordStatus("lock")
        AddorEdit = ""
    End Sub

End Class
