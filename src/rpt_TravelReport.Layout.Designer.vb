Partial Class rpt_TravelReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpt_TravelReport))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Cmd_MonthlyRepWise = New System.Windows.Forms.Button()
        Me.Cmd_AgainstVoucherDetail = New System.Windows.Forms.Button()
        Me.Lbl_Zone = New System.Windows.Forms.Label()
        Me.Lbl_Middleman = New System.Windows.Forms.Label()
        Me.Lbl_Representative = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Representative = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Middleman = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Zone = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Location = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Location = New System.Windows.Forms.Label()
        Me.Lbl_Barcode = New System.Windows.Forms.Label()
        Me.Txt_Barcode = New System.Windows.Forms.TextBox()
        Me.Lbl_Serial = New System.Windows.Forms.Label()
        Me.Txt_Serial = New System.Windows.Forms.TextBox()
        Me.Lbl_Attrib1 = New System.Windows.Forms.Label()
        Me.Dt_ExpiryFrom = New System.Windows.Forms.DateTimePicker()
        Me.Dt_ExpiryTo = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Attrib3 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib4 = New System.Windows.Forms.Label()
        Me.Lbl_Attrib5 = New System.Windows.Forms.Label()
        Me.Cmb_Attrib3 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib4 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Attrib5 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Lbl_Ref = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Lbl_BrandCust = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BrandCust = New slcMultiCombo.slcMultiCombo()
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
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Cmd_DayWise = New System.Windows.Forms.Button()
        Me.Cmd_ItemClassWiseBrief = New System.Windows.Forms.Button()
        Me.Cmd_ItemDayWise = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Date = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Ref = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_LetterHead = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_LetterHeads = New System.Windows.Forms.ComboBox()
        Me.Lbl_LetterHead = New System.Windows.Forms.Label()
        Me.Tlp_BrandCust = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Origin = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Group1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Group2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_ItemType = New System.Windows.Forms.TableLayoutPanel()
        Me.Pic_ItemType = New System.Windows.Forms.PictureBox()
        Me.Tlp_ItemType_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_ItemType_n = New System.Windows.Forms.Label()
        Me.Txt_ItemType_n = New System.Windows.Forms.TextBox()
        Me.Lst_ItemType_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_ItemType_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_ItemClass = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_ItemClass = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_ItemClass = New System.Windows.Forms.Label()
        Me.Tlp_Barcode = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Item = New System.Windows.Forms.TableLayoutPanel()
        Me.Pic_Item = New System.Windows.Forms.PictureBox()
        Me.Tlp_Item_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Item_n = New System.Windows.Forms.Label()
        Me.Txt_Item_n = New System.Windows.Forms.TextBox()
        Me.Lst_Item_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_Item_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_Serial = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Expiry = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Attrib2 = New System.Windows.Forms.Label()
        Me.Cmb_Attrib2 = New System.Windows.Forms.ComboBox()
        Me.Tlp_Attrib3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Attrib4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Remarks = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_PartyType = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Party = New System.Windows.Forms.TableLayoutPanel()
        Me.Pic_Customer = New System.Windows.Forms.PictureBox()
        Me.Tlp_Party_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Party_n = New System.Windows.Forms.Label()
        Me.Txt_Party_n = New System.Windows.Forms.TextBox()
        Me.Lst_Party_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_Party_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_Location = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_LocationTo = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_LocationTo = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LocationTo = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_RepHead = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_RepHead = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_RepHead = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_Rep = New System.Windows.Forms.TableLayoutPanel()
        Me.Pic_Representative = New System.Windows.Forms.PictureBox()
        Me.Tlp_Rep_n = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Representative_n = New System.Windows.Forms.Label()
        Me.Txt_Representative_n = New System.Windows.Forms.TextBox()
        Me.Lst_Representative_n = New System.Windows.Forms.CheckedListBox()
        Me.Pic_Representative_n = New System.Windows.Forms.PictureBox()
        Me.Tlp_Middleman = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Zone = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_Brand = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_Brand = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Brand = New slcMultiCombo.slcMultiCombo()
        Me.Panel_Setup = New System.Windows.Forms.Panel()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Tb_Main.SuspendLayout()
        Me.Panel_Main.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Tlp_Date.SuspendLayout()
        Me.Tlp_Ref.SuspendLayout()
        Me.Tlp_LetterHead.SuspendLayout()
        Me.Tlp_BrandCust.SuspendLayout()
        Me.Tlp_Origin.SuspendLayout()
        Me.Tlp_Group1.SuspendLayout()
        Me.Tlp_Group2.SuspendLayout()
        Me.Tlp_ItemType.SuspendLayout()
        CType(Me.Pic_ItemType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_ItemType_n.SuspendLayout()
        CType(Me.Pic_ItemType_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_ItemClass.SuspendLayout()
        Me.Tlp_Barcode.SuspendLayout()
        Me.Tlp_Item.SuspendLayout()
        CType(Me.Pic_Item, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Item_n.SuspendLayout()
        CType(Me.Pic_Item_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Serial.SuspendLayout()
        Me.Tlp_Expiry.SuspendLayout()
        Me.Tlp_Attrib2.SuspendLayout()
        Me.Tlp_Attrib3.SuspendLayout()
        Me.Tlp_Attrib5.SuspendLayout()
        Me.Tlp_Attrib4.SuspendLayout()
        Me.Tlp_Remarks.SuspendLayout()
        Me.Tlp_PartyType.SuspendLayout()
        Me.Tlp_Party.SuspendLayout()
        CType(Me.Pic_Customer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Party_n.SuspendLayout()
        CType(Me.Pic_Party_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Location.SuspendLayout()
        Me.Tlp_LocationTo.SuspendLayout()
        Me.Tlp_RepHead.SuspendLayout()
        Me.Tlp_Rep.SuspendLayout()
        CType(Me.Pic_Representative, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Rep_n.SuspendLayout()
        CType(Me.Pic_Representative_n, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Middleman.SuspendLayout()
        Me.Tlp_Zone.SuspendLayout()
        Me.Tlp_Brand.SuspendLayout()
        Me.Panel_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_General
        '
        Me.Cmd_General.AutoSize = True
        Me.Cmd_General.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_General.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_General.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_General.ForeColor = System.Drawing.Color.White
        Me.Cmd_General.Location = New System.Drawing.Point(3, 3)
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
        Me.Dt_To.Location = New System.Drawing.Point(103, 93)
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
        Me.Label10.Location = New System.Drawing.Point(3, 98)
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
        Me.Dt_From.Location = New System.Drawing.Point(103, 63)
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
        Me.Label9.Location = New System.Drawing.Point(3, 68)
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
        Me.Label6.Size = New System.Drawing.Size(58, 13)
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
        Me.Label1.Location = New System.Drawing.Point(3, 38)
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
        Me.Label3.Location = New System.Drawing.Point(3, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "From Trans #"
        '
        'Txt_InvFrom
        '
        Me.Txt_InvFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_InvFrom.Location = New System.Drawing.Point(103, 3)
        Me.Txt_InvFrom.Name = "Txt_InvFrom"
        Me.Txt_InvFrom.Size = New System.Drawing.Size(71, 22)
        Me.Txt_InvFrom.TabIndex = 3
        '
        'Txt_InvTo
        '
        Me.Txt_InvTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_InvTo.Location = New System.Drawing.Point(103, 33)
        Me.Txt_InvTo.Name = "Txt_InvTo"
        Me.Txt_InvTo.Size = New System.Drawing.Size(71, 22)
        Me.Txt_InvTo.TabIndex = 4
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_Item.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Item.Name = "Lbl_Item"
        Me.Lbl_Item.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_Item.TabIndex = 179
        Me.Lbl_Item.Text = "Item"
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_Customer.Location = New System.Drawing.Point(3, 8)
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
        Me.Cmd_Brief.Location = New System.Drawing.Point(132, 3)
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
        Me.Cmd_ItemWiseDetail.Location = New System.Drawing.Point(390, 3)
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
        Me.Cmd_PartyWiseDetail.Location = New System.Drawing.Point(906, 3)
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
        Me.Cmd_PartyWiseBrief.Location = New System.Drawing.Point(1035, 3)
        Me.Cmd_PartyWiseBrief.Name = "Cmd_PartyWiseBrief"
        Me.Cmd_PartyWiseBrief.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_PartyWiseBrief.TabIndex = 187
        Me.Cmd_PartyWiseBrief.Text = "&Party wise"
        Me.Cmd_PartyWiseBrief.UseVisualStyleBackColor = False
        '
        'Cmd_ItemWiseBrief
        '
        Me.Cmd_ItemWiseBrief.AutoSize = True
        Me.Cmd_ItemWiseBrief.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ItemWiseBrief.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ItemWiseBrief.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemWiseBrief.ForeColor = System.Drawing.Color.White
        Me.Cmd_ItemWiseBrief.Location = New System.Drawing.Point(519, 3)
        Me.Cmd_ItemWiseBrief.Name = "Cmd_ItemWiseBrief"
        Me.Cmd_ItemWiseBrief.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_ItemWiseBrief.TabIndex = 186
        Me.Cmd_ItemWiseBrief.Text = "&Item wise"
        Me.Cmd_ItemWiseBrief.UseVisualStyleBackColor = False
        '
        'SlcMultiCombo_ItemType
        '
        Me.SlcMultiCombo_ItemType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemType.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_ItemType.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_ItemType.Name = "Lbl_ItemType"
        Me.Lbl_ItemType.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_ItemType.TabIndex = 188
        Me.Lbl_ItemType.Text = "Item Type"
        '
        'SlcMultiCombo_CustType
        '
        Me.SlcMultiCombo_CustType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustType.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_CustType.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_CustType.Name = "Lbl_CustType"
        Me.Lbl_CustType.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_CustType.TabIndex = 190
        Me.Lbl_CustType.Text = "Party Type"
        '
        'Cmd_MonthlyRepWise
        '
        Me.Cmd_MonthlyRepWise.AutoSize = True
        Me.Cmd_MonthlyRepWise.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_MonthlyRepWise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MonthlyRepWise.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_MonthlyRepWise.ForeColor = System.Drawing.Color.White
        Me.Cmd_MonthlyRepWise.Location = New System.Drawing.Point(3, 38)
        Me.Cmd_MonthlyRepWise.Name = "Cmd_MonthlyRepWise"
        Me.Cmd_MonthlyRepWise.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_MonthlyRepWise.TabIndex = 192
        Me.Cmd_MonthlyRepWise.Text = "&Monthly / Rep. wise"
        Me.Cmd_MonthlyRepWise.UseVisualStyleBackColor = False
        '
        'Cmd_AgainstVoucherDetail
        '
        Me.Cmd_AgainstVoucherDetail.AutoSize = True
        Me.Cmd_AgainstVoucherDetail.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_AgainstVoucherDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_AgainstVoucherDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_AgainstVoucherDetail.ForeColor = System.Drawing.Color.White
        Me.Cmd_AgainstVoucherDetail.Location = New System.Drawing.Point(132, 38)
        Me.Cmd_AgainstVoucherDetail.Name = "Cmd_AgainstVoucherDetail"
        Me.Cmd_AgainstVoucherDetail.Size = New System.Drawing.Size(142, 29)
        Me.Cmd_AgainstVoucherDetail.TabIndex = 193
        Me.Cmd_AgainstVoucherDetail.Text = "Against Voucher (Detail)"
        Me.Cmd_AgainstVoucherDetail.UseVisualStyleBackColor = False
        '
        'Lbl_Zone
        '
        Me.Lbl_Zone.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Zone.AutoSize = True
        Me.Lbl_Zone.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Zone.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Zone.Location = New System.Drawing.Point(3, 8)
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
        Me.Lbl_Middleman.Location = New System.Drawing.Point(3, 8)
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
        Me.Lbl_Representative.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Representative.Name = "Lbl_Representative"
        Me.Lbl_Representative.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Representative.TabIndex = 13012
        Me.Lbl_Representative.Text = "Rep. by"
        '
        'SlcMultiCombo_Representative
        '
        Me.SlcMultiCombo_Representative.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Representative.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Representative.Location = New System.Drawing.Point(103, 3)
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
        Me.SlcMultiCombo_Middleman.Location = New System.Drawing.Point(103, 3)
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
        Me.SlcMultiCombo_Zone.Location = New System.Drawing.Point(103, 3)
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
        Me.SlcMultiCombo_Location.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_Location.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Location.Name = "Lbl_Location"
        Me.Lbl_Location.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_Location.TabIndex = 13016
        Me.Lbl_Location.Text = "Location"
        '
        'Lbl_Barcode
        '
        Me.Lbl_Barcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Barcode.AutoSize = True
        Me.Lbl_Barcode.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Barcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Barcode.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Barcode.Name = "Lbl_Barcode"
        Me.Lbl_Barcode.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_Barcode.TabIndex = 13018
        Me.Lbl_Barcode.Text = "Barcode"
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial.TabIndex = 13017
        Me.Lbl_Serial.Text = "Serial"
        '
        'Txt_Serial
        '
        Me.Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Serial.Location = New System.Drawing.Point(103, 3)
        Me.Txt_Serial.Name = "Txt_Serial"
        Me.Txt_Serial.Size = New System.Drawing.Size(202, 22)
        Me.Txt_Serial.TabIndex = 13018
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(60, 13)
        Me.Lbl_Attrib1.TabIndex = 13019
        Me.Lbl_Attrib1.Text = "Expiry b/w"
        '
        'Dt_ExpiryFrom
        '
        Me.Dt_ExpiryFrom.Checked = False
        Me.Dt_ExpiryFrom.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryFrom.Location = New System.Drawing.Point(103, 3)
        Me.Dt_ExpiryFrom.Name = "Dt_ExpiryFrom"
        Me.Dt_ExpiryFrom.ShowCheckBox = True
        Me.Dt_ExpiryFrom.Size = New System.Drawing.Size(202, 22)
        Me.Dt_ExpiryFrom.TabIndex = 13020
        '
        'Dt_ExpiryTo
        '
        Me.Dt_ExpiryTo.Checked = False
        Me.Dt_ExpiryTo.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_ExpiryTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Dt_ExpiryTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryTo.Location = New System.Drawing.Point(103, 33)
        Me.Dt_ExpiryTo.Name = "Dt_ExpiryTo"
        Me.Dt_ExpiryTo.ShowCheckBox = True
        Me.Dt_ExpiryTo.Size = New System.Drawing.Size(202, 22)
        Me.Dt_ExpiryTo.TabIndex = 13021
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib3.TabIndex = 13023
        Me.Lbl_Attrib3.Text = "Attribs"
        '
        'Lbl_Attrib4
        '
        Me.Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib4.TabIndex = 13024
        Me.Lbl_Attrib4.Text = "Attribs"
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib5.TabIndex = 13025
        Me.Lbl_Attrib5.Text = "Attribs"
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(103, 3)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib3.TabIndex = 13027
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(103, 3)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib4.TabIndex = 13028
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(103, 3)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib5.TabIndex = 13029
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(3, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 13031
        Me.Label14.Text = "Remarks"
        '
        'Lbl_Ref
        '
        Me.Lbl_Ref.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Ref.AutoSize = True
        Me.Lbl_Ref.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Ref.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Ref.Name = "Lbl_Ref"
        Me.Lbl_Ref.Size = New System.Drawing.Size(27, 13)
        Me.Lbl_Ref.TabIndex = 13030
        Me.Lbl_Ref.Text = "Ref."
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Ref.Location = New System.Drawing.Point(103, 3)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(124, 22)
        Me.Txt_Ref.TabIndex = 13032
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Remarks.Location = New System.Drawing.Point(103, 3)
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Remarks.TabIndex = 13033
        '
        'Lbl_BrandCust
        '
        Me.Lbl_BrandCust.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BrandCust.AutoSize = True
        Me.Lbl_BrandCust.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_BrandCust.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BrandCust.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_BrandCust.Name = "Lbl_BrandCust"
        Me.Lbl_BrandCust.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_BrandCust.TabIndex = 13018
        Me.Lbl_BrandCust.Text = "Brand"
        '
        'SlcMultiCombo_BrandCust
        '
        Me.SlcMultiCombo_BrandCust.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BrandCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BrandCust.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_BrandCust.MyId = ""
        Me.SlcMultiCombo_BrandCust.MyText = ""
        Me.SlcMultiCombo_BrandCust.Name = "SlcMultiCombo_BrandCust"
        Me.SlcMultiCombo_BrandCust.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_BrandCust.TabIndex = 13018
        '
        'Lbl_Origin
        '
        Me.Lbl_Origin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Origin.AutoSize = True
        Me.Lbl_Origin.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Origin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Origin.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Origin.Name = "Lbl_Origin"
        Me.Lbl_Origin.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Origin.TabIndex = 13018
        Me.Lbl_Origin.Text = "Origin"
        '
        'SlcMultiCombo_Origin
        '
        Me.SlcMultiCombo_Origin.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Origin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Origin.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_Group1.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Group1.Name = "Lbl_Group1"
        Me.Lbl_Group1.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group1.TabIndex = 13018
        Me.Lbl_Group1.Text = "Group1"
        '
        'SlcMultiCombo_Group1
        '
        Me.SlcMultiCombo_Group1.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Group1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Group1.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_Group2.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Group2.Name = "Lbl_Group2"
        Me.Lbl_Group2.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group2.TabIndex = 13018
        Me.Lbl_Group2.Text = "Group2"
        '
        'SlcMultiCombo_Group2
        '
        Me.SlcMultiCombo_Group2.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Group2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Group2.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1249, 34)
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
        Me.Tb_Main.Location = New System.Drawing.Point(1127, -2)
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
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel_Main.Controls.Add(Me.FlowLayoutPanel2)
        Me.Panel_Main.Location = New System.Drawing.Point(5, 80)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1244, 643)
        Me.Panel_Main.TabIndex = 13066
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_General)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_Brief)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_DayWise)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ItemWiseDetail)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ItemWiseBrief)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ItemClassWiseBrief)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_ItemDayWise)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_PartyWiseDetail)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_PartyWiseBrief)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_MonthlyRepWise)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cmd_AgainstVoucherDetail)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(7, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1200, 71)
        Me.FlowLayoutPanel1.TabIndex = 13018
        '
        'Cmd_DayWise
        '
        Me.Cmd_DayWise.AutoSize = True
        Me.Cmd_DayWise.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_DayWise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_DayWise.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_DayWise.ForeColor = System.Drawing.Color.White
        Me.Cmd_DayWise.Location = New System.Drawing.Point(261, 3)
        Me.Cmd_DayWise.Name = "Cmd_DayWise"
        Me.Cmd_DayWise.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_DayWise.TabIndex = 194
        Me.Cmd_DayWise.Text = "&Day wise"
        Me.Cmd_DayWise.UseVisualStyleBackColor = False
        '
        'Cmd_ItemClassWiseBrief
        '
        Me.Cmd_ItemClassWiseBrief.AutoSize = True
        Me.Cmd_ItemClassWiseBrief.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ItemClassWiseBrief.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ItemClassWiseBrief.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemClassWiseBrief.ForeColor = System.Drawing.Color.White
        Me.Cmd_ItemClassWiseBrief.Location = New System.Drawing.Point(648, 3)
        Me.Cmd_ItemClassWiseBrief.Name = "Cmd_ItemClassWiseBrief"
        Me.Cmd_ItemClassWiseBrief.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_ItemClassWiseBrief.TabIndex = 195
        Me.Cmd_ItemClassWiseBrief.Text = "&Item Class wise"
        Me.Cmd_ItemClassWiseBrief.UseVisualStyleBackColor = False
        '
        'Cmd_ItemDayWise
        '
        Me.Cmd_ItemDayWise.AutoSize = True
        Me.Cmd_ItemDayWise.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ItemDayWise.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ItemDayWise.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemDayWise.ForeColor = System.Drawing.Color.White
        Me.Cmd_ItemDayWise.Location = New System.Drawing.Point(777, 3)
        Me.Cmd_ItemDayWise.Name = "Cmd_ItemDayWise"
        Me.Cmd_ItemDayWise.Size = New System.Drawing.Size(123, 29)
        Me.Cmd_ItemDayWise.TabIndex = 196
        Me.Cmd_ItemDayWise.Text = "Item/Day wise"
        Me.Cmd_ItemDayWise.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Date)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Ref)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_LetterHead)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_BrandCust)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Origin)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Group1)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Group2)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_ItemType)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_ItemType_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_ItemClass)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Barcode)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Item)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Item_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Serial)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Expiry)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Attrib2)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Attrib3)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Attrib5)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Attrib4)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Remarks)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_PartyType)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Party)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Party_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Location)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_LocationTo)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_RepHead)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Rep)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Rep_n)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Middleman)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Zone)
        Me.FlowLayoutPanel2.Controls.Add(Me.Tlp_Brand)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(9, 81)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(1232, 559)
        Me.FlowLayoutPanel2.TabIndex = 13019
        '
        'Tlp_Date
        '
        Me.Tlp_Date.AutoSize = True
        Me.Tlp_Date.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Date.ColumnCount = 2
        Me.Tlp_Date.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Date.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Date.Controls.Add(Me.Label3, 0, 0)
        Me.Tlp_Date.Controls.Add(Me.Txt_InvFrom, 1, 0)
        Me.Tlp_Date.Controls.Add(Me.Label1, 0, 1)
        Me.Tlp_Date.Controls.Add(Me.Txt_InvTo, 1, 1)
        Me.Tlp_Date.Controls.Add(Me.Label9, 0, 2)
        Me.Tlp_Date.Controls.Add(Me.Dt_From, 1, 2)
        Me.Tlp_Date.Controls.Add(Me.Dt_To, 1, 3)
        Me.Tlp_Date.Controls.Add(Me.Label10, 0, 3)
        Me.Tlp_Date.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_Date.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Date.Name = "Tlp_Date"
        Me.Tlp_Date.RowCount = 4
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Date.Size = New System.Drawing.Size(300, 120)
        Me.Tlp_Date.TabIndex = 0
        '
        'Tlp_Ref
        '
        Me.Tlp_Ref.AutoSize = True
        Me.Tlp_Ref.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Ref.ColumnCount = 2
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Ref.Controls.Add(Me.Lbl_Ref, 0, 0)
        Me.Tlp_Ref.Controls.Add(Me.Txt_Ref, 1, 0)
        Me.Tlp_Ref.Location = New System.Drawing.Point(0, 120)
        Me.Tlp_Ref.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Ref.Name = "Tlp_Ref"
        Me.Tlp_Ref.RowCount = 1
        Me.Tlp_Ref.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Ref.Size = New System.Drawing.Size(300, 30)
        Me.Tlp_Ref.TabIndex = 1
        '
        'Tlp_LetterHead
        '
        Me.Tlp_LetterHead.AutoSize = True
        Me.Tlp_LetterHead.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LetterHead.ColumnCount = 2
        Me.Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_LetterHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_LetterHead.Controls.Add(Me.Cmb_LetterHeads, 1, 0)
        Me.Tlp_LetterHead.Controls.Add(Me.Lbl_LetterHead, 0, 0)
        Me.Tlp_LetterHead.Location = New System.Drawing.Point(0, 150)
        Me.Tlp_LetterHead.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LetterHead.Name = "Tlp_LetterHead"
        Me.Tlp_LetterHead.RowCount = 1
        Me.Tlp_LetterHead.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LetterHead.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_LetterHead.TabIndex = 2
        '
        'Cmb_LetterHeads
        '
        Me.Cmb_LetterHeads.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeads.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_LetterHeads.FormattingEnabled = True
        Me.Cmb_LetterHeads.Location = New System.Drawing.Point(103, 3)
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
        Me.Lbl_LetterHead.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_LetterHead.Name = "Lbl_LetterHead"
        Me.Lbl_LetterHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_LetterHead.TabIndex = 195
        Me.Lbl_LetterHead.Text = "Head"
        '
        'Tlp_BrandCust
        '
        Me.Tlp_BrandCust.AutoSize = True
        Me.Tlp_BrandCust.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BrandCust.ColumnCount = 2
        Me.Tlp_BrandCust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_BrandCust.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_BrandCust.Controls.Add(Me.Lbl_BrandCust, 0, 0)
        Me.Tlp_BrandCust.Controls.Add(Me.SlcMultiCombo_BrandCust, 1, 0)
        Me.Tlp_BrandCust.Location = New System.Drawing.Point(0, 180)
        Me.Tlp_BrandCust.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_BrandCust.Name = "Tlp_BrandCust"
        Me.Tlp_BrandCust.RowCount = 1
        Me.Tlp_BrandCust.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_BrandCust.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_BrandCust.TabIndex = 3
        '
        'Tlp_Origin
        '
        Me.Tlp_Origin.AutoSize = True
        Me.Tlp_Origin.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Origin.ColumnCount = 2
        Me.Tlp_Origin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Origin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Origin.Controls.Add(Me.Lbl_Origin, 0, 0)
        Me.Tlp_Origin.Controls.Add(Me.SlcMultiCombo_Origin, 1, 0)
        Me.Tlp_Origin.Location = New System.Drawing.Point(0, 210)
        Me.Tlp_Origin.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Origin.Name = "Tlp_Origin"
        Me.Tlp_Origin.RowCount = 1
        Me.Tlp_Origin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Origin.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Origin.TabIndex = 4
        '
        'Tlp_Group1
        '
        Me.Tlp_Group1.AutoSize = True
        Me.Tlp_Group1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Group1.ColumnCount = 2
        Me.Tlp_Group1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Group1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Group1.Controls.Add(Me.Lbl_Group1, 0, 0)
        Me.Tlp_Group1.Controls.Add(Me.SlcMultiCombo_Group1, 1, 0)
        Me.Tlp_Group1.Location = New System.Drawing.Point(0, 240)
        Me.Tlp_Group1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Group1.Name = "Tlp_Group1"
        Me.Tlp_Group1.RowCount = 1
        Me.Tlp_Group1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Group1.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Group1.TabIndex = 5
        '
        'Tlp_Group2
        '
        Me.Tlp_Group2.AutoSize = True
        Me.Tlp_Group2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Group2.ColumnCount = 2
        Me.Tlp_Group2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Group2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Group2.Controls.Add(Me.Lbl_Group2, 0, 0)
        Me.Tlp_Group2.Controls.Add(Me.SlcMultiCombo_Group2, 1, 0)
        Me.Tlp_Group2.Location = New System.Drawing.Point(0, 270)
        Me.Tlp_Group2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Group2.Name = "Tlp_Group2"
        Me.Tlp_Group2.RowCount = 1
        Me.Tlp_Group2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Group2.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Group2.TabIndex = 6
        '
        'Tlp_ItemType
        '
        Me.Tlp_ItemType.AutoSize = True
        Me.Tlp_ItemType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemType.ColumnCount = 3
        Me.Tlp_ItemType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ItemType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_ItemType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_ItemType.Controls.Add(Me.Lbl_ItemType, 0, 0)
        Me.Tlp_ItemType.Controls.Add(Me.SlcMultiCombo_ItemType, 1, 0)
        Me.Tlp_ItemType.Controls.Add(Me.Pic_ItemType, 2, 0)
        Me.Tlp_ItemType.Location = New System.Drawing.Point(0, 300)
        Me.Tlp_ItemType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ItemType.Name = "Tlp_ItemType"
        Me.Tlp_ItemType.RowCount = 1
        Me.Tlp_ItemType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemType.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_ItemType.TabIndex = 7
        '
        'Pic_ItemType
        '
        Me.Pic_ItemType.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_ItemType.Location = New System.Drawing.Point(387, 3)
        Me.Pic_ItemType.Name = "Pic_ItemType"
        Me.Pic_ItemType.Size = New System.Drawing.Size(19, 20)
        Me.Pic_ItemType.TabIndex = 13023
        Me.Pic_ItemType.TabStop = False
        '
        'Tlp_ItemType_n
        '
        Me.Tlp_ItemType_n.AutoSize = True
        Me.Tlp_ItemType_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemType_n.ColumnCount = 3
        Me.Tlp_ItemType_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ItemType_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_ItemType_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_ItemType_n.Controls.Add(Me.Lbl_ItemType_n, 0, 0)
        Me.Tlp_ItemType_n.Controls.Add(Me.Txt_ItemType_n, 1, 0)
        Me.Tlp_ItemType_n.Controls.Add(Me.Lst_ItemType_n, 1, 1)
        Me.Tlp_ItemType_n.Controls.Add(Me.Pic_ItemType_n, 2, 0)
        Me.Tlp_ItemType_n.Location = New System.Drawing.Point(0, 330)
        Me.Tlp_ItemType_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ItemType_n.Name = "Tlp_ItemType_n"
        Me.Tlp_ItemType_n.RowCount = 2
        Me.Tlp_ItemType_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_ItemType_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_ItemType_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_ItemType_n.TabIndex = 8
        Me.Tlp_ItemType_n.Visible = False
        '
        'Lbl_ItemType_n
        '
        Me.Lbl_ItemType_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemType_n.AutoSize = True
        Me.Lbl_ItemType_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemType_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_ItemType_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemType_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_ItemType_n.Name = "Lbl_ItemType_n"
        Me.Lbl_ItemType_n.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_ItemType_n.TabIndex = 13013
        Me.Lbl_ItemType_n.Text = "Item Type"
        '
        'Txt_ItemType_n
        '
        Me.Txt_ItemType_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_ItemType_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_ItemType_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_ItemType_n.Name = "Txt_ItemType_n"
        Me.Txt_ItemType_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_ItemType_n.TabIndex = 0
        '
        'Lst_ItemType_n
        '
        Me.Lst_ItemType_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_ItemType_n.FormattingEnabled = True
        Me.Lst_ItemType_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_ItemType_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_ItemType_n.Name = "Lst_ItemType_n"
        Me.Lst_ItemType_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_ItemType_n.TabIndex = 1
        '
        'Pic_ItemType_n
        '
        Me.Pic_ItemType_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_ItemType_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_ItemType_n.Name = "Pic_ItemType_n"
        Me.Pic_ItemType_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_ItemType_n.TabIndex = 13022
        Me.Pic_ItemType_n.TabStop = False
        '
        'Tlp_ItemClass
        '
        Me.Tlp_ItemClass.AutoSize = True
        Me.Tlp_ItemClass.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemClass.ColumnCount = 2
        Me.Tlp_ItemClass.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ItemClass.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_ItemClass.Controls.Add(Me.SlcMultiCombo_ItemClass, 1, 0)
        Me.Tlp_ItemClass.Controls.Add(Me.Lbl_ItemClass, 0, 0)
        Me.Tlp_ItemClass.Location = New System.Drawing.Point(0, 446)
        Me.Tlp_ItemClass.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ItemClass.Name = "Tlp_ItemClass"
        Me.Tlp_ItemClass.RowCount = 1
        Me.Tlp_ItemClass.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemClass.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_ItemClass.TabIndex = 9
        '
        'SlcMultiCombo_ItemClass
        '
        Me.SlcMultiCombo_ItemClass.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemClass.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_ItemClass.MyId = ""
        Me.SlcMultiCombo_ItemClass.MyText = ""
        Me.SlcMultiCombo_ItemClass.Name = "SlcMultiCombo_ItemClass"
        Me.SlcMultiCombo_ItemClass.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemClass.TabIndex = 9
        '
        'Lbl_ItemClass
        '
        Me.Lbl_ItemClass.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemClass.AutoSize = True
        Me.Lbl_ItemClass.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemClass.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_ItemClass.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemClass.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_ItemClass.Name = "Lbl_ItemClass"
        Me.Lbl_ItemClass.Size = New System.Drawing.Size(33, 13)
        Me.Lbl_ItemClass.TabIndex = 179
        Me.Lbl_ItemClass.Text = "Class"
        '
        'Tlp_Barcode
        '
        Me.Tlp_Barcode.AutoSize = True
        Me.Tlp_Barcode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Barcode.ColumnCount = 2
        Me.Tlp_Barcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Barcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Barcode.Controls.Add(Me.Txt_Barcode, 1, 0)
        Me.Tlp_Barcode.Controls.Add(Me.Lbl_Barcode, 0, 0)
        Me.Tlp_Barcode.Location = New System.Drawing.Point(0, 476)
        Me.Tlp_Barcode.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Barcode.Name = "Tlp_Barcode"
        Me.Tlp_Barcode.RowCount = 1
        Me.Tlp_Barcode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Barcode.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Barcode.TabIndex = 10
        '
        'Tlp_Item
        '
        Me.Tlp_Item.AutoSize = True
        Me.Tlp_Item.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Item.ColumnCount = 3
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Item.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Item.Controls.Add(Me.SlcMultiCombo_Item, 1, 0)
        Me.Tlp_Item.Controls.Add(Me.Lbl_Item, 0, 0)
        Me.Tlp_Item.Controls.Add(Me.Pic_Item, 2, 0)
        Me.Tlp_Item.Location = New System.Drawing.Point(0, 506)
        Me.Tlp_Item.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Item.Name = "Tlp_Item"
        Me.Tlp_Item.RowCount = 1
        Me.Tlp_Item.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Item.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Item.TabIndex = 11
        '
        'Pic_Item
        '
        Me.Pic_Item.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_Item.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Item.Name = "Pic_Item"
        Me.Pic_Item.Size = New System.Drawing.Size(19, 20)
        Me.Pic_Item.TabIndex = 13022
        Me.Pic_Item.TabStop = False
        '
        'Tlp_Item_n
        '
        Me.Tlp_Item_n.AutoSize = True
        Me.Tlp_Item_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Item_n.ColumnCount = 3
        Me.Tlp_Item_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Item_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Item_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Item_n.Controls.Add(Me.Lbl_Item_n, 0, 0)
        Me.Tlp_Item_n.Controls.Add(Me.Txt_Item_n, 1, 0)
        Me.Tlp_Item_n.Controls.Add(Me.Lst_Item_n, 1, 1)
        Me.Tlp_Item_n.Controls.Add(Me.Pic_Item_n, 2, 0)
        Me.Tlp_Item_n.Location = New System.Drawing.Point(409, 0)
        Me.Tlp_Item_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Item_n.Name = "Tlp_Item_n"
        Me.Tlp_Item_n.RowCount = 2
        Me.Tlp_Item_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Item_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Item_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Item_n.TabIndex = 12
        Me.Tlp_Item_n.Visible = False
        '
        'Lbl_Item_n
        '
        Me.Lbl_Item_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Item_n.AutoSize = True
        Me.Lbl_Item_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Item_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Item_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Item_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Item_n.Name = "Lbl_Item_n"
        Me.Lbl_Item_n.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_Item_n.TabIndex = 13013
        Me.Lbl_Item_n.Text = "Items"
        '
        'Txt_Item_n
        '
        Me.Txt_Item_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Item_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Item_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Item_n.Name = "Txt_Item_n"
        Me.Txt_Item_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Item_n.TabIndex = 0
        '
        'Lst_Item_n
        '
        Me.Lst_Item_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Item_n.FormattingEnabled = True
        Me.Lst_Item_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Item_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Item_n.Name = "Lst_Item_n"
        Me.Lst_Item_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Item_n.TabIndex = 1
        '
        'Pic_Item_n
        '
        Me.Pic_Item_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Item_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Item_n.Name = "Pic_Item_n"
        Me.Pic_Item_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Item_n.TabIndex = 13022
        Me.Pic_Item_n.TabStop = False
        '
        'Tlp_Serial
        '
        Me.Tlp_Serial.AutoSize = True
        Me.Tlp_Serial.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Serial.ColumnCount = 2
        Me.Tlp_Serial.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Serial.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Serial.Controls.Add(Me.Lbl_Serial, 0, 0)
        Me.Tlp_Serial.Controls.Add(Me.Txt_Serial, 1, 0)
        Me.Tlp_Serial.Location = New System.Drawing.Point(409, 116)
        Me.Tlp_Serial.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Serial.Name = "Tlp_Serial"
        Me.Tlp_Serial.RowCount = 1
        Me.Tlp_Serial.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Serial.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Serial.TabIndex = 13
        '
        'Tlp_Expiry
        '
        Me.Tlp_Expiry.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Expiry.ColumnCount = 2
        Me.Tlp_Expiry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Expiry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Expiry.Controls.Add(Me.Lbl_Attrib1, 0, 0)
        Me.Tlp_Expiry.Controls.Add(Me.Dt_ExpiryFrom, 1, 0)
        Me.Tlp_Expiry.Controls.Add(Me.Dt_ExpiryTo, 1, 1)
        Me.Tlp_Expiry.Location = New System.Drawing.Point(409, 146)
        Me.Tlp_Expiry.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Expiry.Name = "Tlp_Expiry"
        Me.Tlp_Expiry.RowCount = 2
        Me.Tlp_Expiry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Expiry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Expiry.Size = New System.Drawing.Size(400, 64)
        Me.Tlp_Expiry.TabIndex = 14
        '
        'Tlp_Attrib2
        '
        Me.Tlp_Attrib2.AutoSize = True
        Me.Tlp_Attrib2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Attrib2.ColumnCount = 2
        Me.Tlp_Attrib2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Attrib2.Controls.Add(Me.Lbl_Attrib2, 0, 0)
        Me.Tlp_Attrib2.Controls.Add(Me.Cmb_Attrib2, 1, 0)
        Me.Tlp_Attrib2.Location = New System.Drawing.Point(409, 210)
        Me.Tlp_Attrib2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib2.Name = "Tlp_Attrib2"
        Me.Tlp_Attrib2.RowCount = 1
        Me.Tlp_Attrib2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Attrib2.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Attrib2.TabIndex = 15
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(41, 13)
        Me.Lbl_Attrib2.TabIndex = 13022
        Me.Lbl_Attrib2.Text = "Attribs"
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(103, 3)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(202, 21)
        Me.Cmb_Attrib2.TabIndex = 13026
        '
        'Tlp_Attrib3
        '
        Me.Tlp_Attrib3.AutoSize = True
        Me.Tlp_Attrib3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Attrib3.ColumnCount = 2
        Me.Tlp_Attrib3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Attrib3.Controls.Add(Me.Lbl_Attrib3, 0, 0)
        Me.Tlp_Attrib3.Controls.Add(Me.Cmb_Attrib3, 1, 0)
        Me.Tlp_Attrib3.Location = New System.Drawing.Point(409, 240)
        Me.Tlp_Attrib3.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib3.Name = "Tlp_Attrib3"
        Me.Tlp_Attrib3.RowCount = 1
        Me.Tlp_Attrib3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Attrib3.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Attrib3.TabIndex = 16
        '
        'Tlp_Attrib5
        '
        Me.Tlp_Attrib5.AutoSize = True
        Me.Tlp_Attrib5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Attrib5.ColumnCount = 2
        Me.Tlp_Attrib5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Attrib5.Controls.Add(Me.Lbl_Attrib5, 0, 0)
        Me.Tlp_Attrib5.Controls.Add(Me.Cmb_Attrib5, 1, 0)
        Me.Tlp_Attrib5.Location = New System.Drawing.Point(409, 270)
        Me.Tlp_Attrib5.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib5.Name = "Tlp_Attrib5"
        Me.Tlp_Attrib5.RowCount = 1
        Me.Tlp_Attrib5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Attrib5.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Attrib5.TabIndex = 17
        '
        'Tlp_Attrib4
        '
        Me.Tlp_Attrib4.AutoSize = True
        Me.Tlp_Attrib4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Attrib4.ColumnCount = 2
        Me.Tlp_Attrib4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Attrib4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Attrib4.Controls.Add(Me.Lbl_Attrib4, 0, 0)
        Me.Tlp_Attrib4.Controls.Add(Me.Cmb_Attrib4, 1, 0)
        Me.Tlp_Attrib4.Location = New System.Drawing.Point(409, 300)
        Me.Tlp_Attrib4.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Attrib4.Name = "Tlp_Attrib4"
        Me.Tlp_Attrib4.RowCount = 1
        Me.Tlp_Attrib4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Attrib4.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Attrib4.TabIndex = 18
        '
        'Tlp_Remarks
        '
        Me.Tlp_Remarks.AutoSize = True
        Me.Tlp_Remarks.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Remarks.ColumnCount = 2
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Remarks.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.Tlp_Remarks.Controls.Add(Me.Label14, 0, 0)
        Me.Tlp_Remarks.Location = New System.Drawing.Point(409, 330)
        Me.Tlp_Remarks.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Remarks.Name = "Tlp_Remarks"
        Me.Tlp_Remarks.RowCount = 1
        Me.Tlp_Remarks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Remarks.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Remarks.TabIndex = 19
        '
        'Tlp_PartyType
        '
        Me.Tlp_PartyType.AutoSize = True
        Me.Tlp_PartyType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyType.ColumnCount = 2
        Me.Tlp_PartyType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_PartyType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_PartyType.Controls.Add(Me.Lbl_CustType, 0, 0)
        Me.Tlp_PartyType.Controls.Add(Me.SlcMultiCombo_CustType, 1, 0)
        Me.Tlp_PartyType.Location = New System.Drawing.Point(409, 360)
        Me.Tlp_PartyType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyType.Name = "Tlp_PartyType"
        Me.Tlp_PartyType.RowCount = 1
        Me.Tlp_PartyType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PartyType.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_PartyType.TabIndex = 20
        '
        'Tlp_Party
        '
        Me.Tlp_Party.AutoSize = True
        Me.Tlp_Party.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Party.ColumnCount = 3
        Me.Tlp_Party.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Party.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Party.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Party.Controls.Add(Me.Lbl_Customer, 0, 0)
        Me.Tlp_Party.Controls.Add(Me.SlcMultiCombo_Customer, 1, 0)
        Me.Tlp_Party.Controls.Add(Me.Pic_Customer, 2, 0)
        Me.Tlp_Party.Location = New System.Drawing.Point(409, 390)
        Me.Tlp_Party.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Party.Name = "Tlp_Party"
        Me.Tlp_Party.RowCount = 1
        Me.Tlp_Party.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Party.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Party.TabIndex = 21
        '
        'Pic_Customer
        '
        Me.Pic_Customer.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_Customer.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Customer.Name = "Pic_Customer"
        Me.Pic_Customer.Size = New System.Drawing.Size(19, 20)
        Me.Pic_Customer.TabIndex = 13022
        Me.Pic_Customer.TabStop = False
        '
        'Tlp_Party_n
        '
        Me.Tlp_Party_n.AutoSize = True
        Me.Tlp_Party_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Party_n.ColumnCount = 3
        Me.Tlp_Party_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Party_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Party_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Party_n.Controls.Add(Me.Lbl_Party_n, 0, 0)
        Me.Tlp_Party_n.Controls.Add(Me.Txt_Party_n, 1, 0)
        Me.Tlp_Party_n.Controls.Add(Me.Lst_Party_n, 1, 1)
        Me.Tlp_Party_n.Controls.Add(Me.Pic_Party_n, 2, 0)
        Me.Tlp_Party_n.Location = New System.Drawing.Point(409, 420)
        Me.Tlp_Party_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Party_n.Name = "Tlp_Party_n"
        Me.Tlp_Party_n.RowCount = 2
        Me.Tlp_Party_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Party_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Party_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Party_n.TabIndex = 22
        Me.Tlp_Party_n.Visible = False
        '
        'Lbl_Party_n
        '
        Me.Lbl_Party_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Party_n.AutoSize = True
        Me.Lbl_Party_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Party_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Party_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Party_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Party_n.Name = "Lbl_Party_n"
        Me.Lbl_Party_n.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Party_n.TabIndex = 13013
        Me.Lbl_Party_n.Text = "Party"
        '
        'Txt_Party_n
        '
        Me.Txt_Party_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Party_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Party_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Party_n.Name = "Txt_Party_n"
        Me.Txt_Party_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Party_n.TabIndex = 0
        '
        'Lst_Party_n
        '
        Me.Lst_Party_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Party_n.FormattingEnabled = True
        Me.Lst_Party_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Party_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Party_n.Name = "Lst_Party_n"
        Me.Lst_Party_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Party_n.TabIndex = 1
        '
        'Pic_Party_n
        '
        Me.Pic_Party_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Party_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Party_n.Name = "Pic_Party_n"
        Me.Pic_Party_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Party_n.TabIndex = 13022
        Me.Pic_Party_n.TabStop = False
        '
        'Tlp_Location
        '
        Me.Tlp_Location.AutoSize = True
        Me.Tlp_Location.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Location.ColumnCount = 2
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Location.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Location.Controls.Add(Me.Lbl_Location, 0, 0)
        Me.Tlp_Location.Controls.Add(Me.SlcMultiCombo_Location, 1, 0)
        Me.Tlp_Location.Location = New System.Drawing.Point(818, 0)
        Me.Tlp_Location.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Location.Name = "Tlp_Location"
        Me.Tlp_Location.RowCount = 1
        Me.Tlp_Location.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Location.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Location.TabIndex = 23
        '
        'Tlp_LocationTo
        '
        Me.Tlp_LocationTo.AutoSize = True
        Me.Tlp_LocationTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationTo.ColumnCount = 2
        Me.Tlp_LocationTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_LocationTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_LocationTo.Controls.Add(Me.Lbl_LocationTo, 0, 0)
        Me.Tlp_LocationTo.Controls.Add(Me.SlcMultiCombo_LocationTo, 1, 0)
        Me.Tlp_LocationTo.Location = New System.Drawing.Point(818, 30)
        Me.Tlp_LocationTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationTo.Name = "Tlp_LocationTo"
        Me.Tlp_LocationTo.RowCount = 1
        Me.Tlp_LocationTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LocationTo.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_LocationTo.TabIndex = 24
        '
        'Lbl_LocationTo
        '
        Me.Lbl_LocationTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LocationTo.AutoSize = True
        Me.Lbl_LocationTo.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LocationTo.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_LocationTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LocationTo.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_LocationTo.Name = "Lbl_LocationTo"
        Me.Lbl_LocationTo.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_LocationTo.TabIndex = 13016
        Me.Lbl_LocationTo.Text = "Location to"
        '
        'SlcMultiCombo_LocationTo
        '
        Me.SlcMultiCombo_LocationTo.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LocationTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LocationTo.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_LocationTo.MyId = ""
        Me.SlcMultiCombo_LocationTo.MyText = ""
        Me.SlcMultiCombo_LocationTo.Name = "SlcMultiCombo_LocationTo"
        Me.SlcMultiCombo_LocationTo.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LocationTo.TabIndex = 11
        '
        'Tlp_RepHead
        '
        Me.Tlp_RepHead.AutoSize = True
        Me.Tlp_RepHead.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RepHead.ColumnCount = 2
        Me.Tlp_RepHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_RepHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_RepHead.Controls.Add(Me.Lbl_RepHead, 0, 0)
        Me.Tlp_RepHead.Controls.Add(Me.SlcMultiCombo_RepHead, 1, 0)
        Me.Tlp_RepHead.Location = New System.Drawing.Point(818, 60)
        Me.Tlp_RepHead.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RepHead.Name = "Tlp_RepHead"
        Me.Tlp_RepHead.RowCount = 1
        Me.Tlp_RepHead.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RepHead.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_RepHead.TabIndex = 25
        '
        'Lbl_RepHead
        '
        Me.Lbl_RepHead.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RepHead.AutoSize = True
        Me.Lbl_RepHead.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_RepHead.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_RepHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RepHead.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_RepHead.Name = "Lbl_RepHead"
        Me.Lbl_RepHead.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_RepHead.TabIndex = 13012
        Me.Lbl_RepHead.Text = "Rep. by"
        '
        'SlcMultiCombo_RepHead
        '
        Me.SlcMultiCombo_RepHead.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_RepHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_RepHead.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_RepHead.MyId = ""
        Me.SlcMultiCombo_RepHead.MyText = ""
        Me.SlcMultiCombo_RepHead.Name = "SlcMultiCombo_RepHead"
        Me.SlcMultiCombo_RepHead.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_RepHead.TabIndex = 12
        '
        'Tlp_Rep
        '
        Me.Tlp_Rep.AutoSize = True
        Me.Tlp_Rep.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Rep.ColumnCount = 3
        Me.Tlp_Rep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Rep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Rep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Rep.Controls.Add(Me.Lbl_Representative, 0, 0)
        Me.Tlp_Rep.Controls.Add(Me.SlcMultiCombo_Representative, 1, 0)
        Me.Tlp_Rep.Controls.Add(Me.Pic_Representative, 2, 0)
        Me.Tlp_Rep.Location = New System.Drawing.Point(818, 90)
        Me.Tlp_Rep.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rep.Name = "Tlp_Rep"
        Me.Tlp_Rep.RowCount = 1
        Me.Tlp_Rep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Rep.Size = New System.Drawing.Size(409, 30)
        Me.Tlp_Rep.TabIndex = 26
        '
        'Pic_Representative
        '
        Me.Pic_Representative.Image = My.Resources.Resources.Select_Multiple_from_List
        Me.Pic_Representative.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Representative.Name = "Pic_Representative"
        Me.Pic_Representative.Size = New System.Drawing.Size(19, 20)
        Me.Pic_Representative.TabIndex = 13021
        Me.Pic_Representative.TabStop = False
        '
        'Tlp_Rep_n
        '
        Me.Tlp_Rep_n.AutoSize = True
        Me.Tlp_Rep_n.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Rep_n.ColumnCount = 3
        Me.Tlp_Rep_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Rep_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.Tlp_Rep_n.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Rep_n.Controls.Add(Me.Lbl_Representative_n, 0, 0)
        Me.Tlp_Rep_n.Controls.Add(Me.Txt_Representative_n, 1, 0)
        Me.Tlp_Rep_n.Controls.Add(Me.Lst_Representative_n, 1, 1)
        Me.Tlp_Rep_n.Controls.Add(Me.Pic_Representative_n, 2, 0)
        Me.Tlp_Rep_n.Location = New System.Drawing.Point(818, 120)
        Me.Tlp_Rep_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rep_n.Name = "Tlp_Rep_n"
        Me.Tlp_Rep_n.RowCount = 2
        Me.Tlp_Rep_n.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.Tlp_Rep_n.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Rep_n.Size = New System.Drawing.Size(409, 116)
        Me.Tlp_Rep_n.TabIndex = 27
        Me.Tlp_Rep_n.Visible = False
        '
        'Lbl_Representative_n
        '
        Me.Lbl_Representative_n.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Representative_n.AutoSize = True
        Me.Lbl_Representative_n.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Representative_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Representative_n.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Representative_n.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Representative_n.Name = "Lbl_Representative_n"
        Me.Lbl_Representative_n.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Representative_n.TabIndex = 13013
        Me.Lbl_Representative_n.Text = "Rep. by"
        '
        'Txt_Representative_n
        '
        Me.Txt_Representative_n.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_Representative_n.Location = New System.Drawing.Point(100, 0)
        Me.Txt_Representative_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt_Representative_n.Name = "Txt_Representative_n"
        Me.Txt_Representative_n.Size = New System.Drawing.Size(284, 22)
        Me.Txt_Representative_n.TabIndex = 0
        '
        'Lst_Representative_n
        '
        Me.Lst_Representative_n.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lst_Representative_n.FormattingEnabled = True
        Me.Lst_Representative_n.Location = New System.Drawing.Point(100, 22)
        Me.Lst_Representative_n.Margin = New System.Windows.Forms.Padding(0)
        Me.Lst_Representative_n.Name = "Lst_Representative_n"
        Me.Lst_Representative_n.Size = New System.Drawing.Size(284, 94)
        Me.Lst_Representative_n.TabIndex = 1
        '
        'Pic_Representative_n
        '
        Me.Pic_Representative_n.Image = My.Resources.Resources.Select_single_from_Dropdown
        Me.Pic_Representative_n.Location = New System.Drawing.Point(387, 3)
        Me.Pic_Representative_n.Name = "Pic_Representative_n"
        Me.Pic_Representative_n.Size = New System.Drawing.Size(19, 16)
        Me.Pic_Representative_n.TabIndex = 13022
        Me.Pic_Representative_n.TabStop = False
        '
        'Tlp_Middleman
        '
        Me.Tlp_Middleman.AutoSize = True
        Me.Tlp_Middleman.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Middleman.ColumnCount = 2
        Me.Tlp_Middleman.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Middleman.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Middleman.Controls.Add(Me.Lbl_Middleman, 0, 0)
        Me.Tlp_Middleman.Controls.Add(Me.SlcMultiCombo_Middleman, 1, 0)
        Me.Tlp_Middleman.Location = New System.Drawing.Point(818, 236)
        Me.Tlp_Middleman.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Middleman.Name = "Tlp_Middleman"
        Me.Tlp_Middleman.RowCount = 1
        Me.Tlp_Middleman.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Middleman.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Middleman.TabIndex = 28
        '
        'Tlp_Zone
        '
        Me.Tlp_Zone.AutoSize = True
        Me.Tlp_Zone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Zone.ColumnCount = 2
        Me.Tlp_Zone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Zone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Zone.Controls.Add(Me.Lbl_Zone, 0, 0)
        Me.Tlp_Zone.Controls.Add(Me.SlcMultiCombo_Zone, 1, 0)
        Me.Tlp_Zone.Location = New System.Drawing.Point(818, 266)
        Me.Tlp_Zone.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Zone.Name = "Tlp_Zone"
        Me.Tlp_Zone.RowCount = 1
        Me.Tlp_Zone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Zone.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Zone.TabIndex = 29
        '
        'Tlp_Brand
        '
        Me.Tlp_Brand.AutoSize = True
        Me.Tlp_Brand.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Brand.ColumnCount = 2
        Me.Tlp_Brand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Brand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.Tlp_Brand.Controls.Add(Me.Lbl_Brand, 0, 0)
        Me.Tlp_Brand.Controls.Add(Me.SlcMultiCombo_Brand, 1, 0)
        Me.Tlp_Brand.Location = New System.Drawing.Point(818, 296)
        Me.Tlp_Brand.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Brand.Name = "Tlp_Brand"
        Me.Tlp_Brand.RowCount = 1
        Me.Tlp_Brand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Brand.Size = New System.Drawing.Size(400, 30)
        Me.Tlp_Brand.TabIndex = 30
        '
        'Lbl_Brand
        '
        Me.Lbl_Brand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Brand.AutoSize = True
        Me.Lbl_Brand.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_Brand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Brand.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_Brand.Name = "Lbl_Brand"
        Me.Lbl_Brand.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Brand.TabIndex = 13018
        Me.Lbl_Brand.Text = "Brand"
        '
        'SlcMultiCombo_Brand
        '
        Me.SlcMultiCombo_Brand.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Brand.Location = New System.Drawing.Point(103, 3)
        Me.SlcMultiCombo_Brand.MyId = ""
        Me.SlcMultiCombo_Brand.MyText = ""
        Me.SlcMultiCombo_Brand.Name = "SlcMultiCombo_Brand"
        Me.SlcMultiCombo_Brand.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Brand.TabIndex = 13018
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grd_Setup.DefaultCellStyle = DataGridViewCellStyle7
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 13013
        Me.Label4.Text = "Rep. by"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.TextBox1.Location = New System.Drawing.Point(100, 0)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(284, 22)
        Me.TextBox1.TabIndex = 0
        '
        'rpt_TravelReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1249, 727)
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
        Me.Name = "rpt_TravelReport"
        Me.Text = "Travel Reports"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Panel_Main.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.Tlp_Date.ResumeLayout(False)
        Me.Tlp_Date.PerformLayout()
        Me.Tlp_Ref.ResumeLayout(False)
        Me.Tlp_Ref.PerformLayout()
        Me.Tlp_LetterHead.ResumeLayout(False)
        Me.Tlp_LetterHead.PerformLayout()
        Me.Tlp_BrandCust.ResumeLayout(False)
        Me.Tlp_BrandCust.PerformLayout()
        Me.Tlp_Origin.ResumeLayout(False)
        Me.Tlp_Origin.PerformLayout()
        Me.Tlp_Group1.ResumeLayout(False)
        Me.Tlp_Group1.PerformLayout()
        Me.Tlp_Group2.ResumeLayout(False)
        Me.Tlp_Group2.PerformLayout()
        Me.Tlp_ItemType.ResumeLayout(False)
        Me.Tlp_ItemType.PerformLayout()
        CType(Me.Pic_ItemType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_ItemType_n.ResumeLayout(False)
        Me.Tlp_ItemType_n.PerformLayout()
        CType(Me.Pic_ItemType_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_ItemClass.ResumeLayout(False)
        Me.Tlp_ItemClass.PerformLayout()
        Me.Tlp_Barcode.ResumeLayout(False)
        Me.Tlp_Barcode.PerformLayout()
        Me.Tlp_Item.ResumeLayout(False)
        Me.Tlp_Item.PerformLayout()
        CType(Me.Pic_Item, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Item_n.ResumeLayout(False)
        Me.Tlp_Item_n.PerformLayout()
        CType(Me.Pic_Item_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Serial.ResumeLayout(False)
        Me.Tlp_Serial.PerformLayout()
        Me.Tlp_Expiry.ResumeLayout(False)
        Me.Tlp_Expiry.PerformLayout()
        Me.Tlp_Attrib2.ResumeLayout(False)
        Me.Tlp_Attrib2.PerformLayout()
        Me.Tlp_Attrib3.ResumeLayout(False)
        Me.Tlp_Attrib3.PerformLayout()
        Me.Tlp_Attrib5.ResumeLayout(False)
        Me.Tlp_Attrib5.PerformLayout()
        Me.Tlp_Attrib4.ResumeLayout(False)
        Me.Tlp_Attrib4.PerformLayout()
        Me.Tlp_Remarks.ResumeLayout(False)
        Me.Tlp_Remarks.PerformLayout()
        Me.Tlp_PartyType.ResumeLayout(False)
        Me.Tlp_PartyType.PerformLayout()
        Me.Tlp_Party.ResumeLayout(False)
        Me.Tlp_Party.PerformLayout()
        CType(Me.Pic_Customer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Party_n.ResumeLayout(False)
        Me.Tlp_Party_n.PerformLayout()
        CType(Me.Pic_Party_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Location.ResumeLayout(False)
        Me.Tlp_Location.PerformLayout()
        Me.Tlp_LocationTo.ResumeLayout(False)
        Me.Tlp_LocationTo.PerformLayout()
        Me.Tlp_RepHead.ResumeLayout(False)
        Me.Tlp_RepHead.PerformLayout()
        Me.Tlp_Rep.ResumeLayout(False)
        Me.Tlp_Rep.PerformLayout()
        CType(Me.Pic_Representative, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Rep_n.ResumeLayout(False)
        Me.Tlp_Rep_n.PerformLayout()
        CType(Me.Pic_Representative_n, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Middleman.ResumeLayout(False)
        Me.Tlp_Middleman.PerformLayout()
        Me.Tlp_Zone.ResumeLayout(False)
        Me.Tlp_Zone.PerformLayout()
        Me.Tlp_Brand.ResumeLayout(False)
        Me.Tlp_Brand.PerformLayout()
        Me.Panel_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
