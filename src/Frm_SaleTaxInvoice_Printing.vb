' Declares the designer half of a Windows Forms form: its disposal logic, the control fields, a
' large set of per-form configuration fields, and MySQL search objects. Because the class is
' Partial, these members merge with the form's other partial declarations into one type, so every
' field here is state shared by all code in that type. The constructor calls InitializeComponent
' first, which by the designer convention creates and assigns the WithEvents controls, so no
' control field should be touched before it returns. Dispose releases the components container and
' then always hands off to the base Form.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SaleTaxInvoice_Printing
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose runs even if disposing the component
        ' container throws, so the form's own window resources are still released.
        Try
            ' Managed components are released only when disposing is True; when it is False the
            ' call comes from finalization, and other managed objects must not be touched then.
            ' The Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, including after an exception from components.Dispose, so the
            ' base Form always completes its own cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly. WithEvents lets other
    ''' members of the class attach handlers through Handles clauses, and those clauses rebind
    ''' automatically whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents Dt_ExpiryTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_Attrib2 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Attrib2 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Attrib3 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Attrib3 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Attrib4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Attrib5 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Attrib4 As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Attrib5 As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Cmd_ShowResults and Chk_CompactSearch belong with the search objects declared in the search
    ''' region below.
    ''' </summary>
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Chk_CompactSearch As System.Windows.Forms.CheckBox
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl

#Region "Variable Declarations"
    '---> Manul declarations
    Dim RowPosition As Long
    ''' <summary>
    ''' Class-level Dim is Private in Visual Basic, so this field and the other Dim fields below are
    ''' visible only inside this form's type. The Public fields, by contrast, can be set by any
    ''' caller holding the form instance.
    ''' </summary>
    Dim AddorEdit As String = ""
''' <summary>
''' The Public fields from here on are mostly Integer flags and String captions that other code can
''' assign on the form instance. They are plain fields with no property logic, so setting one
''' changes nothing on screen until some code of the form reads it.
''' </summary>
Public Party_VoucherTypeId As String
Public Item_VoucherTypeId As String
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
Public Location_Id As Integer
''' <summary>
''' Declared with no As clause, so this field is typed Object under Option Strict Off and would be
''' rejected under Option Strict On. Attrib5_Caption, CustomerAutoCreateAccHead_CoaId, the
''' Contra…Coa_Id fields, PartyDefault_Id, BookDefault_Id and the DefaultText fields are declared
''' the same way.
''' </summary>
Public LocationEnabled
Public ItemBalanceQtySerial_Load As Integer
Public TO_Active As Integer
Public TO_Editable As Integer
Public LocationFromDefault_Id As Integer
Public LocationToDefault_Id As Integer
Public Serialized_Inventory As Integer
Public SerialNumber_Caption As String
Public Attrib1_Caption As String
Public Attrib2_Caption As String
Public Attrib3_Caption As String
Public Attrib4_Caption As String
Public Attrib5_Caption
Public PartyHistory_Visible As Integer
Public PartyBalance_Visible As Integer
Public ItemHistory_Visible As Integer
Public ItemBalance_Visible As Integer
Public ClipBoard_Enabled As Integer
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
Public TagPrintType_id As Integer
Public SavingColumn_Visible As Integer
Public TouchScreen_Visible As Integer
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
Public PrintWithoutPreview_Enabled As Integer
Public ItemCost_Visible As Integer
Public DefaultSaveButton As Integer
Public ItemSearchfromStart As Integer
Public DetailScreenAppearance As Integer
Public DiscTender_Visible As Integer
Public CashTender_Visible As Integer
Public CashAdj_Visible As Integer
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
Public CustomerAutoCreateAccHead_CoaId
Public Middleman_VoucherTypeId As Integer
Public Rep_VoucherTypeId As Integer
Public Location_VoucherTypeId As Integer
Public DiscPrice_Caption As String
Public RetailPrice_Caption As String
Public DiscPricePerPiece_Caption As String
Public Barcode_Caption As String
Public Weight_Caption As String
Public Picture_Enabled As Integer
Public Description_Enabled As Integer
    ''' <summary>
    ''' These visibility settings are typed String even though most similar flags in this class are
    ''' Integer, so any comparison against them must use string values.
    ''' </summary>
    Dim ref_visible As String
    Dim date_visible As String
    Dim location_visible As String
    Dim custType_visible As String
    Dim remarks_visible As String
    Dim LetterHead_visible As String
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
    Dim CustomersLetterheadLink_Enabled As Integer
    Dim Party_Visible As Integer
    Dim Multidimensional_Address As Integer
    Public Serial_visible As Integer
    Public Attrib1_Visible As Integer
    Public Attrib2_Visible As Integer
    Public Attrib3_Visible As Integer
    Public Attrib4_Visible As Integer
    Public Attrib5_Visible As Integer
    Dim StartupTab_Name As String
    Dim ShowResult_Auto As Integer
    Dim Folio_Visible As Integer
    Dim FolioType_Id As Integer
    Dim DisplayNumberType_Id As Integer
    Dim DisplayNumber_Visible As Integer
