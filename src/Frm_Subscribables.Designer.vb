Partial Class Frm_Subscribables
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Subscribables))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Cmb_BillingMethod = New System.Windows.Forms.ComboBox()
        Me.lbl_Valuation = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_SubscriptionCoaId = New slcMultiCombo.slcMultiCombo()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Txt_DisplayId = New System.Windows.Forms.TextBox()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_Subscription = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Cmb_ItemsCategory = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_Name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_ItemId = New System.Windows.Forms.TextBox()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_mainEntry = New System.Windows.Forms.TabPage()
        Me.Tab_Description = New System.Windows.Forms.TabPage()
        Me.Cmd_ClearGraphicFile = New System.Windows.Forms.Button()
        Me.Txt_GraphicFileName = New System.Windows.Forms.TextBox()
        Me.Cmd_SelectGraphicFile = New System.Windows.Forms.Button()
        Me.Rtb_Description = New System.Windows.Forms.RichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Tab_mainStatus = New System.Windows.Forms.TabPage()
        Me.Tab_mainList = New System.Windows.Forms.TabPage()
        Me.Grd_Results = New System.Windows.Forms.DataGridView()
        Me.Txt_barcodeLoose = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_ItemLoose = New System.Windows.Forms.TextBox()
        Me.Cmd_ShowResults = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdTo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_VoucherIdFrom = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Tab_Setup = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Lbl_FreightAccount = New System.Windows.Forms.Label()
        Me.Cmb_FreightAccount = New System.Windows.Forms.ComboBox()
        Me.Txt_FreightCharges = New System.Windows.Forms.TextBox()
        Me.Lbl_FreightCharges = New System.Windows.Forms.Label()
        Me.Txt_Vehicle = New System.Windows.Forms.TextBox()
        Me.Lbl_Vehicle = New System.Windows.Forms.Label()
        Me.Lbl_PaymentTerms = New System.Windows.Forms.Label()
        Me.Cmb_PaymentTerms = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Cmb_LetterHead = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Lbl_CustType = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Customer = New slcMultiCombo.slcMultiCombo()
        Me.Lbl_CustomerCellNo = New System.Windows.Forms.Label()
        Me.lbl_CustomerDetail = New System.Windows.Forms.Label()
        Me.Dt_SaleTax = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txt_Ref = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Txt_Remarks = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Txt_TotalAfterFreight = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Tb_AddDeleteEditD = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeleteD = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditD = New System.Windows.Forms.ToolStripButton()
        Me.Grd_SaleTax = New System.Windows.Forms.DataGridView()
        Me.Lbl_TotalAfterFreight = New System.Windows.Forms.Label()
        Me.Lbl_TotalWeight = New System.Windows.Forms.Label()
        Me.Txt_FreightTotal = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Lbl_FreightTotal = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Txt_SubTotalBeforeDisc = New System.Windows.Forms.Label()
        Me.Lbl_TOTAL = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Txt_SubTotalBeforeTax = New System.Windows.Forms.Label()
        Me.Txt_TotalDisc = New System.Windows.Forms.Label()
        Me.Txt_GrandTotal = New System.Windows.Forms.Label()
        Me.Txt_TotalTradeOffer = New System.Windows.Forms.Label()
        Me.Txt_TotalTax = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Grd_LandedCost = New System.Windows.Forms.DataGridView()
        Me.Lbl_ExtraExpence = New System.Windows.Forms.Label()
        Me.Lbl_LandedCost = New System.Windows.Forms.Label()
        Me.Cmd_ShowLandedCost = New System.Windows.Forms.Button()
        Me.Grd_PartyLedger = New System.Windows.Forms.DataGridView()
        Me.Lbl_PartyBalance = New System.Windows.Forms.Label()
        Me.Lbl_PartyLedger = New System.Windows.Forms.Label()
        Me.Cmd_ShowPartyLedger = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Cmb_LetterHeadFind = New System.Windows.Forms.ComboBox()
        Me.SlcMultiCombo_CustomerFind = New slcMultiCombo.slcMultiCombo()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Dt_To = New System.Windows.Forms.DateTimePicker()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Dt_From = New System.Windows.Forms.DateTimePicker()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Tb_CmbFiscalYear = New System.Windows.Forms.ComboBox()
        Me.Tb_CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.Tb_Add = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Delete = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Edit = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Revert = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Save = New System.Windows.Forms.ToolStripButton()
        Me.Tb_find = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.Tb_Print = New System.Windows.Forms.ToolStripButton()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Navigation = New System.Windows.Forms.ToolStrip()
        Me.Move_First = New System.Windows.Forms.ToolStripButton()
        Me.Move_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.Move_Next = New System.Windows.Forms.ToolStripButton()
        Me.Move_Last = New System.Windows.Forms.ToolStripButton()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_mainEntry.SuspendLayout()
        Me.Tab_Description.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_mainList.SuspendLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Tb_AddDeleteEditD.SuspendLayout()
        CType(Me.Grd_SaleTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.Grd_LandedCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Tb_Main.SuspendLayout()
        Me.Tb_Navigation.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Cmb_BillingMethod)
        Me.GroupBox1.Controls.Add(Me.lbl_Valuation)
        Me.GroupBox1.Controls.Add(Me.SlcMultiCombo_SubscriptionCoaId)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Txt_DisplayId)
        Me.GroupBox1.Controls.Add(Me.Cmb_Active)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Txt_Subscription)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Cmb_ItemsCategory)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Txt_Name)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(6, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 245)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        '
        'Cmb_BillingMethod
        '
        Me.Cmb_BillingMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BillingMethod.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BillingMethod.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_BillingMethod.FormattingEnabled = True
        Me.Cmb_BillingMethod.Location = New System.Drawing.Point(118, 183)
        Me.Cmb_BillingMethod.Name = "Cmb_BillingMethod"
        Me.Cmb_BillingMethod.Size = New System.Drawing.Size(277, 23)
        Me.Cmb_BillingMethod.TabIndex = 12
        '
        'lbl_Valuation
        '
        Me.lbl_Valuation.AutoSize = True
        Me.lbl_Valuation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Valuation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Valuation.Location = New System.Drawing.Point(17, 187)
        Me.lbl_Valuation.Name = "lbl_Valuation"
        Me.lbl_Valuation.Size = New System.Drawing.Size(85, 15)
        Me.lbl_Valuation.TabIndex = 13009
        Me.lbl_Valuation.Text = "Billing Method"
        '
        'SlcMultiCombo_SubscriptionCoaId
        '
        Me.SlcMultiCombo_SubscriptionCoaId.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_SubscriptionCoaId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_SubscriptionCoaId.Location = New System.Drawing.Point(118, 151)
        Me.SlcMultiCombo_SubscriptionCoaId.MyId = ""
        Me.SlcMultiCombo_SubscriptionCoaId.MyText = ""
        Me.SlcMultiCombo_SubscriptionCoaId.Name = "SlcMultiCombo_SubscriptionCoaId"
        Me.SlcMultiCombo_SubscriptionCoaId.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_SubscriptionCoaId.TabIndex = 11
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(17, 153)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 15)
        Me.Label25.TabIndex = 13007
        Me.Label25.Text = "Ledger A/c."
        '
        'Txt_DisplayId
        '
        Me.Txt_DisplayId.Enabled = False
        Me.Txt_DisplayId.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_DisplayId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_DisplayId.Location = New System.Drawing.Point(118, 19)
        Me.Txt_DisplayId.Name = "Txt_DisplayId"
        Me.Txt_DisplayId.Size = New System.Drawing.Size(38, 23)
        Me.Txt_DisplayId.TabIndex = 13003
        Me.Txt_DisplayId.TabStop = False
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_Active.Location = New System.Drawing.Point(211, 18)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(49, 23)
        Me.Cmb_Active.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label19.Location = New System.Drawing.Point(162, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 15)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Active"
        '
        'Txt_Subscription
        '
        Me.Txt_Subscription.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Subscription.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Subscription.Location = New System.Drawing.Point(118, 118)
        Me.Txt_Subscription.Name = "Txt_Subscription"
        Me.Txt_Subscription.Size = New System.Drawing.Size(59, 23)
        Me.Txt_Subscription.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(17, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 15)
        Me.Label3.TabIndex = 8001
        Me.Label3.Text = "Subscription"
        '
        'Cmb_ItemsCategory
        '
        Me.Cmb_ItemsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ItemsCategory.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ItemsCategory.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_ItemsCategory.FormattingEnabled = True
        Me.Cmb_ItemsCategory.Location = New System.Drawing.Point(118, 52)
        Me.Cmb_ItemsCategory.Name = "Cmb_ItemsCategory"
        Me.Cmb_ItemsCategory.Size = New System.Drawing.Size(277, 23)
        Me.Cmb_ItemsCategory.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(17, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 15)
        Me.Label7.TabIndex = 8000
        Me.Label7.Text = "Category"
        '
        'Txt_Name
        '
        Me.Txt_Name.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Name.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_Name.Location = New System.Drawing.Point(118, 85)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.Size = New System.Drawing.Size(277, 23)
        Me.Txt_Name.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(17, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 5000
        Me.Label4.Text = "Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(17, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 1001
        Me.Label1.Text = "Item #"
        '
        'Txt_ItemId
        '
        Me.Txt_ItemId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_ItemId.Enabled = False
        Me.Txt_ItemId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemId.Location = New System.Drawing.Point(762, 132)
        Me.Txt_ItemId.Name = "Txt_ItemId"
        Me.Txt_ItemId.Size = New System.Drawing.Size(38, 20)
        Me.Txt_ItemId.TabIndex = 5000
        Me.Txt_ItemId.TabStop = False
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_Description)
        Me.Tab_Main.Controls.Add(Me.Tab_mainStatus)
        Me.Tab_Main.Controls.Add(Me.Tab_mainList)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(3, 158)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(790, 296)
        Me.Tab_Main.TabIndex = 5005
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.Controls.Add(Me.GroupBox1)
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(782, 258)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'Tab_Description
        '
        Me.Tab_Description.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tab_Description.Controls.Add(Me.Cmd_ClearGraphicFile)
        Me.Tab_Description.Controls.Add(Me.Txt_GraphicFileName)
        Me.Tab_Description.Controls.Add(Me.Cmd_SelectGraphicFile)
        Me.Tab_Description.Controls.Add(Me.Rtb_Description)
        Me.Tab_Description.Controls.Add(Me.PictureBox1)
        Me.Tab_Description.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Description.Name = "Tab_Description"
        Me.Tab_Description.Size = New System.Drawing.Size(782, 258)
        Me.Tab_Description.TabIndex = 3
        Me.Tab_Description.Text = "Description"
        Me.Tab_Description.UseVisualStyleBackColor = True
        '
        'Cmd_ClearGraphicFile
        '
        Me.Cmd_ClearGraphicFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ClearGraphicFile.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_ClearGraphicFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ClearGraphicFile.ForeColor = System.Drawing.Color.White
        Me.Cmd_ClearGraphicFile.Location = New System.Drawing.Point(707, 4)
        Me.Cmd_ClearGraphicFile.Name = "Cmd_ClearGraphicFile"
        Me.Cmd_ClearGraphicFile.Size = New System.Drawing.Size(24, 27)
        Me.Cmd_ClearGraphicFile.TabIndex = 43
        Me.Cmd_ClearGraphicFile.Text = "C"
        Me.Cmd_ClearGraphicFile.UseVisualStyleBackColor = False
        '
        'Txt_GraphicFileName
        '
        Me.Txt_GraphicFileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_GraphicFileName.Location = New System.Drawing.Point(582, 8)
        Me.Txt_GraphicFileName.Name = "Txt_GraphicFileName"
        Me.Txt_GraphicFileName.Size = New System.Drawing.Size(110, 23)
        Me.Txt_GraphicFileName.TabIndex = 42
        Me.Txt_GraphicFileName.Visible = False
        '
        'Cmd_SelectGraphicFile
        '
        Me.Cmd_SelectGraphicFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_SelectGraphicFile.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_SelectGraphicFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SelectGraphicFile.ForeColor = System.Drawing.Color.White
        Me.Cmd_SelectGraphicFile.Location = New System.Drawing.Point(737, 4)
        Me.Cmd_SelectGraphicFile.Name = "Cmd_SelectGraphicFile"
        Me.Cmd_SelectGraphicFile.Size = New System.Drawing.Size(24, 27)
        Me.Cmd_SelectGraphicFile.TabIndex = 41
        Me.Cmd_SelectGraphicFile.Text = "?"
        Me.Cmd_SelectGraphicFile.UseVisualStyleBackColor = False
        '
        'Rtb_Description
        '
        Me.Rtb_Description.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rtb_Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rtb_Description.Location = New System.Drawing.Point(3, 4)
        Me.Rtb_Description.Name = "Rtb_Description"
        Me.Rtb_Description.Size = New System.Drawing.Size(567, 261)
        Me.Rtb_Description.TabIndex = 1
        Me.Rtb_Description.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(578, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(182, 160)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(782, 258)
        Me.Tab_mainStatus.TabIndex = 2
        Me.Tab_mainStatus.Text = "Status"
        Me.Tab_mainStatus.UseVisualStyleBackColor = True
        '
        'Tab_mainList
        '
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Controls.Add(Me.Txt_barcodeLoose)
        Me.Tab_mainList.Controls.Add(Me.Label11)
        Me.Tab_mainList.Controls.Add(Me.Txt_ItemLoose)
        Me.Tab_mainList.Controls.Add(Me.Cmd_ShowResults)
        Me.Tab_mainList.Controls.Add(Me.Label12)
        Me.Tab_mainList.Controls.Add(Me.Txt_VoucherIdTo)
        Me.Tab_mainList.Controls.Add(Me.Label13)
        Me.Tab_mainList.Controls.Add(Me.Txt_VoucherIdFrom)
        Me.Tab_mainList.Controls.Add(Me.Label14)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(782, 258)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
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
        Me.Grd_Results.Location = New System.Drawing.Point(5, 90)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Results.Size = New System.Drawing.Size(771, 172)
        Me.Grd_Results.TabIndex = 206
        '
        'Txt_barcodeLoose
        '
        Me.Txt_barcodeLoose.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_barcodeLoose.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_barcodeLoose.Location = New System.Drawing.Point(97, 35)
        Me.Txt_barcodeLoose.Name = "Txt_barcodeLoose"
        Me.Txt_barcodeLoose.Size = New System.Drawing.Size(229, 23)
        Me.Txt_barcodeLoose.TabIndex = 198
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(20, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 15)
        Me.Label11.TabIndex = 205
        Me.Label11.Text = "Barcode"
        '
        'Txt_ItemLoose
        '
        Me.Txt_ItemLoose.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemLoose.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ItemLoose.Location = New System.Drawing.Point(97, 61)
        Me.Txt_ItemLoose.Name = "Txt_ItemLoose"
        Me.Txt_ItemLoose.Size = New System.Drawing.Size(229, 23)
        Me.Txt_ItemLoose.TabIndex = 199
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.AutoSize = True
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(666, 6)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(110, 35)
        Me.Cmd_ShowResults.TabIndex = 200
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(20, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 15)
        Me.Label12.TabIndex = 204
        Me.Label12.Text = "Item Name"
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(235, 8)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(91, 23)
        Me.Txt_VoucherIdTo.TabIndex = 197
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(198, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 15)
        Me.Label13.TabIndex = 203
        Me.Label13.Text = "To #"
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(97, 8)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(91, 23)
        Me.Txt_VoucherIdFrom.TabIndex = 196
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(20, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 15)
        Me.Label14.TabIndex = 202
        Me.Label14.Text = "From #"
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(782, 258)
        Me.Tab_Setup.TabIndex = 4
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.Txt_TotalAfterFreight)
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Controls.Add(Me.Lbl_TotalAfterFreight)
        Me.TabPage3.Controls.Add(Me.Lbl_TotalWeight)
        Me.TabPage3.Controls.Add(Me.Txt_FreightTotal)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Lbl_FreightTotal)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Txt_SubTotalBeforeDisc)
        Me.TabPage3.Controls.Add(Me.Lbl_TOTAL)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Txt_SubTotalBeforeTax)
        Me.TabPage3.Controls.Add(Me.Txt_TotalDisc)
        Me.TabPage3.Controls.Add(Me.Txt_GrandTotal)
        Me.TabPage3.Controls.Add(Me.Txt_TotalTradeOffer)
        Me.TabPage3.Controls.Add(Me.Txt_TotalTax)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(990, 408)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Entry"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Lbl_FreightAccount)
        Me.Panel3.Controls.Add(Me.Cmb_FreightAccount)
        Me.Panel3.Controls.Add(Me.Txt_FreightCharges)
        Me.Panel3.Controls.Add(Me.Lbl_FreightCharges)
        Me.Panel3.Controls.Add(Me.Txt_Vehicle)
        Me.Panel3.Controls.Add(Me.Lbl_Vehicle)
        Me.Panel3.Controls.Add(Me.Lbl_PaymentTerms)
        Me.Panel3.Controls.Add(Me.Cmb_PaymentTerms)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Cmb_LetterHead)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Lbl_CustType)
        Me.Panel3.Controls.Add(Me.SlcMultiCombo_Customer)
        Me.Panel3.Controls.Add(Me.Lbl_CustomerCellNo)
        Me.Panel3.Controls.Add(Me.lbl_CustomerDetail)
        Me.Panel3.Controls.Add(Me.Dt_SaleTax)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Txt_Ref)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Txt_Remarks)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Location = New System.Drawing.Point(6, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(754, 151)
        Me.Panel3.TabIndex = 2
        '
        'Lbl_FreightAccount
        '
        Me.Lbl_FreightAccount.AutoSize = True
        Me.Lbl_FreightAccount.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_FreightAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FreightAccount.ForeColor = System.Drawing.Color.Black
        Me.Lbl_FreightAccount.Location = New System.Drawing.Point(10, 120)
        Me.Lbl_FreightAccount.Name = "Lbl_FreightAccount"
        Me.Lbl_FreightAccount.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_FreightAccount.TabIndex = 179
        Me.Lbl_FreightAccount.Text = "Freight on A/c. of"
        Me.Lbl_FreightAccount.Visible = False
        '
        'Cmb_FreightAccount
        '
        Me.Cmb_FreightAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FreightAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Cmb_FreightAccount.FormattingEnabled = True
        Me.Cmb_FreightAccount.Location = New System.Drawing.Point(131, 115)
        Me.Cmb_FreightAccount.Name = "Cmb_FreightAccount"
        Me.Cmb_FreightAccount.Size = New System.Drawing.Size(168, 21)
        Me.Cmb_FreightAccount.TabIndex = 11
        Me.Cmb_FreightAccount.Visible = False
        '
        'Txt_FreightCharges
        '
        Me.Txt_FreightCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightCharges.Location = New System.Drawing.Point(572, 116)
        Me.Txt_FreightCharges.MaxLength = 249
        Me.Txt_FreightCharges.Name = "Txt_FreightCharges"
        Me.Txt_FreightCharges.Size = New System.Drawing.Size(168, 20)
        Me.Txt_FreightCharges.TabIndex = 11
        Me.Txt_FreightCharges.Visible = False
        '
        'Lbl_FreightCharges
        '
        Me.Lbl_FreightCharges.AutoSize = True
        Me.Lbl_FreightCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FreightCharges.ForeColor = System.Drawing.Color.Black
        Me.Lbl_FreightCharges.Location = New System.Drawing.Point(477, 119)
        Me.Lbl_FreightCharges.Name = "Lbl_FreightCharges"
        Me.Lbl_FreightCharges.Size = New System.Drawing.Size(81, 13)
        Me.Lbl_FreightCharges.TabIndex = 177
        Me.Lbl_FreightCharges.Text = "Freight Charges"
        Me.Lbl_FreightCharges.Visible = False
        '
        'Txt_Vehicle
        '
        Me.Txt_Vehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Vehicle.Location = New System.Drawing.Point(573, 91)
        Me.Txt_Vehicle.MaxLength = 249
        Me.Txt_Vehicle.Name = "Txt_Vehicle"
        Me.Txt_Vehicle.Size = New System.Drawing.Size(168, 20)
        Me.Txt_Vehicle.TabIndex = 10
        Me.Txt_Vehicle.Visible = False
        '
        'Lbl_Vehicle
        '
        Me.Lbl_Vehicle.AutoSize = True
        Me.Lbl_Vehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Vehicle.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Vehicle.Location = New System.Drawing.Point(496, 95)
        Me.Lbl_Vehicle.Name = "Lbl_Vehicle"
        Me.Lbl_Vehicle.Size = New System.Drawing.Size(62, 13)
        Me.Lbl_Vehicle.TabIndex = 175
        Me.Lbl_Vehicle.Text = "Vehicle No."
        Me.Lbl_Vehicle.Visible = False
        '
        'Lbl_PaymentTerms
        '
        Me.Lbl_PaymentTerms.AutoSize = True
        Me.Lbl_PaymentTerms.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PaymentTerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PaymentTerms.ForeColor = System.Drawing.Color.Black
        Me.Lbl_PaymentTerms.Location = New System.Drawing.Point(478, 70)
        Me.Lbl_PaymentTerms.Name = "Lbl_PaymentTerms"
        Me.Lbl_PaymentTerms.Size = New System.Drawing.Size(80, 13)
        Me.Lbl_PaymentTerms.TabIndex = 173
        Me.Lbl_PaymentTerms.Text = "Payment Terms"
        Me.Lbl_PaymentTerms.Visible = False
        '
        'Cmb_PaymentTerms
        '
        Me.Cmb_PaymentTerms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PaymentTerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Cmb_PaymentTerms.FormattingEnabled = True
        Me.Cmb_PaymentTerms.Location = New System.Drawing.Point(572, 65)
        Me.Cmb_PaymentTerms.Name = "Cmb_PaymentTerms"
        Me.Cmb_PaymentTerms.Size = New System.Drawing.Size(168, 21)
        Me.Cmb_PaymentTerms.TabIndex = 9
        Me.Cmb_PaymentTerms.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(10, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 13)
        Me.Label15.TabIndex = 171
        Me.Label15.Text = "Head"
        '
        'Cmb_LetterHead
        '
        Me.Cmb_LetterHead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Cmb_LetterHead.FormattingEnabled = True
        Me.Cmb_LetterHead.Location = New System.Drawing.Point(82, 10)
        Me.Cmb_LetterHead.Name = "Cmb_LetterHead"
        Me.Cmb_LetterHead.Size = New System.Drawing.Size(171, 21)
        Me.Cmb_LetterHead.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(308, 11)
        Me.TextBox1.MaxLength = 249
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(49, 20)
        Me.TextBox1.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(482, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 13)
        Me.Label20.TabIndex = 168
        Me.Label20.Text = "Source / Type"
        '
        'Lbl_CustType
        '
        Me.Lbl_CustType.BackColor = System.Drawing.Color.White
        Me.Lbl_CustType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_CustType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustType.ForeColor = System.Drawing.Color.Black
        Me.Lbl_CustType.Location = New System.Drawing.Point(573, 38)
        Me.Lbl_CustType.Name = "Lbl_CustType"
        Me.Lbl_CustType.Size = New System.Drawing.Size(168, 20)
        Me.Lbl_CustType.TabIndex = 167
        Me.Lbl_CustType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Customer
        '
        Me.SlcMultiCombo_Customer.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Customer.Location = New System.Drawing.Point(82, 37)
        Me.SlcMultiCombo_Customer.MyId = ""
        Me.SlcMultiCombo_Customer.MyText = ""
        Me.SlcMultiCombo_Customer.Name = "SlcMultiCombo_Customer"
        Me.SlcMultiCombo_Customer.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Customer.TabIndex = 7
        '
        'Lbl_CustomerCellNo
        '
        Me.Lbl_CustomerCellNo.BackColor = System.Drawing.Color.White
        Me.Lbl_CustomerCellNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_CustomerCellNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CustomerCellNo.ForeColor = System.Drawing.Color.Black
        Me.Lbl_CustomerCellNo.Location = New System.Drawing.Point(369, 37)
        Me.Lbl_CustomerCellNo.Name = "Lbl_CustomerCellNo"
        Me.Lbl_CustomerCellNo.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_CustomerCellNo.TabIndex = 166
        Me.Lbl_CustomerCellNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_CustomerDetail
        '
        Me.lbl_CustomerDetail.BackColor = System.Drawing.Color.White
        Me.lbl_CustomerDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_CustomerDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CustomerDetail.ForeColor = System.Drawing.Color.Black
        Me.lbl_CustomerDetail.Location = New System.Drawing.Point(82, 66)
        Me.lbl_CustomerDetail.Name = "lbl_CustomerDetail"
        Me.lbl_CustomerDetail.Size = New System.Drawing.Size(394, 20)
        Me.lbl_CustomerDetail.TabIndex = 165
        Me.lbl_CustomerDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dt_SaleTax
        '
        Me.Dt_SaleTax.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_SaleTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Dt_SaleTax.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_SaleTax.Location = New System.Drawing.Point(566, 11)
        Me.Dt_SaleTax.Name = "Dt_SaleTax"
        Me.Dt_SaleTax.Size = New System.Drawing.Size(175, 20)
        Me.Dt_SaleTax.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(528, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 13)
        Me.Label21.TabIndex = 164
        Me.Label21.Text = "Date"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(10, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 13)
        Me.Label22.TabIndex = 162
        Me.Label22.Text = "Party Name"
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(390, 11)
        Me.Txt_Ref.MaxLength = 249
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(132, 20)
        Me.Txt_Ref.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(357, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 161
        Me.Label23.Text = "Ref."
        '
        'Txt_Remarks
        '
        Me.Txt_Remarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_Remarks.Location = New System.Drawing.Point(82, 91)
        Me.Txt_Remarks.Name = "Txt_Remarks"
        Me.Txt_Remarks.Size = New System.Drawing.Size(394, 20)
        Me.Txt_Remarks.TabIndex = 8
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(10, 98)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 13)
        Me.Label26.TabIndex = 157
        Me.Label26.Text = "Remarks"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(259, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(44, 13)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = "Trans #"
        '
        'Txt_TotalAfterFreight
        '
        Me.Txt_TotalAfterFreight.BackColor = System.Drawing.Color.DimGray
        Me.Txt_TotalAfterFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterFreight.ForeColor = System.Drawing.Color.Lime
        Me.Txt_TotalAfterFreight.Location = New System.Drawing.Point(858, 169)
        Me.Txt_TotalAfterFreight.Name = "Txt_TotalAfterFreight"
        Me.Txt_TotalAfterFreight.Size = New System.Drawing.Size(126, 21)
        Me.Txt_TotalAfterFreight.TabIndex = 196
        Me.Txt_TotalAfterFreight.Text = "TotalAfterFreight"
        Me.Txt_TotalAfterFreight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Tb_AddDeleteEditD)
        Me.Panel4.Controls.Add(Me.Grd_SaleTax)
        Me.Panel4.Location = New System.Drawing.Point(6, 193)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(964, 208)
        Me.Panel4.TabIndex = 36
        '
        'Tb_AddDeleteEditD
        '
        Me.Tb_AddDeleteEditD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddD, Me.Tb_DeleteD, Me.Tb_EditD})
        Me.Tb_AddDeleteEditD.Location = New System.Drawing.Point(0, 0)
        Me.Tb_AddDeleteEditD.Name = "Tb_AddDeleteEditD"
        Me.Tb_AddDeleteEditD.Size = New System.Drawing.Size(964, 25)
        Me.Tb_AddDeleteEditD.TabIndex = 10
        Me.Tb_AddDeleteEditD.Text = "ToolStrip3"
        '
        'Tb_AddD
        '
        Me.Tb_AddD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddD.Image = CType(resources.GetObject("Tb_AddD.Image"), System.Drawing.Image)
        Me.Tb_AddD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddD.Name = "Tb_AddD"
        Me.Tb_AddD.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddD.Text = "&Add"
        '
        'Tb_DeleteD
        '
        Me.Tb_DeleteD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteD.Image = CType(resources.GetObject("Tb_DeleteD.Image"), System.Drawing.Image)
        Me.Tb_DeleteD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteD.Name = "Tb_DeleteD"
        Me.Tb_DeleteD.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteD.Text = "&Delete"
        '
        'Tb_EditD
        '
        Me.Tb_EditD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditD.Image = CType(resources.GetObject("Tb_EditD.Image"), System.Drawing.Image)
        Me.Tb_EditD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditD.Name = "Tb_EditD"
        Me.Tb_EditD.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditD.Text = "&Edit"
        '
        'Grd_SaleTax
        '
        Me.Grd_SaleTax.AllowUserToAddRows = False
        Me.Grd_SaleTax.AllowUserToDeleteRows = False
        Me.Grd_SaleTax.AllowUserToResizeColumns = False
        Me.Grd_SaleTax.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_SaleTax.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_SaleTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_SaleTax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_SaleTax.GridColor = System.Drawing.Color.White
        Me.Grd_SaleTax.Location = New System.Drawing.Point(3, 28)
        Me.Grd_SaleTax.MultiSelect = False
        Me.Grd_SaleTax.Name = "Grd_SaleTax"
        Me.Grd_SaleTax.ReadOnly = True
        Me.Grd_SaleTax.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_SaleTax.ShowCellErrors = False
        Me.Grd_SaleTax.ShowEditingIcon = False
        Me.Grd_SaleTax.ShowRowErrors = False
        Me.Grd_SaleTax.Size = New System.Drawing.Size(958, 175)
        Me.Grd_SaleTax.TabIndex = 9
        '
        'Lbl_TotalAfterFreight
        '
        Me.Lbl_TotalAfterFreight.AutoSize = True
        Me.Lbl_TotalAfterFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterFreight.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TotalAfterFreight.Location = New System.Drawing.Point(780, 174)
        Me.Lbl_TotalAfterFreight.Name = "Lbl_TotalAfterFreight"
        Me.Lbl_TotalAfterFreight.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_TotalAfterFreight.TabIndex = 195
        Me.Lbl_TotalAfterFreight.Text = "TOTAL"
        '
        'Lbl_TotalWeight
        '
        Me.Lbl_TotalWeight.BackColor = System.Drawing.Color.DimGray
        Me.Lbl_TotalWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalWeight.ForeColor = System.Drawing.Color.Lime
        Me.Lbl_TotalWeight.Location = New System.Drawing.Point(858, 6)
        Me.Lbl_TotalWeight.Name = "Lbl_TotalWeight"
        Me.Lbl_TotalWeight.Size = New System.Drawing.Size(126, 21)
        Me.Lbl_TotalWeight.TabIndex = 192
        Me.Lbl_TotalWeight.Text = "Weight"
        Me.Lbl_TotalWeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_FreightTotal
        '
        Me.Txt_FreightTotal.BackColor = System.Drawing.Color.DimGray
        Me.Txt_FreightTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightTotal.ForeColor = System.Drawing.Color.Lime
        Me.Txt_FreightTotal.Location = New System.Drawing.Point(858, 148)
        Me.Txt_FreightTotal.Name = "Txt_FreightTotal"
        Me.Txt_FreightTotal.Size = New System.Drawing.Size(126, 21)
        Me.Txt_FreightTotal.TabIndex = 194
        Me.Txt_FreightTotal.Text = "FreightTotal"
        Me.Txt_FreightTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(780, 91)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 13)
        Me.Label28.TabIndex = 175
        Me.Label28.Text = "Sub. Total"
        '
        'Lbl_FreightTotal
        '
        Me.Lbl_FreightTotal.AutoSize = True
        Me.Lbl_FreightTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FreightTotal.ForeColor = System.Drawing.Color.Black
        Me.Lbl_FreightTotal.Location = New System.Drawing.Point(780, 153)
        Me.Lbl_FreightTotal.Name = "Lbl_FreightTotal"
        Me.Lbl_FreightTotal.Size = New System.Drawing.Size(39, 13)
        Me.Lbl_FreightTotal.TabIndex = 193
        Me.Lbl_FreightTotal.Text = "Freight"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(780, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(58, 13)
        Me.Label29.TabIndex = 173
        Me.Label29.Text = "Total Disc."
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(780, 51)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 13)
        Me.Label30.TabIndex = 171
        Me.Label30.Text = "Total T/Off"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(780, 10)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(68, 13)
        Me.Label31.TabIndex = 191
        Me.Label31.Text = "Total Weight"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(780, 110)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 13)
        Me.Label32.TabIndex = 177
        Me.Label32.Text = "Total Tax"
        '
        'Txt_SubTotalBeforeDisc
        '
        Me.Txt_SubTotalBeforeDisc.BackColor = System.Drawing.Color.DimGray
        Me.Txt_SubTotalBeforeDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubTotalBeforeDisc.ForeColor = System.Drawing.Color.Lime
        Me.Txt_SubTotalBeforeDisc.Location = New System.Drawing.Point(858, 27)
        Me.Txt_SubTotalBeforeDisc.Name = "Txt_SubTotalBeforeDisc"
        Me.Txt_SubTotalBeforeDisc.Size = New System.Drawing.Size(126, 21)
        Me.Txt_SubTotalBeforeDisc.TabIndex = 190
        Me.Txt_SubTotalBeforeDisc.Text = "Sub. Total"
        Me.Txt_SubTotalBeforeDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_TOTAL
        '
        Me.Lbl_TOTAL.AutoSize = True
        Me.Lbl_TOTAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TOTAL.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TOTAL.Location = New System.Drawing.Point(780, 132)
        Me.Lbl_TOTAL.Name = "Lbl_TOTAL"
        Me.Lbl_TOTAL.Size = New System.Drawing.Size(42, 13)
        Me.Lbl_TOTAL.TabIndex = 179
        Me.Lbl_TOTAL.Text = "TOTAL"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(780, 30)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(56, 13)
        Me.Label33.TabIndex = 189
        Me.Label33.Text = "Sub. Total"
        '
        'Txt_SubTotalBeforeTax
        '
        Me.Txt_SubTotalBeforeTax.BackColor = System.Drawing.Color.DimGray
        Me.Txt_SubTotalBeforeTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubTotalBeforeTax.ForeColor = System.Drawing.Color.Lime
        Me.Txt_SubTotalBeforeTax.Location = New System.Drawing.Point(858, 87)
        Me.Txt_SubTotalBeforeTax.Name = "Txt_SubTotalBeforeTax"
        Me.Txt_SubTotalBeforeTax.Size = New System.Drawing.Size(126, 21)
        Me.Txt_SubTotalBeforeTax.TabIndex = 184
        Me.Txt_SubTotalBeforeTax.Text = "Sub. Total"
        Me.Txt_SubTotalBeforeTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TotalDisc
        '
        Me.Txt_TotalDisc.BackColor = System.Drawing.Color.DimGray
        Me.Txt_TotalDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalDisc.ForeColor = System.Drawing.Color.Lime
        Me.Txt_TotalDisc.Location = New System.Drawing.Point(858, 67)
        Me.Txt_TotalDisc.Name = "Txt_TotalDisc"
        Me.Txt_TotalDisc.Size = New System.Drawing.Size(126, 21)
        Me.Txt_TotalDisc.TabIndex = 183
        Me.Txt_TotalDisc.Text = "Total Disc."
        Me.Txt_TotalDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_GrandTotal
        '
        Me.Txt_GrandTotal.BackColor = System.Drawing.Color.DimGray
        Me.Txt_GrandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GrandTotal.ForeColor = System.Drawing.Color.Lime
        Me.Txt_GrandTotal.Location = New System.Drawing.Point(858, 127)
        Me.Txt_GrandTotal.Name = "Txt_GrandTotal"
        Me.Txt_GrandTotal.Size = New System.Drawing.Size(126, 21)
        Me.Txt_GrandTotal.TabIndex = 186
        Me.Txt_GrandTotal.Text = "T O T A L"
        Me.Txt_GrandTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TotalTradeOffer
        '
        Me.Txt_TotalTradeOffer.BackColor = System.Drawing.Color.DimGray
        Me.Txt_TotalTradeOffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalTradeOffer.ForeColor = System.Drawing.Color.Lime
        Me.Txt_TotalTradeOffer.Location = New System.Drawing.Point(858, 47)
        Me.Txt_TotalTradeOffer.Name = "Txt_TotalTradeOffer"
        Me.Txt_TotalTradeOffer.Size = New System.Drawing.Size(126, 21)
        Me.Txt_TotalTradeOffer.TabIndex = 182
        Me.Txt_TotalTradeOffer.Text = "Total T/Off"
        Me.Txt_TotalTradeOffer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TotalTax
        '
        Me.Txt_TotalTax.BackColor = System.Drawing.Color.DimGray
        Me.Txt_TotalTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalTax.ForeColor = System.Drawing.Color.Lime
        Me.Txt_TotalTax.Location = New System.Drawing.Point(858, 107)
        Me.Txt_TotalTax.Name = "Txt_TotalTax"
        Me.Txt_TotalTax.Size = New System.Drawing.Size(126, 21)
        Me.Txt_TotalTax.TabIndex = 185
        Me.Txt_TotalTax.Text = "Total Tax"
        Me.Txt_TotalTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Grd_LandedCost)
        Me.TabPage4.Controls.Add(Me.Lbl_ExtraExpence)
        Me.TabPage4.Controls.Add(Me.Lbl_LandedCost)
        Me.TabPage4.Controls.Add(Me.Cmd_ShowLandedCost)
        Me.TabPage4.Controls.Add(Me.Grd_PartyLedger)
        Me.TabPage4.Controls.Add(Me.Lbl_PartyBalance)
        Me.TabPage4.Controls.Add(Me.Lbl_PartyLedger)
        Me.TabPage4.Controls.Add(Me.Cmd_ShowPartyLedger)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(990, 408)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Status"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Grd_LandedCost
        '
        Me.Grd_LandedCost.AllowUserToAddRows = False
        Me.Grd_LandedCost.AllowUserToDeleteRows = False
        Me.Grd_LandedCost.AllowUserToResizeColumns = False
        Me.Grd_LandedCost.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_LandedCost.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LandedCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LandedCost.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LandedCost.GridColor = System.Drawing.Color.White
        Me.Grd_LandedCost.Location = New System.Drawing.Point(382, 23)
        Me.Grd_LandedCost.MultiSelect = False
        Me.Grd_LandedCost.Name = "Grd_LandedCost"
        Me.Grd_LandedCost.ReadOnly = True
        Me.Grd_LandedCost.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LandedCost.Size = New System.Drawing.Size(360, 375)
        Me.Grd_LandedCost.TabIndex = 201
        '
        'Lbl_ExtraExpence
        '
        Me.Lbl_ExtraExpence.AutoSize = True
        Me.Lbl_ExtraExpence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ExtraExpence.ForeColor = System.Drawing.Color.Black
        Me.Lbl_ExtraExpence.Location = New System.Drawing.Point(563, 7)
        Me.Lbl_ExtraExpence.Name = "Lbl_ExtraExpence"
        Me.Lbl_ExtraExpence.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_ExtraExpence.TabIndex = 204
        Me.Lbl_ExtraExpence.Text = "0.00"
        '
        'Lbl_LandedCost
        '
        Me.Lbl_LandedCost.AutoSize = True
        Me.Lbl_LandedCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LandedCost.ForeColor = System.Drawing.Color.Black
        Me.Lbl_LandedCost.Location = New System.Drawing.Point(379, 7)
        Me.Lbl_LandedCost.Name = "Lbl_LandedCost"
        Me.Lbl_LandedCost.Size = New System.Drawing.Size(178, 13)
        Me.Lbl_LandedCost.TabIndex = 202
        Me.Lbl_LandedCost.Text = "Landed Cost Detail && Extra Expence"
        '
        'Cmd_ShowLandedCost
        '
        Me.Cmd_ShowLandedCost.Location = New System.Drawing.Point(718, 1)
        Me.Cmd_ShowLandedCost.Name = "Cmd_ShowLandedCost"
        Me.Cmd_ShowLandedCost.Size = New System.Drawing.Size(24, 19)
        Me.Cmd_ShowLandedCost.TabIndex = 203
        Me.Cmd_ShowLandedCost.Text = "?"
        Me.Cmd_ShowLandedCost.UseVisualStyleBackColor = True
        '
        'Grd_PartyLedger
        '
        Me.Grd_PartyLedger.AllowUserToAddRows = False
        Me.Grd_PartyLedger.AllowUserToDeleteRows = False
        Me.Grd_PartyLedger.AllowUserToResizeColumns = False
        Me.Grd_PartyLedger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyLedger.GridColor = System.Drawing.Color.White
        Me.Grd_PartyLedger.Location = New System.Drawing.Point(9, 23)
        Me.Grd_PartyLedger.MultiSelect = False
        Me.Grd_PartyLedger.Name = "Grd_PartyLedger"
        Me.Grd_PartyLedger.ReadOnly = True
        Me.Grd_PartyLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyLedger.Size = New System.Drawing.Size(360, 375)
        Me.Grd_PartyLedger.TabIndex = 197
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.AutoSize = True
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.Black
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(143, 7)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(28, 13)
        Me.Lbl_PartyBalance.TabIndex = 200
        Me.Lbl_PartyBalance.Text = "0.00"
        '
        'Lbl_PartyLedger
        '
        Me.Lbl_PartyLedger.AutoSize = True
        Me.Lbl_PartyLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyLedger.ForeColor = System.Drawing.Color.Black
        Me.Lbl_PartyLedger.Location = New System.Drawing.Point(6, 7)
        Me.Lbl_PartyLedger.Name = "Lbl_PartyLedger"
        Me.Lbl_PartyLedger.Size = New System.Drawing.Size(87, 13)
        Me.Lbl_PartyLedger.TabIndex = 198
        Me.Lbl_PartyLedger.Text = "Ledger/ Balance"
        '
        'Cmd_ShowPartyLedger
        '
        Me.Cmd_ShowPartyLedger.Location = New System.Drawing.Point(345, 1)
        Me.Cmd_ShowPartyLedger.Name = "Cmd_ShowPartyLedger"
        Me.Cmd_ShowPartyLedger.Size = New System.Drawing.Size(24, 19)
        Me.Cmd_ShowPartyLedger.TabIndex = 199
        Me.Cmd_ShowPartyLedger.Text = "?"
        Me.Cmd_ShowPartyLedger.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataGridView1)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Cmb_LetterHeadFind)
        Me.TabPage5.Controls.Add(Me.SlcMultiCombo_CustomerFind)
        Me.TabPage5.Controls.Add(Me.SlcMultiCombo_Item)
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.Dt_To)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.Dt_From)
        Me.TabPage5.Controls.Add(Me.Label38)
        Me.TabPage5.Controls.Add(Me.TextBox2)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.TextBox3)
        Me.TabPage5.Controls.Add(Me.Label40)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(990, 408)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "List"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(6, 80)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(980, 325)
        Me.DataGridView1.TabIndex = 190
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(7, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 13)
        Me.Label34.TabIndex = 189
        Me.Label34.Text = "Head"
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(47, 10)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(184, 21)
        Me.Cmb_LetterHeadFind.TabIndex = 175
        '
        'SlcMultiCombo_CustomerFind
        '
        Me.SlcMultiCombo_CustomerFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerFind.Location = New System.Drawing.Point(60, 41)
        Me.SlcMultiCombo_CustomerFind.MyId = ""
        Me.SlcMultiCombo_CustomerFind.MyText = ""
        Me.SlcMultiCombo_CustomerFind.Name = "SlcMultiCombo_CustomerFind"
        Me.SlcMultiCombo_CustomerFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustomerFind.TabIndex = 180
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(383, 41)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 181
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.Location = New System.Drawing.Point(897, 45)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 29)
        Me.Button1.TabIndex = 182
        Me.Button1.Text = "&Show Results"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(349, 45)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(27, 13)
        Me.Label35.TabIndex = 188
        Me.Label35.Text = "Item"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(7, 45)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(51, 13)
        Me.Label36.TabIndex = 187
        Me.Label36.Text = "Customer"
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(776, 10)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(185, 20)
        Me.Dt_To.TabIndex = 179
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(721, 14)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 186
        Me.Label37.Text = "To Date"
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy hh:mm:ss tt"
        Me.Dt_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(521, 10)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(184, 20)
        Me.Dt_From.TabIndex = 178
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(454, 14)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 13)
        Me.Label38.TabIndex = 185
        Me.Label38.Text = "From Date"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(390, 10)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(58, 20)
        Me.TextBox2.TabIndex = 177
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(353, 14)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 13)
        Me.Label39.TabIndex = 184
        Me.Label39.Text = "To #"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(291, 10)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(58, 20)
        Me.TextBox3.TabIndex = 176
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(247, 14)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 13)
        Me.Label40.TabIndex = 183
        Me.Label40.Text = "From #"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "*.jpg"
        Me.OpenFileDialog1.FileName = "*.jpg"
        Me.OpenFileDialog1.Filter = "Picture files (*.jpg)|*.jpg"
        Me.OpenFileDialog1.Title = "Select Picture File"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Lbl_FormCaption)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.Tb_CmbFiscalYear)
        Me.Panel1.Controls.Add(Me.Tb_CmbCompany)
        Me.Panel1.Controls.Add(Me.Tb_Main)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 129)
        Me.Panel1.TabIndex = 5006
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_FormCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_FormCaption.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FormCaption.ForeColor = System.Drawing.Color.White
        Me.Lbl_FormCaption.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_FormCaption.Name = "Lbl_FormCaption"
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(800, 34)
        Me.Lbl_FormCaption.TabIndex = 0
        Me.Lbl_FormCaption.Text = "Goods to Sale"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label5.Location = New System.Drawing.Point(16, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 20)
        Me.Label5.TabIndex = 5003
        Me.Label5.Text = "Fiscal Year"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label18.Location = New System.Drawing.Point(293, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 20)
        Me.Label18.TabIndex = 5004
        Me.Label18.Text = "Company"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(757, 106)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(38, 13)
        Me.TextBox4.TabIndex = 5000
        Me.TextBox4.TabStop = False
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
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.Tb_Print, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(9, 36)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.Size = New System.Drawing.Size(286, 39)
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
        'ToolStripTxt_Itembarcode
        '
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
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
        'Tb_Navigation
        '
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Navigation.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 457)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.Size = New System.Drawing.Size(800, 37)
        Me.Tb_Navigation.TabIndex = 5007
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
        Me.Tb_Refresh.Text = "Refres&h"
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
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(3, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13065
        Me.Cmd_ShowMenu.Text = "Show &Menu"
        Me.Cmd_ShowMenu.UseVisualStyleBackColor = False
        '
        'Frm_Subscribables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 494)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Tb_Navigation)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Txt_ItemId)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Subscribables"
        Me.Text = "Subscribables"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_Description.ResumeLayout(False)
        Me.Tab_Description.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_mainList.ResumeLayout(False)
        Me.Tab_mainList.PerformLayout()
        CType(Me.Grd_Results, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Tb_AddDeleteEditD.ResumeLayout(False)
        Me.Tb_AddDeleteEditD.PerformLayout()
        CType(Me.Grd_SaleTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.Grd_LandedCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_PartyLedger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tb_Navigation.ResumeLayout(False)
        Me.Tb_Navigation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
