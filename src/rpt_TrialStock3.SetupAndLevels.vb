' Loads the form as an MDI child, fills and preselects the company and fiscal-year combos, then
' calls the shared selection handler so that Setup_VoucherType reads this screen's
' vouchertype_reports row. Setup_VoucherType checks the user's Setup right, builds the editable
' setup grid from the table's column list, and copies the row's ids into variables such as
' Serialized_Inventory, which the report procedure reads when it sends its serial filter. The
' report click handler checks the Search right, then passes a layout, a column count and a target
' to Process_StockTrial3_V3.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_TrialStock3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No piece of this screen had a constructor, so nothing created its controls.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub rpt_TrialStock3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = mdiMain
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' A bounded fiscal year locks the combo on FiscalYear_id; otherwise it shows
        ' Global_FiscalYearId and stays editable. Companies follow the same rule below.
        If FiscalYear_Bounded = 1 Then
            Cmb_FiscalYear.Enabled = False
            ShowComboText(Cmb_FiscalYear, FiscalYear_id)
        Else
            ShowComboText(Cmb_FiscalYear, Global_FiscalYearId)
        End If
        If Company_Bounded = 1 Then
            Cmb_Companies.Enabled = False
            ShowComboText(Cmb_Companies, Company_Id)
        Else
            ShowComboText(Cmb_Companies, Global_CompanyId)
        End If
        ' Defaults apply only when nothing is selected yet. The indexes of the zero-balance and
        ' show-values combos are sent as flags to the procedure, and ShowNegPosAll index 0 deletes
        ' no rows by sign.
        If Cmb_Active.SelectedIndex = -1 Then Cmb_Active.SelectedIndex = 1
        If Cmb_ShowZeroBalanced.SelectedIndex = -1 Then Cmb_ShowZeroBalanced.SelectedIndex = 0
        If Cmb_ShowValues.SelectedIndex = -1 Then Cmb_ShowValues.SelectedIndex = 0
        If Cmb_ShowNegPosAll.SelectedIndex = -1 Then Cmb_ShowNegPosAll.SelectedIndex = 0
        ' The setup and the year's dates, as a change of company or year loads them.
        Cmb_CompanyAndFiscalyear_SelectedIndexChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Reads this screen's row of vouchertype_reports (the item lists, locations, serials, the
    ''' party tree) and fills the setup grid for users with the Setup right.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Exits when either combo lacks a numeric value, leaving the grid, the variables and the
        ' panels as they were.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' With no matching rights row the scalar is Nothing, which converts to 0, the same as a
        ' denied right.
        Dim HasSetup As Integer = cmd.ExecuteScalar

        Dim SetupCmd As New MySqlCommand("select * from vouchertype_reports where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        SetupCmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter(SetupCmd)
        da.Fill(ds1, "vouchertype_reports")

        ' Without the Setup right the toolbar button is hidden and the grid is not rebuilt.
        If HasSetup = 0 Then
            Tb_Setup.Visible = False
        Else
            ' Clearing the columns first keeps the grid from stacking columns when the company or
            ' year changes again.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE gives one row per column of vouchertype_reports, with its name in Field.
            ' Each name becomes a grid row next to that column's value from the setup row, or an
            ' empty string when no setup row exists. Grd_Setup_DoubleClick uses the name as the
            ' column to update.
            Dim dt As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
            For j As Integer = 0 To dt.Tables(0).Rows.Count - 1
                Dim vv As String = ""
                If ds1.Tables(0).Rows.Count > 0 Then vv = ds1.Tables(0).Rows(0).Item(dt.Tables(0).Rows(j).Item("Field"))
                Grd_Setup.Rows.Add(dt.Tables(0).Rows(j).Item("Field"), vv)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' With several matching rows the last one wins; with none, the variables keep the values
        ' of the previous company or year.
        For Each row As DataRow In ds1.Tables(0).Rows
            Item_VoucherTypeId = row.Item("Item_VoucherTypeId")
            ItemType_VoucherTypeId = row.Item("ItemType_VoucherTypeId")
            Serialized_Inventory = row.Item("Serialized_Inventory")
            LocationVoucherType_Id = row.Item("location_VoucherTypeId")
            baseTrans_VoucherType_Id = row.Item("baseTrans_VoucherType_Id")
            Party_VoucherTypeId = row.Item("Party_VoucherTypeId")
            zone_VoucherTypeId = row.Item("zone_VoucherTypeId")
            fill_treeview_id = row.Item("fill_treeview_id")
            CustTypeVouchertype_Id = row.Item("CustTypeVouchertype_Id")
        Next
        Tlp_Location.Visible = True
        Tlp_Location_n.Visible = False
        ' The serial input is shown only for serialized inventory, matching when the report
        ' procedure sends Txt_Serial.
        Tlp_Serial.Visible = IIf(Serialized_Inventory = 0, False, True)

        ' With no setup row the main panel stays hidden, so no report can be run for that company
        ' and year.
        If ds1.Tables(0).Rows.Count = 0 Then
            Panel_Main.Visible = False
            MsgBox("Not properly setup", vbCritical)
        Else
            Panel_Main.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The report buttons: closing stock (2 columns) or opening, in, out and closing (6 columns)
    ''' of the ticked items, shown or sent as PDF by WhatsApp (the WA buttons). The level buttons
    ''' all give the same rows; the level is the grouping the layout prints them in.
    ''' </summary>
    Private Sub Cmd_LevelReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Level0Report.Click, Cmd_Level1Report.Click, Cmd_Level2Report.Click, Cmd_Level3Report.Click, Cmd_Level4Report.Click, Cmd_Level5Report.Click, Cmd_Level6Report.Click, Cmd_Level7Report.Click, Cmd_Level0Report6Col.Click, Cmd_Level1Report6Col.Click, Cmd_Level2Report6Col.Click, Cmd_Level3Report6Col.Click, Cmd_Level4Report6Col.Click, Cmd_Level5Report6Col.Click, Cmd_Level6Report6Col.Click, Cmd_Level7Report6Col.Click, Cmd_Level1ReportWA.Click, Cmd_Level1Report6ColWA.Click
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Search'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' A missing rights row also gives 0 here, so it is refused like a denied right.
        If CInt(cmd.ExecuteScalar) = 0 Then
            MsgBox("Dont have enough rights", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The name picks both options; for example, Cmd_Level1Report6ColWA ends in WA and contains
        ' 6Col, so it gives the six-column layout sent to WhatsApp.
        Dim Target As String = IIf(sender.Name.EndsWith("WA"), "WA", "Print")
        If sender.Name.Contains("6Col") Then
            ' With_CPL is False and the grouping options keep their defaults, so rows stay per
            ' location and are not rolled up by item class.
            Process_StockTrial3_V3(New Dsr_TrialStkPortrait4Col_WithoutValues, False, 6, Target)
        Else
            Process_StockTrial3_V3(New Dsr_TrialStkPortrait2Col_NameQty, False, 2, Target)
        End If
    End Sub
End Class
