' Setup_VoucherType shapes the customer screen around settings stored per company, fiscal year and
' voucher type in MySQL tables, with the voucher type id taken from Me.Tag. It first checks the
' logged-in user's Setup and Options rights and removes the tabs that user lacks. It then fills a
' setup grid that pairs each column of vouchertype_cust with its stored value, copies that
' settings row into form fields, and reads an item settings row through one of those fields. The
' fields then set visibility, captions and table-row heights on the edit, find and tab controls,
' and decide how the price list, subscription, family, opening balance, job parameter and discount
' grids are built. The order is fixed: the item lookup needs the settings loop, and the startup
' tab search must follow the tab removals and disposals.
Imports System.IO
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Xml.Serialization
Imports System.Web.Script.Serialization

Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads everything from form state: Me.Tag, the company and fiscal year
    ''' combo selections, the login text box on Connect_to_Application, and conn. conn must already
    ''' be open, because ExecuteScalar, unlike a data adapter's Fill, does not open a closed
    ''' connection. The method can run more than once, and its grids are rebuilt each time. Nothing
    ''' here adds a tab back, so a page removed with TabPages.Remove or disposed on one call stays
    ''' gone on later calls, whatever the settings say then.
    ''' </summary>
    Private Sub Setup_VoucherType()

        ' Company and fiscal year ids are joined into SQL text all through this method, so both
        ' must be numeric before any query runs. On return, tabs, grids and captions stay exactly
        ' as they were, and the cursor is not reset.
        If Not IsNumeric(Tb_CmbCompany.SelectedValue) Or Not IsNumeric(Tb_CmbFiscalYear.SelectedValue) Then
            Return
        End If


        ' One command variable serves both rights checks. It is replaced with a new MySqlCommand
        ' before the Options query, so the second query starts with its own empty parameter
        ' collection and cannot see the first one's @user_name.
        Dim cmd3 As MySqlCommand
        ' Me.Tag holds the voucher type id of this screen. It is joined straight into the SQL
        ' text, while the user name goes in as a parameter.
        cmd3 = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", conn)
        ' The user is matched by the text in Txt_Id on the Connect_to_Application form at the
        ' moment of the call. If no users row has that name, the subquery yields NULL,
        ' rights.user_id = NULL matches nothing, ExecuteScalar returns Nothing, and the tab is
        ' removed as if the right were missing.
        cmd3.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        ' ExecuteScalar returns Nothing when no rights row matches, and CInt(Nothing) gives 0. A
        ' missing right and a right_id of 0 therefore both remove the Setup tab. The ifnull covers
        ' a row whose right_id is null.
        If CInt(cmd3.ExecuteScalar) = 0 Then
            ' TabPages.Remove only detaches Tab_Setup, so the page and its Grd_Setup stay alive
            ' but unseen. The Else branch that fills the grid is skipped, so Grd_Setup keeps
            ' whatever columns and rows an earlier call gave it.
            Tab_Main.TabPages.Remove(Tab_Setup)
        Else
            ' Only the first row of this result's first table is read below. If several settings
            ' rows match, this grid therefore shows the first row's values, while the settings
            ' loop further down keeps the last row's.
            Dim dsSetupTrans As DataSet = MyDataSet("select * from vouchertype_cust where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & Me.Tag, "vouchertype_trans")

            ' Resetting ColumnCount to 0 also drops all rows, so a repeat call rebuilds the grid
            ' instead of adding to it.
            Grd_Setup.ColumnCount = 0
            ' The grid gets two columns in this order, name then value. The Rows.Add call in the
            ' loop passes its two values in the same order, so changing the column order here
            ' means changing that call as well.
            CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
            CreateTextBoxCol(Grd_Setup, "Value", True, 0)

            Dim ds As DataSet
            ' DESCRIBE gives one row per column of vouchertype_cust, with the column name in
            ' "Field". The setup grid thus lists every column of the table, paired with its value
            ' from the first matching settings row, or an empty string when there is none.
            ds = MyDataSet("DESCRIBE  vouchertype_cust", "vouchertype_cust")
            ' Example: if vouchertype_cust has 120 columns, DESCRIBE returns 120 rows and the grid
            ' gets 120 rows, each holding a column name and that column's stored value. Adding a
            ' column to the table therefore adds a grid row with no code change here.
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                Dim row As DataRow = ds.Tables(0).Rows(i)
                Dim value As String = ""
                If dsSetupTrans.Tables(0).Rows.Count > 0 Then
                    ' The column is found by the text in Field. That text comes from DESCRIBE on
                    ' the same table that the SELECT * above read, so every name exists in the
                    ' settings row. The value is converted to String on assignment.
                    value = dsSetupTrans.Tables(0).Rows(0).Item(row("Field"))
                End If
                Grd_Setup.Rows.Add(row("Field"), value)
                row = Nothing
            Next i

            ' Layout and styling are applied after all rows are in: light gray alternating rows,
            ' bottom-centred headers and no row-header column.
            Set_GridColumnAutoSizeMode(Grd_Setup)
            Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd_Setup.RowHeadersVisible = False
        End If

        ' Same rights check as above, for the Options access type; a missing right removes the
        ' Options tab.
        cmd3 = New MySqlCommand("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name=@user_name) ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Options'))", conn)
        cmd3.Parameters.AddWithValue("@user_name", Connect_to_Application.Txt_Id.Text)

        If CInt(cmd3.ExecuteScalar) = 0 Then
            ' Unlike the Setup branch, holding the Options right sets nothing up here. The
            ' settings fields and the controls they drive are loaded below whether or not the
            ' Options tab survives.
            Tab_Main.TabPages.Remove(Tab_Options)
        End If

        ' The zone filter is cleared before the zone controls are shown or hidden.
        Chk_ZoneFind.Checked = False

        ' This uses the same filter as dsSetupTrans above, with the conditions in a different
        ' order. It goes through its own MySqlDataAdapter on conn rather than through MyDataSet.
        Dim cmd As MySqlCommand
        ' The settings row is read again here, in full, to fill the form's option fields.
        cmd = New MySqlCommand("select * from vouchertype_cust where vouchertype_id=" & Me.Tag & "  and company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue, conn)

        Dim ds2 As New DataSet()
        Dim da2 As New MySqlDataAdapter()

        da2.SelectCommand = cmd
        ' Fill opens conn if it is closed and closes it again afterwards, and it leaves an already
        ' open connection open. The loop below reads the filled table through Tables(0), not by
        ' the name given here.
        da2.Fill(ds2, "vouchertype_cust")

        ' Every setting is copied from the row into form fields. When several rows match, the last
        ' row's values win. When none match, the fields keep whatever values they held before this
        ' call, and the later branch hides the main tab and toolbars.
        For i As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            Dim row As DataRow = ds2.Tables(0).Rows(i)

            ' Each assignment takes a column by name, so every name listed here must exist in
            ' vouchertype_cust. A missing column makes the DataRow indexer throw an
            ' ArgumentException, and nothing after that point in the method runs. Values arrive as
            ' Object and are converted to each field's declared type on assignment, which relies
            ' on Option Strict being Off.
            vouchertype_id = row("vouchertype_id")
            PriceList_Visible = row("PriceList_Visible")
            PriceListItemVoucherType_Id = row("PriceListItemVoucherType_Id")
            PartyHistory_Visible = row("PartyHistory_Visible")
            PartyBalance_Visible = row("PartyBalance_Visible")
            ZoneVoucherType_Id = row("ZoneVoucherType_Id")
            BuildingVoucherType_Id = row("BuildingVoucherType_Id")
            ' This caption is written straight onto Lbl_Building inside the loop. The other
            ' captions are kept in fields and copied onto their labels later, in the branch that
            ' runs when a settings row exists.
            Lbl_Building.Text = row("Building_Caption")
            CustTypeVouchertype_Id = row("CustTypeVouchertype_Id")
            AutoCreateCoa_Enabled = row("AutoCreateCoa_Enabled")
            Coa_VouchertypeId = row("Coa_VouchertypeId")
            LedgerAccHead_CoaId = row("LedgerAccHead_CoaId")
            CreateCOAzone_Enabled = row("CreateCOAzone_Enabled")
            Zone_Caption = row("Zone_Caption")
            Category_Caption = row("Category_Caption")

            ' From here the row supplies more visibility flags, captions and linked voucher type
            ' ids. The flags are later compared with 1 and, in some blocks, with 0, so what a
            ' stored value like 2 does depends on which kind of test its block uses.
            CurrencyVoucherType_Id = row("CurrencyVoucherType_Id")
            PrintType_Id = row("PrintType_Id")
            Cell_Visible = row("Cell_Visible")
            Phone_Visible = row("Phone_Visible")
            Fax_Visible = row("Fax_Visible")
            Email_Visible = row("Email_Visible")
            AutoRefreshAfterDataManipulation = row("AutoRefreshAfterDataManipulation")
            Subscription_visible = row("Subscription_visible")
            Subscription_VoucherTypeId = row("Subscription_VoucherTypeId")
            NTN_Visible = row("NTN_Visible")
            STN_Visible = row("STN_Visible")
            LicNumber_Visible = row("LicNumber_Visible")
            LicExpiry_Visible = row("LicExpiry_Visible")
            ' The loop at the end of the method compares this name with the tab captions to pick
            ' the page selected on open.
            StartupTab_Name = row("StartupTab_Name")
            ShowResult_Auto = row("ShowResult_Auto")
            Folio_Visible = row("Folio_Visible")
            FolioType_Id = row("FolioType_Id")
            DisplayNumber_Visible = row("DisplayNumber_Visible")
            DisplayNumberType_Id = row("DisplayNumberType_Id")
            ContactPerson_Visible = row("ContactPerson_Visible")
            ClipBoard_Enabled = row("ClipBoard_Enabled")
            NTN_Caption = row("NTN_Caption")
            STN_Caption = row("STN_Caption")
            CustId_Caption = row("CustId_Caption")
            Address2_Caption = row("Address2_Caption")
            LicienceNo_Caption = row("LicienceNo_Caption")
            LicienceExpiry_Caption = row("LicienceExpiry_Caption")
            Address_Caption = row("Address_Caption")
            Fax_Caption = row("Fax_Caption")
            Cell_Caption = row("Cell_Caption")
            Phone_Caption = row("Phone_Caption")
            Email_Caption = row("Email_Caption")
            Address2_Visible = row("Address2_Visible")
            FamilyMembers_Visible = row("FamilyMembers_Visible")
            Nominee_Visible = row("Nominee_Visible")
            CreditLimit_Visible = row("CreditLimit_Visible")
            CreditLimit_Debit = row("CreditLimit_Debit")
            Zone_Visible = row("Zone_Visible")
            PrevBalanceInTrans_Visible = row("PrevBalanceInTrans_Visible")
            ' These four flags, together with ApplyShipmentChargesSelected_Visible read further
            ' down, decide which bulk action buttons appear on the toolbar.
            smsSelected_visible = row("smsSelected_visible")
            deleteSelected_visible = row("deleteSelected_visible")
            activateSelected_visible = row("activateSelected_visible")
            deactivateSelected_visible = row("deactivateSelected_visible")
            ' The head customer flag shows or hides the Cmb_HeadCustId pair, and its caption is
            ' copied onto Lbl_HeadCustId later.
            HeadCustVouchertype_Visible = row("HeadCustVouchertype_Visible")
            HeadCustVouchertype_Id = row("HeadCustVouchertype_Id")
            HeadCustVouchertype_Caption = row("HeadCustVouchertype_Caption")
            Category_visible = row("Category_visible")
            LedgerAcc_Visible = row("LedgerAcc_Visible")
            Address_Visible = row("Address_Visible")
            LetterHead_visible = row("LetterHead_visible")
            IsItDefault_visible = row("IsItDefault_visible")
            ReSaleNumber_Visible = row("ReSaleNumber_Visible")
            ref_visible = row("ref_visible")
            ref_caption = row("ref_caption")
            freightTerm_visible = row("freightTerm_visible")
            freightTerm_Caption = row("freightTerm_Caption")
            LeadDays_visible = row("LeadDays_visible")
            LeadDays_caption = row("LeadDays_caption")
            OurAccountNumber_Caption = row("OurAccountNumber_Caption")
            OurAccountNumber_visible = row("OurAccountNumber_visible")
            DeliveryDays_Visible = row("DeliveryDays_Visible")
            DeliveryDays_Caption = row("DeliveryDays_Caption")
            fileattachment_visible = row("fileattachment_visible")
            ItemHead_Visible = row("ItemHead_Visible")
            ItemHead_Caption = row("ItemHead_Caption")
            OpeningBal_Visible = row("OpeningBal_Visible")
            ' rep_visible decides whether the Rep. column of the opening balance grid is shown.
            ' That grid is built even when no settings row exists, and in that case it uses the
            ' value from an earlier call.
            rep_visible = row("rep_visible")
            RepVoucherType_Id = row("RepVoucherType_Id")
            ftpServer_address = row("ftpServer_address")
            PriceGroup_Visible = row("PriceGroup_Visible")
            PriceGroupVoucherType_Id = row("PriceGroupVoucherType_Id")
            PercentToAdd_Visible = row("PercentToAdd_Visible")
            DeliveryRoute_Visible = row("DeliveryRoute_Visible")
            DeliveryRoute_VouchertypeId = row("DeliveryRoute_VouchertypeId")
            DeliveryRoute_Caption = row("DeliveryRoute_Caption")
            FinancialEntries = row("FinancialEntries")
            sellingallowance_VouchertypeId = row("sellingallowance_VouchertypeId")
            Job_Visible = row("Job_Visible")
            Job_Prefix = row("Job_Prefix")
            JobParameters_VoucherTypeId = row("JobParameters_VoucherTypeId")
            ' Discounts_Visible is tested twice. The first test, inside the settings-row branch,
            ' disposes Tab_Discounts when the flag is 0. The second, after that branch, builds
            ' Grd_Discounts only when the flag is 1.
            Discounts_Visible = row("Discounts_Visible")
            ' Brand_VoucherTypeId filters the customer_type rows that pre-fill the discount grid
            ' at the end of the method.
            Brand_VoucherTypeId = row("Brand_VoucherTypeId")
            PrintHeader_Visible = row("PrintHeader_Visible")
            OrderBy = row("OrderBy")
            ' The sub-list flag is tested with = 0, so any other stored value shows Tlp_SubList.
            SubListOptions_Visible = row("SubListOptions_Visible")
            folio_caption = row("folio_caption")
            Nominee_Caption = row("Nominee_Caption")
            Urdu_Visible = row("Urdu_Visible")
            SecondName_Visible = row("SecondName_Visible")
            Salutation_Visible = row("Salutation_Visible")
            DOB_Visible = row("DOB_Visible")
            Gender_Visible = row("Gender_Visible")
            Gender_VouchertypeId = row("Gender_VouchertypeId")
            CopyCustIdOnSave_Enabled = row("CopyCustIdOnSave_Enabled")

            ' The party flags drive label and input pairs in Tlp_OtherDetail. The exception is
            ' business category, whose pair sits in Tlp_2.
            PartyCompany_Visible = row("PartyCompany_Visible")
            PartyType_Visible = row("PartyType_Visible")
            PartyZone_Visible = row("PartyZone_Visible")
            PartyArea_Visible = row("PartyArea_Visible")
            PartyTerritory_Visible = row("PartyTerritory_Visible")
            PartyTerritorySub_Visible = row("PartyTerritorySub_Visible")
            PartyRoute_Visible = row("PartyRoute_Visible")
            PartyBelt_Visible = row("PartyBelt_Visible")
            PartyFiler_Visible = row("PartyFiler_Visible")
            PartyNatureOfBusiness_Visible = row("PartyNatureOfBusiness_Visible")
            PartyCreditDays_Visible = row("PartyCreditDays_Visible")
            PartyReDistAllowance_Visible = row("PartyReDistAllowance_Visible")
            PartyLeakageAllowance_Visible = row("PartyLeakageAllowance_Visible")
            PartyUnloadingAllowance_Visible = row("PartyUnloadingAllowance_Visible")
            PartyBusinessCategory_Visible = row("PartyBusinessCategory_Visible")

            ' ShipmentCharges_Visible only toggles Panel_ShipmentCharges. The bulk action for
            ' shipment charges has its own flag, read a few lines below.
            ShipmentCharges_Visible = row("ShipmentCharges_Visible")
            ShipmentTypes_VoucherType_Id = row("ShipmentTypes_VoucherType_Id")
            WeightSlaps_VoucherType_Id = row("WeightSlaps_VoucherType_Id")
            GeoDist_VoucherType_Id = row("GeoDist_VoucherType_Id")
            ApplyShipmentChargesSelected_Visible = row("ApplyShipmentChargesSelected_Visible")
            ' API_Visible decides Tlp_API, and memo_visible decides the memo pair in Tlp_2.
            API_Visible = row("API_Visible")
            memo_visible = row("memo_visible")
            CreateCOAzone_Enabled = row("CreateCOAzone_Enabled")
            DiscPerPc_Visible = row("DiscPerPc_Visible")
            row = Nothing

        Next i

        ' Item settings are read through PriceListItemVoucherType_Id, so this lookup depends on
        ' the loop above having run. It runs even when no customer settings row exists, in which
        ' case it uses the field's earlier value. If no item row matches, Currency_Visible,
        ' Unit_Visible and the other item fields keep their previous values. Those two flags also
        ' decide the currency and unit columns of the price list and opening balance grids below.
        Dim dsItem As DataSet = MyDataSet("Select vouchertype_item.*,vouchertype_name as Item_VoucherTypeName from vouchertype_item inner join vouchertype on vouchertype_item.vouchertype_id=vouchertype.vouchertype_id where vouchertype_item.company_id=" & Tb_CmbCompany.SelectedValue & " and vouchertype_item.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_item.vouchertype_Id=" & PriceListItemVoucherType_Id, "vouchertype_item")

        ' Only the first matching item row is read, unlike the settings loop, which keeps the
        ' last. The With block reads its columns by name, so each one must exist in
        ' vouchertype_item or the indexer throws.
        If dsItem.Tables(0).Rows.Count > 0 Then
            With dsItem.Tables(0).Rows(0)
                CategoryVoucherType_Id = .Item("CategoryVoucherType_Id")
                Unit_Visible = .Item("Unit_Visible")
                Currency_Visible = .Item("Currency_Visible")
                Serialized_Inventory = .Item("Serialized_Inventory")
                SerialNumber_Caption = .Item("SerialNumber_Caption")
                Attrib1_Caption = .Item("Attrib1_Caption")
                Attrib2_Caption = .Item("Attrib2_Caption")
                Attrib3_Caption = .Item("Attrib3_Caption")
                Attrib4_Caption = .Item("Attrib4_Caption")
                Attrib5_Caption = .Item("Attrib5_Caption")
                HeadofArticle_Caption = .Item("HeadofArticle_Caption")
                ' Item_VoucherTypeName is the alias given to vouchertype_name in the SELECT, taken
                ' from the join with vouchertype.
                Item_VoucherTypeName = .Item("Item_VoucherTypeName")
            End With
        End If

        ' Everything up to the matching Else needs at least one settings row. That covers
        ' visibility, captions, row heights, tab disposal and the pictures grid. The grids after
        ' End If are built in either case.
        If ds2.Tables(0).Rows.Count > 0 Then

            ' The main tab and both toolbars are shown again here, which matters when an earlier
            ' call found no settings row and hid them.
            Tab_Main.Visible = True
            Tb_Navigation.Visible = True
            Tb_Main.Visible = True

            ' Panels and tabs shown further down depend on the settings row; without it none of
            ' them are touched.
            If ShipmentCharges_Visible = 1 Then
                ' The panel test uses a plain Else, so any value other than 1 hides it.
                Panel_ShipmentCharges.Visible = True
            Else
                Panel_ShipmentCharges.Visible = False
            End If

            If PartyCompany_Visible = 1 Then
                Lbl_Company.Visible = True
                Cmb_Company.Visible = True
                ' GetPositionFromControl reports row -1 for a control that is not placed in this
                ' layout, and RowStyles(-1) would throw. Hiding a control alone leaves its empty
                ' row in place, so the row height is also set to 0 to collapse it and back to 30
                ' to restore it. The same pattern repeats for each optional field below.
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Company).Row >= 0 Then
                    ' RowStyle.Height is read according to the row's SizeType. It means pixels for
                    ' Absolute, a proportional share for Percent, and it is ignored for AutoSize.
                    ' The 30 and 0 set here collapse and restore the row in pixels only if the
                    ' designer made that row Absolute.
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Company).Row).Height = 30
                End If
            Else
                Lbl_Company.Visible = False
                Cmb_Company.Visible = False
                ' GetPositionFromControl is called once for the test and again for the index.
                ' Nothing moves between the two calls, so both give the same row.
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Company).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Company).Row).Height = 0
                End If
            End If

            ' Only the label's row is resized. Cmb_Type therefore has to sit in the same row as
            ' Lbl_Type for the combo's space to collapse with it. The same holds for every pair
            ' below that is keyed to one control.
            If PartyType_Visible = 1 Then
                Lbl_Type.Visible = True
                Cmb_Type.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Type).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Type).Row).Height = 30
                End If
            Else
                Lbl_Type.Visible = False
                Cmb_Type.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Type).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Type).Row).Height = 0
                End If
            End If

            ' This zone pair, Lbl_ZoneH and Cmb_ZoneH, is separate from the zone picker and zone
            ' find controls handled later under Zone_Visible. Each flag touches only its own
            ' controls.
            If PartyZone_Visible = 1 Then
                Lbl_ZoneH.Visible = True
                Cmb_ZoneH.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_ZoneH).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_ZoneH).Row).Height = 30
                End If
            Else
                Lbl_ZoneH.Visible = False
                Cmb_ZoneH.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_ZoneH).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_ZoneH).Row).Height = 0
                End If
            End If

            ' Area, territory, sub-territory, route, belt and filer follow the same pattern, each
            ' under its own flag, so any mix of shown and hidden rows can occur. Collapsing a row
            ' to 0 moves the rows below it up, so the layout shifts with every hidden field.
            If PartyArea_Visible = 1 Then
                Lbl_Area.Visible = True
                Cmb_Area.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Area).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Area).Row).Height = 30
                End If
            Else
                Lbl_Area.Visible = False
                Cmb_Area.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Area).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Area).Row).Height = 0
                End If
            End If

            If PartyTerritory_Visible = 1 Then
                Lbl_Territory.Visible = True
                Cmb_Territory.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Territory).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Territory).Row).Height = 30
                End If
            Else
                Lbl_Territory.Visible = False
                Cmb_Territory.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Territory).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Territory).Row).Height = 0
                End If
            End If

            If PartyTerritorySub_Visible = 1 Then
                Lbl_TerritorySub.Visible = True
                Cmb_TerritorySub.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_TerritorySub).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_TerritorySub).Row).Height = 30
                End If
            Else
                Lbl_TerritorySub.Visible = False
                Cmb_TerritorySub.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_TerritorySub).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_TerritorySub).Row).Height = 0
                End If
            End If

            If PartyRoute_Visible = 1 Then
                Lbl_Route.Visible = True
                Cmb_Route.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Route).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Route).Row).Height = 30
                End If
            Else
                Lbl_Route.Visible = False
                Cmb_Route.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Route).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Route).Row).Height = 0
                End If
            End If

            If PartyBelt_Visible = 1 Then
                Lbl_Belt.Visible = True
                Cmb_Belt.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Belt).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Belt).Row).Height = 30
                End If
            Else
                Lbl_Belt.Visible = False
                Cmb_Belt.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Belt).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Belt).Row).Height = 0
                End If
            End If

            If PartyFiler_Visible = 1 Then
                Lbl_Filer.Visible = True
                Cmb_Filer.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Filer).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Filer).Row).Height = 30
                End If
            Else
                Lbl_Filer.Visible = False
                Cmb_Filer.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_Filer).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_Filer).Row).Height = 0
                End If
            End If

            If PartyNatureOfBusiness_Visible = 1 Then
                Lbl_NatureOfBusiness.Visible = True
                Cmb_NatureOfBusiness.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_NatureOfBusiness).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_NatureOfBusiness).Row).Height = 30
                End If
            Else
                Lbl_NatureOfBusiness.Visible = False
                Cmb_NatureOfBusiness.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_NatureOfBusiness).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_NatureOfBusiness).Row).Height = 0
                End If
            End If

            ' Credit days pairs its label with a text box rather than a combo, but it uses the
            ' same 30 and 0 heights in Tlp_OtherDetail.
            If PartyCreditDays_Visible = 1 Then
                Lbl_CreditDays.Visible = True
                Txt_CreditDays.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_CreditDays).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_CreditDays).Row).Height = 30
                End If
            Else
                Lbl_CreditDays.Visible = False
                Txt_CreditDays.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_CreditDays).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_CreditDays).Row).Height = 0
                End If
            End If

            If PartyReDistAllowance_Visible = 1 Then
                Lbl_ReDistAllowance.Visible = True
                Txt_ReDistAllowance.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_ReDistAllowance).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_ReDistAllowance).Row).Height = 30
                End If
            Else
                Lbl_ReDistAllowance.Visible = False
                Txt_ReDistAllowance.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_ReDistAllowance).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_ReDistAllowance).Row).Height = 0
                End If
            End If

            If PartyLeakageAllowance_Visible = 1 Then
                Lbl_LeakageAllowance.Visible = True
                Cmb_LeakageAllowance.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_LeakageAllowance).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_LeakageAllowance).Row).Height = 30
                End If
            Else
                Lbl_LeakageAllowance.Visible = False
                Cmb_LeakageAllowance.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_LeakageAllowance).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_LeakageAllowance).Row).Height = 0
                End If
            End If

            If PartyUnloadingAllowance_Visible = 1 Then
                Lbl_UnloadingAllowance.Visible = True
                Cmb_UnloadingAllowance.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_UnloadingAllowance).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_UnloadingAllowance).Row).Height = 30
                End If
            Else
                Lbl_UnloadingAllowance.Visible = False
                Cmb_UnloadingAllowance.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Lbl_UnloadingAllowance).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Lbl_UnloadingAllowance).Row).Height = 0
                End If
            End If

            If PartyBusinessCategory_Visible = 1 Then
                Lbl_BusinessCategory.Visible = True
                Cmb_BusinessCategory.Visible = True
                ' Business category lives in Tlp_2, not in Tlp_OtherDetail like the other party
                ' fields above.
                If Tlp_2.GetPositionFromControl(Lbl_BusinessCategory).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_BusinessCategory).Row).Height = 30
                End If
            Else
                Lbl_BusinessCategory.Visible = False
                Cmb_BusinessCategory.Visible = False
                If Tlp_2.GetPositionFromControl(Lbl_BusinessCategory).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_BusinessCategory).Row).Height = 0
                End If
            End If
            '===============
            If DiscPerPc_Visible = 1 Then
                ' This pair has no row-height step, so hiding it leaves its row at whatever height
                ' it already had, and the space stays.
                Lbl_DiscPerPc.Visible = True
                Txt_DiscPerPc.Visible = True
            Else
                Lbl_DiscPerPc.Visible = False
                Txt_DiscPerPc.Visible = False
            End If

            ' Gender and the personal fields after it sit in Tlp_1. Each of these blocks shows its
            ' pair on 1 and hides it on any other value.
            If Gender_Visible = 1 Then
                Lbl_Gender.Visible = True
                Cmb_Gender.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_Gender).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Gender).Row).Height = 30
                End If
            Else
                Lbl_Gender.Visible = False
                Cmb_Gender.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_Gender).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Gender).Row).Height = 0
                End If
            End If

            If DOB_Visible = 1 Then
                Lbl_DOB.Visible = True
                Dt_DOB.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_DOB).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DOB).Row).Height = 30
                End If
                ' The date-of-birth flag also governs the age label, text box and combo and their
                ' row.
                Lbl_Age.Visible = True
                Txt_Age.Visible = True
                Cmb_Age.Visible = True
                ' The age row is resized on its own, through Lbl_Age. If the age controls share
                ' the date-of-birth row, that row is simply set twice to the same height.
                If Tlp_1.GetPositionFromControl(Lbl_Age).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Age).Row).Height = 30
                End If
            Else
                Lbl_DOB.Visible = False
                Dt_DOB.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_DOB).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_DOB).Row).Height = 0
                End If
                Lbl_Age.Visible = False
                Txt_Age.Visible = False
                Cmb_Age.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_Age).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Age).Row).Height = 0
                End If
            End If

            If Salutation_Visible = 1 Then
                Lbl_Salutation.Visible = True
                Cmb_Salutation.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_Salutation).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Salutation).Row).Height = 30
                End If
            Else
                Lbl_Salutation.Visible = False
                Cmb_Salutation.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_Salutation).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Salutation).Row).Height = 0
                End If
            End If

            ' The second-name flag also governs the relation pair and the second-name find field.
            If SecondName_Visible = 1 Then
                Lbl_SecondName.Visible = True
                Txt_SecondName.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_SecondName).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_SecondName).Row).Height = 30
                End If
                Lbl_Relation.Visible = True
                Cmb_Relation.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_Relation).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Relation).Row).Height = 30
                End If
                Lbl_SecondNameFind.Visible = True
                Txt_SecondNameFind.Visible = True
            Else
                Lbl_SecondName.Visible = False
                Txt_SecondName.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_SecondName).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_SecondName).Row).Height = 0
                End If
                Lbl_Relation.Visible = False
                Cmb_Relation.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_Relation).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Relation).Row).Height = 0
                End If
                Lbl_SecondNameFind.Visible = False
                Txt_SecondNameFind.Visible = False
            End If
            ' The Urdu name pair has no find-panel counterpart, unlike second name, address,
            ' folio, NTN, cell and phone, whose find fields follow their edit fields.
            If Urdu_Visible = 1 Then
                Lbl_NameUrdu.Visible = True
                Txt_NameUrdu.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_NameUrdu).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_NameUrdu).Row).Height = 30
                End If
            Else
                Lbl_NameUrdu.Visible = False
                Txt_NameUrdu.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_NameUrdu).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_NameUrdu).Row).Height = 0
                End If
            End If

            ' Any nonzero value shows the sub-list options, while most other flags in this method
            ' show only on exactly 1.
            Tlp_SubList.Visible = IIf(SubListOptions_Visible = 0, False, True)

            ' With ElseIf ... = 0, a flag value other than 0 or 1 leaves the controls and row
            ' height as the designer set them. The same applies to the resale, category, ledger,
            ' head customer, address, letterhead, default, price group, delivery route, previous
            ' balance, credit limit and zone blocks. Blocks with a plain Else hide on any value
            ' other than 1.
            If PrintHeader_Visible = 1 Then
                Lbl_PrintHeader.Visible = True
                Cmb_PrintHeader.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row >= 0 Then
                    ' Rows restored in this part of the method get 32, not the 30 used for the
                    ' party and personal rows. The restore height is fixed in code, so a different
                    ' designer height for these rows is overwritten on every call that shows the
                    ' field.
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row).Height = 32
                End If
            ElseIf PrintHeader_Visible = 0 Then
                Lbl_PrintHeader.Visible = False
                Cmb_PrintHeader.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_PrintHeader).Row).Height = 0
                End If
            End If

            ' A plain Else here hides the pictures panel for any value other than 1. Grd_Pics is
            ' still rebuilt further down in this branch either way.
            If fileattachment_visible = 1 Then
                Panel_Pics.Visible = True
            Else
                Panel_Pics.Visible = False
            End If

            If ref_visible = 1 Then
                ' The caption is applied only when the field is shown, so a hidden reference field
                ' keeps its earlier label text. The freight terms, lead days and account number
                ' blocks below do the same with their captions.
                Lbl_Ref.Text = ref_caption
                Lbl_Ref.Visible = True
                Txt_Ref.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_Ref).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Ref).Row).Height = 32
                End If
            Else
                Lbl_Ref.Visible = False
                Txt_Ref.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Ref).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Ref).Row).Height = 0
                End If
            End If

            ' This row is found through Cmb_FreightTerms, and the lead days and account number
            ' rows through their text boxes, so those controls must be placed in Tlp_2 for the
            ' rows to be resized.
            If freightTerm_visible = 1 Then
                Lbl_FreightTerms.Text = freightTerm_Caption
                Lbl_FreightTerms.Visible = True
                Cmb_FreightTerms.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_FreightTerms).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_FreightTerms).Row).Height = 32
                End If
            Else
                Lbl_FreightTerms.Visible = False
                Cmb_FreightTerms.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_FreightTerms).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_FreightTerms).Row).Height = 0
                End If
            End If

            If LeadDays_visible = 1 Then
                Lbl_LeadDays.Text = LeadDays_caption
                Lbl_LeadDays.Visible = True
                Txt_LeadDays.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_LeadDays).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_LeadDays).Row).Height = 32
                End If
            Else
                Lbl_LeadDays.Visible = False
                Txt_LeadDays.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_LeadDays).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_LeadDays).Row).Height = 0
                End If
            End If

            If OurAccountNumber_visible = 1 Then
                Lbl_OurAccountNumber.Text = OurAccountNumber_Caption
                Lbl_OurAccountNumber.Visible = True
                Txt_OurAccountNumber.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_OurAccountNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_OurAccountNumber).Row).Height = 32
                End If
            Else
                Lbl_OurAccountNumber.Visible = False
                Txt_OurAccountNumber.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_OurAccountNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_OurAccountNumber).Row).Height = 0
                End If
            End If

            ' This block sets the delivery route caption and the label's row; the combo and its
            ' row are handled again further down under the same flag.
            If DeliveryRoute_Visible = 1 Then
                Lbl_DeliveryRoute.Visible = True
                Lbl_DeliveryRoute.Text = DeliveryRoute_Caption
                If Tlp_2.GetPositionFromControl(Lbl_DeliveryRoute).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_DeliveryRoute).Row).Height = 32
                End If
            Else
                Lbl_DeliveryRoute.Visible = False
                If Tlp_2.GetPositionFromControl(Lbl_DeliveryRoute).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_DeliveryRoute).Row).Height = 0
                End If
            End If

            ' Delivery days uses Panel_DeliveryDays instead of a single input control, and its row
            ' is found through the label.
            If DeliveryDays_Visible = 1 Then
                Lbl_DeliveryDays.Visible = True
                Panel_DeliveryDays.Visible = True
                Lbl_DeliveryDays.Text = DeliveryDays_Caption
                If Tlp_2.GetPositionFromControl(Lbl_DeliveryDays).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_DeliveryDays).Row).Height = 32
                End If
            Else
                Lbl_DeliveryDays.Visible = False
                Panel_DeliveryDays.Visible = False
                If Tlp_2.GetPositionFromControl(Lbl_DeliveryDays).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_DeliveryDays).Row).Height = 0
                End If
            End If

            ' Example for the ElseIf form: with ReSaleNumber_Visible equal to 2, neither branch
            ' runs. The label, the text box and the row keep the visibility and height they had
            ' before this call.
            If ReSaleNumber_Visible = 1 Then
                Lbl_ReSaleNumber.Visible = True
                Txt_ReSaleNumber.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_ReSaleNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_ReSaleNumber).Row).Height = 32
                End If
            ElseIf ReSaleNumber_Visible = 0 Then
                Lbl_ReSaleNumber.Visible = False
                Txt_ReSaleNumber.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_ReSaleNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_ReSaleNumber).Row).Height = 0
                End If
            End If


            ' The category flag drives Lbl_CustomerType and Cmb_CustomerType. The label's text is
            ' set later from Category_Caption, whatever this flag holds.
            If Category_visible = 1 Then
                Lbl_CustomerType.Visible = True
                Cmb_CustomerType.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_CustomerType).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_CustomerType).Row).Height = 32
                End If
            ElseIf Category_visible = 0 Then
                Lbl_CustomerType.Visible = False
                Cmb_CustomerType.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_CustomerType).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_CustomerType).Row).Height = 0
                End If
            End If

            ' Label25 is shown and hidden together with SlcMultiCombo_Coa.
            If LedgerAcc_Visible = 1 Then
                SlcMultiCombo_Coa.Visible = True
                Label25.Visible = True
                If Tlp_2.GetPositionFromControl(SlcMultiCombo_Coa).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(SlcMultiCombo_Coa).Row).Height = 32
                End If
            ElseIf LedgerAcc_Visible = 0 Then
                SlcMultiCombo_Coa.Visible = False
                Label25.Visible = False
                If Tlp_2.GetPositionFromControl(SlcMultiCombo_Coa).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(SlcMultiCombo_Coa).Row).Height = 0
                End If
            End If


            If HeadCustVouchertype_Visible = 1 Then
                Cmb_HeadCustId.Visible = True
                Lbl_HeadCustId.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_HeadCustId).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_HeadCustId).Row).Height = 32
                End If
            ElseIf HeadCustVouchertype_Visible = 0 Then
                Cmb_HeadCustId.Visible = False
                Lbl_HeadCustId.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_HeadCustId).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_HeadCustId).Row).Height = 0
                End If
            End If

            If Address_Visible = 1 Then
                Txt_Address.Visible = True
                Lbl_Address.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_Address).Row >= 0 Then
                    ' The address row is sized 60 rather than 32. The address find field follows
                    ' the same flag.
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Address).Row).Height = 60
                End If
                Txt_AddressFind.Visible = True
                Lbl_AddressFind.Visible = True
            ElseIf Address_Visible = 0 Then
                Txt_Address.Visible = False
                Lbl_Address.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Address).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Address).Row).Height = 0
                End If
                Txt_AddressFind.Visible = False
                Lbl_AddressFind.Visible = False
            End If

            If LetterHead_visible = 1 Then
                Cmb_LetterHead.Visible = True
                Lbl_LetterHead.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row).Height = 32
                End If
            ElseIf LetterHead_visible = 0 Then
                Cmb_LetterHead.Visible = False
                Lbl_LetterHead.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_LetterHead).Row).Height = 0
                End If
            End If

            ' Label3 is the label that goes with Cmb_Default. Both are shown or hidden together,
            ' and the row is found through the combo.
            If IsItDefault_visible = 1 Then
                Cmb_Default.Visible = True
                Label3.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_Default).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_Default).Row).Height = 32
                End If
            ElseIf IsItDefault_visible = 0 Then
                Cmb_Default.Visible = False
                Label3.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_Default).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_Default).Row).Height = 0
                End If
            End If
            If PriceGroup_Visible = 1 Then
                Cmb_PriceGroup.Visible = True
                Lbl_PriceGroup.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_PriceGroup).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_PriceGroup).Row).Height = 32
                End If
            ElseIf PriceGroup_Visible = 0 Then
                Cmb_PriceGroup.Visible = False
                Lbl_PriceGroup.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_PriceGroup).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_PriceGroup).Row).Height = 0
                End If
            End If
            ' Only exactly 1 shows Tlp_PercentToAdd, and no row height is changed. By contrast, a
            ' stored 2 shows Tlp_SubList above but hides this panel.
            Tlp_PercentToAdd.Visible = IIf(PercentToAdd_Visible = 1, True, False)

            ' Example: with DeliveryRoute_Visible equal to 2, the earlier block's plain Else hides
            ' the label and collapses its row, and this block changes nothing. Cmb_DeliveryRoute
            ' then keeps its earlier visibility. With 0 or 1, both blocks agree and the label and
            ' combo rows are each set.
            If DeliveryRoute_Visible = 1 Then
                Cmb_DeliveryRoute.Visible = True
                Lbl_DeliveryRoute.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_DeliveryRoute).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_DeliveryRoute).Row).Height = 32
                End If
            ElseIf DeliveryRoute_Visible = 0 Then
                Cmb_DeliveryRoute.Visible = False
                Lbl_DeliveryRoute.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_DeliveryRoute).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_DeliveryRoute).Row).Height = 0
                End If
            End If


            ' Captions are applied whether or not their fields are visible. Each shared caption
            ' drives both the edit label and its find-panel label.
            Lbl_DisplayId.Text = CustId_Caption
            Lbl_NTN.Text = NTN_Caption
            Lbl_NTNFind.Text = NTN_Caption
            Lbl_STN.Text = STN_Caption
            Lbl_Address.Text = Address_Caption
            Lbl_AddressFind.Text = Address_Caption
            Lbl_AddressShipTo.Text = Address2_Caption
            Lbl_LicienceNumber.Text = LicienceNo_Caption
            Lbl_LicienceExpiry.Text = LicienceExpiry_Caption
            Lbl_FaxNo.Text = Fax_Caption
            Lbl_Cellno.Text = Cell_Caption
            Lbl_cellNoFind.Text = Cell_Caption
            Lbl_PhoneNo.Text = Phone_Caption
            Lbl_PhoneNoFind.Text = Phone_Caption
            Lbl_Email.Text = Email_Caption
            Lbl_Zone.Text = Zone_Caption
            Lbl_ZoneFind.Text = Zone_Caption
            Lbl_CustomerType.Text = Category_Caption
            Lbl_HeadCustId.Text = HeadCustVouchertype_Caption


            ' Each bulk action button is shown only when its flag is exactly 1.
            Tb_ActionSMS.Visible = IIf(smsSelected_visible = 1, True, False)
            Tb_ActionDeleteSelected.Visible = IIf(deleteSelected_visible = 1, True, False)
            TbActionActivate.Visible = IIf(activateSelected_visible = 1, True, False)
            TbActionDeActivate.Visible = IIf(deactivateSelected_visible = 1, True, False)
            Tb_ActionApplyShipmentCharges.Visible = IIf(ApplyShipmentChargesSelected_Visible = 1, True, False)

            ' As with the bulk action buttons, only 1 shows the API panel. Any other value hides
            ' it, and no row height is touched.
            Tlp_API.Visible = IIf(API_Visible = 1, True, False)


            Dim ds3 As DataSet
            ' LedgerAccHead_CoaId is joined into the SQL text. With no matching account, the combo
            ' is cleared to id 0 and empty text.
            ds3 = MyDataSet("select * from coa where coa_id=" & LedgerAccHead_CoaId, "coa")
            If ds3.Tables(0).Rows.Count > 0 Then
                ' The first matching account supplies both the id and the name shown in the ledger
                ' head picker. The two are set together so the picker's text and id match.
                SlcMultiCombo_LedgerAccHeadCoaId.MyId = ds3.Tables(0).Rows(0)("coa_id")
                SlcMultiCombo_LedgerAccHeadCoaId.MyText = ds3.Tables(0).Rows(0)("coa_name")
            Else
                SlcMultiCombo_LedgerAccHeadCoaId.MyId = 0
                SlcMultiCombo_LedgerAccHeadCoaId.MyText = ""

            End If


            If PrevBalanceInTrans_Visible = 1 Then
                Lbl_ShowPrevBalInTrans.Visible = True
                Cmb_ShowPrevBalInTrans.Visible = True
                If Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row).Height = 32
                End If
            ElseIf PrevBalanceInTrans_Visible = 0 Then
                Lbl_ShowPrevBalInTrans.Visible = False
                Cmb_ShowPrevBalInTrans.Visible = False
                If Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Cmb_ShowPrevBalInTrans).Row).Height = 0
                End If
            End If


            ' Credit limit sits in Tlp_OtherDetail like the party fields, but it is restored to 32
            ' rather than 30, and it uses the ElseIf form, so values other than 0 and 1 change
            ' nothing.
            If CreditLimit_Visible = 1 Then
                Lbl_CreditLimit.Visible = True
                Txt_CreditLimit.Visible = True
                If Tlp_OtherDetail.GetPositionFromControl(Txt_CreditLimit).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Txt_CreditLimit).Row).Height = 32
                End If
            ElseIf CreditLimit_Visible = 0 Then
                Lbl_CreditLimit.Visible = False
                Txt_CreditLimit.Visible = False
                If Tlp_OtherDetail.GetPositionFromControl(Txt_CreditLimit).Row >= 0 Then
                    Tlp_OtherDetail.RowStyles(Tlp_OtherDetail.GetPositionFromControl(Txt_CreditLimit).Row).Height = 0
                End If
            End If

            ' A list whose parties have a building (a lookup list, BuildingVoucherType_Id) shows its picker.
            Lbl_Building.Visible = (BuildingVoucherType_Id <> 0)
            SlcMultiCombo_Building.Visible = (BuildingVoucherType_Id <> 0)
            ' Unlike the other blocks, this row step has no row test, so Lbl_Building must be
            ' placed in Tlp_1. Example: BuildingVoucherType_Id 4 shows both controls and sets the
            ' row to 32, while 0 hides them and sets it to 0. IIf returns an Object, which is
            ' converted to the Single height.
            Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Building).Row).Height = IIf(BuildingVoucherType_Id <> 0, 32, 0)

            ' The zone find check box was cleared near the top of the method. Hiding it here
            ' therefore leaves the zone filter off rather than hidden while still checked.
            If Zone_Visible = 1 Then
                Lbl_Zone.Visible = True
                Lbl_ZoneFind.Visible = True
                SlcMultiCombo_Zone.Visible = True
                SlcMultiCombo_ZoneFind.Visible = True
                Chk_ZoneFind.Visible = True
                If Tlp_1.GetPositionFromControl(Lbl_Zone).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Zone).Row).Height = 32
                End If
            ElseIf Zone_Visible = 0 Then
                Lbl_Zone.Visible = False
                Lbl_ZoneFind.Visible = False
                SlcMultiCombo_Zone.Visible = False
                SlcMultiCombo_ZoneFind.Visible = False
                Chk_ZoneFind.Visible = False
                If Tlp_1.GetPositionFromControl(Lbl_Zone).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Lbl_Zone).Row).Height = 0
                End If
            End If

            ' This test uses = 0, so any other value, including 2, shows the family members
            ' toolbar, label and grid. Grd_FamilyMembers is rebuilt after this branch whatever the
            ' flag holds.
            If FamilyMembers_Visible = 0 Then
                Tb_FamilyMembers.Visible = False
                Lbl_FamilyMembers.Visible = False
                Grd_FamilyMembers.Visible = False
            Else
                Tb_FamilyMembers.Visible = True
                Lbl_FamilyMembers.Visible = True
                Grd_FamilyMembers.Visible = True
            End If

            ' The nominee caption is applied only when the nominee panel is shown. With the flag
            ' at 0 the label keeps its previous text while hidden.
            If Nominee_Visible = 0 Then
                Tlp_Nominee.Visible = False
                Lbl_Nominee.Visible = False
            Else
                Tlp_Nominee.Visible = True
                Lbl_Nominee.Visible = True
                Lbl_Nominee.Text = Nominee_Caption
            End If

            ' The other-details page is removed only when both family members and nominee are off;
            ' either one alone keeps it.
            If FamilyMembers_Visible = 0 And Nominee_Visible = 0 Then
                Tab_Main.TabPages.Remove(Tab_OtherDetails)
            End If


            ' Disposing a tab page also takes it out of Tab_Main and disposes every control on it.
            ' TabPages.Remove, used for the setup, options and other-details pages, only detaches
            ' the page and keeps it alive.
            If PriceList_Visible = 0 Then
                ' Disposal is one-way for this form. A later call with PriceList_Visible equal to
                ' 1 finds the page gone from Tab_Main, and nothing in this method adds it back.
                Tab_PriceList.Dispose()
            End If
            If Job_Visible = 0 Then
                Tab_Jobs.Dispose()
            End If
            If Discounts_Visible = 0 Then
                Tab_Discounts.Dispose()
            End If

            ' Only the ship-to panel is toggled, with no row step. Its label text is still set
            ' from Address2_Caption in the caption block above.
            If Address2_Visible = 1 Then
                Tlp_ShipTo.Visible = True
            Else
                Tlp_ShipTo.Visible = False
            End If

            ' Contact person sits in Tlp_1 and is restored to 32. It has no caption setting, so
            ' the label keeps its designer text.
            If ContactPerson_Visible = 1 Then
                Lbl_ContactPerson.Visible = True
                Txt_ContactPerson.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row).Height = 32
                End If
            Else
                Lbl_ContactPerson.Visible = False
                Txt_ContactPerson.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_ContactPerson).Row).Height = 0
                End If
            End If


            If memo_visible = 1 Then
                Lbl_Memo.Visible = True
                Txt_Memo.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_Memo).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_Memo).Row).Height = 32
                End If
            Else
                Lbl_Memo.Visible = False
                Txt_Memo.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_Memo).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_Memo).Row).Height = 0
                End If
            End If

            If LicNumber_Visible = 1 Then
                Lbl_LicienceNumber.Visible = True
                Txt_LicienceNumber.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row).Height = 32
                End If
            Else
                Lbl_LicienceNumber.Visible = False
                Txt_LicienceNumber.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_LicienceNumber).Row).Height = 0
                End If
            End If

            ' The licence expiry row is found through its label, while the licence number row
            ' above is found through its text box.
            If LicExpiry_Visible = 1 Then
                Lbl_LicienceExpiry.Visible = True
                Dt_LicienceExpiry.Visible = True
                If Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row).Height = 32
                End If
            Else
                Lbl_LicienceExpiry.Visible = False
                Dt_LicienceExpiry.Visible = False
                If Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row >= 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Lbl_LicienceExpiry).Row).Height = 0
                End If
            End If

            ' The display id label already got its text from CustId_Caption above. This block only
            ' shows or hides the pair and its row.
            If DisplayNumber_Visible = 1 Then
                Lbl_DisplayId.Visible = True
                Txt_DisplayId.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_DisplayId).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DisplayId).Row).Height = 32
                End If
            Else
                Lbl_DisplayId.Visible = False
                Txt_DisplayId.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_DisplayId).Row >= 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_DisplayId).Row).Height = 0
                End If
            End If

            ' The folio caption goes to both the edit label and the find label, but only when the
            ' flag is 1.
            If Folio_Visible = 1 Then
                Lbl_Folio.Visible = True
                Lbl_Folio.Text = folio_caption
                Txt_Folio.Visible = True
                ' This test and the ones for NTN, STN, cell, phone, fax and email below use > 0
                ' rather than >= 0. A control sitting in row 0 therefore keeps its row height
                ' whichever way the flag goes.
                If Tlp_1.GetPositionFromControl(Txt_Folio).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Folio).Row).Height = 32
                End If
                Lbl_FolioFind.Visible = True
                Lbl_FolioFind.Text = folio_caption
                Txt_FolioFind.Visible = True
            Else
                Lbl_Folio.Visible = False
                Txt_Folio.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Folio).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Folio).Row).Height = 0
                End If
                Lbl_FolioFind.Visible = False
                Txt_FolioFind.Visible = False
            End If

            ' NTN shows or hides its find-panel pair along with the edit pair. STN below has no
            ' find fields.
            If NTN_Visible = 1 Then
                Lbl_NTN.Visible = True
                Txt_NTN.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_NTN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_NTN).Row).Height = 32
                End If
                Lbl_NTNFind.Visible = True
                Txt_NTNFind.Visible = True
            Else
                Lbl_NTN.Visible = False
                Txt_NTN.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_NTN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_NTN).Row).Height = 0
                End If
                Lbl_NTNFind.Visible = False
                Txt_NTNFind.Visible = False
            End If

            ' STN is found in Tlp_2 through Txt_STN and uses the same > 0 row test as NTN.
            If STN_Visible = 1 Then
                Lbl_STN.Visible = True
                Txt_STN.Visible = True
                If Tlp_2.GetPositionFromControl(Txt_STN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_STN).Row).Height = 32
                End If
            Else
                Lbl_STN.Visible = False
                Txt_STN.Visible = False
                If Tlp_2.GetPositionFromControl(Txt_STN).Row > 0 Then
                    Tlp_2.RowStyles(Tlp_2.GetPositionFromControl(Txt_STN).Row).Height = 0
                End If
            End If

            ' Disposed like the other optional pages. The subscription grid below is built only
            ' when this flag is 1.
            If Subscription_visible = 0 Then
                Tab_Subscription.Dispose()
            End If

            ' Example for the > 0 test: if Txt_Cellno sits in row 0 of Tlp_1, hiding it leaves row
            ' 0 at its full height, so an empty band stays at the top.
            If Cell_Visible = 1 Then
                Lbl_Cellno.Visible = True
                Txt_Cellno.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_Cellno).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Cellno).Row).Height = 32
                End If
                Lbl_cellNoFind.Visible = True
                Txt_cellNoFind.Visible = True
            Else
                Lbl_Cellno.Visible = False
                Txt_Cellno.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Cellno).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Cellno).Row).Height = 0
                End If
                Lbl_cellNoFind.Visible = False
                Txt_cellNoFind.Visible = False
            End If

            If Phone_Visible = 1 Then
                Lbl_PhoneNo.Visible = True
                Txt_PhoneNo.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row).Height = 32
                End If
                Txt_PhoneNoFind.Visible = True
                Lbl_PhoneNoFind.Visible = True
            Else
                Lbl_PhoneNo.Visible = False
                Txt_PhoneNo.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_PhoneNo).Row).Height = 0
                End If
                Txt_PhoneNoFind.Visible = False
                Lbl_PhoneNoFind.Visible = False
            End If

            If Fax_Visible = 1 Then
                Lbl_FaxNo.Visible = True
                Txt_FaxNo.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_FaxNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_FaxNo).Row).Height = 32
                End If
            Else
                Lbl_FaxNo.Visible = False
                Txt_FaxNo.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_FaxNo).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_FaxNo).Row).Height = 0
                End If
            End If

            ' Email has no find-panel pair. Only the edit label, the text box and their row
            ' respond to the flag.
            If Email_Visible = 1 Then
                Lbl_Email.Visible = True
                Txt_Email.Visible = True
                If Tlp_1.GetPositionFromControl(Txt_Email).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Email).Row).Height = 32
                End If
            Else
                Lbl_Email.Visible = False
                Txt_Email.Visible = False
                If Tlp_1.GetPositionFromControl(Txt_Email).Row > 0 Then
                    Tlp_1.RowStyles(Tlp_1.GetPositionFromControl(Txt_Email).Row).Height = 0
                End If
            End If

            If PartyHistory_Visible = 1 Then
                Lbl_PartyHistory.Visible = True
                Grd_PartyHistory.Visible = True
                ' This text may be replaced by the balance and combined blocks that follow.
                Lbl_PartyHistory.Text = "Party History"
            Else
                Lbl_PartyHistory.Visible = False
                Grd_PartyHistory.Visible = False
            End If

            ' This block writes the same Lbl_PartyHistory label and also shows or hides
            ' Lbl_PartyBalance. It never touches Grd_PartyHistory, whose visibility follows
            ' PartyHistory_Visible alone.
            If PartyBalance_Visible = 1 Then
                Lbl_PartyHistory.Visible = True
                Lbl_PartyBalance.Visible = True
                Lbl_PartyHistory.Text = "Party Balance"
            Else
                Lbl_PartyHistory.Visible = False
                Lbl_PartyBalance.Visible = False
            End If

            ' This third block settles the label that the two blocks above may have changed.
            ' Example: history 1 and balance 0. The first block shows the label as "Party
            ' History", the second hides it, and the ElseIf here shows it again with the text
            ' kept. With both flags 1 the text becomes "History && Balance", which a label with
            ' mnemonics on renders as a single ampersand.
            If PartyHistory_Visible = 1 And PartyBalance_Visible = 1 Then
                Lbl_PartyHistory.Text = "History && Balance"
                Lbl_PartyHistory.Visible = True
            ElseIf PartyHistory_Visible = 1 Or PartyBalance_Visible = 1 Then
                Lbl_PartyHistory.Visible = True

            ElseIf PartyHistory_Visible = 0 And PartyBalance_Visible = 0 Then
                ' With both flags 0 the whole status page is disposed, not just hidden, so its
                ' label, grid and button go with it.
                Tab_mainStatus.Dispose()

            Else
                ' This branch runs only when neither flag is 1 and at least one holds a value
                ' other than 0 or 1.
                Lbl_PartyHistory.Visible = False
                ' Cmd_ShowPartyHistory is hidden only in this last branch. The other branches
                ' leave its visibility as it was, and the dispose branch removes it with its page.
                Cmd_ShowPartyHistory.Visible = False
            End If


            ' The pictures grid is rebuilt only inside the settings-row branch. Its two id and
            ' file name columns come first and are created hidden, and the visible name column is
            ' last.
            With Grd_Pics
                .ColumnCount = 0
                ' Clearing rows and columns first means a repeat call does not stack a second set
                ' of three columns onto the grid.
                .RowCount = 0
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_Pics, "custpic_id", False, 0)
                CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
                CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
                ' The file name column width is taken from the grid width at this moment, minus
                ' 30. Example: a 400-pixel grid gives a 370-pixel column.
                Grd_Pics.Columns("File Name(s)").Width = Grd_Pics.Width - 30
            End With


        Else
            ' With no settings row for this company, year and voucher type, the main tab and both
            ' toolbars are hidden. The grids below are still built.
            Tab_Main.Visible = False
            Tb_Navigation.Visible = False
            Tb_Main.Visible = False
        End If


        ' The price list grid is built whatever PriceList_Visible holds. Its header for the head
        ' item column comes from ItemHead_Caption, read in the settings loop. Id and Edit_Status
        ' columns are created hidden.
        With Grd_PriceList
            ' With AutoGenerateColumns off, binding a DataSource to this grid later does not add
            ' columns of its own, so the columns created here are the only ones.
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnCount = 0
            ' The twelve columns come in a fixed order. Currency and Unit visibility follow the
            ' item settings, where only 1 shows them. Example: Currency_Visible 0 and Unit_Visible
            ' 1 hide Currency and show Unit.
            CreateTextBoxCol(Grd_PriceList, "Trans #", False, 0)
            CreateTextBoxCol(Grd_PriceList, "HeadItem_Id", False, 0)
            ' The header for the head item column comes from the settings row, so its text differs
            ' between voucher types and between calls.
            CreateTextBoxCol(Grd_PriceList, ItemHead_Caption, True, 0)
            CreateTextBoxCol(Grd_PriceList, "item_id", False, 0)
            CreateTextBoxCol(Grd_PriceList, "Item Name", True, 0)
            CreateTextBoxCol(Grd_PriceList, "Curr_id", False, 0)
            CreateTextBoxCol(Grd_PriceList, "Currency", IIf(Currency_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_PriceList, "Price", True, 0)
            CreateTextBoxCol(Grd_PriceList, "Unit_id", False, 0)
            CreateTextBoxCol(Grd_PriceList, "Unit", IIf(Unit_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd_PriceList, "Discount(%)", True, 0)
            CreateTextBoxCol(Grd_PriceList, "Edit_Status", False, 0)
            ' RowCount is cleared after the columns are built, so the grid starts each call empty.
            .RowCount = 0
        End With
        ' If no settings row was found, this flag still holds its value from an earlier call or
        ' its initial value, and the subscription grid follows that value.
        If Subscription_visible = 1 Then
            Dim cmd22 As MySqlCommand
            ' Subscription settings come from vouchertype_trans for the subscription voucher type
            ' in the selected company and year. Subscription_VoucherTypeId is joined into the SQL
            ' text.
            cmd22 = New MySqlCommand("select * from vouchertype_trans where company_id=" & Tb_CmbCompany.SelectedValue & " and fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and vouchertype_id=" & Subscription_VoucherTypeId, conn)

            Dim ds97 As New DataSet()
            Dim da97 As New MySqlDataAdapter()

            da97.SelectCommand = cmd22
            da97.Fill(ds97, "vouchertype_trans")
            ' If several transaction rows match, the flags from the last one win.
            For i As Integer = 0 To ds97.Tables(0).Rows.Count - 1
                Dim row5 As DataRow = ds97.Tables(0).Rows(i)

                ' If no transaction row matches, BarcodeActive, RateColumnVisible and
                ' TaxColumnVisible keep their earlier values, which then decide the columns below.
                BarcodeActive = row5("BarcodeActive")
                RateColumnVisible = row5("RateColumnVisible")
                TaxColumnVisible = row5("TaxColumnVisible")
                row5 = Nothing
            Next i


            With Grd_Subscription
                ' The grid has 16 fixed columns, 0 to 15. Column 15 is Edit_Status, reached
                ' through ColumnCount - 1, and the code addresses every column by index, so the
                ' column count and positions must stay in step. Widths are percentages of Panel1,
                ' not of the grid, and the Double result is rounded to an Integer by VB's
                ' round-half-to-even rule. Example: with Panel1 1010 wide, Item # gets 1010*5/100
                ' = 50.5, which becomes 50; Barcode gets 70.7, which becomes 71; the name column
                ' gets 202; Qty gets 40.4, which becomes 40. Columns 4 to 6 keep the default
                ' width.
                .ColumnCount = 0
                ' Setting ColumnCount to 0 and then 16 replaces every column with a new default
                ' text box column. Headers, widths and visibility from an earlier call are gone
                ' before being set again.
                .ColumnCount = 16
                .RowHeadersVisible = False
                .Columns(0).HeaderText = "Trans #"
                ' Trans # gets a fixed 100 pixels, while most other sized columns take a share of
                ' Panel1's width.
                .Columns(0).Width = 100
                .Columns(1).HeaderText = "Item #"
                .Columns(1).Width = Panel1.Width * 5 / 100
                .Columns(2).HeaderText = "Barcode"
                ' Only 0 hides the barcode column, and any other value shows it at 7 percent of
                ' Panel1.
                If BarcodeActive = 0 Then
                    .Columns(2).Visible = False
                Else
                    .Columns(2).Width = Panel1.Width * 7 / 100
                End If

                .Columns(3).HeaderText = "Item / Product Name"
                .Columns(3).Width = Panel1.Width * 20 / 100
                .Columns(4).HeaderText = "Detail"
                .Columns(5).HeaderText = "From"
                .Columns(6).HeaderText = "To"

                .Columns(7).HeaderText = "Qty"
                .Columns(7).Width = Panel1.Width * 4 / 100

                ' Rate, discount and amount columns are shown only for 1 and hidden only for 0.
                ' Any other value leaves them visible at the default width, with no header text
                ' set.
                If RateColumnVisible = 1 Then
                    .Columns(8).HeaderText = "Rate"
                    ' Example with Panel1 1010 wide: Rate gets 70.7, which becomes 71. Disc.% and
                    ' Disc. Value get 60.6 each, which becomes 61. Amount gets 71.
                    .Columns(8).Width = Panel1.Width * 7 / 100
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(9).Width = Panel1.Width * 6 / 100
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(10).Width = Panel1.Width * 6 / 100

                    .Columns(13).HeaderText = "Amount"
                    .Columns(13).Width = Panel1.Width * 7 / 100
                ElseIf RateColumnVisible = 0 Then
                    .Columns(8).HeaderText = "Rate"
                    ' Hidden columns still get header text, so the headers are in place if the
                    ' columns are shown later.
                    .Columns(8).Visible = False
                    .Columns(9).HeaderText = "Disc.%"
                    .Columns(9).Visible = False
                    .Columns(10).HeaderText = "Disc. Value"
                    .Columns(10).Visible = False

                    .Columns(13).HeaderText = "Amount"
                    .Columns(13).Visible = False
                End If

                ' For tax, any value other than 1 hides both tax columns.
                If TaxColumnVisible = 1 Then
                    .Columns(11).HeaderText = "Tax %"
                    ' Example with Panel1 1010 wide: Tax % gets 30.3, which becomes 30, and Tax
                    ' Value gets 70.7, which becomes 71.
                    .Columns(11).Width = Panel1.Width * 3 / 100
                    .Columns(12).HeaderText = "Tax Value"
                    .Columns(12).Width = Panel1.Width * 7 / 100
                Else
                    .Columns(11).HeaderText = "Tax %"
                    .Columns(11).Visible = False
                    .Columns(12).HeaderText = "Tax Value"
                    .Columns(12).Visible = False
                End If

                .Columns(14).HeaderText = "Seq_Id"
                .Columns(14).Visible = False
                .Columns(Grd_Subscription.ColumnCount - 1).HeaderText = "Edit_Status"
                .Columns(Grd_Subscription.ColumnCount - 1).Visible = False
                .RowCount = 0
            End With
        End If
        ' The family members grid has three columns, with only the name shown. It is rebuilt even
        ' when FamilyMembers_Visible keeps it hidden.
        With Grd_FamilyMembers
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnCount = 0
            CreateTextBoxCol(Grd_FamilyMembers, "Trans #", False, 0)
            CreateTextBoxCol(Grd_FamilyMembers, "Family Member Name", True, 0)
            CreateTextBoxCol(Grd_FamilyMembers, "Edit_Status", False, 0)
            .RowCount = 0
        End With
        ' Unlike the other grids, ColumnCount is not reset to 0 first. If 11 columns already exist
        ' they are kept and reconfigured. If fewer exist, new ones are added at the end, and if
        ' more exist, the extras at the end are removed.
        With Grd_CoaOpening
            ' The opening balance grid has 11 fixed columns addressed by index. Rep. follows
            ' rep_visible, and Currency follows the item settings' Currency_Visible, not a
            ' customer setting.
            .ColumnCount = 11
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "Trans #"
            .Columns(0).Visible = False
            .Columns(1).HeaderText = "Rep_Id"
            .Columns(1).Visible = False
            .Columns(2).HeaderText = "Rep."
            .Columns(2).Width = 70
            .Columns(2).Visible = IIf(rep_visible = 1, True, False)

            .Columns(3).HeaderText = "Curr_Id"
            .Columns(3).Visible = False
            .Columns(4).HeaderText = "Currency"
            .Columns(4).Width = 70
            .Columns(4).Visible = IIf(Currency_Visible = 1, True, False)

            ' Date and Opening Balance get fixed widths of 200 and 140 pixels and right-aligned
            ' cells.
            .Columns(5).Width = 200
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).HeaderText = "Date"

            .Columns(6).Width = 140
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(6).HeaderText = "Opening Balance"

            .Columns(7).HeaderText = "Type_Id"
            .Columns(7).Visible = False
            ' The Type column stays visible at 70 pixels, while its Type_Id partner is hidden.
            .Columns(8).HeaderText = "Type"
            .Columns(8).Width = 70

            .Columns(9).HeaderText = "Seq_Id"
            .Columns(9).Visible = False
            .Columns(10).HeaderText = "Edit_Status"
            .Columns(10).Visible = False
            ' Rows are cleared after the columns are configured, so the grid starts each call
            ' empty.
            .RowCount = 0
        End With
        ' Only the panel is toggled; the opening balance grid is built either way.
        If OpeningBal_Visible = 1 Then
            Panel_OB.Visible = True
        Else
            Panel_OB.Visible = False
        End If

        ' The startup tab is matched by its caption text, which must equal StartupTab_Name
        ' exactly. Pages removed or disposed above are no longer in the collection, so this loop
        ' has to run after those steps. If no caption matches, the current selection stays.
        For i As Integer = 0 To Tab_Main.TabCount - 1
            ' Example: with StartupTab_Name set to "Price List", the page captioned exactly that
            ' is selected, provided it was not disposed above.
            If Tab_Main.TabPages(i).Text = StartupTab_Name Then
                Tab_Main.SelectedTab = Tab_Main.TabPages(i)
                ' Exit For makes the first page with a matching caption win if two pages share it.
                Exit For
            End If
        Next


        ' The job parameter grid is built whatever Job_Visible holds.
        With Grd_JobParameters
            ' The grid's current font is kept when it is already 14-point regular Segoe UI.
            ' Otherwise a new Font is created, so repeated calls do not build a new Font each
            ' time.
            Dim gridFont As Font = If(.Font.Name = "Segoe UI" AndAlso .Font.Size = 14 AndAlso .Font.Style = FontStyle.Regular, .Font, New Font("Segoe UI", 14, FontStyle.Regular))
            .Font = gridFont
            .AutoGenerateColumns = False
            .RowHeadersVisible = False
            .ColumnCount = 0
            CreateTextBoxCol(Grd_JobParameters, "JobD_Id", False, 0)
            CreateTextBoxCol(Grd_JobParameters, "JobType_Id", False, 0)
            CreateTextBoxCol(Grd_JobParameters, "Job Parameter Name", True, 0)
            CreateTextBoxCol(Grd_JobParameters, "Detail", True, 0)
            .RowCount = 0
        End With
        ' The auto-size mode is set after the four columns exist.
        Set_GridColumnAutoSizeMode(Grd_JobParameters)

        ' Unlike the job grid, the discount grid is built only when the flag is 1. Otherwise it
        ' keeps whatever columns and rows it already had.
        If Discounts_Visible = 1 Then
            With Grd_Discounts
                Dim gridFont As Font = If(.Font.Name = "Segoe UI" AndAlso .Font.Size = 14 AndAlso .Font.Style = FontStyle.Regular, .Font, New Font("Segoe UI", 14, FontStyle.Regular))
                .Font = gridFont
                .AutoGenerateColumns = False
                .RowHeadersVisible = False
                .ColumnCount = 0
                CreateTextBoxCol(Grd_Discounts, "CustomerDiscounts_Id", False, 0)
                CreateTextBoxCol(Grd_Discounts, "Brand_Id", False, 0)
                CreateTextBoxCol(Grd_Discounts, "Brand Name", True, 0)
                CreateTextBoxCol(Grd_Discounts, "%", True, 0)
                .RowCount = 0
            End With
            Set_GridColumnAutoSizeMode(Grd_Discounts)

            Dim dsdiscounts As DataSet
            ' Discount rows are pre-filled, one per postable customer type of the brand voucher
            ' type, each starting with id 0 and 0 percent. Brand_VoucherTypeId is joined into the
            ' SQL text.
            dsdiscounts = MyDataSet("select *  from customer_type where ispostable=1 and customer_type.fiscalyear_id=" & Tb_CmbFiscalYear.SelectedValue & " and customer_type.Company_Id=" & Tb_CmbCompany.SelectedValue & " and customer_type.vouchertype_Id=" & Brand_VoucherTypeId, "customer_type")
            For i As Integer = 0 To dsdiscounts.Tables(0).Rows.Count - 1
                ' Example: a customer_type row with id 7 adds a grid row of 0, 7, its name and 0,
                ' filling CustomerDiscounts_Id, Brand_Id, Brand Name and % in creation order.
                Grd_Discounts.Rows.Add(0, dsdiscounts.Tables(0).Rows(i)("customertype_Id"), dsdiscounts.Tables(0).Rows(i)("customertype_name"), 0)
            Next
        End If

        ' The cursor reset is reached unless the early exit at the top was taken.
        Cursor.Current = Cursors.Arrow

    End Sub

End Class
