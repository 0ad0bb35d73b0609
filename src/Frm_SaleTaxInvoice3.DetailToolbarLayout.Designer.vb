Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice3))
        '
        'Tb_TxtItemsBalQtyCPL
        '
        Me.Tb_TxtItemsBalQtyCPL.BackColor = System.Drawing.Color.Transparent
        Me.Tb_TxtItemsBalQtyCPL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsBalQtyCPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsBalQtyCPL.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_TxtItemsBalQtyCPL.Location = New System.Drawing.Point(2028, 30)
        Me.Tb_TxtItemsBalQtyCPL.Name = "Tb_TxtItemsBalQtyCPL"
        Me.Tb_TxtItemsBalQtyCPL.Size = New System.Drawing.Size(114, 26)
        Me.Tb_TxtItemsBalQtyCPL.TabIndex = 200
        Me.Tb_TxtItemsBalQtyCPL.Text = "0"
        Me.Tb_TxtItemsBalQtyCPL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LBLItemsBalQtyCPL
        '
        Me.Tb_LBLItemsBalQtyCPL.BackColor = System.Drawing.Color.SteelBlue
        Me.Tb_LBLItemsBalQtyCPL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LBLItemsBalQtyCPL.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LBLItemsBalQtyCPL.ForeColor = System.Drawing.Color.White
        Me.Tb_LBLItemsBalQtyCPL.Location = New System.Drawing.Point(2028, 0)
        Me.Tb_LBLItemsBalQtyCPL.Name = "Tb_LBLItemsBalQtyCPL"
        Me.Tb_LBLItemsBalQtyCPL.Size = New System.Drawing.Size(114, 30)
        Me.Tb_LBLItemsBalQtyCPL.TabIndex = 199
        Me.Tb_LBLItemsBalQtyCPL.Text = "Bal Qty"
        Me.Tb_LBLItemsBalQtyCPL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_TxtItemsDisc2Value
        '
        Me.Tb_TxtItemsDisc2Value.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsDisc2Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsDisc2Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsDisc2Value.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsDisc2Value.Location = New System.Drawing.Point(1618, 33)
        Me.Tb_TxtItemsDisc2Value.Name = "Tb_TxtItemsDisc2Value"
        Me.Tb_TxtItemsDisc2Value.Size = New System.Drawing.Size(59, 20)
        Me.Tb_TxtItemsDisc2Value.TabIndex = 13080
        Me.Tb_TxtItemsDisc2Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.DarkMagenta
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Location = New System.Drawing.Point(1043, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(29, 30)
        Me.Label78.TabIndex = 197
        Me.Label78.Text = "+ QR"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ScanCodesAdd
        '
        Me.Cmd_ScanCodesAdd.AutoSize = True
        Me.Cmd_ScanCodesAdd.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ScanCodesAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cmd_ScanCodesAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ScanCodesAdd.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_ScanCodesAdd.ForeColor = System.Drawing.Color.White
        Me.Cmd_ScanCodesAdd.Location = New System.Drawing.Point(1041, 31)
        Me.Cmd_ScanCodesAdd.Margin = New System.Windows.Forms.Padding(1)
        Me.Cmd_ScanCodesAdd.Name = "Cmd_ScanCodesAdd"
        Me.Cmd_ScanCodesAdd.Size = New System.Drawing.Size(33, 24)
        Me.Cmd_ScanCodesAdd.TabIndex = 39
        Me.Cmd_ScanCodesAdd.Text = ". . ."
        Me.Cmd_ScanCodesAdd.UseVisualStyleBackColor = False
        '
        'Tb_TxtItemsDisc2Percent
        '
        Me.Tb_TxtItemsDisc2Percent.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsDisc2Percent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsDisc2Percent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsDisc2Percent.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsDisc2Percent.Location = New System.Drawing.Point(1568, 33)
        Me.Tb_TxtItemsDisc2Percent.Name = "Tb_TxtItemsDisc2Percent"
        Me.Tb_TxtItemsDisc2Percent.Size = New System.Drawing.Size(44, 20)
        Me.Tb_TxtItemsDisc2Percent.TabIndex = 13079
        Me.Tb_TxtItemsDisc2Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tb_LblItemsDisc2Value
        '
        Me.Tb_LblItemsDisc2Value.BackColor = System.Drawing.Color.PaleVioletRed
        Me.Tb_LblItemsDisc2Value.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LblItemsDisc2Value.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LblItemsDisc2Value.ForeColor = System.Drawing.Color.White
        Me.Tb_LblItemsDisc2Value.Location = New System.Drawing.Point(1618, 0)
        Me.Tb_LblItemsDisc2Value.Name = "Tb_LblItemsDisc2Value"
        Me.Tb_LblItemsDisc2Value.Size = New System.Drawing.Size(59, 30)
        Me.Tb_LblItemsDisc2Value.TabIndex = 13079
        Me.Tb_LblItemsDisc2Value.Text = "Disc Value"
        Me.Tb_LblItemsDisc2Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Green
        Me.Label39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(1258, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(59, 30)
        Me.Label39.TabIndex = 195
        Me.Label39.Text = "Unit"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_TxtItemsTaxValue
        '
        Me.Tb_TxtItemsTaxValue.BackColor = System.Drawing.Color.White
        Me.Tb_TxtItemsTaxValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsTaxValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsTaxValue.ForeColor = System.Drawing.Color.Black
        Me.Tb_TxtItemsTaxValue.Location = New System.Drawing.Point(1733, 33)
        Me.Tb_TxtItemsTaxValue.Name = "Tb_TxtItemsTaxValue"
        Me.Tb_TxtItemsTaxValue.Size = New System.Drawing.Size(59, 20)
        Me.Tb_TxtItemsTaxValue.TabIndex = 13
        Me.Tb_TxtItemsTaxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(1388, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(59, 30)
        Me.Label40.TabIndex = 196
        Me.Label40.Text = "Unit"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.DarkRed
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(1683, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 30)
        Me.Label2.TabIndex = 198
        Me.Label2.Text = "Tax %"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_LBLItemsDiscPercent
        '
        Me.Tb_LBLItemsDiscPercent.BackColor = System.Drawing.Color.Tomato
        Me.Tb_LBLItemsDiscPercent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LBLItemsDiscPercent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LBLItemsDiscPercent.ForeColor = System.Drawing.Color.White
        Me.Tb_LBLItemsDiscPercent.Location = New System.Drawing.Point(1453, 0)
        Me.Tb_LBLItemsDiscPercent.Name = "Tb_LBLItemsDiscPercent"
        Me.Tb_LBLItemsDiscPercent.Size = New System.Drawing.Size(44, 30)
        Me.Tb_LBLItemsDiscPercent.TabIndex = 198
        Me.Tb_LBLItemsDiscPercent.Text = "Disc %"
        Me.Tb_LBLItemsDiscPercent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Green
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(1208, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 30)
        Me.Label7.TabIndex = 194
        Me.Label7.Text = "Qty"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(68, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 30)
        Me.Label9.TabIndex = 194
        Me.Label9.Text = "#"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlcMultiCombo_FromLocation
        '
        Me.SlcMultiCombo_FromLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_FromLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_FromLocation.Location = New System.Drawing.Point(113, 33)
        Me.SlcMultiCombo_FromLocation.MyId = ""
        Me.SlcMultiCombo_FromLocation.MyText = ""
        Me.SlcMultiCombo_FromLocation.Name = "SlcMultiCombo_FromLocation"
        Me.SlcMultiCombo_FromLocation.Size = New System.Drawing.Size(274, 20)
        Me.SlcMultiCombo_FromLocation.TabIndex = 1
        '
        'Tb_LBLItemsBarcode
        '
        Me.Tb_LBLItemsBarcode.BackColor = System.Drawing.Color.Red
        Me.Tb_LBLItemsBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_LBLItemsBarcode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_LBLItemsBarcode.ForeColor = System.Drawing.Color.White
        Me.Tb_LBLItemsBarcode.Location = New System.Drawing.Point(673, 0)
        Me.Tb_LBLItemsBarcode.Name = "Tb_LBLItemsBarcode"
        Me.Tb_LBLItemsBarcode.Size = New System.Drawing.Size(84, 30)
        Me.Tb_LBLItemsBarcode.TabIndex = 190
        Me.Tb_LBLItemsBarcode.Text = "Barcode"
        Me.Tb_LBLItemsBarcode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SlcMultiCombo_ToLocation
        '
        Me.SlcMultiCombo_ToLocation.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ToLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ToLocation.Location = New System.Drawing.Point(393, 33)
        Me.SlcMultiCombo_ToLocation.MyId = ""
        Me.SlcMultiCombo_ToLocation.MyText = ""
        Me.SlcMultiCombo_ToLocation.Name = "SlcMultiCombo_ToLocation"
        Me.SlcMultiCombo_ToLocation.Size = New System.Drawing.Size(274, 20)
        Me.SlcMultiCombo_ToLocation.TabIndex = 1
        '
        'Tlp_Filter
        '
        Me.Tlp_Filter.AutoSize = True
        Me.Tlp_Filter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Filter.BackColor = System.Drawing.Color.Transparent
        Me.Tlp_Filter.ColumnCount = 3
        Me.Tlp_Filter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_Filter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Filter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_Filter.Controls.Add(Me.SlcMultiCombo_ItemFilterbyBarcode, 1, 1)
        Me.Tlp_Filter.Controls.Add(Me.Label41, 1, 0)
        Me.Tlp_Filter.Controls.Add(Me.Tb_TxtItemsBarcodeFilter, 0, 1)
        Me.Tlp_Filter.Controls.Add(Me.Label54, 0, 0)
        Me.Tlp_Filter.Controls.Add(Me.Cmd_ClearFilter, 2, 1)
        Me.Tlp_Filter.Location = New System.Drawing.Point(21, 30)
        Me.Tlp_Filter.Name = "Tlp_Filter"
        Me.Tlp_Filter.RowCount = 2
        Me.Tlp_Filter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Filter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Filter.Size = New System.Drawing.Size(465, 56)
        Me.Tlp_Filter.TabIndex = 3
        Me.Tlp_Filter.Visible = False
        '
        'SlcMultiCombo_ItemFilterbyBarcode
        '
        Me.SlcMultiCombo_ItemFilterbyBarcode.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemFilterbyBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemFilterbyBarcode.Location = New System.Drawing.Point(93, 33)
        Me.SlcMultiCombo_ItemFilterbyBarcode.MyId = ""
        Me.SlcMultiCombo_ItemFilterbyBarcode.MyText = ""
        Me.SlcMultiCombo_ItemFilterbyBarcode.Name = "SlcMultiCombo_ItemFilterbyBarcode"
        Me.SlcMultiCombo_ItemFilterbyBarcode.Size = New System.Drawing.Size(279, 20)
        Me.SlcMultiCombo_ItemFilterbyBarcode.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Location = New System.Drawing.Point(93, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(279, 30)
        Me.Label41.TabIndex = 190
        Me.Label41.Text = "Filter by Name"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_TxtItemsBarcodeFilter
        '
        Me.Tb_TxtItemsBarcodeFilter.BackColor = System.Drawing.Color.Red
        Me.Tb_TxtItemsBarcodeFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tb_TxtItemsBarcodeFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.Tb_TxtItemsBarcodeFilter.ForeColor = System.Drawing.Color.White
        Me.Tb_TxtItemsBarcodeFilter.Location = New System.Drawing.Point(3, 33)
        Me.Tb_TxtItemsBarcodeFilter.MaxLength = 249
        Me.Tb_TxtItemsBarcodeFilter.Name = "Tb_TxtItemsBarcodeFilter"
        Me.Tb_TxtItemsBarcodeFilter.Size = New System.Drawing.Size(84, 20)
        Me.Tb_TxtItemsBarcodeFilter.TabIndex = 0
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label54.Location = New System.Drawing.Point(3, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(84, 30)
        Me.Label54.TabIndex = 190
        Me.Label54.Text = "Filter by Barcode"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_ClearFilter
        '
        Me.Cmd_ClearFilter.BackColor = System.Drawing.Color.Chartreuse
        Me.Cmd_ClearFilter.FlatAppearance.BorderSize = 0
        Me.Cmd_ClearFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ClearFilter.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Cmd_ClearFilter.Location = New System.Drawing.Point(378, 33)
        Me.Cmd_ClearFilter.Name = "Cmd_ClearFilter"
        Me.Cmd_ClearFilter.Size = New System.Drawing.Size(75, 20)
        Me.Cmd_ClearFilter.TabIndex = 191
        Me.Cmd_ClearFilter.Text = "Clear Filter"
        Me.Cmd_ClearFilter.UseVisualStyleBackColor = False
        '
        'Tb_AddDeleteEditD
        '
        Me.Tb_AddDeleteEditD.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_AddDeleteEditD.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_AddDeleteEditD.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_InsertFrom, Me.Tb_AddMultipleD, Me.Tb_AddD, Me.Tb_DeleteD, Me.Tb_EditD, Me.Tb_ItemHistory, Me.Tb_AddD_SizeColor, Me.Tb_DeleteD_SizeColor, Me.Tb_EditD_SizeColor})
        Me.Tb_AddDeleteEditD.Location = New System.Drawing.Point(10, 4)
        Me.Tb_AddDeleteEditD.Name = "Tb_AddDeleteEditD"
        Me.Tb_AddDeleteEditD.Size = New System.Drawing.Size(455, 25)
        Me.Tb_AddDeleteEditD.TabIndex = 0
        Me.Tb_AddDeleteEditD.Text = "ToolStrip1"
        '
        'Tb_InsertFrom
        '
        Me.Tb_InsertFrom.BackColor = System.Drawing.Color.Orange
        Me.Tb_InsertFrom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_InsertFrom.ForeColor = System.Drawing.Color.Black
        Me.Tb_InsertFrom.Image = CType(resources.GetObject("Tb_InsertFrom.Image"), System.Drawing.Image)
        Me.Tb_InsertFrom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_InsertFrom.Name = "Tb_InsertFrom"
        Me.Tb_InsertFrom.Size = New System.Drawing.Size(71, 22)
        Me.Tb_InsertFrom.Text = "&Insert From"
        '
        'Tb_AddMultipleD
        '
        Me.Tb_AddMultipleD.BackColor = System.Drawing.Color.LimeGreen
        Me.Tb_AddMultipleD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddMultipleD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddMultipleD.Image = CType(resources.GetObject("Tb_AddMultipleD.Image"), System.Drawing.Image)
        Me.Tb_AddMultipleD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddMultipleD.Name = "Tb_AddMultipleD"
        Me.Tb_AddMultipleD.Size = New System.Drawing.Size(80, 22)
        Me.Tb_AddMultipleD.Text = "Add M&ultiple"
        '
        'Tb_AddD
        '
        Me.Tb_AddD.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_AddD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddD.ForeColor = System.Drawing.Color.White
        Me.Tb_AddD.Image = CType(resources.GetObject("Tb_AddD.Image"), System.Drawing.Image)
        Me.Tb_AddD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddD.Name = "Tb_AddD"
        Me.Tb_AddD.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddD.Text = "&Add"
        '
        'Tb_DeleteD
        '
        Me.Tb_DeleteD.BackColor = System.Drawing.Color.OldLace
        Me.Tb_DeleteD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteD.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_DeleteD.Image = CType(resources.GetObject("Tb_DeleteD.Image"), System.Drawing.Image)
        Me.Tb_DeleteD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteD.Name = "Tb_DeleteD"
        Me.Tb_DeleteD.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteD.Text = "&Delete"
        '
        'Tb_EditD
        '
        Me.Tb_EditD.BackColor = System.Drawing.Color.MediumVioletRed
        Me.Tb_EditD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditD.ForeColor = System.Drawing.Color.White
        Me.Tb_EditD.Image = CType(resources.GetObject("Tb_EditD.Image"), System.Drawing.Image)
        Me.Tb_EditD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditD.Name = "Tb_EditD"
        Me.Tb_EditD.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditD.Text = "&Edit"
        '
        'Tb_ItemHistory
        '
        Me.Tb_ItemHistory.BackColor = System.Drawing.Color.Khaki
        Me.Tb_ItemHistory.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ItemHistory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ItemHistory1, Me.Tb_ItemAndThisVTypeHistory1, Me.Tb_ItemAndThisVTypeThisCustHistory1, Me.Tb_ItemAndOtherVTypeThisCustHistory})
        Me.Tb_ItemHistory.ForeColor = System.Drawing.Color.Black
        Me.Tb_ItemHistory.Image = CType(resources.GetObject("Tb_ItemHistory.Image"), System.Drawing.Image)
        Me.Tb_ItemHistory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ItemHistory.Name = "Tb_ItemHistory"
        Me.Tb_ItemHistory.Size = New System.Drawing.Size(85, 22)
        Me.Tb_ItemHistory.Text = "Item History"
        Me.Tb_ItemHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tb_ItemHistory1
        '
        Me.Tb_ItemHistory1.BackColor = System.Drawing.Color.OrangeRed
        Me.Tb_ItemHistory1.Name = "Tb_ItemHistory1"
        Me.Tb_ItemHistory1.Size = New System.Drawing.Size(293, 22)
        Me.Tb_ItemHistory1.Text = "Show Item History"
        '
        'Tb_ItemAndThisVTypeHistory1
        '
        Me.Tb_ItemAndThisVTypeHistory1.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ItemAndThisVTypeHistory1.Name = "Tb_ItemAndThisVTypeHistory1"
        Me.Tb_ItemAndThisVTypeHistory1.Size = New System.Drawing.Size(293, 22)
        Me.Tb_ItemAndThisVTypeHistory1.Text = "Show Item/This Doc &History"
        '
        'Tb_ItemAndThisVTypeThisCustHistory1
        '
        Me.Tb_ItemAndThisVTypeThisCustHistory1.BackColor = System.Drawing.Color.Yellow
        Me.Tb_ItemAndThisVTypeThisCustHistory1.Name = "Tb_ItemAndThisVTypeThisCustHistory1"
        Me.Tb_ItemAndThisVTypeThisCustHistory1.Size = New System.Drawing.Size(293, 22)
        Me.Tb_ItemAndThisVTypeThisCustHistory1.Text = "Show Item/This Doc &History / This Party"
        '
        'Tb_ItemAndOtherVTypeThisCustHistory
        '
        Me.Tb_ItemAndOtherVTypeThisCustHistory.BackColor = System.Drawing.Color.Goldenrod
        Me.Tb_ItemAndOtherVTypeThisCustHistory.Name = "Tb_ItemAndOtherVTypeThisCustHistory"
        Me.Tb_ItemAndOtherVTypeThisCustHistory.Size = New System.Drawing.Size(293, 22)
        Me.Tb_ItemAndOtherVTypeThisCustHistory.Text = "Show Item/Other Doc History / This Party"
        '
        'Tb_AddD_SizeColor
        '
        Me.Tb_AddD_SizeColor.BackColor = System.Drawing.Color.DimGray
        Me.Tb_AddD_SizeColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_AddD_SizeColor.ForeColor = System.Drawing.Color.White
        Me.Tb_AddD_SizeColor.Image = CType(resources.GetObject("Tb_AddD_SizeColor.Image"), System.Drawing.Image)
        Me.Tb_AddD_SizeColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_AddD_SizeColor.Name = "Tb_AddD_SizeColor"
        Me.Tb_AddD_SizeColor.Size = New System.Drawing.Size(33, 22)
        Me.Tb_AddD_SizeColor.Text = "&Add"
        '
        'Tb_DeleteD_SizeColor
        '
        Me.Tb_DeleteD_SizeColor.BackColor = System.Drawing.Color.DimGray
        Me.Tb_DeleteD_SizeColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_DeleteD_SizeColor.ForeColor = System.Drawing.Color.White
        Me.Tb_DeleteD_SizeColor.Image = CType(resources.GetObject("Tb_DeleteD_SizeColor.Image"), System.Drawing.Image)
        Me.Tb_DeleteD_SizeColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_DeleteD_SizeColor.Name = "Tb_DeleteD_SizeColor"
        Me.Tb_DeleteD_SizeColor.Size = New System.Drawing.Size(44, 22)
        Me.Tb_DeleteD_SizeColor.Text = "&Delete"
        '
        'Tb_EditD_SizeColor
        '
        Me.Tb_EditD_SizeColor.BackColor = System.Drawing.Color.DimGray
        Me.Tb_EditD_SizeColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_EditD_SizeColor.ForeColor = System.Drawing.Color.White
        Me.Tb_EditD_SizeColor.Image = CType(resources.GetObject("Tb_EditD_SizeColor.Image"), System.Drawing.Image)
        Me.Tb_EditD_SizeColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_EditD_SizeColor.Name = "Tb_EditD_SizeColor"
        Me.Tb_EditD_SizeColor.Size = New System.Drawing.Size(31, 22)
        Me.Tb_EditD_SizeColor.Text = "&Edit"
        '
        'Cmd_ResizeDetailPanel
        '
        Me.Cmd_ResizeDetailPanel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cmd_ResizeDetailPanel.BackColor = System.Drawing.Color.Gray
        Me.Cmd_ResizeDetailPanel.FlatAppearance.BorderSize = 0
        Me.Cmd_ResizeDetailPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ResizeDetailPanel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Cmd_ResizeDetailPanel.ForeColor = System.Drawing.Color.DimGray
        Me.Cmd_ResizeDetailPanel.Location = New System.Drawing.Point(160, 17)
        Me.Cmd_ResizeDetailPanel.Name = "Cmd_ResizeDetailPanel"
        Me.Cmd_ResizeDetailPanel.Size = New System.Drawing.Size(15, 15)
        Me.Cmd_ResizeDetailPanel.TabIndex = 13064
        Me.Cmd_ResizeDetailPanel.UseVisualStyleBackColor = False
        '
        'Txt_GrandTotal
        '
        Me.Txt_GrandTotal.AutoSize = True
        Me.Txt_GrandTotal.BackColor = System.Drawing.Color.DarkOrange
        Me.Txt_GrandTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_GrandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GrandTotal.ForeColor = System.Drawing.Color.White
        Me.Txt_GrandTotal.Location = New System.Drawing.Point(163, 0)
        Me.Txt_GrandTotal.Name = "Txt_GrandTotal"
        Me.Txt_GrandTotal.Size = New System.Drawing.Size(194, 20)
        Me.Txt_GrandTotal.TabIndex = 186
        Me.Txt_GrandTotal.Text = "T O T A L"
        Me.Txt_GrandTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TotalTax
        '
        Me.Txt_TotalTax.AutoSize = True
        Me.Txt_TotalTax.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalTax.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalTax.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalTax.Name = "Txt_TotalTax"
        Me.Txt_TotalTax.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalTax.TabIndex = 185
        Me.Txt_TotalTax.Text = "Total Tax"
        Me.Txt_TotalTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TotalTradeOffer
        '
        Me.Txt_TotalTradeOffer.AutoSize = True
        Me.Txt_TotalTradeOffer.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_TotalTradeOffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalTradeOffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalTradeOffer.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalTradeOffer.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalTradeOffer.Name = "Txt_TotalTradeOffer"
        Me.Txt_TotalTradeOffer.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalTradeOffer.TabIndex = 182
        Me.Txt_TotalTradeOffer.Text = "Total T/Off"
        Me.Txt_TotalTradeOffer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_TotalDisc
        '
        Me.Txt_TotalDisc.AutoSize = True
        Me.Txt_TotalDisc.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_TotalDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalDisc.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalDisc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalDisc.Name = "Txt_TotalDisc"
        Me.Txt_TotalDisc.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalDisc.TabIndex = 183
        Me.Txt_TotalDisc.Text = "Total Disc."
        Me.Txt_TotalDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_SubTotalBeforeTax
        '
        Me.Txt_SubTotalBeforeTax.AutoSize = True
        Me.Txt_SubTotalBeforeTax.BackColor = System.Drawing.Color.DarkOrange
        Me.Txt_SubTotalBeforeTax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_SubTotalBeforeTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubTotalBeforeTax.ForeColor = System.Drawing.Color.White
        Me.Txt_SubTotalBeforeTax.Location = New System.Drawing.Point(163, 0)
        Me.Txt_SubTotalBeforeTax.Name = "Txt_SubTotalBeforeTax"
        Me.Txt_SubTotalBeforeTax.Size = New System.Drawing.Size(194, 25)
        Me.Txt_SubTotalBeforeTax.TabIndex = 184
        Me.Txt_SubTotalBeforeTax.Text = "Sub. Total"
        Me.Txt_SubTotalBeforeTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tb_Navigation
        '
        Me.Tb_Navigation.AllowMerge = False
        Me.Tb_Navigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tb_Navigation.AutoSize = False
        Me.Tb_Navigation.CanOverflow = False
        Me.Tb_Navigation.Dock = System.Windows.Forms.DockStyle.None
        Me.Tb_Navigation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_Navigation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Txt_StandingCount, Me.ToolStripLabel2, Me.Txt_StandingAt, Me.ToolStripLabel6, Me.Txt_TotalQtyC, Me.ToolStripLabel4, Me.Move_First, Me.Move_Previous, Me.Tb_Refresh, Me.Move_Next, Me.Move_Last})
        Me.Tb_Navigation.Location = New System.Drawing.Point(0, 747)
        Me.Tb_Navigation.Name = "Tb_Navigation"
        Me.Tb_Navigation.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_Navigation.ShowItemToolTips = False
        Me.Tb_Navigation.Size = New System.Drawing.Size(1293, 33)
        Me.Tb_Navigation.Stretch = True
        Me.Tb_Navigation.TabIndex = 3
        Me.Tb_Navigation.Text = "ToolStrip2"
        '
        'Txt_StandingCount
        '
        Me.Txt_StandingCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingCount.AutoSize = False
        Me.Txt_StandingCount.Name = "Txt_StandingCount"
        Me.Txt_StandingCount.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Txt_StandingCount.Size = New System.Drawing.Size(30, 30)
        Me.Txt_StandingCount.Text = "0"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripLabel2.Size = New System.Drawing.Size(12, 30)
        Me.ToolStripLabel2.Text = "/"
        '
        'Txt_StandingAt
        '
        Me.Txt_StandingAt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_StandingAt.AutoSize = False
        Me.Txt_StandingAt.Name = "Txt_StandingAt"
        Me.Txt_StandingAt.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Txt_StandingAt.Size = New System.Drawing.Size(30, 30)
        Me.Txt_StandingAt.Text = "0"
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripLabel6.Size = New System.Drawing.Size(73, 30)
        Me.ToolStripLabel6.Text = "Standing at: "
        '
        'Txt_TotalQtyC
        '
        Me.Txt_TotalQtyC.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Txt_TotalQtyC.AutoSize = False
        Me.Txt_TotalQtyC.Name = "Txt_TotalQtyC"
        Me.Txt_TotalQtyC.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Txt_TotalQtyC.Size = New System.Drawing.Size(100, 30)
        Me.Txt_TotalQtyC.Text = "0"
        Me.Txt_TotalQtyC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripLabel4.Size = New System.Drawing.Size(61, 30)
        Me.ToolStripLabel4.Text = "Total Qty.:"
        '
        'Move_First
        '
        Me.Move_First.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_First.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_First.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Move_First.ForeColor = System.Drawing.Color.White
        Me.Move_First.Image = CType(resources.GetObject("Move_First.Image"), System.Drawing.Image)
        Me.Move_First.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_First.Name = "Move_First"
        Me.Move_First.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Move_First.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_First.Size = New System.Drawing.Size(87, 30)
        Me.Move_First.Text = "Move Firs&t"
        '
        'Move_Previous
        '
        Me.Move_Previous.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Previous.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Previous.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Move_Previous.ForeColor = System.Drawing.Color.White
        Me.Move_Previous.Image = CType(resources.GetObject("Move_Previous.Image"), System.Drawing.Image)
        Me.Move_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Previous.Name = "Move_Previous"
        Me.Move_Previous.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Move_Previous.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Previous.Size = New System.Drawing.Size(115, 30)
        Me.Move_Previous.Text = "Move Pre&vious"
        '
        'Tb_Refresh
        '
        Me.Tb_Refresh.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Tb_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_Refresh.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Tb_Refresh.ForeColor = System.Drawing.Color.White
        Me.Tb_Refresh.Image = CType(resources.GetObject("Tb_Refresh.Image"), System.Drawing.Image)
        Me.Tb_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_Refresh.Name = "Tb_Refresh"
        Me.Tb_Refresh.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Tb_Refresh.Padding = New System.Windows.Forms.Padding(3)
        Me.Tb_Refresh.Size = New System.Drawing.Size(68, 30)
        Me.Tb_Refresh.Text = "Refres&h"
        '
        'Move_Next
        '
        Me.Move_Next.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Next.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Move_Next.ForeColor = System.Drawing.Color.White
        Me.Move_Next.Image = CType(resources.GetObject("Move_Next.Image"), System.Drawing.Image)
        Me.Move_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Next.Name = "Move_Next"
        Me.Move_Next.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Move_Next.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Next.Size = New System.Drawing.Size(91, 30)
        Me.Move_Next.Text = "Move &Next"
        '
        'Move_Last
        '
        Me.Move_Last.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Move_Last.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Move_Last.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Move_Last.ForeColor = System.Drawing.Color.White
        Me.Move_Last.Image = CType(resources.GetObject("Move_Last.Image"), System.Drawing.Image)
        Me.Move_Last.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Move_Last.Name = "Move_Last"
        Me.Move_Last.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.Move_Last.Padding = New System.Windows.Forms.Padding(3)
        Me.Move_Last.Size = New System.Drawing.Size(86, 30)
        Me.Move_Last.Text = "Move &Last"
        '
        'Txt_SubTotalBeforeDisc
        '
        Me.Txt_SubTotalBeforeDisc.AutoSize = True
        Me.Txt_SubTotalBeforeDisc.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_SubTotalBeforeDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_SubTotalBeforeDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SubTotalBeforeDisc.ForeColor = System.Drawing.Color.White
        Me.Txt_SubTotalBeforeDisc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_SubTotalBeforeDisc.Name = "Txt_SubTotalBeforeDisc"
        Me.Txt_SubTotalBeforeDisc.Size = New System.Drawing.Size(194, 25)
        Me.Txt_SubTotalBeforeDisc.TabIndex = 190
        Me.Txt_SubTotalBeforeDisc.Text = "Sub. Total (as per Rate)"
        Me.Txt_SubTotalBeforeDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_SubTotalBeforeDisc
        '
        Me.Lbl_SubTotalBeforeDisc.AutoSize = True
        Me.Lbl_SubTotalBeforeDisc.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_SubTotalBeforeDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_SubTotalBeforeDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SubTotalBeforeDisc.ForeColor = System.Drawing.Color.White
        Me.Lbl_SubTotalBeforeDisc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SubTotalBeforeDisc.Name = "Lbl_SubTotalBeforeDisc"
        Me.Lbl_SubTotalBeforeDisc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_SubTotalBeforeDisc.TabIndex = 189
        Me.Lbl_SubTotalBeforeDisc.Text = "Sub. Total (Rate)"
        '
        'Txt_TotalWeight
        '
        Me.Txt_TotalWeight.AutoSize = True
        Me.Txt_TotalWeight.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalWeight.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalWeight.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalWeight.Name = "Txt_TotalWeight"
        Me.Txt_TotalWeight.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalWeight.TabIndex = 192
        Me.Txt_TotalWeight.Text = "Weight"
        Me.Txt_TotalWeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_TotalWeight
        '
        Me.Lbl_TotalWeight.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalWeight.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalWeight.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalWeight.Name = "Lbl_TotalWeight"
        Me.Lbl_TotalWeight.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalWeight.TabIndex = 191
        Me.Lbl_TotalWeight.Text = "Total Weight"
        '
        'Txt_FreightTotal
        '
        Me.Txt_FreightTotal.AutoSize = True
        Me.Txt_FreightTotal.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_FreightTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_FreightTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FreightTotal.ForeColor = System.Drawing.Color.White
        Me.Txt_FreightTotal.Location = New System.Drawing.Point(163, 0)
        Me.Txt_FreightTotal.Name = "Txt_FreightTotal"
        Me.Txt_FreightTotal.Size = New System.Drawing.Size(194, 25)
        Me.Txt_FreightTotal.TabIndex = 194
        Me.Txt_FreightTotal.Text = "FreightTotal"
        Me.Txt_FreightTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_FreightTotal
        '
        Me.Lbl_FreightTotal.AutoSize = True
        Me.Lbl_FreightTotal.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_FreightTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_FreightTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FreightTotal.ForeColor = System.Drawing.Color.White
        Me.Lbl_FreightTotal.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_FreightTotal.Name = "Lbl_FreightTotal"
        Me.Lbl_FreightTotal.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_FreightTotal.TabIndex = 193
        Me.Lbl_FreightTotal.Text = "Freight"
        '
        'Txt_TotalAfterFreight
        '
        Me.Txt_TotalAfterFreight.AutoSize = True
        Me.Txt_TotalAfterFreight.BackColor = System.Drawing.Color.DarkOrange
        Me.Txt_TotalAfterFreight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterFreight.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterFreight.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAfterFreight.Name = "Txt_TotalAfterFreight"
        Me.Txt_TotalAfterFreight.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalAfterFreight.TabIndex = 196
        Me.Txt_TotalAfterFreight.Text = "TotalAfterFreight"
        Me.Txt_TotalAfterFreight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_TotalAfterFreight
        '
        Me.Lbl_TotalAfterFreight.AutoSize = True
        Me.Lbl_TotalAfterFreight.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAfterFreight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterFreight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterFreight.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterFreight.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterFreight.Name = "Lbl_TotalAfterFreight"
        Me.Lbl_TotalAfterFreight.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAfterFreight.TabIndex = 195
        Me.Lbl_TotalAfterFreight.Text = "TOTAL"
        '
        'Lbl_PartyLedger
        '
        Me.Lbl_PartyLedger.AutoSize = True
        Me.Lbl_PartyLedger.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Lbl_PartyLedger.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyLedger.Location = New System.Drawing.Point(3, 33)
        Me.Lbl_PartyLedger.Name = "Lbl_PartyLedger"
        Me.Lbl_PartyLedger.Size = New System.Drawing.Size(114, 20)
        Me.Lbl_PartyLedger.TabIndex = 198
        Me.Lbl_PartyLedger.Text = "Account Detail :"
        '
        'Grd_PartyLedger
        '
        Me.Grd_PartyLedger.AllowUserToAddRows = False
        Me.Grd_PartyLedger.AllowUserToDeleteRows = False
        Me.Grd_PartyLedger.AllowUserToResizeColumns = False
        Me.Grd_PartyLedger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_PartyLedger.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_PartyLedger.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_PartyLedger.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_PartyLedger.GridColor = System.Drawing.Color.White
        Me.Grd_PartyLedger.Location = New System.Drawing.Point(2, 58)
        Me.Grd_PartyLedger.MultiSelect = False
        Me.Grd_PartyLedger.Name = "Grd_PartyLedger"
        Me.Grd_PartyLedger.ReadOnly = True
        Me.Grd_PartyLedger.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_PartyLedger.Size = New System.Drawing.Size(538, 556)
        Me.Grd_PartyLedger.TabIndex = 197
        '
        'Lbl_PartyBalance
        '
        Me.Lbl_PartyBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_PartyBalance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Lbl_PartyBalance.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_PartyBalance.Location = New System.Drawing.Point(114, 33)
        Me.Lbl_PartyBalance.Name = "Lbl_PartyBalance"
        Me.Lbl_PartyBalance.Size = New System.Drawing.Size(297, 20)
        Me.Lbl_PartyBalance.TabIndex = 200
        Me.Lbl_PartyBalance.Text = "0.00"
        Me.Lbl_PartyBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tab_Main
        '
        Me.Tab_Main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Main.Controls.Add(Me.Tab_Entry)
        Me.Tab_Main.Controls.Add(Me.Tab_TouchEntry)
        Me.Tab_Main.Controls.Add(Me.Tab_Status)
        Me.Tab_Main.Controls.Add(Me.Tab_List)
        Me.Tab_Main.Controls.Add(Me.Tab_Setup)
        Me.Tab_Main.Controls.Add(Me.Tab_Options)
        Me.Tab_Main.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Main.ItemSize = New System.Drawing.Size(42, 30)
        Me.Tab_Main.Location = New System.Drawing.Point(0, 70)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.SelectedIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1297, 674)
        Me.Tab_Main.TabIndex = 201
        '
        'Tab_Entry
        '
        Me.Tab_Entry.BackColor = System.Drawing.Color.White
        Me.Tab_Entry.Controls.Add(Me.Flp_Totals)
        Me.Tab_Entry.Controls.Add(Me.Panel1)
        Me.Tab_Entry.Controls.Add(Me.Panel_LinkedTrans)
        Me.Tab_Entry.Controls.Add(Me.Grd_Serial)
        Me.Tab_Entry.Controls.Add(Me.Panel_PartyAging)
        Me.Tab_Entry.Controls.Add(Me.Panel_AssetTags)
        Me.Tab_Entry.Controls.Add(Me.Panel_Pics)
        Me.Tab_Entry.Controls.Add(Me.Panel_ItemComparison)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeTotals)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MoveTotals)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeSettlement)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MoveSettlement)
        Me.Tab_Entry.Controls.Add(Me.ULabelX1)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Cmd_ResizeDetailPanel)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MovePanelDetail)
        Me.Tab_Entry.Controls.Add(Me.Cmd_MoveFlpMaster)
        Me.Tab_Entry.Controls.Add(Me.Tb_Main)
        Me.Tab_Entry.Controls.Add(Me.Panel_Settlement)
        Me.Tab_Entry.Controls.Add(Me.Flp_Master)
        Me.Tab_Entry.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Entry.Name = "Tab_Entry"
        Me.Tab_Entry.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Entry.Size = New System.Drawing.Size(1289, 636)
        Me.Tab_Entry.TabIndex = 0
        Me.Tab_Entry.Text = "Entry"
        Me.Tab_Entry.UseVisualStyleBackColor = True
        '
        'Flp_Totals
        '
        Me.Flp_Totals.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalWeight)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAsPerMin)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAsPerMRP)
        Me.Flp_Totals.Controls.Add(Me.Tlp_Saving)
        Me.Flp_Totals.Controls.Add(Me.Tlp_SubTotalBeforeDisc)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalTradeOffer)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalDistDisc)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalSoleDisc)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalDisc)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalDisc2)
        Me.Flp_Totals.Controls.Add(Me.Tlp_SubTotalBeforeTax)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalTax)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalTax2)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalWht)
        Me.Flp_Totals.Controls.Add(Me.Tlp_GrandTotal)
        Me.Flp_Totals.Controls.Add(Me.Tlp_GrandTotalForex)
        Me.Flp_Totals.Controls.Add(Me.Tlp_FreightTotal)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterFreight)
        Me.Flp_Totals.Controls.Add(Me.Tlp_CashCarryDiscount)
        Me.Flp_Totals.Controls.Add(Me.Tlp_SpecialDiscount)
        Me.Flp_Totals.Controls.Add(Me.Tlp_CashCarryDiscount2)
        Me.Flp_Totals.Controls.Add(Me.Tlp_SpecialDiscount2)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterSpecialDiscount)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalCarry)
        Me.Flp_Totals.Controls.Add(Me.Tlp_ValueAddition)
        Me.Flp_Totals.Controls.Add(Me.Tlp_AmountAfterValueAddion)
        Me.Flp_Totals.Controls.Add(Me.Tlp_PreviousBal)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterPreviousBal)
        Me.Flp_Totals.Controls.Add(Me.Tlp_PaidByCash)
        Me.Flp_Totals.Controls.Add(Me.Tlp_PaidByChq)
        Me.Flp_Totals.Controls.Add(Me.Tlp_PaidByCreditCard)
        Me.Flp_Totals.Controls.Add(Me.Tlp_AmountTendered)
        Me.Flp_Totals.Controls.Add(Me.Tlp_ChangeReturn)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterPaid)
        Me.Flp_Totals.Controls.Add(Me.Tlp_FreightRebate)
        Me.Flp_Totals.Controls.Add(Me.Tlp_Commission)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterCommission)
        Me.Flp_Totals.Controls.Add(Me.Tlp_Shipment)
        Me.Flp_Totals.Controls.Add(Me.Tlp_GSTonShipment)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterGstOnShipment)
        Me.Flp_Totals.Controls.Add(Me.Tlp_IbftCharges)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterIbftCharges)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalZakat)
        Me.Flp_Totals.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Totals.Location = New System.Drawing.Point(10, 45)
        Me.Flp_Totals.Name = "Flp_Totals"
        Me.Flp_Totals.Size = New System.Drawing.Size(1468, 469)
        Me.Flp_Totals.TabIndex = 25
        '
        'Tlp_TotalWeight
        '
        Me.Tlp_TotalWeight.AutoSize = True
        Me.Tlp_TotalWeight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TotalWeight.ColumnCount = 2
        Me.Tlp_TotalWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalWeight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalWeight.Controls.Add(Me.Lbl_TotalWeight, 0, 0)
        Me.Tlp_TotalWeight.Controls.Add(Me.Txt_TotalWeight, 1, 0)
        Me.Tlp_TotalWeight.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_TotalWeight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalWeight.Name = "Tlp_TotalWeight"
        Me.Tlp_TotalWeight.RowCount = 1
        Me.Tlp_TotalWeight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalWeight.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalWeight.TabIndex = 0
        Me.Tlp_TotalWeight.Visible = False
        '
        'Tlp_TotalAsPerMin
        '
        Me.Tlp_TotalAsPerMin.AutoSize = True
        Me.Tlp_TotalAsPerMin.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TotalAsPerMin.ColumnCount = 2
        Me.Tlp_TotalAsPerMin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAsPerMin.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAsPerMin.Controls.Add(Me.Lbl_TotalAsPerMin, 0, 0)
        Me.Tlp_TotalAsPerMin.Controls.Add(Me.Txt_TotalAsPerMin, 1, 0)
        Me.Tlp_TotalAsPerMin.Location = New System.Drawing.Point(0, 25)
        Me.Tlp_TotalAsPerMin.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAsPerMin.Name = "Tlp_TotalAsPerMin"
        Me.Tlp_TotalAsPerMin.RowCount = 1
        Me.Tlp_TotalAsPerMin.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAsPerMin.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAsPerMin.TabIndex = 24
        Me.Tlp_TotalAsPerMin.Visible = False
        '
        'Lbl_TotalAsPerMin
        '
        Me.Lbl_TotalAsPerMin.AutoSize = True
        Me.Lbl_TotalAsPerMin.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAsPerMin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAsPerMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAsPerMin.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAsPerMin.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAsPerMin.Name = "Lbl_TotalAsPerMin"
        Me.Lbl_TotalAsPerMin.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAsPerMin.TabIndex = 190
        Me.Lbl_TotalAsPerMin.Text = "Sub. Total (Min Rate)"
        '
        'Txt_TotalAsPerMin
        '
        Me.Txt_TotalAsPerMin.AutoSize = True
        Me.Txt_TotalAsPerMin.BackColor = System.Drawing.Color.DarkOrange
        Me.Txt_TotalAsPerMin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAsPerMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAsPerMin.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAsPerMin.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAsPerMin.Name = "Txt_TotalAsPerMin"
        Me.Txt_TotalAsPerMin.Size = New System.Drawing.Size(194, 25)
    End Sub
End Class
