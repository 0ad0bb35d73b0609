Partial Class Frm_Items3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Items3))
        '
        'Txt_Name2
        '
        Me.Txt_Name2.Location = New System.Drawing.Point(128, 33)
        Me.Txt_Name2.Name = "Txt_Name2"
        Me.Txt_Name2.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Name2.TabIndex = 1
        '
        'Lbl_Name3
        '
        Me.Lbl_Name3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Name3.AutoSize = True
        Me.Lbl_Name3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Name3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Name3.Location = New System.Drawing.Point(3, 62)
        Me.Lbl_Name3.Name = "Lbl_Name3"
        Me.Lbl_Name3.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Name3.TabIndex = 5001
        Me.Lbl_Name3.Text = "Name 3"
        '
        'Lbl_Name2
        '
        Me.Lbl_Name2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Name2.AutoSize = True
        Me.Lbl_Name2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Name2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Name2.Location = New System.Drawing.Point(3, 36)
        Me.Lbl_Name2.Name = "Lbl_Name2"
        Me.Lbl_Name2.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Name2.TabIndex = 5001
        Me.Lbl_Name2.Text = "Name 2"
        '
        'Cmb_Group2
        '
        Me.Cmb_Group2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Group2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group2.FormattingEnabled = True
        Me.Cmb_Group2.Location = New System.Drawing.Point(128, 241)
        Me.Cmb_Group2.Name = "Cmb_Group2"
        Me.Cmb_Group2.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Group2.TabIndex = 9
        '
        'Cmb_Group1
        '
        Me.Cmb_Group1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Group1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Group1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Group1.FormattingEnabled = True
        Me.Cmb_Group1.Location = New System.Drawing.Point(128, 215)
        Me.Cmb_Group1.Name = "Cmb_Group1"
        Me.Cmb_Group1.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Group1.TabIndex = 8
        '
        'Lbl_Group1
        '
        Me.Lbl_Group1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group1.AutoSize = True
        Me.Lbl_Group1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group1.Location = New System.Drawing.Point(3, 218)
        Me.Lbl_Group1.Name = "Lbl_Group1"
        Me.Lbl_Group1.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group1.TabIndex = 13024
        Me.Lbl_Group1.Text = "Group1"
        '
        'Lbl_Coa
        '
        Me.Lbl_Coa.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Coa.AutoSize = True
        Me.Lbl_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Coa.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Coa.Location = New System.Drawing.Point(3, 270)
        Me.Lbl_Coa.Name = "Lbl_Coa"
        Me.Lbl_Coa.Size = New System.Drawing.Size(64, 13)
        Me.Lbl_Coa.TabIndex = 13007
        Me.Lbl_Coa.Text = "Ledger A/c."
        '
        'SlcMultiCombo_Coa
        '
        Me.SlcMultiCombo_Coa.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.SlcMultiCombo_Coa.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Coa.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Coa.ForeColor = System.Drawing.Color.MidnightBlue
        Me.SlcMultiCombo_Coa.Location = New System.Drawing.Point(128, 267)
        Me.SlcMultiCombo_Coa.MyId = ""
        Me.SlcMultiCombo_Coa.MyText = ""
        Me.SlcMultiCombo_Coa.Name = "SlcMultiCombo_Coa"
        Me.SlcMultiCombo_Coa.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Coa.TabIndex = 10
        '
        'Lbl_Brand
        '
        Me.Lbl_Brand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Brand.AutoSize = True
        Me.Lbl_Brand.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Brand.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Brand.Location = New System.Drawing.Point(3, 166)
        Me.Lbl_Brand.Name = "Lbl_Brand"
        Me.Lbl_Brand.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_Brand.TabIndex = 13021
        Me.Lbl_Brand.Text = "Brand (Item)"
        '
        'Cmb_Brand
        '
        Me.Cmb_Brand.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Brand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Brand.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Brand.FormattingEnabled = True
        Me.Cmb_Brand.Location = New System.Drawing.Point(128, 163)
        Me.Cmb_Brand.Name = "Cmb_Brand"
        Me.Cmb_Brand.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Brand.TabIndex = 6
        '
        'Lbl_Origin
        '
        Me.Lbl_Origin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Origin.AutoSize = True
        Me.Lbl_Origin.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Origin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Origin.Location = New System.Drawing.Point(3, 192)
        Me.Lbl_Origin.Name = "Lbl_Origin"
        Me.Lbl_Origin.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_Origin.TabIndex = 13022
        Me.Lbl_Origin.Text = "Origin"
        '
        'Cmb_Origin
        '
        Me.Cmb_Origin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Cmb_Origin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Origin.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Origin.FormattingEnabled = True
        Me.Cmb_Origin.Location = New System.Drawing.Point(128, 189)
        Me.Cmb_Origin.Name = "Cmb_Origin"
        Me.Cmb_Origin.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Origin.TabIndex = 7
        '
        'Lbl_Group2
        '
        Me.Lbl_Group2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Group2.AutoSize = True
        Me.Lbl_Group2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Group2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Group2.Location = New System.Drawing.Point(3, 244)
        Me.Lbl_Group2.Name = "Lbl_Group2"
        Me.Lbl_Group2.Size = New System.Drawing.Size(46, 13)
        Me.Lbl_Group2.TabIndex = 13025
        Me.Lbl_Group2.Text = "Group2"
        '
        'Tab_Receipes
        '
        Me.Tab_Receipes.BackColor = System.Drawing.Color.White
        Me.Tab_Receipes.Controls.Add(Me.Txt_SumOfQty)
        Me.Tab_Receipes.Controls.Add(Me.Label13)
        Me.Tab_Receipes.Controls.Add(Me.Tb_ReceipeM)
        Me.Tab_Receipes.Controls.Add(Me.Grd_ReceipesD)
        Me.Tab_Receipes.Controls.Add(Me.Lbl_ItemNameReceipes)
        Me.Tab_Receipes.Controls.Add(Me.Grd_ReceipesM)
        Me.Tab_Receipes.Controls.Add(Me.Tb_ReceipeD)
        Me.Tab_Receipes.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Receipes.Name = "Tab_Receipes"
        Me.Tab_Receipes.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_Receipes.TabIndex = 7
        Me.Tab_Receipes.Text = "Receipes"
        Me.Tab_Receipes.UseVisualStyleBackColor = True
        '
        'Txt_SumOfQty
        '
        Me.Txt_SumOfQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Txt_SumOfQty.BackColor = System.Drawing.Color.OliveDrab
        Me.Txt_SumOfQty.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Txt_SumOfQty.ForeColor = System.Drawing.Color.White
        Me.Txt_SumOfQty.Location = New System.Drawing.Point(119, 454)
        Me.Txt_SumOfQty.Name = "Txt_SumOfQty"
        Me.Txt_SumOfQty.Size = New System.Drawing.Size(109, 20)
        Me.Txt_SumOfQty.TabIndex = 5010
        Me.Txt_SumOfQty.Text = "0.00"
        Me.Txt_SumOfQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.OliveDrab
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(4, 454)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 20)
        Me.Label13.TabIndex = 5009
        Me.Label13.Text = "TOTAL QTY."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tb_ReceipeM
        '
        Me.Tb_ReceipeM.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_ReceipeM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ReceipeM.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ReceipeM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddReceipeM, Me.Tb_DeleteReceipeM, Me.Tb_EditReceipeM})
        Me.Tb_ReceipeM.Location = New System.Drawing.Point(5, 29)
        Me.Tb_ReceipeM.Name = "Tb_ReceipeM"
        Me.Tb_ReceipeM.Size = New System.Drawing.Size(114, 25)
        Me.Tb_ReceipeM.TabIndex = 5008
        Me.Tb_ReceipeM.Text = "ToolStrip3"
        '
        'Tb_AddReceipeM
        '
        Me.Tb_AddReceipeM.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddReceipeM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddReceipeM.ForeColor = System.Drawing.Color.White
        Me.Tb_AddReceipeM.Image = CType(resources.GetObject("Tb_AddReceipeM.Image"), System.Drawing.Image)
        Me.Tb_AddReceipeM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddReceipeM.Name = "Tb_AddReceipeM"
        Me.Tb_AddReceipeM.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddReceipeM.Text = "&Add"
        '
        'Tb_DeleteReceipeM
        '
        Me.Tb_DeleteReceipeM.BackColor = System.Drawing.Color.LightGreen
        Me.Tb_DeleteReceipeM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteReceipeM.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tb_DeleteReceipeM.Image = CType(resources.GetObject("Tb_DeleteReceipeM.Image"), System.Drawing.Image)
        Me.Tb_DeleteReceipeM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteReceipeM.Name = "Tb_DeleteReceipeM"
        Me.Tb_DeleteReceipeM.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteReceipeM.Text = "&Delete"
        '
        'Tb_EditReceipeM
        '
        Me.Tb_EditReceipeM.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_EditReceipeM.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditReceipeM.ForeColor = System.Drawing.Color.White
        Me.Tb_EditReceipeM.Image = CType(resources.GetObject("Tb_EditReceipeM.Image"), System.Drawing.Image)
        Me.Tb_EditReceipeM.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditReceipeM.Name = "Tb_EditReceipeM"
        Me.Tb_EditReceipeM.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditReceipeM.Text = "&Edit"
        '
        'Grd_ReceipesD
        '
        Me.Grd_ReceipesD.AllowUserToAddRows = False
        Me.Grd_ReceipesD.AllowUserToDeleteRows = False
        Me.Grd_ReceipesD.AllowUserToResizeColumns = False
        Me.Grd_ReceipesD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ReceipesD.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ReceipesD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ReceipesD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ReceipesD.Location = New System.Drawing.Point(5, 257)
        Me.Grd_ReceipesD.MultiSelect = False
        Me.Grd_ReceipesD.Name = "Grd_ReceipesD"
        Me.Grd_ReceipesD.ReadOnly = True
        Me.Grd_ReceipesD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ReceipesD.Size = New System.Drawing.Size(1003, 192)
        Me.Grd_ReceipesD.TabIndex = 5007
        '
        'Lbl_ItemNameReceipes
        '
        Me.Lbl_ItemNameReceipes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameReceipes.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameReceipes.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameReceipes.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameReceipes.Location = New System.Drawing.Point(7, 6)
        Me.Lbl_ItemNameReceipes.Name = "Lbl_ItemNameReceipes"
        Me.Lbl_ItemNameReceipes.Size = New System.Drawing.Size(1005, 20)
        Me.Lbl_ItemNameReceipes.TabIndex = 5006
        Me.Lbl_ItemNameReceipes.Text = "Lbl_ItemNameReceipes"
        Me.Lbl_ItemNameReceipes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_ReceipesM
        '
        Me.Grd_ReceipesM.AllowUserToAddRows = False
        Me.Grd_ReceipesM.AllowUserToDeleteRows = False
        Me.Grd_ReceipesM.AllowUserToResizeColumns = False
        Me.Grd_ReceipesM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ReceipesM.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ReceipesM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ReceipesM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ReceipesM.Location = New System.Drawing.Point(5, 57)
        Me.Grd_ReceipesM.MultiSelect = False
        Me.Grd_ReceipesM.Name = "Grd_ReceipesM"
        Me.Grd_ReceipesM.ReadOnly = True
        Me.Grd_ReceipesM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ReceipesM.Size = New System.Drawing.Size(1003, 171)
        Me.Grd_ReceipesM.TabIndex = 5005
        '
        'Tb_ReceipeD
        '
        Me.Tb_ReceipeD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_ReceipeD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ReceipeD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ReceipeD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddReceipeD, Me.Tb_DeleteReceipeD, Me.Tb_EditReceipeD})
        Me.Tb_ReceipeD.Location = New System.Drawing.Point(5, 229)
        Me.Tb_ReceipeD.Name = "Tb_ReceipeD"
        Me.Tb_ReceipeD.Size = New System.Drawing.Size(114, 25)
        Me.Tb_ReceipeD.TabIndex = 5004
        Me.Tb_ReceipeD.Text = "ToolStrip3"
        '
        'Tb_AddReceipeD
        '
        Me.Tb_AddReceipeD.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddReceipeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddReceipeD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddReceipeD.Image = CType(resources.GetObject("Tb_AddReceipeD.Image"), System.Drawing.Image)
        Me.Tb_AddReceipeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddReceipeD.Name = "Tb_AddReceipeD"
        Me.Tb_AddReceipeD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddReceipeD.Text = "&Add"
        '
        'Tb_DeleteReceipeD
        '
        Me.Tb_DeleteReceipeD.BackColor = System.Drawing.Color.LightGreen
        Me.Tb_DeleteReceipeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteReceipeD.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tb_DeleteReceipeD.Image = CType(resources.GetObject("Tb_DeleteReceipeD.Image"), System.Drawing.Image)
        Me.Tb_DeleteReceipeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteReceipeD.Name = "Tb_DeleteReceipeD"
        Me.Tb_DeleteReceipeD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteReceipeD.Text = "&Delete"
        '
        'Tb_EditReceipeD
        '
        Me.Tb_EditReceipeD.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_EditReceipeD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditReceipeD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditReceipeD.Image = CType(resources.GetObject("Tb_EditReceipeD.Image"), System.Drawing.Image)
        Me.Tb_EditReceipeD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditReceipeD.Name = "Tb_EditReceipeD"
        Me.Tb_EditReceipeD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditReceipeD.Text = "&Edit"
        '
        'Tab_Receipes2
        '
        Me.Tab_Receipes2.Controls.Add(Me.Tb_Receipe2M)
        Me.Tab_Receipes2.Controls.Add(Me.Grd_Receipes2D)
        Me.Tab_Receipes2.Controls.Add(Me.Grd_Receipes2M)
        Me.Tab_Receipes2.Controls.Add(Me.Tb_Receipe2D)
        Me.Tab_Receipes2.Controls.Add(Me.Lbl_ItemNameReceipes2)
        Me.Tab_Receipes2.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Receipes2.Name = "Tab_Receipes2"
        Me.Tab_Receipes2.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Receipes2.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_Receipes2.TabIndex = 9
        Me.Tab_Receipes2.Text = "Receipes(2)"
        Me.Tab_Receipes2.UseVisualStyleBackColor = True
        '
        'Tb_Receipe2M
        '
        Me.Tb_Receipe2M.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Receipe2M.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Receipe2M.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Receipe2M.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddReceipe2M, Me.Tb_DeleteReceipe2M, Me.Tb_EditReceipe2M})
        Me.Tb_Receipe2M.Location = New System.Drawing.Point(10, 30)
        Me.Tb_Receipe2M.Name = "Tb_Receipe2M"
        Me.Tb_Receipe2M.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Receipe2M.TabIndex = 5012
        Me.Tb_Receipe2M.Text = "ToolStrip3"
        '
        'Tb_AddReceipe2M
        '
        Me.Tb_AddReceipe2M.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddReceipe2M.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddReceipe2M.ForeColor = System.Drawing.Color.White
        Me.Tb_AddReceipe2M.Image = CType(resources.GetObject("Tb_AddReceipe2M.Image"), System.Drawing.Image)
        Me.Tb_AddReceipe2M.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddReceipe2M.Name = "Tb_AddReceipe2M"
        Me.Tb_AddReceipe2M.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddReceipe2M.Text = "&Add"
        '
        'Tb_DeleteReceipe2M
        '
        Me.Tb_DeleteReceipe2M.BackColor = System.Drawing.Color.LightGreen
        Me.Tb_DeleteReceipe2M.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteReceipe2M.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tb_DeleteReceipe2M.Image = CType(resources.GetObject("Tb_DeleteReceipe2M.Image"), System.Drawing.Image)
        Me.Tb_DeleteReceipe2M.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteReceipe2M.Name = "Tb_DeleteReceipe2M"
        Me.Tb_DeleteReceipe2M.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteReceipe2M.Text = "&Delete"
        '
        'Tb_EditReceipe2M
        '
        Me.Tb_EditReceipe2M.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_EditReceipe2M.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditReceipe2M.ForeColor = System.Drawing.Color.White
        Me.Tb_EditReceipe2M.Image = CType(resources.GetObject("Tb_EditReceipe2M.Image"), System.Drawing.Image)
        Me.Tb_EditReceipe2M.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditReceipe2M.Name = "Tb_EditReceipe2M"
        Me.Tb_EditReceipe2M.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditReceipe2M.Text = "&Edit"
        '
        'Grd_Receipes2D
        '
        Me.Grd_Receipes2D.AllowUserToAddRows = False
        Me.Grd_Receipes2D.AllowUserToDeleteRows = False
        Me.Grd_Receipes2D.AllowUserToResizeColumns = False
        Me.Grd_Receipes2D.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Receipes2D.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Receipes2D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Receipes2D.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Receipes2D.Location = New System.Drawing.Point(10, 258)
        Me.Grd_Receipes2D.MultiSelect = False
        Me.Grd_Receipes2D.Name = "Grd_Receipes2D"
        Me.Grd_Receipes2D.ReadOnly = True
        Me.Grd_Receipes2D.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Receipes2D.Size = New System.Drawing.Size(1003, 226)
        Me.Grd_Receipes2D.TabIndex = 5011
        '
        'Grd_Receipes2M
        '
        Me.Grd_Receipes2M.AllowUserToAddRows = False
        Me.Grd_Receipes2M.AllowUserToDeleteRows = False
        Me.Grd_Receipes2M.AllowUserToResizeColumns = False
        Me.Grd_Receipes2M.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Receipes2M.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Receipes2M.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Receipes2M.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Receipes2M.Location = New System.Drawing.Point(10, 58)
        Me.Grd_Receipes2M.MultiSelect = False
        Me.Grd_Receipes2M.Name = "Grd_Receipes2M"
        Me.Grd_Receipes2M.ReadOnly = True
        Me.Grd_Receipes2M.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Receipes2M.Size = New System.Drawing.Size(1003, 171)
        Me.Grd_Receipes2M.TabIndex = 5010
        '
        'Tb_Receipe2D
        '
        Me.Tb_Receipe2D.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Receipe2D.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Receipe2D.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Receipe2D.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddReceipe2D, Me.Tb_DeleteReceipe2D, Me.Tb_EditReceipe2D})
        Me.Tb_Receipe2D.Location = New System.Drawing.Point(10, 232)
        Me.Tb_Receipe2D.Name = "Tb_Receipe2D"
        Me.Tb_Receipe2D.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Receipe2D.TabIndex = 5009
        Me.Tb_Receipe2D.Text = "ToolStrip3"
        '
        'Tb_AddReceipe2D
        '
        Me.Tb_AddReceipe2D.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_AddReceipe2D.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddReceipe2D.ForeColor = System.Drawing.Color.White
        Me.Tb_AddReceipe2D.Image = CType(resources.GetObject("Tb_AddReceipe2D.Image"), System.Drawing.Image)
        Me.Tb_AddReceipe2D.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddReceipe2D.Name = "Tb_AddReceipe2D"
        Me.Tb_AddReceipe2D.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddReceipe2D.Text = "&Add"
        '
        'Tb_DeleteReceipe2D
        '
        Me.Tb_DeleteReceipe2D.BackColor = System.Drawing.Color.LightGreen
        Me.Tb_DeleteReceipe2D.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteReceipe2D.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tb_DeleteReceipe2D.Image = CType(resources.GetObject("Tb_DeleteReceipe2D.Image"), System.Drawing.Image)
        Me.Tb_DeleteReceipe2D.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteReceipe2D.Name = "Tb_DeleteReceipe2D"
        Me.Tb_DeleteReceipe2D.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteReceipe2D.Text = "&Delete"
        '
        'Tb_EditReceipe2D
        '
        Me.Tb_EditReceipe2D.BackColor = System.Drawing.Color.DarkGreen
        Me.Tb_EditReceipe2D.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditReceipe2D.ForeColor = System.Drawing.Color.White
        Me.Tb_EditReceipe2D.Image = CType(resources.GetObject("Tb_EditReceipe2D.Image"), System.Drawing.Image)
        Me.Tb_EditReceipe2D.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditReceipe2D.Name = "Tb_EditReceipe2D"
        Me.Tb_EditReceipe2D.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditReceipe2D.Text = "&Edit"
        '
        'Lbl_ItemNameReceipes2
        '
        Me.Lbl_ItemNameReceipes2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameReceipes2.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameReceipes2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameReceipes2.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameReceipes2.Location = New System.Drawing.Point(6, 3)
        Me.Lbl_ItemNameReceipes2.Name = "Lbl_ItemNameReceipes2"
        Me.Lbl_ItemNameReceipes2.Size = New System.Drawing.Size(1005, 20)
        Me.Lbl_ItemNameReceipes2.TabIndex = 5007
        Me.Lbl_ItemNameReceipes2.Text = "Lbl_ItemNameReceipes2"
        Me.Lbl_ItemNameReceipes2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_OpeningBalance
        '
        Me.Tab_OpeningBalance.Controls.Add(Me.Panel_OB)
        Me.Tab_OpeningBalance.Location = New System.Drawing.Point(4, 34)
        Me.Tab_OpeningBalance.Name = "Tab_OpeningBalance"
        Me.Tab_OpeningBalance.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_OpeningBalance.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_OpeningBalance.TabIndex = 4
        Me.Tab_OpeningBalance.Text = "Opening Balance"
        Me.Tab_OpeningBalance.UseVisualStyleBackColor = True
        '
        'Panel_OB
        '
        Me.Panel_OB.BackColor = System.Drawing.Color.White
        Me.Panel_OB.Controls.Add(Me.Lbl_ItemNameOpeningBalance)
        Me.Panel_OB.Controls.Add(Me.Grd_ItemsOpening)
        Me.Panel_OB.Controls.Add(Me.Tb_OpenBal)
        Me.Panel_OB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_OB.Location = New System.Drawing.Point(3, 3)
        Me.Panel_OB.Name = "Panel_OB"
        Me.Panel_OB.Size = New System.Drawing.Size(1438, 667)
        Me.Panel_OB.TabIndex = 10
        '
        'Lbl_ItemNameOpeningBalance
        '
        Me.Lbl_ItemNameOpeningBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameOpeningBalance.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameOpeningBalance.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameOpeningBalance.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameOpeningBalance.Location = New System.Drawing.Point(5, 3)
        Me.Lbl_ItemNameOpeningBalance.Name = "Lbl_ItemNameOpeningBalance"
        Me.Lbl_ItemNameOpeningBalance.Size = New System.Drawing.Size(1433, 20)
        Me.Lbl_ItemNameOpeningBalance.TabIndex = 5003
        Me.Lbl_ItemNameOpeningBalance.Text = "Lbl_ItemNameOpeningBalance"
        Me.Lbl_ItemNameOpeningBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_ItemsOpening
        '
        Me.Grd_ItemsOpening.AllowUserToAddRows = False
        Me.Grd_ItemsOpening.AllowUserToDeleteRows = False
        Me.Grd_ItemsOpening.AllowUserToResizeColumns = False
        Me.Grd_ItemsOpening.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_ItemsOpening.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_ItemsOpening.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_ItemsOpening.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_ItemsOpening.Location = New System.Drawing.Point(3, 54)
        Me.Grd_ItemsOpening.MultiSelect = False
        Me.Grd_ItemsOpening.Name = "Grd_ItemsOpening"
        Me.Grd_ItemsOpening.ReadOnly = True
        Me.Grd_ItemsOpening.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_ItemsOpening.Size = New System.Drawing.Size(1432, 610)
        Me.Grd_ItemsOpening.TabIndex = 11
        '
        'Tb_OpenBal
        '
        Me.Tb_OpenBal.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_OpenBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_OpenBal.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_OpenBal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddItemsOpeningD, Me.Tb_DeleteItemsOpeningD, Me.Tb_EditItemsOpeningD})
        Me.Tb_OpenBal.Location = New System.Drawing.Point(3, 29)
        Me.Tb_OpenBal.Name = "Tb_OpenBal"
        Me.Tb_OpenBal.Size = New System.Drawing.Size(114, 25)
        Me.Tb_OpenBal.TabIndex = 7
        Me.Tb_OpenBal.Text = "ToolStrip3"
        '
        'Tb_AddItemsOpeningD
        '
        Me.Tb_AddItemsOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_AddItemsOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddItemsOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddItemsOpeningD.Image = CType(resources.GetObject("Tb_AddItemsOpeningD.Image"), System.Drawing.Image)
        Me.Tb_AddItemsOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddItemsOpeningD.Name = "Tb_AddItemsOpeningD"
        Me.Tb_AddItemsOpeningD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddItemsOpeningD.Text = "&Add"
        '
        'Tb_DeleteItemsOpeningD
        '
        Me.Tb_DeleteItemsOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_DeleteItemsOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteItemsOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteItemsOpeningD.Image = CType(resources.GetObject("Tb_DeleteItemsOpeningD.Image"), System.Drawing.Image)
        Me.Tb_DeleteItemsOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteItemsOpeningD.Name = "Tb_DeleteItemsOpeningD"
        Me.Tb_DeleteItemsOpeningD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteItemsOpeningD.Text = "&Delete"
        '
        'Tb_EditItemsOpeningD
        '
        Me.Tb_EditItemsOpeningD.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_EditItemsOpeningD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditItemsOpeningD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditItemsOpeningD.Image = CType(resources.GetObject("Tb_EditItemsOpeningD.Image"), System.Drawing.Image)
        Me.Tb_EditItemsOpeningD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditItemsOpeningD.Name = "Tb_EditItemsOpeningD"
        Me.Tb_EditItemsOpeningD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditItemsOpeningD.Text = "&Edit"
        '
        'Tab_MaintenanceParameters
        '
        Me.Tab_MaintenanceParameters.Controls.Add(Me.Panel_MaintenanceParameters)
        Me.Tab_MaintenanceParameters.Location = New System.Drawing.Point(4, 34)
        Me.Tab_MaintenanceParameters.Name = "Tab_MaintenanceParameters"
        Me.Tab_MaintenanceParameters.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_MaintenanceParameters.TabIndex = 10
        Me.Tab_MaintenanceParameters.Text = "Maintenance Parameters"
        Me.Tab_MaintenanceParameters.UseVisualStyleBackColor = True
        '
        'Panel_MaintenanceParameters
        '
        Me.Panel_MaintenanceParameters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_MaintenanceParameters.Controls.Add(Me.Tb_MaintenanceParameters)
        Me.Panel_MaintenanceParameters.Controls.Add(Me.Lbl_ItemNameMaintenanceParameters)
        Me.Panel_MaintenanceParameters.Controls.Add(Me.Grd_MaintenanceParameters)
        Me.Panel_MaintenanceParameters.Location = New System.Drawing.Point(3, 0)
        Me.Panel_MaintenanceParameters.Name = "Panel_MaintenanceParameters"
        Me.Panel_MaintenanceParameters.Size = New System.Drawing.Size(1014, 487)
        Me.Panel_MaintenanceParameters.TabIndex = 5007
        '
        'Tb_MaintenanceParameters
        '
        Me.Tb_MaintenanceParameters.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_MaintenanceParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_MaintenanceParameters.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_MaintenanceParameters.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddMaintenanceParamD, Me.Tb_DeleteMaintenanceParamD, Me.Tb_EditMaintenanceParamD})
        Me.Tb_MaintenanceParameters.Location = New System.Drawing.Point(9, 29)
        Me.Tb_MaintenanceParameters.Name = "Tb_MaintenanceParameters"
        Me.Tb_MaintenanceParameters.Size = New System.Drawing.Size(114, 25)
        Me.Tb_MaintenanceParameters.TabIndex = 5006
        Me.Tb_MaintenanceParameters.Text = "ToolStrip3"
        '
        'Tb_AddMaintenanceParamD
        '
        Me.Tb_AddMaintenanceParamD.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AddMaintenanceParamD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddMaintenanceParamD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddMaintenanceParamD.Image = CType(resources.GetObject("Tb_AddMaintenanceParamD.Image"), System.Drawing.Image)
        Me.Tb_AddMaintenanceParamD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddMaintenanceParamD.Name = "Tb_AddMaintenanceParamD"
        Me.Tb_AddMaintenanceParamD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddMaintenanceParamD.Text = "&Add"
        '
        'Tb_DeleteMaintenanceParamD
        '
        Me.Tb_DeleteMaintenanceParamD.BackColor = System.Drawing.Color.Gold
        Me.Tb_DeleteMaintenanceParamD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteMaintenanceParamD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteMaintenanceParamD.Image = CType(resources.GetObject("Tb_DeleteMaintenanceParamD.Image"), System.Drawing.Image)
        Me.Tb_DeleteMaintenanceParamD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteMaintenanceParamD.Name = "Tb_DeleteMaintenanceParamD"
        Me.Tb_DeleteMaintenanceParamD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteMaintenanceParamD.Text = "&Delete"
        '
        'Tb_EditMaintenanceParamD
        '
        Me.Tb_EditMaintenanceParamD.BackColor = System.Drawing.Color.DimGray
        Me.Tb_EditMaintenanceParamD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditMaintenanceParamD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditMaintenanceParamD.Image = CType(resources.GetObject("Tb_EditMaintenanceParamD.Image"), System.Drawing.Image)
        Me.Tb_EditMaintenanceParamD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditMaintenanceParamD.Name = "Tb_EditMaintenanceParamD"
        Me.Tb_EditMaintenanceParamD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditMaintenanceParamD.Text = "&Edit"
        '
        'Lbl_ItemNameMaintenanceParameters
        '
        Me.Lbl_ItemNameMaintenanceParameters.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameMaintenanceParameters.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameMaintenanceParameters.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameMaintenanceParameters.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameMaintenanceParameters.Location = New System.Drawing.Point(6, 6)
        Me.Lbl_ItemNameMaintenanceParameters.Name = "Lbl_ItemNameMaintenanceParameters"
        Me.Lbl_ItemNameMaintenanceParameters.Size = New System.Drawing.Size(1000, 20)
        Me.Lbl_ItemNameMaintenanceParameters.TabIndex = 5004
        Me.Lbl_ItemNameMaintenanceParameters.Text = "Lbl_ItemNameMaintenanceParameters"
        Me.Lbl_ItemNameMaintenanceParameters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_MaintenanceParameters
        '
        Me.Grd_MaintenanceParameters.AllowUserToAddRows = False
        Me.Grd_MaintenanceParameters.AllowUserToDeleteRows = False
        Me.Grd_MaintenanceParameters.AllowUserToResizeColumns = False
        Me.Grd_MaintenanceParameters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_MaintenanceParameters.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_MaintenanceParameters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_MaintenanceParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_MaintenanceParameters.Location = New System.Drawing.Point(7, 57)
        Me.Grd_MaintenanceParameters.MultiSelect = False
        Me.Grd_MaintenanceParameters.Name = "Grd_MaintenanceParameters"
        Me.Grd_MaintenanceParameters.ReadOnly = True
        Me.Grd_MaintenanceParameters.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_MaintenanceParameters.Size = New System.Drawing.Size(1000, 427)
        Me.Grd_MaintenanceParameters.TabIndex = 5005
        '
        'Tab_NatureOfComplain
        '
        Me.Tab_NatureOfComplain.Controls.Add(Me.Panel_NatureOfComplain)
        Me.Tab_NatureOfComplain.Location = New System.Drawing.Point(4, 34)
        Me.Tab_NatureOfComplain.Name = "Tab_NatureOfComplain"
        Me.Tab_NatureOfComplain.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_NatureOfComplain.TabIndex = 11
        Me.Tab_NatureOfComplain.Text = "Nature Of Complain"
        Me.Tab_NatureOfComplain.UseVisualStyleBackColor = True
        '
        'Panel_NatureOfComplain
        '
        Me.Panel_NatureOfComplain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_NatureOfComplain.Controls.Add(Me.Tb_NatureOfComplain)
        Me.Panel_NatureOfComplain.Controls.Add(Me.Lbl_ItemNameNatureOfComplain)
        Me.Panel_NatureOfComplain.Controls.Add(Me.Grd_NatureOfComplain)
        Me.Panel_NatureOfComplain.Location = New System.Drawing.Point(5, 2)
        Me.Panel_NatureOfComplain.Name = "Panel_NatureOfComplain"
        Me.Panel_NatureOfComplain.Size = New System.Drawing.Size(1014, 487)
        Me.Panel_NatureOfComplain.TabIndex = 5008
        '
        'Tb_NatureOfComplain
        '
        Me.Tb_NatureOfComplain.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_NatureOfComplain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_NatureOfComplain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_NatureOfComplain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddNatureOfComplainD, Me.Tb_DeleteNatureOfComplainD, Me.Tb_EditNatureOfComplainD})
        Me.Tb_NatureOfComplain.Location = New System.Drawing.Point(9, 29)
        Me.Tb_NatureOfComplain.Name = "Tb_NatureOfComplain"
        Me.Tb_NatureOfComplain.Size = New System.Drawing.Size(114, 25)
        Me.Tb_NatureOfComplain.TabIndex = 5006
        Me.Tb_NatureOfComplain.Text = "ToolStrip3"
        '
        'Tb_AddNatureOfComplainD
        '
        Me.Tb_AddNatureOfComplainD.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AddNatureOfComplainD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddNatureOfComplainD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddNatureOfComplainD.Image = CType(resources.GetObject("Tb_AddNatureOfComplainD.Image"), System.Drawing.Image)
        Me.Tb_AddNatureOfComplainD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddNatureOfComplainD.Name = "Tb_AddNatureOfComplainD"
        Me.Tb_AddNatureOfComplainD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddNatureOfComplainD.Text = "&Add"
        '
        'Tb_DeleteNatureOfComplainD
        '
        Me.Tb_DeleteNatureOfComplainD.BackColor = System.Drawing.Color.Gold
        Me.Tb_DeleteNatureOfComplainD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteNatureOfComplainD.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteNatureOfComplainD.Image = CType(resources.GetObject("Tb_DeleteNatureOfComplainD.Image"), System.Drawing.Image)
        Me.Tb_DeleteNatureOfComplainD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteNatureOfComplainD.Name = "Tb_DeleteNatureOfComplainD"
        Me.Tb_DeleteNatureOfComplainD.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteNatureOfComplainD.Text = "&Delete"
        '
        'Tb_EditNatureOfComplainD
        '
        Me.Tb_EditNatureOfComplainD.BackColor = System.Drawing.Color.DimGray
        Me.Tb_EditNatureOfComplainD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditNatureOfComplainD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditNatureOfComplainD.Image = CType(resources.GetObject("Tb_EditNatureOfComplainD.Image"), System.Drawing.Image)
        Me.Tb_EditNatureOfComplainD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditNatureOfComplainD.Name = "Tb_EditNatureOfComplainD"
        Me.Tb_EditNatureOfComplainD.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditNatureOfComplainD.Text = "&Edit"
        '
        'Lbl_ItemNameNatureOfComplain
        '
        Me.Lbl_ItemNameNatureOfComplain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ItemNameNatureOfComplain.BackColor = System.Drawing.Color.OliveDrab
        Me.Lbl_ItemNameNatureOfComplain.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.Lbl_ItemNameNatureOfComplain.ForeColor = System.Drawing.Color.White
        Me.Lbl_ItemNameNatureOfComplain.Location = New System.Drawing.Point(6, 6)
        Me.Lbl_ItemNameNatureOfComplain.Name = "Lbl_ItemNameNatureOfComplain"
        Me.Lbl_ItemNameNatureOfComplain.Size = New System.Drawing.Size(1000, 20)
        Me.Lbl_ItemNameNatureOfComplain.TabIndex = 5004
        Me.Lbl_ItemNameNatureOfComplain.Text = "Lbl_ItemNameNatureOfComplain"
        Me.Lbl_ItemNameNatureOfComplain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grd_NatureOfComplain
        '
        Me.Grd_NatureOfComplain.AllowUserToAddRows = False
        Me.Grd_NatureOfComplain.AllowUserToDeleteRows = False
        Me.Grd_NatureOfComplain.AllowUserToResizeColumns = False
        Me.Grd_NatureOfComplain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_NatureOfComplain.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_NatureOfComplain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_NatureOfComplain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_NatureOfComplain.Location = New System.Drawing.Point(7, 57)
        Me.Grd_NatureOfComplain.MultiSelect = False
        Me.Grd_NatureOfComplain.Name = "Grd_NatureOfComplain"
        Me.Grd_NatureOfComplain.ReadOnly = True
        Me.Grd_NatureOfComplain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_NatureOfComplain.Size = New System.Drawing.Size(1000, 427)
        Me.Grd_NatureOfComplain.TabIndex = 5005
        '
        'Tab_SpareParts
        '
        Me.Tab_SpareParts.Controls.Add(Me.Panel_SpareParts)
        Me.Tab_SpareParts.Location = New System.Drawing.Point(4, 34)
        Me.Tab_SpareParts.Name = "Tab_SpareParts"
        Me.Tab_SpareParts.Size = New System.Drawing.Size(1444, 673)
        Me.Tab_SpareParts.TabIndex = 12
        Me.Tab_SpareParts.Text = "Spare Parts"
        Me.Tab_SpareParts.UseVisualStyleBackColor = True
        '
        'Panel_SpareParts
        '
        Me.Panel_SpareParts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SpareParts.Controls.Add(Me.Tb_SpareParts)
        Me.Panel_SpareParts.Controls.Add(Me.Grd_SpareParts)
        Me.Panel_SpareParts.Controls.Add(Me.Lbl_ItemNameSpareParts)
        Me.Panel_SpareParts.Location = New System.Drawing.Point(6, 6)
        Me.Panel_SpareParts.Name = "Panel_SpareParts"
        Me.Panel_SpareParts.Size = New System.Drawing.Size(1014, 487)
        Me.Panel_SpareParts.TabIndex = 5010
        '
        'Tb_SpareParts
        '
        Me.Tb_SpareParts.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_SpareParts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_SpareParts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_SpareParts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddSpareParts, Me.Tb_DeleteSpareParts, Me.Tb_EditSpareParts})
        Me.Tb_SpareParts.Location = New System.Drawing.Point(10, 26)
        Me.Tb_SpareParts.Name = "Tb_SpareParts"
        Me.Tb_SpareParts.Size = New System.Drawing.Size(114, 25)
        Me.Tb_SpareParts.TabIndex = 5009
        Me.Tb_SpareParts.Text = "ToolStrip3"
        '
        'Tb_AddSpareParts
        '
        Me.Tb_AddSpareParts.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AddSpareParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddSpareParts.ForeColor = System.Drawing.Color.White
        Me.Tb_AddSpareParts.Image = CType(resources.GetObject("Tb_AddSpareParts.Image"), System.Drawing.Image)
        Me.Tb_AddSpareParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddSpareParts.Name = "Tb_AddSpareParts"
        Me.Tb_AddSpareParts.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddSpareParts.Text = "&Add"
        '
        'Tb_DeleteSpareParts
        '
        Me.Tb_DeleteSpareParts.BackColor = System.Drawing.Color.Gold
        Me.Tb_DeleteSpareParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteSpareParts.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteSpareParts.Image = CType(resources.GetObject("Tb_DeleteSpareParts.Image"), System.Drawing.Image)
        Me.Tb_DeleteSpareParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteSpareParts.Name = "Tb_DeleteSpareParts"
        Me.Tb_DeleteSpareParts.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteSpareParts.Text = "&Delete"
        '
        'Tb_EditSpareParts
        '
        Me.Tb_EditSpareParts.BackColor = System.Drawing.Color.DimGray
        Me.Tb_EditSpareParts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditSpareParts.ForeColor = System.Drawing.Color.White
        Me.Tb_EditSpareParts.Image = CType(resources.GetObject("Tb_EditSpareParts.Image"), System.Drawing.Image)
        Me.Tb_EditSpareParts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditSpareParts.Name = "Tb_EditSpareParts"
        Me.Tb_EditSpareParts.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditSpareParts.Text = "&Edit"
    End Sub

End Class
