' Saves the candidate shown on this form into oep_candidates, inserting a new row or updating the
' current one depending on the form-level AddorEdit flag. When the candidate is a direct
' passenger, it first creates or renames a ledger account in coa under LedgerAccHead_CoaId. The
' new account id goes into Candidate_CoaId, which the candidate row then references. Both paths
' collect every column into one array of name, SQL value and parameter text, then join it into a
' single statement with dates and numbers written inline and text fields bound as @parameters.
' After a successful save both paths clear AddorEdit, refresh the form and lock it.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports iGreen.Controls.uControls.uLabelX

Partial Public Class Frm_CandidatesEmployees
    Inherits Form

    ''' <summary>
    ''' The event args are only passed on to Tb_Refresh_Click after the save. Nothing is written
    ''' unless the record passes both checks below and AddorEdit is "Add" or "Edit".
    ''' </summary>
    Private Sub save_saletax(ByVal e As System.EventArgs)

        ' Silent guard: an empty Txt_Id, a display id that is not a positive number, or a
        ' non-numeric agent selection ends the save with no message. VB Or evaluates every
        ' operand, and the agent check applies even when Rb_DirectPassenger is checked.
        If Txt_Id.Text = "" Or Not IsNumeric(Txt_DisplayId.Text) Or Val(Txt_DisplayId.Text) = 0 Or Not IsNumeric(Cmb_Agents.SelectedValue) Then Exit Sub

        ' Passport number, CNIC and name are the only fields that must be filled; they are also
        ' the fields the ledger account name is built from.
        If Txt_CandidatePassportNo.Text = "" Or Txt_CandidateCNIC.Text = "" Or Txt_CandidateName.Text = "" Then
            MsgBox("Invalid Data", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' After any successful save AddorEdit becomes "", so calling this again without
        ' re-entering Add or Edit mode matches no case and does nothing.
        Select Case AddorEdit
            Case "Add"

                ' Whatever ids the form showed before are replaced here, so the saved ids are the
                ' ones NextAvailableID returns at save time, not the ones shown when Add was
                ' pressed.
                Txt_Id.Text = NextAvailableID("oep_candidates", "candidate_Id", "")
                ' The where clause limits the display number lookup to the chosen fiscal year,
                ' company and the voucher type held in Me.Tag, so display ids run separately for
                ' each such combination.
                Txt_DisplayId.Text = NextAvailableID("oep_candidates", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)

                ' The transaction is opened after both ids are taken, so the id lookups above are
                ' not part of it; it covers the coa insert and the candidate insert.
                Dim AddTrans As MySqlTransaction = conn.BeginTransaction()
                Try
                ' Only direct passengers get their own ledger account; for an agent,
                ' Candidate_CoaId keeps whatever value the form already held and that value is
                ' written to the row.
                If Rb_DirectPassenger.Checked Then
                    Dim Cmd As MySqlCommand

                    Dim CoaTypeId As Integer
                    ' The new account copies its coa type from the ledger head it is placed under.
                    Cmd = New MySqlCommand("select coatype_id from coa where coa_id=" & LedgerAccHead_CoaId, conn)
                    CoaTypeId = Cmd.ExecuteScalar

                    Dim PmtVoucherNextCoaId As Long = NextAvailableID("Coa", "coa_id", "")

                    Dim VoucherTypeId As Integer = 0
                    ' Voucher type also comes from the head account and stays 0 when the head has
                    ' no row in coa.
                    Dim Ds As DataSet = MyDataSet("select vouchertype_id from coa where coa_id=" & LedgerAccHead_CoaId, "coa")
                    If Ds.Tables(0).Rows.Count > 0 Then VoucherTypeId = Ds.Tables(0).Rows(0).Item(0)

                    ' Opens the account as postable with an opening amount of 0 dated today, under
                    ' LedgerAccHead_CoaId. Ids and dates are inlined, and only the name is a
                    ' parameter.
                    Cmd = New MySqlCommand("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable,head_coaId,coatype_Id,open_date,open_amount,Owner_Id)" & _
                            " values (" & VoucherTypeId & "," & Cmb_FiscalYear.SelectedValue & "," & Cmb_Company.SelectedValue & "," & PmtVoucherNextCoaId & ",@coa_name,1," & LedgerAccHead_CoaId & "," & Val(CoaTypeId) & ",'" & MySqlDateTime(Today) & "',0," & CurrentUser_Id & ")", conn)
                    ' The account name is "name-passport" with apostrophes turned into backticks,
                    ' e.g. O'Neil and AB123 give O`Neil-AB123. Edit builds the same name so the
                    ' two stay in step.
                    Cmd.Parameters.AddWithValue("@coa_name", Replace(Txt_CandidateName.Text, "'", "`") & "-" & Replace(Txt_CandidatePassportNo.Text, "'", "`"))
                    Cmd.ExecuteNonQuery()
                    ' Stored on the form so the candidate row built below, and later edits, point
                    ' at this account.
                    Candidate_CoaId = PmtVoucherNextCoaId
                End If

                Dim Ins_Fields As String = ""
                Dim Ins_Values As String = ""

                Dim q As Integer
                Dim str As String
                q = 0
                ' Each entry is one column: index 0 is the column name, 1 is the SQL text put in
                ' the statement (a literal or an @placeholder), and 2 is the parameter value,
                ' filled only for placeholder entries. ReDim Preserve can resize only the last
                ' dimension, which is why entries grow along the second index.
                Dim TmpStr(,) As String

                ' Each block grows the array by one entry at index q and then bumps q, so after
                ' the last block q equals the number of columns.
                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "candidate_Id"
                TmpStr(1, q) = Txt_Id.Text
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Vouchertype_Id"
                ' Me.Tag is the voucher type id, the same value used to scope Display_Id above.
                TmpStr(1, q) = Me.Tag
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Owner_Id"
                TmpStr(1, q) = CurrentUser_Id
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Display_Id"
                TmpStr(1, q) = Txt_DisplayId.Text
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Company_Id"
                TmpStr(1, q) = Cmb_Company.SelectedValue
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FiscalYear_Id"
                TmpStr(1, q) = Cmb_FiscalYear.SelectedValue
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "EntryDate"
                ' Dates are inlined as quoted MySqlDateTime text rather than bound as parameters.
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_EntryDate.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateName"
                ' The placeholder reuses the column name, e.g. "@CandidateName", which is the name
                ' the parameter loop below binds.
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateCNIC"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateCNIC.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FatherName"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_FatherName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FatherCNIC"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_FatherCNIC.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateAddress"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateAddress.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidatePassportNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportPlaceOfIssue"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidatePassportPlaceOfIssue.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportDateOfIssue"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_CandidatePassportDateOfIssue.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportExpiryDate"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_CandidatePassportDateOfExpiry.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateDOB"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_CandidateDOB.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePlaceOfBirth"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidatePlaceOfBirth.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateDomicile"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateDomicile.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateMaritalStatus"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateMaritalStatus.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinName"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinCNIC"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinCNIC.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinAddress"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinAddress.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinRelation"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinRelation.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Qualification"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_Qualification.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "BankAccountTitle"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_BankAccountTitle.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "BankAccountNumber"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_BankAccountNumber.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "BankName"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_BankAccountName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Permission_Id"
                ' Val turns an empty or non-numeric MyId into 0, so the column always gets a
                ' number.
                TmpStr(1, q) = Val(SlcMultiCombo_Permission.MyId)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FSC_RegNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_FSCregNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FSC_RegDate"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_FSCregDate.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "DirectPassengerOrAgent_Id"
                ' Stored as a code: 1 for a direct passenger, 2 otherwise.
                TmpStr(1, q) = IIf(Rb_DirectPassenger.Checked, 1, 2)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Agent_Id"
                ' The agent id is kept only when Rb_Agent is checked; a direct passenger is saved
                ' with Agent_Id 0.
                TmpStr(1, q) = IIf(Rb_Agent.Checked, Cmb_Agents.SelectedValue, 0)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "OEPServiceCharges"
                TmpStr(1, q) = MyConvertToDecimal(Txt_OEPServiceCharges.Text)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "OEPregDate"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_OEPregDate.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "IdNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_IdNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "TashiraNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_TashiraNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "EVisaNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_EVisaNo.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Embassy_Id"
                ' Combo selections are inlined as raw text with no quotes, so they are expected to
                ' be numeric ids.
                TmpStr(1, q) = Cmb_Embassy.SelectedValue
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "candidate_trade_category"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Cmb_TradeAppliedFor.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Sponsor"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_Sponsor.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "kafeel"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(txt_Kafeel.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "caseStatus_id"
                TmpStr(1, q) = Cmb_CaseStatus.SelectedValue
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Candidate_CoaId"
                ' Last entry ties the candidate to the ledger account set above (or to the value
                ' already on the form for an agent).
                TmpStr(1, q) = Candidate_CoaId
                q = q + 1

                ' Builds one value tuple, e.g. entries 12, 7 and @CandidateName give
                ' "(12,7,@CandidateName)". The check against "(" keeps a comma from going before
                ' the first value.
                str = "("
                For i = 0 To q - 1
                    str = str & IIf(str = "(", "", ",") & TmpStr(1, i)
                Next
                str = str & ")"
                Ins_Values = Ins_Values & IIf(Ins_Values = "", "", ",") & str

                ' Ins_Values holds at least "()" at this point, so this block runs on every Add.
                If Len(Ins_Values) > 0 Then
                    For i = 0 To q - 1
                        ' Field names are joined over the same 0 to q-1 range as the values, so
                        ' column n lines up with value n.
                        Ins_Fields = Ins_Fields & IIf(Ins_Fields = "", "", ",") & TmpStr(0, i)
                    Next
                    ' Produces insert into oep_candidates (candidate_Id,Vouchertype_Id,...) values
                    ' (...) as one row.
                    Dim cmd As MySqlCommand = New MySqlCommand("insert into oep_candidates (" & Ins_Fields & ") values " & Ins_Values, conn)
                    For i = 0 To q - 1
                        ' Only the "@" entries get a parameter; an empty text (Replace gives
                        ' Nothing for "") is sent as "".
                        If CStr(TmpStr(1, i)).StartsWith("@") Then cmd.Parameters.AddWithValue("@" & TmpStr(0, i), If(TmpStr(2, i), ""))
                    Next
                    cmd.ExecuteNonQuery()
                End If
                ' Commits the coa account and the candidate row together, so a direct passenger is
                ' not left with an account and no candidate.
                AddTrans.Commit()
                Catch
                ' On any failure both inserts are rolled back and the error goes to the caller.
                ' The UI steps below are then skipped, so the form stays in Add mode with the new
                ' ids already in its text boxes.
                AddTrans.Rollback()
                Throw
                End Try

                AddorEdit = ""
                ' Passes on the event args received by this method.
                Tb_Refresh_Click(Me, e)
                SetRecordStatus("lock")
                ' The attachment button is shown only once the record exists in the table.
                Tb_AddDeleteDownloadAttachment.Visible = True

            Case "Edit"

                ' Edit keeps the ledger account in step with the candidate: rename it if
                ' Candidate_CoaId still has a row in coa, otherwise create a new one. Unlike Add,
                ' none of these statements run inside a transaction.
                If Rb_DirectPassenger.Checked Then
                    ' All columns are read, but only the row count is used to decide between
                    ' renaming and creating.
                    Dim Ds As DataSet = MyDataSet("select * from coa where coa_id=" & Candidate_CoaId, "coa")
                    If Ds.Tables(0).Rows.Count > 0 Then
                        Dim CoaNameCmd As MySqlCommand = New MySqlCommand("update coa set coa_name=@coa_name where coa_id=" & Candidate_CoaId, conn)
                        ' Uses the same "name-passport" rule as the Add path, so renaming the
                        ' candidate or changing the passport renames the account.
                        CoaNameCmd.Parameters.AddWithValue("@coa_name", Replace(Txt_CandidateName.Text, "'", "`") & "-" & Replace(Txt_CandidatePassportNo.Text, "'", "`"))
                        CoaNameCmd.ExecuteNonQuery()
                    Else
                        ' Same account creation as in Add, used when a candidate becomes a direct
                        ' passenger or the stored account is no longer in coa.
                        Dim CoaCmd As MySqlCommand
                        Dim CoaTypeId As Integer
                        CoaCmd = New MySqlCommand("select coatype_id from coa where coa_id=" & LedgerAccHead_CoaId, conn)
                        CoaTypeId = CoaCmd.ExecuteScalar

                        Dim PmtVoucherNextCoaId As Long = NextAvailableID("Coa", "coa_id", "")

                        Dim VoucherTypeId As Integer = 0
                        Ds = MyDataSet("select vouchertype_id from coa where coa_id=" & LedgerAccHead_CoaId, "coa")
                        If Ds.Tables(0).Rows.Count > 0 Then VoucherTypeId = Ds.Tables(0).Rows(0).Item(0)

                        CoaCmd = New MySqlCommand("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable,head_coaId,coatype_Id,open_date,open_amount,Owner_Id)" & _
                                               " values (" & VoucherTypeId & "," & Cmb_FiscalYear.SelectedValue & "," & Cmb_Company.SelectedValue & "," & PmtVoucherNextCoaId & ",@coa_name,1," & LedgerAccHead_CoaId & "," & Val(CoaTypeId) & ",'" & MySqlDateTime(Today) & "',0," & CurrentUser_Id & ")", conn)
                        CoaCmd.Parameters.AddWithValue("@coa_name", Replace(Txt_CandidateName.Text, "'", "`") & "-" & Replace(Txt_CandidatePassportNo.Text, "'", "`"))
                        CoaCmd.ExecuteNonQuery()
                        ' The new id reaches the candidate row through the Candidate_CoaId entry
                        ' in the update below.
                        Candidate_CoaId = PmtVoucherNextCoaId
                    End If
                End If


                Dim Set_Fields As String = ""

                Dim q As Integer
                q = 0

                ' Starts with an empty array this time, and ReDim Preserve grows it the same way
                ' as in Add.
                Dim TmpStr(,) As String = New String(,) {}

                ' The update list leaves out candidate_Id, Vouchertype_Id, Owner_Id, Display_Id,
                ' Company_Id and FiscalYear_Id, so those keep the values written by the insert.
                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "EntryDate"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_EntryDate.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateName"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateCNIC"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateCNIC.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FatherName"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_FatherName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FatherCNIC"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_FatherCNIC.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateAddress"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateAddress.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidatePassportNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportPlaceOfIssue"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidatePassportPlaceOfIssue.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportDateOfIssue"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_CandidatePassportDateOfIssue.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePassportExpiryDate"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_CandidatePassportDateOfExpiry.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateDOB"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_CandidateDOB.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidatePlaceOfBirth"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidatePlaceOfBirth.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateDomicile"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateDomicile.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "CandidateMaritalStatus"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_CandidateMaritalStatus.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinName"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinCNIC"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinCNIC.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinAddress"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinAddress.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "NextOfKinRelation"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_NextOfKinRelation.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Qualification"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_Qualification.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "BankAccountTitle"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_BankAccountTitle.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "BankAccountNumber"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_BankAccountNumber.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "BankName"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_BankAccountName.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Permission_Id"
                ' Same Val rule as in Add: a blank permission id is saved as 0.
                TmpStr(1, q) = Val(SlcMultiCombo_Permission.MyId)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FSC_RegNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_FSCregNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "FSC_RegDate"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_FSCregDate.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "DirectPassengerOrAgent_Id"
                TmpStr(1, q) = IIf(Rb_DirectPassenger.Checked, 1, 2)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Agent_Id"
                ' Switching a candidate to direct passenger clears the agent by writing 0.
                TmpStr(1, q) = IIf(Rb_Agent.Checked, Cmb_Agents.SelectedValue, 0)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "OEPServiceCharges"
                TmpStr(1, q) = MyConvertToDecimal(Txt_OEPServiceCharges.Text)
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "OEPregDate"
                TmpStr(1, q) = "'" & MySqlDateTime(Dt_OEPregDate.Value) & "'"
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "IdNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_IdNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "TashiraNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_TashiraNo.Text, "'", "`")
                q = q + 1

                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "EVisaNo"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_EVisaNo.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Embassy_Id"
                TmpStr(1, q) = Cmb_Embassy.SelectedValue
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "candidate_trade_category"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Cmb_TradeAppliedFor.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Sponsor"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(Txt_Sponsor.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "kafeel"
                TmpStr(1, q) = "@" & TmpStr(0, q)
                TmpStr(2, q) = Replace(txt_Kafeel.Text, "'", "`")
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "caseStatus_id"
                TmpStr(1, q) = Cmb_CaseStatus.SelectedValue
                q = q + 1


                ReDim Preserve TmpStr(2, q)
                TmpStr(0, q) = "Candidate_CoaId"
                ' Rewritten on every edit, including for agents, where it keeps the form's current
                ' value.
                TmpStr(1, q) = Candidate_CoaId
                q = q + 1


                ' Builds "column=value" pairs joined by commas, e.g.
                ' "EntryDate='...',CandidateName=@CandidateName,...". Placeholder entries get
                ' their values from the loop below.
                For i = 0 To q - 1
                    Set_Fields = Set_Fields & IIf(Set_Fields = "", "", ",") & TmpStr(0, i) & "=" & TmpStr(1, i)
                Next

                ' Only the row whose candidate_Id matches the numeric value of Txt_Id is updated;
                ' Val gives 0 for non-numeric text, but the guard at the top already rules out an
                ' empty Txt_Id.
                Dim cmd As MySqlCommand = New MySqlCommand("update oep_candidates set " & Set_Fields & " where candidate_Id=" & Val(Txt_Id.Text), conn)
                For i = 0 To q - 1
                    ' Same binding rule as in Add: only placeholder entries get a parameter, and a
                    ' missing text is sent as "".
                    If CStr(TmpStr(1, i)).StartsWith("@") Then cmd.Parameters.AddWithValue("@" & TmpStr(0, i), If(TmpStr(2, i), ""))
                Next
                cmd.ExecuteNonQuery()

                ' The mode is cleared before the refresh, which matches the order of the Add path.
                AddorEdit = ""
                Tb_Refresh_Click(Me, e)
                ' Unlike Add, Edit also calls Fill_All with the saved id after the refresh, before
                ' the record is locked.
                Fill_All(Txt_Id.Text, 0, 0)
                SetRecordStatus("lock")
                ' Same final UI step as Add: attachments become available for the saved record.
                Tb_AddDeleteDownloadAttachment.Visible = True

        End Select

    End Sub


End Class
