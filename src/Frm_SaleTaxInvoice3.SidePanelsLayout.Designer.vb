Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice3))
        Me.Grd_LinkedTransItemD.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_LinkedTransItemD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_LinkedTransItemD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_LinkedTransItemD.Location = New System.Drawing.Point(0, 177)
        Me.Grd_LinkedTransItemD.MultiSelect = False
        Me.Grd_LinkedTransItemD.Name = "Grd_LinkedTransItemD"
        Me.Grd_LinkedTransItemD.ReadOnly = True
        Me.Grd_LinkedTransItemD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_LinkedTransItemD.Size = New System.Drawing.Size(435, 338)
        Me.Grd_LinkedTransItemD.TabIndex = 198
        '
        'Cmd_LinkedTransShowHide
        '
        Me.Cmd_LinkedTransShowHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_LinkedTransShowHide.AutoSize = True
        Me.Cmd_LinkedTransShowHide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_LinkedTransShowHide.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_LinkedTransShowHide.Location = New System.Drawing.Point(425, 0)
        Me.Cmd_LinkedTransShowHide.Name = "Cmd_LinkedTransShowHide"
        Me.Cmd_LinkedTransShowHide.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_LinkedTransShowHide.TabIndex = 194
        Me.Cmd_LinkedTransShowHide.Text = "X"
        Me.Cmd_LinkedTransShowHide.UseVisualStyleBackColor = True
        '
        'Lbl_LinkedTrans
        '
        Me.Lbl_LinkedTrans.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_LinkedTrans.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LinkedTrans.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_LinkedTrans.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_LinkedTrans.Name = "Lbl_LinkedTrans"
        Me.Lbl_LinkedTrans.Size = New System.Drawing.Size(446, 20)
        Me.Lbl_LinkedTrans.TabIndex = 193
        Me.Lbl_LinkedTrans.Text = "Linked Transactions"
        Me.Lbl_LinkedTrans.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grd_Serial
        '
        Me.Grd_Serial.AllowUserToAddRows = False
        Me.Grd_Serial.AllowUserToDeleteRows = False
        Me.Grd_Serial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Serial.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Serial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Serial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Serial.Location = New System.Drawing.Point(435, 221)
        Me.Grd_Serial.MultiSelect = False
        Me.Grd_Serial.Name = "Grd_Serial"
        Me.Grd_Serial.ReadOnly = True
        Me.Grd_Serial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Serial.Size = New System.Drawing.Size(416, 194)
        Me.Grd_Serial.TabIndex = 13084
        Me.Grd_Serial.Visible = False
        '
        'Panel_PartyAging
        '
        Me.Panel_PartyAging.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_PartyAging.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_PartyAging.Controls.Add(Me.Tab_PartyAging)
        Me.Panel_PartyAging.Controls.Add(Me.Cmd_PartyAgingShowHide)
        Me.Panel_PartyAging.Controls.Add(Me.Lbl_PartyAging)
        Me.Panel_PartyAging.Location = New System.Drawing.Point(7, 143)
        Me.Panel_PartyAging.Name = "Panel_PartyAging"
        Me.Panel_PartyAging.Size = New System.Drawing.Size(826, 263)
        Me.Panel_PartyAging.TabIndex = 13082
        '
        'Tab_PartyAging
        '
        Me.Tab_PartyAging.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_PartyAging.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tab_PartyAging.Controls.Add(Me.Tab_PartyAgingSummary)
        Me.Tab_PartyAging.Controls.Add(Me.Tab_PartyAgingDetail)
        Me.Tab_PartyAging.Location = New System.Drawing.Point(2, 22)
        Me.Tab_PartyAging.Name = "Tab_PartyAging"
        Me.Tab_PartyAging.SelectedIndex = 0
        Me.Tab_PartyAging.Size = New System.Drawing.Size(819, 236)
        Me.Tab_PartyAging.TabIndex = 197
        '
        'Tab_PartyAgingSummary
        '
        Me.Tab_PartyAgingSummary.Controls.Add(Me.Grd_PartyAgingSummary)
        Me.Tab_PartyAgingSummary.Location = New System.Drawing.Point(4, 29)
        Me.Tab_PartyAgingSummary.Name = "Tab_PartyAgingSummary"
        Me.Tab_PartyAgingSummary.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_PartyAgingSummary.Size = New System.Drawing.Size(811, 203)
        Me.Tab_PartyAgingSummary.TabIndex = 0
        Me.Tab_PartyAgingSummary.Text = "Summary"
        Me.Tab_PartyAgingSummary.UseVisualStyleBackColor = True
        '
        'Grd_PartyAgingSummary
        '
        Me.Grd_PartyAgingSummary.AllowUserToAddRows = False
        Me.Grd_PartyAgingSummary.AllowUserToDeleteRows = False
        Me.Grd_PartyAgingSummary.AllowUserToResizeColumns = False
        Me.Grd_PartyAgingSummary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyAgingSummary.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyAgingSummary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyAgingSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyAgingSummary.Location = New System.Drawing.Point(4, 4)
        Me.Grd_PartyAgingSummary.MultiSelect = False
        Me.Grd_PartyAgingSummary.Name = "Grd_PartyAgingSummary"
        Me.Grd_PartyAgingSummary.ReadOnly = True
        Me.Grd_PartyAgingSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyAgingSummary.Size = New System.Drawing.Size(803, 194)
        Me.Grd_PartyAgingSummary.TabIndex = 195
        '
        'Tab_PartyAgingDetail
        '
        Me.Tab_PartyAgingDetail.Controls.Add(Me.Grd_PartyAgingDetail)
        Me.Tab_PartyAgingDetail.Location = New System.Drawing.Point(4, 29)
        Me.Tab_PartyAgingDetail.Name = "Tab_PartyAgingDetail"
        Me.Tab_PartyAgingDetail.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_PartyAgingDetail.Size = New System.Drawing.Size(811, 203)
        Me.Tab_PartyAgingDetail.TabIndex = 1
        Me.Tab_PartyAgingDetail.Text = "Detail"
        Me.Tab_PartyAgingDetail.UseVisualStyleBackColor = True
        '
        'Grd_PartyAgingDetail
        '
        Me.Grd_PartyAgingDetail.AllowUserToAddRows = False
        Me.Grd_PartyAgingDetail.AllowUserToDeleteRows = False
        Me.Grd_PartyAgingDetail.AllowUserToResizeColumns = False
        Me.Grd_PartyAgingDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyAgingDetail.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyAgingDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyAgingDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyAgingDetail.Location = New System.Drawing.Point(4, 4)
        Me.Grd_PartyAgingDetail.MultiSelect = False
        Me.Grd_PartyAgingDetail.Name = "Grd_PartyAgingDetail"
        Me.Grd_PartyAgingDetail.ReadOnly = True
        Me.Grd_PartyAgingDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyAgingDetail.Size = New System.Drawing.Size(803, 394)
        Me.Grd_PartyAgingDetail.TabIndex = 197
        '
        'Cmd_PartyAgingShowHide
        '
        Me.Cmd_PartyAgingShowHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_PartyAgingShowHide.AutoSize = True
        Me.Cmd_PartyAgingShowHide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_PartyAgingShowHide.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_PartyAgingShowHide.Location = New System.Drawing.Point(803, 0)
        Me.Cmd_PartyAgingShowHide.Name = "Cmd_PartyAgingShowHide"
        Me.Cmd_PartyAgingShowHide.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_PartyAgingShowHide.TabIndex = 194
        Me.Cmd_PartyAgingShowHide.Text = "X"
        Me.Cmd_PartyAgingShowHide.UseVisualStyleBackColor = True
        '
        'Lbl_PartyAging
        '
        Me.Lbl_PartyAging.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyAging.BackColor = System.Drawing.Color.Gold
        Me.Lbl_PartyAging.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyAging.ForeColor = System.Drawing.Color.Black
        Me.Lbl_PartyAging.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_PartyAging.Name = "Lbl_PartyAging"
        Me.Lbl_PartyAging.Size = New System.Drawing.Size(826, 20)
        Me.Lbl_PartyAging.TabIndex = 193
        Me.Lbl_PartyAging.Text = "Party Aging"
        Me.Lbl_PartyAging.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel_AssetTags
        '
        Me.Panel_AssetTags.Controls.Add(Me.Tb_AssetTags)
        Me.Panel_AssetTags.Controls.Add(Me.Grd_AssetTags)
        Me.Panel_AssetTags.Controls.Add(Me.Lbl_AssetTag)
        Me.Panel_AssetTags.Location = New System.Drawing.Point(178, 292)
        Me.Panel_AssetTags.Name = "Panel_AssetTags"
        Me.Panel_AssetTags.Size = New System.Drawing.Size(302, 329)
        Me.Panel_AssetTags.TabIndex = 13078
        '
        'Tb_AssetTags
        '
        Me.Tb_AssetTags.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AssetTags.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_AssetTags.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AssetTags.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AssetTagAdd, Me.Tb_AssetTagDelete, Me.Tb_AssetTagEdit})
        Me.Tb_AssetTags.Location = New System.Drawing.Point(187, 4)
        Me.Tb_AssetTags.Name = "Tb_AssetTags"
        Me.Tb_AssetTags.Size = New System.Drawing.Size(114, 25)
        Me.Tb_AssetTags.TabIndex = 5007
        Me.Tb_AssetTags.Text = "ToolStrip3"
        '
        'Tb_AssetTagAdd
        '
        Me.Tb_AssetTagAdd.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AssetTagAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AssetTagAdd.ForeColor = System.Drawing.Color.White
        Me.Tb_AssetTagAdd.Image = CType(resources.GetObject("Tb_AssetTagAdd.Image"), System.Drawing.Image)
        Me.Tb_AssetTagAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AssetTagAdd.Name = "Tb_AssetTagAdd"
        Me.Tb_AssetTagAdd.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AssetTagAdd.Text = "Add"
        '
        'Tb_AssetTagDelete
        '
        Me.Tb_AssetTagDelete.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AssetTagDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AssetTagDelete.ForeColor = System.Drawing.Color.White
        Me.Tb_AssetTagDelete.Image = CType(resources.GetObject("Tb_AssetTagDelete.Image"), System.Drawing.Image)
        Me.Tb_AssetTagDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AssetTagDelete.Name = "Tb_AssetTagDelete"
        Me.Tb_AssetTagDelete.Size = New System.Drawing.Size(47, 22)
        Me.Tb_AssetTagDelete.Text = "Delete"
        '
        'Tb_AssetTagEdit
        '
        Me.Tb_AssetTagEdit.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AssetTagEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AssetTagEdit.ForeColor = System.Drawing.Color.White
        Me.Tb_AssetTagEdit.Image = CType(resources.GetObject("Tb_AssetTagEdit.Image"), System.Drawing.Image)
        Me.Tb_AssetTagEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AssetTagEdit.Name = "Tb_AssetTagEdit"
        Me.Tb_AssetTagEdit.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AssetTagEdit.Text = "Edit"
        '
        'Grd_AssetTags
        '
        Me.Grd_AssetTags.AllowUserToAddRows = False
        Me.Grd_AssetTags.AllowUserToDeleteRows = False
        Me.Grd_AssetTags.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_AssetTags.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_AssetTags.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_AssetTags.Location = New System.Drawing.Point(3, 32)
        Me.Grd_AssetTags.MultiSelect = False
        Me.Grd_AssetTags.Name = "Grd_AssetTags"
        Me.Grd_AssetTags.ReadOnly = True
        Me.Grd_AssetTags.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_AssetTags.Size = New System.Drawing.Size(296, 294)
        Me.Grd_AssetTags.TabIndex = 5006
        '
        'Lbl_AssetTag
        '
        Me.Lbl_AssetTag.BackColor = System.Drawing.Color.Gold
        Me.Lbl_AssetTag.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_AssetTag.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_AssetTag.Location = New System.Drawing.Point(4, 5)
        Me.Lbl_AssetTag.Name = "Lbl_AssetTag"
        Me.Lbl_AssetTag.Size = New System.Drawing.Size(295, 24)
        Me.Lbl_AssetTag.TabIndex = 5008
        Me.Lbl_AssetTag.Text = "Asset Tags"
        Me.Lbl_AssetTag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Pics
        '
        Me.Panel_Pics.Controls.Add(Me.Tb_Pics)
        Me.Panel_Pics.Controls.Add(Me.Grd_Pics)
        Me.Panel_Pics.Controls.Add(Me.Lbl_Pics)
        Me.Panel_Pics.Location = New System.Drawing.Point(491, 239)
        Me.Panel_Pics.Name = "Panel_Pics"
        Me.Panel_Pics.Size = New System.Drawing.Size(302, 158)
        Me.Panel_Pics.TabIndex = 13076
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
        'Panel_ItemComparison
        '
        Me.Panel_ItemComparison.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_ItemComparison.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ItemComparison.Controls.Add(Me.Grd_ItemComparison)
        Me.Panel_ItemComparison.Controls.Add(Me.Cmd_ItemComparisonShowHide)
        Me.Panel_ItemComparison.Controls.Add(Me.Lbl_ItemComparison)
        Me.Panel_ItemComparison.Location = New System.Drawing.Point(978, 345)
        Me.Panel_ItemComparison.Name = "Panel_ItemComparison"
        Me.Panel_ItemComparison.Size = New System.Drawing.Size(397, 173)
        Me.Panel_ItemComparison.TabIndex = 13074
        '
        'Grd_ItemComparison
        '
        Me.Grd_ItemComparison.AllowUserToAddRows = False
        Me.Grd_ItemComparison.AllowUserToDeleteRows = False
        Me.Grd_ItemComparison.AllowUserToResizeColumns = False
        Me.Grd_ItemComparison.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemComparison.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemComparison.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemComparison.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemComparison.Location = New System.Drawing.Point(3, 23)
        Me.Grd_ItemComparison.MultiSelect = False
        Me.Grd_ItemComparison.Name = "Grd_ItemComparison"
        Me.Grd_ItemComparison.ReadOnly = True
        Me.Grd_ItemComparison.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemComparison.Size = New System.Drawing.Size(389, 148)
        Me.Grd_ItemComparison.TabIndex = 195
        '
        'Cmd_ItemComparisonShowHide
        '
        Me.Cmd_ItemComparisonShowHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ItemComparisonShowHide.AutoSize = True
        Me.Cmd_ItemComparisonShowHide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_ItemComparisonShowHide.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ItemComparisonShowHide.Location = New System.Drawing.Point(374, 0)
        Me.Cmd_ItemComparisonShowHide.Name = "Cmd_ItemComparisonShowHide"
        Me.Cmd_ItemComparisonShowHide.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_ItemComparisonShowHide.TabIndex = 194
        Me.Cmd_ItemComparisonShowHide.Text = "X"
        Me.Cmd_ItemComparisonShowHide.UseVisualStyleBackColor = True
        '
        'Lbl_ItemComparison
        '
        Me.Lbl_ItemComparison.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ItemComparison.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemComparison.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemComparison.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_ItemComparison.Name = "Lbl_ItemComparison"
        Me.Lbl_ItemComparison.Size = New System.Drawing.Size(394, 20)
        Me.Lbl_ItemComparison.TabIndex = 193
        Me.Lbl_ItemComparison.Text = "Item Comparison"
        Me.Lbl_ItemComparison.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ResizeTotals
        '
        Me.Cmd_ResizeTotals.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeTotals.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeTotals.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeTotals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeTotals.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeTotals.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeTotals.Location = New System.Drawing.Point(255, 18)
        Me.Cmd_ResizeTotals.Name = "Cmd_ResizeTotals"
        Me.Cmd_ResizeTotals.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeTotals.TabIndex = 13072
        Me.Cmd_ResizeTotals.UseVisualStyleBackColor = False
        '
        'Cmd_MoveTotals
        '
        Me.Cmd_MoveTotals.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveTotals.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveTotals.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveTotals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveTotals.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveTotals.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveTotals.Location = New System.Drawing.Point(237, 18)
        Me.Cmd_MoveTotals.Name = "Cmd_MoveTotals"
        Me.Cmd_MoveTotals.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveTotals.TabIndex = 13071
        Me.Cmd_MoveTotals.UseVisualStyleBackColor = False
        '
        'Cmd_ResizeSettlement
        '
        Me.Cmd_ResizeSettlement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeSettlement.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeSettlement.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeSettlement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeSettlement.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeSettlement.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeSettlement.Location = New System.Drawing.Point(210, 18)
        Me.Cmd_ResizeSettlement.Name = "Cmd_ResizeSettlement"
        Me.Cmd_ResizeSettlement.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeSettlement.TabIndex = 13069
        Me.Cmd_ResizeSettlement.UseVisualStyleBackColor = False
        '
        'Cmd_MoveSettlement
        '
        Me.Cmd_MoveSettlement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveSettlement.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveSettlement.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveSettlement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveSettlement.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveSettlement.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveSettlement.Location = New System.Drawing.Point(192, 18)
        Me.Cmd_MoveSettlement.Name = "Cmd_MoveSettlement"
        Me.Cmd_MoveSettlement.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveSettlement.TabIndex = 13068
        Me.Cmd_MoveSettlement.UseVisualStyleBackColor = False
        '
        'ULabelX1
        '
        Me.ULabelX1.BorderColor = System.Drawing.Color.White
        Me.ULabelX1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.Solid
        Me.ULabelX1.BorderWidth = 1.0!
        Me.ULabelX1.Image = Nothing
        Me.ULabelX1.Location = New System.Drawing.Point(397, 19)
        Me.ULabelX1.Name = "ULabelX1"
        Me.ULabelX1.Size = New System.Drawing.Size(72, 23)
        Me.ULabelX1.Text = "uLabelX1"
        Me.ULabelX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ResizeFlpMaster
        '
        Me.Cmd_ResizeFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeFlpMaster.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeFlpMaster.Location = New System.Drawing.Point(114, 17)
        Me.Cmd_ResizeFlpMaster.Name = "Cmd_ResizeFlpMaster"
        Me.Cmd_ResizeFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeFlpMaster.TabIndex = 13065
        Me.Cmd_ResizeFlpMaster.UseVisualStyleBackColor = False
        '
        'Cmd_MovePanelDetail
        '
        Me.Cmd_MovePanelDetail.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MovePanelDetail.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MovePanelDetail.FlatAppearance.BorderSize = 0
        Me.Cmd_MovePanelDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MovePanelDetail.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MovePanelDetail.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MovePanelDetail.Location = New System.Drawing.Point(142, 17)
        Me.Cmd_MovePanelDetail.Name = "Cmd_MovePanelDetail"
        Me.Cmd_MovePanelDetail.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MovePanelDetail.TabIndex = 13063
        Me.Cmd_MovePanelDetail.UseVisualStyleBackColor = False
        '
        'Cmd_MoveFlpMaster
        '
        Me.Cmd_MoveFlpMaster.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_MoveFlpMaster.BackColor = System.Drawing.Color.Tan
        Me.Cmd_MoveFlpMaster.FlatAppearance.BorderSize = 0
        Me.Cmd_MoveFlpMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_MoveFlpMaster.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_MoveFlpMaster.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_MoveFlpMaster.Location = New System.Drawing.Point(96, 17)
        Me.Cmd_MoveFlpMaster.Name = "Cmd_MoveFlpMaster"
        Me.Cmd_MoveFlpMaster.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_MoveFlpMaster.TabIndex = 13062
        Me.Cmd_MoveFlpMaster.UseVisualStyleBackColor = False
        '
        'Tb_Main
        '
        Me.Tb_Main.BackColor = System.Drawing.Color.White
        Me.Tb_Main.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Main.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_Add, Me.Tb_Delete, Me.Tb_Edit, Me.Tb_Copy, Me.Tb_Paste, Me.Tb_find, Me.ToolStripTxt_Itembarcode, Me.Tb_Print, Me.tb_Close, Me.Tb_Save, Me.Tb_Revert, Me.Tb_AutoAddSave})
        Me.Tb_Main.Location = New System.Drawing.Point(3, 3)
        Me.Tb_Main.Name = "Tb_Main"
        Me.Tb_Main.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Main.ShowItemToolTips = False
        Me.Tb_Main.Size = New System.Drawing.Size(1283, 39)
        Me.Tb_Main.TabIndex = 0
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
        'Tb_Copy
        '
        Me.Tb_Copy.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Copy.ForeColor = System.Drawing.Color.White
        Me.Tb_Copy.Image = CType(resources.GetObject("Tb_Copy.Image"), System.Drawing.Image)
        Me.Tb_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Copy.Name = "Tb_Copy"
        Me.Tb_Copy.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Copy.Text = "Copy"
        '
        'Tb_Paste
        '
        Me.Tb_Paste.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Paste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Paste.ForeColor = System.Drawing.Color.White
        Me.Tb_Paste.Image = CType(resources.GetObject("Tb_Paste.Image"), System.Drawing.Image)
        Me.Tb_Paste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Paste.Name = "Tb_Paste"
        Me.Tb_Paste.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Paste.Text = "Paste"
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
        'Tb_Save
        '
        Me.Tb_Save.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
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
        'Tb_Revert
        '
        Me.Tb_Revert.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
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
        'Tb_AutoAddSave
        '
        Me.Tb_AutoAddSave.BackColor = System.Drawing.Color.DarkBlue
        Me.Tb_AutoAddSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AutoAddSave.ForeColor = System.Drawing.Color.White
        Me.Tb_AutoAddSave.Image = CType(resources.GetObject("Tb_AutoAddSave.Image"), System.Drawing.Image)
        Me.Tb_AutoAddSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AutoAddSave.Name = "Tb_AutoAddSave"
        Me.Tb_AutoAddSave.Size = New System.Drawing.Size(97, 32)
        Me.Tb_AutoAddSave.Text = "Auto Correct"
        Me.Tb_AutoAddSave.Visible = False
        '
        'Panel_Settlement
        '
        Me.Panel_Settlement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Settlement.BackColor = System.Drawing.Color.White
        Me.Panel_Settlement.Controls.Add(Me.Txt_SettlementTotal)
        Me.Panel_Settlement.Controls.Add(Me.Lbl_SettlementTotal)
        Me.Panel_Settlement.Controls.Add(Me.Grd_Settlement)
        Me.Panel_Settlement.Controls.Add(Me.Tb_Settlement)
        Me.Panel_Settlement.Location = New System.Drawing.Point(455, 31)
        Me.Panel_Settlement.Name = "Panel_Settlement"
        Me.Panel_Settlement.Size = New System.Drawing.Size(333, 242)
        Me.Panel_Settlement.TabIndex = 13067
        '
        'Txt_SettlementTotal
        '
        Me.Txt_SettlementTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_SettlementTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Txt_SettlementTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_SettlementTotal.Location = New System.Drawing.Point(246, 221)
        Me.Txt_SettlementTotal.Name = "Txt_SettlementTotal"
        Me.Txt_SettlementTotal.Size = New System.Drawing.Size(82, 15)
        Me.Txt_SettlementTotal.TabIndex = 200
        Me.Txt_SettlementTotal.Text = "0.00"
        Me.Txt_SettlementTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_SettlementTotal
        '
        Me.Lbl_SettlementTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SettlementTotal.AutoSize = True
        Me.Lbl_SettlementTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_SettlementTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SettlementTotal.Location = New System.Drawing.Point(161, 221)
        Me.Lbl_SettlementTotal.Name = "Lbl_SettlementTotal"
        Me.Lbl_SettlementTotal.Size = New System.Drawing.Size(81, 15)
        Me.Lbl_SettlementTotal.TabIndex = 199
        Me.Lbl_SettlementTotal.Text = "Total Settled:"
        '
        'Grd_Settlement
        '
        Me.Grd_Settlement.AllowUserToAddRows = False
        Me.Grd_Settlement.AllowUserToDeleteRows = False
        Me.Grd_Settlement.AllowUserToResizeColumns = False
        Me.Grd_Settlement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Settlement.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Settlement.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Settlement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Settlement.Location = New System.Drawing.Point(3, 28)
        Me.Grd_Settlement.MultiSelect = False
        Me.Grd_Settlement.Name = "Grd_Settlement"
        Me.Grd_Settlement.ReadOnly = True
        Me.Grd_Settlement.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Settlement.Size = New System.Drawing.Size(327, 190)
        Me.Grd_Settlement.TabIndex = 11
        '
        'Tb_Settlement
        '
        Me.Tb_Settlement.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Settlement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Settlement.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Settlement.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddSettlement, Me.Tb_DeleteSettlement, Me.Tb_EditSettlement})
        Me.Tb_Settlement.Location = New System.Drawing.Point(3, 0)
        Me.Tb_Settlement.Name = "Tb_Settlement"
        Me.Tb_Settlement.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Settlement.TabIndex = 7
        Me.Tb_Settlement.Text = "ToolStrip3"
        '
        'Tb_AddSettlement
        '
        Me.Tb_AddSettlement.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_AddSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddSettlement.ForeColor = System.Drawing.Color.White
        Me.Tb_AddSettlement.Image = CType(resources.GetObject("Tb_AddSettlement.Image"), System.Drawing.Image)
        Me.Tb_AddSettlement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddSettlement.Name = "Tb_AddSettlement"
        Me.Tb_AddSettlement.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddSettlement.Text = "&Add"
        '
        'Tb_DeleteSettlement
        '
        Me.Tb_DeleteSettlement.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_DeleteSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteSettlement.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteSettlement.Image = CType(resources.GetObject("Tb_DeleteSettlement.Image"), System.Drawing.Image)
        Me.Tb_DeleteSettlement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteSettlement.Name = "Tb_DeleteSettlement"
        Me.Tb_DeleteSettlement.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteSettlement.Text = "&Delete"
        '
        'Tb_EditSettlement
        '
        Me.Tb_EditSettlement.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_EditSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditSettlement.ForeColor = System.Drawing.Color.White
        Me.Tb_EditSettlement.Image = CType(resources.GetObject("Tb_EditSettlement.Image"), System.Drawing.Image)
        Me.Tb_EditSettlement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditSettlement.Name = "Tb_EditSettlement"
        Me.Tb_EditSettlement.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditSettlement.Text = "&Edit"
        '
        'Flp_Master
        '
        Me.Flp_Master.Controls.Add(Me.Tlp_DisplayId)
        Me.Flp_Master.Controls.Add(Me.Tlp_Folio)
        Me.Flp_Master.Controls.Add(Me.Tlp_DatedSaletax)
        Me.Flp_Master.Controls.Add(Me.Tlp_Ref)
        Me.Flp_Master.Controls.Add(Me.Tlp_RefDate)
        Me.Flp_Master.Controls.Add(Me.Tlp_PONoDate)
        Me.Flp_Master.Controls.Add(Me.Tlp_DeliveryDateValidity)
        Me.Flp_Master.Controls.Add(Me.Tlp_LetterHead)
        Me.Flp_Master.Controls.Add(Me.Tlp_Zone)
        Me.Flp_Master.Controls.Add(Me.Tlp_PartyCode)
        Me.Flp_Master.Controls.Add(Me.Tlp_PartyName)
        Me.Flp_Master.Controls.Add(Me.Tlp_SubListEmp)
        Me.Flp_Master.Controls.Add(Me.Tlp_LastBillDetail)
        Me.Flp_Master.Controls.Add(Me.Tlp_PartyNameCustNameCellNumber)
        Me.Flp_Master.Controls.Add(Me.Tlp_PartyType)
        Me.Flp_Master.Controls.Add(Me.Tlp_CreditLimit)
        Me.Flp_Master.Controls.Add(Me.Tlp_CustJob)
        Me.Flp_Master.Controls.Add(Me.Tlp_ContraAcc)
        Me.Flp_Master.Controls.Add(Me.Tlp_Driver)
        Me.Flp_Master.Controls.Add(Me.Tlp_Rep)
        Me.Flp_Master.Controls.Add(Me.Tlp_Middleman)
        Me.Flp_Master.Controls.Add(Me.Tlp_Vehicle)
        Me.Flp_Master.Controls.Add(Me.Tlp_Freight)
        Me.Flp_Master.Controls.Add(Me.Tlp_PaymentTerms)
        Me.Flp_Master.Controls.Add(Me.Tlp_Currency)
        Me.Flp_Master.Controls.Add(Me.Tlp_AgainstVoucher0)
        Me.Flp_Master.Controls.Add(Me.Tlp_AgainstVoucher1)
        Me.Flp_Master.Controls.Add(Me.Tlp_Validity)
        Me.Flp_Master.Controls.Add(Me.Tlp_Delivery)
        Me.Flp_Master.Controls.Add(Me.Tlp_Remarks)
        Me.Flp_Master.Controls.Add(Me.Tlp_PercentToAdd)
        Me.Flp_Master.Controls.Add(Me.Tlp_Transporter)
        Me.Flp_Master.Controls.Add(Me.Tlp_CarryWala)
        Me.Flp_Master.Controls.Add(Me.Tlp_Rtf1)
        Me.Flp_Master.Controls.Add(Me.Tlp_Rtf2)
        Me.Flp_Master.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Master.Location = New System.Drawing.Point(9, 45)
        Me.Flp_Master.Name = "Flp_Master"
        Me.Flp_Master.Size = New System.Drawing.Size(1657, 400)
        Me.Flp_Master.TabIndex = 13066
        '
        'Tlp_DisplayId
        '
        Me.Tlp_DisplayId.AutoSize = True
        Me.Tlp_DisplayId.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DisplayId.ColumnCount = 2
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DisplayId.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DisplayId.Controls.Add(Me.Txt_DisplayId, 1, 0)
        Me.Tlp_DisplayId.Controls.Add(Me.Lbl_DisplayId, 0, 0)
        Me.Tlp_DisplayId.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_DisplayId.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DisplayId.Name = "Tlp_DisplayId"
        Me.Tlp_DisplayId.RowCount = 1
        Me.Tlp_DisplayId.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DisplayId.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_DisplayId.TabIndex = 3
        '
        'Tlp_Folio
        '
        Me.Tlp_Folio.AutoSize = True
        Me.Tlp_Folio.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Folio.ColumnCount = 2
        Me.Tlp_Folio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Folio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Folio.Controls.Add(Me.Txt_Folio, 1, 0)
        Me.Tlp_Folio.Controls.Add(Me.Lbl_Folio, 0, 0)
        Me.Tlp_Folio.Location = New System.Drawing.Point(0, 26)
        Me.Tlp_Folio.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Folio.Name = "Tlp_Folio"
        Me.Tlp_Folio.RowCount = 1
        Me.Tlp_Folio.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Folio.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Folio.TabIndex = 4
        '
        'Txt_Folio
        '
        Me.Txt_Folio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Folio.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Folio.MaxLength = 249
        Me.Txt_Folio.Name = "Txt_Folio"
        Me.Txt_Folio.Size = New System.Drawing.Size(175, 22)
        Me.Txt_Folio.TabIndex = 189
        '
        'Lbl_Folio
        '
        Me.Lbl_Folio.AutoSize = True
        Me.Lbl_Folio.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Folio.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Folio.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Folio.Name = "Lbl_Folio"
        Me.Lbl_Folio.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Folio.TabIndex = 189
        Me.Lbl_Folio.Text = "Doc. #"
        '
        'Tlp_DatedSaletax
        '
        Me.Tlp_DatedSaletax.AutoSize = True
        Me.Tlp_DatedSaletax.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DatedSaletax.ColumnCount = 2
        Me.Tlp_DatedSaletax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DatedSaletax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DatedSaletax.Controls.Add(Me.Dt_SaleTax, 1, 0)
        Me.Tlp_DatedSaletax.Controls.Add(Me.Lbl_DtSaleTax, 0, 0)
        Me.Tlp_DatedSaletax.Location = New System.Drawing.Point(0, 52)
        Me.Tlp_DatedSaletax.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DatedSaletax.Name = "Tlp_DatedSaletax"
        Me.Tlp_DatedSaletax.RowCount = 1
        Me.Tlp_DatedSaletax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DatedSaletax.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_DatedSaletax.TabIndex = 5
        '
        'Tlp_Ref
        '
        Me.Tlp_Ref.AutoSize = True
        Me.Tlp_Ref.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Ref.ColumnCount = 2
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Ref.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Ref.Controls.Add(Me.lbl_Ref, 0, 0)
        Me.Tlp_Ref.Controls.Add(Me.Txt_Ref, 1, 0)
        Me.Tlp_Ref.Location = New System.Drawing.Point(0, 78)
        Me.Tlp_Ref.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Ref.Name = "Tlp_Ref"
        Me.Tlp_Ref.RowCount = 1
        Me.Tlp_Ref.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Ref.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Ref.TabIndex = 6
        '
        'Tlp_RefDate
        '
        Me.Tlp_RefDate.AutoSize = True
        Me.Tlp_RefDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RefDate.ColumnCount = 2
        Me.Tlp_RefDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RefDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RefDate.Controls.Add(Me.Lbl_RefDate, 0, 0)
        Me.Tlp_RefDate.Controls.Add(Me.Dt_RefDate, 1, 0)
        Me.Tlp_RefDate.Location = New System.Drawing.Point(0, 104)
        Me.Tlp_RefDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RefDate.Name = "Tlp_RefDate"
        Me.Tlp_RefDate.RowCount = 1
        Me.Tlp_RefDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_RefDate.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_RefDate.TabIndex = 7
        '
        'Lbl_RefDate
        '
        Me.Lbl_RefDate.AutoSize = True
        Me.Lbl_RefDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RefDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_RefDate.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_RefDate.Name = "Lbl_RefDate"
        Me.Lbl_RefDate.Size = New System.Drawing.Size(54, 13)
        Me.Lbl_RefDate.TabIndex = 5009
        Me.Lbl_RefDate.Text = "Ref. Date"
        '
        'Dt_RefDate
        '
        Me.Dt_RefDate.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_RefDate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_RefDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_RefDate.Location = New System.Drawing.Point(104, 3)
        Me.Dt_RefDate.Name = "Dt_RefDate"
        Me.Dt_RefDate.Size = New System.Drawing.Size(177, 22)
        Me.Dt_RefDate.TabIndex = 2
        '
        'Tlp_PONoDate
        '
        Me.Tlp_PONoDate.AutoSize = True
        Me.Tlp_PONoDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PONoDate.ColumnCount = 2
        Me.Tlp_PONoDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PONoDate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PONoDate.Controls.Add(Me.Label52, 0, 1)
        Me.Tlp_PONoDate.Controls.Add(Me.Label48, 0, 0)
        Me.Tlp_PONoDate.Controls.Add(Me.Dt_PO, 1, 1)
        Me.Tlp_PONoDate.Controls.Add(Me.Txt_PO, 1, 0)
        Me.Tlp_PONoDate.Location = New System.Drawing.Point(0, 130)
        Me.Tlp_PONoDate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PONoDate.Name = "Tlp_PONoDate"
        Me.Tlp_PONoDate.RowCount = 2
        Me.Tlp_PONoDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PONoDate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PONoDate.Size = New System.Drawing.Size(386, 52)
        Me.Tlp_PONoDate.TabIndex = 8
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label52.Location = New System.Drawing.Point(3, 26)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(49, 13)
        Me.Label52.TabIndex = 168
        Me.Label52.Text = "PO Date"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label48.Location = New System.Drawing.Point(3, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 13)
        Me.Label48.TabIndex = 164
        Me.Label48.Text = "PO No"
        '
        'Dt_PO
        '
        Me.Dt_PO.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_PO.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_PO.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_PO.Location = New System.Drawing.Point(104, 29)
        Me.Dt_PO.Name = "Dt_PO"
        Me.Dt_PO.Size = New System.Drawing.Size(177, 22)
        Me.Dt_PO.TabIndex = 0
        '
        'Txt_PO
        '
        Me.Txt_PO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_PO.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_PO.Location = New System.Drawing.Point(104, 3)
        Me.Txt_PO.Name = "Txt_PO"
        Me.Txt_PO.Size = New System.Drawing.Size(83, 20)
        Me.Txt_PO.TabIndex = 167
        '
        'Tlp_DeliveryDateValidity
        '
        Me.Tlp_DeliveryDateValidity.AutoSize = True
        Me.Tlp_DeliveryDateValidity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DeliveryDateValidity.ColumnCount = 2
        Me.Tlp_DeliveryDateValidity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_DeliveryDateValidity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DeliveryDateValidity.Controls.Add(Me.Label51, 0, 1)
        Me.Tlp_DeliveryDateValidity.Controls.Add(Me.Dt_Delivery, 1, 0)
        Me.Tlp_DeliveryDateValidity.Controls.Add(Me.Label50, 0, 0)
        Me.Tlp_DeliveryDateValidity.Controls.Add(Me.Txt_DeliveryValidity, 1, 1)
        Me.Tlp_DeliveryDateValidity.Location = New System.Drawing.Point(0, 182)
        Me.Tlp_DeliveryDateValidity.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DeliveryDateValidity.Name = "Tlp_DeliveryDateValidity"
        Me.Tlp_DeliveryDateValidity.RowCount = 2
        Me.Tlp_DeliveryDateValidity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DeliveryDateValidity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DeliveryDateValidity.Size = New System.Drawing.Size(386, 52)
        Me.Tlp_DeliveryDateValidity.TabIndex = 9
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label51.Location = New System.Drawing.Point(3, 26)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(87, 13)
        Me.Label51.TabIndex = 165
        Me.Label51.Text = "Delivery Validity"
        '
        'Dt_Delivery
        '
        Me.Dt_Delivery.CustomFormat = "MMM dd, yyyy hh:mm tt"
        Me.Dt_Delivery.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_Delivery.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    End Sub

End Class
