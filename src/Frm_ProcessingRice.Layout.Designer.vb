Partial Class Frm_ProcessingRice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ProcessingRice))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Flp_Detail = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel_Input = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingInput = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_Input = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_Input = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_Input = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_Input = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Input = New System.Windows.Forms.DataGridView()
        Me.Panel_OutputBy = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingOutputBy = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_OutputBy = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_OutputBy = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_OutputBy = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_OutputBy = New System.Windows.Forms.ToolStripButton()
        Me.Grd_OutputBy = New System.Windows.Forms.DataGridView()
        Me.Panel_OutputCore = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingOutputCore = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_OutputCore = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_OutputCore = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_OutputCore = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_OutputCore = New System.Windows.Forms.ToolStripButton()
        Me.Grd_OutputCore = New System.Windows.Forms.DataGridView()
        Me.Panel_Loading = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingLoading = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_Loading = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_Loading = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_Loading = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_Loading = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Loading = New System.Windows.Forms.DataGridView()
        Me.Panel_Services = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingServices = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_Services = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_Services = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_Services = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_Services = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Services = New System.Windows.Forms.DataGridView()
        Me.Panel_DustPowder = New System.Windows.Forms.Panel()
        Me.Lbl_HeadingDustPowder = New System.Windows.Forms.Label()
        Me.Tb_AddDeleteEdit_DustPowder = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add_DustPowder = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete_DustPowder = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit_DustPowder = New System.Windows.Forms.ToolStripButton()
        Me.Grd_DustPowder = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Loss_Weight = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_OutputCoreProduct_Weight = New System.Windows.Forms.Label()
        Me.Txt_OutputByProduct_Weight = New System.Windows.Forms.Label()
        Me.Txt_InputWeight = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_OutputByProduct_Percent = New System.Windows.Forms.Label()
        Me.Txt_OutputCoreProduct_Percent = New System.Windows.Forms.Label()
        Me.Txt_Loss_Percent = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_Output_Weight = New System.Windows.Forms.Label()
        Me.Txt_Output_Percent = New System.Windows.Forms.Label()
        Me.Panel_Pics = New System.Windows.Forms.Panel()
        Me.Tb_Pics = New System.Windows.Forms.ToolStrip()
        Me.Tb_PicsAdd = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDelete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_PicsDownload = New System.Windows.Forms.ToolStripButton()
        Me.Grd_Pics = New System.Windows.Forms.DataGridView()
        Me.Lbl_Pics = New System.Windows.Forms.Label()
        Me.Tlp_1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ProcessJobType = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Dt_Main = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_Folio = New System.Windows.Forms.Label()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.SlcMultiCombo_ProcessingCont = New slcMultiCombo.slcMultiCombo()
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage()
        Me.Lbl_PartyNameAddressStatus = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Cmd_PrintPartyLedger = New System.Windows.Forms.Button()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyHistory = New System.Windows.Forms.Button()
        Me.Lbl_PartyHistory = New System.Windows.Forms.Label()
        Me.Grd_PartyHistory = New System.Windows.Forms.DataGridView()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Cmb_FindProcessJobType = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_FindProcessingCont = New slcMultiCombo.slcMultiCombo()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_FindCustomer = New slcMultiCombo.slcMultiCombo()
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
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Txt_RiceMillingCharges = New System.Windows.Forms.Label()
        Me.Txt_RiceMillingExtraCharges = New System.Windows.Forms.Label()
        Me.Txt_RiceMillingDustPowderValue = New System.Windows.Forms.Label()
        Me.Txt_RiceMillingContBill = New System.Windows.Forms.Label()
        Me.Tb_Main.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.Flp_Detail.SuspendLayout()
        Me.Panel_Input.SuspendLayout()
        Me.Tb_AddDeleteEdit_Input.SuspendLayout()
        CType(Me.Grd_Input, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_OutputBy.SuspendLayout()
        Me.Tb_AddDeleteEdit_OutputBy.SuspendLayout()
        CType(Me.Grd_OutputBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_OutputCore.SuspendLayout()
        Me.Tb_AddDeleteEdit_OutputCore.SuspendLayout()
        CType(Me.Grd_OutputCore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Loading.SuspendLayout()
        Me.Tb_AddDeleteEdit_Loading.SuspendLayout()
        CType(Me.Grd_Loading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Services.SuspendLayout()
        Me.Tb_AddDeleteEdit_Services.SuspendLayout()
        CType(Me.Grd_Services, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DustPowder.SuspendLayout()
        Me.Tb_AddDeleteEdit_DustPowder.SuspendLayout()
        CType(Me.Grd_DustPowder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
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
        Me.Tb_Main.Location = New System.Drawing.Point(1074, -1)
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1185, 34)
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
        Me.Tab_Main.Size = New System.Drawing.Size(1168, 646)
        Me.Tab_Main.TabIndex = 13070
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.Flp_Detail)
        Me.Tab_mainEntry.Controls.Add(Me.TableLayoutPanel1)
        Me.Tab_mainEntry.Controls.Add(Me.Panel_Pics)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1160, 608)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'Flp_Detail
        '
        Me.Flp_Detail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_Detail.AutoScroll = True
        Me.Flp_Detail.Controls.Add(Me.Panel_Input)
        Me.Flp_Detail.Controls.Add(Me.Panel_OutputBy)
        Me.Flp_Detail.Controls.Add(Me.Panel_OutputCore)
        Me.Flp_Detail.Controls.Add(Me.Panel_Loading)
        Me.Flp_Detail.Controls.Add(Me.Panel_Services)
        Me.Flp_Detail.Controls.Add(Me.Panel_DustPowder)
        Me.Flp_Detail.Location = New System.Drawing.Point(6, 180)
        Me.Flp_Detail.Name = "Flp_Detail"
        Me.Flp_Detail.Size = New System.Drawing.Size(1151, 422)
        Me.Flp_Detail.TabIndex = 5011
        '
        'Panel_Input
        '
        Me.Panel_Input.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Input.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Input.Controls.Add(Me.Lbl_HeadingInput)
        Me.Panel_Input.Controls.Add(Me.Tb_AddDeleteEdit_Input)
        Me.Panel_Input.Controls.Add(Me.Grd_Input)
        Me.Panel_Input.Location = New System.Drawing.Point(3, 3)
        Me.Panel_Input.Name = "Panel_Input"
        Me.Panel_Input.Size = New System.Drawing.Size(1122, 71)
        Me.Panel_Input.TabIndex = 5007
        '
        'Lbl_HeadingInput
        '
        Me.Lbl_HeadingInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingInput.BackColor = System.Drawing.Color.ForestGreen
        Me.Lbl_HeadingInput.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingInput.ForeColor = System.Drawing.Color.White
        Me.Lbl_HeadingInput.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingInput.Name = "Lbl_HeadingInput"
        Me.Lbl_HeadingInput.Size = New System.Drawing.Size(1122, 24)
        Me.Lbl_HeadingInput.TabIndex = 1002
        Me.Lbl_HeadingInput.Text = "Rice/Paddy Input Details"
        Me.Lbl_HeadingInput.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_Input
        '
        Me.Tb_AddDeleteEdit_Input.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_Input.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_Input.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_Input, Me.Tb_Delete_Input, Me.Tb_Edit_Input})
        Me.Tb_AddDeleteEdit_Input.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_Input.Name = "Tb_AddDeleteEdit_Input"
        Me.Tb_AddDeleteEdit_Input.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_Input.TabIndex = 0
        Me.Tb_AddDeleteEdit_Input.Text = "ToolStrip1"
        '
        'Tb_Add_Input
        '
        Me.Tb_Add_Input.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_Input.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_Input.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_Input.Image = CType(resources.GetObject("Tb_Add_Input.Image"), System.Drawing.Image)
        Me.Tb_Add_Input.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_Input.Name = "Tb_Add_Input"
        Me.Tb_Add_Input.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_Input.Text = "&Add"
        '
        'Tb_Delete_Input
        '
        Me.Tb_Delete_Input.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_Input.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_Input.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_Input.Image = CType(resources.GetObject("Tb_Delete_Input.Image"), System.Drawing.Image)
        Me.Tb_Delete_Input.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_Input.Name = "Tb_Delete_Input"
        Me.Tb_Delete_Input.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_Input.Text = "&Delete"
        '
        'Tb_Edit_Input
        '
        Me.Tb_Edit_Input.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_Input.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_Input.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_Input.Image = CType(resources.GetObject("Tb_Edit_Input.Image"), System.Drawing.Image)
        Me.Tb_Edit_Input.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_Input.Name = "Tb_Edit_Input"
        Me.Tb_Edit_Input.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_Input.Text = "&Edit"
        '
        'Grd_Input
        '
        Me.Grd_Input.AllowUserToAddRows = False
        Me.Grd_Input.AllowUserToDeleteRows = False
        Me.Grd_Input.AllowUserToResizeColumns = False
        Me.Grd_Input.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Input.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Input.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Input.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.Grd_Input.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Input.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Input.GridColor = System.Drawing.Color.White
        Me.Grd_Input.Location = New System.Drawing.Point(3, 56)
        Me.Grd_Input.MultiSelect = False
        Me.Grd_Input.Name = "Grd_Input"
        Me.Grd_Input.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Input.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Input.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.Grd_Input.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Input.ShowCellErrors = False
        Me.Grd_Input.ShowEditingIcon = False
        Me.Grd_Input.ShowRowErrors = False
        Me.Grd_Input.Size = New System.Drawing.Size(1116, 9)
        Me.Grd_Input.TabIndex = 2
        Me.Grd_Input.TabStop = False
        '
        'Panel_OutputBy
        '
        Me.Panel_OutputBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_OutputBy.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_OutputBy.Controls.Add(Me.Lbl_HeadingOutputBy)
        Me.Panel_OutputBy.Controls.Add(Me.Tb_AddDeleteEdit_OutputBy)
        Me.Panel_OutputBy.Controls.Add(Me.Grd_OutputBy)
        Me.Panel_OutputBy.Location = New System.Drawing.Point(3, 80)
        Me.Panel_OutputBy.Name = "Panel_OutputBy"
        Me.Panel_OutputBy.Size = New System.Drawing.Size(1122, 71)
        Me.Panel_OutputBy.TabIndex = 5008
        '
        'Lbl_HeadingOutputBy
        '
        Me.Lbl_HeadingOutputBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingOutputBy.BackColor = System.Drawing.Color.DodgerBlue
        Me.Lbl_HeadingOutputBy.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingOutputBy.ForeColor = System.Drawing.Color.White
        Me.Lbl_HeadingOutputBy.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingOutputBy.Name = "Lbl_HeadingOutputBy"
        Me.Lbl_HeadingOutputBy.Size = New System.Drawing.Size(1122, 24)
        Me.Lbl_HeadingOutputBy.TabIndex = 1002
        Me.Lbl_HeadingOutputBy.Text = "By-Products Output Details"
        Me.Lbl_HeadingOutputBy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_OutputBy
        '
        Me.Tb_AddDeleteEdit_OutputBy.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_OutputBy.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_OutputBy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_OutputBy, Me.Tb_Delete_OutputBy, Me.Tb_Edit_OutputBy})
        Me.Tb_AddDeleteEdit_OutputBy.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_OutputBy.Name = "Tb_AddDeleteEdit_OutputBy"
        Me.Tb_AddDeleteEdit_OutputBy.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_OutputBy.TabIndex = 0
        Me.Tb_AddDeleteEdit_OutputBy.Text = "ToolStrip1"
        '
        'Tb_Add_OutputBy
        '
        Me.Tb_Add_OutputBy.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_OutputBy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_OutputBy.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_OutputBy.Image = CType(resources.GetObject("Tb_Add_OutputBy.Image"), System.Drawing.Image)
        Me.Tb_Add_OutputBy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_OutputBy.Name = "Tb_Add_OutputBy"
        Me.Tb_Add_OutputBy.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_OutputBy.Text = "&Add"
        '
        'Tb_Delete_OutputBy
        '
        Me.Tb_Delete_OutputBy.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_OutputBy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_OutputBy.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_OutputBy.Image = CType(resources.GetObject("Tb_Delete_OutputBy.Image"), System.Drawing.Image)
        Me.Tb_Delete_OutputBy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_OutputBy.Name = "Tb_Delete_OutputBy"
        Me.Tb_Delete_OutputBy.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_OutputBy.Text = "&Delete"
        '
        'Tb_Edit_OutputBy
        '
        Me.Tb_Edit_OutputBy.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_OutputBy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_OutputBy.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_OutputBy.Image = CType(resources.GetObject("Tb_Edit_OutputBy.Image"), System.Drawing.Image)
        Me.Tb_Edit_OutputBy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_OutputBy.Name = "Tb_Edit_OutputBy"
        Me.Tb_Edit_OutputBy.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_OutputBy.Text = "&Edit"
        '
        'Grd_OutputBy
        '
        Me.Grd_OutputBy.AllowUserToAddRows = False
        Me.Grd_OutputBy.AllowUserToDeleteRows = False
        Me.Grd_OutputBy.AllowUserToResizeColumns = False
        Me.Grd_OutputBy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_OutputBy.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_OutputBy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OutputBy.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.Grd_OutputBy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_OutputBy.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_OutputBy.GridColor = System.Drawing.Color.White
        Me.Grd_OutputBy.Location = New System.Drawing.Point(3, 56)
        Me.Grd_OutputBy.MultiSelect = False
        Me.Grd_OutputBy.Name = "Grd_OutputBy"
        Me.Grd_OutputBy.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OutputBy.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_OutputBy.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.Grd_OutputBy.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_OutputBy.ShowCellErrors = False
        Me.Grd_OutputBy.ShowEditingIcon = False
        Me.Grd_OutputBy.ShowRowErrors = False
        Me.Grd_OutputBy.Size = New System.Drawing.Size(1116, 9)
        Me.Grd_OutputBy.TabIndex = 2
        Me.Grd_OutputBy.TabStop = False
        '
        'Panel_OutputCore
        '
        Me.Panel_OutputCore.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_OutputCore.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_OutputCore.Controls.Add(Me.Lbl_HeadingOutputCore)
        Me.Panel_OutputCore.Controls.Add(Me.Tb_AddDeleteEdit_OutputCore)
        Me.Panel_OutputCore.Controls.Add(Me.Grd_OutputCore)
        Me.Panel_OutputCore.Location = New System.Drawing.Point(3, 157)
        Me.Panel_OutputCore.Name = "Panel_OutputCore"
        Me.Panel_OutputCore.Size = New System.Drawing.Size(1122, 71)
        Me.Panel_OutputCore.TabIndex = 5009
        '
        'Lbl_HeadingOutputCore
        '
        Me.Lbl_HeadingOutputCore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingOutputCore.BackColor = System.Drawing.Color.DodgerBlue
        Me.Lbl_HeadingOutputCore.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingOutputCore.ForeColor = System.Drawing.Color.White
        Me.Lbl_HeadingOutputCore.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingOutputCore.Name = "Lbl_HeadingOutputCore"
        Me.Lbl_HeadingOutputCore.Size = New System.Drawing.Size(1122, 24)
        Me.Lbl_HeadingOutputCore.TabIndex = 1002
        Me.Lbl_HeadingOutputCore.Text = "Rice Output Details"
        Me.Lbl_HeadingOutputCore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_OutputCore
        '
        Me.Tb_AddDeleteEdit_OutputCore.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_OutputCore.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_OutputCore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_OutputCore, Me.Tb_Delete_OutputCore, Me.Tb_Edit_OutputCore})
        Me.Tb_AddDeleteEdit_OutputCore.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_OutputCore.Name = "Tb_AddDeleteEdit_OutputCore"
        Me.Tb_AddDeleteEdit_OutputCore.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_OutputCore.TabIndex = 0
        Me.Tb_AddDeleteEdit_OutputCore.Text = "ToolStrip1"
        '
        'Tb_Add_OutputCore
        '
        Me.Tb_Add_OutputCore.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_OutputCore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_OutputCore.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_OutputCore.Image = CType(resources.GetObject("Tb_Add_OutputCore.Image"), System.Drawing.Image)
        Me.Tb_Add_OutputCore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_OutputCore.Name = "Tb_Add_OutputCore"
        Me.Tb_Add_OutputCore.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_OutputCore.Text = "&Add"
        '
        'Tb_Delete_OutputCore
        '
        Me.Tb_Delete_OutputCore.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_OutputCore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_OutputCore.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_OutputCore.Image = CType(resources.GetObject("Tb_Delete_OutputCore.Image"), System.Drawing.Image)
        Me.Tb_Delete_OutputCore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_OutputCore.Name = "Tb_Delete_OutputCore"
        Me.Tb_Delete_OutputCore.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_OutputCore.Text = "&Delete"
        '
        'Tb_Edit_OutputCore
        '
        Me.Tb_Edit_OutputCore.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_OutputCore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_OutputCore.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_OutputCore.Image = CType(resources.GetObject("Tb_Edit_OutputCore.Image"), System.Drawing.Image)
        Me.Tb_Edit_OutputCore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_OutputCore.Name = "Tb_Edit_OutputCore"
        Me.Tb_Edit_OutputCore.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_OutputCore.Text = "&Edit"
        '
        'Grd_OutputCore
        '
        Me.Grd_OutputCore.AllowUserToAddRows = False
        Me.Grd_OutputCore.AllowUserToDeleteRows = False
        Me.Grd_OutputCore.AllowUserToResizeColumns = False
        Me.Grd_OutputCore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_OutputCore.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_OutputCore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OutputCore.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.Grd_OutputCore.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_OutputCore.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_OutputCore.GridColor = System.Drawing.Color.White
        Me.Grd_OutputCore.Location = New System.Drawing.Point(3, 58)
        Me.Grd_OutputCore.MultiSelect = False
        Me.Grd_OutputCore.Name = "Grd_OutputCore"
        Me.Grd_OutputCore.ReadOnly = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_OutputCore.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_OutputCore.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.Grd_OutputCore.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_OutputCore.ShowCellErrors = False
        Me.Grd_OutputCore.ShowEditingIcon = False
        Me.Grd_OutputCore.ShowRowErrors = False
        Me.Grd_OutputCore.Size = New System.Drawing.Size(1116, 9)
        Me.Grd_OutputCore.TabIndex = 2
        Me.Grd_OutputCore.TabStop = False
        '
        'Panel_Loading
        '
        Me.Panel_Loading.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Loading.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Loading.Controls.Add(Me.Lbl_HeadingLoading)
        Me.Panel_Loading.Controls.Add(Me.Tb_AddDeleteEdit_Loading)
        Me.Panel_Loading.Controls.Add(Me.Grd_Loading)
        Me.Panel_Loading.Location = New System.Drawing.Point(3, 234)
        Me.Panel_Loading.Name = "Panel_Loading"
        Me.Panel_Loading.Size = New System.Drawing.Size(1122, 71)
        Me.Panel_Loading.TabIndex = 5010
        '
        'Lbl_HeadingLoading
        '
        Me.Lbl_HeadingLoading.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingLoading.BackColor = System.Drawing.Color.Coral
        Me.Lbl_HeadingLoading.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingLoading.ForeColor = System.Drawing.Color.White
        Me.Lbl_HeadingLoading.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingLoading.Name = "Lbl_HeadingLoading"
        Me.Lbl_HeadingLoading.Size = New System.Drawing.Size(1122, 24)
        Me.Lbl_HeadingLoading.TabIndex = 1002
        Me.Lbl_HeadingLoading.Text = "Loading Details"
        Me.Lbl_HeadingLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_Loading
        '
        Me.Tb_AddDeleteEdit_Loading.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_Loading.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_Loading.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_Loading, Me.Tb_Delete_Loading, Me.Tb_Edit_Loading})
        Me.Tb_AddDeleteEdit_Loading.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_Loading.Name = "Tb_AddDeleteEdit_Loading"
        Me.Tb_AddDeleteEdit_Loading.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_Loading.TabIndex = 0
        Me.Tb_AddDeleteEdit_Loading.Text = "ToolStrip1"
        '
        'Tb_Add_Loading
        '
        Me.Tb_Add_Loading.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_Loading.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_Loading.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_Loading.Image = CType(resources.GetObject("Tb_Add_Loading.Image"), System.Drawing.Image)
        Me.Tb_Add_Loading.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_Loading.Name = "Tb_Add_Loading"
        Me.Tb_Add_Loading.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_Loading.Text = "&Add"
        '
        'Tb_Delete_Loading
        '
        Me.Tb_Delete_Loading.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_Loading.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_Loading.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_Loading.Image = CType(resources.GetObject("Tb_Delete_Loading.Image"), System.Drawing.Image)
        Me.Tb_Delete_Loading.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_Loading.Name = "Tb_Delete_Loading"
        Me.Tb_Delete_Loading.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_Loading.Text = "&Delete"
        '
        'Tb_Edit_Loading
        '
        Me.Tb_Edit_Loading.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_Loading.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_Loading.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_Loading.Image = CType(resources.GetObject("Tb_Edit_Loading.Image"), System.Drawing.Image)
        Me.Tb_Edit_Loading.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_Loading.Name = "Tb_Edit_Loading"
        Me.Tb_Edit_Loading.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_Loading.Text = "&Edit"
        '
        'Grd_Loading
        '
        Me.Grd_Loading.AllowUserToAddRows = False
        Me.Grd_Loading.AllowUserToDeleteRows = False
        Me.Grd_Loading.AllowUserToResizeColumns = False
        Me.Grd_Loading.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Loading.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Loading.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Loading.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.Grd_Loading.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Loading.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Loading.GridColor = System.Drawing.Color.White
        Me.Grd_Loading.Location = New System.Drawing.Point(3, 56)
        Me.Grd_Loading.MultiSelect = False
        Me.Grd_Loading.Name = "Grd_Loading"
        Me.Grd_Loading.ReadOnly = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Loading.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Loading.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.Grd_Loading.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Loading.ShowCellErrors = False
        Me.Grd_Loading.ShowEditingIcon = False
        Me.Grd_Loading.ShowRowErrors = False
        Me.Grd_Loading.Size = New System.Drawing.Size(1116, 12)
        Me.Grd_Loading.TabIndex = 2
        Me.Grd_Loading.TabStop = False
        '
        'Panel_Services
        '
        Me.Panel_Services.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Services.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Services.Controls.Add(Me.Lbl_HeadingServices)
        Me.Panel_Services.Controls.Add(Me.Tb_AddDeleteEdit_Services)
        Me.Panel_Services.Controls.Add(Me.Grd_Services)
        Me.Panel_Services.Location = New System.Drawing.Point(3, 311)
        Me.Panel_Services.Name = "Panel_Services"
        Me.Panel_Services.Size = New System.Drawing.Size(1122, 71)
        Me.Panel_Services.TabIndex = 5011
        '
        'Lbl_HeadingServices
        '
        Me.Lbl_HeadingServices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingServices.BackColor = System.Drawing.Color.DimGray
        Me.Lbl_HeadingServices.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingServices.ForeColor = System.Drawing.Color.White
        Me.Lbl_HeadingServices.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingServices.Name = "Lbl_HeadingServices"
        Me.Lbl_HeadingServices.Size = New System.Drawing.Size(1122, 24)
        Me.Lbl_HeadingServices.TabIndex = 1002
        Me.Lbl_HeadingServices.Text = "Extra Charges Charged by Rice Processing Cont."
        Me.Lbl_HeadingServices.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_Services
        '
        Me.Tb_AddDeleteEdit_Services.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_Services.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_Services.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_Services, Me.Tb_Delete_Services, Me.Tb_Edit_Services})
        Me.Tb_AddDeleteEdit_Services.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_Services.Name = "Tb_AddDeleteEdit_Services"
        Me.Tb_AddDeleteEdit_Services.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_Services.TabIndex = 0
        Me.Tb_AddDeleteEdit_Services.Text = "ToolStrip1"
        '
        'Tb_Add_Services
        '
        Me.Tb_Add_Services.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_Services.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_Services.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_Services.Image = CType(resources.GetObject("Tb_Add_Services.Image"), System.Drawing.Image)
        Me.Tb_Add_Services.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_Services.Name = "Tb_Add_Services"
        Me.Tb_Add_Services.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_Services.Text = "&Add"
        '
        'Tb_Delete_Services
        '
        Me.Tb_Delete_Services.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_Services.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_Services.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_Services.Image = CType(resources.GetObject("Tb_Delete_Services.Image"), System.Drawing.Image)
        Me.Tb_Delete_Services.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_Services.Name = "Tb_Delete_Services"
        Me.Tb_Delete_Services.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_Services.Text = "&Delete"
        '
        'Tb_Edit_Services
        '
        Me.Tb_Edit_Services.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_Services.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_Services.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_Services.Image = CType(resources.GetObject("Tb_Edit_Services.Image"), System.Drawing.Image)
        Me.Tb_Edit_Services.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_Services.Name = "Tb_Edit_Services"
        Me.Tb_Edit_Services.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_Services.Text = "&Edit"
        '
        'Grd_Services
        '
        Me.Grd_Services.AllowUserToAddRows = False
        Me.Grd_Services.AllowUserToDeleteRows = False
        Me.Grd_Services.AllowUserToResizeColumns = False
        Me.Grd_Services.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Services.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Services.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Services.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.Grd_Services.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Services.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Services.GridColor = System.Drawing.Color.White
        Me.Grd_Services.Location = New System.Drawing.Point(3, 56)
        Me.Grd_Services.MultiSelect = False
        Me.Grd_Services.Name = "Grd_Services"
        Me.Grd_Services.ReadOnly = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Services.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Services.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.Grd_Services.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Services.ShowCellErrors = False
        Me.Grd_Services.ShowEditingIcon = False
        Me.Grd_Services.ShowRowErrors = False
        Me.Grd_Services.Size = New System.Drawing.Size(1116, 12)
        Me.Grd_Services.TabIndex = 2
        Me.Grd_Services.TabStop = False
        '
        'Panel_DustPowder
        '
        Me.Panel_DustPowder.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_DustPowder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_DustPowder.Controls.Add(Me.Lbl_HeadingDustPowder)
        Me.Panel_DustPowder.Controls.Add(Me.Tb_AddDeleteEdit_DustPowder)
        Me.Panel_DustPowder.Controls.Add(Me.Grd_DustPowder)
        Me.Panel_DustPowder.Location = New System.Drawing.Point(3, 388)
        Me.Panel_DustPowder.Name = "Panel_DustPowder"
        Me.Panel_DustPowder.Size = New System.Drawing.Size(1122, 71)
        Me.Panel_DustPowder.TabIndex = 5012
        '
        'Lbl_HeadingDustPowder
        '
        Me.Lbl_HeadingDustPowder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadingDustPowder.BackColor = System.Drawing.Color.LightGray
        Me.Lbl_HeadingDustPowder.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_HeadingDustPowder.ForeColor = System.Drawing.Color.Black
        Me.Lbl_HeadingDustPowder.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadingDustPowder.Name = "Lbl_HeadingDustPowder"
        Me.Lbl_HeadingDustPowder.Size = New System.Drawing.Size(1122, 24)
        Me.Lbl_HeadingDustPowder.TabIndex = 1002
        Me.Lbl_HeadingDustPowder.Text = "Dust/Powder Adjusted by Rice Processing Cont."
        Me.Lbl_HeadingDustPowder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEdit_DustPowder
        '
        Me.Tb_AddDeleteEdit_DustPowder.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEdit_DustPowder.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEdit_DustPowder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add_DustPowder, Me.Tb_Delete_DustPowder, Me.Tb_Edit_DustPowder})
        Me.Tb_AddDeleteEdit_DustPowder.Location = New System.Drawing.Point(3, 30)
        Me.Tb_AddDeleteEdit_DustPowder.Name = "Tb_AddDeleteEdit_DustPowder"
        Me.Tb_AddDeleteEdit_DustPowder.Size = New System.Drawing.Size(111, 25)
        Me.Tb_AddDeleteEdit_DustPowder.TabIndex = 0
        Me.Tb_AddDeleteEdit_DustPowder.Text = "ToolStrip1"
        '
        'Tb_Add_DustPowder
        '
        Me.Tb_Add_DustPowder.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Add_DustPowder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Add_DustPowder.ForeColor = System.Drawing.Color.White
        Me.Tb_Add_DustPowder.Image = CType(resources.GetObject("Tb_Add_DustPowder.Image"), System.Drawing.Image)
        Me.Tb_Add_DustPowder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Add_DustPowder.Name = "Tb_Add_DustPowder"
        Me.Tb_Add_DustPowder.Size = New System.Drawing.Size(33, 22)
        Me.Tb_Add_DustPowder.Text = "&Add"
        '
        'Tb_Delete_DustPowder
        '
        Me.Tb_Delete_DustPowder.BackColor = System.Drawing.Color.OldLace
        Me.Tb_Delete_DustPowder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Delete_DustPowder.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Delete_DustPowder.Image = CType(resources.GetObject("Tb_Delete_DustPowder.Image"), System.Drawing.Image)
        Me.Tb_Delete_DustPowder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Delete_DustPowder.Name = "Tb_Delete_DustPowder"
        Me.Tb_Delete_DustPowder.Size = New System.Drawing.Size(44, 22)
        Me.Tb_Delete_DustPowder.Text = "&Delete"
        '
        'Tb_Edit_DustPowder
        '
        Me.Tb_Edit_DustPowder.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Edit_DustPowder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Edit_DustPowder.ForeColor = System.Drawing.Color.White
        Me.Tb_Edit_DustPowder.Image = CType(resources.GetObject("Tb_Edit_DustPowder.Image"), System.Drawing.Image)
        Me.Tb_Edit_DustPowder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Edit_DustPowder.Name = "Tb_Edit_DustPowder"
        Me.Tb_Edit_DustPowder.Size = New System.Drawing.Size(31, 22)
        Me.Tb_Edit_DustPowder.Text = "&Edit"
        '
        'Grd_DustPowder
        '
        Me.Grd_DustPowder.AllowUserToAddRows = False
        Me.Grd_DustPowder.AllowUserToDeleteRows = False
        Me.Grd_DustPowder.AllowUserToResizeColumns = False
        Me.Grd_DustPowder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_DustPowder.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_DustPowder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_DustPowder.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.Grd_DustPowder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_DustPowder.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_DustPowder.GridColor = System.Drawing.Color.White
        Me.Grd_DustPowder.Location = New System.Drawing.Point(3, 56)
        Me.Grd_DustPowder.MultiSelect = False
        Me.Grd_DustPowder.Name = "Grd_DustPowder"
        Me.Grd_DustPowder.ReadOnly = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_DustPowder.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_DustPowder.RowsDefaultCellStyle = DataGridViewCellStyle30
        Me.Grd_DustPowder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_DustPowder.ShowCellErrors = False
        Me.Grd_DustPowder.ShowEditingIcon = False
        Me.Grd_DustPowder.ShowRowErrors = False
        Me.Grd_DustPowder.Size = New System.Drawing.Size(1116, 12)
        Me.Grd_DustPowder.TabIndex = 2
        Me.Grd_DustPowder.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Loss_Weight, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_OutputCoreProduct_Weight, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_OutputByProduct_Weight, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_InputWeight, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_OutputByProduct_Percent, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_OutputCoreProduct_Percent, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Loss_Percent, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Output_Weight, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_Output_Percent, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_RiceMillingCharges, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_RiceMillingExtraCharges, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_RiceMillingDustPowderValue, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Txt_RiceMillingContBill, 5, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(472, 9)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(800, 160)
        Me.TableLayoutPanel1.TabIndex = 5006
        '
        'Txt_Loss_Weight
        '
        Me.Txt_Loss_Weight.AutoSize = True
        Me.Txt_Loss_Weight.BackColor = System.Drawing.Color.DarkRed
        Me.Txt_Loss_Weight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Loss_Weight.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_Loss_Weight.ForeColor = System.Drawing.Color.White
        Me.Txt_Loss_Weight.Location = New System.Drawing.Point(253, 128)
        Me.Txt_Loss_Weight.Name = "Txt_Loss_Weight"
        Me.Txt_Loss_Weight.Size = New System.Drawing.Size(104, 32)
        Me.Txt_Loss_Weight.TabIndex = 5010
        Me.Txt_Loss_Weight.Text = "0.00"
        Me.Txt_Loss_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.DarkRed
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(3, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(244, 32)
        Me.Label21.TabIndex = 13015
        Me.Label21.Text = "Loss Weight (Kg.) / %age"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_OutputCoreProduct_Weight
        '
        Me.Txt_OutputCoreProduct_Weight.AutoSize = True
        Me.Txt_OutputCoreProduct_Weight.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_OutputCoreProduct_Weight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_OutputCoreProduct_Weight.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_OutputCoreProduct_Weight.ForeColor = System.Drawing.Color.White
        Me.Txt_OutputCoreProduct_Weight.Location = New System.Drawing.Point(253, 64)
        Me.Txt_OutputCoreProduct_Weight.Name = "Txt_OutputCoreProduct_Weight"
        Me.Txt_OutputCoreProduct_Weight.Size = New System.Drawing.Size(104, 32)
        Me.Txt_OutputCoreProduct_Weight.TabIndex = 5009
        Me.Txt_OutputCoreProduct_Weight.Text = "0.00"
        Me.Txt_OutputCoreProduct_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_OutputByProduct_Weight
        '
        Me.Txt_OutputByProduct_Weight.AutoSize = True
        Me.Txt_OutputByProduct_Weight.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_OutputByProduct_Weight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_OutputByProduct_Weight.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_OutputByProduct_Weight.ForeColor = System.Drawing.Color.White
        Me.Txt_OutputByProduct_Weight.Location = New System.Drawing.Point(253, 32)
        Me.Txt_OutputByProduct_Weight.Name = "Txt_OutputByProduct_Weight"
        Me.Txt_OutputByProduct_Weight.Size = New System.Drawing.Size(104, 32)
        Me.Txt_OutputByProduct_Weight.TabIndex = 5008
        Me.Txt_OutputByProduct_Weight.Text = "0.00"
        Me.Txt_OutputByProduct_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_InputWeight
        '
        Me.Txt_InputWeight.AutoSize = True
        Me.Txt_InputWeight.BackColor = System.Drawing.Color.ForestGreen
        Me.Txt_InputWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_InputWeight.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_InputWeight.ForeColor = System.Drawing.Color.White
        Me.Txt_InputWeight.Location = New System.Drawing.Point(253, 0)
        Me.Txt_InputWeight.Name = "Txt_InputWeight"
        Me.Txt_InputWeight.Size = New System.Drawing.Size(104, 32)
        Me.Txt_InputWeight.TabIndex = 5007
        Me.Txt_InputWeight.Text = "0.00"
        Me.Txt_InputWeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Label10.Text = "Rice Weight (Kg.) / %age"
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
        Me.Label11.Text = "By-Product Weight (Kg.) / %age"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.ForestGreen
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(244, 32)
        Me.Label15.TabIndex = 1001
        Me.Label15.Text = "Input Weight (Kg.)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_OutputByProduct_Percent
        '
        Me.Txt_OutputByProduct_Percent.AutoSize = True
        Me.Txt_OutputByProduct_Percent.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_OutputByProduct_Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_OutputByProduct_Percent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_OutputByProduct_Percent.ForeColor = System.Drawing.Color.White
        Me.Txt_OutputByProduct_Percent.Location = New System.Drawing.Point(363, 32)
        Me.Txt_OutputByProduct_Percent.Name = "Txt_OutputByProduct_Percent"
        Me.Txt_OutputByProduct_Percent.Size = New System.Drawing.Size(64, 32)
        Me.Txt_OutputByProduct_Percent.TabIndex = 5008
        Me.Txt_OutputByProduct_Percent.Text = "0.00"
        Me.Txt_OutputByProduct_Percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_OutputCoreProduct_Percent
        '
        Me.Txt_OutputCoreProduct_Percent.AutoSize = True
        Me.Txt_OutputCoreProduct_Percent.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_OutputCoreProduct_Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_OutputCoreProduct_Percent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_OutputCoreProduct_Percent.ForeColor = System.Drawing.Color.White
        Me.Txt_OutputCoreProduct_Percent.Location = New System.Drawing.Point(363, 64)
        Me.Txt_OutputCoreProduct_Percent.Name = "Txt_OutputCoreProduct_Percent"
        Me.Txt_OutputCoreProduct_Percent.Size = New System.Drawing.Size(64, 32)
        Me.Txt_OutputCoreProduct_Percent.TabIndex = 5008
        Me.Txt_OutputCoreProduct_Percent.Text = "0.00"
        Me.Txt_OutputCoreProduct_Percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Loss_Percent
        '
        Me.Txt_Loss_Percent.AutoSize = True
        Me.Txt_Loss_Percent.BackColor = System.Drawing.Color.DarkRed
        Me.Txt_Loss_Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Loss_Percent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_Loss_Percent.ForeColor = System.Drawing.Color.White
        Me.Txt_Loss_Percent.Location = New System.Drawing.Point(363, 128)
        Me.Txt_Loss_Percent.Name = "Txt_Loss_Percent"
        Me.Txt_Loss_Percent.Size = New System.Drawing.Size(64, 32)
        Me.Txt_Loss_Percent.TabIndex = 5009
        Me.Txt_Loss_Percent.Text = "0.00"
        Me.Txt_Loss_Percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Label9.Text = "Recovery Weight (Kg.) / %age"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Output_Weight
        '
        Me.Txt_Output_Weight.AutoSize = True
        Me.Txt_Output_Weight.BackColor = System.Drawing.Color.MediumBlue
        Me.Txt_Output_Weight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Output_Weight.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_Output_Weight.ForeColor = System.Drawing.Color.White
        Me.Txt_Output_Weight.Location = New System.Drawing.Point(253, 96)
        Me.Txt_Output_Weight.Name = "Txt_Output_Weight"
        Me.Txt_Output_Weight.Size = New System.Drawing.Size(104, 32)
        Me.Txt_Output_Weight.TabIndex = 13017
        Me.Txt_Output_Weight.Text = "0.00"
        Me.Txt_Output_Weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_Output_Percent
        '
        Me.Txt_Output_Percent.AutoSize = True
        Me.Txt_Output_Percent.BackColor = System.Drawing.Color.MediumBlue
        Me.Txt_Output_Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Output_Percent.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_Output_Percent.ForeColor = System.Drawing.Color.White
        Me.Txt_Output_Percent.Location = New System.Drawing.Point(363, 96)
        Me.Txt_Output_Percent.Name = "Txt_Output_Percent"
        Me.Txt_Output_Percent.Size = New System.Drawing.Size(64, 32)
        Me.Txt_Output_Percent.TabIndex = 13018
        Me.Txt_Output_Percent.Text = "0.00"
        Me.Txt_Output_Percent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(803, 11)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(460, 158)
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
        Me.Tlp_1.Controls.Add(Me.Cmb_ProcessJobType, 1, 4)
        Me.Tlp_1.Controls.Add(Me.Label8, 0, 4)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_Customer, 1, 3)
        Me.Tlp_1.Controls.Add(Me.Label7, 0, 3)
        Me.Tlp_1.Controls.Add(Me.Dt_Main, 1, 1)
        Me.Tlp_1.Controls.Add(Me.Label3, 0, 1)
        Me.Tlp_1.Controls.Add(Me.Lbl_Folio, 0, 2)
        Me.Tlp_1.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_1.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_1.Controls.Add(Me.SlcMultiCombo_ProcessingCont, 1, 2)
        Me.Tlp_1.Location = New System.Drawing.Point(6, 6)
        Me.Tlp_1.Name = "Tlp_1"
        Me.Tlp_1.RowCount = 5
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_1.Size = New System.Drawing.Size(460, 160)
        Me.Tlp_1.TabIndex = 0
        '
        'Cmb_ProcessJobType
        '
        Me.Cmb_ProcessJobType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ProcessJobType.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ProcessJobType.FormattingEnabled = True
        Me.Cmb_ProcessJobType.Location = New System.Drawing.Point(173, 131)
        Me.Cmb_ProcessJobType.Name = "Cmb_ProcessJobType"
        Me.Cmb_ProcessJobType.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_ProcessJobType.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 32)
        Me.Label8.TabIndex = 13015
        Me.Label8.Text = "Process Job Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(173, 100)
        Me.SlcMultiCombo_Customer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_Customer.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Lavender
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(3, 96)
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
        'Lbl_Folio
        '
        Me.Lbl_Folio.AutoSize = True
        Me.Lbl_Folio.BackColor = System.Drawing.Color.RoyalBlue
        Me.Lbl_Folio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Folio.ForeColor = System.Drawing.Color.White
        Me.Lbl_Folio.Location = New System.Drawing.Point(3, 64)
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Size = New System.Drawing.Size(164, 32)
        Me.Lbl_Folio.TabIndex = 13013
        Me.Lbl_Folio.Text = "Rice Processing Cont."
        Me.Lbl_Folio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Txt_DisplayId.TabStop = False
        '
        'SlcMultiCombo_ProcessingCont
        '
        Me.SlcMultiCombo_ProcessingCont.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ProcessingCont.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ProcessingCont.Location = New System.Drawing.Point(173, 68)
        Me.SlcMultiCombo_ProcessingCont.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ProcessingCont.MyId = ""
        Me.SlcMultiCombo_ProcessingCont.MyText = ""
        Me.SlcMultiCombo_ProcessingCont.Name = "SlcMultiCombo_ProcessingCont"
        Me.SlcMultiCombo_ProcessingCont.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ProcessingCont.TabIndex = 1
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.BackColor = System.Drawing.Color.White
        Me.Tab_mainStatus.Controls.Add(Me.Lbl_PartyNameAddressStatus)
        Me.Tab_mainStatus.Controls.Add(Me.Panel2)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1156, 608)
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
        Me.Tab_mainList.Controls.Add(Me.Label16)
        Me.Tab_mainList.Controls.Add(Me.Cmb_FindProcessJobType)
        Me.Tab_mainList.Controls.Add(Me.Label12)
        Me.Tab_mainList.Controls.Add(Me.SlcMultiCombo_FindProcessingCont)
        Me.Tab_mainList.Controls.Add(Me.Dt_To)
        Me.Tab_mainList.Controls.Add(Me.Dt_From)
        Me.Tab_mainList.Controls.Add(Me.Label1)
        Me.Tab_mainList.Controls.Add(Me.Label2)
        Me.Tab_mainList.Controls.Add(Me.SlcMultiCombo_FindCustomer)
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
        Me.Tab_mainList.Size = New System.Drawing.Size(1156, 608)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(405, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 20)
        Me.Label16.TabIndex = 234
        Me.Label16.Text = "Process Job"
        '
        'Cmb_FindProcessJobType
        '
        Me.Cmb_FindProcessJobType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FindProcessJobType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FindProcessJobType.FormattingEnabled = True
        Me.Cmb_FindProcessJobType.Location = New System.Drawing.Point(528, 68)
        Me.Cmb_FindProcessJobType.Name = "Cmb_FindProcessJobType"
        Me.Cmb_FindProcessJobType.Size = New System.Drawing.Size(280, 23)
        Me.Cmb_FindProcessJobType.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(405, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(117, 20)
        Me.Label12.TabIndex = 232
        Me.Label12.Text = "Processing Cont."
        '
        'SlcMultiCombo_FindProcessingCont
        '
        Me.SlcMultiCombo_FindProcessingCont.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FindProcessingCont.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FindProcessingCont.Location = New System.Drawing.Point(528, 8)
        Me.SlcMultiCombo_FindProcessingCont.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_FindProcessingCont.MyId = ""
        Me.SlcMultiCombo_FindProcessingCont.MyText = ""
        Me.SlcMultiCombo_FindProcessingCont.Name = "SlcMultiCombo_FindProcessingCont"
        Me.SlcMultiCombo_FindProcessingCont.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_FindProcessingCont.TabIndex = 5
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
        'SlcMultiCombo_FindCustomer
        '
        Me.SlcMultiCombo_FindCustomer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FindCustomer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FindCustomer.Location = New System.Drawing.Point(528, 38)
        Me.SlcMultiCombo_FindCustomer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_FindCustomer.MyId = ""
        Me.SlcMultiCombo_FindCustomer.MyText = ""
        Me.SlcMultiCombo_FindCustomer.Name = "SlcMultiCombo_FindCustomer"
        Me.SlcMultiCombo_FindCustomer.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_FindCustomer.TabIndex = 6
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(854, 23)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 8
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(405, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 20)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "Customer"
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
        Me.Grd_Results.Location = New System.Drawing.Point(4, 99)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1146, 593)
        Me.Grd_Results.TabIndex = 7
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1156, 608)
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
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle32
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle33
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1150, 602)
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
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 785)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(1185, 37)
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
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.DodgerBlue
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(443, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(244, 32)
        Me.Label17.TabIndex = 13015
        Me.Label17.Text = "Rice Milling Charges"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.DimGray
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(443, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(244, 32)
        Me.Label18.TabIndex = 13016
        Me.Label18.Text = "Add: Extra Service Charges"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.LightGray
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(443, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(244, 32)
        Me.Label19.TabIndex = 13016
        Me.Label19.Text = "Less: Dust/Powder Value"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(443, 96)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(244, 32)
        Me.Label20.TabIndex = 13016
        Me.Label20.Text = "Net Contractor Bill"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_RiceMillingCharges
        '
        Me.Txt_RiceMillingCharges.AutoSize = True
        Me.Txt_RiceMillingCharges.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_RiceMillingCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_RiceMillingCharges.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_RiceMillingCharges.ForeColor = System.Drawing.Color.White
        Me.Txt_RiceMillingCharges.Location = New System.Drawing.Point(693, 0)
        Me.Txt_RiceMillingCharges.Name = "Txt_RiceMillingCharges"
        Me.Txt_RiceMillingCharges.Size = New System.Drawing.Size(104, 32)
        Me.Txt_RiceMillingCharges.TabIndex = 13019
        Me.Txt_RiceMillingCharges.Text = "0.00"
        Me.Txt_RiceMillingCharges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_RiceMillingExtraCharges
        '
        Me.Txt_RiceMillingExtraCharges.AutoSize = True
        Me.Txt_RiceMillingExtraCharges.BackColor = System.Drawing.Color.DimGray
        Me.Txt_RiceMillingExtraCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_RiceMillingExtraCharges.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_RiceMillingExtraCharges.ForeColor = System.Drawing.Color.White
        Me.Txt_RiceMillingExtraCharges.Location = New System.Drawing.Point(693, 32)
        Me.Txt_RiceMillingExtraCharges.Name = "Txt_RiceMillingExtraCharges"
        Me.Txt_RiceMillingExtraCharges.Size = New System.Drawing.Size(104, 32)
        Me.Txt_RiceMillingExtraCharges.TabIndex = 13020
        Me.Txt_RiceMillingExtraCharges.Text = "0.00"
        Me.Txt_RiceMillingExtraCharges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_RiceMillingDustPowderValue
        '
        Me.Txt_RiceMillingDustPowderValue.AutoSize = True
        Me.Txt_RiceMillingDustPowderValue.BackColor = System.Drawing.Color.LightGray
        Me.Txt_RiceMillingDustPowderValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_RiceMillingDustPowderValue.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_RiceMillingDustPowderValue.ForeColor = System.Drawing.Color.Black
        Me.Txt_RiceMillingDustPowderValue.Location = New System.Drawing.Point(693, 64)
        Me.Txt_RiceMillingDustPowderValue.Name = "Txt_RiceMillingDustPowderValue"
        Me.Txt_RiceMillingDustPowderValue.Size = New System.Drawing.Size(104, 32)
        Me.Txt_RiceMillingDustPowderValue.TabIndex = 13021
        Me.Txt_RiceMillingDustPowderValue.Text = "0.00"
        Me.Txt_RiceMillingDustPowderValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_RiceMillingContBill
        '
        Me.Txt_RiceMillingContBill.AutoSize = True
        Me.Txt_RiceMillingContBill.BackColor = System.Drawing.Color.SteelBlue
        Me.Txt_RiceMillingContBill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_RiceMillingContBill.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_RiceMillingContBill.ForeColor = System.Drawing.Color.White
        Me.Txt_RiceMillingContBill.Location = New System.Drawing.Point(693, 96)
        Me.Txt_RiceMillingContBill.Name = "Txt_RiceMillingContBill"
        Me.Txt_RiceMillingContBill.Size = New System.Drawing.Size(104, 32)
        Me.Txt_RiceMillingContBill.TabIndex = 13022
        Me.Txt_RiceMillingContBill.Text = "0.00"
        Me.Txt_RiceMillingContBill.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_ProcessingRice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1185, 822)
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
        Me.Name = "Frm_ProcessingRice"
        Me.Text = "Frm_AssetDefinitions"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.Flp_Detail.ResumeLayout(False)
        Me.Panel_Input.ResumeLayout(False)
        Me.Panel_Input.PerformLayout()
        Me.Tb_AddDeleteEdit_Input.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_Input.PerformLayout()
        CType(Me.Grd_Input, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_OutputBy.ResumeLayout(False)
        Me.Panel_OutputBy.PerformLayout()
        Me.Tb_AddDeleteEdit_OutputBy.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_OutputBy.PerformLayout()
        CType(Me.Grd_OutputBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_OutputCore.ResumeLayout(False)
        Me.Panel_OutputCore.PerformLayout()
        Me.Tb_AddDeleteEdit_OutputCore.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_OutputCore.PerformLayout()
        CType(Me.Grd_OutputCore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Loading.ResumeLayout(False)
        Me.Panel_Loading.PerformLayout()
        Me.Tb_AddDeleteEdit_Loading.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_Loading.PerformLayout()
        CType(Me.Grd_Loading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Services.ResumeLayout(False)
        Me.Panel_Services.PerformLayout()
        Me.Tb_AddDeleteEdit_Services.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_Services.PerformLayout()
        CType(Me.Grd_Services, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DustPowder.ResumeLayout(False)
        Me.Panel_DustPowder.PerformLayout()
        Me.Tb_AddDeleteEdit_DustPowder.ResumeLayout(False)
        Me.Tb_AddDeleteEdit_DustPowder.PerformLayout()
        CType(Me.Grd_DustPowder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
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
