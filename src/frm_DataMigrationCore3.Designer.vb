Partial Class frm_DataMigrationCore3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DataMigrationCore3))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Cmd_ShowMenu = New System.Windows.Forms.Button()
        Me.Lbl_FormCaption = New System.Windows.Forms.Label()
        Me.Tb_Main = New System.Windows.Forms.ToolStrip()
        Me.ToolStripTxt_Itembarcode = New System.Windows.Forms.ToolStripTextBox()
        Me.tb_Close = New System.Windows.Forms.ToolStripButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Company = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Cmb_FiscalYear = New System.Windows.Forms.ComboBox()
        Me.Tab_Main = New System.Windows.Forms.TabControl()
        Me.Tab_Items = New System.Windows.Forms.TabPage()
        Me.Cmd_Items = New System.Windows.Forms.Button()
        Me.Grd_VType_Items = New System.Windows.Forms.DataGridView()
        Me.Grd_ItemsManifestColumns = New System.Windows.Forms.DataGridView()
        Me.Tab_Trans = New System.Windows.Forms.TabPage()
        Me.Cmd_Trans = New System.Windows.Forms.Button()
        Me.Grd_VType_Trans = New System.Windows.Forms.DataGridView()
        Me.Grd_TransManifestColumns = New System.Windows.Forms.DataGridView()
        Me.Tab_Cust = New System.Windows.Forms.TabPage()
        Me.Cmd_Cust = New System.Windows.Forms.Button()
        Me.Grd_VType_Cust = New System.Windows.Forms.DataGridView()
        Me.Grd_CustManifestColumns = New System.Windows.Forms.DataGridView()
        Me.Tb_Main.SuspendLayout()
        Me.Tab_Main.SuspendLayout()
        Me.Tab_Items.SuspendLayout()
        CType(Me.Grd_VType_Items, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_ItemsManifestColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Trans.SuspendLayout()
        CType(Me.Grd_VType_Trans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_TransManifestColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Cust.SuspendLayout()
        CType(Me.Grd_VType_Cust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grd_CustManifestColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cmd_ShowMenu
        '
        Me.Cmd_ShowMenu.BackColor = System.Drawing.Color.Gold
        Me.Cmd_ShowMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowMenu.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowMenu.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ShowMenu.Location = New System.Drawing.Point(0, 2)
        Me.Cmd_ShowMenu.Name = "Cmd_ShowMenu"
        Me.Cmd_ShowMenu.Size = New System.Drawing.Size(102, 30)
        Me.Cmd_ShowMenu.TabIndex = 13081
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
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1285, 34)
        Me.Lbl_FormCaption.TabIndex = 13080
        Me.Lbl_FormCaption.Text = "SalesTaxInvoice"
        Me.Lbl_FormCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Main
        '
        Me.Tb_Main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTxt_Itembarcode, Me.tb_Close})
        Me.Tb_Main.Location = New System.Drawing.Point(1175, 0)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(110, 37)
        Me.Tb_Main.TabIndex = 13082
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(423, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 13086
        Me.Label6.Text = "Company"
        '
        'Cmb_Company
        '
        Me.Cmb_Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Company.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Company.FormattingEnabled = True
        Me.Cmb_Company.Location = New System.Drawing.Point(509, 42)
        Me.Cmb_Company.Name = "Cmb_Company"
        Me.Cmb_Company.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_Company.TabIndex = 13084
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(9, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 13085
        Me.Label4.Text = "Fiscal Year"
        '
        'Cmb_FiscalYear
        '
        Me.Cmb_FiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_FiscalYear.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_FiscalYear.FormattingEnabled = True
        Me.Cmb_FiscalYear.Location = New System.Drawing.Point(94, 42)
        Me.Cmb_FiscalYear.Name = "Cmb_FiscalYear"
        Me.Cmb_FiscalYear.Size = New System.Drawing.Size(322, 28)
        Me.Cmb_FiscalYear.TabIndex = 13083
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Items)
        Me.Tab_Main.Controls.Add(Me.Tab_Cust)
        Me.Tab_Main.Controls.Add(Me.Tab_Trans)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(48, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 137)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1280, 408)
        Me.Tab_Main.TabIndex = 13087
        '
        'Tab_Items
        '
        Me.Tab_Items.BackColor = System.Drawing.Color.White
        Me.Tab_Items.Controls.Add(Me.Cmd_Items)
        Me.Tab_Items.Controls.Add(Me.Grd_VType_Items)
        Me.Tab_Items.Controls.Add(Me.Grd_ItemsManifestColumns)
        Me.Tab_Items.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Items.Name = "Tab_Items"
        Me.Tab_Items.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Items.Size = New System.Drawing.Size(1272, 370)
        Me.Tab_Items.TabIndex = 0
        Me.Tab_Items.Text = "Items"
        Me.Tab_Items.UseVisualStyleBackColor = True
        '
        'Cmd_Items
        '
        Me.Cmd_Items.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Items.AutoSize = True
        Me.Cmd_Items.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Items.BackColor = System.Drawing.Color.Indigo
        Me.Cmd_Items.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Items.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Items.ForeColor = System.Drawing.Color.White
        Me.Cmd_Items.Location = New System.Drawing.Point(6, 329)
        Me.Cmd_Items.Name = "Cmd_Items"
        Me.Cmd_Items.Size = New System.Drawing.Size(96, 31)
        Me.Cmd_Items.TabIndex = 13082
        Me.Cmd_Items.Text = "Import Data"
        Me.Cmd_Items.UseVisualStyleBackColor = False
        '
        'Grd_VType_Items
        '
        Me.Grd_VType_Items.AllowUserToAddRows = False
        Me.Grd_VType_Items.AllowUserToDeleteRows = False
        Me.Grd_VType_Items.AllowUserToResizeColumns = False
        Me.Grd_VType_Items.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Grd_VType_Items.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_VType_Items.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_VType_Items.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Grd_VType_Items.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_VType_Items.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_VType_Items.GridColor = System.Drawing.Color.White
        Me.Grd_VType_Items.Location = New System.Drawing.Point(4, 3)
        Me.Grd_VType_Items.MultiSelect = False
        Me.Grd_VType_Items.Name = "Grd_VType_Items"
        Me.Grd_VType_Items.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_VType_Items.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_VType_Items.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Grd_VType_Items.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_VType_Items.ShowCellErrors = False
        Me.Grd_VType_Items.ShowEditingIcon = False
        Me.Grd_VType_Items.ShowRowErrors = False
        Me.Grd_VType_Items.Size = New System.Drawing.Size(761, 317)
        Me.Grd_VType_Items.TabIndex = 6
        '
        'Grd_ItemsManifestColumns
        '
        Me.Grd_ItemsManifestColumns.AllowUserToAddRows = False
        Me.Grd_ItemsManifestColumns.AllowUserToDeleteRows = False
        Me.Grd_ItemsManifestColumns.AllowUserToResizeColumns = False
        Me.Grd_ItemsManifestColumns.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemsManifestColumns.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemsManifestColumns.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_ItemsManifestColumns.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.Grd_ItemsManifestColumns.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemsManifestColumns.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_ItemsManifestColumns.GridColor = System.Drawing.Color.White
        Me.Grd_ItemsManifestColumns.Location = New System.Drawing.Point(771, 3)
        Me.Grd_ItemsManifestColumns.MultiSelect = False
        Me.Grd_ItemsManifestColumns.Name = "Grd_ItemsManifestColumns"
        Me.Grd_ItemsManifestColumns.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_ItemsManifestColumns.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_ItemsManifestColumns.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.Grd_ItemsManifestColumns.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemsManifestColumns.ShowCellErrors = False
        Me.Grd_ItemsManifestColumns.ShowEditingIcon = False
        Me.Grd_ItemsManifestColumns.ShowRowErrors = False
        Me.Grd_ItemsManifestColumns.Size = New System.Drawing.Size(498, 364)
        Me.Grd_ItemsManifestColumns.TabIndex = 5
        '
        'Tab_Trans
        '
        Me.Tab_Trans.BackColor = System.Drawing.Color.White
        Me.Tab_Trans.Controls.Add(Me.Cmd_Trans)
        Me.Tab_Trans.Controls.Add(Me.Grd_VType_Trans)
        Me.Tab_Trans.Controls.Add(Me.Grd_TransManifestColumns)
        Me.Tab_Trans.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Trans.Name = "Tab_Trans"
        Me.Tab_Trans.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Trans.Size = New System.Drawing.Size(1272, 370)
        Me.Tab_Trans.TabIndex = 6
        Me.Tab_Trans.Text = "Trans"
        Me.Tab_Trans.UseVisualStyleBackColor = True
        '
        'Cmd_Trans
        '
        Me.Cmd_Trans.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Trans.AutoSize = True
        Me.Cmd_Trans.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Trans.BackColor = System.Drawing.Color.Indigo
        Me.Cmd_Trans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Trans.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Trans.ForeColor = System.Drawing.Color.White
        Me.Cmd_Trans.Location = New System.Drawing.Point(6, 329)
        Me.Cmd_Trans.Name = "Cmd_Trans"
        Me.Cmd_Trans.Size = New System.Drawing.Size(96, 31)
        Me.Cmd_Trans.TabIndex = 13085
        Me.Cmd_Trans.Text = "Import Data"
        Me.Cmd_Trans.UseVisualStyleBackColor = False
        '
        'Grd_VType_Trans
        '
        Me.Grd_VType_Trans.AllowUserToAddRows = False
        Me.Grd_VType_Trans.AllowUserToDeleteRows = False
        Me.Grd_VType_Trans.AllowUserToResizeColumns = False
        Me.Grd_VType_Trans.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Grd_VType_Trans.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_VType_Trans.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_VType_Trans.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.Grd_VType_Trans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_VType_Trans.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_VType_Trans.GridColor = System.Drawing.Color.White
        Me.Grd_VType_Trans.Location = New System.Drawing.Point(4, 3)
        Me.Grd_VType_Trans.MultiSelect = False
        Me.Grd_VType_Trans.Name = "Grd_VType_Trans"
        Me.Grd_VType_Trans.ReadOnly = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_VType_Trans.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_VType_Trans.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.Grd_VType_Trans.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_VType_Trans.ShowCellErrors = False
        Me.Grd_VType_Trans.ShowEditingIcon = False
        Me.Grd_VType_Trans.ShowRowErrors = False
        Me.Grd_VType_Trans.Size = New System.Drawing.Size(761, 317)
        Me.Grd_VType_Trans.TabIndex = 13084
        '
        'Grd_TransManifestColumns
        '
        Me.Grd_TransManifestColumns.AllowUserToAddRows = False
        Me.Grd_TransManifestColumns.AllowUserToDeleteRows = False
        Me.Grd_TransManifestColumns.AllowUserToResizeColumns = False
        Me.Grd_TransManifestColumns.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_TransManifestColumns.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_TransManifestColumns.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_TransManifestColumns.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.Grd_TransManifestColumns.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_TransManifestColumns.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_TransManifestColumns.GridColor = System.Drawing.Color.White
        Me.Grd_TransManifestColumns.Location = New System.Drawing.Point(771, 3)
        Me.Grd_TransManifestColumns.MultiSelect = False
        Me.Grd_TransManifestColumns.Name = "Grd_TransManifestColumns"
        Me.Grd_TransManifestColumns.ReadOnly = True
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_TransManifestColumns.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_TransManifestColumns.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.Grd_TransManifestColumns.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_TransManifestColumns.ShowCellErrors = False
        Me.Grd_TransManifestColumns.ShowEditingIcon = False
        Me.Grd_TransManifestColumns.ShowRowErrors = False
        Me.Grd_TransManifestColumns.Size = New System.Drawing.Size(498, 364)
        Me.Grd_TransManifestColumns.TabIndex = 13083
        '
        'Tab_Cust
        '
        Me.Tab_Cust.Controls.Add(Me.Cmd_Cust)
        Me.Tab_Cust.Controls.Add(Me.Grd_VType_Cust)
        Me.Tab_Cust.Controls.Add(Me.Grd_CustManifestColumns)
        Me.Tab_Cust.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Cust.Name = "Tab_Cust"
        Me.Tab_Cust.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Cust.Size = New System.Drawing.Size(1272, 370)
        Me.Tab_Cust.TabIndex = 7
        Me.Tab_Cust.Text = "Cust"
        Me.Tab_Cust.UseVisualStyleBackColor = True
        '
        'Cmd_Cust
        '
        Me.Cmd_Cust.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Cust.AutoSize = True
        Me.Cmd_Cust.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Cust.BackColor = System.Drawing.Color.Indigo
        Me.Cmd_Cust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Cust.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_Cust.ForeColor = System.Drawing.Color.White
        Me.Cmd_Cust.Location = New System.Drawing.Point(6, 329)
        Me.Cmd_Cust.Name = "Cmd_Cust"
        Me.Cmd_Cust.Size = New System.Drawing.Size(96, 31)
        Me.Cmd_Cust.TabIndex = 13085
        Me.Cmd_Cust.Text = "Import Data"
        Me.Cmd_Cust.UseVisualStyleBackColor = False
        '
        'Grd_VType_Cust
        '
        Me.Grd_VType_Cust.AllowUserToAddRows = False
        Me.Grd_VType_Cust.AllowUserToDeleteRows = False
        Me.Grd_VType_Cust.AllowUserToResizeColumns = False
        Me.Grd_VType_Cust.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Grd_VType_Cust.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_VType_Cust.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_VType_Cust.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.Grd_VType_Cust.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_VType_Cust.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_VType_Cust.GridColor = System.Drawing.Color.White
        Me.Grd_VType_Cust.Location = New System.Drawing.Point(4, 3)
        Me.Grd_VType_Cust.MultiSelect = False
        Me.Grd_VType_Cust.Name = "Grd_VType_Cust"
        Me.Grd_VType_Cust.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_VType_Cust.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_VType_Cust.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_VType_Cust.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_VType_Cust.ShowCellErrors = False
        Me.Grd_VType_Cust.ShowEditingIcon = False
        Me.Grd_VType_Cust.ShowRowErrors = False
        Me.Grd_VType_Cust.Size = New System.Drawing.Size(761, 317)
        Me.Grd_VType_Cust.TabIndex = 13084
        '
        'Grd_CustManifestColumns
        '
        Me.Grd_CustManifestColumns.AllowUserToAddRows = False
        Me.Grd_CustManifestColumns.AllowUserToDeleteRows = False
        Me.Grd_CustManifestColumns.AllowUserToResizeColumns = False
        Me.Grd_CustManifestColumns.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_CustManifestColumns.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_CustManifestColumns.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_CustManifestColumns.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_CustManifestColumns.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_CustManifestColumns.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_CustManifestColumns.GridColor = System.Drawing.Color.White
        Me.Grd_CustManifestColumns.Location = New System.Drawing.Point(771, 3)
        Me.Grd_CustManifestColumns.MultiSelect = False
        Me.Grd_CustManifestColumns.Name = "Grd_CustManifestColumns"
        Me.Grd_CustManifestColumns.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_CustManifestColumns.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_CustManifestColumns.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_CustManifestColumns.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_CustManifestColumns.ShowCellErrors = False
        Me.Grd_CustManifestColumns.ShowEditingIcon = False
        Me.Grd_CustManifestColumns.ShowRowErrors = False
        Me.Grd_CustManifestColumns.Size = New System.Drawing.Size(498, 364)
        Me.Grd_CustManifestColumns.TabIndex = 13083
        '
        'frm_DataMigrationCore3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1285, 547)
        Me.Controls.Add(Me.Tab_Main)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Company)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cmb_FiscalYear)
        Me.Controls.Add(Me.Tb_Main)
        Me.Controls.Add(Me.Cmd_ShowMenu)
        Me.Controls.Add(Me.Lbl_FormCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_DataMigrationCore3"
        Me.Text = "frm_DataMigrationCore3"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_Items.ResumeLayout(False)
        Me.Tab_Items.PerformLayout()
        CType(Me.Grd_VType_Items, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_ItemsManifestColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Trans.ResumeLayout(False)
        Me.Tab_Trans.PerformLayout()
        CType(Me.Grd_VType_Trans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_TransManifestColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Cust.ResumeLayout(False)
        Me.Tab_Cust.PerformLayout()
        CType(Me.Grd_VType_Cust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_CustManifestColumns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
