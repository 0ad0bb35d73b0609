' Configures the item form for the voucher type held in the form's Tag, using per-company,
' per-fiscal-year settings from vouchertype_item and the current user's rights from the rights
' table. Setup_Vouchertype first checks the Setup and Options rights and removes those tabs when
' the user has none. When Setup is allowed, it lists every settings column with its value in the
' Setup grid. It then copies each settings column into form-level fields and uses them to show or
' hide controls, collapse layout rows and columns, build the detail grids, retitle labels and
' dispose the tabs of disabled features. The fields filled here stay on the form for the rest of
' the class, and the routine does nothing until the form exists and both the company and
' fiscal-year combos hold numeric selections.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class Frm_Items3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: rights checks, then the settings load, then control setup driven by
    ''' the loaded flags, then default blanking, then startup tab choice, then stacking of the
    ''' layout panels. The flag-driven steps read the form-level fields filled by the copy loop, so
    ''' they must stay after it. Most flags are compared with 1, so any other stored value,
    ''' including 2 or -1, hides or disables the matching feature.
    ''' </summary>
    Private Sub Setup_Vouchertype()
        Dim Ds As DataSet
        Dim Cmd As MySqlCommand
        Dim Da As MySqlDataAdapter
        Dim i As Integer
        ' Exits while the form's window handle has not been created. Calling this during
        ' construction or before the form is shown returns at once and leaves every setting field
        ' and control unchanged.
        If Not Me.Created Then Exit Sub
        Dim HasXs As Integer
        ' VB's Or evaluates both sides, so both combos are always inspected. The routine exits
        ' unless each SelectedValue is numeric. An unbound combo, or one whose SelectedValue is
        ' Nothing, fails IsNumeric and stops the setup before any database work.
        If Not IsNumeric(Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Cmb_Companies.SelectedValue) Then Exit Sub

        ' Returns the right_id of the current user for this voucher type under the access type
        ' named 'Setup'. The user is found by name from the login form's text box, and the voucher
        ' type comes from the form's Tag. ifnull turns a null right_id into 0, so a matching row
        ' always yields a number.
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        ' ExecuteScalar returns Nothing when the user has no matching rights row, and VB converts
        ' Nothing to 0 when it is assigned to an Integer. For example, a user with no Setup row
        ' gets HasXs = 0, and the Setup tab is removed. A user whose row has right_id 7 gets 7,
        ' and the grid is filled.
        HasXs = Cmd.ExecuteScalar
        If HasXs = 0 Then
            ' Removing the page detaches it from Tab_Main. The later search for the startup tab
            ' then cannot select it, even if StartupTab_Name matches its text.
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' Reads the settings row for the selected company, fiscal year and voucher type, with
            ' the three values joined straight into the SQL text. Only row 0 of this result is
            ' used below, to supply one value per column.
            Dim Ds_Setup As DataSet = MyDataSet("select * from vouchertype_item where company_id=" & Cmb_Companies.SelectedValue & " and fiscalyear_id=" & Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_trans")
            ' Setting ColumnCount to 0 drops any columns left from an earlier call, so the two
            ' CreateTextBoxCol calls always produce exactly a name column and a value column.
            Grd_Setup.ColumnCount = 0
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)
            ' DESCRIBE returns one row per column of vouchertype_item, with the column name in its
            ' Field column. The grid therefore gets one row per table column, in table-definition
            ' order. A table with 150 columns gives 150 parameter rows, whether or not a settings
            ' row exists.
            Dim Ds_Field As DataSet = MyDataSet("DESCRIBE  vouchertype_item", "vouchertype_item")
            For i = 0 To Ds_Field.Tables(0).Rows.Count - 1
                Dim Dr_Field As DataRow = Ds_Field.Tables(0).Rows(i)
                Dim Val As String = ""
                ' When no settings row exists for this company and year, every parameter is listed
                ' with an empty value. When the row exists but a column holds DBNull, that
                ' parameter also shows an empty string, because Val keeps its "" default.
                If Ds_Setup.Tables(0).Rows.Count > 0 Then
                    If Not IsDBNull(Ds_Setup.Tables(0).Rows(0).Item(Dr_Field("Field"))) Then Val = Ds_Setup.Tables(0).Rows(0).Item(Dr_Field("Field"))
                End If
                ' Each grid row pairs the column name with its value as text, for example a row
                ' with the name Unit_Visible and the value 1.
                Grd_Setup.Rows.Add(Dr_Field("Field"), Val)
                Dr_Field = Nothing
            Next
            Common.Set_GridColumnAutoSizeMode(Grd_Setup)

            ' The styling is applied after the rows exist. It only affects the look: alternate
            ' rows are light gray, headers are bottom-centered and the row-header strip is hidden.
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' The same rights query as above, but for the access type named 'Options'. HasXs is
        ' reused. As before, a missing row converts to 0 and removes Tab_Options. This check runs
        ' whether or not the Setup check passed.
        Cmd = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = @vouchertype_id) AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Options'))", conn)
        Cmd.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Cmd.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)
        HasXs = Cmd.ExecuteScalar
        If HasXs = 0 Then
            Tab_Main.TabPages.Remove(Tab_Options)
        End If
        ' The same settings row is read again, this time with parameters, through Common.conn. Its
        ' columns are copied into the form-level fields below, and all later control setup is
        ' based on those fields.
        Dim Cmd1 As MySqlCommand = New MySqlCommand("select * from vouchertype_item where company_id=@company_id and fiscalyear_id=@fiscalyear_id and vouchertype_id=(@vouchertype_id)", Common.conn)
        Cmd1.Parameters.AddWithValue("@company_id", Cmb_Companies.SelectedValue)
        Cmd1.Parameters.AddWithValue("@fiscalyear_id", Cmb_FiscalYear.SelectedValue)
        Cmd1.Parameters.AddWithValue("@vouchertype_id", Me.Tag)
        Ds = New DataSet
        Da = New MySqlDataAdapter
        Da.SelectCommand = Cmd1
        ' The table is named vouchertype_item inside Ds. It is the only table, so Ds.Tables(0)
        ' below refers to it.
        Da.Fill(Ds, "vouchertype_item")
        ' The loop copies every listed column of each row into form-level fields. When several
        ' rows match, each one overwrites the previous values, so the last row wins. With no rows
        ' the loop does not run and the fields keep whatever values they held before.
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            Dim Dr1 As DataRow = Ds.Tables(0).Rows(i)
            ' Each field takes the column with the same name, converted to the field's declared
            ' type by the assignment. Renaming a column in vouchertype_item means changing its
            ' string here, or the lookup fails for every load.
            Vouchertype_id = Dr1("vouchertype_id")
            ItemHistory_Visible = Dr1("ItemHistory_Visible")
            ItemBalance_Visible = Dr1("ItemBalance_Visible")
            Scheme_Visible = Dr1("Scheme_Visible")
            OB_visible = Dr1("OB_visible")
            Valuation_visible = Dr1("Valuation_visible")
            CategoryVoucherType_Id = Dr1("CategoryVoucherType_Id")
            ValuationVoucherType_Id = Dr1("ValuationVoucherType_Id")
            Coa_VouchertypeId = Dr1("Coa_VouchertypeId")
            LedgerAcc_CoaId = Dr1("LedgerAcc_CoaId")
            LedgerAcc_Visible = Dr1("LedgerAcc_visible")
            ContraCapitalCoa_Id = Dr1("ContraCapitalCoa_Id")
            Picture_Enabled = Dr1("Picture_Enabled")
            Description_Enabled = Dr1("Description_Enabled")
            Category_Caption = Dr1("Category_Caption")
            DiscPrice_Caption = Dr1("DiscPrice_Caption")
            RetailPrice_Caption = Dr1("RetailPrice_Caption")
            BrandVoucherType_Id = Dr1("BrandVoucherType_Id")
            OriginVoucherType_Id = Dr1("OriginVoucherType_Id")
            CurrencyVoucherType_Id = Dr1("CurrencyVoucherType_Id")
            Brand_Caption = Dr1("Brand_Caption")
            Origin_Caption = Dr1("Origin_Caption")
            AutoRefreshAfterDataManipulation = Dr1("AutoRefreshAfterDataManipulation")
            Weight_Visible = Dr1("Weight_Visible")
            Barcode_Caption = Dr1("Barcode_Caption")
            Weight_Caption = Dr1("Weight_Caption")
            LocationVoucherType_Id = Dr1("LocationVoucherType_Id")
            Unit_Visible = Dr1("Unit_Visible")
            Currency_Visible = Dr1("Currency_Visible")
            Cost_Visible = Dr1("Cost_Visible")
            Cost_Editable = Dr1("Cost_Editable")
            PrintType_Id = Dr1("PrintType_Id")
            Retail_visible = Dr1("Retail_visible")
            Origin_Visible = Dr1("Origin_Visible")
            Brand_Visible = Dr1("Brand_Visible")
            Group1_Visible = Dr1("Group1_Visible")
            Group1VoucherType_Id = Dr1("Group1VoucherType_Id")
            Group1_Caption = Dr1("Group1_Caption")
            Group2_Visible = Dr1("Group2_Visible")
            Group2VoucherType_Id = Dr1("Group2VoucherType_Id")
            Group2_Caption = Dr1("Group2_Caption")
            ' StartupTab_Name is compared later with tab captions to choose the page that is open
            ' first, so it must equal the visible text of a page, not its control name.
            StartupTab_Name = Dr1("StartupTab_Name")
            ShowResult_Auto = Dr1("ShowResult_Auto")
            DoCostingSelected_Visible = Dr1("DoCostingSelected_Visible")
            PrintSelected_Visible = Dr1("PrintSelected_Visible")
            RateChangeSelected_Visible = Dr1("RateChangeSelected_Visible")
            Group1ChangeSelected_Visible = Dr1("Group1ChangeSelected_Visible")
            Name2_Visible = Dr1("Name2_Visible")
            Name2_Caption = Dr1("Name2_Caption")
            Name3_Visible = Dr1("Name3_Visible")
            Name3_Caption = Dr1("Name3_Caption")
            MinSelling_Visible = Dr1("MinSelling_Visible")
            MaxSelling_Visible = Dr1("MaxSelling_Visible")
            ReorderQty_Visible = Dr1("ReorderQty_Visible")
            Receipe_Visible = Dr1("Receipe_Visible")
            Receipe2_Visible = Dr1("Receipe2_Visible")
            Receipe_Caption = Dr1("Receipe_Caption")
            Receipe2_Caption = Dr1("Receipe2_Caption")
            Urdu_Visible = Dr1("Urdu_Visible")
            ' Unlike the neighbouring lines, this field name differs from its column: the
            ' Refresh_Action column is stored in RefreshAction.
            RefreshAction = Dr1("Refresh_Action")
            Treeview_visible = Dr1("Treeview_visible")
            Serialized_Inventory = Dr1("Serialized_Inventory")
            SerialNumber_Caption = Dr1("SerialNumber_Caption")
            Attrib1_Caption = Dr1("Attrib1_Caption")
            Attrib2_Caption = Dr1("Attrib2_Caption")
            Attrib3_Caption = Dr1("Attrib3_Caption")
            Attrib4_Caption = Dr1("Attrib4_Caption")
            Attrib5_Caption = Dr1("Attrib5_Caption")
            BrandCustVoucherType_Id = Dr1("BrandCustVoucherType_Id")
            BrandCust_Caption = Dr1("BrandCust_Caption")
            BrandCust_Visible = Dr1("BrandCust_Visible")
            TvwItems_selectable = Dr1("TvwItems_selectable")
            ChangePrice_visible = Dr1("ChangePrice_visible")
            UnitInGroup_Visible = Dr1("UnitInGroup_Visible")
            UnitInArticle_Visible = Dr1("UnitInArticle_Visible")
            IsPostable_Visible = Dr1("IsPostable_Visible")
            Category_Visible = Dr1("Category_Visible")
            HeadofArticle_visible = Dr1("HeadofArticle_visible")
            HeadofArticle_Caption = Dr1("HeadofArticle_Caption")
            PicFileName_Visible = Dr1("PicFileName_Visible")
            TouchAvailable_Visible = Dr1("TouchAvailable_Visible")
            ChangeHeadSelected_Visible = Dr1("ChangeHeadSelected_Visible")
            ChangeMultiplierSelected_Visible = Dr1("ChangeMultiplierSelected_Visible")
            DeleteSelected_Visible = Dr1("DeleteSelected_Visible")
            ProfitPercent_visible = Dr1("ProfitPercent_visible")
            RateChangeSelectedByPercent_Visible = Dr1("RateChangeSelectedByPercent_Visible")
            TaxSetup_Visible = Dr1("TaxSetup_Visible")
            DiscPerentOnDiscountedPrice_visible = Dr1("DiscPerentOnDiscountedPrice_visible")
            DiscountPromotion_Visible = Dr1("DiscountPromotion_Visible")
            Packing_Visible = Dr1("Packing_Visible")
            size_visible = Dr1("size_visible")
            size_vouchertypeid = Dr1("size_vouchertypeid")
            color_visible = Dr1("color_visible")
            color_vouchertypeid = Dr1("color_vouchertypeid")
            FinancialEntries = Dr1("FinancialEntries")
            StockEntries = Dr1("StockEntries")
            ItemBalanceCPL_Visible = Dr1("ItemBalanceCPL_Visible")
            MaintenanceParameters_Visible = Dr1("MaintenanceParameters_Visible")
            NatureOfComplain_Visible = Dr1("NatureOfComplain_Visible")
            fileattachment_visible = Dr1("fileattachment_visible")
            ftpServer_address = Dr1("ftpServer_address")
            SpareParts_Visible = Dr1("SpareParts_Visible")
            SparePart_VouchertypeId = Dr1("SparePart_VouchertypeId")
            ApplicableInArticle_Visible = Dr1("ApplicableInArticle_Visible")
            ApplicableInArticle_VouchertypeId = Dr1("ApplicableInArticle_VouchertypeId")
            MinorServiceTime_Visible = Dr1("MinorServiceTime_Visible")
            MajorServiceTime_Visible = Dr1("MajorServiceTime_Visible")
            ChangeTaxSelected_Visible = Dr1("ChangeTaxSelected_Visible")
            PercentRateChangeSelected_Visible = Dr1("PercentRateChangeSelected_Visible")
            SetDiscRateAsMRP_Visible = Dr1("SetDiscRateAsMRP_Visible")
            Tax_Caption = Dr1("Tax_Caption")
            DisplayNumberType_Id = Dr1("DisplayNumberType_Id")
            OpeningCost_Locked = Dr1("OpeningCost_Locked")
            OpeningValue_Locked = Dr1("OpeningValue_Locked")
            Name2ChangeSelected_Visible = Dr1("Name2ChangeSelected_Visible")
            PctCode_Visible = Dr1("PctCode_Visible")
            TestParam_visible = Dr1("TestParam_visible")
            AgeUnit_VoucherTypeId = Dr1("AgeUnit_VoucherTypeId")
            WeightTareNet_Visible = Dr1("WeightTareNet_Visible")
            Upload_Visible = Dr1("Upload_Visible")
            Download_Visible = Dr1("Download_Visible")
            UploadDownload_Server = Dr1("UploadDownload_Server")
            KgRatio_Visible = Dr1("KgRatio_Visible")
            AutoUploadWithSave_Enabled = Dr1("AutoUploadWithSave_Enabled")
            beamWaftUsage_Visible = Dr1("beamWaftUsage_Visible")
            MinSelling_Caption = Dr1("MinSelling_Caption")
            MaxSelling_Caption = Dr1("MaxSelling_Caption")
            Company_Visible = Dr1("Company_Visible")
            Inline_Editing = Dr1("Inline_Editing")
            barcode_prefix = Dr1("barcode_prefix")
            RateChange_Alert = Dr1("RateChange_Alert")
            RemarksHeading1_Visible = Dr1("RemarksHeading1_Visible")
            RemarksHeading1_Caption = Dr1("RemarksHeading1_Caption")
            RemarksHeading2_Visible = Dr1("RemarksHeading2_Visible")
            RemarksHeading2_Caption = Dr1("RemarksHeading2_Caption")
            ' Clearing Dr1 only drops this loop's reference to the row; the DataSet still holds
            ' it.
            Dr1 = Nothing
        Next
        ' With no settings row, the whole tab control and its toolbar are hidden and the rest of
        ' the setup is skipped. Controls then keep the state left by the designer or by an earlier
        ' call.
        If Ds.Tables(0).Rows.Count = 0 Then
            Tab_Main.Visible = False : Tb_Main.Visible = False
        Else
            Tab_Main.Visible = True : Tb_Main.Visible = True
            ' Inline_Editing = 0 makes Grd_Results select whole rows, one at a time. Any other
            ' value switches to single-cell selection with multi-select on, so several cells can
            ' be picked for in-grid editing.
            If Inline_Editing = 0 Then
                Grd_Results.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Grd_Results.MultiSelect = False
            Else
                Grd_Results.SelectionMode = DataGridViewSelectionMode.CellSelect
                Grd_Results.MultiSelect = True
            End If

            ' IIf returns an Object, and VB converts the boxed Boolean back when it is assigned to
            ' Visible. Only a stored 1 shows the button; 0, 2 or any other value hides it.
            tb_UploadAll.Visible = IIf(Upload_Visible = 1, True, False)
            Tb_DownloadAll.Visible = IIf(Download_Visible = 1, True, False)

            ' The incremental download button is shown by the auto-upload-on-save flag, not by
            ' Download_Visible. It can therefore appear while Tb_DownloadAll is hidden.
            Tb_DownloadIncremental.Visible = IIf(AutoUploadWithSave_Enabled = 1, True, False)

            ' The outer Else already guarantees at least one row, so this block always runs when
            ' control reaches it. Its End If closes before the Valuation section, which sits in
            ' the outer Else only.
            If Ds.Tables(0).Rows.Count > 0 Then
                Panel_Params.Visible = IIf(TestParam_visible = 1, True, False)
                Tb_ActionChangeTax.Visible = IIf(ChangeTaxSelected_Visible = 1, True, False)
                Tb_ActionUpdateRateByPercent.Visible = IIf(PercentRateChangeSelected_Visible = 1, True, False)
                Tb_ActionSetDiscRateAsMrpRate.Visible = IIf(SetDiscRateAsMRP_Visible = 1, True, False)
                ' Both tax labels are built from the configured caption. For example, Tax_Caption
                ' "GST" gives "GST Method" and "GST Multiplier". These labels are retitled even
                ' when TaxSetup_Visible later hides them.
                Lbl_TaxMethod.Text = Tax_Caption & " Method"
                Lbl_TaxMultiplier.Text = Tax_Caption & " Multiplier"
                If fileattachment_visible = 1 Then
                    Panel_Pics.Visible = True
                Else
                    Panel_Pics.Visible = False
                End If
                ' Grd is an alias for Grd_Pics, used only for the clearing line below. The columns
                ' are then added through Grd_Pics directly.
                Dim Grd As DataGridView = Grd_Pics
                ' Rows and columns are cleared before the three columns are added. The first two columns hold
                ' the ids and stored file name and stay hidden.
                Grd.RowCount = 0 : Grd.ColumnCount = 0 : Grd.RowHeadersVisible = False
                CreateTextBoxCol(Grd_Pics, "custpic_id", False, 0)
                CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
                CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
                ' The visible file-name column is sized to the grid width minus 30, leaving room
                ' for a scroll bar. For example, a 400-wide grid gets a 370-wide column. This
                ' width is fixed here and is not updated if the grid is later resized.
                Grd_Pics.Columns.Item("File Name(s)").Width = Grd_Pics.Width - 30


                ' This show or hide pattern repeats throughout the routine. GetPositionFromControl
                ' returns -1 for Row when the control is not placed in Tlp2, so the guard skips
                ' resizing in that case. Otherwise the control's row is set to height 26 when
                ' shown and 0 when hidden, which collapses the row and pulls later rows up.
                If beamWaftUsage_Visible = 1 Then
                    Txt_BeamUsagePound.Visible = True
                    If Tlp2.GetPositionFromControl(Txt_BeamUsagePound).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_BeamUsagePound).Row).Height = 26

                    Txt_WaftUsagePound.Visible = True
                    If Tlp2.GetPositionFromControl(Txt_WaftUsagePound).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_WaftUsagePound).Row).Height = 26

                Else
                    Txt_BeamUsagePound.Visible = False
                    If Tlp2.GetPositionFromControl(Txt_BeamUsagePound).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_BeamUsagePound).Row).Height = 0

                    Txt_WaftUsagePound.Visible = False
                    If Tlp2.GetPositionFromControl(Txt_WaftUsagePound).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_WaftUsagePound).Row).Height = 0
                End If

                ' The sizes table and its combo share one flag. The Tlp2 row that holds Cmb_Sizes
                ' is collapsed or restored, and Tlp_Sizes is hidden as a whole panel.
                If size_visible = 1 Then
                    Tlp_Sizes.Visible = True : Cmb_Sizes.Visible = True
                    If Tlp2.GetPositionFromControl(Cmb_Sizes).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Sizes).Row).Height = 26
                Else
                    Tlp_Sizes.Visible = False : Cmb_Sizes.Visible = False
                    If Tlp2.GetPositionFromControl(Cmb_Sizes).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Sizes).Row).Height = 0
                End If

                If color_visible = 1 Then
                    Tvw_Colors.Visible = True
                    ' The colour tree gets a taller row, 200 instead of the 26 used for
                    ' single-line fields, so several nodes are visible without scrolling.
                    If Tlp2.GetPositionFromControl(Tvw_Colors).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Tvw_Colors).Row).Height = 200
                Else
                    Tvw_Colors.Visible = False
                    If Tlp2.GetPositionFromControl(Tvw_Colors).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Tvw_Colors).Row).Height = 0
                End If

                ' The action's text comes from the group caption. For example, Group1_Caption
                ' "Department" gives "Department Change Selected". When the flag is off, the text
                ' is left as it was and only visibility changes.
                If Group1ChangeSelected_Visible = 1 Then
                    Tb_ActionUpdateGroup1.Visible = True
                    Tb_ActionUpdateGroup1.Text = Group1_Caption & " Change Selected"
                Else
                    Tb_ActionUpdateGroup1.Visible = False
                End If

                If Name2ChangeSelected_Visible = 1 Then
                    Tb_ActionUpdateName2.Visible = True
                    Tb_ActionUpdateName2.Text = Name2_Caption & " Change Selected"
                Else
                    Tb_ActionUpdateName2.Visible = False
                End If


                ' The row is found through Cmb_IsPostable in Tlp0. Its label is in the same row
                ' and copies the combo's visibility on the next active line.
                If IsPostable_Visible = 1 Then
                    Cmb_IsPostable.Visible = True
                    If Tlp0.GetPositionFromControl(Cmb_IsPostable).Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(Cmb_IsPostable).Row).Height = 26
                Else
                    Cmb_IsPostable.Visible = False
                    If Tlp0.GetPositionFromControl(Cmb_IsPostable).Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(Cmb_IsPostable).Row).Height = 0

                End If

                Lbl_IsPostable.Visible = Cmb_IsPostable.Visible


                ' A selectable tree shows check boxes on Tvw_COA and the Tb_Tvw toolbar.
                ' Tb_TvwChangePrice is only updated inside this branch. When the tree is not
                ' selectable its whole toolbar is hidden, so the button's own flag does not
                ' matter.
                If TvwItems_selectable = 1 Then
                    Tvw_COA.CheckBoxes = True
                    Tb_Tvw.Visible = True
                    Tb_TvwChangePrice.Visible = IIf(ChangePrice_visible = 1, True, False)
                Else
                    Tvw_COA.CheckBoxes = False
                    Tb_Tvw.Visible = False
                End If

                ' These three tests are inverted compared with most flags: only 0 hides the
                ' button, and any nonzero value, such as 1 or 2, shows it. The same holds for the
                ' print, costing and rate-change buttons further down.
                Tb_ActionChangeHead.Visible = IIf(ChangeHeadSelected_Visible = 0, False, True)
                Tb_ActionChangeMultiplier.Visible = IIf(ChangeMultiplierSelected_Visible = 0, False, True)
                Tb_ActionDeleteSelected.Visible = IIf(DeleteSelected_Visible = 0, False, True)

                ' The row is located through the label rather than the combo, so lbl_category must
                ' stay in the same Tlp0 row as Cmb_ItemsCategory for the collapse to hide both.
                If Category_Visible = 1 Then
                    Cmb_ItemsCategory.Visible = True
                    lbl_category.Visible = Cmb_ItemsCategory.Visible
                    If Tlp0.GetPositionFromControl(lbl_category).Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 26
                Else
                    Cmb_ItemsCategory.Visible = False
                    lbl_category.Visible = Cmb_ItemsCategory.Visible
                    If Tlp0.GetPositionFromControl(lbl_category).Row >= 0 Then Tlp0.RowStyles(Tlp0.GetPositionFromControl(lbl_category).Row).Height = 0
                End If

                ' The opening-balance grid is built only when the feature is on. When it is off,
                ' the grid is left alone and Tab_OpeningBalance is disposed further down.
                If OB_visible = 1 Then

                    With Grd_ItemsOpening
                        ' ColumnCount 21 creates plain columns addressed by position. The indexes
                        ' below give the layout: 0 and 1 are hidden ids, 4 to 9 are serial and
                        ' attribute columns, 10 to 18 hold quantity, unit, currency, rate and
                        ' amount, and 19 and 20 are hidden sequence and edit-status columns.
                        .ColumnCount = 21
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
                        .Columns(1).HeaderText = "location_Id" : .Columns(1).Visible = False
                        .Columns(2).HeaderText = "Location" : .Columns(2).Width = 100
                        .Columns(3).HeaderText = "Detail" : .Columns(3).Width = 150

                        ' Headers 4 to 9 take the configured serial and attribute captions. When
                        ' Serialized_Inventory is 0 all six columns are hidden. Otherwise only
                        ' those with a non-empty caption stay visible.
                        .Columns(4).HeaderText = SerialNumber_Caption
                        .Columns(5).HeaderText = Attrib1_Caption
                        .Columns(6).HeaderText = Attrib2_Caption
                        .Columns(7).HeaderText = Attrib3_Caption
                        .Columns(8).HeaderText = Attrib4_Caption
                        .Columns(9).HeaderText = Attrib5_Caption

                        If Serialized_Inventory = 0 Then
                            .Columns(4).Visible = False
                            .Columns(5).Visible = False
                            .Columns(6).Visible = False
                            .Columns(7).Visible = False
                            .Columns(8).Visible = False
                            .Columns(9).Visible = False
                        Else
                            ' Widths are percentages of Panel_OB, worked out at setup time. For
                            ' example, with Panel_OB 800 wide the serial column gets 80 and each
                            ' shown attribute column gets 200. The Double result is rounded to the
                            ' Integer width on assignment.
                            If Len(SerialNumber_Caption) > 0 Then
                                .Columns(4).Width = Panel_OB.Width * 10 / 100
                            Else
                                .Columns(4).Visible = False
                            End If
                            If Len(Attrib1_Caption) > 0 Then
                                .Columns(5).Width = Panel_OB.Width * 25 / 100
                            Else
                                .Columns(5).Visible = False
                            End If
                            If Len(Attrib2_Caption) > 0 Then
                                .Columns(6).Width = Panel_OB.Width * 25 / 100
                            Else
                                .Columns(6).Visible = False
                            End If
                            If Len(Attrib3_Caption) > 0 Then
                                .Columns(7).Width = Panel_OB.Width * 25 / 100
                            Else
                                .Columns(7).Visible = False
                            End If
                            If Len(Attrib4_Caption) > 0 Then
                                .Columns(8).Width = Panel_OB.Width * 25 / 100
                            Else
                                .Columns(8).Visible = False
                            End If
                            If Len(Attrib5_Caption) > 0 Then
                                .Columns(9).Width = Panel_OB.Width * 25 / 100
                            Else
                                .Columns(9).Visible = False
                            End If
                        End If

                        ' The id columns for unit, currency and rate unit (11, 13, 16) are always
                        ' hidden. The matching display columns (12, 14, 17) follow Unit_Visible or
                        ' Currency_Visible.
                        .Columns(10).HeaderText = "Qty" : .Columns(10).Width = 70 : .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(11).HeaderText = "Unit_Id" : .Columns(11).Visible = False
                        .Columns(12).HeaderText = "Unit" : .Columns(12).Width = 40 : .Columns(12).Visible = IIf(Unit_Visible = 1, True, False) : .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                        .Columns(13).HeaderText = "Curr_Id" : .Columns(13).Visible = False
                        .Columns(14).HeaderText = "Curr" : .Columns(14).Width = 40 : .Columns(14).Visible = IIf(Currency_Visible = 1, True, False) : .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        .Columns(15).HeaderText = "Rate" : .Columns(15).Width = 70 : .Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(16).HeaderText = "RateUnit_Id" : .Columns(16).Visible = False
                        .Columns(17).HeaderText = "Rate Unit" : .Columns(17).Width = 40 : .Columns(17).Visible = IIf(Unit_Visible = 1, True, False) : .Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                        .Columns(18).HeaderText = "Amount" : .Columns(18).Width = 70 : .Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                        .Columns(19).HeaderText = "Seq_Id" : .Columns(19).Visible = False

                        .Columns(20).HeaderText = "Edit_Status" : .Columns(20).Visible = False
                        ' Setting RowCount to 0 drops any rows left from an earlier call while
                        ' keeping the columns just defined. The same closing step appears in each
                        ' grid block below.
                        .RowCount = 0

                    End With
                End If

                ' Fifteen positional columns for test parameters. The hidden ones are 0 (trans
                ' id), 7 (age unit id), 13 (sequence) and 14 (edit status). Columns 9 to 12 hold
                ' separate male and female lower and upper bounds.
                If TestParam_visible = 1 Then
                    With Grd_TestParams
                        .ColumnCount = 15
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
                        .Columns(1).HeaderText = "Parameter" : .Columns(1).Width = 70
                        .Columns(2).HeaderText = "Unit" : .Columns(2).Width = 70

                        .Columns(3).HeaderText = "Result Type" : .Columns(3).Width = 70
                        .Columns(4).HeaderText = "Normal Range" : .Columns(4).Width = 70 : .Columns(4).Visible = True
                        .Columns(5).HeaderText = "Age From" : .Columns(5).Width = 70

                        .Columns(6).HeaderText = "Age Upto" : .Columns(6).Width = 70
                        .Columns(7).HeaderText = "Age_UnitId" : .Columns(7).Width = 70 : .Columns(7).Visible = False
                        .Columns(8).HeaderText = "Time Type" : .Columns(8).Width = 70

                        .Columns(9).HeaderText = "Normal Range Male From" : .Columns(9).Width = 70
                        .Columns(10).HeaderText = "Normal Range Male Upto" : .Columns(10).Width = 70
                        .Columns(11).HeaderText = "Normal Range Female From" : .Columns(11).Width = 70
                        .Columns(12).HeaderText = "Normal Range Female Upto" : .Columns(12).Width = 70

                        .Columns(13).HeaderText = "Seq_Id" : .Columns(13).Visible = False

                        .Columns(14).HeaderText = "Edit_Status" : .Columns(14).Visible = False
                        .RowCount = 0

                    End With
                End If

                If Scheme_Visible = 1 Then

                    With Grd_Scheme
                        ' Twenty-eight positional columns. Base quantities and free-of-charge
                        ' quantities each come in C, P and L groups of three: quantity, hidden
                        ' unit id and unit. For example, columns 1, 2 and 3 are the base quantity,
                        ' unit id and unit for C. All six unit columns follow Unit_Visible.
                        .ColumnCount = 28
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
                        .Columns(1).HeaderText = "Base Item's Qty (C)" : .Columns(1).Width = 55
                        .Columns(2).HeaderText = "UnitC_id" : .Columns(2).Visible = False
                        .Columns(3).HeaderText = "Unit (C)" : .Columns(3).Width = 35 : .Columns(3).Visible = IIf(Unit_Visible = 1, True, False)

                        .Columns(4).HeaderText = "Base Item's Qty (P)" : .Columns(4).Width = 55
                        .Columns(5).HeaderText = "UnitP_id" : .Columns(5).Visible = False
                        .Columns(6).HeaderText = "Unit (P)" : .Columns(6).Width = 35 : .Columns(6).Visible = IIf(Unit_Visible = 1, True, False)

                        .Columns(7).HeaderText = "Base Item's Qty (L)" : .Columns(7).Width = 55
                        .Columns(8).HeaderText = "UnitL_id" : .Columns(8).Visible = False
                        .Columns(9).HeaderText = "Unit (L)" : .Columns(9).Width = 35 : .Columns(9).Visible = IIf(Unit_Visible = 1, True, False)

                        .Columns(10).HeaderText = "Foc Item_id" : .Columns(10).Visible = False
                        .Columns(11).HeaderText = "Foc Item" : .Columns(11).Width = 150

                        .Columns(12).HeaderText = "Foc (C)" : .Columns(12).Width = 45
                        .Columns(13).HeaderText = "FocUnitC_id" : .Columns(13).Visible = False
                        .Columns(14).HeaderText = "Foc Unit (C)" : .Columns(14).Width = 35 : .Columns(14).Visible = IIf(Unit_Visible = 1, True, False)

                        .Columns(15).HeaderText = "Foc (P)" : .Columns(15).Width = 45
                        .Columns(16).HeaderText = "FocUnitP_id" : .Columns(16).Visible = False
                        .Columns(17).HeaderText = "Foc Unit (P)" : .Columns(17).Width = 35 : .Columns(17).Visible = IIf(Unit_Visible = 1, True, False)

                        .Columns(18).HeaderText = "Foc (L)" : .Columns(18).Width = 45
                        .Columns(19).HeaderText = "FocUnitL_id" : .Columns(19).Visible = False
                        .Columns(20).HeaderText = "Foc Unit (L)" : .Columns(20).Width = 35 : .Columns(20).Visible = IIf(Unit_Visible = 1, True, False)

                        .Columns(21).HeaderText = "Add Quantity / Deduct Value" : .Columns(21).Width = 80
                        .Columns(22).HeaderText = "Trade Offer" : .Columns(22).Width = 60
                        .Columns(23).HeaderText = "Valid from"
                        .Columns(24).HeaderText = "Valid upto"
                        .Columns(25).HeaderText = "Remarks" : .Columns(25).Width = 60

                        .Columns(26).HeaderText = "Seq_Id" : .Columns(26).Visible = False

                        .Columns(27).HeaderText = "Edit_Status" : .Columns(27).Visible = False

                        .RowCount = 0
                    End With
                End If


                ' Both recipe sets use an eight-column master grid, with validity dates, quantity
                ' and unit, and a detail grid of ingredient rows. The master grids are sized by
                ' ColumnCount, while the detail grids are built by CreateTextBoxCol.
                If Receipe_Visible = 1 Then
                    '----------------------Receipe Master
                    With Grd_ReceipesM
                        .ColumnCount = 8
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "items_receipem_id" : .Columns(0).Visible = False

                        .Columns(1).HeaderText = "Valid From" : .Columns(1).Width = 230
                        .Columns(2).HeaderText = "Valid Upto" : .Columns(2).Width = 230

                        .Columns(3).HeaderText = "Qty" : .Columns(3).Width = 55

                        .Columns(4).HeaderText = "Unit_id" : .Columns(4).Visible = False
                        .Columns(5).HeaderText = "Unit" : .Columns(5).Width = 35 : .Columns(5).Visible = IIf(Unit_Visible = 1, True, False)


                        .Columns(6).HeaderText = "Seq_Id" : .Columns(6).Visible = False

                        .Columns(7).HeaderText = "Edit_Status" : .Columns(7).Visible = False

                        .RowCount = 0
                    End With

                    '------------------------Receipe Detail

                    With Grd_ReceipesD
                        ' Setting ColumnCount to 0 first means the eleven CreateTextBoxCol calls
                        ' below yield exactly eleven columns on every call.
                        .ColumnCount = 0
                        .RowHeadersVisible = False
                        ' The Boolean argument is True for the captioned columns the user sees and
                        ' False for the id and status columns. The Unit column follows
                        ' Unit_Visible. Only Article Root, Item Name, Qty and possibly Unit carry
                        ' True.
                        CreateTextBoxCol(Grd_ReceipesD, "items_receiped_id", False, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "items_receipem_id", False, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "vouchertype_id", False, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "Article Root", True, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "item_id", False, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "Item Name", True, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "Qty", True, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "Unit_id", False, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "Unit", IIf(Unit_Visible = 1, True, False), 0)
                        CreateTextBoxCol(Grd_ReceipesD, "Seq_Id", False, 0)
                        CreateTextBoxCol(Grd_ReceipesD, "Edit_Status", False, 0)
                        .RowCount = 0
                    End With
                End If
                ' The second recipe set repeats the first one's layout on its own pair of grids,
                ' so the two can be captioned and enabled separately through Receipe2_Visible and
                ' Receipe2_Caption.
                If Receipe2_Visible = 1 Then
                    '----------------------Receipe Master
                    With Grd_Receipes2M
                        .ColumnCount = 8
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "items_receipem_id" : .Columns(0).Visible = False

                        .Columns(1).HeaderText = "Valid From" : .Columns(1).Width = 230
                        .Columns(2).HeaderText = "Valid Upto" : .Columns(2).Width = 230

                        .Columns(3).HeaderText = "Qty" : .Columns(3).Width = 55

                        .Columns(4).HeaderText = "Unit_id" : .Columns(4).Visible = False
                        .Columns(5).HeaderText = "Unit" : .Columns(5).Width = 35 : .Columns(5).Visible = IIf(Unit_Visible = 1, True, False)


                        .Columns(6).HeaderText = "Seq_Id" : .Columns(6).Visible = False

                        .Columns(7).HeaderText = "Edit_Status" : .Columns(7).Visible = False

                        .RowCount = 0
                    End With

                    '------------------------Receipe Detail

                    With Grd_Receipes2D
                        .RowHeadersVisible = False
                        CreateTextBoxCol(Grd_Receipes2D, "items_receiped_id", False, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "items_receipem_id", False, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "vouchertype_id", False, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "Article Root", True, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "item_id", False, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "Item Name", True, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "Qty", True, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "Unit_id", False, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "Unit", IIf(Unit_Visible = 1, True, False), 0)
                        CreateTextBoxCol(Grd_Receipes2D, "Seq_Id", False, 0)
                        CreateTextBoxCol(Grd_Receipes2D, "Edit_Status", False, 0)
                        .RowCount = 0
                    End With
                End If

                If MaintenanceParameters_Visible = 1 Then

                    With Grd_MaintenanceParameters
                        ' Six positional columns. Column 2 holds a status entered as one of the
                        ' letters shown in its header, and columns 4 and 5 are the hidden sequence
                        ' and edit-status columns used by the other grids too.
                        .ColumnCount = 6
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
                        .Columns(1).HeaderText = "Parameter" : .Columns(1).Width = 100
                        .Columns(2).HeaderText = "Status (C/R/X)" : .Columns(2).Width = 70 : .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(3).HeaderText = "Unit" : .Columns(3).Width = 40 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                        .Columns(4).HeaderText = "Seq_Id" : .Columns(4).Visible = False
                        .Columns(5).HeaderText = "Edit_Status" : .Columns(5).Visible = False
                        .RowCount = 0
                    End With
                End If

                If NatureOfComplain_Visible = 1 Then

                    With Grd_NatureOfComplain
                        ' This grid and the spare-parts and applicable-article grids below share a
                        ' four-column shape: hidden id, one visible name column, and hidden
                        ' sequence and edit-status columns.
                        .ColumnCount = 4
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
                        .Columns(1).HeaderText = "Nature of Complain" : .Columns(1).Width = 100

                        .Columns(2).HeaderText = "Seq_Id" : .Columns(2).Visible = False
                        .Columns(3).HeaderText = "Edit_Status" : .Columns(3).Visible = False
                        .RowCount = 0
                    End With
                End If

                If SpareParts_Visible = 1 Then

                    With Grd_SpareParts
                        .ColumnCount = 4
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
                        .Columns(1).HeaderText = "Spare Part Name" : .Columns(1).Width = 250

                        .Columns(2).HeaderText = "Seq_Id" : .Columns(2).Visible = False
                        .Columns(3).HeaderText = "Edit_Status" : .Columns(3).Visible = False
                        .RowCount = 0
                    End With
                End If


                If ApplicableInArticle_Visible = 1 Then

                    With Grd_ApplicableInArticle
                        .ColumnCount = 4
                        .RowHeadersVisible = False

                        .Columns(0).HeaderText = "Trans #" : .Columns(0).Visible = False
                        .Columns(1).HeaderText = "Article Name" : .Columns(1).Width = 250

                        .Columns(2).HeaderText = "Seq_Id" : .Columns(2).Visible = False
                        .Columns(3).HeaderText = "Edit_Status" : .Columns(3).Visible = False
                        .RowCount = 0
                    End With
                End If


                ' Rows in Tlp1 use height 30 for these service-time fields and 26 for most other
                ' fields. The row is found through the label, so the label and text box must share
                ' a row.
                If MinorServiceTime_Visible = 1 Then
                    Lbl_MinorServiceTime.Visible = True : Txt_MinorServiceTime.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_MinorServiceTime).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_MinorServiceTime).Row).Height = 30
                Else
                    Lbl_MinorServiceTime.Visible = False : Txt_MinorServiceTime.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_MinorServiceTime).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_MinorServiceTime).Row).Height = 0
                End If

                If MajorServiceTime_Visible = 1 Then
                    Lbl_MajorServiceTime.Visible = True : Txt_MajorServiceTime.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_MajorServiceTime).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_MajorServiceTime).Row).Height = 30
                Else
                    Lbl_MajorServiceTime.Visible = False : Txt_MajorServiceTime.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_MajorServiceTime).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_MajorServiceTime).Row).Height = 0
                End If


                If PicFileName_Visible = 1 Then
                    Lbl_PicFileName.Visible = True : Panel_PicFileName.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_PicFileName).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_PicFileName).Row).Height = 30

                Else
                    Lbl_PicFileName.Visible = False : Panel_PicFileName.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_PicFileName).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_PicFileName).Row).Height = 0
                End If

                ' Collapsing Panel1 hides the tree side of the split container. No Else branch
                ' exists, so a nonzero flag leaves the panel as it already was rather than
                ' expanding it.
                If Treeview_visible = 0 Then
                    SplitContainer1.Panel1Collapsed = True
                End If

                ' Ds_Coa has no declared type, so the calls on it below are late-bound on the
                ' returned DataSet. The account id is joined into the SQL text. When no coa row
                ' has that id, for example an id of 0, the picker is set to id 0 with empty text.
                Dim Ds_Coa
                Ds_Coa = MyDataSet("select * from coa where coa_id=" & LedgerAcc_CoaId, "coa")
                If Ds_Coa.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_LedgerAccount.MyId = Ds_Coa.Tables(0).Rows(0).Item("coa_id")
                    SlcMultiCombo_LedgerAccount.MyText = Ds_Coa.Tables(0).Rows(0).Item("coa_name")
                Else
                    SlcMultiCombo_LedgerAccount.MyId = 0
                    SlcMultiCombo_LedgerAccount.MyText = ""
                End If

                ' The contra capital account is looked up the same way as the ledger account, and
                ' a missing row gives id 0 and empty text.
                Ds_Coa = MyDataSet("select * from coa where coa_id=" & ContraCapitalCoa_Id, "coa")
                If Ds_Coa.Tables(0).Rows.Count > 0 Then
                    SlcMultiCombo_ContraCapitalAccount.MyId = Ds_Coa.Tables(0).Rows(0).Item("coa_id")
                    SlcMultiCombo_ContraCapitalAccount.MyText = Ds_Coa.Tables(0).Rows(0).Item("coa_name")
                Else
                    SlcMultiCombo_ContraCapitalAccount.MyId = 0
                    SlcMultiCombo_ContraCapitalAccount.MyText = ""
                End If


                ' Captions are copied into both the edit-side labels and the matching Find labels,
                ' so a caption change in the settings row retitles both panels in one pass.
                Lbl_HeadOfAccount.Text = HeadofArticle_Caption
                Lbl_ItemsHeadOfAccountFind.Text = HeadofArticle_Caption


                Lbl_barcodeFind.Text = Barcode_Caption
                Lbl_ItemsCategoryFind.Text = Category_Caption

                Lbl_BrandFind.Text = Brand_Caption
                Lbl_BrandCustFind.Text = BrandCust_Caption
                Lbl_OriginFind.Text = Origin_Caption
                Lbl_Group1Find.Text = Group1_Caption
                Lbl_Group2Find.Text = Group2_Caption

                Lbl_ScanCodes.Text = Barcode_Caption

                lbl_category.Text = Category_Caption
                Rtb_Description.Visible = IIf(Description_Enabled = 1, True, False)
                Panel_Picture.Visible = IIf(Picture_Enabled = 1, True, False)
                ' The description tab is disposed only when both its parts are disabled. With one
                ' of them on, the tab stays and only the disabled part is hidden.
                If Description_Enabled = 0 And Picture_Enabled = 0 Then
                    Tab_Description.Dispose()
                End If

                Lbl_DiscPrice.Text = DiscPrice_Caption
                Lbl_DiscPriceFind.Text = DiscPrice_Caption

                Lbl_MinSelling.Text = MinSelling_Caption
                Lbl_MinSellingFind.Text = MinSelling_Caption
                Lbl_MaxSelling.Text = MaxSelling_Caption

                Lbl_MRP.Text = RetailPrice_Caption
                Lbl_MRPFind.Text = RetailPrice_Caption

                Lbl_Brand.Text = Brand_Caption
                Lbl_BrandCust.Text = BrandCust_Caption
                Lbl_Origin.Text = Origin_Caption
                Lbl_Group1.Text = Group1_Caption
                Lbl_Group2.Text = Group2_Caption

                Tb_ActionPrintSelected.Visible = IIf(PrintSelected_Visible = 0, False, True)

                Tb_ActionDoCostingSelected.Visible = IIf(DoCostingSelected_Visible = 0, False, True)

                Tb_ActionUpdateRate.Visible = IIf(RateChangeSelected_Visible = 0, False, True)

                ' Disposing a tab page removes it from Tab_Main. It then drops out of the
                ' startup-tab search below. Because the control is gone, any later code that
                ' touches these pages would be working with a disposed control.
                If Scheme_Visible = 0 Then
                    Tab_SchTO.Dispose()
                End If
                If OB_visible = 0 Then
                    Tab_OpeningBalance.Dispose()
                End If

                If Receipe_Visible = 0 Then
                    Tab_Receipes.Dispose()
                Else
                    ' A kept recipe tab takes the configured caption. StartupTab_Name must then
                    ' equal that caption, not the designer text, to open on this tab.
                    Tab_Receipes.Text = Receipe_Caption
                End If

                If Receipe2_Visible = 0 Then
                    Tab_Receipes2.Dispose()
                Else
                    Tab_Receipes2.Text = Receipe2_Caption
                End If
                If MaintenanceParameters_Visible = 0 Then
                    Tab_MaintenanceParameters.Dispose()
                End If

                If NatureOfComplain_Visible = 0 Then
                    Tab_NatureOfComplain.Dispose()
                End If

                If SpareParts_Visible = 0 Then
                    Tab_SpareParts.Dispose()
                End If
                If ApplicableInArticle_Visible = 0 Then
                    Tab_ApplicableInArticle.Dispose()
                End If

                Lbl_Name2.Text = Name2_Caption
                Lbl_Name3.Text = Name3_Caption

                If TouchAvailable_Visible = 1 Then
                    Lbl_Touch.Visible = True
                    Cmb_Touch.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_Touch).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Touch).Row).Height = 26
                Else
                    Lbl_Touch.Visible = False
                    Cmb_Touch.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_Touch).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Touch).Row).Height = 0
                End If

                ' The remarks fields are only shown or hidden and retitled. Unlike most other
                ' fields here, no layout row height is changed for them.
                If RemarksHeading1_Visible = 1 Then

                    Lbl_Remarks1.Visible = True
                    Txt_Remarks1.Visible = True
                    Lbl_Remarks1.Text = RemarksHeading1_Caption
                Else

                    Lbl_Remarks1.Visible = False
                    Txt_Remarks1.Visible = False
                End If

                If RemarksHeading2_Visible = 1 Then

                    Lbl_Remarks2.Visible = True
                    Txt_Remarks2.Visible = True
                    Lbl_Remarks2.Text = RemarksHeading2_Caption
                Else

                    Lbl_Remarks2.Visible = False
                    Txt_Remarks2.Visible = False
                End If

                If Urdu_Visible = 1 Then
                    Lbl_NameUrdu.Visible = True
                    Txt_NameUrdu.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row).Height = 30
                Else
                    Lbl_NameUrdu.Visible = False
                    Txt_NameUrdu.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_NameUrdu).Row).Height = 0
                End If
                ' Lbl_Name2 and Lbl_Name3 were retitled above regardless of these flags, so
                ' switching a flag on later shows the caption already in place.
                If Name2_Visible = 1 Then
                    Lbl_Name2.Visible = True
                    Txt_Name2.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_Name2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name2).Row).Height = 26
                Else
                    Lbl_Name2.Visible = False
                    Txt_Name2.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_Name2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name2).Row).Height = 0
                End If
                If Name3_Visible = 1 Then
                    Lbl_Name3.Visible = True
                    Txt_Name3.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_Name3).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name3).Row).Height = 26
                Else
                    Lbl_Name3.Visible = False
                    Txt_Name3.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_Name3).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Name3).Row).Height = 0
                End If

                ' LedgerAcc_Visible controls the item's own account picker, SlcMultiCombo_Coa, in
                ' Tlp1. The ledger and contra account pickers filled above are set up regardless
                ' of this flag.
                If LedgerAcc_Visible = 1 Then
                    Lbl_Coa.Visible = True
                    SlcMultiCombo_Coa.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_Coa).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Coa).Row).Height = 26
                Else
                    Lbl_Coa.Visible = False
                    SlcMultiCombo_Coa.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_Coa).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Coa).Row).Height = 0
                End If


                If PctCode_Visible = 1 Then
                    Lbl_PCTcode.Visible = True
                    Txt_PCTcode.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_PCTcode).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_PCTcode).Row).Height = 26
                Else
                    Lbl_PCTcode.Visible = False
                    Txt_PCTcode.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_PCTcode).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_PCTcode).Row).Height = 0
                End If

                If Company_Visible = 1 Then
                    Lbl_Company.Visible = True
                    SlcMultiCombo_Company.Visible = True
                    If Tlp1.GetPositionFromControl(Lbl_Company).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Company).Row).Height = 26
                Else
                    Lbl_Company.Visible = False
                    SlcMultiCombo_Company.Visible = False
                    If Tlp1.GetPositionFromControl(Lbl_Company).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Company).Row).Height = 0
                End If


                ' The tax method, first multiplier and second multiplier are shown or hidden
                ' together. The label and the input are each looked up, so the collapse still
                ' works if they sit in different Tlp2 rows.
                If TaxSetup_Visible = 1 Then
                    Lbl_TaxMethod.Visible = True
                    Cmb_TaxMethod.Visible = True

                    If Tlp2.GetPositionFromControl(Lbl_TaxMethod).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_TaxMethod).Row).Height = 26
                    If Tlp2.GetPositionFromControl(Cmb_TaxMethod).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_TaxMethod).Row).Height = 26

                    Lbl_TaxMultiplier.Visible = True
                    Txt_TaxMultiplier.Visible = True

                    If Tlp2.GetPositionFromControl(Lbl_TaxMultiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_TaxMultiplier).Row).Height = 26
                    If Tlp2.GetPositionFromControl(Txt_TaxMultiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_TaxMultiplier).Row).Height = 26

                    Lbl_Tax2Multiplier.Visible = True
                    Txt_Tax2Multiplier.Visible = True
                    If Tlp2.GetPositionFromControl(Lbl_Tax2Multiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Tax2Multiplier).Row).Height = 26
                    If Tlp2.GetPositionFromControl(Txt_Tax2Multiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_Tax2Multiplier).Row).Height = 26

                Else
                    Lbl_TaxMethod.Visible = False
                    Cmb_TaxMethod.Visible = False

                    If Tlp2.GetPositionFromControl(Lbl_TaxMethod).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_TaxMethod).Row).Height = 0
                    If Tlp2.GetPositionFromControl(Cmb_TaxMethod).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_TaxMethod).Row).Height = 0

                    Lbl_TaxMultiplier.Visible = False
                    Txt_TaxMultiplier.Visible = False

                    If Tlp2.GetPositionFromControl(Lbl_TaxMultiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_TaxMultiplier).Row).Height = 0
                    If Tlp2.GetPositionFromControl(Txt_TaxMultiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_TaxMultiplier).Row).Height = 0

                    Lbl_Tax2Multiplier.Visible = False
                    Txt_Tax2Multiplier.Visible = False
                    If Tlp2.GetPositionFromControl(Lbl_Tax2Multiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_Tax2Multiplier).Row).Height = 0
                    If Tlp2.GetPositionFromControl(Txt_Tax2Multiplier).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_Tax2Multiplier).Row).Height = 0

                End If

                ' The discount-on-rate label and box are shown or hidden as a pair, and both of
                ' their Tlp2 rows are resized so the space closes when hidden.
                If DiscPerentOnDiscountedPrice_visible = 1 Then

                    Lbl_DiscOnRate.Visible = True
                    Txt_DiscOnRate.Visible = True

                    If Tlp2.GetPositionFromControl(Lbl_DiscOnRate).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_DiscOnRate).Row).Height = 26
                    If Tlp2.GetPositionFromControl(Txt_DiscOnRate).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_DiscOnRate).Row).Height = 26

                Else
                    Lbl_DiscOnRate.Visible = False
                    Txt_DiscOnRate.Visible = False
                    If Tlp2.GetPositionFromControl(Lbl_DiscOnRate).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Lbl_DiscOnRate).Row).Height = 0
                    If Tlp2.GetPositionFromControl(Txt_DiscOnRate).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Txt_DiscOnRate).Row).Height = 0
                End If
            End If

            ' Valuation is handled outside the inner block but still inside the branch for a found
            ' settings row, so it runs in the same cases as the sections above it.
            If Valuation_visible = 1 Then
                lbl_Valuation.Visible = True
                Cmb_Valuation.Visible = True
                If Tlp2.GetPositionFromControl(lbl_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(lbl_Valuation).Row).Height = 26
                If Tlp2.GetPositionFromControl(Cmb_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Valuation).Row).Height = 26
            Else
                lbl_Valuation.Visible = False
                Cmb_Valuation.Visible = False
                If Tlp2.GetPositionFromControl(lbl_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(lbl_Valuation).Row).Height = 0
                If Tlp2.GetPositionFromControl(Cmb_Valuation).Row >= 0 Then Tlp2.RowStyles(Tlp2.GetPositionFromControl(Cmb_Valuation).Row).Height = 0
            End If

            ' Origin, brand, customer brand and the two groups each switch an edit-side pair in
            ' Tlp1 and a find-side label, combo and check box in Tlp_Result. Hiding a feature
            ' therefore also removes it as a search filter.
            If Origin_Visible = 1 Then
                Lbl_Origin.Visible = True
                Cmb_Origin.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Origin).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Origin).Row).Height = 26

                Lbl_OriginFind.Visible = True
                Cmb_OriginFind.Visible = True
                Chk_OriginFind.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row).Height = 26
            Else
                Lbl_Origin.Visible = False
                Cmb_Origin.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Origin).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Origin).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Origin).Row).Height = 0

                Lbl_OriginFind.Visible = False
                Cmb_OriginFind.Visible = False
                Chk_OriginFind.Visible = False
                If Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_OriginFind).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_OriginFind).Row).Height = 0
            End If


            If Brand_Visible = 1 Then
                Lbl_Brand.Visible = True
                Cmb_Brand.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Brand).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Brand).Row).Height = 26

                Lbl_BrandFind.Visible = True
                Cmb_BrandFind.Visible = True
                Chk_BrandFind.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row).Height = 26
            Else
                Lbl_Brand.Visible = False
                Cmb_Brand.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Brand).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Brand).Row).Height = 0

                Lbl_BrandFind.Visible = False
                Cmb_BrandFind.Visible = False
                Chk_BrandFind.Visible = False
                If Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_BrandFind).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_BrandFind).Row).Height = 0
            End If


            If BrandCust_Visible = 1 Then
                Lbl_BrandCust.Visible = True
                SlcMultiCombo_Brand.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_BrandCust).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_BrandCust).Row).Height = 26
                If Tlp1.GetPositionFromControl(SlcMultiCombo_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_Brand).Row).Height = 26

                Lbl_BrandCustFind.Visible = True
                SlcMultiCombo_BrandFind.Visible = True
                Chk_BrandCustFind.Visible = True

                If Tlp_Result.GetPositionFromControl(Lbl_BrandCustFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_BrandCustFind).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(SlcMultiCombo_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(SlcMultiCombo_BrandFind).Row).Height = 26
            Else
                Lbl_BrandCust.Visible = False
                SlcMultiCombo_Brand.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_BrandCust).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_BrandCust).Row).Height = 0
                If Tlp1.GetPositionFromControl(SlcMultiCombo_Brand).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(SlcMultiCombo_Brand).Row).Height = 0

                Lbl_BrandCustFind.Visible = False
                SlcMultiCombo_BrandFind.Visible = False
                Chk_BrandCustFind.Visible = False

                If Tlp_Result.GetPositionFromControl(Lbl_BrandCustFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_BrandCustFind).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(SlcMultiCombo_BrandFind).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(SlcMultiCombo_BrandFind).Row).Height = 0
            End If

            If Group1_Visible = 1 Then
                Lbl_Group1.Visible = True
                Cmb_Group1.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group1).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group1).Row).Height = 26

                Lbl_Group1Find.Visible = True
                Cmb_Group1Find.Visible = True
                Chk_Group1Find.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row).Height = 26
            Else
                Lbl_Group1.Visible = False
                Cmb_Group1.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group1).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Group1).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group1).Row).Height = 0

                Lbl_Group1Find.Visible = False
                Cmb_Group1Find.Visible = False
                Chk_Group1Find.Visible = False
                If Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group1Find).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group1Find).Row).Height = 0

            End If
            If Group2_Visible = 1 Then
                Lbl_Group2.Visible = True
                Cmb_Group2.Visible = True
                If Tlp1.GetPositionFromControl(Lbl_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group2).Row).Height = 26
                If Tlp1.GetPositionFromControl(Cmb_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group2).Row).Height = 26

                Lbl_Group2Find.Visible = True
                Cmb_Group2Find.Visible = True
                Chk_Group2Find.Visible = True
                If Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row).Height = 26
                If Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row).Height = 26
            Else
                Lbl_Group2.Visible = False
                Cmb_Group2.Visible = False
                If Tlp1.GetPositionFromControl(Lbl_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Lbl_Group2).Row).Height = 0
                If Tlp1.GetPositionFromControl(Cmb_Group2).Row >= 0 Then Tlp1.RowStyles(Tlp1.GetPositionFromControl(Cmb_Group2).Row).Height = 0

                Lbl_Group2Find.Visible = False
                Cmb_Group2Find.Visible = False
                Chk_Group2Find.Visible = False
                If Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_Group2Find).Row).Height = 0
                If Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row >= 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Cmb_Group2Find).Row).Height = 0
            End If

            ' The retail flag covers four unit price boxes, the Find label and 25 per-size MRP
            ' boxes. The per-size column in Tlp_Sizes is widened to 55 or collapsed to 0.
            If Retail_visible = 1 Then
                Lbl_MRP.Visible = True
                Txt_RetailPrice1.Visible = True
                Txt_RetailPrice2.Visible = True
                Txt_RetailPrice3.Visible = True
                Txt_RetailPrice4.Visible = True

                Lbl_MRPFind.Visible = True
                Txt_SizesMRP1.Visible = True
                Txt_SizesMRP2.Visible = True
                Txt_SizesMRP3.Visible = True
                Txt_SizesMRP4.Visible = True
                Txt_SizesMRP5.Visible = True
                Txt_SizesMRP6.Visible = True
                Txt_SizesMRP7.Visible = True
                Txt_SizesMRP8.Visible = True
                Txt_SizesMRP9.Visible = True
                Txt_SizesMRP10.Visible = True
                Txt_SizesMRP11.Visible = True
                Txt_SizesMRP12.Visible = True
                Txt_SizesMRP13.Visible = True
                Txt_SizesMRP14.Visible = True
                Txt_SizesMRP15.Visible = True
                Txt_SizesMRP16.Visible = True
                Txt_SizesMRP17.Visible = True
                Txt_SizesMRP18.Visible = True
                Txt_SizesMRP19.Visible = True
                Txt_SizesMRP20.Visible = True
                Txt_SizesMRP21.Visible = True
                Txt_SizesMRP22.Visible = True
                Txt_SizesMRP23.Visible = True
                Txt_SizesMRP24.Visible = True
                Txt_SizesMRP25.Visible = True

                ' This guard uses >= 0, so a label placed in column 0 is also resized. Most column
                ' guards below use > 0 and skip column 0.
                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesMRP).Column >= 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesMRP).Column).Width = 55
            Else
                Lbl_MRP.Visible = False
                Txt_RetailPrice1.Visible = False
                Txt_RetailPrice2.Visible = False
                Txt_RetailPrice3.Visible = False
                Txt_RetailPrice4.Visible = False

                Lbl_MRPFind.Visible = False
                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesMRP).Column >= 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesMRP).Column).Width = 0
                Txt_SizesMRP1.Visible = False
                Txt_SizesMRP2.Visible = False
                Txt_SizesMRP3.Visible = False
                Txt_SizesMRP4.Visible = False
                Txt_SizesMRP5.Visible = False
                Txt_SizesMRP6.Visible = False
                Txt_SizesMRP7.Visible = False
                Txt_SizesMRP8.Visible = False
                Txt_SizesMRP9.Visible = False
                Txt_SizesMRP10.Visible = False
                Txt_SizesMRP11.Visible = False
                Txt_SizesMRP12.Visible = False
                Txt_SizesMRP13.Visible = False
                Txt_SizesMRP14.Visible = False
                Txt_SizesMRP15.Visible = False
                Txt_SizesMRP16.Visible = False
                Txt_SizesMRP17.Visible = False
                Txt_SizesMRP18.Visible = False
                Txt_SizesMRP19.Visible = False
                Txt_SizesMRP20.Visible = False
                Txt_SizesMRP21.Visible = False
                Txt_SizesMRP22.Visible = False
                Txt_SizesMRP23.Visible = False
                Txt_SizesMRP24.Visible = False
                Txt_SizesMRP25.Visible = False
            End If

            ' Cost visibility covers the unit cost boxes, their Find counterparts and 25 per-size
            ' cost boxes. The columns in Tlp_Units, Tlp_RateChange and Tlp_Sizes are set to 55 or
            ' 0.
            If Cost_Visible = 1 Then
                Lbl_CostBox.Visible = True
                Txt_CostPrice1.Visible = True
                Txt_CostPrice2.Visible = True
                Txt_CostPrice3.Visible = True
                Txt_CostPrice4.Visible = True
                ' The > 0 guard means that if Lbl_CostBox ever sits in column 0 its width is never
                ' changed, and neither is it when the label is absent, which gives -1.
                If Tlp_Units.GetPositionFromControl(Lbl_CostBox).Column > 0 Then
                    Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_CostBox).Column).Width = 55
                End If

                Lbl_CostBoxFind.Visible = True
                Txt_CostPrice1Find.Visible = True
                Txt_CostPrice2Find.Visible = True
                Txt_CostPrice3Find.Visible = True
                Txt_CostPrice4Find.Visible = True
                If Tlp_RateChange.GetPositionFromControl(Lbl_CostBoxFind).Column > 0 Then
                    Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_CostBoxFind).Column).Width = 55
                End If

                Txt_SizesCostRate1.Visible = True
                Txt_SizesCostRate2.Visible = True
                Txt_SizesCostRate3.Visible = True
                Txt_SizesCostRate4.Visible = True
                Txt_SizesCostRate5.Visible = True
                Txt_SizesCostRate6.Visible = True
                Txt_SizesCostRate7.Visible = True
                Txt_SizesCostRate8.Visible = True
                Txt_SizesCostRate9.Visible = True
                Txt_SizesCostRate10.Visible = True
                Txt_SizesCostRate11.Visible = True
                Txt_SizesCostRate12.Visible = True
                Txt_SizesCostRate13.Visible = True
                Txt_SizesCostRate14.Visible = True
                Txt_SizesCostRate15.Visible = True
                Txt_SizesCostRate16.Visible = True
                Txt_SizesCostRate17.Visible = True
                Txt_SizesCostRate18.Visible = True
                Txt_SizesCostRate19.Visible = True
                Txt_SizesCostRate20.Visible = True
                Txt_SizesCostRate21.Visible = True
                Txt_SizesCostRate22.Visible = True
                Txt_SizesCostRate23.Visible = True
                Txt_SizesCostRate24.Visible = True
                Txt_SizesCostRate25.Visible = True
                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesCostRate).Column > 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesCostRate).Column).Width = 55
            Else
                Lbl_CostBox.Visible = False
                If Tlp_Units.GetPositionFromControl(Lbl_CostBox).Column > 0 Then
                    Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_CostBox).Column).Width = 0
                End If
                Txt_CostPrice1.Visible = False
                Txt_CostPrice2.Visible = False
                Txt_CostPrice3.Visible = False
                Txt_CostPrice4.Visible = False
                Lbl_CostBoxFind.Visible = False
                If Tlp_RateChange.GetPositionFromControl(Lbl_CostBoxFind).Column > 0 Then
                    Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_CostBoxFind).Column).Width = 0
                End If
                Txt_CostPrice1Find.Visible = False
                Txt_CostPrice2Find.Visible = False
                Txt_CostPrice3Find.Visible = False
                Txt_CostPrice4Find.Visible = False
                Txt_SizesCostRate1.Visible = False
                Txt_SizesCostRate2.Visible = False
                Txt_SizesCostRate3.Visible = False
                Txt_SizesCostRate4.Visible = False
                Txt_SizesCostRate5.Visible = False
                Txt_SizesCostRate6.Visible = False
                Txt_SizesCostRate7.Visible = False
                Txt_SizesCostRate8.Visible = False
                Txt_SizesCostRate9.Visible = False
                Txt_SizesCostRate10.Visible = False
                Txt_SizesCostRate11.Visible = False
                Txt_SizesCostRate12.Visible = False
                Txt_SizesCostRate13.Visible = False
                Txt_SizesCostRate14.Visible = False
                Txt_SizesCostRate15.Visible = False
                Txt_SizesCostRate16.Visible = False
                Txt_SizesCostRate17.Visible = False
                Txt_SizesCostRate18.Visible = False
                Txt_SizesCostRate19.Visible = False
                Txt_SizesCostRate20.Visible = False
                Txt_SizesCostRate21.Visible = False
                Txt_SizesCostRate22.Visible = False
                Txt_SizesCostRate23.Visible = False
                Txt_SizesCostRate24.Visible = False
                Txt_SizesCostRate25.Visible = False
                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesCostRate).Column > 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesCostRate).Column).Width = 0
            End If


            ' Profit boxes are toggled through Enabled rather than Visible. When the flag is on
            ' they are first enabled and then passed to Common.LockTextbox, so they stay present
            ' but are not edited the same way as free inputs.
            If ProfitPercent_visible = 1 Then

                Txt_Profit1.Enabled = True : Txt_Profit2.Enabled = True : Txt_Profit3.Enabled = True : Txt_Profit4.Enabled = True
                If Tlp_Units.GetPositionFromControl(Lbl_Profit).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_Profit).Column).Width = 55

                Txt_Profit1Find.Enabled = True : Txt_Profit2Find.Enabled = True : Txt_Profit3Find.Enabled = True : Txt_Profit4Find.Enabled = True
                If Tlp_RateChange.GetPositionFromControl(Lbl_ProfitFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_ProfitFind).Column).Width = 55

                Common.LockTextbox(Txt_Profit1) : Common.LockTextbox(Txt_Profit2) : Common.LockTextbox(Txt_Profit3) : Common.LockTextbox(Txt_Profit4)
                Common.LockTextbox(Txt_Profit1Find) : Common.LockTextbox(Txt_Profit2Find) : Common.LockTextbox(Txt_Profit3Find) : Common.LockTextbox(Txt_Profit4Find)

                Txt_SizesProfitPercent1.Enabled = True
                Txt_SizesProfitPercent2.Enabled = True
                Txt_SizesProfitPercent3.Enabled = True
                Txt_SizesProfitPercent4.Enabled = True
                Txt_SizesProfitPercent5.Enabled = True
                Txt_SizesProfitPercent6.Enabled = True
                Txt_SizesProfitPercent7.Enabled = True
                Txt_SizesProfitPercent8.Enabled = True
                Txt_SizesProfitPercent9.Enabled = True
                Txt_SizesProfitPercent10.Enabled = True
                Txt_SizesProfitPercent11.Enabled = True
                Txt_SizesProfitPercent12.Enabled = True
                Txt_SizesProfitPercent13.Enabled = True
                Txt_SizesProfitPercent14.Enabled = True
                Txt_SizesProfitPercent15.Enabled = True
                Txt_SizesProfitPercent16.Enabled = True
                Txt_SizesProfitPercent17.Enabled = True
                Txt_SizesProfitPercent18.Enabled = True
                Txt_SizesProfitPercent19.Enabled = True
                Txt_SizesProfitPercent20.Enabled = True
                Txt_SizesProfitPercent21.Enabled = True
                Txt_SizesProfitPercent22.Enabled = True
                Txt_SizesProfitPercent23.Enabled = True
                Txt_SizesProfitPercent24.Enabled = True
                Txt_SizesProfitPercent25.Enabled = True

                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesProfitPercent).Column > 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesProfitPercent).Column).Width = 55

            Else
                If Tlp_Units.GetPositionFromControl(Lbl_Profit).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_Profit).Column).Width = 0

                Txt_Profit1.Enabled = False : Txt_Profit2.Enabled = False : Txt_Profit3.Enabled = False : Txt_Profit4.Enabled = False
                If Tlp_RateChange.GetPositionFromControl(Lbl_ProfitFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_ProfitFind).Column).Width = 0

                Txt_Profit1Find.Enabled = False : Txt_Profit2Find.Enabled = False : Txt_Profit3Find.Enabled = False : Txt_Profit4Find.Enabled = False

                Txt_SizesProfitPercent1.Enabled = False
                Txt_SizesProfitPercent2.Enabled = False
                Txt_SizesProfitPercent3.Enabled = False
                Txt_SizesProfitPercent4.Enabled = False
                Txt_SizesProfitPercent5.Enabled = False
                Txt_SizesProfitPercent6.Enabled = False
                Txt_SizesProfitPercent7.Enabled = False
                Txt_SizesProfitPercent8.Enabled = False
                Txt_SizesProfitPercent9.Enabled = False
                Txt_SizesProfitPercent10.Enabled = False
                Txt_SizesProfitPercent11.Enabled = False
                Txt_SizesProfitPercent12.Enabled = False
                Txt_SizesProfitPercent13.Enabled = False
                Txt_SizesProfitPercent14.Enabled = False
                Txt_SizesProfitPercent15.Enabled = False
                Txt_SizesProfitPercent16.Enabled = False
                Txt_SizesProfitPercent17.Enabled = False
                Txt_SizesProfitPercent18.Enabled = False
                Txt_SizesProfitPercent19.Enabled = False
                Txt_SizesProfitPercent20.Enabled = False
                Txt_SizesProfitPercent21.Enabled = False
                Txt_SizesProfitPercent22.Enabled = False
                Txt_SizesProfitPercent23.Enabled = False
                Txt_SizesProfitPercent24.Enabled = False
                Txt_SizesProfitPercent25.Enabled = False

                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesProfitPercent).Column > 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesProfitPercent).Column).Width = 0

            End If

            ' Only visibility changes for the kg ratio. No table column is resized, so the space
            ' it takes stays in the layout when hidden.
            If KgRatio_Visible = 1 Then
                Lbl_KgRatio.Visible = True
                Txt_KgRatio1.Visible = True
            Else
                Lbl_KgRatio.Visible = False
                Txt_KgRatio1.Visible = False
            End If

            ' Weight_Caption is applied to the gross-weight label only when the feature is shown.
            ' The Find weight boxes follow the same flag, with Lbl_WeightFind's column in
            ' Tlp_RateChange set to 55 or 0.
            If Weight_Visible = 1 Then
                Lbl_WeightGross.Visible = True
                Txt_WeightGross1.Visible = True
                Txt_WeightGross2.Visible = True
                Txt_WeightGross3.Visible = True
                Txt_WeightGross4.Visible = True
                If Tlp_Units.GetPositionFromControl(Lbl_WeightGross).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_WeightGross).Column).Width = 55

                Txt_Weight1Find.Visible = True
                Txt_Weight2Find.Visible = True
                Txt_Weight3Find.Visible = True
                Txt_Weight4Find.Visible = True
                If Tlp_RateChange.GetPositionFromControl(Lbl_WeightFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_WeightFind).Column).Width = 55

                Lbl_WeightGross.Text = Weight_Caption
            Else
                If Tlp_Units.GetPositionFromControl(Lbl_WeightGross).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_WeightGross).Column).Width = 0
                Txt_WeightGross1.Visible = False
                Txt_WeightGross2.Visible = False
                Txt_WeightGross3.Visible = False
                Txt_WeightGross4.Visible = False
                Lbl_WeightGross.Visible = False
                If Tlp_RateChange.GetPositionFromControl(Lbl_WeightFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_WeightFind).Column).Width = 0

                Txt_Weight1Find.Visible = False
                Txt_Weight2Find.Visible = False
                Txt_Weight3Find.Visible = False
                Txt_Weight4Find.Visible = False
            End If

            ' Showing net and tare weights also passes the four gross-weight boxes to
            ' Common.LockTextbox. The gross figure then sits beside net and tare instead of being
            ' a free entry. When the flag is off, the gross boxes are not passed there by this
            ' routine.
            If WeightTareNet_Visible = 1 Then
                Lbl_WeightNet.Visible = True
                Txt_WeightNet1.Visible = True
                Txt_WeightNet2.Visible = True
                Txt_WeightNet3.Visible = True
                Txt_WeightNet4.Visible = True
                If Tlp_Units.GetPositionFromControl(Lbl_WeightNet).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_WeightNet).Column).Width = 55


                Lbl_WeightTare.Visible = True
                Txt_WeightTare1.Visible = True
                Txt_WeightTare2.Visible = True
                Txt_WeightTare3.Visible = True
                Txt_WeightTare4.Visible = True
                If Tlp_Units.GetPositionFromControl(Lbl_WeightTare).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_WeightTare).Column).Width = 55

                Common.LockTextbox(Txt_WeightGross1)
                Common.LockTextbox(Txt_WeightGross2)
                Common.LockTextbox(Txt_WeightGross3)
                Common.LockTextbox(Txt_WeightGross4)

            Else
                Lbl_WeightNet.Visible = False
                Txt_WeightNet1.Visible = False
                Txt_WeightNet2.Visible = False
                Txt_WeightNet3.Visible = False
                Txt_WeightNet4.Visible = False
                If Tlp_Units.GetPositionFromControl(Lbl_WeightNet).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_WeightNet).Column).Width = 0

                Lbl_WeightTare.Visible = False
                Txt_WeightTare1.Visible = False
                Txt_WeightTare2.Visible = False
                Txt_WeightTare3.Visible = False
                Txt_WeightTare4.Visible = False
                If Tlp_Units.GetPositionFromControl(Lbl_WeightTare).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_WeightTare).Column).Width = 0
            End If

            If ReorderQty_Visible = 1 Then
                Txt_ReOrderQty1.Enabled = True : Txt_ReOrderQty2.Enabled = True : Txt_ReOrderQty3.Enabled = True : Txt_ReOrderQty4.Enabled = True

                ' The reorder column gets width 65 rather than the 55 used for the other unit
                ' columns.
                If Tlp_Units.GetPositionFromControl(Lbl_ReOrderQty).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_ReOrderQty).Column).Width = 65
            Else
                If Tlp_Units.GetPositionFromControl(Lbl_ReOrderQty).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_ReOrderQty).Column).Width = 0

                Txt_ReOrderQty1.Enabled = False : Txt_ReOrderQty2.Enabled = False : Txt_ReOrderQty3.Enabled = False : Txt_ReOrderQty4.Enabled = False
            End If

            If Packing_Visible = 1 Then
                Txt_Packing1.Enabled = True : Txt_Packing2.Enabled = True : Txt_Packing3.Enabled = True : Txt_Packing4.Enabled = True
                If Tlp_Units.GetPositionFromControl(Lbl_Packing).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_Packing).Column).Width = 55

                Txt_Packing1Find.Enabled = True : Txt_Packing2Find.Enabled = True : Txt_Packing3Find.Enabled = True : Txt_Packing4Find.Enabled = True
                If Tlp_RateChange.GetPositionFromControl(Lbl_PackingFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_PackingFind).Column).Width = 55
            Else
                If Tlp_Units.GetPositionFromControl(Lbl_Packing).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_Packing).Column).Width = 0

                Txt_Packing1.Enabled = False : Txt_Packing2.Enabled = False : Txt_Packing3.Enabled = False : Txt_Packing4.Enabled = False
                If Tlp_RateChange.GetPositionFromControl(Lbl_PackingFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_PackingFind).Column).Width = 0

                Txt_Packing1Find.Enabled = False : Txt_Packing2Find.Enabled = False : Txt_Packing3Find.Enabled = False : Txt_Packing4Find.Enabled = False
            End If

            ' The max-price boxes are shown when the flag is on, while Lbl_MaxSelling is only
            ' touched in the hidden branch. Its shown state otherwise comes from the designer or
            ' an earlier call.
            If MaxSelling_Visible = 1 Then
                Txt_MaxPrice1.Visible = True : Txt_MaxPrice2.Visible = True : Txt_MaxPrice3.Visible = True : Txt_MaxPrice4.Visible = True
                If Tlp_Units.GetPositionFromControl(Lbl_MaxSelling).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_MaxSelling).Column).Width = 55
            Else
                Lbl_MaxSelling.Visible = False
                Txt_MaxPrice1.Visible = False : Txt_MaxPrice2.Visible = False : Txt_MaxPrice3.Visible = False : Txt_MaxPrice4.Visible = False
                If Tlp_Units.GetPositionFromControl(Lbl_MaxSelling).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_MaxSelling).Column).Width = 0
            End If

            ' The min-price flag covers the unit boxes, their Find counterparts and 25 per-size
            ' min-rate boxes, with matching columns in Tlp_Units, Tlp_RateChange and Tlp_Sizes.
            If MinSelling_Visible = 1 Then
                Txt_MinPrice1.Visible = True : Txt_MinPrice2.Visible = True : Txt_MinPrice3.Visible = True : Txt_MinPrice4.Visible = True
                If Tlp_Units.GetPositionFromControl(Lbl_MinSelling).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_MinSelling).Column).Width = 55

                Txt_MinPrice1Find.Visible = True : Txt_MinPrice2Find.Visible = True : Txt_MinPrice3Find.Visible = True : Txt_MinPrice4Find.Visible = True
                If Tlp_RateChange.GetPositionFromControl(Lbl_MinSellingFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_MinSellingFind).Column).Width = 55

                Txt_SizesMinRate1.Visible = True
                Txt_SizesMinRate2.Visible = True
                Txt_SizesMinRate3.Visible = True
                Txt_SizesMinRate4.Visible = True
                Txt_SizesMinRate5.Visible = True
                Txt_SizesMinRate6.Visible = True
                Txt_SizesMinRate7.Visible = True
                Txt_SizesMinRate8.Visible = True
                Txt_SizesMinRate9.Visible = True
                Txt_SizesMinRate10.Visible = True
                Txt_SizesMinRate11.Visible = True
                Txt_SizesMinRate12.Visible = True
                Txt_SizesMinRate13.Visible = True
                Txt_SizesMinRate14.Visible = True
                Txt_SizesMinRate15.Visible = True
                Txt_SizesMinRate16.Visible = True
                Txt_SizesMinRate17.Visible = True
                Txt_SizesMinRate18.Visible = True
                Txt_SizesMinRate19.Visible = True
                Txt_SizesMinRate20.Visible = True
                Txt_SizesMinRate21.Visible = True
                Txt_SizesMinRate22.Visible = True
                Txt_SizesMinRate23.Visible = True
                Txt_SizesMinRate24.Visible = True
                Txt_SizesMinRate25.Visible = True
                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesMinRate).Column > 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesMinRate).Column).Width = 55
            Else
                Lbl_MinSelling.Visible = False
                Txt_MinPrice1.Visible = False : Txt_MinPrice2.Visible = False : Txt_MinPrice3.Visible = False : Txt_MinPrice4.Visible = False
                If Tlp_Units.GetPositionFromControl(Lbl_MinSelling).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_MinSelling).Column).Width = 0

                Lbl_MinSellingFind.Visible = False
                Txt_MinPrice1Find.Visible = False : Txt_MinPrice2Find.Visible = False : Txt_MinPrice3Find.Visible = False : Txt_MinPrice4Find.Visible = False
                If Tlp_RateChange.GetPositionFromControl(Lbl_MinSellingFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_MinSellingFind).Column).Width = 0

                Txt_SizesMinRate1.Visible = False
                Txt_SizesMinRate2.Visible = False
                Txt_SizesMinRate3.Visible = False
                Txt_SizesMinRate4.Visible = False
                Txt_SizesMinRate5.Visible = False
                Txt_SizesMinRate6.Visible = False
                Txt_SizesMinRate7.Visible = False
                Txt_SizesMinRate8.Visible = False
                Txt_SizesMinRate9.Visible = False
                Txt_SizesMinRate10.Visible = False
                Txt_SizesMinRate11.Visible = False
                Txt_SizesMinRate12.Visible = False
                Txt_SizesMinRate13.Visible = False
                Txt_SizesMinRate14.Visible = False
                Txt_SizesMinRate15.Visible = False
                Txt_SizesMinRate16.Visible = False
                Txt_SizesMinRate17.Visible = False
                Txt_SizesMinRate18.Visible = False
                Txt_SizesMinRate19.Visible = False
                Txt_SizesMinRate20.Visible = False
                Txt_SizesMinRate21.Visible = False
                Txt_SizesMinRate22.Visible = False
                Txt_SizesMinRate23.Visible = False
                Txt_SizesMinRate24.Visible = False
                Txt_SizesMinRate25.Visible = False

                If Tlp_Sizes.GetPositionFromControl(Lbl_SizesMinRate).Column > 0 Then Tlp_Sizes.ColumnStyles(Tlp_Sizes.GetPositionFromControl(Lbl_SizesMinRate).Column).Width = 0

            End If

            ' Only Cost_Editable = 0 is handled. Every unit, Find and per-size cost box is then
            ' passed to Common.LockTextbox. A nonzero value leaves these boxes as they already
            ' are.
            If Cost_Editable = 0 Then
                Common.LockTextbox(Txt_CostPrice1) : Common.LockTextbox(Txt_CostPrice2) : Common.LockTextbox(Txt_CostPrice3) : Common.LockTextbox(Txt_CostPrice4)
                Common.LockTextbox(Txt_CostPrice1Find) : Common.LockTextbox(Txt_CostPrice2Find) : Common.LockTextbox(Txt_CostPrice3Find) : Common.LockTextbox(Txt_CostPrice4Find)

                Common.LockTextbox(Txt_SizesCostRate1)
                Common.LockTextbox(Txt_SizesCostRate2)
                Common.LockTextbox(Txt_SizesCostRate3)
                Common.LockTextbox(Txt_SizesCostRate4)
                Common.LockTextbox(Txt_SizesCostRate5)
                Common.LockTextbox(Txt_SizesCostRate6)
                Common.LockTextbox(Txt_SizesCostRate7)
                Common.LockTextbox(Txt_SizesCostRate8)
                Common.LockTextbox(Txt_SizesCostRate9)
                Common.LockTextbox(Txt_SizesCostRate10)
                Common.LockTextbox(Txt_SizesCostRate11)
                Common.LockTextbox(Txt_SizesCostRate12)
                Common.LockTextbox(Txt_SizesCostRate13)
                Common.LockTextbox(Txt_SizesCostRate14)
                Common.LockTextbox(Txt_SizesCostRate15)
                Common.LockTextbox(Txt_SizesCostRate16)
                Common.LockTextbox(Txt_SizesCostRate17)
                Common.LockTextbox(Txt_SizesCostRate18)
                Common.LockTextbox(Txt_SizesCostRate19)
                Common.LockTextbox(Txt_SizesCostRate20)
                Common.LockTextbox(Txt_SizesCostRate21)
                Common.LockTextbox(Txt_SizesCostRate22)
                Common.LockTextbox(Txt_SizesCostRate23)
                Common.LockTextbox(Txt_SizesCostRate24)
                Common.LockTextbox(Txt_SizesCostRate25)
            End If

            ' Units 2 to 4 and the Find unit-level row are shown at height 26 or collapsed to 0.
            ' Row 0 is excluded by the > 0 guard, so unit 1 keeps its row either way.
            If Unit_Visible = 1 Then

                If Tlp_Units.GetPositionFromControl(Lbl_Unit2).Row > 0 Then Tlp_Units.RowStyles(Tlp_Units.GetPositionFromControl(Lbl_Unit2).Row).Height = 26
                If Tlp_Units.GetPositionFromControl(Lbl_Unit3).Row > 0 Then Tlp_Units.RowStyles(Tlp_Units.GetPositionFromControl(Lbl_Unit3).Row).Height = 26
                If Tlp_Units.GetPositionFromControl(Lbl_Unit4).Row > 0 Then Tlp_Units.RowStyles(Tlp_Units.GetPositionFromControl(Lbl_Unit4).Row).Height = 26

                If Tlp_Result.GetPositionFromControl(Lbl_UnitLevel).Row > 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_UnitLevel).Row).Height = 26
            Else
                If Tlp_Units.GetPositionFromControl(Lbl_Unit2).Row > 0 Then Tlp_Units.RowStyles(Tlp_Units.GetPositionFromControl(Lbl_Unit2).Row).Height = 0
                If Tlp_Units.GetPositionFromControl(Lbl_Unit3).Row > 0 Then Tlp_Units.RowStyles(Tlp_Units.GetPositionFromControl(Lbl_Unit3).Row).Height = 0
                If Tlp_Units.GetPositionFromControl(Lbl_Unit4).Row > 0 Then Tlp_Units.RowStyles(Tlp_Units.GetPositionFromControl(Lbl_Unit4).Row).Height = 0

                If Tlp_Result.GetPositionFromControl(Lbl_UnitLevel).Row > 0 Then Tlp_Result.RowStyles(Tlp_Result.GetPositionFromControl(Lbl_UnitLevel).Row).Height = 0
            End If

            ' Currency covers the combo for the first unit, the boxes for units 2 to 4, and the
            ' same set on the Find side. The two columns are sized 55 or 0.
            If Currency_Visible = 1 Then
                Lbl_Currency.Visible = True
                Cmb_Curr.Visible = True
                Txt_Curr2.Visible = True
                Txt_Curr3.Visible = True
                Txt_Curr4.Visible = True

                If Tlp_Units.GetPositionFromControl(Lbl_Currency).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_Currency).Column).Width = 55

                Lbl_CurrencyFind.Visible = True
                Cmb_CurrFind.Visible = True
                Txt_Curr2Find.Visible = True
                Txt_Curr3Find.Visible = True
                Txt_Curr4Find.Visible = True
                If Tlp_RateChange.GetPositionFromControl(Lbl_CurrencyFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_CurrencyFind).Column).Width = 55

            Else
                If Tlp_Units.GetPositionFromControl(Lbl_Currency).Column > 0 Then Tlp_Units.ColumnStyles(Tlp_Units.GetPositionFromControl(Lbl_Currency).Column).Width = 0

                Lbl_Currency.Visible = False
                Cmb_Curr.Visible = False
                Txt_Curr2.Visible = False
                Txt_Curr3.Visible = False
                Txt_Curr4.Visible = False

                If Tlp_RateChange.GetPositionFromControl(Lbl_CurrencyFind).Column > 0 Then Tlp_RateChange.ColumnStyles(Tlp_RateChange.GetPositionFromControl(Lbl_CurrencyFind).Column).Width = 0

                Lbl_CurrencyFind.Visible = False
                Cmb_CurrFind.Visible = False
                Txt_Curr2Find.Visible = False
                Txt_Curr3Find.Visible = False
                Txt_Curr4Find.Visible = False
            End If

            ' The history flag alone decides whether the stock-ledger grid shows. The label's text
            ' and visibility set here are provisional, because the next two blocks overwrite them.
            If ItemHistory_Visible = 1 Then
                Lbl_ItemHistory.Visible = True : Grd_ItemStockLedger.Visible = True
                Lbl_ItemHistory.Text = "Item History"
            Else
                Lbl_ItemHistory.Visible = False : Grd_ItemStockLedger.Visible = False
            End If

            If ItemBalance_Visible = 1 Then
                Lbl_ItemHistory.Visible = True
                Lbl_ItemHistory.Text = "Item Stock"
            Else
                Lbl_ItemHistory.Visible = False
            End If

            ' This block decides the label's final state. Both flags on gives "History && Stock",
            ' one flag gives the text from its own block above, and neither hides the label and
            ' the show button and disposes Tab_mainStatus. For example, with only the balance flag
            ' on, the grid is hidden and the label reads "Item Stock".
            If ItemHistory_Visible = 1 And ItemBalance_Visible = 1 Then
                ' The doubled ampersand keeps the label from treating & as a mnemonic prefix, so
                ' the label displays a single &.
                Lbl_ItemHistory.Text = "History && Stock"
                Lbl_ItemHistory.Visible = True
            ElseIf ItemHistory_Visible = 1 Or ItemBalance_Visible = 1 Then
                Lbl_ItemHistory.Visible = True
            Else
                Lbl_ItemHistory.Visible = False
                Cmd_ShowItemHistory.Visible = False
                Tab_mainStatus.Dispose()
            End If

            Txt_ItemsBalQtyCPL.Visible = IIf(ItemBalanceCPL_Visible = 1, True, False)

            ' Blank_All runs after every visibility and grid change and before the startup tab is
            ' chosen.
            Blank_All()
            ' The first page whose caption equals StartupTab_Name exactly, with case and spaces
            ' counted, becomes selected. With no match, for example because that tab was disposed
            ' above, the selection stays where it was.
            For i = 0 To Tab_Main.TabCount - 1
                If Tab_Main.TabPages(i).Text = StartupTab_Name Then
                    Tab_Main.SelectedTab = Tab_Main.TabPages(i)
                    Exit For
                End If
            Next
            ' The field panels are stacked vertically, using heights that already reflect the
            ' collapsed rows. For example, Tlp0 at top 10 and 100 high puts Tlp1 at 115. Tlp_Units
            ' and Tlp_Sizes are both placed 25 below Tlp2 at the same left edge, so they share one
            ' position.
            Tlp1.Top = Tlp0.Top + Tlp0.Height + 5
            Tlp1.Left = Tlp0.Left
            Tlp2.Top = Tlp1.Top + Tlp1.Height + 5
            Tlp2.Left = Tlp1.Left
            Tlp_Units.Top = Tlp2.Top + Tlp2.Height + 25
            Tlp_Units.Left = Tlp1.Left
            Tlp_Sizes.Top = Tlp2.Top + Tlp2.Height + 25
            Tlp_Sizes.Left = Tlp1.Left
            ' The cursor is set back to the arrow only at the very end of the successful path. The
            ' early exits and the branch with no settings row leave the cursor unchanged.
            Cursor.Current = Cursors.Arrow
        End If
    End Sub

End Class
