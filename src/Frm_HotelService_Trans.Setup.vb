' Sets up and runs the hotel service transaction form inside the main MDI window. On Shown it
' checks the user's Open right for the voucher type held in Me.Tag, logs the opening, fills and
' selects the fiscal year and company combos, then calls Setup_VoucherType and the refresh handler
' and sets every date filter to today. Setup_VoucherType reads the voucher-type settings row into
' shared variables such as Hotel_VoucherTypeId, and these variables drive which combos get filled
' and which rows stay visible. The menu toggle and Close both resize the main window's menu
' padding, and Blank_All clears the entry fields once both combos hold numeric selections.
Imports VB = Microsoft.VisualBasic

Partial Public Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    Private Sub Frm_HandleCreated(sender As System.Object, e As System.EventArgs) Handles Me.HandleCreated
        ' The form is pinned to the MDI client's top-left corner before it is sized, so it fills
        ' the area from the origin.
        Me.Left = 0
        Me.Top = 0
        ' Fills the MDI client area less 7 pixels each way, e.g. a 1200-pixel-wide area gives a
        ' width of 1193.
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_SaleTaxInvoice_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown can arrive for a form that is no longer created, so all setup is skipped then.
        If Not Me.Created Then
            Exit Sub
        End If

        ' Lets pending paint messages run so the form is drawn before the blocking database
        ' queries below.
        System.Windows.Forms.Application.DoEvents()

        'Check for Open Rights
        Dim Rights_ds As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs " _
                                   & "FROM rights " _
                                   & "INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id " _
                                   & "WHERE (vouchertype.vouchertype_id = " & Me.Tag _
                                   & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') " _
                                   & ") AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        ' No row means the user has no Open right on this voucher type, so the form is disposed
        ' before logging or filling anything; the OPEN log entry is written only after this check
        ' passes.
        If Rights_ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", vbCritical)
            Me.Dispose()
            Exit Sub
        End If
        'insert logs
        Log(Me.Tag, "OPEN", "")

        Lbl_FormCaption.Text = Me.Text
        Cursor.Current = Cursors.WaitCursor
        If mdiMain.TableLayoutPanel1.Visible Then
            ' The button caption follows the current menu panel state; the & makes M the Alt
            ' access key.
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If



        ' The combo is filled before ShowComboText, which selects among its items.
        fill_fiscalyear()
        ' A bounded user is locked to their own fiscal year; others start on the global one.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If

        fill_Companies()
        ' Companies follow the same rule as fiscal years: a bounded user is locked to Company_Id,
        ' and others start on Global_CompanyId.
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' Setup_VoucherType exits at once unless both combos hold numeric selected values, so it
        ' must run only after both have been filled and selected above.
        Setup_VoucherType()
        ' The refresh handler is called directly with this form as sender, after the voucher-type
        ' settings and combos are loaded.
        Tb_Refresh_Click(Me, e)


        Dt_From.Value = Today
        ' Checked marks each date filter as active from the start.
        Dt_From.Checked = True
        ' End of today, one second before midnight: Today 00:00:00 plus one day minus one second
        ' gives 23:59:59 the same day, so the range covers the whole day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_To.Checked = True

        ' The check-in and check-out filters get the same whole-day range as the transaction date
        ' filter, from 00:00:00 to 23:59:59 today.
        Dt_CheckinFrom.Value = Today
        Dt_CheckinFrom.Checked = True
        Dt_CheckinTo.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_CheckinTo.Checked = True

        Dt_CheckoutFrom.Value = Today
        Dt_CheckoutFrom.Checked = True
        Dt_CheckoutTo.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today))
        Dt_CheckoutTo.Checked = True

    End Sub
    ''' <summary>
    ''' Works in two stages. The Setup right decides whether the Setup tab stays and lists every
    ''' settings column with its value. The settings row is then read into shared variables, and
    ''' those fill the lookup combos and hide the travel agent and party rows.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' Unlike the Open check, this query passes the user name as a parameter rather than
        ' building it into the SQL text.
        Dim dCm As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        dCm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' When no rights row matches, ExecuteScalar returns Nothing, which converts to 0. A null
        ' right_id also becomes 0 through ifnull, so in both cases the Setup tab is removed.
        Dim RecCnt As Integer = dCm.ExecuteScalar

        If RecCnt = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_traveltrans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_traveltrans")
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' MySQL DESCRIBE returns one row per table column, with the column name in Field. Each
            ' column therefore becomes one Parameter Name row in the grid.
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_traveltrans", "vouchertype_traveltrans")
            Dim drRow As DataRow
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                drRow = dsFields.Tables(0).Rows(c)
                Dim Vl As String = ""
                ' With no settings row, every parameter is still listed, and its value is left
                ' empty.
                If dsSettings.Tables(0).Rows.Count > 0 Then
                    With dsSettings.Tables(0).Rows(0)
                        ' The value is looked up by column name, and only the first settings row
                        ' is used.
                        Vl = .Item(drRow("Field"))
                    End With
                End If
                Grd_Setup.Rows.Add(drRow("Field"), Vl)
                drRow = Nothing
            Next
            Call Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' This runs whether or not the user has the Setup right, so the settings load for every
        ' user who got past the Open check.
        Dim dsSettingsAll As DataSet = MyDataSet("select * from vouchertype_traveltrans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_traveltrans")
        Dim drSettingsRowAll As DataRow
        ' Every row overwrites the same shared variables, so when several rows match, the last
        ' row's values are the ones kept.
        For inc As Integer = 0 To dsSettingsAll.Tables(0).Rows.Count - 1
            drSettingsRowAll = dsSettingsAll.Tables(0).Rows(inc)
            PrintType_Id = drSettingsRowAll("PrintType_Id")
            Party_VouchertypeId = drSettingsRowAll("Party_VouchertypeId")
            TravelAgent_VoucherTypeId = drSettingsRowAll("TravelAgent_VoucherTypeId")
            TravelAgent_visible = drSettingsRowAll("TravelAgent_visible")
            Party_Visible = drSettingsRowAll("Party_Visible")
            FinancialEntries = drSettingsRowAll("FinancialEntries")
            TransPositive = drSettingsRowAll("TransPositive")
            CurrencyVoucherType_Id = drSettingsRowAll("CurrencyVoucherType_Id")
            Hotel_VoucherTypeId = drSettingsRowAll("Hotel_VoucherTypeId")
            RoomType_VouchertypeId = drSettingsRowAll("RoomType_VouchertypeId")
            drSettingsRowAll = Nothing
        Next

        ' With no settings row, the combos below are not filled and no rows are hidden. The shared
        ' variables also keep whatever values they held before.
        If dsSettingsAll.Tables(0).Rows.Count = 0 Then Exit Sub

        ' Each combo lists the postable customer types belonging to a voucher type taken from the
        ' settings: currency from CurrencyVoucherType_Id, and hotel from Hotel_VoucherTypeId.
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CurrencyVoucherType_Id & " order by customertype_name", "")
        FillComboBox(Cmb_Hotel, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Hotel_VoucherTypeId & " order by customertype_name", "")
        ' The find combos pass "-ALL-" as an extra entry, and their lists are not ordered by name.
        FillComboBox(Cmb_HotelFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Hotel_VoucherTypeId, "-ALL-")
        FillComboBox(Cmb_RoomTypeFind, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & RoomType_VouchertypeId, "-ALL-")
        ' The last item is selected. If the list is empty, Count - 1 is -1, which leaves nothing
        ' selected.
        Cmb_HotelFind.SelectedIndex = Cmb_HotelFind.Items.Count - 1
        Cmb_RoomTypeFind.SelectedIndex = Cmb_RoomTypeFind.Items.Count - 1

        ' A value of 0 hides the travel agent label and selector on both the entry and find
        ' layouts. Each hidden row also has its height set to 0.
        If TravelAgent_visible = 0 Then
            Lbl_TravelAgent.Visible = False
            SlcMultiCombo_TravelAgent.Visible = False
            Dim position = Tlp_1.GetPositionFromControl(Lbl_TravelAgent)
            ' GetPositionFromControl gives row -1 when the label is not in the panel, and the
            ' check stops RowStyles from being indexed with -1.
            If (position.Row >= 0) Then
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_TravelAgent).Row).Height = 0
            End If
            Lbl_TravelAgentFind.Visible = False
            SlcMultiCombo_TravelAgentFind.Visible = False
            Dim positionFind = TableLayoutPanel1.GetPositionFromControl(Lbl_TravelAgentFind)
            If (positionFind.Row >= 0) Then
                TableLayoutPanel1.RowStyles(TableLayoutPanel1.GetPositionFromControl(Lbl_TravelAgentFind).Row).Height = 0
            End If
        End If
        ' Party rows are hidden the same way when Party_Visible is 0, again guarded against row
        ' -1.
        If Party_Visible = 0 Then
            Lbl_Party.Visible = False
            SlcMultiCombo_Party.Visible = False
            Dim position = Tlp_1.GetPositionFromControl(Lbl_Party)
            If (position.Row >= 0) Then
                Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Party).Row).Height = 0
            End If
            Lbl_PartyFind.Visible = False
            SlcMultiCombo_PartyFind.Visible = False
            Dim positionFind = TableLayoutPanel1.GetPositionFromControl(Lbl_PartyFind)
            If (positionFind.Row >= 0) Then
                TableLayoutPanel1.RowStyles(TableLayoutPanel1.GetPositionFromControl(Lbl_PartyFind).Row).Height = 0
            End If
        End If
    End Sub

    Private Sub fill_fiscalyear()
        ' No filter is passed, so every fiscal year is listed.
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' A count of 2 means only two forms are open. The main window's menu panel is then shown
        ' again with a 230-pixel left padding before this form closes.
        If My.Application.OpenForms.Count = 2 Then
            Dim p As Padding
            p = New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        ' The CLOSE entry is logged before Dispose, while Me.Tag can still be read.
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
        Exit Sub
    End Sub

    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        ' When the menu panel is hidden, a 230-pixel left padding makes room for it. Hiding the
        ' panel sets the padding back to 0.
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As Padding
            p = New Padding
            p.Left = 230
            mdiMain.Padding = p
            ' The button caption is changed on every open form, so all their menu buttons stay in
            ' step with the panel.
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As Padding
            p = New Padding
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only each form's top-level Controls collection is searched, so a button nested inside a
    ''' panel is not found. The main window is skipped by comparing its upper-cased name.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each f As Form In My.Application.OpenForms
            If UCase(f.Name) <> "MDIMAIN" Then
                For Each c As Control In f.Controls
                    If c.Name = ControlName Then
                        c.Text = NewText
                        ' A matching form is either cascaded or resized the same way as in
                        ' HandleCreated. Forms without the control are left as they are.
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            f.Left = 0
                            f.Top = 0
                            f.Width = mdiMain.DisplayRectangle.Width - 7
                            f.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        ' Only the first matching control on each form is changed.
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    Public Sub Blank_All()
        ' Clearing is skipped until both combos hold numeric selections, as it is in
        ' Setup_VoucherType.
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_TransDate.Value = Today()
        Txt_Remarks.Text = ""
        SlcMultiCombo_TravelAgent.MyId = ""
        SlcMultiCombo_TravelAgent.MyText = ""
        SlcMultiCombo_Party.MyId = ""
        SlcMultiCombo_Party.MyText = ""
        ' An index of -1 leaves the hotel combo with no selection rather than pointing at its
        ' first entry.
        Cmb_Hotel.SelectedIndex = -1
        SlcMultiCombo_RoomType.MyId = ""
        SlcMultiCombo_RoomType.MyText = ""
        Txt_GuestName.Text = ""
        Txt_ConfirmationCode.Text = ""
        Dt_StayFrom.Value = Today()
        Dt_StayTo.Value = Today()
        ' The quantity and rate are reset to the text "0" rather than left empty.
        Txt_HotelRoomQty.Text = "0"
        Txt_HotelRate.Text = "0"
        Cmb_Currency.SelectedIndex = -1
    End Sub
End Class
