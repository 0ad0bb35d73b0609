Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.Txt_SizesMRP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_SizesMinRate1
        '
        Me.Txt_SizesMinRate1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesMinRate1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesMinRate1.Location = New System.Drawing.Point(184, 29)
        Me.Txt_SizesMinRate1.Name = "Txt_SizesMinRate1"
        Me.Txt_SizesMinRate1.Size = New System.Drawing.Size(50, 22)
        Me.Txt_SizesMinRate1.TabIndex = 2
        Me.Txt_SizesMinRate1.Text = "0"
        Me.Txt_SizesMinRate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_SizesCostRate
        '
        Me.Lbl_SizesCostRate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_SizesCostRate.AutoSize = True
        Me.Lbl_SizesCostRate.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizesCostRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizesCostRate.Location = New System.Drawing.Point(255, 0)
        Me.Lbl_SizesCostRate.Name = "Lbl_SizesCostRate"
        Me.Lbl_SizesCostRate.Size = New System.Drawing.Size(31, 26)
        Me.Lbl_SizesCostRate.TabIndex = 8001
        Me.Lbl_SizesCostRate.Text = "Cost Price"
        Me.Lbl_SizesCostRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_SizeId1
        '
        Me.Lbl_SizeId1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId1.AutoSize = True
        Me.Lbl_SizeId1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId1.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_SizeId1.Name = "Lbl_SizeId1"
        Me.Lbl_SizeId1.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId1.TabIndex = 8001
        Me.Lbl_SizeId1.Text = "0"
        '
        'Lbl_SizeId2
        '
        Me.Lbl_SizeId2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId2.AutoSize = True
        Me.Lbl_SizeId2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId2.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_SizeId2.Name = "Lbl_SizeId2"
        Me.Lbl_SizeId2.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId2.TabIndex = 8001
        Me.Lbl_SizeId2.Text = "0"
        '
        'Lbl_SizeId3
        '
        Me.Lbl_SizeId3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId3.AutoSize = True
        Me.Lbl_SizeId3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId3.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_SizeId3.Name = "Lbl_SizeId3"
        Me.Lbl_SizeId3.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId3.TabIndex = 8001
        Me.Lbl_SizeId3.Text = "0"
        '
        'Lbl_SizeId4
        '
        Me.Lbl_SizeId4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SizeId4.AutoSize = True
        Me.Lbl_SizeId4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_SizeId4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SizeId4.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_SizeId4.Name = "Lbl_SizeId4"
        Me.Lbl_SizeId4.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_SizeId4.TabIndex = 8001
        Me.Lbl_SizeId4.Text = "0"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(12, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 26)
        Me.Label35.TabIndex = 8001
        Me.Label35.Text = "Size Details"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_SizesCostRate23
        '
        Me.Txt_SizesCostRate23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_SizesCostRate23.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_SizesCostRate23.Location = New System.Drawing.Point(244, 601)
        Me.Txt_SizesCostRate23.Name = "Txt_SizesCostRate23"
        Me.Txt_SizesCostRate23.Size = New System.Drawing.Size(49, 22)
        Me.Txt_SizesCostRate23.TabIndex = 47
        Me.Txt_SizesCostRate23.Text = "0"
        Me.Txt_SizesCostRate23.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'barcode
        '
        Me.barcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.barcode.Location = New System.Drawing.Point(222, 327)
        Me.barcode.Name = "barcode"
        Me.barcode.Size = New System.Drawing.Size(281, 114)
        Me.barcode.TabIndex = 13063
        Me.barcode.TabStop = False
        Me.barcode.Text = "Barcode Image"
        Me.barcode.Visible = False
        '
        'Grd_ItemScanCodes
        '
        Me.Grd_ItemScanCodes.AllowUserToAddRows = False
        Me.Grd_ItemScanCodes.AllowUserToDeleteRows = False
        Me.Grd_ItemScanCodes.AllowUserToResizeColumns = False
        Me.Grd_ItemScanCodes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemScanCodes.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemScanCodes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemScanCodes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemScanCodes.Location = New System.Drawing.Point(907, 411)
        Me.Grd_ItemScanCodes.MultiSelect = False
        Me.Grd_ItemScanCodes.Name = "Grd_ItemScanCodes"
        Me.Grd_ItemScanCodes.ReadOnly = True
        Me.Grd_ItemScanCodes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemScanCodes.Size = New System.Drawing.Size(200, 120)
        Me.Grd_ItemScanCodes.TabIndex = 13
        Me.Grd_ItemScanCodes.Visible = False
        '
        'Tlp0
        '
        Me.Tlp0.AutoSize = True
        Me.Tlp0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp0.ColumnCount = 2
        Me.Tlp0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 293.0!))
        Me.Tlp0.Controls.Add(Me.Txt_Ref, 1, 1)
        Me.Tlp0.Controls.Add(Me.Lbl_Ref, 0, 1)
        Me.Tlp0.Controls.Add(Me.SlcMultiCombo_HeadOfAccount, 1, 4)
        Me.Tlp0.Controls.Add(Me.Lbl_IsPostable, 0, 3)
        Me.Tlp0.Controls.Add(Me.Cmb_IsPostable, 1, 3)
        Me.Tlp0.Controls.Add(Me.Label6, 0, 0)
        Me.Tlp0.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp0.Controls.Add(Me.Lbl_HeadOfAccount, 0, 4)
        Me.Tlp0.Controls.Add(Me.Label11, 0, 5)
        Me.Tlp0.Controls.Add(Me.Txt_Name, 1, 5)
        Me.Tlp0.Controls.Add(Me.lbl_category, 0, 2)
        Me.Tlp0.Controls.Add(Me.Cmb_ItemsCategory, 1, 2)
        Me.Tlp0.Location = New System.Drawing.Point(6, 10)
        Me.Tlp0.Name = "Tlp0"
        Me.Tlp0.RowCount = 6
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp0.Size = New System.Drawing.Size(418, 156)
        Me.Tlp0.TabIndex = 0
        '
        'Txt_Ref
        '
        Me.Txt_Ref.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Ref.Location = New System.Drawing.Point(128, 29)
        Me.Txt_Ref.Name = "Txt_Ref"
        Me.Txt_Ref.Size = New System.Drawing.Size(151, 22)
        Me.Txt_Ref.TabIndex = 0
        '
        'Lbl_Ref
        '
        Me.Lbl_Ref.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Ref.AutoSize = True
        Me.Lbl_Ref.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Ref.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Ref.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Ref.Name = "Lbl_Ref"
        Me.Lbl_Ref.Size = New System.Drawing.Size(57, 13)
        Me.Lbl_Ref.TabIndex = 5001
        Me.Lbl_Ref.Text = "Ref. Code"
        '
        'SlcMultiCombo_HeadOfAccount
        '
        Me.SlcMultiCombo_HeadOfAccount.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_HeadOfAccount.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_HeadOfAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_HeadOfAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_HeadOfAccount.Location = New System.Drawing.Point(128, 107)
        Me.SlcMultiCombo_HeadOfAccount.MyId = ""
        Me.SlcMultiCombo_HeadOfAccount.MyText = ""
        Me.SlcMultiCombo_HeadOfAccount.Name = "SlcMultiCombo_HeadOfAccount"
        Me.SlcMultiCombo_HeadOfAccount.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_HeadOfAccount.TabIndex = 3
        '
        'Cmb_IsPostable
        '
        Me.Cmb_IsPostable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_IsPostable.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_IsPostable.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmb_IsPostable.FormattingEnabled = True
        Me.Cmb_IsPostable.Items.AddRange(New Object() {"Class", "Item"})
        Me.Cmb_IsPostable.Location = New System.Drawing.Point(128, 81)
        Me.Cmb_IsPostable.Name = "Cmb_IsPostable"
        Me.Cmb_IsPostable.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_IsPostable.TabIndex = 2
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
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(3, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 5000
        Me.Label11.Text = "Name"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_Name
        '
        Me.Txt_Name.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Name.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Name.Location = New System.Drawing.Point(128, 133)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Name.TabIndex = 4
        '
        'lbl_category
        '
        Me.lbl_category.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_category.AutoSize = True
        Me.lbl_category.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_category.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_category.Location = New System.Drawing.Point(3, 58)
        Me.lbl_category.Name = "lbl_category"
        Me.lbl_category.Size = New System.Drawing.Size(53, 13)
        Me.lbl_category.TabIndex = 13005
        Me.lbl_category.Text = "Category"
        Me.lbl_category.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_ItemsCategory
        '
        Me.Cmb_ItemsCategory.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_ItemsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ItemsCategory.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_ItemsCategory.FormattingEnabled = True
        Me.Cmb_ItemsCategory.Location = New System.Drawing.Point(128, 55)
        Me.Cmb_ItemsCategory.Name = "Cmb_ItemsCategory"
        Me.Cmb_ItemsCategory.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_ItemsCategory.TabIndex = 1
        '
        'Tlp2
        '
        Me.Tlp2.AutoSize = True
        Me.Tlp2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp2.ColumnCount = 2
        Me.Tlp2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.Tlp2.Controls.Add(Me.Txt_DiscOnRate, 1, 5)
        Me.Tlp2.Controls.Add(Me.Lbl_DiscOnRate, 0, 5)
        Me.Tlp2.Controls.Add(Me.Txt_Tax2Multiplier, 1, 4)
        Me.Tlp2.Controls.Add(Me.Lbl_Tax2Multiplier, 0, 4)
        Me.Tlp2.Controls.Add(Me.Txt_WaftUsagePound, 1, 9)
        Me.Tlp2.Controls.Add(Me.Txt_BeamUsagePound, 1, 8)
        Me.Tlp2.Controls.Add(Me.Label17, 0, 9)
        Me.Tlp2.Controls.Add(Me.Label16, 0, 8)
        Me.Tlp2.Controls.Add(Me.Label5, 0, 7)
        Me.Tlp2.Controls.Add(Me.Cmb_Sizes, 1, 6)
        Me.Tlp2.Controls.Add(Me.Label4, 0, 6)
        Me.Tlp2.Controls.Add(Me.Txt_TaxMultiplier, 1, 3)
        Me.Tlp2.Controls.Add(Me.Cmb_TaxMethod, 1, 2)
        Me.Tlp2.Controls.Add(Me.Lbl_TaxMultiplier, 0, 3)
        Me.Tlp2.Controls.Add(Me.Lbl_TaxMethod, 0, 2)
        Me.Tlp2.Controls.Add(Me.Cmb_Valuation, 1, 1)
        Me.Tlp2.Controls.Add(Me.lbl_Valuation, 0, 1)
        Me.Tlp2.Controls.Add(Me.Cmb_Active, 1, 0)
        Me.Tlp2.Controls.Add(Me.Label19, 0, 0)
        Me.Tlp2.Controls.Add(Me.Tvw_Colors, 1, 7)
        Me.Tlp2.Location = New System.Drawing.Point(430, 9)
        Me.Tlp2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp2.Name = "Tlp2"
        Me.Tlp2.RowCount = 10
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp2.Size = New System.Drawing.Size(231, 364)
        Me.Tlp2.TabIndex = 2
        '
        'Txt_DiscOnRate
        '
        Me.Txt_DiscOnRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscOnRate.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscOnRate.Location = New System.Drawing.Point(128, 133)
        Me.Txt_DiscOnRate.Name = "Txt_DiscOnRate"
        Me.Txt_DiscOnRate.Size = New System.Drawing.Size(59, 22)
        Me.Txt_DiscOnRate.TabIndex = 5
        '
        'Lbl_DiscOnRate
        '
        Me.Lbl_DiscOnRate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DiscOnRate.AutoSize = True
        Me.Lbl_DiscOnRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_DiscOnRate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscOnRate.Location = New System.Drawing.Point(3, 136)
        Me.Lbl_DiscOnRate.Name = "Lbl_DiscOnRate"
        Me.Lbl_DiscOnRate.Size = New System.Drawing.Size(110, 13)
        Me.Lbl_DiscOnRate.TabIndex = 13072
        Me.Lbl_DiscOnRate.Text = "Disc. % on W/S Rate"
        '
        'Txt_Tax2Multiplier
        '
        Me.Txt_Tax2Multiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Tax2Multiplier.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Tax2Multiplier.Location = New System.Drawing.Point(128, 107)
        Me.Txt_Tax2Multiplier.Name = "Txt_Tax2Multiplier"
        Me.Txt_Tax2Multiplier.Size = New System.Drawing.Size(59, 22)
        Me.Txt_Tax2Multiplier.TabIndex = 4
        '
        'Lbl_Tax2Multiplier
        '
        Me.Lbl_Tax2Multiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Tax2Multiplier.AutoSize = True
        Me.Lbl_Tax2Multiplier.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tax2Multiplier.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tax2Multiplier.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Tax2Multiplier.Name = "Lbl_Tax2Multiplier"
        Me.Lbl_Tax2Multiplier.Size = New System.Drawing.Size(82, 13)
        Me.Lbl_Tax2Multiplier.TabIndex = 13071
        Me.Lbl_Tax2Multiplier.Text = "Tax2 Multiplier"
        '
        'Txt_WaftUsagePound
        '
        Me.Txt_WaftUsagePound.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WaftUsagePound.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WaftUsagePound.Location = New System.Drawing.Point(128, 341)
        Me.Txt_WaftUsagePound.Name = "Txt_WaftUsagePound"
        Me.Txt_WaftUsagePound.Size = New System.Drawing.Size(94, 22)
        Me.Txt_WaftUsagePound.TabIndex = 8
        '
        'Txt_BeamUsagePound
        '
        Me.Txt_BeamUsagePound.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_BeamUsagePound.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_BeamUsagePound.Location = New System.Drawing.Point(128, 315)
        Me.Txt_BeamUsagePound.Name = "Txt_BeamUsagePound"
        Me.Txt_BeamUsagePound.Size = New System.Drawing.Size(94, 22)
        Me.Txt_BeamUsagePound.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(3, 344)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Waft Usage (Lbs.)"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(3, 318)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Beam Usage (Lbs.)"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Colors Applied"
        '
        'Cmb_Sizes
        '
        Me.Cmb_Sizes.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Sizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Sizes.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Sizes.FormattingEnabled = True
        Me.Cmb_Sizes.Items.AddRange(New Object() {"%age", "Weight", "Count"})
        Me.Cmb_Sizes.Location = New System.Drawing.Point(128, 159)
        Me.Cmb_Sizes.Name = "Cmb_Sizes"
        Me.Cmb_Sizes.Size = New System.Drawing.Size(100, 21)
        Me.Cmb_Sizes.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(3, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Size Applied"
        '
        'Txt_TaxMultiplier
        '
        Me.Txt_TaxMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_TaxMultiplier.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_TaxMultiplier.Location = New System.Drawing.Point(128, 81)
        Me.Txt_TaxMultiplier.Name = "Txt_TaxMultiplier"
        Me.Txt_TaxMultiplier.Size = New System.Drawing.Size(59, 22)
        Me.Txt_TaxMultiplier.TabIndex = 3
        '
        'Cmb_TaxMethod
        '
        Me.Cmb_TaxMethod.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_TaxMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TaxMethod.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TaxMethod.FormattingEnabled = True
        Me.Cmb_TaxMethod.Items.AddRange(New Object() {"%age", "Weight", "Count", "Included %age", "%age X retail"})
        Me.Cmb_TaxMethod.Location = New System.Drawing.Point(128, 55)
        Me.Cmb_TaxMethod.Name = "Cmb_TaxMethod"
        Me.Cmb_TaxMethod.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_TaxMethod.TabIndex = 2
        '
        'Lbl_TaxMultiplier
        '
        Me.Lbl_TaxMultiplier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TaxMultiplier.AutoSize = True
        Me.Lbl_TaxMultiplier.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TaxMultiplier.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxMultiplier.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_TaxMultiplier.Name = "Lbl_TaxMultiplier"
        Me.Lbl_TaxMultiplier.Size = New System.Drawing.Size(76, 13)
        Me.Lbl_TaxMultiplier.TabIndex = 30
        Me.Lbl_TaxMultiplier.Text = "Tax Multiplier"
        '
        'Lbl_TaxMethod
        '
        Me.Lbl_TaxMethod.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TaxMethod.AutoSize = True
        Me.Lbl_TaxMethod.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TaxMethod.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TaxMethod.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_TaxMethod.Name = "Lbl_TaxMethod"
        Me.Lbl_TaxMethod.Size = New System.Drawing.Size(94, 13)
        Me.Lbl_TaxMethod.TabIndex = 29
        Me.Lbl_TaxMethod.Text = "Taxation Method"
        '
        'Cmb_Valuation
        '
        Me.Cmb_Valuation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Valuation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Valuation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Valuation.FormattingEnabled = True
        Me.Cmb_Valuation.Location = New System.Drawing.Point(128, 29)
        Me.Cmb_Valuation.Name = "Cmb_Valuation"
        Me.Cmb_Valuation.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_Valuation.TabIndex = 1
        '
        'lbl_Valuation
        '
        Me.lbl_Valuation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Valuation.AutoSize = True
        Me.lbl_Valuation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Valuation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Valuation.Location = New System.Drawing.Point(3, 32)
        Me.lbl_Valuation.Name = "lbl_Valuation"
        Me.lbl_Valuation.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Valuation.TabIndex = 13009
        Me.lbl_Valuation.Text = "Valuation"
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
        'Tvw_Colors
        '
        Me.Tvw_Colors.CheckBoxes = True
        Me.Tvw_Colors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tvw_Colors.Location = New System.Drawing.Point(128, 185)
        Me.Tvw_Colors.Name = "Tvw_Colors"
        Me.Tvw_Colors.ShowLines = False
        Me.Tvw_Colors.ShowRootLines = False
        Me.Tvw_Colors.Size = New System.Drawing.Size(100, 124)
        Me.Tvw_Colors.TabIndex = 6
        '
        'Tlp1
        '
        Me.Tlp1.AutoSize = True
        Me.Tlp1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp1.ColumnCount = 2
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 293.0!))
        Me.Tlp1.Controls.Add(Me.Txt_Remarks2, 1, 16)
        Me.Tlp1.Controls.Add(Me.Txt_Remarks1, 1, 15)
        Me.Tlp1.Controls.Add(Me.Lbl_Remarks1, 0, 15)
        Me.Tlp1.Controls.Add(Me.Lbl_Remarks2, 0, 16)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Company, 1, 4)
        Me.Tlp1.Controls.Add(Me.Lbl_Company, 0, 4)
        Me.Tlp1.Controls.Add(Me.Txt_PCTcode, 1, 3)
        Me.Tlp1.Controls.Add(Me.Lbl_PCTcode, 0, 3)
        Me.Tlp1.Controls.Add(Me.Txt_MajorServiceTime, 1, 14)
        Me.Tlp1.Controls.Add(Me.Lbl_MajorServiceTime, 0, 14)
        Me.Tlp1.Controls.Add(Me.Txt_MinorServiceTime, 1, 13)
        Me.Tlp1.Controls.Add(Me.Lbl_MinorServiceTime, 0, 13)
        Me.Tlp1.Controls.Add(Me.Cmb_Touch, 1, 12)
        Me.Tlp1.Controls.Add(Me.Lbl_Touch, 0, 12)
        Me.Tlp1.Controls.Add(Me.Panel_PicFileName, 1, 11)
        Me.Tlp1.Controls.Add(Me.Lbl_PicFileName, 0, 11)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Brand, 1, 5)
        Me.Tlp1.Controls.Add(Me.Lbl_BrandCust, 0, 5)
        Me.Tlp1.Controls.Add(Me.Txt_NameUrdu, 1, 0)
        Me.Tlp1.Controls.Add(Me.Lbl_NameUrdu, 0, 0)
        Me.Tlp1.Controls.Add(Me.Txt_Name3, 1, 2)
        Me.Tlp1.Controls.Add(Me.Txt_Name2, 1, 1)
        Me.Tlp1.Controls.Add(Me.Lbl_Name3, 0, 2)
        Me.Tlp1.Controls.Add(Me.Lbl_Name2, 0, 1)
        Me.Tlp1.Controls.Add(Me.Cmb_Group2, 1, 9)
        Me.Tlp1.Controls.Add(Me.Cmb_Group1, 1, 8)
        Me.Tlp1.Controls.Add(Me.Lbl_Group1, 0, 8)
        Me.Tlp1.Controls.Add(Me.Lbl_Coa, 0, 10)
        Me.Tlp1.Controls.Add(Me.SlcMultiCombo_Coa, 1, 10)
        Me.Tlp1.Controls.Add(Me.Lbl_Brand, 0, 6)
        Me.Tlp1.Controls.Add(Me.Cmb_Brand, 1, 6)
        Me.Tlp1.Controls.Add(Me.Lbl_Origin, 0, 7)
        Me.Tlp1.Controls.Add(Me.Cmb_Origin, 1, 7)
        Me.Tlp1.Controls.Add(Me.Lbl_Group2, 0, 9)
        Me.Tlp1.Location = New System.Drawing.Point(6, 173)
        Me.Tlp1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp1.Name = "Tlp1"
        Me.Tlp1.RowCount = 17
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp1.Size = New System.Drawing.Size(418, 492)
        Me.Tlp1.TabIndex = 1
        '
        'Txt_Remarks2
        '
        Me.Txt_Remarks2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Remarks2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks2.Location = New System.Drawing.Point(128, 453)
        Me.Txt_Remarks2.Multiline = True
        Me.Txt_Remarks2.Name = "Txt_Remarks2"
        Me.Txt_Remarks2.Size = New System.Drawing.Size(277, 36)
        Me.Txt_Remarks2.TabIndex = 16
        '
        'Txt_Remarks1
        '
        Me.Txt_Remarks1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Remarks1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Remarks1.Location = New System.Drawing.Point(128, 411)
        Me.Txt_Remarks1.Multiline = True
        Me.Txt_Remarks1.Name = "Txt_Remarks1"
        Me.Txt_Remarks1.Size = New System.Drawing.Size(277, 36)
        Me.Txt_Remarks1.TabIndex = 15
        '
        'Lbl_Remarks1
        '
        Me.Lbl_Remarks1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Remarks1.AutoSize = True
        Me.Lbl_Remarks1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Remarks1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Remarks1.Location = New System.Drawing.Point(3, 422)
        Me.Lbl_Remarks1.Name = "Lbl_Remarks1"
        Me.Lbl_Remarks1.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_Remarks1.TabIndex = 5002
        Me.Lbl_Remarks1.Text = "Remarks"
        '
        'Lbl_Remarks2
        '
        Me.Lbl_Remarks2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Remarks2.AutoSize = True
        Me.Lbl_Remarks2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Remarks2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Remarks2.Location = New System.Drawing.Point(3, 464)
        Me.Lbl_Remarks2.Name = "Lbl_Remarks2"
        Me.Lbl_Remarks2.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_Remarks2.TabIndex = 5003
        Me.Lbl_Remarks2.Text = "Remarks"
        '
        'SlcMultiCombo_Company
        '
        Me.SlcMultiCombo_Company.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_Company.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Company.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_Company.Location = New System.Drawing.Point(128, 111)
        Me.SlcMultiCombo_Company.MyId = ""
        Me.SlcMultiCombo_Company.MyText = ""
        Me.SlcMultiCombo_Company.Name = "SlcMultiCombo_Company"
        Me.SlcMultiCombo_Company.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Company.TabIndex = 4
        '
        'Lbl_Company
        '
        Me.Lbl_Company.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Company.AutoSize = True
        Me.Lbl_Company.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Company.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Company.Location = New System.Drawing.Point(3, 114)
        Me.Lbl_Company.Name = "Lbl_Company"
        Me.Lbl_Company.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_Company.TabIndex = 13072
        Me.Lbl_Company.Text = "Company"
        '
        'Txt_PCTcode
        '
        Me.Txt_PCTcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_PCTcode.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_PCTcode.Location = New System.Drawing.Point(128, 85)
        Me.Txt_PCTcode.Name = "Txt_PCTcode"
        Me.Txt_PCTcode.Size = New System.Drawing.Size(117, 22)
        Me.Txt_PCTcode.TabIndex = 3
        '
        'Lbl_PCTcode
        '
        Me.Lbl_PCTcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PCTcode.AutoSize = True
        Me.Lbl_PCTcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PCTcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PCTcode.Location = New System.Drawing.Point(3, 88)
        Me.Lbl_PCTcode.Name = "Lbl_PCTcode"
        Me.Lbl_PCTcode.Size = New System.Drawing.Size(56, 13)
        Me.Lbl_PCTcode.TabIndex = 13065
        Me.Lbl_PCTcode.Text = "PCT Code"
        '
        'Txt_MajorServiceTime
        '
        Me.Txt_MajorServiceTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MajorServiceTime.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MajorServiceTime.Location = New System.Drawing.Point(128, 382)
        Me.Txt_MajorServiceTime.Name = "Txt_MajorServiceTime"
        Me.Txt_MajorServiceTime.Size = New System.Drawing.Size(59, 22)
        Me.Txt_MajorServiceTime.TabIndex = 14
        '
        'Lbl_MajorServiceTime
        '
        Me.Lbl_MajorServiceTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MajorServiceTime.AutoSize = True
        Me.Lbl_MajorServiceTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MajorServiceTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MajorServiceTime.Location = New System.Drawing.Point(3, 380)
        Me.Lbl_MajorServiceTime.Name = "Lbl_MajorServiceTime"
        Me.Lbl_MajorServiceTime.Size = New System.Drawing.Size(105, 26)
        Me.Lbl_MajorServiceTime.TabIndex = 13066
        Me.Lbl_MajorServiceTime.Text = "Major Service Time (Minutes)"
        '
        'Txt_MinorServiceTime
        '
        Me.Txt_MinorServiceTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinorServiceTime.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinorServiceTime.Location = New System.Drawing.Point(128, 352)
        Me.Txt_MinorServiceTime.Name = "Txt_MinorServiceTime"
        Me.Txt_MinorServiceTime.Size = New System.Drawing.Size(59, 22)
        Me.Txt_MinorServiceTime.TabIndex = 13
        '
        'Lbl_MinorServiceTime
        '
        Me.Lbl_MinorServiceTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MinorServiceTime.AutoSize = True
        Me.Lbl_MinorServiceTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MinorServiceTime.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MinorServiceTime.Location = New System.Drawing.Point(3, 350)
        Me.Lbl_MinorServiceTime.Name = "Lbl_MinorServiceTime"
        Me.Lbl_MinorServiceTime.Size = New System.Drawing.Size(106, 26)
        Me.Lbl_MinorServiceTime.TabIndex = 13065
        Me.Lbl_MinorServiceTime.Text = "Minor Service Time (Minutes)"
        '
        'Cmb_Touch
        '
        Me.Cmb_Touch.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Touch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Touch.FormattingEnabled = True
        Me.Cmb_Touch.Items.AddRange(New Object() {"Yes", "No"})
        Me.Cmb_Touch.Location = New System.Drawing.Point(128, 325)
        Me.Cmb_Touch.Name = "Cmb_Touch"
        Me.Cmb_Touch.Size = New System.Drawing.Size(83, 21)
        Me.Cmb_Touch.TabIndex = 12
        '
        'Lbl_Touch
        '
        Me.Lbl_Touch.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Touch.AutoSize = True
        Me.Lbl_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Touch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Touch.Location = New System.Drawing.Point(3, 328)
        Me.Lbl_Touch.Name = "Lbl_Touch"
        Me.Lbl_Touch.Size = New System.Drawing.Size(87, 13)
        Me.Lbl_Touch.TabIndex = 29
        Me.Lbl_Touch.Text = "Touch Available"
        '
        'Panel_PicFileName
        '
        Me.Panel_PicFileName.Controls.Add(Me.Cmd_PicFileName)
        Me.Panel_PicFileName.Controls.Add(Me.Txt_PicFileName)
        Me.Panel_PicFileName.Location = New System.Drawing.Point(128, 293)
        Me.Panel_PicFileName.Name = "Panel_PicFileName"
        Me.Panel_PicFileName.Size = New System.Drawing.Size(287, 26)
        Me.Panel_PicFileName.TabIndex = 11
        Me.Panel_PicFileName.TabStop = True
        '
        'Cmd_PicFileName
        '
        Me.Cmd_PicFileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PicFileName.AutoSize = True
        Me.Cmd_PicFileName.BackColor = System.Drawing.Color.DarkGreen
        Me.Cmd_PicFileName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PicFileName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PicFileName.ForeColor = System.Drawing.Color.White
        Me.Cmd_PicFileName.Location = New System.Drawing.Point(224, 1)
        Me.Cmd_PicFileName.Name = "Cmd_PicFileName"
        Me.Cmd_PicFileName.Size = New System.Drawing.Size(62, 25)
        Me.Cmd_PicFileName.TabIndex = 0
        Me.Cmd_PicFileName.Text = "Browse"
        Me.Cmd_PicFileName.UseVisualStyleBackColor = False
        '
        'Txt_PicFileName
        '
        Me.Txt_PicFileName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_PicFileName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PicFileName.Location = New System.Drawing.Point(3, 2)
        Me.Txt_PicFileName.Name = "Txt_PicFileName"
        Me.Txt_PicFileName.Size = New System.Drawing.Size(220, 22)
        Me.Txt_PicFileName.TabIndex = 3
        Me.Txt_PicFileName.TabStop = False
        '
        'Lbl_PicFileName
        '
        Me.Lbl_PicFileName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PicFileName.AutoSize = True
        Me.Lbl_PicFileName.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_PicFileName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PicFileName.Location = New System.Drawing.Point(3, 299)
        Me.Lbl_PicFileName.Name = "Lbl_PicFileName"
        Me.Lbl_PicFileName.Size = New System.Drawing.Size(75, 13)
        Me.Lbl_PicFileName.TabIndex = 8002
        Me.Lbl_PicFileName.Text = "Select Picture"
        '
        'SlcMultiCombo_Brand
        '
        Me.SlcMultiCombo_Brand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_Brand.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Brand.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Brand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_Brand.Location = New System.Drawing.Point(128, 137)
        Me.SlcMultiCombo_Brand.MyId = ""
        Me.SlcMultiCombo_Brand.MyText = ""
        Me.SlcMultiCombo_Brand.Name = "SlcMultiCombo_Brand"
        Me.SlcMultiCombo_Brand.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Brand.TabIndex = 5
        '
        'Lbl_BrandCust
        '
        Me.Lbl_BrandCust.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_BrandCust.AutoSize = True
        Me.Lbl_BrandCust.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_BrandCust.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_BrandCust.Location = New System.Drawing.Point(3, 140)
        Me.Lbl_BrandCust.Name = "Lbl_BrandCust"
        Me.Lbl_BrandCust.Size = New System.Drawing.Size(69, 13)
        Me.Lbl_BrandCust.TabIndex = 13071
        Me.Lbl_BrandCust.Text = "Brand (Cust)"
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
    End Sub

End Class
