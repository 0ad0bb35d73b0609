' Sets up the transport service transaction form when it is created and first shown. It sizes the
' form to the MDI parent, checks the user's Open right for the voucher type held in Tag, and fills
' the fiscal year and company combos. It then loads per-company, per-year voucher settings into
' shared variables, and those settings decide which controls appear. Setup_VoucherType exits
' unless both combos hold numeric values, so it runs after they are filled. The menu and close
' handlers adjust mdiMain's padding and panel and keep the Cmd_ShowMenu caption the same on every
' open child form.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Frm_TransportService_Trans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once the window handle exists, so the size comes from mdiMain's display rectangle at
    ''' that moment; ChangeTextofControlOnAllOpenForms repeats the same sizing.
    ''' </summary>
    Private Sub Frm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        Me.Left = 0
        Me.Top = 0
        Me.Width = mdiMain.DisplayRectangle.Width - 7
        Me.Height = mdiMain.DisplayRectangle.Height - 7
    End Sub

    Private Sub Frm_SaleTaxInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Keeps setup from running on a form whose window is not, or no longer, created.
        If Not Me.Created Then Exit Sub
        ' Lets pending paint messages be processed before the database queries block the UI
        ' thread.
        Application.DoEvents()
        ' A row comes back only when the logged-in user holds the 'Open' access type for the
        ' voucher type in Tag; the user name is escaped before being joined into the SQL.
        Dim dsRights As DataSet = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", "rights")
        ' With no Open right the form is disposed at once, so no logging, combo filling or
        ' settings load happens.
        If dsRights.Tables(0).Rows.Count = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        Log(Me.Tag, "OPEN", "")

        Lbl_FormCaption.Text = Me.Text
        Cursor.Current = Cursors.WaitCursor
        If mdiMain.TableLayoutPanel1.Visible Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If

        ' When FiscalYear_Bounded is 1 the combo is locked on FiscalYear_id; otherwise it starts
        ' on Global_FiscalYearId. The company combo follows the same rule with Company_Bounded.
        Call fill_fiscalyear()
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        Call fill_Companies()
        If Company_Bounded = 1 Then
            Cmb_Company.Enabled = False
            ShowComboText(Cmb_Company, Company_Id)
        Else
            ShowComboText(Cmb_Company, Global_CompanyId)
        End If

        ' Must follow both combo selections, because Setup_VoucherType exits unless both
        ' SelectedValues are numeric.
        Call Setup_VoucherType()

        Call Tb_Refresh_Click(Me, e)

        Dt_From.Checked = True
        Dt_To.Checked = True
        Dt_From.Value = Today()
        ' The range runs from today's midnight to one second before the next midnight. For
        ' example, 00:00:00 to 23:59:59 covers the whole current day.
        Dt_To.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today()))

        Dt_TransportFrom.Checked = True
        Dt_TransportTo.Checked = True
        Dt_TransportFrom.Value = Today()
        Dt_TransportTo.Value = DateAdd(DateInterval.Second, -1, DateAdd(DateInterval.Day, 1, Today()))
    End Sub

    ''' <summary>
    ''' Shows the Setup tab only to users with the 'Setup' right and lists the settings there. It
    ''' then copies the voucher type's settings into shared fields and hides the travel agent and
    ''' party rows when their flags are 0.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Company.SelectedValue) Then Exit Sub
        ' The query is parameterised on the user name. If it returns no row, ExecuteScalar gives
        ' Nothing, which converts to 0, so both "no row" and right_id 0 remove the Setup tab.
        Dim dCm As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        dCm.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim RecCnt As Integer = dCm.ExecuteScalar

        If RecCnt = 0 Then
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else

            Dim dsSettings As DataSet = MyDataSet("select * from vouchertype_traveltrans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_traveltrans")
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per table column, with the name in "Field". Each column
            ' becomes a grid row, so the grid lists every setting even when no settings row
            ' exists; in that case Value stays empty. Values come from the first settings row
            ' only.
            Dim dsFields As DataSet = MyDataSet("DESCRIBE  vouchertype_traveltrans", "vouchertype_traveltrans")
            Dim drRow As DataRow
            For c As Integer = 0 To dsFields.Tables(0).Rows.Count - 1
                drRow = dsFields.Tables(0).Rows(c)
                Dim Vl As String = ""
                If dsSettings.Tables(0).Rows.Count > 0 Then
                    With dsSettings.Tables(0).Rows(0)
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


        ' Runs whether or not the Setup tab was kept. If several rows match, the shared fields end
        ' up holding the last row's values.
        Dim dsSettingsAll As DataSet = MyDataSet("select * from vouchertype_traveltrans where company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_traveltrans")
        Dim drSettingsRowAll As DataRow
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
            drSettingsRowAll = Nothing
        Next

        ' Without a settings row, the currency list and visibility rules are skipped, and the
        ' shared fields keep whatever values they had before.
        If dsSettingsAll.Tables(0).Rows.Count = 0 Then Exit Sub

        ' Lists the postable customer types of the voucher type named by CurrencyVoucherType_Id,
        ' sorted by name.
        FillComboBox(Cmb_Currency, "customer_type", "customer_type.customertype_id", "customer_type.customertype_name", " where ispostable=1 and company_id=" & Cmb_Company.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & CurrencyVoucherType_Id & " order by customertype_name", "")

        ' Hiding the controls alone would leave an empty row, so the label's TableLayoutPanel row
        ' is given height 0. GetPositionFromControl reports row -1 for a control not placed in the
        ' panel, hence the check. This is done in both the entry panel Tlp_1 and the find panel
        ' TableLayoutPanel1.
        If TravelAgent_visible = 0 Then
            Lbl_TravelAgent.Visible = False
            SlcMultiCombo_TravelAgent.Visible = False
            Dim position = Tlp_1.GetPositionFromControl(Lbl_TravelAgent)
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
        ' Same collapsing as for the travel agent, applied to the party controls in both panels.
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
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    Private Sub fill_Companies()
        FillComboBox(Cmb_Company, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    ''' <summary>
    ''' mdiMain's padding and Panel1 are reset only when exactly two forms are open. The close is
    ''' logged before Dispose, while Tag is still readable.
    ''' </summary>
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        If My.Application.OpenForms.Count = 2 Then
            Dim p As Padding
            p = New Padding
            p.Left = 230
            mdiMain.Padding = p
            mdiMain.Panel1.Visible = True
        End If
        Log(Me.Tag, "CLOSE", "")
        Me.Dispose()
        Exit Sub

    End Sub

    ''' <summary>
    ''' The test reads mdiMain.TableLayoutPanel1.Visible, while the toggle sets Panel1.Visible and
    ''' the padding; the caption is changed on every open child form, not just this one.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As Padding
            p = New Padding
            p.Left = 230
            mdiMain.Padding = p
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
    ''' Only each form's top-level Controls are searched, so a control with this name inside a
    ''' container is not found. The form-name test ignores case, but the control-name test does not.
    ''' After the first match, the form is cascaded or resized according to AutoCascadeWindow, and
    ''' the inner loop stops.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each f As Form In My.Application.OpenForms
            If UCase(f.Name) <> "MDIMAIN" Then
                For Each c As Control In f.Controls
                    If c.Name = ControlName Then
                        c.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else
                            f.Left = 0
                            f.Top = 0
                            f.Width = mdiMain.DisplayRectangle.Width - 7
                            f.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does nothing until both combos hold numeric values. Otherwise it clears the entry fields,
    ''' sets the rate to "0" and sets SelectedIndex -1, which leaves no currency selected.
    ''' </summary>
    Public Sub Blank_All()
        If Not IsNumeric(Cmb_Company.SelectedValue) Or Not IsNumeric(Cmb_FiscalYear.SelectedValue) Then Exit Sub
        Txt_Id.Text = ""
        Txt_DisplayId.Text = ""
        Dt_TransDate.Value = Today()
        Txt_Remarks.Text = ""
        SlcMultiCombo_TravelAgent.MyId = ""
        SlcMultiCombo_TravelAgent.MyText = ""
        SlcMultiCombo_Party.MyId = ""
        SlcMultiCombo_Party.MyText = ""
        Txt_GuestName.Text = ""
        Txt_GuestContact.Text = ""
        Txt_Destination.Text = ""
        Txt_Vehicle.Text = ""
        Txt_DriverName.Text = ""
        Txt_DriverContact.Text = ""
        Dt_TransportDateTime.Value = Today()
        Dt_PickupDateTime.Value = Today()
        Txt_TransportRate.Text = "0"
        Cmb_Currency.SelectedIndex = -1
    End Sub

End Class
