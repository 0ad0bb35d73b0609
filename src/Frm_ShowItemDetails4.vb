''' <summary>
''' Shows, in a dialog, past sale-tax transaction lines for the item in the current row of the
''' source invoice's grid, with one tab and one read-only grid for each voucher type in which that
''' item appears. The caller sets SourceForm and SourceControl before the form loads, and the
''' control's name picks the filter: this voucher type, this voucher type and this customer, or
''' another voucher type and this customer. For each voucher type, Load copies that type's settings
''' from vouchertype_trans and vouchertype_item into the class fields, then calls SetupDetailGrid to
''' build columns from those fields and Fill_Detail to query and add rows. The fields must therefore
''' hold the current type's settings during both calls. The toolbar buttons and a cell double-click
''' open the selected row's transaction or its item, using the tab's Name as the voucher type id.
''' </summary>
Public Class Frm_ShowItemDetails4
    ''' <summary>
    ''' Must be set before Load runs. Its Tag is read as the current voucher type id. Its item
    ''' grid's current row supplies the item id, and its customer, company and fiscal-year combos
    ''' supply the other query keys. Its serial and attribute captions are copied into this form.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice4
    ''' <summary>
    ''' Only its name is read, late-bound, in Load and Fill_Detail, to choose which voucher type and
    ''' customer filters apply.
    ''' </summary>
    Public SourceControl As Object
#Region " Function Level Variables "
    ''' <summary>
    ''' These hold one voucher type's row from vouchertype_trans. Load overwrites them for every
    ''' tab, so they describe the tab being built while SetupDetailGrid and Fill_Detail read them.
    ''' The flags are compared with 1 to decide column visibility.
    ''' </summary>
    Dim Party_VoucherTypeId As Object
    Dim Item_VoucherTypeId As Object
    Dim BarcodeActive As Object
    Dim QtyPositve As Object
    Dim RateColumnVisible As Object
    Dim TaxColumnVisible As Object
    Dim DetailLinked As Object
    Dim DetailLinked_VoucherTypeId As Object
    Dim PrintType_Id As Object
    Dim PaymentTermsVisible As Object
    Dim VehicleVisible As Object
    Dim FreightVisible As Object
    Dim LetterHead_Id As Object
    Dim WeightVisible As Object
    Dim LetterHeadEnabled As Object
    Dim PartyHistory_Visible As Object
    Dim PartyBalance_Visible As Object
    Dim ItemHistory_Visible As Object
    Dim ItemBalance_Visible As Object
    Dim LocationEnabled As Object
    Dim Location_Id As Object
    Dim ItemBalanceQtySerial_Load As Object
    Dim ClipBoard_Enabled As Object
    Dim Packing_Enabled As Object
    Dim PackingLoose_Enabled As Object
    Dim Picture_Enabled As Object
    Dim Description_Enabled As Object
    Dim PartyName_Caption As Object
    Dim PartyType_Caption As Object
    Dim Location_Caption As Object
    Dim Remarks_Caption As Object
    Dim Ref_Caption As Object
    Dim PaymentTerms_Caption As Object
    Dim FreightAccount_Caption As Object
    Dim Vehicle_Caption As Object
    Dim FreightAmount_Caption As Object
    Dim Middleman_Caption As Object
    Dim Representative_caption As Object
    Dim Inline_Editing As Object
    Dim FOC_Active As Object
    Dim FOC_Editable As Object
    Dim AddByCategory_Visible As Object
    Dim AutoRefreshAfterDataManipulation As Object
    Dim CurrencyVoucherType_Id As Object
    Dim Unit_Visible As Object
    Dim Currency_Visible As Object
    Dim Middleman_Visible As Object
    Dim Rep_Visible As Object
    Dim Discount_Visible As Object
    Dim TO_Active As Object
    Dim TO_Editable As Object
    Dim TagPrintType_id As Object
    Dim SavingColumn_Visible As Object
    Dim TouchScreen_Visible As Object
    Dim ItemReScan_Action As Object
    Dim AskOnQtyIncrement As Object
    Dim TermsConditions_Text As Object
    Dim SmsToSend_Id As Object
    Dim UpdateItemRate_Visible As Object
    Dim ReturnedQty_Visible As Object
    Dim LineRemarks_Visible As Object
    Dim Job_Visible As Object
    Dim Job_VoucherTypeId As Object
    Dim Qty2_Visible As Object
    Dim Qty2_Caption As Object
    Dim LastRateApplyOn_ItemId As Object
    Dim LastRateApplyOn_Serial As Object
    Dim LastRateApplyOn_Attrib1 As Object
    Dim LastRateApplyOn_Attrib2 As Object
    Dim LastRateApplyOn_Attrib3 As Object
    Dim LastRateApplyOn_Attrib4 As Object
    Dim LastRateApplyOn_Attrib5 As Object
    Dim PrintWithoutPreview_Enabled As Object
    Dim ItemCost_Visible As Object
    Dim DefaultSaveButton As Object
    Dim ItemSearchfromStart As Object
    Dim DetailScreenAppearance As Object
    Dim DiscTender_Visible As Object
    Dim CashTender_Visible As Object
    Dim CashAdj_Visible As Object
    Dim PastTransactions_Visible As Object
    Dim AddByBarcode_Visible As Object
    Dim UpdateBalanceAtEveryTransaction As Object
    Dim PreviousBalance_Visible As Object
    Dim DefaultCustomer_Visible As Object
    Dim AutoPrintAfterSave_Enabled As Object
    Dim AutoAddNewAfterSave_Enabled As Object
    Dim RateMinMaxWarning_Enabled As Object
    Dim F4_TransVoucherTypeId As Object
    Dim AutoCreateCust_Enabled As Object
    Dim CustomerAutoCreateAccHead_CoaId As Object
    Dim Middleman_VoucherTypeId As Object
    Dim Rep_VoucherTypeId As Object
    Dim Location_VoucherTypeId As Object
    Dim ref_visible As Object
    Dim date_visible As Object
    Dim location_visible As Object
    Dim custType_visible As Object
    Dim remarks_visible As Object
    Dim LetterHead_visible As Object
    Dim FreightRebate_visible As Object
    Dim CustNameCellNumber_visible As Object
    Dim CategorisedPrinting_CustTypeId As Object
    Dim RefDate_Visible As Object
    Dim RefDate_Caption As Object
    Dim Company_Id As Object
    Dim FiscalYear_id As Object
    Dim ContraEntryType_Id As Object
    Dim ContraFixedCoa_Id As Object
    Dim ContraGainCoa_Id As Object
    Dim ContraDiscCoa_Id As Object
    Private ContraFreightCoa_Id As Object
    Dim ContraGst1Coa_Id As Object
    Dim ContraGst2Coa_Id As Object
    Dim ContraWHTcoa_Id As Object
    Dim FromLocationD_Visible As Object
    Dim ToLocationD_Visible As Object
    Dim Tax2_visible As Object
    Dim FOC_StockOutward_ValueDeduct As Object
    Dim WHT1_visible As Object
    Dim CustomersLetterheadLink_Enabled As Object
    Dim Serial_visible As Object
    Dim Attrib1_Visible As Object
    Dim Attrib2_Visible As Object
    Dim Attrib3_Visible As Object
    Dim Attrib4_Visible As Object
    Dim Attrib5_Visible As Object
    Dim FromLocationD_Caption As Object
    Dim ToLocationD_Caption As Object
    Dim Party_Visible As Object
    Dim JobTransLink_Strict As Object
    Dim StartupTab_Name As Object
    Dim ShowResult_Auto As Object
    Dim Folio_Visible As Object
    Dim FolioType_Id As Object
    Dim DisplayNumberType_Id As Object
    Dim DisplayNumber_Visible As Object
    Dim Against_VoucherTypeId As Object
    Dim AgainstCoaLink As Object
    Dim AgainstVoucherType_Visible As Object
    Dim ValueAddition_Visible As Object
    Dim ConvertBalanceAsSpecialDiscount As Object
    Dim QtyEditableInLinkedDetail As Object
    Dim DetailColumn_Sorting As Object
    Dim SeqIdDetail_Visible As Object
    Dim TransIdDetail_Visible As Object
    Dim DeleteDisplayedData_visible As Object
    Dim SmsDisplayedData_Visible As Object
    Dim ShowResult_Compact As Object
    Dim ItemId_Visible As Object
    Dim AmountInWords_Visible As Object
    Dim PartyId_Visible As Object
