' Declares the state of a Windows Forms form. It holds several hundred settings as Integer flags,
' String captions and voucher-type ids, Long default ids and untyped Object values, along with
' Decimal running totals, grid, focus and drag positions, and QR image fields. It also declares
' WithEvents controls for numbered open-text rows, knock-off, change-tag, tag search, rate, import
' and delivery-route areas. None of these fields has an initializer, so code that reads a setting
' before assigning it gets its type's default: 0, False or Nothing. The imports bring MySQL
' client, printing, Crystal Reports, barcode and QR codec types into scope for the class.
Imports MySql.Data.MySqlClient
Imports iGreen.Controls.uControls.uLabelX
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports BarcodeLib
Imports ThoughtWorks.QRCode.Codec

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

#Region "Class Level Variables"

    ''' <summary>
    ''' Private Long starting at 0. Assigning it to an Integer-typed index is a narrowing
    ''' conversion, and with default overflow checks that conversion throws OverflowException for
    ''' any value above 2,147,483,647.
    ''' </summary>
    Private RowPosition As Long

    'Settup_Variables

    'Application variables
    Public Location_Id As Long
    ''' <summary>
    ''' Long ids start at 0 until set.
    ''' </summary>
    Public LocationFromDefault_Id As Long
    ''' <summary>
    ''' Set separately from LocationFromDefault_Id. While both are still 0 they compare equal, so a
    ''' from-equals-to test cannot tell an unset pair from a matching one.
    ''' </summary>
    Public LocationToDefault_Id As Long
    ''' <summary>
    ''' Voucher-type ids are not typed alike. This one and Item_VoucherTypeId are String, fields
    ''' such as Order_VoucherTypeId are Integer, and groupvouchertype_id is Long. An unset String id
    ''' is Nothing, and VB's = treats Nothing and "" as equal, so an unset id and an empty one look
    ''' the same in that test.
    ''' </summary>
    Public Party_VoucherTypeId As String
    Public Item_VoucherTypeId As String
    ''' <summary>
    ''' Integer flags start at 0 until assigned, so a setting that was never loaded reads as 0.
    ''' </summary>
    Public BarcodeActive As Integer
    ''' <summary>
    ''' Integer flags such as this can hold any value, not just 0 or 1. A test written as = 1 treats
    ''' a stored 2 as off, while a test written as &lt;&gt; 0 treats it as on.
    ''' </summary>
    Public QtyPositve As Integer
    Public RateColumnVisible As Integer
    Public TaxColumnVisible As Integer
    Public DetailLinked As Integer
    Public DetailLinked_VoucherTypeId As String
    Public DetailLinked_WithCustomer As Integer
    Public DetailLinked_crosscheck_vouchertypeid As String
    Public FOC_Active As Integer
    Public FOC_Editable As Integer
    Public PrintType_Id As Integer
    Public PaymentTermsVisible As Integer
    Public VehicleVisible As Integer
    Public FreightVisible As Integer
    Public LetterHead_Id As Integer
    Public WeightVisible As Integer
    Public LetterHeadEnabled As Integer
    ''' <summary>
    ''' No As clause, so this field is Object. Values are stored without conversion, and comparisons
    ''' on it are late-bound.
    ''' </summary>
    Public LocationEnabled
    Public ItemBalanceQtySerial_Load As Integer
    Public TO_Active As Integer
    Public distdisc_Active As Integer
    Public soledisc_Active As Integer
    Public TO_Editable As Integer
    Public DetailLinked_CheckAvailableBalance As Integer
    Public Serialized_Inventory As Integer
    ''' <summary>
    ''' Captions start as Nothing. Assigning Nothing to a control's Text leaves it empty rather than
    ''' throwing.
    ''' </summary>
    Public SerialNumber_Caption As String
    Public Attrib1_Caption As String
    Public Attrib2_Caption As String
    Public Attrib3_Caption As String
    Public Attrib4_Caption As String
    ''' <summary>
    ''' Unlike Attrib1_Caption to Attrib4_Caption, this has no As clause, so it is Object. A
    ''' non-string value stored here stays as that type until it is converted.
    ''' </summary>
    Public Attrib5_Caption
    Public PartyHistory_Visible As Integer
    Public PartyBalance_Visible As Integer
    Public ItemHistory_Visible As Integer
    Public ItemHistoryThisVtype_Visible As Integer
    Public ItemHistoryThisVtypeThisCust_Visible As Integer
    Public ItemHistoryOtherVtypeThisCust_Visible As Integer
    ''' <summary>
    ''' Integer, unlike the String voucher-type ids such as Party_VoucherTypeId. Code that moves ids
    ''' between the two kinds of field has to convert between text and number.
    ''' </summary>
    Public ItemHistoryOtherVtypeThisCust_VouchertypeId As Integer
    Public ItemBalance_Visible As Integer
    Public ItemBalanceCPL_Visible As Integer
    Public ClipBoard_Enabled As Integer
    Public Packing_Enabled As Integer
    Public PackingLoose_Enabled As Integer
    Public Picture_Enabled As Integer
    Public Description_Enabled As Integer
    Public PartyName_Caption As String
    Public PartyType_Caption As String
    Public Location_Caption As String
    Public Remarks_Caption As String
    Public Ref_Caption As String
    Public PaymentTerms_Caption As String
    Public FreightAccount_Caption As String
    Public Vehicle_Caption As String
    Public FreightAmount_Caption As String
    Public Middleman_Caption As String
    Public Representative_caption As String
    Public Inline_Editing As Integer
    Public AddByCategory_Visible As Integer
    Public AutoRefreshAfterDataManipulation As Integer
    Public CurrencyVoucherType_Id As Integer
    Public Unit_Visible As Integer
    Public Currency_Visible As Integer
    Public Middleman_Visible As Integer
    Public Rep_Visible As Integer
    Public Discount_Visible As Integer
    Public Discount2_Visible As Integer
    Public TagPrintType_id As Integer
    Public SavingColumn_Visible As Integer
    Public TouchScreen_Visible As Integer
    Public EntryTab_Visible As Integer
    Public ItemReScan_Action As Integer
    Public AskOnQtyIncrement As Integer
    ''' <summary>
    ''' String starting as Nothing. VB's Len(Nothing) gives 0 and Trim(Nothing) gives "", but
    ''' calling .Length or .Trim() directly on the Nothing value throws NullReferenceException.
    ''' </summary>
    Public TermsConditions_Text As String
    Public SmsToSend_Id As Integer
    Public UpdateItemRate_Visible As Integer
    Public LineRemarks_Visible As Integer
    Public Job_Visible As Integer
    Public Job_VoucherTypeId As String
    Public Order_Visible As Integer
    Public Order_VoucherTypeId As Integer
    Public Qty2_Visible As Integer
    Public Qty2_Caption As String
    Public Qty3_Visible As Integer
    Public Qty3_Caption As String
    Public PrintWithoutPreview_Enabled As Integer
    Public ItemCost_Visible As Integer
    Public DefaultSaveButton As Integer
    Public ItemSearchfromStart As Integer
    Public DetailScreenAppearance As Integer
    Public DiscTender_Visible As Integer
    Public CashTender_Visible As Integer
    Public CashAdj_Visible As Integer
    Public CashAdj_enabled As Integer
    Public PastTransactions_Visible As Integer
    Public AddByBarcode_Visible As Integer
    Public UpdateBalanceAtEveryTransaction As Integer
    Public PreviousBalance_Visible As Integer
    Public DefaultCustomer_Visible As Integer
    Public AutoPrintAfterSave_Enabled As Integer
    Public AutoAddNewAfterSave_Enabled As Integer
    Public RateMinMaxWarning_Enabled As Integer
    Public F4_TransVoucherTypeId As Integer
    Public AutoCreateCust_Enabled As Integer
    ''' <summary>
    ''' No As clause, so Object. An id that was never set reads as Nothing, not 0.
    ''' </summary>
    Public CustomerAutoCreateAccHead_CoaId
    Public Middleman_VoucherTypeId As Integer
    Public Rep_VoucherTypeId As Integer
    ''' <summary>
    ''' String, while Middleman_VoucherTypeId and Rep_VoucherTypeId just above are Integer. The same
    ''' kind of id therefore needs different handling depending on which field holds it.
    ''' </summary>
    Public Location_VoucherTypeId As String
    Public LocationTo_VoucherTypeId As String
    Public DiscPrice_Caption As String
    Public RetailPrice_Caption As String
    Public DiscPricePerPiece_Caption As String
    Public DiscPricePerPack_Caption As String
    Public RetailPricePerPiece_Caption As String
    Public RetailPricePerPack_Caption As String
    Public Barcode_Caption As String
    Public BarcodePerPiece_Caption As String
    Public BarcodePerPack_Caption As String
    Public Weight_Caption As String
    Public WeightPerPiece_Caption As String
    Public WeightPerPack_Caption As String

    ''' <summary>
    ''' Dim at class level is Private, so this field and the ones below are reachable only inside
    ''' this class, unlike the Public settings above. These six hold String, not Integer like most
    ''' flags, so compare them as text.
    ''' </summary>
    Dim ref_visible As String
    Dim date_visible As String
    Dim location_visible As String
    Dim custType_visible As String
    Dim remarks_visible As String
    Dim LetterHead_visible As String
    ''' <summary>
    ''' Integer again, after the six String flags just above. Under Option Strict Off, comparing a
    ''' String with an Integer converts the String to a number, so "01" = 1 is True while "01" = "1"
    ''' is False.
    ''' </summary>
    Dim FreightRebate_visible As Integer
    Dim CustNameCellNumber_visible As Integer
    Dim CategorisedPrinting_CustTypeId As String
    Dim RefDate_Visible As Integer
    Dim RefDate_Caption As String
    Public FromLocationD_Visible As Integer
    Public ToLocationD_Visible As Integer
    Public Tax2_visible As Integer
    Public FOC_StockOutward_ValueDeduct As Integer
    Public WHT1_visible As Integer
    Public FromLocationD_Caption As String
    Public ToLocationD_Caption As String
    Public JobTransLink_Strict As Integer
    Public Party_Visible As Integer
    Dim CustomersLetterheadLink_Enabled As Integer   '0=Letterheads at single Location _Enabled   1=Letterheads at single Location _Enabled as well as multi locations ownerinfo _Enabled
    Dim Multidimensional_Address As Integer     '0=Single Dimensional Address  1-Multi Dimensional Address
    Public Serial_visible As Integer
    Public Attrib1_Visible As Integer
    Public Attrib2_Visible As Integer
    Public Attrib3_Visible As Integer
    Public Attrib4_Visible As Integer
    Public Attrib5_Visible As Integer
    Public Against_VoucherTypeId As String
    Public AgainstCoaLink As Integer
    Public AgainstVoucherType_Visible As Integer
    Public Against_DropdownDetailTypeId As Integer
    Dim StartupTab_Name As String
    Dim ShowResult_Auto As Integer
    Dim Folio_Visible As Integer
    Dim FolioType_Id As Integer
    Dim DisplayNumberType_Id As Integer
    Dim DisplayNumber_Visible As Integer
    Dim RecordOwner_UserId As Integer
    Dim ValueAddition_Visible As Integer
    Dim ConvertBalanceAsSpecialDiscount As Integer
    Dim QtyEditableInLinkedDetail As Integer
    Dim DetailColumn_Sorting As String
    Dim SeqIdDetail_Visible As Integer
    Dim TransIdDetail_Visible As Integer
    Dim DeleteDisplayedData_visible As Integer
    Dim SmsDisplayedData_Visible As Integer
    Dim ShowResult_Compact As Integer
    Dim AmountInWords_Visible As Integer
    Dim PartyId_Visible As Integer
    Dim CreditLimit_Visible As Integer
    ''' <summary>
    ''' Starts at 0, so a limit that was never loaded cannot be told apart from a limit of zero.
    ''' </summary>
    Dim CreditLimit As Decimal
    Dim LineAddedorEdited As Integer
    Dim ToggleBetweenBarcodeandGrid As Integer
    Dim DisplayId_Caption As String
    Dim Validity_Caption As String
    Dim Delivery_Caption As String
    Dim Validity_Visible As Integer
    Dim Delivery_Visible As Integer
    Dim LastBillDetail_Visible As Integer
    Dim ChqAdj_Visible As Integer
    Dim CreditCardAdj_Visible As Integer
    Public ItemDisplayId_Visible As Integer
    Public LineItemTransType_Visible As Integer
    Public MinRate_Visible As Integer
    ''' <summary>
    ''' Integer digit count starting at 0. Math.Round on a Decimal accepts only 0 to 28 digits and
    ''' throws ArgumentOutOfRangeException outside that range. With 0 digits and the default to-even
    ''' rule, 12.5D rounds to 12D and 13.5D rounds to 14D.
    ''' </summary>
    Public Decimals As Integer
    Dim SmsViaHTTP_Enabled As Integer
    Dim SmsGateway As String
    Dim SmsViaGSM_Enabled As Integer
    Dim PrintDisplayedData_Visible As Integer
    Dim PrintManifest_visible As Integer
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim F12_Pressed As Boolean
    Dim ContraEntryType_Id As Integer
    ''' <summary>
    ''' These have no As clause, so like ContraTransport_CoaId they are Object. An unset id reads as
    ''' Nothing, not 0.
    ''' </summary>
    Dim ContraGainCoa_Id
    Dim ContraFixedCoa_Id
    Dim ContraDiscCoa_Id
    Dim ContraFreightCoa_Id
    Dim ContraGst1Coa_Id
    Dim ContraGst2Coa_Id
    Dim ContraWHTcoa_Id
    Dim ContraJobCoa_Id
    Dim ContraTransport_CoaId As Object
    Public PicsM_Visible As Integer
    Public PicsD_Visible As Integer
    Public FileServerVoucherType_Id As Integer
    ''' <summary>
    ''' Both start at 0 until a default is loaded.
    ''' </summary>
    Dim PartyDefault_Id As Long
    Dim BookDefault_Id As Long
    Dim NavigationBar_Visible As Integer
    ''' <summary>
    ''' No As clause, so both default-text fields are Object rather than String.
    ''' </summary>
    Dim Delivery_DefaultText
    Dim Validity_DefaultText
    Dim TabOrEnterKey As Integer
    Dim WhileScrollingItemsGrid_ShowCost As Integer
    Dim WhileScrollingItemsGrid_ShowBalance As Integer
    Dim PrevBalanceInTrans_Visible As Integer
    Public CustPriceList_Applicable As Integer
    Public CustPreviousRate_Applicable As Integer
    ''' <summary>
    ''' A count that starts at 0. A loop written For i = 1 To RateTaxDisc_NumberOfLoops runs zero
    ''' times until this field is assigned, and it runs once when the field is 1.
    ''' </summary>
    Public RateTaxDisc_NumberOfLoops As Integer
    Public RateTaxDisc_VoucherTypeId As Integer
    Public ItemProfileRate_Applicable As Integer
    Public Retail_visible As Integer
    Dim SmsViaDornemexCloud_Enabled As Integer
    Dim DornemexCloud_Id As String
    Dim DornemexCloud_Pwd As String
    Public UpdateCost_Id As Integer
    Public PurchaseVoucherType_Id As String
    Dim SmsAtSave As Integer
    Dim SmsAtPrint As Integer
    Dim SmsAt_MobileNumber As String
    Dim SearchBy_CustCellNumber As Integer
    Dim Cell_Visible As Integer
    Dim Cell_Caption As String
    Dim NoOfPrint_Visible As Integer
    Dim NoOfEdit_Visible As Integer
    Dim ChangeRep_Visible As Integer
    Public VisibleLevels As String
    Public Unit1_Visible As Integer
    Public Unit2_Visible As Integer
    Public Unit3_Visible As Integer
    Public Unit4_Visible As Integer
    Dim SettlementDetail_Visible As Integer
    Dim ItemDetailFilter_visible As Integer
    Public PostableItem_Visible As Integer
    ''' <summary>
    ''' Object, not Date. It can hold Nothing or a value of any type, and a Date stored here is
    ''' boxed.
    ''' </summary>
    Public AgingStarting_Date
    Public LeftPic_FileName As String
    Public TopPic_FileName As String
    Public MainPic_FileName As String
    Dim TotalWeight_visible As Integer
    Dim TotalWeight_Caption As String
    Dim TotalAsPerMin_visible As Integer
    Dim TotalAsPerMin_Caption As String
    Dim TotalAsPerMRP_visible As Integer
    Dim TotalAsPerMRP_Caption As String
    Dim TotalSaving_visible As Integer
    Dim TotalSaving_Caption As String
    Dim SubTotalBeforeDisc_visible As Integer
    Dim SubTotalBeforeDisc_Caption As String
    Dim TotalTradeOffer_visible As Integer
    Dim TotalTradeOffer_Caption As String
    Dim TotalDistDisc_visible As Integer
    Dim TotalDistDisc_Caption As String
    Dim TotalSoleDisc_visible As Integer
    ''' <summary>
    ''' Object, unlike the String captions around it.
    ''' </summary>
    Dim TotalSoleDisc_Caption
    Dim TotalDisc_visible As Integer
    Dim TotalDisc_Caption As String
    Dim SubTotalBeforeTax_visible As Integer
    Dim SubTotalBeforeTax_Caption As String
    Dim TotalTax_visible As Integer
    Dim TotalTax_Caption As String
    Dim GrandTotal_visible As Integer
    Dim GrandTotal_Caption As String
    Dim FreightTotal_visible As Integer
    Dim FreightTotal_Caption As String
    Dim TotalAfterFreight_visible As Integer
    Dim TotalAfterFreight_Caption As String
    Dim TotalAfterSpecialDiscount_visible As Integer
    Dim TotalAfterSpecialDiscount_Caption As String
    Dim PreviousBal_visible As Integer
    Dim PreviousBal_Caption As String
    Dim TotalAfterPreviousBal_visible As Integer
    Dim TotalAfterPreviousBal_Caption As String
    Dim ChangeReturn_visible As Integer
    Dim ChangeReturn_Caption As String
    Dim TotalAfterPaid_visible As Integer
    Dim TotalAfterPaid_Caption As String
    Dim TotalValueAddition_visible As Integer
    Dim TotalValueAddition_Caption As String
    Dim AmountAfterValueAddion_visible As Integer
    Dim AmountAfterValueAddion_Caption As String
    Dim ZoneVoucherType_Id As Integer
    Dim Zone_visible As Integer
    Dim Zone_Caption As String
    ''' <summary>
    ''' Default ids here are Long and start at 0, as are Rep_DefaultId, Middleman_DefaultId and
    ''' tag_defaultId. Any test that reads 0 as meaning no default relies on that starting value.
    ''' </summary>
    Dim zone_defaultId As Long
    Dim TotalPcs_Visible As Integer
    Dim RatePerPiece_Visible As Integer
    Dim AddMultiple_Visible As Integer
    Public PriceGroup_Applicable As Integer
    Public PriceGroupVoucherType_Id As Integer
    Public PercentToAdd_Visible As Integer
    Dim CashCarryDiscount_Visible As Integer
    Dim SpecialDiscount_Caption As String
    Dim CashCarryDiscount_Caption As String
    Dim CashCarryDiscountVouchertype_Id As Integer
    Dim ItemComparison_visible As Integer
    Dim ItemComparison_HiddenShown As Integer
    Dim TotalPacking_Visible As Integer
    Dim Driver_Visible As Integer
    Dim Driver_Caption As String
    Dim Driver_VoucherTypeId As Integer
    Dim ValueAdditionDataLoad_TypeId As Integer
    Dim AutoCorrectAllVouchers_Visible As Integer
    Public sellingallowance_VouchertypeId As Integer
    Public TaxPerCount_Visible As Integer
    Public TaxPerWeight_Visible As Integer
    Public Size_VoucherTypeId As String
    Public Size_Visible As Integer
    Public color_vouchertypeid As Integer
    Public color_visible As Integer
    Dim DeliveryRoute_Visible As Integer
    Dim DeliveryRoute_Caption As String
    ''' <summary>
    ''' Decimal, so the got-focus and lost-focus values compare exactly, with no floating-point
    ''' drift.
    ''' </summary>
    Dim RateGotFocusValue As Decimal
    ''' <summary>
    ''' Paired with RateGotFocusValue, and both read equal while still 0. Decimal equality ignores
    ''' trailing zeros, so 5.0D = 5.00D is True and a rate retyped with extra zeros does not count
    ''' as changed.
    ''' </summary>
    Dim RateLostFocusValue As Decimal
    Dim transporter_visible As Integer
    Dim transporter_vouchertypeid As Integer
    Dim AddDeleteEdit_Visible As Integer
    Dim AddDeleteEditbySizeColor_Visible As Integer
    Dim Rep_DefaultId As Long
    Dim Middleman_DefaultId As Long
    Dim BoM_Voucher_Create As Integer
    Dim BoM_Voucher_Edit As Integer
    Dim BoM_Voucher_Delete As Integer
    Dim BoM_Vouchertype_Id As Integer
    ''' <summary>
    ''' Starts at 0 until an id is stored.
    ''' </summary>
    Dim BoM_SaleTaxM_Id As Long
    Dim BoM2_Voucher_Create As Integer
    Dim BoM2_Voucher_Edit As Integer
    Dim BoM2_Voucher_Delete As Integer
    Dim BoM2_Vouchertype_Id As Integer
    Dim BoM2_SaleTaxM_Id As Long
    Public Qty_Caption As String
    Public Attrib1_Default As Integer
    Public Attrib2_Default As Integer
    Public Attrib3_Default As Integer
    Public Attrib4_Default As Integer
    Public Attrib5_Default As Integer
    Public Serial_Default As Integer
    Public Serial2_Visible As Integer
    Public Serial2_Caption As String
    Public UnitLevel_Default As Integer
    Public ShowAvailableQty_AfterSelectSerial As Integer
    Dim CashCarryDiscount2_Visible As Integer
    Dim CashCarryDiscount2_Caption As String
    Dim CashCarryDiscount2Vouchertype_Id As Integer
    Dim DiscTender2_Visible As Integer
    Dim SpecialDiscount2_Caption As String
    Dim FinancialEntries As Integer
    Dim SaveDirect_Enabled As Integer
    Dim TableHostStatus_Visible As Integer
    Dim StkLedgerEffect As Integer
    Public GstApplyOnBeforeOrAfterDiscount As Integer
    Public Gst2ApplyOnBeforeOrAfterDiscount As Integer
    Public TransportRationalizeOnValueOrWeight As Integer
    Public Action_IssueQtyIsNegative_Id As Integer
    Public StockEntries As Integer
    Public TabOrderOfRateAndUnit As Integer
    Public TabStopAtRateUnit As Integer
    Dim InsertFrom_Visible As Integer
    Dim InsertFrom_VoucherTypeId As String
    Public AssetTag_Visible As Integer
    Public CustJob_Visible As Integer
    Public CustJob_ReceiptVoucherType_Id As Integer
    Public CustJob_PaymentVoucherType_Id As Integer
    Public SaveDirect_Id As Integer
    Public Contract_VouchertypeId As Integer
    Public Contract_Visible As Integer
    Public CategoryVoucherType_Id As Integer
    Public fileattachment_visible As Integer
    ''' <summary>
    ''' Public String starting as Nothing. Any code in the project can read or replace it.
    ''' </summary>
    Public ftpServer_address As String
    Dim Transportation_Caption As String
    Dim CostColumn_visible As Integer
    Public Tax_Caption As String
    Public Tax2_Caption As String
    Public WHT1_Caption As String
    Public BarcodeScanCodeType_Id As Integer
    Dim DeliveryDateValidity_Visible As Integer
    Dim PO_NoDate_Visible As Integer
    Dim QtyInHandColumn_Visible As Integer
    Public LineRemark_Caption As String
    Public QtyOrderTaken_Visible As Integer
    Public OrderTaken_VouchertypeId As Integer
    Public MasterLinked As Integer
    Public MasterLinked_VoucherTypeId As String
    Public MasterLinked_WithCustomer As Integer
    Public MasterLinked_crosscheck_vouchertypeid As String
    Dim v_name As String
    Dim LinkedTrans_HiddenShown As Integer
    Dim PrintHeader_Visible As Integer
    Dim Aging_Visible As Integer
    Public AddByItemHead_Visible As Integer
    Public BrandWiseDiscount_Enabled As Integer
    Public group_visible As Integer
    Public MasterRecord_Sorting As Integer
    ''' <summary>
    ''' Long, unlike the Integer or String voucher-type ids elsewhere. Comparing it with an Integer
    ''' widens the Integer to Long, so 7 and 7L compare equal.
    ''' </summary>
    Public groupvouchertype_id As Long
    Dim ConvertRefToDocNo_Visible As Integer
    Dim ImportDuties_VoucherTypeId As String
    Dim ImportTaxes_VoucherTypeId As String
    Public LineRemarks2_Visible As Integer
    Public LineRemark2_Caption As String
    Public Serialized_Inventory_Compact As Integer
    Public ItemId_Visible As Integer
    Public Cost_Caption As String
    Public LineRemarks3_Visible As Integer
    Public LineRemark3_Caption As String
    Dim rtf1_visible As Integer
    Dim rtf1_Caption As String
    ''' <summary>
    ''' String, so text kept here is stored as given. Assigning a string that is not valid RTF to a
    ''' RichTextBox's Rtf property throws ArgumentException.
    ''' </summary>
    Dim rtf1_default As String
    Dim rtf2_visible As Integer
    Dim rtf2_Caption As String
    Dim rtf2_default As String
    Dim TotalDisc2_visible As Integer
    Dim TotalDisc2_Caption As String
    Dim Ref_Mandatory As Integer
    Dim Item_Mandatory As Integer
    Dim DeliveryPerson_VoucherTypeId As Integer
    Dim DeliveryPersonDefault_Id As Long
    ''' <summary>
    ''' Boolean, so unlike the Integer flags it has only two states; it starts False.
    ''' </summary>
    Dim Touch_Fill_MasterDetail As Boolean
    ''' <summary>
    ''' A Font needs a size greater than 0, so building one from Touch_FontSize while it is still 0
    ''' throws ArgumentException.
    ''' </summary>
    Dim Touch_FontName As String
    ''' <summary>
    ''' Integer, so sizes are whole points. The value widens to Single when it is passed to a Font
    ''' constructor.
    ''' </summary>
    Dim Touch_FontSize As Integer
    ''' <summary>
    ''' Both sizes start at 0, which gives zero-sized buttons until they are assigned.
    ''' </summary>
    Dim Touch_ButtonWidth As Integer
    Dim Touch_ButtonHeight As Integer
    Public Commission_Visible As Integer
    Public TotalAfterCommission_Visible As Integer
    Public Shippingcharges_Visible As Integer
    Public ShippingGST_Visible As Integer
    Public TotalAfterShippingGST_Visible As Integer
    Public IBFT_Visible As Integer
    Public TotalAfterIBFT_Visible As Integer
    Public disc1_percentValue_enabled As Integer
    Public disc2_percentValue_enabled As Integer
    Public tax1_percentValue_enabled As Integer
    ''' <summary>
    ''' Object, unlike its Integer siblings, so comparisons against it are late-bound.
    ''' </summary>
    Public tax2_percentValue_enabled
    Public wht1_percentValue_enabled As Integer
    Public commission_percentValue_enabled As Integer
    Public IBFT_percentValue_enabled As Integer
    Public QtyIMEI_Visible As Integer

    Public Carry_Visible As Integer
    Public Carry_Caption As String
    Public Zakat_Visible As Integer
    Public Zakat_Caption As String

    Public Carrier_VouchertypeId As Integer
    ''' <summary>
    ''' Zakat_ExpCoaId and Zakat_PayableCoaId are Long and start at 0, while the untyped
    ''' Contra...Coa_Id fields start as Nothing. An unset account id therefore reads 0 here but
    ''' Nothing there, and one emptiness test cannot serve both.
    ''' </summary>
    Dim Zakat_ExpCoaId As Long
    Dim Zakat_PayableCoaId As Long
    Public BarcodeScanning_Brief As Integer

    Public AddBarcodeFromTransaction_Visible As Integer
    Public SaleRateCannotLessThanPurchaseRate_Enabled As Integer
    Public SaleRateCannotLessThanCostRate_Enabled As Integer

    Dim TouchTransType_visible As Integer
    Dim DineinDeliveryTakeaway_default As Integer
    Dim SubListOptions_Visible As Integer
    Dim RecommendCashAdjAfterDiscTender_Enabled As Integer
    Dim SpDiscShouldNotGreaterThanBillValue_Enabled As Integer
    Dim ZeroValueInvoiceCannotSave_Enabled As Integer
    Public FBR_Integrated As Integer
    Public Qty_Default As Integer
    Dim InvoiceWithNoItemCannotSave_Enabled As Integer
    Dim PartyFolio_Visible As Integer
    Dim PartyFolio_Caption As String
    Dim ParentSaletaxM_Id_Visible As Integer
    Dim ParentSaletaxM_Id_Caption As String
    Dim IGP_ScanCode_Visible As Integer
    Dim IGP_ScanCode_Caption As String
    Dim GetLastItemsFromRep_Enabled As Integer
    Dim Date_Enabled As Integer
    Dim PrintInDetailGrid_Visible As Integer
    Dim PasteCust_Visible As Integer
    Public PendingInfo_VoucherTypeId As String
    Public BalanceColInItemDropDown_Visible As Integer
    Public SaleRate_Visible As Integer
    Public ItemSerialBalance_Visible As Integer
    Public Action_ItemSerial_IssueQtyIsNegative_Id As Integer
    Public GetDetailOPDfeedMedineData_Enabled As Integer
    Public OPDfeed_VoucherTypeId As String
    Public party2trans_visible As Integer
    Public party2trans_vouchertypeid As Integer
    Public Wastage_Visible As Integer
    Public WastageTrans_vouchertypeid As Integer
    Public Wastage_Editable As Integer
    Public QtyForConversion_Visible As Integer
    Public QtyForConversionIndex_Visible As Integer
    Public Cust2_VoucherTypeId As Long
    Public LastRateDate_Visible As Integer
    ''' <summary>
    ''' Long, unlike the Integer _Visible flags around it. Comparing it with an Integer widens that
    ''' Integer, so 1 and 1L compare equal.
    ''' </summary>
    Dim JournalEntry_Visible As Long
    Dim VehicleAccount_VouchertypeId As Integer
    Dim VehicleAccount_Caption As String
    Dim VehicleAccount_Visible As Integer
    Dim Hold_Visible As Integer
    Dim QT2100_Keypad_Visible As Integer
    Dim QT2100_Keypad_HiddenShown As Integer
    Public RateType_Visible As Integer
    Public itemAttachmentViewer_Visible As Integer
    Public QtyRateUnitsSync_enabled As Integer
    Public JobMultiple_Visible As Integer
    Public ApplyTax2onValueAfterTax1_enabled As Integer
    Public Qty4_Visible As Integer
    Public Qty4_Caption As String
    Public RateType_DefaultId As Integer
    Public Rate_Locked As Integer
    Public QtyForConversion_Caption As String
    Public Last3Trans_Party_Item_Visible As Integer
    Dim Tag_Visible As Integer
    Dim tag_defaultId As Long
    Dim CashAdj_caption As String
    Dim ChqAdj_caption As String
    Dim transporterBal_Visible As Integer
    Dim TransportationChqAdj_ImportFromExcel_Visible As Integer
    Dim cashadj_booktype_id As String
    Dim chqadj_booktype_id As String
    Dim Approval_Required As Integer
    Dim memo_visible As Integer
    Dim Searchby_PartyCellNumber As Integer
    Public ItemDefault_Enabled As Integer
    ''' <summary>
    ''' Public Long id that sits beside the Integer ItemDefault_Enabled flag. Both start at 0.
    ''' </summary>
    Public ItemDefault_Id As Long
    Public TotalQty_Visible As Integer
    Dim CashAdjDate_Visible As Integer
    Dim ServiceCharges_Visible As Integer
    Dim ServiceCharges_Caption As String

    Dim PO_NoDate_Caption As String
    Dim OpenText1_visible As Integer
    Dim OpenText1_caption As String
    Dim OpenText2_visible As Integer
    Dim OpenText2_caption As String
    Dim OpenText3_visible As Integer
    Dim OpenText3_caption As String
    Dim OpenText4_visible As Integer
    Dim OpenText4_caption As String
    Dim OpenText5_visible As Integer
    Dim OpenText5_caption As String
    Dim OpenText6_visible As Integer
    Dim OpenText6_caption As String
    Dim OpenText7_visible As Integer
    Dim OpenText7_caption As String
    Dim OpenText8_visible As Integer
    Dim OpenText8_caption As String
    Dim OpenText9_visible As Integer
    Dim OpenText9_caption As String
    Dim OpenText10_visible As Integer
    Dim OpenText10_caption As String
    Public Job_DropdownDetailTypeId As Integer
    Public TagD_Visible As Integer
    Public Tag_VouchertypeId As Integer
    Public updateSerialonMasterDocUpdate_Enabled As Integer
    Public DiscOnRate_Visible As Integer
    Dim find_idref As Integer
    Dim PartyBlankAfterAddNew As Integer
    Dim m_rate_visible As Integer
    Dim WA_SendToCompanyCellNumber As Integer
    Public Serialized_Inventory_Print As Integer
    Public Serial_Print_visible As Integer
    Public Attrib1_Print_Visible As Integer
    Public Attrib2_Print_Visible As Integer
    Public Attrib3_Print_Visible As Integer
    Public Attrib4_Print_Visible As Integer
    Public Attrib5_Print_Visible As Integer
    Public job_caption As String
    Public job2_caption As String
    Public Job2_Visible As Integer
    Public Job2_VoucherTypeId As Integer
    Public Job2_DropdownDetailTypeId As Integer
    Public Job2TransLink_Strict As Integer

    Public Against2_DropdownDetailTypeId As Integer
    Public Against2CoaLink As Integer

    ''' <summary>
    ''' Decimal keeps money exact. 0.1D + 0.2D is exactly 0.3D, whereas the same sum in Double is
    ''' 0.30000000000000004. All of these start at 0 until computed.
    ''' </summary>
    Dim TotalQtyCStandingAt As Decimal
    Dim StandingCount As Decimal
    Dim TotalWeight As Decimal
    Dim TotalAsPerMRP As Decimal
    Dim TotalAsPerMin As Decimal
    Dim SubTotalBeforeDisc As Decimal
    Dim TotalTradeOffer As Decimal
    Dim TotalDistDisc As Decimal
    Dim TotalSoleDisc As Decimal
    Dim TotalDisc As Decimal
    Dim TotalDisc2 As Decimal
    Dim SubTotalBeforeTax As Decimal
    Dim TotalTax As Decimal
    Dim TotalTax2 As Decimal
    Dim TotalWht As Decimal
    ''' <summary>
    ''' Whenever a total is rounded with Math.Round(value, 2), the default MidpointRounding.ToEven
    ''' turns 2.345D into 2.34D and 2.355D into 2.36D. Passing MidpointRounding.AwayFromZero gives
    ''' 2.35D for the first.
    ''' </summary>
    Dim GrandTotal As Decimal
    ''' <summary>
    ''' Decimal arithmetic throws OverflowException once a result passes about 7.9 × 10^28; it does
    ''' not wrap or become infinity as Double would.
    ''' </summary>
    Dim GrandTotalForex As Decimal
    Dim TotalAfterFreight As Decimal
    Dim ValueAddition As Decimal
    Dim AmountAfterValueAddion As Decimal
    Dim FreightCharges As Decimal
    Dim TotalCarry As Decimal
    Dim TotalAfterCarry As Decimal
    Dim TotalZakat As Decimal
    Dim TotalTransport As Decimal
    Dim TransporterBalance As Decimal

    ''' <summary>
    ''' Private, so unlike AddorEdit it cannot be set from outside this class.
    ''' </summary>
    Dim AddorEdit_Preserved As String

    ''' <summary>
    ''' These are separate copies of the same-named settings above. Assigning one set leaves the
    ''' other unchanged.
    ''' </summary>
    Dim Cust2_QtyPositve As Integer
    ''' <summary>
    ''' These Cust2_ copies are independent fields, so reading the wrong copy yields that copy's
    ''' value, which is 0 or Nothing if it was never set.
    ''' </summary>
    Dim Cust2_StkLedgerEffect As Integer
    Dim Cust2_DetailLinked As Integer
    Dim Cust2_RateColumnVisible As Integer
    Dim Cust2_FinancialEntries As Integer
    Dim Cust2_StockEntries As Integer
    Dim Cust2_Against_VoucherTypeId As String
    Dim Cust2_LocationFromDefault_Id As Long
    Dim Cust2_LocationToDefault_Id As Long

    ''' <summary>
    ''' Separate copies again, independent of both the main settings and the Cust2_ set.
    ''' </summary>
    Dim Wastage_QtyPositve As Integer
    Dim Wastage_StkLedgerEffect As Integer
    Dim Wastage_DetailLinked As Integer
    Dim Wastage_RateColumnVisible As Integer
    Dim Wastage_FinancialEntries As Integer
    Dim Wastage_StockEntries As Integer
    Dim Wastage_Against_VoucherTypeId As String
    Dim Wastage_LocationFromDefault_Id As Long
    Dim Wastage_LocationToDefault_Id As Long

    Dim lh_name As String

    ''' <summary>
    ''' Despite the Txt_ prefix, these are plain Object fields, not controls. They raise no events
    ''' and start as Nothing.
    ''' </summary>
    Dim Txt_ColorDisplayId
    Dim Txt_SizeDisplayId

    ''' <summary>
    ''' Starts at 0, which is also the first valid grid row or column index. A value of 0 cannot
    ''' mark an unset position.
    ''' </summary>
    Dim Col As Integer
    ''' <summary>
    ''' Row and Col are fields, so their values carry over from one call to the next within the same
    ''' form instance.
    ''' </summary>
    Dim Row As Integer
    Dim DateCase As Integer
    ''' <summary>
    ''' dragging starts False, and beginX and beginY start at 0. A start point read before any
    ''' assignment is therefore (0, 0).
    ''' </summary>
    Dim dragging As Boolean
    Dim beginX As Integer
    Dim beginY As Integer

    ''' <summary>
    ''' Image and Bitmap hold GDI+ resources until Dispose is called. Replacing either field does
    ''' not release the previous object's resources.
    ''' </summary>
    Private QRimg As System.Drawing.Image
    ''' <summary>
    ''' Bitmap derives from Image, so one object can sit in both fields. Disposing it through one
    ''' field leaves the other holding a disposed object, and using that object throws
    ''' ArgumentException.
    ''' </summary>
    Private QRbitmap As System.Drawing.Bitmap
#End Region

    'Required by the Windows Form Designer

    Friend WithEvents Tlp_OpenText3 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Each OpenText number from 3 to 10 gets the same trio: a TableLayoutPanel, a Label and a
    ''' TextBox. Their names match the OpenTextN_visible and OpenTextN_caption fields above.
    ''' </summary>
    Friend WithEvents Lbl_OpenText3 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText3 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_OpenText4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OpenText4 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText4 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_OpenText5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OpenText5 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText5 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_OpenText6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OpenText6 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText6 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_OpenText7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OpenText7 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText7 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_OpenText8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OpenText8 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText8 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_OpenText9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OpenText9 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText9 As System.Windows.Forms.TextBox
    Friend WithEvents Tlp_OpenText10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_OpenText10 As System.Windows.Forms.Label
    Friend WithEvents Txt_OpenText10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ToolStripButton raises Click. Because the field is WithEvents, a Handles clause on its Click
    ''' event is enough to wire a handler, with no AddHandler call.
    ''' </summary>
    Friend WithEvents Tb_ActionKnockOffSelected As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Setting a Panel's Visible to False hides every control parented inside it, whatever each
    ''' child's own Visible setting is.
    ''' </summary>
    Friend WithEvents Panel_KnockOff As System.Windows.Forms.Panel
    Friend WithEvents Lbl_KnockOff As System.Windows.Forms.Label
    Friend WithEvents Tb_KnockOff As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_KnockOffCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_KnockOffOk As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Like every WithEvents field here, it is Nothing until assigned, and any member access before
    ''' then throws NullReferenceException.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_KnockOff As slcMultiCombo.slcMultiCombo
    ''' <summary>
    ''' A DateTimePicker's Value is a Date and is never Nothing. Setting it outside the MinDate to
    ''' MaxDate range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents Dt_KnockOff As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel_ChangeTag As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing when no entry is chosen, so
    ''' code that reads the choice must handle that case.
    ''' </summary>
    Friend WithEvents Cmb_ChangeTag As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ChangeTag As System.Windows.Forms.Label
    Friend WithEvents Tb_ChangeTag As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ChangeTagCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ChangeTagOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionChangeTag As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A TableLayoutPanel places its children by row and column cell. Hiding the panel hides every
    ''' control in its cells.
    ''' </summary>
    Friend WithEvents Tlp_TagFind As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_TagFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_TagFind As System.Windows.Forms.Label
    Friend WithEvents Tlp_M_Rate As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is a String. CDec("") throws InvalidCastException, while Decimal.TryParse("", d)
    ''' returns False and leaves d at 0. "12.5" parses as 12.5 only under a culture whose decimal
    ''' separator is a period.
    ''' </summary>
    Friend WithEvents Txt_M_Rate As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Typed percent. Empty or non-numeric Text needs the same guarded conversion as the other
    ''' amount boxes.
    ''' </summary>
    Friend WithEvents Txt_m_WHTpercent As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Tb_ImportFromExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel28 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Trans2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Label despite the Txt_ prefix, as is Txt_Trans2Display_Id, so the user cannot type into
    ''' it. Its Text changes only when code assigns it.
    ''' </summary>
    Friend WithEvents Txt_Trans2VoucherType As System.Windows.Forms.Label
    Friend WithEvents Txt_Trans2Display_Id As System.Windows.Forms.Label
    Friend WithEvents Tb_ActionChangeId As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_DeliveryRoute As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Also a Label despite the Txt_ prefix, so it shows text assigned by code and accepts no
    ''' typing.
    ''' </summary>
    Friend WithEvents Txt_DeliveryRoute As System.Windows.Forms.Label
    Friend WithEvents Lbl_DeliveryRoute As System.Windows.Forms.Label
End Class
