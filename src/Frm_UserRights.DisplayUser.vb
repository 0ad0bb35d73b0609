' Shows one user record from ds_user in the rights form's controls. It decrypts the stored secrets
' and runs a separate Common.MyDataSet lookup to turn each stored id into a display name. It then
' locks the record and, when ModuleDetail_visible is 1, rebuilds two grids over the shared conn.
' Grd_Rights gets one row per module, with "X" marking each granted access type. Grd_RightsDetail
' is built afterwards from Grd_Rights' module ids, so the order of the two blocks matters. Any
' runtime error goes to one Retry/Cancel prompt, where Retry re-runs the failing statement.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_UserRights
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RowPosition indexes ds_user.Tables(0). It reads that row's columns into the form, sets
    ''' RecordOwner_UserId, and refills the rights grids for that user.
    ''' </summary>
    Private Sub Fill_All(ByVal RowPosition As Long)
        Dim WorkingHourStart As New TimeSpan
        Dim WorkingHourEnd As New TimeSpan
        ' Every error below jumps to LogError. From there, Resume re-executes the exact statement
        ' that failed rather than restarting the method.
        On Error GoTo LogError
        ' Any out-of-range position takes one of these three exits, and each calls Blank_All. For
        ' example, with 3 rows, positions -1 and 3 are both rejected, and only 0 to 2 are filled.
        If ds_user.Tables(0).Rows.Count = 0 Then
            Blank_All()
            Exit Sub
        End If
        If RowPosition < 0 Then
            Call Blank_All()
            Exit Sub
        End If
        If RowPosition > ds_user.Tables(0).Rows.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        ' Blank_All runs before any field is set. Several MyText assignments further down happen
        ' only when their lookup finds a row, so a control whose lookup finds nothing keeps
        ' whatever it showed before this method.
        Blank_All()
        RecordOwner_UserId = ds_user.Tables(0).Rows(RowPosition).Item("Owner_Id")
        Txt_UserId.Text = ds_user.Tables(0).Rows(RowPosition).Item("user_id").ToString
        Txt_UserName.Text = ds_user.Tables(0).Rows(RowPosition).Item("user_name")
        Txt_Password.Visible = False
        ' The login password is decrypted with a fixed key and placed in a hidden textbox, so the
        ' value is loaded without being displayed.
        Txt_Password.Text = AES_Decrypt(ds_user.Tables(0).Rows(RowPosition).Item("password"), "YOUR_AES_KEY")
        SlcMultiCombo_Coa.MyId = ds_user.Tables(0).Rows(RowPosition).Item("coa_id")
        ' The account name is looked up by coa_id. If no coa row matches, the text is set to "" so
        ' the combo never keeps another user's name.
        Dim SqlStr As String = "select coa_name from coa where coa_id=" & ds_user.Tables(0).Rows(RowPosition).Item("coa_id")
        Dim CoaNameDs As DataSet = Common.MyDataSet(SqlStr, "coa")
        If CoaNameDs.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Coa.MyText = CoaNameDs.Tables(0).Rows(0).Item("coa_name")
        Else
            SlcMultiCombo_Coa.MyText = ""
        End If
        ' A tag_Visible_User value of 1 gives Checked, and any other value gives Unchecked. The
        ' same 1-means-on rule is used for the audit, working-hours and multi-login flags.
        Chk_Tag.CheckState = IIf(ds_user.Tables(0).Rows(RowPosition).Item("tag_Visible_User") = 1, CheckState.Checked, CheckState.Unchecked)
        SlcMultiCombo_Tag.MyId = ds_user.Tables(0).Rows(RowPosition).Item("tag_id")
        SqlStr = "select customertype_name from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("tag_id")
        Dim TagNameDs As DataSet = Common.MyDataSet(SqlStr, "customer_type")
        If TagNameDs.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Tag.MyText = TagNameDs.Tables(0).Rows(0).Item("customertype_name")
        Else
            SlcMultiCombo_Tag.MyText = ""
        End If
        ' Unlike the password, Valid_Upto is decrypted with the user name as the key. An empty
        ' column shows today's date. If the decrypted text equals the fixed marker string, today's
        ' date is shown too; otherwise the decrypted text is converted by MySqlDateTime. IIf
        ' evaluates both branches, so the decryption runs twice here.
        If ds_user.Tables(0).Rows(RowPosition).Item("Valid_Upto") <> "" Then
            Dt_ValildUpto.Value = MySqlDateTime(IIf(AES_Decrypt(ds_user.Tables(0).Rows(RowPosition).Item("Valid_Upto"), Txt_UserName.Text) = "abcdefgh", Today, AES_Decrypt(ds_user.Tables(0).Rows(RowPosition).Item("Valid_Upto"), Txt_UserName.Text)))
        Else
            Dt_ValildUpto.Value = Today
        End If
        ' user_type is stored 1-based and the combo index is 0-based. For example, user_type 3
        ' selects index 2.
        Cmb_UserType.SelectedIndex = ds_user.Tables(0).Rows(RowPosition).Item("user_type") - 1
        Chk_AuditUser.CheckState = IIf(ds_user.Tables(0).Rows(RowPosition).Item("audituser_enabled") = 1, CheckState.Checked, CheckState.Unchecked)
        Chk_WorkingHours.CheckState = IIf(ds_user.Tables(0).Rows(RowPosition).Item("WorkingHours_Enabled") = 1, CheckState.Checked, CheckState.Unchecked)
        ' The working hours are stored as time-of-day spans, and the pickers need a full DateTime.
        ' Adding the span to today gives, for example, 09:30:00 becoming today at 9:30 AM.
        Dt_WorkingHoursStart.Value = Today.Add(CType(ds_user.Tables(0).Rows(RowPosition).Item("WorkingHours_Start"), TimeSpan))
        Dt_WorkingHoursEnd.Value = Today.Add(CType(ds_user.Tables(0).Rows(RowPosition).Item("WorkingHours_End"), TimeSpan))
        ' All seven day boxes are reset first. Each box is then checked only when its column is
        ' exactly 1, so a day whose column is not 1 stays unchecked.
        chk_DDfri.CheckState = CheckState.Unchecked
        chk_DDMonday.CheckState = CheckState.Unchecked
        chk_DDsat.CheckState = CheckState.Unchecked
        chk_DDsunday.CheckState = CheckState.Unchecked
        chk_DDthursday.CheckState = CheckState.Unchecked
        chk_DDTuesday.CheckState = CheckState.Unchecked
        chk_DDwednesday.CheckState = CheckState.Unchecked
        If ds_user.Tables(0).Rows(RowPosition).Item("Sunday_Working") = 1 Then
            chk_DDsunday.CheckState = CheckState.Checked
        End If
        If ds_user.Tables(0).Rows(RowPosition).Item("Monday_Working") = 1 Then
            chk_DDMonday.CheckState = CheckState.Checked
        End If
        If ds_user.Tables(0).Rows(RowPosition).Item("Tuesday_Working") = 1 Then
            chk_DDTuesday.CheckState = CheckState.Checked
        End If
        If ds_user.Tables(0).Rows(RowPosition).Item("Wednesday_Working") = 1 Then
            chk_DDwednesday.CheckState = CheckState.Checked
        End If
        If ds_user.Tables(0).Rows(RowPosition).Item("Thursday_Working") = 1 Then
            chk_DDthursday.CheckState = CheckState.Checked
        End If
        If ds_user.Tables(0).Rows(RowPosition).Item("Friday_Working") = 1 Then
            chk_DDfri.CheckState = CheckState.Checked
        End If
        If ds_user.Tables(0).Rows(RowPosition).Item("Saturday_Working") = 1 Then
            chk_DDsat.CheckState = CheckState.Checked
        End If
        Txt_Message.Text = ds_user.Tables(0).Rows(RowPosition).Item("message")
        Chk_MultiLoginAllowed.CheckState = IIf(ds_user.Tables(0).Rows(RowPosition).Item("MultiLogin") = 1, CheckState.Checked, CheckState.Unchecked)
        ' The flag columns are assigned straight to Checked and rely on implicit conversion to
        ' Boolean. A zero gives False and any nonzero value gives True.
        Chk_BackDateEntryAllowed.Checked = ds_user.Tables(0).Rows(RowPosition).Item("BackDateEntry_Allowed")
        Txt_BackDateEntryAllowedDays.Text = ds_user.Tables(0).Rows(RowPosition).Item("BackDateEntry_DaysAllowed")
        Chk_TimeServer.Checked = ds_user.Tables(0).Rows(RowPosition).Item("TimeServer_Bounded")
        Txt_TimeServer.Text = ds_user.Tables(0).Rows(RowPosition).Item("TimeServer_Name")
        Chk_Company.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Company_Bounded")
        SlcMultiCombo_Company.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Company_id")
        Chk_FiscalYear.Checked = ds_user.Tables(0).Rows(RowPosition).Item("FiscalYear_Bounded")
        SlcMultiCombo_FiscalYear.MyId = ds_user.Tables(0).Rows(RowPosition).Item("FiscalYear_id")
        Chk_Letterhead.Checked = ds_user.Tables(0).Rows(RowPosition).Item("LetterHead_Bounded")
        SlcMultiCombo_Letterhead.MyId = ds_user.Tables(0).Rows(RowPosition).Item("LetterHead_id")
        SlcMultiCombo_StartupVouchertype.MyId = ds_user.Tables(0).Rows(RowPosition).Item("startupVouchertype_id")
        Chk_CashBook.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Cash_Bounded")
        SlcMultiCombo_CashBook.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Cash_Id")
        Chk_BankBook.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Bank_Bounded")
        SlcMultiCombo_BankBook.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Bank_Id")
        Chk_DeductionBook.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Deduction_Bounded")
        SlcMultiCombo_DeductionBook.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Deduction_Id")
        Chk_Location.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Location_Bounded")
        SlcMultiCombo_Location.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Location_id")
        Chk_Rep.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Rep_Bounded")
        SlcMultiCombo_Rep.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Rep_id")
        Chk_Middleman.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Middleman_Bounded")
        SlcMultiCombo_Middleman.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Middleman_Id")
        Chk_PaymentTerms.Checked = ds_user.Tables(0).Rows(RowPosition).Item("PaymentTerm_Bounded")
        SlcMultiCombo_PaymentTerms.MyId = ds_user.Tables(0).Rows(RowPosition).Item("PaymentTerm_Id")
        Chk_Currency.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Currency_Bounded")
        SlcMultiCombo_Currency.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Currency_Id")
        Chk_Consultant.Checked = ds_user.Tables(0).Rows(RowPosition).Item("Consultant_Bounded")
        SlcMultiCombo_Consultant.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Consultant_Id")
        Chk_DeliveryRoutes.Checked = ds_user.Tables(0).Rows(RowPosition).Item("DeliveryRoute_Bounded")
        SlcMultiCombo_DeliveryRoutes.MyId = ds_user.Tables(0).Rows(RowPosition).Item("DeliveryRoute_Id")
        Chk_SendBackupEmail.Checked = ds_user.Tables(0).Rows(RowPosition).Item("BackupEmailSending_Enabled")
        Dt_EmailSendingTime.Value = ds_user.Tables(0).Rows(RowPosition).Item("BackupEmailSending_Time")
        Txt_GmailId.Text = ds_user.Tables(0).Rows(RowPosition).Item("BackupEmailSending_GmailId")
        Txt_GmailPassword.Visible = False
        ' The mail password uses the same fixed key and hidden-textbox handling as the login
        ' password.
        Txt_GmailPassword.Text = AES_Decrypt(ds_user.Tables(0).Rows(RowPosition).Item("BackupEmailSending_GmailPassword"), "YOUR_AES_KEY")
        Txt_SendtoEmailAddress.Text = ds_user.Tables(0).Rows(RowPosition).Item("BackupEmailSending_SendToEmailAddress")
        ' From here on, each bound id is turned into a display name by its own query. Unlike the
        ' account and tag lookups above, these only assign MyText when a row is found and have no
        ' else branch.
        Dim FiscalYearsds As DataSet = Common.MyDataSet("select * from fiscalyear where fiscalyear_id=" & ds_user.Tables(0).Rows(RowPosition).Item("FiscalYear_id"), "fiscalyear")
        If FiscalYearsds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_FiscalYear.MyText = FiscalYearsds.Tables(0).Rows(0).Item("FiscalYear_name")
        End If
        Dim companiessds As DataSet = Common.MyDataSet("select * from companies where companies_id=" & ds_user.Tables(0).Rows(RowPosition).Item("Company_id"), "companies")
        If companiessds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Company.MyText = companiessds.Tables(0).Rows(0).Item("companies_name")
        End If
        Dim lettserheadsds As DataSet = Common.MyDataSet("select * from letterheads where LetterHead_id=" & ds_user.Tables(0).Rows(RowPosition).Item("LetterHead_id"), "letterheads")
        If lettserheadsds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Letterhead.MyText = lettserheadsds.Tables(0).Rows(0).Item("LetterHead_name")
        End If
        Dim startupVouchertype As DataSet = Common.MyDataSet("select * from vouchertype where vouchertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("startupVouchertype_id"), "vouchertype")
        If startupVouchertype.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_StartupVouchertype.MyText = startupVouchertype.Tables(0).Rows(0).Item("vouchertype_name")
        End If
        ' Location, rep, delivery route, middleman, currency and consultant ids are all resolved
        ' against the customer_type table and its customertype_name column.
        Dim locationSds As DataSet = Common.MyDataSet("select * from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("Location_id"), "customer_type")
        If locationSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Location.MyText = locationSds.Tables(0).Rows(0).Item("customertype_name")
        End If
        Dim repSds As DataSet = Common.MyDataSet("select * from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("rep_id"), "customer_type")
        If repSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Rep.MyText = repSds.Tables(0).Rows(0).Item("customertype_name")
        End If
        Dim DeliveryRoutesSds As DataSet = Common.MyDataSet("select * from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("DeliveryRoute_Id"), "customer_type")
        If DeliveryRoutesSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_DeliveryRoutes.MyText = DeliveryRoutesSds.Tables(0).Rows(0).Item("customertype_name")
        End If
        Dim MiddlemanSds As DataSet = Common.MyDataSet("select * from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("middleman_id"), "customer_type")
        If MiddlemanSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Middleman.MyText = MiddlemanSds.Tables(0).Rows(0).Item("customertype_name")
        End If
        Dim PaymentTermsSds As DataSet = Common.MyDataSet("select * from paymentterms where PaymentTerm_Id=" & ds_user.Tables(0).Rows(RowPosition).Item("PaymentTerm_Id"), "paymentterms")
        If PaymentTermsSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_PaymentTerms.MyText = PaymentTermsSds.Tables(0).Rows(0).Item("PaymentTerm_Name")
        End If
        Dim CurrencySds As DataSet = Common.MyDataSet("select * from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("currency_id"), "customer_type")
        If CurrencySds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Currency.MyText = CurrencySds.Tables(0).Rows(0).Item("customertype_name")
        End If
        Dim ConsultantSds As DataSet = Common.MyDataSet("select * from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("consultant_id"), "customer_type")
        If ConsultantSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Consultant.MyText = ConsultantSds.Tables(0).Rows(0).Item("customertype_name")
        End If
        ' The cash, bank and deduction books are resolved against the coa table, the same as the
        ' account combo.
        Dim CashBookSds As DataSet = Common.MyDataSet("select * from coa where coa_id=" & ds_user.Tables(0).Rows(RowPosition).Item("Cash_Id"), "coa")
        If CashBookSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_CashBook.MyText = CashBookSds.Tables(0).Rows(0).Item("coa_name")
        End If
        Dim BankBookSds As DataSet = Common.MyDataSet("select * from coa where coa_id=" & ds_user.Tables(0).Rows(RowPosition).Item("Bank_Id"), "coa")
        If BankBookSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_BankBook.MyText = BankBookSds.Tables(0).Rows(0).Item("coa_name")
        End If
        Dim DeductionBookSds As DataSet = Common.MyDataSet("select * from coa where coa_id=" & ds_user.Tables(0).Rows(RowPosition).Item("Deduction_Id"), "coa")
        If DeductionBookSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_DeductionBook.MyText = DeductionBookSds.Tables(0).Rows(0).Item("coa_name")
        End If
        ' A Bureau_Id of 0 means no bureau and leaves the box unchecked. ShowComboText receives
        ' the id either way.
        Chk_Bureau.Checked = IIf(ds_user.Tables(0).Rows(RowPosition).Item("Bureau_Id") = 0, False, True)
        ShowComboText(Cmb_Bureau, ds_user.Tables(0).Rows(RowPosition).Item("Bureau_Id"))
        Chk_Reporter.Checked = IIf(ds_user.Tables(0).Rows(RowPosition).Item("Reporter_Id") = 0, False, True)
        ' For the reporter, MyId is set only when the lookup finds a row, whereas the other combos
        ' get MyId straight from the record.
        Dim ReporterSds As DataSet = Common.MyDataSet("select * from customer_type where customertype_id=" & ds_user.Tables(0).Rows(RowPosition).Item("Reporter_Id"), "customer_type")
        If ReporterSds.Tables(0).Rows.Count > 0 Then
            SlcMultiCombo_Reporter.MyId = ds_user.Tables(0).Rows(RowPosition).Item("Reporter_Id")
            SlcMultiCombo_Reporter.MyText = ReporterSds.Tables(0).Rows(0).Item("customertype_name")
        End If
        Txt_FBRPOS_ID.Text = ds_user.Tables(0).Rows(RowPosition).Item("FBR_POS_ID")
        Txt_FBRPOS_CODE.Text = ds_user.Tables(0).Rows(RowPosition).Item("FBR_POS_Code")
        ' The record is shown locked, and the tab-change handler is called directly with Nothing
        ' as its event args so the current tab refreshes for this user.
        SetRecordStatus("lock")
        TabControl1_SelectedIndexChanged(Me, Nothing)
        ' Clearing the grid also matters for the detail loop below, which walks these rows and
        ' would otherwise include the previous user's modules.
        Grd_Rights.RowCount = 0
        If ModuleDetail_visible = 1 Then
            ' The ORDER BY keeps all rows of one module next to each other. The grouping loop
            ' below relies on this, because it only compares each row with the one before it.
            Dim SqlCmd As New MySqlCommand("SELECT rights.right_id, rights.module_id, vouchertype.vouchertype_name, rights.accesstype_id, access_types.accesstype_name " & _
                                           " FROM rights " & _
                                           " INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " & _
                                           " INNER JOIN access_types ON rights.accesstype_id = access_types.accesstype_id " & _
                                           " INNER JOIN menu_type on menu_type.menutype_id=vouchertype.MenuType_Id " & _
                                           " WHERE (rights.user_id = @user_id) " & _
                                           " ORDER BY vouchertype.MenuType_Id, seq_id, rights.module_id, rights.accesstype_id", conn)
            ' The user id is passed as a parameter here, while the lookup queries elsewhere build
            ' their SQL by string concatenation.
            SqlCmd.Parameters.AddWithValue("@user_id", ds_user.Tables(0).Rows(RowPosition).Item("user_id"))
            Dim SqlDs As New DataSet
            Dim MyDataAdapter As New MySqlDataAdapter
            MyDataAdapter.SelectCommand = SqlCmd
            MyDataAdapter.Fill(SqlDs, "rights")
            Dim SrNo As Integer = 0
            Dim ModuleIdOld As Integer = 0
            Dim AccessTypeIdCounter As Integer = 1
            ' Each new Module_Id adds a grid row holding right_id, module id and name in cells 0
            ' to 2. Every access type marks cell accesstype_id + 2 with "X". For example, rows
            ' (5,1), (5,3), (7,2) give module 5 marks in cells 3 and 5, and module 7 a mark in
            ' cell 4.
            For i As Integer = 0 To SqlDs.Tables(0).Rows.Count - 1
                With SqlDs.Tables(0).Rows(i)
                    ' ModuleIdOld starts at 0, so the first row with a nonzero module id always
                    ' opens a new grid row. Later rows of the same module mark the last grid row.
                    If .Item("Module_Id") = ModuleIdOld Then
                        Grd_Rights.Rows(Grd_Rights.Rows.Count - 1).Cells.Item(.Item("accesstype_id") + 2).Value = "X"
                    ElseIf .Item("Module_Id") <> ModuleIdOld Then
                        AccessTypeIdCounter = 1
                        ' The stored right_id is the one from the first query row of each module.
                        Grd_Rights.Rows.Add(.Item("right_id"), .Item("Module_Id"), .Item("vouchertype_name"))
                        Grd_Rights.Rows(Grd_Rights.Rows.Count - 1).Cells.Item(.Item("accesstype_id") + 2).Value = "X"
                    End If
                    ModuleIdOld = .Item("Module_Id")
                End With
            Next
            Grd_Rights.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Rights.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            ' Sorting is disabled so the grid keeps the query's menu-type and sequence order, with
            ' column headers unable to reorder it.
            For Each Col As DataGridViewColumn In Grd_Rights.Columns
                Col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End If
        ' The tree is disabled while the detail grid is rebuilt. It is re-enabled at the end, and
        ' also when the error prompt is cancelled.
        Tvw_COA.Enabled = False
        Grd_RightsDetail.RowCount = 0
        If ModuleDetail_visible = 1 Then
            ' For every module row in Grd_Rights and every access type with type_id 1, one
            ' rights_detail query runs. With 2 modules and 3 access types that is 6 queries, and
            ' at least 6 detail rows. The access type list is re-queried once per module.
            For ct As Integer = 0 To Grd_Rights.Rows.Count - 1
                Dim AccessTypeRotsS As DataSet
                AccessTypeRotsS = Common.MyDataSet("select * from access_types where type_id=1 order by accesstype_id", "access_types")
                For i As Integer = 0 To AccessTypeRotsS.Tables(0).Rows.Count - 1
                    ' The user id comes from Txt_UserId, filled from this record at the start of
                    ' the method, and the module id comes from cell 1 of the rights grid.
                    Dim rightsDetailDs As DataSet = Common.MyDataSet("select * from rights_detail WHERE user_id = " & Txt_UserId.Text & " and module_id=" & Grd_Rights.Rows(ct).Cells(1).Value & " and accesstype_id=" & AccessTypeRotsS.Tables(0).Rows(i).Item("accesstype_id"), "rights_detail")
                    If rightsDetailDs.Tables(0).Rows.Count > 0 Then
                        For ctr As Integer = 0 To rightsDetailDs.Tables(0).Rows.Count - 1
                            With rightsDetailDs.Tables(0).Rows(ctr)
                                Grd_RightsDetail.Rows.Add(.Item("rightsdetail_id"), .Item("module_id"), .Item("user_id"), .Item("accesstype_id"), .Item("Value"))
                                ' DoEvents lets the form repaint during the long fill, but it also
                                ' lets other queued UI events run before the grid is complete.
                                Application.DoEvents()
                            End With
                        Next
                    Else
                        ' When no detail row exists, a row is still added, with a random number in
                        ' the id column and a value of 0. This way each module and access type
                        ' pair appears in the grid.
                        Grd_RightsDetail.Rows.Add(Rnd(), Grd_Rights.Rows(ct).Cells(1).Value, Txt_UserId.Text, AccessTypeRotsS.Tables(0).Rows(i).Item("accesstype_id"), 0)
                    End If
                Next
            Next
        End If
        Tvw_COA.Enabled = True
        Exit Sub
LogError:
        ' The prompt shows the error text and number. Retry re-runs the failed statement, so a
        ' lasting error brings the prompt back each time. Cancel re-enables the tree and leaves
        ' the method with the form partly filled.
        Select Case MsgBox(Err.Description & "(" & Err.Number & ")" & vbCrLf, vbRetryCancel)
            Case vbAbort
            Case vbRetry
                Resume
            Case vbCancel
                Tvw_COA.Enabled = True
        End Select
    End Sub
End Class
