Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lbl_BrandFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BrandFind.Location = New System.Drawing.Point(3, 266)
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
        Me.Lbl_ItemFind.Location = New System.Drawing.Point(3, 162)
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
        Me.Txt_ItemFind.Location = New System.Drawing.Point(103, 159)
        Me.Txt_ItemFind.Name = "Txt_ItemFind"
        Me.Txt_ItemFind.Size = New System.Drawing.Size(253, 22)
        Me.Txt_ItemFind.TabIndex = 6
        '
        'Lbl_OriginFind
        '
        Me.Lbl_OriginFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_OriginFind.AutoSize = True
        Me.Lbl_OriginFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OriginFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OriginFind.Location = New System.Drawing.Point(3, 292)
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
        Me.Lbl_barcodeFind.Location = New System.Drawing.Point(3, 136)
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
        Me.Txt_barcodeFind.Location = New System.Drawing.Point(103, 133)
        Me.Txt_barcodeFind.Name = "Txt_barcodeFind"
        Me.Txt_barcodeFind.Size = New System.Drawing.Size(253, 22)
        Me.Txt_barcodeFind.TabIndex = 5
        '
        'Lbl_UnitLevel
        '
        Me.Lbl_UnitLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_UnitLevel.AutoSize = True
        Me.Lbl_UnitLevel.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_UnitLevel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_UnitLevel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_UnitLevel.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_UnitLevel.Name = "Lbl_UnitLevel"
        Me.Lbl_UnitLevel.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_UnitLevel.TabIndex = 236
        Me.Lbl_UnitLevel.Text = "Unit Level"
        '
        'Cmb_UnitLevel
        '
        Me.Cmb_UnitLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_UnitLevel.Items.AddRange(New Object() {"All", "1", "2", "3", "4"})
        Me.Cmb_UnitLevel.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_UnitLevel.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_UnitLevel.FormattingEnabled = True
        Me.Cmb_UnitLevel.Items.AddRange(New Object() {"-All-", "Unit Level 1", "Unit Level 2", "Unit Level 3", "Unit Level 4"})
        Me.Cmb_UnitLevel.Location = New System.Drawing.Point(103, 81)
        Me.Cmb_UnitLevel.Name = "Cmb_UnitLevel"
        Me.Cmb_UnitLevel.Size = New System.Drawing.Size(253, 21)
        Me.Cmb_UnitLevel.TabIndex = 3
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeRows = False
        Me.Grd_Results.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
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
        Me.Grd_Results.Size = New System.Drawing.Size(1066, 636)
        Me.Grd_Results.StandardTab = True
        Me.Grd_Results.TabIndex = 1
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1444, 673)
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
        Me.Grd_Setup.Size = New System.Drawing.Size(1438, 667)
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
        Me.Tab_Options.Size = New System.Drawing.Size(1444, 673)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Revert, Me.Tb_Save, Me.Tb_Find, Me.tb_UploadAll, Me.Tb_DownloadAll, Me.Tb_DownloadIncremental, Me.Tb_Print})
        Me.ToolStrip1.Location = New System.Drawing.Point(5, 39)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2)
        Me.ToolStrip1.Size = New System.Drawing.Size(505, 39)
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
        'Tb_Find
        '
        Me.Tb_Find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Find.ForeColor = System.Drawing.Color.White
        Me.Tb_Find.Image = CType(resources.GetObject("Tb_Find.Image"), System.Drawing.Image)
        Me.Tb_Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Find.Name = "Tb_Find"
        Me.Tb_Find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_Find.Text = "&Find"
        '
        'tb_UploadAll
        '
        Me.tb_UploadAll.BackColor = System.Drawing.Color.Crimson
        Me.tb_UploadAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_UploadAll.ForeColor = System.Drawing.Color.White
        Me.tb_UploadAll.Image = CType(resources.GetObject("tb_UploadAll.Image"), System.Drawing.Image)
        Me.tb_UploadAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_UploadAll.Name = "tb_UploadAll"
        Me.tb_UploadAll.Size = New System.Drawing.Size(84, 32)
        Me.tb_UploadAll.Text = "Upload All"
        '
        'Tb_DownloadAll
        '
        Me.Tb_DownloadAll.BackColor = System.Drawing.Color.Yellow
        Me.Tb_DownloadAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DownloadAll.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DownloadAll.Image = CType(resources.GetObject("Tb_DownloadAll.Image"), System.Drawing.Image)
        Me.Tb_DownloadAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DownloadAll.Name = "Tb_DownloadAll"
        Me.Tb_DownloadAll.Size = New System.Drawing.Size(104, 32)
        Me.Tb_DownloadAll.Text = "Download All"
        '
        'Tb_DownloadIncremental
        '
        Me.Tb_DownloadIncremental.BackColor = System.Drawing.Color.Yellow
        Me.Tb_DownloadIncremental.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DownloadIncremental.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DownloadIncremental.Image = CType(resources.GetObject("Tb_DownloadIncremental.Image"), System.Drawing.Image)
        Me.Tb_DownloadIncremental.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DownloadIncremental.Name = "Tb_DownloadIncremental"
        Me.Tb_DownloadIncremental.Size = New System.Drawing.Size(82, 32)
        Me.Tb_DownloadIncremental.Text = "Download"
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
        'Txt_ItemId
        '
        Me.Txt_ItemId.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_ItemId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_ItemId.Enabled = False
        Me.Txt_ItemId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemId.Location = New System.Drawing.Point(1684, 53)
        Me.Txt_ItemId.Name = "Txt_ItemId"
        Me.Txt_ItemId.Size = New System.Drawing.Size(116, 13)
        Me.Txt_ItemId.TabIndex = 5001
        Me.Txt_ItemId.TabStop = False
        Me.Txt_ItemId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip4
        '
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip4.Location = New System.Drawing.Point(5, 29)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(114, 25)
        Me.ToolStrip4.TabIndex = 5008
        Me.ToolStrip4.Text = "ToolStrip3"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.DarkGreen
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripButton1.Text = "&Add"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.Color.LightGreen
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.DarkGreen
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton2.Text = "&Delete"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.BackColor = System.Drawing.Color.DarkGreen
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripButton3.Text = "&Edit"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(5, 257)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1003, 120)
        Me.DataGridView1.TabIndex = 5007
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.OliveDrab
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(7, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1005, 20)
        Me.Label7.TabIndex = 5006
        Me.Label7.Text = "Lbl_ItemNameReceipes"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(5, 57)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(1003, 171)
        Me.DataGridView2.TabIndex = 5005
        '
        'ToolStrip5
        '
        Me.ToolStrip5.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip5.Location = New System.Drawing.Point(5, 229)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(114, 25)
        Me.ToolStrip5.TabIndex = 5004
        Me.ToolStrip5.Text = "ToolStrip3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.BackColor = System.Drawing.Color.DarkGreen
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripButton4.Text = "&Add"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.BackColor = System.Drawing.Color.LightGreen
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.ForeColor = System.Drawing.Color.DarkGreen
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripButton5.Text = "&Delete"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.BackColor = System.Drawing.Color.DarkGreen
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripButton6.Text = "&Edit"
        '
        'Frm_Items3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1812, 800)
        Me.Controls.Add(Me.Txt_ItemId)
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
        Me.Name = "Frm_Items3"
        Me.Text = "Items2"
        Me.Tb_Main.ResumeLayout(False)
        Me.Tb_Main.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Tb_Tvw.ResumeLayout(False)
        Me.Tb_Tvw.PerformLayout()
        Me.Tab_Main.ResumeLayout(False)
        Me.Tab_mainEntry.ResumeLayout(False)
        Me.Tab_mainEntry.PerformLayout()
        Me.Panel_Pics.ResumeLayout(False)
        Me.Panel_Pics.PerformLayout()
        CType(Me.Pic_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Pics.ResumeLayout(False)
        Me.Tb_Pics.PerformLayout()
        CType(Me.Grd_Pics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Units.ResumeLayout(False)
        Me.Tlp_Units.PerformLayout()
        Me.Panel_Params.ResumeLayout(False)
        Me.Panel_Params.PerformLayout()
        Me.Tb_TestParams.ResumeLayout(False)
        Me.Tb_TestParams.PerformLayout()
        CType(Me.Grd_TestParams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp_Sizes.ResumeLayout(False)
        Me.Tlp_Sizes.PerformLayout()
        CType(Me.Grd_ItemScanCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tlp0.ResumeLayout(False)
        Me.Tlp0.PerformLayout()
        Me.Tlp2.ResumeLayout(False)
        Me.Tlp2.PerformLayout()
        Me.Tlp1.ResumeLayout(False)
        Me.Tlp1.PerformLayout()
        Me.Panel_PicFileName.ResumeLayout(False)
        Me.Panel_PicFileName.PerformLayout()
        Me.Tab_Receipes.ResumeLayout(False)
        Me.Tab_Receipes.PerformLayout()
        Me.Tb_ReceipeM.ResumeLayout(False)
        Me.Tb_ReceipeM.PerformLayout()
        CType(Me.Grd_ReceipesD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_ReceipesM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_ReceipeD.ResumeLayout(False)
        Me.Tb_ReceipeD.PerformLayout()
        Me.Tab_Receipes2.ResumeLayout(False)
        Me.Tab_Receipes2.PerformLayout()
        Me.Tb_Receipe2M.ResumeLayout(False)
        Me.Tb_Receipe2M.PerformLayout()
        CType(Me.Grd_Receipes2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grd_Receipes2M, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_Receipe2D.ResumeLayout(False)
        Me.Tb_Receipe2D.PerformLayout()
        Me.Tab_OpeningBalance.ResumeLayout(False)
        Me.Panel_OB.ResumeLayout(False)
        Me.Panel_OB.PerformLayout()
        CType(Me.Grd_ItemsOpening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tb_OpenBal.ResumeLayout(False)
        Me.Tb_OpenBal.PerformLayout()
        Me.Tab_MaintenanceParameters.ResumeLayout(False)
        Me.Panel_MaintenanceParameters.ResumeLayout(False)
        Me.Panel_MaintenanceParameters.PerformLayout()
        Me.Tb_MaintenanceParameters.ResumeLayout(False)
        Me.Tb_MaintenanceParameters.PerformLayout()
        CType(Me.Grd_MaintenanceParameters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_NatureOfComplain.ResumeLayout(False)
        Me.Panel_NatureOfComplain.ResumeLayout(False)
        Me.Panel_NatureOfComplain.PerformLayout()
        Me.Tb_NatureOfComplain.ResumeLayout(False)
        Me.Tb_NatureOfComplain.PerformLayout()
        CType(Me.Grd_NatureOfComplain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_SpareParts.ResumeLayout(False)
        Me.Panel_SpareParts.ResumeLayout(False)
        Me.Panel_SpareParts.PerformLayout()
        Me.Tb_SpareParts.ResumeLayout(False)
        Me.Tb_SpareParts.PerformLayout()
        CType(Me.Grd_SpareParts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_ApplicableInArticle.ResumeLayout(False)
        Me.Panel_ApplicableInArticle.ResumeLayout(False)
        Me.Panel_ApplicableInArticle.PerformLayout()
        Me.Tb_ApplicableInArticle.ResumeLayout(False)
        Me.Tb_ApplicableInArticle.PerformLayout()
        CType(Me.Grd_ApplicableInArticle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Description.ResumeLayout(False)
        Me.Panel_Picture.ResumeLayout(False)
        Me.Panel_Picture.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_SchTO.ResumeLayout(False)
        Me.Panel_Scheme.ResumeLayout(False)
        Me.Panel_Scheme.PerformLayout()
        Me.Tb_Scheme.ResumeLayout(False)
        Me.Tb_Scheme.PerformLayout()
        CType(Me.Grd_Scheme, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.Panel_Name2Change.ResumeLayout(False)
        Me.Panel_Name2Change.PerformLayout()
        Me.Tb_Name2Change.ResumeLayout(False)
        Me.Tb_Name2Change.PerformLayout()
        Me.Panel_Group1Change.ResumeLayout(False)
        Me.Panel_Group1Change.PerformLayout()
        Me.Tb_Group1Change.ResumeLayout(False)
        Me.Tb_Group1Change.PerformLayout()
        Me.Panel_RateChangeByPercent.ResumeLayout(False)
        Me.Panel_RateChangeByPercent.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.Panel_TaxChange.ResumeLayout(False)
        Me.Panel_TaxChange.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.Panel_MultiplierChange.ResumeLayout(False)
        Me.Panel_MultiplierChange.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel_HeadChange.ResumeLayout(False)
        Me.Panel_HeadChange.PerformLayout()
        Me.Tb_HeadChange.ResumeLayout(False)
        Me.Tb_HeadChange.PerformLayout()
        Me.Panel_RateChange.ResumeLayout(False)
        Me.Panel_RateChange.PerformLayout()
        Me.Tlp_RateChange.ResumeLayout(False)
        Me.Tlp_RateChange.PerformLayout()
        Me.Tb_RateChange.ResumeLayout(False)
        Me.Tb_RateChange.PerformLayout()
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
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
