Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice3))
        Me.Opt_PercentToAdd4.Size = New System.Drawing.Size(33, 20)
        Me.Opt_PercentToAdd4.TabIndex = 39
        Me.Opt_PercentToAdd4.Text = "8"
        Me.Opt_PercentToAdd4.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd3
        '
        Me.Opt_PercentToAdd3.AutoSize = True
        Me.Opt_PercentToAdd3.Location = New System.Drawing.Point(156, 3)
        Me.Opt_PercentToAdd3.Name = "Opt_PercentToAdd3"
        Me.Opt_PercentToAdd3.Size = New System.Drawing.Size(33, 20)
        Me.Opt_PercentToAdd3.TabIndex = 38
        Me.Opt_PercentToAdd3.Text = "6"
        Me.Opt_PercentToAdd3.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd2
        '
        Me.Opt_PercentToAdd2.AutoSize = True
        Me.Opt_PercentToAdd2.Location = New System.Drawing.Point(117, 3)
        Me.Opt_PercentToAdd2.Name = "Opt_PercentToAdd2"
        Me.Opt_PercentToAdd2.Size = New System.Drawing.Size(33, 20)
        Me.Opt_PercentToAdd2.TabIndex = 37
        Me.Opt_PercentToAdd2.Text = "4"
        Me.Opt_PercentToAdd2.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd1
        '
        Me.Opt_PercentToAdd1.AutoSize = True
        Me.Opt_PercentToAdd1.Location = New System.Drawing.Point(78, 3)
        Me.Opt_PercentToAdd1.Name = "Opt_PercentToAdd1"
        Me.Opt_PercentToAdd1.Size = New System.Drawing.Size(33, 20)
        Me.Opt_PercentToAdd1.TabIndex = 36
        Me.Opt_PercentToAdd1.Text = "2"
        Me.Opt_PercentToAdd1.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd0
        '
        Me.Opt_PercentToAdd0.AutoSize = True
        Me.Opt_PercentToAdd0.Checked = True
        Me.Opt_PercentToAdd0.Location = New System.Drawing.Point(19, 3)
        Me.Opt_PercentToAdd0.Name = "Opt_PercentToAdd0"
        Me.Opt_PercentToAdd0.Size = New System.Drawing.Size(53, 20)
        Me.Opt_PercentToAdd0.TabIndex = 35
        Me.Opt_PercentToAdd0.TabStop = True
        Me.Opt_PercentToAdd0.Text = "Zero"
        Me.Opt_PercentToAdd0.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd6
        '
        Me.Opt_PercentToAdd6.AutoSize = True
        Me.Opt_PercentToAdd6.Location = New System.Drawing.Point(280, 3)
        Me.Opt_PercentToAdd6.Name = "Opt_PercentToAdd6"
        Me.Opt_PercentToAdd6.Size = New System.Drawing.Size(40, 20)
        Me.Opt_PercentToAdd6.TabIndex = 41
        Me.Opt_PercentToAdd6.Text = "15"
        Me.Opt_PercentToAdd6.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd7
        '
        Me.Opt_PercentToAdd7.AutoSize = True
        Me.Opt_PercentToAdd7.Location = New System.Drawing.Point(326, 3)
        Me.Opt_PercentToAdd7.Name = "Opt_PercentToAdd7"
        Me.Opt_PercentToAdd7.Size = New System.Drawing.Size(40, 20)
        Me.Opt_PercentToAdd7.TabIndex = 41
        Me.Opt_PercentToAdd7.Text = "20"
        Me.Opt_PercentToAdd7.UseVisualStyleBackColor = True
        '
        'Tlp_Transporter
        '
        Me.Tlp_Transporter.AutoSize = True
        Me.Tlp_Transporter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Transporter.ColumnCount = 2
        Me.Tlp_Transporter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Transporter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Transporter.Controls.Add(Me.Txt_TransportCharges, 1, 1)
        Me.Tlp_Transporter.Controls.Add(Me.Lbl_TransportationCharges, 0, 1)
        Me.Tlp_Transporter.Controls.Add(Me.Lbl_TransportationAccount, 0, 0)
        Me.Tlp_Transporter.Controls.Add(Me.SlcMultiCombo_Transporter, 1, 0)
        Me.Tlp_Transporter.Location = New System.Drawing.Point(1158, 80)
        Me.Tlp_Transporter.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Transporter.Name = "Tlp_Transporter"
        Me.Tlp_Transporter.RowCount = 2
        Me.Tlp_Transporter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Transporter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Transporter.Size = New System.Drawing.Size(386, 52)
        Me.Tlp_Transporter.TabIndex = 35
        '
        'Txt_TransportCharges
        '
        Me.Txt_TransportCharges.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TransportCharges.Location = New System.Drawing.Point(104, 29)
        Me.Txt_TransportCharges.MaxLength = 249
        Me.Txt_TransportCharges.Name = "Txt_TransportCharges"
        Me.Txt_TransportCharges.Size = New System.Drawing.Size(85, 22)
        Me.Txt_TransportCharges.TabIndex = 1
        '
        'Lbl_TransportationCharges
        '
        Me.Lbl_TransportationCharges.AutoSize = True
        Me.Lbl_TransportationCharges.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransportationCharges.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TransportationCharges.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_TransportationCharges.Name = "Lbl_TransportationCharges"
        Me.Lbl_TransportationCharges.Size = New System.Drawing.Size(85, 26)
        Me.Lbl_TransportationCharges.TabIndex = 177
        Me.Lbl_TransportationCharges.Text = "Transportation Charges"
        '
        'Lbl_TransportationAccount
        '
        Me.Lbl_TransportationAccount.AutoSize = True
        Me.Lbl_TransportationAccount.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TransportationAccount.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransportationAccount.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TransportationAccount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TransportationAccount.Name = "Lbl_TransportationAccount"
        Me.Lbl_TransportationAccount.Size = New System.Drawing.Size(87, 13)
        Me.Lbl_TransportationAccount.TabIndex = 179
        Me.Lbl_TransportationAccount.Text = "Transporter A/c."
        '
        'SlcMultiCombo_Transporter
        '
        Me.SlcMultiCombo_Transporter.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Transporter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Transporter.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_Transporter.MyId = ""
        Me.SlcMultiCombo_Transporter.MyText = ""
        Me.SlcMultiCombo_Transporter.Name = "SlcMultiCombo_Transporter"
        Me.SlcMultiCombo_Transporter.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Transporter.TabIndex = 0
        '
        'Tlp_CarryWala
        '
        Me.Tlp_CarryWala.AutoSize = True
        Me.Tlp_CarryWala.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CarryWala.ColumnCount = 2
        Me.Tlp_CarryWala.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CarryWala.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CarryWala.Controls.Add(Me.Lbl_CarryWala, 0, 0)
        Me.Tlp_CarryWala.Controls.Add(Me.SlcMultiCombo_CarryWala, 1, 0)
        Me.Tlp_CarryWala.Location = New System.Drawing.Point(1158, 132)
        Me.Tlp_CarryWala.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CarryWala.Name = "Tlp_CarryWala"
        Me.Tlp_CarryWala.RowCount = 1
        Me.Tlp_CarryWala.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CarryWala.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_CarryWala.TabIndex = 36
        '
        'Lbl_CarryWala
        '
        Me.Lbl_CarryWala.AutoSize = True
        Me.Lbl_CarryWala.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CarryWala.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_CarryWala.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CarryWala.Name = "Lbl_CarryWala"
        Me.Lbl_CarryWala.Size = New System.Drawing.Size(42, 15)
        Me.Lbl_CarryWala.TabIndex = 5015
        Me.Lbl_CarryWala.Text = "Carrier"
        '
        'SlcMultiCombo_CarryWala
        '
        Me.SlcMultiCombo_CarryWala.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CarryWala.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CarryWala.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_CarryWala.MyId = ""
        Me.SlcMultiCombo_CarryWala.MyText = ""
        Me.SlcMultiCombo_CarryWala.Name = "SlcMultiCombo_CarryWala"
        Me.SlcMultiCombo_CarryWala.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CarryWala.TabIndex = 19
        '
        'Tlp_Rtf1
        '
        Me.Tlp_Rtf1.AutoSize = True
        Me.Tlp_Rtf1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Rtf1.ColumnCount = 2
        Me.Tlp_Rtf1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Rtf1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Rtf1.Controls.Add(Me.Lbl_Rtf1, 0, 0)
        Me.Tlp_Rtf1.Controls.Add(Me.Txt_Rtf1, 1, 0)
        Me.Tlp_Rtf1.Location = New System.Drawing.Point(1158, 158)
        Me.Tlp_Rtf1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rtf1.Name = "Tlp_Rtf1"
        Me.Tlp_Rtf1.RowCount = 1
        Me.Tlp_Rtf1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_Rtf1.Size = New System.Drawing.Size(386, 110)
        Me.Tlp_Rtf1.TabIndex = 37
        '
        'Lbl_Rtf1
        '
        Me.Lbl_Rtf1.AutoSize = True
        Me.Lbl_Rtf1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rtf1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rtf1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Rtf1.Name = "Lbl_Rtf1"
        Me.Lbl_Rtf1.Size = New System.Drawing.Size(32, 15)
        Me.Lbl_Rtf1.TabIndex = 5016
        Me.Lbl_Rtf1.Text = "RTF1"
        '
        'Txt_Rtf1
        '
        Me.Txt_Rtf1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Rtf1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Rtf1.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Rtf1.MaxLength = 10000
        Me.Txt_Rtf1.Multiline = True
        Me.Txt_Rtf1.Name = "Txt_Rtf1"
        Me.Txt_Rtf1.Size = New System.Drawing.Size(279, 104)
        Me.Txt_Rtf1.TabIndex = 20
        '
        'Tlp_Rtf2
        '
        Me.Tlp_Rtf2.AutoSize = True
        Me.Tlp_Rtf2.ColumnCount = 2
        Me.Tlp_Rtf2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Rtf2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Rtf2.Controls.Add(Me.Lbl_Rtf2, 0, 0)
        Me.Tlp_Rtf2.Controls.Add(Me.Txt_Rtf2, 1, 0)
        Me.Tlp_Rtf2.Location = New System.Drawing.Point(1158, 268)
        Me.Tlp_Rtf2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rtf2.Name = "Tlp_Rtf2"
        Me.Tlp_Rtf2.RowCount = 1
        Me.Tlp_Rtf2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_Rtf2.Size = New System.Drawing.Size(386, 110)
        Me.Tlp_Rtf2.TabIndex = 38
        '
        'Lbl_Rtf2
        '
        Me.Lbl_Rtf2.AutoSize = True
        Me.Lbl_Rtf2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rtf2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rtf2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Rtf2.Name = "Lbl_Rtf2"
        Me.Lbl_Rtf2.Size = New System.Drawing.Size(32, 15)
        Me.Lbl_Rtf2.TabIndex = 5017
        Me.Lbl_Rtf2.Text = "RTF2"
        '
        'Txt_Rtf2
        '
        Me.Txt_Rtf2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Rtf2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Rtf2.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Rtf2.MaxLength = 10000
        Me.Txt_Rtf2.Multiline = True
        Me.Txt_Rtf2.Name = "Txt_Rtf2"
        Me.Txt_Rtf2.Size = New System.Drawing.Size(279, 104)
        Me.Txt_Rtf2.TabIndex = 21
        '
        'Tab_TouchEntry
        '
        Me.Tab_TouchEntry.Controls.Add(Me.Tb_Touch)
        Me.Tab_TouchEntry.Controls.Add(Me.SplitContainer1)
        Me.Tab_TouchEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_TouchEntry.Name = "Tab_TouchEntry"
        Me.Tab_TouchEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_TouchEntry.Size = New System.Drawing.Size(1289, 636)
        Me.Tab_TouchEntry.TabIndex = 5
        Me.Tab_TouchEntry.Text = "Touch"
        Me.Tab_TouchEntry.UseVisualStyleBackColor = True
        '
        'Tb_Touch
        '
        Me.Tb_Touch.BackColor = System.Drawing.Color.White
        Me.Tb_Touch.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Touch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Touch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddTouch, Me.Tb_DeleteTouch, Me.Tb_EditTouch, Me.Tb_FindTouch, Me.ToolStripTextBox1, Me.Tb_PrintTouch, Me.Tb_CloseTouch, Me.Tb_SaveTouch, Me.Tb_RevertTouch})
        Me.Tb_Touch.Location = New System.Drawing.Point(3, 3)
        Me.Tb_Touch.Name = "Tb_Touch"
        Me.Tb_Touch.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Touch.ShowItemToolTips = False
        Me.Tb_Touch.Size = New System.Drawing.Size(1283, 39)
        Me.Tb_Touch.TabIndex = 1
        Me.Tb_Touch.Text = "ToolStrip1"
        '
        'Tb_AddTouch
        '
        Me.Tb_AddTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AddTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_AddTouch.Image = CType(resources.GetObject("Tb_AddTouch.Image"), System.Drawing.Image)
        Me.Tb_AddTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddTouch.Name = "Tb_AddTouch"
        Me.Tb_AddTouch.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_AddTouch.Size = New System.Drawing.Size(49, 32)
        Me.Tb_AddTouch.Text = "&Add"
        '
        'Tb_DeleteTouch
        '
        Me.Tb_DeleteTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_DeleteTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteTouch.Image = CType(resources.GetObject("Tb_DeleteTouch.Image"), System.Drawing.Image)
        Me.Tb_DeleteTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteTouch.Name = "Tb_DeleteTouch"
        Me.Tb_DeleteTouch.Size = New System.Drawing.Size(57, 32)
        Me.Tb_DeleteTouch.Text = "&Delete"
        '
        'Tb_EditTouch
        '
        Me.Tb_EditTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_EditTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_EditTouch.Image = CType(resources.GetObject("Tb_EditTouch.Image"), System.Drawing.Image)
        Me.Tb_EditTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditTouch.Name = "Tb_EditTouch"
        Me.Tb_EditTouch.Size = New System.Drawing.Size(39, 32)
        Me.Tb_EditTouch.Text = "&Edit"
        '
        'Tb_FindTouch
        '
        Me.Tb_FindTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_FindTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FindTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_FindTouch.Image = CType(resources.GetObject("Tb_FindTouch.Image"), System.Drawing.Image)
        Me.Tb_FindTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FindTouch.Name = "Tb_FindTouch"
        Me.Tb_FindTouch.Size = New System.Drawing.Size(41, 32)
        Me.Tb_FindTouch.Text = "F&ind"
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
        'Tb_PrintTouch
        '
        Me.Tb_PrintTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_PrintTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PrintTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_PrintTouch.Image = CType(resources.GetObject("Tb_PrintTouch.Image"), System.Drawing.Image)
        Me.Tb_PrintTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PrintTouch.Name = "Tb_PrintTouch"
        Me.Tb_PrintTouch.Size = New System.Drawing.Size(43, 32)
        Me.Tb_PrintTouch.Text = "&Print"
        '
        'Tb_CloseTouch
        '
        Me.Tb_CloseTouch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_CloseTouch.BackColor = System.Drawing.Color.Coral
        Me.Tb_CloseTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_CloseTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_CloseTouch.Image = CType(resources.GetObject("Tb_CloseTouch.Image"), System.Drawing.Image)
        Me.Tb_CloseTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_CloseTouch.Name = "Tb_CloseTouch"
        Me.Tb_CloseTouch.Size = New System.Drawing.Size(49, 32)
        Me.Tb_CloseTouch.Text = "&Close"
        '
        'Tb_SaveTouch
        '
        Me.Tb_SaveTouch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_SaveTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_SaveTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_SaveTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_SaveTouch.Image = CType(resources.GetObject("Tb_SaveTouch.Image"), System.Drawing.Image)
        Me.Tb_SaveTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_SaveTouch.Name = "Tb_SaveTouch"
        Me.Tb_SaveTouch.Size = New System.Drawing.Size(44, 32)
        Me.Tb_SaveTouch.Text = "&Save"
        Me.Tb_SaveTouch.Visible = False
        '
        'Tb_RevertTouch
        '
        Me.Tb_RevertTouch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_RevertTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_RevertTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_RevertTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_RevertTouch.Image = CType(resources.GetObject("Tb_RevertTouch.Image"), System.Drawing.Image)
        Me.Tb_RevertTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_RevertTouch.Name = "Tb_RevertTouch"
        Me.Tb_RevertTouch.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_RevertTouch.Size = New System.Drawing.Size(63, 32)
        Me.Tb_RevertTouch.Text = "&Revert"
        Me.Tb_RevertTouch.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 45)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Flp_Touch_M)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tlp_TouchTransType)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Pic_TouchLeft)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tlp_ItemEntry_Touch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tb_AddDeleteEditD_Touch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ULabelX1_Touch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel18)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel19)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel15)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel16)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tlp_DatedSaletax_Touch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tlp_DisplayId_Touch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Grd_SaleTax_Touch)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pic_TouchItems)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Tab_TouchItems)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Pic_TouchTop)
        Me.SplitContainer1.Size = New System.Drawing.Size(1812, 560)
        Me.SplitContainer1.SplitterDistance = 522
        Me.SplitContainer1.TabIndex = 0
        '
        'Flp_Touch_M
        '
        Me.Flp_Touch_M.AutoSize = True
        Me.Flp_Touch_M.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Flp_Touch_M.Controls.Add(Me.Tlp_PartyName_Touch)
        Me.Flp_Touch_M.Controls.Add(Me.Tlp_Table)
        Me.Flp_Touch_M.Controls.Add(Me.Tlp_DeliveryDetail)
        Me.Flp_Touch_M.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Touch_M.Location = New System.Drawing.Point(3, 63)
        Me.Flp_Touch_M.Name = "Flp_Touch_M"
        Me.Flp_Touch_M.Size = New System.Drawing.Size(395, 130)
        Me.Flp_Touch_M.TabIndex = 13064
        '
        'Tlp_PartyName_Touch
        '
        Me.Tlp_PartyName_Touch.AutoSize = True
        Me.Tlp_PartyName_Touch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyName_Touch.ColumnCount = 2
        Me.Tlp_PartyName_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_PartyName_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyName_Touch.Controls.Add(Me.Cmb_Customer_Touch, 1, 0)
        Me.Tlp_PartyName_Touch.Controls.Add(Me.Lbl_PartyName_Touch, 0, 0)
        Me.Tlp_PartyName_Touch.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_PartyName_Touch.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyName_Touch.Name = "Tlp_PartyName_Touch"
        Me.Tlp_PartyName_Touch.RowCount = 1
        Me.Tlp_PartyName_Touch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyName_Touch.Size = New System.Drawing.Size(395, 26)
        Me.Tlp_PartyName_Touch.TabIndex = 1
        '
        'Cmb_Customer_Touch
        '
        Me.Cmb_Customer_Touch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Customer_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Customer_Touch.FormattingEnabled = True
        Me.Cmb_Customer_Touch.Location = New System.Drawing.Point(113, 3)
        Me.Cmb_Customer_Touch.Name = "Cmb_Customer_Touch"
        Me.Cmb_Customer_Touch.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Customer_Touch.TabIndex = 13066
        '
        'Lbl_PartyName_Touch
        '
        Me.Lbl_PartyName_Touch.AutoSize = True
        Me.Lbl_PartyName_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyName_Touch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyName_Touch.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyName_Touch.Name = "Lbl_PartyName_Touch"
        Me.Lbl_PartyName_Touch.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_PartyName_Touch.TabIndex = 162
        Me.Lbl_PartyName_Touch.Text = "Delivery / Waiter"
        '
        'Tlp_Table
        '
        Me.Tlp_Table.AutoSize = True
        Me.Tlp_Table.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Table.ColumnCount = 2
        Me.Tlp_Table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_Table.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Table.Controls.Add(Me.Lbl_Table, 0, 0)
        Me.Tlp_Table.Controls.Add(Me.Cmb_Table, 1, 0)
        Me.Tlp_Table.Location = New System.Drawing.Point(0, 26)
        Me.Tlp_Table.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Table.Name = "Tlp_Table"
        Me.Tlp_Table.RowCount = 1
        Me.Tlp_Table.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Table.Size = New System.Drawing.Size(395, 26)
        Me.Tlp_Table.TabIndex = 2
        '
        'Lbl_Table
        '
        Me.Lbl_Table.AutoSize = True
        Me.Lbl_Table.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Table.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Table.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Table.Name = "Lbl_Table"
        Me.Lbl_Table.Size = New System.Drawing.Size(54, 13)
        Me.Lbl_Table.TabIndex = 162
        Me.Lbl_Table.Text = "Table No."
        '
        'Cmb_Table
        '
        Me.Cmb_Table.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Table.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Table.FormattingEnabled = True
        Me.Cmb_Table.Location = New System.Drawing.Point(113, 3)
        Me.Cmb_Table.Name = "Cmb_Table"
        Me.Cmb_Table.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Table.TabIndex = 24
        '
        'Tlp_DeliveryDetail
        '
        Me.Tlp_DeliveryDetail.AutoSize = True
        Me.Tlp_DeliveryDetail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DeliveryDetail.ColumnCount = 2
        Me.Tlp_DeliveryDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_DeliveryDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_DeliveryDetail.Controls.Add(Me.Label56, 0, 2)
        Me.Tlp_DeliveryDetail.Controls.Add(Me.Txt_TouchDeliveryName, 1, 0)
        Me.Tlp_DeliveryDetail.Controls.Add(Me.Txt_TouchDeliveryAddress, 1, 1)
        Me.Tlp_DeliveryDetail.Controls.Add(Me.Txt_TouchDeliveryContNo, 1, 2)
        Me.Tlp_DeliveryDetail.Controls.Add(Me.Label53, 0, 0)
        Me.Tlp_DeliveryDetail.Controls.Add(Me.Label55, 0, 1)
        Me.Tlp_DeliveryDetail.Location = New System.Drawing.Point(0, 52)
        Me.Tlp_DeliveryDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DeliveryDetail.Name = "Tlp_DeliveryDetail"
        Me.Tlp_DeliveryDetail.RowCount = 3
        Me.Tlp_DeliveryDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DeliveryDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DeliveryDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_DeliveryDetail.Size = New System.Drawing.Size(395, 78)
        Me.Tlp_DeliveryDetail.TabIndex = 3
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label56.Location = New System.Drawing.Point(3, 52)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(68, 13)
        Me.Label56.TabIndex = 165
        Me.Label56.Text = "Contact No."
        '
        'Txt_TouchDeliveryName
        '
        Me.Txt_TouchDeliveryName.BackColor = System.Drawing.Color.White
        Me.Txt_TouchDeliveryName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TouchDeliveryName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Txt_TouchDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.Txt_TouchDeliveryName.Location = New System.Drawing.Point(113, 3)
        Me.Txt_TouchDeliveryName.Name = "Txt_TouchDeliveryName"
        Me.Txt_TouchDeliveryName.Size = New System.Drawing.Size(279, 20)
        Me.Txt_TouchDeliveryName.TabIndex = 1
        Me.Txt_TouchDeliveryName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_TouchDeliveryAddress
        '
        Me.Txt_TouchDeliveryAddress.BackColor = System.Drawing.Color.White
        Me.Txt_TouchDeliveryAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TouchDeliveryAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Txt_TouchDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.Txt_TouchDeliveryAddress.Location = New System.Drawing.Point(113, 29)
        Me.Txt_TouchDeliveryAddress.Name = "Txt_TouchDeliveryAddress"
        Me.Txt_TouchDeliveryAddress.Size = New System.Drawing.Size(279, 20)
        Me.Txt_TouchDeliveryAddress.TabIndex = 2
        Me.Txt_TouchDeliveryAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_TouchDeliveryContNo
        '
        Me.Txt_TouchDeliveryContNo.BackColor = System.Drawing.Color.White
        Me.Txt_TouchDeliveryContNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TouchDeliveryContNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Txt_TouchDeliveryContNo.ForeColor = System.Drawing.Color.Black
        Me.Txt_TouchDeliveryContNo.Location = New System.Drawing.Point(113, 55)
        Me.Txt_TouchDeliveryContNo.Name = "Txt_TouchDeliveryContNo"
        Me.Txt_TouchDeliveryContNo.Size = New System.Drawing.Size(279, 20)
        Me.Txt_TouchDeliveryContNo.TabIndex = 3
        Me.Txt_TouchDeliveryContNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label53.Location = New System.Drawing.Point(3, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(74, 13)
        Me.Label53.TabIndex = 163
        Me.Label53.Text = "Person Name"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label55.Location = New System.Drawing.Point(3, 26)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(91, 13)
        Me.Label55.TabIndex = 164
        Me.Label55.Text = "Delivery Address"
        '
        'Tlp_TouchTransType
        '
        Me.Tlp_TouchTransType.AutoSize = True
        Me.Tlp_TouchTransType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TouchTransType.ColumnCount = 4
        Me.Tlp_TouchTransType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_TouchTransType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_TouchTransType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_TouchTransType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_TouchTransType.Controls.Add(Me.Label5, 0, 0)
        Me.Tlp_TouchTransType.Controls.Add(Me.Rb_DineIn, 1, 0)
        Me.Tlp_TouchTransType.Controls.Add(Me.Rb_Delivery, 2, 0)
        Me.Tlp_TouchTransType.Controls.Add(Me.Rb_TakeAway, 3, 0)
        Me.Tlp_TouchTransType.Location = New System.Drawing.Point(3, 32)
        Me.Tlp_TouchTransType.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TouchTransType.Name = "Tlp_TouchTransType"
        Me.Tlp_TouchTransType.RowCount = 1
        Me.Tlp_TouchTransType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_TouchTransType.Size = New System.Drawing.Size(353, 26)
        Me.Tlp_TouchTransType.TabIndex = 13062
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 162
        Me.Label5.Text = "Type"
        '
        'Rb_DineIn
        '
        Me.Rb_DineIn.AutoSize = True
        Me.Rb_DineIn.Location = New System.Drawing.Point(113, 3)
        Me.Rb_DineIn.Name = "Rb_DineIn"
        Me.Rb_DineIn.Size = New System.Drawing.Size(67, 20)
        Me.Rb_DineIn.TabIndex = 0
        Me.Rb_DineIn.TabStop = True
        Me.Rb_DineIn.Text = "Dine-In"
        Me.Rb_DineIn.UseVisualStyleBackColor = True
        '
        'Rb_Delivery
        '
        Me.Rb_Delivery.AutoSize = True
        Me.Rb_Delivery.Location = New System.Drawing.Point(186, 3)
        Me.Rb_Delivery.Name = "Rb_Delivery"
        Me.Rb_Delivery.Size = New System.Drawing.Size(72, 20)
        Me.Rb_Delivery.TabIndex = 1
        Me.Rb_Delivery.TabStop = True
        Me.Rb_Delivery.Text = "Delivery"
        Me.Rb_Delivery.UseVisualStyleBackColor = True
        '
        'Rb_TakeAway
        '
        Me.Rb_TakeAway.AutoSize = True
        Me.Rb_TakeAway.Location = New System.Drawing.Point(264, 3)
        Me.Rb_TakeAway.Name = "Rb_TakeAway"
        Me.Rb_TakeAway.Size = New System.Drawing.Size(86, 20)
        Me.Rb_TakeAway.TabIndex = 2
        Me.Rb_TakeAway.TabStop = True
        Me.Rb_TakeAway.Text = "Take-away"
        Me.Rb_TakeAway.UseVisualStyleBackColor = True
        '
        'Pic_TouchLeft
        '
        Me.Pic_TouchLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pic_TouchLeft.BackColor = System.Drawing.Color.RoyalBlue
        Me.Pic_TouchLeft.Location = New System.Drawing.Point(2, 426)
        Me.Pic_TouchLeft.Name = "Pic_TouchLeft"
        Me.Pic_TouchLeft.Size = New System.Drawing.Size(213, 133)
        Me.Pic_TouchLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_TouchLeft.TabIndex = 22
        Me.Pic_TouchLeft.TabStop = False
        '
        'Tlp_ItemEntry_Touch
        '
        Me.Tlp_ItemEntry_Touch.AutoSize = True
        Me.Tlp_ItemEntry_Touch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemEntry_Touch.BackColor = System.Drawing.Color.Transparent
        Me.Tlp_ItemEntry_Touch.ColumnCount = 5
        Me.Tlp_ItemEntry_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.Tlp_ItemEntry_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.Tlp_ItemEntry_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_ItemEntry_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_ItemEntry_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Tb_Touch_Txt_Item, 0, 1)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Tb_Touch_Cmb_RateUnit, 4, 1)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Tb_Touch_Cmb_QtyUnit, 2, 1)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Label46, 0, 0)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Label49, 3, 0)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Tb_Touch_Txt_Qty, 1, 1)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Tb_Touch_Txt_Rate, 3, 1)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Label57, 2, 0)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Label58, 4, 0)
        Me.Tlp_ItemEntry_Touch.Controls.Add(Me.Label61, 1, 0)
        Me.Tlp_ItemEntry_Touch.Location = New System.Drawing.Point(3, 194)
        Me.Tlp_ItemEntry_Touch.Name = "Tlp_ItemEntry_Touch"
        Me.Tlp_ItemEntry_Touch.RowCount = 2
        Me.Tlp_ItemEntry_Touch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemEntry_Touch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ItemEntry_Touch.Size = New System.Drawing.Size(450, 56)
        Me.Tlp_ItemEntry_Touch.TabIndex = 2
        '
        'Tb_Touch_Txt_Item
        '
        Me.Tb_Touch_Txt_Item.BackColor = System.Drawing.Color.Gainsboro
        Me.Tb_Touch_Txt_Item.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_Touch_Txt_Item.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Touch_Txt_Item.ForeColor = System.Drawing.Color.Black
        Me.Tb_Touch_Txt_Item.Location = New System.Drawing.Point(3, 30)
        Me.Tb_Touch_Txt_Item.Name = "Tb_Touch_Txt_Item"
        Me.Tb_Touch_Txt_Item.Size = New System.Drawing.Size(244, 26)
        Me.Tb_Touch_Txt_Item.TabIndex = 197
        Me.Tb_Touch_Txt_Item.Text = "Name"
        Me.Tb_Touch_Txt_Item.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Touch_Cmb_RateUnit
        '
        Me.Tb_Touch_Cmb_RateUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_Touch_Cmb_RateUnit.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Tb_Touch_Cmb_RateUnit.FormattingEnabled = True
        Me.Tb_Touch_Cmb_RateUnit.Location = New System.Drawing.Point(398, 33)
        Me.Tb_Touch_Cmb_RateUnit.Name = "Tb_Touch_Cmb_RateUnit"
        Me.Tb_Touch_Cmb_RateUnit.Size = New System.Drawing.Size(47, 21)
        Me.Tb_Touch_Cmb_RateUnit.TabIndex = 3
        '
        'Tb_Touch_Cmb_QtyUnit
        '
        Me.Tb_Touch_Cmb_QtyUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_Touch_Cmb_QtyUnit.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Tb_Touch_Cmb_QtyUnit.FormattingEnabled = True
        Me.Tb_Touch_Cmb_QtyUnit.Location = New System.Drawing.Point(288, 33)
        Me.Tb_Touch_Cmb_QtyUnit.Name = "Tb_Touch_Cmb_QtyUnit"
        Me.Tb_Touch_Cmb_QtyUnit.Size = New System.Drawing.Size(47, 21)
        Me.Tb_Touch_Cmb_QtyUnit.TabIndex = 1
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.SteelBlue
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(3, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(244, 30)
        Me.Label46.TabIndex = 190
        Me.Label46.Text = "Name"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.DodgerBlue
        Me.Label49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(343, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(49, 30)
        Me.Label49.TabIndex = 194
        Me.Label49.Text = "Rate"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_Touch_Txt_Qty
        '
        Me.Tb_Touch_Txt_Qty.BackColor = System.Drawing.Color.White
        Me.Tb_Touch_Txt_Qty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_Touch_Txt_Qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_Touch_Txt_Qty.ForeColor = System.Drawing.Color.Black
        Me.Tb_Touch_Txt_Qty.Location = New System.Drawing.Point(253, 33)
        Me.Tb_Touch_Txt_Qty.Name = "Tb_Touch_Txt_Qty"
        Me.Tb_Touch_Txt_Qty.Size = New System.Drawing.Size(29, 20)
        Me.Tb_Touch_Txt_Qty.TabIndex = 0
        Me.Tb_Touch_Txt_Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_Touch_Txt_Rate
        '
        Me.Tb_Touch_Txt_Rate.BackColor = System.Drawing.Color.White
        Me.Tb_Touch_Txt_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_Touch_Txt_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_Touch_Txt_Rate.ForeColor = System.Drawing.Color.Black
        Me.Tb_Touch_Txt_Rate.Location = New System.Drawing.Point(343, 33)
        Me.Tb_Touch_Txt_Rate.Name = "Tb_Touch_Txt_Rate"
        Me.Tb_Touch_Txt_Rate.Size = New System.Drawing.Size(49, 20)
        Me.Tb_Touch_Txt_Rate.TabIndex = 2
        Me.Tb_Touch_Txt_Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Location = New System.Drawing.Point(288, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(49, 30)
        Me.Label57.TabIndex = 195
        Me.Label57.Text = "Unit"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.DodgerBlue
        Me.Label58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.White
        Me.Label58.Location = New System.Drawing.Point(398, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(49, 30)
        Me.Label58.TabIndex = 196
        Me.Label58.Text = "Unit"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(253, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(29, 30)
        Me.Label61.TabIndex = 194
        Me.Label61.Text = "Qty"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_AddDeleteEditD_Touch
        '
        Me.Tb_AddDeleteEditD_Touch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_AddDeleteEditD_Touch.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditD_Touch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditD_Touch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_DeleteD_Touch})
        Me.Tb_AddDeleteEditD_Touch.Location = New System.Drawing.Point(462, 227)
        Me.Tb_AddDeleteEditD_Touch.Name = "Tb_AddDeleteEditD_Touch"
        Me.Tb_AddDeleteEditD_Touch.Size = New System.Drawing.Size(47, 25)
        Me.Tb_AddDeleteEditD_Touch.TabIndex = 3
        Me.Tb_AddDeleteEditD_Touch.Text = "ToolStrip1"
        '
        'Tb_DeleteD_Touch
        '
        Me.Tb_DeleteD_Touch.BackColor = System.Drawing.Color.Red
        Me.Tb_DeleteD_Touch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteD_Touch.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteD_Touch.Image = CType(resources.GetObject("Tb_DeleteD_Touch.Image"), System.Drawing.Image)
        Me.Tb_DeleteD_Touch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteD_Touch.Name = "Tb_DeleteD_Touch"
        Me.Tb_DeleteD_Touch.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteD_Touch.Text = "Delete"
        '
        'ULabelX1_Touch
        '
        Me.ULabelX1_Touch.BorderColor = System.Drawing.Color.White
        Me.ULabelX1_Touch.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ULabelX1_Touch.BorderStyle = iGreen.Controls.uControls.uLabelX.Common.BorderStyles.Border3D
        Me.ULabelX1_Touch.BorderWidth = 1.0!
        Me.ULabelX1_Touch.Image = Nothing
        Me.ULabelX1_Touch.Location = New System.Drawing.Point(445, 5)
        Me.ULabelX1_Touch.Name = "ULabelX1_Touch"
        Me.ULabelX1_Touch.Size = New System.Drawing.Size(56, 23)
        Me.ULabelX1_Touch.Text = "uLabelX2"
        Me.ULabelX1_Touch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel18.AutoSize = True
        Me.TableLayoutPanel18.ColumnCount = 2
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.Lbl_TouchAmountTendered, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Txt_TouchAmountTendered, 1, 0)
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(216, 509)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(300, 30)
        Me.TableLayoutPanel18.TabIndex = 20
        '
        'Lbl_TouchAmountTendered
        '
        Me.Lbl_TouchAmountTendered.AutoSize = True
        Me.Lbl_TouchAmountTendered.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_TouchAmountTendered.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchAmountTendered.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchAmountTendered.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TouchAmountTendered.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchAmountTendered.Name = "Lbl_TouchAmountTendered"
        Me.Lbl_TouchAmountTendered.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_TouchAmountTendered.TabIndex = 5018
        Me.Lbl_TouchAmountTendered.Text = "Amount tendered"
        '
        'Txt_TouchAmountTendered
        '
        Me.Txt_TouchAmountTendered.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchAmountTendered.Location = New System.Drawing.Point(163, 3)
        Me.Txt_TouchAmountTendered.MaxLength = 249
        Me.Txt_TouchAmountTendered.Name = "Txt_TouchAmountTendered"
        Me.Txt_TouchAmountTendered.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchAmountTendered.TabIndex = 12
        Me.Txt_TouchAmountTendered.Text = "0.00"
        Me.Txt_TouchAmountTendered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel19.AutoSize = True
        Me.TableLayoutPanel19.ColumnCount = 2
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.Lbl_TouchChangeReturn, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.Txt_TouchChangeReturn, 1, 0)
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(216, 539)
        Me.TableLayoutPanel19.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 1
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(300, 25)
        Me.TableLayoutPanel19.TabIndex = 21
        '
        'Lbl_TouchChangeReturn
        '
        Me.Lbl_TouchChangeReturn.AutoSize = True
        Me.Lbl_TouchChangeReturn.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_TouchChangeReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchChangeReturn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchChangeReturn.ForeColor = System.Drawing.Color.White
        Me.Lbl_TouchChangeReturn.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchChangeReturn.Name = "Lbl_TouchChangeReturn"
        Me.Lbl_TouchChangeReturn.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TouchChangeReturn.TabIndex = 5021
        Me.Lbl_TouchChangeReturn.Text = "Change Return"
        '
        'Txt_TouchChangeReturn
        '
        Me.Txt_TouchChangeReturn.BackColor = System.Drawing.Color.DodgerBlue
        Me.Txt_TouchChangeReturn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchChangeReturn.ForeColor = System.Drawing.Color.White
        Me.Txt_TouchChangeReturn.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TouchChangeReturn.Name = "Txt_TouchChangeReturn"
        Me.Txt_TouchChangeReturn.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchChangeReturn.TabIndex = 5022
        Me.Txt_TouchChangeReturn.Text = "0.00"
        Me.Txt_TouchChangeReturn.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel15.AutoSize = True
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.Lbl_TouchSpecialDiscount, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Txt_TouchSpecialDiscount, 1, 0)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(216, 454)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(300, 30)
        Me.TableLayoutPanel15.TabIndex = 16
        '
        'Lbl_TouchSpecialDiscount
        '
        Me.Lbl_TouchSpecialDiscount.AutoSize = True
        Me.Lbl_TouchSpecialDiscount.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_TouchSpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchSpecialDiscount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchSpecialDiscount.ForeColor = System.Drawing.Color.Black
        Me.Lbl_TouchSpecialDiscount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchSpecialDiscount.Name = "Lbl_TouchSpecialDiscount"
        Me.Lbl_TouchSpecialDiscount.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_TouchSpecialDiscount.TabIndex = 197
        Me.Lbl_TouchSpecialDiscount.Text = "Special Discount"
        '
        'Txt_TouchSpecialDiscount
        '
        Me.Txt_TouchSpecialDiscount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TouchSpecialDiscount.Location = New System.Drawing.Point(163, 3)
        Me.Txt_TouchSpecialDiscount.MaxLength = 249
        Me.Txt_TouchSpecialDiscount.Name = "Txt_TouchSpecialDiscount"
        Me.Txt_TouchSpecialDiscount.Size = New System.Drawing.Size(134, 25)
        Me.Txt_TouchSpecialDiscount.TabIndex = 0
        Me.Txt_TouchSpecialDiscount.Text = "0.00"
        Me.Txt_TouchSpecialDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel16.AutoSize = True
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.Lbl_TouchTotalAfterDisc, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Txt_TouchTotalAfterDisc, 1, 0)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(216, 484)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(300, 25)
        Me.TableLayoutPanel16.TabIndex = 17
        '
        'Lbl_TouchTotalAfterDisc
        '
        Me.Lbl_TouchTotalAfterDisc.AutoSize = True
        Me.Lbl_TouchTotalAfterDisc.BackColor = System.Drawing.Color.Crimson
        Me.Lbl_TouchTotalAfterDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TouchTotalAfterDisc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TouchTotalAfterDisc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TouchTotalAfterDisc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TouchTotalAfterDisc.Name = "Lbl_TouchTotalAfterDisc"
    End Sub
End Class
