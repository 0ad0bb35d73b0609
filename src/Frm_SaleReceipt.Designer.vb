Partial Class Frm_SaleReceipt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleReceipt))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Dt_SaleReceipt = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DtSaleReceipt = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Lbl_Remarks = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Panel_ChqClearanceStatus = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Dt_AnotherParty = New System.Windows.Forms.DateTimePicker()
        Me.Dt_BankCash = New System.Windows.Forms.DateTimePicker()
        Me.Rb_ClearingStatus4 = New System.Windows.Forms.RadioButton()
        Me.Rb_ClearingStatus1 = New System.Windows.Forms.RadioButton()
        Me.SlcMultiCombo_BankCash = New slcMultiCombo.slcMultiCombo()
        Me.Rb_ClearingStatus2 = New System.Windows.Forms.RadioButton()
        Me.SlcMultiCombo_AnotherParty = New slcMultiCombo.slcMultiCombo()
        Me.Rb_ClearingStatus3 = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Txt_CustId = New System.Windows.Forms.TextBox()
        Me.Txt_TaxDeducted = New System.Windows.Forms.TextBox()
        Me.Lbl_TaxDeducted = New System.Windows.Forms.Label()
        Me.Txt_DiscGiven = New System.Windows.Forms.TextBox()
        Me.Lbl_DiscGiven = New System.Windows.Forms.Label()
        Me.Txt_ChqAmount = New System.Windows.Forms.TextBox()
        Me.Lbl_ChqAmount = New System.Windows.Forms.Label()
        Me.Dt_ChqDated = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DtChqDated = New System.Windows.Forms.Label()
        Me.Txt_ChqDetail = New System.Windows.Forms.TextBox()
        Me.Lbl_ChqDetail = New System.Windows.Forms.Label()
        Me.Lbl_Representative = New System.Windows.Forms.Label()
        Me.Cmb_Representative = New System.Windows.Forms.ComboBox()
        Me.Lbl_Middleman = New System.Windows.Forms.Label()
        Me.Cmb_Middleman = New System.Windows.Forms.ComboBox()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.Cmb_Location = New System.Windows.Forms.ComboBox()
        Me.Lbl_LetterHead = New System.Windows.Forms.Label()
        Me.Cmb_LetterHead = New System.Windows.Forms.ComboBox()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_CustType = New System.Windows.Forms.Label()
        Me.Txt_CustType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Txt_CustomerCellNo = New System.Windows.Forms.Label()
        Me.Txt_CustomerDetail = New System.Windows.Forms.Label()
        Me.Lbl_CustId = New System.Windows.Forms.Label()
        Me.Lbl_Ref = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Grd_SaleReceipt = New System.Windows.Forms.DataGridView()
        Me.Panel_Detail = New System.Windows.Forms.Panel()
        Me.Tb_AddDeleteEditD = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditD = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_TOTAL = New System.Windows.Forms.Label()
        Me.Txt_GrandTotal = New System.Windows.Forms.Label()
        Me.Lbl_PartyLedger = New System.Windows.Forms.Label()
        Me.Grd_PartyLedger = New System.Windows.Forms.DataGridView()
        Me.Cmd_ShowPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.TabMain_Entry = New System.Windows.Forms.TabPage()
        Me.ULabelX1 = New iGreen.Controls.uControls.uLabelX.uLabelX()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_JobDetails = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_SubJob = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Schedule = New System.Windows.Forms.Label()
        Me.Txt_CandidateDetails = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Candidates = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Candidates = New System.Windows.Forms.Label()
        Me.Lbl_CustomerDetail = New System.Windows.Forms.Label()
        Me.Lbl_CustomerCellNo = New System.Windows.Forms.Label()
        Me.Lbl_SlcMultiComboCustomer = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Schedule = New slcMultiCombo.slcMultiCombo()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Job = New slcMultiCombo.slcMultiCombo()
        Me.Tlp2 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Tag = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Lbl_Tag = New System.Windows.Forms.Label()
        Me.Lbl_Currency = New System.Windows.Forms.Label()
        Me.Panel_Schedule = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Grd_Schedule = New System.Windows.Forms.DataGridView()
        Me.TabMain_EntryByScan = New System.Windows.Forms.TabPage()
        Me.Txt_ScancodeDisplayId = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Cmd_ScanCodeSave = New System.Windows.Forms.Button()
        Me.Txt_ScanCodePartyId = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_ScanCodeDisc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_ScanCodeAmount = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_ScanCodeEntry = New System.Windows.Forms.TextBox()
        Me.TabMain_Status = New System.Windows.Forms.TabPage()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.TabMain_Subscription = New System.Windows.Forms.TabPage()
        Me.Cmd_ShowSubscription = New System.Windows.Forms.Button()
        Me.Tb_Subscription = New System.Windows.Forms.ToolStrip()
        Me.Tb_SubscriptionAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SubscriptionDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SubscriptionEdit = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Subscription = New System.Windows.Forms.DataGridView()
        Me.TabMain_List = New System.Windows.Forms.TabPage()
        Me.Panel_List = New System.Windows.Forms.Panel()
        Me.Lbl_TagFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_TagFind = New slcMultiCombo.slcMultiCombo()
        Me.Panel_ChangeTag = New System.Windows.Forms.Panel()
        Me.Cmb_ChangeTag = New System.Windows.Forms.ComboBox()
        Me.Lbl_ChangeTag = New System.Windows.Forms.Label()
        Me.Tb_ChangeTag = New System.Windows.Forms.ToolStrip()
        Me.Tb_ChangeTagCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ChangeTagOK = New System.Windows.Forms.ToolStripButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Txt_ChequeAmountFrom = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Txt_ChequeAmountTo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ZoneFind = New slcMultiCombo.slcMultiCombo()
        Me.Chk_ZoneFind = New System.Windows.Forms.CheckBox()
        Me.Lbl_ZoneFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BuildingFind = New slcMultiCombo.slcMultiCombo()
        Me.Chk_BuildingFind = New System.Windows.Forms.CheckBox()
        Me.Txt_ForwardToAnotherAccountFindId = New System.Windows.Forms.TextBox()
        Me.Txt_CustFindId = New System.Windows.Forms.TextBox()
        Me.Panel_Find = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Txt_TextToFindinGrid = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Cmb_FindInColumn = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Tb_PanelFind = New System.Windows.Forms.ToolStrip()
        Me.Tb_FindCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_FindOk = New System.Windows.Forms.ToolStripButton()
        Me.Dt_ToIssue = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Dt_FromIssue = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ForwardToAnotherAccountFind = New slcMultiCombo.slcMultiCombo()
        Me.Panel_Forward = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Dt_ForwardIssuetoAnotherAccount = New System.Windows.Forms.DateTimePicker()
        Me.Tb_Forward = New System.Windows.Forms.ToolStrip()
        Me.Tb_ForwardCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ForwardOK = New System.Windows.Forms.ToolStripButton()
        Me.SlcMultiCombo_ForwardToAnotherAccount = New slcMultiCombo.slcMultiCombo()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Dt_ToChq = New System.Windows.Forms.DateTimePicker()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Dt_FromChq = New System.Windows.Forms.DateTimePicker()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_ChqStatusFind = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_ChqDetailFind = New System.Windows.Forms.TextBox()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.SlcMultiCombo_CustomerFind = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionOpen = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionFind = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSMS = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionPrint = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionChangeTag = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_ActionIssueToAnotherAccount = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionBankDepositEncash = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionRevertToNotCleared = New System.Windows.Forms.ToolStripButton()
        Me.TbActionVoidCancelled = New System.Windows.Forms.ToolStripButton()
        Me.Tb_StatusUnSelected = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_StatusSelected = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Copy = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Paste = New System.Windows.Forms.ToolStripButton()
        Me.tb_close = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Panel_ChqClearanceStatus.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Grd_SaleReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Detail.SuspendLayout()
        Me.Tb_AddDeleteEditD.SuspendLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.TabMain_Entry.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp1.SuspendLayout()
        Me.Tlp2.SuspendLayout()
        Me.Panel_Schedule.SuspendLayout()
        CType(Me.Grd_Schedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain_EntryByScan.SuspendLayout()
        Me.TabMain_Status.SuspendLayout()
        Me.TabMain_Subscription.SuspendLayout()
        Me.Tb_Subscription.SuspendLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain_List.SuspendLayout()
        Me.Panel_List.SuspendLayout()
        Me.Panel_ChangeTag.SuspendLayout()
        Me.Tb_ChangeTag.SuspendLayout()
        Me.Panel_Find.SuspendLayout()
        Me.Tb_PanelFind.SuspendLayout()
        Me.Panel_Forward.SuspendLayout()
        Me.Tb_Forward.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tb_ResultActions.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(336, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 17)
        Me.Label8.TabIndex = 166
        Me.Label8.Text = "Fiscal Year"
        '
        'Dt_SaleReceipt
        '
        Me.Dt_SaleReceipt.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_SaleReceipt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_SaleReceipt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_SaleReceipt.Location = New System.Drawing.Point(128, 81)
        Me.Dt_SaleReceipt.Name = "Dt_SaleReceipt"
        Me.Dt_SaleReceipt.Size = New System.Drawing.Size(168, 22)
        Me.Dt_SaleReceipt.TabIndex = 2
        '
        'Lbl_DtSaleReceipt
        '
        Me.Lbl_DtSaleReceipt.AutoSize = True
        Me.Lbl_DtSaleReceipt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DtSaleReceipt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DtSaleReceipt.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_DtSaleReceipt.Name = "Lbl_DtSaleReceipt"
        Me.Lbl_DtSaleReceipt.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_DtSaleReceipt.TabIndex = 164
        Me.Lbl_DtSaleReceipt.Text = "Date"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(718, 44)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(281, 25)
        Me.Cmb_Company.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(649, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 17)
        Me.Label9.TabIndex = 168
        Me.Label9.Text = "Company"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(411, 43)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(220, 25)
        Me.Cmb_FiscalYear.TabIndex = 0
        '
        'Txt_Id
        '
        Me.Txt_Id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(1243, 37)
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(45, 20)
        Me.Txt_Id.TabIndex = 154
        Me.Txt_Id.TabStop = False
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(128, 289)
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(219, 46)
        Me.Txt_Remarks.TabIndex = 10
        '
        'Lbl_Remarks
        '
        Me.Lbl_Remarks.AutoSize = True
        Me.Lbl_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Remarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Remarks.Location = New System.Drawing.Point(3, 286)
        Me.Lbl_Remarks.Name = "Lbl_Remarks"
        Me.Lbl_Remarks.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_Remarks.TabIndex = 157
        Me.Lbl_Remarks.Text = "Remarks"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(128, 55)
        Me.Txt_Ref.MaxLength = 249
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(168, 22)
        Me.Txt_Ref.TabIndex = 1
        Me.Txt_Ref.TabStop = False
        '
        'Panel_ChqClearanceStatus
        '
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Panel3)
        Me.Panel_ChqClearanceStatus.Controls.Add(Me.Label31)
        Me.Panel_ChqClearanceStatus.Location = New System.Drawing.Point(3, 510)
        Me.Panel_ChqClearanceStatus.Name = "Panel_ChqClearanceStatus"
        Me.Panel_ChqClearanceStatus.Size = New System.Drawing.Size(676, 119)
        Me.Panel_ChqClearanceStatus.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Dt_AnotherParty)
        Me.Panel3.Controls.Add(Me.Dt_BankCash)
        Me.Panel3.Controls.Add(Me.Rb_ClearingStatus4)
        Me.Panel3.Controls.Add(Me.Rb_ClearingStatus1)
        Me.Panel3.Controls.Add(Me.SlcMultiCombo_BankCash)
        Me.Panel3.Controls.Add(Me.Rb_ClearingStatus2)
        Me.Panel3.Controls.Add(Me.SlcMultiCombo_AnotherParty)
        Me.Panel3.Controls.Add(Me.Rb_ClearingStatus3)
        Me.Panel3.Location = New System.Drawing.Point(1, 36)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(662, 76)
        Me.Panel3.TabIndex = 12
        '
        'Dt_AnotherParty
        '
        Me.Dt_AnotherParty.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_AnotherParty.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_AnotherParty.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_AnotherParty.Location = New System.Drawing.Point(407, 21)
        Me.Dt_AnotherParty.Name = "Dt_AnotherParty"
        Me.Dt_AnotherParty.Size = New System.Drawing.Size(184, 22)
        Me.Dt_AnotherParty.TabIndex = 3
        Me.Dt_AnotherParty.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Dt_BankCash
        '
        Me.Dt_BankCash.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_BankCash.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_BankCash.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_BankCash.Location = New System.Drawing.Point(407, 47)
        Me.Dt_BankCash.Name = "Dt_BankCash"
        Me.Dt_BankCash.Size = New System.Drawing.Size(184, 22)
        Me.Dt_BankCash.TabIndex = 6
        Me.Dt_BankCash.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Rb_ClearingStatus4
        '
        Me.Rb_ClearingStatus4.AutoSize = True
        Me.Rb_ClearingStatus4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_ClearingStatus4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ClearingStatus4.Location = New System.Drawing.Point(117, 3)
        Me.Rb_ClearingStatus4.Name = "Rb_ClearingStatus4"
        Me.Rb_ClearingStatus4.Size = New System.Drawing.Size(108, 17)
        Me.Rb_ClearingStatus4.TabIndex = 7
        Me.Rb_ClearingStatus4.Text = "Void / Cancelled"
        Me.Rb_ClearingStatus4.UseVisualStyleBackColor = True
        '
        'Rb_ClearingStatus1
        '
        Me.Rb_ClearingStatus1.AutoSize = True
        Me.Rb_ClearingStatus1.Checked = True
        Me.Rb_ClearingStatus1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_ClearingStatus1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ClearingStatus1.Location = New System.Drawing.Point(5, 1)
        Me.Rb_ClearingStatus1.Name = "Rb_ClearingStatus1"
        Me.Rb_ClearingStatus1.Size = New System.Drawing.Size(103, 17)
        Me.Rb_ClearingStatus1.TabIndex = 0
        Me.Rb_ClearingStatus1.TabStop = True
        Me.Rb_ClearingStatus1.Text = "Not Yet Cleared"
        Me.Rb_ClearingStatus1.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_BankCash
        '
        Me.SlcMultiCombo_BankCash.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BankCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BankCash.Location = New System.Drawing.Point(115, 47)
        Me.SlcMultiCombo_BankCash.MyId = ""
        Me.SlcMultiCombo_BankCash.MyText = ""
        Me.SlcMultiCombo_BankCash.Name = "SlcMultiCombo_BankCash"
        Me.SlcMultiCombo_BankCash.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_BankCash.TabIndex = 5
        '
        'Rb_ClearingStatus2
        '
        Me.Rb_ClearingStatus2.AutoSize = True
        Me.Rb_ClearingStatus2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_ClearingStatus2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ClearingStatus2.Location = New System.Drawing.Point(5, 24)
        Me.Rb_ClearingStatus2.Name = "Rb_ClearingStatus2"
        Me.Rb_ClearingStatus2.Size = New System.Drawing.Size(109, 17)
        Me.Rb_ClearingStatus2.TabIndex = 1
        Me.Rb_ClearingStatus2.Text = "By Another Party"
        Me.Rb_ClearingStatus2.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_AnotherParty
        '
        Me.SlcMultiCombo_AnotherParty.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_AnotherParty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_AnotherParty.Location = New System.Drawing.Point(115, 21)
        Me.SlcMultiCombo_AnotherParty.MyId = ""
        Me.SlcMultiCombo_AnotherParty.MyText = ""
        Me.SlcMultiCombo_AnotherParty.Name = "SlcMultiCombo_AnotherParty"
        Me.SlcMultiCombo_AnotherParty.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_AnotherParty.TabIndex = 2
        '
        'Rb_ClearingStatus3
        '
        Me.Rb_ClearingStatus3.AutoSize = True
        Me.Rb_ClearingStatus3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rb_ClearingStatus3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ClearingStatus3.Location = New System.Drawing.Point(5, 47)
        Me.Rb_ClearingStatus3.Name = "Rb_ClearingStatus3"
        Me.Rb_ClearingStatus3.Size = New System.Drawing.Size(93, 17)
        Me.Rb_ClearingStatus3.TabIndex = 4
        Me.Rb_ClearingStatus3.Text = "By Bank/Cash"
        Me.Rb_ClearingStatus3.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(3, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(125, 25)
        Me.Label31.TabIndex = 196
        Me.Label31.Text = "Cheque Status"
        '
        'Txt_CustId
        '
        Me.Txt_CustId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CustId.Location = New System.Drawing.Point(128, 107)
        Me.Txt_CustId.MaxLength = 249
        Me.Txt_CustId.Name = "Txt_CustId"
        Me.Txt_CustId.Size = New System.Drawing.Size(105, 23)
        Me.Txt_CustId.TabIndex = 3
        '
        'Txt_TaxDeducted
        '
        Me.Txt_TaxDeducted.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TaxDeducted.Location = New System.Drawing.Point(128, 185)
        Me.Txt_TaxDeducted.MaxLength = 249
        Me.Txt_TaxDeducted.Name = "Txt_TaxDeducted"
        Me.Txt_TaxDeducted.Size = New System.Drawing.Size(132, 22)
        Me.Txt_TaxDeducted.TabIndex = 7
        '
        'Lbl_TaxDeducted
        '
        Me.Lbl_TaxDeducted.AutoSize = True
        Me.Lbl_TaxDeducted.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TaxDeducted.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxDeducted.Location = New System.Drawing.Point(3, 182)
        Me.Lbl_TaxDeducted.Name = "Lbl_TaxDeducted"
        Me.Lbl_TaxDeducted.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_TaxDeducted.TabIndex = 195
        Me.Lbl_TaxDeducted.Text = "Tax Ded."
        '
        'Txt_DiscGiven
        '
        Me.Txt_DiscGiven.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DiscGiven.Location = New System.Drawing.Point(128, 159)
        Me.Txt_DiscGiven.MaxLength = 249
        Me.Txt_DiscGiven.Name = "Txt_DiscGiven"
        Me.Txt_DiscGiven.Size = New System.Drawing.Size(132, 22)
        Me.Txt_DiscGiven.TabIndex = 6
        '
        'Lbl_DiscGiven
        '
        Me.Lbl_DiscGiven.AutoSize = True
        Me.Lbl_DiscGiven.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DiscGiven.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscGiven.Location = New System.Drawing.Point(3, 156)
        Me.Lbl_DiscGiven.Name = "Lbl_DiscGiven"
        Me.Lbl_DiscGiven.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_DiscGiven.TabIndex = 193
        Me.Lbl_DiscGiven.Text = "Disc Given"
        '
        'Txt_ChqAmount
        '
        Me.Txt_ChqAmount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChqAmount.Location = New System.Drawing.Point(128, 133)
        Me.Txt_ChqAmount.MaxLength = 249
        Me.Txt_ChqAmount.Name = "Txt_ChqAmount"
        Me.Txt_ChqAmount.Size = New System.Drawing.Size(132, 22)
        Me.Txt_ChqAmount.TabIndex = 5
        '
        'Lbl_ChqAmount
        '
        Me.Lbl_ChqAmount.AutoSize = True
        Me.Lbl_ChqAmount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChqAmount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ChqAmount.Location = New System.Drawing.Point(3, 130)
        Me.Lbl_ChqAmount.Name = "Lbl_ChqAmount"
        Me.Lbl_ChqAmount.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_ChqAmount.TabIndex = 191
        Me.Lbl_ChqAmount.Text = "Amount"
        '
        'Dt_ChqDated
        '
        Me.Dt_ChqDated.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ChqDated.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ChqDated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ChqDated.Location = New System.Drawing.Point(128, 211)
        Me.Dt_ChqDated.Name = "Dt_ChqDated"
        Me.Dt_ChqDated.Size = New System.Drawing.Size(175, 22)
        Me.Dt_ChqDated.TabIndex = 8
        '
        'Lbl_DtChqDated
        '
        Me.Lbl_DtChqDated.AutoSize = True
        Me.Lbl_DtChqDated.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DtChqDated.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DtChqDated.Location = New System.Drawing.Point(3, 208)
        Me.Lbl_DtChqDated.Name = "Lbl_DtChqDated"
        Me.Lbl_DtChqDated.Size = New System.Drawing.Size(62, 13)
        Me.Lbl_DtChqDated.TabIndex = 189
        Me.Lbl_DtChqDated.Text = "Chq Dated"
        '
        'Txt_ChqDetail
        '
        Me.Txt_ChqDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChqDetail.Location = New System.Drawing.Point(128, 237)
        Me.Txt_ChqDetail.Multiline = True
        Me.Txt_ChqDetail.Name = "Txt_ChqDetail"
        Me.Txt_ChqDetail.Size = New System.Drawing.Size(219, 46)
        Me.Txt_ChqDetail.TabIndex = 9
        '
        'Lbl_ChqDetail
        '
        Me.Lbl_ChqDetail.AutoSize = True
        Me.Lbl_ChqDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChqDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ChqDetail.Location = New System.Drawing.Point(3, 234)
        Me.Lbl_ChqDetail.Name = "Lbl_ChqDetail"
        Me.Lbl_ChqDetail.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_ChqDetail.TabIndex = 187
        Me.Lbl_ChqDetail.Text = "Chq Detail"
        '
        'Lbl_Representative
        '
        Me.Lbl_Representative.AutoSize = True
        Me.Lbl_Representative.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Representative.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Representative.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Representative.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_Representative.Name = "Lbl_Representative"
        Me.Lbl_Representative.Size = New System.Drawing.Size(106, 13)
        Me.Lbl_Representative.TabIndex = 185
        Me.Lbl_Representative.Text = "Our Representative"
        '
        'Cmb_Representative
        '
        Me.Cmb_Representative.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Representative.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Representative.FormattingEnabled = True
        Me.Cmb_Representative.Location = New System.Drawing.Point(128, 81)
        Me.Cmb_Representative.Name = "Cmb_Representative"
        Me.Cmb_Representative.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Representative.TabIndex = 3
        Me.Cmb_Representative.TabStop = False
        '
        'Lbl_Middleman
        '
        Me.Lbl_Middleman.AutoSize = True
        Me.Lbl_Middleman.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Middleman.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Middleman.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Middleman.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_Middleman.Name = "Lbl_Middleman"
        Me.Lbl_Middleman.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_Middleman.TabIndex = 183
        Me.Lbl_Middleman.Text = "Middleman"
        '
        'Cmb_Middleman
        '
        Me.Cmb_Middleman.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Middleman.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Middleman.FormattingEnabled = True
        Me.Cmb_Middleman.Location = New System.Drawing.Point(128, 55)
        Me.Cmb_Middleman.Name = "Cmb_Middleman"
        Me.Cmb_Middleman.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Middleman.TabIndex = 2
        Me.Cmb_Middleman.TabStop = False
        '
        'Lbl_Location
        '
        Me.Lbl_Location.AutoSize = True
        Me.Lbl_Location.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Location.TabIndex = 181
        Me.Lbl_Location.Text = "Location"
        '
        'Cmb_Location
        '
        Me.Cmb_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Location.FormattingEnabled = True
        Me.Cmb_Location.Location = New System.Drawing.Point(128, 29)
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Location.TabIndex = 1
        Me.Cmb_Location.TabStop = False
        '
        'Lbl_LetterHead
        '
        Me.Lbl_LetterHead.AutoSize = True
        Me.Lbl_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LetterHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_LetterHead.TabIndex = 171
        Me.Lbl_LetterHead.Text = "Head"
        '
        'Cmb_LetterHead
        '
        Me.Cmb_LetterHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHead.FormattingEnabled = True
        Me.Cmb_LetterHead.Location = New System.Drawing.Point(128, 29)
        Me.Cmb_LetterHead.Name = "Cmb_LetterHead"
        Me.Cmb_LetterHead.Size = New System.Drawing.Size(168, 21)
        Me.Cmb_LetterHead.TabIndex = 0
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(128, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(105, 22)
        Me.Txt_DisplayId.TabIndex = 5
        '
        'Lbl_CustType
        '
        Me.Lbl_CustType.AutoSize = True
        Me.Lbl_CustType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_CustType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustType.Location = New System.Drawing.Point(3, 208)
        Me.Lbl_CustType.Name = "Lbl_CustType"
        Me.Lbl_CustType.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_CustType.TabIndex = 168
        Me.Lbl_CustType.Text = "Party Type"
        '
        'Txt_CustType
        '
        Me.Txt_CustType.BackColor = System.Drawing.Color.White
        Me.Txt_CustType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustType.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustType.Location = New System.Drawing.Point(128, 208)
        Me.Txt_CustType.Name = "Txt_CustType"
        Me.Txt_CustType.Size = New System.Drawing.Size(277, 23)
        Me.Txt_CustType.TabIndex = 167
        Me.Txt_CustType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(128, 133)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 4
        '
        'Txt_CustomerCellNo
        '
        Me.Txt_CustomerCellNo.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerCellNo.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerCellNo.Location = New System.Drawing.Point(128, 156)
        Me.Txt_CustomerCellNo.Name = "Txt_CustomerCellNo"
        Me.Txt_CustomerCellNo.Size = New System.Drawing.Size(277, 23)
        Me.Txt_CustomerCellNo.TabIndex = 166
        Me.Txt_CustomerCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_CustomerDetail
        '
        Me.Txt_CustomerDetail.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerDetail.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerDetail.Location = New System.Drawing.Point(128, 182)
        Me.Txt_CustomerDetail.Name = "Txt_CustomerDetail"
        Me.Txt_CustomerDetail.Size = New System.Drawing.Size(277, 23)
        Me.Txt_CustomerDetail.TabIndex = 165
        Me.Txt_CustomerDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_CustId
        '
        Me.Lbl_CustId.AutoSize = True
        Me.Lbl_CustId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustId.Location = New System.Drawing.Point(3, 104)
        Me.Lbl_CustId.Name = "Lbl_CustId"
        Me.Lbl_CustId.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_CustId.TabIndex = 162
        Me.Lbl_CustId.Text = "Party #"
        '
        'Lbl_Ref
        '
        Me.Lbl_Ref.AutoSize = True
        Me.Lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Ref.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_Ref.Name = "Lbl_Ref"
        Me.Lbl_Ref.Size = New System.Drawing.Size(27, 13)
        Me.Lbl_Ref.TabIndex = 161
        Me.Lbl_Ref.Text = "Ref."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "Trans #"
        '
        'Grd_SaleReceipt
        '
        Me.Grd_SaleReceipt.AllowUserToAddRows = False
        Me.Grd_SaleReceipt.AllowUserToDeleteRows = False
        Me.Grd_SaleReceipt.AllowUserToResizeColumns = False
        Me.Grd_SaleReceipt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_SaleReceipt.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_SaleReceipt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_SaleReceipt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_SaleReceipt.GridColor = System.Drawing.Color.White
        Me.Grd_SaleReceipt.Location = New System.Drawing.Point(3, 34)
        Me.Grd_SaleReceipt.MultiSelect = False
        Me.Grd_SaleReceipt.Name = "Grd_SaleReceipt"
        Me.Grd_SaleReceipt.ReadOnly = True
        Me.Grd_SaleReceipt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_SaleReceipt.ShowCellErrors = False
        Me.Grd_SaleReceipt.ShowEditingIcon = False
        Me.Grd_SaleReceipt.ShowRowErrors = False
        Me.Grd_SaleReceipt.Size = New System.Drawing.Size(175, 261)
        Me.Grd_SaleReceipt.TabIndex = 0
        '
        'Panel_Detail
        '
        Me.Panel_Detail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.Panel_Detail.Controls.Add(Me.Tb_AddDeleteEditD)
        Me.Panel_Detail.Controls.Add(Me.Grd_SaleReceipt)
        Me.Panel_Detail.Controls.Add(Me.Lbl_TOTAL)
        Me.Panel_Detail.Controls.Add(Me.Txt_GrandTotal)
        Me.Panel_Detail.Location = New System.Drawing.Point(691, 288)
        Me.Panel_Detail.Name = "Panel_Detail"
        Me.Panel_Detail.Size = New System.Drawing.Size(181, 335)
        Me.Panel_Detail.TabIndex = 3
        '
        'Tb_AddDeleteEditD
        '
        Me.Tb_AddDeleteEditD.BackColor = System.Drawing.Color.Gold
        Me.Tb_AddDeleteEditD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddD, Me.Tb_DeleteD, Me.Tb_EditD})
        Me.Tb_AddDeleteEditD.Location = New System.Drawing.Point(9, 4)
        Me.Tb_AddDeleteEditD.Name = "Tb_AddDeleteEditD"
        Me.Tb_AddDeleteEditD.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEditD.TabIndex = 24
        Me.Tb_AddDeleteEditD.Text = "ToolStrip3"
        '
        'Tb_AddD
        '
        Me.Tb_AddD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_AddD.Image = CType(resources.GetObject("Tb_AddD.Image"), System.Drawing.Image)
        Me.Tb_AddD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddD.Name = "Tb_AddD"
        Me.Tb_AddD.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddD.Text = "&Add"
        '
        'Tb_DeleteD
        '
        Me.Tb_DeleteD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteD.Image = CType(resources.GetObject("Tb_DeleteD.Image"), System.Drawing.Image)
        Me.Tb_DeleteD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteD.Name = "Tb_DeleteD"
        Me.Tb_DeleteD.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteD.Text = "&Delete"
        '
        'Tb_EditD
        '
        Me.Tb_EditD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_EditD.Image = CType(resources.GetObject("Tb_EditD.Image"), System.Drawing.Image)
        Me.Tb_EditD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditD.Name = "Tb_EditD"
        Me.Tb_EditD.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditD.Text = "&Edit"
        '
        'Lbl_TOTAL
        '
        Me.Lbl_TOTAL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_TOTAL.AutoSize = True
        Me.Lbl_TOTAL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TOTAL.ForeColor = System.Drawing.Color.ForestGreen
        Me.Lbl_TOTAL.Location = New System.Drawing.Point(35, 303)
        Me.Lbl_TOTAL.Name = "Lbl_TOTAL"
        Me.Lbl_TOTAL.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_TOTAL.TabIndex = 179
        Me.Lbl_TOTAL.Text = "TOTAL"
        '
        'Txt_GrandTotal
        '
        Me.Txt_GrandTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_GrandTotal.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_GrandTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GrandTotal.ForeColor = System.Drawing.Color.Transparent
        Me.Txt_GrandTotal.Location = New System.Drawing.Point(77, 303)
        Me.Txt_GrandTotal.Name = "Txt_GrandTotal"
        Me.Txt_GrandTotal.Size = New System.Drawing.Size(99, 24)
        Me.Txt_GrandTotal.TabIndex = 186
        Me.Txt_GrandTotal.Text = "T O T A L"
        Me.Txt_GrandTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_PartyLedger
        '
        Me.Lbl_PartyLedger.AutoSize = True
        Me.Lbl_PartyLedger.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyLedger.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PartyLedger.Location = New System.Drawing.Point(6, 7)
        Me.Lbl_PartyLedger.Name = "Lbl_PartyLedger"
        Me.Lbl_PartyLedger.Size = New System.Drawing.Size(102, 17)
        Me.Lbl_PartyLedger.TabIndex = 198
        Me.Lbl_PartyLedger.Text = "Ledger/ Balance"
        '
        'Grd_PartyLedger
        '
        Me.Grd_PartyLedger.AllowUserToAddRows = False
        Me.Grd_PartyLedger.AllowUserToDeleteRows = False
        Me.Grd_PartyLedger.AllowUserToResizeColumns = False
        Me.Grd_PartyLedger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyLedger.GridColor = System.Drawing.Color.White
        Me.Grd_PartyLedger.Location = New System.Drawing.Point(9, 35)
        Me.Grd_PartyLedger.MultiSelect = False
        Me.Grd_PartyLedger.Name = "Grd_PartyLedger"
        Me.Grd_PartyLedger.ReadOnly = True
        Me.Grd_PartyLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyLedger.Size = New System.Drawing.Size(1241, 355)
        Me.Grd_PartyLedger.TabIndex = 197
        '
        'Cmd_ShowPartyLedger
        '
        Me.Cmd_ShowPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyLedger.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyLedger.Location = New System.Drawing.Point(1172, 3)
        Me.Cmd_ShowPartyLedger.Name = "Cmd_ShowPartyLedger"
        Me.Cmd_ShowPartyLedger.Size = New System.Drawing.Size(29, 28)
        Me.Cmd_ShowPartyLedger.TabIndex = 26
        Me.Cmd_ShowPartyLedger.Text = "?"
        Me.Cmd_ShowPartyLedger.UseVisualStyleBackColor = False
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(399, 7)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(32, 17)
        Me.Lbl_PartyBalance.TabIndex = 200
        Me.Lbl_PartyBalance.Text = "0.00"
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.TabMain_Entry)
        Me.Tab_Main.Controls.Add(Me.TabMain_EntryByScan)
        Me.Tab_Main.Controls.Add(Me.TabMain_Status)
        Me.Tab_Main.Controls.Add(Me.TabMain_Subscription)
        Me.Tab_Main.Controls.Add(Me.TabMain_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(5, 77)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1287, 660)
        Me.Tab_Main.TabIndex = 2
        '
        'TabMain_Entry
        '
        Me.TabMain_Entry.BackColor = System.Drawing.Color.White
        Me.TabMain_Entry.Controls.Add(Me.ULabelX1)
        Me.TabMain_Entry.Controls.Add(Me.Panel_Detail)
        Me.TabMain_Entry.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabMain_Entry.Controls.Add(Me.Panel_Schedule)
        Me.TabMain_Entry.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_Entry.Name = "TabMain_Entry"
        Me.TabMain_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain_Entry.Size = New System.Drawing.Size(1279, 622)
        Me.TabMain_Entry.TabIndex = 0
        Me.TabMain_Entry.Text = "Entry"
        Me.TabMain_Entry.UseVisualStyleBackColor = True
        '
        'ULabelX1
        '
        Me.ULabelX1.BorderColor = System.Drawing.Color.White
        Me.ULabelX1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1.BorderStyle = CType(3, iGreen.Controls.uControls.uLabelX.Common.BorderStyles)
        Me.ULabelX1.BorderWidth = 1.0!
        Me.ULabelX1.Image = Nothing
        Me.ULabelX1.Location = New System.Drawing.Point(944, 5)
        Me.ULabelX1.Name = "ULabelX1"
        Me.ULabelX1.Size = New System.Drawing.Size(72, 23)
        Me.ULabelX1.Text = "uLabelX1"
        Me.ULabelX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel_ChqClearanceStatus)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(6, 7)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(941, 616)
        Me.FlowLayoutPanel1.TabIndex = 5
        '
        'Tlp1
        '
        Me.Tlp1.AutoSize = True
        Me.Tlp1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp1.Controls.Add(Me.Txt_JobDetails, 1, 11)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_SubJob, 1, 12)
        Me.Tlp1.Controls.Add(Me.Lbl_Schedule, 0, 9)
        Me.Tlp1.Controls.Add(Me.Txt_CandidateDetails, 1, 14)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Candidates, 1, 13)
        Me.Tlp1.Controls.Add(Me.Lbl_Candidates, 0, 13)
        Me.Tlp1.Controls.Add(Me.Lbl_CustomerDetail, 0, 7)
        Me.Tlp1.Controls.Add(Me.Lbl_CustomerCellNo, 0, 6)
        Me.Tlp1.Controls.Add(Me.Lbl_SlcMultiComboCustomer, 0, 5)
        Me.Tlp1.Controls.Add(Me.Txt_CustType, 1, 8)
        Me.Tlp1.Controls.Add(Me.Lbl_CustType, 0, 8)
        Me.Tlp1.Controls.Add(Me.Txt_CustomerDetail, 1, 7)
        Me.Tlp1.Controls.Add(Me.Txt_CustomerCellNo, 1, 6)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Customer, 1, 5)
        Me.Tlp1.Controls.Add(Me.Txt_CustId, 1, 4)
        Me.Tlp1.Controls.Add(Me.Lbl_CustId, 0, 4)
        Me.Tlp1.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp1.Controls.Add(Me.Lbl_LetterHead, 0, 1)
        Me.Tlp1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp1.Controls.Add(Me.Cmb_LetterHead, 1, 1)
        Me.Tlp1.Controls.Add(Me.Dt_SaleReceipt, 1, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_DtSaleReceipt, 0, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_Ref, 0, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Ref, 1, 2)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Schedule, 1, 9)
        Me.Tlp1.Controls.Add(Me.Label24, 0, 10)
        Me.Tlp1.Controls.Add(Me.Label25, 0, 12)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Job, 1, 10)
        Me.Tlp1.Location = New System.Drawing.Point(3, 3)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 15
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp1.Size = New System.Drawing.Size(415, 501)
        Me.Tlp1.TabIndex = 0
        '
        'Txt_JobDetails
        '
        Me.Txt_JobDetails.BackColor = System.Drawing.Color.White
        Me.Txt_JobDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_JobDetails.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobDetails.Location = New System.Drawing.Point(128, 286)
        Me.Txt_JobDetails.Name = "Txt_JobDetails"
        Me.Txt_JobDetails.Size = New System.Drawing.Size(284, 150)
        Me.Txt_JobDetails.TabIndex = 167
        Me.Txt_JobDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_SubJob
        '
        Me.SlcMultiCombo_SubJob.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_SubJob.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_SubJob.Location = New System.Drawing.Point(128, 439)
        Me.SlcMultiCombo_SubJob.MyId = ""
        Me.SlcMultiCombo_SubJob.MyText = ""
        Me.SlcMultiCombo_SubJob.Name = "SlcMultiCombo_SubJob"
        Me.SlcMultiCombo_SubJob.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_SubJob.TabIndex = 7
        '
        'Lbl_Schedule
        '
        Me.Lbl_Schedule.AutoSize = True
        Me.Lbl_Schedule.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Schedule.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Schedule.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Schedule.Location = New System.Drawing.Point(3, 234)
        Me.Lbl_Schedule.Name = "Lbl_Schedule"
        Me.Lbl_Schedule.Size = New System.Drawing.Size(109, 13)
        Me.Lbl_Schedule.TabIndex = 187
        Me.Lbl_Schedule.Text = "Schedule No./Detail"
        '
        'Txt_CandidateDetails
        '
        Me.Txt_CandidateDetails.AutoSize = True
        Me.Txt_CandidateDetails.BackColor = System.Drawing.Color.White
        Me.Txt_CandidateDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_CandidateDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CandidateDetails.ForeColor = System.Drawing.Color.Black
        Me.Txt_CandidateDetails.Location = New System.Drawing.Point(128, 488)
        Me.Txt_CandidateDetails.Name = "Txt_CandidateDetails"
        Me.Txt_CandidateDetails.Size = New System.Drawing.Size(284, 13)
        Me.Txt_CandidateDetails.TabIndex = 168
        Me.Txt_CandidateDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Candidates
        '
        Me.SlcMultiCombo_Candidates.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Candidates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Candidates.Location = New System.Drawing.Point(128, 465)
        Me.SlcMultiCombo_Candidates.MyId = ""
        Me.SlcMultiCombo_Candidates.MyText = ""
        Me.SlcMultiCombo_Candidates.Name = "SlcMultiCombo_Candidates"
        Me.SlcMultiCombo_Candidates.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Candidates.TabIndex = 8
        '
        'Lbl_Candidates
        '
        Me.Lbl_Candidates.AutoSize = True
        Me.Lbl_Candidates.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Candidates.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Candidates.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Candidates.Location = New System.Drawing.Point(3, 462)
        Me.Lbl_Candidates.Name = "Lbl_Candidates"
        Me.Lbl_Candidates.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_Candidates.TabIndex = 190
        Me.Lbl_Candidates.Text = "Candidate"
        '
        'Lbl_CustomerDetail
        '
        Me.Lbl_CustomerDetail.AutoSize = True
        Me.Lbl_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustomerDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustomerDetail.Location = New System.Drawing.Point(3, 182)
        Me.Lbl_CustomerDetail.Name = "Lbl_CustomerDetail"
        Me.Lbl_CustomerDetail.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_CustomerDetail.TabIndex = 174
        Me.Lbl_CustomerDetail.Text = "Party Detail"
        '
        'Lbl_CustomerCellNo
        '
        Me.Lbl_CustomerCellNo.AutoSize = True
        Me.Lbl_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustomerCellNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustomerCellNo.Location = New System.Drawing.Point(3, 156)
        Me.Lbl_CustomerCellNo.Name = "Lbl_CustomerCellNo"
        Me.Lbl_CustomerCellNo.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_CustomerCellNo.TabIndex = 173
        Me.Lbl_CustomerCellNo.Text = "Party Cell #"
        '
        'Lbl_SlcMultiComboCustomer
        '
        Me.Lbl_SlcMultiComboCustomer.AutoSize = True
        Me.Lbl_SlcMultiComboCustomer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SlcMultiComboCustomer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SlcMultiComboCustomer.Location = New System.Drawing.Point(3, 130)
        Me.Lbl_SlcMultiComboCustomer.Name = "Lbl_SlcMultiComboCustomer"
        Me.Lbl_SlcMultiComboCustomer.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_SlcMultiComboCustomer.TabIndex = 172
        Me.Lbl_SlcMultiComboCustomer.Text = "Party Name"
        '
        'SlcMultiCombo_Schedule
        '
        Me.SlcMultiCombo_Schedule.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Schedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Schedule.Location = New System.Drawing.Point(128, 237)
        Me.SlcMultiCombo_Schedule.MyId = ""
        Me.SlcMultiCombo_Schedule.MyText = ""
        Me.SlcMultiCombo_Schedule.Name = "SlcMultiCombo_Schedule"
        Me.SlcMultiCombo_Schedule.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Schedule.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(3, 260)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 13)
        Me.Label24.TabIndex = 188
        Me.Label24.Text = "Job No."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(3, 436)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(49, 13)
        Me.Label25.TabIndex = 189
        Me.Label25.Text = "Sub-Job"
        '
        'SlcMultiCombo_Job
        '
        Me.SlcMultiCombo_Job.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Job.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Job.Location = New System.Drawing.Point(128, 263)
        Me.SlcMultiCombo_Job.MyId = ""
        Me.SlcMultiCombo_Job.MyText = ""
        Me.SlcMultiCombo_Job.Name = "SlcMultiCombo_Job"
        Me.SlcMultiCombo_Job.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Job.TabIndex = 6
        '
        'Tlp2
        '
        Me.Tlp2.AutoSize = True
        Me.Tlp2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp2.ColumnCount = 2
        Me.Tlp2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp2.Controls.Add(Me.SlcMultiCombo_Tag, 1, 0)
        Me.Tlp2.Controls.Add(Me.Cmb_Currency, 1, 4)
        Me.Tlp2.Controls.Add(Me.Lbl_Tag, 0, 0)
        Me.Tlp2.Controls.Add(Me.Lbl_Currency, 0, 4)
        Me.Tlp2.Controls.Add(Me.Lbl_ChqAmount, 0, 5)
        Me.Tlp2.Controls.Add(Me.Txt_ChqAmount, 1, 5)
        Me.Tlp2.Controls.Add(Me.Lbl_DiscGiven, 0, 6)
        Me.Tlp2.Controls.Add(Me.Txt_DiscGiven, 1, 6)
        Me.Tlp2.Controls.Add(Me.Lbl_TaxDeducted, 0, 7)
        Me.Tlp2.Controls.Add(Me.Txt_TaxDeducted, 1, 7)
        Me.Tlp2.Controls.Add(Me.Lbl_DtChqDated, 0, 8)
        Me.Tlp2.Controls.Add(Me.Dt_ChqDated, 1, 8)
        Me.Tlp2.Controls.Add(Me.Lbl_ChqDetail, 0, 9)
        Me.Tlp2.Controls.Add(Me.Txt_ChqDetail, 1, 9)
        Me.Tlp2.Controls.Add(Me.Cmb_Representative, 1, 3)
        Me.Tlp2.Controls.Add(Me.Lbl_Representative, 0, 3)
        Me.Tlp2.Controls.Add(Me.Lbl_Remarks, 0, 10)
        Me.Tlp2.Controls.Add(Me.Txt_Remarks, 1, 10)
        Me.Tlp2.Controls.Add(Me.Cmb_Middleman, 1, 2)
        Me.Tlp2.Controls.Add(Me.Lbl_Location, 0, 1)
        Me.Tlp2.Controls.Add(Me.Lbl_Middleman, 0, 2)
        Me.Tlp2.Controls.Add(Me.Cmb_Location, 1, 1)
        Me.Tlp2.Location = New System.Drawing.Point(424, 3)
        Me.Tlp2.Name = "Tlp2"
        Me.Tlp2.RowCount = 11
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.Tlp2.Size = New System.Drawing.Size(408, 338)
        Me.Tlp2.TabIndex = 1
        '
        'SlcMultiCombo_Tag
        '
        Me.SlcMultiCombo_Tag.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Tag.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_Tag.MyId = ""
        Me.SlcMultiCombo_Tag.MyText = ""
        Me.SlcMultiCombo_Tag.Name = "SlcMultiCombo_Tag"
        Me.SlcMultiCombo_Tag.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Tag.TabIndex = 0
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Currency.FormattingEnabled = True
        Me.Cmb_Currency.Location = New System.Drawing.Point(128, 107)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Currency.TabIndex = 4
        '
        'Lbl_Tag
        '
        Me.Lbl_Tag.AutoSize = True
        Me.Lbl_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Tag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tag.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Tag.Name = "Lbl_Tag"
        Me.Lbl_Tag.Size = New System.Drawing.Size(26, 13)
        Me.Lbl_Tag.TabIndex = 199
        Me.Lbl_Tag.Text = "Tag"
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Currency.Location = New System.Drawing.Point(3, 104)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_Currency.TabIndex = 187
        Me.Lbl_Currency.Text = "Currency"
        '
        'Panel_Schedule
        '
        Me.Panel_Schedule.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Schedule.Controls.Add(Me.Label23)
        Me.Panel_Schedule.Controls.Add(Me.Grd_Schedule)
        Me.Panel_Schedule.Location = New System.Drawing.Point(953, 12)
        Me.Panel_Schedule.Name = "Panel_Schedule"
        Me.Panel_Schedule.Size = New System.Drawing.Size(320, 612)
        Me.Panel_Schedule.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(3, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(83, 25)
        Me.Label23.TabIndex = 197
        Me.Label23.Text = "Schedule"
        '
        'Grd_Schedule
        '
        Me.Grd_Schedule.AllowUserToAddRows = False
        Me.Grd_Schedule.AllowUserToDeleteRows = False
        Me.Grd_Schedule.AllowUserToResizeColumns = False
        Me.Grd_Schedule.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Schedule.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Schedule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Schedule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Schedule.GridColor = System.Drawing.Color.White
        Me.Grd_Schedule.Location = New System.Drawing.Point(3, 30)
        Me.Grd_Schedule.MultiSelect = False
        Me.Grd_Schedule.Name = "Grd_Schedule"
        Me.Grd_Schedule.ReadOnly = True
        Me.Grd_Schedule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Schedule.ShowCellErrors = False
        Me.Grd_Schedule.ShowEditingIcon = False
        Me.Grd_Schedule.ShowRowErrors = False
        Me.Grd_Schedule.Size = New System.Drawing.Size(314, 573)
        Me.Grd_Schedule.TabIndex = 0
        '
        'TabMain_EntryByScan
        '
        Me.TabMain_EntryByScan.Controls.Add(Me.Txt_ScancodeDisplayId)
        Me.TabMain_EntryByScan.Controls.Add(Me.Label14)
        Me.TabMain_EntryByScan.Controls.Add(Me.Cmd_ScanCodeSave)
        Me.TabMain_EntryByScan.Controls.Add(Me.Txt_ScanCodePartyId)
        Me.TabMain_EntryByScan.Controls.Add(Me.Label7)
        Me.TabMain_EntryByScan.Controls.Add(Me.Txt_ScanCodeDisc)
        Me.TabMain_EntryByScan.Controls.Add(Me.Label6)
        Me.TabMain_EntryByScan.Controls.Add(Me.Txt_ScanCodeAmount)
        Me.TabMain_EntryByScan.Controls.Add(Me.Label5)
        Me.TabMain_EntryByScan.Controls.Add(Me.Label4)
        Me.TabMain_EntryByScan.Controls.Add(Me.Txt_ScanCodeEntry)
        Me.TabMain_EntryByScan.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_EntryByScan.Name = "TabMain_EntryByScan"
        Me.TabMain_EntryByScan.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain_EntryByScan.Size = New System.Drawing.Size(1279, 622)
        Me.TabMain_EntryByScan.TabIndex = 5
        Me.TabMain_EntryByScan.Text = "Entry/Scan"
        Me.TabMain_EntryByScan.UseVisualStyleBackColor = True
        '
        'Txt_ScancodeDisplayId
        '
        Me.Txt_ScancodeDisplayId.AutoSize = True
        Me.Txt_ScancodeDisplayId.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ScancodeDisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ScancodeDisplayId.Location = New System.Drawing.Point(217, 198)
        Me.Txt_ScancodeDisplayId.Name = "Txt_ScancodeDisplayId"
        Me.Txt_ScancodeDisplayId.Size = New System.Drawing.Size(22, 25)
        Me.Txt_ScancodeDisplayId.TabIndex = 198
        Me.Txt_ScancodeDisplayId.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(23, 198)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(178, 25)
        Me.Label14.TabIndex = 197
        Me.Label14.Text = "Last Entry Saved at :"
        '
        'Cmd_ScanCodeSave
        '
        Me.Cmd_ScanCodeSave.BackColor = System.Drawing.Color.YellowGreen
        Me.Cmd_ScanCodeSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ScanCodeSave.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Cmd_ScanCodeSave.ForeColor = System.Drawing.Color.White
        Me.Cmd_ScanCodeSave.Location = New System.Drawing.Point(276, 68)
        Me.Cmd_ScanCodeSave.Name = "Cmd_ScanCodeSave"
        Me.Cmd_ScanCodeSave.Size = New System.Drawing.Size(102, 106)
        Me.Cmd_ScanCodeSave.TabIndex = 4
        Me.Cmd_ScanCodeSave.Text = "&S A V E"
        Me.Cmd_ScanCodeSave.UseVisualStyleBackColor = False
        '
        'Txt_ScanCodePartyId
        '
        Me.Txt_ScanCodePartyId.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Txt_ScanCodePartyId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ScanCodePartyId.Location = New System.Drawing.Point(125, 68)
        Me.Txt_ScanCodePartyId.MaxLength = 249
        Me.Txt_ScanCodePartyId.Name = "Txt_ScanCodePartyId"
        Me.Txt_ScanCodePartyId.Size = New System.Drawing.Size(132, 33)
        Me.Txt_ScanCodePartyId.TabIndex = 1
        Me.Txt_ScanCodePartyId.Text = "0"
        Me.Txt_ScanCodePartyId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(23, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 25)
        Me.Label7.TabIndex = 196
        Me.Label7.Text = "Party #"
        '
        'Txt_ScanCodeDisc
        '
        Me.Txt_ScanCodeDisc.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Txt_ScanCodeDisc.Location = New System.Drawing.Point(125, 147)
        Me.Txt_ScanCodeDisc.MaxLength = 249
        Me.Txt_ScanCodeDisc.Name = "Txt_ScanCodeDisc"
        Me.Txt_ScanCodeDisc.Size = New System.Drawing.Size(132, 33)
        Me.Txt_ScanCodeDisc.TabIndex = 3
        Me.Txt_ScanCodeDisc.Text = "0"
        Me.Txt_ScanCodeDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(23, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 25)
        Me.Label6.TabIndex = 194
        Me.Label6.Text = "Disc Given"
        '
        'Txt_ScanCodeAmount
        '
        Me.Txt_ScanCodeAmount.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Txt_ScanCodeAmount.Location = New System.Drawing.Point(125, 108)
        Me.Txt_ScanCodeAmount.MaxLength = 249
        Me.Txt_ScanCodeAmount.Name = "Txt_ScanCodeAmount"
        Me.Txt_ScanCodeAmount.Size = New System.Drawing.Size(132, 33)
        Me.Txt_ScanCodeAmount.TabIndex = 2
        Me.Txt_ScanCodeAmount.Text = "0"
        Me.Txt_ScanCodeAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(23, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 25)
        Me.Label5.TabIndex = 192
        Me.Label5.Text = "Amount"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(18, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 25)
        Me.Label4.TabIndex = 162
        Me.Label4.Text = "Scan Code"
        '
        'Txt_ScanCodeEntry
        '
        Me.Txt_ScanCodeEntry.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ScanCodeEntry.ForeColor = System.Drawing.Color.White
        Me.Txt_ScanCodeEntry.Location = New System.Drawing.Point(125, 21)
        Me.Txt_ScanCodeEntry.MaxLength = 249
        Me.Txt_ScanCodeEntry.Name = "Txt_ScanCodeEntry"
        Me.Txt_ScanCodeEntry.Size = New System.Drawing.Size(253, 33)
        Me.Txt_ScanCodeEntry.TabIndex = 0
        Me.Txt_ScanCodeEntry.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabMain_Status
        '
        Me.TabMain_Status.Controls.Add(Me.Cmd_PrintPartyLedger)
        Me.TabMain_Status.Controls.Add(Me.Grd_PartyLedger)
        Me.TabMain_Status.Controls.Add(Me.Lbl_PartyBalance)
        Me.TabMain_Status.Controls.Add(Me.Lbl_PartyLedger)
        Me.TabMain_Status.Controls.Add(Me.Cmd_ShowPartyLedger)
        Me.TabMain_Status.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_Status.Name = "TabMain_Status"
        Me.TabMain_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain_Status.Size = New System.Drawing.Size(1279, 622)
        Me.TabMain_Status.TabIndex = 1
        Me.TabMain_Status.Text = "Status"
        Me.TabMain_Status.UseVisualStyleBackColor = True
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(1207, 5)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_PrintPartyLedger.TabIndex = 209
        Me.Cmd_PrintPartyLedger.Text = "P"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        '
        'TabMain_Subscription
        '
        Me.TabMain_Subscription.Controls.Add(Me.Cmd_ShowSubscription)
        Me.TabMain_Subscription.Controls.Add(Me.Tb_Subscription)
        Me.TabMain_Subscription.Controls.Add(Me.Grd_Subscription)
        Me.TabMain_Subscription.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_Subscription.Name = "TabMain_Subscription"
        Me.TabMain_Subscription.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain_Subscription.Size = New System.Drawing.Size(1279, 622)
        Me.TabMain_Subscription.TabIndex = 3
        Me.TabMain_Subscription.Text = "Subscription"
        Me.TabMain_Subscription.UseVisualStyleBackColor = True
        '
        'Cmd_ShowSubscription
        '
        Me.Cmd_ShowSubscription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowSubscription.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowSubscription.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowSubscription.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowSubscription.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowSubscription.Location = New System.Drawing.Point(1221, 3)
        Me.Cmd_ShowSubscription.Name = "Cmd_ShowSubscription"
        Me.Cmd_ShowSubscription.Size = New System.Drawing.Size(29, 28)
        Me.Cmd_ShowSubscription.TabIndex = 27
        Me.Cmd_ShowSubscription.Text = "?"
        Me.Cmd_ShowSubscription.UseVisualStyleBackColor = False
        '
        'Tb_Subscription
        '
        Me.Tb_Subscription.BackColor = System.Drawing.Color.Transparent
        Me.Tb_Subscription.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Subscription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Subscription.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Subscription.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_SubscriptionAdd, Me.Tb_SubscriptionDelete, Me.Tb_SubscriptionEdit})
        Me.Tb_Subscription.Location = New System.Drawing.Point(8, 5)
        Me.Tb_Subscription.Name = "Tb_Subscription"
        Me.Tb_Subscription.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Subscription.TabIndex = 21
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
        Me.Grd_Subscription.Location = New System.Drawing.Point(6, 33)
        Me.Grd_Subscription.MultiSelect = False
        Me.Grd_Subscription.Name = "Grd_Subscription"
        Me.Grd_Subscription.ReadOnly = True
        Me.Grd_Subscription.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Subscription.Size = New System.Drawing.Size(1244, 369)
        Me.Grd_Subscription.TabIndex = 20
        '
        'TabMain_List
        '
        Me.TabMain_List.BackColor = System.Drawing.Color.GhostWhite
        Me.TabMain_List.Controls.Add(Me.Panel_List)
        Me.TabMain_List.Controls.Add(Me.tb_ResultActions)
        Me.TabMain_List.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_List.Name = "TabMain_List"
        Me.TabMain_List.Size = New System.Drawing.Size(1279, 622)
        Me.TabMain_List.TabIndex = 2
        Me.TabMain_List.Text = "List"
        Me.TabMain_List.UseVisualStyleBackColor = True
        '
        'Panel_List
        '
        Me.Panel_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_List.BackColor = System.Drawing.Color.White
        Me.Panel_List.Controls.Add(Me.Lbl_TagFind)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_TagFind)
        Me.Panel_List.Controls.Add(Me.Panel_ChangeTag)
        Me.Panel_List.Controls.Add(Me.Label26)
        Me.Panel_List.Controls.Add(Me.Txt_ChequeAmountFrom)
        Me.Panel_List.Controls.Add(Me.Label27)
        Me.Panel_List.Controls.Add(Me.Txt_ChequeAmountTo)
        Me.Panel_List.Controls.Add(Me.Label2)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_ZoneFind)
        Me.Panel_List.Controls.Add(Me.Chk_ZoneFind)
        Me.Panel_List.Controls.Add(Me.Lbl_ZoneFind)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_BuildingFind)
        Me.Panel_List.Controls.Add(Me.Chk_BuildingFind)
        Me.Panel_List.Controls.Add(Me.Txt_ForwardToAnotherAccountFindId)
        Me.Panel_List.Controls.Add(Me.Txt_CustFindId)
        Me.Panel_List.Controls.Add(Me.Panel_Find)
        Me.Panel_List.Controls.Add(Me.Dt_ToIssue)
        Me.Panel_List.Controls.Add(Me.Label16)
        Me.Panel_List.Controls.Add(Me.Dt_FromIssue)
        Me.Panel_List.Controls.Add(Me.Label18)
        Me.Panel_List.Controls.Add(Me.Label32)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_ForwardToAnotherAccountFind)
        Me.Panel_List.Controls.Add(Me.Panel_Forward)
        Me.Panel_List.Controls.Add(Me.Label13)
        Me.Panel_List.Controls.Add(Me.Label22)
        Me.Panel_List.Controls.Add(Me.Dt_ToChq)
        Me.Panel_List.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Panel_List.Controls.Add(Me.Label11)
        Me.Panel_List.Controls.Add(Me.Label21)
        Me.Panel_List.Controls.Add(Me.Dt_FromChq)
        Me.Panel_List.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Panel_List.Controls.Add(Me.Label12)
        Me.Panel_List.Controls.Add(Me.Label20)
        Me.Panel_List.Controls.Add(Me.Label10)
        Me.Panel_List.Controls.Add(Me.Dt_From)
        Me.Panel_List.Controls.Add(Me.Cmb_ChqStatusFind)
        Me.Panel_List.Controls.Add(Me.Label19)
        Me.Panel_List.Controls.Add(Me.Txt_ChqDetailFind)
        Me.Panel_List.Controls.Add(Me.Dt_To)
        Me.Panel_List.Controls.Add(Me.Label3)
        Me.Panel_List.Controls.Add(Me.Label17)
        Me.Panel_List.Controls.Add(Me.Grd_Results)
        Me.Panel_List.Controls.Add(Me.Cmd_ShowResults)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_CustomerFind)
        Me.Panel_List.Controls.Add(Me.Cmb_LetterHeadFind)
        Me.Panel_List.Location = New System.Drawing.Point(3, 3)
        Me.Panel_List.Name = "Panel_List"
        Me.Panel_List.Size = New System.Drawing.Size(1268, 585)
        Me.Panel_List.TabIndex = 200
        '
        'Lbl_TagFind
        '
        Me.Lbl_TagFind.AutoSize = True
        Me.Lbl_TagFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TagFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TagFind.Location = New System.Drawing.Point(5, 116)
        Me.Lbl_TagFind.Name = "Lbl_TagFind"
        Me.Lbl_TagFind.Size = New System.Drawing.Size(26, 13)
        Me.Lbl_TagFind.TabIndex = 244
        Me.Lbl_TagFind.Text = "Tag"
        '
        'SlcMultiCombo_TagFind
        '
        Me.SlcMultiCombo_TagFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_TagFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_TagFind.Location = New System.Drawing.Point(87, 112)
        Me.SlcMultiCombo_TagFind.MyId = ""
        Me.SlcMultiCombo_TagFind.MyText = ""
        Me.SlcMultiCombo_TagFind.Name = "SlcMultiCombo_TagFind"
        Me.SlcMultiCombo_TagFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_TagFind.TabIndex = 243
        '
        'Panel_ChangeTag
        '
        Me.Panel_ChangeTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ChangeTag.Controls.Add(Me.Cmb_ChangeTag)
        Me.Panel_ChangeTag.Controls.Add(Me.Lbl_ChangeTag)
        Me.Panel_ChangeTag.Controls.Add(Me.Tb_ChangeTag)
        Me.Panel_ChangeTag.Location = New System.Drawing.Point(485, 335)
        Me.Panel_ChangeTag.Name = "Panel_ChangeTag"
        Me.Panel_ChangeTag.Size = New System.Drawing.Size(298, 88)
        Me.Panel_ChangeTag.TabIndex = 242
        Me.Panel_ChangeTag.Visible = False
        '
        'Cmb_ChangeTag
        '
        Me.Cmb_ChangeTag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ChangeTag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChangeTag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_ChangeTag.FormattingEnabled = True
        Me.Cmb_ChangeTag.Items.AddRange(New Object() {"Debit", "Credit"})
        Me.Cmb_ChangeTag.Location = New System.Drawing.Point(8, 27)
        Me.Cmb_ChangeTag.Name = "Cmb_ChangeTag"
        Me.Cmb_ChangeTag.Size = New System.Drawing.Size(285, 23)
        Me.Cmb_ChangeTag.TabIndex = 194
        '
        'Lbl_ChangeTag
        '
        Me.Lbl_ChangeTag.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ChangeTag.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChangeTag.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ChangeTag.Location = New System.Drawing.Point(-1, 0)
        Me.Lbl_ChangeTag.Name = "Lbl_ChangeTag"
        Me.Lbl_ChangeTag.Size = New System.Drawing.Size(297, 20)
        Me.Lbl_ChangeTag.TabIndex = 193
        Me.Lbl_ChangeTag.Text = "Select New Tag"
        Me.Lbl_ChangeTag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_ChangeTag
        '
        Me.Tb_ChangeTag.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ChangeTag.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ChangeTag.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ChangeTagCancel, Me.Tb_ChangeTagOK})
        Me.Tb_ChangeTag.Location = New System.Drawing.Point(0, 59)
        Me.Tb_ChangeTag.Name = "Tb_ChangeTag"
        Me.Tb_ChangeTag.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ChangeTag.Size = New System.Drawing.Size(296, 27)
        Me.Tb_ChangeTag.TabIndex = 189
        Me.Tb_ChangeTag.Text = "ToolStrip2"
        '
        'Tb_ChangeTagCancel
        '
        Me.Tb_ChangeTagCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeTagCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ChangeTagCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeTagCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeTagCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeTagCancel.Image = CType(resources.GetObject("Tb_ChangeTagCancel.Image"), System.Drawing.Image)
        Me.Tb_ChangeTagCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeTagCancel.Name = "Tb_ChangeTagCancel"
        Me.Tb_ChangeTagCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ChangeTagCancel.Text = "Cance&l"
        '
        'Tb_ChangeTagOK
        '
        Me.Tb_ChangeTagOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeTagOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ChangeTagOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeTagOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeTagOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeTagOK.Image = CType(resources.GetObject("Tb_ChangeTagOK.Image"), System.Drawing.Image)
        Me.Tb_ChangeTagOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeTagOK.Name = "Tb_ChangeTagOK"
        Me.Tb_ChangeTagOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ChangeTagOK.Text = "&Ok"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(418, 11)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 15)
        Me.Label26.TabIndex = 240
        Me.Label26.Text = "Amount B/w"
        '
        'Txt_ChequeAmountFrom
        '
        Me.Txt_ChequeAmountFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChequeAmountFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ChequeAmountFrom.Location = New System.Drawing.Point(497, 7)
        Me.Txt_ChequeAmountFrom.Name = "Txt_ChequeAmountFrom"
        Me.Txt_ChequeAmountFrom.Size = New System.Drawing.Size(134, 23)
        Me.Txt_ChequeAmountFrom.TabIndex = 238
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(642, 11)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 15)
        Me.Label27.TabIndex = 241
        Me.Label27.Text = "and"
        '
        'Txt_ChequeAmountTo
        '
        Me.Txt_ChequeAmountTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChequeAmountTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ChequeAmountTo.Location = New System.Drawing.Point(674, 7)
        Me.Txt_ChequeAmountTo.Name = "Txt_ChequeAmountTo"
        Me.Txt_ChequeAmountTo.Size = New System.Drawing.Size(129, 23)
        Me.Txt_ChequeAmountTo.TabIndex = 239
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(809, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 38)
        Me.Label2.TabIndex = 237
        Me.Label2.Text = "Appt. / Street"
        '
        'SlcMultiCombo_ZoneFind
        '
        Me.SlcMultiCombo_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ZoneFind.Location = New System.Drawing.Point(872, 79)
        Me.SlcMultiCombo_ZoneFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ZoneFind.MyId = ""
        Me.SlcMultiCombo_ZoneFind.MyText = ""
        Me.SlcMultiCombo_ZoneFind.Name = "SlcMultiCombo_ZoneFind"
        Me.SlcMultiCombo_ZoneFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ZoneFind.TabIndex = 235
        '
        'Chk_ZoneFind
        '
        Me.Chk_ZoneFind.AutoSize = True
        Me.Chk_ZoneFind.Checked = True
        Me.Chk_ZoneFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_ZoneFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ZoneFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ZoneFind.Location = New System.Drawing.Point(856, 79)
        Me.Chk_ZoneFind.Name = "Chk_ZoneFind"
        Me.Chk_ZoneFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_ZoneFind.TabIndex = 234
        Me.Chk_ZoneFind.UseVisualStyleBackColor = True
        '
        'Lbl_ZoneFind
        '
        Me.Lbl_ZoneFind.AutoSize = True
        Me.Lbl_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Lbl_ZoneFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ZoneFind.Location = New System.Drawing.Point(809, 77)
        Me.Lbl_ZoneFind.Name = "Lbl_ZoneFind"
        Me.Lbl_ZoneFind.Size = New System.Drawing.Size(34, 15)
        Me.Lbl_ZoneFind.TabIndex = 236
        Me.Lbl_ZoneFind.Text = "Zone"
        '
        'SlcMultiCombo_BuildingFind
        '
        Me.SlcMultiCombo_BuildingFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BuildingFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BuildingFind.Location = New System.Drawing.Point(872, 40)
        Me.SlcMultiCombo_BuildingFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_BuildingFind.MyId = ""
        Me.SlcMultiCombo_BuildingFind.MyText = ""
        Me.SlcMultiCombo_BuildingFind.Name = "SlcMultiCombo_BuildingFind"
        Me.SlcMultiCombo_BuildingFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_BuildingFind.TabIndex = 233
        '
        'Chk_BuildingFind
        '
        Me.Chk_BuildingFind.AutoSize = True
        Me.Chk_BuildingFind.Checked = True
        Me.Chk_BuildingFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_BuildingFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_BuildingFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BuildingFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_BuildingFind.Location = New System.Drawing.Point(856, 40)
        Me.Chk_BuildingFind.Name = "Chk_BuildingFind"
        Me.Chk_BuildingFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BuildingFind.TabIndex = 232
        Me.Chk_BuildingFind.UseVisualStyleBackColor = True
        '
        'Txt_ForwardToAnotherAccountFindId
        '
        Me.Txt_ForwardToAnotherAccountFindId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_ForwardToAnotherAccountFindId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ForwardToAnotherAccountFindId.Location = New System.Drawing.Point(87, 86)
        Me.Txt_ForwardToAnotherAccountFindId.Name = "Txt_ForwardToAnotherAccountFindId"
        Me.Txt_ForwardToAnotherAccountFindId.Size = New System.Drawing.Size(38, 20)
        Me.Txt_ForwardToAnotherAccountFindId.TabIndex = 207
        '
        'Txt_CustFindId
        '
        Me.Txt_CustFindId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_CustFindId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CustFindId.Location = New System.Drawing.Point(87, 36)
        Me.Txt_CustFindId.Name = "Txt_CustFindId"
        Me.Txt_CustFindId.Size = New System.Drawing.Size(38, 20)
        Me.Txt_CustFindId.TabIndex = 206
        '
        'Panel_Find
        '
        Me.Panel_Find.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Find.Controls.Add(Me.Label35)
        Me.Panel_Find.Controls.Add(Me.Txt_TextToFindinGrid)
        Me.Panel_Find.Controls.Add(Me.Label34)
        Me.Panel_Find.Controls.Add(Me.Cmb_FindInColumn)
        Me.Panel_Find.Controls.Add(Me.Label33)
        Me.Panel_Find.Controls.Add(Me.Tb_PanelFind)
        Me.Panel_Find.Location = New System.Drawing.Point(527, 214)
        Me.Panel_Find.Name = "Panel_Find"
        Me.Panel_Find.Size = New System.Drawing.Size(302, 113)
        Me.Panel_Find.TabIndex = 200
        Me.Panel_Find.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(6, 60)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(73, 17)
        Me.Label35.TabIndex = 198
        Me.Label35.Text = "Text to find"
        '
        'Txt_TextToFindinGrid
        '
        Me.Txt_TextToFindinGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TextToFindinGrid.Location = New System.Drawing.Point(81, 57)
        Me.Txt_TextToFindinGrid.Name = "Txt_TextToFindinGrid"
        Me.Txt_TextToFindinGrid.Size = New System.Drawing.Size(214, 25)
        Me.Txt_TextToFindinGrid.TabIndex = 197
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(6, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(46, 17)
        Me.Label34.TabIndex = 196
        Me.Label34.Text = "Find in"
        '
        'Cmb_FindInColumn
        '
        Me.Cmb_FindInColumn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FindInColumn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FindInColumn.FormattingEnabled = True
        Me.Cmb_FindInColumn.Location = New System.Drawing.Point(81, 26)
        Me.Cmb_FindInColumn.Name = "Cmb_FindInColumn"
        Me.Cmb_FindInColumn.Size = New System.Drawing.Size(148, 25)
        Me.Cmb_FindInColumn.TabIndex = 195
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
        Me.Label33.Text = "Find"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_PanelFind
        '
        Me.Tb_PanelFind.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_PanelFind.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_PanelFind.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_FindCancel, Me.Tb_FindOk})
        Me.Tb_PanelFind.Location = New System.Drawing.Point(0, 84)
        Me.Tb_PanelFind.Name = "Tb_PanelFind"
        Me.Tb_PanelFind.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_PanelFind.Size = New System.Drawing.Size(300, 27)
        Me.Tb_PanelFind.TabIndex = 189
        Me.Tb_PanelFind.Text = "ToolStrip2"
        '
        'Tb_FindCancel
        '
        Me.Tb_FindCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_FindCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_FindCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FindCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_FindCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_FindCancel.Image = CType(resources.GetObject("Tb_FindCancel.Image"), System.Drawing.Image)
        Me.Tb_FindCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FindCancel.Name = "Tb_FindCancel"
        Me.Tb_FindCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_FindCancel.Text = "Cance&l"
        '
        'Tb_FindOk
        '
        Me.Tb_FindOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_FindOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_FindOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FindOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_FindOk.ForeColor = System.Drawing.Color.White
        Me.Tb_FindOk.Image = CType(resources.GetObject("Tb_FindOk.Image"), System.Drawing.Image)
        Me.Tb_FindOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FindOk.Name = "Tb_FindOk"
        Me.Tb_FindOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_FindOk.Text = "&Ok"
        '
        'Dt_ToIssue
        '
        Me.Dt_ToIssue.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ToIssue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ToIssue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ToIssue.Location = New System.Drawing.Point(675, 86)
        Me.Dt_ToIssue.Name = "Dt_ToIssue"
        Me.Dt_ToIssue.ShowCheckBox = True
        Me.Dt_ToIssue.Size = New System.Drawing.Size(128, 23)
        Me.Dt_ToIssue.TabIndex = 202
        Me.Dt_ToIssue.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(642, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 15)
        Me.Label16.TabIndex = 205
        Me.Label16.Text = "and"
        '
        'Dt_FromIssue
        '
        Me.Dt_FromIssue.CustomFormat = "MMM dd, yyyy"
        Me.Dt_FromIssue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_FromIssue.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_FromIssue.Location = New System.Drawing.Point(497, 86)
        Me.Dt_FromIssue.Name = "Dt_FromIssue"
        Me.Dt_FromIssue.ShowCheckBox = True
        Me.Dt_FromIssue.Size = New System.Drawing.Size(134, 23)
        Me.Dt_FromIssue.TabIndex = 201
        Me.Dt_FromIssue.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(430, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 15)
        Me.Label18.TabIndex = 204
        Me.Label18.Text = "Issued B/w"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(5, 90)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 15)
        Me.Label32.TabIndex = 203
        Me.Label32.Text = "Issue to"
        '
        'SlcMultiCombo_ForwardToAnotherAccountFind
        '
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Location = New System.Drawing.Point(128, 86)
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.MyId = ""
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.MyText = ""
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Name = "SlcMultiCombo_ForwardToAnotherAccountFind"
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ForwardToAnotherAccountFind.TabIndex = 200
        '
        'Panel_Forward
        '
        Me.Panel_Forward.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Forward.Controls.Add(Me.Label15)
        Me.Panel_Forward.Controls.Add(Me.Dt_ForwardIssuetoAnotherAccount)
        Me.Panel_Forward.Controls.Add(Me.Tb_Forward)
        Me.Panel_Forward.Controls.Add(Me.SlcMultiCombo_ForwardToAnotherAccount)
        Me.Panel_Forward.Location = New System.Drawing.Point(210, 213)
        Me.Panel_Forward.Name = "Panel_Forward"
        Me.Panel_Forward.Size = New System.Drawing.Size(302, 113)
        Me.Panel_Forward.TabIndex = 199
        Me.Panel_Forward.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(302, 20)
        Me.Label15.TabIndex = 193
        Me.Label15.Text = "Date of Issue / Account Detail"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dt_ForwardIssuetoAnotherAccount
        '
        Me.Dt_ForwardIssuetoAnotherAccount.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_ForwardIssuetoAnotherAccount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ForwardIssuetoAnotherAccount.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ForwardIssuetoAnotherAccount.Location = New System.Drawing.Point(6, 27)
        Me.Dt_ForwardIssuetoAnotherAccount.Name = "Dt_ForwardIssuetoAnotherAccount"
        Me.Dt_ForwardIssuetoAnotherAccount.Size = New System.Drawing.Size(184, 25)
        Me.Dt_ForwardIssuetoAnotherAccount.TabIndex = 190
        Me.Dt_ForwardIssuetoAnotherAccount.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Tb_Forward
        '
        Me.Tb_Forward.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Forward.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Forward.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ForwardCancel, Me.Tb_ForwardOK})
        Me.Tb_Forward.Location = New System.Drawing.Point(0, 84)
        Me.Tb_Forward.Name = "Tb_Forward"
        Me.Tb_Forward.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Forward.Size = New System.Drawing.Size(300, 27)
        Me.Tb_Forward.TabIndex = 189
        Me.Tb_Forward.Text = "ToolStrip2"
        '
        'Tb_ForwardCancel
        '
        Me.Tb_ForwardCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ForwardCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ForwardCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ForwardCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ForwardCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ForwardCancel.Image = CType(resources.GetObject("Tb_ForwardCancel.Image"), System.Drawing.Image)
        Me.Tb_ForwardCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ForwardCancel.Name = "Tb_ForwardCancel"
        Me.Tb_ForwardCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ForwardCancel.Text = "Cance&l"
        '
        'Tb_ForwardOK
        '
        Me.Tb_ForwardOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ForwardOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ForwardOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ForwardOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ForwardOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ForwardOK.Image = CType(resources.GetObject("Tb_ForwardOK.Image"), System.Drawing.Image)
        Me.Tb_ForwardOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ForwardOK.Name = "Tb_ForwardOK"
        Me.Tb_ForwardOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ForwardOK.Text = "&Ok"
        '
        'SlcMultiCombo_ForwardToAnotherAccount
        '
        Me.SlcMultiCombo_ForwardToAnotherAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ForwardToAnotherAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ForwardToAnotherAccount.Location = New System.Drawing.Point(6, 58)
        Me.SlcMultiCombo_ForwardToAnotherAccount.MyId = ""
        Me.SlcMultiCombo_ForwardToAnotherAccount.MyText = ""
        Me.SlcMultiCombo_ForwardToAnotherAccount.Name = "SlcMultiCombo_ForwardToAnotherAccount"
        Me.SlcMultiCombo_ForwardToAnotherAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ForwardToAnotherAccount.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(5, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 15)
        Me.Label13.TabIndex = 189
        Me.Label13.Text = "Head"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(208, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "From #"
        '
        'Dt_ToChq
        '
        Me.Dt_ToChq.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ToChq.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ToChq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ToChq.Location = New System.Drawing.Point(675, 61)
        Me.Dt_ToChq.Name = "Dt_ToChq"
        Me.Dt_ToChq.ShowCheckBox = True
        Me.Dt_ToChq.Size = New System.Drawing.Size(128, 23)
        Me.Dt_ToChq.TabIndex = 34
        Me.Dt_ToChq.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(255, 5)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(58, 23)
        Me.Txt_VoucherIdFrom.TabIndex = 28
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(642, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 15)
        Me.Label11.TabIndex = 198
        Me.Label11.Text = "and"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(314, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 15)
        Me.Label21.TabIndex = 184
        Me.Label21.Text = "To #"
        '
        'Dt_FromChq
        '
        Me.Dt_FromChq.CustomFormat = "MMM dd, yyyy"
        Me.Dt_FromChq.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_FromChq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_FromChq.Location = New System.Drawing.Point(497, 61)
        Me.Dt_FromChq.Name = "Dt_FromChq"
        Me.Dt_FromChq.ShowCheckBox = True
        Me.Dt_FromChq.Size = New System.Drawing.Size(134, 23)
        Me.Dt_FromChq.TabIndex = 33
        Me.Dt_FromChq.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(346, 5)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(58, 23)
        Me.Txt_VoucherIdTo.TabIndex = 29
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(413, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 15)
        Me.Label12.TabIndex = 197
        Me.Label12.Text = "Chq. Date B/w"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(415, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 15)
        Me.Label20.TabIndex = 185
        Me.Label20.Text = "Received B/w"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(801, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 194
        Me.Label10.Text = "Chq. Status"
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(497, 36)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(134, 23)
        Me.Dt_From.TabIndex = 30
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Cmb_ChqStatusFind
        '
        Me.Cmb_ChqStatusFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ChqStatusFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ChqStatusFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_ChqStatusFind.FormattingEnabled = True
        Me.Cmb_ChqStatusFind.Location = New System.Drawing.Point(871, 7)
        Me.Cmb_ChqStatusFind.Name = "Cmb_ChqStatusFind"
        Me.Cmb_ChqStatusFind.Size = New System.Drawing.Size(168, 23)
        Me.Cmb_ChqStatusFind.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(642, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 15)
        Me.Label19.TabIndex = 186
        Me.Label19.Text = "and"
        '
        'Txt_ChqDetailFind
        '
        Me.Txt_ChqDetailFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChqDetailFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ChqDetailFind.Location = New System.Drawing.Point(87, 60)
        Me.Txt_ChqDetailFind.Name = "Txt_ChqDetailFind"
        Me.Txt_ChqDetailFind.Size = New System.Drawing.Size(318, 23)
        Me.Txt_ChqDetailFind.TabIndex = 35
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(675, 36)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(128, 23)
        Me.Dt_To.TabIndex = 31
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(5, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 15)
        Me.Label3.TabIndex = 192
        Me.Label3.Text = "Chq Detail"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(5, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 15)
        Me.Label17.TabIndex = 187
        Me.Label17.Text = "Received from"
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
        Me.Grd_Results.Location = New System.Drawing.Point(3, 140)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1262, 440)
        Me.Grd_Results.TabIndex = 38
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.AutoSize = True
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(1158, 5)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(107, 29)
        Me.Cmd_ShowResults.TabIndex = 37
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'SlcMultiCombo_CustomerFind
        '
        Me.SlcMultiCombo_CustomerFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerFind.Location = New System.Drawing.Point(128, 36)
        Me.SlcMultiCombo_CustomerFind.MyId = ""
        Me.SlcMultiCombo_CustomerFind.MyText = ""
        Me.SlcMultiCombo_CustomerFind.Name = "SlcMultiCombo_CustomerFind"
        Me.SlcMultiCombo_CustomerFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustomerFind.TabIndex = 32
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(45, 5)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(157, 23)
        Me.Cmb_LetterHeadFind.TabIndex = 27
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.None
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.Tb_ActionOpen, Me.Tb_ActionDeleteSelected, Me.Tb_ActionFind, Me.Tb_ActionSMS, Me.Tb_ActionPrint, Me.Tb_ActionChangeTag, Me.ToolStripSeparator4, Me.Tb_ActionIssueToAnotherAccount, Me.Tb_ActionBankDepositEncash, Me.Tb_ActionRevertToNotCleared, Me.TbActionVoidCancelled, Me.Tb_StatusUnSelected, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripSeparator2, Me.Tb_StatusSelected, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.ToolStripSeparator5})
        Me.tb_ResultActions.Location = New System.Drawing.Point(6, 594)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1168, 25)
        Me.tb_ResultActions.TabIndex = 199
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll
        '
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll.Text = "Select All"
        '
        'Tb_ActionSelectNone
        '
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone.Text = "Select None"
        '
        'Tb_ActionOpen
        '
        Me.Tb_ActionOpen.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionOpen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionOpen.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionOpen.Image = CType(resources.GetObject("Tb_ActionOpen.Image"), System.Drawing.Image)
        Me.Tb_ActionOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionOpen.Name = "Tb_ActionOpen"
        Me.Tb_ActionOpen.Size = New System.Drawing.Size(40, 22)
        Me.Tb_ActionOpen.Text = "Open"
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
        'Tb_ActionFind
        '
        Me.Tb_ActionFind.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionFind.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionFind.Image = CType(resources.GetObject("Tb_ActionFind.Image"), System.Drawing.Image)
        Me.Tb_ActionFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionFind.Name = "Tb_ActionFind"
        Me.Tb_ActionFind.Size = New System.Drawing.Size(34, 22)
        Me.Tb_ActionFind.Text = "Find"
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
        'Tb_ActionPrint
        '
        Me.Tb_ActionPrint.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionPrint.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionPrint.Image = CType(resources.GetObject("Tb_ActionPrint.Image"), System.Drawing.Image)
        Me.Tb_ActionPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionPrint.Name = "Tb_ActionPrint"
        Me.Tb_ActionPrint.Size = New System.Drawing.Size(35, 22)
        Me.Tb_ActionPrint.Text = "Print"
        '
        'Tb_ActionChangeTag
        '
        Me.Tb_ActionChangeTag.AutoToolTip = False
        Me.Tb_ActionChangeTag.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ActionChangeTag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeTag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeTag.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeTag.Image = CType(resources.GetObject("Tb_ActionChangeTag.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeTag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeTag.Name = "Tb_ActionChangeTag"
        Me.Tb_ActionChangeTag.Size = New System.Drawing.Size(112, 22)
        Me.Tb_ActionChangeTag.Text = "Chnge Tag Selected"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_ActionIssueToAnotherAccount
        '
        Me.Tb_ActionIssueToAnotherAccount.BackColor = System.Drawing.Color.Navy
        Me.Tb_ActionIssueToAnotherAccount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionIssueToAnotherAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionIssueToAnotherAccount.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionIssueToAnotherAccount.Image = CType(resources.GetObject("Tb_ActionIssueToAnotherAccount.Image"), System.Drawing.Image)
        Me.Tb_ActionIssueToAnotherAccount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionIssueToAnotherAccount.Name = "Tb_ActionIssueToAnotherAccount"
        Me.Tb_ActionIssueToAnotherAccount.Size = New System.Drawing.Size(141, 22)
        Me.Tb_ActionIssueToAnotherAccount.Text = "Issue to Another Account"
        '
        'Tb_ActionBankDepositEncash
        '
        Me.Tb_ActionBankDepositEncash.BackColor = System.Drawing.Color.Navy
        Me.Tb_ActionBankDepositEncash.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionBankDepositEncash.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionBankDepositEncash.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionBankDepositEncash.Image = CType(resources.GetObject("Tb_ActionBankDepositEncash.Image"), System.Drawing.Image)
        Me.Tb_ActionBankDepositEncash.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionBankDepositEncash.Name = "Tb_ActionBankDepositEncash"
        Me.Tb_ActionBankDepositEncash.Size = New System.Drawing.Size(119, 22)
        Me.Tb_ActionBankDepositEncash.Text = "Bank Deposit/Encash"
        '
        'Tb_ActionRevertToNotCleared
        '
        Me.Tb_ActionRevertToNotCleared.BackColor = System.Drawing.Color.Navy
        Me.Tb_ActionRevertToNotCleared.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionRevertToNotCleared.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionRevertToNotCleared.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionRevertToNotCleared.Image = CType(resources.GetObject("Tb_ActionRevertToNotCleared.Image"), System.Drawing.Image)
        Me.Tb_ActionRevertToNotCleared.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionRevertToNotCleared.Name = "Tb_ActionRevertToNotCleared"
        Me.Tb_ActionRevertToNotCleared.Size = New System.Drawing.Size(121, 22)
        Me.Tb_ActionRevertToNotCleared.Text = "Revert to Not Cleared"
        '
        'TbActionVoidCancelled
        '
        Me.TbActionVoidCancelled.BackColor = System.Drawing.Color.Navy
        Me.TbActionVoidCancelled.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TbActionVoidCancelled.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbActionVoidCancelled.ForeColor = System.Drawing.Color.White
        Me.TbActionVoidCancelled.Image = CType(resources.GetObject("TbActionVoidCancelled.Image"), System.Drawing.Image)
        Me.TbActionVoidCancelled.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbActionVoidCancelled.Name = "TbActionVoidCancelled"
        Me.TbActionVoidCancelled.Size = New System.Drawing.Size(94, 22)
        Me.TbActionVoidCancelled.Text = "Void / Cancelled"
        '
        'Tb_StatusUnSelected
        '
        Me.Tb_StatusUnSelected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusUnSelected.BackColor = System.Drawing.Color.White
        Me.Tb_StatusUnSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusUnSelected.ForeColor = System.Drawing.Color.Maroon
        Me.Tb_StatusUnSelected.Image = CType(resources.GetObject("Tb_StatusUnSelected.Image"), System.Drawing.Image)
        Me.Tb_StatusUnSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusUnSelected.Name = "Tb_StatusUnSelected"
        Me.Tb_StatusUnSelected.Size = New System.Drawing.Size(28, 22)
        Me.Tb_StatusUnSelected.Text = "0.00"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Image = CType(resources.GetObject("ToolStripLabel1.Image"), System.Drawing.Image)
        Me.ToolStripLabel1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripLabel1.Text = "Un-Selected :"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_StatusTotalCount
        '
        Me.Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Maroon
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
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Maroon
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
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Maroon
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusSelectedCount.Text = "0"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_StatusSelected
        '
        Me.Tb_StatusSelected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelected.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelected.ForeColor = System.Drawing.Color.Maroon
        Me.Tb_StatusSelected.Image = CType(resources.GetObject("Tb_StatusSelected.Image"), System.Drawing.Image)
        Me.Tb_StatusSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelected.Name = "Tb_StatusSelected"
        Me.Tb_StatusSelected.Size = New System.Drawing.Size(28, 22)
        Me.Tb_StatusSelected.Text = "0.00"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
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
        'Tab_Setup
        '
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1279, 622)
        Me.Tab_Setup.TabIndex = 4
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 747)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.ShowItemToolTips = False
        Me.Tb_Navigation.Size = New System.Drawing.Size(1292, 33)
        Me.Tb_Navigation.TabIndex = 13069
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Move_Previous.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Tb_Refresh.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Move_Next.Font = New System.Drawing.Font("Segoe UI", 11.25!)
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
        Me.Move_Last.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.Tb_Print, Me.Tb_Copy, Me.Tb_Paste, Me.tb_close})
        Me.Tb_Main.Location = New System.Drawing.Point(2, 35)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(286, 39)
        Me.Tb_Main.TabIndex = 13070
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
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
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
        Me.Tb_Copy.Visible = False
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
        Me.Tb_Paste.Visible = False
        '
        'tb_close
        '
        Me.tb_close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_close.BackColor = System.Drawing.Color.Coral
        Me.tb_close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_close.ForeColor = System.Drawing.Color.White
        Me.tb_close.Image = CType(resources.GetObject("tb_close.Image"), System.Drawing.Image)
        Me.tb_close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_close.Name = "tb_close"
        Me.tb_close.Size = New System.Drawing.Size(49, 32)
        Me.tb_close.Text = "&Close"
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1292, 34)
        Me.Lbl_FormCaption.TabIndex = 13071
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(2, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13072
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Frm_SaleReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1292, 780)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Txt_Id)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Label9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SaleReceipt"
        Me.Text = "Sale Receipt"
        Me.Panel_ChqClearanceStatus.ResumeLayout(False)
        Me.Panel_ChqClearanceStatus.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.Grd_SaleReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Detail.ResumeLayout(False)
        Me.Panel_Detail.PerformLayout()
        Me.Tb_AddDeleteEditD.ResumeLayout(False)
        Me.Tb_AddDeleteEditD.PerformLayout()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.TabMain_Entry.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.Tlp2.ResumeLayout(False)
        Me.Tlp2.PerformLayout()
        Me.Panel_Schedule.ResumeLayout(False)
        Me.Panel_Schedule.PerformLayout()
        CType(Me.Grd_Schedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain_EntryByScan.ResumeLayout(False)
        Me.TabMain_EntryByScan.PerformLayout()
        Me.TabMain_Status.ResumeLayout(False)
        Me.TabMain_Status.PerformLayout()
        Me.TabMain_Subscription.ResumeLayout(False)
        Me.TabMain_Subscription.PerformLayout()
        Me.Tb_Subscription.ResumeLayout(False)
        Me.Tb_Subscription.PerformLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain_List.ResumeLayout(False)
        Me.TabMain_List.PerformLayout()
        Me.Panel_List.ResumeLayout(False)
        Me.Panel_List.PerformLayout()
        Me.Panel_ChangeTag.ResumeLayout(False)
        Me.Panel_ChangeTag.PerformLayout()
        Me.Tb_ChangeTag.ResumeLayout(False)
        Me.Tb_ChangeTag.PerformLayout()
        Me.Panel_Find.ResumeLayout(False)
        Me.Panel_Find.PerformLayout()
        Me.Tb_PanelFind.ResumeLayout(False)
        Me.Tb_PanelFind.PerformLayout()
        Me.Panel_Forward.ResumeLayout(False)
        Me.Panel_Forward.PerformLayout()
        Me.Tb_Forward.ResumeLayout(False)
        Me.Tb_Forward.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
