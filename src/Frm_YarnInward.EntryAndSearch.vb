' Runs a single-record entry screen for yarn inward vouchers stored in a MySQL table. On show, it
' checks the user's Open right, fills the fiscal-year and company pickers, and reads the settings
' for this voucher type. It then loads every matching voucher into ds_customer and locks the form.
' Navigation, Find and double-clicks on the results grid all go through Fill_All, which filters
' the default view of ds_customer and copies one row into the controls. Add and Edit unlock the
' controls and set AddorEdit, which Save reads to choose between insert and update. Each action
' first asks HasRight about the voucher type held in Me.Tag.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_YarnInward
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the rights row for the logged-in user name, the voucher type in Me.Tag and the
    ''' named access type. Any result that MyConvertToDecimal turns into 0 shows a critical message
    ''' and returns False, so callers only need to exit.
    ''' </summary>
    Private Function HasRight(ByVal AccessType As String) As Boolean
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name=@accesstype_name))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        cmd.Parameters.AddWithValue("@accesstype_name", AccessType)
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Places the form at the top-left of the MDI parent and sizes it to the parent's display area
    ''' less 7 pixels each way, before the form is first drawn.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' DoEvents lets the form paint before the rights query and any message box it raises.
        If Not Me.Created Then Exit Sub
        Application.DoEvents()
        ' Without the Open right the form disposes itself, and none of the setup below runs.
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        ' Loading stays True only while the pickers and settings are being filled, and is cleared
        ' on the last line of this handler.
        Loading = True
        ' Me.Tag identifies the voucher type, and every query, rights check and log entry in this
        ' form is scoped by it.
        voucherType_Id = Me.Tag
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' A user bound to one fiscal year gets the picker locked to FiscalYear_id; otherwise it
        ' starts at the global default. The company picker below follows the same rule.
        If FiscalYear_Bounded = 1 Then
            Tb_CmbFiscalYear.Enabled = False
            ShowComboText(Tb_CmbFiscalYear, FiscalYear_id)
        Else
            ShowComboText(Tb_CmbFiscalYear, Global_FiscalYearId)
        End If
        FillComboBox(Tb_CmbCompany, "companies", "companies.companies_id", "companies.companies_name", "", "")
        If Company_Bounded = 1 Then
            Tb_CmbCompany.Enabled = False
            ShowComboText(Tb_CmbCompany, Company_Id)
        Else
            ShowComboText(Tb_CmbCompany, Global_CompanyId)
        End If
        ' The order matters. Setup_VoucherType needs numeric values in both pickers and sets
        ' UnitReadOnly_Id, which Blank_All and SetRecordStatus read. Tb_Refresh_Click must fill
        ' ds_customer before any navigation can happen.
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)
        Blank_All()
        SetRecordStatus("lock")
        Dt_From.Value = Today
        ' Today plus one day minus one second gives 23:59:59 today, so a between search with these
        ' defaults covers the whole day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Loading = False
    End Sub

    Private Sub Setup_VoucherType()
        ' Or evaluates both sides; either picker without a numeric value skips all settings
        ' loading.
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub
        ' This is the same lookup as HasRight but fixed to the Setup access type and without a
        ' message, so a missing right silently removes the setup tab.
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' Fetches the settings row for this company, fiscal year and voucher type; the setup grid
        ' and the id fields below read from it.
        Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_yarninward where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_yarninward")
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' The setup grid lists every column of vouchertype_yarninward, as returned by
            ' DESCRIBE, beside its value from the first settings row, or blank when there is none.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_yarninward", "vouchertype_yarninward")
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                Dim Vl As String = ""
                If dsSettings.Tables(0).Rows.Count > 0 Then Vl = dsSettings.Tables(0).Rows(0).Item(dsFields.Tables(0).Rows(c)("Field"))
                Grd_Setup.Rows.Add(dsFields.Tables(0).Rows(c)("Field"), Vl)
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' With several settings rows the last one wins. With none, these ids keep whatever values
        ' they already held.
        For i = 0 To dsSettings.Tables(0).Rows.Count - 1
            With dsSettings.Tables(0).Rows(i)
                PartyVouchertype_Id = .Item("PartyVouchertype_Id")
                YarnVoucherType_Id = .Item("YarnVoucherType_Id")
                BrandVoucherType_Id = .Item("BrandVoucherType_Id")
                ' A nonzero UnitReadOnly_Id fixes the unit: Blank_All preselects it and
                ' SetRecordStatus keeps Cmb_Unit disabled.
                UnitReadOnly_Id = .Item("UnitReadOnly_Id")
                PrintType_Id = .Item("PrintType_Id")
            End With
        Next
        FillComboBox(Cmb_Unit, "units", "units.unit_id", "units.unit_name", "", "")
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        ' When this is one of only two open forms, closing it restores the main window's 230-pixel
        ' side menu.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles the main window's side menu between 230-pixel left padding with the panel shown and
    ''' no padding with it hidden, and relabels the button to match.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowMenu.Click
        Dim p As New Padding
        If mdiMain.TableLayoutPanel1.Visible = False Then
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            p.Left = 0
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = False
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
    End Sub

    ''' <summary>
    ''' Resets the entry controls to new-record defaults. The empty id boxes make Edit, Save and
    ''' Delete treat the form as having no current record. Nothing is cleared unless both pickers
    ''' hold numeric values.
    ''' </summary>
    Public Sub Blank_All()
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Txt_CustomerId.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Dated.Value = Today
        SlcMultiCombo_Party.MyId = "" : SlcMultiCombo_Party.MyText = ""
        SlcMultiCombo_YarnCount.MyId = "" : SlcMultiCombo_YarnCount.MyText = ""
        SlcMultiCombo_YarnBrand.MyId = "" : SlcMultiCombo_YarnBrand.MyText = ""
        ' A fixed unit is preselected; otherwise the unit combo is left with no selection.
        If UnitReadOnly_Id <> 0 Then ShowComboText(Cmb_Unit, UnitReadOnly_Id) Else Cmb_Unit.SelectedIndex = -1
        ' Numeric boxes start at "0" rather than empty.
        Txt_ConeWt.Text = "0"
        Txt_BagPacking.Text = "0"
        Txt_Bags.Text = "0"
    End Sub

    ''' <summary>
    ''' Shows one voucher from ds_customer. A Record_Id above zero takes priority over Display_Id;
    ''' with both zero the filter is cleared and RowPosition indexes the whole list in display_id
    ''' order. For example, Fill_All(15, 0, 0) filters to yarninward_id=15 and shows row 0 of that
    ''' one-row view.
    ''' </summary>
    Private Sub Fill_All(ByVal Record_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        If Not HasRight("Search") Then Exit Sub
        If Record_Id > 0 Then
            ' The filter stays on the view after return, so Move_Next and Move_Last count only
            ' filtered rows until a call with both ids zero or a refresh clears it.
            ds_customer.Tables(0).DefaultView.RowFilter = "yarninward_id=" & Record_Id
        ElseIf Display_Id > 0 Then
            ds_customer.Tables(0).DefaultView.RowFilter = "display_id=" & Display_Id
        Else
            ds_customer.Tables(0).DefaultView.RowFilter = ""
        End If
        ' An empty view or an out-of-range position blanks the form instead of indexing past the
        ' view. For example, with 5 rows a RowPosition of 5 or -1 blanks.
        If ds_customer.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_customer.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        With ds_customer.Tables(0).DefaultView(RowPosition)
            ' The record's Owner_Id is kept in RecordOwner_UserId alongside the displayed record.
            RecordOwner_UserId = .Item("Owner_Id")
            Txt_CustomerId.Text = .Item("yarninward_id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_Dated.Value = .Item("dated")
            SlcMultiCombo_Party.MyId = .Item("party_id")
            SlcMultiCombo_Party.MyText = .Item("Party")
            SlcMultiCombo_YarnCount.MyId = .Item("yarn_id")
            SlcMultiCombo_YarnCount.MyText = .Item("Item")
            SlcMultiCombo_YarnBrand.MyId = .Item("brand_id")
            SlcMultiCombo_YarnBrand.MyText = .Item("Brand")
            ShowComboText(Cmb_Unit, .Item("unit_id"))
            Txt_ConeWt.Text = .Item("cone_wt")
            Txt_BagPacking.Text = .Item("bag_packing")
            Txt_Bags.Text = .Item("bags")
        End With
        ' A freshly shown record always starts locked.
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Accepts only "lock" and "unlock"; any other string changes nothing. The display id stays
    ''' locked in both states because Add and Save assign it through NextAvailableID.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        LockTextbox(Txt_DisplayId)
        Dt_Dated.Enabled = Editable
        SlcMultiCombo_Party.Enabled = Editable
        SlcMultiCombo_YarnCount.Enabled = Editable
        SlcMultiCombo_YarnBrand.Enabled = Editable
        ' Even while editing, the unit stays disabled when the settings fix it.
        Cmb_Unit.Enabled = Editable And UnitReadOnly_Id = 0
        If Editable Then UnLockTextbox(Txt_ConeWt) Else LockTextbox(Txt_ConeWt)
        If Editable Then UnLockTextbox(Txt_BagPacking) Else LockTextbox(Txt_BagPacking)
        If Editable Then UnLockTextbox(Txt_Bags) Else LockTextbox(Txt_Bags)
        ' In the locked state the record actions and navigation show; in the editing state only
        ' Save and Revert show, which Grd_Results_DoubleClick relies on to detect an open edit.
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable : Tb_Print.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        ' Loads every voucher for the current voucher type, fiscal year and company, ordered by
        ' display_id so RowPosition follows display order. The LEFT JOINs with ifnull give empty
        ' strings for a missing party, yarn or brand, so Fill_All can assign the names directly.
        sqlCmd_customer = New MySqlCommand("SELECT yarninward.*, ifnull(customers.customer_name,'') as Party, ifnull(items.item_name,'') as Item, ifnull(brands.customertype_name,'') as Brand FROM yarninward LEFT JOIN customer_type brands ON brands.customertype_id = yarninward.brand_id LEFT JOIN customers ON customers.customer_id = yarninward.party_id LEFT JOIN items ON items.item_id = yarninward.yarn_id WHERE yarninward.vouchertype_id=@vouchertype_id and yarninward.fiscalyear_id=@fiscalyear_id and yarninward.company_id=@company_id order by yarninward.display_id", conn)
        sqlCmd_customer.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_customer.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        sqlCmd_customer.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        da_customer.SelectCommand = sqlCmd_customer
        ' Reset drops the old table, rows and any RowFilter, so the fill builds table 0 afresh
        ' with an unfiltered default view.
        ds_customer.Reset()
        da_customer.Fill(ds_customer, "yarninward")
    End Sub

    ''' <summary>
    ''' Refuses without the Add right or when either picker shows no text, then switches to the
    ''' entry tab with blank, unlocked fields.
    ''' </summary>
    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Blank_All()
        SetRecordStatus("unlock")
        ' yarninward_id is numbered across the whole table, while display_id is numbered only
        ' within this fiscal year, company and voucher type. Both are shown here as previews.
        Txt_CustomerId.Text = NextAvailableID("yarninward", "yarninward_id", "")
        Txt_DisplayId.Text = NextAvailableID("yarninward", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        Dt_Dated.Focus()
    End Sub

    ''' <summary>
    ''' Edit needs both the right and a displayed record; it only unlocks the fields and marks the
    ''' mode for Save.
    ''' </summary>
    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        If Txt_CustomerId.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Dt_Dated.Focus()
    End Sub

    ''' <summary>
    ''' Saving requires a current id and nonzero party and yarn ids; brand and unit may be 0. One
    ''' SET list is built and shared by the insert and the update.
    ''' </summary>
    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Save.Click
        If Txt_CustomerId.Text = "" Then Exit Sub
        If MyConvertToDecimal(SlcMultiCombo_Party.MyId) = 0 Or MyConvertToDecimal(SlcMultiCombo_YarnCount.MyId) = 0 Then
            MsgBox("Please select proper value from dropdown list")
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("", conn)
        Dim SetList As String = "vouchertype_id=@vouchertype_id,fiscalyear_id=@fiscalyear_id,company_id=@company_id,Owner_Id=@Owner_Id,dated=@dated,party_id=@party_id"
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
        cmd.Parameters.AddWithValue("@dated", Dt_Dated.Value)
        cmd.Parameters.AddWithValue("@party_id", MyConvertToDecimal(SlcMultiCombo_Party.MyId))
        ' Calc_TotalWeight runs before Txt_TotalWeight is read, so the stored total matches the
        ' cone, packing and bag values saved with it.
        Calc_TotalWeight()
        SetList &= ",yarn_id=@yarn_id,brand_id=@brand_id,unit_id=@unit_id,total_weight=@total_weight"
        cmd.Parameters.AddWithValue("@yarn_id", MyConvertToDecimal(SlcMultiCombo_YarnCount.MyId))
        cmd.Parameters.AddWithValue("@brand_id", MyConvertToDecimal(SlcMultiCombo_YarnBrand.MyId))
        cmd.Parameters.AddWithValue("@unit_id", MyConvertToDecimal(Cmb_Unit.SelectedValue))
        cmd.Parameters.AddWithValue("@total_weight", MyConvertToDecimal(Txt_TotalWeight.Text))
        SetList &= ",cone_wt=@cone_wt"
        cmd.Parameters.AddWithValue("@cone_wt", MyConvertToDecimal(Txt_ConeWt.Text))
        SetList &= ",bag_packing=@bag_packing"
        cmd.Parameters.AddWithValue("@bag_packing", MyConvertToDecimal(Txt_BagPacking.Text))
        SetList &= ",bags=@bags"
        cmd.Parameters.AddWithValue("@bags", MyConvertToDecimal(Txt_Bags.Text))
        ' An empty AddorEdit leaves the method without writing anything.
        Select Case AddorEdit
            Case "Add"
                ' Both ids are fetched again at save time rather than reused from when Add was
                ' pressed, so the insert uses the numbers current at that moment.
                Txt_CustomerId.Text = NextAvailableID("yarninward", "yarninward_id", "")
                Txt_DisplayId.Text = NextAvailableID("yarninward", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag)
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_CustomerId.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.CommandText = "insert into yarninward set yarninward_id=@id,display_id=@display_id," & SetList
            Case "Edit"
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_CustomerId.Text))
                cmd.CommandText = "update yarninward set " & SetList & " where yarninward_id=@id"
            Case Else
                Exit Sub
        End Select
        cmd.ExecuteNonQuery()
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        ' Clearing AddorEdit ends the edit mode. The refresh then reloads the list, and Fill_All
        ' finds the saved row by its id and relocks the form.
        AddorEdit = ""
        Tb_Refresh_Click(Me, e)
        Fill_All(MyConvertToDecimal(Txt_CustomerId.Text), 0, 0)
    End Sub

    ''' <summary>
    ''' Discards unsaved changes by reloading and showing the stored record. After an unsaved Add
    ''' the previewed id matches no row, so Fill_All blanks the form.
    ''' </summary>
    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Revert.Click
        Tb_Refresh_Click(Me, e)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_CustomerId.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Deletes the displayed voucher after confirmation, then shows whatever row now sits at the
    ''' same RowPosition. If the deleted row was last, the position is out of range and the form
    ''' blanks.
    ''' </summary>
    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_CustomerId.Text = "" Then Exit Sub
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim cmd As New MySqlCommand("delete from yarninward where yarninward_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_CustomerId.Text))
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Tb_Refresh_Click(Me, e)
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_First.Click
        ' RowPosition is form-level state shared by all four navigation buttons and by Delete.
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Previous.Click
        ' Stepping before the first row shows a message and clamps the position back to 0 without
        ' redisplaying.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Next.Click
        RowPosition = RowPosition + 1
        ' With 4 rows and the position at 3, the position becomes 4, which exceeds 3, so it is
        ' clamped back to 3. On an empty view the clamp gives -1.
        If RowPosition > ds_customer.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_customer.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Last.Click
        ' On an empty view this gives -1, which Fill_All turns into a blank form.
        RowPosition = ds_customer.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        ' The typed text becomes an integer display id; 0, or input that converts to 0, does
        ' nothing. Otherwise Fill_All filters by display_id and shows its first match.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then Fill_All(0, 0, Id)
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Print.Click
        If Not HasRight("Print") Then Exit Sub
        If MyConvertToDecimal(Txt_CustomerId.Text) = 0 Then Exit Sub
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_YarnInward
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{yarninward.yarninward_id} = " & MyConvertToDecimal(Txt_CustomerId.Text)
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' Each optional clause is appended only when its filter has input, while every parameter
        ' is added below regardless. If only one date is checked, the unchecked side falls back to
        ' the fixed 1901 or 2999 bound.
        Dim cmd As New MySqlCommand("SELECT yarninward.yarninward_id, yarninward.display_id as Id, DATE_FORMAT(yarninward.dated,'%M %d, %Y') as Dated, customers.customer_name as Party, items.item_name as 'Yarn Count', yarninward.cone_wt as 'Cone Wt.', yarninward.bag_packing as Packing, yarninward.bags as Bags, yarninward.total_weight as 'Total Weight' " &
                                    "FROM yarninward LEFT JOIN customers ON customers.customer_id = yarninward.party_id LEFT JOIN items ON items.item_id = yarninward.yarn_id " &
                                    "WHERE yarninward.vouchertype_id=@vouchertype_id and yarninward.fiscalyear_id=@fiscalyear_id and yarninward.company_id=@company_id" &
                                    IIf(Txt_IdFrom.Text = "", "", " and yarninward.display_id>=@IdFrom") & IIf(Txt_IdTo.Text = "", "", " and yarninward.display_id<=@IdTo") &
                                    IIf(Dt_From.Checked Or Dt_To.Checked, " and yarninward.dated between @DtFrom and @DtTo", "") &
                                    IIf(MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId) = 0, "", " and yarninward.party_id=@PartyFind") &
                                    IIf(MyConvertToDecimal(SlcMultiCombo_YarnFind.MyId) = 0, "", " and yarninward.yarn_id=@ItemFind") & IIf(MyConvertToDecimal(SlcMultiCombo_BrandFind.MyId) = 0, "", " and yarninward.brand_id=@BrandFind") & " order by yarninward.display_id", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_IdFrom.Text))
        cmd.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_IdTo.Text))
        cmd.Parameters.AddWithValue("@DtFrom", IIf(Dt_From.Checked, Dt_From.Value, CDate("1901/1/1")))
        cmd.Parameters.AddWithValue("@DtTo", IIf(Dt_To.Checked, Dt_To.Value, CDate("2999/1/1")))
        cmd.Parameters.AddWithValue("@PartyFind", MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId))
        cmd.Parameters.AddWithValue("@ItemFind", MyConvertToDecimal(SlcMultiCombo_YarnFind.MyId))
        cmd.Parameters.AddWithValue("@BrandFind", MyConvertToDecimal(SlcMultiCombo_BrandFind.MyId))
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "yarninward")
        ' The results grid binds to its own DataSet and does not touch ds_customer.
        Grd_Results.DataSource = ds.Tables(0)
        Grd_Results.RowHeadersVisible = False
        ' yarninward_id is hidden but kept in the grid so a double-click can open the row by its
        ' id.
        Grd_Results.Columns("yarninward_id").Visible = False
        Call Set_GridColumnAutoSizeMode(Grd_Results)
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Results.DoubleClick
        ' A visible Revert button means an add or edit is in progress, so opening another entry is
        ' refused.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A Y below 0 means the grid has no current cell.
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("yarninward_id").Value, 0, 0)
        ' Clears the filter Fill_All left behind, so the navigation buttons again range over all
        ' loaded rows.
        ds_customer.Tables(0).DefaultView.RowFilter = ""
    End Sub

    ''' <summary>
    ''' Shared by the entry party picker and the search party picker. It lists active customers of
    ''' the party voucher type from the settings within the current fiscal year and company,
    ''' matching the typed text anywhere in the name.
    ''' </summary>
    Private Sub Fill_PartyPicker(ByVal Picker As slcMultiCombo.slcMultiCombo)
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT customers.customer_id AS Id, customers.customer_name AS Name, customers.customer_cellno AS Contact, customers.customer_address AS Address FROM customers WHERE customers.active=1 and customers.vouchertype_id=@vouchertype_id and customers.fiscalyear_id=@fiscalyear_id and customers.companies_id=@company_id and customer_name like @SearchText order by customers.customer_name", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", PartyVouchertype_Id)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@SearchText", "%" & Picker.MyText & "%")
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        ' The picker keeps the fetched table and displays the customer Id column; the selected id
        ' is what Save and Cmd_ShowResults later read from MyId.
        Picker.Table = dt
        Picker.DisplayMember = "Id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name", "Contact", "Address"}
    End Sub

    Private Sub SlcMultiCombo_Party_Dropdown() Handles SlcMultiCombo_Party.Dropdown
        Fill_PartyPicker(SlcMultiCombo_Party)
    End Sub

    Private Sub SlcMultiCombo_CustomerFind_Dropdown() Handles SlcMultiCombo_CustomerFind.Dropdown
        Fill_PartyPicker(SlcMultiCombo_CustomerFind)
    End Sub

    Private Sub SlcMultiCombo_YarnBrand_Dropdown() Handles SlcMultiCombo_YarnBrand.Dropdown
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Lists postable brand entries from customer_type for BrandVoucherType_Id in the current
        ' fiscal year and company, matching the typed text anywhere in the name.
        Dim cmd As MySqlCommand = New MySqlCommand("SELECT customer_type.customertype_id as Id,customer_type.customertype_name as Name FROM customer_type where customertype_name like @name and ispostable=1 and VoucherType_Id=@vouchertype_id and fiscalyear_id=@fiscalyear_id and company_id=@company_id", conn)
        cmd.Parameters.AddWithValue("@name", "%" & SlcMultiCombo_YarnBrand.MyText & "%")
        cmd.Parameters.AddWithValue("@vouchertype_id", BrandVoucherType_Id)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        SlcMultiCombo_YarnBrand.Table = dt
        SlcMultiCombo_YarnBrand.DisplayMember = "Id"
        SlcMultiCombo_YarnBrand.ColumnsToDisplay = New String() {"Id", "Name"}
    End Sub

    ' Enter moves to the next field (the screen previews the keys).
    Private Sub Frm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' A DataGridView keeps its own Enter handling. The last argument of SelectNextControl
        ' wraps focus from the final control back to the first, and Handled stops the key from
        ' being processed further.
        If e.KeyChar = Chr(Keys.Enter) And Not TypeOf Me.ActiveControl Is DataGridView And Not Me.ActiveControl Is Nothing Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub
End Class