Dim Against_VoucherTypeId As String
Dim AgainstCoaLink As Integer
Dim AgainstVoucherType_Visible As Integer
Dim RecordOwner_UserId As Integer
Dim AutoCorrectAllVouchers_Visible As Integer
Dim ValueAddition_Visible As Integer
Dim ConvertBalanceAsSpecialDiscount As Integer
Dim QtyEditableInLinkedDetail As Integer
    Dim DetailColumn_Sorting As String
    Dim SeqIdDetail_Visible As Integer
    Dim TransIdDetail_Visible As Integer
    Dim DeleteDisplayedData_visible As Integer
    Dim SmsDisplayedData_Visible As Integer
    Dim ShowResult_Compact As Integer
    Dim ItemId_Visible As Integer
    Dim AmountInWords_Visible As Integer
    Dim PartyId_Visible As Integer
    Dim CreditLimit_Visible As Integer
    ''' <summary>
    ''' CreditLimit is Decimal rather than Integer, so it keeps fractional amounts exactly without
    ''' floating-point rounding.
    ''' </summary>
    Dim CreditLimit As Decimal
    ''' <summary>
    ''' New String(-1, -1) {} creates a two-dimensional array with zero rows and zero columns. The
    ''' field therefore starts as a real, empty array rather than Nothing: GetLength(0) and
    ''' GetLength(1) both return 0, and a For loop to GetUpperBound(0), which is -1, runs no
    ''' iterations.
    ''' </summary>
    Dim Clipboard_GrdSaleTax(,) As String = New String(-1, -1) {}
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
    Dim SmsViaHTTP_Enabled As Integer
    Dim SmsGateway As String
    Dim SmsViaGSM_Enabled As Integer
    Dim Decimals As Integer
    Dim PrintDisplayedData_Visible As Integer
    ''' <summary>
    ''' A Boolean, unlike the neighbouring Integer flags, so it holds only True or False and starts
    ''' False for each new form instance.
    ''' </summary>
    Dim F12_Pressed As Boolean
    Dim ContraEntryType_Id As Integer
    ''' <summary>
    ''' ContraGainCoa_Id through ContraJobCoa_Id have no type, so each holds Object and starts as
    ''' Nothing. Code reading them must allow for that before converting them to a number.
    ''' </summary>
    Dim ContraGainCoa_Id
    Dim ContraFixedCoa_Id
    Dim ContraDiscCoa_Id
    Dim ContraFreightCoa_Id
    Dim ContraGst1Coa_Id
    Dim ContraGst2Coa_Id
    Dim ContraWHTcoa_Id
    Dim ContraJobCoa_Id
    Public PicsM_Visible As Integer
    Public PicsD_Visible As Integer
    Public FileServerVoucherType_Id As Integer
    Dim PartyDefault_Id
    Dim BookDefault_Id
    Dim NavigationBar_Visible As Integer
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
    ''' <summary>
    ''' DornemexCloud_Id and DornemexCloud_Pwd are private String fields that start as Nothing until
    ''' some code of the form assigns them.
    ''' </summary>
    Dim SmsViaDornemexCloud_Enabled As Integer
    Dim DornemexCloud_Id As String
    Dim DornemexCloud_Pwd As String
    Dim UpdateCost_Id As Integer
    Dim PurchaseVoucherType_Id As Integer
    Dim SmsAtSave As Integer
    Dim SmsAtPrint As Integer
    Dim SmsAt_MobileNumber As String
    Dim group_visible As Integer
    Dim book_vouchertypeid As Integer
    Dim SearchBy_CustCellNumber As Integer
    Dim Cell_Visible As Integer
    Dim Cell_Caption As String
    Dim ActionAfterEnterKeyInItemBarcode As Integer
    Dim Cost_Caption As String
    Public ItemHead_Visible As Integer
    Dim SellingExpAddition_Visible As Integer
    Dim TotalSellingExpAddition_visible As Integer
    Dim TotalSellingExpAddition_Caption As String
    Dim AmountAfterSellingExpAddion_visible As Integer
    Dim AmountAfterSellingExpAddion_Caption As String
    Public ValueAdditionDataLoad_TypeId As Integer
    Public SellingExpAdditionDataLoad_TypeId As Integer
    Public StockEntries As Integer
    Public Action_IssueQtyIsNegative_Id As Integer
    Dim AgainstSellingExp_VoucherTypeId As String
    Dim AgainstSellingExpVoucherType_Visible As Integer
    Dim GridColumnAutoSizeMode As Integer
    Dim AlternatingRowsBackColoring As Integer
    Dim ColumnHeadersBottomCenterAlignment
    Dim PrintHeader_Visible As Integer
    Dim FinancialEntries As Integer
    Dim Remarks_Mandatory As Integer
    Dim StkLedgerEffect As Integer
    Dim JournalEntry_Visible As Integer
    Dim CostColumn_visible As Integer

    ''' <summary>
    ''' Private Integer field that starts at 0 for each form instance.
    ''' </summary>
    Dim vouchertypeTrans_id2 As Integer

#End Region

#Region "Variable Declaration for Search"

    ''' <summary>
    ''' The search command, dataset and adapter are created once, as the form instance is
    ''' constructed, so they are never Nothing at first use and can be reused across repeated
    ''' searches on the same form.
    ''' </summary>
    Dim Cmd_Results As New MySqlCommand
    ''' <summary>
    ''' The DataSet is the one being reused, so its tables persist between searches unless code
    ''' clears or replaces them.
    ''' </summary>
    Dim ds_Results As New DataSet
    Dim da_Results As New MySqlDataAdapter
    ''' <summary>
    ''' DateCase is an Integer that starts at 0 and is shared by all search code in the class.
    ''' </summary>
    Dim DateCase As Integer

#End Region

    ''' <summary>
    ''' The parameterless constructor only runs the designer initialisation. Any configuration
    ''' fields above must be assigned after construction, since none of them is set here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
