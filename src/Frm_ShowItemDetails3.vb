' Shows the sales history of the item on the sale tax invoice form's current grid row as one tab
' per voucher type in which that item has been used. On load, the form picks a SQL filter from the
' name of the control that opened it and queries the distinct voucher types. For each type it
' reads that type's settings rows into the form's fields, then builds a grid whose columns and
' visibility come from those fields and fills it with the matching sale lines. Because the fields
' are shared and reloaded per tab, each call to SetupDetailGrid and Fill_Detail must follow the
' settings load for the same voucher type. The toolbar buttons and a grid double-click open the
' selected transaction or item through Common.Open_Voucher.
Imports MySql.Data.MySqlClient

Public Class Frm_ShowItemDetails3

    ''' <summary>
    ''' Invoice form that supplies the company, fiscal year, customer, the current item row and the
    ''' serial and attribute captions; it must be assigned before the form loads, because Load reads
    ''' it at once.
    ''' </summary>
    Public SourceForm As Frm_SaleTaxInvoice3
    ''' <summary>
    ''' Control that opened this form; Load and Fill_Detail read only its name, which decides
    ''' whether the voucher type and customer filters apply. It must be assigned before Load.
    ''' </summary>
    Public SourceControl As Object
    ''' <summary>
    ''' Voucher type settings, one field per column of vouchertype_trans. Load overwrites them for
    ''' each tab, and SetupDetailGrid and Fill_Detail read whatever values the most recent tab
    ''' loaded.
    ''' </summary>
    Dim Party_VoucherTypeId, Item_VoucherTypeId, BarcodeActive, QtyPositve, RateColumnVisible, TaxColumnVisible, DetailLinked, DetailLinked_VoucherTypeId, PrintType_Id As Object
    Dim PaymentTermsVisible, VehicleVisible, FreightVisible, LetterHead_Id, WeightVisible, LetterHeadEnabled As Object
    Dim PartyHistory_Visible, PartyBalance_Visible, ItemHistory_Visible, ItemBalance_Visible As Object
    Dim LocationEnabled, Location_Id As Object
    Dim ItemBalanceQtySerial_Load As Object
    Dim ClipBoard_Enabled, Packing_Enabled, PackingLoose_Enabled, Picture_Enabled, Description_Enabled As Object
    Dim PartyName_Caption, PartyType_Caption, Location_Caption, Remarks_Caption, Ref_Caption, PaymentTerms_Caption, FreightAccount_Caption, Vehicle_Caption, FreightAmount_Caption, Middleman_Caption, Representative_caption As Object
    Dim Inline_Editing As Object
    Dim FOC_Active, FOC_Editable As Object
    Dim AddByCategory_Visible, AutoRefreshAfterDataManipulation, CurrencyVoucherType_Id As Object
    Dim Unit_Visible, Currency_Visible, Middleman_Visible, Rep_Visible, Discount_Visible As Object
    Dim TO_Active, TO_Editable, TagPrintType_id As Object
    Dim SavingColumn_Visible, TouchScreen_Visible, ItemReScan_Action, AskOnQtyIncrement As Object
    Dim TermsConditions_Text, SmsToSend_Id As Object
    Dim UpdateItemRate_Visible, ReturnedQty_Visible, LineRemarks_Visible As Object
    Dim Job_Visible, Job_VoucherTypeId As Object
    Dim Qty2_Visible, Qty2_Caption As Object
    Dim LastRateApplyOn_ItemId, LastRateApplyOn_Serial, LastRateApplyOn_Attrib1, LastRateApplyOn_Attrib2, LastRateApplyOn_Attrib3, LastRateApplyOn_Attrib4, LastRateApplyOn_Attrib5 As Object
    Dim PrintWithoutPreview_Enabled As Object
    Dim ItemCost_Visible As Object
    Dim DefaultSaveButton, ItemSearchfromStart As Object
    Dim DetailScreenAppearance As Object
    Dim DiscTender_Visible, CashTender_Visible, CashAdj_Visible As Object
    Dim PastTransactions_Visible, AddByBarcode_Visible As Object
    Dim UpdateBalanceAtEveryTransaction, PreviousBalance_Visible As Object
    Dim DefaultCustomer_Visible, AutoPrintAfterSave_Enabled, AutoAddNewAfterSave_Enabled, RateMinMaxWarning_Enabled, F4_TransVoucherTypeId As Object
    Dim AutoCreateCust_Enabled, CustomerAutoCreateAccHead_CoaId As Object
    Dim Middleman_VoucherTypeId, Rep_VoucherTypeId, Location_VoucherTypeId As Object
    Dim ref_visible, date_visible, location_visible, custType_visible, remarks_visible, LetterHead_visible, FreightRebate_visible, CustNameCellNumber_visible, CategorisedPrinting_CustTypeId As Object
    Dim RefDate_Visible, RefDate_Caption As Object
    Dim Company_Id, FiscalYear_id As Object
    Dim ContraEntryType_Id, ContraFixedCoa_Id, ContraGainCoa_Id, ContraDiscCoa_Id, ContraFreightCoa_Id, ContraGst1Coa_Id, ContraGst2Coa_Id, ContraWHTcoa_Id As Object
    Dim FromLocationD_Visible, ToLocationD_Visible As Object
    Dim Tax2_visible As Object
    Dim FOC_StockOutward_ValueDeduct As Object
    Dim WHT1_visible As Object
    Dim CustomersLetterheadLink_Enabled As Object
    Dim Serial_visible As Object
    Dim Attrib1_Visible, Attrib2_Visible, Attrib3_Visible, Attrib4_Visible, Attrib5_Visible As Object
    Dim FromLocationD_Caption, ToLocationD_Caption As Object
    Dim Party_Visible As Object
    Dim JobTransLink_Strict As Object
    Dim StartupTab_Name, ShowResult_Auto As Object
    Dim Folio_Visible, FolioType_Id As Object
    Dim DisplayNumberType_Id, DisplayNumber_Visible As Object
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
    ''' <summary>
    ''' Captions from vouchertype_item. Several of them double as column lookup keys, because
    ''' Fill_Detail finds cells by passing the same strings to Grd.Columns.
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
    ''' Copied from SourceForm on each settings row. SetupDetailGrid_I shows a serial or attribute
    ''' column only when this is 1, that column's caption is non-empty, and its visibility flag is
    ''' 1.
    ''' </summary>
    Dim Serialized_Inventory As Integer
    Dim SerialNumber_Caption As String
    Dim Attrib1_Caption As String
    Dim Attrib2_Caption As String
    Dim Attrib3_Caption As String
    Dim Attrib4_Caption As String
    Dim Attrib5_Caption

    Private Sub tb_Close_Click(sender As Object, e As EventArgs) Handles tb_Close.Click
        ' Disposing the form also disposes the grids created at run time inside its tab pages.
        Me.Dispose()
    End Sub

    Private Sub Frm_ShowItemDetails_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Asc of the typed character is compared with Keys.Escape, whose numeric value 27 is also
        ' the Escape character code.
        Dim KeyCode As Integer = Asc(e.KeyChar)
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                tb_Close_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the filter and its parameter list, finds every voucher type that has a line for the
    ''' current item, and creates one tab and grid per type. For each tab it loads that type's
    ''' settings and item captions, then lays out and fills the grid.
    ''' </summary>
    Sub Frm_ShowItemDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim str As String = ""
        Dim ds, ds1 As DataSet
        ' Read late-bound, so SourceControl can be any control or tool strip item that has a name
        ' property.
        Dim SourceControl_Name As Object = SourceControl.name
        Dim Args As New System.Collections.Generic.List(Of Object)

        ' Each case appends placeholders numbered from @p0 in the same order as Args, because
        ' ParamDataSet names parameters by their position. A control name not listed here leaves
        ' str empty and Args empty, so only the item filter applies.
        Select Case SourceControl_Name
            Case "Tb_ItemAndThisVTypeHistory1"
                str = " and saletax_m.vouchertype_id=@p0"
                Args.Add(SourceForm.Tag)
            Case "Tb_ItemAndThisVTypeThisCustHistory1"
                str = " and saletax_m.vouchertype_id=@p0 and saletax_m.customer_id=@p1"
                Args.Add(SourceForm.Tag)
                ' Val turns an empty or non-numeric customer id into 0, which then matches no
                ' customer row.
                Args.Add(Val(SourceForm.SlcMultiCombo_Customer.MyId))
            Case "Tb_ItemAndOtherVTypeThisCustHistory"
                str = " and saletax_m.vouchertype_id=@p0 and saletax_m.customer_id=@p1"
                ' This case filters by a voucher type chosen on the source form rather than the
                ' source form's own Tag.
                Args.Add(SourceForm.ItemHistoryOtherVtypeThisCust_VouchertypeId)
                Args.Add(Val(SourceForm.SlcMultiCombo_Customer.MyId))
        End Select

        Dim Sql_Str As String
        ' The item placeholder is numbered after the filter values. For example, the
        ' this-type-this-customer case has two values, so the item becomes @p2; with no matching
        ' case it is @p0.
        Dim ItemParam As String = "@p" & Args.Count
        ' The item id is taken from the "Item #" cell of whichever invoice row holds the current
        ' cell.
        Args.Add(SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value)
        ' The distinct list gives one row per voucher type, ordered by vouchertype.seq_id, which
        ' becomes the tab order.
        ds = ParamDataSet("select distinct saletax_m.vouchertype_id as v_id, vouchertype.vouchertype_name from saletax_m inner join saletax_d on saletax_m.saletaxm_id=saletax_d.saletaxm_id inner join vouchertype on saletax_m.vouchertype_id=vouchertype.vouchertype_id where true " & str & " and saletax_d.item_id=" & ItemParam & " order by vouchertype.seq_id", "saletax_m", Args.ToArray())

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' The tab's key is the voucher type id and its text is the type name. Later code finds
            ' the page by this key and passes the selected tab's Name to Open_Voucher.
            Me.Tab_History.TabPages.Add(ds.Tables(0).Rows(i).Item("v_id"), ds.Tables(0).Rows(i).Item("vouchertype_name"))

            Dim Grd As New DataGridView
            ' The page is looked up by the key's string form, since the TabPages indexer takes a
            ' string key.
            Grd.Parent = Me.Tab_History.TabPages(ds.Tables(0).Rows(i).Item("v_id").ToString())
            Grd.Dock = DockStyle.Fill
            Grd.Font = Me.Grd_Results.Font
            Grd.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            Grd.BackgroundColor = Color.White
            Grd.EditMode = DataGridViewEditMode.EditProgrammatically
            ' Each grid is named after its voucher type id, so grids on different tabs get
            ' distinct names.
            Grd.Name = "Grd_" & ds.Tables(0).Rows(i).Item("v_id")
            Dim itemsFont As New Font("Segoe UI", 9, FontStyle.Regular)
            ' This font replaces the Grd_Results font assigned a few lines above.
            Grd.Font = itemsFont
            Grd.Visible = True

            ' A double-click on any cell runs the same code as ToolStripButton1, opening the
            ' transaction of the current row.
            AddHandler Grd.CellDoubleClick, AddressOf ToolStripButton1_Click

            ' GET VOUCHERTYPE PARAMETERS
            Dim vouchertype_ds As DataSet
            ' Settings are read per company, fiscal year and voucher type, using the values
            ' currently selected on the source form.
            vouchertype_ds = ParamDataSet("select * from vouchertype_trans where company_id=@p0 and fiscalyear_id=@p1 and vouchertype_id=@p2", "vouchertype_trans", SourceForm.Cmb_Company.SelectedValue, SourceForm.Cmb_FiscalYear.SelectedValue, ds.Tables(0).Rows(i).Item("v_id"))
            Dim vouchertype_dr As DataRow
            ' When several settings rows match, each overwrites the fields, so the last row wins.
            ' When none match, the fields keep the values loaded for the previous tab, or their
            ' defaults on the first tab.
            For a As Integer = 0 To vouchertype_ds.Tables(0).Rows.Count - 1
                vouchertype_dr = vouchertype_ds.Tables(0).Rows(a)
                Serialized_Inventory = SourceForm.Serialized_Inventory
                SerialNumber_Caption = SourceForm.SerialNumber_Caption
                Attrib1_Caption = SourceForm.Attrib1_Caption
                Attrib2_Caption = SourceForm.Attrib2_Caption
                Attrib3_Caption = SourceForm.Attrib3_Caption
                Attrib4_Caption = SourceForm.Attrib4_Caption
                Attrib5_Caption = SourceForm.Attrib5_Caption
                Party_VoucherTypeId = vouchertype_dr.Item("Party_VoucherTypeId")
                Item_VoucherTypeId = vouchertype_dr.Item("Item_VoucherTypeId")
                BarcodeActive = vouchertype_dr.Item("BarcodeActive")                ' 1 - Yes, 0 - No
                QtyPositve = vouchertype_dr.Item("QtyPositve")                        ' 1 - Increase the Qty. on every new entry against an existing items, 0 - Don't
                RateColumnVisible = vouchertype_dr.Item("RateColumnVisible")                ' 1 - Yes, 0 - No
                TaxColumnVisible = vouchertype_dr.Item("TaxColumnVisible")                ' 1 - Yes, 0 - No
                DetailLinked = vouchertype_dr.Item("DetailLinked")                            ' 1 - Yes, 0 - No
                DetailLinked_VoucherTypeId = vouchertype_dr.Item("DetailLinked_VoucherTypeId")
                TO_Active = vouchertype_dr.Item("TO_Active")                                ' 1 - Yes, 0 - No
                TO_Editable = vouchertype_dr.Item("TO_Editable")                            ' 1 - Yes, 0 - No
                FOC_Active = vouchertype_dr.Item("FOC_Active")                              ' 1 - Yes, 0 - No
                PrintType_Id = vouchertype_dr.Item("PrintType_Id")
                PaymentTermsVisible = vouchertype_dr.Item("PaymentTermsVisible")            ' 1 - Yes, 0 - No
                VehicleVisible = vouchertype_dr.Item("VehicleVisible")                    ' 1 - Yes, 0 - No
                FreightVisible = vouchertype_dr.Item("FreightVisible")                    ' 1 - Yes, 0 - No
                LetterHead_Id = vouchertype_dr.Item("LetterHead_Id")                       ' Letterhead no
                WeightVisible = vouchertype_dr.Item("WeightVisible")                        ' 1 - Yes, 0 - No
                LetterHeadEnabled = vouchertype_dr.Item("LetterHeadEnabled")                ' 1 - Yes, 0 - No
                LocationEnabled = vouchertype_dr.Item("LocationEnabled")                    ' 1 - Yes, 0 - No
                Location_Id = vouchertype_dr.Item("Location_Id")
                PartyHistory_Visible = vouchertype_dr.Item("PartyHistory_Visible")          ' 1 - Yes, 0 - No
                PartyBalance_Visible = vouchertype_dr.Item("PartyBalance_Visible")          ' 1 - Yes, 0 - No
                ItemHistory_Visible = vouchertype_dr.Item("ItemHistory_Visible")            ' 1 - Yes, 0 - No
                ItemBalance_Visible = vouchertype_dr.Item("ItemBalance_Visible")            ' 1 - Yes, 0 - No
                ItemBalanceQtySerial_Load = vouchertype_dr.Item("ItemBalanceQtySerial_Load")    ' 1 - Yes, 0 - No
                ClipBoard_Enabled = vouchertype_dr.Item("ClipBoard_Enabled")                ' 1 - Yes, 0 - No
                Packing_Enabled = vouchertype_dr.Item("Packing_Enabled")                    ' 1 - Yes, 0 - No
                PackingLoose_Enabled = vouchertype_dr.Item("PackingLoose_Enabled")          ' 1 - Yes, 0 - No
                Picture_Enabled = vouchertype_dr.Item("Picture_Enabled")                    ' 1 - Yes, 0 - No
                Description_Enabled = vouchertype_dr.Item("Description_Enabled")                    ' 1 - Yes, 0 - No

                PartyName_Caption = vouchertype_dr.Item("PartyName_Caption")
                PartyType_Caption = vouchertype_dr.Item("PartyType_Caption")
                Location_Caption = vouchertype_dr.Item("Location_Caption")
                Remarks_Caption = vouchertype_dr.Item("Remarks_Caption")
                Ref_Caption = vouchertype_dr.Item("Ref_Caption")
                PaymentTerms_Caption = vouchertype_dr.Item("PaymentTerms_Caption")
                FreightAccount_Caption = vouchertype_dr.Item("FreightAccount_Caption")
                Vehicle_Caption = vouchertype_dr.Item("Vehicle_Caption")
                FreightAmount_Caption = vouchertype_dr.Item("FreightAmount_Caption")
                Middleman_Caption = vouchertype_dr.Item("Middleman_Caption")
                Representative_caption = vouchertype_dr.Item("Representative_caption")
                Inline_Editing = vouchertype_dr.Item("Inline_Editing")                      ' 1 - Yes, 0 - No
                AddByCategory_Visible = vouchertype_dr.Item("AddByCategory_Visible")        ' 1 - Yes, 0 - No
                AutoRefreshAfterDataManipulation = vouchertype_dr.Item("AutoRefreshAfterDataManipulation")  ' 1 - Yes, 0 - No
                CurrencyVoucherType_Id = vouchertype_dr.Item("CurrencyVoucherType_Id")
                Unit_Visible = vouchertype_dr.Item("Unit_Visible")                          ' 1 - Yes, 0 - No
                Currency_Visible = vouchertype_dr.Item("Currency_Visible")
                Middleman_Visible = vouchertype_dr.Item("Middleman_Visible")  ' 1 - Yes, 0 - No
                Rep_Visible = vouchertype_dr.Item("Rep_Visible") ' 1 - Yes, 0 - No
                Discount_Visible = vouchertype_dr.Item("Discount_Visible")
                TagPrintType_id = vouchertype_dr.Item("TagPrintType_id")

                SavingColumn_Visible = vouchertype_dr.Item("SavingColumn_Visible")        ' 1 - Yes, 0 - No
                TouchScreen_Visible = vouchertype_dr.Item("TouchScreen_Visible")        ' 1 - Yes, 0 - No
                ItemReScan_Action = vouchertype_dr.Item("ItemReScan_Action")
                AskOnQtyIncrement = vouchertype_dr.Item("AskOnQtyIncrement")        ' 1 - Yes, 0 - No

                TermsConditions_Text = vouchertype_dr.Item("TermsConditions_Text")
                SmsToSend_Id = vouchertype_dr.Item("SmsToSend_Id")

                UpdateItemRate_Visible = vouchertype_dr.Item("UpdateItemRate_Visible")                            ' 1 - Yes, 0 - No
                ReturnedQty_Visible = vouchertype_dr.Item("ReturnedQty_Visible")                            ' 1 - Yes, 0 - No
                LineRemarks_Visible = vouchertype_dr.Item("LineRemarks_Visible")                            ' 1 - Yes, 0 - No

                Job_Visible = vouchertype_dr.Item("Job_Visible")                           ' 1 - Yes, 0 - No
                Job_VoucherTypeId = vouchertype_dr.Item("Job_VoucherTypeId")

                Qty2_Visible = vouchertype_dr.Item("Qty2_Visible")  ' 1 - Yes, 0 - No
                Qty2_Caption = vouchertype_dr.Item("Qty2_Caption")

                PrintWithoutPreview_Enabled = vouchertype_dr.Item("PrintWithoutPreview_Enabled")
                ItemCost_Visible = vouchertype_dr.Item("ItemCost_Visible")

                DefaultSaveButton = vouchertype_dr.Item("DefaultSaveButton")
                ItemSearchfromStart = vouchertype_dr.Item("ItemSearchfromStart")
                DetailScreenAppearance = vouchertype_dr.Item("DetailScreenAppearance")

                DiscTender_Visible = vouchertype_dr.Item("DiscTender_Visible")        ' 1 - Yes, 0 - No
                CashTender_Visible = vouchertype_dr.Item("CashTender_Visible")        ' 1 - Yes, 0 - No
                CashAdj_Visible = vouchertype_dr.Item("CashAdj_Visible")        ' 1 - Yes, 0 - No

                PastTransactions_Visible = vouchertype_dr.Item("PastTransactions_Visible")        ' 1 - Yes, 0 - No
                AddByBarcode_Visible = vouchertype_dr.Item("AddByBarcode_Visible")        ' 1 - Yes, 0 - No
                UpdateBalanceAtEveryTransaction = vouchertype_dr.Item("UpdateBalanceAtEveryTransaction")        ' 1 - Yes, 0 - No
                PreviousBalance_Visible = vouchertype_dr.Item("PreviousBalance_Visible")        ' 1 - Yes, 0 - No

                DefaultCustomer_Visible = vouchertype_dr.Item("DefaultCustomer_Visible")
                AutoPrintAfterSave_Enabled = vouchertype_dr.Item("AutoPrintAfterSave_Enabled")
                AutoAddNewAfterSave_Enabled = vouchertype_dr.Item("AutoAddNewAfterSave_Enabled")
                RateMinMaxWarning_Enabled = vouchertype_dr.Item("RateMinMaxWarning_Enabled")
                F4_TransVoucherTypeId = vouchertype_dr.Item("F4_TransVoucherTypeId")

                AutoCreateCust_Enabled = vouchertype_dr.Item("AutoCreateCust_Enabled")
                CustomerAutoCreateAccHead_CoaId = vouchertype_dr.Item("CustomerAutoCreateAccHead_CoaId")

                Middleman_VoucherTypeId = vouchertype_dr.Item("Middleman_VoucherTypeId")
                Rep_VoucherTypeId = vouchertype_dr.Item("Rep_VoucherTypeId")
                Location_VoucherTypeId = vouchertype_dr.Item("Location_VoucherTypeId")

                ref_visible = vouchertype_dr.Item("ref_visible")
                date_visible = vouchertype_dr.Item("date_visible")
                location_visible = vouchertype_dr.Item("location_visible")
                custType_visible = vouchertype_dr.Item("custType_visible")
                remarks_visible = vouchertype_dr.Item("remarks_visible")
                LetterHead_visible = vouchertype_dr.Item("LetterHead_visible")
                FreightRebate_visible = vouchertype_dr.Item("FreightRebate_visible")
                CustNameCellNumber_visible = vouchertype_dr.Item("CustNameCellNumber_visible")
                CategorisedPrinting_CustTypeId = vouchertype_dr.Item("CategorisedPrinting_CustTypeId")
                RefDate_Visible = vouchertype_dr.Item("RefDate_Visible")
                RefDate_Caption = vouchertype_dr.Item("RefDate_Caption")

                FromLocationD_Visible = vouchertype_dr.Item("FromLocationD_Visible")
                ToLocationD_Visible = vouchertype_dr.Item("ToLocationD_Visible")

                FromLocationD_Caption = vouchertype_dr.Item("FromLocationD_Caption")
                ToLocationD_Caption = vouchertype_dr.Item("ToLocationD_Caption")

                Tax2_visible = vouchertype_dr.Item("Tax2_visible")
                WHT1_visible = vouchertype_dr.Item("WHT1_visible")

                CustomersLetterheadLink_Enabled = vouchertype_dr.Item("CustomersLetterheadLink_Enabled")
                Party_Visible = vouchertype_dr.Item("Party_Visible")

                Serial_visible = vouchertype_dr.Item("Serial_visible")
                Attrib1_Visible = vouchertype_dr.Item("Attrib1_Visible")
                Attrib2_Visible = vouchertype_dr.Item("Attrib2_Visible")
                Attrib3_Visible = vouchertype_dr.Item("Attrib3_Visible")
                Attrib4_Visible = vouchertype_dr.Item("Attrib4_Visible")
                Attrib5_Visible = vouchertype_dr.Item("Attrib5_Visible")

                JobTransLink_Strict = vouchertype_dr.Item("JobTransLink_Strict")
                StartupTab_Name = vouchertype_dr.Item("StartupTab_Name")

                ShowResult_Auto = vouchertype_dr.Item("ShowResult_Auto")
                Folio_Visible = vouchertype_dr.Item("Folio_Visible")
                FolioType_Id = vouchertype_dr.Item("FolioType_Id")
                DisplayNumber_Visible = vouchertype_dr.Item("DisplayNumber_Visible")                 ' 1 - Yes, 0 - No
                DisplayNumberType_Id = vouchertype_dr.Item("DisplayNumberType_Id")
                Against_VoucherTypeId = vouchertype_dr.Item("Against_VoucherTypeId")
                AgainstCoaLink = vouchertype_dr.Item("AgainstCoaLink")
                AgainstVoucherType_Visible = vouchertype_dr.Item("AgainstVoucherType_Visible")
                ValueAddition_Visible = vouchertype_dr.Item("ValueAddition_Visible")
                ConvertBalanceAsSpecialDiscount = vouchertype_dr.Item("ConvertBalanceAsSpecialDiscount")

                QtyEditableInLinkedDetail = vouchertype_dr.Item("QtyEditableInLinkedDetail")
                DetailColumn_Sorting = vouchertype_dr.Item("DetailColumn_Sorting")
                SeqIdDetail_Visible = vouchertype_dr.Item("SeqIdDetail_Visible")
                TransIdDetail_Visible = vouchertype_dr.Item("TransIdDetail_Visible")
                DeleteDisplayedData_visible = vouchertype_dr.Item("DeleteDisplayedData_visible")
                SmsDisplayedData_Visible = vouchertype_dr.Item("SmsDisplayedData_Visible")

                ShowResult_Compact = vouchertype_dr.Item("ShowResult_Compact")

                ItemId_Visible = vouchertype_dr.Item("ItemId_Visible")
                AmountInWords_Visible = vouchertype_dr.Item("AmountInWords_Visible")
                PartyId_Visible = vouchertype_dr.Item("PartyId_Visible")

                ' Clears only the local reference; the row stays in the dataset.
                vouchertype_dr = Nothing
            Next

            ' GET ITEMS PARAMETERS
            Dim items_ds As DataSet
            ' The company and fiscal year take @p0 and @p1, so the item voucher type ids are
            ' numbered from @p2.
            Dim ItemArgs As New System.Collections.Generic.List(Of Object)
            ItemArgs.Add(SourceForm.Cmb_Company.SelectedValue)
            ItemArgs.Add(SourceForm.Cmb_FiscalYear.SelectedValue)
            Dim InNames As New System.Collections.Generic.List(Of String)
            ' Item_VoucherTypeId may hold a comma-separated list, which is expanded into one
            ' placeholder per id for the IN clause. For example, "3, 7" gives "in (@p2,@p3)" with
            ' the values "3" and "7".
            For Each IdPart As String In Convert.ToString(Item_VoucherTypeId).Split(","c)
                InNames.Add("@p" & ItemArgs.Count)
                ItemArgs.Add(IdPart.Trim())
            Next
            items_ds = ParamDataSet("select * from vouchertype_item where company_id=@p0 and fiscalyear_id=@p1 and vouchertype_id in (" & String.Join(",", InNames) & ")", "vouchertype_item", ItemArgs.ToArray())
            Dim items_dr As DataRow
            ' As with the voucher settings, the last matching row supplies the captions.
            For a As Integer = 0 To items_ds.Tables(0).Rows.Count - 1
                items_dr = items_ds.Tables(0).Rows(a)
                DiscPrice_Caption = items_dr.Item("DiscPrice_Caption")
                RetailPrice_Caption = items_dr.Item("RetailPrice_Caption")
                DiscPricePerPack_Caption = items_dr.Item("DiscPricePerPack_Caption")
                DiscPricePerPiece_Caption = items_dr.Item("DiscPricePerPiece_Caption")
                ' The barcode caption is read from the BarcodePerPiece_Caption column.
                Barcode_Caption = items_dr.Item("BarcodePerPiece_Caption")
                Weight_Caption = items_dr.Item("Weight_Caption")
                items_dr = Nothing
            Next

            ' Exiting here also skips every remaining tab and the RemoveAt(0) at the end of Load,
            ' so the form shows whatever pages were built so far.
            If items_ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Item parameters not properly setup.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Passing False leaves out the "Link #" and "Link Dt" columns.
            SetupDetailGrid(Grd, False)
            ' The voucher type comes from this tab, and the item and customer are read again from
            ' the source form. Fill_Detail applies the customer only for the two customer-specific
            ' control names.
            Fill_Detail(Grd, ds.Tables(0).Rows(i).Item("v_id"), SourceForm.Grd_SaleTax.Rows(SourceForm.Grd_SaleTax.CurrentCellAddress.Y).Cells("Item #").Value, Val(SourceForm.SlcMultiCombo_Customer.MyId))
        Next

        ' History pages are appended after any pages the tab control started with, so index 0 is a
        ' page that existed before the loop, not one of the history tabs.
        Me.Tab_History.TabPages.RemoveAt(0)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's columns from scratch. Fill_Detail later looks up each column by the same
    ''' name or caption used here, so every column it writes must be created here, whether visible
    ''' or hidden.
    ''' </summary>
    Sub SetupDetailGrid(ByVal Grd As DataGridView, ByVal Linked_Grid As Boolean)
        With Grd
            ' Setting ColumnCount to 0 removes existing columns, so calling this on a grid that is
            ' already set up does not duplicate them.
            .ColumnCount = 0
            .RowHeadersVisible = False

            ' Add columns to the DataGridView.
            CreateTextBoxCol(Grd, "Trans #", IIf(TransIdDetail_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "SaletaxM_Id", False, 0)
            CreateTextBoxCol(Grd, "#", True, 0)
            CreateTextBoxCol(Grd, "Dated", True, 0)
            CreateTextBoxCol(Grd, "customer_id", False, 0)
            ' The party column's header is the configured caption, and Fill_Detail locates it by
            ' that caption.
            CreateTextBoxCol(Grd, PartyName_Caption, IIf(Party_Visible = 1, True, False), 0)
            If Linked_Grid Then
                CreateTextBoxCol(Grd, "Link #", IIf(DetailLinked = 1, True, False), 0)
                CreateTextBoxCol(Grd, "Link Dt", IIf(DetailLinked = 1, True, False), 0)
            End If
            CreateTextBoxCol(Grd, "Job_SaleTaxD_id", False, 0)
            CreateTextBoxCol(Grd, "Order", IIf(Job_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "From Location #", False, 0)
            CreateTextBoxCol(Grd, FromLocationD_Caption, IIf(FromLocationD_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "To Location #", False, 0)
            CreateTextBoxCol(Grd, ToLocationD_Caption, IIf(ToLocationD_Visible = 1, True, False), 0)

            ' GRID COLUMNS
            For i As Integer = 1 To 4
                ' DetailColumn_Sorting orders the four column groups by letter; for example,
                ' "IQRA" gives item, qty, rate, amount. Mid returns "" past the end of the string
                ' and unknown letters match no case, so a group whose letter is missing is never
                ' created. Fill_Detail writes into every group, so the string must contain I, Q, R
                ' and A.
                Select Case Mid(DetailColumn_Sorting, i, 1)
                    Case "I"            ' ITEM DETAIL
                        SetupDetailGrid_I(Grd)
                    Case "Q"            ' QTY DETAIL
                        SetupDetailGrid_Q(Grd)
                    Case "R"            ' RATE DETAIL
                        SetupDetailGrid_R(Grd)
                    Case "A"            ' AMOUNT DETAIL
                        SetupDetailGrid_A(Grd)
                End Select
            Next

            ' These trailing columns come after the four ordered groups whatever the sorting
            ' string says.
            CreateTextBoxCol(Grd, "Linked with", IIf(DetailLinked = 1, True, False), 0)
            CreateTextBoxCol(Grd, "DC", False, 0)
            CreateTextBoxCol(Grd, "S.No.", IIf(SeqIdDetail_Visible = 1, True, False), 0)
            CreateTextBoxCol(Grd, "Weight", IIf(WeightVisible = 1, True, False), 0)

            CreateTextBoxCol(Grd, "Edit_Status", False, 0)
            CreateTextBoxCol(Grd, "Type", False, 0)
        End With

        ' Sorting is turned off, so rows keep the date-descending order from Fill_Detail's query.
        For Each Column As DataGridViewColumn In Grd.Columns
            Column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Private Sub SetupDetailGrid_I(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "Item #", False, 0)
        ' The barcode column is keyed by the caption read from vouchertype_item.
        CreateTextBoxCol(Grd, Barcode_Caption, IIf(BarcodeActive = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Item / Product Name", False, 0)
        CreateTextBoxCol(Grd, "Particulars/Description", IIf(LineRemarks_Visible = 1, True, False), 0)
        ' VB's And evaluates every operand here, so Len runs even when Serialized_Inventory is 0;
        ' Len of a Nothing caption returns 0.
        CreateTextBoxCol(Grd, SerialNumber_Caption, IIf(Serialized_Inventory = 1 And Len(SerialNumber_Caption) > 0 And Serial_visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib1_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib1_Caption) > 0 And Attrib1_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib2_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib2_Caption) > 0 And Attrib2_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib3_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib3_Caption) > 0 And Attrib3_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib4_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib4_Caption) > 0 And Attrib4_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, Attrib5_Caption, IIf(Serialized_Inventory = 1 And Len(Attrib5_Caption) > 0 And Attrib5_Visible = 1, True, False), 0)
    End Sub

    Private Sub SetupDetailGrid_Q(ByVal Grd As DataGridView)
        ' Qty. Type shows "Commercial" or "FOC" as filled by Fill_Detail, and is visible only when
        ' FOC is active for the voucher type.
        CreateTextBoxCol(Grd, "Qty. Type", IIf(FOC_Active = 1, True, False), 0)                                 ' FOC
        CreateTextBoxCol(Grd, Qty2_Caption, IIf(Qty2_Visible = 1, True, False), 0)
        ' The header contains a line break, and Fill_Detail looks it up with the same vbCrLf
        ' string.
        CreateTextBoxCol(Grd, "Qty" & vbCrLf & "(C)", True, 0)
        CreateTextBoxCol(Grd, "QtyUnit_id(C)", False, 0)
        CreateTextBoxCol(Grd, "Qty Unit" & vbCrLf & "(C)", IIf(Unit_Visible = 1, True, False), 0)
    End Sub

    Private Sub SetupDetailGrid_R(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "CurrencyRate_id", False, 0)
        CreateTextBoxCol(Grd, DiscPrice_Caption, IIf(RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "RateUnitC_id", False, 0)
        ' The rate unit column is shown only when both rates and units are visible.
        CreateTextBoxCol(Grd, DiscPrice_Caption & " Unit", IIf(RateColumnVisible = 1 And Unit_Visible = 1, True, False), 0)
    End Sub

    Private Sub SetupDetailGrid_A(ByVal Grd As DataGridView)
        CreateTextBoxCol(Grd, "AmountMax", False, 0)
        ' Every money column in this group needs RateColumnVisible = 1 in addition to its own
        ' flag.
        CreateTextBoxCol(Grd, "Trade Offer", IIf(TO_Active = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Disc.%", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Disc. Value", IIf(RateColumnVisible = 1 And Discount_Visible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Tax Value", IIf(TaxColumnVisible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Tax2 Value", IIf(Tax2_visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "WHT1 Value", IIf(WHT1_visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Amount", IIf(RateColumnVisible = 1, True, False), 0)

        CreateTextBoxCol(Grd, "Value Added", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        ' The per-pack and per-piece variants below also need the packing or loose-packing flag;
        ' Fill_Detail fills only the plain rate and amount versions.
        CreateTextBoxCol(Grd, DiscPrice_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPricePerPack_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And Packing_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, DiscPricePerPiece_Caption & " after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1 And PackingLoose_Enabled = 1, True, False), 0)
        CreateTextBoxCol(Grd, "Amount after Value Addition", IIf(ValueAddition_Visible = 1 And RateColumnVisible = 1, True, False), 0)
    End Sub

    ''' <summary>
    ''' Loads the sale lines for one voucher type and item, computes each line's amount and weight,
    ''' and adds the rows to the grid. Then it optionally fills the value-addition columns from the
    ''' landed cost query and sizes the columns.
    ''' </summary>
    Sub Fill_Detail(ByVal Grd As DataGridView, ByVal Vouchertype_Id As Integer, ByVal Item_Code As Integer, ByVal Cust_Code As Integer)

        Dim cmd As New MySqlCommand
        Dim ds As New DataSet
        Dim da As New MySqlDataAdapter

        Dim i As Integer = 0
        Dim jobcond As String = ""

        ' An Integer in an If is true when non-zero, so a voucher type or item id of 0 drops that
        ' filter. The ids are concatenated directly into the SQL text.
        If Vouchertype_Id Then jobcond &= " and saletax_m.vouchertype_id=" & Vouchertype_Id
        If Item_Code Then jobcond &= " and saletax_d.item_id=" & Item_Code

        ' Only the two customer-specific sources narrow the lines to a customer; the this-type
        ' source shows every customer's lines.
        Select Case SourceControl.name
            Case "Tb_ItemAndThisVTypeThisCustHistory1", "Tb_ItemAndOtherVTypeThisCustHistory"
                If Cust_Code Then jobcond &= " and saletax_m.customer_id=" & Cust_Code
        End Select

        Dim strSQL As String
        ' The inner joins drop any line whose customer, voucher type, item, from-location or
        ' either unit has no matching row. func_itemMultiplier supplies the unit factors used in
        ' the amount formula below.
        strSQL = "SELECT saletax_d.*,saletax_m.* ,customers.customer_name as cust_name ,LocationFrom.customertype_name as LocationD_Name ,items.Weight ,items.item_name ,items.display_id as ItemDisplay_Id ,items_unit.uom_name ,func_itemMultiplier(saletax_d.item_id, saletax_d.unit_id) as multiplier,items_RateUnit.uom_name as UomRate_Name ,func_itemMultiplier(saletax_d.item_id, saletax_d.rate_unitid) as multiplier_rate  FROM  saletax_d INNER Join saletax_m ON (saletax_d.saletaxm_id = saletax_m.saletaxm_id) INNER Join customers ON (saletax_m.customer_Id = customers.customer_Id) INNER Join vouchertype ON (saletax_m.VoucherType_Id = vouchertype.vouchertype_id) INNER Join items ON (saletax_d.item_id = items.item_id) INNER Join customer_type LocationFrom ON (saletax_d.Locationd_id = LocationFrom.customertype_id) INNER Join items_unit  ON (saletax_d.unit_id = items_unit.itemunit_id) INNER Join items_unit items_RateUnit ON (saletax_d.rate_unitid = items_RateUnit.itemunit_id) where true " & jobcond & " order by saletax_m.dated desc"
        cmd = New MySqlCommand(strSQL, conn)
        da.SelectCommand = cmd
        ds.Reset()
        ' The result table is named saletax_d but is read as Tables(0).
        da.Fill(ds, "saletax_d")
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow
            dr = ds.Tables(0).Rows(i)

            Dim Unit_Id, weight, QtyC, QtyC_UomId, ItemId, ItemDisplay_Id, ItemName, Rate, RateC_Id, RateC_UnitId, ScanCode As Object
            Dim Total_Weight As Object
            Dim DiscPercent, TaxPercent, Tax2Percent, Wht1Percent As Decimal
            Dim DiscValue, TaxValue, Tax2Value, Wht1Value, AmountC As Decimal
            Unit_Id = dr.Item("unit_id")
            weight = dr.Item("weight")
            QtyC_UomId = dr.Item("unit_id")
            ScanCode = dr.Item("scancode")
            ItemId = dr.Item("item_id")
            ItemDisplay_Id = dr.Item("ItemDisplay_Id")
            ItemName = dr.Item("item_name")
            ' Stored values may be signed, so Math.Abs makes every figure on screen positive.
            Rate = Math.Abs(dr.Item("rate"))
            Dim MaxRate As Object = Math.Abs(dr.Item("MaxRate"))
            Dim MinRate As Object = Math.Abs(dr.Item("MinRate"))
            DiscPercent = Math.Abs(dr.Item("disc_percent"))
            TaxPercent = Math.Abs(dr.Item("tax_percent"))
            Tax2Percent = Math.Abs(dr.Item("tax2_percent"))
            Wht1Percent = Math.Abs(dr.Item("Wht1_percent"))
            DiscValue = 0.0
            TaxValue = 0.0
            Tax2Value = 0.0
            Wht1Value = 0.0

            Dim Amount As Decimal = 0.0
            ' Only commercial lines (Qty_type 1) get an amount; FOC and other lines keep 0. The
            ' formula converts the quantity to base units, then the rate to a per-base-unit price.
            ' For example, 10 qty × multiplier 12 × (120 / 12) = 1200.
            If dr.Item("Qty_type") = 1 Then
                Amount = Math.Abs(dr.Item("qty")) * dr.Item("multiplier") * (Rate / dr.Item("multiplier_rate"))
            End If
            If dr.Item("Qty_type") = 1 Then        ' if Commercial
                ' The amount is then scaled by Qty2; for example, 1200 × 2 = 2400.
                Amount *= Math.Abs(dr.Item("Qty2"))
            End If

            ' CALCULATE VALUES
            ' IF FOC Amount is 0 then dont add discounts to any values
            DiscValue = Math.Abs(dr.Item("disc_value"))
            TaxValue = Math.Abs(dr.Item("tax_value"))
            Tax2Value = Math.Abs(dr.Item("tax2_value"))
            ' For commercial lines, Amount = base − discount + tax + tax2. For example, 1200 − 100
            ' + 170 + 0 = 1270. The discount and tax values are still shown for FOC lines, but
            ' they do not change its 0 amount.
            If dr.Item("Qty_type") = 1 Then        ' if Commercial
                Dim TempAmount As Object = Amount

                TempAmount -= Math.Abs(dr.Item("disc_value"))
                TempAmount += Math.Abs(dr.Item("tax_value"))
                TempAmount += Math.Abs(dr.Item("tax2_value"))

                Amount = TempAmount
            End If

            Wht1Value = Math.Abs(dr.Item("wht1_value"))
            ' Withholding is added to the amount, not subtracted; for example, 1270 + 30 = 1300.
            If dr.Item("Qty_type") = 1 Then        ' if Commercial
                Dim TempAmount As Object = Amount
                TempAmount += Math.Abs(dr.Item("wht1_value"))
                Amount = TempAmount
            End If

            ' Total weight is the absolute quantity times the item's unit weight from the items
            ' table; for example, 10 × 0.5 = 5. This uses the quantity as entered, without the
            ' unit multiplier.
            Total_Weight = Math.Abs(dr.Item("qty")) * weight

            Dim row As New DataGridViewRow()
            ' CreateCells gives the row one cell per grid column, so cells are addressed by each
            ' column's Index.
            row.CreateCells(Grd)

            row.Cells(Grd.Columns("Trans #").Index).Value = dr.Item("saletaxd_id")
            row.Cells(Grd.Columns("SaletaxM_Id").Index).Value = dr.Item("saletaxm_id")
            row.Cells(Grd.Columns("#").Index).Value = dr.Item("display_id")
            ' The date is parsed from the column's value and reformatted; for example, it shows as
            ' "Mar 05, 2024" style text.
            row.Cells(Grd.Columns("Dated").Index).Value = Date.Parse(dr.Item("dated")).ToString("MMM dd, yyyy")
            row.Cells(Grd.Columns("customer_id").Index).Value = dr.Item("customer_id")
            row.Cells(Grd.Columns(PartyName_Caption).Index).Value = dr.Item("cust_name")
            row.Cells(Grd.Columns("From Location #").Index).Value = dr.Item("locationD_id")
            row.Cells(Grd.Columns(FromLocationD_Caption).Index).Value = dr.Item("LocationD_Name")
            row.Cells(Grd.Columns("To Location #").Index).Value = dr.Item("locationDto_id")

            Dim sql_str As String
            Dim ds1 As DataSet
            sql_str = "select customertype_name from customer_type where ispostable=1 and customertype_id=@p0"
            ' The to-location name comes from a separate query per line and only from postable
            ' customer types. If nothing matches, the cell stays empty.
            ds1 = ParamDataSet(sql_str, "customertype", dr.Item("locationDto_id"))
            If ds1.Tables(0).Rows.Count > 0 Then
                row.Cells(Grd.Columns(ToLocationD_Caption).Index).Value = ds1.Tables(0).Rows(0).Item("customertype_name")
            End If

            row.Cells(Grd.Columns("Item #").Index).Value = ItemId
            row.Cells(Grd.Columns(Barcode_Caption).Index).Value = ScanCode
            row.Cells(Grd.Columns("Item / Product Name").Index).Value = ItemName
            row.Cells(Grd.Columns("Particulars/Description").Index).Value = dr.Item("Line_Remarks")
            row.Cells(Grd.Columns(SerialNumber_Caption).Index).Value = dr.Item("serial")
            ' attrib1 is parsed as a date on every line that has a value there, whether or not its
            ' column is visible. A non-empty value must therefore be parseable, or the load throws.
            If Not IsDBNull(dr.Item("attrib1")) AndAlso Len(dr.Item("attrib1").ToString()) > 0 Then
                row.Cells(Grd.Columns(Attrib1_Caption).Index).Value = Date.Parse(dr.Item("attrib1")).ToString("MMM dd, yyyy")
            End If
            row.Cells(Grd.Columns(Attrib2_Caption).Index).Value = dr.Item("attrib2")
            row.Cells(Grd.Columns(Attrib3_Caption).Index).Value = dr.Item("attrib3")
            row.Cells(Grd.Columns(Attrib4_Caption).Index).Value = dr.Item("attrib4")
            row.Cells(Grd.Columns(Attrib5_Caption).Index).Value = dr.Item("attrib5")
            ' The Qty2 column exists even when it is hidden, so this write always has a target.
            row.Cells(Grd.Columns(Qty2_Caption).Index).Value = Math.Abs(dr.Item("Qty2"))
            row.Cells(Grd.Columns("Qty" & vbCrLf & "(C)").Index).Value = MyConvertToCurrency(Math.Abs(dr.Item("Qty")))
            row.Cells(Grd.Columns("QtyUnit_id(C)").Index).Value = dr.Item("unit_id")
            row.Cells(Grd.Columns("Qty Unit" & vbCrLf & "(C)").Index).Value = dr.Item("uom_name")

            row.Cells(Grd.Columns("CurrencyRate_id").Index).Value = dr.Item("RateCurrency_id")
            row.Cells(Grd.Columns(DiscPrice_Caption).Index).Value = MyConvertToCurrency(Math.Abs(Rate))
            row.Cells(Grd.Columns("RateUnitC_id").Index).Value = dr.Item("rate_unitid")
            row.Cells(Grd.Columns(DiscPrice_Caption & " Unit").Index).Value = dr.Item("UomRate_Name")

            row.Cells(Grd.Columns("Trade Offer").Index).Value = MyConvertToCurrency(Math.Abs(dr.Item("tradeoffer")))
            row.Cells(Grd.Columns("Disc.%").Index).Value = MyConvertToCurrency(Math.Abs(DiscPercent))
            row.Cells(Grd.Columns("Disc. Value").Index).Value = MyConvertToCurrency(Math.Abs(DiscValue))
            row.Cells(Grd.Columns("Tax Value").Index).Value = MyConvertToCurrency(Math.Abs(TaxValue))
            row.Cells(Grd.Columns("Tax2 Value").Index).Value = MyConvertToCurrency(Math.Abs(Tax2Value))
            row.Cells(Grd.Columns("WHT1 Value").Index).Value = MyConvertToCurrency(Math.Abs(Wht1Value))
            row.Cells(Grd.Columns("Amount").Index).Value = MyConvertToCurrency(Math.Abs(Amount))

            ' Finds the display number of the transaction that holds the linked line DcD_id. A
            ' null display id comes back as 0. If no line matches, ExecuteScalar returns Nothing
            ' and the cell is left empty.
            Dim cmd1 As New MySqlCommand("SELECT ifnull(saletax_m.Display_Id,0) FROM saletax_m INNER JOIN saletax_d ON saletax_m.saletaxm_id = saletax_d.saletaxm_id WHERE (saletax_d.saletaxd_id= @DcD_id)", conn)
            cmd1.Parameters.AddWithValue("@DcD_id", dr.Item("DcD_id"))
            row.Cells(Grd.Columns("Linked with").Index).Value = cmd1.ExecuteScalar

            row.Cells(Grd.Columns("S.No.").Index).Value = dr.Item("seq_id")
            row.Cells(Grd.Columns("Weight").Index).Value = MyConvertToCurrency(Math.Abs(Total_Weight))
            ' Detail_EditStatus.Original marks these rows as loaded, not entered.
            row.Cells(Grd.Columns("Edit_Status").Index).Value = Detail_EditStatus.Original

            Dim Description As String = ""
            ' Trans_Type values other than 1, 2 and 3 leave the Type cell empty.
            Select Case dr.Item("Trans_Type")
                Case 1
                    Description = "Normal"
                Case 2
                    Description = "Return"
                Case 3
                    Description = "Exchange"
            End Select
            row.Cells(Grd.Columns("Type").Index).Value = Description

            Dim Description1 As String = ""
            ' Qty_Type values other than 1 and 2 leave the cell empty.
            Select Case dr.Item("Qty_Type")
                Case 1
                    Description1 = "Commercial"
                Case 2
                    Description1 = "FOC"
            End Select
            row.Cells(Grd.Columns("Qty. Type").Index).Value = Description1

            Grd.Rows.Add(row)
            dr = Nothing
            ' DoEvents every fifth row, starting with the first, keeps the window painting while
            ' many lines load.
            If i Mod 5 = 0 Then Application.DoEvents()
        Next

        ' Value-addition columns are filled only when they were made visible by the same two flags
        ' in SetupDetailGrid_A.
        If ValueAddition_Visible = 1 And RateColumnVisible = 1 Then
            ' GET VALUE ADDITION DEPARTMENT ITEMS FROM ARTICLE NO.
            Dim ds_LandedCost As DataSet = MyDataSet("select * from qry_saletax_landedcost ", "qry_saletax_landedcost")

            For i = 0 To Grd.Rows.Count - 1
                Dim row As DataGridViewRow : row = Grd.Rows(i)
                ' The filter matches on the line id held in the "Trans #" cell. It is reset after
                ' each row so the next filter starts clean.
                ds_LandedCost.Tables(0).DefaultView.RowFilter = "saletaxd_id=" & row.Cells("Trans #").Value
                If ds_LandedCost.Tables(0).DefaultView.Count > 0 Then
                    row.Cells(Grd.Columns("Value Added").Index).Value = MyConvertToCurrency(Math.Abs(ds_LandedCost.Tables(0).DefaultView(0).Item("ValueAddition_Rationalized")))
                    row.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = MyConvertToCurrency(Math.Abs(ds_LandedCost.Tables(0).DefaultView(0).Item("LandedCostCarton")))
                    ' The amount after value addition is value added plus the displayed amount;
                    ' for example, 150 + 1300 = 1450.
                    row.Cells(Grd.Columns("Amount after Value Addition").Index).Value = MyConvertToCurrency(MyConvertToDecimal(row.Cells("Value Added").Value) + MyConvertToDecimal(row.Cells("Amount").Value))
                Else
                    row.Cells(Grd.Columns("Value Added").Index).Value = 0
                    row.Cells(Grd.Columns(DiscPrice_Caption & " after Value Addition").Index).Value = 0
                    ' Lines with no landed cost get zeros, and the amount is carried over
                    ' unchanged.
                    row.Cells(Grd.Columns("Amount after Value Addition").Index).Value = row.Cells("Amount").Value
                End If
                ds_LandedCost.Tables(0).DefaultView.RowFilter = ""
                row = Nothing
                ' DoEvents every tenth row, for the same reason as in the loading loop.
                If i Mod 10 = 0 Then Application.DoEvents()
            Next
        End If

        ' End of column formatting
        Set_GridColumnAutoSizeMode(Grd)
        ' Before the DataGridView is displayed, make its column widths
        ' proportionate to the lengths of the displayed data.

        Grd.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        Grd.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
    End Sub

    Private Function ParamDataSet(ByVal Sql As String, ByVal TableName As String, ByVal ParamArray Values() As Object) As DataSet
        Dim cmd As New MySqlCommand(Sql, conn)
        For p As Integer = 0 To Values.Length - 1
            ' AddWithValue infers each parameter's type from the value passed, so strings such as
            ' the split voucher type ids stay strings.
            cmd.Parameters.AddWithValue("@p" & p, Values(p))
        Next
        Dim result As New DataSet
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(result, TableName)
        Return result
    End Function

    ''' <summary>
    ''' Opens the invoice that contains the current row of the selected tab's grid. The tab's Name,
    ''' which is the voucher type id, says which voucher screen to open. It also serves as the
    ''' grids' CellDoubleClick handler.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Dim Item As Object
        For Each Item In Tab_History.SelectedTab.Controls
            If TypeOf Item Is DataGridView Then
                With CType(Item, DataGridView)
                    ' Common.DefaultTransactionToOpen_Id is set before Open_Voucher is called, so
                    ' the opened screen can read which master record to show.
                    Common.DefaultTransactionToOpen_Id = .Rows(.CurrentCellAddress.Y).Cells("SaletaxM_Id").Value
                    Common.Open_Voucher(Me.Tab_History.SelectedTab.Name)
                End With
                ' Stops after the first grid found, since each history tab holds exactly one grid
                ' created by Load.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the item behind the current row, using the item voucher type configured for the
    ''' selected tab's voucher type.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Dim Item As Object
        For Each Item In Tab_History.SelectedTab.Controls
            If TypeOf Item Is DataGridView Then
                With CType(Item, DataGridView)
                    Common.DefaultTransactionToOpen_Id = .Rows(.CurrentCellAddress.Y).Cells("Item #").Value
                    ' The fiscal year is passed first and the company second, matching @p0 and @p1
                    ' in this query's text.
                    Dim ds As DataSet = ParamDataSet("select Item_VoucherTypeId from vouchertype_trans where fiscalyear_id=@p0 and Company_Id=@p1 and vouchertype_id=@p2", "vouchertype_trans", SourceForm.Cmb_FiscalYear.SelectedValue, SourceForm.Cmb_Company.SelectedValue, Tab_History.SelectedTab.Name)
                    ' When no settings row matches, nothing opens, but DefaultTransactionToOpen_Id
                    ' has already been changed to the item id.
                    If ds.Tables(0).Rows.Count > 0 Then
                        ' Item_VoucherTypeId is passed exactly as stored; Load treats the same
                        ' column as a comma-separated list.
                        Common.Open_Voucher(ds.Tables(0).Rows(0)("Item_VoucherTypeId"))
                    End If
                End With
                Exit Sub
            End If
        Next
    End Sub
End Class
