Partial Class rpt_TrialAcc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_TrialAcc))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_Show2Col = New System.Windows.Forms.Button()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tvw_COA = New System.Windows.Forms.TreeView()
        Me.cmb_Zerobalance = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Cmd_Refresh = New System.Windows.Forms.Button()
        Me.Cmd_Show6Col = New System.Windows.Forms.Button()
        Me.Cmb_IncludeBalances = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Cmd_2ColComparitive = New System.Windows.Forms.Button()
        Me.Cmd_Show6Col_Monthly = New System.Windows.Forms.Button()
        Me.Flp_TagsCOA = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel_Tags = New System.Windows.Forms.Panel()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll_Tag = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone_Tag = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_SearchByTagName = New System.Windows.Forms.Label()
        Me.Tlp_SearchbyTagName = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_TagName = New System.Windows.Forms.TextBox()
        Me.Cmd_RefreshTags = New System.Windows.Forms.Button()
        Me.tvw_Tags = New System.Windows.Forms.TreeView()
        Me.Panel_Coa = New System.Windows.Forms.Panel()
        Me.Tb_ActionCOA = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll_Coa = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone_Coa = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tlp_SearchbyCoaName = New System.Windows.Forms.TableLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Cmd_Show2ColWA = New System.Windows.Forms.Button()
        Me.Cmd_Show6ColWA = New System.Windows.Forms.Button()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Flp_TagsCOA.SuspendLayout()
        Me.Panel_Tags.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.Tlp_SearchbyTagName.SuspendLayout()
        Me.Panel_Coa.SuspendLayout()
        Me.Tb_ActionCOA.SuspendLayout()
        Me.Tlp_SearchbyCoaName.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmd_Show2Col
        '
        Me.Cmd_Show2Col.AutoSize = True
        Me.Cmd_Show2Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Show2Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Show2Col.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Show2Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Show2Col.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_Show2Col.Name = "Cmd_Show2Col"
        Me.Cmd_Show2Col.Size = New System.Drawing.Size(143, 41)
        Me.Cmd_Show2Col.TabIndex = 129
        Me.Cmd_Show2Col.Text = "&2 Column"
        Me.Cmd_Show2Col.UseVisualStyleBackColor = False
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(183, 60)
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
        Me.Label10.Location = New System.Drawing.Point(89, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 128
        Me.Label10.Text = "To Date"
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(183, 35)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(185, 22)
        Me.Dt_From.TabIndex = 1
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(89, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 126
        Me.Label9.Text = "From Date"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(77, 55)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(239, 21)
        Me.Cmb_FiscalYear.TabIndex = 123
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(12, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(387, 55)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(448, 21)
        Me.Cmb_Companies.TabIndex = 116
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(322, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Companies"
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tvw_COA.CheckBoxes = True
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Tvw_COA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_COA.Location = New System.Drawing.Point(4, 66)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(508, 217)
        Me.Tvw_COA.TabIndex = 7
        '
        'cmb_Zerobalance
        '
        Me.cmb_Zerobalance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Zerobalance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cmb_Zerobalance.FormattingEnabled = True
        Me.cmb_Zerobalance.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmb_Zerobalance.Location = New System.Drawing.Point(183, 115)
        Me.cmb_Zerobalance.Name = "cmb_Zerobalance"
        Me.cmb_Zerobalance.Size = New System.Drawing.Size(70, 21)
        Me.cmb_Zerobalance.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(89, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Show Zero Bal."
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(135, 7)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 135
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(427, 3)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(66, 28)
        Me.Cmd_Refresh.TabIndex = 0
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'Cmd_Show6Col
        '
        Me.Cmd_Show6Col.AutoSize = True
        Me.Cmd_Show6Col.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Show6Col.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Show6Col.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Show6Col.ForeColor = System.Drawing.Color.White
        Me.Cmd_Show6Col.Location = New System.Drawing.Point(3, 53)
        Me.Cmd_Show6Col.Name = "Cmd_Show6Col"
        Me.Cmd_Show6Col.Size = New System.Drawing.Size(143, 44)
        Me.Cmd_Show6Col.TabIndex = 139
        Me.Cmd_Show6Col.Text = "&6 Column"
        Me.Cmd_Show6Col.UseVisualStyleBackColor = False
        '
        'Cmb_IncludeBalances
        '
        Me.Cmb_IncludeBalances.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IncludeBalances.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_IncludeBalances.FormattingEnabled = True
        Me.Cmb_IncludeBalances.Items.AddRange(New Object() {"Credit Balances Only", "Debit Balances Only", "Both Debit / Credit Balances"})
        Me.Cmb_IncludeBalances.Location = New System.Drawing.Point(183, 88)
        Me.Cmb_IncludeBalances.Name = "Cmb_IncludeBalances"
        Me.Cmb_IncludeBalances.Size = New System.Drawing.Size(185, 21)
        Me.Cmb_IncludeBalances.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(89, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 141
        Me.Label3.Text = "Include"
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(980, 34)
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
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(5, 2)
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
        Me.Tb_Main.Location = New System.Drawing.Point(856, -1)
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
        'Panel_Main
        '
        Me.Panel_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Main.Controls.Add(Me.Label8)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.Dt_From)
        Me.Panel_Main.Controls.Add(Me.Label9)
        Me.Panel_Main.Controls.Add(Me.Cmb_IncludeBalances)
        Me.Panel_Main.Controls.Add(Me.Label10)
        Me.Panel_Main.Controls.Add(Me.Label3)
        Me.Panel_Main.Controls.Add(Me.Dt_To)
        Me.Panel_Main.Controls.Add(Me.Label7)
        Me.Panel_Main.Controls.Add(Me.cmb_Zerobalance)
        Me.Panel_Main.Controls.Add(Me.Flp_TagsCOA)
        Me.Panel_Main.Location = New System.Drawing.Point(5, 82)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(972, 468)
        Me.Panel_Main.TabIndex = 13064
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Gold
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(4, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(965, 26)
        Me.Label8.TabIndex = 13082
        Me.Label8.Text = "Select Date Range"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Show2Col)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Show2ColWA)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Show6Col)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Show6ColWA)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_2ColComparitive)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Show6Col_Monthly)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(476, 35)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(301, 106)
        Me.FlowLayoutPanel1.TabIndex = 6
        '
        'Cmd_2ColComparitive
        '
        Me.Cmd_2ColComparitive.AutoSize = True
        Me.Cmd_2ColComparitive.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_2ColComparitive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_2ColComparitive.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_2ColComparitive.ForeColor = System.Drawing.Color.White
        Me.Cmd_2ColComparitive.Location = New System.Drawing.Point(3, 103)
        Me.Cmd_2ColComparitive.Name = "Cmd_2ColComparitive"
        Me.Cmd_2ColComparitive.Size = New System.Drawing.Size(143, 31)
        Me.Cmd_2ColComparitive.TabIndex = 144
        Me.Cmd_2ColComparitive.Text = "2 Col. (Comparitive)"
        Me.Cmd_2ColComparitive.UseVisualStyleBackColor = False
        '
        'Cmd_Show6Col_Monthly
        '
        Me.Cmd_Show6Col_Monthly.AutoSize = True
        Me.Cmd_Show6Col_Monthly.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Show6Col_Monthly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Show6Col_Monthly.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Show6Col_Monthly.ForeColor = System.Drawing.Color.White
        Me.Cmd_Show6Col_Monthly.Location = New System.Drawing.Point(152, 103)
        Me.Cmd_Show6Col_Monthly.Name = "Cmd_Show6Col_Monthly"
        Me.Cmd_Show6Col_Monthly.Size = New System.Drawing.Size(145, 31)
        Me.Cmd_Show6Col_Monthly.TabIndex = 145
        Me.Cmd_Show6Col_Monthly.Text = "&6 Column (Monthly)"
        Me.Cmd_Show6Col_Monthly.UseVisualStyleBackColor = False
        '
        'Flp_TagsCOA
        '
        Me.Flp_TagsCOA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_TagsCOA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Flp_TagsCOA.Controls.Add(Me.Panel_Tags)
        Me.Flp_TagsCOA.Controls.Add(Me.Panel_Coa)
        Me.Flp_TagsCOA.Location = New System.Drawing.Point(0, 143)
        Me.Flp_TagsCOA.Name = "Flp_TagsCOA"
        Me.Flp_TagsCOA.Size = New System.Drawing.Size(970, 322)
        Me.Flp_TagsCOA.TabIndex = 0
        '
        'Panel_Tags
        '
        Me.Panel_Tags.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Tags.Controls.Add(Me.tb_ResultActions)
        Me.Panel_Tags.Controls.Add(Me.Lbl_SearchByTagName)
        Me.Panel_Tags.Controls.Add(Me.Tlp_SearchbyTagName)
        Me.Panel_Tags.Controls.Add(Me.tvw_Tags)
        Me.Panel_Tags.Location = New System.Drawing.Point(3, 3)
        Me.Panel_Tags.Name = "Panel_Tags"
        Me.Panel_Tags.Size = New System.Drawing.Size(441, 311)
        Me.Panel_Tags.TabIndex = 13084
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll_Tag, Me.Tb_ActionSelectNone_Tag})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 286)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(441, 25)
        Me.tb_ResultActions.TabIndex = 13079
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll_Tag
        '
        Me.Tb_ActionSelectAll_Tag.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll_Tag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll_Tag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll_Tag.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll_Tag.Image = CType(resources.GetObject("Tb_ActionSelectAll_Tag.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll_Tag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll_Tag.Name = "Tb_ActionSelectAll_Tag"
        Me.Tb_ActionSelectAll_Tag.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll_Tag.Text = "Select &All"
        '
        'Tb_ActionSelectNone_Tag
        '
        Me.Tb_ActionSelectNone_Tag.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone_Tag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone_Tag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone_Tag.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone_Tag.Image = CType(resources.GetObject("Tb_ActionSelectNone_Tag.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone_Tag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone_Tag.Name = "Tb_ActionSelectNone_Tag"
        Me.Tb_ActionSelectNone_Tag.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone_Tag.Text = "Select N&one"
        '
        'Lbl_SearchByTagName
        '
        Me.Lbl_SearchByTagName.BackColor = System.Drawing.Color.Gold
        Me.Lbl_SearchByTagName.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_SearchByTagName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SearchByTagName.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_SearchByTagName.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_SearchByTagName.Name = "Lbl_SearchByTagName"
        Me.Lbl_SearchByTagName.Size = New System.Drawing.Size(441, 26)
        Me.Lbl_SearchByTagName.TabIndex = 13078
        Me.Lbl_SearchByTagName.Text = "Select Tag Name(s)"
        Me.Lbl_SearchByTagName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tlp_SearchbyTagName
        '
        Me.Tlp_SearchbyTagName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SearchbyTagName.ColumnCount = 3
        Me.Tlp_SearchbyTagName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.Tlp_SearchbyTagName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 204.0!))
        Me.Tlp_SearchbyTagName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.Tlp_SearchbyTagName.Controls.Add(Me.Label4, 0, 0)
        Me.Tlp_SearchbyTagName.Controls.Add(Me.Txt_TagName, 1, 0)
        Me.Tlp_SearchbyTagName.Controls.Add(Me.Cmd_RefreshTags, 2, 0)
        Me.Tlp_SearchbyTagName.Location = New System.Drawing.Point(4, 29)
        Me.Tlp_SearchbyTagName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SearchbyTagName.Name = "Tlp_SearchbyTagName"
        Me.Tlp_SearchbyTagName.RowCount = 1
        Me.Tlp_SearchbyTagName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_SearchbyTagName.Size = New System.Drawing.Size(437, 34)
        Me.Tlp_SearchbyTagName.TabIndex = 13077
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Search by Tag Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TagName
        '
        Me.Txt_TagName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TagName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TagName.Location = New System.Drawing.Point(139, 3)
        Me.Txt_TagName.Name = "Txt_TagName"
        Me.Txt_TagName.Size = New System.Drawing.Size(198, 25)
        Me.Txt_TagName.TabIndex = 0
        '
        'Cmd_RefreshTags
        '
        Me.Cmd_RefreshTags.AutoSize = True
        Me.Cmd_RefreshTags.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_RefreshTags.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RefreshTags.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_RefreshTags.ForeColor = System.Drawing.Color.White
        Me.Cmd_RefreshTags.Location = New System.Drawing.Point(343, 3)
        Me.Cmd_RefreshTags.Name = "Cmd_RefreshTags"
        Me.Cmd_RefreshTags.Size = New System.Drawing.Size(88, 28)
        Me.Cmd_RefreshTags.TabIndex = 7
        Me.Cmd_RefreshTags.Text = "&Refresh"
        Me.Cmd_RefreshTags.UseVisualStyleBackColor = False
        '
        'tvw_Tags
        '
        Me.tvw_Tags.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvw_Tags.CheckBoxes = True
        Me.tvw_Tags.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvw_Tags.ForeColor = System.Drawing.Color.MidnightBlue
        Me.tvw_Tags.Location = New System.Drawing.Point(4, 66)
        Me.tvw_Tags.Name = "tvw_Tags"
        Me.tvw_Tags.Size = New System.Drawing.Size(437, 217)
        Me.tvw_Tags.TabIndex = 13076
        '
        'Panel_Coa
        '
        Me.Panel_Coa.Controls.Add(Me.Tb_ActionCOA)
        Me.Panel_Coa.Controls.Add(Me.Label1)
        Me.Panel_Coa.Controls.Add(Me.Tlp_SearchbyCoaName)
        Me.Panel_Coa.Controls.Add(Me.Tvw_COA)
        Me.Panel_Coa.Location = New System.Drawing.Point(450, 3)
        Me.Panel_Coa.Name = "Panel_Coa"
        Me.Panel_Coa.Size = New System.Drawing.Size(515, 311)
        Me.Panel_Coa.TabIndex = 13085
        '
        'Tb_ActionCOA
        '
        Me.Tb_ActionCOA.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ActionCOA.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ActionCOA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll_Coa, Me.Tb_ActionSelectNone_Coa})
        Me.Tb_ActionCOA.Location = New System.Drawing.Point(0, 286)
        Me.Tb_ActionCOA.Name = "Tb_ActionCOA"
        Me.Tb_ActionCOA.Padding = New System.Windows.Forms.Padding(0)
        Me.Tb_ActionCOA.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ActionCOA.Size = New System.Drawing.Size(515, 25)
        Me.Tb_ActionCOA.TabIndex = 13083
        Me.Tb_ActionCOA.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll_Coa
        '
        Me.Tb_ActionSelectAll_Coa.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll_Coa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll_Coa.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll_Coa.Image = CType(resources.GetObject("Tb_ActionSelectAll_Coa.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll_Coa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll_Coa.Name = "Tb_ActionSelectAll_Coa"
        Me.Tb_ActionSelectAll_Coa.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll_Coa.Text = "Select &All"
        '
        'Tb_ActionSelectNone_Coa
        '
        Me.Tb_ActionSelectNone_Coa.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone_Coa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone_Coa.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone_Coa.Image = CType(resources.GetObject("Tb_ActionSelectNone_Coa.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone_Coa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone_Coa.Name = "Tb_ActionSelectNone_Coa"
        Me.Tb_ActionSelectNone_Coa.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone_Coa.Text = "Select N&one"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Gold
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(509, 26)
        Me.Label1.TabIndex = 13081
        Me.Label1.Text = "Select Chart of Account(s)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tlp_SearchbyCoaName
        '
        Me.Tlp_SearchbyCoaName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SearchbyCoaName.ColumnCount = 3
        Me.Tlp_SearchbyCoaName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.Tlp_SearchbyCoaName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 295.0!))
        Me.Tlp_SearchbyCoaName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.Tlp_SearchbyCoaName.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_SearchbyCoaName.Controls.Add(Me.Cmd_Refresh, 2, 0)
        Me.Tlp_SearchbyCoaName.Controls.Add(Me.SlcMultiCombo_Item, 1, 0)
        Me.Tlp_SearchbyCoaName.Location = New System.Drawing.Point(4, 29)
        Me.Tlp_SearchbyCoaName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SearchbyCoaName.Name = "Tlp_SearchbyCoaName"
        Me.Tlp_SearchbyCoaName.RowCount = 1
        Me.Tlp_SearchbyCoaName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_SearchbyCoaName.Size = New System.Drawing.Size(496, 34)
        Me.Tlp_SearchbyCoaName.TabIndex = 13080
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Search by Account"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(794, 39)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13069
        Me.Panel_Setup.Visible = False
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Grd_Setup.TabIndex = 4
        '
        'Cmd_Show2ColWA
        '
        Me.Cmd_Show2ColWA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Show2ColWA.AutoSize = True
        Me.Cmd_Show2ColWA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Show2ColWA.BackColor = System.Drawing.Color.Green
        Me.Cmd_Show2ColWA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Show2ColWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Show2ColWA.ForeColor = System.Drawing.Color.White
        Me.Cmd_Show2ColWA.Image = My.Resources.Resources.WA_36
        Me.Cmd_Show2ColWA.Location = New System.Drawing.Point(152, 3)
        Me.Cmd_Show2ColWA.Name = "Cmd_Show2ColWA"
        Me.Cmd_Show2ColWA.Size = New System.Drawing.Size(44, 44)
        Me.Cmd_Show2ColWA.TabIndex = 13085
        Me.Cmd_Show2ColWA.UseVisualStyleBackColor = False
        '
        'Cmd_Show6ColWA
        '
        Me.Cmd_Show6ColWA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_Show6ColWA.AutoSize = True
        Me.Cmd_Show6ColWA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Show6ColWA.BackColor = System.Drawing.Color.Green
        Me.Cmd_Show6ColWA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Show6ColWA.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Show6ColWA.ForeColor = System.Drawing.Color.White
        Me.Cmd_Show6ColWA.Image = My.Resources.Resources.WA_36
        Me.Cmd_Show6ColWA.Location = New System.Drawing.Point(152, 53)
        Me.Cmd_Show6ColWA.Name = "Cmd_Show6ColWA"
        Me.Cmd_Show6ColWA.Size = New System.Drawing.Size(44, 44)
        Me.Cmd_Show6ColWA.TabIndex = 13086
        Me.Cmd_Show6ColWA.UseVisualStyleBackColor = False
        '
        'rpt_TrialAcc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(980, 551)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label2)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_TrialAcc"
        Me.Text = "Trial Balance"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.Panel_Main.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Flp_TagsCOA.ResumeLayout(False)
        Me.Panel_Tags.ResumeLayout(False)
        Me.Panel_Tags.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.Tlp_SearchbyTagName.ResumeLayout(False)
        Me.Tlp_SearchbyTagName.PerformLayout()
        Me.Panel_Coa.ResumeLayout(False)
        Me.Panel_Coa.PerformLayout()
        Me.Tb_ActionCOA.ResumeLayout(False)
        Me.Tb_ActionCOA.PerformLayout()
        Me.Tlp_SearchbyCoaName.ResumeLayout(False)
        Me.Tlp_SearchbyCoaName.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
