Partial Class Frm_SaleTaxInvoiceAddEdit4
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'Chk_Attrib3
        '
        Me.Chk_Attrib3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Attrib3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Attrib3.Location = New System.Drawing.Point(105, 277)
        Me.Chk_Attrib3.Name = "Chk_Attrib3"
        Me.Chk_Attrib3.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Attrib3.TabIndex = 22
        Me.Chk_Attrib3.UseVisualStyleBackColor = True
        '
        'Lbl_LineRemarks3
        '
        Me.Lbl_LineRemarks3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineRemarks3.AutoSize = True
        Me.Lbl_LineRemarks3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LineRemarks3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineRemarks3.Location = New System.Drawing.Point(3, 475)
        Me.Lbl_LineRemarks3.Name = "Lbl_LineRemarks3"
        Me.Lbl_LineRemarks3.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_LineRemarks3.TabIndex = 13066
        Me.Lbl_LineRemarks3.Text = "Remarks"
        '
        'Chk_Attrib2
        '
        Me.Chk_Attrib2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_Attrib2.AutoSize = True
        Me.Chk_Attrib2.Checked = True
        Me.Chk_Attrib2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Attrib2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Attrib2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Attrib2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Attrib2.Location = New System.Drawing.Point(105, 251)
        Me.Chk_Attrib2.Name = "Chk_Attrib2"
        Me.Chk_Attrib2.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Attrib2.TabIndex = 20
        Me.Chk_Attrib2.UseVisualStyleBackColor = True
        '
        'Lbl_ItemHead
        '
        Me.Lbl_ItemHead.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemHead.AutoSize = True
        Me.Lbl_ItemHead.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemHead.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemHead.Location = New System.Drawing.Point(3, 98)
        Me.Lbl_ItemHead.Name = "Lbl_ItemHead"
        Me.Lbl_ItemHead.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_ItemHead.TabIndex = 218
        Me.Lbl_ItemHead.Text = "Head"
        '
        'Chk_Attrib1
        '
        Me.Chk_Attrib1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_Attrib1.AutoSize = True
        Me.Chk_Attrib1.Checked = True
        Me.Chk_Attrib1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Attrib1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_Attrib1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Attrib1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_Attrib1.Location = New System.Drawing.Point(105, 225)
        Me.Chk_Attrib1.Name = "Chk_Attrib1"
        Me.Chk_Attrib1.Size = New System.Drawing.Size(12, 11)
        Me.Chk_Attrib1.TabIndex = 18
        Me.Chk_Attrib1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 13)
        Me.Label9.TabIndex = 217
        Me.Label9.Text = "Cat/Item Id"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(3, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 217
        Me.Label8.Text = "Category"
        '
        'SlcMultiCombo_ItemCategories
        '
        Me.SlcMultiCombo_ItemCategories.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemCategories.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemCategories.Location = New System.Drawing.Point(123, 69)
        Me.SlcMultiCombo_ItemCategories.MyId = ""
        Me.SlcMultiCombo_ItemCategories.MyText = ""
        Me.SlcMultiCombo_ItemCategories.Name = "SlcMultiCombo_ItemCategories"
        Me.SlcMultiCombo_ItemCategories.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemCategories.TabIndex = 2
        '
        'Txt_CategoryItemId
        '
        Me.Txt_CategoryItemId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_CategoryItemId.Location = New System.Drawing.Point(123, 121)
        Me.Txt_CategoryItemId.Name = "Txt_CategoryItemId"
        Me.Txt_CategoryItemId.Size = New System.Drawing.Size(117, 22)
        Me.Txt_CategoryItemId.TabIndex = 4
        Me.Txt_CategoryItemId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_Serial2
        '
        Me.Txt_Serial2.BackColor = System.Drawing.Color.Green
        Me.Txt_Serial2.Font = New System.Drawing.Font("Consolas", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Serial2.ForeColor = System.Drawing.Color.White
        Me.Txt_Serial2.Location = New System.Drawing.Point(123, 3)
        Me.Txt_Serial2.Name = "Txt_Serial2"
        Me.Txt_Serial2.Size = New System.Drawing.Size(277, 29)
        Me.Txt_Serial2.TabIndex = 1
        Me.Txt_Serial2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_Serial2
        '
        Me.Lbl_Serial2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial2.AutoSize = True
        Me.Lbl_Serial2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Serial2.Location = New System.Drawing.Point(3, 13)
        Me.Lbl_Serial2.Name = "Lbl_Serial2"
        Me.Lbl_Serial2.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_Serial2.TabIndex = 216
        Me.Lbl_Serial2.Text = "Serial"
        '
        'Lbl_ItemLocalId
        '
        Me.Lbl_ItemLocalId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemLocalId.AutoSize = True
        Me.Lbl_ItemLocalId.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemLocalId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ItemLocalId.Location = New System.Drawing.Point(3, 46)
        Me.Lbl_ItemLocalId.Name = "Lbl_ItemLocalId"
        Me.Lbl_ItemLocalId.Size = New System.Drawing.Size(71, 13)
        Me.Lbl_ItemLocalId.TabIndex = 216
        Me.Lbl_ItemLocalId.Text = "Item Local Id"
        '
        'Txt_ItemLocalId
        '
        Me.Txt_ItemLocalId.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Txt_ItemLocalId.AutoSize = True
        Me.Txt_ItemLocalId.BackColor = System.Drawing.Color.Transparent
        Me.Txt_ItemLocalId.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_ItemLocalId.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_ItemLocalId.Location = New System.Drawing.Point(123, 46)
        Me.Txt_ItemLocalId.Name = "Txt_ItemLocalId"
        Me.Txt_ItemLocalId.Size = New System.Drawing.Size(13, 13)
        Me.Txt_ItemLocalId.TabIndex = 216
        Me.Txt_ItemLocalId.Text = "0"
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(123, 329)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib5.Sorted = True
        Me.Cmb_Attrib5.TabIndex = 27
        Me.Cmb_Attrib5.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(123, 303)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib4.Sorted = True
        Me.Cmb_Attrib4.TabIndex = 25
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(123, 277)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(277, 21)
        Me.Cmb_Attrib3.Sorted = True
        Me.Cmb_Attrib3.TabIndex = 23
        Me.Cmb_Attrib3.Visible = False
        '
        'Txt_LineRemarks
        '
        Me.Txt_LineRemarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LineRemarks.Location = New System.Drawing.Point(123, 355)
        Me.Txt_LineRemarks.Multiline = True
        Me.Txt_LineRemarks.Name = "Txt_LineRemarks"
        Me.Txt_LineRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Txt_LineRemarks.Size = New System.Drawing.Size(277, 46)
        Me.Txt_LineRemarks.TabIndex = 28
        '
        'Lbl_LineRemarks
        '
        Me.Lbl_LineRemarks.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineRemarks.AutoSize = True
        Me.Lbl_LineRemarks.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LineRemarks.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_LineRemarks.Location = New System.Drawing.Point(3, 371)
        Me.Lbl_LineRemarks.Name = "Lbl_LineRemarks"
        Me.Lbl_LineRemarks.Size = New System.Drawing.Size(50, 13)
        Me.Lbl_LineRemarks.TabIndex = 217
        Me.Lbl_LineRemarks.Text = "Remarks"
        '
        'SlcMultiCombo_Serial
        '
        Me.SlcMultiCombo_Serial.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Serial.Location = New System.Drawing.Point(123, 199)
        Me.SlcMultiCombo_Serial.MyId = ""
        Me.SlcMultiCombo_Serial.MyText = ""
        Me.SlcMultiCombo_Serial.Name = "SlcMultiCombo_Serial"
        Me.SlcMultiCombo_Serial.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Serial.TabIndex = 17
        '
        'SlcMultiCombo_Item
        '
        Me.SlcMultiCombo_Item.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Item.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Item.Location = New System.Drawing.Point(123, 173)
        Me.SlcMultiCombo_Item.MyId = ""
        Me.SlcMultiCombo_Item.MyText = ""
        Me.SlcMultiCombo_Item.Name = "SlcMultiCombo_Item"
        Me.SlcMultiCombo_Item.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Item.TabIndex = 6
        '
        'SlcMultiCombo_Tag
        '
        Me.SlcMultiCombo_Tag.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Tag.Location = New System.Drawing.Point(123, 84)
        Me.SlcMultiCombo_Tag.MyId = ""
        Me.SlcMultiCombo_Tag.MyText = ""
        Me.SlcMultiCombo_Tag.Name = "SlcMultiCombo_Tag"
        Me.SlcMultiCombo_Tag.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Tag.TabIndex = 3
        '
        'Lbl_Tag
        '
        Me.Lbl_Tag.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Tag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Tag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Tag.Location = New System.Drawing.Point(3, 81)
        Me.Lbl_Tag.Name = "Lbl_Tag"
        Me.Lbl_Tag.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_Tag.TabIndex = 5009
        Me.Lbl_Tag.Text = "Tag"
        Me.Lbl_Tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_GroupName
        '
        Me.SlcMultiCombo_GroupName.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_GroupName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_GroupName.Location = New System.Drawing.Point(123, 30)
        Me.SlcMultiCombo_GroupName.MyId = ""
        Me.SlcMultiCombo_GroupName.MyText = ""
        Me.SlcMultiCombo_GroupName.Name = "SlcMultiCombo_GroupName"
        Me.SlcMultiCombo_GroupName.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_GroupName.TabIndex = 1
        '
        'Lbl_GroupName
        '
        Me.Lbl_GroupName.AutoSize = True
        Me.Lbl_GroupName.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_GroupName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GroupName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_GroupName.Location = New System.Drawing.Point(3, 27)
        Me.Lbl_GroupName.Name = "Lbl_GroupName"
        Me.Lbl_GroupName.Size = New System.Drawing.Size(75, 15)
        Me.Lbl_GroupName.TabIndex = 5009
        Me.Lbl_GroupName.Text = "Group Name"
        Me.Lbl_GroupName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_GroupTag
        '
        Me.Txt_GroupTag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GroupTag.Location = New System.Drawing.Point(123, 56)
        Me.Txt_GroupTag.Name = "Txt_GroupTag"
        Me.Txt_GroupTag.Size = New System.Drawing.Size(83, 22)
        Me.Txt_GroupTag.TabIndex = 2
        Me.Txt_GroupTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbl_GroupTag
        '
        Me.Lbl_GroupTag.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_GroupTag.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GroupTag.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_GroupTag.Location = New System.Drawing.Point(3, 53)
        Me.Lbl_GroupTag.Name = "Lbl_GroupTag"
        Me.Lbl_GroupTag.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_GroupTag.TabIndex = 218
        Me.Lbl_GroupTag.Text = "Group Tag"
        Me.Lbl_GroupTag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_QtyIMEI
        '
        Me.Lbl_QtyIMEI.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_QtyIMEI.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_QtyIMEI.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_QtyIMEI.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_QtyIMEI.Name = "Lbl_QtyIMEI"
        Me.Lbl_QtyIMEI.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_QtyIMEI.TabIndex = 219
        Me.Lbl_QtyIMEI.Text = "Qty / IMEI"
        Me.Lbl_QtyIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_QtyIMEI
        '
        Me.Cmb_QtyIMEI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_QtyIMEI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_QtyIMEI.FormattingEnabled = True
        Me.Cmb_QtyIMEI.Items.AddRange(New Object() {"Qty", "IMEI"})
        Me.Cmb_QtyIMEI.Location = New System.Drawing.Point(123, 3)
        Me.Cmb_QtyIMEI.Name = "Cmb_QtyIMEI"
        Me.Cmb_QtyIMEI.Size = New System.Drawing.Size(117, 21)
        Me.Cmb_QtyIMEI.TabIndex = 0
        '
        'Tlp_job1_d
        '
        Me.Tlp_job1_d.AutoSize = True
        Me.Tlp_job1_d.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_job1_d.BackColor = System.Drawing.Color.Gainsboro
        Me.Tlp_job1_d.ColumnCount = 2
        Me.Tlp_job1_d.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.Tlp_job1_d.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 206.0!))
        Me.Tlp_job1_d.Controls.Add(Me.Txt_JobQty2, 1, 3)
        Me.Tlp_job1_d.Controls.Add(Me.Txt_JobQty4, 1, 2)
        Me.Tlp_job1_d.Controls.Add(Me.Lbl_JobQty2, 0, 3)
        Me.Tlp_job1_d.Controls.Add(Me.Lbl_JobQty4, 0, 2)
        Me.Tlp_job1_d.Controls.Add(Me.Lbl_JobQty, 0, 4)
        Me.Tlp_job1_d.Controls.Add(Me.Lbl_JobId, 0, 0)
        Me.Tlp_job1_d.Controls.Add(Me.Lbl_JobQtyBal, 0, 6)
        Me.Tlp_job1_d.Controls.Add(Me.Lbl_JobQtyChecked, 0, 5)
        Me.Tlp_job1_d.Controls.Add(Me.Lbl_JobName, 0, 1)
        Me.Tlp_job1_d.Controls.Add(Me.Txt_JobId, 1, 0)
        Me.Tlp_job1_d.Controls.Add(Me.Txt_JobName, 1, 1)
        Me.Tlp_job1_d.Controls.Add(Me.Txt_JobQty, 1, 4)
        Me.Tlp_job1_d.Controls.Add(Me.Txt_JobQtyChecked, 1, 5)
        Me.Tlp_job1_d.Controls.Add(Me.Txt_JobQtyBal, 1, 6)
        Me.Tlp_job1_d.Location = New System.Drawing.Point(120, 81)
        Me.Tlp_job1_d.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_job1_d.Name = "Tlp_job1_d"
        Me.Tlp_job1_d.RowCount = 7
        Me.Tlp_job1_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job1_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job1_d.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_job1_d.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_job1_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job1_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job1_d.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_job1_d.Size = New System.Drawing.Size(290, 182)
        Me.Tlp_job1_d.TabIndex = 220
        Me.Tlp_job1_d.Visible = False
        '
        'Txt_JobQty2
        '
        Me.Txt_JobQty2.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobQty2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQty2.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQty2.Location = New System.Drawing.Point(87, 78)
        Me.Txt_JobQty2.Name = "Txt_JobQty2"
        Me.Txt_JobQty2.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQty2.TabIndex = 222
        Me.Txt_JobQty2.Text = "0"
        '
        'Txt_JobQty4
        '
        Me.Txt_JobQty4.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobQty4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQty4.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQty4.Location = New System.Drawing.Point(87, 52)
        Me.Txt_JobQty4.Name = "Txt_JobQty4"
        Me.Txt_JobQty4.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQty4.TabIndex = 222
        Me.Txt_JobQty4.Text = "0"
        '
        'Lbl_JobQty2
        '
        Me.Lbl_JobQty2.AutoSize = True
        Me.Lbl_JobQty2.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobQty2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobQty2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobQty2.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobQty2.Location = New System.Drawing.Point(3, 78)
        Me.Lbl_JobQty2.Name = "Lbl_JobQty2"
        Me.Lbl_JobQty2.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobQty2.TabIndex = 219
        Me.Lbl_JobQty2.Text = "Job Qty2."
        '
        'Lbl_JobQty4
        '
        Me.Lbl_JobQty4.AutoSize = True
        Me.Lbl_JobQty4.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobQty4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobQty4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobQty4.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobQty4.Location = New System.Drawing.Point(3, 52)
        Me.Lbl_JobQty4.Name = "Lbl_JobQty4"
        Me.Lbl_JobQty4.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobQty4.TabIndex = 219
        Me.Lbl_JobQty4.Text = "Job Qty4."
        '
        'Lbl_JobQty
        '
        Me.Lbl_JobQty.AutoSize = True
        Me.Lbl_JobQty.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobQty.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobQty.Location = New System.Drawing.Point(3, 104)
        Me.Lbl_JobQty.Name = "Lbl_JobQty"
        Me.Lbl_JobQty.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobQty.TabIndex = 218
        Me.Lbl_JobQty.Text = "Job Qty."
        '
        'Lbl_JobId
        '
        Me.Lbl_JobId.AutoSize = True
        Me.Lbl_JobId.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobId.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobId.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobId.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_JobId.Name = "Lbl_JobId"
        Me.Lbl_JobId.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobId.TabIndex = 13074
        Me.Lbl_JobId.Text = "Id"
        '
        'Lbl_JobQtyBal
        '
        Me.Lbl_JobQtyBal.AutoSize = True
        Me.Lbl_JobQtyBal.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobQtyBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobQtyBal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobQtyBal.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobQtyBal.Location = New System.Drawing.Point(3, 156)
        Me.Lbl_JobQtyBal.Name = "Lbl_JobQtyBal"
        Me.Lbl_JobQtyBal.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobQtyBal.TabIndex = 127
        Me.Lbl_JobQtyBal.Text = "Balance Qty."
        '
        'Lbl_JobQtyChecked
        '
        Me.Lbl_JobQtyChecked.AutoSize = True
        Me.Lbl_JobQtyChecked.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_JobQtyChecked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobQtyChecked.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobQtyChecked.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobQtyChecked.Location = New System.Drawing.Point(3, 130)
        Me.Lbl_JobQtyChecked.Name = "Lbl_JobQtyChecked"
        Me.Lbl_JobQtyChecked.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobQtyChecked.TabIndex = 114
        Me.Lbl_JobQtyChecked.Text = "Checked Qty."
        '
        'Lbl_JobName
        '
        Me.Lbl_JobName.AutoSize = True
        Me.Lbl_JobName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_JobName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobName.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobName.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobName.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_JobName.Name = "Lbl_JobName"
        Me.Lbl_JobName.Size = New System.Drawing.Size(78, 26)
        Me.Lbl_JobName.TabIndex = 217
        Me.Lbl_JobName.Text = "Name"
        '
        'Txt_JobId
        '
        Me.Txt_JobId.AutoSize = True
        Me.Txt_JobId.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobId.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobId.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobId.Location = New System.Drawing.Point(87, 0)
        Me.Txt_JobId.Name = "Txt_JobId"
        Me.Txt_JobId.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobId.TabIndex = 13075
        Me.Txt_JobId.Text = "0"
        '
        'Txt_JobName
        '
        Me.Txt_JobName.AutoSize = True
        Me.Txt_JobName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_JobName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobName.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobName.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobName.Location = New System.Drawing.Point(87, 26)
        Me.Txt_JobName.Name = "Txt_JobName"
        Me.Txt_JobName.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobName.TabIndex = 221
        Me.Txt_JobName.Text = "-"
        '
        'Txt_JobQty
        '
        Me.Txt_JobQty.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQty.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQty.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQty.Location = New System.Drawing.Point(87, 104)
        Me.Txt_JobQty.Name = "Txt_JobQty"
        Me.Txt_JobQty.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQty.TabIndex = 221
        Me.Txt_JobQty.Text = "0"
        '
        'Txt_JobQtyChecked
        '
        Me.Txt_JobQtyChecked.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txt_JobQtyChecked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQtyChecked.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQtyChecked.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQtyChecked.Location = New System.Drawing.Point(87, 130)
        Me.Txt_JobQtyChecked.Name = "Txt_JobQtyChecked"
        Me.Txt_JobQtyChecked.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQtyChecked.TabIndex = 221
        Me.Txt_JobQtyChecked.Text = "0"
        '
        'Txt_JobQtyBal
        '
        Me.Txt_JobQtyBal.BackColor = System.Drawing.Color.Gainsboro
        Me.Txt_JobQtyBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_JobQtyBal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Txt_JobQtyBal.ForeColor = System.Drawing.Color.Black
        Me.Txt_JobQtyBal.Location = New System.Drawing.Point(87, 156)
        Me.Txt_JobQtyBal.Name = "Txt_JobQtyBal"
        Me.Txt_JobQtyBal.Size = New System.Drawing.Size(200, 26)
        Me.Txt_JobQtyBal.TabIndex = 221
        Me.Txt_JobQtyBal.Text = "0"
        '
        'SlcMultiCombo_AgainstVoucher
        '
        Me.SlcMultiCombo_AgainstVoucher.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_AgainstVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_AgainstVoucher.Location = New System.Drawing.Point(123, 32)
        Me.SlcMultiCombo_AgainstVoucher.MyId = ""
        Me.SlcMultiCombo_AgainstVoucher.MyText = ""
        Me.SlcMultiCombo_AgainstVoucher.Name = "SlcMultiCombo_AgainstVoucher"
        Me.SlcMultiCombo_AgainstVoucher.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_AgainstVoucher.TabIndex = 1
        '
        'cmb_AgainstVoucher
        '
        Me.cmb_AgainstVoucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AgainstVoucher.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AgainstVoucher.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmb_AgainstVoucher.FormattingEnabled = True
        Me.cmb_AgainstVoucher.Location = New System.Drawing.Point(123, 3)
        Me.cmb_AgainstVoucher.Name = "cmb_AgainstVoucher"
        Me.cmb_AgainstVoucher.Size = New System.Drawing.Size(279, 23)
        Me.cmb_AgainstVoucher.TabIndex = 0
        '
        'Lbl_AgainstVoucher1
        '
        Me.Lbl_AgainstVoucher1.AutoSize = True
        Me.Lbl_AgainstVoucher1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher1.Location = New System.Drawing.Point(3, 29)
        Me.Lbl_AgainstVoucher1.Name = "Lbl_AgainstVoucher1"
        Me.Lbl_AgainstVoucher1.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_AgainstVoucher1.TabIndex = 5016
        Me.Lbl_AgainstVoucher1.Text = "Against #"
        '
        'Lbl_AgainstVoucher0
        '
        Me.Lbl_AgainstVoucher0.AutoSize = True
        Me.Lbl_AgainstVoucher0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher0.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher0.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AgainstVoucher0.Name = "Lbl_AgainstVoucher0"
        Me.Lbl_AgainstVoucher0.Size = New System.Drawing.Size(93, 15)
        Me.Lbl_AgainstVoucher0.TabIndex = 5013
        Me.Lbl_AgainstVoucher0.Text = "Against Voucher"
        '
        'Lbl_JobDetail
        '
        Me.Lbl_JobDetail.AutoSize = True
        Me.Lbl_JobDetail.BackColor = System.Drawing.Color.Gainsboro
        Me.Lbl_JobDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_JobDetail.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Lbl_JobDetail.ForeColor = System.Drawing.Color.Black
        Me.Lbl_JobDetail.Location = New System.Drawing.Point(0, 81)
        Me.Lbl_JobDetail.Margin = New System.Windows.Forms.Padding(0)
        Me.Lbl_JobDetail.Name = "Lbl_JobDetail"
        Me.Lbl_JobDetail.Size = New System.Drawing.Size(100, 182)
        Me.Lbl_JobDetail.TabIndex = 13079
        Me.Lbl_JobDetail.Text = "Job Detail"
        Me.Lbl_JobDetail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Contract
        '
        Me.Lbl_Contract.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Contract.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Contract.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Contract.Location = New System.Drawing.Point(3, 107)
        Me.Lbl_Contract.Name = "Lbl_Contract"
        Me.Lbl_Contract.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_Contract.TabIndex = 217
        Me.Lbl_Contract.Text = "Contract #"
        Me.Lbl_Contract.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SlcMultiCombo_Contract
        '
        Me.SlcMultiCombo_Contract.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Contract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Contract.Location = New System.Drawing.Point(123, 110)
        Me.SlcMultiCombo_Contract.MyId = ""
        Me.SlcMultiCombo_Contract.MyText = ""
        Me.SlcMultiCombo_Contract.Name = "SlcMultiCombo_Contract"
        Me.SlcMultiCombo_Contract.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Contract.TabIndex = 4
        '
        'Lbl_TransType
        '
        Me.Lbl_TransType.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TransType.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TransType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TransType.Location = New System.Drawing.Point(3, 133)
        Me.Lbl_TransType.Name = "Lbl_TransType"
        Me.Lbl_TransType.Size = New System.Drawing.Size(74, 20)
        Me.Lbl_TransType.TabIndex = 216
        Me.Lbl_TransType.Text = "Type"
        Me.Lbl_TransType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_TransType
        '
        Me.Cmb_TransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_TransType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Cmb_TransType.FormattingEnabled = True
        Me.Cmb_TransType.Items.AddRange(New Object() {"Normal", "Return", "Exchange"})
        Me.Cmb_TransType.Location = New System.Drawing.Point(123, 136)
        Me.Cmb_TransType.Name = "Cmb_TransType"
        Me.Cmb_TransType.Size = New System.Drawing.Size(117, 21)
        Me.Cmb_TransType.TabIndex = 5
        '
        'SlcMultiCombo_Order
        '
        Me.SlcMultiCombo_Order.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Order.Location = New System.Drawing.Point(123, 215)
        Me.SlcMultiCombo_Order.MyId = ""
        Me.SlcMultiCombo_Order.MyText = ""
        Me.SlcMultiCombo_Order.Name = "SlcMultiCombo_Order"
        Me.SlcMultiCombo_Order.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Order.TabIndex = 8
        '
        'Lbl_Order
        '
        Me.Lbl_Order.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Order.AutoSize = True
        Me.Lbl_Order.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Order.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Order.Location = New System.Drawing.Point(3, 218)
        Me.Lbl_Order.Name = "Lbl_Order"
        Me.Lbl_Order.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Order.TabIndex = 216
        Me.Lbl_Order.Text = "Order"
        '
        'Lbl_ToLocation
        '
        Me.Lbl_ToLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ToLocation.AutoSize = True
        Me.Lbl_ToLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ToLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ToLocation.Location = New System.Drawing.Point(3, 192)
        Me.Lbl_ToLocation.Name = "Lbl_ToLocation"
        Me.Lbl_ToLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_ToLocation.TabIndex = 217
        Me.Lbl_ToLocation.Text = "Location"
        '
        'Lbl_FromLocation
        '
        Me.Lbl_FromLocation.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FromLocation.AutoSize = True
        Me.Lbl_FromLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FromLocation.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_FromLocation.Location = New System.Drawing.Point(3, 166)
        Me.Lbl_FromLocation.Name = "Lbl_FromLocation"
        Me.Lbl_FromLocation.Size = New System.Drawing.Size(51, 13)
        Me.Lbl_FromLocation.TabIndex = 216
        Me.Lbl_FromLocation.Text = "Location"
        '
        'SlcMultiCombo_Job
        '
        Me.SlcMultiCombo_Job.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_Job.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_Job.Location = New System.Drawing.Point(123, 58)
        Me.SlcMultiCombo_Job.MyId = ""
        Me.SlcMultiCombo_Job.MyText = ""
        Me.SlcMultiCombo_Job.Name = "SlcMultiCombo_Job"
        Me.SlcMultiCombo_Job.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_Job.TabIndex = 2
        '
        'Lbl_Job
        '
        Me.Lbl_Job.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Job.AutoSize = True
        Me.Lbl_Job.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Job.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Job.Location = New System.Drawing.Point(3, 61)
        Me.Lbl_Job.Name = "Lbl_Job"
        Me.Lbl_Job.Size = New System.Drawing.Size(25, 13)
        Me.Lbl_Job.TabIndex = 215
        Me.Lbl_Job.Text = "Job"
        '
        'SlcMultiCombo_FromLocation
        '
        Me.SlcMultiCombo_FromLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FromLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FromLocation.Location = New System.Drawing.Point(123, 163)
        Me.SlcMultiCombo_FromLocation.MyId = ""
        Me.SlcMultiCombo_FromLocation.MyText = ""
        Me.SlcMultiCombo_FromLocation.Name = "SlcMultiCombo_FromLocation"
        Me.SlcMultiCombo_FromLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_FromLocation.TabIndex = 6
        '
        'SlcMultiCombo_ToLocation
        '
        Me.SlcMultiCombo_ToLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ToLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ToLocation.Location = New System.Drawing.Point(123, 189)
        Me.SlcMultiCombo_ToLocation.MyId = ""
        Me.SlcMultiCombo_ToLocation.MyText = ""
        Me.SlcMultiCombo_ToLocation.Name = "SlcMultiCombo_ToLocation"
        Me.SlcMultiCombo_ToLocation.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ToLocation.TabIndex = 7
        '
        'TLP_QtyRate
        '
        Me.TLP_QtyRate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TLP_QtyRate.AutoSize = True
        Me.TLP_QtyRate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP_QtyRate.ColumnCount = 3
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.TLP_QtyRate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_LineTotalAfterQty4, 0, 9)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_RateType, 1, 20)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RateType, 0, 20)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_QtyType, 0, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Saving, 0, 23)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Saving, 1, 23)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_RateMax, 1, 22)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RateMax, 0, 22)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_LastRate, 1, 19)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_DiscOnRate, 2, 31)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_DiscOnRate, 1, 31)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_DiscOnRate, 0, 31)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_LastRate, 0, 19)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_LastRateDate, 2, 19)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_AgainstQtyEditable, 0, 18)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_UnitTotalQtyEditable, 2, 17)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_TotalQtyEditable, 0, 17)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_UnitAgainstQtyEditable, 2, 18)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_AgainstQtyEditable, 1, 18)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RaisePercentEditable, 0, 14)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_TotalQtyEditable, 1, 17)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_RaiseValueEditable, 0, 13)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_RaisePercentEditable, 1, 14)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_RaiseQtyEditable, 1, 13)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitRaiseEditable, 2, 13)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastagePercentEditable, 0, 16)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitWastageEditable, 2, 15)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastageQtyEditable, 1, 15)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastageValueEditable, 0, 15)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastagePercent, 1, 12)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastagePercent, 0, 12)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_UnitWastage, 2, 11)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastageQty, 1, 11)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitAgainstQty, 2, 10)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_AgainstQty, 1, 10)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_WastageValue, 0, 11)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_AgainstQty, 0, 10)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_BalQtySerial, 1, 25)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_BalQtySerial, 0, 25)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitSaleRate, 2, 30)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_SaleRate, 1, 30)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_SaleRate, 0, 30)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Rate, 0, 21)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Rate, 1, 21)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_CostRate, 0, 27)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_MinRate, 0, 24)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_BalQty, 0, 26)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_MinRateC, 1, 24)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_BalQtyC, 1, 26)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_CostRateC, 1, 27)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_QtyType, 1, 0)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Carry, 0, 28)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Carry, 1, 28)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitCarry, 2, 28)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Zakat, 1, 29)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitZakat, 2, 29)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Zakat, 0, 29)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_WastagePercentEditable, 1, 16)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitRate, 2, 21)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_QtyForConversion, 0, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_QtyForConversion, 1, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_UnitForConversion, 2, 5)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty2, 1, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_qty2, 0, 2)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty4, 1, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Qty4, 0, 1)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_Qty, 0, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_qty3, 0, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty, 1, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_Qty3, 1, 7)
        Me.TLP_QtyRate.Controls.Add(Me.Cmb_Units, 2, 3)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_LineTotalAfterQty4, 1, 9)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_QtyForConvXqty4, 1, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_QtyForConvXqty4, 0, 8)
        Me.TLP_QtyRate.Controls.Add(Me.Lbl_QtyxQty4, 0, 4)
        Me.TLP_QtyRate.Controls.Add(Me.Txt_QtyxQty4, 1, 4)
        Me.TLP_QtyRate.Location = New System.Drawing.Point(820, 0)
        Me.TLP_QtyRate.Margin = New System.Windows.Forms.Padding(0)
        Me.TLP_QtyRate.Name = "TLP_QtyRate"
        Me.TLP_QtyRate.RowCount = 32
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TLP_QtyRate.RowStyles.Add(New System.Windows.Forms.RowStyle())
    End Sub
End Class
