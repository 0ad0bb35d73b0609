Partial Class Frm_SaleTaxInvoice3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SaleTaxInvoice3))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SlcMultiCombo_LocationFindFrom.TabIndex = 4
        Me.Tlp_LocationFindTo.AutoSize = True
        Me.Tlp_LocationFindTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationFindTo.ColumnCount = 2
        Me.Tlp_LocationFindTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LocationFindTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LocationFindTo.Controls.Add(Me.Lbl_LocationFindTo, 0, 0)
        Me.Tlp_LocationFindTo.Controls.Add(Me.SlcMultiCombo_LocationFindTo, 1, 0)
        Me.Tlp_LocationFindTo.Location = New System.Drawing.Point(386, 150)
        Me.Tlp_LocationFindTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationFindTo.Name = "Tlp_LocationFindTo"
        Me.Tlp_LocationFindTo.RowCount = 1
        Me.Tlp_LocationFindTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LocationFindTo.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LocationFindTo.TabIndex = 12
        '
        'Lbl_LocationFindTo
        '
        Me.Lbl_LocationFindTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LocationFindTo.AutoSize = True
        Me.Lbl_LocationFindTo.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LocationFindTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LocationFindTo.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_LocationFindTo.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_LocationFindTo.Name = "Lbl_LocationFindTo"
        Me.Lbl_LocationFindTo.Size = New System.Drawing.Size(22, 17)
        Me.Lbl_LocationFindTo.TabIndex = 187
        Me.Lbl_LocationFindTo.Text = "To"
        '
        'SlcMultiCombo_LocationFindTo
        '
        Me.SlcMultiCombo_LocationFindTo.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LocationFindTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LocationFindTo.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_LocationFindTo.MyId = ""
        Me.SlcMultiCombo_LocationFindTo.MyText = ""
        Me.SlcMultiCombo_LocationFindTo.Name = "SlcMultiCombo_LocationFindTo"
        Me.SlcMultiCombo_LocationFindTo.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LocationFindTo.TabIndex = 4
        '
        'Tlp_Barcode
        '
        Me.Tlp_Barcode.AutoSize = True
        Me.Tlp_Barcode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Barcode.ColumnCount = 2
        Me.Tlp_Barcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Barcode.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Barcode.Controls.Add(Me.Txt_Barcode, 1, 0)
        Me.Tlp_Barcode.Controls.Add(Me.Lbl_ItemBarcode, 0, 0)
        Me.Tlp_Barcode.Location = New System.Drawing.Point(386, 180)
        Me.Tlp_Barcode.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Barcode.Name = "Tlp_Barcode"
        Me.Tlp_Barcode.RowCount = 1
        Me.Tlp_Barcode.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_Barcode.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_Barcode.TabIndex = 13
        '
        'Txt_Barcode
        '
        Me.Txt_Barcode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Barcode.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Barcode.Name = "Txt_Barcode"
        Me.Txt_Barcode.Size = New System.Drawing.Size(277, 22)
        Me.Txt_Barcode.TabIndex = 7
        '
        'Lbl_ItemBarcode
        '
        Me.Lbl_ItemBarcode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ItemBarcode.AutoSize = True
        Me.Lbl_ItemBarcode.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ItemBarcode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ItemBarcode.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_ItemBarcode.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_ItemBarcode.Name = "Lbl_ItemBarcode"
        Me.Lbl_ItemBarcode.Size = New System.Drawing.Size(56, 17)
        Me.Lbl_ItemBarcode.TabIndex = 235
        Me.Lbl_ItemBarcode.Text = "Barcode"
        '
        'Tlp_ItemFind
        '
        Me.Tlp_ItemFind.AutoSize = True
        Me.Tlp_ItemFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ItemFind.ColumnCount = 2
        Me.Tlp_ItemFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_ItemFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_ItemFind.Controls.Add(Me.SlcMultiCombo_ItemFind, 1, 0)
        Me.Tlp_ItemFind.Controls.Add(Me.Label16, 0, 0)
        Me.Tlp_ItemFind.Location = New System.Drawing.Point(772, 0)
        Me.Tlp_ItemFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ItemFind.Name = "Tlp_ItemFind"
        Me.Tlp_ItemFind.RowCount = 1
        Me.Tlp_ItemFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ItemFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_ItemFind.TabIndex = 14
        '
        'SlcMultiCombo_ItemFind
        '
        Me.SlcMultiCombo_ItemFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ItemFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ItemFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_ItemFind.MyId = ""
        Me.SlcMultiCombo_ItemFind.MyText = ""
        Me.SlcMultiCombo_ItemFind.Name = "SlcMultiCombo_ItemFind"
        Me.SlcMultiCombo_ItemFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ItemFind.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 17)
        Me.Label16.TabIndex = 188
        Me.Label16.Text = "Item"
        '
        'Tlp_LineRemarksFind
        '
        Me.Tlp_LineRemarksFind.AutoSize = True
        Me.Tlp_LineRemarksFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LineRemarksFind.ColumnCount = 2
        Me.Tlp_LineRemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LineRemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LineRemarksFind.Controls.Add(Me.Txt_LineRemarksFind, 1, 0)
        Me.Tlp_LineRemarksFind.Controls.Add(Me.Lbl_LineRemarksFind, 0, 0)
        Me.Tlp_LineRemarksFind.Location = New System.Drawing.Point(772, 30)
        Me.Tlp_LineRemarksFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LineRemarksFind.Name = "Tlp_LineRemarksFind"
        Me.Tlp_LineRemarksFind.RowCount = 1
        Me.Tlp_LineRemarksFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LineRemarksFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LineRemarksFind.TabIndex = 15
        '
        'Txt_LineRemarksFind
        '
        Me.Txt_LineRemarksFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_LineRemarksFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_LineRemarksFind.Name = "Txt_LineRemarksFind"
        Me.Txt_LineRemarksFind.Size = New System.Drawing.Size(277, 25)
        Me.Txt_LineRemarksFind.TabIndex = 9
        '
        'Lbl_LineRemarksFind
        '
        Me.Lbl_LineRemarksFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LineRemarksFind.AutoSize = True
        Me.Lbl_LineRemarksFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LineRemarksFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_LineRemarksFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_LineRemarksFind.Name = "Lbl_LineRemarksFind"
        Me.Lbl_LineRemarksFind.Size = New System.Drawing.Size(85, 17)
        Me.Lbl_LineRemarksFind.TabIndex = 192
        Me.Lbl_LineRemarksFind.Text = "Line Remarks"
        '
        'Tlp_RateFind
        '
        Me.Tlp_RateFind.AutoSize = True
        Me.Tlp_RateFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RateFind.ColumnCount = 3
        Me.Tlp_RateFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RateFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_RateFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_RateFind.Controls.Add(Me.Label44, 0, 0)
        Me.Tlp_RateFind.Controls.Add(Me.Txt_FindRateTo, 2, 0)
        Me.Tlp_RateFind.Controls.Add(Me.Txt_FindRateFrom, 1, 0)
        Me.Tlp_RateFind.Location = New System.Drawing.Point(772, 60)
        Me.Tlp_RateFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RateFind.Name = "Tlp_RateFind"
        Me.Tlp_RateFind.RowCount = 1
        Me.Tlp_RateFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_RateFind.Size = New System.Drawing.Size(336, 29)
        Me.Tlp_RateFind.TabIndex = 16
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(3, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 17)
        Me.Label44.TabIndex = 13020
        Me.Label44.Text = "Rate b/w"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt_FindRateTo
        '
        Me.Txt_FindRateTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindRateTo.Location = New System.Drawing.Point(224, 3)
        Me.Txt_FindRateTo.Name = "Txt_FindRateTo"
        Me.Txt_FindRateTo.Size = New System.Drawing.Size(109, 25)
        Me.Txt_FindRateTo.TabIndex = 237
        '
        'Txt_FindRateFrom
        '
        Me.Txt_FindRateFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindRateFrom.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindRateFrom.Name = "Txt_FindRateFrom"
        Me.Txt_FindRateFrom.Size = New System.Drawing.Size(114, 25)
        Me.Txt_FindRateFrom.TabIndex = 0
        '
        'Tlp_RemarksFind
        '
        Me.Tlp_RemarksFind.AutoSize = True
        Me.Tlp_RemarksFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RemarksFind.ColumnCount = 2
        Me.Tlp_RemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RemarksFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RemarksFind.Controls.Add(Me.Txt_RemarksFind, 1, 0)
        Me.Tlp_RemarksFind.Controls.Add(Me.Label26, 0, 0)
        Me.Tlp_RemarksFind.Location = New System.Drawing.Point(772, 89)
        Me.Tlp_RemarksFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RemarksFind.Name = "Tlp_RemarksFind"
        Me.Tlp_RemarksFind.RowCount = 1
        Me.Tlp_RemarksFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RemarksFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RemarksFind.TabIndex = 17
        '
        'Txt_RemarksFind
        '
        Me.Txt_RemarksFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RemarksFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_RemarksFind.Name = "Txt_RemarksFind"
        Me.Txt_RemarksFind.Size = New System.Drawing.Size(277, 25)
        Me.Txt_RemarksFind.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(3, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 17)
        Me.Label26.TabIndex = 192
        Me.Label26.Text = "Remarks"
        '
        'Tlp_SerializedInventory
        '
        Me.Tlp_SerializedInventory.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tlp_SerializedInventory.AutoSize = True
        Me.Tlp_SerializedInventory.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_SerializedInventory.ColumnCount = 6
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_SerializedInventory.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib1, 0, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Serial, 0, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Txt_Serial, 0, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Dt_ExpiryFrom, 1, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Dt_ExpiryTo, 1, 2)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib2, 2, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib2, 2, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib3, 3, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib3, 3, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib4, 4, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Lbl_Attrib5, 5, 0)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib4, 4, 1)
        Me.Tlp_SerializedInventory.Controls.Add(Me.Cmb_Attrib5, 5, 1)
        Me.Tlp_SerializedInventory.Location = New System.Drawing.Point(775, 122)
        Me.Tlp_SerializedInventory.Name = "Tlp_SerializedInventory"
        Me.Tlp_SerializedInventory.RowCount = 3
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_SerializedInventory.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.Tlp_SerializedInventory.Size = New System.Drawing.Size(627, 83)
        Me.Tlp_SerializedInventory.TabIndex = 18
        '
        'Lbl_Attrib1
        '
        Me.Lbl_Attrib1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib1.AutoSize = True
        Me.Lbl_Attrib1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib1.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib1.Location = New System.Drawing.Point(123, 4)
        Me.Lbl_Attrib1.Name = "Lbl_Attrib1"
        Me.Lbl_Attrib1.Size = New System.Drawing.Size(69, 17)
        Me.Lbl_Attrib1.TabIndex = 13020
        Me.Lbl_Attrib1.Text = "Expiry b/w"
        Me.Lbl_Attrib1.Visible = False
        '
        'Lbl_Serial
        '
        Me.Lbl_Serial.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Serial.AutoSize = True
        Me.Lbl_Serial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Serial.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Serial.Location = New System.Drawing.Point(3, 4)
        Me.Lbl_Serial.Name = "Lbl_Serial"
        Me.Lbl_Serial.Size = New System.Drawing.Size(40, 17)
        Me.Lbl_Serial.TabIndex = 13018
        Me.Lbl_Serial.Text = "Serial"
        Me.Lbl_Serial.Visible = False
        '
        'Txt_Serial
        '
        Me.Txt_Serial.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Serial.Location = New System.Drawing.Point(3, 28)
        Me.Txt_Serial.Name = "Txt_Serial"
        Me.Txt_Serial.Size = New System.Drawing.Size(114, 25)
        Me.Txt_Serial.TabIndex = 0
        Me.Txt_Serial.Visible = False
        '
        'Dt_ExpiryFrom
        '
        Me.Dt_ExpiryFrom.Checked = False
        Me.Dt_ExpiryFrom.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ExpiryFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ExpiryFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryFrom.Location = New System.Drawing.Point(123, 28)
        Me.Dt_ExpiryFrom.Name = "Dt_ExpiryFrom"
        Me.Dt_ExpiryFrom.ShowCheckBox = True
        Me.Dt_ExpiryFrom.Size = New System.Drawing.Size(109, 25)
        Me.Dt_ExpiryFrom.TabIndex = 1
        Me.Dt_ExpiryFrom.Value = New Date(2013, 2, 23, 0, 0, 0, 0)
        Me.Dt_ExpiryFrom.Visible = False
        '
        'Dt_ExpiryTo
        '
        Me.Dt_ExpiryTo.Checked = False
        Me.Dt_ExpiryTo.CustomFormat = "MMM dd, yyyy"
        Me.Dt_ExpiryTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_ExpiryTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_ExpiryTo.Location = New System.Drawing.Point(123, 57)
        Me.Dt_ExpiryTo.Name = "Dt_ExpiryTo"
        Me.Dt_ExpiryTo.ShowCheckBox = True
        Me.Dt_ExpiryTo.Size = New System.Drawing.Size(109, 25)
        Me.Dt_ExpiryTo.TabIndex = 2
        Me.Dt_ExpiryTo.Value = New Date(2013, 2, 23, 23, 59, 0, 0)
        Me.Dt_ExpiryTo.Visible = False
        '
        'Lbl_Attrib2
        '
        Me.Lbl_Attrib2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib2.AutoSize = True
        Me.Lbl_Attrib2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib2.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib2.Location = New System.Drawing.Point(238, 4)
        Me.Lbl_Attrib2.Name = "Lbl_Attrib2"
        Me.Lbl_Attrib2.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib2.TabIndex = 13023
        Me.Lbl_Attrib2.Text = "Attribs"
        Me.Lbl_Attrib2.Visible = False
        '
        'Cmb_Attrib2
        '
        Me.Cmb_Attrib2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib2.FormattingEnabled = True
        Me.Cmb_Attrib2.Location = New System.Drawing.Point(238, 28)
        Me.Cmb_Attrib2.Name = "Cmb_Attrib2"
        Me.Cmb_Attrib2.Size = New System.Drawing.Size(84, 25)
        Me.Cmb_Attrib2.TabIndex = 3
        Me.Cmb_Attrib2.Visible = False
        '
        'Lbl_Attrib3
        '
        Me.Lbl_Attrib3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib3.AutoSize = True
        Me.Lbl_Attrib3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib3.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib3.Location = New System.Drawing.Point(328, 4)
        Me.Lbl_Attrib3.Name = "Lbl_Attrib3"
        Me.Lbl_Attrib3.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib3.TabIndex = 13028
        Me.Lbl_Attrib3.Text = "Attribs"
        Me.Lbl_Attrib3.Visible = False
        '
        'Cmb_Attrib3
        '
        Me.Cmb_Attrib3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib3.FormattingEnabled = True
        Me.Cmb_Attrib3.Location = New System.Drawing.Point(328, 28)
        Me.Cmb_Attrib3.Name = "Cmb_Attrib3"
        Me.Cmb_Attrib3.Size = New System.Drawing.Size(84, 25)
        Me.Cmb_Attrib3.TabIndex = 4
        Me.Cmb_Attrib3.Visible = False
        '
        'Lbl_Attrib4
        '
        Me.Lbl_Attrib4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib4.AutoSize = True
        Me.Lbl_Attrib4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib4.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib4.Location = New System.Drawing.Point(418, 4)
        Me.Lbl_Attrib4.Name = "Lbl_Attrib4"
        Me.Lbl_Attrib4.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib4.TabIndex = 13030
        Me.Lbl_Attrib4.Text = "Attribs"
        Me.Lbl_Attrib4.Visible = False
        '
        'Lbl_Attrib5
        '
        Me.Lbl_Attrib5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Attrib5.AutoSize = True
        Me.Lbl_Attrib5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Attrib5.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_Attrib5.Location = New System.Drawing.Point(508, 4)
        Me.Lbl_Attrib5.Name = "Lbl_Attrib5"
        Me.Lbl_Attrib5.Size = New System.Drawing.Size(46, 17)
        Me.Lbl_Attrib5.TabIndex = 13031
        Me.Lbl_Attrib5.Text = "Attribs"
        Me.Lbl_Attrib5.Visible = False
        '
        'Cmb_Attrib4
        '
        Me.Cmb_Attrib4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib4.FormattingEnabled = True
        Me.Cmb_Attrib4.Location = New System.Drawing.Point(418, 28)
        Me.Cmb_Attrib4.Name = "Cmb_Attrib4"
        Me.Cmb_Attrib4.Size = New System.Drawing.Size(84, 25)
        Me.Cmb_Attrib4.TabIndex = 5
        Me.Cmb_Attrib4.Visible = False
        '
        'Cmb_Attrib5
        '
        Me.Cmb_Attrib5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Attrib5.FormattingEnabled = True
        Me.Cmb_Attrib5.Location = New System.Drawing.Point(508, 28)
        Me.Cmb_Attrib5.Name = "Cmb_Attrib5"
        Me.Cmb_Attrib5.Size = New System.Drawing.Size(116, 25)
        Me.Cmb_Attrib5.TabIndex = 6
        Me.Cmb_Attrib5.Visible = False
        '
        'Tlp_ShowResult
        '
        Me.Tlp_ShowResult.AutoSize = True
        Me.Tlp_ShowResult.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_ShowResult.ColumnCount = 2
        Me.Tlp_ShowResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.Tlp_ShowResult.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_ShowResult.Controls.Add(Me.Cmd_ShowResults, 1, 0)
        Me.Tlp_ShowResult.Controls.Add(Me.Chk_CompactSearch, 0, 0)
        Me.Tlp_ShowResult.Location = New System.Drawing.Point(1405, 0)
        Me.Tlp_ShowResult.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ShowResult.Name = "Tlp_ShowResult"
        Me.Tlp_ShowResult.RowCount = 1
        Me.Tlp_ShowResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.Tlp_ShowResult.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.Tlp_ShowResult.Size = New System.Drawing.Size(240, 36)
        Me.Tlp_ShowResult.TabIndex = 19
        '
        'Cmd_ShowResults
        '
        Me.Cmd_ShowResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowResults.BackColor = System.Drawing.Color.DarkMagenta
        Me.Cmd_ShowResults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ShowResults.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Cmd_ShowResults.ForeColor = System.Drawing.Color.White
        Me.Cmd_ShowResults.Location = New System.Drawing.Point(110, 3)
        Me.Cmd_ShowResults.Name = "Cmd_ShowResults"
        Me.Cmd_ShowResults.Size = New System.Drawing.Size(127, 30)
        Me.Cmd_ShowResults.TabIndex = 1
        Me.Cmd_ShowResults.Text = "&Show Results"
        Me.Cmd_ShowResults.UseVisualStyleBackColor = False
        '
        'Chk_CompactSearch
        '
        Me.Chk_CompactSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_CompactSearch.AutoSize = True
        Me.Chk_CompactSearch.Checked = True
        Me.Chk_CompactSearch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_CompactSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chk_CompactSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_CompactSearch.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Chk_CompactSearch.Location = New System.Drawing.Point(25, 3)
        Me.Chk_CompactSearch.Name = "Chk_CompactSearch"
        Me.Chk_CompactSearch.Size = New System.Drawing.Size(72, 19)
        Me.Chk_CompactSearch.TabIndex = 0
        Me.Chk_CompactSearch.Text = "Compact"
        Me.Chk_CompactSearch.UseVisualStyleBackColor = True
        '
        'Panel_ChangeRep
        '
        Me.Panel_ChangeRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ChangeRep.Controls.Add(Me.Lbl_ChangeRep)
        Me.Panel_ChangeRep.Controls.Add(Me.Tb_ChangeRep)
        Me.Panel_ChangeRep.Controls.Add(Me.SlcMultiCombo_ChangeRep)
        Me.Panel_ChangeRep.Location = New System.Drawing.Point(86, 364)
        Me.Panel_ChangeRep.Name = "Panel_ChangeRep"
        Me.Panel_ChangeRep.Size = New System.Drawing.Size(302, 88)
        Me.Panel_ChangeRep.TabIndex = 235
        Me.Panel_ChangeRep.Visible = False
        '
        'Lbl_ChangeRep
        '
        Me.Lbl_ChangeRep.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl_ChangeRep.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ChangeRep.ForeColor = System.Drawing.Color.Transparent
        Me.Lbl_ChangeRep.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_ChangeRep.Name = "Lbl_ChangeRep"
        Me.Lbl_ChangeRep.Size = New System.Drawing.Size(302, 20)
        Me.Lbl_ChangeRep.TabIndex = 193
        Me.Lbl_ChangeRep.Text = "Select New"
        Me.Lbl_ChangeRep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tb_ChangeRep
        '
        Me.Tb_ChangeRep.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tb_ChangeRep.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tb_ChangeRep.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ChangeRepCancel, Me.Tb_ChangeRepOK})
        Me.Tb_ChangeRep.Location = New System.Drawing.Point(0, 59)
        Me.Tb_ChangeRep.Name = "Tb_ChangeRep"
        Me.Tb_ChangeRep.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.Tb_ChangeRep.Size = New System.Drawing.Size(300, 27)
        Me.Tb_ChangeRep.TabIndex = 189
        Me.Tb_ChangeRep.Text = "ToolStrip2"
        '
        'Tb_ChangeRepCancel
        '
        Me.Tb_ChangeRepCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeRepCancel.BackColor = System.Drawing.Color.DarkOrange
        Me.Tb_ChangeRepCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeRepCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeRepCancel.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeRepCancel.Image = CType(resources.GetObject("Tb_ChangeRepCancel.Image"), System.Drawing.Image)
        Me.Tb_ChangeRepCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeRepCancel.Name = "Tb_ChangeRepCancel"
        Me.Tb_ChangeRepCancel.Size = New System.Drawing.Size(57, 24)
        Me.Tb_ChangeRepCancel.Text = "Cance&l"
        '
        'Tb_ChangeRepOK
        '
        Me.Tb_ChangeRepOK.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_ChangeRepOK.BackColor = System.Drawing.Color.SlateGray
        Me.Tb_ChangeRepOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ChangeRepOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ChangeRepOK.ForeColor = System.Drawing.Color.White
        Me.Tb_ChangeRepOK.Image = CType(resources.GetObject("Tb_ChangeRepOK.Image"), System.Drawing.Image)
        Me.Tb_ChangeRepOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ChangeRepOK.Name = "Tb_ChangeRepOK"
        Me.Tb_ChangeRepOK.Size = New System.Drawing.Size(31, 24)
        Me.Tb_ChangeRepOK.Text = "&Ok"
        '
        'SlcMultiCombo_ChangeRep
        '
        Me.SlcMultiCombo_ChangeRep.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ChangeRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ChangeRep.Location = New System.Drawing.Point(6, 29)
        Me.SlcMultiCombo_ChangeRep.MyId = ""
        Me.SlcMultiCombo_ChangeRep.MyText = ""
        Me.SlcMultiCombo_ChangeRep.Name = "SlcMultiCombo_ChangeRep"
        Me.SlcMultiCombo_ChangeRep.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ChangeRep.TabIndex = 21
        '
        'PBar
        '
        Me.PBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar.Location = New System.Drawing.Point(8, 234)
        Me.PBar.Name = "PBar"
        Me.PBar.Size = New System.Drawing.Size(1813, 22)
        Me.PBar.TabIndex = 234
        Me.PBar.Visible = False
        '
        'tb_ResultActions
        '
        Me.tb_ResultActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tb_ResultActions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tb_ResultActions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tb_ActionSelectAll, Me.Tb_ActionSelectNone, Me.Tb_ActionDeleteSelected, Me.Tb_ActionChangeRep, Me.Tb_ActionPrintManifest, Me.Tb_ActionPrint, Me.Tb_ActionSMS, Me.ToolStripSeparator4, Me.Tb_StatusTotalCount, Me.ToolStripLabel1, Me.Tb_StatusSelectedCount, Me.ToolStripLabel3, Me.ToolStripSeparator3, Me.ToolStripSeparator5, Me.ToolStripLabel5, Me.ToolStripLabel7, Me.ToolStripLabel8, Me.ToolStripLabel9, Me.ToolStripSeparator1, Me.Lbl_ListTotal, Me.ToolStripLabel10, Me.Tb_StatusUnSelected, Me.ToolStripLabel12, Me.Tb_StatusSelected, Me.ToolStripLabel11})
        Me.tb_ResultActions.Location = New System.Drawing.Point(0, 611)
        Me.tb_ResultActions.Name = "tb_ResultActions"
        Me.tb_ResultActions.Padding = New System.Windows.Forms.Padding(0)
        Me.tb_ResultActions.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tb_ResultActions.Size = New System.Drawing.Size(1289, 25)
        Me.tb_ResultActions.TabIndex = 233
        Me.tb_ResultActions.Text = "ToolStrip2"
        '
        'Tb_ActionSelectAll
        '
        Me.Tb_ActionSelectAll.AutoToolTip = False
        Me.Tb_ActionSelectAll.BackColor = System.Drawing.Color.Moccasin
        Me.Tb_ActionSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectAll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectAll.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectAll.Image = CType(resources.GetObject("Tb_ActionSelectAll.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectAll.Name = "Tb_ActionSelectAll"
        Me.Tb_ActionSelectAll.Size = New System.Drawing.Size(57, 22)
        Me.Tb_ActionSelectAll.Text = "Select &All"
        '
        'Tb_ActionSelectNone
        '
        Me.Tb_ActionSelectNone.AutoToolTip = False
        Me.Tb_ActionSelectNone.BackColor = System.Drawing.Color.Tan
        Me.Tb_ActionSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSelectNone.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSelectNone.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSelectNone.Image = CType(resources.GetObject("Tb_ActionSelectNone.Image"), System.Drawing.Image)
        Me.Tb_ActionSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSelectNone.Name = "Tb_ActionSelectNone"
        Me.Tb_ActionSelectNone.Size = New System.Drawing.Size(72, 22)
        Me.Tb_ActionSelectNone.Text = "Select N&one"
        '
        'Tb_ActionDeleteSelected
        '
        Me.Tb_ActionDeleteSelected.AutoToolTip = False
        Me.Tb_ActionDeleteSelected.BackColor = System.Drawing.Color.Orange
        Me.Tb_ActionDeleteSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionDeleteSelected.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionDeleteSelected.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionDeleteSelected.Image = CType(resources.GetObject("Tb_ActionDeleteSelected.Image"), System.Drawing.Image)
        Me.Tb_ActionDeleteSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionDeleteSelected.Name = "Tb_ActionDeleteSelected"
        Me.Tb_ActionDeleteSelected.Size = New System.Drawing.Size(124, 22)
        Me.Tb_ActionDeleteSelected.Text = "Delete Displayed Data"
        Me.Tb_ActionDeleteSelected.ToolTipText = "Delete Displayed Data"
        '
        'Tb_ActionChangeRep
        '
        Me.Tb_ActionChangeRep.AutoToolTip = False
        Me.Tb_ActionChangeRep.BackColor = System.Drawing.Color.ForestGreen
        Me.Tb_ActionChangeRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionChangeRep.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionChangeRep.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionChangeRep.Image = CType(resources.GetObject("Tb_ActionChangeRep.Image"), System.Drawing.Image)
        Me.Tb_ActionChangeRep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionChangeRep.Name = "Tb_ActionChangeRep"
        Me.Tb_ActionChangeRep.Size = New System.Drawing.Size(114, 22)
        Me.Tb_ActionChangeRep.Text = "Chnge Rep Selected"
        '
        'Tb_ActionPrintManifest
        '
        Me.Tb_ActionPrintManifest.AutoToolTip = False
        Me.Tb_ActionPrintManifest.BackColor = System.Drawing.Color.Purple
        Me.Tb_ActionPrintManifest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionPrintManifest.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionPrintManifest.ForeColor = System.Drawing.Color.White
        Me.Tb_ActionPrintManifest.Image = CType(resources.GetObject("Tb_ActionPrintManifest.Image"), System.Drawing.Image)
        Me.Tb_ActionPrintManifest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionPrintManifest.Name = "Tb_ActionPrintManifest"
        Me.Tb_ActionPrintManifest.Size = New System.Drawing.Size(83, 22)
        Me.Tb_ActionPrintManifest.Text = "Print &Manifest"
        '
        'Tb_ActionPrint
        '
        Me.Tb_ActionPrint.AutoToolTip = False
        Me.Tb_ActionPrint.BackColor = System.Drawing.Color.GreenYellow
        Me.Tb_ActionPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionPrint.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionPrint.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionPrint.Image = CType(resources.GetObject("Tb_ActionPrint.Image"), System.Drawing.Image)
        Me.Tb_ActionPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionPrint.Name = "Tb_ActionPrint"
        Me.Tb_ActionPrint.Size = New System.Drawing.Size(81, 22)
        Me.Tb_ActionPrint.Text = "&Print Selected"
        '
        'Tb_ActionSMS
        '
        Me.Tb_ActionSMS.AutoToolTip = False
        Me.Tb_ActionSMS.BackColor = System.Drawing.Color.Yellow
        Me.Tb_ActionSMS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_ActionSMS.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tb_ActionSMS.ForeColor = System.Drawing.Color.Black
        Me.Tb_ActionSMS.Image = CType(resources.GetObject("Tb_ActionSMS.Image"), System.Drawing.Image)
        Me.Tb_ActionSMS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_ActionSMS.Name = "Tb_ActionSMS"
        Me.Tb_ActionSMS.Size = New System.Drawing.Size(33, 22)
        Me.Tb_ActionSMS.Text = "SMS"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'Tb_StatusTotalCount
        '
        Me.Tb_StatusTotalCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusTotalCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusTotalCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusTotalCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusTotalCount.Image = CType(resources.GetObject("Tb_StatusTotalCount.Image"), System.Drawing.Image)
        Me.Tb_StatusTotalCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusTotalCount.Name = "Tb_StatusTotalCount"
        Me.Tb_StatusTotalCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusTotalCount.Text = "0"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Image = CType(resources.GetObject("ToolStripLabel1.Image"), System.Drawing.Image)
        Me.ToolStripLabel1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel1.Text = "of"
        '
        'Tb_StatusSelectedCount
        '
        Me.Tb_StatusSelectedCount.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelectedCount.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelectedCount.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelectedCount.ForeColor = System.Drawing.Color.Black
        Me.Tb_StatusSelectedCount.Image = CType(resources.GetObject("Tb_StatusSelectedCount.Image"), System.Drawing.Image)
        Me.Tb_StatusSelectedCount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelectedCount.Name = "Tb_StatusSelectedCount"
        Me.Tb_StatusSelectedCount.Size = New System.Drawing.Size(13, 22)
        Me.Tb_StatusSelectedCount.Text = "0"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel3.Image = CType(resources.GetObject("ToolStripLabel3.Image"), System.Drawing.Image)
        Me.ToolStripLabel3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel3.Text = "Selected :"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(13, 22)
        Me.ToolStripLabel5.Text = "0"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel7.Text = "of"
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(13, 22)
        Me.ToolStripLabel8.Text = "0"
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(73, 22)
        Me.ToolStripLabel9.Text = "Standing at: "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Lbl_ListTotal
        '
        Me.Lbl_ListTotal.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Lbl_ListTotal.Name = "Lbl_ListTotal"
        Me.Lbl_ListTotal.Size = New System.Drawing.Size(13, 22)
        Me.Lbl_ListTotal.Text = "0"
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel10.Text = "Total:"
        '
        'Tb_StatusUnSelected
        '
        Me.Tb_StatusUnSelected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusUnSelected.BackColor = System.Drawing.Color.White
        Me.Tb_StatusUnSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusUnSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_StatusUnSelected.Image = CType(resources.GetObject("Tb_StatusUnSelected.Image"), System.Drawing.Image)
        Me.Tb_StatusUnSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusUnSelected.Name = "Tb_StatusUnSelected"
        Me.Tb_StatusUnSelected.Size = New System.Drawing.Size(28, 22)
        Me.Tb_StatusUnSelected.Text = "0.00"
        '
        'ToolStripLabel12
        '
        Me.ToolStripLabel12.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel12.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripLabel12.Image = CType(resources.GetObject("ToolStripLabel12.Image"), System.Drawing.Image)
        Me.ToolStripLabel12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel12.Name = "ToolStripLabel12"
        Me.ToolStripLabel12.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripLabel12.Text = "Un-Selected :"
        '
        'Tb_StatusSelected
        '
        Me.Tb_StatusSelected.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tb_StatusSelected.BackColor = System.Drawing.Color.White
        Me.Tb_StatusSelected.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tb_StatusSelected.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Tb_StatusSelected.Image = CType(resources.GetObject("Tb_StatusSelected.Image"), System.Drawing.Image)
        Me.Tb_StatusSelected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tb_StatusSelected.Name = "Tb_StatusSelected"
        Me.Tb_StatusSelected.Size = New System.Drawing.Size(28, 22)
        Me.Tb_StatusSelected.Text = "0.00"
        '
        'ToolStripLabel11
        '
        Me.ToolStripLabel11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel11.BackColor = System.Drawing.Color.White
        Me.ToolStripLabel11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripLabel11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripLabel11.Image = CType(resources.GetObject("ToolStripLabel11.Image"), System.Drawing.Image)
        Me.ToolStripLabel11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripLabel11.Name = "ToolStripLabel11"
        Me.ToolStripLabel11.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel11.Text = "Selected :"
        '
        'Grd_Results
        '
        Me.Grd_Results.AllowUserToAddRows = False
        Me.Grd_Results.AllowUserToDeleteRows = False
        Me.Grd_Results.AllowUserToResizeRows = False
        Me.Grd_Results.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grd_Results.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Results.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grd_Results.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Results.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Grd_Results.GridColor = System.Drawing.Color.White
        Me.Grd_Results.Location = New System.Drawing.Point(8, 234)
        Me.Grd_Results.MultiSelect = False
        Me.Grd_Results.Name = "Grd_Results"
        Me.Grd_Results.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Crimson
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Results.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Results.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.Grd_Results.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grd_Results.ShowCellErrors = False
        Me.Grd_Results.ShowEditingIcon = False
        Me.Grd_Results.ShowRowErrors = False
        Me.Grd_Results.Size = New System.Drawing.Size(1813, 350)
        Me.Grd_Results.TabIndex = 1
        '
        'Tab_Setup
        '
        Me.Tab_Setup.Controls.Add(Me.Grd_Setup)
        Me.Tab_Setup.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Setup.Name = "Tab_Setup"
        Me.Tab_Setup.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Setup.Size = New System.Drawing.Size(1289, 636)
        Me.Tab_Setup.TabIndex = 3
        Me.Tab_Setup.Text = "Setup"
        Me.Tab_Setup.UseVisualStyleBackColor = True
        '
        'Grd_Setup
        '
        Me.Grd_Setup.AllowUserToAddRows = False
        Me.Grd_Setup.AllowUserToDeleteRows = False
        Me.Grd_Setup.AllowUserToResizeColumns = False
        Me.Grd_Setup.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.Grd_Setup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DeepSkyBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Grd_Setup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_Setup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grd_Setup.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grd_Setup.GridColor = System.Drawing.Color.White
        Me.Grd_Setup.Location = New System.Drawing.Point(3, 3)
        Me.Grd_Setup.MultiSelect = False
        Me.Grd_Setup.Name = "Grd_Setup"
        Me.Grd_Setup.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grd_Setup.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Crimson
        Me.Grd_Setup.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grd_Setup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grd_Setup.ShowCellErrors = False
        Me.Grd_Setup.ShowEditingIcon = False
        Me.Grd_Setup.ShowRowErrors = False
        Me.Grd_Setup.Size = New System.Drawing.Size(1283, 630)
        Me.Grd_Setup.TabIndex = 2
        '
        'Tab_Options
        '
        Me.Tab_Options.BackColor = System.Drawing.Color.White
        Me.Tab_Options.Controls.Add(Me.FlowLayoutPanel2)
        Me.Tab_Options.Controls.Add(Me.FlowLayoutPanel1)
        Me.Tab_Options.Controls.Add(Me.Label8)
        Me.Tab_Options.Controls.Add(Me.Cmb_ContraEntryMethod)
        Me.Tab_Options.Location = New System.Drawing.Point(4, 34)
        Me.Tab_Options.Name = "Tab_Options"
        Me.Tab_Options.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Options.Size = New System.Drawing.Size(1289, 636)
        Me.Tab_Options.TabIndex = 4
        Me.Tab_Options.Text = "Options"
        Me.Tab_Options.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel1)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel4)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel7)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel8)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel9)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel11)
        Me.FlowLayoutPanel2.Controls.Add(Me.Cmd_ConvertRefToDocNo)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel26)
        Me.FlowLayoutPanel2.Controls.Add(Me.TableLayoutPanel27)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(11, 154)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(516, 342)
        Me.FlowLayoutPanel2.TabIndex = 197
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SlcMultiCombo_ContraDiscountLedger, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(395, 26)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label30.Location = New System.Drawing.Point(3, 0)
    End Sub

End Class
