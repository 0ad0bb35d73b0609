Partial Class Frm_SaleRice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleRice))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.Tlp_Totals = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_FreightAmount = New System.Windows.Forms.TextBox()
        Me.Cmb_FreightAddLess = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_NetWt_Mnd = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_BardanaWt = New System.Windows.Forms.Label()
        Me.Txt_GrossWt = New System.Windows.Forms.Label()
        Me.Txt_Bags = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_NetWt = New System.Windows.Forms.Label()
        Me.Txt_NetAmountItem = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_NetAmountExtra = New System.Windows.Forms.Label()
        Me.Txt_NetAmount = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_Brokery = New System.Windows.Forms.TextBox()
        Me.Flp_Detail = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel_Items = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingItems = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_Items = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_Items = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_Items = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_Items = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Items = New System.Windows.Forms.DataGridView()
        Me.Panel_Extra = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingExtra = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_Extra = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_Extra = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_Extra = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_Extra = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Extra = New System.Windows.Forms.DataGridView()
        Me.Panel_Pics = New System.Windows.Forms.Panel()
        Me.Tb_Pics = New System.Windows.Forms.ToolStrip()
        Me.Tb_PicsAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDownload = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Pics = New System.Windows.Forms.DataGridView()
        Me.Lbl_Pics = New System.Windows.Forms.Label()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Dt_Main = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage()
        Me.Lbl_PartyNameAddressStatus = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyHistory = New System.Windows.Forms.Button()
        Me.Lbl_PartyHistory = New System.Windows.Forms.Label()
        Me.Grd_PartyHistory = New System.Windows.Forms.DataGridView()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_PartyFind = New slcMultiCombo.slcMultiCombo()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_IdTo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_IdFrom = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Txt_Id = New System.Windows.Forms.TextBox()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Main.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.Tlp_Totals.SuspendLayout()
        Me.Flp_Detail.SuspendLayout()
        Me.Panel_Items.SuspendLayout()
        Me.Tb_AddDeleteEdit_Items.SuspendLayout()
        CType(Me.Grd_Items, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Extra.SuspendLayout()
        Me.Tb_AddDeleteEdit_Extra.SuspendLayout()
        CType(Me.Grd_Extra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Pics.SuspendLayout()
        Me.Tb_Pics.SuspendLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_1.SuspendLayout()
        Me.Tab_mainStatus.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainList.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Navigation.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1070, -1)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(110, 37)
        Me.Tb_Main.TabIndex = 13063
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 33)
        '
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.AutoSize = False
        Me.tb_Close.AutoToolTip = False
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Size = New System.Drawing.Size(102, 30)
        Me.tb_Close.Text = "&Close"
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
        Me.Cmd_ShowMenu.TabIndex = 13068
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1181, 34)
        Me.Lbl_FormCaption.TabIndex = 13067
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(434, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 13066
        Me.Label6.Text = "Company"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(20, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 13065
        Me.Label4.Text = "Fiscal Year"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(520, 47)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 13064
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(105, 47)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_FiscalYear.TabIndex = 13062
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.ToolStripTextBox1})
        Me.ToolStrip1.Location = New System.Drawing.Point(24, 84)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip1.Size = New System.Drawing.Size(379, 39)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 13069
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(0, 35)
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_mainStatus)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(5, 130)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1164, 604)
        Me.Tab_Main.TabIndex = 13070
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_Totals)
        Me.Tab_mainEntry.Controls.Add(Me.Flp_Detail)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1156, 566)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'Tlp_Totals
        '
        Me.Tlp_Totals.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tlp_Totals.AutoSize = True
        Me.Tlp_Totals.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Totals.BackColor = System.Drawing.Color.White
        Me.Tlp_Totals.ColumnCount = 2
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.Tlp_Totals.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_Totals.Controls.Add(Me.Txt_FreightAmount, 1, 9)
        Me.Tlp_Totals.Controls.Add(Me.Cmb_FreightAddLess, 1, 8)
        Me.Tlp_Totals.Controls.Add(Me.Label18, 0, 8)
        Me.Tlp_Totals.Controls.Add(Me.Label17, 0, 9)
        Me.Tlp_Totals.Controls.Add(Me.Label19, 0, 10)
        Me.Tlp_Totals.Controls.Add(Me.Txt_NetWt_Mnd, 1, 4)
        Me.Tlp_Totals.Controls.Add(Me.Label21, 0, 4)
        Me.Tlp_Totals.Controls.Add(Me.Txt_BardanaWt, 1, 2)
        Me.Tlp_Totals.Controls.Add(Me.Txt_GrossWt, 1, 1)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Bags, 1, 0)
        Me.Tlp_Totals.Controls.Add(Me.Label10, 0, 2)
        Me.Tlp_Totals.Controls.Add(Me.Label11, 0, 1)
        Me.Tlp_Totals.Controls.Add(Me.Label15, 0, 0)
        Me.Tlp_Totals.Controls.Add(Me.Label9, 0, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_NetWt, 1, 3)
        Me.Tlp_Totals.Controls.Add(Me.Txt_NetAmountItem, 1, 5)
        Me.Tlp_Totals.Controls.Add(Me.Label8, 0, 5)
        Me.Tlp_Totals.Controls.Add(Me.Label16, 0, 6)
        Me.Tlp_Totals.Controls.Add(Me.Txt_NetAmountExtra, 1, 6)
        Me.Tlp_Totals.Controls.Add(Me.Txt_NetAmount, 1, 10)
        Me.Tlp_Totals.Controls.Add(Me.Label12, 0, 7)
        Me.Tlp_Totals.Controls.Add(Me.Txt_Brokery, 1, 7)
        Me.Tlp_Totals.Location = New System.Drawing.Point(790, 208)
        Me.Tlp_Totals.Name = "Tlp_Totals"
        Me.Tlp_Totals.RowCount = 11
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Totals.Size = New System.Drawing.Size(360, 352)
        Me.Tlp_Totals.TabIndex = 3
        '
        'Txt_FreightAmount
        '
        Me.Txt_FreightAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_FreightAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightAmount.Location = New System.Drawing.Point(253, 291)
        Me.Txt_FreightAmount.Name = "Txt_FreightAmount"
        Me.Txt_FreightAmount.Size = New System.Drawing.Size(104, 27)
        Me.Txt_FreightAmount.TabIndex = 2
        Me.Txt_FreightAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cmb_FreightAddLess
        '
        Me.Cmb_FreightAddLess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmb_FreightAddLess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FreightAddLess.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FreightAddLess.FormattingEnabled = True
        Me.Cmb_FreightAddLess.Items.AddRange(New Object() {"Add freight", "Less freight"})
        Me.Cmb_FreightAddLess.Location = New System.Drawing.Point(253, 259)
        Me.Cmb_FreightAddLess.Name = "Cmb_FreightAddLess"
        Me.Cmb_FreightAddLess.Size = New System.Drawing.Size(104, 28)
        Me.Cmb_FreightAddLess.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Yellow
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(3, 256)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(244, 32)
        Me.Label18.TabIndex = 13016
        Me.Label18.Text = "Freight Add / Less"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Yellow
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(3, 288)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(244, 32)
        Me.Label17.TabIndex = 13016
        Me.Label17.Text = "Freight Amount"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(3, 320)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(244, 32)
        Me.Label19.TabIndex = 13024
        Me.Label19.Text = "Total Amount"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NetWt_Mnd
        '
        Me.Txt_NetWt_Mnd.AutoSize = True
        Me.Txt_NetWt_Mnd.BackColor = System.Drawing.Color.MediumBlue
        Me.Txt_NetWt_Mnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_NetWt_Mnd.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_NetWt_Mnd.ForeColor = System.Drawing.Color.White
        Me.Txt_NetWt_Mnd.Location = New System.Drawing.Point(253, 128)
        Me.Txt_NetWt_Mnd.Name = "Txt_NetWt_Mnd"
        Me.Txt_NetWt_Mnd.Size = New System.Drawing.Size(104, 32)
        Me.Txt_NetWt_Mnd.TabIndex = 5010
        Me.Txt_NetWt_Mnd.Text = "0.00"
        Me.Txt_NetWt_Mnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.MediumBlue
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(3, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(244, 32)
        Me.Label21.TabIndex = 13015
        Me.Label21.Text = "Net Weight (Mnd.)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_BardanaWt
        '
        Me.Txt_BardanaWt.AutoSize = True
        Me.Txt_BardanaWt.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_BardanaWt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_BardanaWt.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_BardanaWt.ForeColor = System.Drawing.Color.White
        Me.Txt_BardanaWt.Location = New System.Drawing.Point(253, 64)
        Me.Txt_BardanaWt.Name = "Txt_BardanaWt"
        Me.Txt_BardanaWt.Size = New System.Drawing.Size(104, 32)
        Me.Txt_BardanaWt.TabIndex = 5009
        Me.Txt_BardanaWt.Text = "0.00"
        Me.Txt_BardanaWt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_GrossWt
        '
        Me.Txt_GrossWt.AutoSize = True
        Me.Txt_GrossWt.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_GrossWt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_GrossWt.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_GrossWt.ForeColor = System.Drawing.Color.White
        Me.Txt_GrossWt.Location = New System.Drawing.Point(253, 32)
        Me.Txt_GrossWt.Name = "Txt_GrossWt"
        Me.Txt_GrossWt.Size = New System.Drawing.Size(104, 32)
        Me.Txt_GrossWt.TabIndex = 5008
        Me.Txt_GrossWt.Text = "0.00"
        Me.Txt_GrossWt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Bags
        '
        Me.Txt_Bags.AutoSize = True
        Me.Txt_Bags.BackColor = System.Drawing.Color.LightCyan
        Me.Txt_Bags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Bags.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_Bags.ForeColor = System.Drawing.Color.Black
        Me.Txt_Bags.Location = New System.Drawing.Point(253, 0)
        Me.Txt_Bags.Name = "Txt_Bags"
        Me.Txt_Bags.Size = New System.Drawing.Size(104, 32)
        Me.Txt_Bags.TabIndex = 5007
        Me.Txt_Bags.Text = "0.00"
        Me.Txt_Bags.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.DodgerBlue
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(3, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(244, 32)
        Me.Label10.TabIndex = 13014
        Me.Label10.Text = "Bardana Weight (Kg.)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.DodgerBlue
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(3, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(244, 32)
        Me.Label11.TabIndex = 13014
        Me.Label11.Text = "Gross Weight (Kg.)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.LightCyan
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(244, 32)
        Me.Label15.TabIndex = 1001
        Me.Label15.Text = "Total No. of Bags"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.MediumBlue
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(3, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(244, 32)
        Me.Label9.TabIndex = 13016
        Me.Label9.Text = "Net Weight (Kg.)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NetWt
        '
        Me.Txt_NetWt.AutoSize = True
        Me.Txt_NetWt.BackColor = System.Drawing.Color.MediumBlue
        Me.Txt_NetWt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_NetWt.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_NetWt.ForeColor = System.Drawing.Color.White
        Me.Txt_NetWt.Location = New System.Drawing.Point(253, 96)
        Me.Txt_NetWt.Name = "Txt_NetWt"
        Me.Txt_NetWt.Size = New System.Drawing.Size(104, 32)
        Me.Txt_NetWt.TabIndex = 13017
        Me.Txt_NetWt.Text = "0.00"
        Me.Txt_NetWt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_NetAmountItem
        '
        Me.Txt_NetAmountItem.AutoSize = True
        Me.Txt_NetAmountItem.BackColor = System.Drawing.Color.DarkBlue
        Me.Txt_NetAmountItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_NetAmountItem.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_NetAmountItem.ForeColor = System.Drawing.Color.White
        Me.Txt_NetAmountItem.Location = New System.Drawing.Point(253, 160)
        Me.Txt_NetAmountItem.Name = "Txt_NetAmountItem"
        Me.Txt_NetAmountItem.Size = New System.Drawing.Size(104, 32)
        Me.Txt_NetAmountItem.TabIndex = 13019
        Me.Txt_NetAmountItem.Text = "0.00"
        Me.Txt_NetAmountItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.DarkBlue
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(244, 32)
        Me.Label8.TabIndex = 13020
        Me.Label8.Text = "Items Amount"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.DarkBlue
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(3, 192)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(244, 32)
        Me.Label16.TabIndex = 13021
        Me.Label16.Text = "Add: Extra Services Amount"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_NetAmountExtra
        '
        Me.Txt_NetAmountExtra.AutoSize = True
        Me.Txt_NetAmountExtra.BackColor = System.Drawing.Color.DarkBlue
        Me.Txt_NetAmountExtra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_NetAmountExtra.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_NetAmountExtra.ForeColor = System.Drawing.Color.White
        Me.Txt_NetAmountExtra.Location = New System.Drawing.Point(253, 192)
        Me.Txt_NetAmountExtra.Name = "Txt_NetAmountExtra"
        Me.Txt_NetAmountExtra.Size = New System.Drawing.Size(104, 32)
        Me.Txt_NetAmountExtra.TabIndex = 13022
        Me.Txt_NetAmountExtra.Text = "0.00"
        Me.Txt_NetAmountExtra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_NetAmount
        '
        Me.Txt_NetAmount.AutoSize = True
        Me.Txt_NetAmount.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.Txt_NetAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_NetAmount.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_NetAmount.ForeColor = System.Drawing.Color.White
        Me.Txt_NetAmount.Location = New System.Drawing.Point(253, 320)
        Me.Txt_NetAmount.Name = "Txt_NetAmount"
        Me.Txt_NetAmount.Size = New System.Drawing.Size(104, 32)
        Me.Txt_NetAmount.TabIndex = 13023
        Me.Txt_NetAmount.Text = "0.00"
        Me.Txt_NetAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Orange
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(3, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(244, 32)
        Me.Label12.TabIndex = 13022
        Me.Label12.Text = "Less: Brokery Amount"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Brokery
        '
        Me.Txt_Brokery.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_Brokery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Brokery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Brokery.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_Brokery.Location = New System.Drawing.Point(253, 227)
        Me.Txt_Brokery.Name = "Txt_Brokery"
        Me.Txt_Brokery.ShortcutsEnabled = False
        Me.Txt_Brokery.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Brokery.TabIndex = 0
        Me.Txt_Brokery.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Flp_Detail
        '
        Me.Flp_Detail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_Detail.Controls.Add(Me.Panel_Items)
        Me.Flp_Detail.Controls.Add(Me.Panel_Extra)
        Me.Flp_Detail.Controls.Add(Me.Panel_Pics)
        Me.Flp_Detail.Location = New System.Drawing.Point(6, 108)
        Me.Flp_Detail.Name = "Flp_Detail"
        Me.Flp_Detail.Size = New System.Drawing.Size(1147, 452)
        Me.Flp_Detail.TabIndex = 1
        '
        'Panel_Items
        '
        Me.Panel_Items.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Items.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Items.Controls.Add(Me.Lbl_HeadingItems)
        Me.Panel_Items.Controls.Add(Me.Tb_AddDeleteEdit_Items)
        Me.Panel_Items.Controls.Add(Me.Grd_Items)
        Me.Panel_Items.Location = New System.Drawing.Point(3, 3)
        Me.Panel_Items.Name = "Panel_Items"
        Me.Panel_Items.Size = New System.Drawing.Size(1000, 182)
        Me.Panel_Items.TabIndex = 5008
        '
        'Lbl_HeadingItems
        '
        Me.Lbl_HeadingItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingItems.BackColor = System.Drawing.Color.Gold
        Me.Lbl_HeadingItems.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingItems.ForeColor = System.Drawing.Color.Black
        Me.Lbl_HeadingItems.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingItems.Name = "Lbl_HeadingItems"
        Me.Lbl_HeadingItems.Size = New System.Drawing.Size(1000, 24)
        Me.Lbl_HeadingItems.TabIndex = 1002
        Me.Lbl_HeadingItems.Text = "I T E M S"
        Me.Lbl_HeadingItems.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_Items
        '
        Me.Tb_AddDeleteEdit_Items.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_Items.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_Items.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_Items, Me.Tb_Delete_Items, Me.Tb_Edit_Items})
        Me.Tb_AddDeleteEdit_Items.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_Items.Name = "Tb_AddDeleteEdit_Items"
        Me.Tb_AddDeleteEdit_Items.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_Items.TabIndex = 0
        Me.Tb_AddDeleteEdit_Items.Text = "ToolStrip1"
        '
        'Tb_Add_Items
        '
        Me.Tb_Add_Items.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_Items.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_Items.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_Items.Image = CType(resources.GetObject("Tb_Add_Items.Image"), System.Drawing.Image)
        Me.Tb_Add_Items.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_Items.Name = "Tb_Add_Items"
        Me.Tb_Add_Items.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_Items.Text = "&Add"
        '
        'Tb_Delete_Items
        '
        Me.Tb_Delete_Items.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_Items.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_Items.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_Items.Image = CType(resources.GetObject("Tb_Delete_Items.Image"), System.Drawing.Image)
        Me.Tb_Delete_Items.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_Items.Name = "Tb_Delete_Items"
        Me.Tb_Delete_Items.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_Items.Text = "&Delete"
        '
        'Tb_Edit_Items
        '
        Me.Tb_Edit_Items.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_Items.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_Items.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_Items.Image = CType(resources.GetObject("Tb_Edit_Items.Image"), System.Drawing.Image)
        Me.Tb_Edit_Items.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_Items.Name = "Tb_Edit_Items"
        Me.Tb_Edit_Items.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_Items.Text = "&Edit"
        '
        'Grd_Items
        '
        Me.Grd_Items.AllowUserToAddRows = False
        Me.Grd_Items.AllowUserToDeleteRows = False
        Me.Grd_Items.AllowUserToResizeColumns = False
        Me.Grd_Items.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Items.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Items.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Items.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_Items.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Items.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Items.GridColor = System.Drawing.Color.White
        Me.Grd_Items.Location = New System.Drawing.Point(3, 56)
        Me.Grd_Items.MultiSelect = False
        Me.Grd_Items.Name = "Grd_Items"
        Me.Grd_Items.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Items.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Items.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Items.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Items.ShowCellErrors = False
        Me.Grd_Items.ShowEditingIcon = False
        Me.Grd_Items.ShowRowErrors = False
        Me.Grd_Items.Size = New System.Drawing.Size(994, 120)
        Me.Grd_Items.TabIndex = 2
        Me.Grd_Items.TabStop = False
        '
        'Panel_Extra
        '
        Me.Panel_Extra.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Extra.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Extra.Controls.Add(Me.Lbl_HeadingExtra)
        Me.Panel_Extra.Controls.Add(Me.Tb_AddDeleteEdit_Extra)
        Me.Panel_Extra.Controls.Add(Me.Grd_Extra)
        Me.Panel_Extra.Location = New System.Drawing.Point(3, 191)
        Me.Panel_Extra.Name = "Panel_Extra"
        Me.Panel_Extra.Size = New System.Drawing.Size(383, 181)
        Me.Panel_Extra.TabIndex = 2
        '
        'Lbl_HeadingExtra
        '
        Me.Lbl_HeadingExtra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingExtra.BackColor = System.Drawing.Color.Gold
        Me.Lbl_HeadingExtra.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingExtra.ForeColor = System.Drawing.Color.Black
        Me.Lbl_HeadingExtra.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingExtra.Name = "Lbl_HeadingExtra"
        Me.Lbl_HeadingExtra.Size = New System.Drawing.Size(383, 24)
        Me.Lbl_HeadingExtra.TabIndex = 1002
        Me.Lbl_HeadingExtra.Text = "Extra Services"
        Me.Lbl_HeadingExtra.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_Extra
        '
        Me.Tb_AddDeleteEdit_Extra.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_Extra.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_Extra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_Extra, Me.Tb_Delete_Extra, Me.Tb_Edit_Extra})
        Me.Tb_AddDeleteEdit_Extra.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_Extra.Name = "Tb_AddDeleteEdit_Extra"
        Me.Tb_AddDeleteEdit_Extra.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_Extra.TabIndex = 0
        Me.Tb_AddDeleteEdit_Extra.Text = "ToolStrip1"
        '
        'Tb_Add_Extra
        '
        Me.Tb_Add_Extra.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_Extra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_Extra.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_Extra.Image = CType(resources.GetObject("Tb_Add_Extra.Image"), System.Drawing.Image)
        Me.Tb_Add_Extra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_Extra.Name = "Tb_Add_Extra"
        Me.Tb_Add_Extra.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_Extra.Text = "&Add"
        '
        'Tb_Delete_Extra
        '
        Me.Tb_Delete_Extra.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_Extra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_Extra.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_Extra.Image = CType(resources.GetObject("Tb_Delete_Extra.Image"), System.Drawing.Image)
        Me.Tb_Delete_Extra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_Extra.Name = "Tb_Delete_Extra"
        Me.Tb_Delete_Extra.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_Extra.Text = "&Delete"
        '
        'Tb_Edit_Extra
        '
        Me.Tb_Edit_Extra.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_Extra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_Extra.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_Extra.Image = CType(resources.GetObject("Tb_Edit_Extra.Image"), System.Drawing.Image)
        Me.Tb_Edit_Extra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_Extra.Name = "Tb_Edit_Extra"
        Me.Tb_Edit_Extra.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_Extra.Text = "&Edit"
        '
        'Grd_Extra
        '
        Me.Grd_Extra.AllowUserToAddRows = False
        Me.Grd_Extra.AllowUserToDeleteRows = False
        Me.Grd_Extra.AllowUserToResizeColumns = False
        Me.Grd_Extra.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Extra.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Extra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Extra.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.Grd_Extra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Extra.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Extra.GridColor = System.Drawing.Color.White
        Me.Grd_Extra.Location = New System.Drawing.Point(3, 58)
        Me.Grd_Extra.MultiSelect = False
        Me.Grd_Extra.Name = "Grd_Extra"
        Me.Grd_Extra.ReadOnly = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Extra.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Extra.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.Grd_Extra.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Extra.ShowCellErrors = False
        Me.Grd_Extra.ShowEditingIcon = False
        Me.Grd_Extra.ShowRowErrors = False
        Me.Grd_Extra.Size = New System.Drawing.Size(377, 119)
        Me.Grd_Extra.TabIndex = 2
        Me.Grd_Extra.TabStop = False
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(392, 191)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(460, 158)
        Me.Panel_Pics.TabIndex = 5005
        '
        'Tb_Pics
        '
        Me.Tb_Pics.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Pics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Pics.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Pics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_PicsAdd, Me.Tb_PicsDelete, Me.Tb_PicsDownload})
        Me.Tb_Pics.Location = New System.Drawing.Point(310, 4)
        Me.Tb_Pics.Name = "Tb_Pics"
        Me.Tb_Pics.Size = New System.Drawing.Size(149, 25)
        Me.Tb_Pics.TabIndex = 5007
        Me.Tb_Pics.Text = "ToolStrip3"
        '
        'Tb_PicsAdd
        '
        Me.Tb_PicsAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsAdd.Image = CType(resources.GetObject("Tb_PicsAdd.Image"), System.Drawing.Image)
        Me.Tb_PicsAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsAdd.Name = "Tb_PicsAdd"
        Me.Tb_PicsAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_PicsAdd.Text = "Add"
        '
        'Tb_PicsDelete
        '
        Me.Tb_PicsDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsDelete.Image = CType(resources.GetObject("Tb_PicsDelete.Image"), System.Drawing.Image)
        Me.Tb_PicsDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsDelete.Name = "Tb_PicsDelete"
        Me.Tb_PicsDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_PicsDelete.Text = "Delete"
        '
        'Tb_PicsDownload
        '
        Me.Tb_PicsDownload.BackColor = System.Drawing.Color.DimGray
        Me.Tb_PicsDownload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PicsDownload.ForeColor = System.Drawing.Color.White
        Me.Tb_PicsDownload.Image = CType(resources.GetObject("Tb_PicsDownload.Image"), System.Drawing.Image)
        Me.Tb_PicsDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PicsDownload.Name = "Tb_PicsDownload"
        Me.Tb_PicsDownload.Size = New System.Drawing.Size(67, 22)
        Me.Tb_PicsDownload.Text = "Download"
        '
        'Grd_Pics
        '
        Me.Grd_Pics.AllowUserToAddRows = False
        Me.Grd_Pics.AllowUserToDeleteRows = False
        Me.Grd_Pics.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Pics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Pics.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Pics.Location = New System.Drawing.Point(3, 32)
        Me.Grd_Pics.MultiSelect = False
        Me.Grd_Pics.Name = "Grd_Pics"
        Me.Grd_Pics.ReadOnly = True
        Me.Grd_Pics.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Pics.Size = New System.Drawing.Size(452, 121)
        Me.Grd_Pics.TabIndex = 5006
        '
        'Lbl_Pics
        '
        Me.Lbl_Pics.BackColor = System.Drawing.Color.Gold
        Me.Lbl_Pics.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Pics.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Pics.Location = New System.Drawing.Point(4, 5)
        Me.Lbl_Pics.Name = "Lbl_Pics"
        Me.Lbl_Pics.Size = New System.Drawing.Size(453, 24)
        Me.Lbl_Pics.TabIndex = 5008
        Me.Lbl_Pics.Text = "Attachments"
        Me.Lbl_Pics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Customer, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Label7, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Dt_Main, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Location = New System.Drawing.Point(6, 6)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 3
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(460, 96)
        Me.Tlp_1.TabIndex = 0
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(173, 68)
        Me.SlcMultiCombo_Customer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Customer.TabIndex = 5006
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 32)
        Me.Label7.TabIndex = 13014
        Me.Label7.Text = "For Customer"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_Main
        '
        Me.Dt_Main.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_Main.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Main.Location = New System.Drawing.Point(173, 35)
        Me.Dt_Main.Name = "Dt_Main"
        Me.Dt_Main.Size = New System.Drawing.Size(177, 27)
        Me.Dt_Main.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Lavender
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(3, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 32)
        Me.Label3.TabIndex = 13014
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_DisplayId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.White
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(164, 32)
        Me.Lbl_DisplayId.TabIndex = 1001
        Me.Lbl_DisplayId.Text = "Id"
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(173, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(88, 27)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.BackColor = System.Drawing.Color.White
        Me.Tab_mainStatus.Controls.Add(Me.Lbl_PartyNameAddressStatus)
        Me.Tab_mainStatus.Controls.Add(Me.Panel2)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1156, 566)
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
        Me.Lbl_PartyNameAddressStatus.Size = New System.Drawing.Size(600, 20)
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
        Me.Panel2.Size = New System.Drawing.Size(1258, 391)
        Me.Panel2.TabIndex = 0
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(897, 4)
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
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(217, 10)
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
        Me.Cmd_ShowPartyHistory.Location = New System.Drawing.Point(928, 4)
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
        Me.Grd_PartyHistory.Size = New System.Drawing.Size(976, 322)
        Me.Grd_PartyHistory.TabIndex = 204
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.Dt_To)
        Me.Tab_mainList.Controls.Add(Me.Dt_From)
        Me.Tab_mainList.Controls.Add(Me.Label1)
        Me.Tab_mainList.Controls.Add(Me.Label2)
        Me.Tab_mainList.Controls.Add(Me.SlcMultiCombo_PartyFind)
        Me.Tab_mainList.Controls.Add(Me.Cmd_ShowResults)
        Me.Tab_mainList.Controls.Add(Me.Label5)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdTo)
        Me.Tab_mainList.Controls.Add(Me.Label13)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdFrom)
        Me.Tab_mainList.Controls.Add(Me.Label14)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1156, 566)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(265, 59)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 25)
        Me.Dt_To.TabIndex = 4
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(92, 59)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(121, 25)
        Me.Dt_From.TabIndex = 3
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(219, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 20)
        Me.Label1.TabIndex = 230
        Me.Label1.Text = "To #"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(22, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "From #"
        '
        'SlcMultiCombo_PartyFind
        '
        Me.SlcMultiCombo_PartyFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_PartyFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_PartyFind.Location = New System.Drawing.Point(444, 23)
        Me.SlcMultiCombo_PartyFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_PartyFind.MyId = ""
        Me.SlcMultiCombo_PartyFind.MyText = ""
        Me.SlcMultiCombo_PartyFind.Name = "SlcMultiCombo_PartyFind"
        Me.SlcMultiCombo_PartyFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_PartyFind.TabIndex = 5
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(859, 16)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 6
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(378, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 20)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "Name"
        '
        'Txt_IdTo
        '
        Me.Txt_IdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdTo.Location = New System.Drawing.Point(265, 19)
        Me.Txt_IdTo.Name = "Txt_IdTo"
        Me.Txt_IdTo.ShortcutsEnabled = False
        Me.Txt_IdTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdTo.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(219, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "To #"
        '
        'Txt_IdFrom
        '
        Me.Txt_IdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdFrom.Location = New System.Drawing.Point(92, 19)
        Me.Txt_IdFrom.Name = "Txt_IdFrom"
        Me.Txt_IdFrom.ShortcutsEnabled = False
        Me.Txt_IdFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdFrom.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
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
        Me.Grd_Results.Location = New System.Drawing.Point(4, 95)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1146, 465)
        Me.Grd_Results.TabIndex = 7
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1156, 566)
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
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1150, 560)
        Me.Grd_Setup.TabIndex = 3
        '
        'Txt_Id
        '
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(913, 97)
        Me.Txt_Id.MaxLength = 249
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(88, 27)
        Me.Txt_Id.TabIndex = 5006
        Me.Txt_Id.TabStop = False
        Me.Txt_Id.Visible = False
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 743)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1181, 37)
        Me.Tb_Navigation.TabIndex = 13071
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
        Me.Tb_Refresh.Text = "Refresh"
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
        'Frm_SaleRice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1181, 780)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Txt_Id)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_SaleRice"
        Me.Text = "Frm_AssetDefinitions"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.Tlp_Totals.ResumeLayout(False)
        Me.Tlp_Totals.PerformLayout()
        Me.Flp_Detail.ResumeLayout(False)
        Me.Panel_Items.ResumeLayout(False)
        Me.Panel_Items.PerformLayout()
        Me.Tb_AddDeleteEdit_Items.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_Items.PerformLayout()
        CType(Me.Grd_Items, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Extra.ResumeLayout(False)
        Me.Panel_Extra.PerformLayout()
        Me.Tb_AddDeleteEdit_Extra.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_Extra.PerformLayout()
        CType(Me.Grd_Extra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Pics.ResumeLayout(False)
        Me.Panel_Pics.PerformLayout()
        Me.Tb_Pics.ResumeLayout(False)
        Me.Tb_Pics.PerformLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Tab_mainStatus.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
