' Sets up the stock ledger screen from the selected company and fiscal year. The load handler
' places the form in the main MDI window and fills the company and fiscal-year combos. It
' preselects either the bound ids, locking the combo, or the global ones, then runs the
' company/year change handler. Setup_VoucherType reads the vouchertype_reports row for that
' company, year and voucher type (Me.Tag). It copies the row's options into shared fields such as
' PrintType1_Id and decides which panels and inputs are shown.
Imports MySql.Data.MySqlClient
Partial Public Class rpt_LedgerStock3
    Inherits System.Windows.Forms.Form

    Private Sub rpt_LedgerStock3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = mdiMain
        FillComboBox(Cmb_Companies, "companies", "companies.companies_id", "companies.companies_name", "", "")
        FillComboBox(Cmb_FiscalYear, "fiscalyear", "fiscalyear.fiscalyear_id", "fiscalyear.fiscalyear_name", "", "")
        ' When FiscalYear_Bounded is 1 the year is fixed to FiscalYear_id and cannot be changed.
        ' Otherwise the global year is only a default.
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
        ' Picks the second entry only when nothing is selected yet, so an existing choice is kept.
        If Cmb_Active.SelectedIndex = -1 Then Cmb_Active.SelectedIndex = 1
        ' The setup and the year's dates, as a change of company or year loads them.
        Cmb_CompanyAndFiscalyear_SelectedIndexChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Reads this screen's row of vouchertype_reports (the layout, the item lists, serials,
    ''' location and value options) and fills the setup grid for users with the Setup right.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' If either combo has no numeric value, the method ends before any query, and the fields
        ' and panels keep their previous state.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub
        Dim cmd As New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' With no matching rights row ExecuteScalar returns Nothing, which converts to 0, so a
        ' user without the Setup right never sees the setup tab.
        Dim HasSetup As Integer = cmd.ExecuteScalar

        Dim SetupCmd As New MySqlCommand("select * from vouchertype_reports where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=@vouchertype_id", conn)
        SetupCmd.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        SetupCmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Dim ds1 As New DataSet
        Dim da As New MySqlDataAdapter(SetupCmd)
        da.Fill(ds1, "vouchertype_reports")

        If HasSetup = 0 Then
            Tb_Setup.Visible = False
        Else
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            Dim dt As DataSet = MyDataSet("DESCRIBE  vouchertype_reports", "vouchertype_reports")
            For j As Integer = 0 To dt.Tables(0).Rows.Count - 1
                Dim vv As String = ""
                ' Each DESCRIBE row names a column, and its value is read from the setup row by
                ' that name. With no setup row every Value cell stays empty.
                If ds1.Tables(0).Rows.Count > 0 Then vv = ds1.Tables(0).Rows(0).Item(dt.Tables(0).Rows(j).Item("Field"))
                Grd_Setup.Rows.Add(dt.Tables(0).Rows(j).Item("Field"), vv)
            Next
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' Each row overwrites the fields, so if several rows match, the last one wins. With no
        ' rows the fields keep their earlier values.
        For Each row As DataRow In ds1.Tables(0).Rows
            PrintType1_Id = row.Item("PrintType1_Id")
            Item_VoucherTypeId = row.Item("Item_VoucherTypeId")
            ItemType_VoucherTypeId = row.Item("ItemType_VoucherTypeId")
            Serialized_Inventory = row.Item("Serialized_Inventory")
            LocationVoucherType_Id = row.Item("location_VoucherTypeId")
            location_visible = row.Item("location_visible")
            location_defaultId = row.Item("location_defaultId")
            WithValue_Visible = row.Item("WithValue_Visible")
            WithValue_DefaultId = row.Item("WithValue_DefaultId")
        Next

        Tlp_Location.Visible = IIf(location_visible = 0, False, True)
        Tlp_Location_n.Visible = False
        Tlp_WithValue.Visible = IIf(WithValue_Visible = 0, False, True)
        ' WithValue_DefaultId is used as the combo position, so it must be a valid index for
        ' Cmb_WithValue.
        Cmb_WithValue.SelectedIndex = WithValue_DefaultId
        Lbl_Serial.Visible = IIf(Serialized_Inventory = 0, False, True)
        Txt_Serial.Visible = Lbl_Serial.Visible

        ' Without a setup row the main panel is hidden, so no report can be run for this company
        ' and year.
        If ds1.Tables(0).Rows.Count = 0 Then
            Panel_Main.Visible = False
            MsgBox("Not properly setup", vbCritical)
        Else
            Panel_Main.Visible = True
        End If
    End Sub
End Class
