Partial Class Frm_SaleTaxInvoice4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'lbl_TotalWht
        '
        Me.lbl_TotalWht.AutoSize = True
        Me.lbl_TotalWht.BackColor = System.Drawing.Color.SlateGray
        Me.lbl_TotalWht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_TotalWht.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TotalWht.ForeColor = System.Drawing.Color.White
        Me.lbl_TotalWht.Location = New System.Drawing.Point(3, 28)
        Me.lbl_TotalWht.Name = "lbl_TotalWht"
        Me.lbl_TotalWht.Size = New System.Drawing.Size(154, 25)
        Me.lbl_TotalWht.TabIndex = 177
        Me.lbl_TotalWht.Text = "WHT Value"
        '
        'Txt_TotalWht
        '
        Me.Txt_TotalWht.AutoSize = True
        Me.Txt_TotalWht.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalWht.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalWht.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalWht.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalWht.Location = New System.Drawing.Point(163, 28)
        Me.Txt_TotalWht.Name = "Txt_TotalWht"
        Me.Txt_TotalWht.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalWht.TabIndex = 185
        Me.Txt_TotalWht.Text = "Total WHT"
        Me.Txt_TotalWht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Txt_m_WHTpercent
        '
        Me.Txt_m_WHTpercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_m_WHTpercent.Location = New System.Drawing.Point(163, 3)
        Me.Txt_m_WHTpercent.MaxLength = 249
        Me.Txt_m_WHTpercent.Name = "Txt_m_WHTpercent"
        Me.Txt_m_WHTpercent.Size = New System.Drawing.Size(194, 22)
        Me.Txt_m_WHTpercent.TabIndex = 0
        Me.Txt_m_WHTpercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(154, 28)
        Me.Label14.TabIndex = 13091
        Me.Label14.Text = "WHT %"
        '
        'Tlp_GrandTotal
        '
        Me.Tlp_GrandTotal.AutoSize = True
        Me.Tlp_GrandTotal.ColumnCount = 2
        Me.Tlp_GrandTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_GrandTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_GrandTotal.Controls.Add(Me.Lbl_GrandTotal, 0, 0)
        Me.Tlp_GrandTotal.Controls.Add(Me.Txt_GrandTotal, 1, 0)
        Me.Tlp_GrandTotal.Location = New System.Drawing.Point(0, 378)
        Me.Tlp_GrandTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_GrandTotal.Name = "Tlp_GrandTotal"
        Me.Tlp_GrandTotal.RowCount = 1
        Me.Tlp_GrandTotal.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_GrandTotal.Size = New System.Drawing.Size(360, 20)
        Me.Tlp_GrandTotal.TabIndex = 8
        Me.Tlp_GrandTotal.Visible = False
        '
        'Tlp_GrandTotalForex
        '
        Me.Tlp_GrandTotalForex.AutoSize = True
        Me.Tlp_GrandTotalForex.ColumnCount = 2
        Me.Tlp_GrandTotalForex.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_GrandTotalForex.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_GrandTotalForex.Controls.Add(Me.Lbl_GrandTotalForex, 0, 0)
        Me.Tlp_GrandTotalForex.Controls.Add(Me.Txt_GrandTotalForex, 1, 0)
        Me.Tlp_GrandTotalForex.Location = New System.Drawing.Point(0, 398)
        Me.Tlp_GrandTotalForex.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_GrandTotalForex.Name = "Tlp_GrandTotalForex"
        Me.Tlp_GrandTotalForex.RowCount = 1
        Me.Tlp_GrandTotalForex.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_GrandTotalForex.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_GrandTotalForex.TabIndex = 13078
        Me.Tlp_GrandTotalForex.Visible = False
        '
        'Lbl_GrandTotalForex
        '
        Me.Lbl_GrandTotalForex.AutoSize = True
        Me.Lbl_GrandTotalForex.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_GrandTotalForex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_GrandTotalForex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_GrandTotalForex.ForeColor = System.Drawing.Color.White
        Me.Lbl_GrandTotalForex.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_GrandTotalForex.Name = "Lbl_GrandTotalForex"
        Me.Lbl_GrandTotalForex.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_GrandTotalForex.TabIndex = 5023
        Me.Lbl_GrandTotalForex.Text = "TOTAL (Forex)"
        '
        'Txt_GrandTotalForex
        '
        Me.Txt_GrandTotalForex.AutoSize = True
        Me.Txt_GrandTotalForex.BackColor = System.Drawing.Color.DarkGreen
        Me.Txt_GrandTotalForex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_GrandTotalForex.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_GrandTotalForex.ForeColor = System.Drawing.Color.White
        Me.Txt_GrandTotalForex.Location = New System.Drawing.Point(163, 0)
        Me.Txt_GrandTotalForex.Name = "Txt_GrandTotalForex"
        Me.Txt_GrandTotalForex.Size = New System.Drawing.Size(194, 25)
        Me.Txt_GrandTotalForex.TabIndex = 205
        Me.Txt_GrandTotalForex.Text = "TOTAL (Forex)"
        Me.Txt_GrandTotalForex.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_FreightTotal
        '
        Me.Tlp_FreightTotal.AutoSize = True
        Me.Tlp_FreightTotal.ColumnCount = 2
        Me.Tlp_FreightTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_FreightTotal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_FreightTotal.Controls.Add(Me.Lbl_FreightTotal, 0, 0)
        Me.Tlp_FreightTotal.Controls.Add(Me.Txt_FreightTotal, 1, 0)
        Me.Tlp_FreightTotal.Location = New System.Drawing.Point(0, 423)
        Me.Tlp_FreightTotal.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_FreightTotal.Name = "Tlp_FreightTotal"
        Me.Tlp_FreightTotal.RowCount = 1
        Me.Tlp_FreightTotal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_FreightTotal.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_FreightTotal.TabIndex = 9
        Me.Tlp_FreightTotal.Visible = False
        '
        'Tlp_TotalAfterFreight
        '
        Me.Tlp_TotalAfterFreight.AutoSize = True
        Me.Tlp_TotalAfterFreight.ColumnCount = 2
        Me.Tlp_TotalAfterFreight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterFreight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterFreight.Controls.Add(Me.Lbl_TotalAfterFreight, 0, 0)
        Me.Tlp_TotalAfterFreight.Controls.Add(Me.Txt_TotalAfterFreight, 1, 0)
        Me.Tlp_TotalAfterFreight.Location = New System.Drawing.Point(360, 0)
        Me.Tlp_TotalAfterFreight.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterFreight.Name = "Tlp_TotalAfterFreight"
        Me.Tlp_TotalAfterFreight.RowCount = 1
        Me.Tlp_TotalAfterFreight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAfterFreight.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAfterFreight.TabIndex = 10
        Me.Tlp_TotalAfterFreight.Visible = False
        '
        'Tlp_CashCarryDiscount
        '
        Me.Tlp_CashCarryDiscount.AutoSize = True
        Me.Tlp_CashCarryDiscount.ColumnCount = 2
        Me.Tlp_CashCarryDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_CashCarryDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_CashCarryDiscount.Controls.Add(Me.Cmb_CashCarryDiscount, 1, 0)
        Me.Tlp_CashCarryDiscount.Controls.Add(Me.Lbl_CashCarryDiscount, 0, 0)
        Me.Tlp_CashCarryDiscount.Location = New System.Drawing.Point(360, 25)
        Me.Tlp_CashCarryDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CashCarryDiscount.Name = "Tlp_CashCarryDiscount"
        Me.Tlp_CashCarryDiscount.RowCount = 1
        Me.Tlp_CashCarryDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_CashCarryDiscount.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_CashCarryDiscount.TabIndex = 1
        Me.Tlp_CashCarryDiscount.Visible = False
        '
        'Cmb_CashCarryDiscount
        '
        Me.Cmb_CashCarryDiscount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CashCarryDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CashCarryDiscount.FormattingEnabled = True
        Me.Cmb_CashCarryDiscount.Location = New System.Drawing.Point(163, 3)
        Me.Cmb_CashCarryDiscount.Name = "Cmb_CashCarryDiscount"
        Me.Cmb_CashCarryDiscount.Size = New System.Drawing.Size(194, 24)
        Me.Cmb_CashCarryDiscount.TabIndex = 0
        '
        'Lbl_CashCarryDiscount
        '
        Me.Lbl_CashCarryDiscount.AutoSize = True
        Me.Lbl_CashCarryDiscount.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_CashCarryDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_CashCarryDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CashCarryDiscount.ForeColor = System.Drawing.Color.White
        Me.Lbl_CashCarryDiscount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CashCarryDiscount.Name = "Lbl_CashCarryDiscount"
        Me.Lbl_CashCarryDiscount.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_CashCarryDiscount.TabIndex = 197
        Me.Lbl_CashCarryDiscount.Text = "Cash/Carry Disc."
        '
        'Tlp_SpecialDiscount
        '
        Me.Tlp_SpecialDiscount.AutoSize = True
        Me.Tlp_SpecialDiscount.ColumnCount = 2
        Me.Tlp_SpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_SpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_SpecialDiscount.Controls.Add(Me.Lbl_SpecialDiscount, 0, 0)
        Me.Tlp_SpecialDiscount.Controls.Add(Me.Txt_SpecialDiscount, 1, 0)
        Me.Tlp_SpecialDiscount.Location = New System.Drawing.Point(360, 55)
        Me.Tlp_SpecialDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SpecialDiscount.Name = "Tlp_SpecialDiscount"
        Me.Tlp_SpecialDiscount.RowCount = 1
        Me.Tlp_SpecialDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_SpecialDiscount.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_SpecialDiscount.TabIndex = 2
        Me.Tlp_SpecialDiscount.Visible = False
        '
        'Lbl_SpecialDiscount
        '
        Me.Lbl_SpecialDiscount.AutoSize = True
        Me.Lbl_SpecialDiscount.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_SpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_SpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SpecialDiscount.ForeColor = System.Drawing.Color.White
        Me.Lbl_SpecialDiscount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SpecialDiscount.Name = "Lbl_SpecialDiscount"
        Me.Lbl_SpecialDiscount.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_SpecialDiscount.TabIndex = 197
        Me.Lbl_SpecialDiscount.Text = "Special Discount"
        '
        'Txt_SpecialDiscount
        '
        Me.Txt_SpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SpecialDiscount.Location = New System.Drawing.Point(163, 3)
        Me.Txt_SpecialDiscount.MaxLength = 249
        Me.Txt_SpecialDiscount.Name = "Txt_SpecialDiscount"
        Me.Txt_SpecialDiscount.Size = New System.Drawing.Size(194, 22)
        Me.Txt_SpecialDiscount.TabIndex = 1
        Me.Txt_SpecialDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_CashCarryDiscount2
        '
        Me.Tlp_CashCarryDiscount2.AutoSize = True
        Me.Tlp_CashCarryDiscount2.ColumnCount = 2
        Me.Tlp_CashCarryDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_CashCarryDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_CashCarryDiscount2.Controls.Add(Me.Cmb_CashCarryDiscount2, 1, 0)
        Me.Tlp_CashCarryDiscount2.Controls.Add(Me.Lbl_CashCarryDiscount2, 0, 0)
        Me.Tlp_CashCarryDiscount2.Location = New System.Drawing.Point(360, 85)
        Me.Tlp_CashCarryDiscount2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_CashCarryDiscount2.Name = "Tlp_CashCarryDiscount2"
        Me.Tlp_CashCarryDiscount2.RowCount = 1
        Me.Tlp_CashCarryDiscount2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_CashCarryDiscount2.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_CashCarryDiscount2.TabIndex = 3
        Me.Tlp_CashCarryDiscount2.Visible = False
        '
        'Cmb_CashCarryDiscount2
        '
        Me.Cmb_CashCarryDiscount2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_CashCarryDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_CashCarryDiscount2.FormattingEnabled = True
        Me.Cmb_CashCarryDiscount2.Location = New System.Drawing.Point(163, 3)
        Me.Cmb_CashCarryDiscount2.Name = "Cmb_CashCarryDiscount2"
        Me.Cmb_CashCarryDiscount2.Size = New System.Drawing.Size(194, 24)
        Me.Cmb_CashCarryDiscount2.TabIndex = 2
        '
        'Lbl_CashCarryDiscount2
        '
        Me.Lbl_CashCarryDiscount2.AutoSize = True
        Me.Lbl_CashCarryDiscount2.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_CashCarryDiscount2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_CashCarryDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CashCarryDiscount2.ForeColor = System.Drawing.Color.White
        Me.Lbl_CashCarryDiscount2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_CashCarryDiscount2.Name = "Lbl_CashCarryDiscount2"
        Me.Lbl_CashCarryDiscount2.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_CashCarryDiscount2.TabIndex = 197
        Me.Lbl_CashCarryDiscount2.Text = "Cash/Carry Disc. 2"
        '
        'Tlp_SpecialDiscount2
        '
        Me.Tlp_SpecialDiscount2.AutoSize = True
        Me.Tlp_SpecialDiscount2.ColumnCount = 2
        Me.Tlp_SpecialDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_SpecialDiscount2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_SpecialDiscount2.Controls.Add(Me.Lbl_SpecialDiscount2, 0, 0)
        Me.Tlp_SpecialDiscount2.Controls.Add(Me.Txt_SpecialDiscount2, 1, 0)
        Me.Tlp_SpecialDiscount2.Location = New System.Drawing.Point(360, 115)
        Me.Tlp_SpecialDiscount2.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_SpecialDiscount2.Name = "Tlp_SpecialDiscount2"
        Me.Tlp_SpecialDiscount2.RowCount = 1
        Me.Tlp_SpecialDiscount2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_SpecialDiscount2.Size = New System.Drawing.Size(360, 30)
        Me.Tlp_SpecialDiscount2.TabIndex = 4
        Me.Tlp_SpecialDiscount2.Visible = False
        '
        'Lbl_SpecialDiscount2
        '
        Me.Lbl_SpecialDiscount2.AutoSize = True
        Me.Lbl_SpecialDiscount2.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_SpecialDiscount2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_SpecialDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SpecialDiscount2.ForeColor = System.Drawing.Color.White
        Me.Lbl_SpecialDiscount2.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_SpecialDiscount2.Name = "Lbl_SpecialDiscount2"
        Me.Lbl_SpecialDiscount2.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_SpecialDiscount2.TabIndex = 197
        Me.Lbl_SpecialDiscount2.Text = "Special Discount 2"
        '
        'Txt_SpecialDiscount2
        '
        Me.Txt_SpecialDiscount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_SpecialDiscount2.Location = New System.Drawing.Point(163, 3)
        Me.Txt_SpecialDiscount2.MaxLength = 249
        Me.Txt_SpecialDiscount2.Name = "Txt_SpecialDiscount2"
        Me.Txt_SpecialDiscount2.Size = New System.Drawing.Size(194, 22)
        Me.Txt_SpecialDiscount2.TabIndex = 3
        Me.Txt_SpecialDiscount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tlp_TotalAfterSpecialDiscount
        '
        Me.Tlp_TotalAfterSpecialDiscount.AutoSize = True
        Me.Tlp_TotalAfterSpecialDiscount.ColumnCount = 2
        Me.Tlp_TotalAfterSpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterSpecialDiscount.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterSpecialDiscount.Controls.Add(Me.Lbl_TotalAfterSpecialDiscount, 0, 0)
        Me.Tlp_TotalAfterSpecialDiscount.Controls.Add(Me.Txt_TotalAfterSpecialDiscount, 1, 0)
        Me.Tlp_TotalAfterSpecialDiscount.Location = New System.Drawing.Point(360, 145)
        Me.Tlp_TotalAfterSpecialDiscount.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterSpecialDiscount.Name = "Tlp_TotalAfterSpecialDiscount"
        Me.Tlp_TotalAfterSpecialDiscount.RowCount = 1
        Me.Tlp_TotalAfterSpecialDiscount.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAfterSpecialDiscount.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAfterSpecialDiscount.TabIndex = 12
        Me.Tlp_TotalAfterSpecialDiscount.Visible = False
        '
        'Lbl_TotalAfterSpecialDiscount
        '
        Me.Lbl_TotalAfterSpecialDiscount.AutoSize = True
        Me.Lbl_TotalAfterSpecialDiscount.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAfterSpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterSpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterSpecialDiscount.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterSpecialDiscount.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterSpecialDiscount.Name = "Lbl_TotalAfterSpecialDiscount"
        Me.Lbl_TotalAfterSpecialDiscount.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAfterSpecialDiscount.TabIndex = 199
        Me.Lbl_TotalAfterSpecialDiscount.Text = "TOTAL (Current Bill)"
        '
        'Txt_TotalAfterSpecialDiscount
        '
        Me.Txt_TotalAfterSpecialDiscount.AutoSize = True
        Me.Txt_TotalAfterSpecialDiscount.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalAfterSpecialDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterSpecialDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterSpecialDiscount.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterSpecialDiscount.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAfterSpecialDiscount.Name = "Txt_TotalAfterSpecialDiscount"
        Me.Txt_TotalAfterSpecialDiscount.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalAfterSpecialDiscount.TabIndex = 200
        Me.Txt_TotalAfterSpecialDiscount.Text = "TotalAfterSpecialDiscount"
        Me.Txt_TotalAfterSpecialDiscount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_ServiceCharges
        '
        Me.Tlp_ServiceCharges.AutoSize = True
        Me.Tlp_ServiceCharges.ColumnCount = 2
        Me.Tlp_ServiceCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_ServiceCharges.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_ServiceCharges.Controls.Add(Me.Lbl_ServiceCharges, 0, 0)
        Me.Tlp_ServiceCharges.Controls.Add(Me.Lbl_TotalAfterServiceCharges, 0, 1)
        Me.Tlp_ServiceCharges.Controls.Add(Me.Txt_ServiceCharges, 1, 0)
        Me.Tlp_ServiceCharges.Controls.Add(Me.Txt_TotalAfterServiceCharges, 1, 1)
        Me.Tlp_ServiceCharges.Location = New System.Drawing.Point(360, 170)
        Me.Tlp_ServiceCharges.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ServiceCharges.Name = "Tlp_ServiceCharges"
        Me.Tlp_ServiceCharges.RowCount = 2
        Me.Tlp_ServiceCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_ServiceCharges.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_ServiceCharges.Size = New System.Drawing.Size(360, 56)
        Me.Tlp_ServiceCharges.TabIndex = 14
        Me.Tlp_ServiceCharges.Visible = False
        '
        'Lbl_ServiceCharges
        '
        Me.Lbl_ServiceCharges.AutoSize = True
        Me.Lbl_ServiceCharges.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ServiceCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_ServiceCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ServiceCharges.ForeColor = System.Drawing.Color.White
        Me.Lbl_ServiceCharges.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ServiceCharges.Name = "Lbl_ServiceCharges"
        Me.Lbl_ServiceCharges.Size = New System.Drawing.Size(154, 26)
        Me.Lbl_ServiceCharges.TabIndex = 201
        Me.Lbl_ServiceCharges.Text = "Service Charges"
        '
        'Lbl_TotalAfterServiceCharges
        '
        Me.Lbl_TotalAfterServiceCharges.AutoSize = True
        Me.Lbl_TotalAfterServiceCharges.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalAfterServiceCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterServiceCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterServiceCharges.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterServiceCharges.Location = New System.Drawing.Point(3, 26)
        Me.Lbl_TotalAfterServiceCharges.Name = "Lbl_TotalAfterServiceCharges"
        Me.Lbl_TotalAfterServiceCharges.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_TotalAfterServiceCharges.TabIndex = 201
        Me.Lbl_TotalAfterServiceCharges.Text = "Total after Service Chg."
        '
        'Txt_ServiceCharges
        '
        Me.Txt_ServiceCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_ServiceCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ServiceCharges.Location = New System.Drawing.Point(163, 3)
        Me.Txt_ServiceCharges.MaxLength = 249
        Me.Txt_ServiceCharges.Name = "Txt_ServiceCharges"
        Me.Txt_ServiceCharges.Size = New System.Drawing.Size(194, 22)
        Me.Txt_ServiceCharges.TabIndex = 4
        Me.Txt_ServiceCharges.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_TotalAfterServiceCharges
        '
        Me.Txt_TotalAfterServiceCharges.AutoSize = True
        Me.Txt_TotalAfterServiceCharges.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalAfterServiceCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterServiceCharges.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterServiceCharges.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterServiceCharges.Location = New System.Drawing.Point(163, 26)
        Me.Txt_TotalAfterServiceCharges.Name = "Txt_TotalAfterServiceCharges"
        Me.Txt_TotalAfterServiceCharges.Size = New System.Drawing.Size(194, 30)
        Me.Txt_TotalAfterServiceCharges.TabIndex = 13092
        Me.Txt_TotalAfterServiceCharges.Text = "Txt_TotalAfterServiceCharges"
        Me.Txt_TotalAfterServiceCharges.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalCarry
        '
        Me.Tlp_TotalCarry.AutoSize = True
        Me.Tlp_TotalCarry.ColumnCount = 2
        Me.Tlp_TotalCarry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalCarry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalCarry.Controls.Add(Me.Lbl_TotalCarry, 0, 0)
        Me.Tlp_TotalCarry.Controls.Add(Me.Txt_TotalCarry, 1, 0)
        Me.Tlp_TotalCarry.Location = New System.Drawing.Point(360, 226)
        Me.Tlp_TotalCarry.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalCarry.Name = "Tlp_TotalCarry"
        Me.Tlp_TotalCarry.RowCount = 1
        Me.Tlp_TotalCarry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalCarry.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalCarry.TabIndex = 13087
        Me.Tlp_TotalCarry.Visible = False
        '
        'Lbl_TotalCarry
        '
        Me.Lbl_TotalCarry.AutoSize = True
        Me.Lbl_TotalCarry.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalCarry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalCarry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalCarry.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalCarry.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalCarry.Name = "Lbl_TotalCarry"
        Me.Lbl_TotalCarry.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalCarry.TabIndex = 5023
        Me.Lbl_TotalCarry.Text = "Total Carry"
        '
        'Txt_TotalCarry
        '
        Me.Txt_TotalCarry.AutoSize = True
        Me.Txt_TotalCarry.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Txt_TotalCarry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalCarry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalCarry.ForeColor = System.Drawing.Color.Black
        Me.Txt_TotalCarry.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalCarry.Name = "Txt_TotalCarry"
        Me.Txt_TotalCarry.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalCarry.TabIndex = 205
        Me.Txt_TotalCarry.Text = "Txt_TotalCarry"
        Me.Txt_TotalCarry.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAfterCarry
        '
        Me.Tlp_TotalAfterCarry.AutoSize = True
        Me.Tlp_TotalAfterCarry.ColumnCount = 2
        Me.Tlp_TotalAfterCarry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterCarry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterCarry.Controls.Add(Me.Lbl_TotalAfterCarry, 0, 0)
        Me.Tlp_TotalAfterCarry.Controls.Add(Me.Txt_TotalAfterCarry, 1, 0)
        Me.Tlp_TotalAfterCarry.Location = New System.Drawing.Point(360, 251)
        Me.Tlp_TotalAfterCarry.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterCarry.Name = "Tlp_TotalAfterCarry"
        Me.Tlp_TotalAfterCarry.RowCount = 1
        Me.Tlp_TotalAfterCarry.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAfterCarry.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAfterCarry.TabIndex = 13089
        Me.Tlp_TotalAfterCarry.Visible = False
        '
        'Lbl_TotalAfterCarry
        '
        Me.Lbl_TotalAfterCarry.AutoSize = True
        Me.Lbl_TotalAfterCarry.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_TotalAfterCarry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterCarry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterCarry.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterCarry.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterCarry.Name = "Lbl_TotalAfterCarry"
        Me.Lbl_TotalAfterCarry.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAfterCarry.TabIndex = 5024
        Me.Lbl_TotalAfterCarry.Text = "Total after Carry"
        '
        'Txt_TotalAfterCarry
        '
        Me.Txt_TotalAfterCarry.AutoSize = True
        Me.Txt_TotalAfterCarry.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_TotalAfterCarry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterCarry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterCarry.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterCarry.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAfterCarry.Name = "Txt_TotalAfterCarry"
        Me.Txt_TotalAfterCarry.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalAfterCarry.TabIndex = 205
        Me.Txt_TotalAfterCarry.Text = "Txt_TotalAfterCarry"
        Me.Txt_TotalAfterCarry.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_ValueAddition
        '
        Me.Tlp_ValueAddition.AutoSize = True
        Me.Tlp_ValueAddition.ColumnCount = 2
        Me.Tlp_ValueAddition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_ValueAddition.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_ValueAddition.Controls.Add(Me.Lbl_ValueAddition, 0, 0)
        Me.Tlp_ValueAddition.Controls.Add(Me.Txt_ValueAddition, 1, 0)
        Me.Tlp_ValueAddition.Location = New System.Drawing.Point(360, 276)
        Me.Tlp_ValueAddition.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_ValueAddition.Name = "Tlp_ValueAddition"
        Me.Tlp_ValueAddition.RowCount = 1
        Me.Tlp_ValueAddition.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_ValueAddition.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_ValueAddition.TabIndex = 22
        Me.Tlp_ValueAddition.Visible = False
        '
        'Lbl_ValueAddition
        '
        Me.Lbl_ValueAddition.AutoSize = True
        Me.Lbl_ValueAddition.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_ValueAddition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_ValueAddition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ValueAddition.ForeColor = System.Drawing.Color.White
        Me.Lbl_ValueAddition.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_ValueAddition.Name = "Lbl_ValueAddition"
        Me.Lbl_ValueAddition.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_ValueAddition.TabIndex = 5023
        Me.Lbl_ValueAddition.Text = "Value Addition"
        '
        'Txt_ValueAddition
        '
        Me.Txt_ValueAddition.AutoSize = True
        Me.Txt_ValueAddition.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_ValueAddition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_ValueAddition.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ValueAddition.ForeColor = System.Drawing.Color.White
        Me.Txt_ValueAddition.Location = New System.Drawing.Point(163, 0)
        Me.Txt_ValueAddition.Name = "Txt_ValueAddition"
        Me.Txt_ValueAddition.Size = New System.Drawing.Size(194, 25)
        Me.Txt_ValueAddition.TabIndex = 205
        Me.Txt_ValueAddition.Text = "Txt_ValueAddition"
        Me.Txt_ValueAddition.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_AmountAfterValueAddion
        '
        Me.Tlp_AmountAfterValueAddion.AutoSize = True
        Me.Tlp_AmountAfterValueAddion.ColumnCount = 2
        Me.Tlp_AmountAfterValueAddion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_AmountAfterValueAddion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_AmountAfterValueAddion.Controls.Add(Me.Lbl_AmountAfterValueAddion, 0, 0)
        Me.Tlp_AmountAfterValueAddion.Controls.Add(Me.Txt_AmountAfterValueAddion, 1, 0)
        Me.Tlp_AmountAfterValueAddion.Location = New System.Drawing.Point(360, 301)
        Me.Tlp_AmountAfterValueAddion.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_AmountAfterValueAddion.Name = "Tlp_AmountAfterValueAddion"
        Me.Tlp_AmountAfterValueAddion.RowCount = 1
        Me.Tlp_AmountAfterValueAddion.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_AmountAfterValueAddion.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_AmountAfterValueAddion.TabIndex = 23
        Me.Tlp_AmountAfterValueAddion.Visible = False
        '
        'Lbl_AmountAfterValueAddion
        '
        Me.Lbl_AmountAfterValueAddion.AutoSize = True
        Me.Lbl_AmountAfterValueAddion.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_AmountAfterValueAddion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_AmountAfterValueAddion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AmountAfterValueAddion.ForeColor = System.Drawing.Color.White
        Me.Lbl_AmountAfterValueAddion.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_AmountAfterValueAddion.Name = "Lbl_AmountAfterValueAddion"
        Me.Lbl_AmountAfterValueAddion.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_AmountAfterValueAddion.TabIndex = 5024
        Me.Lbl_AmountAfterValueAddion.Text = "Amount after Value Add"
        '
        'Txt_AmountAfterValueAddion
        '
        Me.Txt_AmountAfterValueAddion.AutoSize = True
        Me.Txt_AmountAfterValueAddion.BackColor = System.Drawing.Color.LimeGreen
        Me.Txt_AmountAfterValueAddion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_AmountAfterValueAddion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAfterValueAddion.ForeColor = System.Drawing.Color.White
        Me.Txt_AmountAfterValueAddion.Location = New System.Drawing.Point(163, 0)
        Me.Txt_AmountAfterValueAddion.Name = "Txt_AmountAfterValueAddion"
        Me.Txt_AmountAfterValueAddion.Size = New System.Drawing.Size(194, 25)
        Me.Txt_AmountAfterValueAddion.TabIndex = 205
        Me.Txt_AmountAfterValueAddion.Text = "Txt_AmountAfterValueAddion"
        Me.Txt_AmountAfterValueAddion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_PreviousBal
        '
        Me.Tlp_PreviousBal.AutoSize = True
        Me.Tlp_PreviousBal.ColumnCount = 2
        Me.Tlp_PreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_PreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_PreviousBal.Controls.Add(Me.Lbl_PreviousBal, 0, 0)
        Me.Tlp_PreviousBal.Controls.Add(Me.Txt_PreviousBal, 1, 0)
        Me.Tlp_PreviousBal.Location = New System.Drawing.Point(360, 326)
        Me.Tlp_PreviousBal.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PreviousBal.Name = "Tlp_PreviousBal"
        Me.Tlp_PreviousBal.RowCount = 1
        Me.Tlp_PreviousBal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_PreviousBal.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_PreviousBal.TabIndex = 13
        Me.Tlp_PreviousBal.Visible = False
        '
        'Lbl_PreviousBal
        '
        Me.Lbl_PreviousBal.AutoSize = True
        Me.Lbl_PreviousBal.BackColor = System.Drawing.Color.SlateGray
        Me.Lbl_PreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_PreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PreviousBal.ForeColor = System.Drawing.Color.White
        Me.Lbl_PreviousBal.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_PreviousBal.Name = "Lbl_PreviousBal"
        Me.Lbl_PreviousBal.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_PreviousBal.TabIndex = 5013
        Me.Lbl_PreviousBal.Text = "Previous Balance"
        '
        'Txt_PreviousBal
        '
        Me.Txt_PreviousBal.AutoSize = True
        Me.Txt_PreviousBal.BackColor = System.Drawing.Color.Crimson
        Me.Txt_PreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_PreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_PreviousBal.ForeColor = System.Drawing.Color.White
        Me.Txt_PreviousBal.Location = New System.Drawing.Point(163, 0)
        Me.Txt_PreviousBal.Name = "Txt_PreviousBal"
        Me.Txt_PreviousBal.Size = New System.Drawing.Size(194, 25)
        Me.Txt_PreviousBal.TabIndex = 5014
        Me.Txt_PreviousBal.Text = "Previous Balance"
        Me.Txt_PreviousBal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_TotalAfterPreviousBal
        '
        Me.Tlp_TotalAfterPreviousBal.AutoSize = True
        Me.Tlp_TotalAfterPreviousBal.ColumnCount = 2
        Me.Tlp_TotalAfterPreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_TotalAfterPreviousBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_TotalAfterPreviousBal.Controls.Add(Me.Lbl_TotalAfterPreviousBal, 0, 0)
        Me.Tlp_TotalAfterPreviousBal.Controls.Add(Me.Txt_TotalAfterPreviousBal, 1, 0)
        Me.Tlp_TotalAfterPreviousBal.Location = New System.Drawing.Point(360, 351)
        Me.Tlp_TotalAfterPreviousBal.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_TotalAfterPreviousBal.Name = "Tlp_TotalAfterPreviousBal"
        Me.Tlp_TotalAfterPreviousBal.RowCount = 1
        Me.Tlp_TotalAfterPreviousBal.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.Tlp_TotalAfterPreviousBal.Size = New System.Drawing.Size(360, 25)
        Me.Tlp_TotalAfterPreviousBal.TabIndex = 14
        Me.Tlp_TotalAfterPreviousBal.Visible = False
        '
        'Lbl_TotalAfterPreviousBal
        '
        Me.Lbl_TotalAfterPreviousBal.AutoSize = True
        Me.Lbl_TotalAfterPreviousBal.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_TotalAfterPreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_TotalAfterPreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_TotalAfterPreviousBal.ForeColor = System.Drawing.Color.White
        Me.Lbl_TotalAfterPreviousBal.Location = New System.Drawing.Point(3, 0)
        Me.Lbl_TotalAfterPreviousBal.Name = "Lbl_TotalAfterPreviousBal"
        Me.Lbl_TotalAfterPreviousBal.Size = New System.Drawing.Size(154, 25)
        Me.Lbl_TotalAfterPreviousBal.TabIndex = 5015
        Me.Lbl_TotalAfterPreviousBal.Text = "TOTAL "
        '
        'Txt_TotalAfterPreviousBal
        '
        Me.Txt_TotalAfterPreviousBal.AutoSize = True
        Me.Txt_TotalAfterPreviousBal.BackColor = System.Drawing.Color.SteelBlue
        Me.Txt_TotalAfterPreviousBal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Txt_TotalAfterPreviousBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TotalAfterPreviousBal.ForeColor = System.Drawing.Color.White
        Me.Txt_TotalAfterPreviousBal.Location = New System.Drawing.Point(163, 0)
        Me.Txt_TotalAfterPreviousBal.Name = "Txt_TotalAfterPreviousBal"
        Me.Txt_TotalAfterPreviousBal.Size = New System.Drawing.Size(194, 25)
        Me.Txt_TotalAfterPreviousBal.TabIndex = 5016
        Me.Txt_TotalAfterPreviousBal.Text = "Total After Prev Bal"
        Me.Txt_TotalAfterPreviousBal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tlp_PaidByCash
        '
        Me.Tlp_PaidByCash.AutoSize = True
        Me.Tlp_PaidByCash.ColumnCount = 2
        Me.Tlp_PaidByCash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.Tlp_PaidByCash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.Tlp_PaidByCash.Controls.Add(Me.Lbl_PaidByCash, 0, 1)
        Me.Tlp_PaidByCash.Controls.Add(Me.Cmb_BooksCash, 1, 1)
        Me.Tlp_PaidByCash.Controls.Add(Me.Txt_AmountAdjustedCash, 1, 2)
        Me.Tlp_PaidByCash.Controls.Add(Me.Lbl_AmountAdjustedCash, 0, 2)
        Me.Tlp_PaidByCash.Controls.Add(Me.Label11, 0, 0)
        Me.Tlp_PaidByCash.Controls.Add(Me.Dt_CashDated, 1, 0)
        Me.Tlp_PaidByCash.Location = New System.Drawing.Point(360, 376)
        Me.Tlp_PaidByCash.Margin = New System.Windows.Forms.Padding(0)
        Me.Tlp_PaidByCash.Name = "Tlp_PaidByCash"
        Me.Tlp_PaidByCash.RowCount = 3
        Me.Tlp_PaidByCash.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Tlp_PaidByCash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Tlp_PaidByCash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tlp_PaidByCash.Size = New System.Drawing.Size(360, 84)
        Me.Tlp_PaidByCash.TabIndex = 15
        Me.Tlp_PaidByCash.Visible = False
        '
        'Lbl_PaidByCash
        '
        Me.Lbl_PaidByCash.AutoSize = True
        Me.Lbl_PaidByCash.BackColor = System.Drawing.Color.SeaGreen
        Me.Lbl_PaidByCash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_PaidByCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_PaidByCash.ForeColor = System.Drawing.Color.White
        Me.Lbl_PaidByCash.Location = New System.Drawing.Point(3, 28)
        Me.Lbl_PaidByCash.Name = "Lbl_PaidByCash"
        Me.Lbl_PaidByCash.Size = New System.Drawing.Size(154, 26)
        Me.Lbl_PaidByCash.TabIndex = 201
        Me.Lbl_PaidByCash.Text = "Paid by (Cash)"
        '
        'Cmb_BooksCash
        '
        Me.Cmb_BooksCash.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_BooksCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_BooksCash.FormattingEnabled = True
        Me.Cmb_BooksCash.Location = New System.Drawing.Point(163, 31)
        Me.Cmb_BooksCash.Name = "Cmb_BooksCash"
        Me.Cmb_BooksCash.Size = New System.Drawing.Size(194, 24)
        Me.Cmb_BooksCash.TabIndex = 1
        '
        'Txt_AmountAdjustedCash
        '
        Me.Txt_AmountAdjustedCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_AmountAdjustedCash.Location = New System.Drawing.Point(163, 57)
        Me.Txt_AmountAdjustedCash.MaxLength = 249
        Me.Txt_AmountAdjustedCash.Name = "Txt_AmountAdjustedCash"
        Me.Txt_AmountAdjustedCash.Size = New System.Drawing.Size(194, 22)
        Me.Txt_AmountAdjustedCash.TabIndex = 2
        Me.Txt_AmountAdjustedCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl_AmountAdjustedCash
        '
        Me.Lbl_AmountAdjustedCash.AutoSize = True
        Me.Lbl_AmountAdjustedCash.BackColor = System.Drawing.Color.SeaGreen
        Me.Lbl_AmountAdjustedCash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lbl_AmountAdjustedCash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_AmountAdjustedCash.ForeColor = System.Drawing.Color.White
        Me.Lbl_AmountAdjustedCash.Location = New System.Drawing.Point(3, 54)
        Me.Lbl_AmountAdjustedCash.Name = "Lbl_AmountAdjustedCash"
        Me.Lbl_AmountAdjustedCash.Size = New System.Drawing.Size(154, 30)
        Me.Lbl_AmountAdjustedCash.TabIndex = 201
        Me.Lbl_AmountAdjustedCash.Text = "Cash Amount"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.SeaGreen
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(154, 28)
        Me.Label11.TabIndex = 13091
        Me.Label11.Text = "Date"
        '
        'Dt_CashDated
        '
        Me.Dt_CashDated.CustomFormat = "MMM dd, yyyy"
        Me.Dt_CashDated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dt_CashDated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Dt_CashDated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dt_CashDated.Location = New System.Drawing.Point(163, 3)
        Me.Dt_CashDated.Name = "Dt_CashDated"
        Me.Dt_CashDated.Size = New System.Drawing.Size(194, 22)
        Me.Dt_CashDated.TabIndex = 5
        Me.Dt_CashDated.Value = New Date(2024, 7, 13, 0, 0, 0, 0)
        '
        'Tlp_PaidByCreditCard
        '
        Me.Tlp_PaidByCreditCard.AutoSize = True
        Me.Tlp_PaidByCreditCard.ColumnCount = 2
    End Sub
End Class
