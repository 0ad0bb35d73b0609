Partial Class rpt_LedgerCust
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_LedgerCust))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmd_ShowLedger = New System.Windows.Forms.Button()
        Me.Tvw_COA = New System.Windows.Forms.TreeView()
        Me.Cmd_Refresh = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_ShowBalances = New System.Windows.Forms.Button()
        Me.Cmd_ShowBills = New System.Windows.Forms.Button()
        Me.Cmb_IncludeBalances = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_Zerobalance = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cmd_SendSMS = New System.Windows.Forms.Button()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_Barcode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_ShowLedgerWA = New System.Windows.Forms.Button()
        Me.Cmd_ShowBalancesWA = New System.Windows.Forms.Button()
        Me.Cmd_ShowBalances_6Col = New System.Windows.Forms.Button()
        Me.Cmd_ShowSummary2Col = New System.Windows.Forms.Button()
        Me.SlcMultiCombo_Rep = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Rep = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Building = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Building = New System.Windows.Forms.Label()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Cmb_Detailed = New System.Windows.Forms.ComboBox()
        Me.Lbl_Detailed = New System.Windows.Forms.Label()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(103, 149)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.Size = New System.Drawing.Size(185, 22)
        Me.Dt_To.TabIndex = 2
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(12, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "To Date"
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(103, 125)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(184, 22)
        Me.Dt_From.TabIndex = 1
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(12, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "From Date"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(77, 51)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(302, 21)
        Me.Cmb_FiscalYear.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(13, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(467, 50)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(302, 21)
        Me.Cmb_Companies.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(397, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Companies"
        '
        'Cmd_ShowLedger
        '
        Me.Cmd_ShowLedger.AutoSize = True
        Me.Cmd_ShowLedger.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowLedger.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowLedger.Location = New System.Drawing.Point(635, 3)
        Me.Cmd_ShowLedger.Name = "Cmd_ShowLedger"
        Me.Cmd_ShowLedger.Size = New System.Drawing.Size(108, 48)
        Me.Cmd_ShowLedger.TabIndex = 9
        Me.Cmd_ShowLedger.Text = "Show &Ledger"
        Me.Cmd_ShowLedger.UseVisualStyleBackColor = False
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tvw_COA.CheckBoxes = True
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_COA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_COA.Location = New System.Drawing.Point(4, 286)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(1089, 173)
        Me.Tvw_COA.TabIndex = 13
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(1025, 252)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(66, 31)
        Me.Cmd_Refresh.TabIndex = 0
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1101, 34)
        Me.Lbl_FormCaption.TabIndex = 13061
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
        Me.Cmd_ShowMenu.TabIndex = 13062
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close, Me.Tb_Setup})
        Me.Tb_Main.Location = New System.Drawing.Point(979, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(122, 39)
        Me.Tb_Main.TabIndex = 13063
        Me.Tb_Main.Text = "ToolStrip1"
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
        Me.tb_Close.Padding = New System.Windows.Forms.Padding(4)
        Me.tb_Close.Size = New System.Drawing.Size(57, 32)
        Me.tb_Close.Text = "&Close"
        '
        'Tb_Setup
        '
        Me.Tb_Setup.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Setup.BackColor = System.Drawing.Color.MediumTurquoise
        Me.Tb_Setup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Setup.ForeColor = System.Drawing.Color.White
        Me.Tb_Setup.Image = CType(resources.GetObject("Tb_Setup.Image"), System.Drawing.Image)
        Me.Tb_Setup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Setup.Name = "Tb_Setup"
        Me.Tb_Setup.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Setup.Size = New System.Drawing.Size(59, 32)
        Me.Tb_Setup.Text = "Setup"
        '
        'Cmd_ShowBalances
        '
        Me.Cmd_ShowBalances.AutoSize = True
        Me.Cmd_ShowBalances.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowBalances.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowBalances.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowBalances.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowBalances.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_ShowBalances.Name = "Cmd_ShowBalances"
        Me.Cmd_ShowBalances.Size = New System.Drawing.Size(171, 50)
        Me.Cmd_ShowBalances.TabIndex = 10
        Me.Cmd_ShowBalances.Text = "Show Balances (&2 Col.)"
        Me.Cmd_ShowBalances.UseVisualStyleBackColor = False
        '
        'Cmd_ShowBills
        '
        Me.Cmd_ShowBills.AutoSize = True
        Me.Cmd_ShowBills.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowBills.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowBills.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowBills.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowBills.Location = New System.Drawing.Point(357, 3)
        Me.Cmd_ShowBills.Name = "Cmd_ShowBills"
        Me.Cmd_ShowBills.Size = New System.Drawing.Size(88, 50)
        Me.Cmd_ShowBills.TabIndex = 12
        Me.Cmd_ShowBills.Text = "Show &Bills"
        Me.Cmd_ShowBills.UseVisualStyleBackColor = False
        '
        'Cmb_IncludeBalances
        '
        Me.Cmb_IncludeBalances.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IncludeBalances.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_IncludeBalances.FormattingEnabled = True
        Me.Cmb_IncludeBalances.Items.AddRange(New Object() {"Credit Balances Only", "Debit Balances Only", "Both Debit / Credit Balances"})
        Me.Cmb_IncludeBalances.Location = New System.Drawing.Point(478, 178)
        Me.Cmb_IncludeBalances.Name = "Cmb_IncludeBalances"
        Me.Cmb_IncludeBalances.Size = New System.Drawing.Size(185, 21)
        Me.Cmb_IncludeBalances.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(387, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 13069
        Me.Label3.Text = "Include"
        '
        'cmb_Zerobalance
        '
        Me.cmb_Zerobalance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Zerobalance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmb_Zerobalance.FormattingEnabled = True
        Me.cmb_Zerobalance.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmb_Zerobalance.Location = New System.Drawing.Point(478, 203)
        Me.cmb_Zerobalance.Name = "cmb_Zerobalance"
        Me.cmb_Zerobalance.Size = New System.Drawing.Size(106, 21)
        Me.cmb_Zerobalance.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(387, 207)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 13067
        Me.Label7.Text = "Show Zero Bal."
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"No", "Yes", "Both"})
        Me.Cmb_Active.Location = New System.Drawing.Point(478, 153)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(106, 21)
        Me.Cmb_Active.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(387, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 13071
        Me.Label4.Text = "Active"
        '
        'Cmd_SendSMS
        '
        Me.Cmd_SendSMS.AutoSize = True
        Me.Cmd_SendSMS.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_SendSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SendSMS.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_SendSMS.ForeColor = System.Drawing.Color.White
        Me.Cmd_SendSMS.Location = New System.Drawing.Point(749, 3)
        Me.Cmd_SendSMS.Name = "Cmd_SendSMS"
        Me.Cmd_SendSMS.Size = New System.Drawing.Size(128, 48)
        Me.Cmd_SendSMS.TabIndex = 13
        Me.Cmd_SendSMS.Text = "Send SMS"
        Me.Cmd_SendSMS.UseVisualStyleBackColor = False
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(100, 211)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(10, 214)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 13072
        Me.Label1.Text = "Find by &Name"
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_Barcode.Location = New System.Drawing.Point(100, 189)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(52, 20)
        Me.Txt_Barcode.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(10, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 13076
        Me.Label5.Text = "Find by No."
        '
        'Panel_Main
        '
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.Controls.Add(Me.Cmb_Detailed)
        Me.Panel_Main.Controls.Add(Me.Lbl_Detailed)
        Me.Panel_Main.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.SlcMultiCombo_Rep)
        Me.Panel_Main.Controls.Add(Me.Lbl_Rep)
        Me.Panel_Main.Controls.Add(Me.SlcMultiCombo_Building)
        Me.Panel_Main.Controls.Add(Me.Lbl_Building)
        Me.Panel_Main.Controls.Add(Me.Label9)
        Me.Panel_Main.Controls.Add(Me.Label5)
        Me.Panel_Main.Controls.Add(Me.Dt_From)
        Me.Panel_Main.Controls.Add(Me.SlcMultiCombo_Customer)
        Me.Panel_Main.Controls.Add(Me.Label10)
        Me.Panel_Main.Controls.Add(Me.Label1)
        Me.Panel_Main.Controls.Add(Me.Dt_To)
        Me.Panel_Main.Controls.Add(Me.Txt_Barcode)
        Me.Panel_Main.Controls.Add(Me.Tvw_COA)
        Me.Panel_Main.Controls.Add(Me.Cmb_Active)
        Me.Panel_Main.Controls.Add(Me.Cmd_Refresh)
        Me.Panel_Main.Controls.Add(Me.Label4)
        Me.Panel_Main.Controls.Add(Me.Cmb_IncludeBalances)
        Me.Panel_Main.Controls.Add(Me.Label3)
        Me.Panel_Main.Controls.Add(Me.Label7)
        Me.Panel_Main.Controls.Add(Me.cmb_Zerobalance)
        Me.Panel_Main.Location = New System.Drawing.Point(5, 88)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1096, 462)
        Me.Panel_Main.TabIndex = 13077
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ShowLedgerWA, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ShowBalances, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ShowBalancesWA, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ShowBalances_6Col, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ShowSummary2Col, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ShowBills, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_ShowLedger, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmd_SendSMS, 5, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(11, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(880, 106)
        Me.TableLayoutPanel1.TabIndex = 13084
        '
        'Cmd_ShowLedgerWA
        '
        Me.Cmd_ShowLedgerWA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ShowLedgerWA.AutoSize = True
        Me.Cmd_ShowLedgerWA.BackColor = System.Drawing.Color.Green
        Me.Cmd_ShowLedgerWA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowLedgerWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowLedgerWA.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowLedgerWA.Image = My.Resources.Resources.WA_36
        Me.Cmd_ShowLedgerWA.Location = New System.Drawing.Point(665, 59)
        Me.Cmd_ShowLedgerWA.Name = "Cmd_ShowLedgerWA"
        Me.Cmd_ShowLedgerWA.Size = New System.Drawing.Size(48, 44)
        Me.Cmd_ShowLedgerWA.TabIndex = 13085
        Me.Cmd_ShowLedgerWA.UseVisualStyleBackColor = False
        '
        'Cmd_ShowBalancesWA
        '
        Me.Cmd_ShowBalancesWA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ShowBalancesWA.AutoSize = True
        Me.Cmd_ShowBalancesWA.BackColor = System.Drawing.Color.Green
        Me.Cmd_ShowBalancesWA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowBalancesWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowBalancesWA.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowBalancesWA.Image = My.Resources.Resources.WA_36
        Me.Cmd_ShowBalancesWA.Location = New System.Drawing.Point(64, 59)
        Me.Cmd_ShowBalancesWA.Name = "Cmd_ShowBalancesWA"
        Me.Cmd_ShowBalancesWA.Size = New System.Drawing.Size(48, 44)
        Me.Cmd_ShowBalancesWA.TabIndex = 13083
        Me.Cmd_ShowBalancesWA.UseVisualStyleBackColor = False
        '
        'Cmd_ShowBalances_6Col
        '
        Me.Cmd_ShowBalances_6Col.AutoSize = True
        Me.Cmd_ShowBalances_6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowBalances_6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowBalances_6Col.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowBalances_6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowBalances_6Col.Location = New System.Drawing.Point(180, 3)
        Me.Cmd_ShowBalances_6Col.Name = "Cmd_ShowBalances_6Col"
        Me.Cmd_ShowBalances_6Col.Size = New System.Drawing.Size(171, 50)
        Me.Cmd_ShowBalances_6Col.TabIndex = 11
        Me.Cmd_ShowBalances_6Col.Text = "Show Balances (&6 Col.)"
        Me.Cmd_ShowBalances_6Col.UseVisualStyleBackColor = False
        '
        'Cmd_ShowSummary2Col
        '
        Me.Cmd_ShowSummary2Col.AutoSize = True
        Me.Cmd_ShowSummary2Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowSummary2Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowSummary2Col.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowSummary2Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowSummary2Col.Location = New System.Drawing.Point(451, 3)
        Me.Cmd_ShowSummary2Col.Name = "Cmd_ShowSummary2Col"
        Me.Cmd_ShowSummary2Col.Size = New System.Drawing.Size(178, 50)
        Me.Cmd_ShowSummary2Col.TabIndex = 13082
        Me.Cmd_ShowSummary2Col.Text = "Show Summary (&2 Col.)"
        Me.Cmd_ShowSummary2Col.UseVisualStyleBackColor = False
        '
        'SlcMultiCombo_Rep
        '
        Me.SlcMultiCombo_Rep.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Rep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Rep.Location = New System.Drawing.Point(100, 260)
        Me.SlcMultiCombo_Rep.MyId = ""
        Me.SlcMultiCombo_Rep.MyText = ""
        Me.SlcMultiCombo_Rep.Name = "SlcMultiCombo_Rep"
        Me.SlcMultiCombo_Rep.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Rep.TabIndex = 6
        '
        'Lbl_Rep
        '
        Me.Lbl_Rep.AutoSize = True
        Me.Lbl_Rep.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Rep.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Rep.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rep.Location = New System.Drawing.Point(10, 262)
        Me.Lbl_Rep.Name = "Lbl_Rep"
        Me.Lbl_Rep.Size = New System.Drawing.Size(71, 13)
        Me.Lbl_Rep.TabIndex = 13081
        Me.Lbl_Rep.Text = "Find by &Rep."
        '
        'SlcMultiCombo_Building
        '
        Me.SlcMultiCombo_Building.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Building.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Building.Location = New System.Drawing.Point(100, 236)
        Me.SlcMultiCombo_Building.MyId = ""
        Me.SlcMultiCombo_Building.MyText = ""
        Me.SlcMultiCombo_Building.Name = "SlcMultiCombo_Building"
        Me.SlcMultiCombo_Building.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Building.TabIndex = 5
        '
        'Lbl_Building
        '
        Me.Lbl_Building.AutoSize = True
        Me.Lbl_Building.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Building.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Building.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Building.Location = New System.Drawing.Point(10, 238)
        Me.Lbl_Building.Name = "Lbl_Building"
        Me.Lbl_Building.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_Building.TabIndex = 13079
        Me.Lbl_Building.Text = "Find by &Building"
        '
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(794, 51)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13078
        Me.Panel_Setup.Visible = False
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
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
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
        Me.Grd_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Grd_Setup.TabIndex = 4
        '
        'Cmb_Detailed
        '
        Me.Cmb_Detailed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Detailed.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Detailed.FormattingEnabled = True
        Me.Cmb_Detailed.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Detailed.Location = New System.Drawing.Point(478, 128)
        Me.Cmb_Detailed.Name = "Cmb_Detailed"
        Me.Cmb_Detailed.Size = New System.Drawing.Size(106, 21)
        Me.Cmb_Detailed.TabIndex = 7
        '
        'Lbl_Detailed
        '
        Me.Lbl_Detailed.AutoSize = True
        Me.Lbl_Detailed.BackColor = System.Drawing.Color.White
        Me.Lbl_Detailed.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Detailed.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Detailed.Location = New System.Drawing.Point(387, 132)
        Me.Lbl_Detailed.Name = "Lbl_Detailed"
        Me.Lbl_Detailed.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_Detailed.TabIndex = 13086
        Me.Lbl_Detailed.Text = "Detailed"
        '
        'rpt_LedgerCust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1101, 562)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_LedgerCust"
        Me.Text = "Ledger"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.Panel_Main.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