#End Region
    ''' <summary>
    ''' These captions come from vouchertype_item and become column header texts. Fill_Detail later
    ''' finds those columns by the same texts, so a caption must not change between building a grid
    ''' and filling it.
    ''' </summary>
    Dim DiscPrice_Caption As String
    Dim RetailPrice_Caption As String
    Dim DiscPricePerPiece_Caption As String
    Dim DiscPricePerPack_Caption As String
    Dim RetailPricePerPiece_Caption As String
    Dim RetailPricePerPack_Caption As String
    Dim Barcode_Caption As String
    Dim BarcodePerPiece_Caption As String
    Dim BarcodePerPack_Caption As String
    Dim Weight_Caption As String
    Dim WeightPerPiece_Caption As String
    Dim WeightPerPack_Caption As String
    ''' <summary>
    ''' Copied from SourceForm in Load, but only when the voucher type has at least one settings
    ''' row. A value of 1 is required before any serial or attribute column can be shown.
    ''' </summary>
    Dim Serialized_Inventory As Integer
    Dim SerialNumber_Caption As String
    Dim Attrib1_Caption As String
    Dim Attrib2_Caption As String
    Dim Attrib3_Caption As String
    Dim Attrib4_Caption As String
    Dim Attrib5_Caption
    ''' <summary>
    ''' Closes the dialog (its ShowDialog returns to the invoice). The Escape key in the KeyPress
    ''' handler comes here as well.
    ''' </summary>
    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        Me.Close()
    End Sub
    Private Sub Frm_ShowItemDetails_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Keys.Escape is 27, which is also the Escape character's code, so comparing Asc of the
        ' typed character matches the Escape key. Setting Handled keeps the character from being
        ' processed further.
        Select Case Asc(e.KeyChar)
            Case Is = System.Windows.Forms.Keys.Escape
                e.Handled = True
                tb_Close_Click(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Builds one tab and grid per voucher type, in place of the designer's placeholder tab.
    ''' </summary>
    Public Sub Frm_ShowItemDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim MasterDataS As DataSet
        Dim Str As String = ""
        ' A name that matches none of the cases leaves Str empty, so the tabs then cover every
        ' voucher type in which the item appears.
        Select Case SourceControl.name
            Case Is = "Tb_ItemAndThisVTypeHistory1"
                ' SourceForm.Tag holds the invoice's own voucher type id and is concatenated
                ' straight into the SQL text.
                Str = " and saletax_m.vouchertype_id=" & SourceForm.Tag
            Case Is = "Tb_ItemAndThisVTypeThisCustHistory1"
                Str = " and saletax_m.vouchertype_id=" & SourceForm.Tag & " and saletax_m.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)
            Case Is = "Tb_ItemAndOtherVTypeThisCustHistory"
                Str = " and saletax_m.vouchertype_id=" & SourceForm.ItemHistoryOtherVtypeThisCust_VouchertypeId & " and saletax_m.customer_id=" & Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)
        End Select
        ' "where true" lets each optional filter start with " and". The item id is the "Item #"
        ' cell of the source grid's current row. Rows are distinct per voucher type and ordered by
        ' vouchertype.seq_id, which fixes the tab order.
        MasterDataS = Common.MyDataSet("select distinct saletax_m.vouchertype_id as v_id, vouchertype.vouchertype_name from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id where true " & Str & " and saletax_d.item_id=" & SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value & " order by vouchertype.seq_id", "saletax_m")
        ' The placeholder tab is index 0 because the designer added it first; it goes before the
        ' tabs are added (Mono's tab control leaves the page shown after a removed selected page
        ' out of sight). Grd_Results on it is only used as a font source.
        Me.Tab_History.TabPages.RemoveAt(0)
        ' Each pass builds one tab. If the type has no settings row, its tab is removed again. If
        ' its item parameters are missing, the whole load stops.
        For I As Integer = 0 To MasterDataS.Tables(0).Rows.Count - 1
            ' The first argument is the tab's key, which becomes its Name. The voucher type id is
            ' therefore the Name, which the next line, RemoveByKey and both toolbar handlers rely
            ' on. The second argument is the visible tab text.
            Tab_History.TabPages.Add(MasterDataS.Tables(0).Rows(I).Item("v_id"), MasterDataS.Tables(0).Rows(I).Item("vouchertype_name"))
            Dim DGV As New DataGridView
            DGV.Parent = Tab_History.TabPages.Item(CStr(MasterDataS.Tables(0).Rows(I).Item("v_id").ToString))
            DGV.Dock = DockStyle.Fill
            DGV.Font = Grd_Results.Font
            DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DGV.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            DGV.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            DGV.BackgroundColor = Color.White
            ' With EditProgrammatically the user cannot type into cells; only code changes values.
            DGV.EditMode = DataGridViewEditMode.EditProgrammatically
            ' The grid is named after the voucher type id, for example "Grd_7" for id 7. The
            ' toolbar handlers find the grid by type instead of by name.
            DGV.Name = "Grd_" & MasterDataS.Tables(0).Rows(I).Item("v_id")
            Dim f As New System.Drawing.Font("Segoe UI", 9, FontStyle.Regular)
            DGV.Font = f
            DGV.Visible = True
            ' A double-click runs the same handler as ToolStripButton1, so it opens the
            ' transaction of the grid's current row. The event's own sender and arguments are not
            ' used to pick the row.
            AddHandler DGV.CellDoubleClick, AddressOf ToolStripButton1_Click
            Dim DettailDataS As DataSet
            ' Settings are read for the company and fiscal year currently selected on the source
            ' invoice.
            DettailDataS = Common.MyDataSet("select * from vouchertype_trans where company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & MasterDataS.Tables(0).Rows(I).Item("v_id"), "vouchertype_trans")
            ' If several rows match, the last row's values win. If none match, the voucher type
            ' gets no tab.
            For J As Integer = 0 To DettailDataS.Tables(0).Rows.Count - 1
                With DettailDataS.Tables(0).Rows(J)
                    ' These SourceForm copies repeat on every settings row and every tab, with the
                    ' same values each time.
                    Serialized_Inventory = SourceForm.Serialized_Inventory
                    SerialNumber_Caption = SourceForm.SerialNumber_Caption
                    Attrib1_Caption = SourceForm.Attrib1_Caption
                    Attrib2_Caption = SourceForm.Attrib2_Caption
                    Attrib3_Caption = SourceForm.Attrib3_Caption
                    Attrib4_Caption = SourceForm.Attrib4_Caption
                    Attrib5_Caption = SourceForm.Attrib5_Caption
                    Party_VoucherTypeId = .Item("Party_VoucherTypeId")
                    Item_VoucherTypeId = .Item("Item_VoucherTypeId")
                    BarcodeActive = .Item("BarcodeActive")
                    QtyPositve = .Item("QtyPositve")
                    RateColumnVisible = .Item("RateColumnVisible")
                    TaxColumnVisible = .Item("TaxColumnVisible")
                    DetailLinked = .Item("DetailLinked")
                    DetailLinked_VoucherTypeId = .Item("DetailLinked_VoucherTypeId")
                    TO_Active = .Item("TO_Active")
                    TO_Editable = .Item("TO_Editable")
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
                    ItemBalance_Visible = .Item("ItemBalance_Visible")
                    ItemBalanceQtySerial_Load = .Item("ItemBalanceQtySerial_Load")
                    ClipBoard_Enabled = .Item("ClipBoard_Enabled")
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
                    FOC_Active = .Item("FOC_Active")
                    AddByCategory_Visible = .Item("AddByCategory_Visible")
                    AutoRefreshAfterDataManipulation = .Item("AutoRefreshAfterDataManipulation")
                    CurrencyVoucherType_Id = .Item("CurrencyVoucherType_Id")
                    Unit_Visible = .Item("Unit_Visible")
                    Currency_Visible = .Item("Currency_Visible")
                    Middleman_Visible = .Item("Middleman_Visible")
                    Rep_Visible = .Item("Rep_Visible")
                    Discount_Visible = .Item("Discount_Visible")
                    TagPrintType_id = .Item("TagPrintType_id")
                    SavingColumn_Visible = .Item("SavingColumn_Visible")
                    TouchScreen_Visible = .Item("TouchScreen_Visible")
                    ItemReScan_Action = .Item("ItemReScan_Action")
                    AskOnQtyIncrement = .Item("AskOnQtyIncrement")
                    TermsConditions_Text = .Item("TermsConditions_Text")
                    SmsToSend_Id = .Item("SmsToSend_Id")
                    UpdateItemRate_Visible = .Item("UpdateItemRate_Visible")
                    ReturnedQty_Visible = .Item("ReturnedQty_Visible")
                    LineRemarks_Visible = .Item("LineRemarks_Visible")
                    Job_Visible = .Item("Job_Visible")
                    Job_VoucherTypeId = .Item("Job_VoucherTypeId")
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
                End With
            Next
            ' Removing the tab by its key also removes the grid that was just parented to it.
            If DettailDataS.Tables(0).Rows.Count = 0 Then
                Tab_History.TabPages.RemoveByKey(CStr(MasterDataS.Tables(0).Rows(I).Item("v_id").ToString))
                Continue For
            End If
            ' Item_VoucherTypeId is placed inside an IN list, so it may hold a single id or a
            ' comma-separated list of ids. When several rows match, the last one's captions are
            ' kept.
            Dim DtsItemParameters As DataSet = Common.MyDataSet("select * from vouchertype_item where company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & Item_VoucherTypeId & ")", "vouchertype_item")
            For J As Integer = 0 To DtsItemParameters.Tables(0).Rows.Count - 1
                With DtsItemParameters.Tables(0).Rows(J)
                    DiscPrice_Caption = .Item("DiscPrice_Caption")
                    RetailPrice_Caption = .Item("RetailPrice_Caption")
                    ' The barcode column header comes from the per-piece barcode caption.
                    Barcode_Caption = .Item("BarcodePerPiece_Caption")
                    Weight_Caption = .Item("Weight_Caption")
                End With
            Next
            ' Exit Sub stops the whole Load. The remaining voucher types get no tab.
            If DtsItemParameters.Tables(0).Rows.Count = 0 Then
                MsgBox("Item parameters not properly setup.", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' False leaves out the "Link #" and "Link Dt" columns. The columns must exist before
            ' Fill_Detail runs, because every cell is addressed by its column name.
            SetupDetailGrid(DGV, False)
            ' Arguments are the tab's voucher type id, the item id from the source grid's current
            ' row, and the selected customer id converted through Decimal to Int64. Fill_Detail
            ' applies the customer only for the two customer-history controls.
            Fill_Detail(DGV, CInt(MasterDataS.Tables(0).Rows(I).Item("v_id")), SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value, Convert.ToInt64(Common.MyConvertToDecimal(SourceForm.SlcMultiCombo_Customer.MyId)))
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the grid's column set from the current settings fields. Hidden columns still carry
    ''' ids that other methods read: "Trans #" holds the detail id used by the value-addition
    ''' lookup, and "SaletaxM_Id" holds the master id used to open a voucher.
    ''' </summary>
    Public Sub SetupDetailGrid(ByVal Grd As DataGridView, ByVal Linked_Grid As Boolean)
        With Grd
            ' Setting ColumnCount to 0 drops any existing columns first, so calling this again on
            ' the same grid rebuilds it instead of appending to it.
            .ColumnCount = 0
            .RowHeadersVisible = False
            Common.CreateTextBoxCol(Grd, "Trans #", IIf(TransIdDetail_Visible = 1, True, False), 0)
            Common.CreateTextBoxCol(Grd, "SaletaxM_Id", False, 0)
            Common.CreateTextBoxCol(Grd, "#", True, 0)
            Common.CreateTextBoxCol(Grd, "Dated", True, 0)
            Common.CreateTextBoxCol(Grd, "customer_id", False, 0)
            ' The party column's header is PartyName_Caption itself. Fill_Detail looks it up by
            ' that same caption.
            Common.CreateTextBoxCol(Grd, PartyName_Caption, IIf(Party_Visible = 1, True, False), 0)
            If Linked_Grid Then
                Common.CreateTextBoxCol(Grd, "Link #", IIf(DetailLinked = 1, True, False), 0)
                Common.CreateTextBoxCol(Grd, "Link Dt", IIf(DetailLinked = 1, True, False), 0)
            End If
            Common.CreateTextBoxCol(Grd, "Job_SaleTaxD_id", False, 0)
            Common.CreateTextBoxCol(Grd, "Order", IIf(Job_Visible = 1, True, False), 0)
            Common.CreateTextBoxCol(Grd, "From Location #", False, 0)
            ' The From and To location columns are also named by captions from the settings row,
            ' and each has a hidden id column beside it.
            Common.CreateTextBoxCol(Grd, FromLocationD_Caption, IIf(FromLocationD_Visible = 1, True, False), 0)
            Common.CreateTextBoxCol(Grd, "To Location #", False, 0)
            Common.CreateTextBoxCol(Grd, ToLocationD_Caption, IIf(ToLocationD_Visible = 1, True, False), 0)
            ' The first four characters of DetailColumn_Sorting set the order of the item (I),
            ' quantity (Q), rate (R) and amount (A) column groups. For example, "IRQA" puts rate
            ' columns before quantity columns. A position past the end of the string, or any other
            ' letter, adds nothing. Fill_Detail writes to columns in all four groups, so the
            ' string needs each letter for the fill to find them.
            For j As Integer = 1 To 4
                Select Case Mid(DetailColumn_Sorting, j, 1)
                    Case "I"
                        SetupDetailGrid_I(Grd)
                    Case "Q"
                        SetupDetailGrid_Q(Grd)
                    Case "R"
                        SetupDetailGrid_R(Grd)
                    Case "A"
                        SetupDetailGrid_A(Grd)
                End Select
            Next
            Common.CreateTextBoxCol(Grd, "Linked with", IIf(DetailLinked = 1, True, False), 0)
            Common.CreateTextBoxCol(Grd, "DC", False, 0)
            Common.CreateTextBoxCol(Grd, "S.No.", IIf(SeqIdDetail_Visible = 1, True, False), 0)
            Common.CreateTextBoxCol(Grd, "Weight", IIf(WeightVisible = 1, True, False), 0)
            Common.CreateTextBoxCol(Grd, "Edit_Status", False, 0)
            Common.CreateTextBoxCol(Grd, "Type", False, 0)
        End With
        ' All columns are made unsortable, so the rows keep the newest-first order from the query.
        For Each DGVCol As DataGridViewColumn In Grd.Columns
            DGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    Private Sub SetupDetailGrid_I(ByVal Grd As DataGridView)
        Common.CreateTextBoxCol(Grd, "Item #", False, 0)
        Common.CreateTextBoxCol(Grd, Barcode_Caption, IIf(BarcodeActive = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Item / Product Name", False, 0)
        Common.CreateTextBoxCol(Grd, "Particulars/Description", IIf(LineRemarks_Visible = 1, True, False), 0)
        ' A serial or attribute column is visible only if inventory is serialized, its caption is
        ' non-empty and its own flag is 1. For example, with Serialized_Inventory 1,
        ' Attrib1_Visible 1 and an empty Attrib1_Caption, the column stays hidden.
        Common.CreateTextBoxCol(Grd, SerialNumber_Caption, IIf((Serialized_Inventory = 1 And Len(SerialNumber_Caption) > 0) And Serial_visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, Attrib1_Caption, IIf((Serialized_Inventory = 1 And Len(Attrib1_Caption) > 0) And Attrib1_Visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, Attrib2_Caption, IIf((Serialized_Inventory = 1 And Len(Attrib2_Caption) > 0) And Attrib2_Visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, Attrib3_Caption, IIf((Serialized_Inventory = 1 And Len(Attrib3_Caption) > 0) And Attrib3_Visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, Attrib4_Caption, IIf((Serialized_Inventory = 1 And Len(Attrib4_Caption) > 0) And Attrib4_Visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, Attrib5_Caption, IIf((Serialized_Inventory = 1 And Len(Attrib5_Caption) > 0) And Attrib5_Visible = 1, True, False), 0)
    End Sub
    Private Sub SetupDetailGrid_Q(ByVal Grd As DataGridView)
        Common.CreateTextBoxCol(Grd, "Qty. Type", IIf(FOC_Active = 1, True, False), 0)
        ' The quantity header contains a line break (vbCrLf). Fill_Detail builds the identical
        ' string to find this column.
        Common.CreateTextBoxCol(Grd, Qty2_Caption, IIf(Qty2_Visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Qty" & vbCrLf & "(C)", True, 0)
        Common.CreateTextBoxCol(Grd, "QtyUnit_id(C)", False, 0)
        Common.CreateTextBoxCol(Grd, "Qty Unit" & vbCrLf & "(C)", IIf(Unit_Visible = 1, True, False), 0)
    End Sub
    Private Sub SetupDetailGrid_R(ByVal Grd As DataGridView)
        Common.CreateTextBoxCol(Grd, "CurrencyRate_id", False, 0)
        ' The rate column and its unit column take their headers from DiscPrice_Caption. The unit
        ' column shows only when both the rate and unit flags are 1.
        Common.CreateTextBoxCol(Grd, DiscPrice_Caption, IIf(RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "RateUnitC_id", False, 0)
        Common.CreateTextBoxCol(Grd, DiscPrice_Caption & " Unit", IIf((RateColumnVisible = 1 And Unit_Visible = 1), True, False), 0)
    End Sub
    Private Sub SetupDetailGrid_A(ByVal Grd As DataGridView)
        Common.CreateTextBoxCol(Grd, "AmountMax", False, 0)
        ' Every amount-group column needs RateColumnVisible = 1 to show, plus its own flag where
        ' it has one. "AmountMax" is always hidden.
        Common.CreateTextBoxCol(Grd, "Trade Offer", IIf(TO_Active = 1 And RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Disc.%", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Disc. Value", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Tax Value", IIf(TaxColumnVisible = 1 And RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Tax2 Value", IIf(Tax2_visible = 1 And RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "WHT1 Value", IIf(WHT1_visible = 1 And RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Amount", IIf(RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Value Added", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, DiscPrice_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, DiscPricePerPack_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And Packing_Enabled = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, DiscPricePerPiece_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And PackingLoose_Enabled = 1, True, False), 0)
        Common.CreateTextBoxCol(Grd, "Amount after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
    End Sub
    ''' <summary>
    ''' Queries the detail lines for the given voucher type, item and optional customer, newest
    ''' first, and adds one grid row for each. Amounts, weight, linked document number and "to"
    ''' location are derived per row. When both value addition and rate columns are enabled,
    ''' landed-cost figures are added afterwards.
    ''' </summary>
    Public Sub Fill_Detail(ByVal Grd As DataGridView, ByVal Vouchertype_Id As Integer, ByVal Item_Code As Int64, ByVal Cust_Code As Int64)
        Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim Str As String
        Dim MasterDataS As New DataSet
        Dim MasterDataA As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim Filter_Str As String = ""
        ' A zero voucher type or item code means no filter on that field.
        If Vouchertype_Id <> 0 Then Filter_Str &= " and saletax_m.vouchertype_id=" & Vouchertype_Id
        If Item_Code <> 0 Then Filter_Str &= " and saletax_d.item_id=" & Item_Code
        ' Only the two "this customer" history controls narrow the results to Cust_Code.
        Select Case SourceControl.name
            Case Is = "Tb_ItemAndThisVTypeThisCustHistory1", "Tb_ItemAndOtherVTypeThisCustHistory"
                Filter_Str &= " and saletax_m.customer_id=" & Cust_Code
        End Select
        ' All joins are inner joins, so a detail line drops out if its customer, item, "from"
        ' location type, quantity unit or rate unit has no matching row. func_itemMultiplier
        ' supplies one multiplier for the quantity unit and another for the rate unit.
        Str = "SELECT saletax_d.*,saletax_m.* ,customers.customer_name as cust_name ,LocationFrom.customertype_name as LocationD_Name ,items.Weight ,items.item_name ,items.display_id as ItemDisplay_Id ,items_unit.uom_name ,func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier,items_RateUnit.uom_name as UomRate_Name ,func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate " & _
            " FROM " & _
            " saletax_d " & _
            "INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) " & _
            "INNER Join customers ON (saletax_m.customer_Id = customers.customer_Id) " & _
            "INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) " & _
            "INNER Join items ON (saletax_d.item_id = items.item_id) " & _
            "INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) " & _
            "INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) " & _
            "INNER Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) " & _
            "where true " & Filter_Str & " order by saletax_m.dated desc"
        Cmd = New MySql.Data.MySqlClient.MySqlCommand(Str, Common.conn)
        MasterDataA.SelectCommand = Cmd
        MasterDataS.Reset()
        ' The fill creates the single table read below as Tables(0).
        MasterDataA.Fill(MasterDataS, "saletax_d")
        For I As Integer = 0 To MasterDataS.Tables(0).Rows.Count - 1
            With MasterDataS.Tables(0).Rows(I)
                Dim Qty As Object
                Dim Rate, MaxRate, MinRate As Object
                Dim Amount As Decimal
                Dim Disc_Percent, Disc_Value, Tax_Percent, Tax_Value As Decimal
                Dim Tax2_Percent, Tax2_Value, Wht1_Percent, Wht1_Value As Decimal
                Dim RateUnitId, Weight_Val As Object
                RateUnitId = .Item("unit_id")
                Weight_Val = .Item("weight")
                Dim BarCode As Object = .Item("scancode")
                Dim Item_Id As Object = .Item("item_id")
                Dim ItemDisplayID As Object = .Item("ItemDisplay_Id")
                Dim Item_Name As Object = .Item("item_name")
                ' Stored values are taken as magnitudes with Math.Abs, so the grid shows the same
                ' figures whatever sign the line was saved with.
                Rate = Math.Abs(.Item("rate"))
                MaxRate = Math.Abs(.Item("MaxRate"))
                MinRate = Math.Abs(.Item("MinRate"))
                Disc_Percent = Math.Abs(.Item("disc_percent"))
                Tax_Percent = Math.Abs(.Item("tax_percent"))
                Tax2_Percent = Math.Abs(.Item("tax2_percent"))
                Wht1_Percent = Math.Abs(.Item("Wht1_percent"))

                Disc_Value = 0
                Tax2_Value = 0
                Tax_Value = 0
                Wht1_Value = 0
                Amount = 0
                ' Only commercial lines (Qty_type 1) get an amount; FOC and other types show 0.
                ' Base = |qty| × unit multiplier × (rate ÷ rate-unit multiplier). For example, qty
                ' 10, multiplier 12, rate 24 and rate multiplier 12 give 10 × 12 × 2 = 240.
                If .Item("Qty_type") = 1 Then
                    Amount = Math.Abs(.Item("qty")) * .Item("multiplier") * (Rate / .Item("multiplier_rate"))
                End If
                If .Item("Qty_type") = 1 Then
                    ' The base is then multiplied by |Qty2|. With Qty2 = 1 the 240 stays 240; with
                    ' Qty2 = 0 only the later discount and tax terms remain.
                    Amount = Amount * Math.Abs(.Item("Qty2"))
                End If

                Disc_Value = Math.Abs(.Item("disc_value"))
                Tax_Value = Math.Abs(.Item("tax_value"))
                Tax2_Value = Math.Abs(.Item("tax2_value"))
                If .Item("Qty_type") = 1 Then
                    ' The discount is subtracted and both taxes are added. Continuing the example,
                    ' disc 10, tax 25 and tax2 0 give 240 − 10 + 25 = 255.
                    Amount = Amount - Math.Abs(.Item("disc_value")) + Math.Abs(.Item("tax_value")) + Math.Abs(.Item("tax2_value"))
                End If
                Wht1_Value = Math.Abs(.Item("wht1_value"))
                If .Item("Qty_type") = 1 Then
                    ' The withholding value is added, not subtracted. A wht1 of 5 turns 255 into
                    ' 260.
                    Amount = Amount + Math.Abs(.Item("wht1_value"))
                End If

                ' The "Weight" column shows total weight: |qty| × the item's weight. For example,
                ' 10 × 0.5 = 5.
                Qty = Math.Abs(.Item("qty")) * Weight_Val
                Dim Row As New DataGridViewRow
                ' CreateCells gives the row one cell per grid column, so each cell can be set
                ' through its column's index before the row is added.
                Row.CreateCells(Grd)
                ' Each column name must match a header created by SetupDetailGrid from the same
                ' field values. Grd.Columns(name) returns Nothing for a name that was never
                ' created.
                Row.Cells(Grd.Columns("Trans #").Index).Value = .Item("saletaxd_id")
                Row.Cells(Grd.Columns("SaletaxM_Id").Index).Value = .Item("saletaxm_id")
                Row.Cells(Grd.Columns("#").Index).Value = .Item("display_id")
                ' The stored date is converted to text, parsed back and shown as, for example,
                ' "Mar 05, 2021".
                Row.Cells(Grd.Columns("Dated").Index).Value = DateTime.Parse(CStr(.Item("dated"))).ToString("MMM dd, yyyy")
                Row.Cells(Grd.Columns("customer_id").Index).Value = .Item("customer_id")
                Row.Cells(Grd.Columns(PartyName_Caption).Index).Value = .Item("cust_name")
                Row.Cells(Grd.Columns("From Location #").Index).Value = .Item("locationD_id")
                Row.Cells(Grd.Columns(FromLocationD_Caption).Index).Value = .Item("LocationD_Name")
                Row.Cells(Grd.Columns("To Location #").Index).Value = .Item("locationDto_id")
                ' The "to" location name is fetched with one query per row. It is filled in only
                ' if that location type is postable; otherwise the cell stays empty.
                Dim ds As DataSet = Common.MyDataSet("select customertype_name from customer_type where ispostable=1 and customertype_id=" & .Item("locationDto_id"), "customertype")
                If ds.Tables(0).Rows.Count > 0 Then
                    Row.Cells(Grd.Columns(ToLocationD_Caption).Index).Value = ds.Tables(0).Rows(0).Item("customertype_name")
                End If
                Row.Cells(Grd.Columns("Item #").Index).Value = Item_Id
                Row.Cells(Grd.Columns(Barcode_Caption).Index).Value = BarCode
                Row.Cells(Grd.Columns("Item / Product Name").Index).Value = Item_Name
                Row.Cells(Grd.Columns("Particulars/Description").Index).Value = .Item("Line_Remarks")
                Row.Cells(Grd.Columns(SerialNumber_Caption).Index).Value = .Item("serial")
                ' attrib1 is shown as a date when it parses as one; otherwise it is shown as
                ' stored.
                Dim Attrib1_Date As DateTime
                If DateTime.TryParse(Convert.ToString(.Item("attrib1")), Attrib1_Date) Then
                    Row.Cells(Grd.Columns(Attrib1_Caption).Index).Value = Attrib1_Date.ToString("MMM dd, yyyy")
                Else
                    Row.Cells(Grd.Columns(Attrib1_Caption).Index).Value = .Item("attrib1")
                End If
                Row.Cells(Grd.Columns(Attrib2_Caption).Index).Value = .Item("attrib2")
                Row.Cells(Grd.Columns(Attrib3_Caption).Index).Value = .Item("attrib3")
                Row.Cells(Grd.Columns(Attrib4_Caption).Index).Value = .Item("attrib4")
                Row.Cells(Grd.Columns(Attrib5_Caption).Index).Value = .Item("attrib5")
                Row.Cells(Grd.Columns(Qty2_Caption).Index).Value = Math.Abs(.Item("Qty2"))
                ' Quantity is shown as a magnitude and formatted by MyConvertToCurrency, the same
                ' as the money columns.
                Row.Cells(Grd.Columns("Qty" & vbCrLf & "(C)").Index).Value = Common.MyConvertToCurrency(Math.Abs(.Item("Qty")))
                Row.Cells(Grd.Columns("QtyUnit_id(C)").Index).Value = .Item("unit_id")
                Row.Cells(Grd.Columns("Qty Unit" & vbCrLf & "(C)").Index).Value = .Item("uom_name")
                Row.Cells(Grd.Columns("CurrencyRate_id").Index).Value = .Item("RateCurrency_id")
                Row.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = Common.MyConvertToCurrency(Math.Abs(Rate))
                Row.Cells(Grd.Columns("RateUnitC_id").Index).Value = .Item("rate_unitid")
                Row.Cells(Grd.Columns(DiscPrice_Caption & " Unit").Index).Value = .Item("UomRate_Name")
                Row.Cells(Grd.Columns("Trade Offer").Index).Value = Common.MyConvertToCurrency(Math.Abs(.Item("tradeoffer")))
                Row.Cells(Grd.Columns("Disc.%").Index).Value = Common.MyConvertToCurrency(Math.Abs(Disc_Percent))
                Row.Cells(Grd.Columns("Disc. Value").Index).Value = Common.MyConvertToCurrency(Math.Abs(Disc_Value))
                Row.Cells(Grd.Columns("Tax Value").Index).Value = Common.MyConvertToCurrency(Math.Abs(Tax_Value))
                Row.Cells(Grd.Columns("Tax2 Value").Index).Value = Common.MyConvertToCurrency(Math.Abs(Tax2_Value))
                Row.Cells(Grd.Columns("WHT1 Value").Index).Value = Common.MyConvertToCurrency(Math.Abs(Wht1_Value))
                Row.Cells(Grd.Columns("Amount").Index).Value = Common.MyConvertToCurrency(Math.Abs(Amount))
                ' Looks up the display number of the master document that owns the detail line in
                ' DcD_id. ifnull turns a null display number into 0. If no row matches,
                ' ExecuteScalar returns Nothing and the cell stays empty.
                Dim Cmd_Inside As New MySql.Data.MySqlClient.MySqlCommand("SELECT ifnull(saletax_m.Display_Id,0) FROM saletax_m INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id WHERE (saletax_d.saletaxd_id= " & .Item("DcD_id") & ")", Common.conn)
                Row.Cells(Grd.Columns("Linked with").Index).Value = Cmd_Inside.ExecuteScalar
                Row.Cells(Grd.Columns("S.No.").Index).Value = .Item("seq_id")
                Row.Cells(Grd.Columns("Weight").Index).Value = Common.MyConvertToCurrency(Math.Abs(Qty))
                ' Rows are marked Original because this grid only displays existing lines.
                Row.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
                Dim strTpe As String = ""
                ' Trans_Type 1, 2 and 3 map to Normal, Return and Exchange. Any other value leaves
                ' the Type cell empty.
                Select Case .Item("Trans_Type")
                    Case Is = 1
                        strTpe = "Normal"
                    Case Is = 2
                        strTpe = "Return"
                    Case Is = 3
                        strTpe = "Exchange"
                End Select
                Row.Cells(Grd.Columns("Type").Index).Value = strTpe
                Dim strQty As String = ""
                ' Qty_Type 1 is Commercial and 2 is FOC. This is the same flag that decides above
                ' whether an amount is calculated.
                Select Case .Item("Qty_Type")
                    Case Is = 1
                        strQty = "Commercial"
                    Case Is = 2
                        strQty = "FOC"
                End Select
                Row.Cells(Grd.Columns("Qty. Type").Index).Value = strQty
                Grd.Rows.Add(Row)
            End With
            ' DoEvents runs on rows 0, 5, 10 and so on, so the window keeps repainting and
            ' handling messages during a long fill.
            If I Mod 5 = 0 Then : Application.DoEvents() : End If
        Next
        ' The landed-cost view is loaded once in full and then filtered per grid row, instead of
        ' being queried again for every row.
        If ValueAddition_Visible = 1 And RateColumnVisible = 1 Then
            Dim ds As DataSet = Common.MyDataSet("select * from qry_saletax_landedcost ", "qry_saletax_landedcost")
            For i As Integer = 0 To Grd.Rows.Count - 1
                With Grd.Rows(i)
                    ' Matches the view's saletaxd_id against the hidden "Trans #" cell, which
                    ' holds the detail line id.
                    ds.Tables(0).DefaultView.RowFilter = "saletaxd_id=" & .Cells("Trans #").Value
                    If ds.Tables(0).DefaultView.Count > 0 Then
                        .Cells(Grd.Columns("Value Added").Index).Value = Common.MyConvertToCurrency(Math.Abs(ds.Tables(0).DefaultView(0).Item("ValueAddition_Rationalized")))
                        .Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = Common.MyConvertToCurrency(Math.Abs(ds.Tables(0).DefaultView(0).Item("LandedCostCarton")))
                        ' Amount after value addition is the value added plus the row's amount.
                        ' For example, 40 + 260 = 300.
                        .Cells(Grd.Columns("Amount after Value Addition").Index).Value = Common.MyConvertToCurrency(Common.MyConvertToDecimal(CStr(.Cells("Value Added").Value)) + Common.MyConvertToDecimal(.Cells("Amount").Value))
                    Else
                        ' Without a landed-cost row, both value-added figures are 0 and the
                        ' after-value-addition amount copies "Amount".
                        .Cells(Grd.Columns("Value Added").Index).Value = 0
                        .Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = 0
                        .Cells(Grd.Columns("Amount after Value Addition").Index).Value = .Cells("Amount").Value
                    End If
                    ' The filter is cleared on every pass so the next row's filter starts from the
                    ' full view.
                    ds.Tables(0).DefaultView.RowFilter = ""
                End With
                If i Mod 10 = 0 Then : Application.DoEvents() : End If
            Next
        End If
        ' Column sizing runs once, after all rows are added. The LightGray alternating color
        ' replaces the WhiteSmoke set in Load.
        Common.Set_GridColumnAutoSizeMode(Grd)
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub
    ''' <summary>
    ''' Opens the transaction of the current row on the selected tab. Only the first DataGridView
    ''' found on that tab is used.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        For Each c As Control In Tab_History.SelectedTab.Controls
            If TypeOf c Is DataGridView Then
                With CType(c, DataGridView)
                    ' The master id is stored in Common first. Open_Voucher is then called with
                    ' the voucher type id parsed from the tab's Name.
                    Common.DefaultTransactionToOpen_Id = .Rows(.CurrentCellAddress.Y).Cells("SaletaxM_Id").Value
                    Common.Open_Voucher(CLng(Tab_History.SelectedTab.Name))
                End With
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens the item of the current row through the item voucher type configured for the selected
    ''' tab's voucher type.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim dsVtype As DataSet
        For Each c As Control In Tab_History.SelectedTab.Controls
            If TypeOf c Is DataGridView Then
                With CType(c, DataGridView)
                    ' Here DefaultTransactionToOpen_Id receives the item id, not a transaction id.
                    Common.DefaultTransactionToOpen_Id = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value
                    dsVtype = Common.MyDataSet("select Item_VoucherTypeId from vouchertype_trans where fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and Company_Id=" & SourceForm.Cmb_Company.SelectedValue & " and vouchertype_id=" & Tab_History.SelectedTab.Name, "vouchertype_trans")
                    ' Nothing opens when no settings row matches the current company, fiscal year
                    ' and tab voucher type.
                    If dsVtype.Tables(0).Rows.Count > 0 Then Common.Open_Voucher(CLng(dsVtype.Tables(0).Rows(0).Item("Item_VoucherTypeId")))
                End With
                Exit Sub
            End If
        Next
    End Sub
End Class
