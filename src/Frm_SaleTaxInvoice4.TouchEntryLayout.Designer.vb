Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice4))
        Me.Tb_HoldTrans.Size = New System.Drawing.Size(46, 32)
        Me.Tb_HoldTrans.Text = "Hold"
        Me.Tb_Copy.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Copy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Copy.ForeColor = System.Drawing.Color.White
        Me.Tb_Copy.Image = CType(resources.GetObject("Tb_Copy.Image"), System.Drawing.Image)
        Me.Tb_Copy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Copy.Name = "Tb_Copy"
        Me.Tb_Copy.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Copy.Text = "Copy"
        Me.Tb_Paste.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_Paste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Paste.ForeColor = System.Drawing.Color.White
        Me.Tb_Paste.Image = CType(resources.GetObject("Tb_Paste.Image"), System.Drawing.Image)
        Me.Tb_Paste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Paste.Name = "Tb_Paste"
        Me.Tb_Paste.Size = New System.Drawing.Size(47, 32)
        Me.Tb_Paste.Text = "Paste"
        Me.Tb_find.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_find.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_find.ForeColor = System.Drawing.Color.White
        Me.Tb_find.Image = CType(resources.GetObject("Tb_find.Image"), System.Drawing.Image)
        Me.Tb_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_find.Name = "Tb_find"
        Me.Tb_find.Size = New System.Drawing.Size(41, 32)
        Me.Tb_find.Text = "F&ind"
        Me.ToolStripTxt_Itembarcode.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTxt_Itembarcode.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTxt_Itembarcode.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTxt_Itembarcode.Name = "ToolStripTxt_Itembarcode"
        Me.ToolStripTxt_Itembarcode.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTxt_Itembarcode.Size = New System.Drawing.Size(0, 35)
        Me.Tb_Whatsapp.BackColor = System.Drawing.Color.LimeGreen
        Me.Tb_Whatsapp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Whatsapp.ForeColor = System.Drawing.Color.White
        Me.Tb_Whatsapp.Image = CType(resources.GetObject("Tb_Whatsapp.Image"), System.Drawing.Image)
        Me.Tb_Whatsapp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Whatsapp.Name = "Tb_Whatsapp"
        Me.Tb_Whatsapp.Size = New System.Drawing.Size(130, 32)
        Me.Tb_Whatsapp.Text = "&WhatsApp as PDF"
        Me.Tb_WhatsappText.BackColor = System.Drawing.Color.LawnGreen
        Me.Tb_WhatsappText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_WhatsappText.ForeColor = System.Drawing.Color.Black
        Me.Tb_WhatsappText.Image = CType(resources.GetObject("Tb_WhatsappText.Image"), System.Drawing.Image)
        Me.Tb_WhatsappText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_WhatsappText.Name = "Tb_WhatsappText"
        Me.Tb_WhatsappText.Size = New System.Drawing.Size(131, 32)
        Me.Tb_WhatsappText.Text = "WhatsApp as Te&xt"
        Me.Tb_Print.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Print.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Print.ForeColor = System.Drawing.Color.White
        Me.Tb_Print.Image = CType(resources.GetObject("Tb_Print.Image"), System.Drawing.Image)
        Me.Tb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Print.Name = "Tb_Print"
        Me.Tb_Print.Size = New System.Drawing.Size(43, 32)
        Me.Tb_Print.Text = "&Print"
        Me.tb_Close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tb_Close.BackColor = System.Drawing.Color.Coral
        Me.tb_Close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tb_Close.ForeColor = System.Drawing.Color.White
        Me.tb_Close.Image = CType(resources.GetObject("tb_Close.Image"), System.Drawing.Image)
        Me.tb_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Close.Name = "tb_Close"
        Me.tb_Close.Size = New System.Drawing.Size(49, 32)
        Me.tb_Close.Text = "&Close"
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
        Me.Tb_ImportTransportChqAdjfromExcel.BackColor = System.Drawing.Color.DodgerBlue
        Me.Tb_ImportTransportChqAdjfromExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ImportTransportChqAdjfromExcel.ForeColor = System.Drawing.Color.White
        Me.Tb_ImportTransportChqAdjfromExcel.Image = CType(resources.GetObject("Tb_ImportTransportChqAdjfromExcel.Image"), System.Drawing.Image)
        Me.Tb_ImportTransportChqAdjfromExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ImportTransportChqAdjfromExcel.Name = "Tb_ImportTransportChqAdjfromExcel"
        Me.Tb_ImportTransportChqAdjfromExcel.Size = New System.Drawing.Size(235, 32)
        Me.Tb_ImportTransportChqAdjfromExcel.Text = "ImportTransportChqAdjfromExcel"
        Me.Tb_ImportTransportChqAdjfromExcel.Visible = False
        Me.Tb_AutoAddSave.BackColor = System.Drawing.Color.DarkBlue
        Me.Tb_AutoAddSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AutoAddSave.ForeColor = System.Drawing.Color.White
        Me.Tb_AutoAddSave.Image = CType(resources.GetObject("Tb_AutoAddSave.Image"), System.Drawing.Image)
        Me.Tb_AutoAddSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AutoAddSave.Name = "Tb_AutoAddSave"
        Me.Tb_AutoAddSave.Size = New System.Drawing.Size(124, 32)
        Me.Tb_AutoAddSave.Text = "Auto Correct (M)"
        Me.Tb_AutoAddSave.Visible = False
        Me.Tb_AutoAddSave_MasterDetail.BackColor = System.Drawing.Color.Blue
        Me.Tb_AutoAddSave_MasterDetail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AutoAddSave_MasterDetail.ForeColor = System.Drawing.Color.White
        Me.Tb_AutoAddSave_MasterDetail.Image = CType(resources.GetObject("Tb_AutoAddSave_MasterDetail.Image"), System.Drawing.Image)
        Me.Tb_AutoAddSave_MasterDetail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AutoAddSave_MasterDetail.Name = "Tb_AutoAddSave_MasterDetail"
        Me.Tb_AutoAddSave_MasterDetail.Size = New System.Drawing.Size(141, 32)
        Me.Tb_AutoAddSave_MasterDetail.Text = "Auto Correct (M/D)"
        Me.Tb_AutoAddSave_MasterDetail.Visible = False
        Me.Panel_Settlement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_Settlement.BackColor = System.Drawing.Color.White
        Me.Panel_Settlement.Controls.Add(Me.Txt_SettlementTotal)
        Me.Panel_Settlement.Controls.Add(Me.Lbl_SettlementTotal)
        Me.Panel_Settlement.Controls.Add(Me.Grd_Settlement)
        Me.Panel_Settlement.Controls.Add(Me.Tb_Settlement)
        Me.Panel_Settlement.Location = New System.Drawing.Point(724, 31)
        Me.Panel_Settlement.Name = "Panel_Settlement"
        Me.Panel_Settlement.Size = New System.Drawing.Size(333, 242)
        Me.Panel_Settlement.TabIndex = 13067
        Me.Txt_SettlementTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_SettlementTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Txt_SettlementTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_SettlementTotal.Location = New System.Drawing.Point(246, 221)
        Me.Txt_SettlementTotal.Name = "Txt_SettlementTotal"
        Me.Txt_SettlementTotal.Size = New System.Drawing.Size(82, 15)
        Me.Txt_SettlementTotal.TabIndex = 200
        Me.Txt_SettlementTotal.Text = "0.00"
        Me.Txt_SettlementTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl_SettlementTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SettlementTotal.AutoSize = True
        Me.Lbl_SettlementTotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl_SettlementTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_SettlementTotal.Location = New System.Drawing.Point(161, 221)
        Me.Lbl_SettlementTotal.Name = "Lbl_SettlementTotal"
        Me.Lbl_SettlementTotal.Size = New System.Drawing.Size(81, 15)
        Me.Lbl_SettlementTotal.TabIndex = 199
        Me.Lbl_SettlementTotal.Text = "Total Settled:"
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
        Me.Tb_Settlement.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Settlement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Settlement.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Settlement.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddSettlement, Me.Tb_DeleteSettlement, Me.Tb_EditSettlement})
        Me.Tb_Settlement.Location = New System.Drawing.Point(3, 0)
        Me.Tb_Settlement.Name = "Tb_Settlement"
        Me.Tb_Settlement.Size = New System.Drawing.Size(114, 25)
        Me.Tb_Settlement.TabIndex = 7
        Me.Tb_Settlement.Text = "ToolStrip3"
        Me.Tb_AddSettlement.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_AddSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddSettlement.ForeColor = System.Drawing.Color.White
        Me.Tb_AddSettlement.Image = CType(resources.GetObject("Tb_AddSettlement.Image"), System.Drawing.Image)
        Me.Tb_AddSettlement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddSettlement.Name = "Tb_AddSettlement"
        Me.Tb_AddSettlement.Size = New System.Drawing.Size(32, 22)
        Me.Tb_AddSettlement.Text = "&Add"
        Me.Tb_DeleteSettlement.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_DeleteSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteSettlement.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteSettlement.Image = CType(resources.GetObject("Tb_DeleteSettlement.Image"), System.Drawing.Image)
        Me.Tb_DeleteSettlement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteSettlement.Name = "Tb_DeleteSettlement"
        Me.Tb_DeleteSettlement.Size = New System.Drawing.Size(47, 22)
        Me.Tb_DeleteSettlement.Text = "&Delete"
        Me.Tb_EditSettlement.BackColor = System.Drawing.Color.DarkSalmon
        Me.Tb_EditSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditSettlement.ForeColor = System.Drawing.Color.White
        Me.Tb_EditSettlement.Image = CType(resources.GetObject("Tb_EditSettlement.Image"), System.Drawing.Image)
        Me.Tb_EditSettlement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditSettlement.Name = "Tb_EditSettlement"
        Me.Tb_EditSettlement.Size = New System.Drawing.Size(32, 22)
        Me.Tb_EditSettlement.Text = "&Edit"
        Me.Panel_QT2100.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel_QT2100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_QT2100.Controls.Add(Me.Cmd_Qt2100ShowHide)
        Me.Panel_QT2100.Controls.Add(Me.Lbl_Qt2100)
        Me.Panel_QT2100.Location = New System.Drawing.Point(750, 100)
        Me.Panel_QT2100.Name = "Panel_QT2100"
        Me.Panel_QT2100.Size = New System.Drawing.Size(397, 100)
        Me.Panel_QT2100.TabIndex = 13088
        Me.Cmd_Qt2100ShowHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Qt2100ShowHide.AutoSize = True
        Me.Cmd_Qt2100ShowHide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Cmd_Qt2100ShowHide.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Qt2100ShowHide.Location = New System.Drawing.Point(374, 0)
        Me.Cmd_Qt2100ShowHide.Name = "Cmd_Qt2100ShowHide"
        Me.Cmd_Qt2100ShowHide.Size = New System.Drawing.Size(20, 20)
        Me.Cmd_Qt2100ShowHide.TabIndex = 194
        Me.Cmd_Qt2100ShowHide.Text = "X"
        Me.Cmd_Qt2100ShowHide.UseVisualStyleBackColor = True
        Me.Lbl_Qt2100.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Qt2100.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_Qt2100.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Qt2100.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_Qt2100.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Qt2100.Name = "Lbl_Qt2100"
        Me.Lbl_Qt2100.Size = New System.Drawing.Size(394, 20)
        Me.Lbl_Qt2100.TabIndex = 193
        Me.Lbl_Qt2100.Text = "QT-2100 Keypad"
        Me.Lbl_Qt2100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Tab_TouchEntry.Controls.Add(Me.Tb_Touch)
        Me.Tab_TouchEntry.Controls.Add(Me.SplitContainer1)
        Me.Tab_TouchEntry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_TouchEntry.Name = "Tab_TouchEntry"
        Me.Tab_TouchEntry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_TouchEntry.Size = New System.Drawing.Size(1826, 636)
        Me.Tab_TouchEntry.TabIndex = 5
        Me.Tab_TouchEntry.Text = "Touch"
        Me.Tab_TouchEntry.UseVisualStyleBackColor = True
        Me.Tb_Touch.BackColor = System.Drawing.Color.White
        Me.Tb_Touch.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Touch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Touch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_AddTouch, Me.Tb_DeleteTouch, Me.Tb_EditTouch, Me.Tb_FindTouch, Me.ToolStripTextBox1, Me.Tb_PrintTouch, Me.Tb_CloseTouch, Me.Tb_SaveTouch, Me.Tb_RevertTouch})
        Me.Tb_Touch.Location = New System.Drawing.Point(3, 3)
        Me.Tb_Touch.Name = "Tb_Touch"
        Me.Tb_Touch.Padding = New System.Windows.Forms.Padding(2)
        Me.Tb_Touch.ShowItemToolTips = False
        Me.Tb_Touch.Size = New System.Drawing.Size(1820, 39)
        Me.Tb_Touch.TabIndex = 1
        Me.Tb_Touch.Text = "ToolStrip1"
        Me.Tb_AddTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_AddTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_AddTouch.Image = CType(resources.GetObject("Tb_AddTouch.Image"), System.Drawing.Image)
        Me.Tb_AddTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddTouch.Name = "Tb_AddTouch"
        Me.Tb_AddTouch.Padding = New System.Windows.Forms.Padding(4)
        Me.Tb_AddTouch.Size = New System.Drawing.Size(49, 32)
        Me.Tb_AddTouch.Text = "&Add"
        Me.Tb_DeleteTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_DeleteTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteTouch.Image = CType(resources.GetObject("Tb_DeleteTouch.Image"), System.Drawing.Image)
        Me.Tb_DeleteTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteTouch.Name = "Tb_DeleteTouch"
        Me.Tb_DeleteTouch.Size = New System.Drawing.Size(57, 32)
        Me.Tb_DeleteTouch.Text = "&Delete"
        Me.Tb_EditTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_EditTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_EditTouch.Image = CType(resources.GetObject("Tb_EditTouch.Image"), System.Drawing.Image)
        Me.Tb_EditTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditTouch.Name = "Tb_EditTouch"
        Me.Tb_EditTouch.Size = New System.Drawing.Size(39, 32)
        Me.Tb_EditTouch.Text = "&Edit"
        Me.Tb_FindTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_FindTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_FindTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_FindTouch.Image = CType(resources.GetObject("Tb_FindTouch.Image"), System.Drawing.Image)
        Me.Tb_FindTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_FindTouch.Name = "Tb_FindTouch"
        Me.Tb_FindTouch.Size = New System.Drawing.Size(41, 32)
        Me.Tb_FindTouch.Text = "F&ind"
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.GhostWhite
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ToolStripTextBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(0, 35)
        Me.Tb_PrintTouch.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_PrintTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_PrintTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_PrintTouch.Image = CType(resources.GetObject("Tb_PrintTouch.Image"), System.Drawing.Image)
        Me.Tb_PrintTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_PrintTouch.Name = "Tb_PrintTouch"
        Me.Tb_PrintTouch.Size = New System.Drawing.Size(43, 32)
        Me.Tb_PrintTouch.Text = "&Print"
        Me.Tb_CloseTouch.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_CloseTouch.BackColor = System.Drawing.Color.Coral
        Me.Tb_CloseTouch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_CloseTouch.ForeColor = System.Drawing.Color.White
        Me.Tb_CloseTouch.Image = CType(resources.GetObject("Tb_CloseTouch.Image"), System.Drawing.Image)
        Me.Tb_CloseTouch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_CloseTouch.Name = "Tb_CloseTouch"
        Me.Tb_CloseTouch.Size = New System.Drawing.Size(49, 32)
        Me.Tb_CloseTouch.Text = "&Close"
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
        Me.Cmb_Customer_Touch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Customer_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Customer_Touch.FormattingEnabled = True
        Me.Cmb_Customer_Touch.Location = New System.Drawing.Point(113, 3)
        Me.Cmb_Customer_Touch.Name = "Cmb_Customer_Touch"
        Me.Cmb_Customer_Touch.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Customer_Touch.TabIndex = 13066
        Me.Lbl_PartyName_Touch.AutoSize = True
        Me.Lbl_PartyName_Touch.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyName_Touch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyName_Touch.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyName_Touch.Name = "Lbl_PartyName_Touch"
        Me.Lbl_PartyName_Touch.Size = New System.Drawing.Size(91, 13)
        Me.Lbl_PartyName_Touch.TabIndex = 162
        Me.Lbl_PartyName_Touch.Text = "Delivery / Waiter"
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
        Me.Lbl_Table.AutoSize = True
        Me.Lbl_Table.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Table.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Table.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Table.Name = "Lbl_Table"
        Me.Lbl_Table.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_Table.TabIndex = 162
        Me.Lbl_Table.Text = "Table No."
        Me.Cmb_Table.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Table.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Table.FormattingEnabled = True
        Me.Cmb_Table.Location = New System.Drawing.Point(113, 3)
        Me.Cmb_Table.Name = "Cmb_Table"
        Me.Cmb_Table.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Table.TabIndex = 24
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
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label56.Location = New System.Drawing.Point(3, 52)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(68, 13)
        Me.Label56.TabIndex = 165
        Me.Label56.Text = "Contact No."
        Me.Txt_TouchDeliveryName.BackColor = System.Drawing.Color.White
        Me.Txt_TouchDeliveryName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TouchDeliveryName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Txt_TouchDeliveryName.ForeColor = System.Drawing.Color.Black
        Me.Txt_TouchDeliveryName.Location = New System.Drawing.Point(113, 3)
        Me.Txt_TouchDeliveryName.Name = "Txt_TouchDeliveryName"
        Me.Txt_TouchDeliveryName.Size = New System.Drawing.Size(279, 20)
        Me.Txt_TouchDeliveryName.TabIndex = 1
        Me.Txt_TouchDeliveryName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_TouchDeliveryAddress.BackColor = System.Drawing.Color.White
        Me.Txt_TouchDeliveryAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TouchDeliveryAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Txt_TouchDeliveryAddress.ForeColor = System.Drawing.Color.Black
        Me.Txt_TouchDeliveryAddress.Location = New System.Drawing.Point(113, 29)
        Me.Txt_TouchDeliveryAddress.Name = "Txt_TouchDeliveryAddress"
        Me.Txt_TouchDeliveryAddress.Size = New System.Drawing.Size(279, 20)
        Me.Txt_TouchDeliveryAddress.TabIndex = 2
        Me.Txt_TouchDeliveryAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txt_TouchDeliveryContNo.BackColor = System.Drawing.Color.White
        Me.Txt_TouchDeliveryContNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TouchDeliveryContNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Txt_TouchDeliveryContNo.ForeColor = System.Drawing.Color.Black
        Me.Txt_TouchDeliveryContNo.Location = New System.Drawing.Point(113, 55)
        Me.Txt_TouchDeliveryContNo.Name = "Txt_TouchDeliveryContNo"
        Me.Txt_TouchDeliveryContNo.Size = New System.Drawing.Size(279, 20)
        Me.Txt_TouchDeliveryContNo.TabIndex = 3
        Me.Txt_TouchDeliveryContNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label53.Location = New System.Drawing.Point(3, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(74, 13)
        Me.Label53.TabIndex = 163
        Me.Label53.Text = "Person Name"
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label55.Location = New System.Drawing.Point(3, 26)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(91, 13)
        Me.Label55.TabIndex = 164
        Me.Label55.Text = "Delivery Address"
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
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 162
        Me.Label5.Text = "Type"
        Me.Rb_DineIn.AutoSize = True
        Me.Rb_DineIn.Location = New System.Drawing.Point(113, 3)
        Me.Rb_DineIn.Name = "Rb_DineIn"
        Me.Rb_DineIn.Size = New System.Drawing.Size(67, 20)
        Me.Rb_DineIn.TabIndex = 0
        Me.Rb_DineIn.TabStop = True
        Me.Rb_DineIn.Text = "Dine-In"
        Me.Rb_DineIn.UseVisualStyleBackColor = True
        Me.Rb_Delivery.AutoSize = True
        Me.Rb_Delivery.Location = New System.Drawing.Point(186, 3)
        Me.Rb_Delivery.Name = "Rb_Delivery"
        Me.Rb_Delivery.Size = New System.Drawing.Size(72, 20)
        Me.Rb_Delivery.TabIndex = 1
        Me.Rb_Delivery.TabStop = True
        Me.Rb_Delivery.Text = "Delivery"
        Me.Rb_Delivery.UseVisualStyleBackColor = True
        Me.Rb_TakeAway.AutoSize = True
        Me.Rb_TakeAway.Location = New System.Drawing.Point(264, 3)
        Me.Rb_TakeAway.Name = "Rb_TakeAway"
        Me.Rb_TakeAway.Size = New System.Drawing.Size(86, 20)
        Me.Rb_TakeAway.TabIndex = 2
        Me.Rb_TakeAway.TabStop = True
        Me.Rb_TakeAway.Text = "Take-away"
        Me.Rb_TakeAway.UseVisualStyleBackColor = True
        Me.Pic_TouchLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pic_TouchLeft.BackColor = System.Drawing.Color.RoyalBlue
        Me.Pic_TouchLeft.Location = New System.Drawing.Point(2, 426)
        Me.Pic_TouchLeft.Name = "Pic_TouchLeft"
        Me.Pic_TouchLeft.Size = New System.Drawing.Size(213, 133)
        Me.Pic_TouchLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_TouchLeft.TabIndex = 22
        Me.Pic_TouchLeft.TabStop = False
        Me.Tlp_ItemEntry_Touch.AutoSize = True
        Me.Tlp_ItemEntry_Touch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemEntry_Touch.BackColor = System.Drawing.Color.Transparent
        Me.Tlp_ItemEntry_Touch.ColumnCount = 5
        Me.Tlp_ItemEntry_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 230.0!))
        Me.Tlp_ItemEntry_Touch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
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
        Me.Tb_Touch_Txt_Item.BackColor = System.Drawing.Color.Gainsboro
        Me.Tb_Touch_Txt_Item.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_Touch_Txt_Item.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_Touch_Txt_Item.ForeColor = System.Drawing.Color.Black
        Me.Tb_Touch_Txt_Item.Location = New System.Drawing.Point(3, 30)
        Me.Tb_Touch_Txt_Item.Name = "Tb_Touch_Txt_Item"
        Me.Tb_Touch_Txt_Item.Size = New System.Drawing.Size(224, 26)
        Me.Tb_Touch_Txt_Item.TabIndex = 197
        Me.Tb_Touch_Txt_Item.Text = "Name"
        Me.Tb_Touch_Txt_Item.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Tb_Touch_Cmb_RateUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_Touch_Cmb_RateUnit.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Tb_Touch_Cmb_RateUnit.FormattingEnabled = True
        Me.Tb_Touch_Cmb_RateUnit.Location = New System.Drawing.Point(398, 33)
        Me.Tb_Touch_Cmb_RateUnit.Name = "Tb_Touch_Cmb_RateUnit"
        Me.Tb_Touch_Cmb_RateUnit.Size = New System.Drawing.Size(47, 21)
        Me.Tb_Touch_Cmb_RateUnit.TabIndex = 3
        Me.Tb_Touch_Cmb_QtyUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tb_Touch_Cmb_QtyUnit.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Tb_Touch_Cmb_QtyUnit.FormattingEnabled = True
        Me.Tb_Touch_Cmb_QtyUnit.Location = New System.Drawing.Point(288, 33)
        Me.Tb_Touch_Cmb_QtyUnit.Name = "Tb_Touch_Cmb_QtyUnit"
        Me.Tb_Touch_Cmb_QtyUnit.Size = New System.Drawing.Size(47, 21)
        Me.Tb_Touch_Cmb_QtyUnit.TabIndex = 1
        Me.Label46.BackColor = System.Drawing.Color.SteelBlue
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(3, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(224, 30)
        Me.Label46.TabIndex = 190
        Me.Label46.Text = "Name"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Tb_Touch_Txt_Qty.BackColor = System.Drawing.Color.White
        Me.Tb_Touch_Txt_Qty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_Touch_Txt_Qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_Touch_Txt_Qty.ForeColor = System.Drawing.Color.Black
        Me.Tb_Touch_Txt_Qty.Location = New System.Drawing.Point(233, 33)
        Me.Tb_Touch_Txt_Qty.Name = "Tb_Touch_Txt_Qty"
        Me.Tb_Touch_Txt_Qty.Size = New System.Drawing.Size(49, 20)
        Me.Tb_Touch_Txt_Qty.TabIndex = 0
        Me.Tb_Touch_Txt_Qty.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Tb_Touch_Txt_Rate.BackColor = System.Drawing.Color.White
        Me.Tb_Touch_Txt_Rate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_Touch_Txt_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_Touch_Txt_Rate.ForeColor = System.Drawing.Color.Black
        Me.Tb_Touch_Txt_Rate.Location = New System.Drawing.Point(343, 33)
        Me.Tb_Touch_Txt_Rate.Name = "Tb_Touch_Txt_Rate"
        Me.Tb_Touch_Txt_Rate.Size = New System.Drawing.Size(49, 20)
        Me.Tb_Touch_Txt_Rate.TabIndex = 2
        Me.Tb_Touch_Txt_Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Label61.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Label61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(233, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(49, 30)
        Me.Label61.TabIndex = 194
        Me.Label61.Text = "Qty"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Tb_AddDeleteEditD_Touch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_AddDeleteEditD_Touch.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditD_Touch.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditD_Touch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_DeleteD_Touch})
        Me.Tb_AddDeleteEditD_Touch.Location = New System.Drawing.Point(462, 227)
        Me.Tb_AddDeleteEditD_Touch.Name = "Tb_AddDeleteEditD_Touch"
        Me.Tb_AddDeleteEditD_Touch.Size = New System.Drawing.Size(47, 25)
        Me.Tb_AddDeleteEditD_Touch.TabIndex = 3
        Me.Tb_AddDeleteEditD_Touch.Text = "ToolStrip1"
        Me.Tb_DeleteD_Touch.BackColor = System.Drawing.Color.Red
        Me.Tb_DeleteD_Touch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteD_Touch.ForeColor = System.Drawing.Color.White
    End Sub

End Class
