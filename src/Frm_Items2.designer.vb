Partial Class Frm_Items2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items2))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tvw_COA = New System.Windows.Forms.TreeView()
        Me.Lbl_IsPostable = New System.Windows.Forms.Label()
        Me.Lbl_HeadOfAccount = New System.Windows.Forms.Label()
        Me.Cmd_Refresh = New System.Windows.Forms.Button()
        Me.printPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_Companies = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.Txt_ItemId = New System.Windows.Forms.TextBox()
        Me.Tlp0 = New System.Windows.Forms.TableLayoutPanel()
        Me.SlcMultiCombo_HeadOfAccount = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_IsPostable = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.lbl_category = New System.Windows.Forms.Label()
        Me.Cmb_ItemsCategory = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_Name = New System.Windows.Forms.TextBox()
        Me.Tlp2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Packing = New System.Windows.Forms.TextBox()
        Me.Lbl_Packing = New System.Windows.Forms.Label()
        Me.Txt_Weight = New System.Windows.Forms.TextBox()
        Me.Cmb_Units = New System.Windows.Forms.ComboBox()
        Me.Cmb_Valuation = New System.Windows.Forms.ComboBox()
        Me.lbl_Valuation = New System.Windows.Forms.Label()
        Me.Lbl_Weight = New System.Windows.Forms.Label()
        Me.Lbl_units = New System.Windows.Forms.Label()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Tlp1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_NameUrdu = New System.Windows.Forms.TextBox()
        Me.Lbl_NameUrdu = New System.Windows.Forms.Label()
        Me.Txt_Name3 = New System.Windows.Forms.TextBox()
        Me.Txt_Name2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Name3 = New System.Windows.Forms.Label()
        Me.Lbl_Name2 = New System.Windows.Forms.Label()
        Me.Cmb_Group2 = New System.Windows.Forms.ComboBox()
        Me.Cmb_Group1 = New System.Windows.Forms.ComboBox()
        Me.Lbl_Group1 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Coa = New slcMultiCombo.slcMultiCombo()
        Me.Txt_ItemBarcode = New System.Windows.Forms.TextBox()
        Me.Lbl_ItemBarcode = New System.Windows.Forms.Label()
        Me.Lbl_Brand = New System.Windows.Forms.Label()
        Me.Cmb_Brand = New System.Windows.Forms.ComboBox()
        Me.Lbl_Origin = New System.Windows.Forms.Label()
        Me.Cmb_Origin = New System.Windows.Forms.ComboBox()
        Me.Lbl_Group2 = New System.Windows.Forms.Label()
        Me.Tlp3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_MinSellingCartonUnit = New System.Windows.Forms.ComboBox()
        Me.Txt_MinSellingCarton = New System.Windows.Forms.TextBox()
        Me.Cmb_MinSellingCartonCurrency = New System.Windows.Forms.ComboBox()
        Me.Cmb_CostBoxUnit = New System.Windows.Forms.ComboBox()
        Me.Cmb_DiscountedPriceUnit = New System.Windows.Forms.ComboBox()
        Me.Cmb_MRPUnit = New System.Windows.Forms.ComboBox()
        Me.Txt_CostBox = New System.Windows.Forms.TextBox()
        Me.Txt_DiscountedPrice = New System.Windows.Forms.TextBox()
        Me.Txt_MRP = New System.Windows.Forms.TextBox()
        Me.Cmb_CostBoxCurrency = New System.Windows.Forms.ComboBox()
        Me.Cmb_DiscountedPriceCurrency = New System.Windows.Forms.ComboBox()
        Me.Lbl_MRP = New System.Windows.Forms.Label()
        Me.Lbl_DiscPrice = New System.Windows.Forms.Label()
        Me.Lbl_CostBox = New System.Windows.Forms.Label()
        Me.Cmb_MRPCurrency = New System.Windows.Forms.ComboBox()
        Me.Lbl_MinSellingCarton = New System.Windows.Forms.Label()
        Me.Tlp_4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_ReOrderQtyUnitC = New System.Windows.Forms.ComboBox()
        Me.Txt_ReOrderQtyC = New System.Windows.Forms.TextBox()
        Me.Lbl_ReOrderQtyC = New System.Windows.Forms.Label()
        Me.Tab_ProcessMapping = New System.Windows.Forms.TabPage()
        Me.Tb_ProcessMapping = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddProcessMapping = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteProcessMapping = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditProcessMapping = New System.Windows.Forms.ToolStripButton()
        Me.Lbl_ItemNameProcessMapping = New System.Windows.Forms.Label()
        Me.Grd_ProcessMapping = New System.Windows.Forms.DataGridView()
        Me.Tab_Receipes = New System.Windows.Forms.TabPage()
        Me.Tb_ReceipeM = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddReceipeM = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteReceipeM = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditReceipeM = New System.Windows.Forms.ToolStripButton()
        Me.Grd_ReceipesD = New System.Windows.Forms.DataGridView()
        Me.Lbl_ItemNameReceipes = New System.Windows.Forms.Label()
        Me.Grd_ReceipesM = New System.Windows.Forms.DataGridView()
        Me.Tb_ReceipeD = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddReceipeD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteReceipeD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditReceipeD = New System.Windows.Forms.ToolStripButton()
        Me.Tab_OpeningBalance = New System.Windows.Forms.TabPage()
        Me.Panel_OB = New System.Windows.Forms.Panel()
        Me.Lbl_ItemNameOpeningBalance = New System.Windows.Forms.Label()
        Me.Grd_ItemsOpening = New System.Windows.Forms.DataGridView()
        Me.Tb_OpenBal = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddItemsOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteItemsOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditItemsOpeningD = New System.Windows.Forms.ToolStripButton()
        Me.Tab_Description = New System.Windows.Forms.TabPage()
        Me.Lbl_ItemNameDescription = New System.Windows.Forms.Label()
        Me.Panel_Picture = New System.Windows.Forms.Panel()
        Me.Cmd_SelectGraphicFile = New System.Windows.Forms.Button()
        Me.Txt_GraphicFileName = New System.Windows.Forms.TextBox()
        Me.Cmd_ClearGraphicFile = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Rtb_Description = New System.Windows.Forms.RichTextBox()
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage()
        Me.Panel_ItemLedger = New System.Windows.Forms.Panel()
        Me.SplitContainer_Status = New System.Windows.Forms.SplitContainer()
        Me.Chk_Location = New System.Windows.Forms.CheckBox()
        Me.Grd_ItemStockBalance = New System.Windows.Forms.DataGridView()
        Me.Tlp_StatusQtyBalance = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_ItemBalanceC = New System.Windows.Forms.Label()
        Me.Txt_ItemBalanceC = New System.Windows.Forms.Label()
        Me.Cmd_ShowItemHistory = New System.Windows.Forms.Button()
        Me.Cmb_Location = New System.Windows.Forms.ComboBox()
        Me.Grd_ItemStockLedger = New System.Windows.Forms.DataGridView()
        Me.Lbl_ItemNameStatus = New System.Windows.Forms.Label()
        Me.Lbl_ItemHistory = New System.Windows.Forms.Label()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_ActionChangeHead = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionDoCostingSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_ActionPrintSelected = New System.Windows.Forms.ToolStripButton()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Txt_StandingCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Tlp_Result = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cmb_ActiveFind = New System.Windows.Forms.ComboBox()
        Me.SlcMultiCombo_CoaFind = New slcMultiCombo.slcMultiCombo()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmb_IsPostableFind = New System.Windows.Forms.ComboBox()
        Me.Cmb_OriginFind = New System.Windows.Forms.ComboBox()
        Me.Cmb_Group1Find = New System.Windows.Forms.ComboBox()
        Me.Cmb_Group2Find = New System.Windows.Forms.ComboBox()
        Me.Chk_Group2Find = New System.Windows.Forms.CheckBox()
        Me.Chk_Group1Find = New System.Windows.Forms.CheckBox()
        Me.Chk_OriginFind = New System.Windows.Forms.CheckBox()
        Me.Lbl_Group2Find = New System.Windows.Forms.Label()
        Me.Lbl_Group1Find = New System.Windows.Forms.Label()
        Me.Lbl_VoucherIdFrom = New System.Windows.Forms.Label()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Cmb_BrandFind = New System.Windows.Forms.ComboBox()
        Me.Chk_BrandFind = New System.Windows.Forms.CheckBox()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Cmb_ItemsCategoryFind = New System.Windows.Forms.ComboBox()
        Me.Chk_ItemCategoryFind = New System.Windows.Forms.CheckBox()
        Me.Lbl_VoucherIdTo = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Lbl_ItemsCategoryFind = New System.Windows.Forms.Label()
        Me.Lbl_BrandFind = New System.Windows.Forms.Label()
        Me.Lbl_ItemFind = New System.Windows.Forms.Label()
        Me.Txt_ItemFind = New System.Windows.Forms.TextBox()
        Me.Lbl_OriginFind = New System.Windows.Forms.Label()
        Me.Lbl_barcodeFind = New System.Windows.Forms.Label()
        Me.Txt_barcodeFind = New System.Windows.Forms.TextBox()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Tab_Options = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ContraCapitalAccount = New slcMultiCombo.slcMultiCombo()
        Me.Tlp_GainLedgerAccount = New System.Windows.Forms.TableLayoutPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_LedgerAccount = New slcMultiCombo.slcMultiCombo()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Tb_Main.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.Tlp0.SuspendLayout()
        Me.Tlp2.SuspendLayout()
        Me.Tlp1.SuspendLayout()
        Me.Tlp3.SuspendLayout()
        Me.Tlp_4.SuspendLayout()
        Me.Tab_ProcessMapping.SuspendLayout()
        Me.Tb_ProcessMapping.SuspendLayout()
        CType(Me.Grd_ProcessMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Receipes.SuspendLayout()
        Me.Tb_ReceipeM.SuspendLayout()
        CType(Me.Grd_ReceipesD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_ReceipesM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_ReceipeD.SuspendLayout()
        Me.Tab_OpeningBalance.SuspendLayout()
        Me.Panel_OB.SuspendLayout()
        CType(Me.Grd_ItemsOpening, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_OpenBal.SuspendLayout()
        Me.Tab_Description.SuspendLayout()
        Me.Panel_Picture.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainStatus.SuspendLayout()
        Me.Panel_ItemLedger.SuspendLayout()
        Me.SplitContainer_Status.Panel1.SuspendLayout()
        Me.SplitContainer_Status.Panel2.SuspendLayout()
        Me.SplitContainer_Status.SuspendLayout()
        CType(Me.Grd_ItemStockBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_StatusQtyBalance.SuspendLayout()
        CType(Me.Grd_ItemStockLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainList.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        Me.Tlp_Result.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Options.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tlp_GainLedgerAccount.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tvw_COA
        '
        Me.Tvw_COA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tvw_COA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tvw_COA.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tvw_COA.Location = New System.Drawing.Point(0, 0)
        Me.Tvw_COA.Name = "Tvw_COA"
        Me.Tvw_COA.Size = New System.Drawing.Size(238, 528)
        Me.Tvw_COA.TabIndex = 6
        '
        'Lbl_IsPostable
        '
        Me.Lbl_IsPostable.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_IsPostable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_IsPostable.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_IsPostable.Name = "Lbl_IsPostable"
        Me.Lbl_IsPostable.Size = New System.Drawing.Size(97, 15)
        Me.Lbl_IsPostable.TabIndex = 58
        Me.Lbl_IsPostable.Text = "Group / Article"
        '
        'Lbl_HeadOfAccount
        '
        Me.Lbl_HeadOfAccount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_HeadOfAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_HeadOfAccount.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_HeadOfAccount.Name = "Lbl_HeadOfAccount"
        Me.Lbl_HeadOfAccount.Size = New System.Drawing.Size(97, 15)
        Me.Lbl_HeadOfAccount.TabIndex = 53
        Me.Lbl_HeadOfAccount.Text = "Head of Account"
        '
        'Cmd_Refresh
        '
        Me.Cmd_Refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Refresh.AutoSize = True
        Me.Cmd_Refresh.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_Refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Refresh.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Refresh.ForeColor = System.Drawing.Color.White
        Me.Cmd_Refresh.Location = New System.Drawing.Point(156, 3)
        Me.Cmd_Refresh.Name = "Cmd_Refresh"
        Me.Cmd_Refresh.Size = New System.Drawing.Size(66, 31)
        Me.Cmd_Refresh.TabIndex = 117
        Me.Cmd_Refresh.Text = "&Refresh"
        Me.Cmd_Refresh.UseVisualStyleBackColor = False
        '
        'printPreviewDialog1
        '
        Me.printPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.printPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.printPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.printPreviewDialog1.Enabled = True
        Me.printPreviewDialog1.Icon = CType(resources.GetObject("printPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.printPreviewDialog1.Name = "printPreviewDialog1"
        Me.printPreviewDialog1.Visible = False
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(510, 45)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(165, 23)
        Me.Cmb_FiscalYear.TabIndex = 118
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(445, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 15)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "Fiscal Year"
        '
        'Cmb_Companies
        '
        Me.Cmb_Companies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Companies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Companies.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Companies.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Companies.FormattingEnabled = True
        Me.Cmb_Companies.Location = New System.Drawing.Point(755, 45)
        Me.Cmb_Companies.Name = "Cmb_Companies"
        Me.Cmb_Companies.Size = New System.Drawing.Size(504, 23)
        Me.Cmb_Companies.TabIndex = 119
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(681, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 120
        Me.Label10.Text = "Companies"
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1271, 34)
        Me.Lbl_FormCaption.TabIndex = 13063
        Me.Lbl_FormCaption.Text = "Items2"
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
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1209, -2)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(63, 39)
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
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 84)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Cmd_Refresh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tvw_COA)
        Me.SplitContainer1.Panel1MinSize = 0
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.Tab_Main)
        Me.SplitContainer1.Size = New System.Drawing.Size(1266, 528)
        Me.SplitContainer1.SplitterDistance = 238
        Me.SplitContainer1.TabIndex = 13066
        '
        'Tab_Main
        '
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_ProcessMapping)
        Me.Tab_Main.Controls.Add(Me.Tab_Receipes)
        Me.Tab_Main.Controls.Add(Me.Tab_OpeningBalance)
        Me.Tab_Main.Controls.Add(Me.Tab_Description)
        Me.Tab_Main.Controls.Add(Me.Tab_mainStatus)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Controls.Add(Me.Tab_Options)
        Me.Tab_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 0)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1024, 528)
        Me.Tab_Main.TabIndex = 66
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.Txt_ItemId)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp0)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp2)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp1)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp3)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_4)
        Me.Tab_mainEntry.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'Txt_ItemId
        '
        Me.Txt_ItemId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_ItemId.Enabled = False
        Me.Txt_ItemId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemId.Location = New System.Drawing.Point(716, 6)
        Me.Txt_ItemId.Name = "Txt_ItemId"
        Me.Txt_ItemId.Size = New System.Drawing.Size(69, 13)
        Me.Txt_ItemId.TabIndex = 5001
        Me.Txt_ItemId.TabStop = False
        '
        'Tlp0
        '
        Me.Tlp0.AutoSize = True
        Me.Tlp0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp0.ColumnCount = 2
        Me.Tlp0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 293.0!))
        Me.Tlp0.Controls.Add(Me.SlcMultiCombo_HeadOfAccount, 1, 2)
        Me.Tlp0.Controls.Add(Me.Lbl_IsPostable, 0, 1)
        Me.Tlp0.Controls.Add(Me.Cmb_IsPostable, 1, 1)
        Me.Tlp0.Controls.Add(Me.Label6, 0, 0)
        Me.Tlp0.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp0.Controls.Add(Me.Lbl_HeadOfAccount, 0, 2)
        Me.Tlp0.Controls.Add(Me.lbl_category, 0, 3)
        Me.Tlp0.Controls.Add(Me.Cmb_ItemsCategory, 1, 3)
        Me.Tlp0.Controls.Add(Me.Label11, 0, 4)
        Me.Tlp0.Controls.Add(Me.Txt_Name, 1, 4)
        Me.Tlp0.Location = New System.Drawing.Point(6, 10)
        Me.Tlp0.Name = "Tlp0"
        Me.Tlp0.RowCount = 5
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.Size = New System.Drawing.Size(418, 130)
        Me.Tlp0.TabIndex = 0
        '
        'SlcMultiCombo_HeadOfAccount
        '
        Me.SlcMultiCombo_HeadOfAccount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_HeadOfAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_HeadOfAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_HeadOfAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_HeadOfAccount.Location = New System.Drawing.Point(128, 55)
        Me.SlcMultiCombo_HeadOfAccount.MyId = ""
        Me.SlcMultiCombo_HeadOfAccount.MyText = ""
        Me.SlcMultiCombo_HeadOfAccount.Name = "SlcMultiCombo_HeadOfAccount"
        Me.SlcMultiCombo_HeadOfAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_HeadOfAccount.TabIndex = 1
        '
        'Cmb_IsPostable
        '
        Me.Cmb_IsPostable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IsPostable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_IsPostable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_IsPostable.FormattingEnabled = True
        Me.Cmb_IsPostable.Items.AddRange(New Object() {"Group", "Article"})
        Me.Cmb_IsPostable.Location = New System.Drawing.Point(128, 29)
        Me.Cmb_IsPostable.Name = "Cmb_IsPostable"
        Me.Cmb_IsPostable.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_IsPostable.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(3, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 1002
        Me.Label6.Text = "Item #"
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DisplayId.Enabled = False
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(128, 3)
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(55, 22)
        Me.Txt_DisplayId.TabIndex = 13004
        Me.Txt_DisplayId.TabStop = False
        '
        'lbl_category
        '
        Me.lbl_category.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_category.AutoSize = True
        Me.lbl_category.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_category.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_category.Location = New System.Drawing.Point(3, 84)
        Me.lbl_category.Name = "lbl_category"
        Me.lbl_category.Size = New System.Drawing.Size(53, 13)
        Me.lbl_category.TabIndex = 13005
        Me.lbl_category.Text = "Category"
        '
        'Cmb_ItemsCategory
        '
        Me.Cmb_ItemsCategory.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_ItemsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ItemsCategory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ItemsCategory.FormattingEnabled = True
        Me.Cmb_ItemsCategory.Location = New System.Drawing.Point(128, 81)
        Me.Cmb_ItemsCategory.Name = "Cmb_ItemsCategory"
        Me.Cmb_ItemsCategory.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_ItemsCategory.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 5000
        Me.Label11.Text = "Name"
        '
        'Txt_Name
        '
        Me.Txt_Name.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Name.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Name.Location = New System.Drawing.Point(128, 107)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Name.TabIndex = 3
        '
        'Tlp2
        '
        Me.Tlp2.AutoSize = True
        Me.Tlp2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp2.ColumnCount = 2
        Me.Tlp2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.Tlp2.Controls.Add(Me.Txt_Packing, 1, 2)
        Me.Tlp2.Controls.Add(Me.Lbl_Packing, 0, 2)
        Me.Tlp2.Controls.Add(Me.Txt_Weight, 1, 4)
        Me.Tlp2.Controls.Add(Me.Cmb_Units, 1, 1)
        Me.Tlp2.Controls.Add(Me.Cmb_Valuation, 1, 3)
        Me.Tlp2.Controls.Add(Me.lbl_Valuation, 0, 3)
        Me.Tlp2.Controls.Add(Me.Lbl_Weight, 0, 4)
        Me.Tlp2.Controls.Add(Me.Lbl_units, 0, 1)
        Me.Tlp2.Controls.Add(Me.Cmb_Active, 1, 0)
        Me.Tlp2.Controls.Add(Me.Label19, 0, 0)
        Me.Tlp2.Location = New System.Drawing.Point(430, 9)
        Me.Tlp2.Name = "Tlp2"
        Me.Tlp2.RowCount = 5
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.Size = New System.Drawing.Size(231, 130)
        Me.Tlp2.TabIndex = 2
        '
        'Txt_Packing
        '
        Me.Txt_Packing.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing.Location = New System.Drawing.Point(128, 55)
        Me.Txt_Packing.Name = "Txt_Packing"
        Me.Txt_Packing.Size = New System.Drawing.Size(83, 22)
        Me.Txt_Packing.TabIndex = 2
        '
        'Lbl_Packing
        '
        Me.Lbl_Packing.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Packing.AutoSize = True
        Me.Lbl_Packing.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Packing.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Packing.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_Packing.Name = "Lbl_Packing"
        Me.Lbl_Packing.Size = New System.Drawing.Size(47, 13)
        Me.Lbl_Packing.TabIndex = 13011
        Me.Lbl_Packing.Text = "Packing"
        '
        'Txt_Weight
        '
        Me.Txt_Weight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Weight.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Weight.Location = New System.Drawing.Point(128, 107)
        Me.Txt_Weight.Name = "Txt_Weight"
        Me.Txt_Weight.Size = New System.Drawing.Size(59, 22)
        Me.Txt_Weight.TabIndex = 4
        '
        'Cmb_Units
        '
        Me.Cmb_Units.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Units.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Units.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Units.FormattingEnabled = True
        Me.Cmb_Units.Location = New System.Drawing.Point(128, 29)
        Me.Cmb_Units.Name = "Cmb_Units"
        Me.Cmb_Units.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_Units.TabIndex = 1
        '
        'Cmb_Valuation
        '
        Me.Cmb_Valuation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Valuation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Valuation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Valuation.FormattingEnabled = True
        Me.Cmb_Valuation.Location = New System.Drawing.Point(128, 81)
        Me.Cmb_Valuation.Name = "Cmb_Valuation"
        Me.Cmb_Valuation.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_Valuation.TabIndex = 3
        '
        'lbl_Valuation
        '
        Me.lbl_Valuation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Valuation.AutoSize = True
        Me.lbl_Valuation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Valuation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Valuation.Location = New System.Drawing.Point(3, 84)
        Me.lbl_Valuation.Name = "lbl_Valuation"
        Me.lbl_Valuation.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Valuation.TabIndex = 13009
        Me.lbl_Valuation.Text = "Valuation"
        '
        'Lbl_Weight
        '
        Me.Lbl_Weight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Weight.AutoSize = True
        Me.Lbl_Weight.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Weight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Weight.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Weight.Name = "Lbl_Weight"
        Me.Lbl_Weight.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Weight.TabIndex = 13005
        Me.Lbl_Weight.Text = "Weight"
        '
        'Lbl_units
        '
        Me.Lbl_units.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_units.AutoSize = True
        Me.Lbl_units.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_units.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_units.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_units.Name = "Lbl_units"
        Me.Lbl_units.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_units.TabIndex = 13002
        Me.Lbl_units.Text = "Unit"
        '
        'Cmb_Active
        '
        Me.Cmb_Active.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_Active.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_Active.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(3, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Active"
        '
        'Tlp1
        '
        Me.Tlp1.AutoSize = True
        Me.Tlp1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 293.0!))
        Me.Tlp1.Controls.Add(Me.Txt_NameUrdu, 1, 0)
        Me.Tlp1.Controls.Add(Me.Lbl_NameUrdu, 0, 0)
        Me.Tlp1.Controls.Add(Me.Txt_Name3, 1, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Name2, 1, 1)
        Me.Tlp1.Controls.Add(Me.Lbl_Name3, 0, 2)
        Me.Tlp1.Controls.Add(Me.Lbl_Name2, 0, 1)
        Me.Tlp1.Controls.Add(Me.Cmb_Group2, 1, 6)
        Me.Tlp1.Controls.Add(Me.Cmb_Group1, 1, 5)
        Me.Tlp1.Controls.Add(Me.Lbl_Group1, 0, 5)
        Me.Tlp1.Controls.Add(Me.Label25, 0, 8)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Coa, 1, 8)
        Me.Tlp1.Controls.Add(Me.Txt_ItemBarcode, 1, 7)
        Me.Tlp1.Controls.Add(Me.Lbl_ItemBarcode, 0, 7)
        Me.Tlp1.Controls.Add(Me.Lbl_Brand, 0, 3)
        Me.Tlp1.Controls.Add(Me.Cmb_Brand, 1, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_Origin, 0, 4)
        Me.Tlp1.Controls.Add(Me.Cmb_Origin, 1, 4)
        Me.Tlp1.Controls.Add(Me.Lbl_Group2, 0, 6)
        Me.Tlp1.Location = New System.Drawing.Point(6, 154)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 9
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.Size = New System.Drawing.Size(418, 238)
        Me.Tlp1.TabIndex = 1
        '
        'Txt_NameUrdu
        '
        Me.Txt_NameUrdu.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_NameUrdu.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_NameUrdu.Location = New System.Drawing.Point(128, 3)
        Me.Txt_NameUrdu.Name = "Txt_NameUrdu"
        Me.Txt_NameUrdu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txt_NameUrdu.Size = New System.Drawing.Size(277, 25)
        Me.Txt_NameUrdu.TabIndex = 0
        '
        'Lbl_NameUrdu
        '
        Me.Lbl_NameUrdu.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_NameUrdu.AutoSize = True
        Me.Lbl_NameUrdu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_NameUrdu.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_NameUrdu.Location = New System.Drawing.Point(3, 8)
        Me.Lbl_NameUrdu.Name = "Lbl_NameUrdu"
        Me.Lbl_NameUrdu.Size = New System.Drawing.Size(20, 13)
        Me.Lbl_NameUrdu.TabIndex = 5002
        Me.Lbl_NameUrdu.Text = "نام"
        '
        'Txt_Name3
        '
        Me.Txt_Name3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Name3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Name3.Location = New System.Drawing.Point(128, 59)
        Me.Txt_Name3.Name = "Txt_Name3"
        Me.Txt_Name3.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Name3.TabIndex = 2
        '
        'Txt_Name2
        '
        Me.Txt_Name2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Name2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Name2.Location = New System.Drawing.Point(128, 33)
        Me.Txt_Name2.Name = "Txt_Name2"
        Me.Txt_Name2.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Name2.TabIndex = 1
        '
        'Lbl_Name3
        '
        Me.Lbl_Name3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Name3.AutoSize = True
        Me.Lbl_Name3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Name3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Name3.Location = New System.Drawing.Point(3, 62)
        Me.Lbl_Name3.Name = "Lbl_Name3"
        Me.Lbl_Name3.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Name3.TabIndex = 5001
        Me.Lbl_Name3.Text = "Name 3"
        '
        'Lbl_Name2
        '
        Me.Lbl_Name2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Name2.AutoSize = True
        Me.Lbl_Name2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Name2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Name2.Location = New System.Drawing.Point(3, 36)
        Me.Lbl_Name2.Name = "Lbl_Name2"
        Me.Lbl_Name2.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Name2.TabIndex = 5001
        Me.Lbl_Name2.Text = "Name 2"
        '
        'Cmb_Group2
        '
        Me.Cmb_Group2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Group2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group2.FormattingEnabled = True
        Me.Cmb_Group2.Location = New System.Drawing.Point(128, 163)
        Me.Cmb_Group2.Name = "Cmb_Group2"
        Me.Cmb_Group2.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Group2.TabIndex = 6
        '
        'Cmb_Group1
        '
        Me.Cmb_Group1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Group1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group1.FormattingEnabled = True
        Me.Cmb_Group1.Location = New System.Drawing.Point(128, 137)
        Me.Cmb_Group1.Name = "Cmb_Group1"
        Me.Cmb_Group1.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Group1.TabIndex = 5
        '
        'Lbl_Group1
        '
        Me.Lbl_Group1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group1.AutoSize = True
        Me.Lbl_Group1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group1.Location = New System.Drawing.Point(3, 140)
        Me.Lbl_Group1.Name = "Lbl_Group1"
        Me.Lbl_Group1.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group1.TabIndex = 13024
        Me.Lbl_Group1.Text = "Group1"
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(3, 218)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 13)
        Me.Label25.TabIndex = 13007
        Me.Label25.Text = "Ledger A/c."
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(128, 215)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Coa.TabIndex = 8
        '
        'Txt_ItemBarcode
        '
        Me.Txt_ItemBarcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ItemBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemBarcode.Location = New System.Drawing.Point(128, 189)
        Me.Txt_ItemBarcode.Name = "Txt_ItemBarcode"
        Me.Txt_ItemBarcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_ItemBarcode.TabIndex = 7
        '
        'Lbl_ItemBarcode
        '
        Me.Lbl_ItemBarcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemBarcode.AutoSize = True
        Me.Lbl_ItemBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemBarcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemBarcode.Location = New System.Drawing.Point(3, 192)
        Me.Lbl_ItemBarcode.Name = "Lbl_ItemBarcode"
        Me.Lbl_ItemBarcode.Size = New System.Drawing.Size(92, 13)
        Me.Lbl_ItemBarcode.TabIndex = 13000
        Me.Lbl_ItemBarcode.Text = "Barcode (Carton)"
        '
        'Lbl_Brand
        '
        Me.Lbl_Brand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Brand.AutoSize = True
        Me.Lbl_Brand.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Brand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Brand.Location = New System.Drawing.Point(3, 88)
        Me.Lbl_Brand.Name = "Lbl_Brand"
        Me.Lbl_Brand.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Brand.TabIndex = 13021
        Me.Lbl_Brand.Text = "Brand"
        '
        'Cmb_Brand
        '
        Me.Cmb_Brand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Brand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Brand.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Brand.FormattingEnabled = True
        Me.Cmb_Brand.Location = New System.Drawing.Point(128, 85)
        Me.Cmb_Brand.Name = "Cmb_Brand"
        Me.Cmb_Brand.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Brand.TabIndex = 3
        '
        'Lbl_Origin
        '
        Me.Lbl_Origin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Origin.AutoSize = True
        Me.Lbl_Origin.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Origin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Origin.Location = New System.Drawing.Point(3, 114)
        Me.Lbl_Origin.Name = "Lbl_Origin"
        Me.Lbl_Origin.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Origin.TabIndex = 13022
        Me.Lbl_Origin.Text = "Origin"
        '
        'Cmb_Origin
        '
        Me.Cmb_Origin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Origin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Origin.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Origin.FormattingEnabled = True
        Me.Cmb_Origin.Location = New System.Drawing.Point(128, 111)
        Me.Cmb_Origin.Name = "Cmb_Origin"
        Me.Cmb_Origin.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Origin.TabIndex = 4
        '
        'Lbl_Group2
        '
        Me.Lbl_Group2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group2.AutoSize = True
        Me.Lbl_Group2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group2.Location = New System.Drawing.Point(3, 166)
        Me.Lbl_Group2.Name = "Lbl_Group2"
        Me.Lbl_Group2.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group2.TabIndex = 13025
        Me.Lbl_Group2.Text = "Group2"
        '
        'Tlp3
        '
        Me.Tlp3.AutoSize = True
        Me.Tlp3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp3.ColumnCount = 4
        Me.Tlp3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.Tlp3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 83.0!))
        Me.Tlp3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.Tlp3.Controls.Add(Me.Cmb_MinSellingCartonUnit, 3, 3)
        Me.Tlp3.Controls.Add(Me.Txt_MinSellingCarton, 2, 3)
        Me.Tlp3.Controls.Add(Me.Cmb_MinSellingCartonCurrency, 1, 3)
        Me.Tlp3.Controls.Add(Me.Cmb_CostBoxUnit, 3, 2)
        Me.Tlp3.Controls.Add(Me.Cmb_DiscountedPriceUnit, 3, 1)
        Me.Tlp3.Controls.Add(Me.Cmb_MRPUnit, 3, 0)
        Me.Tlp3.Controls.Add(Me.Txt_CostBox, 2, 2)
        Me.Tlp3.Controls.Add(Me.Txt_DiscountedPrice, 2, 1)
        Me.Tlp3.Controls.Add(Me.Txt_MRP, 2, 0)
        Me.Tlp3.Controls.Add(Me.Cmb_CostBoxCurrency, 1, 2)
        Me.Tlp3.Controls.Add(Me.Cmb_DiscountedPriceCurrency, 1, 1)
        Me.Tlp3.Controls.Add(Me.Lbl_MRP, 0, 0)
        Me.Tlp3.Controls.Add(Me.Lbl_DiscPrice, 0, 1)
        Me.Tlp3.Controls.Add(Me.Lbl_CostBox, 0, 2)
        Me.Tlp3.Controls.Add(Me.Cmb_MRPCurrency, 1, 0)
        Me.Tlp3.Controls.Add(Me.Lbl_MinSellingCarton, 0, 3)
        Me.Tlp3.Location = New System.Drawing.Point(430, 179)
        Me.Tlp3.Name = "Tlp3"
        Me.Tlp3.RowCount = 4
        Me.Tlp3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp3.Size = New System.Drawing.Size(358, 104)
        Me.Tlp3.TabIndex = 3
        '
        'Cmb_MinSellingCartonUnit
        '
        Me.Cmb_MinSellingCartonUnit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_MinSellingCartonUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_MinSellingCartonUnit.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_MinSellingCartonUnit.FormattingEnabled = True
        Me.Cmb_MinSellingCartonUnit.Location = New System.Drawing.Point(286, 81)
        Me.Cmb_MinSellingCartonUnit.Name = "Cmb_MinSellingCartonUnit"
        Me.Cmb_MinSellingCartonUnit.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_MinSellingCartonUnit.TabIndex = 29
        '
        'Txt_MinSellingCarton
        '
        Me.Txt_MinSellingCarton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinSellingCarton.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinSellingCarton.Location = New System.Drawing.Point(203, 81)
        Me.Txt_MinSellingCarton.Name = "Txt_MinSellingCarton"
        Me.Txt_MinSellingCarton.Size = New System.Drawing.Size(77, 22)
        Me.Txt_MinSellingCarton.TabIndex = 28
        Me.Txt_MinSellingCarton.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_MinSellingCartonCurrency
        '
        Me.Cmb_MinSellingCartonCurrency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_MinSellingCartonCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_MinSellingCartonCurrency.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_MinSellingCartonCurrency.FormattingEnabled = True
        Me.Cmb_MinSellingCartonCurrency.Location = New System.Drawing.Point(128, 81)
        Me.Cmb_MinSellingCartonCurrency.Name = "Cmb_MinSellingCartonCurrency"
        Me.Cmb_MinSellingCartonCurrency.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_MinSellingCartonCurrency.TabIndex = 27
        '
        'Cmb_CostBoxUnit
        '
        Me.Cmb_CostBoxUnit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_CostBoxUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CostBoxUnit.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_CostBoxUnit.FormattingEnabled = True
        Me.Cmb_CostBoxUnit.Location = New System.Drawing.Point(286, 55)
        Me.Cmb_CostBoxUnit.Name = "Cmb_CostBoxUnit"
        Me.Cmb_CostBoxUnit.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_CostBoxUnit.TabIndex = 20
        '
        'Cmb_DiscountedPriceUnit
        '
        Me.Cmb_DiscountedPriceUnit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_DiscountedPriceUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_DiscountedPriceUnit.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_DiscountedPriceUnit.FormattingEnabled = True
        Me.Cmb_DiscountedPriceUnit.Location = New System.Drawing.Point(286, 29)
        Me.Cmb_DiscountedPriceUnit.Name = "Cmb_DiscountedPriceUnit"
        Me.Cmb_DiscountedPriceUnit.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_DiscountedPriceUnit.TabIndex = 11
        '
        'Cmb_MRPUnit
        '
        Me.Cmb_MRPUnit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_MRPUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_MRPUnit.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_MRPUnit.FormattingEnabled = True
        Me.Cmb_MRPUnit.Location = New System.Drawing.Point(286, 3)
        Me.Cmb_MRPUnit.Name = "Cmb_MRPUnit"
        Me.Cmb_MRPUnit.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_MRPUnit.TabIndex = 2
        '
        'Txt_CostBox
        '
        Me.Txt_CostBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostBox.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostBox.Location = New System.Drawing.Point(203, 55)
        Me.Txt_CostBox.Name = "Txt_CostBox"
        Me.Txt_CostBox.Size = New System.Drawing.Size(77, 22)
        Me.Txt_CostBox.TabIndex = 19
        Me.Txt_CostBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscountedPrice
        '
        Me.Txt_DiscountedPrice.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscountedPrice.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscountedPrice.Location = New System.Drawing.Point(203, 29)
        Me.Txt_DiscountedPrice.Name = "Txt_DiscountedPrice"
        Me.Txt_DiscountedPrice.Size = New System.Drawing.Size(77, 22)
        Me.Txt_DiscountedPrice.TabIndex = 10
        Me.Txt_DiscountedPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MRP
        '
        Me.Txt_MRP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MRP.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MRP.Location = New System.Drawing.Point(203, 3)
        Me.Txt_MRP.Name = "Txt_MRP"
        Me.Txt_MRP.Size = New System.Drawing.Size(77, 22)
        Me.Txt_MRP.TabIndex = 1
        Me.Txt_MRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_CostBoxCurrency
        '
        Me.Cmb_CostBoxCurrency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_CostBoxCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CostBoxCurrency.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_CostBoxCurrency.FormattingEnabled = True
        Me.Cmb_CostBoxCurrency.Location = New System.Drawing.Point(128, 55)
        Me.Cmb_CostBoxCurrency.Name = "Cmb_CostBoxCurrency"
        Me.Cmb_CostBoxCurrency.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_CostBoxCurrency.TabIndex = 18
        '
        'Cmb_DiscountedPriceCurrency
        '
        Me.Cmb_DiscountedPriceCurrency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_DiscountedPriceCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_DiscountedPriceCurrency.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_DiscountedPriceCurrency.FormattingEnabled = True
        Me.Cmb_DiscountedPriceCurrency.Location = New System.Drawing.Point(128, 29)
        Me.Cmb_DiscountedPriceCurrency.Name = "Cmb_DiscountedPriceCurrency"
        Me.Cmb_DiscountedPriceCurrency.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_DiscountedPriceCurrency.TabIndex = 9
        '
        'Lbl_MRP
        '
        Me.Lbl_MRP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MRP.AutoSize = True
        Me.Lbl_MRP.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_MRP.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MRP.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_MRP.Name = "Lbl_MRP"
        Me.Lbl_MRP.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_MRP.TabIndex = 8001
        Me.Lbl_MRP.Text = "Max. Rate"
        '
        'Lbl_DiscPrice
        '
        Me.Lbl_DiscPrice.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DiscPrice.AutoSize = True
        Me.Lbl_DiscPrice.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_DiscPrice.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscPrice.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_DiscPrice.Name = "Lbl_DiscPrice"
        Me.Lbl_DiscPrice.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_DiscPrice.TabIndex = 8003
        Me.Lbl_DiscPrice.Text = "Min. Rate"
        '
        'Lbl_CostBox
        '
        Me.Lbl_CostBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_CostBox.AutoSize = True
        Me.Lbl_CostBox.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_CostBox.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CostBox.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_CostBox.Name = "Lbl_CostBox"
        Me.Lbl_CostBox.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_CostBox.TabIndex = 13022
        Me.Lbl_CostBox.Text = "Cost Rate"
        '
        'Cmb_MRPCurrency
        '
        Me.Cmb_MRPCurrency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_MRPCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_MRPCurrency.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_MRPCurrency.FormattingEnabled = True
        Me.Cmb_MRPCurrency.Location = New System.Drawing.Point(128, 3)
        Me.Cmb_MRPCurrency.Name = "Cmb_MRPCurrency"
        Me.Cmb_MRPCurrency.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_MRPCurrency.TabIndex = 0
        '
        'Lbl_MinSellingCarton
        '
        Me.Lbl_MinSellingCarton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MinSellingCarton.AutoSize = True
        Me.Lbl_MinSellingCarton.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_MinSellingCarton.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MinSellingCarton.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_MinSellingCarton.Name = "Lbl_MinSellingCarton"
        Me.Lbl_MinSellingCarton.Size = New System.Drawing.Size(65, 13)
        Me.Lbl_MinSellingCarton.TabIndex = 13026
        Me.Lbl_MinSellingCarton.Text = "Min Selling"
        '
        'Tlp_4
        '
        Me.Tlp_4.AutoSize = True
        Me.Tlp_4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_4.ColumnCount = 3
        Me.Tlp_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.Tlp_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.Tlp_4.Controls.Add(Me.Cmb_ReOrderQtyUnitC, 2, 0)
        Me.Tlp_4.Controls.Add(Me.Txt_ReOrderQtyC, 1, 0)
        Me.Tlp_4.Controls.Add(Me.Lbl_ReOrderQtyC, 0, 0)
        Me.Tlp_4.Location = New System.Drawing.Point(430, 145)
        Me.Tlp_4.Name = "Tlp_4"
        Me.Tlp_4.RowCount = 1
        Me.Tlp_4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_4.Size = New System.Drawing.Size(282, 26)
        Me.Tlp_4.TabIndex = 4
        '
        'Cmb_ReOrderQtyUnitC
        '
        Me.Cmb_ReOrderQtyUnitC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_ReOrderQtyUnitC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ReOrderQtyUnitC.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Cmb_ReOrderQtyUnitC.FormattingEnabled = True
        Me.Cmb_ReOrderQtyUnitC.Location = New System.Drawing.Point(210, 3)
        Me.Cmb_ReOrderQtyUnitC.Name = "Cmb_ReOrderQtyUnitC"
        Me.Cmb_ReOrderQtyUnitC.Size = New System.Drawing.Size(69, 21)
        Me.Cmb_ReOrderQtyUnitC.TabIndex = 1
        '
        'Txt_ReOrderQtyC
        '
        Me.Txt_ReOrderQtyC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ReOrderQtyC.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_ReOrderQtyC.Location = New System.Drawing.Point(128, 3)
        Me.Txt_ReOrderQtyC.Name = "Txt_ReOrderQtyC"
        Me.Txt_ReOrderQtyC.Size = New System.Drawing.Size(76, 22)
        Me.Txt_ReOrderQtyC.TabIndex = 0
        Me.Txt_ReOrderQtyC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_ReOrderQtyC
        '
        Me.Lbl_ReOrderQtyC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ReOrderQtyC.AutoSize = True
        Me.Lbl_ReOrderQtyC.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_ReOrderQtyC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ReOrderQtyC.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_ReOrderQtyC.Name = "Lbl_ReOrderQtyC"
        Me.Lbl_ReOrderQtyC.Size = New System.Drawing.Size(72, 13)
        Me.Lbl_ReOrderQtyC.TabIndex = 8001
        Me.Lbl_ReOrderQtyC.Text = "Re-order Qty"
        '
        'Tab_ProcessMapping
        '
        Me.Tab_ProcessMapping.Controls.Add(Me.Tb_ProcessMapping)
        Me.Tab_ProcessMapping.Controls.Add(Me.Lbl_ItemNameProcessMapping)
        Me.Tab_ProcessMapping.Controls.Add(Me.Grd_ProcessMapping)
        Me.Tab_ProcessMapping.Location = New System.Drawing.Point(4, 34)
        Me.Tab_ProcessMapping.Name = "Tab_ProcessMapping"
        Me.Tab_ProcessMapping.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_ProcessMapping.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_ProcessMapping.TabIndex = 10
        Me.Tab_ProcessMapping.Text = "Process Mapping"
        Me.Tab_ProcessMapping.UseVisualStyleBackColor = True
        '
        'Tb_ProcessMapping
        '
        Me.Tb_ProcessMapping.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_ProcessMapping.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ProcessMapping.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ProcessMapping.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddProcessMapping, Me.Tb_DeleteProcessMapping, Me.Tb_EditProcessMapping})
        Me.Tb_ProcessMapping.Location = New System.Drawing.Point(5, 28)
        Me.Tb_ProcessMapping.Name = "Tb_ProcessMapping"
        Me.Tb_ProcessMapping.Size = New System.Drawing.Size(145, 25)
        Me.Tb_ProcessMapping.TabIndex = 5016
        Me.Tb_ProcessMapping.Text = "ToolStrip3"
        '
        'Tb_AddProcessMapping
        '
        Me.Tb_AddProcessMapping.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddProcessMapping.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddProcessMapping.ForeColor = System.Drawing.Color.White
        Me.Tb_AddProcessMapping.Image = CType(resources.GetObject("Tb_AddProcessMapping.Image"), System.Drawing.Image)
        Me.Tb_AddProcessMapping.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddProcessMapping.Name = "Tb_AddProcessMapping"
        Me.Tb_AddProcessMapping.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddProcessMapping.Text = "&Add"
        '
        'Tb_DeleteProcessMapping
        '
        Me.Tb_DeleteProcessMapping.BackColor = System.Drawing.Color.LightGreen
        Me.Tb_DeleteProcessMapping.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteProcessMapping.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tb_DeleteProcessMapping.Image = CType(resources.GetObject("Tb_DeleteProcessMapping.Image"), System.Drawing.Image)
        Me.Tb_DeleteProcessMapping.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteProcessMapping.Name = "Tb_DeleteProcessMapping"
        Me.Tb_DeleteProcessMapping.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteProcessMapping.Text = "&Delete"
        '
        'Tb_EditProcessMapping
        '
        Me.Tb_EditProcessMapping.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_EditProcessMapping.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditProcessMapping.ForeColor = System.Drawing.Color.White
        Me.Tb_EditProcessMapping.Image = CType(resources.GetObject("Tb_EditProcessMapping.Image"), System.Drawing.Image)
        Me.Tb_EditProcessMapping.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditProcessMapping.Name = "Tb_EditProcessMapping"
        Me.Tb_EditProcessMapping.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditProcessMapping.Text = "&Edit"
        '
        'Lbl_ItemNameProcessMapping
        '
        Me.Lbl_ItemNameProcessMapping.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameProcessMapping.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameProcessMapping.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameProcessMapping.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameProcessMapping.Location = New System.Drawing.Point(7, 5)
        Me.Lbl_ItemNameProcessMapping.Name = "Lbl_ItemNameProcessMapping"
        Me.Lbl_ItemNameProcessMapping.Size = New System.Drawing.Size(1005, 20)
        Me.Lbl_ItemNameProcessMapping.TabIndex = 5015
        Me.Lbl_ItemNameProcessMapping.Text = "Lbl_ItemNameProcessMapping"
        Me.Lbl_ItemNameProcessMapping.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_ProcessMapping
        '
        Me.Grd_ProcessMapping.AllowUserToAddRows = False
        Me.Grd_ProcessMapping.AllowUserToDeleteRows = False
        Me.Grd_ProcessMapping.AllowUserToResizeColumns = False
        Me.Grd_ProcessMapping.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ProcessMapping.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ProcessMapping.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ProcessMapping.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ProcessMapping.Location = New System.Drawing.Point(5, 56)
        Me.Grd_ProcessMapping.MultiSelect = False
        Me.Grd_ProcessMapping.Name = "Grd_ProcessMapping"
        Me.Grd_ProcessMapping.ReadOnly = True
        Me.Grd_ProcessMapping.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ProcessMapping.Size = New System.Drawing.Size(1003, 428)
        Me.Grd_ProcessMapping.TabIndex = 5014
        '
        'Tab_Receipes
        '
        Me.Tab_Receipes.Controls.Add(Me.Tb_ReceipeM)
        Me.Tab_Receipes.Controls.Add(Me.Grd_ReceipesD)
        Me.Tab_Receipes.Controls.Add(Me.Lbl_ItemNameReceipes)
        Me.Tab_Receipes.Controls.Add(Me.Grd_ReceipesM)
        Me.Tab_Receipes.Controls.Add(Me.Tb_ReceipeD)
        Me.Tab_Receipes.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Receipes.Name = "Tab_Receipes"
        Me.Tab_Receipes.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Receipes.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_Receipes.TabIndex = 9
        Me.Tab_Receipes.Text = "Receipe"
        Me.Tab_Receipes.UseVisualStyleBackColor = True
        '
        'Tb_ReceipeM
        '
        Me.Tb_ReceipeM.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_ReceipeM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ReceipeM.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ReceipeM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddReceipeM, Me.Tb_DeleteReceipeM, Me.Tb_EditReceipeM})
        Me.Tb_ReceipeM.Location = New System.Drawing.Point(5, 31)
        Me.Tb_ReceipeM.Name = "Tb_ReceipeM"
        Me.Tb_ReceipeM.Size = New System.Drawing.Size(114, 25)
        Me.Tb_ReceipeM.TabIndex = 5013
        Me.Tb_ReceipeM.Text = "ToolStrip3"
        '
        'Tb_AddReceipeM
        '
        Me.Tb_AddReceipeM.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddReceipeM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddReceipeM.ForeColor = System.Drawing.Color.White
        Me.Tb_AddReceipeM.Image = CType(resources.GetObject("Tb_AddReceipeM.Image"), System.Drawing.Image)
        Me.Tb_AddReceipeM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddReceipeM.Name = "Tb_AddReceipeM"
        Me.Tb_AddReceipeM.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddReceipeM.Text = "&Add"
        '
        'Tb_DeleteReceipeM
        '
        Me.Tb_DeleteReceipeM.BackColor = System.Drawing.Color.LightGreen
        Me.Tb_DeleteReceipeM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteReceipeM.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tb_DeleteReceipeM.Image = CType(resources.GetObject("Tb_DeleteReceipeM.Image"), System.Drawing.Image)
        Me.Tb_DeleteReceipeM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteReceipeM.Name = "Tb_DeleteReceipeM"
        Me.Tb_DeleteReceipeM.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteReceipeM.Text = "&Delete"
        '
        'Tb_EditReceipeM
        '
        Me.Tb_EditReceipeM.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_EditReceipeM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditReceipeM.ForeColor = System.Drawing.Color.White
        Me.Tb_EditReceipeM.Image = CType(resources.GetObject("Tb_EditReceipeM.Image"), System.Drawing.Image)
        Me.Tb_EditReceipeM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditReceipeM.Name = "Tb_EditReceipeM"
        Me.Tb_EditReceipeM.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditReceipeM.Text = "&Edit"
        '
        'Grd_ReceipesD
        '
        Me.Grd_ReceipesD.AllowUserToAddRows = False
        Me.Grd_ReceipesD.AllowUserToDeleteRows = False
        Me.Grd_ReceipesD.AllowUserToResizeColumns = False
        Me.Grd_ReceipesD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ReceipesD.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ReceipesD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ReceipesD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ReceipesD.Location = New System.Drawing.Point(5, 259)
        Me.Grd_ReceipesD.MultiSelect = False
        Me.Grd_ReceipesD.Name = "Grd_ReceipesD"
        Me.Grd_ReceipesD.ReadOnly = True
        Me.Grd_ReceipesD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ReceipesD.Size = New System.Drawing.Size(1003, 120)
        Me.Grd_ReceipesD.TabIndex = 5012
        '
        'Lbl_ItemNameReceipes
        '
        Me.Lbl_ItemNameReceipes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameReceipes.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameReceipes.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameReceipes.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameReceipes.Location = New System.Drawing.Point(7, 8)
        Me.Lbl_ItemNameReceipes.Name = "Lbl_ItemNameReceipes"
        Me.Lbl_ItemNameReceipes.Size = New System.Drawing.Size(1005, 20)
        Me.Lbl_ItemNameReceipes.TabIndex = 5011
        Me.Lbl_ItemNameReceipes.Text = "Lbl_ItemNameReceipes"
        Me.Lbl_ItemNameReceipes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_ReceipesM
        '
        Me.Grd_ReceipesM.AllowUserToAddRows = False
        Me.Grd_ReceipesM.AllowUserToDeleteRows = False
        Me.Grd_ReceipesM.AllowUserToResizeColumns = False
        Me.Grd_ReceipesM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ReceipesM.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ReceipesM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ReceipesM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ReceipesM.Location = New System.Drawing.Point(5, 59)
        Me.Grd_ReceipesM.MultiSelect = False
        Me.Grd_ReceipesM.Name = "Grd_ReceipesM"
        Me.Grd_ReceipesM.ReadOnly = True
        Me.Grd_ReceipesM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ReceipesM.Size = New System.Drawing.Size(1003, 171)
        Me.Grd_ReceipesM.TabIndex = 5010
        '
        'Tb_ReceipeD
        '
        Me.Tb_ReceipeD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_ReceipeD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ReceipeD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ReceipeD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddReceipeD, Me.Tb_DeleteReceipeD, Me.Tb_EditReceipeD})
        Me.Tb_ReceipeD.Location = New System.Drawing.Point(5, 232)
        Me.Tb_ReceipeD.Name = "Tb_ReceipeD"
        Me.Tb_ReceipeD.Size = New System.Drawing.Size(114, 25)
        Me.Tb_ReceipeD.TabIndex = 5009
        Me.Tb_ReceipeD.Text = "ToolStrip3"
        '
        'Tb_AddReceipeD
        '
        Me.Tb_AddReceipeD.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddReceipeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddReceipeD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddReceipeD.Image = CType(resources.GetObject("Tb_AddReceipeD.Image"), System.Drawing.Image)
        Me.Tb_AddReceipeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddReceipeD.Name = "Tb_AddReceipeD"
        Me.Tb_AddReceipeD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddReceipeD.Text = "&Add"
        '
        'Tb_DeleteReceipeD
        '
        Me.Tb_DeleteReceipeD.BackColor = System.Drawing.Color.LightGreen
        Me.Tb_DeleteReceipeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteReceipeD.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tb_DeleteReceipeD.Image = CType(resources.GetObject("Tb_DeleteReceipeD.Image"), System.Drawing.Image)
        Me.Tb_DeleteReceipeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteReceipeD.Name = "Tb_DeleteReceipeD"
        Me.Tb_DeleteReceipeD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteReceipeD.Text = "&Delete"
        '
        'Tb_EditReceipeD
        '
        Me.Tb_EditReceipeD.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_EditReceipeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditReceipeD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditReceipeD.Image = CType(resources.GetObject("Tb_EditReceipeD.Image"), System.Drawing.Image)
        Me.Tb_EditReceipeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditReceipeD.Name = "Tb_EditReceipeD"
        Me.Tb_EditReceipeD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditReceipeD.Text = "&Edit"
        '
        'Tab_OpeningBalance
        '
        Me.Tab_OpeningBalance.Controls.Add(Me.Panel_OB)
        Me.Tab_OpeningBalance.Location = New System.Drawing.Point(4, 34)
        Me.Tab_OpeningBalance.Name = "Tab_OpeningBalance"
        Me.Tab_OpeningBalance.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_OpeningBalance.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_OpeningBalance.TabIndex = 4
        Me.Tab_OpeningBalance.Text = "Opening Balance"
        Me.Tab_OpeningBalance.UseVisualStyleBackColor = True
        '
        'Panel_OB
        '
        Me.Panel_OB.BackColor = System.Drawing.Color.White
        Me.Panel_OB.Controls.Add(Me.Lbl_ItemNameOpeningBalance)
        Me.Panel_OB.Controls.Add(Me.Grd_ItemsOpening)
        Me.Panel_OB.Controls.Add(Me.Tb_OpenBal)
        Me.Panel_OB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_OB.Location = New System.Drawing.Point(3, 3)
        Me.Panel_OB.Name = "Panel_OB"
        Me.Panel_OB.Size = New System.Drawing.Size(1010, 484)
        Me.Panel_OB.TabIndex = 10
        '
        'Lbl_ItemNameOpeningBalance
        '
        Me.Lbl_ItemNameOpeningBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameOpeningBalance.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameOpeningBalance.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameOpeningBalance.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameOpeningBalance.Location = New System.Drawing.Point(5, 3)
        Me.Lbl_ItemNameOpeningBalance.Name = "Lbl_ItemNameOpeningBalance"
        Me.Lbl_ItemNameOpeningBalance.Size = New System.Drawing.Size(1005, 20)
        Me.Lbl_ItemNameOpeningBalance.TabIndex = 5003
        Me.Lbl_ItemNameOpeningBalance.Text = "Lbl_ItemNameOpeningBalance"
        Me.Lbl_ItemNameOpeningBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_ItemsOpening
        '
        Me.Grd_ItemsOpening.AllowUserToAddRows = False
        Me.Grd_ItemsOpening.AllowUserToDeleteRows = False
        Me.Grd_ItemsOpening.AllowUserToResizeColumns = False
        Me.Grd_ItemsOpening.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemsOpening.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemsOpening.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemsOpening.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemsOpening.Location = New System.Drawing.Point(3, 54)
        Me.Grd_ItemsOpening.MultiSelect = False
        Me.Grd_ItemsOpening.Name = "Grd_ItemsOpening"
        Me.Grd_ItemsOpening.ReadOnly = True
        Me.Grd_ItemsOpening.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemsOpening.Size = New System.Drawing.Size(1004, 427)
        Me.Grd_ItemsOpening.TabIndex = 11
        '
        'Tb_OpenBal
        '
        Me.Tb_OpenBal.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_OpenBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_OpenBal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_OpenBal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddItemsOpeningD, Me.Tb_DeleteItemsOpeningD, Me.Tb_EditItemsOpeningD})
        Me.Tb_OpenBal.Location = New System.Drawing.Point(3, 29)
        Me.Tb_OpenBal.Name = "Tb_OpenBal"
        Me.Tb_OpenBal.Size = New System.Drawing.Size(114, 25)
        Me.Tb_OpenBal.TabIndex = 7
        Me.Tb_OpenBal.Text = "ToolStrip3"
        Me.Tb_OpenBal.Visible = False
        '
        'Tb_AddItemsOpeningD
        '
        Me.Tb_AddItemsOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_AddItemsOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddItemsOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddItemsOpeningD.Image = CType(resources.GetObject("Tb_AddItemsOpeningD.Image"), System.Drawing.Image)
        Me.Tb_AddItemsOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddItemsOpeningD.Name = "Tb_AddItemsOpeningD"
        Me.Tb_AddItemsOpeningD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddItemsOpeningD.Text = "&Add"
        '
        'Tb_DeleteItemsOpeningD
        '
        Me.Tb_DeleteItemsOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_DeleteItemsOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteItemsOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteItemsOpeningD.Image = CType(resources.GetObject("Tb_DeleteItemsOpeningD.Image"), System.Drawing.Image)
        Me.Tb_DeleteItemsOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteItemsOpeningD.Name = "Tb_DeleteItemsOpeningD"
        Me.Tb_DeleteItemsOpeningD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteItemsOpeningD.Text = "&Delete"
        '
        'Tb_EditItemsOpeningD
        '
        Me.Tb_EditItemsOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_EditItemsOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditItemsOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditItemsOpeningD.Image = CType(resources.GetObject("Tb_EditItemsOpeningD.Image"), System.Drawing.Image)
        Me.Tb_EditItemsOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditItemsOpeningD.Name = "Tb_EditItemsOpeningD"
        Me.Tb_EditItemsOpeningD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditItemsOpeningD.Text = "&Edit"
        '
        'Tab_Description
        '
        Me.Tab_Description.BackColor = System.Drawing.Color.White
        Me.Tab_Description.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tab_Description.Controls.Add(Me.Lbl_ItemNameDescription)
        Me.Tab_Description.Controls.Add(Me.Panel_Picture)
        Me.Tab_Description.Controls.Add(Me.Rtb_Description)
        Me.Tab_Description.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Description.Name = "Tab_Description"
        Me.Tab_Description.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_Description.TabIndex = 3
        Me.Tab_Description.Text = "Description"
        Me.Tab_Description.UseVisualStyleBackColor = True
        '
        'Lbl_ItemNameDescription
        '
        Me.Lbl_ItemNameDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameDescription.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameDescription.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameDescription.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameDescription.Location = New System.Drawing.Point(3, 5)
        Me.Lbl_ItemNameDescription.Name = "Lbl_ItemNameDescription"
        Me.Lbl_ItemNameDescription.Size = New System.Drawing.Size(1005, 20)
        Me.Lbl_ItemNameDescription.TabIndex = 5004
        Me.Lbl_ItemNameDescription.Text = "Lbl_ItemNameDescription"
        Me.Lbl_ItemNameDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Picture
        '
        Me.Panel_Picture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Picture.Controls.Add(Me.Cmd_SelectGraphicFile)
        Me.Panel_Picture.Controls.Add(Me.Txt_GraphicFileName)
        Me.Panel_Picture.Controls.Add(Me.Cmd_ClearGraphicFile)
        Me.Panel_Picture.Controls.Add(Me.PictureBox1)
        Me.Panel_Picture.Location = New System.Drawing.Point(587, 32)
        Me.Panel_Picture.Name = "Panel_Picture"
        Me.Panel_Picture.Size = New System.Drawing.Size(194, 193)
        Me.Panel_Picture.TabIndex = 44
        '
        'Cmd_SelectGraphicFile
        '
        Me.Cmd_SelectGraphicFile.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_SelectGraphicFile.FlatAppearance.BorderSize = 0
        Me.Cmd_SelectGraphicFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectGraphicFile.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectGraphicFile.Location = New System.Drawing.Point(167, -1)
        Me.Cmd_SelectGraphicFile.Name = "Cmd_SelectGraphicFile"
        Me.Cmd_SelectGraphicFile.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_SelectGraphicFile.TabIndex = 1
        Me.Cmd_SelectGraphicFile.Text = "?"
        Me.Cmd_SelectGraphicFile.UseVisualStyleBackColor = False
        '
        'Txt_GraphicFileName
        '
        Me.Txt_GraphicFileName.Location = New System.Drawing.Point(3, 3)
        Me.Txt_GraphicFileName.Name = "Txt_GraphicFileName"
        Me.Txt_GraphicFileName.Size = New System.Drawing.Size(110, 23)
        Me.Txt_GraphicFileName.TabIndex = 42
        Me.Txt_GraphicFileName.Visible = False
        '
        'Cmd_ClearGraphicFile
        '
        Me.Cmd_ClearGraphicFile.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ClearGraphicFile.FlatAppearance.BorderSize = 0
        Me.Cmd_ClearGraphicFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ClearGraphicFile.ForeColor = System.Drawing.Color.White
        Me.Cmd_ClearGraphicFile.Location = New System.Drawing.Point(137, -1)
        Me.Cmd_ClearGraphicFile.Name = "Cmd_ClearGraphicFile"
        Me.Cmd_ClearGraphicFile.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_ClearGraphicFile.TabIndex = 0
        Me.Cmd_ClearGraphicFile.Text = "C"
        Me.Cmd_ClearGraphicFile.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(194, 160)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Rtb_Description
        '
        Me.Rtb_Description.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rtb_Description.BackColor = System.Drawing.Color.White
        Me.Rtb_Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rtb_Description.Location = New System.Drawing.Point(3, 31)
        Me.Rtb_Description.Name = "Rtb_Description"
        Me.Rtb_Description.Size = New System.Drawing.Size(567, 292)
        Me.Rtb_Description.TabIndex = 1
        Me.Rtb_Description.Text = ""
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.Controls.Add(Me.Panel_ItemLedger)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_mainStatus.TabIndex = 2
        Me.Tab_mainStatus.Text = "Status"
        Me.Tab_mainStatus.UseVisualStyleBackColor = True
        '
        'Panel_ItemLedger
        '
        Me.Panel_ItemLedger.BackColor = System.Drawing.Color.White
        Me.Panel_ItemLedger.Controls.Add(Me.SplitContainer_Status)
        Me.Panel_ItemLedger.Controls.Add(Me.Lbl_ItemNameStatus)
        Me.Panel_ItemLedger.Controls.Add(Me.Lbl_ItemHistory)
        Me.Panel_ItemLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_ItemLedger.Location = New System.Drawing.Point(3, 3)
        Me.Panel_ItemLedger.Name = "Panel_ItemLedger"
        Me.Panel_ItemLedger.Size = New System.Drawing.Size(1010, 484)
        Me.Panel_ItemLedger.TabIndex = 0
        '
        'SplitContainer_Status
        '
        Me.SplitContainer_Status.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer_Status.Location = New System.Drawing.Point(4, 56)
        Me.SplitContainer_Status.Name = "SplitContainer_Status"
        '
        'SplitContainer_Status.Panel1
        '
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Chk_Location)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Grd_ItemStockBalance)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Tlp_StatusQtyBalance)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Cmd_ShowItemHistory)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Cmb_Location)
        '
        'SplitContainer_Status.Panel2
        '
        Me.SplitContainer_Status.Panel2.Controls.Add(Me.Grd_ItemStockLedger)
        Me.SplitContainer_Status.Size = New System.Drawing.Size(1003, 425)
        Me.SplitContainer_Status.SplitterDistance = 286
        Me.SplitContainer_Status.TabIndex = 5008
        '
        'Chk_Location
        '
        Me.Chk_Location.AutoSize = True
        Me.Chk_Location.Checked = True
        Me.Chk_Location.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Location.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Location.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Location.Location = New System.Drawing.Point(6, 8)
        Me.Chk_Location.Name = "Chk_Location"
        Me.Chk_Location.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Location.TabIndex = 0
        Me.Chk_Location.UseVisualStyleBackColor = True
        '
        'Grd_ItemStockBalance
        '
        Me.Grd_ItemStockBalance.AllowUserToAddRows = False
        Me.Grd_ItemStockBalance.AllowUserToDeleteRows = False
        Me.Grd_ItemStockBalance.AllowUserToResizeColumns = False
        Me.Grd_ItemStockBalance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemStockBalance.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemStockBalance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemStockBalance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemStockBalance.GridColor = System.Drawing.Color.White
        Me.Grd_ItemStockBalance.Location = New System.Drawing.Point(5, 32)
        Me.Grd_ItemStockBalance.MultiSelect = False
        Me.Grd_ItemStockBalance.Name = "Grd_ItemStockBalance"
        Me.Grd_ItemStockBalance.ReadOnly = True
        Me.Grd_ItemStockBalance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemStockBalance.Size = New System.Drawing.Size(278, 367)
        Me.Grd_ItemStockBalance.TabIndex = 3
        '
        'Tlp_StatusQtyBalance
        '
        Me.Tlp_StatusQtyBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Tlp_StatusQtyBalance.AutoSize = True
        Me.Tlp_StatusQtyBalance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_StatusQtyBalance.ColumnCount = 6
        Me.Tlp_StatusQtyBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_StatusQtyBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_StatusQtyBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_StatusQtyBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_StatusQtyBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_StatusQtyBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_StatusQtyBalance.Controls.Add(Me.Lbl_ItemBalanceC, 0, 0)
        Me.Tlp_StatusQtyBalance.Controls.Add(Me.Txt_ItemBalanceC, 1, 0)
        Me.Tlp_StatusQtyBalance.Location = New System.Drawing.Point(6, 402)
        Me.Tlp_StatusQtyBalance.Name = "Tlp_StatusQtyBalance"
        Me.Tlp_StatusQtyBalance.RowCount = 1
        Me.Tlp_StatusQtyBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_StatusQtyBalance.Size = New System.Drawing.Size(85, 20)
        Me.Tlp_StatusQtyBalance.TabIndex = 5006
        '
        'Lbl_ItemBalanceC
        '
        Me.Lbl_ItemBalanceC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemBalanceC.AutoSize = True
        Me.Lbl_ItemBalanceC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemBalanceC.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemBalanceC.Location = New System.Drawing.Point(3, 3)
        Me.Lbl_ItemBalanceC.Name = "Lbl_ItemBalanceC"
        Me.Lbl_ItemBalanceC.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_ItemBalanceC.TabIndex = 5007
        Me.Lbl_ItemBalanceC.Text = "Qty(C)"
        '
        'Txt_ItemBalanceC
        '
        Me.Txt_ItemBalanceC.AutoSize = True
        Me.Txt_ItemBalanceC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemBalanceC.ForeColor = System.Drawing.Color.DimGray
        Me.Txt_ItemBalanceC.Location = New System.Drawing.Point(46, 0)
        Me.Txt_ItemBalanceC.Name = "Txt_ItemBalanceC"
        Me.Txt_ItemBalanceC.Size = New System.Drawing.Size(36, 20)
        Me.Txt_ItemBalanceC.TabIndex = 5007
        Me.Txt_ItemBalanceC.Text = "0.00"
        '
        'Cmd_ShowItemHistory
        '
        Me.Cmd_ShowItemHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowItemHistory.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ShowItemHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowItemHistory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowItemHistory.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowItemHistory.Location = New System.Drawing.Point(256, 6)
        Me.Cmd_ShowItemHistory.Name = "Cmd_ShowItemHistory"
        Me.Cmd_ShowItemHistory.Size = New System.Drawing.Size(21, 21)
        Me.Cmd_ShowItemHistory.TabIndex = 2
        Me.Cmd_ShowItemHistory.Text = "?"
        Me.Cmd_ShowItemHistory.UseVisualStyleBackColor = False
        '
        'Cmb_Location
        '
        Me.Cmb_Location.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Location.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Location.FormattingEnabled = True
        Me.Cmb_Location.Location = New System.Drawing.Point(25, 7)
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.Size = New System.Drawing.Size(224, 21)
        Me.Cmb_Location.TabIndex = 1
        '
        'Grd_ItemStockLedger
        '
        Me.Grd_ItemStockLedger.AllowUserToAddRows = False
        Me.Grd_ItemStockLedger.AllowUserToDeleteRows = False
        Me.Grd_ItemStockLedger.AllowUserToResizeColumns = False
        Me.Grd_ItemStockLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemStockLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemStockLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemStockLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_ItemStockLedger.GridColor = System.Drawing.Color.White
        Me.Grd_ItemStockLedger.Location = New System.Drawing.Point(0, 0)
        Me.Grd_ItemStockLedger.MultiSelect = False
        Me.Grd_ItemStockLedger.Name = "Grd_ItemStockLedger"
        Me.Grd_ItemStockLedger.ReadOnly = True
        Me.Grd_ItemStockLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemStockLedger.Size = New System.Drawing.Size(713, 425)
        Me.Grd_ItemStockLedger.TabIndex = 204
        '
        'Lbl_ItemNameStatus
        '
        Me.Lbl_ItemNameStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameStatus.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameStatus.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameStatus.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameStatus.Location = New System.Drawing.Point(5, 5)
        Me.Lbl_ItemNameStatus.Name = "Lbl_ItemNameStatus"
        Me.Lbl_ItemNameStatus.Size = New System.Drawing.Size(1002, 20)
        Me.Lbl_ItemNameStatus.TabIndex = 5004
        Me.Lbl_ItemNameStatus.Text = "Lbl_ItemNameStatus"
        Me.Lbl_ItemNameStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_ItemHistory
        '
        Me.Lbl_ItemHistory.AutoSize = True
        Me.Lbl_ItemHistory.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemHistory.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_ItemHistory.Location = New System.Drawing.Point(3, 30)
        Me.Lbl_ItemHistory.Name = "Lbl_ItemHistory"
        Me.Lbl_ItemHistory.Size = New System.Drawing.Size(128, 20)
        Me.Lbl_ItemHistory.TabIndex = 205
        Me.Lbl_ItemHistory.Text = "History && Balance"
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.tb_ResultActions)
        Me.Tab_mainList.Controls.Add(Me.Tlp_Result)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.ToolStripSeparator1, Me.Tb_ActionChangeHead, Me.Tb_ActionDoCostingSelected, Me.Tb_ActionPrintSelected, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.Txt_StandingCount, Me.ToolStripLabel3, Me.Txt_StandingAt, Me.ToolStripLabel1})
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 462)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1010, 25)
        Me.tb_ResultActions.TabIndex = 233
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll
        '
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll.Text = "Select &All"
        '
        'Tb_ActionSelectNone
        '
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone.Text = "Select N&one"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_ActionChangeHead
        '
        Me.Tb_ActionChangeHead.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_ActionChangeHead.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeHead.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeHead.Image = CType(resources.GetObject("Tb_ActionChangeHead.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeHead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeHead.Name = "Tb_ActionChangeHead"
        Me.Tb_ActionChangeHead.Size = New System.Drawing.Size(127, 22)
        Me.Tb_ActionChangeHead.Text = "Change Head Selected"
        '
        'Tb_ActionDoCostingSelected
        '
        Me.Tb_ActionDoCostingSelected.BackColor = System.Drawing.Color.Orange
        Me.Tb_ActionDoCostingSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDoCostingSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDoCostingSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionDoCostingSelected.Image = CType(resources.GetObject("Tb_ActionDoCostingSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDoCostingSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDoCostingSelected.Name = "Tb_ActionDoCostingSelected"
        Me.Tb_ActionDoCostingSelected.Size = New System.Drawing.Size(115, 22)
        Me.Tb_ActionDoCostingSelected.Text = "Do Costing Selected"
        '
        'Tb_ActionPrintSelected
        '
        Me.Tb_ActionPrintSelected.BackColor = System.Drawing.Color.Yellow
        Me.Tb_ActionPrintSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionPrintSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionPrintSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionPrintSelected.Image = CType(resources.GetObject("Tb_ActionPrintSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionPrintSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionPrintSelected.Name = "Tb_ActionPrintSelected"
        Me.Tb_ActionPrintSelected.Size = New System.Drawing.Size(81, 22)
        Me.Tb_ActionPrintSelected.Text = "Print Selected"
        '
        'Tb_StatusTotalCount
        '
        Me.Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Black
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
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Black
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
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusSelectedCount.Text = "0"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Image = CType(resources.GetObject("ToolStripLabel2.Image"), System.Drawing.Image)
        Me.ToolStripLabel2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel2.Text = "Selected :"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'Txt_StandingCount
        '
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingCount.Text = "0"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel3.Text = "of"
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Size = New System.Drawing.Size(13, 22)
        Me.Txt_StandingAt.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripLabel1.Text = "Standing at: "
        '
        'Tlp_Result
        '
        Me.Tlp_Result.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Result.ColumnCount = 3
        Me.Tlp_Result.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.Tlp_Result.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Result.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 259.0!))
        Me.Tlp_Result.Controls.Add(Me.Label4, 0, 2)
        Me.Tlp_Result.Controls.Add(Me.Cmb_ActiveFind, 2, 2)
        Me.Tlp_Result.Controls.Add(Me.SlcMultiCombo_CoaFind, 2, 11)
        Me.Tlp_Result.Controls.Add(Me.Label3, 0, 11)
        Me.Tlp_Result.Controls.Add(Me.Label1, 0, 3)
        Me.Tlp_Result.Controls.Add(Me.Cmb_IsPostableFind, 2, 3)
        Me.Tlp_Result.Controls.Add(Me.Cmb_OriginFind, 2, 8)
        Me.Tlp_Result.Controls.Add(Me.Cmb_Group1Find, 2, 9)
        Me.Tlp_Result.Controls.Add(Me.Cmb_Group2Find, 2, 10)
        Me.Tlp_Result.Controls.Add(Me.Chk_Group2Find, 1, 10)
        Me.Tlp_Result.Controls.Add(Me.Chk_Group1Find, 1, 9)
        Me.Tlp_Result.Controls.Add(Me.Chk_OriginFind, 1, 8)
        Me.Tlp_Result.Controls.Add(Me.Lbl_Group2Find, 0, 10)
        Me.Tlp_Result.Controls.Add(Me.Lbl_Group1Find, 0, 9)
        Me.Tlp_Result.Controls.Add(Me.Lbl_VoucherIdFrom, 0, 0)
        Me.Tlp_Result.Controls.Add(Me.Cmd_ShowResults, 2, 12)
        Me.Tlp_Result.Controls.Add(Me.Cmb_BrandFind, 2, 7)
        Me.Tlp_Result.Controls.Add(Me.Chk_BrandFind, 1, 7)
        Me.Tlp_Result.Controls.Add(Me.Txt_VoucherIdFrom, 2, 0)
        Me.Tlp_Result.Controls.Add(Me.Cmb_ItemsCategoryFind, 2, 6)
        Me.Tlp_Result.Controls.Add(Me.Chk_ItemCategoryFind, 1, 6)
        Me.Tlp_Result.Controls.Add(Me.Lbl_VoucherIdTo, 0, 1)
        Me.Tlp_Result.Controls.Add(Me.Txt_VoucherIdTo, 2, 1)
        Me.Tlp_Result.Controls.Add(Me.Lbl_ItemsCategoryFind, 0, 6)
        Me.Tlp_Result.Controls.Add(Me.Lbl_BrandFind, 0, 7)
        Me.Tlp_Result.Controls.Add(Me.Lbl_ItemFind, 0, 5)
        Me.Tlp_Result.Controls.Add(Me.Txt_ItemFind, 2, 5)
        Me.Tlp_Result.Controls.Add(Me.Lbl_OriginFind, 0, 8)
        Me.Tlp_Result.Controls.Add(Me.Lbl_barcodeFind, 0, 4)
        Me.Tlp_Result.Controls.Add(Me.Txt_barcodeFind, 2, 4)
        Me.Tlp_Result.Location = New System.Drawing.Point(8, 6)
        Me.Tlp_Result.Name = "Tlp_Result"
        Me.Tlp_Result.RowCount = 13
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Result.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Result.Size = New System.Drawing.Size(359, 343)
        Me.Tlp_Result.TabIndex = 0
        Me.Tlp_Result.TabStop = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 235
        Me.Label4.Text = "Active"
        '
        'Cmb_ActiveFind
        '
        Me.Cmb_ActiveFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_ActiveFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ActiveFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ActiveFind.FormattingEnabled = True
        Me.Cmb_ActiveFind.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_ActiveFind.Location = New System.Drawing.Point(103, 55)
        Me.Cmb_ActiveFind.Name = "Cmb_ActiveFind"
        Me.Cmb_ActiveFind.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_ActiveFind.TabIndex = 2
        '
        'SlcMultiCombo_CoaFind
        '
        Me.SlcMultiCombo_CoaFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_CoaFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CoaFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CoaFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_CoaFind.Location = New System.Drawing.Point(103, 289)
        Me.SlcMultiCombo_CoaFind.MyId = ""
        Me.SlcMultiCombo_CoaFind.MyText = ""
        Me.SlcMultiCombo_CoaFind.Name = "SlcMultiCombo_CoaFind"
        Me.SlcMultiCombo_CoaFind.Size = New System.Drawing.Size(253, 20)
        Me.SlcMultiCombo_CoaFind.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(3, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 26)
        Me.Label3.TabIndex = 13030
        Me.Label3.Text = "Ledger Account"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(3, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "Type"
        '
        'Cmb_IsPostableFind
        '
        Me.Cmb_IsPostableFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IsPostableFind.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_IsPostableFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_IsPostableFind.FormattingEnabled = True
        Me.Cmb_IsPostableFind.Items.AddRange(New Object() {"Group", "Article", "Variant", "-All-"})
        Me.Cmb_IsPostableFind.Location = New System.Drawing.Point(103, 81)
        Me.Cmb_IsPostableFind.Name = "Cmb_IsPostableFind"
        Me.Cmb_IsPostableFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_IsPostableFind.TabIndex = 3
        '
        'Cmb_OriginFind
        '
        Me.Cmb_OriginFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_OriginFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_OriginFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_OriginFind.FormattingEnabled = True
        Me.Cmb_OriginFind.Location = New System.Drawing.Point(103, 211)
        Me.Cmb_OriginFind.Name = "Cmb_OriginFind"
        Me.Cmb_OriginFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_OriginFind.TabIndex = 11
        '
        'Cmb_Group1Find
        '
        Me.Cmb_Group1Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_Group1Find.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group1Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group1Find.FormattingEnabled = True
        Me.Cmb_Group1Find.Location = New System.Drawing.Point(103, 237)
        Me.Cmb_Group1Find.Name = "Cmb_Group1Find"
        Me.Cmb_Group1Find.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_Group1Find.TabIndex = 13
        '
        'Cmb_Group2Find
        '
        Me.Cmb_Group2Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_Group2Find.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group2Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group2Find.FormattingEnabled = True
        Me.Cmb_Group2Find.Location = New System.Drawing.Point(103, 263)
        Me.Cmb_Group2Find.Name = "Cmb_Group2Find"
        Me.Cmb_Group2Find.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_Group2Find.TabIndex = 15
        '
        'Chk_Group2Find
        '
        Me.Chk_Group2Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_Group2Find.AutoSize = True
        Me.Chk_Group2Find.Checked = True
        Me.Chk_Group2Find.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Group2Find.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Group2Find.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Group2Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Group2Find.Location = New System.Drawing.Point(84, 267)
        Me.Chk_Group2Find.Name = "Chk_Group2Find"
        Me.Chk_Group2Find.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Group2Find.TabIndex = 14
        Me.Chk_Group2Find.UseVisualStyleBackColor = True
        '
        'Chk_Group1Find
        '
        Me.Chk_Group1Find.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_Group1Find.AutoSize = True
        Me.Chk_Group1Find.Checked = True
        Me.Chk_Group1Find.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Group1Find.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Group1Find.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Group1Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Group1Find.Location = New System.Drawing.Point(84, 241)
        Me.Chk_Group1Find.Name = "Chk_Group1Find"
        Me.Chk_Group1Find.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Group1Find.TabIndex = 12
        Me.Chk_Group1Find.UseVisualStyleBackColor = True
        '
        'Chk_OriginFind
        '
        Me.Chk_OriginFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_OriginFind.AutoSize = True
        Me.Chk_OriginFind.Checked = True
        Me.Chk_OriginFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_OriginFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_OriginFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_OriginFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_OriginFind.Location = New System.Drawing.Point(84, 215)
        Me.Chk_OriginFind.Name = "Chk_OriginFind"
        Me.Chk_OriginFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_OriginFind.TabIndex = 10
        Me.Chk_OriginFind.UseVisualStyleBackColor = True
        '
        'Lbl_Group2Find
        '
        Me.Lbl_Group2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group2Find.AutoSize = True
        Me.Lbl_Group2Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group2Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group2Find.Location = New System.Drawing.Point(3, 266)
        Me.Lbl_Group2Find.Name = "Lbl_Group2Find"
        Me.Lbl_Group2Find.Size = New System.Drawing.Size(20, 13)
        Me.Lbl_Group2Find.TabIndex = 13029
        Me.Lbl_Group2Find.Text = "g2"
        '
        'Lbl_Group1Find
        '
        Me.Lbl_Group1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group1Find.AutoSize = True
        Me.Lbl_Group1Find.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group1Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group1Find.Location = New System.Drawing.Point(3, 240)
        Me.Lbl_Group1Find.Name = "Lbl_Group1Find"
        Me.Lbl_Group1Find.Size = New System.Drawing.Size(20, 13)
        Me.Lbl_Group1Find.TabIndex = 13029
        Me.Lbl_Group1Find.Text = "g1"
        '
        'Lbl_VoucherIdFrom
        '
        Me.Lbl_VoucherIdFrom.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_VoucherIdFrom.AutoSize = True
        Me.Lbl_VoucherIdFrom.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VoucherIdFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_VoucherIdFrom.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_VoucherIdFrom.Name = "Lbl_VoucherIdFrom"
        Me.Lbl_VoucherIdFrom.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_VoucherIdFrom.TabIndex = 202
        Me.Lbl_VoucherIdFrom.Text = "From #"
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(252, 315)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(104, 26)
        Me.Cmd_ShowResults.TabIndex = 17
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Cmb_BrandFind
        '
        Me.Cmb_BrandFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_BrandFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BrandFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BrandFind.FormattingEnabled = True
        Me.Cmb_BrandFind.Location = New System.Drawing.Point(103, 185)
        Me.Cmb_BrandFind.Name = "Cmb_BrandFind"
        Me.Cmb_BrandFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_BrandFind.TabIndex = 9
        '
        'Chk_BrandFind
        '
        Me.Chk_BrandFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_BrandFind.AutoSize = True
        Me.Chk_BrandFind.Checked = True
        Me.Chk_BrandFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_BrandFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_BrandFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_BrandFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_BrandFind.Location = New System.Drawing.Point(84, 189)
        Me.Chk_BrandFind.Name = "Chk_BrandFind"
        Me.Chk_BrandFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_BrandFind.TabIndex = 8
        Me.Chk_BrandFind.UseVisualStyleBackColor = True
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_VoucherIdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(103, 3)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(91, 22)
        Me.Txt_VoucherIdFrom.TabIndex = 0
        '
        'Cmb_ItemsCategoryFind
        '
        Me.Cmb_ItemsCategoryFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_ItemsCategoryFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ItemsCategoryFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ItemsCategoryFind.FormattingEnabled = True
        Me.Cmb_ItemsCategoryFind.Location = New System.Drawing.Point(103, 159)
        Me.Cmb_ItemsCategoryFind.Name = "Cmb_ItemsCategoryFind"
        Me.Cmb_ItemsCategoryFind.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_ItemsCategoryFind.TabIndex = 7
        '
        'Chk_ItemCategoryFind
        '
        Me.Chk_ItemCategoryFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Chk_ItemCategoryFind.AutoSize = True
        Me.Chk_ItemCategoryFind.Checked = True
        Me.Chk_ItemCategoryFind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_ItemCategoryFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_ItemCategoryFind.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_ItemCategoryFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_ItemCategoryFind.Location = New System.Drawing.Point(84, 163)
        Me.Chk_ItemCategoryFind.Name = "Chk_ItemCategoryFind"
        Me.Chk_ItemCategoryFind.Size = New System.Drawing.Size(12, 11)
        Me.Chk_ItemCategoryFind.TabIndex = 6
        Me.Chk_ItemCategoryFind.UseVisualStyleBackColor = True
        '
        'Lbl_VoucherIdTo
        '
        Me.Lbl_VoucherIdTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_VoucherIdTo.AutoSize = True
        Me.Lbl_VoucherIdTo.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VoucherIdTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_VoucherIdTo.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_VoucherIdTo.Name = "Lbl_VoucherIdTo"
        Me.Lbl_VoucherIdTo.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_VoucherIdTo.TabIndex = 203
        Me.Lbl_VoucherIdTo.Text = "To #"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_VoucherIdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_VoucherIdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(103, 29)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(91, 22)
        Me.Txt_VoucherIdTo.TabIndex = 1
        '
        'Lbl_ItemsCategoryFind
        '
        Me.Lbl_ItemsCategoryFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemsCategoryFind.AutoSize = True
        Me.Lbl_ItemsCategoryFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemsCategoryFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemsCategoryFind.Location = New System.Drawing.Point(3, 162)
        Me.Lbl_ItemsCategoryFind.Name = "Lbl_ItemsCategoryFind"
        Me.Lbl_ItemsCategoryFind.Size = New System.Drawing.Size(53, 13)
        Me.Lbl_ItemsCategoryFind.TabIndex = 13024
        Me.Lbl_ItemsCategoryFind.Text = "Category"
        '
        'Lbl_BrandFind
        '
        Me.Lbl_BrandFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BrandFind.AutoSize = True
        Me.Lbl_BrandFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BrandFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BrandFind.Location = New System.Drawing.Point(3, 188)
        Me.Lbl_BrandFind.Name = "Lbl_BrandFind"
        Me.Lbl_BrandFind.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_BrandFind.TabIndex = 13022
        Me.Lbl_BrandFind.Text = "Brand"
        '
        'Lbl_ItemFind
        '
        Me.Lbl_ItemFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemFind.AutoSize = True
        Me.Lbl_ItemFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemFind.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_ItemFind.Name = "Lbl_ItemFind"
        Me.Lbl_ItemFind.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_ItemFind.TabIndex = 204
        Me.Lbl_ItemFind.Text = "Item Name"
        '
        'Txt_ItemFind
        '
        Me.Txt_ItemFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ItemFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_ItemFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_ItemFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemFind.Location = New System.Drawing.Point(103, 133)
        Me.Txt_ItemFind.Name = "Txt_ItemFind"
        Me.Txt_ItemFind.Size = New System.Drawing.Size(253, 22)
        Me.Txt_ItemFind.TabIndex = 5
        '
        'Lbl_OriginFind
        '
        Me.Lbl_OriginFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_OriginFind.AutoSize = True
        Me.Lbl_OriginFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OriginFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OriginFind.Location = New System.Drawing.Point(3, 214)
        Me.Lbl_OriginFind.Name = "Lbl_OriginFind"
        Me.Lbl_OriginFind.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_OriginFind.TabIndex = 13028
        Me.Lbl_OriginFind.Text = "Origin"
        '
        'Lbl_barcodeFind
        '
        Me.Lbl_barcodeFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_barcodeFind.AutoSize = True
        Me.Lbl_barcodeFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_barcodeFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_barcodeFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_barcodeFind.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_barcodeFind.Name = "Lbl_barcodeFind"
        Me.Lbl_barcodeFind.Size = New System.Drawing.Size(48, 13)
        Me.Lbl_barcodeFind.TabIndex = 205
        Me.Lbl_barcodeFind.Text = "Barcode"
        '
        'Txt_barcodeFind
        '
        Me.Txt_barcodeFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_barcodeFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_barcodeFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_barcodeFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_barcodeFind.Location = New System.Drawing.Point(103, 107)
        Me.Txt_barcodeFind.Name = "Txt_barcodeFind"
        Me.Txt_barcodeFind.Size = New System.Drawing.Size(253, 22)
        Me.Txt_barcodeFind.TabIndex = 4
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
        Me.Grd_Results.Location = New System.Drawing.Point(370, 6)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(643, 343)
        Me.Grd_Results.StandardTab = True
        Me.Grd_Results.TabIndex = 1
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1016, 490)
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
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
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
        Me.Grd_Setup.Size = New System.Drawing.Size(1010, 484)
        Me.Grd_Setup.TabIndex = 4
        '
        'Tab_Options
        '
        Me.Tab_Options.BackColor = System.Drawing.Color.White
        Me.Tab_Options.Controls.Add(Me.TableLayoutPanel1)
        Me.Tab_Options.Controls.Add(Me.Tlp_GainLedgerAccount)
        Me.Tab_Options.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Options.Name = "Tab_Options"
        Me.Tab_Options.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Options.Size = New System.Drawing.Size(1016, 490)
        Me.Tab_Options.TabIndex = 8
        Me.Tab_Options.Text = "Options"
        Me.Tab_Options.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 270.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 305.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_ContraCapitalAccount, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(11, 41)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(575, 26)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(264, 23)
        Me.Label2.TabIndex = 192
        Me.Label2.Text = "Contra Capital Ledger A/c. for Opening Bal."
        '
        'SlcMultiCombo_ContraCapitalAccount
        '
        Me.SlcMultiCombo_ContraCapitalAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraCapitalAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraCapitalAccount.Location = New System.Drawing.Point(273, 3)
        Me.SlcMultiCombo_ContraCapitalAccount.MyId = ""
        Me.SlcMultiCombo_ContraCapitalAccount.MyText = ""
        Me.SlcMultiCombo_ContraCapitalAccount.Name = "SlcMultiCombo_ContraCapitalAccount"
        Me.SlcMultiCombo_ContraCapitalAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraCapitalAccount.TabIndex = 193
        '
        'Tlp_GainLedgerAccount
        '
        Me.Tlp_GainLedgerAccount.AutoSize = True
        Me.Tlp_GainLedgerAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_GainLedgerAccount.ColumnCount = 2
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 485.0!))
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.Label29, 0, 0)
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.SlcMultiCombo_LedgerAccount, 1, 0)
        Me.Tlp_GainLedgerAccount.Location = New System.Drawing.Point(11, 11)
        Me.Tlp_GainLedgerAccount.Name = "Tlp_GainLedgerAccount"
        Me.Tlp_GainLedgerAccount.RowCount = 1
        Me.Tlp_GainLedgerAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_GainLedgerAccount.Size = New System.Drawing.Size(575, 26)
        Me.Tlp_GainLedgerAccount.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(84, 23)
        Me.Label29.TabIndex = 192
        Me.Label29.Text = "Ledger A/c."
        '
        'SlcMultiCombo_LedgerAccount
        '
        Me.SlcMultiCombo_LedgerAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LedgerAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LedgerAccount.Location = New System.Drawing.Point(93, 3)
        Me.SlcMultiCombo_LedgerAccount.MyId = ""
        Me.SlcMultiCombo_LedgerAccount.MyText = ""
        Me.SlcMultiCombo_LedgerAccount.Name = "SlcMultiCombo_LedgerAccount"
        Me.SlcMultiCombo_LedgerAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LedgerAccount.TabIndex = 193
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_Print})
        Me.ToolStrip1.Location = New System.Drawing.Point(5, 39)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip1.Size = New System.Drawing.Size(194, 39)
        Me.ToolStrip1.TabIndex = 13070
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "*.jpg"
        Me.OpenFileDialog1.FileName = "*.jpg"
        Me.OpenFileDialog1.Filter = "Picture files (*.jpg)|*.jpg"
        Me.OpenFileDialog1.Title = "Select Picture File"
        '
        'Frm_Items2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1271, 617)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Cmb_Companies)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Items2"
        Me.Text = "Items2"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.Tlp0.ResumeLayout(False)
        Me.Tlp0.PerformLayout()
        Me.Tlp2.ResumeLayout(False)
        Me.Tlp2.PerformLayout()
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.Tlp3.ResumeLayout(False)
        Me.Tlp3.PerformLayout()
        Me.Tlp_4.ResumeLayout(False)
        Me.Tlp_4.PerformLayout()
        Me.Tab_ProcessMapping.ResumeLayout(False)
        Me.Tab_ProcessMapping.PerformLayout()
        Me.Tb_ProcessMapping.ResumeLayout(False)
        Me.Tb_ProcessMapping.PerformLayout()
        CType(Me.Grd_ProcessMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Receipes.ResumeLayout(False)
        Me.Tab_Receipes.PerformLayout()
        Me.Tb_ReceipeM.ResumeLayout(False)
        Me.Tb_ReceipeM.PerformLayout()
        CType(Me.Grd_ReceipesD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_ReceipesM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_ReceipeD.ResumeLayout(False)
        Me.Tb_ReceipeD.PerformLayout()
        Me.Tab_OpeningBalance.ResumeLayout(False)
        Me.Panel_OB.ResumeLayout(False)
        Me.Panel_OB.PerformLayout()
        CType(Me.Grd_ItemsOpening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_OpenBal.ResumeLayout(False)
        Me.Tb_OpenBal.PerformLayout()
        Me.Tab_Description.ResumeLayout(False)
        Me.Panel_Picture.ResumeLayout(False)
        Me.Panel_Picture.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_mainStatus.ResumeLayout(False)
        Me.Panel_ItemLedger.ResumeLayout(False)
        Me.Panel_ItemLedger.PerformLayout()
        Me.SplitContainer_Status.Panel1.ResumeLayout(False)
        Me.SplitContainer_Status.Panel1.PerformLayout()
        Me.SplitContainer_Status.Panel2.ResumeLayout(False)
        Me.SplitContainer_Status.ResumeLayout(False)
        CType(Me.Grd_ItemStockBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_StatusQtyBalance.ResumeLayout(False)
        Me.Tlp_StatusQtyBalance.PerformLayout()
        CType(Me.Grd_ItemStockLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        Me.Tlp_Result.ResumeLayout(False)
        Me.Tlp_Result.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Options.ResumeLayout(False)
        Me.Tab_Options.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Tlp_GainLedgerAccount.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
