Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()

        '
        'Tlp_Transporter
        '
        Me.Tlp_Transporter.Controls.Add(Me.Lbl_TransportationAccount, 0, 0)
        Me.Tlp_Transporter.Controls.Add(Me.SlcMultiCombo_Transporter, 1, 0)
        Me.Tlp_Transporter.Location = New System.Drawing.Point(1158, 396)
        Me.Tlp_Transporter.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Transporter.Name = "Tlp_Transporter"
        Me.Tlp_Transporter.RowCount = 2
        Me.Tlp_Transporter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Transporter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_Transporter.Size = New System.Drawing.Size(386, 52)
        Me.Tlp_Transporter.TabIndex = 47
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
        Me.Lbl_TransportationCharges.Size = New System.Drawing.Size(86, 26)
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
        Me.Lbl_TransportationAccount.Size = New System.Drawing.Size(88, 13)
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
        Me.Tlp_CarryWala.Location = New System.Drawing.Point(1158, 448)
        Me.Tlp_CarryWala.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CarryWala.Name = "Tlp_CarryWala"
        Me.Tlp_CarryWala.RowCount = 1
        Me.Tlp_CarryWala.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_CarryWala.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_CarryWala.TabIndex = 48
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
        Me.Tlp_Rtf1.Location = New System.Drawing.Point(1544, 0)
        Me.Tlp_Rtf1.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rtf1.Name = "Tlp_Rtf1"
        Me.Tlp_Rtf1.RowCount = 1
        Me.Tlp_Rtf1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_Rtf1.Size = New System.Drawing.Size(386, 110)
        Me.Tlp_Rtf1.TabIndex = 49
        '
        'Lbl_Rtf1
        '
        Me.Lbl_Rtf1.AutoSize = True
        Me.Lbl_Rtf1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rtf1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rtf1.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Rtf1.Name = "Lbl_Rtf1"
        Me.Lbl_Rtf1.Size = New System.Drawing.Size(31, 15)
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
        Me.Tlp_Rtf2.Location = New System.Drawing.Point(1544, 110)
        Me.Tlp_Rtf2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Rtf2.Name = "Tlp_Rtf2"
        Me.Tlp_Rtf2.RowCount = 1
        Me.Tlp_Rtf2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.Tlp_Rtf2.Size = New System.Drawing.Size(386, 110)
        Me.Tlp_Rtf2.TabIndex = 50
        '
        'Lbl_Rtf2
        '
        Me.Lbl_Rtf2.AutoSize = True
        Me.Lbl_Rtf2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Rtf2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_Rtf2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Rtf2.Name = "Lbl_Rtf2"
        Me.Lbl_Rtf2.Size = New System.Drawing.Size(31, 15)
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
        'Tlp_Tag
        '
        Me.Tlp_Tag.AutoSize = True
        Me.Tlp_Tag.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Tlp_Tag.ColumnCount = 2
        Me.Tlp_Tag.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.Tlp_Tag.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 285.0!))
        Me.Tlp_Tag.Controls.Add(Me.Cmb_Tag, 1, 0)
        Me.Tlp_Tag.Controls.Add(Me.Label85, 0, 0)
        Me.Tlp_Tag.Location = New System.Drawing.Point(1544, 220)
        Me.Tlp_Tag.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Tag.Name = "Tlp_Tag"
        Me.Tlp_Tag.RowCount = 1
        Me.Tlp_Tag.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_Tag.Size = New System.Drawing.Size(386, 27)
        Me.Tlp_Tag.TabIndex = 51
        '
        'Cmb_Tag
        '
        Me.Cmb_Tag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Tag.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Tag.FormattingEnabled = True
        Me.Cmb_Tag.Location = New System.Drawing.Point(104, 3)
        Me.Cmb_Tag.Name = "Cmb_Tag"
        Me.Cmb_Tag.Size = New System.Drawing.Size(175, 21)
        Me.Cmb_Tag.TabIndex = 12
        Me.Cmb_Tag.TabStop = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label85.Location = New System.Drawing.Point(3, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(28, 13)
        Me.Label85.TabIndex = 190
        Me.Label85.Text = "Tag."
        '
        'Tlp_PercentToAdd
        '
        Me.Tlp_PercentToAdd.ColumnCount = 9
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Tlp_PercentToAdd.Controls.Add(Me.Lbl_PercentToAdd, 0, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd5, 6, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd4, 5, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd3, 4, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd2, 3, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd1, 2, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd0, 1, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd6, 7, 0)
        Me.Tlp_PercentToAdd.Controls.Add(Me.Opt_PercentToAdd7, 8, 0)
        Me.Tlp_PercentToAdd.Location = New System.Drawing.Point(1544, 247)
        Me.Tlp_PercentToAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PercentToAdd.Name = "Tlp_PercentToAdd"
        Me.Tlp_PercentToAdd.RowCount = 1
        Me.Tlp_PercentToAdd.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PercentToAdd.Size = New System.Drawing.Size(386, 26)
        Me.Tlp_PercentToAdd.TabIndex = 52
        '
        'Lbl_PercentToAdd
        '
        Me.Lbl_PercentToAdd.AutoSize = True
        Me.Lbl_PercentToAdd.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PercentToAdd.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lbl_PercentToAdd.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PercentToAdd.Name = "Lbl_PercentToAdd"
        Me.Lbl_PercentToAdd.Size = New System.Drawing.Size(10, 13)
        Me.Lbl_PercentToAdd.TabIndex = 158
        Me.Lbl_PercentToAdd.Text = "."
        '
        'Opt_PercentToAdd5
        '
        Me.Opt_PercentToAdd5.AutoSize = True
        Me.Opt_PercentToAdd5.Location = New System.Drawing.Point(234, 3)
        Me.Opt_PercentToAdd5.Name = "Opt_PercentToAdd5"
        Me.Opt_PercentToAdd5.Size = New System.Drawing.Size(40, 20)
        Me.Opt_PercentToAdd5.TabIndex = 40
        Me.Opt_PercentToAdd5.Text = "10"
        Me.Opt_PercentToAdd5.UseVisualStyleBackColor = True
        '
        'Opt_PercentToAdd4
        '
        Me.Opt_PercentToAdd4.AutoSize = True
        Me.Opt_PercentToAdd4.Location = New System.Drawing.Point(195, 3)
        Me.Opt_PercentToAdd4.Name = "Opt_PercentToAdd4"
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
        Me.Flp_Totals.Controls.Add(Me.Tlp_ServiceCharges)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalCarry)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterCarry)
        Me.Flp_Totals.Controls.Add(Me.Tlp_ValueAddition)
        Me.Flp_Totals.Controls.Add(Me.Tlp_AmountAfterValueAddion)
        Me.Flp_Totals.Controls.Add(Me.Tlp_PreviousBal)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TotalAfterPreviousBal)
        Me.Flp_Totals.Controls.Add(Me.Tlp_PaidByCash)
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
        Me.Flp_Totals.Controls.Add(Me.Tlp_PaidByChq)
        Me.Flp_Totals.Controls.Add(Me.Tlp_TransporterBalance)
        Me.Flp_Totals.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Flp_Totals.Location = New System.Drawing.Point(1553, 56)
        Me.Flp_Totals.Name = "Flp_Totals"
        Me.Flp_Totals.Size = New System.Drawing.Size(254, 468)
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
        Me.Txt_TotalAsPerMin.TabIndex = 191
        Me.Txt_TotalAsPerMin.Text = "Sub. Total (Min.Rate)"
        Me.Txt_TotalAsPerMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAsPerMRP
        '
        Me.Tlp_TotalAsPerMRP.AutoSize = True
        Me.Tlp_TotalAsPerMRP.ColumnCount = 2
        Me.Tlp_TotalAsPerMRP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAsPerMRP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAsPerMRP.Controls.Add(Me.Lbl_TotalAsPerMRP, 0, 0)
        Me.Tlp_TotalAsPerMRP.Controls.Add(Me.Txt_TotalAsPerMRP, 1, 0)
        Me.Tlp_TotalAsPerMRP.Location = New System.Drawing.Point(0, 50)
        Me.Tlp_TotalAsPerMRP.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAsPerMRP.Name = "Tlp_TotalAsPerMRP"
        Me.Tlp_TotalAsPerMRP.RowCount = 1
        Me.Tlp_TotalAsPerMRP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAsPerMRP.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAsPerMRP.TabIndex = 1
        Me.Tlp_TotalAsPerMRP.Visible = False
        '
        'Lbl_TotalAsPerMRP
        '
        Me.Lbl_TotalAsPerMRP.AutoSize = True
        Me.Lbl_TotalAsPerMRP.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalAsPerMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAsPerMRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAsPerMRP.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAsPerMRP.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAsPerMRP.Name = "Lbl_TotalAsPerMRP"
        Me.Lbl_TotalAsPerMRP.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAsPerMRP.TabIndex = 190
        Me.Lbl_TotalAsPerMRP.Text = "Sub. Total (MRP)"
        '
        'Txt_TotalAsPerMRP
        '
        Me.Txt_TotalAsPerMRP.AutoSize = True
        Me.Txt_TotalAsPerMRP.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalAsPerMRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAsPerMRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAsPerMRP.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAsPerMRP.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAsPerMRP.Name = "Txt_TotalAsPerMRP"
        Me.Txt_TotalAsPerMRP.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalAsPerMRP.TabIndex = 191
        Me.Txt_TotalAsPerMRP.Text = "Sub. Total (as per MRP)"
        Me.Txt_TotalAsPerMRP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_Saving
        '
        Me.Tlp_Saving.AutoSize = True
        Me.Tlp_Saving.ColumnCount = 2
        Me.Tlp_Saving.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_Saving.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_Saving.Controls.Add(Me.Lbl_Saving, 0, 0)
        Me.Tlp_Saving.Controls.Add(Me.Txt_Saving, 1, 0)
        Me.Tlp_Saving.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tlp_Saving.Location = New System.Drawing.Point(0, 75)
        Me.Tlp_Saving.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_Saving.Name = "Tlp_Saving"
        Me.Tlp_Saving.RowCount = 1
        Me.Tlp_Saving.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_Saving.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_Saving.TabIndex = 2
        Me.Tlp_Saving.Visible = False
        '
        'Lbl_Saving
        '
        Me.Lbl_Saving.AutoSize = True
        Me.Lbl_Saving.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_Saving.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_Saving.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Saving.ForeColor = System.Drawing.Color.White
        Me.Lbl_Saving.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_Saving.Name = "Lbl_Saving"
        Me.Lbl_Saving.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_Saving.TabIndex = 191
        Me.Lbl_Saving.Text = "Saving"
        '
        'Txt_Saving
        '
        Me.Txt_Saving.AutoSize = True
        Me.Txt_Saving.BackColor = System.Drawing.Color.DarkOrange
        Me.Txt_Saving.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_Saving.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Saving.ForeColor = System.Drawing.Color.White
        Me.Txt_Saving.Location = New System.Drawing.Point(163, 0)
        Me.Txt_Saving.Name = "Txt_Saving"
        Me.Txt_Saving.Size = New System.Drawing.Size(194, 25)
        Me.Txt_Saving.TabIndex = 192
        Me.Txt_Saving.Text = "Saving"
        Me.Txt_Saving.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_SubTotalBeforeDisc
        '
        Me.Tlp_SubTotalBeforeDisc.AutoSize = True
        Me.Tlp_SubTotalBeforeDisc.ColumnCount = 2
        Me.Tlp_SubTotalBeforeDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_SubTotalBeforeDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_SubTotalBeforeDisc.Controls.Add(Me.Lbl_SubTotalBeforeDisc, 0, 0)
        Me.Tlp_SubTotalBeforeDisc.Controls.Add(Me.Txt_SubTotalBeforeDisc, 1, 0)
        Me.Tlp_SubTotalBeforeDisc.Location = New System.Drawing.Point(0, 100)
        Me.Tlp_SubTotalBeforeDisc.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SubTotalBeforeDisc.Name = "Tlp_SubTotalBeforeDisc"
        Me.Tlp_SubTotalBeforeDisc.RowCount = 1
        Me.Tlp_SubTotalBeforeDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_SubTotalBeforeDisc.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_SubTotalBeforeDisc.TabIndex = 3
        Me.Tlp_SubTotalBeforeDisc.Visible = False
        '
        'Tlp_TotalTradeOffer
        '
        Me.Tlp_TotalTradeOffer.AutoSize = True
        Me.Tlp_TotalTradeOffer.ColumnCount = 2
        Me.Tlp_TotalTradeOffer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalTradeOffer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalTradeOffer.Controls.Add(Me.Lbl_TotalTradeOffer, 0, 0)
        Me.Tlp_TotalTradeOffer.Controls.Add(Me.Txt_TotalTradeOffer, 1, 0)
        Me.Tlp_TotalTradeOffer.Location = New System.Drawing.Point(0, 125)
        Me.Tlp_TotalTradeOffer.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalTradeOffer.Name = "Tlp_TotalTradeOffer"
        Me.Tlp_TotalTradeOffer.RowCount = 1
        Me.Tlp_TotalTradeOffer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalTradeOffer.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalTradeOffer.TabIndex = 4
        Me.Tlp_TotalTradeOffer.Visible = False
        '
        'Tlp_TotalDistDisc
        '
        Me.Tlp_TotalDistDisc.AutoSize = True
        Me.Tlp_TotalDistDisc.ColumnCount = 2
        Me.Tlp_TotalDistDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalDistDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalDistDisc.Controls.Add(Me.Lbl_TotalDistDisc, 0, 0)
        Me.Tlp_TotalDistDisc.Controls.Add(Me.Txt_TotalDistDisc, 1, 0)
        Me.Tlp_TotalDistDisc.Location = New System.Drawing.Point(0, 150)
        Me.Tlp_TotalDistDisc.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalDistDisc.Name = "Tlp_TotalDistDisc"
        Me.Tlp_TotalDistDisc.RowCount = 1
        Me.Tlp_TotalDistDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalDistDisc.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalDistDisc.TabIndex = 13076
        Me.Tlp_TotalDistDisc.Visible = False
        '
        'Lbl_TotalDistDisc
        '
        Me.Lbl_TotalDistDisc.AutoSize = True
        Me.Lbl_TotalDistDisc.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalDistDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalDistDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalDistDisc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalDistDisc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalDistDisc.Name = "Lbl_TotalDistDisc"
        Me.Lbl_TotalDistDisc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalDistDisc.TabIndex = 171
        Me.Lbl_TotalDistDisc.Text = "Total Dist. Disc."
        '
        'Txt_TotalDistDisc
        '
        Me.Txt_TotalDistDisc.AutoSize = True
        Me.Txt_TotalDistDisc.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_TotalDistDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalDistDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalDistDisc.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalDistDisc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalDistDisc.Name = "Txt_TotalDistDisc"
        Me.Txt_TotalDistDisc.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalDistDisc.TabIndex = 182
        Me.Txt_TotalDistDisc.Text = "Total Dist. Disc"
        Me.Txt_TotalDistDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalSoleDisc
        '
        Me.Tlp_TotalSoleDisc.AutoSize = True
        Me.Tlp_TotalSoleDisc.ColumnCount = 2
        Me.Tlp_TotalSoleDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalSoleDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalSoleDisc.Controls.Add(Me.Lbl_TotalSoleDisc, 0, 0)
        Me.Tlp_TotalSoleDisc.Controls.Add(Me.Txt_TotalSoleDisc, 1, 0)
        Me.Tlp_TotalSoleDisc.Location = New System.Drawing.Point(0, 175)
        Me.Tlp_TotalSoleDisc.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalSoleDisc.Name = "Tlp_TotalSoleDisc"
        Me.Tlp_TotalSoleDisc.RowCount = 1
        Me.Tlp_TotalSoleDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalSoleDisc.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalSoleDisc.TabIndex = 13077
        Me.Tlp_TotalSoleDisc.Visible = False
        '
        'Lbl_TotalSoleDisc
        '
        Me.Lbl_TotalSoleDisc.AutoSize = True
        Me.Lbl_TotalSoleDisc.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalSoleDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalSoleDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalSoleDisc.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalSoleDisc.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalSoleDisc.Name = "Lbl_TotalSoleDisc"
        Me.Lbl_TotalSoleDisc.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalSoleDisc.TabIndex = 171
        Me.Lbl_TotalSoleDisc.Text = "Total Sole Disc."
        '
        'Txt_TotalSoleDisc
        '
        Me.Txt_TotalSoleDisc.AutoSize = True
        Me.Txt_TotalSoleDisc.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_TotalSoleDisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalSoleDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalSoleDisc.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalSoleDisc.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalSoleDisc.Name = "Txt_TotalSoleDisc"
        Me.Txt_TotalSoleDisc.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalSoleDisc.TabIndex = 182
        Me.Txt_TotalSoleDisc.Text = "Total Sole disc."
        Me.Txt_TotalSoleDisc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalDisc
        '
        Me.Tlp_TotalDisc.AutoSize = True
        Me.Tlp_TotalDisc.ColumnCount = 2
        Me.Tlp_TotalDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalDisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalDisc.Controls.Add(Me.Lbl_TotalDisc, 0, 0)
        Me.Tlp_TotalDisc.Controls.Add(Me.Txt_TotalDisc, 1, 0)
        Me.Tlp_TotalDisc.Location = New System.Drawing.Point(0, 200)
        Me.Tlp_TotalDisc.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalDisc.Name = "Tlp_TotalDisc"
        Me.Tlp_TotalDisc.RowCount = 1
        Me.Tlp_TotalDisc.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalDisc.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalDisc.TabIndex = 5
        Me.Tlp_TotalDisc.Visible = False
        '
        'Tlp_TotalDisc2
        '
        Me.Tlp_TotalDisc2.AutoSize = True
        Me.Tlp_TotalDisc2.ColumnCount = 2
        Me.Tlp_TotalDisc2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalDisc2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalDisc2.Controls.Add(Me.Lbl_TotalDisc2, 0, 0)
        Me.Tlp_TotalDisc2.Controls.Add(Me.Txt_TotalDisc2, 1, 0)
        Me.Tlp_TotalDisc2.Location = New System.Drawing.Point(0, 225)
        Me.Tlp_TotalDisc2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalDisc2.Name = "Tlp_TotalDisc2"
        Me.Tlp_TotalDisc2.RowCount = 1
        Me.Tlp_TotalDisc2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalDisc2.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalDisc2.TabIndex = 13079
        Me.Tlp_TotalDisc2.Visible = False
        '
        'Lbl_TotalDisc2
        '
        Me.Lbl_TotalDisc2.AutoSize = True
        Me.Lbl_TotalDisc2.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalDisc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalDisc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalDisc2.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalDisc2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalDisc2.Name = "Lbl_TotalDisc2"
        Me.Lbl_TotalDisc2.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalDisc2.TabIndex = 173
        Me.Lbl_TotalDisc2.Text = "Total Disc2."
        '
        'Txt_TotalDisc2
        '
        Me.Txt_TotalDisc2.AutoSize = True
        Me.Txt_TotalDisc2.BackColor = System.Drawing.Color.DarkMagenta
        Me.Txt_TotalDisc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalDisc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalDisc2.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalDisc2.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalDisc2.Name = "Txt_TotalDisc2"
        Me.Txt_TotalDisc2.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalDisc2.TabIndex = 183
        Me.Txt_TotalDisc2.Text = "Total Disc2."
        Me.Txt_TotalDisc2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_SubTotalBeforeTax
        '
        Me.Tlp_SubTotalBeforeTax.AutoSize = True
        Me.Tlp_SubTotalBeforeTax.ColumnCount = 2
        Me.Tlp_SubTotalBeforeTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_SubTotalBeforeTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_SubTotalBeforeTax.Controls.Add(Me.Lbl_SubTotalBeforeTax, 0, 0)
        Me.Tlp_SubTotalBeforeTax.Controls.Add(Me.Txt_SubTotalBeforeTax, 1, 0)
        Me.Tlp_SubTotalBeforeTax.Location = New System.Drawing.Point(0, 250)
        Me.Tlp_SubTotalBeforeTax.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SubTotalBeforeTax.Name = "Tlp_SubTotalBeforeTax"
        Me.Tlp_SubTotalBeforeTax.RowCount = 1
        Me.Tlp_SubTotalBeforeTax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_SubTotalBeforeTax.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_SubTotalBeforeTax.TabIndex = 6
        Me.Tlp_SubTotalBeforeTax.Visible = False
        '
        'Tlp_TotalTax
        '
        Me.Tlp_TotalTax.AutoSize = True
        Me.Tlp_TotalTax.ColumnCount = 2
        Me.Tlp_TotalTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalTax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalTax.Controls.Add(Me.Lbl_TotalTax, 0, 0)
        Me.Tlp_TotalTax.Controls.Add(Me.Txt_TotalTax, 1, 0)
        Me.Tlp_TotalTax.Location = New System.Drawing.Point(0, 275)
        Me.Tlp_TotalTax.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalTax.Name = "Tlp_TotalTax"
        Me.Tlp_TotalTax.RowCount = 1
        Me.Tlp_TotalTax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalTax.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalTax.TabIndex = 7
        Me.Tlp_TotalTax.Visible = False
        '
        'Tlp_TotalTax2
        '
        Me.Tlp_TotalTax2.AutoSize = True
        Me.Tlp_TotalTax2.ColumnCount = 2
        Me.Tlp_TotalTax2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalTax2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalTax2.Controls.Add(Me.Lbl_TotalTax2, 0, 0)
        Me.Tlp_TotalTax2.Controls.Add(Me.Txt_TotalTax2, 1, 0)
        Me.Tlp_TotalTax2.Location = New System.Drawing.Point(0, 300)
        Me.Tlp_TotalTax2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalTax2.Name = "Tlp_TotalTax2"
        Me.Tlp_TotalTax2.RowCount = 1
        Me.Tlp_TotalTax2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalTax2.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalTax2.TabIndex = 25
        Me.Tlp_TotalTax2.Visible = False
        '
        'Lbl_TotalTax2
        '
        Me.Lbl_TotalTax2.AutoSize = True
        Me.Lbl_TotalTax2.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalTax2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalTax2.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalTax2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalTax2.Name = "Lbl_TotalTax2"
        Me.Lbl_TotalTax2.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalTax2.TabIndex = 177
        Me.Lbl_TotalTax2.Text = "Total Tax 2"
        '
        'Txt_TotalTax2
        '
        Me.Txt_TotalTax2.AutoSize = True
        Me.Txt_TotalTax2.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalTax2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalTax2.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalTax2.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalTax2.Name = "Txt_TotalTax2"
        Me.Txt_TotalTax2.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalTax2.TabIndex = 185
        Me.Txt_TotalTax2.Text = "Total Tax 2"
        Me.Txt_TotalTax2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalWht
        '
        Me.Tlp_TotalWht.AutoSize = True
        Me.Tlp_TotalWht.ColumnCount = 2
        Me.Tlp_TotalWht.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalWht.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalWht.Controls.Add(Me.lbl_TotalWht, 0, 1)
        Me.Tlp_TotalWht.Controls.Add(Me.Txt_TotalWht, 1, 1)
        Me.Tlp_TotalWht.Controls.Add(Me.Txt_m_WHTpercent, 1, 0)
        Me.Tlp_TotalWht.Controls.Add(Me.Label14, 0, 0)
        Me.Tlp_TotalWht.Location = New System.Drawing.Point(0, 325)
        Me.Tlp_TotalWht.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalWht.Name = "Tlp_TotalWht"
        Me.Tlp_TotalWht.RowCount = 2
        Me.Tlp_TotalWht.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_TotalWht.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalWht.Size = New System.Drawing.Size(360, 53)
        Me.Tlp_TotalWht.TabIndex = 0
        Me.Tlp_TotalWht.Visible = False
    End Sub

End Class
