Partial Class Frm_TransactionAllowance
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_TransactionAllowance))
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Cmb_TransTypeFind = New System.Windows.Forms.ComboBox()
        Me.Lbl_TransTypeFind = New System.Windows.Forms.Label()
        Me.Dt_ValidOn = New System.Windows.Forms.DateTimePicker()
        Me.tb_ResultActions = New System.Windows.Forms.ToolStrip()
        Me.Tb_ActionDeleteSelected = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TbActionActivate = New System.Windows.Forms.ToolStripButton()
        Me.TbActionDeActivate = New System.Windows.Forms.ToolStripButton()
        Me.Tb_StatusTotalCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.Tb_StatusSelectedCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Txt_StandingCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Txt_StandingAt = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.SlcMultiCombo_CustFind = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_CustFind = New System.Windows.Forms.Label()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Txt_NameFind = New System.Windows.Forms.TextBox()
        Me.Lbl_NameFind = New System.Windows.Forms.Label()
        Me.Lbl_ValidOnDate = New System.Windows.Forms.Label()
        Me.Txt_IdTo = New System.Windows.Forms.TextBox()
        Me.Lbl_IdTo = New System.Windows.Forms.Label()
        Me.Txt_IdFrom = New System.Windows.Forms.TextBox()
        Me.Lbl_IdFrom = New System.Windows.Forms.Label()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Txt_TransAllowanceId = New System.Windows.Forms.TextBox()
        Me.Tb_CmbFiscalYear = New System.Windows.Forms.ComboBox()
        Me.Tb_CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.Grd_Setup = New System.Windows.Forms.DataGridView()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Tlp_GainLedgerAccount = New System.Windows.Forms.TableLayoutPanel()
        Me.Tab_Options = New System.Windows.Forms.TabPage()
        Me.Tlp_Main = New System.Windows.Forms.TableLayoutPanel()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_DisplayId = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_TransName = New System.Windows.Forms.TextBox()
        Me.Lbl_DtFrom = New System.Windows.Forms.Label()
        Me.Lbl_DtTo = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Cmb_TransType = New System.Windows.Forms.ComboBox()
        Me.Lbl_TransType = New System.Windows.Forms.Label()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Tlp_Customers = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Rb_CustomersMultiple = New System.Windows.Forms.RadioButton()
        Me.Rb_CustomerSingle = New System.Windows.Forms.RadioButton()
        Me.SlcMultiCombo_CustomerSingle = New slcMultiCombo.slcMultiCombo()
        Me.Rb_CustomersAll = New System.Windows.Forms.RadioButton()
        Me.Grd_CustSelected = New System.Windows.Forms.DataGridView()
        Me.Cmd_AddCustSelected = New System.Windows.Forms.Button()
        Me.Cmd_RemoveCustSelected = New System.Windows.Forms.Button()
        Me.Tlp_Items = New System.Windows.Forms.TableLayoutPanel()
        Me.Grd_ItemSelected = New System.Windows.Forms.DataGridView()
        Me.Cmd_RemoveItemSelected = New System.Windows.Forms.Button()
        Me.Cmd_AddItemSelected = New System.Windows.Forms.Button()
        Me.Rb_ItemsMultiple = New System.Windows.Forms.RadioButton()
        Me.Cmd_RemoveItemCategoriesSelected = New System.Windows.Forms.Button()
        Me.Cmd_RemoveItemClassesSelected = New System.Windows.Forms.Button()
        Me.Cmd_AddItemCategoriesSelected = New System.Windows.Forms.Button()
        Me.Cmd_AddItemClassesSelected = New System.Windows.Forms.Button()
        Me.Grd_ItemCategoriesSelected = New System.Windows.Forms.DataGridView()
        Me.Grd_ItemClassesSelected = New System.Windows.Forms.DataGridView()
        Me.Rb_ItemsMultipleCategories = New System.Windows.Forms.RadioButton()
        Me.Rb_ItemsMultipleClasses = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Rb_ItemSingle = New System.Windows.Forms.RadioButton()
        Me.SlcMultiCombo_ItemSingle = New slcMultiCombo.slcMultiCombo()
        Me.Rb_ItemsAll = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Tlp_FixedRate = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Tier1FixedRate = New System.Windows.Forms.TextBox()
        Me.Txt_Tier4MinQtyFixedRate = New System.Windows.Forms.TextBox()
        Me.Txt_Tier3MinQtyFixedRate = New System.Windows.Forms.TextBox()
        Me.Txt_Tier2MinQtyFixedRate = New System.Windows.Forms.TextBox()
        Me.Txt_Tier1MinQtyFixedRate = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Txt_Tier4FixedRate = New System.Windows.Forms.TextBox()
        Me.Txt_Tier3FixedRate = New System.Windows.Forms.TextBox()
        Me.Txt_Tier2FixedRate = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Tlp_LessAmount = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Tier1LessAmount = New System.Windows.Forms.TextBox()
        Me.Txt_Tier4MinQtyLessAmount = New System.Windows.Forms.TextBox()
        Me.Txt_Tier3MinQtyLessAmount = New System.Windows.Forms.TextBox()
        Me.Txt_Tier2MinQtyLessAmount = New System.Windows.Forms.TextBox()
        Me.Txt_Tier1MinQtyLessAmount = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_Tier4LessAmount = New System.Windows.Forms.TextBox()
        Me.Txt_Tier3LessAmount = New System.Windows.Forms.TextBox()
        Me.Txt_Tier2LessAmount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_STN = New System.Windows.Forms.Label()
        Me.Tlp_LessPercent = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_Tier1LessPercent = New System.Windows.Forms.TextBox()
        Me.Txt_Tier4MinQtyLessPercentage = New System.Windows.Forms.TextBox()
        Me.Txt_Tier3MinQtyLessPercentage = New System.Windows.Forms.TextBox()
        Me.Txt_Tier2MinQtyLessPercentage = New System.Windows.Forms.TextBox()
        Me.Txt_Tier1MinQtyLessPercentage = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_Tier4LessPercent = New System.Windows.Forms.TextBox()
        Me.Txt_Tier3LessPercent = New System.Windows.Forms.TextBox()
        Me.Txt_Tier2LessPercent = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Tlp_BuyXgetYfree = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_QtyFree = New System.Windows.Forms.TextBox()
        Me.Txt_TransQty = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_ItemFree = New slcMultiCombo.slcMultiCombo()
        Me.Cmb_UnitFree = New System.Windows.Forms.ComboBox()
        Me.Tlp_TraderOfferPercent = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_TradeOfferPercent = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tlp_DistDiscPercent = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_DistDiscPercent = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Tlp_SoleDiscPercent = New System.Windows.Forms.TableLayoutPanel()
        Me.Txt_SoleDiscPercent = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Tab_mainList.SuspendLayout()
        Me.tb_ResultActions.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tab_Setup.SuspendLayout()
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Navigation.SuspendLayout()
        Me.Tlp_GainLedgerAccount.SuspendLayout()
        Me.Tab_Options.SuspendLayout()
        Me.Tlp_Main.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Tlp_Customers.SuspendLayout()
        CType(Me.Grd_CustSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_Items.SuspendLayout()
        CType(Me.Grd_ItemSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_ItemCategoriesSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_ItemClassesSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Tlp_FixedRate.SuspendLayout()
        Me.Tlp_LessAmount.SuspendLayout()
        Me.Tlp_LessPercent.SuspendLayout()
        Me.Tlp_BuyXgetYfree.SuspendLayout()
        Me.Tlp_TraderOfferPercent.SuspendLayout()
        Me.Tlp_DistDiscPercent.SuspendLayout()
        Me.Tlp_SoleDiscPercent.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_mainList
        '
        Me.Tab_mainList.BackColor = System.Drawing.Color.White
        Me.Tab_mainList.Controls.Add(Me.Cmb_TransTypeFind)
        Me.Tab_mainList.Controls.Add(Me.Lbl_TransTypeFind)
        Me.Tab_mainList.Controls.Add(Me.Dt_ValidOn)
        Me.Tab_mainList.Controls.Add(Me.tb_ResultActions)
        Me.Tab_mainList.Controls.Add(Me.SlcMultiCombo_CustFind)
        Me.Tab_mainList.Controls.Add(Me.Lbl_CustFind)
        Me.Tab_mainList.Controls.Add(Me.Cmd_ShowResults)
        Me.Tab_mainList.Controls.Add(Me.Txt_NameFind)
        Me.Tab_mainList.Controls.Add(Me.Lbl_NameFind)
        Me.Tab_mainList.Controls.Add(Me.Lbl_ValidOnDate)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdTo)
        Me.Tab_mainList.Controls.Add(Me.Lbl_IdTo)
        Me.Tab_mainList.Controls.Add(Me.Txt_IdFrom)
        Me.Tab_mainList.Controls.Add(Me.Lbl_IdFrom)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1271, 560)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Cmb_TransTypeFind
        '
        Me.Cmb_TransTypeFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TransTypeFind.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TransTypeFind.FormattingEnabled = True
        Me.Cmb_TransTypeFind.Location = New System.Drawing.Point(108, 113)
        Me.Cmb_TransTypeFind.Name = "Cmb_TransTypeFind"
        Me.Cmb_TransTypeFind.Size = New System.Drawing.Size(227, 28)
        Me.Cmb_TransTypeFind.TabIndex = 4
        '
        'Lbl_TransTypeFind
        '
        Me.Lbl_TransTypeFind.AutoSize = True
        Me.Lbl_TransTypeFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TransTypeFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_TransTypeFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_TransTypeFind.Location = New System.Drawing.Point(24, 117)
        Me.Lbl_TransTypeFind.Name = "Lbl_TransTypeFind"
        Me.Lbl_TransTypeFind.Size = New System.Drawing.Size(40, 20)
        Me.Lbl_TransTypeFind.TabIndex = 239
        Me.Lbl_TransTypeFind.Text = "Type"
        '
        'Dt_ValidOn
        '
        Me.Dt_ValidOn.Checked = False
        Me.Dt_ValidOn.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ValidOn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ValidOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ValidOn.Location = New System.Drawing.Point(107, 82)
        Me.Dt_ValidOn.Name = "Dt_ValidOn"
        Me.Dt_ValidOn.ShowCheckBox = True
        Me.Dt_ValidOn.Size = New System.Drawing.Size(129, 25)
        Me.Dt_ValidOn.TabIndex = 3
        Me.Dt_ValidOn.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionDeleteSelected, Me.ToolStripSeparator4, Me.TbActionActivate, Me.TbActionDeActivate, Me.Tb_StatusTotalCount, Me.ToolStripLabel6, Me.Tb_StatusSelectedCount, Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.ToolStripSeparator5, Me.Txt_StandingCount, Me.ToolStripLabel3, Me.Txt_StandingAt, Me.ToolStripLabel1})
        Me.tb_ResultActions.Location = New System.Drawing.Point(3, 532)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1351, 25)
        Me.tb_ResultActions.TabIndex = 232
        Me.tb_ResultActions.Text = "ToolStrip2"
        Me.tb_ResultActions.Visible = False
        '
        'Tb_ActionDeleteSelected
        '
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(44, 22)
        Me.Tb_ActionDeleteSelected.Text = "Delete"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TbActionActivate
        '
        Me.TbActionActivate.BackColor = System.Drawing.Color.Navy
        Me.TbActionActivate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TbActionActivate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbActionActivate.ForeColor = System.Drawing.Color.White
        Me.TbActionActivate.Image = CType(resources.GetObject("TbActionActivate.Image"), System.Drawing.Image)
        Me.TbActionActivate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbActionActivate.Name = "TbActionActivate"
        Me.TbActionActivate.Size = New System.Drawing.Size(51, 22)
        Me.TbActionActivate.Text = "Activate"
        '
        'TbActionDeActivate
        '
        Me.TbActionDeActivate.BackColor = System.Drawing.Color.Navy
        Me.TbActionDeActivate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TbActionDeActivate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TbActionDeActivate.ForeColor = System.Drawing.Color.White
        Me.TbActionDeActivate.Image = CType(resources.GetObject("TbActionDeActivate.Image"), System.Drawing.Image)
        Me.TbActionDeActivate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TbActionDeActivate.Name = "TbActionDeActivate"
        Me.TbActionDeActivate.Size = New System.Drawing.Size(69, 22)
        Me.TbActionDeActivate.Text = "De-Activate"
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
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
        'SlcMultiCombo_CustFind
        '
        Me.SlcMultiCombo_CustFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustFind.Location = New System.Drawing.Point(491, 24)
        Me.SlcMultiCombo_CustFind.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_CustFind.MyId = ""
        Me.SlcMultiCombo_CustFind.MyText = ""
        Me.SlcMultiCombo_CustFind.Name = "SlcMultiCombo_CustFind"
        Me.SlcMultiCombo_CustFind.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_CustFind.TabIndex = 5
        '
        'Lbl_CustFind
        '
        Me.Lbl_CustFind.AutoSize = True
        Me.Lbl_CustFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_CustFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_CustFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_CustFind.Location = New System.Drawing.Point(385, 22)
        Me.Lbl_CustFind.Name = "Lbl_CustFind"
        Me.Lbl_CustFind.Size = New System.Drawing.Size(72, 20)
        Me.Lbl_CustFind.TabIndex = 231
        Me.Lbl_CustFind.Text = "Customer"
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(802, 16)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 8
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Txt_NameFind
        '
        Me.Txt_NameFind.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_NameFind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_NameFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_NameFind.Location = New System.Drawing.Point(107, 49)
        Me.Txt_NameFind.Name = "Txt_NameFind"
        Me.Txt_NameFind.ShortcutsEnabled = False
        Me.Txt_NameFind.Size = New System.Drawing.Size(228, 27)
        Me.Txt_NameFind.TabIndex = 2
        '
        'Lbl_NameFind
        '
        Me.Lbl_NameFind.AutoSize = True
        Me.Lbl_NameFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_NameFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_NameFind.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_NameFind.Location = New System.Drawing.Point(24, 52)
        Me.Lbl_NameFind.Name = "Lbl_NameFind"
        Me.Lbl_NameFind.Size = New System.Drawing.Size(49, 20)
        Me.Lbl_NameFind.TabIndex = 228
        Me.Lbl_NameFind.Text = "Name"
        '
        'Lbl_ValidOnDate
        '
        Me.Lbl_ValidOnDate.AutoSize = True
        Me.Lbl_ValidOnDate.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ValidOnDate.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_ValidOnDate.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_ValidOnDate.Location = New System.Drawing.Point(24, 84)
        Me.Lbl_ValidOnDate.Name = "Lbl_ValidOnDate"
        Me.Lbl_ValidOnDate.Size = New System.Drawing.Size(65, 20)
        Me.Lbl_ValidOnDate.TabIndex = 226
        Me.Lbl_ValidOnDate.Text = "Valid On"
        '
        'Txt_IdTo
        '
        Me.Txt_IdTo.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdTo.Location = New System.Drawing.Point(246, 19)
        Me.Txt_IdTo.Name = "Txt_IdTo"
        Me.Txt_IdTo.ShortcutsEnabled = False
        Me.Txt_IdTo.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdTo.TabIndex = 1
        '
        'Lbl_IdTo
        '
        Me.Lbl_IdTo.AutoSize = True
        Me.Lbl_IdTo.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_IdTo.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_IdTo.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_IdTo.Location = New System.Drawing.Point(200, 22)
        Me.Lbl_IdTo.Name = "Lbl_IdTo"
        Me.Lbl_IdTo.Size = New System.Drawing.Size(38, 20)
        Me.Lbl_IdTo.TabIndex = 225
        Me.Lbl_IdTo.Text = "To #"
        '
        'Txt_IdFrom
        '
        Me.Txt_IdFrom.BackColor = System.Drawing.Color.GhostWhite
        Me.Txt_IdFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_IdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Txt_IdFrom.Location = New System.Drawing.Point(107, 19)
        Me.Txt_IdFrom.Name = "Txt_IdFrom"
        Me.Txt_IdFrom.ShortcutsEnabled = False
        Me.Txt_IdFrom.Size = New System.Drawing.Size(89, 27)
        Me.Txt_IdFrom.TabIndex = 0
        '
        'Lbl_IdFrom
        '
        Me.Lbl_IdFrom.AutoSize = True
        Me.Lbl_IdFrom.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_IdFrom.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_IdFrom.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lbl_IdFrom.Location = New System.Drawing.Point(24, 22)
        Me.Lbl_IdFrom.Name = "Lbl_IdFrom"
        Me.Lbl_IdFrom.Size = New System.Drawing.Size(56, 20)
        Me.Lbl_IdFrom.TabIndex = 224
        Me.Lbl_IdFrom.Text = "From #"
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
        Me.Grd_Results.Location = New System.Drawing.Point(4, 153)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.Size = New System.Drawing.Size(1347, 376)
        Me.Grd_Results.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label2.Location = New System.Drawing.Point(16, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.TabIndex = 5003
        Me.Label2.Text = "Fiscal Year"
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1292, 34)
        Me.Lbl_FormCaption.TabIndex = 0
        Me.Lbl_FormCaption.Text = "Customers"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label18.Location = New System.Drawing.Point(293, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 20)
        Me.Label18.TabIndex = 5004
        Me.Label18.Text = "Company"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Lbl_FormCaption)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Txt_TransAllowanceId)
        Me.Panel1.Controls.Add(Me.Tb_CmbFiscalYear)
        Me.Panel1.Controls.Add(Me.Tb_CmbCompany)
        Me.Panel1.Controls.Add(Me.Tb_Main)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1292, 129)
        Me.Panel1.TabIndex = 13064
        '
        'Txt_TransAllowanceId
        '
        Me.Txt_TransAllowanceId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_TransAllowanceId.Enabled = False
        Me.Txt_TransAllowanceId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TransAllowanceId.Location = New System.Drawing.Point(893, 106)
        Me.Txt_TransAllowanceId.Name = "Txt_TransAllowanceId"
        Me.Txt_TransAllowanceId.Size = New System.Drawing.Size(45, 13)
        Me.Txt_TransAllowanceId.TabIndex = 5000
        Me.Txt_TransAllowanceId.TabStop = False
        '
        'Tb_CmbFiscalYear
        '
        Me.Tb_CmbFiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbFiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbFiscalYear.FormattingEnabled = True
        Me.Tb_CmbFiscalYear.Location = New System.Drawing.Point(101, 89)
        Me.Tb_CmbFiscalYear.Name = "Tb_CmbFiscalYear"
        Me.Tb_CmbFiscalYear.Size = New System.Drawing.Size(168, 28)
        Me.Tb_CmbFiscalYear.TabIndex = 0
        '
        'Tb_CmbCompany
        '
        Me.Tb_CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_CmbCompany.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_CmbCompany.FormattingEnabled = True
        Me.Tb_CmbCompany.Location = New System.Drawing.Point(372, 89)
        Me.Tb_CmbCompany.Name = "Tb_CmbCompany"
        Me.Tb_CmbCompany.Size = New System.Drawing.Size(309, 28)
        Me.Tb_CmbCompany.TabIndex = 1
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.Tb_Print, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(9, 36)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(284, 39)
        Me.Tb_Main.TabIndex = 1
        Me.Tb_Main.Text = "ToolStrip1"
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
        'tb_Close
        '
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Size = New System.Drawing.Size(49, 32)
        Me.tb_Close.Text = "&Close"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(218, 23)
        Me.Label29.TabIndex = 192
        Me.Label29.Tag = "s"
        Me.Label29.Text = "Nothing"
        '
        'Tab_Setup
        '
        Me.Tab_Setup.BackColor = System.Drawing.Color.White
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1271, 560)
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
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1265, 554)
        Me.Grd_Setup.TabIndex = 3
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
        Me.Tb_Navigation.Size = New System.Drawing.Size(1292, 37)
        Me.Tb_Navigation.TabIndex = 13065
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
        'Tlp_GainLedgerAccount
        '
        Me.Tlp_GainLedgerAccount.AutoSize = True
        Me.Tlp_GainLedgerAccount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_GainLedgerAccount.ColumnCount = 2
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 224.0!))
        Me.Tlp_GainLedgerAccount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 351.0!))
        Me.Tlp_GainLedgerAccount.Controls.Add(Me.Label29, 0, 0)
        Me.Tlp_GainLedgerAccount.Location = New System.Drawing.Point(13, 13)
        Me.Tlp_GainLedgerAccount.Name = "Tlp_GainLedgerAccount"
        Me.Tlp_GainLedgerAccount.RowCount = 1
        Me.Tlp_GainLedgerAccount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_GainLedgerAccount.Size = New System.Drawing.Size(575, 23)
        Me.Tlp_GainLedgerAccount.TabIndex = 1
        '
        'Tab_Options
        '
        Me.Tab_Options.BackColor = System.Drawing.Color.White
        Me.Tab_Options.Controls.Add(Me.Tlp_GainLedgerAccount)
        Me.Tab_Options.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Options.Name = "Tab_Options"
        Me.Tab_Options.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Options.Size = New System.Drawing.Size(1271, 560)
        Me.Tab_Options.TabIndex = 8
        Me.Tab_Options.Text = "Options"
        '
        'Tlp_Main
        '
        Me.Tlp_Main.AutoSize = True
        Me.Tlp_Main.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Main.BackColor = System.Drawing.Color.White
        Me.Tlp_Main.ColumnCount = 2
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.Tlp_Main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 290.0!))
        Me.Tlp_Main.Controls.Add(Me.Dt_To, 1, 4)
        Me.Tlp_Main.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_Main.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_Main.Controls.Add(Me.Label4, 0, 1)
        Me.Tlp_Main.Controls.Add(Me.Txt_TransName, 1, 1)
        Me.Tlp_Main.Controls.Add(Me.Lbl_DtFrom, 0, 3)
        Me.Tlp_Main.Controls.Add(Me.Lbl_DtTo, 0, 4)
        Me.Tlp_Main.Controls.Add(Me.Dt_From, 1, 3)
        Me.Tlp_Main.Controls.Add(Me.Cmb_Active, 1, 2)
        Me.Tlp_Main.Controls.Add(Me.Label19, 0, 2)
        Me.Tlp_Main.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_Main.Name = "Tlp_Main"
        Me.Tlp_Main.RowCount = 5
        Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Main.Size = New System.Drawing.Size(429, 160)
        Me.Tlp_Main.TabIndex = 0
        '
        'Dt_To
        '
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(142, 131)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.Size = New System.Drawing.Size(129, 25)
        Me.Dt_To.TabIndex = 3
        Me.Dt_To.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Lbl_DisplayId
        '
        Me.Lbl_DisplayId.AutoSize = True
        Me.Lbl_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DisplayId.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DisplayId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_DisplayId.Name = "Lbl_DisplayId"
        Me.Lbl_DisplayId.Size = New System.Drawing.Size(25, 20)
        Me.Lbl_DisplayId.TabIndex = 1001
        Me.Lbl_DisplayId.Text = "Id."
        Me.Lbl_DisplayId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.Location = New System.Drawing.Point(142, 3)
        Me.Txt_DisplayId.MaxLength = 249
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(88, 27)
        Me.Txt_DisplayId.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(3, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 20)
        Me.Label4.TabIndex = 5000
        Me.Label4.Text = "Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TransName
        '
        Me.Txt_TransName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TransName.Location = New System.Drawing.Point(142, 35)
        Me.Txt_TransName.MaxLength = 250
        Me.Txt_TransName.Name = "Txt_TransName"
        Me.Txt_TransName.Size = New System.Drawing.Size(282, 27)
        Me.Txt_TransName.TabIndex = 0
        '
        'Lbl_DtFrom
        '
        Me.Lbl_DtFrom.AutoSize = True
        Me.Lbl_DtFrom.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DtFrom.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DtFrom.Location = New System.Drawing.Point(3, 96)
        Me.Lbl_DtFrom.Name = "Lbl_DtFrom"
        Me.Lbl_DtFrom.Size = New System.Drawing.Size(80, 20)
        Me.Lbl_DtFrom.TabIndex = 13008
        Me.Lbl_DtFrom.Text = "Valid From"
        Me.Lbl_DtFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_DtTo
        '
        Me.Lbl_DtTo.AutoSize = True
        Me.Lbl_DtTo.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_DtTo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_DtTo.Location = New System.Drawing.Point(3, 128)
        Me.Lbl_DtTo.Name = "Lbl_DtTo"
        Me.Lbl_DtTo.Size = New System.Drawing.Size(79, 20)
        Me.Lbl_DtTo.TabIndex = 13010
        Me.Lbl_DtTo.Text = "Valid Upto"
        Me.Lbl_DtTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_From
        '
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(142, 99)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.Size = New System.Drawing.Size(129, 25)
        Me.Dt_From.TabIndex = 2
        Me.Dt_From.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_Active.Location = New System.Drawing.Point(142, 67)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_Active.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label19.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label19.Location = New System.Drawing.Point(3, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 20)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Active"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_TransType
        '
        Me.Cmb_TransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TransType.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TransType.FormattingEnabled = True
        Me.Cmb_TransType.Location = New System.Drawing.Point(91, 3)
        Me.Cmb_TransType.Name = "Cmb_TransType"
        Me.Cmb_TransType.Size = New System.Drawing.Size(280, 28)
        Me.Cmb_TransType.TabIndex = 8
        '
        'Lbl_TransType
        '
        Me.Lbl_TransType.AutoSize = True
        Me.Lbl_TransType.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_TransType.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TransType.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TransType.Name = "Lbl_TransType"
        Me.Lbl_TransType.Size = New System.Drawing.Size(40, 20)
        Me.Lbl_TransType.TabIndex = 30
        Me.Lbl_TransType.Text = "Type"
        Me.Lbl_TransType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Controls.Add(Me.Tab_Options)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(5, 135)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1279, 598)
        Me.Tab_Main.TabIndex = 13063
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.FlowLayoutPanel1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1271, 560)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Main)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Customers)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_Items)
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_FixedRate)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_LessAmount)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_LessPercent)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_BuyXgetYfree)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_TraderOfferPercent)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_DistDiscPercent)
        Me.FlowLayoutPanel1.Controls.Add(Me.Tlp_SoleDiscPercent)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1265, 554)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'Tlp_Customers
        '
        Me.Tlp_Customers.AutoSize = True
        Me.Tlp_Customers.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Customers.BackColor = System.Drawing.Color.White
        Me.Tlp_Customers.ColumnCount = 5
        Me.Tlp_Customers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.Tlp_Customers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.Tlp_Customers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_Customers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Customers.Controls.Add(Me.Label8, 0, 0)
        Me.Tlp_Customers.Controls.Add(Me.Rb_CustomersMultiple, 1, 2)
        Me.Tlp_Customers.Controls.Add(Me.Rb_CustomerSingle, 1, 1)
        Me.Tlp_Customers.Controls.Add(Me.SlcMultiCombo_CustomerSingle, 2, 1)
        Me.Tlp_Customers.Controls.Add(Me.Rb_CustomersAll, 1, 0)
        Me.Tlp_Customers.Controls.Add(Me.Grd_CustSelected, 2, 2)
        Me.Tlp_Customers.Controls.Add(Me.Cmd_AddCustSelected, 3, 2)
        Me.Tlp_Customers.Controls.Add(Me.Cmd_RemoveCustSelected, 4, 2)
        Me.Tlp_Customers.Location = New System.Drawing.Point(3, 169)
        Me.Tlp_Customers.Name = "Tlp_Customers"
        Me.Tlp_Customers.RowCount = 3
        Me.Tlp_Customers.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Customers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.Tlp_Customers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Customers.Size = New System.Drawing.Size(494, 151)
        Me.Tlp_Customers.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label8.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 20)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Customer"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rb_CustomersMultiple
        '
        Me.Rb_CustomersMultiple.AutoSize = True
        Me.Rb_CustomersMultiple.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_CustomersMultiple.Location = New System.Drawing.Point(91, 54)
        Me.Rb_CustomersMultiple.Name = "Rb_CustomersMultiple"
        Me.Rb_CustomersMultiple.Size = New System.Drawing.Size(68, 17)
        Me.Rb_CustomersMultiple.TabIndex = 2
        Me.Rb_CustomersMultiple.Text = "Multiple"
        Me.Rb_CustomersMultiple.UseVisualStyleBackColor = True
        '
        'Rb_CustomerSingle
        '
        Me.Rb_CustomerSingle.AutoSize = True
        Me.Rb_CustomerSingle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_CustomerSingle.Location = New System.Drawing.Point(91, 26)
        Me.Rb_CustomerSingle.Name = "Rb_CustomerSingle"
        Me.Rb_CustomerSingle.Size = New System.Drawing.Size(60, 17)
        Me.Rb_CustomerSingle.TabIndex = 1
        Me.Rb_CustomerSingle.Text = "Single "
        Me.Rb_CustomerSingle.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_CustomerSingle
        '
        Me.SlcMultiCombo_CustomerSingle.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerSingle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerSingle.Location = New System.Drawing.Point(165, 27)
        Me.SlcMultiCombo_CustomerSingle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_CustomerSingle.MyId = ""
        Me.SlcMultiCombo_CustomerSingle.MyText = ""
        Me.SlcMultiCombo_CustomerSingle.Name = "SlcMultiCombo_CustomerSingle"
        Me.SlcMultiCombo_CustomerSingle.Size = New System.Drawing.Size(274, 20)
        Me.SlcMultiCombo_CustomerSingle.TabIndex = 3
        '
        'Rb_CustomersAll
        '
        Me.Rb_CustomersAll.AutoSize = True
        Me.Rb_CustomersAll.Checked = True
        Me.Rb_CustomersAll.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_CustomersAll.Location = New System.Drawing.Point(91, 3)
        Me.Rb_CustomersAll.Name = "Rb_CustomersAll"
        Me.Rb_CustomersAll.Size = New System.Drawing.Size(38, 17)
        Me.Rb_CustomersAll.TabIndex = 0
        Me.Rb_CustomersAll.TabStop = True
        Me.Rb_CustomersAll.Text = "All"
        Me.Rb_CustomersAll.UseVisualStyleBackColor = True
        '
        'Grd_CustSelected
        '
        Me.Grd_CustSelected.AllowUserToAddRows = False
        Me.Grd_CustSelected.AllowUserToDeleteRows = False
        Me.Grd_CustSelected.AllowUserToResizeRows = False
        Me.Grd_CustSelected.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_CustSelected.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_CustSelected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_CustSelected.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_CustSelected.GridColor = System.Drawing.Color.White
        Me.Grd_CustSelected.Location = New System.Drawing.Point(165, 54)
        Me.Grd_CustSelected.MultiSelect = False
        Me.Grd_CustSelected.Name = "Grd_CustSelected"
        Me.Grd_CustSelected.ReadOnly = True
        Me.Grd_CustSelected.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_CustSelected.Size = New System.Drawing.Size(274, 94)
        Me.Grd_CustSelected.TabIndex = 241
        '
        'Cmd_AddCustSelected
        '
        Me.Cmd_AddCustSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_AddCustSelected.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_AddCustSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_AddCustSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_AddCustSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_AddCustSelected.Location = New System.Drawing.Point(443, 51)
        Me.Cmd_AddCustSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_AddCustSelected.Name = "Cmd_AddCustSelected"
        Me.Cmd_AddCustSelected.Size = New System.Drawing.Size(25, 28)
        Me.Cmd_AddCustSelected.TabIndex = 242
        Me.Cmd_AddCustSelected.Text = "+"
        Me.Cmd_AddCustSelected.UseVisualStyleBackColor = False
        '
        'Cmd_RemoveCustSelected
        '
        Me.Cmd_RemoveCustSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_RemoveCustSelected.BackColor = System.Drawing.Color.Coral
        Me.Cmd_RemoveCustSelected.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_RemoveCustSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RemoveCustSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RemoveCustSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_RemoveCustSelected.Location = New System.Drawing.Point(469, 51)
        Me.Cmd_RemoveCustSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_RemoveCustSelected.Name = "Cmd_RemoveCustSelected"
        Me.Cmd_RemoveCustSelected.Size = New System.Drawing.Size(25, 28)
        Me.Cmd_RemoveCustSelected.TabIndex = 243
        Me.Cmd_RemoveCustSelected.Text = "-"
        Me.Cmd_RemoveCustSelected.UseVisualStyleBackColor = False
        '
        'Tlp_Items
        '
        Me.Tlp_Items.AutoSize = True
        Me.Tlp_Items.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Items.BackColor = System.Drawing.Color.White
        Me.Tlp_Items.ColumnCount = 5
        Me.Tlp_Items.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.Tlp_Items.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.Tlp_Items.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.Tlp_Items.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Items.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Items.Controls.Add(Me.Grd_ItemSelected, 2, 2)
        Me.Tlp_Items.Controls.Add(Me.Cmd_RemoveItemSelected, 4, 2)
        Me.Tlp_Items.Controls.Add(Me.Cmd_AddItemSelected, 3, 2)
        Me.Tlp_Items.Controls.Add(Me.Rb_ItemsMultiple, 1, 2)
        Me.Tlp_Items.Controls.Add(Me.Cmd_RemoveItemCategoriesSelected, 4, 4)
        Me.Tlp_Items.Controls.Add(Me.Cmd_RemoveItemClassesSelected, 4, 3)
        Me.Tlp_Items.Controls.Add(Me.Cmd_AddItemCategoriesSelected, 3, 4)
        Me.Tlp_Items.Controls.Add(Me.Cmd_AddItemClassesSelected, 3, 3)
        Me.Tlp_Items.Controls.Add(Me.Grd_ItemCategoriesSelected, 2, 4)
        Me.Tlp_Items.Controls.Add(Me.Grd_ItemClassesSelected, 2, 3)
        Me.Tlp_Items.Controls.Add(Me.Rb_ItemsMultipleCategories, 1, 4)
        Me.Tlp_Items.Controls.Add(Me.Rb_ItemsMultipleClasses, 1, 3)
        Me.Tlp_Items.Controls.Add(Me.Label6, 0, 0)
        Me.Tlp_Items.Controls.Add(Me.Rb_ItemSingle, 1, 1)
        Me.Tlp_Items.Controls.Add(Me.SlcMultiCombo_ItemSingle, 2, 1)
        Me.Tlp_Items.Controls.Add(Me.Rb_ItemsAll, 1, 0)
        Me.Tlp_Items.Location = New System.Drawing.Point(3, 326)
        Me.Tlp_Items.Name = "Tlp_Items"
        Me.Tlp_Items.RowCount = 5
        Me.Tlp_Items.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.Tlp_Items.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.Tlp_Items.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_Items.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.Tlp_Items.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.Tlp_Items.Size = New System.Drawing.Size(494, 168)
        Me.Tlp_Items.TabIndex = 7
        '
        'Grd_ItemSelected
        '
        Me.Grd_ItemSelected.AllowUserToAddRows = False
        Me.Grd_ItemSelected.AllowUserToDeleteRows = False
        Me.Grd_ItemSelected.AllowUserToResizeRows = False
        Me.Grd_ItemSelected.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemSelected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemSelected.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemSelected.GridColor = System.Drawing.Color.White
        Me.Grd_ItemSelected.Location = New System.Drawing.Point(165, 71)
        Me.Grd_ItemSelected.MultiSelect = False
        Me.Grd_ItemSelected.Name = "Grd_ItemSelected"
        Me.Grd_ItemSelected.ReadOnly = True
        Me.Grd_ItemSelected.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_ItemSelected.Size = New System.Drawing.Size(274, 94)
        Me.Grd_ItemSelected.TabIndex = 5005
        '
        'Cmd_RemoveItemSelected
        '
        Me.Cmd_RemoveItemSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_RemoveItemSelected.BackColor = System.Drawing.Color.Coral
        Me.Cmd_RemoveItemSelected.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_RemoveItemSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RemoveItemSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RemoveItemSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_RemoveItemSelected.Location = New System.Drawing.Point(469, 68)
        Me.Cmd_RemoveItemSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_RemoveItemSelected.Name = "Cmd_RemoveItemSelected"
        Me.Cmd_RemoveItemSelected.Size = New System.Drawing.Size(25, 28)
        Me.Cmd_RemoveItemSelected.TabIndex = 244
        Me.Cmd_RemoveItemSelected.Text = "-"
        Me.Cmd_RemoveItemSelected.UseVisualStyleBackColor = False
        '
        'Cmd_AddItemSelected
        '
        Me.Cmd_AddItemSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_AddItemSelected.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_AddItemSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_AddItemSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_AddItemSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_AddItemSelected.Location = New System.Drawing.Point(443, 68)
        Me.Cmd_AddItemSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_AddItemSelected.Name = "Cmd_AddItemSelected"
        Me.Cmd_AddItemSelected.Size = New System.Drawing.Size(25, 28)
        Me.Cmd_AddItemSelected.TabIndex = 243
        Me.Cmd_AddItemSelected.Text = "+"
        Me.Cmd_AddItemSelected.UseVisualStyleBackColor = False
        '
        'Rb_ItemsMultiple
        '
        Me.Rb_ItemsMultiple.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ItemsMultiple.Location = New System.Drawing.Point(91, 71)
        Me.Rb_ItemsMultiple.Name = "Rb_ItemsMultiple"
        Me.Rb_ItemsMultiple.Size = New System.Drawing.Size(68, 33)
        Me.Rb_ItemsMultiple.TabIndex = 2
        Me.Rb_ItemsMultiple.Text = "Multiple Items"
        Me.Rb_ItemsMultiple.UseVisualStyleBackColor = True
        '
        'Cmd_RemoveItemCategoriesSelected
        '
        Me.Cmd_RemoveItemCategoriesSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_RemoveItemCategoriesSelected.BackColor = System.Drawing.Color.Coral
        Me.Cmd_RemoveItemCategoriesSelected.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_RemoveItemCategoriesSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RemoveItemCategoriesSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RemoveItemCategoriesSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_RemoveItemCategoriesSelected.Location = New System.Drawing.Point(469, 168)
        Me.Cmd_RemoveItemCategoriesSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_RemoveItemCategoriesSelected.Name = "Cmd_RemoveItemCategoriesSelected"
        Me.Cmd_RemoveItemCategoriesSelected.Size = New System.Drawing.Size(25, 1)
        Me.Cmd_RemoveItemCategoriesSelected.TabIndex = 5005
        Me.Cmd_RemoveItemCategoriesSelected.Text = "-"
        Me.Cmd_RemoveItemCategoriesSelected.UseVisualStyleBackColor = False
        '
        'Cmd_RemoveItemClassesSelected
        '
        Me.Cmd_RemoveItemClassesSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_RemoveItemClassesSelected.BackColor = System.Drawing.Color.Coral
        Me.Cmd_RemoveItemClassesSelected.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_RemoveItemClassesSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RemoveItemClassesSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RemoveItemClassesSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_RemoveItemClassesSelected.Location = New System.Drawing.Point(469, 168)
        Me.Cmd_RemoveItemClassesSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_RemoveItemClassesSelected.Name = "Cmd_RemoveItemClassesSelected"
        Me.Cmd_RemoveItemClassesSelected.Size = New System.Drawing.Size(25, 1)
        Me.Cmd_RemoveItemClassesSelected.TabIndex = 5006
        Me.Cmd_RemoveItemClassesSelected.Text = "-"
        Me.Cmd_RemoveItemClassesSelected.UseVisualStyleBackColor = False
        '
        'Cmd_AddItemCategoriesSelected
        '
        Me.Cmd_AddItemCategoriesSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_AddItemCategoriesSelected.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_AddItemCategoriesSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_AddItemCategoriesSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_AddItemCategoriesSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_AddItemCategoriesSelected.Location = New System.Drawing.Point(443, 168)
        Me.Cmd_AddItemCategoriesSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_AddItemCategoriesSelected.Name = "Cmd_AddItemCategoriesSelected"
        Me.Cmd_AddItemCategoriesSelected.Size = New System.Drawing.Size(25, 1)
        Me.Cmd_AddItemCategoriesSelected.TabIndex = 5005
        Me.Cmd_AddItemCategoriesSelected.Text = "+"
        Me.Cmd_AddItemCategoriesSelected.UseVisualStyleBackColor = False
        '
        'Cmd_AddItemClassesSelected
        '
        Me.Cmd_AddItemClassesSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_AddItemClassesSelected.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_AddItemClassesSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_AddItemClassesSelected.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_AddItemClassesSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_AddItemClassesSelected.Location = New System.Drawing.Point(443, 168)
        Me.Cmd_AddItemClassesSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_AddItemClassesSelected.Name = "Cmd_AddItemClassesSelected"
        Me.Cmd_AddItemClassesSelected.Size = New System.Drawing.Size(25, 1)
        Me.Cmd_AddItemClassesSelected.TabIndex = 5006
        Me.Cmd_AddItemClassesSelected.Text = "+"
        Me.Cmd_AddItemClassesSelected.UseVisualStyleBackColor = False
        '
        'Grd_ItemCategoriesSelected
        '
        Me.Grd_ItemCategoriesSelected.AllowUserToAddRows = False
        Me.Grd_ItemCategoriesSelected.AllowUserToDeleteRows = False
        Me.Grd_ItemCategoriesSelected.AllowUserToResizeRows = False
        Me.Grd_ItemCategoriesSelected.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemCategoriesSelected.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemCategoriesSelected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemCategoriesSelected.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemCategoriesSelected.GridColor = System.Drawing.Color.White
        Me.Grd_ItemCategoriesSelected.Location = New System.Drawing.Point(165, 171)
        Me.Grd_ItemCategoriesSelected.MultiSelect = False
        Me.Grd_ItemCategoriesSelected.Name = "Grd_ItemCategoriesSelected"
        Me.Grd_ItemCategoriesSelected.ReadOnly = True
        Me.Grd_ItemCategoriesSelected.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_ItemCategoriesSelected.Size = New System.Drawing.Size(274, 1)
        Me.Grd_ItemCategoriesSelected.TabIndex = 5005
        '
        'Grd_ItemClassesSelected
        '
        Me.Grd_ItemClassesSelected.AllowUserToAddRows = False
        Me.Grd_ItemClassesSelected.AllowUserToDeleteRows = False
        Me.Grd_ItemClassesSelected.AllowUserToResizeRows = False
        Me.Grd_ItemClassesSelected.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemClassesSelected.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemClassesSelected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemClassesSelected.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemClassesSelected.GridColor = System.Drawing.Color.White
        Me.Grd_ItemClassesSelected.Location = New System.Drawing.Point(165, 171)
        Me.Grd_ItemClassesSelected.MultiSelect = False
        Me.Grd_ItemClassesSelected.Name = "Grd_ItemClassesSelected"
        Me.Grd_ItemClassesSelected.ReadOnly = True
        Me.Grd_ItemClassesSelected.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_ItemClassesSelected.Size = New System.Drawing.Size(274, 1)
        Me.Grd_ItemClassesSelected.TabIndex = 5005
        '
        'Rb_ItemsMultipleCategories
        '
        Me.Rb_ItemsMultipleCategories.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ItemsMultipleCategories.Location = New System.Drawing.Point(91, 171)
        Me.Rb_ItemsMultipleCategories.Name = "Rb_ItemsMultipleCategories"
        Me.Rb_ItemsMultipleCategories.Size = New System.Drawing.Size(68, 1)
        Me.Rb_ItemsMultipleCategories.TabIndex = 5005
        Me.Rb_ItemsMultipleCategories.Text = "Multiple Item Cate- gories"
        Me.Rb_ItemsMultipleCategories.UseVisualStyleBackColor = True
        '
        'Rb_ItemsMultipleClasses
        '
        Me.Rb_ItemsMultipleClasses.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ItemsMultipleClasses.Location = New System.Drawing.Point(91, 171)
        Me.Rb_ItemsMultipleClasses.Name = "Rb_ItemsMultipleClasses"
        Me.Rb_ItemsMultipleClasses.Size = New System.Drawing.Size(68, 1)
        Me.Rb_ItemsMultipleClasses.TabIndex = 5005
        Me.Rb_ItemsMultipleClasses.Text = "Multiple Item Classes / Heads"
        Me.Rb_ItemsMultipleClasses.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label6.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 20)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Items"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rb_ItemSingle
        '
        Me.Rb_ItemSingle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ItemSingle.Location = New System.Drawing.Point(91, 31)
        Me.Rb_ItemSingle.Name = "Rb_ItemSingle"
        Me.Rb_ItemSingle.Size = New System.Drawing.Size(60, 34)
        Me.Rb_ItemSingle.TabIndex = 1
        Me.Rb_ItemSingle.Text = "Single Item"
        Me.Rb_ItemSingle.UseVisualStyleBackColor = True
        '
        'SlcMultiCombo_ItemSingle
        '
        Me.SlcMultiCombo_ItemSingle.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemSingle.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemSingle.Location = New System.Drawing.Point(165, 32)
        Me.SlcMultiCombo_ItemSingle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ItemSingle.MyId = ""
        Me.SlcMultiCombo_ItemSingle.MyText = ""
        Me.SlcMultiCombo_ItemSingle.Name = "SlcMultiCombo_ItemSingle"
        Me.SlcMultiCombo_ItemSingle.Size = New System.Drawing.Size(274, 20)
        Me.SlcMultiCombo_ItemSingle.TabIndex = 3
        '
        'Rb_ItemsAll
        '
        Me.Rb_ItemsAll.AutoSize = True
        Me.Rb_ItemsAll.Checked = True
        Me.Rb_ItemsAll.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Rb_ItemsAll.Location = New System.Drawing.Point(91, 3)
        Me.Rb_ItemsAll.Name = "Rb_ItemsAll"
        Me.Rb_ItemsAll.Size = New System.Drawing.Size(68, 17)
        Me.Rb_ItemsAll.TabIndex = 0
        Me.Rb_ItemsAll.TabStop = True
        Me.Rb_ItemsAll.Text = "All Items"
        Me.Rb_ItemsAll.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Cmb_TransType, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl_TransType, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 500)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(374, 34)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Tlp_FixedRate
        '
        Me.Tlp_FixedRate.AutoSize = True
        Me.Tlp_FixedRate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FixedRate.BackColor = System.Drawing.Color.White
        Me.Tlp_FixedRate.ColumnCount = 3
        Me.Tlp_FixedRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.Tlp_FixedRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.Tlp_FixedRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier1FixedRate, 2, 1)
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier4MinQtyFixedRate, 1, 4)
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier3MinQtyFixedRate, 1, 3)
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier2MinQtyFixedRate, 1, 2)
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier1MinQtyFixedRate, 1, 1)
        Me.Tlp_FixedRate.Controls.Add(Me.Label21, 1, 0)
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier4FixedRate, 2, 4)
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier3FixedRate, 2, 3)
        Me.Tlp_FixedRate.Controls.Add(Me.Txt_Tier2FixedRate, 2, 2)
        Me.Tlp_FixedRate.Controls.Add(Me.Label22, 0, 4)
        Me.Tlp_FixedRate.Controls.Add(Me.Label23, 0, 3)
        Me.Tlp_FixedRate.Controls.Add(Me.Label24, 0, 2)
        Me.Tlp_FixedRate.Controls.Add(Me.Label25, 2, 0)
        Me.Tlp_FixedRate.Controls.Add(Me.Label26, 0, 1)
        Me.Tlp_FixedRate.Location = New System.Drawing.Point(503, 3)
        Me.Tlp_FixedRate.Name = "Tlp_FixedRate"
        Me.Tlp_FixedRate.RowCount = 5
        Me.Tlp_FixedRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_FixedRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_FixedRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_FixedRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_FixedRate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_FixedRate.Size = New System.Drawing.Size(248, 160)
        Me.Tlp_FixedRate.TabIndex = 4
        '
        'Txt_Tier1FixedRate
        '
        Me.Txt_Tier1FixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier1FixedRate.Location = New System.Drawing.Point(167, 35)
        Me.Txt_Tier1FixedRate.MaxLength = 20
        Me.Txt_Tier1FixedRate.Name = "Txt_Tier1FixedRate"
        Me.Txt_Tier1FixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier1FixedRate.TabIndex = 1
        '
        'Txt_Tier4MinQtyFixedRate
        '
        Me.Txt_Tier4MinQtyFixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier4MinQtyFixedRate.Location = New System.Drawing.Point(91, 131)
        Me.Txt_Tier4MinQtyFixedRate.MaxLength = 20
        Me.Txt_Tier4MinQtyFixedRate.Name = "Txt_Tier4MinQtyFixedRate"
        Me.Txt_Tier4MinQtyFixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier4MinQtyFixedRate.TabIndex = 6
        '
        'Txt_Tier3MinQtyFixedRate
        '
        Me.Txt_Tier3MinQtyFixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier3MinQtyFixedRate.Location = New System.Drawing.Point(91, 99)
        Me.Txt_Tier3MinQtyFixedRate.MaxLength = 20
        Me.Txt_Tier3MinQtyFixedRate.Name = "Txt_Tier3MinQtyFixedRate"
        Me.Txt_Tier3MinQtyFixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier3MinQtyFixedRate.TabIndex = 4
        '
        'Txt_Tier2MinQtyFixedRate
        '
        Me.Txt_Tier2MinQtyFixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier2MinQtyFixedRate.Location = New System.Drawing.Point(91, 67)
        Me.Txt_Tier2MinQtyFixedRate.MaxLength = 20
        Me.Txt_Tier2MinQtyFixedRate.Name = "Txt_Tier2MinQtyFixedRate"
        Me.Txt_Tier2MinQtyFixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier2MinQtyFixedRate.TabIndex = 2
        '
        'Txt_Tier1MinQtyFixedRate
        '
        Me.Txt_Tier1MinQtyFixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier1MinQtyFixedRate.Location = New System.Drawing.Point(91, 35)
        Me.Txt_Tier1MinQtyFixedRate.MaxLength = 20
        Me.Txt_Tier1MinQtyFixedRate.Name = "Txt_Tier1MinQtyFixedRate"
        Me.Txt_Tier1MinQtyFixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier1MinQtyFixedRate.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label21.Location = New System.Drawing.Point(91, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, 20)
        Me.Label21.TabIndex = 5007
        Me.Label21.Text = "Min. Qty."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Tier4FixedRate
        '
        Me.Txt_Tier4FixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier4FixedRate.Location = New System.Drawing.Point(167, 131)
        Me.Txt_Tier4FixedRate.MaxLength = 20
        Me.Txt_Tier4FixedRate.Name = "Txt_Tier4FixedRate"
        Me.Txt_Tier4FixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier4FixedRate.TabIndex = 7
        '
        'Txt_Tier3FixedRate
        '
        Me.Txt_Tier3FixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier3FixedRate.Location = New System.Drawing.Point(167, 99)
        Me.Txt_Tier3FixedRate.MaxLength = 20
        Me.Txt_Tier3FixedRate.Name = "Txt_Tier3FixedRate"
        Me.Txt_Tier3FixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier3FixedRate.TabIndex = 5
        '
        'Txt_Tier2FixedRate
        '
        Me.Txt_Tier2FixedRate.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier2FixedRate.Location = New System.Drawing.Point(167, 67)
        Me.Txt_Tier2FixedRate.MaxLength = 20
        Me.Txt_Tier2FixedRate.Name = "Txt_Tier2FixedRate"
        Me.Txt_Tier2FixedRate.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier2FixedRate.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label22.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label22.Location = New System.Drawing.Point(3, 128)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 20)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "Tier 4"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label23.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label23.Location = New System.Drawing.Point(3, 96)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 20)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "Tier 3"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label24.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label24.Location = New System.Drawing.Point(3, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 20)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "Tier 2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label25.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label25.Location = New System.Drawing.Point(167, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 20)
        Me.Label25.TabIndex = 5006
        Me.Label25.Text = "Fixed Rate"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label26.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label26.Location = New System.Drawing.Point(3, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 20)
        Me.Label26.TabIndex = 31
        Me.Label26.Text = "Tier 1"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_LessAmount
        '
        Me.Tlp_LessAmount.AutoSize = True
        Me.Tlp_LessAmount.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LessAmount.BackColor = System.Drawing.Color.White
        Me.Tlp_LessAmount.ColumnCount = 3
        Me.Tlp_LessAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.Tlp_LessAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.Tlp_LessAmount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier1LessAmount, 2, 1)
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier4MinQtyLessAmount, 1, 4)
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier3MinQtyLessAmount, 1, 3)
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier2MinQtyLessAmount, 1, 2)
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier1MinQtyLessAmount, 1, 1)
        Me.Tlp_LessAmount.Controls.Add(Me.Label10, 1, 0)
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier4LessAmount, 2, 4)
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier3LessAmount, 2, 3)
        Me.Tlp_LessAmount.Controls.Add(Me.Txt_Tier2LessAmount, 2, 2)
        Me.Tlp_LessAmount.Controls.Add(Me.Label9, 0, 4)
        Me.Tlp_LessAmount.Controls.Add(Me.Label7, 0, 3)
        Me.Tlp_LessAmount.Controls.Add(Me.Label5, 0, 2)
        Me.Tlp_LessAmount.Controls.Add(Me.Label3, 2, 0)
        Me.Tlp_LessAmount.Controls.Add(Me.Lbl_STN, 0, 1)
        Me.Tlp_LessAmount.Location = New System.Drawing.Point(503, 169)
        Me.Tlp_LessAmount.Name = "Tlp_LessAmount"
        Me.Tlp_LessAmount.RowCount = 5
        Me.Tlp_LessAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessAmount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessAmount.Size = New System.Drawing.Size(282, 160)
        Me.Tlp_LessAmount.TabIndex = 2
        '
        'Txt_Tier1LessAmount
        '
        Me.Txt_Tier1LessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier1LessAmount.Location = New System.Drawing.Point(167, 35)
        Me.Txt_Tier1LessAmount.MaxLength = 20
        Me.Txt_Tier1LessAmount.Name = "Txt_Tier1LessAmount"
        Me.Txt_Tier1LessAmount.Size = New System.Drawing.Size(112, 27)
        Me.Txt_Tier1LessAmount.TabIndex = 1
        '
        'Txt_Tier4MinQtyLessAmount
        '
        Me.Txt_Tier4MinQtyLessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier4MinQtyLessAmount.Location = New System.Drawing.Point(91, 131)
        Me.Txt_Tier4MinQtyLessAmount.MaxLength = 20
        Me.Txt_Tier4MinQtyLessAmount.Name = "Txt_Tier4MinQtyLessAmount"
        Me.Txt_Tier4MinQtyLessAmount.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier4MinQtyLessAmount.TabIndex = 6
        '
        'Txt_Tier3MinQtyLessAmount
        '
        Me.Txt_Tier3MinQtyLessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier3MinQtyLessAmount.Location = New System.Drawing.Point(91, 99)
        Me.Txt_Tier3MinQtyLessAmount.MaxLength = 20
        Me.Txt_Tier3MinQtyLessAmount.Name = "Txt_Tier3MinQtyLessAmount"
        Me.Txt_Tier3MinQtyLessAmount.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier3MinQtyLessAmount.TabIndex = 4
        '
        'Txt_Tier2MinQtyLessAmount
        '
        Me.Txt_Tier2MinQtyLessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier2MinQtyLessAmount.Location = New System.Drawing.Point(91, 67)
        Me.Txt_Tier2MinQtyLessAmount.MaxLength = 20
        Me.Txt_Tier2MinQtyLessAmount.Name = "Txt_Tier2MinQtyLessAmount"
        Me.Txt_Tier2MinQtyLessAmount.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier2MinQtyLessAmount.TabIndex = 2
        '
        'Txt_Tier1MinQtyLessAmount
        '
        Me.Txt_Tier1MinQtyLessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier1MinQtyLessAmount.Location = New System.Drawing.Point(91, 35)
        Me.Txt_Tier1MinQtyLessAmount.MaxLength = 20
        Me.Txt_Tier1MinQtyLessAmount.Name = "Txt_Tier1MinQtyLessAmount"
        Me.Txt_Tier1MinQtyLessAmount.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier1MinQtyLessAmount.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label10.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label10.Location = New System.Drawing.Point(91, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 20)
        Me.Label10.TabIndex = 5007
        Me.Label10.Text = "Min. Qty."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Tier4LessAmount
        '
        Me.Txt_Tier4LessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier4LessAmount.Location = New System.Drawing.Point(167, 131)
        Me.Txt_Tier4LessAmount.MaxLength = 20
        Me.Txt_Tier4LessAmount.Name = "Txt_Tier4LessAmount"
        Me.Txt_Tier4LessAmount.Size = New System.Drawing.Size(112, 27)
        Me.Txt_Tier4LessAmount.TabIndex = 7
        '
        'Txt_Tier3LessAmount
        '
        Me.Txt_Tier3LessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier3LessAmount.Location = New System.Drawing.Point(167, 99)
        Me.Txt_Tier3LessAmount.MaxLength = 20
        Me.Txt_Tier3LessAmount.Name = "Txt_Tier3LessAmount"
        Me.Txt_Tier3LessAmount.Size = New System.Drawing.Size(112, 27)
        Me.Txt_Tier3LessAmount.TabIndex = 5
        '
        'Txt_Tier2LessAmount
        '
        Me.Txt_Tier2LessAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier2LessAmount.Location = New System.Drawing.Point(167, 67)
        Me.Txt_Tier2LessAmount.MaxLength = 20
        Me.Txt_Tier2LessAmount.Name = "Txt_Tier2LessAmount"
        Me.Txt_Tier2LessAmount.Size = New System.Drawing.Size(112, 27)
        Me.Txt_Tier2LessAmount.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(3, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 20)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Tier 4"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(3, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 20)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Tier 3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(3, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 20)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Tier 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label3.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label3.Location = New System.Drawing.Point(167, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 20)
        Me.Label3.TabIndex = 5006
        Me.Label3.Text = "Less Amount"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_STN
        '
        Me.Lbl_STN.AutoSize = True
        Me.Lbl_STN.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_STN.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_STN.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_STN.Name = "Lbl_STN"
        Me.Lbl_STN.Size = New System.Drawing.Size(46, 20)
        Me.Lbl_STN.TabIndex = 31
        Me.Lbl_STN.Text = "Tier 1"
        Me.Lbl_STN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_LessPercent
        '
        Me.Tlp_LessPercent.AutoSize = True
        Me.Tlp_LessPercent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LessPercent.BackColor = System.Drawing.Color.White
        Me.Tlp_LessPercent.ColumnCount = 3
        Me.Tlp_LessPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.Tlp_LessPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.Tlp_LessPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier1LessPercent, 2, 1)
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier4MinQtyLessPercentage, 1, 4)
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier3MinQtyLessPercentage, 1, 3)
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier2MinQtyLessPercentage, 1, 2)
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier1MinQtyLessPercentage, 1, 1)
        Me.Tlp_LessPercent.Controls.Add(Me.Label11, 1, 0)
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier4LessPercent, 2, 4)
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier3LessPercent, 2, 3)
        Me.Tlp_LessPercent.Controls.Add(Me.Txt_Tier2LessPercent, 2, 2)
        Me.Tlp_LessPercent.Controls.Add(Me.Label12, 0, 4)
        Me.Tlp_LessPercent.Controls.Add(Me.Label15, 0, 3)
        Me.Tlp_LessPercent.Controls.Add(Me.Label16, 0, 2)
        Me.Tlp_LessPercent.Controls.Add(Me.Label17, 2, 0)
        Me.Tlp_LessPercent.Controls.Add(Me.Label20, 0, 1)
        Me.Tlp_LessPercent.Location = New System.Drawing.Point(503, 335)
        Me.Tlp_LessPercent.Name = "Tlp_LessPercent"
        Me.Tlp_LessPercent.RowCount = 5
        Me.Tlp_LessPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_LessPercent.Size = New System.Drawing.Size(247, 160)
        Me.Tlp_LessPercent.TabIndex = 3
        '
        'Txt_Tier1LessPercent
        '
        Me.Txt_Tier1LessPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier1LessPercent.Location = New System.Drawing.Point(167, 35)
        Me.Txt_Tier1LessPercent.MaxLength = 20
        Me.Txt_Tier1LessPercent.Name = "Txt_Tier1LessPercent"
        Me.Txt_Tier1LessPercent.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier1LessPercent.TabIndex = 1
        '
        'Txt_Tier4MinQtyLessPercentage
        '
        Me.Txt_Tier4MinQtyLessPercentage.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier4MinQtyLessPercentage.Location = New System.Drawing.Point(91, 131)
        Me.Txt_Tier4MinQtyLessPercentage.MaxLength = 20
        Me.Txt_Tier4MinQtyLessPercentage.Name = "Txt_Tier4MinQtyLessPercentage"
        Me.Txt_Tier4MinQtyLessPercentage.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier4MinQtyLessPercentage.TabIndex = 6
        '
        'Txt_Tier3MinQtyLessPercentage
        '
        Me.Txt_Tier3MinQtyLessPercentage.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier3MinQtyLessPercentage.Location = New System.Drawing.Point(91, 99)
        Me.Txt_Tier3MinQtyLessPercentage.MaxLength = 20
        Me.Txt_Tier3MinQtyLessPercentage.Name = "Txt_Tier3MinQtyLessPercentage"
        Me.Txt_Tier3MinQtyLessPercentage.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier3MinQtyLessPercentage.TabIndex = 4
        '
        'Txt_Tier2MinQtyLessPercentage
        '
        Me.Txt_Tier2MinQtyLessPercentage.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier2MinQtyLessPercentage.Location = New System.Drawing.Point(91, 67)
        Me.Txt_Tier2MinQtyLessPercentage.MaxLength = 20
        Me.Txt_Tier2MinQtyLessPercentage.Name = "Txt_Tier2MinQtyLessPercentage"
        Me.Txt_Tier2MinQtyLessPercentage.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier2MinQtyLessPercentage.TabIndex = 2
        '
        'Txt_Tier1MinQtyLessPercentage
        '
        Me.Txt_Tier1MinQtyLessPercentage.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier1MinQtyLessPercentage.Location = New System.Drawing.Point(91, 35)
        Me.Txt_Tier1MinQtyLessPercentage.MaxLength = 20
        Me.Txt_Tier1MinQtyLessPercentage.Name = "Txt_Tier1MinQtyLessPercentage"
        Me.Txt_Tier1MinQtyLessPercentage.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier1MinQtyLessPercentage.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label11.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label11.Location = New System.Drawing.Point(91, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 20)
        Me.Label11.TabIndex = 5007
        Me.Label11.Text = "Min. Qty."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Tier4LessPercent
        '
        Me.Txt_Tier4LessPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier4LessPercent.Location = New System.Drawing.Point(167, 131)
        Me.Txt_Tier4LessPercent.MaxLength = 20
        Me.Txt_Tier4LessPercent.Name = "Txt_Tier4LessPercent"
        Me.Txt_Tier4LessPercent.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier4LessPercent.TabIndex = 7
        '
        'Txt_Tier3LessPercent
        '
        Me.Txt_Tier3LessPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier3LessPercent.Location = New System.Drawing.Point(167, 99)
        Me.Txt_Tier3LessPercent.MaxLength = 20
        Me.Txt_Tier3LessPercent.Name = "Txt_Tier3LessPercent"
        Me.Txt_Tier3LessPercent.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier3LessPercent.TabIndex = 5
        '
        'Txt_Tier2LessPercent
        '
        Me.Txt_Tier2LessPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Tier2LessPercent.Location = New System.Drawing.Point(167, 67)
        Me.Txt_Tier2LessPercent.MaxLength = 20
        Me.Txt_Tier2LessPercent.Name = "Txt_Tier2LessPercent"
        Me.Txt_Tier2LessPercent.Size = New System.Drawing.Size(70, 27)
        Me.Txt_Tier2LessPercent.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label12.Location = New System.Drawing.Point(3, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 20)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Tier 4"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label15.Location = New System.Drawing.Point(3, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 20)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Tier 3"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label16.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label16.Location = New System.Drawing.Point(3, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 20)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Tier 2"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label17.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label17.Location = New System.Drawing.Point(167, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 20)
        Me.Label17.TabIndex = 5006
        Me.Label17.Text = "Less %age"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(3, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 20)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "Tier 1"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_BuyXgetYfree
        '
        Me.Tlp_BuyXgetYfree.AutoSize = True
        Me.Tlp_BuyXgetYfree.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_BuyXgetYfree.BackColor = System.Drawing.Color.White
        Me.Tlp_BuyXgetYfree.ColumnCount = 2
        Me.Tlp_BuyXgetYfree.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.Tlp_BuyXgetYfree.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_BuyXgetYfree.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.Txt_QtyFree, 1, 2)
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.Txt_TransQty, 1, 0)
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.Label30, 0, 2)
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.Label31, 0, 1)
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.Label33, 0, 0)
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.Label27, 0, 3)
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.SlcMultiCombo_ItemFree, 1, 1)
        Me.Tlp_BuyXgetYfree.Controls.Add(Me.Cmb_UnitFree, 1, 3)
        Me.Tlp_BuyXgetYfree.Location = New System.Drawing.Point(791, 3)
        Me.Tlp_BuyXgetYfree.Name = "Tlp_BuyXgetYfree"
        Me.Tlp_BuyXgetYfree.RowCount = 4
        Me.Tlp_BuyXgetYfree.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_BuyXgetYfree.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_BuyXgetYfree.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_BuyXgetYfree.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_BuyXgetYfree.Size = New System.Drawing.Size(374, 130)
        Me.Tlp_BuyXgetYfree.TabIndex = 5
        '
        'Txt_QtyFree
        '
        Me.Txt_QtyFree.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_QtyFree.Location = New System.Drawing.Point(91, 67)
        Me.Txt_QtyFree.MaxLength = 20
        Me.Txt_QtyFree.Name = "Txt_QtyFree"
        Me.Txt_QtyFree.Size = New System.Drawing.Size(70, 27)
        Me.Txt_QtyFree.TabIndex = 2
        '
        'Txt_TransQty
        '
        Me.Txt_TransQty.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TransQty.Location = New System.Drawing.Point(91, 3)
        Me.Txt_TransQty.MaxLength = 20
        Me.Txt_TransQty.Name = "Txt_TransQty"
        Me.Txt_TransQty.Size = New System.Drawing.Size(70, 27)
        Me.Txt_TransQty.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label30.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label30.Location = New System.Drawing.Point(3, 64)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(67, 20)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Free Qty."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label31.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label31.Location = New System.Drawing.Point(3, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 20)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "Free Item"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label33.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label33.Location = New System.Drawing.Point(3, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 20)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "Trans Qty"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label27.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label27.Location = New System.Drawing.Point(3, 96)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 20)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "Unit"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_ItemFree
        '
        Me.SlcMultiCombo_ItemFree.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemFree.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemFree.Location = New System.Drawing.Point(91, 36)
        Me.SlcMultiCombo_ItemFree.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SlcMultiCombo_ItemFree.MyId = ""
        Me.SlcMultiCombo_ItemFree.MyText = ""
        Me.SlcMultiCombo_ItemFree.Name = "SlcMultiCombo_ItemFree"
        Me.SlcMultiCombo_ItemFree.Size = New System.Drawing.Size(280, 24)
        Me.SlcMultiCombo_ItemFree.TabIndex = 1
        '
        'Cmb_UnitFree
        '
        Me.Cmb_UnitFree.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitFree.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_UnitFree.FormattingEnabled = True
        Me.Cmb_UnitFree.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_UnitFree.Location = New System.Drawing.Point(91, 99)
        Me.Cmb_UnitFree.Name = "Cmb_UnitFree"
        Me.Cmb_UnitFree.Size = New System.Drawing.Size(80, 28)
        Me.Cmb_UnitFree.TabIndex = 3
        '
        'Tlp_TraderOfferPercent
        '
        Me.Tlp_TraderOfferPercent.AutoSize = True
        Me.Tlp_TraderOfferPercent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TraderOfferPercent.BackColor = System.Drawing.Color.White
        Me.Tlp_TraderOfferPercent.ColumnCount = 2
        Me.Tlp_TraderOfferPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.Tlp_TraderOfferPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.Tlp_TraderOfferPercent.Controls.Add(Me.Txt_TradeOfferPercent, 1, 1)
        Me.Tlp_TraderOfferPercent.Controls.Add(Me.Label34, 0, 1)
        Me.Tlp_TraderOfferPercent.Controls.Add(Me.Label1, 0, 0)
        Me.Tlp_TraderOfferPercent.Location = New System.Drawing.Point(791, 139)
        Me.Tlp_TraderOfferPercent.Name = "Tlp_TraderOfferPercent"
        Me.Tlp_TraderOfferPercent.RowCount = 2
        Me.Tlp_TraderOfferPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_TraderOfferPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_TraderOfferPercent.Size = New System.Drawing.Size(164, 52)
        Me.Tlp_TraderOfferPercent.TabIndex = 9
        '
        'Txt_TradeOfferPercent
        '
        Me.Txt_TradeOfferPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TradeOfferPercent.Location = New System.Drawing.Point(110, 23)
        Me.Txt_TradeOfferPercent.MaxLength = 20
        Me.Txt_TradeOfferPercent.Name = "Txt_TradeOfferPercent"
        Me.Txt_TradeOfferPercent.Size = New System.Drawing.Size(51, 27)
        Me.Txt_TradeOfferPercent.TabIndex = 0
        Me.Txt_TradeOfferPercent.Text = "0"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label34.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label34.Location = New System.Drawing.Point(3, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(21, 20)
        Me.Label34.TabIndex = 31
        Me.Label34.Text = "%"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Trader Offer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_DistDiscPercent
        '
        Me.Tlp_DistDiscPercent.AutoSize = True
        Me.Tlp_DistDiscPercent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DistDiscPercent.BackColor = System.Drawing.Color.White
        Me.Tlp_DistDiscPercent.ColumnCount = 2
        Me.Tlp_DistDiscPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.Tlp_DistDiscPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.Tlp_DistDiscPercent.Controls.Add(Me.Txt_DistDiscPercent, 1, 1)
        Me.Tlp_DistDiscPercent.Controls.Add(Me.Label13, 0, 1)
        Me.Tlp_DistDiscPercent.Controls.Add(Me.Label14, 0, 0)
        Me.Tlp_DistDiscPercent.Location = New System.Drawing.Point(791, 197)
        Me.Tlp_DistDiscPercent.Name = "Tlp_DistDiscPercent"
        Me.Tlp_DistDiscPercent.RowCount = 2
        Me.Tlp_DistDiscPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_DistDiscPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_DistDiscPercent.Size = New System.Drawing.Size(164, 52)
        Me.Tlp_DistDiscPercent.TabIndex = 10
        '
        'Txt_DistDiscPercent
        '
        Me.Txt_DistDiscPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DistDiscPercent.Location = New System.Drawing.Point(110, 23)
        Me.Txt_DistDiscPercent.MaxLength = 20
        Me.Txt_DistDiscPercent.Name = "Txt_DistDiscPercent"
        Me.Txt_DistDiscPercent.Size = New System.Drawing.Size(51, 27)
        Me.Txt_DistDiscPercent.TabIndex = 0
        Me.Txt_DistDiscPercent.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label13.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label13.Location = New System.Drawing.Point(3, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 20)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "%"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label14.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 20)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Dist. Disc."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_SoleDiscPercent
        '
        Me.Tlp_SoleDiscPercent.AutoSize = True
        Me.Tlp_SoleDiscPercent.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SoleDiscPercent.BackColor = System.Drawing.Color.White
        Me.Tlp_SoleDiscPercent.ColumnCount = 2
        Me.Tlp_SoleDiscPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.Tlp_SoleDiscPercent.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.Tlp_SoleDiscPercent.Controls.Add(Me.Txt_SoleDiscPercent, 1, 1)
        Me.Tlp_SoleDiscPercent.Controls.Add(Me.Label28, 0, 1)
        Me.Tlp_SoleDiscPercent.Controls.Add(Me.Label32, 0, 0)
        Me.Tlp_SoleDiscPercent.Location = New System.Drawing.Point(791, 255)
        Me.Tlp_SoleDiscPercent.Name = "Tlp_SoleDiscPercent"
        Me.Tlp_SoleDiscPercent.RowCount = 2
        Me.Tlp_SoleDiscPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_SoleDiscPercent.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_SoleDiscPercent.Size = New System.Drawing.Size(164, 52)
        Me.Tlp_SoleDiscPercent.TabIndex = 11
        '
        'Txt_SoleDiscPercent
        '
        Me.Txt_SoleDiscPercent.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SoleDiscPercent.Location = New System.Drawing.Point(110, 23)
        Me.Txt_SoleDiscPercent.MaxLength = 20
        Me.Txt_SoleDiscPercent.Name = "Txt_SoleDiscPercent"
        Me.Txt_SoleDiscPercent.Size = New System.Drawing.Size(51, 27)
        Me.Txt_SoleDiscPercent.TabIndex = 0
        Me.Txt_SoleDiscPercent.Text = "0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label28.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label28.Location = New System.Drawing.Point(3, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(21, 20)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "%"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label32.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label32.Location = New System.Drawing.Point(3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(73, 20)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = "Sole Disc."
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Cmd_ShowMenu.TabIndex = 13066
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Frm_TransactionAllowance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1292, 780)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_TransactionAllowance"
        Me.Text = "Frm_TransactionAllowance"
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        Me.tb_ResultActions.ResumeLayout(False)
        Me.tb_ResultActions.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tab_Setup.ResumeLayout(False)
        CType(Me.Grd_Setup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.Tlp_GainLedgerAccount.ResumeLayout(False)
        Me.Tab_Options.ResumeLayout(False)
        Me.Tab_Options.PerformLayout()
        Me.Tlp_Main.ResumeLayout(False)
        Me.Tlp_Main.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Tlp_Customers.ResumeLayout(False)
        Me.Tlp_Customers.PerformLayout()
        CType(Me.Grd_CustSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Items.ResumeLayout(False)
        Me.Tlp_Items.PerformLayout()
        CType(Me.Grd_ItemSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_ItemCategoriesSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_ItemClassesSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Tlp_FixedRate.ResumeLayout(False)
        Me.Tlp_FixedRate.PerformLayout()
        Me.Tlp_LessAmount.ResumeLayout(False)
        Me.Tlp_LessAmount.PerformLayout()
        Me.Tlp_LessPercent.ResumeLayout(False)
        Me.Tlp_LessPercent.PerformLayout()
        Me.Tlp_BuyXgetYfree.ResumeLayout(False)
        Me.Tlp_BuyXgetYfree.PerformLayout()
        Me.Tlp_TraderOfferPercent.ResumeLayout(False)
        Me.Tlp_TraderOfferPercent.PerformLayout()
        Me.Tlp_DistDiscPercent.ResumeLayout(False)
        Me.Tlp_DistDiscPercent.PerformLayout()
        Me.Tlp_SoleDiscPercent.ResumeLayout(False)
        Me.Tlp_SoleDiscPercent.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
