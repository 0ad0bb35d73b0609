Partial Class Frm_DashBoard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_DashBoard))
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Lbl_FiscalYear = New System.Windows.Forms.Label()
        Me.Lbl_Company = New System.Windows.Forms.Label()
        Me.Flp_Main = New System.Windows.Forms.FlowLayoutPanel()
        Me.Flp_DrCrBalance = New System.Windows.Forms.FlowLayoutPanel()
        Me.Lbl_PanelHeading_DrCrBalance = New System.Windows.Forms.Label()
        Me.Panel_DrCrBalance = New System.Windows.Forms.Panel()
        Me.Lbl_AccountBal_DrCrBalance = New System.Windows.Forms.Label()
        Me.Lbl_AccountCr_DrCrBalance = New System.Windows.Forms.Label()
        Me.Lbl_AccountDr_DrCrBalance = New System.Windows.Forms.Label()
        Me.Lbl_AccountName_DrCrBalance = New System.Windows.Forms.Label()
        Me.Flp_Accounts = New System.Windows.Forms.FlowLayoutPanel()
        Me.Lbl_Panelheading = New System.Windows.Forms.Label()
        Me.Panel_Account = New System.Windows.Forms.Panel()
        Me.Lbl_AccountValue = New System.Windows.Forms.Label()
        Me.Lbl_AccountName = New System.Windows.Forms.Label()
        Me.Flp_Menu = New System.Windows.Forms.FlowLayoutPanel()
        Me.Lbl_PanelHeading_MenuName = New System.Windows.Forms.Label()
        Me.Panel_Menu = New System.Windows.Forms.Panel()
        Me.Lbl_MenuItemName = New System.Windows.Forms.Label()
        Me.Lbl_MenuItemDetail = New System.Windows.Forms.Label()
        Me.Panel_DataGrid = New System.Windows.Forms.Panel()
        Me.Lbl_DataGrid = New System.Windows.Forms.Label()
        Me.Grd_DataGrid = New System.Windows.Forms.DataGridView()
        Me.Panel_Settings = New System.Windows.Forms.Panel()
        Me.Tlp_RevertSavePanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_SavePanel = New System.Windows.Forms.Button()
        Me.Cmd_RevertPanel = New System.Windows.Forms.Button()
        Me.Tb_AddDeleteEditPanel = New System.Windows.Forms.ToolStrip()
        Me.Tb_AddPanel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_DeletePanel = New System.Windows.Forms.ToolStripButton()
        Me.Tb_EditPanel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tb_HeaderBgColor = New System.Windows.Forms.ToolStripButton()
        Me.Tb_HeaderFgColor = New System.Windows.Forms.ToolStripButton()
        Me.Panel_Settings_AddEdit = New System.Windows.Forms.Panel()
        Me.Cmb_Active = New System.Windows.Forms.ComboBox()
        Me.Lbl_Active = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cmd_PanelBGcolor = New System.Windows.Forms.Button()
        Me.Cmd_PanelFGcolor = New System.Windows.Forms.Button()
        Me.Tlp_Settings_Items_AddEdit = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmb_Location = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SlcMultiCombo_Item = New slcMultiCombo.slcMultiCombo()
        Me.Grd_ItemSelected = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cmd_AddItemSelected = New System.Windows.Forms.Button()
        Me.Cmd_RemoveItemSelected = New System.Windows.Forms.Button()
        Me.Cmb_Panel = New System.Windows.Forms.ComboBox()
        Me.Txt_RefreshTime = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_TileWidth = New System.Windows.Forms.TextBox()
        Me.Txt_TileHeight = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmb_PanelType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Period = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cmd_TileBGcolor = New System.Windows.Forms.Button()
        Me.Cmd_TileFGcolor = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tlp_OkCancel = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_CloseSettings = New System.Windows.Forms.Button()
        Me.Grd_Details = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Tb_Settings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_close = New System.Windows.Forms.ToolStripButton()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Tmr_CheckForREfresh = New System.Windows.Forms.Timer(Me.components)
        Me.Lst_Periods = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Flp_Main.SuspendLayout()
        Me.Flp_DrCrBalance.SuspendLayout()
        Me.Panel_DrCrBalance.SuspendLayout()
        Me.Flp_Accounts.SuspendLayout()
        Me.Panel_Account.SuspendLayout()
        Me.Flp_Menu.SuspendLayout()
        Me.Panel_Menu.SuspendLayout()
        Me.Panel_DataGrid.SuspendLayout()
        CType(Me.Grd_DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Settings.SuspendLayout()
        Me.Tlp_RevertSavePanel.SuspendLayout()
        Me.Tb_AddDeleteEditPanel.SuspendLayout()
        Me.Panel_Settings_AddEdit.SuspendLayout()
        Me.Tlp_Settings_Items_AddEdit.SuspendLayout()
        CType(Me.Grd_ItemSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tlp_OkCancel.SuspendLayout()
        CType(Me.Grd_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tb_Main.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Cmd_ShowMenu.TabIndex = 13078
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1292, 34)
        Me.Lbl_FormCaption.TabIndex = 13077
        Me.Lbl_FormCaption.Text = "Dashboard"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_FiscalYear
        '
        Me.Lbl_FiscalYear.AutoSize = True
        Me.Lbl_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FiscalYear.ForeColor = System.Drawing.Color.Black
        Me.Lbl_FiscalYear.Location = New System.Drawing.Point(12, 60)
        Me.Lbl_FiscalYear.Name = "Lbl_FiscalYear"
        Me.Lbl_FiscalYear.Size = New System.Drawing.Size(77, 20)
        Me.Lbl_FiscalYear.TabIndex = 13075
        Me.Lbl_FiscalYear.Text = "Fiscal Year"
        '
        'Lbl_Company
        '
        Me.Lbl_Company.AutoSize = True
        Me.Lbl_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Company.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Company.Location = New System.Drawing.Point(12, 40)
        Me.Lbl_Company.Name = "Lbl_Company"
        Me.Lbl_Company.Size = New System.Drawing.Size(72, 20)
        Me.Lbl_Company.TabIndex = 13076
        Me.Lbl_Company.Text = "Company"
        '
        'Flp_Main
        '
        Me.Flp_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_Main.AutoScroll = True
        Me.Flp_Main.BackColor = System.Drawing.Color.Silver
        Me.Flp_Main.Controls.Add(Me.Flp_DrCrBalance)
        Me.Flp_Main.Controls.Add(Me.Flp_Accounts)
        Me.Flp_Main.Controls.Add(Me.Flp_Menu)
        Me.Flp_Main.Controls.Add(Me.Panel_DataGrid)
        Me.Flp_Main.Controls.Add(Me.Panel_Settings)
        Me.Flp_Main.Controls.Add(Me.PictureBox1)
        Me.Flp_Main.Location = New System.Drawing.Point(0, 84)
        Me.Flp_Main.Name = "Flp_Main"
        Me.Flp_Main.Size = New System.Drawing.Size(1292, 715)
        Me.Flp_Main.TabIndex = 13081
        '
        'Flp_DrCrBalance
        '
        Me.Flp_DrCrBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_DrCrBalance.AutoSize = True
        Me.Flp_DrCrBalance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_DrCrBalance.BackColor = System.Drawing.Color.DimGray
        Me.Flp_DrCrBalance.Controls.Add(Me.Lbl_PanelHeading_DrCrBalance)
        Me.Flp_DrCrBalance.Controls.Add(Me.Panel_DrCrBalance)
        Me.Flp_DrCrBalance.Location = New System.Drawing.Point(3, 3)
        Me.Flp_DrCrBalance.Name = "Flp_DrCrBalance"
        Me.Flp_DrCrBalance.Size = New System.Drawing.Size(204, 119)
        Me.Flp_DrCrBalance.TabIndex = 13083
        Me.Flp_DrCrBalance.Visible = False
        '
        'Lbl_PanelHeading_DrCrBalance
        '
        Me.Lbl_PanelHeading_DrCrBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PanelHeading_DrCrBalance.ForeColor = System.Drawing.Color.White
        Me.Lbl_PanelHeading_DrCrBalance.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PanelHeading_DrCrBalance.Name = "Lbl_PanelHeading_DrCrBalance"
        Me.Lbl_PanelHeading_DrCrBalance.Size = New System.Drawing.Size(72, 116)
        Me.Lbl_PanelHeading_DrCrBalance.TabIndex = 13078
        Me.Lbl_PanelHeading_DrCrBalance.Text = "Dr Cr Balance"
        '
        'Panel_DrCrBalance
        '
        Me.Panel_DrCrBalance.BackColor = System.Drawing.Color.GreenYellow
        Me.Panel_DrCrBalance.Controls.Add(Me.Lbl_AccountBal_DrCrBalance)
        Me.Panel_DrCrBalance.Controls.Add(Me.Lbl_AccountCr_DrCrBalance)
        Me.Panel_DrCrBalance.Controls.Add(Me.Lbl_AccountDr_DrCrBalance)
        Me.Panel_DrCrBalance.Controls.Add(Me.Lbl_AccountName_DrCrBalance)
        Me.Panel_DrCrBalance.Location = New System.Drawing.Point(81, 3)
        Me.Panel_DrCrBalance.Name = "Panel_DrCrBalance"
        Me.Panel_DrCrBalance.Size = New System.Drawing.Size(120, 113)
        Me.Panel_DrCrBalance.TabIndex = 13079
        '
        'Lbl_AccountBal_DrCrBalance
        '
        Me.Lbl_AccountBal_DrCrBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_AccountBal_DrCrBalance.BackColor = System.Drawing.Color.GreenYellow
        Me.Lbl_AccountBal_DrCrBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AccountBal_DrCrBalance.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AccountBal_DrCrBalance.Location = New System.Drawing.Point(0, 56)
        Me.Lbl_AccountBal_DrCrBalance.Name = "Lbl_AccountBal_DrCrBalance"
        Me.Lbl_AccountBal_DrCrBalance.Size = New System.Drawing.Size(120, 27)
        Me.Lbl_AccountBal_DrCrBalance.TabIndex = 3
        Me.Lbl_AccountBal_DrCrBalance.Text = "999,999,999.99"
        Me.Lbl_AccountBal_DrCrBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_AccountCr_DrCrBalance
        '
        Me.Lbl_AccountCr_DrCrBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_AccountCr_DrCrBalance.BackColor = System.Drawing.Color.GreenYellow
        Me.Lbl_AccountCr_DrCrBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AccountCr_DrCrBalance.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AccountCr_DrCrBalance.Location = New System.Drawing.Point(0, 28)
        Me.Lbl_AccountCr_DrCrBalance.Name = "Lbl_AccountCr_DrCrBalance"
        Me.Lbl_AccountCr_DrCrBalance.Size = New System.Drawing.Size(120, 28)
        Me.Lbl_AccountCr_DrCrBalance.TabIndex = 2
        Me.Lbl_AccountCr_DrCrBalance.Text = "999,999,999.99"
        Me.Lbl_AccountCr_DrCrBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_AccountDr_DrCrBalance
        '
        Me.Lbl_AccountDr_DrCrBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_AccountDr_DrCrBalance.BackColor = System.Drawing.Color.GreenYellow
        Me.Lbl_AccountDr_DrCrBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AccountDr_DrCrBalance.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AccountDr_DrCrBalance.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_AccountDr_DrCrBalance.Name = "Lbl_AccountDr_DrCrBalance"
        Me.Lbl_AccountDr_DrCrBalance.Size = New System.Drawing.Size(120, 28)
        Me.Lbl_AccountDr_DrCrBalance.TabIndex = 1
        Me.Lbl_AccountDr_DrCrBalance.Text = "999,999,999.99"
        Me.Lbl_AccountDr_DrCrBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_AccountName_DrCrBalance
        '
        Me.Lbl_AccountName_DrCrBalance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_AccountName_DrCrBalance.BackColor = System.Drawing.Color.GreenYellow
        Me.Lbl_AccountName_DrCrBalance.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AccountName_DrCrBalance.Location = New System.Drawing.Point(0, 83)
        Me.Lbl_AccountName_DrCrBalance.Name = "Lbl_AccountName_DrCrBalance"
        Me.Lbl_AccountName_DrCrBalance.Size = New System.Drawing.Size(120, 30)
        Me.Lbl_AccountName_DrCrBalance.TabIndex = 0
        Me.Lbl_AccountName_DrCrBalance.Text = "Account name"
        Me.Lbl_AccountName_DrCrBalance.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Flp_Accounts
        '
        Me.Flp_Accounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_Accounts.AutoSize = True
        Me.Flp_Accounts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_Accounts.BackColor = System.Drawing.Color.DimGray
        Me.Flp_Accounts.Controls.Add(Me.Lbl_Panelheading)
        Me.Flp_Accounts.Controls.Add(Me.Panel_Account)
        Me.Flp_Accounts.Location = New System.Drawing.Point(213, 3)
        Me.Flp_Accounts.Name = "Flp_Accounts"
        Me.Flp_Accounts.Size = New System.Drawing.Size(204, 86)
        Me.Flp_Accounts.TabIndex = 13081
        Me.Flp_Accounts.Visible = False
        '
        'Lbl_Panelheading
        '
        Me.Lbl_Panelheading.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Panelheading.ForeColor = System.Drawing.Color.White
        Me.Lbl_Panelheading.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Panelheading.Name = "Lbl_Panelheading"
        Me.Lbl_Panelheading.Size = New System.Drawing.Size(72, 83)
        Me.Lbl_Panelheading.TabIndex = 13078
        Me.Lbl_Panelheading.Text = "Account Balances"
        '
        'Panel_Account
        '
        Me.Panel_Account.BackColor = System.Drawing.Color.GreenYellow
        Me.Panel_Account.Controls.Add(Me.Lbl_AccountValue)
        Me.Panel_Account.Controls.Add(Me.Lbl_AccountName)
        Me.Panel_Account.Location = New System.Drawing.Point(81, 3)
        Me.Panel_Account.Name = "Panel_Account"
        Me.Panel_Account.Size = New System.Drawing.Size(120, 80)
        Me.Panel_Account.TabIndex = 13079
        '
        'Lbl_AccountValue
        '
        Me.Lbl_AccountValue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_AccountValue.BackColor = System.Drawing.Color.GreenYellow
        Me.Lbl_AccountValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AccountValue.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AccountValue.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_AccountValue.Name = "Lbl_AccountValue"
        Me.Lbl_AccountValue.Size = New System.Drawing.Size(120, 40)
        Me.Lbl_AccountValue.TabIndex = 1
        Me.Lbl_AccountValue.Text = "999,999,999.99"
        Me.Lbl_AccountValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_AccountName
        '
        Me.Lbl_AccountName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_AccountName.BackColor = System.Drawing.Color.GreenYellow
        Me.Lbl_AccountName.ForeColor = System.Drawing.Color.Black
        Me.Lbl_AccountName.Location = New System.Drawing.Point(0, 40)
        Me.Lbl_AccountName.Name = "Lbl_AccountName"
        Me.Lbl_AccountName.Size = New System.Drawing.Size(120, 40)
        Me.Lbl_AccountName.TabIndex = 0
        Me.Lbl_AccountName.Text = "Account name"
        Me.Lbl_AccountName.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Flp_Menu
        '
        Me.Flp_Menu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_Menu.AutoSize = True
        Me.Flp_Menu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_Menu.BackColor = System.Drawing.Color.DimGray
        Me.Flp_Menu.Controls.Add(Me.Lbl_PanelHeading_MenuName)
        Me.Flp_Menu.Controls.Add(Me.Panel_Menu)
        Me.Flp_Menu.Location = New System.Drawing.Point(423, 3)
        Me.Flp_Menu.Name = "Flp_Menu"
        Me.Flp_Menu.Size = New System.Drawing.Size(204, 86)
        Me.Flp_Menu.TabIndex = 13084
        Me.Flp_Menu.Visible = False
        '
        'Lbl_PanelHeading_MenuName
        '
        Me.Lbl_PanelHeading_MenuName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PanelHeading_MenuName.ForeColor = System.Drawing.Color.White
        Me.Lbl_PanelHeading_MenuName.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PanelHeading_MenuName.Name = "Lbl_PanelHeading_MenuName"
        Me.Lbl_PanelHeading_MenuName.Size = New System.Drawing.Size(72, 83)
        Me.Lbl_PanelHeading_MenuName.TabIndex = 13078
        Me.Lbl_PanelHeading_MenuName.Text = "Menu Name"
        '
        'Panel_Menu
        '
        Me.Panel_Menu.BackColor = System.Drawing.Color.Yellow
        Me.Panel_Menu.Controls.Add(Me.Lbl_MenuItemName)
        Me.Panel_Menu.Controls.Add(Me.Lbl_MenuItemDetail)
        Me.Panel_Menu.Location = New System.Drawing.Point(81, 3)
        Me.Panel_Menu.Name = "Panel_Menu"
        Me.Panel_Menu.Size = New System.Drawing.Size(120, 80)
        Me.Panel_Menu.TabIndex = 13079
        '
        'Lbl_MenuItemName
        '
        Me.Lbl_MenuItemName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_MenuItemName.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_MenuItemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MenuItemName.ForeColor = System.Drawing.Color.Black
        Me.Lbl_MenuItemName.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_MenuItemName.Name = "Lbl_MenuItemName"
        Me.Lbl_MenuItemName.Size = New System.Drawing.Size(120, 40)
        Me.Lbl_MenuItemName.TabIndex = 1
        Me.Lbl_MenuItemName.Text = "Menu Item"
        '
        'Lbl_MenuItemDetail
        '
        Me.Lbl_MenuItemDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_MenuItemDetail.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_MenuItemDetail.ForeColor = System.Drawing.Color.Black
        Me.Lbl_MenuItemDetail.Location = New System.Drawing.Point(0, 40)
        Me.Lbl_MenuItemDetail.Name = "Lbl_MenuItemDetail"
        Me.Lbl_MenuItemDetail.Size = New System.Drawing.Size(120, 40)
        Me.Lbl_MenuItemDetail.TabIndex = 0
        Me.Lbl_MenuItemDetail.Text = "(Menu Item Detail)"
        Me.Lbl_MenuItemDetail.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Panel_DataGrid
        '
        Me.Panel_DataGrid.BackColor = System.Drawing.Color.DimGray
        Me.Panel_DataGrid.Controls.Add(Me.Lbl_DataGrid)
        Me.Panel_DataGrid.Controls.Add(Me.Grd_DataGrid)
        Me.Panel_DataGrid.Location = New System.Drawing.Point(633, 3)
        Me.Panel_DataGrid.Name = "Panel_DataGrid"
        Me.Panel_DataGrid.Size = New System.Drawing.Size(200, 86)
        Me.Panel_DataGrid.TabIndex = 13086
        Me.Panel_DataGrid.Visible = False
        '
        'Lbl_DataGrid
        '
        Me.Lbl_DataGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_DataGrid.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_DataGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DataGrid.ForeColor = System.Drawing.Color.Black
        Me.Lbl_DataGrid.Location = New System.Drawing.Point(2, 2)
        Me.Lbl_DataGrid.Name = "Lbl_DataGrid"
        Me.Lbl_DataGrid.Size = New System.Drawing.Size(195, 21)
        Me.Lbl_DataGrid.TabIndex = 3
        Me.Lbl_DataGrid.Text = "Menu Item"
        '
        'Grd_DataGrid
        '
        Me.Grd_DataGrid.AllowUserToAddRows = False
        Me.Grd_DataGrid.AllowUserToDeleteRows = False
        Me.Grd_DataGrid.AllowUserToResizeRows = False
        Me.Grd_DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_DataGrid.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_DataGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_DataGrid.GridColor = System.Drawing.Color.White
        Me.Grd_DataGrid.Location = New System.Drawing.Point(3, 26)
        Me.Grd_DataGrid.MultiSelect = False
        Me.Grd_DataGrid.Name = "Grd_DataGrid"
        Me.Grd_DataGrid.ReadOnly = True
        Me.Grd_DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_DataGrid.Size = New System.Drawing.Size(194, 56)
        Me.Grd_DataGrid.TabIndex = 2
        '
        'Panel_Settings
        '
        Me.Panel_Settings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Settings.Controls.Add(Me.Tlp_RevertSavePanel)
        Me.Panel_Settings.Controls.Add(Me.Tb_AddDeleteEditPanel)
        Me.Panel_Settings.Controls.Add(Me.Panel_Settings_AddEdit)
        Me.Panel_Settings.Controls.Add(Me.Tlp_OkCancel)
        Me.Panel_Settings.Controls.Add(Me.Grd_Details)
        Me.Panel_Settings.Location = New System.Drawing.Point(3, 128)
        Me.Panel_Settings.Name = "Panel_Settings"
        Me.Panel_Settings.Size = New System.Drawing.Size(983, 436)
        Me.Panel_Settings.TabIndex = 13082
        Me.Panel_Settings.Visible = False
        '
        'Tlp_RevertSavePanel
        '
        Me.Tlp_RevertSavePanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tlp_RevertSavePanel.AutoSize = True
        Me.Tlp_RevertSavePanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RevertSavePanel.ColumnCount = 2
        Me.Tlp_RevertSavePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.Tlp_RevertSavePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.Tlp_RevertSavePanel.Controls.Add(Me.Cmd_SavePanel, 0, 0)
        Me.Tlp_RevertSavePanel.Controls.Add(Me.Cmd_RevertPanel, 1, 0)
        Me.Tlp_RevertSavePanel.Location = New System.Drawing.Point(730, 388)
        Me.Tlp_RevertSavePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RevertSavePanel.Name = "Tlp_RevertSavePanel"
        Me.Tlp_RevertSavePanel.RowCount = 1
        Me.Tlp_RevertSavePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_RevertSavePanel.Size = New System.Drawing.Size(190, 37)
        Me.Tlp_RevertSavePanel.TabIndex = 13086
        '
        'Cmd_SavePanel
        '
        Me.Cmd_SavePanel.BackColor = System.Drawing.Color.DimGray
        Me.Cmd_SavePanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SavePanel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_SavePanel.ForeColor = System.Drawing.Color.White
        Me.Cmd_SavePanel.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_SavePanel.Name = "Cmd_SavePanel"
        Me.Cmd_SavePanel.Size = New System.Drawing.Size(89, 31)
        Me.Cmd_SavePanel.TabIndex = 0
        Me.Cmd_SavePanel.Text = "&Save"
        Me.Cmd_SavePanel.UseVisualStyleBackColor = False
        '
        'Cmd_RevertPanel
        '
        Me.Cmd_RevertPanel.BackColor = System.Drawing.Color.Orange
        Me.Cmd_RevertPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RevertPanel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RevertPanel.ForeColor = System.Drawing.Color.White
        Me.Cmd_RevertPanel.Location = New System.Drawing.Point(98, 3)
        Me.Cmd_RevertPanel.Name = "Cmd_RevertPanel"
        Me.Cmd_RevertPanel.Size = New System.Drawing.Size(89, 31)
        Me.Cmd_RevertPanel.TabIndex = 1
        Me.Cmd_RevertPanel.Text = "&Revert"
        Me.Cmd_RevertPanel.UseVisualStyleBackColor = False
        '
        'Tb_AddDeleteEditPanel
        '
        Me.Tb_AddDeleteEditPanel.AllowMerge = False
        Me.Tb_AddDeleteEditPanel.AutoSize = False
        Me.Tb_AddDeleteEditPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tb_AddDeleteEditPanel.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditPanel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_AddDeleteEditPanel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddPanel, Me.Tb_DeletePanel, Me.Tb_EditPanel, Me.ToolStripTextBox1, Me.ToolStripSeparator1, Me.Tb_HeaderBgColor, Me.Tb_HeaderFgColor})
        Me.Tb_AddDeleteEditPanel.Location = New System.Drawing.Point(0, 0)
        Me.Tb_AddDeleteEditPanel.Name = "Tb_AddDeleteEditPanel"
        Me.Tb_AddDeleteEditPanel.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_AddDeleteEditPanel.ShowItemToolTips = False
        Me.Tb_AddDeleteEditPanel.Size = New System.Drawing.Size(472, 39)
        Me.Tb_AddDeleteEditPanel.TabIndex = 13085
        Me.Tb_AddDeleteEditPanel.Text = "ToolStrip1"
        '
        'Tb_AddPanel
        '
        Me.Tb_AddPanel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AddPanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddPanel.ForeColor = System.Drawing.Color.White
        Me.Tb_AddPanel.Image = CType(resources.GetObject("Tb_AddPanel.Image"), System.Drawing.Image)
        Me.Tb_AddPanel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddPanel.Name = "Tb_AddPanel"
        Me.Tb_AddPanel.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_AddPanel.Size = New System.Drawing.Size(49, 32)
        Me.Tb_AddPanel.Text = "&Add"
        '
        'Tb_DeletePanel
        '
        Me.Tb_DeletePanel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_DeletePanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeletePanel.ForeColor = System.Drawing.Color.White
        Me.Tb_DeletePanel.Image = CType(resources.GetObject("Tb_DeletePanel.Image"), System.Drawing.Image)
        Me.Tb_DeletePanel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeletePanel.Name = "Tb_DeletePanel"
        Me.Tb_DeletePanel.Size = New System.Drawing.Size(57, 32)
        Me.Tb_DeletePanel.Text = "&Delete"
        '
        'Tb_EditPanel
        '
        Me.Tb_EditPanel.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_EditPanel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditPanel.ForeColor = System.Drawing.Color.White
        Me.Tb_EditPanel.Image = CType(resources.GetObject("Tb_EditPanel.Image"), System.Drawing.Image)
        Me.Tb_EditPanel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditPanel.Name = "Tb_EditPanel"
        Me.Tb_EditPanel.Size = New System.Drawing.Size(39, 32)
        Me.Tb_EditPanel.Text = "&Edit"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'Tb_HeaderBgColor
        '
        Me.Tb_HeaderBgColor.BackColor = System.Drawing.Color.Yellow
        Me.Tb_HeaderBgColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_HeaderBgColor.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_HeaderBgColor.Image = CType(resources.GetObject("Tb_HeaderBgColor.Image"), System.Drawing.Image)
        Me.Tb_HeaderBgColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_HeaderBgColor.Name = "Tb_HeaderBgColor"
        Me.Tb_HeaderBgColor.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_HeaderBgColor.Size = New System.Drawing.Size(133, 32)
        Me.Tb_HeaderBgColor.Text = "Header BG Color"
        '
        'Tb_HeaderFgColor
        '
        Me.Tb_HeaderFgColor.BackColor = System.Drawing.Color.Yellow
        Me.Tb_HeaderFgColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_HeaderFgColor.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_HeaderFgColor.Image = CType(resources.GetObject("Tb_HeaderFgColor.Image"), System.Drawing.Image)
        Me.Tb_HeaderFgColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_HeaderFgColor.Name = "Tb_HeaderFgColor"
        Me.Tb_HeaderFgColor.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_HeaderFgColor.Size = New System.Drawing.Size(131, 32)
        Me.Tb_HeaderFgColor.Text = "Header FG Color"
        '
        'Panel_Settings_AddEdit
        '
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmb_Active)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Lbl_Active)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Label10)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmd_PanelBGcolor)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmd_PanelFGcolor)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Tlp_Settings_Items_AddEdit)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmb_Panel)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Txt_RefreshTime)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Label8)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Txt_TileWidth)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Txt_TileHeight)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Label1)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmb_PanelType)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Label6)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmb_Period)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Label2)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Label7)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmd_TileBGcolor)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Cmd_TileFGcolor)
        Me.Panel_Settings_AddEdit.Controls.Add(Me.Label3)
        Me.Panel_Settings_AddEdit.Location = New System.Drawing.Point(13, 43)
        Me.Panel_Settings_AddEdit.Name = "Panel_Settings_AddEdit"
        Me.Panel_Settings_AddEdit.Size = New System.Drawing.Size(963, 325)
        Me.Panel_Settings_AddEdit.TabIndex = 13084
        Me.Panel_Settings_AddEdit.Visible = False
        '
        'Cmb_Active
        '
        Me.Cmb_Active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Active.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Active.FormattingEnabled = True
        Me.Cmb_Active.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmb_Active.Location = New System.Drawing.Point(159, 232)
        Me.Cmb_Active.Name = "Cmb_Active"
        Me.Cmb_Active.Size = New System.Drawing.Size(145, 29)
        Me.Cmb_Active.TabIndex = 10
        '
        'Lbl_Active
        '
        Me.Lbl_Active.AutoSize = True
        Me.Lbl_Active.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Active.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Active.Location = New System.Drawing.Point(7, 238)
        Me.Lbl_Active.Name = "Lbl_Active"
        Me.Lbl_Active.Size = New System.Drawing.Size(42, 17)
        Me.Lbl_Active.TabIndex = 13096
        Me.Lbl_Active.Text = "Active"
        Me.Lbl_Active.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(7, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 17)
        Me.Label10.TabIndex = 13094
        Me.Label10.Text = "Panel Color"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_PanelBGcolor
        '
        Me.Cmd_PanelBGcolor.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_PanelBGcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PanelBGcolor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PanelBGcolor.ForeColor = System.Drawing.Color.White
        Me.Cmd_PanelBGcolor.Location = New System.Drawing.Point(159, 100)
        Me.Cmd_PanelBGcolor.Name = "Cmd_PanelBGcolor"
        Me.Cmd_PanelBGcolor.Size = New System.Drawing.Size(145, 31)
        Me.Cmd_PanelBGcolor.TabIndex = 3
        Me.Cmd_PanelBGcolor.Text = "Background ..."
        Me.Cmd_PanelBGcolor.UseVisualStyleBackColor = False
        '
        'Cmd_PanelFGcolor
        '
        Me.Cmd_PanelFGcolor.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_PanelFGcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PanelFGcolor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PanelFGcolor.ForeColor = System.Drawing.Color.White
        Me.Cmd_PanelFGcolor.Location = New System.Drawing.Point(314, 100)
        Me.Cmd_PanelFGcolor.Name = "Cmd_PanelFGcolor"
        Me.Cmd_PanelFGcolor.Size = New System.Drawing.Size(145, 31)
        Me.Cmd_PanelFGcolor.TabIndex = 4
        Me.Cmd_PanelFGcolor.Text = "Foreground ..."
        Me.Cmd_PanelFGcolor.UseVisualStyleBackColor = False
        '
        'Tlp_Settings_Items_AddEdit
        '
        Me.Tlp_Settings_Items_AddEdit.AutoSize = True
        Me.Tlp_Settings_Items_AddEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Settings_Items_AddEdit.BackColor = System.Drawing.Color.Transparent
        Me.Tlp_Settings_Items_AddEdit.ColumnCount = 3
        Me.Tlp_Settings_Items_AddEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 119.0!))
        Me.Tlp_Settings_Items_AddEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 298.0!))
        Me.Tlp_Settings_Items_AddEdit.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.Cmb_Location, 1, 0)
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.Label9, 0, 0)
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.Label5, 0, 1)
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.SlcMultiCombo_Item, 1, 1)
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.Grd_ItemSelected, 1, 2)
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.Label4, 0, 2)
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.Cmd_AddItemSelected, 2, 1)
        Me.Tlp_Settings_Items_AddEdit.Controls.Add(Me.Cmd_RemoveItemSelected, 2, 2)
        Me.Tlp_Settings_Items_AddEdit.Location = New System.Drawing.Point(465, 41)
        Me.Tlp_Settings_Items_AddEdit.Name = "Tlp_Settings_Items_AddEdit"
        Me.Tlp_Settings_Items_AddEdit.RowCount = 3
        Me.Tlp_Settings_Items_AddEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Settings_Items_AddEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Settings_Items_AddEdit.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.Tlp_Settings_Items_AddEdit.Size = New System.Drawing.Size(449, 240)
        Me.Tlp_Settings_Items_AddEdit.TabIndex = 24
        Me.Tlp_Settings_Items_AddEdit.Visible = False
        '
        'Cmb_Location
        '
        Me.Cmb_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Location.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Location.FormattingEnabled = True
        Me.Cmb_Location.Items.AddRange(New Object() {"Now", "Yesterday", "This Week", "Last Week", "This Month", "Last Month", "This Calender Year", "Last Calender year", "Fiscal Year"})
        Me.Cmb_Location.Location = New System.Drawing.Point(122, 3)
        Me.Cmb_Location.Name = "Cmb_Location"
        Me.Cmb_Location.Size = New System.Drawing.Size(292, 23)
        Me.Cmb_Location.TabIndex = 13089
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(31, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 17)
        Me.Label9.TabIndex = 13089
        Me.Label9.Text = "Location"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label5.Location = New System.Drawing.Point(7, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 17)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Select && Press +"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(122, 33)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(274, 20)
        Me.SlcMultiCombo_Item.TabIndex = 0
        '
        'Grd_ItemSelected
        '
        Me.Grd_ItemSelected.AllowUserToAddRows = False
        Me.Grd_ItemSelected.AllowUserToDeleteRows = False
        Me.Grd_ItemSelected.AllowUserToResizeRows = False
        Me.Grd_ItemSelected.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemSelected.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemSelected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemSelected.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemSelected.GridColor = System.Drawing.Color.White
        Me.Grd_ItemSelected.Location = New System.Drawing.Point(122, 63)
        Me.Grd_ItemSelected.MultiSelect = False
        Me.Grd_ItemSelected.Name = "Grd_ItemSelected"
        Me.Grd_ItemSelected.ReadOnly = True
        Me.Grd_ItemSelected.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_ItemSelected.Size = New System.Drawing.Size(292, 174)
        Me.Grd_ItemSelected.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label4.Location = New System.Drawing.Point(3, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 34)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Balances to Show (press - to delete)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_AddItemSelected
        '
        Me.Cmd_AddItemSelected.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Cmd_AddItemSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_AddItemSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_AddItemSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_AddItemSelected.Location = New System.Drawing.Point(417, 30)
        Me.Cmd_AddItemSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_AddItemSelected.Name = "Cmd_AddItemSelected"
        Me.Cmd_AddItemSelected.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_AddItemSelected.TabIndex = 243
        Me.Cmd_AddItemSelected.Text = "+"
        Me.Cmd_AddItemSelected.UseVisualStyleBackColor = False
        '
        'Cmd_RemoveItemSelected
        '
        Me.Cmd_RemoveItemSelected.BackColor = System.Drawing.Color.Coral
        Me.Cmd_RemoveItemSelected.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cmd_RemoveItemSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RemoveItemSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_RemoveItemSelected.ForeColor = System.Drawing.Color.White
        Me.Cmd_RemoveItemSelected.Location = New System.Drawing.Point(417, 60)
        Me.Cmd_RemoveItemSelected.Margin = New System.Windows.Forms.Padding(0)
        Me.Cmd_RemoveItemSelected.Name = "Cmd_RemoveItemSelected"
        Me.Cmd_RemoveItemSelected.Size = New System.Drawing.Size(25, 25)
        Me.Cmd_RemoveItemSelected.TabIndex = 244
        Me.Cmd_RemoveItemSelected.Text = "-"
        Me.Cmd_RemoveItemSelected.UseVisualStyleBackColor = False
        '
        'Cmb_Panel
        '
        Me.Cmb_Panel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Panel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Panel.FormattingEnabled = True
        Me.Cmb_Panel.Items.AddRange(New Object() {"Now", "Yesterday", "This Week", "Last Week", "This Month", "Last Month", "This Calender Year", "Last Calender year", "Fiscal Year"})
        Me.Cmb_Panel.Location = New System.Drawing.Point(159, 35)
        Me.Cmb_Panel.Name = "Cmb_Panel"
        Me.Cmb_Panel.Size = New System.Drawing.Size(300, 29)
        Me.Cmb_Panel.TabIndex = 1
        '
        'Txt_RefreshTime
        '
        Me.Txt_RefreshTime.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RefreshTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_RefreshTime.Location = New System.Drawing.Point(159, 201)
        Me.Txt_RefreshTime.Name = "Txt_RefreshTime"
        Me.Txt_RefreshTime.Size = New System.Drawing.Size(145, 25)
        Me.Txt_RefreshTime.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(7, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 17)
        Me.Label8.TabIndex = 13088
        Me.Label8.Text = "Refresh Time (Minutes)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_TileWidth
        '
        Me.Txt_TileWidth.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TileWidth.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TileWidth.Location = New System.Drawing.Point(314, 170)
        Me.Txt_TileWidth.Name = "Txt_TileWidth"
        Me.Txt_TileWidth.Size = New System.Drawing.Size(145, 25)
        Me.Txt_TileWidth.TabIndex = 8
        '
        'Txt_TileHeight
        '
        Me.Txt_TileHeight.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TileHeight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_TileHeight.Location = New System.Drawing.Point(159, 170)
        Me.Txt_TileHeight.Name = "Txt_TileHeight"
        Me.Txt_TileHeight.Size = New System.Drawing.Size(145, 25)
        Me.Txt_TileHeight.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(7, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 17)
        Me.Label1.TabIndex = 13085
        Me.Label1.Text = "Height / Width"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_PanelType
        '
        Me.Cmb_PanelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_PanelType.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_PanelType.FormattingEnabled = True
        Me.Cmb_PanelType.Items.AddRange(New Object() {"Now", "Yesterday", "This Week", "Last Week", "This Month", "Last Month", "This Calender Year", "Last Calender year", "Fiscal Year"})
        Me.Cmb_PanelType.Location = New System.Drawing.Point(159, 3)
        Me.Cmb_PanelType.Name = "Cmb_PanelType"
        Me.Cmb_PanelType.Size = New System.Drawing.Size(300, 29)
        Me.Cmb_PanelType.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(7, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 13083
        Me.Label6.Text = "Panel Type"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Period
        '
        Me.Cmb_Period.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Period.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Period.FormattingEnabled = True
        Me.Cmb_Period.Items.AddRange(New Object() {"Now", "Yesterday", "This Week", "Last Week", "This Month", "Last Month", "This Calender Year", "Last Calender year", "Fiscal Year"})
        Me.Cmb_Period.Location = New System.Drawing.Point(159, 67)
        Me.Cmb_Period.Name = "Cmb_Period"
        Me.Cmb_Period.Size = New System.Drawing.Size(300, 29)
        Me.Cmb_Period.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(7, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Tile Color"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(7, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 17)
        Me.Label7.TabIndex = 13081
        Me.Label7.Text = "Date Range"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmd_TileBGcolor
        '
        Me.Cmd_TileBGcolor.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_TileBGcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_TileBGcolor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_TileBGcolor.ForeColor = System.Drawing.Color.White
        Me.Cmd_TileBGcolor.Location = New System.Drawing.Point(159, 134)
        Me.Cmd_TileBGcolor.Name = "Cmd_TileBGcolor"
        Me.Cmd_TileBGcolor.Size = New System.Drawing.Size(145, 31)
        Me.Cmd_TileBGcolor.TabIndex = 5
        Me.Cmd_TileBGcolor.Text = "Background ..."
        Me.Cmd_TileBGcolor.UseVisualStyleBackColor = False
        '
        'Cmd_TileFGcolor
        '
        Me.Cmd_TileFGcolor.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_TileFGcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_TileFGcolor.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_TileFGcolor.ForeColor = System.Drawing.Color.White
        Me.Cmd_TileFGcolor.Location = New System.Drawing.Point(314, 134)
        Me.Cmd_TileFGcolor.Name = "Cmd_TileFGcolor"
        Me.Cmd_TileFGcolor.Size = New System.Drawing.Size(145, 31)
        Me.Cmd_TileFGcolor.TabIndex = 6
        Me.Cmd_TileFGcolor.Text = "Foreground ..."
        Me.Cmd_TileFGcolor.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label3.Location = New System.Drawing.Point(7, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 17)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Panel Heading"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_OkCancel
        '
        Me.Tlp_OkCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tlp_OkCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OkCancel.ColumnCount = 1
        Me.Tlp_OkCancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_OkCancel.Controls.Add(Me.Cmd_CloseSettings, 0, 0)
        Me.Tlp_OkCancel.Location = New System.Drawing.Point(850, 2)
        Me.Tlp_OkCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OkCancel.Name = "Tlp_OkCancel"
        Me.Tlp_OkCancel.RowCount = 1
        Me.Tlp_OkCancel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_OkCancel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.Tlp_OkCancel.Size = New System.Drawing.Size(126, 37)
        Me.Tlp_OkCancel.TabIndex = 7
        '
        'Cmd_CloseSettings
        '
        Me.Cmd_CloseSettings.BackColor = System.Drawing.Color.Orange
        Me.Cmd_CloseSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_CloseSettings.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_CloseSettings.ForeColor = System.Drawing.Color.White
        Me.Cmd_CloseSettings.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_CloseSettings.Name = "Cmd_CloseSettings"
        Me.Cmd_CloseSettings.Size = New System.Drawing.Size(120, 31)
        Me.Cmd_CloseSettings.TabIndex = 1
        Me.Cmd_CloseSettings.Text = "Close Settings"
        Me.Cmd_CloseSettings.UseVisualStyleBackColor = False
        '
        'Grd_Details
        '
        Me.Grd_Details.AllowUserToAddRows = False
        Me.Grd_Details.AllowUserToDeleteRows = False
        Me.Grd_Details.AllowUserToResizeRows = False
        Me.Grd_Details.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Details.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Details.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Details.GridColor = System.Drawing.Color.White
        Me.Grd_Details.Location = New System.Drawing.Point(3, 50)
        Me.Grd_Details.MultiSelect = False
        Me.Grd_Details.Name = "Grd_Details"
        Me.Grd_Details.ReadOnly = True
        Me.Grd_Details.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Details.Size = New System.Drawing.Size(974, 335)
        Me.Grd_Details.TabIndex = 13083
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(992, 128)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 18)
        Me.PictureBox1.TabIndex = 13085
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Tb_Settings
        '
        Me.Tb_Settings.BackColor = System.Drawing.Color.Yellow
        Me.Tb_Settings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Settings.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_Settings.Image = CType(resources.GetObject("Tb_Settings.Image"), System.Drawing.Image)
        Me.Tb_Settings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Settings.Name = "Tb_Settings"
        Me.Tb_Settings.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_Settings.Size = New System.Drawing.Size(74, 32)
        Me.Tb_Settings.Text = "Settings"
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
        'tb_close
        '
        Me.tb_close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_close.BackColor = System.Drawing.Color.Coral
        Me.tb_close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_close.ForeColor = System.Drawing.Color.White
        Me.tb_close.Image = CType(resources.GetObject("tb_close.Image"), System.Drawing.Image)
        Me.tb_close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_close.Name = "tb_close"
        Me.tb_close.Size = New System.Drawing.Size(49, 32)
        Me.tb_close.Text = "&Close"
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.LimeGreen
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Settings, Me.ToolStripTxt_Itembarcode, Me.tb_close})
        Me.Tb_Main.Location = New System.Drawing.Point(1158, -3)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2, 2, 2, 0)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(131, 37)
        Me.Tb_Main.TabIndex = 13071
        Me.Tb_Main.Text = "ToolStrip1"
        '
        'Tmr_CheckForREfresh
        '
        Me.Tmr_CheckForREfresh.Interval = 60000
        '
        'Lst_Periods
        '
        Me.Lst_Periods.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lst_Periods.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lst_Periods.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lst_Periods.FormattingEnabled = True
        Me.Lst_Periods.Items.AddRange(New Object() {"Now", "Yesterday", "This Week", "Last Week", "This Month", "Last Month", "This Calender Year", "Last Calender year", "Fiscal Year"})
        Me.Lst_Periods.Location = New System.Drawing.Point(980, 40)
        Me.Lst_Periods.Name = "Lst_Periods"
        Me.Lst_Periods.Size = New System.Drawing.Size(300, 29)
        Me.Lst_Periods.TabIndex = 13082
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(859, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 20)
        Me.Label11.TabIndex = 13083
        Me.Label11.Text = "Display data  for"
        '
        'Frm_DashBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1292, 800)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Lst_Periods)
        Me.Controls.Add(Me.Flp_Main)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.Controls.Add(Me.Lbl_FiscalYear)
        Me.Controls.Add(Me.Lbl_Company)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_DashBoard"
        Me.Text = "Frm_DashBoard"
        Me.Flp_Main.ResumeLayout(False)
        Me.Flp_Main.PerformLayout()
        Me.Flp_DrCrBalance.ResumeLayout(False)
        Me.Panel_DrCrBalance.ResumeLayout(False)
        Me.Flp_Accounts.ResumeLayout(False)
        Me.Panel_Account.ResumeLayout(False)
        Me.Flp_Menu.ResumeLayout(False)
        Me.Panel_Menu.ResumeLayout(False)
        Me.Panel_DataGrid.ResumeLayout(False)
        CType(Me.Grd_DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Settings.ResumeLayout(False)
        Me.Panel_Settings.PerformLayout()
        Me.Tlp_RevertSavePanel.ResumeLayout(False)
        Me.Tb_AddDeleteEditPanel.ResumeLayout(False)
        Me.Tb_AddDeleteEditPanel.PerformLayout()
        Me.Panel_Settings_AddEdit.ResumeLayout(False)
        Me.Panel_Settings_AddEdit.PerformLayout()
        Me.Tlp_Settings_Items_AddEdit.ResumeLayout(False)
        Me.Tlp_Settings_Items_AddEdit.PerformLayout()
        CType(Me.Grd_ItemSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_OkCancel.ResumeLayout(False)
        CType(Me.Grd_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
