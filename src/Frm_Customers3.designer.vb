Partial Class Frm_Customers3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Customers3))
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Txt_Email = New System.Windows.Forms.TextBox()
        Me.Txt_CustomerName = New System.Windows.Forms.TextBox()
        Me.Lbl_Address = New System.Windows.Forms.Label()
        Me.Cmb_CustomerType = New System.Windows.Forms.ComboBox()
        Me.Lbl_CustomerType = New System.Windows.Forms.Label()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Lbl_FaxNo = New System.Windows.Forms.Label()
        Me.Lbl_Cellno = New System.Windows.Forms.Label()
        Me.Lbl_Zone = New System.Windows.Forms.Label()
        Me.Lbl_Building = New System.Windows.Forms.Label()
        Me.Lbl_LetterHead = New System.Windows.Forms.Label()
        Me.Cmb_LetterHead = New System.Windows.Forms.ComboBox()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_Coa = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_Default = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_FaxNo = New System.Windows.Forms.TextBox()
        Me.Txt_PhoneNo = New System.Windows.Forms.TextBox()
        Me.Txt_Cellno = New System.Windows.Forms.TextBox()
        Me.Txt_Address = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_CustomerId = New System.Windows.Forms.TextBox()
        Me.Grd_PriceList = New System.Windows.Forms.DataGridView()
        Me.Panel_PriceList = New System.Windows.Forms.Panel()
        Me.Lbl_PartyNameAddressPriceList = New System.Windows.Forms.Label()
        Me.Tb_PriceList = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddItemsD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteItemsD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditItemsD = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_Gender = New System.Windows.Forms.ComboBox()
        Me.Lbl_Gender = New System.Windows.Forms.Label()
        Me.Dt_DOB = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DOB = New System.Windows.Forms.Label()
        Me.Lbl_Age = New System.Windows.Forms.Label()
        Me.Cmb_Salutation = New System.Windows.Forms.ComboBox()
        Me.Lbl_Salutation = New System.Windows.Forms.Label()
        Me.Lbl_Relation = New System.Windows.Forms.Label()
        Me.Cmb_Relation = New System.Windows.Forms.ComboBox()
        Me.Txt_SecondName = New System.Windows.Forms.TextBox()
        Me.Txt_NameUrdu = New System.Windows.Forms.TextBox()
        Me.Lbl_NameUrdu = New System.Windows.Forms.Label()
        Me.Lbl_Ref = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Txt_ContactPerson = New System.Windows.Forms.TextBox()
        Me.Lbl_ContactPerson = New System.Windows.Forms.Label()
        Me.Txt_Folio = New System.Windows.Forms.TextBox()
        Me.Lbl_Folio = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Zone = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Building = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_PhoneNo = New System.Windows.Forms.Label()
        Me.Lbl_Email = New System.Windows.Forms.Label()
        Me.Lbl_SecondName = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Cmb_Age = New System.Windows.Forms.ComboBox()
        Me.Txt_Age = New System.Windows.Forms.TextBox()
        Me.Tlp_ShipTo = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_AddressShipTo = New System.Windows.Forms.Label()
        Me.Txt_shipto_ContactPerson = New System.Windows.Forms.TextBox()
        Me.Lbl_shipto_ContactPerson = New System.Windows.Forms.Label()
        Me.Lbl_shipto_name = New System.Windows.Forms.Label()
        Me.Txt_shipto_name = New System.Windows.Forms.TextBox()
        Me.Lbl_shipto_address = New System.Windows.Forms.Label()
        Me.Txt_shipto_address = New System.Windows.Forms.TextBox()
        Me.Lbl_shipto_cellno = New System.Windows.Forms.Label()
        Me.Txt_shipto_cellno = New System.Windows.Forms.TextBox()
        Me.Lbl_shipto_phone = New System.Windows.Forms.Label()
        Me.Txt_shipto_phone = New System.Windows.Forms.TextBox()
        Me.Lbl_shipto_fax = New System.Windows.Forms.Label()
        Me.Txt_shipto_fax = New System.Windows.Forms.TextBox()
        Me.Lbl_shipto_email = New System.Windows.Forms.Label()
        Me.Txt_shipto_email = New System.Windows.Forms.TextBox()
        Me.Tlp_OtherDetail = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Cmb_Filer = New System.Windows.Forms.ComboBox()
        Me.Cmb_Belt = New System.Windows.Forms.ComboBox()
        Me.Cmb_NatureOfBusiness = New System.Windows.Forms.ComboBox()
        Me.Cmb_Route = New System.Windows.Forms.ComboBox()
        Me.Cmb_TerritorySub = New System.Windows.Forms.ComboBox()
        Me.Cmb_Territory = New System.Windows.Forms.ComboBox()
        Me.Cmb_Area = New System.Windows.Forms.ComboBox()
        Me.Txt_ReDistAllowance = New System.Windows.Forms.TextBox()
        Me.Txt_CreditDays = New System.Windows.Forms.TextBox()
        Me.Cmb_UnloadingAllowance = New System.Windows.Forms.ComboBox()
        Me.Cmb_LeakageAllowance = New System.Windows.Forms.ComboBox()
        Me.Lbl_UnloadingAllowance = New System.Windows.Forms.Label()
        Me.Lbl_LeakageAllowance = New System.Windows.Forms.Label()
        Me.Lbl_ReDistAllowance = New System.Windows.Forms.Label()
        Me.Lbl_CreditDays = New System.Windows.Forms.Label()
        Me.Cmb_ZoneH = New System.Windows.Forms.ComboBox()
        Me.Cmb_Type = New System.Windows.Forms.ComboBox()
        Me.Txt_CreditLimit = New System.Windows.Forms.TextBox()
        Me.Lbl_CreditLimit = New System.Windows.Forms.Label()
        Me.Lbl_Company = New System.Windows.Forms.Label()
        Me.Lbl_Type = New System.Windows.Forms.Label()
        Me.Lbl_ZoneH = New System.Windows.Forms.Label()
        Me.Lbl_Area = New System.Windows.Forms.Label()
        Me.Lbl_TerritorySub = New System.Windows.Forms.Label()
        Me.Lbl_Territory = New System.Windows.Forms.Label()
        Me.Lbl_Route = New System.Windows.Forms.Label()
        Me.Lbl_Belt = New System.Windows.Forms.Label()
        Me.Lbl_Filer = New System.Windows.Forms.Label()
        Me.Lbl_NatureOfBusiness = New System.Windows.Forms.Label()
        Me.Tlp_2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Memo = New System.Windows.Forms.TextBox()
        Me.Cmb_PrintHeader = New System.Windows.Forms.ComboBox()
        Me.Lbl_Memo = New System.Windows.Forms.Label()
        Me.Lbl_PrintHeader = New System.Windows.Forms.Label()
        Me.Panel_DeliveryDays = New System.Windows.Forms.Panel()
        Me.chk_DDsunday = New System.Windows.Forms.CheckBox()
        Me.chk_DDMonday = New System.Windows.Forms.CheckBox()
        Me.chk_DDsat = New System.Windows.Forms.CheckBox()
        Me.chk_DDTuesday = New System.Windows.Forms.CheckBox()
        Me.chk_DDfri = New System.Windows.Forms.CheckBox()
        Me.chk_DDwednesday = New System.Windows.Forms.CheckBox()
        Me.chk_DDthursday = New System.Windows.Forms.CheckBox()
        Me.Txt_ReSaleNumber = New System.Windows.Forms.TextBox()
        Me.Lbl_ReSaleNumber = New System.Windows.Forms.Label()
        Me.Cmb_HeadCustId = New System.Windows.Forms.ComboBox()
        Me.Lbl_DeliveryDays = New System.Windows.Forms.Label()
        Me.Txt_OurAccountNumber = New System.Windows.Forms.TextBox()
        Me.Lbl_LicienceExpiry = New System.Windows.Forms.Label()
        Me.Txt_NTN = New System.Windows.Forms.TextBox()
        Me.Cmb_DeliveryRoute = New System.Windows.Forms.ComboBox()
        Me.Lbl_DeliveryRoute = New System.Windows.Forms.Label()
        Me.Lbl_LeadDays = New System.Windows.Forms.Label()
        Me.Txt_LeadDays = New System.Windows.Forms.TextBox()
        Me.Cmb_FreightTerms = New System.Windows.Forms.ComboBox()
        Me.Lbl_OurAccountNumber = New System.Windows.Forms.Label()
        Me.Lbl_FreightTerms = New System.Windows.Forms.Label()
        Me.Lbl_HeadCustId = New System.Windows.Forms.Label()
        Me.Lbl_ShowPrevBalInTrans = New System.Windows.Forms.Label()
        Me.Cmb_ShowPrevBalInTrans = New System.Windows.Forms.ComboBox()
        Me.Cmb_BusinessCategory = New System.Windows.Forms.ComboBox()
        Me.Lbl_BusinessCategory = New System.Windows.Forms.Label()
        Me.Lbl_PriceGroup = New System.Windows.Forms.Label()
        Me.Txt_LicienceNumber = New System.Windows.Forms.TextBox()
        Me.Dt_LicienceExpiry = New System.Windows.Forms.DateTimePicker()
        Me.Txt_STN = New System.Windows.Forms.TextBox()
        Me.Lbl_LicienceNumber = New System.Windows.Forms.Label()
        Me.Lbl_STN = New System.Windows.Forms.Label()
        Me.Lbl_NTN = New System.Windows.Forms.Label()
        Me.Lbl_DiscPerPc = New System.Windows.Forms.Label()
        Me.Txt_DiscPerPc = New System.Windows.Forms.TextBox()
        Me.Cmb_PriceGroup = New System.Windows.Forms.ComboBox()
        Me.Tlp_PercentToAdd = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_PercentToAdd = New System.Windows.Forms.Label()
        Me.Opt_PercentToAdd5 = New System.Windows.Forms.RadioButton()
        Me.Opt_PercentToAdd4 = New System.Windows.Forms.RadioButton()
        Me.Opt_PercentToAdd3 = New System.Windows.Forms.RadioButton()
        Me.Opt_PercentToAdd2 = New System.Windows.Forms.RadioButton()
        Me.Opt_PercentToAdd1 = New System.Windows.Forms.RadioButton()
        Me.Opt_PercentToAdd0 = New System.Windows.Forms.RadioButton()
        Me.Opt_PercentToAdd6 = New System.Windows.Forms.RadioButton()
        Me.Opt_PercentToAdd7 = New System.Windows.Forms.RadioButton()
        Me.Tlp_SubList = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_SubListIdFieldName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_SubListServerType = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_SubListDetailFieldName = New System.Windows.Forms.TextBox()
        Me.Txt_SubListDbName = New System.Windows.Forms.TextBox()
        Me.Txt_SubListConnectionString = New System.Windows.Forms.TextBox()
        Me.Txt_SubListTableName = New System.Windows.Forms.TextBox()
        Me.Tlp_API = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Opt_ApiConnected = New System.Windows.Forms.RadioButton()
        Me.Opt_ApiManual = New System.Windows.Forms.RadioButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Lbl_ApiKey = New System.Windows.Forms.Label()
        Me.Lbl_ApiPassword = New System.Windows.Forms.Label()
        Me.Txt_ApiKey = New System.Windows.Forms.TextBox()
        Me.Txt_ApiPassword = New System.Windows.Forms.TextBox()
        Me.Panel_ShipmentCharges = New System.Windows.Forms.Panel()
        Me.SplitContainer_ShipmentCharges = New System.Windows.Forms.SplitContainer()
        Me.Tvw_ShipmentCharges = New System.Windows.Forms.TreeView()
        Me.Tlp_ShipmentCharges = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Shipment_GST = New System.Windows.Forms.TextBox()
        Me.Txt_Shipment_FuelSurcharge = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_Shipment_FromWt = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Txt_Shipment_ToWt = New System.Windows.Forms.TextBox()
        Me.Txt_Shipment_DeliveryChg = New System.Windows.Forms.TextBox()
        Me.Txt_Shipment_ReturnChg = New System.Windows.Forms.TextBox()
        Me.Panel_OB = New System.Windows.Forms.Panel()
        Me.Grd_CoaOpening = New System.Windows.Forms.DataGridView()
        Me.Tb_OpenBal = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddCoaOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteCoaOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditCoaOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Pics = New System.Windows.Forms.Panel()
        Me.Tb_Pics = New System.Windows.Forms.ToolStrip()
        Me.Tb_PicsAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDownload = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Pics = New System.Windows.Forms.DataGridView()
        Me.Lbl_Pics = New System.Windows.Forms.Label()
        Me.Tab_Discounts = New System.Windows.Forms.TabPage()
        Me.Panel_Discounts = New System.Windows.Forms.Panel()
        Me.Lbl_PartyNameAddressDiscounts = New System.Windows.Forms.Label()
        Me.Grd_Discounts = New System.Windows.Forms.DataGridView()
        Me.Tab_Jobs = New System.Windows.Forms.TabPage()
        Me.Grd_JobParameters = New System.Windows.Forms.DataGridView()
        Me.Cmd_RefreshJobs = New System.Windows.Forms.Button()
        Me.Tb_Jobs = New System.Windows.Forms.ToolStrip()
        Me.Tb_JobsAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_JobsDelete = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_PartyNameAddressJobs = New System.Windows.Forms.Label()
        Me.Tvw_Jobs = New System.Windows.Forms.TreeView()
        Me.Tab_OtherDetails = New System.Windows.Forms.TabPage()
        Me.Lbl_Nominee = New System.Windows.Forms.Label()
        Me.Tlp_Nominee = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_NomineeName = New System.Windows.Forms.TextBox()
        Me.Lbl_NomineeName = New System.Windows.Forms.Label()
        Me.Lbl_NomineeCNIC = New System.Windows.Forms.Label()
        Me.Txt_NomineeCNIC = New System.Windows.Forms.TextBox()
        Me.Lbl_NomineeContactRes = New System.Windows.Forms.Label()
        Me.Txt_NomineeContactRes = New System.Windows.Forms.TextBox()
        Me.Txt_NomineeContactOff = New System.Windows.Forms.TextBox()
        Me.Txt_NomineeCell = New System.Windows.Forms.TextBox()
        Me.Txt_NomineeEmail = New System.Windows.Forms.TextBox()
        Me.Lbl_NomineeContactOff = New System.Windows.Forms.Label()
        Me.Lbl_NomineeCell = New System.Windows.Forms.Label()
        Me.Lbl_NomineeEmail = New System.Windows.Forms.Label()
        Me.Lbl_PartyNameAddressOtherDetails = New System.Windows.Forms.Label()
        Me.Tb_FamilyMembers = New System.Windows.Forms.ToolStrip()
        Me.Tb_FamilyMembersAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_FamilyMembersDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_FamilyMembersEdit = New System.Windows.Forms.ToolStripButton()
        Me.Grd_FamilyMembers = New System.Windows.Forms.DataGridView()
        Me.Lbl_FamilyMembers = New System.Windows.Forms.Label()
        Me.Tab_PriceList = New System.Windows.Forms.TabPage()
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage()
        Me.Lbl_PartyNameAddressStatus = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyHistory = New System.Windows.Forms.Button()
        Me.Lbl_PartyHistory = New System.Windows.Forms.Label()
        Me.Grd_PartyHistory = New System.Windows.Forms.DataGridView()
        Me.Tab_Subscription = New System.Windows.Forms.TabPage()
        Me.Lbl_PartyNameAddressSubscription = New System.Windows.Forms.Label()
        Me.Tb_Subscription = New System.Windows.Forms.ToolStrip()
        Me.Tb_SubscriptionAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SubscriptionDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SubscriptionEdit = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Subscription = New System.Windows.Forms.DataGridView()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Panel_SMS = New System.Windows.Forms.Panel()
        Me.Txt_SMS = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Tb_PanelFind = New System.Windows.Forms.ToolStrip()
        Me.Tb_SmsCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SmsOk = New System.Windows.Forms.ToolStripButton()
        Me.Panel_ShipmentChgApply = New System.Windows.Forms.Panel()
        Me.SlcMultiCombo_ShipmentSourceShipper = New slcMultiCombo.slcMultiCombo()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Tb_PanelShipmentOKCancel = New System.Windows.Forms.ToolStrip()
        Me.Tb_PanelShipmentCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PanelShipmentOK = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Lbl_FolioFind = New System.Windows.Forms.Label()
        Me.Lbl_cellNoFind = New System.Windows.Forms.Label()
        Me.Lbl_AddressFind = New System.Windows.Forms.Label()
        Me.Txt_FolioFind = New System.Windows.Forms.TextBox()
        Me.Txt_cellNoFind = New System.Windows.Forms.TextBox()
        Me.Txt_AddressFind = New System.Windows.Forms.TextBox()
        Me.Txt_PhoneNoFind = New System.Windows.Forms.TextBox()
        Me.Lbl_PhoneNoFind = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Lbl_NTNFind = New System.Windows.Forms.Label()
        Me.Txt_NTNFind = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Lbl_SecondNameFind = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Txt_SecondNameFind = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_Name = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Lbl_ZoneFind = New System.Windows.Forms.Label()
        Me.Lbl_LetterHeadFind = New System.Windows.Forms.Label()
        Me.Chk_ZoneFind = New System.Windows.Forms.CheckBox()
        Me.SlcMultiCombo_ZoneFind = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectInverse = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSMS = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionApplyShipmentCharges = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TbActionActivate = New System.Windows.Forms.ToolStripButton()
        Me.TbActionDeActivate = New System.Windows.Forms.ToolStripButton()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Txt_StandingCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Tab_Options = New System.Windows.Forms.TabPage()
        Me.Tlp_GainLedgerAccount = New System.Windows.Forms.TableLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LedgerAccHeadCoaId = New slcMultiCombo.slcMultiCombo()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Tb_CmbFiscalYear = New System.Windows.Forms.ComboBox()
        Me.Tb_CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.Tb_Copy = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Paste = New System.Windows.Forms.ToolStripButton()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        CType(Me.Grd_PriceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_PriceList.SuspendLayout()
        Me.Tb_PriceList.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Tlp_ShipTo.SuspendLayout()
        Me.Tlp_OtherDetail.SuspendLayout()
        Me.Tlp_2.SuspendLayout()
        Me.Panel_DeliveryDays.SuspendLayout()
        Me.Tlp_PercentToAdd.SuspendLayout()
        Me.Tlp_SubList.SuspendLayout()
        Me.Tlp_API.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel_ShipmentCharges.SuspendLayout()
        Me.SplitContainer_ShipmentCharges.Panel1.SuspendLayout()
        Me.SplitContainer_ShipmentCharges.Panel2.SuspendLayout()
        Me.SplitContainer_ShipmentCharges.SuspendLayout()
        Me.Tlp_ShipmentCharges.SuspendLayout()
        Me.Panel_OB.SuspendLayout()
        CType(Me.Grd_CoaOpening, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_OpenBal.SuspendLayout()
        Me.Panel_Pics.SuspendLayout()
        Me.Tb_Pics.SuspendLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Discounts.SuspendLayout()
        Me.Panel_Discounts.SuspendLayout()
        CType(Me.Grd_Discounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Jobs.SuspendLayout()
        CType(Me.Grd_JobParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Jobs.SuspendLayout()
        Me.Tab_OtherDetails.SuspendLayout()
        Me.Tlp_Nominee.SuspendLayout()
        Me.Tb_FamilyMembers.SuspendLayout()
        CType(Me.Grd_FamilyMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_PriceList.SuspendLayout()
        Me.Tab_mainStatus.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Subscription.SuspendLayout()
        Me.Tb_Subscription.SuspendLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainList.SuspendLayout()
        Me.Panel_SMS.SuspendLayout()
        Me.Tb_PanelFind.SuspendLayout()
        Me.Panel_ShipmentChgApply.SuspendLayout()
        Me.Tb_PanelShipmentOKCancel.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Options.SuspendLayout()
        Me.Tlp_GainLedgerAccount.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label25.Location = New System.Drawing.Point(3, 390)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(121, 20)
        Me.Label25.TabIndex = 158
        Me.Label25.Text = "Party Ledger A/c."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Email
        '
        Me.Txt_Email.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Email.Location = New System.Drawing.Point(162, 543)
        Me.Txt_Email.Name = "Txt_Email"
        Me.Txt_Email.Size = New System.Drawing.Size(202, 27)
        Me.Txt_Email.TabIndex = 16
        '
        'Txt_CustomerName
        '
        Me.Txt_CustomerName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerName.Location = New System.Drawing.Point(162, 163)
        Me.Txt_CustomerName.MaxLength = 250
        Me.Txt_CustomerName.Name = "Txt_CustomerName"
        Me.Txt_CustomerName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_CustomerName.TabIndex = 5
        '
        'Lbl_Address
        '
        Me.Lbl_Address.AutoSize = True
        Me.Lbl_Address.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Address.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Address.Location = New System.Drawing.Point(3, 288)
        Me.Lbl_Address.Name = "Lbl_Address"
        Me.Lbl_Address.Size = New System.Drawing.Size(89, 20)
        Me.Lbl_Address.TabIndex = 32
        Me.Lbl_Address.Text = "Full Address"
        Me.Lbl_Address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_CustomerType
        '
        Me.Cmb_CustomerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CustomerType.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CustomerType.FormattingEnabled = True
        Me.Cmb_CustomerType.Location = New System.Drawing.Point(142, 131)
        Me.Cmb_CustomerType.Name = "Cmb_CustomerType"
        Me.Cmb_CustomerType.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_CustomerType.TabIndex = 4
        '
        'Lbl_CustomerType
        '
        Me.Lbl_CustomerType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CustomerType.AutoSize = True
        Me.Lbl_CustomerType.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_CustomerType.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_CustomerType.Location = New System.Drawing.Point(3, 134)
        Me.Lbl_CustomerType.Name = "Lbl_CustomerType"
        Me.Lbl_CustomerType.Size = New System.Drawing.Size(40, 20)
        Me.Lbl_CustomerType.TabIndex = 30
        Me.Lbl_CustomerType.Text = "Type"
        Me.Lbl_CustomerType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_Active.Location = New System.Drawing.Point(142, 3)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_Active.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(3, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 20)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Active"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_FaxNo
        '
        Me.Lbl_FaxNo.AutoSize = True
        Me.Lbl_FaxNo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_FaxNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_FaxNo.Location = New System.Drawing.Point(3, 508)
        Me.Lbl_FaxNo.Name = "Lbl_FaxNo"
        Me.Lbl_FaxNo.Size = New System.Drawing.Size(43, 20)
        Me.Lbl_FaxNo.TabIndex = 13008
        Me.Lbl_FaxNo.Text = "Fax #"
        Me.Lbl_FaxNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cellno
        '
        Me.Lbl_Cellno.AutoSize = True
        Me.Lbl_Cellno.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Cellno.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Cellno.Location = New System.Drawing.Point(3, 444)
        Me.Lbl_Cellno.Name = "Lbl_Cellno"
        Me.Lbl_Cellno.Size = New System.Drawing.Size(47, 20)
        Me.Lbl_Cellno.TabIndex = 13007
        Me.Lbl_Cellno.Text = "Cell #"
        Me.Lbl_Cellno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Zone
        '
        Me.Lbl_Zone.AutoSize = True
        Me.Lbl_Zone.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Zone.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Zone.Location = New System.Drawing.Point(3, 572)
        Me.Lbl_Zone.Name = "Lbl_Zone"
        Me.Lbl_Zone.Size = New System.Drawing.Size(43, 20)
        Me.Lbl_Zone.TabIndex = 13006
        Me.Lbl_Zone.Text = "Zone"
        Me.Lbl_Zone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Building
        '
        Me.Lbl_Building.AutoSize = True
        Me.Lbl_Building.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Building.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Building.Location = New System.Drawing.Point(3, 604)
        Me.Lbl_Building.Name = "Lbl_Building"
        Me.Lbl_Building.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_Building.TabIndex = 13007
        Me.Lbl_Building.Text = "Building"
        Me.Lbl_Building.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Building
        '
        Me.SlcMultiCombo_Building.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Building.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Building.Location = New System.Drawing.Point(162, 608)
        Me.SlcMultiCombo_Building.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Building.MyId = ""
        Me.SlcMultiCombo_Building.MyText = ""
        Me.SlcMultiCombo_Building.Name = "SlcMultiCombo_Building"
        Me.SlcMultiCombo_Building.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Building.TabIndex = 18
        '
        'Lbl_LetterHead
        '
        Me.Lbl_LetterHead.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LetterHead.AutoSize = True
        Me.Lbl_LetterHead.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_LetterHead.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(3, 70)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(45, 20)
        Me.Lbl_LetterHead.TabIndex = 13004
        Me.Lbl_LetterHead.Text = "Head"
        Me.Lbl_LetterHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_LetterHead
        '
        Me.Cmb_LetterHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHead.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHead.FormattingEnabled = True
        Me.Cmb_LetterHead.Location = New System.Drawing.Point(142, 67)
        Me.Cmb_LetterHead.Name = "Cmb_LetterHead"
        Me.Cmb_LetterHead.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_LetterHead.TabIndex = 2
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(162, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(88, 27)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(142, 388)
        Me.SlcMultiCombo_Coa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Coa.TabIndex = 11
        '
        'Cmb_Default
        '
        Me.Cmb_Default.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Default.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Default.FormattingEnabled = True
        Me.Cmb_Default.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_Default.Location = New System.Drawing.Point(142, 35)
        Me.Cmb_Default.Name = "Cmb_Default"
        Me.Cmb_Default.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_Default.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(3, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 20)
        Me.Label3.TabIndex = 13001
        Me.Label3.Text = "Is it Default ?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_FaxNo
        '
        Me.Txt_FaxNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FaxNo.Location = New System.Drawing.Point(162, 511)
        Me.Txt_FaxNo.MaxLength = 250
        Me.Txt_FaxNo.Name = "Txt_FaxNo"
        Me.Txt_FaxNo.Size = New System.Drawing.Size(202, 27)
        Me.Txt_FaxNo.TabIndex = 15
        '
        'Txt_PhoneNo
        '
        Me.Txt_PhoneNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PhoneNo.Location = New System.Drawing.Point(162, 479)
        Me.Txt_PhoneNo.MaxLength = 250
        Me.Txt_PhoneNo.Name = "Txt_PhoneNo"
        Me.Txt_PhoneNo.Size = New System.Drawing.Size(202, 27)
        Me.Txt_PhoneNo.TabIndex = 14
        '
        'Txt_Cellno
        '
        Me.Txt_Cellno.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Cellno.Location = New System.Drawing.Point(162, 447)
        Me.Txt_Cellno.MaxLength = 250
        Me.Txt_Cellno.Name = "Txt_Cellno"
        Me.Txt_Cellno.Size = New System.Drawing.Size(202, 27)
        Me.Txt_Cellno.TabIndex = 13
        '
        'Txt_Address
        '
        Me.Txt_Address.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Address.Location = New System.Drawing.Point(162, 291)
        Me.Txt_Address.MaxLength = 250
        Me.Txt_Address.Multiline = True
        Me.Txt_Address.Name = "Txt_Address"
        Me.Txt_Address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Address.Size = New System.Drawing.Size(282, 54)
        Me.Txt_Address.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(3, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 20)
        Me.Label4.TabIndex = 5000
        Me.Label4.Text = "Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(80, 20)
        Me.Lbl_DisplayId.TabIndex = 1001
        Me.Lbl_DisplayId.Text = "Party Code"
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerId
        '
        Me.Txt_CustomerId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_CustomerId.Enabled = False
        Me.Txt_CustomerId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerId.Location = New System.Drawing.Point(893, 106)
        Me.Txt_CustomerId.Name = "Txt_CustomerId"
        Me.Txt_CustomerId.Size = New System.Drawing.Size(45, 13)
        Me.Txt_CustomerId.TabIndex = 5000
        Me.Txt_CustomerId.TabStop = False
        '
        'Grd_PriceList
        '
        Me.Grd_PriceList.AllowUserToAddRows = False
        Me.Grd_PriceList.AllowUserToDeleteRows = False
        Me.Grd_PriceList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PriceList.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PriceList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PriceList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PriceList.Location = New System.Drawing.Point(6, 49)
        Me.Grd_PriceList.MultiSelect = False
        Me.Grd_PriceList.Name = "Grd_PriceList"
        Me.Grd_PriceList.ReadOnly = True
        Me.Grd_PriceList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PriceList.Size = New System.Drawing.Size(1902, 822)
        Me.Grd_PriceList.TabIndex = 17
        '
        'Panel_PriceList
        '
        Me.Panel_PriceList.BackColor = System.Drawing.Color.White
        Me.Panel_PriceList.Controls.Add(Me.Lbl_PartyNameAddressPriceList)
        Me.Panel_PriceList.Controls.Add(Me.Tb_PriceList)
        Me.Panel_PriceList.Controls.Add(Me.Grd_PriceList)
        Me.Panel_PriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_PriceList.Location = New System.Drawing.Point(3, 3)
        Me.Panel_PriceList.Name = "Panel_PriceList"
        Me.Panel_PriceList.Size = New System.Drawing.Size(1913, 874)
        Me.Panel_PriceList.TabIndex = 30
        '
        'Lbl_PartyNameAddressPriceList
        '
        Me.Lbl_PartyNameAddressPriceList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressPriceList.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressPriceList.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressPriceList.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressPriceList.Location = New System.Drawing.Point(8, 3)
        Me.Lbl_PartyNameAddressPriceList.Name = "Lbl_PartyNameAddressPriceList"
        Me.Lbl_PartyNameAddressPriceList.Size = New System.Drawing.Size(1900, 20)
        Me.Lbl_PartyNameAddressPriceList.TabIndex = 5001
        Me.Lbl_PartyNameAddressPriceList.Text = "Lbl_PartyNameAddressPriceList"
        Me.Lbl_PartyNameAddressPriceList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_PriceList
        '
        Me.Tb_PriceList.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_PriceList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_PriceList.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_PriceList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddItemsD, Me.Tb_DeleteItemsD, Me.Tb_EditItemsD})
        Me.Tb_PriceList.Location = New System.Drawing.Point(8, 23)
        Me.Tb_PriceList.Name = "Tb_PriceList"
        Me.Tb_PriceList.Size = New System.Drawing.Size(114, 25)
        Me.Tb_PriceList.TabIndex = 18
        Me.Tb_PriceList.Text = "ToolStrip3"
        '
        'Tb_AddItemsD
        '
        Me.Tb_AddItemsD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_AddItemsD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddItemsD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddItemsD.Image = CType(resources.GetObject("Tb_AddItemsD.Image"), System.Drawing.Image)
        Me.Tb_AddItemsD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddItemsD.Name = "Tb_AddItemsD"
        Me.Tb_AddItemsD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddItemsD.Text = "&Add"
        '
        'Tb_DeleteItemsD
        '
        Me.Tb_DeleteItemsD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_DeleteItemsD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteItemsD.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteItemsD.Image = CType(resources.GetObject("Tb_DeleteItemsD.Image"), System.Drawing.Image)
        Me.Tb_DeleteItemsD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteItemsD.Name = "Tb_DeleteItemsD"
        Me.Tb_DeleteItemsD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteItemsD.Text = "&Delete"
        '
        'Tb_EditItemsD
        '
        Me.Tb_EditItemsD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_EditItemsD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditItemsD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditItemsD.Image = CType(resources.GetObject("Tb_EditItemsD.Image"), System.Drawing.Image)
        Me.Tb_EditItemsD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditItemsD.Name = "Tb_EditItemsD"
        Me.Tb_EditItemsD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditItemsD.Text = "&Edit"
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_Discounts)
        Me.Tab_Main.Controls.Add(Me.Tab_Jobs)
        Me.Tab_Main.Controls.Add(Me.Tab_OtherDetails)
        Me.Tab_Main.Controls.Add(Me.Tab_PriceList)
        Me.Tab_Main.Controls.Add(Me.Tab_mainStatus)
        Me.Tab_Main.Controls.Add(Me.Tab_Subscription)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Controls.Add(Me.Tab_Options)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(5, 135)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1927, 918)
        Me.Tab_Main.TabIndex = 5001
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.FlowLayoutPanel1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1919, 880)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_ShipTo)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_OtherDetail)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_PercentToAdd)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_SubList)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_API)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_ShipmentCharges)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_OB)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_Pics)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1913, 871)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 159.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_1.Controls.Add(Me.Cmb_Gender, 1, 11)
        Me.Tlp_1.Controls.Add(Me.Lbl_Gender, 0, 11)
        Me.Tlp_1.Controls.Add(Me.Dt_DOB, 1, 12)
        Me.Tlp_1.Controls.Add(Me.Lbl_DOB, 0, 12)
        Me.Tlp_1.Controls.Add(Me.Lbl_Age, 0, 10)
        Me.Tlp_1.Controls.Add(Me.Cmb_Salutation, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Salutation, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Relation, 0, 7)
        Me.Tlp_1.Controls.Add(Me.Cmb_Relation, 1, 7)
        Me.Tlp_1.Controls.Add(Me.Txt_SecondName, 1, 8)
        Me.Tlp_1.Controls.Add(Me.Txt_NameUrdu, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Lbl_NameUrdu, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Lbl_Ref, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Txt_Ref, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Txt_ContactPerson, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Lbl_ContactPerson, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Txt_Folio, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Folio, 0, 1)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Zone, 1, 17)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Label4, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_CustomerName, 1, 5)
        Me.Tlp_1.Controls.Add(Me.Lbl_Address, 0, 9)
        Me.Tlp_1.Controls.Add(Me.Txt_Address, 1, 9)
        Me.Tlp_1.Controls.Add(Me.Lbl_Cellno, 0, 13)
        Me.Tlp_1.Controls.Add(Me.Txt_Cellno, 1, 13)
        Me.Tlp_1.Controls.Add(Me.Lbl_PhoneNo, 0, 14)
        Me.Tlp_1.Controls.Add(Me.Txt_PhoneNo, 1, 14)
        Me.Tlp_1.Controls.Add(Me.Lbl_FaxNo, 0, 15)
        Me.Tlp_1.Controls.Add(Me.Txt_FaxNo, 1, 15)
        Me.Tlp_1.Controls.Add(Me.Lbl_Email, 0, 16)
        Me.Tlp_1.Controls.Add(Me.Txt_Email, 1, 16)
        Me.Tlp_1.Controls.Add(Me.Lbl_Zone, 0, 17)
        Me.Tlp_1.Controls.Add(Me.Lbl_Building, 0, 18)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Building, 1, 18)
        Me.Tlp_1.Controls.Add(Me.Lbl_SecondName, 0, 8)
        Me.Tlp_1.Controls.Add(Me.Panel6, 1, 10)
        Me.Tlp_1.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 19
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(449, 636)
        Me.Tlp_1.TabIndex = 0
        '
        'Cmb_Gender
        '
        Me.Cmb_Gender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
