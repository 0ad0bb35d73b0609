Partial Class Frm_Complain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Complain))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Dt_Complain = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DtSaleReceipt = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Lbl_HowComplainSolved = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Txt_CustId = New System.Windows.Forms.TextBox()
        Me.Lbl_VisitDateTime = New System.Windows.Forms.Label()
        Me.Lbl_ComplainVisited = New System.Windows.Forms.Label()
        Me.Lbl_TechnicianDateTime = New System.Windows.Forms.Label()
        Me.Lbl_ComplainSolved = New System.Windows.Forms.Label()
        Me.Lbl_Technician1 = New System.Windows.Forms.Label()
        Me.Cmb_Technician1 = New System.Windows.Forms.ComboBox()
        Me.Lbl_NatureOfComplain = New System.Windows.Forms.Label()
        Me.Cmb_NatureOfComplain = New System.Windows.Forms.ComboBox()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.Lbl_LetterHead = New System.Windows.Forms.Label()
        Me.Cmb_LetterHead = New System.Windows.Forms.ComboBox()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_CustType = New System.Windows.Forms.Label()
        Me.Txt_CustType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Txt_CustomerCellNo = New System.Windows.Forms.Label()
        Me.Lbl_CustId = New System.Windows.Forms.Label()
        Me.Lbl_Ref = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_PartyLedger = New System.Windows.Forms.Label()
        Me.Grd_PartyLedger = New System.Windows.Forms.DataGridView()
        Me.Cmd_ShowPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.TabMain_Entry = New System.Windows.Forms.TabPage()
        Me.ULabelX1 = New iGreen.Controls.uControls.uLabelX.uLabelX()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Flp_1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Complainant = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_ComplainantName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_ComplainantMobileNo = New System.Windows.Forms.TextBox()
        Me.Txt_ComplainantDesignation = New System.Windows.Forms.TextBox()
        Me.Tlp_Location = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Location = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_CustId = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Building = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Building = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Building = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_Customer = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_SlcMultiComboCustomer = New System.Windows.Forms.Label()
        Me.Tlp_CustomerDetail = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_CustomerDetail = New System.Windows.Forms.Label()
        Me.Txt_CustomerDetail = New System.Windows.Forms.Label()
        Me.Tlp_CustomerCellNo = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_CustomerCellNo = New System.Windows.Forms.Label()
        Me.Tlp_CustType = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_SubscriptionStatus = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_SubscriptionStatus = New System.Windows.Forms.Label()
        Me.Txt_SubscriptionStatus = New System.Windows.Forms.Label()
        Me.Tlp_SubscribedUpto = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_SubscribedUpto = New System.Windows.Forms.Label()
        Me.Txt_SubscribedUpto = New System.Windows.Forms.Label()
        Me.Tlp_SubscribedPackage = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_SubscribedPackage = New System.Windows.Forms.Label()
        Me.Lbl_SubscribedPackage = New System.Windows.Forms.Label()
        Me.Tlp_LastReceiptNumber = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_LastReceiptNumber = New System.Windows.Forms.Label()
        Me.Lbl_LastReceiptNumber = New System.Windows.Forms.Label()
        Me.Tlp_LastReceiptDate = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_LastReceiptDate = New System.Windows.Forms.Label()
        Me.Lbl_LastReceiptDate = New System.Windows.Forms.Label()
        Me.Tlp_LastReceivedAmount = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_LastReceivedAmount = New System.Windows.Forms.Label()
        Me.Lbl_LastReceivedAmount = New System.Windows.Forms.Label()
        Me.Tlp_ComplainOfAsset = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Asset = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Asset = New System.Windows.Forms.Label()
        Me.Cmb_AssetItemCategory = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Tlp_Priority = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Cmb_Priority = New System.Windows.Forms.ComboBox()
        Me.Tlp_NatureOfComplain = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Complains = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Complains = New System.Windows.Forms.Label()
        Me.Lst_Complains = New System.Windows.Forms.CheckedListBox()
        Me.Tlp_ComplainDetail = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_ComplainDetail = New System.Windows.Forms.TextBox()
        Me.Flp_2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Technician1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_TechnicianDateTime = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_TechnicianDateTime = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_Technicians = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Technicians = New System.Windows.Forms.Label()
        Me.Lst_Technicians = New System.Windows.Forms.CheckedListBox()
        Me.Tlp_Technician2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Technician2 = New System.Windows.Forms.Label()
        Me.Cmb_Technician2 = New System.Windows.Forms.ComboBox()
        Me.Flp_3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_ComplainVisited = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ComplainVisited = New System.Windows.Forms.ComboBox()
        Me.Tlp_VisitDateTime = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_VisitDateTime = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_Remarks = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Tlp_MaintenanceParameters = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_MaintenanceParameters = New System.Windows.Forms.Label()
        Me.Grd_MaintenanceParameters = New System.Windows.Forms.DataGridView()
        Me.Tlp_ComplainSolved = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ComplainSolved = New System.Windows.Forms.ComboBox()
        Me.Tlp_ComplainSolvedDateTime = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_ComplainSolvedDateTime = New System.Windows.Forms.Label()
        Me.Txt_ComplainSolvedDateTime = New System.Windows.Forms.DateTimePicker()
        Me.Tlp_HowComplainSolved = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_HowComplainSolved = New System.Windows.Forms.ComboBox()
        Me.TabMain_Status = New System.Windows.Forms.TabPage()
        Me.Grd_ComplainStatus = New System.Windows.Forms.DataGridView()
        Me.Lbl_ComplainStatus = New System.Windows.Forms.Label()
        Me.Cmd_ShowComplainStatus = New System.Windows.Forms.Button()
        Me.TabMain_Subscription = New System.Windows.Forms.TabPage()
        Me.Cmd_ShowSubscription = New System.Windows.Forms.Button()
        Me.Grd_Subscription = New System.Windows.Forms.DataGridView()
        Me.TabMain_List = New System.Windows.Forms.TabPage()
        Me.Panel_List = New System.Windows.Forms.Panel()
        Me.Cmb_ComplainSolvedFind = New System.Windows.Forms.ComboBox()
        Me.Lbl_ComplainSolvedFind = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ZoneFind = New slcMultiCombo.slcMultiCombo()
        Me.Chk_ZoneFind = New System.Windows.Forms.CheckBox()
        Me.Lbl_ZoneFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BuildingFind = New slcMultiCombo.slcMultiCombo()
        Me.Chk_BuildingFind = New System.Windows.Forms.CheckBox()
        Me.Txt_CustFindId = New System.Windows.Forms.TextBox()
        Me.Panel_Solved = New System.Windows.Forms.Panel()
        Me.Cmb_HowComplainSolvedList = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Tb_Forward = New System.Windows.Forms.ToolStrip()
        Me.Tb_SolvedCancel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_SolvedOK = New System.Windows.Forms.ToolStripButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.SlcMultiCombo_CustomerFind = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSMS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_ActionVisited = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_ActionSolved = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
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
        Me.Lbl_Location_Line2 = New System.Windows.Forms.Label()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.TabMain_Entry.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Flp_1.SuspendLayout()
        Me.Tlp1.SuspendLayout()
        Me.Tlp_Complainant.SuspendLayout()
        Me.Tlp_Location.SuspendLayout()
        Me.Tlp_CustId.SuspendLayout()
        Me.Tlp_Building.SuspendLayout()
        Me.Tlp_Customer.SuspendLayout()
        Me.Tlp_CustomerDetail.SuspendLayout()
        Me.Tlp_CustomerCellNo.SuspendLayout()
        Me.Tlp_CustType.SuspendLayout()
        Me.Tlp_SubscriptionStatus.SuspendLayout()
        Me.Tlp_SubscribedUpto.SuspendLayout()
        Me.Tlp_SubscribedPackage.SuspendLayout()
        Me.Tlp_LastReceiptNumber.SuspendLayout()
        Me.Tlp_LastReceiptDate.SuspendLayout()
        Me.Tlp_LastReceivedAmount.SuspendLayout()
        Me.Tlp_ComplainOfAsset.SuspendLayout()
        Me.Tlp_Priority.SuspendLayout()
        Me.Tlp_NatureOfComplain.SuspendLayout()
        Me.Tlp_Complains.SuspendLayout()
        Me.Tlp_ComplainDetail.SuspendLayout()
        Me.Flp_2.SuspendLayout()
        Me.Tlp_Technician1.SuspendLayout()
        Me.Tlp_TechnicianDateTime.SuspendLayout()
        Me.Tlp_Technicians.SuspendLayout()
        Me.Tlp_Technician2.SuspendLayout()
        Me.Flp_3.SuspendLayout()
        Me.Tlp_ComplainVisited.SuspendLayout()
        Me.Tlp_VisitDateTime.SuspendLayout()
        Me.Tlp_Remarks.SuspendLayout()
        Me.Tlp_MaintenanceParameters.SuspendLayout()
        CType(Me.Grd_MaintenanceParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_ComplainSolved.SuspendLayout()
        Me.Tlp_ComplainSolvedDateTime.SuspendLayout()
        Me.Tlp_HowComplainSolved.SuspendLayout()
        Me.TabMain_Status.SuspendLayout()
        CType(Me.Grd_ComplainStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain_Subscription.SuspendLayout()
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain_List.SuspendLayout()
        Me.Panel_List.SuspendLayout()
        Me.Panel_Solved.SuspendLayout()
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
        'Dt_Complain
        '
        Me.Dt_Complain.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Complain.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Complain.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Complain.Location = New System.Drawing.Point(128, 81)
        Me.Dt_Complain.Name = "Dt_Complain"
        Me.Dt_Complain.Size = New System.Drawing.Size(168, 22)
        Me.Dt_Complain.TabIndex = 2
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
        'Lbl_HowComplainSolved
        '
        Me.Lbl_HowComplainSolved.AutoSize = True
        Me.Lbl_HowComplainSolved.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_HowComplainSolved.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_HowComplainSolved.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_HowComplainSolved.Name = "Lbl_HowComplainSolved"
        Me.Lbl_HowComplainSolved.Size = New System.Drawing.Size(86, 26)
        Me.Lbl_HowComplainSolved.TabIndex = 157
        Me.Lbl_HowComplainSolved.Text = "How Complain Solved"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(128, 55)
        Me.Txt_Ref.MaxLength = 249
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(168, 22)
        Me.Txt_Ref.TabIndex = 1
        '
        'Txt_CustId
        '
        Me.Txt_CustId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_CustId.Location = New System.Drawing.Point(128, 3)
        Me.Txt_CustId.MaxLength = 249
        Me.Txt_CustId.Name = "Txt_CustId"
        Me.Txt_CustId.Size = New System.Drawing.Size(105, 23)
        Me.Txt_CustId.TabIndex = 3
        '
        'Lbl_VisitDateTime
        '
        Me.Lbl_VisitDateTime.AutoSize = True
        Me.Lbl_VisitDateTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VisitDateTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_VisitDateTime.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_VisitDateTime.Name = "Lbl_VisitDateTime"
        Me.Lbl_VisitDateTime.Size = New System.Drawing.Size(83, 13)
        Me.Lbl_VisitDateTime.TabIndex = 195
        Me.Lbl_VisitDateTime.Text = "Visit Date/Time"
        '
        'Lbl_ComplainVisited
        '
        Me.Lbl_ComplainVisited.AutoSize = True
        Me.Lbl_ComplainVisited.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ComplainVisited.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ComplainVisited.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ComplainVisited.Name = "Lbl_ComplainVisited"
        Me.Lbl_ComplainVisited.Size = New System.Drawing.Size(94, 13)
        Me.Lbl_ComplainVisited.TabIndex = 193
        Me.Lbl_ComplainVisited.Text = "Complain Visited"
        '
        'Lbl_TechnicianDateTime
        '
        Me.Lbl_TechnicianDateTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TechnicianDateTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TechnicianDateTime.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TechnicianDateTime.Name = "Lbl_TechnicianDateTime"
        Me.Lbl_TechnicianDateTime.Size = New System.Drawing.Size(119, 29)
        Me.Lbl_TechnicianDateTime.TabIndex = 189
        Me.Lbl_TechnicianDateTime.Text = "Forwarded to Technician Date/Time"
        '
        'Lbl_ComplainSolved
        '
        Me.Lbl_ComplainSolved.AutoSize = True
        Me.Lbl_ComplainSolved.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ComplainSolved.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ComplainSolved.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ComplainSolved.Name = "Lbl_ComplainSolved"
        Me.Lbl_ComplainSolved.Size = New System.Drawing.Size(93, 13)
        Me.Lbl_ComplainSolved.TabIndex = 187
        Me.Lbl_ComplainSolved.Text = "Complain Solved"
        '
        'Lbl_Technician1
        '
        Me.Lbl_Technician1.AutoSize = True
        Me.Lbl_Technician1.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Technician1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Technician1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Technician1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Technician1.Name = "Lbl_Technician1"
        Me.Lbl_Technician1.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_Technician1.TabIndex = 185
        Me.Lbl_Technician1.Text = "Forwarded to"
        '
        'Cmb_Technician1
        '
        Me.Cmb_Technician1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Technician1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Technician1.FormattingEnabled = True
        Me.Cmb_Technician1.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_Technician1.Name = "Cmb_Technician1"
        Me.Cmb_Technician1.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Technician1.TabIndex = 2
        '
        'Lbl_NatureOfComplain
        '
        Me.Lbl_NatureOfComplain.AutoSize = True
        Me.Lbl_NatureOfComplain.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_NatureOfComplain.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NatureOfComplain.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NatureOfComplain.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_NatureOfComplain.Name = "Lbl_NatureOfComplain"
        Me.Lbl_NatureOfComplain.Size = New System.Drawing.Size(108, 13)
        Me.Lbl_NatureOfComplain.TabIndex = 183
        Me.Lbl_NatureOfComplain.Text = "Nature of Complain"
        '
        'Cmb_NatureOfComplain
        '
        Me.Cmb_NatureOfComplain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_NatureOfComplain.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_NatureOfComplain.FormattingEnabled = True
        Me.Cmb_NatureOfComplain.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_NatureOfComplain.Name = "Cmb_NatureOfComplain"
        Me.Cmb_NatureOfComplain.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_NatureOfComplain.TabIndex = 1
        '
        'Lbl_Location
        '
        Me.Lbl_Location.AutoSize = True
        Me.Lbl_Location.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Location.TabIndex = 181
        Me.Lbl_Location.Text = "Location"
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
        Me.Lbl_CustType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CustType.Name = "Lbl_CustType"
        Me.Lbl_CustType.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_CustType.TabIndex = 168
        Me.Lbl_CustType.Text = "Party Type"
        '
        'Txt_CustType
        '
        Me.Txt_CustType.BackColor = System.Drawing.Color.White
        Me.Txt_CustType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustType.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustType.Location = New System.Drawing.Point(128, 0)
        Me.Txt_CustType.Name = "Txt_CustType"
        Me.Txt_CustType.Size = New System.Drawing.Size(277, 23)
        Me.Txt_CustType.TabIndex = 167
        Me.Txt_CustType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 5
        '
        'Txt_CustomerCellNo
        '
        Me.Txt_CustomerCellNo.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerCellNo.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerCellNo.Location = New System.Drawing.Point(128, 0)
        Me.Txt_CustomerCellNo.Name = "Txt_CustomerCellNo"
        Me.Txt_CustomerCellNo.Size = New System.Drawing.Size(277, 23)
        Me.Txt_CustomerCellNo.TabIndex = 166
        Me.Txt_CustomerCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_CustId
        '
        Me.Lbl_CustId.AutoSize = True
        Me.Lbl_CustId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustId.Location = New System.Drawing.Point(3, 0)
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
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "Trans #"
        '
        'Lbl_PartyLedger
        '
        Me.Lbl_PartyLedger.AutoSize = True
        Me.Lbl_PartyLedger.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyLedger.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PartyLedger.Location = New System.Drawing.Point(18, 11)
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
        Me.Grd_PartyLedger.Size = New System.Drawing.Size(1061, 355)
        Me.Grd_PartyLedger.TabIndex = 197
        '
        'Cmd_ShowPartyLedger
        '
        Me.Cmd_ShowPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyLedger.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyLedger.Location = New System.Drawing.Point(1038, 3)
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
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(957, 8)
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
        Me.Tab_Main.Controls.Add(Me.TabMain_Status)
        Me.Tab_Main.Controls.Add(Me.TabMain_Subscription)
        Me.Tab_Main.Controls.Add(Me.TabMain_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(5, 77)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1287, 650)
        Me.Tab_Main.TabIndex = 2
        '
        'TabMain_Entry
        '
        Me.TabMain_Entry.BackColor = System.Drawing.Color.White
        Me.TabMain_Entry.Controls.Add(Me.ULabelX1)
        Me.TabMain_Entry.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabMain_Entry.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_Entry.Name = "TabMain_Entry"
        Me.TabMain_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain_Entry.Size = New System.Drawing.Size(1279, 612)
        Me.TabMain_Entry.TabIndex = 0
        Me.TabMain_Entry.Text = "Entry"
        Me.TabMain_Entry.UseVisualStyleBackColor = True
        '
        'ULabelX1
        '
        Me.ULabelX1.BorderColor = System.Drawing.Color.White
        Me.ULabelX1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.Bottom
        Me.ULabelX1.BorderWidth = 1.0!
        Me.ULabelX1.Image = Nothing
        Me.ULabelX1.Location = New System.Drawing.Point(996, 331)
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
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Controls.Add(Me.Flp_1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Flp_2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Flp_3)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 9)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1268, 597)
        Me.FlowLayoutPanel1.TabIndex = 6
        '
        'Flp_1
        '
        Me.Flp_1.AutoSize = True
        Me.Flp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_1.Controls.Add(Me.Tlp1)
        Me.Flp_1.Controls.Add(Me.Tlp_Complainant)
        Me.Flp_1.Controls.Add(Me.Tlp_Location)
        Me.Flp_1.Controls.Add(Me.Tlp_CustId)
        Me.Flp_1.Controls.Add(Me.Tlp_Building)
        Me.Flp_1.Controls.Add(Me.Tlp_Customer)
        Me.Flp_1.Controls.Add(Me.Tlp_CustomerDetail)
        Me.Flp_1.Controls.Add(Me.Tlp_CustomerCellNo)
        Me.Flp_1.Controls.Add(Me.Tlp_CustType)
        Me.Flp_1.Controls.Add(Me.Tlp_SubscriptionStatus)
        Me.Flp_1.Controls.Add(Me.Tlp_SubscribedUpto)
        Me.Flp_1.Controls.Add(Me.Tlp_SubscribedPackage)
        Me.Flp_1.Controls.Add(Me.Tlp_LastReceiptNumber)
        Me.Flp_1.Controls.Add(Me.Tlp_LastReceiptDate)
        Me.Flp_1.Controls.Add(Me.Tlp_LastReceivedAmount)
        Me.Flp_1.Controls.Add(Me.Tlp_ComplainOfAsset)
        Me.Flp_1.Controls.Add(Me.Tlp_Priority)
        Me.Flp_1.Controls.Add(Me.Tlp_NatureOfComplain)
        Me.Flp_1.Controls.Add(Me.Tlp_Complains)
        Me.Flp_1.Controls.Add(Me.Tlp_ComplainDetail)
        Me.Flp_1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_1.Location = New System.Drawing.Point(3, 3)
        Me.Flp_1.Name = "Flp_1"
        Me.Flp_1.Size = New System.Drawing.Size(850, 546)
        Me.Flp_1.TabIndex = 31
        '
        'Tlp1
        '
        Me.Tlp1.AutoSize = True
        Me.Tlp1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp1.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp1.Controls.Add(Me.Lbl_LetterHead, 0, 1)
        Me.Tlp1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp1.Controls.Add(Me.Cmb_LetterHead, 1, 1)
        Me.Tlp1.Controls.Add(Me.Dt_Complain, 1, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_DtSaleReceipt, 0, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_Ref, 0, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Ref, 1, 2)
        Me.Tlp1.Location = New System.Drawing.Point(0, 0)
        Me.Tlp1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 4
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.Size = New System.Drawing.Size(425, 104)
        Me.Tlp1.TabIndex = 0
        '
        'Tlp_Complainant
        '
        Me.Tlp_Complainant.AutoSize = True
        Me.Tlp_Complainant.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Complainant.ColumnCount = 2
        Me.Tlp_Complainant.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Complainant.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Complainant.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_Complainant.Controls.Add(Me.Txt_ComplainantName, 1, 0)
        Me.Tlp_Complainant.Controls.Add(Me.Label6, 0, 1)
        Me.Tlp_Complainant.Controls.Add(Me.Label7, 0, 2)
        Me.Tlp_Complainant.Controls.Add(Me.Txt_ComplainantMobileNo, 1, 1)
        Me.Tlp_Complainant.Controls.Add(Me.Txt_ComplainantDesignation, 1, 2)
        Me.Tlp_Complainant.Location = New System.Drawing.Point(0, 104)
        Me.Tlp_Complainant.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Complainant.Name = "Tlp_Complainant"
        Me.Tlp_Complainant.RowCount = 3
        Me.Tlp_Complainant.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Complainant.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Complainant.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Complainant.Size = New System.Drawing.Size(425, 78)
        Me.Tlp_Complainant.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 26)
        Me.Label5.TabIndex = 200
        Me.Label5.Text = "Complainant Name"
        '
        'Txt_ComplainantName
        '
        Me.Txt_ComplainantName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_ComplainantName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ComplainantName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ComplainantName.Location = New System.Drawing.Point(128, 3)
        Me.Txt_ComplainantName.MaxLength = 249
        Me.Txt_ComplainantName.Multiline = True
        Me.Txt_ComplainantName.Name = "Txt_ComplainantName"
        Me.Txt_ComplainantName.Size = New System.Drawing.Size(294, 20)
        Me.Txt_ComplainantName.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(3, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 26)
        Me.Label6.TabIndex = 201
        Me.Label6.Text = "Mobile No."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(3, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 26)
        Me.Label7.TabIndex = 202
        Me.Label7.Text = "Designation"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_ComplainantMobileNo
        '
        Me.Txt_ComplainantMobileNo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ComplainantMobileNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ComplainantMobileNo.Location = New System.Drawing.Point(128, 29)
        Me.Txt_ComplainantMobileNo.MaxLength = 249
        Me.Txt_ComplainantMobileNo.Multiline = True
        Me.Txt_ComplainantMobileNo.Name = "Txt_ComplainantMobileNo"
        Me.Txt_ComplainantMobileNo.Size = New System.Drawing.Size(294, 20)
        Me.Txt_ComplainantMobileNo.TabIndex = 1
        '
        'Txt_ComplainantDesignation
        '
        Me.Txt_ComplainantDesignation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ComplainantDesignation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ComplainantDesignation.Location = New System.Drawing.Point(128, 55)
        Me.Txt_ComplainantDesignation.MaxLength = 249
        Me.Txt_ComplainantDesignation.Multiline = True
        Me.Txt_ComplainantDesignation.Name = "Txt_ComplainantDesignation"
        Me.Txt_ComplainantDesignation.Size = New System.Drawing.Size(294, 20)
        Me.Txt_ComplainantDesignation.TabIndex = 2
        '
        'Tlp_Location
        '
        Me.Tlp_Location.AutoSize = True
        Me.Tlp_Location.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Location.ColumnCount = 2
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Location.Controls.Add(Me.Lbl_Location, 0, 0)
        Me.Tlp_Location.Controls.Add(Me.SlcMultiCombo_Location, 1, 0)
        Me.Tlp_Location.Controls.Add(Me.Lbl_Location_Line2, 1, 1)
        Me.Tlp_Location.Location = New System.Drawing.Point(0, 182)
        Me.Tlp_Location.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Location.Name = "Tlp_Location"
        Me.Tlp_Location.RowCount = 2
        Me.Tlp_Location.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Location.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Location.Size = New System.Drawing.Size(425, 52)
        Me.Tlp_Location.TabIndex = 2
        '
        'SlcMultiCombo_Location
        '
        Me.SlcMultiCombo_Location.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Location.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_Location.MyId = ""
        Me.SlcMultiCombo_Location.MyText = ""
        Me.SlcMultiCombo_Location.Name = "SlcMultiCombo_Location"
        Me.SlcMultiCombo_Location.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Location.TabIndex = 31
        '
        'Tlp_CustId
        '
        Me.Tlp_CustId.AutoSize = True
        Me.Tlp_CustId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustId.ColumnCount = 2
        Me.Tlp_CustId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_CustId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CustId.Controls.Add(Me.Lbl_CustId, 0, 0)
        Me.Tlp_CustId.Controls.Add(Me.Txt_CustId, 1, 0)
        Me.Tlp_CustId.Location = New System.Drawing.Point(0, 234)
        Me.Tlp_CustId.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustId.Name = "Tlp_CustId"
        Me.Tlp_CustId.RowCount = 1
        Me.Tlp_CustId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustId.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_CustId.TabIndex = 3
        '
        'Tlp_Building
        '
        Me.Tlp_Building.AutoSize = True
        Me.Tlp_Building.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Building.ColumnCount = 2
        Me.Tlp_Building.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Building.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Building.Controls.Add(Me.Lbl_Building, 0, 0)
        Me.Tlp_Building.Controls.Add(Me.SlcMultiCombo_Building, 1, 0)
        Me.Tlp_Building.Location = New System.Drawing.Point(0, 260)
        Me.Tlp_Building.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Building.Name = "Tlp_Building"
        Me.Tlp_Building.RowCount = 1
        Me.Tlp_Building.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Building.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Building.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Building.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Building.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Building.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_Building.TabIndex = 4
        '
        'Lbl_Building
        '
        Me.Lbl_Building.AutoSize = True
        Me.Lbl_Building.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Building.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Building.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Building.Name = "Lbl_Building"
        Me.Lbl_Building.Size = New System.Drawing.Size(80, 13)
        Me.Lbl_Building.TabIndex = 175
        Me.Lbl_Building.Text = "Building/Appt"
        '
        'SlcMultiCombo_Building
        '
        Me.SlcMultiCombo_Building.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Building.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Building.Location = New System.Drawing.Point(128, 3)
        Me.SlcMultiCombo_Building.MyId = ""
        Me.SlcMultiCombo_Building.MyText = ""
        Me.SlcMultiCombo_Building.Name = "SlcMultiCombo_Building"
        Me.SlcMultiCombo_Building.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Building.TabIndex = 4
        '
        'Tlp_Customer
        '
        Me.Tlp_Customer.AutoSize = True
        Me.Tlp_Customer.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Customer.ColumnCount = 2
        Me.Tlp_Customer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Customer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Customer.Controls.Add(Me.SlcMultiCombo_Customer, 1, 0)
        Me.Tlp_Customer.Controls.Add(Me.Lbl_SlcMultiComboCustomer, 0, 0)
        Me.Tlp_Customer.Location = New System.Drawing.Point(0, 286)
        Me.Tlp_Customer.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Customer.Name = "Tlp_Customer"
        Me.Tlp_Customer.RowCount = 1
        Me.Tlp_Customer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customer.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_Customer.TabIndex = 5
        '
        'Lbl_SlcMultiComboCustomer
        '
        Me.Lbl_SlcMultiComboCustomer.AutoSize = True
        Me.Lbl_SlcMultiComboCustomer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SlcMultiComboCustomer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SlcMultiComboCustomer.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SlcMultiComboCustomer.Name = "Lbl_SlcMultiComboCustomer"
        Me.Lbl_SlcMultiComboCustomer.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_SlcMultiComboCustomer.TabIndex = 172
        Me.Lbl_SlcMultiComboCustomer.Text = "Party Name"
        '
        'Tlp_CustomerDetail
        '
        Me.Tlp_CustomerDetail.AutoSize = True
        Me.Tlp_CustomerDetail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustomerDetail.ColumnCount = 2
        Me.Tlp_CustomerDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_CustomerDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CustomerDetail.Controls.Add(Me.Lbl_CustomerDetail, 0, 0)
        Me.Tlp_CustomerDetail.Controls.Add(Me.Txt_CustomerDetail, 1, 0)
        Me.Tlp_CustomerDetail.Location = New System.Drawing.Point(0, 312)
        Me.Tlp_CustomerDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustomerDetail.Name = "Tlp_CustomerDetail"
        Me.Tlp_CustomerDetail.RowCount = 1
        Me.Tlp_CustomerDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerDetail.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_CustomerDetail.TabIndex = 6
        '
        'Lbl_CustomerDetail
        '
        Me.Lbl_CustomerDetail.AutoSize = True
        Me.Lbl_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustomerDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustomerDetail.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CustomerDetail.Name = "Lbl_CustomerDetail"
        Me.Lbl_CustomerDetail.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_CustomerDetail.TabIndex = 174
        Me.Lbl_CustomerDetail.Text = "Party Detail"
        '
        'Txt_CustomerDetail
        '
        Me.Txt_CustomerDetail.BackColor = System.Drawing.Color.White
        Me.Txt_CustomerDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustomerDetail.ForeColor = System.Drawing.Color.Black
        Me.Txt_CustomerDetail.Location = New System.Drawing.Point(128, 0)
        Me.Txt_CustomerDetail.Name = "Txt_CustomerDetail"
        Me.Txt_CustomerDetail.Size = New System.Drawing.Size(277, 23)
        Me.Txt_CustomerDetail.TabIndex = 165
        Me.Txt_CustomerDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_CustomerCellNo
        '
        Me.Tlp_CustomerCellNo.AutoSize = True
        Me.Tlp_CustomerCellNo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustomerCellNo.ColumnCount = 2
        Me.Tlp_CustomerCellNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_CustomerCellNo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CustomerCellNo.Controls.Add(Me.Txt_CustomerCellNo, 1, 0)
        Me.Tlp_CustomerCellNo.Controls.Add(Me.Lbl_CustomerCellNo, 0, 0)
        Me.Tlp_CustomerCellNo.Location = New System.Drawing.Point(0, 338)
        Me.Tlp_CustomerCellNo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustomerCellNo.Name = "Tlp_CustomerCellNo"
        Me.Tlp_CustomerCellNo.RowCount = 1
        Me.Tlp_CustomerCellNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerCellNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerCellNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerCellNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerCellNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerCellNo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustomerCellNo.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_CustomerCellNo.TabIndex = 7
        '
        'Lbl_CustomerCellNo
        '
        Me.Lbl_CustomerCellNo.AutoSize = True
        Me.Lbl_CustomerCellNo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustomerCellNo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustomerCellNo.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CustomerCellNo.Name = "Lbl_CustomerCellNo"
        Me.Lbl_CustomerCellNo.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_CustomerCellNo.TabIndex = 173
        Me.Lbl_CustomerCellNo.Text = "Party Cell #"
        '
        'Tlp_CustType
        '
        Me.Tlp_CustType.AutoSize = True
        Me.Tlp_CustType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustType.ColumnCount = 2
        Me.Tlp_CustType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_CustType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_CustType.Controls.Add(Me.Lbl_CustType, 0, 0)
        Me.Tlp_CustType.Controls.Add(Me.Txt_CustType, 1, 0)
        Me.Tlp_CustType.Location = New System.Drawing.Point(0, 364)
        Me.Tlp_CustType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustType.Name = "Tlp_CustType"
        Me.Tlp_CustType.RowCount = 1
        Me.Tlp_CustType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CustType.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_CustType.TabIndex = 8
        '
        'Tlp_SubscriptionStatus
        '
        Me.Tlp_SubscriptionStatus.AutoSize = True
        Me.Tlp_SubscriptionStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SubscriptionStatus.ColumnCount = 2
        Me.Tlp_SubscriptionStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_SubscriptionStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_SubscriptionStatus.Controls.Add(Me.Lbl_SubscriptionStatus, 0, 0)
        Me.Tlp_SubscriptionStatus.Controls.Add(Me.Txt_SubscriptionStatus, 1, 0)
        Me.Tlp_SubscriptionStatus.Location = New System.Drawing.Point(0, 390)
        Me.Tlp_SubscriptionStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SubscriptionStatus.Name = "Tlp_SubscriptionStatus"
        Me.Tlp_SubscriptionStatus.RowCount = 1
        Me.Tlp_SubscriptionStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscriptionStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscriptionStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscriptionStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscriptionStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscriptionStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscriptionStatus.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_SubscriptionStatus.TabIndex = 9
        '
        'Lbl_SubscriptionStatus
        '
        Me.Lbl_SubscriptionStatus.AutoSize = True
        Me.Lbl_SubscriptionStatus.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SubscriptionStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubscriptionStatus.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SubscriptionStatus.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SubscriptionStatus.Name = "Lbl_SubscriptionStatus"
        Me.Lbl_SubscriptionStatus.Size = New System.Drawing.Size(107, 13)
        Me.Lbl_SubscriptionStatus.TabIndex = 182
        Me.Lbl_SubscriptionStatus.Text = "Subscription Status"
        '
        'Txt_SubscriptionStatus
        '
        Me.Txt_SubscriptionStatus.BackColor = System.Drawing.Color.White
        Me.Txt_SubscriptionStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubscriptionStatus.ForeColor = System.Drawing.Color.Black
        Me.Txt_SubscriptionStatus.Location = New System.Drawing.Point(128, 0)
        Me.Txt_SubscriptionStatus.Name = "Txt_SubscriptionStatus"
        Me.Txt_SubscriptionStatus.Size = New System.Drawing.Size(183, 23)
        Me.Txt_SubscriptionStatus.TabIndex = 188
        Me.Txt_SubscriptionStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_SubscribedUpto
        '
        Me.Tlp_SubscribedUpto.AutoSize = True
        Me.Tlp_SubscribedUpto.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SubscribedUpto.ColumnCount = 2
        Me.Tlp_SubscribedUpto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_SubscribedUpto.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_SubscribedUpto.Controls.Add(Me.Lbl_SubscribedUpto, 0, 0)
        Me.Tlp_SubscribedUpto.Controls.Add(Me.Txt_SubscribedUpto, 1, 0)
        Me.Tlp_SubscribedUpto.Location = New System.Drawing.Point(0, 416)
        Me.Tlp_SubscribedUpto.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SubscribedUpto.Name = "Tlp_SubscribedUpto"
        Me.Tlp_SubscribedUpto.RowCount = 1
        Me.Tlp_SubscribedUpto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedUpto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedUpto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedUpto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedUpto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedUpto.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedUpto.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_SubscribedUpto.TabIndex = 10
        '
        'Lbl_SubscribedUpto
        '
        Me.Lbl_SubscribedUpto.AutoSize = True
        Me.Lbl_SubscribedUpto.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SubscribedUpto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubscribedUpto.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SubscribedUpto.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SubscribedUpto.Name = "Lbl_SubscribedUpto"
        Me.Lbl_SubscribedUpto.Size = New System.Drawing.Size(92, 13)
        Me.Lbl_SubscribedUpto.TabIndex = 183
        Me.Lbl_SubscribedUpto.Text = "Subscribed upto"
        '
        'Txt_SubscribedUpto
        '
        Me.Txt_SubscribedUpto.BackColor = System.Drawing.Color.White
        Me.Txt_SubscribedUpto.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubscribedUpto.ForeColor = System.Drawing.Color.Black
        Me.Txt_SubscribedUpto.Location = New System.Drawing.Point(128, 0)
        Me.Txt_SubscribedUpto.Name = "Txt_SubscribedUpto"
        Me.Txt_SubscribedUpto.Size = New System.Drawing.Size(183, 23)
        Me.Txt_SubscribedUpto.TabIndex = 166
        Me.Txt_SubscribedUpto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_SubscribedPackage
        '
        Me.Tlp_SubscribedPackage.AutoSize = True
        Me.Tlp_SubscribedPackage.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SubscribedPackage.ColumnCount = 2
        Me.Tlp_SubscribedPackage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_SubscribedPackage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_SubscribedPackage.Controls.Add(Me.Txt_SubscribedPackage, 1, 0)
        Me.Tlp_SubscribedPackage.Controls.Add(Me.Lbl_SubscribedPackage, 0, 0)
        Me.Tlp_SubscribedPackage.Location = New System.Drawing.Point(0, 442)
        Me.Tlp_SubscribedPackage.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SubscribedPackage.Name = "Tlp_SubscribedPackage"
        Me.Tlp_SubscribedPackage.RowCount = 1
        Me.Tlp_SubscribedPackage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedPackage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedPackage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedPackage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedPackage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedPackage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_SubscribedPackage.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_SubscribedPackage.TabIndex = 11
        '
        'Txt_SubscribedPackage
        '
        Me.Txt_SubscribedPackage.BackColor = System.Drawing.Color.White
        Me.Txt_SubscribedPackage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubscribedPackage.ForeColor = System.Drawing.Color.Black
        Me.Txt_SubscribedPackage.Location = New System.Drawing.Point(128, 0)
        Me.Txt_SubscribedPackage.Name = "Txt_SubscribedPackage"
        Me.Txt_SubscribedPackage.Size = New System.Drawing.Size(183, 23)
        Me.Txt_SubscribedPackage.TabIndex = 166
        Me.Txt_SubscribedPackage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_SubscribedPackage
        '
        Me.Lbl_SubscribedPackage.AutoSize = True
        Me.Lbl_SubscribedPackage.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SubscribedPackage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubscribedPackage.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SubscribedPackage.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SubscribedPackage.Name = "Lbl_SubscribedPackage"
        Me.Lbl_SubscribedPackage.Size = New System.Drawing.Size(109, 13)
        Me.Lbl_SubscribedPackage.TabIndex = 184
        Me.Lbl_SubscribedPackage.Text = "Subscribed Package"
        '
        'Tlp_LastReceiptNumber
        '
        Me.Tlp_LastReceiptNumber.AutoSize = True
        Me.Tlp_LastReceiptNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LastReceiptNumber.ColumnCount = 2
        Me.Tlp_LastReceiptNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_LastReceiptNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_LastReceiptNumber.Controls.Add(Me.Txt_LastReceiptNumber, 1, 0)
        Me.Tlp_LastReceiptNumber.Controls.Add(Me.Lbl_LastReceiptNumber, 0, 0)
        Me.Tlp_LastReceiptNumber.Location = New System.Drawing.Point(0, 468)
        Me.Tlp_LastReceiptNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LastReceiptNumber.Name = "Tlp_LastReceiptNumber"
        Me.Tlp_LastReceiptNumber.RowCount = 1
        Me.Tlp_LastReceiptNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptNumber.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_LastReceiptNumber.TabIndex = 12
        '
        'Txt_LastReceiptNumber
        '
        Me.Txt_LastReceiptNumber.BackColor = System.Drawing.Color.White
        Me.Txt_LastReceiptNumber.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LastReceiptNumber.ForeColor = System.Drawing.Color.Black
        Me.Txt_LastReceiptNumber.Location = New System.Drawing.Point(128, 0)
        Me.Txt_LastReceiptNumber.Name = "Txt_LastReceiptNumber"
        Me.Txt_LastReceiptNumber.Size = New System.Drawing.Size(183, 23)
        Me.Txt_LastReceiptNumber.TabIndex = 166
        Me.Txt_LastReceiptNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LastReceiptNumber
        '
        Me.Lbl_LastReceiptNumber.AutoSize = True
        Me.Lbl_LastReceiptNumber.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LastReceiptNumber.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LastReceiptNumber.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LastReceiptNumber.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LastReceiptNumber.Name = "Lbl_LastReceiptNumber"
        Me.Lbl_LastReceiptNumber.Size = New System.Drawing.Size(78, 13)
        Me.Lbl_LastReceiptNumber.TabIndex = 185
        Me.Lbl_LastReceiptNumber.Text = "Last Receipt #"
        '
        'Tlp_LastReceiptDate
        '
        Me.Tlp_LastReceiptDate.AutoSize = True
        Me.Tlp_LastReceiptDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LastReceiptDate.ColumnCount = 2
        Me.Tlp_LastReceiptDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_LastReceiptDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_LastReceiptDate.Controls.Add(Me.Txt_LastReceiptDate, 1, 0)
        Me.Tlp_LastReceiptDate.Controls.Add(Me.Lbl_LastReceiptDate, 0, 0)
        Me.Tlp_LastReceiptDate.Location = New System.Drawing.Point(0, 494)
        Me.Tlp_LastReceiptDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LastReceiptDate.Name = "Tlp_LastReceiptDate"
        Me.Tlp_LastReceiptDate.RowCount = 1
        Me.Tlp_LastReceiptDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceiptDate.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_LastReceiptDate.TabIndex = 13
        '
        'Txt_LastReceiptDate
        '
        Me.Txt_LastReceiptDate.BackColor = System.Drawing.Color.White
        Me.Txt_LastReceiptDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LastReceiptDate.ForeColor = System.Drawing.Color.Black
        Me.Txt_LastReceiptDate.Location = New System.Drawing.Point(128, 0)
        Me.Txt_LastReceiptDate.Name = "Txt_LastReceiptDate"
        Me.Txt_LastReceiptDate.Size = New System.Drawing.Size(183, 23)
        Me.Txt_LastReceiptDate.TabIndex = 166
        Me.Txt_LastReceiptDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LastReceiptDate
        '
        Me.Lbl_LastReceiptDate.AutoSize = True
        Me.Lbl_LastReceiptDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LastReceiptDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LastReceiptDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LastReceiptDate.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LastReceiptDate.Name = "Lbl_LastReceiptDate"
        Me.Lbl_LastReceiptDate.Size = New System.Drawing.Size(95, 13)
        Me.Lbl_LastReceiptDate.TabIndex = 186
        Me.Lbl_LastReceiptDate.Text = "Last Receipt Date"
        '
        'Tlp_LastReceivedAmount
        '
        Me.Tlp_LastReceivedAmount.AutoSize = True
        Me.Tlp_LastReceivedAmount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LastReceivedAmount.ColumnCount = 2
        Me.Tlp_LastReceivedAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_LastReceivedAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_LastReceivedAmount.Controls.Add(Me.Txt_LastReceivedAmount, 1, 0)
        Me.Tlp_LastReceivedAmount.Controls.Add(Me.Lbl_LastReceivedAmount, 0, 0)
        Me.Tlp_LastReceivedAmount.Location = New System.Drawing.Point(0, 520)
        Me.Tlp_LastReceivedAmount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LastReceivedAmount.Name = "Tlp_LastReceivedAmount"
        Me.Tlp_LastReceivedAmount.RowCount = 1
        Me.Tlp_LastReceivedAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceivedAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceivedAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceivedAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceivedAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceivedAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_LastReceivedAmount.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_LastReceivedAmount.TabIndex = 14
        '
        'Txt_LastReceivedAmount
        '
        Me.Txt_LastReceivedAmount.BackColor = System.Drawing.Color.White
        Me.Txt_LastReceivedAmount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LastReceivedAmount.ForeColor = System.Drawing.Color.Black
        Me.Txt_LastReceivedAmount.Location = New System.Drawing.Point(128, 0)
        Me.Txt_LastReceivedAmount.Name = "Txt_LastReceivedAmount"
        Me.Txt_LastReceivedAmount.Size = New System.Drawing.Size(183, 23)
        Me.Txt_LastReceivedAmount.TabIndex = 166
        Me.Txt_LastReceivedAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_LastReceivedAmount
        '
        Me.Lbl_LastReceivedAmount.AutoSize = True
        Me.Lbl_LastReceivedAmount.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LastReceivedAmount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LastReceivedAmount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LastReceivedAmount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_LastReceivedAmount.Name = "Lbl_LastReceivedAmount"
        Me.Lbl_LastReceivedAmount.Size = New System.Drawing.Size(119, 13)
        Me.Lbl_LastReceivedAmount.TabIndex = 187
        Me.Lbl_LastReceivedAmount.Text = "Last Received Amount"
        '
        'Tlp_ComplainOfAsset
        '
        Me.Tlp_ComplainOfAsset.AutoSize = True
        Me.Tlp_ComplainOfAsset.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ComplainOfAsset.ColumnCount = 2
        Me.Tlp_ComplainOfAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_ComplainOfAsset.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_ComplainOfAsset.Controls.Add(Me.SlcMultiCombo_Asset, 1, 1)
        Me.Tlp_ComplainOfAsset.Controls.Add(Me.Lbl_Asset, 0, 0)
        Me.Tlp_ComplainOfAsset.Controls.Add(Me.Cmb_AssetItemCategory, 1, 0)
        Me.Tlp_ComplainOfAsset.Controls.Add(Me.Label10, 0, 1)
        Me.Tlp_ComplainOfAsset.Location = New System.Drawing.Point(425, 0)
        Me.Tlp_ComplainOfAsset.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ComplainOfAsset.Name = "Tlp_ComplainOfAsset"
        Me.Tlp_ComplainOfAsset.RowCount = 2
        Me.Tlp_ComplainOfAsset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainOfAsset.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainOfAsset.Size = New System.Drawing.Size(425, 52)
        Me.Tlp_ComplainOfAsset.TabIndex = 15
        '
        'SlcMultiCombo_Asset
        '
        Me.SlcMultiCombo_Asset.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Asset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Asset.Location = New System.Drawing.Point(128, 29)
        Me.SlcMultiCombo_Asset.MyId = ""
        Me.SlcMultiCombo_Asset.MyText = ""
        Me.SlcMultiCombo_Asset.Name = "SlcMultiCombo_Asset"
        Me.SlcMultiCombo_Asset.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Asset.TabIndex = 1
        '
        'Lbl_Asset
        '
        Me.Lbl_Asset.AutoSize = True
        Me.Lbl_Asset.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Asset.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Asset.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Asset.Name = "Lbl_Asset"
        Me.Lbl_Asset.Size = New System.Drawing.Size(88, 13)
        Me.Lbl_Asset.TabIndex = 198
        Me.Lbl_Asset.Text = "Article Category"
        '
        'Cmb_AssetItemCategory
        '
        Me.Cmb_AssetItemCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_AssetItemCategory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_AssetItemCategory.FormattingEnabled = True
        Me.Cmb_AssetItemCategory.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_AssetItemCategory.Name = "Cmb_AssetItemCategory"
        Me.Cmb_AssetItemCategory.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_AssetItemCategory.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(3, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 199
        Me.Label10.Text = "Asset Tag"
        '
        'Tlp_Priority
        '
        Me.Tlp_Priority.AutoSize = True
        Me.Tlp_Priority.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Priority.ColumnCount = 2
        Me.Tlp_Priority.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Priority.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Priority.Controls.Add(Me.Label11, 0, 0)
        Me.Tlp_Priority.Controls.Add(Me.Cmb_Priority, 1, 0)
        Me.Tlp_Priority.Location = New System.Drawing.Point(425, 52)
        Me.Tlp_Priority.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Priority.Name = "Tlp_Priority"
        Me.Tlp_Priority.RowCount = 1
        Me.Tlp_Priority.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Priority.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Priority.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Priority.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Priority.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Priority.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Priority.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_Priority.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 13)
        Me.Label11.TabIndex = 183
        Me.Label11.Text = "Complain Priority"
        '
        'Cmb_Priority
        '
        Me.Cmb_Priority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Priority.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Priority.FormattingEnabled = True
        Me.Cmb_Priority.Items.AddRange(New Object() {"Low", "Medium", "High", "Very High"})
        Me.Cmb_Priority.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_Priority.Name = "Cmb_Priority"
        Me.Cmb_Priority.Size = New System.Drawing.Size(112, 21)
        Me.Cmb_Priority.TabIndex = 1
        '
        'Tlp_NatureOfComplain
        '
        Me.Tlp_NatureOfComplain.AutoSize = True
        Me.Tlp_NatureOfComplain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_NatureOfComplain.ColumnCount = 2
        Me.Tlp_NatureOfComplain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_NatureOfComplain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_NatureOfComplain.Controls.Add(Me.Lbl_NatureOfComplain, 0, 0)
        Me.Tlp_NatureOfComplain.Controls.Add(Me.Cmb_NatureOfComplain, 1, 0)
        Me.Tlp_NatureOfComplain.Location = New System.Drawing.Point(425, 78)
        Me.Tlp_NatureOfComplain.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_NatureOfComplain.Name = "Tlp_NatureOfComplain"
        Me.Tlp_NatureOfComplain.RowCount = 1
        Me.Tlp_NatureOfComplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_NatureOfComplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_NatureOfComplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_NatureOfComplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_NatureOfComplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_NatureOfComplain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_NatureOfComplain.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_NatureOfComplain.TabIndex = 17
        '
        'Tlp_Complains
        '
        Me.Tlp_Complains.AutoSize = True
        Me.Tlp_Complains.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Complains.ColumnCount = 2
        Me.Tlp_Complains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Complains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Complains.Controls.Add(Me.Lbl_Complains, 0, 0)
        Me.Tlp_Complains.Controls.Add(Me.Lst_Complains, 1, 0)
        Me.Tlp_Complains.Location = New System.Drawing.Point(425, 104)
        Me.Tlp_Complains.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Complains.Name = "Tlp_Complains"
        Me.Tlp_Complains.RowCount = 1
        Me.Tlp_Complains.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Complains.Size = New System.Drawing.Size(425, 100)
        Me.Tlp_Complains.TabIndex = 18
        '
        'Lbl_Complains
        '
        Me.Lbl_Complains.AutoSize = True
        Me.Lbl_Complains.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Complains.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Complains.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Complains.Name = "Lbl_Complains"
        Me.Lbl_Complains.Size = New System.Drawing.Size(67, 13)
        Me.Lbl_Complains.TabIndex = 200
        Me.Lbl_Complains.Text = "Complain(s)"
        '
        'Lst_Complains
        '
        Me.Lst_Complains.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Complains.FormattingEnabled = True
        Me.Lst_Complains.Location = New System.Drawing.Point(125, 0)
        Me.Lst_Complains.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Complains.Name = "Lst_Complains"
        Me.Lst_Complains.Size = New System.Drawing.Size(300, 94)
        Me.Lst_Complains.TabIndex = 23
        '
        'Tlp_ComplainDetail
        '
        Me.Tlp_ComplainDetail.AutoSize = True
        Me.Tlp_ComplainDetail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ComplainDetail.ColumnCount = 2
        Me.Tlp_ComplainDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_ComplainDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_ComplainDetail.Controls.Add(Me.Label4, 0, 0)
        Me.Tlp_ComplainDetail.Controls.Add(Me.Txt_ComplainDetail, 1, 0)
        Me.Tlp_ComplainDetail.Location = New System.Drawing.Point(425, 204)
        Me.Tlp_ComplainDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ComplainDetail.Name = "Tlp_ComplainDetail"
        Me.Tlp_ComplainDetail.RowCount = 1
        Me.Tlp_ComplainDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_ComplainDetail.Size = New System.Drawing.Size(425, 70)
        Me.Tlp_ComplainDetail.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 28)
        Me.Label4.TabIndex = 200
        Me.Label4.Text = "Complain Detail (if any)"
        '
        'Txt_ComplainDetail
        '
        Me.Txt_ComplainDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_ComplainDetail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ComplainDetail.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ComplainDetail.Location = New System.Drawing.Point(128, 3)
        Me.Txt_ComplainDetail.MaxLength = 249
        Me.Txt_ComplainDetail.Multiline = True
        Me.Txt_ComplainDetail.Name = "Txt_ComplainDetail"
        Me.Txt_ComplainDetail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_ComplainDetail.Size = New System.Drawing.Size(294, 64)
        Me.Txt_ComplainDetail.TabIndex = 7
        '
        'Flp_2
        '
        Me.Flp_2.AutoSize = True
        Me.Flp_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_2.Controls.Add(Me.Tlp_Technician1)
        Me.Flp_2.Controls.Add(Me.Tlp_TechnicianDateTime)
        Me.Flp_2.Controls.Add(Me.Tlp_Technicians)
        Me.Flp_2.Controls.Add(Me.Tlp_Technician2)
        Me.Flp_2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_2.Location = New System.Drawing.Point(859, 3)
        Me.Flp_2.Name = "Flp_2"
        Me.Flp_2.Size = New System.Drawing.Size(425, 184)
        Me.Flp_2.TabIndex = 32
        '
        'Tlp_Technician1
        '
        Me.Tlp_Technician1.AutoSize = True
        Me.Tlp_Technician1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Technician1.ColumnCount = 2
        Me.Tlp_Technician1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Technician1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Technician1.Controls.Add(Me.Lbl_Technician1, 0, 0)
        Me.Tlp_Technician1.Controls.Add(Me.Cmb_Technician1, 1, 0)
        Me.Tlp_Technician1.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_Technician1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Technician1.Name = "Tlp_Technician1"
        Me.Tlp_Technician1.RowCount = 1
        Me.Tlp_Technician1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician1.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_Technician1.TabIndex = 20
        '
        'Tlp_TechnicianDateTime
        '
        Me.Tlp_TechnicianDateTime.AutoSize = True
        Me.Tlp_TechnicianDateTime.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TechnicianDateTime.ColumnCount = 2
        Me.Tlp_TechnicianDateTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_TechnicianDateTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_TechnicianDateTime.Controls.Add(Me.Lbl_TechnicianDateTime, 0, 0)
        Me.Tlp_TechnicianDateTime.Controls.Add(Me.Txt_TechnicianDateTime, 1, 0)
        Me.Tlp_TechnicianDateTime.Location = New System.Drawing.Point(0, 26)
        Me.Tlp_TechnicianDateTime.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TechnicianDateTime.Name = "Tlp_TechnicianDateTime"
        Me.Tlp_TechnicianDateTime.RowCount = 1
        Me.Tlp_TechnicianDateTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_TechnicianDateTime.Size = New System.Drawing.Size(425, 32)
        Me.Tlp_TechnicianDateTime.TabIndex = 23
        '
        'Txt_TechnicianDateTime
        '
        Me.Txt_TechnicianDateTime.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Txt_TechnicianDateTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TechnicianDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Txt_TechnicianDateTime.Location = New System.Drawing.Point(128, 3)
        Me.Txt_TechnicianDateTime.Name = "Txt_TechnicianDateTime"
        Me.Txt_TechnicianDateTime.Size = New System.Drawing.Size(168, 22)
        Me.Txt_TechnicianDateTime.TabIndex = 31
        '
        'Tlp_Technicians
        '
        Me.Tlp_Technicians.AutoSize = True
        Me.Tlp_Technicians.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Technicians.ColumnCount = 2
        Me.Tlp_Technicians.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Technicians.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Technicians.Controls.Add(Me.Lbl_Technicians, 0, 0)
        Me.Tlp_Technicians.Controls.Add(Me.Lst_Technicians, 1, 0)
        Me.Tlp_Technicians.Location = New System.Drawing.Point(0, 58)
        Me.Tlp_Technicians.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Technicians.Name = "Tlp_Technicians"
        Me.Tlp_Technicians.RowCount = 1
        Me.Tlp_Technicians.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Technicians.Size = New System.Drawing.Size(425, 100)
        Me.Tlp_Technicians.TabIndex = 22
        '
        'Lbl_Technicians
        '
        Me.Lbl_Technicians.AutoSize = True
        Me.Lbl_Technicians.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Technicians.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Technicians.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Technicians.Name = "Lbl_Technicians"
        Me.Lbl_Technicians.Size = New System.Drawing.Size(71, 13)
        Me.Lbl_Technicians.TabIndex = 200
        Me.Lbl_Technicians.Text = "Technician(s)"
        '
        'Lst_Technicians
        '
        Me.Lst_Technicians.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Technicians.FormattingEnabled = True
        Me.Lst_Technicians.Location = New System.Drawing.Point(125, 0)
        Me.Lst_Technicians.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Technicians.Name = "Lst_Technicians"
        Me.Lst_Technicians.Size = New System.Drawing.Size(300, 94)
        Me.Lst_Technicians.TabIndex = 23
        '
        'Tlp_Technician2
        '
        Me.Tlp_Technician2.AutoSize = True
        Me.Tlp_Technician2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Technician2.ColumnCount = 2
        Me.Tlp_Technician2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Technician2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Technician2.Controls.Add(Me.Lbl_Technician2, 0, 0)
        Me.Tlp_Technician2.Controls.Add(Me.Cmb_Technician2, 1, 0)
        Me.Tlp_Technician2.Location = New System.Drawing.Point(0, 158)
        Me.Tlp_Technician2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Technician2.Name = "Tlp_Technician2"
        Me.Tlp_Technician2.RowCount = 1
        Me.Tlp_Technician2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Technician2.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_Technician2.TabIndex = 21
        '
        'Lbl_Technician2
        '
        Me.Lbl_Technician2.AutoSize = True
        Me.Lbl_Technician2.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Technician2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Technician2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Technician2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Technician2.Name = "Lbl_Technician2"
        Me.Lbl_Technician2.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_Technician2.TabIndex = 186
        Me.Lbl_Technician2.Text = "Forwarded to"
        '
        'Cmb_Technician2
        '
        Me.Cmb_Technician2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Technician2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Technician2.FormattingEnabled = True
        Me.Cmb_Technician2.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_Technician2.Name = "Cmb_Technician2"
        Me.Cmb_Technician2.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Technician2.TabIndex = 3
        '
        'Flp_3
        '
        Me.Flp_3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_3.Controls.Add(Me.Tlp_ComplainVisited)
        Me.Flp_3.Controls.Add(Me.Tlp_VisitDateTime)
        Me.Flp_3.Controls.Add(Me.Tlp_Remarks)
        Me.Flp_3.Controls.Add(Me.Tlp_MaintenanceParameters)
        Me.Flp_3.Controls.Add(Me.Tlp_ComplainSolved)
        Me.Flp_3.Controls.Add(Me.Tlp_ComplainSolvedDateTime)
        Me.Flp_3.Controls.Add(Me.Tlp_HowComplainSolved)
        Me.Flp_3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_3.Location = New System.Drawing.Point(1290, 3)
        Me.Flp_3.Name = "Flp_3"
        Me.Flp_3.Size = New System.Drawing.Size(430, 583)
        Me.Flp_3.TabIndex = 33
        '
        'Tlp_ComplainVisited
        '
        Me.Tlp_ComplainVisited.AutoSize = True
        Me.Tlp_ComplainVisited.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ComplainVisited.ColumnCount = 2
        Me.Tlp_ComplainVisited.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_ComplainVisited.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_ComplainVisited.Controls.Add(Me.Lbl_ComplainVisited, 0, 0)
        Me.Tlp_ComplainVisited.Controls.Add(Me.Cmb_ComplainVisited, 1, 0)
        Me.Tlp_ComplainVisited.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_ComplainVisited.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ComplainVisited.Name = "Tlp_ComplainVisited"
        Me.Tlp_ComplainVisited.RowCount = 1
        Me.Tlp_ComplainVisited.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainVisited.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainVisited.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainVisited.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainVisited.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainVisited.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainVisited.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_ComplainVisited.TabIndex = 22
        '
        'Cmb_ComplainVisited
        '
        Me.Cmb_ComplainVisited.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ComplainVisited.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ComplainVisited.FormattingEnabled = True
        Me.Cmb_ComplainVisited.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_ComplainVisited.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_ComplainVisited.Name = "Cmb_ComplainVisited"
        Me.Cmb_ComplainVisited.Size = New System.Drawing.Size(80, 21)
        Me.Cmb_ComplainVisited.TabIndex = 4
        '
        'Tlp_VisitDateTime
        '
        Me.Tlp_VisitDateTime.AutoSize = True
        Me.Tlp_VisitDateTime.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_VisitDateTime.ColumnCount = 2
        Me.Tlp_VisitDateTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_VisitDateTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_VisitDateTime.Controls.Add(Me.Lbl_VisitDateTime, 0, 0)
        Me.Tlp_VisitDateTime.Controls.Add(Me.Txt_VisitDateTime, 1, 0)
        Me.Tlp_VisitDateTime.Location = New System.Drawing.Point(0, 26)
        Me.Tlp_VisitDateTime.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_VisitDateTime.Name = "Tlp_VisitDateTime"
        Me.Tlp_VisitDateTime.RowCount = 1
        Me.Tlp_VisitDateTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_VisitDateTime.Size = New System.Drawing.Size(425, 32)
        Me.Tlp_VisitDateTime.TabIndex = 23
        '
        'Txt_VisitDateTime
        '
        Me.Txt_VisitDateTime.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Txt_VisitDateTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VisitDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Txt_VisitDateTime.Location = New System.Drawing.Point(128, 3)
        Me.Txt_VisitDateTime.Name = "Txt_VisitDateTime"
        Me.Txt_VisitDateTime.Size = New System.Drawing.Size(168, 22)
        Me.Txt_VisitDateTime.TabIndex = 32
        '
        'Tlp_Remarks
        '
        Me.Tlp_Remarks.AutoSize = True
        Me.Tlp_Remarks.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Remarks.ColumnCount = 2
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Remarks.Controls.Add(Me.Label3, 0, 0)
        Me.Tlp_Remarks.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.Tlp_Remarks.Location = New System.Drawing.Point(0, 58)
        Me.Tlp_Remarks.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Remarks.Name = "Tlp_Remarks"
        Me.Tlp_Remarks.RowCount = 1
        Me.Tlp_Remarks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Remarks.Size = New System.Drawing.Size(425, 125)
        Me.Tlp_Remarks.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "Remarks"
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Remarks.Location = New System.Drawing.Point(128, 3)
        Me.Txt_Remarks.MaxLength = 249
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Remarks.Size = New System.Drawing.Size(294, 119)
        Me.Txt_Remarks.TabIndex = 7
        '
        'Tlp_MaintenanceParameters
        '
        Me.Tlp_MaintenanceParameters.AutoSize = True
        Me.Tlp_MaintenanceParameters.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_MaintenanceParameters.ColumnCount = 2
        Me.Tlp_MaintenanceParameters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_MaintenanceParameters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_MaintenanceParameters.Controls.Add(Me.Lbl_MaintenanceParameters, 0, 0)
        Me.Tlp_MaintenanceParameters.Controls.Add(Me.Grd_MaintenanceParameters, 1, 0)
        Me.Tlp_MaintenanceParameters.Location = New System.Drawing.Point(0, 183)
        Me.Tlp_MaintenanceParameters.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_MaintenanceParameters.Name = "Tlp_MaintenanceParameters"
        Me.Tlp_MaintenanceParameters.RowCount = 1
        Me.Tlp_MaintenanceParameters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.Tlp_MaintenanceParameters.Size = New System.Drawing.Size(425, 250)
        Me.Tlp_MaintenanceParameters.TabIndex = 25
        '
        'Lbl_MaintenanceParameters
        '
        Me.Lbl_MaintenanceParameters.AutoSize = True
        Me.Lbl_MaintenanceParameters.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MaintenanceParameters.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MaintenanceParameters.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_MaintenanceParameters.Name = "Lbl_MaintenanceParameters"
        Me.Lbl_MaintenanceParameters.Size = New System.Drawing.Size(77, 26)
        Me.Lbl_MaintenanceParameters.TabIndex = 200
        Me.Lbl_MaintenanceParameters.Text = "Maintenance Checklist"
        '
        'Grd_MaintenanceParameters
        '
        Me.Grd_MaintenanceParameters.AllowUserToAddRows = False
        Me.Grd_MaintenanceParameters.AllowUserToDeleteRows = False
        Me.Grd_MaintenanceParameters.AllowUserToResizeColumns = False
        Me.Grd_MaintenanceParameters.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_MaintenanceParameters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_MaintenanceParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_MaintenanceParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_MaintenanceParameters.Location = New System.Drawing.Point(128, 3)
        Me.Grd_MaintenanceParameters.MultiSelect = False
        Me.Grd_MaintenanceParameters.Name = "Grd_MaintenanceParameters"
        Me.Grd_MaintenanceParameters.ReadOnly = True
        Me.Grd_MaintenanceParameters.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_MaintenanceParameters.Size = New System.Drawing.Size(294, 244)
        Me.Grd_MaintenanceParameters.TabIndex = 5007
        '
        'Tlp_ComplainSolved
        '
        Me.Tlp_ComplainSolved.AutoSize = True
        Me.Tlp_ComplainSolved.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ComplainSolved.ColumnCount = 2
        Me.Tlp_ComplainSolved.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_ComplainSolved.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_ComplainSolved.Controls.Add(Me.Lbl_ComplainSolved, 0, 0)
        Me.Tlp_ComplainSolved.Controls.Add(Me.Cmb_ComplainSolved, 1, 0)
        Me.Tlp_ComplainSolved.Location = New System.Drawing.Point(0, 433)
        Me.Tlp_ComplainSolved.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ComplainSolved.Name = "Tlp_ComplainSolved"
        Me.Tlp_ComplainSolved.RowCount = 1
        Me.Tlp_ComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ComplainSolved.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_ComplainSolved.TabIndex = 26
        '
        'Cmb_ComplainSolved
        '
        Me.Cmb_ComplainSolved.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ComplainSolved.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ComplainSolved.FormattingEnabled = True
        Me.Cmb_ComplainSolved.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_ComplainSolved.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_ComplainSolved.Name = "Cmb_ComplainSolved"
        Me.Cmb_ComplainSolved.Size = New System.Drawing.Size(80, 21)
        Me.Cmb_ComplainSolved.TabIndex = 5
        '
        'Tlp_ComplainSolvedDateTime
        '
        Me.Tlp_ComplainSolvedDateTime.AutoSize = True
        Me.Tlp_ComplainSolvedDateTime.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ComplainSolvedDateTime.ColumnCount = 2
        Me.Tlp_ComplainSolvedDateTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_ComplainSolvedDateTime.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_ComplainSolvedDateTime.Controls.Add(Me.Lbl_ComplainSolvedDateTime, 0, 0)
        Me.Tlp_ComplainSolvedDateTime.Controls.Add(Me.Txt_ComplainSolvedDateTime, 1, 0)
        Me.Tlp_ComplainSolvedDateTime.Location = New System.Drawing.Point(0, 459)
        Me.Tlp_ComplainSolvedDateTime.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ComplainSolvedDateTime.Name = "Tlp_ComplainSolvedDateTime"
        Me.Tlp_ComplainSolvedDateTime.RowCount = 1
        Me.Tlp_ComplainSolvedDateTime.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_ComplainSolvedDateTime.Size = New System.Drawing.Size(425, 32)
        Me.Tlp_ComplainSolvedDateTime.TabIndex = 27
        '
        'Lbl_ComplainSolvedDateTime
        '
        Me.Lbl_ComplainSolvedDateTime.AutoSize = True
        Me.Lbl_ComplainSolvedDateTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ComplainSolvedDateTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ComplainSolvedDateTime.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ComplainSolvedDateTime.Name = "Lbl_ComplainSolvedDateTime"
        Me.Lbl_ComplainSolvedDateTime.Size = New System.Drawing.Size(96, 26)
        Me.Lbl_ComplainSolvedDateTime.TabIndex = 198
        Me.Lbl_ComplainSolvedDateTime.Text = "Complain Solved Date/Time"
        '
        'Txt_ComplainSolvedDateTime
        '
        Me.Txt_ComplainSolvedDateTime.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Txt_ComplainSolvedDateTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ComplainSolvedDateTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Txt_ComplainSolvedDateTime.Location = New System.Drawing.Point(128, 3)
        Me.Txt_ComplainSolvedDateTime.Name = "Txt_ComplainSolvedDateTime"
        Me.Txt_ComplainSolvedDateTime.Size = New System.Drawing.Size(168, 22)
        Me.Txt_ComplainSolvedDateTime.TabIndex = 33
        '
        'Tlp_HowComplainSolved
        '
        Me.Tlp_HowComplainSolved.AutoSize = True
        Me.Tlp_HowComplainSolved.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_HowComplainSolved.ColumnCount = 2
        Me.Tlp_HowComplainSolved.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_HowComplainSolved.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_HowComplainSolved.Controls.Add(Me.Lbl_HowComplainSolved, 0, 0)
        Me.Tlp_HowComplainSolved.Controls.Add(Me.Cmb_HowComplainSolved, 1, 0)
        Me.Tlp_HowComplainSolved.Location = New System.Drawing.Point(0, 491)
        Me.Tlp_HowComplainSolved.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_HowComplainSolved.Name = "Tlp_HowComplainSolved"
        Me.Tlp_HowComplainSolved.RowCount = 1
        Me.Tlp_HowComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HowComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HowComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HowComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HowComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HowComplainSolved.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_HowComplainSolved.Size = New System.Drawing.Size(425, 26)
        Me.Tlp_HowComplainSolved.TabIndex = 28
        '
        'Cmb_HowComplainSolved
        '
        Me.Cmb_HowComplainSolved.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_HowComplainSolved.Enabled = False
        Me.Cmb_HowComplainSolved.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_HowComplainSolved.FormattingEnabled = True
        Me.Cmb_HowComplainSolved.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_HowComplainSolved.Name = "Cmb_HowComplainSolved"
        Me.Cmb_HowComplainSolved.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_HowComplainSolved.TabIndex = 6
        '
        'TabMain_Status
        '
        Me.TabMain_Status.Controls.Add(Me.Grd_ComplainStatus)
        Me.TabMain_Status.Controls.Add(Me.Lbl_ComplainStatus)
        Me.TabMain_Status.Controls.Add(Me.Cmd_ShowComplainStatus)
        Me.TabMain_Status.Controls.Add(Me.Grd_PartyLedger)
        Me.TabMain_Status.Controls.Add(Me.Lbl_PartyBalance)
        Me.TabMain_Status.Controls.Add(Me.Lbl_PartyLedger)
        Me.TabMain_Status.Controls.Add(Me.Cmd_ShowPartyLedger)
        Me.TabMain_Status.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_Status.Name = "TabMain_Status"
        Me.TabMain_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain_Status.Size = New System.Drawing.Size(1279, 612)
        Me.TabMain_Status.TabIndex = 1
        Me.TabMain_Status.Text = "Status"
        Me.TabMain_Status.UseVisualStyleBackColor = True
        '
        'Grd_ComplainStatus
        '
        Me.Grd_ComplainStatus.AllowUserToAddRows = False
        Me.Grd_ComplainStatus.AllowUserToDeleteRows = False
        Me.Grd_ComplainStatus.AllowUserToResizeColumns = False
        Me.Grd_ComplainStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ComplainStatus.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ComplainStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ComplainStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ComplainStatus.GridColor = System.Drawing.Color.White
        Me.Grd_ComplainStatus.Location = New System.Drawing.Point(1076, 35)
        Me.Grd_ComplainStatus.MultiSelect = False
        Me.Grd_ComplainStatus.Name = "Grd_ComplainStatus"
        Me.Grd_ComplainStatus.ReadOnly = True
        Me.Grd_ComplainStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ComplainStatus.Size = New System.Drawing.Size(541, 355)
        Me.Grd_ComplainStatus.TabIndex = 202
        '
        'Lbl_ComplainStatus
        '
        Me.Lbl_ComplainStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ComplainStatus.AutoSize = True
        Me.Lbl_ComplainStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ComplainStatus.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_ComplainStatus.Location = New System.Drawing.Point(1073, 11)
        Me.Lbl_ComplainStatus.Name = "Lbl_ComplainStatus"
        Me.Lbl_ComplainStatus.Size = New System.Drawing.Size(102, 17)
        Me.Lbl_ComplainStatus.TabIndex = 203
        Me.Lbl_ComplainStatus.Text = "Complain Status"
        '
        'Cmd_ShowComplainStatus
        '
        Me.Cmd_ShowComplainStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowComplainStatus.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowComplainStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowComplainStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowComplainStatus.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowComplainStatus.Location = New System.Drawing.Point(1244, 6)
        Me.Cmd_ShowComplainStatus.Name = "Cmd_ShowComplainStatus"
        Me.Cmd_ShowComplainStatus.Size = New System.Drawing.Size(29, 28)
        Me.Cmd_ShowComplainStatus.TabIndex = 201
        Me.Cmd_ShowComplainStatus.Text = "?"
        Me.Cmd_ShowComplainStatus.UseVisualStyleBackColor = False
        '
        'TabMain_Subscription
        '
        Me.TabMain_Subscription.Controls.Add(Me.Cmd_ShowSubscription)
        Me.TabMain_Subscription.Controls.Add(Me.Grd_Subscription)
        Me.TabMain_Subscription.Location = New System.Drawing.Point(4, 34)
        Me.TabMain_Subscription.Name = "TabMain_Subscription"
        Me.TabMain_Subscription.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMain_Subscription.Size = New System.Drawing.Size(1279, 612)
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
        Me.TabMain_List.Size = New System.Drawing.Size(1279, 612)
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
        Me.Panel_List.Controls.Add(Me.Cmb_ComplainSolvedFind)
        Me.Panel_List.Controls.Add(Me.Lbl_ComplainSolvedFind)
        Me.Panel_List.Controls.Add(Me.Label2)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_ZoneFind)
        Me.Panel_List.Controls.Add(Me.Chk_ZoneFind)
        Me.Panel_List.Controls.Add(Me.Lbl_ZoneFind)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_BuildingFind)
        Me.Panel_List.Controls.Add(Me.Chk_BuildingFind)
        Me.Panel_List.Controls.Add(Me.Txt_CustFindId)
        Me.Panel_List.Controls.Add(Me.Panel_Solved)
        Me.Panel_List.Controls.Add(Me.Label13)
        Me.Panel_List.Controls.Add(Me.Label22)
        Me.Panel_List.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Panel_List.Controls.Add(Me.Label21)
        Me.Panel_List.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Panel_List.Controls.Add(Me.Label20)
        Me.Panel_List.Controls.Add(Me.Dt_From)
        Me.Panel_List.Controls.Add(Me.Label19)
        Me.Panel_List.Controls.Add(Me.Dt_To)
        Me.Panel_List.Controls.Add(Me.Label17)
        Me.Panel_List.Controls.Add(Me.Grd_Results)
        Me.Panel_List.Controls.Add(Me.Cmd_ShowResults)
        Me.Panel_List.Controls.Add(Me.SlcMultiCombo_CustomerFind)
        Me.Panel_List.Controls.Add(Me.Cmb_LetterHeadFind)
        Me.Panel_List.Location = New System.Drawing.Point(3, 3)
        Me.Panel_List.Name = "Panel_List"
        Me.Panel_List.Size = New System.Drawing.Size(1272, 578)
        Me.Panel_List.TabIndex = 200
        '
        'Cmb_ComplainSolvedFind
        '
        Me.Cmb_ComplainSolvedFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ComplainSolvedFind.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_ComplainSolvedFind.FormattingEnabled = True
        Me.Cmb_ComplainSolvedFind.Items.AddRange(New Object() {"Yes", "No", "ALL"})
        Me.Cmb_ComplainSolvedFind.Location = New System.Drawing.Point(557, 7)
        Me.Cmb_ComplainSolvedFind.Name = "Cmb_ComplainSolvedFind"
        Me.Cmb_ComplainSolvedFind.Size = New System.Drawing.Size(80, 21)
        Me.Cmb_ComplainSolvedFind.TabIndex = 239
        '
        'Lbl_ComplainSolvedFind
        '
        Me.Lbl_ComplainSolvedFind.AutoSize = True
        Me.Lbl_ComplainSolvedFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ComplainSolvedFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ComplainSolvedFind.Location = New System.Drawing.Point(458, 11)
        Me.Lbl_ComplainSolvedFind.Name = "Lbl_ComplainSolvedFind"
        Me.Lbl_ComplainSolvedFind.Size = New System.Drawing.Size(93, 13)
        Me.Lbl_ComplainSolvedFind.TabIndex = 238
        Me.Lbl_ComplainSolvedFind.Text = "Complain Solved"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(414, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 38)
        Me.Label2.TabIndex = 237
        Me.Label2.Text = "Appt. / Street"
        '
        'SlcMultiCombo_ZoneFind
        '
        Me.SlcMultiCombo_ZoneFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ZoneFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ZoneFind.Location = New System.Drawing.Point(477, 80)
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
        Me.Chk_ZoneFind.Location = New System.Drawing.Point(461, 80)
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
        Me.Lbl_ZoneFind.Location = New System.Drawing.Point(414, 78)
        Me.Lbl_ZoneFind.Name = "Lbl_ZoneFind"
        Me.Lbl_ZoneFind.Size = New System.Drawing.Size(34, 15)
        Me.Lbl_ZoneFind.TabIndex = 236
        Me.Lbl_ZoneFind.Text = "Zone"
        '
        'SlcMultiCombo_BuildingFind
        '
        Me.SlcMultiCombo_BuildingFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BuildingFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BuildingFind.Location = New System.Drawing.Point(477, 41)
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
        Me.Chk_BuildingFind.Location = New System.Drawing.Point(461, 41)
        Me.Chk_BuildingFind.Name = "Chk_BuildingFind"
        Me.Chk_BuildingFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BuildingFind.TabIndex = 232
        Me.Chk_BuildingFind.UseVisualStyleBackColor = True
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
        'Panel_Solved
        '
        Me.Panel_Solved.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Solved.Controls.Add(Me.Cmb_HowComplainSolvedList)
        Me.Panel_Solved.Controls.Add(Me.Label15)
        Me.Panel_Solved.Controls.Add(Me.Tb_Forward)
        Me.Panel_Solved.Location = New System.Drawing.Point(210, 213)
        Me.Panel_Solved.Name = "Panel_Solved"
        Me.Panel_Solved.Size = New System.Drawing.Size(302, 95)
        Me.Panel_Solved.TabIndex = 199
        Me.Panel_Solved.Visible = False
        '
        'Cmb_HowComplainSolvedList
        '
        Me.Cmb_HowComplainSolvedList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_HowComplainSolvedList.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_HowComplainSolvedList.FormattingEnabled = True
        Me.Cmb_HowComplainSolvedList.Location = New System.Drawing.Point(15, 36)
        Me.Cmb_HowComplainSolvedList.Name = "Cmb_HowComplainSolvedList"
        Me.Cmb_HowComplainSolvedList.Size = New System.Drawing.Size(270, 21)
        Me.Cmb_HowComplainSolvedList.TabIndex = 194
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
        Me.Label15.Text = "How complain solved?"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Forward
        '
        Me.Tb_Forward.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Forward.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Forward.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_SolvedCancel, Me.Tb_SolvedOK})
        Me.Tb_Forward.Location = New System.Drawing.Point(0, 66)
        Me.Tb_Forward.Name = "Tb_Forward"
        Me.Tb_Forward.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Forward.Size = New System.Drawing.Size(300, 27)
        Me.Tb_Forward.TabIndex = 189
        Me.Tb_Forward.Text = "ToolStrip2"
        '
        'Tb_SolvedCancel
        '
        Me.Tb_SolvedCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_SolvedCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_SolvedCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SolvedCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SolvedCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_SolvedCancel.Image = CType(resources.GetObject("Tb_SolvedCancel.Image"), System.Drawing.Image)
        Me.Tb_SolvedCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SolvedCancel.Name = "Tb_SolvedCancel"
        Me.Tb_SolvedCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_SolvedCancel.Text = "Cance&l"
        '
        'Tb_SolvedOK
        '
        Me.Tb_SolvedOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_SolvedOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_SolvedOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SolvedOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SolvedOK.ForeColor = System.Drawing.Color.White
        Me.Tb_SolvedOK.Image = CType(resources.GetObject("Tb_SolvedOK.Image"), System.Drawing.Image)
        Me.Tb_SolvedOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SolvedOK.Name = "Tb_SolvedOK"
        Me.Tb_SolvedOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_SolvedOK.Text = "&Ok"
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
        Me.Label22.Location = New System.Drawing.Point(245, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 15)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "From #"
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(292, 5)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(58, 23)
        Me.Txt_VoucherIdFrom.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(351, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 15)
        Me.Label21.TabIndex = 184
        Me.Label21.Text = "To #"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(383, 5)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(58, 23)
        Me.Txt_VoucherIdTo.TabIndex = 29
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(5, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 15)
        Me.Label20.TabIndex = 185
        Me.Label20.Text = "Received B/w"
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(87, 61)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(120, 23)
        Me.Dt_From.TabIndex = 30
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(213, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 15)
        Me.Label19.TabIndex = 186
        Me.Label19.Text = "and"
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(245, 61)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 23)
        Me.Dt_To.TabIndex = 31
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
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
        Me.Grd_Results.Location = New System.Drawing.Point(3, 111)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1266, 462)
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
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(1162, 5)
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
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(184, 23)
        Me.Cmb_LetterHeadFind.TabIndex = 27
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.None
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSMS, Me.ToolStripSeparator6, Me.Tb_ActionVisited, Me.ToolStripSeparator4, Me.Tb_ActionSolved, Me.ToolStripSeparator1, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripSeparator3, Me.ToolStripSeparator5})
        Me.tb_ResultActions.Location = New System.Drawing.Point(6, 584)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(204, 25)
        Me.tb_ResultActions.TabIndex = 199
        Me.tb_ResultActions.Text = "ToolStrip2"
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_ActionVisited
        '
        Me.Tb_ActionVisited.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionVisited.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionVisited.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionVisited.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionVisited.Image = CType(resources.GetObject("Tb_ActionVisited.Image"), System.Drawing.Image)
        Me.Tb_ActionVisited.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionVisited.Name = "Tb_ActionVisited"
        Me.Tb_ActionVisited.Padding = New System.Windows.Forms.Padding(1)
        Me.Tb_ActionVisited.Size = New System.Drawing.Size(48, 22)
        Me.Tb_ActionVisited.Text = "Visited"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_ActionSolved
        '
        Me.Tb_ActionSolved.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionSolved.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSolved.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSolved.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSolved.Image = CType(resources.GetObject("Tb_ActionSolved.Image"), System.Drawing.Image)
        Me.Tb_ActionSolved.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSolved.Name = "Tb_ActionSolved"
        Me.Tb_ActionSolved.Padding = New System.Windows.Forms.Padding(1)
        Me.Tb_ActionSolved.Size = New System.Drawing.Size(47, 22)
        Me.Tb_ActionSolved.Text = "Solved"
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
        Me.Tab_Setup.Size = New System.Drawing.Size(1279, 612)
        Me.Tab_Setup.TabIndex = 4
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 730)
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
        Me.Lbl_FormCaption.Text = "Complain"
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
        'Lbl_Location_Line2
        '
        Me.Lbl_Location_Line2.AutoSize = True
        Me.Lbl_Location_Line2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Location_Line2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location_Line2.Location = New System.Drawing.Point(128, 26)
        Me.Lbl_Location_Line2.Name = "Lbl_Location_Line2"
        Me.Lbl_Location_Line2.Size = New System.Drawing.Size(0, 13)
        Me.Lbl_Location_Line2.TabIndex = 203
        Me.Lbl_Location_Line2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_Complain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1292, 763)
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
        Me.Name = "Frm_Complain"
        Me.Text = "Sale Receipt"
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.TabMain_Entry.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Flp_1.ResumeLayout(False)
        Me.Flp_1.PerformLayout()
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.Tlp_Complainant.ResumeLayout(False)
        Me.Tlp_Complainant.PerformLayout()
        Me.Tlp_Location.ResumeLayout(False)
        Me.Tlp_Location.PerformLayout()
        Me.Tlp_CustId.ResumeLayout(False)
        Me.Tlp_CustId.PerformLayout()
        Me.Tlp_Building.ResumeLayout(False)
        Me.Tlp_Building.PerformLayout()
        Me.Tlp_Customer.ResumeLayout(False)
        Me.Tlp_Customer.PerformLayout()
        Me.Tlp_CustomerDetail.ResumeLayout(False)
        Me.Tlp_CustomerDetail.PerformLayout()
        Me.Tlp_CustomerCellNo.ResumeLayout(False)
        Me.Tlp_CustomerCellNo.PerformLayout()
        Me.Tlp_CustType.ResumeLayout(False)
        Me.Tlp_CustType.PerformLayout()
        Me.Tlp_SubscriptionStatus.ResumeLayout(False)
        Me.Tlp_SubscriptionStatus.PerformLayout()
        Me.Tlp_SubscribedUpto.ResumeLayout(False)
        Me.Tlp_SubscribedUpto.PerformLayout()
        Me.Tlp_SubscribedPackage.ResumeLayout(False)
        Me.Tlp_SubscribedPackage.PerformLayout()
        Me.Tlp_LastReceiptNumber.ResumeLayout(False)
        Me.Tlp_LastReceiptNumber.PerformLayout()
        Me.Tlp_LastReceiptDate.ResumeLayout(False)
        Me.Tlp_LastReceiptDate.PerformLayout()
        Me.Tlp_LastReceivedAmount.ResumeLayout(False)
        Me.Tlp_LastReceivedAmount.PerformLayout()
        Me.Tlp_ComplainOfAsset.ResumeLayout(False)
        Me.Tlp_ComplainOfAsset.PerformLayout()
        Me.Tlp_Priority.ResumeLayout(False)
        Me.Tlp_Priority.PerformLayout()
        Me.Tlp_NatureOfComplain.ResumeLayout(False)
        Me.Tlp_NatureOfComplain.PerformLayout()
        Me.Tlp_Complains.ResumeLayout(False)
        Me.Tlp_Complains.PerformLayout()
        Me.Tlp_ComplainDetail.ResumeLayout(False)
        Me.Tlp_ComplainDetail.PerformLayout()
        Me.Flp_2.ResumeLayout(False)
        Me.Flp_2.PerformLayout()
        Me.Tlp_Technician1.ResumeLayout(False)
        Me.Tlp_Technician1.PerformLayout()
        Me.Tlp_TechnicianDateTime.ResumeLayout(False)
        Me.Tlp_Technicians.ResumeLayout(False)
        Me.Tlp_Technicians.PerformLayout()
        Me.Tlp_Technician2.ResumeLayout(False)
        Me.Tlp_Technician2.PerformLayout()
        Me.Flp_3.ResumeLayout(False)
        Me.Flp_3.PerformLayout()
        Me.Tlp_ComplainVisited.ResumeLayout(False)
        Me.Tlp_ComplainVisited.PerformLayout()
        Me.Tlp_VisitDateTime.ResumeLayout(False)
        Me.Tlp_VisitDateTime.PerformLayout()
        Me.Tlp_Remarks.ResumeLayout(False)
        Me.Tlp_Remarks.PerformLayout()
        Me.Tlp_MaintenanceParameters.ResumeLayout(False)
        Me.Tlp_MaintenanceParameters.PerformLayout()
        CType(Me.Grd_MaintenanceParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_ComplainSolved.ResumeLayout(False)
        Me.Tlp_ComplainSolved.PerformLayout()
        Me.Tlp_ComplainSolvedDateTime.ResumeLayout(False)
        Me.Tlp_ComplainSolvedDateTime.PerformLayout()
        Me.Tlp_HowComplainSolved.ResumeLayout(False)
        Me.Tlp_HowComplainSolved.PerformLayout()
        Me.TabMain_Status.ResumeLayout(False)
        Me.TabMain_Status.PerformLayout()
        CType(Me.Grd_ComplainStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain_Subscription.ResumeLayout(False)
        CType(Me.Grd_Subscription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain_List.ResumeLayout(False)
        Me.TabMain_List.PerformLayout()
        Me.Panel_List.ResumeLayout(False)
        Me.Panel_List.PerformLayout()
        Me.Panel_Solved.ResumeLayout(False)
        Me.Panel_Solved.PerformLayout()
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
