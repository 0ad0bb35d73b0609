Partial Class Frm_RepairOrder
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_RepairOrder))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Panel_RepairSourcing = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_RepairSourcingTotal = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Lbl_HeadingRepairSourcing = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_RepairSourcing = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_RepairSourcing = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_RepairSourcing = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_RepairSourcing = New System.Windows.Forms.ToolStripButton()
        Me.Grd_RepairSourcing = New System.Windows.Forms.DataGridView()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Balance = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Txt_PaidAdvance = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_RepairingEstimate = New System.Windows.Forms.TextBox()
        Me.Lbl_RepairingEstimate = New System.Windows.Forms.Label()
        Me.Dt_Dated = New System.Windows.Forms.DateTimePicker()
        Me.Txt_RO_No = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_SelectCustomer = New slcMultiCombo.slcMultiCombo()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_CustName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_CustCell = New System.Windows.Forms.TextBox()
        Me.Dt_RO = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Txt_RefNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lbl_Folio = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Txt_PaidFinal = New System.Windows.Forms.TextBox()
        Me.Tlp_2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Camera = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Txt_Hdd = New System.Windows.Forms.TextBox()
        Me.Txt_Ram = New System.Windows.Forms.TextBox()
        Me.Txt_Processor = New System.Windows.Forms.TextBox()
        Me.Txt_Dvd = New System.Windows.Forms.TextBox()
        Me.Txt_Casing = New System.Windows.Forms.TextBox()
        Me.Txt_Battery = New System.Windows.Forms.TextBox()
        Me.Lbl_Ref = New System.Windows.Forms.Label()
        Me.Txt_Damage = New System.Windows.Forms.TextBox()
        Me.Lbl_Co = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Txt_Problem = New System.Windows.Forms.TextBox()
        Me.Txt_Wifi = New System.Windows.Forms.TextBox()
        Me.Txt_LcdRepairing = New System.Windows.Forms.TextBox()
        Me.Txt_Charger = New System.Windows.Forms.TextBox()
        Me.Txt_LaptopBag = New System.Windows.Forms.TextBox()
        Me.Txt_ProductName = New System.Windows.Forms.TextBox()
        Me.Txt_Scratches = New System.Windows.Forms.TextBox()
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
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tb_Main.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.Panel_RepairSourcing.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tb_AddDeleteEdit_RepairSourcing.SuspendLayout()
        CType(Me.Grd_RepairSourcing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_1.SuspendLayout()
        Me.Tlp_2.SuspendLayout()
        Me.Tab_mainStatus.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Grd_PartyHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainList.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Navigation.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        'Tb_Main
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1181, -1)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(110, 37)
        Me.Tb_Main.TabIndex = 13063
        Me.Tb_Main.Text = "ToolStrip1"
        'ToolStripTxt_Itembarcode
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 33)
        'tb_Close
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
        'Cmd_ShowMenu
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
        'Lbl_FormCaption
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1292, 34)
        Me.Lbl_FormCaption.TabIndex = 13067
        Me.Lbl_FormCaption.Text = "Repair Order"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(434, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 13066
        Me.Label6.Text = "Company"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(20, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 13065
        Me.Label4.Text = "Fiscal Year"
        'Cmb_Company
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(520, 47)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 13064
        'Cmb_FiscalYear
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(105, 47)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_FiscalYear.TabIndex = 13062
        'ToolStrip1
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
        'Tb_Add
        Me.Tb_Add.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Add.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add.ForeColor = System.Drawing.Color.White
        Me.Tb_Add.Image = CType(resources.GetObject("Tb_Add.Image"), System.Drawing.Image)
        Me.Tb_Add.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add.Name = "Tb_Add"
        Me.Tb_Add.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Add.Size = New System.Drawing.Size(49, 32)
        Me.Tb_Add.Text = "&Add"
        'Tb_Delete
        Me.Tb_Delete.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete.ForeColor = System.Drawing.Color.White
        Me.Tb_Delete.Image = CType(resources.GetObject("Tb_Delete.Image"), System.Drawing.Image)
        Me.Tb_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete.Name = "Tb_Delete"
        Me.Tb_Delete.Size = New System.Drawing.Size(57, 32)
        Me.Tb_Delete.Text = "&Delete"
        'Tb_Edit
        Me.Tb_Edit.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit.Image = CType(resources.GetObject("Tb_Edit.Image"), System.Drawing.Image)
        Me.Tb_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit.Name = "Tb_Edit"
        Me.Tb_Edit.Size = New System.Drawing.Size(39, 32)
        Me.Tb_Edit.Text = "&Edit"
        'Tb_Revert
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
        'Tb_Save
        Me.Tb_Save.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Save.ForeColor = System.Drawing.Color.White
        Me.Tb_Save.Image = CType(resources.GetObject("Tb_Save.Image"), System.Drawing.Image)
        Me.Tb_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Save.Name = "Tb_Save"
        Me.Tb_Save.Size = New System.Drawing.Size(44, 32)
        Me.Tb_Save.Text = "&Save"
        Me.Tb_Save.Visible = False
        'Tb_find
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Image = CType(resources.GetObject("Tb_find.Image"), System.Drawing.Image)
        Me.Tb_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_find.Text = "F&ind"
        'Tb_Print
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "&Print"
        'ToolStripTextBox1
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(0, 35)
        'Tab_Main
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
        Me.Tab_Main.Size = New System.Drawing.Size(1275, 579)
        Me.Tab_Main.TabIndex = 13070
        'Tab_mainEntry
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.Panel_RepairSourcing)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_1)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_2)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1267, 541)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        'Panel_RepairSourcing
        Me.Panel_RepairSourcing.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_RepairSourcing.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_RepairSourcing.Controls.Add(Me.Lbl_HeadingRepairSourcing)
        Me.Panel_RepairSourcing.Controls.Add(Me.Tb_AddDeleteEdit_RepairSourcing)
        Me.Panel_RepairSourcing.Controls.Add(Me.Grd_RepairSourcing)
        Me.Panel_RepairSourcing.Location = New System.Drawing.Point(3, 399)
        Me.Panel_RepairSourcing.Name = "Panel_RepairSourcing"
        Me.Panel_RepairSourcing.Size = New System.Drawing.Size(423, 223)
        Me.Panel_RepairSourcing.TabIndex = 5008
        'TableLayoutPanel1
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_RepairSourcingTotal, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(235, 186)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(185, 32)
        Me.TableLayoutPanel1.TabIndex = 5009
        'Txt_RepairSourcingTotal
        Me.Txt_RepairSourcingTotal.AutoSize = True
        Me.Txt_RepairSourcingTotal.BackColor = System.Drawing.Color.RoyalBlue
        Me.Txt_RepairSourcingTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_RepairSourcingTotal.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_RepairSourcingTotal.ForeColor = System.Drawing.Color.White
        Me.Txt_RepairSourcingTotal.Location = New System.Drawing.Point(78, 0)
        Me.Txt_RepairSourcingTotal.Name = "Txt_RepairSourcingTotal"
        Me.Txt_RepairSourcingTotal.Size = New System.Drawing.Size(104, 32)
        Me.Txt_RepairSourcingTotal.TabIndex = 5007
        Me.Txt_RepairSourcingTotal.Text = "0.00"
        Me.Txt_RepairSourcingTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(69, 32)
        Me.Label27.TabIndex = 1001
        Me.Label27.Text = "T O T A L"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_HeadingRepairSourcing
        Me.Lbl_HeadingRepairSourcing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingRepairSourcing.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_HeadingRepairSourcing.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingRepairSourcing.ForeColor = System.Drawing.Color.White
        Me.Lbl_HeadingRepairSourcing.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingRepairSourcing.Name = "Lbl_HeadingRepairSourcing"
        Me.Lbl_HeadingRepairSourcing.Size = New System.Drawing.Size(423, 24)
        Me.Lbl_HeadingRepairSourcing.TabIndex = 1002
        Me.Lbl_HeadingRepairSourcing.Text = "Repair Sourcing Details"
        Me.Lbl_HeadingRepairSourcing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Tb_AddDeleteEdit_RepairSourcing
        Me.Tb_AddDeleteEdit_RepairSourcing.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_RepairSourcing.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_RepairSourcing.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_RepairSourcing, Me.Tb_Delete_RepairSourcing, Me.Tb_Edit_RepairSourcing})
        Me.Tb_AddDeleteEdit_RepairSourcing.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_RepairSourcing.Name = "Tb_AddDeleteEdit_RepairSourcing"
        Me.Tb_AddDeleteEdit_RepairSourcing.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_RepairSourcing.TabIndex = 0
        Me.Tb_AddDeleteEdit_RepairSourcing.Text = "ToolStrip1"
        'Tb_Add_RepairSourcing
        Me.Tb_Add_RepairSourcing.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_RepairSourcing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_RepairSourcing.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_RepairSourcing.Image = CType(resources.GetObject("Tb_Add_RepairSourcing.Image"), System.Drawing.Image)
        Me.Tb_Add_RepairSourcing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_RepairSourcing.Name = "Tb_Add_RepairSourcing"
        Me.Tb_Add_RepairSourcing.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_RepairSourcing.Text = "&Add"
        'Tb_Delete_RepairSourcing
        Me.Tb_Delete_RepairSourcing.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_RepairSourcing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_RepairSourcing.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_RepairSourcing.Image = CType(resources.GetObject("Tb_Delete_RepairSourcing.Image"), System.Drawing.Image)
        Me.Tb_Delete_RepairSourcing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_RepairSourcing.Name = "Tb_Delete_RepairSourcing"
        Me.Tb_Delete_RepairSourcing.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_RepairSourcing.Text = "&Delete"
        'Tb_Edit_RepairSourcing
        Me.Tb_Edit_RepairSourcing.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_RepairSourcing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_RepairSourcing.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_RepairSourcing.Image = CType(resources.GetObject("Tb_Edit_RepairSourcing.Image"), System.Drawing.Image)
        Me.Tb_Edit_RepairSourcing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_RepairSourcing.Name = "Tb_Edit_RepairSourcing"
        Me.Tb_Edit_RepairSourcing.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_RepairSourcing.Text = "&Edit"
        'Grd_RepairSourcing
        Me.Grd_RepairSourcing.AllowUserToAddRows = False
        Me.Grd_RepairSourcing.AllowUserToDeleteRows = False
        Me.Grd_RepairSourcing.AllowUserToResizeColumns = False
        Me.Grd_RepairSourcing.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_RepairSourcing.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_RepairSourcing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RepairSourcing.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grd_RepairSourcing.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_RepairSourcing.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_RepairSourcing.GridColor = System.Drawing.Color.White
        Me.Grd_RepairSourcing.Location = New System.Drawing.Point(3, 56)
        Me.Grd_RepairSourcing.MultiSelect = False
        Me.Grd_RepairSourcing.Name = "Grd_RepairSourcing"
        Me.Grd_RepairSourcing.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_RepairSourcing.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_RepairSourcing.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_RepairSourcing.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_RepairSourcing.ShowCellErrors = False
        Me.Grd_RepairSourcing.ShowEditingIcon = False
        Me.Grd_RepairSourcing.ShowRowErrors = False
        Me.Grd_RepairSourcing.Size = New System.Drawing.Size(417, 124)
        Me.Grd_RepairSourcing.TabIndex = 2
        Me.Grd_RepairSourcing.TabStop = False
        'Tlp_1
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.Controls.Add(Me.Txt_Balance, 1, 11)
        Me.Tlp_1.Controls.Add(Me.Label18, 0, 11)
        Me.Tlp_1.Controls.Add(Me.Txt_PaidAdvance, 1, 9)
        Me.Tlp_1.Controls.Add(Me.Label16, 0, 9)
        Me.Tlp_1.Controls.Add(Me.Txt_RepairingEstimate, 1, 8)
        Me.Tlp_1.Controls.Add(Me.Lbl_RepairingEstimate, 0, 8)
        Me.Tlp_1.Controls.Add(Me.Dt_Dated, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_RO_No, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Label22, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Label8, 0, 1)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_SelectCustomer, 1, 5)
        Me.Tlp_1.Controls.Add(Me.Label12, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_CustName, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Label15, 0, 7)
        Me.Tlp_1.Controls.Add(Me.Txt_CustCell, 1, 7)
        Me.Tlp_1.Controls.Add(Me.Dt_RO, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Label3, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_RefNo, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Label7, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Lbl_Folio, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Label23, 0, 10)
        Me.Tlp_1.Controls.Add(Me.Txt_PaidFinal, 1, 10)
        Me.Tlp_1.Location = New System.Drawing.Point(0, 9)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 12
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(426, 384)
        Me.Tlp_1.TabIndex = 0
        'Txt_Balance
        Me.Txt_Balance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Balance.Location = New System.Drawing.Point(143, 355)
        Me.Txt_Balance.Name = "Txt_Balance"
        Me.Txt_Balance.Size = New System.Drawing.Size(129, 27)
        Me.Txt_Balance.TabIndex = 11
        Me.Txt_Balance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(3, 352)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 32)
        Me.Label18.TabIndex = 13019
        Me.Label18.Text = "Balance"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Txt_PaidAdvance
        Me.Txt_PaidAdvance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PaidAdvance.Location = New System.Drawing.Point(143, 291)
        Me.Txt_PaidAdvance.Name = "Txt_PaidAdvance"
        Me.Txt_PaidAdvance.Size = New System.Drawing.Size(129, 27)
        Me.Txt_PaidAdvance.TabIndex = 9
        Me.Txt_PaidAdvance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.OldLace
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 288)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(134, 32)
        Me.Label16.TabIndex = 13016
        Me.Label16.Text = "Advance Paid"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Txt_RepairingEstimate
        Me.Txt_RepairingEstimate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RepairingEstimate.Location = New System.Drawing.Point(143, 259)
        Me.Txt_RepairingEstimate.Name = "Txt_RepairingEstimate"
        Me.Txt_RepairingEstimate.Size = New System.Drawing.Size(129, 27)
        Me.Txt_RepairingEstimate.TabIndex = 8
        Me.Txt_RepairingEstimate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Lbl_RepairingEstimate
        Me.Lbl_RepairingEstimate.AutoSize = True
        Me.Lbl_RepairingEstimate.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Lbl_RepairingEstimate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_RepairingEstimate.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_RepairingEstimate.ForeColor = System.Drawing.Color.White
        Me.Lbl_RepairingEstimate.Location = New System.Drawing.Point(3, 256)
        Me.Lbl_RepairingEstimate.Name = "Lbl_RepairingEstimate"
        Me.Lbl_RepairingEstimate.Size = New System.Drawing.Size(134, 32)
        Me.Lbl_RepairingEstimate.TabIndex = 13018
        Me.Lbl_RepairingEstimate.Text = "Repair Estimate"
        Me.Lbl_RepairingEstimate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Dt_Dated
        Me.Dt_Dated.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Dated.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_Dated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Dated.Location = New System.Drawing.Point(143, 35)
        Me.Dt_Dated.Name = "Dt_Dated"
        Me.Dt_Dated.Size = New System.Drawing.Size(212, 27)
        Me.Dt_Dated.TabIndex = 1
        Me.Dt_Dated.TabStop = False
        'Txt_RO_No
        Me.Txt_RO_No.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RO_No.Location = New System.Drawing.Point(143, 67)
        Me.Txt_RO_No.Name = "Txt_RO_No"
        Me.Txt_RO_No.Size = New System.Drawing.Size(129, 27)
        Me.Txt_RO_No.TabIndex = 2
        Me.Txt_RO_No.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(3, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(134, 32)
        Me.Label22.TabIndex = 13016
        Me.Label22.Text = "R.O. No."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Lavender
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(3, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 32)
        Me.Label8.TabIndex = 13015
        Me.Label8.Text = "Billing Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'SlcMultiCombo_SelectCustomer
        Me.SlcMultiCombo_SelectCustomer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_SelectCustomer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_SelectCustomer.Location = New System.Drawing.Point(143, 164)
        Me.SlcMultiCombo_SelectCustomer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_SelectCustomer.MyId = CType("", Object)
        Me.SlcMultiCombo_SelectCustomer.MyText = CType("", Object)
        Me.SlcMultiCombo_SelectCustomer.Name = "SlcMultiCombo_SelectCustomer"
        Me.SlcMultiCombo_SelectCustomer.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_SelectCustomer.TabIndex = 5
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Lavender
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(3, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(134, 32)
        Me.Label12.TabIndex = 13018
        Me.Label12.Text = "Select Customer"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_CustName
        Me.Txt_CustName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustName.Location = New System.Drawing.Point(143, 195)
        Me.Txt_CustName.Name = "Txt_CustName"
        Me.Txt_CustName.Size = New System.Drawing.Size(275, 27)
        Me.Txt_CustName.TabIndex = 6
        Me.Txt_CustName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Lavender
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(3, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 32)
        Me.Label15.TabIndex = 13015
        Me.Label15.Text = "Customer Cell."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_CustCell
        Me.Txt_CustCell.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CustCell.Location = New System.Drawing.Point(143, 227)
        Me.Txt_CustCell.Name = "Txt_CustCell"
        Me.Txt_CustCell.Size = New System.Drawing.Size(275, 27)
        Me.Txt_CustCell.TabIndex = 7
        Me.Txt_CustCell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Dt_RO
        Me.Dt_RO.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_RO.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_RO.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_RO.Location = New System.Drawing.Point(143, 99)
        Me.Dt_RO.Name = "Dt_RO"
        Me.Dt_RO.Size = New System.Drawing.Size(212, 27)
        Me.Dt_RO.TabIndex = 3
        Me.Dt_RO.TabStop = False
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Lavender
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(3, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 32)
        Me.Label3.TabIndex = 13014
        Me.Label3.Text = "R.O. Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_DisplayId
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_DisplayId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.White
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(134, 32)
        Me.Lbl_DisplayId.TabIndex = 1001
        Me.Lbl_DisplayId.Text = "Id"
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Txt_DisplayId
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(143, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(88, 27)
        Me.Txt_DisplayId.TabIndex = 0
        Me.Txt_DisplayId.TabStop = False
        Me.Txt_DisplayId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_RefNo
        Me.Txt_RefNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RefNo.Location = New System.Drawing.Point(143, 131)
        Me.Txt_RefNo.Name = "Txt_RefNo"
        Me.Txt_RefNo.Size = New System.Drawing.Size(129, 27)
        Me.Txt_RefNo.TabIndex = 4
        Me.Txt_RefNo.TabStop = False
        Me.Txt_RefNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(3, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 32)
        Me.Label7.TabIndex = 13015
        Me.Label7.Text = "Ref"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Lbl_Folio
        Me.Lbl_Folio.AutoSize = True
        Me.Lbl_Folio.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_Folio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Folio.ForeColor = System.Drawing.Color.White
        Me.Lbl_Folio.Location = New System.Drawing.Point(3, 192)
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Size = New System.Drawing.Size(134, 32)
        Me.Lbl_Folio.TabIndex = 13013
        Me.Lbl_Folio.Text = "Customer Name"
        Me.Lbl_Folio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.OldLace
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(3, 320)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(134, 32)
        Me.Label23.TabIndex = 13017
        Me.Label23.Text = "Paid"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Txt_PaidFinal
        Me.Txt_PaidFinal.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PaidFinal.Location = New System.Drawing.Point(143, 323)
        Me.Txt_PaidFinal.Name = "Txt_PaidFinal"
        Me.Txt_PaidFinal.Size = New System.Drawing.Size(129, 27)
        Me.Txt_PaidFinal.TabIndex = 10
        Me.Txt_PaidFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Tlp_2
        Me.Tlp_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_2.BackColor = System.Drawing.Color.White
        Me.Tlp_2.ColumnCount = 4
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 114.0!))
        Me.Tlp_2.Controls.Add(Me.Txt_Camera, 3, 6)
        Me.Tlp_2.Controls.Add(Me.Label21, 2, 6)
        Me.Tlp_2.Controls.Add(Me.Label24, 0, 0)
        Me.Tlp_2.Controls.Add(Me.Label25, 0, 1)
        Me.Tlp_2.Controls.Add(Me.Label28, 0, 2)
        Me.Tlp_2.Controls.Add(Me.Label19, 0, 3)
        Me.Tlp_2.Controls.Add(Me.Label26, 0, 4)
        Me.Tlp_2.Controls.Add(Me.Label36, 0, 5)
        Me.Tlp_2.Controls.Add(Me.Label29, 0, 6)
        Me.Tlp_2.Controls.Add(Me.Label32, 0, 7)
        Me.Tlp_2.Controls.Add(Me.Label33, 2, 0)
        Me.Tlp_2.Controls.Add(Me.Txt_Hdd, 1, 3)
        Me.Tlp_2.Controls.Add(Me.Txt_Ram, 1, 2)
        Me.Tlp_2.Controls.Add(Me.Txt_Processor, 1, 1)
        Me.Tlp_2.Controls.Add(Me.Txt_Dvd, 1, 4)
        Me.Tlp_2.Controls.Add(Me.Txt_Casing, 1, 5)
        Me.Tlp_2.Controls.Add(Me.Txt_Battery, 1, 6)
        Me.Tlp_2.Controls.Add(Me.Lbl_Ref, 2, 1)
        Me.Tlp_2.Controls.Add(Me.Txt_Damage, 3, 0)
        Me.Tlp_2.Controls.Add(Me.Lbl_Co, 2, 2)
        Me.Tlp_2.Controls.Add(Me.Label10, 2, 3)
        Me.Tlp_2.Controls.Add(Me.Label17, 2, 4)
        Me.Tlp_2.Controls.Add(Me.Label20, 2, 5)
        Me.Tlp_2.Controls.Add(Me.Txt_Problem, 3, 1)
        Me.Tlp_2.Controls.Add(Me.Txt_Wifi, 3, 2)
        Me.Tlp_2.Controls.Add(Me.Txt_LcdRepairing, 3, 3)
        Me.Tlp_2.Controls.Add(Me.Txt_Charger, 3, 4)
        Me.Tlp_2.Controls.Add(Me.Txt_LaptopBag, 3, 5)
        Me.Tlp_2.Controls.Add(Me.Txt_ProductName, 1, 0)
        Me.Tlp_2.Controls.Add(Me.Txt_Scratches, 1, 7)
        Me.Tlp_2.Location = New System.Drawing.Point(432, 9)
        Me.Tlp_2.Name = "Tlp_2"
        Me.Tlp_2.RowCount = 8
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_2.Size = New System.Drawing.Size(504, 257)
        Me.Tlp_2.TabIndex = 1
        'Txt_Camera
        Me.Txt_Camera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Camera.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Camera.Location = New System.Drawing.Point(393, 195)
        Me.Txt_Camera.Name = "Txt_Camera"
        Me.Txt_Camera.Size = New System.Drawing.Size(108, 27)
        Me.Txt_Camera.TabIndex = 14
        Me.Txt_Camera.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label21
        Me.Label21.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(253, 192)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(134, 32)
        Me.Label21.TabIndex = 13016
        Me.Label21.Text = "Camera"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(134, 32)
        Me.Label24.TabIndex = 13015
        Me.Label24.Text = "Product Name"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Lavender
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(3, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(134, 32)
        Me.Label25.TabIndex = 13015
        Me.Label25.Text = "Processor"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(3, 64)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(134, 32)
        Me.Label28.TabIndex = 13015
        Me.Label28.Text = "Ram"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Lavender
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(3, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(134, 32)
        Me.Label19.TabIndex = 13016
        Me.Label19.Text = "HDD"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(3, 128)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(134, 32)
        Me.Label26.TabIndex = 13015
        Me.Label26.Text = "DVD"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label36
        Me.Label36.BackColor = System.Drawing.Color.Lavender
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(3, 160)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(134, 32)
        Me.Label36.TabIndex = 13016
        Me.Label36.Text = "Casing"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(3, 192)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(134, 32)
        Me.Label29.TabIndex = 13015
        Me.Label29.Text = "Battery"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label32
        Me.Label32.BackColor = System.Drawing.Color.Lavender
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(3, 224)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(134, 33)
        Me.Label32.TabIndex = 13015
        Me.Label32.Text = "Scratches"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label33
        Me.Label33.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(253, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(134, 32)
        Me.Label33.TabIndex = 13015
        Me.Label33.Text = "Damage"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Txt_Hdd
        Me.Txt_Hdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Hdd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Hdd.Location = New System.Drawing.Point(143, 99)
        Me.Txt_Hdd.Name = "Txt_Hdd"
        Me.Txt_Hdd.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Hdd.TabIndex = 3
        Me.Txt_Hdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Ram
        Me.Txt_Ram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Ram.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ram.Location = New System.Drawing.Point(143, 67)
        Me.Txt_Ram.Name = "Txt_Ram"
        Me.Txt_Ram.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Ram.TabIndex = 2
        Me.Txt_Ram.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Processor
        Me.Txt_Processor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Processor.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Processor.Location = New System.Drawing.Point(143, 35)
        Me.Txt_Processor.Name = "Txt_Processor"
        Me.Txt_Processor.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Processor.TabIndex = 1
        Me.Txt_Processor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Dvd
        Me.Txt_Dvd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Dvd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Dvd.Location = New System.Drawing.Point(143, 131)
        Me.Txt_Dvd.Name = "Txt_Dvd"
        Me.Txt_Dvd.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Dvd.TabIndex = 4
        Me.Txt_Dvd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Casing
        Me.Txt_Casing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Casing.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Casing.Location = New System.Drawing.Point(143, 163)
        Me.Txt_Casing.Name = "Txt_Casing"
        Me.Txt_Casing.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Casing.TabIndex = 5
        Me.Txt_Casing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Battery
        Me.Txt_Battery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Battery.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Battery.Location = New System.Drawing.Point(143, 195)
        Me.Txt_Battery.Name = "Txt_Battery"
        Me.Txt_Battery.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Battery.TabIndex = 6
        Me.Txt_Battery.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Lbl_Ref
        Me.Lbl_Ref.BackColor = System.Drawing.Color.Lavender
        Me.Lbl_Ref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Ref.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Ref.Location = New System.Drawing.Point(253, 32)
        Me.Lbl_Ref.Name = "Lbl_Ref"
        Me.Lbl_Ref.Size = New System.Drawing.Size(134, 32)
        Me.Lbl_Ref.TabIndex = 13014
        Me.Lbl_Ref.Text = "Problem"
        Me.Lbl_Ref.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Txt_Damage
        Me.Txt_Damage.BackColor = System.Drawing.Color.White
        Me.Txt_Damage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Damage.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Damage.ForeColor = System.Drawing.Color.Black
        Me.Txt_Damage.Location = New System.Drawing.Point(393, 3)
        Me.Txt_Damage.Name = "Txt_Damage"
        Me.Txt_Damage.Size = New System.Drawing.Size(108, 27)
        Me.Txt_Damage.TabIndex = 8
        Me.Txt_Damage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Lbl_Co
        Me.Lbl_Co.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_Co.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Co.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Co.ForeColor = System.Drawing.Color.White
        Me.Lbl_Co.Location = New System.Drawing.Point(253, 64)
        Me.Lbl_Co.Name = "Lbl_Co"
        Me.Lbl_Co.Size = New System.Drawing.Size(134, 32)
        Me.Lbl_Co.TabIndex = 5001
        Me.Lbl_Co.Text = "Wifi"
        Me.Lbl_Co.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.Lavender
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(253, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(134, 32)
        Me.Label10.TabIndex = 13020
        Me.Label10.Text = "LCD Repairing"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(253, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 32)
        Me.Label17.TabIndex = 13022
        Me.Label17.Text = "Charger"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label20
        Me.Label20.BackColor = System.Drawing.Color.Lavender
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(253, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(134, 32)
        Me.Label20.TabIndex = 13024
        Me.Label20.Text = "Laptop Bag"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Txt_Problem
        Me.Txt_Problem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Problem.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Problem.Location = New System.Drawing.Point(393, 35)
        Me.Txt_Problem.Name = "Txt_Problem"
        Me.Txt_Problem.Size = New System.Drawing.Size(108, 27)
        Me.Txt_Problem.TabIndex = 9
        Me.Txt_Problem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Wifi
        Me.Txt_Wifi.BackColor = System.Drawing.Color.White
        Me.Txt_Wifi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Wifi.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Wifi.ForeColor = System.Drawing.Color.Black
        Me.Txt_Wifi.Location = New System.Drawing.Point(393, 67)
        Me.Txt_Wifi.MaxLength = 250
        Me.Txt_Wifi.Name = "Txt_Wifi"
        Me.Txt_Wifi.Size = New System.Drawing.Size(108, 27)
        Me.Txt_Wifi.TabIndex = 10
        Me.Txt_Wifi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_LcdRepairing
        Me.Txt_LcdRepairing.BackColor = System.Drawing.Color.White
        Me.Txt_LcdRepairing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_LcdRepairing.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LcdRepairing.ForeColor = System.Drawing.Color.Black
        Me.Txt_LcdRepairing.Location = New System.Drawing.Point(393, 99)
        Me.Txt_LcdRepairing.MaxLength = 250
        Me.Txt_LcdRepairing.Name = "Txt_LcdRepairing"
        Me.Txt_LcdRepairing.Size = New System.Drawing.Size(108, 27)
        Me.Txt_LcdRepairing.TabIndex = 11
        Me.Txt_LcdRepairing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Charger
        Me.Txt_Charger.BackColor = System.Drawing.Color.White
        Me.Txt_Charger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Charger.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Charger.ForeColor = System.Drawing.Color.Black
        Me.Txt_Charger.Location = New System.Drawing.Point(393, 131)
        Me.Txt_Charger.MaxLength = 250
        Me.Txt_Charger.Name = "Txt_Charger"
        Me.Txt_Charger.Size = New System.Drawing.Size(108, 27)
        Me.Txt_Charger.TabIndex = 12
        Me.Txt_Charger.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_LaptopBag
        Me.Txt_LaptopBag.BackColor = System.Drawing.Color.White
        Me.Txt_LaptopBag.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_LaptopBag.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LaptopBag.ForeColor = System.Drawing.Color.Black
        Me.Txt_LaptopBag.Location = New System.Drawing.Point(393, 163)
        Me.Txt_LaptopBag.MaxLength = 250
        Me.Txt_LaptopBag.Name = "Txt_LaptopBag"
        Me.Txt_LaptopBag.Size = New System.Drawing.Size(108, 27)
        Me.Txt_LaptopBag.TabIndex = 13
        Me.Txt_LaptopBag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_ProductName
        Me.Txt_ProductName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_ProductName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ProductName.Location = New System.Drawing.Point(143, 3)
        Me.Txt_ProductName.Name = "Txt_ProductName"
        Me.Txt_ProductName.Size = New System.Drawing.Size(104, 27)
        Me.Txt_ProductName.TabIndex = 0
        Me.Txt_ProductName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Txt_Scratches
        Me.Txt_Scratches.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Scratches.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Scratches.Location = New System.Drawing.Point(143, 227)
        Me.Txt_Scratches.Name = "Txt_Scratches"
        Me.Txt_Scratches.Size = New System.Drawing.Size(104, 27)
        Me.Txt_Scratches.TabIndex = 7
        Me.Txt_Scratches.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Tab_mainStatus
        Me.Tab_mainStatus.BackColor = System.Drawing.Color.White
        Me.Tab_mainStatus.Controls.Add(Me.Lbl_PartyNameAddressStatus)
        Me.Tab_mainStatus.Controls.Add(Me.Panel2)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1267, 541)
        Me.Tab_mainStatus.TabIndex = 3
        Me.Tab_mainStatus.Text = "Status"
        Me.Tab_mainStatus.UseVisualStyleBackColor = True
        'Lbl_PartyNameAddressStatus
        Me.Lbl_PartyNameAddressStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyNameAddressStatus.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_PartyNameAddressStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_PartyNameAddressStatus.ForeColor = System.Drawing.Color.White
        Me.Lbl_PartyNameAddressStatus.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_PartyNameAddressStatus.Name = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.Size = New System.Drawing.Size(736, 20)
        Me.Lbl_PartyNameAddressStatus.TabIndex = 5002
        Me.Lbl_PartyNameAddressStatus.Text = "Lbl_PartyNameAddressStatus"
        Me.Lbl_PartyNameAddressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel2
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
        Me.Panel2.Size = New System.Drawing.Size(1254, 512)
        Me.Panel2.TabIndex = 0
        'Cmd_PrintPartyLedger
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(1184, 5)
        Me.Cmd_PrintPartyLedger.Name = "Cmd_PrintPartyLedger"
        Me.Cmd_PrintPartyLedger.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_PrintPartyLedger.TabIndex = 208
        Me.Cmd_PrintPartyLedger.Text = "P"
        Me.Cmd_PrintPartyLedger.UseVisualStyleBackColor = False
        'Lbl_PartyBalance
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(217, 10)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(36, 20)
        Me.Lbl_PartyBalance.TabIndex = 207
        Me.Lbl_PartyBalance.Text = "0.00"
        'Cmd_ShowPartyHistory
        Me.Cmd_ShowPartyHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowPartyHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowPartyHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowPartyHistory.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowPartyHistory.Location = New System.Drawing.Point(1215, 5)
        Me.Cmd_ShowPartyHistory.Name = "Cmd_ShowPartyHistory"
        Me.Cmd_ShowPartyHistory.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_ShowPartyHistory.TabIndex = 0
        Me.Cmd_ShowPartyHistory.Text = "?"
        Me.Cmd_ShowPartyHistory.UseVisualStyleBackColor = False
        'Lbl_PartyHistory
        Me.Lbl_PartyHistory.AutoSize = True
        Me.Lbl_PartyHistory.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyHistory.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_PartyHistory.Location = New System.Drawing.Point(3, 10)
        Me.Lbl_PartyHistory.Name = "Lbl_PartyHistory"
        Me.Lbl_PartyHistory.Size = New System.Drawing.Size(128, 20)
        Me.Lbl_PartyHistory.TabIndex = 205
        Me.Lbl_PartyHistory.Text = "History && Balance"
        'Grd_PartyHistory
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
        Me.Grd_PartyHistory.Size = New System.Drawing.Size(1248, 474)
        Me.Grd_PartyHistory.TabIndex = 204
        'Tab_mainList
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
        Me.Tab_mainList.Size = New System.Drawing.Size(1267, 541)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        'Dt_To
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
        'Dt_From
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
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(219, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 20)
        Me.Label1.TabIndex = 230
        Me.Label1.Text = "To #"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(22, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "From #"
        'SlcMultiCombo_PartyFind
        Me.SlcMultiCombo_PartyFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_PartyFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_PartyFind.Location = New System.Drawing.Point(460, 23)
        Me.SlcMultiCombo_PartyFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_PartyFind.MyId = CType("", Object)
        Me.SlcMultiCombo_PartyFind.MyText = CType("", Object)
        Me.SlcMultiCombo_PartyFind.Name = "SlcMultiCombo_PartyFind"
        Me.SlcMultiCombo_PartyFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_PartyFind.TabIndex = 5
        'Cmd_ShowResults
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(746, 23)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 6
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(392, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 20)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "Party"
        'Txt_IdTo
        Me.Txt_IdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdTo.Location = New System.Drawing.Point(265, 19)
        Me.Txt_IdTo.Name = "Txt_IdTo"
        Me.Txt_IdTo.ShortcutsEnabled = False
        Me.Txt_IdTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdTo.TabIndex = 1
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label13.Location = New System.Drawing.Point(219, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 20)
        Me.Label13.TabIndex = 225
        Me.Label13.Text = "To #"
        'Txt_IdFrom
        Me.Txt_IdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdFrom.Location = New System.Drawing.Point(92, 19)
        Me.Txt_IdFrom.Name = "Txt_IdFrom"
        Me.Txt_IdFrom.ShortcutsEnabled = False
        Me.Txt_IdFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdFrom.TabIndex = 0
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(22, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "From #"
        'Grd_Results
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
        Me.Grd_Results.Size = New System.Drawing.Size(1257, 417)
        Me.Grd_Results.TabIndex = 7
        'Tab_Setup
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1267, 541)
        Me.Tab_Setup.TabIndex = 6
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        'Grd_Setup
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1261, 535)
        Me.Grd_Setup.TabIndex = 3
        'Txt_Id
        Me.Txt_Id.Enabled = False
        Me.Txt_Id.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Id.Location = New System.Drawing.Point(913, 97)
        Me.Txt_Id.MaxLength = 249
        Me.Txt_Id.Name = "Txt_Id"
        Me.Txt_Id.Size = New System.Drawing.Size(88, 27)
        Me.Txt_Id.TabIndex = 5006
        Me.Txt_Id.TabStop = False
        Me.Txt_Id.Visible = False
        'Tb_Navigation
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 718)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1292, 37)
        Me.Tb_Navigation.TabIndex = 13071
        Me.Tb_Navigation.Text = "ToolStrip2"
        'Move_First
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Me.Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_First.Size = New System.Drawing.Size(87, 30)
        Me.Move_First.Text = "Move Firs&t"
        'Move_Previous
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Me.Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Previous.Size = New System.Drawing.Size(115, 30)
        Me.Move_Previous.Text = "Move Pre&vious"
        'Tb_Refresh
        Me.Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Me.Tb_Refresh.Text = "Refresh"
        'Move_Next
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Me.Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Next.Size = New System.Drawing.Size(91, 30)
        Me.Move_Next.Text = "Move &Next"
        'Move_Last
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        'TableLayoutPanel3
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox3, 1, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel3.TabIndex = 0
        'TextBox3
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(173, 3)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(129, 27)
        Me.TextBox3.TabIndex = 5006
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.TabIndex = 13015
        Me.Label9.Text = "G.P. No."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Frm_RepairOrder
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1292, 755)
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
        Me.Name = "Frm_RepairOrder"
        Me.Text = " "
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.Panel_RepairSourcing.ResumeLayout(False)
        Me.Panel_RepairSourcing.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tb_AddDeleteEdit_RepairSourcing.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_RepairSourcing.PerformLayout()
        CType(Me.Grd_RepairSourcing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Tlp_2.ResumeLayout(False)
        Me.Tlp_2.PerformLayout()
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
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
