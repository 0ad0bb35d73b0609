' Validates the customer form and writes it to the MySQL tables. It either inserts a new customer
' (Add) or updates an existing one (Edit), depending on the form's AddorEdit value. Add assigns
' new ids, may create the customer's ledger account in coa (optionally under a zone heading),
' inserts the customer and family-member rows, and can seed shipment-charge combinations. Edit may
' rename or re-parent the linked account, updates the customer row, and applies family-member grid
' changes by each row's status flag. Both paths save delivery days before clearing AddorEdit, then
' optionally reload through Tb_Refresh_Click and Fill_All, and finally lock the record.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    Private Sub save_customer()
        ' Missing id or name ends the save with no message. The next unnumbered check does the
        ' same for letterhead, active, zone, customer type and default, so the user gets no
        ' feedback for these gaps.
        If Txt_CustomerId.Text = "" Or Txt_CustomerName.Text = "" Then
            Exit Sub
        End If
        'check if related fields are not empty
        If Cmb_LetterHead.Text = "" Or Cmb_Active.Text = "" Or SlcMultiCombo_Zone.MyId = "" Or Cmb_CustomerType.Text = "" Or Cmb_Default.Text = "" Then Exit Sub

        'percentToAdd
        Dim PercentToAdd_Id As Integer = 0
        ' Each checked option overwrites the value, so if several were checked the
        ' highest-numbered one would win. With none checked the result is 0, the same as option 0.
        ' For example, Opt_PercentToAdd3 checked gives 3, which is stored in the PercentToAdd_Id
        ' column.
        If Opt_PercentToAdd0.Checked = True Then
            PercentToAdd_Id = 0
        End If
        If Opt_PercentToAdd1.Checked = True Then
            PercentToAdd_Id = 1
        End If
        If Opt_PercentToAdd2.Checked = True Then
            PercentToAdd_Id = 2
        End If
        If Opt_PercentToAdd3.Checked = True Then
            PercentToAdd_Id = 3
        End If
        If Opt_PercentToAdd4.Checked = True Then
            PercentToAdd_Id = 4
        End If
        If Opt_PercentToAdd5.Checked = True Then
            PercentToAdd_Id = 5
        End If
        If Opt_PercentToAdd6.Checked = True Then
            PercentToAdd_Id = 6
        End If
        If Opt_PercentToAdd7.Checked = True Then
            PercentToAdd_Id = 7
        End If
        'percentToAdd

        'ApiManual Connected
        Dim ApiManual_Connected As Integer = 0
        ' Manual maps to 0 and Connected to 1. Neither checked also gives 0, which lands in the
        ' API_ManualConnected column.
        If Opt_ApiManual.Checked = True Then
            ApiManual_Connected = 0
        End If
        If Opt_ApiConnected.Checked = True Then
            ApiManual_Connected = 1
        End If
        'ApiManual Connected

        'Check NTN
        If PartyBusinessCategory_Visible = 1 Then
            ' AOP and Company require both a licence number and an NTN, then reject a duplicate
            ' NTN. Individual requires only the licence number and rejects a duplicate of it. Any
            ' other category text, including empty, skips all of these checks.
            Select Case Cmb_BusinessCategory.Text
                Case "AOP", "Company"
                    If Txt_LicienceNumber.Text = "" Then
                        MsgBox(LicienceNo_Caption & " is mandatory", MsgBoxStyle.Critical)
                        Txt_LicienceNumber.Focus()
                        Exit Sub
                    End If
                    If Txt_NTN.Text = "" Then
                        MsgBox("NTN is mandatory", MsgBoxStyle.Critical)
                        Txt_NTN.Focus()
                        Exit Sub
                    End If
                    ' The LIKE pattern wraps the NTN in % on both sides, so it matches substrings:
                    ' entering 123 finds an existing 41234. The search is limited to the same
                    ' fiscal year, company and voucher type (the form's Tag). It excludes the id
                    ' currently in the id box, so an edited customer does not collide with its own
                    ' row.
                    Dim NTN_DataSet As DataSet = Common.MyDataSet("select * from customers where ntn like '%" & MySqlHelper.EscapeString(Txt_NTN.Text) & "%' and fiscalyear_id=" & Me.Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Me.Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag & " and customer_id<>" & Common.MyConvertToDecimal(Txt_CustomerId.Text), "customers")
                    If NTN_DataSet.Tables(0).Rows.Count > 0 Then
                        ' Only the first matching row is reported, by its display id and name, and
                        ' the save stops before anything is written.
                        MsgBox("Already found" & vbCrLf & NTN_DataSet.Tables(0).Rows(0)("display_id") & vbCrLf & NTN_DataSet.Tables(0).Rows(0)("customer_name"), MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                Case "Individual"
                    If Txt_LicienceNumber.Text = "" Then
                        MsgBox(LicienceNo_Caption & " is mandatory", MsgBoxStyle.Critical)
                        Txt_LicienceNumber.Focus()
                        Exit Sub
                    End If
                    ' Same duplicate search as the NTN case, on the LicienceNumber column, again
                    ' as a substring match.
                    Dim NIC_DataSet As DataSet = Common.MyDataSet("select * from customers where LicienceNumber like '%" & MySqlHelper.EscapeString(Txt_LicienceNumber.Text) & "%' and fiscalyear_id=" & Me.Tb_CmbFiscalYear.SelectedValue & " and companies_id=" & Me.Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag & " and customer_id<>" & Common.MyConvertToDecimal(Txt_CustomerId.Text), "customers")
                    If NIC_DataSet.Tables(0).Rows.Count > 0 Then
                        MsgBox("Already found" & vbCrLf & NIC_DataSet.Tables(0).Rows(0)("display_id") & vbCrLf & NIC_DataSet.Tables(0).Rows(0)("customer_name"), MsgBoxStyle.Critical)
                        Exit Sub
                    End If
            End Select
        End If


        ' Any other AddorEdit value matches neither case, writes nothing, and falls through to the
        ' lock at the end.
        Select Case AddorEdit
            Case "Add"
                ' The new id overwrites whatever the box held, including the value the duplicate
                ' checks above excluded. The coa names built below read Txt_DisplayId.Text, so
                ' they come after the display-id and folio calls.
                Txt_CustomerId.Text = NextAvailableID("customers", "customer_id", "")
                ' With the option on, the new id is copied to Common.CustIdM_Clipboard.
                If CopyCustIdOnSave_Enabled = 1 Then
                    Common.CustIdM_Clipboard = Txt_CustomerId.Text
                End If
                NextAvailableCustomerDisplayId()
                NextAvailableCustomerFolio()
                'add a coa
                If SlcMultiCombo_Coa.MyId = "" And SlcMultiCombo_Coa.MyText <> "" And AutoCreateCoa_Enabled = 1 Then 'autocreatecoa_enabled means default customer coa
                    ' The new account copies the coa type of the ledger head LedgerAccHead_CoaId.
                    ' If no row matches, the scalar is Nothing, which converts to 0.
                    Dim da As MySqlCommand = New MySqlCommand("select coatype_id from coa where coa_id=" & LedgerAccHead_CoaId, conn)
                    Dim coaType_id As Integer = da.ExecuteScalar()
                    Dim nextAvailableCoaId As Long = NextAvailableID("Coa", "coa_id", "")
                    Dim VoucherType_Id As Integer = 0
                    ' The voucher type is taken from the ledger head and stays 0 when the head row
                    ' is not found.
                    Dim CoaVoucherTypeDs As DataSet = Common.MyDataSet("select vouchertype_id from coa where coa_id=" & LedgerAccHead_CoaId, "coa")
                    If CoaVoucherTypeDs.Tables(0).Rows.Count > 0 Then
                        VoucherType_Id = CoaVoucherTypeDs.Tables(0).Rows(0)(0)
                    End If
                    ' The new account is postable, opens today with amount 0, and is owned by the
                    ' current user. Its name is the typed text plus the display id in brackets,
                    ' with apostrophes turned into backticks so the quoted literal stays closed.
                    ' For example, Ali's Store with display id 105 becomes Ali`s Store (105).
                    Common.ExecuteQuery("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable,head_coaId,coatype_Id,open_date,open_amount,Owner_Id) values (" & VoucherType_Id & "," & Me.Tb_CmbFiscalYear.SelectedValue & "," & Me.Tb_CmbCompany.SelectedValue & "," & nextAvailableCoaId & ",'" & Replace(Me.SlcMultiCombo_Coa.Text & " (" & Txt_DisplayId.Text & ")", "'", "`") & "',1," & LedgerAccHead_CoaId & "," & Common.MyConvertToDecimal(coaType_id) & ",'" & Common.MySqlDateTime(Today) & "',0," & Common.CurrentUser_Id & ")")
                    ' The combo's id is what fills customer_coaid in the insert below, so the new
                    ' account becomes the customer's account.
                    SlcMultiCombo_Coa.MyId = nextAvailableCoaId
                ElseIf SlcMultiCombo_Coa.MyId = "" And AutoCreateCoa_Enabled = 1 Then
                    Dim da As MySqlCommand = New MySqlCommand("select coatype_id from coa where coa_id=" & LedgerAccHead_CoaId, conn)
                    Dim coaType_id As Integer = da.ExecuteScalar()
                    Dim nextAvailableCoaId As Long = NextAvailableID("Coa", "coa_id", "")
                    Dim VoucherType_Id As Integer = 0
                    Dim CoaVoucherTypeDs As DataSet = Common.MyDataSet("select vouchertype_id from coa where coa_id=" & LedgerAccHead_CoaId, "coa")
                    If CoaVoucherTypeDs.Tables(0).Rows.Count > 0 Then
                        VoucherType_Id = CoaVoucherTypeDs.Tables(0).Rows(0)(0)
                    End If
                    If CreateCOAzone_Enabled = 0 Then
                        Common.ExecuteQuery("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable,head_coaId,coatype_Id,open_date,open_amount,Owner_Id) values (" & VoucherType_Id & "," & Me.Tb_CmbFiscalYear.SelectedValue & "," & Me.Tb_CmbCompany.SelectedValue & "," & nextAvailableCoaId & ",'" & Replace(Me.Txt_CustomerName.Text & " (" & Txt_DisplayId.Text & ")", "'", "`") & "',1," & LedgerAccHead_CoaId & "," & Common.MyConvertToDecimal(coaType_id) & ",'" & Common.MySqlDateTime(Today) & "',0," & Common.CurrentUser_Id & ")")
                    Else
                        If CreateCOAzone_Enabled = 1 Then
                            ' This looks for an existing non-postable heading under the ledger
                            ' head whose name equals the zone text.
                            Dim _IsHead_CoaMoreRecords As DataSet = Common.MyDataSet("select coa_id from coa where companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and ispostable=0 and head_coaId=" & LedgerAccHead_CoaId & " and coa_name='" & MySqlHelper.EscapeString(Convert.ToString(SlcMultiCombo_Zone.MyText)) & "'", "coa")
                            ' When no heading exists, the first id goes to a new non-postable
                            ' heading named after the zone. The query after it fetches that
                            ' heading back, and only when exactly one row is found does a second
                            ' id get drawn for the customer's own postable account under it.
                            If _IsHead_CoaMoreRecords.Tables(0).Rows.Count = 0 Then
                                Common.ExecuteQuery("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable,head_coaId,coatype_Id,open_date,open_amount,Owner_Id) values (" & VoucherType_Id & "," & Me.Tb_CmbFiscalYear.SelectedValue & "," & Me.Tb_CmbCompany.SelectedValue & "," & nextAvailableCoaId & ",'" & MySqlHelper.EscapeString(Convert.ToString(SlcMultiCombo_Zone.MyText)) & "',0," & LedgerAccHead_CoaId & "," & Common.MyConvertToDecimal(coaType_id) & ",'" & Common.MySqlDateTime(Today) & "',0," & Common.CurrentUser_Id & ")")
                                ' This query has no ispostable filter, so a postable account under
                                ' the ledger head with the zone's name would also be counted. With
                                ' two or more rows, no customer account is inserted and
                                ' nextAvailableCoaId keeps the heading's id.
                                Dim _IsCoaMoreRecords As DataSet = Common.MyDataSet("select coa_id from coa where companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and head_coaId=" & LedgerAccHead_CoaId & " and coa_name='" & MySqlHelper.EscapeString(Convert.ToString(SlcMultiCombo_Zone.MyText)) & "'", "coa")
                                If _IsCoaMoreRecords.Tables(0).Rows.Count = 1 Then
                                    nextAvailableCoaId = NextAvailableID("Coa", "coa_id", "")
                                    Common.ExecuteQuery("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable,head_coaId,coatype_Id,open_date,open_amount,Owner_Id) values (" & VoucherType_Id & "," & Me.Tb_CmbFiscalYear.SelectedValue & "," & Me.Tb_CmbCompany.SelectedValue & "," & nextAvailableCoaId & ",'" & Replace(Me.Txt_CustomerName.Text & " (" & Txt_DisplayId.Text & ")", "'", "`") & "',1," & _IsCoaMoreRecords.Tables(0).Rows(0)("coa_id") & "," & Common.MyConvertToDecimal(coaType_id) & ",'" & Common.MySqlDateTime(Today) & "',0," & Common.CurrentUser_Id & ")")
                                End If
                            Else
                                ' When the zone heading already exists, the customer account goes
                                ' under the first matching heading's coa_id.
                                Common.ExecuteQuery("insert into coa (Vouchertype_Id,fiscalyear_id,companies_Id,coa_Id,coa_name,ispostable,head_coaId,coatype_Id,open_date,open_amount,Owner_Id) values (" & VoucherType_Id & "," & Me.Tb_CmbFiscalYear.SelectedValue & "," & Me.Tb_CmbCompany.SelectedValue & "," & nextAvailableCoaId & ",'" & Replace(Me.Txt_CustomerName.Text & " (" & Txt_DisplayId.Text & ")", "'", "`") & "',1," & _IsHead_CoaMoreRecords.Tables(0).Rows(0)("coa_id") & "," & Common.MyConvertToDecimal(coaType_id) & ",'" & Common.MySqlDateTime(Today) & "',0," & Common.CurrentUser_Id & ")")
                            End If
                        End If
                    End If
                    ' In this branch the combo also gets the display text "name (display id)",
                    ' matching the name given to the account row.
                    SlcMultiCombo_Coa.MyId = nextAvailableCoaId
                    SlcMultiCombo_Coa.MyText = Me.Txt_CustomerName.Text & " (" & Txt_DisplayId.Text & ")"
                Else
                    ' This message is reached only when no account is picked and auto-create is
                    ' off. At this point the new ids sit in the text boxes but no row has been
                    ' written.
                    If SlcMultiCombo_Coa.MyId = "" And AutoCreateCoa_Enabled = 0 Then
                        MsgBox("Please select the proper Account Name", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If

                ' Row 0 holds column names and row 1 holds ready-made SQL literals, paired by
                ' index 0 to 83. Text values are wrapped in quotes with apostrophes turned into
                ' backticks, and numbers and ids are pasted bare. To add a column, fill both rows
                ' at index 84 and raise the loop bounds at 364, and likewise in the Edit branch at
                ' 436 and 615.
                Dim upIns(2, 84) As String
                upIns(0, 0) = "customer_id"
                upIns(1, 0) = Txt_CustomerId.Text
                upIns(0, 1) = "VoucherType_Id"
                upIns(1, 1) = Tag
                upIns(0, 2) = "Display_Id"
                upIns(1, 2) = Txt_DisplayId.Text
                upIns(0, 3) = "customertype_id"
                upIns(1, 3) = Cmb_CustomerType.SelectedValue
                upIns(0, 4) = "active"
                ' Yes/No combos become 1 or 0. At index 15, True is stored in the string array as
                ' the text True, which MySQL reads as the boolean keyword.
                upIns(1, 4) = IIf(Cmb_Active.Text = "Yes", 1, 0)
                upIns(0, 5) = "ContactPerson"
                upIns(1, 5) = "'" & Replace(Txt_ContactPerson.Text, "'", "`") & "'"
                upIns(0, 6) = "customer_name"
                upIns(1, 6) = "'" & Replace(Txt_CustomerName.Text, "'", "`") & "'"
                upIns(0, 7) = "customer_address"
                upIns(1, 7) = "'" & Replace(Txt_Address.Text, "'", "`") & "'"
                upIns(0, 8) = "customer_cellno"
                ' Dashes are stripped and the result is escaped rather than backtick-replaced, so
                ' 0300-123-4567 is stored as 03001234567.
                upIns(1, 8) = "'" & MySqlHelper.EscapeString(Replace(Txt_Cellno.Text, "-", "") & "") & "'"
                upIns(0, 9) = "customer_phone"
                upIns(1, 9) = "'" & Replace(Txt_PhoneNo.Text, "'", "`") & "'"
                upIns(0, 10) = "customer_fax"
                upIns(1, 10) = "'" & Replace(Txt_FaxNo.Text, "'", "`") & "'"
                upIns(0, 11) = "customer_email"
                upIns(1, 11) = "'" & Replace(Txt_Email.Text, "'", "`") & "'"
                upIns(0, 12) = "customer_coaid"
                ' The id is pasted bare, so it must be a number. The branch above either set it,
                ' required it, or exited.
                upIns(1, 12) = SlcMultiCombo_Coa.MyId
                upIns(0, 13) = "fiscalyear_id"
                upIns(1, 13) = Tb_CmbFiscalYear.SelectedValue
                upIns(0, 14) = "companies_id"
                upIns(1, 14) = Tb_CmbCompany.SelectedValue
                upIns(0, 15) = "defa"
                upIns(1, 15) = IIf(Cmb_Default.Text = "Yes", True, False)
                upIns(0, 16) = "LetterHead_id"
                upIns(1, 16) = Cmb_LetterHead.SelectedValue
                upIns(0, 17) = "zone_id"
                upIns(1, 17) = SlcMultiCombo_Zone.MyId
                upIns(0, 18) = "customer_address1"
                ' Both extra address columns are always written as empty strings on insert.
                upIns(1, 18) = "''"
                upIns(0, 19) = "Building_Id"
                upIns(1, 19) = MyConvertToDecimal(SlcMultiCombo_Building.MyId)
                upIns(0, 20) = "NTN"
                upIns(1, 20) = "'" & Replace(Txt_NTN.Text, "'", "`") & "'"
                upIns(0, 21) = "STN"
                upIns(1, 21) = "'" & Replace(Txt_STN.Text, "'", "`") & "'"
                upIns(0, 22) = "Owner_Id"
                upIns(1, 22) = CurrentUser_Id
                upIns(0, 23) = "Customer_Folio"
                upIns(1, 23) = "'" & Replace(Txt_Folio.Text, "'", "`") & "'"
                upIns(0, 24) = "LicienceNumber"
                upIns(1, 24) = "'" & Replace(Txt_LicienceNumber.Text, "'", "`") & "'"
                upIns(0, 25) = "LicienceExpiry"
                upIns(1, 25) = "'" & Common.MySqlDateTime(Dt_LicienceExpiry.Value) & "'"
                upIns(0, 26) = "ResaleNumber"
                upIns(1, 26) = "'" & Replace(Txt_ReSaleNumber.Text, "'", "`") & "'"
                upIns(0, 27) = "customer_address2"
                upIns(1, 27) = "''"
                upIns(0, 28) = "Nominee_Name"
                upIns(1, 28) = "'" & Replace(Txt_NomineeName.Text, "'", "`") & "'"
                upIns(0, 29) = "Nominee_CNIC"
                upIns(1, 29) = "'" & Replace(Txt_NomineeCNIC.Text, "'", "`") & "'"
                upIns(0, 30) = "Nominee_ContactRes"
                upIns(1, 30) = "'" & Replace(Txt_NomineeContactRes.Text, "'", "`") & "'"
                upIns(0, 31) = "Nominee_ContactOff"
                upIns(1, 31) = "'" & Replace(Txt_NomineeContactOff.Text, "'", "`") & "'"
                upIns(0, 32) = "Nominee_Cell"
                upIns(1, 32) = "'" & Replace(Txt_NomineeCell.Text, "'", "`") & "'"
                upIns(0, 33) = "Nominee_Email"
                upIns(1, 33) = "'" & Replace(Txt_NomineeEmail.Text, "'", "`") & "'"
                upIns(0, 34) = "Credit_Limit"
                upIns(1, 34) = Common.MyConvertToDecimal(Txt_CreditLimit.Text)
                upIns(0, 35) = "PrevBalanceInTrans_Visible"
                upIns(1, 35) = IIf(Cmb_ShowPrevBalInTrans.Text = "Yes", 1, 0)
                upIns(0, 36) = "shipto_ContactPerson"
                upIns(1, 36) = "'" & Replace(Txt_shipto_ContactPerson.Text, "'", "`") & "'"
                upIns(0, 37) = "shipto_name"
                upIns(1, 37) = "'" & Replace(Txt_shipto_name.Text, "'", "`") & "'"
                upIns(0, 38) = "shipto_address"
                upIns(1, 38) = "'" & Replace(Txt_shipto_address.Text, "'", "`") & "'"
                upIns(0, 39) = "shipto_cellno"
                upIns(1, 39) = "'" & Replace(Txt_shipto_cellno.Text, "'", "`") & "'"
                upIns(0, 40) = "shipto_phone"
                upIns(1, 40) = "'" & Replace(Txt_shipto_phone.Text, "'", "`") & "'"
                upIns(0, 41) = "shipto_fax"
                upIns(1, 41) = "'" & Replace(Txt_shipto_fax.Text, "'", "`") & "'"
                upIns(0, 42) = "shipto_email"
                upIns(1, 42) = "'" & Replace(Txt_shipto_email.Text, "'", "`") & "'"
                upIns(0, 43) = "ref"
                upIns(1, 43) = "'" & Replace(Txt_Ref.Text, "'", "`") & "'"
                upIns(0, 44) = "HeadCust_Id"
                ' IIf evaluates every argument, but with no selection or a -1 selection the stored
                ' value is 0.
                upIns(1, 44) = IIf(Cmb_HeadCustId.SelectedValue Is Nothing Or Cmb_HeadCustId.SelectedValue = -1, 0, Cmb_HeadCustId.SelectedValue)
                upIns(0, 45) = "FreightTerm_Id"
                upIns(1, 45) = IIf(Cmb_FreightTerms.SelectedValue Is Nothing Or Cmb_FreightTerms.SelectedValue = -1, 0, Cmb_FreightTerms.SelectedValue)
                upIns(0, 46) = "Lead_Days"
                upIns(1, 46) = Common.MyConvertToDecimal(Txt_LeadDays.Text)
                upIns(0, 47) = "OurAccount_Number"
                upIns(1, 47) = "'" & Replace(Txt_OurAccountNumber.Text, "'", "`") & "'"
                upIns(0, 48) = "pricegroup_id"
                upIns(1, 48) = IIf(Cmb_PriceGroup.SelectedValue Is Nothing, 0, Cmb_PriceGroup.SelectedValue)
                upIns(0, 49) = "PercentToAdd_Id"
                upIns(1, 49) = PercentToAdd_Id
                upIns(0, 50) = "DeliveryRoute_Id"
                upIns(1, 50) = IIf(Cmb_DeliveryRoute.SelectedValue Is Nothing, 0, Cmb_DeliveryRoute.SelectedValue)
                upIns(0, 51) = "Print_Header"
                upIns(1, 51) = IIf(Cmb_PrintHeader.Text = "Yes", 1, 0)
                upIns(0, 52) = "SubList_ServerType"
                upIns(1, 52) = "'" & Replace(Txt_SubListServerType.Text, "'", "`") & "'"
                upIns(0, 53) = "SubList_ConnectionString"
                upIns(1, 53) = "'" & Replace(Txt_SubListConnectionString.Text, "'", "`") & "'"
                upIns(0, 54) = "SubList_DbName"
                upIns(1, 54) = "'" & Replace(Txt_SubListDbName.Text, "'", "`") & "'"
                upIns(0, 55) = "SubList_TableName"
                upIns(1, 55) = "'" & Replace(Txt_SubListTableName.Text, "'", "`") & "'"
                upIns(0, 56) = "SubList_IdFieldName"
                upIns(1, 56) = "'" & Replace(Txt_SubListIdFieldName.Text, "'", "`") & "'"
                upIns(0, 57) = "SubList_DetailFieldName"
                upIns(1, 57) = "'" & Replace(Txt_SubListDetailFieldName.Text, "'", "`") & "'"

                upIns(0, 58) = "cust_nameUrdu"
                upIns(1, 58) = "'" & Replace(Txt_NameUrdu.Text, "'", "`") & "'"
                upIns(0, 59) = "relation"
                upIns(1, 59) = "'" & Replace(Cmb_Relation.Text, "'", "`") & "'"
                upIns(0, 60) = "customer_sname"
                upIns(1, 60) = "'" & Replace(Txt_SecondName.Text, "'", "`") & "'"
                upIns(0, 61) = "Saluatation"
                upIns(1, 61) = "'" & Replace(Cmb_Salutation.Text, "'", "`") & "'"
                upIns(0, 62) = "dob"
                upIns(1, 62) = "'" & Common.MySqlDateTime(Dt_DOB.Value) & "'"
                upIns(0, 63) = "gender"
                ' For the party lookups, empty combo text stores 0; otherwise the combo's
                ' SelectedValue is stored.
                upIns(1, 63) = IIf(Cmb_Gender.Text = "", 0, Cmb_Gender.SelectedValue)
                upIns(0, 64) = "PartyCompany_Id"
                upIns(1, 64) = IIf(Cmb_Company.Text = "", 0, Cmb_Company.SelectedValue)
                upIns(0, 65) = "PartyType_Id"
                upIns(1, 65) = IIf(Cmb_Type.Text = "", 0, Cmb_Type.SelectedValue)
                upIns(0, 66) = "PartyZone_Id"
                upIns(1, 66) = IIf(Cmb_ZoneH.Text = "", 0, Cmb_ZoneH.SelectedValue)
                upIns(0, 67) = "PartyArea_Id"
                upIns(1, 67) = IIf(Cmb_Area.Text = "", 0, Cmb_Area.SelectedValue)
                upIns(0, 68) = "PartyTerritory_Id"
                upIns(1, 68) = IIf(Cmb_Territory.Text = "", 0, Cmb_Territory.SelectedValue)
                upIns(0, 69) = "PartyTerritorySub_Id"
                upIns(1, 69) = IIf(Cmb_TerritorySub.Text = "", 0, Cmb_TerritorySub.SelectedValue)
                upIns(0, 70) = "PartyRoute_Id"
                upIns(1, 70) = IIf(Cmb_Route.Text = "", 0, Cmb_Route.SelectedValue)
                upIns(0, 71) = "PartyBelt_Id"
                upIns(1, 71) = IIf(Cmb_Belt.Text = "", 0, Cmb_Belt.SelectedValue)
                upIns(0, 72) = "PartyFiler"
                ' These combos store the position in their list, not a bound value, so the third
                ' item is saved as 2. Reordering their items changes the meaning of saved rows.
                upIns(1, 72) = IIf(Cmb_Filer.Text = "", 0, Cmb_Filer.SelectedIndex)
                upIns(0, 73) = "PartyNatureOfBusiness_Id"
                upIns(1, 73) = IIf(Cmb_NatureOfBusiness.Text = "", 0, Cmb_NatureOfBusiness.SelectedIndex)
                upIns(0, 74) = "PartyCreditDays"
                upIns(1, 74) = Common.MyConvertToDecimal(Txt_CreditDays.Text)
                upIns(0, 75) = "PartyReDistAllowance"
                ' An empty allowance box is stored as 0 without calling the converter.
                upIns(1, 75) = IIf(Txt_ReDistAllowance.Text = "", 0, Common.MyConvertToDecimal(Txt_ReDistAllowance.Text))
                upIns(0, 76) = "PartyLeakageAllowancee"
                upIns(1, 76) = IIf(Cmb_LeakageAllowance.Text = "", 0, Cmb_LeakageAllowance.SelectedIndex)
                upIns(0, 77) = "PartyUnloadingAllowance"
                upIns(1, 77) = IIf(Cmb_UnloadingAllowance.Text = "", 0, Cmb_UnloadingAllowance.SelectedIndex)
                upIns(0, 78) = "PartyBusinessCategory_Id"
                ' Unlike the combos above, an empty business category is stored as -1, so position
                ' 0 stays a real choice.
                upIns(1, 78) = IIf(Cmb_BusinessCategory.Text = "", -1, Cmb_BusinessCategory.SelectedIndex)
                upIns(0, 79) = "API_ManualConnected"
                upIns(1, 79) = ApiManual_Connected
                upIns(0, 80) = "API_Key"
                upIns(1, 80) = "'" & Replace(Txt_ApiKey.Text, "'", "`") & "'"
                upIns(0, 81) = "API_Password"
                upIns(1, 81) = "'" & Replace(Txt_ApiPassword.Text, "'", "`") & "'"

                upIns(0, 82) = "memo"
                upIns(1, 82) = "'" & Replace(Txt_Memo.Text, "'", "`") & "'"

                upIns(0, 83) = "DiscPerPc"
                upIns(1, 83) = Common.MyConvertToDecimal(Txt_DiscPerPc.Text)

                ' IIf puts a comma before every item except the first. After two steps, for
                ' example, f1 is customer_id,VoucherType_Id and f2 is 17,5, giving one column list
                ' and one value list in the same order.
                Dim f1 As String = ""
                Dim f2 As String = ""
                For i As Integer = 0 To 83
                    f1 = f1 & IIf(f1 = "", "", ",") & upIns(0, i)
                    f2 = f2 & IIf(f2 = "", "", ",") & upIns(1, i)
                Next
                ' The whole customer row goes out as a single INSERT on the form's connection.
                Dim cmd As MySqlCommand = New MySqlCommand("insert into customers (" & f1 & ") values (" & f2 & ")", conn)
                cmd.ExecuteNonQuery()
                ' Delivery days are saved while AddorEdit still reads Add, which is why this call
                ' comes before the mode is cleared.
                Save_DeliveryDays(AddorEdit)

                ' Every grid row is inserted for the new customer. Slots 0 and 1 of upIns are
                ' reused, which is harmless because the customer insert has already run.
                For dr As Integer = 0 To Grd_FamilyMembers.Rows.Count - 1
                    With Grd_FamilyMembers.Rows(dr)
                        upIns(0, 0) = "customer_id"
                        upIns(1, 0) = Txt_CustomerId.Text
                        upIns(0, 1) = "FamilyMember_Name"
                        ' Member names are escaped with MySqlHelper.EscapeString instead of the
                        ' backtick replacement used for the customer fields.
                        upIns(1, 1) = "'" & MySqlHelper.EscapeString(Convert.ToString(.Cells(1).Value)) & "'"

                        Dim f1b As String = ""
                        Dim f2b As String = ""
                        For i As Integer = 0 To 1
                            f1b = f1b & IIf(f1b = "", "", ",") & upIns(0, i)
                            f2b = f2b & IIf(f2b = "", "", ",") & upIns(1, i)
                        Next
                        Dim cmd2 As MySqlCommand = New MySqlCommand("insert into customer_familymembers (" & f1b & ") values (" & f2b & ")", conn)
                        cmd2.ExecuteNonQuery()

                    End With
                Next

                ' The mode is cleared before the refresh. Tb_Refresh_Click reloads the list, or
                ' returns early when fiscal year or company is not numeric, and Fill_All then
                ' shows the saved customer.
                AddorEdit = ""
                Dim sender As Object = Nothing
                If AutoRefreshAfterDataManipulation = 1 Then
                    Me.Tb_Refresh_Click(Me, sender)
                    Me.Fill_All(Txt_CustomerId.Text, 0, 0, 0)
                End If

                ' One charge row is inserted for every combination of postable shipment type,
                ' postable geographic distance, and weight slab under a matching heading. For
                ' example, 2 types, 3 distances and 4 slabs per type give 24 rows. This step runs
                ' after the refresh above.
                If ShipmentCharges_Visible = 1 Then
                    Dim custCharge_Ds As DataSet = Common.MyDataSet("select * from customer_type where ispostable=1 and Company_Id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & ShipmentTypes_VoucherType_Id, "customer_type")
                    For typeIdx As Integer = 0 To custCharge_Ds.Tables(0).Rows.Count - 1
                        ' This query does not depend on the shipment type, so each pass of the
                        ' outer loop gets the same distance rows.
                        Dim geoDist_Ds As DataSet = Common.MyDataSet("select * from customer_type where ispostable=1 and Company_Id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & GeoDist_VoucherType_Id, "customer_type")
                        For distIdx As Integer = 0 To geoDist_Ds.Tables(0).Rows.Count - 1
                            ' INSTR finds headings whose name contains the shipment type's name,
                            ' so type Air matches a heading named Air Slabs. The slabs are the
                            ' rows whose head_coaid is one of those headings.
                            Dim wSlap_Ds As DataSet = Common.MyDataSet("select * from customer_type where head_coaid in (select customertype_id from customer_type where instr(customertype_name,'" & custCharge_Ds.Tables(0).Rows(typeIdx)("customertype_name") & "')>0 and ispostable=0 and Company_Id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & WeightSlaps_VoucherType_Id & ")", "customer_type")
                            For slapIdx As Integer = 0 To wSlap_Ds.Tables(0).Rows.Count - 1
                                Common.ExecuteQuery("insert into customer_shipmentcharges (customer_id,ShipmentType_CustTypeId,GeoDist_CustTypeId,WeightSlap_CustTypeId) values (" & Txt_CustomerId.Text & "," & custCharge_Ds.Tables(0).Rows(typeIdx)("customertype_id") & "," & geoDist_Ds.Tables(0).Rows(distIdx)("customertype_id") & "," & wSlap_Ds.Tables(0).Rows(slapIdx)("customertype_id") & ")")
                            Next
                        Next
                    Next
                End If


            Case "Edit"
                ' Edit needs a positive linked account id, otherwise it stops before any write and
                ' without locking.
                If Not SlcMultiCombo_Coa.MyId > 0 Then
                    Exit Sub
                End If
                If CopyCustIdOnSave_Enabled = 1 Then
                    Common.CustIdM_Clipboard = Txt_CustomerId.Text
                End If
                ' The parameterised update renames the linked account to the bare customer name,
                ' without the display-id suffix used on insert. It only applies when the account
                ' sits directly under the ledger head and no other customer uses it.
                If AutoCreateCoa_Enabled = 1 And CreateCOAzone_Enabled = 0 Then
                    Dim CmdHeadCoa As MySqlCommand = New MySqlCommand("update coa set coa_name=@coa_name where coa_id=" & Me.SlcMultiCombo_Coa.MyId & " and head_coaId=@head_coaId and not exists (select 1 from customers where customers.customer_coaid=coa.coa_id and customers.customer_id<>@customer_id)", conn)
                    CmdHeadCoa.Parameters.AddWithValue("@coa_name", Replace(Me.Txt_CustomerName.Text, "'", "`"))
                    CmdHeadCoa.Parameters.AddWithValue("@head_coaId", LedgerAccHead_CoaId)
                    CmdHeadCoa.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(Txt_CustomerId.Text))
                    CmdHeadCoa.ExecuteNonQuery()
                ElseIf AutoCreateCoa_Enabled = 1 And CreateCOAzone_Enabled = 1 Then
                    ' If the zone heading is missing, Edit creates none and leaves the account
                    ' untouched.
                    Dim _IsHead_CoaMoreRecords As DataSet = Common.MyDataSet("select coa_id from coa where companies_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and ispostable=0 and head_coaId=" & LedgerAccHead_CoaId & " and coa_name='" & MySqlHelper.EscapeString(Convert.ToString(SlcMultiCombo_Zone.MyText)) & "'", "coa")
                    If Not _IsHead_CoaMoreRecords.Tables(0).Rows.Count = 0 Then
                        ' The left join reaches the account's current parent h. The account is
                        ' renamed and moved under the zone heading when either it or its parent
                        ' hangs from the ledger head. For example, account 900 under zone heading
                        ' 50, whose parent is ledger 10, moves to heading 60 when the zone changes
                        ' to one whose heading is 60.
                        Dim CmdHeadCoa As MySqlCommand = New MySqlCommand("update coa left join coa h on h.coa_id=coa.head_coaId set coa.coa_name=@coa_name,coa.head_coaId=" & _IsHead_CoaMoreRecords.Tables(0).Rows(0)(0) & " where coa.coa_id=" & Me.SlcMultiCombo_Coa.MyId & " and @head_coaId in (coa.head_coaId,h.head_coaId) and not exists (select 1 from customers where customers.customer_coaid=coa.coa_id and customers.customer_id<>@customer_id)", conn)
                        CmdHeadCoa.Parameters.AddWithValue("@coa_name", Replace(Me.Txt_CustomerName.Text, "'", "`"))
                        CmdHeadCoa.Parameters.AddWithValue("@head_coaId", LedgerAccHead_CoaId)
                        CmdHeadCoa.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(Txt_CustomerId.Text))
                        CmdHeadCoa.ExecuteNonQuery()
                    End If
                End If

                ' This array holds the same 84 column/value pairs as the Add branch, so the two
                ' blocks must be changed together.
                Dim upIns(2, 84) As String
                upIns(0, 0) = "customer_id"
                upIns(1, 0) = Txt_CustomerId.Text
                upIns(0, 1) = "VoucherType_Id"
                upIns(1, 1) = Tag
                upIns(0, 2) = "Display_Id"
                upIns(1, 2) = Txt_DisplayId.Text
                upIns(0, 3) = "customertype_id"
                upIns(1, 3) = Cmb_CustomerType.SelectedValue
                upIns(0, 4) = "active"
                upIns(1, 4) = IIf(Cmb_Active.Text = "Yes", 1, 0)
                upIns(0, 5) = "ContactPerson"
                upIns(1, 5) = "'" & Replace(Txt_ContactPerson.Text, "'", "`") & "'"
                upIns(0, 6) = "customer_name"
                upIns(1, 6) = "'" & Replace(Txt_CustomerName.Text, "'", "`") & "'"
                upIns(0, 7) = "customer_address"
                upIns(1, 7) = "'" & Replace(Txt_Address.Text, "'", "`") & "'"
                upIns(0, 8) = "customer_cellno"
                upIns(1, 8) = "'" & MySqlHelper.EscapeString(Replace(Txt_Cellno.Text, "-", "") & "") & "'"
                upIns(0, 9) = "customer_phone"
                upIns(1, 9) = "'" & Replace(Txt_PhoneNo.Text, "'", "`") & "'"
                upIns(0, 10) = "customer_fax"
                upIns(1, 10) = "'" & Replace(Txt_FaxNo.Text, "'", "`") & "'"
                upIns(0, 11) = "customer_email"
                upIns(1, 11) = "'" & Replace(Txt_Email.Text, "'", "`") & "'"
                upIns(0, 12) = "customer_coaid"
                upIns(1, 12) = SlcMultiCombo_Coa.MyId
                upIns(0, 13) = "fiscalyear_id"
                upIns(1, 13) = Tb_CmbFiscalYear.SelectedValue
                upIns(0, 14) = "companies_id"
                upIns(1, 14) = Tb_CmbCompany.SelectedValue
                upIns(0, 15) = "defa"
                upIns(1, 15) = IIf(Cmb_Default.Text = "Yes", True, False)
                upIns(0, 16) = "LetterHead_id"
                upIns(1, 16) = Cmb_LetterHead.SelectedValue
                upIns(0, 17) = "zone_id"
                upIns(1, 17) = SlcMultiCombo_Zone.MyId
                upIns(0, 18) = "customer_address1"
                upIns(1, 18) = "''"
                upIns(0, 19) = "Building_Id"
                upIns(1, 19) = MyConvertToDecimal(SlcMultiCombo_Building.MyId)
                upIns(0, 20) = "NTN"
                upIns(1, 20) = "'" & Replace(Txt_NTN.Text, "'", "`") & "'"
                upIns(0, 21) = "STN"
                upIns(1, 21) = "'" & Replace(Txt_STN.Text, "'", "`") & "'"
                upIns(0, 22) = "Owner_Id"
                upIns(1, 22) = CurrentUser_Id
                upIns(0, 23) = "Customer_Folio"
                upIns(1, 23) = "'" & Replace(Txt_Folio.Text, "'", "`") & "'"
                upIns(0, 24) = "LicienceNumber"
                upIns(1, 24) = "'" & Replace(Txt_LicienceNumber.Text, "'", "`") & "'"
                upIns(0, 25) = "LicienceExpiry"
                upIns(1, 25) = "'" & Common.MySqlDateTime(Dt_LicienceExpiry.Value) & "'"
                upIns(0, 26) = "ResaleNumber"
                upIns(1, 26) = "'" & Replace(Txt_ReSaleNumber.Text, "'", "`") & "'"
                upIns(0, 27) = "customer_address2"
                upIns(1, 27) = "''"
                upIns(0, 28) = "Nominee_Name"
                upIns(1, 28) = "'" & Replace(Txt_NomineeName.Text, "'", "`") & "'"
                upIns(0, 29) = "Nominee_CNIC"
                upIns(1, 29) = "'" & Replace(Txt_NomineeCNIC.Text, "'", "`") & "'"
                upIns(0, 30) = "Nominee_ContactRes"
                upIns(1, 30) = "'" & Replace(Txt_NomineeContactRes.Text, "'", "`") & "'"
                upIns(0, 31) = "Nominee_ContactOff"
                upIns(1, 31) = "'" & Replace(Txt_NomineeContactOff.Text, "'", "`") & "'"
                upIns(0, 32) = "Nominee_Cell"
                upIns(1, 32) = "'" & Replace(Txt_NomineeCell.Text, "'", "`") & "'"
                upIns(0, 33) = "Nominee_Email"
                upIns(1, 33) = "'" & Replace(Txt_NomineeEmail.Text, "'", "`") & "'"
                upIns(0, 34) = "Credit_Limit"
                upIns(1, 34) = Common.MyConvertToDecimal(Txt_CreditLimit.Text)
                upIns(0, 35) = "PrevBalanceInTrans_Visible"
                upIns(1, 35) = IIf(Cmb_ShowPrevBalInTrans.Text = "Yes", 1, 0)
                upIns(0, 36) = "shipto_ContactPerson"
                upIns(1, 36) = "'" & Replace(Txt_shipto_ContactPerson.Text, "'", "`") & "'"
                upIns(0, 37) = "shipto_name"
                upIns(1, 37) = "'" & Replace(Txt_shipto_name.Text, "'", "`") & "'"
                upIns(0, 38) = "shipto_address"
                upIns(1, 38) = "'" & Replace(Txt_shipto_address.Text, "'", "`") & "'"
                upIns(0, 39) = "shipto_cellno"
                upIns(1, 39) = "'" & Replace(Txt_shipto_cellno.Text, "'", "`") & "'"
                upIns(0, 40) = "shipto_phone"
                upIns(1, 40) = "'" & Replace(Txt_shipto_phone.Text, "'", "`") & "'"
                upIns(0, 41) = "shipto_fax"
                upIns(1, 41) = "'" & Replace(Txt_shipto_fax.Text, "'", "`") & "'"
                upIns(0, 42) = "shipto_email"
                upIns(1, 42) = "'" & Replace(Txt_shipto_email.Text, "'", "`") & "'"
                upIns(0, 43) = "ref"
                upIns(1, 43) = "'" & Replace(Txt_Ref.Text, "'", "`") & "'"
                upIns(0, 44) = "HeadCust_Id"
                upIns(1, 44) = IIf(Cmb_HeadCustId.SelectedValue Is Nothing Or Cmb_HeadCustId.SelectedValue = -1, 0, Cmb_HeadCustId.SelectedValue)
                upIns(0, 45) = "FreightTerm_Id"
                upIns(1, 45) = IIf(Cmb_FreightTerms.SelectedValue Is Nothing Or Cmb_FreightTerms.SelectedValue = -1, 0, Cmb_FreightTerms.SelectedValue)
                upIns(0, 46) = "Lead_Days"
                upIns(1, 46) = Common.MyConvertToDecimal(Txt_LeadDays.Text)
                upIns(0, 47) = "OurAccount_Number"
                upIns(1, 47) = "'" & Replace(Txt_OurAccountNumber.Text, "'", "`") & "'"
                upIns(0, 48) = "pricegroup_id"
                upIns(1, 48) = IIf(Cmb_PriceGroup.SelectedValue Is Nothing, 0, Cmb_PriceGroup.SelectedValue)
                upIns(0, 49) = "PercentToAdd_Id"
                upIns(1, 49) = PercentToAdd_Id
                upIns(0, 50) = "DeliveryRoute_Id"
                upIns(1, 50) = IIf(Cmb_DeliveryRoute.SelectedValue Is Nothing, 0, Cmb_DeliveryRoute.SelectedValue)
                upIns(0, 51) = "Print_Header"
                upIns(1, 51) = IIf(Cmb_PrintHeader.Text = "Yes", 1, 0)
                upIns(0, 52) = "SubList_ServerType"
                upIns(1, 52) = "'" & Replace(Txt_SubListServerType.Text, "'", "`") & "'"
                upIns(0, 53) = "SubList_ConnectionString"
                upIns(1, 53) = "'" & Replace(Txt_SubListConnectionString.Text, "'", "`") & "'"
                upIns(0, 54) = "SubList_DbName"
                upIns(1, 54) = "'" & Replace(Txt_SubListDbName.Text, "'", "`") & "'"
                upIns(0, 55) = "SubList_TableName"
                upIns(1, 55) = "'" & Replace(Txt_SubListTableName.Text, "'", "`") & "'"
                upIns(0, 56) = "SubList_IdFieldName"
                upIns(1, 56) = "'" & Replace(Txt_SubListIdFieldName.Text, "'", "`") & "'"
                upIns(0, 57) = "SubList_DetailFieldName"
                upIns(1, 57) = "'" & Replace(Txt_SubListDetailFieldName.Text, "'", "`") & "'"

                upIns(0, 58) = "cust_nameUrdu"
                upIns(1, 58) = "'" & Replace(Txt_NameUrdu.Text, "'", "`") & "'"
                upIns(0, 59) = "relation"
                upIns(1, 59) = "'" & Replace(Cmb_Relation.Text, "'", "`") & "'"
                upIns(0, 60) = "customer_sname"
                upIns(1, 60) = "'" & Replace(Txt_SecondName.Text, "'", "`") & "'"
                upIns(0, 61) = "Saluatation"
                upIns(1, 61) = "'" & Replace(Cmb_Salutation.Text, "'", "`") & "'"
                upIns(0, 62) = "dob"
                upIns(1, 62) = "'" & Common.MySqlDateTime(Dt_DOB.Value) & "'"
                upIns(0, 63) = "gender"
                upIns(1, 63) = IIf(Cmb_Gender.Text = "", 0, Cmb_Gender.SelectedValue)


                upIns(0, 64) = "PartyCompany_Id"
                upIns(1, 64) = IIf(Cmb_Company.Text = "", 0, Cmb_Company.SelectedValue)
                upIns(0, 65) = "PartyType_Id"
                upIns(1, 65) = IIf(Cmb_Type.Text = "", 0, Cmb_Type.SelectedValue)
                upIns(0, 66) = "PartyZone_Id"
                upIns(1, 66) = IIf(Cmb_ZoneH.Text = "", 0, Cmb_ZoneH.SelectedValue)
                upIns(0, 67) = "PartyArea_Id"
                upIns(1, 67) = IIf(Cmb_Area.Text = "", 0, Cmb_Area.SelectedValue)
                upIns(0, 68) = "PartyTerritory_Id"
                upIns(1, 68) = IIf(Cmb_Territory.Text = "", 0, Cmb_Territory.SelectedValue)
                upIns(0, 69) = "PartyTerritorySub_Id"
                upIns(1, 69) = IIf(Cmb_TerritorySub.Text = "", 0, Cmb_TerritorySub.SelectedValue)
                upIns(0, 70) = "PartyRoute_Id"
                upIns(1, 70) = IIf(Cmb_Route.Text = "", 0, Cmb_Route.SelectedValue)
                upIns(0, 71) = "PartyBelt_Id"
                upIns(1, 71) = IIf(Cmb_Belt.Text = "", 0, Cmb_Belt.SelectedValue)
                upIns(0, 72) = "PartyFiler"
                upIns(1, 72) = IIf(Cmb_Filer.Text = "", 0, Cmb_Filer.SelectedIndex)
                upIns(0, 73) = "PartyNatureOfBusiness_Id"
                upIns(1, 73) = IIf(Cmb_NatureOfBusiness.Text = "", 0, Cmb_NatureOfBusiness.SelectedIndex)
                upIns(0, 74) = "PartyCreditDays"
                upIns(1, 74) = Common.MyConvertToDecimal(Txt_CreditDays.Text)
                upIns(0, 75) = "PartyReDistAllowance"
                upIns(1, 75) = IIf(Txt_ReDistAllowance.Text = "", 0, Common.MyConvertToDecimal(Txt_ReDistAllowance.Text))
                upIns(0, 76) = "PartyLeakageAllowancee"
                upIns(1, 76) = IIf(Cmb_LeakageAllowance.Text = "", 0, Cmb_LeakageAllowance.SelectedIndex)
                upIns(0, 77) = "PartyUnloadingAllowance"
                upIns(1, 77) = IIf(Cmb_UnloadingAllowance.Text = "", 0, Cmb_UnloadingAllowance.SelectedIndex)
                upIns(0, 78) = "PartyBusinessCategory_Id"
                upIns(1, 78) = IIf(Cmb_BusinessCategory.Text = "", -1, Cmb_BusinessCategory.SelectedIndex)


                upIns(0, 79) = "API_ManualConnected"
                upIns(1, 79) = ApiManual_Connected
                upIns(0, 80) = "API_Key"
                upIns(1, 80) = "'" & Replace(Txt_ApiKey.Text, "'", "`") & "'"
                upIns(0, 81) = "API_Password"
                upIns(1, 81) = "'" & Replace(Txt_ApiPassword.Text, "'", "`") & "'"



                upIns(0, 82) = "memo"
                upIns(1, 82) = "'" & Replace(Txt_Memo.Text, "'", "`") & "'"
                upIns(0, 83) = "DiscPerPc"
                upIns(1, 83) = Common.MyConvertToDecimal(Txt_DiscPerPc.Text)

                ' This builds col=value pairs for SET. It also sets customer_id to its own value,
                ' which leaves the key unchanged.
                Dim f1 As String = ""
                For i As Integer = 0 To 83
                    f1 = f1 & IIf(f1 = "", "", ",") & upIns(0, i) & "=" & upIns(1, i)
                Next
                ' Only the row whose customer_id equals the id box is updated.
                Dim cmd As MySqlCommand = New MySqlCommand("update customers set " & f1 & " where customer_id=" & Txt_CustomerId.Text, conn)
                cmd.ExecuteNonQuery()
                ' As in Add, this call must come before AddorEdit is cleared.
                Save_DeliveryDays(AddorEdit)
                'Customer_FamilyMembers Begin
                For dr As Integer = 0 To Grd_FamilyMembers.Rows.Count - 1
                    ' The last grid column holds the row's edit status. Original rows are skipped,
                    ' Inserted rows are inserted, Edited rows are updated, and Deleted rows are
                    ' deleted. Any other value is ignored.
                    Dim CurrentRowStatus = Grd_FamilyMembers.Rows(dr).Cells(Grd_FamilyMembers.ColumnCount - 1).Value
                    If CurrentRowStatus = Detail_EditStatus.Original Then
                        Continue For
                    ElseIf CurrentRowStatus = Detail_EditStatus.Inserted Then
                        With Grd_FamilyMembers.Rows(dr)
                            upIns(0, 0) = "customer_id"
                            upIns(1, 0) = Txt_CustomerId.Text
                            upIns(0, 1) = "FamilyMember_Name"
                            upIns(1, 1) = "'" & MySqlHelper.EscapeString(Convert.ToString(.Cells(1).Value)) & "'"


                            Dim f1b As String = ""
                            Dim f2b As String = ""
                            For i As Integer = 0 To 1
                                f1b = f1b & IIf(f1b = "", "", ",") & upIns(0, i)
                                f2b = f2b & IIf(f2b = "", "", ",") & upIns(1, i)
                            Next

                            Dim cmd2 As MySqlCommand = New MySqlCommand("insert into customer_familymembers (" & f1b & ") values (" & f2b & ")", conn)
                            cmd2.ExecuteNonQuery()

                        End With
                    ElseIf CurrentRowStatus = Detail_EditStatus.Edited Then
                        With Grd_FamilyMembers.Rows(dr)
                            upIns(0, 0) = "customer_id"
                            upIns(1, 0) = Txt_CustomerId.Text
                            upIns(0, 1) = "FamilyMember_Name"
                            upIns(1, 1) = "'" & MySqlHelper.EscapeString(Convert.ToString(.Cells(1).Value)) & "'"


                            Dim f1b As String = ""
                            For i As Integer = 0 To 1
                                f1b = f1b & IIf(f1b = "", "", ",") & upIns(0, i) & "=" & upIns(1, i)
                            Next
                            ' Cell 0 holds customerFamilyMember_id, which identifies the row to
                            ' update.
                            Dim cmd2 As MySqlCommand = New MySqlCommand("update customer_familymembers set " & f1b & " where customerFamilyMember_id=" & Grd_FamilyMembers.Rows(dr).Cells(0).Value, conn)
                            cmd2.ExecuteNonQuery()

                        End With
                    ElseIf CurrentRowStatus = Detail_EditStatus.Deleted Then
                        ' Deleted rows stay in the grid with their flag until this save removes
                        ' them from the table by the id in cell 0.
                        Dim cmd2 As MySqlCommand = New MySqlCommand("delete from customer_familymembers where customerFamilyMember_id=" & Grd_FamilyMembers.Rows(dr).Cells(0).Value, conn)
                        cmd2.ExecuteNonQuery()
                    End If
                Next
                'Customer_FamilyMembers End

                AddorEdit = ""
                ' The same refresh as in Add reloads the list and the saved customer when
                ' auto-refresh is on.
                Dim sender As Object = Nothing
                If AutoRefreshAfterDataManipulation = 1 Then
                    Me.Tb_Refresh_Click(Me, sender)
                    Me.Fill_All(Txt_CustomerId.Text, 0, 0, 0)
                End If
        End Select
        ' Locking happens after either branch or an unmatched mode. Every earlier Exit Sub leaves
        ' the record in its current editable state.
        SetRecordStatus("lock")
    End Sub

End Class
