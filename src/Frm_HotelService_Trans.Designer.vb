Partial Class Frm_HotelService_Trans
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_HotelService_Trans))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Tb_AutoAddSave = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Txt_ConfirmationCode = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_RoomType = New slcMultiCombo.slcMultiCombo()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox()
        Me.Txt_HotelRate = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cmb_Hotel = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Party = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_Party = New System.Windows.Forms.Label()
        Me.Txt_HotelDays = New System.Windows.Forms.Label()
        Me.Dt_TransDate = New System.Windows.Forms.DateTimePicker()
        Me.Txt_HotelRoomQty = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Lbl_Zone = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_GuestName = New System.Windows.Forms.TextBox()
        Me.Lbl_HotelAmount = New System.Windows.Forms.Label()
        Me.Txt_HotelAmount = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Dt_StayTo = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Dt_StayFrom = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_TravelAgent = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_TravelAgent = New slcMultiCombo.slcMultiCombo()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Cmd_PrintResults_2 = New System.Windows.Forms.Button()
        Me.Dt_CheckoutTo = New System.Windows.Forms.DateTimePicker()
        Me.Dt_CheckoutFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txt_ConfirmationCodeFind = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Cmb_RoomTypeFind = New System.Windows.Forms.ComboBox()
        Me.Lbl_PartyFind = New System.Windows.Forms.Label()
        Me.Lbl_TravelAgentFind = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_TravelAgentFind = New slcMultiCombo.slcMultiCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_GuestFind = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_PartyFind = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_HotelFind = New System.Windows.Forms.ComboBox()
        Me.Dt_CheckinTo = New System.Windows.Forms.DateTimePicker()
        Me.Dt_CheckinFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Cmd_PrintResults = New System.Windows.Forms.Button()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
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
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Tab_mainList.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.Tb_Main.Location = New System.Drawing.Point(1413, -1)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1524, 34)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.ToolStripTextBox1, Me.Tb_AutoAddSave})
        Me.ToolStrip1.Location = New System.Drawing.Point(24, 84)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip1.Size = New System.Drawing.Size(510, 39)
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
        'Tb_AutoAddSave
        '
        Me.Tb_AutoAddSave.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AutoAddSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AutoAddSave.ForeColor = System.Drawing.Color.White
        Me.Tb_AutoAddSave.Image = CType(resources.GetObject("Tb_AutoAddSave.Image"), System.Drawing.Image)
        Me.Tb_AutoAddSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AutoAddSave.Name = "Tb_AutoAddSave"
        Me.Tb_AutoAddSave.Size = New System.Drawing.Size(127, 32)
        Me.Tb_AutoAddSave.Text = "Tb_AutoAddSave"
        Me.Tb_AutoAddSave.Visible = False
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(5, 130)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1508, 637)
        Me.Tab_Main.TabIndex = 13070
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.FlowLayoutPanel1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1500, 599)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_1)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 10)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1494, 579)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_1.Controls.Add(Me.Txt_Remarks, 1, 14)
        Me.Tlp_1.Controls.Add(Me.Txt_ConfirmationCode, 1, 2)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_RoomType, 1, 7)
        Me.Tlp_1.Controls.Add(Me.Panel1, 1, 12)
        Me.Tlp_1.Controls.Add(Me.Label10, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Cmb_Hotel, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Label9, 0, 4)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Party, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Lbl_Party, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Txt_HotelDays, 1, 11)
        Me.Tlp_1.Controls.Add(Me.Dt_TransDate, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Txt_HotelRoomQty, 1, 8)
        Me.Tlp_1.Controls.Add(Me.Label8, 0, 7)
        Me.Tlp_1.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Lbl_Zone, 0, 14)
        Me.Tlp_1.Controls.Add(Me.Label20, 0, 8)
        Me.Tlp_1.Controls.Add(Me.Label19, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Txt_GuestName, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Lbl_HotelAmount, 0, 13)
        Me.Tlp_1.Controls.Add(Me.Txt_HotelAmount, 1, 13)
        Me.Tlp_1.Controls.Add(Me.Label25, 0, 12)
        Me.Tlp_1.Controls.Add(Me.Label26, 0, 11)
        Me.Tlp_1.Controls.Add(Me.Label24, 0, 10)
        Me.Tlp_1.Controls.Add(Me.Dt_StayTo, 1, 10)
        Me.Tlp_1.Controls.Add(Me.Label23, 0, 9)
        Me.Tlp_1.Controls.Add(Me.Dt_StayFrom, 1, 9)
        Me.Tlp_1.Controls.Add(Me.Lbl_TravelAgent, 0, 5)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_TravelAgent, 1, 5)
        Me.Tlp_1.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 15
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
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_1.Size = New System.Drawing.Size(460, 514)
        Me.Tlp_1.TabIndex = 0
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(173, 451)
        Me.Txt_Remarks.MaxLength = 250
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(282, 60)
        Me.Txt_Remarks.TabIndex = 12
        '
        'Txt_ConfirmationCode
        '
        Me.Txt_ConfirmationCode.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ConfirmationCode.Location = New System.Drawing.Point(173, 67)
        Me.Txt_ConfirmationCode.MaxLength = 250
        Me.Txt_ConfirmationCode.Name = "Txt_ConfirmationCode"
        Me.Txt_ConfirmationCode.Size = New System.Drawing.Size(282, 27)
        Me.Txt_ConfirmationCode.TabIndex = 2
        '
        'SlcMultiCombo_RoomType
        '
        Me.SlcMultiCombo_RoomType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_RoomType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_RoomType.Location = New System.Drawing.Point(173, 228)
        Me.SlcMultiCombo_RoomType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_RoomType.MyId = ""
        Me.SlcMultiCombo_RoomType.MyText = ""
        Me.SlcMultiCombo_RoomType.Name = "SlcMultiCombo_RoomType"
        Me.SlcMultiCombo_RoomType.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_RoomType.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Cmb_Currency)
        Me.Panel1.Controls.Add(Me.Txt_HotelRate)
        Me.Panel1.Location = New System.Drawing.Point(170, 384)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(282, 31)
        Me.Panel1.TabIndex = 11
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Currency.FormattingEnabled = True
        Me.Cmb_Currency.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_Currency.Location = New System.Drawing.Point(155, 1)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(81, 28)
        Me.Cmb_Currency.TabIndex = 1
        '
        'Txt_HotelRate
        '
        Me.Txt_HotelRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_HotelRate.Location = New System.Drawing.Point(4, 1)
        Me.Txt_HotelRate.MaxLength = 250
        Me.Txt_HotelRate.Name = "Txt_HotelRate"
        Me.Txt_HotelRate.Size = New System.Drawing.Size(149, 27)
        Me.Txt_HotelRate.TabIndex = 0
        Me.Txt_HotelRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(3, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 20)
        Me.Label10.TabIndex = 13016
        Me.Label10.Text = "Confirmation Code"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Hotel
        '
        Me.Cmb_Hotel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Hotel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Hotel.FormattingEnabled = True
        Me.Cmb_Hotel.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_Hotel.Location = New System.Drawing.Point(173, 131)
        Me.Cmb_Hotel.Name = "Cmb_Hotel"
        Me.Cmb_Hotel.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_Hotel.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(3, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 13017
        Me.Label9.Text = "Hotel Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Party
        '
        Me.SlcMultiCombo_Party.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Party.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Party.Location = New System.Drawing.Point(173, 100)
        Me.SlcMultiCombo_Party.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Party.MyId = ""
        Me.SlcMultiCombo_Party.MyText = ""
        Me.SlcMultiCombo_Party.Name = "SlcMultiCombo_Party"
        Me.SlcMultiCombo_Party.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Party.TabIndex = 3
        '
        'Lbl_Party
        '
        Me.Lbl_Party.AutoSize = True
        Me.Lbl_Party.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Party.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Party.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_Party.Name = "Lbl_Party"
        Me.Lbl_Party.Size = New System.Drawing.Size(41, 20)
        Me.Lbl_Party.TabIndex = 13015
        Me.Lbl_Party.Text = "Party"
        Me.Lbl_Party.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_HotelDays
        '
        Me.Txt_HotelDays.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_HotelDays.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_HotelDays.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_HotelDays.Location = New System.Drawing.Point(173, 354)
        Me.Txt_HotelDays.Name = "Txt_HotelDays"
        Me.Txt_HotelDays.Size = New System.Drawing.Size(149, 27)
        Me.Txt_HotelDays.TabIndex = 13018
        Me.Txt_HotelDays.Text = "0.00"
        Me.Txt_HotelDays.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dt_TransDate
        '
        Me.Dt_TransDate.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_TransDate.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_TransDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_TransDate.Location = New System.Drawing.Point(173, 35)
        Me.Dt_TransDate.Name = "Dt_TransDate"
        Me.Dt_TransDate.Size = New System.Drawing.Size(123, 27)
        Me.Dt_TransDate.TabIndex = 0
        '
        'Txt_HotelRoomQty
        '
        Me.Txt_HotelRoomQty.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_HotelRoomQty.Location = New System.Drawing.Point(173, 259)
        Me.Txt_HotelRoomQty.MaxLength = 250
        Me.Txt_HotelRoomQty.Name = "Txt_HotelRoomQty"
        Me.Txt_HotelRoomQty.Size = New System.Drawing.Size(149, 27)
        Me.Txt_HotelRoomQty.TabIndex = 8
        Me.Txt_HotelRoomQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(3, 224)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.TabIndex = 13015
        Me.Label8.Text = "Room Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(3, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 20)
        Me.Label3.TabIndex = 13014
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(22, 20)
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
        Me.Txt_DisplayId.TabStop = False
        '
        'Lbl_Zone
        '
        Me.Lbl_Zone.AutoSize = True
        Me.Lbl_Zone.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Zone.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Zone.Location = New System.Drawing.Point(3, 448)
        Me.Lbl_Zone.Name = "Lbl_Zone"
        Me.Lbl_Zone.Size = New System.Drawing.Size(65, 20)
        Me.Lbl_Zone.TabIndex = 13006
        Me.Lbl_Zone.Text = "Remarks"
        Me.Lbl_Zone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(3, 256)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 20)
        Me.Label20.TabIndex = 13015
        Me.Label20.Text = "Room Qty."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(3, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 20)
        Me.Label19.TabIndex = 13015
        Me.Label19.Text = "Guest Name"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_GuestName
        '
        Me.Txt_GuestName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GuestName.Location = New System.Drawing.Point(173, 195)
        Me.Txt_GuestName.MaxLength = 250
        Me.Txt_GuestName.Name = "Txt_GuestName"
        Me.Txt_GuestName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_GuestName.TabIndex = 6
        '
        'Lbl_HotelAmount
        '
        Me.Lbl_HotelAmount.AutoSize = True
        Me.Lbl_HotelAmount.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HotelAmount.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_HotelAmount.Location = New System.Drawing.Point(3, 416)
        Me.Lbl_HotelAmount.Name = "Lbl_HotelAmount"
        Me.Lbl_HotelAmount.Size = New System.Drawing.Size(62, 20)
        Me.Lbl_HotelAmount.TabIndex = 13016
        Me.Lbl_HotelAmount.Text = "Amount"
        Me.Lbl_HotelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_HotelAmount
        '
        Me.Txt_HotelAmount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_HotelAmount.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_HotelAmount.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Txt_HotelAmount.Location = New System.Drawing.Point(173, 418)
        Me.Txt_HotelAmount.Name = "Txt_HotelAmount"
        Me.Txt_HotelAmount.Size = New System.Drawing.Size(149, 27)
        Me.Txt_HotelAmount.TabIndex = 13017
        Me.Txt_HotelAmount.Text = "0.00"
        Me.Txt_HotelAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label25.Location = New System.Drawing.Point(3, 384)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 20)
        Me.Label25.TabIndex = 13015
        Me.Label25.Text = "Rate / Night"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label26.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label26.Location = New System.Drawing.Point(3, 352)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(102, 20)
        Me.Label26.TabIndex = 13016
        Me.Label26.Text = "Nights to Stay"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label24.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label24.Location = New System.Drawing.Point(3, 320)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(76, 20)
        Me.Label24.TabIndex = 13015
        Me.Label24.Text = "Check-out"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_StayTo
        '
        Me.Dt_StayTo.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_StayTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_StayTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_StayTo.Location = New System.Drawing.Point(173, 323)
        Me.Dt_StayTo.Name = "Dt_StayTo"
        Me.Dt_StayTo.Size = New System.Drawing.Size(123, 27)
        Me.Dt_StayTo.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label23.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Location = New System.Drawing.Point(3, 288)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 20)
        Me.Label23.TabIndex = 13015
        Me.Label23.Text = "Check-in"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_StayFrom
        '
        Me.Dt_StayFrom.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_StayFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_StayFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_StayFrom.Location = New System.Drawing.Point(173, 291)
        Me.Dt_StayFrom.Name = "Dt_StayFrom"
        Me.Dt_StayFrom.Size = New System.Drawing.Size(123, 27)
        Me.Dt_StayFrom.TabIndex = 9
        '
        'Lbl_TravelAgent
        '
        Me.Lbl_TravelAgent.AutoSize = True
        Me.Lbl_TravelAgent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_TravelAgent.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TravelAgent.Location = New System.Drawing.Point(3, 160)
        Me.Lbl_TravelAgent.Name = "Lbl_TravelAgent"
        Me.Lbl_TravelAgent.Size = New System.Drawing.Size(92, 20)
        Me.Lbl_TravelAgent.TabIndex = 13016
        Me.Lbl_TravelAgent.Text = "Travel Agent"
        Me.Lbl_TravelAgent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_TravelAgent
        '
        Me.SlcMultiCombo_TravelAgent.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_TravelAgent.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_TravelAgent.Location = New System.Drawing.Point(173, 164)
        Me.SlcMultiCombo_TravelAgent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_TravelAgent.MyId = ""
        Me.SlcMultiCombo_TravelAgent.MyText = ""
        Me.SlcMultiCombo_TravelAgent.Name = "SlcMultiCombo_TravelAgent"
        Me.SlcMultiCombo_TravelAgent.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_TravelAgent.TabIndex = 5
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.Cmd_PrintResults_2)
        Me.Tab_mainList.Controls.Add(Me.Dt_CheckoutTo)
        Me.Tab_mainList.Controls.Add(Me.Dt_CheckoutFrom)
        Me.Tab_mainList.Controls.Add(Me.Label15)
        Me.Tab_mainList.Controls.Add(Me.Label17)
        Me.Tab_mainList.Controls.Add(Me.Txt_ConfirmationCodeFind)
        Me.Tab_mainList.Controls.Add(Me.Label5)
        Me.Tab_mainList.Controls.Add(Me.TableLayoutPanel1)
        Me.Tab_mainList.Controls.Add(Me.Dt_CheckinTo)
        Me.Tab_mainList.Controls.Add(Me.Dt_CheckinFrom)
        Me.Tab_mainList.Controls.Add(Me.Label7)
        Me.Tab_mainList.Controls.Add(Me.Label21)
        Me.Tab_mainList.Controls.Add(Me.Cmd_PrintResults)
        Me.Tab_mainList.Controls.Add(Me.Dt_To)
        Me.Tab_mainList.Controls.Add(Me.Dt_From)
        Me.Tab_mainList.Controls.Add(Me.Label1)
        Me.Tab_mainList.Controls.Add(Me.Label2)
        Me.Tab_mainList.Controls.Add(Me.Cmd_ShowResults)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdTo)
        Me.Tab_mainList.Controls.Add(Me.Label13)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdFrom)
        Me.Tab_mainList.Controls.Add(Me.Label14)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1500, 599)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Cmd_PrintResults_2
        '
        Me.Cmd_PrintResults_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintResults_2.AutoSize = True
        Me.Cmd_PrintResults_2.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_PrintResults_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintResults_2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintResults_2.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PrintResults_2.Location = New System.Drawing.Point(1367, 82)
        Me.Cmd_PrintResults_2.Name = "Cmd_PrintResults_2"
        Me.Cmd_PrintResults_2.Size = New System.Drawing.Size(127, 32)
        Me.Cmd_PrintResults_2.TabIndex = 13045
        Me.Cmd_PrintResults_2.Text = "Print Results 2"
        Me.Cmd_PrintResults_2.UseVisualStyleBackColor = False
        '
        'Dt_CheckoutTo
        '
        Me.Dt_CheckoutTo.Checked = False
        Me.Dt_CheckoutTo.CustomFormat = "MMM dd, yyyy"
        Me.Dt_CheckoutTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_CheckoutTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CheckoutTo.Location = New System.Drawing.Point(264, 117)
        Me.Dt_CheckoutTo.Name = "Dt_CheckoutTo"
        Me.Dt_CheckoutTo.ShowCheckBox = True
        Me.Dt_CheckoutTo.Size = New System.Drawing.Size(121, 25)
        Me.Dt_CheckoutTo.TabIndex = 13043
        Me.Dt_CheckoutTo.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Dt_CheckoutFrom
        '
        Me.Dt_CheckoutFrom.Checked = False
        Me.Dt_CheckoutFrom.CustomFormat = "MMM dd, yyyy"
        Me.Dt_CheckoutFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_CheckoutFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CheckoutFrom.Location = New System.Drawing.Point(108, 117)
        Me.Dt_CheckoutFrom.Name = "Dt_CheckoutFrom"
        Me.Dt_CheckoutFrom.ShowCheckBox = True
        Me.Dt_CheckoutFrom.Size = New System.Drawing.Size(121, 25)
        Me.Dt_CheckoutFrom.TabIndex = 13042
        Me.Dt_CheckoutFrom.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label15.Location = New System.Drawing.Point(231, 117)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 20)
        Me.Label15.TabIndex = 13044
        Me.Label15.Text = "and"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label17.Location = New System.Drawing.Point(2, 117)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 20)
        Me.Label17.TabIndex = 13041
        Me.Label17.Text = "Check-out b/w"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_ConfirmationCodeFind
        '
        Me.Txt_ConfirmationCodeFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_ConfirmationCodeFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_ConfirmationCodeFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_ConfirmationCodeFind.Location = New System.Drawing.Point(137, 152)
        Me.Txt_ConfirmationCodeFind.Name = "Txt_ConfirmationCodeFind"
        Me.Txt_ConfirmationCodeFind.ShortcutsEnabled = False
        Me.Txt_ConfirmationCodeFind.Size = New System.Drawing.Size(222, 27)
        Me.Txt_ConfirmationCodeFind.TabIndex = 13040
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(2, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 20)
        Me.Label5.TabIndex = 13039
        Me.Label5.Text = "Confirmation Code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.51899!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 78.48101!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_RoomTypeFind, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_PartyFind, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_TravelAgentFind, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_TravelAgentFind, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_GuestFind, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_PartyFind, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_HotelFind, 1, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(393, 19)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(474, 165)
        Me.TableLayoutPanel1.TabIndex = 13038
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Location = New System.Drawing.Point(3, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.TabIndex = 13041
        Me.Label11.Text = "Hotel Name"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label12.Location = New System.Drawing.Point(3, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 20)
        Me.Label12.TabIndex = 13043
        Me.Label12.Text = "Room Type"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_RoomTypeFind
        '
        Me.Cmb_RoomTypeFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_RoomTypeFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_RoomTypeFind.FormattingEnabled = True
        Me.Cmb_RoomTypeFind.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_RoomTypeFind.Location = New System.Drawing.Point(105, 131)
        Me.Cmb_RoomTypeFind.Name = "Cmb_RoomTypeFind"
        Me.Cmb_RoomTypeFind.Size = New System.Drawing.Size(267, 28)
        Me.Cmb_RoomTypeFind.TabIndex = 13044
        '
        'Lbl_PartyFind
        '
        Me.Lbl_PartyFind.AutoSize = True
        Me.Lbl_PartyFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PartyFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyFind.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_PartyFind.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyFind.Name = "Lbl_PartyFind"
        Me.Lbl_PartyFind.Size = New System.Drawing.Size(41, 20)
        Me.Lbl_PartyFind.TabIndex = 228
        Me.Lbl_PartyFind.Text = "Party"
        '
        'Lbl_TravelAgentFind
        '
        Me.Lbl_TravelAgentFind.AutoSize = True
        Me.Lbl_TravelAgentFind.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_TravelAgentFind.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TravelAgentFind.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_TravelAgentFind.Name = "Lbl_TravelAgentFind"
        Me.Lbl_TravelAgentFind.Size = New System.Drawing.Size(92, 20)
        Me.Lbl_TravelAgentFind.TabIndex = 13017
        Me.Lbl_TravelAgentFind.Text = "Travel Agent"
        Me.Lbl_TravelAgentFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_TravelAgentFind
        '
        Me.SlcMultiCombo_TravelAgentFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_TravelAgentFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_TravelAgentFind.Location = New System.Drawing.Point(105, 36)
        Me.SlcMultiCombo_TravelAgentFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_TravelAgentFind.MyId = ""
        Me.SlcMultiCombo_TravelAgentFind.MyText = ""
        Me.SlcMultiCombo_TravelAgentFind.Name = "SlcMultiCombo_TravelAgentFind"
        Me.SlcMultiCombo_TravelAgentFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_TravelAgentFind.TabIndex = 13018
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label16.Location = New System.Drawing.Point(3, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 20)
        Me.Label16.TabIndex = 13019
        Me.Label16.Text = "Guest"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_GuestFind
        '
        Me.Txt_GuestFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_GuestFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_GuestFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_GuestFind.Location = New System.Drawing.Point(105, 67)
        Me.Txt_GuestFind.Name = "Txt_GuestFind"
        Me.Txt_GuestFind.ShortcutsEnabled = False
        Me.Txt_GuestFind.Size = New System.Drawing.Size(280, 27)
        Me.Txt_GuestFind.TabIndex = 13020
        '
        'SlcMultiCombo_PartyFind
        '
        Me.SlcMultiCombo_PartyFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_PartyFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_PartyFind.Location = New System.Drawing.Point(105, 4)
        Me.SlcMultiCombo_PartyFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_PartyFind.MyId = ""
        Me.SlcMultiCombo_PartyFind.MyText = ""
        Me.SlcMultiCombo_PartyFind.Name = "SlcMultiCombo_PartyFind"
        Me.SlcMultiCombo_PartyFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_PartyFind.TabIndex = 5
        '
        'Cmb_HotelFind
        '
        Me.Cmb_HotelFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_HotelFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_HotelFind.FormattingEnabled = True
        Me.Cmb_HotelFind.Items.AddRange(New Object() {"Mr.", "Mrs.", "Miss.", "Master.", "Baby."})
        Me.Cmb_HotelFind.Location = New System.Drawing.Point(105, 99)
        Me.Cmb_HotelFind.Name = "Cmb_HotelFind"
        Me.Cmb_HotelFind.Size = New System.Drawing.Size(267, 28)
        Me.Cmb_HotelFind.TabIndex = 13042
        '
        'Dt_CheckinTo
        '
        Me.Dt_CheckinTo.Checked = False
        Me.Dt_CheckinTo.CustomFormat = "MMM dd, yyyy"
        Me.Dt_CheckinTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_CheckinTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CheckinTo.Location = New System.Drawing.Point(264, 85)
        Me.Dt_CheckinTo.Name = "Dt_CheckinTo"
        Me.Dt_CheckinTo.ShowCheckBox = True
        Me.Dt_CheckinTo.Size = New System.Drawing.Size(121, 25)
        Me.Dt_CheckinTo.TabIndex = 13036
        Me.Dt_CheckinTo.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Dt_CheckinFrom
        '
        Me.Dt_CheckinFrom.Checked = False
        Me.Dt_CheckinFrom.CustomFormat = "MMM dd, yyyy"
        Me.Dt_CheckinFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_CheckinFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CheckinFrom.Location = New System.Drawing.Point(108, 85)
        Me.Dt_CheckinFrom.Name = "Dt_CheckinFrom"
        Me.Dt_CheckinFrom.ShowCheckBox = True
        Me.Dt_CheckinFrom.Size = New System.Drawing.Size(121, 25)
        Me.Dt_CheckinFrom.TabIndex = 13035
        Me.Dt_CheckinFrom.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(231, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 20)
        Me.Label7.TabIndex = 13037
        Me.Label7.Text = "and"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Location = New System.Drawing.Point(2, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 20)
        Me.Label21.TabIndex = 13034
        Me.Label21.Text = "Check-in b/w"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_PrintResults
        '
        Me.Cmd_PrintResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintResults.AutoSize = True
        Me.Cmd_PrintResults.BackColor = System.Drawing.Color.Yellow
        Me.Cmd_PrintResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintResults.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PrintResults.ForeColor = System.Drawing.Color.Black
        Me.Cmd_PrintResults.Location = New System.Drawing.Point(1367, 47)
        Me.Cmd_PrintResults.Name = "Cmd_PrintResults"
        Me.Cmd_PrintResults.Size = New System.Drawing.Size(127, 32)
        Me.Cmd_PrintResults.TabIndex = 232
        Me.Cmd_PrintResults.Text = "Print Results 1"
        Me.Cmd_PrintResults.UseVisualStyleBackColor = False
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(265, 52)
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
        Me.Dt_From.Location = New System.Drawing.Point(108, 52)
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
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(228, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 20)
        Me.Label1.TabIndex = 230
        Me.Label1.Text = "To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(2, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 20)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "From"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(1367, 11)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 6
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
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
        Me.Label13.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label13.Location = New System.Drawing.Point(228, 19)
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
        Me.Txt_IdFrom.Location = New System.Drawing.Point(108, 19)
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
        Me.Label14.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label14.Location = New System.Drawing.Point(2, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 20)
        Me.Label14.TabIndex = 224
        Me.Label14.Text = "From #"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Grd_Results.Location = New System.Drawing.Point(4, 187)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1490, 406)
        Me.Grd_Results.TabIndex = 7
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1500, 599)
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
        Me.Grd_Setup.Size = New System.Drawing.Size(1494, 593)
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
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 776)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1524, 37)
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
        'Frm_HotelService_Trans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1524, 813)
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
        Me.Name = "Frm_HotelService_Trans"
        Me.Text = "Frm_AssetDefinitions"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_1.ResumeLayout(False)
        Me.Tlp_1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
