Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        '
        'Flp_List
        '
        Me.Flp_List.Location = New System.Drawing.Point(8, 6)
        Me.Flp_List.Name = "Flp_List"
        Me.Flp_List.Size = New System.Drawing.Size(1795, 222)
        Me.Flp_List.TabIndex = 0
        '
        'Tlp_LetterHeadFind
        '
        Me.Tlp_LetterHeadFind.AutoSize = True
        Me.Tlp_LetterHeadFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LetterHeadFind.ColumnCount = 2
        Me.Tlp_LetterHeadFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LetterHeadFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LetterHeadFind.Controls.Add(Me.Label13, 0, 0)
        Me.Tlp_LetterHeadFind.Controls.Add(Me.Cmb_LetterHeadFind, 1, 0)
        Me.Tlp_LetterHeadFind.Location = New System.Drawing.Point(0, 0)
        Me.Tlp_LetterHeadFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LetterHeadFind.Name = "Tlp_LetterHeadFind"
        Me.Tlp_LetterHeadFind.RowCount = 1
        Me.Tlp_LetterHeadFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LetterHeadFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LetterHeadFind.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(3, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 17)
        Me.Label13.TabIndex = 189
        Me.Label13.Text = "Head"
        '
        'Cmb_LetterHeadFind
        '
        Me.Cmb_LetterHeadFind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_LetterHeadFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_LetterHeadFind.FormattingEnabled = True
        Me.Cmb_LetterHeadFind.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_LetterHeadFind.Name = "Cmb_LetterHeadFind"
        Me.Cmb_LetterHeadFind.Size = New System.Drawing.Size(138, 25)
        Me.Cmb_LetterHeadFind.TabIndex = 0
        '
        'Tlp_DateFindFromTo
        '
        Me.Tlp_DateFindFromTo.AutoSize = True
        Me.Tlp_DateFindFromTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_DateFindFromTo.ColumnCount = 4
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_DateFindFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Dt_From, 1, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Label20, 0, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Label19, 2, 0)
        Me.Tlp_DateFindFromTo.Controls.Add(Me.Dt_To, 3, 0)
        Me.Tlp_DateFindFromTo.Location = New System.Drawing.Point(0, 30)
        Me.Tlp_DateFindFromTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_DateFindFromTo.Name = "Tlp_DateFindFromTo"
        Me.Tlp_DateFindFromTo.RowCount = 1
        Me.Tlp_DateFindFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_DateFindFromTo.Size = New System.Drawing.Size(380, 30)
        Me.Tlp_DateFindFromTo.TabIndex = 1
        '
        'Dt_From
        '
        Me.Dt_From.Checked = False
        Me.Dt_From.CustomFormat = "MMM dd, yyyy"
        Me.Dt_From.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_From.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_From.Location = New System.Drawing.Point(53, 3)
        Me.Dt_From.Name = "Dt_From"
        Me.Dt_From.ShowCheckBox = True
        Me.Dt_From.Size = New System.Drawing.Size(121, 25)
        Me.Dt_From.TabIndex = 5
        Me.Dt_From.Value = New Date(2011, 9, 1, 0, 0, 0, 0)
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 30)
        Me.Label20.TabIndex = 185
        Me.Label20.Text = "From Date"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(193, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(22, 17)
        Me.Label19.TabIndex = 186
        Me.Label19.Text = "To"
        '
        'Dt_To
        '
        Me.Dt_To.Checked = False
        Me.Dt_To.CustomFormat = "MMM dd, yyyy"
        Me.Dt_To.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dt_To.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_To.Location = New System.Drawing.Point(243, 3)
        Me.Dt_To.Name = "Dt_To"
        Me.Dt_To.ShowCheckBox = True
        Me.Dt_To.Size = New System.Drawing.Size(121, 25)
        Me.Dt_To.TabIndex = 6
        Me.Dt_To.Value = New Date(2011, 9, 1, 23, 59, 59, 0)
        '
        'Tlp_VoucherIdFromTo
        '
        Me.Tlp_VoucherIdFromTo.AutoSize = True
        Me.Tlp_VoucherIdFromTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_VoucherIdFromTo.ColumnCount = 4
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tlp_VoucherIdFromTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Txt_VoucherIdFrom, 1, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Txt_VoucherIdTo, 3, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Label21, 2, 0)
        Me.Tlp_VoucherIdFromTo.Controls.Add(Me.Label22, 0, 0)
        Me.Tlp_VoucherIdFromTo.Location = New System.Drawing.Point(0, 60)
        Me.Tlp_VoucherIdFromTo.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_VoucherIdFromTo.Name = "Tlp_VoucherIdFromTo"
        Me.Tlp_VoucherIdFromTo.RowCount = 1
        Me.Tlp_VoucherIdFromTo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_VoucherIdFromTo.Size = New System.Drawing.Size(380, 30)
        Me.Tlp_VoucherIdFromTo.TabIndex = 2
        '
        'Txt_VoucherIdFrom
        '
        Me.Txt_VoucherIdFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdFrom.Location = New System.Drawing.Point(53, 3)
        Me.Txt_VoucherIdFrom.Name = "Txt_VoucherIdFrom"
        Me.Txt_VoucherIdFrom.Size = New System.Drawing.Size(58, 25)
        Me.Txt_VoucherIdFrom.TabIndex = 2
        '
        'Txt_VoucherIdTo
        '
        Me.Txt_VoucherIdTo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VoucherIdTo.Location = New System.Drawing.Point(243, 3)
        Me.Txt_VoucherIdTo.Name = "Txt_VoucherIdTo"
        Me.Txt_VoucherIdTo.Size = New System.Drawing.Size(58, 25)
        Me.Txt_VoucherIdTo.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(193, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 17)
        Me.Label21.TabIndex = 184
        Me.Label21.Text = "To #"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(3, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 30)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "From #"
        '
        'Tlp_RefFind
        '
        Me.Tlp_RefFind.AutoSize = True
        Me.Tlp_RefFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RefFind.ColumnCount = 2
        Me.Tlp_RefFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RefFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RefFind.Controls.Add(Me.Txt_RefFind, 1, 0)
        Me.Tlp_RefFind.Controls.Add(Me.Label28, 0, 0)
        Me.Tlp_RefFind.Location = New System.Drawing.Point(0, 90)
        Me.Tlp_RefFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RefFind.Name = "Tlp_RefFind"
        Me.Tlp_RefFind.RowCount = 1
        Me.Tlp_RefFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RefFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RefFind.TabIndex = 3
        '
        'Txt_RefFind
        '
        Me.Txt_RefFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_RefFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_RefFind.Name = "Txt_RefFind"
        Me.Txt_RefFind.Size = New System.Drawing.Size(279, 25)
        Me.Txt_RefFind.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(3, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(30, 17)
        Me.Label28.TabIndex = 196
        Me.Label28.Text = "Ref."
        '
        'Tlp_VehicleFind
        '
        Me.Tlp_VehicleFind.AutoSize = True
        Me.Tlp_VehicleFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_VehicleFind.ColumnCount = 2
        Me.Tlp_VehicleFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_VehicleFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_VehicleFind.Controls.Add(Me.Txt_VehicleFind, 1, 0)
        Me.Tlp_VehicleFind.Controls.Add(Me.Lbl_VehicleFind, 0, 0)
        Me.Tlp_VehicleFind.Location = New System.Drawing.Point(0, 120)
        Me.Tlp_VehicleFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_VehicleFind.Name = "Tlp_VehicleFind"
        Me.Tlp_VehicleFind.RowCount = 1
        Me.Tlp_VehicleFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_VehicleFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_VehicleFind.TabIndex = 4
        '
        'Txt_VehicleFind
        '
        Me.Txt_VehicleFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_VehicleFind.Location = New System.Drawing.Point(104, 3)
        Me.Txt_VehicleFind.Name = "Txt_VehicleFind"
        Me.Txt_VehicleFind.Size = New System.Drawing.Size(279, 25)
        Me.Txt_VehicleFind.TabIndex = 1
        '
        'Lbl_VehicleFind
        '
        Me.Lbl_VehicleFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_VehicleFind.AutoSize = True
        Me.Lbl_VehicleFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_VehicleFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_VehicleFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_VehicleFind.Name = "Lbl_VehicleFind"
        Me.Lbl_VehicleFind.Size = New System.Drawing.Size(32, 17)
        Me.Lbl_VehicleFind.TabIndex = 196
        Me.Lbl_VehicleFind.Text = "Veh."
        '
        'Tlp_RepFind
        '
        Me.Tlp_RepFind.AutoSize = True
        Me.Tlp_RepFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_RepFind.ColumnCount = 2
        Me.Tlp_RepFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_RepFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_RepFind.Controls.Add(Me.SlcMultiCombo_RepFind, 1, 0)
        Me.Tlp_RepFind.Controls.Add(Me.Lbl_RepFind, 0, 0)
        Me.Tlp_RepFind.Location = New System.Drawing.Point(0, 150)
        Me.Tlp_RepFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_RepFind.Name = "Tlp_RepFind"
        Me.Tlp_RepFind.RowCount = 1
        Me.Tlp_RepFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_RepFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_RepFind.TabIndex = 5
        '
        'SlcMultiCombo_RepFind
        '
        Me.SlcMultiCombo_RepFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_RepFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_RepFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_RepFind.MyId = ""
        Me.SlcMultiCombo_RepFind.MyText = ""
        Me.SlcMultiCombo_RepFind.Name = "SlcMultiCombo_RepFind"
        Me.SlcMultiCombo_RepFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_RepFind.TabIndex = 8
        '
        'Lbl_RepFind
        '
        Me.Lbl_RepFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RepFind.AutoSize = True
        Me.Lbl_RepFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_RepFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RepFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_RepFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_RepFind.Name = "Lbl_RepFind"
        Me.Lbl_RepFind.Size = New System.Drawing.Size(31, 17)
        Me.Lbl_RepFind.TabIndex = 188
        Me.Lbl_RepFind.Text = "Rep"
        '
        'Tlp_MmFind
        '
        Me.Tlp_MmFind.AutoSize = True
        Me.Tlp_MmFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_MmFind.ColumnCount = 2
        Me.Tlp_MmFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_MmFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_MmFind.Controls.Add(Me.SlcMultiCombo_MmFind, 1, 0)
        Me.Tlp_MmFind.Controls.Add(Me.Lbl_MmFind, 0, 0)
        Me.Tlp_MmFind.Location = New System.Drawing.Point(0, 180)
        Me.Tlp_MmFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_MmFind.Name = "Tlp_MmFind"
        Me.Tlp_MmFind.RowCount = 1
        Me.Tlp_MmFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_MmFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_MmFind.TabIndex = 6
        '
        'SlcMultiCombo_MmFind
        '
        Me.SlcMultiCombo_MmFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_MmFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_MmFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_MmFind.MyId = ""
        Me.SlcMultiCombo_MmFind.MyText = ""
        Me.SlcMultiCombo_MmFind.Name = "SlcMultiCombo_MmFind"
        Me.SlcMultiCombo_MmFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_MmFind.TabIndex = 8
        '
        'Lbl_MmFind
        '
        Me.Lbl_MmFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_MmFind.AutoSize = True
        Me.Lbl_MmFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_MmFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MmFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_MmFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_MmFind.Name = "Lbl_MmFind"
        Me.Lbl_MmFind.Size = New System.Drawing.Size(32, 17)
        Me.Lbl_MmFind.TabIndex = 188
        Me.Lbl_MmFind.Text = "MM"
        '
        'Tlp_TagFind
        '
        Me.Tlp_TagFind.AutoSize = True
        Me.Tlp_TagFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_TagFind.ColumnCount = 2
        Me.Tlp_TagFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_TagFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_TagFind.Controls.Add(Me.SlcMultiCombo_TagFind, 1, 0)
        Me.Tlp_TagFind.Controls.Add(Me.Lbl_TagFind, 0, 0)
        Me.Tlp_TagFind.Location = New System.Drawing.Point(386, 0)
        Me.Tlp_TagFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TagFind.Name = "Tlp_TagFind"
        Me.Tlp_TagFind.RowCount = 1
        Me.Tlp_TagFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_TagFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_TagFind.TabIndex = 6
        '
        'SlcMultiCombo_TagFind
        '
        Me.SlcMultiCombo_TagFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_TagFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_TagFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_TagFind.MyId = ""
        Me.SlcMultiCombo_TagFind.MyText = ""
        Me.SlcMultiCombo_TagFind.Name = "SlcMultiCombo_TagFind"
        Me.SlcMultiCombo_TagFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_TagFind.TabIndex = 175
        '
        'Lbl_TagFind
        '
        Me.Lbl_TagFind.AutoSize = True
        Me.Lbl_TagFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TagFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_TagFind.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TagFind.Name = "Lbl_TagFind"
        Me.Lbl_TagFind.Size = New System.Drawing.Size(29, 17)
        Me.Lbl_TagFind.TabIndex = 176
        Me.Lbl_TagFind.Text = "Tag"
        '
        'Tlp_PartyFolioFind
        '
        Me.Tlp_PartyFolioFind.AutoSize = True
        Me.Tlp_PartyFolioFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PartyFolioFind.ColumnCount = 2
        Me.Tlp_PartyFolioFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PartyFolioFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PartyFolioFind.Controls.Add(Me.Panel3, 1, 0)
        Me.Tlp_PartyFolioFind.Controls.Add(Me.Lbl_PartyFolioFind, 0, 0)
        Me.Tlp_PartyFolioFind.Location = New System.Drawing.Point(386, 30)
        Me.Tlp_PartyFolioFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PartyFolioFind.Name = "Tlp_PartyFolioFind"
        Me.Tlp_PartyFolioFind.RowCount = 1
        Me.Tlp_PartyFolioFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PartyFolioFind.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PartyFolioFind.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Txt_PartyFolioFind)
        Me.Panel3.Location = New System.Drawing.Point(104, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(164, 20)
        Me.Panel3.TabIndex = 4
        '
        'Txt_PartyFolioFind
        '
        Me.Txt_PartyFolioFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Txt_PartyFolioFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txt_PartyFolioFind.Location = New System.Drawing.Point(0, 0)
        Me.Txt_PartyFolioFind.Name = "Txt_PartyFolioFind"
        Me.Txt_PartyFolioFind.Size = New System.Drawing.Size(83, 20)
        Me.Txt_PartyFolioFind.TabIndex = 4
        '
        'Lbl_PartyFolioFind
        '
        Me.Lbl_PartyFolioFind.AutoSize = True
        Me.Lbl_PartyFolioFind.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyFolioFind.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PartyFolioFind.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PartyFolioFind.Name = "Lbl_PartyFolioFind"
        Me.Lbl_PartyFolioFind.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_PartyFolioFind.TabIndex = 5010
        Me.Lbl_PartyFolioFind.Text = "Party Folio"
        '
        'Tlp_CustomerFind
        '
        Me.Tlp_CustomerFind.AutoSize = True
        Me.Tlp_CustomerFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_CustomerFind.ColumnCount = 2
        Me.Tlp_CustomerFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_CustomerFind.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_CustomerFind.Controls.Add(Me.Lbl_PartyNameFind, 0, 0)
        Me.Tlp_CustomerFind.Controls.Add(Me.SlcMultiCombo_CustomerFind, 1, 0)
        Me.Tlp_CustomerFind.Location = New System.Drawing.Point(386, 56)
        Me.Tlp_CustomerFind.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CustomerFind.Name = "Tlp_CustomerFind"
        Me.Tlp_CustomerFind.RowCount = 1
        Me.Tlp_CustomerFind.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_CustomerFind.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_CustomerFind.TabIndex = 7
        '
        'Lbl_PartyNameFind
        '
        Me.Lbl_PartyNameFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_PartyNameFind.AutoSize = True
        Me.Lbl_PartyNameFind.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_PartyNameFind.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PartyNameFind.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_PartyNameFind.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_PartyNameFind.Name = "Lbl_PartyNameFind"
        Me.Lbl_PartyNameFind.Size = New System.Drawing.Size(37, 17)
        Me.Lbl_PartyNameFind.TabIndex = 187
        Me.Lbl_PartyNameFind.Text = "Party"
        '
        'SlcMultiCombo_CustomerFind
        '
        Me.SlcMultiCombo_CustomerFind.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_CustomerFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_CustomerFind.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_CustomerFind.MyId = ""
        Me.SlcMultiCombo_CustomerFind.MyText = ""
        Me.SlcMultiCombo_CustomerFind.Name = "SlcMultiCombo_CustomerFind"
        Me.SlcMultiCombo_CustomerFind.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_CustomerFind.TabIndex = 4
        '
        'Tlp_FindCustCellNumber
        '
        Me.Tlp_FindCustCellNumber.AutoSize = True
        Me.Tlp_FindCustCellNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FindCustCellNumber.ColumnCount = 2
        Me.Tlp_FindCustCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FindCustCellNumber.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FindCustCellNumber.Controls.Add(Me.Txt_FindCustCellNumber, 1, 0)
        Me.Tlp_FindCustCellNumber.Controls.Add(Me.Lbl_FindCustCellNumber, 0, 0)
        Me.Tlp_FindCustCellNumber.Location = New System.Drawing.Point(386, 86)
        Me.Tlp_FindCustCellNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FindCustCellNumber.Name = "Tlp_FindCustCellNumber"
        Me.Tlp_FindCustCellNumber.RowCount = 1
        Me.Tlp_FindCustCellNumber.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FindCustCellNumber.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_FindCustCellNumber.TabIndex = 8
        '
        'Txt_FindCustCellNumber
        '
        Me.Txt_FindCustCellNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindCustCellNumber.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindCustCellNumber.Name = "Txt_FindCustCellNumber"
        Me.Txt_FindCustCellNumber.Size = New System.Drawing.Size(277, 25)
        Me.Txt_FindCustCellNumber.TabIndex = 9
        '
        'Lbl_FindCustCellNumber
        '
        Me.Lbl_FindCustCellNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FindCustCellNumber.AutoSize = True
        Me.Lbl_FindCustCellNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FindCustCellNumber.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_FindCustCellNumber.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_FindCustCellNumber.Name = "Lbl_FindCustCellNumber"
        Me.Lbl_FindCustCellNumber.Size = New System.Drawing.Size(44, 17)
        Me.Lbl_FindCustCellNumber.TabIndex = 192
        Me.Lbl_FindCustCellNumber.Text = "Cell. #"
        '
        'Tlp_FindCustName
        '
        Me.Tlp_FindCustName.AutoSize = True
        Me.Tlp_FindCustName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FindCustName.ColumnCount = 2
        Me.Tlp_FindCustName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FindCustName.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FindCustName.Controls.Add(Me.Txt_FindCustName, 1, 0)
        Me.Tlp_FindCustName.Controls.Add(Me.Lbl_FindCustName, 0, 0)
        Me.Tlp_FindCustName.Location = New System.Drawing.Point(386, 116)
        Me.Tlp_FindCustName.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FindCustName.Name = "Tlp_FindCustName"
        Me.Tlp_FindCustName.RowCount = 1
        Me.Tlp_FindCustName.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FindCustName.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_FindCustName.TabIndex = 9
        '
        'Txt_FindCustName
        '
        Me.Txt_FindCustName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindCustName.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindCustName.Name = "Txt_FindCustName"
        Me.Txt_FindCustName.Size = New System.Drawing.Size(277, 25)
        Me.Txt_FindCustName.TabIndex = 9
        '
        'Lbl_FindCustName
        '
        Me.Lbl_FindCustName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FindCustName.AutoSize = True
        Me.Lbl_FindCustName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_FindCustName.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_FindCustName.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_FindCustName.Name = "Lbl_FindCustName"
        Me.Lbl_FindCustName.Size = New System.Drawing.Size(43, 17)
        Me.Lbl_FindCustName.TabIndex = 192
        Me.Lbl_FindCustName.Text = "Name"
        '
        'Tlp_FindCustAddress
        '
        Me.Tlp_FindCustAddress.AutoSize = True
        Me.Tlp_FindCustAddress.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_FindCustAddress.ColumnCount = 2
        Me.Tlp_FindCustAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_FindCustAddress.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_FindCustAddress.Controls.Add(Me.Txt_FindCustAddress, 1, 0)
        Me.Tlp_FindCustAddress.Controls.Add(Me.lbl_FindCustAddress, 0, 0)
        Me.Tlp_FindCustAddress.Location = New System.Drawing.Point(386, 146)
        Me.Tlp_FindCustAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FindCustAddress.Name = "Tlp_FindCustAddress"
        Me.Tlp_FindCustAddress.RowCount = 1
        Me.Tlp_FindCustAddress.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_FindCustAddress.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_FindCustAddress.TabIndex = 10
        '
        'Txt_FindCustAddress
        '
        Me.Txt_FindCustAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_FindCustAddress.Location = New System.Drawing.Point(104, 3)
        Me.Txt_FindCustAddress.Name = "Txt_FindCustAddress"
        Me.Txt_FindCustAddress.Size = New System.Drawing.Size(277, 25)
        Me.Txt_FindCustAddress.TabIndex = 9
        '
        'lbl_FindCustAddress
        '
        Me.lbl_FindCustAddress.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_FindCustAddress.AutoSize = True
        Me.lbl_FindCustAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FindCustAddress.ForeColor = System.Drawing.Color.Navy
        Me.lbl_FindCustAddress.Location = New System.Drawing.Point(3, 6)
        Me.lbl_FindCustAddress.Name = "lbl_FindCustAddress"
        Me.lbl_FindCustAddress.Size = New System.Drawing.Size(56, 17)
        Me.lbl_FindCustAddress.TabIndex = 192
        Me.lbl_FindCustAddress.Text = "Address"
        '
        'Tlp_LocationFindFrom
        '
        Me.Tlp_LocationFindFrom.AutoSize = True
        Me.Tlp_LocationFindFrom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationFindFrom.ColumnCount = 2
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LocationFindFrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LocationFindFrom.Controls.Add(Me.Lbl_LocationFindFrom, 0, 0)
        Me.Tlp_LocationFindFrom.Controls.Add(Me.SlcMultiCombo_LocationFindFrom, 1, 0)
        Me.Tlp_LocationFindFrom.Location = New System.Drawing.Point(386, 176)
        Me.Tlp_LocationFindFrom.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_LocationFindFrom.Name = "Tlp_LocationFindFrom"
        Me.Tlp_LocationFindFrom.RowCount = 1
        Me.Tlp_LocationFindFrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_LocationFindFrom.Size = New System.Drawing.Size(386, 30)
        Me.Tlp_LocationFindFrom.TabIndex = 11
        '
        'Lbl_LocationFindFrom
        '
        Me.Lbl_LocationFindFrom.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_LocationFindFrom.AutoSize = True
        Me.Lbl_LocationFindFrom.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_LocationFindFrom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_LocationFindFrom.ForeColor = System.Drawing.Color.Navy
        Me.Lbl_LocationFindFrom.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_LocationFindFrom.Name = "Lbl_LocationFindFrom"
        Me.Lbl_LocationFindFrom.Size = New System.Drawing.Size(38, 17)
        Me.Lbl_LocationFindFrom.TabIndex = 187
        Me.Lbl_LocationFindFrom.Text = "From"
        '
        'SlcMultiCombo_LocationFindFrom
        '
        Me.SlcMultiCombo_LocationFindFrom.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_LocationFindFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_LocationFindFrom.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_LocationFindFrom.MyId = ""
        Me.SlcMultiCombo_LocationFindFrom.MyText = ""
        Me.SlcMultiCombo_LocationFindFrom.Name = "SlcMultiCombo_LocationFindFrom"
        Me.SlcMultiCombo_LocationFindFrom.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_LocationFindFrom.TabIndex = 4
        '
        'Tlp_LocationFindTo
        '
        Me.Tlp_LocationFindTo.AutoSize = True
        Me.Tlp_LocationFindTo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_LocationFindTo.ColumnCount = 2
        Me.Tlp_LocationFindTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_LocationFindTo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_LocationFindTo.Controls.Add(Me.Lbl_LocationFindTo, 0, 0)
        Me.Tlp_LocationFindTo.Controls.Add(Me.SlcMultiCombo_LocationFindTo, 1, 0)
        Me.Tlp_LocationFindTo.Location = New System.Drawing.Point(772, 0)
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
        Me.Tlp_Barcode.Location = New System.Drawing.Point(772, 30)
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
        Me.Tlp_ItemFind.Location = New System.Drawing.Point(772, 60)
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
        Me.Tlp_LineRemarksFind.Location = New System.Drawing.Point(772, 90)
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
        Me.Tlp_RateFind.Location = New System.Drawing.Point(772, 120)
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
    End Sub

End Class
