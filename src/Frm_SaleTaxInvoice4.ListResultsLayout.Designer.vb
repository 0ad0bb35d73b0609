Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice4))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Label44.Location = New System.Drawing.Point(3, 6)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(60, 17)
        Label44.TabIndex = 13020
        Label44.Text = "Rate b/w"
        Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Txt_FindRateTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_FindRateTo.Location = New System.Drawing.Point(224, 3)
        Txt_FindRateTo.Name = "Txt_FindRateTo"
        Txt_FindRateTo.Size = New System.Drawing.Size(109, 25)
        Txt_FindRateTo.TabIndex = 237
        Txt_FindRateFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_FindRateFrom.Location = New System.Drawing.Point(104, 3)
        Txt_FindRateFrom.Name = "Txt_FindRateFrom"
        Txt_FindRateFrom.Size = New System.Drawing.Size(114, 25)
        Txt_FindRateFrom.TabIndex = 0
        Tlp_RemarksFind.AutoSize = True
        Tlp_RemarksFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_RemarksFind.ColumnCount = 2
        Tlp_RemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Tlp_RemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Tlp_RemarksFind.Controls.Add(Txt_RemarksFind, 1, 0)
        Tlp_RemarksFind.Controls.Add(Label26, 0, 0)
        Tlp_RemarksFind.Location = New System.Drawing.Point(772, 149)
        Tlp_RemarksFind.Margin = New System.Windows.Forms.Padding(0)
        Tlp_RemarksFind.Name = "Tlp_RemarksFind"
        Tlp_RemarksFind.RowCount = 1
        Tlp_RemarksFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Tlp_RemarksFind.Size = New System.Drawing.Size(386, 30)
        Tlp_RemarksFind.TabIndex = 17
        Txt_RemarksFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_RemarksFind.Location = New System.Drawing.Point(104, 3)
        Txt_RemarksFind.Name = "Txt_RemarksFind"
        Txt_RemarksFind.Size = New System.Drawing.Size(277, 25)
        Txt_RemarksFind.TabIndex = 9
        Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Label26.AutoSize = True
        Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label26.ForeColor = System.Drawing.Color.Navy
        Label26.Location = New System.Drawing.Point(3, 6)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(58, 17)
        Label26.TabIndex = 192
        Label26.Text = "Remarks"
        Tlp_SerializedInventory.Anchor = System.Windows.Forms.AnchorStyles.None
        Tlp_SerializedInventory.AutoSize = True
        Tlp_SerializedInventory.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_SerializedInventory.ColumnCount = 6
        Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Tlp_SerializedInventory.Controls.Add(Lbl_Attrib1, 0, 0)
        Tlp_SerializedInventory.Controls.Add(Lbl_Serial, 0, 0)
        Tlp_SerializedInventory.Controls.Add(Txt_Serial, 0, 1)
        Tlp_SerializedInventory.Controls.Add(Dt_ExpiryFrom, 1, 1)
        Tlp_SerializedInventory.Controls.Add(Dt_ExpiryTo, 1, 2)
        Tlp_SerializedInventory.Controls.Add(Lbl_Attrib2, 2, 0)
        Tlp_SerializedInventory.Controls.Add(Cmb_Attrib2, 2, 1)
        Tlp_SerializedInventory.Controls.Add(Lbl_Attrib3, 3, 0)
        Tlp_SerializedInventory.Controls.Add(Cmb_Attrib3, 3, 1)
        Tlp_SerializedInventory.Controls.Add(Lbl_Attrib4, 4, 0)
        Tlp_SerializedInventory.Controls.Add(Lbl_Attrib5, 5, 0)
        Tlp_SerializedInventory.Controls.Add(Cmb_Attrib4, 4, 1)
        Tlp_SerializedInventory.Controls.Add(Cmb_Attrib5, 5, 1)
        Tlp_SerializedInventory.Location = New System.Drawing.Point(1161, 3)
        Tlp_SerializedInventory.Name = "Tlp_SerializedInventory"
        Tlp_SerializedInventory.RowCount = 3
        Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Tlp_SerializedInventory.Size = New System.Drawing.Size(627, 83)
        Tlp_SerializedInventory.TabIndex = 18
        Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Lbl_Attrib1.AutoSize = True
        Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Attrib1.ForeColor = System.Drawing.Color.Navy
        Lbl_Attrib1.Location = New System.Drawing.Point(123, 4)
        Lbl_Attrib1.Name = "Lbl_Attrib1"
        Lbl_Attrib1.Size = New System.Drawing.Size(69, 17)
        Lbl_Attrib1.TabIndex = 13020
        Lbl_Attrib1.Text = "Expiry b/w"
        Lbl_Attrib1.Visible = False
        Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Lbl_Serial.AutoSize = True
        Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Serial.ForeColor = System.Drawing.Color.Navy
        Lbl_Serial.Location = New System.Drawing.Point(3, 4)
        Lbl_Serial.Name = "Lbl_Serial"
        Lbl_Serial.Size = New System.Drawing.Size(40, 17)
        Lbl_Serial.TabIndex = 13018
        Lbl_Serial.Text = "Serial"
        Lbl_Serial.Visible = False
        Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Txt_Serial.Location = New System.Drawing.Point(3, 28)
        Txt_Serial.Name = "Txt_Serial"
        Txt_Serial.Size = New System.Drawing.Size(114, 25)
        Txt_Serial.TabIndex = 0
        Txt_Serial.Visible = False
        Dt_ExpiryFrom.Checked = False
        Dt_ExpiryFrom.CustomFormat = "MMM dd, yyyy"
        Dt_ExpiryFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dt_ExpiryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Dt_ExpiryFrom.Location = New System.Drawing.Point(123, 28)
        Dt_ExpiryFrom.Name = "Dt_ExpiryFrom"
        Dt_ExpiryFrom.ShowCheckBox = True
        Dt_ExpiryFrom.Size = New System.Drawing.Size(109, 25)
        Dt_ExpiryFrom.TabIndex = 1
        Dt_ExpiryFrom.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        Dt_ExpiryFrom.Visible = False
        Dt_ExpiryTo.Checked = False
        Dt_ExpiryTo.CustomFormat = "MMM dd, yyyy"
        Dt_ExpiryTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Dt_ExpiryTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Dt_ExpiryTo.Location = New System.Drawing.Point(123, 57)
        Dt_ExpiryTo.Name = "Dt_ExpiryTo"
        Dt_ExpiryTo.ShowCheckBox = True
        Dt_ExpiryTo.Size = New System.Drawing.Size(109, 25)
        Dt_ExpiryTo.TabIndex = 2
        Dt_ExpiryTo.Value = New Date(2013, 2, 23, 23, 59, 0, 0)
        Dt_ExpiryTo.Visible = False
        Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Lbl_Attrib2.AutoSize = True
        Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Attrib2.ForeColor = System.Drawing.Color.Navy
        Lbl_Attrib2.Location = New System.Drawing.Point(238, 4)
        Lbl_Attrib2.Name = "Lbl_Attrib2"
        Lbl_Attrib2.Size = New System.Drawing.Size(46, 17)
        Lbl_Attrib2.TabIndex = 13023
        Lbl_Attrib2.Text = "Attribs"
        Lbl_Attrib2.Visible = False
        Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Cmb_Attrib2.FormattingEnabled = True
        Cmb_Attrib2.Location = New System.Drawing.Point(238, 28)
        Cmb_Attrib2.Name = "Cmb_Attrib2"
        Cmb_Attrib2.Size = New System.Drawing.Size(84, 25)
        Cmb_Attrib2.TabIndex = 3
        Cmb_Attrib2.Visible = False
        Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Lbl_Attrib3.AutoSize = True
        Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Attrib3.ForeColor = System.Drawing.Color.Navy
        Lbl_Attrib3.Location = New System.Drawing.Point(328, 4)
        Lbl_Attrib3.Name = "Lbl_Attrib3"
        Lbl_Attrib3.Size = New System.Drawing.Size(46, 17)
        Lbl_Attrib3.TabIndex = 13028
        Lbl_Attrib3.Text = "Attribs"
        Lbl_Attrib3.Visible = False
        Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Cmb_Attrib3.FormattingEnabled = True
        Cmb_Attrib3.Location = New System.Drawing.Point(328, 28)
        Cmb_Attrib3.Name = "Cmb_Attrib3"
        Cmb_Attrib3.Size = New System.Drawing.Size(84, 25)
        Cmb_Attrib3.TabIndex = 4
        Cmb_Attrib3.Visible = False
        Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Lbl_Attrib4.AutoSize = True
        Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Attrib4.ForeColor = System.Drawing.Color.Navy
        Lbl_Attrib4.Location = New System.Drawing.Point(418, 4)
        Lbl_Attrib4.Name = "Lbl_Attrib4"
        Lbl_Attrib4.Size = New System.Drawing.Size(46, 17)
        Lbl_Attrib4.TabIndex = 13030
        Lbl_Attrib4.Text = "Attribs"
        Lbl_Attrib4.Visible = False
        Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Lbl_Attrib5.AutoSize = True
        Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_Attrib5.ForeColor = System.Drawing.Color.Navy
        Lbl_Attrib5.Location = New System.Drawing.Point(508, 4)
        Lbl_Attrib5.Name = "Lbl_Attrib5"
        Lbl_Attrib5.Size = New System.Drawing.Size(46, 17)
        Lbl_Attrib5.TabIndex = 13031
        Lbl_Attrib5.Text = "Attribs"
        Lbl_Attrib5.Visible = False
        Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Cmb_Attrib4.FormattingEnabled = True
        Cmb_Attrib4.Location = New System.Drawing.Point(418, 28)
        Cmb_Attrib4.Name = "Cmb_Attrib4"
        Cmb_Attrib4.Size = New System.Drawing.Size(84, 25)
        Cmb_Attrib4.TabIndex = 5
        Cmb_Attrib4.Visible = False
        Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Cmb_Attrib5.FormattingEnabled = True
        Cmb_Attrib5.Location = New System.Drawing.Point(508, 28)
        Cmb_Attrib5.Name = "Cmb_Attrib5"
        Cmb_Attrib5.Size = New System.Drawing.Size(116, 25)
        Cmb_Attrib5.TabIndex = 6
        Cmb_Attrib5.Visible = False
        Tlp_ShowResult.AutoSize = True
        Tlp_ShowResult.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Tlp_ShowResult.ColumnCount = 2
        Tlp_ShowResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Tlp_ShowResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Tlp_ShowResult.Controls.Add(Cmd_ShowResults, 1, 0)
        Tlp_ShowResult.Controls.Add(Chk_CompactSearch, 0, 0)
        Tlp_ShowResult.Location = New System.Drawing.Point(1158, 89)
        Tlp_ShowResult.Margin = New System.Windows.Forms.Padding(0)
        Tlp_ShowResult.Name = "Tlp_ShowResult"
        Tlp_ShowResult.RowCount = 1
        Tlp_ShowResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Tlp_ShowResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Tlp_ShowResult.Size = New System.Drawing.Size(240, 36)
        Tlp_ShowResult.TabIndex = 19
        Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Cmd_ShowResults.Location = New System.Drawing.Point(110, 3)
        Cmd_ShowResults.Name = "Cmd_ShowResults"
        Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Cmd_ShowResults.TabIndex = 1
        Cmd_ShowResults.Text = "&Show Results"
        Cmd_ShowResults.UseVisualStyleBackColor = False
        Chk_CompactSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Chk_CompactSearch.AutoSize = True
        Chk_CompactSearch.Checked = True
        Chk_CompactSearch.CheckState = System.Windows.Forms.CheckState.Checked
        Chk_CompactSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Chk_CompactSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Chk_CompactSearch.ForeColor = System.Drawing.Color.MidnightBlue
        Chk_CompactSearch.Location = New System.Drawing.Point(25, 3)
        Chk_CompactSearch.Name = "Chk_CompactSearch"
        Chk_CompactSearch.Size = New System.Drawing.Size(72, 19)
        Chk_CompactSearch.TabIndex = 0
        Chk_CompactSearch.Text = "Compact"
        Chk_CompactSearch.UseVisualStyleBackColor = True
        Panel_ChangeRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel_ChangeRep.Controls.Add(Lbl_ChangeRep)
        Panel_ChangeRep.Controls.Add(Tb_ChangeRep)
        Panel_ChangeRep.Controls.Add(SlcMultiCombo_ChangeRep)
        Panel_ChangeRep.Location = New System.Drawing.Point(86, 364)
        Panel_ChangeRep.Name = "Panel_ChangeRep"
        Panel_ChangeRep.Size = New System.Drawing.Size(302, 88)
        Panel_ChangeRep.TabIndex = 235
        Panel_ChangeRep.Visible = False
        Lbl_ChangeRep.BackColor = System.Drawing.SystemColors.MenuHighlight
        Lbl_ChangeRep.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl_ChangeRep.ForeColor = System.Drawing.Color.Transparent
        Lbl_ChangeRep.Location = New System.Drawing.Point(0, 0)
        Lbl_ChangeRep.Name = "Lbl_ChangeRep"
        Lbl_ChangeRep.Size = New System.Drawing.Size(302, 20)
        Lbl_ChangeRep.TabIndex = 193
        Lbl_ChangeRep.Text = "Select New"
        Lbl_ChangeRep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Tb_ChangeRep.Dock = System.Windows.Forms.DockStyle.Bottom
        Tb_ChangeRep.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Tb_ChangeRep.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Tb_ChangeRepCancel, Tb_ChangeRepOK})
        Tb_ChangeRep.Location = New System.Drawing.Point(0, 59)
        Tb_ChangeRep.Name = "Tb_ChangeRep"
        Tb_ChangeRep.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Tb_ChangeRep.Size = New System.Drawing.Size(300, 27)
        Tb_ChangeRep.TabIndex = 189
        Tb_ChangeRep.Text = "ToolStrip2"
        Tb_ChangeRepCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Tb_ChangeRepCancel.BackColor = System.Drawing.Color.DarkOrange
        Tb_ChangeRepCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ChangeRepCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ChangeRepCancel.ForeColor = System.Drawing.Color.White
        Tb_ChangeRepCancel.Image = CType(resources.GetObject("Tb_ChangeRepCancel.Image"), System.Drawing.Image)
        Tb_ChangeRepCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ChangeRepCancel.Name = "Tb_ChangeRepCancel"
        Tb_ChangeRepCancel.Size = New System.Drawing.Size(57, 24)
        Tb_ChangeRepCancel.Text = "Cance&l"
        Tb_ChangeRepOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Tb_ChangeRepOK.BackColor = System.Drawing.Color.SlateGray
        Tb_ChangeRepOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ChangeRepOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ChangeRepOK.ForeColor = System.Drawing.Color.White
        Tb_ChangeRepOK.Image = CType(resources.GetObject("Tb_ChangeRepOK.Image"), System.Drawing.Image)
        Tb_ChangeRepOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ChangeRepOK.Name = "Tb_ChangeRepOK"
        Tb_ChangeRepOK.Size = New System.Drawing.Size(31, 24)
        Tb_ChangeRepOK.Text = "&Ok"
        SlcMultiCombo_ChangeRep.BackColor = System.Drawing.Color.Transparent
        SlcMultiCombo_ChangeRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SlcMultiCombo_ChangeRep.Location = New System.Drawing.Point(6, 29)
        SlcMultiCombo_ChangeRep.MyId = ""
        SlcMultiCombo_ChangeRep.MyText = ""
        SlcMultiCombo_ChangeRep.Name = "SlcMultiCombo_ChangeRep"
        SlcMultiCombo_ChangeRep.Size = New System.Drawing.Size(277, 20)
        SlcMultiCombo_ChangeRep.TabIndex = 21
        PBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PBar.Location = New System.Drawing.Point(8, 234)
        PBar.Name = "PBar"
        PBar.Size = New System.Drawing.Size(1813, 22)
        PBar.TabIndex = 234
        PBar.Visible = False
        tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Tb_ActionSelectAll, Tb_ActionSelectNone, Tb_ActionDeleteSelected, Tb_ActionKnockOffSelected, Tb_ActionChangeTag, Tb_ActionChangeId, Tb_ActionChangeRep, Tb_ActionPrintManifest, Tb_ActionPrint, Tb_ActionWA, Tb_ActionApproveSelected, Tb_ActionSMS, ToolStripSeparator4, Tb_StatusTotalCount, ToolStripLabel1, Tb_StatusSelectedCount, ToolStripLabel3, ToolStripSeparator3, ToolStripSeparator5, ToolStripLabel5, ToolStripLabel7, ToolStripLabel8, ToolStripLabel9, ToolStripSeparator1, Lbl_ListTotal, ToolStripLabel10, Tb_StatusUnSelected, ToolStripLabel12, Tb_StatusSelected, ToolStripLabel11})
        tb_ResultActions.Location = New System.Drawing.Point(0, 611)
        tb_ResultActions.Name = "tb_ResultActions"
        tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        tb_ResultActions.Size = New System.Drawing.Size(1826, 25)
        tb_ResultActions.TabIndex = 233
        tb_ResultActions.Text = "ToolStrip2"
        Tb_ActionSelectAll.AutoToolTip = False
        Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Tb_ActionSelectAll.Text = "Select &All"
        Tb_ActionSelectNone.AutoToolTip = False
        Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Tb_ActionSelectNone.Text = "Select N&one"
        Tb_ActionDeleteSelected.AutoToolTip = False
        Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.Orange
        Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.Black
        Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Tb_ActionDeleteSelected.Size = New System.Drawing.Size(124, 22)
        Tb_ActionDeleteSelected.Text = "Delete Displayed Data"
        Tb_ActionDeleteSelected.ToolTipText = "Delete Displayed Data"
        Tb_ActionKnockOffSelected.AutoToolTip = False
        Tb_ActionKnockOffSelected.BackColor = System.Drawing.Color.SkyBlue
        Tb_ActionKnockOffSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionKnockOffSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionKnockOffSelected.ForeColor = System.Drawing.Color.Black
        Tb_ActionKnockOffSelected.Image = CType(resources.GetObject("Tb_ActionKnockOffSelected.Image"), System.Drawing.Image)
        Tb_ActionKnockOffSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionKnockOffSelected.Name = "Tb_ActionKnockOffSelected"
        Tb_ActionKnockOffSelected.Size = New System.Drawing.Size(108, 22)
        Tb_ActionKnockOffSelected.Text = "&Knock Off Selected"
        Tb_ActionChangeTag.AutoToolTip = False
        Tb_ActionChangeTag.BackColor = System.Drawing.Color.DarkOrange
        Tb_ActionChangeTag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionChangeTag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionChangeTag.ForeColor = System.Drawing.Color.White
        Tb_ActionChangeTag.Image = CType(resources.GetObject("Tb_ActionChangeTag.Image"), System.Drawing.Image)
        Tb_ActionChangeTag.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionChangeTag.Name = "Tb_ActionChangeTag"
        Tb_ActionChangeTag.Size = New System.Drawing.Size(112, 22)
        Tb_ActionChangeTag.Text = "Chnge Tag Selected"
        Tb_ActionChangeId.AutoToolTip = False
        Tb_ActionChangeId.BackColor = System.Drawing.Color.Salmon
        Tb_ActionChangeId.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionChangeId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionChangeId.ForeColor = System.Drawing.Color.White
        Tb_ActionChangeId.Image = CType(resources.GetObject("Tb_ActionChangeId.Image"), System.Drawing.Image)
        Tb_ActionChangeId.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionChangeId.Name = "Tb_ActionChangeId"
        Tb_ActionChangeId.Size = New System.Drawing.Size(104, 22)
        Tb_ActionChangeId.Text = "Chnge Id Selected"
        Tb_ActionChangeRep.AutoToolTip = False
        Tb_ActionChangeRep.BackColor = System.Drawing.Color.ForestGreen
        Tb_ActionChangeRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionChangeRep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionChangeRep.ForeColor = System.Drawing.Color.White
        Tb_ActionChangeRep.Image = CType(resources.GetObject("Tb_ActionChangeRep.Image"), System.Drawing.Image)
        Tb_ActionChangeRep.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionChangeRep.Name = "Tb_ActionChangeRep"
        Tb_ActionChangeRep.Size = New System.Drawing.Size(114, 22)
        Tb_ActionChangeRep.Text = "Chnge Rep Selected"
        Tb_ActionPrintManifest.AutoToolTip = False
        Tb_ActionPrintManifest.BackColor = System.Drawing.Color.Purple
        Tb_ActionPrintManifest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionPrintManifest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionPrintManifest.ForeColor = System.Drawing.Color.White
        Tb_ActionPrintManifest.Image = CType(resources.GetObject("Tb_ActionPrintManifest.Image"), System.Drawing.Image)
        Tb_ActionPrintManifest.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionPrintManifest.Name = "Tb_ActionPrintManifest"
        Tb_ActionPrintManifest.Size = New System.Drawing.Size(83, 22)
        Tb_ActionPrintManifest.Text = "Print &Manifest"
        Tb_ActionPrint.AutoToolTip = False
        Tb_ActionPrint.BackColor = System.Drawing.Color.GreenYellow
        Tb_ActionPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionPrint.ForeColor = System.Drawing.Color.Black
        Tb_ActionPrint.Image = CType(resources.GetObject("Tb_ActionPrint.Image"), System.Drawing.Image)
        Tb_ActionPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionPrint.Name = "Tb_ActionPrint"
        Tb_ActionPrint.Size = New System.Drawing.Size(81, 22)
        Tb_ActionPrint.Text = "&Print Selected"
        Tb_ActionWA.AutoToolTip = False
        Tb_ActionWA.BackColor = System.Drawing.Color.OliveDrab
        Tb_ActionWA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionWA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionWA.ForeColor = System.Drawing.Color.White
        Tb_ActionWA.Image = CType(resources.GetObject("Tb_ActionWA.Image"), System.Drawing.Image)
        Tb_ActionWA.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionWA.Name = "Tb_ActionWA"
        Tb_ActionWA.Size = New System.Drawing.Size(111, 22)
        Tb_ActionWA.Text = "&WhatsApp Selected"
        Tb_ActionApproveSelected.AutoToolTip = False
        Tb_ActionApproveSelected.BackColor = System.Drawing.Color.Gold
        Tb_ActionApproveSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionApproveSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionApproveSelected.ForeColor = System.Drawing.Color.Black
        Tb_ActionApproveSelected.Image = CType(resources.GetObject("Tb_ActionApproveSelected.Image"), System.Drawing.Image)
        Tb_ActionApproveSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionApproveSelected.Name = "Tb_ActionApproveSelected"
        Tb_ActionApproveSelected.Size = New System.Drawing.Size(100, 22)
        Tb_ActionApproveSelected.Text = "Approve Selected"
        Tb_ActionSMS.AutoToolTip = False
        Tb_ActionSMS.BackColor = System.Drawing.Color.Yellow
        Tb_ActionSMS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_ActionSMS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Tb_ActionSMS.ForeColor = System.Drawing.Color.Black
        Tb_ActionSMS.Image = CType(resources.GetObject("Tb_ActionSMS.Image"), System.Drawing.Image)
        Tb_ActionSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_ActionSMS.Name = "Tb_ActionSMS"
        Tb_ActionSMS.Size = New System.Drawing.Size(33, 22)
        Tb_ActionSMS.Text = "SMS"
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Black
        Tb_StatusTotalCount.Image = CType(resources.GetObject("Tb_StatusTotalCount.Image"), System.Drawing.Image)
        Tb_StatusTotalCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_StatusTotalCount.Name = "Tb_StatusTotalCount"
        Tb_StatusTotalCount.Size = New System.Drawing.Size(13, 22)
        Tb_StatusTotalCount.Text = "0"
        ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel1.BackColor = System.Drawing.Color.White
        ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        ToolStripLabel1.Image = CType(resources.GetObject("ToolStripLabel1.Image"), System.Drawing.Image)
        ToolStripLabel1.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New System.Drawing.Size(18, 22)
        ToolStripLabel1.Text = "of"
        Tb_StatusSelectedCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Tb_StatusSelectedCount.BackColor = System.Drawing.Color.White
        Tb_StatusSelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Black
        Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 22)
        Tb_StatusSelectedCount.Text = "0"
        ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel3.BackColor = System.Drawing.Color.White
        ToolStripLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripLabel3.ForeColor = System.Drawing.Color.Black
        ToolStripLabel3.Image = CType(resources.GetObject("ToolStripLabel3.Image"), System.Drawing.Image)
        ToolStripLabel3.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripLabel3.Name = "ToolStripLabel3"
        ToolStripLabel3.Size = New System.Drawing.Size(57, 22)
        ToolStripLabel3.Text = "Selected :"
        ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        ToolStripLabel5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel5.Name = "ToolStripLabel5"
        ToolStripLabel5.Size = New System.Drawing.Size(13, 22)
        ToolStripLabel5.Text = "0"
        ToolStripLabel7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel7.Name = "ToolStripLabel7"
        ToolStripLabel7.Size = New System.Drawing.Size(18, 22)
        ToolStripLabel7.Text = "of"
        ToolStripLabel8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel8.Name = "ToolStripLabel8"
        ToolStripLabel8.Size = New System.Drawing.Size(13, 22)
        ToolStripLabel8.Text = "0"
        ToolStripLabel9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel9.Name = "ToolStripLabel9"
        ToolStripLabel9.Size = New System.Drawing.Size(73, 22)
        ToolStripLabel9.Text = "Standing at: "
        ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Lbl_ListTotal.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Lbl_ListTotal.Name = "Lbl_ListTotal"
        Lbl_ListTotal.Size = New System.Drawing.Size(13, 22)
        Lbl_ListTotal.Text = "0"
        ToolStripLabel10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel10.Name = "ToolStripLabel10"
        ToolStripLabel10.Size = New System.Drawing.Size(35, 22)
        ToolStripLabel10.Text = "Total:"
        Tb_StatusUnSelected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Tb_StatusUnSelected.BackColor = System.Drawing.Color.White
        Tb_StatusUnSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_StatusUnSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Tb_StatusUnSelected.Image = CType(resources.GetObject("Tb_StatusUnSelected.Image"), System.Drawing.Image)
        Tb_StatusUnSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_StatusUnSelected.Name = "Tb_StatusUnSelected"
        Tb_StatusUnSelected.Size = New System.Drawing.Size(28, 22)
        Tb_StatusUnSelected.Text = "0.00"
        ToolStripLabel12.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel12.BackColor = System.Drawing.Color.White
        ToolStripLabel12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripLabel12.ForeColor = System.Drawing.Color.MidnightBlue
        ToolStripLabel12.Image = CType(resources.GetObject("ToolStripLabel12.Image"), System.Drawing.Image)
        ToolStripLabel12.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripLabel12.Name = "ToolStripLabel12"
        ToolStripLabel12.Size = New System.Drawing.Size(77, 22)
        ToolStripLabel12.Text = "Un-Selected :"
        Tb_StatusSelected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Tb_StatusSelected.BackColor = System.Drawing.Color.White
        Tb_StatusSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Tb_StatusSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Tb_StatusSelected.Image = CType(resources.GetObject("Tb_StatusSelected.Image"), System.Drawing.Image)
        Tb_StatusSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Tb_StatusSelected.Name = "Tb_StatusSelected"
        Tb_StatusSelected.Size = New System.Drawing.Size(28, 22)
        Tb_StatusSelected.Text = "0.00"
        ToolStripLabel11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        ToolStripLabel11.BackColor = System.Drawing.Color.White
        ToolStripLabel11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        ToolStripLabel11.ForeColor = System.Drawing.Color.MidnightBlue
        ToolStripLabel11.Image = CType(resources.GetObject("ToolStripLabel11.Image"), System.Drawing.Image)
        ToolStripLabel11.ImageTransparentColor = System.Drawing.Color.Magenta
        ToolStripLabel11.Name = "ToolStripLabel11"
        ToolStripLabel11.Size = New System.Drawing.Size(57, 22)
        ToolStripLabel11.Text = "Selected :"
        Grd_Results.AllowUserToAddRows = False
        Grd_Results.AllowUserToDeleteRows = False
        Grd_Results.AllowUserToResizeRows = False
        Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Grd_Results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Grd_Results.GridColor = System.Drawing.Color.White
        Grd_Results.Location = New System.Drawing.Point(8, 234)
        Grd_Results.MultiSelect = False
        Grd_Results.Name = "Grd_Results"
        Grd_Results.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Crimson
        Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle9
        Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Grd_Results.ShowCellErrors = False
        Grd_Results.ShowEditingIcon = False
        Grd_Results.ShowRowErrors = False
        Grd_Results.Size = New System.Drawing.Size(1813, 350)
        Grd_Results.TabIndex = 1
        Tab_Setup.Controls.Add(Grd_Setup)
        Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Tab_Setup.Name = "Tab_Setup"
        Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Tab_Setup.Size = New System.Drawing.Size(1826, 636)
        Tab_Setup.TabIndex = 3
        Tab_Setup.Text = "Setup"
        Tab_Setup.UseVisualStyleBackColor = True
        Grd_Setup.AllowUserToAddRows = False
        Grd_Setup.AllowUserToDeleteRows = False
        Grd_Setup.AllowUserToResizeColumns = False
        Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Grd_Setup.GridColor = System.Drawing.Color.White
        Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Grd_Setup.MultiSelect = False
        Grd_Setup.Name = "Grd_Setup"
        Grd_Setup.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Crimson
        Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle12
        Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Grd_Setup.ShowCellErrors = False
        Grd_Setup.ShowEditingIcon = False
        Grd_Setup.ShowRowErrors = False
        Grd_Setup.Size = New System.Drawing.Size(1820, 630)
        Grd_Setup.TabIndex = 2
        Tab_Options.BackColor = System.Drawing.Color.White
        Tab_Options.Controls.Add(FlowLayoutPanel2)
        Tab_Options.Controls.Add(FlowLayoutPanel1)
        Tab_Options.Controls.Add(Label8)
        Tab_Options.Controls.Add(Cmb_ContraEntryMethod)
        Tab_Options.Location = New System.Drawing.Point(4, 34)
        Tab_Options.Name = "Tab_Options"
        Tab_Options.Padding = New System.Windows.Forms.Padding(3)
        Tab_Options.Size = New System.Drawing.Size(1826, 636)
        Tab_Options.TabIndex = 4
        Tab_Options.Text = "Options"
        Tab_Options.UseVisualStyleBackColor = True
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel1)
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel4)
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel7)
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel8)
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel9)
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel11)
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel26)
        FlowLayoutPanel2.Controls.Add(TableLayoutPanel27)
        FlowLayoutPanel2.Controls.Add(Cmd_ConvertRefToDocNo)
        FlowLayoutPanel2.Location = New System.Drawing.Point(11, 154)
        FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        FlowLayoutPanel2.Size = New System.Drawing.Size(516, 342)
        FlowLayoutPanel2.TabIndex = 197
        TableLayoutPanel1.AutoSize = True
        TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        TableLayoutPanel1.ColumnCount = 2
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel1.Controls.Add(Label30, 0, 0)
        TableLayoutPanel1.Controls.Add(SlcMultiCombo_ContraDiscountLedger, 1, 0)
        TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 1
    End Sub
End Class
