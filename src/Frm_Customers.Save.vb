' Saves the customer shown on Frm_Customers to MySQL, inserting or updating depending on the
' form-level AddorEdit value. In Add mode it takes a new customer_id from NextAvailableID, calls
' the display-id and folio helpers, and may create a coa row under LedgerAccHead_CoaId when no
' account was picked. It then inserts the customers row and every row of both grids. In Edit mode
' it may rename the linked coa row, updates the customers row, and applies each grid row by the
' status in its last column. Each mode writes inside a transaction on conn that is committed, or
' rolled back with the error rethrown.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_Customers

    ''' <summary>
    ''' Reads all input from form controls and form-level settings and returns nothing. Its only
    ''' outcomes are database writes, the id and grid values it writes back into the form, the
    ''' AddorEdit reset, and locking the record.
    ''' </summary>
    Private Sub save_customer()
        ' These first checks return silently with no message, so the user gets no feedback when
        ' ids, the name or any required combo is blank. VB's Or is not short-circuit, so every
        ' operand is evaluated.
        If Txt_CustomerId.Text = "" Or Txt_CustomerName.Text = "" Then Exit Sub
        If Cmb_LetterHead.Text = "" Or Cmb_Active.Text = "" Or SlcMultiCombo_Zone.MyId = "" Or Cmb_CustomerType.Text = "" Or Cmb_Default.Text = "" Then Exit Sub
        ' In a single-line If, every colon-separated statement belongs to the If, so the message
        ' and the Exit Sub both run only when the condition holds. A building is required only
        ' when BuildingVoucherType_Id is nonzero.
        If BuildingVoucherType_Id <> 0 And SlcMultiCombo_Building.MyId = "" Then MsgBox("Invalid " & Building_Caption) : Exit Sub
        ' An empty account is allowed only when all three hold: Add mode, AutoCreateCoa_Enabled =
        ' 1 and a nonzero LedgerAccHead_CoaId. Those are exactly the conditions under which the
        ' Add branch creates the account itself. For example, in Edit mode a blank account is
        ' always rejected.
        If SlcMultiCombo_Coa.MyId = "" And (AddorEdit = "Edit" Or AutoCreateCoa_Enabled <> 1 Or LedgerAccHead_CoaId = 0) Then MsgBox("Please select the proper Account Name", MsgBoxStyle.Critical) : Exit Sub
        ' Any AddorEdit value other than "Add" or "Edit" matches no case, so nothing is written
        ' and control falls straight to the lock call at the end.
        Select Case AddorEdit
            Case "Add"
                ' The new id is written into the textbox, because every later statement, including
                ' the child-row inserts and the refresh, reads the customer id back from
                ' Txt_CustomerId.
                Txt_CustomerId.Text = NextAvailableID("customers", "customer_id")
                NextAvailableCustomerDisplayId()
                NextAvailableCustomerFolio()
                ' The id lookups above run before the transaction starts. The transaction itself
                ' ends in either the Commit at the end of the Try or the Rollback in the Catch.
                Dim AddTrans As MySqlTransaction = conn.BeginTransaction()
                ' Keeps the account id as it was before any auto-created coa id is pushed into the
                ' combo, so the Catch can put the combo back.
                Dim Coa_Id As String = SlcMultiCombo_Coa.MyId
                Try
                ' Mirrors the condition that let a blank account pass validation. When it holds, a
                ' new coa row is made and becomes this customer's account.
                If SlcMultiCombo_Coa.MyId = "" And AutoCreateCoa_Enabled = 1 And LedgerAccHead_CoaId <> 0 Then
                    ' The new account takes its coatype_id from the head account. The command is
                    ' held as Object, so these calls are late-bound.
                    Dim CmdHeadCoa As Object = New MySqlCommand("select coatype_id from coa where coa_id=" & LedgerAccHead_CoaId, conn)
                    Dim HeadCoaTypeId As Integer = CmdHeadCoa.ExecuteScalar

                    Dim NewCoaId As Int64 = NextAvailableID("Coa", "coa_id")
                    Dim NewCoaVoucheTypeId As Integer = 0
                    ' Copies the head account's vouchertype_id. If the head row is not found, the
                    ' count check leaves NewCoaVoucheTypeId at 0.
                    Dim NewCoaRows As DataSet = MyDataSet("select vouchertype_id from coa where coa_id=" & LedgerAccHead_CoaId, "coa")
                    If NewCoaRows.Tables(0).Rows.Count > 0 Then NewCoaVoucheTypeId = CInt(NewCoaRows.Tables(0).Rows(0)(0))

                    ' Creates the account as postable (ispostable = 1) under LedgerAccHead_CoaId,
                    ' opened today with an opening amount of 0 and owned by CurrentUser_Id. Fiscal
                    ' year and company come from the toolbar combos.
                    CmdHeadCoa = New MySqlCommand("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable," &
                            "head_coaId,coatype_Id,open_date,open_amount,Owner_Id) values (" & NewCoaVoucheTypeId & "," & Tb_CmbFiscalYear.SelectedValue &
                            "," & Tb_CmbCompany.SelectedValue & "," & NewCoaId & ",@coa_name,1," & LedgerAccHead_CoaId & "," & MyConvertToDecimal(HeadCoaTypeId) &
                            ",'" & MySqlDateTime(Today) & "',0," & CurrentUser_Id & ")", conn)
                    ' The account name is the customer name with apostrophes swapped for
                    ' backticks, a dash, then the display id. For example, A'B with display id 42
                    ' becomes A`B-42. The Edit branch builds the name the same way when it
                    ' renames.
                    CmdHeadCoa.Parameters.AddWithValue("@coa_name", Replace(Txt_CustomerName.Text, "'", "`") & "-" & Txt_DisplayId.Text)
                    CmdHeadCoa.ExecuteNonQuery()
                    ' Pushing the new id into the combo is what makes the customers insert below
                    ' store it as customer_coaid.
                    SlcMultiCombo_Coa.MyId = NewCoaId
                End If
                ' Yes/No combos are stored as 1 or 0. The credit limit is stored as typed when
                ' CreditLimit_Debit = 1 and negated otherwise; for example, 5000 is stored as
                ' -5000. Free-text fields go in as parameters, while the folio is escaped and
                ' quoted inline.
                Dim Cmd As MySqlCommand = New MySqlCommand("insert into customers (customer_id,vouchertype_id,display_id,Customer_Folio,customertype_id,active,ContactPerson,customer_name,customer_address,customer_cellno, customer_phone, customer_fax, customer_email, customer_coaid, fiscalyear_id,companies_id,defa,LetterHead_id,zone_id,customer_address1,Building_Id,NTN,STN,LicienceNumber,LicienceExpiry,Owner_Id,customer_address2, Nominee_Name, Nominee_CNIC, Nominee_ContactRes, Nominee_ContactOff, Nominee_Cell, Nominee_Email, Credit_Limit,PrevBalanceInTrans_Visible,Print_Header) values (" & MyConvertToDecimal(Txt_CustomerId.Text) & "," & vouchertype_id & "," & MyConvertToDecimal(Txt_DisplayId.Text) & ",'" & MySqlHelper.EscapeString(Txt_Folio.Text) & "'," & Cmb_CustomerType.SelectedValue & "," & IIf(Cmb_Active.Text = "Yes", 1, 0) & ",@ContactPerson,@CustomerName,@Address,@Cellno,@PhoneNo,@FaxNo,@Email," & SlcMultiCombo_Coa.MyId & "," & Tb_CmbFiscalYear.SelectedValue & "," & Tb_CmbCompany.SelectedValue & "," & IIf(Cmb_Default.Text = "Yes", 1, 0) & "," & Cmb_LetterHead.SelectedValue & "," & SlcMultiCombo_Zone.MyId & ",@Address1," & MyConvertToDecimal(SlcMultiCombo_Building.MyId) & ",@NTN,@STN,@LicienceNumber,'" & MySqlDateTime(Dt_LicienceExpiry.Value) & "'," & CurrentUser_Id & ",@Address2,@NomineeName,@NomineeCNIC,@NomineeContactRes,@NomineeContactOff,@NomineeCell,@NomineeEmail," & IIf(CreditLimit_Debit = 1, MyConvertToDecimal(Txt_CreditLimit.Text), 0 - MyConvertToDecimal(Txt_CreditLimit.Text)) & "," & IIf(Cmb_ShowPrevBalInTrans.Text = "Yes", 1, 0) & "," & IIf(Cmb_PrintHeader.Text = "Yes", 1, 0) & ")", conn)
                ' Every parameter value gets the same apostrophe-to-backtick replacement, so
                ' stored text never contains a plain apostrophe.
                Cmd.Parameters.AddWithValue("@ContactPerson", Replace(Txt_ContactPerson.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@CustomerName", Replace(Txt_CustomerName.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Address", Replace(Txt_Address.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Cellno", Replace(Txt_Cellno.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@PhoneNo", Replace(Txt_PhoneNo.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@FaxNo", Replace(Txt_FaxNo.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Email", Replace(Txt_Email.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Address1", Replace(Txt_Address1.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NTN", Replace(Txt_NTN.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@STN", Replace(Txt_STN.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@LicienceNumber", Replace(Txt_LicienceNumber.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Address2", Replace(Txt_Address2.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeName", Replace(Txt_NomineeName.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeCNIC", Replace(Txt_NomineeCNIC.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeContactRes", Replace(Txt_NomineeContactRes.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeContactOff", Replace(Txt_NomineeContactOff.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeCell", Replace(Txt_NomineeCell.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeEmail", Replace(Txt_NomineeEmail.Text, "'", "`") & "")
                Cmd.ExecuteNonQuery()
                ' The log entry is written only after the customers insert has succeeded, and
                ' before the grid rows are saved.
                Log(Me.Tag, "APPENDED", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")
                ' In Add mode every price-list row is inserted whatever its status. Each row first
                ' gets a new customerpricelist_id written into cell 0, because cell 0 is read back
                ' as the first value below.
                For i = 0 To Grd_Customer.Rows.Count - 1
                    Dim CustomerPricelist_Id As Int64 = NextAvailableID("customer_pricelist", "customerpricelist_id")
                    Grd_Customer.Rows(i).Cells(0).Value = CustomerPricelist_Id
                    With Grd_Customer.Rows(i)
                        ' Row 0 of the array holds column names and row 1 holds the matching SQL
                        ' literal text. Strings are escaped and quoted, while the id, applicable
                        ' flags, currency, price and discount are placed unquoted.
                        Dim fields_n_vals(2, 20) As String
                        fields_n_vals(0, 0) = "customerpricelist_id" : fields_n_vals(1, 0) = .Cells(0).Value
                        fields_n_vals(0, 1) = "customer_id" : fields_n_vals(1, 1) = Txt_CustomerId.Text
                        fields_n_vals(0, 2) = "item_id" : fields_n_vals(1, 2) = .Cells(2).Value
                        fields_n_vals(0, 3) = "Serial" : fields_n_vals(1, 3) = "'" & MySqlHelper.EscapeString(.Cells(5).Value & "") & "'"
                        ' Cell 7 is formatted as a MySQL date, so Attrib1 is the only attribute
                        ' stored as a date.
                        fields_n_vals(0, 4) = "Attrib1" : fields_n_vals(1, 4) = "'" & MySqlDateTime(.Cells(7).Value) & "'"
                        fields_n_vals(0, 5) = "Attrib2" : fields_n_vals(1, 5) = "'" & MySqlHelper.EscapeString(.Cells(9).Value & "") & "'"
                        fields_n_vals(0, 6) = "Attrib3" : fields_n_vals(1, 6) = "'" & MySqlHelper.EscapeString(.Cells(11).Value & "") & "'"
                        fields_n_vals(0, 7) = "Attrib4" : fields_n_vals(1, 7) = "'" & MySqlHelper.EscapeString(.Cells(13).Value & "") & "'"
                        fields_n_vals(0, 8) = "Attrib5" : fields_n_vals(1, 8) = "'" & MySqlHelper.EscapeString(.Cells(15).Value & "") & "'"
                        ' Each attribute value has an _applicable flag beside it. The value sits
                        ' in the odd cell and the flag in the even cell before it; for example,
                        ' Attrib2 is cell 9 and its flag is cell 8.
                        fields_n_vals(0, 9) = "ItemId_applicable" : fields_n_vals(1, 9) = .Cells(1).Value
                        fields_n_vals(0, 10) = "Serial_applicable" : fields_n_vals(1, 10) = .Cells(4).Value
                        fields_n_vals(0, 11) = "Attrib1_applicable" : fields_n_vals(1, 11) = .Cells(6).Value
                        fields_n_vals(0, 12) = "Attrib2_applicable" : fields_n_vals(1, 12) = .Cells(8).Value
                        fields_n_vals(0, 13) = "Attrib3_applicable" : fields_n_vals(1, 13) = .Cells(10).Value
                        fields_n_vals(0, 14) = "Attrib4_applicable" : fields_n_vals(1, 14) = .Cells(12).Value
                        fields_n_vals(0, 15) = "Attrib5_applicable" : fields_n_vals(1, 15) = .Cells(14).Value

                        fields_n_vals(0, 16) = "Currency_id" : fields_n_vals(1, 16) = .Cells(16).Value
                        fields_n_vals(0, 17) = "trade_price" : fields_n_vals(1, 17) = .Cells(18).Value
                        fields_n_vals(0, 18) = "unit_id" : fields_n_vals(1, 18) = MyConvertToDecimal(.Cells(19).Value)
                        fields_n_vals(0, 19) = "discount_percent" : fields_n_vals(1, 19) = .Cells(21).Value
                        Dim field_names As String = ""
                        Dim field_vals As String = ""
                        ' Joins the 20 pairs into two comma lists, with the IIf leaving out the
                        ' comma before the first item. For example, names start
                        ' customerpricelist_id,customer_id,... and values start 101,17,...
                        For iii = 0 To 19
                            field_names = field_names & IIf(field_names = "", "", ",") & fields_n_vals(0, iii)
                            field_vals = field_vals & IIf(field_vals = "", "", ",") & fields_n_vals(1, iii)
                        Next
                        Dim cmd1 As MySqlCommand = New MySqlCommand("insert into customer_pricelist (" & field_names & ") values (" & field_vals & ")", conn)
                        cmd1.ExecuteNonQuery()
                    End With
                Next

                ' Family members are inserted with only the customer id and the escaped name from
                ' cell 1. The id column is left to the database.
                For i = 0 To Grd_FamilyMembers.Rows.Count - 1
                    With Grd_FamilyMembers.Rows(i)
                        Dim fields_n_vals(2, 2) As String
                        fields_n_vals(0, 0) = "customer_id" : fields_n_vals(1, 0) = Txt_CustomerId.Text
                        fields_n_vals(0, 1) = "FamilyMember_Name" : fields_n_vals(1, 1) = "'" & MySqlHelper.EscapeString(.Cells(1).Value & "") & "'"
                        Dim field_names As String = ""
                        Dim field_vals As String = ""
                        ' Same join as the price list, over just two pairs. For example, names
                        ' become customer_id,FamilyMember_Name and values become 17,'X'.
                        For iii = 0 To 1
                            field_names = field_names & IIf(field_names = "", "", ",") & fields_n_vals(0, iii)
                            field_vals = field_vals & IIf(field_vals = "", "", ",") & fields_n_vals(1, iii)
                        Next
                        Dim cmd1 As MySqlCommand = New MySqlCommand("insert into customer_familymembers (" & field_names & ") values (" & field_vals & ")", conn)
                        cmd1.ExecuteNonQuery()
                    End With
                Next
                ' Commits the coa row, the customer, and both grids' rows together.
                AddTrans.Commit()
                Catch
                ' Any error in the Try lands here. Because the error is rethrown, AddorEdit is not
                ' cleared and the record is not locked, so the form stays in Add mode with the
                ' user's input.
                AddTrans.Rollback()
                ' The account made above is rolled back too, so saving again makes it anew.
                SlcMultiCombo_Coa.MyId = Coa_Id
                Throw
                End Try

                ' Clearing AddorEdit marks the save as finished, so a later call falls through the
                ' Select without writing.
                AddorEdit = ""
                ' Both calls sit under the single-line If. The refresh runs first, then Fill_All
                ' reloads using the id still held in Txt_CustomerId.
                If AutoRefreshAfterDataManipulation = 1 Then Tb_Refresh_Click(Me, Nothing) : Fill_All(MyConvertToDecimal(Txt_CustomerId.Text), 0, 0, 0)
            Case "Edit"
                ' Edit writes to the existing customer_id. The id textbox is not changed, so the
                ' update and every child row target the loaded customer.
                Dim EditTrans As MySqlTransaction = conn.BeginTransaction()
                Try
                ' The rename touches only an account under LedgerAccHead_CoaId that no other
                ' customer uses. A shared account, or one under another head, matches zero rows
                ' and is left unchanged without error.
                If AutoCreateCoa_Enabled = 1 And LedgerAccHead_CoaId <> 0 Then
                    Dim CmdHeadCoa As Object = New MySqlCommand("update coa set coa_name=@coa_name where coa_id=" & SlcMultiCombo_Coa.MyId & " and head_coaId=@head_coaId and not exists (select 1 from customers where customers.customer_coaid=coa.coa_id and customers.customer_id<>@customer_id)", conn)
                    CmdHeadCoa.Parameters.AddWithValue("@coa_name", Replace(Txt_CustomerName.Text, "'", "`") & "-" & Txt_DisplayId.Text)
                    CmdHeadCoa.Parameters.AddWithValue("@head_coaId", LedgerAccHead_CoaId)
                    CmdHeadCoa.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(Txt_CustomerId.Text))
                    CmdHeadCoa.ExecuteNonQuery()
                End If
                ' Sets the same columns as the Add insert, except Owner_Id, keyed by customer_id.
                ' Credit limit sign and Yes/No mapping follow the Add rules.
                Dim Cmd As MySqlCommand = New MySqlCommand("update customers set Customer_Folio='" & MySqlHelper.EscapeString(Txt_Folio.Text) & "', vouchertype_id=" & vouchertype_id & ", display_id=" & MyConvertToDecimal(Txt_DisplayId.Text) & ", customertype_id=" & Cmb_CustomerType.SelectedValue & ",active=" & IIf(Cmb_Active.Text = "Yes", 1, 0) & ",ContactPerson=@ContactPerson,customer_name=@CustomerName,customer_address=@Address, customer_cellno=@Cellno,customer_phone=@PhoneNo,customer_fax=@FaxNo,customer_email=@Email,customer_coaId=" & SlcMultiCombo_Coa.MyId & ",defa=" & IIf(Cmb_Default.Text = "Yes", 1, 0) & ",companies_id=" & Tb_CmbCompany.SelectedValue & ",fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & ",LetterHead_id=" & Cmb_LetterHead.SelectedValue & ",zone_id=" & SlcMultiCombo_Zone.MyId & ",Building_Id=" & MyConvertToDecimal(SlcMultiCombo_Building.MyId) & ",customer_address1=@Address1,ntn=@NTN,stn=@STN,LicienceNumber=@LicienceNumber,LicienceExpiry='" & MySqlDateTime(Dt_LicienceExpiry.Value) & "',customer_address2=@Address2,Nominee_Name=@NomineeName,Nominee_CNIC=@NomineeCNIC,Nominee_ContactRes=@NomineeContactRes,Nominee_ContactOff=@NomineeContactOff,Nominee_Cell=@NomineeCell,Nominee_Email=@NomineeEmail,Credit_Limit=" & IIf(CreditLimit_Debit = 1, MyConvertToDecimal(Txt_CreditLimit.Text), 0 - MyConvertToDecimal(Txt_CreditLimit.Text)) & ",PrevBalanceInTrans_Visible=" & IIf(Cmb_ShowPrevBalInTrans.Text = "Yes", 1, 0) & ",Print_Header=" & IIf(Cmb_PrintHeader.Text = "Yes", 1, 0) & " where customer_id = " & MyConvertToDecimal(Txt_CustomerId.Text), conn)
                Cmd.Parameters.AddWithValue("@ContactPerson", Replace(Txt_ContactPerson.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@CustomerName", Replace(Txt_CustomerName.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Address", Replace(Txt_Address.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Cellno", Replace(Txt_Cellno.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@PhoneNo", Replace(Txt_PhoneNo.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@FaxNo", Replace(Txt_FaxNo.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Email", Replace(Txt_Email.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Address1", Replace(Txt_Address1.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NTN", Replace(Txt_NTN.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@STN", Replace(Txt_STN.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@LicienceNumber", Replace(Txt_LicienceNumber.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@Address2", Replace(Txt_Address2.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeName", Replace(Txt_NomineeName.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeCNIC", Replace(Txt_NomineeCNIC.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeContactRes", Replace(Txt_NomineeContactRes.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeContactOff", Replace(Txt_NomineeContactOff.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeCell", Replace(Txt_NomineeCell.Text, "'", "`") & "")
                Cmd.Parameters.AddWithValue("@NomineeEmail", Replace(Txt_NomineeEmail.Text, "'", "`") & "")
                Cmd.ExecuteNonQuery()
                Log(Me.Tag, "UPDATED", Txt_CustomerName.Text & " [" & Txt_DisplayId.Text & "]")

                ' Each row's status in the last grid column decides the action. Original rows are
                ' skipped, Inserted rows get a new id and are inserted, Edited rows are rewritten
                ' in full, and Deleted rows are removed by the id in cell 0.
                For i = 0 To Grd_Customer.Rows.Count - 1
                    Select Case Grd_Customer.Rows(i).Cells(Grd_Customer.ColumnCount - 1).Value
                        Case Is = Detail_EditStatus.Original
                        Case Is = Detail_EditStatus.Inserted
                            ' As in Add, the new id goes into cell 0 before the values are built,
                            ' so later reads of cell 0 see it.
                            Dim CustomerPricelist_Id As Int64 = NextAvailableID("customer_pricelist", "customerpricelist_id")
                            Grd_Customer.Rows(i).Cells(0).Value = CustomerPricelist_Id
                            With Grd_Customer.Rows(i)
                                Dim fields_n_vals(2, 20) As String
                                fields_n_vals(0, 0) = "customerpricelist_id" : fields_n_vals(1, 0) = .Cells(0).Value
                                fields_n_vals(0, 1) = "customer_id" : fields_n_vals(1, 1) = Txt_CustomerId.Text
                                fields_n_vals(0, 2) = "item_id" : fields_n_vals(1, 2) = .Cells(2).Value
                                fields_n_vals(0, 3) = "Serial" : fields_n_vals(1, 3) = "'" & MySqlHelper.EscapeString(.Cells(5).Value & "") & "'"
                                fields_n_vals(0, 4) = "Attrib1" : fields_n_vals(1, 4) = "'" & MySqlDateTime(.Cells(7).Value) & "'"
                                fields_n_vals(0, 5) = "Attrib2" : fields_n_vals(1, 5) = "'" & MySqlHelper.EscapeString(.Cells(9).Value & "") & "'"
                                fields_n_vals(0, 6) = "Attrib3" : fields_n_vals(1, 6) = "'" & MySqlHelper.EscapeString(.Cells(11).Value & "") & "'"
                                fields_n_vals(0, 7) = "Attrib4" : fields_n_vals(1, 7) = "'" & MySqlHelper.EscapeString(.Cells(13).Value & "") & "'"
                                fields_n_vals(0, 8) = "Attrib5" : fields_n_vals(1, 8) = "'" & MySqlHelper.EscapeString(.Cells(15).Value & "") & "'"
                                fields_n_vals(0, 9) = "ItemId_applicable" : fields_n_vals(1, 9) = .Cells(1).Value
                                fields_n_vals(0, 10) = "Serial_applicable" : fields_n_vals(1, 10) = .Cells(4).Value
                                fields_n_vals(0, 11) = "Attrib1_applicable" : fields_n_vals(1, 11) = .Cells(6).Value
                                fields_n_vals(0, 12) = "Attrib2_applicable" : fields_n_vals(1, 12) = .Cells(8).Value
                                fields_n_vals(0, 13) = "Attrib3_applicable" : fields_n_vals(1, 13) = .Cells(10).Value
                                fields_n_vals(0, 14) = "Attrib4_applicable" : fields_n_vals(1, 14) = .Cells(12).Value
                                fields_n_vals(0, 15) = "Attrib5_applicable" : fields_n_vals(1, 15) = .Cells(14).Value

                                fields_n_vals(0, 16) = "Currency_id" : fields_n_vals(1, 16) = .Cells(16).Value
                                fields_n_vals(0, 17) = "trade_price" : fields_n_vals(1, 17) = .Cells(18).Value
                                fields_n_vals(0, 18) = "unit_id" : fields_n_vals(1, 18) = MyConvertToDecimal(.Cells(19).Value)
                                fields_n_vals(0, 19) = "discount_percent" : fields_n_vals(1, 19) = .Cells(21).Value
                                Dim field_names As String = ""
                                Dim field_vals As String = ""
                                For iii = 0 To 19
                                    field_names = field_names & IIf(field_names = "", "", ",") & fields_n_vals(0, iii)
                                    field_vals = field_vals & IIf(field_vals = "", "", ",") & fields_n_vals(1, iii)
                                Next
                                Dim cmd1 As MySqlCommand = New MySqlCommand("insert into customer_pricelist (" & field_names & ") values (" & field_vals & ")", conn)
                                cmd1.ExecuteNonQuery()
                            End With
                        Case Is = Detail_EditStatus.Edited
                            With Grd_Customer.Rows(i)
                                ' Builds the same 20 name/value pairs as the insert. The update
                                ' then sets all of them, including customerpricelist_id, which is
                                ' assigned its own current value.
                                Dim fields_n_vals(2, 20) As String
                                fields_n_vals(0, 0) = "customerpricelist_id" : fields_n_vals(1, 0) = .Cells(0).Value
                                fields_n_vals(0, 1) = "customer_id" : fields_n_vals(1, 1) = Txt_CustomerId.Text
                                fields_n_vals(0, 2) = "item_id" : fields_n_vals(1, 2) = .Cells(2).Value
                                fields_n_vals(0, 3) = "Serial" : fields_n_vals(1, 3) = "'" & MySqlHelper.EscapeString(.Cells(5).Value & "") & "'"
                                fields_n_vals(0, 4) = "Attrib1" : fields_n_vals(1, 4) = "'" & MySqlDateTime(.Cells(7).Value) & "'"
                                fields_n_vals(0, 5) = "Attrib2" : fields_n_vals(1, 5) = "'" & MySqlHelper.EscapeString(.Cells(9).Value & "") & "'"
                                fields_n_vals(0, 6) = "Attrib3" : fields_n_vals(1, 6) = "'" & MySqlHelper.EscapeString(.Cells(11).Value & "") & "'"
                                fields_n_vals(0, 7) = "Attrib4" : fields_n_vals(1, 7) = "'" & MySqlHelper.EscapeString(.Cells(13).Value & "") & "'"
                                fields_n_vals(0, 8) = "Attrib5" : fields_n_vals(1, 8) = "'" & MySqlHelper.EscapeString(.Cells(15).Value & "") & "'"
                                fields_n_vals(0, 9) = "ItemId_applicable" : fields_n_vals(1, 9) = .Cells(1).Value
                                fields_n_vals(0, 10) = "Serial_applicable" : fields_n_vals(1, 10) = .Cells(4).Value
                                fields_n_vals(0, 11) = "Attrib1_applicable" : fields_n_vals(1, 11) = .Cells(6).Value
                                fields_n_vals(0, 12) = "Attrib2_applicable" : fields_n_vals(1, 12) = .Cells(8).Value
                                fields_n_vals(0, 13) = "Attrib3_applicable" : fields_n_vals(1, 13) = .Cells(10).Value
                                fields_n_vals(0, 14) = "Attrib4_applicable" : fields_n_vals(1, 14) = .Cells(12).Value
                                fields_n_vals(0, 15) = "Attrib5_applicable" : fields_n_vals(1, 15) = .Cells(14).Value

                                fields_n_vals(0, 16) = "Currency_id" : fields_n_vals(1, 16) = .Cells(16).Value
                                fields_n_vals(0, 17) = "trade_price" : fields_n_vals(1, 17) = .Cells(18).Value
                                fields_n_vals(0, 18) = "unit_id" : fields_n_vals(1, 18) = MyConvertToDecimal(.Cells(19).Value)
                                fields_n_vals(0, 19) = "discount_percent" : fields_n_vals(1, 19) = .Cells(21).Value
                                Dim str As String = ""
                                For iii = 0 To 19
                                    ' Produces column=value pairs joined by commas. For example:
                                    ' customerpricelist_id=101,customer_id=17,...
                                    str = str & IIf(str = "", "", ",") & fields_n_vals(0, iii) & "=" & fields_n_vals(1, iii)
                                Next
                                Dim cmd1 As MySqlCommand = New MySqlCommand("update customer_pricelist set " & str & " where customerpricelist_id=" & Grd_Customer.Rows(i).Cells(0).Value, conn)
                                cmd1.ExecuteNonQuery()
                            End With
                        Case Is = Detail_EditStatus.Deleted
                            ' Deleted rows are still present in the grid at this point, which is
                            ' why the id in cell 0 can be read here.
                            Dim cmd1 As MySqlCommand = New MySqlCommand("delete from customer_pricelist where customerpricelist_id=" & Grd_Customer.Rows(i).Cells(0).Value, conn)
                            cmd1.ExecuteNonQuery()
                    End Select
                Next
                For i = 0 To Grd_FamilyMembers.Rows.Count - 1
                    ' Family rows use the same status scheme, with the row key taken from cell 0
                    ' as customerFamilyMember_id.
                    Select Case Grd_FamilyMembers.Rows(i).Cells(Grd_FamilyMembers.ColumnCount - 1).Value
                        Case Is = Detail_EditStatus.Original
                        Case Is = Detail_EditStatus.Inserted
                            With Grd_FamilyMembers.Rows(i)
                                ' Inserted family rows get no id written back into the grid,
                                ' unlike price-list rows.
                                Dim fields_n_vals(2, 2) As String
                                fields_n_vals(0, 0) = "customer_id" : fields_n_vals(1, 0) = Txt_CustomerId.Text
                                fields_n_vals(0, 1) = "FamilyMember_Name" : fields_n_vals(1, 1) = "'" & MySqlHelper.EscapeString(.Cells(1).Value & "") & "'"
                                Dim field_names As String = ""
                                Dim field_vals As String = ""
                                For iii = 0 To 1
                                    field_names = field_names & IIf(field_names = "", "", ",") & fields_n_vals(0, iii)
                                    field_vals = field_vals & IIf(field_vals = "", "", ",") & fields_n_vals(1, iii)
                                Next
                                Dim cmd1 As MySqlCommand = New MySqlCommand("insert into customer_familymembers (" & field_names & ") values (" & field_vals & ")", conn)
                                cmd1.ExecuteNonQuery()
                            End With
                        Case Is = Detail_EditStatus.Edited
                            With Grd_FamilyMembers.Rows(i)
                                Dim fields_n_vals(2, 2) As String
                                fields_n_vals(0, 0) = "customer_id" : fields_n_vals(1, 0) = Txt_CustomerId.Text
                                fields_n_vals(0, 1) = "FamilyMember_Name" : fields_n_vals(1, 1) = "'" & MySqlHelper.EscapeString(.Cells(1).Value & "") & "'"
                                Dim str As String = ""
                                For iii = 0 To 1
                                    str = str & IIf(str = "", "", ",") & fields_n_vals(0, iii) & "=" & fields_n_vals(1, iii)
                                Next
                                ' Rewrites customer_id and FamilyMember_Name for the row whose
                                ' customerFamilyMember_id matches cell 0.
                                Dim cmd1 As MySqlCommand = New MySqlCommand("update customer_familymembers set " & str & " where customerFamilyMember_id=" & Grd_FamilyMembers.Rows(i).Cells(0).Value, conn)
                                cmd1.ExecuteNonQuery()
                            End With
                        Case Is = Detail_EditStatus.Deleted
                            Dim cmd1 As MySqlCommand = New MySqlCommand("delete from customer_familymembers where customerFamilyMember_id=" & Grd_FamilyMembers.Rows(i).Cells(0).Value, conn)
                            cmd1.ExecuteNonQuery()
                    End Select
                Next
                ' Commits the coa rename, the customer update and all grid changes together.
                EditTrans.Commit()
                Catch
                ' Rethrowing skips the reset and lock below, so the form stays in Edit mode with
                ' the user's changes.
                EditTrans.Rollback()
                Throw
                End Try
                AddorEdit = ""
                ' Same refresh-then-reload sequence as Add, keyed by the unchanged customer id.
                If AutoRefreshAfterDataManipulation = 1 Then Tb_Refresh_Click(Me, Nothing) : Fill_All(MyConvertToDecimal(Txt_CustomerId.Text), 0, 0, 0)
        End Select
        ' Reached only after a Case finishes without error, or when AddorEdit matched neither
        ' case. The validation exits and rethrown errors never get here.
        SetRecordStatus("lock")
    End Sub

End Class
