Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'Tlp_ContraAcc
        '
        Me.Tlp_ContraAcc.RowCount = 1
        Me.Tlp_ContraAcc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ContraAcc.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_ContraAcc.TabIndex = 24
        '
        'Lbl_ContraAcc
        '
        Me.Lbl_ContraAcc.AutoSize = True
        Me.Lbl_ContraAcc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ContraAcc.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_ContraAcc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ContraAcc.Name = "Lbl_ContraAcc"
        Me.Lbl_ContraAcc.Size = New System.Drawing.Size(68, 15)
        Me.Lbl_ContraAcc.TabIndex = 5015
        Me.Lbl_ContraAcc.Text = "Contra A/c."
        '
        'SlcMultiCombo_ContraAcc
        '
        Me.SlcMultiCombo_ContraAcc.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_ContraAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_ContraAcc.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_ContraAcc.MyId = ""
        Me.SlcMultiCombo_ContraAcc.MyText = ""
        Me.SlcMultiCombo_ContraAcc.Name = "SlcMultiCombo_ContraAcc"
        Me.SlcMultiCombo_ContraAcc.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_ContraAcc.TabIndex = 19
        '
        'Tlp_Driver
        '
        Me.Tlp_Driver.AutoSize = True
        Me.Tlp_Driver.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Driver.ColumnCount = 2
        Me.Tlp_Driver.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Driver.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Driver.Controls.Add(Me.Lbl_Driver, 0, 0)
        Me.Tlp_Driver.Controls.Add(Me.Cmb_Driver, 1, 0)
        Me.Tlp_Driver.Location = New System.Drawing.Point(772, 195)
        Me.Tlp_Driver.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Driver.Name = "Tlp_Driver"
        Me.Tlp_Driver.RowCount = 1
        Me.Tlp_Driver.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Driver.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Driver.TabIndex = 25
        '
        'Lbl_Driver
        '
        Me.Lbl_Driver.AutoSize = True
        Me.Lbl_Driver.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Driver.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Driver.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Driver.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Driver.Name = "Lbl_Driver"
        Me.Lbl_Driver.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_Driver.TabIndex = 185
        Me.Lbl_Driver.Text = "Driver"
        '
        'Cmb_Driver
        '
        Me.Cmb_Driver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Driver.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Driver.FormattingEnabled = True
        Me.Cmb_Driver.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Driver.Name = "Cmb_Driver"
        Me.Cmb_Driver.Size = New System.Drawing.Size(279, 21)
        Me.Cmb_Driver.TabIndex = 11
        '
        'Tlp_Rep
        '
        Me.Tlp_Rep.AutoSize = True
        Me.Tlp_Rep.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Rep.ColumnCount = 2
        Me.Tlp_Rep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Rep.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Rep.Controls.Add(Me.lbl_Representative, 0, 0)
        Me.Tlp_Rep.Controls.Add(Me.Cmb_Representative, 1, 0)
        Me.Tlp_Rep.Location = New System.Drawing.Point(772, 221)
        Me.Tlp_Rep.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rep.Name = "Tlp_Rep"
        Me.Tlp_Rep.RowCount = 1
        Me.Tlp_Rep.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Rep.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Rep.TabIndex = 26
        '
        'Tlp_Middleman
        '
        Me.Tlp_Middleman.AutoSize = True
        Me.Tlp_Middleman.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Middleman.ColumnCount = 2
        Me.Tlp_Middleman.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Middleman.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Middleman.Controls.Add(Me.lbl_Middleman, 0, 0)
        Me.Tlp_Middleman.Controls.Add(Me.Cmb_Middleman, 1, 0)
        Me.Tlp_Middleman.Location = New System.Drawing.Point(772, 247)
        Me.Tlp_Middleman.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Middleman.Name = "Tlp_Middleman"
        Me.Tlp_Middleman.RowCount = 1
        Me.Tlp_Middleman.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Middleman.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Middleman.TabIndex = 27
        '
        'Tlp_Vehicle
        '
        Me.Tlp_Vehicle.AutoSize = True
        Me.Tlp_Vehicle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Vehicle.ColumnCount = 2
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Vehicle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Vehicle.Controls.Add(Me.Lbl_Vehicle, 0, 0)
        Me.Tlp_Vehicle.Controls.Add(Me.Txt_Vehicle, 1, 0)
        Me.Tlp_Vehicle.Location = New System.Drawing.Point(772, 273)
        Me.Tlp_Vehicle.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Vehicle.Name = "Tlp_Vehicle"
        Me.Tlp_Vehicle.RowCount = 1
        Me.Tlp_Vehicle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Vehicle.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Vehicle.TabIndex = 28
        '
        'Tlp_M_Rate
        '
        Me.Tlp_M_Rate.AutoSize = True
        Me.Tlp_M_Rate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_M_Rate.ColumnCount = 3
        Me.Tlp_M_Rate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_M_Rate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_M_Rate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_M_Rate.Controls.Add(Me.Label17, 0, 0)
        Me.Tlp_M_Rate.Controls.Add(Me.Txt_M_Rate, 1, 0)
        Me.Tlp_M_Rate.Location = New System.Drawing.Point(772, 299)
        Me.Tlp_M_Rate.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_M_Rate.Name = "Tlp_M_Rate"
        Me.Tlp_M_Rate.RowCount = 1
        Me.Tlp_M_Rate.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_M_Rate.Size = New System.Drawing.Size(258, 26)
        Me.Tlp_M_Rate.TabIndex = 29
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(3, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 184
        Me.Label17.Text = "Rate Applied"
        '
        'Txt_M_Rate
        '
        Me.Txt_M_Rate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_M_Rate.Location = New System.Drawing.Point(104, 3)
        Me.Txt_M_Rate.MaxLength = 249
        Me.Txt_M_Rate.Name = "Txt_M_Rate"
        Me.Txt_M_Rate.Size = New System.Drawing.Size(81, 22)
        Me.Txt_M_Rate.TabIndex = 0
        '
        'Tlp_OpenText1
        '
        Me.Tlp_OpenText1.AutoSize = True
        Me.Tlp_OpenText1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText1.ColumnCount = 2
        Me.Tlp_OpenText1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText1.Controls.Add(Me.Lbl_OpenText1, 0, 0)
        Me.Tlp_OpenText1.Controls.Add(Me.Txt_OpenText1, 1, 0)
        Me.Tlp_OpenText1.Location = New System.Drawing.Point(772, 325)
        Me.Tlp_OpenText1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText1.Name = "Tlp_OpenText1"
        Me.Tlp_OpenText1.RowCount = 1
        Me.Tlp_OpenText1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText1.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText1.TabIndex = 29
        '
        'Lbl_OpenText1
        '
        Me.Lbl_OpenText1.AutoSize = True
        Me.Lbl_OpenText1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText1.Name = "Lbl_OpenText1"
        Me.Lbl_OpenText1.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText1.TabIndex = 175
        Me.Lbl_OpenText1.Text = "Open Text 1"
        '
        'Txt_OpenText1
        '
        Me.Txt_OpenText1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText1.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText1.MaxLength = 249
        Me.Txt_OpenText1.Name = "Txt_OpenText1"
        Me.Txt_OpenText1.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText1.TabIndex = 13
        '
        'Tlp_OpenText2
        '
        Me.Tlp_OpenText2.AutoSize = True
        Me.Tlp_OpenText2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText2.ColumnCount = 2
        Me.Tlp_OpenText2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText2.Controls.Add(Me.Lbl_OpenText2, 0, 0)
        Me.Tlp_OpenText2.Controls.Add(Me.Txt_OpenText2, 1, 0)
        Me.Tlp_OpenText2.Location = New System.Drawing.Point(772, 351)
        Me.Tlp_OpenText2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText2.Name = "Tlp_OpenText2"
        Me.Tlp_OpenText2.RowCount = 1
        Me.Tlp_OpenText2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText2.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText2.TabIndex = 30
        '
        'Lbl_OpenText2
        '
        Me.Lbl_OpenText2.AutoSize = True
        Me.Lbl_OpenText2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText2.Name = "Lbl_OpenText2"
        Me.Lbl_OpenText2.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText2.TabIndex = 175
        Me.Lbl_OpenText2.Text = "Open Text 2"
        '
        'Txt_OpenText2
        '
        Me.Txt_OpenText2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText2.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText2.MaxLength = 249
        Me.Txt_OpenText2.Name = "Txt_OpenText2"
        Me.Txt_OpenText2.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText2.TabIndex = 13
        '
        'Tlp_OpenText3
        '
        Me.Tlp_OpenText3.AutoSize = True
        Me.Tlp_OpenText3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText3.ColumnCount = 2
        Me.Tlp_OpenText3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText3.Controls.Add(Me.Lbl_OpenText3, 0, 0)
        Me.Tlp_OpenText3.Controls.Add(Me.Txt_OpenText3, 1, 0)
        Me.Tlp_OpenText3.Location = New System.Drawing.Point(772, 377)
        Me.Tlp_OpenText3.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText3.Name = "Tlp_OpenText3"
        Me.Tlp_OpenText3.RowCount = 1
        Me.Tlp_OpenText3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText3.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText3.TabIndex = 31
        '
        'Lbl_OpenText3
        '
        Me.Lbl_OpenText3.AutoSize = True
        Me.Lbl_OpenText3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText3.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText3.Name = "Lbl_OpenText3"
        Me.Lbl_OpenText3.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText3.TabIndex = 175
        Me.Lbl_OpenText3.Text = "Open Text 3"
        '
        'Txt_OpenText3
        '
        Me.Txt_OpenText3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText3.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText3.MaxLength = 249
        Me.Txt_OpenText3.Name = "Txt_OpenText3"
        Me.Txt_OpenText3.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText3.TabIndex = 13
        '
        'Tlp_OpenText4
        '
        Me.Tlp_OpenText4.AutoSize = True
        Me.Tlp_OpenText4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText4.ColumnCount = 2
        Me.Tlp_OpenText4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText4.Controls.Add(Me.Lbl_OpenText4, 0, 0)
        Me.Tlp_OpenText4.Controls.Add(Me.Txt_OpenText4, 1, 0)
        Me.Tlp_OpenText4.Location = New System.Drawing.Point(772, 403)
        Me.Tlp_OpenText4.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText4.Name = "Tlp_OpenText4"
        Me.Tlp_OpenText4.RowCount = 1
        Me.Tlp_OpenText4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText4.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText4.TabIndex = 32
        '
        'Lbl_OpenText4
        '
        Me.Lbl_OpenText4.AutoSize = True
        Me.Lbl_OpenText4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText4.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText4.Name = "Lbl_OpenText4"
        Me.Lbl_OpenText4.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText4.TabIndex = 175
        Me.Lbl_OpenText4.Text = "Open Text 4"
        '
        'Txt_OpenText4
        '
        Me.Txt_OpenText4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText4.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText4.MaxLength = 249
        Me.Txt_OpenText4.Name = "Txt_OpenText4"
        Me.Txt_OpenText4.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText4.TabIndex = 13
        '
        'Tlp_OpenText5
        '
        Me.Tlp_OpenText5.AutoSize = True
        Me.Tlp_OpenText5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText5.ColumnCount = 2
        Me.Tlp_OpenText5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText5.Controls.Add(Me.Lbl_OpenText5, 0, 0)
        Me.Tlp_OpenText5.Controls.Add(Me.Txt_OpenText5, 1, 0)
        Me.Tlp_OpenText5.Location = New System.Drawing.Point(772, 429)
        Me.Tlp_OpenText5.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText5.Name = "Tlp_OpenText5"
        Me.Tlp_OpenText5.RowCount = 1
        Me.Tlp_OpenText5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText5.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText5.TabIndex = 33
        '
        'Lbl_OpenText5
        '
        Me.Lbl_OpenText5.AutoSize = True
        Me.Lbl_OpenText5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText5.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText5.Name = "Lbl_OpenText5"
        Me.Lbl_OpenText5.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText5.TabIndex = 175
        Me.Lbl_OpenText5.Text = "Open Text 5"
        '
        'Txt_OpenText5
        '
        Me.Txt_OpenText5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText5.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText5.MaxLength = 249
        Me.Txt_OpenText5.Name = "Txt_OpenText5"
        Me.Txt_OpenText5.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText5.TabIndex = 13
        '
        'Tlp_OpenText6
        '
        Me.Tlp_OpenText6.AutoSize = True
        Me.Tlp_OpenText6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText6.ColumnCount = 2
        Me.Tlp_OpenText6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText6.Controls.Add(Me.Lbl_OpenText6, 0, 0)
        Me.Tlp_OpenText6.Controls.Add(Me.Txt_OpenText6, 1, 0)
        Me.Tlp_OpenText6.Location = New System.Drawing.Point(772, 455)
        Me.Tlp_OpenText6.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText6.Name = "Tlp_OpenText6"
        Me.Tlp_OpenText6.RowCount = 1
        Me.Tlp_OpenText6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText6.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText6.TabIndex = 34
        '
        'Lbl_OpenText6
        '
        Me.Lbl_OpenText6.AutoSize = True
        Me.Lbl_OpenText6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText6.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText6.Name = "Lbl_OpenText6"
        Me.Lbl_OpenText6.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText6.TabIndex = 175
        Me.Lbl_OpenText6.Text = "Open Text 6"
        '
        'Txt_OpenText6
        '
        Me.Txt_OpenText6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText6.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText6.MaxLength = 249
        Me.Txt_OpenText6.Name = "Txt_OpenText6"
        Me.Txt_OpenText6.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText6.TabIndex = 13
        '
        'Tlp_OpenText7
        '
        Me.Tlp_OpenText7.AutoSize = True
        Me.Tlp_OpenText7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText7.ColumnCount = 2
        Me.Tlp_OpenText7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText7.Controls.Add(Me.Lbl_OpenText7, 0, 0)
        Me.Tlp_OpenText7.Controls.Add(Me.Txt_OpenText7, 1, 0)
        Me.Tlp_OpenText7.Location = New System.Drawing.Point(772, 481)
        Me.Tlp_OpenText7.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText7.Name = "Tlp_OpenText7"
        Me.Tlp_OpenText7.RowCount = 1
        Me.Tlp_OpenText7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText7.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText7.TabIndex = 35
        '
        'Lbl_OpenText7
        '
        Me.Lbl_OpenText7.AutoSize = True
        Me.Lbl_OpenText7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText7.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText7.Name = "Lbl_OpenText7"
        Me.Lbl_OpenText7.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText7.TabIndex = 175
        Me.Lbl_OpenText7.Text = "Open Text 7"
        '
        'Txt_OpenText7
        '
        Me.Txt_OpenText7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText7.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText7.MaxLength = 249
        Me.Txt_OpenText7.Name = "Txt_OpenText7"
        Me.Txt_OpenText7.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText7.TabIndex = 13
        '
        'Tlp_OpenText8
        '
        Me.Tlp_OpenText8.AutoSize = True
        Me.Tlp_OpenText8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText8.ColumnCount = 2
        Me.Tlp_OpenText8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText8.Controls.Add(Me.Lbl_OpenText8, 0, 0)
        Me.Tlp_OpenText8.Controls.Add(Me.Txt_OpenText8, 1, 0)
        Me.Tlp_OpenText8.Location = New System.Drawing.Point(1158, 0)
        Me.Tlp_OpenText8.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText8.Name = "Tlp_OpenText8"
        Me.Tlp_OpenText8.RowCount = 1
        Me.Tlp_OpenText8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText8.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText8.TabIndex = 36
        '
        'Lbl_OpenText8
        '
        Me.Lbl_OpenText8.AutoSize = True
        Me.Lbl_OpenText8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText8.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText8.Name = "Lbl_OpenText8"
        Me.Lbl_OpenText8.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText8.TabIndex = 175
        Me.Lbl_OpenText8.Text = "Open Text 8"
        '
        'Txt_OpenText8
        '
        Me.Txt_OpenText8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText8.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText8.MaxLength = 249
        Me.Txt_OpenText8.Name = "Txt_OpenText8"
        Me.Txt_OpenText8.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText8.TabIndex = 13
        '
        'Tlp_OpenText9
        '
        Me.Tlp_OpenText9.AutoSize = True
        Me.Tlp_OpenText9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText9.ColumnCount = 2
        Me.Tlp_OpenText9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText9.Controls.Add(Me.Lbl_OpenText9, 0, 0)
        Me.Tlp_OpenText9.Controls.Add(Me.Txt_OpenText9, 1, 0)
        Me.Tlp_OpenText9.Location = New System.Drawing.Point(1158, 26)
        Me.Tlp_OpenText9.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText9.Name = "Tlp_OpenText9"
        Me.Tlp_OpenText9.RowCount = 1
        Me.Tlp_OpenText9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText9.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText9.TabIndex = 37
        '
        'Lbl_OpenText9
        '
        Me.Lbl_OpenText9.AutoSize = True
        Me.Lbl_OpenText9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText9.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText9.Name = "Lbl_OpenText9"
        Me.Lbl_OpenText9.Size = New System.Drawing.Size(68, 13)
        Me.Lbl_OpenText9.TabIndex = 175
        Me.Lbl_OpenText9.Text = "Open Text 9"
        '
        'Txt_OpenText9
        '
        Me.Txt_OpenText9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText9.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText9.MaxLength = 249
        Me.Txt_OpenText9.Name = "Txt_OpenText9"
        Me.Txt_OpenText9.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText9.TabIndex = 13
        '
        'Tlp_OpenText10
        '
        Me.Tlp_OpenText10.AutoSize = True
        Me.Tlp_OpenText10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_OpenText10.ColumnCount = 2
        Me.Tlp_OpenText10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_OpenText10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_OpenText10.Controls.Add(Me.Lbl_OpenText10, 0, 0)
        Me.Tlp_OpenText10.Controls.Add(Me.Txt_OpenText10, 1, 0)
        Me.Tlp_OpenText10.Location = New System.Drawing.Point(1158, 52)
        Me.Tlp_OpenText10.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_OpenText10.Name = "Tlp_OpenText10"
        Me.Tlp_OpenText10.RowCount = 1
        Me.Tlp_OpenText10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_OpenText10.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_OpenText10.TabIndex = 38
        '
        'Lbl_OpenText10
        '
        Me.Lbl_OpenText10.AutoSize = True
        Me.Lbl_OpenText10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_OpenText10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_OpenText10.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_OpenText10.Name = "Lbl_OpenText10"
        Me.Lbl_OpenText10.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_OpenText10.TabIndex = 175
        Me.Lbl_OpenText10.Text = "Open Text 10"
        '
        'Txt_OpenText10
        '
        Me.Txt_OpenText10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_OpenText10.Location = New System.Drawing.Point(104, 3)
        Me.Txt_OpenText10.MaxLength = 249
        Me.Txt_OpenText10.Name = "Txt_OpenText10"
        Me.Txt_OpenText10.Size = New System.Drawing.Size(177, 22)
        Me.Txt_OpenText10.TabIndex = 13
        '
        'Tlp_Freight
        '
        Me.Tlp_Freight.AutoSize = True
        Me.Tlp_Freight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Freight.ColumnCount = 2
        Me.Tlp_Freight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Freight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Freight.Controls.Add(Me.Txt_FreightCharges, 1, 1)
        Me.Tlp_Freight.Controls.Add(Me.lbl_FreightAmount, 0, 1)
        Me.Tlp_Freight.Controls.Add(Me.Lbl_FreightAccount, 0, 0)
        Me.Tlp_Freight.Controls.Add(Me.Cmb_FreightAccount, 1, 0)
        Me.Tlp_Freight.Location = New System.Drawing.Point(1158, 78)
        Me.Tlp_Freight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Freight.Name = "Tlp_Freight"
        Me.Tlp_Freight.RowCount = 2
        Me.Tlp_Freight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Freight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Freight.Size = New System.Drawing.Size(386, 52)
        Me.Tlp_Freight.TabIndex = 39
        '
        'Tlp_PaymentTerms
        '
        Me.Tlp_PaymentTerms.AutoSize = True
        Me.Tlp_PaymentTerms.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_PaymentTerms.ColumnCount = 2
        Me.Tlp_PaymentTerms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_PaymentTerms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_PaymentTerms.Controls.Add(Me.Lbl_PaymentTerms, 0, 0)
        Me.Tlp_PaymentTerms.Controls.Add(Me.Cmb_PaymentTerms, 1, 0)
        Me.Tlp_PaymentTerms.Location = New System.Drawing.Point(1158, 130)
        Me.Tlp_PaymentTerms.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PaymentTerms.Name = "Tlp_PaymentTerms"
        Me.Tlp_PaymentTerms.RowCount = 1
        Me.Tlp_PaymentTerms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PaymentTerms.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PaymentTerms.TabIndex = 40
        '
        'Tlp_Currency
        '
        Me.Tlp_Currency.AutoSize = True
        Me.Tlp_Currency.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Currency.ColumnCount = 5
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Currency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.Tlp_Currency.Controls.Add(Me.Label43, 2, 0)
        Me.Tlp_Currency.Controls.Add(Me.Lbl_Currency, 0, 0)
        Me.Tlp_Currency.Controls.Add(Me.Cmb_CurrExchangeRate, 4, 0)
        Me.Tlp_Currency.Controls.Add(Me.Txt_ExchangeRate, 3, 0)
        Me.Tlp_Currency.Controls.Add(Me.Cmb_Currency, 1, 0)
        Me.Tlp_Currency.Location = New System.Drawing.Point(1158, 156)
        Me.Tlp_Currency.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Currency.Name = "Tlp_Currency"
        Me.Tlp_Currency.RowCount = 1
        Me.Tlp_Currency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Currency.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_Currency.TabIndex = 41
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Location = New System.Drawing.Point(185, 6)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 13)
        Me.Label43.TabIndex = 175
        Me.Label43.Text = "Exch. @"
        '
        'Lbl_Currency
        '
        Me.Lbl_Currency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_Currency.AutoSize = True
        Me.Lbl_Currency.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Currency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Currency.Location = New System.Drawing.Point(3, 6)
        Me.Lbl_Currency.Name = "Lbl_Currency"
        Me.Lbl_Currency.Size = New System.Drawing.Size(52, 13)
        Me.Lbl_Currency.TabIndex = 184
        Me.Lbl_Currency.Text = "Currency"
        '
        'Cmb_CurrExchangeRate
        '
        Me.Cmb_CurrExchangeRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CurrExchangeRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CurrExchangeRate.FormattingEnabled = True
        Me.Cmb_CurrExchangeRate.Location = New System.Drawing.Point(319, 3)
        Me.Cmb_CurrExchangeRate.Name = "Cmb_CurrExchangeRate"
        Me.Cmb_CurrExchangeRate.Size = New System.Drawing.Size(64, 21)
        Me.Cmb_CurrExchangeRate.TabIndex = 19
        '
        'Txt_ExchangeRate
        '
        Me.Txt_ExchangeRate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ExchangeRate.Location = New System.Drawing.Point(249, 3)
        Me.Txt_ExchangeRate.MaxLength = 249
        Me.Txt_ExchangeRate.Name = "Txt_ExchangeRate"
        Me.Txt_ExchangeRate.Size = New System.Drawing.Size(64, 22)
        Me.Txt_ExchangeRate.TabIndex = 18
        '
        'Cmb_Currency
        '
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Currency.FormattingEnabled = True
        Me.Cmb_Currency.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(64, 21)
        Me.Cmb_Currency.TabIndex = 17
        '
        'Tlp_AgainstVoucher0
        '
        Me.Tlp_AgainstVoucher0.AutoSize = True
        Me.Tlp_AgainstVoucher0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_AgainstVoucher0.ColumnCount = 2
        Me.Tlp_AgainstVoucher0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_AgainstVoucher0.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_AgainstVoucher0.Controls.Add(Me.Lbl_AgainstVoucher0, 0, 0)
        Me.Tlp_AgainstVoucher0.Controls.Add(Me.cmb_AgainstVoucher, 1, 0)
        Me.Tlp_AgainstVoucher0.Location = New System.Drawing.Point(1158, 182)
        Me.Tlp_AgainstVoucher0.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_AgainstVoucher0.Name = "Tlp_AgainstVoucher0"
        Me.Tlp_AgainstVoucher0.RowCount = 1
        Me.Tlp_AgainstVoucher0.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_AgainstVoucher0.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_AgainstVoucher0.TabIndex = 42
        '
        'Lbl_AgainstVoucher0
        '
        Me.Lbl_AgainstVoucher0.AutoSize = True
        Me.Lbl_AgainstVoucher0.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher0.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher0.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AgainstVoucher0.Name = "Lbl_AgainstVoucher0"
        Me.Lbl_AgainstVoucher0.Size = New System.Drawing.Size(93, 15)
        Me.Lbl_AgainstVoucher0.TabIndex = 5012
        Me.Lbl_AgainstVoucher0.Text = "Against Voucher"
        '
        'cmb_AgainstVoucher
        '
        Me.cmb_AgainstVoucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_AgainstVoucher.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AgainstVoucher.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmb_AgainstVoucher.FormattingEnabled = True
        Me.cmb_AgainstVoucher.Location = New System.Drawing.Point(104, 3)
        Me.cmb_AgainstVoucher.Name = "cmb_AgainstVoucher"
        Me.cmb_AgainstVoucher.Size = New System.Drawing.Size(279, 23)
        Me.cmb_AgainstVoucher.TabIndex = 18
        '
        'Tlp_AgainstVoucher1
        '
        Me.Tlp_AgainstVoucher1.AutoSize = True
        Me.Tlp_AgainstVoucher1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_AgainstVoucher1.ColumnCount = 2
        Me.Tlp_AgainstVoucher1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_AgainstVoucher1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_AgainstVoucher1.Controls.Add(Me.Lbl_AgainstVoucher1, 0, 0)
        Me.Tlp_AgainstVoucher1.Controls.Add(Me.SlcMultiCombo_AgainstVoucher, 1, 0)
        Me.Tlp_AgainstVoucher1.Location = New System.Drawing.Point(1158, 208)
        Me.Tlp_AgainstVoucher1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_AgainstVoucher1.Name = "Tlp_AgainstVoucher1"
        Me.Tlp_AgainstVoucher1.RowCount = 1
        Me.Tlp_AgainstVoucher1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_AgainstVoucher1.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_AgainstVoucher1.TabIndex = 43
        '
        'Lbl_AgainstVoucher1
        '
        Me.Lbl_AgainstVoucher1.AutoSize = True
        Me.Lbl_AgainstVoucher1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AgainstVoucher1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_AgainstVoucher1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AgainstVoucher1.Name = "Lbl_AgainstVoucher1"
        Me.Lbl_AgainstVoucher1.Size = New System.Drawing.Size(57, 15)
        Me.Lbl_AgainstVoucher1.TabIndex = 5015
        Me.Lbl_AgainstVoucher1.Text = "Against #"
        '
        'SlcMultiCombo_AgainstVoucher
        '
        Me.SlcMultiCombo_AgainstVoucher.BackColor = System.Drawing.Color.Transparent
        Me.SlcMultiCombo_AgainstVoucher.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlcMultiCombo_AgainstVoucher.Location = New System.Drawing.Point(104, 3)
        Me.SlcMultiCombo_AgainstVoucher.MyId = ""
        Me.SlcMultiCombo_AgainstVoucher.MyText = ""
        Me.SlcMultiCombo_AgainstVoucher.Name = "SlcMultiCombo_AgainstVoucher"
        Me.SlcMultiCombo_AgainstVoucher.Size = New System.Drawing.Size(277, 20)
        Me.SlcMultiCombo_AgainstVoucher.TabIndex = 19
        '
        'Tlp_Validity
        '
        Me.Tlp_Validity.AutoSize = True
        Me.Tlp_Validity.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Validity.ColumnCount = 2
        Me.Tlp_Validity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Validity.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Validity.Controls.Add(Me.Lbl_Validity, 0, 0)
        Me.Tlp_Validity.Controls.Add(Me.Txt_Validity, 1, 0)
        Me.Tlp_Validity.Location = New System.Drawing.Point(1158, 234)
        Me.Tlp_Validity.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Validity.Name = "Tlp_Validity"
        Me.Tlp_Validity.RowCount = 1
        Me.Tlp_Validity.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.Tlp_Validity.Size = New System.Drawing.Size(386, 54)
        Me.Tlp_Validity.TabIndex = 44
        '
        'Lbl_Validity
        '
        Me.Lbl_Validity.AutoSize = True
        Me.Lbl_Validity.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Validity.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Validity.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Validity.Name = "Lbl_Validity"
        Me.Lbl_Validity.Size = New System.Drawing.Size(45, 15)
        Me.Lbl_Validity.TabIndex = 5016
        Me.Lbl_Validity.Text = "Validity"
        '
        'Txt_Validity
        '
        Me.Txt_Validity.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Validity.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Validity.MaxLength = 10000
        Me.Txt_Validity.Multiline = True
        Me.Txt_Validity.Name = "Txt_Validity"
        Me.Txt_Validity.Size = New System.Drawing.Size(279, 48)
        Me.Txt_Validity.TabIndex = 20
        '
        'Tlp_Delivery
        '
        Me.Tlp_Delivery.AutoSize = True
        Me.Tlp_Delivery.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Delivery.ColumnCount = 2
        Me.Tlp_Delivery.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Delivery.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Delivery.Controls.Add(Me.Lbl_Delivery, 0, 0)
        Me.Tlp_Delivery.Controls.Add(Me.Txt_Delivery, 1, 0)
        Me.Tlp_Delivery.Location = New System.Drawing.Point(1158, 288)
        Me.Tlp_Delivery.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Delivery.Name = "Tlp_Delivery"
        Me.Tlp_Delivery.RowCount = 1
        Me.Tlp_Delivery.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.Tlp_Delivery.Size = New System.Drawing.Size(386, 54)
        Me.Tlp_Delivery.TabIndex = 45
        '
        'Lbl_Delivery
        '
        Me.Lbl_Delivery.AutoSize = True
        Me.Lbl_Delivery.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Delivery.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Delivery.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Delivery.Name = "Lbl_Delivery"
        Me.Lbl_Delivery.Size = New System.Drawing.Size(49, 15)
        Me.Lbl_Delivery.TabIndex = 5017
        Me.Lbl_Delivery.Text = "Delivery"
        '
        'Txt_Delivery
        '
        Me.Txt_Delivery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Delivery.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Delivery.Location = New System.Drawing.Point(104, 3)
        Me.Txt_Delivery.MaxLength = 10000
        Me.Txt_Delivery.Multiline = True
        Me.Txt_Delivery.Name = "Txt_Delivery"
        Me.Txt_Delivery.Size = New System.Drawing.Size(279, 48)
        Me.Txt_Delivery.TabIndex = 21
        '
        'Tlp_Remarks
        '
        Me.Tlp_Remarks.AutoSize = True
        Me.Tlp_Remarks.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Remarks.ColumnCount = 2
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Remarks.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Remarks.Controls.Add(Me.Txt_Remarks, 1, 0)
        Me.Tlp_Remarks.Controls.Add(Me.lbl_Remarks, 0, 0)
        Me.Tlp_Remarks.Location = New System.Drawing.Point(1158, 342)
        Me.Tlp_Remarks.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Remarks.Name = "Tlp_Remarks"
        Me.Tlp_Remarks.RowCount = 1
        Me.Tlp_Remarks.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.Tlp_Remarks.Size = New System.Drawing.Size(386, 54)
        Me.Tlp_Remarks.TabIndex = 46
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
    End Sub

End Class
