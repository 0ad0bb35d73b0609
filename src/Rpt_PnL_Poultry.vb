' Builds a profit-and-loss report for a single day, chosen by a company, a fiscal year and a date
' picker. Setup_VoucherType reads this form's configuration row for the selected company and year
' into class fields, keyed on the form's Tag. Update_Poultry passes those fields to the stored
' procedure proc_PoultryPnL and then opens the shared preview form on the result. Each action is
' gated by a rights lookup for the logged-in user: 'Open' when the form is shown, 'Search' before
' printing, and 'Setup' for the editable settings grid. Changing the company or fiscal year
' reloads the configuration, so the report always uses the current selection's settings.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class Rpt_PnL_Poultry
    ''' <summary>
    ''' Filled by Setup_VoucherType from the vouchertype_reversestock row, then read by the load
    ''' handler and by Update_Poultry. They stay Nothing until a matching row has been loaded.
    ''' </summary>
    Dim vouchertype_id, PrintType1_Id, FinishedGoodVoucherType_Id As Object, PurchaseVouchertype_id As String, SaleVoucherType_Id, SaleReturnVoucherType_Id, Expence_CoaTypeId As Object
    ''' <summary>
    ''' Hold the numeric value of each combo box, set on load and again whenever the selection
    ''' changes to a numeric value.
    ''' </summary>
    Dim MyFiscalyear_id, MyCompanies_id As Integer
    Private Sub Panel_Main_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_Main.Paint

    End Sub

    ''' <summary>
    ''' The combos are first set to the session's global company and year. When either is bounded,
    ''' the bound id overrides that choice and the combo is locked, so the user cannot report
    ''' outside it.
    ''' </summary>
    Private Sub rpt_LedgerStock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        ShowComboText(Cmb_Companies, Global_CompanyId)
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        End If
        Dt_To.Value = Now

        ' The configuration has to be loaded before PrintType1_Id is tested below. If it is still
        ' Nothing, the late-bound test Nothing = 0 is True, so the report button stays hidden.
        Setup_VoucherType()
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            MyFiscalyear_id = Cmb_FiscalYear.SelectedValue
        End If
        If IsNumeric(Cmb_Companies.SelectedValue) Then
            MyCompanies_id = Cmb_Companies.SelectedValue
        End If
        Cmd_GrossProfitReport.Visible = IIf(PrintType1_Id = 0, False, True)
    End Sub

    ''' <summary>
    ''' In the rights query, ExecuteScalar returns Nothing when the user has no matching row, and
    ''' that converts to 0. Both a missing row and a null right therefore count as no access.
    ''' </summary>
    Private Sub Cmd_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_GrossProfitReport.Click
        Dim Com As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        Com.Parameters.AddWithValue("@vouchertype_id", Tag)
        Com.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer
        HasXs = Com.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The button is disabled while the procedure runs and the preview opens, then enabled
        ' again. It only does work when the loaded configuration has PrintType1_Id = 1.
        sender.Enabled = False
        Select Case sender.name
            Case "Cmd_GrossProfitReport"
                Select Case PrintType1_Id
                    Case 1
                        Update_Poultry(New Dsr_PnL_Poultry)
                End Select
        End Select
        sender.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs the stored procedure with the chosen scope and configured ids. It then binds Rpt to the
    ''' preview viewer, filtered to the current user's rows in tmp_poultrypnlm, the same user id
    ''' that was passed to the procedure.
    ''' </summary>
    Private Sub Update_Poultry(ByVal Rpt As Object)
        Dim Rpt_To_Print As Object = Nothing
        Dim cmd As New MySqlCommand("proc_PoultryPnL", conn)
        cmd.CommandType = CommandType.StoredProcedure
        Dim v_dt_from, v_fiscalyearid, v_companyid, v_dt_to, V_GL, v_Inventory, v_subscription, v_FinancialsTable_Name, v_UserId, v_PurchaseVoucherTypeId, v_SaleVoucherTypeId, v_SaleReturnVoucherTypeId, v_ExpenseCoaTypeId As MySqlParameter
        ' Both bounds come from the one date picker, so the report covers exactly that calendar
        ' day. For example, a picker value in the afternoon becomes that day's 00:00:00 as the
        ' start and 23:59:59 as the end.
        v_dt_from = cmd.Parameters.Add("v_dt_from", MySqlDbType.DateTime)
        v_dt_from.Value = MySqlDateTime(CDate(Dt_To.Value.ToShortDateString))

        v_dt_to = cmd.Parameters.Add("v_dt_to", MySqlDbType.DateTime)
        v_dt_to.Value = MySqlDateTime(CDate(Dt_To.Value.ToShortDateString & " 23:59:59"))
        v_companyid = cmd.Parameters.Add("v_companyid", MySqlDbType.Int64)
        v_companyid.Value = Cmb_Companies.SelectedValue
        v_fiscalyearid = cmd.Parameters.Add("v_fiscalyearid", MySqlDbType.Int64)
        v_fiscalyearid.Value = Cmb_FiscalYear.SelectedValue
        v_PurchaseVoucherTypeId = cmd.Parameters.Add("v_PurchaseVoucherTypeId", MySqlDbType.Int64)
        v_PurchaseVoucherTypeId.Value = PurchaseVouchertype_id
        v_SaleVoucherTypeId = cmd.Parameters.Add("v_SaleVoucherTypeId", MySqlDbType.Int64)
        v_SaleVoucherTypeId.Value = SaleVoucherType_Id
        v_SaleReturnVoucherTypeId = cmd.Parameters.Add("v_SaleReturnVoucherTypeId", MySqlDbType.Int64)
        v_SaleReturnVoucherTypeId.Value = SaleReturnVoucherType_Id
        v_ExpenseCoaTypeId = cmd.Parameters.Add("v_ExpenseCoaTypeId", MySqlDbType.Int64)
        v_ExpenseCoaTypeId.Value = Expence_CoaTypeId
        v_UserId = cmd.Parameters.Add("v_UserId", MySqlDbType.Int64)
        v_UserId.Value = CurrentUser_Id
        V_GL = cmd.Parameters.Add("V_GL", MySqlDbType.Int64)
        V_GL.Value = GL_Included
        v_Inventory = cmd.Parameters.Add("v_Inventory", MySqlDbType.Int64)
        v_Inventory.Value = Inventory_Included
        v_subscription = cmd.Parameters.Add("v_subscription", MySqlDbType.Int64)
        v_subscription.Value = Subscription_Included
        v_FinancialsTable_Name = cmd.Parameters.Add("v_FinancialsTable_Name", MySqlDbType.VarChar)
        v_FinancialsTable_Name.Value = FinancialsTable_Name
        ' A timeout of 0 lets the procedure run for as long as it needs instead of failing at the
        ' default limit.
        cmd.CommandTimeout = 0
        cmd.ExecuteNonQuery()
        Dim F As New ParameterFields
        Dim P As New ParameterField
        Dim paraDiscreteValue As New ParameterDiscreteValue
        ' CriteriaText is the date caption printed on the report, e.g. a picker value on the fifth
        ' of the third month shows as "Date: March 05" followed by the year.
        P.ParameterFieldName = "CriteriaText"
        paraDiscreteValue.Value = "Date: " & Format(Dt_To.Value, "MMMM dd, yyyy")
        P.CurrentValues.Add(paraDiscreteValue)
        F.Add(P)
        Dim P1 As New ParameterField
        Dim paraDiscreteValue3 As New ParameterDiscreteValue
        P1.ParameterFieldName = "User_Id"
        paraDiscreteValue3.Value = CurrentUser_Id
        P1.CurrentValues.Add(paraDiscreteValue3)
        F.Add(P1)

        Frm_PrintPreview.rpt_Viewer.ParameterFieldInfo = F
        Rpt_To_Print = Rpt
        Frm_PrintPreview.rpt_Viewer.ReportSource = Rpt_To_Print
        ' The selection formula limits the report to rows tagged with this user's id, matching
        ' v_UserId above.
        Frm_PrintPreview.rpt_Viewer.SelectionFormula = "{tmp_poultrypnlm.User_Id} = " & CurrentUser_Id
        Frm_PrintPreview.MdiParent = mdiMain
        Frm_PrintPreview.Show()
    End Sub

    ''' <summary>
    ''' Checks the 'Open' right the same way as the print check. Without it, the form disposes
    ''' itself before any layout runs.
    ''' </summary>
    Private Sub rpt_LedgerAcc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Com As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Open'))", conn)
        Com.Parameters.AddWithValue("@vouchertype_id", Tag)
        Com.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer
        HasXs = Com.ExecuteScalar
        If HasXs = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Me.Dispose()
            Exit Sub
        End If
        Lbl_FormCaption.Text = Me.Text
        ' The button caption follows whether the main window's menu layout panel is currently
        ' visible.
        If mdiMain.TableLayoutPanel1.Visible = True Then
            Cmd_ShowMenu.Text = "Hide &Menu"
        Else
            Cmd_ShowMenu.Text = "Show &Menu"
        End If
        ' With auto-cascade on, the MDI children are cascaded. Otherwise this form fills the
        ' parent's display area, minus a small margin.
        If AutoCascadeWindow = 1 Then
            mdiMain.LayoutMdi(MdiLayout.Cascade)
        Else
            Me.Left = 0
            Me.Top = 0
            Me.Width = mdiMain.DisplayRectangle.Width - 7
            Me.Height = mdiMain.DisplayRectangle.Height - 7
        End If
    End Sub
    ''' <summary>
    ''' The list is refilled on every drop-down, so companies added elsewhere appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub Cmb_Companies_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_Companies.DropDown
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
    End Sub

    Private Sub Cmb_FiscalYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.DropDown
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
    End Sub
    ''' <summary>
    ''' Choosing a year moves the date picker to that year's end date, then reloads the
    ''' configuration for the new company and year.
    ''' </summary>
    Private Sub Cmb_FiscalYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_FiscalYear.SelectedIndexChanged
        If IsNumeric(Cmb_FiscalYear.SelectedValue) Then
            Dim cmd = New MySqlCommand("select dt_to from fiscalyear where fiscalyear_id=@fiscalyear_id", conn)
            cmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Dt_To.Value = cmd.ExecuteScalar
            MyFiscalyear_id = Cmb_FiscalYear.SelectedValue
            Setup_VoucherType()
        End If
    End Sub
    ''' <summary>
    ''' Shows or hides the main window's menu panel by padding the MDI client area by 230 pixels or
    ''' none. It then updates the same button on every open child form.
    ''' </summary>
    Private Sub Cmd_ShowMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_ShowMenu.Click
        If mdiMain.TableLayoutPanel1.Visible = False Then
            Dim p As New Padding
            p.Left = 230
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Hide &Menu")
            mdiMain.Panel1.Visible = True
        Else
            Dim p As New Padding
            p.Left = 0
            mdiMain.Padding = p
            ChangeTextofControlOnAllOpenForms("Cmd_ShowMenu", "Show &Menu")
            mdiMain.Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Searches only the top-level Controls of each open form except the main window (matched by
    ''' name, ignoring case). A control nested inside a panel is not found. The first match on each
    ''' form is renamed and the form is laid out again; Exit For ends only that form's control loop.
    ''' </summary>
    Private Sub ChangeTextofControlOnAllOpenForms(ByVal ControlName As String, ByVal NewText As String)
        For Each ofrm As Form In My.Application.OpenForms
            If UCase(ofrm.Name) <> "MDIMAIN" Then
                For Each ctrl As Control In ofrm.Controls
                    If ctrl.Name = ControlName Then
                        ctrl.Text = NewText
                        If AutoCascadeWindow = 1 Then
                            mdiMain.LayoutMdi(MdiLayout.Cascade)
                        Else

                            ofrm.Left = 0
                            ofrm.Top = 0
                            ofrm.Width = mdiMain.DisplayRectangle.Width - 7
                            ofrm.Height = mdiMain.DisplayRectangle.Height - 7
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' With only two forms open, closing this one leaves the main window alone, so the menu
        ' panel and its padding are restored first.
        If My.Application.OpenForms.Count = 2 Then
            Dim P As Padding
            P.Left = 230
            mdiMain.Padding = P
            mdiMain.Panel1.Visible = True
        End If
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Does nothing until the form exists and both combos hold numeric values. That covers the
    ''' SelectedIndexChanged events that fire while the combos are first being filled.
    ''' </summary>
    Private Sub Setup_VoucherType()
        If Not Me.Created Then Exit Sub
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim Com As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        Com.Parameters.AddWithValue("@vouchertype_id", Tag)
        Com.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        Dim HasXs As Integer
        HasXs = Com.ExecuteScalar
        ' Users with the 'Setup' right get a grid showing every column of vouchertype_reports with
        ' its value for this company, year and Tag. The column list comes from DESCRIBE, and
        ' values are left blank when no row exists.
        If HasXs = 0 Then
            Tb_Setup.Visible = False
        Else
            ' Only the first matching row supplies values.
            Dim DS_Values As DataSet = MyDataSet("select * from vouchertype_reports where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Tag & ")", "vouchertype_trans")
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim DS_Fields As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
            For i As Integer = 0 To DS_Fields.Tables(0).Rows.Count - 1
                With DS_Fields.Tables(0).Rows(i)
                    Dim FieldValue As String = ""
                    If DS_Values.Tables(0).Rows.Count > 0 Then
                        FieldValue = DS_Values.Tables(0).Rows(0).Item(.Item("Field")).ToString()
                    End If
                    Grd_Setup.Rows.Add(.Item("Field"), FieldValue)
                End With
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        Dim C1 As MySqlCommand
        Dim DA As New MySqlDataAdapter
        Dim DS As DataSet
        Dim row_4account As DataRow
        C1 = New MySqlCommand("select * from vouchertype_reversestock where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(@vouchertype_id)", conn)
        C1.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        C1.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        C1.Parameters.AddWithValue("@vouchertype_id", Tag)
        DS = New DataSet
        DA.SelectCommand = C1
        DA.Fill(DS, "vouchertype_reversestock")
        ' With no reverse-stock row, the method exits after the message. The class fields keep
        ' whatever values the previous company or year loaded, or Nothing on first use.
        If DS.Tables(0).Rows.Count = 0 Then
            MsgBox("Not properly setup", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim DebitType_VoucherTypeId, ReturnedMaterialType_VoucherTypeId, ProductionType_VoucherTypeId, ClosingBalType_VoucherTypeId, PrintType2_Id, PrintType3_Id, PrintType4_Id, PrintType5_Id, PrintType6_Id, PrintType7_Id, PrintType8_Id, RawMaterialVoucherType_Id, IssueOfMaterialVoucherType_Id, Localtion_Id, ExcemptedItemsCategory_Id, Income1_CoaTypeId, Income2_CoaTypeId, UpdateMethod_id, RawMaterialVoucherObType_Id As Object
        ' If several rows match, each assignment is overwritten, so the last row read decides the
        ' values.
        For Each row_4account In DS.Tables(0).Rows
            vouchertype_id = row_4account("vouchertype_id")
            DebitType_VoucherTypeId = row_4account("DebitType_VoucherTypeId")
            ReturnedMaterialType_VoucherTypeId = row_4account("ReturnedMaterialType_VoucherTypeId")
            ProductionType_VoucherTypeId = row_4account("ProductionType_VoucherTypeId")
            ClosingBalType_VoucherTypeId = row_4account("ClosingBalType_VoucherTypeId")
            PrintType1_Id = row_4account("PrintType1_Id")
            PrintType2_Id = row_4account("PrintType2_Id")
            PrintType3_Id = row_4account("PrintType3_Id")
            PrintType4_Id = row_4account("PrintType4_Id")
            PrintType5_Id = row_4account("PrintType5_Id")
            PrintType6_Id = row_4account("PrintType6_Id")
            PrintType7_Id = row_4account("PrintType7_Id")
            PrintType8_Id = row_4account("PrintType8_Id")
            FinishedGoodVoucherType_Id = row_4account("FinishedGoodVoucherType_Id")
            RawMaterialVoucherType_Id = row_4account("RawMaterialVoucherType_Id")
            SaleVoucherType_Id = row_4account("SaleVoucherType_Id")
            SaleReturnVoucherType_Id = row_4account("SaleReturnVoucherType_Id")
            IssueOfMaterialVoucherType_Id = row_4account("IssueOfMaterialVoucherType_Id")
            ExcemptedItemsCategory_Id = row_4account("ExcemptedItemsCategory_Id")
            Expence_CoaTypeId = row_4account("Expence_CoaTypeId")
            Income1_CoaTypeId = row_4account("Income1_CoaTypeId")
            Income2_CoaTypeId = row_4account("Income2_CoaTypeId")
            UpdateMethod_id = row_4account("UpdateMethod_id")
            PurchaseVouchertype_id = row_4account("PurchaseVouchertype_id")
            RawMaterialVoucherObType_Id = row_4account("RawMaterialVoucherObType_Id")
            Localtion_Id = row_4account("Localtion_Id")
        Next
    End Sub

    ''' <summary>
    ''' Stores the new company id and reloads the configuration, as the fiscal-year handler does.
    ''' </summary>
    Private Sub Cmb_Companies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Companies.SelectedIndexChanged
        If IsNumeric(Cmb_Companies.SelectedValue) Then
            MyCompanies_id = Cmb_Companies.SelectedValue
            Setup_VoucherType()
        End If

    End Sub

    ''' <summary>
    ''' Puts the setup panel exactly over the main panel and swaps which of the two is visible, so
    ''' the same button opens and closes setup.
    ''' </summary>
    Private Sub Tb_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_Setup.Click
        Panel_Setup.Location = Panel_Main.Location
        Panel_Setup.Size = Panel_Main.Size
        Panel_Main.Visible = Not Panel_Main.Visible
        Panel_Setup.Visible = Not Panel_Setup.Visible
    End Sub

    Private Sub Grd_Setup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grd_Setup.DoubleClick
        ' The prompt is the column name and the default is the current value. Cancel returns an
        ' empty string, and an empty string equals Nothing in VB string comparison, so both cancel
        ' and an emptied input skip the update.
        Dim S As String = InputBox(Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value, "Edit Setup", Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value)
        If S <> Nothing Then
            Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(1).Value = S
            ' The grid's first cell names the column to update, and the value, company, year and
            ' Tag are bound as parameters. When no vouchertype_reports row exists, the update
            ' changes nothing in the database, even though the grid shows the new value.
            Dim Comu As New MySqlCommand("update vouchertype_reports set " & Grd_Setup.Rows(Grd_Setup.CurrentCellAddress.Y).Cells(0).Value & "=@value where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(@vouchertype_id)", conn)
            Comu.Parameters.AddWithValue("@value", S)
            Comu.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
            Comu.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
            Comu.Parameters.AddWithValue("@vouchertype_id", Tag)
            Comu.ExecuteNonQuery()
        End If
    End Sub
End Class
