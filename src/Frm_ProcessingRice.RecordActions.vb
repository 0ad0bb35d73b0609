' Runs the milling job header screen, from opening checks through record entry, navigation,
' search, party lookups and file attachments. On show it fills the fiscal year and company combos,
' reads this voucher type's settings into form fields, loads the header list into ds_contract and
' shows the current record locked. Add and Edit set AddorEdit and unlock the header. Save writes
' the header and reloads. Navigation moves RowPosition over ds_contract's default view and hands
' it to Fill_All, while search queries straight into a separate results grid. Attachments go to
' the FTP folder at ftpServer_address, with a processrice_pic row kept for each file.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net
''' <summary>
''' The shell of the milling job screen, which no piece held: opening, settings, list, add, edit,
''' save, revert, delete, navigation, search, party history, pickers and attachments. Ported from
''' the sibling rice screens (Frm_SaleRice, Frm_StockTransferRice, Frm_PurchaseContract) onto this
''' form's controls and the processrice tables. As in the sale, the header is saved here and the
''' detail lines are written by their dialogs once the record is saved.
''' </summary>
Partial Public Class Frm_ProcessingRice
    Inherits System.Windows.Forms.Form

#Region "Form Event"
    ''' <summary>
    ''' Places the form at the top-left corner and sizes it to the MDI parent's display area less 7
    ''' pixels each way, before Shown runs.
    ''' </summary>
    Private Sub Frm_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_ProcessingRice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown can fire after the form was disposed, so nothing runs unless the handle still
        ' exists.
        If Not Created Then Exit Sub
        ' Lets the form paint before the right check and the database loads below.
        Application.DoEvents()
        ' Without the Open right the form is disposed at once, so no combo, setting or list is
        ' loaded.
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        Lbl_FormCaption.Text = Me.Text
        Cursor.Current = Cursors.WaitCursor
        ' Keeps this form's menu button text in step with whether the MDI menu panel is showing.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When the user is bound to one fiscal year the combo is locked to it; otherwise it starts
        ' on the global year and can be changed.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
        ' Same binding rule for the company: locked to Company_Id when bound, otherwise defaulting
        ' to the global company.
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' Must follow the combo fills, because both Setup_VoucherType and Tb_Refresh_Click exit
        ' when either combo has no numeric SelectedValue.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)

        Dt_From.Checked = True
        Dt_To.Checked = True
        Dt_From.Value = Today
        ' Search range defaults to the whole of today: midnight plus one day gives next midnight,
        ' and minus one second gives 23:59:59 today.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))

        ' Txt_Id is still empty here, so Fill_All receives id 0; the record is then locked for
        ' browsing.
        revert_contract()
    End Sub

    ''' <summary>
    ''' Reads this screen's row of vouchertype_processrice (the lists it picks from, defaults,
    ''' what is shown, the print layout), fills the Setup tab for users with the Setup right, and
    ''' builds the detail grids.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Created Then Exit Sub
        ' Skips quietly while the combos are unfilled or blank, leaving the settings fields at
        ' their earlier values.
        If IsNumeric(Cmb_FiscalYear.SelectedValue) = False Or IsNumeric(Cmb_Company.SelectedValue) = False Then Exit Sub
        ' Settings are keyed by company, fiscal year and this form's voucher type, which is held
        ' in Tag.
        Dim cmd As New MySqlCommand("select * from vouchertype_processrice where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim Settings As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(Settings)

        ' Tell is False, so a user without the Setup right simply loses the tab instead of seeing
        ' a message.
        If Not HasRight("Setup", False) Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' One grid row per settings column; with no settings row the names still appear and
            ' every value is blank.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            For Each Col As DataColumn In Settings.Columns
                Grd_Setup.Rows.Add(Col.ColumnName, IIf(Settings.Rows.Count > 0, Settings.Rows(0)(Col) & "", ""))
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' With no settings row, the visibility, pickers, job type lists, attachment grid and
        ' detail grids below are never set up.
        If Settings.Rows.Count = 0 Then Exit Sub

        Dim dr As DataRow = Settings.Rows(0)
        ' These form fields feed the party pickers, party history, attachments and visibility for
        ' the rest of the session.
        ProcessContractor_VoucherTypeId = dr!ProcessContractor_VoucherTypeId
        Customer_VoucherTypeId = dr!Customer_VoucherTypeId
        fileattachment_visible = dr!fileattachment_visible
        ftpServer_address = dr!ftpServer_address
        FinancialEntries = dr!FinancialEntries
        Article_VoucherTypeId = dr!Article_VoucherTypeId
        Brand_VoucherTypeId = dr!Brand_VoucherTypeId
        Location_VoucherTypeId = dr!Location_VoucherTypeId
        ProcessJobType_VouchertypeId = dr!ProcessJobType_VouchertypeId
        PurchaseRice_VoucherTypeId = dr!PurchaseRice_VoucherTypeId
        LinkWith_VoucherTypeId = dr!LinkWith_VoucherTypeId
        crop_VoucherTypeId = dr!crop_VoucherTypeId
        PrintType_Id = dr!PrintType_Id
        Role_Id = dr!Role_Id
        ProcessContractor_DefaultId = dr!ProcessContractor_DefaultId
        Customer_DefaultId = dr!Customer_DefaultId
        ProcessJobType_DefaultId = dr!ProcessJobType_DefaultId
        ProcessContractor_Visible = dr!ProcessContractor_Visible
        Customer_Visible = dr!Customer_Visible
        ProcessJobType_Visible = dr!ProcessJobType_Visible

        ' A visibility setting must be exactly 1 to show its label and picker; any other value
        ' hides both.
        Lbl_Folio.Visible = (ProcessContractor_Visible = 1)
        SlcMultiCombo_ProcessingCont.Visible = (ProcessContractor_Visible = 1)
        Label7.Visible = (Customer_Visible = 1)
        SlcMultiCombo_Customer.Visible = (Customer_Visible = 1)
        Label8.Visible = (ProcessJobType_Visible = 1)
        Cmb_ProcessJobType.Visible = (ProcessJobType_Visible = 1)

        ' The job types are the items of the list the settings name.
        For Each Cmb In {Cmb_ProcessJobType, Cmb_FindProcessJobType}
            ' The entry and search combos both list the active items of the job type list named in
            ' the settings, sorted by name.
            FillComboBox(Cmb, "items", "item_id", "item_name", " where active=1 and vouchertype_id=" & ProcessJobType_VouchertypeId & " order by item_name", "")
        Next
        ' Leaves the search combo empty so Cmd_ShowResults adds no job type filter until one is
        ' picked.
        Cmb_FindProcessJobType.SelectedIndex = -1

        ' The attachment actions read the two hidden columns by name (row id and stored server
        ' file name); only the original file name is shown.
        With Grd_Pics
            .ColumnCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Pics, "processricepic_id", False, 0)
            CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
        End With
        SetupDetailGrids()
    End Sub

    Private Sub tb_Close_Click(sender As System.Object, e As System.EventArgs) Handles tb_Close.Click
        ' When two forms are open, this one included, the MDI menu panel is shown again with its
        ' 230-pixel left padding.
        If My.Application.OpenForms.Count = 2 Then
            Dim pad As New Padding
            pad.Left = 230
            mdiMain.Padding = pad
            mdiMain.Panel1.Visible = True
        End If
        ' The close is logged against the voucher type before the form is disposed.
        Log(CInt(Me.Tag), "CLOSE", "")
        Me.Dispose()
    End Sub

    Private Sub Cmd_ShowMenu_Click(sender As Object, e As System.EventArgs) Handles Cmd_ShowMenu.Click
        Dim pad As New Padding
        ' Toggles the MDI menu panel, sets padding to 230 or 0 pixels to match, and updates the
        ' button caption on every open form.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            pad.Left = 230
            mdiMain.Padding = pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            pad.Left = 0
            mdiMain.Padding = pad
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        ' Looks only at each form's top-level controls, skipping the MDI parent itself.
        For Each Frm As Form In My.Application.OpenForms
            If UCase(Frm.Name) = "MDIMAIN" Then Continue For
            For Each ctrl As Control In Frm.Controls
                If ctrl.Name = ControlName Then
                    ctrl.Text = NewText
                    ' For each form holding the button, the MDI children are either cascaded or
                    ' that form is resized to fill the display area, depending on the global
                    ' setting.
                    If Common.AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        Frm.Left = 0
                        Frm.Top = 0
                        Frm.Width = mdiMain.DisplayRectangle.Width - 7
                        Frm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    ' Stops at the first control with that name on the current form.
                    Exit For
                End If
            Next
        Next
    End Sub
#End Region

#Region "Record"
    Private Function HasRight(ByVal AccessType As String, Optional ByVal Tell As Boolean = True) As Boolean
        ' A right exists when a rights row joins this voucher type, the user found by the login
        ' name and the access type found by name; any result converting to 0 counts as no right.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            If Tell Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' "lock" shows a saved record read-only (its header disabled, as the purchase and transfer
    ''' screens do), with the detail toolbars that add,
    ''' edit and delete its lines; "unlock" opens the header for entry and hides the lines.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        ' Any status other than "lock" or "unlock" leaves every control unchanged.
        Dim Locked As Boolean = (Status = "lock")
        If Status <> "lock" And Status <> "unlock" Then Exit Sub
        LockTextbox(Txt_Id)
        LockTextbox(Txt_DisplayId)
        ' Attachments show only for a locked, saved record (id above 0) and only when the
        ' attachment setting is 1.
        Panel_Pics.Visible = Locked And MyConvertToDecimal(Txt_Id.Text) > 0 And fileattachment_visible = 1
        Tb_Add.Visible = Locked
        Tb_Delete.Visible = Locked
        Tb_Edit.Visible = Locked
        Tb_find.Visible = Locked
        Tb_Print.Visible = Locked
        Tb_Navigation.Visible = Locked
        Tb_Revert.Visible = Not Locked
        Tb_Save.Visible = Not Locked
        ' The six detail toolbars need a saved header id, so a record that was never saved shows
        ' no line tools even when locked.
        For Each Tb In {Tb_AddDeleteEdit_Input, Tb_AddDeleteEdit_OutputCore, Tb_AddDeleteEdit_OutputBy, Tb_AddDeleteEdit_Loading, Tb_AddDeleteEdit_DustPowder, Tb_AddDeleteEdit_Services}
            Tb.Visible = Locked And MyConvertToDecimal(Txt_Id.Text) > 0
        Next
        ' Header fields can be edited only while unlocked, so their values come from the database
        ' except during Add or Edit.
        Dt_Main.Enabled = Not Locked
        SlcMultiCombo_ProcessingCont.Enabled = Not Locked
        SlcMultiCombo_Customer.Enabled = Not Locked
        Cmb_ProcessJobType.Enabled = Not Locked
        Flp_Detail.Visible = Locked
    End Sub

    Private Sub Tb_Refresh_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Refresh.Click
        If Not (IsNumeric(Cmb_FiscalYear.SelectedValue) And IsNumeric(Cmb_Company.SelectedValue)) Then Exit Sub
        ' Keeps the command in sqlCmd_contract and the list in ds_contract, ordered by display_id;
        ' RowPosition indexes this order.
        sqlCmd_contract = New MySqlCommand("SELECT processrice.* FROM processrice WHERE processrice.vouchertype_id = @vouchertype_id and processrice.fiscalyear_id=@fiscalyear_id and processrice.company_id=@company_id order by processrice.display_id ASC", conn)
        sqlCmd_contract.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_contract.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        sqlCmd_contract.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        da_contract.SelectCommand = sqlCmd_contract
        ' Reset drops the old table, so Fill builds a fresh one instead of merging into stale
        ' rows.
        ds_contract.Reset()
        da_contract.Fill(ds_contract, "processrice")
    End Sub

    Private Sub Tb_Add_Click(sender As System.Object, e As System.EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        If Cmb_FiscalYear.Text = "" Or Cmb_Company.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Blank_All()
        ' processrice_Id is taken across the whole table, while display_id runs separately for
        ' each fiscal year, company and voucher type.
        Txt_Id.Text = NextAvailableID("processrice", "processrice_Id", "")
        Txt_DisplayId.Text = NextAvailableID("processrice", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
        ' The new record belongs to the current user; Save writes CurrentUser_Id as Owner_Id.
        RecordOwner_UserId = CurrentUser_Id
        AddorEdit = "Add"
        ' The header opens for entry, and the line toolbars stay hidden until a saved id exists.
        SetRecordStatus("unlock")
        Dt_Main.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        AddorEdit = "Edit"
        SetRecordStatus("unlock")
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Save.Click
        If Txt_Id.Text = "" Then Exit Sub
        ' The contractor and customer must both have a non-zero id and the job type a numeric
        ' value, otherwise nothing is written.
        If MyConvertToDecimal(SlcMultiCombo_ProcessingCont.MyId) = 0 Or MyConvertToDecimal(SlcMultiCombo_Customer.MyId) = 0 Or Not IsNumeric(Cmb_ProcessJobType.SelectedValue) Then
            MsgBox("Please select proper value from dropdown list")
            Exit Sub
        End If
        Select Case AddorEdit
            Case "Add"
                ' Both numbers are taken again at save time, so the ones shown during Add are only
                ' previews and can change if another record was saved meanwhile.
                Txt_Id.Text = NextAvailableID("processrice", "processrice_Id", "")
                Txt_DisplayId.Text = NextAvailableID("processrice", "display_id", "where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and company_id=" & Cmb_Company.SelectedValue & " and vouchertype_id=" & Me.Tag)
                ' Add inserts a row holding only the keys and owner; Update_Contract_Master then
                ' writes every other header field.
                Dim cmd As New MySqlCommand("insert into processrice (processrice_Id, display_id, vouchertype_id, fiscalyear_id, company_id, Owner_Id) values (@id, @display_id, @vouchertype_id, @fiscalyear_id, @company_id, @Owner_Id)", conn)
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
                cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
                cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
                cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
                cmd.ExecuteNonQuery()
            ' Edit needs no insert and goes straight to the update below.
            Case "Edit"
            Case Else
                ' With AddorEdit empty (no Add or Edit in progress) the save does nothing.
                Exit Sub
        End Select
        Update_Contract_Master()
        ' The log takes the action name before AddorEdit is cleared.
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        AddorEdit = ""
        ' The list is reloaded first so navigation sees the new record, then the saved record is
        ' shown by its id.
        Tb_Refresh_Click(Me, e)
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
    End Sub

    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Revert.Click
        revert_contract()
    End Sub

    ''' <summary>
    ''' Drops unsaved input by reloading the list and then the record whose id is in Txt_Id from the
    ''' database, and locks the header.
    ''' </summary>
    Private Sub revert_contract()
        Tb_Refresh_Click(Me, New System.EventArgs)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_Id.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Writes the header and the totals of its lines (Update_Net) to processrice; called after
    ''' every line change and on save.
    ''' </summary>
    Private Sub Update_Contract_Master()
        ' Does nothing without a saved header id, so it cannot run before Add has inserted the
        ' row.
        If MyConvertToDecimal(Txt_Id.Text) = 0 Then Exit Sub
        ' Weights, charges and the contractor bill are written as they stand in the boxes; nothing
        ' is recomputed here.
        Dim cmd As New MySqlCommand("update processrice set dated=@dated, processingcont_id=@processingcont_id, customer_id=@customer_id, process_jobtype_id=@process_jobtype_id, input_weight=@input_weight, output_weight=@output_weight, loss_weight=@loss_weight, milling_charges=@milling_charges, services_charges=@services_charges, dustpowder_value=@dustpowder_value, contractor_bill=@contractor_bill where processrice_Id=@id", conn)
        cmd.Parameters.AddWithValue("@dated", Dt_Main.Value)
        cmd.Parameters.AddWithValue("@processingcont_id", MyConvertToDecimal(SlcMultiCombo_ProcessingCont.MyId))
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_Customer.MyId))
        cmd.Parameters.AddWithValue("@process_jobtype_id", MyConvertToDecimal(Cmb_ProcessJobType.SelectedValue))
        cmd.Parameters.AddWithValue("@input_weight", MyConvertToDecimal(Txt_InputWeight.Text))
        cmd.Parameters.AddWithValue("@output_weight", MyConvertToDecimal(Txt_Output_Weight.Text))
        cmd.Parameters.AddWithValue("@loss_weight", MyConvertToDecimal(Txt_Loss_Weight.Text))
        cmd.Parameters.AddWithValue("@milling_charges", MyConvertToDecimal(Txt_RiceMillingCharges.Text))
        cmd.Parameters.AddWithValue("@services_charges", MyConvertToDecimal(Txt_RiceMillingExtraCharges.Text))
        cmd.Parameters.AddWithValue("@dustpowder_value", MyConvertToDecimal(Txt_RiceMillingDustPowderValue.Text))
        cmd.Parameters.AddWithValue("@contractor_bill", MyConvertToDecimal(Txt_RiceMillingContBill.Text))
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_Id.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "DORNEMEX Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Removes the header and its rows in the input, output, loading, dust powder, service and
        ' attachment tables, one statement per table.
        For Each Table In {"processrice", "processrice_input", "processrice_output_core", "processrice_output_by", "processrice_loading", "processrice_output_dustpowder", "processrice_output_service", "processrice_pic"}
            Dim cmd As New MySqlCommand("delete from " & Table & " where processrice_id=@id", conn)
            cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_Id.Text))
            cmd.ExecuteNonQuery()
        Next
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "DORNEMEX Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Tb_Refresh_Click(Me, e)
        ' Pulls RowPosition back onto the last row of the shorter list; with no rows left it
        ' becomes -1.
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        ' Navigation passes id 0 with a row position, unlike Save, which passes the id.
        Fill_All(0, RowPosition, 0)
        SetRecordStatus("lock")
    End Sub
#End Region

#Region "Navigation and search"
    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_First.Click
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Previous.Click
        ' Steps back first and then checks, so at the first record the message shows and the
        ' position stays at 0.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Next.Click
        ' Past the last row the position is set back to the last index and the record shown is
        ' unchanged.
        RowPosition = RowPosition + 1
        If RowPosition > ds_contract.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "DORNEMEX Accounting")
            RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Move_Last.Click
        ' With an empty list this sets RowPosition to -1.
        RowPosition = ds_contract.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        If Not Me.Created Then Exit Sub
        ' Inner joins drop any record whose contractor, customer or job type has no match; MySQL
        ' FORMAT turns the weights and bill into two-decimal text.
        Dim cmd As New MySqlCommand("SELECT processrice.processrice_Id, processrice.display_id Id, processrice.dated Date, processcontractor.customer_name `Processing Cont.`, customers.customer_name Customer, items.item_name `Process Job`, format(processrice.input_weight,2) `Input Wt. (Kg.)`, format(processrice.output_weight,2) `Output Wt. (Kg.)`, format(processrice.contractor_bill,2) `Cont. Bill`" &
            " FROM processrice INNER JOIN customers processcontractor ON processcontractor.customer_id = processrice.processingcont_id INNER JOIN customers ON customers.customer_id = processrice.customer_id INNER JOIN items ON items.item_id = processrice.process_jobtype_id" &
            " WHERE processrice.vouchertype_id=@vouchertype_id and processrice.fiscalyear_id=@fiscalyear_id and processrice.company_id=@company_id" &
            IIf(Txt_IdFrom.Text = "", "", " and processrice.display_id>=@id_from") & IIf(Txt_IdTo.Text = "", "", " and processrice.display_id<=@id_to") &
            IIf(Dt_From.Checked Or Dt_To.Checked, " and processrice.dated between @dt_from and @dt_to", "") &
            IIf(MyConvertToDecimal(SlcMultiCombo_FindCustomer.MyId) = 0, "", " and processrice.customer_id=@customer_id") &
            IIf(MyConvertToDecimal(SlcMultiCombo_FindProcessingCont.MyId) = 0, "", " and processrice.processingcont_id=@processingcont_id") &
            IIf(IsNumeric(Cmb_FindProcessJobType.SelectedValue), " and processrice.process_jobtype_id=@process_jobtype_id", "") & " order by processrice.dated", conn)
        ' Every parameter is added even when its filter is absent, and the unused ones are simply
        ' not referenced.
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@id_from", MyConvertToDecimal(Txt_IdFrom.Text))
        cmd.Parameters.AddWithValue("@id_to", MyConvertToDecimal(Txt_IdTo.Text))
        cmd.Parameters.AddWithValue("@dt_from", IIf(Dt_From.Checked, Dt_From.Value, CDate("1901/1/1")))
        cmd.Parameters.AddWithValue("@dt_to", IIf(Dt_To.Checked, Dt_To.Value, CDate("2999/1/1")))
        cmd.Parameters.AddWithValue("@customer_id", MyConvertToDecimal(SlcMultiCombo_FindCustomer.MyId))
        cmd.Parameters.AddWithValue("@processingcont_id", MyConvertToDecimal(SlcMultiCombo_FindProcessingCont.MyId))
        cmd.Parameters.AddWithValue("@process_jobtype_id", MyConvertToDecimal(Cmb_FindProcessJobType.SelectedValue))
        Dim DS As New DataSet
        Dim DA As New MySqlDataAdapter(cmd)
        DA.Fill(DS, "processrice")
        ' DataSource and DataMember are cleared before rebinding so the grid picks up the new
        ' column set.
        Grd_Results.DataSource = Nothing
        Grd_Results.DataMember = Nothing
        Grd_Results.DataSource = DS
        Grd_Results.DataMember = "processrice"
        Grd_Results.RowHeadersVisible = False
        ' The hidden id column supplies the record the double-click opens.
        Grd_Results.Columns("processrice_Id").Visible = False
        Grd_Results.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        Set_GridColumnAutoSizeMode(Grd_Results)
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means an Add or Edit is open, and opening another record would
        ' discard it.
        If Tb_Revert.Visible Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        Tab_Main.SelectedTab = Tab_mainEntry
        ' The form is blanked before the row check, so a double-click away from any row leaves an
        ' empty form.
        Blank_All()
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("processrice_Id").Value, 0, 0)
        ' Clears any row filter on the list view so navigation covers every loaded record.
        ds_contract.Tables(0).DefaultView.RowFilter = ""
    End Sub

    ''' <summary>
    ''' The processing contractor's ledger and balance (the party the contractor's bill is with).
    ''' </summary>
    Private Sub Cmd_ShowPartyHistory_Click(sender As Object, e As EventArgs) Handles Cmd_ShowPartyHistory.Click
        ' The button is disabled while the balance and ledger load, which blocks repeat clicks.
        Cmd_ShowPartyHistory.Enabled = False
        Lbl_PartyNameAddressStatus.Text = SlcMultiCombo_ProcessingCont.MyText
        ' Balance and ledger both run up to the present moment for the picked contractor id.
        show_partybalance(Lbl_PartyBalance, Now, MyConvertToDecimal(CStr(SlcMultiCombo_ProcessingCont.MyId)), 0, FinancialEntries)
        Show_PartyLedger(Grd_PartyHistory, Now, MyConvertToDecimal(CStr(SlcMultiCombo_ProcessingCont.MyId)), 0, IIf(FinancialEntries = 0, 1, 4))
        Cmd_ShowPartyHistory.Enabled = True
    End Sub

    Private Sub Grd_PartyHistory_DoubleClick(sender As Object, e As EventArgs) Handles Grd_PartyHistory.DoubleClick
        If Grd_PartyHistory.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The transaction id is stored before Open_Voucher, which opens the screen for the row's
        ' voucher type.
        Common.DefaultTransactionToOpen_Id = Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("m_id").Value
        Open_Voucher(Grd_PartyHistory.Rows(Grd_PartyHistory.CurrentCellAddress.Y).Cells("vType_Id").Value)
    End Sub

    Private Sub Fill_PartyPicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal VoucherTypeId As Integer)
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Lists active parties of the given list for the current fiscal year and company whose
        ' name contains the typed text; typing "rice" becomes LIKE '%rice%'.
        Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact FROM customers WHERE customers.active=1 and customers.vouchertype_id=@vouchertype_id and customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@company_id and customer_name like @SearchText order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", VoucherTypeId)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Cmb_Company.SelectedValue)
        cmd.Parameters.AddWithValue("@SearchText", "%" & Picker.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Picker.Table = dt
        ' The picker shows the id as its value, with name and contact as the dropdown columns.
        Picker.DisplayMember = "Id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name", "Contact"}
    End Sub

    Private Sub SlcMultiCombo_ProcessingCont_Dropdown() Handles SlcMultiCombo_ProcessingCont.Dropdown
        ' Both contractor pickers, entry and search, read the contractor list from the settings.
        Fill_PartyPicker(SlcMultiCombo_ProcessingCont, ProcessContractor_VoucherTypeId)
    End Sub

    Private Sub SlcMultiCombo_FindProcessingCont_Dropdown() Handles SlcMultiCombo_FindProcessingCont.Dropdown
        Fill_PartyPicker(SlcMultiCombo_FindProcessingCont, ProcessContractor_VoucherTypeId)
    End Sub

    Private Sub SlcMultiCombo_Customer_Dropdown() Handles SlcMultiCombo_Customer.Dropdown
        ' Both customer pickers read the customer list from the settings.
        Fill_PartyPicker(SlcMultiCombo_Customer, Customer_VoucherTypeId)
    End Sub

    Private Sub SlcMultiCombo_FindCustomer_Dropdown() Handles SlcMultiCombo_FindCustomer.Dropdown
        Fill_PartyPicker(SlcMultiCombo_FindCustomer, Customer_VoucherTypeId)
    End Sub
