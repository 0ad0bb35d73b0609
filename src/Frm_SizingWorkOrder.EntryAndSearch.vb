' Keeps sizing work orders for the company and fiscal year picked in the two toolbar combos: it
' loads their rows into the form's shared ds_customer, shows one row at a time on the entry tab,
' and adds, edits, deletes, finds, lists and prints them. On show, the code first checks the Open
' right, then fills the combos, reads the voucher-type settings, loads the records, blanks the
' fields and locks them. That order matters because the party and stock pickers query with the
' voucher type ids that Setup_VoucherType copies into form fields. Form-level state ties the
' handlers together: RowPosition indexes the filtered DefaultView, AddorEdit tells Save whether to
' insert or update, and Loading mutes the combo change handler.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_SizingWorkOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the rights row for the voucher type in Me.Tag, the user named in the login box and
    ''' the named access type; ifnull turns a null right_id into 0. A result that converts to 0
    ''' shows the message here, so callers only exit on False and show nothing themselves.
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
    ''' Pins the form to the top-left of the MDI parent's client area and sizes it 7 pixels short of
    ''' that area in each direction.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' DoEvents lets the form paint before the rights query runs. Without the Open right the
        ' form is disposed before anything is loaded.
        If Not Me.Created Then Exit Sub
        Application.DoEvents()
        If Not HasRight("Open") Then
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")
        ' Loading stays True while the combos are filled and set, so their SelectedIndexChanged
        ' handler does nothing. Setup and refresh then run once, explicitly, below.
        Loading = True
        voucherType_Id = Me.Tag
        Lbl_FormCaption.Text = Me.Text
        If mdiMain.TableLayoutPanel1.Visible Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' A user bound to one fiscal year gets it preselected and cannot change it; otherwise the
        ' global default is shown. The company combo follows the same rule.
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
        Setup_VoucherType()
        Tb_Refresh_Click(Me, e)
        Blank_All()
        SetRecordStatus("lock")
        Dt_From.Value = Today
        ' Today plus one day minus one second gives today at 23:59:59. For a date at 00:00 the
        ' range ends at 23:59:59 the same day, so a "between" filter covers the whole day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Loading = False
    End Sub

    ''' <summary>
    ''' Reads the settings row for this voucher type, company and year. With the Setup right, the
    ''' Setup grid lists each settings column and its value. The row's ids are then copied into form
    ''' fields that the pickers and printing use. If no settings row exists, those fields keep
    ''' whatever values they already had.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_sizingworkorder where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_sizingworkorder")
        ' Without the Setup right the Setup tab is removed; the settings are still read and
        ' applied below.
        If MyConvertToDecimal(cmd.ExecuteScalar) = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per column of the settings table. The "Field" value is used
            ' both as the grid's parameter name and as the column to read from the first settings
            ' row. The value stays blank when there is no settings row.
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_sizingworkorder", "vouchertype_sizingworkorder")
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                Dim Vl As String = ""
                If dsSettings.Tables(0).Rows.Count > 0 Then Vl = dsSettings.Tables(0).Rows(0).Item(dsFields.Tables(0).Rows(c)("Field"))
                Grd_Setup.Rows.Add(dsFields.Tables(0).Rows(c)("Field"), Vl)
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.RowHeadersVisible = False
        End If
        ' With several settings rows, the last row's values are the ones kept.
        For i = 0 To dsSettings.Tables(0).Rows.Count - 1
            With dsSettings.Tables(0).Rows(i)
                PartyVouchertype_Id = .Item("PartyVouchertype_Id")
                YarnInwardVoucherType_Id = .Item("YarnInwardVoucherType_Id")
                BeamInwardVoucherType_Id = .Item("BeamInwardVoucherType_Id")
                PrintType_Id = .Item("PrintType_Id")
            End With
        Next
    End Sub

    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tb_Close.Click
        ' When exactly two forms are open, the side menu panel is shown again with its 230-pixel
        ' left padding before this form closes.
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
    ''' Chooses the direction from TableLayoutPanel1's visibility and then sets the padding, Panel1
    ''' and the button caption to match: 230 pixels when showing, 0 when hiding.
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

    Public Sub Blank_All()
        ' Does nothing unless both combos hold numeric ids, so a half-set company or year leaves
        ' the fields as they are. Numeric boxes reset to "0" and pickers lose both id and text.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Txt_CustomerId.Text = ""
        Txt_DisplayId.Text = ""
        Dt_Dated.Value = Today
        SlcMultiCombo_Party.MyId = "" : SlcMultiCombo_Party.MyText = ""
        SlcMultiCombo_BeamStock.MyId = "" : SlcMultiCombo_BeamStock.MyText = ""
        SlcMultiCombo_YarnStock.MyId = "" : SlcMultiCombo_YarnStock.MyText = ""
        Txt_YarnRequired.Text = "0"
        Txt_SizingLength.Text = "0"
        Txt_SizingEnds.Text = "0"
        Txt_SizingWidth.Text = "0"
        Txt_BeamQty.Text = "0"
    End Sub

    ''' <summary>
    ''' Picks the row to show in two steps. First, a row filter by record id, or else by display id,
    ''' or else no filter. Second, RowPosition indexes into that filtered view. For example,
    ''' Fill_All(57, 0, 0) shows record 57, and Fill_All(0, 3, 0) shows the fourth record in
    ''' display_id order.
    ''' </summary>
    Private Sub Fill_All(ByVal Record_Id As Integer, ByVal RowPosition As Integer, ByVal Display_Id As Integer)
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        If Not HasRight("Search") Then Exit Sub
        If Record_Id > 0 Then
            ' The filter stays on the view after return, so handlers that count DefaultView rows
            ' see only the filtered rows until another call, or the results grid, clears it.
            ds_customer.Tables(0).DefaultView.RowFilter = "sizingworkorder_id=" & Record_Id
        ElseIf Display_Id > 0 Then
            ds_customer.Tables(0).DefaultView.RowFilter = "display_id=" & Display_Id
        Else
            ds_customer.Tables(0).DefaultView.RowFilter = ""
        End If
        ' An empty view or a position outside 0..Count-1 blanks the screen. In that case the lock
        ' below is skipped, so callers that need a locked form lock it themselves.
        If ds_customer.Tables(0).DefaultView.Count = 0 Or RowPosition < 0 Or RowPosition > ds_customer.Tables(0).DefaultView.Count - 1 Then
            Blank_All()
            Exit Sub
        End If
        With ds_customer.Tables(0).DefaultView(RowPosition)
            ' The owner id is kept in a form field alongside the shown values.
            RecordOwner_UserId = .Item("Owner_Id")
            Txt_CustomerId.Text = .Item("sizingworkorder_id")
            Txt_DisplayId.Text = .Item("display_id")
            Dt_Dated.Value = .Item("dated")
            SlcMultiCombo_Party.MyId = .Item("party_id")
            SlcMultiCombo_Party.MyText = .Item("Party")
            SlcMultiCombo_BeamStock.MyId = .Item("beaminward_id")
            SlcMultiCombo_BeamStock.MyText = .Item("Beam Stock")
            SlcMultiCombo_YarnStock.MyId = .Item("yarninward_id")
            SlcMultiCombo_YarnStock.MyText = .Item("Yarn Stock")
            Txt_YarnRequired.Text = .Item("yarn_required")
            Txt_SizingLength.Text = .Item("sizing_length")
            Txt_SizingEnds.Text = .Item("sizing_ends")
            Txt_SizingWidth.Text = .Item("sizing_width")
            Txt_BeamQty.Text = .Item("beam_qty")
        End With
        SetRecordStatus("lock")
    End Sub

    ''' <summary>
    ''' Only "lock" and "unlock" do anything; any other string leaves every control as it is.
    ''' </summary>
    Private Sub SetRecordStatus(ByVal Status As String)
        Dim Editable As Boolean
        Select Case Status
            Case "lock" : Editable = False
            Case "unlock" : Editable = True
            Case Else : Exit Sub
        End Select
        ' The display id is locked in both modes because it only comes from NextAvailableID.
        LockTextbox(Txt_DisplayId)
        Dt_Dated.Enabled = Editable
        SlcMultiCombo_Party.Enabled = Editable
        SlcMultiCombo_BeamStock.Enabled = Editable
        SlcMultiCombo_YarnStock.Enabled = Editable
        If Editable Then UnLockTextbox(Txt_SizingLength) Else LockTextbox(Txt_SizingLength)
        If Editable Then UnLockTextbox(Txt_SizingEnds) Else LockTextbox(Txt_SizingEnds)
        If Editable Then UnLockTextbox(Txt_SizingWidth) Else LockTextbox(Txt_SizingWidth)
        If Editable Then UnLockTextbox(Txt_BeamQty) Else LockTextbox(Txt_BeamQty)
        ' In lock mode, record actions and navigation are visible. In unlock mode, only Save and
        ' Revert are. Grd_Results_DoubleClick reads Tb_Revert.Visible to tell whether an entry is
        ' open.
        Tb_Add.Visible = Not Editable : Tb_Delete.Visible = Not Editable : Tb_Edit.Visible = Not Editable : Tb_find.Visible = Not Editable : Tb_Print.Visible = Not Editable
        Tb_Revert.Visible = Editable : Tb_Save.Visible = Editable
        Tb_Navigation.Visible = Not Editable
    End Sub

    Private Sub Tb_Refresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Refresh.Click
        If Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Then Exit Sub
        Move_First.Visible = True : Move_Last.Visible = True : Move_Next.Visible = True : Move_Previous.Visible = True
        ' The joins build display strings from the inward display id and item name. For example,
        ' display id 12 with item "Beam A" gives "12 Beam A". A missing join leaves empty parts
        ' joined by the space. Ordering by display_id makes RowPosition follow display order.
        sqlCmd_customer = New MySqlCommand("SELECT sizingworkorder.*, ifnull(customers.customer_name,'') as Party, concat(ifnull(beaminward.display_id,''),' ',ifnull(beams.item_name,'')) as `Beam Stock`, concat(ifnull(yarninward.display_id,''),' ',ifnull(yarns.item_name,'')) as `Yarn Stock` FROM sizingworkorder LEFT JOIN customers ON customers.customer_id = sizingworkorder.party_id LEFT JOIN beaminward ON beaminward.beaminward_id = sizingworkorder.beaminward_id LEFT JOIN items beams ON beams.item_id = beaminward.beam_id LEFT JOIN yarninward ON yarninward.yarninward_id = sizingworkorder.yarninward_id LEFT JOIN items yarns ON yarns.item_id = yarninward.yarn_id WHERE sizingworkorder.vouchertype_id=@vouchertype_id and sizingworkorder.fiscalyear_id=@fiscalyear_id and sizingworkorder.company_id=@company_id order by sizingworkorder.display_id", conn)
        sqlCmd_customer.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        sqlCmd_customer.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        sqlCmd_customer.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        da_customer.SelectCommand = sqlCmd_customer
        ' Reset drops the old table together with its view and row filter before the new fill. The
        ' fields on screen are not changed here.
        ds_customer.Reset()
        da_customer.Fill(ds_customer, "sizingworkorder")
    End Sub

    Private Sub Tb_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Add.Click
        If Not HasRight("Add") Then Exit Sub
        ' Both combos need text, because the display id counter below is scoped by fiscal year,
        ' company and voucher type.
        If Tb_CmbFiscalYear.Text = "" Or Tb_CmbCompany.Text = "" Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Blank_All()
        SetRecordStatus("unlock")
        ' These ids are shown straight away but are worked out again at save time.
        Txt_CustomerId.Text = NextAvailableID("sizingworkorder", "sizingworkorder_id", "")
        Txt_DisplayId.Text = NextAvailableID("sizingworkorder", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag)
        AddorEdit = "Add"
        Dt_Dated.Focus()
    End Sub

    Private Sub Tb_Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Edit.Click
        If Not HasRight("Edit") Then Exit Sub
        ' Edit needs a loaded record; a blank id box means nothing is shown.
        If Txt_CustomerId.Text = "" Then Exit Sub
        SetRecordStatus("unlock")
        AddorEdit = "Edit"
        Dt_Dated.Focus()
    End Sub

    Private Sub Tb_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Save.Click
        If Txt_CustomerId.Text = "" Then Exit Sub
        ' Party and beam stock must hold picked ids. Yarn stock and the numeric boxes may stay 0.
        If MyConvertToDecimal(SlcMultiCombo_Party.MyId) = 0 Or MyConvertToDecimal(SlcMultiCombo_BeamStock.MyId) = 0 Then
            MsgBox("Please select proper value from dropdown list")
            Exit Sub
        End If
        Dim cmd As New MySqlCommand("", conn)
        ' One SET list serves both MySQL's "insert ... set" and "update ... set", so a new column
        ' only has to be added once, together with its parameter.
        Dim SetList As String = "vouchertype_id=@vouchertype_id,fiscalyear_id=@fiscalyear_id,company_id=@company_id,Owner_Id=@Owner_Id,dated=@dated,party_id=@party_id"
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        ' Owner_Id is written from the current user on edits too, not just on inserts.
        cmd.Parameters.AddWithValue("@Owner_Id", CurrentUser_Id)
        cmd.Parameters.AddWithValue("@dated", Dt_Dated.Value)
        cmd.Parameters.AddWithValue("@party_id", MyConvertToDecimal(SlcMultiCombo_Party.MyId))
        SetList &= ",beaminward_id=@beaminward_id,yarninward_id=@yarninward_id,yarn_required=@yarn_required"
        cmd.Parameters.AddWithValue("@beaminward_id", MyConvertToDecimal(SlcMultiCombo_BeamStock.MyId))
        cmd.Parameters.AddWithValue("@yarninward_id", MyConvertToDecimal(SlcMultiCombo_YarnStock.MyId))
        cmd.Parameters.AddWithValue("@yarn_required", MyConvertToDecimal(Txt_YarnRequired.Text))
        SetList &= ",sizing_length=@sizing_length"
        cmd.Parameters.AddWithValue("@sizing_length", MyConvertToDecimal(Txt_SizingLength.Text))
        SetList &= ",sizing_ends=@sizing_ends"
        cmd.Parameters.AddWithValue("@sizing_ends", MyConvertToDecimal(Txt_SizingEnds.Text))
        SetList &= ",sizing_width=@sizing_width"
        cmd.Parameters.AddWithValue("@sizing_width", MyConvertToDecimal(Txt_SizingWidth.Text))
        SetList &= ",beam_qty=@beam_qty"
        cmd.Parameters.AddWithValue("@beam_qty", MyConvertToDecimal(Txt_BeamQty.Text))
        Select Case AddorEdit
            Case "Add"
                ' Both ids are taken again just before the insert, so rows saved since Add was
                ' clicked are counted. The numbers shown at Add can therefore change on save.
                Txt_CustomerId.Text = NextAvailableID("sizingworkorder", "sizingworkorder_id", "")
                Txt_DisplayId.Text = NextAvailableID("sizingworkorder", "display_id", "where fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and company_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_id=" & Me.Tag)
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_CustomerId.Text))
                cmd.Parameters.AddWithValue("@display_id", MyConvertToDecimal(Txt_DisplayId.Text))
                cmd.CommandText = "insert into sizingworkorder set sizingworkorder_id=@id,display_id=@display_id," & SetList
            Case "Edit"
                cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_CustomerId.Text))
                cmd.CommandText = "update sizingworkorder set " & SetList & " where sizingworkorder_id=@id"
            ' With AddorEdit empty, the click does nothing and nothing is written.
            Case Else
                Exit Sub
        End Select
        cmd.ExecuteNonQuery()
        Log(Me.Tag, AddorEdit.ToUpper, Txt_DisplayId.Text)
        ' Clearing AddorEdit before reloading means a second Save click exits at the Case Else.
        ' Fill_All by id then shows the saved row and locks the form.
        AddorEdit = ""
        Tb_Refresh_Click(Me, e)
        Fill_All(MyConvertToDecimal(Txt_CustomerId.Text), 0, 0)
    End Sub

    ''' <summary>
    ''' Reloads and shows the stored row for the id in the box. After an unsaved Add, that id is not
    ''' in the data, so Fill_All blanks the screen and skips its lock; hence the explicit lock.
    ''' </summary>
    Private Sub Tb_Revert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Revert.Click
        Tb_Refresh_Click(Me, e)
        AddorEdit = ""
        Fill_All(MyConvertToDecimal(Txt_CustomerId.Text), 0, 0)
        SetRecordStatus("lock")
    End Sub

    Private Sub Tb_Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Delete.Click
        If Not HasRight("Delete") Then Exit Sub
        If Txt_CustomerId.Text = "" Then Exit Sub
        ' The delete runs only after a Yes answer.
        If MessageBox.Show("Are you Sure ?", "Belralix Accounting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim cmd As New MySqlCommand("delete from sizingworkorder where sizingworkorder_id=@id", conn)
        cmd.Parameters.AddWithValue("@id", MyConvertToDecimal(Txt_CustomerId.Text))
        cmd.ExecuteNonQuery()
        Log(Me.Tag, "DELETE", Txt_DisplayId.Text)
        MessageBox.Show("Deleted successfully", "Belralix Accounting", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Tb_Refresh_Click(Me, e)
        ' RowPosition is unchanged, so after the reload the same index shows the record that
        ' followed the deleted one. If the last record was deleted, the index is out of range and
        ' the screen blanks.
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_First_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_First.Click
        ' RowPosition is a form-level index into the DefaultView; each move passes filter values
        ' of 0, so Fill_All clears any record filter first.
        RowPosition = 0
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Move_Previous_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Previous.Click
        ' Stepping before the first row shows a message and clamps the index back to 0 without
        ' redrawing.
        RowPosition = RowPosition - 1
        If RowPosition < 0 Then
            MsgBox("No previous records found", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = 0
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Next.Click
        ' Stepping past the end clamps the index to Count - 1. On an empty view that is -1, which
        ' makes the next Fill_All blank the screen.
        RowPosition = RowPosition + 1
        If RowPosition > ds_customer.Tables(0).DefaultView.Count - 1 Then
            MsgBox("Records finished", MsgBoxStyle.OkOnly, "Belralix Accounting")
            RowPosition = ds_customer.Tables(0).DefaultView.Count - 1
        Else
            Fill_All(0, RowPosition, 0)
        End If
    End Sub

    Private Sub Move_Last_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Move_Last.Click
        ' With no rows, this sets -1 and Fill_All blanks the screen.
        RowPosition = ds_customer.Tables(0).DefaultView.Count - 1
        Fill_All(0, RowPosition, 0)
    End Sub

    Private Sub Tb_find_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_find.Click
        If Not HasRight("Search") Then Exit Sub
        Log(Me.Tag, "FIND", "")
        ' The typed text is matched as a display id, not a record id. Convert.ToInt32 rounds
        ' fractions to the nearest even number, so 4.5 becomes 4. A result of 0 skips the search.
        Dim Id As Integer = Convert.ToInt32(MyConvertToDecimal(InputBox("Enter " & Lbl_FormCaption.Text & " to find", "")))
        If Not Id = 0 Then Fill_All(0, 0, Id)
    End Sub

    Private Sub Tb_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_Print.Click
        If Not HasRight("Print") Then Exit Sub
        ' Printing needs a shown record; the report's selection formula restricts it to that
        ' record id.
        If MyConvertToDecimal(Txt_CustomerId.Text) = 0 Then Exit Sub
        Frm_PrintPreview.rpt_Viewer.ReportSource = New Dsr_SizingWorkOrder
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{sizingworkorder.sizingworkorder_id} = " & MyConvertToDecimal(Txt_CustomerId.Text)
        ' The preview form's default instance is reused and opened inside the MDI parent.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    Private Sub Cmd_ShowResults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_ShowResults.Click
        If Not HasRight("Search") Then Exit Sub
        ' Each optional filter clause is appended only when its box or picker has a value. All
        ' parameters are added every time, whether or not their clause is present. The display id
        ' range is inclusive at both ends.
        Dim cmd As New MySqlCommand("SELECT sizingworkorder.sizingworkorder_id, sizingworkorder.display_id as Id, DATE_FORMAT(sizingworkorder.dated,'%M %d, %Y') as Dated, customers.customer_name as Party, sizingworkorder.sizing_length as Length, sizingworkorder.sizing_ends as Ends, sizingworkorder.sizing_width as Width, sizingworkorder.beam_qty as 'Beam Qty' " &
                                    "FROM sizingworkorder LEFT JOIN customers ON customers.customer_id = sizingworkorder.party_id " &
                                    "WHERE sizingworkorder.vouchertype_id=@vouchertype_id and sizingworkorder.fiscalyear_id=@fiscalyear_id and sizingworkorder.company_id=@company_id" &
                                    IIf(Txt_IdFrom.Text = "", "", " and sizingworkorder.display_id>=@IdFrom") & IIf(Txt_IdTo.Text = "", "", " and sizingworkorder.display_id<=@IdTo") &
                                    IIf(Dt_From.Checked Or Dt_To.Checked, " and sizingworkorder.dated between @DtFrom and @DtTo", "") &
                                    IIf(MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId) = 0, "", " and sizingworkorder.party_id=@PartyFind") &
                                    IIf(MyConvertToDecimal(SlcMultiCombo_BeamStockFind.MyId) = 0, "", " and sizingworkorder.beaminward_id=@ItemFind") & " order by sizingworkorder.display_id", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@IdFrom", MyConvertToDecimal(Txt_IdFrom.Text))
        cmd.Parameters.AddWithValue("@IdTo", MyConvertToDecimal(Txt_IdTo.Text))
        ' When only one date box is checked, the other end of "between" falls back to 1901/1/1 or
        ' 2999/1/1. For example, ticking only Dt_To gives every date up to Dt_To.
        cmd.Parameters.AddWithValue("@DtFrom", IIf(Dt_From.Checked, Dt_From.Value, CDate("1901/1/1")))
        cmd.Parameters.AddWithValue("@DtTo", IIf(Dt_To.Checked, Dt_To.Value, CDate("2999/1/1")))
        cmd.Parameters.AddWithValue("@PartyFind", MyConvertToDecimal(SlcMultiCombo_CustomerFind.MyId))
        cmd.Parameters.AddWithValue("@ItemFind", MyConvertToDecimal(SlcMultiCombo_BeamStockFind.MyId))
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(ds, "sizingworkorder")
        Grd_Results.DataSource = ds.Tables(0)
        Grd_Results.RowHeadersVisible = False
        ' The record id column is hidden but kept, because the double click reads it to open the
        ' row.
        Grd_Results.Columns("sizingworkorder_id").Visible = False
        Call Set_GridColumnAutoSizeMode(Grd_Results)
    End Sub

    Private Sub Grd_Results_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Grd_Results.DoubleClick
        ' An open add or edit, detected by the visible Revert button, blocks opening another row
        ' so unsaved input is not overwritten.
        If Tb_Revert.Visible = True Then
            MsgBox("Cannot open the selected entry" & vbCrLf & "An entry is already open", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Grd_Results.CurrentCellAddress.Y < 0 Then Exit Sub
        Tab_Main.SelectedTab = Tab_mainEntry
        Fill_All(Grd_Results.Rows(Grd_Results.CurrentCellAddress.Y).Cells("sizingworkorder_id").Value, 0, 0)
        ' Clearing the filter after showing the row lets the navigation buttons span all rows
        ' again. RowPosition is not moved to the opened row.
        ds_customer.Tables(0).DefaultView.RowFilter = ""
    End Sub

    ''' <summary>
    ''' Shared by the entry and find party pickers. It lists active customers of the party voucher
    ''' type read from the settings, as a contains match on the picker's text, e.g. "ra" becomes
    ''' "%ra%".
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

    ' Lists the inward records (beam or yarn) of the given voucher type with their party.
    Private Sub Fill_StockPicker(ByVal Picker As slcMultiCombo.slcMultiCombo, ByVal Table As String, ByVal InwardVoucherTypeId As Integer)
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        ' Table is spliced into the SQL, so only "beaminward" or "yarninward" are passed. The item
        ' column is beam_id for beaminward and yarn_id otherwise. Name joins display id, item and
        ' party, for example "7 Cotton Ram".
        Dim cmd As New MySqlCommand("SELECT " & Table & "." & Table & "_id as Id, concat(" & Table & ".display_id,' ',ifnull(items.item_name,''),' ',ifnull(customers.customer_name,'')) as Name, DATE_FORMAT(" & Table & ".dated,'%M %d, %Y') as Dated FROM " & Table &
                                    " LEFT JOIN items ON items.item_id = " & Table & "." & IIf(Table = "beaminward", "beam_id", "yarn_id") & " LEFT JOIN customers ON customers.customer_id = " & Table & ".party_id" &
                                    " WHERE " & Table & ".vouchertype_id=@vouchertype_id and " & Table & ".fiscalyear_id=@fiscalyear_id and " & Table & ".company_id=@company_id" &
                                    IIf(MyConvertToDecimal(SlcMultiCombo_Party.MyId) = 0, "", " and " & Table & ".party_id=@party_id") & " order by " & Table & ".display_id", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", InwardVoucherTypeId)
        cmd.Parameters.AddWithValue("@fiscalyear_id", Tb_CmbFiscalYear.SelectedValue)
        cmd.Parameters.AddWithValue("@company_id", Tb_CmbCompany.SelectedValue)
        cmd.Parameters.AddWithValue("@party_id", MyConvertToDecimal(SlcMultiCombo_Party.MyId))
        Dim dt As New DataTable
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(dt)
        Picker.Table = dt
        Picker.DisplayMember = "Id"
        Picker.ColumnsToDisplay = New String() {"Id", "Name", "Dated"}
    End Sub

    Private Sub SlcMultiCombo_BeamStock_Dropdown() Handles SlcMultiCombo_BeamStock.Dropdown
        ' Entry and find pickers share one query and differ only in the picker being filled.
        Fill_StockPicker(SlcMultiCombo_BeamStock, "beaminward", BeamInwardVoucherType_Id)
    End Sub

    Private Sub SlcMultiCombo_BeamStockFind_Dropdown() Handles SlcMultiCombo_BeamStockFind.Dropdown
        Fill_StockPicker(SlcMultiCombo_BeamStockFind, "beaminward", BeamInwardVoucherType_Id)
    End Sub

    Private Sub SlcMultiCombo_YarnStock_Dropdown() Handles SlcMultiCombo_YarnStock.Dropdown
        Fill_StockPicker(SlcMultiCombo_YarnStock, "yarninward", YarnInwardVoucherType_Id)
    End Sub

    Private Sub SlcMultiCombo_YarnStockFind_Dropdown() Handles SlcMultiCombo_YarnStockFind.Dropdown
        Fill_StockPicker(SlcMultiCombo_YarnStockFind, "yarninward", YarnInwardVoucherType_Id)
    End Sub

    ' Enter moves to the next field (the screen previews the keys).
    Private Sub Frm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Grids are left out so Enter keeps its grid behaviour. Marking the key handled stops the
        ' focused control from also receiving the Enter.
        If e.KeyChar = Chr(Keys.Enter) And Not TypeOf Me.ActiveControl Is DataGridView And Not Me.ActiveControl Is Nothing Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub Tb_CmbFiscalYear_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_CmbFiscalYear.DropDown
        ' Refilled on each dropdown so fiscal years added since the form opened appear.
        FillComboBox(Tb_CmbFiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub

    Private Sub Tb_CmbCompany_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_CmbCompany.DropDown
        ' Refilled on each dropdown so companies added since the form opened appear.
        FillComboBox(Tb_CmbCompany, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ' Another year or company: its settings and records, nothing on screen.
    Private Sub Tb_CmbCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tb_CmbCompany.SelectedIndexChanged, Tb_CmbFiscalYear.SelectedIndexChanged
        ' During Frm_Shown, Loading is True, so setting the combos there does not run this reload
        ' twice. Each change blanks the entry fields rather than keeping a record from the other
        ' company or year.
        If Loading Or Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then Exit Sub
        Setup_VoucherType()
        Tb_Refresh_Click(sender, e)
        Blank_All()
    End Sub

    Private Sub Tab_mainList_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Tab_mainList.Enter, Tab_mainList.Click
        ' Without the Search right, the list tab bounces back to the entry tab, and HasRight shows
        ' its message on each attempt.
        If Not HasRight("Search") Then Tab_Main.SelectedTab = Tab_mainEntry
    End Sub

    ' Space opens the row, as a double click does.
    Private Sub Grd_Results_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Grd_Results.KeyPress
        ' Goes through the same open-entry check and current-row check as the double click.
        If e.KeyChar = ChrW(Keys.Space) Then Grd_Results_DoubleClick(sender, e)
    End Sub

    Private Sub Txt_Id_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_IdFrom.KeyPress, Txt_IdTo.KeyPress
        ' Only backspace (code 8) and digits reach the id range boxes.
        If Asc(e.KeyChar) <> 8 And Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub Txt_Sizing_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Txt_SizingEnds.KeyPress, Txt_SizingWidth.KeyPress
        ' Only digits, the period and backspace reach the ends and width boxes.
        If Asc(e.KeyChar) <> 8 And "0123456789.".IndexOf(e.KeyChar) = -1 Then e.Handled = True
    End Sub
End Class
