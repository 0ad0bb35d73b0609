' Shows every saved detail line of the item on the calling sale-tax form's current grid row, with
' one tab for each voucher type that item was used in. The load handler finds those voucher types.
' For each one it reads that type's settings and item captions into the form's fields, builds a
' grid's columns from them, then fills the rows with computed amounts, weights and linked
' references. The fields are overwritten for each tab, so column setup and filling must run right
' after that tab's settings are read. The two toolbar buttons pass the selected row's transaction
' or item to the shared opener for that tab's voucher type.
Imports MySql.Data.MySqlClient
Public Class Frm_ShowItemDetails

    ''' <summary>
    ''' Must be set before the form loads. Load and both button handlers read its current grid row,
    ''' company, fiscal year, currency and serial captions.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice
    ''' <summary>
    ''' Settings of the voucher type whose tab is being built. Each pass in Load overwrites them
    ''' from vouchertype_trans, and SetupDetailGrid and Fill_Detail read them. When a voucher type
    ''' has no settings row, values left from the previous tab carry over. Because they are declared
    ''' Object, tests such as TransIdDetail_Visible = 1 are late-bound.
    ''' </summary>
    Dim Party_VoucherTypeId, Item_VoucherTypeId, BarcodeActive, QtyPositve, RateColumnVisible, TaxColumnVisible, DetailLinked, DetailLinked_VoucherTypeId, PrintType_Id, PaymentTermsVisible, VehicleVisible, FreightVisible, LetterHead_Id, WeightVisible, LetterHeadEnabled, PartyHistory_Visible, PartyBalance_Visible, ItemHistory_Visible, ItemBalance_Visible As Object
    Dim LocationEnabled, Location_Id, ItemBalanceQtySerial_Load, ClipBoard_Enabled, Packing_Enabled, PackingLoose_Enabled, Picture_Enabled, Description_Enabled As Object
    Dim PartyName_Caption, PartyType_Caption, Location_Caption, Remarks_Caption, Ref_Caption, PaymentTerms_Caption, FreightAccount_Caption, Vehicle_Caption, FreightAmount_Caption, Middleman_Caption, Representative_caption, Inline_Editing, FOC_Active As Object
    Dim FOC_Editable, AddByCategory_Visible, AutoRefreshAfterDataManipulation, CurrencyVoucherType_Id, Unit_Visible, Currency_Visible, Middleman_Visible, Rep_Visible, Discount_Visible, TO_Active, TO_Editable As Object
    Dim TagPrintType_id, SavingColumn_Visible, TouchScreen_Visible, ItemReScan_Action, AskOnQtyIncrement, TermsConditions_Text, SmsToSend_Id, UpdateItemRate_Visible, ReturnedQty_Visible, LineRemarks_Visible As Object
    Dim Job_Visible, Job_VoucherTypeId, Qty2_Visible, Qty2_Caption, LastRateApplyOn_ItemId, LastRateApplyOn_Serial, LastRateApplyOn_Attrib1, LastRateApplyOn_Attrib2, LastRateApplyOn_Attrib3, LastRateApplyOn_Attrib4, LastRateApplyOn_Attrib5 As Object
    Dim PrintWithoutPreview_Enabled, ItemCost_Visible, DefaultSaveButton, ItemSearchfromStart, DetailScreenAppearance, DiscTender_Visible, CashTender_Visible, CashAdj_Visible, PastTransactions_Visible, AddByBarcode_Visible As Object
    Dim UpdateBalanceAtEveryTransaction, PreviousBalance_Visible, DefaultCustomer_Visible, AutoPrintAfterSave_Enabled, AutoAddNewAfterSave_Enabled, RateMinMaxWarning_Enabled, F4_TransVoucherTypeId As Object
    Dim AutoCreateCust_Enabled, CustomerAutoCreateAccHead_CoaId, Middleman_VoucherTypeId, Rep_VoucherTypeId, Location_VoucherTypeId As Object
    Dim ref_visible, date_visible, location_visible, custType_visible, remarks_visible, LetterHead_visible, FreightRebate_visible, CustNameCellNumber_visible As Object
    Dim CategorisedPrinting_CustTypeId, RefDate_Visible, RefDate_Caption, Company_Id, FiscalYear_id, ContraEntryType_Id, ContraFixedCoa_Id, ContraGainCoa_Id, ContraDiscCoa_Id, ContraFreightCoa_Id, ContraGst1Coa_Id, ContraGst2Coa_Id, ContraWHTcoa_Id As Object
    Dim FromLocationD_Visible, ToLocationD_Visible, Tax2_visible, FOC_StockOutward_ValueDeduct, WHT1_visible, CustomersLetterheadLink_Enabled As Object
    Dim Serial_visible, Attrib1_Visible, Attrib2_Visible, Attrib3_Visible, Attrib4_Visible, Attrib5_Visible, FromLocationD_Caption, ToLocationD_Caption, Party_Visible, JobTransLink_Strict, StartupTab_Name, ShowResult_Auto, Folio_Visible, FolioType_Id, DisplayNumberType_Id, DisplayNumber_Visible, Against_VoucherTypeId, AgainstCoaLink, AgainstVoucherType_Visible, ValueAddition_Visible, ConvertBalanceAsSpecialDiscount, QtyEditableInLinkedDetail, DetailColumn_Sorting, SeqIdDetail_Visible, TransIdDetail_Visible, DeleteDisplayedData_visible, SmsDisplayedData_Visible, ShowResult_Compact, ItemId_Visible, AmountInWords_Visible, PartyId_Visible As Object

    ''' <summary>
    ''' Price, barcode and weight captions from vouchertype_item. Besides serving as column headers,
    ''' the same strings are the keys Fill_Detail uses to find those columns.
    ''' </summary>
    Dim DiscPrice_Caption, RetailPrice_Caption, DiscPricePerPiece_Caption, DiscPricePerPack_Caption, RetailPricePerPiece_Caption, RetailPricePerPack_Caption, Barcode_Caption, BarcodePerPiece_Caption, BarcodePerPack_Caption, Weight_Caption, WeightPerPiece_Caption, WeightPerPack_Caption As String
    ''' <summary>
    ''' Copied from SourceForm. The serial and attribute columns show when Serialized_Inventory is
    ''' 1, the caption is non-empty and the column's own flag is 1.
    ''' </summary>
    Dim Serialized_Inventory As Integer, SerialNumber_Caption, Attrib1_Caption, Attrib2_Caption, Attrib3_Caption, Attrib4_Caption As String, Attrib5_Caption As Object

    Private Sub tb_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Close.Click
        ' Disposes the form directly instead of calling Close.
        Me.Dispose()
    End Sub
    Private Sub Frm_ShowItemDetails_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape (character 27) closes the form through the close button's handler. Marking the
        ' key handled stops any further processing of it.
        Select Case Asc(e.KeyChar)
            Case 27
                e.Handled = True
                tb_Close_Click(sender, e)
        End Select
    End Sub

    Private Sub Frm_ShowItemDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The item id comes from the "Item #" cell of the source grid's current row. DISTINCT
        ' yields each voucher type with at least one detail line for that item once, ordered by
        ' the type's seq_id, so the tabs appear in that order.
        Dim dataSet = MyDataSet("select distinct saletax_m.vouchertype_id as v_id, vouchertype.vouchertype_name from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id where saletax_d.item_id=" & SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value & " order by vouchertype.seq_id", "saletax_m")

        ' Each pass builds one tab completely (page, grid, settings, captions, columns and rows)
        ' before moving to the next voucher type.
        For i = 0 To dataSet.Tables(0).Rows.Count - 1
            ' The page key is the voucher type id and becomes the page's Name. The next line finds
            ' the page by that key, and both toolbar handlers later read it back as the voucher
            ' type to open.
            Tab_History.TabPages.Add(dataSet.Tables(0).Rows(i).Item("v_id"), dataSet.Tables(0).Rows(i).Item("vouchertype_name"))
            Dim grd_tab As New DataGridView
            grd_tab.Parent = Tab_History.TabPages(dataSet.Tables(0).Rows(i).Item("v_id").ToString)
            grd_tab.Dock = DockStyle.Fill
            grd_tab.Font = Grd_Results.Font
            grd_tab.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grd_tab.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            grd_tab.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            grd_tab.BackgroundColor = Color.White
            ' Cells change only through code, so the user cannot edit the history.
            grd_tab.EditMode = DataGridViewEditMode.EditProgrammatically
            ' The grid name is Grd_ plus the voucher type id. The handlers find the grid by its
            ' type within the selected page, not by this name.
            grd_tab.Name = "Grd_" & dataSet.Tables(0).Rows(i).Item("v_id")
            Dim t12f As New Font("Segoe UI", 9, FontStyle.Regular)
            ' Replaces the font copied from Grd_Results a few lines up.
            grd_tab.Font = t12f
            grd_tab.Visible = True

            ' Double-clicking a cell does what the first toolbar button does: it opens the voucher
            ' of the current row.
            AddHandler grd_tab.CellDoubleClick, AddressOf ToolStripButton1_Click

            ' Reads the type's settings for the source form's selected company and fiscal year. If
            ' several rows match, the last one read wins. If none match, the fields keep what the
            ' previous pass left.
            Dim dataSet1 = MyDataSet("select * from vouchertype_trans where company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & dataSet.Tables(0).Rows(i).Item("v_id"), "vouchertype_trans")
            For a = 0 To dataSet1.Tables(0).Rows.Count - 1
                With dataSet1.Tables(0).Rows(a)
                    ' These copies from SourceForm are identical on every pass and do not depend
                    ' on the settings row.
                    Serialized_Inventory = SourceForm.Serialized_Inventory
                    SerialNumber_Caption = SourceForm.SerialNumber_Caption : Attrib1_Caption = SourceForm.Attrib1_Caption : Attrib2_Caption = SourceForm.Attrib2_Caption : Attrib3_Caption = SourceForm.Attrib3_Caption
                    Attrib4_Caption = SourceForm.Attrib4_Caption : Attrib5_Caption = SourceForm.Attrib5_Caption
                    ' Every column name read here must exist in vouchertype_trans. A missing one
                    ' makes Item throw, which ends the load.
                    Party_VoucherTypeId = .Item("Party_VoucherTypeId") : Item_VoucherTypeId = .Item("Item_VoucherTypeId") : BarcodeActive = .Item("BarcodeActive") : QtyPositve = .Item("QtyPositve")
                    RateColumnVisible = .Item("RateColumnVisible") : TaxColumnVisible = .Item("TaxColumnVisible") : DetailLinked = .Item("DetailLinked") : DetailLinked_VoucherTypeId = .Item("DetailLinked_VoucherTypeId")
                    FOC_Active = .Item("FOC_Active") : FOC_Editable = .Item("FOC_Editable") : TO_Active = .Item("TO_Active") : TO_Editable = .Item("TO_Editable") : PrintType_Id = .Item("PrintType_Id")
                    PaymentTermsVisible = .Item("PaymentTermsVisible") : VehicleVisible = .Item("VehicleVisible") : FreightVisible = .Item("FreightVisible") : LetterHead_Id = .Item("LetterHead_Id") : WeightVisible = .Item("WeightVisible") : LetterHeadEnabled = .Item("LetterHeadEnabled") : LocationEnabled = .Item("LocationEnabled") : Location_Id = .Item("Location_Id") : PartyHistory_Visible = .Item("PartyHistory_Visible") : PartyBalance_Visible = .Item("PartyBalance_Visible") : ItemHistory_Visible = .Item("ItemHistory_Visible") : ItemBalance_Visible = .Item("ItemBalance_Visible") : ItemBalanceQtySerial_Load = .Item("ItemBalanceQtySerial_Load") : ClipBoard_Enabled = .Item("ClipBoard_Enabled") : Packing_Enabled = .Item("Packing_Enabled") : PackingLoose_Enabled = .Item("PackingLoose_Enabled") : Picture_Enabled = .Item("Picture_Enabled")
                    Description_Enabled = .Item("Description_Enabled") : PartyName_Caption = .Item("PartyName_Caption") : PartyType_Caption = .Item("PartyType_Caption") : Location_Caption = .Item("Location_Caption")
                    Remarks_Caption = .Item("Remarks_Caption") : Ref_Caption = .Item("Ref_Caption") : PaymentTerms_Caption = .Item("PaymentTerms_Caption") : FreightAccount_Caption = .Item("FreightAccount_Caption")
                    Vehicle_Caption = .Item("Vehicle_Caption") : FreightAmount_Caption = .Item("FreightAmount_Caption") : Middleman_Caption = .Item("Middleman_Caption") : Representative_caption = .Item("Representative_caption")
                    Inline_Editing = .Item("Inline_Editing") : AddByCategory_Visible = .Item("AddByCategory_Visible") : AutoRefreshAfterDataManipulation = .Item("AutoRefreshAfterDataManipulation")
                    CurrencyVoucherType_Id = .Item("CurrencyVoucherType_Id") : Unit_Visible = .Item("Unit_Visible") : Currency_Visible = .Item("Currency_Visible") : Middleman_Visible = .Item("Middleman_Visible") : Rep_Visible = .Item("Rep_Visible")
                    Discount_Visible = .Item("Discount_Visible") : TagPrintType_id = .Item("TagPrintType_id") : SavingColumn_Visible = .Item("SavingColumn_Visible") : TouchScreen_Visible = .Item("TouchScreen_Visible")
                    ItemReScan_Action = .Item("ItemReScan_Action") : AskOnQtyIncrement = .Item("AskOnQtyIncrement")
                    TermsConditions_Text = .Item("TermsConditions_Text") : SmsToSend_Id = .Item("SmsToSend_Id") : UpdateItemRate_Visible = .Item("UpdateItemRate_Visible") : ReturnedQty_Visible = .Item("ReturnedQty_Visible")
                    LineRemarks_Visible = .Item("LineRemarks_Visible") : Job_Visible = .Item("Job_Visible") : Job_VoucherTypeId = .Item("Job_VoucherTypeId") : Qty2_Visible = .Item("Qty2_Visible") : Qty2_Caption = .Item("Qty2_Caption")
                    PrintWithoutPreview_Enabled = .Item("PrintWithoutPreview_Enabled") : ItemCost_Visible = .Item("ItemCost_Visible") : DefaultSaveButton = .Item("DefaultSaveButton") : ItemSearchfromStart = .Item("ItemSearchfromStart")
                    DetailScreenAppearance = .Item("DetailScreenAppearance") : DiscTender_Visible = .Item("DiscTender_Visible") : CashTender_Visible = .Item("CashTender_Visible") : CashAdj_Visible = .Item("CashAdj_Visible") : PastTransactions_Visible = .Item("PastTransactions_Visible") : AddByBarcode_Visible = .Item("AddByBarcode_Visible") : UpdateBalanceAtEveryTransaction = .Item("UpdateBalanceAtEveryTransaction") : PreviousBalance_Visible = .Item("PreviousBalance_Visible")
                    DefaultCustomer_Visible = .Item("DefaultCustomer_Visible") : AutoPrintAfterSave_Enabled = .Item("AutoPrintAfterSave_Enabled") : AutoAddNewAfterSave_Enabled = .Item("AutoAddNewAfterSave_Enabled") : RateMinMaxWarning_Enabled = .Item("RateMinMaxWarning_Enabled") : F4_TransVoucherTypeId = .Item("F4_TransVoucherTypeId") : AutoCreateCust_Enabled = .Item("AutoCreateCust_Enabled") : CustomerAutoCreateAccHead_CoaId = .Item("CustomerAutoCreateAccHead_CoaId")
                    Middleman_VoucherTypeId = .Item("Middleman_VoucherTypeId") : Rep_VoucherTypeId = .Item("Rep_VoucherTypeId") : Location_VoucherTypeId = .Item("Location_VoucherTypeId") : ref_visible = .Item("ref_visible") : date_visible = .Item("date_visible") : location_visible = .Item("location_visible")
                    custType_visible = .Item("custType_visible") : remarks_visible = .Item("remarks_visible") : LetterHead_visible = .Item("LetterHead_visible") : FreightRebate_visible = .Item("FreightRebate_visible") : CustNameCellNumber_visible = .Item("CustNameCellNumber_visible")
                    CategorisedPrinting_CustTypeId = .Item("CategorisedPrinting_CustTypeId") : RefDate_Visible = .Item("RefDate_Visible") : RefDate_Caption = .Item("RefDate_Caption") : FromLocationD_Visible = .Item("FromLocationD_Visible")
                    ToLocationD_Visible = .Item("ToLocationD_Visible") : FromLocationD_Caption = .Item("FromLocationD_Caption") : ToLocationD_Caption = .Item("ToLocationD_Caption") : Tax2_visible = .Item("Tax2_visible")
                    FOC_StockOutward_ValueDeduct = .Item("FOC_StockOutward_ValueDeduct") : WHT1_visible = .Item("WHT1_visible") : CustomersLetterheadLink_Enabled = .Item("CustomersLetterheadLink_Enabled")
                    Party_Visible = .Item("Party_Visible") : Serial_visible = .Item("Serial_visible") : Attrib1_Visible = .Item("Attrib1_Visible") : Attrib2_Visible = .Item("Attrib2_Visible")
                    Attrib3_Visible = .Item("Attrib3_Visible") : Attrib4_Visible = .Item("Attrib4_Visible") : Attrib5_Visible = .Item("Attrib5_Visible") : JobTransLink_Strict = .Item("JobTransLink_Strict")
                    StartupTab_Name = .Item("StartupTab_Name") : ShowResult_Auto = .Item("ShowResult_Auto") : Folio_Visible = .Item("Folio_Visible") : FolioType_Id = .Item("FolioType_Id")
                    DisplayNumber_Visible = .Item("DisplayNumber_Visible") : DisplayNumberType_Id = .Item("DisplayNumberType_Id") : Against_VoucherTypeId = .Item("Against_VoucherTypeId") : AgainstCoaLink = .Item("AgainstCoaLink")
                    AgainstVoucherType_Visible = .Item("AgainstVoucherType_Visible") : ValueAddition_Visible = .Item("ValueAddition_Visible") : ConvertBalanceAsSpecialDiscount = .Item("ConvertBalanceAsSpecialDiscount")
                    QtyEditableInLinkedDetail = .Item("QtyEditableInLinkedDetail") : DetailColumn_Sorting = .Item("DetailColumn_Sorting") : SeqIdDetail_Visible = .Item("SeqIdDetail_Visible") : TransIdDetail_Visible = .Item("TransIdDetail_Visible")
                    DeleteDisplayedData_visible = .Item("DeleteDisplayedData_visible") : SmsDisplayedData_Visible = .Item("SmsDisplayedData_Visible") : ShowResult_Compact = .Item("ShowResult_Compact") : ItemId_Visible = .Item("ItemId_Visible") : AmountInWords_Visible = .Item("AmountInWords_Visible") : PartyId_Visible = .Item("PartyId_Visible")
                End With
            Next

            ' An empty Item_VoucherTypeId is written as IN (NULL), which matches no row, so the
            ' check below then stops the load. When several rows match, the last one's captions
            ' are kept.
            Dim dataset2 = MyDataSet("select * from vouchertype_item where company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id in (" & If(Convert.ToString(Item_VoucherTypeId) = "", "NULL", Item_VoucherTypeId) & ")", "vouchertype_item")
            For a = 0 To dataset2.Tables(0).Rows.Count - 1
                With dataset2.Tables(0).Rows(a)
                    DiscPrice_Caption = .Item("DiscPrice_Caption")
                    DiscPricePerPiece_Caption = .Item("DiscPricePerPiece_Caption") : DiscPricePerPack_Caption = .Item("DiscPricePerPack_Caption")
                    RetailPrice_Caption = .Item("RetailPrice_Caption") : RetailPricePerPiece_Caption = .Item("RetailPricePerPiece_Caption") : RetailPricePerPack_Caption = .Item("RetailPricePerPack_Caption")
                    Barcode_Caption = .Item("Barcode_Caption") : BarcodePerPiece_Caption = .Item("BarcodePerPiece_Caption") : BarcodePerPack_Caption = .Item("BarcodePerPack_Caption")
                    Weight_Caption = .Item("Weight_Caption") : WeightPerPiece_Caption = .Item("WeightPerPiece_Caption") : WeightPerPack_Caption = .Item("WeightPerPack_Caption")
                End With
            Next
            ' Exit Sub leaves the whole load. Voucher types after this one get no tab, and the
            ' page removal at the end does not run.
            If dataset2.Tables(0).Rows.Count = 0 Then MsgBox("Item parameters not properly setup.", MsgBoxStyle.Critical) : Exit Sub

            ' The 0 converts to False, so the "Link #" and "Link Dt" columns are not created for
            ' these grids.
            SetupDetailGrid(grd_tab, 0)
            ' Fills the grid for this tab's voucher type id and the same item id read again from
            ' the source grid's current row.
            Fill_Detail(grd_tab, dataSet.Tables(0).Rows(i).Item("v_id"), SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value)
        Next
        ' New pages are added at the end. When the control starts with a page, index 0 is that
        ' page, so the voucher type tabs remain.
        Tab_History.TabPages.RemoveAt(0)
    End Sub
    ''' <summary>
    ''' Builds one grid's columns in a fixed order from the current settings fields. Identifying
    ''' columns come first, then four sections in the order DetailColumn_Sorting gives, then link,
    ''' sequence, weight and edit-status columns. Every column Fill_Detail writes by name must be
    ''' created here, hidden or not.
    ''' </summary>
    Sub SetupDetailGrid(ByVal Grd As DataGridView, ByVal Linked_Grid As Boolean)
        With Grd
            ' Clears columns from any earlier setup so the grid is rebuilt from scratch.
            .ColumnCount = 0
            .RowHeadersVisible = False

            ' Trans # is created even when hidden, because Fill_Detail writes the detail id there
            ' and the value-addition pass filters on it.
            CreateTextBoxCol(Grd, "Trans #", IIf(TransIdDetail_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "SaletaxM_Id", False, 0)
            CreateTextBoxCol(Grd, "#", True, 0)
            CreateTextBoxCol(Grd, "Dated", True, 0)
            CreateTextBoxCol(Grd, "customer_id", False, 0)
            CreateTextBoxCol(Grd, PartyName_Caption, IIf(Party_Visible = 1, True, False), 0)
            ' The link columns are created when Linked_Grid is True, and they are visible when
            ' DetailLinked is 1.
            If Linked_Grid Then CreateTextBoxCol(Grd, "Link #", IIf(DetailLinked = 1, True, False), 0) : CreateTextBoxCol(Grd, "Link Dt", IIf(DetailLinked = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Job_SaleTaxD_id", False, 0)
            CreateTextBoxCol(Grd, "Order", IIf(Job_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "From Location #", False, 0)
            CreateTextBoxCol(Grd, FromLocationD_Caption, IIf(FromLocationD_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "To Location #", False, 0)
            CreateTextBoxCol(Grd, ToLocationD_Caption, IIf(ToLocationD_Visible = 1, True, False), 0)

            ' Reads the first four characters of DetailColumn_Sorting. For example, "QIRA" puts
            ' the quantity columns before the item columns. If a letter is absent, its section is
            ' left out, and Fill_Detail then fails when it looks up one of that section's columns.
            ' An unrecognised letter adds nothing.
            For ctr As Integer = 1 To 4
                Select Case Mid(DetailColumn_Sorting, ctr, 1)
                    Case "I" ' Item Information
                        SetupDetailGrid_I(Grd)
                    Case "Q" ' Quantity
                        SetupDetailGrid_Q(Grd)
                    Case "R" ' Rate Information
                        SetupDetailGrid_R(Grd)
                    Case "A" ' Amount Information
                        SetupDetailGrid_A(Grd)
                End Select
            Next
            CreateTextBoxCol(Grd, "Linked with", IIf(DetailLinked = 1, True, False), 0)
            CreateTextBoxCol(Grd, "DC", False, 0)
            CreateTextBoxCol(Grd, "S.No.", IIf(SeqIdDetail_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Weight", IIf(WeightVisible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Edit_Status", False, 0)
        End With
        ' Making every column non-sortable stops header clicks from reordering the newest-first
        ' rows that Fill_Detail loads.
        For Each Col As DataGridViewColumn In Grd.Columns
            Col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    ''' <summary>
    ''' Item section. Each serial and attribute column needs serialized inventory on, a non-empty
    ''' caption and its own visibility flag at 1. And evaluates all three parts.
    ''' </summary>
    Private Sub SetupDetailGrid_I(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "Item #", IIf(ItemId_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Barcode_Caption, IIf(BarcodeActive = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Item / Product Name", True, 0)
        CreateTextBoxCol(Grd, "Particulars/Description", IIf(LineRemarks_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, SerialNumber_Caption, IIf(Serialized_Inventory = 1 And Len(SerialNumber_Caption) > 0 And Serial_visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib1_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib1_Caption) > 0 And Attrib1_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib2_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib2_Caption) > 0 And Attrib2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib3_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib3_Caption) > 0 And Attrib3_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib4_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib4_Caption) > 0 And Attrib4_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib5_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib5_Caption) > 0 And Attrib5_Visible = 1, True, False), 0)
    End Sub
    ''' <summary>
    ''' Quantity section: the second quantity, the quantity, its hidden unit id and its unit name.
    ''' </summary>
    Private Sub SetupDetailGrid_Q(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, Qty2_Caption, IIf(Qty2_Visible = 1, True, False), 0)
        ' The vbCrLf splits the header over two lines. Fill_Detail must use exactly the same
        ' string to find the column.
        CreateTextBoxCol(Grd, "Qty" & vbCrLf & "(C)", True, 0)
        CreateTextBoxCol(Grd, "QtyUnit_id(C)", False, 0)
        CreateTextBoxCol(Grd, "Qty Unit" & vbCrLf & "(C)", IIf(Unit_Visible = 1, True, False), 0)
    End Sub
    ''' <summary>
    ''' Rate section in three groups. The first is the retail (maximum) price and saving columns,
    ''' shown when both rate and saving columns are on. The second is the pack (P) and loose (L)
    ''' saving variants, which also need Packing_Enabled or PackingLoose_Enabled. The third is the
    ''' discounted price with its unit, plus pack and loose variants. A hidden id column sits beside
    ''' each unit name column.
    ''' </summary>
    Private Sub SetupDetailGrid_R(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "CurrencyRate_id", False, 0)
        CreateTextBoxCol(Grd, "Curr.", IIf(RateColumnVisible = 1 And Currency_Visible = 1, True, False), 0)

        CreateTextBoxCol(Grd, RetailPrice_Caption, IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "RateMaxUnitC_id", False, 0)
        CreateTextBoxCol(Grd, RetailPrice_Caption & " Unit", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1 And Unit_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Saving" & vbCrLf & "(C)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "SavingUnitC_id", False, 0)
        CreateTextBoxCol(Grd, "Saving Unit" & vbCrLf & "(C)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1 And Unit_Visible = 1, True, False), 0)

        CreateTextBoxCol(Grd, "Saving" & vbCrLf & "(P)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1 And Packing_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, "SavingUnitP_id", False, 0)
        CreateTextBoxCol(Grd, "Saving Unit" & vbCrLf & "(P)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1 And Unit_Visible = 1 And Packing_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Saving" & vbCrLf & "(L)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1 And PackingLoose_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, "SavingUnitL_id", False, 0)
        CreateTextBoxCol(Grd, "Saving Unit" & vbCrLf & "(L)", IIf(RateColumnVisible = 1 And SavingColumn_Visible = 1 And Unit_Visible = 1 And PackingLoose_Enabled = 1, True, False), 0)

        CreateTextBoxCol(Grd, DiscPrice_Caption, IIf(RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "RateUnitC_id", False, 0)
        CreateTextBoxCol(Grd, DiscPrice_Caption & " Unit", IIf(RateColumnVisible = 1 And Unit_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPricePerPack_Caption, IIf(RateColumnVisible = 1 And Packing_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, "RateUnitP_id", False, 0)
        CreateTextBoxCol(Grd, DiscPricePerPack_Caption & " Unit", IIf(RateColumnVisible = 1 And Unit_Visible = 1 And Packing_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPricePerPiece_Caption, IIf(RateColumnVisible = 1 And PackingLoose_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, "RateUnitL_id", False, 0)
        CreateTextBoxCol(Grd, DiscPricePerPiece_Caption & " Unit", IIf(RateColumnVisible = 1 And Unit_Visible = 1 And PackingLoose_Enabled = 1, True, False), 0)

    End Sub
    ''' <summary>
    ''' Amount section. AmountMax is always hidden. Every other column here requires
    ''' RateColumnVisible = 1, and the value-addition columns also require ValueAddition_Visible =
    ''' 1, the same condition under which Fill_Detail fills them.
    ''' </summary>
    Private Sub SetupDetailGrid_A(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "AmountMax", False, 0)
        CreateTextBoxCol(Grd, "Trade Offer", IIf(TO_Active = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Disc. Value", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Tax Value", IIf(TaxColumnVisible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Tax2 Value", IIf(Tax2_visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "WHT1 Value", IIf(WHT1_visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Amount", IIf(RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Value Added", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPrice_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPricePerPack_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And Packing_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPricePerPiece_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And PackingLoose_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Amount after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
    End Sub
    ''' <summary>
    ''' Loads saved detail lines into Grd, one row each, computing amounts and weight from
    ''' quantities, unit factors and rates. When enabled, it then fills the value-addition columns
    ''' from a landed-cost query. It writes cells by column name, so it must run after
    ''' SetupDetailGrid with the same settings and captions. An Item_Code of 0 leaves Cond unset,
    ''' and the query then reads every detail line of every item and voucher type.
    ''' </summary>
    Sub Fill_Detail(ByVal Grd As DataGridView, ByVal Vouchertype_Id As Integer, ByVal Item_Code As Long)
        Dim mySqlCmd As New MySqlCommand, Amount, AmountMax As Decimal, sql As String, mySqlDA As New MySqlDataAdapter, mySqlDs As New DataSet, Cond As String
        Dim Disc_Value, Tax_Value, Tax2_Value, WHT1_Value, TotalWeight As Decimal, ItemBarcode, ItemId, ItemName, Rate, RateMax, ItemWeight As Object
        ' The ids are concatenated into the SQL text as plain numbers.
        If Item_Code <> 0 Then Cond = " and saletax_d.item_id=" & Item_Code & " and saletax_m.vouchertype_id=" & Vouchertype_Id
        ' The inner joins drop any line whose customer, item, from-location or any of its three
        ' units has no matching row. The newest documents come first.
        sql = "SELECT saletax_d.*,saletax_m.*, customers.customer_name as cust_name, LocationFrom.customertype_name as LocationD_Name, items.Weight, items.item_name, items.barcode, units_1.unit_name, units_1.equalto AS Qty_Equalto, units.unit_name AS RateUnit_name, units.equalto AS Rate_Equalto, units_10.unit_name AS MaxRate_Unitname, units_10.equalto AS MaxRate_Equalto FROM saletax_d INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) INNER Join customers ON (saletax_m.customer_Id = customers.customer_Id) INNER Join items ON (saletax_d.item_id = items.item_id) INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) INNER Join units units_1 ON (saletax_d.unit_id = units_1.unit_id) INNER Join units ON (saletax_d.rate_unitid = units.unit_id) INNER Join units units_10 ON (saletax_d.MaxRate_unitid = units_10.unit_id) where true " & Cond & " order by saletax_m.dated desc"
        mySqlCmd = New MySqlCommand(sql, conn)
        mySqlDA.SelectCommand = mySqlCmd
        mySqlDs.Reset()
        ' The adapter's Fill opens conn for this query if it is closed.
        mySqlDA.Fill(mySqlDs, "saletax_d")
        For i = 0 To mySqlDs.Tables(0).Rows.Count - 1
            With mySqlDs.Tables(0).Rows(i)
                ItemWeight = .Item("weight")
                ItemBarcode = .Item("barcode")
                ItemId = .Item("item_id")
                ItemName = .Item("item_name")
                ' Stored rates and quantities may carry a sign. Each value is taken as absolute,
                ' so every figure shown is non-negative.
                Rate = Math.Abs(.Item("rate"))
                RateMax = Math.Abs(.Item("MaxRate"))
                Disc_Value = 0 : Tax_Value = 0 : Tax2_Value = 0 : WHT1_Value = 0

                Dim AmountMaxC As Decimal = 0
                Dim AmountMaxP As Decimal = 0
                Dim AmountMaxL As Decimal = 0
                ' Value at the maximum rate, in base units. Quantity times its unit factor gives
                ' base units, and the maximum rate divided by its unit factor gives the rate per
                ' base unit. Example: 3 units of factor 12, at 120 per unit of factor 12, gives 3
                ' × 12 × (120 / 12) = 360. The pack and loose parts stay 0.
                AmountMaxC = Math.Abs(.Item("qty")) * .Item("Qty_Equalto") * (RateMax / .Item("MaxRate_Equalto"))
                AmountMax = AmountMaxC + AmountMaxP + AmountMaxL
                ' Multiplied by the absolute second quantity, so a Qty2 of 0 gives an amount of 0.
                AmountMax = AmountMax * Math.Abs(.Item("Qty2"))

                Dim AmountC As Decimal = 0
                Dim AmountP As Decimal = 0
                Dim AmountL As Decimal = 0
                ' Same formula with the actual rate. Example: 3 × 12 × (100 / 12) = 300, and Qty2
                ' of 1 keeps it at 300.
                AmountC = Math.Abs(.Item("qty")) * .Item("Qty_Equalto") * (Rate / .Item("Rate_Equalto"))
                Amount = AmountC + AmountP + AmountL
                Amount = Amount * Math.Abs(.Item("Qty2"))

                ' The discount is the line discount plus its rationalized share. Continuing the
                ' example with discount 10 + 0, tax 17, tax2 0 and WHT1 3: 300 − 10 + 17 + 0 + 3 =
                ' 310.
                Disc_Value = Math.Abs(.Item("disc_value")) + Math.Abs(.Item("disc_rationalized"))
                Tax_Value = Math.Abs(.Item("tax_value"))
                Tax2_Value = Math.Abs(.Item("tax2_value"))
                Amount = Amount - Disc_Value + Tax_Value + Tax2_Value
                WHT1_Value = Math.Abs(.Item("wht1_value"))
                Amount = Amount + WHT1_Value

                Dim WeightC As Decimal = 0
                Dim WeightP As Decimal = 0
                Dim WeightL As Decimal = 0
                ' Weight is base units times the item's weight, e.g. 3 × 12 × 0.5 = 18. Unlike the
                ' amounts, it is not multiplied by Qty2.
                WeightC = Math.Abs(.Item("qty")) * .Item("Qty_Equalto") * ItemWeight
                TotalWeight = WeightC + WeightP + WeightL

                Dim Row As New DataGridViewRow
                ' CreateCells gives the row one cell per grid column. That lets the cells be
                ' addressed by the column indexes looked up below before the row is added.
                Row.CreateCells(Grd)
                ' Trans # holds the detail id (saletaxd_id). SaletaxM_Id holds the header id that
                ' the first toolbar button opens.
                Row.Cells(Grd.Columns("Trans #").Index).Value = .Item("saletaxd_id")
                Row.Cells(Grd.Columns("SaletaxM_Id").Index).Value = .Item("saletaxm_id")
                Row.Cells(Grd.Columns("#").Index).Value = .Item("display_id")
                ' DateTime.Parse reads the value's string form under the current culture, so a
                ' date it cannot parse stops the fill.
                Row.Cells(Grd.Columns("Dated").Index).Value = DateTime.Parse(.Item("dated")).ToString("MMM dd, yyyy")
                Row.Cells(Grd.Columns("customer_id").Index).Value = .Item("customer_id")
                Row.Cells(Grd.Columns(PartyName_Caption).Index).Value = .Item("cust_name")
                Row.Cells(Grd.Columns("Job_SaleTaxD_id").Index).Value = .Item("Job_SaleTaxdId")
                ' When the order column is shown, each row runs one extra query to build a
                ' reference text for its linked job line. In MySQL, CONCAT gives NULL when any
                ' part, such as remarks, is NULL. If no line matches, ExecuteScalar returns
                ' Nothing and the cell stays empty. Unlike the adapter, ExecuteScalar needs conn
                ' to be open already.
                If Job_Visible = 1 Then
                    Dim cmd As New MySqlCommand("SELECT concat('Order: ',saletax_m.Display_Id,' Dt: ', DATE_FORMAT(saletax_m.dated,'%d %b %Y'),' ',saletax_m.ref_no,' ', saletax_m.remarks) as Ref   FROM ((saletax_d INNER JOIN items ON (saletax_d.item_id = items.item_id)) INNER JOIN saletax_m ON (saletax_m.saletaxm_id = saletax_d.saletaxm_id)) INNER JOIN customers ON (saletax_m.customer_id = customers.customer_id) WHERE saletax_d.saletaxd_id = @saletaxd_id", conn)
                    cmd.Parameters.AddWithValue("@saletaxd_id", .Item("Job_SaleTaxdId"))
                    Row.Cells(Grd.Columns("Order").Index).Value = cmd.ExecuteScalar
                Else : Row.Cells(Grd.Columns("Order").Index).Value = ""
                End If
                Row.Cells(Grd.Columns("From Location #").Index).Value = .Item("locationD_id")
                Row.Cells(Grd.Columns(FromLocationD_Caption).Index).Value = .Item("LocationD_Name")
                Row.Cells(Grd.Columns("To Location #").Index).Value = .Item("locationDto_id")
                ' One query per row fetches the destination location name. When no customer_type
                ' row matches, that cell stays empty.
                Dim DsLoc = MyDataSet("select customertype_name from customer_type where customertype_id=" & .Item("locationDto_id"), "customertype")
                If DsLoc.Tables(0).Rows.Count > 0 Then Row.Cells(Grd.Columns(ToLocationD_Caption).Index).Value = DsLoc.Tables(0).Rows(0).Item("customertype_name")
                Row.Cells(Grd.Columns("Item #").Index).Value = ItemId

                Row.Cells(Grd.Columns(Barcode_Caption).Index).Value = ItemBarcode
                Row.Cells(Grd.Columns("Item / Product Name").Index).Value = ItemName
                Row.Cells(Grd.Columns("Particulars/Description").Index).Value = .Item("Line_Remarks")
                Row.Cells(Grd.Columns(SerialNumber_Caption).Index).Value = .Item("serial")
                ' attrib1 is parsed as a date when it holds a value, so every non-empty value needs
                ' to be one DateTime.Parse accepts, or the load throws.
                Row.Cells(Grd.Columns(Attrib1_Caption).Index).Value = If(Convert.ToString(.Item("attrib1")) = "", "", DateTime.Parse(.Item("attrib1")).ToString("MMM dd, yyyy"))

                Row.Cells(Grd.Columns(Attrib2_Caption).Index).Value = .Item("attrib2")
                Row.Cells(Grd.Columns(Attrib3_Caption).Index).Value = .Item("attrib3")
                Row.Cells(Grd.Columns(Attrib4_Caption).Index).Value = .Item("attrib4")
                Row.Cells(Grd.Columns(Attrib5_Caption).Index).Value = .Item("attrib5")
                Row.Cells(Grd.Columns(Qty2_Caption).Index).Value = Math.Abs(.Item("Qty2"))
                Row.Cells(Grd.Columns("Qty" & vbCrLf & "(C)").Index).Value = MyConvertToCurrency(Math.Abs(.Item("Qty")))
                Row.Cells(Grd.Columns("QtyUnit_id(C)").Index).Value = .Item("unit_id")
                Row.Cells(Grd.Columns("Qty Unit" & vbCrLf & "(C)").Index).Value = .Item("unit_name")

                Row.Cells(Grd.Columns("CurrencyRate_id").Index).Value = .Item("RateCurrency_id")
                ' Shows the source form's currently selected currency text, not a name looked up
                ' from RateCurrency_id.
                Row.Cells(Grd.Columns("Curr.").Index).Value = SourceForm.Cmb_Currency.Text
                Row.Cells(Grd.Columns(RetailPrice_Caption).Index).Value = MyConvertToCurrency(Math.Abs(RateMax))
                Row.Cells(Grd.Columns("RateMaxUnitC_id").Index).Value = .Item("MaxRate_unitid")
                Row.Cells(Grd.Columns(RetailPrice_Caption & " Unit").Index).Value = .Item("MaxRate_unitName")

                Row.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = MyConvertToCurrency(Math.Abs(Rate))
                Row.Cells(Grd.Columns("RateUnitC_id").Index).Value = .Item("rate_unitid")
                Row.Cells(Grd.Columns(DiscPrice_Caption & " Unit").Index).Value = .Item("RateUnit_name")

                ' Saving is the maximum rate minus the actual rate as stored, e.g. 120 − 100 = 20.
                ' It is labelled with the actual rate's unit.
                Row.Cells(Grd.Columns("Saving" & vbCrLf & "(C)").Index).Value = MyConvertToCurrency(Math.Abs(RateMax) - Math.Abs(Rate))
                Row.Cells(Grd.Columns("SavingUnitC_id").Index).Value = .Item("rate_unitid")
                Row.Cells(Grd.Columns("Saving Unit" & vbCrLf & "(C)").Index).Value = .Item("RateUnit_name")

                ' AmountMax is stored unformatted in its hidden column.
                Row.Cells(Grd.Columns("AmountMax").Index).Value = Math.Abs(AmountMax)
                Row.Cells(Grd.Columns("Trade Offer").Index).Value = MyConvertToCurrency(Math.Abs(.Item("tradeoffer")))
                Row.Cells(Grd.Columns("Disc. Value").Index).Value = MyConvertToCurrency(Math.Abs(Disc_Value))
                Row.Cells(Grd.Columns("Tax Value").Index).Value = MyConvertToCurrency(Math.Abs(Tax_Value))
                Row.Cells(Grd.Columns("Tax2 Value").Index).Value = MyConvertToCurrency(Math.Abs(Tax2_Value))
                Row.Cells(Grd.Columns("WHT1 Value").Index).Value = MyConvertToCurrency(Math.Abs(WHT1_Value))
                Row.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency(Math.Abs(Amount))

                ' Looks up the display number of the line this one links to through DcD_id. IFNULL
                ' turns a null display number into 0, while a missing line leaves the cell empty.
                Dim cmd2 As New MySqlCommand("SELECT ifnull(saletax_m.Display_Id,0) FROM saletax_m INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id WHERE (saletax_d.saletaxd_id= @dcd_id)", conn)
                cmd2.Parameters.AddWithValue("@dcd_id", .Item("DcD_id"))
                Row.Cells(Grd.Columns("Linked with").Index).Value = cmd2.ExecuteScalar

                Row.Cells(Grd.Columns("DC").Index).Value = .Item("DcD_id")
                Row.Cells(Grd.Columns("S.No.").Index).Value = .Item("seq_id")
                Row.Cells(Grd.Columns("Weight").Index).Value = MyConvertToCurrency(Math.Abs(TotalWeight))
                ' Every loaded row starts with Edit_Status set to Original.
                Row.Cells(Grd.Columns("Edit_Status").Index).Value = Common.Detail_EditStatus.Original
                Grd.Rows.Add(Row)
            End With
            ' Lets the message loop run on rows 0, 5, 10 and so on, so the form keeps repainting
            ' during long loads.
            If i Mod 5 = 0 Then Application.DoEvents()
        Next
        ' The landed-cost columns are visible only under this same condition. The whole query is
        ' read once and then filtered per row, instead of being queried once per row.
        If ValueAddition_Visible = 1 And RateColumnVisible = 1 Then
            Dim DsLc = Common.MyDataSet("select * from qry_saletax_landedcost", "qry_saletax_landedcost")
            For i = 0 To Grd.Rows.Count - 1
                With Grd.Rows(i)
                    ' Filters on the row's Trans # value, the detail id. When several landed-cost
                    ' rows match, only the first is used.
                    DsLc.Tables(0).DefaultView.RowFilter = "saletaxd_id=" & .Cells("Trans #").Value
                    If DsLc.Tables(0).DefaultView.Count > 0 Then 'There is at least addition
                        ' Value Added takes the rationalized value addition. The carton, pack and
                        ' loose landed costs go into the columns keyed by the discounted price
                        ' captions.
                        .Cells(Grd.Columns("Value Added").Index).Value = Common.MyConvertToCurrency(Math.Abs(DsLc.Tables(0).DefaultView.Item(0).Item("ValueAddition_Rationalized")))
                        .Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = Common.MyConvertToCurrency(Math.Abs(DsLc.Tables(0).DefaultView.Item(0).Item("LandedCostCarton")))
                        .Cells(Grd.Columns(DiscPricePerPack_Caption & " after Value Addition").Index).Value = Common.MyConvertToCurrency(Math.Abs(DsLc.Tables(0).DefaultView.Item(0).Item("LandedCostPack")))
                        .Cells(Grd.Columns(DiscPricePerPiece_Caption & " after Value Addition").Index).Value = Common.MyConvertToCurrency(Math.Abs(DsLc.Tables(0).DefaultView.Item(0).Item("LandedCostLoose")))
                        ' Adds two formatted cells after converting them back to decimals.
                        ' Example: Value Added 25 and Amount 310 give 335.
                        .Cells(Grd.Columns("Amount after Value Addition").Index).Value = Common.MyConvertToCurrency(Common.MyConvertToDecimal(.Cells("Value Added").Value) + Common.MyConvertToDecimal(.Cells("Amount").Value))
                    Else
                        .Cells(Grd.Columns("Value Added").Index).Value = 0
                        .Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = 0
                        .Cells(Grd.Columns(DiscPricePerPack_Caption & " after Value Addition").Index).Value = 0
                        .Cells(Grd.Columns(DiscPricePerPiece_Caption & " after Value Addition").Index).Value = 0
                        ' With no landed-cost row, the amount carries over unchanged.
                        .Cells(Grd.Columns("Amount after Value Addition").Index).Value = .Cells("Amount").Value
                    End If
                    DsLc.Tables(0).DefaultView.RowFilter = ""
                End With
                If i Mod 10 = 0 Then Application.DoEvents()
            Next
        End If

        Common.Set_GridColumnAutoSizeMode(Grd)
        ' Replaces the WhiteSmoke alternating colour set in Load.
        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub
    ''' <summary>
    ''' Opens the voucher of the current row in the selected tab. The first DataGridView found
    ''' supplies its SaletaxM_Id as the transaction to open. The tab's Name, which is the voucher
    ''' type id, decides which voucher form Open_Voucher opens. The grid needs a current cell,
    ''' because its row index is read directly.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        For Each i As Control In Tab_History.SelectedTab.Controls
            If TypeOf i Is DataGridView Then
                With CType(i, DataGridView)
                    Common.DefaultTransactionToOpen_Id = .Rows(.CurrentCellAddress.Y).Cells("SaletaxM_Id").Value
                End With
                Common.Open_Voucher(Tab_History.SelectedTab.Name)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the item instead. The current row's item id is stored as the transaction to open, and
    ''' the tab's voucher type settings supply the Item_VoucherTypeId to open. If no settings row
    ''' exists, nothing opens, although the id has already been stored.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        For Each i As Control In Tab_History.SelectedTab.Controls
            If TypeOf i Is DataGridView Then
                With CType(i, DataGridView)
                    Common.DefaultTransactionToOpen_Id = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value
                    Dim dataSet = MyDataSet("select Item_VoucherTypeId from vouchertype_trans where company_id=" & SourceForm.Cmb_Company.SelectedValue & " and fiscalyear_id=" & SourceForm.Cmb_FiscalYear.SelectedValue & " and vouchertype_id=" & Tab_History.SelectedTab.Name, "vouchertype_trans")
                    If dataSet.Tables(0).Rows.Count > 0 Then
                        Common.Open_Voucher(dataSet.Tables(0).Rows(0).Item("Item_VoucherTypeId"))
                    End If
                End With
                Exit For
            End If
        Next
    End Sub
End Class
