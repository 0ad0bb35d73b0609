' Declares the fields of a Windows Forms form class. These are designer-managed controls, a long
' run of settings, running totals for a footer, and small state for result grids, date-change
' suppression, signature dragging and a QR image. The settings are mostly Integer switches named
' _Visible, _Enabled or _Active, String captions and Integer, Long or String ids. Public settings
' can be assigned from other code, while Dim fields at class level are Private to the class.
' Several fields have no As clause and are therefore Object, which the compiler accepts only with
' Option Strict Off.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GSMCommunication
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Threading
Imports System.Net.Http
Imports Newtonsoft.Json
Imports ThoughtWorks.QRCode.Codec
Imports iGreen.Controls.uControls


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field here is Friend WithEvents, so handlers can bind through Handles clauses
    ''' and other code in the same assembly can reach the controls. Assigning a different control
    ''' instance to one of these fields detaches Handles-bound handlers from the old instance and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel20 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel21 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' SlcMultiCombo1 and the other slcMultiCombo fields use the slcMultiCombo.slcMultiCombo type
    ''' rather than ComboBox, so their members and events come from that type, not from the standard
    ''' WinForms combo.
    ''' </summary>
    Friend WithEvents SlcMultiCombo1 As slcMultiCombo.slcMultiCombo
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel22 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel23 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo2 As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel24 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo4 As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel25 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Tlp_CarryWala As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_CarryWala As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_CarryWala As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel26 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ZakatExpLedger As slcMultiCombo.slcMultiCombo
    Friend WithEvents TableLayoutPanel27 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_ZakatPayableLedger As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_SubListEmp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_SubListEmpName As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Txt_SubListEmpDetail As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Txt_SubListEmpId is a TextBox, so an id entered or shown here is text; using it as a number
    ''' needs a conversion such as CLng, which throws when the text is not numeric.
    ''' </summary>
    Friend WithEvents Txt_SubListEmpId As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label

    ''' <summary>
    ''' RowPosition is a Long at class level, so it starts at 0 for each new form instance and keeps
    ''' its value between calls until reassigned.
    ''' </summary>
    Dim RowPosition As Long

    '<------------------------ For Master
    '<------------------------ For Master

    '<------------------------ For Units
    '<------------------------ For Units

    '<------------------------ Vouchertype Specific
    Public Location_Id As Long
    ''' <summary>
    ''' Default ids are Long, like Location_Id, and start at 0 until assigned, so a freshly created
    ''' form holds 0 for each of them.
    ''' </summary>
    Public LocationFromDefault_Id As Long
    Public LocationToDefault_Id As Long
    ''' <summary>
    ''' Party_VoucherTypeId and Item_VoucherTypeId are String while many other voucher-type ids in
    ''' the class are Integer; under Option Strict Off, comparing one kind with the other converts
    ''' implicitly at run time instead of failing to compile.
    ''' </summary>
    Public Party_VoucherTypeId As String
    Public Item_VoucherTypeId As String
    ''' <summary>
    ''' Switches named _Visible, _Enabled or _Active are held as Integer rather than Boolean, so
    ''' each can carry any Integer value, and every one starts at 0 when the form is created; the
    ''' Public ones can be set by other code.
    ''' </summary>
    Public BarcodeActive As Integer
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
    ''' LocationEnabled has no As clause, so it is Object and starts as Nothing, unlike the Integer
    ''' switches beside it that start at 0; an Integer stored in it is boxed and comparisons on it
    ''' are resolved at run time.
    ''' </summary>
    Public LocationEnabled
    Public ItemBalanceQtySerial_Load As Integer
    Public TO_Active As Integer
    Public distdisc_Active As Integer
    Public soledisc_Active As Integer
    Public TO_Editable As Integer
    Public Serialized_Inventory As Integer
    ''' <summary>
    ''' Caption fields are String and start as Nothing until assigned; assigning Nothing to a
    ''' control's Text property leaves the displayed text empty.
    ''' </summary>
    Public SerialNumber_Caption As String
    Public Attrib1_Caption As String
    Public Attrib2_Caption As String
    Public Attrib3_Caption As String
    Public Attrib4_Caption As String
    ''' <summary>
    ''' Attrib5_Caption lacks an As clause and is Object, unlike Attrib1_Caption to Attrib4_Caption,
    ''' which are String, so reading it as text goes through a late-bound conversion.
    ''' </summary>
    Public Attrib5_Caption
    Public PartyHistory_Visible As Integer
    Public PartyBalance_Visible As Integer
    Public ItemHistory_Visible As Integer
    Public ItemHistoryThisVtype_Visible As Integer
    Public ItemHistoryThisVtypeThisCust_Visible As Integer
    Public ItemHistoryOtherVtypeThisCust_Visible As Integer
    ''' <summary>
    ''' Unlike the _Visible switches around it, ItemHistoryOtherVtypeThisCust_VouchertypeId holds an
    ''' id, typed Integer.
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
    Public TermsConditions_Text As String
    Public SmsToSend_Id As Integer
    Public UpdateItemRate_Visible As Integer
    Public LineRemarks_Visible As Integer
    Public Job_Visible As Integer
    Public Job_VoucherTypeId As Integer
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
    ''' CustomerAutoCreateAccHead_CoaId has no As clause and is Object, starting as Nothing; the
    ''' Contra account ids further down follow the same untyped pattern.
    ''' </summary>
    Public CustomerAutoCreateAccHead_CoaId
    Public Middleman_VoucherTypeId As Integer
    Public Rep_VoucherTypeId As Integer
    Public Location_VoucherTypeId As Integer
    Public LocationTo_VoucherTypeId As Integer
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
    ''' From here many settings are declared with Dim, which at class level makes them Private: only
    ''' this class can assign them, unlike the Public settings above. ref_visible through
    ''' LetterHead_visible are String, not Integer, so testing one against a number converts its
    ''' text at run time under Option Strict Off.
    ''' </summary>
    Dim ref_visible As String
    Dim date_visible As String
    Dim location_visible As String
    Dim custType_visible As String
    Dim remarks_visible As String
    Dim LetterHead_visible As String
    Dim FreightRebate_visible As Integer
    Dim CustNameCellNumber_visible As Integer
    ''' <summary>
    ''' CategorisedPrinting_CustTypeId is an id kept as String, in contrast to the Integer and Long
    ''' ids elsewhere in the class.
    ''' </summary>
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
    Dim CustomersLetterheadLink_Enabled As Integer
    Dim Party_Visible As Integer
    Dim Multidimensional_Address As Integer
    ''' <summary>
    ''' Serial and attribute settings come in parallel sets: Attrib1 to Attrib5 each have a
    ''' _Caption, a _Visible and, further down, a _Default field, and Serial has Serial_visible and
    ''' Serial_Default, so adding a sixth attribute means adding a field to each set.
    ''' </summary>
    Public Serial_visible As Integer
    Public Attrib1_Visible As Integer
    Public Attrib2_Visible As Integer
    Public Attrib3_Visible As Integer
    Public Attrib4_Visible As Integer
    Public Attrib5_Visible As Integer
    Public Against_VoucherTypeId As String 'for saletax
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
    ''' CreditLimit is a Decimal amount rather than a switch like CreditLimit_Visible, and it starts
    ''' at 0 until assigned.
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
    Public Decimals As Integer
    Dim SmsViaHTTP_Enabled As Integer
    Dim SmsGateway As String
    Dim SmsViaGSM_Enabled As Integer
    Dim PrintDisplayedData_Visible As Integer
    Dim PrintManifest_visible As Integer
    ''' <summary>
    ''' F12_Pressed is one of the few Boolean fields and starts False for each new form instance.
    ''' </summary>
    Dim F12_Pressed As Boolean
    ''' <summary>
    ''' ContraEntryType_Id is typed Integer, but the account ids after it have no As clause and are
    ''' Object; each starts as Nothing, can hold any assigned value, and numeric use of it is
    ''' late-bound.
    ''' </summary>
    Dim ContraEntryType_Id As Integer
    Dim ContraGainCoa_Id
    Dim ContraFixedCoa_Id
    Dim ContraDiscCoa_Id
    Dim ContraFreightCoa_Id
    Dim ContraGst1Coa_Id
    Dim ContraGst2Coa_Id
    Dim ContraWHTcoa_Id
    Dim ContraJobCoa_Id
    Dim ContraTransport_CoaId
    Public PicsM_Visible As Integer
    Public PicsD_Visible As Integer
    Public FileServerVoucherType_Id As Integer
    Dim PartyDefault_Id As Long
    Dim BookDefault_Id As Long
    Dim NavigationBar_Visible As Integer
    ''' <summary>
    ''' Delivery_DefaultText and Validity_DefaultText are Object even though they hold default
    ''' texts, while Delivery_Caption and Validity_Caption are String.
    ''' </summary>
    Dim Delivery_DefaultText
    Dim Validity_DefaultText
    Dim TabOrEnterKey As Integer
    Dim WhileScrollingItemsGrid_ShowCost As Integer
    Dim WhileScrollingItemsGrid_ShowBalance As Integer
    Dim PrevBalanceInTrans_Visible As Integer
    Public CustPriceList_Applicable As Integer
    Public CustPreviousRate_Applicable As Integer
    Public RateTaxDisc_NumberOfLoops As Integer
    Public RateTaxDisc_VoucherTypeId As Integer
    Public ItemProfileRate_Applicable As Integer
    Public Retail_visible As Integer
    Dim SmsViaDornemexCloud_Enabled As Integer
    Dim DornemexCloud_Id As String
    Dim DornemexCloud_Pwd As String
    Public UpdateCost_Id As Integer
    Public PurchaseVoucherType_Id As Integer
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
    ''' AgingStarting_Date is declared As Object rather than Date, so it can be Nothing or hold any
    ''' boxed value; date arithmetic or comparison on it is late-bound and throws at run time if the
    ''' stored value cannot convert to a date.
    ''' </summary>
    Public AgingStarting_Date As Object
    Public LeftPic_FileName As String
    Public TopPic_FileName As String
    Public MainPic_FileName As String
    ''' <summary>
    ''' Footer totals each have a _visible Integer and a _Caption String pair, and many have a
    ''' like-named running total in the Quick Footer block, some Decimal and some untyped.
    ''' TotalSoleDisc_Caption breaks the pattern by having no As clause, so it is Object.
    ''' </summary>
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
    ''' zone_defaultId is a Long like the other default ids and starts at 0, while
    ''' ZoneVoucherType_Id is Integer.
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
    ''' <summary>
    ''' RateGotFocusValue and RateLostFocusValue are a Decimal pair; both start at 0, so they
    ''' compare equal until one of them is assigned.
    ''' </summary>
    Dim RateGotFocusValue As Decimal
    Dim RateLostFocusValue As Decimal
    Dim transporter_visible As Integer
    Dim transporter_vouchertypeid As Integer
    Dim AddDeleteEdit_Visible As Integer
    Dim AddDeleteEditbySizeColor_Visible As Integer
    ''' <summary>
    ''' Rep_DefaultId and Middleman_DefaultId are Long ids that start at 0 for each new form
    ''' instance.
    ''' </summary>
    Dim Rep_DefaultId As Long
    Dim Middleman_DefaultId As Long
    ''' <summary>
    ''' BoM and BoM2 are two parallel sets of identical shape, so each set can be configured
    ''' independently of the other. Each set holds three Integer switches for create, edit and
    ''' delete, an Integer voucher-type id and a Long record id.
    ''' </summary>
    Dim BoM_Voucher_Create As Integer
    Dim BoM_Voucher_Edit As Integer
    Dim BoM_Voucher_Delete As Integer
    Dim BoM_Vouchertype_Id As Integer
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
    ''' <summary>
    ''' The CashCarryDiscount2 fields mirror the CashCarryDiscount fields above, with the same
    ''' Integer, String and Integer types in the same order.
    ''' </summary>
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
    Public TransportRationalizeOnValueOrWeight As Integer
    Public Action_IssueQtyIsNegative_Id As Integer
    Public StockEntries As Integer
    Public TabOrderOfRateAndUnit As Integer
    Public TabStopAtRateUnit As Integer
    Dim InsertFrom_Visible As Integer
    Dim InsertFrom_VoucherTypeId As Integer
    Public AssetTag_Visible As Integer
    Public CustJob_Visible As Integer
    Public CustJob_ReceiptVoucherType_Id As Integer
    Public CustJob_PaymentVoucherType_Id As Integer
    Public SaveDirect_Id As Integer
    Public Contract_VouchertypeId As Integer
    Public Contract_Visible As Integer
    Public CategoryVoucherType_Id As Integer
    Dim fileattachment_visible As Integer
    Dim ftpServer_address As String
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
    ''' <summary>
    ''' The MasterLinked settings repeat the shape of the DetailLinked settings: an Integer switch,
    ''' a String voucher-type id, an Integer customer link and a String cross-check id.
    ''' </summary>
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
    Dim ConvertRefToDocNo_Visible As Integer
    Dim ImportDuties_VoucherTypeId As String
    Dim ImportTaxes_VoucherTypeId As String
    Public LineRemarks2_Visible As Integer
    Public LineRemark2_Caption As String
    Public Serialized_Inventory_Compact As Integer
    Public ItemId_Visible As Integer
    Public Cost_Caption As String
    Dim rtf1_visible As Integer
    Dim rtf1_Caption As String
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
    ''' Touch_Fill_MasterDetail is a Boolean, unlike the Integer switches elsewhere; the other
    ''' Touch_ fields are a String name and Integer sizes, each starting at 0 until assigned.
    ''' </summary>
    Dim Touch_Fill_MasterDetail As Boolean
    Dim Touch_FontName As String
    Dim Touch_FontSize As Integer
    Dim Touch_ButtonWidth As Integer
    Dim Touch_ButtonHeight As Integer
    Public Commission_Visible As Integer
    Public TotalAfterCommission_Visible As Integer
    Public Shippingcharges_Visible As Integer
    Public ShippingGST_Visible As Integer
    Public TotalAfterShippingGST_Visible As Integer
    Public IBFT_Visible As Integer
    Public TotalAfterIBFT_Visible As Integer
    ''' <summary>
    ''' The _percentValue_enabled switches are Integer except tax2_percentValue_enabled, which has
    ''' no As clause and is therefore Object, starting as Nothing rather than 0.
    ''' </summary>
    Public disc1_percentValue_enabled As Integer
    Public disc2_percentValue_enabled As Integer
    Public tax1_percentValue_enabled As Integer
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
    Dim Zakat_ExpCoaId As Long
    Dim Zakat_PayableCoaId As Long
    Public BarcodeScanning_Brief As Integer
    Public AddBarcodeFromTransaction_Visible As Integer
    Public SaleRateCannotLessThanPurchaseRate_Enabled As Integer
    Dim TouchTransType_visible As Integer 'local
    Dim DineinDeliveryTakeaway_default As Integer
    Dim SubListOptions_Visible As Integer
    Dim RecommendCashAdjAfterDiscTender_Enabled As Integer
    Dim SpDiscShouldNotGreaterThanBillValue_Enabled As Integer
    Dim ZeroValueInvoiceCannotSave_Enabled As Integer
    Public FBR_Integrated As Integer
    '<---------------------------------- for Quick Footer
    Dim TotalQtyCStandingAt As Decimal      'needed not visible
    ''' <summary>
    ''' StandingCount and the running totals below are Decimal, so sums of money amounts are exact
    ''' in base ten rather than subject to binary floating-point rounding, and each starts at 0 when
    ''' the form is created.
    ''' </summary>
    Dim StandingCount As Decimal            'needed not visible
    Dim TotalWeight As Decimal              'local
    Dim TotalAsPerMRP As Decimal            'local
    Dim TotalAsPerMin As Decimal            'local
    Dim SubTotalBeforeDisc As Decimal       'local
    Dim TotalTradeOffer As Decimal          'local
    Dim TotalDistDisc As Decimal            'local
    Dim TotalSoleDisc As Decimal            'local
    Dim TotalDisc As Decimal                'local
    Dim TotalDisc2 As Decimal               'local
    Dim SubTotalBeforeTax As Decimal        'local
    Dim TotalTax As Decimal                 'local
    Dim TotalTax2 As Decimal                 'local
    Dim TotalWht As Decimal                 'local
    Dim GrandTotal As Decimal               'local
    Dim GrandTotalForex As Decimal          'local
    Dim TotalAfterFreight As Decimal        'local
    Dim ValueAddition As Decimal            'local
    Dim AmountAfterValueAddion As Decimal   'local
    Dim FreightCharges As Decimal           'local
    Dim TotalCarry As Decimal               'local
    Dim TotalZakat As Decimal               'local
    ''' <summary>
    ''' From SpecialDiscount down to ChangeReturn the footer values have no As clause and are
    ''' Object. They start as Nothing rather than 0, and arithmetic that mixes them with the Decimal
    ''' totals above is resolved at run time.
    ''' </summary>
    Dim SpecialDiscount                     'local
    Dim PreviousBal                         'local
    Dim AmountTendered                      'local
    Dim AmountAdjustedCash                  'local
    Dim AmountAdjustedChq                   'local
    Dim AmountAdjustedCreditCard            'local
    Dim TotalAfterPreviousBal               'local
    Dim TotalAfterPaid                      'local
    Dim ChangeReturn                        'local
    '--------------------------------------> for Quick Footer
    Dim AddorEdit_Preserved As String        'needed not visible
    ''' <summary>
    ''' lh_name is a String and so starts as Nothing until assigned.
    ''' </summary>
    Dim lh_name As String                    'needed not visible
    '<------------------------ Vouchertype Specific

    '<------------------------ For Results
    Dim Col As Integer                                  'Used in DrawColOrRowIndexInGrid(), LoadResult3(), LoadResult(), AddGrid_SaleTaxResult_Columns()
    ''' <summary>
    ''' Row and Col are class fields shared by every routine that uses them, so one routine's
    ''' assignment is what the next one reads, and a nested call that changes them changes them for
    ''' its caller too.
    ''' </summary>
    Dim Row As Integer                                  'Used in DrawColOrRowIndexInGrid(), LoadResult3(), LoadResult(), AddGrid_SaleTaxResult_Columns()
    ''' <summary>
    ''' DateCase starts at 0 for each new form instance, so date-change handling is allowed from the
    ''' start until something increments the counter.
    ''' </summary>
    Dim DateCase As Integer
    'if DateCase(restricts datechanged events) = 0 then only you are good to go inside event. 
    'And if you do something then do DateCase += 1

    '<------------------------ For Results

    '__________________________Signature
    Dim dragging As Boolean
    ''' <summary>
    ''' beginX and beginY are Integer values kept with the dragging flag; all three start at 0 or
    ''' False when the form is created.
    ''' </summary>
    Dim beginX As Integer
    Dim beginY As Integer
    '__________________________Signature ends
    ''' <summary>
    ''' Image and Bitmap hold GDI+ resources until Dispose is called. Assigning a new object to the
    ''' field leaves the old one to the garbage collector. A Bitmap must stay undisposed while a
    ''' PictureBox still displays it.
    ''' </summary>
    Dim QRimg As Image
    ''' <summary>
    ''' Bitmap derives from Image, so the same bitmap object can also be stored in QRimg; disposing
    ''' through either reference disposes the one object both refer to.
    ''' </summary>
    Dim QRbitmap As System.Drawing.Bitmap
End Class