#End Region

#Region "Pics"
    Private Sub Tb_PicsAdd_Click(sender As Object, e As EventArgs) Handles Tb_PicsAdd.Click
        Dim ofd As New OpenFileDialog
        ofd.ShowDialog()
        ' A cancelled dialog leaves FileName empty, so nothing is uploaded.
        If ofd.FileName = "" Then Exit Sub
        Dim _finfo As New FileInfo(ofd.FileName)
        ' 1048576 bytes is 1 MB; a file of 1,048,577 bytes is refused.
        If (_finfo.Length > 1048576) Then
            MsgBox("Please select a file less than 1 MB", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The server name joins the user id, a timestamp down to milliseconds and the original
        ' extension, for example "5_<timestamp>.jpg", so two uploads seldom share a name.
        Dim newFilename As String = CurrentUser_Id & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-fff") & _finfo.Extension
        ' The URL is ftpServer_address with the name appended directly, so the setting must end
        ' with the folder separator.
        Dim _FtpWebRequest As FtpWebRequest = CType(WebRequest.Create(ftpServer_address & newFilename), FtpWebRequest)
        _FtpWebRequest.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        _FtpWebRequest.Method = WebRequestMethods.Ftp.UploadFile
        Dim FileContents() As Byte = IO.File.ReadAllBytes(ofd.FileName)
        ' Upload comes before the database insert, so an upload that throws leaves no
        ' processrice_pic row.
        Dim _Stream As IO.Stream = _FtpWebRequest.GetRequestStream
        _Stream.Write(FileContents, 0, FileContents.Length)
        _Stream.Close()
        Dim pic_id As Long = NextAvailableID("processrice_pic", "processricepic_id", "")
        Dim cmd As New MySqlCommand("insert into processrice_pic (processricepic_id,processrice_id,pic_filename,original_filename) values (@id,@processrice_id,@pic_filename,@original_filename)", conn)
        cmd.Parameters.AddWithValue("@id", pic_id)
        ' Links the file to the record in Txt_Id; the attachment panel shows only for a saved
        ' record.
        cmd.Parameters.AddWithValue("@processrice_id", MyConvertToDecimal(Txt_Id.Text))
        cmd.Parameters.AddWithValue("@pic_filename", newFilename)
        cmd.Parameters.AddWithValue("@original_filename", _finfo.Name)
        cmd.ExecuteNonQuery()
        ' The new row goes straight into the grid instead of reloading the list.
        Grd_Pics.Rows.Add(pic_id, newFilename, _finfo.Name)
        MsgBox("Attached Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDelete_Click(sender As Object, e As EventArgs) Handles Tb_PicsDelete.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        ' The server file is deleted first; GetResponse throws on an FTP error status, so the
        ' database row and grid row stay when that fails.
        Dim _FtpWebRequest As FtpWebRequest = CType(WebRequest.Create(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value), FtpWebRequest)
        _FtpWebRequest.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        _FtpWebRequest.Method = WebRequestMethods.Ftp.DeleteFile
        Dim _FtpWebResponse As FtpWebResponse = CType(_FtpWebRequest.GetResponse(), FtpWebResponse)
        Dim cmd As New MySqlCommand("delete from processrice_pic where processricepic_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("processricepic_id").Value)
        cmd.ExecuteNonQuery()
        ' Removes the grid's current row, which is the row read above.
        Grd_Pics.Rows.Remove(Grd_Pics.CurrentRow)
        _FtpWebResponse.Close()
        MsgBox("Deleted Successfully", MsgBoxStyle.Information)
    End Sub

    Private Sub Tb_PicsDownload_Click(sender As Object, e As EventArgs) Handles Tb_PicsDownload.Click
        If Grd_Pics.CurrentCellAddress.Y < 0 Then Exit Sub
        ' Downloads use the same FTP credentials as upload and delete.
        Dim WebClient As New WebClient
        WebClient.Credentials = New NetworkCredential(My.Settings.PicturesFtp_User, My.Settings.PicturesFtp_Password)
        Dim sfd As New SaveFileDialog
        ' The save dialog proposes the original file name, and the server file is fetched by its
        ' stored name.
        sfd.FileName = Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("File Name(s)").Value
        If sfd.ShowDialog() <> DialogResult.OK Or sfd.FileName = "" Then Exit Sub
        WebClient.DownloadFile(ftpServer_address & Grd_Pics.Rows(Grd_Pics.CurrentCellAddress.Y).Cells("pic_filename").Value, sfd.FileName)
        MsgBox("Downloaded Successfully", MsgBoxStyle.Information)
    End Sub
#End Region

End Class
