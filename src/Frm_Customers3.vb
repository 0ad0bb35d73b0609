' Declares the controls and settings fields of a Windows Forms form class that is split across
' partial files, so every field here is shared with the members in the other parts. Each control
' is a Friend WithEvents field, so handlers elsewhere in the class can bind to it with a Handles
' clause. The settings fields hold visibility flags, voucher type ids, captions and positions that
' any member can read or change between calls. Nothing in this file assigns a value, so each field
' keeps its type's default until another member sets it. VB Imports apply only to their own file,
' which is why MySqlCommand and MySqlDataAdapter resolve unqualified below.
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports BarcodeLib
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control below is declared WithEvents so that handlers in this class can attach through
    ''' a Handles clause. Renaming a field or dropping WithEvents breaks each Handles clause that
    ''' names it at compile time. Friend makes the control reachable from any code in the same
    ''' assembly, not just this form.
    ''' </summary>
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new instance to a WithEvents field detaches the Handles-clause handlers from the
    ''' old object and attaches them to the new one. Replacing a control at run time by assignment
    ''' therefore moves its event wiring as well. Creating a control in a local variable does not
    ''' wire anything.
    ''' </summary>
    Friend WithEvents Txt_Email As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The field is Nothing until the control is constructed. Once it exists, its Text property
    ''' returns an empty string rather than Nothing when no text has been set, so reading Text never
    ''' yields Nothing.
    ''' </summary>
    Friend WithEvents Txt_CustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Address As System.Windows.Forms.Label
    ''' <summary>
    ''' While no item is chosen, a ComboBox reports SelectedIndex as -1 and SelectedItem and
    ''' SelectedValue as Nothing. Any code that turns the choice into a number has to handle that
    ''' case first, or the conversion fails.
    ''' </summary>
    Friend WithEvents Cmb_CustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_CustomerType As System.Windows.Forms.Label
    Friend WithEvents Cmb_Active As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_FaxNo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_PhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Cellno As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The control holds an id only as text. CInt("") throws an InvalidCastException, while Val("")
    ''' returns 0, so the conversion chosen decides whether an empty box fails or is read as id 0.
    ''' </summary>
    Friend WithEvents Txt_CustomerId As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_DisplayId As System.Windows.Forms.Label
    ''' <summary>
    ''' If AllowUserToAddRows is on, a DataGridView shows a trailing new row with no bound data
    ''' behind it. A loop over Rows counts that row unless it tests IsNewRow, so three data rows
    ''' give a Rows.Count of 4.
    ''' </summary>
    Friend WithEvents Grd_PriceList As System.Windows.Forms.DataGridView
    Friend WithEvents Panel_PriceList As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Default As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' This control type comes from its own referenced assembly. Changing the declared type here
    ''' without changing the matching construction in the designer code gives a type mismatch there.
    ''' </summary>
    Friend WithEvents SlcMultiCombo_Coa As slcMultiCombo.slcMultiCombo
    Friend WithEvents Txt_DisplayId As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LetterHead As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHead As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Setting a TabPage's Visible property does not hide its tab inside a TabControl. A page
    ''' disappears only when it is removed from TabPages, and removing it lowers the index of every
    ''' page after it by one.
    ''' </summary>
    Friend WithEvents Tab_Main As System.Windows.Forms.TabControl
    Friend WithEvents Tab_mainEntry As System.Windows.Forms.TabPage
    Friend WithEvents Tab_mainList As System.Windows.Forms.TabPage
    Friend WithEvents Txt_AddressFind As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_AddressFind As System.Windows.Forms.Label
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
    ''' <summary>
    ''' A DataGridView's SelectedRows collection is not ordered by row position. Code that needs the
    ''' rows top to bottom has to sort them by Index itself.
    ''' </summary>
    Friend WithEvents Grd_Results As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Zone As System.Windows.Forms.Label
    Friend WithEvents Tab_mainStatus As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_PartyBalance As System.Windows.Forms.Label
    Friend WithEvents Cmd_ShowPartyHistory As System.Windows.Forms.Button
    Friend WithEvents Lbl_PartyHistory As System.Windows.Forms.Label
    Friend WithEvents Grd_PartyHistory As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Cellno As System.Windows.Forms.Label
    Friend WithEvents Lbl_FaxNo As System.Windows.Forms.Label
    Friend WithEvents Tab_PriceList As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_FormCaption As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two fields are typed as ComboBox, not ToolStripComboBox. They live in a Controls
    ''' collection and not in any ToolStrip's Items, so code that walks the toolbar items never
    ''' reaches them.
    ''' </summary>
    Friend WithEvents Tb_CmbFiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_CmbCompany As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ToolStripButton and ToolStripLabel are ToolStripItem objects, not Controls. They sit in
    ''' their ToolStrip's Items collection and are shown or hidden through their own Visible and
    ''' Enabled properties. A loop over the form's Controls never visits them.
    ''' </summary>
    Friend WithEvents Tb_Main As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_Add As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Revert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_find As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A ToolStripTextBox hosts a real TextBox. Text can be read directly on the item, while
    ''' TextBox-only members are reached through its TextBox property.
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
    Friend WithEvents Tb_PriceList As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddItemsD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteItemsD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditItemsD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_ShowResults As System.Windows.Forms.Button
    Friend WithEvents Tlp_2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SlcMultiCombo_Zone As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_Building As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_Building As slcMultiCombo.slcMultiCombo
    Friend WithEvents SlcMultiCombo_ZoneFind As slcMultiCombo.slcMultiCombo
    ''' <summary>
    ''' For a CheckBox, Checked returns True both when CheckState is Checked and when it is
    ''' Indeterminate. With ThreeState on, a test of Checked alone cannot tell those two states
    ''' apart.
    ''' </summary>
    Friend WithEvents Chk_ZoneFind As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_ZoneFind As System.Windows.Forms.Label
    Friend WithEvents Tab_Subscription As System.Windows.Forms.TabPage
    Friend WithEvents tb_ResultActions As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_ActionDeleteSelected As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripLabel shows only text. A count written here has to be turned into a String, and a
    ''' label whose Text was never set shows nothing rather than zero.
    ''' </summary>
    Friend WithEvents Tb_StatusTotalCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Tb_StatusSelectedCount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TbActionDeActivate As System.Windows.Forms.ToolStripButton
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
    ''' A DateTimePicker always holds a date in Value and has no empty state. A blank entry can only
    ''' be told apart through ShowCheckBox and Checked. Value also keeps the time of day, so
    ''' comparing it with a date-only value can differ unless .Date is used. Setting Value outside
    ''' MinDate or MaxDate throws ArgumentOutOfRangeException.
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
    Friend WithEvents Lbl_Nominee As System.Windows.Forms.Label
    ''' <summary>
    ''' A control inside a TableLayoutPanel takes its place from its row and column cell. If every
    ''' control in an AutoSize row is hidden, the row collapses. A row with an Absolute or Percent
    ''' size keeps its space even when all its controls are hidden.
    ''' </summary>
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
    ''' <summary>
    ''' Numeric text needs care when converted. Val stops at the first character it cannot read, so
    ''' Val("1,500") gives 1. Decimal.Parse under a culture that uses the comma as a group separator
    ''' gives 1500 for the same text.
    ''' </summary>
    Friend WithEvents Txt_CreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents Tab_Options As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_GainLedgerAccount As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents SlcMultiCombo_LedgerAccHeadCoaId As slcMultiCombo.slcMultiCombo
    Friend WithEvents Lbl_ShowPrevBalInTrans As System.Windows.Forms.Label
    Friend WithEvents Cmb_ShowPrevBalInTrans As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_HeadCustId As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_HeadCustId As System.Windows.Forms.Label
    Friend WithEvents Txt_ReSaleNumber As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ReSaleNumber As System.Windows.Forms.Label
    Friend WithEvents Tlp_ShipTo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Txt_shipto_ContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_shipto_ContactPerson As System.Windows.Forms.Label
    Friend WithEvents Lbl_shipto_name As System.Windows.Forms.Label
    Friend WithEvents Txt_shipto_name As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_shipto_address As System.Windows.Forms.Label
    Friend WithEvents Txt_shipto_address As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_shipto_cellno As System.Windows.Forms.Label
    Friend WithEvents Txt_shipto_cellno As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_shipto_phone As System.Windows.Forms.Label
    Friend WithEvents Txt_shipto_phone As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_shipto_fax As System.Windows.Forms.Label
    Friend WithEvents Txt_shipto_fax As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_shipto_email As System.Windows.Forms.Label
    Friend WithEvents Txt_shipto_email As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Lbl_AddressShipTo As System.Windows.Forms.Label
    Friend WithEvents Lbl_Ref As System.Windows.Forms.Label
    Friend WithEvents Txt_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Txt_OurAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_LeadDays As System.Windows.Forms.Label
    Friend WithEvents Txt_LeadDays As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_FreightTerms As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_OurAccountNumber As System.Windows.Forms.Label
    Friend WithEvents Lbl_FreightTerms As System.Windows.Forms.Label
    Friend WithEvents Lbl_DeliveryDays As System.Windows.Forms.Label
    ''' <summary>
    ''' The delivery days are seven independent CheckBoxes, not one list. Each day is read from its
    ''' own Checked property, and nothing here stops any combination, from none of the seven to all
    ''' of them.
    ''' </summary>
    Friend WithEvents chk_DDsunday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDsat As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDfri As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDthursday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDwednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chk_DDMonday As System.Windows.Forms.CheckBox
    Friend WithEvents Panel_DeliveryDays As System.Windows.Forms.Panel
    Friend WithEvents Panel_Pics As System.Windows.Forms.Panel
    Friend WithEvents Tb_Pics As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_PicsAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_PicsDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Grd_Pics As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_Pics As System.Windows.Forms.Label
    Friend WithEvents Tb_PicsDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents Lbl_LetterHeadFind As System.Windows.Forms.Label
    Friend WithEvents Cmb_LetterHeadFind As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_PriceGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_PriceGroup As System.Windows.Forms.Label
    Friend WithEvents Tlp_PercentToAdd As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_PercentToAdd As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons with AutoCheck on clear each other only among siblings in the same parent
    ''' container. These eight act as a single choice only while they share a parent. Their
    ''' declaration order of 5, 4, 3, 2, 1, 0, 6, 7 has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents Opt_PercentToAdd5 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_PercentToAdd4 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_PercentToAdd3 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_PercentToAdd2 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_PercentToAdd1 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_PercentToAdd0 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_PercentToAdd6 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_PercentToAdd7 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_OB As System.Windows.Forms.Panel
    Friend WithEvents Grd_CoaOpening As System.Windows.Forms.DataGridView
    Friend WithEvents Tb_OpenBal As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_AddCoaOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_DeleteCoaOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_EditCoaOpeningD As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmb_DeliveryRoute As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_DeliveryRoute As System.Windows.Forms.Label
    Friend WithEvents Tab_Jobs As System.Windows.Forms.TabPage
    Friend WithEvents Lbl_PartyNameAddressJobs As System.Windows.Forms.Label
    ''' <summary>
    ''' A TreeView key lookup through Nodes(key) ignores case and returns the first matching node,
    ''' or Nothing when none matches. Keys need not be unique, so Nodes.Find can return several
    ''' nodes for one key.
    ''' </summary>
    Friend WithEvents Tvw_Jobs As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tb_Jobs As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_JobsDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_JobsAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cmd_RefreshJobs As System.Windows.Forms.Button
    Friend WithEvents Grd_JobParameters As System.Windows.Forms.DataGridView
    Friend WithEvents Tab_Discounts As System.Windows.Forms.TabPage
    Friend WithEvents Panel_Discounts As System.Windows.Forms.Panel
    Friend WithEvents Lbl_PartyNameAddressDiscounts As System.Windows.Forms.Label
    Friend WithEvents Grd_Discounts As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl_PrintHeader As System.Windows.Forms.Label
    Friend WithEvents Cmb_PrintHeader As System.Windows.Forms.ComboBox
    Friend WithEvents Tlp_SubList As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_SubListDbName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_SubListTableName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_SubListConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_SubListIdFieldName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_SubListDetailFieldName As System.Windows.Forms.TextBox
    Friend WithEvents Txt_SubListServerType As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Lbl_NameUrdu As System.Windows.Forms.Label
    Friend WithEvents Txt_NameUrdu As System.Windows.Forms.TextBox
    Friend WithEvents Txt_SecondName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Relation As System.Windows.Forms.Label
    Friend WithEvents Cmb_Relation As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_SecondName As System.Windows.Forms.Label
    Friend WithEvents Txt_FolioFind As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_FolioFind As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Lbl_NTNFind As System.Windows.Forms.Label
    Friend WithEvents Txt_NTNFind As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_SecondNameFind As System.Windows.Forms.Label
    Friend WithEvents Txt_SecondNameFind As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Salutation As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Salutation As System.Windows.Forms.Label
    Friend WithEvents Lbl_DOB As System.Windows.Forms.Label
    Friend WithEvents Lbl_Age As System.Windows.Forms.Label
    Friend WithEvents Dt_DOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Cmb_Age As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_Age As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Gender As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Gender As System.Windows.Forms.Label
    Friend WithEvents Tlp_OtherDetail As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl_ZoneH As System.Windows.Forms.Label
    Friend WithEvents Lbl_Area As System.Windows.Forms.Label
    Friend WithEvents Lbl_TerritorySub As System.Windows.Forms.Label
    Friend WithEvents Lbl_BusinessCategory As System.Windows.Forms.Label
    Friend WithEvents Lbl_Company As System.Windows.Forms.Label
    Friend WithEvents Cmb_Route As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_TerritorySub As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Territory As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Area As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_ZoneH As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Territory As System.Windows.Forms.Label
    ''' <summary>
    ''' Cmb_Company and Tb_CmbCompany are two distinct ComboBox fields. A selection made in one
    ''' leaves the other unchanged unless code copies it across.
    ''' </summary>
    Friend WithEvents Cmb_Company As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Belt As System.Windows.Forms.Label
    Friend WithEvents Cmb_BusinessCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Filer As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Belt As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_NatureOfBusiness As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_NatureOfBusiness As System.Windows.Forms.Label
    Friend WithEvents Lbl_Filer As System.Windows.Forms.Label
    Friend WithEvents Lbl_Route As System.Windows.Forms.Label
    Friend WithEvents Lbl_Type As System.Windows.Forms.Label
    Friend WithEvents Txt_CreditDays As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_UnloadingAllowance As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_LeakageAllowance As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_UnloadingAllowance As System.Windows.Forms.Label
    Friend WithEvents Lbl_LeakageAllowance As System.Windows.Forms.Label
    Friend WithEvents Lbl_ReDistAllowance As System.Windows.Forms.Label
    Friend WithEvents Lbl_CreditDays As System.Windows.Forms.Label
    Friend WithEvents Txt_ReDistAllowance As System.Windows.Forms.TextBox
    Friend WithEvents Panel_ShipmentCharges As System.Windows.Forms.Panel
    ''' <summary>
    ''' A SplitContainer holds its children in two SplitterPanel objects, reached as
    ''' SplitContainer_ShipmentCharges.Panel1 and .Panel2. Controls go into those panels and not
    ''' into the container itself.
    ''' </summary>
    Friend WithEvents SplitContainer_ShipmentCharges As System.Windows.Forms.SplitContainer
    Friend WithEvents Tvw_ShipmentCharges As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Panel1 and Panel2 here are form-level Panel fields, separate from the SplitContainer's own
    ''' Panel1 and Panel2 properties. Inside this class an unqualified Panel1 always means this
    ''' field.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Tlp_ShipmentCharges As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Txt_Shipment_ReturnChg As System.Windows.Forms.TextBox
    ''' <summary>
    ''' FromWt and ToWt are two free text boxes, and nothing in their type keeps the From value
    ''' below the To value or makes either one numeric. Any range rule has to be enforced by the
    ''' code that reads them.
    ''' </summary>
    Friend WithEvents Txt_Shipment_FromWt As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Txt_Shipment_ToWt As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Shipment_DeliveryChg As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Shipment_GST As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Shipment_FuelSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Tb_ActionApplyShipmentCharges As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectNone As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_ActionSelectInverse As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel_ShipmentChgApply As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Tb_PanelShipmentOKCancel As System.Windows.Forms.ToolStrip
    Friend WithEvents Tb_PanelShipmentCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tb_PanelShipmentOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlcMultiCombo_ShipmentSourceShipper As slcMultiCombo.slcMultiCombo
    Friend WithEvents Tlp_API As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Lbl_ApiKey As System.Windows.Forms.Label
    Friend WithEvents Lbl_ApiPassword As System.Windows.Forms.Label
    Friend WithEvents Txt_ApiKey As System.Windows.Forms.TextBox
    Friend WithEvents Txt_ApiPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Two RadioButtons sharing a parent clear each other when one is checked, yet both can be
    ''' unchecked at once until the user or code picks one. A reader of these two therefore needs a
    ''' case for neither being set.
    ''' </summary>
    Friend WithEvents Opt_ApiConnected As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_ApiManual As System.Windows.Forms.RadioButton
    Friend WithEvents Txt_Memo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Memo As System.Windows.Forms.Label
    Friend WithEvents Lbl_DiscPerPc As System.Windows.Forms.Label
    Friend WithEvents Txt_DiscPerPc As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level means Private access. The field is shared by every partial file of this
    ''' class but hidden from other classes. A Long starts at 0 until something assigns it.
    ''' </summary>
    Dim RowPosition As Long
    ''' <summary>
    ''' This is a Public field, not a property, so other forms can set it directly with no check on
    ''' the value. It holds Nothing until the first assignment.
    ''' </summary>
    Public AddorEdit As String
    ''' <summary>
    ''' One Dim with separate As clauses gives each of the three variables its own type. All three
    ''' start as Nothing, so any use before they are created raises a NullReferenceException.
    ''' </summary>
    Dim sqlCmd_customer As MySqlCommand, ds_customer As DataSet, da_customer As MySqlDataAdapter
    ''' <summary>
    ''' A Boolean field starts as False. Code that reads it before the first assignment sees it as
    ''' not set.
    ''' </summary>
    Dim Loading As Boolean
    ''' <summary>
    ''' These Integer settings are not Boolean, so they start at 0 and can hold any Integer, not
    ''' just 0 and 1. A test written as "= 1" and one written as "&lt;&gt; 0" give different results
    ''' for other values.
    ''' </summary>
    Dim PriceList_Visible As Integer
    ''' <summary>
    ''' Each of these flags is a separate Integer, so any one can be on while the others are off.
    ''' The only link between them is whatever code reads them together.
    ''' </summary>
    Dim PartyHistory_Visible As Integer
    Dim PartyBalance_Visible As Integer
    ''' <summary>
    ''' Voucher type ids start at 0. A query or filter built from one of them before it is loaded
    ''' uses 0 as the id.
    ''' </summary>
    Dim ZoneVoucherType_Id As Integer
    Dim BuildingVoucherType_Id As Integer
    Dim CustTypeVouchertype_Id As Integer
    ''' <summary>
    ''' With no As clause, this field is typed Object. That compiles only while Option Strict is
    ''' Off, and every member access or arithmetic on it is late-bound and checked at run time. It
    ''' starts as Nothing.
    ''' </summary>
    Dim LedgerAccHead_CoaId
    ''' <summary>
    ''' Caption strings start as Nothing, not as empty text. String comparison with = treats Nothing
    ''' and "" as equal, but calling a method on the field before it is assigned throws.
    ''' </summary>
    Dim Zone_Caption As String
    Dim Category_Caption As String
    ''' <summary>
    ''' Public fields from here on can be read and written by other forms in the assembly. Renaming
    ''' or retyping one can break callers outside this class.
    ''' </summary>
    Public CategoryVoucherType_Id As Integer
    ''' <summary>
    ''' This is Integer, not Boolean. Callers outside this class can store any Integer value in it.
    ''' </summary>
    Public Serialized_Inventory As Integer
    Public SerialNumber_Caption As String
    ''' <summary>
    ''' The five attribute captions are separate fields rather than an array. A loop cannot index
    ''' them, so each one has to be read and set by its own name.
    ''' </summary>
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
    ''' Dim marks a return to Private access, so other forms cannot set PrintType_Id or the fields
    ''' after it. Only the members declared Public keep outside access.
    ''' </summary>
    Dim PrintType_Id As Integer
    ''' <summary>
    ''' VB identifiers ignore case, so a second field named VoucherType_Id in this class would clash
    ''' with this one at compile time. The other id fields differ from it only in their prefixes.
    ''' </summary>
    Dim vouchertype_id As Integer
    Dim Cell_Visible As Integer
    Dim Phone_Visible As Integer
    Dim Fax_Visible As Integer
    Dim Email_Visible As Integer
    Dim AutoRefreshAfterDataManipulation As Integer
    Dim AutoCreateCoa_Enabled As Integer
    Dim Subscription_visible As Integer
    Dim Subscription_VoucherTypeId As Integer
    Dim BarcodeActive As Integer
    Dim RateColumnVisible As Integer
    Dim TaxColumnVisible As Integer
    Dim NTN_Visible As Integer
    Dim STN_Visible As Integer
    Dim LicNumber_Visible As Integer
    Dim LicExpiry_Visible As Integer
    ''' <summary>
    ''' A name held as text can locate a page through TabPages(name), which matches on the page's
    ''' Name. That lookup returns Nothing when no page has the name, so the result needs a check
    ''' before use.
    ''' </summary>
    Dim StartupTab_Name As String
    Dim ShowResult_Auto As Integer
    Dim Folio_Visible As Integer
    Dim FolioType_Id As Integer
    Dim DisplayNumberType_Id As Integer
    Dim DisplayNumber_Visible As Integer
    Dim ContactPerson_Visible As Integer
    Dim RecordOwner_UserId As Integer
    Dim ClipBoard_Enabled As Integer
    ''' <summary>
    ''' Assigning a caption that is still Nothing to a Label's Text shows an empty label instead of
    ''' throwing. An unloaded caption therefore blanks the label rather than keeping its design-time
    ''' text.
    ''' </summary>
    Dim NTN_Caption As String
    Dim STN_Caption As String
    Dim CustId_Caption As String
    Dim LicienceNo_Caption As String
    Dim LicienceExpiry_Caption As String
    Dim Fax_Caption As String
    Dim Cell_Caption As String
    Dim Phone_Caption As String
    Dim Email_Caption As String
    Dim FamilyMembers_Visible As Integer
    Dim Nominee_Visible As Integer
    Dim CreditLimit_Visible As Integer
    Dim CreditLimit_Debit As Integer
    Dim Zone_Visible As Integer
    Dim Coa_VouchertypeId As Integer
    Dim PrevBalanceInTrans_Visible As Integer
    Dim smsSelected_visible As Integer
    Dim deleteSelected_visible As Integer
    Dim activateSelected_visible As Integer
    Dim deactivateSelected_visible As Integer
    ''' <summary>
    ''' The visibility flag, id and caption for the head customer type are three independent fields.
    ''' Setting one of them leaves the other two at their defaults.
    ''' </summary>
    Dim HeadCustVouchertype_Visible As Integer
    Dim HeadCustVouchertype_Id As Integer
    Dim HeadCustVouchertype_Caption As String
    Dim Category_visible As Integer
    Dim LedgerAcc_Visible As Integer
    Dim LetterHead_visible As Integer
    Dim IsItDefault_visible As Integer
    Dim ReSaleNumber_Visible As Integer
    Dim Address_Caption As String
    Dim Address2_Caption As String
    Dim Address_Visible As Integer
    Dim Address2_Visible As Integer
    Dim ref_visible As Integer
    Dim ref_caption As String
    Dim freightTerm_visible As Integer
    Dim freightTerm_Caption As String
    Dim LeadDays_visible As Integer
    Dim LeadDays_caption As String
    Dim OurAccountNumber_Caption As String
    Dim OurAccountNumber_visible As Integer
    Dim DeliveryDays_Visible As Integer
    Dim DeliveryDays_Caption As String
    Dim fileattachment_visible As Integer
    ''' <summary>
    ''' Public access applies from here through Item_VoucherTypeName, so any form in the assembly
    ''' can read or overwrite these fields directly, with no check on the values stored.
    ''' </summary>
    Public ItemHead_Visible As Integer
    Public ItemHead_Caption As String
    Public OpeningBal_Visible As Integer
    Public rep_visible As Integer
    Public RepVoucherType_Id As Integer
    Public HeadofArticle_Caption As String
    Public Item_VoucherTypeName As String
    ''' <summary>
    ''' Public and String, so this starts as Nothing until assigned. Code that builds text from it
    ''' with &amp; sees it as empty text, while a method call on it throws.
    ''' </summary>
    Public ftpServer_address As String
    Dim PriceGroup_Visible As Integer
    Dim PriceGroupVoucherType_Id As Integer
    Dim PercentToAdd_Visible As Integer
    Dim DeliveryRoute_Visible As Integer
    Dim DeliveryRoute_VouchertypeId As Integer
    Dim DeliveryRoute_Caption As String
    Dim FinancialEntries As Integer
    Dim sellingallowance_VouchertypeId As Integer
    Dim Job_Visible As Integer
    ''' <summary>
    ''' Joining an unassigned prefix with &amp; adds nothing, so Nothing &amp; 12 gives "12". Text
    ''' built from Job_Prefix before it is loaded lacks the prefix and raises no error.
    ''' </summary>
    Dim Job_Prefix As String
    Dim JobParameters_VoucherTypeId As Integer
    Dim Discounts_Visible As Integer
    Dim Brand_VoucherTypeId As Integer
    Dim PrintHeader_Visible As Integer
    ''' <summary>
    ''' This starts as Nothing. Joining it into text with &amp; adds nothing, so text built before
    ''' it is assigned simply lacks that part.
    ''' </summary>
    Dim OrderBy As String
    Dim SubListOptions_Visible As Integer
    Dim folio_caption As String
    Dim Nominee_Caption As String
    ''' <summary>
    ''' There is no As clause, so this field is Object, as on LedgerAccHead_CoaId. It needs Option
    ''' Strict Off, and comparisons with it are resolved at run time against whatever value type it
    ''' holds. Before assignment it is Nothing, and Nothing compared with = to 0 is True.
    ''' </summary>
    Dim Urdu_Visible
    ''' <summary>
    ''' An Integer starts at 0, so an index read before assignment points at the first position of
    ''' whatever list it is used with.
    ''' </summary>
    Dim UrduLanguageIndex As Integer
    Dim SecondName_Visible As Integer
    Dim Salutation_Visible As Integer
    Dim DOB_Visible As Integer
    Dim Gender_Visible As Integer
    Dim Gender_VouchertypeId As Integer
    Dim CopyCustIdOnSave_Enabled As Integer
    ''' <summary>
    ''' The party detail fields have fifteen separate visibility flags, from PartyCompany_Visible
    ''' through PartyBusinessCategory_Visible. Each one can be switched on its own, and all of them
    ''' start at 0.
    ''' </summary>
    Dim PartyCompany_Visible As Integer
    Dim PartyType_Visible As Integer
    Dim PartyZone_Visible As Integer
    Dim PartyArea_Visible As Integer
    Dim PartyTerritory_Visible As Integer
    Dim PartyTerritorySub_Visible As Integer
    Dim PartyRoute_Visible As Integer
    Dim PartyBelt_Visible As Integer
    Dim PartyFiler_Visible As Integer
    Dim PartyNatureOfBusiness_Visible As Integer
    Dim PartyCreditDays_Visible As Integer
    Dim PartyReDistAllowance_Visible As Integer
    Dim PartyLeakageAllowance_Visible As Integer
    Dim PartyUnloadingAllowance_Visible As Integer
    Dim PartyBusinessCategory_Visible As Integer
    ''' <summary>
    ''' The shipment charge settings pair one visibility flag with three separate voucher type ids.
    ''' Each id starts at 0 and is independent of the flag.
    ''' </summary>
    Dim ShipmentCharges_Visible As Integer
    Dim ShipmentTypes_VoucherType_Id As Integer
    Dim WeightSlaps_VoucherType_Id As Integer
    Dim GeoDist_VoucherType_Id As Integer
    Dim ApplyShipmentChargesSelected_Visible As Integer
    Dim API_Visible As Integer
    Dim memo_visible As Integer
    Dim CreateCOAzone_Enabled As Integer
    Dim DiscPerPc_Visible As Integer
    ''' <summary>
    ''' Col and Row are private and start at 0. Any method can change them, so a value left by one
    ''' call is still there for the next.
    ''' </summary>
    Dim Col As Integer
    ''' <summary>
    ''' Inside this class an unqualified Col or Row refers to these fields. A local variable of the
    ''' same name declared in a method hides the field for that method only and leaves the field's
    ''' value as it was.
    ''' </summary>
    Dim Row As Integer

End Class
