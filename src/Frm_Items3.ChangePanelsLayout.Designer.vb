Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        '
        'Lbl_TaxChange
        '
        Me.Lbl_TaxChange.Size = New System.Drawing.Size(240, 20)
        Me.Lbl_TaxChange.TabIndex = 193
        Me.Lbl_TaxChange.Text = "Tax Method/Rate Change"
        Me.Lbl_TaxChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_TaxChangeCancel, Me.Tb_TaxChangeOk})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 75)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip3.Size = New System.Drawing.Size(238, 27)
        Me.ToolStrip3.TabIndex = 189
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'Tb_TaxChangeCancel
        '
        Me.Tb_TaxChangeCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_TaxChangeCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_TaxChangeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TaxChangeCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TaxChangeCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_TaxChangeCancel.Image = CType(resources.GetObject("Tb_TaxChangeCancel.Image"), System.Drawing.Image)
        Me.Tb_TaxChangeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TaxChangeCancel.Name = "Tb_TaxChangeCancel"
        Me.Tb_TaxChangeCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_TaxChangeCancel.Text = "Cance&l"
        '
        'Tb_TaxChangeOk
        '
        Me.Tb_TaxChangeOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_TaxChangeOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_TaxChangeOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TaxChangeOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TaxChangeOk.ForeColor = System.Drawing.Color.White
        Me.Tb_TaxChangeOk.Image = CType(resources.GetObject("Tb_TaxChangeOk.Image"), System.Drawing.Image)
        Me.Tb_TaxChangeOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TaxChangeOk.Name = "Tb_TaxChangeOk"
        Me.Tb_TaxChangeOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_TaxChangeOk.Text = "&Ok"
        '
        'Panel_MultiplierChange
        '
        Me.Panel_MultiplierChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_MultiplierChange.Controls.Add(Me.Txt_MultiplierChange)
        Me.Panel_MultiplierChange.Controls.Add(Me.Cmb_MultiplierChange)
        Me.Panel_MultiplierChange.Controls.Add(Me.Lbl_MultiplierChange)
        Me.Panel_MultiplierChange.Controls.Add(Me.ToolStrip2)
        Me.Panel_MultiplierChange.Location = New System.Drawing.Point(704, 138)
        Me.Panel_MultiplierChange.Name = "Panel_MultiplierChange"
        Me.Panel_MultiplierChange.Size = New System.Drawing.Size(240, 104)
        Me.Panel_MultiplierChange.TabIndex = 237
        Me.Panel_MultiplierChange.Visible = False
        '
        'Txt_MultiplierChange
        '
        Me.Txt_MultiplierChange.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MultiplierChange.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MultiplierChange.Location = New System.Drawing.Point(146, 39)
        Me.Txt_MultiplierChange.Name = "Txt_MultiplierChange"
        Me.Txt_MultiplierChange.Size = New System.Drawing.Size(77, 22)
        Me.Txt_MultiplierChange.TabIndex = 13032
        Me.Txt_MultiplierChange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_MultiplierChange
        '
        Me.Cmb_MultiplierChange.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_MultiplierChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_MultiplierChange.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_MultiplierChange.FormattingEnabled = True
        Me.Cmb_MultiplierChange.Items.AddRange(New Object() {"Unit 1", "Unit 2", "Unit 3", "Unit 4"})
        Me.Cmb_MultiplierChange.Location = New System.Drawing.Point(16, 39)
        Me.Cmb_MultiplierChange.Name = "Cmb_MultiplierChange"
        Me.Cmb_MultiplierChange.Size = New System.Drawing.Size(124, 21)
        Me.Cmb_MultiplierChange.TabIndex = 13031
        '
        'Lbl_MultiplierChange
        '
        Me.Lbl_MultiplierChange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_MultiplierChange.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_MultiplierChange.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MultiplierChange.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_MultiplierChange.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_MultiplierChange.Name = "Lbl_MultiplierChange"
        Me.Lbl_MultiplierChange.Size = New System.Drawing.Size(240, 20)
        Me.Lbl_MultiplierChange.TabIndex = 193
        Me.Lbl_MultiplierChange.Text = "Multiplier Change"
        Me.Lbl_MultiplierChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_MultiplierChangeCancel, Me.Tb_MultiplierChangeOk})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 75)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(238, 27)
        Me.ToolStrip2.TabIndex = 189
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Tb_MultiplierChangeCancel
        '
        Me.Tb_MultiplierChangeCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_MultiplierChangeCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_MultiplierChangeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_MultiplierChangeCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_MultiplierChangeCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_MultiplierChangeCancel.Image = CType(resources.GetObject("Tb_MultiplierChangeCancel.Image"), System.Drawing.Image)
        Me.Tb_MultiplierChangeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_MultiplierChangeCancel.Name = "Tb_MultiplierChangeCancel"
        Me.Tb_MultiplierChangeCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_MultiplierChangeCancel.Text = "Cance&l"
        '
        'Tb_MultiplierChangeOk
        '
        Me.Tb_MultiplierChangeOk.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_MultiplierChangeOk.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_MultiplierChangeOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_MultiplierChangeOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_MultiplierChangeOk.ForeColor = System.Drawing.Color.White
        Me.Tb_MultiplierChangeOk.Image = CType(resources.GetObject("Tb_MultiplierChangeOk.Image"), System.Drawing.Image)
        Me.Tb_MultiplierChangeOk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_MultiplierChangeOk.Name = "Tb_MultiplierChangeOk"
        Me.Tb_MultiplierChangeOk.Size = New System.Drawing.Size(31, 24)
        Me.Tb_MultiplierChangeOk.Text = "&Ok"
        '
        'Panel_HeadChange
        '
        Me.Panel_HeadChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_HeadChange.Controls.Add(Me.SlcMultiCombo_HeadofAccountChange)
        Me.Panel_HeadChange.Controls.Add(Me.Lbl_HeadChange)
        Me.Panel_HeadChange.Controls.Add(Me.Tb_HeadChange)
        Me.Panel_HeadChange.Location = New System.Drawing.Point(403, 38)
        Me.Panel_HeadChange.Name = "Panel_HeadChange"
        Me.Panel_HeadChange.Size = New System.Drawing.Size(288, 205)
        Me.Panel_HeadChange.TabIndex = 236
        Me.Panel_HeadChange.Visible = False
        '
        'SlcMultiCombo_HeadofAccountChange
        '
        Me.SlcMultiCombo_HeadofAccountChange.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_HeadofAccountChange.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_HeadofAccountChange.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_HeadofAccountChange.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_HeadofAccountChange.Location = New System.Drawing.Point(5, 31)
        Me.SlcMultiCombo_HeadofAccountChange.MyId = ""
        Me.SlcMultiCombo_HeadofAccountChange.MyText = ""
        Me.SlcMultiCombo_HeadofAccountChange.Name = "SlcMultiCombo_HeadofAccountChange"
        Me.SlcMultiCombo_HeadofAccountChange.Size = New System.Drawing.Size(280, 20)
        Me.SlcMultiCombo_HeadofAccountChange.TabIndex = 194
        '
        'Lbl_HeadChange
        '
        Me.Lbl_HeadChange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_HeadChange.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_HeadChange.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_HeadChange.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_HeadChange.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_HeadChange.Name = "Lbl_HeadChange"
        Me.Lbl_HeadChange.Size = New System.Drawing.Size(288, 20)
        Me.Lbl_HeadChange.TabIndex = 193
        Me.Lbl_HeadChange.Text = "Head Change"
        Me.Lbl_HeadChange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_HeadChange
        '
        Me.Tb_HeadChange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_HeadChange.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_HeadChange.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_HeadChangeCancel, Me.Tb_HeadChangeOK})
        Me.Tb_HeadChange.Location = New System.Drawing.Point(0, 176)
        Me.Tb_HeadChange.Name = "Tb_HeadChange"
        Me.Tb_HeadChange.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_HeadChange.Size = New System.Drawing.Size(286, 27)
        Me.Tb_HeadChange.TabIndex = 189
        Me.Tb_HeadChange.Text = "ToolStrip2"
        '
        'Tb_HeadChangeCancel
        '
        Me.Tb_HeadChangeCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_HeadChangeCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_HeadChangeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_HeadChangeCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_HeadChangeCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_HeadChangeCancel.Image = CType(resources.GetObject("Tb_HeadChangeCancel.Image"), System.Drawing.Image)
        Me.Tb_HeadChangeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_HeadChangeCancel.Name = "Tb_HeadChangeCancel"
        Me.Tb_HeadChangeCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_HeadChangeCancel.Text = "Cance&l"
        '
        'Tb_HeadChangeOK
        '
        Me.Tb_HeadChangeOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_HeadChangeOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_HeadChangeOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_HeadChangeOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_HeadChangeOK.ForeColor = System.Drawing.Color.White
        Me.Tb_HeadChangeOK.Image = CType(resources.GetObject("Tb_HeadChangeOK.Image"), System.Drawing.Image)
        Me.Tb_HeadChangeOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_HeadChangeOK.Name = "Tb_HeadChangeOK"
        Me.Tb_HeadChangeOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_HeadChangeOK.Text = "&Ok"
        '
        'Panel_RateChange
        '
        Me.Panel_RateChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_RateChange.Controls.Add(Me.Tlp_RateChange)
        Me.Panel_RateChange.Controls.Add(Me.Label15)
        Me.Panel_RateChange.Controls.Add(Me.Tb_RateChange)
        Me.Panel_RateChange.Location = New System.Drawing.Point(382, 257)
        Me.Panel_RateChange.Name = "Panel_RateChange"
        Me.Panel_RateChange.Size = New System.Drawing.Size(663, 189)
        Me.Panel_RateChange.TabIndex = 234
        Me.Panel_RateChange.Visible = False
        '
        'Tlp_RateChange
        '
        Me.Tlp_RateChange.AutoSize = True
        Me.Tlp_RateChange.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RateChange.ColumnCount = 11
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_RateChange.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Packing4Find, 10, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Packing3Find, 10, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Packing2Find, 10, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Packing1Find, 10, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_PackingFind, 10, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Weight4Find, 9, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Weight3Find, 9, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Weight2Find, 9, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Weight1Find, 9, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Profit4Find, 8, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Profit3Find, 8, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Profit2Find, 8, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Profit1Find, 8, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_WeightFind, 9, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_ProfitFind, 8, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Cmb_CurrFind, 3, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit4CaptionFind, 1, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit3CaptionFind, 1, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit2CaptionFind, 1, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit1CaptionFind, 1, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_UoM1Find, 2, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_UoM2Find, 2, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_UoM3Find, 2, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_UoM4Find, 2, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Label14, 2, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_MRPFind, 4, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_DiscPriceFind, 5, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_RetailPrice3Find, 4, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_RetailPrice2Find, 4, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_RetailPrice1Find, 4, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_DiscPrice1Find, 5, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_DiscPrice2Find, 5, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_DiscPrice3Find, 5, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_DiscPrice4Find, 5, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_MinSellingFind, 6, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_MinPrice2Find, 6, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_MinPrice3Find, 6, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_MinPrice4Find, 6, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_CostPrice1Find, 7, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_CostPrice2Find, 7, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_CostPrice3Find, 7, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_CostPrice4Find, 7, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_RetailPrice4Find, 4, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_MinPrice1Find, 6, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_CostBoxFind, 7, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit1Find, 0, 1)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit2Find, 0, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit3Find, 0, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_Unit4Find, 0, 4)
        Me.Tlp_RateChange.Controls.Add(Me.Label28, 1, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Lbl_CurrencyFind, 3, 0)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Curr2Find, 3, 2)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Curr3Find, 3, 3)
        Me.Tlp_RateChange.Controls.Add(Me.Txt_Curr4Find, 3, 4)
        Me.Tlp_RateChange.Location = New System.Drawing.Point(3, 26)
        Me.Tlp_RateChange.Name = "Tlp_RateChange"
        Me.Tlp_RateChange.RowCount = 4
        Me.Tlp_RateChange.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RateChange.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RateChange.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RateChange.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RateChange.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RateChange.Size = New System.Drawing.Size(655, 130)
        Me.Tlp_RateChange.TabIndex = 194
        '
        'Txt_Packing4Find
        '
        Me.Txt_Packing4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing4Find.Location = New System.Drawing.Point(603, 107)
        Me.Txt_Packing4Find.Name = "Txt_Packing4Find"
        Me.Txt_Packing4Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Packing4Find.TabIndex = 34
        Me.Txt_Packing4Find.Text = "0"
        Me.Txt_Packing4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Packing3Find
        '
        Me.Txt_Packing3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing3Find.Location = New System.Drawing.Point(603, 81)
        Me.Txt_Packing3Find.Name = "Txt_Packing3Find"
        Me.Txt_Packing3Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Packing3Find.TabIndex = 26
        Me.Txt_Packing3Find.Text = "0"
        Me.Txt_Packing3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Packing2Find
        '
        Me.Txt_Packing2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing2Find.Location = New System.Drawing.Point(603, 55)
        Me.Txt_Packing2Find.Name = "Txt_Packing2Find"
        Me.Txt_Packing2Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Packing2Find.TabIndex = 18
        Me.Txt_Packing2Find.Text = "0"
        Me.Txt_Packing2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Packing1Find
        '
        Me.Txt_Packing1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing1Find.Location = New System.Drawing.Point(603, 29)
        Me.Txt_Packing1Find.Name = "Txt_Packing1Find"
        Me.Txt_Packing1Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Packing1Find.TabIndex = 10
        Me.Txt_Packing1Find.Text = "0"
        Me.Txt_Packing1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_PackingFind
        '
        Me.Lbl_PackingFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_PackingFind.AutoSize = True
        Me.Lbl_PackingFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_PackingFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PackingFind.Location = New System.Drawing.Point(608, 0)
        Me.Lbl_PackingFind.Name = "Lbl_PackingFind"
        Me.Lbl_PackingFind.Size = New System.Drawing.Size(39, 26)
        Me.Lbl_PackingFind.TabIndex = 8004
        Me.Lbl_PackingFind.Text = "Stick Count"
        Me.Lbl_PackingFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Weight4Find
        '
        Me.Txt_Weight4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Weight4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Weight4Find.Location = New System.Drawing.Point(548, 107)
        Me.Txt_Weight4Find.Name = "Txt_Weight4Find"
        Me.Txt_Weight4Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Weight4Find.TabIndex = 33
        Me.Txt_Weight4Find.Text = "0"
        Me.Txt_Weight4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Weight3Find
        '
        Me.Txt_Weight3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Weight3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Weight3Find.Location = New System.Drawing.Point(548, 81)
        Me.Txt_Weight3Find.Name = "Txt_Weight3Find"
        Me.Txt_Weight3Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Weight3Find.TabIndex = 25
        Me.Txt_Weight3Find.Text = "0"
        Me.Txt_Weight3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Weight2Find
        '
        Me.Txt_Weight2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Weight2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Weight2Find.Location = New System.Drawing.Point(548, 55)
        Me.Txt_Weight2Find.Name = "Txt_Weight2Find"
        Me.Txt_Weight2Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Weight2Find.TabIndex = 17
        Me.Txt_Weight2Find.Text = "0"
        Me.Txt_Weight2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Weight1Find
        '
        Me.Txt_Weight1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Weight1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Weight1Find.Location = New System.Drawing.Point(548, 29)
        Me.Txt_Weight1Find.Name = "Txt_Weight1Find"
        Me.Txt_Weight1Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Weight1Find.TabIndex = 9
        Me.Txt_Weight1Find.Text = "0"
        Me.Txt_Weight1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit4Find
        '
        Me.Txt_Profit4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit4Find.Location = New System.Drawing.Point(493, 107)
        Me.Txt_Profit4Find.Name = "Txt_Profit4Find"
        Me.Txt_Profit4Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Profit4Find.TabIndex = 32
        Me.Txt_Profit4Find.Text = "0"
        Me.Txt_Profit4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit3Find
        '
        Me.Txt_Profit3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit3Find.Location = New System.Drawing.Point(493, 81)
        Me.Txt_Profit3Find.Name = "Txt_Profit3Find"
        Me.Txt_Profit3Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Profit3Find.TabIndex = 24
        Me.Txt_Profit3Find.Text = "0"
        Me.Txt_Profit3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit2Find
        '
        Me.Txt_Profit2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit2Find.Location = New System.Drawing.Point(493, 55)
        Me.Txt_Profit2Find.Name = "Txt_Profit2Find"
        Me.Txt_Profit2Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Profit2Find.TabIndex = 16
        Me.Txt_Profit2Find.Text = "0"
        Me.Txt_Profit2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit1Find
        '
        Me.Txt_Profit1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit1Find.Location = New System.Drawing.Point(493, 29)
        Me.Txt_Profit1Find.Name = "Txt_Profit1Find"
        Me.Txt_Profit1Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_Profit1Find.TabIndex = 8
        Me.Txt_Profit1Find.Text = "0"
        Me.Txt_Profit1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_WeightFind
        '
        Me.Lbl_WeightFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_WeightFind.AutoSize = True
        Me.Lbl_WeightFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_WeightFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WeightFind.Location = New System.Drawing.Point(550, 6)
        Me.Lbl_WeightFind.Name = "Lbl_WeightFind"
        Me.Lbl_WeightFind.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_WeightFind.TabIndex = 8003
        Me.Lbl_WeightFind.Text = "Weight"
        Me.Lbl_WeightFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_ProfitFind
        '
        Me.Lbl_ProfitFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_ProfitFind.AutoSize = True
        Me.Lbl_ProfitFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_ProfitFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ProfitFind.Location = New System.Drawing.Point(494, 6)
        Me.Lbl_ProfitFind.Name = "Lbl_ProfitFind"
        Me.Lbl_ProfitFind.Size = New System.Drawing.Size(47, 13)
        Me.Lbl_ProfitFind.TabIndex = 8002
        Me.Lbl_ProfitFind.Text = "Profit %"
        Me.Lbl_ProfitFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmb_CurrFind
        '
        Me.Cmb_CurrFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_CurrFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CurrFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CurrFind.FormattingEnabled = True
        Me.Cmb_CurrFind.Location = New System.Drawing.Point(213, 29)
        Me.Cmb_CurrFind.Name = "Cmb_CurrFind"
        Me.Cmb_CurrFind.Size = New System.Drawing.Size(44, 21)
        Me.Cmb_CurrFind.TabIndex = 2
        '
        'Lbl_Unit4CaptionFind
        '
        Me.Lbl_Unit4CaptionFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit4CaptionFind.AutoSize = True
        Me.Lbl_Unit4CaptionFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit4CaptionFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit4CaptionFind.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Unit4CaptionFind.Name = "Lbl_Unit4CaptionFind"
        Me.Lbl_Unit4CaptionFind.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit4CaptionFind.TabIndex = 13026
        Me.Lbl_Unit4CaptionFind.Text = "Unit 4"
        '
        'Lbl_Unit3CaptionFind
        '
        Me.Lbl_Unit3CaptionFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit3CaptionFind.AutoSize = True
        Me.Lbl_Unit3CaptionFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit3CaptionFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit3CaptionFind.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_Unit3CaptionFind.Name = "Lbl_Unit3CaptionFind"
        Me.Lbl_Unit3CaptionFind.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit3CaptionFind.TabIndex = 13022
        Me.Lbl_Unit3CaptionFind.Text = "Unit 3"
        '
        'Lbl_Unit2CaptionFind
        '
        Me.Lbl_Unit2CaptionFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit2CaptionFind.AutoSize = True
        Me.Lbl_Unit2CaptionFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit2CaptionFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit2CaptionFind.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_Unit2CaptionFind.Name = "Lbl_Unit2CaptionFind"
        Me.Lbl_Unit2CaptionFind.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit2CaptionFind.TabIndex = 8003
        Me.Lbl_Unit2CaptionFind.Text = "Unit 2"
        '
        'Lbl_Unit1CaptionFind
        '
        Me.Lbl_Unit1CaptionFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit1CaptionFind.AutoSize = True
        Me.Lbl_Unit1CaptionFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit1CaptionFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit1CaptionFind.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Unit1CaptionFind.Name = "Lbl_Unit1CaptionFind"
        Me.Lbl_Unit1CaptionFind.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit1CaptionFind.TabIndex = 8001
        Me.Lbl_Unit1CaptionFind.Text = "Unit 1"
        '
        'Txt_UoM1Find
        '
        Me.Txt_UoM1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM1Find.Location = New System.Drawing.Point(128, 29)
        Me.Txt_UoM1Find.Name = "Txt_UoM1Find"
        Me.Txt_UoM1Find.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM1Find.TabIndex = 1
        Me.Txt_UoM1Find.Text = "Each"
        Me.Txt_UoM1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_UoM2Find
        '
        Me.Txt_UoM2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM2Find.Location = New System.Drawing.Point(128, 55)
        Me.Txt_UoM2Find.Name = "Txt_UoM2Find"
        Me.Txt_UoM2Find.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM2Find.TabIndex = 11
        Me.Txt_UoM2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_UoM3Find
        '
        Me.Txt_UoM3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM3Find.Location = New System.Drawing.Point(128, 81)
        Me.Txt_UoM3Find.Name = "Txt_UoM3Find"
        Me.Txt_UoM3Find.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM3Find.TabIndex = 19
        Me.Txt_UoM3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_UoM4Find
        '
        Me.Txt_UoM4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM4Find.Location = New System.Drawing.Point(128, 107)
        Me.Txt_UoM4Find.Name = "Txt_UoM4Find"
        Me.Txt_UoM4Find.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM4Find.TabIndex = 27
        Me.Txt_UoM4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(129, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 26)
        Me.Label14.TabIndex = 8001
        Me.Label14.Text = "Unit of Measurement"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_MRPFind
        '
        Me.Lbl_MRPFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_MRPFind.AutoSize = True
        Me.Lbl_MRPFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_MRPFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MRPFind.Location = New System.Drawing.Point(269, 0)
        Me.Lbl_MRPFind.Name = "Lbl_MRPFind"
        Me.Lbl_MRPFind.Size = New System.Drawing.Size(36, 26)
        Me.Lbl_MRPFind.TabIndex = 8001
        Me.Lbl_MRPFind.Text = "Retail Price"
        Me.Lbl_MRPFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_DiscPriceFind
        '
        Me.Lbl_DiscPriceFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_DiscPriceFind.AutoSize = True
        Me.Lbl_DiscPriceFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_DiscPriceFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscPriceFind.Location = New System.Drawing.Point(327, 0)
        Me.Lbl_DiscPriceFind.Name = "Lbl_DiscPriceFind"
        Me.Lbl_DiscPriceFind.Size = New System.Drawing.Size(31, 26)
        Me.Lbl_DiscPriceFind.TabIndex = 8001
        Me.Lbl_DiscPriceFind.Text = "Disc. Price"
        Me.Lbl_DiscPriceFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_RetailPrice3Find
        '
        Me.Txt_RetailPrice3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice3Find.Location = New System.Drawing.Point(263, 81)
        Me.Txt_RetailPrice3Find.Name = "Txt_RetailPrice3Find"
        Me.Txt_RetailPrice3Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_RetailPrice3Find.TabIndex = 20
        Me.Txt_RetailPrice3Find.Text = "0"
        Me.Txt_RetailPrice3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_RetailPrice2Find
        '
        Me.Txt_RetailPrice2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice2Find.Location = New System.Drawing.Point(263, 55)
        Me.Txt_RetailPrice2Find.Name = "Txt_RetailPrice2Find"
        Me.Txt_RetailPrice2Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_RetailPrice2Find.TabIndex = 12
        Me.Txt_RetailPrice2Find.Text = "0"
        Me.Txt_RetailPrice2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_RetailPrice1Find
        '
        Me.Txt_RetailPrice1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice1Find.Location = New System.Drawing.Point(263, 29)
        Me.Txt_RetailPrice1Find.Name = "Txt_RetailPrice1Find"
        Me.Txt_RetailPrice1Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_RetailPrice1Find.TabIndex = 4
        Me.Txt_RetailPrice1Find.Text = "0"
        Me.Txt_RetailPrice1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice1Find
        '
        Me.Txt_DiscPrice1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice1Find.Location = New System.Drawing.Point(318, 29)
        Me.Txt_DiscPrice1Find.Name = "Txt_DiscPrice1Find"
        Me.Txt_DiscPrice1Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_DiscPrice1Find.TabIndex = 5
        Me.Txt_DiscPrice1Find.Text = "0"
        Me.Txt_DiscPrice1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice2Find
        '
        Me.Txt_DiscPrice2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice2Find.Location = New System.Drawing.Point(318, 55)
        Me.Txt_DiscPrice2Find.Name = "Txt_DiscPrice2Find"
        Me.Txt_DiscPrice2Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_DiscPrice2Find.TabIndex = 13
        Me.Txt_DiscPrice2Find.Text = "0"
        Me.Txt_DiscPrice2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice3Find
        '
        Me.Txt_DiscPrice3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice3Find.Location = New System.Drawing.Point(318, 81)
        Me.Txt_DiscPrice3Find.Name = "Txt_DiscPrice3Find"
        Me.Txt_DiscPrice3Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_DiscPrice3Find.TabIndex = 21
        Me.Txt_DiscPrice3Find.Text = "0"
        Me.Txt_DiscPrice3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_DiscPrice4Find
        '
        Me.Txt_DiscPrice4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_DiscPrice4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_DiscPrice4Find.Location = New System.Drawing.Point(318, 107)
        Me.Txt_DiscPrice4Find.Name = "Txt_DiscPrice4Find"
        Me.Txt_DiscPrice4Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_DiscPrice4Find.TabIndex = 29
        Me.Txt_DiscPrice4Find.Text = "0"
        Me.Txt_DiscPrice4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_MinSellingFind
        '
        Me.Lbl_MinSellingFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_MinSellingFind.AutoSize = True
        Me.Lbl_MinSellingFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_MinSellingFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MinSellingFind.Location = New System.Drawing.Point(385, 0)
        Me.Lbl_MinSellingFind.Name = "Lbl_MinSellingFind"
        Me.Lbl_MinSellingFind.Size = New System.Drawing.Size(31, 26)
        Me.Lbl_MinSellingFind.TabIndex = 8001
        Me.Lbl_MinSellingFind.Text = "Min. Price"
        Me.Lbl_MinSellingFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_MinPrice2Find
        '
        Me.Txt_MinPrice2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice2Find.Location = New System.Drawing.Point(374, 55)
        Me.Txt_MinPrice2Find.Name = "Txt_MinPrice2Find"
        Me.Txt_MinPrice2Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_MinPrice2Find.TabIndex = 14
        Me.Txt_MinPrice2Find.Text = "0"
        Me.Txt_MinPrice2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MinPrice3Find
        '
        Me.Txt_MinPrice3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice3Find.Location = New System.Drawing.Point(374, 81)
        Me.Txt_MinPrice3Find.Name = "Txt_MinPrice3Find"
        Me.Txt_MinPrice3Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_MinPrice3Find.TabIndex = 22
        Me.Txt_MinPrice3Find.Text = "0"
        Me.Txt_MinPrice3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MinPrice4Find
        '
        Me.Txt_MinPrice4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice4Find.Location = New System.Drawing.Point(374, 107)
        Me.Txt_MinPrice4Find.Name = "Txt_MinPrice4Find"
        Me.Txt_MinPrice4Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_MinPrice4Find.TabIndex = 30
        Me.Txt_MinPrice4Find.Text = "0"
        Me.Txt_MinPrice4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice1Find
        '
        Me.Txt_CostPrice1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice1Find.Location = New System.Drawing.Point(434, 29)
        Me.Txt_CostPrice1Find.Name = "Txt_CostPrice1Find"
        Me.Txt_CostPrice1Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_CostPrice1Find.TabIndex = 7
        Me.Txt_CostPrice1Find.Text = "0"
        Me.Txt_CostPrice1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice2Find
        '
        Me.Txt_CostPrice2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice2Find.Location = New System.Drawing.Point(434, 55)
        Me.Txt_CostPrice2Find.Name = "Txt_CostPrice2Find"
        Me.Txt_CostPrice2Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_CostPrice2Find.TabIndex = 15
        Me.Txt_CostPrice2Find.Text = "0"
        Me.Txt_CostPrice2Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice3Find
        '
        Me.Txt_CostPrice3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice3Find.Location = New System.Drawing.Point(434, 81)
        Me.Txt_CostPrice3Find.Name = "Txt_CostPrice3Find"
        Me.Txt_CostPrice3Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_CostPrice3Find.TabIndex = 23
        Me.Txt_CostPrice3Find.Text = "0"
        Me.Txt_CostPrice3Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_CostPrice4Find
        '
        Me.Txt_CostPrice4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_CostPrice4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_CostPrice4Find.Location = New System.Drawing.Point(434, 107)
        Me.Txt_CostPrice4Find.Name = "Txt_CostPrice4Find"
        Me.Txt_CostPrice4Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_CostPrice4Find.TabIndex = 31
        Me.Txt_CostPrice4Find.Text = "0"
        Me.Txt_CostPrice4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_RetailPrice4Find
        '
        Me.Txt_RetailPrice4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RetailPrice4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RetailPrice4Find.Location = New System.Drawing.Point(263, 107)
        Me.Txt_RetailPrice4Find.Name = "Txt_RetailPrice4Find"
        Me.Txt_RetailPrice4Find.Size = New System.Drawing.Size(49, 22)
        Me.Txt_RetailPrice4Find.TabIndex = 28
        Me.Txt_RetailPrice4Find.Text = "0"
        Me.Txt_RetailPrice4Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MinPrice1Find
        '
        Me.Txt_MinPrice1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MinPrice1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MinPrice1Find.Location = New System.Drawing.Point(374, 29)
        Me.Txt_MinPrice1Find.Name = "Txt_MinPrice1Find"
        Me.Txt_MinPrice1Find.Size = New System.Drawing.Size(50, 22)
        Me.Txt_MinPrice1Find.TabIndex = 6
        Me.Txt_MinPrice1Find.Text = "0"
        Me.Txt_MinPrice1Find.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_CostBoxFind
        '
        Me.Lbl_CostBoxFind.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_CostBoxFind.AutoSize = True
        Me.Lbl_CostBoxFind.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_CostBoxFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CostBoxFind.Location = New System.Drawing.Point(445, 0)
        Me.Lbl_CostBoxFind.Name = "Lbl_CostBoxFind"
        Me.Lbl_CostBoxFind.Size = New System.Drawing.Size(31, 26)
        Me.Lbl_CostBoxFind.TabIndex = 8001
        Me.Lbl_CostBoxFind.Text = "Cost Price"
        Me.Lbl_CostBoxFind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Unit1Find
        '
        Me.Lbl_Unit1Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit1Find.AutoSize = True
        Me.Lbl_Unit1Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit1Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit1Find.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Unit1Find.Name = "Lbl_Unit1Find"
        Me.Lbl_Unit1Find.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit1Find.TabIndex = 8001
        Me.Lbl_Unit1Find.Text = "0"
        '
        'Lbl_Unit2Find
        '
        Me.Lbl_Unit2Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit2Find.AutoSize = True
        Me.Lbl_Unit2Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit2Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit2Find.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_Unit2Find.Name = "Lbl_Unit2Find"
        Me.Lbl_Unit2Find.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit2Find.TabIndex = 8001
        Me.Lbl_Unit2Find.Text = "0"
        '
        'Lbl_Unit3Find
        '
        Me.Lbl_Unit3Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit3Find.AutoSize = True
        Me.Lbl_Unit3Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit3Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit3Find.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_Unit3Find.Name = "Lbl_Unit3Find"
        Me.Lbl_Unit3Find.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit3Find.TabIndex = 8001
        Me.Lbl_Unit3Find.Text = "0"
        '
        'Lbl_Unit4Find
        '
        Me.Lbl_Unit4Find.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit4Find.AutoSize = True
        Me.Lbl_Unit4Find.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit4Find.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit4Find.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Unit4Find.Name = "Lbl_Unit4Find"
        Me.Lbl_Unit4Find.Size = New System.Drawing.Size(1, 13)
        Me.Lbl_Unit4Find.TabIndex = 8001
        Me.Lbl_Unit4Find.Text = "0"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.AutoSize = True
    End Sub

End Class
