Partial Class rpt_SaleTaxReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_SaleTaxReport))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_General = New System.Windows.Forms.Button()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_InvFrom = New System.Windows.Forms.TextBox()
        Me.Txt_InvTo = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Item = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Customer = New System.Windows.Forms.Label()
        Me.Cmd_Brief = New System.Windows.Forms.Button()
        Me.Cmd_ItemWiseDetail = New System.Windows.Forms.Button()
        Me.Cmd_PartyWiseDetail = New System.Windows.Forms.Button()
        Me.Cmd_PartyWiseBrief = New System.Windows.Forms.Button()
        Me.Cmd_ItemWiseBrief = New System.Windows.Forms.Button()
        Me.SlcMultiCombo_ItemType = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_ItemType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_CustType = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_CustType = New System.Windows.Forms.Label()
        Me.Cmd_MonthlyPartywise = New System.Windows.Forms.Button()
        Me.Cmd_General_XTab = New System.Windows.Forms.Button()
        Me.Cmb_LetterHeads = New System.Windows.Forms.ComboBox()
        Me.Lbl_LetterHead = New System.Windows.Forms.Label()
        Me.Lbl_Zone = New System.Windows.Forms.Label()
        Me.Lbl_Middleman = New System.Windows.Forms.Label()
        Me.Lbl_Representative = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Representative = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Middleman = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Zone = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Location = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Barcode = New System.Windows.Forms.Label()
        Me.Txt_Barcode = New System.Windows.Forms.TextBox()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Txt_Serial = New System.Windows.Forms.TextBox()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Dt_ExpiryFrom = New System.Windows.Forms.DateTimePicker()
        Me.Dt_ExpiryTo = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label()
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Lbl_Brand = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Brand = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Origin = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Origin = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Group1 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Group1 = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Group2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Group2 = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Setup = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmd_General
        '
        Me.Cmd_General.AutoSize = True
        Me.Cmd_General.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_General.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_General.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_General.ForeColor = System.Drawing.Color.White
        Me.Cmd_General.Location = New System.Drawing.Point(12, 9)
        Me.Cmd_General.Name = "Cmd_General"
        Me.Cmd_General.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_General.TabIndex = 129
        Me.Cmd_General.Text = "&General"
        Me.Cmd_General.UseVisualStyleBackColor = False
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(91, 81)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(185, 22)
        Me.Dt_To.TabIndex = 6
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(3, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 128
        Me.Label10.Text = "To Date"
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(91, 55)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(184, 22)
        Me.Dt_From.TabIndex = 5
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 58)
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
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(87, 52)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(179, 21)
        Me.Cmb_FiscalYear.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(17, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(404, 52)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(370, 21)
        Me.Cmb_Companies.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(329, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Companies"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "To Trans #"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "From Trans #"
        '
        'Txt_InvFrom
        '
        Me.Txt_InvFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_InvFrom.Location = New System.Drawing.Point(91, 3)
        Me.Txt_InvFrom.Name = "Txt_InvFrom"
        Me.Txt_InvFrom.Size = New System.Drawing.Size(43, 22)
        Me.Txt_InvFrom.TabIndex = 3
        '
        'Txt_InvTo
        '
        Me.Txt_InvTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_InvTo.Location = New System.Drawing.Point(91, 29)
        Me.Txt_InvTo.Name = "Txt_InvTo"
        Me.Txt_InvTo.Size = New System.Drawing.Size(43, 22)
        Me.Txt_InvTo.TabIndex = 4
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(91, 289)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 9
        '
        'Lbl_Item
        '
        Me.Lbl_Item.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Item.AutoSize = True
        Me.Lbl_Item.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Item.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Item.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Item.Location = New System.Drawing.Point(3, 292)
        Me.Lbl_Item.Name = "Lbl_Item"
        Me.Lbl_Item.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_Item.TabIndex = 179
        Me.Lbl_Item.Text = "Item"
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(494, 159)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 7
        '
        'Lbl_Customer
        '
        Me.Lbl_Customer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Customer.AutoSize = True
        Me.Lbl_Customer.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Customer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Customer.Location = New System.Drawing.Point(402, 162)
        Me.Lbl_Customer.Name = "Lbl_Customer"
        Me.Lbl_Customer.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Customer.TabIndex = 181
        Me.Lbl_Customer.Text = "Party"
        '
        'Cmd_Brief
        '
        Me.Cmd_Brief.AutoSize = True
        Me.Cmd_Brief.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Brief.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Brief.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Brief.ForeColor = System.Drawing.Color.White
        Me.Cmd_Brief.Location = New System.Drawing.Point(12, 39)
        Me.Cmd_Brief.Name = "Cmd_Brief"
        Me.Cmd_Brief.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_Brief.TabIndex = 183
        Me.Cmd_Brief.Text = "&Brief"
        Me.Cmd_Brief.UseVisualStyleBackColor = False
        '
        'Cmd_ItemWiseDetail
        '
        Me.Cmd_ItemWiseDetail.AutoSize = True
        Me.Cmd_ItemWiseDetail.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ItemWiseDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ItemWiseDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemWiseDetail.ForeColor = System.Drawing.Color.White
        Me.Cmd_ItemWiseDetail.Location = New System.Drawing.Point(137, 9)
        Me.Cmd_ItemWiseDetail.Name = "Cmd_ItemWiseDetail"
        Me.Cmd_ItemWiseDetail.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_ItemWiseDetail.TabIndex = 184
        Me.Cmd_ItemWiseDetail.Text = "&Item wise (Detail)"
        Me.Cmd_ItemWiseDetail.UseVisualStyleBackColor = False
        '
        'Cmd_PartyWiseDetail
        '
        Me.Cmd_PartyWiseDetail.AutoSize = True
        Me.Cmd_PartyWiseDetail.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_PartyWiseDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PartyWiseDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PartyWiseDetail.ForeColor = System.Drawing.Color.White
        Me.Cmd_PartyWiseDetail.Location = New System.Drawing.Point(261, 9)
        Me.Cmd_PartyWiseDetail.Name = "Cmd_PartyWiseDetail"
        Me.Cmd_PartyWiseDetail.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_PartyWiseDetail.TabIndex = 185
        Me.Cmd_PartyWiseDetail.Text = "&Party wise (Detail)"
        Me.Cmd_PartyWiseDetail.UseVisualStyleBackColor = False
        '
        'Cmd_PartyWiseBrief
        '
        Me.Cmd_PartyWiseBrief.AutoSize = True
        Me.Cmd_PartyWiseBrief.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_PartyWiseBrief.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PartyWiseBrief.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PartyWiseBrief.ForeColor = System.Drawing.Color.White
        Me.Cmd_PartyWiseBrief.Location = New System.Drawing.Point(261, 39)
        Me.Cmd_PartyWiseBrief.Name = "Cmd_PartyWiseBrief"
        Me.Cmd_PartyWiseBrief.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_PartyWiseBrief.TabIndex = 187
        Me.Cmd_PartyWiseBrief.Text = "&Party wise (Brief)"
        Me.Cmd_PartyWiseBrief.UseVisualStyleBackColor = False
        '
        'Cmd_ItemWiseBrief
        '
        Me.Cmd_ItemWiseBrief.AutoSize = True
        Me.Cmd_ItemWiseBrief.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ItemWiseBrief.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ItemWiseBrief.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemWiseBrief.ForeColor = System.Drawing.Color.White
        Me.Cmd_ItemWiseBrief.Location = New System.Drawing.Point(137, 39)
        Me.Cmd_ItemWiseBrief.Name = "Cmd_ItemWiseBrief"
        Me.Cmd_ItemWiseBrief.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_ItemWiseBrief.TabIndex = 186
        Me.Cmd_ItemWiseBrief.Text = "&Item wise (Brief)"
        Me.Cmd_ItemWiseBrief.UseVisualStyleBackColor = False
        '
        'SlcMultiCombo_ItemType
        '
        Me.SlcMultiCombo_ItemType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemType.Location = New System.Drawing.Point(91, 237)
        Me.SlcMultiCombo_ItemType.MyId = ""
        Me.SlcMultiCombo_ItemType.MyText = ""
        Me.SlcMultiCombo_ItemType.Name = "SlcMultiCombo_ItemType"
        Me.SlcMultiCombo_ItemType.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemType.TabIndex = 10
        '
        'Lbl_ItemType
        '
        Me.Lbl_ItemType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemType.AutoSize = True
        Me.Lbl_ItemType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemType.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_ItemType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemType.Location = New System.Drawing.Point(3, 240)
        Me.Lbl_ItemType.Name = "Lbl_ItemType"
        Me.Lbl_ItemType.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_ItemType.TabIndex = 188
        Me.Lbl_ItemType.Text = "Item Type"
        '
        'SlcMultiCombo_CustType
        '
        Me.SlcMultiCombo_CustType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustType.Location = New System.Drawing.Point(494, 133)
        Me.SlcMultiCombo_CustType.MyId = ""
        Me.SlcMultiCombo_CustType.MyText = ""
        Me.SlcMultiCombo_CustType.Name = "SlcMultiCombo_CustType"
        Me.SlcMultiCombo_CustType.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustType.TabIndex = 8
        '
        'Lbl_CustType
        '
        Me.Lbl_CustType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CustType.AutoSize = True
        Me.Lbl_CustType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_CustType.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_CustType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CustType.Location = New System.Drawing.Point(402, 136)
        Me.Lbl_CustType.Name = "Lbl_CustType"
        Me.Lbl_CustType.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_CustType.TabIndex = 190
        Me.Lbl_CustType.Text = "Party Type"
        '
        'Cmd_MonthlyPartywise
        '
        Me.Cmd_MonthlyPartywise.AutoSize = True
        Me.Cmd_MonthlyPartywise.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_MonthlyPartywise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MonthlyPartywise.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_MonthlyPartywise.ForeColor = System.Drawing.Color.White
        Me.Cmd_MonthlyPartywise.Location = New System.Drawing.Point(385, 9)
        Me.Cmd_MonthlyPartywise.Name = "Cmd_MonthlyPartywise"
        Me.Cmd_MonthlyPartywise.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_MonthlyPartywise.TabIndex = 192
        Me.Cmd_MonthlyPartywise.Text = "&Monthly / Party wise"
        Me.Cmd_MonthlyPartywise.UseVisualStyleBackColor = False
        '
        'Cmd_General_XTab
        '
        Me.Cmd_General_XTab.AutoSize = True
        Me.Cmd_General_XTab.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_General_XTab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_General_XTab.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_General_XTab.ForeColor = System.Drawing.Color.White
        Me.Cmd_General_XTab.Location = New System.Drawing.Point(385, 39)
        Me.Cmd_General_XTab.Name = "Cmd_General_XTab"
        Me.Cmd_General_XTab.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_General_XTab.TabIndex = 193
        Me.Cmd_General_XTab.Text = "General X-Tab"
        Me.Cmd_General_XTab.UseVisualStyleBackColor = False
        '
        'Cmb_LetterHeads
        '
        Me.Cmb_LetterHeads.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeads.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_LetterHeads.FormattingEnabled = True
        Me.Cmb_LetterHeads.Location = New System.Drawing.Point(494, 3)
        Me.Cmb_LetterHeads.Name = "Cmb_LetterHeads"
        Me.Cmb_LetterHeads.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_LetterHeads.TabIndex = 2
        '
        'Lbl_LetterHead
        '
        Me.Lbl_LetterHead.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LetterHead.AutoSize = True
        Me.Lbl_LetterHead.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LetterHead.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LetterHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(402, 6)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_LetterHead.TabIndex = 195
        Me.Lbl_LetterHead.Text = "Head"
        '
        'Lbl_Zone
        '
        Me.Lbl_Zone.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Zone.AutoSize = True
        Me.Lbl_Zone.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Zone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Zone.Location = New System.Drawing.Point(402, 344)
        Me.Lbl_Zone.Name = "Lbl_Zone"
        Me.Lbl_Zone.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_Zone.TabIndex = 13008
        Me.Lbl_Zone.Text = "Zone"
        '
        'Lbl_Middleman
        '
        Me.Lbl_Middleman.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Middleman.AutoSize = True
        Me.Lbl_Middleman.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Middleman.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Middleman.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Middleman.Location = New System.Drawing.Point(402, 318)
        Me.Lbl_Middleman.Name = "Lbl_Middleman"
        Me.Lbl_Middleman.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_Middleman.TabIndex = 13010
        Me.Lbl_Middleman.Text = "Middleman"
        '
        'Lbl_Representative
        '
        Me.Lbl_Representative.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Representative.AutoSize = True
        Me.Lbl_Representative.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Representative.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Representative.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Representative.Location = New System.Drawing.Point(402, 292)
        Me.Lbl_Representative.Name = "Lbl_Representative"
        Me.Lbl_Representative.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Representative.TabIndex = 13012
        Me.Lbl_Representative.Text = "Rep. by"
        '
        'SlcMultiCombo_Representative
        '
        Me.SlcMultiCombo_Representative.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Representative.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Representative.Location = New System.Drawing.Point(494, 289)
        Me.SlcMultiCombo_Representative.MyId = ""
        Me.SlcMultiCombo_Representative.MyText = ""
        Me.SlcMultiCombo_Representative.Name = "SlcMultiCombo_Representative"
        Me.SlcMultiCombo_Representative.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Representative.TabIndex = 12
        '
        'SlcMultiCombo_Middleman
        '
        Me.SlcMultiCombo_Middleman.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Middleman.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Middleman.Location = New System.Drawing.Point(494, 315)
        Me.SlcMultiCombo_Middleman.MyId = ""
        Me.SlcMultiCombo_Middleman.MyText = ""
        Me.SlcMultiCombo_Middleman.Name = "SlcMultiCombo_Middleman"
        Me.SlcMultiCombo_Middleman.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Middleman.TabIndex = 13
        '
        'SlcMultiCombo_Zone
        '
        Me.SlcMultiCombo_Zone.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Zone.Location = New System.Drawing.Point(494, 341)
        Me.SlcMultiCombo_Zone.MyId = ""
        Me.SlcMultiCombo_Zone.MyText = ""
        Me.SlcMultiCombo_Zone.Name = "SlcMultiCombo_Zone"
        Me.SlcMultiCombo_Zone.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Zone.TabIndex = 14
        '
        'SlcMultiCombo_Location
        '
        Me.SlcMultiCombo_Location.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Location.Location = New System.Drawing.Point(494, 237)
        Me.SlcMultiCombo_Location.MyId = ""
        Me.SlcMultiCombo_Location.MyText = ""
        Me.SlcMultiCombo_Location.Name = "SlcMultiCombo_Location"
        Me.SlcMultiCombo_Location.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Location.TabIndex = 11
        '
        'Lbl_Location
        '
        Me.Lbl_Location.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Location.AutoSize = True
        Me.Lbl_Location.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Location.Location = New System.Drawing.Point(402, 240)
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Location.TabIndex = 13016
        Me.Lbl_Location.Text = "Location"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 291.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 92.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Barcode, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Barcode, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Item, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Item, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_ItemType, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_ItemType, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_LetterHead, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_LetterHeads, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_InvFrom, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_InvTo, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_From, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_To, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Serial, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Serial, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Attrib1, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_ExpiryFrom, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Dt_ExpiryTo, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Attrib2, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Attrib3, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Attrib4, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Attrib5, 0, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_Attrib2, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_Attrib3, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_Attrib4, 1, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_Attrib5, 1, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Ref, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Remarks, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Zone, 3, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Zone, 4, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Middleman, 4, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Middleman, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Representative, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Representative, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Location, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Location, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_CustType, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Customer, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Customer, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_CustType, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Brand, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Brand, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Origin, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Origin, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Group1, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Group1, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_Group2, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_Group2, 1, 8)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(7, 75)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 19
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(776, 494)
        Me.TableLayoutPanel1.TabIndex = 13017
        '
        'Lbl_Barcode
        '
        Me.Lbl_Barcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Barcode.AutoSize = True
        Me.Lbl_Barcode.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Barcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Barcode.Location = New System.Drawing.Point(3, 266)
        Me.Lbl_Barcode.Name = "Lbl_Barcode"
        Me.Lbl_Barcode.Size = New System.Drawing.Size(49, 13)
        Me.Lbl_Barcode.TabIndex = 13018
        Me.Lbl_Barcode.Text = "Barcode"
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(91, 263)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 13068
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 318)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial.TabIndex = 13017
        Me.Lbl_Serial.Text = "Serial"
        Me.Lbl_Serial.Visible = False
        '
        'Txt_Serial
        '
        Me.Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Serial.Location = New System.Drawing.Point(91, 315)
        Me.Txt_Serial.Name = "Txt_Serial"
        Me.Txt_Serial.Size = New System.Drawing.Size(202, 22)
        Me.Txt_Serial.TabIndex = 13018
        Me.Txt_Serial.Visible = False
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 344)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_Attrib1.TabIndex = 13019
        Me.Lbl_Attrib1.Text = "Expiry b/w"
        Me.Lbl_Attrib1.Visible = False
        '
        'Dt_ExpiryFrom
        '
        Me.Dt_ExpiryFrom.Checked = False
        Me.Dt_ExpiryFrom.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryFrom.Location = New System.Drawing.Point(91, 341)
        Me.Dt_ExpiryFrom.Name = "Dt_ExpiryFrom"
        Me.Dt_ExpiryFrom.ShowCheckBox = True
        Me.Dt_ExpiryFrom.Size = New System.Drawing.Size(202, 22)
        Me.Dt_ExpiryFrom.TabIndex = 13020
        Me.Dt_ExpiryFrom.Visible = False
        '
        'Dt_ExpiryTo
        '
        Me.Dt_ExpiryTo.Checked = False
        Me.Dt_ExpiryTo.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryTo.Location = New System.Drawing.Point(91, 367)
        Me.Dt_ExpiryTo.Name = "Dt_ExpiryTo"
        Me.Dt_ExpiryTo.ShowCheckBox = True
        Me.Dt_ExpiryTo.Size = New System.Drawing.Size(202, 22)
        Me.Dt_ExpiryTo.TabIndex = 13021
        Me.Dt_ExpiryTo.Visible = False
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 396)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib2.TabIndex = 13022
        Me.Lbl_Attrib2.Text = "Attribs"
        Me.Lbl_Attrib2.Visible = False
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(3, 422)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib3.TabIndex = 13023
        Me.Lbl_Attrib3.Text = "Attribs"
        Me.Lbl_Attrib3.Visible = False
        '
        'Lbl_Attrib4
        '
        Me.Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(3, 448)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib4.TabIndex = 13024
        Me.Lbl_Attrib4.Text = "Attribs"
        Me.Lbl_Attrib4.Visible = False
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(3, 474)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib5.TabIndex = 13025
        Me.Lbl_Attrib5.Text = "Attribs"
        Me.Lbl_Attrib5.Visible = False
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(91, 393)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib2.TabIndex = 13026
        Me.Cmb_Attrib2.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(91, 419)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib3.TabIndex = 13027
        Me.Cmb_Attrib3.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(91, 445)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib4.TabIndex = 13028
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(91, 471)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib5.TabIndex = 13029
        Me.Cmb_Attrib5.Visible = False
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(402, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 13031
        Me.Label14.Text = "Remarks"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(402, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 13)
        Me.Label13.TabIndex = 13030
        Me.Label13.Text = "Ref."
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Ref.Location = New System.Drawing.Point(494, 55)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(124, 22)
        Me.Txt_Ref.TabIndex = 13032
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Remarks.Location = New System.Drawing.Point(494, 81)
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Remarks.TabIndex = 13033
        '
        'Lbl_Brand
        '
        Me.Lbl_Brand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Brand.AutoSize = True
        Me.Lbl_Brand.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Brand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Brand.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_Brand.Name = "Lbl_Brand"
        Me.Lbl_Brand.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Brand.TabIndex = 13018
        Me.Lbl_Brand.Text = "Brand"
        '
        'SlcMultiCombo_Brand
        '
        Me.SlcMultiCombo_Brand.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Brand.Location = New System.Drawing.Point(91, 133)
        Me.SlcMultiCombo_Brand.MyId = ""
        Me.SlcMultiCombo_Brand.MyText = ""
        Me.SlcMultiCombo_Brand.Name = "SlcMultiCombo_Brand"
        Me.SlcMultiCombo_Brand.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Brand.TabIndex = 13018
        '
        'Lbl_Origin
        '
        Me.Lbl_Origin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Origin.AutoSize = True
        Me.Lbl_Origin.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Origin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Origin.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_Origin.Name = "Lbl_Origin"
        Me.Lbl_Origin.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Origin.TabIndex = 13018
        Me.Lbl_Origin.Text = "Origin"
        '
        'SlcMultiCombo_Origin
        '
        Me.SlcMultiCombo_Origin.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Origin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Origin.Location = New System.Drawing.Point(91, 159)
        Me.SlcMultiCombo_Origin.MyId = ""
        Me.SlcMultiCombo_Origin.MyText = ""
        Me.SlcMultiCombo_Origin.Name = "SlcMultiCombo_Origin"
        Me.SlcMultiCombo_Origin.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Origin.TabIndex = 13018
        '
        'Lbl_Group1
        '
        Me.Lbl_Group1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group1.AutoSize = True
        Me.Lbl_Group1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Group1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group1.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_Group1.Name = "Lbl_Group1"
        Me.Lbl_Group1.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group1.TabIndex = 13018
        Me.Lbl_Group1.Text = "Group1"
        '
        'SlcMultiCombo_Group1
        '
        Me.SlcMultiCombo_Group1.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Group1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Group1.Location = New System.Drawing.Point(91, 185)
        Me.SlcMultiCombo_Group1.MyId = ""
        Me.SlcMultiCombo_Group1.MyText = ""
        Me.SlcMultiCombo_Group1.Name = "SlcMultiCombo_Group1"
        Me.SlcMultiCombo_Group1.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Group1.TabIndex = 13018
        '
        'Lbl_Group2
        '
        Me.Lbl_Group2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group2.AutoSize = True
        Me.Lbl_Group2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Group2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group2.Location = New System.Drawing.Point(3, 214)
        Me.Lbl_Group2.Name = "Lbl_Group2"
        Me.Lbl_Group2.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group2.TabIndex = 13018
        Me.Lbl_Group2.Text = "Group2"
        '
        'SlcMultiCombo_Group2
        '
        Me.SlcMultiCombo_Group2.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Group2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Group2.Location = New System.Drawing.Point(91, 211)
        Me.SlcMultiCombo_Group2.MyId = ""
        Me.SlcMultiCombo_Group2.MyText = ""
        Me.SlcMultiCombo_Group2.Name = "SlcMultiCombo_Group2"
        Me.SlcMultiCombo_Group2.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Group2.TabIndex = 13018
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(803, 34)
        Me.Lbl_FormCaption.TabIndex = 13062
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Cmd_ShowMenu.TabIndex = 13064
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
        Me.Tb_Main.Location = New System.Drawing.Point(681, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(122, 39)
        Me.Tb_Main.TabIndex = 13065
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
        Me.Panel_Main.Controls.Add(Me.Cmd_General)
        Me.Panel_Main.Controls.Add(Me.Cmd_Brief)
        Me.Panel_Main.Controls.Add(Me.Cmd_ItemWiseDetail)
        Me.Panel_Main.Controls.Add(Me.Cmd_PartyWiseDetail)
        Me.Panel_Main.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.Cmd_ItemWiseBrief)
        Me.Panel_Main.Controls.Add(Me.Cmd_General_XTab)
        Me.Panel_Main.Controls.Add(Me.Cmd_PartyWiseBrief)
        Me.Panel_Main.Controls.Add(Me.Cmd_MonthlyPartywise)
        Me.Panel_Main.Location = New System.Drawing.Point(5, 80)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(786, 574)
        Me.Panel_Main.TabIndex = 13066
        '
        'Panel_Setup
        '
        Me.Panel_Setup.Controls.Add(Me.Grd_Setup)
        Me.Panel_Setup.Location = New System.Drawing.Point(282, 41)
        Me.Panel_Setup.Name = "Panel_Setup"
        Me.Panel_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Panel_Setup.TabIndex = 13067
        Me.Panel_Setup.Visible = False
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(0, 0)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(41, 33)
        Me.Grd_Setup.TabIndex = 4
        '
        'rpt_SaleTaxReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(803, 581)
        Me.Controls.Add(Me.Panel_Setup)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rpt_SaleTaxReport"
        Me.Text = "Sale Tax Reports"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.Panel_Main.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
