Partial Class Frm_PurchaseRice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_PurchaseRice))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_OtherServicesAmount = New System.Windows.Forms.TextBox()
        Me.Txt_UnloadingAmount = New System.Windows.Forms.TextBox()
        Me.Txt_LabourAmount = New System.Windows.Forms.TextBox()
        Me.Txt_CommissionAmount = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_OtherServicesContractor = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_UnloadingContractor = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_LabourContractor = New slcMultiCombo.slcMultiCombo()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_CommissionAgent = New slcMultiCombo.slcMultiCombo()
        Me.Panel_Pics = New System.Windows.Forms.Panel()
        Me.Tb_Pics = New System.Windows.Forms.ToolStrip()
        Me.Tb_PicsAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDownload = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Pics = New System.Windows.Forms.DataGridView()
        Me.Lbl_Pics = New System.Windows.Forms.Label()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Brokery = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Cmb_Brand = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_NetWeightMnd = New System.Windows.Forms.TextBox()
        Me.Txt_WeighbridgeCharges = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_NetAmount = New System.Windows.Forms.TextBox()
        Me.Cmb_FreightTerms = New System.Windows.Forms.ComboBox()
        Me.Txt_FreightAmount = New System.Windows.Forms.TextBox()
        Me.Txt_ArticleAmount = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Lbl_ContactPerson = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_BagType = New slcMultiCombo.slcMultiCombo()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Txt_ArticleRate = New System.Windows.Forms.TextBox()
        Me.Lbl_Ref = New System.Windows.Forms.Label()
        Me.Txt_NetWeightKg = New System.Windows.Forms.TextBox()
        Me.Txt_BagWeight = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Txt_GrossWeight = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Cmb_CropYear = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Article = New slcMultiCombo.slcMultiCombo()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Txt_BagRate = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Txt_BagAmount = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Cmb_Location = New System.Windows.Forms.ComboBox()
        Me.Txt_Bags = New System.Windows.Forms.TextBox()
        Me.Txt_BagPacking = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_PaymentTerms = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_BltNo = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_Party = New slcMultiCombo.slcMultiCombo()
        Me.Txt_VehicleNo = New System.Windows.Forms.TextBox()
        Me.Dt_Main = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Txt_GpNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lbl_Folio = New System.Windows.Forms.Label()
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage()
        Me.Lbl_PartyNameAddressStatus = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyHistory = New System.Windows.Forms.Button()
        Me.Lbl_PartyHistory = New System.Windows.Forms.Label()
        Me.Grd_PartyHistory = New System.Windows.Forms.DataGridView()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.SlcMultiCombo_ArticleFind = New slcMultiCombo.slcMultiCombo()
        Me.Label11 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel_Pics.SuspendLayout()
        Me.Tb_Pics.SuspendLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.Tlp_1.SuspendLayout()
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
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1042, -1)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1153, 34)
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
        Me.Tab_Main.Size = New System.Drawing.Size(1137, 624)
        Me.Tab_Main.TabIndex = 13070
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.TableLayoutPanel1)
        Me.Tab_mainEntry.Controls.Add(Me.TableLayoutPanel2)
        Me.Tab_mainEntry.Controls.Add(Me.Panel_Pics)
        Me.Tab_mainEntry.Controls.Add(Me.TableLayoutPanel15)
        Me.Tab_mainEntry.Controls.Add(Me.TableLayoutPanel8)
        Me.Tab_mainEntry.Controls.Add(Me.TableLayoutPanel7)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1129, 586)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(406, 141)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(460, 90)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Remarks.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks.Location = New System.Drawing.Point(173, 3)
        Me.Txt_Remarks.Multiline = True
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_Remarks.Size = New System.Drawing.Size(284, 84)
        Me.Txt_Remarks.TabIndex = 5024
        Me.Txt_Remarks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(3, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(164, 90)
        Me.Label37.TabIndex = 13015
        Me.Label37.Text = "Remarks"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_OtherServicesAmount, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_UnloadingAmount, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_LabourAmount, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Txt_CommissionAmount, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SlcMultiCombo_OtherServicesContractor, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.SlcMultiCombo_UnloadingContractor, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.SlcMultiCombo_LabourContractor, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label22, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label18, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label16, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SlcMultiCombo_CommissionAgent, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(407, 9)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(545, 128)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Txt_OtherServicesAmount
        '
        Me.Txt_OtherServicesAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OtherServicesAmount.Location = New System.Drawing.Point(463, 99)
        Me.Txt_OtherServicesAmount.Name = "Txt_OtherServicesAmount"
        Me.Txt_OtherServicesAmount.Size = New System.Drawing.Size(79, 27)
        Me.Txt_OtherServicesAmount.TabIndex = 15
        Me.Txt_OtherServicesAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_UnloadingAmount
        '
        Me.Txt_UnloadingAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_UnloadingAmount.Location = New System.Drawing.Point(463, 67)
        Me.Txt_UnloadingAmount.Name = "Txt_UnloadingAmount"
        Me.Txt_UnloadingAmount.Size = New System.Drawing.Size(79, 27)
        Me.Txt_UnloadingAmount.TabIndex = 13
        Me.Txt_UnloadingAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_LabourAmount
        '
        Me.Txt_LabourAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LabourAmount.Location = New System.Drawing.Point(463, 35)
        Me.Txt_LabourAmount.Name = "Txt_LabourAmount"
        Me.Txt_LabourAmount.Size = New System.Drawing.Size(79, 27)
        Me.Txt_LabourAmount.TabIndex = 11
        Me.Txt_LabourAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CommissionAmount
        '
        Me.Txt_CommissionAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CommissionAmount.Location = New System.Drawing.Point(463, 3)
        Me.Txt_CommissionAmount.Name = "Txt_CommissionAmount"
        Me.Txt_CommissionAmount.Size = New System.Drawing.Size(79, 27)
        Me.Txt_CommissionAmount.TabIndex = 9
        Me.Txt_CommissionAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SlcMultiCombo_OtherServicesContractor
        '
        Me.SlcMultiCombo_OtherServicesContractor.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_OtherServicesContractor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_OtherServicesContractor.Location = New System.Drawing.Point(173, 100)
        Me.SlcMultiCombo_OtherServicesContractor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_OtherServicesContractor.MyId = ""
        Me.SlcMultiCombo_OtherServicesContractor.MyText = ""
        Me.SlcMultiCombo_OtherServicesContractor.Name = "SlcMultiCombo_OtherServicesContractor"
        Me.SlcMultiCombo_OtherServicesContractor.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_OtherServicesContractor.TabIndex = 14
        '
        'SlcMultiCombo_UnloadingContractor
        '
        Me.SlcMultiCombo_UnloadingContractor.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_UnloadingContractor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_UnloadingContractor.Location = New System.Drawing.Point(173, 68)
        Me.SlcMultiCombo_UnloadingContractor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_UnloadingContractor.MyId = ""
        Me.SlcMultiCombo_UnloadingContractor.MyText = ""
        Me.SlcMultiCombo_UnloadingContractor.Name = "SlcMultiCombo_UnloadingContractor"
        Me.SlcMultiCombo_UnloadingContractor.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_UnloadingContractor.TabIndex = 12
        '
        'SlcMultiCombo_LabourContractor
        '
        Me.SlcMultiCombo_LabourContractor.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LabourContractor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LabourContractor.Location = New System.Drawing.Point(173, 36)
        Me.SlcMultiCombo_LabourContractor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_LabourContractor.MyId = ""
        Me.SlcMultiCombo_LabourContractor.MyText = ""
        Me.SlcMultiCombo_LabourContractor.Name = "SlcMultiCombo_LabourContractor"
        Me.SlcMultiCombo_LabourContractor.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_LabourContractor.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Lavender
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(3, 96)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(164, 32)
        Me.Label22.TabIndex = 13015
        Me.Label22.Text = "Other Services Cont."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(3, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(164, 32)
        Me.Label20.TabIndex = 13015
        Me.Label20.Text = "Unloading Contractor"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Lavender
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(3, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(164, 32)
        Me.Label18.TabIndex = 13015
        Me.Label18.Text = "Labour Contractor"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(164, 32)
        Me.Label16.TabIndex = 13015
        Me.Label16.Text = "Commission Agent"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_CommissionAgent
        '
        Me.SlcMultiCombo_CommissionAgent.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CommissionAgent.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CommissionAgent.Location = New System.Drawing.Point(173, 4)
        Me.SlcMultiCombo_CommissionAgent.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_CommissionAgent.MyId = ""
        Me.SlcMultiCombo_CommissionAgent.MyText = ""
        Me.SlcMultiCombo_CommissionAgent.Name = "SlcMultiCombo_CommissionAgent"
        Me.SlcMultiCombo_CommissionAgent.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_CommissionAgent.TabIndex = 8
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(8, 402)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(460, 109)
        Me.Panel_Pics.TabIndex = 5005
        Me.Panel_Pics.Visible = False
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
        Me.Grd_Pics.Size = New System.Drawing.Size(452, 74)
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
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel15.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel15.ColumnCount = 11
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_Brokery, 10, 7)
        Me.TableLayoutPanel15.Controls.Add(Me.Label21, 8, 7)
        Me.TableLayoutPanel15.Controls.Add(Me.Cmb_Brand, 3, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label19, 3, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_NetWeightMnd, 8, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_WeighbridgeCharges, 10, 6)
        Me.TableLayoutPanel15.Controls.Add(Me.Label10, 8, 5)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_NetAmount, 10, 8)
        Me.TableLayoutPanel15.Controls.Add(Me.Cmb_FreightTerms, 9, 5)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_FreightAmount, 10, 5)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_ArticleAmount, 10, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label34, 8, 6)
        Me.TableLayoutPanel15.Controls.Add(Me.Lbl_ContactPerson, 10, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.SlcMultiCombo_BagType, 0, 4)
        Me.TableLayoutPanel15.Controls.Add(Me.Label30, 0, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_ArticleRate, 9, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Lbl_Ref, 9, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_NetWeightKg, 8, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_BagWeight, 7, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label33, 8, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_GrossWeight, 6, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label32, 7, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label29, 6, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Cmb_CropYear, 1, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label25, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label24, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.SlcMultiCombo_Article, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label31, 9, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_BagRate, 9, 4)
        Me.TableLayoutPanel15.Controls.Add(Me.Label27, 10, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_BagAmount, 10, 4)
        Me.TableLayoutPanel15.Controls.Add(Me.Label17, 8, 8)
        Me.TableLayoutPanel15.Controls.Add(Me.Cmb_Location, 2, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_Bags, 4, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_BagPacking, 5, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label28, 2, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label36, 5, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label26, 4, 0)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(0, 238)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 9
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(1132, 322)
        Me.TableLayoutPanel15.TabIndex = 3
        '
        'Txt_Brokery
        '
        Me.Txt_Brokery.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Brokery.Location = New System.Drawing.Point(1038, 260)
        Me.Txt_Brokery.Name = "Txt_Brokery"
        Me.Txt_Brokery.Size = New System.Drawing.Size(92, 27)
        Me.Txt_Brokery.TabIndex = 5023
        Me.Txt_Brokery.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(856, 257)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 32)
        Me.Label21.TabIndex = 13016
        Me.Label21.Text = "Brokery"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmb_Brand
        '
        Me.Cmb_Brand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Brand.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Brand.FormattingEnabled = True
        Me.Cmb_Brand.Location = New System.Drawing.Point(469, 68)
        Me.Cmb_Brand.Name = "Cmb_Brand"
        Me.Cmb_Brand.Size = New System.Drawing.Size(95, 28)
        Me.Cmb_Brand.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(469, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 65)
        Me.Label19.TabIndex = 13016
        Me.Label19.Text = "Brand"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_NetWeightMnd
        '
        Me.Txt_NetWeightMnd.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Txt_NetWeightMnd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NetWeightMnd.ForeColor = System.Drawing.Color.Black
        Me.Txt_NetWeightMnd.Location = New System.Drawing.Point(856, 100)
        Me.Txt_NetWeightMnd.Name = "Txt_NetWeightMnd"
        Me.Txt_NetWeightMnd.Size = New System.Drawing.Size(95, 27)
        Me.Txt_NetWeightMnd.TabIndex = 5023
        Me.Txt_NetWeightMnd.TabStop = False
        Me.Txt_NetWeightMnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeighbridgeCharges
        '
        Me.Txt_WeighbridgeCharges.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_WeighbridgeCharges.Location = New System.Drawing.Point(1038, 228)
        Me.Txt_WeighbridgeCharges.Name = "Txt_WeighbridgeCharges"
        Me.Txt_WeighbridgeCharges.Size = New System.Drawing.Size(92, 27)
        Me.Txt_WeighbridgeCharges.TabIndex = 15
        Me.Txt_WeighbridgeCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(856, 193)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 32)
        Me.Label10.TabIndex = 13015
        Me.Label10.Text = "Freight"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_NetAmount
        '
        Me.Txt_NetAmount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_NetAmount.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Txt_NetAmount.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NetAmount.ForeColor = System.Drawing.Color.Black
        Me.Txt_NetAmount.Location = New System.Drawing.Point(1038, 292)
        Me.Txt_NetAmount.MaxLength = 250
        Me.Txt_NetAmount.Name = "Txt_NetAmount"
        Me.Txt_NetAmount.Size = New System.Drawing.Size(92, 27)
        Me.Txt_NetAmount.TabIndex = 15
        Me.Txt_NetAmount.TabStop = False
        Me.Txt_NetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_FreightTerms
        '
        Me.Cmb_FreightTerms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FreightTerms.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FreightTerms.FormattingEnabled = True
        Me.Cmb_FreightTerms.Location = New System.Drawing.Point(957, 196)
        Me.Cmb_FreightTerms.Name = "Cmb_FreightTerms"
        Me.Cmb_FreightTerms.Size = New System.Drawing.Size(75, 28)
        Me.Cmb_FreightTerms.TabIndex = 13
        '
        'Txt_FreightAmount
        '
        Me.Txt_FreightAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightAmount.Location = New System.Drawing.Point(1038, 196)
        Me.Txt_FreightAmount.Name = "Txt_FreightAmount"
        Me.Txt_FreightAmount.Size = New System.Drawing.Size(92, 27)
        Me.Txt_FreightAmount.TabIndex = 14
        Me.Txt_FreightAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_ArticleAmount
        '
        Me.Txt_ArticleAmount.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Txt_ArticleAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ArticleAmount.ForeColor = System.Drawing.Color.Black
        Me.Txt_ArticleAmount.Location = New System.Drawing.Point(1038, 68)
        Me.Txt_ArticleAmount.MaxLength = 250
        Me.Txt_ArticleAmount.Name = "Txt_ArticleAmount"
        Me.Txt_ArticleAmount.Size = New System.Drawing.Size(92, 27)
        Me.Txt_ArticleAmount.TabIndex = 9
        Me.Txt_ArticleAmount.TabStop = False
        Me.Txt_ArticleAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Lavender
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(856, 225)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(95, 32)
        Me.Label34.TabIndex = 13015
        Me.Label34.Text = "Weighbridge"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ContactPerson
        '
        Me.Lbl_ContactPerson.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_ContactPerson.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ContactPerson.ForeColor = System.Drawing.Color.White
        Me.Lbl_ContactPerson.Location = New System.Drawing.Point(1038, 0)
        Me.Lbl_ContactPerson.Name = "Lbl_ContactPerson"
        Me.Lbl_ContactPerson.Size = New System.Drawing.Size(92, 65)
        Me.Lbl_ContactPerson.TabIndex = 5001
        Me.Lbl_ContactPerson.Text = "Article Amount"
        Me.Lbl_ContactPerson.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlcMultiCombo_BagType
        '
        Me.SlcMultiCombo_BagType.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_BagType.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_BagType.Location = New System.Drawing.Point(3, 165)
        Me.SlcMultiCombo_BagType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_BagType.MyId = ""
        Me.SlcMultiCombo_BagType.MyText = ""
        Me.SlcMultiCombo_BagType.Name = "SlcMultiCombo_BagType"
        Me.SlcMultiCombo_BagType.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_BagType.TabIndex = 10
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(3, 129)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(280, 32)
        Me.Label30.TabIndex = 13015
        Me.Label30.Text = "Bag Type"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_ArticleRate
        '
        Me.Txt_ArticleRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ArticleRate.Location = New System.Drawing.Point(957, 68)
        Me.Txt_ArticleRate.Name = "Txt_ArticleRate"
        Me.Txt_ArticleRate.Size = New System.Drawing.Size(75, 27)
        Me.Txt_ArticleRate.TabIndex = 8
        Me.Txt_ArticleRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Ref
        '
        Me.Lbl_Ref.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Ref.ForeColor = System.Drawing.Color.White
        Me.Lbl_Ref.Location = New System.Drawing.Point(957, 0)
        Me.Lbl_Ref.Name = "Lbl_Ref"
        Me.Lbl_Ref.Size = New System.Drawing.Size(75, 65)
        Me.Lbl_Ref.TabIndex = 13014
        Me.Lbl_Ref.Text = "Article Rate"
        Me.Lbl_Ref.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_NetWeightKg
        '
        Me.Txt_NetWeightKg.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Txt_NetWeightKg.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NetWeightKg.ForeColor = System.Drawing.Color.Black
        Me.Txt_NetWeightKg.Location = New System.Drawing.Point(856, 68)
        Me.Txt_NetWeightKg.Name = "Txt_NetWeightKg"
        Me.Txt_NetWeightKg.Size = New System.Drawing.Size(95, 27)
        Me.Txt_NetWeightKg.TabIndex = 7
        Me.Txt_NetWeightKg.TabStop = False
        Me.Txt_NetWeightKg.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_BagWeight
        '
        Me.Txt_BagWeight.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BagWeight.Location = New System.Drawing.Point(781, 68)
        Me.Txt_BagWeight.Name = "Txt_BagWeight"
        Me.Txt_BagWeight.Size = New System.Drawing.Size(69, 27)
        Me.Txt_BagWeight.TabIndex = 7
        Me.Txt_BagWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(856, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(95, 65)
        Me.Label33.TabIndex = 13015
        Me.Label33.Text = "Net Weight" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kg." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mnd."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_GrossWeight
        '
        Me.Txt_GrossWeight.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GrossWeight.Location = New System.Drawing.Point(697, 68)
        Me.Txt_GrossWeight.Name = "Txt_GrossWeight"
        Me.Txt_GrossWeight.Size = New System.Drawing.Size(78, 27)
        Me.Txt_GrossWeight.TabIndex = 6
        Me.Txt_GrossWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(781, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 65)
        Me.Label32.TabIndex = 13015
        Me.Label32.Text = "Bardana Wt. (Kg.)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(697, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 65)
        Me.Label29.TabIndex = 13015
        Me.Label29.Text = "Gross Weight"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmb_CropYear
        '
        Me.Cmb_CropYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CropYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CropYear.FormattingEnabled = True
        Me.Cmb_CropYear.Location = New System.Drawing.Point(289, 68)
        Me.Cmb_CropYear.Name = "Cmb_CropYear"
        Me.Cmb_CropYear.Size = New System.Drawing.Size(73, 28)
        Me.Cmb_CropYear.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(289, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 65)
        Me.Label25.TabIndex = 13015
        Me.Label25.Text = "Crop Year"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(280, 65)
        Me.Label24.TabIndex = 13015
        Me.Label24.Text = "Article Name"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlcMultiCombo_Article
        '
        Me.SlcMultiCombo_Article.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Article.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Article.Location = New System.Drawing.Point(3, 69)
        Me.SlcMultiCombo_Article.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Article.MyId = ""
        Me.SlcMultiCombo_Article.MyText = ""
        Me.SlcMultiCombo_Article.Name = "SlcMultiCombo_Article"
        Me.SlcMultiCombo_Article.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Article.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(957, 129)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 32)
        Me.Label31.TabIndex = 13015
        Me.Label31.Text = "Bag Rate"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_BagRate
        '
        Me.Txt_BagRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BagRate.Location = New System.Drawing.Point(957, 164)
        Me.Txt_BagRate.Name = "Txt_BagRate"
        Me.Txt_BagRate.Size = New System.Drawing.Size(75, 27)
        Me.Txt_BagRate.TabIndex = 11
        Me.Txt_BagRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(1038, 129)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(92, 32)
        Me.Label27.TabIndex = 5001
        Me.Label27.Text = "Bag Amount"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_BagAmount
        '
        Me.Txt_BagAmount.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.Txt_BagAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BagAmount.ForeColor = System.Drawing.Color.Black
        Me.Txt_BagAmount.Location = New System.Drawing.Point(1038, 164)
        Me.Txt_BagAmount.MaxLength = 250
        Me.Txt_BagAmount.Name = "Txt_BagAmount"
        Me.Txt_BagAmount.Size = New System.Drawing.Size(92, 27)
        Me.Txt_BagAmount.TabIndex = 12
        Me.Txt_BagAmount.TabStop = False
        Me.Txt_BagAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Lavender
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(856, 289)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 30)
        Me.Label17.TabIndex = 5033
        Me.Label17.Text = "Net Amount"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmb_Location
        '
        Me.Cmb_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Location.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Location.FormattingEnabled = True
        Me.Cmb_Location.Location = New System.Drawing.Point(368, 68)
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.Size = New System.Drawing.Size(95, 28)
        Me.Cmb_Location.TabIndex = 2
        '
        'Txt_Bags
        '
        Me.Txt_Bags.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Bags.Location = New System.Drawing.Point(570, 68)
        Me.Txt_Bags.Name = "Txt_Bags"
        Me.Txt_Bags.Size = New System.Drawing.Size(50, 27)
        Me.Txt_Bags.TabIndex = 4
        Me.Txt_Bags.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_BagPacking
        '
        Me.Txt_BagPacking.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BagPacking.Location = New System.Drawing.Point(626, 68)
        Me.Txt_BagPacking.Name = "Txt_BagPacking"
        Me.Txt_BagPacking.Size = New System.Drawing.Size(65, 27)
        Me.Txt_BagPacking.TabIndex = 5
        Me.Txt_BagPacking.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(368, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 65)
        Me.Label28.TabIndex = 13015
        Me.Label28.Text = "Location"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(626, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 65)
        Me.Label36.TabIndex = 13016
        Me.Label36.Text = "Wt./Bag (Kg.)"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(570, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 65)
        Me.Label26.TabIndex = 13015
        Me.Label26.Text = "No. of Bags"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.AutoSize = True
        Me.TableLayoutPanel8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel8.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(410, 327)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(0, 64)
        Me.TableLayoutPanel8.TabIndex = 5022
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.AutoSize = True
        Me.TableLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(325, 429)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(0, 64)
        Me.TableLayoutPanel7.TabIndex = 5021
        '
        'Tlp_1
        '
        Me.Tlp_1.AutoSize = True
        Me.Tlp_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_1.BackColor = System.Drawing.Color.White
        Me.Tlp_1.ColumnCount = 2
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.Tlp_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_1.Controls.Add(Me.Cmb_PaymentTerms, 1, 6)
        Me.Tlp_1.Controls.Add(Me.Label12, 0, 6)
        Me.Tlp_1.Controls.Add(Me.Label15, 0, 4)
        Me.Tlp_1.Controls.Add(Me.Label8, 0, 5)
        Me.Tlp_1.Controls.Add(Me.Txt_BltNo, 1, 5)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Party, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Txt_VehicleNo, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Dt_Main, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_GpNo, 1, 2)
        Me.Tlp_1.Controls.Add(Me.Label7, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_Folio, 0, 3)
        Me.Tlp_1.Location = New System.Drawing.Point(0, 9)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 7
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(404, 224)
        Me.Tlp_1.TabIndex = 0
        '
        'Cmb_PaymentTerms
        '
        Me.Cmb_PaymentTerms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PaymentTerms.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_PaymentTerms.FormattingEnabled = True
        Me.Cmb_PaymentTerms.Location = New System.Drawing.Point(121, 195)
        Me.Cmb_PaymentTerms.Name = "Cmb_PaymentTerms"
        Me.Cmb_PaymentTerms.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_PaymentTerms.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(3, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(112, 32)
        Me.Label12.TabIndex = 13015
        Me.Label12.Text = "Payment Terms"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(3, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 32)
        Me.Label15.TabIndex = 13015
        Me.Label15.Text = "Vehicle No."
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Lavender
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(3, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 32)
        Me.Label8.TabIndex = 13015
        Me.Label8.Text = "B.L.T. No."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_BltNo
        '
        Me.Txt_BltNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_BltNo.Location = New System.Drawing.Point(121, 163)
        Me.Txt_BltNo.Name = "Txt_BltNo"
        Me.Txt_BltNo.Size = New System.Drawing.Size(129, 27)
        Me.Txt_BltNo.TabIndex = 4
        Me.Txt_BltNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SlcMultiCombo_Party
        '
        Me.SlcMultiCombo_Party.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Party.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Party.Location = New System.Drawing.Point(121, 100)
        Me.SlcMultiCombo_Party.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Party.MyId = ""
        Me.SlcMultiCombo_Party.MyText = ""
        Me.SlcMultiCombo_Party.Name = "SlcMultiCombo_Party"
        Me.SlcMultiCombo_Party.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Party.TabIndex = 2
        '
        'Txt_VehicleNo
        '
        Me.Txt_VehicleNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VehicleNo.Location = New System.Drawing.Point(121, 131)
        Me.Txt_VehicleNo.Name = "Txt_VehicleNo"
        Me.Txt_VehicleNo.Size = New System.Drawing.Size(129, 27)
        Me.Txt_VehicleNo.TabIndex = 3
        Me.Txt_VehicleNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dt_Main
        '
        Me.Dt_Main.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Dt_Main.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_Main.Location = New System.Drawing.Point(121, 35)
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
        Me.Label3.Size = New System.Drawing.Size(112, 32)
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
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(112, 32)
        Me.Lbl_DisplayId.TabIndex = 1001
        Me.Lbl_DisplayId.Text = "Id"
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(121, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(88, 27)
        Me.Txt_DisplayId.TabIndex = 0
        Me.Txt_DisplayId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_GpNo
        '
        Me.Txt_GpNo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GpNo.Location = New System.Drawing.Point(121, 67)
        Me.Txt_GpNo.Name = "Txt_GpNo"
        Me.Txt_GpNo.Size = New System.Drawing.Size(129, 27)
        Me.Txt_GpNo.TabIndex = 1
        Me.Txt_GpNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Label7.Size = New System.Drawing.Size(112, 32)
        Me.Label7.TabIndex = 13015
        Me.Label7.Text = "G.P. No."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Folio
        '
        Me.Lbl_Folio.AutoSize = True
        Me.Lbl_Folio.BackColor = System.Drawing.Color.Lavender
        Me.Lbl_Folio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Folio.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Folio.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Size = New System.Drawing.Size(112, 32)
        Me.Lbl_Folio.TabIndex = 13013
        Me.Lbl_Folio.Text = "Party"
        Me.Lbl_Folio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.BackColor = System.Drawing.Color.White
        Me.Tab_mainStatus.Controls.Add(Me.Lbl_PartyNameAddressStatus)
        Me.Tab_mainStatus.Controls.Add(Me.Panel2)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1129, 586)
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
        Me.Lbl_PartyNameAddressStatus.Size = New System.Drawing.Size(761, 20)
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
        Me.Panel2.Size = New System.Drawing.Size(1419, 523)
        Me.Panel2.TabIndex = 0
        '
        'Cmd_PrintPartyLedger
        '
        Me.Cmd_PrintPartyLedger.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PrintPartyLedger.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_PrintPartyLedger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PrintPartyLedger.ForeColor = System.Drawing.Color.White
        Me.Cmd_PrintPartyLedger.Location = New System.Drawing.Point(1058, 4)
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
        Me.Cmd_ShowPartyHistory.Location = New System.Drawing.Point(1089, 4)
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
        Me.Grd_PartyHistory.Size = New System.Drawing.Size(1137, 454)
        Me.Grd_PartyHistory.TabIndex = 204
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.SlcMultiCombo_ArticleFind)
        Me.Tab_mainList.Controls.Add(Me.Label11)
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
        Me.Tab_mainList.Size = New System.Drawing.Size(1129, 586)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_ArticleFind
        '
        Me.SlcMultiCombo_ArticleFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ArticleFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ArticleFind.Location = New System.Drawing.Point(444, 60)
        Me.SlcMultiCombo_ArticleFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ArticleFind.MyId = ""
        Me.SlcMultiCombo_ArticleFind.MyText = ""
        Me.SlcMultiCombo_ArticleFind.Name = "SlcMultiCombo_ArticleFind"
        Me.SlcMultiCombo_ArticleFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ArticleFind.TabIndex = 231
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label11.Location = New System.Drawing.Point(392, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 20)
        Me.Label11.TabIndex = 232
        Me.Label11.Text = "Article"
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
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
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
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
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
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(730, 23)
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
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(392, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 20)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "Party"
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
        Me.Label13.ForeColor = System.Drawing.Color.DarkBlue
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
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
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
        Me.Grd_Results.Size = New System.Drawing.Size(1035, 417)
        Me.Grd_Results.TabIndex = 7
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1129, 586)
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
        Me.Grd_Setup.Size = New System.Drawing.Size(1123, 580)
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
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 763)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1153, 37)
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
        'TableLayoutPanel3
        '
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
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(173, 3)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(129, 27)
        Me.TextBox3.TabIndex = 5006
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.TabIndex = 13015
        Me.Label9.Text = "G.P. No."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_PurchaseRice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1153, 800)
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
        Me.Name = "Frm_PurchaseRice"
        Me.Text = "Frm_AssetDefinitions"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel_Pics.ResumeLayout(False)
        Me.Panel_Pics.PerformLayout()
        Me.Tb_Pics.ResumeLayout(False)
        Me.Tb_Pics.PerformLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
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
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
