' Shows contract-production balance and ledger reports for one company and fiscal year, using
' per-company, per-year settings read from vouchertype_contprod. Setup_VoucherType copies one
' settings row into the private fields. Each report click reloads those fields, passes them to a
' stored procedure, then opens the shared Frm_PrintPreview on a Crystal report limited to the
' current user's rows. Access is checked against the rights table for the voucher type in Me.Tag:
' Open when the form is shown, Search before a report, and Setup to show the editable settings
' grid. Setup_VoucherType does nothing until the form is created and both combos hold numeric
' values.
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient

Public Class Rpt_ContractProduction
    ''' <summary>
    ''' These fields have no As clause, so they are Object and start as Nothing. Setup_VoucherType
    ''' fills them from the settings row. Both report methods pass them unchanged as
    ''' stored-procedure parameters. PrintType1_Id chooses the report variant, and only 1 leads to a
    ''' report.
    ''' </summary>
    Private PrintType1_Id, party_VouchertypeId, RawMaterial01_ItemId _
      , RawMaterial02_ItemId, FinishedMaterial01_ItemId _
      , FinishedMaterial02_ItemId, FinishedMaterial03_ItemId _
      , FinishedMaterial04_ItemId
    ''' <summary>
    ''' Kept in step with the combo selections by Load and the two SelectedIndexChanged handlers.
    ''' </summary>
    Dim MyFiscalyear_id, MyCompanies_id As Integer
    Private Sub Panel_Main_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_Main.Paint

    End Sub

    ''' <summary>
    ''' The combos are filled first so that ShowComboText can select the global company and year.
    ''' After that, the bounded flags can override and lock the selections.
    ''' </summary>
    Private Sub rpt_LedgerStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Companies, Global_CompanyId)
        ' On a single-line If, every statement joined by a colon belongs to the If. So the combo
        ' is disabled and re-pointed to FiscalYear_id only when FiscalYear_Bounded is 1. The next
        ' line works the same way for the company.
        If FiscalYear_Bounded = 1 Then Cmb_FiscalYear.Enabled = False : ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        If Company_Bounded = 1 Then Cmb_Companies.Enabled = False : ShowComboText(Cmb_Companies, Company_Id)
        Dt_To.Value = Now
        Setup_VoucherType()
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then MyFiscalyear_id = Cmb_FiscalYear.SelectedValue
        If IsNumeric(Cmb_Companies.SelectedValue) Then MyCompanies_id = Cmb_Companies.SelectedValue
        ' Visibility depends on PrintType1_Id as loaded by Setup_VoucherType just above. If setup
        ' was skipped or no row exists, the field is still Nothing, which compares equal to 0, so
        ' both buttons stay hidden.
        Cmd_ProdDeptBalanceReport.Visible = IIf(PrintType1_Id = 0, False, True)
        Cmd_ProdDeptLedgerReport.Visible = IIf(PrintType1_Id = 0, False, True)
    End Sub
    ''' <summary>
    ''' Both report buttons share this handler, and sender.name decides which report runs.
    ''' ExecuteScalar returns Nothing when no rights row matches, and assigning that to an Integer
    ''' gives 0. A missing row therefore denies access just like a zero right_id.
    ''' </summary>
    Private Sub Cmd_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ProdDeptBalanceReport.Click, Cmd_ProdDeptLedgerReport.Click
        Dim rights As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim MyUser_has_rights As Integer = rights.ExecuteScalar
        If MyUser_has_rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Exit Sub
        ' Re-reads the settings so the item ids match the company and year selected now. If no
        ' settings row exists, a message appears and the fields keep whatever values they held
        ' before.
        Setup_VoucherType()
        ' The button is disabled while the stored procedure and report setup run synchronously,
        ' then re-enabled at the end.
        sender.Enabled = False
        Select Case sender.name
            Case "Cmd_ProdDeptBalanceReport"
                ' Any PrintType1_Id other than 1 falls through without running a procedure or
                ' opening a report.
                Select Case PrintType1_Id
                    Case 1 : Update_ProdDeptBalances(New Dsr_ContractProduction)
                End Select
            Case "Cmd_ProdDeptLedgerReport"
                Select Case PrintType1_Id
                    Case 1 : Update_ProdDeptLedgers(New Dsr_ContractProductionLedger)
                End Select
        End Select
        sender.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs proc_ProdDeptBalance with the selected company and year, the current user and the nine
    ''' settings ids, and waits for it to finish. It then points the preview viewer at the given
    ''' report object. The selection formula keeps only tmp_proddeptbalance rows whose User_Id
    ''' matches the current user, so each user sees only the rows produced for them.
    ''' </summary>
    Private Sub Update_ProdDeptBalances(ByVal Rpt As Object)
        Dim Myrpt As Object = Nothing
        Dim MySqlCmd_UpLedger As New MySqlCommand("proc_ProdDeptBalance", conn)
        MySqlCmd_UpLedger.CommandType = CommandType.StoredProcedure
        ' With CommandType.StoredProcedure, parameters are matched by name. Each name must
        ' therefore equal the procedure's own parameter name.
        Dim v_companyid = MySqlCmd_UpLedger.Parameters.Add("v_companyid", MySqlDbType.Int64)
        v_companyid.Value = Cmb_Companies.SelectedValue
        Dim v_fiscalyearid = MySqlCmd_UpLedger.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
        v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        Dim v_UserId = MySqlCmd_UpLedger.Parameters.Add("v_UserId", MySqlDbType.Int64)
        v_UserId.Value = CurrentUser_Id
        Dim v_party_VouchertypeId = MySqlCmd_UpLedger.Parameters.Add("v_party_VouchertypeId", MySqlDbType.Int64)
        v_party_VouchertypeId.Value = party_VouchertypeId
        Dim v_RawMaterial01_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_RawMaterial01_ItemId", MySqlDbType.Int64)
        v_RawMaterial01_ItemId.Value = RawMaterial01_ItemId
        Dim v_RawMaterial02_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_RawMaterial02_ItemId", MySqlDbType.Int64)
        v_RawMaterial02_ItemId.Value = RawMaterial02_ItemId
        Dim v_FinishedMaterial01_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial01_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial01_ItemId.Value = FinishedMaterial01_ItemId
        Dim v_FinishedMaterial02_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial02_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial02_ItemId.Value = FinishedMaterial02_ItemId
        Dim v_FinishedMaterial03_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial03_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial03_ItemId.Value = FinishedMaterial03_ItemId
        Dim v_FinishedMaterial04_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial04_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial04_ItemId.Value = FinishedMaterial04_ItemId
        ' A CommandTimeout of 0 lets the procedure run with no time limit instead of the provider
        ' default.
        MySqlCmd_UpLedger.CommandTimeout = 0
        MySqlCmd_UpLedger.ExecuteNonQuery()
        Dim pfields As New ParameterFields
        Dim pf1 As New ParameterField
        Dim pv1 As New ParameterDiscreteValue
        pf1.ParameterFieldName = "CriteriaText"
        ' The format gives the full month name, a two-digit day and a four-digit year after "Date:
        ' ". Dt_To appears only in this caption text; the stored procedure receives no date.
        pv1.Value = "Date: " & Format(Dt_To.Value, "MMMM dd, yyyy")
        pf1.CurrentValues.Add(pv1) : pfields.Add(pf1)
        Dim pf2 As New ParameterField
        Dim pv2 As New ParameterDiscreteValue
        pf2.ParameterFieldName = "User_Id"
        pv2.Value = CurrentUser_Id
        pf2.CurrentValues.Add(pv2) : pfields.Add(pf2)
        ' Both report parameters, CriteriaText and User_Id, go to the viewer as one
        ' ParameterFields collection. Their names must match the parameters defined in the report.
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pfields
        Myrpt = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = Myrpt
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_proddeptbalance.User_Id} = " & CurrentUser_Id
        ' Frm_PrintPreview is the default form instance, so every report opened from here reuses
        ' the same preview window inside mdiMain.
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
    ''' <summary>
    ''' Ledger counterpart of Update_ProdDeptBalances. It passes the same parameters to
    ''' proc_ProdDeptLedger and filters tmp_proddeptledger by the current user. A change to the
    ''' parameter list has to be made in both methods.
    ''' </summary>
    Private Sub Update_ProdDeptLedgers(ByVal Rpt As Object)
        Dim Myrpt As Object = Nothing
        Dim MySqlCmd_UpLedger As New MySqlCommand("proc_ProdDeptLedger", conn)
        MySqlCmd_UpLedger.CommandType = CommandType.StoredProcedure
        Dim v_companyid = MySqlCmd_UpLedger.Parameters.Add("v_companyid", MySqlDbType.Int64)
        v_companyid.Value = Cmb_Companies.SelectedValue
        Dim v_fiscalyearid = MySqlCmd_UpLedger.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
        v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        Dim v_UserId = MySqlCmd_UpLedger.Parameters.Add("v_UserId", MySqlDbType.Int64)
        v_UserId.Value = CurrentUser_Id
        Dim v_party_VouchertypeId = MySqlCmd_UpLedger.Parameters.Add("v_party_VouchertypeId", MySqlDbType.Int64)
        v_party_VouchertypeId.Value = party_VouchertypeId
        Dim v_RawMaterial01_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_RawMaterial01_ItemId", MySqlDbType.Int64)
        v_RawMaterial01_ItemId.Value = RawMaterial01_ItemId
        Dim v_RawMaterial02_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_RawMaterial02_ItemId", MySqlDbType.Int64)
        v_RawMaterial02_ItemId.Value = RawMaterial02_ItemId
        Dim v_FinishedMaterial01_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial01_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial01_ItemId.Value = FinishedMaterial01_ItemId
        Dim v_FinishedMaterial02_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial02_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial02_ItemId.Value = FinishedMaterial02_ItemId
        Dim v_FinishedMaterial03_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial03_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial03_ItemId.Value = FinishedMaterial03_ItemId
        Dim v_FinishedMaterial04_ItemId = MySqlCmd_UpLedger.Parameters.Add("v_FinishedMaterial04_ItemId", MySqlDbType.Int64)
        v_FinishedMaterial04_ItemId.Value = FinishedMaterial04_ItemId
        MySqlCmd_UpLedger.CommandTimeout = 0
        MySqlCmd_UpLedger.ExecuteNonQuery()
        Dim pfields As New ParameterFields
        Dim pf1 As New ParameterField
        Dim pv1 As New ParameterDiscreteValue
        pf1.ParameterFieldName = "CriteriaText"
        pv1.Value = "Date: " & Format(Dt_To.Value, "MMMM dd, yyyy")
        pf1.CurrentValues.Add(pv1) : pfields.Add(pf1)
        Dim pf2 As New ParameterField
        Dim pv2 As New ParameterDiscreteValue
        pf2.ParameterFieldName = "User_Id"
        pv2.Value = CurrentUser_Id
        pf2.CurrentValues.Add(pv2) : pfields.Add(pf2)
        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = pfields
        Myrpt = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = Myrpt
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_proddeptledger.User_Id} = " & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub
   
    ''' <summary>
    ''' Checks the Open right as soon as the form is shown. Without it, the form disposes itself
    ''' before any layout is applied. Otherwise the form either cascades with the other MDI children
    ''' or fills mdiMain's display area less 7 pixels in each direction.
    ''' </summary>
    Private Sub rpt_LedgerAcc_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim rights As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim MyUser_has_rights As Integer = rights.ExecuteScalar
        If MyUser_has_rights = 0 Then MsgBox("Dont have enough rights", MsgBoxStyle.Critical) : Dispose() : Exit Sub
        Lbl_FormCaption.Text = Me.Text
        ' The button caption follows the current visibility of the main menu layout panel.
        ' Clicking the button then toggles it.
        If mdiMain.TableLayoutPanel1.Visible = True Then Cmd_ShowMenu.Text = "Hide &Menu" Else Cmd_ShowMenu.Text = "Show &Menu"
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0 : Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub
    ''' <summary>
    ''' The list is refilled on every drop-down, so companies added since the form opened show up.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub
    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    ''' <summary>
    ''' Moves Dt_To to the chosen year's dt_to. The settings are not reloaded here; that happens on
    ''' the next report click.
    ''' </summary>
    Private Sub Cmb_FiscalYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim Dm As Object = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=" & Cmb_FiscalYear.SelectedValue, conn)
            Dt_To.Value = Dm.ExecuteScalar
            MyFiscalyear_id = Cmb_FiscalYear.SelectedValue
        End If
    End Sub
    ''' <summary>
    ''' Toggles the menu panel on mdiMain and sets the MDI padding to match: a left padding of 230
    ''' while the menu is shown, 0 while it is hidden. The button caption is then updated on every
    ''' open child form.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim MyPadding As New Padding
            MyPadding.Left = 230
            mdiMain.Padding = MyPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim MyPadding As New Padding
            MyPadding.Left = 0
            mdiMain.Padding = MyPadding
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Searches only each form's top-level Controls collection, so a matching control nested inside
    ''' a panel is not found. mdiMain itself is skipped by name. After the first match in a form,
    ''' the layout is reapplied and the search moves on to the next form.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each Ofrm As Form In My.Application.OpenForms
            If UCase(Ofrm.Name) = "MDIMAIN" Then Continue For
            For Each Ctrl As Control In Ofrm.Controls
                If Ctrl.Name = ControlName Then
                    Ctrl.Text = NewText
                    If AutoCascadeWindow = 1 Then
                        mdiMain.LayoutMdi(MdiLayout.Cascade)
                    Else
                        Ofrm.Left = 0 : Ofrm.Top = 0
                        Ofrm.Width = mdiMain.DisplayRectangle.Width - 7
                        Ofrm.Height = mdiMain.DisplayRectangle.Height - 7
                    End If
                    Exit For
                End If
            Next Ctrl
        Next
    End Sub
    ''' <summary>
    ''' A count of 2 means only mdiMain and this form are still open. In that case the menu panel
    ''' and its padding are restored before this form is disposed.
    ''' </summary>
    Private Sub tb_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        If My.Application.OpenForms.Count = 2 Then
            Dim MyPadding As New Padding
            MyPadding.Left = 230
            mdiMain.Padding = MyPadding
            mdiMain.Panel1.Visible = True
        End If
        Dispose()
    End Sub
    ''' <summary>
    ''' When the user has the Setup right, builds a two-column grid with one row per column of
    ''' vouchertype_contprod, taken from DESCRIBE. Each row shows the column name and its value from
    ''' the settings row. The settings are then loaded into the private fields whether or not that
    ''' right is held.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim rights As MySqlCommand = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        rights.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim ValidRights As Integer = rights.ExecuteScalar
        If ValidRights = 0 Then
            ' Without the Setup right, only the toolbar button is hidden. The grid is left as it
            ' was.
            Tb_Setup.Visible = False
        Else
            Dim Ds_setup As DataSet = MyDataSet("select * from vouchertype_contprod where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_contprod")
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim Ds_SetupSchema As DataSet = MyDataSet("DESCRIBE  vouchertype_contprod", "vouchertype_contprod")
            ' One grid row per table column. A column shows blank when no settings row exists or
            ' when its value is NULL.
            For Cnt As Integer = 0 To Ds_SetupSchema.Tables(0).Rows.Count - 1
                Dim dr As DataRow = Ds_SetupSchema.Tables(0).Rows(Cnt)
                Dim MyValue As String = ""
                If Ds_setup.Tables(0).Rows.Count > 0 Then
                    Dim dr1 As DataRow = Ds_setup.Tables(0).Rows(0)
                    If Not IsDBNull(dr1.Item(dr("Field"))) Then MyValue = dr1.Item(dr("Field"))
                End If
                Grd_Setup.Rows.Add(dr("Field"), MyValue)
                dr = Nothing
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If
        ' Same filter as the grid query. If several rows match, the loop overwrites the fields
        ' each time, so the last row's values are kept.
        Dim sel As New MySqlCommand("select * from vouchertype_contprod where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
        Dim DS As New DataSet
        Dim DA As New MySqlDataAdapter
        DA.SelectCommand = sel
        DA.Fill(DS, "vouchertype_contprod")
        ' With no settings row, the fields keep their earlier values, or Nothing on first use.
        ' PrintType1_Id then leaves the report buttons inactive.
        If DS.Tables(0).Rows.Count = 0 Then
            MsgBox("Not properly setup", MsgBoxStyle.Critical)
        Else
            For iCnt As Integer = 0 To DS.Tables(0).Rows.Count - 1
                Dim Row As DataRow
                Row = DS.Tables(0).Rows(iCnt)
                RawMaterial01_ItemId = Row("RawMaterial01_ItemId")
                RawMaterial02_ItemId = Row("RawMaterial02_ItemId")

                FinishedMaterial01_ItemId = Row("FinishedMaterial01_ItemId")
                FinishedMaterial02_ItemId = Row("FinishedMaterial02_ItemId")
                FinishedMaterial03_ItemId = Row("FinishedMaterial03_ItemId")
                FinishedMaterial04_ItemId = Row("FinishedMaterial04_ItemId")


                PrintType1_Id = Row("PrintType1_Id")
                party_VouchertypeId = Row("party_VouchertypeId")

                Row = Nothing
            Next
        End If

    End Sub

    Private Sub Cmb_Companies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged
        If IsNumeric(Cmb_Companies.SelectedValue) Then
            MyCompanies_id = Cmb_Companies.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Lays the setup panel exactly over the main panel, then flips both visibilities. Each click
    ''' switches between the report view and the settings grid.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    ''' <summary>
    ''' The prompt is the column name from cell 0, and the default text is the current value. The
    ''' edit targets the grid row under the current cell.
    ''' </summary>
    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        Dim Value As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        ' InputBox returns an empty string on Cancel, and VB treats that as equal to Nothing.
        ' Cancelling, or clearing the text, therefore leaves both the grid and the table
        ' unchanged.
        If Not Value = Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = Value
            ' The column name comes from the grid's first cell, while the new value is passed as a
            ' parameter. This is an UPDATE only: with no settings row it changes nothing. The
            ' private fields pick up the new value on the next Setup_VoucherType call.
            Dim UpSetup As MySqlCommand = New MySqlCommand("update vouchertype_contprod set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", conn)
            UpSetup.Parameters.AddWithValue("@value", Value)
            UpSetup.ExecuteNonQuery()
        End If
    End Sub
End Class
