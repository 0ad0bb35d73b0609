' Configures the sale-tax invoice form for the voucher type held in the form's Tag, using the
' company and fiscal year chosen in the two combo boxes. Setup_VoucherType first checks the
' current user's Setup and Options rights and removes those tabs when the right is missing. It
' then copies the vouchertype_trans settings row into many form fields that the rest of the
' partial class reads. Those fields decide which panels, item-entry columns, captions, ledger
' pickers and grids appear. Item settings come next from vouchertype_item and party settings from
' vouchertype_Cust, and the method stops early when any of the three tables returns no row. Last,
' it builds the touch-screen item buttons, the settlement, comparison, linked-transaction and
' aging grids.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing.Bitmap
Imports System.Drawing
Imports GSMCommunication
Imports GsmComm.GsmCommunication
Imports GsmComm.PduConverter
Imports System.Management
Imports Newtonsoft.Json
Imports ThoughtWorks.QRCode.Codec

Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads configuration and shapes the form in a fixed order: rights, transaction settings,
    ''' derived visibility, item settings, party settings, captions, grids, and then the touch,
    ''' settlement, linked and aging parts. When the same control is assigned more than once, the
    ''' later assignment wins, so several total panels set from combined rules are set again near
    ''' the end from their own flags. The method returns early, leaving the remaining steps
    ''' unapplied, when the form is not yet created, when either combo holds a non-numeric value, or
    ''' when any of the three settings tables has no matching row.
    ''' </summary>
    Private Sub Setup_VoucherType()
        ' Until the form has been created, any call returns at once, so nothing is queried or laid
        ' out on a form that is still being built.
        If Not Me.Created Then Exit Sub
        ' Both combo values are pasted directly into every query below, so each must already be
        ' numeric. A Nothing or a text value, for example while the combos are still being bound,
        ' fails IsNumeric and stops the setup. VB's Or evaluates both tests, which has no effect
        ' here because neither test has side effects.
        If Not IsNumeric(Me.Cmb_FiscalYear.SelectedValue) Or Not IsNumeric(Me.Cmb_Company.SelectedValue) Then Exit Sub

        Dim Ds_RecordSet As DataSet, Ds_rights As DataSet

        ' Checks the Setup right. The query joins rights to vouchertype on module_id and filters
        ' on this voucher type, on the user whose name is in the login box, and on the access type
        ' named Setup. The user name is escaped with MySqlHelper.EscapeString before it is quoted.
        ' ifnull turns a NULL right_id into 0, so the outcome is one of three cases: no row, a row
        ' with 0, or a row with a non-zero id.
        Ds_rights = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                            " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & _
                            MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Setup'))", "rights")
        ' A missing row and a zero right both remove the Setup tab. Only a non-zero right_id keeps
        ' the tab and fills its parameter grid. A removed tab page is no longer in Tab_Main, so
        ' the StartupTab_Name search near the end cannot select it.
        If Ds_rights.Tables(0).Rows.Count > 0 Then
            If Ds_rights.Tables(0).Rows(0).Item(0) = 0 Then
                Me.Tab_Main.TabPages.Remove(Me.Tab_Setup)
            Else

                ' Fetches this voucher type's settings row for the chosen company and fiscal year,
                ' to show in the Setup grid. The same query runs again below to load the form
                ' fields, whatever the Setup right.
                Ds_RecordSet = MyDataSet("select * from vouchertype_trans where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_trans")
                ' Setting ColumnCount to 0 drops any columns left from an earlier call before the
                ' two text columns are added, so running setup again does not stack duplicate
                ' Parameter Name and Value columns.
                Grd_Setup.ColumnCount = 0
                CreateTextBoxCol(Grd_Setup, "Parameter Name", True, 0)
                CreateTextBoxCol(Grd_Setup, "Value", True, 0)
                ' MySQL's DESCRIBE returns one row per column of vouchertype_trans, with the
                ' column name in Field. The grid therefore lists every column of the table in
                ' table order, even when no settings row exists. Each name is then used as the key
                ' into the settings row.
                Dim RecordSet_Describe As DataSet = MyDataSet("DESCRIBE  VOUCHERTYPE_TRANS", "VOUCHERTYPE_TRANS")
                With RecordSet_Describe
                    Dim n As Integer = .Tables(0).Rows.Count - 1
                    For i = 0 To n
                        With RecordSet_Describe.Tables(0).Rows(i)
                            Dim FieldValue As String = ""
                            ' With no settings row, the Value cells stay empty strings. IIf
                            ' evaluates both branches, which is harmless here because reading a
                            ' DBNull item does not throw. A DBNull shows as empty text and any
                            ' other value as stored. Example: a Decimals column holding 2 becomes
                            ' the grid row Decimals, 2.
                            If Ds_RecordSet.Tables(0).Rows.Count > 0 Then
                                FieldValue = IIf(IsDBNull(Ds_RecordSet.Tables(0).Rows(0).Item(.Item("Field"))), "", Ds_RecordSet.Tables(0).Rows(0).Item(.Item("Field")))
                            End If
                            Me.Grd_Setup.Rows.Add(.Item("Field"), FieldValue)
                        End With
                    Next
                End With
                Set_GridColumnAutoSizeMode(Me.Grd_Setup)
                Me.Grd_Setup.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Me.Grd_Setup.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
                Me.Grd_Setup.RowHeadersVisible = False
            End If
        Else
            Me.Tab_Main.TabPages.Remove(Me.Tab_Setup)
        End If


        ' Checks the Options right the same way, with the access type named Options. A missing row
        ' or a zero right removes only Tab_Options. A granted right needs no further work in this
        ' method.
        Ds_rights = MyDataSet("SELECT ifnull(right_id,0) AS HasXs FROM rights INNER JOIN vouchertype ON rights.module_id = vouchertype.vouchertype_id" & _
                            " WHERE (vouchertype.vouchertype_id = " & Me.Tag & ") AND (rights.user_id = (select user_id from users where user_name='" & _
                            MySql.Data.MySqlClient.MySqlHelper.EscapeString(Connect_to_Application.Txt_Id.Text) & "') ) AND (rights.accesstype_id = (select accesstype_id from access_types where accesstype_name='Options'))", "rights")
        If Ds_rights.Tables(0).Rows.Count > 0 Then
            If Ds_rights.Tables(0).Rows(0).Item(0) = 0 Then
                Me.Tab_Main.TabPages.Remove(Me.Tab_Options)
            End If
        Else
            Me.Tab_Main.TabPages.Remove(Me.Tab_Options)
        End If

        ' Loads every setting into form fields. The loop runs once per returned row, so with
        ' several rows the last row's values stand. With no row, every field keeps what it held
        ' before, either its default or a value from an earlier call. That case is caught further
        ' down, where the main tab is hidden. Each value is assigned straight from the row, so the
        ' column names must exist in the table and each field's type must accept what its column
        ' holds.
        Ds_RecordSet = MyDataSet("select * from vouchertype_trans where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=(" & Me.Tag & ")", "vouchertype_trans")
        For i = 0 To Ds_RecordSet.Tables(0).Rows.Count - 1
            With Ds_RecordSet.Tables(0).Rows(i)
                ' Party_VoucherTypeId and Item_VoucherTypeId are later placed inside IN ( ... ) in
                ' the vouchertype_Cust, vouchertype_item and touch-item queries. Their text is
                ' therefore read there as an id list rather than compared with an equals sign.
                Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                Item_VoucherTypeId = .Item("Item_VoucherTypeId")
                BarcodeActive = .Item("BarcodeActive")
                QtyPositve = .Item("QtyPositve")
                RateColumnVisible = .Item("RateColumnVisible")
                TaxColumnVisible = .Item("TaxColumnVisible")
                ' Of the DetailLinked and MasterLinked groups, only MasterLinked and
                ' MasterLinked_VoucherTypeId are read again in this method, to decide whether the
                ' linked-transaction grids are built and which voucher-type names head them.
                DetailLinked = .Item("DetailLinked")
                DetailLinked_VoucherTypeId = .Item("DetailLinked_VoucherTypeId")
                DetailLinked_WithCustomer = .Item("DetailLinked_WithCustomer")
                DetailLinked_crosscheck_vouchertypeid = .Item("DetailLinked_crosscheck_vouchertypeid")
                FOC_Active = .Item("FOC_Active")
                FOC_Editable = .Item("FOC_Editable")
                TO_Active = .Item("TO_Active")
                TO_Editable = .Item("TO_Editable")
                distdisc_Active = .Item("distdisc_Active")
                soledisc_Active = .Item("soledisc_Active")
                PrintType_Id = .Item("PrintType_Id")
                PaymentTermsVisible = .Item("PaymentTermsVisible")
                VehicleVisible = .Item("VehicleVisible")
                FreightVisible = .Item("FreightVisible")
                LetterHead_Id = .Item("LetterHead_Id")
                WeightVisible = .Item("WeightVisible")
                LetterHeadEnabled = .Item("LetterHeadEnabled")
                LocationEnabled = .Item("LocationEnabled")
                Location_Id = .Item("Location_Id")
                PartyHistory_Visible = .Item("PartyHistory_Visible")
                PartyBalance_Visible = .Item("PartyBalance_Visible")
                ItemHistory_Visible = .Item("ItemHistory_Visible")
                ItemHistoryThisVtype_Visible = .Item("ItemHistoryThisVtype_Visible")
                ItemHistoryThisVtypeThisCust_Visible = .Item("ItemHistoryThisVtypeThisCust_Visible")
                ItemBalance_Visible = .Item("ItemBalance_Visible")
                ItemBalanceCPL_Visible = .Item("ItemBalanceCPL_Visible")
                ItemBalanceQtySerial_Load = .Item("ItemBalanceQtySerial_Load")
                ClipBoard_Enabled = .Item("ClipBoard_Enabled")
                Packing_Enabled = .Item("Packing_Enabled")
                PackingLoose_Enabled = .Item("PackingLoose_Enabled")
                Picture_Enabled = .Item("Picture_Enabled")
                Description_Enabled = .Item("Description_Enabled")
                PartyName_Caption = .Item("PartyName_Caption")
                PartyType_Caption = .Item("PartyType_Caption")
                Location_Caption = .Item("Location_Caption")
                Remarks_Caption = .Item("Remarks_Caption")
                Ref_Caption = .Item("Ref_Caption")
                PaymentTerms_Caption = .Item("PaymentTerms_Caption")
                FreightAccount_Caption = .Item("FreightAccount_Caption")
                Vehicle_Caption = .Item("Vehicle_Caption")
                FreightAmount_Caption = .Item("FreightAmount_Caption")
                Middleman_Caption = .Item("Middleman_Caption")
                Representative_caption = .Item("Representative_caption")
                Inline_Editing = .Item("Inline_Editing")
                AddByCategory_Visible = .Item("AddByCategory_Visible")
                AutoRefreshAfterDataManipulation = .Item("AutoRefreshAfterDataManipulation")
                CurrencyVoucherType_Id = .Item("CurrencyVoucherType_Id")
                Unit_Visible = .Item("Unit_Visible")
                Currency_Visible = .Item("Currency_Visible")
                Middleman_Visible = .Item("Middleman_Visible")
                Rep_Visible = .Item("Rep_Visible")
                Discount_Visible = .Item("Discount_Visible")
                Discount2_Visible = .Item("Discount2_Visible")
                TagPrintType_id = .Item("TagPrintType_id")
                SavingColumn_Visible = .Item("SavingColumn_Visible")
                TouchScreen_Visible = .Item("TouchScreen_Visible")
                EntryTab_Visible = .Item("EntryTab_Visible")
                ItemReScan_Action = .Item("ItemReScan_Action")
                AskOnQtyIncrement = .Item("AskOnQtyIncrement")
                TermsConditions_Text = .Item("TermsConditions_Text")
                SmsToSend_Id = .Item("SmsToSend_Id")
                UpdateItemRate_Visible = .Item("UpdateItemRate_Visible")
                Dim ReturnedQty_Visible = .Item("ReturnedQty_Visible")
                LineRemarks_Visible = .Item("LineRemarks_Visible")
                Job_Visible = .Item("Job_Visible")
                Job_VoucherTypeId = .Item("Job_VoucherTypeId")
                Order_Visible = .Item("Order_Visible")
                Order_VoucherTypeId = .Item("Order_VoucherTypeId")
                Qty2_Visible = .Item("Qty2_Visible")
                Qty2_Caption = .Item("Qty2_Caption")
                PrintWithoutPreview_Enabled = .Item("PrintWithoutPreview_Enabled")
                ItemCost_Visible = .Item("ItemCost_Visible")
                DefaultSaveButton = .Item("DefaultSaveButton")
                ItemSearchfromStart = .Item("ItemSearchfromStart")
                DetailScreenAppearance = .Item("DetailScreenAppearance")
                DiscTender_Visible = .Item("DiscTender_Visible")
                CashTender_Visible = .Item("CashTender_Visible")
                CashAdj_Visible = .Item("CashAdj_Visible")
                CashAdj_enabled = .Item("CashAdj_enabled")
                PastTransactions_Visible = .Item("PastTransactions_Visible")
                AddByBarcode_Visible = .Item("AddByBarcode_Visible")
                UpdateBalanceAtEveryTransaction = .Item("UpdateBalanceAtEveryTransaction")
                PreviousBalance_Visible = .Item("PreviousBalance_Visible")
                DefaultCustomer_Visible = .Item("DefaultCustomer_Visible")
                AutoPrintAfterSave_Enabled = .Item("AutoPrintAfterSave_Enabled")
                AutoAddNewAfterSave_Enabled = .Item("AutoAddNewAfterSave_Enabled")
                RateMinMaxWarning_Enabled = .Item("RateMinMaxWarning_Enabled")
                F4_TransVoucherTypeId = .Item("F4_TransVoucherTypeId")
                AutoCreateCust_Enabled = .Item("AutoCreateCust_Enabled")
                CustomerAutoCreateAccHead_CoaId = .Item("CustomerAutoCreateAccHead_CoaId")
                Middleman_VoucherTypeId = .Item("Middleman_VoucherTypeId")
                Rep_VoucherTypeId = .Item("Rep_VoucherTypeId")
                Location_VoucherTypeId = .Item("Location_VoucherTypeId")
                LocationTo_VoucherTypeId = .Item("LocationTo_VoucherTypeId")
                ref_visible = .Item("ref_visible")
                date_visible = .Item("date_visible")
                location_visible = .Item("location_visible")
                custType_visible = .Item("custType_visible")
                remarks_visible = .Item("remarks_visible")
                LetterHead_visible = .Item("LetterHead_visible")
                FreightRebate_visible = .Item("FreightRebate_visible")
                CustNameCellNumber_visible = .Item("CustNameCellNumber_visible")
                CategorisedPrinting_CustTypeId = .Item("CategorisedPrinting_CustTypeId")
                RefDate_Visible = .Item("RefDate_Visible")
                RefDate_Caption = .Item("RefDate_Caption")
                FromLocationD_Visible = .Item("FromLocationD_Visible")
                ToLocationD_Visible = .Item("ToLocationD_Visible")
                FromLocationD_Caption = .Item("FromLocationD_Caption")
                ToLocationD_Caption = .Item("ToLocationD_Caption")
                Tax2_visible = .Item("Tax2_visible")
                FOC_StockOutward_ValueDeduct = .Item("FOC_StockOutward_ValueDeduct")
                WHT1_visible = .Item("WHT1_visible")
                CustomersLetterheadLink_Enabled = .Item("CustomersLetterheadLink_Enabled")
                Party_Visible = .Item("Party_Visible")
                Serial_visible = .Item("Serial_visible")
                Attrib1_Visible = .Item("Attrib1_Visible")
                Attrib2_Visible = .Item("Attrib2_Visible")
                Attrib3_Visible = .Item("Attrib3_Visible")
                Attrib4_Visible = .Item("Attrib4_Visible")
                Attrib5_Visible = .Item("Attrib5_Visible")
                JobTransLink_Strict = .Item("JobTransLink_Strict")
                StartupTab_Name = .Item("StartupTab_Name")
                ShowResult_Auto = .Item("ShowResult_Auto")
                Folio_Visible = .Item("Folio_Visible")
                FolioType_Id = .Item("FolioType_Id")
                DisplayNumber_Visible = .Item("DisplayNumber_Visible")
                DisplayNumberType_Id = .Item("DisplayNumberType_Id")
                Against_VoucherTypeId = .Item("Against_VoucherTypeId")
                AgainstCoaLink = .Item("AgainstCoaLink")
                AgainstVoucherType_Visible = .Item("AgainstVoucherType_Visible")
                Against_DropdownDetailTypeId = .Item("Against_DropdownDetailTypeId")
                ValueAddition_Visible = .Item("ValueAddition_Visible")
                ConvertBalanceAsSpecialDiscount = .Item("ConvertBalanceAsSpecialDiscount")
                QtyEditableInLinkedDetail = .Item("QtyEditableInLinkedDetail")
                DetailColumn_Sorting = .Item("DetailColumn_Sorting")
                SeqIdDetail_Visible = .Item("SeqIdDetail_Visible")
                TransIdDetail_Visible = .Item("TransIdDetail_Visible")
                DeleteDisplayedData_visible = .Item("DeleteDisplayedData_visible")
                SmsDisplayedData_Visible = .Item("SmsDisplayedData_Visible")
                ShowResult_Compact = .Item("ShowResult_Compact")
                ItemId_Visible = .Item("ItemId_Visible")
                AmountInWords_Visible = .Item("AmountInWords_Visible")
                PartyId_Visible = .Item("PartyId_Visible")
                DisplayId_Caption = .Item("DisplayId_Caption")
                Validity_Visible = .Item("Validity_Visible")
                Delivery_Visible = .Item("Delivery_Visible")
                Validity_Caption = .Item("Validity_Caption")
                Delivery_Caption = .Item("Delivery_Caption")
                LastBillDetail_Visible = .Item("LastBillDetail_Visible")
                MinRate_Visible = .Item("MinRate_Visible")
                ChqAdj_Visible = .Item("ChqAdj_Visible")
                CreditCardAdj_Visible = .Item("CreditCardAdj_Visible")
                ItemDisplayId_Visible = .Item("ItemDisplayId_Visible")
                LineItemTransType_Visible = .Item("LineItemTransType_Visible")
                SmsViaHTTP_Enabled = .Item("SmsViaHTTP_Enabled")
                SmsGateway = .Item("SmsGateway")
                SmsViaGSM_Enabled = .Item("SmsViaGSM_Enabled")
                Decimals = .Item("Decimals")
                ' ContraEntryType_Id drives two things below. It sets Cmb_ContraEntryMethod as a
                ' 1-based index, and it shows the contra-account panel only for the value 3. Each
                ' Contra*Coa_Id that follows, plus ContraTransport_CoaId and the two Zakat ids, is
                ' later looked up in coa to fill one ledger picker.
                ContraEntryType_Id = .Item("ContraEntryType_Id")
                ContraGainCoa_Id = .Item("ContraGainCoa_Id")
                ContraFixedCoa_Id = .Item("ContraFixedCoa_Id")
                ContraDiscCoa_Id = .Item("ContraDiscCoa_Id")
                ContraFreightCoa_Id = .Item("ContraFreightCoa_Id")
                ContraGst1Coa_Id = .Item("ContraGst1Coa_Id")
                ContraGst2Coa_Id = .Item("ContraGst2Coa_Id")
                ContraWHTcoa_Id = .Item("ContraWHTcoa_Id")
                ContraJobCoa_Id = .Item("ContraJobCoa_Id")
                PicsM_Visible = .Item("PicsM_Visible")
                PicsD_Visible = .Item("PicsD_Visible")
                FileServerVoucherType_Id = .Item("FileServerVoucherType_Id")
                PrintDisplayedData_Visible = .Item("PrintDisplayedData_Visible")
                PrintManifest_visible = .Item("PrintManifest_visible")
                PartyDefault_Id = .Item("PartyDefault_Id")
                LocationFromDefault_Id = .Item("LocationFromDefault_Id")
                LocationToDefault_Id = .Item("LocationToDefault_Id")
                BookDefault_Id = .Item("BookDefault_Id")
                NavigationBar_Visible = .Item("NavigationBar_Visible")
                CustPriceList_Applicable = .Item("CustPriceList_Applicable")
                CustPreviousRate_Applicable = .Item("CustPreviousRate_Applicable")
                RateTaxDisc_NumberOfLoops = .Item("RateTaxDisc_NumberOfLoops")
                Delivery_DefaultText = .Item("Delivery_DefaultText")
                Validity_DefaultText = .Item("Validity_DefaultText")
                TabOrEnterKey = .Item("TabOrEnterKey")
                WhileScrollingItemsGrid_ShowCost = .Item("WhileScrollingItemsGrid_ShowCost")
                WhileScrollingItemsGrid_ShowBalance = .Item("WhileScrollingItemsGrid_ShowBalance")
                SmsViaDornemexCloud_Enabled = .Item("SmsViaDornemexCloud_Enabled")
                DornemexCloud_Id = .Item("DornemexCloud_Id")
                DornemexCloud_Pwd = .Item("DornemexCloud_Pwd")
                UpdateCost_Id = .Item("UpdateCost_Id")
                PurchaseVoucherType_Id = .Item("PurchaseVoucherType_Id")
                SmsAtSave = .Item("SmsAtSave")
                SmsAtPrint = .Item("SmsAtPrint")
                SmsAt_MobileNumber = .Item("SmsAt_MobileNumber")
                Serialized_Inventory = .Item("Serialized_Inventory")
                SerialNumber_Caption = .Item("SerialNumber_Caption")
                Attrib1_Caption = .Item("Attrib1_Caption")
                Attrib2_Caption = .Item("Attrib2_Caption")
                Attrib3_Caption = .Item("Attrib3_Caption")
                Attrib4_Caption = .Item("Attrib4_Caption")
                Attrib5_Caption = .Item("Attrib5_Caption")
                ItemProfileRate_Applicable = .Item("ItemProfileRate_Applicable")
                SearchBy_CustCellNumber = .Item("SearchBy_CustCellNumber")
                NoOfPrint_Visible = .Item("NoOfPrint_Visible")
                NoOfEdit_Visible = .Item("NoOfEdit_Visible")
                ChangeRep_Visible = .Item("ChangeRep_Visible")
                Unit1_Visible = .Item("Unit1_Visible")
                Unit2_Visible = .Item("Unit2_Visible")
                Unit3_Visible = .Item("Unit3_Visible")
                Unit4_Visible = .Item("Unit4_Visible")
                SettlementDetail_Visible = .Item("SettlementDetail_Visible")
                AgingStarting_Date = .Item("AgingStarting_Date")
                ItemDetailFilter_visible = .Item("ItemDetailFilter_visible")
                PostableItem_Visible = .Item("PostableItem_Visible")
                ' The three picture file names are joined to the folder of the running assembly.
                ' They are loaded only when the touch screen is on and the file exists, so an
                ' empty or wrong name simply leaves that picture box without an image.
                LeftPic_FileName = .Item("LeftPic_FileName")
                TopPic_FileName = .Item("TopPic_FileName")
                MainPic_FileName = .Item("MainPic_FileName")
                ' Each total row comes as a _visible flag and a _Caption pair. These are applied
                ' together near the end of the method, after the combined rules further up, so
                ' they have the final say over those total panels.
                TotalWeight_visible = .Item("TotalWeight_visible")
                TotalWeight_Caption = .Item("TotalWeight_Caption")
                TotalAsPerMin_visible = .Item("TotalAsPerMin_visible")
                TotalAsPerMin_Caption = .Item("TotalAsPerMin_Caption")
                TotalAsPerMRP_visible = .Item("TotalAsPerMRP_visible")
                TotalAsPerMRP_Caption = .Item("TotalAsPerMRP_Caption")
                TotalSaving_visible = .Item("TotalSaving_visible")
                TotalSaving_Caption = .Item("TotalSaving_Caption")
                SubTotalBeforeDisc_visible = .Item("SubTotalBeforeDisc_visible")
                SubTotalBeforeDisc_Caption = .Item("SubTotalBeforeDisc_Caption")
                TotalTradeOffer_visible = .Item("TotalTradeOffer_visible")
                TotalTradeOffer_Caption = .Item("TotalTradeOffer_Caption")
                TotalDistDisc_visible = .Item("TotalDistDisc_visible")
                TotalDistDisc_Caption = .Item("TotalDistDisc_Caption")
                TotalSoleDisc_visible = .Item("TotalSoleDisc_visible")
                TotalSoleDisc_Caption = .Item("TotalSoleDisc_Caption")
                TotalDisc_visible = .Item("TotalDisc_visible")
                TotalDisc_Caption = .Item("TotalDisc_Caption")
                SubTotalBeforeTax_visible = .Item("SubTotalBeforeTax_visible")
                SubTotalBeforeTax_Caption = .Item("SubTotalBeforeTax_Caption")
                TotalTax_visible = .Item("TotalTax_visible")
                TotalTax_Caption = .Item("TotalTax_Caption")
                GrandTotal_visible = .Item("GrandTotal_visible")
                GrandTotal_Caption = .Item("GrandTotal_Caption")
                FreightTotal_visible = .Item("FreightTotal_visible")
                FreightTotal_Caption = .Item("FreightTotal_Caption")
                TotalAfterFreight_visible = .Item("TotalAfterFreight_visible")
                TotalAfterFreight_Caption = .Item("TotalAfterFreight_Caption")
                TotalAfterSpecialDiscount_visible = .Item("TotalAfterSpecialDiscount_visible")
                TotalAfterSpecialDiscount_Caption = .Item("TotalAfterSpecialDiscount_Caption")
                PreviousBal_visible = .Item("PreviousBal_visible")
                PreviousBal_Caption = .Item("PreviousBal_Caption")
                TotalAfterPreviousBal_visible = .Item("TotalAfterPreviousBal_visible")
                TotalAfterPreviousBal_Caption = .Item("TotalAfterPreviousBal_Caption")
                ChangeReturn_visible = .Item("ChangeReturn_visible")
                ChangeReturn_Caption = .Item("ChangeReturn_Caption")
                TotalAfterPaid_visible = .Item("TotalAfterPaid_visible")
                TotalAfterPaid_Caption = .Item("TotalAfterPaid_Caption")
                TotalValueAddition_visible = .Item("TotalValueAddition_visible")
                TotalValueAddition_Caption = .Item("TotalValueAddition_Caption")
                AmountAfterValueAddion_visible = .Item("AmountAfterValueAddion_visible")
                AmountAfterValueAddion_Caption = .Item("AmountAfterValueAddion_Caption")
                Zone_visible = .Item("zone_visible")
                zone_defaultId = .Item("zone_defaultId")
                TotalPcs_Visible = .Item("TotalPcs_Visible")
                RatePerPiece_Visible = .Item("RatePerPiece_Visible")
                AddMultiple_Visible = .Item("AddMultiple_Visible")
                PriceGroup_Applicable = .Item("PriceGroup_Applicable")
                PercentToAdd_Visible = .Item("PercentToAdd_Visible")
                CashCarryDiscount_Visible = .Item("CashCarryDiscount_Visible")
                SpecialDiscount_Caption = .Item("SpecialDiscount_Caption")
                CashCarryDiscount_Caption = .Item("CashCarryDiscount_Caption")
                CashCarryDiscountVouchertype_Id = .Item("CashCarryDiscountVouchertype_Id")
                CashCarryDiscount2_Visible = .Item("CashCarryDiscount2_Visible")
                CashCarryDiscount2_Caption = .Item("CashCarryDiscount2_Caption")
                CashCarryDiscount2Vouchertype_Id = .Item("CashCarryDiscount2Vouchertype_Id")
                DiscTender2_Visible = .Item("DiscTender2_Visible")
                SpecialDiscount2_Caption = .Item("SpecialDiscount2_Caption")
                ItemHistoryOtherVtypeThisCust_Visible = .Item("ItemHistoryOtherVtypeThisCust_Visible")
                ItemHistoryOtherVtypeThisCust_VouchertypeId = .Item("ItemHistoryOtherVtypeThisCust_VouchertypeId")
                ItemComparison_visible = .Item("ItemComparison_visible")
                ItemComparison_HiddenShown = .Item("ItemComparison_HiddenShown")
                TotalPacking_Visible = .Item("TotalPacking_Visible")
                Driver_Visible = .Item("Driver_Visible")
                Driver_Caption = .Item("Driver_Caption")
                Driver_VoucherTypeId = .Item("Driver_VoucherTypeId")
                ValueAdditionDataLoad_TypeId = .Item("ValueAdditionDataLoad_TypeId")
                AutoCorrectAllVouchers_Visible = .Item("AutoCorrectAllVouchers_Visible")
                sellingallowance_VouchertypeId = .Item("sellingallowance_VouchertypeId")
                TaxPerCount_Visible = .Item("TaxPerCount_Visible")
                TaxPerWeight_Visible = .Item("TaxPerWeight_Visible")
                transporter_visible = .Item("transporter_visible")
                transporter_vouchertypeid = .Item("transporter_vouchertypeid")
                ContraTransport_CoaId = .Item("ContraTransport_CoaId")
                AddDeleteEdit_Visible = .Item("AddDeleteEdit_Visible")
                AddDeleteEditbySizeColor_Visible = .Item("AddDeleteEditbySizeColor_Visible")
                Rep_DefaultId = .Item("Rep_DefaultId")
                Middleman_DefaultId = .Item("Middleman_DefaultId")
                BoM_Voucher_Create = .Item("BoM_Voucher_Create")
                BoM_Voucher_Edit = .Item("BoM_Voucher_Edit")
                BoM_Voucher_Delete = .Item("BoM_Voucher_Delete")
                BoM_Vouchertype_Id = .Item("BoM_Vouchertype_Id")
                BoM2_Voucher_Create = .Item("BoM2_Voucher_Create")
                BoM2_Voucher_Edit = .Item("BoM2_Voucher_Edit")
                BoM2_Voucher_Delete = .Item("BoM2_Voucher_Delete")
                BoM2_Vouchertype_Id = .Item("BoM2_Vouchertype_Id")
                Qty_Caption = .Item("Qty_Caption")
                Attrib1_Default = .Item("Attrib1_Default")
                Attrib2_Default = .Item("Attrib2_Default")
                Attrib3_Default = .Item("Attrib3_Default")
                Attrib4_Default = .Item("Attrib4_Default")
                Attrib5_Default = .Item("Attrib5_Default")
                Serial_Default = .Item("Serial_Default")
                Qty3_Visible = .Item("Qty3_Visible")
                Qty3_Caption = .Item("Qty3_Caption")
                Serial2_Visible = .Item("Serial2_Visible")
                Serial2_Caption = .Item("Serial2_Caption")
                UnitLevel_Default = .Item("UnitLevel_Default")
                FinancialEntries = .Item("FinancialEntries")
                StockEntries = .Item("StockEntries")
                SaveDirect_Enabled = .Item("SaveDirect_Enabled")
                TableHostStatus_Visible = .Item("TableHostStatus_Visible")
                GstApplyOnBeforeOrAfterDiscount = .Item("GstApplyOnBeforeOrAfterDiscount")
                TransportRationalizeOnValueOrWeight = .Item("TransportRationalizeOnValueOrWeight")
                Action_IssueQtyIsNegative_Id = .Item("Action_IssueQtyIsNegative_Id")
                StkLedgerEffect = .Item("StkLedgerEffect")
                TabOrderOfRateAndUnit = .Item("TabOrderOfRateAndUnit")
                TabStopAtRateUnit = .Item("TabStopAtRateUnit")
                InsertFrom_Visible = .Item("InsertFrom_Visible")
                InsertFrom_VoucherTypeId = .Item("InsertFrom_VoucherTypeId")
                CustJob_ReceiptVoucherType_Id = .Item("CustJob_ReceiptVoucherType_Id")
                CustJob_PaymentVoucherType_Id = .Item("CustJob_PaymentVoucherType_Id")
                SaveDirect_Id = .Item("SaveDirect_Id")
                fileattachment_visible = .Item("fileattachment_visible")
                ftpServer_address = .Item("ftpServer_address")
                AssetTag_Visible = .Item("AssetTag_Visible")
                Contract_VouchertypeId = .Item("Contract_VouchertypeId")
                Contract_Visible = .Item("Contract_Visible")
                Tax_Caption = .Item("Tax_Caption")
                Tax2_Caption = .Item("Tax2_Caption")
                WHT1_Caption = .Item("WHT1_Caption")
                Transportation_Caption = .Item("Transportation_Caption")
                CostColumn_visible = .Item("CostColumn_visible")
                BarcodeScanCodeType_Id = .Item("BarcodeScanCodeType_Id")
                DeliveryDateValidity_Visible = .Item("DeliveryDateValidity_Visible")
                PO_NoDate_Visible = .Item("PO_NoDate_Visible")
                QtyInHandColumn_Visible = .Item("QtyInHandColumn_Visible")
                LineRemark_Caption = .Item("LineRemark_Caption")
                QtyOrderTaken_Visible = .Item("QtyOrderTaken_Visible")
                OrderTaken_VouchertypeId = .Item("OrderTaken_VouchertypeId")
                MasterLinked = .Item("MasterLinked")
                MasterLinked_VoucherTypeId = .Item("MasterLinked_VoucherTypeId")
                MasterLinked_WithCustomer = .Item("MasterLinked_WithCustomer")
                MasterLinked_crosscheck_vouchertypeid = .Item("MasterLinked_crosscheck_vouchertypeid")
                AddByItemHead_Visible = .Item("AddByItemHead_Visible")
                BrandWiseDiscount_Enabled = .Item("BrandWiseDiscount_Enabled")
                group_visible = .Item("group_visible")
                MasterRecord_Sorting = .Item("MasterRecord_Sorting")
                Aging_Visible = .Item("Aging_Visible")
                ConvertRefToDocNo_Visible = .Item("ConvertRefToDocNo_Visible")
                ImportDuties_VoucherTypeId = .Item("ImportDuties_VoucherTypeId")
                ImportTaxes_VoucherTypeId = .Item("ImportTaxes_VoucherTypeId")
                LineRemarks2_Visible = .Item("LineRemarks2_Visible")
                LineRemark2_Caption = .Item("LineRemark2_Caption")
                rtf1_visible = .Item("rtf1_visible")
                rtf1_Caption = .Item("rtf1_Caption")
                ' rtf1_default and rtf2_default are the only settings guarded against DBNull in
                ' this loop. A NULL becomes an empty string so it can be placed in Txt_Rtf1 and
                ' Txt_Rtf2 further down. All other columns are assigned as read.
                rtf1_default = IIf(TypeOf (.Item("rtf1_default")) Is DBNull, "", .Item("rtf1_default"))
                rtf2_visible = .Item("rtf2_visible")
                rtf2_Caption = .Item("rtf2_Caption")
                rtf2_default = IIf(TypeOf (.Item("rtf2_default")) Is DBNull, "", .Item("rtf2_default"))
                TotalDisc2_visible = .Item("TotalDisc2_visible")
                TotalDisc2_Caption = .Item("TotalDisc2_Caption")
                Serialized_Inventory_Compact = .Item("Serialized_Inventory_Compact")
                Ref_Mandatory = .Item("Ref_Mandatory")
                Item_Mandatory = .Item("Item_Mandatory")
                QtyIMEI_Visible = .Item("QtyIMEI_Visible")
                Commission_Visible = .Item("Commission_Visible")
                TotalAfterCommission_Visible = .Item("TotalAfterCommission_Visible")
                Shippingcharges_Visible = .Item("Shippingcharges_Visible")
                ShippingGST_Visible = .Item("ShippingGST_Visible")
                TotalAfterShippingGST_Visible = .Item("TotalAfterShippingGST_Visible")
                IBFT_Visible = .Item("IBFT_Visible")
                TotalAfterIBFT_Visible = .Item("TotalAfterIBFT_Visible")
                disc1_percentValue_enabled = .Item("disc1_percentValue_enabled")
                disc2_percentValue_enabled = .Item("disc2_percentValue_enabled")
                tax1_percentValue_enabled = .Item("tax1_percentValue_enabled")
                tax2_percentValue_enabled = .Item("tax2_percentValue_enabled")
                wht1_percentValue_enabled = .Item("wht1_percentValue_enabled")
                commission_percentValue_enabled = .Item("commission_percentValue_enabled")
                IBFT_percentValue_enabled = .Item("IBFT_percentValue_enabled")
                DeliveryPerson_VoucherTypeId = .Item("DeliveryPerson_VoucherTypeId")
                DeliveryPersonDefault_Id = .Item("DeliveryPersonDefault_Id")
                ' The four Touch_ settings set the font name, font size, width and height of every
                ' touch item button built at the end of the method, so they must hold a usable
                ' font name and positive sizes when the touch screen is on.
                Touch_FontName = .Item("Touch_FontName")
                Touch_FontSize = .Item("Touch_FontSize")
                Touch_ButtonWidth = .Item("Touch_ButtonWidth")
                Touch_ButtonHeight = .Item("Touch_ButtonHeight")
                Carry_Visible = .Item("Carry_Visible")
                Carry_Caption = .Item("Carry_Caption")
                Zakat_Visible = .Item("Zakat_Visible")
                Zakat_Caption = .Item("Zakat_Caption")
                Carrier_VouchertypeId = .Item("Carrier_VouchertypeId")
                Zakat_PayableCoaId = .Item("Zakat_PayableCoaId")
                Zakat_ExpCoaId = .Item("Zakat_ExpCoaId")
                BarcodeScanning_Brief = .Item("BarcodeScanning_Brief")
                AddBarcodeFromTransaction_Visible = .Item("AddBarcodeFromTransaction_Visible")
                DineinDeliveryTakeaway_default = .Item("DineinDeliveryTakeaway_default")
                TouchTransType_visible = .Item("TouchTransType_visible")
                SubListOptions_Visible = .Item("SubListOptions_Visible")
                RecommendCashAdjAfterDiscTender_Enabled = .Item("RecommendCashAdjAfterDiscTender_Enabled")
                SpDiscShouldNotGreaterThanBillValue_Enabled = .Item("SpDiscShouldNotGreaterThanBillValue_Enabled")
                SaleRateCannotLessThanPurchaseRate_Enabled = .Item("SaleRateCannotLessThanPurchaseRate_Enabled")
                ZeroValueInvoiceCannotSave_Enabled = .Item("ZeroValueInvoiceCannotSave_Enabled")
                FBR_Integrated = .Item("FBR_Integrated")

            End With
        Next


        ' From here on, the loaded settings become control states. IIf(flag = 1, True, False)
        ' shows a control only for the value 1. The form IIf(flag = 0, False, True), used in
        ' several places below, shows a control for any value other than 0. A flag of 2 therefore
        ' gives different results depending on which form is used.
        Tlp_SubListEmp.Visible = IIf(SubListOptions_Visible = 1, True, False)

        If Me.TouchTransType_visible = 0 Then
            Me.Tlp_TouchTransType.Visible = False
        Else
            Me.Tlp_TouchTransType.Visible = True
        End If

        ' Cmd_ScanCodesAdd is hidden for 0 and visible otherwise. Its layout column is widened to
        ' 33 only for exactly 1 and collapsed to 0 for any other value. GetPositionFromControl
        ' returns column -1 for a control that is not placed in Tlp_ItemEntry, so the >= 0 check
        ' skips the width change instead of indexing ColumnStyles with -1. The same guard recurs
        ' for most item-entry columns below.
        Cmd_ScanCodesAdd.Visible = IIf(AddBarcodeFromTransaction_Visible = 0, False, True)
        If AddBarcodeFromTransaction_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmd_ScanCodesAdd).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmd_ScanCodesAdd).Column).Width = 33
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmd_ScanCodesAdd).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmd_ScanCodesAdd).Column).Width = 0
            End If
        End If


        ' Brief barcode mode reduces the item-entry strip to the barcode box. Every control in
        ' Tlp_ItemEntry whose Name does not contain the text barcode, as InStr compares it, is
        ' hidden. Every layout column except the one holding Tb_TxtItemsBarcode gets width 0.
        ' Example: with ten columns and the barcode box in column 2, columns 0, 1 and 3 through 9
        ' collapse. Blocks further down that widen item-entry columns for their own flags run
        ' after this one and can widen those columns again.
        If Me.BarcodeScanning_Brief = 1 Then
            Dim ctl As Control
            For Each ctl In Me.Tlp_ItemEntry.Controls
                If InStr(ctl.Name, "barcode") = 0 Then
                    ctl.Visible = False
                End If
            Next
            For i As Integer = 0 To Me.Tlp_ItemEntry.ColumnCount - 1
                If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsBarcode).Column <> i Then
                    Me.Tlp_ItemEntry.ColumnStyles(i).Width = 0
                End If
            Next
        End If


        ' The commission, shipping, GST-on-shipment, IBFT and rich-text panels each follow a
        ' single flag, and only the value 1 shows them. None of these panels is set again later in
        ' the method.
        Tlp_Commission.Visible = IIf(Commission_Visible = 1, True, False)

        Tlp_TotalAfterCommission.Visible = IIf(TotalAfterCommission_Visible = 1, True, False)

        Tlp_Shipment.Visible = IIf(Shippingcharges_Visible = 1, True, False)
        Tlp_GSTonShipment.Visible = IIf(ShippingGST_Visible = 1, True, False)

        Tlp_TotalAfterGstOnShipment.Visible = IIf(TotalAfterShippingGST_Visible = 1, True, False)


        Tlp_IbftCharges.Visible = IIf(IBFT_Visible = 1, True, False)
        Tlp_TotalAfterIbftCharges.Visible = IIf(TotalAfterIBFT_Visible = 1, True, False)

        Tlp_Rtf1.Visible = IIf(rtf1_visible = 1, True, False)
        Tlp_Rtf2.Visible = IIf(rtf2_visible = 1, True, False)

        ' The two rich-text captions and default texts come straight from the settings. The
        ' defaults have already been turned from DBNull into empty strings during the load, so a
        ' NULL column clears the box instead of failing.
        Lbl_Rtf1.Text = rtf1_Caption
        Lbl_Rtf2.Text = rtf2_Caption
        Txt_Rtf1.Text = rtf1_default
        Txt_Rtf2.Text = rtf2_default

        Cmd_ConvertRefToDocNo.Visible = IIf(ConvertRefToDocNo_Visible = 1, True, False)
        ' The group tag label and box are shown for any non-zero group_visible, but their column
        ' is widened to 65 only for exactly 1 and collapsed otherwise. The width is looked up
        ' through the label's column.
        Lbl_GroupTag.Visible = IIf(group_visible = 0, False, True)
        Txt_GroupTag.Visible = IIf(group_visible = 0, False, True)
        If group_visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Lbl_GroupTag).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Lbl_GroupTag).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Lbl_GroupTag).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Lbl_GroupTag).Column).Width = 0
            End If
        End If

        ' The line-remarks search panel needs both its flag and a non-touch setup. With
        ' TouchScreen_Visible = 1 it stays hidden even when LineRemarks_Visible is 1. Its label
        ' takes LineRemark_Caption either way.
        Tlp_LineRemarksFind.Visible = IIf(LineRemarks_Visible = 1 And Me.TouchScreen_Visible = 0, True, False)
        Lbl_LineRemarksFind.Text = LineRemark_Caption

        Tlp_DeliveryDateValidity.Visible = IIf(DeliveryDateValidity_Visible = 1, True, False)
        Tlp_PONoDate.Visible = IIf(PO_NoDate_Visible = 1, True, False)

        ' Both transportation labels are built from one caption. Example: a Transportation_Caption
        ' of Cartage gives Cartage A/c. and Cartage Charged.
        Lbl_TransportationAccount.Text = Transportation_Caption & " A/c."
        Lbl_TransportationCharges.Text = Transportation_Caption & " Charged"

        ' The Insert from button is named after its source voucher type by looking up
        ' InsertFrom_VoucherTypeId in vouchertype. If no row is found, the button is still shown
        ' but keeps its previous text.
        If InsertFrom_Visible = 1 Then
            Me.Tb_InsertFrom.Visible = True
            Dim Ds_VoucherType As DataSet = MyDataSet("select vouchertype_name from vouchertype where vouchertype_id=" & InsertFrom_VoucherTypeId, "vouchertype")
            If Ds_VoucherType.Tables(0).Rows.Count > 0 Then
                Me.Tb_InsertFrom.Text = "Insert from " & Ds_VoucherType.Tables(0).Rows(0).Item(0)
            End If
        Else
            Me.Tb_InsertFrom.Visible = False
        End If

        ' The add, delete and edit buttons for detail lines are shown or hidden as one set, and so
        ' are their size-and-colour counterparts below. Only the value 1 shows each set.
        If AddDeleteEdit_Visible = 1 Then
            Me.Tb_AddD.Visible = True
            Me.Tb_DeleteD.Visible = True
            Me.Tb_EditD.Visible = True
        Else
            Me.Tb_AddD.Visible = False
            Me.Tb_DeleteD.Visible = False
            Me.Tb_EditD.Visible = False
        End If

        If AddDeleteEditbySizeColor_Visible = 1 Then
            Me.Tb_AddD_SizeColor.Visible = True
            Me.Tb_DeleteD_SizeColor.Visible = True
            Me.Tb_EditD_SizeColor.Visible = True
        Else
            Me.Tb_AddD_SizeColor.Visible = False
            Me.Tb_DeleteD_SizeColor.Visible = False
            Me.Tb_EditD_SizeColor.Visible = False
        End If

        Tb_AutoAddSave.Visible = IIf(AutoCorrectAllVouchers_Visible = 1, True, False)
        Panel_ItemComparison.Visible = IIf(ItemComparison_visible = 1, True, False)
        ' The collapsed item-comparison panel is just tall enough to keep its show/hide button
        ' visible: the button's Top plus its Height plus 3 pixels. For example, Top 4 and Height
        ' 25 give 32. Any non-zero ItemComparison_HiddenShown opens it at a fixed 350.
        If ItemComparison_HiddenShown = 0 Then
            Panel_ItemComparison.Height = Cmd_ItemComparisonShowHide.Height + Cmd_ItemComparisonShowHide.Top + 3
        Else
            Panel_ItemComparison.Height = 350
        End If

        ' The linked-transaction and party-aging panels always start hidden here, at fixed heights
        ' of 350 and 263. Nothing in this method shows them again.
        Panel_LinkedTrans.Visible = False
        Panel_LinkedTrans.Height = 350

        Panel_PartyAging.Visible = False
        Panel_PartyAging.Height = 263


        ' The two special-discount and cash-and-carry captions are set whether or not their panels
        ' are shown. Each cash-and-carry panel is visible for any value other than 0.
        Lbl_SpecialDiscount.Text = SpecialDiscount_Caption
        Lbl_CashCarryDiscount.Text = CashCarryDiscount_Caption

        Tlp_CashCarryDiscount.Visible = IIf(CashCarryDiscount_Visible = 0, False, True)

        Lbl_SpecialDiscount2.Text = SpecialDiscount2_Caption
        Lbl_CashCarryDiscount2.Text = CashCarryDiscount2_Caption

        Tlp_CashCarryDiscount2.Visible = IIf(CashCarryDiscount2_Visible = 0, False, True)

        Tlp_PercentToAdd.Visible = IIf(PercentToAdd_Visible = 0, False, True)

        Tb_AddMultipleD.Visible = IIf(AddMultiple_Visible = 0, False, True)


        ' The settlement panel and its move and resize buttons share one flag and appear for any
        ' non-zero value. The settlement grid's columns are built only when the flag is exactly 1,
        ' further down.
        Panel_Settlement.Visible = IIf(SettlementDetail_Visible = 0, False, True)
        Cmd_MoveSettlement.Visible = IIf(SettlementDetail_Visible = 0, False, True)
        Cmd_ResizeSettlement.Visible = IIf(SettlementDetail_Visible = 0, False, True)

        ' The units combo and its label share Unit_Visible. The column is widened to 65 only for
        ' exactly 1 and collapsed to 0 otherwise.
        Cmb_Units.Visible = IIf(Unit_Visible = 0, False, True)
        Me.Label39.Visible = IIf(Unit_Visible = 0, False, True)

        If Unit_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Units).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Units).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Units).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Units).Column).Width = 0
            End If
        End If

        ' The unit-rate combo needs both the rate column and the units combo. Example:
        ' RateColumnVisible 1 with Unit_Visible 0 hides the combo and its label and collapses its
        ' column to 0.
        Cmb_UnitRate.Visible = IIf(RateColumnVisible = 1 And Unit_Visible = 1, True, False)
        Me.Label40.Visible = IIf(RateColumnVisible = 1 And Unit_Visible = 1, True, False)

        If RateColumnVisible = 1 And Unit_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_UnitRate).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_UnitRate).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_UnitRate).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_UnitRate).Column).Width = 0
            End If
        End If

        ' Discount 1 has two boxes, percent and value, each with its own label and layout column.
        ' Both are shown and widened to 65 only for Discount_Visible = 1. The second discount
        ' follows the same pattern with Discount2_Visible, and the tax percent and value boxes
        ' follow it with TaxColumnVisible.
        Me.Tb_TxtItemsDiscPercent.Visible = IIf(Discount_Visible = 1, True, False)
        Me.Tb_LBLItemsDiscPercent.Visible = IIf(Discount_Visible = 1, True, False)

        If Discount_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscPercent).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscPercent).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscPercent).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscPercent).Column).Width = 0
            End If
        End If

        Me.Tb_TxtItemsDiscValue.Visible = IIf(Discount_Visible = 1, True, False)
        Me.Tb_LblItemsDiscValue.Visible = IIf(Discount_Visible = 1, True, False)

        If Discount_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscValue).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscValue).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscValue).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscValue).Column).Width = 0
            End If
        End If

        Me.Tb_TxtItemsDisc2Percent.Visible = IIf(Discount2_Visible = 1, True, False)
        Me.Tb_LblItemsDisc2Percent.Visible = IIf(Discount2_Visible = 1, True, False)

        If Discount2_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Percent).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Percent).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Percent).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Percent).Column).Width = 0
            End If
        End If
        Me.Tb_TxtItemsDisc2Value.Visible = IIf(Discount2_Visible = 1, True, False)
        Me.Tb_LblItemsDisc2Value.Visible = IIf(Discount2_Visible = 1, True, False)

        If Discount2_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Value).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Value).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Value).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Value).Column).Width = 0
            End If
        End If

        Me.Tb_TxtItemsTaxPercent.Visible = IIf(TaxColumnVisible = 1, True, False)
        Me.Label2.Visible = IIf(TaxColumnVisible = 1, True, False)

        If TaxColumnVisible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxPercent).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxPercent).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxPercent).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxPercent).Column).Width = 0
            End If
        End If

        Me.Tb_TxtItemsTaxValue.Visible = IIf(TaxColumnVisible = 1, True, False)
        Me.Label1.Visible = IIf(TaxColumnVisible = 1, True, False)
        If TaxColumnVisible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxValue).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxValue).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxValue).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsTaxValue).Column).Width = 0
            End If
        End If

        ' VisibleLevels collects the enabled unit levels as a comma list, appending to whatever it
        ' already holds. Example: starting empty, with Unit1 and Unit3 set to 1 and the others 0,
        ' it becomes 1,3. With no level enabled it is left unchanged.
        If Unit1_Visible = 1 Then
            VisibleLevels = IIf(Len(VisibleLevels) = 0, "1", VisibleLevels & ",1")
        End If
        If Unit2_Visible = 1 Then
            VisibleLevels = IIf(Len(VisibleLevels) = 0, "2", VisibleLevels & ",2")
        End If
        If Unit3_Visible = 1 Then
            VisibleLevels = IIf(Len(VisibleLevels) = 0, "3", VisibleLevels & ",3")
        End If
        If Unit4_Visible = 1 Then
            VisibleLevels = IIf(Len(VisibleLevels) = 0, "4", VisibleLevels & ",4")
        End If

        ' The touch and standard entry tabs are removed rather than hidden. They are gone for the
        ' life of the form and cannot be picked as the startup tab later on.
        If Me.TouchScreen_Visible = 0 Then
            Me.Tab_Main.TabPages.Remove(Me.Tab_TouchEntry)
        End If
        If Me.EntryTab_Visible = 0 Then
            Me.Tab_Main.TabPages.Remove(Me.Tab_Entry)
        End If


        ' The contra-accounts panel appears only for entry type 3. SelectedIndex is the type id
        ' minus one, so ids 1, 2 and 3 pick the first three items. An id of 0 gives -1, which
        ' clears the selection. An id beyond the item count raises an out-of-range error.
        Tlp_ContraAcc.Visible = IIf(Me.ContraEntryType_Id = 3, True, False)
        Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)

        Cmb_ContraEntryMethod.SelectedIndex = ContraEntryType_Id - 1

        ' Each contra ledger picker is filled the same way. The stored coa id is looked up in coa;
        ' on a hit, MyId and MyText take the row's coa_id and coa_name. When nothing matches, for
        ' instance for an id of 0, the picker is reset to 0 and empty text. RecordSet is reused
        ' for every lookup in this run, including the Zakat expense and payable pickers.
        Dim RecordSet As DataSet = MyDataSet("select * from coa where coa_id=" & ContraGainCoa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraGainLedgerAccount.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraGainLedgerAccount.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraGainLedgerAccount.MyId = 0
            Me.SlcMultiCombo_ContraGainLedgerAccount.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraFixedCoa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraFixedLedgerAccount.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraFixedLedgerAccount.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraFixedLedgerAccount.MyId = 0
            Me.SlcMultiCombo_ContraFixedLedgerAccount.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraDiscCoa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraDiscountLedger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraDiscountLedger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraDiscountLedger.MyId = 0
            Me.SlcMultiCombo_ContraDiscountLedger.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraFreightCoa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraFreightLedger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraFreightLedger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraFreightLedger.MyId = 0
            Me.SlcMultiCombo_ContraFreightLedger.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraGst1Coa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraGst01Ledger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraGst01Ledger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraGst01Ledger.MyId = 0
            Me.SlcMultiCombo_ContraGst01Ledger.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraGst2Coa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraGst02Ledger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraGst02Ledger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraGst02Ledger.MyId = 0
            Me.SlcMultiCombo_ContraGst02Ledger.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraWHTcoa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraWht01Ledger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraWht01Ledger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraWht01Ledger.MyId = 0
            Me.SlcMultiCombo_ContraWht01Ledger.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraJobCoa_Id, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_JobLedgerAccount.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_JobLedgerAccount.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_JobLedgerAccount.MyId = 0
            Me.SlcMultiCombo_JobLedgerAccount.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & ContraTransport_CoaId, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ContraTransportLedger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ContraTransportLedger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ContraTransportLedger.MyId = 0
            Me.SlcMultiCombo_ContraTransportLedger.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & Zakat_ExpCoaId, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ZakatExpLedger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ZakatExpLedger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ZakatExpLedger.MyId = 0
            Me.SlcMultiCombo_ZakatExpLedger.MyText = ""
        End If

        RecordSet = MyDataSet("select * from coa where coa_id=" & Zakat_PayableCoaId, "coa")
        If RecordSet.Tables(0).Rows.Count > 0 Then
            Me.SlcMultiCombo_ZakatPayableLedger.MyId = RecordSet.Tables(0).Rows(0).Item("coa_id")
            Me.SlcMultiCombo_ZakatPayableLedger.MyText = RecordSet.Tables(0).Rows(0).Item("coa_name")
        Else
            Me.SlcMultiCombo_ZakatPayableLedger.MyId = 0
            Me.SlcMultiCombo_ZakatPayableLedger.MyText = ""
        End If

        ' Unlike most column changes here, this one indexes ColumnStyles with the label's column
        ' directly, without the >= 0 check. tb_LblItemLocalId must therefore sit inside
        ' Tlp_ItemEntry whenever ItemDisplayId_Visible is 0. A value of 1 leaves the label and its
        ' column as designed.
        If Me.ItemDisplayId_Visible = 0 Then
            Me.tb_LblItemLocalId.Visible = False
            Me.Tlp_ItemEntry.ColumnStyles(Me.Tlp_ItemEntry.GetPositionFromControl(Me.tb_LblItemLocalId).Column).Width = 0
        End If

        Lbl_DisplayId.Text = DisplayId_Caption

        ' The validity and delivery panels show only for 1, while their captions are always set.
        ' Their default texts, Validity_DefaultText and Delivery_DefaultText, are not applied in
        ' this method.
        Lbl_Validity.Text = Validity_Caption
        Tlp_Validity.Visible = IIf(Validity_Visible = 1, True, False)

        Tlp_Delivery.Visible = IIf(Delivery_Visible = 1, True, False)
        Lbl_Delivery.Text = Delivery_Caption

        Tb_LBLItemsCostRate.Visible = IIf(ItemCost_Visible = 1, True, False)
        Tb_TxtItemsCostRate.Visible = IIf(ItemCost_Visible = 1, True, False)

        ' The compact search box starts checked only when ShowResult_Compact is 1. The user can
        ' still change it afterwards.
        Chk_CompactSearch.Checked = IIf(ShowResult_Compact = 1, True, False)
        ' The barcode box and its label show for any non-zero BarcodeActive. The barcode column is
        ' 84 wide only for exactly 1, which can undo the brief-mode collapse above for the other
        ' columns only if they are widened elsewhere; here only this column changes.
        Tb_TxtItemsBarcode.Visible = IIf(BarcodeActive = 0, False, True)
        Tb_LBLItemsBarcode.Visible = IIf(BarcodeActive = 0, False, True)
        If BarcodeActive = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsBarcode).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsBarcode).Column).Width = 84
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsBarcode).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsBarcode).Column).Width = 0
            End If
        End If

        ' The from- and to-location pickers each get a 280-wide column when their detail flag is 1
        ' and a zero-width column otherwise. The matching find panels are set from the same flags
        ' further down.
        SlcMultiCombo_FromLocation.Visible = IIf(FromLocationD_Visible = 0, False, True)
        Tb_LblLocationFrom.Visible = IIf(FromLocationD_Visible = 0, False, True)
        If FromLocationD_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationFrom).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationFrom).Column).Width = 280
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationFrom).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationFrom).Column).Width = 0
            End If
        End If

        SlcMultiCombo_ToLocation.Visible = IIf(ToLocationD_Visible = 0, False, True)
        Tb_LblLocationTo.Visible = IIf(ToLocationD_Visible = 0, False, True)
        If ToLocationD_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationTo).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationTo).Column).Width = 280
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationTo).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_LblLocationTo).Column).Width = 0
            End If
        End If

        ' The line transaction-type combo gets a 100-wide column for 1. The minimum-rate box that
        ' follows uses 65 and also controls the total-as-per-minimum panel, which is set again
        ' later from TotalAsPerMin_visible, and that later setting decides its final state.
        Me.Tb_LblTransType.Visible = IIf(LineItemTransType_Visible = 1, True, False)
        Me.Tb_CmbTransType.Visible = IIf(LineItemTransType_Visible = 1, True, False)
        If LineItemTransType_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_CmbTransType).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_CmbTransType).Column).Width = 100
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_CmbTransType).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_CmbTransType).Column).Width = 0
            End If
        End If

        Lbl_MinRate.Visible = IIf(MinRate_Visible = 1, True, False)
        Tb_TxtItemsMinRate.Visible = IIf(MinRate_Visible = 1, True, False)
        Tlp_TotalAsPerMin.Visible = IIf(MinRate_Visible = 1, True, False)

        If MinRate_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsMinRate).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsMinRate).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsMinRate).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsMinRate).Column).Width = 0
            End If
        End If


        Tlp_PartyCode.Visible = IIf(PartyId_Visible = 1, True, False)


        RecordSet = Nothing

        ' Cmb_LetterHeadFind must hold its items before ShowComboText can select LetterHead_Id.
        ' Its DropDown handler is therefore called directly, with Nothing as the event arguments,
        ' to fill it first. A LetterHead_Id of 0 leaves the combo untouched.
        If Not Me.LetterHead_Id = 0 Then '' default letter head id to Master
            Cmb_LetterHeadFind_DropDown(Me, Nothing)
            ShowComboText(Me.Cmb_LetterHeadFind, Me.LetterHead_Id)
        End If


        ' The action buttons for displayed data each follow their own flag. Only the value 1 shows
        ' SMS, delete, print, manifest, change-rep and item history.
        Tb_ActionSMS.Visible = IIf(SmsDisplayedData_Visible = 1, True, False)
        Tb_ActionDeleteSelected.Visible = IIf(DeleteDisplayedData_visible = 1, True, False)
        Tb_ActionPrint.Visible = IIf(PrintDisplayedData_Visible = 1, True, False)
        Tb_ActionPrintManifest.Visible = IIf(PrintManifest_visible = 1, True, False)
        Tb_ActionChangeRep.Visible = IIf(ChangeRep_Visible = 1, True, False)
        Tb_ItemHistory1.Visible = IIf(ItemHistory_Visible = 1, True, False)

        ' The two history button texts embed the form caption, so Lbl_FormCaption must already
        ' hold its text. Example: a caption of Sale Invoice gives Show Item/Sale Invoice History
        ' and Show Item/Sale Invoice/Party History.
        Tb_ItemAndThisVTypeHistory1.Visible = IIf(ItemHistoryThisVtype_Visible = 1, True, False)
        Tb_ItemAndThisVTypeHistory1.Text = "Show Item/" & Me.Lbl_FormCaption.Text & " History"

        Tb_ItemAndThisVTypeThisCustHistory1.Visible = IIf(ItemHistoryThisVtypeThisCust_Visible = 1, True, False)
        Tb_ItemAndThisVTypeThisCustHistory1.Text = "Show Item/" & Me.Lbl_FormCaption.Text & "/Party History"

        Tb_ItemAndOtherVTypeThisCustHistory.Visible = IIf(ItemHistoryOtherVtypeThisCust_Visible = 1, True, False)

        ' Ds_rights is reused for a plain name lookup. The other-voucher-type history button is
        ' renamed after that voucher type only when the id is found; otherwise it keeps its
        ' designer text.
        Ds_rights = MyDataSet("select vouchertype_name from vouchertype where vouchertype_id=" & ItemHistoryOtherVtypeThisCust_VouchertypeId, "vouchertype")
        If Ds_rights.Tables(0).Rows.Count > 0 Then
            Me.Tb_ItemAndOtherVTypeThisCustHistory.Text = "Show Item/" & Ds_rights.Tables(0).Rows(0).Item(0) & "/Party History"
        End If

        Tb_LBLItemsBalQtyC.Visible = IIf(ItemBalance_Visible = 1, True, False)
        Tb_TxtItemsBalQtyC.Visible = IIf(ItemBalance_Visible = 1, True, False)

        Tb_LBLItemsBalQtyCPL.Visible = IIf(ItemBalanceCPL_Visible = 1, True, False)
        Tb_TxtItemsBalQtyCPL.Visible = IIf(ItemBalanceCPL_Visible = 1, True, False)

        ' When AddByBarcode_Visible is anything other than 1, the whole item-entry strip is
        ' hidden, so all the column widths set above matter only when it is shown.
        If AddByBarcode_Visible = 1 Then
            Me.Tlp_ItemEntry.Visible = True
        Else
            Me.Tlp_ItemEntry.Visible = False
        End If

        ' Values other than 0 and 1 leave both panels as they were. Both panels are set again near
        ' the end from TotalAsPerMRP_visible and TotalSaving_visible, which then decide their
        ' final state.
        If SavingColumn_Visible = 0 Then
            Me.Tlp_TotalAsPerMRP.Visible = False
            Me.Tlp_Saving.Visible = False
        ElseIf SavingColumn_Visible = 1 Then
            Me.Tlp_TotalAsPerMRP.Visible = True
            Me.Tlp_Saving.Visible = True
        End If


        ' Value addition needs both its own flag and the rate column. Mixed values outside 0 and 1
        ' can match neither branch. The two panels are set again near the end from their own total
        ' flags.
        If Me.ValueAddition_Visible = 0 Or Me.RateColumnVisible = 0 Then
            Me.Tlp_ValueAddition.Visible = False
            Me.Tlp_AmountAfterValueAddion.Visible = False
        ElseIf Me.ValueAddition_Visible = 1 And Me.RateColumnVisible = 1 Then
            Me.Tlp_ValueAddition.Visible = True
            Me.Tlp_AmountAfterValueAddion.Visible = True
        End If

        ' Against-voucher, display-number, folio, party and location find panels each mirror one
        ' flag and are shown only for 1. The two location find panels reuse the detail location
        ' flags.
        Tlp_AgainstVoucher0.Visible = IIf(AgainstVoucherType_Visible = 1, True, False)
        Tlp_AgainstVoucher1.Visible = IIf(AgainstVoucherType_Visible = 1, True, False)

        Tlp_DisplayId.Visible = IIf(DisplayNumber_Visible = 1, True, False)
        Tlp_VoucherIdFromTo.Visible = IIf(DisplayNumber_Visible = 1, True, False)

        Tlp_Folio.Visible = IIf(Folio_Visible = 1, True, False)

        Tlp_PartyName.Visible = IIf(Party_Visible = 1, True, False)
        Tlp_CustomerFind.Visible = IIf(Party_Visible = 1, True, False)
        Tlp_LocationFindFrom.Visible = IIf(Me.FromLocationD_Visible = 1, True, False)
        Tlp_LocationFindTo.Visible = IIf(Me.ToLocationD_Visible = 1, True, False)

        ' A missing settings row ends the setup here. The main tab, navigation bar and main
        ' toolbar are hidden, so no entry screen is offered. Everything above has already run
        ' using the fields' previous values. When a row exists, Tb_Navigation is set again from
        ' NavigationBar_Visible, because this branch may have hidden it on an earlier call.
        If Ds_RecordSet.Tables(0).Rows.Count = 0 Then
            Me.Tab_Main.Visible = False
            Me.Tb_Navigation.Visible = False
            Me.Tb_Main.Visible = False
            Exit Sub
        Else
            Me.Tab_Main.Visible = True
            Me.Tb_Navigation.Visible = IIf(NavigationBar_Visible = 1, True, False)
            Me.Tb_Main.Visible = True
        End If

        ' Item settings come from vouchertype_item for the item voucher type list. As with the
        ' main settings, the last row wins, and with no row the fields keep their earlier values.
        ' Barcode_Caption is read from the BarcodePerPiece_Caption column.
        Dim Ds_vouchertypeitem As DataSet = MyDataSet("select * from vouchertype_item where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Me.Item_VoucherTypeId & ")", "vouchertype_item")
        For i = 0 To Ds_vouchertypeitem.Tables(0).Rows.Count - 1
            With Ds_vouchertypeitem.Tables(0).Rows(i)
                CategoryVoucherType_Id = .Item("CategoryVoucherType_Id")
                DiscPrice_Caption = .Item("DiscPrice_Caption")
                RetailPrice_Caption = .Item("RetailPrice_Caption")
                Barcode_Caption = .Item("BarcodePerPiece_Caption")
                Weight_Caption = .Item("Weight_Caption")
                Retail_visible = .Item("Retail_visible")
                Size_VoucherTypeId = .Item("Size_VoucherTypeId")
                Size_Visible = .Item("Size_Visible")
                color_vouchertypeid = .Item("color_vouchertypeid")
                color_visible = .Item("color_visible")
                Cost_Caption = .Item("Cost_Caption")
            End With
        Next

        ' The cost caption is applied before the no-row exit. With no item settings it shows
        ' whatever Cost_Caption already held.
        Me.Tb_LBLItemsCostRate.Text = Cost_Caption

        If Ds_vouchertypeitem.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If

        ' Party settings come from vouchertype_Cust for the party voucher type list.
        ' CustJob_Visible is read from that table's Job_Visible column and is separate from the
        ' transaction-level Job_Visible field. The credit-limit and job panels are set inside the
        ' loop, so the last row decides them.
        Dim Ds_vouchertypecust As DataSet = MyDataSet("select * from vouchertype_Cust where company_id=" & Me.Cmb_Company.SelectedValue & " and fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Me.Party_VoucherTypeId & ")", "vouchertype_cust")
        For i = 0 To Ds_vouchertypecust.Tables(0).Rows.Count - 1
            With Ds_vouchertypecust.Tables(0).Rows(i)
                Multidimensional_Address = .Item("Multidimensional_Address")
                CreditLimit_Visible = .Item("CreditLimit_Visible")
                Cell_Visible = .Item("Cell_Visible")
                Cell_Caption = .Item("Cell_Caption")
                ZoneVoucherType_Id = .Item("ZoneVoucherType_Id")
                Zone_Caption = .Item("Zone_Caption")
                PriceGroupVoucherType_Id = .Item("PriceGroupVoucherType_Id")
                CustJob_Visible = .Item("Job_Visible")
                PrintHeader_Visible = .Item("PrintHeader_Visible")
            End With
            Me.Tlp_CreditLimit.Visible = IIf(CreditLimit_Visible = 1, True, False)
            Me.Tlp_CustJob.Visible = IIf(CustJob_Visible = 1, True, False)
        Next

        If Ds_vouchertypecust.Tables(0).Rows.Count = 0 Then Exit Sub


        ' Searching by cell number needs both SearchBy_CustCellNumber and
        ' CustNameCellNumber_visible. The three find panels for cell, name and address are shown
        ' or hidden together.
        If SearchBy_CustCellNumber = 1 And CustNameCellNumber_visible = 1 Then
            Me.Tlp_FindCustCellNumber.Visible = True
            Me.Tlp_FindCustName.Visible = True
            Me.Tlp_FindCustAddress.Visible = True
        Else
            Me.Tlp_FindCustCellNumber.Visible = False
            Me.Tlp_FindCustName.Visible = False
            Me.Tlp_FindCustAddress.Visible = False
        End If

        ' The size and colour combos come from the item settings. Each is widened to 65 for 1.
        ' Otherwise its column collapses to 0 and the combo is disabled, so nothing can be chosen
        ' in it.
        If Me.Size_Visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Sizes).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Sizes).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Sizes).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Sizes).Column).Width = 0
            End If
            Me.Cmb_Sizes.Enabled = False
        End If
        If Me.color_visible = 1 Then
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Colors).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Colors).Column).Width = 65
            End If
        Else
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Colors).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Cmb_Colors).Column).Width = 0
            End If
            Me.Cmb_Colors.Enabled = False
        End If

        ' Captions are copied to both the entry and find labels. Lbl_PartyCode gets the party
        ' caption plus #, so Customer gives Customer #. Lbl_FreightTotal receives
        ' FreightAmount_Caption here and is overwritten later by FreightTotal_Caption.
        ' Lbl_PartyName must be set here, because Grd_ItemComparison later uses its text as a
        ' column header.
        Me.Lbl_RefDate.Text = RefDate_Caption

        Me.Lbl_PartyCode.Text = PartyName_Caption & " #"
        Me.Lbl_PartyName.Text = PartyName_Caption
        Me.Lbl_PartyNameFind.Text = PartyName_Caption
        Me.Lbl_PartyType.Text = PartyType_Caption
        Me.lbl_Remarks.Text = Remarks_Caption
        Me.lbl_Ref.Text = Ref_Caption
        Me.Label28.Text = Ref_Caption
        Me.Lbl_PaymentTerms.Text = PaymentTerms_Caption
        Me.Lbl_FreightAccount.Text = FreightAccount_Caption
        Me.Lbl_Vehicle.Text = Vehicle_Caption
        Me.Lbl_VehicleFind.Text = Vehicle_Caption
        Me.lbl_FreightAmount.Text = FreightAmount_Caption
        Me.Lbl_FreightTotal.Text = FreightAmount_Caption
        Me.lbl_Middleman.Text = Middleman_Caption
        Me.Lbl_MmFind.Text = Middleman_Caption
        Me.Lbl_Driver.Text = Driver_Caption
        Me.lbl_Representative.Text = Representative_caption
        Me.Lbl_RepFind.Text = Representative_caption


        ' Without inline editing, the detail grid selects whole rows, one at a time. With it,
        ' single cells are selected and several can be selected at once.
        If Me.Inline_Editing = 0 Then
            Me.Grd_SaleTax.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.Grd_SaleTax.MultiSelect = False
        Else
            Me.Grd_SaleTax.SelectionMode = DataGridViewSelectionMode.CellSelect
            Me.Grd_SaleTax.MultiSelect = True
        End If

        If ClipBoard_Enabled = 1 Then
            Me.Tb_Copy.Visible = True
        Else
            Me.Tb_Copy.Visible = False
        End If

        ' The discount boxes are set again from the same flags. When a discount is off, both its
        ' columns are forced to 0 without the >= 0 check, so those boxes must sit inside
        ' Tlp_ItemEntry.
        Me.Tb_TxtItemsDiscPercent.Visible = IIf(Discount_Visible = 1, True, False)
        Me.Tb_TxtItemsDiscValue.Visible = IIf(Discount_Visible = 1, True, False)
        If Discount_Visible = 0 Then
            Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscPercent).Column).Width = 0
            Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscValue).Column).Width = 0
        End If
        Me.Tb_TxtItemsDisc2Percent.Visible = IIf(Discount2_Visible = 1, True, False)
        Me.Tb_TxtItemsDisc2Value.Visible = IIf(Discount2_Visible = 1, True, False)
        If Discount2_Visible = 0 Then
            Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Percent).Column).Width = 0
            Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Value).Column).Width = 0
        End If

        ' With LetterHeadEnabled at 0, both letterhead combos stay visible but cannot be changed,
        ' so the letterhead chosen above through LetterHead_Id stays in place.
        If LetterHeadEnabled = 0 Then
            Me.Cmb_LetterHead.Enabled = False
            Me.Cmb_LetterHeadFind.Enabled = False
        Else
            Me.Cmb_LetterHead.Enabled = True
            Me.Cmb_LetterHeadFind.Enabled = True
        End If

        ' Most header fields have an entry panel and a find panel driven by the same flag, so
        ' hiding a field also removes it as a search criterion. Only the value 1 shows them.
        Tlp_Ref.Visible = IIf(Me.ref_visible = 1, True, False)
        Tlp_RefFind.Visible = IIf(Me.ref_visible = 1, True, False)
        Tlp_RefDate.Visible = IIf(Me.RefDate_Visible = 1, True, False)

        Tlp_DatedSaletax.Visible = IIf(Me.date_visible = 1, True, False)
        Tlp_DateFindFromTo.Visible = IIf(Me.date_visible = 1, True, False)
        Tlp_PartyType.Visible = IIf(Me.custType_visible = 1, True, False)
        Tlp_Remarks.Visible = IIf(Me.remarks_visible = 1, True, False)
        Tlp_RemarksFind.Visible = IIf(Me.remarks_visible = 1, True, False)
        Tlp_LetterHead.Visible = IIf(Me.LetterHead_visible = 1, True, False)
        Tlp_LetterHeadFind.Visible = IIf(Me.LetterHead_visible = 1, True, False)

        Tlp_Driver.Visible = IIf(Me.Driver_Visible = 1, True, False)

        Tlp_Rep.Visible = IIf(Me.Rep_Visible = 1, True, False)
        Tlp_RepFind.Visible = IIf(Me.Rep_Visible = 1, True, False)

        Tlp_Middleman.Visible = IIf(Me.Middleman_Visible = 1, True, False)
        Tlp_MmFind.Visible = IIf(Me.Middleman_Visible = 1, True, False)

        ' The currency, payment-terms and freight panels also need RateColumnVisible = 1. With
        ' rates hidden they stay hidden whatever their own flag says.
        Tlp_Currency.Visible = IIf(Me.Currency_Visible = 1 And Me.RateColumnVisible = 1, True, False)

        Tlp_PaymentTerms.Visible = IIf(Me.PaymentTermsVisible = 1 And Me.RateColumnVisible = 1, True, False)

        Tlp_LastBillDetail.Visible = IIf(Me.LastBillDetail_Visible = 1, True, False)

        Tlp_PartyNameCustNameCellNumber.Visible = IIf(Me.CustNameCellNumber_visible = 1, True, False)

        Tlp_Zone.Visible = IIf(Me.Zone_visible = 1, True, False)


        If Me.FreightRebate_visible = 0 Then
            Me.Tlp_FreightRebate.Visible = False
        Else
            Me.Tlp_FreightRebate.Visible = True
        End If


        ' The total-weight panel is set again near the end from TotalWeight_visible, which
        ' overrides this WeightVisible result.
        If Me.WeightVisible = 0 Then
            Me.Tlp_TotalWeight.Visible = False
        Else
            Me.Tlp_TotalWeight.Visible = True
        End If

        Tlp_Vehicle.Visible = IIf(Me.VehicleVisible = 1, True, False)
        Tlp_VehicleFind.Visible = IIf(Me.VehicleVisible = 1, True, False)

        Tlp_Freight.Visible = IIf(Me.FreightVisible = 1 And Me.RateColumnVisible = 1, True, False)

        Tlp_Transporter.Visible = IIf(Me.transporter_visible = 1, True, False)

        ' The freight total and total-after-freight panels need both freight and rates. Both are
        ' set again near the end from FreightTotal_visible and TotalAfterFreight_visible.
        If Me.FreightVisible = 0 Or Me.RateColumnVisible = 0 Then
            Me.Tlp_FreightTotal.Visible = False
            Me.Tlp_TotalAfterFreight.Visible = False
        ElseIf Me.FreightVisible = 1 And Me.RateColumnVisible = 1 Then
            Me.Tlp_FreightTotal.Visible = True
            Me.Tlp_TotalAfterFreight.Visible = True
        End If

        ' Grd_Pics gets custpic_id and pic_filename with False as the third argument and File
        ' Name(s) with True. The last column fills the grid's width less 30 pixels; for example, a
        ' 300-pixel grid gives a 270-pixel column. Grd_AssetTags follows the same sizing for its
        ' Serial column.
        With Me.Grd_Pics
            .RowCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_Pics, "custpic_id", False, 0)
            CreateTextBoxCol(Grd_Pics, "pic_filename", False, 0)
            CreateTextBoxCol(Grd_Pics, "File Name(s)", True, 0)
            Grd_Pics.Columns("File Name(s)").Width = Grd_Pics.Width - 30
        End With

        With Me.Grd_AssetTags
            .RowCount = 0
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_AssetTags, "saletaxDassetTag_id", False, 0)
            CreateTextBoxCol(Grd_AssetTags, "Serial", True, 0)
            .Columns("Serial").Width = .Width - 30
        End With


        ' Detail grids are built only for the tabs that remain: the standard grid when
        ' EntryTab_Visible is 1 and the touch grid when TouchScreen_Visible is 1. Both run after
        ' the settings and captions are in place, so any fields they read are already filled.
        If Me.EntryTab_Visible = 1 Then
            SetupDetailGrid(Grd_SaleTax, False)
        End If
        If Me.TouchScreen_Visible = 1 Then
            SetupDetailGrid_Touch(Grd_SaleTax_Touch)
        End If

        ' The totals block combines each flag with RateColumnVisible. Tax and grand total need
        ' both TaxColumnVisible and RateColumnVisible. Each trade-offer or discount total needs
        ' its own flag plus rates. With rates off, the subtotal, total-discount,
        ' subtotal-before-tax and grand-total panels are hidden. Values outside 0 and 1 can match
        ' neither branch and leave a panel unchanged.
        If TaxColumnVisible = 0 Or RateColumnVisible = 0 Then
            Me.Tlp_TotalTax.Visible = False
            Me.Tlp_GrandTotal.Visible = False
        ElseIf TaxColumnVisible = 1 And RateColumnVisible = 1 Then
            Me.Tlp_TotalTax.Visible = True
            Me.Tlp_GrandTotal.Visible = True
        End If
        If Me.TO_Active = 0 Or Me.RateColumnVisible = 0 Then
            Me.Tlp_TotalTradeOffer.Visible = False
        ElseIf Me.TO_Active = 1 And Me.RateColumnVisible = 1 Then
            Me.Tlp_TotalTradeOffer.Visible = True
        End If
        If Me.distdisc_Active = 0 Or Me.RateColumnVisible = 0 Then
            Me.Tlp_TotalDistDisc.Visible = False

        ElseIf Me.distdisc_Active = 1 And Me.RateColumnVisible = 1 Then
            Me.Tlp_TotalDistDisc.Visible = True
        End If
        If Me.soledisc_Active = 0 Or Me.RateColumnVisible = 0 Then
            Me.Tlp_TotalSoleDisc.Visible = False

        ElseIf Me.soledisc_Active = 1 And Me.RateColumnVisible = 1 Then
            Me.Tlp_TotalSoleDisc.Visible = True
        End If
        If RateColumnVisible = 0 Then
            Me.Tlp_SubTotalBeforeDisc.Visible = False
            Me.Tlp_TotalDisc.Visible = False
            Me.Tlp_SubTotalBeforeTax.Visible = False
            Me.Tlp_GrandTotal.Visible = False
        End If
        If Me.DiscTender_Visible = 0 Then
            Me.Tlp_SpecialDiscount.Visible = False
            Me.Tlp_TotalAfterSpecialDiscount.Visible = False
        ElseIf Me.DiscTender_Visible = 1 Then
            Me.Tlp_SpecialDiscount.Visible = True
            Me.Tlp_TotalAfterSpecialDiscount.Visible = True
        End If
        ' TotalAfterSpecialDiscount is written three times, and the last of these blocks decides:
        ' shown if either special discount is 1, hidden if both are 0. Example: DiscTender_Visible
        ' 1 and DiscTender2_Visible 0 set it True, then False, then True again.
        ' TotalAfterSpecialDiscount_visible overrides it near the end.
        If Me.DiscTender2_Visible = 0 Then
            Me.Tlp_SpecialDiscount2.Visible = False
            Me.Tlp_TotalAfterSpecialDiscount.Visible = False
        ElseIf Me.DiscTender2_Visible = 1 Then
            Me.Tlp_SpecialDiscount2.Visible = True
            Me.Tlp_TotalAfterSpecialDiscount.Visible = True
        End If
        If Me.DiscTender_Visible = 0 And Me.DiscTender2_Visible = 0 Then
            Me.Tlp_TotalAfterSpecialDiscount.Visible = False
        ElseIf Me.DiscTender_Visible = 1 Or Me.DiscTender2_Visible = 1 Then
            Me.Tlp_TotalAfterSpecialDiscount.Visible = True
        End If
        ' Turning a discount off also hides its total panel and collapses its value column, this
        ' time with the >= 0 check. The percent column was already collapsed further up.
        If Me.Discount_Visible = 0 Then
            Me.Tlp_TotalDisc.Visible = False
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscValue).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDiscValue).Column).Width = 0
            End If

        ElseIf Discount_Visible = 1 Then
            Me.Tlp_TotalDisc.Visible = True
        End If
        If Me.Discount2_Visible = 0 Then
            Me.Tlp_TotalDisc2.Visible = False
            If Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Value).Column >= 0 Then
                Me.Tlp_ItemEntry.ColumnStyles.Item(Me.Tlp_ItemEntry.GetPositionFromControl(Me.Tb_TxtItemsDisc2Value).Column).Width = 0
            End If

        ElseIf Discount2_Visible = 1 Then
            Me.Tlp_TotalDisc2.Visible = True
        End If
        ' All three paid-by panels start hidden, and each is then shown for its own flag.
        ' TotalAfterPaid appears when any of the three is not 0, until TotalAfterPaid_visible
        ' overrides it near the end. Cmb_BooksCash is enabled separately by CashAdj_enabled.
        Me.Tlp_PaidByCash.Visible = False
        Me.Tlp_PaidByChq.Visible = False
        Me.Tlp_PaidByCreditCard.Visible = False
        If Me.CashAdj_Visible = 0 Then
            Me.Tlp_PaidByCash.Visible = False
        ElseIf Me.CashAdj_Visible = 1 Then
            Me.Tlp_PaidByCash.Visible = True
        End If
        If Me.CashAdj_enabled = 0 Then
            Me.Cmb_BooksCash.Enabled = False
        ElseIf Me.CashAdj_enabled = 1 Then
            Me.Cmb_BooksCash.Enabled = True
        End If
        If Me.ChqAdj_Visible = 0 Then
            Me.Tlp_PaidByChq.Visible = False
        ElseIf Me.ChqAdj_Visible = 1 Then
            Me.Tlp_PaidByChq.Visible = True
        End If
        If Me.CreditCardAdj_Visible = 0 Then
            Me.Tlp_PaidByCreditCard.Visible = False
        ElseIf Me.CreditCardAdj_Visible = 1 Then
            Me.Tlp_PaidByCreditCard.Visible = True
        End If
        If Me.CashAdj_Visible = 0 And Me.ChqAdj_Visible = 0 And Me.CreditCardAdj_Visible = 0 Then
            Me.Tlp_TotalAfterPaid.Visible = False
        Else
            Me.Tlp_TotalAfterPaid.Visible = True
        End If


        ' The party ledger label is set three times. Example: history 1 and balance 0 shows it as
        ' Party History, hides it in the balance block, then shows it again in the final block.
        ' With both at 1 the text becomes History && Balance, which a label displays with a single
        ' ampersand.
        If Me.PartyHistory_Visible = 1 Then
            Me.Lbl_PartyLedger.Visible = True
            Me.Grd_PartyLedger.Visible = True
            Me.Lbl_PartyLedger.Text = "Party History"
        Else
            Me.Lbl_PartyLedger.Visible = False
            Me.Grd_PartyLedger.Visible = False
        End If
        If Me.PartyBalance_Visible = 1 Then
            Me.Lbl_PartyLedger.Visible = True
            Me.Lbl_PartyBalance.Visible = True
            Me.Lbl_PartyLedger.Text = "Party Balance"
        Else
            Me.Lbl_PartyLedger.Visible = False
            Me.Lbl_PartyBalance.Visible = False
        End If
        If Me.PartyHistory_Visible = 1 And Me.PartyBalance_Visible = 1 Then
            Me.Lbl_PartyLedger.Text = "History && Balance"
            Me.Lbl_PartyLedger.Visible = True
        ElseIf Me.PartyHistory_Visible = 1 Or Me.PartyBalance_Visible = 1 Then
            Me.Lbl_PartyLedger.Visible = True
        Else
            Me.Lbl_PartyLedger.Visible = False
            Me.Cmd_ShowPartyLedger.Visible = False
            Me.Cmd_PrintPartyLedger.Visible = False

            ' With neither history nor balance shown, the ledger buttons are hidden and Tab_Status
            ' is disposed, which also removes it from its parent. It cannot be restored later
            ' without building the form again.
            Me.Tab_Status.Dispose()
        End If

        ' The party ledger grid gets six text columns. vType_Id and m_id are added with False as
        ' the third argument. Amount is right-aligned for figures.
        With Me.Grd_PartyLedger
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_PartyLedger, "Date", True, 0)
            CreateTextBoxCol(Grd_PartyLedger, "vType_Id", False, 0)
            CreateTextBoxCol(Grd_PartyLedger, "Type", True, 0)
            CreateTextBoxCol(Grd_PartyLedger, "V.No.", True, 0)
            CreateTextBoxCol(Grd_PartyLedger, "Amount", True, 0)
            CreateTextBoxCol(Grd_PartyLedger, "m_id", False, 0)
            .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .RowCount = 0
        End With

        ' Serialized inventory shows the serial box and up to five attribute inputs. Each needs
        ' its visible flag and a non-empty caption. A missing one collapses its column in
        ' Tlp_SerializedInventory: index 0 for the serial and 1 through 5 for the attributes.
        ' Attribute 1 is shown as the two expiry date pickers.
        If Me.Serialized_Inventory = 1 Then
            If Me.Serial_visible = 1 And Len(Me.SerialNumber_Caption) > 0 Then
                Me.Lbl_Serial.Visible = True
                Me.Lbl_Serial.Text = Me.SerialNumber_Caption
                Me.Txt_Serial.Visible = True
            Else
                Me.Tlp_SerializedInventory.ColumnStyles(0).Width = 0
            End If
            If Me.Attrib1_Visible = 1 And Len(Me.Attrib1_Caption) > 0 Then
                Me.Lbl_Attrib1.Visible = True
                Me.Lbl_Attrib1.Text = Me.Attrib1_Caption
                Me.Dt_ExpiryFrom.Visible = True
                Me.Dt_ExpiryTo.Visible = True
            Else
                Me.Tlp_SerializedInventory.ColumnStyles(1).Width = 0
            End If

            If Me.Attrib2_Visible = 1 And Len(Me.Attrib2_Caption) > 0 Then
                Me.Lbl_Attrib2.Visible = True
                Me.Lbl_Attrib2.Text = Me.Attrib2_Caption
                Me.Cmb_Attrib2.Visible = True
            Else
                Me.Tlp_SerializedInventory.ColumnStyles(2).Width = 0
            End If
            If Me.Attrib3_Visible = 1 And Len(Me.Attrib3_Caption) > 0 Then
                Me.Lbl_Attrib3.Visible = True
                Me.Lbl_Attrib3.Text = Me.Attrib3_Caption
                Me.Cmb_Attrib3.Visible = True
            Else
                Me.Tlp_SerializedInventory.ColumnStyles(3).Width = 0
            End If
            If Me.Attrib4_Visible = 1 And Len(Me.Attrib4_Caption) > 0 Then
                Me.Lbl_Attrib4.Visible = True
                Me.Lbl_Attrib4.Text = Me.Attrib4_Caption
                Me.Cmb_Attrib4.Visible = True
            Else
                Me.Tlp_SerializedInventory.ColumnStyles(4).Width = 0
            End If
            If Me.Attrib5_Visible = 1 And Len(Me.Attrib5_Caption) > 0 Then
                Me.Lbl_Attrib5.Visible = True
                Me.Lbl_Attrib5.Text = Me.Attrib5_Caption
                Me.Cmb_Attrib5.Visible = True
            Else
                Me.Tlp_SerializedInventory.ColumnStyles(5).Width = 0
            End If
        Else
            Me.Tlp_SerializedInventory.Visible = False
            ' Without serialized inventory, the panel is hidden and reparented onto the form
            ' itself, taking it out of the container it was designed in.
            Me.Tlp_SerializedInventory.Parent = Me
        End If

        ' This point is reached only when all three settings tables returned rows. SetRecordStatus
        ' is called with lock and then Update_net, after every visibility and caption above has
        ' been applied.
        Call SetRecordStatus("lock")
        Call Update_net()

        ' Tab_Main is searched for a tab whose text exactly equals StartupTab_Name, and the first
        ' match is selected. Removed tabs are no longer in the collection. When nothing matches,
        ' the current selection stays.
        For i = 0 To Me.Tab_Main.TabCount - 1
            If Me.Tab_Main.TabPages(i).Text = Me.StartupTab_Name Then
                Me.Tab_Main.SelectedTab = Me.Tab_Main.TabPages(i)
                Exit For
            End If
        Next

        ' The touch setup hides the compact-search box and lays the main picture exactly over the
        ' category tabs by copying their size, location and anchor. The three pictures load only
        ' when their files exist next to the running assembly.
        If Me.TouchScreen_Visible = 1 Then
            Me.Chk_CompactSearch.Visible = False
            Me.Pic_TouchItems.Size = Me.Tab_TouchItems.Size
            Me.Pic_TouchItems.Location = Me.Tab_TouchItems.Location
            Me.Pic_TouchItems.Anchor = Me.Tab_TouchItems.Anchor
            If System.IO.File.Exists(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & LeftPic_FileName) Then
                Dim picleft As New System.Drawing.Bitmap(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & LeftPic_FileName)
                Me.Pic_TouchLeft.Image = picleft
            End If
            If System.IO.File.Exists(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & TopPic_FileName) Then
                Dim pictop As New System.Drawing.Bitmap(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & TopPic_FileName)
                Me.Pic_TouchTop.Image = pictop
            End If
            If System.IO.File.Exists(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & MainPic_FileName) Then
                Dim picmain As New System.Drawing.Bitmap(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location) & "\" & MainPic_FileName)
                Me.Pic_TouchItems.Image = picmain
            End If

            Dim Ds_CustomerType As DataSet
            ' One tab is created per distinct category that has touch-enabled items of the item
            ' voucher types for this company and fiscal year, sorted by category name. The
            ' category id comes from items.itemscategory_id joined to customer_type.
            Ds_CustomerType = MyDataSet("SELECT distinct customertype_name,itemscategory_id FROM items inner join customer_type on items.itemscategory_id=customer_type.customertype_id WHERE items.touch = 1 and items.VoucherType_Id in (" & Me.Item_VoucherTypeId & ") and items.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and items.companies_id =" & Me.Cmb_Company.SelectedValue & " order by customertype_name", "items")
            For i = 0 To Ds_CustomerType.Tables(0).Rows.Count - 1


                Dim tbPage_Category As New TabPage
                tbPage_Category.Text = Ds_CustomerType.Tables(0).Rows(i).Item("customertype_name")
                Me.Tab_TouchItems.TabPages.Add(tbPage_Category)

                Dim FlowLayoutPanel1 As New FlowLayoutPanel
                FlowLayoutPanel1.Parent = tbPage_Category
                FlowLayoutPanel1.Dock = DockStyle.Fill
                FlowLayoutPanel1.AutoScroll = True
                ' Inside each category, the item query also requires ispostable = 1. A category
                ' whose touch items are all non-postable therefore still gets a tab, but an empty
                ' one. Each tab holds a scrolling FlowLayoutPanel that fills it.
                Dim Ds_Item As DataSet = MyDataSet("SELECT item_id,item_name,pic_filename,item_nameUrdu FROM items WHERE itemscategory_id=" & Ds_CustomerType.Tables(0).Rows(i).Item("itemscategory_id") & " and items.ispostable=1 and items.touch = 1 and items.VoucherType_Id in (" & Me.Item_VoucherTypeId & ") and items.fiscalyear_id=" & Me.Cmb_FiscalYear.SelectedValue & " and items.companies_id =" & Me.Cmb_Company.SelectedValue, "items")
                For ii = 0 To Ds_Item.Tables(0).Rows.Count - 1

                    Dim Btn_Item As New Button
                    With Btn_Item
                        .Tag = Ds_Item.Tables(0).Rows(ii).Item("item_id")
                        .Text = Ds_Item.Tables(0).Rows(ii).Item("item_name")
                        .Parent = FlowLayoutPanel1
                        ' Every button gets the configured width, height and font. When
                        ' pic_filename is not NULL and names an existing file, the picture becomes
                        ' the button background. That value is used as a full path, unlike the
                        ' three form pictures, which are joined to the assembly folder.
                        .Size = New System.Drawing.Size(Me.Touch_ButtonWidth, Me.Touch_ButtonHeight)
                        Dim FontItem As New System.Drawing.Font(Me.Touch_FontName, Me.Touch_FontSize, FontStyle.Regular)
                        .Font = FontItem
                        If Not IsDBNull(Ds_Item.Tables(0).Rows(ii).Item("pic_filename")) Then
                            If System.IO.File.Exists(Ds_Item.Tables(0).Rows(ii).Item("pic_filename")) Then
                                .BackgroundImage = Bitmap.FromFile(Ds_Item.Tables(0).Rows(ii).Item("pic_filename"))
                            End If
                        End If
                        ' The category's position picks the button colour for the first eight
                        ' tabs. The third and sixth tabs share light goldenrod yellow. From the
                        ' ninth tab on, buttons keep the default colour.
                        Select Case i
                            Case 0
                                .BackColor = Color.LightSkyBlue
                            Case 1
                                .BackColor = Color.LightCyan
                            Case 2
                                .BackColor = Color.LightGoldenrodYellow
                            Case 3
                                .BackColor = Color.LightGreen
                            Case 4
                                .BackColor = Color.LightPink
                            Case 5
                                .BackColor = Color.LightGoldenrodYellow
                            Case 6
                                .BackColor = Color.LightYellow
                            Case 7
                                .BackColor = Color.LightSalmon
                        End Select
                        ' Each button carries its item_id in Tag, which is how TouchButton_Clicked
                        ' can tell which item was pressed. The handler is attached to every new
                        ' button.
                        AddHandler .Click, AddressOf TouchButton_Clicked
                    End With
                Next
            Next
        End If

        ' The settlement grid gets ten fixed columns addressed by index. Ids, sequence and edit
        ' status are hidden. The currency column appears only when Currency_Visible is 1. Other
        ' code that fills this grid must keep the same column order.
        If Me.SettlementDetail_Visible = 1 Then
            With Me.Grd_Settlement
                .ColumnCount = 10
                .RowHeadersVisible = False
                .Columns(0).HeaderText = "Trans #"
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Type_Id"
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "Type"
                .Columns(2).Width = 120
                .Columns(3).HeaderText = "Settled Against Voucher m_id"
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Settled Against Voucher"
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).Width = 120
                .Columns(5).HeaderText = "Currency_Id"
                .Columns(5).Visible = False
                .Columns(6).HeaderText = "Currency"
                .Columns(6).Width = 70
                .Columns(6).Visible = IIf(Currency_Visible = 1, True, False)
                .Columns(7).HeaderText = "Amount"
                .Columns(7).Width = 120
                .Columns(8).HeaderText = "Seq_Id"
                .Columns(8).Visible = False
                .Columns(9).HeaderText = "Edit_Status"
                .Columns(9).Visible = False
                .RowCount = 0
            End With
        End If

        ' These assignments run after the combined rules above, so each total panel's final state
        ' comes from its own _visible flag. Example: Tlp_GrandTotal, hidden above because rates
        ' are off, is shown again here if GrandTotal_visible is 1.
        Me.Tlp_PreviousBal.Visible = IIf(Me.PreviousBal_visible = 1, True, False)
        Me.Lbl_PreviousBal.Text = Me.PreviousBal_Caption

        Me.Tlp_TotalWeight.Visible = IIf(Me.TotalWeight_visible = 1, True, False)
        Me.Lbl_TotalWeight.Text = Me.TotalWeight_Caption

        Me.Tlp_TotalAsPerMin.Visible = IIf(Me.TotalAsPerMin_visible = 1, True, False)
        Me.Lbl_TotalAsPerMin.Text = Me.TotalAsPerMin_Caption

        Me.Tlp_TotalAsPerMRP.Visible = IIf(Me.TotalAsPerMRP_visible = 1, True, False)
        Me.Lbl_TotalAsPerMRP.Text = Me.TotalAsPerMRP_Caption

        Me.Tlp_Saving.Visible = IIf(Me.TotalSaving_visible = 1, True, False)
        Me.Lbl_Saving.Text = Me.TotalSaving_Caption

        Me.Tlp_SubTotalBeforeDisc.Visible = IIf(Me.SubTotalBeforeDisc_visible = 1, True, False)
        Me.Lbl_SubTotalBeforeDisc.Text = Me.SubTotalBeforeDisc_Caption

        Me.Tlp_TotalTradeOffer.Visible = IIf(Me.TotalTradeOffer_visible = 1, True, False)
        Me.Lbl_TotalTradeOffer.Text = Me.TotalTradeOffer_Caption

        Me.Tlp_TotalDistDisc.Visible = IIf(Me.TotalDistDisc_visible = 1, True, False)
        Me.Lbl_TotalDistDisc.Text = Me.TotalDistDisc_Caption

        Me.Tlp_TotalSoleDisc.Visible = IIf(Me.TotalSoleDisc_visible = 1, True, False)
        Me.Lbl_TotalSoleDisc.Text = Me.TotalSoleDisc_Caption

        Me.Tlp_TotalDisc.Visible = IIf(Me.TotalDisc_visible = 1, True, False)
        Me.Lbl_TotalDisc.Text = Me.TotalDisc_Caption

        Me.Tlp_TotalDisc2.Visible = IIf(Me.TotalDisc2_visible = 1, True, False)
        Me.Lbl_TotalDisc2.Text = Me.TotalDisc2_Caption

        Me.Tlp_SubTotalBeforeTax.Visible = IIf(Me.SubTotalBeforeTax_visible = 1, True, False)
        Me.Lbl_SubTotalBeforeTax.Text = Me.SubTotalBeforeTax_Caption

        Me.Tlp_TotalTax.Visible = IIf(Me.TotalTax_visible = 1, True, False)
        Me.Lbl_TotalTax.Text = Me.TotalTax_Caption

        ' The foreign-currency grand total shows when either the second quantity or the currency
        ' is enabled.
        Me.Tlp_GrandTotalForex.Visible = IIf(Me.Qty2_Visible = 1 Or Me.Currency_Visible = 1, True, False)
        Me.Tlp_GrandTotal.Visible = IIf(Me.GrandTotal_visible = 1, True, False)
        Me.Lbl_GrandTotal.Text = Me.GrandTotal_Caption

        Me.Tlp_FreightTotal.Visible = IIf(Me.FreightTotal_visible = 1, True, False)
        Me.Lbl_FreightTotal.Text = Me.FreightTotal_Caption

        Me.Tlp_TotalAfterFreight.Visible = IIf(Me.TotalAfterFreight_visible = 1, True, False)
        Me.Lbl_TotalAfterFreight.Text = Me.TotalAfterFreight_Caption

        Me.Tlp_TotalAfterSpecialDiscount.Visible = IIf(Me.TotalAfterSpecialDiscount_visible = 1, True, False)
        Me.Lbl_TotalAfterSpecialDiscount.Text = Me.TotalAfterSpecialDiscount_Caption

        Me.Tlp_TotalAfterPreviousBal.Visible = IIf(Me.TotalAfterPreviousBal_visible = 1, True, False)
        Me.Lbl_TotalAfterPreviousBal.Text = Me.TotalAfterPreviousBal_Caption

        Me.Tlp_AmountTendered.Visible = IIf(Me.CashTender_Visible = 1, True, False)

        Me.Tlp_ChangeReturn.Visible = IIf(Me.ChangeReturn_visible = 1, True, False)
        Me.Lbl_ChangeReturn.Text = Me.ChangeReturn_Caption


        Me.Tlp_TotalAfterPaid.Visible = IIf(Me.TotalAfterPaid_visible = 1, True, False)
        Me.Lbl_TotalAfterPaid.Text = Me.TotalAfterPaid_Caption

        Me.Tlp_ValueAddition.Visible = IIf(Me.TotalValueAddition_visible = 1, True, False)
        Me.Lbl_ValueAddition.Text = Me.TotalValueAddition_Caption

        Me.Tlp_AmountAfterValueAddion.Visible = IIf(Me.AmountAfterValueAddion_visible = 1, True, False)
        Me.Lbl_AmountAfterValueAddion.Text = Me.AmountAfterValueAddion_Caption

        ' The carry and zakat totals prefix their caption with Total, so a Carry_Caption of Porter
        ' gives Total Porter. The carry entry panel shares the same flag.
        Me.Tlp_TotalCarry.Visible = IIf(Me.Carry_Visible = 1, True, False)
        Me.Lbl_TotalCarry.Text = "Total " & Me.Carry_Caption

        Me.Tlp_CarryWala.Visible = IIf(Me.Carry_Visible = 1, True, False)

        Me.Tlp_TotalZakat.Visible = IIf(Me.Zakat_Visible = 1, True, False)
        Me.Lbl_TotalZakat.Text = "Total " & Me.Zakat_Caption

        ' The item comparison grid's first column is headed with Lbl_PartyName's text, set from
        ' PartyName_Caption above. The other headers are fixed and later code refers to them by
        ' name.
        With Me.Grd_ItemComparison
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False
            .RowHeadersVisible = False
            CreateTextBoxCol(Grd_ItemComparison, Lbl_PartyName.Text, True, 0)
            CreateTextBoxCol(Grd_ItemComparison, "Date", True, 0)
            CreateTextBoxCol(Grd_ItemComparison, "Inv.#/Ref.", True, 0)
            CreateTextBoxCol(Grd_ItemComparison, "Rate", True, 0)
            CreateTextBoxCol(Grd_ItemComparison, "Unit", True, 0)
            .Columns("Date").Width = 80
            .Columns("Inv.#/Ref.").Width = 65
            .Columns("Rate").Width = 70
            .Columns("Unit").Width = 50
            .Columns("Inv.#/Ref.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        ' For master-linked voucher types, the item-wise linked tab is removed, and the names of
        ' all voucher types in MasterLinked_VoucherTypeId are gathered to label the linked panel
        ' and one grid column.
        If Me.MasterLinked = 1 Then
            Tab_LinkedTrans.TabPages.Remove(Tab_LinkedTransItem)
            v_name = ""
            Dim RecordSet_vtype As DataSet = MyDataSet("select * from vouchertype where vouchertype_id in (" & Me.MasterLinked_VoucherTypeId & ")", "vouchertype")
            For i = 0 To RecordSet_vtype.Tables(0).Rows.Count - 1
                ' v_name becomes a comma-separated list of names. Example: Order and Quotation
                ' give Order, Quotation, so the label reads Select from Order, Quotation. If no
                ' type is found, v_name stays empty.
                v_name = IIf(v_name = "", RecordSet_vtype.Tables(0).Rows(i).Item("vouchertype_name"), v_name & ", " & RecordSet_vtype.Tables(0).Rows(i).Item("vouchertype_name"))
            Next
            Lbl_LinkedTrans.Text = "Select from " & v_name

            With Me.Grd_LinkedTransM
                .AllowUserToResizeColumns = False
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_LinkedTransM, "Id", False, 0)
                CreateTextBoxCol(Grd_LinkedTransM, "#", True, 0)
                CreateTextBoxCol(Grd_LinkedTransM, "Date", True, 0)
                CreateTextBoxCol(Grd_LinkedTransM, "Party_id", False, 0)
                CreateTextBoxCol(Grd_LinkedTransM, "Party", True, 0)
                CreateTextBoxCol(Grd_LinkedTransM, "Amount", True, 0)
                .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Dim fontx As New System.Drawing.Font("Segoe UI", 8, FontStyle.Regular)
                .ColumnHeadersDefaultCellStyle.Font = fontx
                .DefaultCellStyle.Font = fontx
            End With

            With Me.Grd_LinkedTransD
                .AllowUserToResizeColumns = False
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_LinkedTransD, "d_Id", False, 0)
                CreateTextBoxCol(Grd_LinkedTransD, "Item Name", True, 0)
                CreateTextBoxCol(Grd_LinkedTransD, "Qty", True, 0)
                CreateTextBoxCol(Grd_LinkedTransD, "Rate", True, 0)
                CreateTextBoxCol(Grd_LinkedTransD, "Tax", True, 0)
                CreateTextBoxCol(Grd_LinkedTransD, "Amount", True, 0)
                .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Dim fontx As New System.Drawing.Font("Segoe UI", 8, FontStyle.Regular)
                .ColumnHeadersDefaultCellStyle.Font = fontx
                .DefaultCellStyle.Font = fontx
            End With

            With Me.Grd_LinkedTransItemM
                .AllowUserToResizeColumns = False
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_LinkedTransItemM, "Item_id", False, 0)
                CreateTextBoxCol(Grd_LinkedTransItemM, "Item Name", True, 0)
                ' This column is named after v_name plus Qty, and the alignment line below looks
                ' it up by the same name. Example: Order, Quotation Qty. With an empty v_name the
                ' header is just a space followed by Qty.
                CreateTextBoxCol(Grd_LinkedTransItemM, v_name & " Qty", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemM, "Qty in Hand", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemM, "Bal Qty", True, 0)
                .Columns(v_name & " Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("Qty in Hand").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("Bal Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Dim fontx As New System.Drawing.Font("Segoe UI", 8, FontStyle.Regular)
                .ColumnHeadersDefaultCellStyle.Font = fontx
                .DefaultCellStyle.Font = fontx
            End With
            With Me.Grd_LinkedTransItemD
                .AllowUserToResizeColumns = False
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_LinkedTransItemD, "d_id", False, 0)
                CreateTextBoxCol(Grd_LinkedTransItemD, "#", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemD, "Date", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemD, "Party Name", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemD, "Qty", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemD, "Rate", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemD, "Tax", True, 0)
                CreateTextBoxCol(Grd_LinkedTransItemD, "Amount", True, 0)
                .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Dim fontx As New System.Drawing.Font("Segoe UI", 8, FontStyle.Regular)
                .ColumnHeadersDefaultCellStyle.Font = fontx
                .DefaultCellStyle.Font = fontx
            End With

        End If

        ' Party aging builds a summary grid with a total and eight age buckets, with all nine
        ' columns 65 wide. The detail grid has three document columns followed by the same eight
        ' buckets.
        If Me.Aging_Visible = 1 Then
            Lbl_PartyAging.Text = "Party Aging"
            With Me.Grd_PartyAgingSummary
                .AllowUserToResizeColumns = False
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_PartyAgingSummary, "Total Balance", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, "1~30 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, "31~45 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, "46~60 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, "61~90 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, "91~120 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, "121~240 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, "241~365 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingSummary, ">365 Days", True, 0)
                Dim l As Integer
                For l = 0 To 8
                    .Columns(l).Width = 65
                Next
                Dim fontx As New System.Drawing.Font("Segoe UI", 8, FontStyle.Regular)
                .ColumnHeadersDefaultCellStyle.Font = fontx
                .DefaultCellStyle.Font = fontx
            End With

            With Me.Grd_PartyAgingDetail
                .AllowUserToResizeColumns = False
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                CreateTextBoxCol(Grd_PartyAgingDetail, "Doc. Type", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "#", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "Due Date", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "1~30 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "31~45 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "46~60 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "61~90 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "91~120 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "121~240 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, "241~365 Days", True, 0)
                CreateTextBoxCol(Grd_PartyAgingDetail, ">365 Days", True, 0)
                Dim l As Integer
                ' In the detail grid, only the bucket columns at indices 3 through 10 are narrowed
                ' to 55. Doc. Type, # and Due Date keep their default widths.
                For l = 3 To 10
                    .Columns(l).Width = 55
                Next
                Dim fontx As New System.Drawing.Font("Segoe UI", 8, FontStyle.Regular)
                .ColumnHeadersDefaultCellStyle.Font = fontx
                .DefaultCellStyle.Font = fontx
            End With

        End If

    End Sub

End Class
