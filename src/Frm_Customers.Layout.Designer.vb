Partial Class Frm_Customers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Customers))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.Grd_Customer = New System.Windows.Forms.DataGridView()
        Me.Panel_PriceList = New System.Windows.Forms.Panel()
        Me.Lbl_PartyNameAddressPriceList = New System.Windows.Forms.Label()
        Me.Tb_OpenBal = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddItemsD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteItemsD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditItemsD = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.Tlp_2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_PrintHeader = New System.Windows.Forms.ComboBox()
        Me.Lbl_PrintHeader = New System.Windows.Forms.Label()
        Me.Txt_CreditLimit = New System.Windows.Forms.TextBox()
        Me.Lbl_CreditLimit = New System.Windows.Forms.Label()
        Me.Lbl_LicienceExpiry = New System.Windows.Forms.Label()
        Me.Dt_LicienceExpiry = New System.Windows.Forms.DateTimePicker()
        Me.Txt_LicienceNumber = New System.Windows.Forms.TextBox()
        Me.Lbl_LicienceNumber = New System.Windows.Forms.Label()
        Me.Txt_NTN = New System.Windows.Forms.TextBox()
        Me.Lbl_NTN = New System.Windows.Forms.Label()
        Me.Lbl_STN = New System.Windows.Forms.Label()
        Me.Txt_STN = New System.Windows.Forms.TextBox()
        Me.Lbl_ShowPrevBalInTrans = New System.Windows.Forms.Label()
        Me.Cmb_ShowPrevBalInTrans = New System.Windows.Forms.ComboBox()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Address2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Address2 = New System.Windows.Forms.Label()
        Me.Txt_ContactPerson = New System.Windows.Forms.TextBox()
        Me.Lbl_ContactPerson = New System.Windows.Forms.Label()
        Me.Txt_Folio = New System.Windows.Forms.TextBox()
        Me.Lbl_Folio = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Zone = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Building = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Address1 = New System.Windows.Forms.Label()
        Me.Lbl_Building = New System.Windows.Forms.Label()
        Me.Txt_Address1 = New System.Windows.Forms.TextBox()
        Me.Lbl_PhoneNo = New System.Windows.Forms.Label()
        Me.Lbl_Email = New System.Windows.Forms.Label()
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
        Me.Panel_SubscriptionFind = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cmb_SubscriptionExpiredFind = New System.Windows.Forms.ComboBox()
        Me.Cmb_SubscriptionFind = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_ActiveFind = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_ShowSubscriptionChecks = New System.Windows.Forms.Panel()
        Me.Chk_ShowSubscription = New System.Windows.Forms.CheckBox()
        Me.Chk_LastReceiptId = New System.Windows.Forms.CheckBox()
        Me.Chk_ShowEndingDate = New System.Windows.Forms.CheckBox()
        Me.Chk_LastReceiptDate = New System.Windows.Forms.CheckBox()
        Me.Chk_SubscriptionId = New System.Windows.Forms.CheckBox()
        Me.Lbl_LetterHeadFind = New System.Windows.Forms.Label()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.Panel_SMS = New System.Windows.Forms.Panel()
        Me.Txt_SMS = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Tb_PanelFind = New System.Windows.Forms.ToolStrip()
        Me.Tb_SmsCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SmsOk = New System.Windows.Forms.ToolStripButton()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_TvwSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_TvwSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionRenewSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSMS = New System.Windows.Forms.ToolStripButton()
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
        Me.SlcMultiCombo_ZoneFind = New slcMultiCombo.slcMultiCombo()
        Me.Chk_ZoneFind = New System.Windows.Forms.CheckBox()
        Me.Lbl_ZoneFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BuildingFind = New slcMultiCombo.slcMultiCombo()
        Me.Chk_BuildingFind = New System.Windows.Forms.CheckBox()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Txt_AddressFind = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_Name = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_PhoneNoFind = New System.Windows.Forms.TextBox()
        Me.Lbl_PhoneNoFind = New System.Windows.Forms.Label()
        Me.Txt_cellNoFind = New System.Windows.Forms.TextBox()
        Me.Lbl_cellNoFind = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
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
        Me.Tb_ActionPrintBillsSelected = New System.Windows.Forms.ToolStripButton()
        CType(Me.Grd_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_PriceList.SuspendLayout()
        Me.Tb_OpenBal.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.Tlp_2.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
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
        Me.Panel_SubscriptionFind.SuspendLayout()
        Me.Panel_ShowSubscriptionChecks.SuspendLayout()
        Me.Panel_SMS.SuspendLayout()
        Me.Tb_PanelFind.SuspendLayout()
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
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label25.Location = New System.Drawing.Point(3, 256)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 20)
        Me.Label25.TabIndex = 158
        Me.Label25.Text = "Ledger A/c."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Email
        '
        Me.Txt_Email.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Email.Location = New System.Drawing.Point(192, 411)
        Me.Txt_Email.Name = "Txt_Email"
        Me.Txt_Email.Size = New System.Drawing.Size(202, 27)
        Me.Txt_Email.TabIndex = 11
        '
        'Txt_CustomerName
        '
        Me.Txt_CustomerName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerName.Location = New System.Drawing.Point(192, 99)
        Me.Txt_CustomerName.MaxLength = 250
        Me.Txt_CustomerName.Name = "Txt_CustomerName"
        Me.Txt_CustomerName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_CustomerName.TabIndex = 3
        '
        'Lbl_Address
        '
        Me.Lbl_Address.AutoSize = True
        Me.Lbl_Address.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Address.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Address.Location = New System.Drawing.Point(3, 128)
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
        Me.Cmb_CustomerType.Location = New System.Drawing.Point(142, 99)
        Me.Cmb_CustomerType.Name = "Cmb_CustomerType"
        Me.Cmb_CustomerType.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_CustomerType.TabIndex = 3
        '
        'Lbl_CustomerType
        '
        Me.Lbl_CustomerType.AutoSize = True
        Me.Lbl_CustomerType.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_CustomerType.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_CustomerType.Location = New System.Drawing.Point(3, 96)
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
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(3, 0)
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
        Me.Lbl_FaxNo.Location = New System.Drawing.Point(3, 376)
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
        Me.Lbl_Cellno.Location = New System.Drawing.Point(3, 312)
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
        Me.Lbl_Zone.Location = New System.Drawing.Point(3, 440)
        Me.Lbl_Zone.Name = "Lbl_Zone"
        Me.Lbl_Zone.Size = New System.Drawing.Size(43, 20)
        Me.Lbl_Zone.TabIndex = 13006
        Me.Lbl_Zone.Text = "Zone"
        Me.Lbl_Zone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(3, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 20)
        Me.Label5.TabIndex = 13004
        Me.Label5.Text = "Head"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Txt_DisplayId.Location = New System.Drawing.Point(192, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(88, 27)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Enabled = False
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(142, 260)
        Me.SlcMultiCombo_Coa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Coa.TabIndex = 8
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
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(3, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 20)
        Me.Label3.TabIndex = 13001
        Me.Label3.Text = "Is it Default ?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_FaxNo
        '
        Me.Txt_FaxNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FaxNo.Location = New System.Drawing.Point(192, 379)
        Me.Txt_FaxNo.MaxLength = 250
        Me.Txt_FaxNo.Name = "Txt_FaxNo"
        Me.Txt_FaxNo.Size = New System.Drawing.Size(202, 27)
        Me.Txt_FaxNo.TabIndex = 10
        '
        'Txt_PhoneNo
        '
        Me.Txt_PhoneNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PhoneNo.Location = New System.Drawing.Point(192, 347)
        Me.Txt_PhoneNo.MaxLength = 250
        Me.Txt_PhoneNo.Name = "Txt_PhoneNo"
        Me.Txt_PhoneNo.Size = New System.Drawing.Size(202, 27)
        Me.Txt_PhoneNo.TabIndex = 9
        '
        'Txt_Cellno
        '
        Me.Txt_Cellno.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Cellno.Location = New System.Drawing.Point(192, 315)
        Me.Txt_Cellno.MaxLength = 250
        Me.Txt_Cellno.Name = "Txt_Cellno"
        Me.Txt_Cellno.Size = New System.Drawing.Size(202, 27)
        Me.Txt_Cellno.TabIndex = 8
        '
        'Txt_Address
        '
        Me.Txt_Address.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Address.Location = New System.Drawing.Point(192, 131)
        Me.Txt_Address.MaxLength = 250
        Me.Txt_Address.Multiline = True
        Me.Txt_Address.Name = "Txt_Address"
        Me.Txt_Address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Address.Size = New System.Drawing.Size(282, 54)
        Me.Txt_Address.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(3, 96)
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
        'Grd_Customer
        '
        Me.Grd_Customer.AllowUserToAddRows = False
        Me.Grd_Customer.AllowUserToDeleteRows = False
        Me.Grd_Customer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Customer.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Customer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Customer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Customer.Location = New System.Drawing.Point(6, 49)
        Me.Grd_Customer.MultiSelect = False
        Me.Grd_Customer.Name = "Grd_Customer"
        Me.Grd_Customer.ReadOnly = True
        Me.Grd_Customer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Customer.Size = New System.Drawing.Size(1280, 511)
        Me.Grd_Customer.TabIndex = 17
        '
        'Panel_PriceList
        '
        Me.Panel_PriceList.BackColor = System.Drawing.Color.White
        Me.Panel_PriceList.Controls.Add(Me.Lbl_PartyNameAddressPriceList)
        Me.Panel_PriceList.Controls.Add(Me.Tb_OpenBal)
        Me.Panel_PriceList.Controls.Add(Me.Grd_Customer)
        Me.Panel_PriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_PriceList.Location = New System.Drawing.Point(3, 3)
        Me.Panel_PriceList.Name = "Panel_PriceList"
        Me.Panel_PriceList.Size = New System.Drawing.Size(1291, 563)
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
        Me.Lbl_PartyNameAddressPriceList.Size = New System.Drawing.Size(1278, 20)
        Me.Lbl_PartyNameAddressPriceList.TabIndex = 5001
        Me.Lbl_PartyNameAddressPriceList.Text = "Lbl_PartyNameAddressPriceList"
        Me.Lbl_PartyNameAddressPriceList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_OpenBal
        '
        Me.Tb_OpenBal.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_OpenBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_OpenBal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_OpenBal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddItemsD, Me.Tb_DeleteItemsD, Me.Tb_EditItemsD})
        Me.Tb_OpenBal.Location = New System.Drawing.Point(8, 23)
        Me.Tb_OpenBal.Name = "Tb_OpenBal"
        Me.Tb_OpenBal.Size = New System.Drawing.Size(114, 25)
        Me.Tb_OpenBal.TabIndex = 18
        Me.Tb_OpenBal.Text = "ToolStrip3"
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
        Me.Tab_Main.Size = New System.Drawing.Size(1305, 607)
        Me.Tab_Main.TabIndex = 5001
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_2)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'Tlp_2
        '
        Me.Tlp_2.AutoSize = True
        Me.Tlp_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_2.BackColor = System.Drawing.Color.White
        Me.Tlp_2.ColumnCount = 2
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 286.0!))
        Me.Tlp_2.Controls.Add(Me.Cmb_PrintHeader, 1, 11)
        Me.Tlp_2.Controls.Add(Me.Lbl_PrintHeader, 0, 11)
        Me.Tlp_2.Controls.Add(Me.Txt_CreditLimit, 1, 9)
        Me.Tlp_2.Controls.Add(Me.Lbl_CreditLimit, 0, 9)
        Me.Tlp_2.Controls.Add(Me.Lbl_LicienceExpiry, 0, 7)
        Me.Tlp_2.Controls.Add(Me.Dt_LicienceExpiry, 1, 7)
        Me.Tlp_2.Controls.Add(Me.Txt_LicienceNumber, 1, 6)
        Me.Tlp_2.Controls.Add(Me.Lbl_LicienceNumber, 0, 6)
        Me.Tlp_2.Controls.Add(Me.Txt_NTN, 1, 4)
        Me.Tlp_2.Controls.Add(Me.Lbl_NTN, 0, 4)
        Me.Tlp_2.Controls.Add(Me.Label19, 0, 0)
        Me.Tlp_2.Controls.Add(Me.Cmb_Active, 1, 0)
        Me.Tlp_2.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp_2.Controls.Add(Me.Cmb_Default, 1, 1)
        Me.Tlp_2.Controls.Add(Me.Label5, 0, 2)
        Me.Tlp_2.Controls.Add(Me.Cmb_LetterHead, 1, 2)
        Me.Tlp_2.Controls.Add(Me.Label25, 0, 8)
        Me.Tlp_2.Controls.Add(Me.SlcMultiCombo_Coa, 1, 8)
        Me.Tlp_2.Controls.Add(Me.Lbl_CustomerType, 0, 3)
        Me.Tlp_2.Controls.Add(Me.Cmb_CustomerType, 1, 3)
        Me.Tlp_2.Controls.Add(Me.Lbl_STN, 0, 5)
        Me.Tlp_2.Controls.Add(Me.Txt_STN, 1, 5)
        Me.Tlp_2.Controls.Add(Me.Lbl_ShowPrevBalInTrans, 0, 10)
        Me.Tlp_2.Controls.Add(Me.Cmb_ShowPrevBalInTrans, 1, 10)
        Me.Tlp_2.Location = New System.Drawing.Point(488, 6)
        Me.Tlp_2.Name = "Tlp_2"
        Me.Tlp_2.RowCount = 12
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.Size = New System.Drawing.Size(425, 384)
        Me.Tlp_2.TabIndex = 1
        '
        'Cmb_PrintHeader
        '
        Me.Cmb_PrintHeader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PrintHeader.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_PrintHeader.FormattingEnabled = True
        Me.Cmb_PrintHeader.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_PrintHeader.Location = New System.Drawing.Point(142, 355)
        Me.Cmb_PrintHeader.Name = "Cmb_PrintHeader"
        Me.Cmb_PrintHeader.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_PrintHeader.TabIndex = 11
        '
        'Lbl_PrintHeader
        '
        Me.Lbl_PrintHeader.AutoSize = True
        Me.Lbl_PrintHeader.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PrintHeader.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_PrintHeader.Location = New System.Drawing.Point(3, 352)
        Me.Lbl_PrintHeader.Name = "Lbl_PrintHeader"
        Me.Lbl_PrintHeader.Size = New System.Drawing.Size(92, 20)
        Me.Lbl_PrintHeader.TabIndex = 13063
        Me.Lbl_PrintHeader.Text = "Print Header"
        Me.Lbl_PrintHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CreditLimit
        '
        Me.Txt_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CreditLimit.Location = New System.Drawing.Point(142, 291)
        Me.Txt_CreditLimit.MaxLength = 30
        Me.Txt_CreditLimit.Name = "Txt_CreditLimit"
        Me.Txt_CreditLimit.Size = New System.Drawing.Size(202, 27)
        Me.Txt_CreditLimit.TabIndex = 9
        Me.Txt_CreditLimit.Text = "0"
        Me.Txt_CreditLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_CreditLimit
        '
        Me.Lbl_CreditLimit.AutoSize = True
        Me.Lbl_CreditLimit.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_CreditLimit.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_CreditLimit.Location = New System.Drawing.Point(3, 288)
        Me.Lbl_CreditLimit.Name = "Lbl_CreditLimit"
        Me.Lbl_CreditLimit.Size = New System.Drawing.Size(86, 20)
        Me.Lbl_CreditLimit.TabIndex = 159
        Me.Lbl_CreditLimit.Text = "Credit Limit"
        Me.Lbl_CreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LicienceExpiry
        '
        Me.Lbl_LicienceExpiry.AutoSize = True
        Me.Lbl_LicienceExpiry.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_LicienceExpiry.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_LicienceExpiry.Location = New System.Drawing.Point(3, 224)
        Me.Lbl_LicienceExpiry.Name = "Lbl_LicienceExpiry"
        Me.Lbl_LicienceExpiry.Size = New System.Drawing.Size(106, 20)
        Me.Lbl_LicienceExpiry.TabIndex = 13005
        Me.Lbl_LicienceExpiry.Text = "Licience Expiry"
        Me.Lbl_LicienceExpiry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_LicienceExpiry
        '
        Me.Dt_LicienceExpiry.CustomFormat = "MMM dd, yyyy"
        Me.Dt_LicienceExpiry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_LicienceExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_LicienceExpiry.Location = New System.Drawing.Point(142, 227)
        Me.Dt_LicienceExpiry.Name = "Dt_LicienceExpiry"
        Me.Dt_LicienceExpiry.Size = New System.Drawing.Size(129, 25)
        Me.Dt_LicienceExpiry.TabIndex = 7
        Me.Dt_LicienceExpiry.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Txt_LicienceNumber
        '
        Me.Txt_LicienceNumber.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LicienceNumber.Location = New System.Drawing.Point(142, 195)
        Me.Txt_LicienceNumber.MaxLength = 30
        Me.Txt_LicienceNumber.Name = "Txt_LicienceNumber"
        Me.Txt_LicienceNumber.Size = New System.Drawing.Size(202, 27)
        Me.Txt_LicienceNumber.TabIndex = 6
        '
        'Lbl_LicienceNumber
        '
        Me.Lbl_LicienceNumber.AutoSize = True
        Me.Lbl_LicienceNumber.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_LicienceNumber.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_LicienceNumber.Location = New System.Drawing.Point(3, 192)
        Me.Lbl_LicienceNumber.Name = "Lbl_LicienceNumber"
        Me.Lbl_LicienceNumber.Size = New System.Drawing.Size(75, 20)
        Me.Lbl_LicienceNumber.TabIndex = 32
        Me.Lbl_LicienceNumber.Text = "Licience #"
        Me.Lbl_LicienceNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NTN
        '
        Me.Txt_NTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NTN.Location = New System.Drawing.Point(142, 131)
        Me.Txt_NTN.MaxLength = 20
        Me.Txt_NTN.Name = "Txt_NTN"
        Me.Txt_NTN.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NTN.TabIndex = 4
        '
        'Lbl_NTN
        '
        Me.Lbl_NTN.AutoSize = True
        Me.Lbl_NTN.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NTN.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_NTN.Location = New System.Drawing.Point(3, 128)
        Me.Lbl_NTN.Name = "Lbl_NTN"
        Me.Lbl_NTN.Size = New System.Drawing.Size(39, 20)
        Me.Lbl_NTN.TabIndex = 32
        Me.Lbl_NTN.Text = "NTN"
        Me.Lbl_NTN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_STN
        '
        Me.Lbl_STN.AutoSize = True
        Me.Lbl_STN.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_STN.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_STN.Location = New System.Drawing.Point(3, 160)
        Me.Lbl_STN.Name = "Lbl_STN"
        Me.Lbl_STN.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_STN.TabIndex = 31
        Me.Lbl_STN.Text = "STN"
        Me.Lbl_STN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_STN
        '
        Me.Txt_STN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_STN.Location = New System.Drawing.Point(142, 163)
        Me.Txt_STN.MaxLength = 30
        Me.Txt_STN.Name = "Txt_STN"
        Me.Txt_STN.Size = New System.Drawing.Size(202, 27)
        Me.Txt_STN.TabIndex = 5
        '
        'Lbl_ShowPrevBalInTrans
        '
        Me.Lbl_ShowPrevBalInTrans.AutoSize = True
        Me.Lbl_ShowPrevBalInTrans.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ShowPrevBalInTrans.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ShowPrevBalInTrans.Location = New System.Drawing.Point(3, 320)
        Me.Lbl_ShowPrevBalInTrans.Name = "Lbl_ShowPrevBalInTrans"
        Me.Lbl_ShowPrevBalInTrans.Size = New System.Drawing.Size(118, 20)
        Me.Lbl_ShowPrevBalInTrans.TabIndex = 159
        Me.Lbl_ShowPrevBalInTrans.Text = "Prev.Bal in Trans."
        Me.Lbl_ShowPrevBalInTrans.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_ShowPrevBalInTrans
        '
        Me.Cmb_ShowPrevBalInTrans.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ShowPrevBalInTrans.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ShowPrevBalInTrans.FormattingEnabled = True
        Me.Cmb_ShowPrevBalInTrans.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_ShowPrevBalInTrans.Location = New System.Drawing.Point(142, 323)
        Me.Cmb_ShowPrevBalInTrans.Name = "Cmb_ShowPrevBalInTrans"
        Me.Cmb_ShowPrevBalInTrans.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_ShowPrevBalInTrans.TabIndex = 10
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_1.Controls.Add(Me.Txt_Address2, 1, 7)
        Me.Tlp_1.Controls.Add(Me.Lbl_Address2, 0, 7)
        Me.Tlp_1.Controls.Add(Me.Txt_ContactPerson, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_ContactPerson, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Txt_Folio, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Folio, 0, 1)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Zone, 1, 12)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Building, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Label4, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Txt_CustomerName, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Address, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Txt_Address, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Lbl_Address1, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Lbl_Building, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Txt_Address1, 1, 5)
        Me.Tlp_1.Controls.Add(Me.Lbl_Cellno, 0, 8)
        Me.Tlp_1.Controls.Add(Me.Txt_Cellno, 1, 8)
        Me.Tlp_1.Controls.Add(Me.Lbl_PhoneNo, 0, 9)
        Me.Tlp_1.Controls.Add(Me.Txt_PhoneNo, 1, 9)
        Me.Tlp_1.Controls.Add(Me.Lbl_FaxNo, 0, 10)
        Me.Tlp_1.Controls.Add(Me.Txt_FaxNo, 1, 10)
        Me.Tlp_1.Controls.Add(Me.Lbl_Email, 0, 11)
        Me.Tlp_1.Controls.Add(Me.Txt_Email, 1, 11)
        Me.Tlp_1.Controls.Add(Me.Lbl_Zone, 0, 12)
        Me.Tlp_1.Location = New System.Drawing.Point(3, 6)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 13
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(479, 472)
        Me.Tlp_1.TabIndex = 0
        '
        'Txt_Address2
        '
        Me.Txt_Address2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Address2.Location = New System.Drawing.Point(192, 255)
        Me.Txt_Address2.Multiline = True
        Me.Txt_Address2.Name = "Txt_Address2"
        Me.Txt_Address2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Address2.Size = New System.Drawing.Size(282, 54)
        Me.Txt_Address2.TabIndex = 7
        '
        'Lbl_Address2
        '
        Me.Lbl_Address2.AutoSize = True
        Me.Lbl_Address2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Address2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Address2.Location = New System.Drawing.Point(3, 252)
        Me.Lbl_Address2.Name = "Lbl_Address2"
        Me.Lbl_Address2.Size = New System.Drawing.Size(101, 20)
        Me.Lbl_Address2.TabIndex = 33
        Me.Lbl_Address2.Text = "Full Address 2"
        Me.Lbl_Address2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ContactPerson
        '
        Me.Txt_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ContactPerson.Location = New System.Drawing.Point(192, 67)
        Me.Txt_ContactPerson.MaxLength = 250
        Me.Txt_ContactPerson.Name = "Txt_ContactPerson"
        Me.Txt_ContactPerson.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ContactPerson.TabIndex = 2
        '
        'Lbl_ContactPerson
        '
        Me.Lbl_ContactPerson.AutoSize = True
        Me.Lbl_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ContactPerson.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ContactPerson.Location = New System.Drawing.Point(3, 64)
        Me.Lbl_ContactPerson.Name = "Lbl_ContactPerson"
        Me.Lbl_ContactPerson.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_ContactPerson.TabIndex = 5001
        Me.Lbl_ContactPerson.Text = "Contact Person"
        Me.Lbl_ContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Folio
        '
        Me.Txt_Folio.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Folio.Location = New System.Drawing.Point(192, 35)
        Me.Txt_Folio.Name = "Txt_Folio"
        Me.Txt_Folio.Size = New System.Drawing.Size(282, 27)
        Me.Txt_Folio.TabIndex = 1
        '
        'Lbl_Folio
        '
        Me.Lbl_Folio.AutoSize = True
        Me.Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Folio.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Folio.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Size = New System.Drawing.Size(42, 20)
        Me.Lbl_Folio.TabIndex = 13013
        Me.Lbl_Folio.Text = "Folio"
        Me.Lbl_Folio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Zone
        '
        Me.SlcMultiCombo_Zone.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Zone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Zone.Location = New System.Drawing.Point(192, 444)
        Me.SlcMultiCombo_Zone.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Zone.MyId = ""
        Me.SlcMultiCombo_Zone.MyText = ""
        Me.SlcMultiCombo_Zone.Name = "SlcMultiCombo_Zone"
        Me.SlcMultiCombo_Zone.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Zone.TabIndex = 12
        '
        'SlcMultiCombo_Building
        '
        Me.SlcMultiCombo_Building.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Building.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Building.Location = New System.Drawing.Point(192, 224)
        Me.SlcMultiCombo_Building.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Building.MyId = ""
        Me.SlcMultiCombo_Building.MyText = ""
        Me.SlcMultiCombo_Building.Name = "SlcMultiCombo_Building"
        Me.SlcMultiCombo_Building.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Building.TabIndex = 6
        '
        'Lbl_Address1
        '
        Me.Lbl_Address1.AutoSize = True
        Me.Lbl_Address1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Address1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Address1.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_Address1.Name = "Lbl_Address1"
        Me.Lbl_Address1.Size = New System.Drawing.Size(180, 20)
        Me.Lbl_Address1.TabIndex = 13011
        Me.Lbl_Address1.Text = "Flat / Bunglow / Shop No."
        Me.Lbl_Address1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Building
        '
        Me.Lbl_Building.AutoSize = True
        Me.Lbl_Building.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Building.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Building.Location = New System.Drawing.Point(3, 220)
        Me.Lbl_Building.Name = "Lbl_Building"
        Me.Lbl_Building.Size = New System.Drawing.Size(142, 20)
        Me.Lbl_Building.TabIndex = 13012
        Me.Lbl_Building.Text = "Appartment / Street"
        Me.Lbl_Building.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Address1
        '
        Me.Txt_Address1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Address1.Location = New System.Drawing.Point(192, 191)
        Me.Txt_Address1.Name = "Txt_Address1"
        Me.Txt_Address1.Size = New System.Drawing.Size(281, 27)
        Me.Txt_Address1.TabIndex = 5
        '
        'Lbl_PhoneNo
        '
        Me.Lbl_PhoneNo.AutoSize = True
        Me.Lbl_PhoneNo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PhoneNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_PhoneNo.Location = New System.Drawing.Point(3, 344)
        Me.Lbl_PhoneNo.Name = "Lbl_PhoneNo"
        Me.Lbl_PhoneNo.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_PhoneNo.TabIndex = 13009
        Me.Lbl_PhoneNo.Text = "Phone #"
        Me.Lbl_PhoneNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Email
        '
        Me.Lbl_Email.AutoSize = True
        Me.Lbl_Email.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Email.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Email.Location = New System.Drawing.Point(3, 408)
        Me.Lbl_Email.Name = "Lbl_Email"
        Me.Lbl_Email.Size = New System.Drawing.Size(46, 20)
        Me.Lbl_Email.TabIndex = 13010
        Me.Lbl_Email.Text = "Email"
        Me.Lbl_Email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_OtherDetails
        '
        Me.Tab_OtherDetails.BackColor = System.Drawing.Color.White
        Me.Tab_OtherDetails.Controls.Add(Me.Lbl_Nominee)
        Me.Tab_OtherDetails.Controls.Add(Me.Tlp_Nominee)
        Me.Tab_OtherDetails.Controls.Add(Me.Lbl_PartyNameAddressOtherDetails)
        Me.Tab_OtherDetails.Controls.Add(Me.Tb_FamilyMembers)
        Me.Tab_OtherDetails.Controls.Add(Me.Grd_FamilyMembers)
        Me.Tab_OtherDetails.Controls.Add(Me.Lbl_FamilyMembers)
        Me.Tab_OtherDetails.Location = New System.Drawing.Point(4, 34)
        Me.Tab_OtherDetails.Name = "Tab_OtherDetails"
        Me.Tab_OtherDetails.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_OtherDetails.TabIndex = 7
        Me.Tab_OtherDetails.Text = "Other Details"
        Me.Tab_OtherDetails.UseVisualStyleBackColor = True
        '
        'Lbl_Nominee
        '
        Me.Lbl_Nominee.BackColor = System.Drawing.Color.Gold
        Me.Lbl_Nominee.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Nominee.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Nominee.Location = New System.Drawing.Point(312, 32)
        Me.Lbl_Nominee.Name = "Lbl_Nominee"
        Me.Lbl_Nominee.Size = New System.Drawing.Size(477, 22)
        Me.Lbl_Nominee.TabIndex = 5007
        Me.Lbl_Nominee.Text = "Nominee Details"
        Me.Lbl_Nominee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_Nominee
        '
        Me.Tlp_Nominee.AutoSize = True
        Me.Tlp_Nominee.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Nominee.BackColor = System.Drawing.Color.White
        Me.Tlp_Nominee.ColumnCount = 2
        Me.Tlp_Nominee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.Tlp_Nominee.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeName, 1, 0)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeName, 0, 0)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeCNIC, 0, 1)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeCNIC, 1, 1)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeContactRes, 0, 2)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeContactRes, 1, 2)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeContactOff, 1, 3)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeCell, 1, 4)
        Me.Tlp_Nominee.Controls.Add(Me.Txt_NomineeEmail, 1, 5)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeContactOff, 0, 3)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeCell, 0, 4)
        Me.Tlp_Nominee.Controls.Add(Me.Lbl_NomineeEmail, 0, 5)
        Me.Tlp_Nominee.Location = New System.Drawing.Point(311, 61)
        Me.Tlp_Nominee.Name = "Tlp_Nominee"
        Me.Tlp_Nominee.RowCount = 6
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Nominee.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Nominee.Size = New System.Drawing.Size(479, 192)
        Me.Tlp_Nominee.TabIndex = 5006
        '
        'Txt_NomineeName
        '
        Me.Txt_NomineeName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeName.Location = New System.Drawing.Point(192, 3)
        Me.Txt_NomineeName.Name = "Txt_NomineeName"
        Me.Txt_NomineeName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_NomineeName.TabIndex = 0
        '
        'Lbl_NomineeName
        '
        Me.Lbl_NomineeName.AutoSize = True
        Me.Lbl_NomineeName.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeName.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NomineeName.Name = "Lbl_NomineeName"
        Me.Lbl_NomineeName.Size = New System.Drawing.Size(49, 20)
        Me.Lbl_NomineeName.TabIndex = 5001
        Me.Lbl_NomineeName.Text = "Name"
        Me.Lbl_NomineeName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NomineeCNIC
        '
        Me.Lbl_NomineeCNIC.AutoSize = True
        Me.Lbl_NomineeCNIC.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeCNIC.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeCNIC.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_NomineeCNIC.Name = "Lbl_NomineeCNIC"
        Me.Lbl_NomineeCNIC.Size = New System.Drawing.Size(55, 20)
        Me.Lbl_NomineeCNIC.TabIndex = 5000
        Me.Lbl_NomineeCNIC.Text = "CNIC #"
        Me.Lbl_NomineeCNIC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NomineeCNIC
        '
        Me.Txt_NomineeCNIC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeCNIC.Location = New System.Drawing.Point(192, 35)
        Me.Txt_NomineeCNIC.Name = "Txt_NomineeCNIC"
        Me.Txt_NomineeCNIC.Size = New System.Drawing.Size(282, 27)
        Me.Txt_NomineeCNIC.TabIndex = 0
        '
        'Lbl_NomineeContactRes
        '
        Me.Lbl_NomineeContactRes.AutoSize = True
        Me.Lbl_NomineeContactRes.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeContactRes.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeContactRes.Location = New System.Drawing.Point(3, 64)
        Me.Lbl_NomineeContactRes.Name = "Lbl_NomineeContactRes"
        Me.Lbl_NomineeContactRes.Size = New System.Drawing.Size(160, 20)
        Me.Lbl_NomineeContactRes.TabIndex = 13011
        Me.Lbl_NomineeContactRes.Text = "Contact # (Residential)"
        Me.Lbl_NomineeContactRes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NomineeContactRes
        '
        Me.Txt_NomineeContactRes.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeContactRes.Location = New System.Drawing.Point(192, 67)
        Me.Txt_NomineeContactRes.Name = "Txt_NomineeContactRes"
        Me.Txt_NomineeContactRes.Size = New System.Drawing.Size(281, 27)
        Me.Txt_NomineeContactRes.TabIndex = 2
        '
        'Txt_NomineeContactOff
        '
        Me.Txt_NomineeContactOff.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeContactOff.Location = New System.Drawing.Point(192, 99)
        Me.Txt_NomineeContactOff.MaxLength = 11
        Me.Txt_NomineeContactOff.Name = "Txt_NomineeContactOff"
        Me.Txt_NomineeContactOff.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NomineeContactOff.TabIndex = 4
        '
        'Txt_NomineeCell
        '
        Me.Txt_NomineeCell.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeCell.Location = New System.Drawing.Point(192, 131)
        Me.Txt_NomineeCell.MaxLength = 15
        Me.Txt_NomineeCell.Name = "Txt_NomineeCell"
        Me.Txt_NomineeCell.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NomineeCell.TabIndex = 5
        '
        'Txt_NomineeEmail
        '
        Me.Txt_NomineeEmail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NomineeEmail.Location = New System.Drawing.Point(192, 163)
        Me.Txt_NomineeEmail.MaxLength = 250
        Me.Txt_NomineeEmail.Name = "Txt_NomineeEmail"
        Me.Txt_NomineeEmail.Size = New System.Drawing.Size(202, 27)
        Me.Txt_NomineeEmail.TabIndex = 6
        '
        'Lbl_NomineeContactOff
        '
        Me.Lbl_NomineeContactOff.AutoSize = True
        Me.Lbl_NomineeContactOff.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeContactOff.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeContactOff.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_NomineeContactOff.Name = "Lbl_NomineeContactOff"
        Me.Lbl_NomineeContactOff.Size = New System.Drawing.Size(127, 20)
        Me.Lbl_NomineeContactOff.TabIndex = 13008
        Me.Lbl_NomineeContactOff.Text = "Contact # (Office)"
        Me.Lbl_NomineeContactOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NomineeCell
        '
        Me.Lbl_NomineeCell.AutoSize = True
        Me.Lbl_NomineeCell.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeCell.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeCell.Location = New System.Drawing.Point(3, 128)
        Me.Lbl_NomineeCell.Name = "Lbl_NomineeCell"
        Me.Lbl_NomineeCell.Size = New System.Drawing.Size(69, 20)
        Me.Lbl_NomineeCell.TabIndex = 13007
        Me.Lbl_NomineeCell.Text = "Mobile #"
        Me.Lbl_NomineeCell.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_NomineeEmail
        '
        Me.Lbl_NomineeEmail.AutoSize = True
        Me.Lbl_NomineeEmail.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_NomineeEmail.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_NomineeEmail.Location = New System.Drawing.Point(3, 160)
        Me.Lbl_NomineeEmail.Name = "Lbl_NomineeEmail"
        Me.Lbl_NomineeEmail.Size = New System.Drawing.Size(46, 20)
        Me.Lbl_NomineeEmail.TabIndex = 13010
        Me.Lbl_NomineeEmail.Text = "Email"
        Me.Lbl_NomineeEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_PartyNameAddressOtherDetails
        '
        Me.Lbl_PartyNameAddressOtherDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressOtherDetails.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressOtherDetails.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressOtherDetails.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressOtherDetails.Location = New System.Drawing.Point(10, 6)
        Me.Lbl_PartyNameAddressOtherDetails.Name = "Lbl_PartyNameAddressOtherDetails"
        Me.Lbl_PartyNameAddressOtherDetails.Size = New System.Drawing.Size(901, 20)
        Me.Lbl_PartyNameAddressOtherDetails.TabIndex = 5004
        Me.Lbl_PartyNameAddressOtherDetails.Text = "Lbl_PartyNameAddressOtherDetails"
        Me.Lbl_PartyNameAddressOtherDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_FamilyMembers
        '
        Me.Tb_FamilyMembers.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_FamilyMembers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_FamilyMembers.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_FamilyMembers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_FamilyMembersAdd, Me.Tb_FamilyMembersDelete, Me.Tb_FamilyMembersEdit})
        Me.Tb_FamilyMembers.Location = New System.Drawing.Point(194, 31)
        Me.Tb_FamilyMembers.Name = "Tb_FamilyMembers"
        Me.Tb_FamilyMembers.Size = New System.Drawing.Size(114, 25)
        Me.Tb_FamilyMembers.TabIndex = 5003
        Me.Tb_FamilyMembers.Text = "ToolStrip3"
        '
        'Tb_FamilyMembersAdd
        '
        Me.Tb_FamilyMembersAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_FamilyMembersAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FamilyMembersAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_FamilyMembersAdd.Image = CType(resources.GetObject("Tb_FamilyMembersAdd.Image"), System.Drawing.Image)
        Me.Tb_FamilyMembersAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FamilyMembersAdd.Name = "Tb_FamilyMembersAdd"
        Me.Tb_FamilyMembersAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_FamilyMembersAdd.Text = "&Add"
        '
        'Tb_FamilyMembersDelete
        '
        Me.Tb_FamilyMembersDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_FamilyMembersDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FamilyMembersDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_FamilyMembersDelete.Image = CType(resources.GetObject("Tb_FamilyMembersDelete.Image"), System.Drawing.Image)
        Me.Tb_FamilyMembersDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FamilyMembersDelete.Name = "Tb_FamilyMembersDelete"
        Me.Tb_FamilyMembersDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_FamilyMembersDelete.Text = "&Delete"
        '
        'Tb_FamilyMembersEdit
        '
        Me.Tb_FamilyMembersEdit.BackColor = System.Drawing.Color.DimGray
        Me.Tb_FamilyMembersEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FamilyMembersEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_FamilyMembersEdit.Image = CType(resources.GetObject("Tb_FamilyMembersEdit.Image"), System.Drawing.Image)
        Me.Tb_FamilyMembersEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FamilyMembersEdit.Name = "Tb_FamilyMembersEdit"
        Me.Tb_FamilyMembersEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_FamilyMembersEdit.Text = "&Edit"
        '
        'Grd_FamilyMembers
        '
        Me.Grd_FamilyMembers.AllowUserToAddRows = False
        Me.Grd_FamilyMembers.AllowUserToDeleteRows = False
        Me.Grd_FamilyMembers.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_FamilyMembers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_FamilyMembers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_FamilyMembers.Location = New System.Drawing.Point(9, 59)
        Me.Grd_FamilyMembers.MultiSelect = False
        Me.Grd_FamilyMembers.Name = "Grd_FamilyMembers"
        Me.Grd_FamilyMembers.ReadOnly = True
        Me.Grd_FamilyMembers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_FamilyMembers.Size = New System.Drawing.Size(296, 194)
        Me.Grd_FamilyMembers.TabIndex = 5002
        '
        'Lbl_FamilyMembers
        '
        Me.Lbl_FamilyMembers.BackColor = System.Drawing.Color.Gold
        Me.Lbl_FamilyMembers.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_FamilyMembers.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_FamilyMembers.Location = New System.Drawing.Point(10, 32)
        Me.Lbl_FamilyMembers.Name = "Lbl_FamilyMembers"
        Me.Lbl_FamilyMembers.Size = New System.Drawing.Size(295, 22)
        Me.Lbl_FamilyMembers.TabIndex = 5005
        Me.Lbl_FamilyMembers.Text = "Family Members"
        Me.Lbl_FamilyMembers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_PriceList
        '
        Me.Tab_PriceList.Controls.Add(Me.Panel_PriceList)
        Me.Tab_PriceList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_PriceList.Name = "Tab_PriceList"
        Me.Tab_PriceList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_PriceList.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_PriceList.TabIndex = 4
        Me.Tab_PriceList.Text = "Price List"
        Me.Tab_PriceList.UseVisualStyleBackColor = True
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.BackColor = System.Drawing.Color.White
        Me.Tab_mainStatus.Controls.Add(Me.Lbl_PartyNameAddressStatus)
        Me.Tab_mainStatus.Controls.Add(Me.Panel2)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_mainStatus.TabIndex = 3
        Me.Tab_mainStatus.Text = "Status"
        Me.Tab_mainStatus.UseVisualStyleBackColor = True
        '
        'Lbl_PartyNameAddressStatus
        '
        Me.Lbl_PartyNameAddressStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressStatus.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressStatus.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressStatus.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_PartyNameAddressStatus.Name = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.Size = New System.Drawing.Size(903, 20)
        Me.Lbl_PartyNameAddressStatus.TabIndex = 5002
        Me.Lbl_PartyNameAddressStatus.Text = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.Panel2.Controls.Add(Me.Lbl_PartyBalance)
        Me.Panel2.Controls.Add(Me.Cmd_ShowPartyHistory)
        Me.Panel2.Controls.Add(Me.Lbl_PartyHistory)
        Me.Panel2.Controls.Add(Me.Grd_PartyHistory)
        Me.Panel2.Location = New System.Drawing.Point(7, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(902, 356)
        Me.Panel2.TabIndex = 0
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(872, 4)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_PrintPartyLedger.TabIndex = 208
        Me.Cmd_PrintPartyLedger.Text = "P"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(200, 10)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_PartyBalance.TabIndex = 207
        Me.Lbl_PartyBalance.Text = "0.00"
        '
        'Cmd_ShowPartyHistory
        '
        Me.Cmd_ShowPartyHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyHistory.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyHistory.Location = New System.Drawing.Point(841, 4)
        Me.Cmd_ShowPartyHistory.Name = "Cmd_ShowPartyHistory"
        Me.Cmd_ShowPartyHistory.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_ShowPartyHistory.TabIndex = 0
        Me.Cmd_ShowPartyHistory.Text = "?"
        Me.Cmd_ShowPartyHistory.UseVisualStyleBackColor = False
        '
        'Lbl_PartyHistory
        '
        Me.Lbl_PartyHistory.AutoSize = True
        Me.Lbl_PartyHistory.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyHistory.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PartyHistory.Location = New System.Drawing.Point(3, 10)
        Me.Lbl_PartyHistory.Name = "Lbl_PartyHistory"
        Me.Lbl_PartyHistory.Size = New System.Drawing.Size(128, 20)
        Me.Lbl_PartyHistory.TabIndex = 205
        Me.Lbl_PartyHistory.Text = "History && Balance"
        '
        'Grd_PartyHistory
        '
        Me.Grd_PartyHistory.AllowUserToAddRows = False
        Me.Grd_PartyHistory.AllowUserToDeleteRows = False
        Me.Grd_PartyHistory.AllowUserToResizeColumns = False
        Me.Grd_PartyHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyHistory.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyHistory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyHistory.GridColor = System.Drawing.Color.White
        Me.Grd_PartyHistory.Location = New System.Drawing.Point(3, 35)
        Me.Grd_PartyHistory.MultiSelect = False
        Me.Grd_PartyHistory.Name = "Grd_PartyHistory"
        Me.Grd_PartyHistory.ReadOnly = True
        Me.Grd_PartyHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyHistory.Size = New System.Drawing.Size(896, 318)
        Me.Grd_PartyHistory.TabIndex = 204
        '
        'Tab_Subscription
        '
        Me.Tab_Subscription.BackColor = System.Drawing.Color.White
        Me.Tab_Subscription.Controls.Add(Me.Lbl_PartyNameAddressSubscription)
        Me.Tab_Subscription.Controls.Add(Me.Tb_Subscription)
        Me.Tab_Subscription.Controls.Add(Me.Grd_Subscription)
        Me.Tab_Subscription.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Subscription.Name = "Tab_Subscription"
        Me.Tab_Subscription.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Subscription.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_Subscription.TabIndex = 5
        Me.Tab_Subscription.Text = "Subscription"
        Me.Tab_Subscription.UseVisualStyleBackColor = True
        '
        'Lbl_PartyNameAddressSubscription
        '
        Me.Lbl_PartyNameAddressSubscription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressSubscription.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressSubscription.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressSubscription.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressSubscription.Location = New System.Drawing.Point(11, 6)
        Me.Lbl_PartyNameAddressSubscription.Name = "Lbl_PartyNameAddressSubscription"
        Me.Lbl_PartyNameAddressSubscription.Size = New System.Drawing.Size(1081, 20)
        Me.Lbl_PartyNameAddressSubscription.TabIndex = 5002
        Me.Lbl_PartyNameAddressSubscription.Text = "Lbl_PartyNameAddressSubscription"
        Me.Lbl_PartyNameAddressSubscription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_Subscription
        '
        Me.Tb_Subscription.BackColor = System.Drawing.Color.Transparent
        Me.Tb_Subscription.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Subscription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Subscription.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Subscription.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_SubscriptionAdd, Me.Tb_SubscriptionDelete, Me.Tb_SubscriptionEdit})
        Me.Tb_Subscription.Location = New System.Drawing.Point(11, 27)
        Me.Tb_Subscription.Name = "Tb_Subscription"
        Me.Tb_Subscription.Size = New System.Drawing.Size(67, 25)
        Me.Tb_Subscription.TabIndex = 19
        Me.Tb_Subscription.Text = "ToolStrip3"
        '
        'Tb_SubscriptionAdd
        '
        Me.Tb_SubscriptionAdd.BackColor = System.Drawing.Color.Orange
        Me.Tb_SubscriptionAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SubscriptionAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_SubscriptionAdd.Image = CType(resources.GetObject("Tb_SubscriptionAdd.Image"), System.Drawing.Image)
        Me.Tb_SubscriptionAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SubscriptionAdd.Name = "Tb_SubscriptionAdd"
        Me.Tb_SubscriptionAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SubscriptionAdd.Text = "&Add"
        '
        'Tb_SubscriptionDelete
        '
        Me.Tb_SubscriptionDelete.BackColor = System.Drawing.Color.Orange
        Me.Tb_SubscriptionDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SubscriptionDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_SubscriptionDelete.Image = CType(resources.GetObject("Tb_SubscriptionDelete.Image"), System.Drawing.Image)
        Me.Tb_SubscriptionDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SubscriptionDelete.Name = "Tb_SubscriptionDelete"
        Me.Tb_SubscriptionDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_SubscriptionDelete.Text = "&Delete"
        Me.Tb_SubscriptionDelete.Visible = False
        '
        'Tb_SubscriptionEdit
        '
        Me.Tb_SubscriptionEdit.BackColor = System.Drawing.Color.Orange
        Me.Tb_SubscriptionEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SubscriptionEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_SubscriptionEdit.Image = CType(resources.GetObject("Tb_SubscriptionEdit.Image"), System.Drawing.Image)
        Me.Tb_SubscriptionEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SubscriptionEdit.Name = "Tb_SubscriptionEdit"
        Me.Tb_SubscriptionEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_SubscriptionEdit.Text = "&Edit"
        '
        'Grd_Subscription
        '
        Me.Grd_Subscription.AllowUserToAddRows = False
        Me.Grd_Subscription.AllowUserToDeleteRows = False
        Me.Grd_Subscription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Subscription.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Subscription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Subscription.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Subscription.Location = New System.Drawing.Point(9, 55)
        Me.Grd_Subscription.MultiSelect = False
        Me.Grd_Subscription.Name = "Grd_Subscription"
        Me.Grd_Subscription.ReadOnly = True
        Me.Grd_Subscription.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Subscription.Size = New System.Drawing.Size(1086, 443)
        Me.Grd_Subscription.TabIndex = 18
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.Panel_SubscriptionFind)
        Me.Tab_mainList.Controls.Add(Me.Cmb_ActiveFind)
        Me.Tab_mainList.Controls.Add(Me.Label1)
        Me.Tab_mainList.Controls.Add(Me.Panel_ShowSubscriptionChecks)
        Me.Tab_mainList.Controls.Add(Me.Lbl_LetterHeadFind)
        Me.Tab_mainList.Controls.Add(Me.Cmb_LetterHeadFind)
        Me.Tab_mainList.Controls.Add(Me.Panel_SMS)
        Me.Tab_mainList.Controls.Add(Me.tb_ResultActions)
        Me.Tab_mainList.Controls.Add(Me.SlcMultiCombo_ZoneFind)
        Me.Tab_mainList.Controls.Add(Me.Chk_ZoneFind)
        Me.Tab_mainList.Controls.Add(Me.Lbl_ZoneFind)
        Me.Tab_mainList.Controls.Add(Me.SlcMultiCombo_BuildingFind)
        Me.Tab_mainList.Controls.Add(Me.Chk_BuildingFind)
        Me.Tab_mainList.Controls.Add(Me.Cmd_ShowResults)
        Me.Tab_mainList.Controls.Add(Me.Txt_AddressFind)
        Me.Tab_mainList.Controls.Add(Me.Label8)
        Me.Tab_mainList.Controls.Add(Me.Txt_Name)
        Me.Tab_mainList.Controls.Add(Me.Label6)
        Me.Tab_mainList.Controls.Add(Me.Txt_PhoneNoFind)
        Me.Tab_mainList.Controls.Add(Me.Lbl_PhoneNoFind)
        Me.Tab_mainList.Controls.Add(Me.Txt_cellNoFind)
        Me.Tab_mainList.Controls.Add(Me.Lbl_cellNoFind)
        Me.Tab_mainList.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Tab_mainList.Controls.Add(Me.Label13)
        Me.Tab_mainList.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Tab_mainList.Controls.Add(Me.Label14)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Panel_SubscriptionFind
        '
        Me.Panel_SubscriptionFind.AutoSize = True
        Me.Panel_SubscriptionFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_SubscriptionFind.Controls.Add(Me.Label7)
        Me.Panel_SubscriptionFind.Controls.Add(Me.Cmb_SubscriptionExpiredFind)
        Me.Panel_SubscriptionFind.Controls.Add(Me.Cmb_SubscriptionFind)
        Me.Panel_SubscriptionFind.Controls.Add(Me.Label9)
        Me.Panel_SubscriptionFind.Location = New System.Drawing.Point(819, 50)
        Me.Panel_SubscriptionFind.Name = "Panel_SubscriptionFind"
        Me.Panel_SubscriptionFind.Size = New System.Drawing.Size(316, 70)
        Me.Panel_SubscriptionFind.TabIndex = 12
        Me.Panel_SubscriptionFind.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label7.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 20)
        Me.Label7.TabIndex = 240
        Me.Label7.Text = "Subscription"
        '
        'Cmb_SubscriptionExpiredFind
        '
        Me.Cmb_SubscriptionExpiredFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_SubscriptionExpiredFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_SubscriptionExpiredFind.FormattingEnabled = True
        Me.Cmb_SubscriptionExpiredFind.Items.AddRange(New Object() {"-ALL-", "Yes", "No"})
        Me.Cmb_SubscriptionExpiredFind.Location = New System.Drawing.Point(100, 39)
        Me.Cmb_SubscriptionExpiredFind.Name = "Cmb_SubscriptionExpiredFind"
        Me.Cmb_SubscriptionExpiredFind.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_SubscriptionExpiredFind.TabIndex = 13
        '
        'Cmb_SubscriptionFind
        '
        Me.Cmb_SubscriptionFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_SubscriptionFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_SubscriptionFind.FormattingEnabled = True
        Me.Cmb_SubscriptionFind.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_SubscriptionFind.Location = New System.Drawing.Point(100, 5)
        Me.Cmb_SubscriptionFind.Name = "Cmb_SubscriptionFind"
        Me.Cmb_SubscriptionFind.Size = New System.Drawing.Size(213, 28)
        Me.Cmb_SubscriptionFind.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label9.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label9.Location = New System.Drawing.Point(3, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 20)
        Me.Label9.TabIndex = 242
        Me.Label9.Text = "Expired"
        '
        'Cmb_ActiveFind
        '
        Me.Cmb_ActiveFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ActiveFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ActiveFind.FormattingEnabled = True
        Me.Cmb_ActiveFind.Items.AddRange(New Object() {"-ALL-", "Yes", "No"})
        Me.Cmb_ActiveFind.Location = New System.Drawing.Point(918, 19)
        Me.Cmb_ActiveFind.Name = "Cmb_ActiveFind"
        Me.Cmb_ActiveFind.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_ActiveFind.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label1.Location = New System.Drawing.Point(821, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "Active"
        '
        'Panel_ShowSubscriptionChecks
        '
        Me.Panel_ShowSubscriptionChecks.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_ShowSubscriptionChecks.Controls.Add(Me.Chk_ShowSubscription)
        Me.Panel_ShowSubscriptionChecks.Controls.Add(Me.Chk_LastReceiptId)
        Me.Panel_ShowSubscriptionChecks.Controls.Add(Me.Chk_ShowEndingDate)
        Me.Panel_ShowSubscriptionChecks.Controls.Add(Me.Chk_LastReceiptDate)
        Me.Panel_ShowSubscriptionChecks.Controls.Add(Me.Chk_SubscriptionId)
        Me.Panel_ShowSubscriptionChecks.Location = New System.Drawing.Point(1137, 15)
        Me.Panel_ShowSubscriptionChecks.Name = "Panel_ShowSubscriptionChecks"
        Me.Panel_ShowSubscriptionChecks.Size = New System.Drawing.Size(154, 109)
        Me.Panel_ShowSubscriptionChecks.TabIndex = 14
        '
        'Chk_ShowSubscription
        '
        Me.Chk_ShowSubscription.AutoSize = True
        Me.Chk_ShowSubscription.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ShowSubscription.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ShowSubscription.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ShowSubscription.Location = New System.Drawing.Point(3, 0)
        Me.Chk_ShowSubscription.Name = "Chk_ShowSubscription"
        Me.Chk_ShowSubscription.Size = New System.Drawing.Size(121, 19)
        Me.Chk_ShowSubscription.TabIndex = 0
        Me.Chk_ShowSubscription.Text = "Show Subscription"
        Me.Chk_ShowSubscription.UseVisualStyleBackColor = True
        '
        'Chk_LastReceiptId
        '
        Me.Chk_LastReceiptId.AutoSize = True
        Me.Chk_LastReceiptId.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_LastReceiptId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_LastReceiptId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_LastReceiptId.Location = New System.Drawing.Point(3, 84)
        Me.Chk_LastReceiptId.Name = "Chk_LastReceiptId"
        Me.Chk_LastReceiptId.Size = New System.Drawing.Size(131, 19)
        Me.Chk_LastReceiptId.TabIndex = 4
        Me.Chk_LastReceiptId.Text = "Show Last Receipt Id"
        Me.Chk_LastReceiptId.UseVisualStyleBackColor = True
        '
        'Chk_ShowEndingDate
        '
        Me.Chk_ShowEndingDate.AutoSize = True
        Me.Chk_ShowEndingDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ShowEndingDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ShowEndingDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ShowEndingDate.Location = New System.Drawing.Point(3, 21)
        Me.Chk_ShowEndingDate.Name = "Chk_ShowEndingDate"
        Me.Chk_ShowEndingDate.Size = New System.Drawing.Size(119, 19)
        Me.Chk_ShowEndingDate.TabIndex = 1
        Me.Chk_ShowEndingDate.Text = "Show Ending Date"
        Me.Chk_ShowEndingDate.UseVisualStyleBackColor = True
        '
        'Chk_LastReceiptDate
        '
        Me.Chk_LastReceiptDate.AutoSize = True
        Me.Chk_LastReceiptDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_LastReceiptDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_LastReceiptDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_LastReceiptDate.Location = New System.Drawing.Point(3, 63)
        Me.Chk_LastReceiptDate.Name = "Chk_LastReceiptDate"
        Me.Chk_LastReceiptDate.Size = New System.Drawing.Size(145, 19)
        Me.Chk_LastReceiptDate.TabIndex = 3
        Me.Chk_LastReceiptDate.Text = "Show Last Receipt Date"
        Me.Chk_LastReceiptDate.UseVisualStyleBackColor = True
        '
        'Chk_SubscriptionId
        '
        Me.Chk_SubscriptionId.AutoSize = True
        Me.Chk_SubscriptionId.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_SubscriptionId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_SubscriptionId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_SubscriptionId.Location = New System.Drawing.Point(3, 42)
        Me.Chk_SubscriptionId.Name = "Chk_SubscriptionId"
        Me.Chk_SubscriptionId.Size = New System.Drawing.Size(131, 19)
        Me.Chk_SubscriptionId.TabIndex = 2
        Me.Chk_SubscriptionId.Text = "Show Subscription #"
        Me.Chk_SubscriptionId.UseVisualStyleBackColor = True
        '
        'Lbl_LetterHeadFind
        '
        Me.Lbl_LetterHeadFind.AutoSize = True
        Me.Lbl_LetterHeadFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_LetterHeadFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_LetterHeadFind.Location = New System.Drawing.Point(416, 102)
        Me.Lbl_LetterHeadFind.Name = "Lbl_LetterHeadFind"
        Me.Lbl_LetterHeadFind.Size = New System.Drawing.Size(45, 20)
        Me.Lbl_LetterHeadFind.TabIndex = 237
        Me.Lbl_LetterHeadFind.Text = "Head"
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(523, 101)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(280, 25)
        Me.Cmb_LetterHeadFind.TabIndex = 10
        '
        'Panel_SMS
        '
        Me.Panel_SMS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_SMS.Controls.Add(Me.Txt_SMS)
        Me.Panel_SMS.Controls.Add(Me.Label33)
        Me.Panel_SMS.Controls.Add(Me.Tb_PanelFind)
        Me.Panel_SMS.Location = New System.Drawing.Point(309, 198)
        Me.Panel_SMS.Name = "Panel_SMS"
        Me.Panel_SMS.Size = New System.Drawing.Size(302, 113)
        Me.Panel_SMS.TabIndex = 233
        Me.Panel_SMS.Visible = False
        '
        'Txt_SMS
        '
        Me.Txt_SMS.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SMS.Location = New System.Drawing.Point(3, 23)
        Me.Txt_SMS.Multiline = True
        Me.Txt_SMS.Name = "Txt_SMS"
        Me.Txt_SMS.Size = New System.Drawing.Size(292, 58)
        Me.Txt_SMS.TabIndex = 197
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(0, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(302, 20)
        Me.Label33.TabIndex = 193
        Me.Label33.Text = "SMS"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_PanelFind
        '
        Me.Tb_PanelFind.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_PanelFind.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_PanelFind.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_SmsCancel, Me.Tb_SmsOk})
        Me.Tb_PanelFind.Location = New System.Drawing.Point(0, 84)
        Me.Tb_PanelFind.Name = "Tb_PanelFind"
        Me.Tb_PanelFind.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_PanelFind.Size = New System.Drawing.Size(300, 27)
        Me.Tb_PanelFind.TabIndex = 189
        Me.Tb_PanelFind.Text = "ToolStrip2"
        '
        'Tb_SmsCancel
        '
        Me.Tb_SmsCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_SmsCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_SmsCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SmsCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SmsCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_SmsCancel.Image = CType(resources.GetObject("Tb_SmsCancel.Image"), System.Drawing.Image)
        Me.Tb_SmsCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SmsCancel.Name = "Tb_SmsCancel"
        Me.Tb_SmsCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_SmsCancel.Text = "Cance&l"
        '
        'Tb_SmsOk
        '
        Me.Tb_SmsOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_SmsOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_SmsOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SmsOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SmsOk.ForeColor = System.Drawing.Color.White
        Me.Tb_SmsOk.Image = CType(resources.GetObject("Tb_SmsOk.Image"), System.Drawing.Image)
        Me.Tb_SmsOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SmsOk.Name = "Tb_SmsOk"
        Me.Tb_SmsOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_SmsOk.Text = "&Ok"
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_TvwSelectAll, Me.Tb_TvwSelectNone, Me.ToolStripSeparator1, Me.Tb_ActionDeleteSelected, Me.Tb_ActionRenewSelected, Me.Tb_ActionPrintBillsSelected, Me.Tb_ActionSMS, Me.ToolStripSeparator4, Me.TbActionActivate, Me.TbActionDeActivate, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.ToolStripSeparator5, Me.Txt_StandingCount, Me.ToolStripLabel3, Me.Txt_StandingAt, Me.ToolStripLabel1})
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 541)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1291, 25)
        Me.tb_ResultActions.TabIndex = 232
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_TvwSelectAll
        '
        Me.Tb_TvwSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_TvwSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TvwSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TvwSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_TvwSelectAll.Image = CType(resources.GetObject("Tb_TvwSelectAll.Image"), System.Drawing.Image)
        Me.Tb_TvwSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TvwSelectAll.Name = "Tb_TvwSelectAll"
        Me.Tb_TvwSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_TvwSelectAll.Text = "Select &All"
        '
        'Tb_TvwSelectNone
        '
        Me.Tb_TvwSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_TvwSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TvwSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TvwSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_TvwSelectNone.Image = CType(resources.GetObject("Tb_TvwSelectNone.Image"), System.Drawing.Image)
        Me.Tb_TvwSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TvwSelectNone.Name = "Tb_TvwSelectNone"
        Me.Tb_TvwSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_TvwSelectNone.Text = "Select N&one"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_ActionDeleteSelected
        '
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(44, 22)
        Me.Tb_ActionDeleteSelected.Text = "Delete"
        '
        'Tb_ActionRenewSelected
        '
        Me.Tb_ActionRenewSelected.BackColor = System.Drawing.Color.LimeGreen
        Me.Tb_ActionRenewSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionRenewSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionRenewSelected.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionRenewSelected.Image = CType(resources.GetObject("Tb_ActionRenewSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionRenewSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionRenewSelected.Name = "Tb_ActionRenewSelected"
        Me.Tb_ActionRenewSelected.Size = New System.Drawing.Size(92, 22)
        Me.Tb_ActionRenewSelected.Text = "Rene&w Selected"
        Me.Tb_ActionRenewSelected.Visible = False
        '
        'Tb_ActionSMS
        '
        Me.Tb_ActionSMS.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionSMS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSMS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSMS.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSMS.Image = CType(resources.GetObject("Tb_ActionSMS.Image"), System.Drawing.Image)
        Me.Tb_ActionSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSMS.Name = "Tb_ActionSMS"
        Me.Tb_ActionSMS.Size = New System.Drawing.Size(33, 22)
        Me.Tb_ActionSMS.Text = "SMS"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TbActionActivate
        '
        Me.TbActionActivate.BackColor = System.Drawing.Color.Navy
        Me.TbActionActivate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TbActionActivate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbActionActivate.ForeColor = System.Drawing.Color.White
        Me.TbActionActivate.Image = CType(resources.GetObject("TbActionActivate.Image"), System.Drawing.Image)
        Me.TbActionActivate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbActionActivate.Name = "TbActionActivate"
        Me.TbActionActivate.Size = New System.Drawing.Size(51, 22)
        Me.TbActionActivate.Text = "Activate"
        Me.TbActionActivate.Visible = False
        '
        'TbActionDeActivate
        '
        Me.TbActionDeActivate.BackColor = System.Drawing.Color.Navy
        Me.TbActionDeActivate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TbActionDeActivate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbActionDeActivate.ForeColor = System.Drawing.Color.White
        Me.TbActionDeActivate.Image = CType(resources.GetObject("TbActionDeActivate.Image"), System.Drawing.Image)
        Me.TbActionDeActivate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbActionDeActivate.Name = "TbActionDeActivate"
        Me.TbActionDeActivate.Size = New System.Drawing.Size(69, 22)
        Me.TbActionDeActivate.Text = "De-Activate"
        Me.TbActionDeActivate.Visible = False
        '
        'Tb_StatusTotalCount
        '
        Me.Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusTotalCount.Image = CType(resources.GetObject("Tb_StatusTotalCount.Image"), System.Drawing.Image)
        Me.Tb_StatusTotalCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusTotalCount.Name = "Tb_StatusTotalCount"
        Me.Tb_StatusTotalCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusTotalCount.Text = "0"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel6.Image = CType(resources.GetObject("ToolStripLabel6.Image"), System.Drawing.Image)
        Me.ToolStripLabel6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel6.Text = "of"
        '
        'Tb_StatusSelectedCount
        '
        Me.Tb_StatusSelectedCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelectedCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusSelectedCount.Text = "0"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Image = CType(resources.GetObject("ToolStripLabel2.Image"), System.Drawing.Image)
        Me.ToolStripLabel2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel2.Text = "Selected :"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'Txt_StandingCount
        '
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingCount.Text = "0"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel3.Text = "of"
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingAt.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripLabel1.Text = "Standing at: "
        '
        'SlcMultiCombo_ZoneFind
        '
        Me.SlcMultiCombo_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ZoneFind.Location = New System.Drawing.Point(523, 76)
        Me.SlcMultiCombo_ZoneFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ZoneFind.MyId = ""
        Me.SlcMultiCombo_ZoneFind.MyText = ""
        Me.SlcMultiCombo_ZoneFind.Name = "SlcMultiCombo_ZoneFind"
        Me.SlcMultiCombo_ZoneFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ZoneFind.TabIndex = 9
        '
        'Chk_ZoneFind
        '
        Me.Chk_ZoneFind.AutoSize = True
        Me.Chk_ZoneFind.Checked = True
        Me.Chk_ZoneFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_ZoneFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ZoneFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ZoneFind.Location = New System.Drawing.Point(507, 76)
        Me.Chk_ZoneFind.Name = "Chk_ZoneFind"
        Me.Chk_ZoneFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_ZoneFind.TabIndex = 8
        Me.Chk_ZoneFind.UseVisualStyleBackColor = True
        '
        'Lbl_ZoneFind
        '
        Me.Lbl_ZoneFind.AutoSize = True
        Me.Lbl_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_ZoneFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_ZoneFind.Location = New System.Drawing.Point(416, 74)
        Me.Lbl_ZoneFind.Name = "Lbl_ZoneFind"
        Me.Lbl_ZoneFind.Size = New System.Drawing.Size(43, 20)
        Me.Lbl_ZoneFind.TabIndex = 231
        Me.Lbl_ZoneFind.Text = "Zone"
        '
        'SlcMultiCombo_BuildingFind
        '
        Me.SlcMultiCombo_BuildingFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BuildingFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BuildingFind.Location = New System.Drawing.Point(523, 48)
        Me.SlcMultiCombo_BuildingFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_BuildingFind.MyId = ""
        Me.SlcMultiCombo_BuildingFind.MyText = ""
        Me.SlcMultiCombo_BuildingFind.Name = "SlcMultiCombo_BuildingFind"
        Me.SlcMultiCombo_BuildingFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_BuildingFind.TabIndex = 7
        '
        'Chk_BuildingFind
        '
        Me.Chk_BuildingFind.AutoSize = True
        Me.Chk_BuildingFind.Checked = True
        Me.Chk_BuildingFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_BuildingFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_BuildingFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BuildingFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_BuildingFind.Location = New System.Drawing.Point(507, 48)
        Me.Chk_BuildingFind.Name = "Chk_BuildingFind"
        Me.Chk_BuildingFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BuildingFind.TabIndex = 6
        Me.Chk_BuildingFind.UseVisualStyleBackColor = True
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(1137, 130)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 15
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Txt_AddressFind
        '
        Me.Txt_AddressFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_AddressFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_AddressFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_AddressFind.Location = New System.Drawing.Point(523, 19)
        Me.Txt_AddressFind.Name = "Txt_AddressFind"
        Me.Txt_AddressFind.ShortcutsEnabled = False
        Me.Txt_AddressFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_AddressFind.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label8.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label8.Location = New System.Drawing.Point(416, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 20)
        Me.Label8.TabIndex = 229
        Me.Label8.Text = "Address"
        '
        'Txt_Name
        '
        Me.Txt_Name.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Name.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_Name.Location = New System.Drawing.Point(92, 47)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.ShortcutsEnabled = False
        Me.Txt_Name.Size = New System.Drawing.Size(302, 27)
        Me.Txt_Name.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(22, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 20)
        Me.Label6.TabIndex = 228
        Me.Label6.Text = "Name"
        '
        'Txt_PhoneNoFind
        '
        Me.Txt_PhoneNoFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_PhoneNoFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_PhoneNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_PhoneNoFind.Location = New System.Drawing.Point(92, 103)
        Me.Txt_PhoneNoFind.Name = "Txt_PhoneNoFind"
        Me.Txt_PhoneNoFind.ShortcutsEnabled = False
        Me.Txt_PhoneNoFind.Size = New System.Drawing.Size(175, 27)
        Me.Txt_PhoneNoFind.TabIndex = 4
        '
        'Lbl_PhoneNoFind
        '
        Me.Lbl_PhoneNoFind.AutoSize = True
        Me.Lbl_PhoneNoFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PhoneNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PhoneNoFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PhoneNoFind.Location = New System.Drawing.Point(22, 106)
        Me.Lbl_PhoneNoFind.Name = "Lbl_PhoneNoFind"
        Me.Lbl_PhoneNoFind.Size = New System.Drawing.Size(63, 20)
        Me.Lbl_PhoneNoFind.TabIndex = 227
        Me.Lbl_PhoneNoFind.Text = "Phone #"
        '
        'Txt_cellNoFind
        '
        Me.Txt_cellNoFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_cellNoFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_cellNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_cellNoFind.Location = New System.Drawing.Point(92, 75)
        Me.Txt_cellNoFind.Name = "Txt_cellNoFind"
        Me.Txt_cellNoFind.ShortcutsEnabled = False
        Me.Txt_cellNoFind.Size = New System.Drawing.Size(175, 27)
        Me.Txt_cellNoFind.TabIndex = 3
        '
        'Lbl_cellNoFind
        '
        Me.Lbl_cellNoFind.AutoSize = True
        Me.Lbl_cellNoFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_cellNoFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_cellNoFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_cellNoFind.Location = New System.Drawing.Point(22, 79)
        Me.Lbl_cellNoFind.Name = "Lbl_cellNoFind"
        Me.Lbl_cellNoFind.Size = New System.Drawing.Size(47, 20)
        Me.Lbl_cellNoFind.TabIndex = 226
        Me.Lbl_cellNoFind.Text = "Cell #"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(283, 19)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.ShortcutsEnabled = False
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_VoucherIdTo.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label13.Location = New System.Drawing.Point(237, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "To #"
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(92, 19)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.ShortcutsEnabled = False
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_VoucherIdFrom.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label14.Location = New System.Drawing.Point(22, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "From #"
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeRows = False
        Me.Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(4, 166)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1287, 375)
        Me.Grd_Results.TabIndex = 13
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_Setup.TabIndex = 6
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1291, 563)
        Me.Grd_Setup.TabIndex = 3
        '
        'Tab_Options
        '
        Me.Tab_Options.BackColor = System.Drawing.Color.White
        Me.Tab_Options.Controls.Add(Me.Tlp_GainLedgerAccount)
        Me.Tab_Options.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Options.Name = "Tab_Options"
        Me.Tab_Options.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Options.Size = New System.Drawing.Size(1297, 569)
        Me.Tab_Options.TabIndex = 8
        Me.Tab_Options.Text = "Options"
        '
        'Tlp_GainLedgerAccount
        '
        Me.Tlp_GainLedgerAccount.AutoSize = True
        Me.Tlp_GainLedgerAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_GainLedgerAccount.ColumnCount = 2
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 224.0!))
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 351.0!))
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.Label29, 0, 0)
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.SlcMultiCombo_LedgerAccHeadCoaId, 1, 0)
        Me.Tlp_GainLedgerAccount.Location = New System.Drawing.Point(13, 13)
        Me.Tlp_GainLedgerAccount.Name = "Tlp_GainLedgerAccount"
        Me.Tlp_GainLedgerAccount.RowCount = 1
        Me.Tlp_GainLedgerAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_GainLedgerAccount.Size = New System.Drawing.Size(575, 26)
        Me.Tlp_GainLedgerAccount.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(218, 23)
        Me.Label29.TabIndex = 192
        Me.Label29.Text = "Head Ledger A/c. for Auto-Create"
        '
        'SlcMultiCombo_LedgerAccHeadCoaId
        '
        Me.SlcMultiCombo_LedgerAccHeadCoaId.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Location = New System.Drawing.Point(227, 3)
        Me.SlcMultiCombo_LedgerAccHeadCoaId.MyId = ""
        Me.SlcMultiCombo_LedgerAccHeadCoaId.MyText = ""
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Name = "SlcMultiCombo_LedgerAccHeadCoaId"
        Me.SlcMultiCombo_LedgerAccHeadCoaId.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LedgerAccHeadCoaId.TabIndex = 193
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Lbl_FormCaption)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Txt_CustomerId)
        Me.Panel1.Controls.Add(Me.Tb_CmbFiscalYear)
        Me.Panel1.Controls.Add(Me.Tb_CmbCompany)
        Me.Panel1.Controls.Add(Me.Tb_Main)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1318, 129)
        Me.Panel1.TabIndex = 5007
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1318, 34)
        Me.Lbl_FormCaption.TabIndex = 0
        Me.Lbl_FormCaption.Text = "Customers"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(16, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.TabIndex = 5003
        Me.Label2.Text = "Fiscal Year"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label18.Location = New System.Drawing.Point(293, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 20)
        Me.Label18.TabIndex = 5004
        Me.Label18.Text = "Company"
        '
        'Tb_CmbFiscalYear
        '
        Me.Tb_CmbFiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbFiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbFiscalYear.FormattingEnabled = True
        Me.Tb_CmbFiscalYear.Location = New System.Drawing.Point(101, 89)
        Me.Tb_CmbFiscalYear.Name = "Tb_CmbFiscalYear"
        Me.Tb_CmbFiscalYear.Size = New System.Drawing.Size(168, 28)
        Me.Tb_CmbFiscalYear.TabIndex = 0
        '
        'Tb_CmbCompany
        '
        Me.Tb_CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbCompany.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbCompany.FormattingEnabled = True
        Me.Tb_CmbCompany.Location = New System.Drawing.Point(372, 89)
        Me.Tb_CmbCompany.Name = "Tb_CmbCompany"
        Me.Tb_CmbCompany.Size = New System.Drawing.Size(309, 28)
        Me.Tb_CmbCompany.TabIndex = 1
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.ToolStripTxt_Itembarcode, Me.Tb_Copy, Me.Tb_Paste, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(9, 36)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(380, 39)
        Me.Tb_Main.TabIndex = 1
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'Tb_Add
        '
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Image = CType(resources.GetObject("Tb_Add.Image"), System.Drawing.Image)
        Me.Tb_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Add.Size = New System.Drawing.Size(49, 32)
        Me.Tb_Add.Text = "&Add"
        '
        'Tb_Delete
        '
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Image = CType(resources.GetObject("Tb_Delete.Image"), System.Drawing.Image)
        Me.Tb_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Size = New System.Drawing.Size(57, 32)
        Me.Tb_Delete.Text = "&Delete"
        '
        'Tb_Edit
        '
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Image = CType(resources.GetObject("Tb_Edit.Image"), System.Drawing.Image)
        Me.Tb_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Size = New System.Drawing.Size(39, 32)
        Me.Tb_Edit.Text = "&Edit"
        '
        'Tb_Revert
        '
        Me.Tb_Revert.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Revert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Revert.ForeColor = System.Drawing.Color.White
        Me.Tb_Revert.Image = CType(resources.GetObject("Tb_Revert.Image"), System.Drawing.Image)
        Me.Tb_Revert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Revert.Name = "Tb_Revert"
        Me.Tb_Revert.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Revert.Size = New System.Drawing.Size(63, 32)
        Me.Tb_Revert.Text = "&Revert"
        Me.Tb_Revert.Visible = False
        '
        'Tb_Save
        '
        Me.Tb_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Save.ForeColor = System.Drawing.Color.White
        Me.Tb_Save.Image = CType(resources.GetObject("Tb_Save.Image"), System.Drawing.Image)
        Me.Tb_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Size = New System.Drawing.Size(44, 32)
        Me.Tb_Save.Text = "&Save"
        Me.Tb_Save.Visible = False
        '
        'Tb_find
        '
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Image = CType(resources.GetObject("Tb_find.Image"), System.Drawing.Image)
        Me.Tb_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_find.Text = "F&ind"
        '
        'Tb_Print
        '
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "&Print"
        '
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
        '
        'Tb_Copy
        '
        Me.Tb_Copy.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Copy.ForeColor = System.Drawing.Color.White
        Me.Tb_Copy.Image = CType(resources.GetObject("Tb_Copy.Image"), System.Drawing.Image)
        Me.Tb_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Copy.Name = "Tb_Copy"
        Me.Tb_Copy.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Copy.Text = "Copy"
        '
        'Tb_Paste
        '
        Me.Tb_Paste.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Paste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Paste.ForeColor = System.Drawing.Color.White
        Me.Tb_Paste.Image = CType(resources.GetObject("Tb_Paste.Image"), System.Drawing.Image)
        Me.Tb_Paste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Paste.Name = "Tb_Paste"
        Me.Tb_Paste.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Paste.Text = "Paste"
        '
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Size = New System.Drawing.Size(49, 32)
        Me.tb_Close.Text = "&Close"
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 752)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1318, 37)
        Me.Tb_Navigation.TabIndex = 5008
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Me.Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_First.Size = New System.Drawing.Size(87, 30)
        Me.Move_First.Text = "Move Firs&t"
        '
        'Move_Previous
        '
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Me.Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Previous.Size = New System.Drawing.Size(115, 30)
        Me.Move_Previous.Text = "Move Pre&vious"
        '
        'Tb_Refresh
        '
        Me.Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Me.Tb_Refresh.Text = "Refres&h"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Me.Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Next.Size = New System.Drawing.Size(91, 30)
        Me.Move_Next.Text = "Move &Next"
        '
        'Move_Last
        '
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(3, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13062
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Tb_ActionPrintBillsSelected
        '
        Me.Tb_ActionPrintBillsSelected.BackColor = System.Drawing.Color.Gold
        Me.Tb_ActionPrintBillsSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionPrintBillsSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionPrintBillsSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionPrintBillsSelected.Image = CType(resources.GetObject("Tb_ActionPrintBillsSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionPrintBillsSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionPrintBillsSelected.Name = "Tb_ActionPrintBillsSelected"
        Me.Tb_ActionPrintBillsSelected.Size = New System.Drawing.Size(104, 22)
        Me.Tb_ActionPrintBillsSelected.Text = "Print Bills Selected"
        Me.Tb_ActionPrintBillsSelected.Visible = False
        '
        'Frm_Customers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1318, 789)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Customers"
        Me.Text = "Customers"
        CType(Me.Grd_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_PriceList.ResumeLayout(False)
        Me.Panel_PriceList.PerformLayout()
        Me.Tb_OpenBal.ResumeLayout(False)
        Me.Tb_OpenBal.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.Tlp_2.ResumeLayout(False)
        Me.Tlp_2.PerformLayout()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Tab_OtherDetails.ResumeLayout(False)
        Me.Tab_OtherDetails.PerformLayout()
        Me.Tlp_Nominee.ResumeLayout(False)
        Me.Tlp_Nominee.PerformLayout()
        Me.Tb_FamilyMembers.ResumeLayout(False)
        Me.Tb_FamilyMembers.PerformLayout()
        CType(Me.Grd_FamilyMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_PriceList.ResumeLayout(False)
        Me.Tab_mainStatus.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Subscription.ResumeLayout(False)
        Me.Tab_Subscription.PerformLayout()
        Me.Tb_Subscription.ResumeLayout(False)
        Me.Tb_Subscription.PerformLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        Me.Panel_SubscriptionFind.ResumeLayout(False)
        Me.Panel_SubscriptionFind.PerformLayout()
        Me.Panel_ShowSubscriptionChecks.ResumeLayout(False)
        Me.Panel_ShowSubscriptionChecks.PerformLayout()
        Me.Panel_SMS.ResumeLayout(False)
        Me.Panel_SMS.PerformLayout()
        Me.Tb_PanelFind.ResumeLayout(False)
        Me.Tb_PanelFind.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Options.ResumeLayout(False)
        Me.Tab_Options.PerformLayout()
        Me.Tlp_GainLedgerAccount.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
