' Runs the candidate registry screen of one voucher type (Me.Tag), company and fiscal year.
' Opening checks the Open right and sets the company and year combos. Setup_VoucherType then reads
' the vouchertype_oep settings, fills the pickers and calls Tb_Refresh_Click, which loads every
' candidate into ds_saletax. Fill_All shows one row and keeps RowPosition, from which browsing,
' reverting and deleting all move. AddorEdit and SetRecordStatus hold the add or edit state,
' adding, editing, deleting and searching first ask HasRight, and attachments go to the FTP folder
' named in the settings.
Imports MySql.Data.MySqlClient

' The jobs of the candidate registry around its existing save (save_saletax): open, browse with
' the navigation bar, add, edit, revert, delete, the permission picker and the list; in the
' pattern of the other HR screens.
Partial Public Class Frm_CandidatesEmployees

    ''' <summary>
    ''' Looks up the user's right_id for the named access type on this voucher type; no row
    ''' (Nothing) and a null right both read as 0. On a refusal it shows the message itself, so
    ''' callers only need to exit.
    ''' </summary>
    Private Function HasRight(AccessTypeName As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessTypeName)
        Dim HasXs As Integer = cmd.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sizes the window to the MDI parent's display area less 7 pixels as soon as its handle
    ''' exists, before it is first shown.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_CandidatesEmployees_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next field.
        If e.KeyChar = Chr(Keys.Enter) And Not Me.ActiveControl Is Nothing Then
            ' The arguments mean forward, tab stops only, into nested containers, and wrapping
            ' from the last field to the first. Marking the key handled keeps the Enter from
            ' reaching the control.
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_CandidatesEmployees_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Without the Open right the form is disposed before it is logged, parented or loaded.
        If Not HasRight("Open") Then Me.Dispose() : Exit Sub
        Log(Me.Tag, "OPEN", "")
        Me.MdiParent = mdiMain
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        Lbl_FormCaption.Text = Me.Text
        LockTextbox(Txt_DisplayId)
        Txt_Id.Visible = False
        ' The DropDown handlers are called directly to fill both lists, so the global company and
        ' year can be shown before the user opens a list. Bounded settings then override them and
        ' lock the combo.
        Cmb_Company_DropDown(Me, e)
        Cmb_FiscalYear_DropDown(Me, e)
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Company, Global_CompanyId)
        If FiscalYear_Bounded = 1 Then ShowComboText(Cmb_FiscalYear, FiscalYear_id) : Cmb_FiscalYear.Enabled = False
        If Company_Bounded = 1 Then ShowComboText(Cmb_Company, Company_Id) : Cmb_Company.Enabled = False
        ' Runs after the combos hold values, since it exits while either selected value is not
        ' numeric.
        Setup_VoucherType()
    End Sub

    ''' <summary>
    ''' Reads the screen's settings row of vouchertype_oep: the lists it picks agents, embassies,
    ''' case statuses and permissions from, and the ledger head of direct passengers' accounts.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        ' Both ids are pasted into the settings query, so a missing company or year stops the
        ' setup.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Same right lookup as HasRight but without a message: without the Setup right the tab is
        ' simply removed.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then Tab_Main.TabPages.Remove(Tab_Setup)
        ' Expected to hold the one settings row for this company, year and voucher type. With
        ' several rows the last one's values win; with none the fields keep their previous values.
        Dim ds As DataSet = MyDataSet("select * from vouchertype_oep where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_oep")
        For Each row As DataRow In ds.Tables(0).Rows
            NavigationBar_Visible = row("NavigationBar_Visible")
            StartupTab_Name = row("StartupTab_Name")
            ftpServer_address = row("ftpServer_address")
            Permission_VoucherTypeId = row("Permission_VoucherTypeId")
            Agent_VoucherTypeId = row("Agent_VoucherTypeId")
            Embassy_VoucherTypeId = row("Embassy_VoucherTypeId")
            CaseStatus_VoucherTypeId = row("CaseStatus_VoucherTypeId")
            LedgerAccHead_CoaId = row("LedgerAccHead_CoaId")
        Next
        ' The grid is filled even when the Setup tab was removed above.
        Fill_Setup(ds)
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
        ' The agents list reloads through its DropDown handler, which keeps the current agent when
        ' it is still a numeric id.
        Cmb_Agents_DropDown(Me, Nothing)
        ' The agent, embassy and case status lists come from the voucher types named in the
        ' settings row, so each change of company or year can change them; case statuses keep
        ' their display_id order.
        FillComboBox(Cmb_AgentsFind, "customers", "customer_id", "customer_name", " where vouchertype_id=" & Agent_VoucherTypeId & " order by customer_name", "")
        FillComboBox(Cmb_Embassy, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & Embassy_VoucherTypeId & " order by customertype_name", "")
        FillComboBox(Cmb_EmbassyFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & Embassy_VoucherTypeId & " order by customertype_name", "")
        FillComboBox(Cmb_CaseStatus, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & CaseStatus_VoucherTypeId & " order by display_id", "")
        FillComboBox(Cmb_CaseStatusFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where VoucherType_Id=" & CaseStatus_VoucherTypeId & " order by display_id", "")
        ' The trades are those of the permissions and of the candidates already entered.
        Cmb_TradeAppliedFor.Items.Clear()
        Cmb_TradeAppliedForFind.Items.Clear()
        ' UNION drops duplicate trades, and order by 1 sorts by the first column. Empty trades are
        ' left out on both sides; on the permissions side a null trade also fails <>''.
        For Each row As DataRow In MyDataSet("select employment_trade_category as trade from oep_permissions where employment_trade_category<>'' union select candidate_trade_category from oep_candidates where ifnull(candidate_trade_category,'')<>'' order by 1", "trades").Tables(0).Rows
            Cmb_TradeAppliedFor.Items.Add(row("trade"))
            Cmb_TradeAppliedForFind.Items.Add(row("trade"))
        Next
        ' The find combos start unpicked, and Cmd_ShowResults adds a filter only for a picked one.
        For Each C As ComboBox In {Cmb_AgentsFind, Cmb_EmbassyFind, Cmb_CaseStatusFind}
            C.SelectedIndex = -1
        Next
        ' StartupTab_Name must match a tab's key (its Name); an empty or unknown name keeps the
        ' current tab.
        If StartupTab_Name <> "" AndAlso Tab_Main.TabPages.ContainsKey(StartupTab_Name) Then Tab_Main.SelectedTab = Tab_Main.TabPages(StartupTab_Name)
        ' The screen comes up in browse mode with the candidate list reloaded for the new
        ' settings.
        SetRecordStatus("lock")
        Tb_Refresh_Click(Me, Nothing)
    End Sub

    ' The settings row, one setting a line, for the Setup tab.
    Private Sub Fill_Setup(ByVal ds As DataSet)
        ' One grid row per column of the settings table, holding the column name and its value
        ' from the first row; & "" turns a null into an empty string. With no settings row the
        ' grid shows only its headers. Setting ColumnCount to 2 on each call keeps exactly two
        ' columns however often it runs.
        Grd_Setup.Rows.Clear()
        Grd_Setup.ColumnCount = 2
        Grd_Setup.Columns(0).HeaderText = "Setting"
        Grd_Setup.Columns(1).HeaderText = "Value"
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        For Each Col As DataColumn In ds.Tables(0).Columns
            Grd_Setup.Rows.Add(Col.ColumnName, ds.Tables(0).Rows(0)(Col) & "")
        Next
    End Sub

    Private Sub Grd_Setup_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Setup.DoubleClick
        If Grd_Setup.CurrentCellAddress.Y < 0 Then Exit Sub
        ' InputBox returns an empty string on Cancel, and an empty string equals Nothing in VB
        ' string comparison. Both Cancel and an emptied box therefore leave the setting unchanged,
        ' so a setting cannot be blanked from here.
        Dim myvalue As String = InputBox(CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value), "Edit Setup", CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value))
        If myvalue <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = myvalue
            ' The column name comes from the grid and is quoted with backticks, with any backtick
            ' in it doubled; the value and the row keys go as parameters. The grid shows the new
            ' value at once, but the setting fields in memory keep the old one until
            ' Setup_VoucherType runs again.
            Dim cmd As New MySqlCommand("update vouchertype_oep set `" & CStr(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value).Replace("`", "``") & "`=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
            cmd.Parameters.AddWithValue("@value", myvalue)
            cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            cmd.Parameters.AddWithValue("@vouchertype_id", CStr(Me.Tag))
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub Cmb_Company_DropDown(sender As Object, e As EventArgs) Handles Cmb_Company.DropDown
        ' Refilled on every drop-down, so the list reflects the companies table each time it
        ' opens.
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(sender As Object, e As EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub Cmb_Company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_Company.SelectedIndexChanged, Cmb_FiscalYear.SelectedIndexChanged
        ' A company or year change during add or edit is ignored, keeping the record being entered
        ' tied to the company and year it started in. SetRecordStatus also disables both combos in
        ' that mode.
        If AddorEdit <> "" Then Exit Sub
        Setup_VoucherType()
    End Sub

    ' The agents are the parties of the agents' voucher type.
    Private Sub Cmb_Agents_DropDown(sender As Object, e As EventArgs) Handles Cmb_Agents.DropDown
        ' The selection is kept across the refill and shown again when it was a numeric id.
        Dim Agent_Id As Object = Cmb_Agents.SelectedValue
        FillComboBox(Cmb_Agents, "customers", "customer_id", "customer_name", " where vouchertype_id=" & Agent_VoucherTypeId & " order by customer_name", "")
        If IsNumeric(Agent_Id) Then ShowComboText(Cmb_Agents, Agent_Id)
    End Sub

    Private Sub Tb_Refresh_Click(sender As Object, e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Loads every candidate of this voucher type, year and company, ordered by display_id;
        ' Fill_All and the move buttons index into this list by position.
        sqlCmd_saletax = New MySqlCommand("SELECT * FROM oep_candidates WHERE vouchertype_id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and company_id=@company_id order by display_id", conn)
        sqlCmd_saletax.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_saletax.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_saletax.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_saletax.SelectCommand = sqlCmd_saletax
        ' Reset clears both data and schema, so the fill builds the table fresh rather than
        ' merging into the old rows.
        ds_saletax.Reset()
        da_saletax.Fill(ds_saletax, "oep_candidates")
        ' The candidate on screen stays on screen; otherwise the first is shown.
        Fill_All(Val(Txt_Id.Text), 0, 0)
    End Sub

    ''' <summary>
    ''' Shows the candidate with this id (or this display id), else the one at Position of the
    ''' loaded list.
    ''' </summary>
    Private Sub Fill_All(ByVal Candidate_Id As Long, ByVal Position As Long, ByVal Display_Id As Long)
        ' Even browsing needs the Search right; without it, each call shows the refusal and leaves
        ' the form as it was.
        If Not HasRight("Search") Then Exit Sub
        With ds_saletax.Tables(0)
            ' A matching candidate id or display id replaces Position. Example: Fill_All(0, 3, 0)
            ' shows the fourth row and Txt_StandingAt reads 4, while Fill_All(25, 0, 0) shows the
            ' row whose candidate_Id is 25, or row 0 if none has it.
            For i As Integer = 0 To .Rows.Count - 1
                If (Candidate_Id > 0 And .Rows(i)("candidate_Id") = Candidate_Id) Or (Display_Id > 0 And Val(.Rows(i)("display_id") & "") = Display_Id) Then Position = i
            Next
            ' The form is cleared before the range check, so an empty list or an out-of-range
            ' position leaves blank fields with StandingAt 0 and RowPosition unchanged.
            Blank_All()
            Txt_StandingCount.Text = .Rows.Count
            If Position < 0 Or Position > .Rows.Count - 1 Then Txt_StandingAt.Text = 0 : Exit Sub
            RowPosition = Position
            Txt_StandingAt.Text = Position + 1
            Dim R As DataRow = .Rows(Position)
            Txt_Id.Text = R("candidate_Id")
            Txt_DisplayId.Text = R("display_id")
            RecordOwner_UserId = R("Owner_Id")
            ' Null dates leave the pickers at the date Blank_All set, which is today.
            If Not IsDBNull(R("EntryDate")) Then Dt_EntryDate.Value = R("EntryDate")
            Txt_CandidateName.Text = R("CandidateName")
            Txt_CandidateCNIC.Text = R("CandidateCNIC")
            Txt_FatherName.Text = R("FatherName")
            Txt_FatherCNIC.Text = R("FatherCNIC")
            Txt_CandidateAddress.Text = R("CandidateAddress")
            Txt_CandidatePassportNo.Text = R("CandidatePassportNo")
            Txt_CandidatePassportPlaceOfIssue.Text = R("CandidatePassportPlaceOfIssue")
            If Not IsDBNull(R("CandidatePassportDateOfIssue")) Then Dt_CandidatePassportDateOfIssue.Value = R("CandidatePassportDateOfIssue")
            If Not IsDBNull(R("CandidatePassportExpiryDate")) Then Dt_CandidatePassportDateOfExpiry.Value = R("CandidatePassportExpiryDate")
            If Not IsDBNull(R("CandidateDOB")) Then Dt_CandidateDOB.Value = R("CandidateDOB")
            Txt_CandidatePlaceOfBirth.Text = R("CandidatePlaceOfBirth")
            Txt_CandidateDomicile.Text = R("CandidateDomicile")
            Txt_CandidateMaritalStatus.Text = R("CandidateMaritalStatus")
            Txt_NextOfKinName.Text = R("NextOfKinName")
            Txt_NextOfKinCNIC.Text = R("NextOfKinCNIC")
            Txt_NextOfKinAddress.Text = R("NextOfKinAddress")
            Txt_NextOfKinRelation.Text = R("NextOfKinRelation")
            Txt_Qualification.Text = R("Qualification")
            Txt_BankAccountTitle.Text = R("BankAccountTitle")
            Txt_BankAccountNumber.Text = R("BankAccountNumber")
            Txt_BankAccountName.Text = R("BankName")
            ' Val(… & "") turns a null permission into 0, which leaves the picker blank.
            Show_Permission(Val(R("Permission_Id") & ""))
            Txt_FSCregNo.Text = R("FSC_RegNo")
            If Not IsDBNull(R("FSC_RegDate")) Then Dt_FSCregDate.Value = R("FSC_RegDate")
            ' DirectPassengerOrAgent_Id 1 marks a direct passenger and any other value checks
            ' Agent, matching the find filter's use of 2 for agents.
            Rb_DirectPassenger.Checked = (R("DirectPassengerOrAgent_Id") = 1)
            Rb_Agent.Checked = Not Rb_DirectPassenger.Checked
            ' Agent id 0 leaves Cmb_Agents on the first item Blank_All picked.
            If R("agent_id") <> 0 Then ShowComboText(Cmb_Agents, R("agent_id"))
            Txt_OEPServiceCharges.Text = R("OEPServiceCharges")
            If Not IsDBNull(R("OEPregDate")) Then Dt_OEPregDate.Value = R("OEPregDate")
            Txt_IdNo.Text = R("IdNo")
            Txt_TashiraNo.Text = R("TashiraNo")
            Txt_EVisaNo.Text = R("EVisaNo")
            ShowComboText(Cmb_Embassy, Val(R("Embassy_Id") & ""))
            Cmb_TradeAppliedFor.Text = R("candidate_trade_category") & ""
            Txt_Sponsor.Text = R("Sponsor")
            txt_Kafeel.Text = R("kafeel")
            ShowComboText(Cmb_CaseStatus, Val(R("caseStatus_id") & ""))
            ' A null ledger account becomes 0.
            Candidate_CoaId = Val(R("Candidate_CoaId") & "")
        End With
        ' The attachment buttons appear only while a record is shown; Blank_All hides them again.
        Tb_AddDeleteDownloadAttachment.Visible = True
        Show_Attachments()
    End Sub

    ''' <summary>
    ''' Resets every field to its empty state: texts blank, dates today, Agent checked, and the
    ''' three lists on their first item when they have any. It also clears the permission picker,
    ''' the owner and ledger ids, and the attachment grid.
    ''' </summary>
    Public Sub Blank_All()
        For Each T As TextBox In {Txt_Id, Txt_DisplayId, Txt_CandidateName, Txt_CandidateCNIC, Txt_FatherName, Txt_FatherCNIC, Txt_CandidateAddress, Txt_CandidatePassportNo, Txt_CandidatePassportPlaceOfIssue, Txt_CandidatePlaceOfBirth, Txt_CandidateDomicile, Txt_CandidateMaritalStatus, Txt_NextOfKinName, Txt_NextOfKinCNIC, Txt_NextOfKinAddress, Txt_NextOfKinRelation, Txt_Qualification, Txt_BankAccountTitle, Txt_BankAccountNumber, Txt_BankAccountName, Txt_FSCregNo, Txt_OEPServiceCharges, Txt_IdNo, Txt_TashiraNo, Txt_EVisaNo, Txt_Sponsor, txt_Kafeel}
            T.Text = ""
        Next
        For Each D As DateTimePicker In {Dt_EntryDate, Dt_CandidatePassportDateOfIssue, Dt_CandidatePassportDateOfExpiry, Dt_CandidateDOB, Dt_FSCregDate, Dt_OEPregDate}
            D.Value = Today
        Next
        SlcMultiCombo_Permission.MyId = ""
        SlcMultiCombo_Permission.MyText = ""
        Txt_PermissionDetail.Text = ""
        Rb_Agent.Checked = True
        Cmb_TradeAppliedFor.Text = ""
        For Each C As ComboBox In {Cmb_Agents, Cmb_Embassy, Cmb_CaseStatus}
            If C.Items.Count > 0 Then C.SelectedIndex = 0
        Next
        Candidate_CoaId = 0
        RecordOwner_UserId = 0
        Tb_AddDeleteDownloadAttachment.Visible = False
        Grd_Attachment.RowCount = 0
    End Sub

    ''' <summary>
    ''' "lock" is browse mode with the record toolbar, "unlock" edit mode with only Save and Revert.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any status other than "unlock" means lock. Example: "unlock" enables both field panels
        ' and shows only Save and Revert. Company and year stay disabled in either mode whenever
        ' they are bounded.
        Dim Editing As Boolean = (Status = "unlock")
        Flp_Master.Enabled = Editing
        Flp_2.Enabled = Editing
        Tb_Add.Visible = Not Editing
        Tb_Delete.Visible = Not Editing
        Tb_Edit.Visible = Not Editing
        Tb_find.Visible = Not Editing
        Tb_Revert.Visible = Editing
        Tb_Save.Visible = Editing
        Tb_Navigation.Enabled = Not Editing
        Cmb_Company.Enabled = Not Editing And Company_Bounded <> 1
        Cmb_FiscalYear.Enabled = Not Editing And FiscalYear_Bounded <> 1
    End Sub

    Private Sub Tb_Add_Click(sender As Object, e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        Blank_All()
        AddorEdit = "Add"
        SetRecordStatus("unlock")
        ' candidate_Id is numbered over the whole table and display_id within this year, company
        ' and voucher type; both are shown before Save.
        Txt_Id.Text = NextAvailableID("oep_candidates", "candidate_Id", "")
        Txt_DisplayId.Text = NextAvailableID("oep_candidates", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        TabControl1.SelectedTab = TabPage1
        Txt_CandidateName.Focus()
    End Sub

    Private Sub Tb_Edit_Click(sender As Object, e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' Editing needs a candidate on screen.
        If Txt_Id.Text = "" Then Exit Sub
        AddorEdit = "Edit"
        SetRecordStatus("unlock")
        Txt_CandidateName.Focus()
    End Sub

    Private Sub Tb_Save_Click(sender As Object, e As EventArgs) Handles Tb_Save.Click
        save_saletax(e)
    End Sub

    Private Sub Tb_Revert_Click(sender As Object, e As EventArgs) Handles Tb_Revert.Click
        AddorEdit = ""
        SetRecordStatus("lock")
        ' Edits are dropped by showing the row at RowPosition again from ds_saletax; after an Add,
        ' this is the candidate shown before Add.
        Fill_All(0, RowPosition, 0)
    End Sub

    ' The candidate's own ledger account stays: postings may name it.
    Private Sub Tb_Delete_Click(sender As Object, e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim Cmd As New MySqlCommand("delete from oep_candidates where candidate_Id=@candidate_id", conn)
        Cmd.Parameters.AddWithValue("@candidate_id", Txt_Id.Text)
        Cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_CandidateName.Text)
        ' Txt_Id is cleared so the refresh does not look for the deleted id, and RowPosition is
        ' saved first because the refresh resets it to the first row. Example: deleting the last
        ' of 5 rows (position 4) leaves 4 rows, so position 4 is clamped to 3; deleting the only
        ' row gives -1 and a blank form.
        Txt_Id.Text = ""
        Dim Position As Long = RowPosition
        Tb_Refresh_Click(Me, e)
        Fill_All(0, IIf(Position > ds_saletax.Tables(0).Rows.Count - 1, ds_saletax.Tables(0).Rows.Count - 1, Position), 0)
    End Sub

#Region "Permission"
    Private Sub SlcMultiCombo_Permission_Dropdown() Handles SlcMultiCombo_Permission.Dropdown
        ' Only permissions of this year and company under the permissions voucher type from the
        ' settings row are offered, and the typed text may match anywhere in the PTN, the employer
        ' name or the trade.
        Dim cmd As New MySqlCommand("select permission_id as 'Id', concat(PTN, ' - ', Employer_Name) as 'Name', employment_trade_category as 'Trade', employment_no_of_persons_granted as 'Granted' from oep_permissions where fiscalyear_id=@fiscalyear_id and company_id=@company_id and vouchertype_id=@vouchertype_id and concat(PTN, ' ', Employer_Name, ' ', employment_trade_category) like CONCAT('%', @text, '%') order by display_id", conn)
        cmd.Parameters.AddWithValue("@text", SlcMultiCombo_Permission.MyText)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Permission_VoucherTypeId)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_Permission.Table = dt
        SlcMultiCombo_Permission.DisplayMember = "Id"
        SlcMultiCombo_Permission.ColumnsToDisplay = {"Id", "Name", "Trade", "Granted"}
    End Sub

    Private Sub SlcMultiCombo_Permission_AfterSelectEvent() Handles SlcMultiCombo_Permission.AfterSelectEvent
        ' The picked row's id goes through Show_Permission, which also fills the detail line.
        Show_Permission(Val(SlcMultiCombo_Permission.MyId))
    End Sub

    ' The picked permission in the picker, with its employer, country, trade and persons granted beside it.
    Private Sub Show_Permission(ByVal Permission_Id As Long)
        ' The picker and detail are cleared first, so id 0, or an id with no permission row,
        ' leaves all three empty.
        SlcMultiCombo_Permission.MyId = ""
        SlcMultiCombo_Permission.MyText = ""
        Txt_PermissionDetail.Text = ""
        If Permission_Id = 0 Then Exit Sub
        Dim cmd As New MySqlCommand("select * from oep_permissions where permission_id=@permission_id", conn)
        cmd.Parameters.AddWithValue("@permission_id", Permission_Id)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        If dt.Rows.Count = 0 Then Exit Sub
        With dt.Rows(0)
            SlcMultiCombo_Permission.MyId = Permission_Id
            SlcMultiCombo_Permission.MyText = .Item("PTN") & " - " & .Item("Employer_Name")
            ' Example: a permission with country C, trade T and 5 persons granted reads "C / T /
            ' granted 5".
            Txt_PermissionDetail.Text = .Item("Employer_Country") & " / " & .Item("employment_trade_category") & " / granted " & .Item("employment_no_of_persons_granted")
        End With
    End Sub
#End Region

#Region "Browse and list"
    Private Sub Move_First_Click(sender As Object, e As EventArgs) Handles Move_First.Click
        Fill_All(0, 0, 0)
    End Sub

    Private Sub Move_Previous_Click(sender As Object, e As EventArgs) Handles Move_Previous.Click
        ' On the first row there is nothing before it, and the same check keeps the index from
        ' going to -1.
        If RowPosition - 1 < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
        Else
            Fill_All(0, RowPosition - 1, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(sender As Object, e As EventArgs) Handles Move_Next.Click
        ' Example: with 5 rows and RowPosition 4, 5 > 4, so the message shows instead of a move.
        If RowPosition + 1 > ds_saletax.Tables(0).Rows.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
        Else
            Fill_All(0, RowPosition + 1, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(sender As Object, e As EventArgs) Handles Move_Last.Click
        ' On an empty list this asks for row -1, and Fill_All then shows a blank form.
        Fill_All(0, ds_saletax.Tables(0).Rows.Count - 1, 0)
    End Sub

    Private Sub Tb_find_Click(sender As Object, e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Tab_Main.SelectedTab = Tab_List
    End Sub

    Private Sub Tab_List_Click(sender As Object, e As EventArgs) Handles Tab_List.Click
        ' Without the Search right the user is sent back to the entry tab after HasRight's
        ' message.
        If Not HasRight("Search") Then Tab_Main.SelectedTab = Tab_Entry
    End Sub

    ''' <summary>
    ''' Lists the candidates of the chosen year and company that match every filled find box;
    ''' an empty box or an unpicked list filters nothing.
    ''' </summary>
    Private Sub Cmd_ShowResults_Click(sender As Object, e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' Filters are added as " and …" pieces after the fixed year, company and voucher type
        ' conditions, each with its own parameter named after its column.
        Dim Where As String = ""
        ' A new command is made each time, so the parameters of the previous search do not carry
        ' over.
        Cmd_Results = New MySqlCommand()
        For Each F As Object() In {New Object() {"CandidateName", Txt_CandidateNameFind}, New Object() {"CandidateCNIC", Txt_CandidateCNICFind}, New Object() {"CandidatePassportNo", Txt_CandidatePassportNoFind}, New Object() {"TashiraNo", Txt_TashiraNoFind}, New Object() {"IdNo", Txt_IdNoFind}, New Object() {"EVisaNo", Txt_EVisaNoFind}, New Object() {"Sponsor", Txt_SponsorFind}, New Object() {"kafeel", txt_KafeelFind}, New Object() {"candidate_trade_category", Cmb_TradeAppliedForFind}}
            ' Text filters match anywhere: typing Ali in the name box adds
            ' oep_candidates.CandidateName like @CandidateName with the value %Ali%. The trade
            ' combo is read by its text, like a text box.
            If F(1).Text <> "" Then
                Where = Where & " and oep_candidates." & F(0) & " like @" & F(0)
                Cmd_Results.Parameters.AddWithValue("@" & F(0), "%" & F(1).Text & "%")
            End If
        Next
        For Each F As Object() In {New Object() {"Embassy_Id", Cmb_EmbassyFind}, New Object() {"caseStatus_id", Cmb_CaseStatusFind}, New Object() {"agent_id", Cmb_AgentsFind}}
            ' List filters apply only when an item is picked and its value is a numeric id.
            If F(1).SelectedIndex >= 0 AndAlso IsNumeric(F(1).SelectedValue) Then
                Where = Where & " and oep_candidates." & F(0) & "=@" & F(0)
                Cmd_Results.Parameters.AddWithValue("@" & F(0), F(1).SelectedValue)
            End If
        Next
        ' Direct passengers are stored as 1 and agents as 2; with neither radio checked, both
        ' kinds are listed.
        If Rb_DirectPassengerFind.Checked Then Where = Where & " and oep_candidates.DirectPassengerOrAgent_Id=1"
        If Rb_AgentFind.Checked Then Where = Where & " and oep_candidates.DirectPassengerOrAgent_Id=2"
        ' The service-charge bounds are inclusive and independent: From alone gives charges at or
        ' above it, and both give a closed range.
        If IsNumeric(Txt_ChargesFrom.Text) Then Where = Where & " and oep_candidates.OEPServiceCharges>=@charges_from" : Cmd_Results.Parameters.AddWithValue("@charges_from", MyConvertToDecimal(Txt_ChargesFrom.Text))
        If IsNumeric(Txt_ChargesTo.Text) Then Where = Where & " and oep_candidates.OEPServiceCharges<=@charges_to" : Cmd_Results.Parameters.AddWithValue("@charges_to", MyConvertToDecimal(Txt_ChargesTo.Text))
        Cmd_Results.CommandText = "SELECT oep_candidates.candidate_Id, oep_candidates.display_id as 'Id', oep_candidates.EntryDate as 'Entry Date', oep_candidates.CandidateName as 'Name', oep_candidates.FatherName as 'Father', oep_candidates.CandidateCNIC as 'CNIC', oep_candidates.CandidatePassportNo as 'Passport', if(oep_candidates.DirectPassengerOrAgent_Id=1, 'Direct Passenger', ifnull(customers.customer_name,'')) as 'Agent', oep_candidates.candidate_trade_category as 'Trade', ifnull(embassy.customertype_name,'') as 'Embassy', ifnull(casestatus.customertype_name,'') as 'Case Status', oep_candidates.OEPServiceCharges as 'Service Charges' " & _
            "FROM oep_candidates LEFT OUTER JOIN customers ON customers.customer_id = oep_candidates.agent_id LEFT OUTER JOIN customer_type embassy ON embassy.customertype_id = oep_candidates.Embassy_Id LEFT OUTER JOIN customer_type casestatus ON casestatus.customertype_id = oep_candidates.caseStatus_id " & _
            "WHERE oep_candidates.vouchertype_id=@vouchertype_id and oep_candidates.fiscalyear_id=@fiscalyear_id and oep_candidates.company_id=@company_id" & Where & " order by oep_candidates.display_id"
        Cmd_Results.Connection = conn
        Cmd_Results.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd_Results.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd_Results.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_Results.SelectCommand = Cmd_Results
        ds_Results = New DataSet
        da_Results.Fill(ds_Results, "oep_candidates")
        ' Column 0 is candidate_Id, hidden here but read by the double-click handler to open the
        ' candidate.
        Grd_Results.DataSource = ds_Results.Tables(0)
        Grd_Results.RowHeadersVisible = False
        Grd_Results.Columns(0).Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Lbl_TotalCandidatesFound.Text = "Candidates found: " & ds_Results.Tables(0).Rows.Count
    End Sub

    Private Sub Grd_Results_DoubleClick(sender As Object, e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means a record is being added or edited, so opening another is
        ' refused.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected transaction" & vbNewLine & "A transaction is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_Entry
        ' Opens by candidate_Id within ds_saletax; a candidate missing from that list falls back
        ' to its first row.
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells(0).Value, 0, 0)
    End Sub

    Private Sub Grd_Results_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Space opens the selected result like a double-click.
        If e.KeyChar = ChrW(Keys.Space) Then Grd_Results_DoubleClick(sender, e)
    End Sub
#End Region

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As EventArgs) Handles Cmd_ShowMenu.Click
        ' Unlike the chart screen's version, this one changes only this form's button caption.
        Dim p As New Padding
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Hide &Menu"
            mdiMain.Panel1.Visible = True
        Else
            p.Left = 0
            mdiMain.Padding = p
            Cmd_ShowMenu.Text = "Show &Menu"
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' Two open forms means the main window and this one, so the last child to close shows
        ' Panel1 again.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
#Region "Attachments"
    ' Files of the record on the FTP server of the settings row (ftpServer_address), listed in
    ' oep_candidates_pic; in the pattern of the vehicle screen.
    Private Sub Show_Attachments()
        ' The three columns are created only the first time: the row id and the stored file name
        ' on the server are hidden, and the original name is shown to the user.
        If Grd_Attachment.ColumnCount = 0 Then
            Grd_Attachment.RowHeadersVisible = False
            CreateTextBoxCol(Grd_Attachment, "candpic_id", False, 0)
            CreateTextBoxCol(Grd_Attachment, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Attachment, "File Name(s)", True, 0)
        End If
        Grd_Attachment.RowCount = 0
        Dim Cmd As New MySqlCommand("select * from oep_candidates_pic where candidate_id=@id order by candpic_id", conn)
        ' Val turns an empty Txt_Id into 0 instead of failing.
        Cmd.Parameters.AddWithValue("@id", Val(Txt_Id.Text))
        Dim pics As New DataSet
        Call New MySqlDataAdapter(Cmd).Fill(pics)
        For Each R As DataRow In pics.Tables(0).Rows
            Grd_Attachment.Rows.Add(R("candpic_id"), R("pic_filename"), R("original_filename"))
        Next
    End Sub

    Private Sub Tb_AddAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_AddAttachment.Click
        If Val(Txt_Id.Text) = 0 Then Exit Sub
        Dim file As New OpenFileDialog
        file.ShowDialog()
        If file.FileName = "" Then Exit Sub
        Dim fInfo As New IO.FileInfo(file.FileName)
        ' 1048576 bytes is 1 MB (1024 × 1024), and larger files are refused before anything is
        ' uploaded.
        If fInfo.Length > 1048576 Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The stored name joins the user id, the time down to milliseconds and the original
        ' extension, so one user's uploads in different milliseconds get different names. The
        ' original name is kept in the table for display and download.
        Dim newFileName As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & fInfo.Extension
        ' ftpServer_address is joined to the name as it stands, so the settings value must end
        ' with the folder separator.
        Dim request As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & newFileName), Net.FtpWebRequest)
        request.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        request.Method = Net.WebRequestMethods.Ftp.UploadFile
        Dim fileContents As Byte() = IO.File.ReadAllBytes(file.FileName)
        Using requestStream As IO.Stream = request.GetRequestStream
            requestStream.Write(fileContents, 0, fileContents.Length)
        End Using
        ' The file is uploaded before the row is inserted, so if the upload throws, no row is
        ' written.
        request.GetResponse().Close()
        Dim NewId As Long = NextAvailableID("oep_candidates_pic", "candpic_id", "")
        Dim cmd As New MySqlCommand("insert into oep_candidates_pic (candpic_id,candidate_id,pic_filename,original_filename) values (@id,@owner,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@id", NewId)
        cmd.Parameters.AddWithValue("@owner", Val(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@pic_filename", newFileName)
        cmd.Parameters.AddWithValue("@original_filename", fInfo.Name)
        cmd.ExecuteNonQuery()
        ' The grid gets the new row directly instead of being reloaded.
        Grd_Attachment.Rows.Add(NewId, newFileName, fInfo.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DeleteAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DeleteAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim Row As DataGridViewRow = Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y)
        Dim reqFTP As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(ftpServer_address & Row.Cells("pic_filename").Value), Net.FtpWebRequest)
        reqFTP.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        ' The server file is deleted before the row; if the FTP delete throws, the row and its
        ' grid line stay.
        reqFTP.Method = Net.WebRequestMethods.Ftp.DeleteFile
        reqFTP.GetResponse().Close()
        Dim cmd As New MySqlCommand("delete from oep_candidates_pic where candpic_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", Row.Cells("candpic_id").Value)
        cmd.ExecuteNonQuery()
        Grd_Attachment.Rows.Remove(Row)
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_DownloadAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_DownloadAttachment.Click
        If Grd_Attachment.CurrentCellAddress.Y < 0 Then Exit Sub
        Dim Row As DataGridViewRow = Grd_Attachment.Rows(Grd_Attachment.CurrentCellAddress.Y)
        Dim wc As New Net.WebClient()
        wc.Credentials = New Net.NetworkCredential(My.Settings.AttachmentsFtp_User, My.Settings.AttachmentsFtp_Password)
        Dim saveit As New SaveFileDialog
        ' The save dialog proposes the original file name, while the download fetches the stored
        ' name from the server.
        saveit.FileName = Row.Cells("File Name(s)").Value
        If saveit.ShowDialog() <> DialogResult.OK Then Exit Sub
        wc.DownloadFile(ftpServer_address & Row.Cells("pic_filename").Value, saveit.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub
#End Region
End Class
