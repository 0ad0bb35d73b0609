Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        '
        'Lbl_FormCaption
        '
        Me.Lbl_FormCaption.Size = New System.Drawing.Size(1812, 34)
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
        Me.Tb_Main.Location = New System.Drawing.Point(1750, -2)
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
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(5, 84)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tb_Tvw)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Cmd_Refresh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tvw_COA)
        Me.SplitContainer1.Panel1MinSize = 0
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.Tab_Main)
        Me.SplitContainer1.Size = New System.Drawing.Size(1807, 711)
        Me.SplitContainer1.SplitterDistance = 351
        Me.SplitContainer1.TabIndex = 13066
        '
        'Tb_Tvw
        '
        Me.Tb_Tvw.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Tvw.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Tvw.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_TvwSelectAll, Me.Tb_TvwSelectNone, Me.ToolStripSeparator2, Me.Tb_TvwChangePrice})
        Me.Tb_Tvw.Location = New System.Drawing.Point(0, 686)
        Me.Tb_Tvw.Name = "Tb_Tvw"
        Me.Tb_Tvw.Padding = New System.Windows.Forms.Padding(0)
        Me.Tb_Tvw.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Tvw.Size = New System.Drawing.Size(351, 25)
        Me.Tb_Tvw.TabIndex = 234
        Me.Tb_Tvw.Text = "ToolStrip2"
        '
        'Tb_TvwSelectAll
        '
        Me.Tb_TvwSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_TvwSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TvwSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TvwSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_TvwSelectAll.Image = CType(resources.GetObject("Tb_TvwSelectAll.Image"), System.Drawing.Image)
        Me.Tb_TvwSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TvwSelectAll.Name = "Tb_TvwSelectAll"
        Me.Tb_TvwSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_TvwSelectAll.Text = "Select &All"
        '
        'Tb_TvwSelectNone
        '
        Me.Tb_TvwSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_TvwSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TvwSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TvwSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_TvwSelectNone.Image = CType(resources.GetObject("Tb_TvwSelectNone.Image"), System.Drawing.Image)
        Me.Tb_TvwSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TvwSelectNone.Name = "Tb_TvwSelectNone"
        Me.Tb_TvwSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_TvwSelectNone.Text = "Select N&one"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_TvwChangePrice
        '
        Me.Tb_TvwChangePrice.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Tb_TvwChangePrice.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_TvwChangePrice.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_TvwChangePrice.ForeColor = System.Drawing.Color.Black
        Me.Tb_TvwChangePrice.Image = CType(resources.GetObject("Tb_TvwChangePrice.Image"), System.Drawing.Image)
        Me.Tb_TvwChangePrice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_TvwChangePrice.Name = "Tb_TvwChangePrice"
        Me.Tb_TvwChangePrice.Size = New System.Drawing.Size(83, 22)
        Me.Tb_TvwChangePrice.Text = "Change Prices"
        '
        'Tab_Main
        '
        Me.Tab_Main.Controls.Add(Me.Tab_mainEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_Receipes)
        Me.Tab_Main.Controls.Add(Me.Tab_Receipes2)
        Me.Tab_Main.Controls.Add(Me.Tab_OpeningBalance)
        Me.Tab_Main.Controls.Add(Me.Tab_MaintenanceParameters)
        Me.Tab_Main.Controls.Add(Me.Tab_NatureOfComplain)
        Me.Tab_Main.Controls.Add(Me.Tab_SpareParts)
        Me.Tab_Main.Controls.Add(Me.Tab_ApplicableInArticle)
        Me.Tab_Main.Controls.Add(Me.Tab_Description)
        Me.Tab_Main.Controls.Add(Me.Tab_SchTO)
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
        Me.Tab_Main.Size = New System.Drawing.Size(1452, 711)
        Me.Tab_Main.TabIndex = 66
        '
        'Tab_mainEntry
        '
        Me.Tab_mainEntry.BackColor = System.Drawing.Color.White
        Me.Tab_mainEntry.Controls.Add(Me.Panel_Pics)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_Units)
        Me.Tab_mainEntry.Controls.Add(Me.Panel_Params)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp_Sizes)
        Me.Tab_mainEntry.Controls.Add(Me.barcode)
        Me.Tab_mainEntry.Controls.Add(Me.Grd_ItemScanCodes)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp0)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp2)
        Me.Tab_mainEntry.Controls.Add(Me.Tlp1)
        Me.Tab_mainEntry.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Tab_mainEntry.AutoScroll = True
        Me.Tab_mainEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainEntry.Name = "Tab_mainEntry"
        Me.Tab_mainEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainEntry.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_mainEntry.TabIndex = 0
        Me.Tab_mainEntry.Text = "Entry"
        Me.Tab_mainEntry.UseVisualStyleBackColor = True
        '
        'Panel_Pics
        '
        Me.Panel_Pics.AutoSize = True
        Me.Panel_Pics.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel_Pics.Controls.Add(Me.Pic_Pics)
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(684, 154)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(302, 336)
        Me.Panel_Pics.TabIndex = 13064
        '
        'Pic_Pics
        '
        Me.Pic_Pics.Location = New System.Drawing.Point(3, 155)
        Me.Pic_Pics.Name = "Pic_Pics"
        Me.Pic_Pics.Size = New System.Drawing.Size(296, 178)
        Me.Pic_Pics.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pic_Pics.TabIndex = 5009
        Me.Pic_Pics.TabStop = False
        '
        'Tb_Pics
        '
        Me.Tb_Pics.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Pics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Pics.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Pics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_PicsAdd, Me.Tb_PicsDelete, Me.Tb_PicsDownload})
        Me.Tb_Pics.Location = New System.Drawing.Point(150, 4)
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
        Me.Grd_Pics.Size = New System.Drawing.Size(296, 121)
        Me.Grd_Pics.TabIndex = 5006
        '
        'Lbl_Pics
        '
        Me.Lbl_Pics.BackColor = System.Drawing.Color.Gold
        Me.Lbl_Pics.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_Pics.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_Pics.Location = New System.Drawing.Point(4, 5)
        Me.Lbl_Pics.Name = "Lbl_Pics"
        Me.Lbl_Pics.Size = New System.Drawing.Size(295, 24)
        Me.Lbl_Pics.TabIndex = 5008
        Me.Lbl_Pics.Text = "Attachments"
        Me.Lbl_Pics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tlp_Units
        '
        Me.Tlp_Units.AutoSize = True
        Me.Tlp_Units.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Units.ColumnCount = 18
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.Tlp_Units.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_Units.Controls.Add(Me.Txt_MaxPrice4, 6, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_MaxPrice3, 6, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_MaxPrice2, 6, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_MaxPrice1, 6, 1)
        Me.Tlp_Units.Controls.Add(Me.Lbl_MaxSelling, 6, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_KgRatio1, 5, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_KgRatio2, 5, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_KgRatio3, 5, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_KgRatio4, 5, 4)
        Me.Tlp_Units.Controls.Add(Me.Lbl_KgRatio, 5, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_ReOrderQty4, 16, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_ReOrderQty3, 16, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_ReOrderQty2, 16, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_ReOrderQty1, 16, 1)
        Me.Tlp_Units.Controls.Add(Me.Lbl_ReOrderQty, 16, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_Packing4, 15, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_Packing3, 15, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_Packing2, 15, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_Packing1, 15, 1)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Packing, 15, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightGross4, 14, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightGross3, 14, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightGross2, 14, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightGross1, 14, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_Profit4, 11, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_Profit3, 11, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_Profit2, 11, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_Profit1, 11, 1)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Profit, 11, 0)
        Me.Tlp_Units.Controls.Add(Me.Lbl_WeightGross, 14, 0)
        Me.Tlp_Units.Controls.Add(Me.Cmd_ScanCodesUnit1, 17, 1)
        Me.Tlp_Units.Controls.Add(Me.Cmb_Curr, 3, 1)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit4Caption, 1, 4)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit3Caption, 1, 3)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit2Caption, 1, 2)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit1Caption, 1, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_UoM1, 2, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_UoM2, 2, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_UoM3, 2, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_UoM4, 2, 4)
        Me.Tlp_Units.Controls.Add(Me.Label8, 2, 0)
        Me.Tlp_Units.Controls.Add(Me.Label12, 4, 0)
        Me.Tlp_Units.Controls.Add(Me.Lbl_MRP, 8, 0)
        Me.Tlp_Units.Controls.Add(Me.Lbl_DiscPrice, 9, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_Multiplier4, 4, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_Multiplier3, 4, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_Multiplier2, 4, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_Multiplier1, 4, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_RetailPrice3, 8, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_RetailPrice2, 8, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_RetailPrice1, 8, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_DiscPrice1, 9, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_DiscPrice2, 9, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_DiscPrice3, 9, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_DiscPrice4, 9, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_CostPrice1, 10, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_CostPrice2, 10, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_CostPrice3, 10, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_CostPrice4, 10, 4)
        Me.Tlp_Units.Controls.Add(Me.Txt_RetailPrice4, 8, 4)
        Me.Tlp_Units.Controls.Add(Me.Lbl_CostBox, 10, 0)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit1, 0, 1)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit2, 0, 2)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit3, 0, 3)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Unit4, 0, 4)
        Me.Tlp_Units.Controls.Add(Me.Lbl_ScanCodes, 17, 0)
        Me.Tlp_Units.Controls.Add(Me.Cmd_ScanCodesUnit2, 17, 2)
        Me.Tlp_Units.Controls.Add(Me.Cmd_ScanCodesUnit3, 17, 3)
        Me.Tlp_Units.Controls.Add(Me.Cmd_ScanCodesUnit4, 17, 4)
        Me.Tlp_Units.Controls.Add(Me.Label3, 1, 0)
        Me.Tlp_Units.Controls.Add(Me.Lbl_Currency, 3, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_Curr2, 3, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_Curr3, 3, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_Curr4, 3, 4)
        Me.Tlp_Units.Controls.Add(Me.Lbl_WeightNet, 12, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightNet1, 12, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightNet2, 12, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightNet3, 12, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightNet4, 12, 4)
        Me.Tlp_Units.Controls.Add(Me.Lbl_WeightTare, 13, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightTare1, 13, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightTare2, 13, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightTare3, 13, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_WeightTare4, 13, 4)
        Me.Tlp_Units.Controls.Add(Me.Lbl_MinSelling, 7, 0)
        Me.Tlp_Units.Controls.Add(Me.Txt_MinPrice1, 7, 1)
        Me.Tlp_Units.Controls.Add(Me.Txt_MinPrice2, 7, 2)
        Me.Tlp_Units.Controls.Add(Me.Txt_MinPrice3, 7, 3)
        Me.Tlp_Units.Controls.Add(Me.Txt_MinPrice4, 7, 4)
        Me.Tlp_Units.Location = New System.Drawing.Point(222, 535)
        Me.Tlp_Units.Name = "Tlp_Units"
        Me.Tlp_Units.RowCount = 4
        Me.Tlp_Units.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Units.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Units.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Units.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Units.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Units.Size = New System.Drawing.Size(1495, 130)
        Me.Tlp_Units.TabIndex = 3
        '
        'Txt_MaxPrice4
        '
        Me.Txt_MaxPrice4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MaxPrice4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MaxPrice4.Location = New System.Drawing.Point(403, 107)
        Me.Txt_MaxPrice4.Name = "Txt_MaxPrice4"
        Me.Txt_MaxPrice4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MaxPrice4.TabIndex = 47
        Me.Txt_MaxPrice4.Text = "0"
        Me.Txt_MaxPrice4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MaxPrice3
        '
        Me.Txt_MaxPrice3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MaxPrice3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MaxPrice3.Location = New System.Drawing.Point(403, 81)
        Me.Txt_MaxPrice3.Name = "Txt_MaxPrice3"
        Me.Txt_MaxPrice3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MaxPrice3.TabIndex = 33
        Me.Txt_MaxPrice3.Text = "0"
        Me.Txt_MaxPrice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MaxPrice2
        '
        Me.Txt_MaxPrice2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MaxPrice2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MaxPrice2.Location = New System.Drawing.Point(403, 55)
        Me.Txt_MaxPrice2.Name = "Txt_MaxPrice2"
        Me.Txt_MaxPrice2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MaxPrice2.TabIndex = 19
        Me.Txt_MaxPrice2.Text = "0"
        Me.Txt_MaxPrice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_MaxPrice1
        '
        Me.Txt_MaxPrice1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_MaxPrice1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_MaxPrice1.Location = New System.Drawing.Point(403, 29)
        Me.Txt_MaxPrice1.Name = "Txt_MaxPrice1"
        Me.Txt_MaxPrice1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_MaxPrice1.TabIndex = 5
        Me.Txt_MaxPrice1.Text = "0"
        Me.Txt_MaxPrice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_MaxSelling
        '
        Me.Lbl_MaxSelling.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_MaxSelling.AutoSize = True
        Me.Lbl_MaxSelling.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_MaxSelling.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MaxSelling.Location = New System.Drawing.Point(424, 6)
        Me.Lbl_MaxSelling.Name = "Lbl_MaxSelling"
        Me.Lbl_MaxSelling.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_MaxSelling.TabIndex = 13066
        Me.Lbl_MaxSelling.Text = "Max. Price"
        Me.Lbl_MaxSelling.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_KgRatio1
        '
        Me.Txt_KgRatio1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_KgRatio1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_KgRatio1.Location = New System.Drawing.Point(344, 29)
        Me.Txt_KgRatio1.Name = "Txt_KgRatio1"
        Me.Txt_KgRatio1.Size = New System.Drawing.Size(49, 22)
        Me.Txt_KgRatio1.TabIndex = 4
        Me.Txt_KgRatio1.Text = "0"
        Me.Txt_KgRatio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_KgRatio2
        '
        Me.Txt_KgRatio2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_KgRatio2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_KgRatio2.Location = New System.Drawing.Point(344, 55)
        Me.Txt_KgRatio2.Name = "Txt_KgRatio2"
        Me.Txt_KgRatio2.Size = New System.Drawing.Size(49, 22)
        Me.Txt_KgRatio2.TabIndex = 18
        Me.Txt_KgRatio2.Text = "0"
        Me.Txt_KgRatio2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_KgRatio3
        '
        Me.Txt_KgRatio3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_KgRatio3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_KgRatio3.Location = New System.Drawing.Point(344, 81)
        Me.Txt_KgRatio3.Name = "Txt_KgRatio3"
        Me.Txt_KgRatio3.Size = New System.Drawing.Size(49, 22)
        Me.Txt_KgRatio3.TabIndex = 32
        Me.Txt_KgRatio3.Text = "0"
        Me.Txt_KgRatio3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_KgRatio4
        '
        Me.Txt_KgRatio4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_KgRatio4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_KgRatio4.Location = New System.Drawing.Point(344, 107)
        Me.Txt_KgRatio4.Name = "Txt_KgRatio4"
        Me.Txt_KgRatio4.Size = New System.Drawing.Size(49, 22)
        Me.Txt_KgRatio4.TabIndex = 46
        Me.Txt_KgRatio4.Text = "0"
        Me.Txt_KgRatio4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_KgRatio
        '
        Me.Lbl_KgRatio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_KgRatio.AutoSize = True
        Me.Lbl_KgRatio.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_KgRatio.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_KgRatio.Location = New System.Drawing.Point(344, 6)
        Me.Lbl_KgRatio.Name = "Lbl_KgRatio"
        Me.Lbl_KgRatio.Size = New System.Drawing.Size(53, 13)
        Me.Lbl_KgRatio.TabIndex = 13066
        Me.Lbl_KgRatio.Text = "Kg. Ratio"
        Me.Lbl_KgRatio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_ReOrderQty4
        '
        Me.Txt_ReOrderQty4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_ReOrderQty4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_ReOrderQty4.Location = New System.Drawing.Point(1368, 107)
        Me.Txt_ReOrderQty4.Name = "Txt_ReOrderQty4"
        Me.Txt_ReOrderQty4.Size = New System.Drawing.Size(44, 22)
        Me.Txt_ReOrderQty4.TabIndex = 57
        Me.Txt_ReOrderQty4.Text = "0"
        Me.Txt_ReOrderQty4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_ReOrderQty3
        '
        Me.Txt_ReOrderQty3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_ReOrderQty3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_ReOrderQty3.Location = New System.Drawing.Point(1368, 81)
        Me.Txt_ReOrderQty3.Name = "Txt_ReOrderQty3"
        Me.Txt_ReOrderQty3.Size = New System.Drawing.Size(44, 22)
        Me.Txt_ReOrderQty3.TabIndex = 43
        Me.Txt_ReOrderQty3.Text = "0"
        Me.Txt_ReOrderQty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_ReOrderQty2
        '
        Me.Txt_ReOrderQty2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_ReOrderQty2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_ReOrderQty2.Location = New System.Drawing.Point(1368, 55)
        Me.Txt_ReOrderQty2.Name = "Txt_ReOrderQty2"
        Me.Txt_ReOrderQty2.Size = New System.Drawing.Size(44, 22)
        Me.Txt_ReOrderQty2.TabIndex = 29
        Me.Txt_ReOrderQty2.Text = "0"
        Me.Txt_ReOrderQty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_ReOrderQty1
        '
        Me.Txt_ReOrderQty1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_ReOrderQty1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_ReOrderQty1.Location = New System.Drawing.Point(1368, 29)
        Me.Txt_ReOrderQty1.Name = "Txt_ReOrderQty1"
        Me.Txt_ReOrderQty1.Size = New System.Drawing.Size(44, 22)
        Me.Txt_ReOrderQty1.TabIndex = 15
        Me.Txt_ReOrderQty1.Text = "0"
        Me.Txt_ReOrderQty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_ReOrderQty
        '
        Me.Lbl_ReOrderQty.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_ReOrderQty.AutoSize = True
        Me.Lbl_ReOrderQty.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_ReOrderQty.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ReOrderQty.Location = New System.Drawing.Point(1365, 0)
        Me.Lbl_ReOrderQty.Name = "Lbl_ReOrderQty"
        Me.Lbl_ReOrderQty.Size = New System.Drawing.Size(50, 26)
        Me.Lbl_ReOrderQty.TabIndex = 13065
        Me.Lbl_ReOrderQty.Text = "ReOrder Qty"
        Me.Lbl_ReOrderQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Packing4
        '
        Me.Txt_Packing4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing4.Location = New System.Drawing.Point(1311, 107)
        Me.Txt_Packing4.Name = "Txt_Packing4"
        Me.Txt_Packing4.Size = New System.Drawing.Size(44, 22)
        Me.Txt_Packing4.TabIndex = 56
        Me.Txt_Packing4.Text = "0"
        Me.Txt_Packing4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Packing3
        '
        Me.Txt_Packing3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing3.Location = New System.Drawing.Point(1311, 81)
        Me.Txt_Packing3.Name = "Txt_Packing3"
        Me.Txt_Packing3.Size = New System.Drawing.Size(44, 22)
        Me.Txt_Packing3.TabIndex = 42
        Me.Txt_Packing3.Text = "0"
        Me.Txt_Packing3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Packing2
        '
        Me.Txt_Packing2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing2.Location = New System.Drawing.Point(1311, 55)
        Me.Txt_Packing2.Name = "Txt_Packing2"
        Me.Txt_Packing2.Size = New System.Drawing.Size(44, 22)
        Me.Txt_Packing2.TabIndex = 28
        Me.Txt_Packing2.Text = "0"
        Me.Txt_Packing2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Packing1
        '
        Me.Txt_Packing1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Packing1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Packing1.Location = New System.Drawing.Point(1311, 29)
        Me.Txt_Packing1.Name = "Txt_Packing1"
        Me.Txt_Packing1.Size = New System.Drawing.Size(44, 22)
        Me.Txt_Packing1.TabIndex = 14
        Me.Txt_Packing1.Text = "0"
        Me.Txt_Packing1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Packing
        '
        Me.Lbl_Packing.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Packing.AutoSize = True
        Me.Lbl_Packing.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Packing.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Packing.Location = New System.Drawing.Point(1313, 0)
        Me.Lbl_Packing.Name = "Lbl_Packing"
        Me.Lbl_Packing.Size = New System.Drawing.Size(39, 26)
        Me.Lbl_Packing.TabIndex = 8003
        Me.Lbl_Packing.Text = "Stick Count"
        Me.Lbl_Packing.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_WeightGross4
        '
        Me.Txt_WeightGross4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightGross4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightGross4.Location = New System.Drawing.Point(1205, 107)
        Me.Txt_WeightGross4.Name = "Txt_WeightGross4"
        Me.Txt_WeightGross4.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightGross4.TabIndex = 55
        Me.Txt_WeightGross4.Text = "0"
        Me.Txt_WeightGross4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightGross3
        '
        Me.Txt_WeightGross3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightGross3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightGross3.Location = New System.Drawing.Point(1205, 81)
        Me.Txt_WeightGross3.Name = "Txt_WeightGross3"
        Me.Txt_WeightGross3.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightGross3.TabIndex = 41
        Me.Txt_WeightGross3.Text = "0"
        Me.Txt_WeightGross3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightGross2
        '
        Me.Txt_WeightGross2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightGross2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightGross2.Location = New System.Drawing.Point(1205, 55)
        Me.Txt_WeightGross2.Name = "Txt_WeightGross2"
        Me.Txt_WeightGross2.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightGross2.TabIndex = 27
        Me.Txt_WeightGross2.Text = "0"
        Me.Txt_WeightGross2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_WeightGross1
        '
        Me.Txt_WeightGross1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_WeightGross1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_WeightGross1.Location = New System.Drawing.Point(1205, 29)
        Me.Txt_WeightGross1.Name = "Txt_WeightGross1"
        Me.Txt_WeightGross1.Size = New System.Drawing.Size(100, 22)
        Me.Txt_WeightGross1.TabIndex = 13
        Me.Txt_WeightGross1.Text = "0"
        Me.Txt_WeightGross1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit4
        '
        Me.Txt_Profit4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit4.Location = New System.Drawing.Point(933, 107)
        Me.Txt_Profit4.Name = "Txt_Profit4"
        Me.Txt_Profit4.Size = New System.Drawing.Size(50, 22)
        Me.Txt_Profit4.TabIndex = 52
        Me.Txt_Profit4.Text = "0"
        Me.Txt_Profit4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit3
        '
        Me.Txt_Profit3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit3.Location = New System.Drawing.Point(933, 81)
        Me.Txt_Profit3.Name = "Txt_Profit3"
        Me.Txt_Profit3.Size = New System.Drawing.Size(50, 22)
        Me.Txt_Profit3.TabIndex = 38
        Me.Txt_Profit3.Text = "0"
        Me.Txt_Profit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit2
        '
        Me.Txt_Profit2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit2.Location = New System.Drawing.Point(933, 55)
        Me.Txt_Profit2.Name = "Txt_Profit2"
        Me.Txt_Profit2.Size = New System.Drawing.Size(50, 22)
        Me.Txt_Profit2.TabIndex = 24
        Me.Txt_Profit2.Text = "0"
        Me.Txt_Profit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Profit1
        '
        Me.Txt_Profit1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Profit1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Profit1.Location = New System.Drawing.Point(933, 29)
        Me.Txt_Profit1.Name = "Txt_Profit1"
        Me.Txt_Profit1.Size = New System.Drawing.Size(50, 22)
        Me.Txt_Profit1.TabIndex = 10
        Me.Txt_Profit1.Text = "0"
        Me.Txt_Profit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Profit
        '
        Me.Lbl_Profit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Profit.AutoSize = True
        Me.Lbl_Profit.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Profit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Profit.Location = New System.Drawing.Point(936, 6)
        Me.Lbl_Profit.Name = "Lbl_Profit"
        Me.Lbl_Profit.Size = New System.Drawing.Size(47, 13)
        Me.Lbl_Profit.TabIndex = 8002
        Me.Lbl_Profit.Text = "Profit %"
        Me.Lbl_Profit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_WeightGross
        '
        Me.Lbl_WeightGross.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_WeightGross.AutoSize = True
        Me.Lbl_WeightGross.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_WeightGross.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_WeightGross.Location = New System.Drawing.Point(1216, 6)
        Me.Lbl_WeightGross.Name = "Lbl_WeightGross"
        Me.Lbl_WeightGross.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_WeightGross.TabIndex = 8002
        Me.Lbl_WeightGross.Text = "Weight Gross"
        Me.Lbl_WeightGross.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ScanCodesUnit1
        '
        Me.Cmd_ScanCodesUnit1.AutoSize = True
        Me.Cmd_ScanCodesUnit1.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ScanCodesUnit1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ScanCodesUnit1.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ScanCodesUnit1.ForeColor = System.Drawing.Color.White
        Me.Cmd_ScanCodesUnit1.Location = New System.Drawing.Point(1426, 29)
        Me.Cmd_ScanCodesUnit1.Name = "Cmd_ScanCodesUnit1"
        Me.Cmd_ScanCodesUnit1.Size = New System.Drawing.Size(27, 20)
        Me.Cmd_ScanCodesUnit1.TabIndex = 14
        Me.Cmd_ScanCodesUnit1.Text = ". . ."
        Me.Cmd_ScanCodesUnit1.UseVisualStyleBackColor = False
        '
        'Cmb_Curr
        '
        Me.Cmb_Curr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Curr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Curr.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Curr.FormattingEnabled = True
        Me.Cmb_Curr.Location = New System.Drawing.Point(213, 29)
        Me.Cmb_Curr.Name = "Cmb_Curr"
        Me.Cmb_Curr.Size = New System.Drawing.Size(44, 21)
        Me.Cmb_Curr.TabIndex = 2
        '
        'Lbl_Unit4Caption
        '
        Me.Lbl_Unit4Caption.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit4Caption.AutoSize = True
        Me.Lbl_Unit4Caption.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit4Caption.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit4Caption.Location = New System.Drawing.Point(3, 110)
        Me.Lbl_Unit4Caption.Name = "Lbl_Unit4Caption"
        Me.Lbl_Unit4Caption.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit4Caption.TabIndex = 13026
        Me.Lbl_Unit4Caption.Text = "Unit 4"
        '
        'Lbl_Unit3Caption
        '
        Me.Lbl_Unit3Caption.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit3Caption.AutoSize = True
        Me.Lbl_Unit3Caption.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit3Caption.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit3Caption.Location = New System.Drawing.Point(3, 84)
        Me.Lbl_Unit3Caption.Name = "Lbl_Unit3Caption"
        Me.Lbl_Unit3Caption.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit3Caption.TabIndex = 13022
        Me.Lbl_Unit3Caption.Text = "Unit 3"
        '
        'Lbl_Unit2Caption
        '
        Me.Lbl_Unit2Caption.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit2Caption.AutoSize = True
        Me.Lbl_Unit2Caption.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit2Caption.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit2Caption.Location = New System.Drawing.Point(3, 58)
        Me.Lbl_Unit2Caption.Name = "Lbl_Unit2Caption"
        Me.Lbl_Unit2Caption.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit2Caption.TabIndex = 8003
        Me.Lbl_Unit2Caption.Text = "Unit 2"
        '
        'Lbl_Unit1Caption
        '
        Me.Lbl_Unit1Caption.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Unit1Caption.AutoSize = True
        Me.Lbl_Unit1Caption.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_Unit1Caption.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Unit1Caption.Location = New System.Drawing.Point(3, 32)
        Me.Lbl_Unit1Caption.Name = "Lbl_Unit1Caption"
        Me.Lbl_Unit1Caption.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Unit1Caption.TabIndex = 8001
        Me.Lbl_Unit1Caption.Text = "Unit 1"
        '
        'Txt_UoM1
        '
        Me.Txt_UoM1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM1.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM1.Location = New System.Drawing.Point(128, 29)
        Me.Txt_UoM1.Name = "Txt_UoM1"
        Me.Txt_UoM1.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM1.TabIndex = 1
        Me.Txt_UoM1.Text = "Each"
        Me.Txt_UoM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_UoM2
        '
        Me.Txt_UoM2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM2.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM2.Location = New System.Drawing.Point(128, 55)
        Me.Txt_UoM2.Name = "Txt_UoM2"
        Me.Txt_UoM2.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM2.TabIndex = 16
        Me.Txt_UoM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_UoM3
        '
        Me.Txt_UoM3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM3.Location = New System.Drawing.Point(128, 81)
        Me.Txt_UoM3.Name = "Txt_UoM3"
        Me.Txt_UoM3.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM3.TabIndex = 30
        Me.Txt_UoM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_UoM4
        '
        Me.Txt_UoM4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_UoM4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_UoM4.Location = New System.Drawing.Point(128, 107)
        Me.Txt_UoM4.Name = "Txt_UoM4"
        Me.Txt_UoM4.Size = New System.Drawing.Size(77, 22)
        Me.Txt_UoM4.TabIndex = 44
        Me.Txt_UoM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(129, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 26)
        Me.Label8.TabIndex = 8001
        Me.Label8.Text = "Unit of Measurement"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(272, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 8001
        Me.Label12.Text = "Multiplier"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_MRP
        '
        Me.Lbl_MRP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_MRP.AutoSize = True
        Me.Lbl_MRP.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_MRP.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_MRP.Location = New System.Drawing.Point(633, 6)
        Me.Lbl_MRP.Name = "Lbl_MRP"
        Me.Lbl_MRP.Size = New System.Drawing.Size(63, 13)
        Me.Lbl_MRP.TabIndex = 8001
        Me.Lbl_MRP.Text = "Retail Price"
        Me.Lbl_MRP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_DiscPrice
        '
        Me.Lbl_DiscPrice.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_DiscPrice.AutoSize = True
        Me.Lbl_DiscPrice.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Lbl_DiscPrice.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_DiscPrice.Location = New System.Drawing.Point(742, 6)
        Me.Lbl_DiscPrice.Name = "Lbl_DiscPrice"
        Me.Lbl_DiscPrice.Size = New System.Drawing.Size(58, 13)
        Me.Lbl_DiscPrice.TabIndex = 8001
        Me.Lbl_DiscPrice.Text = "Disc. Price"
        Me.Lbl_DiscPrice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Txt_Multiplier4
        '
        Me.Txt_Multiplier4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Multiplier4.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Multiplier4.Location = New System.Drawing.Point(263, 107)
        Me.Txt_Multiplier4.Name = "Txt_Multiplier4"
        Me.Txt_Multiplier4.Size = New System.Drawing.Size(75, 22)
        Me.Txt_Multiplier4.TabIndex = 45
        Me.Txt_Multiplier4.Text = "1"
        Me.Txt_Multiplier4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_Multiplier4.WordWrap = False
        '
        'Txt_Multiplier3
        '
        Me.Txt_Multiplier3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Multiplier3.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Multiplier3.Location = New System.Drawing.Point(263, 81)
        Me.Txt_Multiplier3.Name = "Txt_Multiplier3"
        Me.Txt_Multiplier3.Size = New System.Drawing.Size(75, 22)
        Me.Txt_Multiplier3.TabIndex = 31
    End Sub
#End Region
End Class
