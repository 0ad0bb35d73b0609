' Declares the fields of the Windows Forms form class Frm_Customers. First come Friend WithEvents
' references to its labels, text boxes, combo boxes, grids, panels, tab pages and tool strip
' items, then private and public fields of numbers, strings and objects that hold per-form
' settings and state. No method bodies appear here, so every field starts at its type's default: 0
' for numbers, False for Loading, and Nothing for strings, Objects and control references until
' assigned. The DesignerGenerated attribute marks the class as one whose controls the Windows
' Forms designer manages, and Partial merges these members with any other Partial Frm_Customers
' declaration in the assembly.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DORNEMEX.Common_Lib
Imports System.Math
Imports DORNEMEX.Common_Form_Lib
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Customers

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Friend WithEvents field lets methods of this class handle the control's events through a
    ''' Handles clause. Assigning a different control to the field detaches those handlers from the
    ''' old instance and attaches them to the new one, and assigning Nothing leaves no handler
    ''' attached.
    ''' </summary>
    Friend WithEvents Txt_Email As System.Windows.Forms.TextBox
    Friend WithEvents Txt_CustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Address As System.Windows.Forms.Label
    ''' <summary>
    ''' For each ComboBox field here, SelectedIndex is -1 and SelectedItem is Nothing while no item
    ''' is chosen. Reading Items(SelectedIndex) in that state throws ArgumentOutOfRangeException, so
    ''' a selection check has to come first.
    ''' </summary>
    Friend WithEvents Cmb_CustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_CustomerType As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_FaxNo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_PhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Cellno As System.Windows.Forms.TextBox
    Friend WithEvents Txt_CustomerId As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    ''' <summary>
    ''' Grd_Customer, Grd_Results, Grd_PartyHistory, Grd_Subscription, Grd_Setup and
    ''' Grd_FamilyMembers are separate DataGridView instances. Rows, SelectedRows and CurrentCell
    ''' are kept per grid, so a selection in one tells nothing about the others.
    ''' </summary>
    Friend WithEvents Grd_Customer As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_PriceList As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Default As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field's type comes from the slcMultiCombo namespace rather than System.Windows.Forms,
    ''' so its members and events are whatever that library defines, not those of a ComboBox.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHead As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The TabPage fields below are separate objects from this TabControl. A page is shown as a tab
    ''' only while it is in the TabPages collection of a TabControl, and removing it from that
    ''' collection hides it without disposing it.
    ''' </summary>
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_mainEntry As System.Windows.Forms.TabPage
    Friend WithEvents Tab_mainList As System.Windows.Forms.TabPage
    Friend WithEvents Txt_AddressFind As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_PhoneNoFind As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_PhoneNoFind As System.Windows.Forms.Label
    Friend WithEvents Txt_cellNoFind As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_cellNoFind As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdTo As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_VoucherIdFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Zone As System.Windows.Forms.Label
    Friend WithEvents Tab_mainStatus As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_PartyBalance As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowPartyHistory As System.Windows.Forms.Button
    Friend WithEvents Lbl_PartyHistory As System.Windows.Forms.Label
    Friend WithEvents Grd_PartyHistory As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Cellno As System.Windows.Forms.Label
    Friend WithEvents Lbl_FaxNo As System.Windows.Forms.Label
    Friend WithEvents Tab_PriceList As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Tb_CmbFiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_CmbCompany As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ToolStripButton, ToolStripLabel, ToolStripSeparator and ToolStripTextBox fields are items,
    ''' not controls. They live in a ToolStrip's Items collection, do not appear in any Controls
    ''' collection, and raise Click through the item itself.
    ''' </summary>
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripTextBox wraps an ordinary TextBox inside a tool strip. Its Text can be read like
    ''' a TextBox's, but it takes up room in the strip's item layout.
    ''' </summary>
    Friend WithEvents ToolStripTxt_Itembarcode As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Tb_Print As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tlp_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_Email As System.Windows.Forms.Label
    Friend WithEvents Lbl_PhoneNo As System.Windows.Forms.Label
    Friend WithEvents Tb_Navigation As System.Windows.Forms.ToolStrip
    Friend WithEvents Move_First As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Previous As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Next As System.Windows.Forms.ToolStripButton
    Friend WithEvents Move_Last As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_OpenBal As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddItemsD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteItemsD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditItemsD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Lbl_Address1 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Building As System.Windows.Forms.Label
    Friend WithEvents Tlp_2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_Address1 As System.Windows.Forms.TextBox
    Friend WithEvents Chk_BuildingFind As System.Windows.Forms.CheckBox
    Friend WithEvents SlcMultiCombo_Building As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_Zone As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_BuildingFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_ZoneFind As slcMultiCombo.slcMultiCombo
    Friend WithEvents Chk_ZoneFind As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_ZoneFind As System.Windows.Forms.Label
    Friend WithEvents Tab_Subscription As System.Windows.Forms.TabPage
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionDeleteSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TbActionDeActivate As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Despite the Txt_ prefix, Txt_StandingCount and Txt_StandingAt are ToolStripLabels. They
    ''' display text and cannot be typed into, unlike the TextBox fields with the same prefix.
    ''' </summary>
    Friend WithEvents Txt_StandingCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Txt_StandingAt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TbActionActivate As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_SMS As System.Windows.Forms.Panel
    Friend WithEvents Txt_SMS As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Tb_PanelFind As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_SmsCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_SmsOk As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Subscription As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_Subscription As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_SubscriptionAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_SubscriptionDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_SubscriptionEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Txt_STN As System.Windows.Forms.TextBox
    Friend WithEvents Txt_NTN As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_STN As System.Windows.Forms.Label
    Friend WithEvents Lbl_NTN As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowMenu As System.Windows.Forms.Button
    Friend WithEvents Lbl_Folio As System.Windows.Forms.Label
    Friend WithEvents Txt_Folio As System.Windows.Forms.TextBox
    Friend WithEvents Txt_LicienceNumber As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LicienceNumber As System.Windows.Forms.Label
    Friend WithEvents Lbl_LicienceExpiry As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is a DateTime structure and is never Nothing, so Value alone cannot
    ''' represent an empty date. Setting it outside the MinDate to MaxDate range throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents Dt_LicienceExpiry As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl_PartyNameAddressPriceList As System.Windows.Forms.Label
    Friend WithEvents Lbl_PartyNameAddressStatus As System.Windows.Forms.Label
    Friend WithEvents Lbl_PartyNameAddressSubscription As System.Windows.Forms.Label
    Friend WithEvents Cmd_PrintPartyLedger As System.Windows.Forms.Button
    Friend WithEvents Txt_ContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ContactPerson As System.Windows.Forms.Label
    Friend WithEvents Tb_Copy As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Paste As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab_Setup As System.Windows.Forms.TabPage
    Friend WithEvents Grd_Setup As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_OtherDetails As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_PartyNameAddressOtherDetails As System.Windows.Forms.Label
    Friend WithEvents Tb_FamilyMembers As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_FamilyMembersAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_FamilyMembersDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_FamilyMembersEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_FamilyMembers As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_FamilyMembers As System.Windows.Forms.Label
    Friend WithEvents Txt_Address2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Address2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Nominee As System.Windows.Forms.Label
    Friend WithEvents Tlp_Nominee As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_NomineeName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NomineeName As System.Windows.Forms.Label
    Friend WithEvents Lbl_NomineeCNIC As System.Windows.Forms.Label
    Friend WithEvents Txt_NomineeCNIC As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NomineeContactRes As System.Windows.Forms.Label
    Friend WithEvents Txt_NomineeContactRes As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NomineeCell As System.Windows.Forms.Label
    Friend WithEvents Txt_NomineeContactOff As System.Windows.Forms.TextBox
    Friend WithEvents Txt_NomineeCell As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NomineeContactOff As System.Windows.Forms.Label
    Friend WithEvents Txt_NomineeEmail As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_NomineeEmail As System.Windows.Forms.Label
    Friend WithEvents Lbl_CreditLimit As System.Windows.Forms.Label
    Friend WithEvents Txt_CreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Options As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_GainLedgerAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LedgerAccHeadCoaId As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_ShowPrevBalInTrans As System.Windows.Forms.Label
    Friend WithEvents Cmb_ShowPrevBalInTrans As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_LetterHeadFind As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHeadFind As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_PrintHeader As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_PrintHeader As System.Windows.Forms.Label
    Friend WithEvents Tb_TvwSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_TvwSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Each of these CheckBox fields exposes Checked as a Boolean. CheckState can also be
    ''' Indeterminate when ThreeState is True, and in that state Checked reads True.
    ''' </summary>
    Friend WithEvents Chk_ShowSubscription As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_ShowEndingDate As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_SubscriptionId As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_LastReceiptId As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_LastReceiptDate As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_ShowSubscriptionChecks As System.Windows.Forms.Panel
    Friend WithEvents Cmb_ActiveFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_SubscriptionExpiredFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_SubscriptionFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel_SubscriptionFind As System.Windows.Forms.Panel
    Friend WithEvents Tb_ActionRenewSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionPrintBillsSelected As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Long is 64 bit, while most row and index properties in Windows Forms take Integer.
    ''' Converting a value beyond Integer's range with CInt raises OverflowException.
    ''' </summary>
    Private RowPosition As Long
    ''' <summary>
    ''' Being Public, AddorEdit can be read and set by any class holding the form. It starts as
    ''' Nothing, so calling a member such as Length on it before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Public AddorEdit As String

    ''' <summary>
    ''' Loading starts False when the form is constructed and changes only when code in the class
    ''' assigns it.
    ''' </summary>
    Private Loading As Boolean
    Private vouchertype_id As Integer
    ''' <summary>
    ''' Int32 and Integer name the same 32-bit type, so these Int32 fields and the Integer fields
    ''' further down mix without conversion.
    ''' </summary>
    Private PriceList_Visible As Int32
    Private PartyHistory_Visible As Int32
    Private PartyBalance_Visible As Int32
    Private ZoneVoucherType_Id As Int32
    Private CustTypeVouchertype_Id As Int32
    ''' <summary>
    ''' Typed Object, this field can hold Nothing or DBNull.Value as well as a boxed number. CInt on
    ''' DBNull.Value throws InvalidCastException, so a read that converts it needs an IsDBNull or
    ''' IsNothing test first.
    ''' </summary>
    Private LedgerAccHead_CoaId As Object
    Private Zone_Caption As String
    Private Category_Caption As String

    ''' <summary>
    ''' These fields, down to Currency_Visible, are Public, unlike the private settings around them,
    ''' so code outside the class can set them directly. As plain fields rather than properties,
    ''' assigning one runs no code and changes nothing on screen by itself.
    ''' </summary>
    Public Serialized_Inventory As Integer
    Public SerialNumber_Caption As String
    Public Attrib1_Caption As String
    Public Attrib2_Caption As String
    Public Attrib3_Caption As String
    Public Attrib4_Caption As String
    Public Attrib5_Caption As String
    Public CurrencyVoucherType_Id As Integer
    Public PriceListItemVoucherType_Id As Integer
    Public PacksInACarton_Visible As Integer
    Public LooseInAPack_Visible As Integer
    Public Unit_Visible As Integer
    Public Currency_Visible As Integer
    ''' <summary>
    ''' The private Integer fields from here on hold any 32-bit value; in VB, CBool turns 0 into
    ''' False and any other value into True.
    ''' </summary>
    Private PrintType_Id As Integer
    Private Multidimensional_Address As Integer
    Private BuildingVoucherType_Id As Integer
    Private Cell_Visible As Integer
    Private Phone_Visible As Integer
    Private Fax_Visible As Integer
    Private Email_Visible As Integer
    Private AutoRefreshAfterDataManipulation As Integer
    Private AutoCreateCoa_Enabled As Integer
    Private Subscription_visible As Integer
    Private Subscription_VoucherTypeId As Integer
    Private BarcodeActive As Integer
    Private RateColumnVisible As Integer
    Private TaxColumnVisible As Integer
    Private NTN_Visible As Integer
    Private STN_Visible As Integer
    Private LicNumber_Visible As Integer
    Private LicExpiry_Visible As Integer
    ''' <summary>
    ''' StartupTab_Name is a String and starts as Nothing; comparing it with = treats Nothing as
    ''' equal to an empty string.
    ''' </summary>
    Private StartupTab_Name As String
    Private ShowResult_Auto As Integer
    Private Folio_Visible As Integer
    Private FolioType_Id As Integer
    Private DisplayNumberType_Id As Integer
    Private DisplayNumber_Visible As Integer

    Private ContactPerson_Visible As Integer

    ''' <summary>
    ''' RecordOwner_UserId starts at 0 until code in the class assigns it.
    ''' </summary>
    Private RecordOwner_UserId As Integer

    Private ClipBoard_Enabled As Integer

    ''' <summary>
    ''' The caption strings start as Nothing. Assigning Nothing to a control's Text leaves the
    ''' control showing no text rather than throwing.
    ''' </summary>
    Private NTN_Caption As String
    Private STN_Caption As String
    Private CustId_Caption As String
    Private Address1_Caption As String
    Private Address2_Caption As String
    Private LicienceNo_Caption As String
    Private LicienceExpiry_Caption As String
    Private Address_Caption As String
    Private Building_Caption As String
    Private Fax_Caption As String
    Private Cell_Caption As String
    Private Phone_Caption As String
    Private Email_Caption As String

    ''' <summary>
    ''' Address2_Visible, FamilyMembers_Visible, Nominee_Visible and CreditLimit_Visible are plain
    ''' Integers. Assigning one does not change any control's Visible property.
    ''' </summary>
    Private Address2_Visible As Integer
    Private FamilyMembers_Visible As Integer
    Private Nominee_Visible As Integer
    Private CreditLimit_Visible As Integer
    ''' <summary>
    ''' CreditLimit_Debit is an Integer like the fields above it, with the same 0 start value.
    ''' </summary>
    Private CreditLimit_Debit As Integer

    Private Zone_Visible As Integer
    ''' <summary>
    ''' Coa_VouchertypeId keeps Integer's 0 default until assigned, the same as the other Id fields
    ''' declared as Integer.
    ''' </summary>
    Private Coa_VouchertypeId As Integer

    Private PrevBalanceInTrans_Visible As Integer
    ''' <summary>
    ''' The flags from smsSelected_visible to deactivateSelected_visible are independent Integers.
    ''' Assigning one does not change the matching tool strip button's Visible or Enabled property.
    ''' </summary>
    Private smsSelected_visible As Integer
    Private deleteSelected_visible As Integer
    Private activateSelected_visible As Integer
    Private deactivateSelected_visible As Integer

    ''' <summary>
    ''' letterhead_DefaultId is declared Object like LedgerAccHead_CoaId, so the same Nothing and
    ''' DBNull.Value checks apply before its value is converted to a number.
    ''' </summary>
    Private letterhead_DefaultId As Object

    ''' <summary>
    ''' LetterHead_visible and PrintHeader_Visible are Integers, not Booleans, so passing one where
    ''' a Boolean is expected converts it, with any nonzero value becoming True.
    ''' </summary>
    Private LetterHead_visible As Integer
    Private PrintHeader_Visible As Integer

    ''' <summary>
    ''' FinancialEntries is an Integer that starts at 0 when the form is created.
    ''' </summary>
    Private FinancialEntries As Integer

    ''' <summary>
    ''' RenewSubscription_Visible is the last setting field. Like the other Integer fields it holds
    ''' 0 until assigned, and it has no link to Tb_ActionRenewSelected beyond what code in the class
    ''' sets.
    ''' </summary>
    Private RenewSubscription_Visible As Integer

End Class
