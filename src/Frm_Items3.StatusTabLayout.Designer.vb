Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        '
        'Grd_SpareParts
        '
        Me.Grd_SpareParts.AllowUserToAddRows = False
        Me.Grd_SpareParts.AllowUserToDeleteRows = False
        Me.Grd_SpareParts.AllowUserToResizeColumns = False
        Me.Grd_SpareParts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_SpareParts.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_SpareParts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_SpareParts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_SpareParts.Location = New System.Drawing.Point(8, 54)
        Me.Grd_SpareParts.MultiSelect = False
        Me.Grd_SpareParts.Name = "Grd_SpareParts"
        Me.Grd_SpareParts.ReadOnly = True
        Me.Grd_SpareParts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_SpareParts.Size = New System.Drawing.Size(1000, 427)
        Me.Grd_SpareParts.TabIndex = 5008
        '
        'Lbl_ItemNameSpareParts
        '
        Me.Lbl_ItemNameSpareParts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameSpareParts.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameSpareParts.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameSpareParts.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameSpareParts.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_ItemNameSpareParts.Name = "Lbl_ItemNameSpareParts"
        Me.Lbl_ItemNameSpareParts.Size = New System.Drawing.Size(1000, 20)
        Me.Lbl_ItemNameSpareParts.TabIndex = 5007
        Me.Lbl_ItemNameSpareParts.Text = "Lbl_ItemNameSpareParts"
        Me.Lbl_ItemNameSpareParts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_ApplicableInArticle
        '
        Me.Tab_ApplicableInArticle.Controls.Add(Me.Panel_ApplicableInArticle)
        Me.Tab_ApplicableInArticle.Location = New System.Drawing.Point(4, 34)
        Me.Tab_ApplicableInArticle.Name = "Tab_ApplicableInArticle"
        Me.Tab_ApplicableInArticle.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_ApplicableInArticle.TabIndex = 13
        Me.Tab_ApplicableInArticle.Text = "Applicable in Article"
        Me.Tab_ApplicableInArticle.UseVisualStyleBackColor = True
        '
        'Panel_ApplicableInArticle
        '
        Me.Panel_ApplicableInArticle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_ApplicableInArticle.Controls.Add(Me.Tb_ApplicableInArticle)
        Me.Panel_ApplicableInArticle.Controls.Add(Me.Grd_ApplicableInArticle)
        Me.Panel_ApplicableInArticle.Controls.Add(Me.Lbl_ApplicableInArticle)
        Me.Panel_ApplicableInArticle.Location = New System.Drawing.Point(5, 2)
        Me.Panel_ApplicableInArticle.Name = "Panel_ApplicableInArticle"
        Me.Panel_ApplicableInArticle.Size = New System.Drawing.Size(1014, 487)
        Me.Panel_ApplicableInArticle.TabIndex = 5011
        '
        'Tb_ApplicableInArticle
        '
        Me.Tb_ApplicableInArticle.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_ApplicableInArticle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ApplicableInArticle.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ApplicableInArticle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddApplicableInArticle, Me.Tb_DeleteApplicableInArticle, Me.Tb_EditApplicableInArticle})
        Me.Tb_ApplicableInArticle.Location = New System.Drawing.Point(10, 26)
        Me.Tb_ApplicableInArticle.Name = "Tb_ApplicableInArticle"
        Me.Tb_ApplicableInArticle.Size = New System.Drawing.Size(114, 25)
        Me.Tb_ApplicableInArticle.TabIndex = 5009
        Me.Tb_ApplicableInArticle.Text = "ToolStrip3"
        '
        'Tb_AddApplicableInArticle
        '
        Me.Tb_AddApplicableInArticle.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AddApplicableInArticle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddApplicableInArticle.ForeColor = System.Drawing.Color.White
        Me.Tb_AddApplicableInArticle.Image = CType(resources.GetObject("Tb_AddApplicableInArticle.Image"), System.Drawing.Image)
        Me.Tb_AddApplicableInArticle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddApplicableInArticle.Name = "Tb_AddApplicableInArticle"
        Me.Tb_AddApplicableInArticle.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddApplicableInArticle.Text = "&Add"
        '
        'Tb_DeleteApplicableInArticle
        '
        Me.Tb_DeleteApplicableInArticle.BackColor = System.Drawing.Color.Gold
        Me.Tb_DeleteApplicableInArticle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteApplicableInArticle.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteApplicableInArticle.Image = CType(resources.GetObject("Tb_DeleteApplicableInArticle.Image"), System.Drawing.Image)
        Me.Tb_DeleteApplicableInArticle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteApplicableInArticle.Name = "Tb_DeleteApplicableInArticle"
        Me.Tb_DeleteApplicableInArticle.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteApplicableInArticle.Text = "&Delete"
        '
        'Tb_EditApplicableInArticle
        '
        Me.Tb_EditApplicableInArticle.BackColor = System.Drawing.Color.DimGray
        Me.Tb_EditApplicableInArticle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditApplicableInArticle.ForeColor = System.Drawing.Color.White
        Me.Tb_EditApplicableInArticle.Image = CType(resources.GetObject("Tb_EditApplicableInArticle.Image"), System.Drawing.Image)
        Me.Tb_EditApplicableInArticle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditApplicableInArticle.Name = "Tb_EditApplicableInArticle"
        Me.Tb_EditApplicableInArticle.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditApplicableInArticle.Text = "&Edit"
        '
        'Grd_ApplicableInArticle
        '
        Me.Grd_ApplicableInArticle.AllowUserToAddRows = False
        Me.Grd_ApplicableInArticle.AllowUserToDeleteRows = False
        Me.Grd_ApplicableInArticle.AllowUserToResizeColumns = False
        Me.Grd_ApplicableInArticle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ApplicableInArticle.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ApplicableInArticle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ApplicableInArticle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ApplicableInArticle.Location = New System.Drawing.Point(8, 54)
        Me.Grd_ApplicableInArticle.MultiSelect = False
        Me.Grd_ApplicableInArticle.Name = "Grd_ApplicableInArticle"
        Me.Grd_ApplicableInArticle.ReadOnly = True
        Me.Grd_ApplicableInArticle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ApplicableInArticle.Size = New System.Drawing.Size(1000, 427)
        Me.Grd_ApplicableInArticle.TabIndex = 5008
        '
        'Lbl_ApplicableInArticle
        '
        Me.Lbl_ApplicableInArticle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ApplicableInArticle.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ApplicableInArticle.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ApplicableInArticle.ForeColor = System.Drawing.Color.White
        Me.Lbl_ApplicableInArticle.Location = New System.Drawing.Point(7, 3)
        Me.Lbl_ApplicableInArticle.Name = "Lbl_ApplicableInArticle"
        Me.Lbl_ApplicableInArticle.Size = New System.Drawing.Size(1000, 20)
        Me.Lbl_ApplicableInArticle.TabIndex = 5007
        Me.Lbl_ApplicableInArticle.Text = "Lbl_ApplicableInArticle"
        Me.Lbl_ApplicableInArticle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Tab_Description.Size = New System.Drawing.Size(1444, 673)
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
        'Tab_SchTO
        '
        Me.Tab_SchTO.Controls.Add(Me.Panel_Scheme)
        Me.Tab_SchTO.Location = New System.Drawing.Point(4, 34)
        Me.Tab_SchTO.Name = "Tab_SchTO"
        Me.Tab_SchTO.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_SchTO.TabIndex = 5
        Me.Tab_SchTO.Text = "Scheme/Trade Offer"
        Me.Tab_SchTO.UseVisualStyleBackColor = True
        '
        'Panel_Scheme
        '
        Me.Panel_Scheme.BackColor = System.Drawing.Color.White
        Me.Panel_Scheme.Controls.Add(Me.Lbl_ItemNameScheme)
        Me.Panel_Scheme.Controls.Add(Me.Tb_Scheme)
        Me.Panel_Scheme.Controls.Add(Me.Grd_Scheme)
        Me.Panel_Scheme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Scheme.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Scheme.Name = "Panel_Scheme"
        Me.Panel_Scheme.Size = New System.Drawing.Size(1444, 673)
        Me.Panel_Scheme.TabIndex = 12
        '
        'Lbl_ItemNameScheme
        '
        Me.Lbl_ItemNameScheme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameScheme.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameScheme.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameScheme.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameScheme.Location = New System.Drawing.Point(3, 3)
        Me.Lbl_ItemNameScheme.Name = "Lbl_ItemNameScheme"
        Me.Lbl_ItemNameScheme.Size = New System.Drawing.Size(1433, 20)
        Me.Lbl_ItemNameScheme.TabIndex = 5004
        Me.Lbl_ItemNameScheme.Text = "Lbl_ItemNameScheme"
        Me.Lbl_ItemNameScheme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_Scheme
        '
        Me.Tb_Scheme.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Scheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Scheme.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Scheme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddSchemeD, Me.Tb_DeleteSchemeD, Me.Tb_EditSchemeD})
        Me.Tb_Scheme.Location = New System.Drawing.Point(3, 23)
        Me.Tb_Scheme.Name = "Tb_Scheme"
        Me.Tb_Scheme.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Scheme.TabIndex = 10
        Me.Tb_Scheme.Text = "ToolStrip4"
        '
        'Tb_AddSchemeD
        '
        Me.Tb_AddSchemeD.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Tb_AddSchemeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddSchemeD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddSchemeD.Image = CType(resources.GetObject("Tb_AddSchemeD.Image"), System.Drawing.Image)
        Me.Tb_AddSchemeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddSchemeD.Name = "Tb_AddSchemeD"
        Me.Tb_AddSchemeD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddSchemeD.Text = "Add"
        '
        'Tb_DeleteSchemeD
        '
        Me.Tb_DeleteSchemeD.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Tb_DeleteSchemeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteSchemeD.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteSchemeD.Image = CType(resources.GetObject("Tb_DeleteSchemeD.Image"), System.Drawing.Image)
        Me.Tb_DeleteSchemeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteSchemeD.Name = "Tb_DeleteSchemeD"
        Me.Tb_DeleteSchemeD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteSchemeD.Text = "Delete"
        '
        'Tb_EditSchemeD
        '
        Me.Tb_EditSchemeD.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Tb_EditSchemeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditSchemeD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditSchemeD.Image = CType(resources.GetObject("Tb_EditSchemeD.Image"), System.Drawing.Image)
        Me.Tb_EditSchemeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditSchemeD.Name = "Tb_EditSchemeD"
        Me.Tb_EditSchemeD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditSchemeD.Text = "Edit"
        '
        'Grd_Scheme
        '
        Me.Grd_Scheme.AllowUserToAddRows = False
        Me.Grd_Scheme.AllowUserToDeleteRows = False
        Me.Grd_Scheme.AllowUserToResizeColumns = False
        Me.Grd_Scheme.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Scheme.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Scheme.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Scheme.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Scheme.Location = New System.Drawing.Point(2, 46)
        Me.Grd_Scheme.Name = "Grd_Scheme"
        Me.Grd_Scheme.ReadOnly = True
        Me.Grd_Scheme.Size = New System.Drawing.Size(1439, 615)
        Me.Grd_Scheme.TabIndex = 13
        '
        'Tab_mainStatus
        '
        Me.Tab_mainStatus.Controls.Add(Me.Panel_ItemLedger)
        Me.Tab_mainStatus.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainStatus.Name = "Tab_mainStatus"
        Me.Tab_mainStatus.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainStatus.Size = New System.Drawing.Size(1444, 673)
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
        Me.Panel_ItemLedger.Size = New System.Drawing.Size(1438, 667)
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
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Txt_ItemsBalQtyCPL)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Chk_Location)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Grd_ItemStockBalance)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Tlp_StatusQtyBalance)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Cmd_ShowItemHistory)
        Me.SplitContainer_Status.Panel1.Controls.Add(Me.Cmb_Location)
        '
        'SplitContainer_Status.Panel2
        '
        Me.SplitContainer_Status.Panel2.Controls.Add(Me.Grd_ItemStockLedger)
        Me.SplitContainer_Status.Size = New System.Drawing.Size(1431, 608)
        Me.SplitContainer_Status.SplitterDistance = 646
        Me.SplitContainer_Status.TabIndex = 5008
        '
        'Txt_ItemsBalQtyCPL
        '
        Me.Txt_ItemsBalQtyCPL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_ItemsBalQtyCPL.AutoSize = True
        Me.Txt_ItemsBalQtyCPL.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ItemsBalQtyCPL.ForeColor = System.Drawing.Color.DimGray
        Me.Txt_ItemsBalQtyCPL.Location = New System.Drawing.Point(497, 585)
        Me.Txt_ItemsBalQtyCPL.Name = "Txt_ItemsBalQtyCPL"
        Me.Txt_ItemsBalQtyCPL.Size = New System.Drawing.Size(36, 20)
        Me.Txt_ItemsBalQtyCPL.TabIndex = 5008
        Me.Txt_ItemsBalQtyCPL.Text = "0.00"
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
        Me.Grd_ItemStockBalance.Size = New System.Drawing.Size(638, 550)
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
        Me.Tlp_StatusQtyBalance.Location = New System.Drawing.Point(6, 585)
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
        Me.Cmd_ShowItemHistory.Location = New System.Drawing.Point(616, 6)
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
        Me.Cmb_Location.Size = New System.Drawing.Size(584, 21)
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
        Me.Grd_ItemStockLedger.Size = New System.Drawing.Size(781, 608)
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
        Me.Lbl_ItemNameStatus.Size = New System.Drawing.Size(1430, 20)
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
        Me.Tab_mainList.Controls.Add(Me.Panel_Name2Change)
        Me.Tab_mainList.Controls.Add(Me.Panel_Group1Change)
        Me.Tab_mainList.Controls.Add(Me.Panel_RateChangeByPercent)
        Me.Tab_mainList.Controls.Add(Me.Panel_TaxChange)
        Me.Tab_mainList.Controls.Add(Me.Panel_MultiplierChange)
        Me.Tab_mainList.Controls.Add(Me.Panel_HeadChange)
        Me.Tab_mainList.Controls.Add(Me.Panel_RateChange)
        Me.Tab_mainList.Controls.Add(Me.tb_ResultActions)
        Me.Tab_mainList.Controls.Add(Me.Tlp_Result)
        Me.Tab_mainList.Controls.Add(Me.Grd_Results)
        Me.Tab_mainList.Location = New System.Drawing.Point(4, 34)
        Me.Tab_mainList.Name = "Tab_mainList"
        Me.Tab_mainList.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_mainList.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_mainList.TabIndex = 1
        Me.Tab_mainList.Text = "List"
        Me.Tab_mainList.UseVisualStyleBackColor = True
        '
        'Panel_Name2Change
        '
        Me.Panel_Name2Change.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Name2Change.Controls.Add(Me.Txt_Name2Change)
        Me.Panel_Name2Change.Controls.Add(Me.Lbl_Name2Change)
        Me.Panel_Name2Change.Controls.Add(Me.Tb_Name2Change)
        Me.Panel_Name2Change.Location = New System.Drawing.Point(774, 57)
        Me.Panel_Name2Change.Name = "Panel_Name2Change"
        Me.Panel_Name2Change.Size = New System.Drawing.Size(240, 104)
        Me.Panel_Name2Change.TabIndex = 240
        Me.Panel_Name2Change.Visible = False
        '
        'Txt_Name2Change
        '
        Me.Txt_Name2Change.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_Name2Change.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_Name2Change.Location = New System.Drawing.Point(4, 40)
        Me.Txt_Name2Change.Name = "Txt_Name2Change"
        Me.Txt_Name2Change.Size = New System.Drawing.Size(232, 22)
        Me.Txt_Name2Change.TabIndex = 13033
        Me.Txt_Name2Change.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Name2Change
        '
        Me.Lbl_Name2Change.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Name2Change.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_Name2Change.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Name2Change.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_Name2Change.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Name2Change.Name = "Lbl_Name2Change"
        Me.Lbl_Name2Change.Size = New System.Drawing.Size(240, 20)
        Me.Lbl_Name2Change.TabIndex = 193
        Me.Lbl_Name2Change.Text = "Name 2 Change"
        Me.Lbl_Name2Change.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Name2Change
        '
        Me.Tb_Name2Change.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Name2Change.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Name2Change.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Name2ChangeCancel, Me.Tb_Name2ChangeOK})
        Me.Tb_Name2Change.Location = New System.Drawing.Point(0, 75)
        Me.Tb_Name2Change.Name = "Tb_Name2Change"
        Me.Tb_Name2Change.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Name2Change.Size = New System.Drawing.Size(238, 27)
        Me.Tb_Name2Change.TabIndex = 189
        Me.Tb_Name2Change.Text = "ToolStrip2"
        '
        'Tb_Name2ChangeCancel
        '
        Me.Tb_Name2ChangeCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Name2ChangeCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_Name2ChangeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Name2ChangeCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Name2ChangeCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_Name2ChangeCancel.Image = CType(resources.GetObject("Tb_Name2ChangeCancel.Image"), System.Drawing.Image)
        Me.Tb_Name2ChangeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Name2ChangeCancel.Name = "Tb_Name2ChangeCancel"
        Me.Tb_Name2ChangeCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_Name2ChangeCancel.Text = "Cance&l"
        '
        'Tb_Name2ChangeOK
        '
        Me.Tb_Name2ChangeOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Name2ChangeOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_Name2ChangeOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Name2ChangeOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Name2ChangeOK.ForeColor = System.Drawing.Color.White
        Me.Tb_Name2ChangeOK.Image = CType(resources.GetObject("Tb_Name2ChangeOK.Image"), System.Drawing.Image)
        Me.Tb_Name2ChangeOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Name2ChangeOK.Name = "Tb_Name2ChangeOK"
        Me.Tb_Name2ChangeOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_Name2ChangeOK.Text = "&Ok"
        '
        'Panel_Group1Change
        '
        Me.Panel_Group1Change.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Group1Change.Controls.Add(Me.Cmb_Group1Change)
        Me.Panel_Group1Change.Controls.Add(Me.Lbl_Group1Change)
        Me.Panel_Group1Change.Controls.Add(Me.Tb_Group1Change)
        Me.Panel_Group1Change.Location = New System.Drawing.Point(294, 151)
        Me.Panel_Group1Change.Name = "Panel_Group1Change"
        Me.Panel_Group1Change.Size = New System.Drawing.Size(240, 104)
        Me.Panel_Group1Change.TabIndex = 235
        Me.Panel_Group1Change.Visible = False
        '
        'Cmb_Group1Change
        '
        Me.Cmb_Group1Change.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_Group1Change.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group1Change.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group1Change.FormattingEnabled = True
        Me.Cmb_Group1Change.Location = New System.Drawing.Point(16, 39)
        Me.Cmb_Group1Change.Name = "Cmb_Group1Change"
        Me.Cmb_Group1Change.Size = New System.Drawing.Size(208, 21)
        Me.Cmb_Group1Change.TabIndex = 13031
        '
        'Lbl_Group1Change
        '
        Me.Lbl_Group1Change.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Group1Change.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_Group1Change.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group1Change.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_Group1Change.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Group1Change.Name = "Lbl_Group1Change"
        Me.Lbl_Group1Change.Size = New System.Drawing.Size(240, 20)
        Me.Lbl_Group1Change.TabIndex = 193
        Me.Lbl_Group1Change.Text = "Group 1 Change"
        Me.Lbl_Group1Change.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Group1Change
        '
        Me.Tb_Group1Change.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_Group1Change.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Group1Change.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Group1ChangeCancel, Me.Tb_Group1ChangeOK})
        Me.Tb_Group1Change.Location = New System.Drawing.Point(0, 75)
        Me.Tb_Group1Change.Name = "Tb_Group1Change"
        Me.Tb_Group1Change.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Group1Change.Size = New System.Drawing.Size(238, 27)
        Me.Tb_Group1Change.TabIndex = 189
        Me.Tb_Group1Change.Text = "ToolStrip2"
        '
        'Tb_Group1ChangeCancel
        '
        Me.Tb_Group1ChangeCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Group1ChangeCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_Group1ChangeCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Group1ChangeCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Group1ChangeCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_Group1ChangeCancel.Image = CType(resources.GetObject("Tb_Group1ChangeCancel.Image"), System.Drawing.Image)
        Me.Tb_Group1ChangeCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Group1ChangeCancel.Name = "Tb_Group1ChangeCancel"
        Me.Tb_Group1ChangeCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_Group1ChangeCancel.Text = "Cance&l"
        '
        'Tb_Group1ChangeOK
        '
        Me.Tb_Group1ChangeOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_Group1ChangeOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_Group1ChangeOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Group1ChangeOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Group1ChangeOK.ForeColor = System.Drawing.Color.White
        Me.Tb_Group1ChangeOK.Image = CType(resources.GetObject("Tb_Group1ChangeOK.Image"), System.Drawing.Image)
        Me.Tb_Group1ChangeOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Group1ChangeOK.Name = "Tb_Group1ChangeOK"
        Me.Tb_Group1ChangeOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_Group1ChangeOK.Text = "&Ok"
        '
        'Panel_RateChangeByPercent
        '
        Me.Panel_RateChangeByPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_RateChangeByPercent.Controls.Add(Me.Txt_RateChangeByPercent)
        Me.Panel_RateChangeByPercent.Controls.Add(Me.Cmb_RateChangeByPercent)
        Me.Panel_RateChangeByPercent.Controls.Add(Me.Lbl_RateChangeByPercent)
        Me.Panel_RateChangeByPercent.Controls.Add(Me.ToolStrip6)
        Me.Panel_RateChangeByPercent.Location = New System.Drawing.Point(137, 110)
        Me.Panel_RateChangeByPercent.Name = "Panel_RateChangeByPercent"
        Me.Panel_RateChangeByPercent.Size = New System.Drawing.Size(240, 104)
        Me.Panel_RateChangeByPercent.TabIndex = 239
        Me.Panel_RateChangeByPercent.Visible = False
        '
        'Txt_RateChangeByPercent
        '
        Me.Txt_RateChangeByPercent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_RateChangeByPercent.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_RateChangeByPercent.Location = New System.Drawing.Point(146, 39)
        Me.Txt_RateChangeByPercent.Name = "Txt_RateChangeByPercent"
        Me.Txt_RateChangeByPercent.Size = New System.Drawing.Size(77, 22)
        Me.Txt_RateChangeByPercent.TabIndex = 13032
        Me.Txt_RateChangeByPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_RateChangeByPercent
        '
        Me.Cmb_RateChangeByPercent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_RateChangeByPercent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_RateChangeByPercent.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_RateChangeByPercent.FormattingEnabled = True
        Me.Cmb_RateChangeByPercent.Items.AddRange(New Object() {"Increase", "Decrease"})
        Me.Cmb_RateChangeByPercent.Location = New System.Drawing.Point(16, 39)
        Me.Cmb_RateChangeByPercent.Name = "Cmb_RateChangeByPercent"
        Me.Cmb_RateChangeByPercent.Size = New System.Drawing.Size(124, 21)
        Me.Cmb_RateChangeByPercent.TabIndex = 13031
        '
        'Lbl_RateChangeByPercent
        '
        Me.Lbl_RateChangeByPercent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_RateChangeByPercent.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_RateChangeByPercent.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RateChangeByPercent.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_RateChangeByPercent.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_RateChangeByPercent.Name = "Lbl_RateChangeByPercent"
        Me.Lbl_RateChangeByPercent.Size = New System.Drawing.Size(240, 20)
        Me.Lbl_RateChangeByPercent.TabIndex = 193
        Me.Lbl_RateChangeByPercent.Text = "Rate Change by Percent"
        Me.Lbl_RateChangeByPercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip6
        '
        Me.ToolStrip6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_RateChangeByPercentCancel, Me.Tb_RateChangeByPercentOK})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 75)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip6.Size = New System.Drawing.Size(238, 27)
        Me.ToolStrip6.TabIndex = 189
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'Tb_RateChangeByPercentCancel
        '
        Me.Tb_RateChangeByPercentCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_RateChangeByPercentCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_RateChangeByPercentCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_RateChangeByPercentCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_RateChangeByPercentCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_RateChangeByPercentCancel.Image = CType(resources.GetObject("Tb_RateChangeByPercentCancel.Image"), System.Drawing.Image)
        Me.Tb_RateChangeByPercentCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_RateChangeByPercentCancel.Name = "Tb_RateChangeByPercentCancel"
        Me.Tb_RateChangeByPercentCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_RateChangeByPercentCancel.Text = "Cance&l"
        '
        'Tb_RateChangeByPercentOK
        '
        Me.Tb_RateChangeByPercentOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_RateChangeByPercentOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_RateChangeByPercentOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_RateChangeByPercentOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_RateChangeByPercentOK.ForeColor = System.Drawing.Color.White
        Me.Tb_RateChangeByPercentOK.Image = CType(resources.GetObject("Tb_RateChangeByPercentOK.Image"), System.Drawing.Image)
        Me.Tb_RateChangeByPercentOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_RateChangeByPercentOK.Name = "Tb_RateChangeByPercentOK"
        Me.Tb_RateChangeByPercentOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_RateChangeByPercentOK.Text = "&Ok"
        '
        'Panel_TaxChange
        '
        Me.Panel_TaxChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_TaxChange.Controls.Add(Me.Txt_TaxRateChange)
        Me.Panel_TaxChange.Controls.Add(Me.Cmb_TaxMethodChange)
        Me.Panel_TaxChange.Controls.Add(Me.Lbl_TaxChange)
        Me.Panel_TaxChange.Controls.Add(Me.ToolStrip3)
        Me.Panel_TaxChange.Location = New System.Drawing.Point(454, 253)
        Me.Panel_TaxChange.Name = "Panel_TaxChange"
        Me.Panel_TaxChange.Size = New System.Drawing.Size(240, 104)
        Me.Panel_TaxChange.TabIndex = 238
        Me.Panel_TaxChange.Visible = False
        '
        'Txt_TaxRateChange
        '
        Me.Txt_TaxRateChange.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_TaxRateChange.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Txt_TaxRateChange.Location = New System.Drawing.Point(146, 39)
        Me.Txt_TaxRateChange.Name = "Txt_TaxRateChange"
        Me.Txt_TaxRateChange.Size = New System.Drawing.Size(77, 22)
        Me.Txt_TaxRateChange.TabIndex = 13032
        Me.Txt_TaxRateChange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cmb_TaxMethodChange
        '
        Me.Cmb_TaxMethodChange.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmb_TaxMethodChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TaxMethodChange.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_TaxMethodChange.FormattingEnabled = True
        Me.Cmb_TaxMethodChange.Items.AddRange(New Object() {"%age", "Weight", "Count"})
        Me.Cmb_TaxMethodChange.Location = New System.Drawing.Point(16, 39)
        Me.Cmb_TaxMethodChange.Name = "Cmb_TaxMethodChange"
        Me.Cmb_TaxMethodChange.Size = New System.Drawing.Size(124, 21)
        Me.Cmb_TaxMethodChange.TabIndex = 13031
        '
        'Lbl_TaxChange
        '
        Me.Lbl_TaxChange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_TaxChange.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_TaxChange.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TaxChange.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_TaxChange.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_TaxChange.Name = "Lbl_TaxChange"
    End Sub

End Class
